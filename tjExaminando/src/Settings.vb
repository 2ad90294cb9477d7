Imports System.Collections.Specialized, System.Xml, System.IO

Public Class Settings
    Inherits SettingsBase

    ''' <summary>
    ''' Shared instance; nothing in this class assigns it, so it stays Nothing until some other code
    ''' does.
    ''' </summary>
    Public Shared MyConfiguracion As Settings

    Sub New()
        ' Every instance gets the same file path, built from the folder in tjUtilPack.Ruta.Raiz.
        MyBase.New(IO.Path.Combine(tjUtilPack.Ruta.Raiz, "Settings.xml"))
    End Sub
    ''' <summary>
    ''' The two start-up flags are stored as the string "False", which the Boolean getters turn into
    ''' False through CBool. The four window bounds start at 0.
    ''' </summary>
    Sub InicializarPorDefecto()
        Me.Add("IniciarWindows", "False")
        Me.Add("IniciarMinimizado", "False")
        Me.Add("Top", 0)
        Me.Add("Left", 0)
        Me.Add("Height", 0)
        Me.Add("Width", 0)
    End Sub

    Public Property IniciarWindows() As Boolean
        Get
            ' CBool reads both kinds of stored value: the string "False" from the defaults, or a
            ' Boolean written by the setter.
            Return CBool(Me("IniciarWindows"))
        End Get
        Set(ByVal value As Boolean)
            Me("IniciarWindows") = value
        End Set
    End Property

    Public Property IniciarMinimizado() As Boolean
        Get
            Return CBool(Me("IniciarMinimizado"))
        End Get
        Set(ByVal value As Boolean)
            Me("IniciarMinimizado") = value
        End Set
    End Property

    Public Property Top() As Integer
        Get
            ' The stored value is converted to Integer on return. After the defaults, Top, Left,
            ' Height and Width each read 0.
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
