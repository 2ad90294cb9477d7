''' <summary>
''' Holds a text and a value; ToString returns only the text, for display.
''' </summary>
Public Class ListItem
    Public Texto As String
    Public Valor As String

    Public Sub New(ByVal text As String, ByVal val As String)
        Texto = text
        Valor = val
    End Sub

    Public Overrides Function ToString() As String
        Return Texto
    End Function
End Class
