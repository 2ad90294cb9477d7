' Restores the main form's saved position and size from the configuration file, shows it modally,
' then saves its bounds back once it closes.
Imports tjUtilPack
Imports System.IO.Path
Imports cFormatoTexto

Public Class cMain

    Public Shared Sub Main()
        Dim _frmP As New frmPrincipal
        Dim _config As New ConfigXml(NombreFichConfig)

        Dim _top As Integer = _config.GetValue("Form", "Top", 0)
        Dim _left As Integer = _config.GetValue("Form", "Left", 0)
        Dim _height As Integer = _config.GetValue("Form", "Height", 0)
        Dim _width As Integer = _config.GetValue("Form", "Width", 0)

        _config = Nothing
        ' Zero is the default when no width was saved, so in that case the form keeps its own
        ' placement.
        If _width > 0 Then
            _frmP.Top = _top
            _frmP.Left = _left
            _frmP.Size = New Size(_width, _height)
        End If
        _frmP.ShowDialog()

        _config = New ConfigXml(NombreFichConfig)
        ' Bounds are not saved while the form is minimized, and the file is left unchanged.
        If Not (_frmP.WindowState = FormWindowState.Minimized) Then
            _config.SetKeyValue("Form", "Top", _frmP.Top)
            _config.SetKeyValue("Form", "Left", _frmP.Left)
            _config.SetKeyValue("Form", "Height", _frmP.Height)
            _config.SetKeyValue("Form", "Width", _frmP.Width)
            _config.Save()
            _config = Nothing
        End If

        _frmP.Dispose()
        _frmP = Nothing
    End Sub
End Class
