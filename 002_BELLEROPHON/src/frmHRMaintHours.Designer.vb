Partial Class frmHRMaintHours
    Inherits DevExpress.XtraEditors.XtraForm


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler
        Dim TimeScaleDay1 As DevExpress.XtraScheduler.TimeScaleDay
        Dim TimeScaleFixedInterval1 As DevExpress.XtraScheduler.TimeScaleFixedInterval
        Dim TimeScaleHour1 As DevExpress.XtraScheduler.TimeScaleHour
        Dim TimeScaleMonth1 As DevExpress.XtraScheduler.TimeScaleMonth
        Dim TimeScaleQuarter1 As DevExpress.XtraScheduler.TimeScaleQuarter
        Dim TimeScaleWeek1 As DevExpress.XtraScheduler.TimeScaleWeek
        Dim TimeScaleYear1 As DevExpress.XtraScheduler.TimeScaleYear = New DevExpress.XtraScheduler.TimeScaleYear
        TimeScaleQuarter1 = New DevExpress.XtraScheduler.TimeScaleQuarter
        TimeScaleMonth1 = New DevExpress.XtraScheduler.TimeScaleMonth
        TimeScaleWeek1 = New DevExpress.XtraScheduler.TimeScaleWeek
        TimeScaleDay1 = New DevExpress.XtraScheduler.TimeScaleDay
        TimeScaleHour1 = New DevExpress.XtraScheduler.TimeScaleHour
        TimeScaleFixedInterval1 = New DevExpress.XtraScheduler.TimeScaleFixedInterval
        TimeRuler2 = New DevExpress.XtraScheduler.TimeRuler
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.listTemplate = New DevExpress.XtraEditors.ListBoxControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.bttnEditName = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.bttnRemoveTemplate = New DevExpress.XtraEditors.SimpleButton
        Me.bttnEditAdd = New DevExpress.XtraEditors.ButtonEdit
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.schedStaffHours = New DevExpress.XtraScheduler.SchedulerControl
        Me.schedStoreStaffHours = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.pnlTimes = New DevExpress.XtraEditors.PanelControl
        Me.bttnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.pnlSunday = New DevExpress.XtraEditors.PanelControl
        Me.timeStartSunday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinSunday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartSunday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinSunday = New DevExpress.XtraEditors.TimeEdit
        Me.pnlSaturday = New DevExpress.XtraEditors.PanelControl
        Me.timeStartSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.pnlFriday = New DevExpress.XtraEditors.PanelControl
        Me.timeStartFriday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinFriday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartFriday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinFriday = New DevExpress.XtraEditors.TimeEdit
        Me.pnlThursday = New DevExpress.XtraEditors.PanelControl
        Me.timeStartThursday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinThursday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartThursday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinThursday = New DevExpress.XtraEditors.TimeEdit
        Me.pnlWednesday = New DevExpress.XtraEditors.PanelControl
        Me.timeStartWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.pnlTuesday = New DevExpress.XtraEditors.PanelControl
        Me.timeStartTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.pnlMonday = New DevExpress.XtraEditors.PanelControl
        Me.timeStartMonday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinMonday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartMonday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinMonday = New DevExpress.XtraEditors.TimeEdit
        Me.pnlChk = New DevExpress.XtraEditors.PanelControl
        Me.chkMonday = New DevExpress.XtraEditors.CheckEdit
        Me.chkTuesday = New DevExpress.XtraEditors.CheckEdit
        Me.chkWednesday = New DevExpress.XtraEditors.CheckEdit
        Me.chkThursday = New DevExpress.XtraEditors.CheckEdit
        Me.chkFriday = New DevExpress.XtraEditors.CheckEdit
        Me.chkSaturday = New DevExpress.XtraEditors.CheckEdit
        Me.chkSunday = New DevExpress.XtraEditors.CheckEdit
        Me.bttnApplyChanges = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveWeek = New DevExpress.XtraEditors.SimpleButton
        Me.bttnAddWeek = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.listWeek = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.listTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.bttnEditName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bttnEditAdd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.schedStaffHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.schedStoreStaffHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTimes.SuspendLayout()
        CType(Me.pnlSunday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSunday.SuspendLayout()
        CType(Me.timeStartSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSaturday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSaturday.SuspendLayout()
        CType(Me.timeStartSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlFriday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFriday.SuspendLayout()
        CType(Me.timeStartFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlThursday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlThursday.SuspendLayout()
        CType(Me.timeStartThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlWednesday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWednesday.SuspendLayout()
        CType(Me.timeStartWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTuesday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTuesday.SuspendLayout()
        CType(Me.timeStartTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlMonday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMonday.SuspendLayout()
        CType(Me.timeStartMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlChk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlChk.SuspendLayout()
        CType(Me.chkMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.listTemplate)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pnlTimes)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(789, 464)
        Me.SplitContainerControl1.SplitterPosition = 177
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'listTemplate
        '
        Me.listTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listTemplate.Location = New System.Drawing.Point(0, 24)
        Me.listTemplate.Name = "listTemplate"
        Me.listTemplate.Size = New System.Drawing.Size(177, 294)
        Me.listTemplate.TabIndex = 2
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(177, 24)
        Me.PanelControl3.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(62, 14)
        Me.LabelControl2.TabIndex = 128
        Me.LabelControl2.Text = "Templates"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.bttnEditName)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.bttnRemoveTemplate)
        Me.PanelControl1.Controls.Add(Me.bttnEditAdd)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 318)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(177, 146)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(3, 59)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(132, 14)
        Me.LabelControl4.TabIndex = 131
        Me.LabelControl4.Text = "Change Template Name"
        '
        'bttnEditName
        '
        Me.bttnEditName.EditValue = ""
        Me.bttnEditName.Location = New System.Drawing.Point(3, 75)
        Me.bttnEditName.Name = "bttnEditName"
        Me.bttnEditName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(3, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.bttnEditName.Properties.NullText = "Add New Template"
        Me.bttnEditName.Properties.ValidateOnEnterKey = True
        Me.bttnEditName.Size = New System.Drawing.Size(167, 20)
        Me.bttnEditName.TabIndex = 130
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(3, 11)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(107, 14)
        Me.LabelControl3.TabIndex = 129
        Me.LabelControl3.Text = "Add New Template"
        '
        'bttnRemoveTemplate
        '
        Me.bttnRemoveTemplate.Location = New System.Drawing.Point(3, 111)
        Me.bttnRemoveTemplate.Name = "bttnRemoveTemplate"
        Me.bttnRemoveTemplate.Size = New System.Drawing.Size(167, 23)
        Me.bttnRemoveTemplate.TabIndex = 1
        Me.bttnRemoveTemplate.Text = "Remove Selected Template"
        '
        'bttnEditAdd
        '
        Me.bttnEditAdd.EditValue = ""
        Me.bttnEditAdd.Location = New System.Drawing.Point(3, 27)
        Me.bttnEditAdd.Name = "bttnEditAdd"
        Me.bttnEditAdd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(4, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.bttnEditAdd.Properties.NullText = "Add New Template"
        Me.bttnEditAdd.Properties.ValidateOnEnterKey = True
        Me.bttnEditAdd.Size = New System.Drawing.Size(167, 20)
        Me.bttnEditAdd.TabIndex = 2
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.schedStaffHours)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 205)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(606, 259)
        Me.XtraScrollableControl1.TabIndex = 14
        '
        'schedStaffHours
        '
        Me.schedStaffHours.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.WorkWeek
        Me.schedStaffHours.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.schedStaffHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.schedStaffHours.Location = New System.Drawing.Point(0, 0)
        Me.schedStaffHours.Name = "schedStaffHours"
        Me.schedStaffHours.Size = New System.Drawing.Size(606, 259)
        Me.schedStaffHours.Start = New Date(2007, 10, 1, 0, 0, 0, 0)
        Me.schedStaffHours.Storage = Me.schedStoreStaffHours
        Me.schedStaffHours.TabIndex = 13
        Me.schedStaffHours.Text = "SchedulerControl1"
        Me.schedStaffHours.Views.DayView.Enabled = False
        Me.schedStaffHours.Views.DayView.TimeRulers.Add(TimeRuler1)
        Me.schedStaffHours.Views.MonthView.CompressWeekend = False
        Me.schedStaffHours.Views.MonthView.Enabled = False
        Me.schedStaffHours.Views.MonthView.MenuCaption = ""
        Me.schedStaffHours.Views.TimelineView.Enabled = False
        TimeScaleYear1.Enabled = False
        TimeScaleQuarter1.Enabled = False
        TimeScaleMonth1.Enabled = False
        TimeScaleWeek1.Enabled = False
        TimeScaleDay1.DisplayFormat = "dddd"
        TimeScaleDay1.Width = 80
        TimeScaleHour1.Enabled = False
        TimeScaleFixedInterval1.Enabled = False
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleYear1)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleQuarter1)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleMonth1)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleWeek1)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleDay1)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleHour1)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleFixedInterval1)
        Me.schedStaffHours.Views.WeekView.Enabled = False
        Me.schedStaffHours.Views.WorkWeekView.AppointmentDisplayOptions.EndTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.schedStaffHours.Views.WorkWeekView.AppointmentDisplayOptions.StartTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.schedStaffHours.Views.WorkWeekView.AppointmentDisplayOptions.StatusDisplayType = DevExpress.XtraScheduler.AppointmentStatusDisplayType.Never
        Me.schedStaffHours.Views.WorkWeekView.DayCount = 7
        Me.schedStaffHours.Views.WorkWeekView.NavigationButtonVisibility = DevExpress.XtraScheduler.NavigationButtonVisibility.Never
        Me.schedStaffHours.Views.WorkWeekView.ShowAllDayArea = False
        Me.schedStaffHours.Views.WorkWeekView.ShowFullWeek = True
        Me.schedStaffHours.Views.WorkWeekView.TimeRulers.Add(TimeRuler2)
        Me.schedStaffHours.Views.WorkWeekView.TimeScale = System.TimeSpan.Parse("01:00:00")
        Me.schedStaffHours.Views.WorkWeekView.VisibleTime.End = System.TimeSpan.Parse("1.07:00:00")
        Me.schedStaffHours.Views.WorkWeekView.VisibleTime.Start = System.TimeSpan.Parse("08:00:00")
        '
        'pnlTimes
        '
        Me.pnlTimes.Controls.Add(Me.bttnCancel)
        Me.pnlTimes.Controls.Add(Me.pnlSunday)
        Me.pnlTimes.Controls.Add(Me.pnlSaturday)
        Me.pnlTimes.Controls.Add(Me.pnlFriday)
        Me.pnlTimes.Controls.Add(Me.pnlThursday)
        Me.pnlTimes.Controls.Add(Me.pnlWednesday)
        Me.pnlTimes.Controls.Add(Me.pnlTuesday)
        Me.pnlTimes.Controls.Add(Me.pnlMonday)
        Me.pnlTimes.Controls.Add(Me.pnlChk)
        Me.pnlTimes.Controls.Add(Me.bttnApplyChanges)
        Me.pnlTimes.Controls.Add(Me.bttnRemoveWeek)
        Me.pnlTimes.Controls.Add(Me.bttnAddWeek)
        Me.pnlTimes.Controls.Add(Me.LabelControl1)
        Me.pnlTimes.Controls.Add(Me.listWeek)
        Me.pnlTimes.Controls.Add(Me.LabelControl19)
        Me.pnlTimes.Controls.Add(Me.LabelControl44)
        Me.pnlTimes.Controls.Add(Me.LabelControl48)
        Me.pnlTimes.Controls.Add(Me.LabelControl47)
        Me.pnlTimes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTimes.Location = New System.Drawing.Point(0, 0)
        Me.pnlTimes.Name = "pnlTimes"
        Me.pnlTimes.Size = New System.Drawing.Size(606, 205)
        Me.pnlTimes.TabIndex = 0
        '
        'bttnCancel
        '
        Me.bttnCancel.Location = New System.Drawing.Point(465, 173)
        Me.bttnCancel.Name = "bttnCancel"
        Me.bttnCancel.Size = New System.Drawing.Size(97, 28)
        Me.bttnCancel.TabIndex = 139
        Me.bttnCancel.Text = "Cancel"
        Me.bttnCancel.Visible = False
        '
        'pnlSunday
        '
        Me.pnlSunday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSunday.Controls.Add(Me.timeStartSunday)
        Me.pnlSunday.Controls.Add(Me.timeFinSunday)
        Me.pnlSunday.Controls.Add(Me.timeLunchStartSunday)
        Me.pnlSunday.Controls.Add(Me.timeLunchFinSunday)
        Me.pnlSunday.Location = New System.Drawing.Point(225, 147)
        Me.pnlSunday.Name = "pnlSunday"
        Me.pnlSunday.Size = New System.Drawing.Size(337, 20)
        Me.pnlSunday.TabIndex = 138
        '
        'timeStartSunday
        '
        Me.timeStartSunday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartSunday.Enabled = False
        Me.timeStartSunday.Location = New System.Drawing.Point(0, 0)
        Me.timeStartSunday.Name = "timeStartSunday"
        Me.timeStartSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeStartSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartSunday.Properties.NullText = "00:00"
        Me.timeStartSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartSunday.TabIndex = 90
        '
        'timeFinSunday
        '
        Me.timeFinSunday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeFinSunday.Enabled = False
        Me.timeFinSunday.Location = New System.Drawing.Point(89, 0)
        Me.timeFinSunday.Name = "timeFinSunday"
        Me.timeFinSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeFinSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinSunday.Properties.NullText = "1159"
        Me.timeFinSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinSunday.TabIndex = 99
        '
        'timeLunchStartSunday
        '
        Me.timeLunchStartSunday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartSunday.Enabled = False
        Me.timeLunchStartSunday.Location = New System.Drawing.Point(178, 0)
        Me.timeLunchStartSunday.Name = "timeLunchStartSunday"
        Me.timeLunchStartSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchStartSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartSunday.Properties.NullText = "00:00"
        Me.timeLunchStartSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartSunday.TabIndex = 106
        '
        'timeLunchFinSunday
        '
        Me.timeLunchFinSunday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeLunchFinSunday.Enabled = False
        Me.timeLunchFinSunday.Location = New System.Drawing.Point(267, 0)
        Me.timeLunchFinSunday.Name = "timeLunchFinSunday"
        Me.timeLunchFinSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchFinSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinSunday.Properties.NullText = "11:59"
        Me.timeLunchFinSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinSunday.TabIndex = 121
        '
        'pnlSaturday
        '
        Me.pnlSaturday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSaturday.Controls.Add(Me.timeStartSaturday)
        Me.pnlSaturday.Controls.Add(Me.timeFinSaturday)
        Me.pnlSaturday.Controls.Add(Me.timeLunchStartSaturday)
        Me.pnlSaturday.Controls.Add(Me.timeLunchFinSaturday)
        Me.pnlSaturday.Location = New System.Drawing.Point(225, 126)
        Me.pnlSaturday.Name = "pnlSaturday"
        Me.pnlSaturday.Size = New System.Drawing.Size(337, 20)
        Me.pnlSaturday.TabIndex = 137
        '
        'timeStartSaturday
        '
        Me.timeStartSaturday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartSaturday.Enabled = False
        Me.timeStartSaturday.Location = New System.Drawing.Point(0, 0)
        Me.timeStartSaturday.Name = "timeStartSaturday"
        Me.timeStartSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeStartSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartSaturday.Properties.NullText = "00:00"
        Me.timeStartSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartSaturday.TabIndex = 91
        '
        'timeFinSaturday
        '
        Me.timeFinSaturday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeFinSaturday.Enabled = False
        Me.timeFinSaturday.Location = New System.Drawing.Point(89, 0)
        Me.timeFinSaturday.Name = "timeFinSaturday"
        Me.timeFinSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeFinSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinSaturday.Properties.NullText = "1159"
        Me.timeFinSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinSaturday.TabIndex = 100
        '
        'timeLunchStartSaturday
        '
        Me.timeLunchStartSaturday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartSaturday.Enabled = False
        Me.timeLunchStartSaturday.Location = New System.Drawing.Point(178, 0)
        Me.timeLunchStartSaturday.Name = "timeLunchStartSaturday"
        Me.timeLunchStartSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchStartSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartSaturday.Properties.NullText = "00:00"
        Me.timeLunchStartSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartSaturday.TabIndex = 107
        '
        'timeLunchFinSaturday
        '
        Me.timeLunchFinSaturday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeLunchFinSaturday.Enabled = False
        Me.timeLunchFinSaturday.Location = New System.Drawing.Point(267, 0)
        Me.timeLunchFinSaturday.Name = "timeLunchFinSaturday"
        Me.timeLunchFinSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchFinSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinSaturday.Properties.NullText = "11:59"
        Me.timeLunchFinSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinSaturday.TabIndex = 122
        '
        'pnlFriday
        '
        Me.pnlFriday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlFriday.Controls.Add(Me.timeStartFriday)
        Me.pnlFriday.Controls.Add(Me.timeFinFriday)
        Me.pnlFriday.Controls.Add(Me.timeLunchStartFriday)
        Me.pnlFriday.Controls.Add(Me.timeLunchFinFriday)
        Me.pnlFriday.Location = New System.Drawing.Point(225, 105)
        Me.pnlFriday.Name = "pnlFriday"
        Me.pnlFriday.Size = New System.Drawing.Size(337, 20)
        Me.pnlFriday.TabIndex = 136
        '
        'timeStartFriday
        '
        Me.timeStartFriday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartFriday.Enabled = False
        Me.timeStartFriday.Location = New System.Drawing.Point(0, 0)
        Me.timeStartFriday.Name = "timeStartFriday"
        Me.timeStartFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeStartFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartFriday.Properties.NullText = "00:00"
        Me.timeStartFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartFriday.TabIndex = 88
        '
        'timeFinFriday
        '
        Me.timeFinFriday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeFinFriday.Enabled = False
        Me.timeFinFriday.Location = New System.Drawing.Point(89, 0)
        Me.timeFinFriday.Name = "timeFinFriday"
        Me.timeFinFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeFinFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinFriday.Properties.NullText = "11:59"
        Me.timeFinFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinFriday.TabIndex = 97
        '
        'timeLunchStartFriday
        '
        Me.timeLunchStartFriday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartFriday.Enabled = False
        Me.timeLunchStartFriday.Location = New System.Drawing.Point(178, 0)
        Me.timeLunchStartFriday.Name = "timeLunchStartFriday"
        Me.timeLunchStartFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchStartFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartFriday.Properties.NullText = "00:00"
        Me.timeLunchStartFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartFriday.TabIndex = 104
        '
        'timeLunchFinFriday
        '
        Me.timeLunchFinFriday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeLunchFinFriday.Enabled = False
        Me.timeLunchFinFriday.Location = New System.Drawing.Point(267, 0)
        Me.timeLunchFinFriday.Name = "timeLunchFinFriday"
        Me.timeLunchFinFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchFinFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinFriday.Properties.NullText = "11:59"
        Me.timeLunchFinFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinFriday.TabIndex = 119
        '
        'pnlThursday
        '
        Me.pnlThursday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlThursday.Controls.Add(Me.timeStartThursday)
        Me.pnlThursday.Controls.Add(Me.timeFinThursday)
        Me.pnlThursday.Controls.Add(Me.timeLunchStartThursday)
        Me.pnlThursday.Controls.Add(Me.timeLunchFinThursday)
        Me.pnlThursday.Location = New System.Drawing.Point(225, 84)
        Me.pnlThursday.Name = "pnlThursday"
        Me.pnlThursday.Size = New System.Drawing.Size(337, 20)
        Me.pnlThursday.TabIndex = 135
        '
        'timeStartThursday
        '
        Me.timeStartThursday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartThursday.Enabled = False
        Me.timeStartThursday.Location = New System.Drawing.Point(0, 0)
        Me.timeStartThursday.Name = "timeStartThursday"
        Me.timeStartThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeStartThursday.Properties.EditFormat.FormatString = "HH:mm"
        Me.timeStartThursday.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.timeStartThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartThursday.Properties.NullText = "00:00"
        Me.timeStartThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartThursday.TabIndex = 94
        '
        'timeFinThursday
        '
        Me.timeFinThursday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeFinThursday.Enabled = False
        Me.timeFinThursday.Location = New System.Drawing.Point(89, 0)
        Me.timeFinThursday.Name = "timeFinThursday"
        Me.timeFinThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeFinThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinThursday.Properties.NullText = "11:59"
        Me.timeFinThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinThursday.TabIndex = 103
        '
        'timeLunchStartThursday
        '
        Me.timeLunchStartThursday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartThursday.Enabled = False
        Me.timeLunchStartThursday.Location = New System.Drawing.Point(178, 0)
        Me.timeLunchStartThursday.Name = "timeLunchStartThursday"
        Me.timeLunchStartThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchStartThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartThursday.Properties.NullText = "00:00"
        Me.timeLunchStartThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartThursday.TabIndex = 110
        '
        'timeLunchFinThursday
        '
        Me.timeLunchFinThursday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeLunchFinThursday.Enabled = False
        Me.timeLunchFinThursday.Location = New System.Drawing.Point(267, 0)
        Me.timeLunchFinThursday.Name = "timeLunchFinThursday"
        Me.timeLunchFinThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchFinThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinThursday.Properties.NullText = "11:59"
        Me.timeLunchFinThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinThursday.TabIndex = 125
        '
        'pnlWednesday
        '
        Me.pnlWednesday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlWednesday.Controls.Add(Me.timeStartWednesday)
        Me.pnlWednesday.Controls.Add(Me.timeFinWednesday)
        Me.pnlWednesday.Controls.Add(Me.timeLunchStartWednesday)
        Me.pnlWednesday.Controls.Add(Me.timeLunchFinWednesday)
        Me.pnlWednesday.Location = New System.Drawing.Point(225, 63)
        Me.pnlWednesday.Name = "pnlWednesday"
        Me.pnlWednesday.Size = New System.Drawing.Size(337, 20)
        Me.pnlWednesday.TabIndex = 134
        '
        'timeStartWednesday
        '
        Me.timeStartWednesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartWednesday.Enabled = False
        Me.timeStartWednesday.Location = New System.Drawing.Point(0, 0)
        Me.timeStartWednesday.Name = "timeStartWednesday"
        Me.timeStartWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeStartWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartWednesday.Properties.NullText = "00:00"
        Me.timeStartWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartWednesday.TabIndex = 89
        '
        'timeFinWednesday
        '
        Me.timeFinWednesday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeFinWednesday.Enabled = False
        Me.timeFinWednesday.Location = New System.Drawing.Point(89, 0)
        Me.timeFinWednesday.Name = "timeFinWednesday"
        Me.timeFinWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeFinWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinWednesday.Properties.NullText = "11:59"
        Me.timeFinWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinWednesday.TabIndex = 98
        '
        'timeLunchStartWednesday
        '
        Me.timeLunchStartWednesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartWednesday.Enabled = False
        Me.timeLunchStartWednesday.Location = New System.Drawing.Point(178, 0)
        Me.timeLunchStartWednesday.Name = "timeLunchStartWednesday"
        Me.timeLunchStartWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchStartWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartWednesday.Properties.NullText = "00:00"
        Me.timeLunchStartWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartWednesday.TabIndex = 105
        '
        'timeLunchFinWednesday
        '
        Me.timeLunchFinWednesday.EditValue = New Date(2008, 1, 24, 23, 59, 0, 0)
        Me.timeLunchFinWednesday.Enabled = False
        Me.timeLunchFinWednesday.Location = New System.Drawing.Point(267, 0)
        Me.timeLunchFinWednesday.Name = "timeLunchFinWednesday"
        Me.timeLunchFinWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchFinWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinWednesday.Properties.NullText = "11:59"
        Me.timeLunchFinWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinWednesday.TabIndex = 120
        '
        'pnlTuesday
        '
        Me.pnlTuesday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlTuesday.Controls.Add(Me.timeStartTuesday)
        Me.pnlTuesday.Controls.Add(Me.timeFinTuesday)
        Me.pnlTuesday.Controls.Add(Me.timeLunchStartTuesday)
        Me.pnlTuesday.Controls.Add(Me.timeLunchFinTuesday)
        Me.pnlTuesday.Location = New System.Drawing.Point(225, 42)
        Me.pnlTuesday.Name = "pnlTuesday"
        Me.pnlTuesday.Size = New System.Drawing.Size(337, 20)
        Me.pnlTuesday.TabIndex = 133
        '
        'timeStartTuesday
        '
        Me.timeStartTuesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartTuesday.Enabled = False
        Me.timeStartTuesday.Location = New System.Drawing.Point(0, 0)
        Me.timeStartTuesday.Name = "timeStartTuesday"
        Me.timeStartTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeStartTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartTuesday.Properties.NullText = "00:00"
        Me.timeStartTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartTuesday.TabIndex = 92
        '
        'timeFinTuesday
        '
        Me.timeFinTuesday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeFinTuesday.Enabled = False
        Me.timeFinTuesday.Location = New System.Drawing.Point(89, 0)
        Me.timeFinTuesday.Name = "timeFinTuesday"
        Me.timeFinTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeFinTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinTuesday.Properties.NullText = "11:59"
        Me.timeFinTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinTuesday.TabIndex = 101
        '
        'timeLunchStartTuesday
        '
        Me.timeLunchStartTuesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartTuesday.Enabled = False
        Me.timeLunchStartTuesday.Location = New System.Drawing.Point(178, 0)
        Me.timeLunchStartTuesday.Name = "timeLunchStartTuesday"
        Me.timeLunchStartTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchStartTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartTuesday.Properties.NullText = "00:00"
        Me.timeLunchStartTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartTuesday.TabIndex = 108
        '
        'timeLunchFinTuesday
        '
        Me.timeLunchFinTuesday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeLunchFinTuesday.Enabled = False
        Me.timeLunchFinTuesday.Location = New System.Drawing.Point(267, 0)
        Me.timeLunchFinTuesday.Name = "timeLunchFinTuesday"
        Me.timeLunchFinTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchFinTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinTuesday.Properties.NullText = "11:59"
        Me.timeLunchFinTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinTuesday.TabIndex = 123
        '
        'pnlMonday
        '
        Me.pnlMonday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlMonday.Controls.Add(Me.timeStartMonday)
        Me.pnlMonday.Controls.Add(Me.timeFinMonday)
        Me.pnlMonday.Controls.Add(Me.timeLunchStartMonday)
        Me.pnlMonday.Controls.Add(Me.timeLunchFinMonday)
        Me.pnlMonday.Location = New System.Drawing.Point(225, 21)
        Me.pnlMonday.Name = "pnlMonday"
        Me.pnlMonday.Size = New System.Drawing.Size(337, 20)
        Me.pnlMonday.TabIndex = 132
        '
        'timeStartMonday
        '
        Me.timeStartMonday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeStartMonday.Enabled = False
        Me.timeStartMonday.Location = New System.Drawing.Point(0, 0)
        Me.timeStartMonday.Name = "timeStartMonday"
        Me.timeStartMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeStartMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeStartMonday.Properties.NullText = "00:00"
        Me.timeStartMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeStartMonday.TabIndex = 93
        '
        'timeFinMonday
        '
        Me.timeFinMonday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeFinMonday.Enabled = False
        Me.timeFinMonday.Location = New System.Drawing.Point(89, 0)
        Me.timeFinMonday.Name = "timeFinMonday"
        Me.timeFinMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeFinMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFinMonday.Properties.NullText = "11:59"
        Me.timeFinMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeFinMonday.TabIndex = 102
        '
        'timeLunchStartMonday
        '
        Me.timeLunchStartMonday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeLunchStartMonday.Enabled = False
        Me.timeLunchStartMonday.Location = New System.Drawing.Point(178, 0)
        Me.timeLunchStartMonday.Name = "timeLunchStartMonday"
        Me.timeLunchStartMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchStartMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchStartMonday.Properties.NullText = "00:00"
        Me.timeLunchStartMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchStartMonday.TabIndex = 109
        '
        'timeLunchFinMonday
        '
        Me.timeLunchFinMonday.EditValue = New Date(2007, 10, 19, 23, 59, 0, 0)
        Me.timeLunchFinMonday.Enabled = False
        Me.timeLunchFinMonday.Location = New System.Drawing.Point(267, 0)
        Me.timeLunchFinMonday.Name = "timeLunchFinMonday"
        Me.timeLunchFinMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeLunchFinMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeLunchFinMonday.Properties.NullText = "11:59"
        Me.timeLunchFinMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeLunchFinMonday.TabIndex = 124
        '
        'pnlChk
        '
        Me.pnlChk.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlChk.Controls.Add(Me.chkMonday)
        Me.pnlChk.Controls.Add(Me.chkTuesday)
        Me.pnlChk.Controls.Add(Me.chkWednesday)
        Me.pnlChk.Controls.Add(Me.chkThursday)
        Me.pnlChk.Controls.Add(Me.chkFriday)
        Me.pnlChk.Controls.Add(Me.chkSaturday)
        Me.pnlChk.Controls.Add(Me.chkSunday)
        Me.pnlChk.Location = New System.Drawing.Point(110, 5)
        Me.pnlChk.Name = "pnlChk"
        Me.pnlChk.Size = New System.Drawing.Size(109, 194)
        Me.pnlChk.TabIndex = 131
        '
        'chkMonday
        '
        Me.chkMonday.Location = New System.Drawing.Point(12, 15)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMonday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkMonday.Properties.Appearance.Options.UseFont = True
        Me.chkMonday.Properties.Appearance.Options.UseForeColor = True
        Me.chkMonday.Properties.Caption = "Monday"
        Me.chkMonday.Size = New System.Drawing.Size(75, 19)
        Me.chkMonday.TabIndex = 111
        '
        'chkTuesday
        '
        Me.chkTuesday.Location = New System.Drawing.Point(12, 36)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTuesday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkTuesday.Properties.Appearance.Options.UseFont = True
        Me.chkTuesday.Properties.Appearance.Options.UseForeColor = True
        Me.chkTuesday.Properties.Caption = "Tuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(75, 19)
        Me.chkTuesday.TabIndex = 117
        '
        'chkWednesday
        '
        Me.chkWednesday.Location = New System.Drawing.Point(12, 57)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWednesday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkWednesday.Properties.Appearance.Options.UseFont = True
        Me.chkWednesday.Properties.Appearance.Options.UseForeColor = True
        Me.chkWednesday.Properties.Caption = "Wednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(92, 19)
        Me.chkWednesday.TabIndex = 116
        '
        'chkThursday
        '
        Me.chkThursday.Location = New System.Drawing.Point(12, 78)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThursday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkThursday.Properties.Appearance.Options.UseFont = True
        Me.chkThursday.Properties.Appearance.Options.UseForeColor = True
        Me.chkThursday.Properties.Caption = "Thursday"
        Me.chkThursday.Size = New System.Drawing.Size(92, 19)
        Me.chkThursday.TabIndex = 115
        '
        'chkFriday
        '
        Me.chkFriday.Location = New System.Drawing.Point(12, 99)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFriday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkFriday.Properties.Appearance.Options.UseFont = True
        Me.chkFriday.Properties.Appearance.Options.UseForeColor = True
        Me.chkFriday.Properties.Caption = "Friday"
        Me.chkFriday.Size = New System.Drawing.Size(75, 19)
        Me.chkFriday.TabIndex = 114
        '
        'chkSaturday
        '
        Me.chkSaturday.Location = New System.Drawing.Point(12, 120)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSaturday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkSaturday.Properties.Appearance.Options.UseFont = True
        Me.chkSaturday.Properties.Appearance.Options.UseForeColor = True
        Me.chkSaturday.Properties.Caption = "Saturday"
        Me.chkSaturday.Size = New System.Drawing.Size(92, 19)
        Me.chkSaturday.TabIndex = 113
        '
        'chkSunday
        '
        Me.chkSunday.Location = New System.Drawing.Point(12, 141)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSunday.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkSunday.Properties.Appearance.Options.UseFont = True
        Me.chkSunday.Properties.Appearance.Options.UseForeColor = True
        Me.chkSunday.Properties.Caption = "Sunday"
        Me.chkSunday.Size = New System.Drawing.Size(75, 19)
        Me.chkSunday.TabIndex = 112
        '
        'bttnApplyChanges
        '
        Me.bttnApplyChanges.Location = New System.Drawing.Point(362, 173)
        Me.bttnApplyChanges.Name = "bttnApplyChanges"
        Me.bttnApplyChanges.Size = New System.Drawing.Size(97, 28)
        Me.bttnApplyChanges.TabIndex = 130
        Me.bttnApplyChanges.Text = "Apply Changes"
        Me.bttnApplyChanges.Visible = False
        '
        'bttnRemoveWeek
        '
        Me.bttnRemoveWeek.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveWeek.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveWeek.Location = New System.Drawing.Point(5, 165)
        Me.bttnRemoveWeek.Name = "bttnRemoveWeek"
        Me.bttnRemoveWeek.Size = New System.Drawing.Size(85, 34)
        Me.bttnRemoveWeek.TabIndex = 129
        Me.bttnRemoveWeek.Text = "Remove Selected Week"
        '
        'bttnAddWeek
        '
        Me.bttnAddWeek.Location = New System.Drawing.Point(5, 128)
        Me.bttnAddWeek.Name = "bttnAddWeek"
        Me.bttnAddWeek.Size = New System.Drawing.Size(85, 34)
        Me.bttnAddWeek.TabIndex = 128
        Me.bttnAddWeek.Text = "Add Week"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(7, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(33, 14)
        Me.LabelControl1.TabIndex = 127
        Me.LabelControl1.Text = "Week"
        '
        'listWeek
        '
        Me.listWeek.Location = New System.Drawing.Point(5, 24)
        Me.listWeek.Name = "listWeek"
        Me.listWeek.Size = New System.Drawing.Size(85, 98)
        Me.listWeek.TabIndex = 126
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(494, 7)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(75, 14)
        Me.LabelControl19.TabIndex = 118
        Me.LabelControl19.Text = "Lunch Finish"
        '
        'LabelControl44
        '
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl44.Appearance.Options.UseFont = True
        Me.LabelControl44.Location = New System.Drawing.Point(227, 7)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(32, 14)
        Me.LabelControl44.TabIndex = 87
        Me.LabelControl44.Text = "Start"
        '
        'LabelControl48
        '
        Me.LabelControl48.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl48.Appearance.Options.UseFont = True
        Me.LabelControl48.Location = New System.Drawing.Point(405, 7)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(73, 14)
        Me.LabelControl48.TabIndex = 96
        Me.LabelControl48.Text = "Lunch Start"
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(316, 7)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(34, 14)
        Me.LabelControl47.TabIndex = 95
        Me.LabelControl47.Text = "Finish"
        '
        'frmHRMaintHours
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 464)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRMaintHours"
        Me.Text = "frmHRMaintHours"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.listTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.bttnEditName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bttnEditAdd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.schedStaffHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.schedStoreStaffHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTimes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTimes.ResumeLayout(False)
        Me.pnlTimes.PerformLayout()
        CType(Me.pnlSunday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSunday.ResumeLayout(False)
        CType(Me.timeStartSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSaturday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSaturday.ResumeLayout(False)
        CType(Me.timeStartSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlFriday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFriday.ResumeLayout(False)
        CType(Me.timeStartFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlThursday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlThursday.ResumeLayout(False)
        CType(Me.timeStartThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlWednesday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWednesday.ResumeLayout(False)
        CType(Me.timeStartWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTuesday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTuesday.ResumeLayout(False)
        CType(Me.timeStartTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlMonday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMonday.ResumeLayout(False)
        CType(Me.timeStartMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFinMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchStartMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeLunchFinMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlChk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlChk.ResumeLayout(False)
        CType(Me.chkMonday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTuesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWednesday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkThursday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFriday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaturday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSunday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listWeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
