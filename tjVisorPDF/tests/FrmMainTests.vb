' Tests the magazine viewer against files rebuilt before each test: xUnit makes a new instance per
' test, and the constructor deletes the magazines folder, writes a catalogue in the downloads
' format, and creates a Spanish 2024 folder with three PDFs plus a folder for a language the
' catalogue lacks. Revistas flattens the four tree levels into root/language/year/title paths so
' the assertions can compare whole lists. The tests check that unknown languages and publications
' leave no trace, that reload and delete rebuild the tree, and that update launches the updater.
Imports System.IO
Imports tjUtilPack
Imports Xunit

Public Class FrmMainTests

    Private ReadOnly mEspanol2024 As String = Path.Combine(Ruta.PDFRevistas, "S", "2024")

    ''' <summary>A catalogue as tjupdate leaves it and a tree of magazines: Spanish (folder "S"), plus an unknown language.</summary>
    Public Sub New()
        ' Removes files left by earlier tests so each one starts from the same tree.
        If Directory.Exists(Ruta.PDFRevistas) Then Directory.Delete(Ruta.PDFRevistas, True)
        ' Languages come before any header; the MP3 section is ignored, the address after the PDF
        ' header is skipped, and the books header ends reading, so "x@Otro" never loads.
        File.WriteAllLines(Path.Combine(Ruta.Temporales, "descargas.txt"), {
            "s@Español", "e@English", "[MP3REVISTAS]", "http://servidor/mp3", "w@No es PDF",
            "[PDFREVISTAS]", "http://servidor/pdf", "w_f-st@La Atalaya (estudio)", "g@¡Despertad!", "[LIBROS]", "x@Otro"})
        Directory.CreateDirectory(mEspanol2024)
        Directory.CreateDirectory(Path.Combine(Ruta.PDFRevistas, "zz", "2024"))
        ' The name is 21 characters long, so its date characters start at 9 and it shows as
        ' 2024-03.
        File.WriteAllText(Path.Combine(mEspanol2024, "w_f-st_S_20240300.pdf"), "")
        File.WriteAllText(Path.Combine(mEspanol2024, "g_S_202405.pdf"), "")
        ' "otra" has no catalogue entry, so this file gets no node.
        File.WriteAllText(Path.Combine(mEspanol2024, "otra_202405.pdf"), "")
    End Sub

    Private Shared Function Revistas(f As frmMain) As String()
        Dim raiz As TreeNode = f.twvPublicaciones.Nodes(0)
        ' One path per leaf: root, language, year and title, in tree order.
        Return (From idioma As TreeNode In raiz.Nodes, año As TreeNode In idioma.Nodes, revista As TreeNode In año.Nodes
                Select raiz.Text & "/" & idioma.Text & "/" & año.Text & "/" & revista.Text).ToArray()
    End Function

    <Fact>
    Public Sub ElArbolMuestraIdiomasAñosYRevistas()
        Using f As New frmMain
            ' Sorted file names put "g_…" before "w_f-st_…", and the unknown language "zz" and the
            ' "otra" file are absent.
            Assert.Equal({"Revistas En PDF/Español/2024/¡Despertad! 2024-05", "Revistas En PDF/Español/2024/La Atalaya (estudio) 2024-03"}, Revistas(f))
            File.WriteAllText(Path.Combine(mEspanol2024, "g_S_202407.pdf"), "")
            f.btnRecargar.PerformClick()
            Assert.Equal(3, Revistas(f).Length)
            ' names too short to hold a date show without one
            File.WriteAllText(Path.Combine(mEspanol2024, "g.pdf"), "")
            File.WriteAllText(Path.Combine(mEspanol2024, "w_f-st.pdf"), "")
            f.btnRecargar.PerformClick()
            Assert.Contains("Revistas En PDF/Español/2024/¡Despertad!", Revistas(f))
            Assert.Contains("Revistas En PDF/Español/2024/La Atalaya (estudio)", Revistas(f))
        End Using
    End Sub

    <Fact>
    Public Sub BorrarEliminaElPdfTrasConfirmar()
        Dim pdf As String = Path.Combine(mEspanol2024, "g_S_202405.pdf")
        Using f As New frmMain
            f.Show()
            ' The first leaf is g_S_202405.pdf, which sorts first in its folder.
            f.twvPublicaciones.SelectedNode = f.twvPublicaciones.Nodes(0).Nodes(0).Nodes(0).Nodes(0)
            Responder(DialogResult.No)
            f.btnBorrar.PerformClick()
            Assert.True(File.Exists(pdf))
            Responder(DialogResult.Yes)
            f.btnBorrar.PerformClick()
            Assert.False(File.Exists(pdf))
            ' Only the other magazine remains after the tree is rebuilt.
            Assert.Equal({"Revistas En PDF/Español/2024/La Atalaya (estudio) 2024-03"}, Revistas(f))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ActualizarArrancaTjupdate()
        Dim marca As String = Path.Combine(Ruta.Raiz, "tjupdate.marca")
        Dim programa As String = Path.Combine(Ruta.Raiz, "tjupdate.exe")
        File.Delete(marca)
        ' A shell script under the updater's name that creates the marker file when run.
        File.WriteAllText(programa, "#!/bin/sh" & vbLf & "touch '" & marca & "'" & vbLf)
        ' Made executable so the process start can run it; the test assumes a Unix host.
        Process.Start("chmod", "+x """ & programa & """").WaitForExit()
        Using f As New frmMain
            f.btnUpdate.PerformClick()
        End Using
        ' Process start does not wait, so the marker is polled for up to 5 s (50 × 100 ms).
        For i As Integer = 1 To 50
            If File.Exists(marca) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(File.Exists(marca))
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraElPrograma()
        Using f As New frmMain
            Assert.Contains("tjVisorPDF", TituloAcercaDe(Sub() Llamar(f, "AcercaDe_LinkClicked", Nothing, Nothing)))
        End Using
    End Sub

End Class
