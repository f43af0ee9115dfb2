' Stand-in for the DevExpress control library: DevExpress.XtraScheduler control (draws its storage's
' appointments as a day, week, month or timeline grid; a click selects, a double-click opens one).
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.Printing

Namespace DevExpress.XtraScheduler

    Public Enum SchedulerViewType
        Day
        Week
        WorkWeek
        Month
        Timeline
    End Enum

    Public Enum UsedAppointmentType
        All
        None
        Custom
    End Enum

    Public Enum AllowDisplayAppointmentForm
        Auto
        Always
        Never
    End Enum

    Public Enum AppointmentConflictsMode
        Allowed
        Forbidden
    End Enum

    Public Enum AppointmentContinueArrowDisplayType
        Auto
    End Enum

    Public Enum AppointmentStatusDisplayType
        Auto
        Never
    End Enum

    Public Enum AppointmentTimeDisplayType
        Auto
        Text
    End Enum

    Public Enum AppointmentTimeVisibility
        Auto
        Always
        Never
    End Enum

    Public Enum DragDropMode
        Standard
        Enabled
        Manual
    End Enum

    Public Enum NavigationButtonVisibility
        Auto
        Always
        Never
    End Enum

    Public Enum ResourceNavigatorVisibility
        Auto
        Always
    End Enum

    Public Enum SchedulerGroupType
        None
        Resource
    End Enum

    Public Class TimeRuler
        Public Property ShowMinutes As Boolean
    End Class

    Public Class TimeRulerCollection
        Inherits List(Of TimeRuler)
    End Class

    Public Class TimeScale
        Public Property Enabled As Boolean = True
        Public Property Width As Integer = 50
        Public Property DisplayFormat As String = ""
    End Class

    Public Class TimeScaleYear
        Inherits TimeScale
    End Class
    Public Class TimeScaleQuarter
        Inherits TimeScale
    End Class
    Public Class TimeScaleMonth
        Inherits TimeScale
    End Class
    Public Class TimeScaleWeek
        Inherits TimeScale
    End Class
    Public Class TimeScaleDay
        Inherits TimeScale
    End Class
    Public Class TimeScaleHour
        Inherits TimeScale
    End Class
    Public Class TimeScaleFixedInterval
        Inherits TimeScale
    End Class

    Public Class TimeScaleCollection
        Inherits List(Of TimeScale)
    End Class

    Public Class TimeOfDayInterval
        Public Property Start As TimeSpan
        Public Property [End] As TimeSpan = TimeSpan.FromHours(24)
    End Class

    Public Class TimeInterval
        Public Sub New(start As DateTime, [end] As DateTime)
            Me.Start = start : Me.End = [end]
        End Sub
        Public Property Start As DateTime
        Public Property [End] As DateTime
    End Class

    Public Class TimeIntervalCollection
        Inherits List(Of TimeInterval)
        Public ReadOnly Property Start As DateTime
            Get
                Return If(Count = 0, DateTime.Today, Me(0).Start)
            End Get
        End Property
        Public ReadOnly Property [End] As DateTime
            Get
                Return If(Count = 0, DateTime.Today, Me(Count - 1).End)
            End Get
        End Property
    End Class

    Public Class AppointmentDisplayOptions
        Public Property StartTimeVisibility As AppointmentTimeVisibility
        Public Property EndTimeVisibility As AppointmentTimeVisibility
        Public Property TimeDisplayType As AppointmentTimeDisplayType
        Public Property StatusDisplayType As AppointmentStatusDisplayType
        Public Property ContinueArrowDisplayType As AppointmentContinueArrowDisplayType
        Public Property AppointmentAutoHeight As Boolean
        Public Property ShowRecurrence As Boolean
    End Class

    Public Class SchedulerAppearance
        Public ReadOnly Property Appointment As New AppearanceObject
        Public ReadOnly Property HeaderCaption As New AppearanceObject
        Public ReadOnly Property HeaderCaptionLine As New AppearanceObject
    End Class

    Public Class SchedulerOptionsCustomization
        Public Property AllowAppointmentCopy As UsedAppointmentType
        Public Property AllowAppointmentCreate As UsedAppointmentType
        Public Property AllowAppointmentDelete As UsedAppointmentType
        Public Property AllowAppointmentDrag As UsedAppointmentType
        Public Property AllowAppointmentDragBetweenResources As UsedAppointmentType
        Public Property AllowAppointmentEdit As UsedAppointmentType
        Public Property AllowAppointmentResize As UsedAppointmentType
        Public Property AllowInplaceEditor As UsedAppointmentType
        Public Property AllowAppointmentMultiSelect As Boolean = True
        Public Property AllowAppointmentConflicts As AppointmentConflictsMode
        Public Property AllowDisplayAppointmentForm As AllowDisplayAppointmentForm
    End Class

    Public Class SchedulerOptionsBehavior
        Public Property ShowRemindersForm As Boolean = True
    End Class

    Public Class SchedulerOptionsPrint
        Public Property PrintStyle As SchedulerPrintStyleKind
    End Class

    Public Class ResourceNavigator
        Public Property Visibility As ResourceNavigatorVisibility
    End Class

    Public Class SchedulerViewBase
        Friend ReadOnly Owner As SchedulerControl
        Friend ReadOnly Type As SchedulerViewType
        Private mEnabled As Boolean = True

        Friend Sub New(owner As SchedulerControl, type As SchedulerViewType)
            Me.Owner = owner : Me.Type = type
        End Sub

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(value As Boolean)
                mEnabled = value : Owner.Invalidate()
            End Set
        End Property
        Public Property MenuCaption As String = ""
        Public Property NavigationButtonVisibility As NavigationButtonVisibility
        Public ReadOnly Property AppointmentDisplayOptions As New AppointmentDisplayOptions
        Public ReadOnly Property Appearance As New SchedulerAppearance

        ' One interval a day, or one a week for the month view.
        Public Function GetVisibleIntervals() As TimeIntervalCollection
            Dim cols As Integer, days = Owner.VisibleDays(Type, cols)
            Dim list As New TimeIntervalCollection
            Dim [step] = If(Type = SchedulerViewType.Month, cols, 1)
            For i = 0 To days.Count - 1 Step [step]
                list.Add(New TimeInterval(days(i), days(Math.Min(i + [step], days.Count) - 1).AddDays(1)))
            Next
            Return list
        End Function

        Public Sub SelectAppointment(apt As Appointment)
            Owner.SelectOnly(apt)
        End Sub
    End Class

    Public Class DayView
        Inherits SchedulerViewBase
        Friend Sub New(owner As SchedulerControl, Optional type As SchedulerViewType = SchedulerViewType.Day)
            MyBase.New(owner, type)
        End Sub
        Public ReadOnly Property TimeRulers As New TimeRulerCollection
        Public Property TimeScale As TimeSpan = TimeSpan.FromMinutes(30)
        Public ReadOnly Property WorkTime As New TimeOfDayInterval With {.Start = TimeSpan.FromHours(9), .End = TimeSpan.FromHours(18)}
        Public ReadOnly Property VisibleTime As New TimeOfDayInterval
        Public Property ShowWorkTimeOnly As Boolean
        Public Property ShowAllDayArea As Boolean = True
        Public Property DayCount As Integer = 1
    End Class

    Public Class WorkWeekView
        Inherits DayView
        Friend Sub New(owner As SchedulerControl)
            MyBase.New(owner, SchedulerViewType.WorkWeek)
        End Sub
        Public Property ShowFullWeek As Boolean
    End Class

    Public Class WeekView
        Inherits SchedulerViewBase
        Friend Sub New(owner As SchedulerControl)
            MyBase.New(owner, SchedulerViewType.Week)
        End Sub
    End Class

    Public Class MonthView
        Inherits SchedulerViewBase
        Private mWeeks As Integer = 5, mWeekend As Boolean = True
        Friend Sub New(owner As SchedulerControl)
            MyBase.New(owner, SchedulerViewType.Month)
        End Sub
        Public Property WeekCount As Integer
            Get
                Return mWeeks
            End Get
            Set(value As Integer)
                mWeeks = Math.Max(1, value) : Owner.Invalidate()
            End Set
        End Property
        Public Property ShowWeekend As Boolean
            Get
                Return mWeekend
            End Get
            Set(value As Boolean)
                mWeekend = value : Owner.Invalidate()
            End Set
        End Property
        Public Property CompressWeekend As Boolean = True
        Public Property ShowMoreButtons As Boolean = True
    End Class

    Public Class TimelineView
        Inherits SchedulerViewBase
        Friend Sub New(owner As SchedulerControl)
            MyBase.New(owner, SchedulerViewType.Timeline)
        End Sub
        Public ReadOnly Property Scales As New TimeScaleCollection
    End Class

    Public Class SchedulerViewRepository
        Friend Sub New(owner As SchedulerControl)
            DayView = New DayView(owner) : WorkWeekView = New WorkWeekView(owner) : WeekView = New WeekView(owner)
            MonthView = New MonthView(owner) : TimelineView = New TimelineView(owner)
        End Sub
        Public ReadOnly Property DayView As DayView
        Public ReadOnly Property WorkWeekView As WorkWeekView
        Public ReadOnly Property WeekView As WeekView
        Public ReadOnly Property MonthView As MonthView
        Public ReadOnly Property TimelineView As TimelineView

        Friend Function ByType(type As SchedulerViewType) As SchedulerViewBase
            Select Case type
                Case SchedulerViewType.WorkWeek : Return WorkWeekView
                Case SchedulerViewType.Week : Return WeekView
                Case SchedulerViewType.Month : Return MonthView
                Case SchedulerViewType.Timeline : Return TimelineView
                Case Else : Return DayView
            End Select
        End Function
    End Class

    Public Class AppointmentFormEventArgs
        Inherits EventArgs
        Public Sub New(apt As Appointment)
            Appointment = apt
        End Sub
        Public ReadOnly Property Appointment As Appointment
        Public Property Handled As Boolean
    End Class

    Public Class AppointmentImagesEventArgs
        Inherits EventArgs
        Public Sub New(apt As Appointment)
            Appointment = apt
        End Sub
        Public ReadOnly Property Appointment As Appointment
        Public ReadOnly Property ImageInfoList As New AppointmentImageInfoCollection
    End Class

    Public Class AppointmentDragEventArgs
        Inherits EventArgs
    End Class

    Public Class CustomDrawObjectEventArgs
        Inherits EventArgs
        Public Sub New(info As Object, bounds As Rectangle, cache As DevExpress.Utils.Drawing.GraphicsCache)
            ObjectInfo = info : Me.Bounds = bounds : Me.Cache = cache
        End Sub
        Public ReadOnly Property ObjectInfo As Object
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Cache As DevExpress.Utils.Drawing.GraphicsCache
        Public ReadOnly Property Graphics As Graphics
            Get
                Return Cache.Graphics
            End Get
        End Property
        Public Property Handled As Boolean
        Friend DefaultDraw As Action

        ' Draws the object as the control would, then counts it as handled.
        Public Sub DrawDefault()
            If DefaultDraw IsNot Nothing Then DefaultDraw()
            Handled = True
        End Sub
    End Class

    Public Class SchedulerControl
        Inherits Control
        Implements ISupportInitialize

        Private mStorage As SchedulerStorage
        Private mStart As DateTime = DateTime.Today
        Private mViewType As SchedulerViewType = SchedulerViewType.Day
        Private mBorder As DevExpress.XtraEditors.Controls.BorderStyles
        Private ReadOnly mViews As SchedulerViewRepository
        Private ReadOnly mSelected As New AppointmentCollection
        Private ReadOnly mHits As New List(Of KeyValuePair(Of Rectangle, Appointment))

        Public Event EditAppointmentFormShowing(sender As Object, e As AppointmentFormEventArgs)
        Public Event CustomDrawDayHeader(sender As Object, e As CustomDrawObjectEventArgs)
        Public Event InitAppointmentImages(sender As Object, e As AppointmentImagesEventArgs)
        Public Event AppointmentDrag(sender As Object, e As AppointmentDragEventArgs)
        Public Event SelectionChanged As EventHandler
        Public Event VisibleIntervalChanged As EventHandler

        Public Sub New()
            mViews = New SchedulerViewRepository(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Views As SchedulerViewRepository
            Get
                Return mViews
            End Get
        End Property
        Public ReadOnly Property DayView As DayView
            Get
                Return mViews.DayView
            End Get
        End Property
        Public ReadOnly Property MonthView As MonthView
            Get
                Return mViews.MonthView
            End Get
        End Property
        Public ReadOnly Property TimelineView As TimelineView
            Get
                Return mViews.TimelineView
            End Get
        End Property
        Public ReadOnly Property ActiveView As SchedulerViewBase
            Get
                Return mViews.ByType(mViewType)
            End Get
        End Property

        Public ReadOnly Property Appearance As New SchedulerAppearance
        Public ReadOnly Property OptionsCustomization As New SchedulerOptionsCustomization
        Public ReadOnly Property OptionsBehavior As New SchedulerOptionsBehavior
        Public ReadOnly Property OptionsPrint As New SchedulerOptionsPrint
        Public ReadOnly Property ResourceNavigator As New ResourceNavigator
        Public ReadOnly Property PrintStyles As New SchedulerPrintStyleCollection
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Property DragDropMode As DragDropMode
        Public Property MenuManager As Object

        Public Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return mBorder
            End Get
            Set(value As DevExpress.XtraEditors.Controls.BorderStyles)
                mBorder = value : Invalidate()
            End Set
        End Property

        Public Property Storage As SchedulerStorage
            Get
                Return mStorage
            End Get
            Set(value As SchedulerStorage)
                If mStorage IsNot Nothing Then RemoveHandler mStorage.Changed, AddressOf StorageChanged
                mStorage = value
                If mStorage IsNot Nothing Then AddHandler mStorage.Changed, AddressOf StorageChanged
                StorageChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Start As DateTime
            Get
                Return mStart
            End Get
            Set(value As DateTime)
                If value.Date = mStart Then Return
                mStart = value.Date : Invalidate()
                RaiseEvent VisibleIntervalChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ActiveViewType As SchedulerViewType
            Get
                Return mViewType
            End Get
            Set(value As SchedulerViewType)
                If value = mViewType Then Return
                mViewType = value : Invalidate()
                RaiseEvent VisibleIntervalChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property SelectedAppointments As AppointmentCollection
            Get
                Return mSelected
            End Get
        End Property

        Public Sub GoToDate([date] As DateTime)
            Start = [date]
        End Sub

        Public Sub Print(style As SchedulerPrintStyle)
            DevExpress.XtraPrinting.PrintJob.Print(MakePages(style))
        End Sub

        Public Sub ShowPrintPreview(style As SchedulerPrintStyle)
            DevExpress.XtraPrinting.PrintJob.Preview(MakePages(style), FindForm())
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Friend Sub SelectOnly(apt As Appointment)
            mSelected.Clear()
            If apt IsNot Nothing Then mSelected.Add(apt)
            Invalidate()
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub StorageChanged(sender As Object, e As EventArgs)
            If mSelected.RemoveAll(Function(a) mStorage Is Nothing OrElse a.Owner IsNot mStorage.Appointments) > 0 Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            Invalidate()
        End Sub

        ' The days a view shows and how many of them make one row.
        Friend Function VisibleDays(type As SchedulerViewType, ByRef cols As Integer) As List(Of Date)
            Dim days As New List(Of Date), d0 = mStart.Date
            ' Weeks here always start on Monday. The DevExpress scheduler takes the first day of
            ' the week from its options, which by default follow the system culture.
            Dim monday = d0.AddDays(-((CInt(d0.DayOfWeek) + 6) Mod 7))
            Select Case type
                Case SchedulerViewType.Day
                    For i = 0 To Math.Max(1, mViews.DayView.DayCount) - 1 : days.Add(d0.AddDays(i)) : Next
                Case SchedulerViewType.WorkWeek
                    For i = 0 To If(mViews.WorkWeekView.ShowFullWeek, 6, 4) : days.Add(monday.AddDays(i)) : Next
                Case SchedulerViewType.Week
                    For i = 0 To 6 : days.Add(monday.AddDays(i)) : Next
                Case SchedulerViewType.Month
                    For i = 0 To mViews.MonthView.WeekCount * 7 - 1
                        Dim d = monday.AddDays(i)
                        If mViews.MonthView.ShowWeekend OrElse (d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday) Then days.Add(d)
                    Next
                    cols = If(mViews.MonthView.ShowWeekend, 7, 5)
                    Return days
                Case Else
                    ' The timeline here always shows 14 days in one row, starting at Start, and
                    ' never reads TimelineView.Scales. The DevExpress timeline lays out its
                    ' columns by its time scales.
                    For i = 0 To 13 : days.Add(d0.AddDays(i)) : Next
            End Select
            cols = days.Count
            Return days
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            mHits.Clear()
            Dim area = ClientRectangle
            If mBorder <> DevExpress.XtraEditors.Controls.BorderStyles.NoBorder Then area.Inflate(-1, -1)
            Render(e.Graphics, area, mViewType, Font, mHits)
            If mBorder <> DevExpress.XtraEditors.Controls.BorderStyles.NoBorder Then e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
        End Sub

        ' Draws the grid of days with each day's appointments listed in it.
        Private Sub Render(g As Graphics, area As Rectangle, type As SchedulerViewType, f As Font, hits As List(Of KeyValuePair(Of Rectangle, Appointment)))
            Dim cols As Integer, days = VisibleDays(type, cols)
            Dim rows = Math.Max(1, (days.Count + cols - 1) \ cols)
            Dim lineH = f.Height + 4, headH = f.Height + 6, top = area.Top
            g.FillRectangle(Brushes.White, area)
            Using center As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoWrap}
                If type = SchedulerViewType.Month Then
                    For c = 0 To Math.Min(cols, days.Count) - 1
                        Dim r As New Rectangle(area.Left + area.Width * c \ cols, top, area.Width * (c + 1) \ cols - area.Width * c \ cols, headH)
                        g.FillRectangle(SystemBrushes.Control, r) : g.DrawRectangle(Pens.Silver, r)
                        g.DrawString(days(c).ToString("dddd"), f, Brushes.Black, r, center)
                    Next
                    top += headH
                End If
                Dim cellH = Math.Max(headH, (area.Bottom - top) \ rows)
                Dim apts As New List(Of Appointment)
                If mStorage IsNot Nothing Then apts.AddRange(mStorage.Appointments.Items.OrderBy(Function(a) a.Start))
                Dim opts = mViews.ByType(type).AppointmentDisplayOptions
                ' A day view lists only what falls in its visible (or working) hours.
                Dim dv = TryCast(mViews.ByType(type), DayView)
                If dv IsNot Nothing Then
                    Dim span = If(dv.ShowWorkTimeOnly, dv.WorkTime, dv.VisibleTime)
                    apts.RemoveAll(Function(a) Not (a.AllDay OrElse a.End.Date > a.Start.Date OrElse (a.Start.TimeOfDay < span.End AndAlso a.End.TimeOfDay >= span.Start)))
                End If
                For i = 0 To days.Count - 1
                    Dim c = i Mod cols, rw = i \ cols
                    Dim cell As New Rectangle(area.Left + area.Width * c \ cols, top + cellH * rw, area.Width * (c + 1) \ cols - area.Width * c \ cols, cellH)
                    g.DrawRectangle(Pens.Silver, cell)
                    Dim caption = If(type = SchedulerViewType.Month, days(i).ToString(If(days(i).Day = 1 OrElse i = 0, "d MMM", "dd")), days(i).ToString("dd MMMM"))
                    DrawHeader(g, New Rectangle(cell.Left, cell.Top, cell.Width, headH), caption, f, center)
                    Dim y = cell.Top + headH
                    ' Each day is one cell that lists its appointments from top to bottom by start
                    ' time. The day and work-week views here have no time ruler or time-slot rows,
                    ' unlike the DevExpress day view, which places appointments by their times.
                    For Each a In apts.Where(Function(x) x.OnDay(days(i)))
                        If y + lineH > cell.Bottom Then
                            g.DrawString("...", f, Brushes.Black, cell.Right - 16, cell.Bottom - f.Height)
                            Exit For
                        End If
                        Dim r As New Rectangle(cell.Left + 2, y + 1, cell.Width - 4, lineH - 2)
                        Dim text = ""
                        If Not a.AllDay AndAlso opts.StartTimeVisibility <> AppointmentTimeVisibility.Never Then text = a.Start.ToString("HH:mm")
                        If Not a.AllDay AndAlso type <> SchedulerViewType.Month AndAlso opts.EndTimeVisibility <> AppointmentTimeVisibility.Never Then text &= "-" & a.End.ToString("HH:mm")
                        text = (text & " " & a.Subject).Trim()
                        DrawAppointment(g, r, a, text, f)
                        If hits IsNot Nothing Then hits.Add(New KeyValuePair(Of Rectangle, Appointment)(r, a))
                        y += lineH
                    Next
                Next
            End Using
        End Sub

        Private Sub DrawHeader(g As Graphics, r As Rectangle, caption As String, f As Font, fmt As StringFormat)
            g.FillRectangle(SystemBrushes.Control, r) : g.DrawRectangle(Pens.Silver, r)
            Dim header As New DayHeader With {.Caption = caption, .Bounds = r}
            header.Appearance.HeaderCaption.Font = f
            Using cache As New DevExpress.Utils.Drawing.GraphicsCache(g)
                Dim e As New CustomDrawObjectEventArgs(header, r, cache)
                e.DefaultDraw = Sub() g.DrawString(header.Caption, f, Brushes.Black, r, fmt)
                RaiseEvent CustomDrawDayHeader(Me, e)
                If Not e.Handled Then g.DrawString(header.Caption, f, Brushes.Black, r, fmt)
            End Using
        End Sub

        Private Sub DrawAppointment(g As Graphics, r As Rectangle, a As Appointment, text As String, f As Font)
            Dim selected = mSelected.Contains(a)
            Using b As New SolidBrush(a.Owner.LabelColor(a.LabelId))
                g.FillRectangle(b, r)
            End Using
            Dim border = If(Appearance.Appointment.BorderColor.IsEmpty, Color.Gray, Appearance.Appointment.BorderColor)
            Using p As New Pen(If(selected, Color.Black, border), If(selected, 2, 1))
                g.DrawRectangle(p, r)
            End Using
            Dim x = r.Left + 2
            Dim e As New AppointmentImagesEventArgs(a)
            RaiseEvent InitAppointmentImages(Me, e)
            For Each info In e.ImageInfoList
                If info.Image IsNot Nothing Then g.DrawImage(info.Image, x, r.Top + 1, r.Height - 2, r.Height - 2) : x += r.Height
            Next
            Using fmt As New StringFormat With {.LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoWrap, .Trimming = StringTrimming.EllipsisCharacter}
                g.DrawString(text, f, Brushes.Black, New RectangleF(x, r.Top, Math.Max(0, r.Right - x), r.Height), fmt)
            End Using
        End Sub

        Private Function HitTest(p As Point) As Appointment
            For Each h In mHits
                If h.Key.Contains(p) Then Return h.Value
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' A click only selects one appointment or clears the selection. Appointments can't be
        ''' dragged, resized, created or multi-selected here, whatever OptionsCustomization and
        ''' DragDropMode say. The DevExpress scheduler supports these, including Ctrl+click
        ''' multi-select.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()
            Dim hit = HitTest(e.Location)
            If hit Is Nothing AndAlso mSelected.Count > 0 Then
                SelectOnly(Nothing)
            ElseIf hit IsNot Nothing AndAlso Not (mSelected.Count = 1 AndAlso mSelected(0) Is hit) Then
                SelectOnly(hit)
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            If mSelected.Count = 0 Then Return
            Dim a = mSelected(0), args As New AppointmentFormEventArgs(a)
            RaiseEvent EditAppointmentFormShowing(Me, args)
            If Not args.Handled AndAlso OptionsCustomization.AllowDisplayAppointmentForm <> AllowDisplayAppointmentForm.Never Then
                ' A plain message box shows the appointment's times and description. The
                ' DevExpress scheduler opens its appointment edit form here instead.
                MessageBox.Show(Me, a.Start.ToString("g") & " - " & a.End.ToString("g") & vbCrLf & a.Description, a.Subject)
            End If
        End Sub

        ' A page of the view the style asks for, drawn inside the style's margins.
        Private Function MakePages(style As SchedulerPrintStyle) As DevExpress.XtraPrinting.DocPages
            ' This always builds one page, covering only the range around the current Start. Of
            ' the style, it reads only the view type, margins and appointment font. The DevExpress
            ' scheduler prints as many pages as the style's print range needs.
            Dim type = If(style Is Nothing, mViewType, style.ViewType)
            Dim pages As New DevExpress.XtraPrinting.DocPages With {.Title = Text, .Landscape = (type <> SchedulerViewType.Day)}
            If pages.Landscape Then pages.PageSize = New Size(pages.PageSize.Height, pages.PageSize.Width)
            Dim m = If(style Is Nothing, New Margins(50, 50, 50, 50), style.PageSettings.Margins)
            Dim area As New Rectangle(m.Left, m.Top, pages.PageSize.Width - m.Left - m.Right, pages.PageSize.Height - m.Top - m.Bottom)
            Dim bmp As New Bitmap(Math.Max(1, area.Width), Math.Max(1, area.Height))
            Using g = Graphics.FromImage(bmp)
                Render(g, New Rectangle(0, 0, bmp.Width, bmp.Height), type, If(style IsNot Nothing AndAlso style.AppointmentFont IsNot Nothing, style.AppointmentFont, Font), Nothing)
            End Using
            Dim page As New DevExpress.XtraPrinting.DocPage
            page.AddImage(bmp, area)
            pages.Add(page)
            Return pages
        End Function

    End Class

    Public Class DateNavigator
        Inherits MonthCalendar
        Implements ISupportInitialize

        Private mScheduler As SchedulerControl

        Public Sub New()
            MaxSelectionCount = 62
        End Sub

        Public Property View As DevExpress.XtraEditors.Controls.DateEditCalendarViewType

        ' The scheduler that shows the first selected day.
        Public Property SchedulerControl As SchedulerControl
            Get
                Return mScheduler
            End Get
            Set(value As SchedulerControl)
                mScheduler = value
            End Set
        End Property

        Public ReadOnly Property DateTime As DateTime
            Get
                Return SelectionStart
            End Get
        End Property

        ' Every day from the first to the last selected one.
        Public ReadOnly Property Selection As List(Of DateTime)
            Get
                Dim list As New List(Of DateTime), d = SelectionStart.Date
                While d <= SelectionEnd.Date
                    list.Add(d) : d = d.AddDays(1)
                End While
                Return list
            End Get
        End Property

        Protected Overrides Sub OnDateChanged(e As DateRangeEventArgs)
            MyBase.OnDateChanged(e)
            ' Only the start of the new selection reaches the scheduler, through GoToDate. The
            ' DevExpress date navigator makes the scheduler show the whole selected range and also
            ' follows the scheduler's own date changes.
            If mScheduler IsNot Nothing Then mScheduler.GoToDate(e.Start)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
