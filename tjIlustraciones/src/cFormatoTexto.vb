' Holds the text format (font, size, colours, styles and alignment) and loads it from
' configIlustraciones.xml when constructed. onGuardarConfig writes it back to the same file,
' storing colours as Win32 integers through ColorTranslator. Configurar applies the current values
' to a TextBox.
Imports System.Drawing.Color
Imports System.Drawing.FontStyle
Imports System.IO.Path
Imports tjUtilPack

''' <summary>Clase principal de configuración donde se guardará la configuración de la aplicación</summary>
Public Class cFormatoTexto

#Region "Propiedades"
    Public Fuente As String
    ''' <summary>Tamaño de la fuente</summary>
    Public Tamaño As Integer
    ''' <summary>Color de la fuente</summary>
    Public Color As Color
    Public Negrita As Boolean
    Public Cursiva As Boolean
    Public Subrayado As Boolean
    ''' <summary>
    ''' 1 is left, 2 is centre and 3 is right; Configurar leaves the box's alignment unchanged for
    ''' any other value.
    ''' </summary>
    Public Alineado As Integer
    Public ColorFondo As Color
    ''' <summary>Ruta completa donde se guardará el fichero de configuración</summary>
    Public Shared NombreFichConfig As String = Combine(tjUtilPack.Ruta.Raiz, "configIlustraciones.xml")

    ''' <summary>
    ''' Opened once per instance, so the values read at construction and those saved later go
    ''' through the same object and file.
    ''' </summary>
    Private m_config As ConfigXml
#End Region

#Region "Constructores"
    Sub New()
        m_config = New ConfigXml(NombreFichConfig)
        OnLeerConfig()
    End Sub
#End Region

#Region "Métodos"
    Public Sub onGuardarConfig()
        Try
            ' The Version section is written on every save; OnLeerConfig does not read it.
            m_config.SetKeyValue("Version", "Configuracion", "2")
            m_config.SetKeyValue("Config", "Fuente", Fuente)
            m_config.SetKeyValue("Config", "Tamaño", Tamaño)
            m_config.SetKeyValue("Config", "Color", ColorTranslator.ToWin32(Color))
            m_config.SetKeyValue("Config", "Negrita", Negrita)
            m_config.SetKeyValue("Config", "Cursiva", Cursiva)
            m_config.SetKeyValue("Config", "Subrayado", Subrayado)
            m_config.SetKeyValue("Config", "Alineado", Alineado)
            m_config.SetKeyValue("Config", "ColorFondo", ColorTranslator.ToWin32(ColorFondo))
            m_config.Save()
        Catch ex As Exception
            ' A failure is shown in a message box rather than raised, so the caller cannot tell
            ' that the save failed.
            MsgBox("onGuardarConfig: " & ex.Message)
        End Try
    End Sub

    Public Sub OnLeerConfig()
        ' Defaults used when a key is missing: Arial, size 10, black (Win32 value 0), no styles,
        ' centred (2) and a white background.
        Fuente = m_config.GetValue("Config", "Fuente", "Arial")
        Tamaño = CInt(m_config.GetValue("Config", "Tamaño", 10))
        Color = ColorTranslator.FromWin32(CInt(m_config.GetValue("Config", "Color", 0)))
        Negrita = CBool(m_config.GetValue("Config", "Negrita", False))
        Cursiva = CBool(m_config.GetValue("Config", "Cursiva", False))
        Subrayado = CBool(m_config.GetValue("Config", "Subrayado", False))
        Alineado = CInt(m_config.GetValue("Config", "Alineado", 2))
        ' The white default is converted to Win32 form, so it takes the same FromWin32 path as a
        ' stored value.
        ColorFondo = ColorTranslator.FromWin32(CInt(m_config.GetValue("Config", "ColorFondo", ColorTranslator.ToWin32(White))))
    End Sub

    Public Sub Configurar(ByVal ControlTextBox As TextBox)
        ' Starts as Regular (0). Bold is assigned and the others are OR-ed in, so bold plus
        ' underline gives Bold Or Underline, and Italic stays off.
        Dim _estilo As FontStyle
        If Negrita Then
            _estilo = Bold
        End If
        If Cursiva Then
            _estilo = _estilo Or Italic
        End If
        If Subrayado Then
            _estilo = _estilo Or Underline
        End If

        ControlTextBox.Font = New Font(Fuente, CSng(Tamaño), _estilo)
        ControlTextBox.ForeColor = Color
        ControlTextBox.BackColor = ColorFondo

        Select Case Alineado
            Case 1
                ControlTextBox.TextAlign = HorizontalAlignment.Left
            Case 2
                ControlTextBox.TextAlign = HorizontalAlignment.Center
            Case 3
                ControlTextBox.TextAlign = HorizontalAlignment.Right
        End Select
    End Sub
#End Region

End Class
