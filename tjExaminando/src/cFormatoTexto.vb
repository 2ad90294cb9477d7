' Holds how the text of the day and its comment are drawn: a shared background colour plus the
' font, size, colour and bold, italic and underline flags for each. The values are loaded from
' configExaminando.xml when an instance is built, and are written back by onGuardarConfig.
' Configurar_TextoDelDia and Configurar_Comentario then apply them to the labels and panel they
' are given. Colours are stored as Win32 integers, converted with ColorTranslator in both
' directions.
Option Strict On
Option Explicit On

Imports tjUtilPack

Public Class cFormatoTexto
   Public ColorFondo As Drawing.Color
   Public Texto_Fuente As String
   Public Texto_Tamaño As Integer
   Public Texto_Color As Drawing.Color
   Public Texto_Negrita, Texto_Cursiva, Texto_Subrayado As Boolean
   Public Comentario_Fuente As String
   Public Comentario_Tamaño As Integer
   Public Comentario_Color As Drawing.Color
   Public Comentario_Negrita, Comentario_Cursiva, Comentario_Subrayado As Boolean

   Public Shared NombreFichConfig As String = IO.Path.Combine(Ruta.Raiz, "configExaminando.xml")
   Private m_config As ConfigXml

   ''' <summary>
   ''' Loads at construction, so a new instance already carries the saved values, or the defaults
   ''' when a key is absent.
   ''' </summary>
   Sub New()
      m_config = New ConfigXml(NombreFichConfig)
      Call OnLeerConfig()
   End Sub

   Sub onGuardarConfig()
      Try
         ' Marks the saved settings with format version 2.0 alongside the values.
         m_config.SetKeyValue("Version", "Configuracion", "2.0")
         ' ToWin32 stores the colour as a plain integer without alpha, which FromWin32 in
         ' OnLeerConfig turns back into a Color.
         m_config.SetKeyValue("Config", "ColorFondo", Drawing.ColorTranslator.ToWin32(ColorFondo))
         m_config.SetKeyValue("Config", "Texto_Fuente", Texto_Fuente)
         m_config.SetKeyValue("Config", "Texto_Tamaño", Texto_Tamaño)
         m_config.SetKeyValue("Config", "Texto_Color", Drawing.ColorTranslator.ToWin32(Texto_Color))
         m_config.SetKeyValue("Config", "Texto_Negrita", Texto_Negrita)
         m_config.SetKeyValue("Config", "Texto_Cursiva", Texto_Cursiva)
         m_config.SetKeyValue("Config", "Texto_Subrayado", Texto_Subrayado)
         m_config.SetKeyValue("Config", "Comentario_Fuente", Comentario_Fuente)
         m_config.SetKeyValue("Config", "Comentario_Tamaño", Comentario_Tamaño)
         m_config.SetKeyValue("Config", "Comentario_Color", Drawing.ColorTranslator.ToWin32(Comentario_Color))
         m_config.SetKeyValue("Config", "Comentario_Negrita", Comentario_Negrita)
         m_config.SetKeyValue("Config", "Comentario_Cursiva", Comentario_Cursiva)
         m_config.SetKeyValue("Config", "Comentario_Subrayado", Comentario_Subrayado)
         m_config.Save()
      Catch ex As Exception
         ' A save error only shows a message; the fields keep their values, and the file keeps
         ' whatever was last saved.
         MsgBox("onGuardarConfig: " & ex.Message)
      End Try
   End Sub

   Sub OnLeerConfig()
      ' The default 16777215 gives white through FromWin32, and the colour defaults of 0 below
      ' give black.
      ColorFondo = Drawing.ColorTranslator.FromWin32(m_config.GetValue("Config", "ColorFondo", 16777215))
      Texto_Fuente = m_config.GetValue("Config", "Texto_Fuente", "Times New Roman")
      Texto_Tamaño = m_config.GetValue("Config", "Texto_Tamaño", 14)
      Texto_Color = Drawing.ColorTranslator.FromWin32(m_config.GetValue("Config", "Texto_Color", 0))
      Texto_Negrita = m_config.GetValue("Config", "Texto_Negrita", True)
      Texto_Cursiva = m_config.GetValue("Config", "Texto_Cursiva", False)
      Texto_Subrayado = m_config.GetValue("Config", "Texto_Subrayado", False)
      Comentario_Fuente = m_config.GetValue("Config", "Comentario_Fuente", "Times New Roman")
      Comentario_Tamaño = m_config.GetValue("Config", "Comentario_Tamaño", 12)
      Comentario_Color = Drawing.ColorTranslator.FromWin32(m_config.GetValue("Config", "Comentario_Color", 0))
      Comentario_Negrita = m_config.GetValue("Config", "Comentario_Negrita", False)
      Comentario_Cursiva = m_config.GetValue("Config", "Comentario_Cursiva", False)
      Comentario_Subrayado = m_config.GetValue("Config", "Comentario_Subrayado", False)
   End Sub

   Sub Configurar_TextoDelDia(ByVal Label As System.Windows.Forms.Label, ByVal Caja As System.Windows.Forms.FlowLayoutPanel)

      Caja.BackColor = ColorFondo

      Dim FS As Drawing.FontStyle
      ' FS starts as Regular (0) and each flag ORs in its style. For example, Negrita and
      ' Subrayado alone give Bold Or Underline.
      If Texto_Negrita Then FS = Drawing.FontStyle.Bold
      If Texto_Cursiva Then FS = FS Or Drawing.FontStyle.Italic
      If Texto_Subrayado Then FS = FS Or Drawing.FontStyle.Underline

      ' The size is taken in points, the Font constructor's default unit.
      Label.Font = New Drawing.Font(Texto_Fuente, Texto_Tamaño, FS)
      Label.BackColor = ColorFondo
      Label.ForeColor = Texto_Color
   End Sub

   Sub Configurar_Comentario(ByVal Label As System.Windows.Forms.Label)

      Dim FS As Drawing.FontStyle
      If Comentario_Negrita Then FS = Drawing.FontStyle.Bold
      If Comentario_Cursiva Then FS = FS Or Drawing.FontStyle.Italic
      If Comentario_Subrayado Then FS = FS Or Drawing.FontStyle.Underline

      Label.Font = New Drawing.Font(Comentario_Fuente, Comentario_Tamaño, FS)
      ' The comment label has no panel of its own, so it takes the same background colour as the
      ' text of the day.
      Label.BackColor = ColorFondo
      Label.ForeColor = Comentario_Color
   End Sub
End Class
