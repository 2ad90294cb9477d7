' xUnit tests that drive the reading-plan window through its named controls and check what it
' shows and what it writes to the XML config. They cover the plan combo, the previous, current and
' next day lists, the navigation buttons, the day kept for each plan, handing the day's passage
' codes to the external reader, the default plan set through the configuration window, and
' restoring the window's position and size. Each test starts from the 30-day data and deleted
' config that Preparar writes in the constructor.
Imports System.IO
Imports Xunit

Public Class FrmMainTests

    ''' <summary>
    ''' xUnit creates a new instance for every test, so each fact starts with no config file and
    ''' newly written data.
    ''' </summary>
    Public Sub New()
        Preparar()
    End Sub

    <Fact>
    Public Sub ElegirPlanMuestraSusDias()
        Using f As New FrmMain
            f.Show()
            ' Index 2 follows the order of Planes and is "Escrituras_Hebreas". With no saved day
            ' the plan opens at day 1, and the next list holds 20 days, starting at day 2.
            Ctl(Of ComboBox)(f, "cbLectura").SelectedIndex = 2
            Assert.Equal({"Escrituras_Hebreas 1"}, Dia(f, "lvwActual"))
            Assert.Equal("Escrituras_Hebreas 2", Dia(f, "lvwSiguiente")(0))
            Assert.Equal(20, Dia(f, "lvwSiguiente").Length)
            Assert.Equal(3, Ctl(Of ListView)(f, "lvwActual").Columns.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SiguienteAnteriorYDiaEscritoSeGuardanPorPlan()
        Using f As New FrmMain
            f.Show()
            Ctl(Of ComboBox)(f, "cbLectura").SelectedIndex = 1
            ' On "Completa" the day goes 1 → 2 → 3 and then back to 2, which leaves day 1 in the
            ' previous list.
            Ctl(Of Button)(f, "btnSiguiente").PerformClick()
            Ctl(Of Button)(f, "btnSiguiente").PerformClick()
            Ctl(Of Button)(f, "btnAnterior").PerformClick()
            Assert.Equal({"Completa 2"}, Dia(f, "lvwActual"))
            Assert.Equal({"Completa 1"}, Dia(f, "lvwAnterior"))
            ' Both the plan switch and the typed day must be written by the time the form is
            ' disposed. Index 3 is saved under the key "Cristianas", not under the plan's file
            ' name.
            Ctl(Of ComboBox)(f, "cbLectura").SelectedIndex = 3
            Ctl(Of TextBox)(f, "txtNSemana").Text = "7"
        End Using
        Dim cfg As New tjUtilPack.ConfigXml(cFormatoTexto.NombreFichConfig)
        Assert.Equal(2, cfg.GetValue("Lectura", "Completa", 0))
        Assert.Equal(7, cfg.GetValue("Lectura", "Cristianas", 0))
        Using f As New FrmMain
            ' The form is not shown here. Choosing "Completa" again must bring back day 2 from the
            ' config.
            Ctl(Of ComboBox)(f, "cbLectura").SelectedIndex = 1
            Assert.Equal("2", Ctl(Of TextBox)(f, "txtNSemana").Text)
            Assert.Equal({"Completa 2"}, Dia(f, "lvwActual"))
        End Using
    End Sub

    <Fact>
    Public Sub LeerEnTjBiblosPasaLosPasajesDelDia()
        Dim salida As String = Path.Combine(tjUtilPack.Ruta.Raiz, "argumentos.txt")
        Dim programa As String = Path.Combine(tjUtilPack.Ruta.Raiz, "tjbiblos.exe")
        File.Delete(salida)
        ' Stands in a reader executable: a shell script that writes its arguments to salida. It is
        ' marked executable so Process.Start can run it.
        File.WriteAllText(programa, "#!/bin/sh" & vbLf & "echo ""$@"" > '" & salida & "'" & vbLf)
        Process.Start("chmod", "+x """ & programa & """").WaitForExit()
        ' A row with an empty day field is added to the last day (30). The row for day 40 lies
        ' past the 30 days that the .inf declares and must not appear.
        File.AppendAllText(Path.Combine(tjUtilPack.Ruta.DatosVarios, "Lectura_Cronologica.txt"), vbTab & "Salmo 1" & vbTab & "19001/19002" & vbLf)
        File.AppendAllText(Path.Combine(tjUtilPack.Ruta.DatosVarios, "Lectura_Cronologica.txt"), "40" & vbTab & "Otro" & vbTab & "20001" & vbLf)
        Using f As New FrmMain
            f.Show()
            Ctl(Of TextBox)(f, "txtNSemana").Text = "29"
            Ctl(Of Button)(f, "btnSiguiente").PerformClick()
            ' Typing 29 and pressing Siguiente moves to day 30, which shows both of its rows.
            Assert.Equal({"Cronologica 30", "Salmo 1"}, Dia(f, "lvwActual"))
            Ctl(Of Button)(f, "btnMostrar").PerformClick()
        End Using
        ' The reader runs on its own, so the test polls for up to 50 × 100 ms until the echoed
        ' line, which ends with a newline, has been written.
        For i As Integer = 1 To 50
            If File.Exists(salida) AndAlso File.ReadAllText(salida).Contains(vbLf) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Each passage code gets a "b" prefix and slash-separated codes are split: "30001" plus
        ' "19001/19002" become three arguments.
        Assert.Equal("b30001 b19001 b19002", File.ReadAllText(salida).Trim)
    End Sub

    <Fact>
    Public Sub ConfiguracionGuardaElPlanPorDefecto()
        Using f As New FrmMain
            Assert.Equal(0, Ctl(Of ComboBox)(f, "cbLectura").SelectedIndex)
            ' The callback runs on the frmConfig once it opens. It picks plan 2 and clicks the
            ' second menu item, which has to save, since the next window opens on plan 2.
            AlAbrir(Of frmConfig)(Sub(c)
                                      Ctl(Of ComboBox)(c, "cbLectura").SelectedIndex = 2
                                      c.Menu.MenuItems(1).PerformClick()
                                  End Sub)
            Llamar(f, "Configuracion_LinkClicked", Nothing, Nothing)
        End Using
        Using f As New FrmMain
            Assert.Equal(2, Ctl(Of ComboBox)(f, "cbLectura").SelectedIndex)
            Assert.Equal({"Escrituras_Hebreas 1"}, Dia(f, "lvwActual"))
        End Using
    End Sub

    <Fact>
    Public Sub LaVentanaConservaPosicionYTamanoConSusControles()
        Dim controles As String
        Using f As New FrmMain
            f.Show()
            ' DoEvents lets the new bounds be applied before the control positions are recorded
            ' and the form is closed.
            f.Bounds = New Rectangle(120, 80, 700, 450)
            Application.DoEvents()
            controles = Sitios(f)
            f.Close()
        End Using
        Dim cfg As New tjUtilPack.ConfigXml(cFormatoTexto.NombreFichConfig)
        ' The config stores Left, Top, Width and Height separately. Here they are joined in the
        ' same order as the Rectangle.
        Assert.Equal("120 80 700 450", cfg.GetValue("Form", "Left", 0) & " " & cfg.GetValue("Form", "Top", 0) & " " & cfg.GetValue("Form", "Width", 0) & " " & cfg.GetValue("Form", "Height", 0))
        Using f As New FrmMain
            f.Show()
            Application.DoEvents()
            Assert.Equal(New Rectangle(120, 80, 700, 450), f.Bounds)
            ' After restoring, the five controls must be laid out exactly as before.
            Assert.Equal(controles, Sitios(f))
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Makes a single string from the bounds of five controls, so two layouts can be compared with
    ''' one Equal.
    ''' </summary>
    Private Shared Function Sitios(f As FrmMain) As String
        Return String.Join(" ", {"cbLectura", "Configuracion", "AcercaDe", "btnMostrar", "lvwActual"}.Select(Function(c) Ctl(Of Control)(f, c).Bounds.ToString))
    End Function

    <Fact>
    Public Sub ElUltimoDiaDelPlanSeMuestra()
        Using f As New FrmMain
            f.Show()
            Ctl(Of TextBox)(f, "txtNSemana").Text = "30"
            Ctl(Of Button)(f, "btnSiguiente").PerformClick()
            ' Siguiente on the last day keeps the day at 30 instead of moving past the plan's end.
            Assert.Equal("30", Ctl(Of TextBox)(f, "txtNSemana").Text)
        End Using
        Using f As New FrmMain
            Assert.Equal({"Cronologica 30"}, Dia(f, "lvwActual"))
            Assert.Equal("Cronologica 29", Dia(f, "lvwAnterior").Last)
        End Using
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraElPrograma()
        Using f As New FrmMain
            ' TituloAcercaDe gets the title of the about window that the handler opens.
            Assert.Contains("tjLectura", TituloAcercaDe(Sub() Llamar(f, "AcercaDe_LinkClicked", Nothing, Nothing)))
        End Using
    End Sub

End Class
