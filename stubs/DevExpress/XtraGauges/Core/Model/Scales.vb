' Stand-in for the DevExpress control library: DevExpress.XtraGauges.Core.Model (scales, tick marks and the
' shape kinds of gauge parts; a scale keeps its range and value).
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Drawing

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
        ''' <summary>
        ''' BeginInit and EndInit are empty in this stub, so every change made between them redraws
        ''' the control at once. The DevExpress items hold their updates until EndInit.
        ''' </summary>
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
