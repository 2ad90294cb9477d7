' Stand-in for the author's library tjUtilPack: talking to the author's web server, here the web stand-in
' under Ruta.Web (any static file server).
Imports System.Net

Public Class Comunicaciones

    ''' <summary>
    ''' True when the server offers a newer version of the running program than its own:
    ''' the text file Web/versiones/(program).txt holds that version, e.g. 1.2.0.0.
    ''' False when the server or the file can't be had.
    ''' </summary>
    Public Shared Function HayVersionNueva() As Boolean
        Try
            Dim programa As Reflection.AssemblyName = Reflection.Assembly.GetEntryAssembly().GetName()
            Dim texto As String = LeerPagina(Ruta.Web & "/versiones/" & programa.Name & ".txt")
            Return New Version(texto.Trim()) > programa.Version
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The text of a web address (UTF-8).</summary>
    Public Shared Function LeerPagina(url As String) As String
        Using cliente As New WebClient
            cliente.Encoding = Text.Encoding.UTF8
            Return cliente.DownloadString(url)
        End Using
    End Function

End Class
