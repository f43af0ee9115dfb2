Partial Class frmHelpdesk
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelpdesk))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.rtf1 = New System.Windows.Forms.RichTextBox
        Me.btnPrintJob = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnView = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.pNew = New System.Windows.Forms.Panel
        Me.btnPriority = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.ImageListSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lboxActions = New System.Windows.Forms.CheckedListBox
        Me.lblNewJobDetails = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lboxTasks = New System.Windows.Forms.CheckedListBox
        Me.btnSaveClose = New System.Windows.Forms.Button
        Me.lblDaysToComp = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboxDays = New System.Windows.Forms.ComboBox
        Me.cboxSystemType = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboxJobType = New System.Windows.Forms.ComboBox
        Me.dtpEstCompDate = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnAddNotes = New System.Windows.Forms.Button
        Me.txtAddNotes = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.lblLoggedBy = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboxGivenTo = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboxPriority = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboxAffectedSystem = New System.Windows.Forms.ComboBox
        Me.cboxRequestFrom = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.pView = New System.Windows.Forms.Panel
        Me.pFilterOpts = New System.Windows.Forms.Panel
        Me.rbtnJobDate = New System.Windows.Forms.RadioButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnDefaultFilter = New System.Windows.Forms.Button
        Me.btnNotCompleted = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.rbtnEstDate = New System.Windows.Forms.RadioButton
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.dtpFilterTo = New System.Windows.Forms.DateTimePicker
        Me.dtpFilterFrom = New System.Windows.Forms.DateTimePicker
        Me.btnFilter = New System.Windows.Forms.Button
        Me.btnOverdue = New System.Windows.Forms.Button
        Me.btnClearFilters = New System.Windows.Forms.Button
        Me.cboxfRequestFrom = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboxfSystemType = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboxfAffectedSystem = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboxfJobType = New System.Windows.Forms.ComboBox
        Me.cboxfGivenTo = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboxfStatus = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblViewAmend = New System.Windows.Forms.Label
        Me.pListOpts = New System.Windows.Forms.Panel
        Me.btnFindJobNo = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtFindJobNo = New System.Windows.Forms.TextBox
        Me.btnExportList = New System.Windows.Forms.Button
        Me.btnPrintList = New System.Windows.Forms.Button
        Me.Label43 = New System.Windows.Forms.Label
        Me.btnAmendJob = New System.Windows.Forms.Button
        Me.lviewData = New System.Windows.Forms.ListView
        Me.lblRecCount = New System.Windows.Forms.Label
        Me.pChange = New System.Windows.Forms.Panel
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtTimeSpent = New System.Windows.Forms.TextBox
        Me.chkbCharge = New System.Windows.Forms.CheckBox
        Me.lblScrollJobs = New System.Windows.Forms.Label
        Me.btnPreviousJob = New System.Windows.Forms.Button
        Me.btnNextJob = New System.Windows.Forms.Button
        Me.cboxaStatus = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.btnReOpenJob = New System.Windows.Forms.Button
        Me.lblaJobNo = New System.Windows.Forms.Label
        Me.lblaLastDate = New System.Windows.Forms.Label
        Me.lblaLastTime = New System.Windows.Forms.Label
        Me.lblaLastBy = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblJobType = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnCancelUpdate = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.lboxaTasks = New System.Windows.Forms.CheckedListBox
        Me.lblaDaysToComp = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.cboxaDays = New System.Windows.Forms.ComboBox
        Me.cboxaSystemType = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboxaJobType = New System.Windows.Forms.ComboBox
        Me.dtpaEstCompDate = New System.Windows.Forms.DateTimePicker
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtJobNotes = New System.Windows.Forms.TextBox
        Me.btnaNotes = New System.Windows.Forms.Button
        Me.txtaNotes = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.lblaLoggedBy = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblaStatus = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.cboxaGivenTo = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.cboxaPriority = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.cboxaAffectedSystem = New System.Windows.Forms.ComboBox
        Me.cboxaRequestFrom = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.lblaDate = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.lblaTime = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.pPrintJob = New System.Windows.Forms.Panel
        Me.txtPickJob = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnShowJobRep = New System.Windows.Forms.Button
        Me.lblPrintJob = New System.Windows.Forms.Label
        Me.crview1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pNew.SuspendLayout()
        Me.pView.SuspendLayout()
        Me.pFilterOpts.SuspendLayout()
        Me.pListOpts.SuspendLayout()
        Me.pChange.SuspendLayout()
        Me.pPrintJob.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(1008, 20)
        Me.pTop.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1006, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "IT HelpDesk"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(1008, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.rtf1)
        Me.pMain.Controls.Add(Me.btnPrintJob)
        Me.pMain.Controls.Add(Me.btnView)
        Me.pMain.Controls.Add(Me.btnNew)
        Me.pMain.Controls.Add(Me.pNew)
        Me.pMain.Controls.Add(Me.pView)
        Me.pMain.Controls.Add(Me.pPrintJob)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(1008, 564)
        Me.pMain.TabIndex = 30
        '
        'rtf1
        '
        Me.rtf1.Location = New System.Drawing.Point(904, 8)
        Me.rtf1.Name = "rtf1"
        Me.rtf1.Size = New System.Drawing.Size(88, 32)
        Me.rtf1.TabIndex = 6
        Me.rtf1.Text = ""
        Me.rtf1.Visible = False
        '
        'btnPrintJob
        '
        Me.btnPrintJob.BackColor = System.Drawing.Color.White
        Me.btnPrintJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintJob.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintJob.ImageIndex = 2
        Me.btnPrintJob.ImageList = Me.ImageList1
        Me.btnPrintJob.Location = New System.Drawing.Point(312, 8)
        Me.btnPrintJob.Name = "btnPrintJob"
        Me.btnPrintJob.Size = New System.Drawing.Size(152, 32)
        Me.btnPrintJob.TabIndex = 5
        Me.btnPrintJob.TabStop = False
        Me.btnPrintJob.Text = "Print Job CheckList"
        Me.btnPrintJob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintJob.UseVisualStyleBackColor = False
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
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.Color.White
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnView.ImageIndex = 0
        Me.btnView.ImageList = Me.ImageList1
        Me.btnView.Location = New System.Drawing.Point(144, 8)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(144, 32)
        Me.btnView.TabIndex = 3
        Me.btnView.TabStop = False
        Me.btnView.Text = "View/Amend Jobs"
        Me.btnView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnView.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.White
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.ImageIndex = 1
        Me.btnNew.ImageList = Me.ImageList1
        Me.btnNew.Location = New System.Drawing.Point(8, 8)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(112, 32)
        Me.btnNew.TabIndex = 2
        Me.btnNew.TabStop = False
        Me.btnNew.Text = "Log New Job"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'pNew
        '
        Me.pNew.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pNew.Controls.Add(Me.btnPriority)
        Me.pNew.Controls.Add(Me.Label12)
        Me.pNew.Controls.Add(Me.lboxActions)
        Me.pNew.Controls.Add(Me.lblNewJobDetails)
        Me.pNew.Controls.Add(Me.Label18)
        Me.pNew.Controls.Add(Me.lboxTasks)
        Me.pNew.Controls.Add(Me.btnSaveClose)
        Me.pNew.Controls.Add(Me.lblDaysToComp)
        Me.pNew.Controls.Add(Me.Label17)
        Me.pNew.Controls.Add(Me.cboxDays)
        Me.pNew.Controls.Add(Me.cboxSystemType)
        Me.pNew.Controls.Add(Me.Label11)
        Me.pNew.Controls.Add(Me.cboxJobType)
        Me.pNew.Controls.Add(Me.dtpEstCompDate)
        Me.pNew.Controls.Add(Me.Label14)
        Me.pNew.Controls.Add(Me.txtNotes)
        Me.pNew.Controls.Add(Me.btnAddNotes)
        Me.pNew.Controls.Add(Me.txtAddNotes)
        Me.pNew.Controls.Add(Me.Label13)
        Me.pNew.Controls.Add(Me.btnCancel)
        Me.pNew.Controls.Add(Me.btnSave)
        Me.pNew.Controls.Add(Me.lblLoggedBy)
        Me.pNew.Controls.Add(Me.Label10)
        Me.pNew.Controls.Add(Me.lblStatus)
        Me.pNew.Controls.Add(Me.Label9)
        Me.pNew.Controls.Add(Me.cboxGivenTo)
        Me.pNew.Controls.Add(Me.Label8)
        Me.pNew.Controls.Add(Me.cboxPriority)
        Me.pNew.Controls.Add(Me.Label7)
        Me.pNew.Controls.Add(Me.Label6)
        Me.pNew.Controls.Add(Me.Label5)
        Me.pNew.Controls.Add(Me.cboxAffectedSystem)
        Me.pNew.Controls.Add(Me.cboxRequestFrom)
        Me.pNew.Controls.Add(Me.Label3)
        Me.pNew.Controls.Add(Me.lblDate)
        Me.pNew.Controls.Add(Me.Label4)
        Me.pNew.Controls.Add(Me.lblTime)
        Me.pNew.Controls.Add(Me.Label2)
        Me.pNew.Controls.Add(Me.Label16)
        Me.pNew.Location = New System.Drawing.Point(8, 48)
        Me.pNew.Name = "pNew"
        Me.pNew.Size = New System.Drawing.Size(704, 480)
        Me.pNew.TabIndex = 0
        Me.pNew.Visible = False
        '
        'btnPriority
        '
        Me.btnPriority.BackColor = System.Drawing.Color.White
        Me.btnPriority.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPriority.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPriority.Location = New System.Drawing.Point(544, 104)
        Me.btnPriority.Name = "btnPriority"
        Me.btnPriority.Size = New System.Drawing.Size(32, 24)
        Me.btnPriority.TabIndex = 38
        Me.btnPriority.Text = "..."
        Me.btnPriority.UseVisualStyleBackColor = False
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
        Me.Label12.Location = New System.Drawing.Point(16, 370)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(240, 20)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Tasks to Perform After Save"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        '
        'lboxActions
        '
        Me.lboxActions.BackColor = System.Drawing.Color.Honeydew
        Me.lboxActions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxActions.CheckOnClick = True
        Me.lboxActions.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxActions.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxActions.Location = New System.Drawing.Point(16, 389)
        Me.lboxActions.Name = "lboxActions"
        Me.lboxActions.Size = New System.Drawing.Size(240, 74)
        Me.lboxActions.TabIndex = 36
        '
        'lblNewJobDetails
        '
        Me.lblNewJobDetails.BackColor = System.Drawing.Color.White
        Me.lblNewJobDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNewJobDetails.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewJobDetails.ForeColor = System.Drawing.Color.Black
        Me.lblNewJobDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewJobDetails.ImageIndex = 1
        Me.lblNewJobDetails.ImageList = Me.ImageList1
        Me.lblNewJobDetails.Location = New System.Drawing.Point(-1, -1)
        Me.lblNewJobDetails.Name = "lblNewJobDetails"
        Me.lblNewJobDetails.Size = New System.Drawing.Size(704, 25)
        Me.lblNewJobDetails.TabIndex = 17
        Me.lblNewJobDetails.Text = "New Job Details"
        Me.lblNewJobDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.ImageIndex = 7
        Me.Label18.ImageList = Me.ImageListSmall
        Me.Label18.Location = New System.Drawing.Point(16, 181)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(240, 20)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "Job Tasks"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lboxTasks
        '
        Me.lboxTasks.BackColor = System.Drawing.Color.Honeydew
        Me.lboxTasks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxTasks.CheckOnClick = True
        Me.lboxTasks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxTasks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxTasks.Location = New System.Drawing.Point(16, 200)
        Me.lboxTasks.Name = "lboxTasks"
        Me.lboxTasks.Size = New System.Drawing.Size(240, 164)
        Me.lboxTasks.TabIndex = 34
        '
        'btnSaveClose
        '
        Me.btnSaveClose.BackColor = System.Drawing.Color.White
        Me.btnSaveClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveClose.ImageIndex = 10
        Me.btnSaveClose.ImageList = Me.ImageListSmall
        Me.btnSaveClose.Location = New System.Drawing.Point(424, 432)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(128, 32)
        Me.btnSaveClose.TabIndex = 33
        Me.btnSaveClose.Text = "Save Job-Status COMPLETED"
        Me.btnSaveClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveClose.UseVisualStyleBackColor = False
        '
        'lblDaysToComp
        '
        Me.lblDaysToComp.BackColor = System.Drawing.Color.MistyRose
        Me.lblDaysToComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDaysToComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysToComp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDaysToComp.Location = New System.Drawing.Point(592, 104)
        Me.lblDaysToComp.Name = "lblDaysToComp"
        Me.lblDaysToComp.Size = New System.Drawing.Size(96, 23)
        Me.lblDaysToComp.TabIndex = 32
        Me.lblDaysToComp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(584, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 16)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Days To Comp"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxDays
        '
        Me.cboxDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxDays.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxDays.Location = New System.Drawing.Point(392, 80)
        Me.cboxDays.Name = "cboxDays"
        Me.cboxDays.Size = New System.Drawing.Size(48, 21)
        Me.cboxDays.TabIndex = 30
        Me.cboxDays.TabStop = False
        Me.cboxDays.Visible = False
        '
        'cboxSystemType
        '
        Me.cboxSystemType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSystemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxSystemType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSystemType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSystemType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSystemType.Location = New System.Drawing.Point(432, 48)
        Me.cboxSystemType.MaxLength = 25
        Me.cboxSystemType.Name = "cboxSystemType"
        Me.cboxSystemType.Size = New System.Drawing.Size(256, 24)
        Me.cboxSystemType.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(192, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(184, 16)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Job Type"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxJobType
        '
        Me.cboxJobType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxJobType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxJobType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxJobType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxJobType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxJobType.Location = New System.Drawing.Point(192, 104)
        Me.cboxJobType.MaxLength = 15
        Me.cboxJobType.Name = "cboxJobType"
        Me.cboxJobType.Size = New System.Drawing.Size(184, 24)
        Me.cboxJobType.TabIndex = 3
        '
        'dtpEstCompDate
        '
        Me.dtpEstCompDate.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEstCompDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEstCompDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEstCompDate.Location = New System.Drawing.Point(16, 152)
        Me.dtpEstCompDate.Name = "dtpEstCompDate"
        Me.dtpEstCompDate.Size = New System.Drawing.Size(112, 23)
        Me.dtpEstCompDate.TabIndex = 3
        Me.dtpEstCompDate.TabStop = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(280, 304)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(408, 16)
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
        Me.txtNotes.Location = New System.Drawing.Point(272, 320)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(416, 96)
        Me.txtNotes.TabIndex = 23
        Me.txtNotes.TabStop = False
        '
        'btnAddNotes
        '
        Me.btnAddNotes.BackColor = System.Drawing.Color.White
        Me.btnAddNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNotes.Location = New System.Drawing.Point(424, 264)
        Me.btnAddNotes.Name = "btnAddNotes"
        Me.btnAddNotes.Size = New System.Drawing.Size(120, 32)
        Me.btnAddNotes.TabIndex = 7
        Me.btnAddNotes.Text = "Add Notes"
        Me.btnAddNotes.UseVisualStyleBackColor = False
        '
        'txtAddNotes
        '
        Me.txtAddNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddNotes.Location = New System.Drawing.Point(272, 200)
        Me.txtAddNotes.Multiline = True
        Me.txtAddNotes.Name = "txtAddNotes"
        Me.txtAddNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddNotes.Size = New System.Drawing.Size(416, 56)
        Me.txtAddNotes.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(280, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(408, 16)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Add Notes to Job"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.White
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.ImageIndex = 6
        Me.btnCancel.ImageList = Me.ImageListSmall
        Me.btnCancel.Location = New System.Drawing.Point(576, 432)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 32)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 10
        Me.btnSave.ImageList = Me.ImageListSmall
        Me.btnSave.Location = New System.Drawing.Point(272, 432)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(128, 32)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save Job-Status OPEN"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblLoggedBy
        '
        Me.lblLoggedBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblLoggedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLoggedBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoggedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblLoggedBy.Location = New System.Drawing.Point(520, 152)
        Me.lblLoggedBy.Name = "lblLoggedBy"
        Me.lblLoggedBy.Size = New System.Drawing.Size(168, 23)
        Me.lblLoggedBy.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(520, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(168, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Logged By"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.MistyRose
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStatus.Location = New System.Drawing.Point(360, 152)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(136, 23)
        Me.lblStatus.TabIndex = 14
        Me.lblStatus.Text = "OPEN"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(360, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 16)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Status"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxGivenTo
        '
        Me.cboxGivenTo.BackColor = System.Drawing.Color.Honeydew
        Me.cboxGivenTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxGivenTo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxGivenTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxGivenTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxGivenTo.Location = New System.Drawing.Point(144, 152)
        Me.cboxGivenTo.Name = "cboxGivenTo"
        Me.cboxGivenTo.Size = New System.Drawing.Size(200, 24)
        Me.cboxGivenTo.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(144, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(200, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Given To"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxPriority
        '
        Me.cboxPriority.BackColor = System.Drawing.Color.Honeydew
        Me.cboxPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxPriority.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxPriority.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxPriority.Location = New System.Drawing.Point(392, 104)
        Me.cboxPriority.MaxLength = 15
        Me.cboxPriority.Name = "cboxPriority"
        Me.cboxPriority.Size = New System.Drawing.Size(152, 24)
        Me.cboxPriority.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(408, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Priority"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Est Comp Date"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(24, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Affected System"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxAffectedSystem
        '
        Me.cboxAffectedSystem.BackColor = System.Drawing.Color.Honeydew
        Me.cboxAffectedSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxAffectedSystem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxAffectedSystem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxAffectedSystem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxAffectedSystem.Location = New System.Drawing.Point(16, 104)
        Me.cboxAffectedSystem.MaxLength = 25
        Me.cboxAffectedSystem.Name = "cboxAffectedSystem"
        Me.cboxAffectedSystem.Size = New System.Drawing.Size(160, 24)
        Me.cboxAffectedSystem.TabIndex = 2
        '
        'cboxRequestFrom
        '
        Me.cboxRequestFrom.BackColor = System.Drawing.Color.Honeydew
        Me.cboxRequestFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxRequestFrom.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxRequestFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxRequestFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxRequestFrom.Location = New System.Drawing.Point(208, 48)
        Me.cboxRequestFrom.MaxLength = 25
        Me.cboxRequestFrom.Name = "cboxRequestFrom"
        Me.cboxRequestFrom.Size = New System.Drawing.Size(200, 24)
        Me.cboxRequestFrom.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(208, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Request From"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(96, 48)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(96, 24)
        Me.lblDate.TabIndex = 3
        Me.lblDate.Text = "Date"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(96, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Date"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(16, 48)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(56, 24)
        Me.lblTime.TabIndex = 1
        Me.lblTime.Text = "Time"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(16, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Time"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(432, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(256, 16)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "System Type"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pView
        '
        Me.pView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pView.Controls.Add(Me.pFilterOpts)
        Me.pView.Controls.Add(Me.lblViewAmend)
        Me.pView.Controls.Add(Me.pListOpts)
        Me.pView.Controls.Add(Me.pChange)
        Me.pView.Location = New System.Drawing.Point(8, 48)
        Me.pView.Name = "pView"
        Me.pView.Size = New System.Drawing.Size(984, 480)
        Me.pView.TabIndex = 1
        Me.pView.Visible = False
        '
        'pFilterOpts
        '
        Me.pFilterOpts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pFilterOpts.Controls.Add(Me.rbtnJobDate)
        Me.pFilterOpts.Controls.Add(Me.Label19)
        Me.pFilterOpts.Controls.Add(Me.btnDefaultFilter)
        Me.pFilterOpts.Controls.Add(Me.btnNotCompleted)
        Me.pFilterOpts.Controls.Add(Me.Label45)
        Me.pFilterOpts.Controls.Add(Me.rbtnEstDate)
        Me.pFilterOpts.Controls.Add(Me.Label44)
        Me.pFilterOpts.Controls.Add(Me.Label41)
        Me.pFilterOpts.Controls.Add(Me.dtpFilterTo)
        Me.pFilterOpts.Controls.Add(Me.dtpFilterFrom)
        Me.pFilterOpts.Controls.Add(Me.btnFilter)
        Me.pFilterOpts.Controls.Add(Me.btnOverdue)
        Me.pFilterOpts.Controls.Add(Me.btnClearFilters)
        Me.pFilterOpts.Controls.Add(Me.cboxfRequestFrom)
        Me.pFilterOpts.Controls.Add(Me.Label21)
        Me.pFilterOpts.Controls.Add(Me.cboxfSystemType)
        Me.pFilterOpts.Controls.Add(Me.Label15)
        Me.pFilterOpts.Controls.Add(Me.cboxfAffectedSystem)
        Me.pFilterOpts.Controls.Add(Me.Label30)
        Me.pFilterOpts.Controls.Add(Me.Label24)
        Me.pFilterOpts.Controls.Add(Me.cboxfJobType)
        Me.pFilterOpts.Controls.Add(Me.cboxfGivenTo)
        Me.pFilterOpts.Controls.Add(Me.Label22)
        Me.pFilterOpts.Controls.Add(Me.cboxfStatus)
        Me.pFilterOpts.Controls.Add(Me.Label39)
        Me.pFilterOpts.Location = New System.Drawing.Point(704, 32)
        Me.pFilterOpts.Name = "pFilterOpts"
        Me.pFilterOpts.Size = New System.Drawing.Size(264, 440)
        Me.pFilterOpts.TabIndex = 8
        '
        'rbtnJobDate
        '
        Me.rbtnJobDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbtnJobDate.ForeColor = System.Drawing.Color.Navy
        Me.rbtnJobDate.Location = New System.Drawing.Point(40, 306)
        Me.rbtnJobDate.Name = "rbtnJobDate"
        Me.rbtnJobDate.Size = New System.Drawing.Size(104, 16)
        Me.rbtnJobDate.TabIndex = 78
        Me.rbtnJobDate.Text = "Job Date"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(0, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(262, 16)
        Me.Label19.TabIndex = 83
        Me.Label19.Text = "Filter Options"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDefaultFilter
        '
        Me.btnDefaultFilter.BackColor = System.Drawing.Color.White
        Me.btnDefaultFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefaultFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefaultFilter.Location = New System.Drawing.Point(160, 312)
        Me.btnDefaultFilter.Name = "btnDefaultFilter"
        Me.btnDefaultFilter.Size = New System.Drawing.Size(96, 24)
        Me.btnDefaultFilter.TabIndex = 82
        Me.btnDefaultFilter.Text = "Default Filter"
        Me.btnDefaultFilter.UseVisualStyleBackColor = False
        '
        'btnNotCompleted
        '
        Me.btnNotCompleted.BackColor = System.Drawing.Color.White
        Me.btnNotCompleted.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNotCompleted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNotCompleted.Location = New System.Drawing.Point(8, 384)
        Me.btnNotCompleted.Name = "btnNotCompleted"
        Me.btnNotCompleted.Size = New System.Drawing.Size(120, 48)
        Me.btnNotCompleted.TabIndex = 81
        Me.btnNotCompleted.Text = "Show All NOT Completed Jobs"
        Me.btnNotCompleted.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label45.Location = New System.Drawing.Point(8, 316)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(24, 16)
        Me.Label45.TabIndex = 80
        Me.Label45.Text = "By"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbtnEstDate
        '
        Me.rbtnEstDate.Checked = True
        Me.rbtnEstDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbtnEstDate.ForeColor = System.Drawing.Color.Navy
        Me.rbtnEstDate.Location = New System.Drawing.Point(40, 320)
        Me.rbtnEstDate.Name = "rbtnEstDate"
        Me.rbtnEstDate.Size = New System.Drawing.Size(120, 24)
        Me.rbtnEstDate.TabIndex = 79
        Me.rbtnEstDate.TabStop = True
        Me.rbtnEstDate.Text = "Est Comp Date"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(144, 264)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(112, 16)
        Me.Label44.TabIndex = 77
        Me.Label44.Text = "To"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(8, 264)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(112, 16)
        Me.Label41.TabIndex = 76
        Me.Label41.Text = "From"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpFilterTo
        '
        Me.dtpFilterTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFilterTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFilterTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFilterTo.Location = New System.Drawing.Point(144, 280)
        Me.dtpFilterTo.Name = "dtpFilterTo"
        Me.dtpFilterTo.Size = New System.Drawing.Size(112, 23)
        Me.dtpFilterTo.TabIndex = 74
        Me.dtpFilterTo.TabStop = False
        '
        'dtpFilterFrom
        '
        Me.dtpFilterFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFilterFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFilterFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFilterFrom.Location = New System.Drawing.Point(8, 280)
        Me.dtpFilterFrom.Name = "dtpFilterFrom"
        Me.dtpFilterFrom.Size = New System.Drawing.Size(112, 23)
        Me.dtpFilterFrom.TabIndex = 73
        Me.dtpFilterFrom.TabStop = False
        '
        'btnFilter
        '
        Me.btnFilter.BackColor = System.Drawing.Color.White
        Me.btnFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFilter.Location = New System.Drawing.Point(8, 344)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(248, 32)
        Me.btnFilter.TabIndex = 6
        Me.btnFilter.Text = "Show Filter for Above"
        Me.btnFilter.UseVisualStyleBackColor = False
        '
        'btnOverdue
        '
        Me.btnOverdue.BackColor = System.Drawing.Color.White
        Me.btnOverdue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOverdue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOverdue.Location = New System.Drawing.Point(136, 384)
        Me.btnOverdue.Name = "btnOverdue"
        Me.btnOverdue.Size = New System.Drawing.Size(120, 48)
        Me.btnOverdue.TabIndex = 71
        Me.btnOverdue.Text = "Show All Overdue and Nearing Completion Jobs"
        Me.btnOverdue.UseVisualStyleBackColor = False
        '
        'btnClearFilters
        '
        Me.btnClearFilters.BackColor = System.Drawing.Color.White
        Me.btnClearFilters.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearFilters.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFilters.Location = New System.Drawing.Point(202, 40)
        Me.btnClearFilters.Name = "btnClearFilters"
        Me.btnClearFilters.Size = New System.Drawing.Size(54, 224)
        Me.btnClearFilters.TabIndex = 14
        Me.btnClearFilters.Text = "Clear Filters"
        Me.btnClearFilters.UseVisualStyleBackColor = False
        '
        'cboxfRequestFrom
        '
        Me.cboxfRequestFrom.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfRequestFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxfRequestFrom.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfRequestFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfRequestFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfRequestFrom.Location = New System.Drawing.Point(8, 40)
        Me.cboxfRequestFrom.MaxLength = 25
        Me.cboxfRequestFrom.Name = "cboxfRequestFrom"
        Me.cboxfRequestFrom.Size = New System.Drawing.Size(192, 24)
        Me.cboxfRequestFrom.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(8, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(192, 16)
        Me.Label21.TabIndex = 8
        Me.Label21.Text = "Request From"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxfSystemType
        '
        Me.cboxfSystemType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfSystemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxfSystemType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfSystemType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfSystemType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfSystemType.Location = New System.Drawing.Point(8, 80)
        Me.cboxfSystemType.MaxLength = 25
        Me.cboxfSystemType.Name = "cboxfSystemType"
        Me.cboxfSystemType.Size = New System.Drawing.Size(192, 24)
        Me.cboxfSystemType.TabIndex = 63
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(8, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(192, 16)
        Me.Label15.TabIndex = 64
        Me.Label15.Text = "System Type"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxfAffectedSystem
        '
        Me.cboxfAffectedSystem.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfAffectedSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxfAffectedSystem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfAffectedSystem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfAffectedSystem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfAffectedSystem.Location = New System.Drawing.Point(8, 120)
        Me.cboxfAffectedSystem.MaxLength = 25
        Me.cboxfAffectedSystem.Name = "cboxfAffectedSystem"
        Me.cboxfAffectedSystem.Size = New System.Drawing.Size(192, 24)
        Me.cboxfAffectedSystem.TabIndex = 67
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(8, 104)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(152, 16)
        Me.Label30.TabIndex = 68
        Me.Label30.Text = "Affected System"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(8, 144)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(144, 16)
        Me.Label24.TabIndex = 66
        Me.Label24.Text = "Job Type"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxfJobType
        '
        Me.cboxfJobType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfJobType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxfJobType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfJobType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfJobType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfJobType.Location = New System.Drawing.Point(8, 160)
        Me.cboxfJobType.MaxLength = 15
        Me.cboxfJobType.Name = "cboxfJobType"
        Me.cboxfJobType.Size = New System.Drawing.Size(192, 24)
        Me.cboxfJobType.TabIndex = 65
        '
        'cboxfGivenTo
        '
        Me.cboxfGivenTo.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfGivenTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxfGivenTo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfGivenTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfGivenTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfGivenTo.Location = New System.Drawing.Point(8, 200)
        Me.cboxfGivenTo.Name = "cboxfGivenTo"
        Me.cboxfGivenTo.Size = New System.Drawing.Size(192, 24)
        Me.cboxfGivenTo.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(8, 184)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(176, 16)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "Given To"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxfStatus
        '
        Me.cboxfStatus.BackColor = System.Drawing.Color.Honeydew
        Me.cboxfStatus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxfStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxfStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxfStatus.Location = New System.Drawing.Point(8, 240)
        Me.cboxfStatus.MaxLength = 25
        Me.cboxfStatus.Name = "cboxfStatus"
        Me.cboxfStatus.Size = New System.Drawing.Size(192, 24)
        Me.cboxfStatus.TabIndex = 70
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(8, 224)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(152, 16)
        Me.Label39.TabIndex = 69
        Me.Label39.Text = "Status"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblViewAmend
        '
        Me.lblViewAmend.BackColor = System.Drawing.Color.White
        Me.lblViewAmend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblViewAmend.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblViewAmend.ForeColor = System.Drawing.Color.Black
        Me.lblViewAmend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblViewAmend.ImageIndex = 0
        Me.lblViewAmend.ImageList = Me.ImageList1
        Me.lblViewAmend.Location = New System.Drawing.Point(-1, -1)
        Me.lblViewAmend.Name = "lblViewAmend"
        Me.lblViewAmend.Size = New System.Drawing.Size(993, 25)
        Me.lblViewAmend.TabIndex = 0
        Me.lblViewAmend.Text = "View / Amend Jobs"
        Me.lblViewAmend.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pListOpts
        '
        Me.pListOpts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pListOpts.Controls.Add(Me.btnFindJobNo)
        Me.pListOpts.Controls.Add(Me.Label47)
        Me.pListOpts.Controls.Add(Me.txtFindJobNo)
        Me.pListOpts.Controls.Add(Me.btnExportList)
        Me.pListOpts.Controls.Add(Me.btnPrintList)
        Me.pListOpts.Controls.Add(Me.Label43)
        Me.pListOpts.Controls.Add(Me.btnAmendJob)
        Me.pListOpts.Controls.Add(Me.lviewData)
        Me.pListOpts.Controls.Add(Me.lblRecCount)
        Me.pListOpts.Location = New System.Drawing.Point(8, 32)
        Me.pListOpts.Name = "pListOpts"
        Me.pListOpts.Size = New System.Drawing.Size(688, 440)
        Me.pListOpts.TabIndex = 6
        '
        'btnFindJobNo
        '
        Me.btnFindJobNo.BackColor = System.Drawing.Color.White
        Me.btnFindJobNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindJobNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindJobNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindJobNo.ImageIndex = 11
        Me.btnFindJobNo.ImageList = Me.ImageListSmall
        Me.btnFindJobNo.Location = New System.Drawing.Point(615, 408)
        Me.btnFindJobNo.Name = "btnFindJobNo"
        Me.btnFindJobNo.Size = New System.Drawing.Size(64, 23)
        Me.btnFindJobNo.TabIndex = 25
        Me.btnFindJobNo.TabStop = False
        Me.btnFindJobNo.Text = "Find"
        Me.btnFindJobNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindJobNo.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(424, 416)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(88, 16)
        Me.Label47.TabIndex = 24
        Me.Label47.Text = "Find Job No"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFindJobNo
        '
        Me.txtFindJobNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindJobNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindJobNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindJobNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindJobNo.Location = New System.Drawing.Point(512, 408)
        Me.txtFindJobNo.MaxLength = 9
        Me.txtFindJobNo.Name = "txtFindJobNo"
        Me.txtFindJobNo.Size = New System.Drawing.Size(104, 23)
        Me.txtFindJobNo.TabIndex = 23
        '
        'btnExportList
        '
        Me.btnExportList.BackColor = System.Drawing.Color.White
        Me.btnExportList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportList.ImageIndex = 3
        Me.btnExportList.ImageList = Me.ImageList1
        Me.btnExportList.Location = New System.Drawing.Point(8, 400)
        Me.btnExportList.Name = "btnExportList"
        Me.btnExportList.Size = New System.Drawing.Size(152, 32)
        Me.btnExportList.TabIndex = 20
        Me.btnExportList.Text = "Export List to File..."
        Me.btnExportList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExportList.UseVisualStyleBackColor = False
        '
        'btnPrintList
        '
        Me.btnPrintList.BackColor = System.Drawing.Color.White
        Me.btnPrintList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintList.ImageIndex = 2
        Me.btnPrintList.ImageList = Me.ImageList1
        Me.btnPrintList.Location = New System.Drawing.Point(184, 400)
        Me.btnPrintList.Name = "btnPrintList"
        Me.btnPrintList.Size = New System.Drawing.Size(72, 32)
        Me.btnPrintList.TabIndex = 19
        Me.btnPrintList.Text = "Print List"
        Me.btnPrintList.UseVisualStyleBackColor = False
        Me.btnPrintList.Visible = False
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(8, 384)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(672, 16)
        Me.Label43.TabIndex = 18
        Me.Label43.Text = "Double Click or Select a Job From Above to Amend"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAmendJob
        '
        Me.btnAmendJob.BackColor = System.Drawing.Color.White
        Me.btnAmendJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAmendJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmendJob.Location = New System.Drawing.Point(280, 400)
        Me.btnAmendJob.Name = "btnAmendJob"
        Me.btnAmendJob.Size = New System.Drawing.Size(128, 32)
        Me.btnAmendJob.TabIndex = 17
        Me.btnAmendJob.Text = "Amend Job"
        Me.btnAmendJob.UseVisualStyleBackColor = False
        '
        'lviewData
        '
        Me.lviewData.AllowColumnReorder = True
        Me.lviewData.BackColor = System.Drawing.Color.Honeydew
        Me.lviewData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewData.FullRowSelect = True
        Me.lviewData.GridLines = True
        Me.lviewData.HideSelection = False
        Me.lviewData.Location = New System.Drawing.Point(8, 16)
        Me.lviewData.MultiSelect = False
        Me.lviewData.Name = "lviewData"
        Me.lviewData.Size = New System.Drawing.Size(672, 368)
        Me.lviewData.TabIndex = 16
        Me.lviewData.TabStop = False
        Me.lviewData.UseCompatibleStateImageBehavior = False
        Me.lviewData.View = System.Windows.Forms.View.Details
        '
        'lblRecCount
        '
        Me.lblRecCount.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecCount.ForeColor = System.Drawing.Color.Navy
        Me.lblRecCount.Location = New System.Drawing.Point(16, 0)
        Me.lblRecCount.Name = "lblRecCount"
        Me.lblRecCount.Size = New System.Drawing.Size(664, 16)
        Me.lblRecCount.TabIndex = 15
        Me.lblRecCount.Text = "Record Count"
        Me.lblRecCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pChange
        '
        Me.pChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pChange.Controls.Add(Me.Label48)
        Me.pChange.Controls.Add(Me.txtTimeSpent)
        Me.pChange.Controls.Add(Me.chkbCharge)
        Me.pChange.Controls.Add(Me.lblScrollJobs)
        Me.pChange.Controls.Add(Me.btnPreviousJob)
        Me.pChange.Controls.Add(Me.btnNextJob)
        Me.pChange.Controls.Add(Me.cboxaStatus)
        Me.pChange.Controls.Add(Me.Label46)
        Me.pChange.Controls.Add(Me.btnReOpenJob)
        Me.pChange.Controls.Add(Me.lblaJobNo)
        Me.pChange.Controls.Add(Me.lblaLastDate)
        Me.pChange.Controls.Add(Me.lblaLastTime)
        Me.pChange.Controls.Add(Me.lblaLastBy)
        Me.pChange.Controls.Add(Me.Label32)
        Me.pChange.Controls.Add(Me.lblJobType)
        Me.pChange.Controls.Add(Me.btnUpdate)
        Me.pChange.Controls.Add(Me.btnCancelUpdate)
        Me.pChange.Controls.Add(Me.Label23)
        Me.pChange.Controls.Add(Me.lboxaTasks)
        Me.pChange.Controls.Add(Me.lblaDaysToComp)
        Me.pChange.Controls.Add(Me.Label25)
        Me.pChange.Controls.Add(Me.cboxaDays)
        Me.pChange.Controls.Add(Me.cboxaSystemType)
        Me.pChange.Controls.Add(Me.Label26)
        Me.pChange.Controls.Add(Me.Label27)
        Me.pChange.Controls.Add(Me.cboxaJobType)
        Me.pChange.Controls.Add(Me.dtpaEstCompDate)
        Me.pChange.Controls.Add(Me.Label28)
        Me.pChange.Controls.Add(Me.txtJobNotes)
        Me.pChange.Controls.Add(Me.btnaNotes)
        Me.pChange.Controls.Add(Me.txtaNotes)
        Me.pChange.Controls.Add(Me.Label29)
        Me.pChange.Controls.Add(Me.lblaLoggedBy)
        Me.pChange.Controls.Add(Me.Label31)
        Me.pChange.Controls.Add(Me.lblaStatus)
        Me.pChange.Controls.Add(Me.Label33)
        Me.pChange.Controls.Add(Me.cboxaGivenTo)
        Me.pChange.Controls.Add(Me.Label34)
        Me.pChange.Controls.Add(Me.cboxaPriority)
        Me.pChange.Controls.Add(Me.Label35)
        Me.pChange.Controls.Add(Me.Label36)
        Me.pChange.Controls.Add(Me.Label37)
        Me.pChange.Controls.Add(Me.cboxaAffectedSystem)
        Me.pChange.Controls.Add(Me.cboxaRequestFrom)
        Me.pChange.Controls.Add(Me.Label38)
        Me.pChange.Controls.Add(Me.lblaDate)
        Me.pChange.Controls.Add(Me.Label40)
        Me.pChange.Controls.Add(Me.lblaTime)
        Me.pChange.Controls.Add(Me.Label42)
        Me.pChange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pChange.Location = New System.Drawing.Point(8, 32)
        Me.pChange.Name = "pChange"
        Me.pChange.Size = New System.Drawing.Size(688, 440)
        Me.pChange.TabIndex = 7
        Me.pChange.Visible = False
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(280, 346)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(216, 16)
        Me.Label48.TabIndex = 344
        Me.Label48.Text = "Est Time Spent on Job (mins)"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTimeSpent
        '
        Me.txtTimeSpent.BackColor = System.Drawing.Color.Honeydew
        Me.txtTimeSpent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimeSpent.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeSpent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTimeSpent.Location = New System.Drawing.Point(496, 344)
        Me.txtTimeSpent.MaxLength = 4
        Me.txtTimeSpent.Name = "txtTimeSpent"
        Me.txtTimeSpent.Size = New System.Drawing.Size(48, 23)
        Me.txtTimeSpent.TabIndex = 343
        Me.txtTimeSpent.Tag = ""
        Me.txtTimeSpent.Text = "0"
        '
        'chkbCharge
        '
        Me.chkbCharge.AutoSize = True
        Me.chkbCharge.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbCharge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbCharge.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbCharge.ForeColor = System.Drawing.Color.Navy
        Me.chkbCharge.Location = New System.Drawing.Point(548, 344)
        Me.chkbCharge.Name = "chkbCharge"
        Me.chkbCharge.Size = New System.Drawing.Size(130, 20)
        Me.chkbCharge.TabIndex = 85
        Me.chkbCharge.Text = "Chargeable Job?"
        Me.chkbCharge.UseVisualStyleBackColor = True
        '
        'lblScrollJobs
        '
        Me.lblScrollJobs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScrollJobs.ForeColor = System.Drawing.Color.Navy
        Me.lblScrollJobs.Location = New System.Drawing.Point(8, 392)
        Me.lblScrollJobs.Name = "lblScrollJobs"
        Me.lblScrollJobs.Size = New System.Drawing.Size(240, 16)
        Me.lblScrollJobs.TabIndex = 84
        Me.lblScrollJobs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPreviousJob
        '
        Me.btnPreviousJob.BackColor = System.Drawing.Color.White
        Me.btnPreviousJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviousJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviousJob.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreviousJob.ImageIndex = 6
        Me.btnPreviousJob.Location = New System.Drawing.Point(8, 368)
        Me.btnPreviousJob.Name = "btnPreviousJob"
        Me.btnPreviousJob.Size = New System.Drawing.Size(112, 24)
        Me.btnPreviousJob.TabIndex = 83
        Me.btnPreviousJob.Text = "<- Previous Job"
        Me.btnPreviousJob.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPreviousJob.UseVisualStyleBackColor = False
        '
        'btnNextJob
        '
        Me.btnNextJob.BackColor = System.Drawing.Color.White
        Me.btnNextJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextJob.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNextJob.ImageIndex = 6
        Me.btnNextJob.Location = New System.Drawing.Point(128, 368)
        Me.btnNextJob.Name = "btnNextJob"
        Me.btnNextJob.Size = New System.Drawing.Size(120, 24)
        Me.btnNextJob.TabIndex = 82
        Me.btnNextJob.Text = "Next Job ->"
        Me.btnNextJob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNextJob.UseVisualStyleBackColor = False
        '
        'cboxaStatus
        '
        Me.cboxaStatus.BackColor = System.Drawing.Color.Honeydew
        Me.cboxaStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxaStatus.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxaStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxaStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxaStatus.Location = New System.Drawing.Point(504, 376)
        Me.cboxaStatus.MaxLength = 25
        Me.cboxaStatus.Name = "cboxaStatus"
        Me.cboxaStatus.Size = New System.Drawing.Size(176, 24)
        Me.cboxaStatus.TabIndex = 81
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(374, 382)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(128, 16)
        Me.Label46.TabIndex = 80
        Me.Label46.Text = "Change Status To"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnReOpenJob
        '
        Me.btnReOpenJob.BackColor = System.Drawing.Color.White
        Me.btnReOpenJob.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReOpenJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReOpenJob.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReOpenJob.ImageIndex = 8
        Me.btnReOpenJob.ImageList = Me.ImageListSmall
        Me.btnReOpenJob.Location = New System.Drawing.Point(264, 368)
        Me.btnReOpenJob.Name = "btnReOpenJob"
        Me.btnReOpenJob.Size = New System.Drawing.Size(104, 24)
        Me.btnReOpenJob.TabIndex = 79
        Me.btnReOpenJob.Text = "ReOpen Job"
        Me.btnReOpenJob.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReOpenJob.UseVisualStyleBackColor = False
        Me.btnReOpenJob.Visible = False
        '
        'lblaJobNo
        '
        Me.lblaJobNo.Location = New System.Drawing.Point(264, 208)
        Me.lblaJobNo.Name = "lblaJobNo"
        Me.lblaJobNo.Size = New System.Drawing.Size(56, 16)
        Me.lblaJobNo.TabIndex = 78
        Me.lblaJobNo.Text = "JOB NO"
        Me.lblaJobNo.Visible = False
        '
        'lblaLastDate
        '
        Me.lblaLastDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblaLastDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblaLastDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaLastDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblaLastDate.Location = New System.Drawing.Point(584, 408)
        Me.lblaLastDate.Name = "lblaLastDate"
        Me.lblaLastDate.Size = New System.Drawing.Size(96, 23)
        Me.lblaLastDate.TabIndex = 77
        Me.lblaLastDate.Text = "Date"
        '
        'lblaLastTime
        '
        Me.lblaLastTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblaLastTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblaLastTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaLastTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblaLastTime.Location = New System.Drawing.Point(520, 408)
        Me.lblaLastTime.Name = "lblaLastTime"
        Me.lblaLastTime.Size = New System.Drawing.Size(56, 23)
        Me.lblaLastTime.TabIndex = 76
        Me.lblaLastTime.Text = "Time"
        '
        'lblaLastBy
        '
        Me.lblaLastBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblaLastBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblaLastBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaLastBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblaLastBy.Location = New System.Drawing.Point(352, 408)
        Me.lblaLastBy.Name = "lblaLastBy"
        Me.lblaLastBy.Size = New System.Drawing.Size(160, 23)
        Me.lblaLastBy.TabIndex = 75
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(248, 412)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(104, 16)
        Me.Label32.TabIndex = 74
        Me.Label32.Text = "Last Update"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJobType
        '
        Me.lblJobType.Location = New System.Drawing.Point(336, 48)
        Me.lblJobType.Name = "lblJobType"
        Me.lblJobType.Size = New System.Drawing.Size(48, 16)
        Me.lblJobType.TabIndex = 73
        Me.lblJobType.Text = "hTYPE"
        Me.lblJobType.Visible = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.ImageIndex = 10
        Me.btnUpdate.ImageList = Me.ImageListSmall
        Me.btnUpdate.Location = New System.Drawing.Point(8, 408)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 24)
        Me.btnUpdate.TabIndex = 69
        Me.btnUpdate.Text = "Update Job"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnCancelUpdate
        '
        Me.btnCancelUpdate.BackColor = System.Drawing.Color.White
        Me.btnCancelUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelUpdate.ImageIndex = 6
        Me.btnCancelUpdate.ImageList = Me.ImageListSmall
        Me.btnCancelUpdate.Location = New System.Drawing.Point(128, 408)
        Me.btnCancelUpdate.Name = "btnCancelUpdate"
        Me.btnCancelUpdate.Size = New System.Drawing.Size(120, 24)
        Me.btnCancelUpdate.TabIndex = 68
        Me.btnCancelUpdate.Text = "Return to List"
        Me.btnCancelUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelUpdate.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.ImageIndex = 7
        Me.Label23.ImageList = Me.ImageListSmall
        Me.Label23.Location = New System.Drawing.Point(7, 141)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(240, 20)
        Me.Label23.TabIndex = 67
        Me.Label23.Text = "Tasks"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lboxaTasks
        '
        Me.lboxaTasks.BackColor = System.Drawing.Color.Honeydew
        Me.lboxaTasks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lboxaTasks.CheckOnClick = True
        Me.lboxaTasks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lboxaTasks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lboxaTasks.Location = New System.Drawing.Point(7, 160)
        Me.lboxaTasks.Name = "lboxaTasks"
        Me.lboxaTasks.Size = New System.Drawing.Size(240, 200)
        Me.lboxaTasks.TabIndex = 66
        '
        'lblaDaysToComp
        '
        Me.lblaDaysToComp.BackColor = System.Drawing.Color.MistyRose
        Me.lblaDaysToComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblaDaysToComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaDaysToComp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblaDaysToComp.Location = New System.Drawing.Point(567, 64)
        Me.lblaDaysToComp.Name = "lblaDaysToComp"
        Me.lblaDaysToComp.Size = New System.Drawing.Size(112, 23)
        Me.lblaDaysToComp.TabIndex = 65
        Me.lblaDaysToComp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(559, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(128, 16)
        Me.Label25.TabIndex = 64
        Me.Label25.Text = "Days To Comp"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxaDays
        '
        Me.cboxaDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxaDays.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxaDays.Location = New System.Drawing.Point(503, 40)
        Me.cboxaDays.Name = "cboxaDays"
        Me.cboxaDays.Size = New System.Drawing.Size(48, 21)
        Me.cboxaDays.TabIndex = 63
        Me.cboxaDays.TabStop = False
        Me.cboxaDays.Visible = False
        '
        'cboxaSystemType
        '
        Me.cboxaSystemType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxaSystemType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxaSystemType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxaSystemType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxaSystemType.Location = New System.Drawing.Point(423, 16)
        Me.cboxaSystemType.MaxLength = 25
        Me.cboxaSystemType.Name = "cboxaSystemType"
        Me.cboxaSystemType.Size = New System.Drawing.Size(256, 24)
        Me.cboxaSystemType.TabIndex = 38
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(423, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(256, 16)
        Me.Label26.TabIndex = 62
        Me.Label26.Text = "System Type"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(191, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(184, 16)
        Me.Label27.TabIndex = 61
        Me.Label27.Text = "Job Type"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxaJobType
        '
        Me.cboxaJobType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxaJobType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxaJobType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxaJobType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxaJobType.Location = New System.Drawing.Point(191, 64)
        Me.cboxaJobType.MaxLength = 15
        Me.cboxaJobType.Name = "cboxaJobType"
        Me.cboxaJobType.Size = New System.Drawing.Size(184, 24)
        Me.cboxaJobType.TabIndex = 42
        '
        'dtpaEstCompDate
        '
        Me.dtpaEstCompDate.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpaEstCompDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpaEstCompDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpaEstCompDate.Location = New System.Drawing.Point(7, 112)
        Me.dtpaEstCompDate.Name = "dtpaEstCompDate"
        Me.dtpaEstCompDate.Size = New System.Drawing.Size(112, 23)
        Me.dtpaEstCompDate.TabIndex = 43
        Me.dtpaEstCompDate.TabStop = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(271, 248)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(408, 16)
        Me.Label28.TabIndex = 60
        Me.Label28.Text = "Notes"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtJobNotes
        '
        Me.txtJobNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtJobNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJobNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtJobNotes.Location = New System.Drawing.Point(263, 264)
        Me.txtJobNotes.Multiline = True
        Me.txtJobNotes.Name = "txtJobNotes"
        Me.txtJobNotes.ReadOnly = True
        Me.txtJobNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtJobNotes.Size = New System.Drawing.Size(416, 72)
        Me.txtJobNotes.TabIndex = 59
        Me.txtJobNotes.TabStop = False
        '
        'btnaNotes
        '
        Me.btnaNotes.BackColor = System.Drawing.Color.White
        Me.btnaNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnaNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnaNotes.Location = New System.Drawing.Point(415, 208)
        Me.btnaNotes.Name = "btnaNotes"
        Me.btnaNotes.Size = New System.Drawing.Size(120, 32)
        Me.btnaNotes.TabIndex = 50
        Me.btnaNotes.Text = "Add Notes"
        Me.btnaNotes.UseVisualStyleBackColor = False
        '
        'txtaNotes
        '
        Me.txtaNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtaNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtaNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtaNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtaNotes.Location = New System.Drawing.Point(264, 160)
        Me.txtaNotes.Multiline = True
        Me.txtaNotes.Name = "txtaNotes"
        Me.txtaNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtaNotes.Size = New System.Drawing.Size(416, 40)
        Me.txtaNotes.TabIndex = 48
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(272, 144)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(408, 16)
        Me.Label29.TabIndex = 58
        Me.Label29.Text = "Add Notes to Job"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblaLoggedBy
        '
        Me.lblaLoggedBy.BackColor = System.Drawing.Color.MistyRose
        Me.lblaLoggedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblaLoggedBy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaLoggedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblaLoggedBy.Location = New System.Drawing.Point(511, 112)
        Me.lblaLoggedBy.Name = "lblaLoggedBy"
        Me.lblaLoggedBy.Size = New System.Drawing.Size(168, 23)
        Me.lblaLoggedBy.TabIndex = 57
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(511, 96)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(168, 16)
        Me.Label31.TabIndex = 56
        Me.Label31.Text = "Logged By"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblaStatus
        '
        Me.lblaStatus.BackColor = System.Drawing.Color.MistyRose
        Me.lblaStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblaStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblaStatus.Location = New System.Drawing.Point(344, 112)
        Me.lblaStatus.Name = "lblaStatus"
        Me.lblaStatus.Size = New System.Drawing.Size(160, 23)
        Me.lblaStatus.TabIndex = 55
        Me.lblaStatus.Text = "OPEN"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(351, 96)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(153, 16)
        Me.Label33.TabIndex = 54
        Me.Label33.Text = "Status"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxaGivenTo
        '
        Me.cboxaGivenTo.BackColor = System.Drawing.Color.Honeydew
        Me.cboxaGivenTo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxaGivenTo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxaGivenTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxaGivenTo.Location = New System.Drawing.Point(135, 112)
        Me.cboxaGivenTo.Name = "cboxaGivenTo"
        Me.cboxaGivenTo.Size = New System.Drawing.Size(200, 24)
        Me.cboxaGivenTo.TabIndex = 47
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(135, 96)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(200, 16)
        Me.Label34.TabIndex = 53
        Me.Label34.Text = "Given To"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxaPriority
        '
        Me.cboxaPriority.BackColor = System.Drawing.Color.Honeydew
        Me.cboxaPriority.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxaPriority.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxaPriority.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxaPriority.Location = New System.Drawing.Point(399, 64)
        Me.cboxaPriority.MaxLength = 15
        Me.cboxaPriority.Name = "cboxaPriority"
        Me.cboxaPriority.Size = New System.Drawing.Size(152, 24)
        Me.cboxaPriority.TabIndex = 45
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(407, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(136, 16)
        Me.Label35.TabIndex = 52
        Me.Label35.Text = "Priority"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(-1, 96)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(128, 16)
        Me.Label36.TabIndex = 51
        Me.Label36.Text = "Est Comp Date"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(15, 48)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(144, 16)
        Me.Label37.TabIndex = 49
        Me.Label37.Text = "Affected System"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxaAffectedSystem
        '
        Me.cboxaAffectedSystem.BackColor = System.Drawing.Color.Honeydew
        Me.cboxaAffectedSystem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxaAffectedSystem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxaAffectedSystem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxaAffectedSystem.Location = New System.Drawing.Point(7, 64)
        Me.cboxaAffectedSystem.MaxLength = 25
        Me.cboxaAffectedSystem.Name = "cboxaAffectedSystem"
        Me.cboxaAffectedSystem.Size = New System.Drawing.Size(160, 24)
        Me.cboxaAffectedSystem.TabIndex = 40
        '
        'cboxaRequestFrom
        '
        Me.cboxaRequestFrom.BackColor = System.Drawing.Color.Honeydew
        Me.cboxaRequestFrom.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxaRequestFrom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxaRequestFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxaRequestFrom.Location = New System.Drawing.Point(199, 16)
        Me.cboxaRequestFrom.MaxLength = 25
        Me.cboxaRequestFrom.Name = "cboxaRequestFrom"
        Me.cboxaRequestFrom.Size = New System.Drawing.Size(200, 24)
        Me.cboxaRequestFrom.TabIndex = 36
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(199, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(200, 16)
        Me.Label38.TabIndex = 46
        Me.Label38.Text = "Request From"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblaDate
        '
        Me.lblaDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblaDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblaDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblaDate.Location = New System.Drawing.Point(87, 16)
        Me.lblaDate.Name = "lblaDate"
        Me.lblaDate.Size = New System.Drawing.Size(96, 24)
        Me.lblaDate.TabIndex = 44
        Me.lblaDate.Text = "Date"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(87, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(96, 16)
        Me.Label40.TabIndex = 41
        Me.Label40.Text = "Date"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblaTime
        '
        Me.lblaTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblaTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblaTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblaTime.Location = New System.Drawing.Point(7, 16)
        Me.lblaTime.Name = "lblaTime"
        Me.lblaTime.Size = New System.Drawing.Size(56, 24)
        Me.lblaTime.TabIndex = 39
        Me.lblaTime.Text = "Time"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(8, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 16)
        Me.Label42.TabIndex = 37
        Me.Label42.Text = "Time"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pPrintJob
        '
        Me.pPrintJob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPrintJob.Controls.Add(Me.txtPickJob)
        Me.pPrintJob.Controls.Add(Me.Label20)
        Me.pPrintJob.Controls.Add(Me.btnShowJobRep)
        Me.pPrintJob.Controls.Add(Me.lblPrintJob)
        Me.pPrintJob.Controls.Add(Me.crview1)
        Me.pPrintJob.Location = New System.Drawing.Point(8, 48)
        Me.pPrintJob.Name = "pPrintJob"
        Me.pPrintJob.Size = New System.Drawing.Size(704, 480)
        Me.pPrintJob.TabIndex = 4
        Me.pPrintJob.Visible = False
        '
        'txtPickJob
        '
        Me.txtPickJob.BackColor = System.Drawing.Color.Honeydew
        Me.txtPickJob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPickJob.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickJob.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPickJob.Location = New System.Drawing.Point(456, 40)
        Me.txtPickJob.MaxLength = 9
        Me.txtPickJob.Name = "txtPickJob"
        Me.txtPickJob.Size = New System.Drawing.Size(104, 23)
        Me.txtPickJob.TabIndex = 22
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(327, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(128, 16)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "Select Job No"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnShowJobRep
        '
        Me.btnShowJobRep.BackColor = System.Drawing.Color.White
        Me.btnShowJobRep.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowJobRep.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowJobRep.Location = New System.Drawing.Point(576, 32)
        Me.btnShowJobRep.Name = "btnShowJobRep"
        Me.btnShowJobRep.Size = New System.Drawing.Size(120, 32)
        Me.btnShowJobRep.TabIndex = 19
        Me.btnShowJobRep.Text = "Show Job Report"
        Me.btnShowJobRep.UseVisualStyleBackColor = False
        '
        'lblPrintJob
        '
        Me.lblPrintJob.BackColor = System.Drawing.Color.White
        Me.lblPrintJob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrintJob.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintJob.ForeColor = System.Drawing.Color.Black
        Me.lblPrintJob.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPrintJob.ImageIndex = 2
        Me.lblPrintJob.ImageList = Me.ImageList1
        Me.lblPrintJob.Location = New System.Drawing.Point(-1, -1)
        Me.lblPrintJob.Name = "lblPrintJob"
        Me.lblPrintJob.Size = New System.Drawing.Size(704, 25)
        Me.lblPrintJob.TabIndex = 18
        Me.lblPrintJob.Text = "Print Job Checklist"
        Me.lblPrintJob.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'crview1
        '
        Me.crview1.ActiveViewIndex = -1
        Me.crview1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.crview1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crview1.DisplayGroupTree = False
        Me.crview1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crview1.Location = New System.Drawing.Point(8, 72)
        Me.crview1.Name = "crview1"
        Me.crview1.SelectionFormula = ""
        Me.crview1.ShowGroupTreeButton = False
        Me.crview1.Size = New System.Drawing.Size(688, 400)
        Me.crview1.TabIndex = 0
        Me.crview1.TabStop = False
        Me.crview1.ViewTimeSelectionFormula = ""
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 30000
        '
        'frmHelpdesk
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1008, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmHelpdesk"
        Me.Text = "frmHelpDesk"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pNew.ResumeLayout(False)
        Me.pNew.PerformLayout()
        Me.pView.ResumeLayout(False)
        Me.pFilterOpts.ResumeLayout(False)
        Me.pListOpts.ResumeLayout(False)
        Me.pListOpts.PerformLayout()
        Me.pChange.ResumeLayout(False)
        Me.pChange.PerformLayout()
        Me.pPrintJob.ResumeLayout(False)
        Me.pPrintJob.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
