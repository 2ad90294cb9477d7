' Stand-in for the Jet engine behind System.Data.OleDb, which Mono does not implement.
' The database is a SQLite file (Mono.Data.Sqlite on the system's libsqlite3): the connection string's
' "Data Source" names it; the provider, mode and password parts of a Jet connection string are not used.
' atlas.sql beside this file holds the atlas tables, to make such a file: sqlite3 0.dat < atlas.sql
Imports Mono.Data.Sqlite

Namespace System.Data

    Public Enum ConnectionState
        Closed = 0
        Open = 1
    End Enum

End Namespace

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend Sqlite As SqliteConnection
        Public Property ConnectionString As String = ""
        Public ReadOnly Property State As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return ConnectionState.Open
            End Get
        End Property

        ''' <summary>Opens the SQLite file named by Data Source; a missing file is an error, as with Jet.</summary>
        Public Sub Open()
            Dim fichero As String = Nothing
            For Each parte As String In ConnectionString.Split(";"c)
                Dim igual As Integer = parte.IndexOf("="c)
                If igual > 0 AndAlso parte.Substring(0, igual).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    fichero = parte.Substring(igual + 1).Trim()
                End If
            Next
            If fichero Is Nothing OrElse Not IO.File.Exists(fichero) Then
                Throw New IO.FileNotFoundException("No se encuentra la base de datos", fichero)
            End If
            Dim conexion As New SqliteConnection("Data Source=" & fichero & ";Read Only=True")
            conexion.Open()
            Sqlite = conexion
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly m_Sql As String
        Private ReadOnly m_Conexion As OleDbConnection

        Public Sub New(sql As String, conexion As OleDbConnection)
            m_Sql = sql
            m_Conexion = conexion
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Dim comando As New SqliteCommand(m_Sql, m_Conexion.Sqlite)
            Return New OleDbDataReader(comando.ExecuteReader())
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly m_Lector As SqliteDataReader

        Friend Sub New(lector As SqliteDataReader)
            m_Lector = lector
        End Sub

        Public Function Read() As Boolean
            Return m_Lector.Read()
        End Function

        ''' <summary>The value of a column, by name without regard to case.</summary>
        Default Public ReadOnly Property Item(nombre As String) As Object
            Get
                For i As Integer = 0 To m_Lector.FieldCount - 1
                    If m_Lector.GetName(i).Equals(nombre, StringComparison.OrdinalIgnoreCase) Then
                        Return m_Lector.GetValue(i)
                    End If
                Next
                Throw New IndexOutOfRangeException(nombre)
            End Get
        End Property

        Public Sub Close()
            m_Lector.Close()
        End Sub
    End Class

End Namespace
