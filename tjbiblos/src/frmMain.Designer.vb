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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.mnuLista = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuListaExtraerTextos = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuListaExtraerTraduccion = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCrearListaPersonal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditarListaPersonal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEliminarListaPersonal = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuLimpiarListaActual = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGuardarListaActual = New System.Windows.Forms.ToolStripMenuItem
        Me.tbListaTextos = New System.Windows.Forms.TabPage
        Me.cbPersonales = New System.Windows.Forms.ComboBox
        Me.lstListaTextos = New System.Windows.Forms.ListBox
        Me.btnBuscarLista = New System.Windows.Forms.Button
        Me.cbSemana = New System.Windows.Forms.ComboBox
        Me.cbTipoListaTextos = New System.Windows.Forms.ComboBox
        Me.tbConcordancia = New System.Windows.Forms.TabPage
        Me.cbConcordanciaTraducciones = New System.Windows.Forms.ComboBox
        Me.lstConcordancia = New System.Windows.Forms.ListBox
        Me.btnConcordanciaBuscar = New System.Windows.Forms.Button
        Me.txtConcordanciaBuscar = New System.Windows.Forms.TextBox
        Me.tbBusqueda = New System.Windows.Forms.TabPage
        Me.btnBusquedaBuscar = New System.Windows.Forms.Button
        Me.lstBusqueda = New System.Windows.Forms.ListBox
        Me.cbBusquedaLibros = New System.Windows.Forms.ComboBox
        Me.txtBusquedaCapitulo = New System.Windows.Forms.TextBox
        Me.txtBusquedaVersiculos = New System.Windows.Forms.TextBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.btnOpcionesLista = New System.Windows.Forms.Button
        Me.cbPerfiles = New System.Windows.Forms.ComboBox
        Me.lvwTraducciones = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.MnuTraducciones = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTraduccionesMarcarTodo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTraduccionesDesmarcarTodo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTraduccionesInvertirSeleccion = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditarPerfiles = New System.Windows.Forms.ToolStripMenuItem
        Me.Configuracion = New System.Windows.Forms.LinkLabel
        Me.chkSepararVersiculos = New System.Windows.Forms.CheckBox
        Me.cbMostrarNombreTraduccion = New System.Windows.Forms.ComboBox
        Me.AcercaDe = New System.Windows.Forms.LinkLabel
        Me.lblInfoTraducciones = New System.Windows.Forms.Label
        Me.txtDatos = New tjUtilPack.Controls.RichTextBoxEx
        Me.TabControl1.SuspendLayout()
        Me.mnuLista.SuspendLayout()
        Me.tbListaTextos.SuspendLayout()
        Me.tbConcordancia.SuspendLayout()
        Me.tbBusqueda.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.MnuTraducciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.ContextMenuStrip = Me.mnuLista
        Me.TabControl1.Controls.Add(Me.tbListaTextos)
        Me.TabControl1.Controls.Add(Me.tbConcordancia)
        Me.TabControl1.Controls.Add(Me.tbBusqueda)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(204, 380)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 8
        '
        'mnuLista
        '
        Me.mnuLista.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuListaExtraerTextos, Me.mnuListaExtraerTraduccion, Me.ToolStripMenuItem2, Me.mnuCrearListaPersonal, Me.mnuEditarListaPersonal, Me.mnuEliminarListaPersonal, Me.ToolStripMenuItem3, Me.mnuLimpiarListaActual, Me.mnuGuardarListaActual})
        Me.mnuLista.Name = "mnuLista"
        Me.mnuLista.Size = New System.Drawing.Size(291, 170)
        '
        'mnuListaExtraerTextos
        '
        Me.mnuListaExtraerTextos.Name = "mnuListaExtraerTextos"
        Me.mnuListaExtraerTextos.Size = New System.Drawing.Size(290, 22)
        Me.mnuListaExtraerTextos.Text = "Extraer Todos Agrupados por Textos"
        '
        'mnuListaExtraerTraduccion
        '
        Me.mnuListaExtraerTraduccion.Name = "mnuListaExtraerTraduccion"
        Me.mnuListaExtraerTraduccion.Size = New System.Drawing.Size(290, 22)
        Me.mnuListaExtraerTraduccion.Text = "Extraer Todos Agrupados por Traduccion"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(287, 6)
        '
        'mnuCrearListaPersonal
        '
        Me.mnuCrearListaPersonal.Name = "mnuCrearListaPersonal"
        Me.mnuCrearListaPersonal.Size = New System.Drawing.Size(290, 22)
        Me.mnuCrearListaPersonal.Text = "Crear Lista Personal"
        '
        'mnuEditarListaPersonal
        '
        Me.mnuEditarListaPersonal.Name = "mnuEditarListaPersonal"
        Me.mnuEditarListaPersonal.Size = New System.Drawing.Size(290, 22)
        Me.mnuEditarListaPersonal.Text = "Editar Lista Personal"
        '
        'mnuEliminarListaPersonal
        '
        Me.mnuEliminarListaPersonal.Name = "mnuEliminarListaPersonal"
        Me.mnuEliminarListaPersonal.Size = New System.Drawing.Size(290, 22)
        Me.mnuEliminarListaPersonal.Text = "Eliminar Lista Personal"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(287, 6)
        '
        'mnuLimpiarListaActual
        '
        Me.mnuLimpiarListaActual.Name = "mnuLimpiarListaActual"
        Me.mnuLimpiarListaActual.Size = New System.Drawing.Size(290, 22)
        Me.mnuLimpiarListaActual.Text = "Limpiar Lista Actual"
        '
        'mnuGuardarListaActual
        '
        Me.mnuGuardarListaActual.Name = "mnuGuardarListaActual"
        Me.mnuGuardarListaActual.Size = New System.Drawing.Size(290, 22)
        Me.mnuGuardarListaActual.Text = "Guardar Lista Actual"
        '
        'tbListaTextos
        '
        Me.tbListaTextos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbListaTextos.Controls.Add(Me.cbPersonales)
        Me.tbListaTextos.Controls.Add(Me.lstListaTextos)
        Me.tbListaTextos.Controls.Add(Me.btnBuscarLista)
        Me.tbListaTextos.Controls.Add(Me.cbSemana)
        Me.tbListaTextos.Controls.Add(Me.cbTipoListaTextos)
        Me.tbListaTextos.Location = New System.Drawing.Point(4, 25)
        Me.tbListaTextos.Name = "tbListaTextos"
        Me.tbListaTextos.Padding = New System.Windows.Forms.Padding(3)
        Me.tbListaTextos.Size = New System.Drawing.Size(196, 351)
        Me.tbListaTextos.TabIndex = 1
        Me.tbListaTextos.Text = "Listas"
        Me.tbListaTextos.UseVisualStyleBackColor = True
        '
        'cbPersonales
        '
        Me.cbPersonales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPersonales.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPersonales.FormattingEnabled = True
        Me.cbPersonales.Location = New System.Drawing.Point(5, 56)
        Me.cbPersonales.Name = "cbPersonales"
        Me.cbPersonales.Size = New System.Drawing.Size(181, 21)
        Me.cbPersonales.TabIndex = 7
        '
        'lstListaTextos
        '
        Me.lstListaTextos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstListaTextos.ContextMenuStrip = Me.mnuLista
        Me.lstListaTextos.FormattingEnabled = True
        Me.lstListaTextos.Location = New System.Drawing.Point(2, 79)
        Me.lstListaTextos.Name = "lstListaTextos"
        Me.lstListaTextos.Size = New System.Drawing.Size(191, 264)
        Me.lstListaTextos.TabIndex = 6
        '
        'btnBuscarLista
        '
        Me.btnBuscarLista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuscarLista.BackgroundImage = CType(resources.GetObject("btnBuscarLista.BackgroundImage"), System.Drawing.Image)
        Me.btnBuscarLista.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnBuscarLista.Location = New System.Drawing.Point(157, 6)
        Me.btnBuscarLista.Name = "btnBuscarLista"
        Me.btnBuscarLista.Size = New System.Drawing.Size(35, 44)
        Me.btnBuscarLista.TabIndex = 5
        Me.btnBuscarLista.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnBuscarLista.UseVisualStyleBackColor = True
        '
        'cbSemana
        '
        Me.cbSemana.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSemana.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSemana.FormattingEnabled = True
        Me.cbSemana.Location = New System.Drawing.Point(5, 29)
        Me.cbSemana.Name = "cbSemana"
        Me.cbSemana.Size = New System.Drawing.Size(147, 21)
        Me.cbSemana.TabIndex = 1
        '
        'cbTipoListaTextos
        '
        Me.cbTipoListaTextos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbTipoListaTextos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoListaTextos.FormattingEnabled = True
        Me.cbTipoListaTextos.Items.AddRange(New Object() {"La Atalaya", "Estudio del Libro", "Lectura Semanal"})
        Me.cbTipoListaTextos.Location = New System.Drawing.Point(5, 6)
        Me.cbTipoListaTextos.Name = "cbTipoListaTextos"
        Me.cbTipoListaTextos.Size = New System.Drawing.Size(147, 21)
        Me.cbTipoListaTextos.TabIndex = 4
        '
        'tbConcordancia
        '
        Me.tbConcordancia.AutoScroll = True
        Me.tbConcordancia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbConcordancia.Controls.Add(Me.cbConcordanciaTraducciones)
        Me.tbConcordancia.Controls.Add(Me.lstConcordancia)
        Me.tbConcordancia.Controls.Add(Me.btnConcordanciaBuscar)
        Me.tbConcordancia.Controls.Add(Me.txtConcordanciaBuscar)
        Me.tbConcordancia.Location = New System.Drawing.Point(4, 25)
        Me.tbConcordancia.Name = "tbConcordancia"
        Me.tbConcordancia.Padding = New System.Windows.Forms.Padding(3)
        Me.tbConcordancia.Size = New System.Drawing.Size(196, 351)
        Me.tbConcordancia.TabIndex = 0
        Me.tbConcordancia.Text = "Concordancia"
        Me.tbConcordancia.UseVisualStyleBackColor = True
        '
        'cbConcordanciaTraducciones
        '
        Me.cbConcordanciaTraducciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbConcordanciaTraducciones.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbConcordanciaTraducciones.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbConcordanciaTraducciones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbConcordanciaTraducciones.FormattingEnabled = True
        Me.cbConcordanciaTraducciones.Location = New System.Drawing.Point(2, 35)
        Me.cbConcordanciaTraducciones.Name = "cbConcordanciaTraducciones"
        Me.cbConcordanciaTraducciones.Size = New System.Drawing.Size(189, 21)
        Me.cbConcordanciaTraducciones.TabIndex = 12
        '
        'lstConcordancia
        '
        Me.lstConcordancia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstConcordancia.ContextMenuStrip = Me.mnuLista
        Me.lstConcordancia.FormattingEnabled = True
        Me.lstConcordancia.Location = New System.Drawing.Point(2, 64)
        Me.lstConcordancia.Name = "lstConcordancia"
        Me.lstConcordancia.Size = New System.Drawing.Size(191, 277)
        Me.lstConcordancia.TabIndex = 11
        '
        'btnConcordanciaBuscar
        '
        Me.btnConcordanciaBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConcordanciaBuscar.BackgroundImage = CType(resources.GetObject("btnConcordanciaBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnConcordanciaBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnConcordanciaBuscar.Location = New System.Drawing.Point(155, 5)
        Me.btnConcordanciaBuscar.Name = "btnConcordanciaBuscar"
        Me.btnConcordanciaBuscar.Size = New System.Drawing.Size(36, 27)
        Me.btnConcordanciaBuscar.TabIndex = 10
        Me.btnConcordanciaBuscar.UseVisualStyleBackColor = True
        '
        'txtConcordanciaBuscar
        '
        Me.txtConcordanciaBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConcordanciaBuscar.Location = New System.Drawing.Point(3, 8)
        Me.txtConcordanciaBuscar.Name = "txtConcordanciaBuscar"
        Me.txtConcordanciaBuscar.Size = New System.Drawing.Size(146, 20)
        Me.txtConcordanciaBuscar.TabIndex = 9
        '
        'tbBusqueda
        '
        Me.tbBusqueda.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbBusqueda.Controls.Add(Me.btnBusquedaBuscar)
        Me.tbBusqueda.Controls.Add(Me.lstBusqueda)
        Me.tbBusqueda.Controls.Add(Me.cbBusquedaLibros)
        Me.tbBusqueda.Controls.Add(Me.txtBusquedaCapitulo)
        Me.tbBusqueda.Controls.Add(Me.txtBusquedaVersiculos)
        Me.tbBusqueda.Location = New System.Drawing.Point(4, 25)
        Me.tbBusqueda.Name = "tbBusqueda"
        Me.tbBusqueda.Size = New System.Drawing.Size(196, 351)
        Me.tbBusqueda.TabIndex = 2
        Me.tbBusqueda.Text = "Busqueda"
        Me.tbBusqueda.UseVisualStyleBackColor = True
        '
        'btnBusquedaBuscar
        '
        Me.btnBusquedaBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBusquedaBuscar.BackgroundImage = CType(resources.GetObject("btnBusquedaBuscar.BackgroundImage"), System.Drawing.Image)
        Me.btnBusquedaBuscar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnBusquedaBuscar.Location = New System.Drawing.Point(157, 7)
        Me.btnBusquedaBuscar.Name = "btnBusquedaBuscar"
        Me.btnBusquedaBuscar.Size = New System.Drawing.Size(34, 44)
        Me.btnBusquedaBuscar.TabIndex = 3
        Me.btnBusquedaBuscar.UseVisualStyleBackColor = True
        '
        'lstBusqueda
        '
        Me.lstBusqueda.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstBusqueda.FormattingEnabled = True
        Me.lstBusqueda.Location = New System.Drawing.Point(2, 54)
        Me.lstBusqueda.Name = "lstBusqueda"
        Me.lstBusqueda.Size = New System.Drawing.Size(190, 290)
        Me.lstBusqueda.TabIndex = 4
        '
        'cbBusquedaLibros
        '
        Me.cbBusquedaLibros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbBusquedaLibros.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbBusquedaLibros.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbBusquedaLibros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBusquedaLibros.Location = New System.Drawing.Point(6, 7)
        Me.cbBusquedaLibros.Name = "cbBusquedaLibros"
        Me.cbBusquedaLibros.Size = New System.Drawing.Size(147, 21)
        Me.cbBusquedaLibros.TabIndex = 0
        '
        'txtBusquedaCapitulo
        '
        Me.txtBusquedaCapitulo.Location = New System.Drawing.Point(6, 31)
        Me.txtBusquedaCapitulo.MaxLength = 3
        Me.txtBusquedaCapitulo.Name = "txtBusquedaCapitulo"
        Me.txtBusquedaCapitulo.Size = New System.Drawing.Size(39, 20)
        Me.txtBusquedaCapitulo.TabIndex = 1
        '
        'txtBusquedaVersiculos
        '
        Me.txtBusquedaVersiculos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBusquedaVersiculos.Location = New System.Drawing.Point(53, 31)
        Me.txtBusquedaVersiculos.MaxLength = 200
        Me.txtBusquedaVersiculos.Name = "txtBusquedaVersiculos"
        Me.txtBusquedaVersiculos.Size = New System.Drawing.Size(100, 20)
        Me.txtBusquedaVersiculos.TabIndex = 2
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.Configuracion)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chkSepararVersiculos)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbMostrarNombreTraduccion)
        Me.SplitContainer1.Panel2.Controls.Add(Me.AcercaDe)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblInfoTraducciones)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtDatos)
        Me.SplitContainer1.Size = New System.Drawing.Size(784, 564)
        Me.SplitContainer1.SplitterDistance = 206
        Me.SplitContainer1.TabIndex = 9
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.btnOpcionesLista)
        Me.SplitContainer2.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.cbPerfiles)
        Me.SplitContainer2.Panel2.Controls.Add(Me.lvwTraducciones)
        Me.SplitContainer2.Size = New System.Drawing.Size(206, 564)
        Me.SplitContainer2.SplitterDistance = 402
        Me.SplitContainer2.TabIndex = 9
        '
        'btnOpcionesLista
        '
        Me.btnOpcionesLista.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnOpcionesLista.Location = New System.Drawing.Point(0, 377)
        Me.btnOpcionesLista.Name = "btnOpcionesLista"
        Me.btnOpcionesLista.Size = New System.Drawing.Size(204, 23)
        Me.btnOpcionesLista.TabIndex = 9
        Me.btnOpcionesLista.Text = "Otras Opciones >>"
        Me.btnOpcionesLista.UseVisualStyleBackColor = True
        '
        'cbPerfiles
        '
        Me.cbPerfiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPerfiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPerfiles.FormattingEnabled = True
        Me.cbPerfiles.Location = New System.Drawing.Point(0, -1)
        Me.cbPerfiles.Name = "cbPerfiles"
        Me.cbPerfiles.Size = New System.Drawing.Size(202, 21)
        Me.cbPerfiles.TabIndex = 1
        '
        'lvwTraducciones
        '
        Me.lvwTraducciones.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lvwTraducciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwTraducciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwTraducciones.CheckBoxes = True
        Me.lvwTraducciones.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwTraducciones.ContextMenuStrip = Me.MnuTraducciones
        Me.lvwTraducciones.FullRowSelect = True
        Me.lvwTraducciones.GridLines = True
        Me.lvwTraducciones.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwTraducciones.Location = New System.Drawing.Point(0, 20)
        Me.lvwTraducciones.Name = "lvwTraducciones"
        Me.lvwTraducciones.Size = New System.Drawing.Size(202, 136)
        Me.lvwTraducciones.TabIndex = 0
        Me.lvwTraducciones.UseCompatibleStateImageBehavior = False
        Me.lvwTraducciones.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 0
        '
        'MnuTraducciones
        '
        Me.MnuTraducciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTraduccionesMarcarTodo, Me.mnuTraduccionesDesmarcarTodo, Me.mnuTraduccionesInvertirSeleccion, Me.ToolStripMenuItem1, Me.mnuEditarPerfiles})
        Me.MnuTraducciones.Name = "MnuTraducciones"
        Me.MnuTraducciones.Size = New System.Drawing.Size(173, 98)
        '
        'mnuTraduccionesMarcarTodo
        '
        Me.mnuTraduccionesMarcarTodo.Name = "mnuTraduccionesMarcarTodo"
        Me.mnuTraduccionesMarcarTodo.Size = New System.Drawing.Size(172, 22)
        Me.mnuTraduccionesMarcarTodo.Text = "Marcar Todo"
        '
        'mnuTraduccionesDesmarcarTodo
        '
        Me.mnuTraduccionesDesmarcarTodo.Name = "mnuTraduccionesDesmarcarTodo"
        Me.mnuTraduccionesDesmarcarTodo.Size = New System.Drawing.Size(172, 22)
        Me.mnuTraduccionesDesmarcarTodo.Text = "Desmarcar Todo "
        '
        'mnuTraduccionesInvertirSeleccion
        '
        Me.mnuTraduccionesInvertirSeleccion.Name = "mnuTraduccionesInvertirSeleccion"
        Me.mnuTraduccionesInvertirSeleccion.Size = New System.Drawing.Size(172, 22)
        Me.mnuTraduccionesInvertirSeleccion.Text = "Invertir Seleccion"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(169, 6)
        '
        'mnuEditarPerfiles
        '
        Me.mnuEditarPerfiles.Name = "mnuEditarPerfiles"
        Me.mnuEditarPerfiles.Size = New System.Drawing.Size(172, 22)
        Me.mnuEditarPerfiles.Text = "Configurar Perfiles"
        '
        'Configuracion
        '
        Me.Configuracion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Configuracion.AutoSize = True
        Me.Configuracion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Configuracion.Location = New System.Drawing.Point(363, 545)
        Me.Configuracion.Name = "Configuracion"
        Me.Configuracion.Size = New System.Drawing.Size(103, 16)
        Me.Configuracion.TabIndex = 35
        Me.Configuracion.TabStop = True
        Me.Configuracion.Text = "Configuracion"
        '
        'chkSepararVersiculos
        '
        Me.chkSepararVersiculos.AutoSize = True
        Me.chkSepararVersiculos.Location = New System.Drawing.Point(284, 4)
        Me.chkSepararVersiculos.Name = "chkSepararVersiculos"
        Me.chkSepararVersiculos.Size = New System.Drawing.Size(114, 17)
        Me.chkSepararVersiculos.TabIndex = 34
        Me.chkSepararVersiculos.Text = "Separar Versiculos"
        Me.chkSepararVersiculos.UseVisualStyleBackColor = True
        '
        'cbMostrarNombreTraduccion
        '
        Me.cbMostrarNombreTraduccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMostrarNombreTraduccion.FormattingEnabled = True
        Me.cbMostrarNombreTraduccion.Items.AddRange(New Object() {"Mostrar Nombre Traduccion", "No Mostrar Nombre  Traduccion", "No Mostrar Nombre en la Primera Traduccion"})
        Me.cbMostrarNombreTraduccion.Location = New System.Drawing.Point(8, 2)
        Me.cbMostrarNombreTraduccion.Name = "cbMostrarNombreTraduccion"
        Me.cbMostrarNombreTraduccion.Size = New System.Drawing.Size(238, 21)
        Me.cbMostrarNombreTraduccion.TabIndex = 33
        '
        'AcercaDe
        '
        Me.AcercaDe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcercaDe.AutoSize = True
        Me.AcercaDe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcercaDe.Location = New System.Drawing.Point(474, 545)
        Me.AcercaDe.Name = "AcercaDe"
        Me.AcercaDe.Size = New System.Drawing.Size(95, 16)
        Me.AcercaDe.TabIndex = 32
        Me.AcercaDe.TabStop = True
        Me.AcercaDe.Text = "Acerca de ..."
        '
        'lblInfoTraducciones
        '
        Me.lblInfoTraducciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInfoTraducciones.AutoSize = True
        Me.lblInfoTraducciones.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoTraducciones.Location = New System.Drawing.Point(4, 544)
        Me.lblInfoTraducciones.Name = "lblInfoTraducciones"
        Me.lblInfoTraducciones.Size = New System.Drawing.Size(146, 13)
        Me.lblInfoTraducciones.TabIndex = 2
        Me.lblInfoTraducciones.Text = "Numero de Traducciones"
        '
        'txtDatos
        '
        Me.txtDatos.Actualizando = True
        Me.txtDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDatos.Location = New System.Drawing.Point(1, 25)
        Me.txtDatos.Name = "txtDatos"
        Me.txtDatos.Size = New System.Drawing.Size(573, 517)
        Me.txtDatos.TabIndex = 0
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(784, 564)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "TJBiblos "
        Me.TabControl1.ResumeLayout(False)
        Me.mnuLista.ResumeLayout(False)
        Me.tbListaTextos.ResumeLayout(False)
        Me.tbConcordancia.ResumeLayout(False)
        Me.tbConcordancia.PerformLayout()
        Me.tbBusqueda.ResumeLayout(False)
        Me.tbBusqueda.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.MnuTraducciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbConcordancia As System.Windows.Forms.TabPage
    Friend WithEvents tbListaTextos As System.Windows.Forms.TabPage
    Friend WithEvents tbBusqueda As System.Windows.Forms.TabPage
    Friend WithEvents txtConcordanciaBuscar As System.Windows.Forms.TextBox
    Friend WithEvents cbTipoListaTextos As System.Windows.Forms.ComboBox
    Friend WithEvents cbBusquedaLibros As System.Windows.Forms.ComboBox
    Friend WithEvents txtBusquedaCapitulo As System.Windows.Forms.TextBox
    Friend WithEvents txtBusquedaVersiculos As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvwTraducciones As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtDatos As tjUtilPack.Controls.RichTextBoxEx
    Friend WithEvents btnBuscarLista As System.Windows.Forms.Button
    Friend WithEvents cbSemana As System.Windows.Forms.ComboBox
    Friend WithEvents lstListaTextos As System.Windows.Forms.ListBox
    Friend WithEvents MnuTraducciones As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTraduccionesMarcarTodo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTraduccionesDesmarcarTodo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTraduccionesInvertirSeleccion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnConcordanciaBuscar As System.Windows.Forms.Button
    Friend WithEvents lstConcordancia As System.Windows.Forms.ListBox
    Friend WithEvents btnBusquedaBuscar As System.Windows.Forms.Button
    Friend WithEvents lstBusqueda As System.Windows.Forms.ListBox
    Friend WithEvents mnuLista As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuListaExtraerTextos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListaExtraerTraduccion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblInfoTraducciones As System.Windows.Forms.Label
    Friend WithEvents AcercaDe As System.Windows.Forms.LinkLabel
    Friend WithEvents cbConcordanciaTraducciones As System.Windows.Forms.ComboBox
    Friend WithEvents cbPerfiles As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditarPerfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbMostrarNombreTraduccion As System.Windows.Forms.ComboBox
    Friend WithEvents chkSepararVersiculos As System.Windows.Forms.CheckBox
    Friend WithEvents cbPersonales As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCrearListaPersonal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditarListaPersonal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEliminarListaPersonal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Configuracion As System.Windows.Forms.LinkLabel
    Friend WithEvents btnOpcionesLista As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuLimpiarListaActual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGuardarListaActual As System.Windows.Forms.ToolStripMenuItem

End Class
