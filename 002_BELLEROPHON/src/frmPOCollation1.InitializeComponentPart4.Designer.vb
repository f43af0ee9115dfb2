Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.Panel14.Size = New System.Drawing.Size(644, 100)
        Me.Panel14.TabIndex = 339
        '
        'lvContRetSummary
        '
        Me.lvContRetSummary.BackColor = System.Drawing.Color.Honeydew
        Me.lvContRetSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvContRetSummary.CheckBoxes = True
        Me.lvContRetSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader89, Me.ColumnHeader90, Me.ColumnHeader91, Me.ColumnHeader92, Me.ColumnHeader93, Me.ColumnHeader94, Me.ColumnHeader98, Me.ColumnHeader99, Me.ColumnHeader100, Me.ColumnHeader101, Me.ColumnHeader102, Me.ColumnHeader103})
        Me.lvContRetSummary.ContextMenuStrip = Me.cmsTickAll
        Me.lvContRetSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvContRetSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvContRetSummary.ForeColor = System.Drawing.Color.White
        Me.lvContRetSummary.FullRowSelect = True
        Me.lvContRetSummary.GridLines = True
        Me.lvContRetSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvContRetSummary.HideSelection = False
        Me.lvContRetSummary.Location = New System.Drawing.Point(0, 16)
        Me.lvContRetSummary.MultiSelect = False
        Me.lvContRetSummary.Name = "lvContRetSummary"
        Me.lvContRetSummary.Size = New System.Drawing.Size(644, 84)
        Me.lvContRetSummary.TabIndex = 333
        Me.lvContRetSummary.TabStop = False
        Me.lvContRetSummary.UseCompatibleStateImageBehavior = False
        Me.lvContRetSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader89
        '
        Me.ColumnHeader89.Text = "Supplier Name"
        Me.ColumnHeader89.Width = 120
        '
        'ColumnHeader90
        '
        Me.ColumnHeader90.Text = "Qty"
        Me.ColumnHeader90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader91
        '
        Me.ColumnHeader91.Text = "Total Ex VAT £"
        Me.ColumnHeader91.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader91.Width = 85
        '
        'ColumnHeader92
        '
        Me.ColumnHeader92.Text = "VAT £"
        Me.ColumnHeader92.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader93
        '
        Me.ColumnHeader93.Text = "Total £"
        Me.ColumnHeader93.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader93.Width = 70
        '
        'ColumnHeader94
        '
        Me.ColumnHeader94.Text = ""
        Me.ColumnHeader94.Width = 30
        '
        'ColumnHeader98
        '
        Me.ColumnHeader98.Text = "Total Qty"
        Me.ColumnHeader98.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader99
        '
        Me.ColumnHeader99.Text = "Total Ex VAT£"
        Me.ColumnHeader99.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader99.Width = 80
        '
        'ColumnHeader100
        '
        Me.ColumnHeader100.Text = "VAT £"
        Me.ColumnHeader100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader101
        '
        Me.ColumnHeader101.Text = "Total £"
        Me.ColumnHeader101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader101.Width = 70
        '
        'ColumnHeader102
        '
        Me.ColumnHeader102.Text = "SUPPID"
        Me.ColumnHeader102.Width = 0
        '
        'ColumnHeader103
        '
        Me.ColumnHeader103.Text = "Min Spend Message"
        Me.ColumnHeader103.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader103.Width = 120
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(0, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(644, 16)
        Me.Label36.TabIndex = 332
        Me.Label36.Text = "Retail Order Summary"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(256, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 566)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'pFactOrders
        '
        Me.pFactOrders.Controls.Add(Me.pList)
        Me.pFactOrders.Controls.Add(Me.pOpts)
        Me.pFactOrders.Dock = System.Windows.Forms.DockStyle.Left
        Me.pFactOrders.Location = New System.Drawing.Point(0, 0)
        Me.pFactOrders.Name = "pFactOrders"
        Me.pFactOrders.Size = New System.Drawing.Size(256, 566)
        Me.pFactOrders.TabIndex = 0
        '
        'pList
        '
        Me.pList.Controls.Add(Me.lviewFactOrders)
        Me.pList.Controls.Add(Me.Panel5)
        Me.pList.Controls.Add(Me.Panel2)
        Me.pList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pList.Location = New System.Drawing.Point(0, 128)
        Me.pList.Name = "pList"
        Me.pList.Size = New System.Drawing.Size(256, 438)
        Me.pList.TabIndex = 145
        '
        'lviewFactOrders
        '
        Me.lviewFactOrders.BackColor = System.Drawing.Color.MistyRose
        Me.lviewFactOrders.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewFactOrders.CheckBoxes = True
        Me.lviewFactOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.OrderNo, Me.ActDelDate, Me.Customer, Me.Outlet, Me.Doors, Me.Appl, Me.Other, Me.OrdType})
        Me.lviewFactOrders.ContextMenuStrip = Me.cmsOrders
        Me.lviewFactOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewFactOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewFactOrders.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewFactOrders.FullRowSelect = True
        Me.lviewFactOrders.GridLines = True
        Me.lviewFactOrders.HideSelection = False
        Me.lviewFactOrders.Location = New System.Drawing.Point(0, 16)
        Me.lviewFactOrders.MultiSelect = False
        Me.lviewFactOrders.Name = "lviewFactOrders"
        Me.lviewFactOrders.Size = New System.Drawing.Size(256, 300)
        Me.lviewFactOrders.TabIndex = 144
        Me.lviewFactOrders.TabStop = False
        Me.lviewFactOrders.UseCompatibleStateImageBehavior = False
        Me.lviewFactOrders.View = System.Windows.Forms.View.Details
        '
        'OrderNo
        '
        Me.OrderNo.Text = "Order No"
        Me.OrderNo.Width = 90
        '
        'ActDelDate
        '
        Me.ActDelDate.DisplayIndex = 4
        Me.ActDelDate.Text = "Del Date"
        Me.ActDelDate.Width = 80
        '
        'Customer
        '
        Me.Customer.DisplayIndex = 5
        Me.Customer.Text = "Customer"
        Me.Customer.Width = 100
        '
        'Outlet
        '
        Me.Outlet.DisplayIndex = 6
        Me.Outlet.Text = "Outlet"
        Me.Outlet.Width = 100
        '
        'Doors
        '
        Me.Doors.DisplayIndex = 1
        Me.Doors.Text = "Door"
        Me.Doors.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Doors.Width = 35
        '
        'Appl
        '
        Me.Appl.DisplayIndex = 2
        Me.Appl.Text = "Appl"
        Me.Appl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Appl.Width = 35
        '
        'Other
        '
        Me.Other.DisplayIndex = 3
        Me.Other.Text = "Other"
        Me.Other.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Other.Width = 40
        '
        'OrdType
        '
        Me.OrdType.Text = "Order Type"
        Me.OrdType.Width = 65
        '
        'cmsOrders
        '
        Me.cmsOrders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TickAllToolStripMenuItem, Me.UnTickAllToolStripMenuItem, Me.ToolStripMenuItem1, Me.TickAllCommercialOrdersToolStripMenuItem, Me.UnTickAllCommercialOrdersToolStripMenuItem, Me.ToolStripMenuItem2, Me.TickAllRetailOrdersToolStripMenuItem, Me.UnTickAllRetailOrdersToolStripMenuItem, Me.ToolStripMenuItem3, Me.MarkDoorsAsDoneOnSelectedToolStripMenuItem, Me.MarkApplAsDoneOnSelectedToolStripMenuItem, Me.MarkOtherAsDoneOnSelectedToolStripMenuItem, Me.ToolStripMenuItem4, Me.MarkDoorsAsUnDoneOnSelectedToolStripMenuItem, Me.MarkApplAsUnDoneOnSelectedToolStripMenuItem, Me.MarkOtherAsUnDoneOnSelectedToolStripMenuItem})
        Me.cmsOrders.Name = "cmsOrders"
        Me.cmsOrders.Size = New System.Drawing.Size(265, 292)
        '
        'TickAllToolStripMenuItem
        '
        Me.TickAllToolStripMenuItem.Name = "TickAllToolStripMenuItem"
        Me.TickAllToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.TickAllToolStripMenuItem.Text = "Tick All"
        '
        'UnTickAllToolStripMenuItem
        '
        Me.UnTickAllToolStripMenuItem.Name = "UnTickAllToolStripMenuItem"
        Me.UnTickAllToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.UnTickAllToolStripMenuItem.Text = "UnTick All"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(261, 6)
        '
        'TickAllCommercialOrdersToolStripMenuItem
        '
        Me.TickAllCommercialOrdersToolStripMenuItem.Name = "TickAllCommercialOrdersToolStripMenuItem"
        Me.TickAllCommercialOrdersToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.TickAllCommercialOrdersToolStripMenuItem.Text = "Tick All Commercial Orders"
        '
        'UnTickAllCommercialOrdersToolStripMenuItem
        '
        Me.UnTickAllCommercialOrdersToolStripMenuItem.Name = "UnTickAllCommercialOrdersToolStripMenuItem"
        Me.UnTickAllCommercialOrdersToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.UnTickAllCommercialOrdersToolStripMenuItem.Text = "UnTick All Commercial Orders"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(261, 6)
        '
        'TickAllRetailOrdersToolStripMenuItem
        '
        Me.TickAllRetailOrdersToolStripMenuItem.Name = "TickAllRetailOrdersToolStripMenuItem"
        Me.TickAllRetailOrdersToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.TickAllRetailOrdersToolStripMenuItem.Text = "Tick All Retail Orders"
        '
        'UnTickAllRetailOrdersToolStripMenuItem
        '
        Me.UnTickAllRetailOrdersToolStripMenuItem.Name = "UnTickAllRetailOrdersToolStripMenuItem"
        Me.UnTickAllRetailOrdersToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.UnTickAllRetailOrdersToolStripMenuItem.Text = "UnTick All Retail Orders"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(261, 6)
        '
        'MarkDoorsAsDoneOnSelectedToolStripMenuItem
        '
        Me.MarkDoorsAsDoneOnSelectedToolStripMenuItem.Name = "MarkDoorsAsDoneOnSelectedToolStripMenuItem"
        Me.MarkDoorsAsDoneOnSelectedToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.MarkDoorsAsDoneOnSelectedToolStripMenuItem.Text = "Mark Doors as Done on Selected"
        '
        'MarkApplAsDoneOnSelectedToolStripMenuItem
        '
        Me.MarkApplAsDoneOnSelectedToolStripMenuItem.Name = "MarkApplAsDoneOnSelectedToolStripMenuItem"
        Me.MarkApplAsDoneOnSelectedToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.MarkApplAsDoneOnSelectedToolStripMenuItem.Text = "Mark Appl as Done on Selected"
        '
        'MarkOtherAsDoneOnSelectedToolStripMenuItem
        '
        Me.MarkOtherAsDoneOnSelectedToolStripMenuItem.Name = "MarkOtherAsDoneOnSelectedToolStripMenuItem"
        Me.MarkOtherAsDoneOnSelectedToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.MarkOtherAsDoneOnSelectedToolStripMenuItem.Text = "Mark Other as Done on Selected"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(261, 6)
        '
        'MarkDoorsAsUnDoneOnSelectedToolStripMenuItem
        '
        Me.MarkDoorsAsUnDoneOnSelectedToolStripMenuItem.Name = "MarkDoorsAsUnDoneOnSelectedToolStripMenuItem"
        Me.MarkDoorsAsUnDoneOnSelectedToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.MarkDoorsAsUnDoneOnSelectedToolStripMenuItem.Text = "Mark Doors as Un-Done on Selected"
        '
        'MarkApplAsUnDoneOnSelectedToolStripMenuItem
        '
        Me.MarkApplAsUnDoneOnSelectedToolStripMenuItem.Name = "MarkApplAsUnDoneOnSelectedToolStripMenuItem"
        Me.MarkApplAsUnDoneOnSelectedToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.MarkApplAsUnDoneOnSelectedToolStripMenuItem.Text = "Mark Appl as Un-Done on Selected"
        '
        'MarkOtherAsUnDoneOnSelectedToolStripMenuItem
        '
        Me.MarkOtherAsUnDoneOnSelectedToolStripMenuItem.Name = "MarkOtherAsUnDoneOnSelectedToolStripMenuItem"
        Me.MarkOtherAsUnDoneOnSelectedToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.MarkOtherAsUnDoneOnSelectedToolStripMenuItem.Text = "Mark Other as Un-Done on Selected"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.chkboxIgnore)
        Me.Panel5.Controls.Add(Me.lblOrderCount)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(256, 16)
        Me.Panel5.TabIndex = 260
        '
        'chkboxIgnore
        '
        Me.chkboxIgnore.AutoSize = True
        Me.chkboxIgnore.Checked = True
        Me.chkboxIgnore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxIgnore.Dock = System.Windows.Forms.DockStyle.Right
        Me.chkboxIgnore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxIgnore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxIgnore.ForeColor = System.Drawing.Color.Navy
        Me.chkboxIgnore.Location = New System.Drawing.Point(137, 0)
        Me.chkboxIgnore.Name = "chkboxIgnore"
        Me.chkboxIgnore.Size = New System.Drawing.Size(119, 16)
        Me.chkboxIgnore.TabIndex = 260
        Me.chkboxIgnore.Text = "Use Door/Appl Filter"
        Me.chkboxIgnore.UseVisualStyleBackColor = True
        '
        'lblOrderCount
        '
        Me.lblOrderCount.BackColor = System.Drawing.Color.Transparent
        Me.lblOrderCount.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblOrderCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderCount.ForeColor = System.Drawing.Color.Navy
        Me.lblOrderCount.Location = New System.Drawing.Point(0, 0)
        Me.lblOrderCount.Name = "lblOrderCount"
        Me.lblOrderCount.Size = New System.Drawing.Size(136, 16)
        Me.lblOrderCount.TabIndex = 145
        Me.lblOrderCount.Text = "0 Order(s)"
        Me.lblOrderCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnCollate)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.rbCollated)
        Me.Panel2.Controls.Add(Me.rbContinuous)
        Me.Panel2.Controls.Add(Me.rbSingle)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 316)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(256, 122)
        Me.Panel2.TabIndex = 1
        '
        'btnCollate
        '
        Me.btnCollate.BackColor = System.Drawing.Color.White
        Me.btnCollate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCollate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCollate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCollate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCollate.ImageList = Me.ilSmall
        Me.btnCollate.Location = New System.Drawing.Point(0, 96)
        Me.btnCollate.Name = "btnCollate"
        Me.btnCollate.Size = New System.Drawing.Size(256, 26)
        Me.btnCollate.TabIndex = 258
        Me.btnCollate.TabStop = False
        Me.btnCollate.Text = "Show Single for Selected"
        Me.btnCollate.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkbAppl)
        Me.GroupBox1.Controls.Add(Me.chkbStock)
        Me.GroupBox1.Controls.Add(Me.chkbToOrder)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 48)
        Me.GroupBox1.TabIndex = 475
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "With"
        '
        'chkbAppl
        '
        Me.chkbAppl.AutoSize = True
        Me.chkbAppl.BackColor = System.Drawing.Color.Transparent
        Me.chkbAppl.Checked = True
        Me.chkbAppl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbAppl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbAppl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbAppl.ForeColor = System.Drawing.Color.Navy
        Me.chkbAppl.Location = New System.Drawing.Point(8, 30)
        Me.chkbAppl.Name = "chkbAppl"
        Me.chkbAppl.Size = New System.Drawing.Size(115, 17)
        Me.chkbAppl.TabIndex = 335
        Me.chkbAppl.Text = "Appliance Items"
        Me.chkbAppl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbAppl.UseVisualStyleBackColor = False
        '
        'chkbStock
        '
        Me.chkbStock.AutoSize = True
        Me.chkbStock.BackColor = System.Drawing.Color.Transparent
        Me.chkbStock.Checked = True
        Me.chkbStock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbStock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbStock.ForeColor = System.Drawing.Color.Navy
        Me.chkbStock.Location = New System.Drawing.Point(128, 30)
        Me.chkbStock.Name = "chkbStock"
        Me.chkbStock.Size = New System.Drawing.Size(92, 17)
        Me.chkbStock.TabIndex = 337
        Me.chkbStock.Text = "Stock Items"
        Me.chkbStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbStock.UseVisualStyleBackColor = False
        '
        'chkbToOrder
        '
        Me.chkbToOrder.AutoSize = True
        Me.chkbToOrder.BackColor = System.Drawing.Color.Transparent
        Me.chkbToOrder.Checked = True
        Me.chkbToOrder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbToOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkbToOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbToOrder.ForeColor = System.Drawing.Color.Navy
        Me.chkbToOrder.Location = New System.Drawing.Point(8, 14)
        Me.chkbToOrder.Name = "chkbToOrder"
        Me.chkbToOrder.Size = New System.Drawing.Size(150, 17)
        Me.chkbToOrder.TabIndex = 336
        Me.chkbToOrder.Text = "Bought to Order Items"
        Me.chkbToOrder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbToOrder.UseVisualStyleBackColor = False
        '
        'rbCollated
        '
        Me.rbCollated.AutoSize = True
        Me.rbCollated.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbCollated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCollated.ForeColor = System.Drawing.Color.Navy
        Me.rbCollated.Location = New System.Drawing.Point(16, 16)
        Me.rbCollated.Name = "rbCollated"
        Me.rbCollated.Size = New System.Drawing.Size(142, 17)
        Me.rbCollated.TabIndex = 261
        Me.rbCollated.Text = "Show Collated for Ticked"
        Me.rbCollated.UseVisualStyleBackColor = True
        '
        'rbContinuous
        '
        Me.rbContinuous.AutoSize = True
        Me.rbContinuous.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbContinuous.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbContinuous.ForeColor = System.Drawing.Color.Navy
        Me.rbContinuous.Location = New System.Drawing.Point(16, 32)
        Me.rbContinuous.Name = "rbContinuous"
        Me.rbContinuous.Size = New System.Drawing.Size(157, 17)
        Me.rbContinuous.TabIndex = 260
        Me.rbContinuous.Text = "Show Continuous for Ticked"
        Me.rbContinuous.UseVisualStyleBackColor = True
        '
        'rbSingle
        '
        Me.rbSingle.AutoSize = True
        Me.rbSingle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbSingle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSingle.ForeColor = System.Drawing.Color.Navy
        Me.rbSingle.Location = New System.Drawing.Point(16, 0)
        Me.rbSingle.Name = "rbSingle"
        Me.rbSingle.Size = New System.Drawing.Size(142, 17)
        Me.rbSingle.TabIndex = 259
        Me.rbSingle.Text = "Show Single for Selected"
        Me.rbSingle.UseVisualStyleBackColor = True
        '
        'pOpts
        '
        Me.pOpts.Controls.Add(Me.cboxSOutlets)
        Me.pOpts.Controls.Add(Me.Label70)
        Me.pOpts.Controls.Add(Me.btnReset)
        Me.pOpts.Controls.Add(Me.Label27)
        Me.pOpts.Controls.Add(Me.cboxMainType)
        Me.pOpts.Controls.Add(Me.txtFindOrder)
        Me.pOpts.Controls.Add(Me.txtSO)
        Me.pOpts.Controls.Add(Me.Label21)
        Me.pOpts.Controls.Add(Me.cboxOrdType)
        Me.pOpts.Controls.Add(Me.dtpTo)
        Me.pOpts.Controls.Add(Me.dtpFrom)
        Me.pOpts.Controls.Add(Me.btnRefreshList)
        Me.pOpts.Controls.Add(Me.Label2)
        Me.pOpts.Controls.Add(Me.Label4)
        Me.pOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOpts.Location = New System.Drawing.Point(0, 0)
        Me.pOpts.Name = "pOpts"
        Me.pOpts.Size = New System.Drawing.Size(256, 128)
        Me.pOpts.TabIndex = 146
        '
        'cboxSOutlets
        '
        Me.cboxSOutlets.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSOutlets.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSOutlets.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSOutlets.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSOutlets.ItemHeight = 13
        Me.cboxSOutlets.Location = New System.Drawing.Point(80, 54)
        Me.cboxSOutlets.MaxLength = 25
        Me.cboxSOutlets.Name = "cboxSOutlets"
        Me.cboxSOutlets.Size = New System.Drawing.Size(168, 21)
        Me.cboxSOutlets.TabIndex = 333
        Me.cboxSOutlets.Text = "ALL"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Navy
        Me.Label70.Location = New System.Drawing.Point(40, 56)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(48, 16)
        Me.Label70.TabIndex = 334
        Me.Label70.Text = "Outlet"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.White
        Me.btnReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReset.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReset.ImageList = Me.ilSmall
        Me.btnReset.Location = New System.Drawing.Point(136, 78)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(112, 26)
        Me.btnReset.TabIndex = 332
        Me.btnReset.TabStop = False
        Me.btnReset.Text = "Clear All Info"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(0, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 24)
        Me.Label27.TabIndex = 331
        Me.Label27.Text = "Order Types"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxMainType
        '
        Me.cboxMainType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxMainType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxMainType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxMainType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxMainType.Location = New System.Drawing.Point(80, 30)
        Me.cboxMainType.MaxLength = 25
        Me.cboxMainType.Name = "cboxMainType"
        Me.cboxMainType.Size = New System.Drawing.Size(80, 21)
        Me.cboxMainType.TabIndex = 330
        Me.cboxMainType.Text = "ALL"
        '
        'txtFindOrder
        '
        Me.txtFindOrder.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindOrder.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFindOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindOrder.Location = New System.Drawing.Point(112, 106)
        Me.txtFindOrder.MaxLength = 12
        Me.txtFindOrder.Name = "txtFindOrder"
        Me.txtFindOrder.Size = New System.Drawing.Size(136, 21)
        Me.txtFindOrder.TabIndex = 321
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(95, 106)
        Me.txtSO.MaxLength = 0
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(20, 21)
        Me.txtSO.TabIndex = 322
        Me.txtSO.TabStop = False
        Me.txtSO.Text = "SO"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(8, 108)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 16)
        Me.Label21.TabIndex = 323
        Me.Label21.Text = "Find Order No"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxOrdType
        '
        Me.cboxOrdType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxOrdType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxOrdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxOrdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxOrdType.Location = New System.Drawing.Point(168, 30)
        Me.cboxOrdType.MaxLength = 25
        Me.cboxOrdType.Name = "cboxOrdType"
        Me.cboxOrdType.Size = New System.Drawing.Size(80, 21)
        Me.cboxOrdType.TabIndex = 259
        Me.cboxOrdType.Text = "ALL"
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(152, 4)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(96, 21)
        Me.dtpTo.TabIndex = 233
        Me.dtpTo.TabStop = False
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(32, 4)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(96, 21)
        Me.dtpFrom.TabIndex = 231
        Me.dtpFrom.TabStop = False
        '
        'btnRefreshList
        '
        Me.btnRefreshList.BackColor = System.Drawing.Color.White
        Me.btnRefreshList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefreshList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshList.ImageIndex = 0
        Me.btnRefreshList.ImageList = Me.ilSmall
        Me.btnRefreshList.Location = New System.Drawing.Point(8, 78)
        Me.btnRefreshList.Name = "btnRefreshList"
        Me.btnRefreshList.Size = New System.Drawing.Size(120, 26)
        Me.btnRefreshList.TabIndex = 256
        Me.btnRefreshList.TabStop = False
        Me.btnRefreshList.Text = "Refresh List"
        Me.btnRefreshList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshList.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(128, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(0, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 232
        Me.Label4.Text = "From"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmPOCollation1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPOCollation1"
        Me.Text = "frmFactOrders"
        Me.cmsItems.ResumeLayout(False)
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcFactOrders.ResumeLayout(False)
        Me.tpOrderNo.ResumeLayout(False)
        Me.pOrderNo.ResumeLayout(False)
        Me.pOrderNo.PerformLayout()
        Me.tpItems.ResumeLayout(False)
        Me.pSuppItems.ResumeLayout(False)
        Me.pSingleStat.ResumeLayout(False)
        Me.pMoreSupps.ResumeLayout(False)
        CType(Me.dgSuppItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsSingleItems.ResumeLayout(False)
        Me.pSummary.ResumeLayout(False)
        Me.cmsTickAll.ResumeLayout(False)
        Me.pItems.ResumeLayout(False)
        Me.pNotes.ResumeLayout(False)
        Me.pNotes.PerformLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tpCollated.ResumeLayout(False)
        Me.tcCollated.ResumeLayout(False)
        Me.tpCommercial.ResumeLayout(False)
        Me.pCommItems.ResumeLayout(False)
        Me.pProgress.ResumeLayout(False)
        CType(Me.dgColComSuppItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCollatedItems.ResumeLayout(False)
        Me.pCommSummary.ResumeLayout(False)
        Me.pCommOrds.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tpRetail.ResumeLayout(False)
        Me.pRetItems.ResumeLayout(False)
        CType(Me.dgColRetSuppItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pRetOrds.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pRetSummary.ResumeLayout(False)
        Me.tpContinuous.ResumeLayout(False)
        Me.tcCont.ResumeLayout(False)
        Me.tpContCom.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.pContStat.ResumeLayout(False)
        CType(Me.dgContComItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsContItems.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.tpContRet.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        CType(Me.dgContRetItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.pFactOrders.ResumeLayout(False)
        Me.pList.ResumeLayout(False)
        Me.cmsOrders.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pOpts.ResumeLayout(False)
        Me.pOpts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


End Class
