Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesNew))
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label37.Location = New System.Drawing.Point(0, 193)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(168, 24)
        Me.Label37.TabIndex = 234
        Me.Label37.Text = "Default Door Handle"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label36.Location = New System.Drawing.Point(8, 144)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(160, 24)
        Me.Label36.TabIndex = 232
        Me.Label36.Text = "Default Colour"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label35.Location = New System.Drawing.Point(16, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(152, 24)
        Me.Label35.TabIndex = 230
        Me.Label35.Text = "Default Range"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label34.Location = New System.Drawing.Point(8, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(160, 24)
        Me.Label34.TabIndex = 227
        Me.Label34.Text = "Requested Delivery Date"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label33.Location = New System.Drawing.Point(16, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(152, 24)
        Me.Label33.TabIndex = 225
        Me.Label33.Text = "Contact Person"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(16, 7)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(152, 24)
        Me.Label32.TabIndex = 223
        Me.Label32.Text = "Sales Person"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDelDate
        '
        Me.txtDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDelDate.Location = New System.Drawing.Point(168, 72)
        Me.txtDelDate.MaxLength = 0
        Me.txtDelDate.Name = "txtDelDate"
        Me.txtDelDate.ReadOnly = True
        Me.txtDelDate.Size = New System.Drawing.Size(88, 21)
        Me.txtDelDate.TabIndex = 273
        Me.txtDelDate.TabStop = False
        '
        'btnClearDelDate
        '
        Me.btnClearDelDate.BackColor = System.Drawing.Color.White
        Me.btnClearDelDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearDelDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearDelDate.Location = New System.Drawing.Point(255, 72)
        Me.btnClearDelDate.Name = "btnClearDelDate"
        Me.btnClearDelDate.Size = New System.Drawing.Size(48, 21)
        Me.btnClearDelDate.TabIndex = 278
        Me.btnClearDelDate.TabStop = False
        Me.btnClearDelDate.Text = "Clear"
        Me.btnClearDelDate.UseVisualStyleBackColor = False
        '
        'dtpDelDate
        '
        Me.dtpDelDate.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDelDate.Location = New System.Drawing.Point(312, 72)
        Me.dtpDelDate.Name = "dtpDelDate"
        Me.dtpDelDate.Size = New System.Drawing.Size(106, 21)
        Me.dtpDelDate.TabIndex = 228
        Me.dtpDelDate.TabStop = False
        '
        'tpOrderDetails
        '
        Me.tpOrderDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpOrderDetails.Controls.Add(Me.pItems)
        Me.tpOrderDetails.Controls.Add(Me.Splitter1)
        Me.tpOrderDetails.Controls.Add(Me.pOrdDetails)
        Me.tpOrderDetails.Location = New System.Drawing.Point(4, 22)
        Me.tpOrderDetails.Name = "tpOrderDetails"
        Me.tpOrderDetails.Size = New System.Drawing.Size(958, 570)
        Me.tpOrderDetails.TabIndex = 3
        Me.tpOrderDetails.Text = "Order Details"
        Me.tpOrderDetails.UseVisualStyleBackColor = True
        '
        'pItems
        '
        Me.pItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pItems.Controls.Add(Me.pLinkOrdItems)
        Me.pItems.Controls.Add(Me.pItemNotes)
        Me.pItems.Controls.Add(Me.lviewItems)
        Me.pItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pItems.Location = New System.Drawing.Point(0, 236)
        Me.pItems.Name = "pItems"
        Me.pItems.Size = New System.Drawing.Size(958, 334)
        Me.pItems.TabIndex = 210
        '
        'pLinkOrdItems
        '
        Me.pLinkOrdItems.BackColor = System.Drawing.Color.MistyRose
        Me.pLinkOrdItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pLinkOrdItems.Controls.Add(Me.btnUndoLink)
        Me.pLinkOrdItems.Controls.Add(Me.lvLinkOrdItems)
        Me.pLinkOrdItems.Controls.Add(Me.btnLink)
        Me.pLinkOrdItems.Controls.Add(Me.btnCancelLink)
        Me.pLinkOrdItems.Location = New System.Drawing.Point(288, 96)
        Me.pLinkOrdItems.Name = "pLinkOrdItems"
        Me.pLinkOrdItems.Size = New System.Drawing.Size(526, 136)
        Me.pLinkOrdItems.TabIndex = 270
        Me.pLinkOrdItems.Visible = False
        '
        'btnUndoLink
        '
        Me.btnUndoLink.BackColor = System.Drawing.Color.White
        Me.btnUndoLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUndoLink.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUndoLink.Image = CType(resources.GetObject("btnUndoLink.Image"), System.Drawing.Image)
        Me.btnUndoLink.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUndoLink.Location = New System.Drawing.Point(392, 56)
        Me.btnUndoLink.Name = "btnUndoLink"
        Me.btnUndoLink.Size = New System.Drawing.Size(128, 30)
        Me.btnUndoLink.TabIndex = 275
        Me.btnUndoLink.TabStop = False
        Me.btnUndoLink.Text = "Undo Link"
        Me.btnUndoLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUndoLink.UseVisualStyleBackColor = False
        '
        'lvLinkOrdItems
        '
        Me.lvLinkOrdItems.BackColor = System.Drawing.Color.MistyRose
        Me.lvLinkOrdItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvLinkOrdItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader58, Me.ColumnHeader54, Me.ColumnHeader60, Me.ColumnHeader55, Me.ColumnHeader56, Me.ColumnHeader57, Me.ColumnHeader59, Me.ColumnHeader61})
        Me.lvLinkOrdItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvLinkOrdItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvLinkOrdItems.FullRowSelect = True
        Me.lvLinkOrdItems.GridLines = True
        Me.lvLinkOrdItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvLinkOrdItems.HideSelection = False
        Me.lvLinkOrdItems.Location = New System.Drawing.Point(0, -1)
        Me.lvLinkOrdItems.MultiSelect = False
        Me.lvLinkOrdItems.Name = "lvLinkOrdItems"
        Me.lvLinkOrdItems.Size = New System.Drawing.Size(383, 137)
        Me.lvLinkOrdItems.TabIndex = 262
        Me.lvLinkOrdItems.TabStop = False
        Me.lvLinkOrdItems.UseCompatibleStateImageBehavior = False
        Me.lvLinkOrdItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader58
        '
        Me.ColumnHeader58.Text = "Qty"
        Me.ColumnHeader58.Width = 40
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "Linked Order Codes"
        Me.ColumnHeader54.Width = 110
        '
        'ColumnHeader60
        '
        Me.ColumnHeader60.Text = "Linked to"
        Me.ColumnHeader60.Width = 80
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "Description"
        Me.ColumnHeader55.Width = 120
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "Range"
        Me.ColumnHeader56.Width = 100
        '
        'ColumnHeader57
        '
        Me.ColumnHeader57.Text = "Carcass"
        Me.ColumnHeader57.Width = 100
        '
        'ColumnHeader59
        '
        Me.ColumnHeader59.Text = "ID"
        Me.ColumnHeader59.Width = 0
        '
        'ColumnHeader61
        '
        Me.ColumnHeader61.Text = "TFID"
        Me.ColumnHeader61.Width = 0
        '
        'btnLink
        '
        Me.btnLink.BackColor = System.Drawing.Color.White
        Me.btnLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLink.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLink.Image = CType(resources.GetObject("btnLink.Image"), System.Drawing.Image)
        Me.btnLink.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLink.Location = New System.Drawing.Point(392, 16)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(128, 32)
        Me.btnLink.TabIndex = 273
        Me.btnLink.TabStop = False
        Me.btnLink.Text = "Link Selected to Selected"
        Me.btnLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLink.UseVisualStyleBackColor = False
        '
        'btnCancelLink
        '
        Me.btnCancelLink.BackColor = System.Drawing.Color.White
        Me.btnCancelLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelLink.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelLink.Image = CType(resources.GetObject("btnCancelLink.Image"), System.Drawing.Image)
        Me.btnCancelLink.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelLink.Location = New System.Drawing.Point(392, 96)
        Me.btnCancelLink.Name = "btnCancelLink"
        Me.btnCancelLink.Size = New System.Drawing.Size(128, 30)
        Me.btnCancelLink.TabIndex = 274
        Me.btnCancelLink.TabStop = False
        Me.btnCancelLink.Text = "Close"
        Me.btnCancelLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelLink.UseVisualStyleBackColor = False
        '
        'pItemNotes
        '
        Me.pItemNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pItemNotes.Controls.Add(Me.txtViewItemNotes)
        Me.pItemNotes.Controls.Add(Me.btnCloseItemNotes)
        Me.pItemNotes.Controls.Add(Me.lblItemNotes)
        Me.pItemNotes.Location = New System.Drawing.Point(304, 64)
        Me.pItemNotes.Name = "pItemNotes"
        Me.pItemNotes.Size = New System.Drawing.Size(360, 128)
        Me.pItemNotes.TabIndex = 210
        Me.pItemNotes.Visible = False
        '
        'txtViewItemNotes
        '
        Me.txtViewItemNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtViewItemNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtViewItemNotes.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtViewItemNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtViewItemNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewItemNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtViewItemNotes.Location = New System.Drawing.Point(0, 16)
        Me.txtViewItemNotes.MaxLength = 0
        Me.txtViewItemNotes.Multiline = True
        Me.txtViewItemNotes.Name = "txtViewItemNotes"
        Me.txtViewItemNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtViewItemNotes.Size = New System.Drawing.Size(358, 86)
        Me.txtViewItemNotes.TabIndex = 336
        '
        'btnCloseItemNotes
        '
        Me.btnCloseItemNotes.BackColor = System.Drawing.Color.White
        Me.btnCloseItemNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseItemNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseItemNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseItemNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseItemNotes.ImageList = Me.ilSmall
        Me.btnCloseItemNotes.Location = New System.Drawing.Point(0, 102)
        Me.btnCloseItemNotes.Name = "btnCloseItemNotes"
        Me.btnCloseItemNotes.Size = New System.Drawing.Size(358, 24)
        Me.btnCloseItemNotes.TabIndex = 336
        Me.btnCloseItemNotes.TabStop = False
        Me.btnCloseItemNotes.Text = "Close"
        Me.btnCloseItemNotes.UseVisualStyleBackColor = False
        '
        'lblItemNotes
        '
        Me.lblItemNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblItemNotes.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblItemNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemNotes.ForeColor = System.Drawing.Color.Navy
        Me.lblItemNotes.Location = New System.Drawing.Point(0, 0)
        Me.lblItemNotes.Name = "lblItemNotes"
        Me.lblItemNotes.Size = New System.Drawing.Size(358, 16)
        Me.lblItemNotes.TabIndex = 336
        Me.lblItemNotes.Text = "Notes For a "
        Me.lblItemNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lviewItems
        '
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.iStockID, Me.iQty, Me.iCode, Me.iDesc, Me.iRange, Me.iCarc, Me.iHandle, Me.iHand, Me.iDecEnd, Me.iDecHand, Me.iDimensions, Me.iCodeFound, Me.iRangeID, Me.iCarcID, Me.iHandleID, Me.iHandID, Me.iDecEndID, Me.iDecEndHandID, Me.SYSID, Me.iDrawerHandle, Me.iDrawerHandleID, Me.iDepth, Me.iReturned})
        Me.lviewItems.ContextMenuStrip = Me.cmsItems
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.Green
        Me.lviewItems.FullRowSelect = True
        Me.lviewItems.GridLines = True
        Me.lviewItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewItems.HideSelection = False
        Me.lviewItems.Location = New System.Drawing.Point(0, 0)
        Me.lviewItems.MultiSelect = False
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(956, 332)
        Me.lviewItems.TabIndex = 209
        Me.lviewItems.TabStop = False
        Me.lviewItems.UseCompatibleStateImageBehavior = False
        Me.lviewItems.View = System.Windows.Forms.View.Details
        '
        'iStockID
        '
        Me.iStockID.DisplayIndex = 1
        Me.iStockID.Text = "STOCKID"
        Me.iStockID.Width = 0
        '
        'iQty
        '
        Me.iQty.DisplayIndex = 2
        Me.iQty.Text = "Qty"
        Me.iQty.Width = 40
        '
        'iCode
        '
        Me.iCode.DisplayIndex = 3
        Me.iCode.Text = "Code"
        Me.iCode.Width = 80
        '
        'iDesc
        '
        Me.iDesc.DisplayIndex = 4
        Me.iDesc.Text = "Description"
        Me.iDesc.Width = 100
        '
        'iRange
        '
        Me.iRange.DisplayIndex = 5
        Me.iRange.Text = "Range"
        Me.iRange.Width = 120
        '
        'iCarc
        '
        Me.iCarc.DisplayIndex = 6
        Me.iCarc.Text = "Colour"
        Me.iCarc.Width = 80
        '
        'iHandle
        '
        Me.iHandle.DisplayIndex = 7
        Me.iHandle.Text = "Door Handle"
        Me.iHandle.Width = 75
        '
        'iHand
        '
        Me.iHand.DisplayIndex = 9
        Me.iHand.Text = "Handing"
        Me.iHand.Width = 55
        '
        'iDecEnd
        '
        Me.iDecEnd.DisplayIndex = 10
        Me.iDecEnd.Text = "Dec End"
        Me.iDecEnd.Width = 55
        '
        'iDecHand
        '
        Me.iDecHand.DisplayIndex = 11
        Me.iDecHand.Text = "Dec Handing"
        Me.iDecHand.Width = 75
        '
        'iDimensions
        '
        Me.iDimensions.DisplayIndex = 12
        Me.iDimensions.Text = "Length"
        '
        'iCodeFound
        '
        Me.iCodeFound.DisplayIndex = 14
        Me.iCodeFound.Text = "CodeFound"
        Me.iCodeFound.Width = 0
        '
        'iRangeID
        '
        Me.iRangeID.DisplayIndex = 15
        Me.iRangeID.Text = "RANGEID"
        Me.iRangeID.Width = 0
        '
        'iCarcID
        '
        Me.iCarcID.DisplayIndex = 16
        Me.iCarcID.Text = "CARCID"
        Me.iCarcID.Width = 0
        '
        'iHandleID
        '
        Me.iHandleID.DisplayIndex = 17
        Me.iHandleID.Text = "HANDLEID"
        Me.iHandleID.Width = 0
        '
        'iHandID
        '
        Me.iHandID.DisplayIndex = 18
        Me.iHandID.Text = "HANDINGID"
        Me.iHandID.Width = 0
        '
        'iDecEndID
        '
        Me.iDecEndID.DisplayIndex = 19
        Me.iDecEndID.Text = "DECENDID"
        Me.iDecEndID.Width = 0
        '
        'iDecEndHandID
        '
        Me.iDecEndHandID.DisplayIndex = 20
        Me.iDecEndHandID.Text = "DECENDHANDID"
        Me.iDecEndHandID.Width = 0
        '
        'SYSID
        '
        Me.SYSID.DisplayIndex = 21
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'iDrawerHandle
        '
        Me.iDrawerHandle.DisplayIndex = 8
        Me.iDrawerHandle.Text = "Drw Handle"
        Me.iDrawerHandle.Width = 70
        '
        'iDrawerHandleID
        '
        Me.iDrawerHandleID.DisplayIndex = 22
        Me.iDrawerHandleID.Text = "iDrwHANDLEID"
        Me.iDrawerHandleID.Width = 0
        '
        'iDepth
        '
        Me.iDepth.DisplayIndex = 13
        Me.iDepth.Text = "Depth"
        '
        'iReturned
        '
        Me.iReturned.DisplayIndex = 0
        Me.iReturned.Text = "Returned?"
        Me.iReturned.Width = 0
        '
        'cmsItems
        '
        Me.cmsItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.CopyListInformationToolStripMenuItem, Me.tsSep1, Me.tsReturned, Me.tsNotReturned})
        Me.cmsItems.Name = "cmsSOFilter"
        Me.cmsItems.Size = New System.Drawing.Size(202, 98)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem1.Text = "View Item Notes"
        '
        'CopyListInformationToolStripMenuItem
        '
        Me.CopyListInformationToolStripMenuItem.Name = "CopyListInformationToolStripMenuItem"
        Me.CopyListInformationToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CopyListInformationToolStripMenuItem.Text = "Copy List Information"
        '
        'tsSep1
        '
        Me.tsSep1.Name = "tsSep1"
        Me.tsSep1.Size = New System.Drawing.Size(198, 6)
        '
        'tsReturned
        '
        Me.tsReturned.Name = "tsReturned"
        Me.tsReturned.Size = New System.Drawing.Size(201, 22)
        Me.tsReturned.Text = "Item Returned (YES)"
        '
        'tsNotReturned
        '
        Me.tsNotReturned.Name = "tsNotReturned"
        Me.tsNotReturned.Size = New System.Drawing.Size(201, 22)
        Me.tsNotReturned.Text = "Item Not Returned (NO)"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 232)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter1.Size = New System.Drawing.Size(958, 4)
        Me.Splitter1.TabIndex = 301
        Me.Splitter1.TabStop = False
        '
        'pOrdDetails
        '
        Me.pOrdDetails.Controls.Add(Me.pFindCodes)
        Me.pOrdDetails.Controls.Add(Me.btnLUAliases1)
        Me.pOrdDetails.Controls.Add(Me.chkboxItemFuzzy)
        Me.pOrdDetails.Controls.Add(Me.btnShowToFollow)
        Me.pOrdDetails.Controls.Add(Me.btnUseDefCol)
        Me.pOrdDetails.Controls.Add(Me.btnUseDefRange)
        Me.pOrdDetails.Controls.Add(Me.btnRemoveItemErrors)
        Me.pOrdDetails.Controls.Add(Me.txtWtopDepth)
        Me.pOrdDetails.Controls.Add(Me.lblWtopDepth)
        Me.pOrdDetails.Controls.Add(Me.txtWtopLen)
        Me.pOrdDetails.Controls.Add(Me.lblWtopLen)
        Me.pOrdDetails.Controls.Add(Me.Label82)
        Me.pOrdDetails.Controls.Add(Me.btnLUItemHandle)
        Me.pOrdDetails.Controls.Add(Me.btnLUItemDrawerHandle)
        Me.pOrdDetails.Controls.Add(Me.txtItemDrawerHandle)
        Me.pOrdDetails.Controls.Add(Me.Label119)
        Me.pOrdDetails.Controls.Add(Me.lblITEMLENGTH)
        Me.pOrdDetails.Controls.Add(Me.lblITEMTYPEID)
        Me.pOrdDetails.Controls.Add(Me.lblListPrice)
        Me.pOrdDetails.Controls.Add(Me.txtItemNotes)
        Me.pOrdDetails.Controls.Add(Me.txtItemHandle)
        Me.pOrdDetails.Controls.Add(Me.btnLUItemCarc)
        Me.pOrdDetails.Controls.Add(Me.txtItemCarcass)
        Me.pOrdDetails.Controls.Add(Me.btnLUItemRange)
        Me.pOrdDetails.Controls.Add(Me.txtItemRange)
        Me.pOrdDetails.Controls.Add(Me.btnImport)
        Me.pOrdDetails.Controls.Add(Me.btnUpdateItems)
        Me.pOrdDetails.Controls.Add(Me.lblSTOCKID)
        Me.pOrdDetails.Controls.Add(Me.btnSaveOrder)
        Me.pOrdDetails.Controls.Add(Me.Label67)
        Me.pOrdDetails.Controls.Add(Me.Label44)
        Me.pOrdDetails.Controls.Add(Me.txtQty)
        Me.pOrdDetails.Controls.Add(Me.txtItem)
        Me.pOrdDetails.Controls.Add(Me.Label45)
        Me.pOrdDetails.Controls.Add(Me.Label46)
        Me.pOrdDetails.Controls.Add(Me.Label47)
        Me.pOrdDetails.Controls.Add(Me.Label48)
        Me.pOrdDetails.Controls.Add(Me.Label56)
        Me.pOrdDetails.Controls.Add(Me.btnAddItem)
        Me.pOrdDetails.Controls.Add(Me.Label55)
        Me.pOrdDetails.Controls.Add(Me.txtItemDesc)
        Me.pOrdDetails.Controls.Add(Me.Label54)
        Me.pOrdDetails.Controls.Add(Me.txtItemType)
        Me.pOrdDetails.Controls.Add(Me.cboxItemHanding)
        Me.pOrdDetails.Controls.Add(Me.btnRemoveItem)
        Me.pOrdDetails.Controls.Add(Me.btnUpdateItem)
        Me.pOrdDetails.Controls.Add(Me.cboxItemDecHand)
        Me.pOrdDetails.Controls.Add(Me.btnCodeSearch)
        Me.pOrdDetails.Controls.Add(Me.cboxItemDecEnd)
        Me.pOrdDetails.Controls.Add(Me.Label49)
        Me.pOrdDetails.Controls.Add(Me.btnRemoveAll)
        Me.pOrdDetails.Controls.Add(Me.txtHandingDesc)
        Me.pOrdDetails.Controls.Add(Me.btnClearItem)
        Me.pOrdDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOrdDetails.Location = New System.Drawing.Point(0, 0)
        Me.pOrdDetails.Name = "pOrdDetails"
        Me.pOrdDetails.Size = New System.Drawing.Size(958, 232)
        Me.pOrdDetails.TabIndex = 300
        '
        'pFindCodes
        '
        Me.pFindCodes.BackColor = System.Drawing.Color.MistyRose
        Me.pFindCodes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pFindCodes.Controls.Add(Me.lblItemsFound)
        Me.pFindCodes.Controls.Add(Me.lviewFindCodes)
        Me.pFindCodes.Controls.Add(Me.btnUseCode)
        Me.pFindCodes.Controls.Add(Me.btnCancelCode)
        Me.pFindCodes.Location = New System.Drawing.Point(467, 8)
        Me.pFindCodes.Name = "pFindCodes"
        Me.pFindCodes.Size = New System.Drawing.Size(485, 136)
        Me.pFindCodes.TabIndex = 269
        Me.pFindCodes.Visible = False
        '
        'lblItemsFound
        '
        Me.lblItemsFound.BackColor = System.Drawing.Color.Transparent
        Me.lblItemsFound.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemsFound.ForeColor = System.Drawing.Color.Navy
        Me.lblItemsFound.Location = New System.Drawing.Point(384, 0)
        Me.lblItemsFound.Name = "lblItemsFound"
        Me.lblItemsFound.Size = New System.Drawing.Size(104, 16)
        Me.lblItemsFound.TabIndex = 281
        Me.lblItemsFound.Text = "Items"
        Me.lblItemsFound.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lviewFindCodes
        '
        Me.lviewFindCodes.BackColor = System.Drawing.Color.MistyRose
        Me.lviewFindCodes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewFindCodes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader33, Me.ColumnHeader34})
        Me.lviewFindCodes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewFindCodes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewFindCodes.FullRowSelect = True
        Me.lviewFindCodes.GridLines = True
        Me.lviewFindCodes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewFindCodes.HideSelection = False
        Me.lviewFindCodes.Location = New System.Drawing.Point(0, -1)
        Me.lviewFindCodes.MultiSelect = False
        Me.lviewFindCodes.Name = "lviewFindCodes"
        Me.lviewFindCodes.Size = New System.Drawing.Size(383, 137)
        Me.lviewFindCodes.TabIndex = 262
        Me.lviewFindCodes.TabStop = False
        Me.lviewFindCodes.UseCompatibleStateImageBehavior = False
        Me.lviewFindCodes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Code"
        Me.ColumnHeader12.Width = 80
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Description"
        Me.ColumnHeader13.Width = 120
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Range"
        Me.ColumnHeader33.Width = 100
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Carcass"
        Me.ColumnHeader34.Width = 100
        '
        'btnUseCode
        '
        Me.btnUseCode.BackColor = System.Drawing.Color.White
        Me.btnUseCode.Enabled = False
        Me.btnUseCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseCode.Image = CType(resources.GetObject("btnUseCode.Image"), System.Drawing.Image)
        Me.btnUseCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseCode.Location = New System.Drawing.Point(392, 40)
        Me.btnUseCode.Name = "btnUseCode"
        Me.btnUseCode.Size = New System.Drawing.Size(88, 30)
        Me.btnUseCode.TabIndex = 273
        Me.btnUseCode.TabStop = False
        Me.btnUseCode.Text = "Use Code"
        Me.btnUseCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUseCode.UseVisualStyleBackColor = False
        '
        'btnCancelCode
        '
        Me.btnCancelCode.BackColor = System.Drawing.Color.White
        Me.btnCancelCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelCode.Image = CType(resources.GetObject("btnCancelCode.Image"), System.Drawing.Image)
        Me.btnCancelCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelCode.Location = New System.Drawing.Point(392, 88)
        Me.btnCancelCode.Name = "btnCancelCode"
        Me.btnCancelCode.Size = New System.Drawing.Size(88, 30)
        Me.btnCancelCode.TabIndex = 274
        Me.btnCancelCode.TabStop = False
        Me.btnCancelCode.Text = "Cancel"
        Me.btnCancelCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelCode.UseVisualStyleBackColor = False
        '
        'btnLUAliases1
        '
        Me.btnLUAliases1.BackColor = System.Drawing.Color.White
        Me.btnLUAliases1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUAliases1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUAliases1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUAliases1.Location = New System.Drawing.Point(502, 80)
        Me.btnLUAliases1.Name = "btnLUAliases1"
        Me.btnLUAliases1.Size = New System.Drawing.Size(59, 21)
        Me.btnLUAliases1.TabIndex = 384
        Me.btnLUAliases1.TabStop = False
        Me.btnLUAliases1.Text = "Aliases"
        Me.btnLUAliases1.UseVisualStyleBackColor = False
        '
        'chkboxItemFuzzy
        '
        Me.chkboxItemFuzzy.AutoSize = True
        Me.chkboxItemFuzzy.BackColor = System.Drawing.Color.Transparent
        Me.chkboxItemFuzzy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxItemFuzzy.ForeColor = System.Drawing.Color.Navy
        Me.chkboxItemFuzzy.Location = New System.Drawing.Point(320, 8)
        Me.chkboxItemFuzzy.Name = "chkboxItemFuzzy"
        Me.chkboxItemFuzzy.Size = New System.Drawing.Size(79, 30)
        Me.chkboxItemFuzzy.TabIndex = 345
        Me.chkboxItemFuzzy.Text = "Use Fuzzy" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Search"
        Me.chkboxItemFuzzy.UseVisualStyleBackColor = False
        '
        'btnShowToFollow
        '
        Me.btnShowToFollow.BackColor = System.Drawing.Color.White
        Me.btnShowToFollow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowToFollow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowToFollow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowToFollow.Location = New System.Drawing.Point(624, 200)
        Me.btnShowToFollow.Name = "btnShowToFollow"
        Me.btnShowToFollow.Size = New System.Drawing.Size(120, 32)
        Me.btnShowToFollow.TabIndex = 344
        Me.btnShowToFollow.TabStop = False
        Me.btnShowToFollow.Text = "Show To Follow Link Items"
        Me.btnShowToFollow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowToFollow.UseVisualStyleBackColor = False
        Me.btnShowToFollow.Visible = False
        '
        'btnUseDefCol
        '
        Me.btnUseDefCol.BackColor = System.Drawing.Color.White
        Me.btnUseDefCol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseDefCol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseDefCol.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseDefCol.Location = New System.Drawing.Point(408, 104)
        Me.btnUseDefCol.Name = "btnUseDefCol"
        Me.btnUseDefCol.Size = New System.Drawing.Size(88, 21)
        Me.btnUseDefCol.TabIndex = 343
        Me.btnUseDefCol.TabStop = False
        Me.btnUseDefCol.Text = "Use Default"
        Me.btnUseDefCol.UseVisualStyleBackColor = False
        '
        'btnUseDefRange
        '
        Me.btnUseDefRange.BackColor = System.Drawing.Color.White
        Me.btnUseDefRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUseDefRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseDefRange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUseDefRange.Location = New System.Drawing.Point(408, 80)
        Me.btnUseDefRange.Name = "btnUseDefRange"
        Me.btnUseDefRange.Size = New System.Drawing.Size(88, 21)
        Me.btnUseDefRange.TabIndex = 342
        Me.btnUseDefRange.TabStop = False
        Me.btnUseDefRange.Text = "Use Default"
        Me.btnUseDefRange.UseVisualStyleBackColor = False
        '
        'btnRemoveItemErrors
        '
        Me.btnRemoveItemErrors.BackColor = System.Drawing.Color.White
        Me.btnRemoveItemErrors.Enabled = False
        Me.btnRemoveItemErrors.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveItemErrors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveItemErrors.Image = CType(resources.GetObject("btnRemoveItemErrors.Image"), System.Drawing.Image)
        Me.btnRemoveItemErrors.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveItemErrors.Location = New System.Drawing.Point(752, 152)
        Me.btnRemoveItemErrors.Name = "btnRemoveItemErrors"
        Me.btnRemoveItemErrors.Size = New System.Drawing.Size(136, 40)
        Me.btnRemoveItemErrors.TabIndex = 341
        Me.btnRemoveItemErrors.TabStop = False
        Me.btnRemoveItemErrors.Text = "Remove All Items with Errors"
        Me.btnRemoveItemErrors.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemoveItemErrors.UseVisualStyleBackColor = False
        '
        'txtWtopDepth
        '
        Me.txtWtopDepth.BackColor = System.Drawing.Color.Honeydew
        Me.txtWtopDepth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWtopDepth.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWtopDepth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWtopDepth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWtopDepth.Location = New System.Drawing.Point(584, 8)
        Me.txtWtopDepth.MaxLength = 5
        Me.txtWtopDepth.Name = "txtWtopDepth"
        Me.txtWtopDepth.Size = New System.Drawing.Size(48, 21)
        Me.txtWtopDepth.TabIndex = 303
        Me.txtWtopDepth.Tag = "1"
        Me.txtWtopDepth.Text = "0"
        Me.txtWtopDepth.Visible = False
        '
        'lblWtopDepth
        '
        Me.lblWtopDepth.BackColor = System.Drawing.Color.Transparent
        Me.lblWtopDepth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWtopDepth.ForeColor = System.Drawing.Color.Navy
        Me.lblWtopDepth.Location = New System.Drawing.Point(520, 8)
        Me.lblWtopDepth.Name = "lblWtopDepth"
        Me.lblWtopDepth.Size = New System.Drawing.Size(64, 16)
        Me.lblWtopDepth.TabIndex = 304
        Me.lblWtopDepth.Text = "Depth(m)"
        Me.lblWtopDepth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWtopDepth.Visible = False
        '
        'txtWtopLen
        '
        Me.txtWtopLen.BackColor = System.Drawing.Color.Honeydew
        Me.txtWtopLen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWtopLen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWtopLen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWtopLen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWtopLen.Location = New System.Drawing.Point(472, 8)
        Me.txtWtopLen.MaxLength = 5
        Me.txtWtopLen.Name = "txtWtopLen"
        Me.txtWtopLen.Size = New System.Drawing.Size(48, 21)
        Me.txtWtopLen.TabIndex = 301
        Me.txtWtopLen.Tag = "1"
        Me.txtWtopLen.Text = "0"
        Me.txtWtopLen.Visible = False
        '
        'lblWtopLen
        '
        Me.lblWtopLen.BackColor = System.Drawing.Color.Transparent
        Me.lblWtopLen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWtopLen.ForeColor = System.Drawing.Color.Navy
        Me.lblWtopLen.Location = New System.Drawing.Point(400, 8)
        Me.lblWtopLen.Name = "lblWtopLen"
        Me.lblWtopLen.Size = New System.Drawing.Size(72, 16)
        Me.lblWtopLen.TabIndex = 302
        Me.lblWtopLen.Text = "Length(m)"
        Me.lblWtopLen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWtopLen.Visible = False
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label82.Location = New System.Drawing.Point(408, 136)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(72, 16)
        Me.Label82.TabIndex = 334
        Me.Label82.Text = "Item Notes"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLUItemHandle
        '
        Me.btnLUItemHandle.BackColor = System.Drawing.Color.White
        Me.btnLUItemHandle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUItemHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUItemHandle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUItemHandle.Location = New System.Drawing.Point(199, 128)
        Me.btnLUItemHandle.Name = "btnLUItemHandle"
        Me.btnLUItemHandle.Size = New System.Drawing.Size(25, 21)
        Me.btnLUItemHandle.TabIndex = 332
        Me.btnLUItemHandle.TabStop = False
        Me.btnLUItemHandle.Text = "..."
        Me.btnLUItemHandle.UseVisualStyleBackColor = False
        '
        'btnLUItemDrawerHandle
        '
        Me.btnLUItemDrawerHandle.BackColor = System.Drawing.Color.White
        Me.btnLUItemDrawerHandle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUItemDrawerHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUItemDrawerHandle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUItemDrawerHandle.Location = New System.Drawing.Point(375, 128)
        Me.btnLUItemDrawerHandle.Name = "btnLUItemDrawerHandle"
        Me.btnLUItemDrawerHandle.Size = New System.Drawing.Size(25, 21)
        Me.btnLUItemDrawerHandle.TabIndex = 340
        Me.btnLUItemDrawerHandle.TabStop = False
        Me.btnLUItemDrawerHandle.Text = "..."
        Me.btnLUItemDrawerHandle.UseVisualStyleBackColor = False
        '
        'txtItemDrawerHandle
        '
        Me.txtItemDrawerHandle.BackColor = System.Drawing.Color.Honeydew
        Me.txtItemDrawerHandle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemDrawerHandle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItemDrawerHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemDrawerHandle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemDrawerHandle.Location = New System.Drawing.Point(312, 128)
        Me.txtItemDrawerHandle.MaxLength = 0
        Me.txtItemDrawerHandle.Name = "txtItemDrawerHandle"
        Me.txtItemDrawerHandle.Size = New System.Drawing.Size(64, 21)
        Me.txtItemDrawerHandle.TabIndex = 338
        Me.txtItemDrawerHandle.TabStop = False
        Me.txtItemDrawerHandle.Tag = ""
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.Transparent
        Me.Label119.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label119.Location = New System.Drawing.Point(218, 128)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(96, 24)
        Me.Label119.TabIndex = 339
        Me.Label119.Text = "Drawer Handle"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblITEMLENGTH
        '
        Me.lblITEMLENGTH.BackColor = System.Drawing.Color.Transparent
        Me.lblITEMLENGTH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblITEMLENGTH.ForeColor = System.Drawing.Color.Navy
        Me.lblITEMLENGTH.Location = New System.Drawing.Point(456, 136)
        Me.lblITEMLENGTH.Name = "lblITEMLENGTH"
        Me.lblITEMLENGTH.Size = New System.Drawing.Size(88, 16)
        Me.lblITEMLENGTH.TabIndex = 337
        Me.lblITEMLENGTH.Text = "0"
        Me.lblITEMLENGTH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblITEMLENGTH.Visible = False
        '
        'lblITEMTYPEID
        '
        Me.lblITEMTYPEID.BackColor = System.Drawing.Color.Transparent
        Me.lblITEMTYPEID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblITEMTYPEID.ForeColor = System.Drawing.Color.Navy
        Me.lblITEMTYPEID.Location = New System.Drawing.Point(456, 120)
        Me.lblITEMTYPEID.Name = "lblITEMTYPEID"
        Me.lblITEMTYPEID.Size = New System.Drawing.Size(88, 16)
        Me.lblITEMTYPEID.TabIndex = 336
        Me.lblITEMTYPEID.Text = "0"
        Me.lblITEMTYPEID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblITEMTYPEID.Visible = False
        '
        'lblListPrice
        '
        Me.lblListPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblListPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListPrice.ForeColor = System.Drawing.Color.Navy
        Me.lblListPrice.Location = New System.Drawing.Point(464, 104)
        Me.lblListPrice.Name = "lblListPrice"
        Me.lblListPrice.Size = New System.Drawing.Size(80, 16)
        Me.lblListPrice.TabIndex = 335
        Me.lblListPrice.Text = "0"
        Me.lblListPrice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblListPrice.Visible = False
        '
        'txtItemNotes
        '
        Me.txtItemNotes.BackColor = System.Drawing.Color.Honeydew
        Me.txtItemNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemNotes.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItemNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemNotes.Location = New System.Drawing.Point(384, 152)
        Me.txtItemNotes.MaxLength = 0
        Me.txtItemNotes.Multiline = True
        Me.txtItemNotes.Name = "txtItemNotes"
        Me.txtItemNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtItemNotes.Size = New System.Drawing.Size(208, 40)
        Me.txtItemNotes.TabIndex = 333
        '
        'txtItemHandle
        '
        Me.txtItemHandle.BackColor = System.Drawing.Color.Honeydew
        Me.txtItemHandle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemHandle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItemHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemHandle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemHandle.Location = New System.Drawing.Point(136, 128)
        Me.txtItemHandle.MaxLength = 0
        Me.txtItemHandle.Name = "txtItemHandle"
        Me.txtItemHandle.Size = New System.Drawing.Size(64, 21)
        Me.txtItemHandle.TabIndex = 4
        Me.txtItemHandle.TabStop = False
        Me.txtItemHandle.Tag = ""
        '
        'btnLUItemCarc
        '
        Me.btnLUItemCarc.BackColor = System.Drawing.Color.White
        Me.btnLUItemCarc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUItemCarc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUItemCarc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUItemCarc.Location = New System.Drawing.Point(375, 104)
        Me.btnLUItemCarc.Name = "btnLUItemCarc"
        Me.btnLUItemCarc.Size = New System.Drawing.Size(25, 21)
        Me.btnLUItemCarc.TabIndex = 330
        Me.btnLUItemCarc.TabStop = False
        Me.btnLUItemCarc.Text = "..."
        Me.btnLUItemCarc.UseVisualStyleBackColor = False
        '
        'txtItemCarcass
        '
        Me.txtItemCarcass.BackColor = System.Drawing.Color.Honeydew
        Me.txtItemCarcass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemCarcass.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItemCarcass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemCarcass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemCarcass.Location = New System.Drawing.Point(136, 104)
        Me.txtItemCarcass.MaxLength = 0
        Me.txtItemCarcass.Name = "txtItemCarcass"
        Me.txtItemCarcass.Size = New System.Drawing.Size(240, 21)
        Me.txtItemCarcass.TabIndex = 3
        Me.txtItemCarcass.TabStop = False
        Me.txtItemCarcass.Tag = ""
        '
        'btnLUItemRange
        '
        Me.btnLUItemRange.BackColor = System.Drawing.Color.White
        Me.btnLUItemRange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLUItemRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLUItemRange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLUItemRange.Location = New System.Drawing.Point(375, 80)
        Me.btnLUItemRange.Name = "btnLUItemRange"
        Me.btnLUItemRange.Size = New System.Drawing.Size(25, 21)
        Me.btnLUItemRange.TabIndex = 328
        Me.btnLUItemRange.TabStop = False
        Me.btnLUItemRange.Text = "..."
        Me.btnLUItemRange.UseVisualStyleBackColor = False
        '
        'txtItemRange
        '
        Me.txtItemRange.BackColor = System.Drawing.Color.Honeydew
        Me.txtItemRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtItemRange.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItemRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemRange.Location = New System.Drawing.Point(136, 80)
        Me.txtItemRange.MaxLength = 0
        Me.txtItemRange.Name = "txtItemRange"
        Me.txtItemRange.Size = New System.Drawing.Size(240, 21)
        Me.txtItemRange.TabIndex = 2
        Me.txtItemRange.TabStop = False
        Me.txtItemRange.Tag = ""
        '
        'btnImport
        '
        Me.btnImport.BackColor = System.Drawing.Color.White
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport.Location = New System.Drawing.Point(600, 152)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(144, 40)
        Me.btnImport.TabIndex = 315
        Me.btnImport.TabStop = False
        Me.btnImport.Text = "Import Planit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Report File..."
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'btnUpdateItems
        '
        Me.btnUpdateItems.BackColor = System.Drawing.Color.White
        Me.btnUpdateItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpdateItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateItems.Image = CType(resources.GetObject("btnUpdateItems.Image"), System.Drawing.Image)
        Me.btnUpdateItems.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpdateItems.Location = New System.Drawing.Point(8, 192)
        Me.btnUpdateItems.Name = "btnUpdateItems"
        Me.btnUpdateItems.Size = New System.Drawing.Size(40, 32)
        Me.btnUpdateItems.TabIndex = 303
        Me.btnUpdateItems.TabStop = False
        Me.btnUpdateItems.Text = "Update Items"
        Me.btnUpdateItems.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateItems.UseVisualStyleBackColor = False
        Me.btnUpdateItems.Visible = False
        '
        'lblSTOCKID
        '
        Me.lblSTOCKID.BackColor = System.Drawing.Color.Transparent
        Me.lblSTOCKID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSTOCKID.ForeColor = System.Drawing.Color.Navy
        Me.lblSTOCKID.Location = New System.Drawing.Point(550, 136)
        Me.lblSTOCKID.Name = "lblSTOCKID"
        Me.lblSTOCKID.Size = New System.Drawing.Size(80, 16)
        Me.lblSTOCKID.TabIndex = 280
        Me.lblSTOCKID.Text = "0"
        Me.lblSTOCKID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSTOCKID.Visible = False
        '
        'btnSaveOrder
        '
        Me.btnSaveOrder.BackColor = System.Drawing.Color.White
        Me.btnSaveOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveOrder.Image = CType(resources.GetObject("btnSaveOrder.Image"), System.Drawing.Image)
        Me.btnSaveOrder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveOrder.Location = New System.Drawing.Point(8, 152)
        Me.btnSaveOrder.Name = "btnSaveOrder"
        Me.btnSaveOrder.Size = New System.Drawing.Size(40, 32)
        Me.btnSaveOrder.TabIndex = 276
        Me.btnSaveOrder.TabStop = False
        Me.btnSaveOrder.Text = "Save New Order"
        Me.btnSaveOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveOrder.UseVisualStyleBackColor = False
        Me.btnSaveOrder.Visible = False
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label67.Location = New System.Drawing.Point(184, 176)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(80, 24)
        Me.Label67.TabIndex = 299
        Me.Label67.Text = "Dec Handing"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
    End Sub

End Class
