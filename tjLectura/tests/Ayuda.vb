Imports System.IO

''' <summary>What the tests of tjLectura share: data files as the program reads them, and driving its forms.</summary>
Module Ayuda

    Public ReadOnly Planes() As String = {"Cronologica", "Completa", "Escrituras_Hebreas", "Escrituras_Cristianas"}

    ''' <summary>Fresh data for every plan: N days, "<plan> <day>" as reading and "<day>001" as passage code.</summary>
    Public Sub Preparar(Optional dias As Integer = 30)
        File.Delete(cFormatoTexto.NombreFichConfig)
        For Each plan As String In Planes
            File.WriteAllText(Path.Combine(tjUtilPack.Ruta.DatosVarios, "Lectura_" & plan & ".inf"), dias & vbLf & "Dia" & vbLf & "Lectura" & vbLf)
            Dim txt As New Text.StringBuilder
            For d As Integer = 1 To dias
                txt.Append(d & vbTab & """" & plan & " " & d & """" & vbTab & d.ToString("00") & "001" & vbLf)
            Next
            File.WriteAllText(Path.Combine(tjUtilPack.Ruta.DatosVarios, "Lectura_" & plan & ".txt"), txt.ToString)
        Next
    End Sub

    Public Function Dia(f As Form, lista As String) As String()
        Return Ctl(Of ListView)(f, lista).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function

End Module
