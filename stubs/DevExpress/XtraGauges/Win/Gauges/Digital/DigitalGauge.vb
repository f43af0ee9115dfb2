' Stand-in for the DevExpress control library: DevExpress.XtraGauges.Win.Gauges.Digital (a gauge that
' shows its text as digits).
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Core.Model

Namespace DevExpress.XtraGauges.Win.Gauges.Digital

    Public Class DigitalBackgroundLayerComponent
        Inherits GaugeItem
        Public Property TopLeft As PointF2D
        Public Property BottomRight As PointF2D
        Public Property ShapeType As DigitalBackgroundShapeSetType
    End Class

    ' Shows its text as DigitCount digits.
    Public Class DigitalGauge
        Inherits DevExpress.XtraGauges.Win.GaugeBase
        Private mText As String = ""

        Public Sub New()
            BackgroundLayers = New DevExpress.XtraGauges.Win.GaugeItems(Of DigitalBackgroundLayerComponent)(Me)
        End Sub

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = If(value, "") : Changed()
            End Set
        End Property
        Public Property DigitCount As Integer = 5
        Public ReadOnly Property BackgroundLayers As DevExpress.XtraGauges.Win.GaugeItems(Of DigitalBackgroundLayerComponent)
        Public ReadOnly Property AppearanceOn As New BaseAppearance
        Public ReadOnly Property AppearanceOff As New BaseAppearance

        ''' <summary>
        ''' This stub writes the text in a bold monospaced font over a plain box and never uses
        ''' AppearanceOff or BackgroundLayers. The DevExpress gauge draws segment digits, with the
        ''' unlit segments in AppearanceOff.
        ''' </summary>
        Friend Overrides Sub Draw(g As Graphics, r As Rectangle, font As Font)
            r.Inflate(-2, -2)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            g.FillRectangle(Brushes.WhiteSmoke, r) : g.DrawRectangle(Pens.Gray, r)
            Dim shown = If(mText.Length >= DigitCount, mText, mText.PadLeft(DigitCount))
            Dim onColor = If(AppearanceOn.ContentBrush Is Nothing, Color.Black, AppearanceOn.ContentBrush.Color)
            Using f As New Font(FontFamily.GenericMonospace, Math.Max(6, Math.Min(r.Height * 0.6F, r.Width / Math.Max(1, shown.Length) * 1.3F)), FontStyle.Bold, GraphicsUnit.Pixel),
                  b As New SolidBrush(onColor), fmt As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                g.DrawString(shown, f, b, r, fmt)
            End Using
        End Sub
    End Class

End Namespace
