' Stand-in for the author's library tjUtilPack: a plain About form with the program's name and version.
Namespace Windows

    Public Class frmAcercaDe
        Inherits Form

        ''' <param name="programa">name of the program shown</param>
        ''' <param name="conBoton">True: About box with its Aceptar button; False: splash without it</param>
        Public Sub New(programa As String, conBoton As Boolean)
            Dim version As String = ""
            Dim ensamblado As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly()
            If ensamblado IsNot Nothing Then version = ensamblado.GetName().Version.ToString()

            Text = "Acerca de " & programa
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(300, 110)

            Dim etiqueta As New Label With {.Name = "lblPrograma", .Text = programa & vbNewLine & "Versión " & version,
                .TextAlign = ContentAlignment.MiddleCenter, .Dock = DockStyle.Top, .Height = 70}
            Controls.Add(etiqueta)

            If conBoton Then
                Dim aceptar As New Button With {.Text = "Aceptar", .DialogResult = DialogResult.OK, .Location = New Point(112, 75)}
                Controls.Add(aceptar)
                AcceptButton = aceptar
            End If
        End Sub

        Public Shared Sub MostrarAcercaDe(owner As IWin32Window, programa As String, conBoton As Boolean)
            Using f As New frmAcercaDe(programa, conBoton)
                f.ShowDialog(owner)
            End Using
        End Sub

    End Class

End Namespace
