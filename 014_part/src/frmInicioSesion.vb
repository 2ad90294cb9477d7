Imports System.Reflection

''' <summary>
''' Ventana de inicio: usuarios y años de servicio; del elegido, sus informes diarios,
''' sus metas mensuales y su nota, y el gráfico.
''' </summary>
Public Class frmInicioSesion
    Inherits System.Windows.Forms.Form

    Friend lstUsuarios As New ListBox With {.Dock = DockStyle.Left, .Width = 200}
    Friend txtUsuario As New TextBox With {.Width = 120}
    Friend txtAñoServicio As New TextBox With {.Width = 80, .Text = Date.Today.AddMonths(-8).Year & "_" & Date.Today.AddMonths(4).Year}
    Friend WithEvents btnCrear As New Button With {.Text = "Crear", .AutoSize = True}
    Friend WithEvents btnBorrar As New Button With {.Text = "Borrar", .AutoSize = True}
    Friend WithEvents btnAbrir As New Button With {.Text = "Abrir", .AutoSize = True}
    Friend WithEvents btnGrabar As New Button With {.Text = "Grabar", .AutoSize = True}
    Friend WithEvents btnGrafico As New Button With {.Text = "Gráfico", .AutoSize = True}
    Friend dgvInforme As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}
    Friend dgvMeta As New DataGridView With {.Dock = DockStyle.Bottom, .Height = 150, .AllowUserToAddRows = False}
    Friend txtNota As New TextBox With {.Dock = DockStyle.Bottom, .Height = 60, .Multiline = True}

    'Usuario_AñoServicio abierto
    Private m_Abierto As String

    Public Sub New()
        MyBase.New()
        Me.Text = "TimeJW"
        Me.StartPosition = FormStartPosition.Manual
        Me.Size = New Size(900, 600)
        Dim barra As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        barra.Controls.AddRange(New Control() {New Label With {.Text = "Usuario", .AutoSize = True}, txtUsuario,
            New Label With {.Text = "Año de servicio", .AutoSize = True}, txtAñoServicio, btnCrear, btnBorrar, btnAbrir, btnGrabar, btnGrafico})
        Me.Controls.AddRange(New Control() {dgvInforme, dgvMeta, txtNota, lstUsuarios, barra})
        Columnas(dgvInforme, GetType(cMain.Informe))
        Columnas(dgvMeta, GetType(cMain.Meta))
        LeerLista()
    End Sub

    Private Sub Columnas(ByVal Rejilla As DataGridView, ByVal Tipo As Type)
        For Each Campo As FieldInfo In Tipo.GetFields()
            Rejilla.Columns.Add(Campo.Name, Campo.Name)
        Next
        Rejilla.Columns(0).ReadOnly = True
    End Sub

    Private Sub LeerLista()
        Dim Usuarios As New ArrayList
        cFunciones.LeerUsuarios(Usuarios)
        lstUsuarios.Items.Clear()
        lstUsuarios.Items.AddRange(Usuarios.ToArray())
    End Sub

    'Una fila de la rejilla por cada registro con fecha
    Private Sub Mostrar(Of T)(ByVal Rejilla As DataGridView, ByVal Datos() As T)
        Rejilla.Rows.Clear()
        For Each Dato As T In Datos
            Dim Valores = GetType(T).GetFields().Select(Function(c) c.GetValue(Dato)).ToArray()
            If CDate(Valores(0)) <> Nothing Then Rejilla.Rows.Add(Valores)
        Next
    End Sub

    Private Sub Recoger(Of T)(ByVal Rejilla As DataGridView, ByVal Datos() As T)
        For Each Fila As DataGridViewRow In Rejilla.Rows
            Dim Caja As ValueType = CType(CObj(Datos(Fila.Index)), ValueType)
            For Each Campo As FieldInfo In GetType(T).GetFields().Skip(1)
                Campo.SetValue(Caja, CStr(Fila.Cells(Campo.Name).Value & ""))
            Next
            Datos(Fila.Index) = CType(CObj(Caja), T)
        Next
    End Sub

    Private Sub btnCrear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCrear.Click
        cFunciones.Generar_Por_Defecto(txtUsuario.Text.Trim, txtAñoServicio.Text.Trim)
        LeerLista()
    End Sub

    Private Sub btnBorrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBorrar.Click
        If lstUsuarios.SelectedItem Is Nothing Then Exit Sub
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
        Mostrar(dgvInforme, cMain.m_Informe)
        Mostrar(dgvMeta, cMain.m_Meta)
        txtNota.Text = Nota
    End Sub

    Private Sub btnGrabar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGrabar.Click
        If m_Abierto Is Nothing Then Exit Sub
        Recoger(dgvInforme, cMain.m_Informe)
        Recoger(dgvMeta, cMain.m_Meta)
        cFunciones.Informe_Grabar(m_Abierto)
        cFunciones.Meta_Grabar(m_Abierto)
        cFunciones.Nota_Grabar(m_Abierto, txtNota.Text)
    End Sub

    Private Sub btnGrafico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGrafico.Click
        Using f As New frmGrafico
            f.ShowDialog(Me)
        End Using
    End Sub

End Class
