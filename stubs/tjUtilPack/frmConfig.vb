' Stand-in for the author's library tjUtilPack: the settings dialog of the bible programs:
' the format of each kind of line (cFormatoTexto).
Namespace Windows

    Public Class frmConfig
        Inherits Form

        ''' <summary>The settings file shared by the programs that use this dialog.</summary>
        Public Shared NombreFichConfig As String = IO.Path.Combine(Ruta.Raiz, "configTjUtilPack.xml")

        Private ReadOnly m_Formato As New cFormatoTexto
        Private m_Tipo As cFormatoTexto.eTipoLinea

        Public ReadOnly cbTipo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200}
        Public ReadOnly cbFuente As New ComboBox With {.Width = 200}
        Public ReadOnly nudTamaño As New NumericUpDown With {.Minimum = 6, .Maximum = 72, .Width = 60}
        Public ReadOnly chkNegrita As New CheckBox With {.Text = "Negrita", .AutoSize = True}
        Public ReadOnly chkCursiva As New CheckBox With {.Text = "Cursiva", .AutoSize = True}
        Public ReadOnly btnColor As New Button With {.Text = "Color", .AutoSize = True}
        Public ReadOnly btnGuardar As New Button With {.Text = "Guardar", .AutoSize = True}
        Public ReadOnly btnCancelar As New Button With {.Text = "Cancelar", .AutoSize = True, .DialogResult = DialogResult.Cancel}
        Private ReadOnly Panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}

        ''' <param name="general">True also shows the general settings of the program that asks for them.</param>
        Public Sub New(general As Boolean)
            Text = "Configuración"
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(300, 420)
            Controls.Add(Panel)
            For Each familia As FontFamily In FontFamily.Families
                cbFuente.Items.Add(familia.Name)
            Next
            cbTipo.Items.AddRange([Enum].GetNames(GetType(cFormatoTexto.eTipoLinea)))
            Panel.Controls.AddRange(New Control() {cbTipo, cbFuente, nudTamaño, chkNegrita, chkCursiva, btnColor, btnGuardar, btnCancelar})
            AddHandler cbTipo.SelectedIndexChanged, AddressOf CambiarTipo
            AddHandler btnColor.Click, AddressOf ElegirColor
            AddHandler btnGuardar.Click, AddressOf GuardarFormato
            CancelButton = btnCancelar
            cbTipo.SelectedIndex = 0
        End Sub

        Private Sub Recoger()
            Dim f As cFormatoTexto.Formato = m_Formato.FormatoDe(m_Tipo)
            f.Fuente = cbFuente.Text
            f.Tamaño = CInt(nudTamaño.Value)
            f.Negrita = chkNegrita.Checked
            f.Cursiva = chkCursiva.Checked
            f.Color = btnColor.ForeColor
        End Sub

        Private Sub CambiarTipo(sender As Object, e As EventArgs)
            If cbFuente.Text <> "" Then Recoger()
            m_Tipo = CType(cbTipo.SelectedIndex, cFormatoTexto.eTipoLinea)
            Dim f As cFormatoTexto.Formato = m_Formato.FormatoDe(m_Tipo)
            cbFuente.Text = f.Fuente
            nudTamaño.Value = Math.Max(6, Math.Min(72, f.Tamaño))
            chkNegrita.Checked = f.Negrita
            chkCursiva.Checked = f.Cursiva
            btnColor.ForeColor = f.Color
        End Sub

        Private Sub ElegirColor(sender As Object, e As EventArgs)
            Using dialogo As New ColorDialog With {.Color = btnColor.ForeColor}
                If dialogo.ShowDialog(Me) = DialogResult.OK Then btnColor.ForeColor = dialogo.Color
            End Using
        End Sub

        Private Sub GuardarFormato(sender As Object, e As EventArgs)
            Recoger()
            m_Formato.Guardar()
            DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace
