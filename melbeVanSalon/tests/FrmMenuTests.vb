' Drives frmMenu on shown forms with xUnit facts: saving and loading a list, timing a row with
' Start and Reset, opening and closing the viewer window, saving settings through frmConfig, the
' exit confirmation and the about box. xUnit builds a new instance for each fact, so the
' constructor's deletion of the settings file makes every fact start from cFormatoTexto's
' defaults. Lista builds the two-row grid most facts use.
Imports System.IO
Imports melbeVanSalon
Imports Xunit

Public Class FrmMenuTests

    Public Sub New()
        File.Delete(cFormatoTexto.NombreFichConfig)
    End Sub

    Private Shared Function Lista() As frmMenu
        Dim f As New frmMenu
        f.Show()
        ' The third column, time used, starts empty, and the current cell is the first row's
        ' title.
        f.DataGridView1.Rows.Add("Lectura de la Biblia", "4", "")
        f.DataGridView1.Rows.Add("Primera conversación", "3", "")
        f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(0)
        Return f
    End Function

    <Fact>
    Public Sub LaListaSeGuardaYSeLee()
        Dim fichero As String = Path.Combine(tjUtilPack.Ruta.Raiz, "prueba.lcs")
        Using f As frmMenu = Lista()
            Llamar(f, "GrabarLista", fichero)
        End Using
        ' The untimed rows end in the separator; the grid's new-entry row is not written.
        Assert.Equal({"Lectura de la Biblia·4·", "Primera conversación·3·"}, File.ReadAllLines(fichero))
        Using f As New frmMenu
            Llamar(f, "CargarLista", fichero)
            ' Two rows read from the file plus the grid's new-entry row.
            Assert.Equal(3, f.DataGridView1.Rows.Count)
            Assert.Equal("Primera conversación", f.DataGridView1.Rows(1).Cells(0).Value)
            Assert.Equal("3", f.DataGridView1.Rows(1).Cells(1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ComenzarYTerminarCronometranLaFilaElegida()
        Using f As frmMenu = Lista()
            f.btnStart.PerformClick()
            Assert.True(f.Timer1.Enabled)
            Assert.False(f.btnStart.Enabled)
            Assert.Equal(TimeSpan.FromMinutes(4), f.m_Marca)
            ' Four minutes less the default 30 last seconds.
            Assert.Equal(New TimeSpan(0, 3, 30), f.m_Marca30)
            Assert.Equal(Date.Now.AddMinutes(4).ToString("HH:mm"), f.lblHoraConclusion.Text.Substring(0, 5))
            f.btnReset.PerformClick()
            Assert.False(f.Timer1.Enabled)
            Assert.True(f.btnStart.Enabled)
            ' Reset right after Start records under a second as "00:00" and moves the current row
            ' to index 1.
            Assert.Equal("00:00", f.DataGridView1.Rows(0).Cells(2).Value)
            Assert.Equal(1, f.DataGridView1.CurrentRow.Index)
        End Using
    End Sub

    <Fact>
    Public Sub LaVentanaDelDiscursanteSeAbreYCierra()
        Using f As frmMenu = Lista()
            f.chkActivar2Ventana.Checked = True
            Dim visor As frmVisorDiscursante = Application.OpenForms.OfType(Of frmVisorDiscursante).Single
            Assert.True(visor.Visible)
            f.chkSiempreEncima2Ventana.Checked = True
            Assert.True(visor.TopMost)
            f.chkActivar2Ventana.Checked = False
            ' Unticking closes and disposes the same viewer instance found open above.
            Assert.True(visor.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ConfiguracionSeGuardaYSeAplica()
        Using f As frmMenu = Lista()
            AlAbrir("frmConfig", Sub(c)
                                     Dim dlg As frmConfig = CType(c, frmConfig)
                                     dlg.nudSegundos.Value = 60
                                     dlg.rbRegresivo.Checked = True
                                     dlg.txtColorFondo2.BackColor = Color.Orange
                                     dlg.mnuGuardar.PerformClick()
                                 End Sub)
            f.mnuConfiguracion.PerformClick()
            f.btnStart.PerformClick()
            ' With the saved 60 seconds, a 4-minute row warns from 3:00.
            Assert.Equal(New TimeSpan(0, 3, 0), f.m_Marca30)
            f.btnReset.PerformClick()
        End Using
        ' A new cFormatoTexto reads the file that frmConfig saved, checking the settings
        ' persisted.
        Dim formato As New cFormatoTexto
        Assert.Equal(60, formato.UltimosSegundos)
        Assert.False(formato.CronometroProgresivo)
        Assert.Equal(Color.Orange.ToArgb, formato.ColorFondo(2).ToArgb)
    End Sub

    <Fact>
    Public Sub SalirPideConfirmacion()
        Using f As New frmMenu
            f.Show()
            Responder(DialogResult.No)
            f.mnuSalir.PerformClick()
            ' Answering No cancels the close, so the form stays visible.
            Assert.True(f.Visible)
            Responder(DialogResult.Yes)
            f.mnuSalir.PerformClick()
            Assert.False(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AcercaDeMuestraElPrograma()
        Using f As New frmMenu
            ' The about box's title names the program.
            Assert.Contains("melbeVanSalon", TituloAcercaDe(Sub() f.mnuAcercaDe.PerformClick()))
        End Using
    End Sub

End Class
