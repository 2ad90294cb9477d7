' Stand-in for the author's library tjUtilPack: the format of each kind of line written into a RichTextBox,
' kept in frmConfig.NombreFichConfig, one section "Formato_<kind>" with Fuente, Tamaño, Color, Negrita, Cursiva.

Public Class cFormatoTexto

    Public Enum eTipoLinea
        Titulo_lectura
        Suelto
        SubTextos
        Mes
        Encabezado1
        Encabezado2
        Cita
        Comentario
    End Enum

    Public Class Formato
        Public Fuente As String
        Public Tamaño As Integer
        Public Color As Color
        Public Negrita As Boolean
        Public Cursiva As Boolean
    End Class

    Private ReadOnly m_Formatos As New Dictionary(Of eTipoLinea, Formato)

    ''' <summary>Reads the format of every kind of line; a kind not saved yet gets its default.</summary>
    Public Sub New()
        Dim config As New ConfigXml(Windows.frmConfig.NombreFichConfig)
        For Each tipo As eTipoLinea In [Enum].GetValues(GetType(eTipoLinea))
            Dim seccion As String = "Formato_" & tipo.ToString
            Dim titulo As Boolean = tipo <> eTipoLinea.Suelto AndAlso tipo <> eTipoLinea.Cita AndAlso tipo <> eTipoLinea.Comentario
            m_Formatos(tipo) = New Formato With {
                .Fuente = config.GetValue(seccion, "Fuente", If(titulo, "Arial", "Times New Roman")),
                .Tamaño = config.GetValue(seccion, "Tamaño", If(tipo = eTipoLinea.Encabezado1, 14, 11)),
                .Color = ColorTranslator.FromWin32(config.GetValue(seccion, "Color", ColorTranslator.ToWin32(If(tipo = eTipoLinea.Titulo_lectura, Color.DarkBlue, Color.Black)))),
                .Negrita = config.GetValue(seccion, "Negrita", titulo),
                .Cursiva = config.GetValue(seccion, "Cursiva", tipo = eTipoLinea.Comentario OrElse tipo = eTipoLinea.Mes)}
        Next
    End Sub

    Public ReadOnly Property FormatoDe(tipo As eTipoLinea) As Formato
        Get
            Return m_Formatos(tipo)
        End Get
    End Property

    Public Sub Guardar()
        Dim config As New ConfigXml(Windows.frmConfig.NombreFichConfig)
        For Each par As KeyValuePair(Of eTipoLinea, Formato) In m_Formatos
            Dim seccion As String = "Formato_" & par.Key.ToString
            config.SetKeyValue(seccion, "Fuente", par.Value.Fuente)
            config.SetKeyValue(seccion, "Tamaño", par.Value.Tamaño)
            config.SetKeyValue(seccion, "Color", ColorTranslator.ToWin32(par.Value.Color))
            config.SetKeyValue(seccion, "Negrita", par.Value.Negrita)
            config.SetKeyValue(seccion, "Cursiva", par.Value.Cursiva)
        Next
        config.Save()
    End Sub

    ''' <summary>Appends texto as one paragraph in the format of its kind.</summary>
    Public Sub Formatear(texto As String, tipo As eTipoLinea, destino As RichTextBox)
        Dim f As Formato = m_Formatos(tipo)
        Dim estilo As FontStyle = FontStyle.Regular
        If f.Negrita Then estilo = estilo Or FontStyle.Bold
        If f.Cursiva Then estilo = estilo Or FontStyle.Italic
        destino.SelectionStart = destino.TextLength
        destino.SelectionLength = 0
        destino.SelectionFont = New Font(f.Fuente, f.Tamaño, estilo)
        destino.SelectionColor = f.Color
        destino.SelectedText = texto & vbCrLf
    End Sub

End Class
