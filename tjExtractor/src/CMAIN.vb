' Starts the program. It reads the language file name from the configuration and points the shared
' translator at that file under the root folder. It then shows the about form while the main form
' is built, and finally runs the main form.
Imports tjUtilPack
Imports tjUtilPack.Windows

Public Class CMAIN
    <STAThread()> _
    Public Shared Sub Main()
        Dim mobj_Cfg As New ConfigXml(frmConfig.NombreFichConfig)
        Dim strIdioma As String = mobj_Cfg.GetValue("General", "Idioma", "Espanol.lng")

        ' A value made only of whitespace also falls back to the default language file.
        If strIdioma.Trim.Length = 0 Then
            strIdioma = "Espanol.lng"
        End If
        mobj_Cfg = Nothing

        cTraducir.g_obj = New cTraducir
        cTraducir.g_obj.FicheroLng = IO.Path.Combine(Ruta.Raiz, strIdioma)

        'para cargar el lenguaje
        Dim objFrm As New frmAcercaDe("tjExtractor", False)
        objFrm.StartPosition = FormStartPosition.CenterScreen
        objFrm.Show()
        objFrm.Refresh()
        ' Pending messages are processed so the about form paints before the FrmMain constructor
        ' runs.
        Application.DoEvents()
        Dim FrmPrincipal As New FrmMain
        'en vez de cerrar lo termino porque mantiene unos cuantos hilos en marcha
        objFrm.Dispose()
        objFrm = Nothing

        Application.Run(FrmPrincipal)
    End Sub
End Class
