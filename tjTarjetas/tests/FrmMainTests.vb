' Exercises frmMain's printing, template and font code without a printer or a user at the
' keyboard. Pagina copies the screen values into the form's configuration, sets the private frame
' flag by reflection and runs the form's own PrintPage handler onto a white bitmap the size of an
' A4 sheet at 100 dpi. Tinta then looks for dark pixels inside a rectangle given in millimetres.
' The other tests save and reload a template through a file, answer the font dialog from a timer,
' and read the About title.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports Xunit

Public Class FrmMainTests

    ''' <summary>The page that the form's own PrintPage handler draws, on a white 100 dpi A4 bitmap.</summary>
    Private Shared Function Pagina(f As frmMain, recuadro As Boolean) As Bitmap
        ' The first test reads m_objConfig afterwards and expects it to hold the control values
        ' set just before, so this copy has to happen before printing.
        f.GuardarDatosPantalla()
        GetType(frmMain).GetField("m_ImprimeRecuadro", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, recuadro)
        ' 827 x 1169 pixels at 100 dpi is 210 x 297 mm (827 × 0.254 ≈ 210.1), so one pixel is
        ' 0.254 mm, the factor Tinta divides by.
        Dim hoja As New Bitmap(827, 1169)
        hoja.SetResolution(100, 100)
        Using g As Graphics = Graphics.FromImage(hoja)
            ' A new Bitmap starts as transparent black, which Tinta would read as ink everywhere;
            ' clearing to white leaves dark pixels only where the handler drew.
            g.Clear(Color.White)
            ' Page and margin bounds both cover the whole bitmap, so the handler's millimetre
            ' coordinates land directly on these pixels.
            Llamar(f, "PrintDocument1_PrintPage", f.PrintDocument1, New PrintPageEventArgs(g, New Rectangle(0, 0, 827, 1169), New Rectangle(0, 0, 827, 1169), New PageSettings))
        End Using
        Return hoja
    End Function

    ''' <summary>Whether anything was drawn in the rectangle given in millimetres.</summary>
    Private Shared Function Tinta(hoja As Bitmap, x1 As Single, y1 As Single, x2 As Single, y2 As Single) As Boolean
        ' Millimetres become pixels by dividing by 0.254, and both ends are inclusive: 0 to 100 mm
        ' scans pixels 0 to 394 (100 / 0.254 = 393.7, rounded by CInt).
        For x As Integer = CInt(x1 / 0.254) To CInt(x2 / 0.254)
            For y As Integer = CInt(y1 / 0.254) To CInt(y2 / 0.254)
                ' White has red 255, so only a dark stroke passes this test, and the first one
                ' found ends the scan.
                If hoja.GetPixel(x, y).R < 128 Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub ImprimirNombreDibujaLosTextosDesdeLaEsquinaDelRecuadro()
        Using f As New frmMain
            f.nudRecuadroPosX.Value = 40
            f.nudCongregacionPosY.Value = 45.5D
            Dim hoja As Bitmap = Pagina(f, False)
            Dim config As cConfig = CType(GetType(frmMain).GetField("m_objConfig", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), cConfig)
            ' Each point is the frame corner (40, 30) plus that text's offset: X 40 + 20 = 60 for
            ' both, and the congregation's Y 45.5 + 30 = 75.5.
            Assert.Equal(New PointF(60, 68.5), config.Nombre)
            Assert.Equal(New PointF(60, 75.5), config.Congregacion)
            Assert.True(Tinta(hoja, 0, 0, 100, 100))
        End Using
    End Sub

    <Fact>
    Public Sub ImprimirRecuadroDibujaLasLineasDeCorte()
        Using f As New frmMain
            f.nudRecuadroPosX.Value = 40
            Dim hoja As Bitmap = Pagina(f, True)
            ' the frame is 81 x 51 at 40,30: lines 10 mm beyond each side
            Assert.True(Tinta(hoja, 32, 29.5, 33, 30.5))
            ' With the frame at 40,30 and 81 x 51, the bottom edge is y = 81 and the right edge x
            ' = 121; the bottom line runs on to x = 131, so x 128 to 129 must be inked.
            Assert.True(Tinta(hoja, 128, 80.5, 129, 81.5))
            ' The left edge x = 40 extends 10 mm above the top (y 30 to 20), so y 22 to 23 must be
            ' inked.
            Assert.True(Tinta(hoja, 39.5, 22, 40.5, 23))
            ' The right edge x = 121 extends 10 mm below the bottom (y 81 to 91), so y 88 to 89
            ' must be inked.
            Assert.True(Tinta(hoja, 120.5, 88, 121.5, 89))
            ' The inside of the frame must stay clear: the lines are drawn only beyond the
            ' corners.
            Assert.False(Tinta(hoja, 60, 40, 100, 70))
        End Using
    End Sub

    <Fact>
    Public Sub LaPlantillaGuardaYRecuperaTextosPosicionesYFuentes()
        ' The template is written under the program root and read back by a second form.
        Dim fichero As String = Path.Combine(tjUtilPack.Ruta.Raiz, "prueba.Ptl")
        Using f As New frmMain
            f.txtNombre.Text = "Ana Pérez"
            f.txtCongregacion.Text = "Centro"
            f.nudRecuadroAncho.Value = 90
            f.nudNombrePosY.Value = 12.5D
            f.txtNombre.Font = New Font(FontFamily.GenericSerif, 14, FontStyle.Bold Or FontStyle.Italic)
            f.txtCongregacion.ForeColor = Color.Blue
            Llamar(f, "GrabaPlantilla", fichero)
        End Using
        ' A fresh form, so every value checked below can only have come from the file.
        Using f As New frmMain
            Llamar(f, "CargarPlantilla", fichero)
            Assert.Equal("Ana Pérez", f.txtNombre.Text)
            Assert.Equal("Centro", f.txtCongregacion.Text)
            Assert.Equal(90D, f.nudRecuadroAncho.Value)
            Assert.Equal(12.5D, f.nudNombrePosY.Value)
            Assert.Equal(FontFamily.GenericSerif.Name, f.txtNombre.Font.Name)
            ' The font size is a Single; 14 converts exactly, so the comparison is exact.
            Assert.Equal(14, f.txtNombre.Font.Size)
            Assert.True(f.txtNombre.Font.Bold And f.txtNombre.Font.Italic And Not f.txtNombre.Font.Underline)
            ' ToArgb compares the colour values alone; Color equality also compares known-colour
            ' identity, which a colour read back from a file need not keep.
            Assert.Equal(Color.Blue.ToArgb, f.txtCongregacion.ForeColor.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub TipoLetraCambiaFuenteYColorDelNombre()
        Using f As New frmMain
            ' PerformClick does nothing unless the button can be selected, which needs the form to
            ' be shown.
            f.Show()
            ' A Forms timer ticks on the UI thread, so it keeps running inside the modal loop that
            ' the button's dialog starts.
            Dim reloj As New Timer With {.Interval = 100}
            AddHandler reloj.Tick, Sub()
                                       ' The dialog is found as any visible open form other than
                                       ' f; the list is copied first because closing a form
                                       ' changes Application.OpenForms.
                                       For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot f AndAlso x.Visible).ToList
                                           ' Stopped at once so the dialog is answered only one
                                           ' time.
                                           reloj.Stop()
                                           ' Font and colour are set before closing, so the click
                                           ' code reads these values once the dialog returns OK.
                                           f.FontDialog1.Font = New Font(FontFamily.GenericMonospace, 16, FontStyle.Underline)
                                           f.FontDialog1.Color = Color.Green
                                           ' Setting DialogResult on a modal form closes it and
                                           ' makes the dialog call return OK.
                                           d.DialogResult = DialogResult.OK
                                       Next
                                   End Sub
            reloj.Start()
            ' Blocks until the timer closes the dialog; the assertions then see the values the
            ' click code applied.
            f.btnTipoLetra1.PerformClick()
            Assert.Equal(FontFamily.GenericMonospace.Name, f.txtNombre.Font.Name)
            Assert.True(f.txtNombre.Font.Underline)
            Assert.Equal(Color.Green.ToArgb, f.txtNombre.ForeColor.ToArgb)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraElPrograma()
        Using f As New frmMain
            ' Sender and event arguments are passed as Nothing; the handler does not use them.
            Assert.Contains("tjTarjetas", TituloAcercaDe(Sub() Llamar(f, "AcercaDe_LinkClicked", Nothing, Nothing)))
        End Using
    End Sub

End Class
