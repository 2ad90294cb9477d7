' Holds the display settings and persists them in configCronoSalon.xml through ConfigXml. The
' settings are four text/background colour pairs, the progressive flag and a last-seconds count.
' Creating an instance loads the file at once, frmConfig edits the public fields, and
' onGuardarConfig writes them all back.
Imports System.Drawing
Imports tjUtilPack
Imports System.IO
Public Class cFormatoTexto

    ''' <summary>
    ''' Indices 0 to 3 are read and saved. Colours pass through ColorTranslator.ToWin32, which keeps
    ''' only red, green and blue, so alpha and colour names do not survive a save.
    ''' </summary>
    Public Color(4) As Color, ColorFondo(4) As Color
    Public CronometroProgresivo As Boolean
    Public UltimosSegundos As Integer
    Public Shared NombreFichConfig As String = Path.Combine(Ruta.Raiz, "configCronoSalon.xml")
    ''' <summary>
    ''' Field initialisers run before the constructor body, so m_config is ready when New calls
    ''' OnLeerConfig.
    ''' </summary>
    Private m_config As New ConfigXml(NombreFichConfig)

    Public Sub New()
        Me.OnLeerConfig()
    End Sub
    Public Sub onGuardarConfig()
        Try
            ' Written on every save; the version is not read back in this class.
            m_config.SetKeyValue("Version", "Configuracion", "2.0")
            m_config.SetKeyValue("Config", "Color0", ColorTranslator.ToWin32(Me.Color(0)))
            m_config.SetKeyValue("Config", "ColorFondo0", ColorTranslator.ToWin32(Me.ColorFondo(0)))
            m_config.SetKeyValue("Config", "Color1", ColorTranslator.ToWin32(Me.Color(1)))
            m_config.SetKeyValue("Config", "ColorFondo1", ColorTranslator.ToWin32(Me.ColorFondo(1)))
            m_config.SetKeyValue("Config", "Color2", ColorTranslator.ToWin32(Me.Color(2)))
            m_config.SetKeyValue("Config", "ColorFondo2", ColorTranslator.ToWin32(Me.ColorFondo(2)))
            m_config.SetKeyValue("Config", "Color3", ColorTranslator.ToWin32(Me.Color(3)))
            m_config.SetKeyValue("Config", "ColorFondo3", ColorTranslator.ToWin32(Me.ColorFondo(3)))
            m_config.SetKeyValue("Config", "Progresivo", Me.CronometroProgresivo)
            m_config.SetKeyValue("Config", "UltimosSegundos", Me.UltimosSegundos)
            m_config.Save()
        Catch ex As Exception
            ' Failures are shown in a message box and not rethrown, so a caller such as frmConfig
            ' carries on as if the save had worked.
            MsgBox("onGuardarConfig: " & ex.Message)
        End Try
    End Sub
    Public Sub OnLeerConfig()
        ' Each GetValue is given a default: dark green on white for pairs 0 and 1, dark goldenrod
        ' for pair 2, red for pair 3, progressive True and 30 last seconds.
        Me.Color(0) = ColorTranslator.FromWin32(m_config.GetValue("Config", "Color0", ColorTranslator.ToWin32(System.Drawing.Color.DarkGreen)))
        Me.ColorFondo(0) = ColorTranslator.FromWin32(m_config.GetValue("Config", "ColorFondo0", ColorTranslator.ToWin32(System.Drawing.Color.White)))
        Me.Color(1) = ColorTranslator.FromWin32(m_config.GetValue("Config", "Color1", ColorTranslator.ToWin32(System.Drawing.Color.DarkGreen)))
        Me.ColorFondo(1) = ColorTranslator.FromWin32(m_config.GetValue("Config", "ColorFondo1", ColorTranslator.ToWin32(System.Drawing.Color.White)))
        Me.Color(2) = ColorTranslator.FromWin32(m_config.GetValue("Config", "Color2", ColorTranslator.ToWin32(System.Drawing.Color.DarkGoldenrod)))
        Me.ColorFondo(2) = ColorTranslator.FromWin32(m_config.GetValue("Config", "ColorFondo2", ColorTranslator.ToWin32(System.Drawing.Color.White)))
        Me.Color(3) = ColorTranslator.FromWin32(m_config.GetValue("Config", "Color3", ColorTranslator.ToWin32(System.Drawing.Color.Red)))
        Me.ColorFondo(3) = ColorTranslator.FromWin32(m_config.GetValue("Config", "ColorFondo3", ColorTranslator.ToWin32(System.Drawing.Color.White)))
        Me.CronometroProgresivo = m_config.GetValue("Config", "Progresivo", True)
        Me.UltimosSegundos = m_config.GetValue("Config", "UltimosSegundos", 30)
    End Sub
End Class
