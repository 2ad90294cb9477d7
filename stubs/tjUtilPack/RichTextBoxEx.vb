' Stand-in for the author's library tjUtilPack: a panel holding a RichTextBox.
Namespace Controls

    Public Class RichTextBoxEx
        Inherits UserControl

        Public ReadOnly RichTextBox1 As New RichTextBox With {.Dock = DockStyle.Fill, .HideSelection = False}
        Private m_Actualizando As Boolean

        Public Sub New()
            Controls.Add(RichTextBox1)
        End Sub

        ''' <summary>Set while the text is being filled; the text is shown anew when it is cleared.</summary>
        Public Property Actualizando As Boolean
            Get
                Return m_Actualizando
            End Get
            Set(value As Boolean)
                m_Actualizando = value
                If Not value Then RichTextBox1.Refresh()
            End Set
        End Property

    End Class

End Namespace
