'Fichero de configuración de TimeJW
Public Class cFormatoTexto
    Public Shared NombreFichConfig As String = IO.Path.Combine(tjUtilPack.Ruta.Raiz, "configTimeJW.xml")
End Class
