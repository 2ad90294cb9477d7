' Bible reader form. BibleEngine loads the translations from Ruta.Biblias; lvwTraducciones lists
' them with the engine's 1-based index in a hidden second column, filled from the selected
' profile. Three tabs build lists of ListItem whose Valor is a reference: two-digit book, then
' chapter and optional ":verses", or the codes 67 and 00 for heading lines. Selecting an item
' renders it in every checked translation into txtDatos through cFormatoTexto, and the list menu
' renders, saves or clears the current tab's whole list. When no translation exists, the
' constructor closes and disposes the form, which the startup code checks.
Imports tjUtilPack
Imports tjUtilPack.Biblias
Imports System.Text

Public Class frmMain

    ''' <summary>
    ''' Holds every translation; Biblia(i) is addressed from 1 to Biblias.Count, the index kept in
    ''' each list item's hidden column.
    ''' </summary>
    Private mMotorBiblia As BibleEngine
    ''' <summary>
    ''' Book data addressed 1 to 66: long names and chapter counts.
    ''' </summary>
    Private mLibros As cLibros
    ''' <summary>
    ''' Writes formatted lines into txtDatos; recreated after the configuration dialog.
    ''' </summary>
    Private mFormateo As cFormatoTexto

    Sub New()
        ' The shared translator is set up before anything else, so every later Traducir call in
        ' this form uses the Spanish language file.
        cTraducir.g_obj = New cTraducir
        cTraducir.g_obj.FicheroLng = System.IO.Path.Combine(Ruta.Raiz, "Espanol.lng")
        InitializeComponent()
        Inicializar()
    End Sub

    Private Sub Inicializar()

        'Ajustamos la ruta.
        mMotorBiblia = New BibleEngine(Ruta.Biblias)
        ' With no translations the form closes and disposes itself inside the constructor; the
        ' startup code sees IsDisposed and skips Application.Run.
        If mMotorBiblia.Biblias.Count = 0 Then
            MsgBox("No hay traducciones de la biblia disponibles")
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If

        'cargo los libros de la biblia
        mLibros = New cLibros
        mFormateo = New cFormatoTexto

        'Presento el numero de traducciones y preparo el combo
        lblInfoTraducciones.Text = mMotorBiblia.Biblias.Count.ToString & " Traducciones Disponibles."
        ' Index 0 shows the translation's name on every citation.
        cbMostrarNombreTraduccion.SelectedIndex = 0

        cbBusquedaLibros.Items.Clear()
        Dim sSalida As New StringBuilder
        ' The combo holds the 66 books in order, so a selected index plus 1 is the book number
        ' used by the search.
        For a As Integer = 1 To 66
            ' Length 0 empties the builder so it is reused for each name.
            sSalida.Length = 0
            sSalida.Append(mLibros.Libro(a).NombreLargo)
            sSalida.Replace("á", "a")
            sSalida.Replace("é", "e")
            sSalida.Replace("í", "i")
            sSalida.Replace("ó", "o")
            sSalida.Replace("ú", "u")
            sSalida.Replace("É", "E")
            cbBusquedaLibros.Items.Add(sSalida.ToString)
        Next
        cbBusquedaLibros.SelectedIndex = 0

        'Configuro los combos de las listas
        InicializarTabListaTextos()

        Try
            Dim Libro As String
            lstBusqueda.Items.Clear()
            ' Arguments such as "b433:16" add a search item: book "43", shown as that book's long
            ' name plus "3:16", with value "433:16".
            Dim arCommand() As String = System.Environment.GetCommandLineArgs
            For Each sCommand As String In arCommand
                If sCommand.ToLower.StartsWith("b") AndAlso sCommand.Length > 3 Then
                    Libro = sCommand.Substring(1, 2)
                    ' The bounds are compared as text; an argument whose two characters pass this
                    ' but are not digits makes Convert.ToInt32 throw, and the empty Catch then
                    ' silently skips the remaining arguments.
                    If Libro >= "01" AndAlso Libro <= "66" Then
                        lstBusqueda.Items.Add(New ListItem(String.Concat(mLibros.Libro(Convert.ToInt32(Libro)).NombreLargo, " ", sCommand.Substring(3)), sCommand.Substring(1).Trim))
                    End If
                End If
            Next
            ' Starts on the search tab when the command line supplied references.
            If lstBusqueda.Items.Count > 0 Then
                TabControl1.SelectedTab = tbBusqueda
            End If
        Catch ex As Exception
            'No hay que pasar nada
        End Try

        ' Runs last: selecting a profile raises cbPerfiles_SelectedIndexChanged, which fills the
        ' translation list and the concordance combo.
        ActualizarComboPerfiles()

    End Sub

#Region " Control De Traducciones "

    Private Sub ActualizarComboPerfiles()
        ' Fills the combo with the profile names found in the engine's folder.
        frmPerfiles.CargarNombresPerfiles(mMotorBiblia.Ruta, cbPerfiles)
        cbPerfiles.Items.Insert(0, "- Sin Perfil -")
        ' Selects the first real profile when one exists; otherwise "no profile", which lists
        ' every translation.
        If cbPerfiles.Items.Count = 1 Then
            cbPerfiles.SelectedIndex = 0
        Else
            cbPerfiles.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the translation list and the concordance combo; an empty path lists every
    ''' translation checked, otherwise the profile's translations in its order with its check
    ''' states.
    ''' </summary>
    Private Sub CargarBibliasPerfil(ByVal PathPerfil As String)
        Dim lvwItem As ListViewItem
        Dim cadena As String

        ' Built for either branch but only read when a profile path is given.
        Dim sPerfil As New cPerfil(PathPerfil, mMotorBiblia)

        'Limpiamos el listView
        lvwTraducciones.Items.Clear()
        cbConcordanciaTraducciones.Items.Clear()

        If PathPerfil.Length = 0 Then
            For i As Integer = 1 To mMotorBiblia.Biblias.Count
                ' Each entry reads "(key) name"; the same text goes into both controls, so
                ' ConcordanciaBuscar can find an entry's index by matching it.
                cadena = String.Format("({0}) {1}", mMotorBiblia.Biblia(i).BibliaClave, mMotorBiblia.Biblia(i).BibliaNombre)
                lvwItem = New ListViewItem(cadena)
                ' The second column stores the engine index that every query reads back.
                lvwItem.SubItems.Add(i.ToString)
                lvwItem.Checked = True
                lvwTraducciones.Items.Add(lvwItem)
                cbConcordanciaTraducciones.Items.Add(cadena)
            Next
        Else
            For Each itemp As cPerfil.ItemPerfil In sPerfil.IndicePerfil
                cadena = String.Format("({0}) {1}", mMotorBiblia.Biblia(itemp.Index).BibliaClave, mMotorBiblia.Biblia(itemp.Index).BibliaNombre)
                lvwItem = New ListViewItem(cadena)
                lvwItem.SubItems.Add(itemp.Index.ToString)
                lvwItem.Checked = itemp.Marcado
                lvwTraducciones.Items.Add(lvwItem)
                cbConcordanciaTraducciones.Items.Add(cadena)
            Next
        End If

        'Redimensionamos las columnas
        lvwTraducciones.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)

        ' Set after the resize, so the index column is hidden.
        lvwTraducciones.Columns(1).Width = 0

        ' Selecting an entry here requires at least one translation in the list.
        cbConcordanciaTraducciones.SelectedIndex = 0

    End Sub

#End Region


#Region " Cargar Lista de Textos "

    ''' <summary>
    ''' Offers eight weeks starting on Monday: two past weeks, the current one and five ahead, with
    ''' the current week selected.
    ''' </summary>
    Private Sub InicializarTabListaTextos()
        ' Start two weeks back so the combo includes two past weeks.
        Dim fecha As Date = Date.Now.AddDays(-14)

        ' DayOfWeek counts from Sunday = 0, so this is the number of days back to Monday; Sunday
        ' gives −1 and needs 6. A Wednesday (3) goes back 2 days.
        Dim nDiasResta As Integer = fecha.DayOfWeek - 1
        If nDiasResta = -1 Then
            nDiasResta = 6
        End If

        fecha = fecha.AddDays(nDiasResta * -1)

        For i As Integer = 0 To 7
            Dim fechaFin As Date = fecha.AddDays(6)
            ' The value is the Monday as yyMMdd; the text shows the Monday and the Sunday.
            cbSemana.Items.Add(New ListItem("del " & fecha.ToString("dd/MM") & " al " & fechaFin.ToString("dd/MM"), fecha.ToString("yyMMdd")))
            fecha = fecha.AddDays(7)
        Next
        ' Index 2 is the current week, after the two past ones.
        cbSemana.SelectedIndex = 2

        cbTipoListaTextos.Items.Clear()
        ' The codes start the list file name, followed by the week's yyMMdd.
        cbTipoListaTextos.Items.Add(New ListItem("La Atalaya", "at"))
        cbTipoListaTextos.Items.Add(New ListItem("Estudio del Libro", "li"))
        cbTipoListaTextos.Items.Add(New ListItem("Lectura Semanal", "ls"))
        cbTipoListaTextos.SelectedIndex = 0

        CargarComboPersonales()

    End Sub

    Private Sub CargarComboPersonales()
        ' Every .txt file in the personal-lists folder is one list, shown by name without
        ' extension.
        Dim aDatos() As String = System.IO.Directory.GetFiles(Ruta.ListasPersonales, "*.txt")

        cbPersonales.Items.Clear()
        ' Item 0 is a placeholder, so real lists start at index 1.
        cbPersonales.Items.Add("Listas Personales")
        For Each fich As String In aDatos
            cbPersonales.Items.Add(System.IO.Path.GetFileNameWithoutExtension(System.IO.Path.GetFileName(fich)))
        Next
        ' Selecting index 0 raises cbPersonales_SelectedIndexChanged, which clears the output and
        ' stops.
        cbPersonales.SelectedIndex = 0

    End Sub

    Private Sub btnBuscarLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarLista.Click

        Try
            ' The output area also shows the progress messages added below.
            txtDatos.RichTextBox1.Clear()

            'Creamos el nombre del fichero
            Dim FicheroLista As String = CType(cbTipoListaTextos.SelectedItem, ListItem).Valor & CType(cbSemana.SelectedItem, ListItem).Valor & ".txt"

            ' The file name is the type code plus the week's yyMMdd plus ".txt".
            AñadirComentario(cTraducir.g_obj.Traducir("BuscarList", "Buscando lista de textos"))
            'Miramos si ya tenemos el fichero de descargas
            If Not System.IO.File.Exists(System.IO.Path.Combine(Ruta.Listas, FicheroLista)) Then
                ' A file already in the lists folder is reused; only a missing one is downloaded.
                AñadirComentario(cTraducir.g_obj.Traducir("BajarList", "Bajando lista de Internet") & "(" & Ruta.Web & ")")
                ' Downloads from the main address or the alternative one into the lists folder.
                Comunicaciones.DescargarLista(Ruta.WebDescargaLista & "/" & FicheroLista, _
                                                     Ruta.WebDescargaListaAlternativa & "/" & FicheroLista, _
                                                     System.IO.Path.Combine(Ruta.Listas, FicheroLista))
            End If

            ' Read in either case; if no file arrived, LeerLista finds none and leaves the list
            ' empty.
            LeerLista(System.IO.Path.Combine(Ruta.Listas, FicheroLista))

        Catch ex As Exception
            MsgBox("frmMain::btnBuscar_Click: " & ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Fills lstListaTextos from a list file; each line begins with a two-digit code that decides
    ''' how it shows.
    ''' </summary>
    Private Sub LeerLista(ByVal Path As String)
        Dim Linea As String
        Dim Libro As String

        '** Creamos el stringBuilder
        Dim sLista As New System.Text.StringBuilder(1000)
        Dim fReader As System.IO.StreamReader = Nothing
        Dim Version As Integer = 0

        Try

            ' Emptied first, so a missing or unreadable file leaves an empty list.
            lstListaTextos.Items.Clear()

            '** Si el fichero no existe ha abortado o ha sufrido un error
            If System.IO.File.Exists(Path) Then

                fReader = New System.IO.StreamReader(Path)
                Do While fReader.Peek <> -1

                    Linea = fReader.ReadLine()

                    '** Convertimos el libro en cadena
                    If Linea.Length > 2 Then
                        ' Lines of two characters or fewer have no text after the code and are
                        ' skipped.
                        Libro = Linea.Substring(0, 2)
                        ' A book line such as "433:16" shows as the long name plus "3:16" and
                        ' keeps the trimmed line as its value for LeerTextoLista.
                        If Libro >= "01" AndAlso Libro <= "66" Then
                            lstListaTextos.Items.Add(New ListItem(String.Concat(mLibros.Libro(Convert.ToInt32(Libro)).NombreLargo, " ", Linea.Substring(2)), Linea.Trim))
                        Else
                            ' Code 67 is a heading shown between dashes.
                            If Libro = "67" Then
                                lstListaTextos.Items.Add(New ListItem(String.Concat("- ", Linea.Substring(2), " -"), Linea.Trim))
                            Else
                                ' Code 00 shows its text as is; lines with any other code are
                                ' dropped.
                                If Libro = "00" Then
                                    lstListaTextos.Items.Add(New ListItem((Linea.Substring(2)), Linea.Trim))
                                End If
                            End If
                        End If
                    End If
                Loop
            End If

        Catch ex As Exception
            MsgBox("Error Al Leer La Lista De Textos")
        Finally
            ' Runs after every read, removing the progress messages from the output area.
            txtDatos.RichTextBox1.Clear()
            If Not fReader Is Nothing Then
                fReader.Close()
                fReader = Nothing
            End If
        End Try
    End Sub

    Private Sub cbPersonales_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPersonales.SelectedIndexChanged
        Try
            txtDatos.RichTextBox1.Clear()

            ' The placeholder and no selection only clear the output.
            If cbPersonales.SelectedIndex < 1 Then
                Exit Sub
            End If

            ' The selected name plus ".txt" is the file in the personal-lists folder.
            Dim Lista As String = cbPersonales.SelectedItem & ".txt"

            AñadirComentario(cTraducir.g_obj.Traducir("BusqList", "Buscando lista de textos"))

            LeerLista(System.IO.Path.Combine(Ruta.ListasPersonales, Lista))

        Catch ex As Exception
            MsgBox("frmMain::btnLeerPersonales_Click: " & ex.ToString)
        End Try

    End Sub

    Private Sub mnuEditarListaPersonal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditarListaPersonal.Click
        ' Index 0 is the placeholder, not a list.
        If cbPersonales.SelectedIndex < 1 Then
            MsgBox(cTraducir.g_obj.Traducir("SelectDoc", "Debe seleccionar un documento de la lista"))
            Exit Sub
        End If

        ' The list editor opens on the selected list's file.
        Using frm As New tjUtilPack.Windows.frmLista(System.IO.Path.Combine(Ruta.ListasPersonales, cbPersonales.SelectedItem & ".txt"))
            frm.Owner = Me
            frm.ShowDialog()
        End Using

        ' Reloaded because the editor may have created or renamed files.
        CargarComboPersonales()

    End Sub

    Private Sub mnuCrearListaPersonal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCrearListaPersonal.Click
        ' An empty path opens the editor for a new list.
        Using frm As New tjUtilPack.Windows.frmLista("")
            frm.Owner = Me
            frm.ShowDialog()
        End Using
        CargarComboPersonales()

    End Sub

    Private Sub mnuEliminarListaPersonal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEliminarListaPersonal.Click
        If cbPersonales.SelectedIndex < 1 Then
            MsgBox(cTraducir.g_obj.Traducir("SelectDoc", "Debe seleccionar un documento de la lista"))
            Exit Sub
        End If

        Const Titulo = "Borrar Lista"
        ' Nothing happens when the file no longer exists.
        If System.IO.File.Exists(System.IO.Path.Combine(Ruta.ListasPersonales, cbPersonales.SelectedItem & ".txt")) Then
            ' Answering No keeps the file.
            If MsgBox("¿Deseas borra el fichero '" & cbPersonales.SelectedItem & "' de tu lista personal?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Titulo) = MsgBoxResult.No Then
                Exit Sub
            End If
            System.IO.File.Delete(System.IO.Path.Combine(Ruta.ListasPersonales, cbPersonales.SelectedItem & ".txt"))
            ' Reloaded so the deleted list leaves the combo.
            CargarComboPersonales()
        End If


    End Sub

#End Region

#Region " Concordancia "

    Private Sub btnConcordanciaBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConcordanciaBuscar.Click
        ConcordanciaBuscar()
    End Sub

    ''' <summary>
    ''' Searches the translation chosen in the concordance combo and lists every hit with its
    ''' reference as the value.
    ''' </summary>
    Private Sub ConcordanciaBuscar()
        Dim RespuestaTraduccion As Integer
        Dim Resultados As New cResultados
        Dim TextoBuscar As String
        TextoBuscar = txtConcordanciaBuscar.Text.Trim

        lstConcordancia.Items.Clear()
        txtDatos.RichTextBox1.Clear()
        ' Searches shorter than 3 characters are refused.
        If TextoBuscar.Length < 3 Then
            MsgBox("El texto a buscar debe tener como minimo 3 Caracteres", MsgBoxStyle.Information, "Concordancia")
            Exit Sub
        End If

        'Busco el indice de la traduccion Seleccionada
        For i As Integer = 0 To lvwTraducciones.Items.Count - 1
            ' The combo text is matched to the list item carrying the same "(key) name" to read
            ' that translation's engine index.
            If lvwTraducciones.Items(i).Text = cbConcordanciaTraducciones.SelectedItem Then
                RespuestaTraduccion = CType(lvwTraducciones.Items(i).SubItems(1).Text, Integer)
                Exit For
            End If
        Next

        ' The results are collected into Resultados by the engine.
        mMotorBiblia.Concordancia(RespuestaTraduccion, TextoBuscar, Resultados)
        For Each respuesta As cResultados.cResultado In Resultados.ListaTextos
            ' The value uses the same reference format that LeerTextoLista parses.
            lstConcordancia.Items.Add(New ListItem(respuesta.CitaToString(False, False), respuesta.CitaParaLista))
        Next

        ' The hit count and translation name replace the output text.
        txtDatos.RichTextBox1.Text = String.Format("{0} textos encontrados en la traduccion {1}", lstConcordancia.Items.Count, mMotorBiblia.Biblia(RespuestaTraduccion).BibliaNombre)
        ' Focus and selection go back to the search box for the next search.
        txtConcordanciaBuscar.Focus()
        txtConcordanciaBuscar.SelectAll()

    End Sub

    Private Sub txtConcordanciaBuscar_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConcordanciaBuscar.KeyPress
        ' Enter (character 13) runs the search; Handled keeps the key from reaching the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ConcordanciaBuscar()
        End If
    End Sub

#End Region

#Region " Buscar "

    Private Sub btnBusquedaBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaBuscar.Click
        BusquedaBuscar()
    End Sub

    ''' <summary>
    ''' Checks the book, chapter and verses typed on the search tab, then looks them up and clears
    ''' the inputs for the next reference.
    ''' </summary>
    Private Sub BusquedaBuscar()
        Dim Capitulo As Integer = 0
        Dim RespuestaLibro As Integer
        Dim Versiculo As String = ""
        Dim UltimoLibro As Integer = 0

        txtDatos.RichTextBox1.Clear()

        'Miramos que los datos sean correctos
        If cbBusquedaLibros.SelectedIndex = -1 Then
            MsgBox("Debe seleccionar un libro de la biblia", MsgBoxStyle.Information, "Busqueda Texto")
            Exit Sub
        End If

        ' A chapter that is not an integer is refused.
        If Not Integer.TryParse(txtBusquedaCapitulo.Text.Trim, Capitulo) Then
            MsgBox("El capitulo no es valido", MsgBoxStyle.Information, "Busqueda Texto")
            Exit Sub
        End If

        If txtBusquedaVersiculos.Text.Trim.Length = 0 Then
            MsgBox("El capitulo no es valido", MsgBoxStyle.Information, "Busqueda Texto")
            Exit Sub
        End If

        ' The combo holds the books in order, so index 0 is book 1; below, a chapter above that
        ' book's chapter count is refused, e.g. 51 for a 50-chapter book.
        RespuestaLibro = cbBusquedaLibros.SelectedIndex + 1

        Capitulo = Integer.Parse(txtBusquedaCapitulo.Text.Trim)

        'Validamos si el libro existe
        If Capitulo > mLibros.Libro(RespuestaLibro).Capitulos Then
            MsgBox("El capitulo no es valido", MsgBoxStyle.Information, "Busqueda Texto")
            Exit Sub
        End If

        Versiculo = txtBusquedaVersiculos.Text.Trim

        'Realizamos la busqueda
        BusquedaBuscar(RespuestaLibro, Capitulo, Versiculo, False)

        ' Inputs cleared and focus back on the book combo, so the next reference can be typed
        ' straight away.
        txtBusquedaCapitulo.Clear()
        txtBusquedaVersiculos.Clear()
        cbBusquedaLibros.Focus()

    End Sub

    ''' <summary>
    ''' Tries every translation in the list, in order and whether checked or not, until one returns
    ''' the text; that result is added to lstBusqueda and shown.
    ''' </summary>
    Private Sub BusquedaBuscar(ByVal Libro As Integer, ByVal Capitulo As Integer, ByVal Versiculos As String, ByVal SinCita As Boolean)

        Dim Respuesta As Integer
        Dim Resultados As New cResultados
        Dim BibliaEnsamblado As BibleEngine.DataBible

        For i As Integer = 1 To lvwTraducciones.Items.Count
            'Busco el indice de la traduccion Seleccionada
            Respuesta = CType(lvwTraducciones.Items(i - 1).SubItems(1).Text, Integer)

            ' Cleared so each translation's results start empty.
            Resultados.ListaTextos.Clear()

            mMotorBiblia.ConsultarTexto(Respuesta, Libro, Capitulo, Versiculos, Resultados)

            BibliaEnsamblado = mMotorBiblia.Biblia(Respuesta)

            ' The first translation with a result ends the loop; if none has the text, nothing is
            ' added.
            If Resultados.ListaTextos.Count > 0 Then
                ' Items.Add returns the new item's index, reused here to fetch the item's value.
                Respuesta = lstBusqueda.Items.Add(New ListItem(Resultados.ListaTextos(0).CitaToString(False, False), Resultados.ListaTextos(0).CitaParaLista))
                ' Shown through the same renderer used when the item is selected.
                LeerTextoLista(CType(lstBusqueda.Items(Respuesta), ListItem).Valor, True, cbMostrarNombreTraduccion.SelectedIndex)
                Exit For
            End If
        Next

    End Sub

    Private Sub mnuBusquedaLimpiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lstBusqueda.Items.Clear()
    End Sub

    Private Sub txtBusquedaCapitulo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBusquedaCapitulo.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Enter moves from chapter to verses.
            txtBusquedaVersiculos.Focus()
            txtBusquedaVersiculos.SelectAll()
        End If
    End Sub

    Private Sub txtBusquedaVersiculos_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBusquedaVersiculos.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Enter in the verses box runs the search.
            BusquedaBuscar()
        End If
    End Sub

    Private Sub cbBusquedaLibros_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbBusquedaLibros.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter in the book combo moves to the chapter box.
            txtBusquedaCapitulo.Focus()
            txtBusquedaCapitulo.SelectAll()
        End If
    End Sub

#End Region

#Region "Dar Datos"

    ''' <summary>
    ''' Shared by the three lists: Delete removes the selected item.
    ''' </summary>
    Private Sub lstBusqueda_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstBusqueda.KeyUp, lstListaTextos.KeyUp, lstConcordancia.KeyUp
        If e.KeyCode = Keys.Delete Then
            If CType(sender, ListBox).SelectedIndex > -1 Then
                CType(sender, ListBox).Items.RemoveAt(CType(sender, ListBox).SelectedIndex)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shared by the three lists: selecting an item renders its reference.
    ''' </summary>
    Private Sub lstListaTextos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstConcordancia.SelectedIndexChanged, lstBusqueda.SelectedIndexChanged, lstListaTextos.SelectedIndexChanged
        ' SelectedItem is Nothing when the list was cleared or lost its selection.
        If CType(sender, ListBox).SelectedItem Is Nothing Then
            Exit Sub
        End If

        Dim ItemValor As String
        ItemValor = CType(CType(sender, ListBox).SelectedItem, ListItem).Valor
        LeerTextoLista(ItemValor, True, cbMostrarNombreTraduccion.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Parses a reference and appends it, in every checked translation, to txtDatos: a citation
    ''' title, the verses and a blank line per translation.
    ''' </summary>
    Private Sub LeerTextoLista(ByVal Texto As String, ByVal LimpiarPantalla As Boolean, ByVal MostrarNombreTraduccion As Integer)
        '0 - Siempre
        '1 - Nunca
        '2 - Mostrar en el primero

        Dim VersiculoInicial As Integer = 0
        Dim Respuesta As Boolean
        Dim RespuestaLibro As Integer
        Dim Localizacion As Integer

        Dim Versiculo As String = ""
        Dim Libro As Integer = 0
        Dim sLista As New StringBuilder(1000)
        Dim Expresion As String = ""

        'Variables
        Dim PrimeraBiblia As Boolean = True
        'Miramos si la hemos encontado como filtro
        Dim Resultados As New cResultados

        'Empezamos
        If LimpiarPantalla Then
            txtDatos.RichTextBox1.Clear()
        End If

        ' An empty reference only clears the screen.
        If Texto.Length = 0 Then
            Exit Sub
        End If

        ' The first two characters are the book; heading codes 67 and 00 fall outside 1 to 66 and
        ' render nothing here.
        RespuestaLibro = Convert.ToInt32(Texto.Substring(0, 2))
        If RespuestaLibro >= 1 AndAlso RespuestaLibro <= 66 Then

            ' With ':' the chapter lies between the book and ':' and the verses follow it.
            Localizacion = Texto.IndexOf(":"c)

            If Localizacion > 0 Then
                ' "433:16" gives book 43, chapter 3 and verse expression "16".
                VersiculoInicial = CInt(Texto.Substring(2, Localizacion - 2))
                Expresion = Texto.Substring(Localizacion + 1)
            Else
                ' Without ':' a one-chapter book reads the rest as verses in chapter 1.
                If mLibros.Libro(RespuestaLibro).Capitulos = 1 Then
                    VersiculoInicial = 1
                    Expresion = Texto.Substring(2)
                Else
                    ' Otherwise the rest is the chapter and the verse expression is "*": "433"
                    ' gives chapter 3.
                    VersiculoInicial = CInt(Texto.Substring(2))
                    Expresion = "*"
                End If
            End If


            sLista.Length = 0
            'Añadimos un par de expresion y recorremos la lista de traduccion
            For i As Integer = 0 To lvwTraducciones.Items.Count - 1
                ' Only checked translations are queried.
                If lvwTraducciones.Items(i).Checked Then
                    Localizacion = CType(lvwTraducciones.Items(i).SubItems(1).Text, Integer)

                    Resultados.ListaTextos.Clear()

                    ' Resultados.ListaTextos(0) is used when filled; the returned Boolean is not
                    ' used.
                    Respuesta = mMotorBiblia.ConsultarTexto(Localizacion, RespuestaLibro, VersiculoInicial, Expresion, Resultados)

                    If Resultados.ListaTextos.Count > 0 Then

                        ' Option 0 always uses CitaToString(True, …); option 2 uses it for every
                        ' translation after the first checked one, and the first gets
                        ' CitaToString(False, …), as does option 1 always.
                        If MostrarNombreTraduccion = 0 OrElse (PrimeraBiblia = False AndAlso MostrarNombreTraduccion = 2) Then
                            mFormateo.Formatear(Resultados.ListaTextos(0).CitaToString(True, False), cFormatoTexto.eTipoLinea.Titulo_lectura, txtDatos.RichTextBox1)
                        Else
                            mFormateo.Formatear(Resultados.ListaTextos(0).CitaToString(False, False), cFormatoTexto.eTipoLinea.Titulo_lectura, txtDatos.RichTextBox1)
                        End If

                        ' The verse text, split into lines per verse when chkSepararVersiculos is
                        ' checked.
                        mFormateo.Formatear(Resultados.ListaTextos(0).VersiculosToString(False, True, chkSepararVersiculos.Checked), cFormatoTexto.eTipoLinea.Suelto, txtDatos.RichTextBox1)

                        ' A blank line separates translations.
                        txtDatos.RichTextBox1.AppendText(vbCrLf)

                    End If
                    ' Set after any checked translation, even one that returned nothing, so
                    ' "first" means the first checked translation.
                    PrimeraBiblia = False
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Renders a whole list either grouped by translation (each checked translation through every
    ''' item) or item by item (each item through every checked translation).
    ''' </summary>
    Private Sub ExtraerListaCompleta(ByVal AgrupadaPorTraduccion As Boolean, ByVal Lista As ListBox)
        Dim VersiculoInicial As Integer
        Dim Respuesta As Boolean
        Dim RespuestaLibro As Integer
        Dim Localizacion As Integer
        Dim Versiculo As String = ""
        Dim Libro As Integer = 0
        Dim Expresion As String = ""

        Dim PrimeraBiblia As Boolean = True

        'Miramos si la hemos encontado como filtro
        Dim Resultados As New cResultados


        ' The output is cleared even for an empty list.
        txtDatos.RichTextBox1.Clear()
        If Lista.Items.Count = 0 Then
            Exit Sub
        End If

        ' Grouped mode: headings are repeated in each checked translation's pass, and with no
        ' translation checked nothing at all is written.
        If AgrupadaPorTraduccion Then
            For i As Integer = 0 To lvwTraducciones.Items.Count - 1
                If lvwTraducciones.Items(i).Checked Then
                    For Each DatosLista As ListItem In Lista.Items
                        Versiculo = DatosLista.Valor
                        ' Values without a two-digit numeric start are skipped.
                        If Versiculo.Length > 2 AndAlso IsNumeric(Versiculo.Substring(0, 2)) Then
                            RespuestaLibro = Convert.ToInt32(Versiculo.Substring(0, 2))
                            If RespuestaLibro >= 1 AndAlso RespuestaLibro <= 66 Then
                                Localizacion = Versiculo.IndexOf(":"c)

                                If Localizacion > 0 Then
                                    VersiculoInicial = CInt(Versiculo.Substring(2, Localizacion - 2))
                                    Expresion = Versiculo.Substring(Localizacion + 1)
                                Else
                                    If mLibros.Libro(RespuestaLibro).Capitulos = 1 Then
                                        VersiculoInicial = 1
                                        Expresion = Versiculo.Substring(2)
                                    Else
                                        VersiculoInicial = CInt(Versiculo.Substring(2))
                                        Expresion = "*"
                                    End If
                                End If

                                Resultados.ListaTextos.Clear()

                                Localizacion = CType(lvwTraducciones.Items(i).SubItems(1).Text, Integer)

                                Respuesta = mMotorBiblia.ConsultarTexto(Localizacion, RespuestaLibro, VersiculoInicial, Expresion, Resultados)

                                If Resultados.ListaTextos.Count > 0 Then

                                    If cbMostrarNombreTraduccion.SelectedIndex = 0 OrElse (PrimeraBiblia = False AndAlso cbMostrarNombreTraduccion.SelectedIndex = 2) Then
                                        mFormateo.Formatear(Resultados.ListaTextos(0).CitaToString(True, False), cFormatoTexto.eTipoLinea.Titulo_lectura, txtDatos.RichTextBox1)
                                    Else
                                        mFormateo.Formatear(Resultados.ListaTextos(0).CitaToString(False, False), cFormatoTexto.eTipoLinea.Titulo_lectura, txtDatos.RichTextBox1)
                                    End If

                                    mFormateo.Formatear(Resultados.ListaTextos(0).VersiculosToString(False, True, chkSepararVersiculos.Checked), cFormatoTexto.eTipoLinea.Suelto, txtDatos.RichTextBox1)
                                End If
                            ElseIf RespuestaLibro = 67 Then
                                ' Code 67 headings use the subheading format.
                                mFormateo.Formatear(Versiculo.Substring(2), cFormatoTexto.eTipoLinea.SubTextos, txtDatos.RichTextBox1)
                            Else
                                ' Any other numeric code, such as 00, uses the month format.
                                mFormateo.Formatear(Versiculo.Substring(2), cFormatoTexto.eTipoLinea.Mes, txtDatos.RichTextBox1)
                            End If
                        End If
                    Next
                    ' Cleared after the first checked translation's whole pass, so with option 2
                    ' every item in that pass is titled without the name.
                    PrimeraBiblia = False
                End If
            Next
        Else
            ' Item mode: headings appear once each, whatever is checked.
            For Each DatosLista As ListItem In Lista.Items
                Versiculo = DatosLista.Valor
                If Versiculo.Length > 2 AndAlso IsNumeric(Versiculo.Substring(0, 2)) Then
                    RespuestaLibro = Convert.ToInt32(Versiculo.Substring(0, 2))
                    If RespuestaLibro >= 1 AndAlso RespuestaLibro <= 66 Then
                        Localizacion = Versiculo.IndexOf(":"c)

                        If Localizacion > 0 Then
                            VersiculoInicial = CInt(Versiculo.Substring(2, Localizacion - 2))
                            Expresion = Versiculo.Substring(Localizacion + 1)
                        Else
                            If mLibros.Libro(RespuestaLibro).Capitulos = 1 Then
                                VersiculoInicial = 1
                                Expresion = Versiculo.Substring(2)
                            Else
                                VersiculoInicial = CInt(Versiculo.Substring(2))
                                Expresion = "*"
                            End If
                        End If

                        ' Reset for each reference, so with option 2 the first checked translation
                        ' of every reference is titled differently.
                        PrimeraBiblia = True
                        For i As Integer = 0 To lvwTraducciones.Items.Count - 1
                            If lvwTraducciones.Items(i).Checked Then
                                Resultados.ListaTextos.Clear()
                                Localizacion = CType(lvwTraducciones.Items(i).SubItems(1).Text, Integer)
                                Respuesta = mMotorBiblia.ConsultarTexto(Localizacion, RespuestaLibro, VersiculoInicial, Expresion, Resultados)
                                If Resultados.ListaTextos.Count > 0 Then

                                    If cbMostrarNombreTraduccion.SelectedIndex = 0 OrElse (PrimeraBiblia = False AndAlso cbMostrarNombreTraduccion.SelectedIndex = 2) Then
                                        mFormateo.Formatear(Resultados.ListaTextos(0).CitaToString(True, False), cFormatoTexto.eTipoLinea.Titulo_lectura, txtDatos.RichTextBox1)
                                    Else
                                        mFormateo.Formatear(Resultados.ListaTextos(0).CitaToString(False, False), cFormatoTexto.eTipoLinea.Titulo_lectura, txtDatos.RichTextBox1)
                                    End If

                                    mFormateo.Formatear(Resultados.ListaTextos(0).VersiculosToString(False, True, chkSepararVersiculos.Checked), cFormatoTexto.eTipoLinea.Suelto, txtDatos.RichTextBox1)
                                End If
                                PrimeraBiblia = False
                            End If
                        Next
                    ElseIf RespuestaLibro = 67 Then
                        ' Same heading formats as the grouped mode.
                        mFormateo.Formatear(Versiculo.Substring(2), cFormatoTexto.eTipoLinea.SubTextos, txtDatos.RichTextBox1)
                    Else
                        mFormateo.Formatear(Versiculo.Substring(2), cFormatoTexto.eTipoLinea.Mes, txtDatos.RichTextBox1)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Saves the values of a list, one per line, as a personal list that LeerLista can read back.
    ''' </summary>
    Private Sub GuardarLista(ByVal Lista As ListBox)
        Dim sFichero As String
        If Lista.Items.Count = 0 Then
            MsgBox(cTraducir.g_obj.Traducir("ListVacia", "La Lista de textos esta vacia"), MsgBoxStyle.Information, cTraducir.g_obj.Traducir("SaveList", "Guardar Lista de Textos"))
            Exit Sub
        End If

        ' InputBox returns an empty string on Cancel, which the next check treats as not saved.
        sFichero = InputBox(cTraducir.g_obj.Traducir("InputNameFich", "Introduzca el nombre del archivo a guardar.") & vbCrLf & _
                           cTraducir.g_obj.Traducir("IfExitReplace", "Si ya existe se reemplazará."), cTraducir.g_obj.Traducir("SaveList", "Guardar Lista de Textos"))

        If sFichero.Length = 0 Then
            MsgBox("La Lista No Ha Sido Guardada", MsgBoxStyle.Critical, "Guardar Lista")
            Exit Sub
        End If

        ' Saved as name plus ".txt" in the personal-lists folder.
        sFichero = System.IO.Path.Combine(Ruta.ListasPersonales, sFichero & ".txt")
        'Creamos el fichero
        Using fFichero As New IO.StreamWriter(sFichero, False)
            For Each Versiculo As ListItem In Lista.Items
                ' The value, not the shown text, is written, so book lines keep their two-digit
                ' code.
                fFichero.WriteLine(Versiculo.Valor)
            Next
            fFichero.Flush()
            fFichero.Close()
        End Using

        MsgBox("La Lista Ha Sido Guardada Correctamente", MsgBoxStyle.Information, "Guardar Lista")
        ' Reloaded so the new list appears in the combo.
        CargarComboPersonales()

    End Sub

    Private Sub mnuListaExtraerTextos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuListaExtraerTextos.Click
        ' The current tab chooses the list; any tab other than search and concordance means the
        ' text list.
        If TabControl1.SelectedTab Is tbBusqueda Then
            ExtraerListaCompleta(False, lstBusqueda)
        ElseIf TabControl1.SelectedTab Is tbConcordancia Then
            ExtraerListaCompleta(False, lstConcordancia)
        Else
            ExtraerListaCompleta(False, lstListaTextos)
        End If

    End Sub

    Private Sub mnuListaExtraerTraduccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuListaExtraerTraduccion.Click
        If TabControl1.SelectedTab Is tbBusqueda Then
            ExtraerListaCompleta(True, lstBusqueda)
        ElseIf TabControl1.SelectedTab Is tbConcordancia Then
            ExtraerListaCompleta(True, lstConcordancia)
        Else
            ExtraerListaCompleta(True, lstListaTextos)
        End If
    End Sub

    Private Sub mnuLimpiarListaActual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLimpiarListaActual.Click
        If TabControl1.SelectedTab Is tbBusqueda Then
            lstBusqueda.Items.Clear()
        ElseIf TabControl1.SelectedTab Is tbConcordancia Then
            lstConcordancia.Items.Clear()
        Else
            lstListaTextos.Items.Clear()
        End If
    End Sub


#End Region

    Private Sub AñadirComentario(ByVal Texto As String)
        ' Progress lines start with "** ".
        txtDatos.RichTextBox1.AppendText("** " & Texto & vbCrLf)
        ' Lets the window repaint so the message shows before a blocking download.
        System.Windows.Forms.Application.DoEvents()
    End Sub


#Region " Menu Traducciones "

    Private Sub mnuTraduccionesMarcarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraduccionesMarcarTodo.Click
        For i As Integer = 0 To lvwTraducciones.Items.Count - 1
            lvwTraducciones.Items(i).Checked = True
        Next
    End Sub

    Private Sub mnuTraduccionesDesmarcarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraduccionesDesmarcarTodo.Click
        For i As Integer = 0 To lvwTraducciones.Items.Count - 1
            lvwTraducciones.Items(i).Checked = False
        Next
    End Sub

    Private Sub mnuTraduccionesInvertirSeleccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraduccionesInvertirSeleccion.Click
        For i As Integer = 0 To lvwTraducciones.Items.Count - 1
            ' Inverts each translation's check.
            lvwTraducciones.Items(i).Checked = Not lvwTraducciones.Items(i).Checked
        Next
    End Sub

    Private Sub mnuEditarPerfiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditarPerfiles.Click

        Using frm As New frmPerfiles(mMotorBiblia)
            frm.Owner = Me
            ' The profile editor runs modally against the same engine.
            frm.ShowDialog()
        End Using
        ' Rebuilt after editing; selecting a profile again reloads the translation list and drops
        ' any manual checks.
        ActualizarComboPerfiles()

    End Sub

#End Region

#Region " Cargar Perfiles "

    Private Sub cbPerfiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPerfiles.SelectedIndexChanged

        ' Index 0 is "no profile", which lists every translation.
        If cbPerfiles.SelectedIndex = 0 Then
            CargarBibliasPerfil("")
        Else
            ' A profile is the file named after it with ".pfl" in the engine's folder.
            CargarBibliasPerfil(System.IO.Path.Combine(mMotorBiblia.Ruta, cbPerfiles.SelectedItem & ".pfl"))
        End If

    End Sub

#End Region

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab Is tbBusqueda Then
            ' Focus goes to the first input of the search and concordance tabs.
            cbBusquedaLibros.Focus()
        ElseIf TabControl1.SelectedTab Is tbConcordancia Then
            txtConcordanciaBuscar.Focus()
        End If

        ' The personal-list create, edit and delete items work only on the text-list tab.
        mnuCrearListaPersonal.Enabled = TabControl1.SelectedTab Is tbListaTextos
        mnuEditarListaPersonal.Enabled = TabControl1.SelectedTab Is tbListaTextos
        mnuEliminarListaPersonal.Enabled = TabControl1.SelectedTab Is tbListaTextos
    End Sub

    Private Sub mnuGuardarListaActual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGuardarListaActual.Click
        ' Saves the list of the current tab, as the other list menu items choose it.
        If TabControl1.SelectedTab Is tbBusqueda Then
            GuardarLista(lstBusqueda)
        ElseIf TabControl1.SelectedTab Is tbConcordancia Then
            GuardarLista(lstConcordancia)
        Else
            GuardarLista(lstListaTextos)
        End If
    End Sub

    Private Sub AcercaDe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AcercaDe.LinkClicked
        tjUtilPack.Windows.frmAcercaDe.MostrarAcercaDe(Me, "tjBiblos", True)
    End Sub

    Private Sub Configuracion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Configuracion.LinkClicked
        Using frm As New tjUtilPack.Windows.frmConfig(False)
            frm.Owner = Me
            frm.ShowDialog()

            ' A new formatter, built after the dialog closes, is used for all later output.
            mFormateo = Nothing
            mFormateo = New cFormatoTexto
        End Using
    End Sub

    Private Sub btnOpcionesLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpcionesLista.Click
        ' Opens the list menu at 3,3 inside the button.
        mnuLista.Show(btnOpcionesLista, New Point(3, 3))
    End Sub
End Class
