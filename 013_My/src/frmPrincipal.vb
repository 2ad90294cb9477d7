''' <summary>Ventana principal: el texto, con el formato guardado, y el menú para cambiar ese formato.</summary>
Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtTexto As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}
    Friend WithEvents mnuFormato As New MenuItem("Formato")

    Public Sub New()
        MyBase.New()
        Me.Text = "tjIlustraciones"
        Me.StartPosition = FormStartPosition.Manual
        Me.Size = New Size(600, 400)
        Me.Menu = New MainMenu(New MenuItem() {mnuFormato})
        Me.Controls.Add(txtTexto)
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
