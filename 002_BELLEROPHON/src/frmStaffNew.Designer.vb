<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStaffNew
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
    Friend WithEvents pbStaffImage As System.Windows.Forms.PictureBox
    Friend WithEvents lNoImage As System.Windows.Forms.Label
    Friend WithEvents btRemoveImage As System.Windows.Forms.Button
    Friend WithEvents btAddImage As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStaffNew))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pDetails = New System.Windows.Forms.Panel
        Me.chkboxSalesManager = New System.Windows.Forms.CheckBox
        Me.chkCustServ = New System.Windows.Forms.CheckBox
        Me.lblSTAFFOUTLETID = New System.Windows.Forms.Label
        Me.pOutlets = New System.Windows.Forms.Panel
        Me.btnSetDefault = New System.Windows.Forms.Button
        Me.btnRemoveOutlet = New System.Windows.Forms.Button
        Me.lviewOutlets = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.lblRetailOutlet = New System.Windows.Forms.Label
        Me.btnAddOutlet = New System.Windows.Forms.Button
        Me.cboxOutlet = New System.Windows.Forms.ComboBox
        Me.chkboxCodeReq = New System.Windows.Forms.CheckBox
        Me.chkEnabled = New System.Windows.Forms.CheckBox
        Me.lNoImage = New System.Windows.Forms.Label
        Me.pbStaffImage = New System.Windows.Forms.PictureBox
        Me.btRemoveImage = New System.Windows.Forms.Button
        Me.btAddImage = New System.Windows.Forms.Button
        Me.lblSYSID = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.cboxCanSell = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboxDept = New System.Windows.Forms.ComboBox
        Me.cboxDivision = New System.Windows.Forms.ComboBox
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnSaveNew = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRole = New System.Windows.Forms.TextBox
        Me.txtSurname = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtForename = New System.Windows.Forms.TextBox
        Me.pUsers = New System.Windows.Forms.Panel
        Me.lviewUsers = New System.Windows.Forms.ListView
        Me.pFindName = New System.Windows.Forms.Panel
        Me.txtFindName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.lblUsers = New System.Windows.Forms.Label
        Me.xtcStaffNew = New DevExpress.XtraTab.XtraTabControl
        Me.xtpStaff = New DevExpress.XtraTab.XtraTabPage
        Me.xtpJobRoles = New DevExpress.XtraTab.XtraTabPage
        Me.xtpCustRole = New DevExpress.XtraTab.XtraTabPage
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pDetails.SuspendLayout()
        Me.pOutlets.SuspendLayout()
        CType(Me.pbStaffImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUsers.SuspendLayout()
        Me.pFindName.SuspendLayout()
        CType(Me.xtcStaffNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcStaffNew.SuspendLayout()
        Me.xtpStaff.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTop.Controls.Add(Me.Label1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(976, 20)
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
        Me.Label1.Size = New System.Drawing.Size(974, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "New/Amend Staff Member"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(976, 4)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pDetails)
        Me.pMain.Controls.Add(Me.pUsers)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 0)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(967, 561)
        Me.pMain.TabIndex = 30
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(384, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 559)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'pDetails
        '
        Me.pDetails.Controls.Add(Me.chkboxSalesManager)
        Me.pDetails.Controls.Add(Me.chkCustServ)
        Me.pDetails.Controls.Add(Me.lblSTAFFOUTLETID)
        Me.pDetails.Controls.Add(Me.pOutlets)
        Me.pDetails.Controls.Add(Me.chkEnabled)
        Me.pDetails.Controls.Add(Me.lNoImage)
        Me.pDetails.Controls.Add(Me.pbStaffImage)
        Me.pDetails.Controls.Add(Me.btRemoveImage)
        Me.pDetails.Controls.Add(Me.btAddImage)
        Me.pDetails.Controls.Add(Me.lblSYSID)
        Me.pDetails.Controls.Add(Me.btnClear)
        Me.pDetails.Controls.Add(Me.cboxCanSell)
        Me.pDetails.Controls.Add(Me.Label8)
        Me.pDetails.Controls.Add(Me.Label7)
        Me.pDetails.Controls.Add(Me.cboxDept)
        Me.pDetails.Controls.Add(Me.cboxDivision)
        Me.pDetails.Controls.Add(Me.btnUpdate)
        Me.pDetails.Controls.Add(Me.btnSaveNew)
        Me.pDetails.Controls.Add(Me.Label6)
        Me.pDetails.Controls.Add(Me.txtEmail)
        Me.pDetails.Controls.Add(Me.Label5)
        Me.pDetails.Controls.Add(Me.Label4)
        Me.pDetails.Controls.Add(Me.Label3)
        Me.pDetails.Controls.Add(Me.txtRole)
        Me.pDetails.Controls.Add(Me.txtSurname)
        Me.pDetails.Controls.Add(Me.Label2)
        Me.pDetails.Controls.Add(Me.Label16)
        Me.pDetails.Controls.Add(Me.txtForename)
        Me.pDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pDetails.Location = New System.Drawing.Point(384, 0)
        Me.pDetails.Name = "pDetails"
        Me.pDetails.Size = New System.Drawing.Size(581, 559)
        Me.pDetails.TabIndex = 1
        '
        'chkboxSalesManager
        '
        Me.chkboxSalesManager.AutoSize = True
        Me.chkboxSalesManager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxSalesManager.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxSalesManager.ForeColor = System.Drawing.Color.Navy
        Me.chkboxSalesManager.Location = New System.Drawing.Point(199, 80)
        Me.chkboxSalesManager.Name = "chkboxSalesManager"
        Me.chkboxSalesManager.Size = New System.Drawing.Size(106, 17)
        Me.chkboxSalesManager.TabIndex = 325
        Me.chkboxSalesManager.Text = "Sales Manager"
        Me.chkboxSalesManager.UseVisualStyleBackColor = True
        '
        'chkCustServ
        '
        Me.chkCustServ.AutoSize = True
        Me.chkCustServ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkCustServ.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCustServ.ForeColor = System.Drawing.Color.Navy
        Me.chkCustServ.Location = New System.Drawing.Point(199, 103)
        Me.chkCustServ.Name = "chkCustServ"
        Me.chkCustServ.Size = New System.Drawing.Size(152, 17)
        Me.chkCustServ.TabIndex = 324
        Me.chkCustServ.Text = "Customer Service User"
        Me.chkCustServ.UseVisualStyleBackColor = True
        '
        'lblSTAFFOUTLETID
        '
        Me.lblSTAFFOUTLETID.Location = New System.Drawing.Point(456, 376)
        Me.lblSTAFFOUTLETID.Name = "lblSTAFFOUTLETID"
        Me.lblSTAFFOUTLETID.Size = New System.Drawing.Size(120, 16)
        Me.lblSTAFFOUTLETID.TabIndex = 323
        Me.lblSTAFFOUTLETID.Text = "0"
        Me.lblSTAFFOUTLETID.Visible = False
        '
        'pOutlets
        '
        Me.pOutlets.Controls.Add(Me.btnSetDefault)
        Me.pOutlets.Controls.Add(Me.btnRemoveOutlet)
        Me.pOutlets.Controls.Add(Me.lviewOutlets)
        Me.pOutlets.Controls.Add(Me.lblRetailOutlet)
        Me.pOutlets.Controls.Add(Me.btnAddOutlet)
        Me.pOutlets.Controls.Add(Me.cboxOutlet)
        Me.pOutlets.Controls.Add(Me.chkboxCodeReq)
        Me.pOutlets.Location = New System.Drawing.Point(104, 232)
        Me.pOutlets.Name = "pOutlets"
        Me.pOutlets.Size = New System.Drawing.Size(472, 136)
        Me.pOutlets.TabIndex = 322
        Me.pOutlets.Visible = False
        '
        'btnSetDefault
        '
        Me.btnSetDefault.BackColor = System.Drawing.Color.White
        Me.btnSetDefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetDefault.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetDefault.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetDefault.ImageIndex = 2
        Me.btnSetDefault.Location = New System.Drawing.Point(80, 112)
        Me.btnSetDefault.Name = "btnSetDefault"
        Me.btnSetDefault.Size = New System.Drawing.Size(96, 24)
        Me.btnSetDefault.TabIndex = 322
        Me.btnSetDefault.TabStop = False
        Me.btnSetDefault.Text = "Set as Default"
        Me.btnSetDefault.UseVisualStyleBackColor = False
        '
        'btnRemoveOutlet
        '
        Me.btnRemoveOutlet.BackColor = System.Drawing.Color.White
        Me.btnRemoveOutlet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveOutlet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveOutlet.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveOutlet.ImageIndex = 2
        Me.btnRemoveOutlet.Location = New System.Drawing.Point(80, 80)
        Me.btnRemoveOutlet.Name = "btnRemoveOutlet"
        Me.btnRemoveOutlet.Size = New System.Drawing.Size(96, 24)
        Me.btnRemoveOutlet.TabIndex = 321
        Me.btnRemoveOutlet.TabStop = False
        Me.btnRemoveOutlet.Text = "Remove"
        Me.btnRemoveOutlet.UseVisualStyleBackColor = False
        '
        'lviewOutlets
        '
        Me.lviewOutlets.BackColor = System.Drawing.Color.MistyRose
        Me.lviewOutlets.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewOutlets.CheckBoxes = True
        Me.lviewOutlets.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lviewOutlets.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewOutlets.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewOutlets.FullRowSelect = True
        Me.lviewOutlets.GridLines = True
        Me.lviewOutlets.HideSelection = False
        Me.lviewOutlets.Location = New System.Drawing.Point(192, 8)
        Me.lviewOutlets.MultiSelect = False
        Me.lviewOutlets.Name = "lviewOutlets"
        Me.lviewOutlets.Size = New System.Drawing.Size(280, 128)
        Me.lviewOutlets.TabIndex = 318
        Me.lviewOutlets.TabStop = False
        Me.lviewOutlets.UseCompatibleStateImageBehavior = False
        Me.lviewOutlets.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Sales Outlet"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Code Req"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Default"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "STAFFOUTID"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "OUTLETID"
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "SYSID"
        Me.ColumnHeader4.Width = 0
        '
        'lblRetailOutlet
        '
        Me.lblRetailOutlet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetailOutlet.ForeColor = System.Drawing.Color.Navy
        Me.lblRetailOutlet.Location = New System.Drawing.Point(0, 8)
        Me.lblRetailOutlet.Name = "lblRetailOutlet"
        Me.lblRetailOutlet.Size = New System.Drawing.Size(104, 16)
        Me.lblRetailOutlet.TabIndex = 112
        Me.lblRetailOutlet.Text = "Sales Outlet"
        Me.lblRetailOutlet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAddOutlet
        '
        Me.btnAddOutlet.BackColor = System.Drawing.Color.White
        Me.btnAddOutlet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddOutlet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddOutlet.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddOutlet.ImageIndex = 2
        Me.btnAddOutlet.Location = New System.Drawing.Point(80, 48)
        Me.btnAddOutlet.Name = "btnAddOutlet"
        Me.btnAddOutlet.Size = New System.Drawing.Size(96, 24)
        Me.btnAddOutlet.TabIndex = 320
        Me.btnAddOutlet.TabStop = False
        Me.btnAddOutlet.Text = "Add"
        Me.btnAddOutlet.UseVisualStyleBackColor = False
        '
        'cboxOutlet
        '
        Me.cboxOutlet.BackColor = System.Drawing.Color.Honeydew
        Me.cboxOutlet.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxOutlet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxOutlet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxOutlet.Location = New System.Drawing.Point(0, 24)
        Me.cboxOutlet.MaxLength = 40
        Me.cboxOutlet.Name = "cboxOutlet"
        Me.cboxOutlet.Size = New System.Drawing.Size(176, 21)
        Me.cboxOutlet.TabIndex = 113
        '
        'chkboxCodeReq
        '
        Me.chkboxCodeReq.AutoSize = True
        Me.chkboxCodeReq.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxCodeReq.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxCodeReq.ForeColor = System.Drawing.Color.Navy
        Me.chkboxCodeReq.Location = New System.Drawing.Point(0, 48)
        Me.chkboxCodeReq.Name = "chkboxCodeReq"
        Me.chkboxCodeReq.Size = New System.Drawing.Size(76, 17)
        Me.chkboxCodeReq.TabIndex = 319
        Me.chkboxCodeReq.Text = "Code Req"
        Me.chkboxCodeReq.UseVisualStyleBackColor = True
        '
        'chkEnabled
        '
        Me.chkEnabled.Checked = True
        Me.chkEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkEnabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnabled.ForeColor = System.Drawing.Color.Navy
        Me.chkEnabled.Location = New System.Drawing.Point(199, 24)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.Size = New System.Drawing.Size(225, 56)
        Me.chkEnabled.TabIndex = 317
        Me.chkEnabled.Text = "Staff Member Enabled (This only stops the person from being displayed in lists in " & _
            "certain screens)"
        Me.chkEnabled.UseVisualStyleBackColor = True
        '
        'lNoImage
        '
        Me.lNoImage.BackColor = System.Drawing.Color.White
        Me.lNoImage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lNoImage.ForeColor = System.Drawing.Color.DimGray
        Me.lNoImage.Location = New System.Drawing.Point(432, 64)
        Me.lNoImage.Name = "lNoImage"
        Me.lNoImage.Size = New System.Drawing.Size(136, 32)
        Me.lNoImage.TabIndex = 314
        Me.lNoImage.Text = "No Image Available"
        Me.lNoImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lNoImage.Visible = False
        '
        'pbStaffImage
        '
        Me.pbStaffImage.BackColor = System.Drawing.Color.White
        Me.pbStaffImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbStaffImage.InitialImage = Nothing
        Me.pbStaffImage.Location = New System.Drawing.Point(424, 16)
        Me.pbStaffImage.Name = "pbStaffImage"
        Me.pbStaffImage.Size = New System.Drawing.Size(150, 138)
        Me.pbStaffImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbStaffImage.TabIndex = 313
        Me.pbStaffImage.TabStop = False
        '
        'btRemoveImage
        '
        Me.btRemoveImage.BackColor = System.Drawing.Color.White
        Me.btRemoveImage.Enabled = False
        Me.btRemoveImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveImage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveImage.Location = New System.Drawing.Point(424, 200)
        Me.btRemoveImage.Name = "btRemoveImage"
        Me.btRemoveImage.Size = New System.Drawing.Size(152, 32)
        Me.btRemoveImage.TabIndex = 316
        Me.btRemoveImage.TabStop = False
        Me.btRemoveImage.Text = "Remove Image"
        Me.btRemoveImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveImage.UseVisualStyleBackColor = False
        '
        'btAddImage
        '
        Me.btAddImage.BackColor = System.Drawing.Color.White
        Me.btAddImage.Enabled = False
        Me.btAddImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddImage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddImage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddImage.Location = New System.Drawing.Point(424, 160)
        Me.btAddImage.Name = "btAddImage"
        Me.btAddImage.Size = New System.Drawing.Size(152, 32)
        Me.btAddImage.TabIndex = 315
        Me.btAddImage.TabStop = False
        Me.btAddImage.Text = "Add/Change Image..."
        Me.btAddImage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddImage.UseVisualStyleBackColor = False
        '
        'lblSYSID
        '
        Me.lblSYSID.Location = New System.Drawing.Point(16, 352)
        Me.lblSYSID.Name = "lblSYSID"
        Me.lblSYSID.Size = New System.Drawing.Size(120, 16)
        Me.lblSYSID.TabIndex = 111
        Me.lblSYSID.Text = "SYSID"
        Me.lblSYSID.Visible = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.White
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClear.ImageList = Me.ilSmall
        Me.btnClear.Location = New System.Drawing.Point(296, 384)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(128, 32)
        Me.btnClear.TabIndex = 110
        Me.btnClear.TabStop = False
        Me.btnClear.Text = "Clear All Details"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "")
        Me.ilSmall.Images.SetKeyName(1, "")
        Me.ilSmall.Images.SetKeyName(2, "")
        '
        'cboxCanSell
        '
        Me.cboxCanSell.BackColor = System.Drawing.Color.Honeydew
        Me.cboxCanSell.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxCanSell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxCanSell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxCanSell.Items.AddRange(New Object() {"YES", "NO"})
        Me.cboxCanSell.Location = New System.Drawing.Point(24, 256)
        Me.cboxCanSell.MaxLength = 40
        Me.cboxCanSell.Name = "cboxCanSell"
        Me.cboxCanSell.Size = New System.Drawing.Size(64, 21)
        Me.cboxCanSell.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(24, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "Can Sell?"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(581, 16)
        Me.Label7.TabIndex = 108
        Me.Label7.Text = "Staff Member Details"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboxDept
        '
        Me.cboxDept.BackColor = System.Drawing.Color.Honeydew
        Me.cboxDept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxDept.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxDept.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxDept.Location = New System.Drawing.Point(208, 160)
        Me.cboxDept.MaxLength = 40
        Me.cboxDept.Name = "cboxDept"
        Me.cboxDept.Size = New System.Drawing.Size(168, 21)
        Me.cboxDept.TabIndex = 4
        '
        'cboxDivision
        '
        Me.cboxDivision.BackColor = System.Drawing.Color.Honeydew
        Me.cboxDivision.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxDivision.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxDivision.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxDivision.Location = New System.Drawing.Point(24, 160)
        Me.cboxDivision.MaxLength = 40
        Me.cboxDivision.Name = "cboxDivision"
        Me.cboxDivision.Size = New System.Drawing.Size(168, 21)
        Me.cboxDivision.TabIndex = 3
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdate.ImageIndex = 1
        Me.btnUpdate.ImageList = Me.ilSmall
        Me.btnUpdate.Location = New System.Drawing.Point(160, 384)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(128, 32)
        Me.btnUpdate.TabIndex = 8
        Me.btnUpdate.TabStop = False
        Me.btnUpdate.Text = "Update" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Staff Member"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'btnSaveNew
        '
        Me.btnSaveNew.BackColor = System.Drawing.Color.White
        Me.btnSaveNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveNew.ImageIndex = 1
        Me.btnSaveNew.ImageList = Me.ilSmall
        Me.btnSaveNew.Location = New System.Drawing.Point(24, 384)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(128, 32)
        Me.btnSaveNew.TabIndex = 7
        Me.btnSaveNew.TabStop = False
        Me.btnSaveNew.Text = "Save New" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Staff Member"
        Me.btnSaveNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveNew.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(24, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "Email Address"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.Honeydew
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtEmail.Location = New System.Drawing.Point(24, 200)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(288, 21)
        Me.txtEmail.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(208, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Department"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(24, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Division"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(24, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "Job Title"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRole
        '
        Me.txtRole.BackColor = System.Drawing.Color.Honeydew
        Me.txtRole.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRole.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRole.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRole.Location = New System.Drawing.Point(24, 120)
        Me.txtRole.MaxLength = 50
        Me.txtRole.Name = "txtRole"
        Me.txtRole.Size = New System.Drawing.Size(156, 21)
        Me.txtRole.TabIndex = 2
        '
        'txtSurname
        '
        Me.txtSurname.BackColor = System.Drawing.Color.Honeydew
        Me.txtSurname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSurname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSurname.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSurname.Location = New System.Drawing.Point(24, 80)
        Me.txtSurname.MaxLength = 50
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(156, 21)
        Me.txtSurname.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(24, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "Surname"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(24, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 16)
        Me.Label16.TabIndex = 80
        Me.Label16.Text = "Forename"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtForename
        '
        Me.txtForename.BackColor = System.Drawing.Color.Honeydew
        Me.txtForename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtForename.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForename.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtForename.Location = New System.Drawing.Point(24, 40)
        Me.txtForename.MaxLength = 50
        Me.txtForename.Name = "txtForename"
        Me.txtForename.Size = New System.Drawing.Size(156, 21)
        Me.txtForename.TabIndex = 0
        '
        'pUsers
        '
        Me.pUsers.Controls.Add(Me.lviewUsers)
        Me.pUsers.Controls.Add(Me.pFindName)
        Me.pUsers.Controls.Add(Me.btnRefresh)
        Me.pUsers.Controls.Add(Me.lblUsers)
        Me.pUsers.Dock = System.Windows.Forms.DockStyle.Left
        Me.pUsers.Location = New System.Drawing.Point(0, 0)
        Me.pUsers.Name = "pUsers"
        Me.pUsers.Size = New System.Drawing.Size(384, 559)
        Me.pUsers.TabIndex = 0
        '
        'lviewUsers
        '
        Me.lviewUsers.BackColor = System.Drawing.Color.MistyRose
        Me.lviewUsers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewUsers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewUsers.FullRowSelect = True
        Me.lviewUsers.GridLines = True
        Me.lviewUsers.HideSelection = False
        Me.lviewUsers.Location = New System.Drawing.Point(0, 48)
        Me.lviewUsers.MultiSelect = False
        Me.lviewUsers.Name = "lviewUsers"
        Me.lviewUsers.Size = New System.Drawing.Size(384, 479)
        Me.lviewUsers.TabIndex = 103
        Me.lviewUsers.TabStop = False
        Me.lviewUsers.UseCompatibleStateImageBehavior = False
        Me.lviewUsers.View = System.Windows.Forms.View.Details
        '
        'pFindName
        '
        Me.pFindName.Controls.Add(Me.txtFindName)
        Me.pFindName.Controls.Add(Me.Label9)
        Me.pFindName.Dock = System.Windows.Forms.DockStyle.Top
        Me.pFindName.Location = New System.Drawing.Point(0, 16)
        Me.pFindName.Name = "pFindName"
        Me.pFindName.Size = New System.Drawing.Size(384, 32)
        Me.pFindName.TabIndex = 144
        '
        'txtFindName
        '
        Me.txtFindName.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindName.Location = New System.Drawing.Point(80, 6)
        Me.txtFindName.MaxLength = 50
        Me.txtFindName.Name = "txtFindName"
        Me.txtFindName.Size = New System.Drawing.Size(288, 21)
        Me.txtFindName.TabIndex = 142
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 143
        Me.Label9.Text = "Find Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.ImageIndex = 0
        Me.btnRefresh.ImageList = Me.ilSmall
        Me.btnRefresh.Location = New System.Drawing.Point(0, 527)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(384, 32)
        Me.btnRefresh.TabIndex = 141
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'lblUsers
        '
        Me.lblUsers.BackColor = System.Drawing.SystemColors.Control
        Me.lblUsers.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsers.ForeColor = System.Drawing.Color.Navy
        Me.lblUsers.Location = New System.Drawing.Point(0, 0)
        Me.lblUsers.Name = "lblUsers"
        Me.lblUsers.Size = New System.Drawing.Size(384, 16)
        Me.lblUsers.TabIndex = 104
        Me.lblUsers.Text = "Existing Staff Members"
        Me.lblUsers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'xtcStaffNew
        '
        Me.xtcStaffNew.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcStaffNew.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcStaffNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcStaffNew.Location = New System.Drawing.Point(0, 24)
        Me.xtcStaffNew.Name = "xtcStaffNew"
        Me.xtcStaffNew.SelectedTabPage = Me.xtpStaff
        Me.xtcStaffNew.Size = New System.Drawing.Size(976, 592)
        Me.xtcStaffNew.TabIndex = 31
        Me.xtcStaffNew.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpStaff, Me.xtpJobRoles, Me.xtpCustRole})
        '
        'xtpStaff
        '
        Me.xtpStaff.Controls.Add(Me.pMain)
        Me.xtpStaff.Name = "xtpStaff"
        Me.xtpStaff.Size = New System.Drawing.Size(967, 561)
        Me.xtpStaff.Text = "Staff Details"
        '
        'xtpJobRoles
        '
        Me.xtpJobRoles.Name = "xtpJobRoles"
        Me.xtpJobRoles.Size = New System.Drawing.Size(967, 561)
        Me.xtpJobRoles.Text = "Job Roles"
        '
        'xtpCustRole
        '
        Me.xtpCustRole.Name = "xtpCustRole"
        Me.xtpCustRole.Size = New System.Drawing.Size(967, 561)
        Me.xtpCustRole.Text = "Customer Roles"
        '
        'frmStaffNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(976, 616)
        Me.Controls.Add(Me.xtcStaffNew)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStaffNew"
        Me.Text = "frmStaffNew"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pDetails.ResumeLayout(False)
        Me.pDetails.PerformLayout()
        Me.pOutlets.ResumeLayout(False)
        Me.pOutlets.PerformLayout()
        CType(Me.pbStaffImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUsers.ResumeLayout(False)
        Me.pFindName.ResumeLayout(False)
        Me.pFindName.PerformLayout()
        CType(Me.xtcStaffNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcStaffNew.ResumeLayout(False)
        Me.xtpStaff.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pUsers As System.Windows.Forms.Panel
    Friend WithEvents pDetails As System.Windows.Forms.Panel
    Friend WithEvents lblUsers As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents lviewUsers As System.Windows.Forms.ListView
    Friend WithEvents txtForename As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtRole As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSaveNew As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents cboxDivision As System.Windows.Forms.ComboBox
    Friend WithEvents cboxDept As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboxCanSell As System.Windows.Forms.ComboBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblSYSID As System.Windows.Forms.Label
    Friend WithEvents cboxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents lblRetailOutlet As System.Windows.Forms.Label
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents lviewOutlets As System.Windows.Forms.ListView
    Friend WithEvents chkboxCodeReq As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnAddOutlet As System.Windows.Forms.Button
    Friend WithEvents btnRemoveOutlet As System.Windows.Forms.Button
    Friend WithEvents pOutlets As System.Windows.Forms.Panel
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pFindName As System.Windows.Forms.Panel
    Friend WithEvents txtFindName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSetDefault As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblSTAFFOUTLETID As System.Windows.Forms.Label
    Friend WithEvents chkCustServ As System.Windows.Forms.CheckBox
    Friend WithEvents xtcStaffNew As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpStaff As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpJobRoles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents chkboxSalesManager As System.Windows.Forms.CheckBox
    Friend WithEvents xtpCustRole As DevExpress.XtraTab.XtraTabPage
End Class
