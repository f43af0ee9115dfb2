<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDispAddRoute
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSaveRoute As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtWayCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRouteName As System.Windows.Forms.TextBox
    Friend WithEvents lviewWayPoints As System.Windows.Forms.ListView
    Friend WithEvents Order As System.Windows.Forms.ColumnHeader
    Private WithEvents WayPointCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOrderDown As System.Windows.Forms.Button
    Friend WithEvents btnOrderUp As System.Windows.Forms.Button
    Friend WithEvents btnAddPoint As System.Windows.Forms.Button
    Friend WithEvents btnRemovePoint As System.Windows.Forms.Button
    Friend WithEvents txtWayRef As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pWayPoints As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtWayPointDist As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents WayPointDist As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtWayAddress As System.Windows.Forms.TextBox
    Friend WithEvents WayPointRef As System.Windows.Forms.ColumnHeader
    Friend WithEvents EASTINGS As System.Windows.Forms.ColumnHeader
    Friend WithEvents NORTHINGS As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtRouteDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtWayCity As System.Windows.Forms.TextBox
    Friend WithEvents WayPointCity As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtWayDesc As System.Windows.Forms.TextBox
    Friend WithEvents WayPointDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtRouteUnits As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnUpdatePoint As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents rbGridRef As System.Windows.Forms.RadioButton
    Friend WithEvents rbPostCode As System.Windows.Forms.RadioButton
    Friend WithEvents pCity As System.Windows.Forms.Panel
    Friend WithEvents pGridRef As System.Windows.Forms.Panel
    Friend WithEvents pPostCode As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents rbCity As System.Windows.Forms.RadioButton
    Friend WithEvents btnUpdateRoute As System.Windows.Forms.Button
    Friend WithEvents lviewRoutes As System.Windows.Forms.ListView
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents RouteName As System.Windows.Forms.ColumnHeader
    Friend WithEvents RouteDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnDelRoute As System.Windows.Forms.Button
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtAddedBy As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtLastModBy As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtLastModDate As System.Windows.Forms.TextBox
    Friend WithEvents txtAddDate As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cbHide As System.Windows.Forms.CheckBox
    Friend WithEvents cbForce As System.Windows.Forms.CheckBox
    Friend WithEvents chkBath As System.Windows.Forms.CheckBox
    Friend WithEvents chkBed As System.Windows.Forms.CheckBox
    Friend WithEvents chkKit As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents xscTypes As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cbShowEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents cbEnabled As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnNewRoute As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDispAddRoute))
        Me.pTop = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.pMain = New System.Windows.Forms.Panel()
        Me.cbShowEnabled = New System.Windows.Forms.CheckBox()
        Me.xscTypes = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.txtRouteDesc = New System.Windows.Forms.TextBox()
        Me.chkBath = New System.Windows.Forms.CheckBox()
        Me.chkBed = New System.Windows.Forms.CheckBox()
        Me.chkKit = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.txtColor = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnNewRoute = New System.Windows.Forms.Button()
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.txtLastModDate = New System.Windows.Forms.TextBox()
        Me.txtAddDate = New System.Windows.Forms.TextBox()
        Me.txtLastModBy = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAddedBy = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnDelRoute = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lviewRoutes = New System.Windows.Forms.ListView()
        Me.SYSID = New System.Windows.Forms.ColumnHeader()
        Me.RouteName = New System.Windows.Forms.ColumnHeader()
        Me.RouteDesc = New System.Windows.Forms.ColumnHeader()
        Me.btnUpdateRoute = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.rbCity = New System.Windows.Forms.RadioButton()
        Me.rbGridRef = New System.Windows.Forms.RadioButton()
        Me.rbPostCode = New System.Windows.Forms.RadioButton()
        Me.pCity = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtWayCity = New System.Windows.Forms.TextBox()
        Me.pGridRef = New System.Windows.Forms.Panel()
        Me.txtWayRef = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pPostCode = New System.Windows.Forms.Panel()
        Me.txtWayCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnUpdatePoint = New System.Windows.Forms.Button()
        Me.txtRouteUnits = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtWayDesc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtWayAddress = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtWayPointDist = New System.Windows.Forms.TextBox()
        Me.pWayPoints = New System.Windows.Forms.Panel()
        Me.cbEnabled = New System.Windows.Forms.CheckBox()
        Me.cbForce = New System.Windows.Forms.CheckBox()
        Me.cbHide = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnOrderDown = New System.Windows.Forms.Button()
        Me.lviewWayPoints = New System.Windows.Forms.ListView()
        Me.Order = New System.Windows.Forms.ColumnHeader()
        Me.WayPointCode = New System.Windows.Forms.ColumnHeader()
        Me.WayPointRef = New System.Windows.Forms.ColumnHeader()
        Me.WayPointCity = New System.Windows.Forms.ColumnHeader()
        Me.WayPointDesc = New System.Windows.Forms.ColumnHeader()
        Me.WayPointDist = New System.Windows.Forms.ColumnHeader()
        Me.EASTINGS = New System.Windows.Forms.ColumnHeader()
        Me.NORTHINGS = New System.Windows.Forms.ColumnHeader()
        Me.btnOrderUp = New System.Windows.Forms.Button()
        Me.btnRemovePoint = New System.Windows.Forms.Button()
        Me.btnAddPoint = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRouteName = New System.Windows.Forms.TextBox()
        Me.btnSaveRoute = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pCity.SuspendLayout()
        Me.pGridRef.SuspendLayout()
        Me.pPostCode.SuspendLayout()
        Me.pWayPoints.SuspendLayout()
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
        Me.Label1.Text = "Add/Amend Routes"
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
        Me.pMain.Controls.Add(Me.cbShowEnabled)
        Me.pMain.Controls.Add(Me.xscTypes)
        Me.pMain.Controls.Add(Me.txtRouteDesc)
        Me.pMain.Controls.Add(Me.chkBath)
        Me.pMain.Controls.Add(Me.chkBed)
        Me.pMain.Controls.Add(Me.chkKit)
        Me.pMain.Controls.Add(Me.Label20)
        Me.pMain.Controls.Add(Me.btnColor)
        Me.pMain.Controls.Add(Me.txtColor)
        Me.pMain.Controls.Add(Me.Label19)
        Me.pMain.Controls.Add(Me.btnNewRoute)
        Me.pMain.Controls.Add(Me.txtLastModDate)
        Me.pMain.Controls.Add(Me.txtAddDate)
        Me.pMain.Controls.Add(Me.txtLastModBy)
        Me.pMain.Controls.Add(Me.Label18)
        Me.pMain.Controls.Add(Me.txtAddedBy)
        Me.pMain.Controls.Add(Me.Label17)
        Me.pMain.Controls.Add(Me.btnRefresh)
        Me.pMain.Controls.Add(Me.btnDelRoute)
        Me.pMain.Controls.Add(Me.Label16)
        Me.pMain.Controls.Add(Me.lviewRoutes)
        Me.pMain.Controls.Add(Me.btnUpdateRoute)
        Me.pMain.Controls.Add(Me.Label15)
        Me.pMain.Controls.Add(Me.rbCity)
        Me.pMain.Controls.Add(Me.rbGridRef)
        Me.pMain.Controls.Add(Me.rbPostCode)
        Me.pMain.Controls.Add(Me.pCity)
        Me.pMain.Controls.Add(Me.pGridRef)
        Me.pMain.Controls.Add(Me.pPostCode)
        Me.pMain.Controls.Add(Me.Label14)
        Me.pMain.Controls.Add(Me.Label13)
        Me.pMain.Controls.Add(Me.btnUpdatePoint)
        Me.pMain.Controls.Add(Me.txtRouteUnits)
        Me.pMain.Controls.Add(Me.Label12)
        Me.pMain.Controls.Add(Me.Label11)
        Me.pMain.Controls.Add(Me.Label6)
        Me.pMain.Controls.Add(Me.txtWayDesc)
        Me.pMain.Controls.Add(Me.Label2)
        Me.pMain.Controls.Add(Me.txtWayAddress)
        Me.pMain.Controls.Add(Me.Label10)
        Me.pMain.Controls.Add(Me.Label9)
        Me.pMain.Controls.Add(Me.txtWayPointDist)
        Me.pMain.Controls.Add(Me.pWayPoints)
        Me.pMain.Controls.Add(Me.btnAddPoint)
        Me.pMain.Controls.Add(Me.Label4)
        Me.pMain.Controls.Add(Me.txtRouteName)
        Me.pMain.Controls.Add(Me.btnSaveRoute)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'cbShowEnabled
        '
        Me.cbShowEnabled.AutoSize = True
        Me.cbShowEnabled.Checked = True
        Me.cbShowEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbShowEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbShowEnabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbShowEnabled.ForeColor = System.Drawing.Color.Navy
        Me.cbShowEnabled.Location = New System.Drawing.Point(725, 113)
        Me.cbShowEnabled.Name = "cbShowEnabled"
        Me.cbShowEnabled.Size = New System.Drawing.Size(171, 17)
        Me.cbShowEnabled.TabIndex = 308
        Me.cbShowEnabled.Text = "Only Show Enabled Routes"
        Me.cbShowEnabled.UseVisualStyleBackColor = True
        '
        'xscTypes
        '
        Me.xscTypes.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.xscTypes.Appearance.Options.UseBackColor = True
        Me.xscTypes.Location = New System.Drawing.Point(128, 60)
        Me.xscTypes.Name = "xscTypes"
        Me.xscTypes.Size = New System.Drawing.Size(160, 57)
        Me.xscTypes.TabIndex = 307
        '
        'txtRouteDesc
        '
        Me.txtRouteDesc.BackColor = System.Drawing.Color.Honeydew
        Me.txtRouteDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRouteDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRouteDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRouteDesc.Location = New System.Drawing.Point(128, 32)
        Me.txtRouteDesc.MaxLength = 50
        Me.txtRouteDesc.Name = "txtRouteDesc"
        Me.txtRouteDesc.Size = New System.Drawing.Size(272, 21)
        Me.txtRouteDesc.TabIndex = 1
        '
        'chkBath
        '
        Me.chkBath.AutoSize = True
        Me.chkBath.Checked = True
        Me.chkBath.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBath.ForeColor = System.Drawing.Color.Navy
        Me.chkBath.Location = New System.Drawing.Point(128, 92)
        Me.chkBath.Name = "chkBath"
        Me.chkBath.Size = New System.Drawing.Size(79, 17)
        Me.chkBath.TabIndex = 305
        Me.chkBath.Text = "Bathroom"
        Me.chkBath.UseVisualStyleBackColor = True
        '
        'chkBed
        '
        Me.chkBed.AutoSize = True
        Me.chkBed.Checked = True
        Me.chkBed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBed.ForeColor = System.Drawing.Color.Navy
        Me.chkBed.Location = New System.Drawing.Point(128, 76)
        Me.chkBed.Name = "chkBed"
        Me.chkBed.Size = New System.Drawing.Size(74, 17)
        Me.chkBed.TabIndex = 304
        Me.chkBed.Text = "Bedroom"
        Me.chkBed.UseVisualStyleBackColor = True
        '
        'chkKit
        '
        Me.chkKit.AutoSize = True
        Me.chkKit.Checked = True
        Me.chkKit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkKit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKit.ForeColor = System.Drawing.Color.Navy
        Me.chkKit.Location = New System.Drawing.Point(128, 60)
        Me.chkKit.Name = "chkKit"
        Me.chkKit.Size = New System.Drawing.Size(65, 17)
        Me.chkKit.TabIndex = 303
        Me.chkKit.Text = "Kitchen"
        Me.chkKit.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(24, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(103, 24)
        Me.Label20.TabIndex = 302
        Me.Label20.Text = "Route Type"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnColor
        '
        Me.btnColor.BackColor = System.Drawing.Color.White
        Me.btnColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnColor.ImageIndex = 7
        Me.btnColor.Location = New System.Drawing.Point(399, 72)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(32, 21)
        Me.btnColor.TabIndex = 301
        Me.btnColor.TabStop = False
        Me.btnColor.Text = "..."
        Me.btnColor.UseVisualStyleBackColor = False
        '
        'txtColor
        '
        Me.txtColor.BackColor = System.Drawing.Color.Blue
        Me.txtColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtColor.Location = New System.Drawing.Point(296, 72)
        Me.txtColor.MaxLength = 3
        Me.txtColor.Name = "txtColor"
        Me.txtColor.ReadOnly = True
        Me.txtColor.Size = New System.Drawing.Size(104, 21)
        Me.txtColor.TabIndex = 300
        Me.txtColor.TabStop = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(289, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 16)
        Me.Label19.TabIndex = 299
        Me.Label19.Text = "Route Color"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNewRoute
        '
        Me.btnNewRoute.BackColor = System.Drawing.Color.White
        Me.btnNewRoute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewRoute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewRoute.ImageIndex = 7
        Me.btnNewRoute.ImageList = Me.ilSmall
        Me.btnNewRoute.Location = New System.Drawing.Point(16, 392)
        Me.btnNewRoute.Name = "btnNewRoute"
        Me.btnNewRoute.Size = New System.Drawing.Size(96, 32)
        Me.btnNewRoute.TabIndex = 298
        Me.btnNewRoute.TabStop = False
        Me.btnNewRoute.Text = "New Route"
        Me.btnNewRoute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNewRoute.UseVisualStyleBackColor = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "DISK.ICO")
        Me.ilSmall.Images.SetKeyName(1, "Delete.bmp")
        Me.ilSmall.Images.SetKeyName(2, "ARW06UP.ICO")
        Me.ilSmall.Images.SetKeyName(3, "Plus.ICO")
        Me.ilSmall.Images.SetKeyName(4, "Refresh.bmp")
        Me.ilSmall.Images.SetKeyName(5, "ARW06DN.ICO")
        Me.ilSmall.Images.SetKeyName(6, "Minus.ICO")
        Me.ilSmall.Images.SetKeyName(7, "SB_New.bmp")
        '
        'txtLastModDate
        '
        Me.txtLastModDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtLastModDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastModDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastModDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLastModDate.Location = New System.Drawing.Point(792, 408)
        Me.txtLastModDate.MaxLength = 50
        Me.txtLastModDate.Name = "txtLastModDate"
        Me.txtLastModDate.ReadOnly = True
        Me.txtLastModDate.Size = New System.Drawing.Size(120, 21)
        Me.txtLastModDate.TabIndex = 297
        Me.txtLastModDate.TabStop = False
        '
        'txtAddDate
        '
        Me.txtAddDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddDate.Location = New System.Drawing.Point(792, 384)
        Me.txtAddDate.MaxLength = 50
        Me.txtAddDate.Name = "txtAddDate"
        Me.txtAddDate.ReadOnly = True
        Me.txtAddDate.Size = New System.Drawing.Size(120, 21)
        Me.txtAddDate.TabIndex = 296
        Me.txtAddDate.TabStop = False
        '
        'txtLastModBy
        '
        Me.txtLastModBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtLastModBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastModBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastModBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLastModBy.Location = New System.Drawing.Point(592, 408)
        Me.txtLastModBy.MaxLength = 50
        Me.txtLastModBy.Name = "txtLastModBy"
        Me.txtLastModBy.ReadOnly = True
        Me.txtLastModBy.Size = New System.Drawing.Size(192, 21)
        Me.txtLastModBy.TabIndex = 294
        Me.txtLastModBy.TabStop = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(488, 408)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 24)
        Me.Label18.TabIndex = 295
        Me.Label18.Text = "Last Modified By"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddedBy
        '
        Me.txtAddedBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddedBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddedBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddedBy.Location = New System.Drawing.Point(592, 384)
        Me.txtAddedBy.MaxLength = 50
        Me.txtAddedBy.Name = "txtAddedBy"
        Me.txtAddedBy.ReadOnly = True
        Me.txtAddedBy.Size = New System.Drawing.Size(192, 21)
        Me.txtAddedBy.TabIndex = 292
        Me.txtAddedBy.TabStop = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(520, 384)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 24)
        Me.Label17.TabIndex = 293
        Me.Label17.Text = "Added By"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.ImageIndex = 4
        Me.btnRefresh.ImageList = Me.ilSmall
        Me.btnRefresh.Location = New System.Drawing.Point(784, 80)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(112, 32)
        Me.btnRefresh.TabIndex = 291
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'btnDelRoute
        '
        Me.btnDelRoute.BackColor = System.Drawing.Color.White
        Me.btnDelRoute.Enabled = False
        Me.btnDelRoute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelRoute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelRoute.ImageKey = "Delete.bmp"
        Me.btnDelRoute.ImageList = Me.ilSmall
        Me.btnDelRoute.Location = New System.Drawing.Point(784, 8)
        Me.btnDelRoute.Name = "btnDelRoute"
        Me.btnDelRoute.Size = New System.Drawing.Size(128, 40)
        Me.btnDelRoute.TabIndex = 290
        Me.btnDelRoute.TabStop = False
        Me.btnDelRoute.Text = "Delete Selected Route"
        Me.btnDelRoute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelRoute.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(392, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 32)
        Me.Label16.TabIndex = 289
        Me.Label16.Text = "Existing Routes"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lviewRoutes
        '
        Me.lviewRoutes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewRoutes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SYSID, Me.RouteName, Me.RouteDesc})
        Me.lviewRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewRoutes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewRoutes.FullRowSelect = True
        Me.lviewRoutes.GridLines = True
        Me.lviewRoutes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewRoutes.HideSelection = False
        Me.lviewRoutes.Location = New System.Drawing.Point(456, 8)
        Me.lviewRoutes.MultiSelect = False
        Me.lviewRoutes.Name = "lviewRoutes"
        Me.lviewRoutes.Size = New System.Drawing.Size(320, 104)
        Me.lviewRoutes.TabIndex = 288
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
        Me.RouteDesc.Width = 170
        '
        'btnUpdateRoute
        '
        Me.btnUpdateRoute.BackColor = System.Drawing.Color.White
        Me.btnUpdateRoute.Enabled = False
        Me.btnUpdateRoute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateRoute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateRoute.ImageIndex = 0
        Me.btnUpdateRoute.ImageList = Me.ilSmall
        Me.btnUpdateRoute.Location = New System.Drawing.Point(296, 392)
        Me.btnUpdateRoute.Name = "btnUpdateRoute"
        Me.btnUpdateRoute.Size = New System.Drawing.Size(152, 32)
        Me.btnUpdateRoute.TabIndex = 252
        Me.btnUpdateRoute.TabStop = False
        Me.btnUpdateRoute.Text = "Update this Route"
        Me.btnUpdateRoute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateRoute.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(32, 136)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 24)
        Me.Label15.TabIndex = 251
        Me.Label15.Text = "Add Way Point"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbCity
        '
        Me.rbCity.AutoSize = True
        Me.rbCity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCity.Location = New System.Drawing.Point(416, 123)
        Me.rbCity.Name = "rbCity"
        Me.rbCity.Size = New System.Drawing.Size(13, 12)
        Me.rbCity.TabIndex = 250
        Me.rbCity.UseVisualStyleBackColor = True
        '
        'rbGridRef
        '
        Me.rbGridRef.AutoSize = True
        Me.rbGridRef.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbGridRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbGridRef.Location = New System.Drawing.Point(264, 123)
        Me.rbGridRef.Name = "rbGridRef"
        Me.rbGridRef.Size = New System.Drawing.Size(13, 12)
        Me.rbGridRef.TabIndex = 249
        Me.rbGridRef.UseVisualStyleBackColor = True
        '
        'rbPostCode
        '
        Me.rbPostCode.AutoSize = True
        Me.rbPostCode.Checked = True
        Me.rbPostCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPostCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPostCode.Location = New System.Drawing.Point(112, 123)
        Me.rbPostCode.Name = "rbPostCode"
        Me.rbPostCode.Size = New System.Drawing.Size(13, 12)
        Me.rbPostCode.TabIndex = 248
        Me.rbPostCode.TabStop = True
        Me.rbPostCode.UseVisualStyleBackColor = True
        '
        'pCity
        '
        Me.pCity.Controls.Add(Me.Label5)
        Me.pCity.Controls.Add(Me.txtWayCity)
        Me.pCity.Enabled = False
        Me.pCity.Location = New System.Drawing.Point(432, 120)
        Me.pCity.Name = "pCity"
        Me.pCity.Size = New System.Drawing.Size(160, 40)
        Me.pCity.TabIndex = 5
        Me.pCity.TabStop = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 16)
        Me.Label5.TabIndex = 237
        Me.Label5.Text = "By City/Town Name"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWayCity
        '
        Me.txtWayCity.BackColor = System.Drawing.Color.Honeydew
        Me.txtWayCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWayCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWayCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWayCity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWayCity.Location = New System.Drawing.Point(0, 16)
        Me.txtWayCity.MaxLength = 25
        Me.txtWayCity.Name = "txtWayCity"
        Me.txtWayCity.Size = New System.Drawing.Size(152, 21)
        Me.txtWayCity.TabIndex = 5
        '
        'pGridRef
        '
        Me.pGridRef.Controls.Add(Me.txtWayRef)
        Me.pGridRef.Controls.Add(Me.Label8)
        Me.pGridRef.Enabled = False
        Me.pGridRef.Location = New System.Drawing.Point(280, 120)
        Me.pGridRef.Name = "pGridRef"
        Me.pGridRef.Size = New System.Drawing.Size(96, 40)
        Me.pGridRef.TabIndex = 4
        Me.pGridRef.TabStop = True
        '
        'txtWayRef
        '
        Me.txtWayRef.BackColor = System.Drawing.Color.Honeydew
        Me.txtWayRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWayRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWayRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWayRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWayRef.Location = New System.Drawing.Point(0, 16)
        Me.txtWayRef.MaxLength = 10
        Me.txtWayRef.Name = "txtWayRef"
        Me.txtWayRef.Size = New System.Drawing.Size(89, 21)
        Me.txtWayRef.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.TabIndex = 218
        Me.Label8.Text = "By Grid Ref"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pPostCode
        '
        Me.pPostCode.Controls.Add(Me.txtWayCode)
        Me.pPostCode.Controls.Add(Me.Label3)
        Me.pPostCode.Location = New System.Drawing.Point(128, 120)
        Me.pPostCode.Name = "pPostCode"
        Me.pPostCode.Size = New System.Drawing.Size(96, 40)
        Me.pPostCode.TabIndex = 3
        Me.pPostCode.TabStop = True
        '
        'txtWayCode
        '
        Me.txtWayCode.BackColor = System.Drawing.Color.Honeydew
        Me.txtWayCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWayCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWayCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWayCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWayCode.Location = New System.Drawing.Point(0, 16)
        Me.txtWayCode.MaxLength = 10
        Me.txtWayCode.Name = "txtWayCode"
        Me.txtWayCode.Size = New System.Drawing.Size(89, 21)
        Me.txtWayCode.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 135
        Me.Label3.Text = "By Post Code"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(8, 216)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 40)
        Me.Label14.TabIndex = 244
        Me.Label14.Text = "Way Points for this Route"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(864, 448)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 24)
        Me.Label13.TabIndex = 243
        Me.Label13.Text = "Units"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Visible = False
        '
        'btnUpdatePoint
        '
        Me.btnUpdatePoint.BackColor = System.Drawing.Color.White
        Me.btnUpdatePoint.Enabled = False
        Me.btnUpdatePoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdatePoint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdatePoint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdatePoint.ImageIndex = 2
        Me.btnUpdatePoint.ImageList = Me.ilSmall
        Me.btnUpdatePoint.Location = New System.Drawing.Point(384, 168)
        Me.btnUpdatePoint.Name = "btnUpdatePoint"
        Me.btnUpdatePoint.Size = New System.Drawing.Size(144, 32)
        Me.btnUpdatePoint.TabIndex = 241
        Me.btnUpdatePoint.TabStop = False
        Me.btnUpdatePoint.Text = "Update Way Point"
        Me.btnUpdatePoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdatePoint.UseVisualStyleBackColor = False
        '
        'txtRouteUnits
        '
        Me.txtRouteUnits.BackColor = System.Drawing.Color.Honeydew
        Me.txtRouteUnits.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRouteUnits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRouteUnits.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRouteUnits.Location = New System.Drawing.Point(824, 448)
        Me.txtRouteUnits.MaxLength = 3
        Me.txtRouteUnits.Name = "txtRouteUnits"
        Me.txtRouteUnits.Size = New System.Drawing.Size(40, 21)
        Me.txtRouteUnits.TabIndex = 2
        Me.txtRouteUnits.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(728, 448)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 24)
        Me.Label12.TabIndex = 241
        Me.Label12.Text = "Route Capacity"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(528, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 32)
        Me.Label11.TabIndex = 240
        Me.Label11.Text = "Way Point Address"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(600, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 32)
        Me.Label6.TabIndex = 239
        Me.Label6.Text = "Way Point Description"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWayDesc
        '
        Me.txtWayDesc.BackColor = System.Drawing.Color.Honeydew
        Me.txtWayDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWayDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWayDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWayDesc.Location = New System.Drawing.Point(680, 136)
        Me.txtWayDesc.MaxLength = 50
        Me.txtWayDesc.Name = "txtWayDesc"
        Me.txtWayDesc.Size = New System.Drawing.Size(232, 21)
        Me.txtWayDesc.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 24)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "Route Description"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWayAddress
        '
        Me.txtWayAddress.BackColor = System.Drawing.Color.MistyRose
        Me.txtWayAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWayAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWayAddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWayAddress.Location = New System.Drawing.Point(608, 168)
        Me.txtWayAddress.MaxLength = 0
        Me.txtWayAddress.Multiline = True
        Me.txtWayAddress.Name = "txtWayAddress"
        Me.txtWayAddress.ReadOnly = True
        Me.txtWayAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWayAddress.Size = New System.Drawing.Size(304, 32)
        Me.txtWayAddress.TabIndex = 224
        Me.txtWayAddress.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(168, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 24)
        Me.Label10.TabIndex = 223
        Me.Label10.Text = "Kilometres"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(24, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 32)
        Me.Label9.TabIndex = 222
        Me.Label9.Text = "Radial Distance From Way Point"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWayPointDist
        '
        Me.txtWayPointDist.BackColor = System.Drawing.Color.Honeydew
        Me.txtWayPointDist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWayPointDist.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWayPointDist.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWayPointDist.Location = New System.Drawing.Point(128, 176)
        Me.txtWayPointDist.MaxLength = 3
        Me.txtWayPointDist.Name = "txtWayPointDist"
        Me.txtWayPointDist.Size = New System.Drawing.Size(40, 21)
        Me.txtWayPointDist.TabIndex = 7
        '
        'pWayPoints
        '
        Me.pWayPoints.Controls.Add(Me.cbEnabled)
        Me.pWayPoints.Controls.Add(Me.cbForce)
        Me.pWayPoints.Controls.Add(Me.cbHide)
        Me.pWayPoints.Controls.Add(Me.Label7)
        Me.pWayPoints.Controls.Add(Me.btnOrderDown)
        Me.pWayPoints.Controls.Add(Me.lviewWayPoints)
        Me.pWayPoints.Controls.Add(Me.btnOrderUp)
        Me.pWayPoints.Controls.Add(Me.btnRemovePoint)
        Me.pWayPoints.Location = New System.Drawing.Point(128, 208)
        Me.pWayPoints.Name = "pWayPoints"
        Me.pWayPoints.Size = New System.Drawing.Size(776, 176)
        Me.pWayPoints.TabIndex = 220
        '
        'cbEnabled
        '
        Me.cbEnabled.AutoSize = True
        Me.cbEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbEnabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnabled.ForeColor = System.Drawing.Color.Navy
        Me.cbEnabled.Location = New System.Drawing.Point(614, 153)
        Me.cbEnabled.Name = "cbEnabled"
        Me.cbEnabled.Size = New System.Drawing.Size(116, 17)
        Me.cbEnabled.TabIndex = 242
        Me.cbEnabled.Text = "Route is Enabled"
        Me.cbEnabled.UseVisualStyleBackColor = True
        '
        'cbForce
        '
        Me.cbForce.AutoSize = True
        Me.cbForce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbForce.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbForce.ForeColor = System.Drawing.Color.Navy
        Me.cbForce.Location = New System.Drawing.Point(614, 136)
        Me.cbForce.Name = "cbForce"
        Me.cbForce.Size = New System.Drawing.Size(145, 17)
        Me.cbForce.TabIndex = 241
        Me.cbForce.Text = "Route is a force route"
        Me.cbForce.UseVisualStyleBackColor = True
        '
        'cbHide
        '
        Me.cbHide.AutoSize = True
        Me.cbHide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbHide.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHide.ForeColor = System.Drawing.Color.Navy
        Me.cbHide.Location = New System.Drawing.Point(614, 119)
        Me.cbHide.Name = "cbHide"
        Me.cbHide.Size = New System.Drawing.Size(146, 17)
        Me.cbHide.TabIndex = 241
        Me.cbHide.Text = "Hide route from users"
        Me.cbHide.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(480, 32)
        Me.Label7.TabIndex = 240
        Me.Label7.Text = "Note:  Order 1 is the Start Point and the Last number in the Order is the End Poi" & _
            "nt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            Everything else in between are dro" & _
            "p off points on the journey."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOrderDown
        '
        Me.btnOrderDown.BackColor = System.Drawing.Color.White
        Me.btnOrderDown.Enabled = False
        Me.btnOrderDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrderDown.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOrderDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrderDown.ImageIndex = 5
        Me.btnOrderDown.ImageList = Me.ilSmall
        Me.btnOrderDown.Location = New System.Drawing.Point(608, 40)
        Me.btnOrderDown.Name = "btnOrderDown"
        Me.btnOrderDown.Size = New System.Drawing.Size(152, 32)
        Me.btnOrderDown.TabIndex = 211
        Me.btnOrderDown.TabStop = False
        Me.btnOrderDown.Text = "Move Order Down"
        Me.btnOrderDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOrderDown.UseVisualStyleBackColor = False
        '
        'lviewWayPoints
        '
        Me.lviewWayPoints.BackColor = System.Drawing.Color.MistyRose
        Me.lviewWayPoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewWayPoints.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Order, Me.WayPointCode, Me.WayPointRef, Me.WayPointCity, Me.WayPointDesc, Me.WayPointDist, Me.EASTINGS, Me.NORTHINGS})
        Me.lviewWayPoints.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewWayPoints.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewWayPoints.FullRowSelect = True
        Me.lviewWayPoints.GridLines = True
        Me.lviewWayPoints.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewWayPoints.HideSelection = False
        Me.lviewWayPoints.Location = New System.Drawing.Point(0, 0)
        Me.lviewWayPoints.MultiSelect = False
        Me.lviewWayPoints.Name = "lviewWayPoints"
        Me.lviewWayPoints.Size = New System.Drawing.Size(600, 136)
        Me.lviewWayPoints.TabIndex = 209
        Me.lviewWayPoints.TabStop = False
        Me.lviewWayPoints.UseCompatibleStateImageBehavior = False
        Me.lviewWayPoints.View = System.Windows.Forms.View.Details
        '
        'Order
        '
        Me.Order.Text = "Order"
        Me.Order.Width = 45
        '
        'WayPointCode
        '
        Me.WayPointCode.Text = "Way Point Code"
        Me.WayPointCode.Width = 90
        '
        'WayPointRef
        '
        Me.WayPointRef.Text = "Way Point Ref"
        Me.WayPointRef.Width = 85
        '
        'WayPointCity
        '
        Me.WayPointCity.Text = "Way Point City"
        Me.WayPointCity.Width = 90
        '
        'WayPointDesc
        '
        Me.WayPointDesc.Text = "Way Point Desc"
        Me.WayPointDesc.Width = 90
        '
        'WayPointDist
        '
        Me.WayPointDist.Text = "Dist From Way Point"
        Me.WayPointDist.Width = 110
        '
        'EASTINGS
        '
        Me.EASTINGS.Text = "EASTINGS"
        '
        'NORTHINGS
        '
        Me.NORTHINGS.Text = "NORTHINGS"
        '
        'btnOrderUp
        '
        Me.btnOrderUp.BackColor = System.Drawing.Color.White
        Me.btnOrderUp.Enabled = False
        Me.btnOrderUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrderUp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOrderUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrderUp.ImageIndex = 2
        Me.btnOrderUp.ImageList = Me.ilSmall
        Me.btnOrderUp.Location = New System.Drawing.Point(608, 0)
        Me.btnOrderUp.Name = "btnOrderUp"
        Me.btnOrderUp.Size = New System.Drawing.Size(152, 32)
        Me.btnOrderUp.TabIndex = 210
        Me.btnOrderUp.TabStop = False
        Me.btnOrderUp.Text = "Move Order Up"
        Me.btnOrderUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOrderUp.UseVisualStyleBackColor = False
        '
        'btnRemovePoint
        '
        Me.btnRemovePoint.BackColor = System.Drawing.Color.White
        Me.btnRemovePoint.Enabled = False
        Me.btnRemovePoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePoint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemovePoint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemovePoint.ImageIndex = 6
        Me.btnRemovePoint.ImageList = Me.ilSmall
        Me.btnRemovePoint.Location = New System.Drawing.Point(608, 80)
        Me.btnRemovePoint.Name = "btnRemovePoint"
        Me.btnRemovePoint.Size = New System.Drawing.Size(152, 32)
        Me.btnRemovePoint.TabIndex = 212
        Me.btnRemovePoint.TabStop = False
        Me.btnRemovePoint.Text = "Remove Way Point"
        Me.btnRemovePoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemovePoint.UseVisualStyleBackColor = False
        '
        'btnAddPoint
        '
        Me.btnAddPoint.BackColor = System.Drawing.Color.White
        Me.btnAddPoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPoint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddPoint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddPoint.ImageIndex = 3
        Me.btnAddPoint.ImageList = Me.ilSmall
        Me.btnAddPoint.Location = New System.Drawing.Point(248, 168)
        Me.btnAddPoint.Name = "btnAddPoint"
        Me.btnAddPoint.Size = New System.Drawing.Size(128, 32)
        Me.btnAddPoint.TabIndex = 4
        Me.btnAddPoint.TabStop = False
        Me.btnAddPoint.Text = "Add Way Point"
        Me.btnAddPoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddPoint.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(24, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 24)
        Me.Label4.TabIndex = 137
        Me.Label4.Text = "Route Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRouteName
        '
        Me.txtRouteName.BackColor = System.Drawing.Color.Honeydew
        Me.txtRouteName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRouteName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRouteName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRouteName.Location = New System.Drawing.Point(128, 8)
        Me.txtRouteName.MaxLength = 20
        Me.txtRouteName.Name = "txtRouteName"
        Me.txtRouteName.Size = New System.Drawing.Size(160, 21)
        Me.txtRouteName.TabIndex = 0
        '
        'btnSaveRoute
        '
        Me.btnSaveRoute.BackColor = System.Drawing.Color.White
        Me.btnSaveRoute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveRoute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveRoute.ImageIndex = 0
        Me.btnSaveRoute.ImageList = Me.ilSmall
        Me.btnSaveRoute.Location = New System.Drawing.Point(128, 392)
        Me.btnSaveRoute.Name = "btnSaveRoute"
        Me.btnSaveRoute.Size = New System.Drawing.Size(152, 32)
        Me.btnSaveRoute.TabIndex = 8
        Me.btnSaveRoute.TabStop = False
        Me.btnSaveRoute.Text = "Save as New Route"
        Me.btnSaveRoute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveRoute.UseVisualStyleBackColor = False
        '
        'frmDispAddRoute
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDispAddRoute"
        Me.Text = "frmDispAddRoute"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMain.PerformLayout()
        Me.pCity.ResumeLayout(False)
        Me.pCity.PerformLayout()
        Me.pGridRef.ResumeLayout(False)
        Me.pGridRef.PerformLayout()
        Me.pPostCode.ResumeLayout(False)
        Me.pPostCode.PerformLayout()
        Me.pWayPoints.ResumeLayout(False)
        Me.pWayPoints.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel

End Class
