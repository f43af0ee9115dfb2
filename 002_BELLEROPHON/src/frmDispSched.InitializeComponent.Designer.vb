Partial Public Class frmDispSched
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDispSched))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pSched = New System.Windows.Forms.Panel
        Me.pDayRoutes = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.lviewDayRoutes = New System.Windows.Forms.ListView
        Me.ID = New System.Windows.Forms.ColumnHeader
        Me.DayRouteName = New System.Windows.Forms.ColumnHeader
        Me.pWeekNumbers = New System.Windows.Forms.Panel
        Me.lblWk4 = New System.Windows.Forms.Label
        Me.lblWk3 = New System.Windows.Forms.Label
        Me.lblWk2 = New System.Windows.Forms.Label
        Me.lblWk1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.pNavigate = New System.Windows.Forms.Panel
        Me.btnDelRoutes = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpGoTo = New System.Windows.Forms.DateTimePicker
        Me.btnThisWeek = New System.Windows.Forms.Button
        Me.btnBMonth = New System.Windows.Forms.Button
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.btnFMonth = New System.Windows.Forms.Button
        Me.btnRefreshSched = New System.Windows.Forms.Button
        Me.pLeft = New System.Windows.Forms.Panel
        Me.pScheduledRoutes = New System.Windows.Forms.Panel
        Me.lviewScheduledRoutes = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.btnRefreshSchedRoutes = New System.Windows.Forms.Button
        Me.pOpts = New System.Windows.Forms.Panel
        Me.btnDeleteSched = New System.Windows.Forms.Button
        Me.btnUpdateSched = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.pChoices = New System.Windows.Forms.Panel
        Me.rbOneOff = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.rbWeekly = New System.Windows.Forms.RadioButton
        Me.rbBiWeekly = New System.Windows.Forms.RadioButton
        Me.rbMonthly = New System.Windows.Forms.RadioButton
        Me.pDates = New System.Windows.Forms.Panel
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSaveSched = New System.Windows.Forms.Button
        Me.pDays = New System.Windows.Forms.Panel
        Me.chkboxMon = New System.Windows.Forms.CheckBox
        Me.chkboxTue = New System.Windows.Forms.CheckBox
        Me.chkboxWed = New System.Windows.Forms.CheckBox
        Me.chkboxThu = New System.Windows.Forms.CheckBox
        Me.chkboxFri = New System.Windows.Forms.CheckBox
        Me.chkboxSat = New System.Windows.Forms.CheckBox
        Me.chkboxSun = New System.Windows.Forms.CheckBox
        Me.pRoutes = New System.Windows.Forms.Panel
        Me.lviewRoutes = New System.Windows.Forms.ListView
        Me.SYSID = New System.Windows.Forms.ColumnHeader
        Me.RouteName = New System.Windows.Forms.ColumnHeader
        Me.RouteDesc = New System.Windows.Forms.ColumnHeader
        Me.btnRefreshRoutes = New System.Windows.Forms.Button
        Me.cmsRoutes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExtendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pExtend = New System.Windows.Forms.Panel
        Me.btnCancelExtend = New System.Windows.Forms.Button
        Me.btnOkExtend = New System.Windows.Forms.Button
        Me.nUpExtend = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblRouteID = New System.Windows.Forms.Label
        Me.DispSched = New Scheduler
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pSched.SuspendLayout()
        Me.pDayRoutes.SuspendLayout()
        Me.pWeekNumbers.SuspendLayout()
        Me.pNavigate.SuspendLayout()
        Me.pLeft.SuspendLayout()
        Me.pScheduledRoutes.SuspendLayout()
        Me.pOpts.SuspendLayout()
        Me.pChoices.SuspendLayout()
        Me.pDates.SuspendLayout()
        Me.pDays.SuspendLayout()
        Me.pRoutes.SuspendLayout()
        Me.cmsRoutes.SuspendLayout()
        Me.pExtend.SuspendLayout()
        CType(Me.nUpExtend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(928, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(926, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Route Schedules"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(928, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.pSched)
        Me.pMain.Controls.Add(Me.pNavigate)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'pSched
        '
        Me.pSched.BackColor = System.Drawing.Color.Transparent
        Me.pSched.Controls.Add(Me.pExtend)
        Me.pSched.Controls.Add(Me.pDayRoutes)
        Me.pSched.Controls.Add(Me.DispSched)
        Me.pSched.Controls.Add(Me.pWeekNumbers)
        Me.pSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSched.Location = New System.Drawing.Point(232, 40)
        Me.pSched.Name = "pSched"
        Me.pSched.Size = New System.Drawing.Size(694, 522)
        Me.pSched.TabIndex = 1
        '
        'pDayRoutes
        '
        Me.pDayRoutes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pDayRoutes.Controls.Add(Me.btnCancel)
        Me.pDayRoutes.Controls.Add(Me.btnOk)
        Me.pDayRoutes.Controls.Add(Me.lviewDayRoutes)
        Me.pDayRoutes.Location = New System.Drawing.Point(40, 32)
        Me.pDayRoutes.Name = "pDayRoutes"
        Me.pDayRoutes.Size = New System.Drawing.Size(304, 168)
        Me.pDayRoutes.TabIndex = 4
        Me.pDayRoutes.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.Location = New System.Drawing.Point(176, 136)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 295
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.White
        Me.btnOk.Enabled = False
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk.Location = New System.Drawing.Point(48, 136)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 24)
        Me.btnOk.TabIndex = 294
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'lviewDayRoutes
        '
        Me.lviewDayRoutes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewDayRoutes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewDayRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ID, Me.DayRouteName})
        Me.lviewDayRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewDayRoutes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewDayRoutes.FullRowSelect = True
        Me.lviewDayRoutes.GridLines = True
        Me.lviewDayRoutes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewDayRoutes.HideSelection = False
        Me.lviewDayRoutes.Location = New System.Drawing.Point(0, 0)
        Me.lviewDayRoutes.MultiSelect = False
        Me.lviewDayRoutes.Name = "lviewDayRoutes"
        Me.lviewDayRoutes.Size = New System.Drawing.Size(304, 128)
        Me.lviewDayRoutes.TabIndex = 289
        Me.lviewDayRoutes.TabStop = False
        Me.lviewDayRoutes.UseCompatibleStateImageBehavior = False
        Me.lviewDayRoutes.View = System.Windows.Forms.View.Details
        '
        'ID
        '
        Me.ID.Text = "ID"
        Me.ID.Width = 0
        '
        'DayRouteName
        '
        Me.DayRouteName.Text = "Route Schedules for"
        Me.DayRouteName.Width = 280
        '
        'pWeekNumbers
        '
        Me.pWeekNumbers.BackColor = System.Drawing.Color.Transparent
        Me.pWeekNumbers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pWeekNumbers.Controls.Add(Me.lblWk4)
        Me.pWeekNumbers.Controls.Add(Me.lblWk3)
        Me.pWeekNumbers.Controls.Add(Me.lblWk2)
        Me.pWeekNumbers.Controls.Add(Me.lblWk1)
        Me.pWeekNumbers.Controls.Add(Me.TextBox1)
        Me.pWeekNumbers.Dock = System.Windows.Forms.DockStyle.Left
        Me.pWeekNumbers.Location = New System.Drawing.Point(0, 0)
        Me.pWeekNumbers.Name = "pWeekNumbers"
        Me.pWeekNumbers.Size = New System.Drawing.Size(32, 522)
        Me.pWeekNumbers.TabIndex = 2
        '
        'lblWk4
        '
        Me.lblWk4.BackColor = System.Drawing.Color.SteelBlue
        Me.lblWk4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk4.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblWk4.Location = New System.Drawing.Point(0, 448)
        Me.lblWk4.Name = "lblWk4"
        Me.lblWk4.Size = New System.Drawing.Size(30, 13)
        Me.lblWk4.TabIndex = 287
        Me.lblWk4.Text = "Wk1"
        Me.lblWk4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWk3
        '
        Me.lblWk3.BackColor = System.Drawing.Color.SteelBlue
        Me.lblWk3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk3.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblWk3.Location = New System.Drawing.Point(0, 328)
        Me.lblWk3.Name = "lblWk3"
        Me.lblWk3.Size = New System.Drawing.Size(30, 13)
        Me.lblWk3.TabIndex = 286
        Me.lblWk3.Text = "Wk1"
        Me.lblWk3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWk2
        '
        Me.lblWk2.BackColor = System.Drawing.Color.SteelBlue
        Me.lblWk2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblWk2.Location = New System.Drawing.Point(0, 216)
        Me.lblWk2.Name = "lblWk2"
        Me.lblWk2.Size = New System.Drawing.Size(30, 13)
        Me.lblWk2.TabIndex = 285
        Me.lblWk2.Text = "Wk1"
        Me.lblWk2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWk1
        '
        Me.lblWk1.BackColor = System.Drawing.Color.SteelBlue
        Me.lblWk1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWk1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblWk1.Location = New System.Drawing.Point(0, 104)
        Me.lblWk1.Name = "lblWk1"
        Me.lblWk1.Size = New System.Drawing.Size(30, 13)
        Me.lblWk1.TabIndex = 284
        Me.lblWk1.Text = "Wk1"
        Me.lblWk1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(30, 520)
        Me.TextBox1.TabIndex = 293
        '
        'pNavigate
        '
        Me.pNavigate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pNavigate.Controls.Add(Me.btnDelRoutes)
        Me.pNavigate.Controls.Add(Me.Label6)
        Me.pNavigate.Controls.Add(Me.dtpGoTo)
        Me.pNavigate.Controls.Add(Me.btnThisWeek)
        Me.pNavigate.Controls.Add(Me.btnBMonth)
        Me.pNavigate.Controls.Add(Me.btnFMonth)
        Me.pNavigate.Controls.Add(Me.btnRefreshSched)
        Me.pNavigate.Dock = System.Windows.Forms.DockStyle.Top
        Me.pNavigate.Location = New System.Drawing.Point(232, 0)
        Me.pNavigate.Name = "pNavigate"
        Me.pNavigate.Size = New System.Drawing.Size(694, 40)
        Me.pNavigate.TabIndex = 2
        '
        'btnDelRoutes
        '
        Me.btnDelRoutes.BackColor = System.Drawing.Color.White
        Me.btnDelRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelRoutes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelRoutes.Location = New System.Drawing.Point(568, 2)
        Me.btnDelRoutes.Name = "btnDelRoutes"
        Me.btnDelRoutes.Size = New System.Drawing.Size(120, 34)
        Me.btnDelRoutes.TabIndex = 297
        Me.btnDelRoutes.Text = "Delete Routes for Selected Day"
        Me.btnDelRoutes.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(416, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 24)
        Me.Label6.TabIndex = 296
        Me.Label6.Text = "Go To"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpGoTo
        '
        Me.dtpGoTo.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpGoTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpGoTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGoTo.Location = New System.Drawing.Point(456, 8)
        Me.dtpGoTo.Name = "dtpGoTo"
        Me.dtpGoTo.Size = New System.Drawing.Size(106, 21)
        Me.dtpGoTo.TabIndex = 295
        Me.dtpGoTo.TabStop = False
        '
        'btnThisWeek
        '
        Me.btnThisWeek.BackColor = System.Drawing.Color.White
        Me.btnThisWeek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnThisWeek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThisWeek.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnThisWeek.Location = New System.Drawing.Point(232, 8)
        Me.btnThisWeek.Name = "btnThisWeek"
        Me.btnThisWeek.Size = New System.Drawing.Size(80, 24)
        Me.btnThisWeek.TabIndex = 293
        Me.btnThisWeek.Text = "This Week"
        Me.btnThisWeek.UseVisualStyleBackColor = False
        '
        'btnBMonth
        '
        Me.btnBMonth.BackColor = System.Drawing.Color.White
        Me.btnBMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBMonth.ImageIndex = 0
        Me.btnBMonth.ImageList = Me.ilSmall
        Me.btnBMonth.Location = New System.Drawing.Point(136, 8)
        Me.btnBMonth.Name = "btnBMonth"
        Me.btnBMonth.Size = New System.Drawing.Size(88, 24)
        Me.btnBMonth.TabIndex = 292
        Me.btnBMonth.Text = "4 Weeks"
        Me.btnBMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBMonth.UseVisualStyleBackColor = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "ARW06LT.ICO")
        Me.ilSmall.Images.SetKeyName(1, "ARW06RT.ICO")
        Me.ilSmall.Images.SetKeyName(2, "DISK.ICO")
        Me.ilSmall.Images.SetKeyName(3, "Delete.bmp")
        Me.ilSmall.Images.SetKeyName(4, "Refresh.bmp")
        '
        'btnFMonth
        '
        Me.btnFMonth.BackColor = System.Drawing.Color.White
        Me.btnFMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFMonth.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFMonth.ImageIndex = 1
        Me.btnFMonth.ImageList = Me.ilSmall
        Me.btnFMonth.Location = New System.Drawing.Point(320, 8)
        Me.btnFMonth.Name = "btnFMonth"
        Me.btnFMonth.Size = New System.Drawing.Size(88, 24)
        Me.btnFMonth.TabIndex = 291
        Me.btnFMonth.Text = "4 Weeks"
        Me.btnFMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFMonth.UseVisualStyleBackColor = False
        '
        'btnRefreshSched
        '
        Me.btnRefreshSched.BackColor = System.Drawing.Color.White
        Me.btnRefreshSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshSched.ImageIndex = 4
        Me.btnRefreshSched.ImageList = Me.ilSmall
        Me.btnRefreshSched.Location = New System.Drawing.Point(8, 8)
        Me.btnRefreshSched.Name = "btnRefreshSched"
        Me.btnRefreshSched.Size = New System.Drawing.Size(112, 24)
        Me.btnRefreshSched.TabIndex = 290
        Me.btnRefreshSched.TabStop = False
        Me.btnRefreshSched.Text = "Refresh View"
        Me.btnRefreshSched.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshSched.UseVisualStyleBackColor = False
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.pScheduledRoutes)
        Me.pLeft.Controls.Add(Me.pOpts)
        Me.pLeft.Controls.Add(Me.pRoutes)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(232, 562)
        Me.pLeft.TabIndex = 0
        '
        'pScheduledRoutes
        '
        Me.pScheduledRoutes.Controls.Add(Me.lviewScheduledRoutes)
        Me.pScheduledRoutes.Controls.Add(Me.btnRefreshSchedRoutes)
        Me.pScheduledRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pScheduledRoutes.Location = New System.Drawing.Point(0, 408)
        Me.pScheduledRoutes.Name = "pScheduledRoutes"
        Me.pScheduledRoutes.Size = New System.Drawing.Size(232, 154)
        Me.pScheduledRoutes.TabIndex = 300
        '
        'lviewScheduledRoutes
        '
        Me.lviewScheduledRoutes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewScheduledRoutes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewScheduledRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lviewScheduledRoutes.ContextMenuStrip = Me.cmsRoutes
        Me.lviewScheduledRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewScheduledRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewScheduledRoutes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewScheduledRoutes.FullRowSelect = True
        Me.lviewScheduledRoutes.GridLines = True
        Me.lviewScheduledRoutes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewScheduledRoutes.HideSelection = False
        Me.lviewScheduledRoutes.Location = New System.Drawing.Point(0, 0)
        Me.lviewScheduledRoutes.MultiSelect = False
        Me.lviewScheduledRoutes.Name = "lviewScheduledRoutes"
        Me.lviewScheduledRoutes.Size = New System.Drawing.Size(232, 130)
        Me.lviewScheduledRoutes.TabIndex = 288
        Me.lviewScheduledRoutes.TabStop = False
        Me.lviewScheduledRoutes.UseCompatibleStateImageBehavior = False
        Me.lviewScheduledRoutes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ROUTEID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Route Schedule"
        Me.ColumnHeader2.Width = 125
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Choice"
        Me.ColumnHeader3.Width = 70
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Assigned To Days"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Start Date"
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "End Date"
        Me.ColumnHeader6.Width = 70
        '
        'btnRefreshSchedRoutes
        '
        Me.btnRefreshSchedRoutes.BackColor = System.Drawing.Color.White
        Me.btnRefreshSchedRoutes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshSchedRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshSchedRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSchedRoutes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshSchedRoutes.ImageIndex = 4
        Me.btnRefreshSchedRoutes.ImageList = Me.ilSmall
        Me.btnRefreshSchedRoutes.Location = New System.Drawing.Point(0, 130)
        Me.btnRefreshSchedRoutes.Name = "btnRefreshSchedRoutes"
        Me.btnRefreshSchedRoutes.Size = New System.Drawing.Size(232, 24)
        Me.btnRefreshSchedRoutes.TabIndex = 289
        Me.btnRefreshSchedRoutes.TabStop = False
        Me.btnRefreshSchedRoutes.Text = "Refresh List"
        Me.btnRefreshSchedRoutes.UseVisualStyleBackColor = False
        '
        'pOpts
        '
        Me.pOpts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pOpts.Controls.Add(Me.btnDeleteSched)
        Me.pOpts.Controls.Add(Me.btnUpdateSched)
        Me.pOpts.Controls.Add(Me.Label5)
        Me.pOpts.Controls.Add(Me.pChoices)
        Me.pOpts.Controls.Add(Me.pDates)
        Me.pOpts.Controls.Add(Me.Label4)
        Me.pOpts.Controls.Add(Me.Label3)
        Me.pOpts.Controls.Add(Me.btnSaveSched)
        Me.pOpts.Controls.Add(Me.pDays)
        Me.pOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOpts.Location = New System.Drawing.Point(0, 136)
        Me.pOpts.Name = "pOpts"
        Me.pOpts.Size = New System.Drawing.Size(232, 272)
        Me.pOpts.TabIndex = 289
        '
        'btnDeleteSched
        '
        Me.btnDeleteSched.BackColor = System.Drawing.Color.White
        Me.btnDeleteSched.Enabled = False
        Me.btnDeleteSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteSched.ImageIndex = 3
        Me.btnDeleteSched.ImageList = Me.ilSmall
        Me.btnDeleteSched.Location = New System.Drawing.Point(8, 232)
        Me.btnDeleteSched.Name = "btnDeleteSched"
        Me.btnDeleteSched.Size = New System.Drawing.Size(216, 32)
        Me.btnDeleteSched.TabIndex = 298
        Me.btnDeleteSched.TabStop = False
        Me.btnDeleteSched.Text = "Delete Selected Route Schedule"
        Me.btnDeleteSched.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteSched.UseVisualStyleBackColor = False
        '
        'btnUpdateSched
        '
        Me.btnUpdateSched.BackColor = System.Drawing.Color.White
        Me.btnUpdateSched.Enabled = False
        Me.btnUpdateSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateSched.ImageIndex = 2
        Me.btnUpdateSched.ImageList = Me.ilSmall
        Me.btnUpdateSched.Location = New System.Drawing.Point(128, 192)
        Me.btnUpdateSched.Name = "btnUpdateSched"
        Me.btnUpdateSched.Size = New System.Drawing.Size(96, 36)
        Me.btnUpdateSched.TabIndex = 297
        Me.btnUpdateSched.TabStop = False
        Me.btnUpdateSched.Text = "Update Schedule"
        Me.btnUpdateSched.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateSched.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 295
        Me.Label5.Text = "From Below Dates"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pChoices
        '
        Me.pChoices.Controls.Add(Me.rbOneOff)
        Me.pChoices.Controls.Add(Me.Label7)
        Me.pChoices.Controls.Add(Me.rbWeekly)
        Me.pChoices.Controls.Add(Me.rbBiWeekly)
        Me.pChoices.Controls.Add(Me.rbMonthly)
        Me.pChoices.Location = New System.Drawing.Point(0, 16)
        Me.pChoices.Name = "pChoices"
        Me.pChoices.Size = New System.Drawing.Size(128, 112)
        Me.pChoices.TabIndex = 294
        '
        'rbOneOff
        '
        Me.rbOneOff.AutoSize = True
        Me.rbOneOff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOneOff.ForeColor = System.Drawing.Color.Navy
        Me.rbOneOff.Location = New System.Drawing.Point(8, 0)
        Me.rbOneOff.Name = "rbOneOff"
        Me.rbOneOff.Size = New System.Drawing.Size(66, 17)
        Me.rbOneOff.TabIndex = 300
        Me.rbOneOff.Text = "One Off"
        Me.rbOneOff.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 299
        Me.Label7.Text = "(First Day Of Month)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbWeekly
        '
        Me.rbWeekly.AutoSize = True
        Me.rbWeekly.Checked = True
        Me.rbWeekly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWeekly.ForeColor = System.Drawing.Color.Navy
        Me.rbWeekly.Location = New System.Drawing.Point(8, 24)
        Me.rbWeekly.Name = "rbWeekly"
        Me.rbWeekly.Size = New System.Drawing.Size(67, 17)
        Me.rbWeekly.TabIndex = 1
        Me.rbWeekly.TabStop = True
        Me.rbWeekly.Text = "Weekly"
        Me.rbWeekly.UseVisualStyleBackColor = True
        '
        'rbBiWeekly
        '
        Me.rbBiWeekly.AutoSize = True
        Me.rbBiWeekly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbBiWeekly.ForeColor = System.Drawing.Color.Navy
        Me.rbBiWeekly.Location = New System.Drawing.Point(8, 48)
        Me.rbBiWeekly.Name = "rbBiWeekly"
        Me.rbBiWeekly.Size = New System.Drawing.Size(80, 17)
        Me.rbBiWeekly.TabIndex = 2
        Me.rbBiWeekly.Text = "Bi Weekly"
        Me.rbBiWeekly.UseVisualStyleBackColor = True
        '
        'rbMonthly
        '
        Me.rbMonthly.AutoSize = True
        Me.rbMonthly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMonthly.ForeColor = System.Drawing.Color.Navy
        Me.rbMonthly.Location = New System.Drawing.Point(8, 72)
        Me.rbMonthly.Name = "rbMonthly"
        Me.rbMonthly.Size = New System.Drawing.Size(71, 17)
        Me.rbMonthly.TabIndex = 3
        Me.rbMonthly.Text = "Monthly"
        Me.rbMonthly.UseVisualStyleBackColor = True
        '
        'pDates
        '
        Me.pDates.Controls.Add(Me.dtpEndDate)
        Me.pDates.Controls.Add(Me.dtpStartDate)
        Me.pDates.Controls.Add(Me.Label51)
        Me.pDates.Controls.Add(Me.Label2)
        Me.pDates.Location = New System.Drawing.Point(8, 144)
        Me.pDates.Name = "pDates"
        Me.pDates.Size = New System.Drawing.Size(216, 40)
        Me.pDates.TabIndex = 292
        '
        'dtpEndDate
        '
        Me.dtpEndDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEndDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(112, 16)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(104, 21)
        Me.dtpEndDate.TabIndex = 284
        Me.dtpEndDate.TabStop = False
        '
        'dtpStartDate
        '
        Me.dtpStartDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStartDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStartDate.Location = New System.Drawing.Point(0, 16)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(104, 21)
        Me.dtpStartDate.TabIndex = 280
        Me.dtpStartDate.TabStop = False
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Navy
        Me.Label51.Location = New System.Drawing.Point(0, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(78, 16)
        Me.Label51.TabIndex = 283
        Me.Label51.Text = "Start Date"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(112, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 285
        Me.Label2.Text = "End Date"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(136, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 291
        Me.Label4.Text = "Assign to Days"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 290
        Me.Label3.Text = "Schedule Choices"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveSched
        '
        Me.btnSaveSched.BackColor = System.Drawing.Color.White
        Me.btnSaveSched.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveSched.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSched.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveSched.ImageIndex = 2
        Me.btnSaveSched.ImageList = Me.ilSmall
        Me.btnSaveSched.Location = New System.Drawing.Point(8, 192)
        Me.btnSaveSched.Name = "btnSaveSched"
        Me.btnSaveSched.Size = New System.Drawing.Size(96, 36)
        Me.btnSaveSched.TabIndex = 289
        Me.btnSaveSched.TabStop = False
        Me.btnSaveSched.Text = "Save New Schedule"
        Me.btnSaveSched.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveSched.UseVisualStyleBackColor = False
        '
        'pDays
        '
        Me.pDays.Controls.Add(Me.chkboxMon)
        Me.pDays.Controls.Add(Me.chkboxTue)
        Me.pDays.Controls.Add(Me.chkboxWed)
        Me.pDays.Controls.Add(Me.chkboxThu)
        Me.pDays.Controls.Add(Me.chkboxFri)
        Me.pDays.Controls.Add(Me.chkboxSat)
        Me.pDays.Controls.Add(Me.chkboxSun)
        Me.pDays.Location = New System.Drawing.Point(128, 16)
        Me.pDays.Name = "pDays"
        Me.pDays.Size = New System.Drawing.Size(96, 120)
        Me.pDays.TabIndex = 286
        '
        'chkboxMon
        '
        Me.chkboxMon.AutoSize = True
        Me.chkboxMon.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxMon.ForeColor = System.Drawing.Color.Navy
        Me.chkboxMon.Location = New System.Drawing.Point(8, 0)
        Me.chkboxMon.Name = "chkboxMon"
        Me.chkboxMon.Size = New System.Drawing.Size(71, 17)
        Me.chkboxMon.TabIndex = 6
        Me.chkboxMon.Tag = "1"
        Me.chkboxMon.Text = "Monday"
        Me.chkboxMon.UseVisualStyleBackColor = True
        '
        'chkboxTue
        '
        Me.chkboxTue.AutoSize = True
        Me.chkboxTue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxTue.ForeColor = System.Drawing.Color.Navy
        Me.chkboxTue.Location = New System.Drawing.Point(8, 16)
        Me.chkboxTue.Name = "chkboxTue"
        Me.chkboxTue.Size = New System.Drawing.Size(74, 17)
        Me.chkboxTue.TabIndex = 5
        Me.chkboxTue.Tag = "2"
        Me.chkboxTue.Text = "Tuesday"
        Me.chkboxTue.UseVisualStyleBackColor = True
        '
        'chkboxWed
        '
        Me.chkboxWed.AutoSize = True
        Me.chkboxWed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxWed.ForeColor = System.Drawing.Color.Navy
        Me.chkboxWed.Location = New System.Drawing.Point(8, 32)
        Me.chkboxWed.Name = "chkboxWed"
        Me.chkboxWed.Size = New System.Drawing.Size(92, 17)
        Me.chkboxWed.TabIndex = 4
        Me.chkboxWed.Tag = "3"
        Me.chkboxWed.Text = "Wednesday"
        Me.chkboxWed.UseVisualStyleBackColor = True
        '
        'chkboxThu
        '
        Me.chkboxThu.AutoSize = True
        Me.chkboxThu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxThu.ForeColor = System.Drawing.Color.Navy
        Me.chkboxThu.Location = New System.Drawing.Point(8, 48)
        Me.chkboxThu.Name = "chkboxThu"
        Me.chkboxThu.Size = New System.Drawing.Size(79, 17)
        Me.chkboxThu.TabIndex = 3
        Me.chkboxThu.Tag = "4"
        Me.chkboxThu.Text = "Thursday"
        Me.chkboxThu.UseVisualStyleBackColor = True
        '
        'chkboxFri
        '
        Me.chkboxFri.AutoSize = True
        Me.chkboxFri.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxFri.ForeColor = System.Drawing.Color.Navy
        Me.chkboxFri.Location = New System.Drawing.Point(8, 64)
        Me.chkboxFri.Name = "chkboxFri"
        Me.chkboxFri.Size = New System.Drawing.Size(61, 17)
        Me.chkboxFri.TabIndex = 2
        Me.chkboxFri.Tag = "5"
        Me.chkboxFri.Text = "Friday"
        Me.chkboxFri.UseVisualStyleBackColor = True
        '
        'chkboxSat
        '
        Me.chkboxSat.AutoSize = True
        Me.chkboxSat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxSat.ForeColor = System.Drawing.Color.Navy
        Me.chkboxSat.Location = New System.Drawing.Point(8, 80)
        Me.chkboxSat.Name = "chkboxSat"
        Me.chkboxSat.Size = New System.Drawing.Size(78, 17)
        Me.chkboxSat.TabIndex = 1
        Me.chkboxSat.Tag = "6"
        Me.chkboxSat.Text = "Saturday"
        Me.chkboxSat.UseVisualStyleBackColor = True
        '
        'chkboxSun
        '
        Me.chkboxSun.AutoSize = True
        Me.chkboxSun.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxSun.ForeColor = System.Drawing.Color.Navy
        Me.chkboxSun.Location = New System.Drawing.Point(8, 96)
        Me.chkboxSun.Name = "chkboxSun"
        Me.chkboxSun.Size = New System.Drawing.Size(68, 17)
        Me.chkboxSun.TabIndex = 0
        Me.chkboxSun.Tag = "0"
        Me.chkboxSun.Text = "Sunday"
        Me.chkboxSun.UseVisualStyleBackColor = True
        '
        'pRoutes
        '
        Me.pRoutes.Controls.Add(Me.lviewRoutes)
        Me.pRoutes.Controls.Add(Me.btnRefreshRoutes)
        Me.pRoutes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pRoutes.Location = New System.Drawing.Point(0, 0)
        Me.pRoutes.Name = "pRoutes"
        Me.pRoutes.Size = New System.Drawing.Size(232, 136)
        Me.pRoutes.TabIndex = 288
        '
        'lviewRoutes
        '
        Me.lviewRoutes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewRoutes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SYSID, Me.RouteName, Me.RouteDesc})
        Me.lviewRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewRoutes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewRoutes.FullRowSelect = True
        Me.lviewRoutes.GridLines = True
        Me.lviewRoutes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewRoutes.HideSelection = False
        Me.lviewRoutes.Location = New System.Drawing.Point(0, 0)
        Me.lviewRoutes.MultiSelect = False
        Me.lviewRoutes.Name = "lviewRoutes"
        Me.lviewRoutes.Size = New System.Drawing.Size(232, 112)
        Me.lviewRoutes.TabIndex = 287
        Me.lviewRoutes.TabStop = False
        Me.lviewRoutes.UseCompatibleStateImageBehavior = False
        Me.lviewRoutes.View = System.Windows.Forms.View.Details
        '
        'SYSID
        '
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'RouteName
        '
        Me.RouteName.Text = "Route Name"
        Me.RouteName.Width = 125
        '
        'RouteDesc
        '
        Me.RouteDesc.Text = "Route Description"
        Me.RouteDesc.Width = 200
        '
        'btnRefreshRoutes
        '
        Me.btnRefreshRoutes.BackColor = System.Drawing.Color.White
        Me.btnRefreshRoutes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshRoutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshRoutes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshRoutes.ImageIndex = 4
        Me.btnRefreshRoutes.ImageList = Me.ilSmall
        Me.btnRefreshRoutes.Location = New System.Drawing.Point(0, 112)
        Me.btnRefreshRoutes.Name = "btnRefreshRoutes"
        Me.btnRefreshRoutes.Size = New System.Drawing.Size(232, 24)
        Me.btnRefreshRoutes.TabIndex = 288
        Me.btnRefreshRoutes.TabStop = False
        Me.btnRefreshRoutes.Text = "Refresh List"
        Me.btnRefreshRoutes.UseVisualStyleBackColor = False
        '
        'cmsRoutes
        '
        Me.cmsRoutes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExtendToolStripMenuItem})
        Me.cmsRoutes.Name = "cmsRoutes"
        Me.cmsRoutes.Size = New System.Drawing.Size(153, 26)
        '
        'ExtendToolStripMenuItem
        '
        Me.ExtendToolStripMenuItem.Name = "ExtendToolStripMenuItem"
        Me.ExtendToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExtendToolStripMenuItem.Text = "Extend Route..."
        '
        'pExtend
        '
        Me.pExtend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pExtend.Controls.Add(Me.lblRouteID)
        Me.pExtend.Controls.Add(Me.Label8)
        Me.pExtend.Controls.Add(Me.nUpExtend)
        Me.pExtend.Controls.Add(Me.btnCancelExtend)
        Me.pExtend.Controls.Add(Me.btnOkExtend)
        Me.pExtend.Location = New System.Drawing.Point(40, 216)
        Me.pExtend.Name = "pExtend"
        Me.pExtend.Size = New System.Drawing.Size(232, 112)
        Me.pExtend.TabIndex = 5
        Me.pExtend.Visible = False
        '
        'btnCancelExtend
        '
        Me.btnCancelExtend.BackColor = System.Drawing.Color.White
        Me.btnCancelExtend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelExtend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelExtend.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelExtend.Location = New System.Drawing.Point(136, 72)
        Me.btnCancelExtend.Name = "btnCancelExtend"
        Me.btnCancelExtend.Size = New System.Drawing.Size(80, 24)
        Me.btnCancelExtend.TabIndex = 295
        Me.btnCancelExtend.Text = "Cancel"
        Me.btnCancelExtend.UseVisualStyleBackColor = False
        '
        'btnOkExtend
        '
        Me.btnOkExtend.BackColor = System.Drawing.Color.White
        Me.btnOkExtend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOkExtend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOkExtend.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOkExtend.Location = New System.Drawing.Point(16, 72)
        Me.btnOkExtend.Name = "btnOkExtend"
        Me.btnOkExtend.Size = New System.Drawing.Size(80, 24)
        Me.btnOkExtend.TabIndex = 294
        Me.btnOkExtend.Text = "Ok"
        Me.btnOkExtend.UseVisualStyleBackColor = False
        '
        'nUpExtend
        '
        Me.nUpExtend.Location = New System.Drawing.Point(96, 40)
        Me.nUpExtend.Maximum = New Decimal(New Integer() {104, 0, 0, 0})
        Me.nUpExtend.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nUpExtend.Name = "nUpExtend"
        Me.nUpExtend.Size = New System.Drawing.Size(48, 21)
        Me.nUpExtend.TabIndex = 296
        Me.nUpExtend.Value = New Decimal(New Integer() {52, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(232, 32)
        Me.Label8.TabIndex = 297
        Me.Label8.Text = "Select the Number of Weeks to Extend the Route by"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRouteID
        '
        Me.lblRouteID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRouteID.ForeColor = System.Drawing.Color.Navy
        Me.lblRouteID.Location = New System.Drawing.Point(144, 40)
        Me.lblRouteID.Name = "lblRouteID"
        Me.lblRouteID.Size = New System.Drawing.Size(80, 16)
        Me.lblRouteID.TabIndex = 298
        Me.lblRouteID.Text = "0"
        Me.lblRouteID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRouteID.Visible = False
        '
        'DispSched
        '
        Me.DispSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DispSched.Location = New System.Drawing.Point(32, 0)
        Me.DispSched.Name = "DispSched"
        Me.DispSched.Size = New System.Drawing.Size(662, 522)
        Me.DispSched.TabIndex = 3
        '
        'frmDispSched
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDispSched"
        Me.Text = "frmDispSched"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pSched.ResumeLayout(False)
        Me.pDayRoutes.ResumeLayout(False)
        Me.pWeekNumbers.ResumeLayout(False)
        Me.pWeekNumbers.PerformLayout()
        Me.pNavigate.ResumeLayout(False)
        Me.pLeft.ResumeLayout(False)
        Me.pScheduledRoutes.ResumeLayout(False)
        Me.pOpts.ResumeLayout(False)
        Me.pChoices.ResumeLayout(False)
        Me.pChoices.PerformLayout()
        Me.pDates.ResumeLayout(False)
        Me.pDays.ResumeLayout(False)
        Me.pDays.PerformLayout()
        Me.pRoutes.ResumeLayout(False)
        Me.cmsRoutes.ResumeLayout(False)
        Me.pExtend.ResumeLayout(False)
        CType(Me.nUpExtend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
