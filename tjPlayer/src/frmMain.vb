' Plays downloaded audio publications. It reads a catalogue of language and publication names,
' then builds one tree from the folders under the tjUtilPack.Ruta MP3 paths and another from
' reading-list files. Selecting a leaf fills lvwArticulosRevista with MP3 files, each row carrying
' its full path in a hidden third column that every button reads back. Playback uses a WPF
' MediaElement hosted in a hidden ElementHost. btnPlay_Click, MediaEnded, Timer1 and
' LimpiarReproductor share EnPlay, mIndexReproduccion and btnPlay's text to track playing, paused
' and stopped states.
Imports System.Windows.Threading
Imports TagLib


Public Class frmMain
    ''' <summary>
    ''' Pairs a language code with its display name. ToString makes the combo show the name, while
    ''' Codigo builds the Bible file paths in tvwListas_AfterSelect.
    ''' </summary>
    Private Class ItemIdioma
        Public Codigo As String = String.Empty
        Public Texto As String = String.Empty
        Sub New(cod As String, Text As String)
            Codigo = cod
            Texto = Text
        End Sub
        Public Overrides Function ToString() As String
            Return Texto
        End Function
    End Class

    ''' <summary>
    ''' Kinds of catalogue section and of tree branch. Idioma is the starting value, so catalogue
    ''' lines before any header are read as languages.
    ''' </summary>
    Private Enum eTipoLinea
        Idioma = 0
        Revista = 1
        Libros = 2
        Dramas = 3
        Musica = 4
        Biblia = 5
        Listas = 6
    End Enum

    ''' <summary>
    ''' Keys are lowercased codes, matched against lowercased folder names. Values are the display
    ''' texts.
    ''' </summary>
    Private mIdiomas As New Dictionary(Of String, String)
    Private mPublicaciones As New Dictionary(Of String, String)
    ''' <summary>
    ''' Kind of the last selected leaf, which decides where an embedded picture is shown.
    ''' </summary>
    Dim mTipoSelect As eTipoLinea


    Friend WithEvents ElementHost1 As Integration.ElementHost
    Private WithEvents mReproductor As System.Windows.Controls.MediaElement
    ''' <summary>
    ''' True from starting an item until LimpiarReproductor. While true, btnPlay toggles pause
    ''' instead of opening a new file.
    ''' </summary>
    Dim EnPlay As Boolean
    ''' <summary>
    ''' Row index of the playing item, which MediaEnded advances to play the next row.
    ''' </summary>
    Dim mIndexReproduccion As Integer


    Public Sub New()
        ' Llamada necesaria para el Diseñador
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        mReproductor = New System.Windows.Controls.MediaElement()
        ' Manual behaviour lets the Play, Pause and Stop calls control the element, instead of it
        ' playing as soon as it loads.
        mReproductor.LoadedBehavior = Windows.Controls.MediaState.Manual
        mReproductor.UnloadedBehavior = Windows.Controls.MediaState.Manual
        ElementHost1 = New System.Windows.Forms.Integration.ElementHost
        Me.ElementHost1.Location = New System.Drawing.Point(445, 346)
        Me.ElementHost1.Name = "ElementHost1"
        Me.ElementHost1.Size = New System.Drawing.Size(30, 37)
        Me.ElementHost1.TabIndex = 37
        Me.ElementHost1.Text = "ElementHost1"
        ' The host stays hidden because only the element's audio is used.
        Me.ElementHost1.Visible = False
        ElementHost1.Child = mReproductor
        Me.Controls.Add(ElementHost1)

        ' Folders are created before anything is read. LlenarListaPublicaciones needs the
        ' dictionaries that CargarIdiomasYPublicaciones fills, so the order matters.
        tjUtilPack.Ruta.CrearRutas()
        CargarIdiomasYPublicaciones()
        LlenarListaPublicaciones()

    End Sub

    ''' <summary>
    ''' Fills both dictionaries from descargas.txt in the temp folder. With no file, both stay empty
    ''' and the trees get no language or publication nodes.
    ''' </summary>
    Private Sub CargarIdiomasYPublicaciones()
        Dim sTipoLinea As eTipoLinea = eTipoLinea.Idioma
        Dim sArray() As String

        ' Cleared first because Dictionary.Add rejects a key already present, which a reload would
        ' otherwise hit.
        mIdiomas.Clear()
        mPublicaciones.Clear()

        If IO.File.Exists(IO.Path.Combine(tjUtilPack.Ruta.Temporales, "descargas.txt")) Then
            Dim Linea As String
            Using reader As New IO.StreamReader(IO.Path.Combine(tjUtilPack.Ruta.Temporales, "descargas.txt"), System.Text.Encoding.Default)
                While reader.Peek() > -1
                    Linea = reader.ReadLine()
                    ' Lines under three characters, blank ones included, are skipped.
                    If Linea.Length >= 3 Then
                        Select Case Linea
                            Case "[REVISTAS]"
                                sTipoLinea = eTipoLinea.Revista
                                Linea = reader.ReadLine()
                            Case "[LIBROS]"
                                sTipoLinea = eTipoLinea.Revista
                                Linea = reader.ReadLine()
                            Case "[DRAMAS]"
                                sTipoLinea = eTipoLinea.Revista
                                Linea = reader.ReadLine()
                            Case "[MUSICA]"
                                sTipoLinea = eTipoLinea.Revista
                                Linea = reader.ReadLine()
                            Case "[BIBLIA]"
                                sTipoLinea = eTipoLinea.Revista
                                Linea = reader.ReadLine()
                            Case Else
                                ' Any other bracketed header stops reading altogether, keeping
                                ' what was loaded so far.
                                If Linea.StartsWith("[") Then
                                    Exit Sub
                                End If
                                ' Text before the first '@' becomes the lowercased key and the
                                ' text up to the next '@' the value; "ABC@Texto" stores "abc" →
                                ' "Texto".
                                sArray = Linea.Split("@"c)
                                If sTipoLinea = eTipoLinea.Idioma Then
                                    mIdiomas.Add(sArray(0).ToLower, sArray(1))
                                Else
                                    mPublicaciones.Add(sArray(0).ToLower, sArray(1))
                                End If
                        End Select
                    End If
                End While
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both trees and the language combo from disk, adding each root only when its folder
    ''' exists. Revistas, Libros, Dramas and Biblia branch by language folder, while Musica lists
    ''' its publication folders directly.
    ''' </summary>
    Private Sub LlenarListaPublicaciones()
        Dim nodo As TreeNode

        twvPublicaciones.Nodes.Clear()
        tvwListas.Nodes.Clear()
        cbIdiomasLista.Items.Clear()


        If IO.Directory.Exists(tjUtilPack.Ruta.MP3Revistas) Then
            nodo = New TreeNode
            nodo.Text = "Revistas"
            nodo.Tag = tjUtilPack.Ruta.MP3Revistas
            CargarNodosIdioma(nodo, eTipoLinea.Revista)
            twvPublicaciones.Nodes.Add(nodo)
        End If

        If IO.Directory.Exists(tjUtilPack.Ruta.MP3Libros) Then
            nodo = New TreeNode
            nodo.Text = "Libros y Folletos"
            nodo.Tag = tjUtilPack.Ruta.MP3Libros
            CargarNodosIdioma(nodo, eTipoLinea.Libros)
            twvPublicaciones.Nodes.Add(nodo)
        End If

        If IO.Directory.Exists(tjUtilPack.Ruta.MP3Dramas) Then
            nodo = New TreeNode
            nodo.Text = "Dramas"
            nodo.Tag = tjUtilPack.Ruta.MP3Dramas
            CargarNodosIdioma(nodo, eTipoLinea.Dramas)
            twvPublicaciones.Nodes.Add(nodo)
        End If

        If IO.Directory.Exists(tjUtilPack.Ruta.MP3Biblia) Then
            nodo = New TreeNode
            nodo.Text = "Biblia"
            nodo.Tag = tjUtilPack.Ruta.MP3Biblia
            CargarNodosIdioma(nodo, eTipoLinea.Biblia)
            twvPublicaciones.Nodes.Add(nodo)

            If nodo.Nodes.Count > 0 Then
            End If
        End If

        If IO.Directory.Exists(tjUtilPack.Ruta.MP3Musica) Then
            nodo = New TreeNode
            nodo.Text = "Musica"
            nodo.Tag = tjUtilPack.Ruta.MP3Musica
            CargarNodosPublicaciones(nodo, eTipoLinea.Musica)
            twvPublicaciones.Nodes.Add(nodo)
        End If

        ' The combo is filled only while Biblia languages load, so reading lists are loaded only
        ' when at least one Bible language exists.
        If cbIdiomasLista.Items.Count > 0 Then
            CargarNodosListas()
            ' Selecting the first language raises cbIdiomasLista_SelectedIndexChanged, which
            ' selects the first reading list.
            cbIdiomasLista.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Adds one child per subfolder whose lowercased name is a known language code, titled with the
    ''' language name; other folders are skipped. Revistas continue to year folders, Libros and
    ''' Biblia go straight to publications, and Dramas stop at the language level. Sorting by full
    ''' path keeps children in folder-name order.
    ''' </summary>
    Private Sub CargarNodosIdioma(nodo As TreeNode, tipo As eTipoLinea)
        Dim ndox As TreeNode
        Dim ch As String
        Dim lugar As Integer
        Dim aCarpetas As String() = IO.Directory.GetDirectories(CStr(nodo.Tag))
        Array.Sort(aCarpetas)

        For Each Carpeta As String In aCarpetas
            lugar = Carpeta.LastIndexOf(IO.Path.DirectorySeparatorChar)
            If lugar > -1 Then
                ch = Carpeta.Substring(lugar + 1).ToLower()
                If mIdiomas.ContainsKey(ch) Then
                    ndox = New TreeNode
                    ndox.Tag = Carpeta
                    ndox.Text = mIdiomas.Item(ch)
                    Select Case tipo
                        Case eTipoLinea.Revista
                            CargarNodosAños(ndox, tipo)
                        Case eTipoLinea.Biblia
                            ' Only Bible languages feed the combo that the reading lists depend
                            ' on.
                            cbIdiomasLista.Items.Add(New ItemIdioma(ch, ndox.Text))
                            CargarNodosPublicaciones(ndox, tipo)
                        Case eTipoLinea.Libros
                            CargarNodosPublicaciones(ndox, tipo)
                    End Select
                    nodo.Nodes.Add(ndox)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds one node per year folder under a Revistas language, titled with the folder name as it
    ''' stands, each filled with its publications.
    ''' </summary>
    Private Sub CargarNodosAños(nodo As TreeNode, tipo As eTipoLinea)
        Dim ndox As TreeNode
        Dim ch As String
        Dim lugar As Integer
        Dim aCarpetas As String() = IO.Directory.GetDirectories(CStr(nodo.Tag))
        Array.Sort(aCarpetas)

        For Each Carpeta As String In aCarpetas
            lugar = Carpeta.LastIndexOf(IO.Path.DirectorySeparatorChar)
            If lugar > -1 Then
                ch = Carpeta.Substring(lugar + 1)
                ndox = New TreeNode
                ndox.Tag = Carpeta
                ndox.Text = ch
                CargarNodosPublicaciones(ndox, tipo)
                nodo.Nodes.Add(ndox)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds a child for each subfolder whose name maps to a known publication; unmatched names are
    ''' left out.
    ''' </summary>
    Private Sub CargarNodosPublicaciones(nodo As TreeNode, tipo As eTipoLinea)
        Dim titulo As String = String.Empty
        Dim Idioma As String = String.Empty
        Dim ndox As TreeNode
        Dim aCarpetas As String() = IO.Directory.GetDirectories(CStr(nodo.Tag))
        Array.Sort(aCarpetas)

        For Each Carpeta As String In aCarpetas
            ndox = New TreeNode
            ndox.Tag = Carpeta

            Dim lugar As Integer = Carpeta.LastIndexOf(IO.Path.DirectorySeparatorChar)
            If lugar > -1 Then
                Dim sCarpeta As String = Carpeta.Substring(lugar + 1).ToLower()

                titulo = String.Empty
                Idioma = String.Empty
                ' Revista folders carry a date: "w201503" gives key "w" and suffix " 2015-03", and
                ' "g" works the same. "wp" is tested first because "wp…" also starts with "w".
                If tipo = eTipoLinea.Revista Then
                    If sCarpeta.ToLower.StartsWith("wp") Then
                        titulo = " " + sCarpeta.Substring(2, 4) + "-" + sCarpeta.Substring(6, 2)
                        sCarpeta = "wp"
                    ElseIf sCarpeta.ToLower.StartsWith("w") Then
                        titulo = " " + sCarpeta.Substring(1, 4) + "-" + sCarpeta.Substring(5, 2)
                        sCarpeta = "w"
                    ElseIf sCarpeta.ToLower.StartsWith("g") Then
                        titulo = " " + sCarpeta.Substring(1, 4) + "-" + sCarpeta.Substring(5, 2)
                        sCarpeta = "g"
                    End If
                ElseIf tipo = eTipoLinea.Musica Then
                    ' Musica folders are key_language: "abc_e" gives key "abc" and language "e",
                    ' shown as the publication name, a dash and the language name.
                    lugar = sCarpeta.IndexOf("_")
                    If lugar > -1 Then
                        Idioma = sCarpeta.Substring(lugar + 1).ToLower()
                        sCarpeta = sCarpeta.Substring(0, lugar)
                    End If
                End If
                If mPublicaciones.ContainsKey(sCarpeta) Then
                    ndox = New TreeNode
                    ndox.Tag = Carpeta
                    ' An empty suffix is appended for non-Revista kinds. A Musica folder whose
                    ' language is unknown is still added, but with no text.
                    If Idioma.Length = 0 Then
                        ndox.Text = mPublicaciones.Item(sCarpeta) + titulo
                    Else
                        If mIdiomas.ContainsKey(Idioma) Then
                            ndox.Text = mPublicaciones.Item(sCarpeta) + "-" + mIdiomas.Item(Idioma)
                        End If
                    End If

                    nodo.Nodes.Add(ndox)
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Each file in MP3Listas is one reading list, whose first line is its title. Lines of three
    ''' characters or fewer, and lines with no '@' or starting with one, are ignored. A file with no
    ''' valid entries adds no node.
    ''' </summary>
    Private Sub CargarNodosListas()
        Dim nodo As TreeNode
        Dim ndox As TreeNode
        Dim ch As String
        Dim lugar As Integer
        Dim aFicheros As String() = IO.Directory.GetFiles(tjUtilPack.Ruta.MP3Listas)
        Array.Sort(aFicheros)

        For Each File As String In aFicheros
            Using reader As New IO.StreamReader(File, System.Text.Encoding.Default)
                ch = reader.ReadLine()
                nodo = New TreeNode(ch.Trim)

                While reader.Peek > 0
                    ch = reader.ReadLine()
                    If ch.Count > 3 Then
                        lugar = ch.IndexOf("@"c)
                        If lugar > 0 Then
                            ndox = New TreeNode(ch.Substring(0, lugar))
                            ' Everything after the first '@' is kept, so any further '@' separate
                            ' the several files that tvwListas_AfterSelect splits.
                            ndox.Tag = ch.Substring(lugar + 1)
                            nodo.Nodes.Add(ndox)
                        End If
                    End If
                End While
                If nodo.Nodes.Count > 0 Then
                    tvwListas.Nodes.Add(nodo)
                End If
            End Using
        Next
    End Sub

    Private Sub btnAbrirCarpeta_Click(sender As System.Object, e As System.EventArgs) Handles btnAbrirCarpeta.Click
        If lvwArticulosRevista.Items.Count = 0 Then
            MsgBox("No esta seleccionada ninguna publicacion", vbCritical, "Abrir Carpeta")
            Exit Sub
        End If

        ' The folder of the first listed file stands for the whole publication and is opened with
        ' the shell.
        Process.Start(IO.Path.GetDirectoryName(lvwArticulosRevista.Items(0).SubItems(2).Text))

    End Sub

    Private Sub btnReproducir_Click(sender As System.Object, e As System.EventArgs) Handles btnReproducir.Click
        If lvwArticulosRevista.SelectedItems.Count = 0 Then
            MsgBox("No esta seleccionado ningun Articulo de la lista", vbCritical, "Reproducir Articulo")
            Exit Sub
        End If
        ' Hands the file to the system's default handler, outside the built-in player.
        Process.Start(lvwArticulosRevista.SelectedItems(0).SubItems(2).Text)
    End Sub

    Private Sub btnReproducirTodo_Click(sender As System.Object, e As System.EventArgs) Handles btnReproducirTodo.Click
        If lvwArticulosRevista.Items.Count = 0 Then
            MsgBox("No esta seleccionada ninguna publicacion", vbCritical, "Reproducir publicacion")
            Exit Sub
        End If


        ' The playlist sits beside the files. An existing one is reused, otherwise CrearM3U builds
        ' it, and if it is still missing the folder held no MP3.
        Dim fichero As String = IO.Path.Combine(IO.Path.GetDirectoryName(lvwArticulosRevista.Items(0).SubItems(2).Text), "lista.m3u")
        If IO.File.Exists(fichero) Then
            Process.Start(fichero)
        Else
            CrearM3U(fichero)
            If IO.File.Exists(fichero) Then
                Process.Start(fichero)
            Else
                MsgBox("No hay lista de reproducion (lista.m3u)", vbCritical, "Reproducir publicacion")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies every file in the publication folder, not only MP3s, into a chosen folder. A name
    ''' already present in the target makes File.Copy raise, the Catch shows the message, and the
    ''' remaining files are not copied. Finally restores the cursor on every path.
    ''' </summary>
    Private Sub btnCopiar_Click(sender As System.Object, e As System.EventArgs) Handles btnCopiar.Click
        Dim sCarpeta As String = ""

        Try
            If lvwArticulosRevista.Items.Count = 0 Then
                MsgBox("No esta seleccionada ninguna publicacion", vbCritical, "Abrir Carpeta")
                Exit Sub
            End If

            Dim aDir As String()
            Dim parArchivo As String


            sCarpeta = IO.Path.GetDirectoryName(lvwArticulosRevista.Items(0).SubItems(2).Text)

            If FolderBrowserDialog1.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            Cursor.Current = Windows.Forms.Cursors.WaitCursor

            aDir = IO.Directory.GetFiles(sCarpeta)

            For Each parArchivo In aDir
                IO.File.Copy(parArchivo, IO.Path.Combine(FolderBrowserDialog1.SelectedPath, IO.Path.GetFileName(parArchivo)))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error al Copiar")
        Finally
            Cursor.Current = Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes file names without folders, so entries resolve relative to the playlist's own folder.
    ''' A folder with no MP3 gets no playlist at all.
    ''' </summary>
    Private Sub CrearM3U(Fichero As String)
        If IO.File.Exists(Fichero) Then
            IO.File.Delete(Fichero)
        End If

        Dim Archivos As String() = IO.Directory.GetFiles(IO.Path.GetDirectoryName(Fichero), "*.mp3")
        If Archivos.GetLength(0) > 0 Then
            Using sw As New System.IO.StreamWriter(Fichero, False)
                ' Agregar los items
                For Each parArchivo As String In Archivos
                    sw.WriteLine(IO.Path.GetFileName(parArchivo))
                Next
                ' *** El StreamWriter es el que se cierra aquí ***
                sw.Flush()
                sw.Close()
            End Using
        End If
    End Sub


    Private Sub btnBorrar_Click(sender As System.Object, e As System.EventArgs) Handles btnBorrar.Click
        Dim sCarpeta As String = ""

        If lvwArticulosRevista.Items.Count = 0 Then
            MsgBox("No esta seleccionada ninguna publicacion", vbCritical, "Borrar Publicacion")
            Exit Sub
        End If

        ' No is the default button, so pressing Enter does not delete.
        If MsgBox("¿Deseas Eliminar completamente la publicacion?", vbQuestion + vbYesNo + vbDefaultButton2, "Borrar Publicacion") <> vbYes Then Exit Sub

        sCarpeta = IO.Path.GetDirectoryName(lvwArticulosRevista.Items(0).SubItems(2).Text)
        If IO.Directory.Exists(sCarpeta) Then
            ' Removes the folder and everything in it, then rebuilds the trees so the node
            ' disappears.
            IO.Directory.Delete(sCarpeta, True)
        End If
        LlenarListaPublicaciones()
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        Process.Start(tjUtilPack.Ruta.Web)
    End Sub

    Private Sub AcercaDe_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AcercaDe.LinkClicked
        tjUtilPack.Windows.frmAcercaDe.MostrarAcercaDe(Me, "tjPlayer", True)
    End Sub

    ''' <summary>
    ''' Lists the MP3 files of the selected leaf, sorted, with each tag title or the file name when
    ''' the tag cannot be read. Finally runs on every exit, including the early ones and errors, so
    ''' the list is always shown again with its path column hidden.
    ''' </summary>
    Private Sub twvPublicaciones_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles twvPublicaciones.AfterSelect
        Try
            Dim path As String
            Dim Paths As String()

            lvwArticulosRevista.Items.Clear()
            SplitContainer1.Panel2Collapsed = True
            pbCaratula.Image = Nothing
            pbImagenArticulo.Image = Nothing
            ' Nodes with children are branches such as languages or years; only leaves list files.
            If e.Node.Nodes.Count > 0 Then Exit Sub
            ' A folder that has vanished from disk triggers a full rebuild instead of a listing.
            If IO.Directory.Exists(e.Node.Tag) = False Then
                LlenarListaPublicaciones()
                Exit Sub
            End If

            ' The root whose path starts the tag decides the kind; if none matches, the previous
            ' value is kept.
            If e.Node.Tag.StartsWith(tjUtilPack.Ruta.MP3Musica) Then
                mTipoSelect = eTipoLinea.Musica
            ElseIf e.Node.Tag.StartsWith(tjUtilPack.Ruta.MP3Libros) Then
                mTipoSelect = eTipoLinea.Libros
            ElseIf e.Node.Tag.StartsWith(tjUtilPack.Ruta.MP3Dramas) Then
                mTipoSelect = eTipoLinea.Dramas
            ElseIf e.Node.Tag.StartsWith(tjUtilPack.Ruta.MP3Revistas) Then
                mTipoSelect = eTipoLinea.Revista
            ElseIf e.Node.Tag.StartsWith(tjUtilPack.Ruta.MP3Biblia) Then
                mTipoSelect = eTipoLinea.Biblia
            End If

            Try
                ' The first JPG becomes the cover; a missing or unreadable image only clears it.
                Paths = IO.Directory.GetFiles(e.Node.Tag, "*.jpg")
                If Paths.Count > 0 Then pbCaratula.Load(Paths(0))
            Catch ex As Exception
                pbCaratula.Image = Nothing
            End Try

            Paths = IO.Directory.GetFiles(e.Node.Tag, "*.mp3")
            If Paths.Count > 1 Then Array.Sort(Paths)

            ' Playback of a previous publication stops before its list is replaced.
            mReproductor.Stop()
            LimpiarReproductor()
            lvwArticulosRevista.SuspendLayout()
            lvwArticulosRevista.Visible = False
            For Each path In Paths
                ' The first column is the 1-based row number.
                Dim archivo As New ListViewItem(CStr(lvwArticulosRevista.Items.Count + 1))
                Try
                    Dim tfile As TagLib.File = TagLib.File.Create(path)
                    archivo.SubItems.Add(tfile.Tag.Title)
                Catch ex As Exception
                    archivo.SubItems.Add(IO.Path.GetFileName(path))
                End Try
                archivo.SubItems.Add(path)
                lvwArticulosRevista.Items.Add(archivo)
            Next
        Catch ex As Exception

        Finally
            lvwArticulosRevista.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
            ' The third column holds the full path, read by every button but kept out of sight.
            lvwArticulosRevista.Columns(2).Width = 0
            lvwArticulosRevista.ResumeLayout()
            lvwArticulosRevista.Visible = True
        End Try


    End Sub

    ''' <summary>
    ''' Shows lyrics and the embedded picture of the selected row. Any failure clears only the
    ''' article picture.
    ''' </summary>
    Private Sub lvwArticulosRevista_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lvwArticulosRevista.SelectedIndexChanged
        If lvwArticulosRevista.SelectedItems.Count = 0 Then Exit Sub

        Dim parArchivo As String = lvwArticulosRevista.SelectedItems(0).SubItems(2).Text
        Try
            'Ayuda con Letra de Cantico
            Dim tfile As TagLib.File = TagLib.File.Create(parArchivo)
            ' Lyrics are normalised so the text box breaks lines. LF-only or CR-only text becomes
            ' CRLF, and text with both is left as it is.
            If tfile.Tag.Lyrics IsNot Nothing AndAlso tfile.Tag.Lyrics.Length > 0 Then
                Dim TextoCanticos As String = tfile.Tag.Lyrics
                Dim TieneLf As Boolean = TextoCanticos.Contains(vbLf)
                Dim TieneCr As Boolean = TextoCanticos.Contains(vbCr)
                If TieneLf AndAlso TieneCr = False Then
                    TextoCanticos = TextoCanticos.Replace(vbLf, vbCrLf)
                ElseIf TieneLf = False Then
                    If TieneCr Then TextoCanticos = TextoCanticos.Replace(vbCr, vbCrLf)
                End If
                txtLetrasCantico.Text = tfile.Tag.Title + vbCrLf + vbCrLf + TextoCanticos
                SplitContainer1.Panel2Collapsed = False
            Else
                txtLetrasCantico.Text = ""
                SplitContainer1.Panel2Collapsed = True
            End If

            If tfile.Tag.Pictures.Length >= 1 Then
                Dim bin As Byte() = tfile.Tag.Pictures(0).Data.Data
                ' Dramas, Musica and Biblia put the picture on the cover. Other kinds put the
                ' first row's picture on the cover and other rows' pictures in pbImagenArticulo.
                Select Case mTipoSelect
                    Case eTipoLinea.Dramas, eTipoLinea.Musica, eTipoLinea.Biblia
                        pbCaratula.Image = Drawing.Image.FromStream(New IO.MemoryStream(bin))
                    Case Else
                        If lvwArticulosRevista.SelectedIndices(0) > 0 Then
                            pbImagenArticulo.Image = Drawing.Image.FromStream(New IO.MemoryStream(bin))
                        Else
                            pbCaratula.Image = Drawing.Image.FromStream(New IO.MemoryStream(bin))
                            pbImagenArticulo.Image = Nothing
                        End If
                End Select
            End If
        Catch ex As Exception
            pbImagenArticulo.Image = Nothing
        End Try

    End Sub

    Private Sub btnRecargar_Click(sender As System.Object, e As System.EventArgs) Handles btnRecargar.Click
        LlenarListaPublicaciones()
    End Sub

    Private Sub btnExpandir_Click(sender As System.Object, e As System.EventArgs) Handles btnExpandir.Click
        twvPublicaciones.ExpandAll()
    End Sub

    Private Sub btnContraer_Click(sender As System.Object, e As System.EventArgs) Handles btnContraer.Click
        twvPublicaciones.CollapseAll()
    End Sub

    Private Sub TrackBar2_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar2.Scroll
        ' MediaElement volume runs from 0 to 1, so a value of 5 gives 0.5.
        mReproductor.Volume = TrackBar2.Value / 10
    End Sub

    Private Sub btnStop_Click(sender As System.Object, e As System.EventArgs) Handles btnStop.Click
        mReproductor.Stop()
        LimpiarReproductor()
    End Sub

    Private Sub btnPlay_Click(sender As System.Object, e As System.EventArgs) Handles btnPlay.Click
        ' Starts the selected row, or the first one if none is selected. The buttons that open
        ' external players or delete stay disabled until LimpiarReproductor.
        If EnPlay = False Then
            If lvwArticulosRevista.Items.Count = 0 Then
                MsgBox("No esta seleccionado ninguna publicacion de la lista", vbCritical, "Reproducir Articulo")
                Exit Sub
            End If
            If lvwArticulosRevista.SelectedItems.Count = 0 Then lvwArticulosRevista.Items(0).Selected = True

            Dim parArchivo As String = lvwArticulosRevista.SelectedItems(0).SubItems(2).Text
            lblTitulo.Text = lvwArticulosRevista.SelectedItems(0).SubItems(1).Text
            mIndexReproduccion = lvwArticulosRevista.SelectedIndices(0)
            mReproductor.Source = New Uri(parArchivo)
            btnPlay.Text = "Pausa"
            EnPlay = True
            mReproductor.Play()
            btnReproducir.Enabled = False
            btnReproducirTodo.Enabled = False
            btnBorrar.Enabled = False
        Else
            ' While playing, the button text "Pausa" marks running audio; the text and Timer1 are
            ' toggled together.
            If btnPlay.Text = "Pausa" Then
                btnPlay.Text = "Play"
                Timer1.Stop()
                mReproductor.Pause()
            Else
                btnPlay.Text = "Pausa"
                mReproductor.Play()
                Timer1.Start()
            End If
        End If
        ' Focus returns to the list so keyboard navigation continues there.
        lvwArticulosRevista.Focus()
    End Sub


    ''' <summary>
    ''' LimpiarReproductor clears EnPlay first, so btnPlay_Click starts the next row instead of
    ''' toggling pause. After the last row, playback simply stops.
    ''' </summary>
    Private Sub mReproductor_MediaEnded(sender As Object, e As System.Windows.RoutedEventArgs) Handles mReproductor.MediaEnded
        LimpiarReproductor()
        If mIndexReproduccion < (lvwArticulosRevista.Items.Count - 1) Then
            mIndexReproduccion += 1
            lvwArticulosRevista.Items(mIndexReproduccion).Selected = True
            lvwArticulosRevista.Items(mIndexReproduccion).Focused = True
            lvwArticulosRevista.EnsureVisible(mIndexReproduccion)
            lvwArticulosRevista.Focus()
            btnPlay_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Shows the error, stops the timer and clears EnPlay so the next Play press opens a file
    ''' again.
    ''' </summary>
    Private Sub mReproductor_MediaFailed(sender As Object, e As System.Windows.ExceptionRoutedEventArgs) Handles mReproductor.MediaFailed
        MsgBox(e.ErrorException.Message)
        Timer1.Enabled = False
        EnPlay = False
    End Sub
    ''' <summary>
    ''' Duration is known only once the media opens. TrackBar1 counts milliseconds, so a
    ''' three-minute file gets a maximum of 180000, and the timer ticks every 500 ms.
    ''' </summary>
    Private Sub mReproductor_MediaOpened(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles mReproductor.MediaOpened
        Timer1.Interval = 500
        Timer1.Enabled = True
        TrackBar1.Maximum = CInt(mReproductor.NaturalDuration.TimeSpan.TotalMilliseconds)
    End Sub
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If mReproductor.NaturalDuration.HasTimeSpan Then
            ' Hours are not padded, so 65 s into a 1 h 2 min file shows "0:01:05 / 1:02:00".
            lblTiempo.Text = mReproductor.Position.Hours.ToString + ":" +
                mReproductor.Position.Minutes.ToString().PadLeft(2, "0"c) + ":" +
                mReproductor.Position.Seconds.ToString().PadLeft(2, "0"c) + " / " +
                mReproductor.NaturalDuration.TimeSpan.Hours.ToString + ":" +
                mReproductor.NaturalDuration.TimeSpan.Minutes.ToString().PadLeft(2, "0"c) + ":" +
                mReproductor.NaturalDuration.TimeSpan.Seconds.ToString().PadLeft(2, "0"c)
            TrackBar1.Value = CInt(mReproductor.Position.TotalMilliseconds)
            lvwArticulosRevista.Focus()
        End If
    End Sub


    Private Sub TrackBar1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TrackBar1.MouseDown
        ' Stopping the timer while the thumb is dragged keeps Tick from pulling it back.
        Timer1.Stop()
    End Sub

    Private Sub TrackBar1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TrackBar1.MouseUp
        ' Seeks to the slider position, then resumes play and the timer only when the button text
        ' says audio was running, so a paused item stays paused.
        mReproductor.Pause()
        mReproductor.Position = TimeSpan.FromMilliseconds(TrackBar1.Value)
        If btnPlay.Text = "Pausa" Then
            mReproductor.Play()
            Timer1.Start()
        End If
    End Sub

    ''' <summary>
    ''' Resets the controls to the stopped state but does not stop the element itself, which is why
    ''' callers call Stop first.
    ''' </summary>
    Private Sub LimpiarReproductor()
        Timer1.Enabled = False
        EnPlay = False
        lblTiempo.Text = ""
        lblTitulo.Text = ""
        btnPlay.Text = "Play"
        TrackBar1.Value = 0
        btnReproducir.Enabled = True
        btnReproducirTodo.Enabled = True
        btnBorrar.Enabled = True
    End Sub

    ''' <summary>
    ''' Lists the files of a reading-list entry in the selected Bible language. Each '@' part of the
    ''' tag is a format where {0} is the language code, rooted at MP3Biblia and the code. With code
    ''' "e", "x\{0}1.mp3" gives MP3Biblia\e\x\e1.mp3.
    ''' </summary>
    Private Sub tvwListas_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvwListas.AfterSelect
        Try
            Dim aRuta As String()
            Dim parRuta As String
            Dim Idioma As String

            lvwArticulosRevista.Items.Clear()
            pbCaratula.Image = Nothing
            pbImagenArticulo.Image = Nothing
            ' Only leaves with a non-empty tag are played; list title nodes exit here.
            If e.Node.Nodes.Count <= 0 Then
                If e.Node.Tag Is Nothing Then Exit Sub
                If e.Node.Tag = "" Then Exit Sub
            Else
                Exit Sub
            End If
            If cbIdiomasLista.SelectedIndex = -1 Then
                MsgBox("Debe Seleccionar Un Idioma", vbInformation, "Lectura biblica")
                Exit Sub
            End If

            Idioma = DirectCast(cbIdiomasLista.SelectedItem, ItemIdioma).Codigo
            aRuta = CStr(e.Node.Tag).Split("@"c)

            mReproductor.Stop()
            LimpiarReproductor()
            lvwArticulosRevista.SuspendLayout()
            lvwArticulosRevista.Visible = False
            For Each parRuta In aRuta
                Dim archivo As New ListViewItem(CStr(lvwArticulosRevista.Items.Count + 1))
                parRuta = IO.Path.Combine(tjUtilPack.Ruta.MP3Biblia, Idioma + "\" + String.Format(parRuta, Idioma))
                ' Missing files are skipped, and numbering counts only added rows, so it stays
                ' consecutive.
                If IO.File.Exists(parRuta) Then

                    Try
                        Dim tfile As TagLib.File = TagLib.File.Create(parRuta)
                        archivo.SubItems.Add(tfile.Tag.Title)
                    Catch ex As Exception
                        archivo.SubItems.Add(IO.Path.GetFileName(parRuta))
                    End Try
                    archivo.SubItems.Add(parRuta)
                    lvwArticulosRevista.Items.Add(archivo)
                End If

                ' Marks the selection as Biblia so embedded pictures go to the cover.
                mTipoSelect = eTipoLinea.Biblia
            Next
        Catch ex As Exception

        Finally
            lvwArticulosRevista.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
            lvwArticulosRevista.Columns(2).Width = 0
            lvwArticulosRevista.ResumeLayout()
            lvwArticulosRevista.Visible = True
        End Try

    End Sub

    Private Sub cbIdiomasLista_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbIdiomasLista.SelectedIndexChanged
        ' Selects the first list's title node. tvwListas_AfterSelect then clears the file list and
        ' stops, since that node has children.
        If tvwListas.Nodes.Count > 0 Then tvwListas.SelectedNode = tvwListas.Nodes(0)
    End Sub

    Private Sub TrackBar3_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar3.Scroll
        ' The font size in points follows the slider value.
        txtLetrasCantico.Font = New Drawing.Font(txtLetrasCantico.Font.FontFamily, TrackBar3.Value)
    End Sub

    Private Sub frmMain_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The lyrics panel stays hidden until a file with lyrics is selected.
        SplitContainer1.Panel2Collapsed = True
    End Sub

    Private Sub btnUpdate_Click(sender As System.Object, e As System.EventArgs) Handles btnUpdate.Click
        Try
            ' Starts the updater from Ruta.Raiz; a failure to start it is only reported.
            System.Diagnostics.Process.Start(tjUtilPack.Ruta.Raiz + "/tjupdate.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Actualizar")

        End Try
    End Sub
End Class
