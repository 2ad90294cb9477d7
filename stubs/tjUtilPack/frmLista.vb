' Stand-in for the author's library tjUtilPack: editing a personal list of texts, a file in Ruta.ListasPersonales
' with one entry a line (e.g. 01001:1-3, 67 heading, 00 comment).
Imports System.IO

Namespace Windows

    Public Class frmLista
        Inherits Form

        Public ReadOnly txtNombre As New TextBox With {.Dock = DockStyle.Top}
        Public ReadOnly txtLista As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True}
        Public ReadOnly btnGuardar As New Button With {.Text = "Guardar", .Dock = DockStyle.Bottom}

        ''' <param name="ficheroLista">the list to edit, or "" for a new one, named in the dialog</param>
        Public Sub New(ficheroLista As String)
            Text = "Lista Personal"
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(320, 400)
            Controls.AddRange(New Control() {txtLista, txtNombre, btnGuardar})
            If ficheroLista.Length > 0 Then
                txtNombre.Text = Path.GetFileNameWithoutExtension(ficheroLista)
                txtNombre.ReadOnly = True
                If File.Exists(ficheroLista) Then txtLista.Text = File.ReadAllText(ficheroLista)
            End If
            AddHandler btnGuardar.Click, AddressOf Guardar
        End Sub

        Private Sub Guardar(sender As Object, e As EventArgs)
            If txtNombre.Text.Trim.Length = 0 Then
                MsgBox("Escriba el nombre de la lista", MsgBoxStyle.Information, Text)
                Return
            End If
            Dim lineas = txtLista.Lines.Select(Function(l) l.Trim).Where(Function(l) l.Length > 0)
            File.WriteAllLines(Path.Combine(Ruta.ListasPersonales, txtNombre.Text.Trim & ".txt"), lineas)
            DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace
