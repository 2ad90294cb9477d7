Imports tjUtilPack

'Convenciones:
'Variables de tamaño 1 o 2 posiciones: CodigoMes  01..12  
'Variables de tamaño 6 posiciones:MesAño         AAAAMM
'Variables de tamaño 8 posiciones: Fecha          AAAAMMDD  

'Primer caracter: m_ para las variables de datos TimeJW
Public Class cMain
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

    Public Shared m_Informe(366) As Informe
    Public Shared m_Meta(12) As Meta

    Public Shared Sub Main()
        Dim FormPpal As New frmInicioSesion
        Dim Ini As ConfigXml
        Dim Valor1 As Integer
        Dim Valor2 As Integer
        Dim Valor3 As Integer
        Dim Valor4 As Integer

        Ini = New ConfigXml(cFormatoTexto.NombreFichConfig)

        Valor1 = Ini.GetValue("Form", "Top", 0)
        Valor2 = Ini.GetValue("Form", "Left", 0)
        Valor3 = Ini.GetValue("Form", "Height", 0)
        Valor4 = Ini.GetValue("Form", "Width", 0)
        Ini = Nothing
        If Valor4 > 0 Then
            FormPpal.Top = Valor1
            FormPpal.Left = Valor2
            FormPpal.Size = New Size(Valor4, Valor3)
        End If

        FormPpal.ShowDialog()

        Ini = New ConfigXml(cFormatoTexto.NombreFichConfig)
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
