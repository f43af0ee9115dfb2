Partial Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        Dim TimeRuler19 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        Dim TimeScaleYear2 As DevExpress.XtraScheduler.TimeScaleYear = New DevExpress.XtraScheduler.TimeScaleYear
        Dim TimeScaleQuarter2 As DevExpress.XtraScheduler.TimeScaleQuarter = New DevExpress.XtraScheduler.TimeScaleQuarter
        Dim TimeScaleMonth2 As DevExpress.XtraScheduler.TimeScaleMonth = New DevExpress.XtraScheduler.TimeScaleMonth
        Dim TimeScaleWeek1 As DevExpress.XtraScheduler.TimeScaleWeek = New DevExpress.XtraScheduler.TimeScaleWeek
        Dim TimeScaleDay11 As DevExpress.XtraScheduler.TimeScaleDay = New DevExpress.XtraScheduler.TimeScaleDay
        Dim TimeScaleHour2 As DevExpress.XtraScheduler.TimeScaleHour = New DevExpress.XtraScheduler.TimeScaleHour
        Dim TimeScaleFixedInterval2 As DevExpress.XtraScheduler.TimeScaleFixedInterval = New DevExpress.XtraScheduler.TimeScaleFixedInterval
        Dim TimeRuler20 As DevExpress.XtraScheduler.TimeRuler = New DevExpress.XtraScheduler.TimeRuler
        '
        'LabelControl59
        '
        Me.LabelControl59.TabIndex = 93
        Me.LabelControl59.Text = "Overtime Limit"
        '
        'chkFlex
        '
        Me.chkFlex.Location = New System.Drawing.Point(287, 94)
        Me.chkFlex.Name = "chkFlex"
        Me.chkFlex.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFlex.Properties.Appearance.Options.UseFont = True
        Me.chkFlex.Properties.Caption = "Flex Time"
        Me.chkFlex.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkFlex.Size = New System.Drawing.Size(81, 19)
        Me.chkFlex.TabIndex = 92
        '
        'lblTotalEntitle
        '
        Me.lblTotalEntitle.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalEntitle.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.lblTotalEntitle.Appearance.Options.UseFont = True
        Me.lblTotalEntitle.Appearance.Options.UseForeColor = True
        Me.lblTotalEntitle.Location = New System.Drawing.Point(233, 186)
        Me.lblTotalEntitle.Name = "lblTotalEntitle"
        Me.lblTotalEntitle.Size = New System.Drawing.Size(0, 14)
        Me.lblTotalEntitle.TabIndex = 33
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(47, 14)
        Me.LabelControl18.TabIndex = 9
        Me.LabelControl18.Text = "Division"
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(185, 186)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(25, 14)
        Me.LabelControl27.TabIndex = 89
        Me.LabelControl27.Text = "Days"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(3, 25)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(74, 14)
        Me.LabelControl17.TabIndex = 8
        Me.LabelControl17.Text = "Department"
        '
        'txtLeave
        '
        Me.txtLeave.Location = New System.Drawing.Point(122, 186)
        Me.txtLeave.Name = "txtLeave"
        Me.txtLeave.Properties.Mask.EditMask = "n0"
        Me.txtLeave.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtLeave.Size = New System.Drawing.Size(59, 20)
        Me.txtLeave.TabIndex = 88
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.Location = New System.Drawing.Point(3, 69)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(82, 14)
        Me.LabelControl36.TabIndex = 12
        Me.LabelControl36.Text = "Line Manager"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(3, 186)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(111, 14)
        Me.LabelControl21.TabIndex = 87
        Me.LabelControl21.Text = "Leave Entitlement"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(3, 47)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(52, 14)
        Me.LabelControl16.TabIndex = 7
        Me.LabelControl16.Text = "Job Title"
        '
        'radiogroupRate
        '
        Me.radiogroupRate.Location = New System.Drawing.Point(192, 96)
        Me.radiogroupRate.Name = "radiogroupRate"
        Me.radiogroupRate.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radiogroupRate.Properties.Appearance.Options.UseBackColor = True
        Me.radiogroupRate.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Hourly Pay"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Monthly Pay"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Yearly Pay")})
        Me.radiogroupRate.Size = New System.Drawing.Size(89, 57)
        Me.radiogroupRate.TabIndex = 86
        '
        'txtJobTitle
        '
        Me.txtJobTitle.Location = New System.Drawing.Point(93, 47)
        Me.txtJobTitle.Name = "txtJobTitle"
        Me.txtJobTitle.Size = New System.Drawing.Size(166, 20)
        Me.txtJobTitle.TabIndex = 36
        '
        'radiogroupEmpType
        '
        Me.radiogroupEmpType.Location = New System.Drawing.Point(96, 96)
        Me.radiogroupEmpType.Name = "radiogroupEmpType"
        Me.radiogroupEmpType.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radiogroupEmpType.Properties.Appearance.Options.UseBackColor = True
        Me.radiogroupEmpType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Permanent"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Temporary"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Contract")})
        Me.radiogroupEmpType.Size = New System.Drawing.Size(85, 57)
        Me.radiogroupEmpType.TabIndex = 85
        '
        'comboDepartment
        '
        Me.comboDepartment.Location = New System.Drawing.Point(93, 25)
        Me.comboDepartment.Name = "comboDepartment"
        Me.comboDepartment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDepartment.Size = New System.Drawing.Size(166, 20)
        Me.comboDepartment.TabIndex = 42
        '
        'radiogroupTime
        '
        Me.radiogroupTime.Location = New System.Drawing.Point(5, 96)
        Me.radiogroupTime.Name = "radiogroupTime"
        Me.radiogroupTime.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radiogroupTime.Properties.Appearance.Options.UseBackColor = True
        Me.radiogroupTime.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Full Time"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Part Time")})
        Me.radiogroupTime.Size = New System.Drawing.Size(85, 41)
        Me.radiogroupTime.TabIndex = 84
        '
        'comboDivision
        '
        Me.comboDivision.Location = New System.Drawing.Point(93, 3)
        Me.comboDivision.Name = "comboDivision"
        Me.comboDivision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDivision.Size = New System.Drawing.Size(166, 20)
        Me.comboDivision.TabIndex = 43
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(185, 160)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(72, 14)
        Me.LabelControl24.TabIndex = 83
        Me.LabelControl24.Text = "Rate of Pay"
        '
        'chkRoleCanSell
        '
        Me.chkRoleCanSell.Location = New System.Drawing.Point(2, 208)
        Me.chkRoleCanSell.Name = "chkRoleCanSell"
        Me.chkRoleCanSell.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRoleCanSell.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkRoleCanSell.Properties.Appearance.Options.UseFont = True
        Me.chkRoleCanSell.Properties.Appearance.Options.UseForeColor = True
        Me.chkRoleCanSell.Properties.Caption = "Can Sell"
        Me.chkRoleCanSell.Size = New System.Drawing.Size(75, 19)
        Me.chkRoleCanSell.TabIndex = 45
        '
        'lblRate
        '
        Me.lblRate.Location = New System.Drawing.Point(263, 161)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(0, 13)
        Me.lblRate.TabIndex = 82
        '
        'comboLine
        '
        Me.comboLine.Location = New System.Drawing.Point(93, 69)
        Me.comboLine.Name = "comboLine"
        Me.comboLine.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboLine.Size = New System.Drawing.Size(166, 20)
        Me.comboLine.TabIndex = 77
        '
        'txtSalary
        '
        Me.txtSalary.Location = New System.Drawing.Point(48, 160)
        Me.txtSalary.Name = "txtSalary"
        Me.txtSalary.Properties.DisplayFormat.FormatString = "c"
        Me.txtSalary.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtSalary.Properties.Mask.EditMask = "c"
        Me.txtSalary.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSalary.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSalary.Size = New System.Drawing.Size(133, 20)
        Me.txtSalary.TabIndex = 81
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(3, 160)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(37, 14)
        Me.LabelControl25.TabIndex = 80
        Me.LabelControl25.Text = "Salary"
        '
        'tabPageSchedule
        '
        Me.tabPageSchedule.Controls.Add(Me.schedStaffHours)
        Me.tabPageSchedule.Controls.Add(Me.pnlApplyCancel)
        Me.tabPageSchedule.Controls.Add(Me.pnlFlex)
        Me.tabPageSchedule.Controls.Add(Me.pnlTimes)
        Me.tabPageSchedule.Controls.Add(Me.PanelControl9)
        Me.tabPageSchedule.Controls.Add(Me.PanelControl12)
        Me.tabPageSchedule.Name = "tabPageSchedule"
        Me.tabPageSchedule.Size = New System.Drawing.Size(1201, 438)
        Me.tabPageSchedule.Text = "Scheduling"
        '
        'schedStaffHours
        '
        Me.schedStaffHours.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.WorkWeek
        Me.schedStaffHours.Appearance.HeaderCaption.Options.UseBackColor = True
        Me.schedStaffHours.Appearance.HeaderCaption.Options.UseBorderColor = True
        Me.schedStaffHours.Appearance.HeaderCaption.Options.UseFont = True
        Me.schedStaffHours.Appearance.HeaderCaption.Options.UseForeColor = True
        Me.schedStaffHours.Appearance.HeaderCaptionLine.Options.UseBackColor = True
        Me.schedStaffHours.Appearance.HeaderCaptionLine.Options.UseBorderColor = True
        Me.schedStaffHours.Appearance.HeaderCaptionLine.Options.UseFont = True
        Me.schedStaffHours.Appearance.HeaderCaptionLine.Options.UseForeColor = True
        Me.schedStaffHours.Appearance.HeaderCaptionLine.Options.UseImage = True
        Me.schedStaffHours.Appearance.HeaderCaptionLine.Options.UseTextOptions = True
        Me.schedStaffHours.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.schedStaffHours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.schedStaffHours.Location = New System.Drawing.Point(0, 252)
        Me.schedStaffHours.Name = "schedStaffHours"
        Me.schedStaffHours.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedStaffHours.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedStaffHours.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedStaffHours.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedStaffHours.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedStaffHours.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedStaffHours.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.schedStaffHours.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedStaffHours.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Always
        Me.schedStaffHours.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.schedStaffHours.Size = New System.Drawing.Size(1201, 186)
        Me.schedStaffHours.Start = New Date(2007, 10, 1, 0, 0, 0, 0)
        Me.schedStaffHours.Storage = Me.schedStoreStaffHours
        Me.schedStaffHours.TabIndex = 12
        Me.schedStaffHours.Text = "SchedulerControl1"
        Me.schedStaffHours.Views.DayView.Enabled = False
        Me.schedStaffHours.Views.DayView.TimeRulers.Add(TimeRuler19)
        Me.schedStaffHours.Views.MonthView.Enabled = False
        Me.schedStaffHours.Views.TimelineView.Enabled = False
        TimeScaleYear2.Enabled = False
        TimeScaleQuarter2.Enabled = False
        TimeScaleMonth2.Enabled = False
        TimeScaleWeek1.Enabled = False
        TimeScaleDay11.DisplayFormat = "dddd"
        TimeScaleDay11.Width = 80
        TimeScaleHour2.Enabled = False
        TimeScaleFixedInterval2.Enabled = False
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleYear2)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleQuarter2)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleMonth2)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleWeek1)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleDay11)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleHour2)
        Me.schedStaffHours.Views.TimelineView.Scales.Add(TimeScaleFixedInterval2)
        Me.schedStaffHours.Views.WeekView.Enabled = False
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaption.Options.UseBackColor = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaption.Options.UseBorderColor = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaption.Options.UseFont = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaption.Options.UseForeColor = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaption.Options.UseImage = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaption.Options.UseTextOptions = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaptionLine.Options.UseBackColor = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaptionLine.Options.UseBorderColor = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaptionLine.Options.UseFont = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaptionLine.Options.UseForeColor = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaptionLine.Options.UseImage = True
        Me.schedStaffHours.Views.WorkWeekView.Appearance.HeaderCaptionLine.Options.UseTextOptions = True
        Me.schedStaffHours.Views.WorkWeekView.AppointmentDisplayOptions.EndTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.schedStaffHours.Views.WorkWeekView.AppointmentDisplayOptions.StartTimeVisibility = DevExpress.XtraScheduler.AppointmentTimeVisibility.Never
        Me.schedStaffHours.Views.WorkWeekView.AppointmentDisplayOptions.StatusDisplayType = DevExpress.XtraScheduler.AppointmentStatusDisplayType.Never
        Me.schedStaffHours.Views.WorkWeekView.DayCount = 7
        Me.schedStaffHours.Views.WorkWeekView.NavigationButtonVisibility = DevExpress.XtraScheduler.NavigationButtonVisibility.Never
        Me.schedStaffHours.Views.WorkWeekView.ShowAllDayArea = False
        Me.schedStaffHours.Views.WorkWeekView.ShowFullWeek = True
        Me.schedStaffHours.Views.WorkWeekView.TimeRulers.Add(TimeRuler20)
        Me.schedStaffHours.Views.WorkWeekView.TimeScale = System.TimeSpan.Parse("01:00:00")
        Me.schedStaffHours.Views.WorkWeekView.VisibleTime.End = System.TimeSpan.Parse("1.07:00:00")
        Me.schedStaffHours.Views.WorkWeekView.VisibleTime.Start = System.TimeSpan.Parse("08:00:00")
        '
        'pnlApplyCancel
        '
        Me.pnlApplyCancel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlApplyCancel.Controls.Add(Me.bttnSchedSave)
        Me.pnlApplyCancel.Controls.Add(Me.bttnSchedCancel)
        Me.pnlApplyCancel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlApplyCancel.Location = New System.Drawing.Point(0, 216)
        Me.pnlApplyCancel.Name = "pnlApplyCancel"
        Me.pnlApplyCancel.Size = New System.Drawing.Size(1201, 36)
        Me.pnlApplyCancel.TabIndex = 99
        '
        'bttnSchedSave
        '
        Me.bttnSchedSave.ImageIndex = 1
        Me.bttnSchedSave.ImageList = Me.ImageCollection1
        Me.bttnSchedSave.Location = New System.Drawing.Point(3, 3)
        Me.bttnSchedSave.Name = "bttnSchedSave"
        Me.bttnSchedSave.Size = New System.Drawing.Size(111, 28)
        Me.bttnSchedSave.TabIndex = 92
        Me.bttnSchedSave.Text = "Apply Changes"
        '
        'bttnSchedCancel
        '
        Me.bttnSchedCancel.ImageList = Me.ImageCollection1
        Me.bttnSchedCancel.Location = New System.Drawing.Point(124, 3)
        Me.bttnSchedCancel.Name = "bttnSchedCancel"
        Me.bttnSchedCancel.Size = New System.Drawing.Size(111, 28)
        Me.bttnSchedCancel.TabIndex = 93
        Me.bttnSchedCancel.Text = "Cancel Changes"
        '
        'pnlFlex
        '
        Me.pnlFlex.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlFlex.Controls.Add(Me.timeFlexStartThursday)
        Me.pnlFlex.Controls.Add(Me.timeFlexStartMonday)
        Me.pnlFlex.Controls.Add(Me.timeFlexStartTuesday)
        Me.pnlFlex.Controls.Add(Me.timeFlexStartSaturday)
        Me.pnlFlex.Controls.Add(Me.timeFlexStartSunday)
        Me.pnlFlex.Controls.Add(Me.timeFlexStartWednesday)
        Me.pnlFlex.Controls.Add(Me.timeFlexStartFriday)
        Me.pnlFlex.Controls.Add(Me.LabelControl56)
        Me.pnlFlex.Controls.Add(Me.timeFlexFinThursday)
        Me.pnlFlex.Controls.Add(Me.timeFlexFinMonday)
        Me.pnlFlex.Controls.Add(Me.timeFlexFinTuesday)
        Me.pnlFlex.Controls.Add(Me.timeFlexFinSaturday)
        Me.pnlFlex.Controls.Add(Me.timeFlexFinSunday)
        Me.pnlFlex.Controls.Add(Me.timeFlexFinWednesday)
        Me.pnlFlex.Controls.Add(Me.timeFlexFinFriday)
        Me.pnlFlex.Controls.Add(Me.LabelControl57)
        Me.pnlFlex.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFlex.Location = New System.Drawing.Point(0, 169)
        Me.pnlFlex.MinimumSize = New System.Drawing.Size(800, 0)
        Me.pnlFlex.Name = "pnlFlex"
        Me.pnlFlex.Size = New System.Drawing.Size(1201, 47)
        Me.pnlFlex.TabIndex = 73
        '
        'timeFlexStartThursday
        '
        Me.timeFlexStartThursday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexStartThursday.Enabled = False
        Me.timeFlexStartThursday.Location = New System.Drawing.Point(401, 3)
        Me.timeFlexStartThursday.Name = "timeFlexStartThursday"
        Me.timeFlexStartThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexStartThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexStartThursday.Properties.NullText = "00:00"
        Me.timeFlexStartThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexStartThursday.TabIndex = 102
        '
        'timeFlexStartMonday
        '
        Me.timeFlexStartMonday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexStartMonday.Enabled = False
        Me.timeFlexStartMonday.Location = New System.Drawing.Point(83, 3)
        Me.timeFlexStartMonday.Name = "timeFlexStartMonday"
        Me.timeFlexStartMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexStartMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexStartMonday.Properties.NullText = "00:00"
        Me.timeFlexStartMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexStartMonday.TabIndex = 101
        '
        'timeFlexStartTuesday
        '
        Me.timeFlexStartTuesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexStartTuesday.Enabled = False
        Me.timeFlexStartTuesday.Location = New System.Drawing.Point(189, 3)
        Me.timeFlexStartTuesday.Name = "timeFlexStartTuesday"
        Me.timeFlexStartTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexStartTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexStartTuesday.Properties.NullText = "00:00"
        Me.timeFlexStartTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexStartTuesday.TabIndex = 100
        '
        'timeFlexStartSaturday
        '
        Me.timeFlexStartSaturday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexStartSaturday.Enabled = False
        Me.timeFlexStartSaturday.Location = New System.Drawing.Point(613, 3)
        Me.timeFlexStartSaturday.Name = "timeFlexStartSaturday"
        Me.timeFlexStartSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexStartSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexStartSaturday.Properties.NullText = "00:00"
        Me.timeFlexStartSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexStartSaturday.TabIndex = 99
        '
        'timeFlexStartSunday
        '
        Me.timeFlexStartSunday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexStartSunday.Enabled = False
        Me.timeFlexStartSunday.Location = New System.Drawing.Point(719, 3)
        Me.timeFlexStartSunday.Name = "timeFlexStartSunday"
        Me.timeFlexStartSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexStartSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexStartSunday.Properties.NullText = "00:00"
        Me.timeFlexStartSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexStartSunday.TabIndex = 98
        '
        'timeFlexStartWednesday
        '
        Me.timeFlexStartWednesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexStartWednesday.Enabled = False
        Me.timeFlexStartWednesday.Location = New System.Drawing.Point(295, 3)
        Me.timeFlexStartWednesday.Name = "timeFlexStartWednesday"
        Me.timeFlexStartWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexStartWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexStartWednesday.Properties.NullText = "00:00"
        Me.timeFlexStartWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexStartWednesday.TabIndex = 97
        '
        'timeFlexStartFriday
        '
        Me.timeFlexStartFriday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexStartFriday.Enabled = False
        Me.timeFlexStartFriday.Location = New System.Drawing.Point(508, 3)
        Me.timeFlexStartFriday.Name = "timeFlexStartFriday"
        Me.timeFlexStartFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexStartFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexStartFriday.Properties.NullText = "00:00"
        Me.timeFlexStartFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexStartFriday.TabIndex = 96
        '
        'LabelControl56
        '
        Me.LabelControl56.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl56.Appearance.Options.UseFont = True
        Me.LabelControl56.Location = New System.Drawing.Point(18, 5)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(59, 14)
        Me.LabelControl56.TabIndex = 95
        Me.LabelControl56.Text = "Flex Start"
        '
        'timeFlexFinThursday
        '
        Me.timeFlexFinThursday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexFinThursday.Enabled = False
        Me.timeFlexFinThursday.Location = New System.Drawing.Point(401, 24)
        Me.timeFlexFinThursday.Name = "timeFlexFinThursday"
        Me.timeFlexFinThursday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexFinThursday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexFinThursday.Properties.NullText = "00:00"
        Me.timeFlexFinThursday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexFinThursday.TabIndex = 94
        '
        'timeFlexFinMonday
        '
        Me.timeFlexFinMonday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexFinMonday.Enabled = False
        Me.timeFlexFinMonday.Location = New System.Drawing.Point(83, 24)
        Me.timeFlexFinMonday.Name = "timeFlexFinMonday"
        Me.timeFlexFinMonday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexFinMonday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexFinMonday.Properties.NullText = "00:00"
        Me.timeFlexFinMonday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexFinMonday.TabIndex = 93
        '
        'timeFlexFinTuesday
        '
        Me.timeFlexFinTuesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexFinTuesday.Enabled = False
        Me.timeFlexFinTuesday.Location = New System.Drawing.Point(189, 24)
        Me.timeFlexFinTuesday.Name = "timeFlexFinTuesday"
        Me.timeFlexFinTuesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexFinTuesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexFinTuesday.Properties.NullText = "00:00"
        Me.timeFlexFinTuesday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexFinTuesday.TabIndex = 92
        '
        'timeFlexFinSaturday
        '
        Me.timeFlexFinSaturday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexFinSaturday.Enabled = False
        Me.timeFlexFinSaturday.Location = New System.Drawing.Point(613, 24)
        Me.timeFlexFinSaturday.Name = "timeFlexFinSaturday"
        Me.timeFlexFinSaturday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexFinSaturday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexFinSaturday.Properties.NullText = "00:00"
        Me.timeFlexFinSaturday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexFinSaturday.TabIndex = 91
        '
        'timeFlexFinSunday
        '
        Me.timeFlexFinSunday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexFinSunday.Enabled = False
        Me.timeFlexFinSunday.Location = New System.Drawing.Point(719, 24)
        Me.timeFlexFinSunday.Name = "timeFlexFinSunday"
        Me.timeFlexFinSunday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexFinSunday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexFinSunday.Properties.NullText = "00:00"
        Me.timeFlexFinSunday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexFinSunday.TabIndex = 90
        '
        'timeFlexFinWednesday
        '
        Me.timeFlexFinWednesday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexFinWednesday.Enabled = False
        Me.timeFlexFinWednesday.Location = New System.Drawing.Point(295, 24)
        Me.timeFlexFinWednesday.Name = "timeFlexFinWednesday"
        Me.timeFlexFinWednesday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexFinWednesday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexFinWednesday.Properties.NullText = "00:00"
        Me.timeFlexFinWednesday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexFinWednesday.TabIndex = 89
        '
        'timeFlexFinFriday
        '
        Me.timeFlexFinFriday.EditValue = New Date(2007, 10, 19, 0, 0, 0, 0)
        Me.timeFlexFinFriday.Enabled = False
        Me.timeFlexFinFriday.Location = New System.Drawing.Point(508, 24)
        Me.timeFlexFinFriday.Name = "timeFlexFinFriday"
        Me.timeFlexFinFriday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.timeFlexFinFriday.Properties.Mask.EditMask = "HH:mm"
        Me.timeFlexFinFriday.Properties.NullText = "00:00"
        Me.timeFlexFinFriday.Size = New System.Drawing.Size(70, 20)
        Me.timeFlexFinFriday.TabIndex = 88
        '
        'LabelControl57
        '
        Me.LabelControl57.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl57.Appearance.Options.UseFont = True
        Me.LabelControl57.Location = New System.Drawing.Point(16, 26)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(61, 14)
        Me.LabelControl57.TabIndex = 87
        Me.LabelControl57.Text = "Flex Finish"
        '
        'pnlTimes
        '
        Me.pnlTimes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlTimes.Controls.Add(Me.chkMonday)
        Me.pnlTimes.Controls.Add(Me.timeLunchStartSunday)
        Me.pnlTimes.Controls.Add(Me.LabelControl44)
        Me.pnlTimes.Controls.Add(Me.timeLunchStartSaturday)
        Me.pnlTimes.Controls.Add(Me.timeLunchStartWednesday)
        Me.pnlTimes.Controls.Add(Me.timeLunchFinThursday)
        Me.pnlTimes.Controls.Add(Me.timeLunchStartTuesday)
        Me.pnlTimes.Controls.Add(Me.LabelControl47)
        Me.pnlTimes.Controls.Add(Me.timeLunchStartFriday)
        Me.pnlTimes.Controls.Add(Me.LabelControl48)
        Me.pnlTimes.Controls.Add(Me.timeLunchStartMonday)
        Me.pnlTimes.Controls.Add(Me.timeLunchFinMonday)
        Me.pnlTimes.Controls.Add(Me.timeStartFriday)
        Me.pnlTimes.Controls.Add(Me.timeStartThursday)
        Me.pnlTimes.Controls.Add(Me.timeLunchStartThursday)
        Me.pnlTimes.Controls.Add(Me.timeLunchFinTuesday)
        Me.pnlTimes.Controls.Add(Me.timeFinThursday)
        Me.pnlTimes.Controls.Add(Me.timeFinFriday)
        Me.pnlTimes.Controls.Add(Me.chkTuesday)
        Me.pnlTimes.Controls.Add(Me.timeLunchFinSaturday)
        Me.pnlTimes.Controls.Add(Me.timeFinMonday)
        Me.pnlTimes.Controls.Add(Me.timeStartMonday)
        Me.pnlTimes.Controls.Add(Me.chkWednesday)
        Me.pnlTimes.Controls.Add(Me.timeLunchFinSunday)
        Me.pnlTimes.Controls.Add(Me.timeStartWednesday)
        Me.pnlTimes.Controls.Add(Me.timeFinWednesday)
        Me.pnlTimes.Controls.Add(Me.chkThursday)
        Me.pnlTimes.Controls.Add(Me.timeLunchFinWednesday)
        Me.pnlTimes.Controls.Add(Me.timeFinTuesday)
        Me.pnlTimes.Controls.Add(Me.timeStartTuesday)
        Me.pnlTimes.Controls.Add(Me.chkFriday)
        Me.pnlTimes.Controls.Add(Me.timeLunchFinFriday)
        Me.pnlTimes.Controls.Add(Me.timeStartSunday)
        Me.pnlTimes.Controls.Add(Me.timeFinSunday)
        Me.pnlTimes.Controls.Add(Me.chkSaturday)
        Me.pnlTimes.Controls.Add(Me.LabelControl19)
        Me.pnlTimes.Controls.Add(Me.timeFinSaturday)
        Me.pnlTimes.Controls.Add(Me.timeStartSaturday)
        Me.pnlTimes.Controls.Add(Me.chkSunday)
        Me.pnlTimes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTimes.Location = New System.Drawing.Point(0, 60)
    End Sub

End Class
