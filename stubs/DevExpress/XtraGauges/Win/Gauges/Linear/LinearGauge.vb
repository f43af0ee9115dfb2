' Stand-in for the DevExpress control library: DevExpress.XtraGauges.Win.Gauges.Linear (a gauge that
' shows a value as an upright bar on a scale).
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Model

Namespace DevExpress.XtraGauges.Win.Gauges.Linear

    Public Class LinearScaleComponent
        Inherits LinearScale
    End Class

    Public Class LinearScaleLevelComponent
        Inherits GaugeItem
        Public Property LinearScale As LinearScaleComponent
    End Class

    Public Class LinearScaleBackgroundLayerComponent
        Inherits GaugeItem
        Public Property LinearScale As LinearScaleComponent
        Public Property ScaleStartPos As PointF2D
        Public Property ScaleEndPos As PointF2D
        Public Property ShapeType As BackgroundLayerShapeType
    End Class

    ' Draws its first scale upright with a bar up to the value.
    Public Class LinearGauge
        Inherits DevExpress.XtraGauges.Win.GaugeBase

        Public Sub New()
            Scales = New DevExpress.XtraGauges.Win.GaugeItems(Of LinearScaleComponent)(Me)
            Levels = New DevExpress.XtraGauges.Win.GaugeItems(Of LinearScaleLevelComponent)(Me)
            BackgroundLayers = New DevExpress.XtraGauges.Win.GaugeItems(Of LinearScaleBackgroundLayerComponent)(Me)
        End Sub

        Public ReadOnly Property Scales As DevExpress.XtraGauges.Win.GaugeItems(Of LinearScaleComponent)
        Public ReadOnly Property Levels As DevExpress.XtraGauges.Win.GaugeItems(Of LinearScaleLevelComponent)
        Public ReadOnly Property BackgroundLayers As DevExpress.XtraGauges.Win.GaugeItems(Of LinearScaleBackgroundLayerComponent)

        ''' <summary>
        ''' This stub draws its own upright bar to the value of the first scale and ignores Levels,
        ''' BackgroundLayers and the scale's StartPoint and EndPoint. The DevExpress gauge draws a
        ''' level bar only through a LinearScaleLevelComponent, and it lays the scale along those
        ''' points.
        ''' </summary>
        Friend Overrides Sub Draw(g As Graphics, r As Rectangle, font As Font)
            If Scales.Count = 0 OrElse r.Height < 20 Then Return
            Dim s = Scales(0)
            Dim bar As New Rectangle(r.Left + r.Width \ 2 - 8, r.Top + 10, 16, r.Height - 20)
            g.FillRectangle(Brushes.WhiteSmoke, bar) : g.DrawRectangle(Pens.Gray, bar)
            Dim h = CInt(bar.Height * s.Fraction(s.Value))
            g.FillRectangle(Brushes.SteelBlue, bar.Left + 1, bar.Bottom - h, bar.Width - 1, h)
            Dim n = Math.Max(1, s.MajorTickCount - 1)
            For i = 0 To n
                Dim v = s.MinValue + (s.MaxValue - s.MinValue) * i / n
                Dim y = CSng(bar.Bottom - bar.Height * i / n)
                g.DrawLine(Pens.Black, CSng(bar.Right), y, bar.Right + 5.0F, y)
                g.DrawString(s.TickText(v), If(s.AppearanceTickmarkText.Font, font), Brushes.Black, bar.Right + 7, y - font.Height / 2.0F)
            Next
        End Sub
    End Class

End Namespace
