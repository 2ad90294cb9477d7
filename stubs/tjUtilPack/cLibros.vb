' Stand-in for the author's library tjUtilPack: the 66 books of the bible, their names and chapters.
Imports System.IO

Public Class cLibros

    Public Class cLibro
        Public ReadOnly Numero As Integer
        Public ReadOnly Capitulos As Integer

        Friend Sub New(numero As Integer, capitulos As Integer)
            Me.Numero = numero
            Me.Capitulos = capitulos
        End Sub

        ''' <summary>The book's name in the language (Spanish when none is given, or the language has no names here).</summary>
        Public Function NombreLargo(Optional idioma As cIdiomas.eIdioma = cIdiomas.eIdioma.Español) As String
            Dim lista() As String = Nothing
            If Not Nombres.TryGetValue(idioma, lista) Then lista = Nombres(cIdiomas.eIdioma.Español)
            Return lista(Numero - 1)
        End Function

        ''' <summary>The name shortened to its first three letters and a point ("1 Sam."), the number kept.</summary>
        Public Function NombreCorto(Optional idioma As cIdiomas.eIdioma = cIdiomas.eIdioma.Español) As String
            Dim nombre As String = NombreLargo(idioma)
            Dim espacio As Integer = If(Char.IsDigit(nombre(0)), nombre.IndexOf(" "c) + 1, 0)
            If nombre.Length - espacio <= 4 Then Return nombre
            Return nombre.Substring(0, espacio + 3) & "."
        End Function
    End Class

    ''' <summary>The names of the books in the languages the programs offer.</summary>
    Private Shared ReadOnly Nombres As New Dictionary(Of cIdiomas.eIdioma, String()) From {
        {cIdiomas.eIdioma.Español, "Génesis|Éxodo|Levítico|Números|Deuteronomio|Josué|Jueces|Rut|1 Samuel|2 Samuel|1 Reyes|2 Reyes|1 Crónicas|2 Crónicas|Esdras|Nehemías|Ester|Job|Salmos|Proverbios|Eclesiastés|El Cantar de los Cantares|Isaías|Jeremías|Lamentaciones|Ezequiel|Daniel|Oseas|Joel|Amós|Abdías|Jonás|Miqueas|Nahúm|Habacuc|Sofonías|Ageo|Zacarías|Malaquías|Mateo|Marcos|Lucas|Juan|Hechos|Romanos|1 Corintios|2 Corintios|Gálatas|Efesios|Filipenses|Colosenses|1 Tesalonicenses|2 Tesalonicenses|1 Timoteo|2 Timoteo|Tito|Filemón|Hebreos|Santiago|1 Pedro|2 Pedro|1 Juan|2 Juan|3 Juan|Judas|Revelación".Split("|"c)},
        {cIdiomas.eIdioma.Ingles, "Genesis|Exodus|Leviticus|Numbers|Deuteronomy|Joshua|Judges|Ruth|1 Samuel|2 Samuel|1 Kings|2 Kings|1 Chronicles|2 Chronicles|Ezra|Nehemiah|Esther|Job|Psalms|Proverbs|Ecclesiastes|Song of Solomon|Isaiah|Jeremiah|Lamentations|Ezekiel|Daniel|Hosea|Joel|Amos|Obadiah|Jonah|Micah|Nahum|Habakkuk|Zephaniah|Haggai|Zechariah|Malachi|Matthew|Mark|Luke|John|Acts|Romans|1 Corinthians|2 Corinthians|Galatians|Ephesians|Philippians|Colossians|1 Thessalonians|2 Thessalonians|1 Timothy|2 Timothy|Titus|Philemon|Hebrews|James|1 Peter|2 Peter|1 John|2 John|3 John|Jude|Revelation".Split("|"c)},
        {cIdiomas.eIdioma.Frances, "Genèse|Exode|Lévitique|Nombres|Deutéronome|Josué|Juges|Ruth|1 Samuel|2 Samuel|1 Rois|2 Rois|1 Chroniques|2 Chroniques|Esdras|Néhémie|Esther|Job|Psaumes|Proverbes|Ecclésiaste|Chant de Salomon|Isaïe|Jérémie|Lamentations|Ézékiel|Daniel|Osée|Joël|Amos|Abdias|Jonas|Michée|Nahum|Habacuc|Sophonie|Aggée|Zacharie|Malachie|Matthieu|Marc|Luc|Jean|Actes|Romains|1 Corinthiens|2 Corinthiens|Galates|Éphésiens|Philippiens|Colossiens|1 Thessaloniciens|2 Thessaloniciens|1 Timothée|2 Timothée|Tite|Philémon|Hébreux|Jacques|1 Pierre|2 Pierre|1 Jean|2 Jean|3 Jean|Jude|Révélation".Split("|"c)},
        {cIdiomas.eIdioma.Portugues, "Gênesis|Êxodo|Levítico|Números|Deuteronômio|Josué|Juízes|Rute|1 Samuel|2 Samuel|1 Reis|2 Reis|1 Crônicas|2 Crônicas|Esdras|Neemias|Ester|Jó|Salmos|Provérbios|Eclesiastes|Cântico de Salomão|Isaías|Jeremias|Lamentações|Ezequiel|Daniel|Oseias|Joel|Amós|Obadias|Jonas|Miqueias|Naum|Habacuque|Sofonias|Ageu|Zacarias|Malaquias|Mateus|Marcos|Lucas|João|Atos|Romanos|1 Coríntios|2 Coríntios|Gálatas|Efésios|Filipenses|Colossenses|1 Tessalonicenses|2 Tessalonicenses|1 Timóteo|2 Timóteo|Tito|Filêmon|Hebreus|Tiago|1 Pedro|2 Pedro|1 João|2 João|3 João|Judas|Apocalipse".Split("|"c)},
        {cIdiomas.eIdioma.Aleman, "1. Mose|2. Mose|3. Mose|4. Mose|5. Mose|Josua|Richter|Ruth|1. Samuel|2. Samuel|1. Könige|2. Könige|1. Chronika|2. Chronika|Esra|Nehemia|Esther|Hiob|Psalm|Sprüche|Prediger|Hohes Lied|Jesaja|Jeremia|Klagelieder|Hesekiel|Daniel|Hosea|Joel|Amos|Obadja|Jona|Micha|Nahum|Habakuk|Zephanja|Haggai|Sacharja|Maleachi|Matthäus|Markus|Lukas|Johannes|Apostelgeschichte|Römer|1. Korinther|2. Korinther|Galater|Epheser|Philipper|Kolosser|1. Thessalonicher|2. Thessalonicher|1. Timotheus|2. Timotheus|Titus|Philemon|Hebräer|Jakobus|1. Petrus|2. Petrus|1. Johannes|2. Johannes|3. Johannes|Judas|Offenbarung".Split("|"c)},
        {cIdiomas.eIdioma.Italiano, "Genesi|Esodo|Levitico|Numeri|Deuteronomio|Giosuè|Giudici|Rut|1 Samuele|2 Samuele|1 Re|2 Re|1 Cronache|2 Cronache|Esdra|Neemia|Ester|Giobbe|Salmi|Proverbi|Ecclesiaste|Cantico dei Cantici|Isaia|Geremia|Lamentazioni|Ezechiele|Daniele|Osea|Gioele|Amos|Abdia|Giona|Michea|Naum|Abacuc|Sofonia|Aggeo|Zaccaria|Malachia|Matteo|Marco|Luca|Giovanni|Atti|Romani|1 Corinti|2 Corinti|Galati|Efesini|Filippesi|Colossesi|1 Tessalonicesi|2 Tessalonicesi|1 Timoteo|2 Timoteo|Tito|Filemone|Ebrei|Giacomo|1 Pietro|2 Pietro|1 Giovanni|2 Giovanni|3 Giovanni|Giuda|Rivelazione".Split("|"c)},
        {cIdiomas.eIdioma.Holandes, "Genesis|Exodus|Leviticus|Numeri|Deuteronomium|Jozua|Rechters|Ruth|1 Samuël|2 Samuël|1 Koningen|2 Koningen|1 Kronieken|2 Kronieken|Ezra|Nehemia|Esther|Job|Psalmen|Spreuken|Prediker|Hooglied|Jesaja|Jeremia|Klaagliederen|Ezechiël|Daniël|Hosea|Joël|Amos|Obadja|Jona|Micha|Nahum|Habakuk|Zefanja|Haggai|Zacharia|Maleachi|Mattheüs|Markus|Lukas|Johannes|Handelingen|Romeinen|1 Korinthiërs|2 Korinthiërs|Galaten|Efeziërs|Filippenzen|Kolossenzen|1 Thessalonicenzen|2 Thessalonicenzen|1 Timotheüs|2 Timotheüs|Titus|Filemon|Hebreeën|Jakobus|1 Petrus|2 Petrus|1 Johannes|2 Johannes|3 Johannes|Judas|Openbaring".Split("|"c)},
        {cIdiomas.eIdioma.Rumano, "Geneza|Exodul|Leviticul|Numerele|Deuteronomul|Iosua|Judecătorii|Rut|1 Samuel|2 Samuel|1 Regi|2 Regi|1 Cronici|2 Cronici|Ezra|Neemia|Estera|Iov|Psalmii|Proverbele|Eclesiastul|Cântarea cântărilor|Isaia|Ieremia|Plângerile|Ezechiel|Daniel|Osea|Ioel|Amos|Obadia|Iona|Mica|Naum|Habacuc|Țefania|Hagai|Zaharia|Maleahi|Matei|Marcu|Luca|Ioan|Faptele|Romani|1 Corinteni|2 Corinteni|Galateni|Efeseni|Filipeni|Coloseni|1 Tesaloniceni|2 Tesaloniceni|1 Timotei|2 Timotei|Tit|Filimon|Evrei|Iacov|1 Petru|2 Petru|1 Ioan|2 Ioan|3 Ioan|Iuda|Revelația".Split("|"c)}
    }

    Private Shared ReadOnly NumeroCapitulos() As Integer = {
        50, 40, 27, 36, 34, 24, 21, 4, 31, 24, 22, 25, 29, 36, 10, 13, 10, 42, 150, 31,
        12, 8, 66, 52, 5, 48, 12, 14, 3, 9, 1, 4, 7, 3, 3, 3, 2, 14, 4, 28,
        16, 24, 21, 28, 16, 16, 13, 6, 6, 4, 4, 5, 3, 6, 4, 3, 1, 13, 5, 5,
        3, 5, 1, 1, 1, 22}

    ''' <summary>The book by its number, 1 (Génesis) to 66.</summary>
    Public Function Libro(numero As Integer) As cLibro
        Return New cLibro(numero, NumeroCapitulos(numero - 1))
    End Function

    ''' <summary>
    ''' The text of a list of texts in a language: its headings (67) and comments (00) as they are, and each
    ''' reference (BBccc:verses) as "name chapter:verses", a line each; with abreviado the short names.
    ''' </summary>
    Public Function CrearLista(fichero As String, abreviado As Boolean, idioma As cIdiomas.eIdioma) As String
        Dim lineas As New List(Of String)
        If Not File.Exists(fichero) Then Return ""
        For Each linea As String In File.ReadAllLines(fichero)
            Dim numero As Integer
            If linea.Length <= 2 OrElse Not Integer.TryParse(linea.Substring(0, 2), numero) Then Continue For
            If numero < 1 OrElse numero > 66 Then
                lineas.Add(linea.Substring(2).Trim)
                Continue For
            End If
            Dim libro As cLibro = Me.Libro(numero)
            Dim nombre As String = If(abreviado, libro.NombreCorto(idioma), libro.NombreLargo(idioma))
            Dim dosPuntos As Integer = linea.IndexOf(":"c)
            If dosPuntos > 0 Then
                lineas.Add(nombre & " " & CInt(Val(linea.Substring(2, dosPuntos - 2))) & ":" & linea.Substring(dosPuntos + 1).Trim)
            ElseIf libro.Capitulos = 1 Then
                lineas.Add(nombre & " " & linea.Substring(2).Trim)
            Else
                lineas.Add(nombre & " " & CInt(Val(linea.Substring(2))))
            End If
        Next
        Return String.Join(vbCrLf, lineas)
    End Function

End Class
