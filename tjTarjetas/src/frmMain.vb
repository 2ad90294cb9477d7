' A form that prints either a name and a congregation or a set of edge lines onto a card, and
' saves or loads that layout as a template file. Both print buttons copy the numeric inputs into
' m_objConfig, set m_ImprimeRecuadro and call Print. The PrintPage handler then picks the drawing
' routine from that flag, so it reads the snapshot and not the controls. GrabaPlantilla writes
' three @-separated lines: the layout, then the congregation font, then the name font.
' CargarPlantilla reads them back in the same order and field positions.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing

Public Class frmMain

    ''' <summary>
    ''' Tells PrintPage which routine to use; each print button sets it just before calling Print.
    ''' </summary>
    Private m_ImprimeRecuadro As Boolean
    ''' <summary>
    ''' Holds the layout in millimetres, taken from the inputs only by GuardarDatosPantalla.
    ''' </summary>
    Private m_objConfig As New cConfig

    ''' <summary>
    ''' Splits text over pages: each call draws an 83x53 mm rectangle at the top-left margin, fits
    ''' what it can into the printable area, advances CharFrom and sets HasMorePages until the text
    ''' is used up.
    ''' </summary>
    Private Sub VistaPrevia(ByVal TipoFuente As String, ByVal TamañoFuente As Byte, ByVal TextoImpresion As String, ByVal e As PrintPageEventArgs)
        Dim Alto, Ancho As Integer
        Dim Fuente As New Font(TipoFuente, TamañoFuente)

        ' Static, so it keeps the read position between the PrintPage calls of one job.
        Static CharFrom As Integer

        Dim PageSettings As PageSettings = PrintDocument1.DefaultPageSettings

        'Alto y ancho de la página
        Alto = PageSettings.PaperSize.Height - PageSettings.Margins.Top - PageSettings.Margins.Bottom
        Ancho = PageSettings.PaperSize.Width - PageSettings.Margins.Left - PageSettings.Margins.Right

        'Coordinadas en las que comenzara a escribir
        Dim x As Integer = PageSettings.Margins.Left
        Dim y As Integer = PageSettings.Margins.Top

        'Si esta en horizontal:
        If PageSettings.Landscape = True Then
            'Cambio el valor de la variable alto y la de ancho para poder establecer los margenes de las paginas bien.
            Dim Temp As Integer = Alto
            Alto = Ancho
            Ancho = Temp
        End If

        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        e.Graphics.DrawRectangle(New Pen(Color.Black, 0.1F), x, y, 83, 53)

        'Cuanto "TextoImpresion" sea mas grande que "Ancho" y "alto",
        'entonces escribira todo lo que cabe en esa "area" y el resto lo cortara y
        'lo charFrom = desde donde se va a empezar a escribir.
        Dim StringFormat As New StringFormat(StringFormatFlags.LineLimit)
        Dim PrintArea As New RectangleF(x, y, Ancho, Alto)

        Dim PageWidth, PageHeight As Integer
        ' This value is overwritten by MeasureString, which returns the characters that fit in
        ' PageWidth and the lines filled in PageHeight.
        PageHeight = Alto / Fuente.Height

        e.Graphics.MeasureString(Mid(TextoImpresion, 1), Fuente, New SizeF(Ancho, Alto), StringFormat, PageWidth, PageHeight)

        e.Graphics.DrawString(Mid(TextoImpresion, CharFrom + 1), Fuente, Brushes.Black, PrintArea, StringFormat)

        ' Example: with 500 characters and 200 fitting per page, CharFrom becomes 200, 400, then
        ' 600, so the third page ends the job.
        CharFrom += PageWidth

        If CharFrom < TextoImpresion.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Reset so the next print job starts from the first character.
            CharFrom = 0
        End If

        PageSettings = Nothing
    End Sub

    ''' <summary>
    ''' Draws both texts in the font and colour of their TextBoxes, at sheet points from cConfig.
    ''' Example: box at (20,30) and name offset (5,10) puts the name at (25,40) mm.
    ''' </summary>
    Private Sub ImprimeTexto(ByVal e As Printing.PrintPageEventArgs)
        Dim formato As New StringFormat()
        formato.Alignment = StringAlignment.Near
        ' With a point as origin, Far line alignment puts the bottom of the text on that point and
        ' Near puts its left edge there.
        formato.LineAlignment = StringAlignment.Far
        formato.Trimming = StringTrimming.Character
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        e.Graphics.DrawString(txtNombre.Text, txtNombre.Font, New SolidBrush(txtNombre.ForeColor), m_objConfig.Nombre, formato)
        e.Graphics.DrawString(txtCongregacion.Text, txtCongregacion.Font, New SolidBrush(txtCongregacion.ForeColor), m_objConfig.Congregacion, formato)
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' Draws four lines along the edges of the rectangle, each running 10 mm past the corners.
    ''' Example: PosX 20 and Ancho 80 give horizontal lines from x=10 to x=110.
    ''' </summary>
    Private Sub ImprimeRecuadro(ByVal e As Printing.PrintPageEventArgs)
        Dim x1 As Integer = m_objConfig.RecuadroPosX - 10
        Dim x2 As Integer = m_objConfig.RecuadroPosX + m_objConfig.RecuadroAncho + 20
        Dim y1 As Integer = m_objConfig.RecuadroPosX - 10
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        x1 = m_objConfig.RecuadroPosX - 10
        x2 = m_objConfig.RecuadroPosX + m_objConfig.RecuadroAncho + 10
        y1 = m_objConfig.RecuadroPosY
        Dim y2 As Integer = y1
        e.Graphics.DrawLine(New Pen(Color.Black, 0.2F), x1, y1, x2, y2)

        x1 = m_objConfig.RecuadroPosX - 10
        x2 = m_objConfig.RecuadroPosX + m_objConfig.RecuadroAncho + 10
        y1 = m_objConfig.RecuadroPosY + m_objConfig.RecuadroAlto
        y2 = y1
        e.Graphics.DrawLine(New Pen(Color.Black, 0.2F), x1, y1, x2, y2)

        ' Left and right edges: vertical lines from 10 mm above the top to 10 mm below the bottom.
        x1 = m_objConfig.RecuadroPosX
        x2 = x1
        y1 = m_objConfig.RecuadroPosY - 10
        y2 = m_objConfig.RecuadroPosY + m_objConfig.RecuadroAlto + 10
        e.Graphics.DrawLine(New Pen(Color.Black, 0.2F), x1, y1, x2, y2)

        x1 = m_objConfig.RecuadroPosX + m_objConfig.RecuadroAncho
        x2 = x1
        y1 = m_objConfig.RecuadroPosY - 10
        y2 = m_objConfig.RecuadroPosY + m_objConfig.RecuadroAlto + 10
        e.Graphics.DrawLine(New Pen(Color.Black, 0.2F), x1, y1, x2, y2)
        ' Both routines print a single page.
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' Dispatches on the flag set by whichever print button started the job.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        If m_ImprimeRecuadro Then
            ImprimeRecuadro(e)
        Else
            ImprimeTexto(e)
        End If
    End Sub

    Private Sub btnImprimirNombre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirNombre.Click
        ' Must run before Print, because the print routines read m_objConfig and not the controls.
        GuardarDatosPantalla()
        m_ImprimeRecuadro = False

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub

    ''' <summary>
    ''' On Cancel the dialog keeps the values loaded just above, so the box is assigned its own font
    ''' and colour back.
    ''' </summary>
    Private Sub btnTipoLetra1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipoLetra1.Click
        FontDialog1.Font = txtNombre.Font
        FontDialog1.Color = txtNombre.ForeColor
        FontDialog1.ShowDialog()
        txtNombre.Font = FontDialog1.Font
        txtNombre.ForeColor = FontDialog1.Color
    End Sub

    Private Sub btnTipoLetra2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipoLetra2.Click
        FontDialog1.Font = txtCongregacion.Font
        FontDialog1.Color = txtCongregacion.ForeColor
        FontDialog1.ShowDialog()
        txtCongregacion.Font = FontDialog1.Font
        txtCongregacion.ForeColor = FontDialog1.Color
    End Sub

    Private Sub btnImprimirRecuadro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirRecuadro.Click
        GuardarDatosPantalla()
        m_ImprimeRecuadro = True

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' NumericUpDown.Value is Decimal. The box fields are Integer, so their values are rounded
    ''' (12.5 becomes 12, 13.5 becomes 14). The text offsets are Single and keep their fractions.
    ''' </summary>
    Sub GuardarDatosPantalla()
        m_objConfig.RecuadroPosX = nudRecuadroPosX.Value
        m_objConfig.RecuadroPosY = nudRecuadroPosY.Value
        m_objConfig.RecuadroAlto = nudRecuadroAlto.Value
        m_objConfig.RecuadroAncho = nudRecuadroAncho.Value

        m_objConfig.NombrePosX = nudNombrePosX.Value
        m_objConfig.NombrePosY = nudNombrePosY.Value

        m_objConfig.CongregacionPosX = nudCongregacionPosX.Value
        m_objConfig.CongregacionPosY = nudCongregacionPosY.Value
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Process.Start(tjUtilPack.Ruta.Web)
    End Sub

    Private Sub AcercaDe_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AcercaDe.LinkClicked
        tjUtilPack.Windows.frmAcercaDe.MostrarAcercaDe(Me, "tjTarjetas", True)
    End Sub

    ''' <summary>
    ''' The file is loaded only when the user confirms a file, since BuscarFichero returns Nothing
    ''' on cancel.
    ''' </summary>
    Private Sub btnCargar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCargar.Click
        Dim RutaFichero As String
        RutaFichero = BuscarFichero(tjUtilPack.Ruta.Raiz)
        If Not RutaFichero Is Nothing Then
            CargarPlantilla(RutaFichero)
        End If
    End Sub

    Private Function BuscarFichero(ByVal RutaFichero As String) As String
        Dim objDialog As New OpenFileDialog
        objDialog.CheckFileExists = True
        objDialog.CheckPathExists = True
        objDialog.InitialDirectory = tjUtilPack.Ruta.Raiz
        objDialog.Title = "Seleccionar Fichero"
        objDialog.Filter = "Plantillas(*.Ptl)|*.Ptl|Todos(*.*)|*.*"
        objDialog.FilterIndex = 0
        ' Returns the chosen path, or Nothing if the dialog is cancelled.
        If objDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Return objDialog.FileName
        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' Reads up to three lines; a missing line leaves those controls unchanged. The first line
    ''' needs at least ten fields or indexing throws. A value outside a NumericUpDown's
    ''' Minimum/Maximum throws on assignment.
    ''' </summary>
    Private Sub CargarPlantilla(ByVal Plantilla As String)
        Dim f As New StreamReader(Plantilla, System.Text.Encoding.Default)
        Dim Cont As Integer = 0

        Dim Line As String
        Line = f.ReadLine()
        If Not Line Is Nothing Then
            'el primer renglon guarda las propiedades de la hoja
            Dim Campos() As String
            Campos = Line.Split("@")
            txtCongregacion.Text = Campos(0)
            txtNombre.Text = Campos(1)

            ' Val always reads '.' as the decimal point, which matches the invariant-culture
            ' numbers GrabaPlantilla writes.
            nudRecuadroPosX.Value = Val(Campos(2))
            nudRecuadroPosY.Value = Val(Campos(3))
            nudRecuadroAncho.Value = Val(Campos(4))
            nudRecuadroAlto.Value = Val(Campos(5))

            nudNombrePosX.Value = Val(Campos(6))
            nudNombrePosY.Value = Val(Campos(7))

            nudCongregacionPosX.Value = Val(Campos(8))
            nudCongregacionPosY.Value = Val(Campos(9))

        End If
        Line = f.ReadLine()
        If Not Line Is Nothing Then
            'Cargo los datos de congregación
            Dim Campos() As String
            Campos = Line.Split("@")
            ' Builds a FontStyle from the Bold=1, Italic=2 and Underline=4 flags. Example: bold
            ' and underlined gives 5.
            Dim FuenteStyle As Integer = 0
            If Campos(3).ToUpper = "TRUE" Then FuenteStyle = FuenteStyle + 1
            If Campos(4).ToUpper = "TRUE" Then FuenteStyle = FuenteStyle + 2
            If Campos(5).ToUpper = "TRUE" Then FuenteStyle = FuenteStyle + 4

            ' Fields are name, size, GraphicsUnit as an integer, then style; the strings are
            ' converted implicitly to the constructor's types.
            txtCongregacion.Font = New Font(Campos(0), Campos(1), FuenteStyle, Campos(2))
            txtCongregacion.ForeColor = Color.FromName(Campos(6))

        End If
        ' Third line: the name font, in the same field layout as the second.
        Line = f.ReadLine()
        If Not Line Is Nothing Then
            'Cargo los datos de nombre
            Dim Campos() As String
            Campos = Line.Split("@")

            Dim FuenteStyle As Integer = 0
            If Campos(3).ToUpper = "TRUE" Then FuenteStyle = FuenteStyle + 1
            If Campos(4).ToUpper = "TRUE" Then FuenteStyle = FuenteStyle + 2
            If Campos(5).ToUpper = "TRUE" Then FuenteStyle = FuenteStyle + 4

            txtNombre.Font = New Font(Campos(0), Campos(1), FuenteStyle, Campos(2))
            txtNombre.ForeColor = Color.FromName(Campos(6))
        End If

        f.Close()
    End Sub

    ''' <summary>
    ''' Saves only when the dialog returns OK; AddExtension appends .Ptl when no extension is typed.
    ''' </summary>
    Private Sub btnGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click
        Dim objDialog As New SaveFileDialog
        Dim RutaFichero As String
        objDialog.Filter = "Plantillas(*.Ptl)|*.Ptl|Todos(*.*)|*.*"
        objDialog.FilterIndex = 0
        objDialog.RestoreDirectory = True
        objDialog.AddExtension = True
        objDialog.DefaultExt = "Ptl"
        objDialog.InitialDirectory = tjUtilPack.Ruta.Raiz

        If objDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            'coge el fichero seleccionado
            RutaFichero = objDialog.FileName

            If Not RutaFichero Is Nothing Then
                GrabaPlantilla(RutaFichero)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each line ends with a trailing @, so Split on load yields one extra empty field, which the
    ''' reader ignores. The field order here must match CargarPlantilla exactly.
    ''' </summary>
    Private Sub GrabaPlantilla(ByVal Plantilla As String)
        Dim strSplit As String = "@"

        If System.IO.File.Exists(Plantilla) Then
            System.IO.File.Delete(Plantilla)
        End If

        Dim f As New FileStream(Plantilla, FileMode.Create, FileAccess.Write, FileShare.Write)

        Dim sw As New StreamWriter(f)

        Dim linea As String

        'Guardo los datos de la hoja
        linea = txtCongregacion.Text.Trim & strSplit
        linea = linea & txtNombre.Text.Trim & strSplit

        linea = linea & nudRecuadroPosX.Value.ToString & strSplit
        linea = linea & nudRecuadroPosY.Value.ToString & strSplit
        linea = linea & nudRecuadroAncho.Value.ToString & strSplit
        linea = linea & nudRecuadroAlto.Value.ToString & strSplit

        ' Invariant culture keeps '.' as the decimal point so that Val parses these offsets back
        ' correctly.
        linea = linea & nudNombrePosX.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & strSplit
        linea = linea & nudNombrePosY.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & strSplit

        linea = linea & nudCongregacionPosX.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & strSplit
        linea = linea & nudCongregacionPosY.Value.ToString(System.Globalization.CultureInfo.InvariantCulture) & strSplit

        sw.WriteLine(linea)

        'Guardo los datos de congreacion
        linea = txtCongregacion.Font.Name & strSplit
        linea = linea & txtCongregacion.Font.Size & strSplit
        ' The unit is stored as its integer value, which the loader passes back to the Font
        ' constructor.
        linea = linea & CInt(txtCongregacion.Font.Unit) & strSplit
        ' Booleans concatenate as "True"/"False", which the loader upper-cases and compares with
        ' "TRUE".
        linea = linea & txtCongregacion.Font.Bold & strSplit
        linea = linea & txtCongregacion.Font.Italic & strSplit
        linea = linea & txtCongregacion.Font.Underline & strSplit
        linea = linea & txtCongregacion.ForeColor.Name & strSplit
        sw.WriteLine(linea)

        'Guardo los datos de nombre
        linea = txtNombre.Font.Name & strSplit
        linea = linea & txtNombre.Font.Size & strSplit
        linea = linea & CInt(txtNombre.Font.Unit) & strSplit
        linea = linea & txtNombre.Font.Bold & strSplit
        linea = linea & txtNombre.Font.Italic & strSplit
        linea = linea & txtNombre.Font.Underline & strSplit
        linea = linea & txtNombre.ForeColor.Name & strSplit
        sw.WriteLine(linea)

        ' Closing the writer flushes the buffered lines to the file.
        sw.Close()
        f.Close()
    End Sub

End Class
