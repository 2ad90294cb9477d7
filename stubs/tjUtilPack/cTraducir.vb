' Stand-in for the author's library tjUtilPack: the texts of a program in the user's language.
' A language file (e.g. Espanol.lng) holds one text a line:  key=text
Imports System.IO

Public Class cTraducir

    Public Shared g_obj As cTraducir

    Private m_Fichero As String
    Private ReadOnly m_Textos As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>The language file; setting it reads its texts (none when it is missing).</summary>
    Public Property FicheroLng As String
        Get
            Return m_Fichero
        End Get
        Set(value As String)
            m_Fichero = value
            m_Textos.Clear()
            If Not File.Exists(value) Then Return
            For Each linea As String In File.ReadAllLines(value, Text.Encoding.UTF8)
                Dim igual As Integer = linea.IndexOf("="c)
                If igual > 0 Then m_Textos(linea.Substring(0, igual).Trim) = linea.Substring(igual + 1)
            Next
        End Set
    End Property

    ''' <summary>The text of the key in the language file, else porDefecto.</summary>
    Public Function Traducir(clave As String, porDefecto As String) As String
        Dim texto As String = Nothing
        If m_Textos.TryGetValue(clave, texto) Then Return texto
        Return porDefecto
    End Function

End Class
