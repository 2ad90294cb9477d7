' Shows the text and comment for the day picked in the calendar, read from a per-year text file
' together with that year's heading, and lets the user restyle them. Leetexto is the single
' reader, called by Load and by both calendar events. After each read, and after the format dialog
' closes, fresh cFormatoTexto instances style the labels. Load also restores the window bounds and
' loads, or creates and saves, the shared Settings.
Imports Microsoft.Win32

Public Class frmExaminando
    ''' <summary>
    ''' Spanish month names for the lookup key of older year files, indexed by Month minus 1.
    ''' </summary>
    Dim NMeses() As String = {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"}

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub frmExaminando_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pConfig As New tjUtilPack.ConfigXml(cFormatoTexto.NombreFichConfig)
        Dim posTop As Integer = pConfig.GetValue("Form", "Top", 0)
        Dim posLeft As Integer = pConfig.GetValue("Form", "Left", 0)
        Dim posHeight As Integer = pConfig.GetValue("Form", "Height", 0)
        Dim posWidth As Integer = pConfig.GetValue("Form", "Width", 0)

        pConfig = Nothing

        If posWidth > 0 Then
            Me.Top = posTop
            Me.Left = posLeft
            Me.Size = New Size(posWidth, posHeight)
        End If

        dpFecha.TodayDate = Date.Now()

        Leetexto()

        'Carga de configuración
        Settings.MyConfiguracion = New Settings
        ' If no settings file exists, defaults are written at once so later starts load them.
        If Settings.MyConfiguracion.FileExists Then
            Settings.MyConfiguracion.Load()
        Else
            Settings.MyConfiguracion.InicializarPorDefecto()
            Settings.MyConfiguracion.Save()
        End If

    End Sub

    Private Sub Leetexto()
        Dim fecha As Date
        fecha = dpFecha.SelectionStart
        If IO.File.Exists(IO.Path.Combine(tjUtilPack.Ruta.DatosVarios, fecha.Year & ".txt")) = False Then
            MsgBox("No Existe El Fichero:" & _
                vbCr & IO.Path.Combine(tjUtilPack.Ruta.DatosVarios, fecha.Year & ".txt"))
        Else

            Dim strBuscadia As String
            ' Newer files use MMDD, so month 3, day 2 gives "0302". Older ones use the month name,
            ' a space and the unpadded day, giving "Marzo 2".
            If fecha.Year > 2009 Then
                Dim m = fecha.Month.ToString.PadLeft(2, "0")
                strBuscadia = m + fecha.Day.ToString.PadLeft(2, "0")
            Else
                Dim m As String = NMeses(fecha.Month - 1) & " "
                strBuscadia = m & fecha.Day
            End If

            Dim Lector As IO.StreamReader = New IO.StreamReader(System.IO.Path.Combine(tjUtilPack.Ruta.DatosVarios, fecha.Year & ".txt"), System.Text.Encoding.Default)
            Dim linea As String = Lector.ReadLine()

            Dim Campos() As String
            Campos = linea.Split("@")
            lbAño.Text = Campos(0)
            lbTextoDelAño.Text = Campos(1) & vbNewLine & Campos(2)

            ' Cleared first so a day with no matching line shows blank labels rather than the
            ' previous day's text.
            lbTexto.Text = ""
            lbComentario.Text = ""

            Do Until (linea Is Nothing)
                ' The heading line is checked as well; the first line beginning with the key wins,
                ' and the two line breaks put space between text and comment.
                If linea.StartsWith(strBuscadia) Then
                    Campos = linea.Split("@")
                    lbTexto.Text = Campos(1) & vbNewLine & vbNewLine
                    lbComentario.Text = Campos(2)
                    Exit Do
                End If
                linea = Lector.ReadLine
            Loop
            Lector.Close()

            Dim formato As New cFormatoTexto()
            formato.Configurar_TextoDelDia(lbTexto, FlowLayoutPanel1)
            formato = Nothing
            formato = New cFormatoTexto()
            formato.Configurar_Comentario(lbComentario)
            formato = Nothing
        End If
    End Sub


    ''' <summary>
    ''' One click can raise both events; the second read gives the same result.
    ''' </summary>
    Private Sub dpFecha_DateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dpFecha.DateChanged
        Leetexto()
    End Sub

    Private Sub dpFecha_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles dpFecha.DateSelected
        Leetexto()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        tjUtilPack.Windows.frmAcercaDe.MostrarAcercaDe(Me, "tjExaminando", True)
    End Sub


    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Process.Start(tjUtilPack.Ruta.Web)
    End Sub


    ''' <summary>
    ''' New cFormatoTexto instances read whatever frmConfig saved; after a cancel they reapply the
    ''' old styling.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim formConfig As New frmConfig()
        formConfig.ShowDialog()
        formConfig.Dispose()
        formConfig = Nothing

        Dim formato As New cFormatoTexto()
        formato.Configurar_TextoDelDia(lbTexto, FlowLayoutPanel1)
        formato = Nothing
        formato = New cFormatoTexto()
        formato.Configurar_Comentario(lbComentario)
        formato = Nothing
    End Sub

#Region "Opciones de Windows"
    ''' <summary>
    ''' Writes nombreApp under the machine-wide Run key, which Windows reads at logon. Errors, such
    ''' as no rights to write the key, are shown and give False.
    ''' </summary>
    Private Function ponerEnInicio(ByVal nombreClave As String, ByVal nombreApp As String) As Boolean
        Try
            Dim regkey As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' A path with a space is wrapped in quotes so it runs as one command, e.g. My App.exe
            ' becomes "My App.exe".
            If (Not nombreApp.StartsWith("""")) AndAlso (nombreApp.IndexOf(" ") > -1) Then
                nombreApp = """" & nombreApp & """"
            End If

            regkey.SetValue(nombreClave, nombreApp)

            Return True
        Catch ex As Exception
            MsgBox("ERROR al guardar en el registro." & vbNewLine & _
                "Seguramente no tienes privilegios suficientes." & vbNewLine & _
                ex.Message & vbNewLine & _
                "---xxx---" & _
                ex.StackTrace)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' DeleteValue with False ignores a missing value, so removing an absent entry still returns
    ''' True.
    ''' </summary>
    Private Function quitarDeInicio(ByVal nombreClave As String) As Boolean
        Try
            Dim regkey As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            regkey.DeleteValue(nombreClave, False)

            Return True
        Catch ex As Exception
            MsgBox("ERROR al eliminar la clave del registro." & vbNewLine & _
                "Seguramente no tienes privilegios suficientes." & vbNewLine & _
                ex.Message & vbNewLine & _
                "---xxx---" & _
                ex.StackTrace)
            Return False
        End Try
    End Function
#End Region

End Class
