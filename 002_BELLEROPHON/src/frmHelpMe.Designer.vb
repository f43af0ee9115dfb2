Partial Class frmHelpMe
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelpMe))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.tcHelp = New System.Windows.Forms.TabControl()
        Me.tpIT = New System.Windows.Forms.TabPage()
        Me.btnSaveReq = New System.Windows.Forms.Button()
        Me.txtAddNotes = New System.Windows.Forms.TextBox()
        Me.cboxSystemType = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboxAffectedSystem = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.tpCustServ = New System.Windows.Forms.TabPage()
        Me.dtpEstCompDate = New System.Windows.Forms.DateTimePicker()
        Me.lblDaysToComp = New System.Windows.Forms.Label()
        Me.cboxReqTypeID = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboxReqType = New System.Windows.Forms.ComboBox()
        Me.btnLUOrdNo = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtCustRef = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtOrderNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnLUCustName = New System.Windows.Forms.Button()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnLUCustNo = New System.Windows.Forms.Button()
        Me.txtCustNo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnSaveCustServ = New System.Windows.Forms.Button()
        Me.txtcNotes = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblcTime = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblcDate = New System.Windows.Forms.Label()
        Me.tpResetUsers = New System.Windows.Forms.TabPage()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lvUsers = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tpITNew = New System.Windows.Forms.TabPage()
        Me.flowTypes = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.bttnSendRequest = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.radiogroupRequest = New DevExpress.XtraEditors.RadioGroup()
        Me.pnlCustomer = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.lookupNo = New DevExpress.XtraEditors.LookUpEdit()
        Me.lookupName = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.ComDept = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblITDate = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblITTime = New System.Windows.Forms.Label()
        Me.tpHelpReq = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbShowHelp = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPass2 = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPass1 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tcHelp.SuspendLayout()
        Me.tpIT.SuspendLayout()
        Me.tpCustServ.SuspendLayout()
        Me.tpResetUsers.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.tpITNew.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.radiogroupRequest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCustomer.SuspendLayout()
        CType(Me.lookupNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookupName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(720, 20)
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
        Me.Label1.Size = New System.Drawing.Size(718, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = " Help Me - Support Module"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(720, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.Panel2)
        Me.pMain.Controls.Add(Me.Panel1)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(720, 540)
        Me.pMain.TabIndex = 30
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.tcHelp)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(718, 470)
        Me.Panel2.TabIndex = 2
        '
        'tcHelp
        '
        Me.tcHelp.Controls.Add(Me.tpIT)
        Me.tcHelp.Controls.Add(Me.tpCustServ)
        Me.tcHelp.Controls.Add(Me.tpResetUsers)
        Me.tcHelp.Controls.Add(Me.tpITNew)
        Me.tcHelp.Controls.Add(Me.tpHelpReq)
        Me.tcHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcHelp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcHelp.Location = New System.Drawing.Point(5, 168)
        Me.tcHelp.Name = "tcHelp"
        Me.tcHelp.SelectedIndex = 0
        Me.tcHelp.Size = New System.Drawing.Size(708, 297)
        Me.tcHelp.TabIndex = 3
        '
        'tpIT
        '
        Me.tpIT.Controls.Add(Me.btnSaveReq)
        Me.tpIT.Controls.Add(Me.txtAddNotes)
        Me.tpIT.Controls.Add(Me.cboxSystemType)
        Me.tpIT.Controls.Add(Me.Label13)
        Me.tpIT.Controls.Add(Me.cboxAffectedSystem)
        Me.tpIT.Controls.Add(Me.Label16)
        Me.tpIT.Controls.Add(Me.Label3)
        Me.tpIT.Controls.Add(Me.lblTime)
        Me.tpIT.Controls.Add(Me.Label5)
        Me.tpIT.Controls.Add(Me.Label4)
        Me.tpIT.Controls.Add(Me.lblDate)
        Me.tpIT.Location = New System.Drawing.Point(4, 22)
        Me.tpIT.Name = "tpIT"
        Me.tpIT.Padding = New System.Windows.Forms.Padding(3)
        Me.tpIT.Size = New System.Drawing.Size(700, 271)
        Me.tpIT.TabIndex = 0
        Me.tpIT.Text = "I.T. HelpDesk"
        Me.tpIT.UseVisualStyleBackColor = True
        '
        'btnSaveReq
        '
        Me.btnSaveReq.BackColor = System.Drawing.Color.White
        Me.btnSaveReq.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveReq.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveReq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveReq.Image = CType(resources.GetObject("btnSaveReq.Image"), System.Drawing.Image)
        Me.btnSaveReq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveReq.Location = New System.Drawing.Point(8, 184)
        Me.btnSaveReq.Name = "btnSaveReq"
        Me.btnSaveReq.Size = New System.Drawing.Size(152, 32)
        Me.btnSaveReq.TabIndex = 3
        Me.btnSaveReq.Text = "Send Request to I.T."
        Me.btnSaveReq.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveReq.UseVisualStyleBackColor = False
        '
        'txtAddNotes
        '
        Me.txtAddNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtAddNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddNotes.Location = New System.Drawing.Point(4, 72)
        Me.txtAddNotes.Multiline = True
        Me.txtAddNotes.Name = "txtAddNotes"
        Me.txtAddNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddNotes.Size = New System.Drawing.Size(692, 104)
        Me.txtAddNotes.TabIndex = 2
        '
        'cboxSystemType
        '
        Me.cboxSystemType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSystemType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSystemType.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSystemType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSystemType.Location = New System.Drawing.Point(168, 24)
        Me.cboxSystemType.MaxLength = 25
        Me.cboxSystemType.Name = "cboxSystemType"
        Me.cboxSystemType.Size = New System.Drawing.Size(226, 24)
        Me.cboxSystemType.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(6, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(408, 16)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Description of the problem (be concise)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxAffectedSystem
        '
        Me.cboxAffectedSystem.BackColor = System.Drawing.Color.Honeydew
        Me.cboxAffectedSystem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxAffectedSystem.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxAffectedSystem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxAffectedSystem.Location = New System.Drawing.Point(400, 24)
        Me.cboxAffectedSystem.MaxLength = 25
        Me.cboxAffectedSystem.Name = "cboxAffectedSystem"
        Me.cboxAffectedSystem.Size = New System.Drawing.Size(160, 24)
        Me.cboxAffectedSystem.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(172, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(180, 16)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "System Type"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(4, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Time"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTime.Location = New System.Drawing.Point(4, 24)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(56, 24)
        Me.lblTime.TabIndex = 30
        Me.lblTime.Text = "Time"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(412, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Affected System"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(66, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Date"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(66, 24)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(96, 24)
        Me.lblDate.TabIndex = 34
        Me.lblDate.Text = "Date"
        '
        'tpCustServ
        '
        Me.tpCustServ.Controls.Add(Me.dtpEstCompDate)
        Me.tpCustServ.Controls.Add(Me.lblDaysToComp)
        Me.tpCustServ.Controls.Add(Me.cboxReqTypeID)
        Me.tpCustServ.Controls.Add(Me.Label12)
        Me.tpCustServ.Controls.Add(Me.cboxReqType)
        Me.tpCustServ.Controls.Add(Me.btnLUOrdNo)
        Me.tpCustServ.Controls.Add(Me.TextBox1)
        Me.tpCustServ.Controls.Add(Me.txtCustRef)
        Me.tpCustServ.Controls.Add(Me.Label18)
        Me.tpCustServ.Controls.Add(Me.txtOrderNo)
        Me.tpCustServ.Controls.Add(Me.Label9)
        Me.tpCustServ.Controls.Add(Me.btnLUCustName)
        Me.tpCustServ.Controls.Add(Me.txtCustName)
        Me.tpCustServ.Controls.Add(Me.Label15)
        Me.tpCustServ.Controls.Add(Me.btnLUCustNo)
        Me.tpCustServ.Controls.Add(Me.txtCustNo)
        Me.tpCustServ.Controls.Add(Me.Label11)
        Me.tpCustServ.Controls.Add(Me.btnSaveCustServ)
        Me.tpCustServ.Controls.Add(Me.txtcNotes)
        Me.tpCustServ.Controls.Add(Me.Label8)
        Me.tpCustServ.Controls.Add(Me.Label10)
        Me.tpCustServ.Controls.Add(Me.lblcTime)
        Me.tpCustServ.Controls.Add(Me.Label14)
        Me.tpCustServ.Controls.Add(Me.lblcDate)
        Me.tpCustServ.Location = New System.Drawing.Point(4, 22)
        Me.tpCustServ.Name = "tpCustServ"
        Me.tpCustServ.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCustServ.Size = New System.Drawing.Size(700, 271)
        Me.tpCustServ.TabIndex = 1
        Me.tpCustServ.Text = "Customer Services HelpDesk"
        Me.tpCustServ.UseVisualStyleBackColor = True
        '
        'dtpEstCompDate
        '
        Me.dtpEstCompDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEstCompDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpEstCompDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEstCompDate.Location = New System.Drawing.Point(584, 40)
        Me.dtpEstCompDate.Name = "dtpEstCompDate"
        Me.dtpEstCompDate.Size = New System.Drawing.Size(112, 21)
        Me.dtpEstCompDate.TabIndex = 66
        Me.dtpEstCompDate.TabStop = False
        Me.dtpEstCompDate.Visible = False
        '
        'lblDaysToComp
        '
        Me.lblDaysToComp.BackColor = System.Drawing.Color.MistyRose
        Me.lblDaysToComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDaysToComp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysToComp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDaysToComp.Location = New System.Drawing.Point(592, 24)
        Me.lblDaysToComp.Name = "lblDaysToComp"
        Me.lblDaysToComp.Size = New System.Drawing.Size(56, 23)
        Me.lblDaysToComp.TabIndex = 65
        Me.lblDaysToComp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDaysToComp.Visible = False
        '
        'cboxReqTypeID
        '
        Me.cboxReqTypeID.BackColor = System.Drawing.Color.Honeydew
        Me.cboxReqTypeID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxReqTypeID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxReqTypeID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxReqTypeID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxReqTypeID.Location = New System.Drawing.Point(592, 64)
        Me.cboxReqTypeID.MaxLength = 15
        Me.cboxReqTypeID.Name = "cboxReqTypeID"
        Me.cboxReqTypeID.Size = New System.Drawing.Size(56, 21)
        Me.cboxReqTypeID.TabIndex = 64
        Me.cboxReqTypeID.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(312, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(200, 16)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = "Request Type"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxReqType
        '
        Me.cboxReqType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxReqType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxReqType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxReqType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxReqType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxReqType.Location = New System.Drawing.Point(312, 64)
        Me.cboxReqType.MaxLength = 15
        Me.cboxReqType.Name = "cboxReqType"
        Me.cboxReqType.Size = New System.Drawing.Size(272, 21)
        Me.cboxReqType.TabIndex = 62
        '
        'btnLUOrdNo
        '
        Me.btnLUOrdNo.BackColor = System.Drawing.Color.White
        Me.btnLUOrdNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUOrdNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUOrdNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUOrdNo.Location = New System.Drawing.Point(279, 64)
        Me.btnLUOrdNo.Name = "btnLUOrdNo"
        Me.btnLUOrdNo.Size = New System.Drawing.Size(25, 21)
        Me.btnLUOrdNo.TabIndex = 61
        Me.btnLUOrdNo.TabStop = False
        Me.btnLUOrdNo.Text = "..."
        Me.btnLUOrdNo.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Honeydew
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(168, 64)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(25, 21)
        Me.TextBox1.TabIndex = 60
        Me.TextBox1.Tag = ""
        Me.TextBox1.Text = "SO"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(8, 64)
        Me.txtCustRef.MaxLength = 25
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.Size = New System.Drawing.Size(152, 21)
        Me.txtCustRef.TabIndex = 52
        Me.txtCustRef.Tag = ""
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(8, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 16)
        Me.Label18.TabIndex = 59
        Me.Label18.Text = "Customer Ref"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrderNo.Location = New System.Drawing.Point(192, 64)
        Me.txtOrderNo.MaxLength = 10
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(88, 21)
        Me.txtOrderNo.TabIndex = 54
        Me.txtOrderNo.Tag = ""
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(168, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Order No"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLUCustName
        '
        Me.btnLUCustName.BackColor = System.Drawing.Color.White
        Me.btnLUCustName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUCustName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUCustName.Location = New System.Drawing.Point(559, 24)
        Me.btnLUCustName.Name = "btnLUCustName"
        Me.btnLUCustName.Size = New System.Drawing.Size(25, 21)
        Me.btnLUCustName.TabIndex = 57
        Me.btnLUCustName.TabStop = False
        Me.btnLUCustName.Text = "..."
        Me.btnLUCustName.UseVisualStyleBackColor = False
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustName.Location = New System.Drawing.Point(288, 24)
        Me.txtCustName.MaxLength = 0
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(272, 21)
        Me.txtCustName.TabIndex = 51
        Me.txtCustName.Tag = "1"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(288, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(136, 16)
        Me.Label15.TabIndex = 56
        Me.Label15.Text = "Customer Name"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLUCustNo
        '
        Me.btnLUCustNo.BackColor = System.Drawing.Color.White
        Me.btnLUCustNo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUCustNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUCustNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUCustNo.Location = New System.Drawing.Point(256, 24)
        Me.btnLUCustNo.Name = "btnLUCustNo"
        Me.btnLUCustNo.Size = New System.Drawing.Size(25, 21)
        Me.btnLUCustNo.TabIndex = 55
        Me.btnLUCustNo.TabStop = False
        Me.btnLUCustNo.Text = "..."
        Me.btnLUCustNo.UseVisualStyleBackColor = False
        '
        'txtCustNo
        '
        Me.txtCustNo.BackColor = System.Drawing.Color.Honeydew
        Me.txtCustNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustNo.Location = New System.Drawing.Point(169, 24)
        Me.txtCustNo.MaxLength = 10
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.Size = New System.Drawing.Size(88, 21)
        Me.txtCustNo.TabIndex = 50
        Me.txtCustNo.Tag = "1"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(169, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 16)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Customer No"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveCustServ
        '
        Me.btnSaveCustServ.BackColor = System.Drawing.Color.White
        Me.btnSaveCustServ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveCustServ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveCustServ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveCustServ.Image = CType(resources.GetObject("btnSaveCustServ.Image"), System.Drawing.Image)
        Me.btnSaveCustServ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveCustServ.Location = New System.Drawing.Point(8, 176)
        Me.btnSaveCustServ.Name = "btnSaveCustServ"
        Me.btnSaveCustServ.Size = New System.Drawing.Size(288, 32)
        Me.btnSaveCustServ.TabIndex = 49
        Me.btnSaveCustServ.Text = "Send Change Request to Customer Services"
        Me.btnSaveCustServ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveCustServ.UseVisualStyleBackColor = False
        '
        'txtcNotes
        '
        Me.txtcNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtcNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtcNotes.Location = New System.Drawing.Point(4, 104)
        Me.txtcNotes.Multiline = True
        Me.txtcNotes.Name = "txtcNotes"
        Me.txtcNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtcNotes.Size = New System.Drawing.Size(692, 64)
        Me.txtcNotes.TabIndex = 41
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(408, 16)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Details of Change"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(4, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Time"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcTime
        '
        Me.lblcTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblcTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcTime.Location = New System.Drawing.Point(4, 24)
        Me.lblcTime.Name = "lblcTime"
        Me.lblcTime.Size = New System.Drawing.Size(56, 21)
        Me.lblcTime.TabIndex = 43
        Me.lblcTime.Text = "Time"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(66, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 16)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Date"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcDate
        '
        Me.lblcDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblcDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcDate.Location = New System.Drawing.Point(66, 24)
        Me.lblcDate.Name = "lblcDate"
        Me.lblcDate.Size = New System.Drawing.Size(96, 21)
        Me.lblcDate.TabIndex = 45
        Me.lblcDate.Text = "Date"
        '
        'tpResetUsers
        '
        Me.tpResetUsers.Controls.Add(Me.btnReset)
        Me.tpResetUsers.Controls.Add(Me.btnRefresh)
        Me.tpResetUsers.Controls.Add(Me.Panel3)
        Me.tpResetUsers.Location = New System.Drawing.Point(4, 22)
        Me.tpResetUsers.Name = "tpResetUsers"
        Me.tpResetUsers.Size = New System.Drawing.Size(700, 271)
        Me.tpResetUsers.TabIndex = 2
        Me.tpResetUsers.Text = "Reset User Logins"
        Me.tpResetUsers.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.White
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.Location = New System.Drawing.Point(416, 24)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(176, 29)
        Me.btnReset.TabIndex = 122
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "Reset All Ticked Users"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(416, 64)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(176, 29)
        Me.btnRefresh.TabIndex = 121
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh User List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lvUsers)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(408, 271)
        Me.Panel3.TabIndex = 120
        '
        'lvUsers
        '
        Me.lvUsers.BackColor = System.Drawing.Color.MistyRose
        Me.lvUsers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvUsers.CheckBoxes = True
        Me.lvUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvUsers.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvUsers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvUsers.FullRowSelect = True
        Me.lvUsers.GridLines = True
        Me.lvUsers.HideSelection = False
        Me.lvUsers.Location = New System.Drawing.Point(0, 24)
        Me.lvUsers.MultiSelect = False
        Me.lvUsers.Name = "lvUsers"
        Me.lvUsers.Size = New System.Drawing.Size(408, 247)
        Me.lvUsers.TabIndex = 96
        Me.lvUsers.TabStop = False
        Me.lvUsers.UseCompatibleStateImageBehavior = False
        Me.lvUsers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "User"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Status"
        Me.ColumnHeader4.Width = 70
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "USERID"
        Me.ColumnHeader5.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TickAllToolStripMenuItem, Me.UnToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(129, 48)
        '
        'TickAllToolStripMenuItem
        '
        Me.TickAllToolStripMenuItem.Name = "TickAllToolStripMenuItem"
        Me.TickAllToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.TickAllToolStripMenuItem.Text = "Tick All"
        '
        'UnToolStripMenuItem
        '
        Me.UnToolStripMenuItem.Name = "UnToolStripMenuItem"
        Me.UnToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.UnToolStripMenuItem.Text = "UnTick All"
        '
        'Label17
        '
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(408, 24)
        Me.Label17.TabIndex = 119
        Me.Label17.Text = "Current Users that are 'LOGGED IN' for your Division"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpITNew
        '
        Me.tpITNew.Controls.Add(Me.flowTypes)
        Me.tpITNew.Controls.Add(Me.Panel5)
        Me.tpITNew.Controls.Add(Me.Panel4)
        Me.tpITNew.Location = New System.Drawing.Point(4, 22)
        Me.tpITNew.Name = "tpITNew"
        Me.tpITNew.Padding = New System.Windows.Forms.Padding(3)
        Me.tpITNew.Size = New System.Drawing.Size(700, 271)
        Me.tpITNew.TabIndex = 3
        Me.tpITNew.Text = "HelpDesk Request OLD"
        Me.tpITNew.UseVisualStyleBackColor = True
        '
        'flowTypes
        '
        Me.flowTypes.AutoScroll = True
        Me.flowTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowTypes.Location = New System.Drawing.Point(3, 76)
        Me.flowTypes.Name = "flowTypes"
        Me.flowTypes.Size = New System.Drawing.Size(694, 90)
        Me.flowTypes.TabIndex = 44
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.txtNotes)
        Me.Panel5.Controls.Add(Me.bttnSendRequest)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 166)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(694, 102)
        Me.Panel5.TabIndex = 49
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(4, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(408, 16)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "Description of the problem (be concise)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(3, 23)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(527, 71)
        Me.txtNotes.TabIndex = 46
        '
        'bttnSendRequest
        '
        Me.bttnSendRequest.BackColor = System.Drawing.Color.White
        Me.bttnSendRequest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bttnSendRequest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnSendRequest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bttnSendRequest.Image = CType(resources.GetObject("bttnSendRequest.Image"), System.Drawing.Image)
        Me.bttnSendRequest.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bttnSendRequest.Location = New System.Drawing.Point(536, 45)
        Me.bttnSendRequest.Name = "bttnSendRequest"
        Me.bttnSendRequest.Size = New System.Drawing.Size(152, 49)
        Me.bttnSendRequest.TabIndex = 47
        Me.bttnSendRequest.Text = "Send Request to HelpDesk"
        Me.bttnSendRequest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bttnSendRequest.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.radiogroupRequest)
        Me.Panel4.Controls.Add(Me.pnlCustomer)
        Me.Panel4.Controls.Add(Me.LabelControl5)
        Me.Panel4.Controls.Add(Me.ComDept)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.lblITDate)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.lblITTime)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(694, 73)
        Me.Panel4.TabIndex = 45
        '
        'radiogroupRequest
        '
        Me.radiogroupRequest.Enabled = False
        Me.radiogroupRequest.Location = New System.Drawing.Point(170, 41)
        Me.radiogroupRequest.Name = "radiogroupRequest"
        Me.radiogroupRequest.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Staff Request"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Customer Request")})
        Me.radiogroupRequest.Size = New System.Drawing.Size(257, 24)
        Me.radiogroupRequest.TabIndex = 47
        '
        'pnlCustomer
        '
        Me.pnlCustomer.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.pnlCustomer.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlCustomer.Appearance.Options.UseBackColor = True
        Me.pnlCustomer.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCustomer.Controls.Add(Me.LabelControl13)
        Me.pnlCustomer.Controls.Add(Me.LabelControl8)
        Me.pnlCustomer.Controls.Add(Me.lookupNo)
        Me.pnlCustomer.Controls.Add(Me.lookupName)
        Me.pnlCustomer.Location = New System.Drawing.Point(433, 19)
        Me.pnlCustomer.Name = "pnlCustomer"
        Me.pnlCustomer.Size = New System.Drawing.Size(255, 48)
        Me.pnlCustomer.TabIndex = 46
        Me.pnlCustomer.Visible = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(116, 3)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(96, 14)
        Me.LabelControl13.TabIndex = 33
        Me.LabelControl13.Text = "Customer Name"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(83, 14)
        Me.LabelControl8.TabIndex = 32
        Me.LabelControl8.Text = "Customer No."
        '
        'lookupNo
        '
        Me.lookupNo.Location = New System.Drawing.Point(3, 22)
        Me.lookupNo.Name = "lookupNo"
        Me.lookupNo.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.lookupNo.Properties.Appearance.Options.UseBackColor = True
        Me.lookupNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupNo.Properties.NullText = ""
        Me.lookupNo.Size = New System.Drawing.Size(107, 20)
        Me.lookupNo.TabIndex = 4
        '
        'lookupName
        '
        Me.lookupName.Location = New System.Drawing.Point(116, 22)
        Me.lookupName.Name = "lookupName"
        Me.lookupName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupName.Properties.NullText = ""
        Me.lookupName.Size = New System.Drawing.Size(133, 20)
        Me.lookupName.TabIndex = 5
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(170, 18)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl5.TabIndex = 45
        Me.LabelControl5.Text = "Department"
        '
        'ComDept
        '
        Me.ComDept.Location = New System.Drawing.Point(254, 16)
        Me.ComDept.Name = "ComDept"
        Me.ComDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComDept.Size = New System.Drawing.Size(173, 20)
        Me.ComDept.TabIndex = 44
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 16)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Time"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblITDate
        '
        Me.lblITDate.BackColor = System.Drawing.Color.MistyRose
        Me.lblITDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblITDate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblITDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblITDate.Location = New System.Drawing.Point(65, 16)
        Me.lblITDate.Name = "lblITDate"
        Me.lblITDate.Size = New System.Drawing.Size(96, 22)
        Me.lblITDate.TabIndex = 43
        Me.lblITDate.Text = "Date"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(65, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(96, 16)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Date"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblITTime
        '
        Me.lblITTime.BackColor = System.Drawing.Color.MistyRose
        Me.lblITTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblITTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblITTime.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblITTime.Location = New System.Drawing.Point(3, 16)
        Me.lblITTime.Name = "lblITTime"
        Me.lblITTime.Size = New System.Drawing.Size(56, 22)
        Me.lblITTime.TabIndex = 41
        Me.lblITTime.Text = "Time"
        '
        'tpHelpReq
        '
        Me.tpHelpReq.Location = New System.Drawing.Point(4, 22)
        Me.tpHelpReq.Name = "tpHelpReq"
        Me.tpHelpReq.Padding = New System.Windows.Forms.Padding(3)
        Me.tpHelpReq.Size = New System.Drawing.Size(700, 271)
        Me.tpHelpReq.TabIndex = 4
        Me.tpHelpReq.Text = "HelpDesk Request"
        Me.tpHelpReq.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbShowHelp)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox3.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(708, 163)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Request Support"
        '
        'cbShowHelp
        '
        Me.cbShowHelp.AutoSize = True
        Me.cbShowHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbShowHelp.Location = New System.Drawing.Point(136, 140)
        Me.cbShowHelp.Name = "cbShowHelp"
        Me.cbShowHelp.Size = New System.Drawing.Size(241, 20)
        Me.cbShowHelp.TabIndex = 2
        Me.cbShowHelp.Text = "Show Help ToolTips within System"
        Me.cbShowHelp.UseVisualStyleBackColor = True
        Me.cbShowHelp.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(120, 112)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(136, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(564, 112)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 470)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(718, 68)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtPass2)
        Me.GroupBox2.Controls.Add(Me.btnSave)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtPass1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(708, 58)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "System Tools"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(258, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 24)
        Me.Label7.TabIndex = 121
        Me.Label7.Text = "Repeat Password"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPass2
        '
        Me.txtPass2.BackColor = System.Drawing.Color.Honeydew
        Me.txtPass2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPass2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPass2.Location = New System.Drawing.Point(375, 26)
        Me.txtPass2.MaxLength = 16
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(144, 21)
        Me.txtPass2.TabIndex = 5
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(540, 26)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(160, 21)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save New Password"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 24)
        Me.Label6.TabIndex = 118
        Me.Label6.Text = "New Password"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPass1
        '
        Me.txtPass1.BackColor = System.Drawing.Color.Honeydew
        Me.txtPass1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPass1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPass1.Location = New System.Drawing.Point(108, 26)
        Me.txtPass1.MaxLength = 16
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(144, 21)
        Me.txtPass1.TabIndex = 4
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'frmHelpMe
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 568)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmHelpMe"
        Me.Text = "frmHelpMe"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.tcHelp.ResumeLayout(False)
        Me.tpIT.ResumeLayout(False)
        Me.tpIT.PerformLayout()
        Me.tpCustServ.ResumeLayout(False)
        Me.tpCustServ.PerformLayout()
        Me.tpResetUsers.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.tpITNew.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.radiogroupRequest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCustomer.ResumeLayout(False)
        Me.pnlCustomer.PerformLayout()
        CType(Me.lookupNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
