<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tcMain = New DevExpress.XtraTab.XtraTabControl
        Me.tbDetails = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.pListRoundOpts = New DevExpress.XtraEditors.PanelControl
        Me.rgListRound = New DevExpress.XtraEditors.RadioGroup
        Me.chkboxListOptRound = New DevExpress.XtraEditors.CheckEdit
        Me.pListOpts = New DevExpress.XtraEditors.PanelControl
        Me.gcListProds = New DevExpress.XtraGrid.GridControl
        Me.gvListProds = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnDelProdType = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddProdType = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cboxProdType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.rgListOpt = New DevExpress.XtraEditors.RadioGroup
        Me.rgListType = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cbCollFreq = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chAvail = New DevExpress.XtraEditors.CheckEdit
        Me.chReplen = New System.Windows.Forms.CheckBox
        Me.lblStockType = New DevExpress.XtraEditors.LabelControl
        Me.chUnique = New System.Windows.Forms.CheckBox
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cbSubType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbDefPost = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chMadeIn = New DevExpress.XtraEditors.CheckEdit
        Me.chLBPostTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.cbStockType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chPost = New DevExpress.XtraEditors.CheckEdit
        Me.chTagged = New DevExpress.XtraEditors.CheckEdit
        Me.dtAct = New DevExpress.XtraEditors.DateEdit
        Me.chPub = New DevExpress.XtraEditors.CheckEdit
        Me.dtExp = New DevExpress.XtraEditors.DateEdit
        Me.chExpiry = New DevExpress.XtraEditors.CheckEdit
        Me.chActive = New DevExpress.XtraEditors.CheckEdit
        Me.scPnl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pnlAlert = New DevExpress.XtraEditors.PanelControl
        Me.txtAlertText = New DevExpress.XtraEditors.MemoEdit
        Me.chAlert = New DevExpress.XtraEditors.CheckEdit
        Me.pnlTransGrd = New DevExpress.XtraEditors.PanelControl
        Me.grdStockTrans = New DevExpress.XtraGrid.GridControl
        Me.grdViewStockTrans = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit
        Me.pnlLDesc = New DevExpress.XtraEditors.PanelControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.txtLDesc = New DevExpress.XtraEditors.MemoEdit
        Me.lblDesc = New DevExpress.XtraEditors.LabelControl
        CType(Me.tcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcMain.SuspendLayout()
        Me.tbDetails.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.pListRoundOpts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pListRoundOpts.SuspendLayout()
        CType(Me.rgListRound.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxListOptRound.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pListOpts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pListOpts.SuspendLayout()
        CType(Me.gcListProds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvListProds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxProdType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgListOpt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgListType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbCollFreq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chAvail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSubType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbDefPost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chMadeIn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chLBPostTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbStockType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chPost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chTagged.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtAct.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtAct.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chPub.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtExp.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtExp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chExpiry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAlert.SuspendLayout()
        CType(Me.txtAlertText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chAlert.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTransGrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTransGrd.SuspendLayout()
        CType(Me.grdStockTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewStockTrans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlLDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLDesc.SuspendLayout()
        CType(Me.txtLDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedTabPage = Me.tbDetails
        Me.tcMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.tcMain.Size = New System.Drawing.Size(893, 673)
        Me.tcMain.TabIndex = 15
        Me.tcMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbDetails})
        '
        'tbDetails
        '
        Me.tbDetails.Controls.Add(Me.PanelControl1)
        Me.tbDetails.Controls.Add(Me.scPnl1)
        Me.tbDetails.Controls.Add(Me.pnlAlert)
        Me.tbDetails.Controls.Add(Me.pnlTransGrd)
        Me.tbDetails.Controls.Add(Me.pnlLDesc)
        Me.tbDetails.Name = "tbDetails"
        Me.tbDetails.Size = New System.Drawing.Size(884, 664)
        Me.tbDetails.Text = "Details"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.GroupControl1)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.cbCollFreq)
        Me.PanelControl1.Controls.Add(Me.chAvail)
        Me.PanelControl1.Controls.Add(Me.chReplen)
        Me.PanelControl1.Controls.Add(Me.lblStockType)
        Me.PanelControl1.Controls.Add(Me.chUnique)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.cbSubType)
        Me.PanelControl1.Controls.Add(Me.cbDefPost)
        Me.PanelControl1.Controls.Add(Me.chMadeIn)
        Me.PanelControl1.Controls.Add(Me.chLBPostTypes)
        Me.PanelControl1.Controls.Add(Me.cbStockType)
        Me.PanelControl1.Controls.Add(Me.chPost)
        Me.PanelControl1.Controls.Add(Me.chTagged)
        Me.PanelControl1.Controls.Add(Me.dtAct)
        Me.PanelControl1.Controls.Add(Me.chPub)
        Me.PanelControl1.Controls.Add(Me.dtExp)
        Me.PanelControl1.Controls.Add(Me.chExpiry)
        Me.PanelControl1.Controls.Add(Me.chActive)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 51)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(884, 416)
        Me.PanelControl1.TabIndex = 32
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.pListRoundOpts)
        Me.GroupControl1.Controls.Add(Me.pListOpts)
        Me.GroupControl1.Controls.Add(Me.rgListOpt)
        Me.GroupControl1.Controls.Add(Me.rgListType)
        Me.GroupControl1.Location = New System.Drawing.Point(4, 181)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(614, 142)
        Me.GroupControl1.TabIndex = 34
        Me.GroupControl1.Text = "List Price Sales Ordering Options for Product"
        '
        'pListRoundOpts
        '
        Me.pListRoundOpts.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pListRoundOpts.Controls.Add(Me.rgListRound)
        Me.pListRoundOpts.Controls.Add(Me.chkboxListOptRound)
        Me.pListRoundOpts.Enabled = False
        Me.pListRoundOpts.Location = New System.Drawing.Point(231, 111)
        Me.pListRoundOpts.Name = "pListRoundOpts"
        Me.pListRoundOpts.Size = New System.Drawing.Size(378, 26)
        Me.pListRoundOpts.TabIndex = 35
        '
        'rgListRound
        '
        Me.rgListRound.Location = New System.Drawing.Point(196, 3)
        Me.rgListRound.Name = "rgListRound"
        Me.rgListRound.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "10"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "100"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "1000")})
        Me.rgListRound.Size = New System.Drawing.Size(182, 20)
        Me.rgListRound.TabIndex = 35
        '
        'chkboxListOptRound
        '
        Me.chkboxListOptRound.Location = New System.Drawing.Point(3, 2)
        Me.chkboxListOptRound.Name = "chkboxListOptRound"
        Me.chkboxListOptRound.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkboxListOptRound.Properties.Appearance.Options.UseFont = True
        Me.chkboxListOptRound.Properties.Caption = "Round Pricing to nearest"
        Me.chkboxListOptRound.Size = New System.Drawing.Size(160, 19)
        Me.chkboxListOptRound.TabIndex = 39
        '
        'pListOpts
        '
        Me.pListOpts.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pListOpts.Controls.Add(Me.gcListProds)
        Me.pListOpts.Controls.Add(Me.btnDelProdType)
        Me.pListOpts.Controls.Add(Me.btnAddProdType)
        Me.pListOpts.Controls.Add(Me.LabelControl2)
        Me.pListOpts.Controls.Add(Me.cboxProdType)
        Me.pListOpts.Enabled = False
        Me.pListOpts.Location = New System.Drawing.Point(231, 23)
        Me.pListOpts.Name = "pListOpts"
        Me.pListOpts.Size = New System.Drawing.Size(378, 85)
        Me.pListOpts.TabIndex = 35
        '
        'gcListProds
        '
        Me.gcListProds.Dock = System.Windows.Forms.DockStyle.Right
        Me.gcListProds.Location = New System.Drawing.Point(196, 0)
        Me.gcListProds.MainView = Me.gvListProds
        Me.gcListProds.Name = "gcListProds"
        Me.gcListProds.Size = New System.Drawing.Size(182, 85)
        Me.gcListProds.TabIndex = 38
        Me.gcListProds.TabStop = False
        Me.gcListProds.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvListProds})
        '
        'gvListProds
        '
        Me.gvListProds.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvListProds.GridControl = Me.gcListProds
        Me.gvListProds.Name = "gvListProds"
        Me.gvListProds.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvListProds.OptionsView.ColumnAutoWidth = False
        Me.gvListProds.OptionsView.ShowGroupPanel = False
        Me.gvListProds.OptionsView.ShowIndicator = False
        '
        'btnDelProdType
        '
        Me.btnDelProdType.Location = New System.Drawing.Point(149, 50)
        Me.btnDelProdType.Name = "btnDelProdType"
        Me.btnDelProdType.Size = New System.Drawing.Size(41, 21)
        Me.btnDelProdType.TabIndex = 37
        Me.btnDelProdType.Text = "<"
        '
        'btnAddProdType
        '
        Me.btnAddProdType.Location = New System.Drawing.Point(149, 24)
        Me.btnAddProdType.Name = "btnAddProdType"
        Me.btnAddProdType.Size = New System.Drawing.Size(41, 21)
        Me.btnAddProdType.TabIndex = 36
        Me.btnAddProdType.Text = ">"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl2.TabIndex = 35
        Me.LabelControl2.Text = "Product Types"
        '
        'cboxProdType
        '
        Me.cboxProdType.Location = New System.Drawing.Point(3, 25)
        Me.cboxProdType.Name = "cboxProdType"
        Me.cboxProdType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxProdType.Size = New System.Drawing.Size(140, 20)
        Me.cboxProdType.TabIndex = 34
        '
        'rgListOpt
        '
        Me.rgListOpt.Enabled = False
        Me.rgListOpt.Location = New System.Drawing.Point(5, 73)
        Me.rgListOpt.Name = "rgListOpt"
        Me.rgListOpt.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Affects Nothing (Normal Ordering Rules)"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Affects Whole Order"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Affects Product Types")})
        Me.rgListOpt.Size = New System.Drawing.Size(220, 64)
        Me.rgListOpt.TabIndex = 33
        '
        'rgListType
        '
        Me.rgListType.Location = New System.Drawing.Point(5, 21)
        Me.rgListType.Name = "rgListType"
        Me.rgListType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "List Prices are Money"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "List Prices are Percentages")})
        Me.rgListType.Size = New System.Drawing.Size(220, 46)
        Me.rgListType.TabIndex = 32
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(289, 156)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(139, 13)
        Me.LabelControl4.TabIndex = 31
        Me.LabelControl4.Text = "Collection Set Frequency"
        Me.LabelControl4.Visible = False
        '
        'cbCollFreq
        '
        Me.cbCollFreq.Location = New System.Drawing.Point(439, 155)
        Me.cbCollFreq.Name = "cbCollFreq"
        Me.cbCollFreq.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbCollFreq.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbCollFreq.Size = New System.Drawing.Size(179, 20)
        Me.cbCollFreq.TabIndex = 30
        Me.cbCollFreq.Visible = False
        '
        'chAvail
        '
        Me.chAvail.Location = New System.Drawing.Point(2, 2)
        Me.chAvail.Name = "chAvail"
        Me.chAvail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chAvail.Properties.Appearance.Options.UseFont = True
        Me.chAvail.Properties.Caption = "Available to Order"
        Me.chAvail.Size = New System.Drawing.Size(147, 19)
        Me.chAvail.TabIndex = 15
        '
        'chReplen
        '
        Me.chReplen.AutoSize = True
        Me.chReplen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chReplen.Location = New System.Drawing.Point(439, 132)
        Me.chReplen.Name = "chReplen"
        Me.chReplen.Size = New System.Drawing.Size(102, 17)
        Me.chReplen.TabIndex = 29
        Me.chReplen.Text = "No Replenish"
        Me.chReplen.UseVisualStyleBackColor = True
        '
        'lblStockType
        '
        Me.lblStockType.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblStockType.Appearance.Options.UseFont = True
        Me.lblStockType.Location = New System.Drawing.Point(22, 36)
        Me.lblStockType.Name = "lblStockType"
        Me.lblStockType.Size = New System.Drawing.Size(63, 13)
        Me.lblStockType.TabIndex = 5
        Me.lblStockType.Text = "Stock Type"
        '
        'chUnique
        '
        Me.chUnique.AutoSize = True
        Me.chUnique.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUnique.Location = New System.Drawing.Point(321, 132)
        Me.chUnique.Name = "chUnique"
        Me.chUnique.Size = New System.Drawing.Size(66, 17)
        Me.chUnique.TabIndex = 28
        Me.chUnique.Text = "Unique"
        Me.chUnique.UseVisualStyleBackColor = True
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(328, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl1.TabIndex = 10
        Me.LabelControl1.Text = "Sub Type"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Enabled = False
        Me.LabelControl3.Location = New System.Drawing.Point(328, 101)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(100, 13)
        Me.LabelControl3.TabIndex = 27
        Me.LabelControl3.Text = "Default Post Type"
        '
        'cbSubType
        '
        Me.cbSubType.Location = New System.Drawing.Point(439, 31)
        Me.cbSubType.Name = "cbSubType"
        Me.cbSubType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbSubType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbSubType.Size = New System.Drawing.Size(179, 20)
        Me.cbSubType.TabIndex = 13
        '
        'cbDefPost
        '
        Me.cbDefPost.Enabled = False
        Me.cbDefPost.Location = New System.Drawing.Point(439, 96)
        Me.cbDefPost.Name = "cbDefPost"
        Me.cbDefPost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbDefPost.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbDefPost.Size = New System.Drawing.Size(179, 20)
        Me.cbDefPost.TabIndex = 26
        '
        'chMadeIn
        '
        Me.chMadeIn.Location = New System.Drawing.Point(167, 2)
        Me.chMadeIn.Name = "chMadeIn"
        Me.chMadeIn.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chMadeIn.Properties.Appearance.Options.UseFont = True
        Me.chMadeIn.Properties.Caption = "Made In"
        Me.chMadeIn.Size = New System.Drawing.Size(94, 19)
        Me.chMadeIn.TabIndex = 14
        '
        'chLBPostTypes
        '
        Me.chLBPostTypes.CheckOnClick = True
        Me.chLBPostTypes.Enabled = False
        Me.chLBPostTypes.Location = New System.Drawing.Point(124, 99)
        Me.chLBPostTypes.Name = "chLBPostTypes"
        Me.chLBPostTypes.Size = New System.Drawing.Size(150, 76)
        Me.chLBPostTypes.TabIndex = 25
        '
        'cbStockType
        '
        Me.cbStockType.Location = New System.Drawing.Point(124, 34)
        Me.cbStockType.Name = "cbStockType"
        Me.cbStockType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbStockType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbStockType.Size = New System.Drawing.Size(150, 20)
        Me.cbStockType.TabIndex = 11
        '
        'chPost
        '
        Me.chPost.Location = New System.Drawing.Point(2, 97)
        Me.chPost.Name = "chPost"
        Me.chPost.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chPost.Properties.Appearance.Options.UseFont = True
        Me.chPost.Properties.Caption = "Postal Item"
        Me.chPost.Size = New System.Drawing.Size(107, 19)
        Me.chPost.TabIndex = 24
        '
        'chTagged
        '
        Me.chTagged.Location = New System.Drawing.Point(288, 2)
        Me.chTagged.Name = "chTagged"
        Me.chTagged.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chTagged.Properties.Appearance.Options.UseFont = True
        Me.chTagged.Properties.Caption = "Tagged"
        Me.chTagged.Size = New System.Drawing.Size(94, 19)
        Me.chTagged.TabIndex = 16
        '
        'dtAct
        '
        Me.dtAct.EditValue = Nothing
        Me.dtAct.Location = New System.Drawing.Point(439, 63)
        Me.dtAct.Name = "dtAct"
        Me.dtAct.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtAct.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtAct.Size = New System.Drawing.Size(150, 20)
        Me.dtAct.TabIndex = 21
        '
        'chPub
        '
        Me.chPub.Location = New System.Drawing.Point(409, 2)
        Me.chPub.Name = "chPub"
        Me.chPub.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chPub.Properties.Appearance.Options.UseFont = True
        Me.chPub.Properties.Caption = "Published in Product Guide"
        Me.chPub.Size = New System.Drawing.Size(221, 19)
        Me.chPub.TabIndex = 17
        '
        'dtExp
        '
        Me.dtExp.EditValue = Nothing
        Me.dtExp.Location = New System.Drawing.Point(124, 63)
        Me.dtExp.Name = "dtExp"
        Me.dtExp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtExp.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtExp.Size = New System.Drawing.Size(150, 20)
        Me.dtExp.TabIndex = 20
        '
        'chExpiry
        '
        Me.chExpiry.Location = New System.Drawing.Point(2, 63)
        Me.chExpiry.Name = "chExpiry"
        Me.chExpiry.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chExpiry.Properties.Appearance.Options.UseFont = True
        Me.chExpiry.Properties.Caption = "Use Expiry Date"
        Me.chExpiry.Size = New System.Drawing.Size(120, 19)
        Me.chExpiry.TabIndex = 18
        '
        'chActive
        '
        Me.chActive.Location = New System.Drawing.Point(319, 63)
        Me.chActive.Name = "chActive"
        Me.chActive.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chActive.Properties.Appearance.Options.UseFont = True
        Me.chActive.Properties.Caption = "Use Active Date"
        Me.chActive.Size = New System.Drawing.Size(120, 19)
        Me.chActive.TabIndex = 19
        '
        'scPnl1
        '
        Me.scPnl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.scPnl1.Location = New System.Drawing.Point(0, 467)
        Me.scPnl1.Name = "scPnl1"
        Me.scPnl1.Size = New System.Drawing.Size(884, 43)
        Me.scPnl1.TabIndex = 17
        '
        'pnlAlert
        '
        Me.pnlAlert.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlAlert.Controls.Add(Me.txtAlertText)
        Me.pnlAlert.Controls.Add(Me.chAlert)
        Me.pnlAlert.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAlert.Location = New System.Drawing.Point(0, 510)
        Me.pnlAlert.Name = "pnlAlert"
        Me.pnlAlert.Size = New System.Drawing.Size(884, 39)
        Me.pnlAlert.TabIndex = 31
        '
        'txtAlertText
        '
        Me.txtAlertText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAlertText.Location = New System.Drawing.Point(95, 0)
        Me.txtAlertText.Name = "txtAlertText"
        Me.txtAlertText.Size = New System.Drawing.Size(789, 39)
        Me.txtAlertText.TabIndex = 29
        '
        'chAlert
        '
        Me.chAlert.Dock = System.Windows.Forms.DockStyle.Left
        Me.chAlert.Location = New System.Drawing.Point(0, 0)
        Me.chAlert.Name = "chAlert"
        Me.chAlert.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chAlert.Properties.Appearance.Options.UseFont = True
        Me.chAlert.Properties.Caption = "Enable Alert"
        Me.chAlert.Size = New System.Drawing.Size(95, 19)
        Me.chAlert.TabIndex = 28
        '
        'pnlTransGrd
        '
        Me.pnlTransGrd.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlTransGrd.Controls.Add(Me.grdStockTrans)
        Me.pnlTransGrd.Controls.Add(Me.txtTitle)
        Me.pnlTransGrd.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTransGrd.Location = New System.Drawing.Point(0, 549)
        Me.pnlTransGrd.Name = "pnlTransGrd"
        Me.pnlTransGrd.Size = New System.Drawing.Size(884, 115)
        Me.pnlTransGrd.TabIndex = 16
        '
        'grdStockTrans
        '
        Me.grdStockTrans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStockTrans.Location = New System.Drawing.Point(0, 20)
        Me.grdStockTrans.MainView = Me.grdViewStockTrans
        Me.grdStockTrans.Name = "grdStockTrans"
        Me.grdStockTrans.Size = New System.Drawing.Size(884, 95)
        Me.grdStockTrans.TabIndex = 0
        Me.grdStockTrans.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewStockTrans})
        '
        'grdViewStockTrans
        '
        Me.grdViewStockTrans.GridControl = Me.grdStockTrans
        Me.grdViewStockTrans.Name = "grdViewStockTrans"
        Me.grdViewStockTrans.OptionsBehavior.Editable = False
        Me.grdViewStockTrans.OptionsView.ShowGroupPanel = False
        '
        'txtTitle
        '
        Me.txtTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtTitle.Location = New System.Drawing.Point(0, 0)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTitle.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtTitle.Properties.ReadOnly = True
        Me.txtTitle.Size = New System.Drawing.Size(884, 20)
        Me.txtTitle.TabIndex = 1
        '
        'pnlLDesc
        '
        Me.pnlLDesc.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlLDesc.Controls.Add(Me.XtraScrollableControl1)
        Me.pnlLDesc.Controls.Add(Me.txtLDesc)
        Me.pnlLDesc.Controls.Add(Me.lblDesc)
        Me.pnlLDesc.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLDesc.Location = New System.Drawing.Point(0, 0)
        Me.pnlLDesc.Name = "pnlLDesc"
        Me.pnlLDesc.Size = New System.Drawing.Size(884, 51)
        Me.pnlLDesc.TabIndex = 14
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(642, 113)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(208, 72)
        Me.XtraScrollableControl1.TabIndex = 18
        '
        'txtLDesc
        '
        Me.txtLDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLDesc.Location = New System.Drawing.Point(0, 13)
        Me.txtLDesc.Name = "txtLDesc"
        Me.txtLDesc.Properties.MaxLength = 100
        Me.txtLDesc.Size = New System.Drawing.Size(884, 38)
        Me.txtLDesc.TabIndex = 9
        '
        'lblDesc
        '
        Me.lblDesc.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDesc.Appearance.Options.UseFont = True
        Me.lblDesc.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDesc.Location = New System.Drawing.Point(0, 0)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(57, 13)
        Me.lblDesc.TabIndex = 4
        Me.lblDesc.Text = "Long Desc"
        '
        'frmStockDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(893, 673)
        Me.ControlBox = False
        Me.Controls.Add(Me.tcMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmStockDetails"
        CType(Me.tcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcMain.ResumeLayout(False)
        Me.tbDetails.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.pListRoundOpts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pListRoundOpts.ResumeLayout(False)
        CType(Me.rgListRound.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxListOptRound.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pListOpts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pListOpts.ResumeLayout(False)
        Me.pListOpts.PerformLayout()
        CType(Me.gcListProds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvListProds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxProdType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgListOpt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgListType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbCollFreq.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chAvail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSubType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbDefPost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chMadeIn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chLBPostTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbStockType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chPost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chTagged.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtAct.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtAct.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chPub.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtExp.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtExp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chExpiry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlAlert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAlert.ResumeLayout(False)
        CType(Me.txtAlertText.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chAlert.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTransGrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTransGrd.ResumeLayout(False)
        CType(Me.grdStockTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewStockTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlLDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLDesc.ResumeLayout(False)
        Me.pnlLDesc.PerformLayout()
        CType(Me.txtLDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbDetails As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents scPnl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chAvail As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chUnique As System.Windows.Forms.CheckBox
    Friend WithEvents chPost As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chExpiry As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pnlAlert As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtAlertText As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents chAlert As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pnlTransGrd As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlLDesc As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents txtLDesc As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lblDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grdStockTrans As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewStockTrans As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtTitle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbCollFreq As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chReplen As System.Windows.Forms.CheckBox
    Friend WithEvents lblStockType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbSubType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbDefPost As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chMadeIn As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chLBPostTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents cbStockType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chTagged As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtAct As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chPub As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents dtExp As DevExpress.XtraEditors.DateEdit
    Friend WithEvents rgListType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rgListOpt As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents pListOpts As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxProdType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnAddProdType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelProdType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcListProds As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvListProds As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents chkboxListOptRound As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pListRoundOpts As DevExpress.XtraEditors.PanelControl
    Friend WithEvents rgListRound As DevExpress.XtraEditors.RadioGroup
End Class
