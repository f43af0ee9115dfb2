Partial Class frmStockRecords
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'btUpdate
        '
        Me.btUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdate.Location = New System.Drawing.Point(184, 8)
        Me.btUpdate.Name = "btUpdate"
        Me.btUpdate.Size = New System.Drawing.Size(112, 23)
        Me.btUpdate.TabIndex = 50
        Me.btUpdate.Text = "Update"
        Me.btUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdate.UseVisualStyleBackColor = False
        '
        'btAddSubFromCode
        '
        Me.btAddSubFromCode.BackColor = System.Drawing.Color.Transparent
        Me.btAddSubFromCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddSubFromCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddSubFromCode.Image = CType(resources.GetObject("btAddSubFromCode.Image"), System.Drawing.Image)
        Me.btAddSubFromCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddSubFromCode.Location = New System.Drawing.Point(8, 8)
        Me.btAddSubFromCode.Name = "btAddSubFromCode"
        Me.btAddSubFromCode.Size = New System.Drawing.Size(168, 23)
        Me.btAddSubFromCode.TabIndex = 50
        Me.btAddSubFromCode.Text = "Add component by code"
        Me.btAddSubFromCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddSubFromCode.UseVisualStyleBackColor = False
        '
        'tbAddCode
        '
        Me.tbAddCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbAddCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbAddCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbAddCode.Location = New System.Drawing.Point(364, 8)
        Me.tbAddCode.Name = "tbAddCode"
        Me.tbAddCode.Size = New System.Drawing.Size(156, 20)
        Me.tbAddCode.TabIndex = 10
        '
        'tbQTY
        '
        Me.tbQTY.BackColor = System.Drawing.Color.Honeydew
        Me.tbQTY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbQTY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbQTY.Location = New System.Drawing.Point(364, 44)
        Me.tbQTY.Name = "tbQTY"
        Me.tbQTY.Size = New System.Drawing.Size(156, 20)
        Me.tbQTY.TabIndex = 10
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 72)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.SplitterPanel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvBom)
        '
        'SplitContainer1.SplitterPanel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvBOM)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel15)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel19)
        Me.SplitContainer1.Size = New System.Drawing.Size(512, 294)
        Me.SplitContainer1.SplitterDistance = 107
        Me.SplitContainer1.TabIndex = 79
        '
        'tvBom
        '
        Me.tvBom.BackColor = System.Drawing.Color.MistyRose
        Me.tvBom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvBom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvBom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvBom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tvBom.Location = New System.Drawing.Point(0, 0)
        Me.tvBom.Name = "tvBom"
        Me.tvBom.Size = New System.Drawing.Size(512, 107)
        Me.tvBom.TabIndex = 75
        '
        'lvBOM
        '
        Me.lvBOM.BackColor = System.Drawing.Color.MistyRose
        Me.lvBOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvBOM.CheckBoxes = True
        Me.lvBOM.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42})
        Me.lvBOM.ContextMenuStrip = Me.cmAll
        Me.lvBOM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvBOM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvBOM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvBOM.FullRowSelect = True
        Me.lvBOM.GridLines = True
        Me.lvBOM.HideSelection = False
        Me.lvBOM.Location = New System.Drawing.Point(0, 0)
        Me.lvBOM.MultiSelect = False
        Me.lvBOM.Name = "lvBOM"
        Me.lvBOM.Size = New System.Drawing.Size(457, 125)
        Me.lvBOM.TabIndex = 74
        Me.lvBOM.UseCompatibleStateImageBehavior = False
        Me.lvBOM.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Our Code"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "ID"
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "SYSID"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "X"
        Me.ColumnHeader14.Width = 40
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Y"
        Me.ColumnHeader15.Width = 40
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Z"
        Me.ColumnHeader16.Width = 40
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Qty"
        Me.ColumnHeader34.Width = 35
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Handing"
        Me.ColumnHeader35.Width = 55
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "MadeIn"
        Me.ColumnHeader40.Width = 50
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "Swappable"
        Me.ColumnHeader41.Width = 65
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "SwapItem"
        Me.ColumnHeader42.Width = 65
        '
        'cmAll
        '
        Me.cmAll.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.DeSelectAllToolStripMenuItem})
        Me.cmAll.Name = "cmAll"
        Me.cmAll.Size = New System.Drawing.Size(137, 48)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'DeSelectAllToolStripMenuItem
        '
        Me.DeSelectAllToolStripMenuItem.Name = "DeSelectAllToolStripMenuItem"
        Me.DeSelectAllToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DeSelectAllToolStripMenuItem.Text = "DeSelect All"
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.btnMoveBomDown)
        Me.Panel15.Controls.Add(Me.btnMoveBomUp)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel15.Location = New System.Drawing.Point(457, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(55, 125)
        Me.Panel15.TabIndex = 75
        '
        'btnMoveBomDown
        '
        Me.btnMoveBomDown.BackColor = System.Drawing.Color.Transparent
        Me.btnMoveBomDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnMoveBomDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMoveBomDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoveBomDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMoveBomDown.Location = New System.Drawing.Point(0, 100)
        Me.btnMoveBomDown.Name = "btnMoveBomDown"
        Me.btnMoveBomDown.Size = New System.Drawing.Size(53, 23)
        Me.btnMoveBomDown.TabIndex = 52
        Me.btnMoveBomDown.Text = "Down"
        Me.btnMoveBomDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMoveBomDown.UseVisualStyleBackColor = False
        '
        'btnMoveBomUp
        '
        Me.btnMoveBomUp.BackColor = System.Drawing.Color.Transparent
        Me.btnMoveBomUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnMoveBomUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMoveBomUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoveBomUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMoveBomUp.Location = New System.Drawing.Point(0, 0)
        Me.btnMoveBomUp.Name = "btnMoveBomUp"
        Me.btnMoveBomUp.Size = New System.Drawing.Size(53, 23)
        Me.btnMoveBomUp.TabIndex = 51
        Me.btnMoveBomUp.Text = "Up"
        Me.btnMoveBomUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMoveBomUp.UseVisualStyleBackColor = False
        '
        'Panel19
        '
        Me.Panel19.Controls.Add(Me.tbSwapItemSearch)
        Me.Panel19.Controls.Add(Me.Label65)
        Me.Panel19.Controls.Add(Me.btnSetSwapItemAll)
        Me.Panel19.Controls.Add(Me.btnSwapItemSearch)
        Me.Panel19.Controls.Add(Me.btnSetSwapItem)
        Me.Panel19.Controls.Add(Me.btnMarkSwapItem)
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel19.Location = New System.Drawing.Point(0, 125)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(512, 58)
        Me.Panel19.TabIndex = 76
        '
        'tbSwapItemSearch
        '
        Me.tbSwapItemSearch.BackColor = System.Drawing.Color.Honeydew
        Me.tbSwapItemSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbSwapItemSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbSwapItemSearch.Location = New System.Drawing.Point(105, 31)
        Me.tbSwapItemSearch.Name = "tbSwapItemSearch"
        Me.tbSwapItemSearch.Size = New System.Drawing.Size(79, 21)
        Me.tbSwapItemSearch.TabIndex = 55
        Me.tbSwapItemSearch.Tag = "0"
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label65.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label65.ImageList = Me.ImageList1
        Me.Label65.Location = New System.Drawing.Point(3, 30)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(105, 20)
        Me.Label65.TabIndex = 78
        Me.Label65.Text = "Swap Item Code"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSetSwapItemAll
        '
        Me.btnSetSwapItemAll.BackColor = System.Drawing.Color.Transparent
        Me.btnSetSwapItemAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetSwapItemAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetSwapItemAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetSwapItemAll.Location = New System.Drawing.Point(356, 6)
        Me.btnSetSwapItemAll.Name = "btnSetSwapItemAll"
        Me.btnSetSwapItemAll.Size = New System.Drawing.Size(153, 48)
        Me.btnSetSwapItemAll.TabIndex = 57
        Me.btnSetSwapItemAll.Text = "Apply Swappable Item to All Other BOM Items"
        Me.btnSetSwapItemAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetSwapItemAll.UseVisualStyleBackColor = False
        '
        'btnSwapItemSearch
        '
        Me.btnSwapItemSearch.BackColor = System.Drawing.Color.Transparent
        Me.btnSwapItemSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSwapItemSearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSwapItemSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSwapItemSearch.Location = New System.Drawing.Point(183, 31)
        Me.btnSwapItemSearch.Name = "btnSwapItemSearch"
        Me.btnSwapItemSearch.Size = New System.Drawing.Size(31, 21)
        Me.btnSwapItemSearch.TabIndex = 56
        Me.btnSwapItemSearch.Text = "..."
        Me.btnSwapItemSearch.UseVisualStyleBackColor = False
        '
        'btnSetSwapItem
        '
        Me.btnSetSwapItem.BackColor = System.Drawing.Color.Transparent
        Me.btnSetSwapItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetSwapItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetSwapItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetSwapItem.Location = New System.Drawing.Point(219, 31)
        Me.btnSetSwapItem.Name = "btnSetSwapItem"
        Me.btnSetSwapItem.Size = New System.Drawing.Size(131, 23)
        Me.btnSetSwapItem.TabIndex = 54
        Me.btnSetSwapItem.Text = "Set Swappable Item"
        Me.btnSetSwapItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetSwapItem.UseVisualStyleBackColor = False
        '
        'btnMarkSwapItem
        '
        Me.btnMarkSwapItem.BackColor = System.Drawing.Color.Transparent
        Me.btnMarkSwapItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMarkSwapItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMarkSwapItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMarkSwapItem.Location = New System.Drawing.Point(3, 6)
        Me.btnMarkSwapItem.Name = "btnMarkSwapItem"
        Me.btnMarkSwapItem.Size = New System.Drawing.Size(210, 23)
        Me.btnMarkSwapItem.TabIndex = 53
        Me.btnMarkSwapItem.Text = "Set/Unset BOM item as Swappable"
        Me.btnMarkSwapItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMarkSwapItem.UseVisualStyleBackColor = False
        '
        'lShortDescBOM
        '
        Me.lShortDescBOM.BackColor = System.Drawing.Color.MistyRose
        Me.lShortDescBOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lShortDescBOM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lShortDescBOM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lShortDescBOM.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lShortDescBOM.ImageList = Me.ImageList1
        Me.lShortDescBOM.Location = New System.Drawing.Point(8, 40)
        Me.lShortDescBOM.Name = "lShortDescBOM"
        Me.lShortDescBOM.Size = New System.Drawing.Size(512, 24)
        Me.lShortDescBOM.TabIndex = 76
        Me.lShortDescBOM.Text = "This is The Short Description"
        '
        'tpSuppliers
        '
        Me.tpSuppliers.BackColor = System.Drawing.Color.Transparent
        Me.tpSuppliers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpSuppliers.Controls.Add(Me.Panel14)
        Me.tpSuppliers.Controls.Add(Me.Panel13)
        Me.tpSuppliers.Controls.Add(Me.txtFindRangeLvl)
        Me.tpSuppliers.Controls.Add(Me.Label114)
        Me.tpSuppliers.Controls.Add(Me.lrAvail)
        Me.tpSuppliers.Controls.Add(Me.Label87)
        Me.tpSuppliers.Controls.Add(Me.lrLOCSYSID)
        Me.tpSuppliers.Controls.Add(Me.Label50)
        Me.tpSuppliers.ImageIndex = 1
        Me.tpSuppliers.Location = New System.Drawing.Point(4, 23)
        Me.tpSuppliers.Name = "tpSuppliers"
        Me.tpSuppliers.Size = New System.Drawing.Size(534, 473)
        Me.tpSuppliers.TabIndex = 4
        Me.tpSuppliers.Text = "Levels"
        Me.tpSuppliers.UseVisualStyleBackColor = True
        Me.tpSuppliers.Visible = False
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.lvRangeLevels)
        Me.Panel14.Controls.Add(Me.lCodeInRange)
        Me.Panel14.Location = New System.Drawing.Point(8, 64)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(336, 232)
        Me.Panel14.TabIndex = 112
        '
        'lvRangeLevels
        '
        Me.lvRangeLevels.BackColor = System.Drawing.Color.MistyRose
        Me.lvRangeLevels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRangeLevels.CheckBoxes = True
        Me.lvRangeLevels.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader13, Me.ColumnHeader19})
        Me.lvRangeLevels.ContextMenuStrip = Me.cmAll
        Me.lvRangeLevels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvRangeLevels.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRangeLevels.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRangeLevels.FullRowSelect = True
        Me.lvRangeLevels.GridLines = True
        Me.lvRangeLevels.HideSelection = False
        Me.lvRangeLevels.Location = New System.Drawing.Point(0, 0)
        Me.lvRangeLevels.MultiSelect = False
        Me.lvRangeLevels.Name = "lvRangeLevels"
        Me.lvRangeLevels.Size = New System.Drawing.Size(336, 208)
        Me.lvRangeLevels.TabIndex = 74
        Me.lvRangeLevels.UseCompatibleStateImageBehavior = False
        Me.lvRangeLevels.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Range"
        Me.ColumnHeader10.Width = 242
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "ID"
        Me.ColumnHeader13.Width = 72
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "RangeID"
        Me.ColumnHeader19.Width = 70
        '
        'lCodeInRange
        '
        Me.lCodeInRange.BackColor = System.Drawing.Color.MistyRose
        Me.lCodeInRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCodeInRange.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lCodeInRange.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCodeInRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCodeInRange.Location = New System.Drawing.Point(0, 208)
        Me.lCodeInRange.Name = "lCodeInRange"
        Me.lCodeInRange.Size = New System.Drawing.Size(336, 24)
        Me.lCodeInRange.TabIndex = 75
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.lrUnAlloc)
        Me.Panel13.Controls.Add(Me.Label105)
        Me.Panel13.Controls.Add(Me.btnDelLvlLoc)
        Me.Panel13.Controls.Add(Me.lrRack)
        Me.Panel13.Controls.Add(Me.lrOnOrd)
        Me.Panel13.Controls.Add(Me.Label115)
        Me.Panel13.Controls.Add(Me.btrAddNewLoc)
        Me.Panel13.Controls.Add(Me.btrGetLocations)
        Me.Panel13.Controls.Add(Me.Label81)
        Me.Panel13.Controls.Add(Me.Label83)
        Me.Panel13.Controls.Add(Me.lrLocLev)
        Me.Panel13.Controls.Add(Me.btNextRLoc)
        Me.Panel13.Controls.Add(Me.Label85)
        Me.Panel13.Controls.Add(Me.btPrevRLoc)
        Me.Panel13.Controls.Add(Me.Label86)
        Me.Panel13.Controls.Add(Me.lrLocTot)
        Me.Panel13.Controls.Add(Me.lrLocN)
        Me.Panel13.Controls.Add(Me.lrBay)
        Me.Panel13.Controls.Add(Me.lrRow)
        Me.Panel13.Controls.Add(Me.lrBase)
        Me.Panel13.Controls.Add(Me.Label93)
        Me.Panel13.Controls.Add(Me.Label94)
        Me.Panel13.Controls.Add(Me.Label95)
        Me.Panel13.Controls.Add(Me.Label96)
        Me.Panel13.Controls.Add(Me.lrCur)
        Me.Panel13.Controls.Add(Me.lrAlloc)
        Me.Panel13.Controls.Add(Me.lrMin)
        Me.Panel13.Controls.Add(Me.Label100)
        Me.Panel13.Controls.Add(Me.lrMax)
        Me.Panel13.Controls.Add(Me.Label102)
        Me.Panel13.Controls.Add(Me.Label103)
        Me.Panel13.Controls.Add(Me.Label104)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel13.Location = New System.Drawing.Point(0, 324)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(532, 147)
        Me.Panel13.TabIndex = 111
        '
        'lrUnAlloc
        '
        Me.lrUnAlloc.BackColor = System.Drawing.Color.Honeydew
        Me.lrUnAlloc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrUnAlloc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrUnAlloc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrUnAlloc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrUnAlloc.ImageList = Me.ImageList1
        Me.lrUnAlloc.Location = New System.Drawing.Point(99, 126)
        Me.lrUnAlloc.Name = "lrUnAlloc"
        Me.lrUnAlloc.Size = New System.Drawing.Size(72, 20)
        Me.lrUnAlloc.TabIndex = 113
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.Transparent
        Me.Label105.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label105.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Navy
        Me.Label105.Location = New System.Drawing.Point(8, 127)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(96, 21)
        Me.Label105.TabIndex = 112
        Me.Label105.Text = "UnAllocated:"
        '
        'btnDelLvlLoc
        '
        Me.btnDelLvlLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnDelLvlLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelLvlLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelLvlLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelLvlLoc.Location = New System.Drawing.Point(408, 120)
        Me.btnDelLvlLoc.Name = "btnDelLvlLoc"
        Me.btnDelLvlLoc.Size = New System.Drawing.Size(120, 24)
        Me.btnDelLvlLoc.TabIndex = 111
        Me.btnDelLvlLoc.Text = "Remove Location"
        Me.btnDelLvlLoc.UseVisualStyleBackColor = False
        '
        'lrRack
        '
        Me.lrRack.BackColor = System.Drawing.Color.MistyRose
        Me.lrRack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrRack.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrRack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrRack.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrRack.ImageList = Me.ImageList1
        Me.lrRack.Location = New System.Drawing.Point(256, 96)
        Me.lrRack.Name = "lrRack"
        Me.lrRack.Size = New System.Drawing.Size(75, 20)
        Me.lrRack.TabIndex = 89
        Me.lrRack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lrOnOrd
        '
        Me.lrOnOrd.BackColor = System.Drawing.Color.Honeydew
        Me.lrOnOrd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrOnOrd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrOnOrd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrOnOrd.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrOnOrd.ImageList = Me.ImageList1
        Me.lrOnOrd.Location = New System.Drawing.Point(99, 102)
        Me.lrOnOrd.Name = "lrOnOrd"
        Me.lrOnOrd.Size = New System.Drawing.Size(72, 20)
        Me.lrOnOrd.TabIndex = 110
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label115.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.ForeColor = System.Drawing.Color.Navy
        Me.Label115.Location = New System.Drawing.Point(8, 102)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(88, 21)
        Me.Label115.TabIndex = 109
        Me.Label115.Text = "On Order:"
        '
        'btrAddNewLoc
        '
        Me.btrAddNewLoc.BackColor = System.Drawing.Color.Transparent
        Me.btrAddNewLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btrAddNewLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btrAddNewLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btrAddNewLoc.Location = New System.Drawing.Point(448, 8)
        Me.btrAddNewLoc.Name = "btrAddNewLoc"
        Me.btrAddNewLoc.Size = New System.Drawing.Size(80, 24)
        Me.btrAddNewLoc.TabIndex = 106
        Me.btrAddNewLoc.Text = "Add New"
        Me.btrAddNewLoc.UseVisualStyleBackColor = False
        '
        'btrGetLocations
        '
        Me.btrGetLocations.BackColor = System.Drawing.Color.Transparent
        Me.btrGetLocations.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btrGetLocations.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btrGetLocations.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btrGetLocations.Location = New System.Drawing.Point(480, 40)
        Me.btrGetLocations.Name = "btrGetLocations"
        Me.btrGetLocations.Size = New System.Drawing.Size(32, 20)
        Me.btrGetLocations.TabIndex = 103
        Me.btrGetLocations.Text = "..."
        Me.btrGetLocations.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btrGetLocations.UseVisualStyleBackColor = False
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.DarkGray
        Me.Label81.Location = New System.Drawing.Point(176, 8)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(8, 21)
        Me.Label81.TabIndex = 101
        Me.Label81.Text = "*"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Navy
        Me.Label83.Location = New System.Drawing.Point(185, 40)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(59, 16)
        Me.Label83.TabIndex = 100
        Me.Label83.Text = "Base:"
        '
        'lrLocLev
        '
        Me.lrLocLev.BackColor = System.Drawing.Color.Honeydew
        Me.lrLocLev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrLocLev.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrLocLev.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrLocLev.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrLocLev.ImageList = Me.ImageList1
        Me.lrLocLev.Location = New System.Drawing.Point(408, 96)
        Me.lrLocLev.Name = "lrLocLev"
        Me.lrLocLev.Size = New System.Drawing.Size(72, 20)
        Me.lrLocLev.TabIndex = 98
        Me.lrLocLev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btNextRLoc
        '
        Me.btNextRLoc.BackColor = System.Drawing.Color.Transparent
        Me.btNextRLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btNextRLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNextRLoc.Image = CType(resources.GetObject("btNextRLoc.Image"), System.Drawing.Image)
        Me.btNextRLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btNextRLoc.Location = New System.Drawing.Point(408, 8)
        Me.btNextRLoc.Name = "btNextRLoc"
        Me.btNextRLoc.Size = New System.Drawing.Size(32, 24)
        Me.btNextRLoc.TabIndex = 96
        Me.btNextRLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btNextRLoc.UseVisualStyleBackColor = False
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(344, 90)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(72, 32)
        Me.Label85.TabIndex = 99
        Me.Label85.Text = "Level at Location:"
        '
        'btPrevRLoc
        '
        Me.btPrevRLoc.BackColor = System.Drawing.Color.Transparent
        Me.btPrevRLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btPrevRLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPrevRLoc.Image = CType(resources.GetObject("btPrevRLoc.Image"), System.Drawing.Image)
        Me.btPrevRLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrevRLoc.Location = New System.Drawing.Point(368, 8)
        Me.btPrevRLoc.Name = "btPrevRLoc"
        Me.btPrevRLoc.Size = New System.Drawing.Size(32, 24)
        Me.btPrevRLoc.TabIndex = 97
        Me.btPrevRLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPrevRLoc.UseVisualStyleBackColor = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Navy
        Me.Label86.Location = New System.Drawing.Point(296, 8)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(24, 21)
        Me.Label86.TabIndex = 95
        Me.Label86.Text = "of"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lrLocTot
        '
        Me.lrLocTot.BackColor = System.Drawing.Color.MistyRose
        Me.lrLocTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrLocTot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrLocTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrLocTot.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrLocTot.ImageList = Me.ImageList1
        Me.lrLocTot.Location = New System.Drawing.Point(320, 8)
        Me.lrLocTot.Name = "lrLocTot"
        Me.lrLocTot.Size = New System.Drawing.Size(40, 20)
        Me.lrLocTot.TabIndex = 94
        Me.lrLocTot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lrLocN
        '
        Me.lrLocN.BackColor = System.Drawing.Color.MistyRose
        Me.lrLocN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrLocN.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrLocN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrLocN.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrLocN.ImageList = Me.ImageList1
        Me.lrLocN.Location = New System.Drawing.Point(256, 8)
        Me.lrLocN.Name = "lrLocN"
        Me.lrLocN.Size = New System.Drawing.Size(40, 20)
        Me.lrLocN.TabIndex = 92
        Me.lrLocN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lrBay
        '
        Me.lrBay.BackColor = System.Drawing.Color.MistyRose
        Me.lrBay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrBay.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrBay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrBay.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrBay.ImageList = Me.ImageList1
        Me.lrBay.Location = New System.Drawing.Point(408, 64)
        Me.lrBay.Name = "lrBay"
        Me.lrBay.Size = New System.Drawing.Size(72, 20)
        Me.lrBay.TabIndex = 90
        Me.lrBay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lrRow
        '
        Me.lrRow.BackColor = System.Drawing.Color.MistyRose
        Me.lrRow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrRow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrRow.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrRow.ImageList = Me.ImageList1
        Me.lrRow.Location = New System.Drawing.Point(256, 64)
        Me.lrRow.Name = "lrRow"
        Me.lrRow.Size = New System.Drawing.Size(75, 20)
        Me.lrRow.TabIndex = 91
        Me.lrRow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lrBase
        '
        Me.lrBase.BackColor = System.Drawing.Color.Honeydew
        Me.lrBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrBase.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrBase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrBase.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrBase.ImageList = Me.ImageList1
        Me.lrBase.Location = New System.Drawing.Point(257, 40)
        Me.lrBase.Name = "lrBase"
        Me.lrBase.Size = New System.Drawing.Size(224, 20)
        Me.lrBase.TabIndex = 88
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.Transparent
        Me.Label93.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.Navy
        Me.Label93.Location = New System.Drawing.Point(344, 64)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(43, 21)
        Me.Label93.TabIndex = 87
        Me.Label93.Text = "Bay:"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Transparent
        Me.Label94.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Navy
        Me.Label94.Location = New System.Drawing.Point(184, 96)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(59, 24)
        Me.Label94.TabIndex = 86
        Me.Label94.Text = "Rack:"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Navy
        Me.Label95.Location = New System.Drawing.Point(184, 64)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(59, 16)
        Me.Label95.TabIndex = 85
        Me.Label95.Text = "Row:"
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Navy
        Me.Label96.Location = New System.Drawing.Point(184, 8)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(80, 21)
        Me.Label96.TabIndex = 84
        Me.Label96.Text = "Location:"
        '
        'lrCur
        '
        Me.lrCur.BackColor = System.Drawing.Color.Honeydew
        Me.lrCur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrCur.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrCur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrCur.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrCur.ImageList = Me.ImageList1
        Me.lrCur.Location = New System.Drawing.Point(99, 54)
        Me.lrCur.Name = "lrCur"
        Me.lrCur.Size = New System.Drawing.Size(72, 20)
        Me.lrCur.TabIndex = 80
        '
        'lrAlloc
        '
        Me.lrAlloc.BackColor = System.Drawing.Color.Honeydew
        Me.lrAlloc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrAlloc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrAlloc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrAlloc.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrAlloc.ImageList = Me.ImageList1
        Me.lrAlloc.Location = New System.Drawing.Point(99, 78)
        Me.lrAlloc.Name = "lrAlloc"
        Me.lrAlloc.Size = New System.Drawing.Size(72, 20)
        Me.lrAlloc.TabIndex = 82
        '
        'lrMin
        '
        Me.lrMin.BackColor = System.Drawing.Color.Honeydew
        Me.lrMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrMin.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrMin.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrMin.ImageList = Me.ImageList1
        Me.lrMin.Location = New System.Drawing.Point(99, 30)
        Me.lrMin.Name = "lrMin"
        Me.lrMin.Size = New System.Drawing.Size(72, 20)
        Me.lrMin.TabIndex = 81
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Navy
        Me.Label100.Location = New System.Drawing.Point(8, 31)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(88, 21)
        Me.Label100.TabIndex = 77
        Me.Label100.Text = "Min Level:"
        '
        'lrMax
        '
        Me.lrMax.BackColor = System.Drawing.Color.Honeydew
        Me.lrMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrMax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrMax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrMax.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrMax.ImageList = Me.ImageList1
        Me.lrMax.Location = New System.Drawing.Point(99, 6)
        Me.lrMax.Name = "lrMax"
        Me.lrMax.Size = New System.Drawing.Size(72, 20)
        Me.lrMax.TabIndex = 83
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label102.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Navy
        Me.Label102.Location = New System.Drawing.Point(8, 79)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(88, 21)
        Me.Label102.TabIndex = 79
        Me.Label102.Text = "Allocated:"
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.Navy
        Me.Label103.Location = New System.Drawing.Point(8, 55)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(88, 21)
        Me.Label103.TabIndex = 78
        Me.Label103.Text = "Current:"
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.Navy
        Me.Label104.Location = New System.Drawing.Point(8, 7)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(96, 21)
        Me.Label104.TabIndex = 76
        Me.Label104.Text = "Max Level:"
        '
        'txtFindRangeLvl
        '
        Me.txtFindRangeLvl.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindRangeLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindRangeLvl.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindRangeLvl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindRangeLvl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindRangeLvl.Location = New System.Drawing.Point(96, 40)
        Me.txtFindRangeLvl.MaxLength = 60
        Me.txtFindRangeLvl.Name = "txtFindRangeLvl"
        Me.txtFindRangeLvl.Size = New System.Drawing.Size(248, 21)
        Me.txtFindRangeLvl.TabIndex = 107
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.Color.Transparent
        Me.Label114.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.Navy
        Me.Label114.Location = New System.Drawing.Point(16, 42)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(80, 16)
        Me.Label114.TabIndex = 108
        Me.Label114.Text = "Find Range"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lrAvail
        '
        Me.lrAvail.BackColor = System.Drawing.Color.MistyRose
        Me.lrAvail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrAvail.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrAvail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrAvail.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrAvail.ImageList = Me.ImageList1
        Me.lrAvail.Location = New System.Drawing.Point(384, 24)
        Me.lrAvail.Name = "lrAvail"
        Me.lrAvail.Size = New System.Drawing.Size(136, 24)
        Me.lrAvail.TabIndex = 105
        Me.lrAvail.Text = "14"
        Me.lrAvail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Navy
        Me.Label87.Location = New System.Drawing.Point(352, 8)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(176, 16)
        Me.Label87.TabIndex = 104
        Me.Label87.Text = "Available Stock in Range"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lrLOCSYSID
        '
        Me.lrLOCSYSID.BackColor = System.Drawing.Color.Honeydew
        Me.lrLOCSYSID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lrLOCSYSID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lrLOCSYSID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lrLOCSYSID.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lrLOCSYSID.ImageList = Me.ImageList1
        Me.lrLOCSYSID.Location = New System.Drawing.Point(360, 256)
        Me.lrLOCSYSID.Name = "lrLOCSYSID"
        Me.lrLOCSYSID.Size = New System.Drawing.Size(104, 20)
        Me.lrLOCSYSID.TabIndex = 93
        Me.lrLOCSYSID.Visible = False
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Navy
        Me.Label50.Location = New System.Drawing.Point(352, 216)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(72, 47)
        Me.Label50.TabIndex = 57
        Me.Label50.Text = resources.GetString("Label50.Text")
        Me.Label50.Visible = False
        '
        'tpRoute
        '
        Me.tpRoute.BackColor = System.Drawing.Color.Transparent
        Me.tpRoute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpRoute.Controls.Add(Me.BtnDown)
        Me.tpRoute.Controls.Add(Me.BtnUp)
        Me.tpRoute.Controls.Add(Me.SplitContainer3)
        Me.tpRoute.ImageIndex = 1
        Me.tpRoute.Location = New System.Drawing.Point(4, 23)
        Me.tpRoute.Name = "tpRoute"
        Me.tpRoute.Size = New System.Drawing.Size(534, 473)
        Me.tpRoute.TabIndex = 5
        Me.tpRoute.Text = "Routing"
        Me.tpRoute.UseVisualStyleBackColor = True
        Me.tpRoute.Visible = False
        '
        'BtnDown
        '
        Me.BtnDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDown.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDown.Location = New System.Drawing.Point(439, 6)
        Me.BtnDown.Name = "BtnDown"
        Me.BtnDown.Size = New System.Drawing.Size(81, 32)
        Me.BtnDown.TabIndex = 92
        Me.BtnDown.Text = "Move down"
        Me.BtnDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnUp
        '
        Me.BtnUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnUp.Location = New System.Drawing.Point(364, 6)
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(69, 32)
        Me.BtnUp.TabIndex = 91
        Me.BtnUp.Text = "Move up"
        Me.BtnUp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Location = New System.Drawing.Point(8, 40)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.lvRoutes)
        Me.SplitContainer3.Panel1.Controls.Add(Me.btnRemoveChkRoute)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Label32)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.lvRouteChoices)
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnAddChkChoices)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label35)
        Me.SplitContainer3.Size = New System.Drawing.Size(512, 416)
        Me.SplitContainer3.SplitterDistance = 144
        Me.SplitContainer3.TabIndex = 90
        '
        'lvRoutes
        '
        Me.lvRoutes.BackColor = System.Drawing.Color.MistyRose
        Me.lvRoutes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRoutes.CheckBoxes = True
        Me.lvRoutes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.rCode, Me.rRouting, Me.rDateTime, Me.rCost, Me.rID})
        Me.lvRoutes.ContextMenuStrip = Me.cmAll
        Me.lvRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvRoutes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRoutes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRoutes.FullRowSelect = True
        Me.lvRoutes.GridLines = True
        Me.lvRoutes.Location = New System.Drawing.Point(0, 16)
        Me.lvRoutes.MultiSelect = False
        Me.lvRoutes.Name = "lvRoutes"
        Me.lvRoutes.Size = New System.Drawing.Size(512, 104)
        Me.lvRoutes.TabIndex = 74
        Me.lvRoutes.UseCompatibleStateImageBehavior = False
        Me.lvRoutes.View = System.Windows.Forms.View.Details
        '
        'rCode
        '
        Me.rCode.Text = "Code"
        Me.rCode.Width = 55
        '
        'rRouting
        '
        Me.rRouting.Text = "Routing Description"
        Me.rRouting.Width = 200
        '
        'rDateTime
        '
        Me.rDateTime.Text = "Date"
        Me.rDateTime.Width = 100
        '
        'rCost
        '
        Me.rCost.Text = "Cost"
        Me.rCost.Width = 55
        '
        'rID
        '
        Me.rID.Text = "ID"
        Me.rID.Width = 75
        '
        'btnRemoveChkRoute
        '
        Me.btnRemoveChkRoute.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveChkRoute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveChkRoute.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveChkRoute.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveChkRoute.Location = New System.Drawing.Point(0, 120)
        Me.btnRemoveChkRoute.Name = "btnRemoveChkRoute"
        Me.btnRemoveChkRoute.Size = New System.Drawing.Size(512, 24)
        Me.btnRemoveChkRoute.TabIndex = 78
        Me.btnRemoveChkRoute.Text = "Remove Checked Routing for the Item"
        Me.btnRemoveChkRoute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(0, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(512, 16)
        Me.Label32.TabIndex = 76
        Me.Label32.Text = "Routing order for this Item"
        '
        'lvRouteChoices
        '
        Me.lvRouteChoices.BackColor = System.Drawing.Color.MistyRose
        Me.lvRouteChoices.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRouteChoices.CheckBoxes = True
        Me.lvRouteChoices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.rcCode, Me.rcRouting, Me.rcCost, Me.rcID})
        Me.lvRouteChoices.ContextMenuStrip = Me.cmAll
        Me.lvRouteChoices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvRouteChoices.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRouteChoices.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRouteChoices.FullRowSelect = True
    End Sub

End Class
