'Ventana principal: el texto, con el formato guardado, y el menú para cambiar ese formato.
Public Class frmPrincipal

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        AplicarFormato()
    End Sub

    Private Sub AplicarFormato()
        Dim formato As New cFormatoTexto
        formato.Configurar(txtTexto)
    End Sub

    Private Sub mnuFormato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormato.Click
        Using f As New frmConfig
            f.ShowDialog(Me)
        End Using
        AplicarFormato()
    End Sub

End Class
