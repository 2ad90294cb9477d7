''' <summary>
''' Times each talk in a grid list. Start takes the chosen row's minutes as the limit. Timer1
''' redraws the elapsed or remaining time on Label1 and, when it is open, on the viewer window.
''' Reset writes the time used back into the row and moves to the next row. The colour state (1
''' normal, 2 inside the configured last seconds, 3 past the limit) comes from comparing elapsed
''' time with m_Marca and m_Marca30. Colours come from m_objFormatoTexto, which Load must create
''' before any timing or drawing. Lists are saved to and read from text files, one row per line.
''' </summary>
Public Class frmMenu

    ''' <summary>
    ''' Graphics of Label1 that the finished frame is copied onto; MostrarHora disposes it and takes
    ''' a new one on every draw.
    ''' </summary>
    Dim m_Lienzo As Graphics
    ''' <summary>
    ''' Start of the current timing; btnStart and btnReset set it to the current time.
    ''' </summary>
    Dim m_Inicio As DateTime = DateTime.Now
    ''' <summary>
    ''' Limit of the current talk. Zero turns off the state-3 check. btnReset does not clear it, so
    ''' a Start with no valid row keeps the previous limit.
    ''' </summary>
    Public m_Marca As TimeSpan = New TimeSpan(0)
    ''' <summary>
    ''' Warning threshold: the limit less cFormatoTexto.UltimosSegundos. Zero turns off the state-2
    ''' check.
    ''' </summary>
    Public m_Marca30 As TimeSpan = New TimeSpan(0)
    ''' <summary>
    ''' Added to every elapsed time; in this form it is only ever set back to zero.
    ''' </summary>
    Dim m_Acumulado As TimeSpan = New TimeSpan(0)

    ''' <summary>
    ''' Grid index of the row being timed, or -1 when none; btnReset writes the result into this
    ''' row.
    ''' </summary>
    Dim m_FilaSeleccionada As Integer = -1

    ''' <summary>
    ''' Label size and text length the current m_Fuente was fitted for; the costly font search runs
    ''' only when one of them changes.
    ''' </summary>
    Dim m_TamañoLabel As Size
    Dim m_Fuente As Font
    ''' <summary>
    ''' Used both to measure and to draw, so the measured size matches what is painted: centred both
    ''' ways, trimmed at word boundaries.
    ''' </summary>
    Dim m_TipoString As StringFormat
    Dim m_TamañoTexto As Integer

    ''' <summary>
    ''' Viewer window; Nothing while chkActivar2Ventana is unticked.
    ''' </summary>
    Dim m_frm As frmVisorDiscursante

    Public Sub New()
        InitializeComponent()
        ' These two handlers are attached here rather than with Handles, so a designer-generated
        ' Handles on the same event would make it fire twice.
        AddHandler btnStart.Click, AddressOf btnStart_Click
        AddHandler DataGridView1.CellEndEdit, AddressOf DataGridView1_CellEndEdit
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only a real row supplies a limit; the grid's new-entry row or no row leaves
        ' m_FilaSeleccionada and both marks as they were.
        If DataGridView1.CurrentRow IsNot Nothing AndAlso Not DataGridView1.CurrentRow.IsNewRow Then
            m_FilaSeleccionada = DataGridView1.CurrentRow.Index
            ' Val reads the leading number of the minutes column: "4" gives 4:00, and text that is
            ' not a number gives zero, i.e. no limit.
            m_Marca = TimeSpan.FromMinutes(Val(DataGridView1.CurrentRow.Cells(1).Value))
            ' With 4 minutes and UltimosSegundos = 30, the warning starts at 3:30.
            m_Marca30 = m_Marca.Subtract(TimeSpan.FromSeconds(m_objFormatoTexto.UltimosSegundos))
        End If
        m_Inicio = DateTime.Now
        ' Expected finish time, e.g. a start at 10:00:00 with a 4-minute limit shows 10:04:00.
        lblHoraConclusion.Text = m_Inicio.Add(m_Marca).ToString("HH:mm:ss")
        Me.Timer1.Start()
        Me.btnStart.Enabled = False
        Me.btnReset.Enabled = True
        ' Re-sends the minutes message now that m_FilaSeleccionada is set; that handler does
        ' nothing while it is -1.
        Me.chkVisualizarMinutos_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs the same refresh as a cell change, so an edited title or minute count shows at once in
    ''' lblInfoAsignacionSeleccionada.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        Me.DataGridView1_CurrentCellChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Holds the active cell editor so its KeyPress is handled through WithEvents; TryCast leaves
    ''' it Nothing for non-text editors, which detaches the handler.
    ''' </summary>
    Dim WithEvents cellTextBox As DataGridViewTextBoxEditingControl
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, _
      ByVal e As DataGridViewEditingControlShowingEventArgs) _
      Handles DataGridView1.EditingControlShowing

        cellTextBox = TryCast(e.Control, DataGridViewTextBoxEditingControl)

    End Sub

    Private Sub cellTextBox_KeyPress(ByVal sender As Object, _
      ByVal e As KeyPressEventArgs) Handles cellTextBox.KeyPress

        ' Only column 1 (minutes) is restricted; other columns take any text.
        If DataGridView1.CurrentCell.ColumnIndex <> 1 Then Exit Sub

        ' Digits and control keys such as Backspace pass; anything else is swallowed, so the
        ' minutes cell can hold only whole numbers.
        If Not Char.IsDigit(e.KeyChar) AndAlso _
           Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
            Exit Sub
        End If

        Dim tb As TextBox = TryCast(sender, TextBox)
        If tb Is Nothing Then
            e.Handled = True
            Exit Sub
        End If

        ' SO REPLACE CONTENTS
        If tb.SelectionLength = tb.TextLength Then
            ' Clears the whole selection before the digit is inserted, so typing over a selected
            ' cell replaces it.
            tb.Text = String.Empty
        End If

    End Sub

    Private Sub frmMenu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close.
        If MsgBox("¿Estas Seguro que deseas Salir?", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then
            e.Cancel = True
        Else
            ' The timer is stopped so no tick tries to draw on a closing form.
            Timer1.Enabled = False
        End If
    End Sub

    Dim m_objFormatoTexto As melbeVanSalon.cFormatoTexto
    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the form and processes pending messages before Label1's Graphics is taken.
        Me.Visible = True
        System.Windows.Forms.Application.DoEvents()

        m_Lienzo = Me.Label1.CreateGraphics

        ' Built once here and reused for every measure and draw in MostrarHora.
        m_TipoString = New StringFormat
        m_TipoString.Alignment = StringAlignment.Center
        m_TipoString.LineAlignment = StringAlignment.Center
        m_TipoString.Trimming = StringTrimming.Word

        ' Settings shared with frmConfig through mnuConfiguracion; changes made there take effect
        ' at the next Start or draw.
        m_objFormatoTexto = New cFormatoTexto

        System.Windows.Forms.Application.DoEvents()

    End Sub

    Private Sub MostrarHora()
        Dim imgGrafico As Graphics

        Dim Estado As Integer = 1

        Try

            ' Elapsed time of the current run plus any accumulated time.
            Dim CrDiff As TimeSpan = Date.Now.Subtract(Me.m_Inicio).Add(Me.m_Acumulado)

            ' Limit is checked first, so past 4:00 the state is 3 even though 3:30 is also passed;
            ' at 3:45 it is 2; at 3:00 it is 1.
            If (Me.m_Marca <> System.TimeSpan.Zero) AndAlso (CrDiff > Me.m_Marca) Then
                Estado = 3
            ElseIf (Me.m_Marca30 <> System.TimeSpan.Zero) AndAlso (CrDiff > Me.m_Marca30) Then
                Estado = 2
            Else
                Estado = 1
            End If

            If m_objFormatoTexto.CronometroProgresivo = False Then
                ' Countdown mode shows elapsed minus the limit: at 3:45 of 4:00 that is -0:15,
                ' shown as "00:15". After the limit it turns positive and grows again, with only
                ' the state-3 colours to tell the two apart.
                CrDiff = Date.Now.Subtract(Me.m_Inicio).Add(Me.m_Acumulado).Subtract(Me.m_Marca)
            End If

            Dim strTexto As String
            ' Hours appear only when nonzero: 1:05:07 versus 05:07. Abs removes the minus sign of
            ' a countdown.
            If CrDiff.Hours <> 0 Then
                strTexto = Math.Abs(CrDiff.Hours).ToString() & ":" & _
                                Math.Abs(CrDiff.Minutes).ToString("00") & ":" & _
                                Math.Abs(CrDiff.Seconds).ToString("00")
            Else
                strTexto = (Math.Abs(CrDiff.Minutes).ToString("00") & ":" & _
                                Math.Abs(CrDiff.Seconds).ToString("00"))
            End If

            ' A failure in the viewer window is swallowed here so Label1 still gets drawn.
            Try
                If Not Me.m_frm Is Nothing Then
                    Me.m_frm.MostrarHora(strTexto, m_objFormatoTexto.Color(Estado), m_objFormatoTexto.ColorFondo(Estado))
                End If
            Catch ex As Exception

            End Try

            ' Refits the font when the label is resized or the text length changes, e.g. "59:59"
            ' (5 characters) becoming "1:00:00" (7).
            If Me.m_TamañoLabel <> Me.Label1.Size OrElse Me.m_TamañoTexto <> strTexto.Length Then

                Me.m_TamañoLabel = Me.Label1.Size
                Me.m_TamañoTexto = strTexto.Length


                Dim EstiloFuente As FontStyle = FontStyle.Bold

                Dim TextSize As SizeF
                Dim charFirst, linesFilled As Integer


                ' Look for the Max size for all Lines
                Dim iSize As Integer = 700
                ' The old font is disposed before the search, since each try creates a new Font.
                If Me.m_Fuente IsNot Nothing Then Me.m_Fuente.Dispose()
                ' Counts down from 700 px in steps of 2 and keeps the first size at which the text
                ' lays out as one complete line within the screen's working area and also fits
                ' Label1's client area. Sizes that fail are disposed, and the search stops below 6
                ' px.
                Do
                    Me.m_Fuente = New Font("Arial", iSize, EstiloFuente, GraphicsUnit.Pixel)
                    TextSize = Me.m_Lienzo.MeasureString(strTexto, _
                                        Me.m_Fuente, _
                                        New SizeF(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width, _
                                                    System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height), _
                                        Me.m_TipoString, _
                                        charFirst, _
                                        linesFilled)

                    If linesFilled = 1 AndAlso charFirst = strTexto.Length Then
                        If TextSize.Width <= Me.Label1.ClientSize.Width Then
                            If TextSize.Height <= Me.Label1.ClientSize.Height Then
                                Exit Do
                            End If
                        End If

                    End If
                    Me.m_Fuente.Dispose()
                    Me.m_Fuente = Nothing
                    iSize = iSize - 2
                Loop While iSize >= 6

            End If

            'Graficamos
            Dim bmpNuevo As Bitmap = New Bitmap(Me.Label1.Width, Me.Label1.Height)
            ' The frame is drawn off screen and then copied to the label in one DrawImage.
            imgGrafico = Graphics.FromImage(bmpNuevo)

            imgGrafico.FillRectangle(New SolidBrush(m_objFormatoTexto.ColorFondo(Estado)), Me.Label1.ClientRectangle)
            imgGrafico.DrawString(strTexto, Me.m_Fuente, New SolidBrush(m_objFormatoTexto.Color(Estado)), New RectangleF(0, 0, Me.Label1.ClientSize.Width, Me.Label1.ClientSize.Height), m_TipoString)

            ' A fresh Graphics is taken from the label for every copy.
            Me.m_Lienzo.Dispose()
            Me.m_Lienzo = Nothing
            m_Lienzo = Me.Label1.CreateGraphics
            Me.m_Lienzo.DrawImage(bmpNuevo, 0, 0)
            imgGrafico.Dispose()
            bmpNuevo.Dispose()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping during the draw makes the interval count from the end of each redraw.
        Me.Timer1.Stop()
        Me.MostrarHora()
        Me.Timer1.Start()
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Me.Timer1.Stop()
        Me.Timer1.Enabled = False
        If m_FilaSeleccionada > -1 Then

            ' Time used, formatted like the display: h:mm:ss when an hour or more, else mm:ss.
            Dim tsCantidad As TimeSpan = Date.Now.Subtract(Me.m_Inicio).Add(Me.m_Acumulado)
            If tsCantidad.Hours > 0 Then
                Me.DataGridView1.Rows.Item(m_FilaSeleccionada).Cells(2).Value = tsCantidad.Hours.ToString() & ":" & _
                                                                                tsCantidad.Minutes.ToString("00") & ":" & _
                                                                                tsCantidad.Seconds.ToString("00")
            Else
                Me.DataGridView1.Rows.Item(m_FilaSeleccionada).Cells(2).Value = tsCantidad.Minutes.ToString("00") & ":" & _
                                                                 tsCantidad.Seconds.ToString("00")
            End If
            ' Moves to the minutes cell of the next row, so the next Start times the following
            ' item.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows.Item(m_FilaSeleccionada + 1).Cells(1)

        End If
        m_FilaSeleccionada = -1
        m_Acumulado = New TimeSpan(0)

        ' Restarting the base time makes the redraw show zero, or the full limit in countdown
        ' mode. The timer is stopped, so that frame stays.
        m_Inicio = DateTime.Now
        Me.MostrarHora()
        Me.btnStart.Enabled = True
        Me.btnReset.Enabled = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Me.lblHoraActual.Text = DateTime.Now.ToString("HH:mm:ss")
        ' Clock tick; also unticks chkActivar2Ventana when the viewer has been closed, so the
        ' checkbox follows the window.
        If chkActivar2Ventana.Checked = True Then
            ' Si el frm ya a sido cerrado destildamos el check de discursante.
            If Me.m_frm Is Nothing OrElse Me.m_frm.Created = False Then
                chkActivar2Ventana.Checked = False
            End If

        End If
    End Sub

    Private Sub chkActivar2Ventana_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActivar2Ventana.CheckedChanged

        ' Timer1 is paused while the viewer is created or destroyed, then set back to whatever it
        ' was.
        Dim blnOriginal As Boolean = Me.Timer1.Enabled
        Me.Timer1.Enabled = False

        If chkActivar2Ventana.Checked = True Then
            gb2Ventana.Enabled = True
            ' The new window takes its topmost and maximized state from the two option checkboxes.
            Me.m_frm = New frmVisorDiscursante(Me)
            Me.m_frm.TopMost = Me.chkSiempreEncima2Ventana.Checked

            If Me.chkMaximizar2Ventana.Checked Then
                Me.m_frm.WindowState = FormWindowState.Maximized
            Else
                Me.m_frm.WindowState = FormWindowState.Normal
            End If

            Me.m_frm.Show()
        Else
            Me.gb2Ventana.Enabled = False
            Me.m_frm.Close()
            Me.m_frm.Dispose()
            Me.m_frm = Nothing
        End If

        Me.Timer1.Enabled = blnOriginal

    End Sub

    Private Sub chkMaximizar2Ventana_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMaximizar2Ventana.CheckedChanged
        If Not Me.m_frm Is Nothing Then
            If chkMaximizar2Ventana.Checked = True Then
                Me.m_frm.WindowState = FormWindowState.Maximized
            Else
                ' Unticking does not undo a minimize the user made.
                If Me.m_frm.WindowState <> FormWindowState.Minimized Then
                    Me.m_frm.WindowState = FormWindowState.Normal
                End If
            End If

        End If
    End Sub

    Private Sub chkSiempreEncima2Ventana_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSiempreEncima2Ventana.CheckedChanged
        If Not Me.m_frm Is Nothing Then
            Me.m_frm.TopMost = chkSiempreEncima2Ventana.Checked
        End If
    End Sub

    Private Sub btnBorrarMensaje_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrarMensaje.Click
        Me.chkVisualizarMensaje.Checked = False
        Me.txtMensaje.Clear()
    End Sub

    Private Sub txtMensaje_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMensaje.TextChanged
        ' Any edit unticks the send box, so the viewer never keeps showing text that differs from
        ' the box; ticking it again sends the new text.
        Me.chkVisualizarMensaje.Checked = False
    End Sub

    Private Sub chkVisualizarMensaje_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisualizarMensaje.CheckedChanged
        If Me.chkVisualizarMensaje.Checked = True Then
            ' Trimmed text is sent in the state-0 colours; the unticked branch sends an empty
            ' string to clear the message.
            Me.m_frm.MostrarMensaje(Me.txtMensaje.Text.Trim, Me.m_objFormatoTexto.Color(0), Me.m_objFormatoTexto.ColorFondo(0))
        Else
            Me.m_frm.MostrarMensaje("", Me.m_objFormatoTexto.Color(0), Me.m_objFormatoTexto.ColorFondo(0))
        End If
    End Sub

    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged

        ' Nothing changes while a timing runs, so browsing the list does not disturb the labels or
        ' the viewer.
        If Me.Timer1.Enabled Then Exit Sub ' No hace nada si hay una marcado en curso...

        If DataGridView1.CurrentRow Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then
            Me.lblInfoAsignacionSeleccionada.Text = ""
        Else
            ' Info text such as "Lectura de la Biblia (4 min.)".
            Me.lblInfoAsignacionSeleccionada.Text = DataGridView1.CurrentRow.Cells(0).Value & " (" & DataGridView1.CurrentRow.Cells(1).Value & " min.)"
        End If

        Me.chkVisualizarMinutos_CheckedChanged(Nothing, Nothing)

    End Sub

    Private Sub chkVisualizarMinutos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisualizarMinutos.CheckedChanged
        ' Needs both a row being timed and an open viewer.
        If Me.m_FilaSeleccionada = -1 Then Exit Sub ' si no hay ninguna asignacion seleccionada no hace nada
        If m_frm Is Nothing Then Exit Sub

        If Me.chkVisualizarMinutos.Checked = True Then
            Me.txtMensaje.Enabled = False
            Me.chkVisualizarMensaje.Checked = False
            Me.chkVisualizarMensaje.Enabled = False
            Me.btnBorrarMensaje.Enabled = False
            ' The message comes from the grid's current row, e.g. "4 min."; a non-numeric minute
            ' cell sends an empty message instead.
            If Not (DataGridView1.CurrentRow.IsNewRow) AndAlso IsNumeric(DataGridView1.CurrentRow.Cells(1).Value) Then
                Me.m_frm.MostrarMensaje(DataGridView1.CurrentRow.Cells(1).Value & " min.", Me.m_objFormatoTexto.Color(0), Me.m_objFormatoTexto.ColorFondo(0))
            Else
                Me.m_frm.MostrarMensaje("", Me.m_objFormatoTexto.Color(0), Me.m_objFormatoTexto.ColorFondo(0))
            End If

        Else
            txtMensaje.Enabled = True
            chkVisualizarMensaje.Enabled = True
            btnBorrarMensaje.Enabled = True
            Me.m_frm.MostrarMensaje("", Me.m_objFormatoTexto.Color(0), Me.m_objFormatoTexto.ColorFondo(0))
        End If

    End Sub

    Private Sub GrabarLista(ByVal Plantilla As String)
        Dim FicheroLista As IO.FileStream
        Dim w As IO.StreamWriter
        Dim strTextoLinea As String

        ' Field separator for the list file; CargarLista splits on the same character.
        Dim separador As String = "·"

        ' Any existing file is removed first, so the list fully replaces it.
        If IO.File.Exists(Plantilla) Then
            IO.File.Delete(Plantilla)
        End If

        FicheroLista = New IO.FileStream(Plantilla, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.Write)
        ' Encoding.Default here matches the one CargarLista reads with.
        w = New IO.StreamWriter(FicheroLista, System.Text.Encoding.Default)


        For Each fila As DataGridViewRow In DataGridView1.Rows
            If fila.IsNewRow = False Then

                ' Title, minutes and time used; an empty cell adds nothing, so an untimed row ends
                ' with the separator, e.g. "Lectura de la Biblia·4·".
                strTextoLinea = fila.Cells(0).Value & separador & fila.Cells(1).Value & separador & fila.Cells(2).Value
                w.WriteLine(strTextoLinea)
            End If
        Next



        w.Close()
        FicheroLista.Close()

    End Sub

    Private Sub CargarLista(ByVal Plantilla As String)
        Dim FicheroLista As IO.StreamReader
        Dim LineaNumero As Integer
        Dim LineaTexto As String
        Dim ElementosLinea As String()
        Const delimitador As Char = "·"

        FicheroLista = New IO.StreamReader(Plantilla, System.Text.Encoding.Default)
        LineaNumero = 0

        ' Loading replaces the whole list rather than appending.
        DataGridView1.Rows.Clear()
        Do While FicheroLista.Peek > -1
            LineaTexto = FicheroLista.ReadLine()
            If LineaTexto Is Nothing Then GoTo SiguienteLinea

            ElementosLinea = LineaTexto.Split(delimitador)

            ' Each field fills one cell in column order; a line with one field leaves the other
            ' cells empty.
            DataGridView1.Rows.Add(ElementosLinea) ' adding item list...


SiguienteLinea:
        Loop

        FicheroLista.Close()
    End Sub

    Private Sub mnuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalir.Click
        Me.Close()
    End Sub

    Private Sub mnuLeerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLeerLista.Click
        Dim dlgAbrirFichero As New OpenFileDialog
        dlgAbrirFichero.CheckFileExists = True
        dlgAbrirFichero.CheckPathExists = True
        dlgAbrirFichero.InitialDirectory = tjUtilPack.Ruta.Raiz
        dlgAbrirFichero.Title = "Seleccionar Fichero"
        dlgAbrirFichero.Filter = "Plantillas(*.lcs)|*.lcs"
        dlgAbrirFichero.FilterIndex = 0

        If dlgAbrirFichero.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            CargarLista(dlgAbrirFichero.FileName)
        End If
    End Sub

    Private Sub mnuGrabarLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGrabarLista.Click
        Dim dlgGrabar As New SaveFileDialog
        Dim Fichero As String

        ' Rows.Count includes the grid's new-entry row, so 1 or fewer means no data.
        If DataGridView1.Rows.Count <= 1 Then
            MsgBox("No hay datos en la lista para guerdar", MsgBoxStyle.Information, "Grabar Lista")
            Exit Sub
        End If

        dlgGrabar.Filter = "Plantillas(*.lcs)|*.lcs"
        dlgGrabar.FilterIndex = 0
        dlgGrabar.RestoreDirectory = True
        dlgGrabar.AddExtension = True
        dlgGrabar.DefaultExt = "lcs"
        dlgGrabar.InitialDirectory = tjUtilPack.Ruta.Raiz

        If dlgGrabar.ShowDialog = Windows.Forms.DialogResult.OK Then
            Fichero = dlgGrabar.FileName
            If Not Fichero Is Nothing Then GrabarLista(Fichero)
        End If
    End Sub

    Private Sub mnuConfiguracion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfiguracion.Click
        ' The dialog edits m_objFormatoTexto itself, so the form sees the new settings once it
        ' closes.
        Using dlgConfig As New frmConfig(Me.m_objFormatoTexto)
            dlgConfig.Owner = Me
            dlgConfig.ShowDialog()
        End Using
    End Sub

    Private Sub mnuAcercaDe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAcercaDe.Click
        tjUtilPack.Windows.frmAcercaDe.MostrarAcercaDe(Me, "melbeVanSalon", True)
    End Sub
End Class
