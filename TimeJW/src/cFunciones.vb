' Keeps each user's records for a September-to-August service year as text files in the folder
' tjUtilPack.Ruta.Informes. Each user and year shares one base name, Usuario_AñoServicio, with
' three extensions: .txt for daily entries, .met for monthly goals and .not for a free note.
' Genera_Fichero_Informe and Genera_Fichero_Meta create blank files for a new user and year,
' LeerUsuarios lists the existing base names and Borrar_Usuario removes all three files. The
' Leer/Grabar pairs move data between these files and the shared m_Informe and m_Meta arrays,
' which callers edit in between; a Grabar call writes whatever the array holds, so the matching
' Leer call must come first. Lines are fields joined by "·" and read by position, and caught
' exceptions are shown in a message box instead of being rethrown.
Imports Comunes
Imports cMain

Public Class cFunciones

#Region "GESTION DE USUARIOS Y FICHERO"
    ''' <summary>
    ''' Appends to the caller's list the base name of each .txt file in the reports folder, for
    ''' example "Usuario_2006_2007". The list is not cleared first, and the names come in the order
    ''' GetFiles returns them. If GetFiles fails, for example on a missing folder, a message box is
    ''' shown and the list keeps what it already had.
    ''' </summary>
    Public Shared Sub LeerUsuarios(ByRef Usuarios As ArrayList)
        Dim Files() As String, NumFichero As Integer = -1
        Dim FicheroPath As String

        Try
            Files = System.IO.Directory.GetFiles(tjUtilPack.Ruta.Informes, "*.txt")
            For Each FicheroPath In Files
                NumFichero += 1
                Usuarios.Add(System.IO.Path.GetFileNameWithoutExtension(System.IO.Path.GetFileName(FicheroPath)))
            Next
        Catch excpError As Exception
            MsgBox("cFunciones::LeerUsuarios" & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Creates both blank files for a new user and year. The goals file is only attempted when the
    ''' report file was written, so an existing .txt returns False and no .met is created.
    ''' </summary>
    Public Shared Function Generar_Por_Defecto(ByVal Usuario As String, ByVal AñoServicio As String) As Boolean
        Dim Retorno As Boolean = True

        Retorno = Genera_Fichero_Informe(Usuario, AñoServicio)
        If Retorno = True Then Retorno = Genera_Fichero_Meta(Usuario, AñoServicio)

        Return Retorno
    End Function

    ''' <summary>
    ''' Writes the blank daily report, one line per day from 1 September of the first year to 31
    ''' August of the second. When the file already exists, Exit Try leaves the function result at
    ''' its default, so it returns False without touching the file.
    ''' </summary>
    Public Shared Function Genera_Fichero_Informe(ByVal Usuario As String, ByVal AñoServicio As String) As Boolean
        Dim Año1 As Integer
        Dim Año2 As Integer
        Dim DiasDelMes As Integer
        Dim FicheroPath As String
        Dim Linea As String = "···············"
        Dim StreamWriter As System.IO.StreamWriter
        Dim Mes As Integer
        Dim Dia As Integer

        Try
            ' Usuario and AñoServicio are joined with an underscore, for example
            ' "Usuario_2006_2007.txt". This is the same base name the Leer and Grabar functions
            ' receive as Usuario_AñoServicio.
            FicheroPath = System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario & "_" & AñoServicio & ".txt")
            If System.IO.File.Exists(FicheroPath) Then
                MsgBox("Ya existe el usuario y año de servicio indicado. Introduzca otra información")
                Exit Try
            End If

            ' AñoServicio must be "yyyy_yyyy": characters 0–3 give the first year and everything
            ' after index 4 gives the second, so "2006_2007" yields 2006 and 2007. A shorter or
            ' non-numeric string throws, and the Catch turns that into False.
            Año1 = AñoServicio.Substring(0, 4)
            Año2 = AñoServicio.Substring(5)

            StreamWriter = New System.IO.StreamWriter(FicheroPath)

            ' September to December belong to the first year, and the next loop continues with
            ' January to August of the second. A leap second year, such as 2008 in "2007_2008",
            ' adds 29 February and gives 366 lines, which stays within the rows 0–366 that
            ' Informe_Leer and Informe_Grabar index.
            For Mes = 9 To 12
                DiasDelMes = Date.DaysInMonth(Año1, Mes)
                For Dia = 1 To DiasDelMes
                    ' Each line is the date as yyyyMMdd, for example "20060901", followed by the
                    ' run of separators. Informe_Leer splits that run into empty fields read by
                    ' position.
                    StreamWriter.WriteLine(Año1 & Mes.ToString.PadLeft(2, "0") & Dia.ToString.PadLeft(2, "0") & Linea)
                Next
            Next Mes

            For Mes = 1 To 8
                DiasDelMes = Date.DaysInMonth(Año2, Mes)
                For Dia = 1 To DiasDelMes
                    StreamWriter.WriteLine(Año2 & Mes.ToString.PadLeft(2, "0") & Dia.ToString.PadLeft(2, "0") & Linea)
                Next
            Next Mes
            StreamWriter.Flush()
            StreamWriter.Close()
            Genera_Fichero_Informe = True
        Catch excpError As Exception
            MsgBox("cFunciones::Generar" & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
            Genera_Fichero_Informe = False
        End Try
    End Function

    ''' <summary>
    ''' Writes the blank goals file with one line per month of the service year, keyed yyyyMM from
    ''' "200609" to "200708" for "2006_2007", followed by empty fields for Meta_Leer. Like the
    ''' report, it returns False when the file already exists or when AñoServicio is not
    ''' "yyyy_yyyy".
    ''' </summary>
    Public Shared Function Genera_Fichero_Meta(ByVal Usuario As String, ByVal AñoServicio As String) As Boolean
        Dim Año1 As Integer
        Dim Año2 As Integer
        Dim FicheroPath As String
        Dim Linea As String = "············"
        Dim StreamWriter As System.IO.StreamWriter
        Dim Mes As Integer

        Try
            FicheroPath = System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario & "_" & AñoServicio & ".met")
            If System.IO.File.Exists(FicheroPath) Then
                MsgBox("Ya existe el usuario y año de servicio indicado. Introduzca otra información")
                Exit Try
            End If

            Año1 = AñoServicio.Substring(0, 4)
            Año2 = AñoServicio.Substring(5)

            StreamWriter = New System.IO.StreamWriter(FicheroPath)

            For Mes = 9 To 12
                StreamWriter.WriteLine(Año1 & Mes.ToString.PadLeft(2, "0") & Linea)
            Next Mes

            For Mes = 1 To 8
                StreamWriter.WriteLine(Año2 & Mes.ToString.PadLeft(2, "0") & Linea)
            Next Mes

            StreamWriter.Flush()
            StreamWriter.Close()
            Genera_Fichero_Meta = True
        Catch excpError As Exception
            MsgBox("cFunciones::Generar" & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
            Genera_Fichero_Meta = False
        End Try
    End Function

    ''' <summary>
    ''' Fichero is the base name Usuario_AñoServicio, as listed by LeerUsuarios. Each of the three
    ''' files is deleted only if present, so True means no deletion failed, even when no file
    ''' existed.
    ''' </summary>
    Public Shared Function Borrar_Usuario(ByVal Fichero As String) As Boolean
        Dim FicheroPath As String
        Try
            FicheroPath = System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Fichero & ".txt")
            If System.IO.File.Exists(FicheroPath) Then
                System.IO.File.Delete(FicheroPath)
            End If

            FicheroPath = System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Fichero & ".met")
            If System.IO.File.Exists(FicheroPath) Then
                System.IO.File.Delete(FicheroPath)
            End If

            FicheroPath = System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Fichero & ".not")
            If System.IO.File.Exists(FicheroPath) Then
                System.IO.File.Delete(FicheroPath)
            End If

            Borrar_Usuario = True
        Catch excpError As Exception
            MsgBox("cFunciones::Borrar" & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
            Borrar_Usuario = False
        End Try
    End Function
#End Region

#Region "GESTION DE DATOS INFORME"
    'El dato usuario y añoservicio se pasan en el mismo parametro: 
    'Usuario_AñoServicio, Se pasa el usuario, un guion bajo y el año de servicio
    '     E:\BIBLIOTECAS\INFORMES\Usuario_2006_2007.txt
    Public Shared Function Informe_Leer(ByVal Usuario_AñoServicio As String) As Boolean
        ' Loads the .txt report into the shared m_Informe array, with row 0 holding the first day
        ' of the service year. When the file is missing the function returns False and leaves
        ' m_Informe as it was. A read or parse error is shown in a message box and also returns
        ' False, because it happens before the result is set.
        Dim StreamReader As System.IO.StreamReader
        Dim NumDia As Integer
        Dim Linea As String
        Dim Datos() As String
        Dim Fila As Integer
        Try
            If Not System.IO.File.Exists(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".txt")) Then Exit Try

            StreamReader = New System.IO.StreamReader(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".txt"))
            ' NumDia starts at -1 so the first line lands in row 0. After the loop it holds the
            ' index of the last row filled.
            NumDia = -1
            Linea = StreamReader.ReadLine()
            While Not Linea Is Nothing
                ' Fields are split on the same "·" the writers use and assigned by position, so a
                ' stored value containing "·" would shift every later field. A line with fewer
                ' than 15 fields throws at Datos(14), and rows filled before it keep their new
                ' values.
                Datos = Linea.Split("·"c)
                NumDia += 1
                'Fecha      yyyyMMdd
                m_Informe(NumDia).Fecha = Date.ParseExact(Datos(0), "yyyyMMdd", Nothing)

                m_Informe(NumDia).Horas = Datos(1)
                m_Informe(NumDia).Minutos = Datos(2)
                m_Informe(NumDia).RS_Revistas = Datos(3)
                m_Informe(NumDia).Revisitas = Datos(4)
                m_Informe(NumDia).Libros = Datos(5)
                m_Informe(NumDia).Folletos = Datos(6)
                m_Informe(NumDia).Estudio = Datos(7)
                m_Informe(NumDia).Tratados = Datos(8)
                m_Informe(NumDia).Obser1 = Datos(9)
                m_Informe(NumDia).Libre1 = Datos(10)
                m_Informe(NumDia).Libre2 = Datos(11)
                m_Informe(NumDia).Libre3 = Datos(12)
                m_Informe(NumDia).Libre4 = Datos(13)
                m_Informe(NumDia).Libre5 = Datos(14)

                Linea = StreamReader.ReadLine()
            End While
            StreamReader.Close()
            Informe_Leer = True
            'Si es necesario rellena la tabla con registros vacios
            For Fila = NumDia + 1 To 366
                m_Informe(Fila).Fecha = Nothing
                m_Informe(Fila).Horas = ""
                m_Informe(Fila).Minutos = ""
                m_Informe(Fila).RS_Revistas = ""
                m_Informe(Fila).Revisitas = ""
                m_Informe(Fila).Libros = ""
                m_Informe(Fila).Folletos = ""
                m_Informe(Fila).Estudio = ""
                m_Informe(Fila).Tratados = ""
                m_Informe(Fila).Obser1 = ""
                m_Informe(Fila).Libre1 = ""
                m_Informe(Fila).Libre2 = ""
                m_Informe(Fila).Libre3 = ""
                m_Informe(Fila).Libre4 = ""
                m_Informe(Fila).Libre5 = ""
            Next Fila
        Catch excpError As Exception
            ' StreamReader is only non-Nothing once the file has been opened, so it is closed here
            ' only in that case.
            If StreamReader IsNot Nothing Then StreamReader.Close()
            MsgBox("cFunciones::Informe_Leer " & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Replaces the .txt file with rows of m_Informe from row 0 up to the first row whose Fecha is
    ''' Nothing. A blank row in the middle therefore ends the file, and later rows are not written.
    ''' The end marker exists after Informe_Leer has run.
    ''' </summary>
    Public Shared Function Informe_Grabar(ByVal Usuario_AñoServicio As String) As Boolean
        Dim StreamWriter As System.IO.StreamWriter
        Dim NumDia As Integer
        Dim linea As String
        Dim FicheroPath As String
        Dim separador As String = "·"

        Try
            FicheroPath = System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".txt")
            If System.IO.File.Exists(FicheroPath) Then
                System.IO.File.Delete(FicheroPath)
            End If

            StreamWriter = New System.IO.StreamWriter(FicheroPath)

            For NumDia = 0 To 366
                If m_Informe(NumDia).Fecha = Nothing Then Exit For
                'Fecha      yyyyMMdd
                linea = m_Informe(NumDia).Fecha.ToString("yyyyMMdd") & separador
                linea &= m_Informe(NumDia).Horas & separador
                linea &= m_Informe(NumDia).Minutos & separador
                linea &= m_Informe(NumDia).RS_Revistas & separador
                linea &= m_Informe(NumDia).Revisitas & separador
                linea &= m_Informe(NumDia).Libros & separador
                linea &= m_Informe(NumDia).Folletos & separador
                linea &= m_Informe(NumDia).Estudio & separador
                linea &= m_Informe(NumDia).Tratados & separador
                linea &= m_Informe(NumDia).Obser1 & separador
                linea &= m_Informe(NumDia).Libre1 & separador
                linea &= m_Informe(NumDia).Libre2 & separador
                linea &= m_Informe(NumDia).Libre3 & separador
                linea &= m_Informe(NumDia).Libre4 & separador
                linea &= m_Informe(NumDia).Libre5 & separador

                StreamWriter.WriteLine(linea)
            Next NumDia
            StreamWriter.Flush()
            StreamWriter.Close()
            Informe_Grabar = True
        Catch excpError As Exception
            MsgBox("cFunciones::Informe_Grabar:" & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
            Informe_Grabar = False
        End Try
    End Function
#End Region

#Region "GESTION DE METAS"
    Public Shared Function Meta_Leer(ByVal Usuario_AñoServicio As String) As Boolean
        ' Loads the .met goals into m_Meta, one row per line in file order. Unlike Informe_Leer,
        ' it does not clear rows after the last line, so those keep what an earlier load left. It
        ' returns False when the file is missing or a line fails to parse.
        Dim StreamReader As System.IO.StreamReader
        Dim NumMes As Integer
        Dim Linea As String
        Dim datos() As String
        Try
            If Not System.IO.File.Exists(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".met")) Then Exit Try

            StreamReader = New System.IO.StreamReader(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".met"))
            NumMes = -1
            Linea = StreamReader.ReadLine()
            While Not Linea Is Nothing
                If Not Linea Is Nothing Then
                    datos = Linea.Split("·"c)
                    NumMes += 1
                    ' Each line needs at least 13 fields, indexes 0–12. The key has no day, so
                    ' ParseExact gives the first of the month; for example, "200609" becomes 1
                    ' September 2006.
                    m_Meta(NumMes).Mes = Date.ParseExact(datos(0), "yyyyMM", Nothing)
                    m_Meta(NumMes).Horas = datos(1)
                    m_Meta(NumMes).RS_Revistas = datos(2)
                    m_Meta(NumMes).Revisitas = datos(3)
                    m_Meta(NumMes).Libros = datos(4)
                    m_Meta(NumMes).Folletos = datos(5)
                    m_Meta(NumMes).Estudio = datos(6)
                    m_Meta(NumMes).Tratados = datos(7)
                    m_Meta(NumMes).Libre1 = datos(8)
                    m_Meta(NumMes).Libre2 = datos(9)
                    m_Meta(NumMes).Libre3 = datos(10)
                    m_Meta(NumMes).Libre4 = datos(11)
                    m_Meta(NumMes).Libre5 = datos(12)
                End If
                Linea = StreamReader.ReadLine()
            End While
            StreamReader.Close()
            Meta_Leer = True
        Catch excpError As Exception
            If StreamReader IsNot Nothing Then StreamReader.Close()
            MsgBox("cFunciones::Informe_Leer " & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    Public Shared Function Meta_Grabar(ByVal Usuario_AñoServicio As String) As Boolean
        ' Rewrites the .met file from rows 0–11 of m_Meta whatever they contain. Those twelve rows
        ' must therefore already hold the service year's months, as Meta_Leer loads them.
        Dim Linea As String
        Dim StreamWriter As System.IO.StreamWriter
        Dim NumMes As Integer
        Dim separador As String = "·"

        Try
            If System.IO.File.Exists(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".met")) Then System.IO.File.Delete(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".met"))
            StreamWriter = New System.IO.StreamWriter(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".met"))

            For NumMes = 0 To 11
                ' Uses the same layout as the report lines: the month key and then twelve fields,
                ' each followed by "·", in the positions Meta_Leer reads.
                Linea = m_Meta(NumMes).Mes.ToString("yyyyMM") & separador
                Linea &= m_Meta(NumMes).Horas & separador
                Linea &= m_Meta(NumMes).RS_Revistas & separador
                Linea &= m_Meta(NumMes).Revisitas & separador
                Linea &= m_Meta(NumMes).Libros & separador
                Linea &= m_Meta(NumMes).Folletos & separador
                Linea &= m_Meta(NumMes).Estudio & separador
                Linea &= m_Meta(NumMes).Tratados & separador
                Linea &= m_Meta(NumMes).Libre1 & separador
                Linea &= m_Meta(NumMes).Libre2 & separador
                Linea &= m_Meta(NumMes).Libre3 & separador
                Linea &= m_Meta(NumMes).Libre4 & separador
                Linea &= m_Meta(NumMes).Libre5 & separador
                StreamWriter.WriteLine(Linea)
            Next NumMes
            StreamWriter.Flush()
            StreamWriter.Close()
            Meta_Grabar = True
        Catch excpError As Exception
            MsgBox("cFunciones::Meta_Grabar:" & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
            Meta_Grabar = False
        End Try
    End Function

#End Region

#Region "GESTION DE NOTAS"

    Public Shared Function Nota_Grabar(ByVal Usuario_AñoServicio As String, ByVal Nota As String) As Boolean
        ' Replaces the .not file with the note text. WriteLine appends a line break after Nota,
        ' and Nota_Leer later returns that break as part of the text.
        Dim StreamWriter As System.IO.StreamWriter
        Try
            If System.IO.File.Exists(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".not")) Then System.IO.File.Delete(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".not"))
            StreamWriter = New System.IO.StreamWriter(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".not"))
            StreamWriter.WriteLine(Nota)
            StreamWriter.Flush()
            StreamWriter.Close()
            Nota_Grabar = True
        Catch excpError As Exception
            MsgBox("cFunciones::Nota_Grabar:" & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
            Nota_Grabar = False
        End Try
    End Function

    Public Shared Function Nota_Leer(ByVal Usuario_AñoServicio As String, ByRef Nota As String) As Boolean
        ' Returns the whole .not file through the ByRef Nota, including the trailing line break
        ' written by Nota_Grabar. When no file exists, Nota is left as the caller passed it and
        ' the result is False, so the result must be checked before Nota is used.
        Dim StreamReader As System.IO.StreamReader
        Try
            If Not System.IO.File.Exists(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".not")) Then Exit Try
            StreamReader = New System.IO.StreamReader(System.IO.Path.Combine(tjUtilPack.Ruta.Informes, Usuario_AñoServicio & ".not"))
            Nota = StreamReader.ReadToEnd()
            StreamReader.Close()
            Nota_Leer = True
        Catch excpError As Exception
            MsgBox("cFunciones::Informe_Leer " & vbCrLf & excpError.Message, MsgBoxStyle.Critical)
        End Try
    End Function

#End Region
End Class
