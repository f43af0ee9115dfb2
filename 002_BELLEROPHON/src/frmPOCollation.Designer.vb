Partial Class frmPOCollation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPOCollation))
        Me.cmsItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewItemNotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pTop = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pMain = New System.Windows.Forms.Panel
        Me.tcFactOrders = New System.Windows.Forms.TabControl
        Me.tpOrderNo = New System.Windows.Forms.TabPage
        Me.pOrderNo = New System.Windows.Forms.Panel
        Me.lblOutlet = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.txtDefCarc = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.txtShowroomAdd = New System.Windows.Forms.TextBox
        Me.txtActWkNo = New System.Windows.Forms.TextBox
        Me.txtActDelDate = New System.Windows.Forms.TextBox
        Me.txtLinkOrder = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtFOC2 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtFOC1 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.lblFont = New System.Windows.Forms.Label
        Me.txtDefRange = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtDelName = New System.Windows.Forms.TextBox
        Me.txtCustRef = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtOrdProgress = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtOrdStatus = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtOrdDate = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDefHandle = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTakenBy = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtShowroomAccNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtShowroomNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtOrderLevels = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tpItems = New System.Windows.Forms.TabPage
        Me.pSuppItems = New System.Windows.Forms.Panel
        Me.pAppls = New System.Windows.Forms.Panel
        Me.lvAppls = New System.Windows.Forms.ListView
        Me.ColumnHeader98 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader99 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader100 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader101 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label23 = New System.Windows.Forms.Label
        Me.btnCloseAppls = New System.Windows.Forms.Button
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lviewSuppItems = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader78 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader81 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader86 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader89 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader90 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label20 = New System.Windows.Forms.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pSummary = New System.Windows.Forms.Panel
        Me.lviewSummary = New System.Windows.Forms.ListView
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader95 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label9 = New System.Windows.Forms.Label
        Me.Splitter6 = New System.Windows.Forms.Splitter
        Me.pItems = New System.Windows.Forms.Panel
        Me.pNotes = New System.Windows.Forms.Panel
        Me.lblItemNotes = New System.Windows.Forms.Label
        Me.btCloseNotes = New System.Windows.Forms.Button
        Me.txtItemNotes = New System.Windows.Forms.TextBox
        Me.lviewItems = New System.Windows.Forms.ListView
        Me.Qty = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Code = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Description = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.StockID = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.SYSID = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.RANGEID = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dtpItemDelDate = New System.Windows.Forms.DateTimePicker
        Me.chkItemDelDate = New System.Windows.Forms.CheckBox
        Me.btnShowAppl = New System.Windows.Forms.Button
        Me.btGeneratePO = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.tpCollated = New System.Windows.Forms.TabPage
        Me.tcCollated = New System.Windows.Forms.TabControl
        Me.tpCommercial = New System.Windows.Forms.TabPage
        Me.pCommItems = New System.Windows.Forms.Panel
        Me.pProgress = New System.Windows.Forms.Panel
        Me.lblProgHead = New System.Windows.Forms.Label
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.lviewCommItems = New System.Windows.Forms.ListView
        Me.ColumnHeader30 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader31 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader32 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader33 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader34 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader35 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader36 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader37 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader38 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader39 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader40 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader41 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader84 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader82 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader87 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader91 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader92 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label25 = New System.Windows.Forms.Label
        Me.Splitter8 = New System.Windows.Forms.Splitter
        Me.pCommSummary = New System.Windows.Forms.Panel
        Me.lviewCommSummary = New System.Windows.Forms.ListView
        Me.ColumnHeader42 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader43 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader44 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader45 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader46 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader47 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader48 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader49 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader50 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader51 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader52 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader96 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label26 = New System.Windows.Forms.Label
        Me.Splitter7 = New System.Windows.Forms.Splitter
        Me.pCommOrds = New System.Windows.Forms.Panel
        Me.lviewCommOrds = New System.Windows.Forms.ListView
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader26 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader27 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader80 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dtpComDeldate = New System.Windows.Forms.DateTimePicker
        Me.chkComDelDate = New System.Windows.Forms.CheckBox
        Me.btnGenerateCommercial = New System.Windows.Forms.Button
        Me.lblCommHead = New System.Windows.Forms.Label
        Me.tpRetail = New System.Windows.Forms.TabPage
        Me.pRetItems = New System.Windows.Forms.Panel
        Me.lviewRetItems = New System.Windows.Forms.ListView
        Me.ColumnHeader55 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader56 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader57 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader58 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader59 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader60 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader61 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader62 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader63 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader64 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader65 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader66 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader85 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader83 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader88 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader93 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader94 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label28 = New System.Windows.Forms.Label
        Me.Splitter10 = New System.Windows.Forms.Splitter
        Me.Splitter9 = New System.Windows.Forms.Splitter
        Me.pRetOrds = New System.Windows.Forms.Panel
        Me.lviewRetOrds = New System.Windows.Forms.ListView
        Me.ColumnHeader28 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader29 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader53 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader54 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader79 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.dtpRetDelDate = New System.Windows.Forms.DateTimePicker
        Me.chkRetDelDate = New System.Windows.Forms.CheckBox
        Me.btnGenerateRetail = New System.Windows.Forms.Button
        Me.lblRetHead = New System.Windows.Forms.Label
        Me.pRetSummary = New System.Windows.Forms.Panel
        Me.lviewRetSummary = New System.Windows.Forms.ListView
        Me.ColumnHeader67 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader68 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader69 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader70 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader71 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader72 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader73 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader74 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader75 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader76 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader77 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader97 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label29 = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pFactOrders = New System.Windows.Forms.Panel
        Me.pList = New System.Windows.Forms.Panel
        Me.lviewFactOrders = New System.Windows.Forms.ListView
        Me.OrderNo = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ActDelDate = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Customer = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Outlet = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Doors = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Appl = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Other = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.OrdType = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cmsOrders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.TickAllCommercialOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllCommercialOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.TickAllRetailOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllRetailOrdersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.MarkDoorsAsDoneOnSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkApplAsDoneOnSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkOtherAsDoneOnSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.MarkDoorsAsUnDoneOnSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkApplAsUnDoneOnSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarkOtherAsUnDoneOnSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chkboxIgnore = New System.Windows.Forms.CheckBox
        Me.lblOrderCount = New System.Windows.Forms.Label
        Me.btnCollate = New System.Windows.Forms.Button
        Me.Splitter5 = New System.Windows.Forms.Splitter
        Me.pOpts = New System.Windows.Forms.Panel
        Me.cboxSOutlets = New System.Windows.Forms.ComboBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.btnReset = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboxMainType = New System.Windows.Forms.ComboBox
        Me.txtFindOrder = New System.Windows.Forms.TextBox
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.cboxOrdType = New System.Windows.Forms.ComboBox
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.btnRefreshList = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.pdFax = New System.Windows.Forms.PrintDialog
        Me.cmsItems.SuspendLayout()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcFactOrders.SuspendLayout()
        Me.tpOrderNo.SuspendLayout()
        Me.pOrderNo.SuspendLayout()
        Me.tpItems.SuspendLayout()
        Me.pSuppItems.SuspendLayout()
        Me.pAppls.SuspendLayout()
        Me.pSummary.SuspendLayout()
        Me.pItems.SuspendLayout()
        Me.pNotes.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tpCollated.SuspendLayout()
        Me.tcCollated.SuspendLayout()
        Me.tpCommercial.SuspendLayout()
        Me.pCommItems.SuspendLayout()
        Me.pProgress.SuspendLayout()
        Me.pCommSummary.SuspendLayout()
        Me.pCommOrds.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tpRetail.SuspendLayout()
        Me.pRetItems.SuspendLayout()
        Me.pRetOrds.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pRetSummary.SuspendLayout()
        Me.pFactOrders.SuspendLayout()
        Me.pList.SuspendLayout()
        Me.cmsOrders.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pOpts.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsItems
        '
        Me.cmsItems.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewItemNotesToolStripMenuItem})
        Me.cmsItems.Name = "cmsItems"
        Me.cmsItems.Size = New System.Drawing.Size(161, 26)
        '
        'ViewItemNotesToolStripMenuItem
        '
        Me.ViewItemNotesToolStripMenuItem.Name = "ViewItemNotesToolStripMenuItem"
        Me.ViewItemNotesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ViewItemNotesToolStripMenuItem.Text = "View Item Notes"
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
        Me.Label1.Text = "Purchase Order Collation"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 20)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(928, 4)
        Me.Splitter4.TabIndex = 29
        Me.Splitter4.TabStop = False
        '
        'pMain
        '
        Me.pMain.BackColor = System.Drawing.Color.Transparent
        Me.pMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pMain.Controls.Add(Me.tcFactOrders)
        Me.pMain.Controls.Add(Me.Splitter1)
        Me.pMain.Controls.Add(Me.pFactOrders)
        Me.pMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pMain.Location = New System.Drawing.Point(0, 24)
        Me.pMain.Name = "pMain"
        Me.pMain.Size = New System.Drawing.Size(928, 568)
        Me.pMain.TabIndex = 30
        '
        'tcFactOrders
        '
        Me.tcFactOrders.Controls.Add(Me.tpOrderNo)
        Me.tcFactOrders.Controls.Add(Me.tpItems)
        Me.tcFactOrders.Controls.Add(Me.tpCollated)
        Me.tcFactOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcFactOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcFactOrders.Location = New System.Drawing.Point(260, 0)
        Me.tcFactOrders.Name = "tcFactOrders"
        Me.tcFactOrders.SelectedIndex = 0
        Me.tcFactOrders.Size = New System.Drawing.Size(666, 566)
        Me.tcFactOrders.TabIndex = 1
        '
        'tpOrderNo
        '
        Me.tpOrderNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.tpOrderNo.Controls.Add(Me.pOrderNo)
        Me.tpOrderNo.Location = New System.Drawing.Point(4, 22)
        Me.tpOrderNo.Name = "tpOrderNo"
        Me.tpOrderNo.Size = New System.Drawing.Size(658, 540)
        Me.tpOrderNo.TabIndex = 0
        Me.tpOrderNo.Text = "Order No."
        Me.tpOrderNo.UseVisualStyleBackColor = True
        '
        'pOrderNo
        '
        Me.pOrderNo.BackColor = System.Drawing.Color.Transparent
        Me.pOrderNo.Controls.Add(Me.lblOutlet)
        Me.pOrderNo.Controls.Add(Me.txtNotes)
        Me.pOrderNo.Controls.Add(Me.txtDefCarc)
        Me.pOrderNo.Controls.Add(Me.Label12)
        Me.pOrderNo.Controls.Add(Me.Label19)
        Me.pOrderNo.Controls.Add(Me.lblOrderNo)
        Me.pOrderNo.Controls.Add(Me.txtShowroomAdd)
        Me.pOrderNo.Controls.Add(Me.txtActWkNo)
        Me.pOrderNo.Controls.Add(Me.txtActDelDate)
        Me.pOrderNo.Controls.Add(Me.txtLinkOrder)
        Me.pOrderNo.Controls.Add(Me.Label50)
        Me.pOrderNo.Controls.Add(Me.txtFOC2)
        Me.pOrderNo.Controls.Add(Me.Label63)
        Me.pOrderNo.Controls.Add(Me.txtFOC1)
        Me.pOrderNo.Controls.Add(Me.Label56)
        Me.pOrderNo.Controls.Add(Me.lblFont)
        Me.pOrderNo.Controls.Add(Me.txtDefRange)
        Me.pOrderNo.Controls.Add(Me.Label18)
        Me.pOrderNo.Controls.Add(Me.txtDelName)
        Me.pOrderNo.Controls.Add(Me.txtCustRef)
        Me.pOrderNo.Controls.Add(Me.Label17)
        Me.pOrderNo.Controls.Add(Me.txtOrdProgress)
        Me.pOrderNo.Controls.Add(Me.Label16)
        Me.pOrderNo.Controls.Add(Me.txtOrdStatus)
        Me.pOrderNo.Controls.Add(Me.Label15)
        Me.pOrderNo.Controls.Add(Me.txtOrdDate)
        Me.pOrderNo.Controls.Add(Me.Label14)
        Me.pOrderNo.Controls.Add(Me.txtDefHandle)
        Me.pOrderNo.Controls.Add(Me.Label13)
        Me.pOrderNo.Controls.Add(Me.Label11)
        Me.pOrderNo.Controls.Add(Me.Label10)
        Me.pOrderNo.Controls.Add(Me.txtTakenBy)
        Me.pOrderNo.Controls.Add(Me.Label8)
        Me.pOrderNo.Controls.Add(Me.txtContact)
        Me.pOrderNo.Controls.Add(Me.Label7)
        Me.pOrderNo.Controls.Add(Me.txtShowroomAccNo)
        Me.pOrderNo.Controls.Add(Me.Label6)
        Me.pOrderNo.Controls.Add(Me.txtShowroomNo)
        Me.pOrderNo.Controls.Add(Me.Label5)
        Me.pOrderNo.Controls.Add(Me.txtOrderLevels)
        Me.pOrderNo.Controls.Add(Me.Label3)
        Me.pOrderNo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOrderNo.Location = New System.Drawing.Point(0, 0)
        Me.pOrderNo.Name = "pOrderNo"
        Me.pOrderNo.Size = New System.Drawing.Size(658, 296)
        Me.pOrderNo.TabIndex = 0
        Me.pOrderNo.Visible = False
        '
        'lblOutlet
        '
        Me.lblOutlet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutlet.ForeColor = System.Drawing.Color.Navy
        Me.lblOutlet.Location = New System.Drawing.Point(288, 256)
        Me.lblOutlet.Name = "lblOutlet"
        Me.lblOutlet.Size = New System.Drawing.Size(72, 24)
        Me.lblOutlet.TabIndex = 329
        Me.lblOutlet.Text = "lblOutlet"
        Me.lblOutlet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOutlet.Visible = False
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(8, 216)
        Me.txtNotes.MaxLength = 10
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNotes.Size = New System.Drawing.Size(264, 64)
        Me.txtNotes.TabIndex = 147
        '
        'txtDefCarc
        '
        Me.txtDefCarc.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefCarc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefCarc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefCarc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefCarc.Location = New System.Drawing.Point(328, 208)
        Me.txtDefCarc.MaxLength = 10
        Me.txtDefCarc.Name = "txtDefCarc"
        Me.txtDefCarc.ReadOnly = True
        Me.txtDefCarc.Size = New System.Drawing.Size(192, 21)
        Me.txtDefCarc.TabIndex = 151
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(264, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 32)
        Me.Label12.TabIndex = 150
        Me.Label12.Text = "Default Carcass"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(8, 200)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(264, 16)
        Me.Label19.TabIndex = 164
        Me.Label19.Text = "Order Notes"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrderNo.ForeColor = System.Drawing.Color.Navy
        Me.lblOrderNo.Location = New System.Drawing.Point(8, 168)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(72, 24)
        Me.lblOrderNo.TabIndex = 328
        Me.lblOrderNo.Text = "lblOrderNo"
        Me.lblOrderNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblOrderNo.Visible = False
        '
        'txtShowroomAdd
        '
        Me.txtShowroomAdd.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomAdd.Location = New System.Drawing.Point(88, 128)
        Me.txtShowroomAdd.MaxLength = 10
        Me.txtShowroomAdd.Multiline = True
        Me.txtShowroomAdd.Name = "txtShowroomAdd"
        Me.txtShowroomAdd.ReadOnly = True
        Me.txtShowroomAdd.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtShowroomAdd.Size = New System.Drawing.Size(184, 72)
        Me.txtShowroomAdd.TabIndex = 132
        '
        'txtActWkNo
        '
        Me.txtActWkNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtActWkNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActWkNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActWkNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActWkNo.Location = New System.Drawing.Point(407, 112)
        Me.txtActWkNo.MaxLength = 10
        Me.txtActWkNo.Name = "txtActWkNo"
        Me.txtActWkNo.ReadOnly = True
        Me.txtActWkNo.Size = New System.Drawing.Size(25, 21)
        Me.txtActWkNo.TabIndex = 146
        Me.txtActWkNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtActDelDate
        '
        Me.txtActDelDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtActDelDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActDelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtActDelDate.Location = New System.Drawing.Point(328, 112)
        Me.txtActDelDate.MaxLength = 10
        Me.txtActDelDate.Name = "txtActDelDate"
        Me.txtActDelDate.ReadOnly = True
        Me.txtActDelDate.Size = New System.Drawing.Size(80, 21)
        Me.txtActDelDate.TabIndex = 144
        '
        'txtLinkOrder
        '
        Me.txtLinkOrder.BackColor = System.Drawing.Color.MistyRose
        Me.txtLinkOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLinkOrder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLinkOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtLinkOrder.Location = New System.Drawing.Point(512, 256)
        Me.txtLinkOrder.MaxLength = 10
        Me.txtLinkOrder.Name = "txtLinkOrder"
        Me.txtLinkOrder.ReadOnly = True
        Me.txtLinkOrder.Size = New System.Drawing.Size(112, 21)
        Me.txtLinkOrder.TabIndex = 186
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Navy
        Me.Label50.Location = New System.Drawing.Point(440, 256)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(72, 24)
        Me.Label50.TabIndex = 185
        Me.Label50.Text = "Link Order"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFOC2
        '
        Me.txtFOC2.BackColor = System.Drawing.Color.MistyRose
        Me.txtFOC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFOC2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFOC2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFOC2.Location = New System.Drawing.Point(512, 232)
        Me.txtFOC2.MaxLength = 10
        Me.txtFOC2.Name = "txtFOC2"
        Me.txtFOC2.ReadOnly = True
        Me.txtFOC2.Size = New System.Drawing.Size(136, 21)
        Me.txtFOC2.TabIndex = 184
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Navy
        Me.Label63.Location = New System.Drawing.Point(472, 232)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(40, 24)
        Me.Label63.TabIndex = 183
        Me.Label63.Text = "FOC 2"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFOC1
        '
        Me.txtFOC1.BackColor = System.Drawing.Color.MistyRose
        Me.txtFOC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFOC1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFOC1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtFOC1.Location = New System.Drawing.Point(328, 232)
        Me.txtFOC1.MaxLength = 10
        Me.txtFOC1.Name = "txtFOC1"
        Me.txtFOC1.ReadOnly = True
        Me.txtFOC1.Size = New System.Drawing.Size(136, 21)
        Me.txtFOC1.TabIndex = 182
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Navy
        Me.Label56.Location = New System.Drawing.Point(288, 232)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 24)
        Me.Label56.TabIndex = 181
        Me.Label56.Text = "FOC 1"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFont
        '
        Me.lblFont.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFont.ForeColor = System.Drawing.Color.Navy
        Me.lblFont.Location = New System.Drawing.Point(8, 144)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(56, 24)
        Me.lblFont.TabIndex = 165
        Me.lblFont.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefRange
        '
        Me.txtDefRange.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefRange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefRange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefRange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefRange.Location = New System.Drawing.Point(328, 176)
        Me.txtDefRange.MaxLength = 10
        Me.txtDefRange.Name = "txtDefRange"
        Me.txtDefRange.ReadOnly = True
        Me.txtDefRange.Size = New System.Drawing.Size(192, 21)
        Me.txtDefRange.TabIndex = 149
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(352, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 16)
        Me.Label18.TabIndex = 163
        Me.Label18.Text = "Delivery Name"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDelName
        '
        Me.txtDelName.BackColor = System.Drawing.Color.MistyRose
        Me.txtDelName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDelName.Location = New System.Drawing.Point(464, 32)
        Me.txtDelName.MaxLength = 10
        Me.txtDelName.Multiline = True
        Me.txtDelName.Name = "txtDelName"
        Me.txtDelName.ReadOnly = True
        Me.txtDelName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDelName.Size = New System.Drawing.Size(184, 88)
        Me.txtDelName.TabIndex = 162
        '
        'txtCustRef
        '
        Me.txtCustRef.BackColor = System.Drawing.Color.MistyRose
        Me.txtCustRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCustRef.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtCustRef.Location = New System.Drawing.Point(328, 56)
        Me.txtCustRef.MaxLength = 10
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.ReadOnly = True
        Me.txtCustRef.Size = New System.Drawing.Size(128, 21)
        Me.txtCustRef.TabIndex = 161
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(240, 56)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 24)
        Me.Label17.TabIndex = 160
        Me.Label17.Text = "Customer Ref"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdProgress
        '
        Me.txtOrdProgress.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdProgress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdProgress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdProgress.Location = New System.Drawing.Point(456, 152)
        Me.txtOrdProgress.MaxLength = 10
        Me.txtOrdProgress.Name = "txtOrdProgress"
        Me.txtOrdProgress.ReadOnly = True
        Me.txtOrdProgress.Size = New System.Drawing.Size(192, 21)
        Me.txtOrdProgress.TabIndex = 159
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(360, 152)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 24)
        Me.Label16.TabIndex = 158
        Me.Label16.Text = "Order Progress"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdStatus
        '
        Me.txtOrdStatus.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdStatus.Location = New System.Drawing.Point(456, 128)
        Me.txtOrdStatus.MaxLength = 10
        Me.txtOrdStatus.Name = "txtOrdStatus"
        Me.txtOrdStatus.ReadOnly = True
        Me.txtOrdStatus.Size = New System.Drawing.Size(192, 21)
        Me.txtOrdStatus.TabIndex = 157
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(360, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 24)
        Me.Label15.TabIndex = 156
        Me.Label15.Text = "Order Status"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrdDate
        '
        Me.txtOrdDate.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrdDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrdDate.Location = New System.Drawing.Point(328, 88)
        Me.txtOrdDate.MaxLength = 10
        Me.txtOrdDate.Name = "txtOrdDate"
        Me.txtOrdDate.ReadOnly = True
        Me.txtOrdDate.Size = New System.Drawing.Size(128, 21)
        Me.txtOrdDate.TabIndex = 155
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(288, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 32)
        Me.Label14.TabIndex = 154
        Me.Label14.Text = "Order Date"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefHandle
        '
        Me.txtDefHandle.BackColor = System.Drawing.Color.MistyRose
        Me.txtDefHandle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDefHandle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefHandle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDefHandle.Location = New System.Drawing.Point(576, 208)
        Me.txtDefHandle.MaxLength = 10
        Me.txtDefHandle.Name = "txtDefHandle"
        Me.txtDefHandle.ReadOnly = True
        Me.txtDefHandle.Size = New System.Drawing.Size(72, 21)
        Me.txtDefHandle.TabIndex = 153
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(520, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 32)
        Me.Label13.TabIndex = 152
        Me.Label13.Text = "Default Handle"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(272, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 32)
        Me.Label11.TabIndex = 148
        Me.Label11.Text = "Default Range"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(272, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 32)
        Me.Label10.TabIndex = 143
        Me.Label10.Text = "Del Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTakenBy
        '
        Me.txtTakenBy.BackColor = System.Drawing.Color.MistyRose
        Me.txtTakenBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTakenBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTakenBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTakenBy.Location = New System.Drawing.Point(88, 104)
        Me.txtTakenBy.MaxLength = 10
        Me.txtTakenBy.Name = "txtTakenBy"
        Me.txtTakenBy.ReadOnly = True
        Me.txtTakenBy.Size = New System.Drawing.Size(184, 21)
        Me.txtTakenBy.TabIndex = 140
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(8, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 24)
        Me.Label8.TabIndex = 139
        Me.Label8.Text = "Taken By"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtContact
        '
        Me.txtContact.BackColor = System.Drawing.Color.MistyRose
        Me.txtContact.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContact.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtContact.Location = New System.Drawing.Point(88, 80)
        Me.txtContact.MaxLength = 10
        Me.txtContact.Name = "txtContact"
        Me.txtContact.ReadOnly = True
        Me.txtContact.Size = New System.Drawing.Size(184, 21)
        Me.txtContact.TabIndex = 138
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(8, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 24)
        Me.Label7.TabIndex = 137
        Me.Label7.Text = "Contact"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShowroomAccNo
        '
        Me.txtShowroomAccNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomAccNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomAccNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomAccNo.Location = New System.Drawing.Point(88, 56)
        Me.txtShowroomAccNo.MaxLength = 10
        Me.txtShowroomAccNo.Name = "txtShowroomAccNo"
        Me.txtShowroomAccNo.ReadOnly = True
        Me.txtShowroomAccNo.Size = New System.Drawing.Size(136, 21)
        Me.txtShowroomAccNo.TabIndex = 136
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(16, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 24)
        Me.Label6.TabIndex = 135
        Me.Label6.Text = "Account No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShowroomNo
        '
        Me.txtShowroomNo.BackColor = System.Drawing.Color.MistyRose
        Me.txtShowroomNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtShowroomNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowroomNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtShowroomNo.Location = New System.Drawing.Point(88, 32)
        Me.txtShowroomNo.MaxLength = 10
        Me.txtShowroomNo.Name = "txtShowroomNo"
        Me.txtShowroomNo.ReadOnly = True
        Me.txtShowroomNo.Size = New System.Drawing.Size(136, 21)
        Me.txtShowroomNo.TabIndex = 134
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 24)
        Me.Label5.TabIndex = 133
        Me.Label5.Text = "Customer No"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrderLevels
        '
        Me.txtOrderLevels.BackColor = System.Drawing.Color.MistyRose
        Me.txtOrderLevels.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderLevels.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderLevels.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOrderLevels.Location = New System.Drawing.Point(88, 8)
        Me.txtOrderLevels.MaxLength = 10
        Me.txtOrderLevels.Name = "txtOrderLevels"
        Me.txtOrderLevels.ReadOnly = True
        Me.txtOrderLevels.Size = New System.Drawing.Size(560, 21)
        Me.txtOrderLevels.TabIndex = 129
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 24)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Order Levels"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tpItems
        '
        Me.tpItems.Controls.Add(Me.pSuppItems)
        Me.tpItems.Controls.Add(Me.Splitter2)
        Me.tpItems.Controls.Add(Me.pSummary)
        Me.tpItems.Controls.Add(Me.Splitter6)
        Me.tpItems.Controls.Add(Me.pItems)
        Me.tpItems.Location = New System.Drawing.Point(4, 22)
        Me.tpItems.Name = "tpItems"
        Me.tpItems.Size = New System.Drawing.Size(658, 540)
        Me.tpItems.TabIndex = 1
        Me.tpItems.Text = "Items"
        Me.tpItems.UseVisualStyleBackColor = True
        '
        'pSuppItems
        '
        Me.pSuppItems.Controls.Add(Me.pAppls)
        Me.pSuppItems.Controls.Add(Me.lviewSuppItems)
        Me.pSuppItems.Controls.Add(Me.Label20)
        Me.pSuppItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSuppItems.Location = New System.Drawing.Point(0, 148)
        Me.pSuppItems.Name = "pSuppItems"
        Me.pSuppItems.Size = New System.Drawing.Size(658, 288)
        Me.pSuppItems.TabIndex = 4
        '
        'pAppls
        '
        Me.pAppls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pAppls.Controls.Add(Me.lvAppls)
        Me.pAppls.Controls.Add(Me.Label23)
        Me.pAppls.Controls.Add(Me.btnCloseAppls)
        Me.pAppls.Location = New System.Drawing.Point(200, 52)
        Me.pAppls.Name = "pAppls"
        Me.pAppls.Size = New System.Drawing.Size(336, 156)
        Me.pAppls.TabIndex = 340
        Me.pAppls.Visible = False
        '
        'lvAppls
        '
        Me.lvAppls.BackColor = System.Drawing.Color.MistyRose
        Me.lvAppls.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvAppls.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader98, Me.ColumnHeader99, Me.ColumnHeader100, Me.ColumnHeader101})
        Me.lvAppls.ContextMenuStrip = Me.cmsItems
        Me.lvAppls.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAppls.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvAppls.FullRowSelect = True
        Me.lvAppls.GridLines = True
        Me.lvAppls.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvAppls.HideSelection = False
        Me.lvAppls.Location = New System.Drawing.Point(0, 16)
        Me.lvAppls.MultiSelect = False
        Me.lvAppls.Name = "lvAppls"
        Me.lvAppls.Size = New System.Drawing.Size(336, 96)
        Me.lvAppls.TabIndex = 260
        Me.lvAppls.TabStop = False
        Me.lvAppls.UseCompatibleStateImageBehavior = False
        Me.lvAppls.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader98
        '
        Me.ColumnHeader98.Text = "Our Code"
        Me.ColumnHeader98.Width = 70
        '
        'ColumnHeader99
        '
        Me.ColumnHeader99.Text = "Desc"
        Me.ColumnHeader99.Width = 100
        '
        'ColumnHeader100
        '
        Me.ColumnHeader100.Text = "Supp Code"
        Me.ColumnHeader100.Width = 80
        '
        'ColumnHeader101
        '
        Me.ColumnHeader101.Text = "Desc"
        Me.ColumnHeader101.Width = 100
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(0, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(334, 16)
        Me.Label23.TabIndex = 259
        Me.Label23.Text = "Appliances/Sink/Taps for Order"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCloseAppls
        '
        Me.btnCloseAppls.BackColor = System.Drawing.Color.White
        Me.btnCloseAppls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseAppls.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseAppls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseAppls.ImageList = Me.ilSmall
        Me.btnCloseAppls.Location = New System.Drawing.Point(144, 120)
        Me.btnCloseAppls.Name = "btnCloseAppls"
        Me.btnCloseAppls.Size = New System.Drawing.Size(80, 24)
        Me.btnCloseAppls.TabIndex = 258
        Me.btnCloseAppls.TabStop = False
        Me.btnCloseAppls.Text = "Close"
        Me.btnCloseAppls.UseVisualStyleBackColor = False
        '
        'ilSmall
        '
        Me.ilSmall.ImageStream = CType(resources.GetObject("ilSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.ilSmall.Images.SetKeyName(0, "Refresh.bmp")
        Me.ilSmall.Images.SetKeyName(1, "barcode.ico")
        '
        'lviewSuppItems
        '
        Me.lviewSuppItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewSuppItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewSuppItems.CheckBoxes = True
        Me.lviewSuppItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader15, Me.ColumnHeader17, Me.ColumnHeader22, Me.ColumnHeader78, Me.ColumnHeader81, Me.ColumnHeader86, Me.ColumnHeader89, Me.ColumnHeader90})
        Me.lviewSuppItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewSuppItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewSuppItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewSuppItems.FullRowSelect = True
        Me.lviewSuppItems.GridLines = True
        Me.lviewSuppItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewSuppItems.HideSelection = False
        Me.lviewSuppItems.Location = New System.Drawing.Point(0, 16)
        Me.lviewSuppItems.MultiSelect = False
        Me.lviewSuppItems.Name = "lviewSuppItems"
        Me.lviewSuppItems.Size = New System.Drawing.Size(658, 272)
        Me.lviewSuppItems.TabIndex = 146
        Me.lviewSuppItems.TabStop = False
        Me.lviewSuppItems.UseCompatibleStateImageBehavior = False
        Me.lviewSuppItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Qty"
        Me.ColumnHeader1.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Item Code"
        Me.ColumnHeader2.Width = 90
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Description"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 4
        Me.ColumnHeader4.Text = "Code"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 5
        Me.ColumnHeader5.Text = "Name"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.DisplayIndex = 6
        Me.ColumnHeader6.Text = "Lead Time"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.DisplayIndex = 7
        Me.ColumnHeader7.Text = "Ret Cost £"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 65
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.DisplayIndex = 8
        Me.ColumnHeader8.Text = "Comm Cost £"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.DisplayIndex = 9
        Me.ColumnHeader9.Text = "Total Ex VAT £"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader9.Width = 90
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.DisplayIndex = 10
        Me.ColumnHeader15.Text = "VAT £"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.DisplayIndex = 11
        Me.ColumnHeader17.Text = "Total £"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.DisplayIndex = 12
        Me.ColumnHeader22.Text = "SUPPID"
        Me.ColumnHeader22.Width = 0
        '
        'ColumnHeader78
        '
        Me.ColumnHeader78.DisplayIndex = 13
        Me.ColumnHeader78.Text = "P.O. No"
        Me.ColumnHeader78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader81
        '
        Me.ColumnHeader81.DisplayIndex = 3
        Me.ColumnHeader81.Text = "Our Code"
        '
        'ColumnHeader86
        '
        Me.ColumnHeader86.Text = "ITEMID"
        Me.ColumnHeader86.Width = 0
        '
        'ColumnHeader89
        '
        Me.ColumnHeader89.Text = "RANGEID"
        Me.ColumnHeader89.Width = 0
        '
        'ColumnHeader90
        '
        Me.ColumnHeader90.Text = "STOCKID"
        Me.ColumnHeader90.Width = 0
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(658, 16)
        Me.Label20.TabIndex = 333
        Me.Label20.Text = "Supplier Items for Order"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 436)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(658, 4)
        Me.Splitter2.TabIndex = 336
        Me.Splitter2.TabStop = False
        '
        'pSummary
        '
        Me.pSummary.Controls.Add(Me.lviewSummary)
        Me.pSummary.Controls.Add(Me.Label9)
        Me.pSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pSummary.Location = New System.Drawing.Point(0, 440)
        Me.pSummary.Name = "pSummary"
        Me.pSummary.Size = New System.Drawing.Size(658, 100)
        Me.pSummary.TabIndex = 147
        '
        'lviewSummary
        '
        Me.lviewSummary.BackColor = System.Drawing.Color.MistyRose
        Me.lviewSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewSummary.CheckBoxes = True
        Me.lviewSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader23, Me.ColumnHeader95})
        Me.lviewSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewSummary.ForeColor = System.Drawing.Color.White
        Me.lviewSummary.FullRowSelect = True
        Me.lviewSummary.GridLines = True
        Me.lviewSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewSummary.HideSelection = False
        Me.lviewSummary.Location = New System.Drawing.Point(0, 16)
        Me.lviewSummary.MultiSelect = False
        Me.lviewSummary.Name = "lviewSummary"
        Me.lviewSummary.Size = New System.Drawing.Size(658, 84)
        Me.lviewSummary.TabIndex = 333
        Me.lviewSummary.TabStop = False
        Me.lviewSummary.UseCompatibleStateImageBehavior = False
        Me.lviewSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Supplier Name"
        Me.ColumnHeader16.Width = 120
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Qty"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Total Ex VAT £"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 85
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "VAT £"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Total £"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader21.Width = 70
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = ""
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Total Qty"
        Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Total Ex VAT£"
        Me.ColumnHeader14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader14.Width = 80
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "VAT £"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Total £"
        Me.ColumnHeader19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader19.Width = 70
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "SUPPID"
        Me.ColumnHeader23.Width = 0
        '
        'ColumnHeader95
        '
        Me.ColumnHeader95.Text = "Min Spend Message"
        Me.ColumnHeader95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader95.Width = 120
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(658, 16)
        Me.Label9.TabIndex = 332
        Me.Label9.Text = "Order Summary"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter6
        '
        Me.Splitter6.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter6.Location = New System.Drawing.Point(0, 144)
        Me.Splitter6.Name = "Splitter6"
        Me.Splitter6.Size = New System.Drawing.Size(658, 4)
        Me.Splitter6.TabIndex = 6
        Me.Splitter6.TabStop = False
        '
        'pItems
        '
        Me.pItems.Controls.Add(Me.pNotes)
        Me.pItems.Controls.Add(Me.lviewItems)
        Me.pItems.Controls.Add(Me.Panel1)
        Me.pItems.Controls.Add(Me.Label22)
        Me.pItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.pItems.Location = New System.Drawing.Point(0, 0)
        Me.pItems.Name = "pItems"
        Me.pItems.Size = New System.Drawing.Size(658, 144)
        Me.pItems.TabIndex = 5
        '
        'pNotes
        '
        Me.pNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pNotes.Controls.Add(Me.lblItemNotes)
        Me.pNotes.Controls.Add(Me.btCloseNotes)
        Me.pNotes.Controls.Add(Me.txtItemNotes)
        Me.pNotes.Location = New System.Drawing.Point(297, 33)
        Me.pNotes.Name = "pNotes"
        Me.pNotes.Size = New System.Drawing.Size(272, 106)
        Me.pNotes.TabIndex = 150
        Me.pNotes.Visible = False
        '
        'lblItemNotes
        '
        Me.lblItemNotes.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblItemNotes.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblItemNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemNotes.ForeColor = System.Drawing.Color.Navy
        Me.lblItemNotes.Location = New System.Drawing.Point(0, 0)
        Me.lblItemNotes.Name = "lblItemNotes"
        Me.lblItemNotes.Size = New System.Drawing.Size(270, 16)
        Me.lblItemNotes.TabIndex = 259
        Me.lblItemNotes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btCloseNotes
        '
        Me.btCloseNotes.BackColor = System.Drawing.Color.White
        Me.btCloseNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCloseNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCloseNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btCloseNotes.ImageList = Me.ilSmall
        Me.btCloseNotes.Location = New System.Drawing.Point(96, 72)
        Me.btCloseNotes.Name = "btCloseNotes"
        Me.btCloseNotes.Size = New System.Drawing.Size(80, 24)
        Me.btCloseNotes.TabIndex = 258
        Me.btCloseNotes.TabStop = False
        Me.btCloseNotes.Text = "Close"
        Me.btCloseNotes.UseVisualStyleBackColor = False
        '
        'txtItemNotes
        '
        Me.txtItemNotes.BackColor = System.Drawing.Color.MistyRose
        Me.txtItemNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtItemNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtItemNotes.Location = New System.Drawing.Point(0, 16)
        Me.txtItemNotes.MaxLength = 10
        Me.txtItemNotes.Multiline = True
        Me.txtItemNotes.Name = "txtItemNotes"
        Me.txtItemNotes.ReadOnly = True
        Me.txtItemNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtItemNotes.Size = New System.Drawing.Size(272, 48)
        Me.txtItemNotes.TabIndex = 148
        '
        'lviewItems
        '
        Me.lviewItems.BackColor = System.Drawing.Color.MistyRose
        Me.lviewItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Qty, Me.Code, Me.Description, Me.StockID, Me.SYSID, Me.RANGEID})
        Me.lviewItems.ContextMenuStrip = Me.cmsItems
        Me.lviewItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lviewItems.FullRowSelect = True
        Me.lviewItems.GridLines = True
        Me.lviewItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewItems.HideSelection = False
        Me.lviewItems.Location = New System.Drawing.Point(0, 16)
        Me.lviewItems.MultiSelect = False
        Me.lviewItems.Name = "lviewItems"
        Me.lviewItems.Size = New System.Drawing.Size(520, 128)
        Me.lviewItems.TabIndex = 145
        Me.lviewItems.TabStop = False
        Me.lviewItems.UseCompatibleStateImageBehavior = False
        Me.lviewItems.View = System.Windows.Forms.View.Details
        '
        'Qty
        '
        Me.Qty.Text = "Qty"
        Me.Qty.Width = 50
        '
        'Code
        '
        Me.Code.Text = "Code"
        Me.Code.Width = 100
        '
        'Description
        '
        Me.Description.Text = "Description"
        Me.Description.Width = 250
        '
        'StockID
        '
        Me.StockID.Text = "StockID"
        Me.StockID.Width = 0
        '
        'SYSID
        '
        Me.SYSID.Text = "SYSID"
        Me.SYSID.Width = 0
        '
        'RANGEID
        '
        Me.RANGEID.Text = "RANGEID"
        Me.RANGEID.Width = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtpItemDelDate)
        Me.Panel1.Controls.Add(Me.chkItemDelDate)
        Me.Panel1.Controls.Add(Me.btnShowAppl)
        Me.Panel1.Controls.Add(Me.btGeneratePO)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(520, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(138, 128)
        Me.Panel1.TabIndex = 339
        '
        'dtpItemDelDate
        '
        Me.dtpItemDelDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpItemDelDate.Enabled = False
        Me.dtpItemDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpItemDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpItemDelDate.Location = New System.Drawing.Point(24, 56)
        Me.dtpItemDelDate.Name = "dtpItemDelDate"
        Me.dtpItemDelDate.Size = New System.Drawing.Size(97, 21)
        Me.dtpItemDelDate.TabIndex = 261
        '
        'chkItemDelDate
        '
        Me.chkItemDelDate.AutoSize = True
        Me.chkItemDelDate.BackColor = System.Drawing.Color.Transparent
        Me.chkItemDelDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkItemDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItemDelDate.ForeColor = System.Drawing.Color.Navy
        Me.chkItemDelDate.Location = New System.Drawing.Point(8, 40)
        Me.chkItemDelDate.Name = "chkItemDelDate"
        Me.chkItemDelDate.Size = New System.Drawing.Size(124, 17)
        Me.chkItemDelDate.TabIndex = 262
        Me.chkItemDelDate.Text = "Request Del Date"
        Me.chkItemDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkItemDelDate.UseVisualStyleBackColor = False
        '
        'btnShowAppl
        '
        Me.btnShowAppl.BackColor = System.Drawing.Color.White
        Me.btnShowAppl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowAppl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAppl.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowAppl.ImageList = Me.ilSmall
        Me.btnShowAppl.Location = New System.Drawing.Point(8, 8)
        Me.btnShowAppl.Name = "btnShowAppl"
        Me.btnShowAppl.Size = New System.Drawing.Size(120, 24)
        Me.btnShowAppl.TabIndex = 260
        Me.btnShowAppl.TabStop = False
        Me.btnShowAppl.Text = "Show Appliances"
        Me.btnShowAppl.UseVisualStyleBackColor = False
        '
        'btGeneratePO
        '
        Me.btGeneratePO.BackColor = System.Drawing.Color.White
        Me.btGeneratePO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btGeneratePO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGeneratePO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGeneratePO.ImageList = Me.ilSmall
        Me.btGeneratePO.Location = New System.Drawing.Point(8, 80)
        Me.btGeneratePO.Name = "btGeneratePO"
        Me.btGeneratePO.Size = New System.Drawing.Size(120, 40)
        Me.btGeneratePO.TabIndex = 259
        Me.btGeneratePO.TabStop = False
        Me.btGeneratePO.Text = "No Items to Buy"
        Me.btGeneratePO.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(658, 16)
        Me.Label22.TabIndex = 338
        Me.Label22.Text = "Items for Order"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpCollated
        '
        Me.tpCollated.BackColor = System.Drawing.Color.Transparent
        Me.tpCollated.Controls.Add(Me.tcCollated)
        Me.tpCollated.Location = New System.Drawing.Point(4, 22)
        Me.tpCollated.Name = "tpCollated"
        Me.tpCollated.Size = New System.Drawing.Size(658, 540)
        Me.tpCollated.TabIndex = 2
        Me.tpCollated.Text = "Collated Orders"
        Me.tpCollated.UseVisualStyleBackColor = True
        '
        'tcCollated
        '
        Me.tcCollated.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tcCollated.Controls.Add(Me.tpCommercial)
        Me.tcCollated.Controls.Add(Me.tpRetail)
        Me.tcCollated.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcCollated.Location = New System.Drawing.Point(0, 0)
        Me.tcCollated.Multiline = True
        Me.tcCollated.Name = "tcCollated"
        Me.tcCollated.SelectedIndex = 0
        Me.tcCollated.Size = New System.Drawing.Size(658, 540)
        Me.tcCollated.TabIndex = 338
        '
        'tpCommercial
        '
        Me.tpCommercial.BackColor = System.Drawing.SystemColors.Control
        Me.tpCommercial.Controls.Add(Me.pCommItems)
        Me.tpCommercial.Controls.Add(Me.Splitter8)
        Me.tpCommercial.Controls.Add(Me.pCommSummary)
        Me.tpCommercial.Controls.Add(Me.Splitter7)
        Me.tpCommercial.Controls.Add(Me.pCommOrds)
        Me.tpCommercial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tpCommercial.Location = New System.Drawing.Point(4, 25)
        Me.tpCommercial.Name = "tpCommercial"
        Me.tpCommercial.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCommercial.Size = New System.Drawing.Size(650, 511)
        Me.tpCommercial.TabIndex = 0
        Me.tpCommercial.Text = "Commercial"
        Me.tpCommercial.UseVisualStyleBackColor = True
        '
        'pCommItems
        '
        Me.pCommItems.Controls.Add(Me.pProgress)
        Me.pCommItems.Controls.Add(Me.lviewCommItems)
        Me.pCommItems.Controls.Add(Me.Label25)
        Me.pCommItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCommItems.Location = New System.Drawing.Point(3, 116)
        Me.pCommItems.Name = "pCommItems"
        Me.pCommItems.Size = New System.Drawing.Size(644, 288)
        Me.pCommItems.TabIndex = 8
        '
        'pProgress
        '
        Me.pProgress.Controls.Add(Me.lblProgHead)
        Me.pProgress.Controls.Add(Me.pb1)
        Me.pProgress.Location = New System.Drawing.Point(182, 104)
        Me.pProgress.Name = "pProgress"
        Me.pProgress.Size = New System.Drawing.Size(280, 48)
        Me.pProgress.TabIndex = 335
        Me.pProgress.Visible = False
        '
        'lblProgHead
        '
        Me.lblProgHead.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblProgHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblProgHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgHead.ForeColor = System.Drawing.Color.Navy
        Me.lblProgHead.Location = New System.Drawing.Point(0, 0)
        Me.lblProgHead.Name = "lblProgHead"
        Me.lblProgHead.Size = New System.Drawing.Size(280, 16)
        Me.lblProgHead.TabIndex = 334
        Me.lblProgHead.Text = "Collating Commercial Orders..."
        Me.lblProgHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(8, 16)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(264, 24)
        Me.pb1.TabIndex = 0
        '
        'lviewCommItems
        '
        Me.lviewCommItems.BackColor = System.Drawing.Color.Azure
        Me.lviewCommItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewCommItems.CheckBoxes = True
        Me.lviewCommItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader84, Me.ColumnHeader82, Me.ColumnHeader87, Me.ColumnHeader91, Me.ColumnHeader92})
        Me.lviewCommItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewCommItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewCommItems.ForeColor = System.Drawing.Color.Black
        Me.lviewCommItems.FullRowSelect = True
        Me.lviewCommItems.GridLines = True
        Me.lviewCommItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewCommItems.HideSelection = False
        Me.lviewCommItems.Location = New System.Drawing.Point(0, 16)
        Me.lviewCommItems.MultiSelect = False
        Me.lviewCommItems.Name = "lviewCommItems"
        Me.lviewCommItems.Size = New System.Drawing.Size(644, 272)
        Me.lviewCommItems.TabIndex = 146
        Me.lviewCommItems.TabStop = False
        Me.lviewCommItems.UseCompatibleStateImageBehavior = False
        Me.lviewCommItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Qty"
        Me.ColumnHeader30.Width = 50
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Item Code"
        Me.ColumnHeader31.Width = 90
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Description"
        Me.ColumnHeader32.Width = 120
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "Code"
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Name"
        Me.ColumnHeader34.Width = 100
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Lead Time"
        Me.ColumnHeader35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Ret Cost £"
        Me.ColumnHeader36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader36.Width = 65
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Comm Cost £"
        Me.ColumnHeader37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader37.Width = 80
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Total Ex VAT £"
        Me.ColumnHeader38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader38.Width = 90
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "VAT £"
        Me.ColumnHeader39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "Total £"
        Me.ColumnHeader40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "SUPPID"
        Me.ColumnHeader41.Width = 0
        '
        'ColumnHeader84
        '
        Me.ColumnHeader84.Text = "PO No"
        Me.ColumnHeader84.Width = 0
        '
        'ColumnHeader82
        '
        Me.ColumnHeader82.Text = "Our Code"
        '
        'ColumnHeader87
        '
        Me.ColumnHeader87.Text = "ITEMID"
        Me.ColumnHeader87.Width = 0
        '
        'ColumnHeader91
        '
        Me.ColumnHeader91.Text = "RANGEID"
        Me.ColumnHeader91.Width = 0
        '
        'ColumnHeader92
        '
        Me.ColumnHeader92.Text = "STOCKID"
        Me.ColumnHeader92.Width = 0
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(644, 16)
        Me.Label25.TabIndex = 333
        Me.Label25.Text = "Supplier Items for Orders"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter8
        '
        Me.Splitter8.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter8.Location = New System.Drawing.Point(3, 404)
        Me.Splitter8.Name = "Splitter8"
        Me.Splitter8.Size = New System.Drawing.Size(644, 4)
        Me.Splitter8.TabIndex = 337
        Me.Splitter8.TabStop = False
        '
        'pCommSummary
        '
        Me.pCommSummary.Controls.Add(Me.lviewCommSummary)
        Me.pCommSummary.Controls.Add(Me.Label26)
        Me.pCommSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pCommSummary.Location = New System.Drawing.Point(3, 408)
        Me.pCommSummary.Name = "pCommSummary"
        Me.pCommSummary.Size = New System.Drawing.Size(644, 100)
        Me.pCommSummary.TabIndex = 338
        '
        'lviewCommSummary
        '
        Me.lviewCommSummary.BackColor = System.Drawing.Color.Azure
        Me.lviewCommSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewCommSummary.CheckBoxes = True
        Me.lviewCommSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader96})
        Me.lviewCommSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewCommSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewCommSummary.ForeColor = System.Drawing.Color.White
        Me.lviewCommSummary.FullRowSelect = True
        Me.lviewCommSummary.GridLines = True
        Me.lviewCommSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewCommSummary.HideSelection = False
        Me.lviewCommSummary.Location = New System.Drawing.Point(0, 16)
        Me.lviewCommSummary.MultiSelect = False
        Me.lviewCommSummary.Name = "lviewCommSummary"
        Me.lviewCommSummary.Size = New System.Drawing.Size(644, 84)
        Me.lviewCommSummary.TabIndex = 333
        Me.lviewCommSummary.TabStop = False
        Me.lviewCommSummary.UseCompatibleStateImageBehavior = False
        Me.lviewCommSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "Supplier Name"
        Me.ColumnHeader42.Width = 120
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "Qty"
        Me.ColumnHeader43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "Total Ex VAT £"
        Me.ColumnHeader44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader44.Width = 85
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "VAT £"
        Me.ColumnHeader45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "Total £"
        Me.ColumnHeader46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader46.Width = 70
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = ""
        Me.ColumnHeader47.Width = 30
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "Total Qty"
        Me.ColumnHeader48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "Total Ex VAT£"
        Me.ColumnHeader49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader49.Width = 80
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "VAT £"
        Me.ColumnHeader50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "Total £"
        Me.ColumnHeader51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader51.Width = 70
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = "SUPPID"
        Me.ColumnHeader52.Width = 0
        '
        'ColumnHeader96
        '
        Me.ColumnHeader96.Text = "Min Spend Message"
        Me.ColumnHeader96.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader96.Width = 120
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(644, 16)
        Me.Label26.TabIndex = 332
        Me.Label26.Text = "Commercial Order Summary"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter7
        '
        Me.Splitter7.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter7.Location = New System.Drawing.Point(3, 112)
        Me.Splitter7.Name = "Splitter7"
        Me.Splitter7.Size = New System.Drawing.Size(644, 4)
        Me.Splitter7.TabIndex = 7
        Me.Splitter7.TabStop = False
        '
        'pCommOrds
        '
        Me.pCommOrds.Controls.Add(Me.lviewCommOrds)
        Me.pCommOrds.Controls.Add(Me.Panel3)
        Me.pCommOrds.Controls.Add(Me.lblCommHead)
        Me.pCommOrds.Dock = System.Windows.Forms.DockStyle.Top
        Me.pCommOrds.Location = New System.Drawing.Point(3, 3)
        Me.pCommOrds.Name = "pCommOrds"
        Me.pCommOrds.Size = New System.Drawing.Size(644, 109)
        Me.pCommOrds.TabIndex = 6
        '
        'lviewCommOrds
        '
        Me.lviewCommOrds.BackColor = System.Drawing.Color.Azure
        Me.lviewCommOrds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewCommOrds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader80})
        Me.lviewCommOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewCommOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewCommOrds.ForeColor = System.Drawing.Color.Black
        Me.lviewCommOrds.FullRowSelect = True
        Me.lviewCommOrds.GridLines = True
        Me.lviewCommOrds.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewCommOrds.HideSelection = False
        Me.lviewCommOrds.Location = New System.Drawing.Point(0, 16)
        Me.lviewCommOrds.MultiSelect = False
        Me.lviewCommOrds.Name = "lviewCommOrds"
        Me.lviewCommOrds.Size = New System.Drawing.Size(506, 93)
        Me.lviewCommOrds.TabIndex = 145
        Me.lviewCommOrds.TabStop = False
        Me.lviewCommOrds.UseCompatibleStateImageBehavior = False
        Me.lviewCommOrds.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Order No"
        Me.ColumnHeader24.Width = 90
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Del Date"
        Me.ColumnHeader25.Width = 80
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Customer"
        Me.ColumnHeader26.Width = 100
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Outlet"
        Me.ColumnHeader27.Width = 100
        '
        'ColumnHeader80
        '
        Me.ColumnHeader80.Text = "P.O. No's"
        Me.ColumnHeader80.Width = 100
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.dtpComDeldate)
        Me.Panel3.Controls.Add(Me.chkComDelDate)
        Me.Panel3.Controls.Add(Me.btnGenerateCommercial)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(506, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(138, 93)
        Me.Panel3.TabIndex = 339
        '
        'dtpComDeldate
        '
        Me.dtpComDeldate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpComDeldate.Enabled = False
        Me.dtpComDeldate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpComDeldate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpComDeldate.Location = New System.Drawing.Point(24, 24)
        Me.dtpComDeldate.Name = "dtpComDeldate"
        Me.dtpComDeldate.Size = New System.Drawing.Size(97, 21)
        Me.dtpComDeldate.TabIndex = 263
        '
        'chkComDelDate
        '
        Me.chkComDelDate.AutoSize = True
        Me.chkComDelDate.BackColor = System.Drawing.Color.Transparent
        Me.chkComDelDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkComDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComDelDate.ForeColor = System.Drawing.Color.Navy
        Me.chkComDelDate.Location = New System.Drawing.Point(8, 8)
        Me.chkComDelDate.Name = "chkComDelDate"
        Me.chkComDelDate.Size = New System.Drawing.Size(124, 17)
        Me.chkComDelDate.TabIndex = 264
        Me.chkComDelDate.Text = "Request Del Date"
        Me.chkComDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkComDelDate.UseVisualStyleBackColor = False
        '
        'btnGenerateCommercial
        '
        Me.btnGenerateCommercial.BackColor = System.Drawing.Color.White
        Me.btnGenerateCommercial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateCommercial.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerateCommercial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerateCommercial.ImageList = Me.ilSmall
        Me.btnGenerateCommercial.Location = New System.Drawing.Point(8, 48)
        Me.btnGenerateCommercial.Name = "btnGenerateCommercial"
        Me.btnGenerateCommercial.Size = New System.Drawing.Size(120, 40)
        Me.btnGenerateCommercial.TabIndex = 260
        Me.btnGenerateCommercial.TabStop = False
        Me.btnGenerateCommercial.Text = "No Items to Buy"
        Me.btnGenerateCommercial.UseVisualStyleBackColor = False
        '
        'lblCommHead
        '
        Me.lblCommHead.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblCommHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCommHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommHead.ForeColor = System.Drawing.Color.Navy
        Me.lblCommHead.Location = New System.Drawing.Point(0, 0)
        Me.lblCommHead.Name = "lblCommHead"
        Me.lblCommHead.Size = New System.Drawing.Size(644, 16)
        Me.lblCommHead.TabIndex = 338
        Me.lblCommHead.Text = "Commercial Orders (0)"
        Me.lblCommHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tpRetail
        '
        Me.tpRetail.Controls.Add(Me.pRetItems)
        Me.tpRetail.Controls.Add(Me.Splitter10)
        Me.tpRetail.Controls.Add(Me.Splitter9)
        Me.tpRetail.Controls.Add(Me.pRetOrds)
        Me.tpRetail.Controls.Add(Me.pRetSummary)
        Me.tpRetail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tpRetail.Location = New System.Drawing.Point(4, 25)
        Me.tpRetail.Name = "tpRetail"
        Me.tpRetail.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRetail.Size = New System.Drawing.Size(650, 511)
        Me.tpRetail.TabIndex = 1
        Me.tpRetail.Text = "Retail"
        Me.tpRetail.UseVisualStyleBackColor = True
        '
        'pRetItems
        '
        Me.pRetItems.Controls.Add(Me.lviewRetItems)
        Me.pRetItems.Controls.Add(Me.Label28)
        Me.pRetItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pRetItems.Location = New System.Drawing.Point(3, 116)
        Me.pRetItems.Name = "pRetItems"
        Me.pRetItems.Size = New System.Drawing.Size(644, 288)
        Me.pRetItems.TabIndex = 9
        '
        'lviewRetItems
        '
        Me.lviewRetItems.BackColor = System.Drawing.Color.Cornsilk
        Me.lviewRetItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewRetItems.CheckBoxes = True
        Me.lviewRetItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader55, Me.ColumnHeader56, Me.ColumnHeader57, Me.ColumnHeader58, Me.ColumnHeader59, Me.ColumnHeader60, Me.ColumnHeader61, Me.ColumnHeader62, Me.ColumnHeader63, Me.ColumnHeader64, Me.ColumnHeader65, Me.ColumnHeader66, Me.ColumnHeader85, Me.ColumnHeader83, Me.ColumnHeader88, Me.ColumnHeader93, Me.ColumnHeader94})
        Me.lviewRetItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewRetItems.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewRetItems.ForeColor = System.Drawing.Color.Black
        Me.lviewRetItems.FullRowSelect = True
        Me.lviewRetItems.GridLines = True
        Me.lviewRetItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewRetItems.HideSelection = False
        Me.lviewRetItems.Location = New System.Drawing.Point(0, 16)
        Me.lviewRetItems.MultiSelect = False
        Me.lviewRetItems.Name = "lviewRetItems"
        Me.lviewRetItems.Size = New System.Drawing.Size(644, 272)
        Me.lviewRetItems.TabIndex = 146
        Me.lviewRetItems.TabStop = False
        Me.lviewRetItems.UseCompatibleStateImageBehavior = False
        Me.lviewRetItems.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "Qty"
        Me.ColumnHeader55.Width = 50
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "Item Code"
        Me.ColumnHeader56.Width = 90
        '
        'ColumnHeader57
        '
        Me.ColumnHeader57.Text = "Description"
        Me.ColumnHeader57.Width = 120
        '
        'ColumnHeader58
        '
        Me.ColumnHeader58.Text = "Code"
        '
        'ColumnHeader59
        '
        Me.ColumnHeader59.Text = "Name"
        Me.ColumnHeader59.Width = 100
        '
        'ColumnHeader60
        '
        Me.ColumnHeader60.Text = "Lead Time"
        Me.ColumnHeader60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader61
        '
        Me.ColumnHeader61.Text = "Ret Cost £"
        Me.ColumnHeader61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader61.Width = 65
        '
        'ColumnHeader62
        '
        Me.ColumnHeader62.Text = "Comm Cost £"
        Me.ColumnHeader62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader62.Width = 80
        '
        'ColumnHeader63
        '
        Me.ColumnHeader63.Text = "Total Ex VAT £"
        Me.ColumnHeader63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader63.Width = 90
        '
        'ColumnHeader64
        '
        Me.ColumnHeader64.Text = "VAT £"
        Me.ColumnHeader64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader65
        '
        Me.ColumnHeader65.Text = "Total £"
        Me.ColumnHeader65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader66
        '
        Me.ColumnHeader66.Text = "SUPPID"
        Me.ColumnHeader66.Width = 0
        '
        'ColumnHeader85
        '
        Me.ColumnHeader85.Text = "Po No"
        Me.ColumnHeader85.Width = 0
        '
        'ColumnHeader83
        '
        Me.ColumnHeader83.Text = "Our Code"
        '
        'ColumnHeader88
        '
        Me.ColumnHeader88.Text = "ITEMID"
        Me.ColumnHeader88.Width = 0
        '
        'ColumnHeader93
        '
        Me.ColumnHeader93.Text = "RANGEID"
        Me.ColumnHeader93.Width = 0
        '
        'ColumnHeader94
        '
        Me.ColumnHeader94.Text = "STOCKID"
        Me.ColumnHeader94.Width = 0
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(0, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(644, 16)
        Me.Label28.TabIndex = 333
        Me.Label28.Text = "Supplier Items for Orders"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Splitter10
        '
        Me.Splitter10.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter10.Location = New System.Drawing.Point(3, 404)
        Me.Splitter10.Name = "Splitter10"
        Me.Splitter10.Size = New System.Drawing.Size(644, 4)
        Me.Splitter10.TabIndex = 340
        Me.Splitter10.TabStop = False
        '
        'Splitter9
        '
        Me.Splitter9.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter9.Location = New System.Drawing.Point(3, 112)
        Me.Splitter9.Name = "Splitter9"
        Me.Splitter9.Size = New System.Drawing.Size(644, 4)
        Me.Splitter9.TabIndex = 8
        Me.Splitter9.TabStop = False
        '
        'pRetOrds
        '
        Me.pRetOrds.Controls.Add(Me.lviewRetOrds)
        Me.pRetOrds.Controls.Add(Me.Panel4)
        Me.pRetOrds.Controls.Add(Me.lblRetHead)
        Me.pRetOrds.Dock = System.Windows.Forms.DockStyle.Top
        Me.pRetOrds.Location = New System.Drawing.Point(3, 3)
        Me.pRetOrds.Name = "pRetOrds"
        Me.pRetOrds.Size = New System.Drawing.Size(644, 109)
        Me.pRetOrds.TabIndex = 7
        '
        'lviewRetOrds
        '
        Me.lviewRetOrds.BackColor = System.Drawing.Color.Cornsilk
        Me.lviewRetOrds.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewRetOrds.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader53, Me.ColumnHeader54, Me.ColumnHeader79})
        Me.lviewRetOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewRetOrds.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewRetOrds.ForeColor = System.Drawing.Color.Black
        Me.lviewRetOrds.FullRowSelect = True
        Me.lviewRetOrds.GridLines = True
        Me.lviewRetOrds.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewRetOrds.HideSelection = False
        Me.lviewRetOrds.Location = New System.Drawing.Point(0, 16)
        Me.lviewRetOrds.MultiSelect = False
        Me.lviewRetOrds.Name = "lviewRetOrds"
        Me.lviewRetOrds.Size = New System.Drawing.Size(506, 93)
        Me.lviewRetOrds.TabIndex = 145
        Me.lviewRetOrds.TabStop = False
        Me.lviewRetOrds.UseCompatibleStateImageBehavior = False
        Me.lviewRetOrds.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Order No"
        Me.ColumnHeader28.Width = 90
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Del Date"
        Me.ColumnHeader29.Width = 80
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "Customer"
        Me.ColumnHeader53.Width = 100
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "Outlet"
        Me.ColumnHeader54.Width = 100
        '
        'ColumnHeader79
        '
        Me.ColumnHeader79.Text = "P.O. No's"
        Me.ColumnHeader79.Width = 100
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.dtpRetDelDate)
        Me.Panel4.Controls.Add(Me.chkRetDelDate)
        Me.Panel4.Controls.Add(Me.btnGenerateRetail)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(506, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(138, 93)
        Me.Panel4.TabIndex = 339
        '
        'dtpRetDelDate
        '
        Me.dtpRetDelDate.CalendarFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpRetDelDate.Enabled = False
        Me.dtpRetDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpRetDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRetDelDate.Location = New System.Drawing.Point(24, 24)
        Me.dtpRetDelDate.Name = "dtpRetDelDate"
        Me.dtpRetDelDate.Size = New System.Drawing.Size(97, 21)
        Me.dtpRetDelDate.TabIndex = 265
        '
        'chkRetDelDate
        '
        Me.chkRetDelDate.AutoSize = True
        Me.chkRetDelDate.BackColor = System.Drawing.Color.Transparent
        Me.chkRetDelDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRetDelDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRetDelDate.ForeColor = System.Drawing.Color.Navy
        Me.chkRetDelDate.Location = New System.Drawing.Point(8, 8)
        Me.chkRetDelDate.Name = "chkRetDelDate"
        Me.chkRetDelDate.Size = New System.Drawing.Size(124, 17)
        Me.chkRetDelDate.TabIndex = 266
        Me.chkRetDelDate.Text = "Request Del Date"
        Me.chkRetDelDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkRetDelDate.UseVisualStyleBackColor = False
        '
        'btnGenerateRetail
        '
        Me.btnGenerateRetail.BackColor = System.Drawing.Color.White
        Me.btnGenerateRetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateRetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerateRetail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGenerateRetail.ImageList = Me.ilSmall
        Me.btnGenerateRetail.Location = New System.Drawing.Point(8, 48)
        Me.btnGenerateRetail.Name = "btnGenerateRetail"
        Me.btnGenerateRetail.Size = New System.Drawing.Size(120, 40)
        Me.btnGenerateRetail.TabIndex = 261
        Me.btnGenerateRetail.TabStop = False
        Me.btnGenerateRetail.Text = "No Items to Buy"
        Me.btnGenerateRetail.UseVisualStyleBackColor = False
        '
        'lblRetHead
        '
        Me.lblRetHead.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.lblRetHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblRetHead.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRetHead.ForeColor = System.Drawing.Color.Navy
        Me.lblRetHead.Location = New System.Drawing.Point(0, 0)
        Me.lblRetHead.Name = "lblRetHead"
        Me.lblRetHead.Size = New System.Drawing.Size(644, 16)
        Me.lblRetHead.TabIndex = 338
        Me.lblRetHead.Text = "Retail Orders (0)"
        Me.lblRetHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pRetSummary
        '
        Me.pRetSummary.Controls.Add(Me.lviewRetSummary)
        Me.pRetSummary.Controls.Add(Me.Label29)
        Me.pRetSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pRetSummary.Location = New System.Drawing.Point(3, 408)
        Me.pRetSummary.Name = "pRetSummary"
        Me.pRetSummary.Size = New System.Drawing.Size(644, 100)
        Me.pRetSummary.TabIndex = 339
        '
        'lviewRetSummary
        '
        Me.lviewRetSummary.BackColor = System.Drawing.Color.Cornsilk
        Me.lviewRetSummary.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lviewRetSummary.CheckBoxes = True
        Me.lviewRetSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader67, Me.ColumnHeader68, Me.ColumnHeader69, Me.ColumnHeader70, Me.ColumnHeader71, Me.ColumnHeader72, Me.ColumnHeader73, Me.ColumnHeader74, Me.ColumnHeader75, Me.ColumnHeader76, Me.ColumnHeader77, Me.ColumnHeader97})
        Me.lviewRetSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lviewRetSummary.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lviewRetSummary.ForeColor = System.Drawing.Color.White
        Me.lviewRetSummary.FullRowSelect = True
        Me.lviewRetSummary.GridLines = True
        Me.lviewRetSummary.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lviewRetSummary.HideSelection = False
        Me.lviewRetSummary.Location = New System.Drawing.Point(0, 16)
        Me.lviewRetSummary.MultiSelect = False
        Me.lviewRetSummary.Name = "lviewRetSummary"
        Me.lviewRetSummary.Size = New System.Drawing.Size(644, 84)
        Me.lviewRetSummary.TabIndex = 333
        Me.lviewRetSummary.TabStop = False
        Me.lviewRetSummary.UseCompatibleStateImageBehavior = False
        Me.lviewRetSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader67
        '
        Me.ColumnHeader67.Text = "Supplier Name"
        Me.ColumnHeader67.Width = 120
        '
        'ColumnHeader68
        '
        Me.ColumnHeader68.Text = "Qty"
        Me.ColumnHeader68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader69
        '
        Me.ColumnHeader69.Text = "Total Ex VAT £"
        Me.ColumnHeader69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader69.Width = 85
        '
        'ColumnHeader70
        '
        Me.ColumnHeader70.Text = "VAT £"
        Me.ColumnHeader70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader71
        '
        Me.ColumnHeader71.Text = "Total £"
        Me.ColumnHeader71.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader71.Width = 70
        '
        'ColumnHeader72
        '
        Me.ColumnHeader72.Text = ""
        Me.ColumnHeader72.Width = 30
        '
        'ColumnHeader73
        '
        Me.ColumnHeader73.Text = "Total Qty"
        Me.ColumnHeader73.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader74
        '
        Me.ColumnHeader74.Text = "Total Ex VAT£"
        Me.ColumnHeader74.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader74.Width = 80
        '
        'ColumnHeader75
        '
        Me.ColumnHeader75.Text = "VAT £"
        Me.ColumnHeader75.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ColumnHeader76
        '
        Me.ColumnHeader76.Text = "Total £"
        Me.ColumnHeader76.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader76.Width = 70
        '
        'ColumnHeader77
        '
        Me.ColumnHeader77.Text = "SUPPID"
        Me.ColumnHeader77.Width = 0
        '
        'ColumnHeader97
        '
        Me.ColumnHeader97.Text = "Min Spend Message"
        Me.ColumnHeader97.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader97.Width = 120
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(0, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(644, 16)
        Me.Label29.TabIndex = 332
        Me.Label29.Text = "Retail Order Summary"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.pFactOrders.Controls.Add(Me.Splitter5)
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
        Me.pList.Controls.Add(Me.Panel2)
        Me.pList.Controls.Add(Me.btnCollate)
        Me.pList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pList.Location = New System.Drawing.Point(0, 172)
        Me.pList.Name = "pList"
        Me.pList.Size = New System.Drawing.Size(256, 394)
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
        Me.lviewFactOrders.Size = New System.Drawing.Size(256, 352)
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
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkboxIgnore)
        Me.Panel2.Controls.Add(Me.lblOrderCount)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(256, 16)
        Me.Panel2.TabIndex = 259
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
        'btnCollate
        '
        Me.btnCollate.BackColor = System.Drawing.Color.White
        Me.btnCollate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCollate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCollate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCollate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCollate.ImageList = Me.ilSmall
        Me.btnCollate.Location = New System.Drawing.Point(0, 368)
        Me.btnCollate.Name = "btnCollate"
        Me.btnCollate.Size = New System.Drawing.Size(256, 26)
        Me.btnCollate.TabIndex = 258
        Me.btnCollate.TabStop = False
        Me.btnCollate.Text = "Collate Ticked Orders"
        Me.btnCollate.UseVisualStyleBackColor = False
        '
        'Splitter5
        '
        Me.Splitter5.BackColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.Splitter5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter5.Location = New System.Drawing.Point(0, 168)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(256, 4)
        Me.Splitter5.TabIndex = 147
        Me.Splitter5.TabStop = False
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
        Me.pOpts.Controls.Add(Me.Label47)
        Me.pOpts.Controls.Add(Me.cboxOrdType)
        Me.pOpts.Controls.Add(Me.dtpTo)
        Me.pOpts.Controls.Add(Me.dtpFrom)
        Me.pOpts.Controls.Add(Me.btnRefreshList)
        Me.pOpts.Controls.Add(Me.Label2)
        Me.pOpts.Controls.Add(Me.Label4)
        Me.pOpts.Dock = System.Windows.Forms.DockStyle.Top
        Me.pOpts.Location = New System.Drawing.Point(0, 0)
        Me.pOpts.Name = "pOpts"
        Me.pOpts.Size = New System.Drawing.Size(256, 168)
        Me.pOpts.TabIndex = 146
        '
        'cboxSOutlets
        '
        Me.cboxSOutlets.BackColor = System.Drawing.Color.Honeydew
        Me.cboxSOutlets.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxSOutlets.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxSOutlets.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxSOutlets.ItemHeight = 13
        Me.cboxSOutlets.Location = New System.Drawing.Point(104, 88)
        Me.cboxSOutlets.MaxLength = 25
        Me.cboxSOutlets.Name = "cboxSOutlets"
        Me.cboxSOutlets.Size = New System.Drawing.Size(144, 21)
        Me.cboxSOutlets.TabIndex = 333
        Me.cboxSOutlets.Text = "ALL"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Navy
        Me.Label70.Location = New System.Drawing.Point(64, 88)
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
        Me.btnReset.Location = New System.Drawing.Point(136, 112)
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
        Me.Label27.Location = New System.Drawing.Point(0, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 24)
        Me.Label27.TabIndex = 331
        Me.Label27.Text = "Main Order Type"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxMainType
        '
        Me.cboxMainType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxMainType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxMainType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxMainType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxMainType.Location = New System.Drawing.Point(104, 40)
        Me.cboxMainType.MaxLength = 25
        Me.cboxMainType.Name = "cboxMainType"
        Me.cboxMainType.Size = New System.Drawing.Size(144, 21)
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
        Me.txtFindOrder.Location = New System.Drawing.Point(112, 144)
        Me.txtFindOrder.MaxLength = 12
        Me.txtFindOrder.Name = "txtFindOrder"
        Me.txtFindOrder.Size = New System.Drawing.Size(128, 21)
        Me.txtFindOrder.TabIndex = 321
        '
        'txtSO
        '
        Me.txtSO.BackColor = System.Drawing.Color.Honeydew
        Me.txtSO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSO.Location = New System.Drawing.Point(95, 144)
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
        Me.Label21.Location = New System.Drawing.Point(8, 144)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 16)
        Me.Label21.TabIndex = 323
        Me.Label21.Text = "Find Order No"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Navy
        Me.Label47.Location = New System.Drawing.Point(24, 64)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(80, 24)
        Me.Label47.TabIndex = 260
        Me.Label47.Text = "Order Type"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboxOrdType
        '
        Me.cboxOrdType.BackColor = System.Drawing.Color.Honeydew
        Me.cboxOrdType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboxOrdType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxOrdType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cboxOrdType.Location = New System.Drawing.Point(104, 64)
        Me.cboxOrdType.MaxLength = 25
        Me.cboxOrdType.Name = "cboxOrdType"
        Me.cboxOrdType.Size = New System.Drawing.Size(144, 21)
        Me.cboxOrdType.TabIndex = 259
        Me.cboxOrdType.Text = "ALL"
        '
        'dtpTo
        '
        Me.dtpTo.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(132, 16)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(106, 21)
        Me.dtpTo.TabIndex = 233
        Me.dtpTo.TabStop = False
        '
        'dtpFrom
        '
        Me.dtpFrom.CalendarFont = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.CustomFormat = ""
        Me.dtpFrom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(16, 16)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 21)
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
        Me.btnRefreshList.Location = New System.Drawing.Point(8, 112)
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
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(144, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 234
        Me.Label2.Text = "Del Date To"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(16, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 232
        Me.Label4.Text = "Del Date From"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tRefresh
        '
        Me.tRefresh.Interval = 600000
        '
        'pdFax
        '
        Me.pdFax.UseEXDialog = True
        '
        'frmPOCollation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(928, 592)
        Me.Controls.Add(Me.pMain)
        Me.Controls.Add(Me.Splitter4)
        Me.Controls.Add(Me.pTop)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPOCollation"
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
        Me.pAppls.ResumeLayout(False)
        Me.pSummary.ResumeLayout(False)
        Me.pItems.ResumeLayout(False)
        Me.pNotes.ResumeLayout(False)
        Me.pNotes.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tpCollated.ResumeLayout(False)
        Me.tcCollated.ResumeLayout(False)
        Me.tpCommercial.ResumeLayout(False)
        Me.pCommItems.ResumeLayout(False)
        Me.pProgress.ResumeLayout(False)
        Me.pCommSummary.ResumeLayout(False)
        Me.pCommOrds.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tpRetail.ResumeLayout(False)
        Me.pRetItems.ResumeLayout(False)
        Me.pRetOrds.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pRetSummary.ResumeLayout(False)
        Me.pFactOrders.ResumeLayout(False)
        Me.pList.ResumeLayout(False)
        Me.cmsOrders.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pOpts.ResumeLayout(False)
        Me.pOpts.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Appl As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader100 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader101 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader45 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader48 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader49 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader50 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader51 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader52 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader54 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader55 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader56 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader57 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader58 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader59 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader60 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader61 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader62 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader63 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader64 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader65 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader66 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader67 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader68 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader69 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader70 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader71 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader72 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader73 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader74 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader75 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader76 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader77 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader78 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader79 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader81 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader82 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader83 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader84 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader85 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader86 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader87 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader88 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader89 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader90 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader91 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader92 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader93 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader94 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader95 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader96 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader97 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader98 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader99 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Doors As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents MarkApplAsDoneOnSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkApplAsUnDoneOnSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkDoorsAsDoneOnSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkDoorsAsUnDoneOnSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkOtherAsDoneOnSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarkOtherAsUnDoneOnSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdType As System.Windows.Forms.ColumnHeader
    Friend WithEvents Other As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Splitter10 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter7 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter8 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter9 As System.Windows.Forms.Splitter
    Friend WithEvents TickAllCommercialOrdersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TickAllRetailOrdersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UnTickAllCommercialOrdersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnTickAllRetailOrdersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCloseAppls As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents pCommOrds As System.Windows.Forms.Panel
    Friend WithEvents pCommSummary As System.Windows.Forms.Panel
    Friend WithEvents pRetItems As System.Windows.Forms.Panel
    Friend WithEvents pRetOrds As System.Windows.Forms.Panel
    Friend WithEvents pRetSummary As System.Windows.Forms.Panel
    Friend WithEvents pdFax As System.Windows.Forms.PrintDialog
End Class
