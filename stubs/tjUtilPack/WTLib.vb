' Stand-in for driving WT Library, a Windows program that tjExtractor works through its window.
' That program and its window are not to be had here: the stand-in never finds the window, says so,
' and leaves Handle zero, so its callers take their own "not found" path.

Public Class WTLib

    Public Handle As IntPtr = IntPtr.Zero
    Private ReadOnly m_Ruta As String

    Public Sub New(rutaWTL As String)
        m_Ruta = rutaWTL
    End Sub

    ''' <summary>Looks for WT Library's window; here there is none, and the owner is told.</summary>
    Public Sub BuscarWTL(owner As Form)
        Handle = IntPtr.Zero
        MsgBox("No se ha encontrado la WT Library abierta" & If(m_Ruta.Length > 0, " (" & m_Ruta & ")", ""), MsgBoxStyle.Exclamation, owner.Text)
    End Sub

    ''' <summary>The language of the open WT Library.</summary>
    Public Function Idioma() As cIdiomas.eIdioma
        Return cIdiomas.eIdioma.Español
    End Function

    ''' <summary>The texts WT Library gives for the list; "" when it can't (always, here).</summary>
    Public Function Leer(lista As String, extraerTextos As String, seleccionarYPegar As String) As String
        Return ""
    End Function

End Class
