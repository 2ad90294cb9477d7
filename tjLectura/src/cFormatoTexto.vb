Imports System.Windows.Forms
Imports System.IO

''' <summary>
'''  Formato del Texto que Almacena Lo Siguiente
''' *Fuente: Nombre de la Fuente
''' *Tamaño: 
''' *Color: Color de la letra
''' *Negrita: si No
''' *Cursiva: si No
''' *Subrayado: SI No
''' </summary>
''' <remarks></remarks>
Public Class cFormatoTexto

    ''Tipo de lectura
    Public TipoLectura As Integer

    ''Dia Cronologicar Marcardo
    Public DiaCronologica As Integer
    Public DiaCompleta As Integer
    Public DiaCristianas As Integer
    Public DiaHebreas As Integer

    Public Top As Integer
    Public Left As Integer
    Public Height As Integer
    Public Width As Integer

    'Fichero De Configuracion
    Public Shared NombreFichConfig As String = Path.Combine(tjUtilPack.Ruta.Raiz, "configLectura.xml")

    Private m_config As tjUtilPack.ConfigXml 'Objeto de Configuracion

    Public Sub New()
        m_config = New tjUtilPack.ConfigXml(NombreFichConfig)

        Me.OnLeerConfig()
    End Sub

    ''' <summary>
    ''' Guarda Informacion De Configuracion en Fichero
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub onGuardarConfig()
        Try
            m_config.SetKeyValue("Version", "Configuracion", "2")

            m_config.SetKeyValue("Config", "Lectura", TipoLectura)
            If DiaCronologica Then
                m_config.SetKeyValue("Lectura", "Cronologica", DiaCronologica)
            End If
            If DiaCompleta Then
                m_config.SetKeyValue("Lectura", "Completa", DiaCompleta)
            End If
            If DiaCristianas Then
                m_config.SetKeyValue("Lectura", "Cristianas", DiaCristianas)
            End If
            If DiaHebreas Then
                m_config.SetKeyValue("Lectura", "Hebreas", DiaHebreas)
            End If

            m_config.SetKeyValue("Form", "Top", Me.Top)
            m_config.SetKeyValue("Form", "Left", Me.Left)
            m_config.SetKeyValue("Form", "Height", Me.Height)
            m_config.SetKeyValue("Form", "Width", Me.Width)

            m_config.Save()

        Catch ex As Exception
            MsgBox("onGuardarConfig: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lee Informacion De Configuracion Desde Fichero
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub OnLeerConfig()
        'leer informacion de fichero

        TipoLectura = m_config.GetValue("Config", "Lectura", 0)
        Top = m_config.GetValue("Form", "Top", 0)
        Left = m_config.GetValue("Form", "Left", 0)
        Height = m_config.GetValue("Form", "Height", 0)
        Width = m_config.GetValue("Form", "Width", 0)

    End Sub
End Class
