Partial Class frmInvoices
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim dgOrds_DefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dgOrds_DefaultCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvoices))
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcInvoice = New System.Windows.Forms.TabControl
        Me.cmsTabPage = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAllButThisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseAllTabsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tpPayments = New System.Windows.Forms.TabPage
        Me.pOrds = New System.Windows.Forms.Panel
        Me.dgOrds = New System.Windows.Forms.DataGridView
        Me.cmsCopy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyListInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblOrdCount = New System.Windows.Forms.Label
        Me.btnCloseOrds = New System.Windows.Forms.Button
        Me.ilBig = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pPayments = New System.Windows.Forms.Panel
        Me.lvPayments = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.lblPaymentHead = New System.Windows.Forms.Label
        Me.pDetails = New System.Windows.Forms.Panel
        Me.btnShowCollated = New System.Windows.Forms.Button
        Me.btnTag = New System.Windows.Forms.Button
        Me.cboxPayOpts = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAmend = New System.Windows.Forms.Button
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.txtModDate = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtModBy = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtAddDate = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtAddBy = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpPaymentDate = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDesc = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPayment = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtOrdNo = New System.Windows.Forms.TextBox
        Me.txtOrdDate = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDelDate = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.txtDefCarcass = New System.Windows.Forms.TextBox
        Me.txtDefRange = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtCustName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnEmailTicked = New System.Windows.Forms.Button
        Me.txtOverideEmail = New System.Windows.Forms.TextBox
        Me.chkOveride = New System.Windows.Forms.CheckBox
        Me.btnEmail = New System.Windows.Forms.Button
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pLeft = New System.Windows.Forms.Panel
        Me.tvOrds = New System.Windows.Forms.TreeView
        Me.cmsTV = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SetAsInvoicedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetAllAsInvoicedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.UnSetAsInvoicedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NotInvoicedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnShowInvDates = New System.Windows.Forms.Button
        Me.btnShowInv = New System.Windows.Forms.Button
        Me.lblSOOrderCount = New System.Windows.Forms.Label
        Me.pFilter = New System.Windows.Forms.Panel
        Me.btnCsale = New System.Windows.Forms.Button
        Me.chkboxShowOther = New System.Windows.Forms.CheckBox
        Me.btnShowMissed = New System.Windows.Forms.Button
        Me.cboxSOutlets = New System.Windows.Forms.ComboBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.cboxSMainOrdType = New System.Windows.Forms.ComboBox
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.btnFindSO = New System.Windows.Forms.Button
        Me.txtFindSO = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.rbDelDate = New System.Windows.Forms.RadioButton
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.rbOrdDate = New System.Windows.Forms.RadioButton
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcInvoice.SuspendLayout()
        Me.cmsTabPage.SuspendLayout()
        Me.tpPayments.SuspendLayout()
        Me.pOrds.SuspendLayout()
        CType(Me.dgOrds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCopy.SuspendLayout()
        Me.pPayments.SuspendLayout()
        Me.pDetails.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pLeft.SuspendLayout()
        Me.cmsTV.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pFilter.SuspendLayout()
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
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(966, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Invoices"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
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
        Me.pMain.Controls.Add(Me.tcInvoice)
        Me.pMain.Controls.Add(Me.Panel2)
        Me.pMain.Controls.Add(Me.Splitter2)
        Me.pMain.Controls.Add(Me.pLeft)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 28)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(968, 612)
        Me.pMain.TabIndex = 30
        '
        'tcInvoice
        '
        Me.tcInvoice.ContextMenuStrip = Me.cmsTabPage
        Me.tcInvoice.Controls.Add(Me.tpPayments)
        Me.tcInvoice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcInvoice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcInvoice.Location = New System.Drawing.Point(220, 72)
        Me.tcInvoice.Name = "tcInvoice"
        Me.tcInvoice.SelectedIndex = 0
        Me.tcInvoice.Size = New System.Drawing.Size(746, 538)
        Me.tcInvoice.TabIndex = 304
        '
        'cmsTabPage
        '
        Me.cmsTabPage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem, Me.CloseAllButThisToolStripMenuItem, Me.CloseAllTabsToolStripMenuItem})
        Me.cmsTabPage.Name = "cmsTabPage"
        Me.cmsTabPage.Size = New System.Drawing.Size(187, 70)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.CloseToolStripMenuItem.Text = "Close Tab"
        '
        'CloseAllButThisToolStripMenuItem
        '
        Me.CloseAllButThisToolStripMenuItem.Name = "CloseAllButThisToolStripMenuItem"
        Me.CloseAllButThisToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.CloseAllButThisToolStripMenuItem.Text = "Close All But this Tab"
        '
        'CloseAllTabsToolStripMenuItem
        '
        Me.CloseAllTabsToolStripMenuItem.Name = "CloseAllTabsToolStripMenuItem"
        Me.CloseAllTabsToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.CloseAllTabsToolStripMenuItem.Text = "Close All Tabs"
        '
        'tpPayments
        '
        Me.tpPayments.Controls.Add(Me.pOrds)
        Me.tpPayments.Controls.Add(Me.Splitter1)
        Me.tpPayments.Controls.Add(Me.pPayments)
        Me.tpPayments.Controls.Add(Me.pDetails)
        Me.tpPayments.Location = New System.Drawing.Point(4, 22)
        Me.tpPayments.Name = "tpPayments"
        Me.tpPayments.Size = New System.Drawing.Size(738, 512)
        Me.tpPayments.TabIndex = 0
        Me.tpPayments.Tag = "True"
        Me.tpPayments.Text = "Payments Received"
        Me.tpPayments.ToolTipText = "Payments"
        Me.tpPayments.UseVisualStyleBackColor = True
        '
        'pOrds
        '
        Me.pOrds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pOrds.Controls.Add(Me.dgOrds)
        Me.pOrds.Controls.Add(Me.lblOrdCount)
        Me.pOrds.Controls.Add(Me.btnCloseOrds)
        Me.pOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pOrds.Location = New System.Drawing.Point(168, 256)
        Me.pOrds.Name = "pOrds"
        Me.pOrds.Size = New System.Drawing.Size(464, 200)
        Me.pOrds.TabIndex = 433
        Me.pOrds.Visible = False
        '
        'dgOrds
        '
        Me.dgOrds.AllowUserToAddRows = False
        Me.dgOrds.AllowUserToDeleteRows = False
        Me.dgOrds.AllowUserToOrderColumns = True
        Me.dgOrds.AllowUserToResizeRows = False
        Me.dgOrds.BackgroundColor = System.Drawing.Color.MistyRose
        Me.dgOrds.BorderStyle = System.Windows.Forms.BorderStyle.None
        dgOrds_DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dgOrds_DefaultCellStyle.BackColor = System.Drawing.SystemColors.ActiveBorder
        dgOrds_DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dgOrds_DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        dgOrds_DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.ControlDark
        dgOrds_DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        dgOrds_DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgOrds.ColumnHeadersDefaultCellStyle = dgOrds_DefaultCellStyle
        Me.dgOrds.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOrds.ContextMenuStrip = Me.cmsCopy
        dgOrds_DefaultCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dgOrds_DefaultCellStyle2.BackColor = System.Drawing.Color.MistyRose
        dgOrds_DefaultCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dgOrds_DefaultCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        dgOrds_DefaultCellStyle2.SelectionBackColor = System.Drawing.Color.MidnightBlue
        dgOrds_DefaultCellStyle2.SelectionForeColor = System.Drawing.Color.White
        dgOrds_DefaultCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgOrds.DefaultCellStyle = dgOrds_DefaultCellStyle2
        Me.dgOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgOrds.GridColor = System.Drawing.SystemColors.Control
        Me.dgOrds.Location = New System.Drawing.Point(0, 16)
        Me.dgOrds.MultiSelect = False
        Me.dgOrds.Name = "dgOrds"
        Me.dgOrds.ReadOnly = True
        Me.dgOrds.RowHeadersVisible = False
        Me.dgOrds.RowTemplate.Height = 17
        Me.dgOrds.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgOrds.Size = New System.Drawing.Size(462, 150)
        Me.dgOrds.TabIndex = 474
        '
        'cmsCopy
        '
        Me.cmsCopy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyListInformationToolStripMenuItem})
        Me.cmsCopy.Name = "cmsCopy"
        Me.cmsCopy.Size = New System.Drawing.Size(190, 26)
        '
        'CopyListInformationToolStripMenuItem
        '
        Me.CopyListInformationToolStripMenuItem.Name = "CopyListInformationToolStripMenuItem"
        Me.CopyListInformationToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.CopyListInformationToolStripMenuItem.Text = "Copy List Information"
        '
        'lblOrdCount
        '
        Me.lblOrdCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblOrdCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblOrdCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdCount.ForeColor = System.Drawing.Color.Navy
        Me.lblOrdCount.Location = New System.Drawing.Point(0, 0)
        Me.lblOrdCount.Name = "lblOrdCount"
        Me.lblOrdCount.Size = New System.Drawing.Size(462, 16)
        Me.lblOrdCount.TabIndex = 476
        Me.lblOrdCount.Text = "Orders (0)"
        Me.lblOrdCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCloseOrds
        '
        Me.btnCloseOrds.BackColor = System.Drawing.Color.White
        Me.btnCloseOrds.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseOrds.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseOrds.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseOrds.ImageList = Me.ilBig
        Me.btnCloseOrds.Location = New System.Drawing.Point(0, 166)
        Me.btnCloseOrds.Name = "btnCloseOrds"
        Me.btnCloseOrds.Size = New System.Drawing.Size(462, 32)
        Me.btnCloseOrds.TabIndex = 475
        Me.btnCloseOrds.TabStop = False
        Me.btnCloseOrds.Text = "Close"
        Me.btnCloseOrds.UseVisualStyleBackColor = False
        '
        'ilBig
        '
        Me.ilBig.ImageStream = CType(resources.GetObject("ilBig.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilBig.TransparentColor = System.Drawing.Color.Transparent
        Me.ilBig.Images.SetKeyName(0, "16-1.ico")
        Me.ilBig.Images.SetKeyName(1, "Folder.ico")
        Me.ilBig.Images.SetKeyName(2, "009.ico")
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 240)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter1.Size = New System.Drawing.Size(738, 4)
        Me.Splitter1.TabIndex = 430
        Me.Splitter1.TabStop = False
        '
        'pPayments
        '
        Me.pPayments.BackColor = System.Drawing.Color.Transparent
        Me.pPayments.Controls.Add(Me.lvPayments)
        Me.pPayments.Controls.Add(Me.lblPaymentHead)
        Me.pPayments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pPayments.Location = New System.Drawing.Point(0, 240)
        Me.pPayments.Name = "pPayments"
        Me.pPayments.Size = New System.Drawing.Size(738, 272)
        Me.pPayments.TabIndex = 381
        '
        'lvPayments
        '
        Me.lvPayments.BackColor = System.Drawing.Color.MistyRose
        Me.lvPayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvPayments.CheckBoxes = True
        Me.lvPayments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvPayments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPayments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPayments.ForeColor = System.Drawing.Color.Green
        Me.lvPayments.FullRowSelect = True
        Me.lvPayments.GridLines = True
        Me.lvPayments.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPayments.Location = New System.Drawing.Point(0, 16)
        Me.lvPayments.MultiSelect = False
        Me.lvPayments.Name = "lvPayments"
        Me.lvPayments.Size = New System.Drawing.Size(738, 256)
        Me.lvPayments.TabIndex = 379
        Me.lvPayments.TabStop = False
        Me.lvPayments.UseCompatibleStateImageBehavior = False
        Me.lvPayments.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Payment £"
        Me.ColumnHeader1.Width = 70
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Description"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Payment Date"
        Me.ColumnHeader3.Width = 80
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Added By"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Date Added"
        Me.ColumnHeader5.Width = 105
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Last Mod By"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Date Mod"
        Me.ColumnHeader7.Width = 105
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "ID"
        Me.ColumnHeader8.Width = 0
        '
        'lblPaymentHead
        '
        Me.lblPaymentHead.BackColor = System.Drawing.Color.Transparent
        Me.lblPaymentHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPaymentHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaymentHead.ForeColor = System.Drawing.Color.Navy
        Me.lblPaymentHead.Location = New System.Drawing.Point(0, 0)
        Me.lblPaymentHead.Name = "lblPaymentHead"
        Me.lblPaymentHead.Size = New System.Drawing.Size(738, 16)
        Me.lblPaymentHead.TabIndex = 380
        Me.lblPaymentHead.Text = "Payments Received"
        Me.lblPaymentHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pDetails
        '
        Me.pDetails.Controls.Add(Me.btnShowCollated)
        Me.pDetails.Controls.Add(Me.btnTag)
        Me.pDetails.Controls.Add(Me.cboxPayOpts)
        Me.pDetails.Controls.Add(Me.Label19)
        Me.pDetails.Controls.Add(Me.btnClear)
        Me.pDetails.Controls.Add(Me.btnRemove)
        Me.pDetails.Controls.Add(Me.btnAmend)
        Me.pDetails.Controls.Add(Me.btnAddNew)
        Me.pDetails.Controls.Add(Me.txtModDate)
        Me.pDetails.Controls.Add(Me.Label11)
        Me.pDetails.Controls.Add(Me.txtModBy)
        Me.pDetails.Controls.Add(Me.Label12)
        Me.pDetails.Controls.Add(Me.txtAddDate)
        Me.pDetails.Controls.Add(Me.Label10)
        Me.pDetails.Controls.Add(Me.txtAddBy)
        Me.pDetails.Controls.Add(Me.Label9)
        Me.pDetails.Controls.Add(Me.dtpPaymentDate)
        Me.pDetails.Controls.Add(Me.Label8)
        Me.pDetails.Controls.Add(Me.txtDesc)
        Me.pDetails.Controls.Add(Me.Label7)
        Me.pDetails.Controls.Add(Me.txtPayment)
        Me.pDetails.Controls.Add(Me.Label6)
        Me.pDetails.Controls.Add(Me.TextBox2)
        Me.pDetails.Controls.Add(Me.Label5)
        Me.pDetails.Controls.Add(Me.txtOrdNo)
        Me.pDetails.Controls.Add(Me.txtOrdDate)
        Me.pDetails.Controls.Add(Me.Label3)
        Me.pDetails.Controls.Add(Me.txtDelDate)
        Me.pDetails.Controls.Add(Me.Label58)
        Me.pDetails.Controls.Add(Me.txtCustRef)
        Me.pDetails.Controls.Add(Me.Label111)
        Me.pDetails.Controls.Add(Me.txtDefCarcass)
        Me.pDetails.Controls.Add(Me.txtDefRange)
        Me.pDetails.Controls.Add(Me.Label36)
        Me.pDetails.Controls.Add(Me.Label35)
        Me.pDetails.Controls.Add(Me.txtCustName)
        Me.pDetails.Controls.Add(Me.Label2)
        Me.pDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pDetails.Enabled = False
        Me.pDetails.Location = New System.Drawing.Point(0, 0)
        Me.pDetails.Name = "pDetails"
        Me.pDetails.Size = New System.Drawing.Size(738, 240)
        Me.pDetails.TabIndex = 382
        '
        'btnShowCollated
        '
        Me.btnShowCollated.BackColor = System.Drawing.Color.White
        Me.btnShowCollated.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowCollated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowCollated.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowCollated.ImageIndex = 1
        Me.btnShowCollated.ImageList = Me.ilBig
        Me.btnShowCollated.Location = New System.Drawing.Point(544, 160)
        Me.btnShowCollated.Name = "btnShowCollated"
        Me.btnShowCollated.Size = New System.Drawing.Size(184, 32)
        Me.btnShowCollated.TabIndex = 315
        Me.btnShowCollated.TabStop = False
        Me.btnShowCollated.Text = "Show Collated" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Invoice for Selected"
        Me.btnShowCollated.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowCollated.UseVisualStyleBackColor = False
        Me.btnShowCollated.Visible = False
        '
        'btnTag
        '
        Me.btnTag.BackColor = System.Drawing.Color.White
        Me.btnTag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTag.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTag.ImageList = Me.ilBig
        Me.btnTag.Location = New System.Drawing.Point(344, 79)
        Me.btnTag.Name = "btnTag"
        Me.btnTag.Size = New System.Drawing.Size(192, 24)
        Me.btnTag.TabIndex = 432
        Me.btnTag.TabStop = False
        Me.btnTag.Text = "<- Tag this text to the Invoice"
        Me.btnTag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTag.UseVisualStyleBackColor = False
        '
        'cboxPayOpts
        '
        Me.cboxPayOpts.BackColor = System.Drawing.Color.Honeydew
        Me.cboxPayOpts.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxPayOpts.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxPayOpts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxPayOpts.Items.AddRange(New Object() {"To be Paid on Delivery", "On Completion", "By Finance Company", "Paid In Full"})
        Me.cboxPayOpts.Location = New System.Drawing.Point(104, 80)
        Me.cboxPayOpts.MaxLength = 50
        Me.cboxPayOpts.Name = "cboxPayOpts"
        Me.cboxPayOpts.Size = New System.Drawing.Size(240, 21)
        Me.cboxPayOpts.TabIndex = 403
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(0, 80)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 24)
        Me.Label19.TabIndex = 431
        Me.Label19.Text = "Payment Option"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.White
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClear.ImageList = Me.ilBig
        Me.btnClear.Location = New System.Drawing.Point(520, 128)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(96, 32)
        Me.btnClear.TabIndex = 429
        Me.btnClear.TabStop = False
        Me.btnClear.Text = "Clear Info"
        Me.btnClear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.White
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemove.ImageList = Me.ilBig
        Me.btnRemove.Location = New System.Drawing.Point(624, 200)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(96, 32)
        Me.btnRemove.TabIndex = 428
        Me.btnRemove.TabStop = False
        Me.btnRemove.Text = "Remove Ticked"
        Me.btnRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemove.UseVisualStyleBackColor = False
        '
        'btnAmend
        '
        Me.btnAmend.BackColor = System.Drawing.Color.White
        Me.btnAmend.Enabled = False
        Me.btnAmend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAmend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAmend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAmend.ImageList = Me.ilBig
        Me.btnAmend.Location = New System.Drawing.Point(520, 200)
        Me.btnAmend.Name = "btnAmend"
        Me.btnAmend.Size = New System.Drawing.Size(96, 32)
        Me.btnAmend.TabIndex = 427
        Me.btnAmend.TabStop = False
        Me.btnAmend.Text = "Amend"
        Me.btnAmend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAmend.UseVisualStyleBackColor = False
        '
        'btnAddNew
        '
        Me.btnAddNew.BackColor = System.Drawing.Color.White
        Me.btnAddNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNew.ImageList = Me.ilBig
        Me.btnAddNew.Location = New System.Drawing.Point(416, 200)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(96, 32)
        Me.btnAddNew.TabIndex = 404
        Me.btnAddNew.TabStop = False
        Me.btnAddNew.Text = "Add New"
        Me.btnAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddNew.UseVisualStyleBackColor = False
        '
        'txtModDate
        '
        Me.txtModDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtModDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtModDate.Location = New System.Drawing.Point(240, 208)
        Me.txtModDate.MaxLength = 0
        Me.txtModDate.Name = "txtModDate"
        Me.txtModDate.ReadOnly = True
        Me.txtModDate.Size = New System.Drawing.Size(120, 21)
        Me.txtModDate.TabIndex = 426
        Me.txtModDate.TabStop = False
        Me.txtModDate.Tag = ""
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(240, 192)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 16)
        Me.Label11.TabIndex = 425
        Me.Label11.Text = "Date Mod"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtModBy
        '
        Me.txtModBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtModBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtModBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtModBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtModBy.Location = New System.Drawing.Point(8, 208)
        Me.txtModBy.MaxLength = 0
        Me.txtModBy.Name = "txtModBy"
        Me.txtModBy.ReadOnly = True
        Me.txtModBy.Size = New System.Drawing.Size(224, 21)
        Me.txtModBy.TabIndex = 424
        Me.txtModBy.TabStop = False
        Me.txtModBy.Tag = ""
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(8, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 16)
        Me.Label12.TabIndex = 423
        Me.Label12.Text = "Last Mod By"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddDate
        '
        Me.txtAddDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddDate.Location = New System.Drawing.Point(240, 168)
        Me.txtAddDate.MaxLength = 0
        Me.txtAddDate.Name = "txtAddDate"
        Me.txtAddDate.ReadOnly = True
        Me.txtAddDate.Size = New System.Drawing.Size(120, 21)
        Me.txtAddDate.TabIndex = 422
        Me.txtAddDate.TabStop = False
        Me.txtAddDate.Tag = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(240, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 16)
        Me.Label10.TabIndex = 421
        Me.Label10.Text = "Date Added"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddBy
        '
        Me.txtAddBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtAddBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAddBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAddBy.Location = New System.Drawing.Point(8, 168)
        Me.txtAddBy.MaxLength = 0
        Me.txtAddBy.Name = "txtAddBy"
        Me.txtAddBy.ReadOnly = True
        Me.txtAddBy.Size = New System.Drawing.Size(224, 21)
        Me.txtAddBy.TabIndex = 420
        Me.txtAddBy.TabStop = False
        Me.txtAddBy.Tag = ""
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(8, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 419
        Me.Label9.Text = "Added By"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpPaymentDate
        '
        Me.dtpPaymentDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpPaymentDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpPaymentDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpPaymentDate.Location = New System.Drawing.Point(416, 128)
        Me.dtpPaymentDate.Name = "dtpPaymentDate"
        Me.dtpPaymentDate.Size = New System.Drawing.Size(96, 21)
        Me.dtpPaymentDate.TabIndex = 400
        Me.dtpPaymentDate.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(416, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 418
        Me.Label8.Text = "Payment Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDesc
        '
        Me.txtDesc.BackColor = System.Drawing.Color.Honeydew
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDesc.Location = New System.Drawing.Point(88, 128)
        Me.txtDesc.MaxLength = 50
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(312, 21)
        Me.txtDesc.TabIndex = 405
        Me.txtDesc.Tag = ""
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(88, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 416
        Me.Label7.Text = "Description"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPayment
        '
        Me.txtPayment.BackColor = System.Drawing.Color.Honeydew
        Me.txtPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPayment.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPayment.Location = New System.Drawing.Point(8, 128)
        Me.txtPayment.MaxLength = 11
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.Size = New System.Drawing.Size(72, 21)
        Me.txtPayment.TabIndex = 404
        Me.txtPayment.Tag = ""
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 399
        Me.Label6.Text = "Payment £"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.MistyRose
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(448, 8)
        Me.TextBox2.MaxLength = 25
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(22, 21)
        Me.TextBox2.TabIndex = 401
        Me.TextBox2.TabStop = False
        Me.TextBox2.Tag = ""
        Me.TextBox2.Text = "SO"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(358, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 415
        Me.Label5.Text = "Order No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdNo
        '
        Me.txtOrdNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdNo.Location = New System.Drawing.Point(469, 8)
        Me.txtOrdNo.MaxLength = 0
        Me.txtOrdNo.Name = "txtOrdNo"
        Me.txtOrdNo.ReadOnly = True
        Me.txtOrdNo.Size = New System.Drawing.Size(105, 21)
        Me.txtOrdNo.TabIndex = 402
        Me.txtOrdNo.TabStop = False
        Me.txtOrdNo.Tag = ""
        '
        'txtOrdDate
        '
        Me.txtOrdDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdDate.Location = New System.Drawing.Point(448, 56)
        Me.txtOrdDate.MaxLength = 0
        Me.txtOrdDate.Name = "txtOrdDate"
        Me.txtOrdDate.ReadOnly = True
        Me.txtOrdDate.Size = New System.Drawing.Size(120, 21)
        Me.txtOrdDate.TabIndex = 414
        Me.txtOrdDate.TabStop = False
        Me.txtOrdDate.Tag = ""
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(358, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 413
        Me.Label3.Text = "Order Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDelDate
        '
        Me.txtDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDelDate.Location = New System.Drawing.Point(656, 56)
        Me.txtDelDate.MaxLength = 0
        Me.txtDelDate.Name = "txtDelDate"
        Me.txtDelDate.ReadOnly = True
        Me.txtDelDate.Size = New System.Drawing.Size(79, 21)
        Me.txtDelDate.TabIndex = 412
        Me.txtDelDate.TabStop = False
        Me.txtDelDate.Tag = ""
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Navy
        Me.Label58.Location = New System.Drawing.Point(575, 58)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(88, 16)
        Me.Label58.TabIndex = 411
        Me.Label58.Text = "Delivery Date"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(448, 32)
        Me.txtCustRef.MaxLength = 30
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.ReadOnly = True
        Me.txtCustRef.Size = New System.Drawing.Size(240, 21)
        Me.txtCustRef.TabIndex = 410
        Me.txtCustRef.TabStop = False
        Me.txtCustRef.Tag = ""
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Navy
        Me.Label111.Location = New System.Drawing.Point(344, 32)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(104, 24)
        Me.Label111.TabIndex = 409
        Me.Label111.Text = "Customer Ref"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefCarcass
        '
        Me.txtDefCarcass.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefCarcass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefCarcass.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefCarcass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefCarcass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefCarcass.Location = New System.Drawing.Point(104, 56)
        Me.txtDefCarcass.MaxLength = 0
        Me.txtDefCarcass.Name = "txtDefCarcass"
        Me.txtDefCarcass.ReadOnly = True
        Me.txtDefCarcass.Size = New System.Drawing.Size(240, 21)
        Me.txtDefCarcass.TabIndex = 408
        Me.txtDefCarcass.TabStop = False
        Me.txtDefCarcass.Tag = ""
        '
        'txtDefRange
        '
        Me.txtDefRange.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefRange.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDefRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefRange.Location = New System.Drawing.Point(104, 32)
        Me.txtDefRange.MaxLength = 0
        Me.txtDefRange.Name = "txtDefRange"
        Me.txtDefRange.ReadOnly = True
        Me.txtDefRange.Size = New System.Drawing.Size(240, 21)
        Me.txtDefRange.TabIndex = 407
        Me.txtDefRange.TabStop = False
        Me.txtDefRange.Tag = ""
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(0, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(104, 24)
        Me.Label36.TabIndex = 406
        Me.Label36.Text = "Default Colour"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(8, 32)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 24)
        Me.Label35.TabIndex = 405
        Me.Label35.Text = "Default Range"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustName
        '
        Me.txtCustName.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustName.Location = New System.Drawing.Point(104, 8)
        Me.txtCustName.MaxLength = 25
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.ReadOnly = True
        Me.txtCustName.Size = New System.Drawing.Size(240, 21)
        Me.txtCustName.TabIndex = 398
        Me.txtCustName.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(32, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 24)
        Me.Label2.TabIndex = 397
        Me.Label2.Text = "Customer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.btnEmailTicked)
        Me.Panel2.Controls.Add(Me.txtOverideEmail)
        Me.Panel2.Controls.Add(Me.chkOveride)
        Me.Panel2.Controls.Add(Me.btnEmail)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(220, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(746, 72)
        Me.Panel2.TabIndex = 317
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(746, 72)
        Me.Label4.TabIndex = 406
        Me.Label4.Text = "Emailing of Invoices Not Available at this Time"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEmailTicked
        '
        Me.btnEmailTicked.BackColor = System.Drawing.Color.White
        Me.btnEmailTicked.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmailTicked.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmailTicked.Image = CType(resources.GetObject("btnEmailTicked.Image"), System.Drawing.Image)
        Me.btnEmailTicked.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEmailTicked.Location = New System.Drawing.Point(168, 8)
        Me.btnEmailTicked.Name = "btnEmailTicked"
        Me.btnEmailTicked.Size = New System.Drawing.Size(160, 32)
        Me.btnEmailTicked.TabIndex = 318
        Me.btnEmailTicked.TabStop = False
        Me.btnEmailTicked.Text = "Email Ticked Invoices" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the Customer"
        Me.btnEmailTicked.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEmailTicked.UseVisualStyleBackColor = False
        Me.btnEmailTicked.Visible = False
        '
        'txtOverideEmail
        '
        Me.txtOverideEmail.BackColor = System.Drawing.Color.LightGray
        Me.txtOverideEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOverideEmail.Enabled = False
        Me.txtOverideEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOverideEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOverideEmail.Location = New System.Drawing.Point(168, 48)
        Me.txtOverideEmail.MaxLength = 0
        Me.txtOverideEmail.Name = "txtOverideEmail"
        Me.txtOverideEmail.Size = New System.Drawing.Size(280, 21)
        Me.txtOverideEmail.TabIndex = 317
        Me.txtOverideEmail.Tag = ""
        Me.txtOverideEmail.Visible = False
        '
        'chkOveride
        '
        Me.chkOveride.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOveride.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOveride.ForeColor = System.Drawing.Color.Navy
        Me.chkOveride.Location = New System.Drawing.Point(8, 40)
        Me.chkOveride.Name = "chkOveride"
        Me.chkOveride.Size = New System.Drawing.Size(160, 32)
        Me.chkOveride.TabIndex = 317
        Me.chkOveride.Text = "Overide Customer email address with this"
        Me.chkOveride.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkOveride.UseVisualStyleBackColor = True
        Me.chkOveride.Visible = False
        '
        'btnEmail
        '
        Me.btnEmail.BackColor = System.Drawing.Color.White
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.Image = CType(resources.GetObject("btnEmail.Image"), System.Drawing.Image)
        Me.btnEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEmail.Location = New System.Drawing.Point(8, 8)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(152, 32)
        Me.btnEmail.TabIndex = 316
        Me.btnEmail.TabStop = False
        Me.btnEmail.Text = "Email Below Invoice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to the Customer"
        Me.btnEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEmail.UseVisualStyleBackColor = False
        Me.btnEmail.Visible = False
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Splitter2.Location = New System.Drawing.Point(216, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Splitter2.Size = New System.Drawing.Size(4, 610)
        Me.Splitter2.TabIndex = 303
        Me.Splitter2.TabStop = False
        '
        'pLeft
        '
        Me.pLeft.Controls.Add(Me.tvOrds)
        Me.pLeft.Controls.Add(Me.Panel1)
        Me.pLeft.Controls.Add(Me.lblSOOrderCount)
        Me.pLeft.Controls.Add(Me.pFilter)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(216, 610)
        Me.pLeft.TabIndex = 0
        '
        'tvOrds
        '
        Me.tvOrds.BackColor = System.Drawing.Color.MistyRose
        Me.tvOrds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvOrds.CheckBoxes = True
        Me.tvOrds.ContextMenuStrip = Me.cmsTV
        Me.tvOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvOrds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tvOrds.FullRowSelect = True
        Me.tvOrds.HideSelection = False
        Me.tvOrds.Indent = 30
        Me.tvOrds.Location = New System.Drawing.Point(0, 248)
        Me.tvOrds.Name = "tvOrds"
        Me.tvOrds.ShowNodeToolTips = True
        Me.tvOrds.Size = New System.Drawing.Size(216, 288)
        Me.tvOrds.TabIndex = 304
        '
        'cmsTV
        '
        Me.cmsTV.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetAsInvoicedToolStripMenuItem, Me.SetAllAsInvoicedToolStripMenuItem, Me.ToolStripMenuItem1, Me.UnSetAsInvoicedToolStripMenuItem, Me.NotInvoicedToolStripMenuItem})
        Me.cmsTV.Name = "cmsTV"
        Me.cmsTV.Size = New System.Drawing.Size(253, 98)
        '
        'SetAsInvoicedToolStripMenuItem
        '
        Me.SetAsInvoicedToolStripMenuItem.Name = "SetAsInvoicedToolStripMenuItem"
        Me.SetAsInvoicedToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.SetAsInvoicedToolStripMenuItem.Text = "Set All Ticked Orders as Invoiced"
        '
        'SetAllAsInvoicedToolStripMenuItem
        '
        Me.SetAllAsInvoicedToolStripMenuItem.Name = "SetAllAsInvoicedToolStripMenuItem"
        Me.SetAllAsInvoicedToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.SetAllAsInvoicedToolStripMenuItem.Text = "Set All Orders in List as Invoiced"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(249, 6)
        '
        'UnSetAsInvoicedToolStripMenuItem
        '
        Me.UnSetAsInvoicedToolStripMenuItem.Name = "UnSetAsInvoicedToolStripMenuItem"
        Me.UnSetAsInvoicedToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.UnSetAsInvoicedToolStripMenuItem.Text = "Un-Set Selected Order as Invoiced"
        '
        'NotInvoicedToolStripMenuItem
        '
        Me.NotInvoicedToolStripMenuItem.Name = "NotInvoicedToolStripMenuItem"
        Me.NotInvoicedToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.NotInvoicedToolStripMenuItem.Text = "Not Invoiced"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnShowInvDates)
        Me.Panel1.Controls.Add(Me.btnShowInv)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 536)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 74)
        Me.Panel1.TabIndex = 315
        '
        'btnShowInvDates
        '
        Me.btnShowInvDates.BackColor = System.Drawing.Color.White
        Me.btnShowInvDates.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowInvDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowInvDates.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowInvDates.ImageIndex = 2
        Me.btnShowInvDates.ImageList = Me.ilBig
        Me.btnShowInvDates.Location = New System.Drawing.Point(8, 38)
        Me.btnShowInvDates.Name = "btnShowInvDates"
        Me.btnShowInvDates.Size = New System.Drawing.Size(200, 32)
        Me.btnShowInvDates.TabIndex = 314
        Me.btnShowInvDates.TabStop = False
        Me.btnShowInvDates.Text = "Show Batch Invoice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for Dates Above"
        Me.btnShowInvDates.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowInvDates.UseVisualStyleBackColor = False
        '
        'btnShowInv
        '
        Me.btnShowInv.BackColor = System.Drawing.Color.White
        Me.btnShowInv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowInv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowInv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowInv.ImageIndex = 0
        Me.btnShowInv.ImageList = Me.ilBig
        Me.btnShowInv.Location = New System.Drawing.Point(8, 4)
        Me.btnShowInv.Name = "btnShowInv"
        Me.btnShowInv.Size = New System.Drawing.Size(200, 32)
        Me.btnShowInv.TabIndex = 313
        Me.btnShowInv.TabStop = False
        Me.btnShowInv.Text = "Show Single" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Invoice for Selected"
        Me.btnShowInv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowInv.UseVisualStyleBackColor = False
        '
        'lblSOOrderCount
        '
        Me.lblSOOrderCount.BackColor = System.Drawing.SystemColors.Control
        Me.lblSOOrderCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSOOrderCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOOrderCount.ForeColor = System.Drawing.Color.Navy
        Me.lblSOOrderCount.Location = New System.Drawing.Point(0, 232)
        Me.lblSOOrderCount.Name = "lblSOOrderCount"
        Me.lblSOOrderCount.Size = New System.Drawing.Size(216, 16)
        Me.lblSOOrderCount.TabIndex = 305
        Me.lblSOOrderCount.Text = "Orders (0)"
        Me.lblSOOrderCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pFilter
        '
        Me.pFilter.Controls.Add(Me.btnCsale)
        Me.pFilter.Controls.Add(Me.chkboxShowOther)
        Me.pFilter.Controls.Add(Me.btnShowMissed)
        Me.pFilter.Controls.Add(Me.cboxSOutlets)
        Me.pFilter.Controls.Add(Me.Label70)
        Me.pFilter.Controls.Add(Me.Label71)
        Me.pFilter.Controls.Add(Me.cboxSMainOrdType)
        Me.pFilter.Controls.Add(Me.txtSO)
        Me.pFilter.Controls.Add(Me.btnFindSO)
        Me.pFilter.Controls.Add(Me.txtFindSO)
        Me.pFilter.Controls.Add(Me.Label57)
        Me.pFilter.Controls.Add(Me.btnRefresh)
        Me.pFilter.Controls.Add(Me.rbDelDate)
        Me.pFilter.Controls.Add(Me.dtpFrom)
        Me.pFilter.Controls.Add(Me.rbOrdDate)
        Me.pFilter.Controls.Add(Me.Label42)
        Me.pFilter.Controls.Add(Me.Label68)
        Me.pFilter.Controls.Add(Me.dtpTo)
        Me.pFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.pFilter.Location = New System.Drawing.Point(0, 0)
        Me.pFilter.Name = "pFilter"
        Me.pFilter.Size = New System.Drawing.Size(216, 232)
        Me.pFilter.TabIndex = 304
        '
        'btnCsale
        '
        Me.btnCsale.BackColor = System.Drawing.Color.White
        Me.btnCsale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCsale.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCsale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCsale.Location = New System.Drawing.Point(8, 184)
        Me.btnCsale.Name = "btnCsale"
        Me.btnCsale.Size = New System.Drawing.Size(200, 32)
        Me.btnCsale.TabIndex = 323
        Me.btnCsale.TabStop = False
        Me.btnCsale.Text = "Show Retail, CSale and Employee Purchase Orders"
        Me.btnCsale.UseVisualStyleBackColor = False
        '
        'chkboxShowOther
        '
        Me.chkboxShowOther.AutoSize = True
        Me.chkboxShowOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkboxShowOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkboxShowOther.ForeColor = System.Drawing.Color.Navy
        Me.chkboxShowOther.Location = New System.Drawing.Point(8, 216)
        Me.chkboxShowOther.Name = "chkboxShowOther"
        Me.chkboxShowOther.Size = New System.Drawing.Size(167, 17)
        Me.chkboxShowOther.TabIndex = 322
        Me.chkboxShowOther.Text = "Include Other Live Orders"
        Me.chkboxShowOther.UseVisualStyleBackColor = True
        '
        'btnShowMissed
        '
        Me.btnShowMissed.BackColor = System.Drawing.Color.White
        Me.btnShowMissed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowMissed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowMissed.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowMissed.Location = New System.Drawing.Point(8, 156)
        Me.btnShowMissed.Name = "btnShowMissed"
        Me.btnShowMissed.Size = New System.Drawing.Size(200, 24)
        Me.btnShowMissed.TabIndex = 321
        Me.btnShowMissed.TabStop = False
        Me.btnShowMissed.Text = "Show All Missed Invoices"
        Me.btnShowMissed.UseVisualStyleBackColor = False
        '
        'cboxSOutlets
        '
        Me.cboxSOutlets.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSOutlets.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSOutlets.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSOutlets.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSOutlets.ItemHeight = 13
        Me.cboxSOutlets.Location = New System.Drawing.Point(72, 80)
        Me.cboxSOutlets.MaxLength = 25
        Me.cboxSOutlets.Name = "cboxSOutlets"
        Me.cboxSOutlets.Size = New System.Drawing.Size(136, 21)
        Me.cboxSOutlets.TabIndex = 319
        Me.cboxSOutlets.Text = "ALL"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Navy
        Me.Label70.Location = New System.Drawing.Point(24, 80)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(48, 16)
        Me.Label70.TabIndex = 320
        Me.Label70.Text = "Outlet"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Navy
        Me.Label71.Location = New System.Drawing.Point(0, 56)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(72, 16)
        Me.Label71.TabIndex = 318
        Me.Label71.Text = "Order Type"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxSMainOrdType
        '
        Me.cboxSMainOrdType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSMainOrdType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSMainOrdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSMainOrdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSMainOrdType.ItemHeight = 13
        Me.cboxSMainOrdType.Location = New System.Drawing.Point(72, 56)
        Me.cboxSMainOrdType.MaxLength = 25
        Me.cboxSMainOrdType.Name = "cboxSMainOrdType"
        Me.cboxSMainOrdType.Size = New System.Drawing.Size(136, 21)
        Me.cboxSMainOrdType.TabIndex = 317
        Me.cboxSMainOrdType.Text = "ALL"
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(59, 104)
        Me.txtSO.MaxLength = 25
        Me.txtSO.Name = "txtSO"
        Me.txtSO.ReadOnly = True
        Me.txtSO.Size = New System.Drawing.Size(22, 21)
        Me.txtSO.TabIndex = 313
        Me.txtSO.TabStop = False
        Me.txtSO.Tag = ""
        Me.txtSO.Text = "SO"
        Me.txtSO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnFindSO
        '
        Me.btnFindSO.BackColor = System.Drawing.Color.White
        Me.btnFindSO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFindSO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFindSO.Location = New System.Drawing.Point(184, 104)
        Me.btnFindSO.Name = "btnFindSO"
        Me.btnFindSO.Size = New System.Drawing.Size(25, 21)
        Me.btnFindSO.TabIndex = 316
        Me.btnFindSO.TabStop = False
        Me.btnFindSO.Text = "..."
        Me.btnFindSO.UseVisualStyleBackColor = False
        '
        'txtFindSO
        '
        Me.txtFindSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtFindSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFindSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFindSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFindSO.Location = New System.Drawing.Point(80, 104)
        Me.txtFindSO.MaxLength = 12
        Me.txtFindSO.Name = "txtFindSO"
        Me.txtFindSO.Size = New System.Drawing.Size(105, 21)
        Me.txtFindSO.TabIndex = 315
        Me.txtFindSO.Tag = ""
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Navy
        Me.Label57.Location = New System.Drawing.Point(8, 104)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(53, 16)
        Me.Label57.TabIndex = 314
        Me.Label57.Text = "Find"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(8, 128)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(200, 24)
        Me.btnRefresh.TabIndex = 312
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'rbDelDate
        '
        Me.rbDelDate.AutoSize = True
        Me.rbDelDate.BackColor = System.Drawing.Color.Transparent
        Me.rbDelDate.Checked = True
        Me.rbDelDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDelDate.ForeColor = System.Drawing.Color.Navy
        Me.rbDelDate.Location = New System.Drawing.Point(112, 40)
        Me.rbDelDate.Name = "rbDelDate"
        Me.rbDelDate.Size = New System.Drawing.Size(101, 17)
        Me.rbDelDate.TabIndex = 311
        Me.rbDelDate.TabStop = True
        Me.rbDelDate.Text = "Delivery Date"
        Me.rbDelDate.UseVisualStyleBackColor = False
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(8, 16)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(96, 21)
        Me.dtpFrom.TabIndex = 306
        Me.dtpFrom.TabStop = False
        '
        'rbOrdDate
        '
        Me.rbOrdDate.AutoSize = True
        Me.rbOrdDate.BackColor = System.Drawing.Color.Transparent
        Me.rbOrdDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbOrdDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOrdDate.ForeColor = System.Drawing.Color.Navy
        Me.rbOrdDate.Location = New System.Drawing.Point(8, 40)
        Me.rbOrdDate.Name = "rbOrdDate"
        Me.rbOrdDate.Size = New System.Drawing.Size(86, 17)
        Me.rbOrdDate.TabIndex = 310
        Me.rbOrdDate.Text = "Order Date"
        Me.rbOrdDate.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(8, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 16)
        Me.Label42.TabIndex = 307
        Me.Label42.Text = "Date From"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Navy
        Me.Label68.Location = New System.Drawing.Point(112, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(72, 16)
        Me.Label68.TabIndex = 309
        Me.Label68.Text = "Date To"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(112, 16)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(96, 21)
        Me.dtpTo.TabIndex = 308
        Me.dtpTo.TabStop = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "GreenTick1.ICO")
        Me.ilSmall.Images.SetKeyName(1, "502-11.ico")
        '
        'frmInvoices
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(968, 640)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmInvoices"
        Me.Text = "frmInvoices"
        Me.pTop.ResumeLayout(False)
        Me.pMain.ResumeLayout(False)
        Me.tcInvoice.ResumeLayout(False)
        Me.cmsTabPage.ResumeLayout(False)
        Me.tpPayments.ResumeLayout(False)
        Me.pOrds.ResumeLayout(False)
        CType(Me.dgOrds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsCopy.ResumeLayout(False)
        Me.pPayments.ResumeLayout(False)
        Me.pDetails.ResumeLayout(False)
        Me.pDetails.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pLeft.ResumeLayout(False)
        Me.cmsTV.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pFilter.ResumeLayout(False)
        Me.pFilter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
