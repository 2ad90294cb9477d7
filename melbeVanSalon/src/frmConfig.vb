''' <summary>
''' Dialog that edits a cFormatoTexto handed in by its caller. Load copies the object's colours,
''' direction and seconds into the controls. Each colour button opens the shared ColorDialog1 on its
''' swatch's current colour and stores the choice in that swatch's BackColor. Guardar copies the
''' controls back into the same object, saves it to the configuration file and closes; Cancelar just
''' closes, so the object keeps its earlier values.
''' </summary>
Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The object is kept by reference, so Guardar changes the caller's own instance as well as the
    ''' file.
    ''' </summary>
    Public Sub New(ByVal objFormatoTexto As cFormatoTexto)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        m_objFormatoTexto = objFormatoTexto

    End Sub

    Private m_objFormatoTexto As cFormatoTexto

    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizarDatosPantalla()
    End Sub

    Private Sub btnColor0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor0.Click

        ' Presetting Color to the current swatch means a cancelled ColorDialog returns that same
        ' colour, which leaves the swatch unchanged.
        With Me.ColorDialog1
            .Color = Me.txtColor0.BackColor
            .ShowDialog()
            Me.txtColor0.BackColor = Me.ColorDialog1.Color
        End With
    End Sub

    Private Sub btnColorFondo0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorFondo0.Click

        With Me.ColorDialog1
            .Color = Me.txtColorFondo0.BackColor
            .ShowDialog()
            Me.txtColorFondo0.BackColor = Me.ColorDialog1.Color
        End With
    End Sub


    Private Sub btnColor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor1.Click

        With Me.ColorDialog1
            .Color = Me.txtColor1.BackColor
            .ShowDialog()
            Me.txtColor1.BackColor = Me.ColorDialog1.Color
        End With
    End Sub

    Private Sub btnColorFondo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorFondo1.Click

        With Me.ColorDialog1
            .Color = Me.txtColorFondo1.BackColor
            .ShowDialog()
            Me.txtColorFondo1.BackColor = Me.ColorDialog1.Color
        End With
    End Sub


    Private Sub btnColor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor2.Click

        With Me.ColorDialog1
            .Color = Me.txtColor2.BackColor
            .ShowDialog()
            Me.txtColor2.BackColor = Me.ColorDialog1.Color
        End With
    End Sub

    Private Sub btnColorFondo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorFondo2.Click

        With Me.ColorDialog1
            .Color = Me.txtColorFondo2.BackColor
            .ShowDialog()
            Me.txtColorFondo2.BackColor = Me.ColorDialog1.Color
        End With
    End Sub


    Private Sub btnColor3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor3.Click

        With Me.ColorDialog1
            .Color = Me.txtColor3.BackColor
            .ShowDialog()
            Me.txtColor3.BackColor = Me.ColorDialog1.Color
        End With
    End Sub

    Private Sub btnColorFondo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorFondo3.Click

        With Me.ColorDialog1
            .Color = Me.txtColorFondo3.BackColor
            .ShowDialog()
            Me.txtColorFondo3.BackColor = Me.ColorDialog1.Color
        End With
    End Sub


    Private Sub mnuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGuardar.Click
        ' Order matters: the controls must be copied into the object before onGuardarConfig writes
        ' its fields.
        GuardarDatosPantalla()
        m_objFormatoTexto.onGuardarConfig()
        Me.Close()
    End Sub

    Private Sub GuardarDatosPantalla()

        m_objFormatoTexto.Color(0) = txtColor0.BackColor
        m_objFormatoTexto.ColorFondo(0) = txtColorFondo0.BackColor
        m_objFormatoTexto.Color(1) = txtColor1.BackColor
        m_objFormatoTexto.ColorFondo(1) = txtColorFondo1.BackColor
        m_objFormatoTexto.Color(2) = txtColor2.BackColor
        m_objFormatoTexto.ColorFondo(2) = txtColorFondo2.BackColor
        m_objFormatoTexto.Color(3) = txtColor3.BackColor
        m_objFormatoTexto.ColorFondo(3) = txtColorFondo3.BackColor

        ' Only rbProgresivo is read; rbRegresivo is its false case.
        m_objFormatoTexto.CronometroProgresivo = Me.rbProgresivo.Checked
        m_objFormatoTexto.UltimosSegundos = CInt(Me.nudSegundos.Value)

    End Sub


    Private Sub ActualizarDatosPantalla()

        Me.txtColor0.BackColor = m_objFormatoTexto.Color(0)
        Me.txtColorFondo0.BackColor = m_objFormatoTexto.ColorFondo(0)
        Me.txtColor1.BackColor = m_objFormatoTexto.Color(1)
        Me.txtColorFondo1.BackColor = m_objFormatoTexto.ColorFondo(1)
        Me.txtColor2.BackColor = m_objFormatoTexto.Color(2)
        Me.txtColorFondo2.BackColor = m_objFormatoTexto.ColorFondo(2)
        Me.txtColor3.BackColor = m_objFormatoTexto.Color(3)
        Me.txtColorFondo3.BackColor = m_objFormatoTexto.ColorFondo(3)

        ' False selects rbRegresivo, so exactly one of the two radio buttons reflects the stored
        ' flag.
        If m_objFormatoTexto.CronometroProgresivo Then
            rbProgresivo.Checked = True
        Else
            rbRegresivo.Checked = True
        End If

        ' NumericUpDown throws when given a value outside its Minimum and Maximum, so the stored
        ' seconds must lie in that range for the dialog to load.
        Me.nudSegundos.Value = m_objFormatoTexto.UltimosSegundos

    End Sub

    Private Sub mnuCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancelar.Click
        ' Closing without GuardarDatosPantalla leaves both the cFormatoTexto and the file
        ' untouched.
        Me.Close()
    End Sub


End Class
