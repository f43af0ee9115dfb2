Partial Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeScaleYear1 As DevExpress.XtraScheduler.TimeScaleYear = New DevExpress.XtraScheduler.TimeScaleYear
        Dim TimeScaleQuarter1 As DevExpress.XtraScheduler.TimeScaleQuarter = New DevExpress.XtraScheduler.TimeScaleQuarter
        Dim TimeScaleMonth1 As DevExpress.XtraScheduler.TimeScaleMonth = New DevExpress.XtraScheduler.TimeScaleMonth
        Dim TimeScaleWeek1 As DevExpress.XtraScheduler.TimeScaleWeek = New DevExpress.XtraScheduler.TimeScaleWeek
        Dim TimeScaleDay1 As DevExpress.XtraScheduler.TimeScaleDay = New DevExpress.XtraScheduler.TimeScaleDay
        Dim TimeScaleHour1 As DevExpress.XtraScheduler.TimeScaleHour = New DevExpress.XtraScheduler.TimeScaleHour
        Dim TimeScaleFixedInterval1 As DevExpress.XtraScheduler.TimeScaleFixedInterval = New DevExpress.XtraScheduler.TimeScaleFixedInterval
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        '
        'meServJobNotes
        '
        Me.meServJobNotes.Location = New System.Drawing.Point(0, 13)
        Me.meServJobNotes.Name = "meServJobNotes"
        Me.meServJobNotes.Size = New System.Drawing.Size(192, 150)
        Me.meServJobNotes.TabIndex = 9
        '
        'LabelControl99
        '
        Me.LabelControl99.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl99.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl99.Name = "LabelControl99"
        Me.LabelControl99.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl99.TabIndex = 124
        Me.LabelControl99.Text = "Notes"
        '
        'pSchedSupps
        '
        Me.pSchedSupps.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pSchedSupps.Controls.Add(Me.cboxSupplier)
        Me.pSchedSupps.Controls.Add(Me.LabelControl101)
        Me.pSchedSupps.Dock = System.Windows.Forms.DockStyle.Top
        Me.pSchedSupps.Location = New System.Drawing.Point(2, 98)
        Me.pSchedSupps.Name = "pSchedSupps"
        Me.pSchedSupps.Size = New System.Drawing.Size(192, 40)
        Me.pSchedSupps.TabIndex = 137
        Me.pSchedSupps.Visible = False
        '
        'cboxSupplier
        '
        Me.cboxSupplier.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboxSupplier.EditValue = ""
        Me.cboxSupplier.Location = New System.Drawing.Point(0, 13)
        Me.cboxSupplier.Name = "cboxSupplier"
        Me.cboxSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSupplier.Size = New System.Drawing.Size(192, 20)
        Me.cboxSupplier.TabIndex = 8
        '
        'LabelControl101
        '
        Me.LabelControl101.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl101.Appearance.Options.UseFont = True
        Me.LabelControl101.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl101.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl101.Name = "LabelControl101"
        Me.LabelControl101.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl101.TabIndex = 112
        Me.LabelControl101.Text = "Sub Contractor"
        '
        'pSchedUsers
        '
        Me.pSchedUsers.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pSchedUsers.Controls.Add(Me.cboxStaffMember)
        Me.pSchedUsers.Controls.Add(Me.LabelControl97)
        Me.pSchedUsers.Controls.Add(Me.cboxStaffDept)
        Me.pSchedUsers.Controls.Add(Me.LabelControl96)
        Me.pSchedUsers.Dock = System.Windows.Forms.DockStyle.Top
        Me.pSchedUsers.Location = New System.Drawing.Point(2, 26)
        Me.pSchedUsers.Name = "pSchedUsers"
        Me.pSchedUsers.Size = New System.Drawing.Size(192, 72)
        Me.pSchedUsers.TabIndex = 136
        '
        'cboxStaffMember
        '
        Me.cboxStaffMember.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboxStaffMember.EditValue = ""
        Me.cboxStaffMember.Location = New System.Drawing.Point(0, 46)
        Me.cboxStaffMember.Name = "cboxStaffMember"
        Me.cboxStaffMember.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxStaffMember.Size = New System.Drawing.Size(192, 20)
        Me.cboxStaffMember.TabIndex = 7
        '
        'LabelControl97
        '
        Me.LabelControl97.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl97.Appearance.Options.UseFont = True
        Me.LabelControl97.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl97.Location = New System.Drawing.Point(0, 33)
        Me.LabelControl97.Name = "LabelControl97"
        Me.LabelControl97.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl97.TabIndex = 114
        Me.LabelControl97.Text = "Staff Member"
        '
        'cboxStaffDept
        '
        Me.cboxStaffDept.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboxStaffDept.EditValue = ""
        Me.cboxStaffDept.Location = New System.Drawing.Point(0, 13)
        Me.cboxStaffDept.Name = "cboxStaffDept"
        Me.cboxStaffDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxStaffDept.Size = New System.Drawing.Size(192, 20)
        Me.cboxStaffDept.TabIndex = 6
        '
        'LabelControl96
        '
        Me.LabelControl96.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl96.Appearance.Options.UseFont = True
        Me.LabelControl96.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl96.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl96.Name = "LabelControl96"
        Me.LabelControl96.Size = New System.Drawing.Size(99, 13)
        Me.LabelControl96.TabIndex = 112
        Me.LabelControl96.Text = "Staff Department"
        '
        'PanelControl9
        '
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.cboxToMin)
        Me.PanelControl9.Controls.Add(Me.cboxFromMin)
        Me.PanelControl9.Controls.Add(Me.cboxToHr)
        Me.PanelControl9.Controls.Add(Me.cboxFromHr)
        Me.PanelControl9.Controls.Add(Me.deServTo)
        Me.PanelControl9.Controls.Add(Me.LabelControl83)
        Me.PanelControl9.Controls.Add(Me.deServFrom)
        Me.PanelControl9.Controls.Add(Me.LabelControl95)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl9.Location = New System.Drawing.Point(2, 301)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(192, 46)
        Me.PanelControl9.TabIndex = 134
        Me.PanelControl9.TabStop = True
        '
        'cboxToMin
        '
        Me.cboxToMin.EditValue = "00"
        Me.cboxToMin.Location = New System.Drawing.Point(156, 24)
        Me.cboxToMin.Name = "cboxToMin"
        Me.cboxToMin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxToMin.Properties.Items.AddRange(New Object() {"00", "15", "30", "45"})
        Me.cboxToMin.Properties.MaxLength = 2
        Me.cboxToMin.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboxToMin.Size = New System.Drawing.Size(36, 20)
        Me.cboxToMin.TabIndex = 38
        '
        'cboxFromMin
        '
        Me.cboxFromMin.EditValue = "00"
        Me.cboxFromMin.Location = New System.Drawing.Point(156, 0)
        Me.cboxFromMin.Name = "cboxFromMin"
        Me.cboxFromMin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxFromMin.Properties.Items.AddRange(New Object() {"00", "15", "30", "45"})
        Me.cboxFromMin.Properties.MaxLength = 2
        Me.cboxFromMin.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboxFromMin.Size = New System.Drawing.Size(36, 20)
        Me.cboxFromMin.TabIndex = 37
        '
        'cboxToHr
        '
        Me.cboxToHr.EditValue = "00"
        Me.cboxToHr.Location = New System.Drawing.Point(120, 24)
        Me.cboxToHr.Name = "cboxToHr"
        Me.cboxToHr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxToHr.Properties.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboxToHr.Properties.MaxLength = 2
        Me.cboxToHr.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboxToHr.Size = New System.Drawing.Size(36, 20)
        Me.cboxToHr.TabIndex = 36
        '
        'cboxFromHr
        '
        Me.cboxFromHr.EditValue = "00"
        Me.cboxFromHr.Location = New System.Drawing.Point(120, 0)
        Me.cboxFromHr.Name = "cboxFromHr"
        Me.cboxFromHr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxFromHr.Properties.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboxFromHr.Properties.MaxLength = 2
        Me.cboxFromHr.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboxFromHr.Size = New System.Drawing.Size(36, 20)
        Me.cboxFromHr.TabIndex = 35
        '
        'deServTo
        '
        Me.deServTo.EditValue = New Date(2008, 4, 22, 12, 7, 19, 126)
        Me.deServTo.Location = New System.Drawing.Point(36, 24)
        Me.deServTo.Name = "deServTo"
        Me.deServTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deServTo.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.deServTo.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.deServTo.Properties.Mask.EditMask = "g"
        Me.deServTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.deServTo.Size = New System.Drawing.Size(80, 20)
        Me.deServTo.TabIndex = 11
        '
        'LabelControl83
        '
        Me.LabelControl83.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl83.Appearance.Options.UseFont = True
        Me.LabelControl83.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl83.Name = "LabelControl83"
        Me.LabelControl83.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl83.TabIndex = 33
        Me.LabelControl83.Text = "From"
        '
        'deServFrom
        '
        Me.deServFrom.EditValue = New Date(2008, 4, 22, 12, 7, 19, 126)
        Me.deServFrom.Location = New System.Drawing.Point(36, 0)
        Me.deServFrom.Name = "deServFrom"
        Me.deServFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deServFrom.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.deServFrom.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.deServFrom.Properties.Mask.EditMask = "g"
        Me.deServFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.deServFrom.Size = New System.Drawing.Size(80, 20)
        Me.deServFrom.TabIndex = 10
        '
        'LabelControl95
        '
        Me.LabelControl95.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl95.Appearance.Options.UseFont = True
        Me.LabelControl95.Location = New System.Drawing.Point(0, 24)
        Me.LabelControl95.Name = "LabelControl95"
        Me.LabelControl95.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl95.TabIndex = 34
        Me.LabelControl95.Text = "To"
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.btnAddToSchedule)
        Me.PanelControl8.Controls.Add(Me.btnUpdateSelApp)
        Me.PanelControl8.Controls.Add(Me.btnRemoveSelApp)
        Me.PanelControl8.Controls.Add(Me.btnClearSchedInfo)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl8.Location = New System.Drawing.Point(2, 347)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(192, 98)
        Me.PanelControl8.TabIndex = 133
        '
        'btnAddToSchedule
        '
        Me.btnAddToSchedule.Appearance.Options.UseTextOptions = True
        Me.btnAddToSchedule.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddToSchedule.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddToSchedule.Enabled = False
        Me.btnAddToSchedule.Location = New System.Drawing.Point(2, 0)
        Me.btnAddToSchedule.Name = "btnAddToSchedule"
        Me.btnAddToSchedule.Size = New System.Drawing.Size(188, 24)
        Me.btnAddToSchedule.TabIndex = 12
        Me.btnAddToSchedule.Text = "Add to Schedule"
        '
        'btnUpdateSelApp
        '
        Me.btnUpdateSelApp.Appearance.Options.UseTextOptions = True
        Me.btnUpdateSelApp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateSelApp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnUpdateSelApp.Enabled = False
        Me.btnUpdateSelApp.Location = New System.Drawing.Point(2, 24)
        Me.btnUpdateSelApp.Name = "btnUpdateSelApp"
        Me.btnUpdateSelApp.Size = New System.Drawing.Size(188, 24)
        Me.btnUpdateSelApp.TabIndex = 13
        Me.btnUpdateSelApp.Text = "Update Selected"
        '
        'btnRemoveSelApp
        '
        Me.btnRemoveSelApp.Appearance.Options.UseTextOptions = True
        Me.btnRemoveSelApp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveSelApp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveSelApp.Enabled = False
        Me.btnRemoveSelApp.Location = New System.Drawing.Point(2, 48)
        Me.btnRemoveSelApp.Name = "btnRemoveSelApp"
        Me.btnRemoveSelApp.Size = New System.Drawing.Size(188, 24)
        Me.btnRemoveSelApp.TabIndex = 14
        Me.btnRemoveSelApp.Text = "Remove Selected"
        '
        'btnClearSchedInfo
        '
        Me.btnClearSchedInfo.Appearance.Options.UseTextOptions = True
        Me.btnClearSchedInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClearSchedInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnClearSchedInfo.Location = New System.Drawing.Point(2, 72)
        Me.btnClearSchedInfo.Name = "btnClearSchedInfo"
        Me.btnClearSchedInfo.Size = New System.Drawing.Size(188, 24)
        Me.btnClearSchedInfo.TabIndex = 15
        Me.btnClearSchedInfo.Text = "Clear Info"
        '
        'rgSched
        '
        Me.rgSched.Dock = System.Windows.Forms.DockStyle.Top
        Me.rgSched.Location = New System.Drawing.Point(2, 2)
        Me.rgSched.Name = "rgSched"
        Me.rgSched.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Staff"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sub Cont.")})
        Me.rgSched.Size = New System.Drawing.Size(192, 24)
        Me.rgSched.TabIndex = 5
        '
        'SchedServices
        '
        Me.SchedServices.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Month
        Me.SchedServices.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SchedServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchedServices.DragDropMode = DevExpress.XtraScheduler.DragDropMode.Manual
        Me.SchedServices.Location = New System.Drawing.Point(0, 0)
        Me.SchedServices.MenuManager = Me.BarManager1
        Me.SchedServices.Name = "SchedServices"
        Me.SchedServices.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedServices.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedServices.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedServices.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedServices.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedServices.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedServices.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.SchedServices.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedServices.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Always
        Me.SchedServices.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.SchedServices.ResourceNavigator.Visibility = DevExpress.XtraScheduler.ResourceNavigatorVisibility.Always
        Me.SchedServices.Size = New System.Drawing.Size(746, 415)
        Me.SchedServices.Start = New Date(2007, 11, 5, 0, 0, 0, 0)
        Me.SchedServices.Storage = Me.SchedulerStorage1
        Me.SchedServices.TabIndex = 53
        Me.SchedServices.TabStop = False
        Me.SchedServices.Text = "SchedulerControl1"
        '
        'SchedServices.Views.DayView
        '
        Me.SchedServices.Views.DayView.DayCount = 2
        Me.SchedServices.Views.DayView.Enabled = False
        Me.SchedServices.Views.DayView.NavigationButtonVisibility = DevExpress.XtraScheduler.NavigationButtonVisibility.Always
        Me.SchedServices.Views.DayView.ShowWorkTimeOnly = True
        Me.SchedServices.Views.DayView.TimeRulers.Add(TimeRuler1)
        Me.SchedServices.Views.DayView.TimeScale = System.TimeSpan.Parse("01:00:00")
        Me.SchedServices.Views.DayView.VisibleTime.End = System.TimeSpan.Parse("20:00:00")
        Me.SchedServices.Views.DayView.VisibleTime.Start = System.TimeSpan.Parse("06:00:00")
        Me.SchedServices.Views.DayView.WorkTime.End = System.TimeSpan.Parse("20:00:00")
        Me.SchedServices.Views.DayView.WorkTime.Start = System.TimeSpan.Parse("06:00:00")
        '
        'SchedServices.Views.MonthView
        '
        Me.SchedServices.Views.MonthView.AppointmentDisplayOptions.AppointmentAutoHeight = True
        Me.SchedServices.Views.MonthView.AppointmentDisplayOptions.EndTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Always
        Me.SchedServices.Views.MonthView.AppointmentDisplayOptions.StartTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Always
        Me.SchedServices.Views.MonthView.AppointmentDisplayOptions.TimeDisplayType = DevExpress.XtraScheduler.AppointmentTimeDisplayType.Text
        Me.SchedServices.Views.MonthView.CompressWeekend = False
        Me.SchedServices.Views.MonthView.ShowWeekend = False
        Me.SchedServices.Views.MonthView.WeekCount = 1
        '
        'SchedServices.Views.TimelineView
        '
        Me.SchedServices.Views.TimelineView.AppointmentDisplayOptions.AppointmentAutoHeight = True
        Me.SchedServices.Views.TimelineView.AppointmentDisplayOptions.EndTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.SchedServices.Views.TimelineView.AppointmentDisplayOptions.StartTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.SchedServices.Views.TimelineView.Enabled = False
        TimeScaleYear1.Enabled = False
        TimeScaleYear1.Width = 75
        TimeScaleQuarter1.Enabled = False
        TimeScaleQuarter1.Width = 75
        TimeScaleMonth1.Enabled = False
        TimeScaleMonth1.Width = 75
        TimeScaleWeek1.Width = 80
        TimeScaleDay1.Width = 80
        TimeScaleHour1.Enabled = False
        TimeScaleFixedInterval1.Enabled = False
        Me.SchedServices.Views.TimelineView.Scales.Add(TimeScaleYear1)
        Me.SchedServices.Views.TimelineView.Scales.Add(TimeScaleQuarter1)
        Me.SchedServices.Views.TimelineView.Scales.Add(TimeScaleMonth1)
        Me.SchedServices.Views.TimelineView.Scales.Add(TimeScaleWeek1)
        Me.SchedServices.Views.TimelineView.Scales.Add(TimeScaleDay1)
        Me.SchedServices.Views.TimelineView.Scales.Add(TimeScaleHour1)
        Me.SchedServices.Views.TimelineView.Scales.Add(TimeScaleFixedInterval1)
        '
        'SchedServices.Views.WeekView
        '
        Me.SchedServices.Views.WeekView.AppointmentDisplayOptions.AppointmentAutoHeight = True
        Me.SchedServices.Views.WeekView.Enabled = False
        '
        'SchedServices.Views.WorkWeekView
        '
        Me.SchedServices.Views.WorkWeekView.Enabled = False
        Me.SchedServices.Views.WorkWeekView.NavigationButtonVisibility = DevExpress.XtraScheduler.NavigationButtonVisibility.Always
        Me.SchedServices.Views.WorkWeekView.ShowFullWeek = True
        Me.SchedServices.Views.WorkWeekView.ShowWorkTimeOnly = True
        TimeRuler2.ShowMinutes = True
        Me.SchedServices.Views.WorkWeekView.TimeRulers.Add(TimeRuler2)
        Me.SchedServices.Views.WorkWeekView.TimeScale = System.TimeSpan.Parse("01:00:00")
        Me.SchedServices.Views.WorkWeekView.WorkTime.Start = System.TimeSpan.Parse("06:00:00")
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiCopyList1, Me.bbiCopyOrder1, Me.bbiPrintFOrd1, Me.bbiViewOrders1})
        Me.BarManager1.MaxItemId = 17
        '
        'bbiCopyList1
        '
        Me.bbiCopyList1.Caption = "Copy List Information"
        Me.bbiCopyList1.Id = 13
        Me.bbiCopyList1.Name = "bbiCopyList1"
        '
        'bbiCopyOrder1
        '
        Me.bbiCopyOrder1.Caption = "Copy Order"
        Me.bbiCopyOrder1.Id = 14
        Me.bbiCopyOrder1.Name = "bbiCopyOrder1"
        '
        'bbiPrintFOrd1
        '
        Me.bbiPrintFOrd1.Caption = "Print Factory Order for"
        Me.bbiPrintFOrd1.Id = 15
        Me.bbiPrintFOrd1.Name = "bbiPrintFOrd1"
        '
        'bbiViewOrders1
        '
        Me.bbiViewOrders1.Caption = "View Orders for"
        Me.bbiViewOrders1.Id = 16
        Me.bbiViewOrders1.Name = "bbiViewOrders1"
        '
        'PanelControl10
        '
        Me.PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl10.Controls.Add(Me.btnCreatePO)
        Me.PanelControl10.Controls.Add(Me.btnRefreshSched)
        Me.PanelControl10.Controls.Add(Me.chkboxShowWeekends)
        Me.PanelControl10.Controls.Add(Me.seWeeks)
        Me.PanelControl10.Controls.Add(Me.chkboxShowInfoForAllOrders)
        Me.PanelControl10.Controls.Add(Me.LabelControl98)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl10.Location = New System.Drawing.Point(0, 415)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(746, 32)
        Me.PanelControl10.TabIndex = 54
        '
        'btnCreatePO
        '
        Me.btnCreatePO.Appearance.Options.UseTextOptions = True
        Me.btnCreatePO.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCreatePO.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.btnCreatePO.Location = New System.Drawing.Point(440, 0)
        Me.btnCreatePO.Name = "btnCreatePO"
        Me.btnCreatePO.Size = New System.Drawing.Size(160, 32)
        Me.btnCreatePO.TabIndex = 123
        Me.btnCreatePO.Text = "Create P.O's for current order"
        '
        'btnRefreshSched
        '
        Me.btnRefreshSched.Appearance.Options.UseTextOptions = True
        Me.btnRefreshSched.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRefreshSched.Location = New System.Drawing.Point(352, 0)
        Me.btnRefreshSched.Name = "btnRefreshSched"
        Me.btnRefreshSched.Size = New System.Drawing.Size(80, 32)
        Me.btnRefreshSched.TabIndex = 16
        Me.btnRefreshSched.Text = "Refresh View"
        '
        'chkboxShowWeekends
        '
        Me.chkboxShowWeekends.Location = New System.Drawing.Point(120, 0)
        Me.chkboxShowWeekends.Name = "chkboxShowWeekends"
        Me.chkboxShowWeekends.Properties.Caption = "Show Weekends"
        Me.chkboxShowWeekends.Size = New System.Drawing.Size(106, 19)
        Me.chkboxShowWeekends.TabIndex = 11
        Me.chkboxShowWeekends.TabStop = False
        '
        'seWeeks
        '
        Me.seWeeks.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seWeeks.Location = New System.Drawing.Point(80, 8)
        Me.seWeeks.Name = "seWeeks"
        Me.seWeeks.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seWeeks.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seWeeks.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.seWeeks.Properties.MaxValue = New Decimal(New Integer() {4, 0, 0, 0})
        Me.seWeeks.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seWeeks.Size = New System.Drawing.Size(34, 20)
        Me.seWeeks.TabIndex = 12
        Me.seWeeks.TabStop = False
        '
        'chkboxShowInfoForAllOrders
        '
        Me.chkboxShowInfoForAllOrders.Location = New System.Drawing.Point(120, 16)
        Me.chkboxShowInfoForAllOrders.Name = "chkboxShowInfoForAllOrders"
        Me.chkboxShowInfoForAllOrders.Properties.Caption = "Show Info for All Orders for current View"
        Me.chkboxShowInfoForAllOrders.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.chkboxShowInfoForAllOrders.Size = New System.Drawing.Size(232, 19)
        Me.chkboxShowInfoForAllOrders.TabIndex = 13
        Me.chkboxShowInfoForAllOrders.TabStop = False
        '
        'LabelControl98
        '
        Me.LabelControl98.Location = New System.Drawing.Point(2, 11)
        Me.LabelControl98.Name = "LabelControl98"
        Me.LabelControl98.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl98.TabIndex = 122
        Me.LabelControl98.Text = "Weeks to Show"
        '
        'xtpPromoCodes
        '
        Me.xtpPromoCodes.Controls.Add(Me.SplitContainerControl3)
        Me.xtpPromoCodes.Name = "xtpPromoCodes"
        Me.xtpPromoCodes.Size = New System.Drawing.Size(948, 560)
        Me.xtpPromoCodes.Text = "Promotional Codes"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Horizontal = False
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.XtraScrollableControl2)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.GridOrdPromo)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(948, 560)
        Me.SplitContainerControl3.SplitterPosition = 253
        Me.SplitContainerControl3.TabIndex = 1
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.GridPromoCodes)
        Me.XtraScrollableControl2.Controls.Add(Me.PanelControl5)
        Me.XtraScrollableControl2.Controls.Add(Me.PanelControl3)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(948, 253)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'GridPromoCodes
        '
        Me.GridPromoCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPromoCodes.Location = New System.Drawing.Point(0, 32)
        Me.GridPromoCodes.MainView = Me.GridViewPromoCodes
        Me.GridPromoCodes.Name = "GridPromoCodes"
        Me.GridPromoCodes.Size = New System.Drawing.Size(948, 189)
        Me.GridPromoCodes.TabIndex = 113
        Me.GridPromoCodes.TabStop = False
        Me.GridPromoCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPromoCodes})
        '
        'GridViewPromoCodes
        '
        Me.GridViewPromoCodes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewPromoCodes.GridControl = Me.GridPromoCodes
        Me.GridViewPromoCodes.Name = "GridViewPromoCodes"
        Me.GridViewPromoCodes.OptionsBehavior.Editable = False
        Me.GridViewPromoCodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewPromoCodes.OptionsView.ColumnAutoWidth = False
        Me.GridViewPromoCodes.OptionsView.ShowGroupPanel = False
        Me.GridViewPromoCodes.OptionsView.ShowIndicator = False
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.LabelControl105)
        Me.PanelControl5.Controls.Add(Me.txtPromoCode)
        Me.PanelControl5.Controls.Add(Me.LabelControl94)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(948, 32)
        Me.PanelControl5.TabIndex = 112
        '
        'LabelControl105
        '
        Me.LabelControl105.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl105.Appearance.Options.UseFont = True
        Me.LabelControl105.Location = New System.Drawing.Point(236, 16)
        Me.LabelControl105.Name = "LabelControl105"
        Me.LabelControl105.Size = New System.Drawing.Size(460, 13)
        Me.LabelControl105.TabIndex = 111
        Me.LabelControl105.Text = "Please Note that promotional codes should be added as the last item on the order"
        '
        'txtPromoCode
        '
        Me.txtPromoCode.Location = New System.Drawing.Point(40, 8)
        Me.txtPromoCode.Name = "txtPromoCode"
        Me.txtPromoCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtPromoCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPromoCode.Size = New System.Drawing.Size(176, 20)
        Me.txtPromoCode.TabIndex = 0
        '
        'LabelControl94
        '
        Me.LabelControl94.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl94.Appearance.Options.UseFont = True
        Me.LabelControl94.Location = New System.Drawing.Point(10, 15)
        Me.LabelControl94.Name = "LabelControl94"
        Me.LabelControl94.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl94.TabIndex = 110
        Me.LabelControl94.Text = "Code"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.btnAddPromoCode)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 221)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(948, 32)
        Me.PanelControl3.TabIndex = 111
        '
        'btnAddPromoCode
        '
        Me.btnAddPromoCode.Appearance.Options.UseTextOptions = True
        Me.btnAddPromoCode.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddPromoCode.Location = New System.Drawing.Point(1, -1)
        Me.btnAddPromoCode.Name = "btnAddPromoCode"
        Me.btnAddPromoCode.Size = New System.Drawing.Size(158, 28)
        Me.btnAddPromoCode.TabIndex = 2
        Me.btnAddPromoCode.Text = "Add Code"
        '
        'GridOrdPromo
        '
        Me.GridOrdPromo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOrdPromo.Location = New System.Drawing.Point(0, 0)
        Me.GridOrdPromo.MainView = Me.GridViewOrdPromo
        Me.GridOrdPromo.Name = "GridOrdPromo"
        Me.GridOrdPromo.Size = New System.Drawing.Size(948, 270)
        Me.GridOrdPromo.TabIndex = 11
        Me.GridOrdPromo.TabStop = False
        Me.GridOrdPromo.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOrdPromo})
        '
        'GridViewOrdPromo
        '
        Me.GridViewOrdPromo.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewOrdPromo.GridControl = Me.GridOrdPromo
        Me.GridViewOrdPromo.Name = "GridViewOrdPromo"
        Me.GridViewOrdPromo.OptionsBehavior.Editable = False
        Me.GridViewOrdPromo.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewOrdPromo.OptionsView.ColumnAutoWidth = False
        Me.GridViewOrdPromo.OptionsView.ShowGroupPanel = False
        Me.GridViewOrdPromo.OptionsView.ShowIndicator = False
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.btnRemAllPromoCodes)
        Me.PanelControl2.Controls.Add(Me.btnRemPromoCode)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 270)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(948, 31)
        Me.PanelControl2.TabIndex = 12
        '
        'btnRemAllPromoCodes
        '
        Me.btnRemAllPromoCodes.Appearance.Options.UseTextOptions = True
        Me.btnRemAllPromoCodes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemAllPromoCodes.Location = New System.Drawing.Point(189, 0)
        Me.btnRemAllPromoCodes.Name = "btnRemAllPromoCodes"
        Me.btnRemAllPromoCodes.Size = New System.Drawing.Size(155, 28)
        Me.btnRemAllPromoCodes.TabIndex = 118
        Me.btnRemAllPromoCodes.TabStop = False
        Me.btnRemAllPromoCodes.Text = "Remove All Codes"
        '
        'btnRemPromoCode
        '
        Me.btnRemPromoCode.Appearance.Options.UseTextOptions = True
        Me.btnRemPromoCode.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemPromoCode.Location = New System.Drawing.Point(0, 1)
        Me.btnRemPromoCode.Name = "btnRemPromoCode"
        Me.btnRemPromoCode.Size = New System.Drawing.Size(152, 28)
        Me.btnRemPromoCode.TabIndex = 117
        Me.btnRemPromoCode.TabStop = False
        Me.btnRemPromoCode.Text = "Remove Selected Code"
        '
        'tpPricing
        '
        Me.tpPricing.Controls.Add(Me.SplitContainerControl1)
        Me.tpPricing.Name = "tpPricing"
    End Sub

End Class
