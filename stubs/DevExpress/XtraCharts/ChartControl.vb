' Stand-in for the DevExpress control library: DevExpress.XtraCharts (a chart control that holds its
' series, points, titles and axis settings and draws them simply: bars, lines, areas, points or a pie).
Namespace DevExpress.XtraCharts

    Public Enum ViewType
        Bar
        StackedBar
        ManhattanBar
        Point
        Line
        StepLine
        Spline
        Area
        StackedArea
        SplineArea
        StackedSplineArea
        FullStackedSplineArea
        Pie
        PolarArea
        PolarLine
        PolarPoint
        RadarArea
        RadarLine
        RadarPoint
        Bar3D
        StackedBar3D
        Line3D
        StepLine3D
        Spline3D
        Area3D
        StackedArea3D
        SplineArea3D
        StackedSplineArea3D
        FullStackedSplineArea3D
    End Enum

    Public Enum ScaleType
        Qualitative
        Numerical
        DateTime
    End Enum

    Public Enum NumericFormat
        General
        Number
    End Enum

    Public Enum FillMode
        Empty
        Solid
    End Enum

    Public Enum DashStyle
        Solid
        Dash
    End Enum

    Public Enum PaletteScaleMode
        Repeat
    End Enum

    Public Class SeriesPoint
        Public Sub New(argument As Object, values As Double())
            Me.Argument = argument : Me.Values = values
        End Sub
        Public Sub New(argument As Object, value As Object)
            Me.New(argument, New Double() {If(value Is Nothing OrElse IsDBNull(value), 0, CDbl(value))})
        End Sub
        Public ReadOnly Property Argument As Object
        Public ReadOnly Property Values As Double()
        Friend ReadOnly Property Value As Double
            Get
                Return If(Values Is Nothing OrElse Values.Length = 0, 0, Values(0))
            End Get
        End Property
        Friend ReadOnly Property ArgumentText As String
            Get
                If TypeOf Argument Is Date Then Return CDate(Argument).ToShortDateString()
                Return If(Argument, "").ToString()
            End Get
        End Property
    End Class

    Public Class SeriesPointCollection
        Inherits List(Of SeriesPoint)
    End Class

    Public Class NumericOptions
        Public Property Format As NumericFormat
        Public Property Precision As Integer = 2
    End Class

    Public Class PointOptions
        Public ReadOnly Property ArgumentNumericOptions As New NumericOptions
        Public ReadOnly Property ValueNumericOptions As New NumericOptions
    End Class

    ' Diagrams, series, their labels and views: the designer brackets their set-up with BeginInit/EndInit.
    Public Class ChartElement
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SeriesLabelBase
        Inherits ChartElement
        Public Property LineVisible As Boolean
        Public Property OverlappingOptionsTypeName As String = ""
    End Class
    Public Class SideBySideBarSeriesLabel
        Inherits SeriesLabelBase
    End Class
    Public Class PointSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Public Class FillStyle
        Public Property FillMode As FillMode
    End Class

    Public Class SeriesViewBase
        Inherits ChartElement
        Friend Overridable ReadOnly Property Kind As ViewType
            Get
                Return ViewType.Bar
            End Get
        End Property
    End Class
    Public Class SideBySideBarSeriesView
        Inherits SeriesViewBase
        Public ReadOnly Property FillStyle As New FillStyle
    End Class
    Public Class LineSeriesView
        Inherits SeriesViewBase
        Friend Overrides ReadOnly Property Kind As ViewType
            Get
                Return ViewType.Line
            End Get
        End Property
    End Class

    ' A series' looks (its template on the chart has the same).
    Public Class SeriesBase
        Inherits ChartElement
        Private mView As SeriesViewBase = New SideBySideBarSeriesView
        Public Property Label As SeriesLabelBase
        Public Property PointOptionsTypeName As String = ""
        Public Property View As SeriesViewBase
            Get
                Return mView
            End Get
            Set(value As SeriesViewBase)
                mView = If(value, New SideBySideBarSeriesView)
                Kind = mView.Kind
            End Set
        End Property
        Friend Property Kind As ViewType
    End Class

    Public Class Series
        Inherits SeriesBase

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Only Kind is set here, so View keeps its default side-by-side bar view object; in
        ''' DevExpress this constructor gives the series a view object of the named type.
        ''' </summary>
        Public Sub New(name As String, view As ViewType)
            Me.Name = name : Kind = view
        End Sub

        Public Property Name As String = ""
        Public Property Visible As Boolean = True
        Public Property ValueScaleType As ScaleType = ScaleType.Numerical
        Public Property ArgumentScaleType As ScaleType
        Public Property ArgumentDataMember As String = ""
        Public ReadOnly Property ValueDataMembers As New List(Of String)
        Public ReadOnly Property Points As New SeriesPointCollection
        Public ReadOnly Property PointOptions As New PointOptions

        ''' <summary>
        ''' Only Kind changes here and View keeps its old object, while DevExpress ChangeView puts a
        ''' new view of the given type into View.
        ''' </summary>
        Public Sub ChangeView(view As ViewType)
            Kind = view
        End Sub

        ' The series' points, or points read from the chart's data when the series has none.
        Friend Function ShownPoints(source As Object) As List(Of SeriesPoint)
            If Points.Count > 0 OrElse ArgumentDataMember = "" OrElse ValueDataMembers.Count = 0 Then Return Points
            Dim list As New List(Of SeriesPoint)
            ' Data binding reads only a DataView or DataTable here, so any other data source gives
            ' an empty list. DevExpress also binds to lists and binding sources. Only the first
            ' value data member is read.
            Dim view = TryCast(source, DataView)
            If view Is Nothing AndAlso TypeOf source Is DataTable Then view = DirectCast(source, DataTable).DefaultView
            If view Is Nothing OrElse Not view.Table.Columns.Contains(ArgumentDataMember) OrElse Not view.Table.Columns.Contains(ValueDataMembers(0)) Then Return list
            For Each r As DataRowView In view
                list.Add(New SeriesPoint(r(ArgumentDataMember), r(ValueDataMembers(0))))
            Next
            Return list
        End Function
    End Class

    Public Class SeriesCollection
        Inherits List(Of Series)
        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                Return Find(Function(s) s.Name = name)
            End Get
        End Property
    End Class

    Public Class ChartTitle
        Public Property Text As String = ""
        Public Property Font As Font = New Font("Tahoma", 12)
        Public Property Visible As Boolean = True
    End Class

    Public Class ChartTitleCollection
        Inherits List(Of ChartTitle)
    End Class

    Public Class Legend
        Public Property Visible As Boolean = True
    End Class

    Public Class PaletteEntry
        Public Sub New(color As Color, color2 As Color)
            Me.Color = color : Me.Color2 = color2
        End Sub
        Public Property Color As Color
        Public Property Color2 As Color
    End Class

    Public Class Palette
        Public Sub New(name As String, scaleMode As PaletteScaleMode, entries As PaletteEntry())
            Me.Name = name : Me.ScaleMode = scaleMode : Me.Entries = entries
        End Sub
        Public ReadOnly Property Name As String
        Public ReadOnly Property ScaleMode As PaletteScaleMode
        Public ReadOnly Property Entries As PaletteEntry()
    End Class

    Public Class PaletteRepository
        Inherits Dictionary(Of String, Palette)
    End Class

    Public Class ScrollingRange
        Public Property SideMarginsEnabled As Boolean = True
    End Class

    Public Class AxisRange
        Public Property SideMarginsEnabled As Boolean = True
        Public Property MaxValue As Double
        Public ReadOnly Property ScrollingRange As New ScrollingRange
    End Class

    Public Class AxisLabel
        Public Property Angle As Integer
    End Class

    Public Class LineStyle
        Public Property DashStyle As DashStyle
        Public Property Thickness As Integer = 1
    End Class

    Public Class ConstantLine
        Public Property AxisValue As Object
        Public Property LegendText As String = ""
        Public Property Color As Color = Color.Black
        Public Property Visible As Boolean = True
        Public ReadOnly Property LineStyle As New LineStyle
    End Class

    Public Class ConstantLineCollection
        Inherits List(Of ConstantLine)
    End Class

    Public Class Axis
        Public ReadOnly Property Range As New AxisRange
        Public ReadOnly Property Label As New AxisLabel
        Public ReadOnly Property ConstantLines As New ConstantLineCollection
        Public Property GridSpacing As Double
        Public Property Color As Color
        Public Property VisibleInPanesSerializable As String = ""
    End Class

    Public Class Diagram
        Inherits ChartElement
    End Class

    Public Class XYDiagram
        Inherits Diagram
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class ChartOptionsPrint
        Public Property SizeMode As DevExpress.XtraCharts.Printing.PrintSizeMode
    End Class

    Public Class ChartControl
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly DefaultColors As Color() = {Color.FromArgb(79, 129, 189), Color.FromArgb(192, 80, 77), Color.FromArgb(155, 187, 89),
            Color.FromArgb(128, 100, 162), Color.FromArgb(75, 172, 198), Color.FromArgb(247, 150, 70), Color.Gray}

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property SeriesTemplate As New SeriesBase
        Public ReadOnly Property Titles As New ChartTitleCollection
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property PaletteRepository As New PaletteRepository
        Public ReadOnly Property OptionsPrint As New ChartOptionsPrint
        Public Property Diagram As Diagram = New XYDiagram
        Public Property DataSource As Object
        Public Property PaletteName As String = ""
        Public Property AppearanceName As String = ""

        Public WriteOnly Property SeriesSerializable As Series()
            Set(value As Series())
                Series.Clear()
                If value IsNot Nothing Then Series.AddRange(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Private Function SeriesColor(i As Integer) As Color
            Dim p As Palette = Nothing
            ' Only palettes added to PaletteRepository are found by name here, and any other name
            ' falls back to DefaultColors. DevExpress also knows its built-in palettes by name.
            If PaletteRepository.TryGetValue(PaletteName, p) AndAlso p.Entries IsNot Nothing AndAlso p.Entries.Length > 0 Then Return p.Entries(i Mod p.Entries.Length).Color
            Return DefaultColors(i Mod DefaultColors.Length)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
            Dim area = ClientRectangle
            area.Inflate(-8, -8)
            For Each t In Titles.Where(Function(x) x.Visible AndAlso x.Text <> "")
                Dim h = CInt(g.MeasureString(t.Text, t.Font, area.Width).Height)
                Using fmt As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(t.Text, t.Font, Brushes.Black, New RectangleF(area.Left, area.Top, area.Width, h), fmt)
                End Using
                area = New Rectangle(area.Left, area.Top + h + 4, area.Width, area.Height - h - 4)
            Next
            Dim shown = Series.Where(Function(s) s.Visible).ToList()
            Dim pts = shown.Select(Function(s) s.ShownPoints(DataSource)).ToList()
            Dim xy = TryCast(Diagram, XYDiagram)
            If Legend.Visible AndAlso shown.Count > 0 Then
                Dim w = CInt(shown.Max(Function(s) g.MeasureString(s.Name, Font).Width)) + 24
                Dim lines = If(xy Is Nothing, New List(Of ConstantLine), xy.AxisY.ConstantLines.Where(Function(c) c.Visible AndAlso c.LegendText <> "").ToList())
                For i = 0 To shown.Count + lines.Count - 1
                    Dim y = area.Top + i * (Font.Height + 4)
                    Dim c = If(i < shown.Count, SeriesColor(Series.IndexOf(shown(i))), lines(i - shown.Count).Color)
                    Using b As New SolidBrush(c)
                        g.FillRectangle(b, area.Right - w, y + 2, 12, Font.Height - 4)
                    End Using
                    g.DrawString(If(i < shown.Count, shown(i).Name, lines(i - shown.Count).LegendText), Font, Brushes.Black, area.Right - w + 16, y)
                Next
                area.Width -= w + 8
            End If
            If shown.Count = 0 OrElse area.Width < 20 OrElse area.Height < 20 Then Return
            ' Only the first shown series chooses between a pie and the one flat plot. 3D, polar
            ' and radar kinds are drawn on that flat plot, while DevExpress draws them on their
            ' own 3D, polar or radar diagrams.
            If shown(0).Kind = ViewType.Pie Then
                DrawPie(g, area, pts(0))
            Else
                DrawXY(g, area, shown, pts, xy)
            End If
        End Sub

        Private Sub DrawPie(g As Graphics, area As Rectangle, points As List(Of SeriesPoint))
            Dim total = points.Sum(Function(p) Math.Abs(p.Value))
            If total = 0 Then Return
            Dim d = Math.Min(area.Width, area.Height), r As New Rectangle(area.Left + (area.Width - d) \ 2, area.Top + (area.Height - d) \ 2, d, d)
            Dim a = -90.0F
            For i = 0 To points.Count - 1
                Dim sweep = CSng(Math.Abs(points(i).Value) / total * 360)
                Using b As New SolidBrush(SeriesColor(i))
                    g.FillPie(b, r, a, sweep)
                End Using
                a += sweep
            Next
        End Sub

        ' Arguments become categories along the bottom; values run up from zero.
        Private Sub DrawXY(g As Graphics, area As Rectangle, shown As List(Of Series), pts As List(Of List(Of SeriesPoint)), xy As XYDiagram)
            ' ArgumentScaleType is not read. Numerical and date arguments are spaced evenly as
            ' text categories here, while DevExpress places them on a continuous scale.
            Dim cats As New List(Of String)
            For Each list In pts
                For Each p In list
                    If Not cats.Contains(p.ArgumentText) Then cats.Add(p.ArgumentText)
                Next
            Next
            Dim maxV = 0.0, minV = 0.0
            For Each list In pts
                For Each p In list
                    maxV = Math.Max(maxV, p.Value) : minV = Math.Min(minV, p.Value)
                Next
            Next
            If xy IsNot Nothing AndAlso xy.AxisY.Range.MaxValue > 0 Then maxV = xy.AxisY.Range.MaxValue
            If maxV = minV Then maxV = minV + 1
            Dim vertical = xy IsNot Nothing AndAlso Math.Abs(xy.AxisX.Label.Angle) >= 45
            Dim labelH = If(vertical, CInt(cats.Select(Function(c) g.MeasureString(c, Font).Width).DefaultIfEmpty(0).Max()) + 4, Font.Height + 4)
            Dim plot As New Rectangle(area.Left + 40, area.Top, area.Width - 44, area.Height - labelH)
            If plot.Width < 10 OrElse plot.Height < 10 OrElse cats.Count = 0 Then Return
            Dim yOf = Function(v As Double) CSng(plot.Bottom - (v - minV) / (maxV - minV) * plot.Height)
            Dim steps = If(xy IsNot Nothing AndAlso xy.AxisY.GridSpacing > 0, xy.AxisY.GridSpacing, (maxV - minV) / 5)
            Dim v0 = minV
            While v0 <= maxV + steps / 1000 AndAlso steps > 0
                Dim y = yOf(v0)
                g.DrawLine(Pens.Gainsboro, plot.Left, y, plot.Right, y)
                g.DrawString(v0.ToString("0.##"), Font, Brushes.Black, area.Left, Math.Max(area.Top, y - Font.Height / 2.0F))
                v0 += steps
            End While
            g.DrawRectangle(Pens.Gray, plot)
            Dim cw = plot.Width / CSng(cats.Count)
            Using fmt As New StringFormat With {.Alignment = StringAlignment.Center}
                For i = 0 To cats.Count - 1
                    If vertical Then
                        Dim st = g.Save()
                        g.TranslateTransform(plot.Left + cw * (i + 0.5F) - Font.Height / 2.0F, plot.Bottom + 2)
                        g.RotateTransform(90)
                        g.DrawString(cats(i), Font, Brushes.Black, 0, -Font.Height)
                        g.Restore(st)
                    Else
                        g.DrawString(cats(i), Font, Brushes.Black, New RectangleF(plot.Left + cw * i, plot.Bottom + 2, cw, Font.Height + 2), fmt)
                    End If
                Next
            End Using
            ' Stacked and full-stacked kinds are not stacked here. Bar kinds sit side by side in
            ' each category, and each area is filled from zero over the others, while DevExpress
            ' stacks them.
            Dim bars = shown.Where(Function(s) IsBar(s.Kind)).ToList()
            For si = 0 To shown.Count - 1
                Dim s = shown(si)
                Dim color = SeriesColor(Series.IndexOf(s))
                Dim xy0 = pts(si).Select(Function(p) New PointF(plot.Left + cw * (cats.IndexOf(p.ArgumentText) + 0.5F), yOf(p.Value))).ToArray()
                Using b As New SolidBrush(color), pen As New Pen(color, 2)
                    If IsBar(s.Kind) Then
                        Dim bw = cw * 0.8F / bars.Count, bi = bars.IndexOf(s)
                        For Each p In pts(si)
                            Dim x = plot.Left + cw * cats.IndexOf(p.ArgumentText) + cw * 0.1F + bw * bi
                            Dim y = yOf(p.Value), y0 = yOf(0)
                            g.FillRectangle(b, x, Math.Min(y, y0), Math.Max(1, bw - 1), Math.Abs(y0 - y))
                        Next
                    ElseIf s.Kind.ToString().Contains("Area") AndAlso xy0.Length > 1 Then
                        Dim poly = xy0.ToList()
                        poly.Add(New PointF(xy0.Last().X, yOf(0))) : poly.Insert(0, New PointF(xy0(0).X, yOf(0)))
                        Using fill As New SolidBrush(Color.FromArgb(160, color))
                            g.FillPolygon(fill, poly.ToArray())
                        End Using
                    ElseIf s.Kind.ToString().Contains("Point") OrElse xy0.Length = 1 Then
                        For Each p In xy0
                            g.FillEllipse(b, p.X - 3, p.Y - 3, 6, 6)
                        Next
                    Else
                        ' Spline and step-line kinds are joined by straight segments here, while
                        ' DevExpress draws curves and steps for them.
                        g.DrawLines(pen, xy0)
                    End If
                End Using
            Next
            If xy Is Nothing Then Return
            For Each c In xy.AxisY.ConstantLines.Where(Function(x) x.Visible AndAlso x.AxisValue IsNot Nothing AndAlso IsNumeric(x.AxisValue))
                Using pen As New Pen(c.Color, c.LineStyle.Thickness) With {.DashStyle = If(c.LineStyle.DashStyle = DashStyle.Dash, System.Drawing.Drawing2D.DashStyle.Dash, System.Drawing.Drawing2D.DashStyle.Solid)}
                    Dim y = yOf(CDbl(c.AxisValue))
                    g.DrawLine(pen, plot.Left, y, plot.Right, y)
                End Using
            Next
        End Sub

        Private Shared Function IsBar(kind As ViewType) As Boolean
            Return kind.ToString().Contains("Bar")
        End Function
    End Class

End Namespace
