Imports System
Imports System.Drawing
Imports System.Windows.Forms

Public Class frmConfig
    Inherits System.Windows.Forms.Form

    'cFormatoTexto
    'Objeto que almacena toda la configuracion del formato del texto
    Private m_objFormatoTexto As cFormatoTexto


#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicializacion despues de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Sub frmConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objFuentesInstaladas As New Drawing.Text.InstalledFontCollection()

        'Cargar Configuracion de Formatos de Texto
        m_objFormatoTexto = New cFormatoTexto()

        ActualizarDatosPantalla()
    End Sub

    Private Sub mnuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGuardar.Click


        GuardarDatosPantalla()
        'guarda informacion en fichero

        m_objFormatoTexto.onGuardarConfig()
        Me.Close()

    End Sub

    Private Sub GuardarDatosPantalla()
        m_objFormatoTexto.TipoLectura = Me.cbLectura.SelectedIndex

        'Actualizar Formato de texto 
    End Sub
    Private Sub ActualizarDatosPantalla()
        Me.cbLectura.SelectedIndex = m_objFormatoTexto.TipoLectura
    End Sub
    Private Sub mnuCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancelar.Click
        Me.Close()
    End Sub

End Class
