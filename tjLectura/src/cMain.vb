' Runs the app by showing FrmMain modally on an STA thread, then disposing it.
Imports System

Public Class cMain
    <STAThread()> _
    Shared Sub Main()
        Dim objForm As New FrmMain()
        objForm.ShowDialog()
        objForm.Dispose()
        objForm = Nothing
    End Sub
End Class
