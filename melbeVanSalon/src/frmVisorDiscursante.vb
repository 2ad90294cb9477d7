Option Strict On
Public Class frmVisorDiscursante

    ''' <summary>
    ''' Graphics obtained from Label1. Both display methods use it to measure candidate fonts, and
    ''' MostrarHora also uses it to paint its finished bitmap. It is created in Load, so neither
    ''' method works before the form has loaded; the failure would be swallowed by their Catch
    ''' blocks.
    ''' </summary>
    Private m_Lienzo As Graphics
    Private m_Inicio As Date
    ''' <summary>
    ''' Cache key together with m_TamañoTexto. The font search in MostrarHora reruns only when the
    ''' label size or the text length changes.
    ''' </summary>
    Private m_TamañoLabel As Size
    ''' <summary>
    ''' Font picked by the last search in MostrarHora, reused on later calls while the cache key
    ''' holds.
    ''' </summary>
    Private m_Fuente As Font
    Private m_TipoString As StringFormat
    Private m_TamañoTexto As Integer

#Region " Windows Form Designer generated code "
    Private m_frmParent As frmMenu
    Public Sub New(frmParent As frmMenu)

        MyBase.New()

        'No need to add code here since all
        'Windows Forms designer generated code is contained within the
        'InitializeComponent() Function that is called below.
        InitializeComponent()

        ' The parent menu is kept so Resize can update its checkbox.
        m_frmParent = frmParent
        'Add initialization code after the call to InitializeComponent
    End Sub

#End Region
    ''' <summary>
    ''' Paints the text into an off-screen bitmap of Label1's size, then copies it onto the label
    ''' with a single DrawImage call.
    ''' </summary>
    Public Sub MostrarHora(Texto As String, Color As Color, ColorFondo As Color)
        Try
            Dim LienzoEscritura As Graphics
            Dim ImgBuff As Bitmap
            Dim Style As FontStyle
            Dim Caracters As Integer
            Dim Lineas As Integer
            Dim EspacioRequerido As SizeF
            ImgBuff = New Bitmap(Label1.Width, Label1.Height)
            LienzoEscritura = Graphics.FromImage(ImgBuff)

            ' Example: "12:30" followed by "12:31" keeps the same length and reuses the font,
            ' while "9:59" followed by "10:00" goes from 4 to 5 characters and triggers a new
            ' search.
            If m_TamañoLabel <> Label1.Size OrElse Texto.Length <> m_TamañoTexto Then
                m_TamañoLabel = Label1.Size
                m_TamañoTexto = Texto.Length
                Style = FontStyle.Bold
                m_TipoString = New StringFormat
                m_TipoString.Alignment = StringAlignment.Center
                m_TipoString.LineAlignment = StringAlignment.Center
                m_TipoString.Trimming = StringTrimming.Word
                If m_Fuente IsNot Nothing Then m_Fuente.Dispose()
                ' Steps down from 700 pixels by 2. The first size that keeps the whole text on one
                ' line and fits within Label1's client area ends the loop. The layout box is the
                ' screen's working area, so wrapping is judged against the screen, not the label.
                For i = 700 To 6 Step -2
                    m_Fuente = New Font("Arial", i, Style, GraphicsUnit.Pixel)
                    EspacioRequerido = m_Lienzo.MeasureString(Texto, m_Fuente, _
                                        New SizeF(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height), _
                                        m_TipoString, Caracters, Lineas)
                    If Lineas = 1 AndAlso Caracters = Texto.Length Then
                        If EspacioRequerido.Width <= Label1.ClientSize.Width Then
                            If EspacioRequerido.Height <= Label1.ClientSize.Height Then
                                Exit For
                            End If
                        End If
                    End If
                    ' Each size that does not fit is disposed before the next, smaller one is
                    ' tried.
                    m_Fuente.Dispose()
                    m_Fuente = Nothing
                Next
            End If

            LienzoEscritura.FillRectangle(New SolidBrush(ColorFondo), Label1.ClientRectangle)

            LienzoEscritura.DrawString(Texto, m_Fuente, New SolidBrush(Color), _
                                       New RectangleF(0, 0, Label1.ClientSize.Width, Label1.ClientSize.Height), m_TipoString)
            ' Replaces the measuring Graphics with a fresh one from Label1 before drawing.
            m_Lienzo.Dispose()
            m_Lienzo = Nothing
            m_Lienzo = Label1.CreateGraphics
            m_Lienzo.DrawImage(ImgBuff, 0, 0)
            LienzoEscritura.Dispose()
            ImgBuff.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sizes and shows text on Label2 through its Font and Text properties. Unlike MostrarHora, it
    ''' searches sizes from 100 down to 30 on every call, with no cache. Empty text only clears the
    ''' label.
    ''' </summary>
    Public Sub MostrarMensaje(Texto As String, Color As Color, ColorFondo As Color)
        Try
            Dim ContadorCaracteres As Integer
            Dim ContadorLineas As Integer
            Dim TamañoFuente As Font
            Dim Style As FontStyle
            Dim TamañoNecesario As SizeF
            If Texto.Length = 0 Then
                Label2.Text = ""
                Exit Sub
            End If
            Style = FontStyle.Bold
            For i = 100 To 30 Step -1
                TamañoFuente = New Font("Arial", i, Style, GraphicsUnit.Pixel)
                TamañoNecesario = m_Lienzo.MeasureString(Texto, TamañoFuente, _
                                                         New SizeF(Screen.PrimaryScreen.WorkingArea.Width, _
                Screen.PrimaryScreen.WorkingArea.Height), m_TipoString, ContadorCaracteres, ContadorLineas)
                If ContadorLineas = 1 AndAlso ContadorCaracteres = Texto.Length Then
                    If TamañoNecesario.Width <= Label2.ClientSize.Width Then
                        If TamañoNecesario.Height <= Label2.ClientSize.Height Then
                            Exit For
                        End If
                    End If
                End If
                ' At 30 pixels the font is kept even if it does not fit, so Label2 always receives
                ' a font.
                If i = 30 Then
                    Exit For
                Else
                    TamañoFuente.Dispose()
                    TamañoFuente = Nothing
                End If
            Next
            Label2.ForeColor = Color
            Label2.BackColor = ColorFondo
            Label2.Font = TamañoFuente
            Label2.TextAlign = ContentAlignment.MiddleCenter
            Label2.Text = Texto
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Sets up the measuring Graphics and the centred, word-trimmed StringFormat that both methods
    ''' measure with.
    ''' </summary>
    Private Sub frmVisorDiscursante_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        m_Lienzo = Label1.CreateGraphics
        m_TipoString = New StringFormat
        m_TipoString.Alignment = StringAlignment.Center
        m_TipoString.LineAlignment = StringAlignment.Center
        m_TipoString.Trimming = StringTrimming.Word
    End Sub

    ''' <summary>
    ''' Mirrors whether this window is maximized onto the parent menu's checkbox, provided the form
    ''' was given a parent.
    ''' </summary>
    Private Sub frmVisorDiscursante_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        If m_frmParent IsNot Nothing Then
            m_frmParent.chkMaximizar2Ventana.Checked = Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        End If
    End Sub
End Class
