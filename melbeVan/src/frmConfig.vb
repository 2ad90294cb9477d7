''' <summary>
''' Settings dialog for the owning window, which must be a Form1 or the casts throw: on load it
''' copies the owner's opacity, topmost flag, border style, mode and time mark into the controls,
''' and the border checkbox and opacity slider then write their changes straight back to the owner.
''' </summary>
Public Class frmConfig


    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opacity runs 0.0–1.0, so it is scaled to the slider's percent range, e.g. 0.85 becomes
        ' 85.
        Me.tbVisible.Value = CInt(Owner.Opacity * 100)
        Me.chkSiempreEncima.Checked = Owner.TopMost
        Me.chkTamañofijo.Checked = (Owner.FormBorderStyle = Windows.Forms.FormBorderStyle.None)
        Select Case DirectCast(Owner, Form1).m_Tipo
            Case Form1.eTipo.Cronometro
                Me.chkCrono.Checked = True
            Case Form1.eTipo.Reloj
                Me.chkReloj.Checked = True
            ' Any mode other than stopwatch or clock shows as countdown.
            Case Else
                Me.chkCuentaAtras.Checked = True
        End Select
        ' Only the hours, minutes and seconds components are shown, so any whole days in the mark
        ' are not displayed.
        nudHoras.Value = DirectCast(Owner, Form1).m_Marca.Hours
        nudMinutos.Value = DirectCast(Owner, Form1).m_Marca.Minutes
        nudSegundos.Value = DirectCast(Owner, Form1).m_Marca.Seconds
    End Sub

    Private Sub chkTamañofijo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTamañofijo.CheckedChanged
        If chkTamañofijo.Checked Then
            Owner.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Else
            Owner.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        End If
    End Sub

    Private Sub tbVisible_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVisible.Scroll
        ' Converts the slider percent back to opacity, e.g. 40 becomes 0.4.
        Owner.Opacity = tbVisible.Value / 100
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        System.Diagnostics.Process.Start(tjUtilPack.Ruta.Web)
    End Sub

    Private Sub AcercaDe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AcercaDe.LinkClicked
        ' Both windows drop topmost before the about box opens so it is not covered, and regain
        ' the checkbox's state once the call returns.
        Me.Owner.TopMost = False
        Me.TopMost = False
        tjUtilPack.Windows.frmAcercaDe.MostrarAcercaDe(Me, "melbeVan", True)
        Me.Owner.TopMost = Me.chkSiempreEncima.Checked
        Me.TopMost = Me.chkSiempreEncima.Checked
    End Sub
End Class
