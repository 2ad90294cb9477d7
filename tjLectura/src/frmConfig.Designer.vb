Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuGuardar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCancelar As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cbLectura As System.Windows.Forms.ComboBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuCancelar = New System.Windows.Forms.MenuItem()
        Me.mnuGuardar = New System.Windows.Forms.MenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cbLectura = New System.Windows.Forms.ComboBox()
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cbLectura)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(240, 49)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lectura por defecto"
        '
        'cbLectura
        '
        Me.cbLectura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLectura.Items.AddRange(New Object() {"Cronologica En Un Año con Informacion", "Completa En Un Año", "Escrituras Hebreas En Un Año", "Escrituras Cristianas En Seis Meses"})
        Me.cbLectura.Location = New System.Drawing.Point(6, 19)
        Me.cbLectura.Name = "cbLectura"
        Me.cbLectura.Size = New System.Drawing.Size(228, 21)
        Me.cbLectura.TabIndex = 0
        '
        'frmConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(273, 84)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuracion"
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
