<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustTypes
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pTop = New System.Windows.Forms.Panel
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcDiv = New DevExpress.XtraEditors.GroupControl
        Me.seDivDisc = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.lblDivID = New DevExpress.XtraEditors.LabelControl
        Me.btnClearDiv = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateDiv = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtDivCode = New DevExpress.XtraEditors.TextEdit
        Me.btnAddNewDiv = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtDivName = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GridDiv = New DevExpress.XtraGrid.GridControl
        Me.GridViewDiv = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRemoveDiv = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefreshDiv = New DevExpress.XtraEditors.SimpleButton
        Me.gcCusts = New DevExpress.XtraEditors.GroupControl
        Me.pBtns = New DevExpress.XtraEditors.PanelControl
        Me.btnClearCust = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateCust = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddNewCust = New DevExpress.XtraEditors.SimpleButton
        Me.pTicks = New DevExpress.XtraEditors.PanelControl
        Me.chkboxIncAck = New DevExpress.XtraEditors.CheckEdit
        Me.chkboxOverRideDisc = New DevExpress.XtraEditors.CheckEdit
        Me.chkboxAutoCalc = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.ceBack = New DevExpress.XtraEditors.ColorEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.ceFore = New DevExpress.XtraEditors.ColorEdit
        Me.chkboxUseCred = New DevExpress.XtraEditors.CheckEdit
        Me.chkboxLimitDelDates = New DevExpress.XtraEditors.CheckEdit
        Me.chkboxUseOutletDisc = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtNotes = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtCustCode = New DevExpress.XtraEditors.TextEdit
        Me.cboxCustDivision = New DevExpress.XtraEditors.ComboBoxEdit
        Me.seCustDisc = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.lblCustID = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtCustName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.GridCusts = New DevExpress.XtraGrid.GridControl
        Me.GridViewCusts = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRemoveCusts = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefreshCusts = New DevExpress.XtraEditors.SimpleButton
        Me.pTop.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcDiv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcDiv.SuspendLayout()
        CType(Me.seDivDisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDivCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDivName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridDiv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDiv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcCusts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcCusts.SuspendLayout()
        CType(Me.pBtns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pBtns.SuspendLayout()
        CType(Me.pTicks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pTicks.SuspendLayout()
        CType(Me.chkboxIncAck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxOverRideDisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxAutoCalc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceBack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceFore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxUseCred.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxLimitDelDates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxUseOutletDisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxCustDivision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seCustDisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridCusts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCusts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.Controls.Add(Me.LabelControl1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(952, 13)
        Me.pTop.TabIndex = 9
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(952, 13)
        Me.LabelControl1.TabIndex = 9
        Me.LabelControl1.Text = "Division and Customer Type Maintenance"
        Me.LabelControl1.UseMnemonic = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 13)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcDiv)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gcCusts)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(952, 591)
        Me.SplitContainerControl1.SplitterPosition = 195
        Me.SplitContainerControl1.TabIndex = 10
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gcDiv
        '
        Me.gcDiv.Controls.Add(Me.seDivDisc)
        Me.gcDiv.Controls.Add(Me.LabelControl10)
        Me.gcDiv.Controls.Add(Me.lblDivID)
        Me.gcDiv.Controls.Add(Me.btnClearDiv)
        Me.gcDiv.Controls.Add(Me.btnUpdateDiv)
        Me.gcDiv.Controls.Add(Me.LabelControl2)
        Me.gcDiv.Controls.Add(Me.txtDivCode)
        Me.gcDiv.Controls.Add(Me.btnAddNewDiv)
        Me.gcDiv.Controls.Add(Me.LabelControl5)
        Me.gcDiv.Controls.Add(Me.txtDivName)
        Me.gcDiv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcDiv.Location = New System.Drawing.Point(341, 0)
        Me.gcDiv.Name = "gcDiv"
        Me.gcDiv.Size = New System.Drawing.Size(607, 191)
        Me.gcDiv.TabIndex = 24
        Me.gcDiv.Text = "Division Details"
        '
        'seDivDisc
        '
        Me.seDivDisc.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seDivDisc.Location = New System.Drawing.Point(200, 49)
        Me.seDivDisc.Name = "seDivDisc"
        Me.seDivDisc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seDivDisc.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seDivDisc.Size = New System.Drawing.Size(48, 20)
        Me.seDivDisc.TabIndex = 2
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(122, 51)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(72, 16)
        Me.LabelControl10.TabIndex = 41
        Me.LabelControl10.Text = "Discount %"
        '
        'lblDivID
        '
        Me.lblDivID.Appearance.Options.UseTextOptions = True
        Me.lblDivID.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDivID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDivID.Location = New System.Drawing.Point(256, 24)
        Me.lblDivID.Name = "lblDivID"
        Me.lblDivID.Size = New System.Drawing.Size(88, 24)
        Me.lblDivID.TabIndex = 26
        Me.lblDivID.Text = "0"
        Me.lblDivID.Visible = False
        '
        'btnClearDiv
        '
        Me.btnClearDiv.Appearance.Options.UseTextOptions = True
        Me.btnClearDiv.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClearDiv.ImageIndex = 7
        Me.btnClearDiv.Location = New System.Drawing.Point(280, 82)
        Me.btnClearDiv.Name = "btnClearDiv"
        Me.btnClearDiv.Size = New System.Drawing.Size(104, 28)
        Me.btnClearDiv.TabIndex = 5
        Me.btnClearDiv.Text = "Clear Details"
        '
        'btnUpdateDiv
        '
        Me.btnUpdateDiv.Appearance.Options.UseTextOptions = True
        Me.btnUpdateDiv.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateDiv.ImageIndex = 7
        Me.btnUpdateDiv.Location = New System.Drawing.Point(168, 82)
        Me.btnUpdateDiv.Name = "btnUpdateDiv"
        Me.btnUpdateDiv.Size = New System.Drawing.Size(104, 28)
        Me.btnUpdateDiv.TabIndex = 4
        Me.btnUpdateDiv.Text = "Update"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(8, 48)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(40, 24)
        Me.LabelControl2.TabIndex = 18
        Me.LabelControl2.Text = "Code"
        '
        'txtDivCode
        '
        Me.txtDivCode.EditValue = ""
        Me.txtDivCode.Location = New System.Drawing.Point(56, 48)
        Me.txtDivCode.Name = "txtDivCode"
        Me.txtDivCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDivCode.Properties.Appearance.Options.UseBackColor = True
        Me.txtDivCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDivCode.Properties.MaxLength = 5
        Me.txtDivCode.Size = New System.Drawing.Size(40, 20)
        Me.txtDivCode.TabIndex = 1
        '
        'btnAddNewDiv
        '
        Me.btnAddNewDiv.Appearance.Options.UseTextOptions = True
        Me.btnAddNewDiv.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddNewDiv.ImageIndex = 7
        Me.btnAddNewDiv.Location = New System.Drawing.Point(56, 82)
        Me.btnAddNewDiv.Name = "btnAddNewDiv"
        Me.btnAddNewDiv.Size = New System.Drawing.Size(104, 28)
        Me.btnAddNewDiv.TabIndex = 3
        Me.btnAddNewDiv.Text = "Add New"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(8, 24)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(40, 24)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Name"
        '
        'txtDivName
        '
        Me.txtDivName.Location = New System.Drawing.Point(56, 24)
        Me.txtDivName.Name = "txtDivName"
        Me.txtDivName.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDivName.Properties.Appearance.Options.UseBackColor = True
        Me.txtDivName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDivName.Properties.MaxLength = 50
        Me.txtDivName.Size = New System.Drawing.Size(192, 20)
        Me.txtDivName.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridDiv)
        Me.GroupControl1.Controls.Add(Me.btnRemoveDiv)
        Me.GroupControl1.Controls.Add(Me.btnRefreshDiv)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(341, 191)
        Me.GroupControl1.TabIndex = 14
        Me.GroupControl1.Text = "Current Divisions"
        '
        'GridDiv
        '
        Me.GridDiv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDiv.EmbeddedNavigator.Name = ""
        Me.GridDiv.Location = New System.Drawing.Point(2, 20)
        Me.GridDiv.MainView = Me.GridViewDiv
        Me.GridDiv.Name = "GridDiv"
        Me.GridDiv.Size = New System.Drawing.Size(337, 113)
        Me.GridDiv.TabIndex = 8
        Me.GridDiv.TabStop = False
        Me.GridDiv.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDiv})
        '
        'GridViewDiv
        '
        Me.GridViewDiv.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewDiv.GridControl = Me.GridDiv
        Me.GridViewDiv.Name = "GridViewDiv"
        Me.GridViewDiv.OptionsBehavior.Editable = False
        Me.GridViewDiv.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewDiv.OptionsView.ColumnAutoWidth = False
        Me.GridViewDiv.OptionsView.ShowGroupPanel = False
        Me.GridViewDiv.OptionsView.ShowIndicator = False
        '
        'btnRemoveDiv
        '
        Me.btnRemoveDiv.Appearance.Options.UseTextOptions = True
        Me.btnRemoveDiv.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRemoveDiv.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveDiv.ImageIndex = 7
        Me.btnRemoveDiv.Location = New System.Drawing.Point(2, 133)
        Me.btnRemoveDiv.Name = "btnRemoveDiv"
        Me.btnRemoveDiv.Size = New System.Drawing.Size(337, 28)
        Me.btnRemoveDiv.TabIndex = 24
        Me.btnRemoveDiv.TabStop = False
        Me.btnRemoveDiv.Text = "Remove Selected Division"
        '
        'btnRefreshDiv
        '
        Me.btnRefreshDiv.Appearance.Options.UseTextOptions = True
        Me.btnRefreshDiv.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRefreshDiv.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshDiv.ImageIndex = 7
        Me.btnRefreshDiv.Location = New System.Drawing.Point(2, 161)
        Me.btnRefreshDiv.Name = "btnRefreshDiv"
        Me.btnRefreshDiv.Size = New System.Drawing.Size(337, 28)
        Me.btnRefreshDiv.TabIndex = 16
        Me.btnRefreshDiv.TabStop = False
        Me.btnRefreshDiv.Text = "Refresh List"
        '
        'gcCusts
        '
        Me.gcCusts.Controls.Add(Me.pBtns)
        Me.gcCusts.Controls.Add(Me.pTicks)
        Me.gcCusts.Controls.Add(Me.PanelControl1)
        Me.gcCusts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcCusts.Location = New System.Drawing.Point(341, 0)
        Me.gcCusts.Name = "gcCusts"
        Me.gcCusts.Size = New System.Drawing.Size(607, 386)
        Me.gcCusts.TabIndex = 25
        Me.gcCusts.Text = "Customer Type Details"
        '
        'pBtns
        '
        Me.pBtns.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pBtns.Controls.Add(Me.btnClearCust)
        Me.pBtns.Controls.Add(Me.btnUpdateCust)
        Me.pBtns.Controls.Add(Me.btnAddNewCust)
        Me.pBtns.Dock = System.Windows.Forms.DockStyle.Top
        Me.pBtns.Location = New System.Drawing.Point(2, 248)
        Me.pBtns.Name = "pBtns"
        Me.pBtns.Size = New System.Drawing.Size(603, 41)
        Me.pBtns.TabIndex = 53
        '
        'btnClearCust
        '
        Me.btnClearCust.Appearance.Options.UseTextOptions = True
        Me.btnClearCust.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClearCust.ImageIndex = 7
        Me.btnClearCust.Location = New System.Drawing.Point(269, 6)
        Me.btnClearCust.Name = "btnClearCust"
        Me.btnClearCust.Size = New System.Drawing.Size(104, 28)
        Me.btnClearCust.TabIndex = 12
        Me.btnClearCust.Text = "Clear Details"
        '
        'btnUpdateCust
        '
        Me.btnUpdateCust.Appearance.Options.UseTextOptions = True
        Me.btnUpdateCust.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateCust.ImageIndex = 7
        Me.btnUpdateCust.Location = New System.Drawing.Point(157, 6)
        Me.btnUpdateCust.Name = "btnUpdateCust"
        Me.btnUpdateCust.Size = New System.Drawing.Size(104, 28)
        Me.btnUpdateCust.TabIndex = 11
        Me.btnUpdateCust.Text = "Update"
        '
        'btnAddNewCust
        '
        Me.btnAddNewCust.Appearance.Options.UseTextOptions = True
        Me.btnAddNewCust.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddNewCust.ImageIndex = 7
        Me.btnAddNewCust.Location = New System.Drawing.Point(45, 6)
        Me.btnAddNewCust.Name = "btnAddNewCust"
        Me.btnAddNewCust.Size = New System.Drawing.Size(104, 28)
        Me.btnAddNewCust.TabIndex = 10
        Me.btnAddNewCust.Text = "Add New"
        '
        'pTicks
        '
        Me.pTicks.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pTicks.Controls.Add(Me.chkboxIncAck)
        Me.pTicks.Controls.Add(Me.chkboxOverRideDisc)
        Me.pTicks.Controls.Add(Me.chkboxAutoCalc)
        Me.pTicks.Controls.Add(Me.LabelControl9)
        Me.pTicks.Controls.Add(Me.ceBack)
        Me.pTicks.Controls.Add(Me.LabelControl3)
        Me.pTicks.Controls.Add(Me.ceFore)
        Me.pTicks.Controls.Add(Me.chkboxUseCred)
        Me.pTicks.Controls.Add(Me.chkboxLimitDelDates)
        Me.pTicks.Controls.Add(Me.chkboxUseOutletDisc)
        Me.pTicks.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTicks.Location = New System.Drawing.Point(2, 96)
        Me.pTicks.Name = "pTicks"
        Me.pTicks.Size = New System.Drawing.Size(603, 152)
        Me.pTicks.TabIndex = 52
        '
        'chkboxIncAck
        '
        Me.chkboxIncAck.Location = New System.Drawing.Point(45, 125)
        Me.chkboxIncAck.Name = "chkboxIncAck"
        Me.chkboxIncAck.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxIncAck.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxIncAck.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxIncAck.Properties.AutoHeight = False
        Me.chkboxIncAck.Properties.Caption = "For Sales Order Include in 'Generate Acknowledgement' check"
        Me.chkboxIncAck.Size = New System.Drawing.Size(384, 24)
        Me.chkboxIncAck.TabIndex = 9
        '
        'chkboxOverRideDisc
        '
        Me.chkboxOverRideDisc.Location = New System.Drawing.Point(45, 99)
        Me.chkboxOverRideDisc.Name = "chkboxOverRideDisc"
        Me.chkboxOverRideDisc.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxOverRideDisc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxOverRideDisc.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxOverRideDisc.Properties.AutoHeight = False
        Me.chkboxOverRideDisc.Properties.Caption = "Override Cross Charge Discount and Use Customer Specific Value"
        Me.chkboxOverRideDisc.Size = New System.Drawing.Size(384, 24)
        Me.chkboxOverRideDisc.TabIndex = 8
        '
        'chkboxAutoCalc
        '
        Me.chkboxAutoCalc.Location = New System.Drawing.Point(45, 0)
        Me.chkboxAutoCalc.Name = "chkboxAutoCalc"
        Me.chkboxAutoCalc.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxAutoCalc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxAutoCalc.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxAutoCalc.Properties.AutoHeight = False
        Me.chkboxAutoCalc.Properties.Caption = "For Sales Orders 'Auto Calculate' Invoice values"
        Me.chkboxAutoCalc.Size = New System.Drawing.Size(264, 24)
        Me.chkboxAutoCalc.TabIndex = 4
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(349, 39)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl9.TabIndex = 48
        Me.LabelControl9.Text = "Note Back Colour"
        '
        'ceBack
        '
        Me.ceBack.EditValue = System.Drawing.Color.White
        Me.ceBack.Location = New System.Drawing.Point(445, 39)
        Me.ceBack.Name = "ceBack"
        Me.ceBack.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceBack.Properties.Appearance.Options.UseFont = True
        Me.ceBack.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ceBack.Properties.ShowSystemColors = False
        Me.ceBack.Size = New System.Drawing.Size(48, 29)
        Me.ceBack.TabIndex = 47
        Me.ceBack.TabStop = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(349, 7)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl3.TabIndex = 44
        Me.LabelControl3.Text = "Note Fore Colour"
        '
        'ceFore
        '
        Me.ceFore.EditValue = System.Drawing.Color.Black
        Me.ceFore.Location = New System.Drawing.Point(445, 7)
        Me.ceFore.Name = "ceFore"
        Me.ceFore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceFore.Properties.Appearance.Options.UseFont = True
        Me.ceFore.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ceFore.Properties.ShowSystemColors = False
        Me.ceFore.Size = New System.Drawing.Size(48, 29)
        Me.ceFore.TabIndex = 43
        Me.ceFore.TabStop = False
        '
        'chkboxUseCred
        '
        Me.chkboxUseCred.Location = New System.Drawing.Point(45, 47)
        Me.chkboxUseCred.Name = "chkboxUseCred"
        Me.chkboxUseCred.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxUseCred.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxUseCred.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxUseCred.Properties.AutoHeight = False
        Me.chkboxUseCred.Properties.Caption = "Use 'Credit Limit' Checks"
        Me.chkboxUseCred.Size = New System.Drawing.Size(232, 24)
        Me.chkboxUseCred.TabIndex = 6
        '
        'chkboxLimitDelDates
        '
        Me.chkboxLimitDelDates.Location = New System.Drawing.Point(45, 68)
        Me.chkboxLimitDelDates.Name = "chkboxLimitDelDates"
        Me.chkboxLimitDelDates.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxLimitDelDates.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxLimitDelDates.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxLimitDelDates.Properties.AutoHeight = False
        Me.chkboxLimitDelDates.Properties.Caption = "For Sales Orders 'Limit Delivery Date' Choices to 1 Date until Full"
        Me.chkboxLimitDelDates.Size = New System.Drawing.Size(256, 31)
        Me.chkboxLimitDelDates.TabIndex = 7
        '
        'chkboxUseOutletDisc
        '
        Me.chkboxUseOutletDisc.Location = New System.Drawing.Point(45, 23)
        Me.chkboxUseOutletDisc.Name = "chkboxUseOutletDisc"
        Me.chkboxUseOutletDisc.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxUseOutletDisc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxUseOutletDisc.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxUseOutletDisc.Properties.AutoHeight = False
        Me.chkboxUseOutletDisc.Properties.Caption = "For Sales Orders Use My 'Outlet Discount'"
        Me.chkboxUseOutletDisc.Size = New System.Drawing.Size(232, 24)
        Me.chkboxUseOutletDisc.TabIndex = 5
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.txtNotes)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.txtCustCode)
        Me.PanelControl1.Controls.Add(Me.LabelControl24)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.cboxCustDivision)
        Me.PanelControl1.Controls.Add(Me.seCustDisc)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.lblCustID)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.txtCustName)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(603, 76)
        Me.PanelControl1.TabIndex = 51
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(288, 2)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(208, 72)
        Me.txtNotes.TabIndex = 46
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(240, 2)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(40, 24)
        Me.LabelControl8.TabIndex = 45
        Me.LabelControl8.Text = "Note"
        '
        'txtCustCode
        '
        Me.txtCustCode.EditValue = ""
        Me.txtCustCode.Location = New System.Drawing.Point(48, 26)
        Me.txtCustCode.Name = "txtCustCode"
        Me.txtCustCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCustCode.Properties.Appearance.Options.UseBackColor = True
        Me.txtCustCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustCode.Properties.MaxLength = 2
        Me.txtCustCode.Size = New System.Drawing.Size(40, 20)
        Me.txtCustCode.TabIndex = 1
        '
        'cboxCustDivision
        '
        Me.cboxCustDivision.Location = New System.Drawing.Point(48, 50)
        Me.cboxCustDivision.Name = "cboxCustDivision"
        Me.cboxCustDivision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxCustDivision.Size = New System.Drawing.Size(160, 20)
        Me.cboxCustDivision.TabIndex = 3
        '
        'seCustDisc
        '
        Me.seCustDisc.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seCustDisc.Location = New System.Drawing.Point(160, 26)
        Me.seCustDisc.Name = "seCustDisc"
        Me.seCustDisc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seCustDisc.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.seCustDisc.Size = New System.Drawing.Size(48, 20)
        Me.seCustDisc.TabIndex = 2
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(82, 28)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(72, 16)
        Me.LabelControl7.TabIndex = 39
        Me.LabelControl7.Text = "Discount %"
        '
        'lblCustID
        '
        Me.lblCustID.Appearance.Options.UseTextOptions = True
        Me.lblCustID.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblCustID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCustID.Location = New System.Drawing.Point(214, 32)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.Size = New System.Drawing.Size(68, 24)
        Me.lblCustID.TabIndex = 26
        Me.lblCustID.Text = "0"
        Me.lblCustID.Visible = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(0, 2)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(40, 24)
        Me.LabelControl6.TabIndex = 16
        Me.LabelControl6.Text = "Name"
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(48, 2)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCustName.Properties.Appearance.Options.UseBackColor = True
        Me.txtCustName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCustName.Properties.MaxLength = 30
        Me.txtCustName.Size = New System.Drawing.Size(192, 20)
        Me.txtCustName.TabIndex = 0
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Options.UseTextOptions = True
        Me.LabelControl24.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.Location = New System.Drawing.Point(-6, 52)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(48, 16)
        Me.LabelControl24.TabIndex = 42
        Me.LabelControl24.Text = "Division"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(-6, 28)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(48, 24)
        Me.LabelControl4.TabIndex = 18
        Me.LabelControl4.Text = "Code"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.GridCusts)
        Me.GroupControl2.Controls.Add(Me.btnRemoveCusts)
        Me.GroupControl2.Controls.Add(Me.btnRefreshCusts)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(341, 386)
        Me.GroupControl2.TabIndex = 15
        Me.GroupControl2.Text = "Current Customer Types"
        '
        'GridCusts
        '
        Me.GridCusts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCusts.EmbeddedNavigator.Name = ""
        Me.GridCusts.Location = New System.Drawing.Point(2, 20)
        Me.GridCusts.MainView = Me.GridViewCusts
        Me.GridCusts.Name = "GridCusts"
        Me.GridCusts.Size = New System.Drawing.Size(337, 308)
        Me.GridCusts.TabIndex = 8
        Me.GridCusts.TabStop = False
        Me.GridCusts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCusts})
        '
        'GridViewCusts
        '
        Me.GridViewCusts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewCusts.GridControl = Me.GridCusts
        Me.GridViewCusts.Name = "GridViewCusts"
        Me.GridViewCusts.OptionsBehavior.Editable = False
        Me.GridViewCusts.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCusts.OptionsView.ColumnAutoWidth = False
        Me.GridViewCusts.OptionsView.ShowGroupPanel = False
        Me.GridViewCusts.OptionsView.ShowIndicator = False
        '
        'btnRemoveCusts
        '
        Me.btnRemoveCusts.Appearance.Options.UseTextOptions = True
        Me.btnRemoveCusts.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRemoveCusts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveCusts.ImageIndex = 7
        Me.btnRemoveCusts.Location = New System.Drawing.Point(2, 328)
        Me.btnRemoveCusts.Name = "btnRemoveCusts"
        Me.btnRemoveCusts.Size = New System.Drawing.Size(337, 28)
        Me.btnRemoveCusts.TabIndex = 24
        Me.btnRemoveCusts.TabStop = False
        Me.btnRemoveCusts.Text = "Remove Selected Customer Type"
        '
        'btnRefreshCusts
        '
        Me.btnRefreshCusts.Appearance.Options.UseTextOptions = True
        Me.btnRefreshCusts.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRefreshCusts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshCusts.ImageIndex = 7
        Me.btnRefreshCusts.Location = New System.Drawing.Point(2, 356)
        Me.btnRefreshCusts.Name = "btnRefreshCusts"
        Me.btnRefreshCusts.Size = New System.Drawing.Size(337, 28)
        Me.btnRefreshCusts.TabIndex = 16
        Me.btnRefreshCusts.TabStop = False
        Me.btnRefreshCusts.Text = "Refresh List"
        '
        'frmCustTypes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 604)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCustTypes"
        Me.ShowInTaskbar = False
        Me.pTop.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcDiv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcDiv.ResumeLayout(False)
        CType(Me.seDivDisc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDivCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDivName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridDiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcCusts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcCusts.ResumeLayout(False)
        CType(Me.pBtns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pBtns.ResumeLayout(False)
        CType(Me.pTicks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pTicks.ResumeLayout(False)
        CType(Me.chkboxIncAck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxOverRideDisc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxAutoCalc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceBack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceFore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxUseCred.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxLimitDelDates.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxUseOutletDisc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxCustDivision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seCustDisc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridCusts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCusts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridDiv As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDiv As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRemoveDiv As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefreshDiv As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridCusts As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCusts As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRemoveCusts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefreshCusts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcDiv As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDivID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClearDiv As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateDiv As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDivCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddNewDiv As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDivName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gcCusts As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblCustID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClearCust As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateCust As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCustCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddNewCust As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCustName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents seCustDisc As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxCustDivision As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkboxAutoCalc As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxUseOutletDisc As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxUseCred As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxLimitDelDates As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceFore As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents txtNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceBack As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents chkboxOverRideDisc As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxIncAck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pTicks As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pBtns As DevExpress.XtraEditors.PanelControl
    Friend WithEvents seDivDisc As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
End Class
