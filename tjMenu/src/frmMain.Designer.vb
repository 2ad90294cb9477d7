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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuConfiguracion = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNuevoBoton = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOcultarMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigurarMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOrdenarBotones = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuIniciarWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEjecutarMinimizado = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEjecutarMiniAlEjecPrograma = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFijarMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAcercaDe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuMinimizado = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolTipBotones = New System.Windows.Forms.ToolTip(Me.components)
        Me.BotonSecundario = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuConfigParametros = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBorrarBoton = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuConfiguracion.SuspendLayout()
        Me.BotonSecundario.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AllowDrop = True
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.PictureBox1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.ContextMenuStrip = Me.MenuConfiguracion
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'MenuConfiguracion
        '
        Me.MenuConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNuevoBoton, Me.ToolStripSeparator3, Me.mnuOcultarMenu, Me.mnuConfigurarMenu, Me.mnuOrdenarBotones, Me.ToolStripSeparator2, Me.mnuIniciarWindows, Me.mnuEjecutarMinimizado, Me.mnuEjecutarMiniAlEjecPrograma, Me.mnuFijarMenu, Me.ToolStripSeparator1, Me.mnuAcercaDe, Me.mnuSalir})
        Me.MenuConfiguracion.Name = "MenuConfiguracion"
        resources.ApplyResources(Me.MenuConfiguracion, "MenuConfiguracion")
        '
        'mnuNuevoBoton
        '
        Me.mnuNuevoBoton.Name = "mnuNuevoBoton"
        resources.ApplyResources(Me.mnuNuevoBoton, "mnuNuevoBoton")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'mnuOcultarMenu
        '
        Me.mnuOcultarMenu.Name = "mnuOcultarMenu"
        resources.ApplyResources(Me.mnuOcultarMenu, "mnuOcultarMenu")
        '
        'mnuConfigurarMenu
        '
        Me.mnuConfigurarMenu.Name = "mnuConfigurarMenu"
        resources.ApplyResources(Me.mnuConfigurarMenu, "mnuConfigurarMenu")
        '
        'mnuOrdenarBotones
        '
        Me.mnuOrdenarBotones.Name = "mnuOrdenarBotones"
        resources.ApplyResources(Me.mnuOrdenarBotones, "mnuOrdenarBotones")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'mnuIniciarWindows
        '
        Me.mnuIniciarWindows.Name = "mnuIniciarWindows"
        resources.ApplyResources(Me.mnuIniciarWindows, "mnuIniciarWindows")
        '
        'mnuEjecutarMinimizado
        '
        Me.mnuEjecutarMinimizado.Name = "mnuEjecutarMinimizado"
        resources.ApplyResources(Me.mnuEjecutarMinimizado, "mnuEjecutarMinimizado")
        '
        'mnuEjecutarMiniAlEjecPrograma
        '
        Me.mnuEjecutarMiniAlEjecPrograma.Name = "mnuEjecutarMiniAlEjecPrograma"
        resources.ApplyResources(Me.mnuEjecutarMiniAlEjecPrograma, "mnuEjecutarMiniAlEjecPrograma")
        '
        'mnuFijarMenu
        '
        Me.mnuFijarMenu.Name = "mnuFijarMenu"
        resources.ApplyResources(Me.mnuFijarMenu, "mnuFijarMenu")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'mnuAcercaDe
        '
        Me.mnuAcercaDe.Name = "mnuAcercaDe"
        resources.ApplyResources(Me.mnuAcercaDe, "mnuAcercaDe")
        '
        'mnuSalir
        '
        Me.mnuSalir.Name = "mnuSalir"
        resources.ApplyResources(Me.mnuSalir, "mnuSalir")
        '
        'MenuMinimizado
        '
        Me.MenuMinimizado.Name = "MenuMinimizado"
        resources.ApplyResources(Me.MenuMinimizado, "MenuMinimizado")
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.MenuMinimizado
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        '
        'BotonSecundario
        '
        Me.BotonSecundario.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConfigParametros, Me.mnuBorrarBoton})
        Me.BotonSecundario.Name = "BotonSecundario"
        resources.ApplyResources(Me.BotonSecundario, "BotonSecundario")
        '
        'mnuConfigParametros
        '
        Me.mnuConfigParametros.Name = "mnuConfigParametros"
        resources.ApplyResources(Me.mnuConfigParametros, "mnuConfigParametros")
        '
        'mnuBorrarBoton
        '
        Me.mnuBorrarBoton.Name = "mnuBorrarBoton"
        resources.ApplyResources(Me.mnuBorrarBoton, "mnuBorrarBoton")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1500
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmMain"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuConfiguracion.ResumeLayout(False)
        Me.BotonSecundario.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuMinimizado As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolTipBotones As System.Windows.Forms.ToolTip
    Friend WithEvents BotonSecundario As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuConfigParametros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBorrarBoton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuConfiguracion As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuConfigurarMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOrdenarBotones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFijarMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSalir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuIniciarWindows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEjecutarMinimizado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEjecutarMiniAlEjecPrograma As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNuevoBoton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAcercaDe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOcultarMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
