''' <summary>
''' Holds a display text and a key string; ToString returns only the text, never the key.
''' </summary>
Public Class cItem
    Public Texto As String
    Public Clave As String

    Public Sub New(ByVal strTexto As String, ByVal strClave As String)
        Texto = strTexto
        Clave = strClave
    End Sub

    Public Overrides Function ToString() As String
        Return Texto
    End Function
End Class
