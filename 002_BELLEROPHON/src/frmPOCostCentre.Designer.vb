<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOCostCentre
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
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lblUserCodes As System.Windows.Forms.Label
    Private WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents pCostCentres As System.Windows.Forms.Panel
    Friend WithEvents btnRefCostCentres As System.Windows.Forms.Button
    Friend WithEvents lvCostCentres As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pAccCodes As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lvAccCodes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Private WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCostDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnUpdateCost As System.Windows.Forms.Button
    Friend WithEvents btnAddNewCost As System.Windows.Forms.Button
    Friend WithEvents txtCostCode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnAssignCostCode As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnAssignAccCode As System.Windows.Forms.Button
    Friend WithEvents txtAccDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnUpdateAcc As System.Windows.Forms.Button
    Friend WithEvents btnAddNewAcc As System.Windows.Forms.Button
    Friend WithEvents txtAccCode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnRefAccCodes As System.Windows.Forms.Button
    Friend WithEvents pUserCodes As System.Windows.Forms.Panel
    Friend WithEvents pUserAccCodes As System.Windows.Forms.Panel
    Friend WithEvents lvUserAccCodes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDelUserAccCodes As System.Windows.Forms.Button
    Friend WithEvents lvUserCostCodes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDelUserCostCodes As System.Windows.Forms.Button
    Private WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents cmsTickAll As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TickAllItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnTickAllItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRefresh As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents lviewStaffList As System.Windows.Forms.ListView
    Friend WithEvents pStaffDetails As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ilistSmall As System.Windows.Forms.ImageList
    Friend WithEvents pMaint As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPOCostCentre))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.pUserAccCodes = New System.Windows.Forms.Panel
        Me.lvUserAccCodes = New System.Windows.Forms.ListView
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.cmsTickAll = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TickAllItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDelUserAccCodes = New System.Windows.Forms.Button
        Me.ilistSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.pUserCodes = New System.Windows.Forms.Panel
        Me.lvUserCostCodes = New System.Windows.Forms.ListView
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.btnDelUserCostCodes = New System.Windows.Forms.Button
        Me.lblUserCodes = New System.Windows.Forms.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pMaint = New System.Windows.Forms.Panel
        Me.pAccCodes = New System.Windows.Forms.Panel
        Me.lvAccCodes = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnAssignAccCode = New System.Windows.Forms.Button
        Me.txtAccDesc = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnUpdateAcc = New System.Windows.Forms.Button
        Me.btnAddNewAcc = New System.Windows.Forms.Button
        Me.txtAccCode = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnRefAccCodes = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.pCostCentres = New System.Windows.Forms.Panel
        Me.lvCostCentres = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnAssignCostCode = New System.Windows.Forms.Button
        Me.txtCostDesc = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnUpdateCost = New System.Windows.Forms.Button
        Me.btnAddNewCost = New System.Windows.Forms.Button
        Me.txtCostCode = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnRefCostCentres = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pStaffDetails = New System.Windows.Forms.Panel
        Me.lviewStaffList = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pUserAccCodes.SuspendLayout()
        Me.cmsTickAll.SuspendLayout()
        Me.pUserCodes.SuspendLayout()
        Me.pMaint.SuspendLayout()
        Me.pAccCodes.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pCostCentres.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pStaffDetails.SuspendLayout()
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
        Me.Label1.Text = "Cost Centres"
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
        Me.pMain.Controls.Add(Me.Splitter5)
        Me.pMain.Controls.Add(Me.pUserAccCodes)
        Me.pMain.Controls.Add(Me.pUserCodes)
        Me.pMain.Controls.Add(Me.lblUserCodes)
        Me.pMain.Controls.Add(Me.Splitter2)
        Me.pMain.Controls.Add(Me.pMaint)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pStaffDetails)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'Splitter5
        '
        Me.Splitter5.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter5.Location = New System.Drawing.Point(620, 16)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(4, 268)
        Me.Splitter5.TabIndex = 122
        Me.Splitter5.TabStop = False
        '
        'pUserAccCodes
        '
        Me.pUserAccCodes.Controls.Add(Me.lvUserAccCodes)
        Me.pUserAccCodes.Controls.Add(Me.btnDelUserAccCodes)
        Me.pUserAccCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pUserAccCodes.Location = New System.Drawing.Point(620, 16)
        Me.pUserAccCodes.Name = "pUserAccCodes"
        Me.pUserAccCodes.Size = New System.Drawing.Size(306, 268)
        Me.pUserAccCodes.TabIndex = 121
        '
        'lvUserAccCodes
        '
        Me.lvUserAccCodes.BackColor = System.Drawing.Color.MistyRose
        Me.lvUserAccCodes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvUserAccCodes.CheckBoxes = True
        Me.lvUserAccCodes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19})
        Me.lvUserAccCodes.ContextMenuStrip = Me.cmsTickAll
        Me.lvUserAccCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvUserAccCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvUserAccCodes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvUserAccCodes.FullRowSelect = True
        Me.lvUserAccCodes.GridLines = True
        Me.lvUserAccCodes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvUserAccCodes.HideSelection = False
        Me.lvUserAccCodes.Location = New System.Drawing.Point(0, 0)
        Me.lvUserAccCodes.MultiSelect = False
        Me.lvUserAccCodes.Name = "lvUserAccCodes"
        Me.lvUserAccCodes.Size = New System.Drawing.Size(306, 242)
        Me.lvUserAccCodes.TabIndex = 197
        Me.lvUserAccCodes.TabStop = False
        Me.lvUserAccCodes.UseCompatibleStateImageBehavior = False
        Me.lvUserAccCodes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Code"
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Description"
        Me.ColumnHeader18.Width = 160
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "SYSID"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmsTickAll
        '
        Me.cmsTickAll.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TickAllItemsToolStripMenuItem, Me.UnTickAllItemsToolStripMenuItem})
        Me.cmsTickAll.Name = "cmsTickAll"
        Me.cmsTickAll.Size = New System.Drawing.Size(166, 48)
        '
        'TickAllItemsToolStripMenuItem
        '
        Me.TickAllItemsToolStripMenuItem.Name = "TickAllItemsToolStripMenuItem"
        Me.TickAllItemsToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TickAllItemsToolStripMenuItem.Text = "Tick All Items"
        '
        'UnTickAllItemsToolStripMenuItem
        '
        Me.UnTickAllItemsToolStripMenuItem.Name = "UnTickAllItemsToolStripMenuItem"
        Me.UnTickAllItemsToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.UnTickAllItemsToolStripMenuItem.Text = "Un-Tick All Items"
        '
        'btnDelUserAccCodes
        '
        Me.btnDelUserAccCodes.BackColor = System.Drawing.Color.White
        Me.btnDelUserAccCodes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelUserAccCodes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelUserAccCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelUserAccCodes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelUserAccCodes.ImageIndex = 2
        Me.btnDelUserAccCodes.ImageList = Me.ilistSmall
        Me.btnDelUserAccCodes.Location = New System.Drawing.Point(0, 242)
        Me.btnDelUserAccCodes.Name = "btnDelUserAccCodes"
        Me.btnDelUserAccCodes.Size = New System.Drawing.Size(306, 26)
        Me.btnDelUserAccCodes.TabIndex = 199
        Me.btnDelUserAccCodes.TabStop = False
        Me.btnDelUserAccCodes.Text = "Remove Ticked Codes from User"
        Me.btnDelUserAccCodes.UseVisualStyleBackColor = False
        '
        'ilistSmall
        '
        Me.ilistSmall.ImageStream = CType(resources.GetObject("ilistSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilistSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilistSmall.Images.SetKeyName(0, "")
        Me.ilistSmall.Images.SetKeyName(1, "")
        Me.ilistSmall.Images.SetKeyName(2, "")
        '
        'pUserCodes
        '
        Me.pUserCodes.Controls.Add(Me.lvUserCostCodes)
        Me.pUserCodes.Controls.Add(Me.btnDelUserCostCodes)
        Me.pUserCodes.Dock = System.Windows.Forms.DockStyle.Left
        Me.pUserCodes.Location = New System.Drawing.Point(308, 16)
        Me.pUserCodes.Name = "pUserCodes"
        Me.pUserCodes.Size = New System.Drawing.Size(312, 268)
        Me.pUserCodes.TabIndex = 120
        '
        'lvUserCostCodes
        '
        Me.lvUserCostCodes.BackColor = System.Drawing.Color.MistyRose
        Me.lvUserCostCodes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvUserCostCodes.CheckBoxes = True
        Me.lvUserCostCodes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16})
        Me.lvUserCostCodes.ContextMenuStrip = Me.cmsTickAll
        Me.lvUserCostCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvUserCostCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvUserCostCodes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvUserCostCodes.FullRowSelect = True
        Me.lvUserCostCodes.GridLines = True
        Me.lvUserCostCodes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvUserCostCodes.HideSelection = False
        Me.lvUserCostCodes.Location = New System.Drawing.Point(0, 0)
        Me.lvUserCostCodes.MultiSelect = False
        Me.lvUserCostCodes.Name = "lvUserCostCodes"
        Me.lvUserCostCodes.Size = New System.Drawing.Size(312, 242)
        Me.lvUserCostCodes.TabIndex = 197
        Me.lvUserCostCodes.TabStop = False
        Me.lvUserCostCodes.UseCompatibleStateImageBehavior = False
        Me.lvUserCostCodes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Code"
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Description"
        Me.ColumnHeader15.Width = 160
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "SYSID"
        Me.ColumnHeader16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnDelUserCostCodes
        '
        Me.btnDelUserCostCodes.BackColor = System.Drawing.Color.White
        Me.btnDelUserCostCodes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelUserCostCodes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelUserCostCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelUserCostCodes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelUserCostCodes.ImageIndex = 2
        Me.btnDelUserCostCodes.ImageList = Me.ilistSmall
        Me.btnDelUserCostCodes.Location = New System.Drawing.Point(0, 242)
        Me.btnDelUserCostCodes.Name = "btnDelUserCostCodes"
        Me.btnDelUserCostCodes.Size = New System.Drawing.Size(312, 26)
        Me.btnDelUserCostCodes.TabIndex = 199
        Me.btnDelUserCostCodes.TabStop = False
        Me.btnDelUserCostCodes.Text = "Remove Ticked Codes from User"
        Me.btnDelUserCostCodes.UseVisualStyleBackColor = False
        '
        'lblUserCodes
        '
        Me.lblUserCodes.BackColor = System.Drawing.Color.White
        Me.lblUserCodes.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUserCodes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserCodes.ForeColor = System.Drawing.Color.Black
        Me.lblUserCodes.Location = New System.Drawing.Point(308, 0)
        Me.lblUserCodes.Name = "lblUserCodes"
        Me.lblUserCodes.Size = New System.Drawing.Size(618, 16)
        Me.lblUserCodes.TabIndex = 119
        Me.lblUserCodes.Text = "No User Selected"
        Me.lblUserCodes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(308, 284)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(618, 4)
        Me.Splitter2.TabIndex = 10
        Me.Splitter2.TabStop = False
        '
        'pMaint
        '
        Me.pMaint.Controls.Add(Me.pAccCodes)
        Me.pMaint.Controls.Add(Me.Splitter3)
        Me.pMaint.Controls.Add(Me.pCostCentres)
        Me.pMaint.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pMaint.Location = New System.Drawing.Point(308, 288)
        Me.pMaint.Name = "pMaint"
        Me.pMaint.Size = New System.Drawing.Size(618, 274)
        Me.pMaint.TabIndex = 6
        '
        'pAccCodes
        '
        Me.pAccCodes.Controls.Add(Me.lvAccCodes)
        Me.pAccCodes.Controls.Add(Me.Panel2)
        Me.pAccCodes.Controls.Add(Me.Label5)
        Me.pAccCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pAccCodes.Location = New System.Drawing.Point(316, 0)
        Me.pAccCodes.Name = "pAccCodes"
        Me.pAccCodes.Size = New System.Drawing.Size(302, 274)
        Me.pAccCodes.TabIndex = 121
        '
        'lvAccCodes
        '
        Me.lvAccCodes.BackColor = System.Drawing.Color.MistyRose
        Me.lvAccCodes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvAccCodes.CheckBoxes = True
        Me.lvAccCodes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lvAccCodes.ContextMenuStrip = Me.cmsTickAll
        Me.lvAccCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvAccCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAccCodes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvAccCodes.FullRowSelect = True
        Me.lvAccCodes.GridLines = True
        Me.lvAccCodes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvAccCodes.HideSelection = False
        Me.lvAccCodes.Location = New System.Drawing.Point(0, 16)
        Me.lvAccCodes.MultiSelect = False
        Me.lvAccCodes.Name = "lvAccCodes"
        Me.lvAccCodes.Size = New System.Drawing.Size(302, 144)
        Me.lvAccCodes.TabIndex = 119
        Me.lvAccCodes.TabStop = False
        Me.lvAccCodes.UseCompatibleStateImageBehavior = False
        Me.lvAccCodes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Code"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Description"
        Me.ColumnHeader12.Width = 160
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "SYSID"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnAssignAccCode)
        Me.Panel2.Controls.Add(Me.txtAccDesc)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.btnUpdateAcc)
        Me.Panel2.Controls.Add(Me.btnAddNewAcc)
        Me.Panel2.Controls.Add(Me.txtAccCode)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.btnRefAccCodes)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 160)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(302, 114)
        Me.Panel2.TabIndex = 181
        '
        'btnAssignAccCode
        '
        Me.btnAssignAccCode.BackColor = System.Drawing.Color.White
        Me.btnAssignAccCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAssignAccCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssignAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssignAccCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAssignAccCode.ImageIndex = 0
        Me.btnAssignAccCode.ImageList = Me.ilistSmall
        Me.btnAssignAccCode.Location = New System.Drawing.Point(0, 64)
        Me.btnAssignAccCode.Name = "btnAssignAccCode"
        Me.btnAssignAccCode.Size = New System.Drawing.Size(302, 24)
        Me.btnAssignAccCode.TabIndex = 185
        Me.btnAssignAccCode.TabStop = False
        Me.btnAssignAccCode.Text = "Assign Ticked Codes to User"
        Me.btnAssignAccCode.UseVisualStyleBackColor = False
        '
        'txtAccDesc
        '
        Me.txtAccDesc.BackColor = System.Drawing.Color.Honeydew
        Me.txtAccDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAccDesc.Location = New System.Drawing.Point(48, 40)
        Me.txtAccDesc.MaxLength = 50
        Me.txtAccDesc.Name = "txtAccDesc"
        Me.txtAccDesc.Size = New System.Drawing.Size(224, 21)
        Me.txtAccDesc.TabIndex = 183
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(0, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 184
        Me.Label8.Text = "Desc"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUpdateAcc
        '
        Me.btnUpdateAcc.BackColor = System.Drawing.Color.White
        Me.btnUpdateAcc.Enabled = False
        Me.btnUpdateAcc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateAcc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateAcc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateAcc.ImageIndex = 0
        Me.btnUpdateAcc.ImageList = Me.ilistSmall
        Me.btnUpdateAcc.Location = New System.Drawing.Point(224, 8)
        Me.btnUpdateAcc.Name = "btnUpdateAcc"
        Me.btnUpdateAcc.Size = New System.Drawing.Size(80, 24)
        Me.btnUpdateAcc.TabIndex = 182
        Me.btnUpdateAcc.TabStop = False
        Me.btnUpdateAcc.Text = "Update"
        Me.btnUpdateAcc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateAcc.UseVisualStyleBackColor = False
        '
        'btnAddNewAcc
        '
        Me.btnAddNewAcc.BackColor = System.Drawing.Color.White
        Me.btnAddNewAcc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNewAcc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNewAcc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNewAcc.ImageIndex = 0
        Me.btnAddNewAcc.ImageList = Me.ilistSmall
        Me.btnAddNewAcc.Location = New System.Drawing.Point(136, 8)
        Me.btnAddNewAcc.Name = "btnAddNewAcc"
        Me.btnAddNewAcc.Size = New System.Drawing.Size(80, 24)
        Me.btnAddNewAcc.TabIndex = 181
        Me.btnAddNewAcc.TabStop = False
        Me.btnAddNewAcc.Text = "Add New"
        Me.btnAddNewAcc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddNewAcc.UseVisualStyleBackColor = False
        '
        'txtAccCode
        '
        Me.txtAccCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtAccCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAccCode.Location = New System.Drawing.Point(48, 8)
        Me.txtAccCode.MaxLength = 12
        Me.txtAccCode.Name = "txtAccCode"
        Me.txtAccCode.Size = New System.Drawing.Size(80, 21)
        Me.txtAccCode.TabIndex = 179
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 180
        Me.Label9.Text = "Code"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefAccCodes
        '
        Me.btnRefAccCodes.BackColor = System.Drawing.Color.White
        Me.btnRefAccCodes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefAccCodes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefAccCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefAccCodes.Image = CType(resources.GetObject("btnRefAccCodes.Image"), System.Drawing.Image)
        Me.btnRefAccCodes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefAccCodes.Location = New System.Drawing.Point(0, 88)
        Me.btnRefAccCodes.Name = "btnRefAccCodes"
        Me.btnRefAccCodes.Size = New System.Drawing.Size(302, 26)
        Me.btnRefAccCodes.TabIndex = 178
        Me.btnRefAccCodes.TabStop = False
        Me.btnRefAccCodes.Text = "Refresh List"
        Me.btnRefAccCodes.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(302, 16)
        Me.Label5.TabIndex = 179
        Me.Label5.Text = "Current Account Codes"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter3.Location = New System.Drawing.Point(312, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(4, 274)
        Me.Splitter3.TabIndex = 120
        Me.Splitter3.TabStop = False
        '
        'pCostCentres
        '
        Me.pCostCentres.Controls.Add(Me.lvCostCentres)
        Me.pCostCentres.Controls.Add(Me.Panel1)
        Me.pCostCentres.Controls.Add(Me.Label2)
        Me.pCostCentres.Dock = System.Windows.Forms.DockStyle.Left
        Me.pCostCentres.Location = New System.Drawing.Point(0, 0)
        Me.pCostCentres.Name = "pCostCentres"
        Me.pCostCentres.Size = New System.Drawing.Size(312, 274)
        Me.pCostCentres.TabIndex = 119
        '
        'lvCostCentres
        '
        Me.lvCostCentres.BackColor = System.Drawing.Color.MistyRose
        Me.lvCostCentres.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvCostCentres.CheckBoxes = True
        Me.lvCostCentres.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lvCostCentres.ContextMenuStrip = Me.cmsTickAll
        Me.lvCostCentres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCostCentres.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCostCentres.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvCostCentres.FullRowSelect = True
        Me.lvCostCentres.GridLines = True
        Me.lvCostCentres.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvCostCentres.HideSelection = False
        Me.lvCostCentres.Location = New System.Drawing.Point(0, 16)
        Me.lvCostCentres.MultiSelect = False
        Me.lvCostCentres.Name = "lvCostCentres"
        Me.lvCostCentres.Size = New System.Drawing.Size(312, 144)
        Me.lvCostCentres.TabIndex = 119
        Me.lvCostCentres.TabStop = False
        Me.lvCostCentres.UseCompatibleStateImageBehavior = False
        Me.lvCostCentres.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Code"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Description"
        Me.ColumnHeader9.Width = 160
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "SYSID"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnAssignCostCode)
        Me.Panel1.Controls.Add(Me.txtCostDesc)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.btnUpdateCost)
        Me.Panel1.Controls.Add(Me.btnAddNewCost)
        Me.Panel1.Controls.Add(Me.txtCostCode)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.btnRefCostCentres)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 160)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(312, 114)
        Me.Panel1.TabIndex = 180
        '
        'btnAssignCostCode
        '
        Me.btnAssignCostCode.BackColor = System.Drawing.Color.White
        Me.btnAssignCostCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAssignCostCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAssignCostCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssignCostCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAssignCostCode.ImageIndex = 0
        Me.btnAssignCostCode.ImageList = Me.ilistSmall
        Me.btnAssignCostCode.Location = New System.Drawing.Point(0, 64)
        Me.btnAssignCostCode.Name = "btnAssignCostCode"
        Me.btnAssignCostCode.Size = New System.Drawing.Size(312, 24)
        Me.btnAssignCostCode.TabIndex = 185
        Me.btnAssignCostCode.TabStop = False
        Me.btnAssignCostCode.Text = "Assign Ticked Codes to User"
        Me.btnAssignCostCode.UseVisualStyleBackColor = False
        '
        'txtCostDesc
        '
        Me.txtCostDesc.BackColor = System.Drawing.Color.Honeydew
        Me.txtCostDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCostDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCostDesc.Location = New System.Drawing.Point(48, 40)
        Me.txtCostDesc.MaxLength = 50
        Me.txtCostDesc.Name = "txtCostDesc"
        Me.txtCostDesc.Size = New System.Drawing.Size(232, 21)
        Me.txtCostDesc.TabIndex = 183
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(0, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 184
        Me.Label7.Text = "Desc"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUpdateCost
        '
        Me.btnUpdateCost.BackColor = System.Drawing.Color.White
        Me.btnUpdateCost.Enabled = False
        Me.btnUpdateCost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateCost.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateCost.ImageIndex = 0
        Me.btnUpdateCost.ImageList = Me.ilistSmall
        Me.btnUpdateCost.Location = New System.Drawing.Point(224, 8)
        Me.btnUpdateCost.Name = "btnUpdateCost"
        Me.btnUpdateCost.Size = New System.Drawing.Size(80, 24)
        Me.btnUpdateCost.TabIndex = 182
        Me.btnUpdateCost.TabStop = False
        Me.btnUpdateCost.Text = "Update"
        Me.btnUpdateCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateCost.UseVisualStyleBackColor = False
        '
        'btnAddNewCost
        '
        Me.btnAddNewCost.BackColor = System.Drawing.Color.White
        Me.btnAddNewCost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNewCost.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNewCost.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNewCost.ImageIndex = 0
        Me.btnAddNewCost.ImageList = Me.ilistSmall
        Me.btnAddNewCost.Location = New System.Drawing.Point(136, 8)
        Me.btnAddNewCost.Name = "btnAddNewCost"
        Me.btnAddNewCost.Size = New System.Drawing.Size(80, 24)
        Me.btnAddNewCost.TabIndex = 181
        Me.btnAddNewCost.TabStop = False
        Me.btnAddNewCost.Text = "Add New"
        Me.btnAddNewCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddNewCost.UseVisualStyleBackColor = False
        '
        'txtCostCode
        '
        Me.txtCostCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtCostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCostCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCostCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCostCode.Location = New System.Drawing.Point(48, 8)
        Me.txtCostCode.MaxLength = 12
        Me.txtCostCode.Name = "txtCostCode"
        Me.txtCostCode.Size = New System.Drawing.Size(80, 21)
        Me.txtCostCode.TabIndex = 179
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 180
        Me.Label6.Text = "Code"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefCostCentres
        '
        Me.btnRefCostCentres.BackColor = System.Drawing.Color.White
        Me.btnRefCostCentres.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefCostCentres.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefCostCentres.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefCostCentres.Image = CType(resources.GetObject("btnRefCostCentres.Image"), System.Drawing.Image)
        Me.btnRefCostCentres.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefCostCentres.Location = New System.Drawing.Point(0, 88)
        Me.btnRefCostCentres.Name = "btnRefCostCentres"
        Me.btnRefCostCentres.Size = New System.Drawing.Size(312, 26)
        Me.btnRefCostCentres.TabIndex = 178
        Me.btnRefCostCentres.TabStop = False
        Me.btnRefCostCentres.Text = "Refresh List"
        Me.btnRefCostCentres.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(312, 16)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "Current Cost Centres"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(304, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 562)
        Me.Splitter1.TabIndex = 9
        Me.Splitter1.TabStop = False
        '
        'pStaffDetails
        '
        Me.pStaffDetails.Controls.Add(Me.lviewStaffList)
        Me.pStaffDetails.Controls.Add(Me.btnRefresh)
        Me.pStaffDetails.Controls.Add(Me.Label3)
        Me.pStaffDetails.Dock = System.Windows.Forms.DockStyle.Left
        Me.pStaffDetails.Location = New System.Drawing.Point(0, 0)
        Me.pStaffDetails.Name = "pStaffDetails"
        Me.pStaffDetails.Size = New System.Drawing.Size(304, 562)
        Me.pStaffDetails.TabIndex = 5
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
        Me.lviewStaffList.Location = New System.Drawing.Point(0, 16)
        Me.lviewStaffList.MultiSelect = False
        Me.lviewStaffList.Name = "lviewStaffList"
        Me.lviewStaffList.Size = New System.Drawing.Size(304, 520)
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
        Me.btnRefresh.Location = New System.Drawing.Point(0, 536)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(304, 26)
        Me.btnRefresh.TabIndex = 177
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(304, 16)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "Staff and Department Details"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmPOCostCentre
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPOCostCentre"
        Me.Text = "frmPOCostCentre"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pUserAccCodes.ResumeLayout(False)
        Me.cmsTickAll.ResumeLayout(False)
        Me.pUserCodes.ResumeLayout(False)
        Me.pMaint.ResumeLayout(False)
        Me.pAccCodes.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pCostCentres.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pStaffDetails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
