Imports System.Collections.Specialized, System.Xml, System.IO

Public Class SettingsBase
    Inherits NameValueCollection

    Private mPath As String
    ''' <summary>
    ''' Gets or sets the file path the settings are loaded/saved to
    ''' </summary>
    Public Property Path() As String
        Get
            Return mPath
        End Get
        Set(ByVal value As String)
            mPath = value
        End Set
    End Property

    ''' <summary>Constructor</summary>
    ''' <param name="path">filename to load/save to</param>
    Sub New(ByVal path As String)
        Me.mPath = path
    End Sub

    ''' <summary>
    ''' Loads the settings from file to the collection
    ''' </summary>
    ''' <remarks>if file not found, a blank file will be created</remarks>
    Sub Load()
        If Not File.Exists(mPath) Then
            'ensure we are actually creating a blank file
            Save()
        End If
        Dim doc As New XmlDocument
        doc.XmlResolver = Nothing
        doc.Load(mPath)
        Dim root As XmlElement = doc.DocumentElement

        For Each node As XmlNode In root.ChildNodes.Item(0).ChildNodes
            Me.Set(node.Attributes("key").Value, node.InnerText)
        Next
    End Sub

    ''' <summary>
    ''' Save the settings from the collection to the file
    ''' </summary>
    Sub Save()
        Dim doc As New XmlDocument
        Dim mainNode As XmlNode = doc.CreateNode(XmlNodeType.Element, "configuration", String.Empty)
        doc.AppendChild(mainNode)

        Dim appSettingNode As XmlNode = doc.CreateNode(XmlNodeType.Element, "appSettings", String.Empty)
        mainNode.AppendChild(appSettingNode)

        Dim attrib As XmlAttribute

        For Each s As String In Keys
            mainNode = doc.CreateNode(XmlNodeType.Element, "add", String.Empty)

            attrib = doc.CreateNode(XmlNodeType.Attribute, "key", String.Empty)
            attrib.Value = s
            mainNode.InnerText = Me(s)
            mainNode.Attributes.Append(attrib)

            appSettingNode.AppendChild(mainNode)
        Next

        doc.Save(mPath)
    End Sub

    Function FileExists() As Boolean
        If File.Exists(mPath) Then
            Return True
        End If
        Return False
    End Function

End Class
