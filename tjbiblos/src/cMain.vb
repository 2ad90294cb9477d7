Public Class cMain
    'Sin traducciones el formulario se cierra solo: entonces no hay nada que mostrar
    Shared Sub Main()
        Dim frm As New frmMain
        If Not frm.IsDisposed Then Application.Run(frm)
    End Sub
End Class
