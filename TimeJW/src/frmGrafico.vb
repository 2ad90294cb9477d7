' Paints a hard-coded four-slice pie chart over a grey shadow each time the form repaints.
Imports Comunes.clsUtiles

Public Class frmGrafico

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#Region " Eventos "

    Private Sub frmGrafico_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Dim Lienzo As Graphics = e.Graphics
        Dim Lapiz As New Pen(Color.Black, 1)
        Dim Brocha As New SolidBrush(Color.Gray)
        Dim Fuente As New Font("Arial", 12, FontStyle.Bold)
        ' The pie's box sits 30 pixels above the grey ellipse, so the grey band between them looks
        ' like the pie's thickness.
        Dim RectTarta As New Rectangle(40, 40, 200, 100)
        Dim RectElipse As New Rectangle(40, 70, 200, 100)
        Dim RectBase As New Rectangle(40, 90, 200, 30)
        ' The shadow is filled first so the slices drawn afterwards cover its top.
        Lienzo.FillRectangle(Brocha, RectBase)
        Lienzo.FillEllipse(Brocha, RectElipse)

        Brocha.Color = Color.Blue
        Lienzo.FillPie(Brocha, RectTarta, 0, 45)

        Brocha.Color = Color.Goldenrod
        Lienzo.FillPie(Brocha, RectTarta, 45, 30)

        Brocha.Color = Color.Red
        Lienzo.FillPie(Brocha, RectTarta, 75, 120)

        Brocha.Color = Color.LimeGreen
        ' The sweeps chain 0+45, 45+30, 75+120 and 195+165, so the slices close at exactly 360
        ' degrees.
        Lienzo.FillPie(Brocha, RectTarta, 195, 165)

        Brocha.Color = Color.White
        Lienzo.DrawString("1ª Opción", Fuente, Brocha, 150, 110)
        Lienzo.DrawString("2ª Opción", Fuente, Brocha, 180, 95)
        Lienzo.DrawString("3ª Opción", Fuente, Brocha, 120, 60)
        Lienzo.DrawString("4ª Opción", Fuente, Brocha, 45, 90)
        ' The paint event owns the Graphics object, so only the objects created here are disposed.
        Lapiz.Dispose()
        Brocha.Dispose()
        Fuente.Dispose()

    End Sub

#End Region

End Class
