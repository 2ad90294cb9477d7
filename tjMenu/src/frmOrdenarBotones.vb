''' <summary>
''' Lets the user reorder a list of button data by moving the selected row up or down, then reports
''' which button closed the form. The constructor takes the caller's list, and InicializaListView
''' and LlenaListView build one row per entry. Each move applies the same remove-and-insert to the
''' ListView rows and to the list, so row i stays in step with list entry i. Moves change the passed
''' list at once, and p_Salir is "OK" after Grabar and empty after Salir, for the caller to read
''' after closing.
''' </summary>
Public Class frmOrdenarBotones
    ''' <summary>
    ''' Same instance the caller passed in, since the constructor assigns the reference.
    ''' </summary>
    Dim m_ListaBotonesConfig As New List(Of frmMain.cDatosBoton)
    ''' <summary>
    ''' Scratch holder for the entry being moved between RemoveAt and Insert.
    ''' </summary>
    Dim m_NuevoElemento As New List(Of frmMain.cDatosBoton)

    Dim m_Salir As String = ""
    Public Property p_Salir() As String
        Get
            Return m_Salir
        End Get
        Set(ByVal value As String)
            m_Salir = value
        End Set
    End Property

    Property p_ListaBotones() As List(Of frmMain.cDatosBoton)
        Get
            Return m_ListaBotonesConfig
        End Get
        Set(ByVal ListaBotones As List(Of frmMain.cDatosBoton))
            m_ListaBotonesConfig = ListaBotones
        End Set
    End Property

    Sub New(ByVal ListaBotones As List(Of frmMain.cDatosBoton))

        m_ListaBotonesConfig.Clear()
        m_ListaBotonesConfig = ListaBotones

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Inicializar()
    End Sub

    Private Sub Inicializar()
        ' Configuramos los listview
        InicializaListView(lvwElementos)

        'An Primer Recuadro Lleno con todos  los query
        LlenaListView(lvwElementos)

    End Sub

    ''' <summary>
    ''' A width of -1 sizes a column to its longest item and -2 to its header text. lvwElementos
    ''' takes the two-column branch.
    ''' </summary>
    Private Sub InicializaListView(ByVal ListView1 As ListView)

        Try
            ListView1.Items.Clear()
            ListView1.Columns.Clear()

            If ListView1.Name = "lvwPosicion" Then
                ListView1.Columns.Add("#", -1, HorizontalAlignment.Center)
            Else
                ListView1.Columns.Add("TITULO", -2, HorizontalAlignment.Left)
                ListView1.Columns.Add("DESCRIPCION", -2, HorizontalAlignment.Left)
            End If
            ListView1.View = View.Details
            ListView1.HeaderStyle = ColumnHeaderStyle.Nonclickable
            ListView1.FullRowSelect = True
        Catch ex As Exception
            MsgBox("InicializaListView: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one row per entry in list order. Entries with a blank title show their 1-based
    ''' position, unchecked. Titled entries show title and description, checked. For three entries
    ''' where only the second is blank, the rows read title, "2", title.
    ''' </summary>
    Private Sub LlenaListView(ByVal ListView1 As ListView)

        ListView1.SuspendLayout()
        ListView1.Items.Clear()
        Dim i As Integer
        Dim NewListViewI As ListViewItem
        For i = 0 To m_ListaBotonesConfig.Count - 1
            ' De la aplicacion primero 
            NewListViewI = New ListViewItem((i + 1).ToString.Trim)
            NewListViewI.Checked = False
            If m_ListaBotonesConfig.Item(i).Titulo.Trim <> "" Then
                NewListViewI = New ListViewItem(m_ListaBotonesConfig.Item(i).Titulo.Trim)
                NewListViewI.Checked = True
                NewListViewI.SubItems.Add(m_ListaBotonesConfig.Item(i).Descripcion.Trim)
            End If
            ListView1.Items.Add(NewListViewI)
        Next

    End Sub

    Private Sub btnAbajo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbajo.Click
        ElementoAbajo(lvwElementos)
    End Sub

    ''' <summary>
    ''' Acts on the first selected row only. With five rows and the third selected, index 2 is
    ''' removed and reinserted at 3. The last row is left where it is, and any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub ElementoAbajo(ByVal ListView1 As ListView)

        Try
            If ListView1.SelectedIndices.Count <> 0 Then
                Dim index As Integer = ListView1.SelectedIndices.Item(0)
                If index < ListView1.Items.Count - 1 Then

                    Dim di As Integer = index + 1
                    If di >= ListView1.Items.Count Then
                        di = ListView1.Items.Count - 1
                    End If
                    Dim item As ListViewItem
                    item = ListView1.Items.Item(index)
                    ListView1.Items.RemoveAt(index)
                    ListView1.Items.Insert(di, item)
                    ListView1.Items.Item(di).Selected = True
                    ListView1.EnsureVisible(di)

                    ' Same move on the data list, using the index taken before the ListView
                    ' changed, so both orders still match.
                    m_NuevoElemento.Clear()
                    m_NuevoElemento.Add(m_ListaBotonesConfig.Item(index))
                    m_ListaBotonesConfig.RemoveAt(index)
                    m_ListaBotonesConfig.Insert(di, m_NuevoElemento.Item(0))
                End If
            End If

            ListView1.Focus()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirror of ElementoAbajo: with the third of five rows selected, index 2 moves to 1, and the
    ''' first row cannot move up.
    ''' </summary>
    Private Sub ElementoArriba(ByVal ListView1 As ListView)

        Try
            If ListView1.SelectedIndices.Count <> 0 Then

                Dim index As Integer = ListView1.SelectedIndices.Item(0)
                If index > 0 Then

                    Dim di As Integer = index - 1
                    If di < 0 Then
                        di = 0
                    End If
                    Dim item As ListViewItem
                    item = ListView1.Items.Item(index)
                    ListView1.Items.RemoveAt(index)
                    ListView1.Items.Insert(di, item)
                    ListView1.Items.Item(di).Selected = True
                    ListView1.EnsureVisible(di)
                    m_NuevoElemento.Clear()
                    m_NuevoElemento.Add(m_ListaBotonesConfig.Item(index))
                    m_ListaBotonesConfig.RemoveAt(index)
                    m_ListaBotonesConfig.Insert(di, m_NuevoElemento.Item(0))
                End If
            End If
            ListView1.Focus()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnArriba_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArriba.Click
        ElementoArriba(lvwElementos)
    End Sub

    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click
        ' Tells the caller to keep the new order.
        m_Salir = "OK"
        Me.Close()
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        ' An empty p_Salir marks a close without Grabar; the list already holds any moves made.
        m_Salir = ""
        Me.Close()
    End Sub
End Class
