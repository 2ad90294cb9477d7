<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.txtRutaImagen = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnBuscarImagen = New System.Windows.Forms.Button
        Me.btnSalir = New System.Windows.Forms.Button
        Me.btnGrabar = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudOpacidad = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbTratamientoImagen = New System.Windows.Forms.ComboBox
        Me.btnSeleccionar = New System.Windows.Forms.Button
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.chkSiempreVisible = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkBotonSoloImagen = New System.Windows.Forms.CheckBox
        Me.nupBotonAncho = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.nupBotonAlto = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkBotonSinBorde = New System.Windows.Forms.CheckBox
        CType(Me.nudOpacidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.nupBotonAncho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupBotonAlto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtRutaImagen
        '
        Me.txtRutaImagen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRutaImagen.Location = New System.Drawing.Point(129, 6)
        Me.txtRutaImagen.Name = "txtRutaImagen"
        Me.txtRutaImagen.Size = New System.Drawing.Size(389, 22)
        Me.txtRutaImagen.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 22)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Imagen de Fondo"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBuscarImagen
        '
        Me.btnBuscarImagen.BackgroundImage = CType(resources.GetObject("btnBuscarImagen.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarImagen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBuscarImagen.Location = New System.Drawing.Point(524, 6)
        Me.btnBuscarImagen.Name = "btnBuscarImagen"
        Me.btnBuscarImagen.Size = New System.Drawing.Size(24, 24)
        Me.btnBuscarImagen.TabIndex = 46
        Me.btnBuscarImagen.UseVisualStyleBackColor = True
        '
        'btnSalir
        '
        Me.btnSalir.BackColor = System.Drawing.SystemColors.Control
        Me.btnSalir.BackgroundImage = CType(resources.GetObject("btnSalir.BackgroundImage"), System.Drawing.Image)
        Me.btnSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.ForeColor = System.Drawing.SystemColors.Control
        Me.btnSalir.Location = New System.Drawing.Point(528, 233)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(43, 41)
        Me.btnSalir.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir sin Grabar")
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'btnGrabar
        '
        Me.btnGrabar.BackgroundImage = CType(resources.GetObject("btnGrabar.BackgroundImage"), System.Drawing.Image)
        Me.btnGrabar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGrabar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.ForeColor = System.Drawing.SystemColors.Control
        Me.btnGrabar.Location = New System.Drawing.Point(461, 233)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(43, 41)
        Me.btnGrabar.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.btnGrabar, "Salir Grabando")
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(295, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 19)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Opacidad Ventana (%)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudOpacidad
        '
        Me.nudOpacidad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudOpacidad.Location = New System.Drawing.Point(484, 9)
        Me.nudOpacidad.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudOpacidad.Name = "nudOpacidad"
        Me.nudOpacidad.Size = New System.Drawing.Size(64, 20)
        Me.nudOpacidad.TabIndex = 50
        Me.nudOpacidad.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 33)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = " Tratamiento Imagen de Fondo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbTratamientoImagen
        '
        Me.cbTratamientoImagen.FormattingEnabled = True
        Me.cbTratamientoImagen.Items.AddRange(New Object() {"Ninguno", "Mosaico", "Centrado", "Estirado", "Zoom"})
        Me.cbTratamientoImagen.Location = New System.Drawing.Point(129, 40)
        Me.cbTratamientoImagen.Name = "cbTratamientoImagen"
        Me.cbTratamientoImagen.Size = New System.Drawing.Size(160, 21)
        Me.cbTratamientoImagen.TabIndex = 52
        '
        'btnSeleccionar
        '
        Me.btnSeleccionar.Location = New System.Drawing.Point(199, 8)
        Me.btnSeleccionar.Name = "btnSeleccionar"
        Me.btnSeleccionar.Size = New System.Drawing.Size(90, 21)
        Me.btnSeleccionar.TabIndex = 55
        Me.btnSeleccionar.Text = "Seleccionar"
        '
        'txtColor
        '
        Me.txtColor.BackColor = System.Drawing.Color.Black
        Me.txtColor.Location = New System.Drawing.Point(129, 7)
        Me.txtColor.MaxLength = 1
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(66, 20)
        Me.txtColor.TabIndex = 54
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 21)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Color de Fondo"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSiempreVisible
        '
        Me.chkSiempreVisible.AutoSize = True
        Me.chkSiempreVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSiempreVisible.Location = New System.Drawing.Point(20, 240)
        Me.chkSiempreVisible.Name = "chkSiempreVisible"
        Me.chkSiempreVisible.Size = New System.Drawing.Size(122, 20)
        Me.chkSiempreVisible.TabIndex = 57
        Me.chkSiempreVisible.Text = "Siempre Visible"
        Me.chkSiempreVisible.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtRutaImagen)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.btnBuscarImagen)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cbTratamientoImagen)
        Me.Panel1.Location = New System.Drawing.Point(15, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(559, 74)
        Me.Panel1.TabIndex = 58
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnSeleccionar)
        Me.Panel2.Controls.Add(Me.txtColor)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.nudOpacidad)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(15, 92)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(559, 43)
        Me.Panel2.TabIndex = 59
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.chkBotonSinBorde)
        Me.Panel3.Controls.Add(Me.chkBotonSoloImagen)
        Me.Panel3.Controls.Add(Me.nupBotonAncho)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.nupBotonAlto)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Location = New System.Drawing.Point(15, 153)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(559, 63)
        Me.Panel3.TabIndex = 60
        '
        'chkBotonSoloImagen
        '
        Me.chkBotonSoloImagen.AutoSize = True
        Me.chkBotonSoloImagen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBotonSoloImagen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBotonSoloImagen.Location = New System.Drawing.Point(298, 9)
        Me.chkBotonSoloImagen.Name = "chkBotonSoloImagen"
        Me.chkBotonSoloImagen.Size = New System.Drawing.Size(139, 20)
        Me.chkBotonSoloImagen.TabIndex = 53
        Me.chkBotonSoloImagen.Text = "Boton Solo Imagen"
        Me.chkBotonSoloImagen.UseVisualStyleBackColor = True
        '
        'nupBotonAncho
        '
        Me.nupBotonAncho.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nupBotonAncho.Location = New System.Drawing.Point(132, 9)
        Me.nupBotonAncho.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.nupBotonAncho.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nupBotonAncho.Name = "nupBotonAncho"
        Me.nupBotonAncho.Size = New System.Drawing.Size(64, 20)
        Me.nupBotonAncho.TabIndex = 52
        Me.nupBotonAncho.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 19)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Ancho del Boton"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nupBotonAlto
        '
        Me.nupBotonAlto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nupBotonAlto.Location = New System.Drawing.Point(132, 34)
        Me.nupBotonAlto.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.nupBotonAlto.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nupBotonAlto.Name = "nupBotonAlto"
        Me.nupBotonAlto.Size = New System.Drawing.Size(64, 20)
        Me.nupBotonAlto.TabIndex = 50
        Me.nupBotonAlto.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(25, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 19)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Alto Del Boton"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkBotonSinBorde
        '
        Me.chkBotonSinBorde.AutoSize = True
        Me.chkBotonSinBorde.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBotonSinBorde.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBotonSinBorde.Location = New System.Drawing.Point(298, 34)
        Me.chkBotonSinBorde.Name = "chkBotonSinBorde"
        Me.chkBotonSinBorde.Size = New System.Drawing.Size(124, 20)
        Me.chkBotonSinBorde.TabIndex = 54
        Me.chkBotonSinBorde.Text = "Boton Sin borde "
        Me.chkBotonSinBorde.UseVisualStyleBackColor = True
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 282)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.chkSiempreVisible)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnGrabar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modificación de parametros"
        CType(Me.nudOpacidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.nupBotonAncho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupBotonAlto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtRutaImagen As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnBuscarImagen As System.Windows.Forms.Button
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudOpacidad As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbTratamientoImagen As System.Windows.Forms.ComboBox
    Friend WithEvents btnSeleccionar As System.Windows.Forms.Button
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents chkSiempreVisible As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents nupBotonAncho As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nupBotonAlto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkBotonSoloImagen As System.Windows.Forms.CheckBox
    Friend WithEvents chkBotonSinBorde As System.Windows.Forms.CheckBox
End Class
