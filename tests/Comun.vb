Imports System.Net
Imports System.Reflection

''' <summary>What the tests of every program share: reaching a form's private handlers and answering its modal dialogs.</summary>
Public Module Comun

    ''' <summary>Runs accion on the first open form whose type or title is nombre once it shows up (for modal dialogs).</summary>
    Public Sub AlAbrir(nombre As String, accion As Action(Of Form))
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If (f.GetType.Name = nombre OrElse f.Text = nombre) AndAlso f.Visible Then
                                           reloj.Stop()
                                           accion(f)
                                           Return
                                       End If
                                   Next
                               End Sub
        reloj.Start()
    End Sub

    Public Sub AlAbrir(Of T As Form)(accion As Action(Of T))
        AlAbrir(GetType(T).Name, Sub(f) accion(CType(f, T)))
    End Sub

    ''' <summary>Answers the next message box.</summary>
    Public Sub Responder(respuesta As DialogResult)
        AlAbrir("MessageBoxForm", Sub(m) m.DialogResult = respuesta)
    End Sub

    ''' <summary>Runs accion, answering the message box that it shows with OK; returns that message.</summary>
    Public Function Aviso(accion As Action) As String
        Dim texto As String = Nothing
        AlAbrir("MessageBoxForm", Sub(m)
                                      texto = CStr(m.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m))
                                      m.DialogResult = DialogResult.OK
                                  End Sub)
        accion()
        Return texto
    End Function

    ''' <summary>Calls a method that the object keeps private, such as a form's handler.</summary>
    Public Sub Llamar(obj As Object, metodo As String, ParamArray args() As Object)
        obj.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(obj, args)
    End Sub

    ''' <summary>The title of the About box that mostrar opens; the box is closed again.</summary>
    Public Function TituloAcercaDe(mostrar As Action) As String
        Dim titulo As String = Nothing
        AlAbrir("frmAcercaDe", Sub(a)
                                   titulo = a.Text
                                   a.Close()
                               End Sub)
        mostrar()
        Return titulo
    End Function

    ''' <summary>
    ''' Starts a program twice through its Main: the first time its window (type ventana) is put at sitio and closed;
    ''' returns where the second start shows it.
    ''' </summary>
    Public Function SitioTrasDosArranques(ventana As String, main As Action, sitio As Rectangle) As Rectangle
        Dim visto As Rectangle
        AlAbrir(ventana, Sub(f)
                             f.Bounds = sitio
                             f.Close()
                         End Sub)
        main()
        AlAbrir(ventana, Sub(f)
                             visto = f.Bounds
                             f.Close()
                         End Sub)
        main()
        Return visto
    End Function

    Public Function Ctl(Of T As Control)(f As Control, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True)(0), T)
    End Function

End Module

''' <summary>
''' A web stand-in on this machine for one test: serves Ficheros (path, content), answering ranges so that
''' downloads can resume; TJUTILPACK_WEB points the programs at it.
''' </summary>
Public Class ServidorWeb
    Implements IDisposable

    Public ReadOnly Ficheros As New Dictionary(Of String, Byte())
    Public ReadOnly Direccion As String
    Private ReadOnly mServidor As New HttpListener

    Public Sub New()
        Direccion = "http://127.0.0.1:" & New Random().Next(20000, 40000)
        mServidor.Prefixes.Add(Direccion & "/")
        mServidor.Start()
        Environment.SetEnvironmentVariable("TJUTILPACK_WEB", Direccion)
        Threading.Tasks.Task.Run(AddressOf Servir)
    End Sub

    Public Sub Poner(ruta As String, texto As String)
        Ficheros(ruta) = Text.Encoding.UTF8.GetBytes(texto)
    End Sub

    Private Sub Servir()
        While mServidor.IsListening
            Try
                Dim peticion As HttpListenerContext = mServidor.GetContext()
                Dim datos() As Byte = Nothing
                If Not Ficheros.TryGetValue(peticion.Request.Url.AbsolutePath, datos) Then
                    peticion.Response.StatusCode = 404
                Else
                    Dim desde As Integer = 0
                    Dim rango As String = peticion.Request.Headers("Range")
                    If rango IsNot Nothing Then
                        desde = CInt(rango.Replace("bytes=", "").Split("-"c)(0))
                        peticion.Response.StatusCode = 206
                    End If
                    peticion.Response.ContentLength64 = datos.Length - desde
                    peticion.Response.OutputStream.Write(datos, desde, datos.Length - desde)
                End If
                peticion.Response.Close()
            Catch ex As Exception
            End Try
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mServidor.Stop()
    End Sub

End Class
