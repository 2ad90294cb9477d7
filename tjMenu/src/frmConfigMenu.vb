Option Explicit On

Imports tjUtilPack

Public Class frmConfigMenu

    Private m_Boton As frmMain.cDatosBoton
    'propiedades
    Public Property p_Boton() As frmMain.cDatosBoton
        Get
            Return m_Boton
        End Get
        Set(ByVal value As frmMain.cDatosBoton)
            m_Boton = value
        End Set
    End Property

    Public Sub New(ByRef Boton As frmMain.cDatosBoton)

        ' Llamada necesaria para el diseñador.
        m_Boton = Boton
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        PintaDatosBoton()
    End Sub

    'Presenta el formulario con los datos 
    Private Sub PintaDatosBoton()

        Try
            txtTitulo.Text = m_Boton.Titulo.Trim
            txtDescripcion.Text = m_Boton.Descripcion.Trim
            txtRutaEjecutable.Text = m_Boton.RutaEjecutable.Trim
            txtParametros.Text = m_Boton.Parametros.Trim
            txtParametrosInicio.Text = m_Boton.ParametrosAutomaticos.Trim
            txtRutaImagen.Text = m_Boton.RutaImagen.Trim
            chkSeparador.Checked = (m_Boton.Separador.ToUpper = "S")
            chkEjecucionAutomatica.Checked = (m_Boton.EjecutarAutomatico.ToUpper = "S")
        Catch ex As Exception
            MsgBox("Error en frmConfigMenu::Inicializar:" & vbCrLf & ex.Message)
        End Try

    End Sub


    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click

        'Salir sin grabar
        m_Boton = Nothing
        Me.Close()

    End Sub

    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click

        Dim ArchivoEjecutable As String

        'compruebo si existe el archivo
        ArchivoEjecutable = txtRutaEjecutable.Text.Trim
        If ArchivoEjecutable.Length = 0 Then
            MsgBox("La ruta Ejecutable no puede estar vacia")
            Exit Sub
        End If
        If ArchivoEjecutable.ToUpper.StartsWith("HTTP") Then
        ElseIf Not IO.Directory.Exists(ArchivoEjecutable) Then
            ArchivoEjecutable = IO.Path.Combine(Ruta.Raiz, ArchivoEjecutable)
            If Not IO.File.Exists(ArchivoEjecutable) Then
                MsgBox("El archivo " & txtRutaEjecutable.Text & " no existe." & vbCrLf & "Compruebe que ha proporcionado el nombre correcto del archivo")
                Exit Sub
            End If
        End If
        If (txtRutaImagen.Text.Trim <> "") AndAlso (Not IO.File.Exists(txtRutaImagen.Text.Trim)) Then
            MsgBox("El archivo " & txtRutaImagen.Text & " no existe." & vbCrLf & "Compruebe que ha proporcionado el nombre correcto del archivo")
            Exit Sub
        End If
        m_Boton.Titulo = txtTitulo.Text.Trim
        m_Boton.Descripcion = txtDescripcion.Text.Trim
        m_Boton.RutaEjecutable = txtRutaEjecutable.Text.Trim
        m_Boton.Parametros = txtParametros.Text.Trim
        m_Boton.ParametrosAutomaticos = txtParametrosInicio.Text.Trim
        m_Boton.RutaImagen = txtRutaImagen.Text.Trim
        If chkSeparador.Checked Then
            m_Boton.Separador = "S"
        Else
            m_Boton.Separador = "N"
        End If
        If chkEjecucionAutomatica.Checked Then
            m_Boton.EjecutarAutomatico = "S"
        Else
            m_Boton.EjecutarAutomatico = "N"
        End If
        Me.Close()
    End Sub

    Private Sub btnBuscarPrograma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarPrograma.Click

        Dim RutaSel As String

        RutaSel = BuscarFichero(txtRutaEjecutable.Text.Trim, False)
        If RutaSel IsNot Nothing Then
            txtRutaEjecutable.Text = RutaSel
        End If

    End Sub

    Private Sub btnBuscarImagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarImagen.Click

        Dim RutaSel As String

        RutaSel = BuscarFichero(txtRutaImagen.Text.Trim, True)
        If RutaSel IsNot Nothing Then
            txtRutaImagen.Text = RutaSel
        End If

    End Sub

    Private Function BuscarFichero(ByVal RutaPrograma As String, ByVal EsImagen As Boolean)

        Dim Dialogo As OpenFileDialog

        Dialogo = New OpenFileDialog
        Dialogo.CheckFileExists = True
        Dialogo.CheckPathExists = True
        If EsImagen Then
            Dialogo.Title = "Seleccione una imagen"
            Dialogo.Filter = "Imagenes(*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|Todos(*.*)|*.*"
        Else
            Dialogo.Title = "Seleccionar el programa"
            Dialogo.Filter = "Ejecutables(*.exe)|*.exe|Todos(*.*)|*.*"
        End If
        Dialogo.FilterIndex = 0

        If (RutaPrograma.Trim.Length > 0) AndAlso (IO.File.Exists(RutaPrograma.Trim)) Then
            Dialogo.FileName = RutaPrograma.Trim
        Else
            Dialogo.FileName = ""
        End If
        If Dialogo.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Return Dialogo.FileName
        Else
            Return Nothing
        End If

    End Function
End Class
