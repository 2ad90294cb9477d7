'Una publicacion o fichero del catalogo que se puede descargar
Public Class cItemLista
    Implements IComparable(Of cItemLista)

    Public Clave As String
    Public Descripcion As String
    'Nombre del fichero en el servidor y en Temporales
    Public Fichero As String
    'Carpeta del servidor, se le añade el fichero
    Public Url As String
    Public Idioma As String
    Public Tamaño As Long
    'Carpeta donde queda el fichero o su contenido
    Public RutaLocal As String
    Public MD5 As String

    Public Sub New(ByVal Clave As String, ByVal Descripcion As String, ByVal Fichero As String, ByVal Url As String, ByVal Idioma As String, ByVal Tamaño As Long, ByVal RutaLocal As String, ByVal MD5 As String)
        Me.Clave = Clave
        Me.Descripcion = Descripcion
        Me.Fichero = Fichero
        Me.Url = Url
        Me.Idioma = Idioma
        Me.Tamaño = Tamaño
        Me.RutaLocal = RutaLocal
        Me.MD5 = MD5
    End Sub

    'Por clave: publicacion y mes
    Public Function CompareTo(ByVal otro As cItemLista) As Integer Implements IComparable(Of cItemLista).CompareTo
        Return String.Compare(Clave, otro.Clave, StringComparison.Ordinal)
    End Function

End Class
