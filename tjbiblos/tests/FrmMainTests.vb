' xUnit tests that drive frmMain only through its controls, menus and handlers, then check what it
' displays or writes to disk. xUnit builds a new instance for every test, so the constructor's
' call to Preparar gives each test the same two translations and empty list folders. A window
' opened by a click is driven by code passed to AlAbrir before that click. Responder is called
' before a click that raises a message box.
Imports System.IO
Imports tjUtilPack
Imports Xunit

Public Class FrmMainTests

    Public Sub New()
        Preparar()
    End Sub

    ''' <summary>
    ''' The list shows "(key) name" in key order, and the counter counts the entries. With both
    ''' files deleted, cMain.Main reports the missing translations and never opens frmMain, which
    ''' the AlAbrir hook would have recorded.
    ''' </summary>
    <Fact>
    Public Sub ArrancaConLasTraduccionesOTerminaSinEllas()
        Using f As frmMain = Abrir()
            Assert.Equal({"(NM) Nuevo Mundo", "(RV) Reina-Valera"}, f.lvwTraducciones.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal("2 Traducciones Disponibles.", f.lblInfoTraducciones.Text)
            f.Close()
        End Using
        File.Delete(Path.Combine(Ruta.Biblias, "NM.bbl"))
        File.Delete(Path.Combine(Ruta.Biblias, "RV.bbl"))
        ' without translations it says so and ends with no window
        Dim ventana As Boolean = False
        AlAbrir("frmMain", Sub(v)
                               ventana = True
                               v.Close()
                           End Sub)
        Assert.Equal("No hay traducciones de la biblia disponibles", Aviso(AddressOf cMain.Main))
        Assert.False(ventana)
    End Sub

    <Fact>
    Public Sub ListaSemanalLocalODescargada()
        Using f As frmMain = Abrir()
            ' Index 2 of the list-type combo selects the weekly list, whose file name is "ls",
            ' plus the chosen week's value, plus ".txt".
            f.cbTipoListaTextos.SelectedIndex = 2
            Dim fichero As String = "ls" & CType(f.cbSemana.SelectedItem, ListItem).Valor & ".txt"
            Using web As New ServidorWeb
                ' The served file covers three line kinds: "00Semana" becomes the heading
                ' "Semana", "6701 Lectura" becomes "- 01 Lectura -", and "01001:1-2" becomes
                ' "Génesis 001:1-2".
                web.Poner("/listas2/" & fichero, "00Semana" & vbLf & "6701 Lectura" & vbLf & "01001:1-2" & vbLf)
                f.btnBuscarLista.PerformClick()
            End Using
            Assert.Equal({"Semana", "- 01 Lectura -", "Génesis 001:1-2"}, Textos(f.lstListaTextos))
            ' The server is disposed by now, so the second result can only come from the copy
            ' written in Ruta.Listas; a local file is read when present.
            File.WriteAllText(Path.Combine(Ruta.Listas, fichero), "43003:16" & vbLf)
            f.btnBuscarLista.PerformClick()
            Assert.Equal({"Juan 003:16"}, Textos(f.lstListaTextos))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ListasPersonalesCrearEditarGuardarYBorrar()
        Using f As frmMain = Abrir()
            ' The first frmLista run creates "Mia" with two references. The second checks that the
            ' editor opens on the selected list, then replaces its content, which the file
            ' afterwards holds line for line.
            AlAbrir("frmLista", Sub(l)
                                    Dim lista = CType(l, Windows.frmLista)
                                    lista.txtNombre.Text = "Mia"
                                    lista.txtLista.Text = "01001:1" & vbCrLf & "43003:16"
                                    lista.btnGuardar.PerformClick()
                                End Sub)
            f.mnuCrearListaPersonal.PerformClick()
            f.cbPersonales.SelectedItem = "Mia"
            Assert.Equal({"Génesis 001:1", "Juan 003:16"}, Textos(f.lstListaTextos))
            AlAbrir("frmLista", Sub(l)
                                    Dim lista = CType(l, Windows.frmLista)
                                    Assert.Equal("Mia", lista.txtNombre.Text)
                                    lista.txtLista.Text = "01001:2"
                                    lista.btnGuardar.PerformClick()
                                End Sub)
            f.mnuEditarListaPersonal.PerformClick()
            Assert.Equal({"01001:2"}, File.ReadAllLines(Path.Combine(Ruta.ListasPersonales, "Mia.txt")))
            f.TabControl1.SelectedTab = f.tbBusqueda
            f.lstBusqueda.Items.Add(New ListItem("Juan 3:16", "43003:16"))
            ' The save dialog is found by its title. Its text box and OK button are reached by
            ' flattening its controls one level deep.
            AlAbrir("Guardar Lista de Textos", Sub(d)
                                                   Dim todos = d.Controls.Cast(Of Control).SelectMany(Function(c) c.Controls.Cast(Of Control).Concat({c}))
                                                   todos.OfType(Of TextBox).First.Text = "Otra"
                                                   Responder(DialogResult.OK)
                                                   todos.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                               End Sub)
            f.mnuGuardarListaActual.PerformClick()
            Assert.Equal({"43003:16"}, File.ReadAllLines(Path.Combine(Ruta.ListasPersonales, "Otra.txt")))
            f.TabControl1.SelectedTab = f.tbListaTextos
            f.cbPersonales.SelectedItem = "Mia"
            Responder(DialogResult.Yes)
            f.mnuEliminarListaPersonal.PerformClick()
            Assert.False(File.Exists(Path.Combine(Ruta.ListasPersonales, "Mia.txt")))
            ' After "Mia" is deleted, the combo keeps its first entry, the "Listas Personales"
            ' heading, plus the remaining list.
            Assert.Equal({"Listas Personales", "Otra"}, f.cbPersonales.Items.Cast(Of String))
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' With default settings, each checked translation gets its own block headed by reference and
    ''' name, NM before RV. With option 2 of cbMostrarNombreTraduccion, separate verses on and NM
    ''' unchecked, the header carries no name and each RV verse sits on its own line.
    ''' </summary>
    <Fact>
    Public Sub UnPasajeSeMuestraEnCadaTraduccionMarcada()
        Using f As frmMain = Abrir()
            f.lstBusqueda.Items.Add(New ListItem("Génesis 1:1-2", "01001:1-2"))
            f.lstBusqueda.SelectedIndex = 0
            Dim texto As String = f.txtDatos.RichTextBox1.Text
            Assert.StartsWith("Génesis 1:1-2 (Nuevo Mundo)" & vbCrLf & "1 En el principio Dios creó los cielos y la tierra. 2 La tierra", texto)
            Assert.True(texto.IndexOf("(Nuevo Mundo)") < texto.IndexOf("Génesis 1:1-2 (Reina-Valera)"))
            f.cbMostrarNombreTraduccion.SelectedIndex = 2
            f.chkSepararVersiculos.Checked = True
            f.lvwTraducciones.Items(0).Checked = False
            ' Setting -1 and then 0 changes the selection again, so the passage is rebuilt with
            ' the new options.
            f.lstBusqueda.SelectedIndex = -1
            f.lstBusqueda.SelectedIndex = 0
            Assert.Equal("Génesis 1:1-2" & vbCrLf & "1 En el principio creó Dios los cielos y la tierra." & vbCrLf & "2 Y la tierra estaba desordenada.", f.txtDatos.RichTextBox1.Text.Trim)
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Index 1 of the translation combo is RV. The upper-case term matches the lower-case "tierra"
    ''' in Génesis 1:1 and 1:2. The two-letter term raises a message, answered OK, and leaves the
    ''' list empty.
    ''' </summary>
    <Fact>
    Public Sub ConcordanciaDeUnaTraduccion()
        Using f As frmMain = Abrir()
            f.TabControl1.SelectedTab = f.tbConcordancia
            f.cbConcordanciaTraducciones.SelectedIndex = 1
            f.txtConcordanciaBuscar.Text = "TIERRA"
            f.btnConcordanciaBuscar.PerformClick()
            Assert.Equal({"Génesis 1:1", "Génesis 1:2"}, Textos(f.lstConcordancia))
            Assert.Equal("2 textos encontrados en la traduccion Reina-Valera", f.txtDatos.RichTextBox1.Text)
            f.txtConcordanciaBuscar.Text = "ti"
            Responder(DialogResult.OK)
            f.btnConcordanciaBuscar.PerformClick()
            Assert.Empty(f.lstConcordancia.Items)
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Book index 42 is Juan, the book numbered 43 in the data. Chapter 22 is not in the data, so
    ''' after the message the earlier entry stays as the only one. A non-integer chapter is rejected
    ''' with the message shown.
    ''' </summary>
    <Fact>
    Public Sub BusquedaPorLibroCapituloYVersiculos()
        Using f As frmMain = Abrir()
            f.TabControl1.SelectedTab = f.tbBusqueda
            f.cbBusquedaLibros.SelectedIndex = 42
            f.txtBusquedaCapitulo.Text = "3"
            f.txtBusquedaVersiculos.Text = "16-17"
            f.btnBusquedaBuscar.PerformClick()
            Assert.Equal({"Juan 3:16"}, Textos(f.lstBusqueda))
            Assert.Contains("Juan 3:16 (Reina-Valera)", f.txtDatos.RichTextBox1.Text)
            f.txtBusquedaCapitulo.Text = "22"
            f.txtBusquedaVersiculos.Text = "1"
            Responder(DialogResult.OK)
            f.btnBusquedaBuscar.PerformClick()
            Assert.Equal(1, f.lstBusqueda.Items.Count)
            f.txtBusquedaCapitulo.Text = "3.5"
            Assert.Equal("El capitulo no es valido", Aviso(AddressOf f.btnBusquedaBuscar.PerformClick))
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The expected headings show the two extraction orders: first grouped by entry, then by
    ''' translation. Lines starting with a digit are verse text and are filtered out, so only
    ''' headings are compared. The "67Tema" entry appears as the bare heading "Tema".
    ''' </summary>
    <Fact>
    Public Sub ExtraerLimpiarYBorrarEntradas()
        Using f As frmMain = Abrir()
            f.TabControl1.SelectedTab = f.tbBusqueda
            f.lstBusqueda.Items.Add(New ListItem("Génesis 1:1", "01001:1"))
            f.lstBusqueda.Items.Add(New ListItem("- Tema -", "67Tema"))
            f.lstBusqueda.Items.Add(New ListItem("Juan 3:16", "43003:16"))
            f.cbMostrarNombreTraduccion.SelectedIndex = 2
            f.mnuListaExtraerTextos.PerformClick()
            Dim lineas() As String = f.txtDatos.RichTextBox1.Lines.Where(Function(l) l.Length > 0 AndAlso Not Char.IsDigit(l(0))).ToArray()
            Assert.Equal({"Génesis 1:1", "Génesis 1:1 (Reina-Valera)", "Tema", "Juan 3:16", "Juan 3:16 (Reina-Valera)"}, lineas)
            f.mnuListaExtraerTraduccion.PerformClick()
            lineas = f.txtDatos.RichTextBox1.Lines.Where(Function(l) l.Length > 0 AndAlso Not Char.IsDigit(l(0))).ToArray()
            Assert.Equal({"Génesis 1:1", "Tema", "Juan 3:16", "Génesis 1:1 (Reina-Valera)", "Tema", "Juan 3:16 (Reina-Valera)"}, lineas)
            f.lstBusqueda.SelectedIndex = 1
            ' The Delete key goes through the private KeyUp handler and removes the selected
            ' entry, the "- Tema -" row.
            Llamar(f, "lstBusqueda_KeyUp", f.lstBusqueda, New KeyEventArgs(Keys.Delete))
            Assert.Equal({"Génesis 1:1", "Juan 3:16"}, Textos(f.lstBusqueda))
            f.mnuLimpiarListaActual.PerformClick()
            Assert.Empty(f.lstBusqueda.Items)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TraduccionesYPerfiles()
        Using f As frmMain = Abrir()
            ' Unchecking all and then inverting must leave every translation checked.
            f.mnuTraduccionesDesmarcarTodo.PerformClick()
            f.mnuTraduccionesInvertirSeleccion.PerformClick()
            Assert.True(f.lvwTraducciones.Items.Cast(Of ListViewItem).All(Function(i) i.Checked))
            ' The new profile lists NM, then RV. Selecting row 1 and moving it up gives RV, NM;
            ' unchecking row 1 then unchecks NM. That order and those checks are what frmMain must
            ' show after "Mio" is chosen.
            AlAbrir("frmPerfiles", Sub(p)
                                       Dim perfiles = CType(p, frmPerfiles)
                                       perfiles.btnNuevoPerfil.PerformClick()
                                       perfiles.txtNombre.Text = "Mio"
                                       perfiles.lvwBiblias.Items(1).Selected = True
                                       perfiles.btnArriba.PerformClick()
                                       perfiles.lvwBiblias.Items(1).Checked = False
                                       Responder(DialogResult.Yes)
                                       perfiles.btnGrabar.PerformClick()
                                       perfiles.Close()
                                   End Sub)
            f.mnuEditarPerfiles.PerformClick()
            Assert.Equal("Mio", f.cbPerfiles.SelectedItem)
            Assert.Equal({"(RV) Reina-Valera", "(NM) Nuevo Mundo"}, f.lvwTraducciones.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            Assert.Equal({True, False}, f.lvwTraducciones.Items.Cast(Of ListViewItem).Select(Function(i) i.Checked))
            f.lstBusqueda.Items.Add(New ListItem("Juan 3:16", "43003:16"))
            f.lstBusqueda.SelectedIndex = 0
            ' With NM unchecked by the profile, the passage shows only the RV text.
            Assert.DoesNotContain("Nuevo Mundo", f.txtDatos.RichTextBox1.Text)
            AlAbrir("frmPerfiles", Sub(p)
                                       Dim perfiles = CType(p, frmPerfiles)
                                       perfiles.cbPerfiles.SelectedItem = "Mio"
                                       Responder(DialogResult.Yes)
                                       perfiles.btnBorrar.PerformClick()
                                       perfiles.Close()
                                   End Sub)
            f.mnuEditarPerfiles.PerformClick()
            ' Once "Mio" is deleted, only the "- Sin Perfil -" entry is left.
            Assert.Equal({"- Sin Perfil -"}, f.cbPerfiles.Items.Cast(Of String))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ConfiguracionCambiaElFormatoYAcercaDe()
        Using f As frmMain = Abrir()
            ' The config dialog saves the type "Suelto", size 20 and italic. It is opened through
            ' the private Configuracion_LinkClicked handler. The verse text "16 Porque" is then
            ' checked for that size and style.
            AlAbrir("frmConfig", Sub(c)
                                     Dim config = CType(c, Windows.frmConfig)
                                     config.cbTipo.SelectedItem = "Suelto"
                                     config.nudTamaño.Value = 20
                                     config.chkCursiva.Checked = True
                                     config.btnGuardar.PerformClick()
                                 End Sub)
            Llamar(f, "Configuracion_LinkClicked", Nothing, Nothing)
            f.lstBusqueda.Items.Add(New ListItem("Juan 3:16", "43003:16"))
            f.lstBusqueda.SelectedIndex = 0
            Dim caja As RichTextBox = f.txtDatos.RichTextBox1
            caja.Select(caja.Text.IndexOf("16 Porque"), 5)
            Assert.Equal(20, caja.SelectionFont.Size)
            Assert.True(caja.SelectionFont.Italic)
            ' The about box title is read through TituloAcercaDe and must name tjBiblos.
            Assert.Contains("tjBiblos", TituloAcercaDe(Sub() Llamar(f, "AcercaDe_LinkClicked", Nothing, Nothing)))
            f.Close()
        End Using
    End Sub

End Class
