<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.chkTamañofijo = New System.Windows.Forms.CheckBox
        Me.chkCuentaAtras = New System.Windows.Forms.RadioButton
        Me.chkReloj = New System.Windows.Forms.RadioButton
        Me.chkSiempreEncima = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbVisible = New System.Windows.Forms.TrackBar
        Me.chkCrono = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudSegundos = New System.Windows.Forms.NumericUpDown
        Me.nudMinutos = New System.Windows.Forms.NumericUpDown
        Me.nudHoras = New System.Windows.Forms.NumericUpDown
        Me.Tipo = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.AcercaDe = New System.Windows.Forms.LinkLabel
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbVisible, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSegundos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMinutos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHoras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tipo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkTamañofijo
        '
        Me.chkTamañofijo.AutoSize = True
        Me.chkTamañofijo.Location = New System.Drawing.Point(176, 94)
        Me.chkTamañofijo.Name = "chkTamañofijo"
        Me.chkTamañofijo.Size = New System.Drawing.Size(81, 17)
        Me.chkTamañofijo.TabIndex = 23
        Me.chkTamañofijo.Text = "Tamaño fijo"
        Me.chkTamañofijo.UseVisualStyleBackColor = True
        '
        'chkCuentaAtras
        '
        Me.chkCuentaAtras.AutoSize = True
        Me.chkCuentaAtras.Location = New System.Drawing.Point(170, 19)
        Me.chkCuentaAtras.Name = "chkCuentaAtras"
        Me.chkCuentaAtras.Size = New System.Drawing.Size(86, 17)
        Me.chkCuentaAtras.TabIndex = 22
        Me.chkCuentaAtras.Text = "Cuenta Atras"
        Me.chkCuentaAtras.UseVisualStyleBackColor = True
        '
        'chkReloj
        '
        Me.chkReloj.AutoSize = True
        Me.chkReloj.Location = New System.Drawing.Point(101, 19)
        Me.chkReloj.Name = "chkReloj"
        Me.chkReloj.Size = New System.Drawing.Size(49, 17)
        Me.chkReloj.TabIndex = 21
        Me.chkReloj.Text = "Reloj"
        Me.chkReloj.UseVisualStyleBackColor = True
        '
        'chkSiempreEncima
        '
        Me.chkSiempreEncima.AutoSize = True
        Me.chkSiempreEncima.Checked = True
        Me.chkSiempreEncima.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSiempreEncima.Location = New System.Drawing.Point(17, 94)
        Me.chkSiempreEncima.Name = "chkSiempreEncima"
        Me.chkSiempreEncima.Size = New System.Drawing.Size(102, 17)
        Me.chkSiempreEncima.TabIndex = 20
        Me.chkSiempreEncima.Text = "Siempre Encima"
        Me.chkSiempreEncima.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbVisible)
        Me.GroupBox1.Location = New System.Drawing.Point(101, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(171, 74)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opacidad"
        '
        'tbVisible
        '
        Me.tbVisible.LargeChange = 10
        Me.tbVisible.Location = New System.Drawing.Point(6, 19)
        Me.tbVisible.Maximum = 100
        Me.tbVisible.Minimum = 20
        Me.tbVisible.Name = "tbVisible"
        Me.tbVisible.Size = New System.Drawing.Size(159, 42)
        Me.tbVisible.TabIndex = 6
        Me.tbVisible.TickFrequency = 10
        Me.tbVisible.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.tbVisible.Value = 100
        '
        'chkCrono
        '
        Me.chkCrono.AutoSize = True
        Me.chkCrono.Checked = True
        Me.chkCrono.Location = New System.Drawing.Point(6, 19)
        Me.chkCrono.Name = "chkCrono"
        Me.chkCrono.Size = New System.Drawing.Size(79, 17)
        Me.chkCrono.TabIndex = 18
        Me.chkCrono.TabStop = True
        Me.chkCrono.Text = "Cronometro"
        Me.chkCrono.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(190, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 19)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = ":"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(133, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 19)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = ":"
        '
        'nudSegundos
        '
        Me.nudSegundos.Location = New System.Drawing.Point(205, 57)
        Me.nudSegundos.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudSegundos.Name = "nudSegundos"
        Me.nudSegundos.Size = New System.Drawing.Size(42, 20)
        Me.nudSegundos.TabIndex = 15
        '
        'nudMinutos
        '
        Me.nudMinutos.Location = New System.Drawing.Point(148, 57)
        Me.nudMinutos.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudMinutos.Name = "nudMinutos"
        Me.nudMinutos.Size = New System.Drawing.Size(42, 20)
        Me.nudMinutos.TabIndex = 14
        '
        'nudHoras
        '
        Me.nudHoras.Location = New System.Drawing.Point(91, 57)
        Me.nudHoras.Name = "nudHoras"
        Me.nudHoras.Size = New System.Drawing.Size(42, 20)
        Me.nudHoras.TabIndex = 13
        '
        'Tipo
        '
        Me.Tipo.Controls.Add(Me.Label1)
        Me.Tipo.Controls.Add(Me.chkCrono)
        Me.Tipo.Controls.Add(Me.nudHoras)
        Me.Tipo.Controls.Add(Me.chkCuentaAtras)
        Me.Tipo.Controls.Add(Me.nudMinutos)
        Me.Tipo.Controls.Add(Me.chkReloj)
        Me.Tipo.Controls.Add(Me.nudSegundos)
        Me.Tipo.Controls.Add(Me.Label2)
        Me.Tipo.Controls.Add(Me.Label3)
        Me.Tipo.Location = New System.Drawing.Point(10, 117)
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Size = New System.Drawing.Size(262, 110)
        Me.Tipo.TabIndex = 24
        Me.Tipo.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 29)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Tiempo Programado:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(8, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(87, 76)
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'AcercaDe
        '
        Me.AcercaDe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AcercaDe.AutoSize = True
        Me.AcercaDe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcercaDe.Location = New System.Drawing.Point(177, 230)
        Me.AcercaDe.Name = "AcercaDe"
        Me.AcercaDe.Size = New System.Drawing.Size(95, 16)
        Me.AcercaDe.TabIndex = 33
        Me.AcercaDe.TabStop = True
        Me.AcercaDe.Text = "Acerca de ..."
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(279, 248)
        Me.Controls.Add(Me.AcercaDe)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Tipo)
        Me.Controls.Add(Me.chkTamañofijo)
        Me.Controls.Add(Me.chkSiempreEncima)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.Text = "Configuracion"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tbVisible, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSegundos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMinutos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHoras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tipo.ResumeLayout(False)
        Me.Tipo.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkTamañofijo As System.Windows.Forms.CheckBox
    Friend WithEvents chkCuentaAtras As System.Windows.Forms.RadioButton
    Friend WithEvents chkReloj As System.Windows.Forms.RadioButton
    Friend WithEvents chkSiempreEncima As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbVisible As System.Windows.Forms.TrackBar
    Friend WithEvents chkCrono As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudSegundos As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMinutos As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudHoras As System.Windows.Forms.NumericUpDown
    Friend WithEvents Tipo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents AcercaDe As System.Windows.Forms.LinkLabel
End Class
