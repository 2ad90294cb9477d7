Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuGuardar As System.Windows.Forms.MenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenDialogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuCancelar As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSubrayado As System.Windows.Forms.CheckBox
    Friend WithEvents chkCursiva As System.Windows.Forms.CheckBox
    Friend WithEvents chkNegrita As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents lblTamaño As System.Windows.Forms.Label
    Friend WithEvents lblFuente As System.Windows.Forms.Label
    Friend WithEvents cbTamaño As System.Windows.Forms.ComboBox
    Friend WithEvents cbFuentes As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtIzquierda As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCentrado As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDerecha As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtColorFondo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfig))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuCancelar = New System.Windows.Forms.MenuItem
        Me.mnuGuardar = New System.Windows.Forms.MenuItem
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenDialogo = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkSubrayado = New System.Windows.Forms.CheckBox
        Me.chkCursiva = New System.Windows.Forms.CheckBox
        Me.chkNegrita = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtColorFondo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtColor = New System.Windows.Forms.TextBox
        Me.lblColor = New System.Windows.Forms.Label
        Me.lblTamaño = New System.Windows.Forms.Label
        Me.lblFuente = New System.Windows.Forms.Label
        Me.cbTamaño = New System.Windows.Forms.ComboBox
        Me.cbFuentes = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbtIzquierda = New System.Windows.Forms.RadioButton
        Me.rbtCentrado = New System.Windows.Forms.RadioButton
        Me.rbtDerecha = New System.Windows.Forms.RadioButton
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkSubrayado)
        Me.GroupBox3.Controls.Add(Me.chkCursiva)
        Me.GroupBox3.Controls.Add(Me.chkNegrita)
        Me.GroupBox3.Location = New System.Drawing.Point(256, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(112, 120)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Estilo"
        '
        'chkSubrayado
        '
        Me.chkSubrayado.Location = New System.Drawing.Point(16, 72)
        Me.chkSubrayado.Name = "chkSubrayado"
        Me.chkSubrayado.Size = New System.Drawing.Size(80, 16)
        Me.chkSubrayado.TabIndex = 2
        Me.chkSubrayado.Text = "Subrayado"
        '
        'chkCursiva
        '
        Me.chkCursiva.Location = New System.Drawing.Point(16, 48)
        Me.chkCursiva.Name = "chkCursiva"
        Me.chkCursiva.Size = New System.Drawing.Size(80, 16)
        Me.chkCursiva.TabIndex = 1
        Me.chkCursiva.Text = "Cursiva"
        '
        'chkNegrita
        '
        Me.chkNegrita.Location = New System.Drawing.Point(16, 24)
        Me.chkNegrita.Name = "chkNegrita"
        Me.chkNegrita.Size = New System.Drawing.Size(80, 16)
        Me.chkNegrita.TabIndex = 0
        Me.chkNegrita.Text = "Negrita"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.txtColorFondo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txtColor)
        Me.GroupBox1.Controls.Add(Me.lblColor)
        Me.GroupBox1.Controls.Add(Me.lblTamaño)
        Me.GroupBox1.Controls.Add(Me.lblFuente)
        Me.GroupBox1.Controls.Add(Me.cbTamaño)
        Me.GroupBox1.Controls.Add(Me.cbFuentes)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 120)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Formato Texto"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(152, 96)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(21, 18)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Button2"
        '
        'txtColorFondo
        '
        Me.txtColorFondo.BackColor = System.Drawing.Color.Black
        Me.txtColorFondo.Location = New System.Drawing.Point(104, 96)
        Me.txtColorFondo.MaxLength = 1
        Me.txtColorFondo.Name = "txtColorFondo"
        Me.txtColorFondo.Size = New System.Drawing.Size(48, 20)
        Me.txtColorFondo.TabIndex = 9
        Me.txtColorFondo.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Color Fondo"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(152, 71)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 18)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Button1"
        '
        'txtColor
        '
        Me.txtColor.BackColor = System.Drawing.Color.Black
        Me.txtColor.Location = New System.Drawing.Point(104, 70)
        Me.txtColor.MaxLength = 1
        Me.txtColor.Name = "txtColor"
        Me.txtColor.Size = New System.Drawing.Size(48, 20)
        Me.txtColor.TabIndex = 6
        Me.txtColor.Text = ""
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(16, 72)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(64, 16)
        Me.lblColor.TabIndex = 5
        Me.lblColor.Text = "Color"
        '
        'lblTamaño
        '
        Me.lblTamaño.Location = New System.Drawing.Point(16, 48)
        Me.lblTamaño.Name = "lblTamaño"
        Me.lblTamaño.Size = New System.Drawing.Size(64, 16)
        Me.lblTamaño.TabIndex = 4
        Me.lblTamaño.Text = "Tamaño"
        '
        'lblFuente
        '
        Me.lblFuente.Location = New System.Drawing.Point(16, 24)
        Me.lblFuente.Name = "lblFuente"
        Me.lblFuente.Size = New System.Drawing.Size(64, 16)
        Me.lblFuente.TabIndex = 3
        Me.lblFuente.Text = "Fuente"
        '
        'cbTamaño
        '
        Me.cbTamaño.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTamaño.Location = New System.Drawing.Point(104, 43)
        Me.cbTamaño.Name = "cbTamaño"
        Me.cbTamaño.Size = New System.Drawing.Size(48, 21)
        Me.cbTamaño.TabIndex = 1
        '
        'cbFuentes
        '
        Me.cbFuentes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFuentes.Location = New System.Drawing.Point(104, 16)
        Me.cbFuentes.Name = "cbFuentes"
        Me.cbFuentes.Size = New System.Drawing.Size(128, 21)
        Me.cbFuentes.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbtIzquierda)
        Me.GroupBox4.Controls.Add(Me.rbtCentrado)
        Me.GroupBox4.Controls.Add(Me.rbtDerecha)
        Me.GroupBox4.Location = New System.Drawing.Point(368, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(112, 120)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Alineacion"
        '
        'rbtIzquierda
        '
        Me.rbtIzquierda.Location = New System.Drawing.Point(16, 24)
        Me.rbtIzquierda.Name = "rbtIzquierda"
        Me.rbtIzquierda.Size = New System.Drawing.Size(80, 16)
        Me.rbtIzquierda.TabIndex = 2
        Me.rbtIzquierda.Text = "Izquierda"
        '
        'rbtCentrado
        '
        Me.rbtCentrado.Location = New System.Drawing.Point(16, 48)
        Me.rbtCentrado.Name = "rbtCentrado"
        Me.rbtCentrado.Size = New System.Drawing.Size(80, 16)
        Me.rbtCentrado.TabIndex = 1
        Me.rbtCentrado.Text = "Centrado"
        '
        'rbtDerecha
        '
        Me.rbtDerecha.Checked = True
        Me.rbtDerecha.Location = New System.Drawing.Point(16, 72)
        Me.rbtDerecha.Name = "rbtDerecha"
        Me.rbtDerecha.Size = New System.Drawing.Size(80, 16)
        Me.rbtDerecha.TabIndex = 0
        Me.rbtDerecha.TabStop = True
        Me.rbtDerecha.Text = "Derecha"
        '
        'frmConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(496, 137)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.Text = "Formato"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
