' Stand-in for the author's library tjUtilPack: the settings dialog of the bible programs: the format of each
' kind of line (cFormatoTexto) and, when asked, the general settings of tjExtractor (language file, proxy,
' WT Library's folder, and the source, language and translation chosen at start).
Namespace Windows

    Public Class frmConfig
        Inherits Form

        ''' <summary>The settings file shared by the programs that use this dialog.</summary>
        Public Shared NombreFichConfig As String = IO.Path.Combine(Ruta.Raiz, "configTjUtilPack.xml")

        Private ReadOnly m_Formato As New cFormatoTexto
        Private m_Tipo As cFormatoTexto.eTipoLinea
        Private ReadOnly m_General As Boolean

        Public ReadOnly cbTipo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200}
        Public ReadOnly cbFuente As New ComboBox With {.Width = 200}
        Public ReadOnly nudTamaño As New NumericUpDown With {.Minimum = 6, .Maximum = 72, .Width = 60}
        Public ReadOnly chkNegrita As New CheckBox With {.Text = "Negrita", .AutoSize = True}
        Public ReadOnly chkCursiva As New CheckBox With {.Text = "Cursiva", .AutoSize = True}
        Public ReadOnly btnColor As New Button With {.Text = "Color", .AutoSize = True}
        Public ReadOnly btnGuardar As New Button With {.Text = "Guardar", .AutoSize = True}
        Public ReadOnly btnCancelar As New Button With {.Text = "Cancelar", .AutoSize = True, .DialogResult = DialogResult.Cancel}

        Public ReadOnly cbIdiomaPrograma As New ComboBox With {.Width = 200}
        Public ReadOnly cbProxy As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200}
        Public ReadOnly txtIP As New TextBox With {.Width = 200}
        Public ReadOnly txtPuerto As New TextBox With {.Width = 60}
        Public ReadOnly txtRutaWTL As New TextBox With {.Width = 200}
        Public ReadOnly cbTipoOrigen As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200}
        Public ReadOnly cbIdiomaOrigen As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200}
        Public ReadOnly cbTraduccionOrigen As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200}

        Private ReadOnly Panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}

        ''' <param name="general">True also shows tjExtractor's general settings.</param>
        Public Sub New(general As Boolean)
            m_General = general
            Text = "Configuración"
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(300, If(general, 640, 420))
            Controls.Add(Panel)
            If general Then Generales()
            For Each familia As FontFamily In FontFamily.Families
                cbFuente.Items.Add(familia.Name)
            Next
            cbTipo.Items.AddRange([Enum].GetNames(GetType(cFormatoTexto.eTipoLinea)))
            Panel.Controls.AddRange(New Control() {New Label With {.Text = "Formato", .AutoSize = True}, cbTipo, cbFuente, nudTamaño, chkNegrita, chkCursiva, btnColor, btnGuardar, btnCancelar})
            AddHandler cbTipo.SelectedIndexChanged, AddressOf CambiarTipo
            AddHandler btnColor.Click, AddressOf ElegirColor
            AddHandler btnGuardar.Click, AddressOf Guardar
            CancelButton = btnCancelar
            cbTipo.SelectedIndex = 0
        End Sub

        Private Sub Generales()
            Dim config As New ConfigXml(NombreFichConfig)
            For Each fichero As String In IO.Directory.GetFiles(Ruta.Raiz, "*.lng")
                cbIdiomaPrograma.Items.Add(IO.Path.GetFileName(fichero))
            Next
            cbIdiomaPrograma.Text = config.GetValue("General", "Idioma", "Espanol.lng")
            cbProxy.Items.AddRange({"Automático", "Manual", "Manual NT"})
            cbProxy.SelectedIndex = Math.Max(0, Math.Min(2, CInt(Val(config.GetValue("Proxy", "Tipo", "1"))) - 1))
            txtIP.Text = config.GetValue("Proxy", "IP", "")
            txtPuerto.Text = config.GetValue("Proxy", "Puerto", "")
            txtRutaWTL.Text = config.GetValue("General", "RutaWTL", "")
            cbTipoOrigen.Items.AddRange({"WT Library", "Biblia On-line", "Solo Lista de Textos", "tjBiblos"})
            cbTipoOrigen.SelectedIndex = Math.Max(0, Math.Min(3, config.GetValue("General", "TipoOrigen", 0)))
            cbIdiomaOrigen.Items.AddRange({"Español", "Ingles", "Frances", "Portugues", "Aleman", "Italiano", "Holandes", "Rumano"})
            cbIdiomaOrigen.SelectedIndex = Math.Max(0, Math.Min(7, config.GetValue("General", "IdiomaOrigen", 0)))
            Dim motor As New Biblias.BibleEngine(Ruta.Biblias)
            For i As Integer = 1 To motor.Biblias.Count
                cbTraduccionOrigen.Items.Add(String.Format("({0}) {1}", motor.Biblia(i).BibliaClave, motor.Biblia(i).BibliaNombre))
            Next
            cbTraduccionOrigen.SelectedItem = config.GetValue("General", "TraduccionOrigen", "")
            For Each par As KeyValuePair(Of String, Control) In {
                    New KeyValuePair(Of String, Control)("Idioma del programa", cbIdiomaPrograma), New KeyValuePair(Of String, Control)("Proxy", cbProxy),
                    New KeyValuePair(Of String, Control)("IP del proxy", txtIP), New KeyValuePair(Of String, Control)("Puerto del proxy", txtPuerto),
                    New KeyValuePair(Of String, Control)("Carpeta de la WT Library", txtRutaWTL), New KeyValuePair(Of String, Control)("Origen de los textos", cbTipoOrigen),
                    New KeyValuePair(Of String, Control)("Idioma de los textos", cbIdiomaOrigen), New KeyValuePair(Of String, Control)("Traducción de tjBiblos", cbTraduccionOrigen)}
                Panel.Controls.Add(New Label With {.Text = par.Key, .AutoSize = True})
                Panel.Controls.Add(par.Value)
            Next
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

        Private Sub Guardar(sender As Object, e As EventArgs)
            Recoger()
            m_Formato.Guardar()
            If m_General Then
                Dim config As New ConfigXml(NombreFichConfig)
                config.SetKeyValue("General", "Idioma", cbIdiomaPrograma.Text)
                config.SetKeyValue("Proxy", "Tipo", CStr(cbProxy.SelectedIndex + 1))
                config.SetKeyValue("Proxy", "IP", txtIP.Text.Trim)
                config.SetKeyValue("Proxy", "Puerto", txtPuerto.Text.Trim)
                config.SetKeyValue("General", "RutaWTL", txtRutaWTL.Text.Trim)
                config.SetKeyValue("General", "TipoOrigen", cbTipoOrigen.SelectedIndex)
                config.SetKeyValue("General", "IdiomaOrigen", cbIdiomaOrigen.SelectedIndex)
                config.SetKeyValue("General", "TraduccionOrigen", If(cbTraduccionOrigen.SelectedItem, "").ToString)
                config.Save()
            End If
            DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace
