' Xunit tests that drive FrmMain through its controls and check the text it produces. The
' constructor empties the list, personal list, translation and temporary folders and deletes the
' settings file. It then writes one personal list and one local translation, and serves a second
' translation from mWeb, so every test starts from the same files. Abrir installs the translator,
' pointing at Espanol.lng, before it builds and shows a form. Dispose shuts the server and deletes
' that language file.
Imports System.IO
Imports tjUtilPack
Imports Xunit

Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Local web server shared by the constructor and LeerListaDeInternetYBorrarLaErronea; Poner
    ''' gives a URL path the content it returns, and Dispose releases it.
    ''' </summary>
    Private ReadOnly mWeb As New ServidorWeb

    ''' <summary>A web stand-in on this machine, a personal list, one local translation and no settings.</summary>
    Public Sub New()
        ' Directory.GetFiles without a search option returns only files at the top of each folder,
        ' so subfolders and their contents are left in place.
        For Each carpeta As String In {Ruta.Listas, Ruta.ListasPersonales, Ruta.Biblias, Ruta.Temporales}
            For Each fichero As String In Directory.GetFiles(carpeta)
                File.Delete(fichero)
            Next
        Next
        File.Delete(Windows.frmConfig.NombreFichConfig)
        ' The list mixes a header line, a numbered heading and two references; the tests expect
        ' 00Semana to show as Semana and 6701 Lectura as 01 Lectura.
        File.WriteAllLines(Path.Combine(Ruta.ListasPersonales, "mia.txt"), {"00Semana", "6701 Lectura", "01001:1-2", "43003:16"})
        ' Tab-separated translation: the first line holds a code and a name, and each further line
        ' holds book, chapter, verse and text. Only Genesis 1:1 and John 3:16 are present.
        File.WriteAllLines(Path.Combine(Ruta.Biblias, "RV.bbl"), {"RV" & vbTab & "Reina-Valera", "1" & vbTab & "1" & vbTab & "1" & vbTab & "En el principio.", "43" & vbTab & "3" & vbTab & "16" & vbTab & "De tal manera amó Dios al mundo."})
        ' The served translation holds only John 3:16, which CadaOrigenDaSusTextos expects to
        ' appear in the web option.
        mWeb.Poner("/biblias/E.bbl", "NW" & vbLf & "43" & vbTab & "3" & vbTab & "16" & vbTab & "For God loved the world so much.")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mWeb.Dispose()
        File.Delete(Path.Combine(Ruta.Raiz, "Espanol.lng"))
    End Sub

    Private Shared Function Texto(f As FrmMain) As String
        ' Carriage returns are dropped so expected texts can be written with vbLf alone.
        Return f.txtTextos.RichTextBox1.Text.Replace(vbCr, "").Trim
    End Function

    Private Shared Function Abrir() As FrmMain
        cTraducir.g_obj = New cTraducir With {.FicheroLng = Path.Combine(Ruta.Raiz, "Espanol.lng")}
        Dim f As New FrmMain
        f.Show()
        Return f
    End Function

    Private Shared Sub LeerPersonal(f As FrmMain, opcion As Integer, idioma As Integer)
        f.TabControl1.SelectedTab = f.TabPage2
        f.cbOpciones.SelectedIndex = opcion
        f.cbIdiomas.SelectedIndex = idioma
        ' Selecting by item text depends on mia.txt being listed, which the constructor ensures.
        f.cbPersonales.SelectedItem = "mia.txt"
        f.btnLeerPersonales.PerformClick()
    End Sub

    <Fact>
    Public Sub ArrancaConSusTextosYElOrigenGuardado()
        ' The value of this line is expected to become the text of the first cbTipo item.
        File.WriteAllLines(Path.Combine(Ruta.Raiz, "Espanol.lng"), {"At=Atalaya del idioma"})
        Dim config As New ConfigXml(Windows.frmConfig.NombreFichConfig)
        config.SetKeyValue("General", "TipoOrigen", 2)
        config.SetKeyValue("General", "IdiomaOrigen", 3)
        config.Save()
        Dim visto As String = Nothing
        ' The handler is given before Main runs, because Main itself shows the form; the handler
        ' records the state and closes the form.
        AlAbrir("FrmMain", Sub(f)
                               Dim m As FrmMain = CType(f, FrmMain)
                               visto = String.Join("|", m.cbTipo.Items.Cast(Of Object)) & "|" & m.cbOpciones.SelectedIndex & "|" & m.cbIdiomas.Text & "|" & m.cbPersonales.Items.Count
                               f.Close()
                           End Sub)
        CMAIN.Main()
        ' Expected: TipoOrigen 2 selects cbOpciones index 2, IdiomaOrigen 3 shows Portugues, and
        ' only mia.txt is listed.
        Assert.Equal("Atalaya del idioma|Estudio del Libro|2|Portugues|1", visto)
    End Sub

    <Fact>
    Public Sub LeerListaDeInternetYBorrarLaErronea()
        Using f As FrmMain = Abrir()
            ' The list file name depends on the week selected by default, so the served path is
            ' built from that selection.
            Dim fichero As String = "li" & CType(f.cbSemana.SelectedItem, ListItem).Valor & ".txt"
            mWeb.Poner("/listas2/" & fichero, "6701 Estudio" & vbLf & "43003:16")
            f.cbTipo.SelectedIndex = 1
            f.cbOpciones.SelectedIndex = 2
            f.cbIdiomas.SelectedIndex = 1
            f.btnLeer.PerformClick()
            ' Expected: 6701 becomes heading 01, and 43003:16 becomes John 3:16 with language 1.
            Assert.Equal("01 Estudio" & vbLf & "John 3:16", Texto(f))
            ' The stored copy is overwritten with invalid content. After an OK answer, the second
            ' read is expected to delete it.
            File.WriteAllText(Path.Combine(Ruta.Listas, fichero), "no es una lista")
            Responder(DialogResult.OK)
            f.btnLeer.PerformClick()
            Assert.False(File.Exists(Path.Combine(Ruta.Listas, fichero)))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ListasPersonalesCrearYEditar()
        Using f As FrmMain = Abrir()
            f.TabControl1.SelectedTab = f.TabPage2
            AlAbrir("frmLista", Sub(l)
                                    Dim lista = CType(l, Windows.frmLista)
                                    lista.txtNombre.Text = "nueva"
                                    lista.txtLista.Text = "19023:1"
                                    lista.btnGuardar.PerformClick()
                                End Sub)
            f.btnCrear.PerformClick()
            ' Saving from the new-list dialog is expected to add nueva.txt to the personal lists
            ' at once.
            Assert.Contains("nueva.txt", f.cbPersonales.Items.Cast(Of String))
            f.cbPersonales.SelectedItem = "nueva.txt"
            AlAbrir("frmLista", Sub(l)
                                    Dim lista = CType(l, Windows.frmLista)
                                    lista.txtLista.Text = "19023:1-2"
                                    lista.btnGuardar.PerformClick()
                                End Sub)
            f.btnEditar.PerformClick()
            f.cbOpciones.SelectedIndex = 2
            f.cbIdiomas.SelectedIndex = 0
            f.btnLeerPersonales.PerformClick()
            ' Reference 19023 is book 19, chapter 23; the edited range is expected back as Salmos
            ' 23:1-2 with language 0.
            Assert.Equal("Salmos 23:1-2", Texto(f))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CadaOrigenDaSusTextos()
        Using f As FrmMain = Abrir()
            LeerPersonal(f, 2, 6)
            Assert.Equal("Semana" & vbLf & "01 Lectura" & vbLf & "Genesis 1:1-2" & vbLf & "Johannes 3:16", Texto(f))
            LeerPersonal(f, 3, 0)
            ' With the local RV translation, each reference is followed by its verse lines. The
            ' 1-2 range narrows to 1:1 because RV.bbl holds only verse 1.
            Assert.Equal("Semana" & vbLf & "01 Lectura" & vbLf & "Génesis 1:1" & vbLf & "1 En el principio." & vbLf & "Juan 3:16" & vbLf & "16 De tal manera amó Dios al mundo.", Texto(f))
            LeerPersonal(f, 1, 1)
            Assert.EndsWith("Juan 3:16" & vbLf & "16 For God loved the world so much.", Texto(f))
            Dim aviso As String = Nothing
            AlAbrir("MessageBoxForm", Sub(m)
                                          aviso = m.Text
                                          m.DialogResult = DialogResult.OK
                                      End Sub)
            ' Option 0 with no language selected is expected to raise a message box titled
            ' TJExtractor and leave the text empty.
            LeerPersonal(f, 0, -1)
            Assert.Equal("TJExtractor", aviso)
            Assert.Equal("", Texto(f))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ConfiguracionSeGuardaYAcercaDe()
        Using f As FrmMain = Abrir()
            AlAbrir("frmConfig", Sub(c)
                                     Dim config = CType(c, Windows.frmConfig)
                                     config.cbTipoOrigen.SelectedIndex = 3
                                     config.cbTraduccionOrigen.SelectedIndex = 0
                                     config.cbProxy.SelectedIndex = 1
                                     config.btnGuardar.PerformClick()
                                 End Sub)
            f.mnuConfiguracion.PerformClick()
            Assert.Contains("tjExtractor", TituloAcercaDe(Sub() f.mnuAcercaDe.PerformClick()))
            f.Close()
        End Using
        ' Proxy index 1 chosen in the dialog is expected to be stored as Tipo 2.
        Assert.Equal("2", New ConfigXml(Windows.frmConfig.NombreFichConfig).GetValue("Proxy", "Tipo", ""))
        Using f As FrmMain = Abrir()
            ' A fresh form is expected to restore TipoOrigen 3 and the RV translation from the
            ' saved settings.
            Assert.Equal(3, f.cbOpciones.SelectedIndex)
            Assert.Equal("(RV) Reina-Valera", f.cbIdiomas.Text)
            f.Close()
        End Using
    End Sub

End Class
