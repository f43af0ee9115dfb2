Partial Class frmPOManagement
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pStaffList As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lviewAuthList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRefreshAuth As System.Windows.Forms.Button
    Friend WithEvents btnAddAuth As System.Windows.Forms.Button
    Friend WithEvents btnAddUsertoAuth As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRemoveAuthUser As System.Windows.Forms.Button
    Friend WithEvents lviewAuthUserList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lviewPurchList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRemoveCanAuth As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPOManagement))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pAuth = New System.Windows.Forms.Panel
        Me.btnRemoveCanAuth = New System.Windows.Forms.Button
        Me.ilistSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lviewPurchList = New System.Windows.Forms.ListView
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.lviewAuthUserList = New System.Windows.Forms.ListView
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.lviewAuthList = New System.Windows.Forms.ListView
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.btnRefreshAuth = New System.Windows.Forms.Button
        Me.btnRemoveAuthUser = New System.Windows.Forms.Button
        Me.btnAddUsertoAuth = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pStaffDetails = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.pStaffList = New System.Windows.Forms.Panel
        Me.lviewStaffList = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.lblPeriod1 = New System.Windows.Forms.Label
        Me.chkboxOnStop = New System.Windows.Forms.CheckBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lblpYear = New System.Windows.Forms.Label
        Me.btnAddAuth = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.cboxStaff = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblpEnd = New System.Windows.Forms.Label
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.lblDEPT = New System.Windows.Forms.Label
        Me.lblPstart = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblDeptSpendPeriod = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblDeptSpend = New System.Windows.Forms.Label
        Me.lblUSERID = New System.Windows.Forms.Label
        Me.lblAvailPeriodSpend = New System.Windows.Forms.Label
        Me.lblAvailSpend = New System.Windows.Forms.Label
        Me.lblPeriodSpend = New System.Windows.Forms.Label
        Me.lblCurrentBal = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblSYSID = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.txtAnnualAllow = New System.Windows.Forms.TextBox
        Me.txtCreditLimit = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblStaffName = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pAuth.SuspendLayout()
        Me.pStaffDetails.SuspendLayout()
        Me.pStaffList.SuspendLayout()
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
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(926, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Purchase Management"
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
        Me.pMain.Controls.Add(Me.pAuth)
        Me.pMain.Controls.Add(Me.pStaffDetails)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'pAuth
        '
        Me.pAuth.Controls.Add(Me.btnRemoveCanAuth)
        Me.pAuth.Controls.Add(Me.lviewPurchList)
        Me.pAuth.Controls.Add(Me.lviewAuthUserList)
        Me.pAuth.Controls.Add(Me.lviewAuthList)
        Me.pAuth.Controls.Add(Me.btnRefreshAuth)
        Me.pAuth.Controls.Add(Me.btnRemoveAuthUser)
        Me.pAuth.Controls.Add(Me.btnAddUsertoAuth)
        Me.pAuth.Controls.Add(Me.Label2)
        Me.pAuth.Controls.Add(Me.Splitter1)
        Me.pAuth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pAuth.Location = New System.Drawing.Point(0, 224)
        Me.pAuth.Name = "pAuth"
        Me.pAuth.Size = New System.Drawing.Size(926, 338)
        Me.pAuth.TabIndex = 6
        '
        'btnRemoveCanAuth
        '
        Me.btnRemoveCanAuth.BackColor = System.Drawing.Color.White
        Me.btnRemoveCanAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveCanAuth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveCanAuth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveCanAuth.ImageIndex = 2
        Me.btnRemoveCanAuth.ImageList = Me.ilistSmall
        Me.btnRemoveCanAuth.Location = New System.Drawing.Point(424, 184)
        Me.btnRemoveCanAuth.Name = "btnRemoveCanAuth"
        Me.btnRemoveCanAuth.Size = New System.Drawing.Size(168, 32)
        Me.btnRemoveCanAuth.TabIndex = 186
        Me.btnRemoveCanAuth.TabStop = False
        Me.btnRemoveCanAuth.Text = "Remove Ticked Users"
        Me.btnRemoveCanAuth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveCanAuth.UseVisualStyleBackColor = False
        '
        'ilistSmall
        '
        Me.ilistSmall.ImageStream = CType(resources.GetObject("ilistSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilistSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilistSmall.Images.SetKeyName(0, "")
        Me.ilistSmall.Images.SetKeyName(1, "")
        Me.ilistSmall.Images.SetKeyName(2, "")
        '
        'lviewPurchList
        '
        Me.lviewPurchList.BackColor = System.Drawing.Color.MistyRose
        Me.lviewPurchList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewPurchList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22})
        Me.lviewPurchList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewPurchList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewPurchList.FullRowSelect = True
        Me.lviewPurchList.GridLines = True
        Me.lviewPurchList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewPurchList.HideSelection = False
        Me.lviewPurchList.Location = New System.Drawing.Point(608, 24)
        Me.lviewPurchList.MultiSelect = False
        Me.lviewPurchList.Name = "lviewPurchList"
        Me.lviewPurchList.Size = New System.Drawing.Size(312, 160)
        Me.lviewPurchList.TabIndex = 185
        Me.lviewPurchList.TabStop = False
        Me.lviewPurchList.UseCompatibleStateImageBehavior = False
        Me.lviewPurchList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "SYSID"
        Me.ColumnHeader16.Width = 0
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Name"
        Me.ColumnHeader17.Width = 100
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Credit Limit £"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader18.Width = 75
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Annual Allow £"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 85
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "USERID"
        Me.ColumnHeader20.Width = 0
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Dept"
        Me.ColumnHeader21.Width = 100
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "OnStop"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader22.Width = 50
        '
        'lviewAuthUserList
        '
        Me.lviewAuthUserList.BackColor = System.Drawing.Color.MistyRose
        Me.lviewAuthUserList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewAuthUserList.CheckBoxes = True
        Me.lviewAuthUserList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lviewAuthUserList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewAuthUserList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewAuthUserList.FullRowSelect = True
        Me.lviewAuthUserList.GridLines = True
        Me.lviewAuthUserList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewAuthUserList.HideSelection = False
        Me.lviewAuthUserList.Location = New System.Drawing.Point(424, 24)
        Me.lviewAuthUserList.MultiSelect = False
        Me.lviewAuthUserList.Name = "lviewAuthUserList"
        Me.lviewAuthUserList.Size = New System.Drawing.Size(168, 160)
        Me.lviewAuthUserList.TabIndex = 184
        Me.lviewAuthUserList.TabStop = False
        Me.lviewAuthUserList.UseCompatibleStateImageBehavior = False
        Me.lviewAuthUserList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Can Authorise"
        Me.ColumnHeader10.Width = 120
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "USERID"
        Me.ColumnHeader12.Width = 0
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "POWERID"
        Me.ColumnHeader13.Width = 0
        '
        'lviewAuthList
        '
        Me.lviewAuthList.BackColor = System.Drawing.Color.MistyRose
        Me.lviewAuthList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewAuthList.CheckBoxes = True
        Me.lviewAuthList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader11, Me.ColumnHeader8})
        Me.lviewAuthList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewAuthList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewAuthList.FullRowSelect = True
        Me.lviewAuthList.GridLines = True
        Me.lviewAuthList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewAuthList.HideSelection = False
        Me.lviewAuthList.Location = New System.Drawing.Point(0, 24)
        Me.lviewAuthList.MultiSelect = False
        Me.lviewAuthList.Name = "lviewAuthList"
        Me.lviewAuthList.Size = New System.Drawing.Size(408, 160)
        Me.lviewAuthList.TabIndex = 102
        Me.lviewAuthList.TabStop = False
        Me.lviewAuthList.UseCompatibleStateImageBehavior = False
        Me.lviewAuthList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Authorisation User"
        Me.ColumnHeader9.Width = 120
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Credit Limit £"
        Me.ColumnHeader14.Width = 75
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Annual Allow £"
        Me.ColumnHeader15.Width = 85
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Dept"
        Me.ColumnHeader11.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "USERID"
        Me.ColumnHeader8.Width = 0
        '
        'btnRefreshAuth
        '
        Me.btnRefreshAuth.BackColor = System.Drawing.Color.White
        Me.btnRefreshAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshAuth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshAuth.Image = CType(resources.GetObject("btnRefreshAuth.Image"), System.Drawing.Image)
        Me.btnRefreshAuth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshAuth.Location = New System.Drawing.Point(0, 184)
        Me.btnRefreshAuth.Name = "btnRefreshAuth"
        Me.btnRefreshAuth.Size = New System.Drawing.Size(144, 32)
        Me.btnRefreshAuth.TabIndex = 177
        Me.btnRefreshAuth.TabStop = False
        Me.btnRefreshAuth.Text = "Refresh List"
        Me.btnRefreshAuth.UseVisualStyleBackColor = False
        '
        'btnRemoveAuthUser
        '
        Me.btnRemoveAuthUser.BackColor = System.Drawing.Color.White
        Me.btnRemoveAuthUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveAuthUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveAuthUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveAuthUser.ImageIndex = 2
        Me.btnRemoveAuthUser.ImageList = Me.ilistSmall
        Me.btnRemoveAuthUser.Location = New System.Drawing.Point(240, 184)
        Me.btnRemoveAuthUser.Name = "btnRemoveAuthUser"
        Me.btnRemoveAuthUser.Size = New System.Drawing.Size(168, 32)
        Me.btnRemoveAuthUser.TabIndex = 179
        Me.btnRemoveAuthUser.TabStop = False
        Me.btnRemoveAuthUser.Text = "Remove Ticked Users"
        Me.btnRemoveAuthUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveAuthUser.UseVisualStyleBackColor = False
        '
        'btnAddUsertoAuth
        '
        Me.btnAddUsertoAuth.BackColor = System.Drawing.Color.White
        Me.btnAddUsertoAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddUsertoAuth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddUsertoAuth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddUsertoAuth.ImageIndex = 0
        Me.btnAddUsertoAuth.ImageList = Me.ilistSmall
        Me.btnAddUsertoAuth.Location = New System.Drawing.Point(608, 184)
        Me.btnAddUsertoAuth.Name = "btnAddUsertoAuth"
        Me.btnAddUsertoAuth.Size = New System.Drawing.Size(312, 32)
        Me.btnAddUsertoAuth.TabIndex = 178
        Me.btnAddUsertoAuth.TabStop = False
        Me.btnAddUsertoAuth.Text = "Assign Staff Member to Authorisation User"
        Me.btnAddUsertoAuth.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(926, 16)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Authorisation Details"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(926, 4)
        Me.Splitter1.TabIndex = 8
        Me.Splitter1.TabStop = False
        '
        'pStaffDetails
        '
        Me.pStaffDetails.Controls.Add(Me.Label7)
        Me.pStaffDetails.Controls.Add(Me.pStaffList)
        Me.pStaffDetails.Controls.Add(Me.lblPeriod1)
        Me.pStaffDetails.Controls.Add(Me.chkboxOnStop)
        Me.pStaffDetails.Controls.Add(Me.btnDelete)
        Me.pStaffDetails.Controls.Add(Me.lblpYear)
        Me.pStaffDetails.Controls.Add(Me.btnAddAuth)
        Me.pStaffDetails.Controls.Add(Me.btnSave)
        Me.pStaffDetails.Controls.Add(Me.cboxStaff)
        Me.pStaffDetails.Controls.Add(Me.Label10)
        Me.pStaffDetails.Controls.Add(Me.lblpEnd)
        Me.pStaffDetails.Controls.Add(Me.lblPeriod)
        Me.pStaffDetails.Controls.Add(Me.lblDEPT)
        Me.pStaffDetails.Controls.Add(Me.lblPstart)
        Me.pStaffDetails.Controls.Add(Me.Label8)
        Me.pStaffDetails.Controls.Add(Me.lblDeptSpendPeriod)
        Me.pStaffDetails.Controls.Add(Me.Label9)
        Me.pStaffDetails.Controls.Add(Me.lblDeptSpend)
        Me.pStaffDetails.Controls.Add(Me.lblUSERID)
        Me.pStaffDetails.Controls.Add(Me.lblAvailPeriodSpend)
        Me.pStaffDetails.Controls.Add(Me.lblAvailSpend)
        Me.pStaffDetails.Controls.Add(Me.lblPeriodSpend)
        Me.pStaffDetails.Controls.Add(Me.lblCurrentBal)
        Me.pStaffDetails.Controls.Add(Me.Label24)
        Me.pStaffDetails.Controls.Add(Me.Label23)
        Me.pStaffDetails.Controls.Add(Me.Label22)
        Me.pStaffDetails.Controls.Add(Me.Label21)
        Me.pStaffDetails.Controls.Add(Me.lblSYSID)
        Me.pStaffDetails.Controls.Add(Me.btnUpdate)
        Me.pStaffDetails.Controls.Add(Me.txtAnnualAllow)
        Me.pStaffDetails.Controls.Add(Me.txtCreditLimit)
        Me.pStaffDetails.Controls.Add(Me.Label5)
        Me.pStaffDetails.Controls.Add(Me.Label4)
        Me.pStaffDetails.Controls.Add(Me.Label3)
        Me.pStaffDetails.Controls.Add(Me.lblStaffName)
        Me.pStaffDetails.Controls.Add(Me.Label6)
        Me.pStaffDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pStaffDetails.Location = New System.Drawing.Point(0, 0)
        Me.pStaffDetails.Name = "pStaffDetails"
        Me.pStaffDetails.Size = New System.Drawing.Size(926, 224)
        Me.pStaffDetails.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(704, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 178
        Me.Label7.Text = "Period Details"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pStaffList
        '
        Me.pStaffList.Controls.Add(Me.lviewStaffList)
        Me.pStaffList.Controls.Add(Me.btnRefresh)
        Me.pStaffList.Dock = System.Windows.Forms.DockStyle.Left
        Me.pStaffList.Location = New System.Drawing.Point(0, 16)
        Me.pStaffList.Name = "pStaffList"
        Me.pStaffList.Size = New System.Drawing.Size(352, 208)
        Me.pStaffList.TabIndex = 119
        '
        'lviewStaffList
        '
        Me.lviewStaffList.BackColor = System.Drawing.Color.MistyRose
        Me.lviewStaffList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewStaffList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lviewStaffList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewStaffList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewStaffList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewStaffList.FullRowSelect = True
        Me.lviewStaffList.GridLines = True
        Me.lviewStaffList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewStaffList.HideSelection = False
        Me.lviewStaffList.Location = New System.Drawing.Point(0, 0)
        Me.lviewStaffList.MultiSelect = False
        Me.lviewStaffList.Name = "lviewStaffList"
        Me.lviewStaffList.Size = New System.Drawing.Size(352, 176)
        Me.lviewStaffList.TabIndex = 102
        Me.lviewStaffList.TabStop = False
        Me.lviewStaffList.UseCompatibleStateImageBehavior = False
        Me.lviewStaffList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "SYSID"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Credit Limit £"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Annual Allow £"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 85
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "USERID"
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Dept"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "OnStop"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 50
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(0, 176)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(352, 32)
        Me.btnRefresh.TabIndex = 177
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'lblPeriod1
        '
        Me.lblPeriod1.BackColor = System.Drawing.Color.MistyRose
        Me.lblPeriod1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPeriod1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPeriod1.Location = New System.Drawing.Point(704, 208)
        Me.lblPeriod1.Name = "lblPeriod1"
        Me.lblPeriod1.Size = New System.Drawing.Size(80, 20)
        Me.lblPeriod1.TabIndex = 172
        Me.lblPeriod1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPeriod1.Visible = False
        '
        'chkboxOnStop
        '
        Me.chkboxOnStop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkboxOnStop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxOnStop.ForeColor = System.Drawing.Color.Navy
        Me.chkboxOnStop.Location = New System.Drawing.Point(544, 120)
        Me.chkboxOnStop.Name = "chkboxOnStop"
        Me.chkboxOnStop.Size = New System.Drawing.Size(72, 24)
        Me.chkboxOnStop.TabIndex = 176
        Me.chkboxOnStop.Text = "On Stop"
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.White
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.ImageIndex = 2
        Me.btnDelete.ImageList = Me.ilistSmall
        Me.btnDelete.Location = New System.Drawing.Point(360, 144)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 32)
        Me.btnDelete.TabIndex = 174
        Me.btnDelete.TabStop = False
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'lblpYear
        '
        Me.lblpYear.BackColor = System.Drawing.Color.MistyRose
        Me.lblpYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblpYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblpYear.Location = New System.Drawing.Point(840, 176)
        Me.lblpYear.Name = "lblpYear"
        Me.lblpYear.Size = New System.Drawing.Size(80, 20)
        Me.lblpYear.TabIndex = 171
        Me.lblpYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAddAuth
        '
        Me.btnAddAuth.BackColor = System.Drawing.Color.White
        Me.btnAddAuth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddAuth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAuth.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddAuth.ImageIndex = 0
        Me.btnAddAuth.ImageList = Me.ilistSmall
        Me.btnAddAuth.Location = New System.Drawing.Point(360, 192)
        Me.btnAddAuth.Name = "btnAddAuth"
        Me.btnAddAuth.Size = New System.Drawing.Size(328, 32)
        Me.btnAddAuth.TabIndex = 177
        Me.btnAddAuth.TabStop = False
        Me.btnAddAuth.Text = "Add Selected as Authorisation User"
        Me.btnAddAuth.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 0
        Me.btnSave.ImageList = Me.ilistSmall
        Me.btnSave.Location = New System.Drawing.Point(592, 144)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 32)
        Me.btnSave.TabIndex = 173
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Save New"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'cboxStaff
        '
        Me.cboxStaff.BackColor = System.Drawing.Color.Honeydew
        Me.cboxStaff.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxStaff.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxStaff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxStaff.Location = New System.Drawing.Point(456, 28)
        Me.cboxStaff.MaxLength = 40
        Me.cboxStaff.Name = "cboxStaff"
        Me.cboxStaff.Size = New System.Drawing.Size(192, 21)
        Me.cboxStaff.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(376, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 171
        Me.Label10.Text = "Department"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblpEnd
        '
        Me.lblpEnd.BackColor = System.Drawing.Color.MistyRose
        Me.lblpEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblpEnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpEnd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblpEnd.Location = New System.Drawing.Point(840, 200)
        Me.lblpEnd.Name = "lblpEnd"
        Me.lblpEnd.Size = New System.Drawing.Size(80, 20)
        Me.lblpEnd.TabIndex = 169
        Me.lblpEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeriod
        '
        Me.lblPeriod.BackColor = System.Drawing.Color.MistyRose
        Me.lblPeriod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPeriod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPeriod.Location = New System.Drawing.Point(800, 176)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(32, 20)
        Me.lblPeriod.TabIndex = 170
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDEPT
        '
        Me.lblDEPT.BackColor = System.Drawing.Color.MistyRose
        Me.lblDEPT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDEPT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDEPT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDEPT.Location = New System.Drawing.Point(456, 60)
        Me.lblDEPT.Name = "lblDEPT"
        Me.lblDEPT.Size = New System.Drawing.Size(176, 20)
        Me.lblDEPT.TabIndex = 170
        Me.lblDEPT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPstart
        '
        Me.lblPstart.BackColor = System.Drawing.Color.MistyRose
        Me.lblPstart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPstart.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPstart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPstart.Location = New System.Drawing.Point(752, 200)
        Me.lblPstart.Name = "lblPstart"
        Me.lblPstart.Size = New System.Drawing.Size(80, 20)
        Me.lblPstart.TabIndex = 168
        Me.lblPstart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(696, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 24)
        Me.Label8.TabIndex = 169
        Me.Label8.Text = "Department Spend This Period £"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeptSpendPeriod
        '
        Me.lblDeptSpendPeriod.BackColor = System.Drawing.Color.MistyRose
        Me.lblDeptSpendPeriod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeptSpendPeriod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeptSpendPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeptSpendPeriod.Location = New System.Drawing.Point(816, 152)
        Me.lblDeptSpendPeriod.Name = "lblDeptSpendPeriod"
        Me.lblDeptSpendPeriod.Size = New System.Drawing.Size(104, 20)
        Me.lblDeptSpendPeriod.TabIndex = 168
        Me.lblDeptSpendPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(672, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 24)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "Department Spend £"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDeptSpend
        '
        Me.lblDeptSpend.BackColor = System.Drawing.Color.MistyRose
        Me.lblDeptSpend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDeptSpend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeptSpend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeptSpend.Location = New System.Drawing.Point(816, 120)
        Me.lblDeptSpend.Name = "lblDeptSpend"
        Me.lblDeptSpend.Size = New System.Drawing.Size(104, 20)
        Me.lblDeptSpend.TabIndex = 164
        Me.lblDeptSpend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUSERID
        '
        Me.lblUSERID.BackColor = System.Drawing.Color.Transparent
        Me.lblUSERID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUSERID.ForeColor = System.Drawing.Color.Navy
        Me.lblUSERID.Location = New System.Drawing.Point(536, 104)
        Me.lblUSERID.Name = "lblUSERID"
        Me.lblUSERID.Size = New System.Drawing.Size(88, 16)
        Me.lblUSERID.TabIndex = 163
        Me.lblUSERID.Text = "USERID"
        Me.lblUSERID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUSERID.Visible = False
        '
        'lblAvailPeriodSpend
        '
        Me.lblAvailPeriodSpend.BackColor = System.Drawing.Color.MistyRose
        Me.lblAvailPeriodSpend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAvailPeriodSpend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailPeriodSpend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAvailPeriodSpend.Location = New System.Drawing.Point(816, 96)
        Me.lblAvailPeriodSpend.Name = "lblAvailPeriodSpend"
        Me.lblAvailPeriodSpend.Size = New System.Drawing.Size(104, 20)
        Me.lblAvailPeriodSpend.TabIndex = 162
        Me.lblAvailPeriodSpend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAvailSpend
        '
        Me.lblAvailSpend.BackColor = System.Drawing.Color.MistyRose
        Me.lblAvailSpend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAvailSpend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailSpend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAvailSpend.Location = New System.Drawing.Point(816, 72)
        Me.lblAvailSpend.Name = "lblAvailSpend"
        Me.lblAvailSpend.Size = New System.Drawing.Size(104, 20)
        Me.lblAvailSpend.TabIndex = 161
        Me.lblAvailSpend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeriodSpend
        '
        Me.lblPeriodSpend.BackColor = System.Drawing.Color.MistyRose
        Me.lblPeriodSpend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPeriodSpend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPeriodSpend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPeriodSpend.Location = New System.Drawing.Point(816, 48)
        Me.lblPeriodSpend.Name = "lblPeriodSpend"
        Me.lblPeriodSpend.Size = New System.Drawing.Size(104, 20)
        Me.lblPeriodSpend.TabIndex = 160
        Me.lblPeriodSpend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCurrentBal
        '
        Me.lblCurrentBal.BackColor = System.Drawing.Color.MistyRose
        Me.lblCurrentBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentBal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCurrentBal.Location = New System.Drawing.Point(816, 24)
        Me.lblCurrentBal.Name = "lblCurrentBal"
        Me.lblCurrentBal.Size = New System.Drawing.Size(104, 20)
        Me.lblCurrentBal.TabIndex = 159
        Me.lblCurrentBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(616, 96)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(200, 24)
        Me.Label24.TabIndex = 158
        Me.Label24.Text = "Available To Spend This Period £"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(648, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(168, 16)
        Me.Label23.TabIndex = 157
        Me.Label23.Text = "Available To Spend £"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(640, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(176, 16)
        Me.Label22.TabIndex = 156
        Me.Label22.Text = "Current Spend This Period £"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(696, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 16)
        Me.Label21.TabIndex = 155
        Me.Label21.Text = "Current Balance £"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSYSID
        '
        Me.lblSYSID.BackColor = System.Drawing.Color.Transparent
        Me.lblSYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSYSID.ForeColor = System.Drawing.Color.Navy
        Me.lblSYSID.Location = New System.Drawing.Point(536, 88)
        Me.lblSYSID.Name = "lblSYSID"
        Me.lblSYSID.Size = New System.Drawing.Size(88, 16)
        Me.lblSYSID.TabIndex = 124
        Me.lblSYSID.Text = "SYSID"
        Me.lblSYSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSYSID.Visible = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.ImageIndex = 0
        Me.btnUpdate.ImageList = Me.ilistSmall
        Me.btnUpdate.Location = New System.Drawing.Point(456, 144)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(120, 32)
        Me.btnUpdate.TabIndex = 123
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update Values"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'txtAnnualAllow
        '
        Me.txtAnnualAllow.BackColor = System.Drawing.Color.Honeydew
        Me.txtAnnualAllow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnnualAllow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnualAllow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAnnualAllow.Location = New System.Drawing.Point(456, 120)
        Me.txtAnnualAllow.MaxLength = 8
        Me.txtAnnualAllow.Name = "txtAnnualAllow"
        Me.txtAnnualAllow.Size = New System.Drawing.Size(80, 21)
        Me.txtAnnualAllow.TabIndex = 2
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.BackColor = System.Drawing.Color.Honeydew
        Me.txtCreditLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreditLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCreditLimit.Location = New System.Drawing.Point(456, 86)
        Me.txtCreditLimit.MaxLength = 8
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Size = New System.Drawing.Size(80, 21)
        Me.txtCreditLimit.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(376, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 24)
        Me.Label5.TabIndex = 119
        Me.Label5.Text = "Annual Allowance £"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(368, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Credit Limit £"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(926, 16)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "Staff and Department Details"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStaffName
        '
        Me.lblStaffName.BackColor = System.Drawing.Color.MistyRose
        Me.lblStaffName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStaffName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStaffName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStaffName.Location = New System.Drawing.Point(456, 24)
        Me.lblStaffName.Name = "lblStaffName"
        Me.lblStaffName.Size = New System.Drawing.Size(176, 24)
        Me.lblStaffName.TabIndex = 111
        Me.lblStaffName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStaffName.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(376, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "Staff Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmPOManagement
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPOManagement"
        Me.Text = "frmPOManagement"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pAuth.ResumeLayout(False)
        Me.pStaffDetails.ResumeLayout(False)
        Me.pStaffDetails.PerformLayout()
        Me.pStaffList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents lviewStaffList As System.Windows.Forms.ListView
    Friend WithEvents pStaffDetails As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblStaffName As System.Windows.Forms.Label
    Friend WithEvents txtCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents ilistSmall As System.Windows.Forms.ImageList
    Friend WithEvents lblSYSID As System.Windows.Forms.Label
    Friend WithEvents lblAvailPeriodSpend As System.Windows.Forms.Label
    Friend WithEvents lblAvailSpend As System.Windows.Forms.Label
    Friend WithEvents lblPeriodSpend As System.Windows.Forms.Label
    Friend WithEvents lblCurrentBal As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtAnnualAllow As System.Windows.Forms.TextBox
    Friend WithEvents lblUSERID As System.Windows.Forms.Label
    Friend WithEvents pAuth As System.Windows.Forms.Panel
    Friend WithEvents lblPeriod1 As System.Windows.Forms.Label
    Friend WithEvents lblpYear As System.Windows.Forms.Label
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents lblpEnd As System.Windows.Forms.Label
    Friend WithEvents lblPstart As System.Windows.Forms.Label
    Friend WithEvents lblDeptSpend As System.Windows.Forms.Label
    Friend WithEvents lblDeptSpendPeriod As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblDEPT As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboxStaff As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents chkboxOnStop As System.Windows.Forms.CheckBox
End Class
