' Stand-in for the DevExpress control library: DevExpress.XtraScheduler.Printing (the print styles a
' scheduler control prints or previews with; page margins and fonts are applied).
Namespace DevExpress.XtraScheduler.Printing

    Public Enum SchedulerPrintStyleKind
        [Default]
        Daily
        Weekly
        Monthly
    End Enum

    Public Enum ResourcesKind
        All
        Visible
    End Enum

    Public Class SchedulerPageSettings
        Public Property Margins As New System.Drawing.Printing.Margins(50, 50, 50, 50)
        Public Property Color As Boolean = True
    End Class

    Public Class ResourceOptions
        Public Property GroupType As SchedulerGroupType
        Public Property ResourcesKind As ResourcesKind
    End Class

    Public Class GrayScalePrintColorConverter
        Public Property DisplayName As String = ""
        Public Property ApplyToAllDayArea As Boolean
        Public Property ApplyToAppointment As Boolean
        Public Property ApplyToAppointmentStatus As Boolean
        Public Property ApplyToCells As Boolean
        Public Property ApplyToHeader As Boolean
        Public Property ApplyToTimeRuler As Boolean
    End Class

    Public Class SchedulerPrintStyle
        Public Property DisplayName As String = ""
        Public Property AppointmentFont As Font
        Public Property HeadingsFont As Font
        Public Property ColorConverter As GrayScalePrintColorConverter
        Public ReadOnly Property PageSettings As New SchedulerPageSettings
        Public ReadOnly Property ResourceOptions As New ResourceOptions
        ' The view a page printed with this style shows.
        Friend Overridable ReadOnly Property ViewType As SchedulerViewType
            Get
                ' TriFold, CalendarDetails and Memo styles keep this Day value, so here they print
                ' the same one-page day grid as the daily style. The DevExpress styles each print
                ' their own layout: three panels, a list of appointment details, or a memo per
                ' appointment.
                Return SchedulerViewType.Day
            End Get
        End Property
    End Class

    Public Class DailyPrintStyle
        Inherits SchedulerPrintStyle
    End Class

    Public Class WeeklyPrintStyle
        Inherits SchedulerPrintStyle
        Friend Overrides ReadOnly Property ViewType As SchedulerViewType
            Get
                Return SchedulerViewType.Week
            End Get
        End Property
    End Class

    Public Class MonthlyPrintStyle
        Inherits SchedulerPrintStyle
        Public Property CompressWeekend As Boolean = True
        Public Property OneMonthPerPage As Boolean = True
        Public Property CalendarHeaderVisible As Boolean = True
        Friend Overrides ReadOnly Property ViewType As SchedulerViewType
            Get
                Return SchedulerViewType.Month
            End Get
        End Property
    End Class

    Public Class TriFoldPrintStyle
        Inherits SchedulerPrintStyle
    End Class

    Public Class CalendarDetailsPrintStyle
        Inherits SchedulerPrintStyle
    End Class

    Public Class MemoPrintStyle
        Inherits SchedulerPrintStyle
    End Class

    Public Class SchedulerPrintStyleCollection
        Inherits List(Of SchedulerPrintStyle)
    End Class

End Namespace
