' Edits the display style of the daily text and of its comment (font, size, colour, bold, italic,
' underline), plus a background colour, keeping the values in a cFormatoTexto. Load fills the font
' and size lists and then copies the stored values into the controls. Guardar copies the controls
' back, has cFormatoTexto persist them and closes. Cancelar only closes, so the edits are lost
' with the form.
Option Strict Off
Option Explicit On 

Public Class frmConfig

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Created in Load before the controls are filled; ActualizarDatosPantalla and
    ''' GuardarDatosPantalla both read or write this one instance.
    ''' </summary>
    Private m_objFormatoTexto As cFormatoTexto
    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objFonts As System.Drawing.Text.InstalledFontCollection
        Dim acFonts() As System.Drawing.FontFamily
        Dim c As Integer

        objFonts = New Drawing.Text.InstalledFontCollection
        m_objFormatoTexto = New cFormatoTexto
        'Texto
        acFonts = objFonts.Families
        With cbFuentes_Texto
            For c = 0 To acFonts.GetUpperBound(0)
                .Items.Add(acFonts(c).Name)
            Next c
            ' Index 1 is only a starting choice; ActualizarDatosPantalla later assigns the stored
            ' font name to Text.
            .SelectedIndex = 1
        End With
        'Comentario
        acFonts = objFonts.Families
        With cbFuentes_Comentario
            For c = 0 To acFonts.GetUpperBound(0)
                .Items.Add(acFonts(c).Name)
            Next c
            .SelectedIndex = 1
        End With

        'Texto
        With cbTamaño_Texto
            ' Sizes run from 6 to 72, so index 2 selects "8" until the stored size is applied.
            For c = 6 To 72
                .Items.Add(c.ToString)
            Next c
            .SelectedIndex = 2
        End With

        'Comentarios
        With cbTamaño_Comentario
            For c = 6 To 72
                .Items.Add(c.ToString)
            Next c
            .SelectedIndex = 2
        End With

        'Leer datos previos
        ActualizarDatosPantalla()
    End Sub

    ''' <summary>
    ''' The chosen colour lives in the swatch's BackColor. The dialog opens on it and its Color is
    ''' copied back however it closes, so a cancelled dialog keeps the colour it started with and
    ''' nothing changes.
    ''' </summary>
    Private Sub btnColor_Texto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor_Texto.Click
        ColorDialog1.Color = txtColor_Texto.BackColor
        ColorDialog1.ShowDialog()
        txtColor_Texto.BackColor = ColorDialog1.Color
    End Sub

    Private Sub btnColor_Comentario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor_Comentario.Click
        ColorDialog1.Color = txtColor_Comentario.BackColor
        ColorDialog1.ShowDialog()
        txtColor_Comentario.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' Same pattern for the background colour swatch.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ColorDialog1.Color = txtColorFondo.BackColor
        ColorDialog1.ShowDialog()
        txtColorFondo.BackColor = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' The controls are copied into m_objFormatoTexto before onGuardarConfig, so what is saved is
    ''' what the user sees.
    ''' </summary>
    Private Sub mnuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGuardar.Click
        GuardarDatosPantalla()
        m_objFormatoTexto.onGuardarConfig()
        Close()
    End Sub

    Private Sub GuardarDatosPantalla()
        'Datos del Formulario
        m_objFormatoTexto.ColorFondo = txtColorFondo.BackColor

        'Fondo Texto
        m_objFormatoTexto.Texto_Fuente = cbFuentes_Texto.Text
        ' Option Strict Off lets the size text be assigned to Texto_Tamaño with a conversion at
        ' run time.
        m_objFormatoTexto.Texto_Tamaño = cbTamaño_Texto.Text
        m_objFormatoTexto.Texto_Color = txtColor_Texto.BackColor
        m_objFormatoTexto.Texto_Negrita = chkNegrita_Texto.Checked
        m_objFormatoTexto.Texto_Cursiva = chkCursiva_Texto.Checked
        m_objFormatoTexto.Texto_Subrayado = chkSubrayado_Texto.Checked

        'Fondo Comentario
        m_objFormatoTexto.Comentario_Fuente = cbFuentes_Comentario.Text
        m_objFormatoTexto.Comentario_Tamaño = cbTamaño_Comentario.Text
        m_objFormatoTexto.Comentario_Color = txtColor_Comentario.BackColor
        m_objFormatoTexto.Comentario_Negrita = chkNegrita_Comentario.Checked
        m_objFormatoTexto.Comentario_Cursiva = chkCursiva_Comentario.Checked
        m_objFormatoTexto.Comentario_Subrayado = chkSubrayado_Comentario.Checked
    End Sub

    ''' <summary>
    ''' Field-for-field mirror of GuardarDatosPantalla; a setting added to one needs adding to the
    ''' other.
    ''' </summary>
    Private Sub ActualizarDatosPantalla()
        'Datos del Formulario
        txtColorFondo.BackColor = m_objFormatoTexto.ColorFondo

        'Fondo Texto
        cbFuentes_Texto.Text = m_objFormatoTexto.Texto_Fuente
        cbTamaño_Texto.Text = m_objFormatoTexto.Texto_Tamaño
        txtColor_Texto.BackColor = m_objFormatoTexto.Texto_Color
        chkNegrita_Texto.Checked = m_objFormatoTexto.Texto_Negrita
        chkCursiva_Texto.Checked = m_objFormatoTexto.Texto_Cursiva
        chkSubrayado_Texto.Checked = m_objFormatoTexto.Texto_Subrayado

        'Fondo Comentario
        cbFuentes_Comentario.Text = m_objFormatoTexto.Comentario_Fuente
        cbTamaño_Comentario.Text = m_objFormatoTexto.Comentario_Tamaño
        txtColor_Comentario.BackColor = m_objFormatoTexto.Comentario_Color
        chkNegrita_Comentario.Checked = m_objFormatoTexto.Comentario_Negrita
        chkCursiva_Comentario.Checked = m_objFormatoTexto.Comentario_Cursiva
        chkSubrayado_Comentario.Checked = m_objFormatoTexto.Comentario_Subrayado
    End Sub

    ''' <summary>
    ''' There is no save call here, so the stored configuration is unchanged.
    ''' </summary>
    Private Sub mnuCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancelar.Click
        Close()
    End Sub
End Class
