Partial Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.gridviewCourses.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewCourses.OptionsView.ShowGroupPanel = False
        Me.gridviewCourses.OptionsView.ShowIndicator = False
        Me.bttnAdd.Appearance.Options.UseTextOptions = True
        Me.bttnAdd.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnAdd.ImageIndex = 3
        Me.bttnAdd.ImageList = Me.ImageCollection1
        Me.bttnAdd.Location = New System.Drawing.Point(434, 21)
        Me.bttnAdd.Name = "bttnAdd"
        Me.bttnAdd.Size = New System.Drawing.Size(84, 35)
        Me.bttnAdd.TabIndex = 27
        Me.bttnAdd.Text = "Add Course"
        '
        'pnl3rdParty
        '
        Me.pnl3rdParty.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnl3rdParty.Controls.Add(Me.chk3rdPayed)
        Me.pnl3rdParty.Controls.Add(Me.radio3rdDay)
        Me.pnl3rdParty.Controls.Add(Me.txt3rdName)
        Me.pnl3rdParty.Controls.Add(Me.bttnSave3rdParty)
        Me.pnl3rdParty.Controls.Add(Me.LabelControl54)
        Me.pnl3rdParty.Controls.Add(Me.LabelControl55)
        Me.pnl3rdParty.Controls.Add(Me.time3rdEnd)
        Me.pnl3rdParty.Controls.Add(Me.date3rdEnd)
        Me.pnl3rdParty.Controls.Add(Me.LabelControl53)
        Me.pnl3rdParty.Controls.Add(Me.LabelControl52)
        Me.pnl3rdParty.Controls.Add(Me.time3rdStart)
        Me.pnl3rdParty.Controls.Add(Me.date3rdStart)
        Me.pnl3rdParty.Controls.Add(Me.LabelControl51)
        Me.pnl3rdParty.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnl3rdParty.Location = New System.Drawing.Point(231, 0)
        Me.pnl3rdParty.Name = "pnl3rdParty"
        Me.pnl3rdParty.Size = New System.Drawing.Size(218, 207)
        Me.pnl3rdParty.TabIndex = 41
        Me.pnl3rdParty.Visible = False
        '
        'chk3rdPayed
        '
        Me.chk3rdPayed.Location = New System.Drawing.Point(107, 131)
        Me.chk3rdPayed.Name = "chk3rdPayed"
        Me.chk3rdPayed.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk3rdPayed.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chk3rdPayed.Properties.Appearance.Options.UseFont = True
        Me.chk3rdPayed.Properties.Appearance.Options.UseForeColor = True
        Me.chk3rdPayed.Properties.Caption = "Payed"
        Me.chk3rdPayed.Size = New System.Drawing.Size(105, 19)
        Me.chk3rdPayed.TabIndex = 51
        '
        'radio3rdDay
        '
        Me.radio3rdDay.Location = New System.Drawing.Point(6, 131)
        Me.radio3rdDay.Name = "radio3rdDay"
        Me.radio3rdDay.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radio3rdDay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radio3rdDay.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.radio3rdDay.Properties.Appearance.Options.UseBackColor = True
        Me.radio3rdDay.Properties.Appearance.Options.UseFont = True
        Me.radio3rdDay.Properties.Appearance.Options.UseForeColor = True
        Me.radio3rdDay.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Full Day"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Half Day")})
        Me.radio3rdDay.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.radio3rdDay.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.radio3rdDay.Size = New System.Drawing.Size(100, 62)
        Me.radio3rdDay.TabIndex = 50
        Me.radio3rdDay.Visible = False
        '
        'txt3rdName
        '
        Me.txt3rdName.Location = New System.Drawing.Point(6, 25)
        Me.txt3rdName.Name = "txt3rdName"
        Me.txt3rdName.Size = New System.Drawing.Size(206, 20)
        Me.txt3rdName.TabIndex = 49
        '
        'bttnSave3rdParty
        '
        Me.bttnSave3rdParty.Appearance.Options.UseTextOptions = True
        Me.bttnSave3rdParty.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnSave3rdParty.ImageIndex = 3
        Me.bttnSave3rdParty.ImageList = Me.ImageCollection1
        Me.bttnSave3rdParty.Location = New System.Drawing.Point(128, 158)
        Me.bttnSave3rdParty.Name = "bttnSave3rdParty"
        Me.bttnSave3rdParty.Size = New System.Drawing.Size(84, 35)
        Me.bttnSave3rdParty.TabIndex = 48
        Me.bttnSave3rdParty.Text = "Add Course"
        '
        'LabelControl54
        '
        Me.LabelControl54.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl54.Appearance.Options.UseFont = True
        Me.LabelControl54.Location = New System.Drawing.Point(6, 91)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(51, 14)
        Me.LabelControl54.TabIndex = 47
        Me.LabelControl54.Text = "End Date"
        '
        'LabelControl55
        '
        Me.LabelControl55.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl55.Appearance.Options.UseFont = True
        Me.LabelControl55.Location = New System.Drawing.Point(112, 91)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(52, 14)
        Me.LabelControl55.TabIndex = 46
        Me.LabelControl55.Text = "End Time"
        '
        'time3rdEnd
        '
        Me.time3rdEnd.EditValue = New Date(2008, 2, 11, 0, 0, 0, 0)
        Me.time3rdEnd.Location = New System.Drawing.Point(112, 105)
        Me.time3rdEnd.Name = "time3rdEnd"
        Me.time3rdEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.time3rdEnd.Size = New System.Drawing.Size(100, 20)
        Me.time3rdEnd.TabIndex = 45
        '
        'date3rdEnd
        '
        Me.date3rdEnd.EditValue = Nothing
        Me.date3rdEnd.Location = New System.Drawing.Point(6, 105)
        Me.date3rdEnd.Name = "date3rdEnd"
        Me.date3rdEnd.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.date3rdEnd.Size = New System.Drawing.Size(100, 20)
        Me.date3rdEnd.TabIndex = 44
        '
        'LabelControl53
        '
        Me.LabelControl53.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl53.Appearance.Options.UseFont = True
        Me.LabelControl53.Location = New System.Drawing.Point(6, 51)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(57, 14)
        Me.LabelControl53.TabIndex = 43
        Me.LabelControl53.Text = "Start Date"
        '
        'LabelControl52
        '
        Me.LabelControl52.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl52.Appearance.Options.UseFont = True
        Me.LabelControl52.Location = New System.Drawing.Point(112, 51)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(58, 14)
        Me.LabelControl52.TabIndex = 42
        Me.LabelControl52.Text = "Start Time"
        '
        'time3rdStart
        '
        Me.time3rdStart.EditValue = New Date(2008, 2, 11, 0, 0, 0, 0)
        Me.time3rdStart.Location = New System.Drawing.Point(112, 65)
        Me.time3rdStart.Name = "time3rdStart"
        Me.time3rdStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.time3rdStart.Size = New System.Drawing.Size(100, 20)
        Me.time3rdStart.TabIndex = 41
        '
        'date3rdStart
        '
        Me.date3rdStart.EditValue = Nothing
        Me.date3rdStart.Location = New System.Drawing.Point(6, 65)
        Me.date3rdStart.Name = "date3rdStart"
        Me.date3rdStart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.date3rdStart.Size = New System.Drawing.Size(100, 20)
        Me.date3rdStart.TabIndex = 40
        '
        'LabelControl51
        '
        Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl51.Appearance.Options.UseFont = True
        Me.LabelControl51.Location = New System.Drawing.Point(6, 8)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(72, 14)
        Me.LabelControl51.TabIndex = 39
        Me.LabelControl51.Text = "Course Name"
        '
        'pnlPlans
        '
        Me.pnlPlans.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlPlans.Controls.Add(Me.gridPlans)
        Me.pnlPlans.Controls.Add(Me.PanelControl8)
        Me.pnlPlans.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlPlans.Location = New System.Drawing.Point(81, 0)
        Me.pnlPlans.Name = "pnlPlans"
        Me.pnlPlans.Size = New System.Drawing.Size(150, 207)
        Me.pnlPlans.TabIndex = 38
        Me.pnlPlans.Visible = False
        '
        'gridPlans
        '
        Me.gridPlans.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridPlans.EmbeddedNavigator
        '
        Me.gridPlans.EmbeddedNavigator.Name = ""
        Me.gridPlans.Location = New System.Drawing.Point(0, 22)
        Me.gridPlans.MainView = Me.gridviewPlans
        Me.gridPlans.Name = "gridPlans"
        Me.gridPlans.Size = New System.Drawing.Size(150, 185)
        Me.gridPlans.TabIndex = 36
        Me.gridPlans.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewPlans})
        '
        'gridviewPlans
        '
        Me.gridviewPlans.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewPlans.GridControl = Me.gridPlans
        Me.gridviewPlans.Name = "gridviewPlans"
        Me.gridviewPlans.OptionsBehavior.Editable = False
        Me.gridviewPlans.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewPlans.OptionsView.ShowGroupPanel = False
        Me.gridviewPlans.OptionsView.ShowIndicator = False
        '
        'PanelControl8
        '
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.LabelControl22)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl8.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(150, 22)
        Me.PanelControl8.TabIndex = 29
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(85, 14)
        Me.LabelControl22.TabIndex = 28
        Me.LabelControl22.Text = "Training Plans"
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.pnlBttnView)
        Me.PanelControl7.Controls.Add(Me.bttnTypeChange)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(81, 207)
        Me.PanelControl7.TabIndex = 39
        '
        'pnlBttnView
        '
        Me.pnlBttnView.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlBttnView.Controls.Add(Me.bttnView)
        Me.pnlBttnView.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBttnView.Location = New System.Drawing.Point(0, 0)
        Me.pnlBttnView.Name = "pnlBttnView"
        Me.pnlBttnView.Size = New System.Drawing.Size(81, 50)
        Me.pnlBttnView.TabIndex = 2
        '
        'bttnView
        '
        Me.bttnView.Appearance.Options.UseTextOptions = True
        Me.bttnView.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnView.ImageIndex = 5
        Me.bttnView.ImageList = Me.ImageCollection1
        Me.bttnView.Location = New System.Drawing.Point(3, 3)
        Me.bttnView.Name = "bttnView"
        Me.bttnView.Size = New System.Drawing.Size(65, 42)
        Me.bttnView.TabIndex = 0
        Me.bttnView.Text = "View Plans"
        '
        'bttnTypeChange
        '
        Me.bttnTypeChange.Appearance.Options.UseTextOptions = True
        Me.bttnTypeChange.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnTypeChange.Location = New System.Drawing.Point(3, 51)
        Me.bttnTypeChange.Name = "bttnTypeChange"
        Me.bttnTypeChange.Size = New System.Drawing.Size(75, 48)
        Me.bttnTypeChange.TabIndex = 1
        Me.bttnTypeChange.Text = "Add 3rd Party Training"
        '
        'gridTraining
        '
        Me.gridTraining.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridTraining.EmbeddedNavigator
        '
        Me.gridTraining.EmbeddedNavigator.Name = ""
        Me.gridTraining.Location = New System.Drawing.Point(0, 28)
        Me.gridTraining.MainView = Me.gridviewTraining
        Me.gridTraining.Name = "gridTraining"
        Me.gridTraining.Size = New System.Drawing.Size(980, 197)
        Me.gridTraining.TabIndex = 30
        Me.gridTraining.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewTraining})
        '
        'gridviewTraining
        '
        Me.gridviewTraining.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewTraining.GridControl = Me.gridTraining
        Me.gridviewTraining.Name = "gridviewTraining"
        Me.gridviewTraining.OptionsBehavior.Editable = False
        Me.gridviewTraining.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewTraining.OptionsView.ShowGroupPanel = False
        Me.gridviewTraining.OptionsView.ShowIndicator = False
        '
        'PanelControl10
        '
        Me.PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl10.Controls.Add(Me.bttnUpdateLevel)
        Me.PanelControl10.Controls.Add(Me.bttnRemoveCourse)
        Me.PanelControl10.Controls.Add(Me.comboCurrLvl)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl10.Location = New System.Drawing.Point(980, 28)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(221, 197)
        Me.PanelControl10.TabIndex = 40
        '
        'bttnUpdateLevel
        '
        Me.bttnUpdateLevel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnUpdateLevel.Appearance.Options.UseTextOptions = True
        Me.bttnUpdateLevel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnUpdateLevel.ImageIndex = 4
        Me.bttnUpdateLevel.ImageList = Me.ImageCollection1
        Me.bttnUpdateLevel.Location = New System.Drawing.Point(134, 19)
        Me.bttnUpdateLevel.Name = "bttnUpdateLevel"
        Me.bttnUpdateLevel.Size = New System.Drawing.Size(87, 39)
        Me.bttnUpdateLevel.TabIndex = 39
        Me.bttnUpdateLevel.Text = "Update Level"
        '
        'bttnRemoveCourse
        '
        Me.bttnRemoveCourse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnRemoveCourse.ImageIndex = 6
        Me.bttnRemoveCourse.ImageList = Me.ImageCollection1
        Me.bttnRemoveCourse.Location = New System.Drawing.Point(6, 64)
        Me.bttnRemoveCourse.Name = "bttnRemoveCourse"
        Me.bttnRemoveCourse.Size = New System.Drawing.Size(125, 27)
        Me.bttnRemoveCourse.TabIndex = 38
        Me.bttnRemoveCourse.Text = "Remove Course"
        '
        'comboCurrLvl
        '
        Me.comboCurrLvl.Location = New System.Drawing.Point(6, 24)
        Me.comboCurrLvl.Name = "comboCurrLvl"
        Me.comboCurrLvl.Size = New System.Drawing.Size(125, 20)
        Me.comboCurrLvl.TabIndex = 0
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.LabelControl31)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(1201, 28)
        Me.PanelControl6.TabIndex = 39
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.Location = New System.Drawing.Point(1, 6)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(139, 14)
        Me.LabelControl31.TabIndex = 34
        Me.LabelControl31.Text = "(Staff Name's) Courses"
        '
        'tabpageSicknessAndHolidays
        '
        Me.tabpageSicknessAndHolidays.Controls.Add(Me.SplitContainerControl3)
        Me.tabpageSicknessAndHolidays.Name = "tabpageSicknessAndHolidays"
        Me.tabpageSicknessAndHolidays.Size = New System.Drawing.Size(1210, 469)
        Me.tabpageSicknessAndHolidays.Text = "Sickness and Holidays"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.scrollEdit)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.scrollView)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.gridStaffAttendance)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(1210, 469)
        Me.SplitContainerControl3.SplitterPosition = 304
        Me.SplitContainerControl3.TabIndex = 2
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'scrollEdit
        '
        Me.scrollEdit.Controls.Add(Me.radioDay)
        Me.scrollEdit.Controls.Add(Me.chkPayed)
        Me.scrollEdit.Controls.Add(Me.bttnEditCancel)
        Me.scrollEdit.Controls.Add(Me.bttnEditSave)
        Me.scrollEdit.Controls.Add(Me.chkDoctorsNote)
        Me.scrollEdit.Controls.Add(Me.txtEditNotes)
        Me.scrollEdit.Controls.Add(Me.comboDateStart)
        Me.scrollEdit.Controls.Add(Me.comboDateEnd)
        Me.scrollEdit.Controls.Add(Me.comboType)
        Me.scrollEdit.Controls.Add(Me.LabelControl45)
        Me.scrollEdit.Controls.Add(Me.LabelControl43)
        Me.scrollEdit.Controls.Add(Me.LabelControl41)
        Me.scrollEdit.Controls.Add(Me.LabelControl23)
        Me.scrollEdit.Location = New System.Drawing.Point(280, 15)
        Me.scrollEdit.Name = "scrollEdit"
        Me.scrollEdit.Size = New System.Drawing.Size(266, 347)
        Me.scrollEdit.TabIndex = 25
        '
        'radioDay
        '
        Me.radioDay.Location = New System.Drawing.Point(123, 224)
        Me.radioDay.Name = "radioDay"
        Me.radioDay.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radioDay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioDay.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.radioDay.Properties.Appearance.Options.UseBackColor = True
        Me.radioDay.Properties.Appearance.Options.UseFont = True
        Me.radioDay.Properties.Appearance.Options.UseForeColor = True
        Me.radioDay.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Full Day"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Half Day")})
        Me.radioDay.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.radioDay.Properties.LookAndFeel.UseWindowsXPTheme = True
        Me.radioDay.Size = New System.Drawing.Size(140, 62)
        Me.radioDay.TabIndex = 24
        Me.radioDay.Visible = False
        '
        'chkPayed
        '
        Me.chkPayed.Location = New System.Drawing.Point(3, 256)
        Me.chkPayed.Name = "chkPayed"
        Me.chkPayed.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPayed.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkPayed.Properties.Appearance.Options.UseFont = True
        Me.chkPayed.Properties.Appearance.Options.UseForeColor = True
        Me.chkPayed.Properties.Caption = "Payed"
        Me.chkPayed.Size = New System.Drawing.Size(111, 19)
        Me.chkPayed.TabIndex = 23
        '
        'bttnEditCancel
        '
        Me.bttnEditCancel.ImageIndex = 2
        Me.bttnEditCancel.ImageList = Me.ImageCollection1
        Me.bttnEditCancel.Location = New System.Drawing.Point(123, 292)
        Me.bttnEditCancel.Name = "bttnEditCancel"
        Me.bttnEditCancel.Size = New System.Drawing.Size(100, 32)
        Me.bttnEditCancel.TabIndex = 22
        Me.bttnEditCancel.Text = "CANCEL"
        '
        'bttnEditSave
        '
        Me.bttnEditSave.ImageIndex = 1
        Me.bttnEditSave.ImageList = Me.ImageCollection1
        Me.bttnEditSave.Location = New System.Drawing.Point(7, 292)
        Me.bttnEditSave.Name = "bttnEditSave"
        Me.bttnEditSave.Size = New System.Drawing.Size(100, 32)
        Me.bttnEditSave.TabIndex = 21
        Me.bttnEditSave.Text = "SAVE"
        '
        'chkDoctorsNote
        '
        Me.chkDoctorsNote.Location = New System.Drawing.Point(3, 231)
        Me.chkDoctorsNote.Name = "chkDoctorsNote"
        Me.chkDoctorsNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoctorsNote.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkDoctorsNote.Properties.Appearance.Options.UseFont = True
        Me.chkDoctorsNote.Properties.Appearance.Options.UseForeColor = True
        Me.chkDoctorsNote.Properties.Caption = "Doctors Note"
        Me.chkDoctorsNote.Size = New System.Drawing.Size(111, 19)
        Me.chkDoctorsNote.TabIndex = 20
        '
        'txtEditNotes
        '
        Me.txtEditNotes.Location = New System.Drawing.Point(7, 129)
        Me.txtEditNotes.Name = "txtEditNotes"
        Me.txtEditNotes.Properties.AutoHeight = False
        Me.txtEditNotes.Size = New System.Drawing.Size(256, 88)
        Me.txtEditNotes.TabIndex = 18
        '
        'comboDateStart
        '
        Me.comboDateStart.EditValue = Nothing
        Me.comboDateStart.Location = New System.Drawing.Point(7, 81)
        Me.comboDateStart.Name = "comboDateStart"
        Me.comboDateStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDateStart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.comboDateStart.Size = New System.Drawing.Size(100, 20)
        Me.comboDateStart.TabIndex = 17
        '
        'comboDateEnd
        '
        Me.comboDateEnd.EditValue = Nothing
        Me.comboDateEnd.Location = New System.Drawing.Point(140, 81)
        Me.comboDateEnd.Name = "comboDateEnd"
        Me.comboDateEnd.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.comboDateEnd.Size = New System.Drawing.Size(100, 20)
        Me.comboDateEnd.TabIndex = 16
        '
        'comboType
        '
        Me.comboType.Location = New System.Drawing.Point(7, 24)
        Me.comboType.Name = "comboType"
        Me.comboType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboType.Properties.Items.AddRange(New Object() {"Holiday", "Illness", "Training", "Maternity/Paternity"})
        Me.comboType.Size = New System.Drawing.Size(125, 20)
        Me.comboType.TabIndex = 15
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.LabelControl45.Appearance.Options.UseFont = True
        Me.LabelControl45.Appearance.Options.UseForeColor = True
        Me.LabelControl45.Location = New System.Drawing.Point(7, 4)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(29, 14)
        Me.LabelControl45.TabIndex = 14
        Me.LabelControl45.Text = "Type"
        '
        'LabelControl43
        '
        Me.LabelControl43.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl43.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.LabelControl43.Appearance.Options.UseFont = True
        Me.LabelControl43.Appearance.Options.UseForeColor = True
        Me.LabelControl43.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(65, 14)
        Me.LabelControl43.TabIndex = 13
        Me.LabelControl43.Text = "Start Date"
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl41.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.Appearance.Options.UseForeColor = True
        Me.LabelControl41.Location = New System.Drawing.Point(140, 61)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(56, 14)
        Me.LabelControl41.TabIndex = 12
        Me.LabelControl41.Text = "End Date"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Appearance.Options.UseForeColor = True
        Me.LabelControl23.Location = New System.Drawing.Point(7, 109)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(35, 14)
        Me.LabelControl23.TabIndex = 9
        Me.LabelControl23.Text = "Notes"
        '
        'scrollView
        '
        Me.scrollView.Controls.Add(Me.lblEntitleLeft)
        Me.scrollView.Controls.Add(Me.LabelControl29)
        Me.scrollView.Controls.Add(Me.LabelControl28)
        Me.scrollView.Controls.Add(Me.bttnRemove)
        Me.scrollView.Controls.Add(Me.lblTotMatPat)
        Me.scrollView.Controls.Add(Me.lblTotIll)
        Me.scrollView.Controls.Add(Me.lblTotTrain)
        Me.scrollView.Controls.Add(Me.lblTotUnauth)
        Me.scrollView.Controls.Add(Me.lblTotHol)
        Me.scrollView.Controls.Add(Me.LabelControl34)
        Me.scrollView.Controls.Add(Me.LabelControl32)
        Me.scrollView.Controls.Add(Me.bttnViewUpdate)
        Me.scrollView.Controls.Add(Me.LabelControl35)
        Me.scrollView.Controls.Add(Me.LabelControl26)
        Me.scrollView.Controls.Add(Me.bttnViewAdd)
        Me.scrollView.Controls.Add(Me.LabelControl33)
        Me.scrollView.Location = New System.Drawing.Point(8, 5)
        Me.scrollView.Name = "scrollView"
        Me.scrollView.Size = New System.Drawing.Size(266, 347)
        Me.scrollView.TabIndex = 24
        '
        'lblEntitleLeft
        '
        Me.lblEntitleLeft.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntitleLeft.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.lblEntitleLeft.Appearance.Options.UseFont = True
        Me.lblEntitleLeft.Appearance.Options.UseForeColor = True
        Me.lblEntitleLeft.Location = New System.Drawing.Point(0, 270)
        Me.lblEntitleLeft.Name = "lblEntitleLeft"
        Me.lblEntitleLeft.Size = New System.Drawing.Size(81, 14)
        Me.lblEntitleLeft.TabIndex = 32
        Me.lblEntitleLeft.Text = "LabelControl51"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(0, 210)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(189, 14)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Total Holiday Entitlement Days"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Location = New System.Drawing.Point(0, 250)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(183, 14)
        Me.LabelControl28.TabIndex = 30
        Me.LabelControl28.Text = "Holiday Entitlement Days Left"
        '
        'bttnRemove
        '
        Me.bttnRemove.ImageIndex = 6
        Me.bttnRemove.ImageList = Me.ImageCollection1
        Me.bttnRemove.Location = New System.Drawing.Point(201, 297)
        Me.bttnRemove.Name = "bttnRemove"
        Me.bttnRemove.Size = New System.Drawing.Size(93, 37)
        Me.bttnRemove.TabIndex = 29
        Me.bttnRemove.Text = "Remove"
        '
        'lblTotMatPat
        '
        Me.lblTotMatPat.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotMatPat.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.lblTotMatPat.Appearance.Options.UseFont = True
        Me.lblTotMatPat.Appearance.Options.UseForeColor = True
        Me.lblTotMatPat.Location = New System.Drawing.Point(0, 140)
        Me.lblTotMatPat.Name = "lblTotMatPat"
        Me.lblTotMatPat.Size = New System.Drawing.Size(81, 14)
        Me.lblTotMatPat.TabIndex = 28
        Me.lblTotMatPat.Text = "LabelControl51"
        '
        'lblTotIll
        '
        Me.lblTotIll.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotIll.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.lblTotIll.Appearance.Options.UseFont = True
        Me.lblTotIll.Appearance.Options.UseForeColor = True
        Me.lblTotIll.Location = New System.Drawing.Point(0, 61)
        Me.lblTotIll.Name = "lblTotIll"
        Me.lblTotIll.Size = New System.Drawing.Size(81, 14)
        Me.lblTotIll.TabIndex = 27
        Me.lblTotIll.Text = "LabelControl50"
        '
        'lblTotTrain
        '
        Me.lblTotTrain.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotTrain.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.lblTotTrain.Appearance.Options.UseFont = True
        Me.lblTotTrain.Appearance.Options.UseForeColor = True
        Me.lblTotTrain.Location = New System.Drawing.Point(0, 101)
        Me.lblTotTrain.Name = "lblTotTrain"
        Me.lblTotTrain.Size = New System.Drawing.Size(81, 14)
        Me.lblTotTrain.TabIndex = 26
        Me.lblTotTrain.Text = "LabelControl49"
        '
        'lblTotUnauth
        '
        Me.lblTotUnauth.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotUnauth.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.lblTotUnauth.Appearance.Options.UseFont = True
        Me.lblTotUnauth.Appearance.Options.UseForeColor = True
        Me.lblTotUnauth.Location = New System.Drawing.Point(0, 180)
        Me.lblTotUnauth.Name = "lblTotUnauth"
        Me.lblTotUnauth.Size = New System.Drawing.Size(81, 14)
        Me.lblTotUnauth.TabIndex = 25
        Me.lblTotUnauth.Text = "LabelControl46"
        '
        'lblTotHol
        '
        Me.lblTotHol.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotHol.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.lblTotHol.Appearance.Options.UseFont = True
        Me.lblTotHol.Appearance.Options.UseForeColor = True
        Me.lblTotHol.Location = New System.Drawing.Point(0, 21)
        Me.lblTotHol.Name = "lblTotHol"
        Me.lblTotHol.Size = New System.Drawing.Size(81, 14)
        Me.lblTotHol.TabIndex = 24
        Me.lblTotHol.Text = "LabelControl38"
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Location = New System.Drawing.Point(0, 1)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(113, 14)
        Me.LabelControl34.TabIndex = 20
        Me.LabelControl34.Text = "Total Days Holiday"
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(0, 81)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(117, 14)
        Me.LabelControl32.TabIndex = 18
        Me.LabelControl32.Text = "Total Days Training"
        '
        'bttnViewUpdate
        '
        Me.bttnViewUpdate.ImageIndex = 4
    End Sub
End Class
