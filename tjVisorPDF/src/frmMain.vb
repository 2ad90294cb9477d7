' Lists downloaded PDF magazines in a tree and lets the user open, locate or delete them. The
' constructor reads the catalogue file descargas.txt into two dictionaries with lowercase keys,
' languages and publications, then builds the tree: a root for the magazines folder, one node per
' language folder that the catalogue knows, one per year subfolder, and one leaf per PDF whose
' name maps to a known publication. Each node's Tag holds its folder or file path, and the buttons
' act on the selected leaf's path. Reload and delete rebuild the tree from disk but reuse the
' catalogue read at start.
Imports System.IO
Imports tjUtilPack
Imports tjUtilPack.Windows

Public Class frmMain
    ''' <summary>
    ''' Pairs a code with a display text; ToString returns the text, which is what a list control
    ''' shows for the item.
    ''' </summary>
    Private Class ItemIdioma
        Public Codigo As String = ""
        Public Texto As String = ""

        Public Sub New(ByVal cod As String, ByVal Text As String)
            Codigo = cod
            Texto = Text
        End Sub

        Public Overrides Function ToString() As String
            Return Texto
        End Function
    End Class

    ''' <summary>
    ''' Which catalogue section the parser is in: languages before any header, the PDF section, or
    ''' any other section, whose lines are ignored.
    ''' </summary>
    Private Enum eTipoLinea
        Idioma
        PDFRevista
        Otras
    End Enum

    ''' <summary>
    ''' Lowercase language code (the folder name) to the name shown in the tree, e.g. "s" →
    ''' "Español".
    ''' </summary>
    Private mIdiomas As New Dictionary(Of String, String)
    ''' <summary>
    ''' Lowercase publication key taken from a file-name prefix to the title shown in the tree.
    ''' </summary>
    Private mPublicaciones As New Dictionary(Of String, String)

    Private mTipoSelect As eTipoLinea
    Private mIndexReproduccion As Integer

    ''' <summary>
    ''' Order matters: the controls must exist, the folders must be created before their paths are
    ''' read, and the catalogue must be loaded before the tree, which is filtered by it.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        Ruta.CrearRutas()
        CargarIdiomasYPublicaciones()
        LlenarListaPublicaciones()
    End Sub

    Private Sub CargarIdiomasYPublicaciones()

        Dim Linea As String
        Dim Campos() As String
        Dim TipoLinea As eTipoLinea = eTipoLinea.Idioma

        mIdiomas.Clear()
        mPublicaciones.Clear()

        ' Without the catalogue both dictionaries stay empty, so no language node is added and the
        ' root shows no children.
        If System.IO.File.Exists(Path.Combine(Ruta.Temporales, "descargas.txt")) Then
            Using sr As New StreamReader(Path.Combine(Ruta.Temporales, "descargas.txt"), System.Text.Encoding.Default)
                Do While sr.Peek() > -1
                    Linea = sr.ReadLine()
                    ' Lines shorter than three characters, including blank ones, are skipped.
                    If Linea.Length >= 3 Then
                        Select Case Linea
                            ' Headers are matched exactly and case-sensitively.
                            Case "[PDFREVISTAS]"
                                TipoLinea = eTipoLinea.PDFRevista
                                ' The line right after the PDF header is read and discarded; in
                                ' the test catalogue it is the server address.
                                Linea = sr.ReadLine()
                            Case Else
                                ' Any other header ends the file's reading inside the PDF section,
                                ' and anywhere else switches to ignoring lines; once ignoring,
                                ' only the PDF header switches back.
                                If Linea.StartsWith("[") Then
                                    If TipoLinea = eTipoLinea.PDFRevista Then
                                        Exit Do
                                    Else
                                        TipoLinea = eTipoLinea.Otras
                                    End If
                                End If
                                If TipoLinea <> eTipoLinea.Otras Then
                                    ' "g@Title" splits into key "g" and the title; a line without
                                    ' '@' fails on Campos(1) with IndexOutOfRangeException, and a
                                    ' repeated key makes Add throw, and either exception leaves
                                    ' the constructor.
                                    Campos = Linea.Split("@"c)
                                    If TipoLinea = eTipoLinea.Idioma Then
                                        mIdiomas.Add(Campos(0).ToLower(), Campos(1))
                                    Else
                                        mPublicaciones.Add(Campos(0).ToLower(), Campos(1))
                                    End If
                                End If
                        End Select
                    End If

                Loop
            End Using
        End If
    End Sub

    Private Sub LlenarListaPublicaciones()

        ' Cleared first, so a reload replaces the tree instead of adding a second root.
        twvPublicaciones.Nodes.Clear()
        ' Without the magazines folder the tree stays empty.
        If Directory.Exists(Ruta.PDFRevistas) Then
            Dim ndRaiz As New TreeNode
            ndRaiz.Text = "Revistas En PDF"
            ndRaiz.Tag = Ruta.PDFRevistas
            CargarNodosIdioma(ndRaiz)
            twvPublicaciones.Nodes.Add(ndRaiz)
            ' Expanding the root shows the language nodes straight away.
            ndRaiz.Expand()
        End If
    End Sub

    Private Sub CargarNodosIdioma(ByVal nodo As TreeNode)
        Dim Idioma As String
        Dim ptrSeparador As Integer
        Dim ndTmp As TreeNode

        ' The folder to scan comes from the parent node's Tag.
        Dim dirs() As String = Directory.GetDirectories(CType(nodo.Tag, String))

        ' Sorted so languages appear in folder-name order.
        Array.Sort(dirs)
        For Each dir As String In dirs
            ptrSeparador = dir.LastIndexOf(Path.DirectorySeparatorChar)
            If (ptrSeparador) > -1 Then
                ' Lowercased so a folder named "S" matches the catalogue key "s"; folders with no
                ' catalogue entry are skipped together with everything inside them.
                Idioma = dir.Substring(ptrSeparador + 1).ToLower()
                If mIdiomas.ContainsKey(Idioma) Then
                    ndTmp = New TreeNode
                    ndTmp.Tag = dir
                    ' The node shows the catalogue's language name, while its Tag keeps the folder
                    ' path that the year loader scans.
                    ndTmp.Text = mIdiomas.Item(Idioma)
                    CargarNodosAños(ndTmp)
                    nodo.Nodes.Add(ndTmp)
                End If
            End If

        Next
    End Sub


    Private Sub CargarNodosAños(ByVal nodo As TreeNode)
        Dim Año As String
        Dim ptrSeparador As Integer
        Dim ndTmp As TreeNode
        Dim dirs() As String = Directory.GetDirectories(CType(nodo.Tag, String))

        ' Every year folder is added unfiltered and in sorted name order, even one holding no
        ' PDFs.
        Array.Sort(dirs)
        For Each dir As String In dirs
            ptrSeparador = dir.LastIndexOf(Path.DirectorySeparatorChar)
            If (ptrSeparador) > -1 Then
                Año = dir.Substring(ptrSeparador + 1)
                ndTmp = New TreeNode()
                ndTmp.Tag = dir
                ndTmp.Text = Año
                CargarNodosPublicaciones(ndTmp)
                nodo.Nodes.Add(ndTmp)
            End If
        Next
    End Sub

    Private Sub CargarNodosPublicaciones(ByVal nodo As TreeNode)
        Dim Fecha As String = String.Empty
        Dim Idioma As String = String.Empty
        Dim ndTmp As TreeNode
        ' Only .pdf files are listed, in sorted name order.
        Dim ficheros() As String = Directory.GetFiles(CType(nodo.Tag, String), "*.pdf")
        Dim sFichero As String
        Dim offset As Integer
        Array.Sort(ficheros)
        For Each fichero As String In ficheros
            ndTmp = New TreeNode
            ndTmp.Tag = fichero
            sFichero = Path.GetFileName(fichero)
            Fecha = String.Empty
            ' A known prefix becomes the lookup key and the name's tail gives the date; names
            ' matching no prefix keep their whole file name as the key.
            If sFichero.ToLower().StartsWith("w_f-st") Then
                ' The last 12 characters are "yyyymmdd.pdf": for "w_f-st_S_20240300.pdf" (21 long)
                ' the offset is 9, giving " 2024-03".
                offset = sFichero.Length - 12
                If offset >= 0 Then Fecha = " " + sFichero.Substring(offset, 4) + "-" + sFichero.Substring(offset + 4, 2)
                sFichero = "w_f-st"
            ElseIf sFichero.ToLower().StartsWith("w_f-lp-1") Then
                offset = sFichero.Length - 12
                If offset >= 0 Then Fecha = " " + sFichero.Substring(offset, 4) + "-" + sFichero.Substring(offset + 4, 2)
                sFichero = "w_f-lp-1"
            ElseIf sFichero.ToLower().StartsWith("w_f-lp-2") Then
                offset = sFichero.Length - 12
                If offset >= 0 Then Fecha = " " + sFichero.Substring(offset, 4) + "-" + sFichero.Substring(offset + 4, 2)
                sFichero = "w_f-lp-2"
            ElseIf sFichero.ToLower().StartsWith("wp") Then
                offset = sFichero.Length - 12
                If offset >= 0 Then Fecha = " " + sFichero.Substring(offset, 4) + "-" + sFichero.Substring(offset + 4, 2)
                sFichero = "wp"
            ElseIf sFichero.ToLower().StartsWith("g") Then
                ' Here the tail is "yyyymm.pdf": for "g_S_202405.pdf" (14 long) the offset is 4,
                ' giving " 2024-05"; a name such as "g.pdf" gives a negative offset and no date.
                offset = sFichero.Length - 10
                If offset >= 0 Then Fecha = " " + sFichero.Substring(offset, 4) + "-" + sFichero.Substring(offset + 4, 2)
                sFichero = "g"
            End If
            ' Files whose key the catalogue lacks get no node, e.g. "otra_202405.pdf".
            If (mPublicaciones.ContainsKey(sFichero)) Then
                ndTmp = New TreeNode
                ndTmp.Tag = fichero
                If (Idioma.Length = 0) Then
                    ndTmp.Text = mPublicaciones.Item(sFichero) + Fecha
                Else
                    If mIdiomas.ContainsKey(Idioma) Then
                        ndTmp.Text = mPublicaciones.Item(sFichero) + "-" + mIdiomas.Item(Idioma)
                    End If
                End If
                ' The leaf's Tag is the full PDF path that the open, folder and delete buttons
                ' use.
                nodo.Nodes.Add(ndTmp)
            End If
        Next
    End Sub

    Private Sub btnAbrirCarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrirCarpeta.Click
        ' A node with children is a folder level, so only leaves count as a selected publication.
        If twvPublicaciones.SelectedNode Is Nothing OrElse twvPublicaciones.SelectedNode.Nodes.Count > 0 Then
            MsgBox("No esta seleccionada ninguna publicacion", MsgBoxStyle.Critical, "Abrir Carpeta")
        Else
            ' Opens the folder holding the selected PDF through the shell.
            Process.Start(Path.GetDirectoryName(CStr(twvPublicaciones.SelectedNode.Tag)))
        End If
    End Sub

    Private Sub btnAbrirPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrirPDF.Click
        Try
            If twvPublicaciones.SelectedNode Is Nothing OrElse twvPublicaciones.SelectedNode.Nodes.Count > 0 Then
                MsgBox("No esta seleccionada ninguna publicacion", MsgBoxStyle.Critical, "Abrir Carpeta")
            Else
                ' Opens the PDF with the program the system associates with it; a failure, such as
                ' no associated program, is shown as a message.
                Process.Start(twvPublicaciones.SelectedNode.Tag)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al Abrir")
        Finally
            ' Runs whatever the outcome, leaving the default cursor.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrar.Click
        If twvPublicaciones.SelectedNode Is Nothing OrElse twvPublicaciones.SelectedNode.Nodes.Count > 0 Then
            MsgBox("No esta seleccionada ninguna publicacion", MsgBoxStyle.Critical, "Borrar Publicacion")
        Else
            ' DefaultButton2 makes No the default, so pressing Enter does not delete.
            If MsgBox("¿Deseas Eliminar completamente la publicacion?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Borrar Publicacion") = MsgBoxResult.Yes Then
                If File.Exists(CStr(twvPublicaciones.SelectedNode.Tag)) Then
                    File.Delete(CStr(twvPublicaciones.SelectedNode.Tag))
                End If
                ' Rebuilt after every Yes, so the tree matches the disk and the deleted file's
                ' leaf disappears.
                LlenarListaPublicaciones()
            End If
        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start(Ruta.Web)
    End Sub

    Private Sub AcercaDe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AcercaDe.LinkClicked
        ' Shows the shared About box with this program's name.
        frmAcercaDe.MostrarAcercaDe(Me, "tjVisorPDF", True)

    End Sub

    Private Sub twvPublicaciones_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles twvPublicaciones.AfterSelect
    End Sub

    Private Sub btnRecargar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecargar.Click
        ' Rescans the folders; the catalogue is not read again.
        LlenarListaPublicaciones()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Try
            ' The updater is looked up in the program root; a failure to start it is shown as a
            ' message.
            Process.Start(Ruta.Raiz + "/tjupdate.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Actualizar")
        End Try
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("http://www.adobe.com/es/products/reader/")
    End Sub

    Private Sub twvPublicaciones_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles twvPublicaciones.DoubleClick

    End Sub

    Private Sub twvPublicaciones_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles twvPublicaciones.NodeMouseDoubleClick
        ' Double-clicking a folder node does nothing; on a leaf it behaves like the open button.
        If e.Node.Nodes.Count > 0 Then Exit Sub
        ' The open handler does not use its arguments, so Nothing is passed.
        btnAbrirPDF_Click(Nothing, Nothing)
    End Sub
End Class
