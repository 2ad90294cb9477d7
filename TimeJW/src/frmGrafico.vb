Imports Comunes.clsUtiles

Public Class frmGrafico

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#Region " Eventos "

    Private Sub Principal_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Dim j As Graphics = e.Graphics
        Dim c As New Pen(Color.Black, 1)
        Dim ce As New SolidBrush(Color.Gray)
        Dim f As New Font("Arial", 12, FontStyle.Bold)
        Dim bb As New Rectangle(40, 40, 200, 100)
        Dim r As New Rectangle(40, 70, 200, 100)
        Dim re As New Rectangle(40, 90, 200, 30)
        j.FillRectangle(ce, re)
        j.FillEllipse(ce, r)

        ce.Color = Color.Blue
        j.FillPie(ce, bb, 0, 45)

        ce.Color = Color.Goldenrod
        j.FillPie(ce, bb, 45, 30)

        ce.Color = Color.Red
        j.FillPie(ce, bb, 75, 120)

        ce.Color = Color.LimeGreen
        j.FillPie(ce, bb, 195, 165)

        ce.Color = Color.White
        j.DrawString("1ª Opción", f, ce, 150, 110)
        j.DrawString("2ª Opción", f, ce, 180, 95)
        j.DrawString("3ª Opción", f, ce, 120, 60)
        j.DrawString("4ª Opción", f, ce, 45, 90)
        c.Dispose()
        ce.Dispose()
        f.Dispose()

    End Sub

#End Region

End Class
