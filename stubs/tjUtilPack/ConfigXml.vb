' Stand-in for the author's library tjUtilPack: settings kept in an XML file of sections and keys.
'   <configuracion>
'     <seccion nombre="Form"><clave nombre="Top" valor="10" /></seccion>
'   </configuracion>
Imports System.IO
Imports System.Xml

Public Class ConfigXml

    Private ReadOnly m_Fichero As String
    Private ReadOnly m_Doc As New XmlDocument

    Public Sub New(fichero As String)
        m_Fichero = fichero
        If File.Exists(fichero) Then
            m_Doc.Load(fichero)
        Else
            m_Doc.AppendChild(m_Doc.CreateElement("configuracion"))
        End If
    End Sub

    Private Function Nodo(seccion As String, clave As String, crear As Boolean) As XmlElement
        Dim sec As XmlElement = Nothing
        For Each e As XmlElement In m_Doc.DocumentElement.SelectNodes("seccion")
            If e.GetAttribute("nombre") = seccion Then sec = e
        Next
        If sec Is Nothing Then
            If Not crear Then Return Nothing
            sec = m_Doc.CreateElement("seccion")
            sec.SetAttribute("nombre", seccion)
            m_Doc.DocumentElement.AppendChild(sec)
        End If
        For Each e As XmlElement In sec.SelectNodes("clave")
            If e.GetAttribute("nombre") = clave Then Return e
        Next
        If Not crear Then Return Nothing
        Dim nuevo As XmlElement = m_Doc.CreateElement("clave")
        nuevo.SetAttribute("nombre", clave)
        sec.AppendChild(nuevo)
        Return nuevo
    End Function

    Private Function Leer(seccion As String, clave As String) As String
        Dim e As XmlElement = Nodo(seccion, clave, False)
        If e Is Nothing Then Return Nothing
        Return e.GetAttribute("valor")
    End Function

    Public Function GetValue(seccion As String, clave As String, porDefecto As String) As String
        Dim valor As String = Leer(seccion, clave)
        If valor Is Nothing Then Return porDefecto
        Return valor
    End Function

    Public Function GetValue(seccion As String, clave As String, porDefecto As Integer) As Integer
        Dim valor As Integer
        If Integer.TryParse(Leer(seccion, clave), valor) Then Return valor
        Return porDefecto
    End Function

    Public Function GetValue(seccion As String, clave As String, porDefecto As Boolean) As Boolean
        Dim valor As Boolean
        If Boolean.TryParse(Leer(seccion, clave), valor) Then Return valor
        Return porDefecto
    End Function

    Public Sub SetKeyValue(seccion As String, clave As String, valor As Object)
        Nodo(seccion, clave, True).SetAttribute("valor", Convert.ToString(valor, Globalization.CultureInfo.InvariantCulture))
    End Sub

    Public Sub Save()
        Dim carpeta As String = Path.GetDirectoryName(m_Fichero)
        If carpeta <> "" Then Directory.CreateDirectory(carpeta)
        m_Doc.Save(m_Fichero)
    End Sub

End Class
