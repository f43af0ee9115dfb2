Partial Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStockRecords))
        '
        'Label72
        '
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(280, 16)
        Me.Label72.TabIndex = 72
        Me.Label72.Text = "* Multiple Location Stock Levels"
        '
        'lcCost
        '
        Me.lcCost.BackColor = System.Drawing.Color.MistyRose
        Me.lcCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lcCost.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lcCost.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lcCost.ImageList = Me.ImageList1
        Me.lcCost.Location = New System.Drawing.Point(408, 0)
        Me.lcCost.Name = "lcCost"
        Me.lcCost.Size = New System.Drawing.Size(72, 20)
        Me.lcCost.TabIndex = 79
        Me.lcCost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 21)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Max Level:"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Navy
        Me.Label84.Location = New System.Drawing.Point(352, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(56, 21)
        Me.Label84.TabIndex = 78
        Me.Label84.Text = "Cost"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 21)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Current:"
        '
        'btGetLocations
        '
        Me.btGetLocations.BackColor = System.Drawing.Color.Transparent
        Me.btGetLocations.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGetLocations.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGetLocations.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGetLocations.Location = New System.Drawing.Point(479, 64)
        Me.btGetLocations.Name = "btGetLocations"
        Me.btGetLocations.Size = New System.Drawing.Size(32, 20)
        Me.btGetLocations.TabIndex = 77
        Me.btGetLocations.Text = "..."
        Me.btGetLocations.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btGetLocations.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 21)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Allocated:"
        '
        'btnAddNewLoc
        '
        Me.btnAddNewLoc.BackColor = System.Drawing.Color.Transparent
        Me.btnAddNewLoc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNewLoc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNewLoc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNewLoc.Location = New System.Drawing.Point(448, 32)
        Me.btnAddNewLoc.Name = "btnAddNewLoc"
        Me.btnAddNewLoc.Size = New System.Drawing.Size(80, 24)
        Me.btnAddNewLoc.TabIndex = 76
        Me.btnAddNewLoc.Text = "Add New"
        Me.btnAddNewLoc.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 21)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Min Level:"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.DarkGray
        Me.Label71.Location = New System.Drawing.Point(176, 32)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(8, 21)
        Me.Label71.TabIndex = 72
        Me.Label71.Text = "*"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Navy
        Me.Label70.Location = New System.Drawing.Point(184, 64)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(59, 16)
        Me.Label70.TabIndex = 71
        Me.Label70.Text = "Base:"
        '
        'lLocLev
        '
        Me.lLocLev.BackColor = System.Drawing.Color.Honeydew
        Me.lLocLev.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocLev.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocLev.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLocLev.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocLev.ImageList = Me.ImageList1
        Me.lLocLev.Location = New System.Drawing.Point(408, 128)
        Me.lLocLev.Name = "lLocLev"
        Me.lLocLev.Size = New System.Drawing.Size(72, 20)
        Me.lLocLev.TabIndex = 69
        Me.lLocLev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lCODECOLOUR
        '
        Me.lCODECOLOUR.BackColor = System.Drawing.Color.MistyRose
        Me.lCODECOLOUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCODECOLOUR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCODECOLOUR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCODECOLOUR.Location = New System.Drawing.Point(8, 0)
        Me.lCODECOLOUR.Name = "lCODECOLOUR"
        Me.lCODECOLOUR.Size = New System.Drawing.Size(336, 24)
        Me.lCODECOLOUR.TabIndex = 50
        '
        'bNextS
        '
        Me.bNextS.BackColor = System.Drawing.Color.Transparent
        Me.bNextS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bNextS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNextS.Image = CType(resources.GetObject("bNextS.Image"), System.Drawing.Image)
        Me.bNextS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bNextS.Location = New System.Drawing.Point(408, 32)
        Me.bNextS.Name = "bNextS"
        Me.bNextS.Size = New System.Drawing.Size(32, 24)
        Me.bNextS.TabIndex = 68
        Me.bNextS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bNextS.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(184, 32)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(80, 21)
        Me.Label47.TabIndex = 56
        Me.Label47.Text = "Location:"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(344, 122)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(72, 32)
        Me.Label69.TabIndex = 70
        Me.Label69.Text = "Level at Location:"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(184, 96)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(59, 16)
        Me.Label44.TabIndex = 57
        Me.Label44.Text = "Row:"
        '
        'bPrevS
        '
        Me.bPrevS.BackColor = System.Drawing.Color.Transparent
        Me.bPrevS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPrevS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPrevS.Image = CType(resources.GetObject("bPrevS.Image"), System.Drawing.Image)
        Me.bPrevS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bPrevS.Location = New System.Drawing.Point(368, 32)
        Me.bPrevS.Name = "bPrevS"
        Me.bPrevS.Size = New System.Drawing.Size(32, 24)
        Me.bPrevS.TabIndex = 68
        Me.bPrevS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bPrevS.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(184, 128)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(59, 24)
        Me.Label41.TabIndex = 58
        Me.Label41.Text = "Rack:"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Navy
        Me.Label67.Location = New System.Drawing.Point(296, 32)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(24, 21)
        Me.Label67.TabIndex = 67
        Me.Label67.Text = "of"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Navy
        Me.Label38.Location = New System.Drawing.Point(344, 96)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 21)
        Me.Label38.TabIndex = 59
        Me.Label38.Text = "Bay:"
        '
        'lLocTot
        '
        Me.lLocTot.BackColor = System.Drawing.Color.MistyRose
        Me.lLocTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lLocTot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLocTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lLocTot.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lLocTot.ImageList = Me.ImageList1
        Me.lLocTot.Location = New System.Drawing.Point(320, 32)
        Me.lLocTot.Name = "lLocTot"
        Me.lLocTot.Size = New System.Drawing.Size(40, 20)
        Me.lLocTot.TabIndex = 66
        Me.lLocTot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lRowv
        '
        Me.lRowv.BackColor = System.Drawing.Color.MistyRose
        Me.lRowv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRowv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRowv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRowv.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRowv.ImageList = Me.ImageList1
        Me.lRowv.Location = New System.Drawing.Point(256, 96)
        Me.lRowv.Name = "lRowv"
        Me.lRowv.Size = New System.Drawing.Size(75, 20)
        Me.lRowv.TabIndex = 63
        Me.lRowv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBayv
        '
        Me.LBayv.BackColor = System.Drawing.Color.MistyRose
        Me.LBayv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBayv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBayv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LBayv.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.LBayv.ImageList = Me.ImageList1
        Me.LBayv.Location = New System.Drawing.Point(408, 96)
        Me.LBayv.Name = "LBayv"
        Me.LBayv.Size = New System.Drawing.Size(72, 20)
        Me.LBayv.TabIndex = 62
        Me.LBayv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lRackv
        '
        Me.lRackv.BackColor = System.Drawing.Color.MistyRose
        Me.lRackv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRackv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRackv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRackv.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRackv.ImageList = Me.ImageList1
        Me.lRackv.Location = New System.Drawing.Point(256, 128)
        Me.lRackv.Name = "lRackv"
        Me.lRackv.Size = New System.Drawing.Size(75, 20)
        Me.lRackv.TabIndex = 61
        Me.lRackv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvColours
        '
        Me.lvColours.BackColor = System.Drawing.Color.MistyRose
        Me.lvColours.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvColours.CheckBoxes = True
        Me.lvColours.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Colour, Me.SYSID1, Me.ColumnHeader20, Me.ColumnHeader38})
        Me.lvColours.ContextMenu = Me.ContextMenu2
        Me.lvColours.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvColours.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvColours.FullRowSelect = True
        Me.lvColours.GridLines = True
        Me.lvColours.HideSelection = False
        Me.lvColours.Location = New System.Drawing.Point(8, 48)
        Me.lvColours.MultiSelect = False
        Me.lvColours.Name = "lvColours"
        Me.lvColours.Size = New System.Drawing.Size(336, 216)
        Me.lvColours.TabIndex = 73
        Me.lvColours.UseCompatibleStateImageBehavior = False
        Me.lvColours.View = System.Windows.Forms.View.Details
        '
        'Color
        '
        Me.Colour.Text = "Colour"
        Me.Colour.Width = 200
        '
        'SYSID1
        '
        Me.SYSID1.DisplayIndex = 2
        Me.SYSID1.Text = "ID"
        Me.SYSID1.Width = 0
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.DisplayIndex = 3
        Me.ColumnHeader20.Text = "Cost"
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.DisplayIndex = 1
        Me.ColumnHeader38.Text = "Code"
        Me.ColumnHeader38.Width = 50
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "Select All"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "DeSelect All"
        '
        'tpRange
        '
        Me.tpRange.BackColor = System.Drawing.Color.Transparent
        Me.tpRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tpRange.Controls.Add(Me.Panel18)
        Me.tpRange.Controls.Add(Me.Panel11)
        Me.tpRange.Controls.Add(Me.Panel10)
        Me.tpRange.Controls.Add(Me.txtFindRangeR)
        Me.tpRange.Controls.Add(Me.Label111)
        Me.tpRange.Controls.Add(Me.lLeadTime)
        Me.tpRange.Controls.Add(Me.Label82)
        Me.tpRange.Controls.Add(Me.lLpInR)
        Me.tpRange.Controls.Add(Me.Label75)
        Me.tpRange.Controls.Add(Me.btCopyCosttoAllRanges)
        Me.tpRange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpRange.ImageIndex = 1
        Me.tpRange.Location = New System.Drawing.Point(4, 23)
        Me.tpRange.Name = "tpRange"
        Me.tpRange.Size = New System.Drawing.Size(543, 496)
        Me.tpRange.TabIndex = 1
        Me.tpRange.Text = "Ranges"
        Me.tpRange.UseVisualStyleBackColor = True
        Me.tpRange.Visible = False
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.Button1)
        Me.Panel18.Controls.Add(Me.btUpdateFromColours)
        Me.Panel18.Controls.Add(Me.btRemoveSelectedRanges)
        Me.Panel18.Controls.Add(Me.btAddRange)
        Me.Panel18.Controls.Add(Me.btCopyPricetoAllRanges)
        Me.Panel18.Controls.Add(Me.tbUpdateCode)
        Me.Panel18.Location = New System.Drawing.Point(352, 8)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(184, 160)
        Me.Panel18.TabIndex = 97
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(176, 23)
        Me.Button1.TabIndex = 94
        Me.Button1.Text = "Print Label for Ticked"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btUpdateFromColours
        '
        Me.btUpdateFromColours.BackColor = System.Drawing.Color.Transparent
        Me.btUpdateFromColours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btUpdateFromColours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btUpdateFromColours.Image = CType(resources.GetObject("btUpdateFromColours.Image"), System.Drawing.Image)
        Me.btUpdateFromColours.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btUpdateFromColours.Location = New System.Drawing.Point(0, 62)
        Me.btUpdateFromColours.Name = "btUpdateFromColours"
        Me.btUpdateFromColours.Size = New System.Drawing.Size(176, 24)
        Me.btUpdateFromColours.TabIndex = 45
        Me.btUpdateFromColours.Text = "Add Ranges from Product"
        Me.btUpdateFromColours.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btUpdateFromColours.UseVisualStyleBackColor = False
        '
        'btRemoveSelectedRanges
        '
        Me.btRemoveSelectedRanges.BackColor = System.Drawing.Color.Transparent
        Me.btRemoveSelectedRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRemoveSelectedRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRemoveSelectedRanges.Image = CType(resources.GetObject("btRemoveSelectedRanges.Image"), System.Drawing.Image)
        Me.btRemoveSelectedRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRemoveSelectedRanges.Location = New System.Drawing.Point(0, 108)
        Me.btRemoveSelectedRanges.Name = "btRemoveSelectedRanges"
        Me.btRemoveSelectedRanges.Size = New System.Drawing.Size(176, 24)
        Me.btRemoveSelectedRanges.TabIndex = 42
        Me.btRemoveSelectedRanges.Text = "Remove ticked ranges"
        Me.btRemoveSelectedRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRemoveSelectedRanges.UseVisualStyleBackColor = False
        '
        'btAddRange
        '
        Me.btAddRange.BackColor = System.Drawing.Color.Transparent
        Me.btAddRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddRange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddRange.Image = CType(resources.GetObject("btAddRange.Image"), System.Drawing.Image)
        Me.btAddRange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddRange.Location = New System.Drawing.Point(0, 34)
        Me.btAddRange.Name = "btAddRange"
        Me.btAddRange.Size = New System.Drawing.Size(176, 24)
        Me.btAddRange.TabIndex = 41
        Me.btAddRange.Text = "Add range selection"
        Me.btAddRange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btAddRange.UseVisualStyleBackColor = False
        '
        'btCopyPricetoAllRanges
        '
        Me.btCopyPricetoAllRanges.BackColor = System.Drawing.Color.Transparent
        Me.btCopyPricetoAllRanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCopyPricetoAllRanges.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCopyPricetoAllRanges.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCopyPricetoAllRanges.Location = New System.Drawing.Point(0, 134)
        Me.btCopyPricetoAllRanges.Name = "btCopyPricetoAllRanges"
        Me.btCopyPricetoAllRanges.Size = New System.Drawing.Size(176, 23)
        Me.btCopyPricetoAllRanges.TabIndex = 50
        Me.btCopyPricetoAllRanges.Text = "Copy List Price to all ranges"
        Me.btCopyPricetoAllRanges.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btCopyPricetoAllRanges.UseVisualStyleBackColor = False
        '
        'tbUpdateCode
        '
        Me.tbUpdateCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbUpdateCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbUpdateCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbUpdateCode.Location = New System.Drawing.Point(0, 85)
        Me.tbUpdateCode.Name = "tbUpdateCode"
        Me.tbUpdateCode.Size = New System.Drawing.Size(176, 20)
        Me.tbUpdateCode.TabIndex = 10
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.lvRanges)
        Me.Panel11.Controls.Add(Me.lSelectedRange)
        Me.Panel11.Location = New System.Drawing.Point(8, 64)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(336, 144)
        Me.Panel11.TabIndex = 96
        '
        'lvRanges
        '
        Me.lvRanges.BackColor = System.Drawing.Color.MistyRose
        Me.lvRanges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvRanges.CheckBoxes = True
        Me.lvRanges.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Range, Me.List, Me.LeadTime, Me.SYSID, Me.RangeID})
        Me.lvRanges.ContextMenu = Me.ContextMenu1
        Me.lvRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvRanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRanges.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvRanges.FullRowSelect = True
        Me.lvRanges.GridLines = True
        Me.lvRanges.HideSelection = False
        Me.lvRanges.Location = New System.Drawing.Point(0, 0)
        Me.lvRanges.MultiSelect = False
        Me.lvRanges.Name = "lvRanges"
        Me.lvRanges.Size = New System.Drawing.Size(336, 124)
        Me.lvRanges.TabIndex = 55
        Me.lvRanges.UseCompatibleStateImageBehavior = False
        Me.lvRanges.View = System.Windows.Forms.View.Details
        '
        'Range
        '
        Me.Range.Text = "Range"
        Me.Range.Width = 180
        '
        'List
        '
        Me.List.Text = "List"
        '
        'LeadTime
        '
        Me.LeadTime.Text = "Lowest Lead Time"
        Me.LeadTime.Width = 0
        '
        'SYSID
        '
        Me.SYSID.Text = "ID"
        Me.SYSID.Width = 72
        '
        'RangeID
        '
        Me.RangeID.Text = "Range ID"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Select All"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "DeSelect All"
        '
        'lSelectedRange
        '
        Me.lSelectedRange.BackColor = System.Drawing.Color.MistyRose
        Me.lSelectedRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lSelectedRange.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lSelectedRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lSelectedRange.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSelectedRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lSelectedRange.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lSelectedRange.ImageList = Me.ImageList1
        Me.lSelectedRange.Location = New System.Drawing.Point(0, 124)
        Me.lSelectedRange.Name = "lSelectedRange"
        Me.lSelectedRange.Size = New System.Drawing.Size(336, 20)
        Me.lSelectedRange.TabIndex = 36
        Me.lSelectedRange.Text = "B060H in Gullwing"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.lCommCost1)
        Me.Panel10.Controls.Add(Me.Label130)
        Me.Panel10.Controls.Add(Me.lRetCost1)
        Me.Panel10.Controls.Add(Me.Label128)
        Me.Panel10.Controls.Add(Me.lblDefSupCount)
        Me.Panel10.Controls.Add(Me.Label122)
        Me.Panel10.Controls.Add(Me.lvSupplierPrices)
        Me.Panel10.Controls.Add(Me.lvSupps)
        Me.Panel10.Controls.Add(Me.lReqQty)
        Me.Panel10.Controls.Add(Me.Label80)
        Me.Panel10.Controls.Add(Me.tbNewSuppCode)
        Me.Panel10.Controls.Add(Me.btAddNewCode)
        Me.Panel10.Controls.Add(Me.tbNewSuppDesc)
        Me.Panel10.Controls.Add(Me.btGetPackTypes)
        Me.Panel10.Controls.Add(Me.Label77)
        Me.Panel10.Controls.Add(Me.Label119)
        Me.Panel10.Controls.Add(Me.lblSuppPriceID)
        Me.Panel10.Controls.Add(Me.Label79)
        Me.Panel10.Controls.Add(Me.lPackType)
        Me.Panel10.Controls.Add(Me.btGetSuppliers)
        Me.Panel10.Controls.Add(Me.Label118)
        Me.Panel10.Controls.Add(Me.btClearSupp)
        Me.Panel10.Controls.Add(Me.Label117)
        Me.Panel10.Controls.Add(Me.lPackSize)
        Me.Panel10.Controls.Add(Me.lMinOrdQty)
        Me.Panel10.Controls.Add(Me.btClearPrices)
        Me.Panel10.Controls.Add(Me.lRetCost)
        Me.Panel10.Controls.Add(Me.lCommCost)
        Me.Panel10.Controls.Add(Me.Label78)
        Me.Panel10.Controls.Add(Me.lSuppDesc)
        Me.Panel10.Controls.Add(Me.lSuppCode)
        Me.Panel10.Controls.Add(Me.Label29)
        Me.Panel10.Controls.Add(Me.Label76)
        Me.Panel10.Controls.Add(Me.lLeadT)
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 251)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(541, 243)
        Me.Panel10.TabIndex = 95
        '
        'lCommCost1
        '
        Me.lCommCost1.BackColor = System.Drawing.Color.MistyRose
        Me.lCommCost1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCommCost1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCommCost1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lCommCost1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lCommCost1.ImageList = Me.ImageList1
        Me.lCommCost1.Location = New System.Drawing.Point(464, 144)
        Me.lCommCost1.Name = "lCommCost1"
        Me.lCommCost1.Size = New System.Drawing.Size(64, 20)
        Me.lCommCost1.TabIndex = 97
        Me.lCommCost1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.Transparent
        Me.Label130.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.Navy
        Me.Label130.Location = New System.Drawing.Point(384, 144)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(80, 21)
        Me.Label130.TabIndex = 96
        Me.Label130.Text = "Com Cost"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lRetCost1
        '
        Me.lRetCost1.BackColor = System.Drawing.Color.MistyRose
        Me.lRetCost1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lRetCost1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRetCost1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRetCost1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lRetCost1.ImageList = Me.ImageList1
        Me.lRetCost1.Location = New System.Drawing.Point(280, 144)
        Me.lRetCost1.Name = "lRetCost1"
        Me.lRetCost1.Size = New System.Drawing.Size(64, 20)
        Me.lRetCost1.TabIndex = 95
        Me.lRetCost1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.Transparent
        Me.Label128.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.Navy
        Me.Label128.Location = New System.Drawing.Point(208, 144)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(72, 21)
        Me.Label128.TabIndex = 94
        Me.Label128.Text = "Ret Cost"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDefSupCount
        '
        Me.lblDefSupCount.BackColor = System.Drawing.Color.Transparent
        Me.lblDefSupCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefSupCount.ForeColor = System.Drawing.Color.Navy
        Me.lblDefSupCount.Location = New System.Drawing.Point(88, 24)
        Me.lblDefSupCount.Name = "lblDefSupCount"
        Me.lblDefSupCount.Size = New System.Drawing.Size(48, 16)
        Me.lblDefSupCount.TabIndex = 93
        Me.lblDefSupCount.Text = "0"
        Me.lblDefSupCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDefSupCount.Visible = False
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.Navy
        Me.Label122.Location = New System.Drawing.Point(368, 192)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(96, 21)
        Me.Label122.TabIndex = 92
        Me.Label122.Text = "Required Qty"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lvSupplierPrices
        '
        Me.lvSupplierPrices.BackColor = System.Drawing.Color.MistyRose
        Me.lvSupplierPrices.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSupplierPrices.CheckBoxes = True
        Me.lvSupplierPrices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader12, Me.ColumnHeader9, Me.ColumnHeader11, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader7})
        Me.lvSupplierPrices.ContextMenuStrip = Me.cmsSuppCodes
        Me.lvSupplierPrices.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSupplierPrices.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvSupplierPrices.FullRowSelect = True
        Me.lvSupplierPrices.GridLines = True
        Me.lvSupplierPrices.HideSelection = False
        Me.lvSupplierPrices.Location = New System.Drawing.Point(216, 0)
        Me.lvSupplierPrices.MultiSelect = False
        Me.lvSupplierPrices.Name = "lvSupplierPrices"
        Me.lvSupplierPrices.Size = New System.Drawing.Size(312, 80)
        Me.lvSupplierPrices.TabIndex = 56
        Me.lvSupplierPrices.UseCompatibleStateImageBehavior = False
        Me.lvSupplierPrices.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Code"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Description"
        Me.ColumnHeader12.Width = 100
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Ret Cost"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Com Cost"
        Me.ColumnHeader11.Width = 65
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Lead"
        Me.ColumnHeader17.Width = 40
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "ID"
        Me.ColumnHeader18.Width = 0
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Min Ord Qty"
        Me.ColumnHeader25.Width = 70
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "PackSize"
        Me.ColumnHeader26.Width = 55
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "PackType"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Req Qty"
        '
        'cmsSuppCodes
        '
        Me.cmsSuppCodes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveTickedCodesToolStripMenuItem})
        Me.cmsSuppCodes.Name = "cmsSuppCodes"
        Me.cmsSuppCodes.Size = New System.Drawing.Size(192, 26)
        '
        'RemoveTickedCodesToolStripMenuItem
        '
        Me.RemoveTickedCodesToolStripMenuItem.Name = "RemoveTickedCodesToolStripMenuItem"
        Me.RemoveTickedCodesToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.RemoveTickedCodesToolStripMenuItem.Text = "Remove Ticked Codes"
        '
        'lvSupps
        '
        Me.lvSupps.BackColor = System.Drawing.Color.MistyRose
        Me.lvSupps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvSupps.CheckBoxes = True
        Me.lvSupps.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader36, Me.ColumnHeader24, Me.ColumnHeader37, Me.ColumnHeader39})
        Me.lvSupps.ContextMenuStrip = Me.cmsDefSupp
        Me.lvSupps.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSupps.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvSupps.FullRowSelect = True
        Me.lvSupps.GridLines = True
        Me.lvSupps.HideSelection = False
        Me.lvSupps.Location = New System.Drawing.Point(8, 0)
        Me.lvSupps.MultiSelect = False
        Me.lvSupps.Name = "lvSupps"
        Me.lvSupps.Size = New System.Drawing.Size(184, 80)
        Me.lvSupps.TabIndex = 89
        Me.lvSupps.UseCompatibleStateImageBehavior = False
        Me.lvSupps.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Suppliers for Range"
        Me.ColumnHeader36.Width = 125
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Def"
        Me.ColumnHeader24.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader24.Width = 30
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "SUPPID"
        Me.ColumnHeader37.Width = 0
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "ID"
        Me.ColumnHeader39.Width = 0
        '
        'cmsDefSupp
        '
        Me.cmsDefSupp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.RemoveCheckedSuppliersToolStripMenuItem, Me.RemoveDuplicateDefaultSupplierToolStripMenuItem, Me.ChangeSupplierFromToolStripMenuItem, Me.ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem})
        Me.cmsDefSupp.Name = "cmAll"
        Me.cmsDefSupp.Size = New System.Drawing.Size(362, 120)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(361, 22)
        Me.ToolStripMenuItem1.Text = "Set as Default Supplier"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(358, 6)
        '
        'RemoveCheckedSuppliersToolStripMenuItem
        '
        Me.RemoveCheckedSuppliersToolStripMenuItem.Name = "RemoveCheckedSuppliersToolStripMenuItem"
        Me.RemoveCheckedSuppliersToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.RemoveCheckedSuppliersToolStripMenuItem.Text = "Remove Checked Suppliers"
        '
        'RemoveDuplicateDefaultSupplierToolStripMenuItem
        '
        Me.RemoveDuplicateDefaultSupplierToolStripMenuItem.Name = "RemoveDuplicateDefaultSupplierToolStripMenuItem"
        Me.RemoveDuplicateDefaultSupplierToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.RemoveDuplicateDefaultSupplierToolStripMenuItem.Text = "Remove Duplicate Default Supplier"
        '
        'ChangeSupplierFromToolStripMenuItem
        '
        Me.ChangeSupplierFromToolStripMenuItem.Name = "ChangeSupplierFromToolStripMenuItem"
        Me.ChangeSupplierFromToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.ChangeSupplierFromToolStripMenuItem.Text = "Change Supplier From"
        '
        'ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem
        '
        Me.ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem.Name = "ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem"
        Me.ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem.Text = "Change Def Supplier for this Product in All Ranges to..."
        '
        'lReqQty
        '
        Me.lReqQty.BackColor = System.Drawing.Color.Honeydew
        Me.lReqQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lReqQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lReqQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lReqQty.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lReqQty.ImageList = Me.ImageList1
        Me.lReqQty.Location = New System.Drawing.Point(464, 192)
        Me.lReqQty.Name = "lReqQty"
        Me.lReqQty.Size = New System.Drawing.Size(64, 20)
        Me.lReqQty.TabIndex = 91
        Me.lReqQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Navy
        Me.Label80.Location = New System.Drawing.Point(190, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(32, 21)
        Me.Label80.TabIndex = 90
        Me.Label80.Text = "-->"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbNewSuppCode
        '
        Me.tbNewSuppCode.BackColor = System.Drawing.Color.Honeydew
        Me.tbNewSuppCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNewSuppCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbNewSuppCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNewSuppCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNewSuppCode.Location = New System.Drawing.Point(40, 120)
        Me.tbNewSuppCode.MaxLength = 60
        Me.tbNewSuppCode.Name = "tbNewSuppCode"
        Me.tbNewSuppCode.Size = New System.Drawing.Size(104, 21)
        Me.tbNewSuppCode.TabIndex = 67
        '
        'btAddNewCode
        '
        Me.btAddNewCode.BackColor = System.Drawing.Color.Transparent
        Me.btAddNewCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btAddNewCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddNewCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btAddNewCode.Location = New System.Drawing.Point(8, 192)
        Me.btAddNewCode.Name = "btAddNewCode"
        Me.btAddNewCode.Size = New System.Drawing.Size(192, 23)
        Me.btAddNewCode.TabIndex = 64
        Me.btAddNewCode.Text = "Add New Code to Supplier"
        Me.btAddNewCode.UseVisualStyleBackColor = False
        '
        'tbNewSuppDesc
        '
        Me.tbNewSuppDesc.BackColor = System.Drawing.Color.Honeydew
        Me.tbNewSuppDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbNewSuppDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbNewSuppDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tbNewSuppDesc.Location = New System.Drawing.Point(8, 160)
        Me.tbNewSuppDesc.MaxLength = 75
        Me.tbNewSuppDesc.Multiline = True
        Me.tbNewSuppDesc.Name = "tbNewSuppDesc"
        Me.tbNewSuppDesc.Size = New System.Drawing.Size(192, 28)
        Me.tbNewSuppDesc.TabIndex = 68
        '
        'btGetPackTypes
        '
        Me.btGetPackTypes.BackColor = System.Drawing.Color.Transparent
        Me.btGetPackTypes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGetPackTypes.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGetPackTypes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGetPackTypes.Location = New System.Drawing.Point(399, 216)
        Me.btGetPackTypes.Name = "btGetPackTypes"
        Me.btGetPackTypes.Size = New System.Drawing.Size(32, 20)
        Me.btGetPackTypes.TabIndex = 88
        Me.btGetPackTypes.Text = "..."
        Me.btGetPackTypes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btGetPackTypes.UseVisualStyleBackColor = False
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Navy
        Me.Label77.Location = New System.Drawing.Point(8, 122)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(48, 16)
        Me.Label77.TabIndex = 69
        Me.Label77.Text = "Code"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.Transparent
        Me.Label119.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.Navy
        Me.Label119.Location = New System.Drawing.Point(208, 216)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(72, 21)
        Me.Label119.TabIndex = 87
        Me.Label119.Text = "Pack Type"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSuppPriceID
        '
        Me.lblSuppPriceID.BackColor = System.Drawing.Color.Transparent
        Me.lblSuppPriceID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuppPriceID.ForeColor = System.Drawing.Color.Navy
        Me.lblSuppPriceID.Location = New System.Drawing.Point(352, 160)
        Me.lblSuppPriceID.Name = "lblSuppPriceID"
        Me.lblSuppPriceID.Size = New System.Drawing.Size(88, 16)
        Me.lblSuppPriceID.TabIndex = 71
        Me.lblSuppPriceID.Text = "SPID"
        Me.lblSuppPriceID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSuppPriceID.Visible = False
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Navy
        Me.Label79.Location = New System.Drawing.Point(8, 144)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(81, 16)
        Me.Label79.TabIndex = 70
        Me.Label79.Text = "Description"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lPackType
        '
        Me.lPackType.BackColor = System.Drawing.Color.Honeydew
        Me.lPackType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPackType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPackType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lPackType.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lPackType.ImageList = Me.ImageList1
        Me.lPackType.Location = New System.Drawing.Point(280, 216)
        Me.lPackType.Name = "lPackType"
        Me.lPackType.Size = New System.Drawing.Size(120, 20)
        Me.lPackType.TabIndex = 86
        Me.lPackType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btGetSuppliers
        '
        Me.btGetSuppliers.BackColor = System.Drawing.Color.Transparent
        Me.btGetSuppliers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGetSuppliers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGetSuppliers.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGetSuppliers.Location = New System.Drawing.Point(8, 79)
        Me.btGetSuppliers.Name = "btGetSuppliers"
        Me.btGetSuppliers.Size = New System.Drawing.Size(184, 23)
        Me.btGetSuppliers.TabIndex = 72
        Me.btGetSuppliers.Text = "Add New Supplier to Range..."
        Me.btGetSuppliers.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btGetSuppliers.UseVisualStyleBackColor = False
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.Color.Transparent
        Me.Label118.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.Navy
        Me.Label118.Location = New System.Drawing.Point(216, 192)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(64, 21)
        Me.Label118.TabIndex = 85
        Me.Label118.Text = "Pack Size"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btClearSupp
        '
        Me.btClearSupp.BackColor = System.Drawing.Color.Transparent
        Me.btClearSupp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClearSupp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClearSupp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btClearSupp.Location = New System.Drawing.Point(153, 121)
        Me.btClearSupp.Name = "btClearSupp"
        Me.btClearSupp.Size = New System.Drawing.Size(48, 23)
        Me.btClearSupp.TabIndex = 77
        Me.btClearSupp.Text = "Clear"
        Me.btClearSupp.UseVisualStyleBackColor = False
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.Color.Transparent
        Me.Label117.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.Navy
        Me.Label117.Location = New System.Drawing.Point(384, 168)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(80, 21)
        Me.Label117.TabIndex = 84
        Me.Label117.Text = "Min Ord Qty"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lPackSize
        '
        Me.lPackSize.BackColor = System.Drawing.Color.Honeydew
        Me.lPackSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPackSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lPackSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lPackSize.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lPackSize.ImageList = Me.ImageList1
        Me.lPackSize.Location = New System.Drawing.Point(280, 192)
        Me.lPackSize.Name = "lPackSize"
        Me.lPackSize.Size = New System.Drawing.Size(64, 20)
        Me.lPackSize.TabIndex = 83
        Me.lPackSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lMinOrdQty
        '
        Me.lMinOrdQty.BackColor = System.Drawing.Color.Honeydew
        Me.lMinOrdQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lMinOrdQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMinOrdQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMinOrdQty.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lMinOrdQty.ImageList = Me.ImageList1
        Me.lMinOrdQty.Location = New System.Drawing.Point(464, 168)
        Me.lMinOrdQty.Name = "lMinOrdQty"
        Me.lMinOrdQty.Size = New System.Drawing.Size(64, 20)
        Me.lMinOrdQty.TabIndex = 82
        Me.lMinOrdQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btClearPrices
        '
        Me.btClearPrices.BackColor = System.Drawing.Color.Transparent
        Me.btClearPrices.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClearPrices.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClearPrices.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btClearPrices.Location = New System.Drawing.Point(480, 216)
        Me.btClearPrices.Name = "btClearPrices"
        Me.btClearPrices.Size = New System.Drawing.Size(48, 23)
    End Sub

End Class
