' xUnit tests that drive frmInicioSesion only through its controls and buttons, then check the
' files written under Ruta.Informes. Each key has one .txt line per day, one .met line per month
' and a .not file for the note. Each test starts from an empty folder with no saved configuration.
' This holds because xUnit builds a new instance of the class, and so runs the constructor, for
' every test.
Imports System.IO
Imports tjUtilPack
Imports Xunit

Public Class FrmInicioSesionTests

    Public Sub New()
        For Each fichero As String In Directory.GetFiles(Ruta.Informes)
            File.Delete(fichero)
        Next
        File.Delete(cFormatoTexto.NombreFichConfig)
    End Sub

    ''' <summary>
    ''' Fills the two text boxes and clicks Crear, as a user would.
    ''' </summary>
    Private Shared Sub Crear(f As frmInicioSesion, usuario As String, año As String)
        f.txtUsuario.Text = usuario
        f.txtAñoServicio.Text = año
        f.btnCrear.PerformClick()
    End Sub

    <Fact>
    Public Sub CrearUsuarioGeneraSusFicherosUnaSolaVez()
        Using f As New frmInicioSesion
            f.Show()
            Crear(f, "Ana", "2023_2024")
            Dim dias() As String = File.ReadAllLines(Path.Combine(Ruta.Informes, "Ana_2023_2024.txt"))
            ' A new day line is its yyyyMMdd date followed by empty fields separated by "·". Index
            ' 0 is 1 September and index 365 is 31 August, because the second year of 2023_2024
            ' has a 29 February.
            Assert.Equal(366, dias.Length)
            Assert.Equal("20230901···············", dias(0))
            Assert.StartsWith("20240831", dias(365))
            Assert.Equal(12, File.ReadAllLines(Path.Combine(Ruta.Informes, "Ana_2023_2024.met")).Length)
            Assert.Equal({"Ana_2023_2024"}, f.lstUsuarios.Items.Cast(Of String))
            ' Creating an existing key again must produce a warning and leave the file as it was.
            Assert.StartsWith("Ya existe el usuario", Aviso(Sub() Crear(f, "Ana", "2023_2024")))
            Assert.Equal(366, File.ReadAllLines(Path.Combine(Ruta.Informes, "Ana_2023_2024.txt")).Length)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ListarYBorrarUsuarios()
        Using f As New frmInicioSesion
            f.Show()
            Crear(f, "Ana", "2023_2024")
            Crear(f, "Luis", "2024_2025")
            Assert.Equal({"Ana_2023_2024", "Luis_2024_2025"}, f.lstUsuarios.Items.Cast(Of String).OrderBy(Function(u) u))
            f.lstUsuarios.SelectedItem = "Ana_2023_2024"
            f.btnBorrar.PerformClick()
            Assert.Equal({"Luis_2024_2025"}, f.lstUsuarios.Items.Cast(Of String))
            Assert.False(File.Exists(Path.Combine(Ruta.Informes, "Ana_2023_2024.met")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub InformesMetasYNotaSeGuardanYSeLeen()
        Using f As New frmInicioSesion
            f.Show()
            Crear(f, "Ana", "2024_2025")
            Crear(f, "Luis", "2023_2024")
            ' Opening a 366-day year first checks that a 365-day year opened after it shows only
            ' its own days.
            f.lstUsuarios.SelectedItem = "Luis_2023_2024"
            f.btnAbrir.PerformClick()
            f.lstUsuarios.SelectedItem = "Ana_2024_2025"
            f.btnAbrir.PerformClick()
            Assert.Equal(365, f.dgvInforme.Rows.Count)
            Assert.Equal(12, f.dgvMeta.Rows.Count)
            f.dgvInforme.Rows(2).Cells("colHoras").Value = "3"
            f.dgvInforme.Rows(2).Cells("colObservaciones").Value = "Mañana"
            f.dgvMeta.Rows(0).Cells("colMetaHoras").Value = "50"
            f.txtNota.Text = "Nota del año" & Environment.NewLine & "segunda línea"
            f.btnGrabar.PerformClick()
            f.Close()
        End Using
        ' a saved year keeps exactly its days
        Dim dias() As String = File.ReadAllLines(Path.Combine(Ruta.Informes, "Ana_2024_2025.txt"))
        Assert.Equal(365, dias.Length)
        ' Index 2 is 3 September, and the saved hours follow the date as the second field.
        Assert.StartsWith("20240903·3·", dias(2))
        Using f As New frmInicioSesion
            f.Show()
            f.lstUsuarios.SelectedItem = "Ana_2024_2025"
            f.btnAbrir.PerformClick()
            Assert.Equal("3", f.dgvInforme.Rows(2).Cells("colHoras").Value)
            Assert.Equal("Mañana", f.dgvInforme.Rows(2).Cells("colObservaciones").Value)
            Assert.Equal("50", f.dgvMeta.Rows(0).Cells("colMetaHoras").Value)
            Assert.Equal("Nota del año" & Environment.NewLine & "segunda línea", f.txtNota.Text)
            ' Months are shown by name and year, and row 0 is September of the first year.
            Assert.Equal(New Date(2024, 9, 1).ToString("MMMM yyyy"), f.dgvMeta.Rows(0).Cells("colMes").FormattedValue)
            ' opening and saving unchanged leaves the files as they are
            Dim antes() As Byte = File.ReadAllBytes(Path.Combine(Ruta.Informes, "Ana_2024_2025.not"))
            ' Passes only if reading and saving give back the note unchanged, including the
            ' trailing line break that Abrir strips.
            f.btnGrabar.PerformClick()
            Assert.Equal(antes, File.ReadAllBytes(Path.Combine(Ruta.Informes, "Ana_2024_2025.not")))
            Assert.Equal(dias, File.ReadAllLines(Path.Combine(Ruta.Informes, "Ana_2024_2025.txt")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub BorrarElAñoAbiertoNoDejaNadaQueGrabar()
        Using f As New frmInicioSesion
            f.Show()
            Crear(f, "Ana", "2024_2025")
            f.lstUsuarios.SelectedItem = "Ana_2024_2025"
            f.btnAbrir.PerformClick()
            f.txtNota.Text = "Nota"
            ' Deleting the open key before Grabar must leave nothing on disk and all controls
            ' empty.
            f.btnBorrar.PerformClick()
            f.btnGrabar.PerformClick()
            Assert.Empty(Directory.GetFiles(Ruta.Informes))
            Assert.Equal(0, f.dgvInforme.Rows.Count + f.dgvMeta.Rows.Count)
            Assert.Equal("", f.txtNota.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub LasFilasDelAñoNoSeBorranNiSeOrdenan()
        Using f As New frmInicioSesion
            f.Show()
            Crear(f, "Ana", "2024_2025")
            f.lstUsuarios.SelectedItem = "Ana_2024_2025"
            f.btnAbrir.PerformClick()
            f.dgvInforme.Rows(5).Cells("colHoras").Value = "5"
            f.dgvMeta.Rows(5).Cells("colMetaHoras").Value = "40"
            ' Both grids get the same treatment: a Delete key press on selected row 1, then a
            ' click on the column 1 header, which would sort a sortable column.
            For Each rejilla As DataGridView In {f.dgvInforme, f.dgvMeta}
                rejilla.Rows(1).Selected = True
                Llamar(rejilla, "ProcessDeleteKey", Keys.Delete)
                ' a click on the "Horas" header
                Dim cabecera As Rectangle = rejilla.GetCellDisplayRectangle(1, -1, False)
                Llamar(rejilla, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, cabecera.X + 5, cabecera.Y + 5, 0))
            Next
            f.btnGrabar.PerformClick()
            f.Close()
        End Using
        ' each value stays on its own day and month
        Dim dias() As String = File.ReadAllLines(Path.Combine(Ruta.Informes, "Ana_2024_2025.txt"))
        ' Index 5 is 6 September in the day file, and in the month file it is February, five
        ' months after September.
        Assert.StartsWith("20240906·5·", dias(5))
        Assert.StartsWith("202502·40·", File.ReadAllLines(Path.Combine(Ruta.Informes, "Ana_2024_2025.met"))(5))
    End Sub

    <Fact>
    Public Sub ElGraficoSeAbre()
        Dim titulo As String = Nothing
        Using f As New frmInicioSesion
            f.Show()
            ' The callback given to AlAbrir receives the chart form, records its title and closes
            ' it, so the modal call in btnGrafico_Click can return.
            AlAbrir("frmGrafico", Sub(g)
                                      titulo = g.Text
                                      g.Close()
                                  End Sub)
            f.btnGrafico.PerformClick()
            f.Close()
        End Using
        Assert.Equal("Meta", titulo)
    End Sub

    <Fact>
    Public Sub LaVentanaConservaPosicionYTamano()
        ' Main is run twice, and the window is expected to come back at the same place and size
        ' through the "Form" section of the configuration.
        Dim sitio As New Rectangle(110, 60, 700, 500)
        Assert.Equal(sitio, SitioTrasDosArranques("frmInicioSesion", AddressOf cMain.Main, sitio))
    End Sub

End Class
