' Shows atlas data: the user picks a plan, then a place on it, and the form loads that plan's
' image and its chapter's RTF text from an OleDb database file under Ruta.DatosAtlas, then
' animates a marker at the place's stored coordinates. Control flows from Load, which fills
' cbPlanos, to the cbPlanos selection, which fills cbLugares, to the cbLugares selection, which
' loads the image and the chapter text. The connection is opened lazily by whichever loader runs
' first and is then shared. AjustarTamañoImagen computes m_FactorAncho, and SeñalarUbicacion needs
' it to turn image coordinates into display coordinates.
Imports Comunes
Imports tjUtilPack

Partial Public Class frmVerDatos
    Private m_AnchoVentana As Integer
    Private m_AnchoImagen As Integer
    Private m_AnchoPicture As Integer

    Private m_AltoVentana As Integer
    Private m_AltoImagen As Integer
    Private m_AltoPicture As Integer

    ''' <summary>
    ''' Ratio of tab client width to image width, applied to both axes so the aspect ratio is kept;
    ''' it stays 1 until AjustarTamañoImagen runs.
    ''' </summary>
    Private m_FactorAncho As Decimal = 1
    Private m_FactorAlto As Decimal = 1
    Private m_PosX As Integer
    Private m_posY As Integer

    Private m_graphic As Graphics
    Private m_Plano As Bitmap
    Private m_objConexion As System.Data.OleDb.OleDbConnection
    Private m_ComunesConexion As New Conexion

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' One place entry held in cbLugares; the combo shows its ToString text, and the selection
    ''' handlers read the fields back from it.
    ''' </summary>
    Private Class ItemData
        Public m_NombreLugar As String
        Public m_NombrePlano As String
        Public m_CodigoCapitulo As String
        Public m_Imagen As String

        Public m_PosX As Integer
        Public m_PosY As Integer

        Public Sub New(ByVal NombreLugar As String, _
                       ByVal NombrePlano As String, _
                       ByVal CodigoCapitulo As String, _
                       ByVal PosX As Integer, _
                       ByVal PosY As Integer, _
                       ByVal Imagen As String)
            m_NombreLugar = NombreLugar
            m_NombrePlano = NombrePlano
            m_CodigoCapitulo = CodigoCapitulo
            m_PosX = PosX
            m_PosY = PosY
            m_Imagen = Imagen
        End Sub

        Public Overrides Function ToString() As String
            ' The plan name is empty when a single plan is filtered, so only the place name is
            ' shown; otherwise "Lugar (Plano)" tells apart the same place on different plans.
            If m_NombrePlano.Length = 0 Then
                Return m_NombreLugar
            Else
                Return m_NombreLugar & " (" & m_NombrePlano & ")"
            End If

        End Function


    End Class

    Private Sub CargarComboPlanos()
        If m_objConexion Is Nothing Then
            m_ComunesConexion.AbrirConexion(IO.Path.Combine(Ruta.DatosAtlas, "0.dat"), m_objConexion)
        End If

        Try
            cbPlanos.BeginUpdate()
            cbPlanos.Items.Clear()
            cbPlanos.Items.Add("0 - Todos")
            cbPlanos.SelectedIndex = 0

            Dim sSql As String = _
              "Select * from planos order by codigo"
            Dim objComand As New System.Data.OleDb.OleDbCommand( _
                       sSql, m_objConexion)

            Dim rs As System.Data.OleDb.OleDbDataReader

            rs = objComand.ExecuteReader()
            While rs.Read
                cbPlanos.Items.Add(rs("Codigo") & " - " & rs("Nombre"))
            End While
            rs.Close()

        Finally
            cbPlanos.EndUpdate()
        End Try
    End Sub

    Private Sub CargarComboLugares()
        Try
            If m_objConexion Is Nothing Then
                m_ComunesConexion.AbrirConexion(IO.Path.Combine(Ruta.DatosAtlas, "0.dat"), m_objConexion)
            End If

            Dim item As ItemData
            Dim CodigoPlano As Integer = Val(cbPlanos.Text)

            cbLugares.BeginUpdate()
            cbLugares.Items.Clear()

            Dim sSql As String
            ' Code 0 lists places from every plan and keeps the plan name for display; any other
            ' code filters by plan and passes an empty plan name.
            If CodigoPlano = 0 Then
                sSql = _
                     "SELECT Coordenadas1.*, Planos.Nombre, Planos.CodCapitulo, Planos.Imagen " & _
                     " FROM Planos INNER JOIN Coordenadas1 ON Planos.Codigo = Coordenadas1.CodigoPlano " & _
                     " ORDER BY Coordenadas1.NombreLugar, Planos.Nombre;"
            Else
                sSql = _
                 "SELECT Coordenadas1.*, Planos.Nombre, Planos.CodCapitulo, Planos.Imagen " & _
                  " FROM Planos INNER JOIN Coordenadas1 ON Planos.Codigo = Coordenadas1.CodigoPlano " & _
                  " where Coordenadas1.CodigoPlano =" & CodigoPlano & _
                  " ORDER BY Coordenadas1.NombreLugar, Planos.Nombre;"

            End If

            Dim objComand As New System.Data.OleDb.OleDbCommand( _
                       sSql, m_objConexion)

            Dim rs As System.Data.OleDb.OleDbDataReader

            rs = objComand.ExecuteReader()
            While rs.Read
                If CodigoPlano = 0 Then
                    item = New ItemData( _
                       rs("NombreLugar"), _
                       rs("Nombre"), _
                       rs("CodCapitulo"), _
                       rs("PosX"), _
                       rs("PosY"), _
                       rs("Imagen"))
                Else
                    item = New ItemData( _
                       rs("NombreLugar"), _
                       "", _
                       rs("CodCapitulo"), _
                       rs("PosX"), _
                       rs("PosY"), _
                       rs("Imagen"))
                End If
                cbLugares.Items.Add(item)

            End While
            rs.Close()

        Finally
            cbLugares.EndUpdate()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the RTF stored in capitulos.datos for the chapter code into rtbCapitulo; when no row
    ''' matches, the previous text stays.
    ''' </summary>
    Private Sub CargarDatosCapitulo(ByVal Codigo As Integer)
        If m_objConexion Is Nothing Then
            m_ComunesConexion.AbrirConexion(IO.Path.Combine(Ruta.DatosAtlas, "0.dat"), m_objConexion)
        End If

        Dim objComand As System.Data.OleDb.OleDbCommand
        Dim rs As System.Data.OleDb.OleDbDataReader
        Try
            objComand = New System.Data.OleDb.OleDbCommand( _
                        "Select datos from capitulos where codigo=" & Codigo, m_objConexion)
            rs = objComand.ExecuteReader()
            If rs.Read Then
                ' Concatenating with "" turns a DBNull field into an empty string before it is
                ' assigned as RTF.
                rtbCapitulo.Rtf = rs("Datos") & ""
            End If
            rs.Close()

        Finally
            cbLugares.EndUpdate()
            rs = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Path is relative to Ruta.DatosAtlas; when the file is missing, or any load step throws, the
    ''' previous image and scale are kept.
    ''' </summary>
    Private Sub CargarImagen(ByVal Path As String)
        Try
            If Not IO.File.Exists(IO.Path.Combine(Ruta.DatosAtlas, Path)) Then
                Exit Sub
            End If

            m_Plano = New Bitmap(IO.Path.Combine(Ruta.DatosAtlas, Path))
            Me.PictureBox1.Image = m_Plano

            AjustarTamañoImagen()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Scales PictureBox1 to the tab's client width, keeping the aspect ratio; e.g. a 1600×1200
    ''' image in an 800-wide tab gives factor 0.5 and an 800×600 box, and taller images scroll
    ''' vertically.
    ''' </summary>
    Private Sub AjustarTamañoImagen()
        'se actualizan los anchos y altos de las imagenes y de las pantallas
        m_AnchoVentana = Me.tabPlano.ClientSize.Width
        m_AltoVentana = Me.tabPlano.ClientSize.Height

        'se actualizan las dimensiones de las imagenes
        If Not Me.PictureBox1.Image Is Nothing Then
            m_AnchoImagen = Me.PictureBox1.Image.Size.Width
            m_AltoImagen = Me.PictureBox1.Image.Size.Height
        Else
            ' With no image, the window size is used, so the factor becomes 1.
            m_AnchoImagen = m_AnchoVentana
            m_AltoImagen = m_AltoVentana
        End If
        Me.m_FactorAncho = m_AnchoVentana / m_AnchoImagen

        Me.PictureBox1.Width = m_AnchoImagen * m_FactorAncho
        Me.PictureBox1.Height = m_AltoImagen * m_FactorAncho

        Me.PictureBox1.Refresh()
        Me.tabPlano.AutoScroll = True
        Me.tabPlano.Refresh()
    End Sub

    ''' <summary>
    ''' Marks a point given in original image pixels: it scales them by m_FactorAncho, scrolls to
    ''' the point, draws a crosshair, then three rounds of black and red circles of 10, 20 and 30
    ''' pixels, 70 ms apart, which takes about 1.3 s.
    ''' </summary>
    Public Sub SeñalarUbicacion(ByVal posX As Integer, ByVal posY As Integer)
        ' Drawing goes to the control's screen surface, not into m_Plano, so the repaint from the
        ' final Refresh removes the marks.
        Dim Graphic As Graphics = PictureBox1.CreateGraphics()
        Dim diametro As Integer, y As Integer
        Dim x As Integer, reps As Integer

        x = posX * m_FactorAncho
        y = posY * m_FactorAncho
        ' Vertically centres the point; e.g. y 900 in a 400-high window scrolls to 700.
        Me.tabPlano.AutoScrollPosition = New Point(0, y - m_AltoVentana / 2)

        ' Lets the repaint that follows scrolling run first, so it does not paint over the lines
        ' drawn next.
        Application.DoEvents()

        'dibujo las lineas
        Graphic.DrawLine(New Pen(Color.Black), _
                   0, y, PictureBox1.Width, y)
        Graphic.DrawLine(New Pen(Color.Black), _
                   x, 0, x, PictureBox1.Height)
        Application.DoEvents()

        For reps = 0 To 2
            For diametro = 10 To 30 Step 10
                ' Subtracting half the diameter moves the bounding box's corner so the circle is
                ' centred on the point.
                x = posX * m_FactorAncho - diametro / 2
                y = posY * m_FactorAncho - diametro / 2

                Graphic.DrawEllipse(New Pen(Color.Black), _
                             x, y, diametro, diametro)
                Application.DoEvents()
                System.Threading.Thread.Sleep(70)
            Next

            For diametro = 10 To 30 Step 10
                x = posX * m_FactorAncho - diametro / 2
                y = posY * m_FactorAncho - diametro / 2

                Graphic.DrawEllipse(New Pen(Color.Red), _
                             x, y, diametro, diametro)
                Application.DoEvents()
                System.Threading.Thread.Sleep(70)
            Next

        Next

        PictureBox1.Refresh()

        Graphic.Dispose()
        Graphic = Nothing
    End Sub

    Private Sub tabPlano_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPlano.Resize
        AjustarTamañoImagen()
    End Sub

    Private Sub frmVerDatos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargarComboPlanos()
    End Sub


    Private Sub cbLugares_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLugares.SelectedIndexChanged
        ' cbLugares only ever holds ItemData objects, so the cast is direct; the chapter code
        ' string is converted to Integer for CargarDatosCapitulo.
        Dim item As ItemData = cbLugares.SelectedItem

        CargarImagen(item.m_Imagen)

        CargarDatosCapitulo(item.m_CodigoCapitulo)
    End Sub

    Private Sub btnSeñalar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeñalar.Click
        If cbLugares.SelectedItem Is Nothing Then
            Exit Sub
        End If
        ' Selects the first tab before drawing.
        Me.TabControl1.SelectedIndex = 0

        Dim item As ItemData = cbLugares.SelectedItem
        SeñalarUbicacion(item.m_PosX, item.m_PosY)
    End Sub

    ''' <summary>
    ''' Accumulates typed letters, digits and spaces for incremental search in cbLugares; any other
    ''' key clears it, and it is never cleared by a timeout.
    ''' </summary>
    Dim TextoBuscado As String

    Private Sub cbLugares_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbLugares.KeyPress
        If Char.IsLetterOrDigit(e.KeyChar) OrElse e.KeyChar = " "c Then
            TextoBuscado &= e.KeyChar
            If TextoBuscado.Length > 0 Then
                ' FindString matches items by prefix of their ToString text, ignoring case, so
                ' "san" selects the first place starting with "San".
                Dim Indice As Integer = cbLugares.FindString(TextoBuscado)
                If Indice > -1 Then
                    cbLugares.SelectedIndex = Indice
                End If
            End If
        Else
            TextoBuscado = ""
        End If
        ' Marking every key handled stops the combo's own one-letter search from changing the
        ' selection.
        e.Handled = True
    End Sub

    Private Sub cbPlanos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPlanos.SelectedIndexChanged
        CargarComboLugares()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Opens Ruta.Web through the shell's default handler.
        Process.Start(Ruta.Web)
    End Sub

    Private Sub AcercaDe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AcercaDe.LinkClicked
        tjUtilPack.Windows.frmAcercaDe.MostrarAcercaDe(Me, "tjAtlas", True)
    End Sub

    ''' <summary>
    ''' WinForms needs a single-threaded apartment; Run uses the form's default instance.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(frmVerDatos)
    End Sub

End Class
