<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Despertad Marzo 2009")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Despertad Febrero 2009")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Revistas", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mantengase")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Enseña")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Libros y Folletos", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode5})
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Respetemos la autoridad de Jehová(2002)")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dramas", New System.Windows.Forms.TreeNode() {TreeNode7})
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Melodias del reino 1")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Musica", New System.Windows.Forms.TreeNode() {TreeNode9})
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Genesis")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Exodo")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Levitico")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Biblia", New System.Windows.Forms.TreeNode() {TreeNode11, TreeNode12, TreeNode13})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.cbIdioma = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnDownload = New System.Windows.Forms.Button
        Me.btnStop = New System.Windows.Forms.Button
        Me.lblInfoDescargaParcial = New System.Windows.Forms.Label
        Me.prgParcial = New System.Windows.Forms.ProgressBar
        Me.twvPublicaciones = New System.Windows.Forms.TreeView
        Me.btnActualizarLista = New System.Windows.Forms.Button
        Me.prgTotal = New System.Windows.Forms.ProgressBar
        Me.lblInfoDescargaTotal = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cbGrupo = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.AcercaDe = New System.Windows.Forms.LinkLabel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbIdioma
        '
        Me.cbIdioma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIdioma.FormattingEnabled = True
        Me.cbIdioma.Location = New System.Drawing.Point(268, 57)
        Me.cbIdioma.MaxDropDownItems = 20
        Me.cbIdioma.Name = "cbIdioma"
        Me.cbIdioma.Size = New System.Drawing.Size(180, 21)
        Me.cbIdioma.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(120, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(484, 39)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Seleccione un Grupo. El Idioma es necesario para algunas de las descargas en MP3 " & _
            "y PDF. Despues  pulse el boton 'Actualizar Lista'"
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.BackColor = System.Drawing.SystemColors.Control
        Me.btnDownload.Location = New System.Drawing.Point(199, 92)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(127, 23)
        Me.btnDownload.TabIndex = 5
        Me.btnDownload.Text = "Iniciar Descargar"
        Me.btnDownload.UseVisualStyleBackColor = False
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.BackColor = System.Drawing.SystemColors.Control
        Me.btnStop.Enabled = False
        Me.btnStop.Location = New System.Drawing.Point(438, 92)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(129, 23)
        Me.btnStop.TabIndex = 6
        Me.btnStop.Text = "Cancelar Descarga"
        Me.btnStop.UseVisualStyleBackColor = False
        '
        'lblInfoDescargaParcial
        '
        Me.lblInfoDescargaParcial.AutoSize = True
        Me.lblInfoDescargaParcial.Location = New System.Drawing.Point(13, 47)
        Me.lblInfoDescargaParcial.Name = "lblInfoDescargaParcial"
        Me.lblInfoDescargaParcial.Size = New System.Drawing.Size(39, 13)
        Me.lblInfoDescargaParcial.TabIndex = 7
        Me.lblInfoDescargaParcial.Text = "Label3"
        '
        'prgParcial
        '
        Me.prgParcial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prgParcial.Location = New System.Drawing.Point(16, 63)
        Me.prgParcial.Name = "prgParcial"
        Me.prgParcial.Size = New System.Drawing.Size(588, 23)
        Me.prgParcial.TabIndex = 8
        '
        'twvPublicaciones
        '
        Me.twvPublicaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.twvPublicaciones.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.twvPublicaciones.CheckBoxes = True
        Me.twvPublicaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.twvPublicaciones.FullRowSelect = True
        Me.twvPublicaciones.Location = New System.Drawing.Point(12, 113)
        Me.twvPublicaciones.Name = "twvPublicaciones"
        TreeNode1.Name = "Nodo5"
        TreeNode1.Text = "Despertad Marzo 2009"
        TreeNode2.Name = "Nodo6"
        TreeNode2.Text = "Despertad Febrero 2009"
        TreeNode3.Name = "Nodo1"
        TreeNode3.Text = "Revistas"
        TreeNode4.Checked = True
        TreeNode4.Name = "Nodo3"
        TreeNode4.Text = "Mantengase"
        TreeNode5.Name = "Nodo4"
        TreeNode5.Text = "Enseña"
        TreeNode6.Name = "Nodo2"
        TreeNode6.Text = "Libros y Folletos"
        TreeNode7.Name = "Nodo14"
        TreeNode7.Text = "Respetemos la autoridad de Jehová(2002)"
        TreeNode8.Name = "Nodo7"
        TreeNode8.Text = "Dramas"
        TreeNode9.Name = "Nodo10"
        TreeNode9.Text = "Melodias del reino 1"
        TreeNode10.Name = "Nodo9"
        TreeNode10.Text = "Musica"
        TreeNode11.Name = "Nodo11"
        TreeNode11.Text = "Genesis"
        TreeNode12.Name = "Nodo12"
        TreeNode12.Text = "Exodo"
        TreeNode13.Name = "Nodo13"
        TreeNode13.Text = "Levitico"
        TreeNode14.Name = "Nodo8"
        TreeNode14.Text = "Biblia"
        Me.twvPublicaciones.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode6, TreeNode8, TreeNode10, TreeNode14})
        Me.twvPublicaciones.Size = New System.Drawing.Size(620, 328)
        Me.twvPublicaciones.TabIndex = 9
        '
        'btnActualizarLista
        '
        Me.btnActualizarLista.BackColor = System.Drawing.SystemColors.Control
        Me.btnActualizarLista.Location = New System.Drawing.Point(465, 55)
        Me.btnActualizarLista.Name = "btnActualizarLista"
        Me.btnActualizarLista.Size = New System.Drawing.Size(139, 23)
        Me.btnActualizarLista.TabIndex = 10
        Me.btnActualizarLista.Text = "Actualizar Lista"
        Me.btnActualizarLista.UseVisualStyleBackColor = False
        '
        'prgTotal
        '
        Me.prgTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.prgTotal.Location = New System.Drawing.Point(16, 21)
        Me.prgTotal.Name = "prgTotal"
        Me.prgTotal.Size = New System.Drawing.Size(588, 23)
        Me.prgTotal.TabIndex = 11
        '
        'lblInfoDescargaTotal
        '
        Me.lblInfoDescargaTotal.AutoSize = True
        Me.lblInfoDescargaTotal.Location = New System.Drawing.Point(16, 5)
        Me.lblInfoDescargaTotal.Name = "lblInfoDescargaTotal"
        Me.lblInfoDescargaTotal.Size = New System.Drawing.Size(39, 13)
        Me.lblInfoDescargaTotal.TabIndex = 12
        Me.lblInfoDescargaTotal.Text = "Label3"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(112, 94)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cbGrupo)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.btnActualizarLista)
        Me.Panel1.Controls.Add(Me.cbIdioma)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(620, 95)
        Me.Panel1.TabIndex = 22
        '
        'cbGrupo
        '
        Me.cbGrupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrupo.FormattingEnabled = True
        Me.cbGrupo.Items.AddRange(New Object() {"Todo", "Revistas", "Libros y Folletos", "Dramas", "Musica", "Biblia Mp3", "tjBiblos y tjDiccionarios", "Varios", "PDF Revistas"})
        Me.cbGrupo.Location = New System.Drawing.Point(123, 57)
        Me.cbGrupo.Name = "cbGrupo"
        Me.cbGrupo.Size = New System.Drawing.Size(126, 21)
        Me.cbGrupo.TabIndex = 22
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.AcercaDe)
        Me.Panel2.Controls.Add(Me.lblInfoDescargaTotal)
        Me.Panel2.Controls.Add(Me.lblInfoDescargaParcial)
        Me.Panel2.Controls.Add(Me.prgParcial)
        Me.Panel2.Controls.Add(Me.btnStop)
        Me.Panel2.Controls.Add(Me.prgTotal)
        Me.Panel2.Controls.Add(Me.btnDownload)
        Me.Panel2.Location = New System.Drawing.Point(12, 450)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(620, 127)
        Me.Panel2.TabIndex = 23
        '
        'AcercaDe
        '
        Me.AcercaDe.AutoSize = True
        Me.AcercaDe.Location = New System.Drawing.Point(16, 102)
        Me.AcercaDe.Name = "AcercaDe"
        Me.AcercaDe.Size = New System.Drawing.Size(68, 13)
        Me.AcercaDe.TabIndex = 14
        Me.AcercaDe.TabStop = True
        Me.AcercaDe.Text = "Acerca de ..."
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 589)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.twvPublicaciones)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMenu"
        Me.Text = "tjUpdate"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbIdioma As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents lblInfoDescargaParcial As System.Windows.Forms.Label
    Friend WithEvents prgParcial As System.Windows.Forms.ProgressBar
    Friend WithEvents twvPublicaciones As System.Windows.Forms.TreeView
    Friend WithEvents btnActualizarLista As System.Windows.Forms.Button
    Friend WithEvents prgTotal As System.Windows.Forms.ProgressBar
    Friend WithEvents lblInfoDescargaTotal As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbGrupo As System.Windows.Forms.ComboBox
    Friend WithEvents AcercaDe As System.Windows.Forms.LinkLabel

End Class
