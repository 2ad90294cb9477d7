Imports System.IO
Imports System.Net
Imports tjUtilPack

''' <summary>What the tests of tjbiblos share: two small translations, the form's hidden handlers and its dialogs.</summary>
Module Ayuda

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
        File.WriteAllLines(Path.Combine(Ruta.Biblias, nombre), lineas.Select(Function(l) l.Replace("|", vbTab)))
    End Sub

    Public Function Textos(lista As ListBox) As String()
        Return lista.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray()
    End Function

    Public Function Abrir() As frmMain
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>A web stand-in on this machine serving one file under one path, for one request.</summary>
    Public Function Servir(rutaWeb As String, contenido As String) As HttpListener
        Dim puerto As Integer = New Random().Next(20000, 40000)
        Dim servidor As New HttpListener
        servidor.Prefixes.Add("http://127.0.0.1:" & puerto & "/")
        servidor.Start()
        Environment.SetEnvironmentVariable("TJUTILPACK_WEB", "http://127.0.0.1:" & puerto)
        Threading.Tasks.Task.Run(Sub()
                                     Try
                                         While servidor.IsListening
                                             Dim peticion As HttpListenerContext = servidor.GetContext()
                                             Dim datos() As Byte = Text.Encoding.UTF8.GetBytes(contenido)
                                             peticion.Response.StatusCode = If(peticion.Request.Url.AbsolutePath = rutaWeb, 200, 404)
                                             If peticion.Response.StatusCode = 200 Then peticion.Response.OutputStream.Write(datos, 0, datos.Length)
                                             peticion.Response.Close()
                                         End While
                                     Catch ex As Exception
                                     End Try
                                 End Sub)
        Return servidor
    End Function

End Module
