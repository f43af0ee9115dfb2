Partial Class frmCustServLog
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustServLog))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcCustServLog = New System.Windows.Forms.TabControl
        Me.tpNewAmend = New System.Windows.Forms.TabPage
        Me.pLView = New System.Windows.Forms.Panel
        Me.lviewData = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.cmsJobs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyListInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageListSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lblRecCount = New System.Windows.Forms.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pFilter = New System.Windows.Forms.Panel
        Me.btnStartNew = New System.Windows.Forms.Button
        Me.btnFindJobNo = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtFindJobNo = New System.Windows.Forms.TextBox
        Me.btnFLUCustName = New System.Windows.Forms.Button
        Me.txtfCustName = New System.Windows.Forms.TextBox
        Me.btnClearFilters = New System.Windows.Forms.Button
        Me.btnDefaultFilter = New System.Windows.Forms.Button
        Me.btnNotCompleted = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.rbEstDate = New System.Windows.Forms.RadioButton
        Me.rbJobDate = New System.Windows.Forms.RadioButton
        Me.Label41 = New System.Windows.Forms.Label
        Me.dtpFilterFrom = New System.Windows.Forms.DateTimePicker
        Me.Label44 = New System.Windows.Forms.Label
        Me.dtpFilterTo = New System.Windows.Forms.DateTimePicker
        Me.btnFilter = New System.Windows.Forms.Button
        Me.btnOverdue = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboxfComType = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboxfReqType = New System.Windows.Forms.ComboBox
        Me.cboxfGivenTo = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboxfStatus = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tpJobDetails = New System.Windows.Forms.TabPage
        Me.pNew = New System.Windows.Forms.Panel
        Me.btnDecline = New System.Windows.Forms.Button
        Me.btnApprove = New System.Windows.Forms.Button
        Me.btnReOpenJob = New System.Windows.Forms.Button
        Me.pJobNavigate = New System.Windows.Forms.Panel
        Me.lblScrollJobs = New System.Windows.Forms.Label
        Me.btnNextJob = New System.Windows.Forms.Button
        Me.btnPreviousJob = New System.Windows.Forms.Button
        Me.pTasksSave = New System.Windows.Forms.Panel
        Me.lboxActions = New System.Windows.Forms.CheckedListBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.lblLastDate = New System.Windows.Forms.Label
        Me.lblLastBy = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.cboxStatus = New System.Windows.Forms.ComboBox
        Me.txtJobNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnLUCustName = New System.Windows.Forms.Button
        Me.txtCustName = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnLUCustNo = New System.Windows.Forms.Button
        Me.txtCustNo = New System.Windows.Forms.TextBox
        Me.lblDaysToComp = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboxComType = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboxReqType = New System.Windows.Forms.ComboBox
        Me.dtpEstCompDate = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnAddNotes = New System.Windows.Forms.Button
        Me.txtAddNotes = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.lblLoggedBy = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboxGivenTo = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboxPriority = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblNewJobDetails = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cboxfCustType = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcCustServLog.SuspendLayout()
        Me.tpNewAmend.SuspendLayout()
        Me.pLView.SuspendLayout()
        Me.cmsJobs.SuspendLayout()
        Me.pFilter.SuspendLayout()
        Me.tpJobDetails.SuspendLayout()
        Me.pNew.SuspendLayout()
        Me.pJobNavigate.SuspendLayout()
        Me.pTasksSave.SuspendLayout()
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
        Me.Label1.Text = "Customer Services Log"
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
        Me.pMain.Controls.Add(Me.tcCustServLog)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'tcCustServLog
        '
        Me.tcCustServLog.Controls.Add(Me.tpNewAmend)
        Me.tcCustServLog.Controls.Add(Me.tpJobDetails)
        Me.tcCustServLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcCustServLog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcCustServLog.ImageList = Me.ImageListSmall
        Me.tcCustServLog.Location = New System.Drawing.Point(0, 0)
        Me.tcCustServLog.Name = "tcCustServLog"
        Me.tcCustServLog.SelectedIndex = 0
        Me.tcCustServLog.Size = New System.Drawing.Size(926, 562)
        Me.tcCustServLog.TabIndex = 41
        '
        'tpNewAmend
        '
        Me.tpNewAmend.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpNewAmend.Controls.Add(Me.pLView)
        Me.tpNewAmend.Controls.Add(Me.Splitter2)
        Me.tpNewAmend.Controls.Add(Me.pFilter)
        Me.tpNewAmend.Controls.Add(Me.Label4)
        Me.tpNewAmend.ImageIndex = 12
        Me.tpNewAmend.Location = New System.Drawing.Point(4, 25)
        Me.tpNewAmend.Name = "tpNewAmend"
        Me.tpNewAmend.Size = New System.Drawing.Size(918, 533)
        Me.tpNewAmend.TabIndex = 1
        Me.tpNewAmend.Text = "New/Amend Jobs"
        Me.tpNewAmend.UseVisualStyleBackColor = True
        '
        'pLView
        '
        Me.pLView.Controls.Add(Me.lviewData)
        Me.pLView.Controls.Add(Me.lblRecCount)
        Me.pLView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pLView.Location = New System.Drawing.Point(268, 18)
        Me.pLView.Name = "pLView"
        Me.pLView.Size = New System.Drawing.Size(650, 515)
        Me.pLView.TabIndex = 18
        '
        'lviewData
        '
        Me.lviewData.AllowColumnReorder = True
        Me.lviewData.BackColor = System.Drawing.Color.Honeydew
        Me.lviewData.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader9})
        Me.lviewData.ContextMenuStrip = Me.cmsJobs
        Me.lviewData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewData.FullRowSelect = True
        Me.lviewData.GridLines = True
        Me.lviewData.HideSelection = False
        Me.lviewData.Location = New System.Drawing.Point(0, 16)
        Me.lviewData.MultiSelect = False
        Me.lviewData.Name = "lviewData"
        Me.lviewData.Size = New System.Drawing.Size(650, 499)
        Me.lviewData.SmallImageList = Me.ImageListSmall
        Me.lviewData.TabIndex = 17
        Me.lviewData.TabStop = False
        Me.lviewData.UseCompatibleStateImageBehavior = False
        Me.lviewData.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Job No"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Days Left"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Given To"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Customer"
        Me.ColumnHeader4.Width = 150
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Cust Ref"
        Me.ColumnHeader7.Width = 70
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Request Type"
        Me.ColumnHeader8.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Priority"
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Order No"
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Job Logged"
        Me.ColumnHeader9.Width = 105
        '
        'cmsJobs
        '
        Me.cmsJobs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyListInfoToolStripMenuItem})
        Me.cmsJobs.Name = "cmsJobs"
        Me.cmsJobs.Size = New System.Drawing.Size(190, 26)
        '
        'CopyListInfoToolStripMenuItem
        '
        Me.CopyListInfoToolStripMenuItem.Name = "CopyListInfoToolStripMenuItem"
        Me.CopyListInfoToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CopyListInfoToolStripMenuItem.Text = "Copy List Information"
        '
        'ImageListSmall
        '
        Me.ImageListSmall.ImageStream = CType(resources.GetObject("ImageListSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListSmall.Images.SetKeyName(0, "")
        Me.ImageListSmall.Images.SetKeyName(1, "")
        Me.ImageListSmall.Images.SetKeyName(2, "")
        Me.ImageListSmall.Images.SetKeyName(3, "")
        Me.ImageListSmall.Images.SetKeyName(4, "")
        Me.ImageListSmall.Images.SetKeyName(5, "")
        Me.ImageListSmall.Images.SetKeyName(6, "")
        Me.ImageListSmall.Images.SetKeyName(7, "")
        Me.ImageListSmall.Images.SetKeyName(8, "")
        Me.ImageListSmall.Images.SetKeyName(9, "")
        Me.ImageListSmall.Images.SetKeyName(10, "")
        Me.ImageListSmall.Images.SetKeyName(11, "")
        Me.ImageListSmall.Images.SetKeyName(12, "cabview_dll_Ico13_ico_Ico1.ico")
        Me.ImageListSmall.Images.SetKeyName(13, "Reports_32.ico")
        '
        'lblRecCount
        '
        Me.lblRecCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblRecCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRecCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecCount.ForeColor = System.Drawing.Color.Navy
        Me.lblRecCount.Location = New System.Drawing.Point(0, 0)
        Me.lblRecCount.Name = "lblRecCount"
        Me.lblRecCount.Size = New System.Drawing.Size(650, 16)
        Me.lblRecCount.TabIndex = 18
        Me.lblRecCount.Text = "Record Count"
        Me.lblRecCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Splitter2.Location = New System.Drawing.Point(264, 18)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter2.Size = New System.Drawing.Size(4, 515)
        Me.Splitter2.TabIndex = 303
        Me.Splitter2.TabStop = False
        '
        'pFilter
        '
        Me.pFilter.Controls.Add(Me.cboxfCustType)
        Me.pFilter.Controls.Add(Me.Label20)
        Me.pFilter.Controls.Add(Me.btnStartNew)
        Me.pFilter.Controls.Add(Me.btnFindJobNo)
        Me.pFilter.Controls.Add(Me.Label47)
        Me.pFilter.Controls.Add(Me.txtFindJobNo)
        Me.pFilter.Controls.Add(Me.btnFLUCustName)
        Me.pFilter.Controls.Add(Me.txtfCustName)
        Me.pFilter.Controls.Add(Me.btnClearFilters)
        Me.pFilter.Controls.Add(Me.btnDefaultFilter)
        Me.pFilter.Controls.Add(Me.btnNotCompleted)
        Me.pFilter.Controls.Add(Me.Label45)
        Me.pFilter.Controls.Add(Me.rbEstDate)
        Me.pFilter.Controls.Add(Me.rbJobDate)
        Me.pFilter.Controls.Add(Me.Label41)
        Me.pFilter.Controls.Add(Me.dtpFilterFrom)
        Me.pFilter.Controls.Add(Me.Label44)
        Me.pFilter.Controls.Add(Me.dtpFilterTo)
        Me.pFilter.Controls.Add(Me.btnFilter)
        Me.pFilter.Controls.Add(Me.btnOverdue)
        Me.pFilter.Controls.Add(Me.Label21)
        Me.pFilter.Controls.Add(Me.cboxfComType)
        Me.pFilter.Controls.Add(Me.Label19)
        Me.pFilter.Controls.Add(Me.Label24)
        Me.pFilter.Controls.Add(Me.cboxfReqType)
        Me.pFilter.Controls.Add(Me.cboxfGivenTo)
        Me.pFilter.Controls.Add(Me.Label22)
        Me.pFilter.Controls.Add(Me.cboxfStatus)
        Me.pFilter.Controls.Add(Me.Label39)
        Me.pFilter.Dock = System.Windows.Forms.DockStyle.Left
        Me.pFilter.Location = New System.Drawing.Point(0, 18)
        Me.pFilter.Name = "pFilter"
        Me.pFilter.Size = New System.Drawing.Size(264, 515)
        Me.pFilter.TabIndex = 19
        '
        'btnStartNew
        '
        Me.btnStartNew.BackColor = System.Drawing.Color.White
        Me.btnStartNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartNew.ImageIndex = 12
        Me.btnStartNew.ImageList = Me.ImageListSmall
        Me.btnStartNew.Location = New System.Drawing.Point(8, 455)
        Me.btnStartNew.Name = "btnStartNew"
        Me.btnStartNew.Size = New System.Drawing.Size(248, 32)
        Me.btnStartNew.TabIndex = 113
        Me.btnStartNew.Text = "Start a New Job"
        Me.btnStartNew.UseVisualStyleBackColor = False
        '
        'btnFindJobNo
        '
        Me.btnFindJobNo.BackColor = System.Drawing.Color.White
        Me.btnFindJobNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindJobNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindJobNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindJobNo.ImageIndex = 11
        Me.btnFindJobNo.ImageList = Me.ImageListSmall
        Me.btnFindJobNo.Location = New System.Drawing.Point(191, 367)
        Me.btnFindJobNo.Name = "btnFindJobNo"
        Me.btnFindJobNo.Size = New System.Drawing.Size(64, 23)
        Me.btnFindJobNo.TabIndex = 112
        Me.btnFindJobNo.TabStop = False
        Me.btnFindJobNo.Text = "Find"
        Me.btnFindJobNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindJobNo.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(0, 367)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(88, 24)
        Me.Label47.TabIndex = 111
        Me.Label47.Text = "Find Job No"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFindJobNo
        '
        Me.txtFindJobNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindJobNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindJobNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindJobNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindJobNo.Location = New System.Drawing.Point(88, 367)
        Me.txtFindJobNo.MaxLength = 9
        Me.txtFindJobNo.Name = "txtFindJobNo"
        Me.txtFindJobNo.Size = New System.Drawing.Size(104, 23)
        Me.txtFindJobNo.TabIndex = 110
        '
        'btnFLUCustName
        '
        Me.btnFLUCustName.BackColor = System.Drawing.Color.White
        Me.btnFLUCustName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFLUCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFLUCustName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFLUCustName.Location = New System.Drawing.Point(177, 16)
        Me.btnFLUCustName.Name = "btnFLUCustName"
        Me.btnFLUCustName.Size = New System.Drawing.Size(25, 23)
        Me.btnFLUCustName.TabIndex = 109
        Me.btnFLUCustName.Text = "..."
        Me.btnFLUCustName.UseVisualStyleBackColor = False
        '
        'txtfCustName
        '
        Me.txtfCustName.BackColor = System.Drawing.Color.Honeydew
        Me.txtfCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtfCustName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtfCustName.Location = New System.Drawing.Point(9, 16)
        Me.txtfCustName.MaxLength = 0
        Me.txtfCustName.Name = "txtfCustName"
        Me.txtfCustName.Size = New System.Drawing.Size(169, 23)
        Me.txtfCustName.TabIndex = 108
        Me.txtfCustName.Tag = "1"
        '
        'btnClearFilters
        '
        Me.btnClearFilters.BackColor = System.Drawing.Color.White
        Me.btnClearFilters.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearFilters.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFilters.Location = New System.Drawing.Point(208, 16)
        Me.btnClearFilters.Name = "btnClearFilters"
        Me.btnClearFilters.Size = New System.Drawing.Size(54, 228)
        Me.btnClearFilters.TabIndex = 107
        Me.btnClearFilters.Text = "Clear Filters"
        Me.btnClearFilters.UseVisualStyleBackColor = False
        '
        'btnDefaultFilter
        '
        Me.btnDefaultFilter.BackColor = System.Drawing.Color.White
        Me.btnDefaultFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefaultFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefaultFilter.Location = New System.Drawing.Point(160, 295)
        Me.btnDefaultFilter.Name = "btnDefaultFilter"
        Me.btnDefaultFilter.Size = New System.Drawing.Size(96, 24)
        Me.btnDefaultFilter.TabIndex = 106
        Me.btnDefaultFilter.Text = "Default Filter"
        Me.btnDefaultFilter.UseVisualStyleBackColor = False
        '
        'btnNotCompleted
        '
        Me.btnNotCompleted.BackColor = System.Drawing.Color.White
        Me.btnNotCompleted.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNotCompleted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNotCompleted.Location = New System.Drawing.Point(8, 399)
        Me.btnNotCompleted.Name = "btnNotCompleted"
        Me.btnNotCompleted.Size = New System.Drawing.Size(120, 48)
        Me.btnNotCompleted.TabIndex = 105
        Me.btnNotCompleted.Text = "Show All NOT Completed Jobs"
        Me.btnNotCompleted.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label45.Location = New System.Drawing.Point(16, 295)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(24, 16)
        Me.Label45.TabIndex = 104
        Me.Label45.Text = "By"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbEstDate
        '
        Me.rbEstDate.BackColor = System.Drawing.Color.Transparent
        Me.rbEstDate.Checked = True
        Me.rbEstDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEstDate.Location = New System.Drawing.Point(40, 303)
        Me.rbEstDate.Name = "rbEstDate"
        Me.rbEstDate.Size = New System.Drawing.Size(120, 24)
        Me.rbEstDate.TabIndex = 103
        Me.rbEstDate.TabStop = True
        Me.rbEstDate.Text = "Est Comp Date"
        Me.rbEstDate.UseVisualStyleBackColor = False
        '
        'rbJobDate
        '
        Me.rbJobDate.BackColor = System.Drawing.Color.Transparent
        Me.rbJobDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbJobDate.Location = New System.Drawing.Point(40, 287)
        Me.rbJobDate.Name = "rbJobDate"
        Me.rbJobDate.Size = New System.Drawing.Size(104, 24)
        Me.rbJobDate.TabIndex = 102
        Me.rbJobDate.Text = "Job Date"
        Me.rbJobDate.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(8, 247)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(112, 16)
        Me.Label41.TabIndex = 100
        Me.Label41.Text = "From"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpFilterFrom
        '
        Me.dtpFilterFrom.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFilterFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFilterFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFilterFrom.Location = New System.Drawing.Point(8, 263)
        Me.dtpFilterFrom.Name = "dtpFilterFrom"
        Me.dtpFilterFrom.Size = New System.Drawing.Size(112, 23)
        Me.dtpFilterFrom.TabIndex = 98
        Me.dtpFilterFrom.TabStop = False
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(144, 247)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(112, 16)
        Me.Label44.TabIndex = 101
        Me.Label44.Text = "To"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpFilterTo
        '
        Me.dtpFilterTo.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFilterTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFilterTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFilterTo.Location = New System.Drawing.Point(144, 263)
        Me.dtpFilterTo.Name = "dtpFilterTo"
        Me.dtpFilterTo.Size = New System.Drawing.Size(112, 23)
        Me.dtpFilterTo.TabIndex = 99
        Me.dtpFilterTo.TabStop = False
        '
        'btnFilter
        '
        Me.btnFilter.BackColor = System.Drawing.Color.White
        Me.btnFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFilter.Location = New System.Drawing.Point(8, 327)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(248, 32)
        Me.btnFilter.TabIndex = 83
        Me.btnFilter.Text = "Show Filter for Above"
        Me.btnFilter.UseVisualStyleBackColor = False
        '
        'btnOverdue
        '
        Me.btnOverdue.BackColor = System.Drawing.Color.White
        Me.btnOverdue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOverdue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOverdue.Location = New System.Drawing.Point(136, 399)
        Me.btnOverdue.Name = "btnOverdue"
        Me.btnOverdue.Size = New System.Drawing.Size(120, 48)
        Me.btnOverdue.TabIndex = 97
        Me.btnOverdue.Text = "Show All Overdue and Nearing Completion Jobs"
        Me.btnOverdue.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(9, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(192, 16)
        Me.Label21.TabIndex = 85
        Me.Label21.Text = "Customer Name"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxfComType
        '
        Me.cboxfComType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfComType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfComType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfComType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfComType.Location = New System.Drawing.Point(9, 100)
        Me.cboxfComType.MaxLength = 25
        Me.cboxfComType.Name = "cboxfComType"
        Me.cboxfComType.Size = New System.Drawing.Size(192, 24)
        Me.cboxfComType.TabIndex = 89
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(9, 84)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(192, 16)
        Me.Label19.TabIndex = 90
        Me.Label19.Text = "Communication Type"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(9, 124)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(144, 16)
        Me.Label24.TabIndex = 92
        Me.Label24.Text = "Request Type"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxfReqType
        '
        Me.cboxfReqType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfReqType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfReqType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfReqType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfReqType.Location = New System.Drawing.Point(9, 140)
        Me.cboxfReqType.MaxLength = 15
        Me.cboxfReqType.Name = "cboxfReqType"
        Me.cboxfReqType.Size = New System.Drawing.Size(192, 24)
        Me.cboxfReqType.TabIndex = 91
        '
        'cboxfGivenTo
        '
        Me.cboxfGivenTo.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfGivenTo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfGivenTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfGivenTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfGivenTo.Location = New System.Drawing.Point(9, 180)
        Me.cboxfGivenTo.Name = "cboxfGivenTo"
        Me.cboxfGivenTo.Size = New System.Drawing.Size(192, 24)
        Me.cboxfGivenTo.TabIndex = 86
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(9, 164)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(176, 16)
        Me.Label22.TabIndex = 87
        Me.Label22.Text = "Given To"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxfStatus
        '
        Me.cboxfStatus.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfStatus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfStatus.Location = New System.Drawing.Point(9, 220)
        Me.cboxfStatus.MaxLength = 25
        Me.cboxfStatus.Name = "cboxfStatus"
        Me.cboxfStatus.Size = New System.Drawing.Size(192, 24)
        Me.cboxfStatus.TabIndex = 96
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(9, 204)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(152, 16)
        Me.Label39.TabIndex = 95
        Me.Label39.Text = "Status"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.ImageIndex = 1
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(918, 18)
        Me.Label4.TabIndex = 304
        Me.Label4.Text = "New/Amend Jobs"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpJobDetails
        '
        Me.tpJobDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpJobDetails.Controls.Add(Me.pNew)
        Me.tpJobDetails.Controls.Add(Me.lblNewJobDetails)
        Me.tpJobDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpJobDetails.ImageIndex = 13
        Me.tpJobDetails.Location = New System.Drawing.Point(4, 25)
        Me.tpJobDetails.Name = "tpJobDetails"
        Me.tpJobDetails.Size = New System.Drawing.Size(918, 533)
        Me.tpJobDetails.TabIndex = 0
        Me.tpJobDetails.Text = "Job Details"
        Me.tpJobDetails.UseVisualStyleBackColor = True
        '
        'pNew
        '
        Me.pNew.Controls.Add(Me.btnDecline)
        Me.pNew.Controls.Add(Me.btnApprove)
        Me.pNew.Controls.Add(Me.btnReOpenJob)
        Me.pNew.Controls.Add(Me.pJobNavigate)
        Me.pNew.Controls.Add(Me.pTasksSave)
        Me.pNew.Controls.Add(Me.btnUpdate)
        Me.pNew.Controls.Add(Me.lblLastDate)
        Me.pNew.Controls.Add(Me.lblLastBy)
        Me.pNew.Controls.Add(Me.Label32)
        Me.pNew.Controls.Add(Me.cboxStatus)
        Me.pNew.Controls.Add(Me.txtJobNo)
        Me.pNew.Controls.Add(Me.Label2)
        Me.pNew.Controls.Add(Me.txtCustRef)
        Me.pNew.Controls.Add(Me.Label18)
        Me.pNew.Controls.Add(Me.txtOrderNo)
        Me.pNew.Controls.Add(Me.Label5)
        Me.pNew.Controls.Add(Me.btnLUCustName)
        Me.pNew.Controls.Add(Me.txtCustName)
        Me.pNew.Controls.Add(Me.Label15)
        Me.pNew.Controls.Add(Me.btnLUCustNo)
        Me.pNew.Controls.Add(Me.txtCustNo)
        Me.pNew.Controls.Add(Me.lblDaysToComp)
        Me.pNew.Controls.Add(Me.Label17)
        Me.pNew.Controls.Add(Me.cboxComType)
        Me.pNew.Controls.Add(Me.Label11)
        Me.pNew.Controls.Add(Me.cboxReqType)
        Me.pNew.Controls.Add(Me.dtpEstCompDate)
        Me.pNew.Controls.Add(Me.Label14)
        Me.pNew.Controls.Add(Me.txtNotes)
        Me.pNew.Controls.Add(Me.btnAddNotes)
        Me.pNew.Controls.Add(Me.txtAddNotes)
        Me.pNew.Controls.Add(Me.Label13)
        Me.pNew.Controls.Add(Me.btnSave)
        Me.pNew.Controls.Add(Me.lblLoggedBy)
        Me.pNew.Controls.Add(Me.Label10)
        Me.pNew.Controls.Add(Me.Label9)
        Me.pNew.Controls.Add(Me.cboxGivenTo)
        Me.pNew.Controls.Add(Me.Label8)
        Me.pNew.Controls.Add(Me.cboxPriority)
        Me.pNew.Controls.Add(Me.Label7)
        Me.pNew.Controls.Add(Me.Label6)
        Me.pNew.Controls.Add(Me.Label3)
        Me.pNew.Controls.Add(Me.lblDate)
        Me.pNew.Controls.Add(Me.Label16)
        Me.pNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pNew.Location = New System.Drawing.Point(0, 18)
        Me.pNew.Name = "pNew"
        Me.pNew.Size = New System.Drawing.Size(918, 515)
        Me.pNew.TabIndex = 1
        '
        'btnDecline
        '
        Me.btnDecline.BackColor = System.Drawing.Color.White
        Me.btnDecline.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDecline.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecline.Image = CType(resources.GetObject("btnDecline.Image"), System.Drawing.Image)
        Me.btnDecline.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDecline.Location = New System.Drawing.Point(16, 240)
        Me.btnDecline.Name = "btnDecline"
        Me.btnDecline.Size = New System.Drawing.Size(184, 24)
        Me.btnDecline.TabIndex = 91
        Me.btnDecline.Text = "Refuse Change Request"
        Me.btnDecline.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDecline.UseVisualStyleBackColor = False
        '
        'btnApprove
        '
        Me.btnApprove.BackColor = System.Drawing.Color.White
        Me.btnApprove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApprove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApprove.Image = CType(resources.GetObject("btnApprove.Image"), System.Drawing.Image)
        Me.btnApprove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApprove.Location = New System.Drawing.Point(16, 216)
        Me.btnApprove.Name = "btnApprove"
        Me.btnApprove.Size = New System.Drawing.Size(184, 24)
        Me.btnApprove.TabIndex = 90
        Me.btnApprove.Text = "Approve Change Request"
        Me.btnApprove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnApprove.UseVisualStyleBackColor = False
        '
        'btnReOpenJob
        '
        Me.btnReOpenJob.BackColor = System.Drawing.Color.White
        Me.btnReOpenJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReOpenJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReOpenJob.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReOpenJob.ImageIndex = 8
        Me.btnReOpenJob.ImageList = Me.ImageListSmall
        Me.btnReOpenJob.Location = New System.Drawing.Point(432, 456)
        Me.btnReOpenJob.Name = "btnReOpenJob"
        Me.btnReOpenJob.Size = New System.Drawing.Size(112, 32)
        Me.btnReOpenJob.TabIndex = 89
        Me.btnReOpenJob.Text = "ReOpen Job"
        Me.btnReOpenJob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReOpenJob.UseVisualStyleBackColor = False
        Me.btnReOpenJob.Visible = False
        '
        'pJobNavigate
        '
        Me.pJobNavigate.Controls.Add(Me.lblScrollJobs)
        Me.pJobNavigate.Controls.Add(Me.btnNextJob)
        Me.pJobNavigate.Controls.Add(Me.btnPreviousJob)
        Me.pJobNavigate.Location = New System.Drawing.Point(16, 456)
        Me.pJobNavigate.Name = "pJobNavigate"
        Me.pJobNavigate.Size = New System.Drawing.Size(240, 40)
        Me.pJobNavigate.TabIndex = 88
        Me.pJobNavigate.Visible = False
        '
        'lblScrollJobs
        '
        Me.lblScrollJobs.BackColor = System.Drawing.Color.Transparent
        Me.lblScrollJobs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScrollJobs.ForeColor = System.Drawing.Color.Navy
        Me.lblScrollJobs.Location = New System.Drawing.Point(0, 24)
        Me.lblScrollJobs.Name = "lblScrollJobs"
        Me.lblScrollJobs.Size = New System.Drawing.Size(240, 16)
        Me.lblScrollJobs.TabIndex = 87
        Me.lblScrollJobs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNextJob
        '
        Me.btnNextJob.BackColor = System.Drawing.Color.White
        Me.btnNextJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextJob.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNextJob.ImageIndex = 6
        Me.btnNextJob.Location = New System.Drawing.Point(120, 0)
        Me.btnNextJob.Name = "btnNextJob"
        Me.btnNextJob.Size = New System.Drawing.Size(120, 24)
        Me.btnNextJob.TabIndex = 85
        Me.btnNextJob.Text = "Next Job ->"
        Me.btnNextJob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNextJob.UseVisualStyleBackColor = False
        '
        'btnPreviousJob
        '
        Me.btnPreviousJob.BackColor = System.Drawing.Color.White
        Me.btnPreviousJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviousJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviousJob.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreviousJob.ImageIndex = 6
        Me.btnPreviousJob.Location = New System.Drawing.Point(0, 0)
        Me.btnPreviousJob.Name = "btnPreviousJob"
        Me.btnPreviousJob.Size = New System.Drawing.Size(112, 24)
        Me.btnPreviousJob.TabIndex = 86
        Me.btnPreviousJob.Text = "<- Previous Job"
        Me.btnPreviousJob.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreviousJob.UseVisualStyleBackColor = False
        '
        'pTasksSave
        '
        Me.pTasksSave.Controls.Add(Me.lboxActions)
        Me.pTasksSave.Controls.Add(Me.Label12)
        Me.pTasksSave.Location = New System.Drawing.Point(16, 344)
        Me.pTasksSave.Name = "pTasksSave"
        Me.pTasksSave.Size = New System.Drawing.Size(240, 93)
        Me.pTasksSave.TabIndex = 82
        '
        'lboxActions
        '
        Me.lboxActions.BackColor = System.Drawing.Color.Honeydew
        Me.lboxActions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxActions.CheckOnClick = True
        Me.lboxActions.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxActions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxActions.Location = New System.Drawing.Point(0, 19)
        Me.lboxActions.Name = "lboxActions"
        Me.lboxActions.Size = New System.Drawing.Size(240, 74)
        Me.lboxActions.TabIndex = 36
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.ImageIndex = 7
        Me.Label12.ImageList = Me.ImageListSmall
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(240, 20)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Tasks to Perform After Save"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.ImageIndex = 10
        Me.btnUpdate.ImageList = Me.ImageListSmall
        Me.btnUpdate.Location = New System.Drawing.Point(560, 456)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(128, 32)
        Me.btnUpdate.TabIndex = 81
        Me.btnUpdate.Text = "Update Job"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = False
        Me.btnUpdate.Visible = False
        '
        'lblLastDate
        '
        Me.lblLastDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblLastDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLastDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLastDate.Location = New System.Drawing.Point(16, 312)
        Me.lblLastDate.Name = "lblLastDate"
        Me.lblLastDate.Size = New System.Drawing.Size(184, 23)
        Me.lblLastDate.TabIndex = 80
        '
        'lblLastBy
        '
        Me.lblLastBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblLastBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLastBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLastBy.Location = New System.Drawing.Point(16, 288)
        Me.lblLastBy.Name = "lblLastBy"
        Me.lblLastBy.Size = New System.Drawing.Size(184, 23)
        Me.lblLastBy.TabIndex = 79
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(16, 272)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(128, 16)
        Me.Label32.TabIndex = 78
        Me.Label32.Text = "Last Update By"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxStatus
        '
        Me.cboxStatus.BackColor = System.Drawing.Color.Honeydew
        Me.cboxStatus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxStatus.Location = New System.Drawing.Point(504, 120)
        Me.cboxStatus.MaxLength = 25
        Me.cboxStatus.Name = "cboxStatus"
        Me.cboxStatus.Size = New System.Drawing.Size(184, 24)
        Me.cboxStatus.TabIndex = 9
        '
        'txtJobNo
        '
        Me.txtJobNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtJobNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJobNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtJobNo.Location = New System.Drawing.Point(16, 24)
        Me.txtJobNo.MaxLength = 10
        Me.txtJobNo.Name = "txtJobNo"
        Me.txtJobNo.ReadOnly = True
        Me.txtJobNo.Size = New System.Drawing.Size(88, 23)
        Me.txtJobNo.TabIndex = 49
        Me.txtJobNo.TabStop = False
        Me.txtJobNo.Tag = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(16, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Job No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(536, 24)
        Me.txtCustRef.MaxLength = 30
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.Size = New System.Drawing.Size(152, 23)
        Me.txtCustRef.TabIndex = 3
        Me.txtCustRef.Tag = ""
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(536, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 16)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "Customer Ref"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrderNo.Location = New System.Drawing.Point(16, 72)
        Me.txtOrderNo.MaxLength = 10
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(88, 23)
        Me.txtOrderNo.TabIndex = 4
        Me.txtOrderNo.Tag = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(16, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Order No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLUCustName
        '
        Me.btnLUCustName.BackColor = System.Drawing.Color.White
        Me.btnLUCustName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUCustName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUCustName.Location = New System.Drawing.Point(503, 24)
        Me.btnLUCustName.Name = "btnLUCustName"
        Me.btnLUCustName.Size = New System.Drawing.Size(25, 23)
        Me.btnLUCustName.TabIndex = 43
        Me.btnLUCustName.TabStop = False
        Me.btnLUCustName.Text = "..."
        Me.btnLUCustName.UseVisualStyleBackColor = False
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustName.Location = New System.Drawing.Point(232, 24)
        Me.txtCustName.MaxLength = 0
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(272, 23)
        Me.txtCustName.TabIndex = 2
        Me.txtCustName.Tag = "1"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(232, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 16)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Customer Name"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLUCustNo
        '
        Me.btnLUCustNo.BackColor = System.Drawing.Color.White
        Me.btnLUCustNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUCustNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUCustNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUCustNo.Location = New System.Drawing.Point(200, 24)
        Me.btnLUCustNo.Name = "btnLUCustNo"
        Me.btnLUCustNo.Size = New System.Drawing.Size(25, 23)
        Me.btnLUCustNo.TabIndex = 40
        Me.btnLUCustNo.TabStop = False
        Me.btnLUCustNo.Text = "..."
        Me.btnLUCustNo.UseVisualStyleBackColor = False
        '
        'txtCustNo
        '
        Me.txtCustNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustNo.Location = New System.Drawing.Point(113, 24)
        Me.txtCustNo.MaxLength = 10
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.Size = New System.Drawing.Size(88, 23)
        Me.txtCustNo.TabIndex = 1
        Me.txtCustNo.Tag = "1"
        '
        'lblDaysToComp
        '
        Me.lblDaysToComp.BackColor = System.Drawing.Color.MistyRose
        Me.lblDaysToComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDaysToComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysToComp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDaysToComp.Location = New System.Drawing.Point(16, 120)
        Me.lblDaysToComp.Name = "lblDaysToComp"
        Me.lblDaysToComp.Size = New System.Drawing.Size(96, 23)
        Me.lblDaysToComp.TabIndex = 32
        Me.lblDaysToComp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(8, 104)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 16)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Days To Comp"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxComType
        '
        Me.cboxComType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxComType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxComType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxComType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxComType.Location = New System.Drawing.Point(112, 72)
        Me.cboxComType.MaxLength = 25
        Me.cboxComType.Name = "cboxComType"
        Me.cboxComType.Size = New System.Drawing.Size(152, 24)
        Me.cboxComType.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(272, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 16)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Request Type"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxReqType
        '
        Me.cboxReqType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxReqType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxReqType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxReqType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxReqType.Location = New System.Drawing.Point(272, 72)
        Me.cboxReqType.MaxLength = 15
        Me.cboxReqType.Name = "cboxReqType"
        Me.cboxReqType.Size = New System.Drawing.Size(256, 24)
        Me.cboxReqType.TabIndex = 6
        '
        'dtpEstCompDate
        '
        Me.dtpEstCompDate.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEstCompDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEstCompDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEstCompDate.Location = New System.Drawing.Point(136, 120)
        Me.dtpEstCompDate.Name = "dtpEstCompDate"
        Me.dtpEstCompDate.Size = New System.Drawing.Size(112, 23)
        Me.dtpEstCompDate.TabIndex = 3
        Me.dtpEstCompDate.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(272, 328)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(416, 16)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "Notes"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(272, 344)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(416, 104)
        Me.txtNotes.TabIndex = 23
        Me.txtNotes.TabStop = False
        '
        'btnAddNotes
        '
        Me.btnAddNotes.BackColor = System.Drawing.Color.White
        Me.btnAddNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNotes.Location = New System.Drawing.Point(424, 256)
        Me.btnAddNotes.Name = "btnAddNotes"
        Me.btnAddNotes.Size = New System.Drawing.Size(120, 32)
        Me.btnAddNotes.TabIndex = 11
        Me.btnAddNotes.Text = "Add Notes"
        Me.btnAddNotes.UseVisualStyleBackColor = False
        '
        'txtAddNotes
        '
        Me.txtAddNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddNotes.Location = New System.Drawing.Point(272, 168)
        Me.txtAddNotes.Multiline = True
        Me.txtAddNotes.Name = "txtAddNotes"
        Me.txtAddNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddNotes.Size = New System.Drawing.Size(416, 64)
        Me.txtAddNotes.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(280, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(408, 16)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Add Notes to Job"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 10
        Me.btnSave.ImageList = Me.ImageListSmall
        Me.btnSave.Location = New System.Drawing.Point(272, 456)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(128, 32)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Save Job"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblLoggedBy
        '
        Me.lblLoggedBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblLoggedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLoggedBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoggedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLoggedBy.Location = New System.Drawing.Point(16, 168)
        Me.lblLoggedBy.Name = "lblLoggedBy"
        Me.lblLoggedBy.Size = New System.Drawing.Size(184, 23)
        Me.lblLoggedBy.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(16, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(168, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Logged By"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(504, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Status"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxGivenTo
        '
        Me.cboxGivenTo.BackColor = System.Drawing.Color.Honeydew
        Me.cboxGivenTo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxGivenTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxGivenTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxGivenTo.Location = New System.Drawing.Point(272, 120)
        Me.cboxGivenTo.Name = "cboxGivenTo"
        Me.cboxGivenTo.Size = New System.Drawing.Size(200, 24)
        Me.cboxGivenTo.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(272, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Given To"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxPriority
        '
        Me.cboxPriority.BackColor = System.Drawing.Color.Honeydew
        Me.cboxPriority.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxPriority.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxPriority.Location = New System.Drawing.Point(536, 72)
        Me.cboxPriority.MaxLength = 15
        Me.cboxPriority.Name = "cboxPriority"
        Me.cboxPriority.Size = New System.Drawing.Size(152, 24)
        Me.cboxPriority.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(536, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Priority"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(136, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Est Comp Date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(113, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Customer No"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(16, 192)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(184, 24)
        Me.lblDate.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(112, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(152, 16)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "Communication Type"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNewJobDetails
        '
        Me.lblNewJobDetails.BackColor = System.Drawing.Color.White
        Me.lblNewJobDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNewJobDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewJobDetails.ForeColor = System.Drawing.Color.Black
        Me.lblNewJobDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewJobDetails.ImageIndex = 1
        Me.lblNewJobDetails.Location = New System.Drawing.Point(0, 0)
        Me.lblNewJobDetails.Name = "lblNewJobDetails"
        Me.lblNewJobDetails.Size = New System.Drawing.Size(918, 18)
        Me.lblNewJobDetails.TabIndex = 18
        Me.lblNewJobDetails.Text = "Job Details"
        Me.lblNewJobDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        '
        'cboxfCustType
        '
        Me.cboxfCustType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfCustType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfCustType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfCustType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfCustType.Location = New System.Drawing.Point(10, 57)
        Me.cboxfCustType.MaxLength = 25
        Me.cboxfCustType.Name = "cboxfCustType"
        Me.cboxfCustType.Size = New System.Drawing.Size(192, 24)
        Me.cboxfCustType.TabIndex = 114
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(10, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(192, 16)
        Me.Label20.TabIndex = 115
        Me.Label20.Text = "Customer Type"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmCustServLog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCustServLog"
        Me.ShowInTaskbar = False
        Me.Text = "frmCustServLog"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcCustServLog.ResumeLayout(False)
        Me.tpNewAmend.ResumeLayout(False)
        Me.pLView.ResumeLayout(False)
        Me.cmsJobs.ResumeLayout(False)
        Me.pFilter.ResumeLayout(False)
        Me.pFilter.PerformLayout()
        Me.tpJobDetails.ResumeLayout(False)
        Me.pNew.ResumeLayout(False)
        Me.pNew.PerformLayout()
        Me.pJobNavigate.ResumeLayout(False)
        Me.pTasksSave.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
