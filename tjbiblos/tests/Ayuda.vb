' Resets the shared folders to a known state before each test and offers small helpers the tests
' use to open frmMain and read list boxes.
Imports System.IO
Imports tjUtilPack

''' <summary>What the tests of tjbiblos share: two small translations, the form's hidden handlers and its dialogs.</summary>
Module Ayuda

    ''' <summary>
    ''' Empties the Biblias, Listas and ListasPersonales folders and removes the config file, then
    ''' writes two translations, NM and RV. Both contain Génesis 1:1-2 and Juan 3:16; only NM has
    ''' Génesis 1:3, and only RV has Juan 3:17.
    ''' </summary>
    Public Sub Preparar()
        For Each carpeta As String In {Ruta.Biblias, Ruta.Listas, Ruta.ListasPersonales}
            For Each fichero As String In Directory.GetFiles(carpeta)
                File.Delete(fichero)
            Next
        Next
        File.Delete(Windows.frmConfig.NombreFichConfig)
        Escribir("NM.bbl", {"NM|Nuevo Mundo",
            "1|1|1|En el principio Dios creó los cielos y la tierra.", "1|1|2|La tierra estaba sin forma.", "1|1|3|Llegue a haber luz.",
            "43|3|16|Porque tanto amó Dios al mundo."})
        Escribir("RV.bbl", {"RV|Reina-Valera",
            "1|1|1|En el principio creó Dios los cielos y la tierra.", "1|1|2|Y la tierra estaba desordenada.",
            "43|3|16|De tal manera amó Dios al mundo.", "43|3|17|No envió Dios a su Hijo para condenar."})
    End Sub

    ''' <summary>A translation in the stand-in's format, fields separated by "|" here.</summary>
    Private Sub Escribir(nombre As String, lineas() As String)
        ' The first line of each translation holds key and name; each later line holds book,
        ' chapter, verse and text, so 43|3|16 appears in the tests as Juan 3:16.
        File.WriteAllLines(Path.Combine(Ruta.Biblias, nombre), lineas.Select(Function(l) l.Replace("|", vbTab)))
    End Sub

    Public Function Textos(lista As ListBox) As String()
        ' Items are compared by their ToString text.
        Return lista.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray()
    End Function

    ''' <summary>
    ''' Shows the form so its start-up code runs; callers dispose it through Using.
    ''' </summary>
    Public Function Abrir() As frmMain
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

End Module
