Imports System.IO
Imports tjUtilPack
Imports tjUtilPack.Windows

Public Class frmMain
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

    Private Enum eTipoLinea
        Idioma
        PDFRevista
        Otras
    End Enum

    Private mIdiomas As New Dictionary(Of String, String)
    Private mPublicaciones As New Dictionary(Of String, String)

    Private mTipoSelect As eTipoLinea
    Private mIndexReproduccion As Integer

    Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        Ruta.CrearRutas()
        CargarIdiomasYPublicaciones()
        LlenarListaPublicaciones()
    End Sub

    Private Sub CargarIdiomasYPublicaciones()

        Dim s As String
        Dim line() As String
        Dim cur As eTipoLinea = eTipoLinea.Idioma

        mIdiomas.Clear()
        mPublicaciones.Clear()

        If System.IO.File.Exists(Path.Combine(Ruta.Temporales, "descargas.txt")) Then
            Using sr As New StreamReader(Path.Combine(Ruta.Temporales, "descargas.txt"), System.Text.Encoding.Default)
                Do While sr.Peek() > -1
                    s = sr.ReadLine()
                    If s.Length >= 3 Then
                        Select Case s
                            Case "[PDFREVISTAS]"
                                cur = eTipoLinea.PDFRevista
                                s = sr.ReadLine()
                            Case Else
                                If s.StartsWith("[") Then
                                    If cur = eTipoLinea.PDFRevista Then
                                        Exit Do
                                    Else
                                        cur = eTipoLinea.Otras
                                    End If
                                End If
                                If cur <> eTipoLinea.Otras Then
                                    line = s.Split("@"c)
                                    If cur = eTipoLinea.Idioma Then
                                        mIdiomas.Add(line(0).ToLower(), line(1))
                                    Else
                                        mPublicaciones.Add(line(0).ToLower(), line(1))
                                    End If
                                End If
                        End Select
                    End If

                Loop
            End Using
        End If
    End Sub

    Private Sub LlenarListaPublicaciones()

        twvPublicaciones.Nodes.Clear()
        If Directory.Exists(Ruta.PDFRevistas) Then
            Dim ndRaiz As New TreeNode
            ndRaiz.Text = "Revistas En PDF"
            ndRaiz.Tag = Ruta.PDFRevistas
            CargarNodosIdioma(ndRaiz)
            twvPublicaciones.Nodes.Add(ndRaiz)
            ndRaiz.Expand()
        End If
    End Sub

    Private Sub CargarNodosIdioma(ByVal nodo As TreeNode)
        Dim llIdioma As String
        Dim ptrSeparador As Integer
        Dim ndTmp As TreeNode

        Dim dirs() As String = Directory.GetDirectories(CType(nodo.Tag, String))

        Array.Sort(dirs)
        For Each dir As String In dirs
            ptrSeparador = dir.LastIndexOf(Path.DirectorySeparatorChar)
            If (ptrSeparador) > -1 Then
                llIdioma = dir.Substring(ptrSeparador + 1).ToLower()
                If mIdiomas.ContainsKey(llIdioma) Then
                    ndTmp = New TreeNode
                    ndTmp.Tag = dir
                    ndTmp.Text = mIdiomas.Item(llIdioma)
                    CargarNodosAños(ndTmp)
                    nodo.Nodes.Add(ndTmp)
                End If
            End If

        Next
    End Sub


    Private Sub CargarNodosAños(ByVal nodo As TreeNode)
        Dim llAño As String
        Dim ptrSeparador As Integer
        Dim ndTmp As TreeNode
        Dim dirs() As String = Directory.GetDirectories(CType(nodo.Tag, String))

        Array.Sort(dirs)
        For Each dir As String In dirs
            ptrSeparador = dir.LastIndexOf(Path.DirectorySeparatorChar)
            If (ptrSeparador) > -1 Then
                llAño = dir.Substring(ptrSeparador + 1)
                ndTmp = New TreeNode()
                ndTmp.Tag = dir
                ndTmp.Text = llAño
                CargarNodosPublicaciones(ndTmp)
                nodo.Nodes.Add(ndTmp)
            End If
        Next
    End Sub

    Private Sub CargarNodosPublicaciones(ByVal nodo As TreeNode)
        Dim llSubTipo As String = String.Empty
        Dim llIdioma As String = String.Empty
        Dim ndTmp As TreeNode
        Dim dirs() As String = Directory.GetFiles(CType(nodo.Tag, String), "*.pdf")
        Dim tmp As String
        Dim offset As Integer
        Array.Sort(dirs)
        For Each dir As String In dirs
            ndTmp = New TreeNode
            ndTmp.Tag = dir
            tmp = Path.GetFileName(dir)
            llSubTipo = String.Empty
            If tmp.ToLower().StartsWith("w_f-st") Then
                offset = tmp.Length - 12
                If offset >= 0 Then llSubTipo = " " + tmp.Substring(offset, 4) + "-" + tmp.Substring(offset + 4, 2)
                tmp = "w_f-st"
            ElseIf tmp.ToLower().StartsWith("w_f-lp-1") Then
                offset = tmp.Length - 12
                If offset >= 0 Then llSubTipo = " " + tmp.Substring(offset, 4) + "-" + tmp.Substring(offset + 4, 2)
                tmp = "w_f-lp-1"
            ElseIf tmp.ToLower().StartsWith("w_f-lp-2") Then
                offset = tmp.Length - 12
                If offset >= 0 Then llSubTipo = " " + tmp.Substring(offset, 4) + "-" + tmp.Substring(offset + 4, 2)
                tmp = "w_f-lp-2"
            ElseIf tmp.ToLower().StartsWith("wp") Then
                offset = tmp.Length - 12
                If offset >= 0 Then llSubTipo = " " + tmp.Substring(offset, 4) + "-" + tmp.Substring(offset + 4, 2)
                tmp = "wp"
            ElseIf tmp.ToLower().StartsWith("g") Then
                offset = tmp.Length - 10
                If offset >= 0 Then llSubTipo = " " + tmp.Substring(offset, 4) + "-" + tmp.Substring(offset + 4, 2)
                tmp = "g"
            End If
            If (mPublicaciones.ContainsKey(tmp)) Then
                ndTmp = New TreeNode
                ndTmp.Tag = dir
                If (llIdioma.Length = 0) Then
                    ndTmp.Text = mPublicaciones.Item(tmp) + llSubTipo
                Else
                    If mIdiomas.ContainsKey(llIdioma) Then
                        ndTmp.Text = mPublicaciones.Item(tmp) + "-" + mIdiomas.Item(llIdioma)
                    End If
                End If
                nodo.Nodes.Add(ndTmp)
            End If
        Next
    End Sub

    Private Sub btnAbrirCarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrirCarpeta.Click
        If twvPublicaciones.SelectedNode Is Nothing OrElse twvPublicaciones.SelectedNode.Nodes.Count > 0 Then
            MsgBox("No esta seleccionada ninguna publicacion", MsgBoxStyle.Critical, "Abrir Carpeta")
        Else
            Process.Start(Path.GetDirectoryName(CStr(twvPublicaciones.SelectedNode.Tag)))
        End If
    End Sub

    Private Sub btnAbrirPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrirPDF.Click
        Dim fn As String = ""

        Try
            If twvPublicaciones.SelectedNode Is Nothing OrElse twvPublicaciones.SelectedNode.Nodes.Count > 0 Then
                MsgBox("No esta seleccionada ninguna publicacion", MsgBoxStyle.Critical, "Abrir Carpeta")
            Else
                Process.Start(twvPublicaciones.SelectedNode.Tag)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al Abrir")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrar.Click
        Dim fn As String = ""

        If twvPublicaciones.SelectedNode Is Nothing OrElse twvPublicaciones.SelectedNode.Nodes.Count > 0 Then
            MsgBox("No esta seleccionada ninguna publicacion", MsgBoxStyle.Critical, "Borrar Publicacion")
        Else
            If MsgBox("¿Deseas Eliminar completamente la publicacion?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Borrar Publicacion") = MsgBoxResult.Yes Then
                If File.Exists(CStr(twvPublicaciones.SelectedNode.Tag)) Then
                    File.Delete(CStr(twvPublicaciones.SelectedNode.Tag))
                End If
                LlenarListaPublicaciones()
            End If
        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start(Ruta.Web)
    End Sub

    Private Sub AcercaDe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AcercaDe.LinkClicked
        frmAcercaDe.MostrarAcercaDe(Me, "tjVisorPDF", True)

    End Sub

    Private Sub twvPublicaciones_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles twvPublicaciones.AfterSelect
    End Sub

    Private Sub btnRecargar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecargar.Click
        LlenarListaPublicaciones()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Try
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
        If e.Node.Nodes.Count > 0 Then Exit Sub
        btnAbrirPDF_Click(Nothing, Nothing)
    End Sub
End Class
