' Edits translation profiles that are saved as ".pfl" files in the Bible engine's folder. The
' combo lists the saved names, and choosing one loads its rows into lvwBiblias, where they can be
' reordered and checked; Grabar writes them back through cPerfil. A new profile is begun by
' enabling txtNombre and disabling the combo. Saving or deleting returns the form to its starting
' state, with the list empty and the edit buttons off. txtNombre always holds the name used for
' the file path, both when saving and when deleting.
Imports System.IO
Imports tjUtilPack.Biblias

Public Class frmPerfiles

    ''' <summary>
    ''' Engine supplied by the caller: its Ruta is the profiles folder, and its Biblia(index)
    ''' entries give each row's key and name.
    ''' </summary>
    Private mMotorBiblia As BibleEngine

    Public Sub New(ByVal MotorBiblia As BibleEngine)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mMotorBiblia = MotorBiblia
        ' The form starts in browse mode: only the combo is usable, and the name box and the four
        ' edit buttons stay off until a profile is chosen or a new one is begun.
        CargarNombresPerfiles(MotorBiblia.Ruta, Me.cbPerfiles)
        Me.cbPerfiles.Enabled = True
        Me.txtNombre.Enabled = False
        ActivarControles(False)
    End Sub
    ''' <summary>
    ''' Turns the four edit buttons on or off together; the loader passes whether lvwBiblias ended
    ''' up with rows.
    ''' </summary>
    Private Sub ActivarControles(ByVal Activar As Boolean)
        btnGrabar.Enabled = Activar
        btnBorrar.Enabled = Activar
        btnAbajo.Enabled = Activar
        btnArriba.Enabled = Activar
    End Sub

    Private mPerfil As cPerfil

    ''' <summary>
    ''' Rebuilds lvwBiblias from the profile at PathPerfil, one row per IndicePerfil entry in its
    ''' stored order. The columns are key, name and engine index, and each row's check comes from
    ''' Marcado.
    ''' </summary>
    Private Sub CargarBibliasPerfil(ByVal PathPerfil As String)
        Dim lvItem As ListViewItem
        Dim tPerfil As New cPerfil(PathPerfil, Me.mMotorBiblia)
        Dim itemp As cPerfil.ItemPerfil
        Me.lvwBiblias.Items.Clear()
        For Each itemp In tPerfil.IndicePerfil
            ' itemp.Index selects the translation in the engine, so the row text is that
            ' translation's key; Grabar later stores this text back.
            lvItem = New ListViewItem(Me.mMotorBiblia.Biblia(itemp.Index).BibliaClave)
            lvItem.SubItems.Add(Me.mMotorBiblia.Biblia(itemp.Index).BibliaNombre)
            lvItem.SubItems.Add(itemp.Index.ToString)
            lvItem.Checked = itemp.Marcado
            Me.lvwBiblias.Items.Add(lvItem)
        Next
        Me.lvwBiblias.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
        Me.lvwBiblias.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.ColumnContent)
        ' The edit buttons are usable only if the profile produced at least one row.
        ActivarControles(Me.lvwBiblias.Items.Count > 0)

        ' An empty path comes from btnNuevoPerfil; there is no file yet, so Borrar stays off even
        ' when rows were loaded.
        If PathPerfil.Length = 0 Then
            Me.btnBorrar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fills the combo with the names of the "*.pfl" files in ruta, without extension and sorted.
    ''' An empty folder leaves the combo empty. Being Shared, it needs no form instance.
    ''' </summary>
    Public Shared Sub CargarNombresPerfiles(ByVal ruta As String, ByVal combo As ComboBox)
        combo.Items.Clear()
        Dim dirInfo As New DirectoryInfo(ruta)
        Dim fileInfo() As FileInfo = dirInfo.GetFiles("*.pfl")
        ' GetLength(0) is the number of files found; the loop runs only when there is at least
        ' one.
        If fileInfo.GetLength(0) > 0 Then
            For cont As Integer = 0 To fileInfo.GetUpperBound(0)
                combo.Items.Add(Path.GetFileNameWithoutExtension(fileInfo(cont).Name))
            Next : combo.Sorted = True
        End If
    End Sub

    ''' <summary>
    ''' Moves row Actual to position Nuevo. The guards leave the list untouched when the indexes are
    ''' equal, out of range, or the list is empty. The row is removed before it is inserted, so
    ''' Nuevo counts positions in the shortened list. With rows A,B,C, moving 0 to 2 removes A,
    ''' leaving B,C, and then inserts at 2, giving B,C,A.
    ''' </summary>
    Private Sub ElementoMover(ByVal Actual As Integer, ByVal Nuevo As Integer)
        If Actual = Nuevo Then Exit Sub
        If Me.lvwBiblias.Items.Count = 0 Then Exit Sub
        If Actual < 0 Then Exit Sub
        If Actual > Me.lvwBiblias.Items.Count - 1 Then Exit Sub
        If Nuevo < 0 Then Exit Sub
        If Nuevo > Me.lvwBiblias.Items.Count - 1 Then Exit Sub
        Me.lvwBiblias.SuspendLayout()
        Dim Elemento = Me.lvwBiblias.Items(Actual)
        Me.lvwBiblias.Items.RemoveAt(Actual)
        Me.lvwBiblias.Items.Insert(Nuevo, Elemento)
        ' Selecting, scrolling to and focusing the moved row keeps it current, so repeated button
        ' presses or Ctrl+arrow keys keep moving the same translation.
        Me.lvwBiblias.Items(Nuevo).Selected = True
        Me.lvwBiblias.EnsureVisible(Nuevo)
        lvwBiblias.FocusedItem = Elemento
        Me.lvwBiblias.ResumeLayout()
        Me.lvwBiblias.Focus()
    End Sub
    ''' <summary>
    ''' Moves the first selected row to the top. SelectedIndices.Count is used as a Boolean, so
    ''' nothing happens when nothing is selected. Any exception is swallowed and leaves the list as
    ''' it was.
    ''' </summary>
    Private Sub ElementoPrimero()
        Try
            If Me.lvwBiblias.SelectedIndices.Count Then
                Dim Actual = Me.lvwBiblias.SelectedIndices(0)
                Dim nuevo = 0
                Me.ElementoMover(Actual, nuevo)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves the first selected row to the last position, Items.Count - 1, under the same rules as
    ''' ElementoPrimero.
    ''' </summary>
    Private Sub ElementoUltimo()
        Try
            If Me.lvwBiblias.SelectedIndices.Count Then
                Dim Actual = Me.lvwBiblias.SelectedIndices(0)
                Dim nuevo = Me.lvwBiblias.Items.Count - 1
                Me.ElementoMover(Actual, nuevo)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves the selected row one place down; the last row is left where it is. With 3 rows, row 1
    ''' goes to 2, and row 2 does not move.
    ''' </summary>
    Private Sub ElementoAbajo()
        Try
            If Me.lvwBiblias.SelectedIndices.Count Then
                Dim Actual = Me.lvwBiblias.SelectedIndices(0)
                If Actual < Me.lvwBiblias.Items.Count - 1 Then
                    Dim nuevo = Actual + 1
                    If nuevo >= Me.lvwBiblias.Items.Count Then
                        nuevo = Me.lvwBiblias.Items.Count - 1
                    End If
                    Me.ElementoMover(Actual, nuevo)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves the selected row one place up; row 0 stays where it is.
    ''' </summary>
    Private Sub ElementoArriba()
        Try
            If Me.lvwBiblias.SelectedIndices.Count Then
                Dim Actual = Me.lvwBiblias.SelectedIndices(0)
                If Actual > 0 Then
                    Dim nuevo = Actual - 1
                    If nuevo < 0 Then nuevo = 0
                    Me.ElementoMover(Actual, nuevo)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnAbajo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbajo.Click
        Me.ElementoAbajo()
    End Sub

    Private Sub btnArriba_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArriba.Click
        Me.ElementoArriba()
    End Sub

    ''' <summary>
    ''' Ctrl+Up, Ctrl+Down, Ctrl+Home and Ctrl+End reorder rows instead of navigating. Marking them
    ''' handled keeps the same keystroke from being processed further by the list.
    ''' </summary>
    Private Sub lvwBiblias_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwBiblias.KeyDown
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.Up
                    Me.ElementoArriba()
                    e.Handled = True
                Case Keys.Down
                    Me.ElementoAbajo()
                    e.Handled = True
                Case Keys.End
                    Me.ElementoUltimo()
                    e.Handled = True
                Case Keys.Home
                    Me.ElementoPrimero()
                    e.Handled = True
            End Select
        End If
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refuses an empty list or an empty name, asks for confirmation, then saves and resets the
    ''' form to browse mode.
    ''' </summary>
    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click
        If Me.lvwBiblias.Items.Count = 0 Then
            MsgBox("No traducciones para este Perfil", MsgBoxStyle.Question, "Guardar Perfil")
            Exit Sub
        End If

        If Me.txtNombre.Text.Length = 0 Then
            MsgBox("No hay Nombre para este Perfil", MsgBoxStyle.Question, "Guardar Perfil")
            Exit Sub
        End If

        Dim Respuesta = MsgBox("¿Desea Guardar este Perfil?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Guardar Perfil")

        If Respuesta <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' A fresh cPerfil is filled in the list's visual order. Each entry takes the row's
        ' position, its check and its text (the key), so the order set with the move buttons is
        ' what gets stored.
        Dim tPerfil As New cPerfil(Me.mMotorBiblia)
        For Each lvItem As ListViewItem In Me.lvwBiblias.Items
            tPerfil.IndicePerfil.Add(New cPerfil.ItemPerfil(lvItem.Index, lvItem.Checked, lvItem.Text))
        Next
        ' The file is txtNombre plus ".pfl" inside the engine folder, so typing an existing name
        ' targets that profile's file.
        tPerfil.GuardarPerfil(IO.Path.Combine(Me.mMotorBiblia.Ruta, Me.txtNombre.Text & ".pfl"))
        ' txtNombre is enabled only while creating a profile, so the combo is reloaded only when a
        ' name may have been added.
        If Me.txtNombre.Enabled Then
            CargarNombresPerfiles(Me.mMotorBiblia.Ruta, Me.cbPerfiles)
        End If

        Me.txtNombre.Clear()
        Me.txtNombre.Enabled = False

        ' Index -1 is ignored by the change handler, so clearing the selection loads nothing.
        Me.cbPerfiles.SelectedIndex = -1
        Me.cbPerfiles.Enabled = True

        Me.lvwBiblias.Items.Clear()

        ActivarControles(False)
    End Sub

    ''' <summary>
    ''' Copies the chosen name into the disabled name box, which Grabar and Borrar later use as the
    ''' file name. SelectedIndex -1, set when the form resets, loads nothing.
    ''' </summary>
    Private Sub cbPerfiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPerfiles.SelectedIndexChanged
        If Me.cbPerfiles.SelectedIndex > -1 Then
            Me.txtNombre.Text = Me.cbPerfiles.SelectedItem
            CargarBibliasPerfil(IO.Path.Combine(mMotorBiblia.Ruta, Me.cbPerfiles.SelectedItem & ".pfl"))
        End If

    End Sub

    ''' <summary>
    ''' Switches to creating a profile. With no profile loaded, the rows come from
    ''' CargarBibliasPerfil with an empty path. If a profile is already loaded, its rows stay and
    ''' serve as the starting point, saved under whatever name is typed.
    ''' </summary>
    Private Sub btnNuevoPerfil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevoPerfil.Click
        Me.cbPerfiles.Enabled = False
        Me.txtNombre.Enabled = True
        If lvwBiblias.Items.Count = 0 Then CargarBibliasPerfil("")
        Me.txtNombre.Focus()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the file named by txtNombre. A missing file is passed over, and
    ''' the form still resets and reloads the names.
    ''' </summary>
    Private Sub btnBorrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBorrar.Click
        Dim respuesta = MsgBox("Estas seguro que deseas eliminar este perfil?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Eliminar Perfil")
        If respuesta = MsgBoxResult.Yes Then
            If File.Exists(IO.Path.Combine(mMotorBiblia.Ruta, Me.txtNombre.Text & ".pfl")) Then
                File.Delete(IO.Path.Combine(mMotorBiblia.Ruta, Me.txtNombre.Text & ".pfl"))
            End If
            Me.txtNombre.Clear()
            Me.txtNombre.Enabled = False
            Me.cbPerfiles.SelectedIndex = -1
            Me.cbPerfiles.Enabled = True
            Me.lvwBiblias.Items.Clear()
            ActivarControles(False)
            CargarNombresPerfiles(Me.mMotorBiblia.Ruta, Me.cbPerfiles)
        End If
    End Sub

    ''' <summary>
    ''' These three menu handlers only change the checks in lvwBiblias; nothing is stored until
    ''' Grabar.
    ''' </summary>
    Private Sub mnuTraduccionesMarcarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraduccionesMarcarTodo.Click
        For cont As Integer = 0 To Me.lvwBiblias.Items.Count - 1
            Me.lvwBiblias.Items(cont).Checked = True
        Next
    End Sub

    Private Sub mnuTraduccionesDesmarcarTodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraduccionesDesmarcarTodo.Click
        For cont As Integer = 0 To Me.lvwBiblias.Items.Count - 1
            Me.lvwBiblias.Items(cont).Checked = False
        Next
    End Sub

    Private Sub mnuTraduccionesInvertirSeleccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraduccionesInvertirSeleccion.Click
        For cont As Integer = 0 To Me.lvwBiblias.Items.Count - 1
            Me.lvwBiblias.Items(cont).Checked = Not Me.lvwBiblias.Items(cont).Checked
        Next
    End Sub

End Class
