<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gb2Ventana = New System.Windows.Forms.GroupBox
        Me.chkSiempreEncima2Ventana = New System.Windows.Forms.CheckBox
        Me.chkMaximizar2Ventana = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkVisualizarMinutos = New System.Windows.Forms.CheckBox
        Me.btnBorrarMensaje = New System.Windows.Forms.Button
        Me.chkVisualizarMensaje = New System.Windows.Forms.CheckBox
        Me.txtMensaje = New System.Windows.Forms.TextBox
        Me.chkActivar2Ventana = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblHoraActual = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lblHoraConclusion = New System.Windows.Forms.Label
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lblInfoAsignacionSeleccionada = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuSalir = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLeerLista = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGrabarLista = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConfiguracion = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAcercaDe = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb2Ventana.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(721, 163)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.SystemColors.Control
        Me.btnReset.Enabled = False
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ForeColor = System.Drawing.Color.Firebrick
        Me.btnReset.Location = New System.Drawing.Point(579, 90)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(123, 49)
        Me.btnReset.TabIndex = 4
        Me.btnReset.Text = "Terminar Asignacion"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnStart.Location = New System.Drawing.Point(425, 90)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(123, 49)
        Me.btnStart.TabIndex = 2
        Me.btnStart.Text = "Comenzar Asignacion"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.DataGridView1.Location = New System.Drawing.Point(3, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(407, 273)
        Me.DataGridView1.TabIndex = 30
        '
        'Column1
        '
        Me.Column1.HeaderText = "Tema/Asignacion"
        Me.Column1.MaxInputLength = 100
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 200
        '
        'Column2
        '
        Me.Column2.HeaderText = "Minutos"
        Me.Column2.MaxInputLength = 3
        Me.Column2.MinimumWidth = 20
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 70
        '
        'Column3
        '
        Me.Column3.HeaderText = "Realizado"
        Me.Column3.MinimumWidth = 20
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 70
        '
        'gb2Ventana
        '
        Me.gb2Ventana.BackColor = System.Drawing.Color.White
        Me.gb2Ventana.Controls.Add(Me.chkSiempreEncima2Ventana)
        Me.gb2Ventana.Controls.Add(Me.chkMaximizar2Ventana)
        Me.gb2Ventana.Controls.Add(Me.GroupBox2)
        Me.gb2Ventana.Enabled = False
        Me.gb2Ventana.Location = New System.Drawing.Point(419, 145)
        Me.gb2Ventana.Name = "gb2Ventana"
        Me.gb2Ventana.Size = New System.Drawing.Size(295, 136)
        Me.gb2Ventana.TabIndex = 33
        Me.gb2Ventana.TabStop = False
        '
        'chkSiempreEncima2Ventana
        '
        Me.chkSiempreEncima2Ventana.AutoSize = True
        Me.chkSiempreEncima2Ventana.Location = New System.Drawing.Point(126, 25)
        Me.chkSiempreEncima2Ventana.Name = "chkSiempreEncima2Ventana"
        Me.chkSiempreEncima2Ventana.Size = New System.Drawing.Size(102, 17)
        Me.chkSiempreEncima2Ventana.TabIndex = 2
        Me.chkSiempreEncima2Ventana.Text = "Siempre Encima"
        Me.chkSiempreEncima2Ventana.UseVisualStyleBackColor = True
        '
        'chkMaximizar2Ventana
        '
        Me.chkMaximizar2Ventana.AutoSize = True
        Me.chkMaximizar2Ventana.Location = New System.Drawing.Point(13, 25)
        Me.chkMaximizar2Ventana.Name = "chkMaximizar2Ventana"
        Me.chkMaximizar2Ventana.Size = New System.Drawing.Size(72, 17)
        Me.chkMaximizar2Ventana.TabIndex = 1
        Me.chkMaximizar2Ventana.Text = "Maximizar"
        Me.chkMaximizar2Ventana.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkVisualizarMinutos)
        Me.GroupBox2.Controls.Add(Me.btnBorrarMensaje)
        Me.GroupBox2.Controls.Add(Me.chkVisualizarMensaje)
        Me.GroupBox2.Controls.Add(Me.txtMensaje)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 45)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(273, 88)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mensaje al Discursante"
        '
        'chkVisualizarMinutos
        '
        Me.chkVisualizarMinutos.AutoSize = True
        Me.chkVisualizarMinutos.Location = New System.Drawing.Point(83, 65)
        Me.chkVisualizarMinutos.Name = "chkVisualizarMinutos"
        Me.chkVisualizarMinutos.Size = New System.Drawing.Size(110, 17)
        Me.chkVisualizarMinutos.TabIndex = 7
        Me.chkVisualizarMinutos.Text = "Visualizar Minutos"
        Me.chkVisualizarMinutos.UseVisualStyleBackColor = True
        '
        'btnBorrarMensaje
        '
        Me.btnBorrarMensaje.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBorrarMensaje.Location = New System.Drawing.Point(147, 42)
        Me.btnBorrarMensaje.Name = "btnBorrarMensaje"
        Me.btnBorrarMensaje.Size = New System.Drawing.Size(120, 20)
        Me.btnBorrarMensaje.TabIndex = 6
        Me.btnBorrarMensaje.Text = "Borrar Mensaje"
        Me.btnBorrarMensaje.UseVisualStyleBackColor = True
        '
        'chkVisualizarMensaje
        '
        Me.chkVisualizarMensaje.AutoSize = True
        Me.chkVisualizarMensaje.Location = New System.Drawing.Point(6, 42)
        Me.chkVisualizarMensaje.Name = "chkVisualizarMensaje"
        Me.chkVisualizarMensaje.Size = New System.Drawing.Size(113, 17)
        Me.chkVisualizarMensaje.TabIndex = 3
        Me.chkVisualizarMensaje.Text = "Visualizar Mensaje"
        Me.chkVisualizarMensaje.UseVisualStyleBackColor = True
        '
        'txtMensaje
        '
        Me.txtMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMensaje.Location = New System.Drawing.Point(3, 16)
        Me.txtMensaje.MaxLength = 100
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.Size = New System.Drawing.Size(267, 20)
        Me.txtMensaje.TabIndex = 0
        '
        'chkActivar2Ventana
        '
        Me.chkActivar2Ventana.AutoSize = True
        Me.chkActivar2Ventana.BackColor = System.Drawing.Color.White
        Me.chkActivar2Ventana.Location = New System.Drawing.Point(432, 145)
        Me.chkActivar2Ventana.Name = "chkActivar2Ventana"
        Me.chkActivar2Ventana.Size = New System.Drawing.Size(161, 17)
        Me.chkActivar2Ventana.TabIndex = 0
        Me.chkActivar2Ventana.Text = "Activar Ventana Discursante"
        Me.chkActivar2Ventana.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblHoraActual)
        Me.GroupBox3.Location = New System.Drawing.Point(416, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(147, 54)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hora Actual"
        '
        'lblHoraActual
        '
        Me.lblHoraActual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHoraActual.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoraActual.Location = New System.Drawing.Point(3, 16)
        Me.lblHoraActual.Name = "lblHoraActual"
        Me.lblHoraActual.Size = New System.Drawing.Size(141, 35)
        Me.lblHoraActual.TabIndex = 0
        Me.lblHoraActual.Text = "00:00:00"
        Me.lblHoraActual.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 250
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblHoraConclusion)
        Me.GroupBox4.Location = New System.Drawing.Point(567, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(147, 54)
        Me.GroupBox4.TabIndex = 36
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Hora Conclusion"
        '
        'lblHoraConclusion
        '
        Me.lblHoraConclusion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHoraConclusion.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoraConclusion.ForeColor = System.Drawing.Color.Firebrick
        Me.lblHoraConclusion.Location = New System.Drawing.Point(3, 16)
        Me.lblHoraConclusion.Name = "lblHoraConclusion"
        Me.lblHoraConclusion.Size = New System.Drawing.Size(141, 35)
        Me.lblHoraConclusion.TabIndex = 0
        Me.lblHoraConclusion.Text = "00:00:00"
        Me.lblHoraConclusion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblInfoAsignacionSeleccionada)
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chkActivar2Ventana)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gb2Ventana)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnReset)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnStart)
        Me.SplitContainer1.Size = New System.Drawing.Size(721, 447)
        Me.SplitContainer1.SplitterDistance = 163
        Me.SplitContainer1.TabIndex = 37
        '
        'lblInfoAsignacionSeleccionada
        '
        Me.lblInfoAsignacionSeleccionada.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfoAsignacionSeleccionada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoAsignacionSeleccionada.Location = New System.Drawing.Point(425, 61)
        Me.lblInfoAsignacionSeleccionada.Name = "lblInfoAsignacionSeleccionada"
        Me.lblInfoAsignacionSeleccionada.Size = New System.Drawing.Size(277, 23)
        Me.lblInfoAsignacionSeleccionada.TabIndex = 1
        Me.lblInfoAsignacionSeleccionada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSalir, Me.mnuLeerLista, Me.mnuGrabarLista, Me.mnuConfiguracion, Me.mnuAcercaDe})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(721, 24)
        Me.MenuStrip1.TabIndex = 38
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuSalir
        '
        Me.mnuSalir.Name = "mnuSalir"
        Me.mnuSalir.Size = New System.Drawing.Size(39, 20)
        Me.mnuSalir.Text = "Salir"
        '
        'mnuLeerLista
        '
        Me.mnuLeerLista.Name = "mnuLeerLista"
        Me.mnuLeerLista.Size = New System.Drawing.Size(65, 20)
        Me.mnuLeerLista.Text = "Leer Lista"
        '
        'mnuGrabarLista
        '
        Me.mnuGrabarLista.Name = "mnuGrabarLista"
        Me.mnuGrabarLista.Size = New System.Drawing.Size(83, 20)
        Me.mnuGrabarLista.Text = "Guardar Lista"
        '
        'mnuConfiguracion
        '
        Me.mnuConfiguracion.Name = "mnuConfiguracion"
        Me.mnuConfiguracion.Size = New System.Drawing.Size(85, 20)
        Me.mnuConfiguracion.Text = "Configuracion"
        '
        'mnuAcercaDe
        '
        Me.mnuAcercaDe.Name = "mnuAcercaDe"
        Me.mnuAcercaDe.Size = New System.Drawing.Size(82, 20)
        Me.mnuAcercaDe.Text = "Acerca de ..."
        '
        'frmMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(721, 471)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(112, 40)
        Me.Name = "frmMenu"
        Me.Text = "melbeVanSalon"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb2Ventana.ResumeLayout(False)
        Me.gb2Ventana.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents gb2Ventana As System.Windows.Forms.GroupBox
    Friend WithEvents chkSiempreEncima2Ventana As System.Windows.Forms.CheckBox
    Friend WithEvents chkMaximizar2Ventana As System.Windows.Forms.CheckBox
    Friend WithEvents chkActivar2Ventana As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMensaje As System.Windows.Forms.TextBox
    Friend WithEvents btnBorrarMensaje As System.Windows.Forms.Button
    Friend WithEvents chkVisualizarMensaje As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHoraActual As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHoraConclusion As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblInfoAsignacionSeleccionada As System.Windows.Forms.Label
    Friend WithEvents chkVisualizarMinutos As System.Windows.Forms.CheckBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSalir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLeerLista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrabarLista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConfiguracion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAcercaDe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer

End Class
