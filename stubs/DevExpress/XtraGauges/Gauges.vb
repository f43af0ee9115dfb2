' Stand-in for the DevExpress control library: DevExpress.XtraGauges (a gauge control holding digital,
' linear and circular gauges; each keeps its values and draws them simply: digits, a level bar or a
' needle on an arc).
Imports DevExpress.XtraGauges.Base
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Core.Model

Namespace DevExpress.XtraGauges.Base

    Public Interface IGauge
    End Interface

End Namespace

Namespace DevExpress.XtraGauges.Core.Base

    Public Structure PointF2D
        Public Sub New(x As Single, y As Single)
            Me.X = x : Me.Y = y
        End Sub
        Public Property X As Single
        Public Property Y As Single
    End Structure

    Public Structure FactorF2D
        Public Sub New(x As Single, y As Single)
            Me.XFactor = x : Me.YFactor = y
        End Sub
        Public Property XFactor As Single
        Public Property YFactor As Single
    End Structure

End Namespace

Namespace DevExpress.XtraGauges.Core.Drawing

    ' A solid brush given as "Color:Name" or "Color:#RRGGBB".
    Public Class SolidBrushObject
        Public Sub New(text As String)
            Dim v = If(text, "").Replace("Color:", "").Trim()
            Try
                Color = If(v.StartsWith("#"), ColorTranslator.FromHtml(v), Color.FromName(v))
            Catch ex As Exception
                Color = Color.Black
            End Try
        End Sub
        Public ReadOnly Property Color As Color
    End Class

    Public Class BaseAppearance
        Public Property Brush As SolidBrushObject
        Public Property ContentBrush As SolidBrushObject
        Public Property TextBrush As SolidBrushObject
        Public Property Font As Font
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Core.Model

    Public Enum DigitalBackgroundShapeSetType
        [Default]
        DigitalSegment
    End Enum

    Public Enum TickmarkShapeType
        [Default]
        Style5
        Style14
        StyleGC8
        StyleGC9
        StyleGC10
    End Enum

    Public Enum SpindleCapShapeType
        [Default]
        CircularFull3
    End Enum

    Public Enum NeedleShapeType
        [Default]
        CircularFull3
    End Enum

    Public Enum LabelOrientation
        [Default]
        AlongTickmarkReverse
    End Enum

    Public Enum EffectLayerShapeType
        [Default]
        CircularSector
    End Enum

    Public Enum BackgroundLayerShapeType
        [Default]
        HorizontalFlatSample
        CircularTube
    End Enum

    Public Class Tickmark
        Public Property FormatString As String = "{0}"
        Public Property ShapeOffset As Single
        Public Property ShapeScale As FactorF2D
        Public Property ShapeType As TickmarkShapeType
        Public Property TextOffset As Single
        Public Property TextOrientation As LabelOrientation
    End Class

    ' A part of a gauge; a change to it redraws the gauge control that shows it.
    Public Class GaugeItem
        Implements ISupportInitialize
        Friend Gauge As DevExpress.XtraGauges.Win.GaugeBase
        Public Property Name As String = ""
        Public Property ZOrder As Integer
        Friend Sub Changed()
            If Gauge IsNot Nothing Then Gauge.Changed()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A scale: the range its values run over and the value it shows.
    Public Class ScaleBase
        Inherits GaugeItem
        Private mValue, mMin As Single, mMax As Single = 100
        Public Property Value As Single
            Get
                Return mValue
            End Get
            Set(value As Single)
                mValue = value : Changed()
            End Set
        End Property
        Public Property MinValue As Single
            Get
                Return mMin
            End Get
            Set(value As Single)
                mMin = value : Changed()
            End Set
        End Property
        Public Property MaxValue As Single
            Get
                Return mMax
            End Get
            Set(value As Single)
                mMax = value : Changed()
            End Set
        End Property
        Public Property MajorTickCount As Integer = 5
        Public Property MinorTickCount As Integer
        Public ReadOnly Property MajorTickmark As New Tickmark
        Public ReadOnly Property MinorTickmark As New Tickmark
        Public ReadOnly Property AppearanceTickmarkText As New BaseAppearance
        Public ReadOnly Property AppearanceScale As New BaseAppearance

        ' Where a value lies between the minimum (0) and the maximum (1).
        Friend Function Fraction(v As Single) As Single
            If mMax = mMin Then Return 0
            Return Math.Max(0, Math.Min(1, (v - mMin) / (mMax - mMin)))
        End Function

        Friend Function TickText(v As Single) As String
            Try
                Return String.Format(MajorTickmark.FormatString, v)
            Catch ex As FormatException
                Return v.ToString()
            End Try
        End Function
    End Class

    Public Class LinearScale
        Inherits ScaleBase
        Public Property StartPoint As PointF2D
        Public Property EndPoint As PointF2D
    End Class

    Public Class ArcScale
        Inherits ScaleBase
        Public Property Center As PointF2D
        Public Property StartAngle As Single = -240
        Public Property EndAngle As Single = 60
        Public Property RadiusX As Single = 100
        Public Property RadiusY As Single = 100
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win

    Public Class GaugeItems(Of T As GaugeItem)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Private ReadOnly mOwner As GaugeBase
        Friend Sub New(owner As GaugeBase)
            mOwner = owner
        End Sub
        Public Sub AddRange(items As T())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            item.Gauge = mOwner : mOwner.Changed()
        End Sub
    End Class

    Public MustInherit Class GaugeBase
        Implements IGauge, ISupportInitialize
        Friend Control As GaugeControl
        Public Property Name As String = ""
        Public Property Bounds As Rectangle

        Friend Sub Changed()
            If Control IsNot Nothing Then Control.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(g As Graphics, r As Rectangle, font As Font)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GaugeCollection
        Inherits System.Collections.ObjectModel.Collection(Of IGauge)
        Private ReadOnly mOwner As GaugeControl
        Friend Sub New(owner As GaugeControl)
            mOwner = owner
        End Sub
        Public Sub AddRange(items As IGauge())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As IGauge)
            MyBase.InsertItem(index, item)
            Dim g = TryCast(item, GaugeBase)
            If g IsNot Nothing Then g.Control = mOwner
            mOwner.Invalidate()
        End Sub
    End Class

    Public Class GaugeControl
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Gauges = New GaugeCollection(Me)
        End Sub

        Public ReadOnly Property Gauges As GaugeCollection
        Public Property AutoLayout As Boolean = True
        Public Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For Each g In Gauges.OfType(Of GaugeBase)()
                Dim r = If(AutoLayout OrElse g.Bounds.IsEmpty, ClientRectangle, g.Bounds)
                If Gauges.Count > 1 AndAlso AutoLayout Then r = New Rectangle(Width * Gauges.IndexOf(g) \ Gauges.Count, 0, Width \ Gauges.Count, Height)
                g.Draw(e.Graphics, r, Font)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

End Namespace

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
