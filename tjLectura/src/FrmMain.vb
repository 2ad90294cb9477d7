''' <summary>
''' Window for following a reading plan day by day. Choosing a plan in cbLectura points m_Fichero
''' and m_FicheroINF at its .txt and .inf files, rebuilds the three list views from the .inf columns
''' and shows the last saved day for that plan. Each move redraws up to 21 previous days, the
''' current day and up to 20 following days by scanning the .txt file. Every change of txtNSemana
''' saves the day through cFormatoTexto. btnMostrar passes the current day's references from the
''' hidden last column to tjbiblos.exe.
''' </summary>
Public Class FrmMain

#Region "Variables"

    ''' <summary>
    ''' Field 1 of the last line matched for lvwActual, with its double quotes removed.
    ''' </summary>
    Private Lectura As String = ""
    Private m_Fichero As String = ""
    Private m_FicheroINF As String = ""
    ''' <summary>
    ''' Starts at -1 in InicializaListView, so the first .inf line brings it to 0. It ends as the
    ''' number of visible column titles.
    ''' </summary>
    Private m_NumeroDeCampos As Integer = 0
    ''' <summary>
    ''' Read from the first .inf line; DiaSiguiente does not move past it.
    ''' </summary>
    Private m_TotalDias As Integer = 1
    ''' <summary>
    ''' Stays empty (width 0) when no width was saved, so FrmMain_Load leaves the window where
    ''' Windows puts it.
    ''' </summary>
    Private m_Sitio As Rectangle

#End Region


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Inicio()

    End Sub

#Region "Inicio"

    Public Sub Inicio()
        'Cargo Configuracion: Top, Left, Alto, Ancho, Lectura
        CargaConfiguracion()

        ' Setting cbLectura in CargaConfiguracion has already fired its SelectedIndexChanged,
        ' which runs these same steps once before this point.
        InicializaListView(lvwAnterior)
        InicializaListView(lvwActual)
        InicializaListView(lvwSiguiente)

        UltimoDia()
    End Sub

    Private Sub CargaConfiguracion()
        Dim ConfigXml As New tjUtilPack.ConfigXml(cFormatoTexto.NombreFichConfig)
        Dim Top, Left, Height, Width As Integer

        Top = ConfigXml.GetValue("Form", "Top", 0)
        Left = ConfigXml.GetValue("Form", "Left", 0)
        Height = ConfigXml.GetValue("Form", "Height", 0)
        Width = ConfigXml.GetValue("Form", "Width", 0)
        ' Changing the index here fires cbLectura_SelectedIndexChanged, which sets the file paths,
        ' builds the list views and shows the saved day.
        Me.cbLectura.SelectedIndex = CInt(ConfigXml.GetValue("Config", "Lectura", "0"))
        ConfigXml = Nothing

        'Solo si Width es mayor que cero
        If Width > 0 Then
            ' A width of 0 means no size was saved, so the default start position is kept.
            Me.StartPosition = FormStartPosition.Manual
            Me.Top = Top
            Me.Left = Left
            Me.Size = New Size(Width, Height)
            m_Sitio = Me.Bounds
        End If
    End Sub

    'Al cargar se escalan los controles y la ventana: se vuelve a poner el sitio guardado
    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If m_Sitio.Width > 0 Then Me.Bounds = m_Sitio
    End Sub

    Private Sub GrabarConfiguracion()
        Dim objFormatoTexto As New cFormatoTexto

        Try
            'Tamaños y posiciones y Ultima Lectura
            objFormatoTexto.Top = Me.Top
            objFormatoTexto.Left = Me.Left
            objFormatoTexto.Width = Me.Size.Width
            objFormatoTexto.Height = Me.Size.Height
            objFormatoTexto.onGuardarConfig()
            'Grabo Ultimo dia leido
            GrabarUltimoDia()
        Catch ex As Exception
            MsgBox("GrabarConfiguracion: " & ex.ToString)
        End Try
    End Sub

    Private Sub GrabarUltimoDia()
        Dim objFormatoTexto As New cFormatoTexto
        Try

            ' An index outside 0 to 3 stores no day, but onGuardarConfig is still called.
            Select Case cbLectura.SelectedIndex
                Case 0
                    objFormatoTexto.DiaCronologica = CInt(txtNSemana.Text)
                Case 1
                    objFormatoTexto.DiaCompleta = CInt(txtNSemana.Text)
                Case 2
                    objFormatoTexto.DiaHebreas = CInt(txtNSemana.Text)
                Case 3
                    objFormatoTexto.DiaCristianas = CInt(txtNSemana.Text)
            End Select
            objFormatoTexto.onGuardarConfig()
        Catch ex As Exception
            MsgBox("GrabarUltimoDia: " & ex.ToString)
        End Try

    End Sub

    Private Sub UltimoDia()
        Dim ConfigXml As New tjUtilPack.ConfigXml(cFormatoTexto.NombreFichConfig)
        Dim Valor As Integer

        'Últimas lecturas
        Select Case cbLectura.SelectedIndex
            Case 0
                Valor = ConfigXml.GetValue("Lectura", "Cronologica", 1)
            Case 1
                Valor = ConfigXml.GetValue("Lectura", "Completa", 1)
            Case 2
                Valor = ConfigXml.GetValue("Lectura", "Hebreas", 1)
            Case 3
                Valor = ConfigXml.GetValue("Lectura", "Cristianas", 1)
        End Select
        ConfigXml = Nothing

        txtNSemana.Text = CStr(Valor)

        DiaSiguiente(False)
    End Sub

    Private Sub InicializaListView(ByVal ListView1 As ListView)
        Dim Lector As IO.StreamReader = Nothing
        Dim Linea As String = ""

        Try
            ListView1.Items.Clear()
            ListView1.Columns.Clear()
            m_NumeroDeCampos = -1

            ' The .inf file gives the number of days on its first line and one column title on
            ' each further line.
            Lector = New IO.StreamReader(m_FicheroINF, System.Text.Encoding.Default)
            Linea = Lector.ReadLine

            While Linea IsNot Nothing
                m_NumeroDeCampos = m_NumeroDeCampos + 1

                If m_NumeroDeCampos = 0 Then
                    'Número de Dias
                    m_TotalDias = CInt(Linea)
                Else
                    ListView1.Columns.Add(Linea, -1, HorizontalAlignment.Left)
                End If
                Linea = Lector.ReadLine
            End While
            Lector.Close()

            'Observaciones
            ListView1.Columns.Add("", 0, HorizontalAlignment.Left)

            ' The hidden zero-width column added just above receives the last field of each line,
            ' which BotonLectura reads.
            ListView1.View = View.Details
            ListView1.HeaderStyle = ColumnHeaderStyle.Nonclickable
            ListView1.AllowColumnReorder = False
            ListView1.FullRowSelect = True
        Catch ex As Exception
            If Lector IsNot Nothing Then Lector.Close()
            MsgBox("InicializaListView: " & ex.ToString)
        End Try
    End Sub

#End Region

#Region "EVENTOS CONTROLES"

    Private Sub AcercaDe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AcercaDe.LinkClicked
        ' Shows the shared about window for tjLectura.
        tjUtilPack.Windows.frmAcercaDe.MostrarAcercaDe(Me, "tjLectura", True)
    End Sub

    Private Sub Configuracion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Configuracion.LinkClicked
        Using f As New frmConfig
            f.ShowDialog()
        End Using

        Dim ConfigTjLectura As New cFormatoTexto()
        ConfigTjLectura = Nothing
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Opens the Ruta.Web address through the shell.
        Process.Start(tjUtilPack.Ruta.Web)
    End Sub

    Private Sub btnAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnterior.Click
        DiaAnterior()
    End Sub

    Private Sub DiaAnterior()
        Try
            ' Non-numeric text makes CDbl throw, and the catch reports it in a message box.
            If CDbl(txtNSemana.Text) > 1 Then

                ' Layout is suspended while all three views are emptied and refilled, then resumed
                ' with PerformLayout.
                lvwAnterior.SuspendLayout()
                lvwActual.SuspendLayout()
                lvwSiguiente.SuspendLayout()

                lvwAnterior.Items.Clear()
                lvwActual.Items.Clear()
                lvwSiguiente.Items.Clear()

                ' The text is converted to a number and back, so 12 becomes 11. That change fires
                ' TextChanged, which saves the day before the views are refilled.
                txtNSemana.Text -= 1


                LeeNSemana(CInt(txtNSemana.Text))

                lvwAnterior.PerformLayout()
                lvwActual.PerformLayout()
                lvwSiguiente.PerformLayout()

                lvwAnterior.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
                lvwActual.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
                lvwSiguiente.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
                ' Resizing to content also widens the hidden last column, so its width is put back
                ' to 0.
                lvwAnterior.Columns(lvwAnterior.Columns.Count - 1).Width = 0
                lvwActual.Columns(lvwActual.Columns.Count - 1).Width = 0
                lvwSiguiente.Columns(lvwSiguiente.Columns.Count - 1).Width = 0
            End If
        Catch ex As Exception
            MsgBox("DiaAnterior: " & ex.ToString)
        End Try
    End Sub

    Private Sub btnSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSiguiente.Click
        DiaSiguiente(True)
    End Sub

    Private Sub DiaSiguiente(ByVal SumaDia As Boolean)
        Try
            ' With SumaDia False the current day is redrawn even at the last day. With True, the
            ' day advances only while it is below m_TotalDias.
            If CDbl(txtNSemana.Text.Trim) < m_TotalDias Or Not SumaDia Then

                lvwAnterior.Items.Clear()
                lvwActual.Items.Clear()
                lvwSiguiente.Items.Clear()

                If SumaDia Then
                    ' The text is converted to a number and back, so 12 becomes 13, and
                    ' TextChanged saves it.
                    txtNSemana.Text += 1
                End If

                LeeNSemana(CInt(txtNSemana.Text))

                lvwAnterior.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
                lvwActual.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
                lvwSiguiente.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)

                lvwAnterior.Columns(lvwAnterior.Columns.Count - 1).Width = 0
                lvwActual.Columns(lvwActual.Columns.Count - 1).Width = 0
                lvwSiguiente.Columns(lvwSiguiente.Columns.Count - 1).Width = 0
            End If
        Catch ex As Exception
            MsgBox("Siguiente: " & ex.ToString)
        End Try
    End Sub

    Private Sub LeeNSemana(ByVal NSemana As Integer)
        Dim Dia As Integer = 1
        Dim DiaTotal As Integer = 365

        Dim I As Integer

        Try

            If NSemana > 20 Then
                ' Limits the earlier list to 20 days back, so day 30 gives Dia 10.
                Dia = NSemana - 20
            End If

            'Vamos recorriendo lo dias que faltan para llegar a la semana seleccionada
            For I = Dia - 1 To NSemana - 1
                LeeRegistro(I.ToString, lvwAnterior)
            Next

            'Pongo la ultima fila visible
            If lvwAnterior.Items.Count > 0 Then
                ' Scrolls so the day just before the current one is in view.
                lvwAnterior.EnsureVisible(lvwAnterior.Items.Count - 1)
            End If

            LeeRegistro(NSemana.ToString, lvwActual)

            ' From day 345 onward the following list ends at 365, so day 350 shows days 351 to
            ' 365.
            If NSemana < 345 Then
                DiaTotal = NSemana + 20
            End If

            'Dias siguientes
            For I = NSemana + 1 To DiaTotal
                LeeRegistro(I.ToString, lvwSiguiente)
            Next
        Catch ex As Exception
            MsgBox("LeeNSemana: " & ex.ToString)
        End Try

    End Sub

    Private Sub LeeRegistro(ByVal NSemana As String, ByVal ListView1 As ListView)
        Dim Lector As IO.StreamReader = Nothing
        Dim Linea As String = ""

        Dim Campos() As String
        Dim EncontradoSemana As Boolean = False

        Try
            ' The whole file is opened and scanned for each day, so one move reads it up to 42
            ' times.
            Lector = New IO.StreamReader(m_Fichero, System.Text.Encoding.Default)
            Linea = Lector.ReadLine

            While Linea IsNot Nothing

                'Leemos por líneas los dias
                Campos = Linea.Split(vbTab)

                ' Fields are compared as trimmed text, so a first field of 05 does not match day
                ' 5.
                If Campos(0).Trim = NSemana Then
                    'Puede haber varios dias que tengan misma lectura
                    PintaSemana(Campos, ListView1)
                    EncontradoSemana = True

                    If ListView1.Name.ToUpper = "LVWACTUAL" Then
                        Lectura = Campos(1).Replace(Chr(34), "")
                    End If
                ElseIf Campos(0).Trim = "" And EncontradoSemana Then
                    PintaSemana(Campos, ListView1)
                Else
                    ' Any other line ends the match, so later lines with an empty first field are
                    ' not taken.
                    EncontradoSemana = False
                End If
                Linea = Lector.ReadLine

            End While

            Lector.Close()

        Catch ex As Exception
            If Lector IsNot Nothing Then Lector.Close()
            MsgBox("LeeRegistro: " & ex.ToString)
        End Try

    End Sub

    Private Sub PintaSemana(ByVal Campos() As String, ByVal ListView1 As ListView)
        Dim Linea1 As ListViewItem
        Dim Numero As String

        Dim I As Integer

        Try

            'Dia
            If Campos(0).Trim <> "" Then
                ' A day line shows its number padded, for example 12 becomes "   -12-   ";
                ' continuation rows show an empty first cell.
                Numero = "   -" & Campos(0).Trim & "-   "
            Else
                Numero = ""
            End If

            Linea1 = New ListViewItem(Numero)
            Linea1.Checked = True

            ' Fields fill columns 1 to Count-1, including the hidden last one. A line with too few
            ' fields stops at the first missing field, and the error is ignored so the shorter
            ' item is still added.
            Try
                For I = 1 To ListView1.Columns.Count - 1
                    Linea1.SubItems.Add(Campos(I).Trim.Replace(Chr(34), ""))
                Next
            Catch Exce As Exception
            End Try

            ListView1.Items.Add(Linea1)

        Catch ex As Exception
            MsgBox("PintaSemana: " & ex.ToString)
        End Try

    End Sub

    Private Sub BotonLectura()
        Dim Params As String = String.Empty

        If lvwActual.Items.Count = 0 Then Return

        For Each litem As ListViewItem In lvwActual.Items
            ' Only items with a value in every column, the hidden one included, are used; shorter
            ' items from PintaSemana are skipped.
            If litem.SubItems.Count = (lvwActual.Columns.Count) Then
                If litem.SubItems(lvwActual.Columns.Count - 1).Text.Length > 0 Then
                    ' The hidden field is split on slashes, and each non-empty part becomes an
                    ' argument, so 1:1/2:3 gives " b1:1 b2:3".
                    Dim arrAux() As String = litem.SubItems(lvwActual.Columns.Count - 1).Text.Split("/")
                    For i As Integer = 0 To arrAux.Count - 1
                        If (arrAux(i) IsNot Nothing) AndAlso (arrAux(i).Length > 0) Then
                            Params += " b" & arrAux(i)
                        End If
                    Next
                End If
            End If
        Next

        ' The program path is joined to Ruta.Raiz with a forward slash, and Params is passed even
        ' when it is empty.
        Process.Start(tjUtilPack.Ruta.Raiz & "/tjbiblos.exe", Params)
    End Sub

    Private Sub btnMostrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMostrar.Click
        BotonLectura()
    End Sub

    Private Sub cbLectura_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLectura.SelectedIndexChanged
        Try
            ' The item text with spaces turned into underscores names both files in
            ' Ruta.DatosVarios, so an item "A B" uses Lectura_A_B.txt and Lectura_A_B.inf.
            m_Fichero = IO.Path.Combine(tjUtilPack.Ruta.DatosVarios, "Lectura_" & Me.cbLectura.SelectedItem.ToString.Replace(" ", "_") & ".txt")
            m_FicheroINF = IO.Path.Combine(tjUtilPack.Ruta.DatosVarios, "Lectura_" & Me.cbLectura.SelectedItem.ToString.Replace(" ", "_") & ".inf")

            InicializaListView(lvwAnterior)
            InicializaListView(lvwActual)
            InicializaListView(lvwSiguiente)

            UltimoDia()
        Catch ex As Exception
            MsgBox("PintaSemana: " & ex.ToString)
        End Try
    End Sub

    Private Sub txtNSemana_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNSemana.TextChanged
        ' Empty text is skipped because CInt in GrabarUltimoDia would fail on it; any other
        ' change, including those made by navigation, saves the day.
        If txtNSemana.Text.Trim <> "" Then
            GrabarUltimoDia()
        End If
    End Sub

#End Region


End Class
