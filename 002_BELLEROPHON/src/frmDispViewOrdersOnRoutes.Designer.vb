Partial Class frmDispViewOrdersOnRoutes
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDispViewOrdersOnRoutes))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.pMap = New System.Windows.Forms.Panel
        Me.pStatus = New System.Windows.Forms.Panel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pbStatus = New System.Windows.Forms.ProgressBar
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.pbMap = New System.Windows.Forms.PictureBox
        Me.cMenu2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewCheckedRoutesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsViewUnAssigned = New System.Windows.Forms.ToolStripMenuItem
        Me.CentreMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SwitchToPlainMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClearMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.FindPostCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindCityTownNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pbDetailMap = New System.Windows.Forms.PictureBox
        Me.pbPlainMap = New System.Windows.Forms.PictureBox
        Me.pLeft = New System.Windows.Forms.Panel
        Me.txtErrors = New System.Windows.Forms.TextBox
        Me.btnViewUnAssigned = New System.Windows.Forms.Button
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.btnShowShowrooms = New System.Windows.Forms.Button
        Me.btnFindCity = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.pRoutes = New System.Windows.Forms.Panel
        Me.lviewRoutes = New System.Windows.Forms.ListView
        Me.RouteName = New System.Windows.Forms.ColumnHeader
        Me.RouteDesc = New System.Windows.Forms.ColumnHeader
        Me.Color = New System.Windows.Forms.ColumnHeader
        Me.cMenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeselectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnRefreshList = New System.Windows.Forms.Button
        Me.btnSwapMaps = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPcode = New System.Windows.Forms.TextBox
        Me.btnFindPCode = New System.Windows.Forms.Button
        Me.btnClearMap = New System.Windows.Forms.Button
        Me.btnCentre = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.btnView = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.pMap.SuspendLayout()
        Me.pStatus.SuspendLayout()
        CType(Me.pbMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cMenu2.SuspendLayout()
        CType(Me.pbDetailMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPlainMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pLeft.SuspendLayout()
        Me.pRoutes.SuspendLayout()
        Me.cMenu1.SuspendLayout()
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
        Me.Label1.Text = "View Orders On Routes"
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
        Me.pMain.Controls.Add(Me.pMap)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 564)
        Me.pMain.TabIndex = 30
        '
        'pMap
        '
        Me.pMap.Controls.Add(Me.pStatus)
        Me.pMap.Controls.Add(Me.HScrollBar1)
        Me.pMap.Controls.Add(Me.VScrollBar1)
        Me.pMap.Controls.Add(Me.pbMap)
        Me.pMap.Controls.Add(Me.pbDetailMap)
        Me.pMap.Controls.Add(Me.pbPlainMap)
        Me.pMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMap.Location = New System.Drawing.Point(264, 0)
        Me.pMap.Name = "pMap"
        Me.pMap.Size = New System.Drawing.Size(662, 562)
        Me.pMap.TabIndex = 291
        '
        'pStatus
        '
        Me.pStatus.Controls.Add(Me.lblStatus)
        Me.pStatus.Controls.Add(Me.pbStatus)
        Me.pStatus.Location = New System.Drawing.Point(160, 328)
        Me.pStatus.Name = "pStatus"
        Me.pStatus.Size = New System.Drawing.Size(400, 40)
        Me.pStatus.TabIndex = 10
        Me.pStatus.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Navy
        Me.lblStatus.Location = New System.Drawing.Point(0, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 16)
        Me.lblStatus.TabIndex = 302
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbStatus
        '
        Me.pbStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbStatus.ForeColor = System.Drawing.Color.Navy
        Me.pbStatus.Location = New System.Drawing.Point(0, 16)
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(400, 24)
        Me.pbStatus.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbStatus.TabIndex = 9
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HScrollBar1.LargeChange = 40
        Me.HScrollBar1.Location = New System.Drawing.Point(0, 546)
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(646, 16)
        Me.HScrollBar1.SmallChange = 4
        Me.HScrollBar1.TabIndex = 4
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.LargeChange = 60
        Me.VScrollBar1.Location = New System.Drawing.Point(646, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(16, 562)
        Me.VScrollBar1.SmallChange = 6
        Me.VScrollBar1.TabIndex = 5
        '
        'pbMap
        '
        Me.pbMap.ContextMenuStrip = Me.cMenu2
        Me.pbMap.Location = New System.Drawing.Point(56, 48)
        Me.pbMap.Name = "pbMap"
        Me.pbMap.Size = New System.Drawing.Size(121, 73)
        Me.pbMap.TabIndex = 8
        Me.pbMap.TabStop = False
        '
        'cMenu2
        '
        Me.cMenu2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewCheckedRoutesToolStripMenuItem, Me.cmsViewUnAssigned, Me.CentreMapToolStripMenuItem, Me.SwitchToPlainMapToolStripMenuItem, Me.ClearMapToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.FindPostCodeToolStripMenuItem, Me.FindCityTownNameToolStripMenuItem})
        Me.cMenu2.Name = "cMenu2"
        Me.cMenu2.Size = New System.Drawing.Size(296, 186)
        '
        'ViewCheckedRoutesToolStripMenuItem
        '
        Me.ViewCheckedRoutesToolStripMenuItem.Name = "ViewCheckedRoutesToolStripMenuItem"
        Me.ViewCheckedRoutesToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ViewCheckedRoutesToolStripMenuItem.Text = "View Orders On Checked Routes"
        '
        'cmsViewUnAssigned
        '
        Me.cmsViewUnAssigned.Name = "cmsViewUnAssigned"
        Me.cmsViewUnAssigned.Size = New System.Drawing.Size(295, 22)
        Me.cmsViewUnAssigned.Text = "View All UnAssigned Order Between Dates"
        '
        'CentreMapToolStripMenuItem
        '
        Me.CentreMapToolStripMenuItem.Name = "CentreMapToolStripMenuItem"
        Me.CentreMapToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.CentreMapToolStripMenuItem.Text = "Centre Map"
        '
        'SwitchToPlainMapToolStripMenuItem
        '
        Me.SwitchToPlainMapToolStripMenuItem.Name = "SwitchToPlainMapToolStripMenuItem"
        Me.SwitchToPlainMapToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.SwitchToPlainMapToolStripMenuItem.Text = "Switch to Plain Map"
        '
        'ClearMapToolStripMenuItem
        '
        Me.ClearMapToolStripMenuItem.Name = "ClearMapToolStripMenuItem"
        Me.ClearMapToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.ClearMapToolStripMenuItem.Text = "Clear Map"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(295, 22)
        Me.ToolStripMenuItem2.Text = "Show Showrooms"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(292, 6)
        '
        'FindPostCodeToolStripMenuItem
        '
        Me.FindPostCodeToolStripMenuItem.Name = "FindPostCodeToolStripMenuItem"
        Me.FindPostCodeToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.FindPostCodeToolStripMenuItem.Text = "Find Post Code"
        '
        'FindCityTownNameToolStripMenuItem
        '
        Me.FindCityTownNameToolStripMenuItem.Name = "FindCityTownNameToolStripMenuItem"
        Me.FindCityTownNameToolStripMenuItem.Size = New System.Drawing.Size(295, 22)
        Me.FindCityTownNameToolStripMenuItem.Text = "Find City/Town Name"
        '
        'pbDetailMap
        '
        Me.pbDetailMap.Image = CType(resources.GetObject("pbDetailMap.Image"), System.Drawing.Image)
        Me.pbDetailMap.Location = New System.Drawing.Point(208, 160)
        Me.pbDetailMap.Name = "pbDetailMap"
        Me.pbDetailMap.Size = New System.Drawing.Size(128, 80)
        Me.pbDetailMap.TabIndex = 7
        Me.pbDetailMap.TabStop = False
        Me.pbDetailMap.Visible = False
        '
        'pbPlainMap
        '
        Me.pbPlainMap.Image = CType(resources.GetObject("pbPlainMap.Image"), System.Drawing.Image)
        Me.pbPlainMap.Location = New System.Drawing.Point(56, 160)
        Me.pbPlainMap.Name = "pbPlainMap"
        Me.pbPlainMap.Size = New System.Drawing.Size(128, 80)
        Me.pbPlainMap.TabIndex = 6
        Me.pbPlainMap.TabStop = False
        Me.pbPlainMap.Visible = False
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.txtErrors)
        Me.pLeft.Controls.Add(Me.btnViewUnAssigned)
        Me.pLeft.Controls.Add(Me.dtpFrom)
        Me.pLeft.Controls.Add(Me.Label5)
        Me.pLeft.Controls.Add(Me.dtpTo)
        Me.pLeft.Controls.Add(Me.Label3)
        Me.pLeft.Controls.Add(Me.txtCity)
        Me.pLeft.Controls.Add(Me.btnShowShowrooms)
        Me.pLeft.Controls.Add(Me.btnFindCity)
        Me.pLeft.Controls.Add(Me.Label2)
        Me.pLeft.Controls.Add(Me.pRoutes)
        Me.pLeft.Controls.Add(Me.btnSwapMaps)
        Me.pLeft.Controls.Add(Me.Label4)
        Me.pLeft.Controls.Add(Me.txtPcode)
        Me.pLeft.Controls.Add(Me.btnFindPCode)
        Me.pLeft.Controls.Add(Me.btnClearMap)
        Me.pLeft.Controls.Add(Me.btnCentre)
        Me.pLeft.Controls.Add(Me.TextBox3)
        Me.pLeft.Controls.Add(Me.TextBox2)
        Me.pLeft.Controls.Add(Me.btnView)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(264, 562)
        Me.pLeft.TabIndex = 290
        '
        'txtErrors
        '
        Me.txtErrors.BackColor = System.Drawing.Color.MistyRose
        Me.txtErrors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtErrors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErrors.ForeColor = System.Drawing.Color.DarkRed
        Me.txtErrors.Location = New System.Drawing.Point(0, 384)
        Me.txtErrors.MaxLength = 10
        Me.txtErrors.Multiline = True
        Me.txtErrors.Name = "txtErrors"
        Me.txtErrors.ReadOnly = True
        Me.txtErrors.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtErrors.Size = New System.Drawing.Size(264, 48)
        Me.txtErrors.TabIndex = 309
        '
        'btnViewUnAssigned
        '
        Me.btnViewUnAssigned.BackColor = System.Drawing.Color.White
        Me.btnViewUnAssigned.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewUnAssigned.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewUnAssigned.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewUnAssigned.ImageIndex = 0
        Me.btnViewUnAssigned.Location = New System.Drawing.Point(8, 256)
        Me.btnViewUnAssigned.Name = "btnViewUnAssigned"
        Me.btnViewUnAssigned.Size = New System.Drawing.Size(144, 34)
        Me.btnViewUnAssigned.TabIndex = 304
        Me.btnViewUnAssigned.TabStop = False
        Me.btnViewUnAssigned.Text = "View All UnAssigned" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Orders Between Dates"
        Me.btnViewUnAssigned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewUnAssigned.UseVisualStyleBackColor = False
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(24, 304)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(106, 21)
        Me.dtpFrom.TabIndex = 307
        Me.dtpFrom.TabStop = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(16, 288)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 16)
        Me.Label5.TabIndex = 308
        Me.Label5.Text = "Order Date From"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(136, 304)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(106, 21)
        Me.dtpTo.TabIndex = 305
        Me.dtpTo.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(136, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 16)
        Me.Label3.TabIndex = 306
        Me.Label3.Text = "Order Date To"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.Honeydew
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCity.Location = New System.Drawing.Point(80, 352)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(137, 21)
        Me.txtCity.TabIndex = 300
        '
        'btnShowShowrooms
        '
        Me.btnShowShowrooms.BackColor = System.Drawing.Color.White
        Me.btnShowShowrooms.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowShowrooms.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowShowrooms.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowShowrooms.ImageIndex = 0
        Me.btnShowShowrooms.Location = New System.Drawing.Point(168, 256)
        Me.btnShowShowrooms.Name = "btnShowShowrooms"
        Me.btnShowShowrooms.Size = New System.Drawing.Size(88, 32)
        Me.btnShowShowrooms.TabIndex = 303
        Me.btnShowShowrooms.TabStop = False
        Me.btnShowShowrooms.Text = "Show Showrooms"
        Me.btnShowShowrooms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowShowrooms.UseVisualStyleBackColor = False
        '
        'btnFindCity
        '
        Me.btnFindCity.BackColor = System.Drawing.Color.White
        Me.btnFindCity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindCity.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindCity.ImageIndex = 2
        Me.btnFindCity.Location = New System.Drawing.Point(216, 352)
        Me.btnFindCity.Name = "btnFindCity"
        Me.btnFindCity.Size = New System.Drawing.Size(41, 21)
        Me.btnFindCity.TabIndex = 302
        Me.btnFindCity.TabStop = False
        Me.btnFindCity.Text = "Find"
        Me.btnFindCity.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(9, 352)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 24)
        Me.Label2.TabIndex = 301
        Me.Label2.Text = "City/Town" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pRoutes
        '
        Me.pRoutes.Controls.Add(Me.lviewRoutes)
        Me.pRoutes.Controls.Add(Me.btnRefreshList)
        Me.pRoutes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pRoutes.Location = New System.Drawing.Point(0, 0)
        Me.pRoutes.Name = "pRoutes"
        Me.pRoutes.Size = New System.Drawing.Size(264, 168)
        Me.pRoutes.TabIndex = 299
        '
        'lviewRoutes
        '
        Me.lviewRoutes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewRoutes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lviewRoutes.CheckBoxes = True
        Me.lviewRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.RouteName, Me.RouteDesc, Me.Color})
        Me.lviewRoutes.ContextMenuStrip = Me.cMenu1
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
        Me.lviewRoutes.Size = New System.Drawing.Size(264, 136)
        Me.lviewRoutes.TabIndex = 289
        Me.lviewRoutes.TabStop = False
        Me.lviewRoutes.UseCompatibleStateImageBehavior = False
        Me.lviewRoutes.View = System.Windows.Forms.View.Details
        '
        'RouteName
        '
        Me.RouteName.Text = "Route Name"
        Me.RouteName.Width = 100
        '
        'RouteDesc
        '
        Me.RouteDesc.Text = "Route Description"
        Me.RouteDesc.Width = 110
        '
        'Color
        '
        Me.Color.Text = "Color"
        Me.Color.Width = 40
        '
        'cMenu1
        '
        Me.cMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.DeselectAllToolStripMenuItem})
        Me.cMenu1.Name = "cMenu1"
        Me.cMenu1.Size = New System.Drawing.Size(137, 48)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'DeselectAllToolStripMenuItem
        '
        Me.DeselectAllToolStripMenuItem.Name = "DeselectAllToolStripMenuItem"
        Me.DeselectAllToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DeselectAllToolStripMenuItem.Text = "DeSelect All"
        '
        'btnRefreshList
        '
        Me.btnRefreshList.BackColor = System.Drawing.Color.White
        Me.btnRefreshList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshList.ImageIndex = 0
        Me.btnRefreshList.Location = New System.Drawing.Point(0, 136)
        Me.btnRefreshList.Name = "btnRefreshList"
        Me.btnRefreshList.Size = New System.Drawing.Size(264, 32)
        Me.btnRefreshList.TabIndex = 291
        Me.btnRefreshList.TabStop = False
        Me.btnRefreshList.Text = "Refresh List"
        Me.btnRefreshList.UseVisualStyleBackColor = False
        '
        'btnSwapMaps
        '
        Me.btnSwapMaps.BackColor = System.Drawing.Color.White
        Me.btnSwapMaps.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSwapMaps.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSwapMaps.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSwapMaps.ImageIndex = 1
        Me.btnSwapMaps.Location = New System.Drawing.Point(8, 216)
        Me.btnSwapMaps.Name = "btnSwapMaps"
        Me.btnSwapMaps.Size = New System.Drawing.Size(144, 32)
        Me.btnSwapMaps.TabIndex = 298
        Me.btnSwapMaps.TabStop = False
        Me.btnSwapMaps.Text = "Switch to Plain Map"
        Me.btnSwapMaps.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSwapMaps.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(56, 328)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 297
        Me.Label4.Text = "Post Code"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPcode
        '
        Me.txtPcode.BackColor = System.Drawing.Color.Honeydew
        Me.txtPcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPcode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPcode.Location = New System.Drawing.Point(129, 328)
        Me.txtPcode.MaxLength = 10
        Me.txtPcode.Name = "txtPcode"
        Me.txtPcode.Size = New System.Drawing.Size(88, 21)
        Me.txtPcode.TabIndex = 296
        '
        'btnFindPCode
        '
        Me.btnFindPCode.BackColor = System.Drawing.Color.White
        Me.btnFindPCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindPCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindPCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindPCode.ImageIndex = 2
        Me.btnFindPCode.Location = New System.Drawing.Point(216, 328)
        Me.btnFindPCode.Name = "btnFindPCode"
        Me.btnFindPCode.Size = New System.Drawing.Size(41, 21)
        Me.btnFindPCode.TabIndex = 295
        Me.btnFindPCode.TabStop = False
        Me.btnFindPCode.Text = "Find"
        Me.btnFindPCode.UseVisualStyleBackColor = False
        '
        'btnClearMap
        '
        Me.btnClearMap.BackColor = System.Drawing.Color.White
        Me.btnClearMap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearMap.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearMap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearMap.ImageIndex = 0
        Me.btnClearMap.Location = New System.Drawing.Point(168, 216)
        Me.btnClearMap.Name = "btnClearMap"
        Me.btnClearMap.Size = New System.Drawing.Size(88, 34)
        Me.btnClearMap.TabIndex = 294
        Me.btnClearMap.TabStop = False
        Me.btnClearMap.Text = "Clear Map"
        Me.btnClearMap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearMap.UseVisualStyleBackColor = False
        '
        'btnCentre
        '
        Me.btnCentre.BackColor = System.Drawing.Color.White
        Me.btnCentre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCentre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCentre.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCentre.ImageIndex = 0
        Me.btnCentre.Location = New System.Drawing.Point(168, 176)
        Me.btnCentre.Name = "btnCentre"
        Me.btnCentre.Size = New System.Drawing.Size(88, 32)
        Me.btnCentre.TabIndex = 293
        Me.btnCentre.TabStop = False
        Me.btnCentre.Text = "Centre Map"
        Me.btnCentre.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCentre.UseVisualStyleBackColor = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 480)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(96, 21)
        Me.TextBox3.TabIndex = 292
        Me.TextBox3.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 456)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(96, 21)
        Me.TextBox2.TabIndex = 291
        Me.TextBox2.Visible = False
        '
        'btnView
        '
        Me.btnView.BackColor = System.Drawing.Color.White
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnView.ImageIndex = 0
        Me.btnView.Location = New System.Drawing.Point(8, 176)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(144, 32)
        Me.btnView.TabIndex = 290
        Me.btnView.TabStop = False
        Me.btnView.Text = "View Assigned Orders" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "On Checked Routes"
        Me.btnView.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnView.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "TRFFC15.ICO")
        Me.ImageList1.Images.SetKeyName(1, "traff4.ico")
        Me.ImageList1.Images.SetKeyName(2, "Traff3.ico")
        Me.ImageList1.Images.SetKeyName(3, "traf2.ico")
        Me.ImageList1.Images.SetKeyName(4, "Traff7.ico")
        Me.ImageList1.Images.SetKeyName(5, "traff5.ico")
        Me.ImageList1.Images.SetKeyName(6, "Traff6.ico")
        Me.ImageList1.Images.SetKeyName(7, "Traff9.ico")
        '
        'frmDispViewOrdersOnRoutes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDispViewOrdersOnRoutes"
        Me.Text = "frmDispViewOrdersOnRoutes"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.pMap.ResumeLayout(False)
        Me.pStatus.ResumeLayout(False)
        CType(Me.pbMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cMenu2.ResumeLayout(False)
        CType(Me.pbDetailMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPlainMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pLeft.ResumeLayout(False)
        Me.pLeft.PerformLayout()
        Me.pRoutes.ResumeLayout(False)
        Me.cMenu1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents lviewRoutes As System.Windows.Forms.ListView
    Friend WithEvents RouteName As System.Windows.Forms.ColumnHeader
    Friend WithEvents RouteDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents pMap As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnCentre As System.Windows.Forms.Button
    Friend WithEvents btnClearMap As System.Windows.Forms.Button
    Friend WithEvents btnFindPCode As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPcode As System.Windows.Forms.TextBox
    Friend WithEvents btnSwapMaps As System.Windows.Forms.Button
    Friend WithEvents pbPlainMap As System.Windows.Forms.PictureBox
    Friend WithEvents pbDetailMap As System.Windows.Forms.PictureBox
    Friend WithEvents cMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeselectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbMap As System.Windows.Forms.PictureBox
    Friend WithEvents Color As System.Windows.Forms.ColumnHeader
    Friend WithEvents cMenu2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewCheckedRoutesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CentreMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SwitchToPlainMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pRoutes As System.Windows.Forms.Panel
    Friend WithEvents btnRefreshList As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents btnFindCity As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindPostCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindCityTownNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnShowShowrooms As System.Windows.Forms.Button
    Friend WithEvents pStatus As System.Windows.Forms.Panel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents pbStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents btnViewUnAssigned As System.Windows.Forms.Button
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtErrors As System.Windows.Forms.TextBox
    Friend WithEvents cmsViewUnAssigned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
End Class
