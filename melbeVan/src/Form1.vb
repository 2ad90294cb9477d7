''' <summary>
''' Small timer window that draws the time into Label1 in one of three modes chosen by m_Tipo:
''' stopwatch, wall clock, or countdown towards m_Marca. Running time is split over two fields:
''' m_Inicio is when the current run started and m_Acumulado is the total of earlier runs. Elapsed
''' time is computed as now minus m_Inicio plus m_Acumulado, and Start, Stop and Reset only move
''' these two values. Timer1 redraws through MostrarHora on each tick, and frmConfig sets mode, mark
''' and always-on-top.
''' </summary>
Public Class Form1
#Region "Variables"
    ''' <summary>
    ''' Graphics of Label1 used to measure text. It must exist before the first MostrarHora, or the
    ''' measuring fails inside its Try and nothing is drawn; MostrarHora replaces it on every draw.
    ''' </summary>
    Private m_Lienzo As System.Drawing.Graphics

    Private m_Inicio As DateTime
    ''' <summary>
    ''' Countdown length, and in stopwatch mode the point past which the text turns red; zero turns
    ''' red off.
    ''' </summary>
    Public m_Marca As TimeSpan = New TimeSpan(0)
    Private m_Acumulado As TimeSpan = New TimeSpan(0)
    Public m_Tipo As eTipo = eTipo.Cronometro

#End Region

#Region "Enum"
    Public Enum eTipo As Integer
        Cronometro = 0
        Reloj = 1
        CuentaAtras = 2
    End Enum
#End Region

#Region "Mover Form"
    Private Declare Sub ReleaseCapture Lib "user32.DLL" ()
    Private Declare Sub SendMessage Lib "user32.DLL" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const MOUSE_MOVE As Integer = &HF012
    ''' <summary>
    ''' ReleaseCapture first frees the mouse from the form so that the system command sent next can
    ''' take over the drag.
    ''' </summary>
    Private Sub moverForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)
    End Sub
    ''' <summary>
    ''' Handles both the form and Label1, so a left-button drag on either moves the window.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, Label1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            moverForm()
        End If
    End Sub
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler btnExpandir.Click, AddressOf btnExpandir_Click
        Me.ContextMenu = ContextMenu1
    End Sub

    Private Sub btnExpandir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using dlg As New frmConfig
            dlg.Owner = Me
            dlg.ShowDialog()
            ' The choices are read after the modal dialog closes, however it was closed. Reloj
            ' wins over CuentaAtras when both are checked, and neither gives the stopwatch.
            If dlg.chkReloj.Checked Then
                m_Tipo = eTipo.Reloj
            ElseIf dlg.chkCuentaAtras.Checked Then
                m_Tipo = eTipo.CuentaAtras
            Else
                m_Tipo = eTipo.Cronometro
            End If
            ' For example, 0 hours, 5 minutes and 30 seconds give a mark of 00:05:30.
            m_Marca = New TimeSpan(CInt(dlg.nudHoras.Value), CInt(dlg.nudMinutos.Value), CInt(dlg.nudSegundos.Value))
            Me.TopMost = dlg.chkSiempreEncima.Checked
        End Using
        MostrarHora()
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Application.DoEvents()
        Me.Show()
        'Necesitamos el Lienzo para no perder las horas
        m_Lienzo = Label1.CreateGraphics()
        'Marca lo acumulado lo ponemos a cero ya que esto es un reinicio
        m_Acumulado = New TimeSpan(0)
        m_Inicio = Date.Now
        MostrarHora()
        Application.DoEvents()
    End Sub

    Private Function MostrarHora() As Boolean
        'Declaramos un mapa bit que usamos para dibujar en la propia imagen del label
        Dim mapaBit As Bitmap = New Bitmap(Label1.Width, Label1.Height)
        Dim lienzo2 As Graphics = Graphics.FromImage(mapaBit)
        Dim Fuente As Font
        Dim Resultado As Boolean
        Dim acumulado As TimeSpan
        Dim objStringFormat As StringFormat
        Dim estilo As System.Drawing.FontStyle
        Dim TiempoAgotado As Boolean = False
        Try
            Dim strTexto As String
            If m_Tipo = eTipo.Cronometro Then
                Dim ahora As Date = DateTime.Now
                Dim diferencia As TimeSpan = ahora.Subtract(m_Inicio)
                acumulado = diferencia.Add(m_Acumulado)
                ' The hour is dropped when zero: 1 h 2 min 5 s shows 1:02:05, while 2 min 5 s
                ' shows 02:05.
                If acumulado.Hours > 0 Then
                    strTexto = acumulado.Hours.ToString() + ":" + acumulado.Minutes.ToString("00") + ":" + acumulado.Seconds.ToString("00")
                Else
                    strTexto = acumulado.Minutes.ToString("00") + ":" + acumulado.Seconds.ToString("00")
                End If
            ElseIf m_Tipo = eTipo.CuentaAtras Then
                Dim ahora As Date = DateTime.Now
                Dim diferencia As TimeSpan = ahora.Subtract(m_Inicio)
                acumulado = diferencia.Add(m_Acumulado)
                ' Before the mark, the display counts down the time left; from the mark on, it
                ' counts the overtime up and sets TiempoAgotado. With a 5:30 mark, 2:00 elapsed
                ' shows 03:30 and 6:00 elapsed shows 00:30.
                If acumulado >= m_Marca Then
                    TiempoAgotado = True
                    acumulado = acumulado.Subtract(m_Marca)
                Else
                    acumulado = m_Marca.Subtract(acumulado)
                End If
                If acumulado.Hours > 0 Then
                    strTexto = acumulado.Hours.ToString() + ":" + acumulado.Minutes.ToString("00") + ":" + acumulado.Seconds.ToString("00")
                Else
                    strTexto = acumulado.Minutes.ToString("00") + ":" + acumulado.Seconds.ToString("00")
                End If
            Else
                Dim ahora As Date = DateTime.Now
                strTexto = ahora.ToString("HH:mm:ss")
            End If
            'Obtenemos el tamaño adecuado para la fuente porque pueden entrar muchos caracteres
            Dim fontsize As Integer = 288
            Dim TamañoTexto As SizeF
            Dim rellenado As Integer
            Dim lineas As Integer

            estilo = FontStyle.Bold
            objStringFormat = New StringFormat()
            objStringFormat.Alignment = StringAlignment.Center
            objStringFormat.LineAlignment = StringAlignment.Center
            objStringFormat.Trimming = StringTrimming.Word
            ' Tries sizes from 288 px down by 2 to 6 and keeps the first at which the whole text
            ' fits on one line inside Label1's client area; the text is measured against the
            ' screen's working area rather than the label.
            While (fontsize >= 6)
                Fuente = New Font("Arial", fontsize, estilo, GraphicsUnit.Pixel)
                TamañoTexto = m_Lienzo.MeasureString(strTexto, Fuente, New SizeF(Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width, Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height), objStringFormat, rellenado, lineas)
                If (lineas = 1 AndAlso rellenado = strTexto.Length AndAlso TamañoTexto.Width <= Label1.ClientSize.Width AndAlso TamañoTexto.Height <= Label1.ClientSize.Height) Then
                    Exit While
                End If
                Fuente.Dispose()
                Fuente = Nothing
                fontsize -= 2
            End While
            ' Everything is drawn into mapaBit first and copied to the label in one DrawImage, so
            ' the label is never seen half painted.
            lienzo2.FillRectangle(New SolidBrush(Label1.BackColor), Label1.ClientRectangle)
            ' Red only with a non-zero mark, once the stopwatch passes it or the countdown is in
            ' overtime. TiempoAgotado is needed because overtime, such as the 00:30 above, is
            ' usually below the mark.
            If (Not (m_Marca = New TimeSpan(0)) AndAlso (m_Marca < acumulado OrElse TiempoAgotado = True)) Then
                lienzo2.DrawString(strTexto, Fuente, New SolidBrush(Color.Red), New RectangleF(0, 0, Label1.ClientSize.Width, Label1.ClientSize.Height), objStringFormat)
            Else
                lienzo2.DrawString(strTexto, Fuente, New SolidBrush(Color.Black), New RectangleF(0, 0, Label1.ClientSize.Width, Label1.ClientSize.Height), objStringFormat)
            End If
            m_Lienzo.Dispose()
            m_Lienzo = Nothing
            m_Lienzo = Label1.CreateGraphics()
            m_Lienzo.DrawImage(mapaBit, 0, 0)
        Catch ex As Exception
            Resultado = False
        Finally
            lienzo2.Dispose()
            mapaBit.Dispose()
            If (Not (Nothing Is Fuente)) Then
                Fuente.Dispose()
                Fuente = Nothing
            End If
            If (Not (objStringFormat Is Nothing)) Then
                objStringFormat.Dispose()
                objStringFormat = Nothing
            End If
        End Try
        Return Resultado
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping during the redraw makes the next interval count from the end of the drawing.
        Timer1.Stop()
        MostrarHora()
        Timer1.Start()
    End Sub

    Private Sub mnuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalir.Click
        Me.Close()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        If Not Timer1.Enabled Then
            ' Restarting m_Inicio leaves the paused span out, while earlier runs stay in
            ' m_Acumulado.
            m_Inicio = Date.Now
            MostrarHora()
            Timer1.Start()
        End If
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        If Timer1.Enabled Then
            Timer1.Stop()
            Timer1.Enabled = False
            ' Folds this run into m_Acumulado, so two 300 ms runs leave at least 600 ms; Duration
            ' keeps the total non-negative.
            m_Acumulado = DateTime.Now.Subtract(m_Inicio).Add(m_Acumulado).Duration()
        End If
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Confirmation is asked only while running; a stopped timer is reset without asking.
        If (Timer1.Enabled) Then
            If (MsgBox("¿Estas Seguro que deseas Reiniciar el Cronometro?", MsgBoxStyle.YesNo, "") = MsgBoxResult.No) Then Exit Sub
        End If
        m_Acumulado = New TimeSpan(0)
        m_Inicio = Date.Now
        MostrarHora()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If (MsgBox("¿Estas Seguro que deseas Salir?", MsgBoxStyle.YesNo, "") = MsgBoxResult.No) Then Exit Sub
        ' Disabling the timer first stops further ticks from redrawing while the form closes.
        Timer1.Enabled = False
        Me.Close()
    End Sub

End Class
