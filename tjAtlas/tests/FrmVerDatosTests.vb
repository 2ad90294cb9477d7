' Tests the atlas viewer form against a small SQLite atlas built before each test. The tests check
' three things on the shown form: what the plan and place combo boxes list, and how a chosen place
' loads its scaled map image and RTF chapter. They also check that the Señalar button draws red
' marks on screen and then returns to the first tab. Private handlers and fields are reached by
' reflection or through the shared helpers Llamar and TituloAcercaDe.
Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports tjUtilPack
Imports Xunit

Public Class FrmVerDatosTests

    ''' <summary>An atlas made from the stand-in's schema: two maps, three places, their chapters and map images.</summary>
    Public Sub New()
        ' xUnit builds a new instance for each test, so this runs before every test; deleting the
        ' file first means each test sees only the rows inserted here.
        Dim fichero As String = Path.Combine(Ruta.DatosAtlas, "0.dat")
        File.Delete(fichero)
        ' The schema comes from the stubs folder, five levels above Ruta.Raiz.
        Dim esquema As String = File.ReadAllText(Path.Combine(Ruta.Raiz, "..", "..", "..", "..", "..", "stubs", "OleDb", "atlas.sql"))
        Using conexion As New SqliteConnection("Data Source=" & fichero)
            conexion.Open()
            ' Each plan row carries its chapter id (10 or 20) and image file; each place row
            ' carries its plan id and its pixel position on that plan's image.
            Using comando As New SqliteCommand(esquema &
                "insert into Planos values (1, 'Israel', 10, 'israel.png'), (2, 'Egipto', 20, 'egipto.png');" &
                "insert into Coordenadas1 values (1, 'Jerusalén', 300, 200), (1, 'Belén', 290, 230), (2, 'Menfis', 100, 100);" &
                "insert into capitulos values (10, '{\rtf1 Capitulo de Israel}'), (20, '{\rtf1 Capitulo de Egipto}');", conexion)
                comando.ExecuteNonQuery()
            End Using
        End Using
        For Each imagen As String In {"israel.png", "egipto.png"}
            ' Blank 1200×800 images; this 3:2 ratio is what the height check in
            ' UnLugarMuestraSuPlanoAjustadoYSuCapitulo relies on.
            Using mapa As New Bitmap(1200, 800)
                mapa.Save(Path.Combine(Ruta.DatosAtlas, imagen))
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Turns the items to strings, so they can be compared with expected arrays.
    ''' </summary>
    Private Shared Function Textos(combo As ComboBox) As String()
        Return combo.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray()
    End Function

    <Fact>
    Public Sub AlEmpezarListaPlanosYTodosLosLugares()
        Using f As New frmVerDatos
            f.Show()
            Assert.Equal({"0 - Todos", "1 - Israel", "2 - Egipto"}, Textos(f.cbPlanos))
            Assert.Equal({"Belén (Israel)", "Jerusalén (Israel)", "Menfis (Egipto)"}, Textos(f.cbLugares))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UnPlanoListaSoloSusLugares()
        Using f As New frmVerDatos
            f.Show()
            f.cbPlanos.SelectedIndex = 1
            Assert.Equal({"Belén", "Jerusalén"}, Textos(f.cbLugares))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UnLugarMuestraSuPlanoAjustadoYSuCapitulo()
        Using f As New frmVerDatos
            f.Show()
            ' In the sorted list of all places, index 2 is "Menfis (Egipto)", so the Egipto image
            ' and chapter 20 must load.
            f.cbLugares.SelectedIndex = 2
            Assert.NotNull(f.PictureBox1.Image)
            Assert.Equal(f.tabPlano.ClientSize.Width, f.PictureBox1.Width)
            ' The height keeps the image's ratio. For example, a tab 600 wide gives 800 × 600 /
            ' 1200 = 400. Both values are compared as doubles rounded to one decimal place.
            Assert.Equal(CInt(800 * f.tabPlano.ClientSize.Width / 1200), f.PictureBox1.Height, 1)
            Assert.Equal("Capitulo de Egipto", f.rtbCapitulo.Text.Trim)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SeñalarVuelveAlPlanoYEscribirBuscaElLugar()
        Using f As New frmVerDatos
            f.Show()
            For Each tecla As Char In "Je"
                ' Invokes the private key handler directly, once per character, as if "J" and then
                ' "e" had been typed in the combo box.
                GetType(frmVerDatos).GetMethod("cbLugares_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.cbLugares, New KeyPressEventArgs(tecla)})
            Next
            Assert.Equal("Jerusalén (Israel)", f.cbLugares.Text)
            ' Moves to tab 1, so that the later check on index 0 proves Señalar switched back to
            ' the plan tab.
            f.TabControl1.SelectedIndex = 1
            ' the red circles around Jerusalén (300, 200) must reach the screen while they blink
            Dim rojo As Boolean = False
            Dim factor As Double = CDbl(GetType(frmVerDatos).GetField("m_FactorAncho", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
            Dim reloj As New Timer With {.Interval = 10}
            ' A Forms timer ticks on the UI thread, so these ticks can only run while the Señalar
            ' handler pumps messages during its blinking. The check therefore sees the screen
            ' during the blink, not only afterwards.
            AddHandler reloj.Tick, Sub()
                                       If rojo Then Return
                                       ' A 40×40 square centred on Jerusalén's scaled position.
                                       ' For example, with factor 0.5 the centre is (150, 100), so
                                       ' the square starts at (130, 80) in picture box coordinates
                                       ' before it is converted to screen coordinates.
                                       Dim zona As Rectangle = f.PictureBox1.RectangleToScreen(New Rectangle(CInt(300 * factor) - 20, CInt(200 * factor) - 20, 40, 40))
                                       Using pantalla As New Bitmap(zona.Width, zona.Height)
                                           Using g As Graphics = Graphics.FromImage(pantalla)
                                               g.CopyFromScreen(zona.Location, Point.Empty, zona.Size)
                                           End Using
                                           Dim datos As Imaging.BitmapData = pantalla.LockBits(New Rectangle(Point.Empty, zona.Size), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
                                           Dim pixeles(zona.Width * zona.Height - 1) As Integer
                                           Runtime.InteropServices.Marshal.Copy(datos.Scan0, pixeles, 0, pixeles.Length)
                                           pantalla.UnlockBits(datos)
                                           ' Once any pure red pixel is seen, rojo stays True, and
                                           ' the Return at the top skips further screen captures.
                                           rojo = rojo OrElse pixeles.Contains(Color.Red.ToArgb)
                                       End Using
                                   End Sub
            reloj.Start()
            f.btnSeñalar.PerformClick()
            reloj.Stop()
            Assert.Equal(0, f.TabControl1.SelectedIndex)
            Assert.True(rojo)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraElPrograma()
        Using f As New frmVerDatos
            ' Both arguments of the link handler are Nothing; TituloAcercaDe closes the About box
            ' once it opens and returns its title.
            Assert.Contains("tjAtlas", TituloAcercaDe(Sub() Llamar(f, "AcercaDe_LinkClicked", Nothing, Nothing)))
        End Using
    End Sub

End Class
