''' <summary>
''' Dialog for editing the saved text format. On load it lists the installed font families and sizes
''' 6 to 72, reads the saved settings through a new cFormatoTexto and shows them in the controls.
''' The two colour buttons pick colours into the backgrounds of the colour boxes. mnuGuardar copies
''' the controls back into that same object and saves it, while mnuCancelar closes without writing.
''' </summary>
Public Class frmConfig

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'private members
    Private m_objFormatoTexto As cFormatoTexto
    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objFont As System.Drawing.Text.InstalledFontCollection
        Dim Tamaño As Integer
        Dim objFamily() As FontFamily
        Dim I As Integer

        objFont = New System.Drawing.Text.InstalledFontCollection
        m_objFormatoTexto = New cFormatoTexto
        objFamily = objFont.Families
        With cbFuentes
            For I = 0 To objFamily.GetUpperBound(0)
                .Items.Add(objFamily(I).Name)
            Next
            ' This index is only a placeholder; ActualizarDatosPantalla then sets the text to the
            ' saved font.
            .SelectedIndex = 1
        End With
        With cbTamaño
            For Tamaño = 6 To 72
                .Items.Add(Tamaño.ToString)
            Next
            ' Index 2 is size 8, but the saved size set by ActualizarDatosPantalla replaces it.
            .SelectedIndex = 2
        End With
        ActualizarDatosPantalla()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The dialog starts from the current colour and its result is not checked, so cancelling
        ' leaves the box colour unchanged.
        ColorDialog1.Color = txtColor.BackColor
        ColorDialog1.ShowDialog()
        txtColor.BackColor = ColorDialog1.Color
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ColorDialog1.Color = txtColorFondo.BackColor
        ColorDialog1.ShowDialog()
        txtColorFondo.BackColor = ColorDialog1.Color
    End Sub

    Private Sub mnuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGuardar.Click
        ' The controls must be copied into the object before onGuardarConfig, or the values read
        ' at load would be saved instead.
        GuardarDatosPantalla()
        m_objFormatoTexto.onGuardarConfig()
        Me.Close()
    End Sub
    Private Sub GuardarDatosPantalla()
        m_objFormatoTexto.Fuente = cbFuentes.Text
        m_objFormatoTexto.Tamaño = CInt(cbTamaño.Text)
        m_objFormatoTexto.Color = txtColor.BackColor
        m_objFormatoTexto.ColorFondo = txtColorFondo.BackColor
        m_objFormatoTexto.Negrita = chkNegrita.Checked
        m_objFormatoTexto.Cursiva = chkCursiva.Checked
        m_objFormatoTexto.Subrayado = chkSubrayado.Checked
        ' Any state other than left or centre saves 3 (right).
        If rbtIzquierda.Checked Then
            m_objFormatoTexto.Alineado = 1
        ElseIf rbtCentrado.Checked Then
            m_objFormatoTexto.Alineado = 2
        Else
            m_objFormatoTexto.Alineado = 3
        End If
    End Sub
    Private Sub ActualizarDatosPantalla()
        cbFuentes.Text = m_objFormatoTexto.Fuente
        cbTamaño.Text = CStr(m_objFormatoTexto.Tamaño)
        txtColor.BackColor = m_objFormatoTexto.Color
        chkNegrita.Checked = m_objFormatoTexto.Negrita
        chkCursiva.Checked = m_objFormatoTexto.Cursiva
        chkSubrayado.Checked = m_objFormatoTexto.Subrayado
        ' Any value other than 1 or 2 shows as right, which matches how Configurar treats 3.
        If m_objFormatoTexto.Alineado = 1 Then
            rbtIzquierda.Checked = True
        ElseIf m_objFormatoTexto.Alineado = 2 Then
            rbtCentrado.Checked = True
        Else
            rbtDerecha.Checked = True
        End If
        txtColorFondo.BackColor = m_objFormatoTexto.ColorFondo
    End Sub

    Private Sub mnuCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancelar.Click
        ' Closing without onGuardarConfig leaves the file as it was.
        Me.Close()
    End Sub
End Class
