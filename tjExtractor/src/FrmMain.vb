' Builds a formatted list of Bible texts in a rich text box from a list file, either the week's
' downloaded list or a personal one. Each line of a list file starts with a two-digit book number:
' 01–66 are references and 67 a top heading. ExtraerListaCompleta treats any other value as a
' comment, while AddParrafo takes 00. By the source chosen in cbOpciones, LeerArchivo reads the
' verses through the WTLib window, shows CrearLista's output, or looks them up online or in local
' Bibles. AddParrafo and BuscarReferenciasBiblicas split returned text into headings and quotes,
' and cFormatoTexto does all styling.
Imports System.IO
Imports tjUtilPack
Imports tjUtilPack.Comunicaciones
Imports tjUtilPack.Biblias
Imports tjUtilPack.Windows
Imports tjUtilPack.cTraducir

Public Class FrmMain

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        'Cambiar dinámicamente Leyendas visibles
        ActualizarLeyendas()
    End Sub

#Region "Declaraciones"
    ''' <summary>
    ''' Preferred language index, read in Load and applied whenever cbOpciones refills cbIdiomas for
    ''' sources 1 and 2.
    ''' </summary>
    Private mIdiomaOrigen As Integer = 0
    ''' <summary>
    ''' Built on the first choice of source 3 and kept; set back to Nothing when no local
    ''' translations are found.
    ''' </summary>
    Dim mMotorBiblia As Biblias.BibleEngine
    ''' <summary>
    ''' Preferred local translation as its "(key) name" label, matched against cbIdiomas items for
    ''' source 3.
    ''' </summary>
    Dim mTraduccion As String = ""

#End Region

#Region "Métodos privados"
    ''' <summary>
    ''' Sets translated captions and tooltips through g_obj.Traducir. It runs from the constructor
    ''' after InitializeComponent, since the controls must exist by then.
    ''' </summary>
    Private Sub ActualizarLeyendas()
        btnLeer.Text = g_obj.Traducir("", "Leer")
        mnuConfiguracion.Text = g_obj.Traducir("", "Configuracion")
        mnuAcercaDe.Text = g_obj.Traducir("", "Acerca de")
        btnCarpeta.Text = g_obj.Traducir("", "Ver Carpeta")
        ToolTip1.SetToolTip(btnCarpeta, g_obj.Traducir("OpenCarp", "Abrir carpeta personal"))
        btnCrear.Text = g_obj.Traducir("", "Crear")
        ToolTip1.SetToolTip(btnCrear, g_obj.Traducir("NewList", "Crear una nueva lista personal"))
        btnEditar.Text = g_obj.Traducir("", "Editar")
        ToolTip1.SetToolTip(btnEditar, g_obj.Traducir("EditList", "Editar Lista personal"))
        btnLeerPersonales.Text = g_obj.Traducir("", "Leer")
        ToolTip1.SetToolTip(btnLeerPersonales, g_obj.Traducir("ExtraerLista", "Extraer los textos de la lista"))
        ToolTip1.SetToolTip(cbIdiomas, g_obj.Traducir("IdiomaLista", "Idioma en el que se genera la lista"))
    End Sub
#End Region

#Region "BOTONES"
    ''' <summary>
    ''' Clears the box, builds the list file name for the chosen type and week, downloads the file
    ''' when it is absent, then hands it to LeerArchivo.
    ''' </summary>
    Private Sub btnLeer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeer.Click
        Dim Fecha As String
        Dim error_en_datos As Boolean = False
        Dim fichero As String
        Try
            'Borrar lo que haya
            txtTextos.RichTextBox1.Clear()

            Fecha = CType(cbSemana.SelectedItem, ListItem).Valor
            ' The file name joins the type key and the week value, so "at" and a week value in
            ' yyMMdd form give "at" + yyMMdd + ".txt".
            fichero = CType(cbTipo.SelectedItem, cItem).Clave & Fecha & ".txt"
            AñadirComentario(g_obj.Traducir("BuscarList", "Buscando lista de textos"))
            ' Only downloads when no copy is cached in Ruta.Listas. A stored proxy type of "2" is
            ' manual, "3" manual NT, and anything else automatic.
            If Not File.Exists(Path.Combine(Ruta.Listas, fichero)) Then
                Dim objConfig As New ConfigXml(frmConfig.NombreFichConfig)
                Dim TipoProxy As eTipoProxy
                Dim StrTipo As String = objConfig.GetValue("Proxy", "Tipo", "1")
                Select Case StrTipo
                    Case "2"
                        TipoProxy = eTipoProxy.Manual
                    Case "3"
                        TipoProxy = eTipoProxy.Manual_NT
                    Case Else
                        TipoProxy = eTipoProxy.Automatico
                End Select
                Dim IpProxy As String = objConfig.GetValue("Proxy", "IP", "")
                Dim PuertoProxy As String = objConfig.GetValue("Proxy", "Puerto", "")
                objConfig = Nothing
                AñadirComentario(g_obj.Traducir("BajarList", "Bajando lista de Internet") & "(" & Ruta.Web & ")")
                ' The alternative location is tried only when the first download left no file.
                downloadFile(Ruta.WebDescargaLista & "/" & fichero, Path.Combine(Ruta.Listas, fichero), "", "", "TJExtractor ", TipoProxy, IpProxy, PuertoProxy)
                'Si no sale de la primera probar otra ruta
                If Not IO.File.Exists(IO.Path.Combine(Ruta.Listas, fichero)) Then
                    downloadFile(Ruta.WebDescargaListaAlternativa & "/" & fichero, Path.Combine(Ruta.Listas, fichero), "", "", "TJExtractor ", TipoProxy, IpProxy, PuertoProxy)
                End If
            End If
            ' LeerArchivo reports a bad file through error_en_datos, separately from its return
            ' value.
            If LeerArchivo(Path.Combine(Ruta.Listas, fichero), error_en_datos) = False Then
                MsgBox(g_obj.Traducir("ErroFecha", "Datos para esta fecha no disponible o error en la descarga de la lista"), MsgBoxStyle.Critical, "ERROR EN DATOS")
            End If
            ' A cached file that failed the format check is deleted so the next click downloads it
            ' again.
            If error_en_datos Then
                IO.File.Delete(IO.Path.Combine(Ruta.Listas, fichero))
            End If
        Catch ex As Exception
            MsgBox("frmMain::btnLeer_Click: " & ex.ToString)
        End Try
    End Sub

    Private Sub btnLeerPersonales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeerPersonales.Click
        Dim fichero As String
        Dim fichero_erroneo As Boolean = False
        Try
            'Borrar lo que haya
            txtTextos.RichTextBox1.Clear()
            If cbPersonales.SelectedIndex = -1 Then
                MsgBox(g_obj.Traducir("SelectDoc", "Debe seleccionar un documento de la lista"))
            Else
                ' Items are bare file names as CargarComboPersonales added them, so the folder is
                ' prefixed again.
                fichero = cbPersonales.SelectedItem
                AñadirComentario(g_obj.Traducir("BusqList", "Buscando lista de textos"))
                If Not LeerArchivo(Path.Combine(Ruta.ListasPersonales, fichero), fichero_erroneo) Then
                    MsgBox(g_obj.Traducir("ErrorList", "Datos no disponibles o error en la lista"), MsgBoxStyle.Critical, g_obj.Traducir("ErrorDat", "ERROR EN DATOS"))
                    ' After a failure the combo is rebuilt from the folder's current files.
                    CargarComboPersonales()
                End If
            End If
        Catch ex As Exception
            MsgBox("frmMain::btnLeerPersonales_Click: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when the file is missing, when its first line does not begin with two digits
    ''' (which also sets ficheroErroneo), or when an exception is caught and shown. Every other path
    ''' returns True, even when nothing was extracted.
    ''' </summary>
    Private Function LeerArchivo(ByVal Path As String, ByRef ficheroErroneo As Boolean) As Boolean
        Dim objConfig As ConfigXml
        Dim WTL As WTLib
        Dim objLibros As cLibros
        Try
            Dim LineaLeida As String
            Dim arch As IO.StreamReader
            'Comprobar si es correcto
            Try
                ' Actualizando stays set during the whole extraction and is reset in Finally.
                txtTextos.Actualizando = True
                If File.Exists(Path) Then
                    Try
                        arch = New IO.StreamReader(Path)
                        LineaLeida = arch.ReadLine()
                        ' A first line shorter than two characters, or no line at all, throws
                        ' here, and the Catch marks the file bad in the same way.
                        If Not IsNumeric(LineaLeida.Substring(0, 2)) Then
                            ficheroErroneo = True
                        End If
                    Catch ex As Exception
                        ficheroErroneo = True
                    Finally
                        If Not arch Is Nothing Then arch.Close() : arch = Nothing
                    End Try
                End If
                If Not IO.File.Exists(Path) OrElse ficheroErroneo Then Return False

                ' Sources: 0 reads verses through the WTLib window in that window's language, and
                ' 2 shows CrearLista's text in the chosen language without WTLib. 1 uses Biblia
                ' Online and 3 the local Bible files.
                Select Case cbOpciones.SelectedIndex
                    Case 0, 2
                        Dim IdiomaNecesario As cIdiomas.eIdioma
                        If cbOpciones.SelectedIndex = 0 Then
                            AñadirComentario(g_obj.Traducir("BuscaAbreWTL", "Buscando y abriendo la WT Library"))
                        End If

                        objConfig = New ConfigXml(frmConfig.NombreFichConfig)
                        Dim RutaWTL As String = objConfig.GetValue("General", "RutaWTL", "")
                        '-------------------------------------------
                        'Abrir la ventana de la WT y conseguir el handle
                        WTL = New WTLib(RutaWTL)
                        '-------------------------------------------
                        'Abrir el Libro y poner el texto en el textbox
                        objLibros = New cLibros
                        '-------------------------------------------
                        'Determinar el idioma del Libro
                        If cbOpciones.SelectedIndex = 0 Then
                            WTL.BuscarWTL(Me)
                            ' No WTLib window was found: the box is cleared and True returned, so
                            ' no error message follows.
                            If WTL.Handle.Equals(IntPtr.Zero) Then
                                txtTextos.RichTextBox1.Clear()
                                Return True
                            Else
                                IdiomaNecesario = WTL.Idioma()
                            End If
                        Else
                            ' These indexes follow the eight languages
                            ' cbOpciones_SelectedIndexChanged adds for source 2; index 0 and no
                            ' selection both give Español.
                            Select Case cbIdiomas.SelectedIndex
                                Case 1
                                    IdiomaNecesario = cIdiomas.eIdioma.Ingles
                                Case 2
                                    IdiomaNecesario = cIdiomas.eIdioma.Frances
                                Case 3
                                    IdiomaNecesario = cIdiomas.eIdioma.Portugues
                                Case 4
                                    IdiomaNecesario = cIdiomas.eIdioma.Aleman
                                Case 5
                                    IdiomaNecesario = cIdiomas.eIdioma.Italiano
                                Case 6
                                    IdiomaNecesario = cIdiomas.eIdioma.Holandes
                                Case 7
                                    IdiomaNecesario = cIdiomas.eIdioma.Rumano
                                Case Else
                                    IdiomaNecesario = cIdiomas.eIdioma.Español
                            End Select
                        End If

                        ' An empty result means the list yielded no references, which is reported
                        ' rather than treated as a failure.
                        Dim NBibliaTexto As String = objLibros.CrearLista(Path, False, IdiomaNecesario)

                        ' Source 2 stops here and shows CrearLista's text as is; source 0 goes on
                        ' to read the verses through WTLib.
                        If cbOpciones.SelectedIndex = 2 AndAlso NBibliaTexto.Length > 0 Then
                            txtTextos.RichTextBox1.Text = NBibliaTexto
                        ElseIf NBibliaTexto.Length > 0 Then
                            ' cIdiomas supplies the language-specific strings WTL.Leer needs.
                            ' AddParrafo then merges the copied text with the list's headings and
                            ' comments.
                            Dim NLibro As String = WTL.Leer(NBibliaTexto, cIdiomas.CadenaExtraerTextos(IdiomaNecesario), cIdiomas.CadenaSeleccionarYPegar(IdiomaNecesario))
                            If NLibro.Length = 0 Then
                                AñadirComentario(g_obj.Traducir("NoText", "No se pudieron copiar los Textos. Proceso Concluido"))
                                Return True
                            Else
                                AddParrafo(Path, NLibro, IdiomaNecesario, txtTextos.RichTextBox1)
                            End If
                        Else
                            AñadirComentario(g_obj.Traducir("NoText", "No hay Textos. Proceso Concluido"))
                        End If
                    Case 1 'De la Biblia-Online
                        Dim IdiomaNecesario As cIdiomas.eIdioma
                        ' Source 1 offers six languages, so only indexes 1 to 5 are mapped.
                        Select Case cbIdiomas.SelectedIndex
                            Case 1
                                IdiomaNecesario = cIdiomas.eIdioma.Ingles
                            Case 2
                                IdiomaNecesario = cIdiomas.eIdioma.Frances
                            Case 3
                                IdiomaNecesario = cIdiomas.eIdioma.Portugues
                            Case 4
                                IdiomaNecesario = cIdiomas.eIdioma.Aleman
                            Case 5
                                IdiomaNecesario = cIdiomas.eIdioma.Italiano
                            Case Else
                                IdiomaNecesario = cIdiomas.eIdioma.Español
                        End Select
                        AñadirComentario("Buscando Textos en Biblia On-line y en la cache local")
                        ExtraerListaCompleta(True, IdiomaNecesario, Path)

                    Case 3 'De la Biblia tjBiblos
                        ' With no translation selected nothing is extracted, yet True is still
                        ' returned.
                        If cbIdiomas.SelectedIndex = -1 Then
                            Return True
                        Else
                            ' The combo is zero-based while the engine numbers translations from
                            ' 1, as the loop filling cbIdiomas shows, hence the +1.
                            ExtraerListaCompleta(False, cbIdiomas.SelectedIndex + 1, Path)
                        End If

                End Select
                Return True
            Catch ex As Exception
                MsgBox("Leer:" & ex.ToString)
            End Try
        Finally
            ' Finally runs on every path, the early Returns included, so the form is reactivated,
            ' Actualizando reset and focus returned to the text box.
            Activate()
            txtTextos.Actualizando = False
            txtTextos.RichTextBox1.Focus()
            WTL = Nothing
            objLibros = Nothing
            objConfig = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fills cbPersonales with the names of the .txt files in Ruta.ListasPersonales, without their
    ''' folder.
    ''' </summary>
    Private Sub CargarComboPersonales()
        Dim Archivos As String() = Directory.GetFiles(Ruta.ListasPersonales, "*.txt")
        cbPersonales.Items.Clear()
        For Each nomArchivo As String In Archivos
            cbPersonales.Items.Add(IO.Path.GetFileName(nomArchivo))
        Next
    End Sub
    ''' <summary>
    ''' Writes each reference of the list as a level-2 heading with its citation, followed by the
    ''' verses as a quote. Index is the language for Biblia Online and the one-based translation
    ''' number for mMotorBiblia.
    ''' </summary>
    Private Sub ExtraerListaCompleta(ByVal BibliaOnline As Boolean, ByVal Index As Integer, ByVal NombreFichero As String)
        Dim capitulo As Integer, versiculos As String
        Dim NLibro As Integer
        Dim LineaBiblia As String
        Dim ResultadoBusqueda As New Biblias.cResultados
        Dim oLibros As New cLibros
        Dim BibliaWeb As Biblias.BibliaWeb
        Dim ObjFormato As New cFormatoTexto
        txtTextos.RichTextBox1.Clear()
        ' BibliaWeb is only created for the online source; the local source uses mMotorBiblia,
        ' which was set up when source 3 was chosen.
        If BibliaOnline Then BibliaWeb = New Biblias.BibliaWeb(Index)
        If File.Exists(NombreFichero) Then
            Dim arch As New IO.StreamReader(NombreFichero)
            Do While arch.Peek <> -1
                LineaBiblia = arch.ReadLine
                ' Lines of two characters or fewer, or without a numeric two-character prefix, are
                ' skipped.
                If LineaBiblia.Length > 2 AndAlso IsNumeric(LineaBiblia.Substring(0, 2)) Then
                    NLibro = Convert.ToInt32(LineaBiblia.Substring(0, 2))
                    If NLibro >= 1 AndAlso NLibro <= 66 Then
                        ' After the book number comes "chapter:verses", so "4012:3-5" gives book
                        ' 40, chapter 12, verses "3-5". Without a colon, a one-chapter book reads
                        ' the rest as verses; otherwise the rest is the chapter and "*" asks for
                        ' all its verses.
                        Dim BuscarPos As Integer = LineaBiblia.IndexOf(":"c)
                        If BuscarPos > 0 Then
                            capitulo = LineaBiblia.Substring(2, BuscarPos - 2)
                            versiculos = LineaBiblia.Substring(BuscarPos + 1)
                        Else
                            If oLibros.Libro(NLibro).Capitulos = 1 Then
                                capitulo = 1
                                versiculos = LineaBiblia.Substring(2)
                            Else
                                capitulo = CInt(LineaBiblia.Substring(2))
                                versiculos = "*"
                            End If
                        End If
                        ' The result object is reused for every line, so it is emptied first; only
                        ' its first entry is written.
                        ResultadoBusqueda.ListaTextos.Clear()
                        If BibliaOnline Then
                            BibliaWeb.LeerBiblia_OnLine(Index, NLibro, capitulo, versiculos, ResultadoBusqueda)
                        Else
                            Me.mMotorBiblia.ConsultarTexto(Index, NLibro, capitulo, versiculos, ResultadoBusqueda)
                        End If
                        ' A reference that finds nothing writes nothing.
                        If ResultadoBusqueda.ListaTextos.Count > 0 Then
                            ObjFormato.Formatear(ResultadoBusqueda.ListaTextos(0).CitaToString(False, False), cFormatoTexto.eTipoLinea.Encabezado2, txtTextos.RichTextBox1)
                            ObjFormato.Formatear(ResultadoBusqueda.ListaTextos(0).VersiculosToString(False, True, False), cFormatoTexto.eTipoLinea.Cita, txtTextos.RichTextBox1)
                        End If
                    Else
                        ' Book 67 is a top heading; any other number outside 1–66, such as 00,
                        ' becomes a comment.
                        If NLibro = 67 Then 'Encabezado 1
                            ObjFormato.Formatear(LineaBiblia.Substring(2), cFormatoTexto.eTipoLinea.Encabezado1, txtTextos.RichTextBox1)
                        Else
                            ObjFormato.Formatear(LineaBiblia.Substring(2), cFormatoTexto.eTipoLinea.Comentario, txtTextos.RichTextBox1)
                        End If
                    End If
                End If
            Loop
            arch.Close()
        End If
    End Sub

    Private Sub mnuConfiguracion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfiguracion.Click
        Using frmNewConfig As New tjUtilPack.Windows.frmConfig(True)
            frmNewConfig.ShowDialog()
        End Using
    End Sub
#End Region

#Region "Cargar Formulario"
    ''' <summary>
    ''' Offers eight Monday-to-Sunday weeks, starting with the week of the day 14 days back. Each
    ''' item's value is that week's Monday as yyMMdd.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Cargar las semanas disponibles
        Dim Hoy As Date = Date.Now.AddDays(-14)
        Dim inicioRecorrido As Integer
        ' DayOfWeek counts Sunday as 0, so Monday steps back 0 days and Sunday 6. If today is a
        ' Wednesday, 14 days back is also a Wednesday, and stepping back 2 days gives its Monday.
        inicioRecorrido = Hoy.DayOfWeek - 1
        If inicioRecorrido = -1 Then inicioRecorrido = 6
        Hoy = Hoy.AddDays(inicioRecorrido * -1)
        For i As Integer = 0 To 7
            Dim Fechaultima As Date = Hoy.AddDays(6)
            cbSemana.Items.Add(New ListItem("del " & Hoy.ToString("dd/MM") & " al " & Fechaultima.ToString("dd/MM"), Hoy.ToString("yyMMdd")))
            Hoy = Hoy.AddDays(7)
        Next
        ' Item 2 starts 14 days after the first Monday, which is the current week's Monday.
        cbSemana.SelectedIndex = 2
        Me.Text = "TJExtractor"
        cbTipo.Items.Clear()
        cbTipo.Items.Add(New cItem(g_obj.Traducir("At", "Textos La Atalaya"), "at"))
        cbTipo.Items.Add(New cItem(g_obj.Traducir("Li", "Estudio del Libro"), "li"))
        cbTipo.SelectedIndex = 0

        'Cargar las listas Personales
        CargarComboPersonales()

        ' Setting the index raises SelectedIndexChanged, which fills cbIdiomas from mIdiomaOrigen
        ' and mTraduccion, so those are read before the stored TipoOrigen is applied.
        cbOpciones.SelectedIndex = 0
        Dim objConfig As New ConfigXml(frmConfig.NombreFichConfig)
        mTraduccion = objConfig.GetValue("General", "TraduccionOrigen", "")
        mIdiomaOrigen = objConfig.GetValue("General", "IdiomaOrigen", 0)
        ' TipoOrigen is the stored cbOpciones index.
        cbOpciones.SelectedIndex = objConfig.GetValue("General", "TipoOrigen", 0)
        objConfig = Nothing
    End Sub

#End Region

#Region "Menú"
    Private Sub mnuAcercaDe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAcercaDe.Click
        frmAcercaDe.MostrarAcercaDe(Me, "tjExtractor", True)
    End Sub

#Region "Métodos privados"
    Private Sub AñadirComentario(ByVal Texto As String)
        txtTextos.RichTextBox1.AppendText("** " & Texto & vbNewLine)
        ' DoEvents lets the box repaint between long steps such as downloads; other UI events can
        ' also run meanwhile.
        Application.DoEvents()
    End Sub
#End Region


#End Region

#Region "LISTAS PERSONALES"
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        Dim rutaArchivo As String
        If cbPersonales.SelectedIndex = -1 Then
            MsgBox(g_obj.Traducir("SelectDoc", "Debe seleccionar un documento de la lista"))
        Else
            rutaArchivo = Path.Combine(Ruta.ListasPersonales, CType(cbPersonales.SelectedItem, String))
            Using newLista As New frmLista(rutaArchivo)
                newLista.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub btnCrear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCrear.Click
        ' frmLista gets an empty path here and the file's path from btnEditar. The combo is
        ' reloaded afterwards so a new file appears.
        Using newLista As New frmLista("")
            newLista.ShowDialog()
        End Using
        'Cargar las listas Personales
        CargarComboPersonales()
    End Sub
#End Region

    Private Sub btnCarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarpeta.Click
        Process.Start(Ruta.ListasPersonales)
    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Process.Start(Ruta.Web)
    End Sub

    ''' <summary>
    ''' Refills cbIdiomas for the chosen source. Source 0 disables it, 1 lists six languages and 2
    ''' lists eight, both preselecting mIdiomaOrigen when in range, and 3 lists the local
    ''' translations.
    ''' </summary>
    Private Sub cbOpciones_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbOpciones.SelectedIndexChanged
        'Cambiar los idiomas disponibles
        Select Case cbOpciones.SelectedIndex
            Case 0
                cbIdiomas.Enabled = False
            Case 1
                cbIdiomas.Enabled = True
                cbIdiomas.Items.Clear()
                cbIdiomas.Items.Add(g_obj.Traducir("", "Español"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Ingles"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Frances"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Portugues"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Aleman"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Italiano"))
                If mIdiomaOrigen >= 0 AndAlso mIdiomaOrigen < cbIdiomas.Items.Count Then cbIdiomas.SelectedIndex = mIdiomaOrigen
            Case 3
                ' The engine is built once; if it finds no translations it is dropped, so the next
                ' choice of source 3 tries again.
                If mMotorBiblia Is Nothing Then
                    mMotorBiblia = New Biblias.BibleEngine(Ruta.Biblias)
                    If Me.mMotorBiblia.Biblias.Count = 0 Then
                        MsgBox("No hay traducciones de la biblia disponibles")
                        cbIdiomas.Enabled = False
                        cbIdiomas.Items.Clear()
                        mMotorBiblia = Nothing
                        Exit Select
                    End If
                End If
                cbIdiomas.Enabled = True
                cbIdiomas.Items.Clear()
                Dim cadena As String
                ' Translations are numbered from 1; the item equal to mTraduccion is selected,
                ' otherwise the first.
                For i As Integer = 1 To mMotorBiblia.Biblias.Count
                    cadena = String.Format("({0}) {1}", mMotorBiblia.Biblia(i).BibliaClave, mMotorBiblia.Biblia(i).BibliaNombre)
                    cbIdiomas.Items.Add(cadena)
                    If cadena = mTraduccion Then cbIdiomas.SelectedIndex = cbIdiomas.Items.Count - 1
                Next
                If cbIdiomas.SelectedIndex = -1 Then cbIdiomas.SelectedIndex = 0

            Case 2
                cbIdiomas.Enabled = True
                cbIdiomas.Items.Clear()
                cbIdiomas.Items.Add(g_obj.Traducir("", "Español"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Ingles"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Frances"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Portugues"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Aleman"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Italiano"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Holandes"))
                cbIdiomas.Items.Add(g_obj.Traducir("", "Rumano"))
                If mIdiomaOrigen >= 0 AndAlso mIdiomaOrigen < cbIdiomas.Items.Count Then cbIdiomas.SelectedIndex = mIdiomaOrigen
        End Select
    End Sub


#Region "Métodos privados"
    ''' <summary>
    ''' Walks the list file together with the text WTLib copied, buffering heading (67) and comment
    ''' (00) lines. At the next reference whose book name and chapter are found in Cadena, the
    ''' Cadena text up to that line is written first, then the buffered lines. PosInicio only moves
    ''' forward, so matches must come in list order.
    ''' </summary>
    Public Sub AddParrafo(ByVal NombreFichero As String, ByVal Cadena As String, ByVal Idioma As cIdiomas.eIdioma, ByVal ControlRich As RichTextBox)
        ' AddParrafo: Construye el parrafo seleccionado en la lista
        Dim tNLine As String
        Dim NLibro As String
        Dim NombreBuscado As String
        Dim Milista As New ArrayList(10)
        Dim PrimeraLinea As Boolean = False
        Dim PendienteTituloInicio As Boolean = False
        Dim ObjFormato As cFormatoTexto
        Dim PosInicio As Integer = 0
        Dim BuscarPos As Integer
        Dim BuscarLinea As String
        Dim primerEncab As Boolean = False

        Dim arch As IO.StreamReader

        Dim objLibro As New cLibros
        Try
            ObjFormato = New cFormatoTexto
            ControlRich.Clear()
            'Leer el fichero creado
            If File.Exists(NombreFichero) Then
                arch = New IO.StreamReader(NombreFichero)
                Do While arch.Peek <> -1
                    tNLine = arch.ReadLine
                    If tNLine.Length > 2 Then
                        NLibro = tNLine.Substring(0, 2)
                        BuscarPos = -1
                        If NLibro = "67" Then 'Encabezado 1
                            Milista.Add(New cItem(CStr(cFormatoTexto.eTipoLinea.Encabezado1), tNLine.Substring(2)))
                        ElseIf NLibro = "00" Then
                            Milista.Add(New cItem(CStr(cFormatoTexto.eTipoLinea.Comentario), tNLine.Substring(2)))
                        Else
                            ' A reference with nothing buffered is not searched; its text stays in
                            ' Cadena and goes out with the next cut or the final flush.
                            If Milista.Count > 0 Then
                                BuscarPos = tNLine.IndexOf(":")
                                If BuscarPos > -1 Then
                                    ' Val stops at the first non-digit, so "4012:3-5" gives
                                    ' "12:3", and the search term becomes the lowercased book name
                                    ' plus " 12:3".
                                    BuscarLinea = Val(tNLine.Substring(2)).ToString & ":" & Val(tNLine.Substring(BuscarPos + 1)).ToString
                                Else
                                    BuscarLinea = Val(tNLine.Substring(2)).ToString
                                End If

                                NombreBuscado = objLibro.Libro(CInt(NLibro)).NombreLargo(Idioma).ToLower & " " & BuscarLinea

                                ' The long name is tried first and then the short one, both
                                ' lowercased so the search ignores case.
                                BuscarPos = Cadena.ToLower.IndexOf(NombreBuscado, PosInicio)
                                If BuscarPos = -1 Then
                                    NombreBuscado = objLibro.Libro(CInt(NLibro)).NombreCorto(Idioma).ToLower & " " & BuscarLinea
                                    BuscarPos = Cadena.ToLower.IndexOf(NombreBuscado, PosInicio)
                                End If
                                If BuscarPos > -1 Then
                                    ' The cut moves back to the start of the line holding the
                                    ' match, so the buffered heading goes before the whole line.
                                    BuscarPos = Cadena.LastIndexOf(vbLf, BuscarPos)
                                    If BuscarPos = -1 Then
                                        BuscarPos = 0
                                    Else
                                        BuscarPos += 1
                                    End If
                                    ' When nothing lies before the cut, the buffered lines are
                                    ' written directly.
                                    If BuscarPos > PosInicio Then
                                        BuscarReferenciasBiblicas(ObjFormato, Cadena.Substring(PosInicio, BuscarPos - PosInicio), ControlRich)
                                    End If
                                    For Each obj As cItem In Milista
                                        ObjFormato.Formatear(obj.Clave, obj.Texto, ControlRich)
                                    Next
                                    Milista.Clear()
                                    PosInicio = BuscarPos
                                End If
                            Else
                                PrimeraLinea = True
                            End If
                        End If
                    End If
                Loop
            End If
            'Añadir el resto de la biblica de la Web
            If PosInicio < Cadena.Length Then
                ' Whatever follows the last cut, or all of Cadena if nothing matched, is written
                ' at the end.
                BuscarReferenciasBiblicas(ObjFormato, Cadena.Substring(PosInicio, Cadena.Length - PosInicio), ControlRich)
            End If

        Catch ex As Exception
            MsgBox(g_obj.Traducir("ErrorFormatStr", "Error Al Dar Formato A La Lista De Textos"))
        Finally
            If Not arch Is Nothing Then
                arch.Close()
                arch = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes each line longer than two characters. "(citation) text" or "text (citation)" becomes
    ''' a level-2 heading with the citation, followed by the text as a quote; any other line becomes
    ''' a quote only. For example, "(Juan 3:16) Porque" gives heading "Juan 3:16" and quote
    ''' "Porque".
    ''' </summary>
    Private Sub BuscarReferenciasBiblicas(ByVal objFormato As cFormatoTexto, ByVal cadena As String, ByVal ControlRich As RichTextBox)
        Dim sr As New IO.StringReader(cadena)
        Dim strline As String
        Dim pos As Integer
        If cadena.Length = 0 Then Return
        While sr.Peek <> -1
            strline = sr.ReadLine
            If strline.Length > 2 Then
                If strline.StartsWith("(") Then
                    pos = strline.IndexOf(")")
                    If pos > 0 Then
                        objFormato.Formatear(strline.Substring(1, pos - 1).Trim, cFormatoTexto.eTipoLinea.Encabezado2, ControlRich)
                        If pos + 2 < strline.Length Then
                            objFormato.Formatear(strline.Substring(pos + 2), cFormatoTexto.eTipoLinea.Cita, ControlRich)
                        End If

                    End If
                ElseIf strline.EndsWith(")") Then
                    ' For parentheses at the end, the citation is taken between the last "(" and
                    ' the final ")"; a line with no "(" writes nothing.
                    pos = strline.LastIndexOf("(")
                    If pos > 0 Then
                        objFormato.Formatear(strline.Substring(pos + 1, strline.Length - pos - 2), cFormatoTexto.eTipoLinea.Encabezado2, ControlRich)
                        If pos > 0 Then
                            objFormato.Formatear(strline.Substring(0, pos), cFormatoTexto.eTipoLinea.Cita, ControlRich)
                        End If
                    End If
                Else
                    objFormato.Formatear(strline, cFormatoTexto.eTipoLinea.Cita, ControlRich)
                End If
            End If
        End While
        sr.Close()
    End Sub
    ''' <summary>
    ''' Drops the first three lines and every later line of two characters or fewer, ending each
    ''' kept line with a line break; empty input returns "".
    ''' </summary>
    Public Function LimpiarTexto(ByVal cadena As String) As String
        Dim sb As New System.Text.StringBuilder(5000)
        Dim sr As New IO.StringReader(cadena)
        Dim stLine As String
        If cadena.Length = 0 Then Return ""
        For I As Integer = 1 To 3
            If sr.Peek <> -1 Then stLine = sr.ReadLine
        Next
        While sr.Peek <> -1
            stLine = sr.ReadLine
            If stLine.Length > 2 Then
                sb.Append(stLine & vbNewLine)
            End If
        End While
        sr.Close()
        Return sb.ToString
    End Function
#End Region

End Class
