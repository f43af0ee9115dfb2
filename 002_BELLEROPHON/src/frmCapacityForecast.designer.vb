<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapacityForecast
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Schedulerprintstyle1 As DevExpress.XtraScheduler.Printing.DailyPrintStyle = New DevExpress.XtraScheduler.Printing.DailyPrintStyle()
        Dim Schedulerprintstyle2 As DevExpress.XtraScheduler.Printing.WeeklyPrintStyle = New DevExpress.XtraScheduler.Printing.WeeklyPrintStyle()
        Dim Monthlyprintstyle3 As DevExpress.XtraScheduler.Printing.MonthlyPrintStyle = New DevExpress.XtraScheduler.Printing.MonthlyPrintStyle()
        Dim GrayScalePrintColorConverter1 As DevExpress.XtraScheduler.Printing.GrayScalePrintColorConverter = New DevExpress.XtraScheduler.Printing.GrayScalePrintColorConverter()
        Dim Trifoldprintstyle1 As DevExpress.XtraScheduler.Printing.TriFoldPrintStyle = New DevExpress.XtraScheduler.Printing.TriFoldPrintStyle()
        Dim Calendardetailsprintstyle1 As DevExpress.XtraScheduler.Printing.CalendarDetailsPrintStyle = New DevExpress.XtraScheduler.Printing.CalendarDetailsPrintStyle()
        Dim Memoprintstyle1 As DevExpress.XtraScheduler.Printing.MemoPrintStyle = New DevExpress.XtraScheduler.Printing.MemoPrintStyle()
        Dim Monthlyprintstyle4 As DevExpress.XtraScheduler.Printing.MonthlyPrintStyle = New DevExpress.XtraScheduler.Printing.MonthlyPrintStyle()
        Dim GrayScalePrintColorConverter2 As DevExpress.XtraScheduler.Printing.GrayScalePrintColorConverter = New DevExpress.XtraScheduler.Printing.GrayScalePrintColorConverter()
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler()
        Me.prevMonthBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.currentMonthBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.nextMonthBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.capForecastSched = New DevExpress.XtraScheduler.SchedulerControl()
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.refreshSchedBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.monthLbl = New DevExpress.XtraEditors.LabelControl()
        Me.totalLbl = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.capforecastLbl = New DevExpress.XtraEditors.LabelControl()
        Me.statusLbl = New DevExpress.XtraEditors.LabelControl()
        Me.printBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.printGreyBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        CType(Me.capForecastSched, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'prevMonthBtn
        '
        Me.prevMonthBtn.Appearance.Options.UseTextOptions = True
        Me.prevMonthBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.prevMonthBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.prevMonthBtn.Location = New System.Drawing.Point(375, 21)
        Me.prevMonthBtn.Name = "prevMonthBtn"
        Me.prevMonthBtn.Size = New System.Drawing.Size(68, 30)
        Me.prevMonthBtn.TabIndex = 0
        Me.prevMonthBtn.Text = "<"
        Me.prevMonthBtn.ToolTip = "Click to navigate to the previous month"
        '
        'currentMonthBtn
        '
        Me.currentMonthBtn.Appearance.Options.UseTextOptions = True
        Me.currentMonthBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.currentMonthBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.currentMonthBtn.Location = New System.Drawing.Point(449, 21)
        Me.currentMonthBtn.Name = "currentMonthBtn"
        Me.currentMonthBtn.Size = New System.Drawing.Size(114, 30)
        Me.currentMonthBtn.TabIndex = 1
        Me.currentMonthBtn.Text = "Current month"
        Me.currentMonthBtn.ToolTip = "Click to return to the current month"
        '
        'nextMonthBtn
        '
        Me.nextMonthBtn.Appearance.Options.UseTextOptions = True
        Me.nextMonthBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.nextMonthBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.nextMonthBtn.Location = New System.Drawing.Point(569, 21)
        Me.nextMonthBtn.Name = "nextMonthBtn"
        Me.nextMonthBtn.Size = New System.Drawing.Size(68, 30)
        Me.nextMonthBtn.TabIndex = 2
        Me.nextMonthBtn.Text = ">"
        Me.nextMonthBtn.ToolTip = "Click to navigate to the next month"
        '
        'capForecastSched
        '
        Me.capForecastSched.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Month
        Me.capForecastSched.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.capForecastSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.capForecastSched.DragDropMode = DevExpress.XtraScheduler.DragDropMode.Manual
        Me.capForecastSched.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.capForecastSched.Location = New System.Drawing.Point(0, 0)
        Me.capForecastSched.LookAndFeel.UseDefaultLookAndFeel = False
        Me.capForecastSched.Name = "capForecastSched"
        Me.capForecastSched.OptionsBehavior.ShowRemindersForm = False
        Me.capForecastSched.OptionsCustomization.AllowAppointmentConflicts = DevExpress.XtraScheduler.AppointmentConflictsMode.Forbidden
        Me.capForecastSched.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.capForecastSched.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Always
        Me.capForecastSched.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsPrint.PrintStyle = DevExpress.XtraScheduler.Printing.SchedulerPrintStyleKind.Weekly
        Monthlyprintstyle3.AppointmentFont = New System.Drawing.Font("Tahoma", 7.0!)
        Monthlyprintstyle3.CalendarHeaderVisible = False
        GrayScalePrintColorConverter1.ApplyToAllDayArea = True
        GrayScalePrintColorConverter1.ApplyToAppointment = True
        GrayScalePrintColorConverter1.ApplyToAppointmentStatus = True
        GrayScalePrintColorConverter1.ApplyToCells = True
        GrayScalePrintColorConverter1.ApplyToHeader = True
        GrayScalePrintColorConverter1.ApplyToTimeRuler = True
        GrayScalePrintColorConverter1.DisplayName = "Gray Scale"
        Monthlyprintstyle3.ColorConverter = GrayScalePrintColorConverter1
        Monthlyprintstyle3.CompressWeekend = False
        Monthlyprintstyle3.HeadingsFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Monthlyprintstyle3.OneMonthPerPage = False
        Monthlyprintstyle3.ResourceOptions.GroupType = DevExpress.XtraScheduler.SchedulerGroupType.Resource
        Monthlyprintstyle3.ResourceOptions.ResourcesKind = DevExpress.XtraScheduler.Printing.ResourcesKind.Visible
        Monthlyprintstyle4.AppointmentFont = New System.Drawing.Font("Tahoma", 8.25!)
        GrayScalePrintColorConverter2.ApplyToAllDayArea = True
        GrayScalePrintColorConverter2.ApplyToAppointment = True
        GrayScalePrintColorConverter2.ApplyToAppointmentStatus = True
        GrayScalePrintColorConverter2.ApplyToCells = True
        GrayScalePrintColorConverter2.ApplyToHeader = True
        GrayScalePrintColorConverter2.ApplyToTimeRuler = True
        GrayScalePrintColorConverter2.DisplayName = "Gray Scale"
        Monthlyprintstyle4.ColorConverter = GrayScalePrintColorConverter2
        Monthlyprintstyle4.CompressWeekend = False
        Monthlyprintstyle4.DisplayName = "Copy of Monthly Style"
        Monthlyprintstyle4.HeadingsFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.capForecastSched.PrintStyles.AddRange(New DevExpress.XtraScheduler.Printing.SchedulerPrintStyle() {Schedulerprintstyle1, Schedulerprintstyle2, Monthlyprintstyle3, Trifoldprintstyle1, Calendardetailsprintstyle1, Memoprintstyle1, Monthlyprintstyle4})
        Me.capForecastSched.ResourceNavigator.Visibility = DevExpress.XtraScheduler.ResourceNavigatorVisibility.Always
        Me.capForecastSched.Size = New System.Drawing.Size(996, 862)
        Me.capForecastSched.Start = New Date(2007, 12, 3, 0, 0, 0, 0)
        Me.capForecastSched.Storage = Me.SchedulerStorage1
        Me.capForecastSched.TabIndex = 3
        Me.capForecastSched.Text = "SchedulerControl1"
        Me.capForecastSched.Views.DayView.Enabled = False
        Me.capForecastSched.Views.DayView.TimeRulers.Add(TimeRuler1)
        Me.capForecastSched.Views.MonthView.CompressWeekend = False
        Me.capForecastSched.Views.MonthView.NavigationButtonVisibility = DevExpress.XtraScheduler.NavigationButtonVisibility.Never
        Me.capForecastSched.Views.MonthView.ShowMoreButtons = False
        Me.capForecastSched.Views.MonthView.WeekCount = 4
        Me.capForecastSched.Views.TimelineView.Enabled = False
        Me.capForecastSched.Views.WeekView.Enabled = False
        Me.capForecastSched.Views.WorkWeekView.Enabled = False
        Me.capForecastSched.Views.WorkWeekView.TimeRulers.Add(TimeRuler2)
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'refreshSchedBtn
        '
        Me.refreshSchedBtn.Appearance.Options.UseTextOptions = True
        Me.refreshSchedBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.refreshSchedBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.refreshSchedBtn.Location = New System.Drawing.Point(750, 21)
        Me.refreshSchedBtn.Name = "refreshSchedBtn"
        Me.refreshSchedBtn.Size = New System.Drawing.Size(237, 30)
        Me.refreshSchedBtn.TabIndex = 4
        Me.refreshSchedBtn.Text = "Calculate capacity forecast"
        Me.refreshSchedBtn.ToolTip = "Click to calculate the capacity forecast for the 4 weeks shown in the current vie" & _
            "w "
        '
        'monthLbl
        '
        Me.monthLbl.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.monthLbl.Appearance.Options.UseFont = True
        Me.monthLbl.Location = New System.Drawing.Point(408, 96)
        Me.monthLbl.Name = "monthLbl"
        Me.monthLbl.Size = New System.Drawing.Size(110, 19)
        Me.monthLbl.TabIndex = 5
        Me.monthLbl.Text = "-month-, -year-"
        Me.monthLbl.Visible = False
        '
        'totalLbl
        '
        Me.totalLbl.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.totalLbl.Appearance.Options.UseFont = True
        Me.totalLbl.Location = New System.Drawing.Point(837, 109)
        Me.totalLbl.Name = "totalLbl"
        Me.totalLbl.Size = New System.Drawing.Size(97, 19)
        Me.totalLbl.TabIndex = 6
        Me.totalLbl.Text = "Weekly Total:"
        Me.totalLbl.Visible = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.capforecastLbl)
        Me.PanelControl2.Controls.Add(Me.statusLbl)
        Me.PanelControl2.Controls.Add(Me.printBtn)
        Me.PanelControl2.Controls.Add(Me.totalLbl)
        Me.PanelControl2.Controls.Add(Me.currentMonthBtn)
        Me.PanelControl2.Controls.Add(Me.prevMonthBtn)
        Me.PanelControl2.Controls.Add(Me.monthLbl)
        Me.PanelControl2.Controls.Add(Me.nextMonthBtn)
        Me.PanelControl2.Controls.Add(Me.refreshSchedBtn)
        Me.PanelControl2.Controls.Add(Me.printGreyBtn)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(996, 59)
        Me.PanelControl2.TabIndex = 8
        '
        'capforecastLbl
        '
        Me.capforecastLbl.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.capforecastLbl.Appearance.Options.UseFont = True
        Me.capforecastLbl.Appearance.Options.UseTextOptions = True
        Me.capforecastLbl.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.capforecastLbl.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.capforecastLbl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.capforecastLbl.Location = New System.Drawing.Point(449, 0)
        Me.capforecastLbl.Name = "capforecastLbl"
        Me.capforecastLbl.Size = New System.Drawing.Size(101, 13)
        Me.capforecastLbl.TabIndex = 10
        Me.capforecastLbl.Text = "Capacity Forecast"
        '
        'statusLbl
        '
        Me.statusLbl.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.statusLbl.Appearance.Options.UseFont = True
        Me.statusLbl.Location = New System.Drawing.Point(9, 109)
        Me.statusLbl.Name = "statusLbl"
        Me.statusLbl.Size = New System.Drawing.Size(180, 19)
        Me.statusLbl.TabIndex = 8
        Me.statusLbl.Text = "Calculating ... Please wait"
        Me.statusLbl.Visible = False
        '
        'printBtn
        '
        Me.printBtn.Location = New System.Drawing.Point(9, 21)
        Me.printBtn.Name = "printBtn"
        Me.printBtn.Size = New System.Drawing.Size(135, 30)
        Me.printBtn.TabIndex = 7
        Me.printBtn.Text = "Print"
        '
        'printGreyBtn
        '
        Me.printGreyBtn.Location = New System.Drawing.Point(579, 96)
        Me.printGreyBtn.Name = "printGreyBtn"
        Me.printGreyBtn.Size = New System.Drawing.Size(135, 30)
        Me.printGreyBtn.TabIndex = 9
        Me.printGreyBtn.Text = "Print in greyscale"
        Me.printGreyBtn.Visible = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.capForecastSched)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1002, 939)
        Me.SplitContainerControl1.SplitterPosition = 65
        Me.SplitContainerControl1.TabIndex = 10
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'frmCapacityForecast
        '
        Me.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1002, 939)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCapacityForecast"
        Me.Text = "frmCapacityForecast"
        CType(Me.capForecastSched, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents prevMonthBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents currentMonthBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents nextMonthBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents capForecastSched As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents refreshSchedBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents monthLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents totalLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents printBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents statusLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents printGreyBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents capforecastLbl As DevExpress.XtraEditors.LabelControl

End Class
