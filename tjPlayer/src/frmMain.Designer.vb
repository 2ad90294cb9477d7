<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnAbrirCarpeta = New System.Windows.Forms.Button()
        Me.pbCaratula = New System.Windows.Forms.PictureBox()
        Me.lvwArticulosRevista = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnReproducir = New System.Windows.Forms.Button()
        Me.btnReproducirTodo = New System.Windows.Forms.Button()
        Me.btnCopiar = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnBorrar = New System.Windows.Forms.Button()
        Me.AcercaDe = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pbImagenArticulo = New System.Windows.Forms.PictureBox()
        Me.btnRecargar = New System.Windows.Forms.Button()
        Me.btnExpandir = New System.Windows.Forms.Button()
        Me.btnContraer = New System.Windows.Forms.Button()
        Me.lblTiempo = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.btnPlay = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbIdiomasLista = New System.Windows.Forms.ComboBox()
        Me.tvwListas = New System.Windows.Forms.TreeView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.twvPublicaciones = New System.Windows.Forms.TreeView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.pnlLetrasCanciones = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.txtLetrasCantico = New System.Windows.Forms.TextBox()
        CType(Me.pbCaratula, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.pbImagenArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.pnlLetrasCanciones.SuspendLayout()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAbrirCarpeta
        '
        Me.btnAbrirCarpeta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAbrirCarpeta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAbrirCarpeta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbrirCarpeta.Image = CType(resources.GetObject("btnAbrirCarpeta.Image"), System.Drawing.Image)
        Me.btnAbrirCarpeta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAbrirCarpeta.Location = New System.Drawing.Point(174, 3)
        Me.btnAbrirCarpeta.Name = "btnAbrirCarpeta"
        Me.btnAbrirCarpeta.Size = New System.Drawing.Size(76, 76)
        Me.btnAbrirCarpeta.TabIndex = 7
        Me.btnAbrirCarpeta.Text = "Abrir Carpeta"
        Me.btnAbrirCarpeta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnAbrirCarpeta, "Abrir Carpeta")
        Me.btnAbrirCarpeta.UseVisualStyleBackColor = True
        '
        'pbCaratula
        '
        Me.pbCaratula.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCaratula.BackColor = System.Drawing.Color.White
        Me.pbCaratula.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbCaratula.Location = New System.Drawing.Point(622, 3)
        Me.pbCaratula.Name = "pbCaratula"
        Me.pbCaratula.Size = New System.Drawing.Size(174, 228)
        Me.pbCaratula.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbCaratula.TabIndex = 8
        Me.pbCaratula.TabStop = False
        '
        'lvwArticulosRevista
        '
        Me.lvwArticulosRevista.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwArticulosRevista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwArticulosRevista.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvwArticulosRevista.FullRowSelect = True
        Me.lvwArticulosRevista.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwArticulosRevista.Location = New System.Drawing.Point(225, 3)
        Me.lvwArticulosRevista.MultiSelect = False
        Me.lvwArticulosRevista.Name = "lvwArticulosRevista"
        Me.lvwArticulosRevista.Size = New System.Drawing.Size(395, 315)
        Me.lvwArticulosRevista.TabIndex = 11
        Me.lvwArticulosRevista.UseCompatibleStateImageBehavior = False
        Me.lvwArticulosRevista.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "#"
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Titulo"
        Me.ColumnHeader2.Width = 400
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Ruta"
        Me.ColumnHeader3.Width = 25
        '
        'btnReproducir
        '
        Me.btnReproducir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReproducir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReproducir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReproducir.Image = CType(resources.GetObject("btnReproducir.Image"), System.Drawing.Image)
        Me.btnReproducir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReproducir.Location = New System.Drawing.Point(249, 3)
        Me.btnReproducir.Name = "btnReproducir"
        Me.btnReproducir.Size = New System.Drawing.Size(76, 76)
        Me.btnReproducir.TabIndex = 12
        Me.btnReproducir.Text = "Reproducir"
        Me.btnReproducir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnReproducir, "Reproducir")
        Me.btnReproducir.UseVisualStyleBackColor = True
        '
        'btnReproducirTodo
        '
        Me.btnReproducirTodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReproducirTodo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReproducirTodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReproducirTodo.Image = CType(resources.GetObject("btnReproducirTodo.Image"), System.Drawing.Image)
        Me.btnReproducirTodo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReproducirTodo.Location = New System.Drawing.Point(324, 3)
        Me.btnReproducirTodo.Name = "btnReproducirTodo"
        Me.btnReproducirTodo.Size = New System.Drawing.Size(95, 76)
        Me.btnReproducirTodo.TabIndex = 13
        Me.btnReproducirTodo.Text = "Reproducir Todo"
        Me.btnReproducirTodo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnReproducirTodo, "Reproducir Todo")
        Me.btnReproducirTodo.UseVisualStyleBackColor = True
        '
        'btnCopiar
        '
        Me.btnCopiar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCopiar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopiar.Image = CType(resources.GetObject("btnCopiar.Image"), System.Drawing.Image)
        Me.btnCopiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCopiar.Location = New System.Drawing.Point(99, 3)
        Me.btnCopiar.Name = "btnCopiar"
        Me.btnCopiar.Size = New System.Drawing.Size(76, 76)
        Me.btnCopiar.TabIndex = 14
        Me.btnCopiar.Text = "Copiar A..."
        Me.btnCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnCopiar, "Copiar A ...")
        Me.btnCopiar.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'btnBorrar
        '
        Me.btnBorrar.BackgroundImage = CType(resources.GetObject("btnBorrar.BackgroundImage"), System.Drawing.Image)
        Me.btnBorrar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBorrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBorrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBorrar.Location = New System.Drawing.Point(517, 29)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(46, 50)
        Me.btnBorrar.TabIndex = 15
        Me.btnBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnBorrar, "Borrar Revista")
        Me.btnBorrar.UseVisualStyleBackColor = True
        '
        'AcercaDe
        '
        Me.AcercaDe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AcercaDe.AutoSize = True
        Me.AcercaDe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcercaDe.Location = New System.Drawing.Point(7, 63)
        Me.AcercaDe.Name = "AcercaDe"
        Me.AcercaDe.Size = New System.Drawing.Size(95, 16)
        Me.AcercaDe.TabIndex = 32
        Me.AcercaDe.TabStop = True
        Me.AcercaDe.Text = "Acerca de ..."
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(10, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(79, 57)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUpdate.Location = New System.Drawing.Point(418, 3)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(95, 76)
        Me.btnUpdate.TabIndex = 33
        Me.btnUpdate.Text = "Abrir tjUpdate"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Abrir Carpeta")
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Controls.Add(Me.btnBorrar)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.btnAbrirCarpeta)
        Me.Panel1.Controls.Add(Me.btnReproducirTodo)
        Me.Panel1.Controls.Add(Me.btnCopiar)
        Me.Panel1.Controls.Add(Me.btnReproducir)
        Me.Panel1.Controls.Add(Me.AcercaDe)
        Me.Panel1.Location = New System.Drawing.Point(225, 409)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(570, 84)
        Me.Panel1.TabIndex = 33
        '
        'pbImagenArticulo
        '
        Me.pbImagenArticulo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbImagenArticulo.BackColor = System.Drawing.Color.White
        Me.pbImagenArticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbImagenArticulo.Location = New System.Drawing.Point(622, 232)
        Me.pbImagenArticulo.Name = "pbImagenArticulo"
        Me.pbImagenArticulo.Size = New System.Drawing.Size(174, 174)
        Me.pbImagenArticulo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbImagenArticulo.TabIndex = 12
        Me.pbImagenArticulo.TabStop = False
        '
        'btnRecargar
        '
        Me.btnRecargar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRecargar.Location = New System.Drawing.Point(2, 471)
        Me.btnRecargar.Name = "btnRecargar"
        Me.btnRecargar.Size = New System.Drawing.Size(64, 23)
        Me.btnRecargar.TabIndex = 34
        Me.btnRecargar.Text = "Recargar"
        Me.btnRecargar.UseVisualStyleBackColor = True
        '
        'btnExpandir
        '
        Me.btnExpandir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnExpandir.Location = New System.Drawing.Point(79, 471)
        Me.btnExpandir.Name = "btnExpandir"
        Me.btnExpandir.Size = New System.Drawing.Size(64, 23)
        Me.btnExpandir.TabIndex = 35
        Me.btnExpandir.Text = "Expandir"
        Me.btnExpandir.UseVisualStyleBackColor = True
        '
        'btnContraer
        '
        Me.btnContraer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnContraer.Location = New System.Drawing.Point(156, 471)
        Me.btnContraer.Name = "btnContraer"
        Me.btnContraer.Size = New System.Drawing.Size(64, 23)
        Me.btnContraer.TabIndex = 36
        Me.btnContraer.Text = "Contraer"
        Me.btnContraer.UseVisualStyleBackColor = True
        '
        'lblTiempo
        '
        Me.lblTiempo.Location = New System.Drawing.Point(165, 55)
        Me.lblTiempo.Name = "lblTiempo"
        Me.lblTiempo.Size = New System.Drawing.Size(125, 22)
        Me.lblTiempo.TabIndex = 38
        Me.lblTiempo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(3, 24)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(390, 25)
        Me.TrackBar1.TabIndex = 39
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'TrackBar2
        '
        Me.TrackBar2.Location = New System.Drawing.Point(287, 49)
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(104, 45)
        Me.TrackBar2.TabIndex = 40
        Me.TrackBar2.Value = 5
        '
        'btnPlay
        '
        Me.btnPlay.Location = New System.Drawing.Point(3, 55)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(75, 23)
        Me.btnPlay.TabIndex = 42
        Me.btnPlay.Text = "Play"
        Me.btnPlay.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(84, 55)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(75, 23)
        Me.btnStop.TabIndex = 43
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblTitulo)
        Me.Panel2.Controls.Add(Me.TrackBar1)
        Me.Panel2.Controls.Add(Me.lblTiempo)
        Me.Panel2.Controls.Add(Me.btnStop)
        Me.Panel2.Controls.Add(Me.TrackBar2)
        Me.Panel2.Controls.Add(Me.btnPlay)
        Me.Panel2.Location = New System.Drawing.Point(225, 324)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(395, 82)
        Me.Panel2.TabIndex = 44
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoEllipsis = True
        Me.lblTitulo.Location = New System.Drawing.Point(3, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(387, 21)
        Me.lblTitulo.TabIndex = 44
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.cbIdiomasLista)
        Me.TabPage2.Controls.Add(Me.tvwListas)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(205, 201)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Lectura Biblica"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 23)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Idioma"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbIdiomasLista
        '
        Me.cbIdiomasLista.FormattingEnabled = True
        Me.cbIdiomasLista.Location = New System.Drawing.Point(63, 5)
        Me.cbIdiomasLista.Name = "cbIdiomasLista"
        Me.cbIdiomasLista.Size = New System.Drawing.Size(140, 21)
        Me.cbIdiomasLista.TabIndex = 20
        '
        'tvwListas
        '
        Me.tvwListas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvwListas.BackColor = System.Drawing.Color.White
        Me.tvwListas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvwListas.Location = New System.Drawing.Point(3, 29)
        Me.tvwListas.Name = "tvwListas"
        Me.tvwListas.Size = New System.Drawing.Size(200, 172)
        Me.tvwListas.TabIndex = 19
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.twvPublicaciones)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(205, 201)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "MP3"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'twvPublicaciones
        '
        Me.twvPublicaciones.BackColor = System.Drawing.Color.White
        Me.twvPublicaciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.twvPublicaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twvPublicaciones.Location = New System.Drawing.Point(3, 3)
        Me.twvPublicaciones.Name = "twvPublicaciones"
        Me.twvPublicaciones.Size = New System.Drawing.Size(199, 195)
        Me.twvPublicaciones.TabIndex = 18
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(213, 227)
        Me.TabControl1.TabIndex = 45
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(7, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnlLetrasCanciones)
        Me.SplitContainer1.Size = New System.Drawing.Size(213, 467)
        Me.SplitContainer1.SplitterDistance = 227
        Me.SplitContainer1.TabIndex = 46
        '
        'pnlLetrasCanciones
        '
        Me.pnlLetrasCanciones.BackColor = System.Drawing.Color.White
        Me.pnlLetrasCanciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLetrasCanciones.Controls.Add(Me.Label2)
        Me.pnlLetrasCanciones.Controls.Add(Me.TrackBar3)
        Me.pnlLetrasCanciones.Controls.Add(Me.txtLetrasCantico)
        Me.pnlLetrasCanciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLetrasCanciones.Location = New System.Drawing.Point(0, 0)
        Me.pnlLetrasCanciones.Name = "pnlLetrasCanciones"
        Me.pnlLetrasCanciones.Size = New System.Drawing.Size(213, 236)
        Me.pnlLetrasCanciones.TabIndex = 48
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(3, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Tamaño Letra"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrackBar3
        '
        Me.TrackBar3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackBar3.Location = New System.Drawing.Point(3, 3)
        Me.TrackBar3.Maximum = 25
        Me.TrackBar3.Minimum = 8
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Size = New System.Drawing.Size(205, 45)
        Me.TrackBar3.TabIndex = 2
        Me.TrackBar3.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBar3.Value = 8
        '
        'txtLetrasCantico
        '
        Me.txtLetrasCantico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLetrasCantico.BackColor = System.Drawing.Color.White
        Me.txtLetrasCantico.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLetrasCantico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLetrasCantico.Location = New System.Drawing.Point(3, 49)
        Me.txtLetrasCantico.Multiline = True
        Me.txtLetrasCantico.Name = "txtLetrasCantico"
        Me.txtLetrasCantico.ReadOnly = True
        Me.txtLetrasCantico.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLetrasCantico.Size = New System.Drawing.Size(205, 182)
        Me.txtLetrasCantico.TabIndex = 3
        Me.txtLetrasCantico.WordWrap = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 497)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lvwArticulosRevista)
        Me.Controls.Add(Me.btnContraer)
        Me.Controls.Add(Me.btnExpandir)
        Me.Controls.Add(Me.btnRecargar)
        Me.Controls.Add(Me.pbImagenArticulo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pbCaratula)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(812, 531)
        Me.Name = "frmMain"
        Me.Text = "tjPlayer"
        CType(Me.pbCaratula, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pbImagenArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.pnlLetrasCanciones.ResumeLayout(False)
        Me.pnlLetrasCanciones.PerformLayout()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAbrirCarpeta As System.Windows.Forms.Button
    Friend WithEvents pbCaratula As System.Windows.Forms.PictureBox
    Friend WithEvents lvwArticulosRevista As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnReproducir As System.Windows.Forms.Button
    Friend WithEvents btnReproducirTodo As System.Windows.Forms.Button
    Friend WithEvents btnCopiar As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnBorrar As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents AcercaDe As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pbImagenArticulo As System.Windows.Forms.PictureBox
    Friend WithEvents btnRecargar As System.Windows.Forms.Button
    Friend WithEvents btnExpandir As System.Windows.Forms.Button
    Friend WithEvents btnContraer As System.Windows.Forms.Button
    Friend WithEvents lblTiempo As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbIdiomasLista As System.Windows.Forms.ComboBox
    Friend WithEvents tvwListas As System.Windows.Forms.TreeView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents twvPublicaciones As System.Windows.Forms.TreeView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlLetrasCanciones As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents txtLetrasCantico As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
End Class
