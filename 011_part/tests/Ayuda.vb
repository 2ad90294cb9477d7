Imports System.IO
Imports System.Reflection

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

    Public Function Ctl(Of T As Control)(f As Control, nombre As String) As T
        Return CType(f.Controls.Find(nombre, True)(0), T)
    End Function

    Public Sub Llamar(obj As Object, metodo As String, ParamArray args() As Object)
        obj.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(obj, args)
    End Sub

    ''' <summary>Runs accion on the first open form of type T once it shows up (for modal dialogs).</summary>
    Public Sub AlAbrir(Of T As Form)(accion As Action(Of T))
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is T AndAlso f.Visible Then
                                           reloj.Stop()
                                           accion(CType(f, T))
                                           Return
                                       End If
                                   Next
                               End Sub
        reloj.Start()
    End Sub

End Module
