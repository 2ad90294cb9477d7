' Xunit tests for frmPrincipal and its format dialog. The constructor deletes
' configIlustraciones.xml, so each test starts from the cFormatoTexto defaults. The tests work
' frmConfig through a handler given before the menu click that opens it. They then check the text
' box font, colours and alignment, including in a new frmPrincipal that reads the saved file.
Imports System.IO
Imports Xunit

Public Class FrmPrincipalTests

    Public Sub New()
        File.Delete(cFormatoTexto.NombreFichConfig)
    End Sub

    <Fact>
    Public Sub ArrancaEnLaVentanaPrincipalYConservaSuSitio()
        Dim sitio As New Rectangle(140, 70, 520, 330)
        ' The same rectangle is expected back from SitioTrasDosArranques for frmPrincipal started
        ' through cMain.Main.
        Assert.Equal(sitio, SitioTrasDosArranques("frmPrincipal", AddressOf cMain.Main, sitio))
    End Sub

    <Fact>
    Public Sub FormatoGuardadoSeAplicaAlTexto()
        Dim fuente As String = Nothing
        Using f As New frmPrincipal
            f.Show()
            ' Centre comes from the default Alineado of 2 when no file exists.
            Assert.Equal(HorizontalAlignment.Center, f.txtTexto.TextAlign)
            AlAbrir(Of frmConfig)(Sub(c)
                                      ' The last installed font is chosen and its name kept, so it
                                      ' can be compared with the font applied later.
                                      c.cbFuentes.SelectedIndex = c.cbFuentes.Items.Count - 1
                                      fuente = c.cbFuentes.Text
                                      c.cbTamaño.Text = "20"
                                      c.chkNegrita.Checked = True
                                      c.chkSubrayado.Checked = True
                                      c.rbtDerecha.Checked = True
                                      c.txtColor.BackColor = Color.Blue
                                      c.txtColorFondo.BackColor = Color.Yellow
                                      c.mnuGuardar.PerformClick()
                                  End Sub)
            f.mnuFormato.PerformClick()
            Assert.Equal(fuente, f.txtTexto.Font.Name)
            Assert.Equal(20, f.txtTexto.Font.Size)
            ' Italic stays off because its box is not changed and the saved default is False.
            Assert.True(f.txtTexto.Font.Bold And f.txtTexto.Font.Underline And Not f.txtTexto.Font.Italic)
            Assert.Equal(HorizontalAlignment.Right, f.txtTexto.TextAlign)
            Assert.Equal(Color.Blue.ToArgb, f.txtTexto.ForeColor.ToArgb)
            Assert.Equal(Color.Yellow.ToArgb, f.txtTexto.BackColor.ToArgb)
            f.Close()
        End Using
        ' A new form applies the saved file in its constructor, so right alignment shows without
        ' calling Show.
        Using f As New frmPrincipal
            Assert.Equal(HorizontalAlignment.Right, f.txtTexto.TextAlign)
        End Using
    End Sub

    <Fact>
    Public Sub CancelarDejaElFormato()
        Using f As New frmPrincipal
            f.Show()
            AlAbrir(Of frmConfig)(Sub(c)
                                      c.rbtIzquierda.Checked = True
                                      c.mnuCancelar.PerformClick()
                                  End Sub)
            f.mnuFormato.PerformClick()
            Assert.Equal(HorizontalAlignment.Center, f.txtTexto.TextAlign)
            f.Close()
        End Using
        ' Cancelling writes nothing, so the file deleted by the constructor is still absent.
        Assert.False(File.Exists(cFormatoTexto.NombreFichConfig))
    End Sub

End Class
