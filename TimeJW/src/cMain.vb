' Starts TimeJW: Main shows frmInicioSesion as a modal window, placed where it was last closed. It
' reads Top, Left, Height and Width from the "Form" section of the XML file named by
' cFormatoTexto.NombreFichConfig. After ShowDialog returns, it opens the file again and writes the
' values back. The shared arrays m_Informe and m_Meta hold the open year's days and months, which
' frmInicioSesion fills from its grids and shows in them.
Imports tjUtilPack

'Convenciones:
'Variables de tamaño 1 o 2 posiciones: CodigoMes  01..12  
'Variables de tamaño 6 posiciones:MesAño         AAAAMM
'Variables de tamaño 8 posiciones: Fecha          AAAAMMDD  

'Primer caracter: m_ para las variables de datos TimeJW
Public Class cMain
    ''' <summary>
    ''' One day of the open year; every count is kept as text exactly as typed in the grid, so an
    ''' empty cell stays an empty string.
    ''' </summary>
    Public Structure Informe
        Public Fecha As Date          'yyyyMMdd
        Public Horas As String
        Public Minutos As String
        Public RS_Revistas As String
        Public Revisitas As String
        Public Libros As String
        Public Folletos As String
        Public Estudio As String
        Public Tratados As String
        Public Obser1 As String
        Public Libre1 As String
        Public Libre2 As String
        Public Libre3 As String
        Public Libre4 As String
        Public Libre5 As String
    End Structure

    ''' <summary>
    ''' One month's targets; Mes marks the month and, as in Informe, the counts are strings.
    ''' </summary>
    Public Structure Meta
        Public Mes As Date          'yyyyMM
        Public Horas As String
        Public RS_Revistas As String
        Public Revisitas As String
        Public Libros As String
        Public Folletos As String
        Public Estudio As String
        Public Tratados As String
        Public Libre1 As String
        Public Libre2 As String
        Public Libre3 As String
        Public Libre4 As String
        Public Libre5 As String
    End Structure

    ''' <summary>
    ''' Indices 0 to 366 give 367 slots, so even a 366-day year (indices 0 to 365) leaves a spare
    ''' slot at the end.
    ''' </summary>
    Public Shared m_Informe(366) As Informe
    Public Shared m_Meta(12) As Meta

    Public Shared Sub Main()
        Dim FormPpal As New frmInicioSesion
        Dim Ini As ConfigXml
        Dim Arriba As Integer
        Dim Izquierda As Integer
        Dim Alto As Integer
        Dim Ancho As Integer

        Ini = New ConfigXml(cFormatoTexto.NombreFichConfig)

        Arriba = Ini.GetValue("Form", "Top", 0)
        Izquierda = Ini.GetValue("Form", "Left", 0)
        Alto = Ini.GetValue("Form", "Height", 0)
        Ancho = Ini.GetValue("Form", "Width", 0)
        Ini = Nothing
        ' A zero width, which is the default passed above, means no size was saved, so the
        ' designer's placement is kept.
        If Ancho > 0 Then
            FormPpal.Top = Arriba
            FormPpal.Left = Izquierda
            FormPpal.Size = New Size(Ancho, Alto)
        End If

        FormPpal.ShowDialog()

        Ini = New ConfigXml(cFormatoTexto.NombreFichConfig)
        ' The bounds of a minimized window are not its normal ones, so they are not saved and the
        ' last stored position survives.
        If FormPpal.WindowState <> FormWindowState.Minimized Then
            Ini.SetKeyValue("Form", "Top", FormPpal.Top)
            Ini.SetKeyValue("Form", "Left", FormPpal.Left)
            Ini.SetKeyValue("Form", "Height", FormPpal.Height)
            Ini.SetKeyValue("Form", "Width", FormPpal.Width)
            Ini.Save()
            Ini = Nothing
        End If
        FormPpal.Dispose()
        FormPpal = Nothing
    End Sub

End Class
