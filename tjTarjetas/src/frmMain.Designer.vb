<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.nudRecuadroPosX = New System.Windows.Forms.NumericUpDown()
        Me.nudRecuadroPosY = New System.Windows.Forms.NumericUpDown()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtCongregacion = New System.Windows.Forms.TextBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.btnTipoLetra1 = New System.Windows.Forms.Button()
        Me.btnTipoLetra2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.nudRecuadroAlto = New System.Windows.Forms.NumericUpDown()
        Me.nudRecuadroAncho = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudCongregacionPosX = New System.Windows.Forms.NumericUpDown()
        Me.nudCongregacionPosY = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nudNombrePosX = New System.Windows.Forms.NumericUpDown()
        Me.nudNombrePosY = New System.Windows.Forms.NumericUpDown()
        Me.btnImprimirNombre = New System.Windows.Forms.Button()
        Me.btnImprimirRecuadro = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.AcercaDe = New System.Windows.Forms.LinkLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btnCargar = New System.Windows.Forms.Button()
        Me.btnGrabar = New System.Windows.Forms.Button()
        CType(Me.nudRecuadroPosX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRecuadroPosY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudRecuadroAlto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRecuadroAncho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.nudCongregacionPosX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCongregacionPosY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.nudNombrePosX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNombrePosY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        '
        'nudRecuadroPosX
        '
        Me.nudRecuadroPosX.Location = New System.Drawing.Point(80, 32)
        Me.nudRecuadroPosX.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudRecuadroPosX.Name = "nudRecuadroPosX"
        Me.nudRecuadroPosX.Size = New System.Drawing.Size(48, 20)
        Me.nudRecuadroPosX.TabIndex = 7
        Me.nudRecuadroPosX.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'nudRecuadroPosY
        '
        Me.nudRecuadroPosY.Location = New System.Drawing.Point(192, 32)
        Me.nudRecuadroPosY.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudRecuadroPosY.Name = "nudRecuadroPosY"
        Me.nudRecuadroPosY.Size = New System.Drawing.Size(48, 20)
        Me.nudRecuadroPosY.TabIndex = 8
        Me.nudRecuadroPosY.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'txtNombre
        '
        Me.txtNombre.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre.Location = New System.Drawing.Point(8, 18)
        Me.txtNombre.MaxLength = 40
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(176, 26)
        Me.txtNombre.TabIndex = 0
        Me.txtNombre.Text = "Tu Nombre"
        '
        'txtCongregacion
        '
        Me.txtCongregacion.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCongregacion.Location = New System.Drawing.Point(8, 18)
        Me.txtCongregacion.MaxLength = 40
        Me.txtCongregacion.Name = "txtCongregacion"
        Me.txtCongregacion.Size = New System.Drawing.Size(176, 26)
        Me.txtCongregacion.TabIndex = 2
        Me.txtCongregacion.Text = "Tu Congregacion"
        '
        'FontDialog1
        '
        Me.FontDialog1.ShowColor = True
        '
        'btnTipoLetra1
        '
        Me.btnTipoLetra1.Location = New System.Drawing.Point(192, 20)
        Me.btnTipoLetra1.Name = "btnTipoLetra1"
        Me.btnTipoLetra1.Size = New System.Drawing.Size(64, 24)
        Me.btnTipoLetra1.TabIndex = 1
        Me.btnTipoLetra1.Text = "Tipo Letra"
        '
        'btnTipoLetra2
        '
        Me.btnTipoLetra2.Location = New System.Drawing.Point(192, 20)
        Me.btnTipoLetra2.Name = "btnTipoLetra2"
        Me.btnTipoLetra2.Size = New System.Drawing.Size(64, 24)
        Me.btnTipoLetra2.TabIndex = 3
        Me.btnTipoLetra2.Text = "Tipo Letra"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnTipoLetra2)
        Me.GroupBox1.Controls.Add(Me.txtCongregacion)
        Me.GroupBox1.Location = New System.Drawing.Point(168, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 56)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Congregacion"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtNombre)
        Me.GroupBox2.Controls.Add(Me.btnTipoLetra1)
        Me.GroupBox2.Location = New System.Drawing.Point(168, 72)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 56)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Nombre"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.nudRecuadroAlto)
        Me.GroupBox4.Controls.Add(Me.nudRecuadroAncho)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.nudRecuadroPosX)
        Me.GroupBox4.Controls.Add(Me.nudRecuadroPosY)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(256, 104)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Recuadro"
        '
        'nudRecuadroAlto
        '
        Me.nudRecuadroAlto.Location = New System.Drawing.Point(192, 64)
        Me.nudRecuadroAlto.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudRecuadroAlto.Name = "nudRecuadroAlto"
        Me.nudRecuadroAlto.Size = New System.Drawing.Size(48, 20)
        Me.nudRecuadroAlto.TabIndex = 10
        Me.nudRecuadroAlto.Value = New Decimal(New Integer() {51, 0, 0, 0})
        '
        'nudRecuadroAncho
        '
        Me.nudRecuadroAncho.Location = New System.Drawing.Point(80, 64)
        Me.nudRecuadroAncho.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudRecuadroAncho.Name = "nudRecuadroAncho"
        Me.nudRecuadroAncho.Size = New System.Drawing.Size(48, 20)
        Me.nudRecuadroAncho.TabIndex = 9
        Me.nudRecuadroAncho.Value = New Decimal(New Integer() {81, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(136, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Alto:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Ancho:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(136, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Pos. Y:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Pos. X:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox4)
        Me.GroupBox5.Location = New System.Drawing.Point(168, 134)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(272, 256)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.nudCongregacionPosX)
        Me.GroupBox7.Controls.Add(Me.nudCongregacionPosY)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 192)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(256, 56)
        Me.GroupBox7.TabIndex = 14
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Congregacion"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(136, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Pos. Y:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 20)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Pos. X:"
        '
        'nudCongregacionPosX
        '
        Me.nudCongregacionPosX.DecimalPlaces = 1
        Me.nudCongregacionPosX.Location = New System.Drawing.Point(80, 24)
        Me.nudCongregacionPosX.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudCongregacionPosX.Name = "nudCongregacionPosX"
        Me.nudCongregacionPosX.Size = New System.Drawing.Size(48, 20)
        Me.nudCongregacionPosX.TabIndex = 13
        Me.nudCongregacionPosX.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'nudCongregacionPosY
        '
        Me.nudCongregacionPosY.DecimalPlaces = 1
        Me.nudCongregacionPosY.Location = New System.Drawing.Point(192, 24)
        Me.nudCongregacionPosY.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudCongregacionPosY.Name = "nudCongregacionPosY"
        Me.nudCongregacionPosY.Size = New System.Drawing.Size(48, 20)
        Me.nudCongregacionPosY.TabIndex = 14
        Me.nudCongregacionPosY.Value = New Decimal(New Integer() {45, 0, 0, 0})
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.nudNombrePosX)
        Me.GroupBox6.Controls.Add(Me.nudNombrePosY)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(256, 56)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Nombre"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(136, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 20)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Pos. Y:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 20)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Pos. X:"
        '
        'nudNombrePosX
        '
        Me.nudNombrePosX.DecimalPlaces = 1
        Me.nudNombrePosX.Location = New System.Drawing.Point(80, 24)
        Me.nudNombrePosX.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudNombrePosX.Name = "nudNombrePosX"
        Me.nudNombrePosX.Size = New System.Drawing.Size(48, 20)
        Me.nudNombrePosX.TabIndex = 11
        Me.nudNombrePosX.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'nudNombrePosY
        '
        Me.nudNombrePosY.DecimalPlaces = 1
        Me.nudNombrePosY.Location = New System.Drawing.Point(192, 24)
        Me.nudNombrePosY.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudNombrePosY.Name = "nudNombrePosY"
        Me.nudNombrePosY.Size = New System.Drawing.Size(48, 20)
        Me.nudNombrePosY.TabIndex = 12
        Me.nudNombrePosY.Value = New Decimal(New Integer() {385, 0, 0, 65536})
        '
        'btnImprimirNombre
        '
        Me.btnImprimirNombre.BackColor = System.Drawing.Color.Gainsboro
        Me.btnImprimirNombre.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImprimirNombre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimirNombre.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImprimirNombre.Image = CType(resources.GetObject("btnImprimirNombre.Image"), System.Drawing.Image)
        Me.btnImprimirNombre.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimirNombre.Location = New System.Drawing.Point(13, 247)
        Me.btnImprimirNombre.Name = "btnImprimirNombre"
        Me.btnImprimirNombre.Size = New System.Drawing.Size(126, 95)
        Me.btnImprimirNombre.TabIndex = 5
        Me.btnImprimirNombre.Text = "Imprimir Nombre"
        Me.btnImprimirNombre.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimirNombre.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImprimirNombre.UseVisualStyleBackColor = False
        '
        'btnImprimirRecuadro
        '
        Me.btnImprimirRecuadro.BackColor = System.Drawing.Color.Gainsboro
        Me.btnImprimirRecuadro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnImprimirRecuadro.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnImprimirRecuadro.Image = CType(resources.GetObject("btnImprimirRecuadro.Image"), System.Drawing.Image)
        Me.btnImprimirRecuadro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimirRecuadro.Location = New System.Drawing.Point(13, 142)
        Me.btnImprimirRecuadro.Name = "btnImprimirRecuadro"
        Me.btnImprimirRecuadro.Size = New System.Drawing.Size(126, 95)
        Me.btnImprimirRecuadro.TabIndex = 4
        Me.btnImprimirRecuadro.Text = "Imprimir Recuadro"
        Me.btnImprimirRecuadro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimirRecuadro.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnImprimirNombre)
        Me.Panel3.Controls.Add(Me.btnImprimirRecuadro)
        Me.Panel3.Controls.Add(Me.AcercaDe)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3.Location = New System.Drawing.Point(9, 13)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(153, 436)
        Me.Panel3.TabIndex = 33
        '
        'AcercaDe
        '
        Me.AcercaDe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AcercaDe.AutoSize = True
        Me.AcercaDe.Location = New System.Drawing.Point(41, 411)
        Me.AcercaDe.Name = "AcercaDe"
        Me.AcercaDe.Size = New System.Drawing.Size(68, 13)
        Me.AcercaDe.TabIndex = 13
        Me.AcercaDe.TabStop = True
        Me.AcercaDe.Text = "Acerca de ..."
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(-1, -1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(152, 130)
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'btnCargar
        '
        Me.btnCargar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCargar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCargar.Image = CType(resources.GetObject("btnCargar.Image"), System.Drawing.Image)
        Me.btnCargar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCargar.Location = New System.Drawing.Point(168, 396)
        Me.btnCargar.Name = "btnCargar"
        Me.btnCargar.Size = New System.Drawing.Size(94, 54)
        Me.btnCargar.TabIndex = 46
        Me.btnCargar.Text = "Cargar Plantilla"
        Me.btnCargar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCargar.UseVisualStyleBackColor = True
        '
        'btnGrabar
        '
        Me.btnGrabar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnGrabar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGrabar.Image = CType(resources.GetObject("btnGrabar.Image"), System.Drawing.Image)
        Me.btnGrabar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGrabar.Location = New System.Drawing.Point(345, 396)
        Me.btnGrabar.Name = "btnGrabar"
        Me.btnGrabar.Size = New System.Drawing.Size(94, 54)
        Me.btnGrabar.TabIndex = 47
        Me.btnGrabar.Text = "Grabar Plantilla"
        Me.btnGrabar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGrabar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGrabar.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(451, 461)
        Me.Controls.Add(Me.btnGrabar)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnCargar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "TJTarjetas"
        CType(Me.nudRecuadroPosX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRecuadroPosY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.nudRecuadroAlto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRecuadroAncho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.nudCongregacionPosX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCongregacionPosY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.nudNombrePosX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNombrePosY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents txtCongregacion As System.Windows.Forms.TextBox
    Friend WithEvents btnTipoLetra1 As System.Windows.Forms.Button
    Friend WithEvents btnTipoLetra2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudRecuadroPosX As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudRecuadroPosY As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudRecuadroAlto As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudRecuadroAncho As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudCongregacionPosX As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudCongregacionPosY As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudNombrePosX As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudNombrePosY As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnImprimirNombre As System.Windows.Forms.Button
    Friend WithEvents btnImprimirRecuadro As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents AcercaDe As System.Windows.Forms.LinkLabel
    Friend WithEvents btnCargar As System.Windows.Forms.Button
    Friend WithEvents btnGrabar As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

End Class
