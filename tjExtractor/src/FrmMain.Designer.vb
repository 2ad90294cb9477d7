Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuConfiguracion As System.Windows.Forms.MenuItem
    Friend WithEvents cbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents cbSemana As System.Windows.Forms.ComboBox
    Friend WithEvents mnuAcercaDe As System.Windows.Forms.MenuItem
    Friend WithEvents btnLeer As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLeerPersonales As System.Windows.Forms.Button
    Friend WithEvents cbPersonales As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditar As System.Windows.Forms.Button
    Friend WithEvents btnCrear As System.Windows.Forms.Button
    Friend WithEvents btnCarpeta As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbIdiomas As System.Windows.Forms.ComboBox
    Friend WithEvents txtTextos As tjUtilPack.Controls.RichTextBoxEx
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cbOpciones As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.btnLeer = New System.Windows.Forms.Button()
        Me.cbSemana = New System.Windows.Forms.ComboBox()
        Me.cbTipo = New System.Windows.Forms.ComboBox()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuConfiguracion = New System.Windows.Forms.MenuItem()
        Me.mnuAcercaDe = New System.Windows.Forms.MenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnCarpeta = New System.Windows.Forms.Button()
        Me.btnCrear = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnLeerPersonales = New System.Windows.Forms.Button()
        Me.cbPersonales = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cbIdiomas = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cbOpciones = New System.Windows.Forms.ComboBox()
        Me.txtTextos = New tjUtilPack.Controls.RichTextBoxEx()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLeer
        '
        Me.btnLeer.Location = New System.Drawing.Point(400, 12)
        Me.btnLeer.Name = "btnLeer"
        Me.btnLeer.Size = New System.Drawing.Size(80, 24)
        Me.btnLeer.TabIndex = 5
        '
        'cbSemana
        '
        Me.cbSemana.Location = New System.Drawing.Point(176, 12)
        Me.cbSemana.Name = "cbSemana"
        Me.cbSemana.Size = New System.Drawing.Size(200, 21)
        Me.cbSemana.TabIndex = 6
        '
        'cbTipo
        '
        Me.cbTipo.Location = New System.Drawing.Point(24, 12)
        Me.cbTipo.Name = "cbTipo"
        Me.cbTipo.Size = New System.Drawing.Size(144, 21)
        Me.cbTipo.TabIndex = 7
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuConfiguracion, Me.mnuAcercaDe})
        '
        'mnuConfiguracion
        '
        Me.mnuConfiguracion.Index = 0
        Me.mnuConfiguracion.Text = ""
        '
        'mnuAcercaDe
        '
        Me.mnuAcercaDe.Index = 1
        Me.mnuAcercaDe.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLeer)
        Me.GroupBox1.Controls.Add(Me.cbSemana)
        Me.GroupBox1.Controls.Add(Me.cbTipo)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(520, 40)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnCarpeta)
        Me.GroupBox2.Controls.Add(Me.btnCrear)
        Me.GroupBox2.Controls.Add(Me.btnEditar)
        Me.GroupBox2.Controls.Add(Me.btnLeerPersonales)
        Me.GroupBox2.Controls.Add(Me.cbPersonales)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(520, 40)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'btnCarpeta
        '
        Me.btnCarpeta.Location = New System.Drawing.Point(439, 11)
        Me.btnCarpeta.Name = "btnCarpeta"
        Me.btnCarpeta.Size = New System.Drawing.Size(78, 24)
        Me.btnCarpeta.TabIndex = 12
        '
        'btnCrear
        '
        Me.btnCrear.Location = New System.Drawing.Point(384, 11)
        Me.btnCrear.Name = "btnCrear"
        Me.btnCrear.Size = New System.Drawing.Size(55, 24)
        Me.btnCrear.TabIndex = 11
        '
        'btnEditar
        '
        Me.btnEditar.Location = New System.Drawing.Point(328, 11)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(56, 24)
        Me.btnEditar.TabIndex = 10
        '
        'btnLeerPersonales
        '
        Me.btnLeerPersonales.Location = New System.Drawing.Point(254, 11)
        Me.btnLeerPersonales.Name = "btnLeerPersonales"
        Me.btnLeerPersonales.Size = New System.Drawing.Size(56, 24)
        Me.btnLeerPersonales.TabIndex = 8
        '
        'cbPersonales
        '
        Me.cbPersonales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPersonales.Location = New System.Drawing.Point(8, 11)
        Me.cbPersonales.Name = "cbPersonales"
        Me.cbPersonales.Size = New System.Drawing.Size(240, 21)
        Me.cbPersonales.TabIndex = 9
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TabControl1)
        Me.GroupBox3.Location = New System.Drawing.Point(121, -1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(555, 96)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(2, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(547, 72)
        Me.TabControl1.TabIndex = 20
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(539, 43)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Listas de Internet"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(539, 43)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Listas personales"
        '
        'cbIdiomas
        '
        Me.cbIdiomas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIdiomas.Enabled = False
        Me.cbIdiomas.Location = New System.Drawing.Point(492, 16)
        Me.cbIdiomas.Name = "cbIdiomas"
        Me.cbIdiomas.Size = New System.Drawing.Size(178, 21)
        Me.cbIdiomas.TabIndex = 18
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(3, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(112, 94)
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'cbOpciones
        '
        Me.cbOpciones.FormattingEnabled = True
        Me.cbOpciones.Items.AddRange(New Object() {"Extraer del WT Library", "Extraer de la biblia online", "Solo Lista de Textos", "Extraer de tjBiblos"})
        Me.cbOpciones.Location = New System.Drawing.Point(336, 17)
        Me.cbOpciones.Name = "cbOpciones"
        Me.cbOpciones.Size = New System.Drawing.Size(150, 21)
        Me.cbOpciones.TabIndex = 21
        '
        'txtTextos
        '
        Me.txtTextos.Actualizando = True
        Me.txtTextos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTextos.Location = New System.Drawing.Point(0, 101)
        Me.txtTextos.Name = "txtTextos"
        Me.txtTextos.Size = New System.Drawing.Size(688, 201)
        Me.txtTextos.TabIndex = 19
        '
        'FrmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(688, 307)
        Me.Controls.Add(Me.cbOpciones)
        Me.Controls.Add(Me.cbIdiomas)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.txtTextos)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "FrmMain"
        Me.Text = "TJExtractor"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
