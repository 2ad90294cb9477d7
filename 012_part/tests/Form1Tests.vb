Imports System.Reflection
Imports Xunit

Public Class Form1Tests

    Private Shared Function Acumulado(f As Form1) As TimeSpan
        Return CType(GetType(Form1).GetField("m_Acumulado", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), TimeSpan)
    End Function

    ''' <summary>Runs accion on the first open form of type T once it shows up (for modal dialogs).</summary>
    Private Shared Sub AlAbrir(Of T As Form)(accion As Action(Of T))
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is T AndAlso f.Visible Then
                                           reloj.Stop()
                                           accion(CType(f, T))
                                           Return
                                       End If
                                   Next
                               End Sub
        reloj.Start()
    End Sub

    <Fact>
    Public Sub ElCronometroAcumulaEntreParadas()
        Using f As New Form1
            f.Show()
            f.btnStart.PerformClick()
            Threading.Thread.Sleep(300)
            f.btnStop.PerformClick()
            Dim primera As TimeSpan = Acumulado(f)
            Assert.True(primera.TotalMilliseconds >= 300)
            f.btnStart.PerformClick()
            Threading.Thread.Sleep(300)
            f.btnStop.PerformClick()
            Assert.True(Acumulado(f).TotalMilliseconds >= primera.TotalMilliseconds + 300)
            f.btnReset.PerformClick()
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
                                      AlAbrir(Of tjUtilPack.Windows.frmAcercaDe)(Sub(a)
                                                                                    texto = a.Text
                                                                                    a.Close()
                                                                                    c.Close()
                                                                                End Sub)
                                      c.GetType().GetMethod("AcercaDe_LinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {Nothing, Nothing})
                                  End Sub)
            f.btnExpandir.PerformClick()
            f.Close()
        End Using
        Assert.Contains("melbeVan", texto)
    End Sub

End Class
