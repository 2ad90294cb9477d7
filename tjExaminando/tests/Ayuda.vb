Imports System.IO

''' <summary>What the tests of tjExaminando share: a year's file as the program reads it, and driving its forms.</summary>
Module Ayuda

    ''' <summary>Fresh configuration, this year's file (shown at start) and that of 2024: heading line, then "MMDD@text@comment" per day.</summary>
    Public Sub Preparar()
        File.Delete(cFormatoTexto.NombreFichConfig)
        File.WriteAllLines(Path.Combine(tjUtilPack.Ruta.DatosVarios, Date.Now.Year & ".txt"), {"Año@a@b"})
        File.WriteAllLines(Path.Combine(tjUtilPack.Ruta.DatosVarios, "2024.txt"), {
            "Texto del año 2024@Primera parte@Segunda parte",
            "0301@Texto del 1 de marzo@Comentario del 1 de marzo",
            "0302@Texto del 2 de marzo@Comentario del 2 de marzo"})
    End Sub

End Module
