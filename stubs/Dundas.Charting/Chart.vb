' Stand-in for Dundas Chart for Windows Forms (Dundas.Charting.WinControl). A plain control that
' holds its titles, chart areas, legends and series; DataBind fills each series' points from the
' data source's rows (ValueMemberX, ValueMembersY), and the chart is drawn simply: titles, axes,
' lines (Line, Spline), columns (Bar) or a pie, with values as labels and an optional legend.
' Designer styling (gradients, border skin, 3D, palette, dash styles) is held but not drawn.
Imports System.Drawing.Printing

Namespace Dundas.Charting.WinControl

    Public Enum SeriesChartType
        Line
        Spline
        Bar
        Pie
    End Enum

    Public Enum ChartValueTypes
        [Double]
    End Enum

    Public Enum GradientType
        Center
        DiagonalLeft
        DiagonalRight
    End Enum

    Public Enum LightStyle
        Realistic
    End Enum

    Public Enum TickMarkStyle
        None
    End Enum

    Public Enum ChartDashStyle
        Solid
        Dash
        Dot
    End Enum

    Public Enum LegendDocking
        Top
    End Enum

    Public Enum ChartColorPalette
        SemiTransparent
    End Enum

    Public Enum BorderSkinStyle
        Emboss
    End Enum

    Public Class Chart
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Titles As New List(Of Title)
        Public ReadOnly Property BorderSkin As New BorderSkinAttributes
        Public ReadOnly Property Printing As PrintingManager
        Public Property DataSource As Object
        Public Property BackGradientEndColor As Color
        Public Property BackGradientType As GradientType
        Public Property BorderLineColor As Color
        Public Property Palette As ChartColorPalette

        Public Sub New()
            Printing = New PrintingManager(Me)
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' Takes the rows of the data source (a DataSet's first table, a DataTable or a DataView).
        Public Sub DataBind()
            Dim source As Object = DataSource
            If TypeOf source Is DataSet Then source = CType(source, DataSet).Tables(0)
            If TypeOf source Is DataTable Then source = CType(source, DataTable).DefaultView
            Dim view As DataView = CType(source, DataView)
            For Each s As Series In Series
                s.Points.Clear()
                ' Only the first name in ValueMembersY is read, so each point gets a single Y
                ' value. Dundas binds every listed member, one Y value each, up to
                ' YValuesPerPoint.
                Dim yName As String = Split(s.ValueMembersY, ",")(0).Trim()
                For Each row As DataRowView In view
                    Dim y As Object = row(yName)
                    s.Points.Add(New KeyValuePair(Of String, Double)(If(s.ValueMemberX = "", "", row(s.ValueMemberX).ToString()), If(IsDBNull(y), 0, CDbl(y))))
                Next
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        Friend Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
            Dim colours() As Color = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.Teal, Color.Chocolate, Color.SlateGray}
            g.FillRectangle(New SolidBrush(BackColor), bounds)
            Dim area As RectangleF = New RectangleF(bounds.X + 50, bounds.Y + 10, bounds.Width - 60, bounds.Height - 45)
            For Each t As Title In Titles
                If t.Text <> "" Then
                    Dim f As Font = If(t.Font, Font)
                    g.DrawString(t.Text, f, New SolidBrush(t.Color), New RectangleF(bounds.X, area.Y, bounds.Width, f.Height), New StringFormat With {.Alignment = StringAlignment.Center})
                    area.Y += f.Height : area.Height -= f.Height
                End If
            Next
            Dim shown As New List(Of Series)
            For Each s As Series In Series
                If s.Points.Count > 0 Then shown.Add(s)
            Next
            If Legends.Count > 0 AndAlso Legends(0).Enabled AndAlso shown.Count > 0 Then
                Dim x As Single = area.X
                For i As Integer = 0 To shown.Count - 1
                    If shown(i).ShowInLegend Then
                        g.FillRectangle(New SolidBrush(colours(i Mod colours.Length)), x, area.Y, 10, 10)
                        g.DrawString(shown(i).Name, Font, Brushes.Black, x + 12, area.Y - 2)
                        x += 20 + g.MeasureString(shown(i).Name, Font).Width
                    End If
                Next
                area.Y += Font.Height + 4 : area.Height -= Font.Height + 4
            End If
            If shown.Count = 0 OrElse area.Width < 10 OrElse area.Height < 10 Then Return
            If shown(0).Type = SeriesChartType.Pie Then
                Dim total As Double = 0, angle As Single = 0
                For Each p As KeyValuePair(Of String, Double) In shown(0).Points
                    total += Math.Abs(p.Value)
                Next
                Dim side As Single = Math.Min(area.Width, area.Height)
                Dim pie As New RectangleF(area.X + (area.Width - side) / 2, area.Y, side, side)
                For i As Integer = 0 To shown(0).Points.Count - 1
                    Dim sweep As Single = If(total = 0, 0, CSng(360 * Math.Abs(shown(0).Points(i).Value) / total))
                    g.FillPie(New SolidBrush(colours(i Mod colours.Length)), pie.X, pie.Y, pie.Width, pie.Height, angle, sweep)
                    Dim mid As Double = (angle + sweep / 2) * Math.PI / 180
                    g.DrawString(shown(0).Points(i).Key & If(shown(0).ShowLabelAsValue, " " & shown(0).Points(i).Value, ""), Font, Brushes.Black, CSng(pie.X + side / 2 + Math.Cos(mid) * side / 3), CSng(pie.Y + side / 2 + Math.Sin(mid) * side / 3))
                    angle += sweep
                Next
                Return
            End If
            Dim top As Double = 0, low As Double = 0, count As Integer = 0
            For Each s As Series In shown
                count = Math.Max(count, s.Points.Count)
                For Each p As KeyValuePair(Of String, Double) In s.Points
                    top = Math.Max(top, p.Value) : low = Math.Min(low, p.Value)
                Next
            Next
            If top = low Then top = low + 1
            Dim axes As ChartArea = If(ChartAreas.Count > 0, ChartAreas(0), Nothing)
            g.DrawLine(Pens.Black, area.Left, area.Top, area.Left, area.Bottom)
            g.DrawLine(Pens.Black, area.Left, area.Bottom, area.Right, area.Bottom)
            g.DrawString(top.ToString("0.##"), Font, Brushes.Black, bounds.X + 2, area.Top)
            g.DrawString(low.ToString("0.##"), Font, Brushes.Black, bounds.X + 2, area.Bottom - Font.Height)
            If axes IsNot Nothing AndAlso axes.AxisY.Title <> "" Then g.DrawString(axes.AxisY.Title, Font, Brushes.Black, area.Left + 4, area.Top)
            If axes IsNot Nothing AndAlso axes.AxisX.Title <> "" Then g.DrawString(axes.AxisX.Title, Font, Brushes.Black, area.Right - g.MeasureString(axes.AxisX.Title, Font).Width, area.Bottom + Font.Height)
            Dim slot As Single = area.Width / count
            For i As Integer = 0 To count - 1
                If shown(0).Points.Count > i Then g.DrawString(shown(0).Points(i).Key, Font, Brushes.Black, area.Left + slot * i, area.Bottom + 2)
            Next
            For k As Integer = 0 To shown.Count - 1
                Dim s As Series = shown(k)
                Dim colour As Color = colours(k Mod colours.Length)
                Dim pts As New List(Of PointF)
                For i As Integer = 0 To s.Points.Count - 1
                    Dim y As Single = CSng(area.Bottom - (s.Points(i).Value - low) / (top - low) * area.Height)
                    ' Bar is drawn here as vertical columns side by side in each slot. In Dundas,
                    ' Bar draws horizontal bars and Column draws vertical ones.
                    If s.Type = SeriesChartType.Bar Then
                        Dim w As Single = slot / (shown.Count + 1)
                        Dim zero As Single = CSng(area.Bottom - (0 - low) / (top - low) * area.Height)
                        g.FillRectangle(New SolidBrush(colour), area.Left + slot * i + w * (k + 0.5F), Math.Min(y, zero), w, Math.Abs(zero - y))
                    End If
                    pts.Add(New PointF(area.Left + slot * (i + 0.5F), y))
                    If s.ShowLabelAsValue Then g.DrawString(s.Points(i).Value.ToString("0.##"), Font, Brushes.Black, pts(i).X, y - Font.Height)
                Next
                If s.Type <> SeriesChartType.Bar AndAlso pts.Count > 1 Then
                    Using pen As New Pen(colour, 2)
                        If s.Type = SeriesChartType.Spline Then g.DrawCurve(pen, pts.ToArray()) Else g.DrawLines(pen, pts.ToArray())
                    End Using
                End If
            Next
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits List(Of Series)

        Public Overloads Sub Add(ByVal item As Series)
            MyBase.Add(item)
        End Sub

        Public Overloads Function Add(ByVal name As String) As Series
            Dim s As New Series With {.Name = name}
            MyBase.Add(s)
            Return s
        End Function
    End Class

    Public Class Series
        ''' <summary>
        ''' Points here is a Friend list of label and value pairs that only DataBind fills. In
        ''' Dundas, Series.Points is a public DataPointCollection of DataPoint objects that code can
        ''' add to directly.
        ''' </summary>
        Friend ReadOnly Points As New List(Of KeyValuePair(Of String, Double))
        Public Property Name As String = ""
        Public Property Type As SeriesChartType
        Public Property ValueMemberX As String = ""
        Public Property ValueMembersY As String = ""
        Public Property ShowLabelAsValue As Boolean
        Public Property ShowInLegend As Boolean = True
        Public Property LabelBackColor As Color
        Public Property LabelBorderColor As Color
        Public Property BorderColor As Color
        Public Property BorderWidth As Integer = 1
        Public Property ChartArea As String = ""
        Public Property CustomAttributes As String = ""
        Public Property Font As Font
        Public Property MarkerBorderColor As Color
        Public Property ShadowOffset As Integer
        Public Property XValueType As ChartValueTypes
        Public Property YValueType As ChartValueTypes
        Public Property YValuesPerPoint As Integer = 1

        ' The designer gives the chart type by name; names this stand-in does not draw keep Line.
        Public Property ChartType As String
            Get
                Return Type.ToString()
            End Get
            Set(ByVal value As String)
                Dim t As SeriesChartType
                If [Enum].TryParse(value, True, t) Then Type = t
            End Set
        End Property
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY2 As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property BorderStyle As ChartDashStyle
        Public Property ShadowOffset As Integer
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property Clustered As Boolean
        Public Property Light As LightStyle
        Public Property RightAngleAxes As Boolean = True
        Public Property WallWidth As Integer
        Public Property XAngle As Integer
        Public Property YAngle As Integer
    End Class

    Public Class Axis
        Public Property Title As String = ""
        Public Property TitleFont As Font
        Public Property LineColor As Color
        ''' <summary>
        ''' StartFromZero is held but ignored: Draw always starts both the top and low bounds at 0,
        ''' so zero is always inside the value range. In Dundas, setting it to False lets the axis
        ''' begin near the smallest value.
        ''' </summary>
        Public Property StartFromZero As Boolean = True
        Public Property Margin As Boolean = True
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property LabelStyle As New LabelStyle
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineColor As Color
        Public Property LineStyle As ChartDashStyle
    End Class

    Public Class TickMark
        Public Property Style As TickMarkStyle
        Public Property LineColor As Color
    End Class

    Public Class LabelStyle
        ''' <summary>
        ''' Format is held but never applied. Axis and point labels are always written with "0.##"
        ''' here, whereas Dundas formats axis labels with this string.
        ''' </summary>
        Public Property Format As String = ""
    End Class

    Public Class Legend
        Public Property Name As String = ""
        Public Property Enabled As Boolean = True
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property Docking As LegendDocking
        Public Property ShadowOffset As Integer
    End Class

    Public Class Title
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Font As Font
        Public Property Color As Color = Color.Black
    End Class

    Public Class BorderSkinAttributes
        Public Property FrameBackColor As Color
        Public Property FrameBackGradientEndColor As Color
        Public Property FrameBackGradientType As GradientType
        Public Property PageColor As Color
        Public Property SkinStyle As BorderSkinStyle
    End Class

    ' Prints the chart as drawn on screen, scaled to the page's margins.
    Public Class PrintingManager
        Private ReadOnly chart As Chart

        Friend Sub New(ByVal owner As Chart)
            chart = owner
        End Sub

        Public Sub Print(ByVal showPrintDialog As Boolean)
            Using doc As New PrintDocument()
                AddHandler doc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs) chart.Draw(e.Graphics, e.MarginBounds)
                If showPrintDialog Then
                    Using dlg As New PrintDialog With {.Document = doc}
                        If dlg.ShowDialog() <> DialogResult.OK Then Return
                    End Using
                End If
                doc.Print()
            End Using
        End Sub
    End Class
End Namespace
