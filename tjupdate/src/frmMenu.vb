' Downloads catalogue items into local folders. The constructor fills the language combo from
' "descargas.txt", fetched from the server and kept in Temporales. btnActualizarLista_Click reads
' that file's sections and keeps only entries missing locally and reachable on the server;
' LlenarListaPublicaciones shows them as a checkable tree whose node Tags hold cItemLista.
' btnDownload_Click sums the checked sizes and runs Download, which fetches each file into
' Temporales, resuming a partial file with an HTTP range, then moves or unpacks it into its
' RutaLocal. All work runs on the UI thread, with Application.DoEvents keeping the window
' responsive and mCancelar polled to stop the loops.
Imports System
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms
Imports System.Security.Cryptography

Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Imports tjUtilPack
Imports tjUtilPack.Windows


Public Class frmMenu


    Private thrDownload As Threading.Thread

    ''' <summary>
    ''' The request, response, destination file and response stream of the current download are
    ''' fields, so Download's Finally can close whichever are open. ExisteEnInternet declares locals
    ''' with the same names, which hide these.
    ''' </summary>
    Private mResponse As HttpWebResponse
    Private mRequest As HttpWebRequest
    Private mFicheroLocal As FileStream
    Private mStream As System.IO.Stream
    ''' <summary>
    ''' Stop flag set by btnStop_Click and frmMenu_FormClosing and cleared at the start of each
    ''' refresh or download. The list loop checks it once per line; Download checks it once per file
    ''' and once per chunk.
    ''' </summary>
    Private mCancelar As Boolean = False

    ''' <summary>
    ''' Sum of the checked sizes, computed in btnDownload_Click. UpdateProgress divides by it for
    ''' the total bar, and the Finally block prints it; the count decides which final message
    ''' appears.
    ''' </summary>
    Private mTamañoTotal As Long
    Private mNumFicheros As Integer

    Private m_Cancelar As Boolean

    ''' <summary>
    ''' One list per catalogue section, refilled by btnActualizarLista_Click and turned into tree
    ''' groups by LlenarListaPublicaciones.
    ''' </summary>
    Private mRevistas As New List(Of cItemLista)
    Private mPDFRevistas As New List(Of cItemLista)
    Private mLibros As New List(Of cItemLista)
    Private mBiblia As New List(Of cItemLista)
    Private mDramas As New List(Of cItemLista)
    Private mMusica As New List(Of cItemLista)
    Private mtjBiblos As New List(Of cItemLista)
    Private mVarios As New List(Of cItemLista)

    ''' <summary>
    ''' Remote answers kept by ExisteEnInternet for the life of the form. The key is the URL in
    ''' lower case, and the value is "size@lastmodified".
    ''' </summary>
    Private mCache As New Dictionary(Of String, String)

    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Ruta.CrearRutas()

        ' The language list must exist before Desatendido, which looks up the /I value in it.
        LlenarComboIdiomas()

        twvPublicaciones.Nodes.Clear()

        lblInfoDescargaParcial.Text = ""
        lblInfoDescargaTotal.Text = ""

        ' Group 0 means every section, so a refresh started from here, the unattended one
        ' included, reads them all.
        cbGrupo.SelectedIndex = 0

        ' When the unattended run completes, the application is told to exit and construction
        ' stops before the version check.
        If Environment.CommandLine.Length > 0 AndAlso Desatendido() = True Then
            Application.Exit()
            Exit Sub
        End If

        ' When a newer version is reported, the form is disposed after exit is requested, so
        ' cMain.Main sees IsDisposed and never runs it.
        If Comunicaciones.HayVersionNueva() Then Application.Exit() : Me.Dispose()

    End Sub

    ''' <summary>
    ''' Unattended mode. "/I" followed by a language name and one or more "/G" group prefixes select
    ''' what to fetch. Each argument needs at least two characters after its prefix, since Length
    ''' must exceed 3. Returns False, leaving the form for normal use, when the language or groups
    ''' are missing, the language is not in cbIdioma, or any step throws; otherwise returns True
    ''' after the run.
    ''' </summary>
    Private Function Desatendido() As Boolean

        Dim Idioma As String = String.Empty
        Dim lstGrupos As New List(Of String)
        Dim hayAActualizar As Boolean = False

        Try
            ' tjUpdate.exe /IEspañol /GRevistas /GTjbiblos /GMp3_musica
            Dim Argumentos() As String = Environment.GetCommandLineArgs
            For Each valor As String In Argumentos
                If valor.ToLower.StartsWith("/i") AndAlso valor.Length > 3 Then
                    ' Underscores stand for spaces: "/IPortugues_Europeo" yields "Portugues
                    ' Europeo", which FindStringExact must then match to a combo entry.
                    Idioma = valor.Substring(2).Replace("_", " ")
                ElseIf valor.ToLower.StartsWith("/g") AndAlso valor.Length > 3 Then
                    ' Group values are lower-cased here and compared with the lower-cased start of
                    ' each top-level node text, so "/Grevistas" matches the group "Revistas [ 3
                    ' Ficheros ...]".
                    lstGrupos.Add(valor.Substring(2).ToLower)
                End If
            Next


            If Idioma.Length = 0 Then Return False
            If lstGrupos.Count = 0 Then Return False

            Dim indice As Integer = cbIdioma.FindStringExact(Idioma)
            If indice = -1 Then Return False
            ' The form is made visible, minimized, before the work begins, so its progress
            ' controls are drawn while the refresh and download run.
            Me.WindowState = FormWindowState.Minimized
            Me.Visible = True
            Application.DoEvents()
            cbIdioma.SelectedIndex = indice
            ' The handlers are called directly with Nothing arguments, which they never read.
            btnActualizarLista_Click(Nothing, Nothing)
            LlenarListaPublicaciones()
            For Each nodo As TreeNode In twvPublicaciones.Nodes
                For Each Lista As String In lstGrupos
                    If nodo.Text.ToLower.StartsWith(Lista) Then
                        ' Checking nodes from code raises AfterCheck with an Unknown action, which
                        ' twvPublicaciones_AfterCheck ignores. That is why each child is checked
                        ' here explicitly, rather than through the parent.
                        For Each subNodo As TreeNode In nodo.Nodes
                            subNodo.Checked = True
                        Next
                        nodo.Checked = True
                        nodo.Expand()
                        hayAActualizar = True
                        ' Stops at the first group argument that matches this node.
                        Exit For
                    End If
                Next
            Next

            ' Download runs only if some group matched; the function reports True either way.
            If hayAActualizar Then
                btnDownload_Click(Nothing, Nothing)
            End If


            Desatendido = True
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Counts the checked leaves and their sizes, stops with a message when none is checked, then
    ''' runs Download. Refresh, Download and the tree are disabled so a second run cannot start
    ''' while DoEvents lets clicks through. Stop is enabled only while Download runs.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click

        prgParcial.Maximum = 100
        mTamañoTotal = 0
        mNumFicheros = 0

        btnActualizarLista.Enabled = False
        btnDownload.Enabled = False
        twvPublicaciones.Enabled = False
        mCancelar = False

        Try


            ' Calculo del tamaño total a descargar
            For Each nodo As TreeNode In twvPublicaciones.Nodes
                ' Only second-level nodes carry a cItemLista in Tag; group nodes are containers.
                For Each subnodo As TreeNode In nodo.Nodes
                    If subnodo.Checked Then
                        mNumFicheros += 1
                        mTamañoTotal += CType(subnodo.Tag, cItemLista).Tamaño
                    End If
                Next
            Next

            ' Exit Sub still runs the Finally block, which re-enables the controls and, with
            ' mNumFicheros at 0, leaves the labels unchanged.
            If mNumFicheros = 0 Then
                MsgBox("Debe Marcar que publicaciones deseas bajar de la lista", MsgBoxStyle.Information, "Descargar Publicaciones")
                Exit Sub
            Else
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            End If

            lblInfoDescargaParcial.Text = "Comenzando la descarga"
            btnStop.Enabled = True
            Download()
        Finally
            btnActualizarLista.Enabled = True
            twvPublicaciones.Enabled = True
            btnStop.Enabled = False
            btnDownload.Enabled = True
            ' The completion text uses the planned total, not the bytes actually fetched: 3145728
            ' bytes gives "3.00 MB".
            If mCancelar Then
                lblInfoDescargaParcial.Text = "Descarga Cancelada"
            ElseIf mNumFicheros > 0 Then
                lblInfoDescargaTotal.Text = "Descarga Completada " & (mTamañoTotal / (1024 * 1024)).ToString("#0.00 MB")
                lblInfoDescargaParcial.Text = ""
            End If

            prgParcial.Value = 0

            ' Rebuilding the tree drops items that are now present locally, so finished downloads
            ' disappear from it.
            LlenarListaPublicaciones()
            Me.Text = "tjUpdate"
        End Try

    End Sub


    ''' <summary>
    ''' Fetches every checked leaf, in tree order, into Temporales, one file at a time. A file left
    ''' there by an earlier interrupted run is reopened for appending, and the request asks only for
    ''' the missing bytes. A file already at least as large as the catalogue size is not fetched
    ''' again. After a complete fetch, ".zip" files are unpacked into RutaLocal and others are moved
    ''' there; both steps remove the file from Temporales. An error on one file is shown, and the
    ''' loop carries on with the next.
    ''' </summary>
    Private Sub Download()

        Dim FicheroDestino As String
        Dim item As cItemLista
        Dim Cuanto As Integer
        ' Running byte count across all files, for the total bar. A skipped complete file adds its
        ' catalogue size; a resumed file adds its existing length once, then each chunk read.
        Dim bytesDescargados As Long
        Dim Buffer(16384) As [Byte]
        Dim Url As String


        For Each nodo As TreeNode In twvPublicaciones.Nodes
            For Each subnodo As TreeNode In nodo.Nodes
                ' Pumping messages between files lets a Stop click be seen before the next file
                ' starts.
                Application.DoEvents()
                If Not subnodo.Checked Then Continue For
                item = subnodo.Tag
                FicheroDestino = IO.Path.Combine(Ruta.Temporales, item.Fichero)
                ' A file whose name would resolve outside Temporales is skipped without a message.
                If Not EstaDentro(Ruta.Temporales, FicheroDestino) Then Continue For
                Url = item.Url & item.Fichero
                Try
                    ' Exit Sub, here or inside the read loop, still runs Finally, which closes the
                    ' partial file. The file stays in Temporales, and the next download resumes
                    ' from its length.
                    If mCancelar Then Exit Sub

                    ' Hay que usar mFicheroLocal para poder cerrarlo desde el botón de cancelar y así poder borrarlo
                    If File.Exists(FicheroDestino) Then
                        ' Append positions at the end of the existing file, so new bytes extend
                        ' it; FileShare.None keeps other writers out while it is open.
                        mFicheroLocal = New FileStream(FicheroDestino, FileMode.Append, FileAccess.Write, FileShare.None)
                    Else
                        mFicheroLocal = New FileStream(FicheroDestino, FileMode.Create, FileAccess.Write, FileShare.None)
                    End If


                    ' Si ya se han descargado este fichero no lo descargamos
                    If mFicheroLocal.Length >= item.Tamaño Then
                        Application.DoEvents()
                        bytesDescargados += item.Tamaño
                        UpdateProgress(mFicheroLocal.Length, bytesDescargados, item)
                        mFicheroLocal.Close()
                        mFicheroLocal = Nothing
                        If Not item.Fichero.ToLower.EndsWith(".zip") Then
                            copiarDescarga(item.RutaLocal, IO.Path.Combine(Ruta.Temporales, item.Fichero))
                        Else
                            Descomprimir(item.RutaLocal, IO.Path.Combine(Ruta.Temporales, item.Fichero))
                        End If
                        Continue For
                    End If

                    ' Creamos la peticion y le mandamos, si se puede, por donde lo hemos descargado, 
                    ' continuando asi la descarga donde la hemos cancelado.
                    mRequest = WebRequest.Create(Url)
                    mRequest.Credentials = CredentialCache.DefaultCredentials
                    If mFicheroLocal.Length > 0 Then
                        ' The range starts at the current length: with 1200000 bytes on disk, the
                        ' server is asked for the bytes from offset 1200000 to the end.
                        mRequest.AddRange(CInt(mFicheroLocal.Length))
                    End If

                    ' Obtenemos la respuesta y leemos los datos
                    mResponse = mRequest.GetResponse
                    'Si el servidor no atiende el rango manda el fichero entero: se escribe desde el principio
                    If mFicheroLocal.Length > 0 AndAlso mResponse.StatusCode = HttpStatusCode.OK Then
                        mFicheroLocal.Close()
                        mFicheroLocal = New FileStream(FicheroDestino, FileMode.Create, FileAccess.Write, FileShare.None)
                    End If
                    mStream = mResponse.GetResponseStream

                    ' After a 200 reply restarts the file, its length here is 0, so only a real
                    ' resume adds to the count.
                    bytesDescargados += mFicheroLocal.Length
                    Application.DoEvents()
                    ' Empezamos a leer de 16384 en 16384 (1024*16bytes)
                    Cuanto = mStream.Read(Buffer, 0, 16384)

                    ' Read returns 0 only at end of stream, which ends the loop. Each chunk is
                    ' written before the next read, and progress uses the file's length, which
                    ' includes bytes from earlier sessions.
                    While Cuanto > 0
                        bytesDescargados += Cuanto
                        Application.DoEvents()
                        mFicheroLocal.Write(Buffer, 0, Cuanto)
                        Application.DoEvents()
                        Cuanto = mStream.Read(Buffer, 0, 16384)
                        ' With Tamaño at 10 MB and 2.5 MB on disk, the file bar shows 25%.
                        UpdateProgress(mFicheroLocal.Length, bytesDescargados, item)
                        If mCancelar Then
                            Exit Sub
                        End If
                    End While

                    mFicheroLocal.Flush()
                    mFicheroLocal.Close()
                    mFicheroLocal = Nothing

                    ' Only a stream read to its end reaches this point; a cancelled one left
                    ' through Exit Sub, so an incomplete file is never moved or unpacked.
                    If Not item.Fichero.TrimEnd.ToLower.EndsWith(".zip") Then
                        copiarDescarga(item.RutaLocal, IO.Path.Combine(Ruta.Temporales, item.Fichero))
                    Else
                        Descomprimir(item.RutaLocal, IO.Path.Combine(Ruta.Temporales, item.Fichero))
                    End If

                Catch ex As Exception
                    ' The message names the file. The partial file, closed in Finally, stays in
                    ' Temporales for a later resume.
                    MsgBox("Error al descargar " & item.Fichero & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Descargar Publicaciones")
                Finally
                    ' mFicheroLocal is set to Nothing after a normal close, so this branch closes
                    ' only a stream left open by an error or a cancel.
                    If mFicheroLocal IsNot Nothing Then
                        mFicheroLocal.Flush()
                        mFicheroLocal.Close()
                    End If
                    If mResponse IsNot Nothing Then
                        mResponse.Close()
                    End If
                    If mStream IsNot Nothing Then
                        mStream.Close()
                    End If

                End Try
            Next
        Next

    End Sub

    ''' <summary>
    ''' Moves the finished file into directorio, creating the folder if needed and deleting any file
    ''' of the same name first, since File.Move does not overwrite. Stop is off during the move, so
    ''' a cancel cannot arrive halfway, and it is switched back on even when the move fails. Errors
    ''' are shown, and the file stays in Temporales.
    ''' </summary>
    Public Sub copiarDescarga(ByVal directorio As String, ByVal Fichero As String)
        Try
            btnStop.Enabled = False
            If IO.Directory.Exists(directorio) = False Then IO.Directory.CreateDirectory(directorio)
            If IO.File.Exists(IO.Path.Combine(directorio, IO.Path.GetFileName(Fichero))) Then IO.File.Delete(IO.Path.Combine(directorio, IO.Path.GetFileName(Fichero)))
            IO.File.Move(Fichero, IO.Path.Combine(directorio, IO.Path.GetFileName(Fichero)))
        Catch ex As Exception
            MsgBox("Error al mover " & IO.Path.GetFileName(Fichero) & vbCrLf & ex.ToString)
        Finally
            btnStop.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Unpacks zipFic into directorio, then deletes the archive. An archive that cannot be opened,
    ''' or that fails TestArchive, is deleted, so the next download starts from zero instead of
    ''' resuming a damaged file.
    ''' </summary>
    Public Sub Descomprimir(ByVal directorio As String, ByVal zipFic As String)

        Dim cualFichero As String

        Dim buffer(4095) As Byte


        Dim entradaZip As ZipEntry
        Dim leidos As Integer
        Dim ficheroSalida As FileStream
        Dim entradaBuffer As Stream
        Dim ficheroZip As ZipFile

        Try
            btnStop.Enabled = False
            lblInfoDescargaParcial.Text = "Descomprimiendo..."
            Application.DoEvents()
            Try
                ficheroZip = New ZipFile(zipFic)
            Catch sze As Exception
                ' Fichero descargado incorrectamente
                MessageBox.Show(sze.Message)
                File.Delete(zipFic)
                Exit Sub
            End Try
            ' TestArchive(True) reads every entry and checks its data, so a truncated or corrupt
            ' download is caught before anything is written.
            If ficheroZip.TestArchive(True) = False Then
                ficheroZip.Close()
                File.Delete(zipFic)
                MsgBox("Fichero descargado erroneo. Debe volver a bajarlo", MsgBoxStyle.Critical, "Descomprimir")
                Exit Sub
            End If
            If IO.Directory.Exists(directorio) = False Then IO.Directory.CreateDirectory(directorio)

            For Each entradaZip In ficheroZip
                ' Only each entry's file name is kept, so folders inside the archive are flattened
                ' into directorio, and an entry with the same name as an earlier one replaces it.
                cualFichero = directorio & "\" & IO.Path.GetFileName(entradaZip.Name)
                If IO.File.Exists(cualFichero) Then IO.File.Delete(cualFichero)
                ficheroSalida = File.Create(cualFichero)
                entradaBuffer = ficheroZip.GetInputStream(entradaZip)
                ' Unzip the file in buffered chunks
                Do
                    ' Copies each entry in 4096-byte blocks until Read returns 0.
                    leidos = entradaBuffer.Read(buffer, 0, buffer.Length)
                    If leidos > 0 Then
                        ficheroSalida.Write(buffer, 0, leidos)
                    End If
                Loop While leidos <> 0
                ficheroSalida.Flush()
                ficheroSalida.Close()
                entradaBuffer.Close()
            Next
            ficheroZip.Close()
            File.Delete(zipFic)


        Catch ex As SharpZipBaseException

            ' On an archive error during extraction, the open streams are closed, the file being
            ' written is deleted as incomplete, and the archive is removed so it will be fetched
            ' again.
            If ficheroSalida IsNot Nothing Then
                ficheroSalida.Flush()
                ficheroSalida.Close()
            End If
            If entradaBuffer IsNot Nothing Then
                entradaBuffer.Close()
                entradaBuffer = Nothing
            End If

            If ficheroZip IsNot Nothing Then
                ficheroZip.Close()
                ficheroZip = Nothing
            End If

            MsgBox("Fichero descargado erroneo", MsgBoxStyle.Critical, "Descomprimir")

            If File.Exists(cualFichero) Then File.Delete(cualFichero)
            File.Delete(zipFic)
        Catch ex As Exception
            ' Other errors close the streams and show the details; the archive and any files
            ' already extracted are kept.
            If ficheroSalida IsNot Nothing Then ficheroSalida.Close()
            If entradaBuffer IsNot Nothing Then entradaBuffer.Close()
            If ficheroZip IsNot Nothing Then ficheroZip.Close()
            MsgBox("Error al descomprimir " & IO.Path.GetFileName(zipFic) & vbCrLf & ex.ToString)
        Finally
            btnStop.Enabled = True
        End Try


    End Sub

    ''' <summary>
    ''' Updates both bars, both labels and the window title. Actual is the current file's bytes on
    ''' disk, measured against item.Tamaño; Total is the running count, measured against
    ''' mTamañoTotal. Each percentage is capped at 100, since the bytes read can exceed the listed
    ''' sizes. Any error, such as converting a non-finite ratio, is swallowed and leaves the
    ''' displays as they were.
    ''' </summary>
    Private Sub UpdateProgress(ByVal Actual As Long, ByVal Total As Long, ByRef item As cItemLista)


        Dim pct As Integer

        Try

            ' Cuando le pasamos una estructura o un objeto, en este caso cItemLista realmente a
            ' la funcion le estamos pasando una referencia, no es un valor, en otras palabras un puntero.
            ' Porque una clase es un tipo por referencia.
            pct = Convert.ToInt32(Actual * 100 / item.Tamaño)
            If pct > 100 Then pct = 100
            prgParcial.Value = pct
            lblInfoDescargaParcial.Text = item.Descripcion & "  " & (Actual / (1024 * 1024)).ToString("#0.00 MB") & " de " & (item.Tamaño / (1024 * 1024)).ToString("#0.00 MB") & " (" & pct.ToString & "%)"

            ' With 30 MB done out of 120 MB planned, the percentage is 25 and the title reads "25
            ' % Descargado - tjUpdate".
            pct = Convert.ToInt32(Total * 100 / mTamañoTotal)
            If pct > 100 Then pct = 100
            prgTotal.Value = pct
            lblInfoDescargaTotal.Text = "Descargando " & (Total / (1024 * 1024)).ToString("#0.00 MB") & " de " & (mTamañoTotal / (1024 * 1024)).ToString("#0.00 MB") & " (" & pct.ToString & "%)"

            Me.Text = CType(pct, String) & " % Descargado" & " - tjUpdate"

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ActivarBotonStop(ByVal activar As Boolean)
        btnStop.Enabled = activar
    End Sub

    ''' <summary>
    ''' Only raises the flag; the running loop stops at its next check, and the button stays off
    ''' until a new run enables it.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        btnStop.Enabled = False
        mCancelar = True
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from the eight lists: one group node per section, in a fixed order, each
    ''' child showing its description and size in MB and holding its cItemLista in Tag. Items found
    ''' locally since the list was read are left out, so calling this after a download hides what
    ''' was fetched. A group with no remaining child is not added, and an empty tree ends with a
    ''' message.
    ''' </summary>
    Private Sub LlenarListaPublicaciones()

        twvPublicaciones.Nodes.Clear()

        Dim padre As TreeNode
        Dim hijo As TreeNode
        Dim tamaño As Long

        Dim rev As cItemLista
        Dim [lib] As cItemLista
        Dim dra As cItemLista
        Dim mus As cItemLista
        Dim bib As cItemLista
        Dim pdfrev As cItemLista
        Dim tjBiblos As cItemLista
        Dim varios As cItemLista

        ' Revistas
        If mRevistas.Count > 0 Then
            tamaño = 0
            padre = New TreeNode("Revistas")
            For Each rev In mRevistas
                ' For this group, presence means the item's folder exists. Dramas and PDF Revistas
                ' check the file instead, and tjBiblos checks the file named by Clave.
                If IO.Directory.Exists(rev.RutaLocal) = False Then
                    ' 5242880 bytes is shown as "5.00Mb".
                    hijo = New TreeNode(rev.Descripcion & "     [ " & (rev.Tamaño / (1024 * 1024)).ToString("#,##0.00") & "Mb]")
                    hijo.Tag = rev
                    padre.Nodes.Add(hijo)
                    tamaño += rev.Tamaño
                End If
            Next
            If padre.Nodes.Count > 0 Then
                ' The group text gains the child count and the summed size, for example " [ 2
                ' Ficheros  7.50 Mb]".
                padre.Text &= String.Format(" [ {0} Ficheros  {1} Mb]", padre.Nodes.Count, (tamaño / (1024 * 1024)).ToString("#,##0.00"))
                twvPublicaciones.Nodes.Add(padre)
            End If
        End If

        ' Libros
        If mLibros.Count > 0 Then
            tamaño = 0
            padre = New TreeNode("Libros y Folletos")
            For Each [lib] In mLibros
                If IO.Directory.Exists([lib].RutaLocal) = False Then
                    hijo = New TreeNode([lib].Descripcion & "     [ " & ([lib].Tamaño / (1024 * 1024)).ToString("#,##0.00") & "Mb]")
                    hijo.Tag = [lib]
                    padre.Nodes.Add(hijo)
                    tamaño += [lib].Tamaño
                End If
            Next
            If padre.Nodes.Count > 0 Then
                padre.Text &= String.Format(" [ {0} Ficheros  {1} Mb]", padre.Nodes.Count, (tamaño / (1024 * 1024)).ToString("#,##0.00"))
                twvPublicaciones.Nodes.Add(padre)
            End If
        End If

        ' Dramas
        If mDramas.Count > 0 Then
            tamaño = 0
            padre = New TreeNode("Dramas")
            For Each dra In mDramas
                ' Dramas keeps the language folder as RutaLocal, so the file name is joined here.
                If IO.File.Exists(IO.Path.Combine(dra.RutaLocal, dra.Fichero)) = False Then
                    hijo = New TreeNode(dra.Descripcion & "     [ " & (dra.Tamaño / (1024 * 1024)).ToString("#,##0.00") & "Mb]")
                    hijo.Tag = dra
                    padre.Nodes.Add(hijo)
                    tamaño += dra.Tamaño
                End If
            Next
            If padre.Nodes.Count > 0 Then
                padre.Text &= String.Format(" [ {0} Ficheros  {1} Mb]", padre.Nodes.Count, (tamaño / (1024 * 1024)).ToString("#,##0.00"))
                twvPublicaciones.Nodes.Add(padre)
            End If
        End If

        ' Musica
        If mMusica.Count > 0 Then
            tamaño = 0
            padre = New TreeNode("Musica")
            For Each mus In mMusica
                If IO.Directory.Exists(mus.RutaLocal) = False Then
                    hijo = New TreeNode(mus.Descripcion & "     [ " & (mus.Tamaño / (1024 * 1024)).ToString("#,##0.00") & "Mb]")
                    hijo.Tag = mus
                    padre.Nodes.Add(hijo)
                    tamaño += mus.Tamaño
                End If
            Next
            If padre.Nodes.Count > 0 Then
                padre.Text &= String.Format(" [ {0} Ficheros  {1} Mb]", padre.Nodes.Count, (tamaño / (1024 * 1024)).ToString("#,##0.00"))
                twvPublicaciones.Nodes.Add(padre)
            End If
        End If

        ' Biblia
        If mBiblia.Count > 0 Then
            tamaño = 0
            padre = New TreeNode("Biblia")
            For Each bib In mBiblia
                If IO.Directory.Exists(bib.RutaLocal) = False Then
                    hijo = New TreeNode(bib.Descripcion & "     [ " & (bib.Tamaño / (1024 * 1024)).ToString("#,##0.00") & "Mb]")
                    hijo.Tag = bib
                    padre.Nodes.Add(hijo)
                    tamaño += bib.Tamaño
                End If
            Next
            If padre.Nodes.Count > 0 Then
                padre.Text &= String.Format(" [ {0} Ficheros  {1} Mb]", padre.Nodes.Count, (tamaño / (1024 * 1024)).ToString("#,##0.00"))
                twvPublicaciones.Nodes.Add(padre)
            End If
        End If


        'PDF Revistas
        If mPDFRevistas.Count > 0 Then
            tamaño = 0
            padre = New TreeNode("PDF Revistas")
            For Each pdfrev In mPDFRevistas
                If IO.File.Exists(IO.Path.Combine(pdfrev.RutaLocal, pdfrev.Fichero)) = False Then
                    hijo = New TreeNode(pdfrev.Descripcion & "     [ " & (pdfrev.Tamaño / (1024 * 1024)).ToString("#,##0.00") & "Mb]")
                    hijo.Tag = pdfrev
                    padre.Nodes.Add(hijo)
                    tamaño += pdfrev.Tamaño
                End If
            Next
            If padre.Nodes.Count > 0 Then
                padre.Text &= String.Format(" [ {0} Ficheros  {1} Mb]", padre.Nodes.Count, (tamaño / (1024 * 1024)).ToString("#,##0.00"))
                twvPublicaciones.Nodes.Add(padre)
            End If
        End If


        ' tjBiblos
        If mtjBiblos.Count > 0 Then
            tamaño = 0
            padre = New TreeNode("tjBiblos y tjDiccionarios")
            For Each tjBiblos In mtjBiblos
                ' For tjBiblos, Clave is the catalogue file name and RutaLocal is the Biblias
                ' folder.
                If IO.File.Exists(IO.Path.Combine(tjBiblos.RutaLocal, tjBiblos.Clave)) = False Then
                    hijo = New TreeNode(tjBiblos.Descripcion & "     [ " & (tjBiblos.Tamaño / (1024 * 1024)).ToString("#,##0.00") & "Mb]")
                    hijo.Tag = tjBiblos
                    padre.Nodes.Add(hijo)
                    tamaño += tjBiblos.Tamaño
                End If
            Next
            If padre.Nodes.Count > 0 Then
                padre.Text &= String.Format(" [ {0} Ficheros  {1} Mb]", padre.Nodes.Count, (tamaño / (1024 * 1024)).ToString("#,##0.00"))
                twvPublicaciones.Nodes.Add(padre)
            End If
        End If

        ' Varios
        If mVarios.Count > 0 Then
            tamaño = 0
            padre = New TreeNode("Actualizaciones Varias")
            For Each varios In mVarios
                ' A Varios file is listed when it is missing, or when it is present with a stored
                ' MD5 that differs from the file's own. A present file with no stored MD5 counts
                ' as current. CalcularMD5 returns upper-case hex, the case the list stores.
                If IO.File.Exists(IO.Path.Combine(varios.RutaLocal, varios.Clave)) Then
                    If varios.MD5.Length = 0 Then
                        Continue For
                    Else
                        If CalcularMD5(IO.Path.Combine(varios.RutaLocal, varios.Clave)) = varios.MD5 Then Continue For
                    End If
                End If
                hijo = New TreeNode(varios.Descripcion & "     [ " & (varios.Tamaño / (1024 * 1024)).ToString("#,##0.00") & "Mb]")
                hijo.Tag = varios
                padre.Nodes.Add(hijo)
                tamaño += varios.Tamaño
            Next
            If padre.Nodes.Count > 0 Then
                padre.Text &= String.Format(" [ {0} Ficheros  {1} Mb]", padre.Nodes.Count, (tamaño / (1024 * 1024)).ToString("#,##0.00"))
                twvPublicaciones.Nodes.Add(padre)
            End If
        End If


        If twvPublicaciones.Nodes.Count = 0 Then MsgBox("No hay ninguna actualizacion pendiente de descargar", MsgBoxStyle.Information, "tjPlayer")

    End Sub

    ''' <summary>
    ''' Fills cbIdioma from the language lines at the top of descargas.txt, one "value@name" per
    ''' line, stopping at the first "[" section. A fresh copy from the server replaces the one in
    ''' Temporales. When the server gives nothing, the earlier copy is read; when neither yields a
    ''' language, a built-in list is used. The combo ends sorted, with "Español" selected if
    ''' present.
    ''' </summary>
    Private Sub LlenarComboIdiomas()

        Dim Pagina As String = String.Empty
        Dim Linea As String
        Dim Campos() As String

        Dim item As ListItem

        cbIdioma.Items.Clear()


        ' An empty page leaves the stored copy unchanged.
        Pagina = Comunicaciones.LeerPagina(Ruta.WebDescargaUpdate & "/" & "descargas.txt")

        If Pagina.Length > 0 Then
            ' Encoding.Default is used both to write and to read the copy, so the text round-trips
            ' in the system code page.
            Using descargas As New StreamWriter(IO.Path.Combine(Ruta.Temporales, "descargas.txt"), False, Encoding.Default)
                descargas.Write(Pagina)
                descargas.Flush()
                descargas.Close()
            End Using
        End If


        If IO.File.Exists(IO.Path.Combine(Ruta.Temporales, "descargas.txt")) Then
            Using descargas As New StreamReader(IO.Path.Combine(Ruta.Temporales, "descargas.txt"), Encoding.Default)
                Do While descargas.Peek > -1
                    Linea = descargas.ReadLine
                    ' Lines shorter than 3 characters are treated as blank.
                    If Linea.Length < 3 Then Continue Do
                    If Linea.StartsWith("[") Then
                        Exit Do
                    Else
                        Campos = Linea.Split("@")
                        ' Campos(1) is the name shown, and Campos(0) is the value later used as
                        ' clave in paths and URLs.
                        item = New ListItem(Campos(1).Trim, Campos(0).Trim)
                        cbIdioma.Items.Add(item)
                    End If
                Loop
            End Using
        End If

        If cbIdioma.Items.Count = 0 Then
            Me.cbIdioma.Items.Add(New ListItem("Español", cIdiomas.Clave(cIdiomas.eIdioma.Español)))
            Me.cbIdioma.Items.Add(New ListItem("Ingles", cIdiomas.Clave(cIdiomas.eIdioma.Inglés)))
            Me.cbIdioma.Items.Add(New ListItem("Italiano", cIdiomas.Clave(cIdiomas.eIdioma.Italiano)))
            Me.cbIdioma.Items.Add(New ListItem("Portugues", cIdiomas.Clave(cIdiomas.eIdioma.Portugués)))
            Me.cbIdioma.Items.Add(New ListItem("Frances", cIdiomas.Clave(cIdiomas.eIdioma.Francés)))
            Me.cbIdioma.Items.Add(New ListItem("Aleman", cIdiomas.Clave(cIdiomas.eIdioma.Alemán)))
            Me.cbIdioma.Items.Add(New ListItem("Bulgaro", cIdiomas.Clave(cIdiomas.eIdioma.Bulgaro)))
            Me.cbIdioma.Items.Add(New ListItem("Checo", cIdiomas.Clave(cIdiomas.eIdioma.Checo)))
            Me.cbIdioma.Items.Add(New ListItem("Danes", cIdiomas.Clave(cIdiomas.eIdioma.Danés)))
            Me.cbIdioma.Items.Add(New ListItem("Finaldes", cIdiomas.Clave(cIdiomas.eIdioma.Finalandés)))
            Me.cbIdioma.Items.Add(New ListItem("Holandes", cIdiomas.Clave(cIdiomas.eIdioma.Holandés)))
            Me.cbIdioma.Items.Add(New ListItem("Hungaro", cIdiomas.Clave(cIdiomas.eIdioma.Húngaro)))
            Me.cbIdioma.Items.Add(New ListItem("Noruego", cIdiomas.Clave(cIdiomas.eIdioma.Noruego)))
            Me.cbIdioma.Items.Add(New ListItem("Polaco", cIdiomas.Clave(cIdiomas.eIdioma.Polaco)))
            Me.cbIdioma.Items.Add(New ListItem("Ruso", cIdiomas.Clave(cIdiomas.eIdioma.Ruso)))
            Me.cbIdioma.Items.Add(New ListItem("Sueco", cIdiomas.Clave(cIdiomas.eIdioma.Sueco)))
            Me.cbIdioma.Items.Add(New ListItem("Coreano", cIdiomas.Clave(cIdiomas.eIdioma.Coreano)))
            Me.cbIdioma.Items.Add(New ListItem("Japones", cIdiomas.Clave(cIdiomas.eIdioma.Japonés)))
            Me.cbIdioma.Items.Add(New ListItem("Portugues Europeo", cIdiomas.Clave(cIdiomas.eIdioma.Portugués_Europeo)))
            Me.cbIdioma.Items.Add(New ListItem("Chino Mandarin Simplificado", cIdiomas.Clave(cIdiomas.eIdioma.Chino_Mandarín_Simplificado)))
            Me.cbIdioma.Items.Add(New ListItem("Chino Mandarin Tradicional", cIdiomas.Clave(cIdiomas.eIdioma.Chino_Mandarín_Tradicional)))
        End If

        ' Setting Sorted after the items are added orders those already in the combo.
        cbIdioma.Sorted = True
        cbIdioma.SelectedIndex = cbIdioma.FindStringExact("Español")


    End Sub

    ''' <summary>
    ''' Rebuilds the eight catalogue lists from descargas.txt for the selected language. The file is
    ''' a series of "[SECTION]" headers; for every section except VARIOS, the next line is the
    ''' remote folder, and the "@"-separated lines that follow are entries until the next header. An
    ''' entry is added only when it is missing locally and ExisteEnInternet reports a positive size,
    ''' which becomes its Tamaño. Stop ends the reading at the next line, and whatever was read so
    ''' far is still shown.
    ''' </summary>
    Private Sub btnActualizarLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizarLista.Click

        Dim lista As List(Of cItemLista)

        Dim tamañof As Long
        Dim ultmod As Date
        Dim carpetaLocal As String
        Dim carpetaRemota As String
        Dim Campos() As String
        Dim clave As String
        Dim anioMes As String
        Dim esHija As Boolean = False
        Dim esPadre As Boolean = False
        ' Taken once, so every month computed below starts from the same day.
        Dim ahora As Date = Date.Today

        If cbIdioma.SelectedIndex = -1 Then
            MsgBox("Selecciona un Idioma de la Lista", MsgBoxStyle.Critical, "Actualizar Lista")
            Exit Sub
        Else
            Me.Text = "Actualizando Lista - tjUpdate"
            clave = DirectCast(cbIdioma.SelectedItem, ListItem).Valor
        End If

        mRevistas.Clear()
        mLibros.Clear()
        mMusica.Clear()
        mDramas.Clear()
        mBiblia.Clear()
        mPDFRevistas.Clear()
        mVarios.Clear()
        mtjBiblos.Clear()

        twvPublicaciones.Nodes.Clear()
        prgParcial.Minimum = 0
        ' The bar advances once per section header and once per Biblia entry; at the end it is set
        ' to its maximum, whatever count was reached.
        prgParcial.Maximum = 74
        prgParcial.Value = 0
        lblInfoDescargaParcial.Text = "Actualizando lista de publicaciones"
        prgTotal.Value = 0
        lblInfoDescargaTotal.Text = ""
        ' While the list is being read, Download is off and Stop is on; both are restored at the
        ' end, even after a Stop.
        btnDownload.Enabled = False
        btnStop.Enabled = True
        mCancelar = False
        Application.DoEvents()

        If IO.File.Exists(IO.Path.Combine(Ruta.Temporales, "descargas.txt")) Then
            Using StrDescargas As StreamReader = New StreamReader(IO.Path.Combine(Ruta.Temporales, "descargas.txt"), Encoding.Default)
                Dim Linea As String
                Do While StrDescargas.Peek > -1
                    Application.DoEvents()
                    If mCancelar Then Exit Do
                    Linea = StrDescargas.ReadLine
                    If Linea.Length < 3 Then Continue Do
                    ' Lines before the first header (the language list) and the entries of a
                    ' skipped section are passed over, because lista is Nothing there.
                    If lista Is Nothing AndAlso Linea.StartsWith("[") = False Then Continue Do
                    Select Case Linea
                        Case "[REVISTAS]"
                            lista = mRevistas
                            carpetaRemota = StrDescargas.ReadLine
                            ' cbGrupo 0 keeps every section; otherwise only the section with the
                            ' matching index, here 1, is read. Setting lista to Nothing makes the
                            ' entries under this header be skipped.
                            If cbGrupo.SelectedIndex <> 0 AndAlso cbGrupo.SelectedIndex <> 1 Then lista = Nothing
                            prgParcial.Value += 1
                            Application.DoEvents()
                        Case "[LIBROS]"
                            lista = mLibros
                            carpetaRemota = StrDescargas.ReadLine
                            If cbGrupo.SelectedIndex <> 0 AndAlso cbGrupo.SelectedIndex <> 2 Then lista = Nothing
                            prgParcial.Value += 1
                            Application.DoEvents()
                        Case "[DRAMAS]"
                            lista = mDramas
                            carpetaRemota = StrDescargas.ReadLine
                            If cbGrupo.SelectedIndex <> 0 AndAlso cbGrupo.SelectedIndex <> 3 Then lista = Nothing
                            prgParcial.Value += 1
                            Application.DoEvents()
                        Case "[MUSICA]"
                            lista = mMusica
                            carpetaRemota = StrDescargas.ReadLine
                            If cbGrupo.SelectedIndex <> 0 AndAlso cbGrupo.SelectedIndex <> 4 Then lista = Nothing
                            prgParcial.Value += 1
                            Application.DoEvents()
                        Case "[BIBLIA]"
                            lista = mBiblia
                            carpetaRemota = StrDescargas.ReadLine
                            If cbGrupo.SelectedIndex <> 0 AndAlso cbGrupo.SelectedIndex <> 5 Then lista = Nothing
                            prgParcial.Value += 1
                            Application.DoEvents()
                        Case "[PDFREVISTAS]"
                            lista = mPDFRevistas
                            carpetaRemota = StrDescargas.ReadLine
                            If cbGrupo.SelectedIndex <> 0 AndAlso cbGrupo.SelectedIndex <> 8 Then lista = Nothing
                            prgParcial.Value += 1
                            Application.DoEvents()
                        Case "[TJBIBLOS]"
                            lista = mtjBiblos
                            carpetaRemota = StrDescargas.ReadLine
                            If cbGrupo.SelectedIndex <> 0 AndAlso cbGrupo.SelectedIndex <> 6 Then lista = Nothing
                            prgParcial.Value += 1
                            Application.DoEvents()
                        Case "[VARIOS]"
                            ' VARIOS has no remote-folder line; each of its entries gives its own
                            ' folder in Campos(3).
                            lista = mVarios
                            If cbGrupo.SelectedIndex <> 0 AndAlso cbGrupo.SelectedIndex <> 7 Then lista = Nothing
                            prgParcial.Value += 1
                            Application.DoEvents()
                        Case Else
                            ' Entry fields: Campos(0) is the key or local name, Campos(1) the
                            ' description, and Campos(2) the remote file name. Campos(2) is used
                            ' as a String.Format pattern, where {0} is the language value and, for
                            ' magazines, {1} is the yyyyMM month.
                            Campos = Linea.Split("@")
                            ' Music keys not starting with "iam-" are per language: the folder is
                            ' "key_clave" and the file name carries the language value. Keys
                            ' starting with "iam-" use "E" in that place and a folder without a
                            ' suffix.
                            If lista Is mMusica Then
                                ' @Campos(2) --> Ruta remota
                                If Campos(0).ToLower.StartsWith("iam-") = False Then
                                    carpetaLocal = IO.Path.Combine(Ruta.MP3Musica, Campos(0) & "_" & clave)
                                    If Not EstaDentro(Ruta.MP3Musica, carpetaLocal) Then Continue Do
                                    If IO.Directory.Exists(carpetaLocal) = False Then
                                        If ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave), True, ultmod, tamañof) Then
                                            lista.Add(New cItemLista(Campos(0) & "_" & clave, Campos(1), String.Format(Campos(2), clave), carpetaRemota, clave, tamañof, carpetaLocal, ""))
                                        End If
                                    End If
                                Else
                                    carpetaLocal = IO.Path.Combine(Ruta.MP3Musica, Campos(0))
                                    If Not EstaDentro(Ruta.MP3Musica, carpetaLocal) Then Continue Do
                                    If IO.Directory.Exists(carpetaLocal) = False Then
                                        If ExisteEnInternet(carpetaRemota & String.Format(Campos(2), "E"), True, ultmod, tamañof) Then
                                            lista.Add(New cItemLista(Campos(0), Campos(1), String.Format(Campos(2), "E"), carpetaRemota, "E", tamañof, carpetaLocal, ""))
                                        End If
                                    End If
                                End If
                            ElseIf lista Is mRevistas Then
                                ' Scans from the current month back twelve months, then forward
                                ' nine. Each scan skips months already present locally and stops
                                ' at the first month the server lacks. With i = -2, anioMes is the
                                ' month two months back, and the folder is
                                ' MP3Revistas\clave\year\key plus anioMes.
                                For i As Integer = 0 To -12 Step -1
                                    anioMes = ahora.AddMonths(i).ToString("yyyyMM")
                                    carpetaLocal = IO.Path.Combine(Ruta.MP3Revistas, clave)
                                    carpetaLocal = IO.Path.Combine(carpetaLocal, ahora.AddMonths(i).ToString("yyyy"))
                                    carpetaLocal = IO.Path.Combine(carpetaLocal, Campos(0) & anioMes)
                                    If Not EstaDentro(Ruta.MP3Revistas, carpetaLocal) Then Continue For
                                    If IO.Directory.Exists(carpetaLocal) Then Continue For
                                    If ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave, anioMes), True, ultmod, tamañof) = False Then Exit For
                                    ' Clave is the key plus yyyyMM, which the later sort uses to
                                    ' order each publication's months; the description adds the
                                    ' year, month number and month name.
                                    lista.Add(New cItemLista(Campos(0) & anioMes, Campos(1) & " " & ahora.AddMonths(i).ToString("yyyy-MM (MMMM)"), String.Format(Campos(2), clave, anioMes), carpetaRemota, clave, tamañof, carpetaLocal, ""))
                                Next

                                For i As Integer = 1 To 9 Step 1
                                    anioMes = ahora.AddMonths(i).ToString("yyyyMM")
                                    carpetaLocal = IO.Path.Combine(Ruta.MP3Revistas, clave)
                                    carpetaLocal = IO.Path.Combine(carpetaLocal, ahora.AddMonths(i).ToString("yyyy"))
                                    carpetaLocal = IO.Path.Combine(carpetaLocal, Campos(0) & anioMes)
                                    If Not EstaDentro(Ruta.MP3Revistas, carpetaLocal) Then Continue For
                                    If IO.Directory.Exists(carpetaLocal) Then Continue For
                                    If ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave, anioMes), True, ultmod, tamañof) = False Then Exit For
                                    lista.Add(New cItemLista(Campos(0) & anioMes, Campos(1) & " " & ahora.AddMonths(i).ToString("yyyy-MM (MMMM)"), String.Format(Campos(2), clave, anioMes), carpetaRemota, clave, tamañof, carpetaLocal, ""))
                                Next
                            ElseIf lista Is mPDFRevistas Then
                                For i As Integer = 0 To -12 Step -1
                                    anioMes = ahora.AddMonths(i).ToString("yyyyMM")
                                    ' PDF magazines share one folder per language and year; a
                                    ' month counts as present when its formatted file name exists
                                    ' there.
                                    carpetaLocal = IO.Path.Combine(Ruta.PDFRevistas, clave)
                                    carpetaLocal = IO.Path.Combine(carpetaLocal, ahora.AddMonths(i).ToString("yyyy"))
                                    If Not EstaDentro(Ruta.PDFRevistas, carpetaLocal) Then Continue For
                                    If IO.File.Exists(IO.Path.Combine(carpetaLocal, String.Format(Campos(2), clave, anioMes))) Then Continue For
                                    If ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave, anioMes), True, ultmod, tamañof) = False Then Exit For
                                    lista.Add(New cItemLista(Campos(0) & anioMes, Campos(1) & " " & ahora.AddMonths(i).ToString("yyyy-MM (MMMM)"), String.Format(Campos(2), clave, anioMes), carpetaRemota, clave, tamañof, carpetaLocal, ""))
                                Next
                                For i As Integer = 1 To 9 Step 1
                                    anioMes = ahora.AddMonths(i).ToString("yyyyMM")
                                    carpetaLocal = IO.Path.Combine(Ruta.PDFRevistas, clave)
                                    carpetaLocal = IO.Path.Combine(carpetaLocal, ahora.AddMonths(i).ToString("yyyy"))
                                    If Not EstaDentro(Ruta.PDFRevistas, carpetaLocal) Then Continue For
                                    If IO.File.Exists(IO.Path.Combine(carpetaLocal, String.Format(Campos(2), clave, anioMes))) Then Continue For
                                    If ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave, anioMes), True, ultmod, tamañof) = False Then Exit For
                                    lista.Add(New cItemLista(Campos(0) & anioMes, Campos(1) & " " & ahora.AddMonths(i).ToString("yyyy-MM (MMMM)"), String.Format(Campos(2), clave, anioMes), carpetaRemota, clave, tamañof, carpetaLocal, ""))
                                Next
                            ElseIf lista Is mBiblia Then
                                ' An entry with prefix "01" sets esHija, and one with "40" sets
                                ' esPadre, when it exists locally or online; neither flag is reset
                                ' during the read. After that, entries whose two-digit prefix is
                                ' below "40" are kept only once esHija is set, and those from "40"
                                ' up only once esPadre is set. The prefixes are compared as
                                ' strings, so "05" is below "40".
                                prgParcial.Value += 1
                                carpetaLocal = IO.Path.Combine(Ruta.MP3Biblia, clave)
                                carpetaLocal = IO.Path.Combine(carpetaLocal, Campos(0))
                                If Not EstaDentro(Ruta.MP3Biblia, carpetaLocal) Then Continue Do
                                If Campos(0).StartsWith("01") Then
                                    ' The same URL is asked again further down, and the cache
                                    ' answers that second call without a request.
                                    If IO.Directory.Exists(carpetaLocal) OrElse ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave), True, ultmod, tamañof) Then
                                        esHija = True
                                    End If
                                ElseIf Campos(0).StartsWith("40") Then
                                    If IO.Directory.Exists(carpetaLocal) OrElse ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave), True, ultmod, tamañof) Then
                                        esPadre = True
                                    End If
                                End If
                                If Campos(0).Substring(0, 2) < "40" AndAlso esHija = False Then Continue Do
                                If Campos(0).Substring(0, 2) > "39" AndAlso esPadre = False Then Continue Do
                                If IO.Directory.Exists(carpetaLocal) = False Then
                                    If ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave), True, ultmod, tamañof) Then
                                        lista.Add(New cItemLista(Campos(0), Campos(1), String.Format(Campos(2), clave), carpetaRemota, clave, tamañof, carpetaLocal, ""))
                                    End If
                                End If
                            ElseIf lista Is mLibros Then
                                carpetaLocal = IO.Path.Combine(Ruta.MP3Libros, clave)
                                carpetaLocal = IO.Path.Combine(carpetaLocal, Campos(0))
                                If Not EstaDentro(Ruta.MP3Libros, carpetaLocal) Then Continue Do
                                If IO.Directory.Exists(carpetaLocal) = False Then
                                    If ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave), True, ultmod, tamañof) Then
                                        lista.Add(New cItemLista(Campos(0), Campos(1), String.Format(Campos(2), clave), carpetaRemota, clave, tamañof, carpetaLocal, ""))
                                    End If
                                End If
                            ElseIf lista Is mDramas Then
                                carpetaLocal = IO.Path.Combine(Ruta.MP3Dramas, clave)
                                If Not EstaDentro(Ruta.MP3Dramas, carpetaLocal) Then Continue Do
                                ' The local check is on the file itself inside the language
                                ' folder, while the item records the folder as its RutaLocal.
                                carpetaLocal = IO.Path.Combine(carpetaLocal, String.Format(Campos(2), clave))
                                If IO.File.Exists(carpetaLocal) = False Then
                                    If ExisteEnInternet(carpetaRemota & String.Format(Campos(2), clave), True, ultmod, tamañof) = True Then
                                        lista.Add(New cItemLista(Campos(0), Campos(1), String.Format(Campos(2), clave), carpetaRemota, clave, tamañof, IO.Path.Combine(Ruta.MP3Dramas, clave), ""))
                                    End If
                                End If
                            ElseIf lista Is mtjBiblos Then
                                carpetaLocal = IO.Path.Combine(Ruta.Biblias, Campos(0))
                                If IO.File.Exists(carpetaLocal) = False Then
                                    ' The remote name is used as is, without formatting; the file
                                    ' lands in Biblias, and its presence is judged by the key.
                                    If ExisteEnInternet(carpetaRemota & Campos(2), True, ultmod, tamañof) Then
                                        lista.Add(New cItemLista(Campos(0), Campos(1), Campos(2), carpetaRemota, clave, tamañof, Ruta.Biblias, ""))
                                    End If
                                End If
                            ElseIf lista Is mVarios Then
                                ' The key is a path below Raiz. The item stores its file name as
                                ' Clave and its folder as RutaLocal, so the download ends at that
                                ' same place.
                                carpetaLocal = IO.Path.Combine(Ruta.Raiz, Campos(0))
                                If Not EstaDentro(Ruta.Raiz, carpetaLocal) Then Continue Do
                                If IO.File.Exists(carpetaLocal) Then
                                    If Campos(4).Trim.Length = 0 Then
                                        Continue Do
                                    Else
                                        ' The stored MD5 is compared in upper case with
                                        ' CalcularMD5's upper-case hex; a match means the file is
                                        ' up to date.
                                        If CalcularMD5(carpetaLocal) = Campos(4).ToUpper Then Continue Do
                                    End If
                                End If
                                If ExisteEnInternet(Campos(3) & Campos(2), True, ultmod, tamañof) Then
                                    lista.Add(New cItemLista(IO.Path.GetFileName(Campos(0)), Campos(1), Campos(2), Campos(3), clave, tamañof, IO.Path.GetDirectoryName(carpetaLocal), Campos(4).Trim.ToUpper))
                                End If

                            End If
                    End Select
                Loop
            End Using
        End If

        ' Sorting uses cItemLista.CompareTo, an ordinal comparison of Clave. The months added
        ' newest first by the backward scan therefore come out in ascending order for each
        ' publication.
        mRevistas.Sort()
        mPDFRevistas.Sort()

        LlenarListaPublicaciones()

        prgParcial.Value = prgParcial.Maximum
        lblInfoDescargaParcial.Text = "Lista Actualizada"
        btnDownload.Enabled = True
        btnStop.Enabled = False
        Me.Text = "tjUpdate"

    End Sub


    ''' <summary>
    ''' Reports whether url answers with a positive length, returning that length and the
    ''' Last-Modified time through the ByRef arguments. With LeerEnCache, a stored answer is used
    ''' when present and new answers are stored, so a URL is requested at most once per form; every
    ''' caller here passes True. Any failure, including an error status, sets Tamaño to 0 and
    ''' returns False. A reply without a length gives -1, which also returns False.
    ''' </summary>
    Public Function ExisteEnInternet(ByVal url As String, ByVal LeerEnCache As Boolean, ByRef ultimaModificacion As Date, ByRef Tamaño As Long) As Boolean

        Dim valores() As String
        Dim mRequest As HttpWebRequest
        Dim mResponse As HttpWebResponse = Nothing

        Try
            ' Buscamos la url en la cache, al principio la cache estara vacia, pero iremos descubriendo
            ' los directorios que hay en el en la web, y almacenaremos los valores, en la segunda pasada si
            ' leeremos de la cache.
            If LeerEnCache AndAlso mCache.ContainsKey(url.ToLower) Then
                valores = mCache.Item(url.ToLower).Split("@")
                ' The cached size and date are parsed back from the stored "size@date" text.
                Tamaño = Integer.Parse(valores(0))
                ultimaModificacion = Date.Parse(valores(1))
            Else
                mRequest = HttpWebRequest.Create(url)
                mRequest.Credentials = CredentialCache.DefaultCredentials
                mResponse = CType(mRequest.GetResponse, System.Net.HttpWebResponse)
                Tamaño = mResponse.ContentLength
                ultimaModificacion = mResponse.LastModified
                If LeerEnCache Then
                    ' Only successful responses reach this line, so failures are not cached and
                    ' are tried again on the next call.
                    mCache.Add(url.ToLower, Tamaño.ToString & "@" & ultimaModificacion.ToString)
                End If
            End If
            Return (Tamaño > 0)
        Catch ex As Exception
            Tamaño = 0
            Return False
        Finally
            If mResponse IsNot Nothing Then mResponse.Close()
        End Try

    End Function


    ''' <summary>
    ''' Keeps the checks consistent in the two-level tree. Checking a group checks or clears all its
    ''' children. Changing a child checks the group when any child is checked and clears it when
    ''' none is. Changes made from code arrive with action Unknown and return at once, so the
    ''' handler does not react to its own updates.
    ''' </summary>
    Private Sub twvPublicaciones_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles twvPublicaciones.AfterCheck

        Dim nodoPadre As TreeNode
        Dim LosHermanosEstanSeleccionados As Boolean

        nodoPadre = e.Node
        LosHermanosEstanSeleccionados = False

        If e.Action = TreeViewAction.Unknown Then Exit Sub

        twvPublicaciones.BeginUpdate()

        ' Comprobamos si hay hijos asi sabemos si es un nodo padre o hijo
        If nodoPadre.Parent Is Nothing Then
            nodoPadre.Expand()
            For Each nodoHijo As TreeNode In nodoPadre.Nodes
                nodoHijo.Checked = nodoPadre.Checked
            Next
        Else
            nodoPadre = e.Node.Parent
            ' Comprobamos si hay ya hermanos seleccionados
            For Each nodoHijo As TreeNode In nodoPadre.Nodes
                If nodoHijo.Checked Then
                    LosHermanosEstanSeleccionados = True
                    Exit For
                End If
            Next
            If nodoPadre.Checked <> LosHermanosEstanSeleccionados Then nodoPadre.Checked = LosHermanosEstanSeleccionados
        End If

        twvPublicaciones.EndUpdate()


    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Process.Start(Ruta.Web)
    End Sub


    ''' <summary>
    ''' Returns True when ruta, once made absolute, lies below baseRuta. The base gets exactly one
    ''' trailing separator, and ".." parts are resolved first: with base "a", "a\b" is inside, while
    ''' "ab\c", "a\..\b" and "a" itself are not. Case is ignored. An empty base means the current
    ''' folder, and an empty or invalid ruta gives False.
    ''' </summary>
    Private Function EstaDentro(ByVal baseRuta As String, ByVal ruta As String) As Boolean
        Try
            If String.IsNullOrEmpty(baseRuta) Then baseRuta = "."
            If String.IsNullOrEmpty(ruta) Then Return False
            Dim raiz As String = IO.Path.GetFullPath(baseRuta).TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
            Dim completa As String = IO.Path.GetFullPath(ruta)
            Return completa.StartsWith(raiz, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the file's MD5 as 32 upper-case hex characters, two per byte. Any error, such as a
    ''' missing file, returns an empty string; both callers skip empty stored hashes before
    ''' comparing, so that result never counts as a match.
    ''' </summary>
    Public Function CalcularMD5(ByVal Fichero As String) As String

        Dim Resultado As StringBuilder = New StringBuilder(50)
        Dim entrada As System.IO.FileStream
        Dim md5Crypto As MD5CryptoServiceProvider
        Dim md5Hash As Byte()
        Dim hash As Byte


        Try
            entrada = New System.IO.FileStream(Fichero, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 8192)
            md5Crypto = New MD5CryptoServiceProvider()
            md5Crypto.ComputeHash(entrada)
            entrada.Close()
            md5Hash = md5Crypto.Hash
            For Each hash In md5Hash
                Resultado.Append(String.Format("{0:X2}", hash))
            Next hash
        Catch ex As Exception
            Resultado.Length = 0
        End Try

        Return Resultado.ToString

    End Function

    Private Sub cbGrupo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGrupo.SelectedIndexChanged
        Select Case cbGrupo.SelectedIndex
            Case 4, 6, 7 ' 4 –> mp3 de musica - 6 -> tjBiblos - 7 -> Varios
                cbIdioma.Enabled = False
            Case Else
                cbIdioma.Enabled = True
        End Select
    End Sub

    Private Sub AcercaDe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AcercaDe.LinkClicked
        frmAcercaDe.MostrarAcercaDe(Me, "tjUpdate", True)
    End Sub

    ''' <summary>
    ''' Closing is refused while both Stop and Download are off, as happens while copiarDescarga or
    ''' Descomprimir runs during a download. mCancelar is set in every case, so a running refresh or
    ''' download stops at its next check even when the window stays open.
    ''' </summary>
    Private Sub frmMenu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not btnStop.Enabled AndAlso Not btnDownload.Enabled Then
            e.Cancel = True
        End If
        mCancelar = True
    End Sub

End Class
