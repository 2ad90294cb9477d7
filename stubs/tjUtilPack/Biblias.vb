' Stand-in for the author's library tjUtilPack: the bible translations, their look-up and the profiles.
'
' A translation is a text file "<key>.bbl" (UTF-8) in the folder given to BibleEngine:
'   line 1:  key<TAB>name                  e.g.  RV<TAB>Reina-Valera
'   then one verse a line:  book<TAB>chapter<TAB>verse<TAB>text   (book 1-66)
' A profile is a text file "<name>.pfl" in the same folder, one translation a line in the profile's order:
'   key<TAB>checked (True/False)
Imports System.IO
Imports System.Text

Namespace Biblias

    Public Class BibleEngine

        Public Class DataBible
            Public BibliaClave As String
            Public BibliaNombre As String
            'libro*1000+capitulo -> versiculo -> texto
            Friend Capitulos As New Dictionary(Of Integer, SortedDictionary(Of Integer, String))
        End Class

        Private ReadOnly m_Ruta As String
        Private ReadOnly m_Biblias As New List(Of DataBible)

        ''' <summary>Loads every translation (*.bbl) of the folder, in the order of their file names.</summary>
        Public Sub New(rutaBiblias As String)
            m_Ruta = rutaBiblias
            If Not Directory.Exists(rutaBiblias) Then Return
            Dim ficheros() As String = Directory.GetFiles(rutaBiblias, "*.bbl")
            Array.Sort(ficheros, StringComparer.OrdinalIgnoreCase)
            For Each fichero As String In ficheros
                Dim biblia As DataBible = Leer(fichero)
                If biblia IsNot Nothing Then m_Biblias.Add(biblia)
            Next
        End Sub

        ''' <summary>One translation file; Nothing when it is empty.</summary>
        Friend Shared Function Leer(fichero As String) As DataBible
            Dim lineas() As String = File.ReadAllLines(fichero, Encoding.UTF8)
            If lineas.Length = 0 Then Return Nothing
            Dim cabecera() As String = lineas(0).Split(ControlChars.Tab)
            Dim biblia As New DataBible With {.BibliaClave = cabecera(0).Trim, .BibliaNombre = If(cabecera.Length > 1, cabecera(1).Trim, cabecera(0).Trim)}
            For n As Integer = 1 To lineas.Length - 1
                Dim campos() As String = lineas(n).Split(New Char() {ControlChars.Tab}, 4)
                Dim libro, capitulo, versiculo As Integer
                If campos.Length = 4 AndAlso Integer.TryParse(campos(0), libro) AndAlso Integer.TryParse(campos(1), capitulo) AndAlso Integer.TryParse(campos(2), versiculo) Then
                    Dim clave As Integer = libro * 1000 + capitulo
                    If Not biblia.Capitulos.ContainsKey(clave) Then biblia.Capitulos(clave) = New SortedDictionary(Of Integer, String)
                    biblia.Capitulos(clave)(versiculo) = campos(3).Trim
                End If
            Next
            Return biblia
        End Function

        Public ReadOnly Property Ruta As String
            Get
                Return m_Ruta
            End Get
        End Property

        Public ReadOnly Property Biblias As List(Of DataBible)
            Get
                Return m_Biblias
            End Get
        End Property

        ''' <summary>The translation by its 1-based number.</summary>
        Public Function Biblia(indice As Integer) As DataBible
            Return m_Biblias(indice - 1)
        End Function

        ''' <summary>
        ''' Adds to resultados the verses of one chapter: "*" is the whole chapter, else numbers and ranges
        ''' such as "1-3,5". False, and nothing added, when the translation has none of them.
        ''' </summary>
        Public Function ConsultarTexto(biblia As Integer, libro As Integer, capitulo As Integer, versiculos As String, resultados As cResultados) As Boolean
            Return Consultar(Me.Biblia(biblia), libro, capitulo, versiculos, resultados)
        End Function

        Friend Shared Function Consultar(datos As DataBible, libro As Integer, capitulo As Integer, versiculos As String, resultados As cResultados) As Boolean
            Dim textos As SortedDictionary(Of Integer, String) = Nothing
            If Not datos.Capitulos.TryGetValue(libro * 1000 + capitulo, textos) Then Return False
            Dim resultado As New cResultados.cResultado(datos, libro, capitulo)
            For Each par As KeyValuePair(Of Integer, String) In textos
                If versiculos.Trim = "*" OrElse Contiene(versiculos, par.Key) Then resultado.Versiculos.Add(par)
            Next
            If resultado.Versiculos.Count = 0 Then Return False
            resultados.ListaTextos.Add(resultado)
            Return True
        End Function

        ''' <summary>Whether the verse number is within an expression such as "1-3,5".</summary>
        Private Shared Function Contiene(expresion As String, versiculo As Integer) As Boolean
            For Each parte As String In expresion.Split(","c, ";"c)
                Dim limites() As String = parte.Split("-"c)
                Dim desde, hasta As Integer
                If Not Integer.TryParse(Numero(limites(0)), desde) Then Continue For
                hasta = desde
                If limites.Length > 1 AndAlso Not Integer.TryParse(Numero(limites(1)), hasta) Then hasta = desde
                If versiculo >= desde AndAlso versiculo <= hasta Then Return True
            Next
            Return False
        End Function

        Private Shared Function Numero(texto As String) As String
            Return New String(texto.Trim.TakeWhile(Function(c) Char.IsDigit(c)).ToArray())
        End Function

        ''' <summary>Adds one result for each verse of the translation that holds texto, without regard to case.</summary>
        Public Function Concordancia(biblia As Integer, texto As String, resultados As cResultados) As Boolean
            Dim datos As DataBible = Me.Biblia(biblia)
            For Each capitulo As KeyValuePair(Of Integer, SortedDictionary(Of Integer, String)) In datos.Capitulos.OrderBy(Function(c) c.Key)
                For Each par As KeyValuePair(Of Integer, String) In capitulo.Value
                    If par.Value.IndexOf(texto, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                        Dim resultado As New cResultados.cResultado(datos, capitulo.Key \ 1000, capitulo.Key Mod 1000)
                        resultado.Versiculos.Add(par)
                        resultados.ListaTextos.Add(resultado)
                    End If
                Next
            Next
            Return resultados.ListaTextos.Count > 0
        End Function

    End Class

    ''' <summary>
    ''' The online bible of one language: the web stand-in serves it as Web/biblias/(language code).bbl, in the
    ''' format above; it is kept in Ruta.Temporales once read, and read from there afterwards.
    ''' </summary>
    Public Class BibliaWeb

        Private ReadOnly m_Biblia As BibleEngine.DataBible

        Public Sub New(idioma As Integer)
            Dim clave As String = cIdiomas.Clave(CType(idioma, cIdiomas.eIdioma))
            Dim fichero As String = Path.Combine(Global.tjUtilPack.Ruta.Temporales, "biblia_" & clave & ".bbl")
            If Not File.Exists(fichero) Then
                Dim direccion As String = Global.tjUtilPack.Ruta.Web & "/biblias/" & clave & ".bbl"
                Comunicaciones.DescargarLista(direccion, direccion, fichero)
            End If
            If File.Exists(fichero) Then m_Biblia = BibleEngine.Leer(fichero)
        End Sub

        ''' <summary>As BibleEngine.ConsultarTexto, from the online bible; nothing when it could not be had.</summary>
        Public Function LeerBiblia_OnLine(idioma As Integer, libro As Integer, capitulo As Integer, versiculos As String, resultados As cResultados) As Boolean
            If m_Biblia Is Nothing Then Return False
            Return BibleEngine.Consultar(m_Biblia, libro, capitulo, versiculos, resultados)
        End Function

    End Class

    Public Class cResultados

        Public ListaTextos As New List(Of cResultado)

        ''' <summary>Verses of one chapter of one translation.</summary>
        Public Class cResultado
            Friend ReadOnly Biblia As BibleEngine.DataBible
            Friend ReadOnly Libro As Integer
            Friend ReadOnly Capitulo As Integer
            Friend ReadOnly Versiculos As New List(Of KeyValuePair(Of Integer, String))

            Friend Sub New(biblia As BibleEngine.DataBible, libro As Integer, capitulo As Integer)
                Me.Biblia = biblia
                Me.Libro = libro
                Me.Capitulo = capitulo
            End Sub

            ''' <summary>The verse numbers, consecutive ones joined: "1-3,5".</summary>
            Private Function Numeros() As String
                Dim partes As New List(Of String)
                Dim i As Integer = 0
                While i < Versiculos.Count
                    Dim j As Integer = i
                    While j + 1 < Versiculos.Count AndAlso Versiculos(j + 1).Key = Versiculos(j).Key + 1
                        j += 1
                    End While
                    partes.Add(If(j > i, Versiculos(i).Key & "-" & Versiculos(j).Key, CStr(Versiculos(i).Key)))
                    i = j + 1
                End While
                Return String.Join(",", partes)
            End Function

            ''' <summary>"Génesis 1:1-3", with " (name of the translation)" when conTraduccion.</summary>
            Public Function CitaToString(conTraduccion As Boolean, abreviado As Boolean) As String
                Dim cita As String = New cLibros().Libro(Libro).NombreLargo & " " & Capitulo & ":" & Numeros()
                If conTraduccion Then cita &= " (" & Biblia.BibliaNombre & ")"
                Return cita
            End Function

            ''' <summary>The verses' text: after the quotation when conCita, each with its number when conNumeros, one a line when separar.</summary>
            Public Function VersiculosToString(conCita As Boolean, conNumeros As Boolean, separar As Boolean) As String
                Dim textos As IEnumerable(Of String) = Versiculos.Select(Function(v) If(conNumeros, v.Key & " ", "") & v.Value)
                Dim resultado As String = String.Join(If(separar, vbCrLf, " "), textos)
                If conCita Then resultado = CitaToString(False, False) & " " & resultado
                Return resultado
            End Function

            ''' <summary>The form that lists use: two-digit book, three-digit chapter, ":" and the verses, e.g. 01001:1-3.</summary>
            Public ReadOnly Property CitaParaLista As String
                Get
                    Return Libro.ToString("00") & Capitulo.ToString("000") & ":" & Numeros()
                End Get
            End Property
        End Class

    End Class

    Public Class cPerfil

        Public Class ItemPerfil
            Public Index As Integer
            Public Marcado As Boolean
            Public Clave As String

            Public Sub New(index As Integer, marcado As Boolean, clave As String)
                Me.Index = index
                Me.Marcado = marcado
                Me.Clave = clave
            End Sub
        End Class

        Public IndicePerfil As New List(Of ItemPerfil)

        Public Sub New(motor As BibleEngine)
        End Sub

        ''' <summary>
        ''' Reads a profile: each line's translation is found by its key, and Index is its number in the engine;
        ''' keys not installed are left out. With no path, or no such file, all translations in the engine's order, checked.
        ''' </summary>
        Public Sub New(pathPerfil As String, motor As BibleEngine)
            If pathPerfil.Length > 0 AndAlso File.Exists(pathPerfil) Then
                For Each linea As String In File.ReadAllLines(pathPerfil, Encoding.UTF8)
                    Dim campos() As String = linea.Split(ControlChars.Tab)
                    Dim indice As Integer = motor.Biblias.FindIndex(Function(b) b.BibliaClave = campos(0))
                    If indice >= 0 Then IndicePerfil.Add(New ItemPerfil(indice + 1, campos.Length < 2 OrElse campos(1) = Boolean.TrueString, campos(0)))
                Next
            Else
                For i As Integer = 1 To motor.Biblias.Count
                    IndicePerfil.Add(New ItemPerfil(i, True, motor.Biblia(i).BibliaClave))
                Next
            End If
        End Sub

        ''' <summary>Writes the profile in the order of IndicePerfil.</summary>
        Public Sub GuardarPerfil(pathPerfil As String)
            File.WriteAllLines(pathPerfil, IndicePerfil.Select(Function(i) i.Clave & ControlChars.Tab & i.Marcado.ToString), New UTF8Encoding(False))
        End Sub

    End Class

End Namespace
