' Keeps the menu's settings as string key/value pairs saved in an XML file, with typed properties
' over them. Settings picks the file path and loads the file when it exists. It then gives a
' default to any key still missing, so saved values win over defaults. SettingsBase does the file
' work: Save writes every key under configuration/appSettings as add elements, and Load reads the
' root's first child back, so the two must keep the same layout.
Imports System.Collections.Specialized
Imports System.Xml

''' <summary>
''' Typed view over the inherited string collection. Each getter converts the stored text to its
''' type, so a value edited in the file that does not convert raises an exception when read.
''' </summary>
Public Class Settings
    Inherits SettingsBase

    Public Shared MyConfiguracion As Settings
    Public Sub New()
        MyBase.New(IO.Path.Combine(tjUtilPack.Ruta.Raiz, "ConfigMenu.xml"))
        If FileExists() Then
            Load()
        End If
        ' Runs after Load so that only keys the file did not supply get a default.
        InicializarPorDefecto()

    End Sub

    ''' <summary>
    ''' Adds a default only when the indexer returns Nothing, meaning the key is absent.
    ''' NameValueCollection.Add on an existing key would append a second comma-separated value
    ''' rather than replace it, so the check keeps each of these keys single-valued. Values are
    ''' stored as text: Width 200 becomes "200" and False becomes "False".
    ''' </summary>
    Public Sub InicializarPorDefecto()

        If Me("IniciarWindows") Is Nothing Then Me.Add("IniciarWindows", False)
        If Me("IniciarMinimizado") Is Nothing Then Me.Add("IniciarMinimizado", False)
        If Me("MinimizarAlEjecutarPrograma") Is Nothing Then Me.Add("MinimizarAlEjecutarPrograma", False)
        If Me("Top") Is Nothing Then Me.Add("Top", 100)
        If Me("Left") Is Nothing Then Me.Add("Left", 100)
        If Me("Height") Is Nothing Then Me.Add("Height", 200)
        If Me("Width") Is Nothing Then Me.Add("Width", 200)
        If Me("Fijar") Is Nothing Then Me.Add("Fijar", False)
        If Me("Opacidad") Is Nothing Then Me.Add("Opacidad", 100)
        If Me("Imagen") Is Nothing Then Me.Add("Imagen", "")
        If Me("TratamientoImagen") Is Nothing Then Me.Add("TratamientoImagen", 0)
        ' The colour is stored as its Win32 integer, the form the ColorFondo getter turns back
        ' into a Color.
        If Me("ColorFondo") Is Nothing Then Me.Add("ColorFondo", ColorTranslator.ToWin32(System.Drawing.Color.White))
        If Me("SiempreVisible") Is Nothing Then Me.Add("SiempreVisible", False)
        If Me("BotonAncho") Is Nothing Then Me.Add("BotonAncho", 70)
        If Me("BotonAlto") Is Nothing Then Me.Add("BotonAlto", 60)
        If Me("BotonSoloImagen") Is Nothing Then Me.Add("BotonSoloImagen", False)
        If Me("BotonSinBorde") Is Nothing Then Me.Add("BotonSinBorde", False)

    End Sub

    Public Property IniciarWindows() As Boolean
        Get
            Return Me("IniciarWindows")
        End Get
        Set(ByVal value As Boolean)
            Me("IniciarWindows") = value
        End Set
    End Property

    Public Property IniciarMinimizado() As Boolean
        Get
            Return Me("IniciarMinimizado")
        End Get
        Set(ByVal value As Boolean)
            Me("IniciarMinimizado") = value
        End Set
    End Property

    Public Property MinimizarAlEjecutarPrograma() As Boolean
        Get
            Return Me("MinimizarAlEjecutarPrograma")
        End Get
        Set(ByVal value As Boolean)
            Me("MinimizarAlEjecutarPrograma") = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the Win32 integer as text, and the getter converts that text back to an
    ''' integer before FromWin32 rebuilds the Color.
    ''' </summary>
    Public Property ColorFondo() As Drawing.Color
        Get
            Return ColorTranslator.FromWin32(Me("ColorFondo"))
        End Get
        Set(ByVal value As Drawing.Color)
            Me("ColorFondo") = ColorTranslator.ToWin32(value)
        End Set
    End Property

    Public Property SiempreVisible() As Boolean
        Get
            Return Me("SiempreVisible")
        End Get
        Set(ByVal value As Boolean)
            Me("SiempreVisible") = value
        End Set
    End Property

    Public Property Fijar() As Boolean
        Get
            Return Me("Fijar")
        End Get
        Set(ByVal value As Boolean)
            Me("Fijar") = value
        End Set
    End Property

    Public Property Opacidad() As Integer
        Get
            Return Me("Opacidad")
        End Get
        Set(ByVal value As Integer)
            Me("Opacidad") = value
        End Set
    End Property

    Public Property TratamientoImagen() As Integer
        Get
            Return Me("TratamientoImagen")
        End Get
        Set(ByVal value As Integer)
            Me("TratamientoImagen") = value
        End Set
    End Property

    Public Property Imagen() As String
        Get
            Return Me("Imagen")
        End Get
        Set(ByVal value As String)
            Me("Imagen") = value
        End Set
    End Property

    Public Property BotonAncho() As Integer
        Get
            Return Me("BotonAncho")
        End Get
        Set(ByVal value As Integer)
            Me("BotonAncho") = value
        End Set
    End Property

    Public Property BotonAlto() As Integer
        Get
            Return Me("BotonAlto")
        End Get
        Set(ByVal value As Integer)
            Me("BotonAlto") = value
        End Set
    End Property

    Public Property BotonSoloImagen() As Boolean
        Get
            Return Me("BotonSoloImagen")
        End Get
        Set(ByVal value As Boolean)
            Me("BotonSoloImagen") = value
        End Set
    End Property

    Public Property BotonSinBorde() As Boolean
        Get
            Return Me("BotonSinBorde")
        End Get
        Set(ByVal value As Boolean)
            Me("BotonSinBorde") = value
        End Set
    End Property

    Public Property Top() As Integer
        Get
            Return Me("Top")
        End Get
        Set(ByVal value As Integer)
            Me("Top") = value
        End Set
    End Property

    Public Property Left() As Integer
        Get
            Return Me("Left")
        End Get
        Set(ByVal value As Integer)
            Me("Left") = value
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return Me("Height")
        End Get
        Set(ByVal value As Integer)
            Me("Height") = value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return Me("Width")
        End Get
        Set(ByVal value As Integer)
            Me("Width") = value
        End Set
    End Property

End Class

''' <summary>
''' Holds the file path and the XML persistence for a NameValueCollection. The constructor only
''' stores the path, so callers choose when Load and Save run.
''' </summary>
Public Class SettingsBase
    Inherits NameValueCollection

    Private mPath As String
    Public Sub New(ByVal path As String)
        mPath = path
    End Sub

    Public Property Path() As String
        Get
            Return mPath
        End Get
        Set(ByVal value As String)
            mPath = value
        End Set
    End Property

    ''' <summary>
    ''' Expects the root element to have a first child whose children each carry a key attribute, as
    ''' Save writes them. A missing file is first created by Save from the current contents, so the
    ''' load that follows reads those same keys back.
    ''' </summary>
    Public Sub Load()
        If Not IO.File.Exists(mPath) Then
            Save()
        End If
        Dim xmlDoc As New XmlDocument
        ' Turns off resolution of external resources the XML may reference.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(mPath)

        Dim rootnode As XmlElement
        Dim mapList As XmlNodeList

        rootnode = xmlDoc.DocumentElement
        mapList = (rootnode.ChildNodes.Item(0)).ChildNodes

        Dim mpNode As XmlNode


        ' Set replaces rather than appends, so a key repeated in the file ends with its last
        ' value. Keys already in the collection but absent from the file are kept.
        For Each mpNode In mapList
            Me.Set(mpNode.Attributes("key").Value, mpNode.InnerText)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the whole document from the collection and overwrites the file at mPath.
    ''' </summary>
    Public Sub Save()
        Dim Attrb As XmlAttribute
        Dim xmlDoc As New XmlDocument
        Dim xmlNode As XmlNode

        xmlNode = xmlDoc.CreateNode(XmlNodeType.Element, "configuration", String.Empty)
        xmlDoc.AppendChild(xmlNode)

        Dim appSettingsNode As XmlNode = xmlDoc.CreateNode(XmlNodeType.Element, "appSettings", String.Empty)
        xmlNode.AppendChild(appSettingsNode)

        Dim key As String
        For Each key In Me.Keys
            xmlNode = xmlDoc.CreateNode(XmlNodeType.Element, "add", String.Empty)
            Attrb = xmlDoc.CreateNode(XmlNodeType.Attribute, "key", String.Empty)
            Attrb.Value = key
            ' The value goes into the element text, which is where Load reads it with InnerText.
            xmlNode.InnerText = Me(key)
            xmlNode.Attributes.Append(Attrb)
            appSettingsNode.AppendChild(xmlNode)
        Next
        xmlDoc.Save(mPath)

    End Sub

    Public Function FileExists() As Boolean
        Return IO.File.Exists(mPath)
    End Function

End Class
