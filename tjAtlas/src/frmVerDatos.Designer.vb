Public Class frmVerDatos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabPlano As System.Windows.Forms.TabPage
    Friend WithEvents tabCapitulo As System.Windows.Forms.TabPage
    Friend WithEvents cbLugares As System.Windows.Forms.ComboBox
    Friend WithEvents btnSeñalar As System.Windows.Forms.Button
    Friend WithEvents rtbCapitulo As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents AcercaDe As System.Windows.Forms.LinkLabel
    Friend WithEvents cbPlanos As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerDatos))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cbLugares = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabPlano = New System.Windows.Forms.TabPage
        Me.tabCapitulo = New System.Windows.Forms.TabPage
        Me.rtbCapitulo = New System.Windows.Forms.RichTextBox
        Me.btnSeñalar = New System.Windows.Forms.Button
        Me.cbPlanos = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.AcercaDe = New System.Windows.Forms.LinkLabel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabPlano.SuspendLayout()
        Me.tabCapitulo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(788, 497)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'cbLugares
        '
        Me.cbLugares.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLugares.Location = New System.Drawing.Point(4, 33)
        Me.cbLugares.Name = "cbLugares"
        Me.cbLugares.Size = New System.Drawing.Size(368, 21)
        Me.cbLugares.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.tabPlano)
        Me.TabControl1.Controls.Add(Me.tabCapitulo)
        Me.TabControl1.ItemSize = New System.Drawing.Size(41, 21)
        Me.TabControl1.Location = New System.Drawing.Point(2, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(800, 528)
        Me.TabControl1.TabIndex = 3
        '
        'tabPlano
        '
        Me.tabPlano.AutoScroll = True
        Me.tabPlano.BackColor = System.Drawing.Color.White
        Me.tabPlano.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPlano.Controls.Add(Me.PictureBox1)
        Me.tabPlano.Location = New System.Drawing.Point(4, 25)
        Me.tabPlano.Name = "tabPlano"
        Me.tabPlano.Size = New System.Drawing.Size(792, 499)
        Me.tabPlano.TabIndex = 0
        Me.tabPlano.Text = "Plano"
        Me.tabPlano.UseVisualStyleBackColor = True
        '
        'tabCapitulo
        '
        Me.tabCapitulo.BackColor = System.Drawing.Color.White
        Me.tabCapitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabCapitulo.Controls.Add(Me.rtbCapitulo)
        Me.tabCapitulo.Location = New System.Drawing.Point(4, 25)
        Me.tabCapitulo.Name = "tabCapitulo"
        Me.tabCapitulo.Size = New System.Drawing.Size(792, 499)
        Me.tabCapitulo.TabIndex = 1
        Me.tabCapitulo.Text = "Texto Capitulo"
        Me.tabCapitulo.UseVisualStyleBackColor = True
        '
        'rtbCapitulo
        '
        Me.rtbCapitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rtbCapitulo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbCapitulo.Location = New System.Drawing.Point(6, 6)
        Me.rtbCapitulo.Name = "rtbCapitulo"
        Me.rtbCapitulo.Size = New System.Drawing.Size(779, 485)
        Me.rtbCapitulo.TabIndex = 0
        Me.rtbCapitulo.Text = ""
        '
        'btnSeñalar
        '
        Me.btnSeñalar.BackColor = System.Drawing.Color.White
        Me.btnSeñalar.BackgroundImage = CType(resources.GetObject("btnSeñalar.BackgroundImage"), System.Drawing.Image)
        Me.btnSeñalar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSeñalar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSeñalar.Location = New System.Drawing.Point(378, 7)
        Me.btnSeñalar.Name = "btnSeñalar"
        Me.btnSeñalar.Size = New System.Drawing.Size(64, 52)
        Me.btnSeñalar.TabIndex = 4
        Me.btnSeñalar.Text = "Señalar"
        Me.btnSeñalar.UseVisualStyleBackColor = False
        '
        'cbPlanos
        '
        Me.cbPlanos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPlanos.Location = New System.Drawing.Point(4, 13)
        Me.cbPlanos.Name = "cbPlanos"
        Me.cbPlanos.Size = New System.Drawing.Size(368, 21)
        Me.cbPlanos.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbPlanos)
        Me.GroupBox1.Controls.Add(Me.cbLugares)
        Me.GroupBox1.Controls.Add(Me.btnSeñalar)
        Me.GroupBox1.Location = New System.Drawing.Point(164, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 61)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(732, -2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(66, 62)
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'AcercaDe
        '
        Me.AcercaDe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcercaDe.AutoSize = True
        Me.AcercaDe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AcercaDe.Location = New System.Drawing.Point(650, 47)
        Me.AcercaDe.Name = "AcercaDe"
        Me.AcercaDe.Size = New System.Drawing.Size(81, 13)
        Me.AcercaDe.TabIndex = 32
        Me.AcercaDe.TabStop = True
        Me.AcercaDe.Text = "Acerca de ..."
        '
        'frmVerDatos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(800, 573)
        Me.Controls.Add(Me.AcercaDe)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVerDatos"
        Me.Text = "TJAtlas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabPlano.ResumeLayout(False)
        Me.tabCapitulo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
