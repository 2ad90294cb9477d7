' Stand-in for the author's library tjUtilPack: the languages of the publications and their codes.

Public Class cIdiomas

    ''' <summary>The languages; the names without accents are the same languages.</summary>
    Public Enum eIdioma
        Español = 0
        Inglés = 1
        Ingles = 1
        Italiano = 2
        Portugués = 3
        Portugues = 3
        Francés = 4
        Frances = 4
        Alemán = 5
        Aleman = 5
        Bulgaro = 6
        Checo = 7
        Danés = 8
        Finalandés = 9
        Holandés = 10
        Holandes = 10
        Húngaro = 11
        Noruego = 12
        Polaco = 13
        Ruso = 14
        Sueco = 15
        Coreano = 16
        Japonés = 17
        Portugués_Europeo = 18
        Chino_Mandarín_Simplificado = 19
        Chino_Mandarín_Tradicional = 20
        Rumano = 21
    End Enum

    Private Shared ReadOnly Claves() As String = {"S", "E", "I", "T", "F", "X", "BL", "B", "D", "FI", "O", "H", "N", "P", "U", "Z", "KO", "J", "TPO", "CHS", "CH", "M"}

    ''' <summary>The code of the language in the server's file names and in the local folders.</summary>
    Public Shared Function Clave(idioma As eIdioma) As String
        Return Claves(idioma)
    End Function

End Class
