' Stand-in for the author's library tjUtilPack: the folders and web addresses of the suite.
Imports System.IO

Public Class Ruta

    ''' <summary>The data folders under Raiz, each also a member of its own name.</summary>
    Private Shared ReadOnly Carpetas() As String = {"DatosVarios", "Temporales", "PDFRevistas", "Informes", "DatosAtlas", "Biblias", "Listas", "ListasPersonales", "MP3Revistas", "MP3Libros", "MP3Dramas", "MP3Musica", "MP3Biblia", "MP3Listas"}

    ''' <summary>Folder of the running program, without a trailing separator.</summary>
    Public Shared ReadOnly Property Raiz As String
        Get
            Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
        End Get
    End Property

    ''' <summary>Makes Raiz and every data folder.</summary>
    Public Shared Sub CrearRutas()
        Directory.CreateDirectory(Raiz)
        For Each nombre As String In Carpetas
            Carpeta(nombre)
        Next
    End Sub

    Public Shared ReadOnly Property DatosVarios As String
        Get
            Return Carpeta("DatosVarios")
        End Get
    End Property

    Public Shared ReadOnly Property Temporales As String
        Get
            Return Carpeta("Temporales")
        End Get
    End Property

    Public Shared ReadOnly Property PDFRevistas As String
        Get
            Return Carpeta("PDFRevistas")
        End Get
    End Property

    Public Shared ReadOnly Property Informes As String
        Get
            Return Carpeta("Informes")
        End Get
    End Property

    Public Shared ReadOnly Property DatosAtlas As String
        Get
            Return Carpeta("DatosAtlas")
        End Get
    End Property

    Public Shared ReadOnly Property Biblias As String
        Get
            Return Carpeta("Biblias")
        End Get
    End Property

    Public Shared ReadOnly Property Listas As String
        Get
            Return Carpeta("Listas")
        End Get
    End Property

    Public Shared ReadOnly Property ListasPersonales As String
        Get
            Return Carpeta("ListasPersonales")
        End Get
    End Property

    Public Shared ReadOnly Property MP3Revistas As String
        Get
            Return Carpeta("MP3Revistas")
        End Get
    End Property

    Public Shared ReadOnly Property MP3Libros As String
        Get
            Return Carpeta("MP3Libros")
        End Get
    End Property

    Public Shared ReadOnly Property MP3Dramas As String
        Get
            Return Carpeta("MP3Dramas")
        End Get
    End Property

    Public Shared ReadOnly Property MP3Musica As String
        Get
            Return Carpeta("MP3Musica")
        End Get
    End Property

    Public Shared ReadOnly Property MP3Biblia As String
        Get
            Return Carpeta("MP3Biblia")
        End Get
    End Property

    Public Shared ReadOnly Property MP3Listas As String
        Get
            Return Carpeta("MP3Listas")
        End Get
    End Property

    ''' <summary>Base of the web addresses: TJUTILPACK_WEB, else http://localhost:8080.</summary>
    Public Shared ReadOnly Property Web As String
        Get
            Dim base As String = Environment.GetEnvironmentVariable("TJUTILPACK_WEB")
            If String.IsNullOrEmpty(base) Then base = "http://localhost:8080"
            Return base.TrimEnd("/"c)
        End Get
    End Property

    ''' <summary>Where the weekly lists of texts are downloaded from: Web/listas.</summary>
    Public Shared ReadOnly Property WebDescargaLista As String
        Get
            Return Web & "/listas"
        End Get
    End Property

    ''' <summary>The second place for the weekly lists: Web/listas2.</summary>
    Public Shared ReadOnly Property WebDescargaListaAlternativa As String
        Get
            Return Web & "/listas2"
        End Get
    End Property

    ''' <summary>Where the updater's catalogue descargas.txt is: Web/update.</summary>
    Public Shared ReadOnly Property WebDescargaUpdate As String
        Get
            Return Web & "/update"
        End Get
    End Property

    ''' <summary>A data folder under Raiz, made when it is missing.</summary>
    Private Shared Function Carpeta(nombre As String) As String
        Dim ruta As String = Path.Combine(Raiz, nombre)
        Directory.CreateDirectory(ruta)
        Return ruta
    End Function

End Class
