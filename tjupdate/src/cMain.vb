Public Class cMain
    'El formulario puede terminar solo (modo desatendido o version nueva): entonces no hay nada que mostrar
    Shared Sub Main()
        Dim frm As New frmMenu
        If Not frm.IsDisposed Then Application.Run(frm)
    End Sub
End Class
