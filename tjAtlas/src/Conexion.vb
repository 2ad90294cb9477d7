' Opens and closes OLE DB connections to a Jet database file. AbrirConexion fills the caller's
' connection through its ByRef argument, creating it when it is Nothing. It tries the Jet 4.0
' provider first and, only when that open throws, tries again with Jet 3.51. The Boolean result
' tells the caller whether either attempt opened the file.
Imports System.Data.OleDb
Public Class Conexion
    Public Function AbrirConexion(ByVal Fichero As String, ByRef dbConexion As OleDbConnection) As Boolean
        Dim blnError As Boolean = False

        Try
            If dbConexion Is Nothing Then
                dbConexion = New OleDbConnection
            End If

            If dbConexion.State = ConnectionState.Open Then
                CerrarConexion(dbConexion)
            End If

            ' A failure here only sets blnError, so that a database the 4.0 provider cannot open
            ' still gets the Jet 3.51 attempt below.
            Try
                dbConexion.ConnectionString = _
                    "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Persist Security Info=False;" & _
                    "Jet OLEDB:Create System Database=False;" & _
                    "Data Source=" & Fichero & ";" & _
                    "Mode=Read|Share Deny Read|Share Deny Write;" & _
                    "Jet OLEDB:Database Password=<database-password>"

                dbConexion.Open()
            Catch ex As Exception
                blnError = True
            End Try

            If blnError = True Then
                Try
                    dbConexion.ConnectionString = _
                           "Provider=Microsoft.Jet.OLEDB.3.51;" & _
                           "Persist Security Info=False;" & _
                           "Data Source=" & Fichero & ";" & _
                           "Mode=Read|Share Deny Read|Share Deny Write;" & _
                           "Jet OLEDB:Database Password=<database-password>"
                    dbConexion.Open()
                Catch excError As Exception
                    ' When both providers fail, the result is False with no message; only errors
                    ' outside these two attempts reach the message box below.
                    Return False
                End Try
            End If

        Catch Ex As Exception
            MsgBox("Abrir Conexion:" & Ex.ToString)
            Return False
        End Try
        Return True

    End Function
    Public Function CerrarConexion(ByVal dbConexion As OleDbConnection) As Boolean
        If Not dbConexion Is Nothing Then
            dbConexion.Close()
            dbConexion.Dispose()
            dbConexion = Nothing
        End If
    End Function
End Class
