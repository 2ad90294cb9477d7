' Tests for frmMenu, the form that lists and downloads publications from a catalogue. Each test
' runs against a local ServidorWeb that serves descargas.txt and the files it names. Each test
' builds the form, clicks its buttons, and then checks the tree nodes and the files placed in the
' Ruta folders. The constructor clears those folders and publishes a fresh catalogue, because the
' tests share the disk. Dispose stops the server.
Imports System.IO
Imports System.Reflection
Imports tjUtilPack
Imports Xunit

Public Class FrmMenuTests
    Implements IDisposable

    Private ReadOnly mWeb As ServidorWeb
    ''' <summary>
    ''' The tests expect {1} in "w_{0}_{1}.pdf" to be filled with this yyyyMM value and {0} with the
    ''' language code, giving names such as w_S_yyyyMM.pdf.
    ''' </summary>
    Private ReadOnly mMes As String = Date.Today.ToString("yyyyMM")

    ''' <summary>A web stand-in on this machine (with ranges, for resuming) and its catalogue; nothing downloaded yet.</summary>
    Public Sub New()
        ' Recursive deletes clear files left by earlier tests, so CrearRutas must run before
        ' anything writes here.
        For Each carpeta As String In {Ruta.Temporales, Ruta.Biblias, Ruta.PDFRevistas, Ruta.MP3Revistas}
            Directory.Delete(carpeta, True)
        Next
        Ruta.CrearRutas()
        mWeb = New ServidorWeb
        Dim web As String = mWeb.Direccion
        ' Each language line reads code@name. A bracketed group header is followed by its base URL
        ' and then entries of the form local name@title@served name. NM.bbl is served inside
        ' NM.zip, while RV.bbl is served as is.
        mWeb.Poner("/update/descargas.txt", String.Join(vbLf, {
            "S@Español", "E@English",
            "[PDFREVISTAS]", web & "/f/", "w@Atalaya PDF@w_{0}_{1}.pdf",
            "[TJBIBLOS]", web & "/f/", "NM.bbl@Nuevo Mundo@NM.zip", "RV.bbl@Reina-Valera@RV.bbl"}))
        ' 40000 bytes, so the resume test can leave the first 10000 on disk as a partial download.
        mWeb.Poner("/f/w_S_" & mMes & ".pdf", New String("p"c, 40000))
        mWeb.Poner("/f/RV.bbl", "RV" & vbTab & "Reina-Valera")
        ' The ZipOutputStream must be closed before ToArray so the archive is complete. ToArray
        ' still works after the MemoryStream itself is closed.
        Using zip As New MemoryStream
            Using escritor As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(zip)
                escritor.PutNextEntry(New ICSharpCode.SharpZipLib.Zip.ZipEntry("NM.bbl"))
                Dim datos() As Byte = Text.Encoding.UTF8.GetBytes("NM" & vbTab & "Nuevo Mundo")
                escritor.Write(datos, 0, datos.Length)
            End Using
            mWeb.Ficheros("/f/NM.zip") = zip.ToArray()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mWeb.Dispose()
    End Sub

    ''' <summary>
    ''' Flattens the tree into "group: child, child" strings. Each text is cut at its first '[' and
    ''' trimmed, so "Nuevo Mundo [x]" becomes "Nuevo Mundo".
    ''' </summary>
    Private Shared Function Grupos(f As frmMenu) As String()
        Return f.twvPublicaciones.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text.Split("["c)(0).Trim & ": " & String.Join(", ", n.Nodes.Cast(Of TreeNode).Select(Function(h) h.Text.Split("["c)(0).Trim))).ToArray()
    End Function

    <Fact>
    Public Sub LosIdiomasVienenDelCatalogoODeLaListaPropia()
        Using f As New frmMenu
            ' The catalogue lists S/Español first, yet the combo is expected to show English
            ' first.
            Assert.Equal({"English", "Español"}, f.cbIdioma.Items.Cast(Of Object).Select(Function(i) i.ToString))
            Assert.Equal("Español", f.cbIdioma.Text)
        End Using
        ' With the server stopped and the cached catalogue deleted, the form must fall back to its
        ' own list of 21 languages.
        mWeb.Dispose()
        File.Delete(Path.Combine(Ruta.Temporales, "descargas.txt"))
        Using f As New frmMenu
            Assert.Equal(21, f.cbIdioma.Items.Count)
            Assert.Equal("Español", f.cbIdioma.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ActualizarListaDejaFueraLoQueYaEsta()
        ' An empty RV.bbl counts as already present, so only Nuevo Mundo is expected under the
        ' Bible group.
        File.WriteAllText(Path.Combine(Ruta.Biblias, "RV.bbl"), "")
        Using f As New frmMenu
            f.Show()
            f.btnActualizarLista.PerformClick()
            Assert.Equal({"PDF Revistas: Atalaya PDF " & Date.Today.ToString("yyyy-MM (MMMM)"), "tjBiblos y tjDiccionarios: Nuevo Mundo"}, Grupos(f))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DescargarReanudaDescomprimeYColoca()
        Dim pdf As String = "w_S_" & mMes & ".pdf"
        File.WriteAllBytes(Path.Combine(Ruta.Temporales, pdf), mWeb.Ficheros("/f/" & pdf).Take(10000).ToArray())
        Using f As New frmMenu
            f.Show()
            f.btnActualizarLista.PerformClick()
            For Each grupo As TreeNode In f.twvPublicaciones.Nodes
                grupo.Checked = True
                ' The private handler is invoked by reflection with ByMouse, as from a user click.
                ' The next assertion expects every child to be checked after this call.
                f.GetType().GetMethod("twvPublicaciones_AfterCheck", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.twvPublicaciones, New TreeViewEventArgs(grupo, TreeViewAction.ByMouse)})
            Next
            Assert.True(f.twvPublicaciones.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).All(Function(n) n.Checked))
            ' The answer is prepared before the click that leads to the dialog.
            Responder(DialogResult.OK)
            f.btnDownload.PerformClick()
            Assert.Empty(f.twvPublicaciones.Nodes)
            f.Close()
        End Using
        Assert.Equal(mWeb.Ficheros("/f/" & pdf), File.ReadAllBytes(Path.Combine(Ruta.PDFRevistas, "S", Date.Today.ToString("yyyy"), pdf)))
        Assert.Equal("NM" & vbTab & "Nuevo Mundo", File.ReadAllText(Path.Combine(Ruta.Biblias, "NM.bbl")))
        Assert.Equal("RV" & vbTab & "Reina-Valera", File.ReadAllText(Path.Combine(Ruta.Biblias, "RV.bbl")))
        ' After the download, only the cached catalogue may remain in Temporales.
        Assert.Empty(Directory.GetFiles(Ruta.Temporales).Where(Function(n) Not n.EndsWith("descargas.txt")))
    End Sub

    <Fact>
    Public Sub UnaDescargaFallidaSeAvisaYNoQuedaAMedias()
        ' Overwrites the archive with text that cannot be opened as a zip.
        mWeb.Poner("/f/NM.zip", "no es un zip")
        Using f As New frmMenu
            f.Show()
            f.btnActualizarLista.PerformClick()
            Dim libro = Function(nombre As String) f.twvPublicaciones.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text.StartsWith(nombre))
            ' a file gone from the server when it is downloaded
            mWeb.Ficheros.Remove("/f/RV.bbl")
            libro("Reina-Valera").Checked = True
            ' The notice must name the file, and nothing is left in Biblias.
            Assert.StartsWith("Error al descargar RV.bbl", Aviso(AddressOf f.btnDownload.PerformClick))
            Assert.False(File.Exists(Path.Combine(Ruta.Biblias, "RV.bbl")))
            ' an archive that can't be opened is not kept as if it were complete
            libro("Nuevo Mundo").Checked = True
            Responder(DialogResult.OK)
            f.btnDownload.PerformClick()
            Assert.False(File.Exists(Path.Combine(Ruta.Temporales, "NM.zip")))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ModoDesatendidoDescargaSusGruposYTermina()
        ' Starts the built program with a language and a group. It is killed after 20 seconds so
        ' the test cannot hang.
        Dim programa As New ProcessStartInfo("mono", """" & Path.Combine(Ruta.Raiz, "tjupdate.exe") & """ /IEspañol /GtjBiblos") With {.UseShellExecute = False}
        Dim termino As Boolean
        Using proceso As Process = Process.Start(programa)
            ' with a group left to offer it ends by itself once its groups are in place
            termino = proceso.WaitForExit(20000)
            If Not termino Then proceso.Kill()
        End Using
        Assert.True(termino)
        Assert.True(File.Exists(Path.Combine(Ruta.Biblias, "NM.bbl")))
        Assert.True(File.Exists(Path.Combine(Ruta.Biblias, "RV.bbl")))
        Assert.Empty(Directory.GetFiles(Ruta.PDFRevistas, "*.pdf", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Public Sub UnFicheroVariosQueYaEstaNoSeOfreceOtraVez()
        ' "tjupdate" has an MD5 with a byte below 10 hex; the catalogue gives it in 32 digits
        File.WriteAllText(Path.Combine(Ruta.Raiz, "varios.txt"), "tjupdate")
        ' This entry carries a base URL and a 32-digit digest. The local varios.txt already has
        ' the served content, so the group must not be offered.
        mWeb.Poner("/update/descargas.txt", String.Join(vbLf, {"S@Español", "[VARIOS]", "varios.txt@Varios@varios.txt@" & mWeb.Direccion & "/f/@2f5ec1f7f871a600538810bc9e3afdb0"}))
        mWeb.Poner("/f/varios.txt", "tjupdate")
        Using f As New frmMenu
            f.Show()
            Responder(DialogResult.OK)
            f.btnActualizarLista.PerformClick()
            Assert.Empty(Grupos(f))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraElPrograma()
        Using f As New frmMenu
            ' Calls the private link handler with Nothing as sender and arguments, and captures
            ' the title of the window it shows.
            Assert.Contains("tjUpdate", TituloAcercaDe(Sub() Llamar(f, "AcercaDe_LinkClicked", Nothing, Nothing)))
        End Using
    End Sub

End Class
