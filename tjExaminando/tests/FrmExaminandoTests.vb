' Drives frmExaminando against the files Ayuda.Preparar writes: reading a day, saving and
' cancelling the format dialog, keeping window placement over two starts, and the about box. xUnit
' builds a new instance for each test, so the constructor gives every test a deleted configuration
' and fresh year files.
Imports Xunit

Public Class FrmExaminandoTests

    Public Sub New()
        Preparar()
    End Sub

    <Fact>
    Public Sub ElDiaDelCalendarioMuestraTextoYComentario()
        Using f As New frmExaminando
            f.Show()
            Dim calendario As MonthCalendar = Ctl(Of MonthCalendar)(f, "dpFecha")
            ' SetDate raises the calendar's date events, which make the form reread the year file
            ' Preparar wrote. lbTexto is trimmed because two line breaks follow the text.
            calendario.SetDate(New Date(2024, 3, 2))
            Assert.Equal("Texto del año 2024", Ctl(Of Label)(f, "lbAño").Text)
            Assert.Equal("Primera parte" & vbNewLine & "Segunda parte", Ctl(Of Label)(f, "lbTextoDelAño").Text)
            Assert.Equal("Texto del 2 de marzo", Ctl(Of Label)(f, "lbTexto").Text.Trim)
            Assert.Equal("Comentario del 2 de marzo", Ctl(Of Label)(f, "lbComentario").Text)
            calendario.SetDate(New Date(2024, 3, 1))
            Assert.Equal("Comentario del 1 de marzo", Ctl(Of Label)(f, "lbComentario").Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub FormatoSeGuardaYSeAplica()
        Dim fuente As String = Nothing
        Using f As New frmExaminando
            f.Show()
            Ctl(Of MonthCalendar)(f, "dpFecha").SetDate(New Date(2024, 3, 1))
            ' LinkLabel2_LinkClicked blocks in ShowDialog until frmConfig closes, so the edits and
            ' the menu click are handed over first and run while the dialog is open. The checks
            ' after closing show the click must end in a save.
            AlAbrir(Of frmConfig)(Sub(c)
                                      Dim fuentes As ComboBox = Ctl(Of ComboBox)(c, "cbFuentes_Comentario")
                                      fuentes.SelectedIndex = fuentes.Items.Count - 1
                                      fuente = fuentes.Text
                                      Ctl(Of ComboBox)(c, "cbTamaño_Comentario").Text = "20"
                                      Ctl(Of TextBox)(c, "txtColor_Comentario").BackColor = Color.Red
                                      Ctl(Of CheckBox)(c, "chkCursiva_Comentario").Checked = True
                                      Ctl(Of TextBox)(c, "txtColorFondo").BackColor = Color.Yellow
                                      c.Menu.MenuItems(1).PerformClick()
                                  End Sub)
            Llamar(f, "LinkLabel2_LinkClicked", Nothing, Nothing)
            Dim comentario As Label = Ctl(Of Label)(f, "lbComentario")
            Assert.Equal(fuente, comentario.Font.Name)
            Assert.Equal(20, comentario.Font.Size)
            Assert.True(comentario.Font.Italic)
            Assert.Equal(Color.Red.ToArgb, comentario.ForeColor.ToArgb)
            Assert.Equal(Color.Yellow.ToArgb, Ctl(Of Label)(f, "lbTexto").BackColor.ToArgb)
            f.Close()
        End Using
        ' A new cFormatoTexto reads the configuration back, so these checks prove the values
        ' reached the file and not only the labels.
        Dim formato As New cFormatoTexto
        Assert.Equal(fuente, formato.Comentario_Fuente)
        Assert.Equal(20, formato.Comentario_Tamaño)
        Assert.True(formato.Comentario_Cursiva)
    End Sub

    <Fact>
    Public Sub CancelarNoGuardaElFormato()
        Using f As New frmExaminando
            f.Show()
            AlAbrir(Of frmConfig)(Sub(c)
                                      Ctl(Of ComboBox)(c, "cbTamaño_Texto").Text = "40"
                                      c.Menu.MenuItems(0).PerformClick()
                                  End Sub)
            Llamar(f, "LinkLabel2_LinkClicked", Nothing, Nothing)
            f.Close()
        End Using
        ' Preparar deleted the configuration and cancelling closes without saving, so the 40 typed
        ' in must not come back.
        Assert.Equal(14, New cFormatoTexto().Texto_Tamaño)
    End Sub

    <Fact>
    Public Sub LaVentanaConservaPosicionYTamano()
        Dim sitio As New Rectangle(130, 90, 640, 520)
        ' cMain.Main is passed so both the restore before ShowDialog and the save after it run;
        ' the rectangle must survive both.
        Assert.Equal(sitio, SitioTrasDosArranques("frmExaminando", AddressOf cMain.Main, sitio))
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraElPrograma()
        Using f As New frmExaminando
            Assert.Contains("tjExaminando", TituloAcercaDe(Sub() Llamar(f, "LinkLabel1_LinkClicked", Nothing, Nothing)))
        End Using
    End Sub

End Class
