Partial Class frmGrafico
    Inherits System.Windows.Forms.Form

    Friend WithEvents dtIlustración As System.Windows.Forms.DataGridTableStyle

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGrafico))
        Me.dtIlustración = New System.Windows.Forms.DataGridTableStyle()
        Me.SuspendLayout()
        '
        'dtIlustración
        '
        Me.dtIlustración.DataGrid = Nothing
        Me.dtIlustración.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtIlustración.MappingName = "Ilustracion"
        '
        'frmGrafico
        '
        Me.ClientSize = New System.Drawing.Size(604, 441)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "frmGrafico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Meta"
        Me.ResumeLayout(False)

    End Sub

End Class
