Partial Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    Friend WithEvents tcFactOrders As System.Windows.Forms.TabControl
    Friend WithEvents pFactOrders As System.Windows.Forms.Panel
    Friend WithEvents lviewFactOrders As System.Windows.Forms.ListView
    Friend WithEvents pList As System.Windows.Forms.Panel
    Friend WithEvents pOpts As System.Windows.Forms.Panel
    Friend WithEvents OrderNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Customer As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefreshList As System.Windows.Forms.Button
    Friend WithEvents tpOrderNo As System.Windows.Forms.TabPage
    Friend WithEvents pOrderNo As System.Windows.Forms.Panel
    Friend WithEvents txtOrderLevels As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtTakenBy As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtActDelDate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtActWkNo As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtDefCarc As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDefRange As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDefHandle As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtOrdDate As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtOrdProgress As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtOrdStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDelName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ActDelDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboxOrdType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents txtFOC1 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtFOC2 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtLinkOrder As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtSO As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFindOrder As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboxMainType As System.Windows.Forms.ComboBox
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents Outlet As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmsOrders As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader100 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader101 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader102 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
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
    Friend WithEvents ColumnHeader78 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader79 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader80 As System.Windows.Forms.ColumnHeader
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
    Friend WithEvents ColumnHeader98 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader99 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Splitter10 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter11 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter12 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter13 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter6 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter7 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter8 As System.Windows.Forms.Splitter
    Friend WithEvents UnTickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btCloseNotes As System.Windows.Forms.Button
    Friend WithEvents cmsItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents lblCommHead As System.Windows.Forms.Label
    Friend WithEvents lblContComHeading As System.Windows.Forms.Label
    Friend WithEvents lblContRetHeading As System.Windows.Forms.Label
    Friend WithEvents lblContStatHeading As System.Windows.Forms.Label
    Friend WithEvents lblRetHead As System.Windows.Forms.Label
    Friend WithEvents lvContComOrds As System.Windows.Forms.ListView
    Friend WithEvents lvContRetOrds As System.Windows.Forms.ListView
    Friend WithEvents pCommItems As System.Windows.Forms.Panel
    Friend WithEvents pCommOrds As System.Windows.Forms.Panel
    Friend WithEvents pCommSummary As System.Windows.Forms.Panel
    Friend WithEvents pItems As System.Windows.Forms.Panel
    Friend WithEvents pRetOrds As System.Windows.Forms.Panel
    Friend WithEvents pRetSummary As System.Windows.Forms.Panel
    Friend WithEvents pSummary As System.Windows.Forms.Panel
    Friend WithEvents pSuppItems As System.Windows.Forms.Panel
    Friend WithEvents pbContStat As System.Windows.Forms.ProgressBar
    Friend WithEvents tpCollated As System.Windows.Forms.TabPage
    Friend WithEvents tpContRet As System.Windows.Forms.TabPage
    Friend WithEvents tpItems As System.Windows.Forms.TabPage

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.cmsItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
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
        Me.Label23 = New System.Windows.Forms.Label
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.Label20 = New System.Windows.Forms.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pSummary = New System.Windows.Forms.Panel
        Me.lviewSummary = New System.Windows.Forms.ListView
        Me.Label9 = New System.Windows.Forms.Label
        Me.Splitter6 = New System.Windows.Forms.Splitter
        Me.pItems = New System.Windows.Forms.Panel
        Me.pNotes = New System.Windows.Forms.Panel
        Me.lblItemNotes = New System.Windows.Forms.Label
        Me.btCloseNotes = New System.Windows.Forms.Button
        Me.txtItemNotes = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dtpItemDelDate = New System.Windows.Forms.DateTimePicker
        Me.chkItemDelDate = New System.Windows.Forms.CheckBox
        Me.btGeneratePO = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.tpCollated = New System.Windows.Forms.TabPage
        Me.tcCollated = New System.Windows.Forms.TabControl
        Me.tpCommercial = New System.Windows.Forms.TabPage
        Me.pCommItems = New System.Windows.Forms.Panel
        Me.pProgress = New System.Windows.Forms.Panel
        Me.lblProgHead = New System.Windows.Forms.Label
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.Label25 = New System.Windows.Forms.Label
        Me.Splitter8 = New System.Windows.Forms.Splitter
        Me.pCommSummary = New System.Windows.Forms.Panel
        Me.Label26 = New System.Windows.Forms.Label
        Me.Splitter7 = New System.Windows.Forms.Splitter
        Me.pCommOrds = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dtpComDeldate = New System.Windows.Forms.DateTimePicker
        Me.chkComDelDate = New System.Windows.Forms.CheckBox
        Me.btnGenerateCommercial = New System.Windows.Forms.Button
        Me.lblCommHead = New System.Windows.Forms.Label
        Me.tpRetail = New System.Windows.Forms.TabPage
        Me.pRetItems = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.Splitter10 = New System.Windows.Forms.Splitter
        Me.Splitter9 = New System.Windows.Forms.Splitter
        Me.pRetOrds = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.dtpRetDelDate = New System.Windows.Forms.DateTimePicker
        Me.chkRetDelDate = New System.Windows.Forms.CheckBox
        Me.btnGenerateRetail = New System.Windows.Forms.Button
        Me.lblRetHead = New System.Windows.Forms.Label
        Me.pRetSummary = New System.Windows.Forms.Panel
        Me.lviewRetSummary = New System.Windows.Forms.ListView
        Me.Label29 = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pFactOrders = New System.Windows.Forms.Panel
        Me.pList = New System.Windows.Forms.Panel
        Me.lviewFactOrders = New System.Windows.Forms.ListView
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
        Me.pOpts = New System.Windows.Forms.Panel
        Me.cboxSOutlets = New System.Windows.Forms.ComboBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.btnReset = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboxMainType = New System.Windows.Forms.ComboBox
        Me.txtFindOrder = New System.Windows.Forms.TextBox
        Me.txtSO = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboxOrdType = New System.Windows.Forms.ComboBox
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.btnRefreshList = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pSingleStat = New System.Windows.Forms.Panel
        Me.pMoreSupps = New System.Windows.Forms.Panel
        Me.dgSuppItems = New System.Windows.Forms.DataGridView
        Me.Label24 = New System.Windows.Forms.Label
        Me.pbSingleStat = New System.Windows.Forms.ProgressBar
        Me.btnUseCont = New System.Windows.Forms.Button
        Me.btnUseColl = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnUse = New System.Windows.Forms.Button
        Me.lvMoreSupps = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.cmsSingleItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewOtherSuppliersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader95 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader104 = New System.Windows.Forms.ColumnHeader
        Me.cmsTickAll = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TickAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.UnTickAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ReGenerateXMLFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.dgItems = New System.Windows.Forms.DataGridView
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.txtOrderNotes = New System.Windows.Forms.TextBox
        Me.txtIntOrderNotes = New System.Windows.Forms.TextBox
        Me.txtPONotes = New System.Windows.Forms.TextBox
        Me.chkDD = New System.Windows.Forms.CheckBox
        Me.dgColComSuppItems = New System.Windows.Forms.DataGridView
        Me.cmsCollatedItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.lviewComSummary = New System.Windows.Forms.ListView
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader96 = New System.Windows.Forms.ColumnHeader
        Me.lvComOrds = New System.Windows.Forms.ListView
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.dgColRetSuppItems = New System.Windows.Forms.DataGridView
        Me.lvRetOrds = New System.Windows.Forms.ListView
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader67 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader68 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader69 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader70 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader71 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader72 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader73 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader74 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader75 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader76 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader77 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader97 = New System.Windows.Forms.ColumnHeader
        Me.tpContinuous = New System.Windows.Forms.TabPage
        Me.tcCont = New System.Windows.Forms.TabControl
        Me.tpContCom = New System.Windows.Forms.TabPage
        Me.tpContRet = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Splitter11 = New System.Windows.Forms.Splitter
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.pContStat = New System.Windows.Forms.Panel
        Me.dgContComItems = New System.Windows.Forms.DataGridView
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblContStatHeading = New System.Windows.Forms.Label
        Me.pbContStat = New System.Windows.Forms.ProgressBar
        Me.cmsContItems = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteItemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.lvContComSummary = New System.Windows.Forms.ListView
        Me.Label32 = New System.Windows.Forms.Label
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader55 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader56 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader57 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader58 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader59 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader60 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader61 = New System.Windows.Forms.ColumnHeader
        Me.lvContComOrds = New System.Windows.Forms.ListView
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.lblContComHeading = New System.Windows.Forms.Label
        Me.ColumnHeader62 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader63 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader64 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader65 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader66 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader78 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader79 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader80 = New System.Windows.Forms.ColumnHeader
        Me.btnContGenerateCom = New System.Windows.Forms.Button
        Me.dtpContComDelDate = New System.Windows.Forms.DateTimePicker
        Me.chkContComDelDate = New System.Windows.Forms.CheckBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Splitter12 = New System.Windows.Forms.Splitter
        Me.Splitter13 = New System.Windows.Forms.Splitter
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.dgContRetItems = New System.Windows.Forms.DataGridView
        Me.Label34 = New System.Windows.Forms.Label
        Me.lvContRetOrds = New System.Windows.Forms.ListView
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.lblContRetHeading = New System.Windows.Forms.Label
        Me.ColumnHeader81 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader82 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader83 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader84 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader85 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader86 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader87 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader88 = New System.Windows.Forms.ColumnHeader
        Me.btnContGenerateRet = New System.Windows.Forms.Button
        Me.dtpContRetDelDate = New System.Windows.Forms.DateTimePicker
        Me.chkContRetDelDate = New System.Windows.Forms.CheckBox
        Me.lvContRetSummary = New System.Windows.Forms.ListView
        Me.Label36 = New System.Windows.Forms.Label
        Me.ColumnHeader89 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader90 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader91 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader92 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader93 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader94 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader98 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader99 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader100 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader101 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader102 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader103 = New System.Windows.Forms.ColumnHeader
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.OrderNo = New System.Windows.Forms.ColumnHeader
        Me.ActDelDate = New System.Windows.Forms.ColumnHeader
        Me.Customer = New System.Windows.Forms.ColumnHeader
        Me.Outlet = New System.Windows.Forms.ColumnHeader
        Me.Doors = New System.Windows.Forms.ColumnHeader
        Me.Appl = New System.Windows.Forms.ColumnHeader
        Me.Other = New System.Windows.Forms.ColumnHeader
        Me.OrdType = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbCollated = New System.Windows.Forms.RadioButton
        Me.rbContinuous = New System.Windows.Forms.RadioButton
        Me.rbSingle = New System.Windows.Forms.RadioButton
        Me.chkbAppl = New System.Windows.Forms.CheckBox
        Me.chkbStock = New System.Windows.Forms.CheckBox
        Me.chkbToOrder = New System.Windows.Forms.CheckBox
        Me.lblDELADDID = New System.Windows.Forms.Label
        Me.lblFontBold = New System.Windows.Forms.Label
        Me.lblFontReg = New System.Windows.Forms.Label
        Me.txtOrdType = New System.Windows.Forms.TextBox
        Me.cmsItems.SuspendLayout()
        Me.pTop.SuspendLayout()
        Me.pMain.SuspendLayout()
        Me.tcFactOrders.SuspendLayout()
        Me.tpOrderNo.SuspendLayout()
        Me.pOrderNo.SuspendLayout()
        Me.tpItems.SuspendLayout()
        Me.pSuppItems.SuspendLayout()
        Me.pSingleStat.SuspendLayout()
        Me.pMoreSupps.SuspendLayout()
        CType(Me.dgSuppItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsSingleItems.SuspendLayout()
        Me.pSummary.SuspendLayout()
        Me.cmsTickAll.SuspendLayout()
        Me.pItems.SuspendLayout()
        Me.pNotes.SuspendLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tpCollated.SuspendLayout()
        Me.tcCollated.SuspendLayout()
        Me.tpCommercial.SuspendLayout()
        Me.pCommItems.SuspendLayout()
        Me.pProgress.SuspendLayout()
        CType(Me.dgColComSuppItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsCollatedItems.SuspendLayout()
        Me.pCommSummary.SuspendLayout()
        Me.pCommOrds.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tpRetail.SuspendLayout()
        Me.pRetItems.SuspendLayout()
        CType(Me.dgColRetSuppItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pRetOrds.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pRetSummary.SuspendLayout()
        Me.tpContinuous.SuspendLayout()
        Me.tcCont.SuspendLayout()
        Me.tpContCom.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pContStat.SuspendLayout()
        CType(Me.dgContComItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsContItems.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.tpContRet.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.dgContRetItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.pFactOrders.SuspendLayout()
        Me.pList.SuspendLayout()
        Me.cmsOrders.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pOpts.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmsItems
        '
        Me.cmsItems.Name = "cmsItems"
        Me.cmsItems.Size = New System.Drawing.Size(161, 26)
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
        Me.tcFactOrders.Controls.Add(Me.tpContinuous)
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
        Me.pOrderNo.Controls.Add(Me.lblDELADDID)
        Me.pOrderNo.Controls.Add(Me.lblFontBold)
        Me.pOrderNo.Controls.Add(Me.lblFontReg)
        Me.pOrderNo.Controls.Add(Me.txtOrdType)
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
        'lblDELADDID
        '
        Me.lblDELADDID.Name = "lblDELADDID"
        Me.lblDELADDID.Visible = False
        '
        'lblFontBold
        '
        Me.lblFontBold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontBold.Name = "lblFontBold"
        Me.lblFontBold.Visible = False
        '
        'lblFontReg
        '
        Me.lblFontReg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontReg.Name = "lblFontReg"
        Me.lblFontReg.Visible = False
        '
        'txtOrdType
        '
        Me.txtOrdType.Name = "txtOrdType"
        Me.txtOrdType.Visible = False
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub
End Class
