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

    ''' <summary>The caption of WT Library's command that extracts the texts of a list, in its language.</summary>
    Public Shared Function CadenaExtraerTextos(idioma As eIdioma) As String
        Select Case idioma
            Case eIdioma.Inglés : Return "Extract Texts"
            Case eIdioma.Francés : Return "Extraire les textes"
            Case eIdioma.Portugués : Return "Extrair textos"
            Case eIdioma.Alemán : Return "Texte extrahieren"
            Case eIdioma.Italiano : Return "Estrai testi"
            Case eIdioma.Holandés : Return "Teksten extraheren"
            Case eIdioma.Rumano : Return "Extrage textele"
            Case Else : Return "Extraer textos"
        End Select
    End Function

    ''' <summary>The caption of WT Library's "select and paste" command, in its language.</summary>
    Public Shared Function CadenaSeleccionarYPegar(idioma As eIdioma) As String
        Select Case idioma
            Case eIdioma.Inglés : Return "Select and Paste"
            Case eIdioma.Francés : Return "Sélectionner et coller"
            Case eIdioma.Portugués : Return "Selecionar e colar"
            Case eIdioma.Alemán : Return "Auswählen und einfügen"
            Case eIdioma.Italiano : Return "Seleziona e incolla"
            Case eIdioma.Holandés : Return "Selecteren en plakken"
            Case eIdioma.Rumano : Return "Selectează și lipește"
            Case Else : Return "Seleccionar y pegar"
        End Select
    End Function

End Class
