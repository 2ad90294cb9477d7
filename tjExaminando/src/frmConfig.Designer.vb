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

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuGuardar As System.Windows.Forms.MenuItem
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenDialogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuCancelar As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSubrayado_Texto As System.Windows.Forms.CheckBox
    Friend WithEvents chkCursiva_Texto As System.Windows.Forms.CheckBox
    Friend WithEvents chkNegrita_Texto As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnColor_Texto As System.Windows.Forms.Button
    Friend WithEvents txtColor_Texto As System.Windows.Forms.TextBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents lblTamaño As System.Windows.Forms.Label
    Friend WithEvents lblFuente As System.Windows.Forms.Label
    Friend WithEvents cbTamaño_Texto As System.Windows.Forms.ComboBox
    Friend WithEvents cbFuentes_Texto As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtColorFondo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnColor_Comentario As System.Windows.Forms.Button
    Friend WithEvents txtColor_Comentario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbTamaño_Comentario As System.Windows.Forms.ComboBox
    Friend WithEvents cbFuentes_Comentario As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSubrayado_Comentario As System.Windows.Forms.CheckBox
    Friend WithEvents chkCursiva_Comentario As System.Windows.Forms.CheckBox
    Friend WithEvents chkNegrita_Comentario As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuCancelar = New System.Windows.Forms.MenuItem
        Me.mnuGuardar = New System.Windows.Forms.MenuItem
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenDialogo = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkSubrayado_Texto = New System.Windows.Forms.CheckBox
        Me.chkCursiva_Texto = New System.Windows.Forms.CheckBox
        Me.chkNegrita_Texto = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnColor_Texto = New System.Windows.Forms.Button
        Me.txtColor_Texto = New System.Windows.Forms.TextBox
        Me.lblColor = New System.Windows.Forms.Label
        Me.lblTamaño = New System.Windows.Forms.Label
        Me.lblFuente = New System.Windows.Forms.Label
        Me.cbTamaño_Texto = New System.Windows.Forms.ComboBox
        Me.cbFuentes_Texto = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.txtColorFondo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnColor_Comentario = New System.Windows.Forms.Button
        Me.txtColor_Comentario = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbTamaño_Comentario = New System.Windows.Forms.ComboBox
        Me.cbFuentes_Comentario = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.chkSubrayado_Comentario = New System.Windows.Forms.CheckBox
        Me.chkCursiva_Comentario = New System.Windows.Forms.CheckBox
        Me.chkNegrita_Comentario = New System.Windows.Forms.CheckBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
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
        Me.GroupBox3.Controls.Add(Me.chkSubrayado_Texto)
        Me.GroupBox3.Controls.Add(Me.chkCursiva_Texto)
        Me.GroupBox3.Controls.Add(Me.chkNegrita_Texto)
        Me.GroupBox3.Location = New System.Drawing.Point(258, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(112, 101)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Estilo"
        '
        'chkSubrayado_Texto
        '
        Me.chkSubrayado_Texto.Location = New System.Drawing.Point(16, 72)
        Me.chkSubrayado_Texto.Name = "chkSubrayado_Texto"
        Me.chkSubrayado_Texto.Size = New System.Drawing.Size(80, 16)
        Me.chkSubrayado_Texto.TabIndex = 2
        Me.chkSubrayado_Texto.Text = "Subrayado"
        '
        'chkCursiva_Texto
        '
        Me.chkCursiva_Texto.Location = New System.Drawing.Point(16, 48)
        Me.chkCursiva_Texto.Name = "chkCursiva_Texto"
        Me.chkCursiva_Texto.Size = New System.Drawing.Size(80, 16)
        Me.chkCursiva_Texto.TabIndex = 1
        Me.chkCursiva_Texto.Text = "Cursiva"
        '
        'chkNegrita_Texto
        '
        Me.chkNegrita_Texto.Location = New System.Drawing.Point(16, 24)
        Me.chkNegrita_Texto.Name = "chkNegrita_Texto"
        Me.chkNegrita_Texto.Size = New System.Drawing.Size(80, 16)
        Me.chkNegrita_Texto.TabIndex = 0
        Me.chkNegrita_Texto.Text = "Negrita"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnColor_Texto)
        Me.GroupBox1.Controls.Add(Me.txtColor_Texto)
        Me.GroupBox1.Controls.Add(Me.lblColor)
        Me.GroupBox1.Controls.Add(Me.lblTamaño)
        Me.GroupBox1.Controls.Add(Me.lblFuente)
        Me.GroupBox1.Controls.Add(Me.cbTamaño_Texto)
        Me.GroupBox1.Controls.Add(Me.cbFuentes_Texto)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 101)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Formato Texto"
        '
        'btnColor_Texto
        '
        Me.btnColor_Texto.Location = New System.Drawing.Point(152, 71)
        Me.btnColor_Texto.Name = "btnColor_Texto"
        Me.btnColor_Texto.Size = New System.Drawing.Size(21, 18)
        Me.btnColor_Texto.TabIndex = 7
        Me.btnColor_Texto.Text = "Button1"
        '
        'txtColor_Texto
        '
        Me.txtColor_Texto.BackColor = System.Drawing.Color.Black
        Me.txtColor_Texto.Location = New System.Drawing.Point(104, 70)
        Me.txtColor_Texto.MaxLength = 1
        Me.txtColor_Texto.Name = "txtColor_Texto"
        Me.txtColor_Texto.Size = New System.Drawing.Size(48, 20)
        Me.txtColor_Texto.TabIndex = 6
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
        'cbTamaño_Texto
        '
        Me.cbTamaño_Texto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTamaño_Texto.Location = New System.Drawing.Point(104, 43)
        Me.cbTamaño_Texto.Name = "cbTamaño_Texto"
        Me.cbTamaño_Texto.Size = New System.Drawing.Size(48, 21)
        Me.cbTamaño_Texto.TabIndex = 1
        '
        'cbFuentes_Texto
        '
        Me.cbFuentes_Texto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFuentes_Texto.Location = New System.Drawing.Point(104, 16)
        Me.cbFuentes_Texto.Name = "cbFuentes_Texto"
        Me.cbFuentes_Texto.Size = New System.Drawing.Size(128, 21)
        Me.cbFuentes_Texto.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(273, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(21, 18)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Button2"
        '
        'txtColorFondo
        '
        Me.txtColorFondo.BackColor = System.Drawing.Color.Black
        Me.txtColorFondo.Location = New System.Drawing.Point(225, 9)
        Me.txtColorFondo.MaxLength = 1
        Me.txtColorFondo.Name = "txtColorFondo"
        Me.txtColorFondo.Size = New System.Drawing.Size(48, 20)
        Me.txtColorFondo.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(118, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 18)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Color de Fondo"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(382, 132)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Texto del dia"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 180)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(382, 132)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Comentario"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnColor_Comentario)
        Me.GroupBox6.Controls.Add(Me.txtColor_Comentario)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.cbTamaño_Comentario)
        Me.GroupBox6.Controls.Add(Me.cbFuentes_Comentario)
        Me.GroupBox6.Location = New System.Drawing.Point(18, 19)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(240, 101)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Formato Texto"
        '
        'btnColor_Comentario
        '
        Me.btnColor_Comentario.Location = New System.Drawing.Point(152, 71)
        Me.btnColor_Comentario.Name = "btnColor_Comentario"
        Me.btnColor_Comentario.Size = New System.Drawing.Size(21, 18)
        Me.btnColor_Comentario.TabIndex = 7
        Me.btnColor_Comentario.Text = "Button3"
        '
        'txtColor_Comentario
        '
        Me.txtColor_Comentario.BackColor = System.Drawing.Color.Black
        Me.txtColor_Comentario.Location = New System.Drawing.Point(104, 70)
        Me.txtColor_Comentario.MaxLength = 1
        Me.txtColor_Comentario.Name = "txtColor_Comentario"
        Me.txtColor_Comentario.Size = New System.Drawing.Size(48, 20)
        Me.txtColor_Comentario.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Color"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tamaño"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Fuente"
        '
        'cbTamaño_Comentario
        '
        Me.cbTamaño_Comentario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTamaño_Comentario.Location = New System.Drawing.Point(104, 43)
        Me.cbTamaño_Comentario.Name = "cbTamaño_Comentario"
        Me.cbTamaño_Comentario.Size = New System.Drawing.Size(48, 21)
        Me.cbTamaño_Comentario.TabIndex = 1
        '
        'cbFuentes_Comentario
        '
        Me.cbFuentes_Comentario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFuentes_Comentario.Location = New System.Drawing.Point(104, 16)
        Me.cbFuentes_Comentario.Name = "cbFuentes_Comentario"
        Me.cbFuentes_Comentario.Size = New System.Drawing.Size(128, 21)
        Me.cbFuentes_Comentario.TabIndex = 0
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkSubrayado_Comentario)
        Me.GroupBox7.Controls.Add(Me.chkCursiva_Comentario)
        Me.GroupBox7.Controls.Add(Me.chkNegrita_Comentario)
        Me.GroupBox7.Location = New System.Drawing.Point(258, 19)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(112, 101)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Estilo"
        '
        'chkSubrayado_Comentario
        '
        Me.chkSubrayado_Comentario.Location = New System.Drawing.Point(16, 72)
        Me.chkSubrayado_Comentario.Name = "chkSubrayado_Comentario"
        Me.chkSubrayado_Comentario.Size = New System.Drawing.Size(80, 16)
        Me.chkSubrayado_Comentario.TabIndex = 2
        Me.chkSubrayado_Comentario.Text = "Subrayado"
        '
        'chkCursiva_Comentario
        '
        Me.chkCursiva_Comentario.Location = New System.Drawing.Point(16, 48)
        Me.chkCursiva_Comentario.Name = "chkCursiva_Comentario"
        Me.chkCursiva_Comentario.Size = New System.Drawing.Size(80, 16)
        Me.chkCursiva_Comentario.TabIndex = 1
        Me.chkCursiva_Comentario.Text = "Cursiva"
        '
        'chkNegrita_Comentario
        '
        Me.chkNegrita_Comentario.Location = New System.Drawing.Point(16, 24)
        Me.chkNegrita_Comentario.Name = "chkNegrita_Comentario"
        Me.chkNegrita_Comentario.Size = New System.Drawing.Size(80, 16)
        Me.chkNegrita_Comentario.TabIndex = 0
        Me.chkNegrita_Comentario.Text = "Negrita"
        '
        'frmConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(413, 323)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtColorFondo)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.Text = "Formato"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
