Imports System.IO
Imports System.Reflection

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

    Public Function Dia(f As Form, lista As String) As String()
        Return Ctl(Of ListView)(f, lista).Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function

End Module
