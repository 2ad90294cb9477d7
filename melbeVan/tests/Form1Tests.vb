' xUnit tests for Form1 that click its buttons and menu and fill in its frmConfig dialog from a
' callback. They check the public fields m_Tipo and m_Marca, TopMost, and the private running
' total m_Acumulado.
Imports System.Reflection
Imports Xunit

Public Class Form1Tests

    ''' <summary>
    ''' m_Acumulado is private, so it is read by reflection; renaming the field breaks this lookup
    ''' at run time.
    ''' </summary>
    Private Shared Function Acumulado(f As Form1) As TimeSpan
        Return CType(GetType(Form1).GetField("m_Acumulado", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), TimeSpan)
    End Function

    <Fact>
    Public Sub ElCronometroAcumulaEntreParadas()
        Using f As New Form1
            f.Show()
            f.btnStart.PerformClick()
            ' The sleeps give lower bounds only: each run lasts at least 300 ms, so after two runs
            ' the total must reach the first run plus 300 ms.
            Threading.Thread.Sleep(300)
            f.btnStop.PerformClick()
            Dim primera As TimeSpan = Acumulado(f)
            Assert.True(primera.TotalMilliseconds >= 300)
            f.btnStart.PerformClick()
            Threading.Thread.Sleep(300)
            f.btnStop.PerformClick()
            Assert.True(Acumulado(f).TotalMilliseconds >= primera.TotalMilliseconds + 300)
            f.btnReset.PerformClick()
            ' The timer is stopped here, so Reset asks nothing and zeroes the total directly.
            Assert.Equal(TimeSpan.Zero, Acumulado(f))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ElDialogoDevuelveModoTiempoYSiempreEncima()
        Using f As New Form1
            f.Show()
            AlAbrir(Of frmConfig)(Sub(c)
                                      c.chkCuentaAtras.Checked = True
                                      c.nudMinutos.Value = 5
                                      c.nudSegundos.Value = 30
                                      c.chkSiempreEncima.Checked = True
                                      c.chkTamañofijo.Checked = True
                                      c.Close()
                                  End Sub)
            f.btnExpandir.PerformClick()
            Assert.Equal(Form1.eTipo.CuentaAtras, f.m_Tipo)
            Assert.Equal(New TimeSpan(0, 5, 30), f.m_Marca)
            Assert.True(f.TopMost)
            Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
            ' The second opening must show the values chosen in the first, then switch to clock
            ' mode and turn always-on-top off.
            AlAbrir(Of frmConfig)(Sub(c)
                                      Assert.True(c.chkCuentaAtras.Checked)
                                      Assert.Equal(5D, c.nudMinutos.Value)
                                      c.chkReloj.Checked = True
                                      c.chkSiempreEncima.Checked = False
                                      c.Close()
                                  End Sub)
            f.btnExpandir.PerformClick()
            Assert.Equal(Form1.eTipo.Reloj, f.m_Tipo)
            Assert.False(f.TopMost)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SalirDelMenuContextualCierraLaVentana()
        Using f As New Form1
            f.Show()
            ' Item 0 of the form's shortcut menu is expected to be the exit item.
            f.ContextMenu.MenuItems(0).PerformClick()
            Assert.False(f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AcercaDeDesdeElDialogo()
        Dim texto As String = Nothing
        Using f As New Form1
            f.Show()
            AlAbrir(Of frmConfig)(Sub(c)
                                      ' The about box is reached from the dialog's link handler,
                                      ' and its title must name the program.
                                      texto = TituloAcercaDe(Sub() Llamar(c, "AcercaDe_LinkClicked", Nothing, Nothing))
                                      c.Close()
                                  End Sub)
            f.btnExpandir.PerformClick()
            f.Close()
        End Using
        Assert.Contains("melbeVan", texto)
    End Sub

End Class
