''' <summary>
''' Shows the shared Settings.MyConfiguracion values in the controls when the form is built and lets
''' the user edit them, picking the image file and background color through standard dialogs. Saving
''' copies every control back into the settings and calls Save. m_EsOK tells the caller, after
''' Close, whether the user saved or left.
''' </summary>
Public Class frmConfig

    ''' <summary>
    ''' The caller reads this after the form closes. Only btnGrabar_Click sets it to True, so
    ''' closing the window any other way leaves it False.
    ''' </summary>
    Public m_EsOK As Boolean = False

#Region "CONFIGURACION ARCHIVO INI"


    Public Sub New()

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregar cualquier inicialización después de la llamada a InitializeComponent().
        ActualizarDatosPantalla()

    End Sub

    'Obtiene el actual contenido del fichero INI
    Private Sub ActualizarDatosPantalla()

        Me.txtRutaImagen.Text = Settings.MyConfiguracion.Imagen

        Me.nudOpacidad.Value = Settings.MyConfiguracion.Opacidad

        ' The stored number is used directly as the list position, so it must match an item that
        ' exists in the combo.
        Me.cbTratamientoImagen.SelectedIndex = Settings.MyConfiguracion.TratamientoImagen

        ' The text box acts as a color swatch. btnGrabar_Click reads the color back from its
        ' BackColor.
        Me.txtColor.BackColor = Settings.MyConfiguracion.ColorFondo

        Me.chkSiempreVisible.Checked = Settings.MyConfiguracion.SiempreVisible

        'nuevo tema de boton 
        Me.nupBotonAlto.Value = Settings.MyConfiguracion.BotonAlto
        Me.nupBotonAncho.Value = Settings.MyConfiguracion.BotonAncho
        Me.chkBotonSoloImagen.Checked = Settings.MyConfiguracion.BotonSoloImagen
        Me.chkBotonSinBorde.Checked = Settings.MyConfiguracion.BotonSinBorde


    End Sub

#End Region

#Region "Botones"

    'Salir
    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        ' False means nothing was written to the settings.
        Me.m_EsOK = False
        Me.Close()
    End Sub

    'Guarda los datos
    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click

        ' Every field is copied back before Save, so the saved settings match the whole screen.
        Settings.MyConfiguracion.Imagen = Me.txtRutaImagen.Text

        Settings.MyConfiguracion.Opacidad = Me.nudOpacidad.Value

        Settings.MyConfiguracion.TratamientoImagen = Me.cbTratamientoImagen.SelectedIndex

        Settings.MyConfiguracion.ColorFondo = Me.txtColor.BackColor

        Settings.MyConfiguracion.SiempreVisible = Me.chkSiempreVisible.Checked

        'nuevo tema de boton 
        Settings.MyConfiguracion.BotonAlto = Me.nupBotonAlto.Value
        Settings.MyConfiguracion.BotonAncho = Me.nupBotonAncho.Value
        Settings.MyConfiguracion.BotonSoloImagen = Me.chkBotonSoloImagen.Checked
        Settings.MyConfiguracion.BotonSinBorde = Me.chkBotonSinBorde.Checked

        Settings.MyConfiguracion.Save()

        Me.m_EsOK = True
        Me.Close()

    End Sub

#End Region

#Region "FUNCIONES IMAGEN"

    Private Sub btnBuscarImagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarImagen.Click
        Dim ruta As String
        ' Nothing means the dialog was cancelled, and the current path is then kept.
        ruta = BuscarFichero(Me.txtRutaImagen.Text.Trim, True)
        If ruta IsNot Nothing Then
            Me.txtRutaImagen.Text = ruta
        End If
    End Sub

    'Búsqueda de ficheros (imágenes o programas)
    Private Function BuscarFichero(ByVal RutaPrograma As String, ByVal EsImagen As Boolean)
        Dim _fichprograma As New System.Windows.Forms.OpenFileDialog

        _fichprograma.CheckFileExists = True

        _fichprograma.CheckPathExists = True

        If EsImagen = True Then
            _fichprograma.Title = "Seleccione una imagen"
            _fichprograma.Filter = "Imagenes(*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|Todos(*.*)|*.*"
        Else
            _fichprograma.Title = "Seleccionar el programa"
            _fichprograma.Filter = "Ejecutables(*.exe)|*.exe|Todos(*.*)|*.*"
        End If

        _fichprograma.FilterIndex = 0
        ' The dialog is pre-filled only with a file that exists. For example, a typed path to a
        ' missing file opens the dialog with an empty name.
        If RutaPrograma.Trim.Length > 0 Then
            If IO.File.Exists(RutaPrograma.Trim) = True Then
                _fichprograma.FileName = RutaPrograma.Trim
            Else
                _fichprograma.FileName = ""
            End If
        Else
            _fichprograma.FileName = ""
        End If

        ' Nothing on cancel, rather than an empty string, lets the caller tell cancel apart from a
        ' choice.
        If _fichprograma.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Return (_fichprograma.FileName)
        Else
            Return (Nothing)
        End If
    End Function

#End Region

    Private Sub btnSeleccionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleccionar.Click

        ' The dialog starts on the current color. Its result is ignored, but on cancel its Color
        ' still holds this value, so the swatch stays the same.
        Me.ColorDialog1.Color = Me.txtColor.BackColor

        Me.ColorDialog1.ShowDialog()

        Me.txtColor.BackColor = ColorDialog1.Color

    End Sub

End Class
