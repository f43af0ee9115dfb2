Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesNew))
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 9)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 16)
        Me.Label44.TabIndex = 256
        Me.Label44.Text = "Qty"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtQty
        '
        Me.txtQty.BackColor = System.Drawing.Color.Honeydew
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQty.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtQty.Location = New System.Drawing.Point(48, 9)
        Me.txtQty.MaxLength = 6
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(48, 21)
        Me.txtQty.TabIndex = 0
        Me.txtQty.Tag = "1"
        Me.txtQty.Text = "1"
        '
        'txtItem
        '
        Me.txtItem.BackColor = System.Drawing.Color.Honeydew
        Me.txtItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItem.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItem.Location = New System.Drawing.Point(136, 9)
        Me.txtItem.MaxLength = 25
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(152, 21)
        Me.txtItem.TabIndex = 0
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(96, 9)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 16)
        Me.Label45.TabIndex = 264
        Me.Label45.Text = "Code"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label46.Location = New System.Drawing.Point(72, 152)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(64, 24)
        Me.Label46.TabIndex = 265
        Me.Label46.Text = "Handing"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(64, 33)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(72, 24)
        Me.Label47.TabIndex = 266
        Me.Label47.Text = "Item Type"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(64, 57)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(72, 24)
        Me.Label48.TabIndex = 267
        Me.Label48.Text = "Description"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label56.Location = New System.Drawing.Point(56, 128)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(80, 24)
        Me.Label56.TabIndex = 293
        Me.Label56.Text = "Door Handle"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAddItem
        '
        Me.btnAddItem.BackColor = System.Drawing.Color.White
        Me.btnAddItem.Enabled = False
        Me.btnAddItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddItem.Image = CType(resources.GetObject("btnAddItem.Image"), System.Drawing.Image)
        Me.btnAddItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddItem.Location = New System.Drawing.Point(136, 200)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(96, 32)
        Me.btnAddItem.TabIndex = 5
        Me.btnAddItem.Text = "Add Item"
        Me.btnAddItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddItem.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Navy
        Me.Label55.Location = New System.Drawing.Point(64, 105)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(72, 24)
        Me.Label55.TabIndex = 292
        Me.Label55.Text = "Colour"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtItemDesc
        '
        Me.txtItemDesc.BackColor = System.Drawing.Color.MistyRose
        Me.txtItemDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemDesc.Location = New System.Drawing.Point(136, 57)
        Me.txtItemDesc.MaxLength = 0
        Me.txtItemDesc.Name = "txtItemDesc"
        Me.txtItemDesc.ReadOnly = True
        Me.txtItemDesc.Size = New System.Drawing.Size(296, 21)
        Me.txtItemDesc.TabIndex = 271
        Me.txtItemDesc.TabStop = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Navy
        Me.Label54.Location = New System.Drawing.Point(80, 81)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(56, 24)
        Me.Label54.TabIndex = 291
        Me.Label54.Text = "Range"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtItemType
        '
        Me.txtItemType.BackColor = System.Drawing.Color.MistyRose
        Me.txtItemType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemType.Location = New System.Drawing.Point(136, 33)
        Me.txtItemType.MaxLength = 0
        Me.txtItemType.Name = "txtItemType"
        Me.txtItemType.ReadOnly = True
        Me.txtItemType.Size = New System.Drawing.Size(176, 21)
        Me.txtItemType.TabIndex = 272
        Me.txtItemType.TabStop = False
        '
        'cboxItemHanding
        '
        Me.cboxItemHanding.BackColor = System.Drawing.Color.Honeydew
        Me.cboxItemHanding.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxItemHanding.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxItemHanding.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxItemHanding.ItemHeight = 13
        Me.cboxItemHanding.Location = New System.Drawing.Point(136, 152)
        Me.cboxItemHanding.MaxLength = 25
        Me.cboxItemHanding.Name = "cboxItemHanding"
        Me.cboxItemHanding.Size = New System.Drawing.Size(80, 21)
        Me.cboxItemHanding.TabIndex = 4
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.BackColor = System.Drawing.Color.White
        Me.btnRemoveItem.Enabled = False
        Me.btnRemoveItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveItem.Image = CType(resources.GetObject("btnRemoveItem.Image"), System.Drawing.Image)
        Me.btnRemoveItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveItem.Location = New System.Drawing.Point(240, 200)
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.Size = New System.Drawing.Size(120, 32)
        Me.btnRemoveItem.TabIndex = 274
        Me.btnRemoveItem.TabStop = False
        Me.btnRemoveItem.Text = "Remove" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selected Item"
        Me.btnRemoveItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveItem.UseVisualStyleBackColor = False
        '
        'btnUpdateItem
        '
        Me.btnUpdateItem.BackColor = System.Drawing.Color.White
        Me.btnUpdateItem.Enabled = False
        Me.btnUpdateItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateItem.Image = CType(resources.GetObject("btnUpdateItem.Image"), System.Drawing.Image)
        Me.btnUpdateItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateItem.Location = New System.Drawing.Point(368, 200)
        Me.btnUpdateItem.Name = "btnUpdateItem"
        Me.btnUpdateItem.Size = New System.Drawing.Size(120, 32)
        Me.btnUpdateItem.TabIndex = 275
        Me.btnUpdateItem.TabStop = False
        Me.btnUpdateItem.Text = "Amend " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selected Item"
        Me.btnUpdateItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateItem.UseVisualStyleBackColor = False
        '
        'cboxItemDecHand
        '
        Me.cboxItemDecHand.BackColor = System.Drawing.Color.Honeydew
        Me.cboxItemDecHand.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxItemDecHand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxItemDecHand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxItemDecHand.ItemHeight = 13
        Me.cboxItemDecHand.Location = New System.Drawing.Point(264, 176)
        Me.cboxItemDecHand.MaxLength = 25
        Me.cboxItemDecHand.Name = "cboxItemDecHand"
        Me.cboxItemDecHand.Size = New System.Drawing.Size(48, 21)
        Me.cboxItemDecHand.TabIndex = 7
        Me.cboxItemDecHand.TabStop = False
        '
        'btnCodeSearch
        '
        Me.btnCodeSearch.BackColor = System.Drawing.Color.White
        Me.btnCodeSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCodeSearch.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCodeSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCodeSearch.Location = New System.Drawing.Point(287, 9)
        Me.btnCodeSearch.Name = "btnCodeSearch"
        Me.btnCodeSearch.Size = New System.Drawing.Size(25, 21)
        Me.btnCodeSearch.TabIndex = 277
        Me.btnCodeSearch.TabStop = False
        Me.btnCodeSearch.Text = "..."
        Me.btnCodeSearch.UseVisualStyleBackColor = False
        '
        'cboxItemDecEnd
        '
        Me.cboxItemDecEnd.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboxItemDecEnd.BackColor = System.Drawing.Color.Honeydew
        Me.cboxItemDecEnd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxItemDecEnd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxItemDecEnd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxItemDecEnd.ItemHeight = 13
        Me.cboxItemDecEnd.Location = New System.Drawing.Point(136, 176)
        Me.cboxItemDecEnd.MaxLength = 25
        Me.cboxItemDecEnd.Name = "cboxItemDecEnd"
        Me.cboxItemDecEnd.Size = New System.Drawing.Size(48, 21)
        Me.cboxItemDecEnd.TabIndex = 6
        Me.cboxItemDecEnd.TabStop = False
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label49.Location = New System.Drawing.Point(64, 176)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(72, 24)
        Me.Label49.TabIndex = 283
        Me.Label49.Text = "Dec End"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.BackColor = System.Drawing.Color.White
        Me.btnRemoveAll.Enabled = False
        Me.btnRemoveAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveAll.Image = CType(resources.GetObject("btnRemoveAll.Image"), System.Drawing.Image)
        Me.btnRemoveAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveAll.Location = New System.Drawing.Point(496, 200)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(96, 32)
        Me.btnRemoveAll.TabIndex = 279
        Me.btnRemoveAll.TabStop = False
        Me.btnRemoveAll.Text = "Remove" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All  Items"
        Me.btnRemoveAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveAll.UseVisualStyleBackColor = False
        '
        'txtHandingDesc
        '
        Me.txtHandingDesc.BackColor = System.Drawing.Color.MistyRose
        Me.txtHandingDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHandingDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHandingDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtHandingDesc.Location = New System.Drawing.Point(224, 152)
        Me.txtHandingDesc.MaxLength = 0
        Me.txtHandingDesc.Name = "txtHandingDesc"
        Me.txtHandingDesc.ReadOnly = True
        Me.txtHandingDesc.Size = New System.Drawing.Size(152, 21)
        Me.txtHandingDesc.TabIndex = 282
        Me.txtHandingDesc.TabStop = False
        '
        'btnClearItem
        '
        Me.btnClearItem.BackColor = System.Drawing.Color.White
        Me.btnClearItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearItem.ImageList = Me.ilSmall
        Me.btnClearItem.Location = New System.Drawing.Point(752, 200)
        Me.btnClearItem.Name = "btnClearItem"
        Me.btnClearItem.Size = New System.Drawing.Size(136, 32)
        Me.btnClearItem.TabIndex = 300
        Me.btnClearItem.TabStop = False
        Me.btnClearItem.Text = "Clear Item Info"
        Me.btnClearItem.UseVisualStyleBackColor = False
        '
        'tpPricing
        '
        Me.tpPricing.Controls.Add(Me.pOrdItemsPrice)
        Me.tpPricing.Controls.Add(Me.Splitter5)
        Me.tpPricing.Controls.Add(Me.pOrderPrices)
        Me.tpPricing.Location = New System.Drawing.Point(4, 22)
        Me.tpPricing.Name = "tpPricing"
        Me.tpPricing.Size = New System.Drawing.Size(958, 570)
        Me.tpPricing.TabIndex = 5
        Me.tpPricing.Text = "Order Pricing and Status"
        Me.tpPricing.UseVisualStyleBackColor = True
        '
        'pOrdItemsPrice
        '
        Me.pOrdItemsPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pOrdItemsPrice.Controls.Add(Me.lvItemsPrice)
        Me.pOrdItemsPrice.Controls.Add(Me.pItemTotals)
        Me.pOrdItemsPrice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pOrdItemsPrice.Location = New System.Drawing.Point(0, 196)
        Me.pOrdItemsPrice.Name = "pOrdItemsPrice"
        Me.pOrdItemsPrice.Size = New System.Drawing.Size(958, 374)
        Me.pOrdItemsPrice.TabIndex = 211
        '
        'lvItemsPrice
        '
        Me.lvItemsPrice.BackColor = System.Drawing.Color.MistyRose
        Me.lvItemsPrice.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvItemsPrice.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader14, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader49, Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader53})
        Me.lvItemsPrice.ContextMenuStrip = Me.cmsPricing
        Me.lvItemsPrice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvItemsPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvItemsPrice.ForeColor = System.Drawing.Color.Green
        Me.lvItemsPrice.FullRowSelect = True
        Me.lvItemsPrice.GridLines = True
        Me.lvItemsPrice.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvItemsPrice.Location = New System.Drawing.Point(0, 0)
        Me.lvItemsPrice.MultiSelect = False
        Me.lvItemsPrice.Name = "lvItemsPrice"
        Me.lvItemsPrice.Size = New System.Drawing.Size(956, 298)
        Me.lvItemsPrice.TabIndex = 209
        Me.lvItemsPrice.TabStop = False
        Me.lvItemsPrice.UseCompatibleStateImageBehavior = False
        Me.lvItemsPrice.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "STOCKID"
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Qty"
        Me.ColumnHeader5.Width = 40
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Code"
        Me.ColumnHeader6.Width = 80
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Description"
        Me.ColumnHeader14.Width = 100
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Range"
        Me.ColumnHeader23.Width = 120
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Colour"
        Me.ColumnHeader24.Width = 80
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Door Handle"
        Me.ColumnHeader25.Width = 75
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.DisplayIndex = 8
        Me.ColumnHeader26.Text = "Handing"
        Me.ColumnHeader26.Width = 55
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.DisplayIndex = 9
        Me.ColumnHeader27.Text = "Dec End"
        Me.ColumnHeader27.Width = 55
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.DisplayIndex = 10
        Me.ColumnHeader28.Text = "Dec Handing"
        Me.ColumnHeader28.Width = 75
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.DisplayIndex = 11
        Me.ColumnHeader29.Text = "Length"
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.DisplayIndex = 13
        Me.ColumnHeader30.Text = "Item List"
        Me.ColumnHeader30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader30.Width = 62
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.DisplayIndex = 14
        Me.ColumnHeader31.Text = "Item Disc"
        Me.ColumnHeader31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader31.Width = 65
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.DisplayIndex = 15
        Me.ColumnHeader49.Text = "SYSID"
        Me.ColumnHeader49.Width = 0
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.DisplayIndex = 7
        Me.ColumnHeader51.Text = "Drw Handle"
        Me.ColumnHeader51.Width = 70
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.DisplayIndex = 12
        Me.ColumnHeader52.Text = "Depth"
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "P.O."
        '
        'cmsPricing
        '
        Me.cmsPricing.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyListInformationToolStripMenuItem1})
        Me.cmsPricing.Name = "cmsPricing"
        Me.cmsPricing.Size = New System.Drawing.Size(190, 26)
        '
        'CopyListInformationToolStripMenuItem1
        '
        Me.CopyListInformationToolStripMenuItem1.Name = "CopyListInformationToolStripMenuItem1"
        Me.CopyListInformationToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.CopyListInformationToolStripMenuItem1.Text = "Copy List Information"
        '
        'pItemTotals
        '
        Me.pItemTotals.Controls.Add(Me.chkboxEmailEndUser)
        Me.pItemTotals.Controls.Add(Me.pCredit)
        Me.pItemTotals.Controls.Add(Me.chkboxEmailMe)
        Me.pItemTotals.Controls.Add(Me.chkboxEmailAck)
        Me.pItemTotals.Controls.Add(Me.chkboxPrintAck)
        Me.pItemTotals.Controls.Add(Me.btnAck)
        Me.pItemTotals.Controls.Add(Me.Label107)
        Me.pItemTotals.Controls.Add(Me.Label87)
        Me.pItemTotals.Controls.Add(Me.txtItemTot)
        Me.pItemTotals.Controls.Add(Me.Label85)
        Me.pItemTotals.Controls.Add(Me.txtNoOfItems)
        Me.pItemTotals.Controls.Add(Me.Label103)
        Me.pItemTotals.Controls.Add(Me.txtItemGTot)
        Me.pItemTotals.Controls.Add(Me.txtTotVAT)
        Me.pItemTotals.Controls.Add(Me.Label83)
        Me.pItemTotals.Controls.Add(Me.txtTotList)
        Me.pItemTotals.Controls.Add(Me.Label84)
        Me.pItemTotals.Controls.Add(Me.txtTotDisc)
        Me.pItemTotals.Controls.Add(Me.Label102)
        Me.pItemTotals.Controls.Add(Me.btLead)
        Me.pItemTotals.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pItemTotals.Location = New System.Drawing.Point(0, 298)
        Me.pItemTotals.Name = "pItemTotals"
        Me.pItemTotals.Size = New System.Drawing.Size(956, 74)
        Me.pItemTotals.TabIndex = 210
        '
        'chkboxEmailEndUser
        '
        Me.chkboxEmailEndUser.AutoSize = True
        Me.chkboxEmailEndUser.BackColor = System.Drawing.Color.Transparent
        Me.chkboxEmailEndUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxEmailEndUser.ForeColor = System.Drawing.Color.Navy
        Me.chkboxEmailEndUser.Location = New System.Drawing.Point(280, 56)
        Me.chkboxEmailEndUser.Name = "chkboxEmailEndUser"
        Me.chkboxEmailEndUser.Size = New System.Drawing.Size(163, 17)
        Me.chkboxEmailEndUser.TabIndex = 385
        Me.chkboxEmailEndUser.Text = "Email End User Customer"
        Me.chkboxEmailEndUser.UseVisualStyleBackColor = False
        '
        'pCredit
        '
        Me.pCredit.BackColor = System.Drawing.Color.Transparent
        Me.pCredit.Controls.Add(Me.btnCreateCredNote)
        Me.pCredit.Location = New System.Drawing.Point(808, 40)
        Me.pCredit.Name = "pCredit"
        Me.pCredit.Size = New System.Drawing.Size(144, 32)
        Me.pCredit.TabIndex = 384
        Me.pCredit.Visible = False
        '
        'btnCreateCredNote
        '
        Me.btnCreateCredNote.BackColor = System.Drawing.Color.White
        Me.btnCreateCredNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateCredNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateCredNote.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnCreateCredNote.Location = New System.Drawing.Point(0, 0)
        Me.btnCreateCredNote.Name = "btnCreateCredNote"
        Me.btnCreateCredNote.Size = New System.Drawing.Size(128, 32)
        Me.btnCreateCredNote.TabIndex = 383
        Me.btnCreateCredNote.TabStop = False
        Me.btnCreateCredNote.Text = "Create Credit Note"
        Me.btnCreateCredNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCreateCredNote.UseVisualStyleBackColor = False
        '
        'chkboxEmailMe
        '
        Me.chkboxEmailMe.AutoSize = True
        Me.chkboxEmailMe.BackColor = System.Drawing.Color.Transparent
        Me.chkboxEmailMe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxEmailMe.ForeColor = System.Drawing.Color.Navy
        Me.chkboxEmailMe.Location = New System.Drawing.Point(456, 56)
        Me.chkboxEmailMe.Name = "chkboxEmailMe"
        Me.chkboxEmailMe.Size = New System.Drawing.Size(73, 17)
        Me.chkboxEmailMe.TabIndex = 383
        Me.chkboxEmailMe.Text = "Email Me"
        Me.chkboxEmailMe.UseVisualStyleBackColor = False
        '
        'chkboxEmailAck
        '
        Me.chkboxEmailAck.AutoSize = True
        Me.chkboxEmailAck.BackColor = System.Drawing.Color.Transparent
        Me.chkboxEmailAck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxEmailAck.ForeColor = System.Drawing.Color.Navy
        Me.chkboxEmailAck.Location = New System.Drawing.Point(280, 40)
        Me.chkboxEmailAck.Name = "chkboxEmailAck"
        Me.chkboxEmailAck.Size = New System.Drawing.Size(200, 17)
        Me.chkboxEmailAck.TabIndex = 381
        Me.chkboxEmailAck.Text = "Email to Customer/Sales Outlet"
        Me.chkboxEmailAck.UseVisualStyleBackColor = False
        '
        'chkboxPrintAck
        '
        Me.chkboxPrintAck.AutoSize = True
        Me.chkboxPrintAck.BackColor = System.Drawing.Color.Transparent
        Me.chkboxPrintAck.Checked = True
        Me.chkboxPrintAck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxPrintAck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxPrintAck.ForeColor = System.Drawing.Color.Navy
        Me.chkboxPrintAck.Location = New System.Drawing.Point(208, 48)
        Me.chkboxPrintAck.Name = "chkboxPrintAck"
        Me.chkboxPrintAck.Size = New System.Drawing.Size(50, 17)
        Me.chkboxPrintAck.TabIndex = 380
        Me.chkboxPrintAck.Text = "Print"
        Me.chkboxPrintAck.UseVisualStyleBackColor = False
        '
        'btnAck
        '
        Me.btnAck.BackColor = System.Drawing.Color.White
        Me.btnAck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAck.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAck.ImageIndex = 1
        Me.btnAck.ImageList = Me.ilBig
        Me.btnAck.Location = New System.Drawing.Point(8, 40)
        Me.btnAck.Name = "btnAck"
        Me.btnAck.Size = New System.Drawing.Size(192, 32)
        Me.btnAck.TabIndex = 379
        Me.btnAck.TabStop = False
        Me.btnAck.Text = "Order Acknowledgement"
        Me.btnAck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAck.UseVisualStyleBackColor = False
        '
        'ilBig
        '
        Me.ilBig.ImageStream = CType(resources.GetObject("ilBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilBig.TransparentColor = System.Drawing.Color.Transparent
        Me.ilBig.Images.SetKeyName(0, "")
        Me.ilBig.Images.SetKeyName(1, "16-1.ico")
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.Color.White
        Me.Label107.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label107.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.Black
        Me.Label107.Location = New System.Drawing.Point(0, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(956, 16)
        Me.Label107.TabIndex = 363
        Me.Label107.Text = "ITEM DETAILS"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Navy
        Me.Label87.Location = New System.Drawing.Point(465, 16)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(56, 24)
        Me.Label87.TabIndex = 286
        Me.Label87.Text = "Total"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtItemTot
        '
        Me.txtItemTot.BackColor = System.Drawing.Color.MistyRose
        Me.txtItemTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemTot.Location = New System.Drawing.Point(521, 17)
        Me.txtItemTot.MaxLength = 0
        Me.txtItemTot.Name = "txtItemTot"
        Me.txtItemTot.ReadOnly = True
        Me.txtItemTot.Size = New System.Drawing.Size(80, 21)
        Me.txtItemTot.TabIndex = 287
        Me.txtItemTot.TabStop = False
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Navy
        Me.Label85.Location = New System.Drawing.Point(737, 16)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(88, 24)
        Me.Label85.TabIndex = 284
        Me.Label85.Text = "Grand Total"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNoOfItems
        '
        Me.txtNoOfItems.BackColor = System.Drawing.Color.MistyRose
        Me.txtNoOfItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoOfItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoOfItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNoOfItems.Location = New System.Drawing.Point(80, 16)
        Me.txtNoOfItems.MaxLength = 0
        Me.txtNoOfItems.Name = "txtNoOfItems"
        Me.txtNoOfItems.ReadOnly = True
        Me.txtNoOfItems.Size = New System.Drawing.Size(48, 21)
        Me.txtNoOfItems.TabIndex = 274
        Me.txtNoOfItems.TabStop = False
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.Navy
        Me.Label103.Location = New System.Drawing.Point(608, 16)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(41, 24)
        Me.Label103.TabIndex = 280
        Me.Label103.Text = "VAT"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtItemGTot
        '
        Me.txtItemGTot.BackColor = System.Drawing.Color.MistyRose
        Me.txtItemGTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemGTot.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemGTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemGTot.Location = New System.Drawing.Point(825, 17)
        Me.txtItemGTot.MaxLength = 0
        Me.txtItemGTot.Name = "txtItemGTot"
        Me.txtItemGTot.ReadOnly = True
        Me.txtItemGTot.Size = New System.Drawing.Size(80, 21)
        Me.txtItemGTot.TabIndex = 285
        Me.txtItemGTot.TabStop = False
        '
        'txtTotVAT
        '
        Me.txtTotVAT.BackColor = System.Drawing.Color.MistyRose
        Me.txtTotVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotVAT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotVAT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotVAT.Location = New System.Drawing.Point(649, 17)
        Me.txtTotVAT.MaxLength = 0
        Me.txtTotVAT.Name = "txtTotVAT"
        Me.txtTotVAT.ReadOnly = True
        Me.txtTotVAT.Size = New System.Drawing.Size(80, 21)
        Me.txtTotVAT.TabIndex = 281
        Me.txtTotVAT.TabStop = False
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Navy
        Me.Label83.Location = New System.Drawing.Point(8, 16)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(72, 24)
        Me.Label83.TabIndex = 273
        Me.Label83.Text = "No of Items"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotList
        '
        Me.txtTotList.BackColor = System.Drawing.Color.MistyRose
        Me.txtTotList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotList.Location = New System.Drawing.Point(200, 16)
        Me.txtTotList.MaxLength = 0
        Me.txtTotList.Name = "txtTotList"
        Me.txtTotList.ReadOnly = True
        Me.txtTotList.Size = New System.Drawing.Size(80, 21)
        Me.txtTotList.TabIndex = 276
        Me.txtTotList.TabStop = False
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Navy
        Me.Label84.Location = New System.Drawing.Point(128, 16)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(72, 24)
        Me.Label84.TabIndex = 275
        Me.Label84.Text = "Total List"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotDisc
        '
        Me.txtTotDisc.BackColor = System.Drawing.Color.MistyRose
        Me.txtTotDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotDisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotDisc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotDisc.Location = New System.Drawing.Point(384, 16)
        Me.txtTotDisc.MaxLength = 0
        Me.txtTotDisc.Name = "txtTotDisc"
        Me.txtTotDisc.ReadOnly = True
        Me.txtTotDisc.Size = New System.Drawing.Size(80, 21)
        Me.txtTotDisc.TabIndex = 279
        Me.txtTotDisc.TabStop = False
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Navy
        Me.Label102.Location = New System.Drawing.Point(280, 16)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(104, 24)
        Me.Label102.TabIndex = 278
        Me.Label102.Text = "Total Discount"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btLead
        '
        Me.btLead.BackColor = System.Drawing.Color.White
        Me.btLead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btLead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLead.Image = CType(resources.GetObject("btLead.Image"), System.Drawing.Image)
        Me.btLead.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btLead.Location = New System.Drawing.Point(624, 40)
        Me.btLead.Name = "btLead"
        Me.btLead.Size = New System.Drawing.Size(180, 34)
        Me.btLead.TabIndex = 363
        Me.btLead.TabStop = False
        Me.btLead.Text = "Find Longest Lead Time"
        Me.btLead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btLead.UseVisualStyleBackColor = False
        '
        'Splitter5
        '
        Me.Splitter5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter5.Location = New System.Drawing.Point(0, 192)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter5.Size = New System.Drawing.Size(958, 4)
        Me.Splitter5.TabIndex = 302
        Me.Splitter5.TabStop = False
        '
        'pOrderPrices
        '
        Me.pOrderPrices.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.pOrderPrices.Controls.Add(Me.pExtraPricing)
        Me.pOrderPrices.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOrderPrices.Location = New System.Drawing.Point(0, 0)
        Me.pOrderPrices.Name = "pOrderPrices"
        Me.pOrderPrices.Size = New System.Drawing.Size(958, 192)
        Me.pOrderPrices.TabIndex = 212
        '
        'pExtraPricing
        '
        Me.pExtraPricing.Controls.Add(Me.Label95)
        Me.pExtraPricing.Controls.Add(Me.pCollDate)
        Me.pExtraPricing.Controls.Add(Me.pStore)
        Me.pExtraPricing.Controls.Add(Me.chkboxIStore)
        Me.pExtraPricing.Controls.Add(Me.lblROUTEID)
        Me.pExtraPricing.Controls.Add(Me.pDelDates)
        Me.pExtraPricing.Controls.Add(Me.cbOverride)
        Me.pExtraPricing.Controls.Add(Me.pCollectDate)
        Me.pExtraPricing.Controls.Add(Me.lblORDSTATID)
        Me.pExtraPricing.Controls.Add(Me.Label114)
        Me.pExtraPricing.Controls.Add(Me.txtMarginPer)
        Me.pExtraPricing.Controls.Add(Me.Label113)
        Me.pExtraPricing.Controls.Add(Me.txtMargin)
        Me.pExtraPricing.Controls.Add(Me.Label110)
        Me.pExtraPricing.Controls.Add(Me.cboxNonVATAppl)
        Me.pExtraPricing.Controls.Add(Me.txtNonVATAppl)
        Me.pExtraPricing.Controls.Add(Me.txtOverrideVAT)
        Me.pExtraPricing.Controls.Add(Me.chkOverrideVAT)
        Me.pExtraPricing.Controls.Add(Me.btnClearActDate)
        Me.pExtraPricing.Controls.Add(Me.btnGetDelDates)
        Me.pExtraPricing.Controls.Add(Me.txtActDelDate)
        Me.pExtraPricing.Controls.Add(Me.Label58)
        Me.pExtraPricing.Controls.Add(Me.Label109)
        Me.pExtraPricing.Controls.Add(Me.cboxVATSolidSurf)
        Me.pExtraPricing.Controls.Add(Me.txtSolidSurf)
        Me.pExtraPricing.Controls.Add(Me.btnLUOrderProgress)
        Me.pExtraPricing.Controls.Add(Me.txtOrdProgress)
        Me.pExtraPricing.Controls.Add(Me.btnLUOrderStatus)
        Me.pExtraPricing.Controls.Add(Me.txtOrdStatus)
        Me.pExtraPricing.Controls.Add(Me.Label59)
        Me.pExtraPricing.Controls.Add(Me.Label60)
        Me.pExtraPricing.Controls.Add(Me.btnRefreshPrices)
        Me.pExtraPricing.Controls.Add(Me.txtInvGTot)
        Me.pExtraPricing.Controls.Add(Me.txtInvVAT)
        Me.pExtraPricing.Controls.Add(Me.Label106)
        Me.pExtraPricing.Controls.Add(Me.Label105)
        Me.pExtraPricing.Controls.Add(Me.Label104)
        Me.pExtraPricing.Controls.Add(Me.Label86)
        Me.pExtraPricing.Controls.Add(Me.txtInvTot)
        Me.pExtraPricing.Controls.Add(Me.btnUpdatePricing)
        Me.pExtraPricing.Controls.Add(Me.Label100)
        Me.pExtraPricing.Controls.Add(Me.Label99)
        Me.pExtraPricing.Controls.Add(Me.Label98)
        Me.pExtraPricing.Controls.Add(Me.Label97)
        Me.pExtraPricing.Controls.Add(Me.Label96)
        Me.pExtraPricing.Controls.Add(Me.Label94)
        Me.pExtraPricing.Controls.Add(Me.Label93)
        Me.pExtraPricing.Controls.Add(Me.Label92)
        Me.pExtraPricing.Controls.Add(Me.Label91)
        Me.pExtraPricing.Controls.Add(Me.Label90)
        Me.pExtraPricing.Controls.Add(Me.Label89)
        Me.pExtraPricing.Controls.Add(Me.cboxVATCover)
        Me.pExtraPricing.Controls.Add(Me.txtCover)
        Me.pExtraPricing.Controls.Add(Me.cboxVATLoad)
        Me.pExtraPricing.Controls.Add(Me.txtLoad)
        Me.pExtraPricing.Controls.Add(Me.cboxVATCarri)
        Me.pExtraPricing.Controls.Add(Me.txtCarri)
        Me.pExtraPricing.Controls.Add(Me.cboxVATPartP)
        Me.pExtraPricing.Controls.Add(Me.txtPartP)
        Me.pExtraPricing.Controls.Add(Me.cboxVATFloorFit)
        Me.pExtraPricing.Controls.Add(Me.txtFloorFit)
        Me.pExtraPricing.Controls.Add(Me.cboxVATTileFit)
        Me.pExtraPricing.Controls.Add(Me.txtTileFit)
        Me.pExtraPricing.Controls.Add(Me.cboxVATEnv)
        Me.pExtraPricing.Controls.Add(Me.cboxVATFloor)
        Me.pExtraPricing.Controls.Add(Me.cboxVATFit)
        Me.pExtraPricing.Controls.Add(Me.cboxVATTile)
        Me.pExtraPricing.Controls.Add(Me.cboxVATAppl)
        Me.pExtraPricing.Controls.Add(Me.cboxVATFurn)
        Me.pExtraPricing.Controls.Add(Me.txtEnv)
        Me.pExtraPricing.Controls.Add(Me.txtFloor)
        Me.pExtraPricing.Controls.Add(Me.txtFit)
        Me.pExtraPricing.Controls.Add(Me.txtTile)
        Me.pExtraPricing.Controls.Add(Me.txtVATAppl)
        Me.pExtraPricing.Controls.Add(Me.txtFurn)
        Me.pExtraPricing.Controls.Add(Me.Label88)
        Me.pExtraPricing.Controls.Add(Me.Label101)
        Me.pExtraPricing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pExtraPricing.Location = New System.Drawing.Point(0, 0)
        Me.pExtraPricing.Name = "pExtraPricing"
        Me.pExtraPricing.Size = New System.Drawing.Size(958, 192)
        Me.pExtraPricing.TabIndex = 277
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.Transparent
        Me.Label95.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Navy
        Me.Label95.Location = New System.Drawing.Point(56, 80)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(80, 16)
        Me.Label95.TabIndex = 354
        Me.Label95.Text = "Tile Fitting"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pCollDate
        '
        Me.pCollDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pCollDate.Controls.Add(Me.btnCancelCollDate)
        Me.pCollDate.Controls.Add(Me.btnUseCollDate)
        Me.pCollDate.Controls.Add(Me.Label131)
        Me.pCollDate.Controls.Add(Me.dtpCollDate)
        Me.pCollDate.Location = New System.Drawing.Point(440, 56)
        Me.pCollDate.Name = "pCollDate"
        Me.pCollDate.Size = New System.Drawing.Size(256, 80)
        Me.pCollDate.TabIndex = 397
        Me.pCollDate.Visible = False
        '
        'btnCancelCollDate
        '
        Me.btnCancelCollDate.BackColor = System.Drawing.Color.White
        Me.btnCancelCollDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelCollDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelCollDate.Image = CType(resources.GetObject("btnCancelCollDate.Image"), System.Drawing.Image)
        Me.btnCancelCollDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelCollDate.Location = New System.Drawing.Point(152, 32)
        Me.btnCancelCollDate.Name = "btnCancelCollDate"
        Me.btnCancelCollDate.Size = New System.Drawing.Size(80, 32)
        Me.btnCancelCollDate.TabIndex = 385
        Me.btnCancelCollDate.TabStop = False
        Me.btnCancelCollDate.Text = "Cancel"
        Me.btnCancelCollDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelCollDate.UseVisualStyleBackColor = False
        '
        'btnUseCollDate
        '
        Me.btnUseCollDate.BackColor = System.Drawing.Color.White
        Me.btnUseCollDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseCollDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseCollDate.Image = CType(resources.GetObject("btnUseCollDate.Image"), System.Drawing.Image)
        Me.btnUseCollDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseCollDate.Location = New System.Drawing.Point(16, 32)
        Me.btnUseCollDate.Name = "btnUseCollDate"
        Me.btnUseCollDate.Size = New System.Drawing.Size(120, 32)
        Me.btnUseCollDate.TabIndex = 384
        Me.btnUseCollDate.TabStop = False
        Me.btnUseCollDate.Text = "Use New Collection Date"
        Me.btnUseCollDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUseCollDate.UseVisualStyleBackColor = False
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.Color.Transparent
        Me.Label131.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.ForeColor = System.Drawing.Color.Navy
        Me.Label131.Location = New System.Drawing.Point(0, 0)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(144, 32)
        Me.Label131.TabIndex = 366
        Me.Label131.Text = "Enter New " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Collection Date"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpCollDate
        '
        Me.dtpCollDate.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCollDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpCollDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCollDate.Location = New System.Drawing.Point(144, 8)
        Me.dtpCollDate.Name = "dtpCollDate"
        Me.dtpCollDate.Size = New System.Drawing.Size(104, 21)
        Me.dtpCollDate.TabIndex = 264
        Me.dtpCollDate.TabStop = False
        '
        'pStore
        '
        Me.pStore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pStore.Controls.Add(Me.btnCancelDefDate)
        Me.pStore.Controls.Add(Me.btnDefDate)
        Me.pStore.Controls.Add(Me.Label130)
        Me.pStore.Controls.Add(Me.dtpDefDate)
        Me.pStore.Location = New System.Drawing.Point(168, 40)
        Me.pStore.Name = "pStore"
        Me.pStore.Size = New System.Drawing.Size(256, 80)
        Me.pStore.TabIndex = 396
        Me.pStore.Visible = False
        '
        'btnCancelDefDate
        '
        Me.btnCancelDefDate.BackColor = System.Drawing.Color.White
        Me.btnCancelDefDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelDefDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelDefDate.Image = CType(resources.GetObject("btnCancelDefDate.Image"), System.Drawing.Image)
        Me.btnCancelDefDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelDefDate.Location = New System.Drawing.Point(152, 32)
        Me.btnCancelDefDate.Name = "btnCancelDefDate"
        Me.btnCancelDefDate.Size = New System.Drawing.Size(80, 32)
        Me.btnCancelDefDate.TabIndex = 385
        Me.btnCancelDefDate.TabStop = False
        Me.btnCancelDefDate.Text = "Cancel"
        Me.btnCancelDefDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelDefDate.UseVisualStyleBackColor = False
        '
        'btnDefDate
        '
        Me.btnDefDate.BackColor = System.Drawing.Color.White
        Me.btnDefDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDefDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefDate.Image = CType(resources.GetObject("btnDefDate.Image"), System.Drawing.Image)
        Me.btnDefDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDefDate.Location = New System.Drawing.Point(24, 32)
        Me.btnDefDate.Name = "btnDefDate"
        Me.btnDefDate.Size = New System.Drawing.Size(112, 32)
        Me.btnDefDate.TabIndex = 384
        Me.btnDefDate.TabStop = False
        Me.btnDefDate.Text = "Tag Date to Internal Notes"
        Me.btnDefDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDefDate.UseVisualStyleBackColor = False
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.Transparent
        Me.Label130.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.Navy
        Me.Label130.Location = New System.Drawing.Point(8, 0)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(136, 32)
        Me.Label130.TabIndex = 366
        Me.Label130.Text = "Enter the Deferrel Date if known"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDefDate
        '
        Me.dtpDefDate.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDefDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDefDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDefDate.Location = New System.Drawing.Point(144, 8)
        Me.dtpDefDate.Name = "dtpDefDate"
        Me.dtpDefDate.Size = New System.Drawing.Size(104, 21)
        Me.dtpDefDate.TabIndex = 264
        Me.dtpDefDate.TabStop = False
        '
        'chkboxIStore
        '
        Me.chkboxIStore.AutoSize = True
        Me.chkboxIStore.BackColor = System.Drawing.Color.Transparent
        Me.chkboxIStore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxIStore.ForeColor = System.Drawing.Color.Navy
    End Sub

#End Region

End Class
