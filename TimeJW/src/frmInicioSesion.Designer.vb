<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInicioSesion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.lstUsuarios = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAñoServicio = New System.Windows.Forms.TextBox()
        Me.btnCrear = New System.Windows.Forms.Button()
        Me.btnBorrar = New System.Windows.Forms.Button()
        Me.btnAbrir = New System.Windows.Forms.Button()
        Me.btnGrabar = New System.Windows.Forms.Button()
        Me.btnGrafico = New System.Windows.Forms.Button()
        Me.dgvInforme = New System.Windows.Forms.DataGridView()
        Me.colFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHoras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMinutos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRevistas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRevisitas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFolletos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEstudios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTratados = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colObservaciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibre1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibre2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibre3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibre4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLibre5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvMeta = New System.Windows.Forms.DataGridView()
        Me.colMes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaHoras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaRevistas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaRevisitas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaLibros = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaFolletos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaEstudios = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaTratados = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaLibre1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaLibre2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaLibre3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaLibre4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMetaLibre5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtNota = New System.Windows.Forms.TextBox()
        CType(Me.dgvInforme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMeta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstUsuarios
        '
        Me.lstUsuarios.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.lstUsuarios.FormattingEnabled = True
        Me.lstUsuarios.Location = New System.Drawing.Point(8, 8)
        Me.lstUsuarios.Name = "lstUsuarios"
        Me.lstUsuarios.Size = New System.Drawing.Size(192, 537)
        Me.lstUsuarios.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(208, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Usuario"
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(257, 8)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(120, 20)
        Me.txtUsuario.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(385, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Año de servicio"
        '
        'txtAñoServicio
        '
        Me.txtAñoServicio.Location = New System.Drawing.Point(470, 8)
        Me.txtAñoServicio.Name = "txtAñoServicio"
        Me.txtAñoServicio.Size = New System.Drawing.Size(80, 20)
        Me.txtAñoServicio.TabIndex = 4
        '
        'btnCrear
        '
        Me.btnCrear.Location = New System.Drawing.Point(560, 6)
        Me.btnCrear.Name = "btnCrear"
        Me.btnCrear.Size = New System.Drawing.Size(60, 23)
        Me.btnCrear.TabIndex = 5
        Me.btnCrear.Text = "Crear"
        Me.btnCrear.UseVisualStyleBackColor = True
        '
        'btnBorrar
        '
        Me.btnBorrar.Location = New System.Drawing.Point(624, 6)
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(60, 23)
        Me.btnBorrar.TabIndex = 6
        Me.btnBorrar.Text = "Borrar"
        Me.btnBorrar.UseVisualStyleBackColor = True
        '
        'btnAbrir
        '
        Me.btnAbrir.Location = New System.Drawing.Point(688, 6)
        Me.btnAbrir.Name = "btnAbrir"
        Me.btnAbrir.Size = New System.Drawing.Size(60, 23)
        Me.btnAbrir.TabIndex = 7
        Me.btnAbrir.Text = "Abrir"
        Me.btnAbrir.UseVisualStyleBackColor = True
        '
        'btnGrabar
        '
        Me.btnGrabar.Location = New System.Drawing.Point(752, 6)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(60, 23)
        Me.btnGrabar.TabIndex = 8
        Me.btnGrabar.Text = "Grabar"
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'btnGrafico
        '
        Me.btnGrafico.Location = New System.Drawing.Point(816, 6)
        Me.btnGrafico.Name = "btnGrafico"
        Me.btnGrafico.Size = New System.Drawing.Size(60, 23)
        Me.btnGrafico.TabIndex = 9
        Me.btnGrafico.Text = "Gráfico"
        Me.btnGrafico.UseVisualStyleBackColor = True
        '
        'dgvInforme
        '
        Me.dgvInforme.AllowUserToAddRows = False
        Me.dgvInforme.AllowUserToDeleteRows = False
        Me.dgvInforme.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvInforme.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInforme.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFecha, Me.colHoras, Me.colMinutos, Me.colRevistas, Me.colRevisitas, Me.colLibros, Me.colFolletos, Me.colEstudios, Me.colTratados, Me.colObservaciones, Me.colLibre1, Me.colLibre2, Me.colLibre3, Me.colLibre4, Me.colLibre5})
        Me.dgvInforme.Location = New System.Drawing.Point(208, 40)
        Me.dgvInforme.Name = "dgvInforme"
        Me.dgvInforme.Size = New System.Drawing.Size(668, 300)
        Me.dgvInforme.TabIndex = 10
        '
        'colFecha
        '
        Me.colFecha.DefaultCellStyle.Format = "dd/MM/yyyy"
        Me.colFecha.HeaderText = "Fecha"
        Me.colFecha.Name = "colFecha"
        Me.colFecha.ReadOnly = True
        Me.colFecha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFecha.Width = 80
        '
        'colHoras
        '
        Me.colHoras.HeaderText = "Horas"
        Me.colHoras.Name = "colHoras"
        Me.colHoras.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colHoras.Width = 50
        '
        'colMinutos
        '
        Me.colMinutos.HeaderText = "Minutos"
        Me.colMinutos.Name = "colMinutos"
        Me.colMinutos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMinutos.Width = 55
        '
        'colRevistas
        '
        Me.colRevistas.HeaderText = "Revistas"
        Me.colRevistas.Name = "colRevistas"
        Me.colRevistas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colRevistas.Width = 60
        '
        'colRevisitas
        '
        Me.colRevisitas.HeaderText = "Revisitas"
        Me.colRevisitas.Name = "colRevisitas"
        Me.colRevisitas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colRevisitas.Width = 60
        '
        'colLibros
        '
        Me.colLibros.HeaderText = "Libros"
        Me.colLibros.Name = "colLibros"
        Me.colLibros.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLibros.Width = 50
        '
        'colFolletos
        '
        Me.colFolletos.HeaderText = "Folletos"
        Me.colFolletos.Name = "colFolletos"
        Me.colFolletos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFolletos.Width = 55
        '
        'colEstudios
        '
        Me.colEstudios.HeaderText = "Estudios"
        Me.colEstudios.Name = "colEstudios"
        Me.colEstudios.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colEstudios.Width = 55
        '
        'colTratados
        '
        Me.colTratados.HeaderText = "Tratados"
        Me.colTratados.Name = "colTratados"
        Me.colTratados.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTratados.Width = 60
        '
        'colObservaciones
        '
        Me.colObservaciones.HeaderText = "Observaciones"
        Me.colObservaciones.Name = "colObservaciones"
        Me.colObservaciones.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colObservaciones.Width = 150
        '
        'colLibre1
        '
        Me.colLibre1.HeaderText = "Libre 1"
        Me.colLibre1.Name = "colLibre1"
        Me.colLibre1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLibre1.Width = 50
        '
        'colLibre2
        '
        Me.colLibre2.HeaderText = "Libre 2"
        Me.colLibre2.Name = "colLibre2"
        Me.colLibre2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLibre2.Width = 50
        '
        'colLibre3
        '
        Me.colLibre3.HeaderText = "Libre 3"
        Me.colLibre3.Name = "colLibre3"
        Me.colLibre3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLibre3.Width = 50
        '
        'colLibre4
        '
        Me.colLibre4.HeaderText = "Libre 4"
        Me.colLibre4.Name = "colLibre4"
        Me.colLibre4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLibre4.Width = 50
        '
        'colLibre5
        '
        Me.colLibre5.HeaderText = "Libre 5"
        Me.colLibre5.Name = "colLibre5"
        Me.colLibre5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLibre5.Width = 50
        '
        'dgvMeta
        '
        Me.dgvMeta.AllowUserToAddRows = False
        Me.dgvMeta.AllowUserToDeleteRows = False
        Me.dgvMeta.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvMeta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMeta.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMes, Me.colMetaHoras, Me.colMetaRevistas, Me.colMetaRevisitas, Me.colMetaLibros, Me.colMetaFolletos, Me.colMetaEstudios, Me.colMetaTratados, Me.colMetaLibre1, Me.colMetaLibre2, Me.colMetaLibre3, Me.colMetaLibre4, Me.colMetaLibre5})
        Me.dgvMeta.Location = New System.Drawing.Point(208, 348)
        Me.dgvMeta.Name = "dgvMeta"
        Me.dgvMeta.Size = New System.Drawing.Size(668, 140)
        Me.dgvMeta.TabIndex = 11
        '
        'colMes
        '
        Me.colMes.DefaultCellStyle.Format = "MMMM yyyy"
        Me.colMes.HeaderText = "Mes"
        Me.colMes.Name = "colMes"
        Me.colMes.ReadOnly = True
        Me.colMes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMes.Width = 110
        '
        'colMetaHoras
        '
        Me.colMetaHoras.HeaderText = "Horas"
        Me.colMetaHoras.Name = "colMetaHoras"
        Me.colMetaHoras.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaHoras.Width = 50
        '
        'colMetaRevistas
        '
        Me.colMetaRevistas.HeaderText = "Revistas"
        Me.colMetaRevistas.Name = "colMetaRevistas"
        Me.colMetaRevistas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaRevistas.Width = 60
        '
        'colMetaRevisitas
        '
        Me.colMetaRevisitas.HeaderText = "Revisitas"
        Me.colMetaRevisitas.Name = "colMetaRevisitas"
        Me.colMetaRevisitas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaRevisitas.Width = 60
        '
        'colMetaLibros
        '
        Me.colMetaLibros.HeaderText = "Libros"
        Me.colMetaLibros.Name = "colMetaLibros"
        Me.colMetaLibros.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaLibros.Width = 50
        '
        'colMetaFolletos
        '
        Me.colMetaFolletos.HeaderText = "Folletos"
        Me.colMetaFolletos.Name = "colMetaFolletos"
        Me.colMetaFolletos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaFolletos.Width = 55
        '
        'colMetaEstudios
        '
        Me.colMetaEstudios.HeaderText = "Estudios"
        Me.colMetaEstudios.Name = "colMetaEstudios"
        Me.colMetaEstudios.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaEstudios.Width = 55
        '
        'colMetaTratados
        '
        Me.colMetaTratados.HeaderText = "Tratados"
        Me.colMetaTratados.Name = "colMetaTratados"
        Me.colMetaTratados.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaTratados.Width = 60
        '
        'colMetaLibre1
        '
        Me.colMetaLibre1.HeaderText = "Libre 1"
        Me.colMetaLibre1.Name = "colMetaLibre1"
        Me.colMetaLibre1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaLibre1.Width = 50
        '
        'colMetaLibre2
        '
        Me.colMetaLibre2.HeaderText = "Libre 2"
        Me.colMetaLibre2.Name = "colMetaLibre2"
        Me.colMetaLibre2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaLibre2.Width = 50
        '
        'colMetaLibre3
        '
        Me.colMetaLibre3.HeaderText = "Libre 3"
        Me.colMetaLibre3.Name = "colMetaLibre3"
        Me.colMetaLibre3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaLibre3.Width = 50
        '
        'colMetaLibre4
        '
        Me.colMetaLibre4.HeaderText = "Libre 4"
        Me.colMetaLibre4.Name = "colMetaLibre4"
        Me.colMetaLibre4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaLibre4.Width = 50
        '
        'colMetaLibre5
        '
        Me.colMetaLibre5.HeaderText = "Libre 5"
        Me.colMetaLibre5.Name = "colMetaLibre5"
        Me.colMetaLibre5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMetaLibre5.Width = 50
        '
        'txtNota
        '
        Me.txtNota.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtNota.Location = New System.Drawing.Point(208, 496)
        Me.txtNota.Multiline = True
        Me.txtNota.Name = "txtNota"
        Me.txtNota.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNota.Size = New System.Drawing.Size(668, 49)
        Me.txtNota.TabIndex = 12
        '
        'frmInicioSesion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 553)
        Me.Controls.Add(Me.txtNota)
        Me.Controls.Add(Me.dgvMeta)
        Me.Controls.Add(Me.dgvInforme)
        Me.Controls.Add(Me.btnGrafico)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.btnAbrir)
        Me.Controls.Add(Me.btnBorrar)
        Me.Controls.Add(Me.btnCrear)
        Me.Controls.Add(Me.txtAñoServicio)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstUsuarios)
        Me.Name = "frmInicioSesion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "TimeJW"
        CType(Me.dgvInforme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMeta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstUsuarios As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAñoServicio As System.Windows.Forms.TextBox
    Friend WithEvents btnCrear As System.Windows.Forms.Button
    Friend WithEvents btnBorrar As System.Windows.Forms.Button
    Friend WithEvents btnAbrir As System.Windows.Forms.Button
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents btnGrafico As System.Windows.Forms.Button
    Friend WithEvents dgvInforme As System.Windows.Forms.DataGridView
    Friend WithEvents colFecha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHoras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMinutos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRevistas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRevisitas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLibros As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFolletos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEstudios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTratados As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObservaciones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLibre1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLibre2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLibre3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLibre4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLibre5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvMeta As System.Windows.Forms.DataGridView
    Friend WithEvents colMes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaHoras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaRevistas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaRevisitas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaLibros As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaFolletos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaEstudios As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaTratados As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaLibre1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaLibre2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaLibre3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaLibre4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMetaLibre5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtNota As System.Windows.Forms.TextBox
End Class
