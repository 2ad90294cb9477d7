Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuGuardar As System.Windows.Forms.MenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenDialogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuCancelar As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuCancelar = New System.Windows.Forms.MenuItem
        Me.mnuGuardar = New System.Windows.Forms.MenuItem
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenDialogo = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnColorFondo0 = New System.Windows.Forms.Button
        Me.txtColorFondo0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnColor0 = New System.Windows.Forms.Button
        Me.txtColor0 = New System.Windows.Forms.TextBox
        Me.lblColor = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnColorFondo1 = New System.Windows.Forms.Button
        Me.txtColorFondo1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnColor1 = New System.Windows.Forms.Button
        Me.txtColor1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.nudSegundos = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnColorFondo2 = New System.Windows.Forms.Button
        Me.txtColorFondo2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnColor2 = New System.Windows.Forms.Button
        Me.txtColor2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnColorFondo3 = New System.Windows.Forms.Button
        Me.txtColorFondo3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnColor3 = New System.Windows.Forms.Button
        Me.txtColor3 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbRegresivo = New System.Windows.Forms.RadioButton
        Me.rbProgresivo = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nudSegundos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCancelar, Me.mnuGuardar})
        '
        'mnuCancelar
        '
        Me.mnuCancelar.Index = 0
        Me.mnuCancelar.Text = "Cancelar"
        '
        'mnuGuardar
        '
        Me.mnuGuardar.Index = 1
        Me.mnuGuardar.Text = "Guardar"
        '
        'OpenDialogo
        '
        Me.OpenDialogo.Filter = "WT Library|wtlib.exe|Todos los Archivos|*.*"
        Me.OpenDialogo.Title = "Ruta del WT Library"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnColorFondo0)
        Me.GroupBox1.Controls.Add(Me.txtColorFondo0)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnColor0)
        Me.GroupBox1.Controls.Add(Me.txtColor0)
        Me.GroupBox1.Controls.Add(Me.lblColor)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(178, 74)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mensaje"
        '
        'btnColorFondo0
        '
        Me.btnColorFondo0.Location = New System.Drawing.Point(142, 40)
        Me.btnColorFondo0.Name = "btnColorFondo0"
        Me.btnColorFondo0.Size = New System.Drawing.Size(21, 18)
        Me.btnColorFondo0.TabIndex = 10
        Me.btnColorFondo0.Text = "Button2"
        '
        'txtColorFondo0
        '
        Me.txtColorFondo0.BackColor = System.Drawing.Color.Black
        Me.txtColorFondo0.Location = New System.Drawing.Point(94, 40)
        Me.txtColorFondo0.MaxLength = 1
        Me.txtColorFondo0.Name = "txtColorFondo0"
        Me.txtColorFondo0.Size = New System.Drawing.Size(48, 20)
        Me.txtColorFondo0.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Color Fondo"
        '
        'btnColor0
        '
        Me.btnColor0.Location = New System.Drawing.Point(142, 15)
        Me.btnColor0.Name = "btnColor0"
        Me.btnColor0.Size = New System.Drawing.Size(21, 18)
        Me.btnColor0.TabIndex = 7
        Me.btnColor0.Text = "Button1"
        '
        'txtColor0
        '
        Me.txtColor0.BackColor = System.Drawing.Color.Black
        Me.txtColor0.Location = New System.Drawing.Point(94, 14)
        Me.txtColor0.MaxLength = 1
        Me.txtColor0.Name = "txtColor0"
        Me.txtColor0.Size = New System.Drawing.Size(48, 20)
        Me.txtColor0.TabIndex = 6
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(6, 16)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(64, 16)
        Me.lblColor.TabIndex = 5
        Me.lblColor.Text = "Color"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnColorFondo1)
        Me.GroupBox2.Controls.Add(Me.txtColorFondo1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.btnColor1)
        Me.GroupBox2.Controls.Add(Me.txtColor1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(227, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(178, 74)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dentro del Tiempo"
        '
        'btnColorFondo1
        '
        Me.btnColorFondo1.Location = New System.Drawing.Point(142, 40)
        Me.btnColorFondo1.Name = "btnColorFondo1"
        Me.btnColorFondo1.Size = New System.Drawing.Size(21, 18)
        Me.btnColorFondo1.TabIndex = 10
        Me.btnColorFondo1.Text = "Button2"
        '
        'txtColorFondo1
        '
        Me.txtColorFondo1.BackColor = System.Drawing.Color.Black
        Me.txtColorFondo1.Location = New System.Drawing.Point(94, 40)
        Me.txtColorFondo1.MaxLength = 1
        Me.txtColorFondo1.Name = "txtColorFondo1"
        Me.txtColorFondo1.Size = New System.Drawing.Size(48, 20)
        Me.txtColorFondo1.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Color Fondo"
        '
        'btnColor1
        '
        Me.btnColor1.Location = New System.Drawing.Point(142, 15)
        Me.btnColor1.Name = "btnColor1"
        Me.btnColor1.Size = New System.Drawing.Size(21, 18)
        Me.btnColor1.TabIndex = 7
        Me.btnColor1.Text = "Button1"
        '
        'txtColor1
        '
        Me.txtColor1.BackColor = System.Drawing.Color.Black
        Me.txtColor1.Location = New System.Drawing.Point(94, 14)
        Me.txtColor1.MaxLength = 1
        Me.txtColor1.Name = "txtColor1"
        Me.txtColor1.Size = New System.Drawing.Size(48, 20)
        Me.txtColor1.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Color"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.nudSegundos)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.btnColorFondo2)
        Me.GroupBox3.Controls.Add(Me.txtColorFondo2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.btnColor2)
        Me.GroupBox3.Controls.Add(Me.txtColor2)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(227, 102)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(178, 96)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ultimos segundos del final"
        '
        'nudSegundos
        '
        Me.nudSegundos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudSegundos.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudSegundos.Location = New System.Drawing.Point(94, 67)
        Me.nudSegundos.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudSegundos.Name = "nudSegundos"
        Me.nudSegundos.Size = New System.Drawing.Size(48, 20)
        Me.nudSegundos.TabIndex = 12
        Me.nudSegundos.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Segundos:"
        '
        'btnColorFondo2
        '
        Me.btnColorFondo2.Location = New System.Drawing.Point(142, 40)
        Me.btnColorFondo2.Name = "btnColorFondo2"
        Me.btnColorFondo2.Size = New System.Drawing.Size(21, 18)
        Me.btnColorFondo2.TabIndex = 10
        Me.btnColorFondo2.Text = "Button2"
        '
        'txtColorFondo2
        '
        Me.txtColorFondo2.BackColor = System.Drawing.Color.Black
        Me.txtColorFondo2.Location = New System.Drawing.Point(94, 40)
        Me.txtColorFondo2.MaxLength = 1
        Me.txtColorFondo2.Name = "txtColorFondo2"
        Me.txtColorFondo2.Size = New System.Drawing.Size(48, 20)
        Me.txtColorFondo2.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Color Fondo"
        '
        'btnColor2
        '
        Me.btnColor2.Location = New System.Drawing.Point(142, 15)
        Me.btnColor2.Name = "btnColor2"
        Me.btnColor2.Size = New System.Drawing.Size(21, 18)
        Me.btnColor2.TabIndex = 7
        Me.btnColor2.Text = "Button1"
        '
        'txtColor2
        '
        Me.txtColor2.BackColor = System.Drawing.Color.Black
        Me.txtColor2.Location = New System.Drawing.Point(94, 14)
        Me.txtColor2.MaxLength = 1
        Me.txtColor2.Name = "txtColor2"
        Me.txtColor2.Size = New System.Drawing.Size(48, 20)
        Me.txtColor2.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Color"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnColorFondo3)
        Me.GroupBox4.Controls.Add(Me.txtColorFondo3)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.btnColor3)
        Me.GroupBox4.Controls.Add(Me.txtColor3)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(227, 213)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(178, 74)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Finalizado el tiempo"
        '
        'btnColorFondo3
        '
        Me.btnColorFondo3.Location = New System.Drawing.Point(142, 40)
        Me.btnColorFondo3.Name = "btnColorFondo3"
        Me.btnColorFondo3.Size = New System.Drawing.Size(21, 18)
        Me.btnColorFondo3.TabIndex = 10
        Me.btnColorFondo3.Text = "Button2"
        '
        'txtColorFondo3
        '
        Me.txtColorFondo3.BackColor = System.Drawing.Color.Black
        Me.txtColorFondo3.Location = New System.Drawing.Point(94, 40)
        Me.txtColorFondo3.MaxLength = 1
        Me.txtColorFondo3.Name = "txtColorFondo3"
        Me.txtColorFondo3.Size = New System.Drawing.Size(48, 20)
        Me.txtColorFondo3.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Color Fondo"
        '
        'btnColor3
        '
        Me.btnColor3.Location = New System.Drawing.Point(142, 15)
        Me.btnColor3.Name = "btnColor3"
        Me.btnColor3.Size = New System.Drawing.Size(21, 18)
        Me.btnColor3.TabIndex = 7
        Me.btnColor3.Text = "Button1"
        '
        'txtColor3
        '
        Me.txtColor3.BackColor = System.Drawing.Color.Black
        Me.txtColor3.Location = New System.Drawing.Point(94, 14)
        Me.txtColor3.MaxLength = 1
        Me.txtColor3.Name = "txtColor3"
        Me.txtColor3.Size = New System.Drawing.Size(48, 20)
        Me.txtColor3.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Color"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbRegresivo)
        Me.GroupBox5.Controls.Add(Me.rbProgresivo)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 102)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(178, 96)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo Cronometro"
        '
        'rbRegresivo
        '
        Me.rbRegresivo.AutoSize = True
        Me.rbRegresivo.Location = New System.Drawing.Point(14, 62)
        Me.rbRegresivo.Name = "rbRegresivo"
        Me.rbRegresivo.Size = New System.Drawing.Size(134, 17)
        Me.rbRegresivo.TabIndex = 1
        Me.rbRegresivo.Text = "Regresivo (hacia atras)"
        Me.rbRegresivo.UseVisualStyleBackColor = True
        '
        'rbProgresivo
        '
        Me.rbProgresivo.AutoSize = True
        Me.rbProgresivo.Checked = True
        Me.rbProgresivo.Location = New System.Drawing.Point(14, 29)
        Me.rbProgresivo.Name = "rbProgresivo"
        Me.rbProgresivo.Size = New System.Drawing.Size(154, 17)
        Me.rbProgresivo.TabIndex = 0
        Me.rbProgresivo.TabStop = True
        Me.rbProgresivo.Text = "Progresivo (hacia adelante)"
        Me.rbProgresivo.UseVisualStyleBackColor = True
        '
        'frmConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(429, 312)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.Text = "Formato"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nudSegundos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnColor0 As System.Windows.Forms.Button
    Friend WithEvents txtColor0 As System.Windows.Forms.TextBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents btnColorFondo0 As System.Windows.Forms.Button
    Friend WithEvents txtColorFondo0 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnColorFondo1 As System.Windows.Forms.Button
    Friend WithEvents txtColorFondo1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnColor1 As System.Windows.Forms.Button
    Friend WithEvents txtColor1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnColorFondo2 As System.Windows.Forms.Button
    Friend WithEvents txtColorFondo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnColor2 As System.Windows.Forms.Button
    Friend WithEvents txtColor2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnColorFondo3 As System.Windows.Forms.Button
    Friend WithEvents txtColorFondo3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnColor3 As System.Windows.Forms.Button
    Friend WithEvents txtColor3 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents nudSegundos As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbRegresivo As System.Windows.Forms.RadioButton
    Friend WithEvents rbProgresivo As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
