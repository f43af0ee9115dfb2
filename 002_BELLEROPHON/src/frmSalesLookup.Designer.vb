<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesLookup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents tcLookups As System.Windows.Forms.TabControl
    Friend WithEvents tpOrderStatus As System.Windows.Forms.TabPage
    Friend WithEvents tpOrderTypes As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lviewOrderStatus As System.Windows.Forms.ListView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents lblSYSID As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents pStatusDetails As System.Windows.Forms.Panel
    Friend WithEvents pTypesLIST As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents tpOrderProgress As System.Windows.Forms.TabPage
    Friend WithEvents p2TypesLIST As System.Windows.Forms.Panel
    Friend WithEvents lviewOrderTypes As System.Windows.Forms.ListView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents p2Details As System.Windows.Forms.Panel
    Friend WithEvents btn2Del As System.Windows.Forms.Button
    Friend WithEvents btn2Update As System.Windows.Forms.Button
    Friend WithEvents btn2Save As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt2Description As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt2Code As System.Windows.Forms.TextBox
    Friend WithEvents lbl2SYSID As System.Windows.Forms.Label
    Friend WithEvents p3ProgressLIST As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents p3Details As System.Windows.Forms.Panel
    Friend WithEvents lbl3Order As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btn3Up As System.Windows.Forms.Button
    Friend WithEvents btn3Down As System.Windows.Forms.Button
    Friend WithEvents btn3Del As System.Windows.Forms.Button
    Friend WithEvents lbl3SYSID As System.Windows.Forms.Label
    Friend WithEvents btn3Update As System.Windows.Forms.Button
    Friend WithEvents btn3Save As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt3Description As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt3Code As System.Windows.Forms.TextBox
    Friend WithEvents lviewOrderProgress As System.Windows.Forms.ListView

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesLookup))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcLookups = New System.Windows.Forms.TabControl
        Me.tpOrderStatus = New System.Windows.Forms.TabPage
        Me.pStatusDetails = New System.Windows.Forms.Panel
        Me.lblOrder = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnUp = New System.Windows.Forms.Button
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.lblSYSID = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.pTypesLIST = New System.Windows.Forms.Panel
        Me.lviewOrderStatus = New System.Windows.Forms.ListView
        Me.Label3 = New System.Windows.Forms.Label
        Me.tpOrderTypes = New System.Windows.Forms.TabPage
        Me.p2Details = New System.Windows.Forms.Panel
        Me.btn2Del = New System.Windows.Forms.Button
        Me.lbl2SYSID = New System.Windows.Forms.Label
        Me.btn2Update = New System.Windows.Forms.Button
        Me.btn2Save = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.txt2Description = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txt2Code = New System.Windows.Forms.TextBox
        Me.p2TypesLIST = New System.Windows.Forms.Panel
        Me.lviewOrderTypes = New System.Windows.Forms.ListView
        Me.Label7 = New System.Windows.Forms.Label
        Me.tpOrderProgress = New System.Windows.Forms.TabPage
        Me.p3Details = New System.Windows.Forms.Panel
        Me.lbl3Order = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btn3Up = New System.Windows.Forms.Button
        Me.btn3Down = New System.Windows.Forms.Button
        Me.btn3Del = New System.Windows.Forms.Button
        Me.lbl3SYSID = New System.Windows.Forms.Label
        Me.btn3Update = New System.Windows.Forms.Button
        Me.btn3Save = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt3Description = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txt3Code = New System.Windows.Forms.TextBox
        Me.p3ProgressLIST = New System.Windows.Forms.Panel
        Me.lviewOrderProgress = New System.Windows.Forms.ListView
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcLookups.SuspendLayout()
        Me.tpOrderStatus.SuspendLayout()
        Me.pStatusDetails.SuspendLayout()
        Me.pTypesLIST.SuspendLayout()
        Me.tpOrderTypes.SuspendLayout()
        Me.p2Details.SuspendLayout()
        Me.p2TypesLIST.SuspendLayout()
        Me.tpOrderProgress.SuspendLayout()
        Me.p3Details.SuspendLayout()
        Me.p3ProgressLIST.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(968, 20)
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
        Me.Label1.Size = New System.Drawing.Size(966, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Lookup Management"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(150, 161, 207)
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(968, 8)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tcLookups)
        Me.pMain.Controls.Add(Me.Label2)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 612)
        Me.pMain.TabIndex = 30
        '
        'tcLookups
        '
        Me.tcLookups.Controls.Add(Me.tpOrderStatus)
        Me.tcLookups.Controls.Add(Me.tpOrderTypes)
        Me.tcLookups.Controls.Add(Me.tpOrderProgress)
        Me.tcLookups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcLookups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcLookups.Location = New System.Drawing.Point(0, 24)
        Me.tcLookups.Multiline = True
        Me.tcLookups.Name = "tcLookups"
        Me.tcLookups.SelectedIndex = 0
        Me.tcLookups.Size = New System.Drawing.Size(966, 586)
        Me.tcLookups.TabIndex = 6
        '
        'tpOrderStatus
        '
        Me.tpOrderStatus.BackColor = System.Drawing.Color.FromArgb(150, 161, 207)
        Me.tpOrderStatus.Controls.Add(Me.pStatusDetails)
        Me.tpOrderStatus.Controls.Add(Me.pTypesLIST)
        Me.tpOrderStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpOrderStatus.ImageIndex = 0
        Me.tpOrderStatus.Location = New System.Drawing.Point(4, 22)
        Me.tpOrderStatus.Name = "tpOrderStatus"
        Me.tpOrderStatus.Size = New System.Drawing.Size(958, 560)
        Me.tpOrderStatus.TabIndex = 0
        Me.tpOrderStatus.Text = "1. Order Status"
        '
        'pStatusDetails
        '
        Me.pStatusDetails.Controls.Add(Me.lblOrder)
        Me.pStatusDetails.Controls.Add(Me.Label14)
        Me.pStatusDetails.Controls.Add(Me.btnUp)
        Me.pStatusDetails.Controls.Add(Me.btnDown)
        Me.pStatusDetails.Controls.Add(Me.btnDel)
        Me.pStatusDetails.Controls.Add(Me.lblSYSID)
        Me.pStatusDetails.Controls.Add(Me.btnUpdate)
        Me.pStatusDetails.Controls.Add(Me.btnSave)
        Me.pStatusDetails.Controls.Add(Me.Label5)
        Me.pStatusDetails.Controls.Add(Me.txtDescription)
        Me.pStatusDetails.Controls.Add(Me.Label4)
        Me.pStatusDetails.Controls.Add(Me.Label6)
        Me.pStatusDetails.Controls.Add(Me.txtCode)
        Me.pStatusDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pStatusDetails.Location = New System.Drawing.Point(288, 0)
        Me.pStatusDetails.Name = "pStatusDetails"
        Me.pStatusDetails.Size = New System.Drawing.Size(670, 168)
        Me.pStatusDetails.TabIndex = 6
        '
        'lblOrder
        '
        Me.lblOrder.BackColor = System.Drawing.Color.MistyRose
        Me.lblOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.ForeColor = System.Drawing.Color.FromArgb(64, 0, 0)
        Me.lblOrder.Location = New System.Drawing.Point(272, 96)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(32, 21)
        Me.lblOrder.TabIndex = 125
        Me.lblOrder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(200, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 24)
        Me.Label14.TabIndex = 124
        Me.Label14.Text = "Order"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUp
        '
        Me.btnUp.BackColor = System.Drawing.Color.White
        Me.btnUp.Enabled = False
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUp.ImageIndex = 2
        Me.btnUp.ImageList = Me.ilSmall
        Me.btnUp.Location = New System.Drawing.Point(8, 32)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(136, 32)
        Me.btnUp.TabIndex = 123
        Me.btnUp.Text = "Move Order Up"
        Me.btnUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUp.UseVisualStyleBackColor = False
        Me.btnUp.Visible = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "")
        Me.ilSmall.Images.SetKeyName(1, "")
        Me.ilSmall.Images.SetKeyName(2, "")
        Me.ilSmall.Images.SetKeyName(3, "")
        '
        'btnDown
        '
        Me.btnDown.BackColor = System.Drawing.Color.White
        Me.btnDown.Enabled = False
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDown.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDown.ImageIndex = 3
        Me.btnDown.ImageList = Me.ilSmall
        Me.btnDown.Location = New System.Drawing.Point(8, 72)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(136, 32)
        Me.btnDown.TabIndex = 122
        Me.btnDown.Text = "Move Order Down"
        Me.btnDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDown.UseVisualStyleBackColor = False
        Me.btnDown.Visible = False
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.Color.White
        Me.btnDel.Enabled = False
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDel.ImageIndex = 1
        Me.btnDel.ImageList = Me.ilSmall
        Me.btnDel.Location = New System.Drawing.Point(8, 128)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(136, 32)
        Me.btnDel.TabIndex = 119
        Me.btnDel.Text = "Delete            Selected Code"
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDel.UseVisualStyleBackColor = False
        Me.btnDel.Visible = False
        '
        'lblSYSID
        '
        Me.lblSYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSYSID.ForeColor = System.Drawing.Color.Navy
        Me.lblSYSID.Location = New System.Drawing.Point(376, 32)
        Me.lblSYSID.Name = "lblSYSID"
        Me.lblSYSID.Size = New System.Drawing.Size(80, 24)
        Me.lblSYSID.TabIndex = 118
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
        Me.btnUpdate.ImageList = Me.ilSmall
        Me.btnUpdate.Location = New System.Drawing.Point(408, 128)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 32)
        Me.btnUpdate.TabIndex = 117
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = False
        Me.btnUpdate.Visible = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 0
        Me.btnSave.ImageList = Me.ilSmall
        Me.btnSave.Location = New System.Drawing.Point(272, 128)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 32)
        Me.btnSave.TabIndex = 116
        Me.btnSave.Text = "Save New"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        Me.btnSave.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(200, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 24)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Description"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.Honeydew
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.Color.FromArgb(0, 64, 0)
        Me.txtDescription.Location = New System.Drawing.Point(272, 64)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(248, 21)
        Me.txtDescription.TabIndex = 114
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(670, 24)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "Details"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(200, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 24)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "Code"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCode
        '
        Me.txtCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.ForeColor = System.Drawing.Color.FromArgb(0, 64, 0)
        Me.txtCode.Location = New System.Drawing.Point(272, 32)
        Me.txtCode.MaxLength = 10
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(96, 21)
        Me.txtCode.TabIndex = 111
        '
        'pTypesLIST
        '
        Me.pTypesLIST.Controls.Add(Me.lviewOrderStatus)
        Me.pTypesLIST.Controls.Add(Me.Label3)
        Me.pTypesLIST.Dock = System.Windows.Forms.DockStyle.Left
        Me.pTypesLIST.Location = New System.Drawing.Point(0, 0)
        Me.pTypesLIST.Name = "pTypesLIST"
        Me.pTypesLIST.Size = New System.Drawing.Size(288, 560)
        Me.pTypesLIST.TabIndex = 5
        '
        'lviewOrderStatus
        '
        Me.lviewOrderStatus.BackColor = System.Drawing.Color.MistyRose
        Me.lviewOrderStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewOrderStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewOrderStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewOrderStatus.ForeColor = System.Drawing.Color.FromArgb(64, 0, 0)
        Me.lviewOrderStatus.FullRowSelect = True
        Me.lviewOrderStatus.GridLines = True
        Me.lviewOrderStatus.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewOrderStatus.HideSelection = False
        Me.lviewOrderStatus.Location = New System.Drawing.Point(0, 24)
        Me.lviewOrderStatus.MultiSelect = False
        Me.lviewOrderStatus.Name = "lviewOrderStatus"
        Me.lviewOrderStatus.Size = New System.Drawing.Size(288, 536)
        Me.lviewOrderStatus.TabIndex = 102
        Me.lviewOrderStatus.TabStop = False
        Me.lviewOrderStatus.UseCompatibleStateImageBehavior = False
        Me.lviewOrderStatus.View = System.Windows.Forms.View.Details
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(288, 24)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Current Status Codes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpOrderTypes
        '
        Me.tpOrderTypes.BackColor = System.Drawing.Color.FromArgb(150, 161, 207)
        Me.tpOrderTypes.Controls.Add(Me.p2Details)
        Me.tpOrderTypes.Controls.Add(Me.p2TypesLIST)
        Me.tpOrderTypes.Location = New System.Drawing.Point(4, 22)
        Me.tpOrderTypes.Name = "tpOrderTypes"
        Me.tpOrderTypes.Size = New System.Drawing.Size(958, 560)
        Me.tpOrderTypes.TabIndex = 1
        Me.tpOrderTypes.Text = "2. Order Types"
        '
        'p2Details
        '
        Me.p2Details.Controls.Add(Me.btn2Del)
        Me.p2Details.Controls.Add(Me.lbl2SYSID)
        Me.p2Details.Controls.Add(Me.btn2Update)
        Me.p2Details.Controls.Add(Me.btn2Save)
        Me.p2Details.Controls.Add(Me.Label11)
        Me.p2Details.Controls.Add(Me.txt2Description)
        Me.p2Details.Controls.Add(Me.Label12)
        Me.p2Details.Controls.Add(Me.Label13)
        Me.p2Details.Controls.Add(Me.txt2Code)
        Me.p2Details.Dock = System.Windows.Forms.DockStyle.Top
        Me.p2Details.Location = New System.Drawing.Point(288, 0)
        Me.p2Details.Name = "p2Details"
        Me.p2Details.Size = New System.Drawing.Size(670, 144)
        Me.p2Details.TabIndex = 7
        '
        'btn2Del
        '
        Me.btn2Del.BackColor = System.Drawing.Color.White
        Me.btn2Del.Enabled = False
        Me.btn2Del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2Del.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn2Del.ImageIndex = 1
        Me.btn2Del.ImageList = Me.ilSmall
        Me.btn2Del.Location = New System.Drawing.Point(8, 96)
        Me.btn2Del.Name = "btn2Del"
        Me.btn2Del.Size = New System.Drawing.Size(136, 32)
        Me.btn2Del.TabIndex = 119
        Me.btn2Del.Text = "Delete            Selected Code"
        Me.btn2Del.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn2Del.UseVisualStyleBackColor = False
        '
        'lbl2SYSID
        '
        Me.lbl2SYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2SYSID.ForeColor = System.Drawing.Color.Navy
        Me.lbl2SYSID.Location = New System.Drawing.Point(376, 32)
        Me.lbl2SYSID.Name = "lbl2SYSID"
        Me.lbl2SYSID.Size = New System.Drawing.Size(80, 24)
        Me.lbl2SYSID.TabIndex = 118
        Me.lbl2SYSID.Text = "SYSID"
        Me.lbl2SYSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl2SYSID.Visible = False
        '
        'btn2Update
        '
        Me.btn2Update.BackColor = System.Drawing.Color.White
        Me.btn2Update.Enabled = False
        Me.btn2Update.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2Update.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2Update.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn2Update.ImageIndex = 0
        Me.btn2Update.ImageList = Me.ilSmall
        Me.btn2Update.Location = New System.Drawing.Point(408, 96)
        Me.btn2Update.Name = "btn2Update"
        Me.btn2Update.Size = New System.Drawing.Size(112, 32)
        Me.btn2Update.TabIndex = 117
        Me.btn2Update.Text = "Update"
        Me.btn2Update.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn2Update.UseVisualStyleBackColor = False
        '
        'btn2Save
        '
        Me.btn2Save.BackColor = System.Drawing.Color.White
        Me.btn2Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2Save.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn2Save.ImageIndex = 0
        Me.btn2Save.ImageList = Me.ilSmall
        Me.btn2Save.Location = New System.Drawing.Point(272, 96)
        Me.btn2Save.Name = "btn2Save"
        Me.btn2Save.Size = New System.Drawing.Size(112, 32)
        Me.btn2Save.TabIndex = 116
        Me.btn2Save.Text = "Save New"
        Me.btn2Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn2Save.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(200, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 24)
        Me.Label11.TabIndex = 115
        Me.Label11.Text = "Description"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt2Description
        '
        Me.txt2Description.BackColor = System.Drawing.Color.Honeydew
        Me.txt2Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2Description.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2Description.ForeColor = System.Drawing.Color.FromArgb(0, 64, 0)
        Me.txt2Description.Location = New System.Drawing.Point(272, 64)
        Me.txt2Description.MaxLength = 50
        Me.txt2Description.Name = "txt2Description"
        Me.txt2Description.Size = New System.Drawing.Size(248, 21)
        Me.txt2Description.TabIndex = 114
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(670, 24)
        Me.Label12.TabIndex = 113
        Me.Label12.Text = "Details"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(200, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 24)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "Code"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt2Code
        '
        Me.txt2Code.BackColor = System.Drawing.Color.Honeydew
        Me.txt2Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt2Code.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2Code.ForeColor = System.Drawing.Color.FromArgb(0, 64, 0)
        Me.txt2Code.Location = New System.Drawing.Point(272, 32)
        Me.txt2Code.MaxLength = 10
        Me.txt2Code.Name = "txt2Code"
        Me.txt2Code.Size = New System.Drawing.Size(96, 21)
        Me.txt2Code.TabIndex = 111
        '
        'p2TypesLIST
        '
        Me.p2TypesLIST.Controls.Add(Me.lviewOrderTypes)
        Me.p2TypesLIST.Controls.Add(Me.Label7)
        Me.p2TypesLIST.Dock = System.Windows.Forms.DockStyle.Left
        Me.p2TypesLIST.Location = New System.Drawing.Point(0, 0)
        Me.p2TypesLIST.Name = "p2TypesLIST"
        Me.p2TypesLIST.Size = New System.Drawing.Size(288, 560)
        Me.p2TypesLIST.TabIndex = 6
        '
        'lviewOrderTypes
        '
        Me.lviewOrderTypes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewOrderTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewOrderTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewOrderTypes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewOrderTypes.ForeColor = System.Drawing.Color.FromArgb(64, 0, 0)
        Me.lviewOrderTypes.FullRowSelect = True
        Me.lviewOrderTypes.GridLines = True
        Me.lviewOrderTypes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewOrderTypes.HideSelection = False
        Me.lviewOrderTypes.Location = New System.Drawing.Point(0, 24)
        Me.lviewOrderTypes.MultiSelect = False
        Me.lviewOrderTypes.Name = "lviewOrderTypes"
        Me.lviewOrderTypes.Size = New System.Drawing.Size(288, 536)
        Me.lviewOrderTypes.TabIndex = 102
        Me.lviewOrderTypes.TabStop = False
        Me.lviewOrderTypes.UseCompatibleStateImageBehavior = False
        Me.lviewOrderTypes.View = System.Windows.Forms.View.Details
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(288, 24)
        Me.Label7.TabIndex = 112
        Me.Label7.Text = "Current Order Types"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpOrderProgress
        '
        Me.tpOrderProgress.BackColor = System.Drawing.Color.FromArgb(150, 161, 207)
        Me.tpOrderProgress.Controls.Add(Me.p3Details)
        Me.tpOrderProgress.Controls.Add(Me.p3ProgressLIST)
        Me.tpOrderProgress.Location = New System.Drawing.Point(4, 22)
        Me.tpOrderProgress.Name = "tpOrderProgress"
        Me.tpOrderProgress.Size = New System.Drawing.Size(958, 560)
        Me.tpOrderProgress.TabIndex = 2
        Me.tpOrderProgress.Text = "3. Order Progress"
        '
        'p3Details
        '
        Me.p3Details.Controls.Add(Me.lbl3Order)
        Me.p3Details.Controls.Add(Me.Label10)
        Me.p3Details.Controls.Add(Me.btn3Up)
        Me.p3Details.Controls.Add(Me.btn3Down)
        Me.p3Details.Controls.Add(Me.btn3Del)
        Me.p3Details.Controls.Add(Me.lbl3SYSID)
        Me.p3Details.Controls.Add(Me.btn3Update)
        Me.p3Details.Controls.Add(Me.btn3Save)
        Me.p3Details.Controls.Add(Me.Label16)
        Me.p3Details.Controls.Add(Me.txt3Description)
        Me.p3Details.Controls.Add(Me.Label17)
        Me.p3Details.Controls.Add(Me.Label18)
        Me.p3Details.Controls.Add(Me.txt3Code)
        Me.p3Details.Dock = System.Windows.Forms.DockStyle.Top
        Me.p3Details.Location = New System.Drawing.Point(288, 0)
        Me.p3Details.Name = "p3Details"
        Me.p3Details.Size = New System.Drawing.Size(670, 168)
        Me.p3Details.TabIndex = 7
        '
        'lbl3Order
        '
        Me.lbl3Order.BackColor = System.Drawing.Color.MistyRose
        Me.lbl3Order.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl3Order.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3Order.ForeColor = System.Drawing.Color.FromArgb(64, 0, 0)
        Me.lbl3Order.Location = New System.Drawing.Point(272, 96)
        Me.lbl3Order.Name = "lbl3Order"
        Me.lbl3Order.Size = New System.Drawing.Size(32, 21)
        Me.lbl3Order.TabIndex = 125
        Me.lbl3Order.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(200, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 24)
        Me.Label10.TabIndex = 124
        Me.Label10.Text = "Order"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn3Up
        '
        Me.btn3Up.BackColor = System.Drawing.Color.White
        Me.btn3Up.Enabled = False
        Me.btn3Up.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3Up.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3Up.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn3Up.ImageIndex = 2
        Me.btn3Up.ImageList = Me.ilSmall
        Me.btn3Up.Location = New System.Drawing.Point(8, 32)
        Me.btn3Up.Name = "btn3Up"
        Me.btn3Up.Size = New System.Drawing.Size(136, 32)
        Me.btn3Up.TabIndex = 123
        Me.btn3Up.Text = "Move Order Up"
        Me.btn3Up.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn3Up.UseVisualStyleBackColor = False
        Me.btn3Up.Visible = False
        '
        'btn3Down
        '
        Me.btn3Down.BackColor = System.Drawing.Color.White
        Me.btn3Down.Enabled = False
        Me.btn3Down.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3Down.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3Down.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn3Down.ImageIndex = 3
        Me.btn3Down.ImageList = Me.ilSmall
        Me.btn3Down.Location = New System.Drawing.Point(8, 72)
        Me.btn3Down.Name = "btn3Down"
        Me.btn3Down.Size = New System.Drawing.Size(136, 32)
        Me.btn3Down.TabIndex = 122
        Me.btn3Down.Text = "Move Order Down"
        Me.btn3Down.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn3Down.UseVisualStyleBackColor = False
        Me.btn3Down.Visible = False
        '
        'btn3Del
        '
        Me.btn3Del.BackColor = System.Drawing.Color.White
        Me.btn3Del.Enabled = False
        Me.btn3Del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3Del.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3Del.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn3Del.ImageIndex = 1
        Me.btn3Del.ImageList = Me.ilSmall
        Me.btn3Del.Location = New System.Drawing.Point(8, 128)
        Me.btn3Del.Name = "btn3Del"
        Me.btn3Del.Size = New System.Drawing.Size(136, 32)
        Me.btn3Del.TabIndex = 119
        Me.btn3Del.Text = "Delete            Selected Code"
        Me.btn3Del.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn3Del.UseVisualStyleBackColor = False
        Me.btn3Del.Visible = False
        '
        'lbl3SYSID
        '
        Me.lbl3SYSID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3SYSID.ForeColor = System.Drawing.Color.Navy
        Me.lbl3SYSID.Location = New System.Drawing.Point(376, 32)
        Me.lbl3SYSID.Name = "lbl3SYSID"
        Me.lbl3SYSID.Size = New System.Drawing.Size(80, 24)
        Me.lbl3SYSID.TabIndex = 118
        Me.lbl3SYSID.Text = "SYSID"
        Me.lbl3SYSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl3SYSID.Visible = False
        '
        'btn3Update
        '
        Me.btn3Update.BackColor = System.Drawing.Color.White
        Me.btn3Update.Enabled = False
        Me.btn3Update.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3Update.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3Update.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn3Update.ImageIndex = 0
        Me.btn3Update.ImageList = Me.ilSmall
        Me.btn3Update.Location = New System.Drawing.Point(408, 128)
        Me.btn3Update.Name = "btn3Update"
        Me.btn3Update.Size = New System.Drawing.Size(112, 32)
        Me.btn3Update.TabIndex = 117
        Me.btn3Update.Text = "Update"
        Me.btn3Update.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn3Update.UseVisualStyleBackColor = False
        Me.btn3Update.Visible = False
        '
        'btn3Save
        '
        Me.btn3Save.BackColor = System.Drawing.Color.White
        Me.btn3Save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3Save.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn3Save.ImageIndex = 0
        Me.btn3Save.ImageList = Me.ilSmall
        Me.btn3Save.Location = New System.Drawing.Point(272, 128)
        Me.btn3Save.Name = "btn3Save"
        Me.btn3Save.Size = New System.Drawing.Size(112, 32)
        Me.btn3Save.TabIndex = 116
        Me.btn3Save.Text = "Save New"
        Me.btn3Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn3Save.UseVisualStyleBackColor = False
        Me.btn3Save.Visible = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(200, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 24)
        Me.Label16.TabIndex = 115
        Me.Label16.Text = "Description"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt3Description
        '
        Me.txt3Description.BackColor = System.Drawing.Color.Honeydew
        Me.txt3Description.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3Description.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3Description.ForeColor = System.Drawing.Color.FromArgb(0, 64, 0)
        Me.txt3Description.Location = New System.Drawing.Point(272, 64)
        Me.txt3Description.MaxLength = 50
        Me.txt3Description.Name = "txt3Description"
        Me.txt3Description.Size = New System.Drawing.Size(248, 21)
        Me.txt3Description.TabIndex = 114
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(670, 24)
        Me.Label17.TabIndex = 113
        Me.Label17.Text = "Details"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(200, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(72, 24)
        Me.Label18.TabIndex = 112
        Me.Label18.Text = "Code"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt3Code
        '
        Me.txt3Code.BackColor = System.Drawing.Color.Honeydew
        Me.txt3Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt3Code.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3Code.ForeColor = System.Drawing.Color.FromArgb(0, 64, 0)
        Me.txt3Code.Location = New System.Drawing.Point(272, 32)
        Me.txt3Code.MaxLength = 10
        Me.txt3Code.Name = "txt3Code"
        Me.txt3Code.Size = New System.Drawing.Size(96, 21)
        Me.txt3Code.TabIndex = 111
        '
        'p3ProgressLIST
        '
        Me.p3ProgressLIST.Controls.Add(Me.lviewOrderProgress)
        Me.p3ProgressLIST.Controls.Add(Me.Label8)
        Me.p3ProgressLIST.Dock = System.Windows.Forms.DockStyle.Left
        Me.p3ProgressLIST.Location = New System.Drawing.Point(0, 0)
        Me.p3ProgressLIST.Name = "p3ProgressLIST"
        Me.p3ProgressLIST.Size = New System.Drawing.Size(288, 560)
        Me.p3ProgressLIST.TabIndex = 6
        '
        'lviewOrderProgress
        '
        Me.lviewOrderProgress.BackColor = System.Drawing.Color.MistyRose
        Me.lviewOrderProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewOrderProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewOrderProgress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewOrderProgress.ForeColor = System.Drawing.Color.FromArgb(64, 0, 0)
        Me.lviewOrderProgress.FullRowSelect = True
        Me.lviewOrderProgress.GridLines = True
        Me.lviewOrderProgress.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewOrderProgress.HideSelection = False
        Me.lviewOrderProgress.Location = New System.Drawing.Point(0, 24)
        Me.lviewOrderProgress.MultiSelect = False
        Me.lviewOrderProgress.Name = "lviewOrderProgress"
        Me.lviewOrderProgress.Size = New System.Drawing.Size(288, 536)
        Me.lviewOrderProgress.TabIndex = 102
        Me.lviewOrderProgress.TabStop = False
        Me.lviewOrderProgress.UseCompatibleStateImageBehavior = False
        Me.lviewOrderProgress.View = System.Windows.Forms.View.Details
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(288, 24)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "Current Progress Codes"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(966, 24)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Select a Tab to Modify Lookup"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSalesLookup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSalesLookup"
        Me.Text = "frmSalesLookup"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcLookups.ResumeLayout(False)
        Me.tpOrderStatus.ResumeLayout(False)
        Me.pStatusDetails.ResumeLayout(False)
        Me.pStatusDetails.PerformLayout()
        Me.pTypesLIST.ResumeLayout(False)
        Me.tpOrderTypes.ResumeLayout(False)
        Me.p2Details.ResumeLayout(False)
        Me.p2Details.PerformLayout()
        Me.p2TypesLIST.ResumeLayout(False)
        Me.tpOrderProgress.ResumeLayout(False)
        Me.p3Details.ResumeLayout(False)
        Me.p3Details.PerformLayout()
        Me.p3ProgressLIST.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
