<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemAlerts
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lviewSysAlerts As System.Windows.Forms.ListView
    Friend WithEvents sSYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents sAlertDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents sAlertCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblSysAlerts As System.Windows.Forms.Label
    Friend WithEvents pLeftOpts As System.Windows.Forms.Panel
    Friend WithEvents btnSaveNew As System.Windows.Forms.Button
    Friend WithEvents txtAlertCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAlertDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnRefreshSysAlerts As System.Windows.Forms.Button
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lviewUsers As System.Windows.Forms.ListView
    Friend WithEvents uSYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents uNAME As System.Windows.Forms.ColumnHeader
    Friend WithEvents pSystemUsers As System.Windows.Forms.Panel
    Friend WithEvents lblUserAlerts As System.Windows.Forms.Label
    Friend WithEvents pUsers As System.Windows.Forms.Panel
    Friend WithEvents pUserOpts As System.Windows.Forms.Panel
    Friend WithEvents uALERTCODE As System.Windows.Forms.ColumnHeader
    Friend WithEvents uALERTDESC As System.Windows.Forms.ColumnHeader
    Friend WithEvents pSystemUserOpts As System.Windows.Forms.Panel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents lviewSystemUsers As System.Windows.Forms.ListView
    Friend WithEvents suSYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblSystemUsers As System.Windows.Forms.Label
    Friend WithEvents suUSERNAME As System.Windows.Forms.ColumnHeader
    Friend WithEvents suDEPT As System.Windows.Forms.ColumnHeader
    Friend WithEvents suROLE As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnAssignUser As System.Windows.Forms.Button
    Friend WithEvents btnRemoveUser As System.Windows.Forms.Button
    Friend WithEvents btnRefreshUsers As System.Windows.Forms.Button
    Friend WithEvents btnRefreshUserAlerts As System.Windows.Forms.Button
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystemAlerts))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.pSystemUsers = New System.Windows.Forms.Panel()
        Me.lviewSystemUsers = New System.Windows.Forms.ListView()
        Me.suSYSID = New System.Windows.Forms.ColumnHeader()
        Me.suUSERNAME = New System.Windows.Forms.ColumnHeader()
        Me.suDEPT = New System.Windows.Forms.ColumnHeader()
        Me.suROLE = New System.Windows.Forms.ColumnHeader()
        Me.lblSystemUsers = New System.Windows.Forms.Label()
        Me.pSystemUserOpts = New System.Windows.Forms.Panel()
        Me.btnRefreshUsers = New System.Windows.Forms.Button()
        Me.btnAssignUser = New System.Windows.Forms.Button()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.pUsers = New System.Windows.Forms.Panel()
        Me.lviewUsers = New System.Windows.Forms.ListView()
        Me.uSYSID = New System.Windows.Forms.ColumnHeader()
        Me.uNAME = New System.Windows.Forms.ColumnHeader()
        Me.uALERTCODE = New System.Windows.Forms.ColumnHeader()
        Me.uALERTDESC = New System.Windows.Forms.ColumnHeader()
        Me.lblUserAlerts = New System.Windows.Forms.Label()
        Me.pUserOpts = New System.Windows.Forms.Panel()
        Me.btnRefreshUserAlerts = New System.Windows.Forms.Button()
        Me.btnRemoveUser = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pLeft = New System.Windows.Forms.Panel()
        Me.lviewSysAlerts = New System.Windows.Forms.ListView()
        Me.sSYSID = New System.Windows.Forms.ColumnHeader()
        Me.sAlertCode = New System.Windows.Forms.ColumnHeader()
        Me.sAlertDesc = New System.Windows.Forms.ColumnHeader()
        Me.lblSysAlerts = New System.Windows.Forms.Label()
        Me.pLeftOpts = New System.Windows.Forms.Panel()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnRefreshSysAlerts = New System.Windows.Forms.Button()
        Me.txtAlertCode = New System.Windows.Forms.TextBox()
        Me.btnSaveNew = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAlertDesc = New System.Windows.Forms.TextBox()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pSystemUsers.SuspendLayout()
        Me.pSystemUserOpts.SuspendLayout()
        Me.pUsers.SuspendLayout()
        Me.pUserOpts.SuspendLayout()
        Me.pLeft.SuspendLayout()
        Me.pLeftOpts.SuspendLayout()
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
        Me.Label1.Text = "System Alerts"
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
        Me.pMain.Controls.Add(Me.pSystemUsers)
        Me.pMain.Controls.Add(Me.Splitter2)
        Me.pMain.Controls.Add(Me.pUsers)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'pSystemUsers
        '
        Me.pSystemUsers.Controls.Add(Me.lviewSystemUsers)
        Me.pSystemUsers.Controls.Add(Me.lblSystemUsers)
        Me.pSystemUsers.Controls.Add(Me.pSystemUserOpts)
        Me.pSystemUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSystemUsers.Location = New System.Drawing.Point(372, 332)
        Me.pSystemUsers.Name = "pSystemUsers"
        Me.pSystemUsers.Size = New System.Drawing.Size(554, 230)
        Me.pSystemUsers.TabIndex = 316
        '
        'lviewSystemUsers
        '
        Me.lviewSystemUsers.BackColor = System.Drawing.Color.MistyRose
        Me.lviewSystemUsers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewSystemUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.suSYSID, Me.suUSERNAME, Me.suDEPT, Me.suROLE})
        Me.lviewSystemUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewSystemUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewSystemUsers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewSystemUsers.FullRowSelect = True
        Me.lviewSystemUsers.GridLines = True
        Me.lviewSystemUsers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewSystemUsers.HideSelection = False
        Me.lviewSystemUsers.Location = New System.Drawing.Point(0, 16)
        Me.lviewSystemUsers.MultiSelect = False
        Me.lviewSystemUsers.Name = "lviewSystemUsers"
        Me.lviewSystemUsers.Size = New System.Drawing.Size(432, 214)
        Me.lviewSystemUsers.TabIndex = 318
        Me.lviewSystemUsers.TabStop = False
        Me.lviewSystemUsers.UseCompatibleStateImageBehavior = False
        Me.lviewSystemUsers.View = System.Windows.Forms.View.Details
        '
        'suSYSID
        '
        Me.suSYSID.Text = "SYSID"
        Me.suSYSID.Width = 0
        '
        'suUSERNAME
        '
        Me.suUSERNAME.Text = "User Name"
        Me.suUSERNAME.Width = 120
        '
        'suDEPT
        '
        Me.suDEPT.Text = "Department"
        Me.suDEPT.Width = 120
        '
        'suROLE
        '
        Me.suROLE.Text = "Role"
        Me.suROLE.Width = 180
        '
        'lblSystemUsers
        '
        Me.lblSystemUsers.BackColor = System.Drawing.SystemColors.Control
        Me.lblSystemUsers.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSystemUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSystemUsers.ForeColor = System.Drawing.Color.Navy
        Me.lblSystemUsers.Location = New System.Drawing.Point(0, 0)
        Me.lblSystemUsers.Name = "lblSystemUsers"
        Me.lblSystemUsers.Size = New System.Drawing.Size(432, 16)
        Me.lblSystemUsers.TabIndex = 316
        Me.lblSystemUsers.Text = "System Users"
        Me.lblSystemUsers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pSystemUserOpts
        '
        Me.pSystemUserOpts.Controls.Add(Me.btnRefreshUsers)
        Me.pSystemUserOpts.Controls.Add(Me.btnAssignUser)
        Me.pSystemUserOpts.Dock = System.Windows.Forms.DockStyle.Right
        Me.pSystemUserOpts.Location = New System.Drawing.Point(432, 0)
        Me.pSystemUserOpts.Name = "pSystemUserOpts"
        Me.pSystemUserOpts.Size = New System.Drawing.Size(122, 230)
        Me.pSystemUserOpts.TabIndex = 0
        '
        'btnRefreshUsers
        '
        Me.btnRefreshUsers.BackColor = System.Drawing.Color.White
        Me.btnRefreshUsers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshUsers.Image = CType(resources.GetObject("btnRefreshUsers.Image"), System.Drawing.Image)
        Me.btnRefreshUsers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshUsers.Location = New System.Drawing.Point(8, 72)
        Me.btnRefreshUsers.Name = "btnRefreshUsers"
        Me.btnRefreshUsers.Size = New System.Drawing.Size(112, 34)
        Me.btnRefreshUsers.TabIndex = 137
        Me.btnRefreshUsers.TabStop = False
        Me.btnRefreshUsers.Text = "Refresh List"
        Me.btnRefreshUsers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshUsers.UseVisualStyleBackColor = False
        '
        'btnAssignUser
        '
        Me.btnAssignUser.BackColor = System.Drawing.Color.White
        Me.btnAssignUser.Enabled = False
        Me.btnAssignUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssignUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssignUser.Image = CType(resources.GetObject("btnAssignUser.Image"), System.Drawing.Image)
        Me.btnAssignUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAssignUser.Location = New System.Drawing.Point(8, 32)
        Me.btnAssignUser.Name = "btnAssignUser"
        Me.btnAssignUser.Size = New System.Drawing.Size(112, 32)
        Me.btnAssignUser.TabIndex = 3
        Me.btnAssignUser.Text = "Assign User" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to Alert"
        Me.btnAssignUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAssignUser.UseVisualStyleBackColor = False
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(372, 328)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(554, 4)
        Me.Splitter2.TabIndex = 319
        Me.Splitter2.TabStop = False
        '
        'pUsers
        '
        Me.pUsers.Controls.Add(Me.lviewUsers)
        Me.pUsers.Controls.Add(Me.lblUserAlerts)
        Me.pUsers.Controls.Add(Me.pUserOpts)
        Me.pUsers.Dock = System.Windows.Forms.DockStyle.Top
        Me.pUsers.Location = New System.Drawing.Point(372, 0)
        Me.pUsers.Name = "pUsers"
        Me.pUsers.Size = New System.Drawing.Size(554, 328)
        Me.pUsers.TabIndex = 318
        '
        'lviewUsers
        '
        Me.lviewUsers.BackColor = System.Drawing.Color.MistyRose
        Me.lviewUsers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.uSYSID, Me.uNAME, Me.uALERTCODE, Me.uALERTDESC})
        Me.lviewUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewUsers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewUsers.FullRowSelect = True
        Me.lviewUsers.GridLines = True
        Me.lviewUsers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewUsers.HideSelection = False
        Me.lviewUsers.Location = New System.Drawing.Point(0, 16)
        Me.lviewUsers.MultiSelect = False
        Me.lviewUsers.Name = "lviewUsers"
        Me.lviewUsers.Size = New System.Drawing.Size(432, 312)
        Me.lviewUsers.TabIndex = 317
        Me.lviewUsers.TabStop = False
        Me.lviewUsers.UseCompatibleStateImageBehavior = False
        Me.lviewUsers.View = System.Windows.Forms.View.Details
        '
        'uSYSID
        '
        Me.uSYSID.Text = "SYSID"
        Me.uSYSID.Width = 0
        '
        'uNAME
        '
        Me.uNAME.Text = "Name"
        Me.uNAME.Width = 120
        '
        'uALERTCODE
        '
        Me.uALERTCODE.Text = "Alert Code"
        Me.uALERTCODE.Width = 100
        '
        'uALERTDESC
        '
        Me.uALERTDESC.Text = "Alert Description"
        Me.uALERTDESC.Width = 160
        '
        'lblUserAlerts
        '
        Me.lblUserAlerts.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserAlerts.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUserAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserAlerts.ForeColor = System.Drawing.Color.Navy
        Me.lblUserAlerts.Location = New System.Drawing.Point(0, 0)
        Me.lblUserAlerts.Name = "lblUserAlerts"
        Me.lblUserAlerts.Size = New System.Drawing.Size(432, 16)
        Me.lblUserAlerts.TabIndex = 315
        Me.lblUserAlerts.Text = "Users Set to Receive Selected System Alert"
        Me.lblUserAlerts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pUserOpts
        '
        Me.pUserOpts.Controls.Add(Me.btnRefreshUserAlerts)
        Me.pUserOpts.Controls.Add(Me.btnRemoveUser)
        Me.pUserOpts.Dock = System.Windows.Forms.DockStyle.Right
        Me.pUserOpts.Location = New System.Drawing.Point(432, 0)
        Me.pUserOpts.Name = "pUserOpts"
        Me.pUserOpts.Size = New System.Drawing.Size(122, 328)
        Me.pUserOpts.TabIndex = 318
        '
        'btnRefreshUserAlerts
        '
        Me.btnRefreshUserAlerts.BackColor = System.Drawing.Color.White
        Me.btnRefreshUserAlerts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshUserAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshUserAlerts.Image = CType(resources.GetObject("btnRefreshUserAlerts.Image"), System.Drawing.Image)
        Me.btnRefreshUserAlerts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshUserAlerts.Location = New System.Drawing.Point(8, 72)
        Me.btnRefreshUserAlerts.Name = "btnRefreshUserAlerts"
        Me.btnRefreshUserAlerts.Size = New System.Drawing.Size(112, 34)
        Me.btnRefreshUserAlerts.TabIndex = 136
        Me.btnRefreshUserAlerts.TabStop = False
        Me.btnRefreshUserAlerts.Text = "Refresh List"
        Me.btnRefreshUserAlerts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshUserAlerts.UseVisualStyleBackColor = False
        '
        'btnRemoveUser
        '
        Me.btnRemoveUser.BackColor = System.Drawing.Color.White
        Me.btnRemoveUser.Enabled = False
        Me.btnRemoveUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveUser.Image = CType(resources.GetObject("btnRemoveUser.Image"), System.Drawing.Image)
        Me.btnRemoveUser.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveUser.Location = New System.Drawing.Point(8, 32)
        Me.btnRemoveUser.Name = "btnRemoveUser"
        Me.btnRemoveUser.Size = New System.Drawing.Size(112, 32)
        Me.btnRemoveUser.TabIndex = 3
        Me.btnRemoveUser.Text = "Remove User From Alert"
        Me.btnRemoveUser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveUser.UseVisualStyleBackColor = False
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(368, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 562)
        Me.Splitter1.TabIndex = 314
        Me.Splitter1.TabStop = False
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.lviewSysAlerts)
        Me.pLeft.Controls.Add(Me.lblSysAlerts)
        Me.pLeft.Controls.Add(Me.pLeftOpts)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(368, 562)
        Me.pLeft.TabIndex = 292
        '
        'lviewSysAlerts
        '
        Me.lviewSysAlerts.BackColor = System.Drawing.Color.MistyRose
        Me.lviewSysAlerts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewSysAlerts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.sSYSID, Me.sAlertCode, Me.sAlertDesc})
        Me.lviewSysAlerts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewSysAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewSysAlerts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewSysAlerts.FullRowSelect = True
        Me.lviewSysAlerts.GridLines = True
        Me.lviewSysAlerts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewSysAlerts.HideSelection = False
        Me.lviewSysAlerts.Location = New System.Drawing.Point(0, 16)
        Me.lviewSysAlerts.MultiSelect = False
        Me.lviewSysAlerts.Name = "lviewSysAlerts"
        Me.lviewSysAlerts.Size = New System.Drawing.Size(368, 440)
        Me.lviewSysAlerts.TabIndex = 291
        Me.lviewSysAlerts.TabStop = False
        Me.lviewSysAlerts.UseCompatibleStateImageBehavior = False
        Me.lviewSysAlerts.View = System.Windows.Forms.View.Details
        '
        'sSYSID
        '
        Me.sSYSID.Text = "SYSID"
        Me.sSYSID.Width = 0
        '
        'sAlertCode
        '
        Me.sAlertCode.Text = "Alert Code"
        Me.sAlertCode.Width = 100
        '
        'sAlertDesc
        '
        Me.sAlertDesc.Text = "Alert Description"
        Me.sAlertDesc.Width = 160
        '
        'lblSysAlerts
        '
        Me.lblSysAlerts.BackColor = System.Drawing.SystemColors.Control
        Me.lblSysAlerts.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSysAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSysAlerts.ForeColor = System.Drawing.Color.Navy
        Me.lblSysAlerts.Location = New System.Drawing.Point(0, 0)
        Me.lblSysAlerts.Name = "lblSysAlerts"
        Me.lblSysAlerts.Size = New System.Drawing.Size(368, 16)
        Me.lblSysAlerts.TabIndex = 307
        Me.lblSysAlerts.Text = "System Alerts"
        Me.lblSysAlerts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pLeftOpts
        '
        Me.pLeftOpts.Controls.Add(Me.btnUpdate)
        Me.pLeftOpts.Controls.Add(Me.Label3)
        Me.pLeftOpts.Controls.Add(Me.btnRefreshSysAlerts)
        Me.pLeftOpts.Controls.Add(Me.txtAlertCode)
        Me.pLeftOpts.Controls.Add(Me.btnSaveNew)
        Me.pLeftOpts.Controls.Add(Me.Label2)
        Me.pLeftOpts.Controls.Add(Me.txtAlertDesc)
        Me.pLeftOpts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pLeftOpts.Location = New System.Drawing.Point(0, 456)
        Me.pLeftOpts.Name = "pLeftOpts"
        Me.pLeftOpts.Size = New System.Drawing.Size(368, 106)
        Me.pLeftOpts.TabIndex = 0
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.Location = New System.Drawing.Point(248, 64)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 34)
        Me.btnUpdate.TabIndex = 3
        Me.btnUpdate.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "System Alert"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(40, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 24)
        Me.Label3.TabIndex = 131
        Me.Label3.Text = "Alert Code"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefreshSysAlerts
        '
        Me.btnRefreshSysAlerts.BackColor = System.Drawing.Color.White
        Me.btnRefreshSysAlerts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshSysAlerts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSysAlerts.Image = CType(resources.GetObject("btnRefreshSysAlerts.Image"), System.Drawing.Image)
        Me.btnRefreshSysAlerts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshSysAlerts.Location = New System.Drawing.Point(8, 64)
        Me.btnRefreshSysAlerts.Name = "btnRefreshSysAlerts"
        Me.btnRefreshSysAlerts.Size = New System.Drawing.Size(104, 34)
        Me.btnRefreshSysAlerts.TabIndex = 135
        Me.btnRefreshSysAlerts.TabStop = False
        Me.btnRefreshSysAlerts.Text = "Refresh List"
        Me.btnRefreshSysAlerts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshSysAlerts.UseVisualStyleBackColor = False
        '
        'txtAlertCode
        '
        Me.txtAlertCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtAlertCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlertCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlertCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlertCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAlertCode.Location = New System.Drawing.Point(120, 8)
        Me.txtAlertCode.MaxLength = 50
        Me.txtAlertCode.Name = "txtAlertCode"
        Me.txtAlertCode.Size = New System.Drawing.Size(120, 21)
        Me.txtAlertCode.TabIndex = 0
        '
        'btnSaveNew
        '
        Me.btnSaveNew.BackColor = System.Drawing.Color.White
        Me.btnSaveNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNew.Image = CType(resources.GetObject("btnSaveNew.Image"), System.Drawing.Image)
        Me.btnSaveNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveNew.Location = New System.Drawing.Point(120, 64)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(112, 34)
        Me.btnSaveNew.TabIndex = 2
        Me.btnSaveNew.Text = "Save New System Alert"
        Me.btnSaveNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveNew.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 24)
        Me.Label2.TabIndex = 133
        Me.Label2.Text = "Alert Description"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAlertDesc
        '
        Me.txtAlertDesc.BackColor = System.Drawing.Color.Honeydew
        Me.txtAlertDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAlertDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlertDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlertDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAlertDesc.Location = New System.Drawing.Point(120, 32)
        Me.txtAlertDesc.MaxLength = 50
        Me.txtAlertDesc.Name = "txtAlertDesc"
        Me.txtAlertDesc.Size = New System.Drawing.Size(240, 21)
        Me.txtAlertDesc.TabIndex = 1
        '
        'frmSystemAlerts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSystemAlerts"
        Me.Text = "frmSystemAlerts"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pSystemUsers.ResumeLayout(False)
        Me.pSystemUserOpts.ResumeLayout(False)
        Me.pUsers.ResumeLayout(False)
        Me.pUserOpts.ResumeLayout(False)
        Me.pLeft.ResumeLayout(False)
        Me.pLeftOpts.ResumeLayout(False)
        Me.pLeftOpts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
