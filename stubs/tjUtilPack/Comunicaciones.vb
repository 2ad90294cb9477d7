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

    ''' <summary>The text of a web address (UTF-8); "" when it can't be read.</summary>
    Public Shared Function LeerPagina(url As String) As String
        Try
            Using cliente As New WebClient
                cliente.Encoding = Text.Encoding.UTF8
                Return cliente.DownloadString(url)
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>Downloads a file from url, else from urlAlternativa, into destino; no file is left when both fail.</summary>
    Public Shared Function DescargarLista(url As String, urlAlternativa As String, destino As String) As Boolean
        For Each direccion As String In {url, urlAlternativa}
            If downloadFile(direccion, destino, "", "", "", eTipoProxy.Automatico, "", "") Then Return True
        Next
        Return False
    End Function

    Public Enum eTipoProxy
        Automatico
        Manual
        Manual_NT
    End Enum

    ''' <summary>
    ''' Downloads url into destino through the proxy chosen (the system's; or ip:puerto, with the user's own
    ''' credentials for Manual_NT); no file is left when it fails.
    ''' </summary>
    Public Shared Function downloadFile(url As String, destino As String, usuario As String, clave As String, agente As String, tipoProxy As eTipoProxy, ipProxy As String, puertoProxy As String) As Boolean
        Dim temporal As String = destino & ".descarga"
        Try
            Using cliente As New WebClient
                If agente.Length > 0 Then cliente.Headers(HttpRequestHeader.UserAgent) = agente
                If usuario.Length > 0 Then cliente.Credentials = New NetworkCredential(usuario, clave)
                If tipoProxy <> eTipoProxy.Automatico AndAlso ipProxy.Length > 0 Then
                    Dim proxy As New WebProxy(ipProxy, CInt(Val(puertoProxy)))
                    proxy.UseDefaultCredentials = tipoProxy = eTipoProxy.Manual_NT
                    cliente.Proxy = proxy
                End If
                cliente.DownloadFile(url, temporal)
            End Using
            IO.File.Copy(temporal, destino, True)
            Return True
        Catch ex As Exception
            Return False
        Finally
            IO.File.Delete(temporal)
        End Try
    End Function

End Class
