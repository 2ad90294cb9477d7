Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        GrabarConfiguracion()
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents AcercaDe As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnMostrar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Configuracion As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvwAnterior As System.Windows.Forms.ListView
    Friend WithEvents lvwActual As System.Windows.Forms.ListView
    Friend WithEvents lvwSiguiente As System.Windows.Forms.ListView
    Friend WithEvents cbLectura As System.Windows.Forms.ComboBox
    Friend WithEvents txtNSemana As System.Windows.Forms.TextBox
    Friend WithEvents btnAnterior As System.Windows.Forms.Button
    Friend WithEvents btnSiguiente As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtNSemana = New System.Windows.Forms.TextBox
        Me.btnAnterior = New System.Windows.Forms.Button
        Me.btnSiguiente = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cbLectura = New System.Windows.Forms.ComboBox
        Me.Configuracion = New System.Windows.Forms.LinkLabel
        Me.AcercaDe = New System.Windows.Forms.LinkLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnMostrar = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lvwAnterior = New System.Windows.Forms.ListView
        Me.lvwActual = New System.Windows.Forms.ListView
        Me.lvwSiguiente = New System.Windows.Forms.ListView
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNSemana
        '
        Me.txtNSemana.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtNSemana.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNSemana.Location = New System.Drawing.Point(21, 216)
        Me.txtNSemana.Name = "txtNSemana"
        Me.txtNSemana.Size = New System.Drawing.Size(115, 29)
        Me.txtNSemana.TabIndex = 23
        Me.txtNSemana.Text = "1"
        Me.txtNSemana.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAnterior
        '
        Me.btnAnterior.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnAnterior.BackgroundImage = CType(resources.GetObject("btnAnterior.BackgroundImage"), System.Drawing.Image)
        Me.btnAnterior.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAnterior.Location = New System.Drawing.Point(21, 248)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(48, 33)
        Me.btnAnterior.TabIndex = 25
        Me.btnAnterior.UseVisualStyleBackColor = False
        '
        'btnSiguiente
        '
        Me.btnSiguiente.BackColor = System.Drawing.SystemColors.MenuBar
        Me.btnSiguiente.BackgroundImage = CType(resources.GetObject("btnSiguiente.BackgroundImage"), System.Drawing.Image)
        Me.btnSiguiente.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSiguiente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnSiguiente.Location = New System.Drawing.Point(89, 248)
        Me.btnSiguiente.Name = "btnSiguiente"
        Me.btnSiguiente.Size = New System.Drawing.Size(47, 33)
        Me.btnSiguiente.TabIndex = 26
        Me.btnSiguiente.Text = "-->"
        Me.btnSiguiente.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.cbLectura)
        Me.Panel3.Controls.Add(Me.Configuracion)
        Me.Panel3.Controls.Add(Me.AcercaDe)
        Me.Panel3.Controls.Add(Me.txtNSemana)
        Me.Panel3.Controls.Add(Me.btnAnterior)
        Me.Panel3.Controls.Add(Me.btnSiguiente)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.btnMostrar)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3.Location = New System.Drawing.Point(4, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(153, 570)
        Me.Panel3.TabIndex = 32
        '
        'cbLectura
        '
        Me.cbLectura.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbLectura.FormattingEnabled = True
        Me.cbLectura.Items.AddRange(New Object() {"Cronologica", "Completa", "Escrituras Hebreas", "Escrituras Cristianas"})
        Me.cbLectura.Location = New System.Drawing.Point(-1, 160)
        Me.cbLectura.Name = "cbLectura"
        Me.cbLectura.Size = New System.Drawing.Size(152, 24)
        Me.cbLectura.TabIndex = 32
        '
        'Configuracion
        '
        Me.Configuracion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Configuracion.AutoSize = True
        Me.Configuracion.Location = New System.Drawing.Point(3, 548)
        Me.Configuracion.Name = "Configuracion"
        Me.Configuracion.Size = New System.Drawing.Size(72, 13)
        Me.Configuracion.TabIndex = 29
        Me.Configuracion.TabStop = True
        Me.Configuracion.Text = "Configuración"
        '
        'AcercaDe
        '
        Me.AcercaDe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AcercaDe.AutoSize = True
        Me.AcercaDe.Location = New System.Drawing.Point(80, 548)
        Me.AcercaDe.Name = "AcercaDe"
        Me.AcercaDe.Size = New System.Drawing.Size(68, 13)
        Me.AcercaDe.TabIndex = 13
        Me.AcercaDe.TabStop = True
        Me.AcercaDe.Text = "Acerca de ..."
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(152, 130)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'btnMostrar
        '
        Me.btnMostrar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMostrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnMostrar.Location = New System.Drawing.Point(18, 303)
        Me.btnMostrar.Name = "btnMostrar"
        Me.btnMostrar.Size = New System.Drawing.Size(121, 46)
        Me.btnMostrar.TabIndex = 0
        Me.btnMostrar.Text = "Leer en tjBiblos"
        Me.btnMostrar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(6, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 23)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "DIA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lvwAnterior)
        Me.Panel2.Controls.Add(Me.lvwActual)
        Me.Panel2.Controls.Add(Me.lvwSiguiente)
        Me.Panel2.Location = New System.Drawing.Point(159, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(624, 570)
        Me.Panel2.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(6, 196)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(608, 23)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "DIA ACTUAL"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(608, 23)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "DIAS ANTERIORES"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(6, 367)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(608, 23)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "DIAS SIGUIENTES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwAnterior
        '
        Me.lvwAnterior.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwAnterior.BackColor = System.Drawing.SystemColors.MenuBar
        Me.lvwAnterior.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwAnterior.FullRowSelect = True
        Me.lvwAnterior.GridLines = True
        Me.lvwAnterior.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwAnterior.Location = New System.Drawing.Point(7, 30)
        Me.lvwAnterior.MultiSelect = False
        Me.lvwAnterior.Name = "lvwAnterior"
        Me.lvwAnterior.Size = New System.Drawing.Size(607, 162)
        Me.lvwAnterior.TabIndex = 16
        Me.lvwAnterior.UseCompatibleStateImageBehavior = False
        Me.lvwAnterior.View = System.Windows.Forms.View.Details
        '
        'lvwActual
        '
        Me.lvwActual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwActual.BackColor = System.Drawing.SystemColors.Window
        Me.lvwActual.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwActual.FullRowSelect = True
        Me.lvwActual.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwActual.Location = New System.Drawing.Point(7, 227)
        Me.lvwActual.MultiSelect = False
        Me.lvwActual.Name = "lvwActual"
        Me.lvwActual.Size = New System.Drawing.Size(607, 137)
        Me.lvwActual.TabIndex = 21
        Me.lvwActual.UseCompatibleStateImageBehavior = False
        Me.lvwActual.View = System.Windows.Forms.View.Details
        '
        'lvwSiguiente
        '
        Me.lvwSiguiente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwSiguiente.BackColor = System.Drawing.SystemColors.MenuBar
        Me.lvwSiguiente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwSiguiente.FullRowSelect = True
        Me.lvwSiguiente.GridLines = True
        Me.lvwSiguiente.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwSiguiente.Location = New System.Drawing.Point(7, 397)
        Me.lvwSiguiente.MultiSelect = False
        Me.lvwSiguiente.Name = "lvwSiguiente"
        Me.lvwSiguiente.Size = New System.Drawing.Size(607, 163)
        Me.lvwSiguiente.TabIndex = 22
        Me.lvwSiguiente.UseCompatibleStateImageBehavior = False
        Me.lvwSiguiente.View = System.Windows.Forms.View.Details
        '
        'FrmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(788, 580)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "tjLectura"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
