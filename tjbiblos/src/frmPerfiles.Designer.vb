<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPerfiles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPerfiles))
        Me.btnNuevoPerfil = New System.Windows.Forms.Button()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lvwBiblias = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MnuTraducciones = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTraduccionesMarcarTodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTraduccionesDesmarcarTodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTraduccionesInvertirSeleccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAbajo = New System.Windows.Forms.Button()
        Me.btnArriba = New System.Windows.Forms.Button()
        Me.cbPerfiles = New System.Windows.Forms.ComboBox()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnBorrar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MnuTraducciones.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnNuevoPerfil
        '
        Me.btnNuevoPerfil.Location = New System.Drawing.Point(24, 3)
        Me.btnNuevoPerfil.Name = "btnNuevoPerfil"
        Me.btnNuevoPerfil.Size = New System.Drawing.Size(155, 23)
        Me.btnNuevoPerfil.TabIndex = 0
        Me.btnNuevoPerfil.Text = "Nuevo Perfil"
        Me.btnNuevoPerfil.UseVisualStyleBackColor = True
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(24, 27)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(155, 20)
        Me.txtNombre.TabIndex = 1
        '
        'lvwBiblias
        '
        Me.lvwBiblias.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwBiblias.CheckBoxes = True
        Me.lvwBiblias.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvwBiblias.ContextMenuStrip = Me.MnuTraducciones
        Me.lvwBiblias.FullRowSelect = True
        Me.lvwBiblias.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwBiblias.Location = New System.Drawing.Point(13, 61)
        Me.lvwBiblias.MultiSelect = False
        Me.lvwBiblias.Name = "lvwBiblias"
        Me.lvwBiblias.Size = New System.Drawing.Size(475, 288)
        Me.lvwBiblias.TabIndex = 2
        Me.lvwBiblias.UseCompatibleStateImageBehavior = False
        Me.lvwBiblias.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nombre"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Descripcion"
        Me.ColumnHeader2.Width = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = ""
        Me.ColumnHeader3.Width = 0
        '
        'MnuTraducciones
        '
        Me.MnuTraducciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTraduccionesMarcarTodo, Me.mnuTraduccionesDesmarcarTodo, Me.mnuTraduccionesInvertirSeleccion})
        Me.MnuTraducciones.Name = "MnuTraducciones"
        Me.MnuTraducciones.Size = New System.Drawing.Size(158, 70)
        '
        'mnuTraduccionesMarcarTodo
        '
        Me.mnuTraduccionesMarcarTodo.Name = "mnuTraduccionesMarcarTodo"
        Me.mnuTraduccionesMarcarTodo.Size = New System.Drawing.Size(157, 22)
        Me.mnuTraduccionesMarcarTodo.Text = "Marcar Todo"
        '
        'mnuTraduccionesDesmarcarTodo
        '
        Me.mnuTraduccionesDesmarcarTodo.Name = "mnuTraduccionesDesmarcarTodo"
        Me.mnuTraduccionesDesmarcarTodo.Size = New System.Drawing.Size(157, 22)
        Me.mnuTraduccionesDesmarcarTodo.Text = "Desmarcar Todo "
        '
        'mnuTraduccionesInvertirSeleccion
        '
        Me.mnuTraduccionesInvertirSeleccion.Name = "mnuTraduccionesInvertirSeleccion"
        Me.mnuTraduccionesInvertirSeleccion.Size = New System.Drawing.Size(157, 22)
        Me.mnuTraduccionesInvertirSeleccion.Text = "Invertir Seleccion"
        '
        'btnAbajo
        '
        Me.btnAbajo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbajo.BackgroundImage = CType(resources.GetObject("btnAbajo.BackgroundImage"), System.Drawing.Image)
        Me.btnAbajo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnAbajo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAbajo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbajo.Location = New System.Drawing.Point(494, 205)
        Me.btnAbajo.Name = "btnAbajo"
        Me.btnAbajo.Size = New System.Drawing.Size(45, 72)
        Me.btnAbajo.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btnAbajo, "Bajar Version")
        Me.btnAbajo.UseVisualStyleBackColor = True
        '
        'btnArriba
        '
        Me.btnArriba.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnArriba.BackgroundImage = CType(resources.GetObject("btnArriba.BackgroundImage"), System.Drawing.Image)
        Me.btnArriba.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnArriba.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArriba.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnArriba.Location = New System.Drawing.Point(494, 127)
        Me.btnArriba.Name = "btnArriba"
        Me.btnArriba.Size = New System.Drawing.Size(45, 72)
        Me.btnArriba.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnArriba, "Subir Version")
        Me.btnArriba.UseVisualStyleBackColor = True
        '
        'cbPerfiles
        '
        Me.cbPerfiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPerfiles.FormattingEnabled = True
        Me.cbPerfiles.Location = New System.Drawing.Point(20, 26)
        Me.cbPerfiles.Name = "cbPerfiles"
        Me.cbPerfiles.Size = New System.Drawing.Size(155, 21)
        Me.cbPerfiles.TabIndex = 5
        '
        'btnGrabar
        '
        Me.btnGrabar.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnGrabar.BackgroundImage = CType(resources.GetObject("btnGrabar.BackgroundImage"), System.Drawing.Image)
        Me.btnGrabar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGrabar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrabar.ForeColor = System.Drawing.SystemColors.Control
        Me.btnGrabar.Location = New System.Drawing.Point(137, 355)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(43, 41)
        Me.btnGrabar.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btnGrabar, "Grabar Perfir")
        Me.btnGrabar.UseVisualStyleBackColor = False
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSalir.BackColor = System.Drawing.SystemColors.Control
        Me.btnSalir.BackgroundImage = CType(resources.GetObject("btnSalir.BackgroundImage"), System.Drawing.Image)
        Me.btnSalir.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalir.ForeColor = System.Drawing.SystemColors.Control
        Me.btnSalir.Location = New System.Drawing.Point(277, 355)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(43, 41)
        Me.btnSalir.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.btnSalir, "Salir")
        Me.btnSalir.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 23)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Perfiles"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnNuevoPerfil)
        Me.Panel1.Controls.Add(Me.txtNombre)
        Me.Panel1.Location = New System.Drawing.Point(269, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 55)
        Me.Panel1.TabIndex = 12
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cbPerfiles)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(29, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 55)
        Me.Panel2.TabIndex = 13
        '
        'btnBorrar
        '
        Me.btnBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBorrar.BackgroundImage = CType(resources.GetObject("btnBorrar.BackgroundImage"), System.Drawing.Image)
        Me.btnBorrar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBorrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBorrar.ForeColor = System.Drawing.SystemColors.Control
        Me.btnBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBorrar.Location = New System.Drawing.Point(442, 355)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(46, 41)
        Me.btnBorrar.TabIndex = 16
        Me.btnBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBorrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnBorrar, "Borrar Perfir")
        Me.btnBorrar.UseVisualStyleBackColor = True
        '
        'frmPerfiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 404)
        Me.Controls.Add(Me.btnBorrar)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.btnAbajo)
        Me.Controls.Add(Me.btnArriba)
        Me.Controls.Add(Me.lvwBiblias)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPerfiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Perfiles"
        Me.MnuTraducciones.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnNuevoPerfil As Button
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents lvwBiblias As ListView
    Friend WithEvents btnAbajo As Button
    Friend WithEvents btnArriba As Button
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents cbPerfiles As ComboBox
    Friend WithEvents MnuTraducciones As ContextMenuStrip
    Friend WithEvents mnuTraduccionesMarcarTodo As ToolStripMenuItem
    Friend WithEvents mnuTraduccionesDesmarcarTodo As ToolStripMenuItem
    Friend WithEvents mnuTraduccionesInvertirSeleccion As ToolStripMenuItem
    Friend WithEvents btnGrabar As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnBorrar As Button
End Class
