' Main window of TimeJW: lists the keys (user name, underscore, service year) and lets one be
' created, deleted or opened. Opening loads the year through cFunciones into the shared arrays
' m_Informe and m_Meta and into a note string, then copies them into dgvInforme, dgvMeta and
' txtNota. Grabar goes the other way: it copies the grid cells back into the same array slots
' before cFunciones writes them. m_Abierto remembers which key is open, and with nothing open
' Grabar does nothing.
Imports cMain

'Ventana de inicio: usuarios y años de servicio; del abierto, sus informes diarios,
'sus metas mensuales y su nota, y el gráfico.
Public Class frmInicioSesion

    'Usuario_AñoServicio abierto
    Private m_Abierto As String

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Año de servicio actual: de septiembre a agosto
        txtAñoServicio.Text = Date.Today.AddMonths(-8).Year & "_" & Date.Today.AddMonths(4).Year
        LeerLista()
    End Sub

    Private Sub LeerLista()
        Dim Usuarios As New ArrayList
        cFunciones.LeerUsuarios(Usuarios)
        lstUsuarios.Items.Clear()
        lstUsuarios.Items.AddRange(Usuarios.ToArray())
    End Sub

    'Una fila por cada dia del año abierto
    Private Sub MostrarInforme()
        Dim NumDia As Integer
        dgvInforme.Rows.Clear()
        For NumDia = 0 To 366
            ' Nothing is the default Date, so the first unfilled slot ends the year; a 365-day
            ' year shows 365 rows.
            If m_Informe(NumDia).Fecha = Nothing Then Exit For
            With m_Informe(NumDia)
                dgvInforme.Rows.Add(.Fecha, .Horas, .Minutos, .RS_Revistas, .Revisitas, .Libros, .Folletos, .Estudio, .Tratados, .Obser1, .Libre1, .Libre2, .Libre3, .Libre4, .Libre5)
            End With
        Next NumDia
    End Sub

    'Una fila por cada mes del año abierto
    Private Sub MostrarMeta()
        Dim NumMes As Integer
        dgvMeta.Rows.Clear()
        For NumMes = 0 To 11
            ' Same stop rule; at most 12 months are shown, even though m_Meta has 13 slots.
            If m_Meta(NumMes).Mes = Nothing Then Exit For
            With m_Meta(NumMes)
                dgvMeta.Rows.Add(.Mes, .Horas, .RS_Revistas, .Revisitas, .Libros, .Folletos, .Estudio, .Tratados, .Libre1, .Libre2, .Libre3, .Libre4, .Libre5)
            End With
        Next NumMes
    End Sub

    'Las filas vuelven a los dias en el mismo orden: las filas no se pueden borrar
    Private Sub RecogerInforme()
        ' The row's Index is used as the array index, so every row must still sit where
        ' MostrarInforme put it; a reordered or removed row would write its values onto another
        ' day. Appending "" turns an empty cell's Nothing into an empty string.
        For Each Fila As DataGridViewRow In dgvInforme.Rows
            With m_Informe(Fila.Index)
                .Horas = Fila.Cells(colHoras.Index).Value & ""
                .Minutos = Fila.Cells(colMinutos.Index).Value & ""
                .RS_Revistas = Fila.Cells(colRevistas.Index).Value & ""
                .Revisitas = Fila.Cells(colRevisitas.Index).Value & ""
                .Libros = Fila.Cells(colLibros.Index).Value & ""
                .Folletos = Fila.Cells(colFolletos.Index).Value & ""
                .Estudio = Fila.Cells(colEstudios.Index).Value & ""
                .Tratados = Fila.Cells(colTratados.Index).Value & ""
                .Obser1 = Fila.Cells(colObservaciones.Index).Value & ""
                .Libre1 = Fila.Cells(colLibre1.Index).Value & ""
                .Libre2 = Fila.Cells(colLibre2.Index).Value & ""
                .Libre3 = Fila.Cells(colLibre3.Index).Value & ""
                .Libre4 = Fila.Cells(colLibre4.Index).Value & ""
                .Libre5 = Fila.Cells(colLibre5.Index).Value & ""
            End With
        Next
    End Sub

    Private Sub RecogerMeta()
        ' Same index-for-index copy as RecogerInforme; Mes is not read back, so the month of each
        ' slot never changes here.
        For Each Fila As DataGridViewRow In dgvMeta.Rows
            With m_Meta(Fila.Index)
                .Horas = Fila.Cells(colMetaHoras.Index).Value & ""
                .RS_Revistas = Fila.Cells(colMetaRevistas.Index).Value & ""
                .Revisitas = Fila.Cells(colMetaRevisitas.Index).Value & ""
                .Libros = Fila.Cells(colMetaLibros.Index).Value & ""
                .Folletos = Fila.Cells(colMetaFolletos.Index).Value & ""
                .Estudio = Fila.Cells(colMetaEstudios.Index).Value & ""
                .Tratados = Fila.Cells(colMetaTratados.Index).Value & ""
                .Libre1 = Fila.Cells(colMetaLibre1.Index).Value & ""
                .Libre2 = Fila.Cells(colMetaLibre2.Index).Value & ""
                .Libre3 = Fila.Cells(colMetaLibre3.Index).Value & ""
                .Libre4 = Fila.Cells(colMetaLibre4.Index).Value & ""
                .Libre5 = Fila.Cells(colMetaLibre5.Index).Value & ""
            End With
        Next
    End Sub

    Private Sub btnCrear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCrear.Click
        ' The typed name and year are trimmed before being passed on, and the list is reloaded so
        ' the new key appears.
        cFunciones.Generar_Por_Defecto(txtUsuario.Text.Trim, txtAñoServicio.Text.Trim)
        LeerLista()
    End Sub

    Private Sub btnBorrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBorrar.Click
        If lstUsuarios.SelectedItem Is Nothing Then Exit Sub
        'Si se borra el año abierto, ya no queda nada abierto
        If lstUsuarios.SelectedItem = m_Abierto Then
            m_Abierto = Nothing
            dgvInforme.Rows.Clear()
            dgvMeta.Rows.Clear()
            txtNota.Text = ""
        End If
        cFunciones.Borrar_Usuario(lstUsuarios.SelectedItem)
        LeerLista()
    End Sub

    Private Sub btnAbrir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAbrir.Click
        If lstUsuarios.SelectedItem Is Nothing Then Exit Sub
        m_Abierto = lstUsuarios.SelectedItem
        Dim Nota As String = ""
        cFunciones.Informe_Leer(m_Abierto)
        cFunciones.Meta_Leer(m_Abierto)
        cFunciones.Nota_Leer(m_Abierto, Nota)
        MostrarInforme()
        MostrarMeta()
        'La nota se graba con un salto de linea al final, que no es parte de ella
        If Nota.EndsWith(Environment.NewLine) Then Nota = Nota.Substring(0, Nota.Length - Environment.NewLine.Length)
        txtNota.Text = Nota
    End Sub

    Private Sub btnGrabar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGrabar.Click
        If m_Abierto Is Nothing Then Exit Sub
        ' The grids must be copied into m_Informe and m_Meta first, because the Grabar calls that
        ' follow are given only the key.
        RecogerInforme()
        RecogerMeta()
        cFunciones.Informe_Grabar(m_Abierto)
        cFunciones.Meta_Grabar(m_Abierto)
        cFunciones.Nota_Grabar(m_Abierto, txtNota.Text)
    End Sub

    Private Sub btnGrafico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGrafico.Click
        ' The chart opens modally with this form as its owner and is disposed when it closes.
        Using f As New frmGrafico
            f.ShowDialog(Me)
        End Using
    End Sub

End Class
