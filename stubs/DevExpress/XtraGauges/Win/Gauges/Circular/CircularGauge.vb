' Stand-in for the DevExpress control library: DevExpress.XtraGauges.Win.Gauges.Circular (a gauge that
' shows a value as a needle on an arc).
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Model

Namespace DevExpress.XtraGauges.Win.Gauges.Circular

    Public Class ArcScaleComponent
        Inherits ArcScale
    End Class

    Public Class ArcScaleLayer
        Inherits GaugeItem
        Public Property ArcScale As ArcScaleComponent
        Public Property Size As SizeF
    End Class

    Public Class ArcScaleBackgroundLayerComponent
        Inherits ArcScaleLayer
        Public Property ScaleCenterPos As PointF2D
        Public Property ShapeType As BackgroundLayerShapeType
    End Class

    Public Class ArcScaleEffectLayerComponent
        Inherits ArcScaleLayer
        Public Property ShapeType As EffectLayerShapeType
    End Class

    Public Class ArcScaleNeedleComponent
        Inherits ArcScaleLayer
        Public Property ShapeType As NeedleShapeType
    End Class

    Public Class ArcScaleSpindleCapComponent
        Inherits ArcScaleLayer
        Public Property ShapeType As SpindleCapShapeType
    End Class

    ' Draws its first scale as an arc with a needle at the value.
    Public Class CircularGauge
        Inherits DevExpress.XtraGauges.Win.GaugeBase

        Public Sub New()
            Scales = New DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleComponent)(Me)
            Needles = New DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleNeedleComponent)(Me)
            BackgroundLayers = New DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleBackgroundLayerComponent)(Me)
            EffectLayers = New DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleEffectLayerComponent)(Me)
            SpindleCaps = New DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleSpindleCapComponent)(Me)
        End Sub

        Public ReadOnly Property Scales As DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleComponent)
        Public ReadOnly Property Needles As DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleNeedleComponent)
        Public ReadOnly Property BackgroundLayers As DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleBackgroundLayerComponent)
        Public ReadOnly Property EffectLayers As DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleEffectLayerComponent)
        Public ReadOnly Property SpindleCaps As DevExpress.XtraGauges.Win.GaugeItems(Of ArcScaleSpindleCapComponent)

        ''' <summary>
        ''' This stub draws only Scales(0) and always adds a red needle and a gray cap. It ignores
        ''' Needles, SpindleCaps, BackgroundLayers, EffectLayers, every ShapeType, MinorTickCount
        ''' and the scale's Center, RadiusX and RadiusY. The DevExpress gauge draws each of those
        ''' components from those settings, and it shows a needle only where a needle component
        ''' exists.
        ''' </summary>
        Friend Overrides Sub Draw(g As Graphics, r As Rectangle, font As Font)
            If Scales.Count = 0 OrElse r.Width < 20 OrElse r.Height < 20 Then Return
            Dim s = Scales(0)
            Dim radius = Math.Min(r.Width / 2.0F, r.Height * 0.75F) - 20
            Dim c As New PointF(r.Left + r.Width / 2.0F, r.Top + 20 + radius)
            Dim sweep = s.EndAngle - s.StartAngle
            Using p As New Pen(Color.Gray, 3)
                g.DrawArc(p, c.X - radius, c.Y - radius, radius * 2, radius * 2, s.StartAngle, sweep)
            End Using
            Dim n = Math.Max(1, s.MajorTickCount - 1)
            Dim at = Function(f As Single, len As Single) New PointF(CSng(c.X + len * Math.Cos((s.StartAngle + sweep * f) * Math.PI / 180)), CSng(c.Y + len * Math.Sin((s.StartAngle + sweep * f) * Math.PI / 180)))
            Using fmt As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                For i = 0 To n
                    g.DrawLine(Pens.Black, at(i / CSng(n), radius - 6), at(i / CSng(n), radius))
                    Dim t = at(i / CSng(n), radius + 12)
                    g.DrawString(s.TickText(s.MinValue + (s.MaxValue - s.MinValue) * i / n), If(s.AppearanceTickmarkText.Font, font), Brushes.Black, t.X, t.Y, fmt)
                Next
            End Using
            Using p As New Pen(Color.Firebrick, 3)
                g.DrawLine(p, c, at(s.Fraction(s.Value), radius - 10))
            End Using
            g.FillEllipse(Brushes.DimGray, c.X - 6, c.Y - 6, 12, 12)
        End Sub
    End Class

End Namespace
