' Stand-in for the author's library tjUtilPack: the 66 books of the bible, their names and chapters.

Public Class cLibros

    Public Class cLibro
        Public ReadOnly Numero As Integer
        Public ReadOnly Capitulos As Integer
        Private ReadOnly m_Nombre As String

        Friend Sub New(numero As Integer, nombre As String, capitulos As Integer)
            Me.Numero = numero
            m_Nombre = nombre
            Me.Capitulos = capitulos
        End Sub

        Public Function NombreLargo() As String
            Return m_Nombre
        End Function
    End Class

    Private Shared ReadOnly Nombres() As String = {
        "Génesis", "Éxodo", "Levítico", "Números", "Deuteronomio", "Josué", "Jueces", "Rut", "1 Samuel", "2 Samuel",
        "1 Reyes", "2 Reyes", "1 Crónicas", "2 Crónicas", "Esdras", "Nehemías", "Ester", "Job", "Salmos", "Proverbios",
        "Eclesiastés", "El Cantar de los Cantares", "Isaías", "Jeremías", "Lamentaciones", "Ezequiel", "Daniel", "Oseas", "Joel", "Amós",
        "Abdías", "Jonás", "Miqueas", "Nahúm", "Habacuc", "Sofonías", "Ageo", "Zacarías", "Malaquías", "Mateo",
        "Marcos", "Lucas", "Juan", "Hechos", "Romanos", "1 Corintios", "2 Corintios", "Gálatas", "Efesios", "Filipenses",
        "Colosenses", "1 Tesalonicenses", "2 Tesalonicenses", "1 Timoteo", "2 Timoteo", "Tito", "Filemón", "Hebreos", "Santiago", "1 Pedro",
        "2 Pedro", "1 Juan", "2 Juan", "3 Juan", "Judas", "Revelación"}

    Private Shared ReadOnly NumeroCapitulos() As Integer = {
        50, 40, 27, 36, 34, 24, 21, 4, 31, 24, 22, 25, 29, 36, 10, 13, 10, 42, 150, 31,
        12, 8, 66, 52, 5, 48, 12, 14, 3, 9, 1, 4, 7, 3, 3, 3, 2, 14, 4, 28,
        16, 24, 21, 28, 16, 16, 13, 6, 6, 4, 4, 5, 3, 6, 4, 3, 1, 13, 5, 5,
        3, 5, 1, 1, 1, 22}

    ''' <summary>The book by its number, 1 (Génesis) to 66.</summary>
    Public Function Libro(numero As Integer) As cLibro
        Return New cLibro(numero, Nombres(numero - 1), NumeroCapitulos(numero - 1))
    End Function

End Class
