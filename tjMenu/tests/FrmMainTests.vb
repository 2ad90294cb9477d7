' Tests the tjMenu main form end to end under xUnit. Each test opens a real frmMain and drives it
' through menu items and dialog buttons. Where no public hook exists, it reaches private members
' by reflection. It then checks the buttons shown and the rows written to menu.ini. Programs
' started by buttons are observed through a small shell script that appends its arguments to a
' text file, which Ejecutado polls. Several tests close the form and open a new one to prove that
' what was set survives a restart.
Imports System.IO
Imports System.Reflection
Imports tjUtilPack
Imports Xunit

Public Class FrmMainTests

    ''' <summary>
    ''' Rows in these tests name the script just as programa.sh and still expect it to run, so it
    ''' sits in Ruta.Raiz.
    ''' </summary>
    Private ReadOnly mPrograma As String = Path.Combine(Ruta.Raiz, "programa.sh")
    Private ReadOnly mSalida As String = Path.Combine(Ruta.Raiz, "programa.txt")
    Private ReadOnly mMenu As String = Path.Combine(Ruta.Raiz, "menu.ini")

    ''' <summary>No buttons nor settings yet; a program that writes down its arguments.</summary>
    Public Sub New()
        ' xUnit builds a new instance for every test, so this runs before each one and leaves no
        ' saved menu, settings or earlier output behind.
        File.Delete(mMenu)
        File.Delete(Path.Combine(Ruta.Raiz, "ConfigMenu.xml"))
        File.Delete(mSalida)
        ' The script appends all its arguments as one line ended by echo's line feed. The single
        ' quotes keep a space in Ruta.Raiz from splitting the output path.
        File.WriteAllText(mPrograma, "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & mSalida & "'" & vbLf)
        ' Without the execute bit the form could not start the script directly.
        Process.Start("chmod", "+x """ & mPrograma & """").WaitForExit()
    End Sub

    ''' <summary>
    ''' Returns the texts in panel order, which is the order the assertions compare.
    ''' </summary>
    Private Shared Function Botones(f As frmMain) As String()
        Return f.FlowLayoutPanel1.Controls.OfType(Of Button).Select(Function(b) b.Text).ToArray()
    End Function

    Private Shared Function Boton(f As frmMain, titulo As String) As Button
        Dim b As Button = f.FlowLayoutPanel1.Controls.OfType(Of Button).First(Function(x) x.Text = titulo)
        ' Stores the button in the private field m_UltimoBoton, which the tests rely on to aim
        ' mnuConfigParametros and mnuBorrarBoton at this button.
        GetType(frmMain).GetField("m_UltimoBoton", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, b)
        Return b
    End Function

    ''' <summary>
    ''' Waits up to 50 × 100 ms = 5 s for a complete line, so a half-written line is never read.
    ''' Returns it trimmed, or Nothing if the script never wrote anything.
    ''' </summary>
    Private Function Ejecutado() As String
        For i As Integer = 1 To 50
            If File.Exists(mSalida) AndAlso File.ReadAllText(mSalida).EndsWith(vbLf) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        If Not File.Exists(mSalida) Then Return Nothing
        Return File.ReadAllText(mSalida).Trim
    End Function

    Private Shared Function Abrir() As frmMain
        Dim f As New frmMain
        f.Show()
        ' Lets queued messages run so the form has loaded its buttons before the test inspects it.
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub NuevoBotonSeEditaSeBorraYSeGuarda()
        Using f As frmMain = Abrir()
            ' The callback is handed over before mnuNuevoBoton is clicked, so it fills in the new
            ' button's dialog and saves it.
            AlAbrir(Of frmConfigMenu)(Sub(c)
                                          c.txtTitulo.Text = "Programa"
                                          c.txtDescripcion.Text = "Uno"
                                          c.txtRutaEjecutable.Text = "programa.sh"
                                          c.txtParametros.Text = "-a"
                                          c.btnGrabar.PerformClick()
                                      End Sub)
            f.mnuNuevoBoton.PerformClick()
            Assert.Equal({"Programa"}, Botones(f))
            Boton(f, "Programa")
            AlAbrir(Of frmConfigMenu)(Sub(c)
                                          Assert.Equal("-a", c.txtParametros.Text)
                                          c.txtTitulo.Text = "Editado"
                                          c.chkSeparador.Checked = True
                                          c.btnGrabar.PerformClick()
                                      End Sub)
            f.mnuConfigParametros.PerformClick()
            Assert.Equal({"Editado"}, Botones(f))
        End Using
        ' Checked after the form is disposed. Fields split by '·' are title, description, program,
        ' parameters, two empty fields, S from chkSeparador, then N and 0.
        Assert.Equal({"Editado·Uno·programa.sh·-a···S·N·0"}, File.ReadAllLines(mMenu))
        Using f As frmMain = Abrir()
            Assert.Equal({"Editado"}, Botones(f))
            ' Buttons also appear in MenuMinimizado, so the edited title must show there too.
            Assert.Contains("Editado", f.MenuMinimizado.Items.Cast(Of ToolStripItem).Select(Function(m) m.Text))
            Boton(f, "Editado")
            f.mnuBorrarBoton.PerformClick()
            Assert.Empty(Botones(f))
        End Using
        ' Deleting the only button leaves menu.ini present but with no lines.
        Assert.Empty(File.ReadAllLines(mMenu))
    End Sub

    <Fact>
    Public Sub UnBotonArrancaSuProgramaYLosAutomaticosAlEmpezar()
        ' a blank line doesn't stop the buttons after it
        File.WriteAllLines(mMenu, {"Uno·Primero·programa.sh·-x 1·-inicio··N·S·0", "", "Dos·Segundo·programa.sh·-y 2···N·N·0"})
        ' Uno is the only row with a fifth field and an S in its eighth, and only its -inicio is
        ' expected on open. Dos must not run by itself.
        Using f As frmMain = Abrir()
            Assert.Equal("-inicio", Ejecutado())
            ' Removing the output between checks makes each Ejecutado read only the latest launch.
            File.Delete(mSalida)
            Boton(f, "Dos").PerformClick()
            Assert.Equal("-y 2", Ejecutado())
            File.Delete(mSalida)
            ' The minimized-menu entry runs Uno with its own -x 1 parameters, not its startup
            ' ones.
            f.MenuMinimizado.Items.Cast(Of ToolStripItem).First(Function(m) m.Text = "Uno").PerformClick()
            Assert.Equal("-x 1", Ejecutado())
        End Using
    End Sub

    <Fact>
    Public Sub SoltarUnFicheroCreaOCambiaUnBoton()
        Dim otro As String = Path.Combine(Ruta.Raiz, "otro.sh")
        File.Copy(mPrograma, otro, True)
        Using f As frmMain = Abrir()
            Dim datos As New DataObject(DataFormats.FileDrop, {mPrograma})
            ' The drop handlers are private, so they are invoked by reflection with a
            ' DragEventArgs carrying a FileDrop list.
            GetType(frmMain).GetMethod("FlowLayoutPanel1_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.FlowLayoutPanel1, New DragEventArgs(datos, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
            ' Dropping on the empty panel adds a button titled with the file name minus its
            ' extension.
            Assert.Equal({"programa"}, Botones(f))
            datos = New DataObject(DataFormats.FileDrop, {otro})
            ' Dropping on an existing button replaces that button instead of adding one, as the
            ' single "otro" shows.
            GetType(frmMain).GetMethod("Boton_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Boton(f, "programa"), New DragEventArgs(datos, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
            Assert.Equal({"otro"}, Botones(f))
        End Using
        ' The saved row holds the file name otro.sh, not the full path that was dropped, with
        ' every other field empty except the trailing 0.
        Assert.Equal({"otro··otro.sh······0"}, File.ReadAllLines(mMenu))
    End Sub

    <Fact>
    Public Sub OrdenarBotonesGuardaODescarta()
        ' a button without a title is listed too, so each row moves its own button
        File.WriteAllLines(mMenu, {"A··programa.sh····N·N·0", "··programa.sh····N·N·0", "B··programa.sh····N·N·0"})
        Using f As frmMain = Abrir()
            ' B is moved above the untitled row, then the new order is saved.
            AlAbrir(Of frmOrdenarBotones)(Sub(o)
                                              o.lvwElementos.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "B").Selected = True
                                              o.btnArriba.PerformClick()
                                              o.btnGrabar.PerformClick()
                                          End Sub)
            f.mnuOrdenarBotones.PerformClick()
            Assert.Equal({"A", "B", ""}, Botones(f))
            ' Salir closes the dialog without saving, so the order from the first pass must stay.
            AlAbrir(Of frmOrdenarBotones)(Sub(o) o.btnSalir.PerformClick())
            f.mnuOrdenarBotones.PerformClick()
            Assert.Equal({"A", "B", ""}, Botones(f))
        End Using
        ' Only the first field, the title, is compared, proving the rows themselves were rewritten
        ' in the new order.
        Assert.Equal({"A", "B", ""}, File.ReadAllLines(mMenu).Select(Function(l) l.Split("·"c)(0)))
    End Sub

    <Fact>
    Public Sub ConfigurarMenuSeGuardaYSeAplica()
        File.WriteAllLines(mMenu, {"A··programa.sh····N·N·0"})
        Using f As frmMain = Abrir()
            AlAbrir(Of frmConfig)(Sub(c)
                                      c.txtColor.BackColor = Color.LightBlue
                                      c.nupBotonAncho.Value = 90
                                      c.nupBotonAlto.Value = 40
                                      c.chkSiempreVisible.Checked = True
                                      c.chkBotonSinBorde.Checked = False
                                      c.btnGrabar.PerformClick()
                                  End Sub)
            f.mnuConfigurarMenu.PerformClick()
            ' Colours are compared through ToArgb because Color equality also compares whether a
            ' colour is named, and a colour read back need not be the named LightBlue.
            Assert.Equal(Color.LightBlue.ToArgb, f.FlowLayoutPanel1.BackColor.ToArgb)
            Assert.Equal(New Size(90, 40), Boton(f, "A").Size)
            ' With chkBotonSinBorde cleared, buttons get a one-pixel flat border.
            Assert.Equal(1, Boton(f, "A").FlatAppearance.BorderSize)
            Assert.True(f.TopMost)
            ' Toggles both checked options before Salir so the reopened form can show they were
            ' kept.
            f.mnuFijarMenu.PerformClick()
            f.mnuEjecutarMinimizado.PerformClick()
            f.mnuSalir.PerformClick()
        End Using
        Using f As frmMain = Abrir()
            Assert.Equal(Color.LightBlue.ToArgb, f.FlowLayoutPanel1.BackColor.ToArgb)
            Assert.Equal(New Size(90, 40), Boton(f, "A").Size)
            Assert.True(f.mnuFijarMenu.Checked)
            Assert.True(f.mnuEjecutarMinimizado.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub SalirGuardaElSitioYAcercaDe()
        Using f As frmMain = Abrir()
            Assert.Contains("tjMenu", TituloAcercaDe(Sub() f.mnuAcercaDe.PerformClick()))
            ' The bounds set just before Salir must come back unchanged on the next open.
            f.Bounds = New Rectangle(150, 120, 260, 180)
            f.mnuSalir.PerformClick()
        End Using
        Using f As frmMain = Abrir()
            Assert.Equal(New Rectangle(150, 120, 260, 180), f.Bounds)
        End Using
    End Sub

End Class
