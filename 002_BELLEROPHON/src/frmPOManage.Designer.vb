<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOManage
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.lblSYSID = New DevExpress.XtraEditors.LabelControl
        Me.txtPeriod1 = New DevExpress.XtraEditors.TextEdit
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtPstart = New DevExpress.XtraEditors.TextEdit
        Me.txtpEnd = New DevExpress.XtraEditors.TextEdit
        Me.txtpYear = New DevExpress.XtraEditors.TextEdit
        Me.txtPeriod = New DevExpress.XtraEditors.TextEdit
        Me.txtAnnualAllow = New DevExpress.XtraEditors.TextEdit
        Me.txtDeptSpendPeriod = New DevExpress.XtraEditors.TextEdit
        Me.txtName = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtCreditLimit = New DevExpress.XtraEditors.TextEdit
        Me.txtDeptSpend = New DevExpress.XtraEditors.TextEdit
        Me.chkboxOnStop = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton
        Me.txtAvailPeriodSpend = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.txtAvailSpend = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtPeriodSpend = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtCurrentBal = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.gcStaff = New DevExpress.XtraGrid.GridControl
        Me.gvStaff = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddAuth = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.gcAuthUsers = New DevExpress.XtraGrid.GridControl
        Me.gvAuthUsers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRemoveAuthUser = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefreshAuthUsers = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.gcCanAuth = New DevExpress.XtraGrid.GridControl
        Me.gvCanAuth = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRemoveCanAuthUser = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddCanAuthUser = New DevExpress.XtraEditors.SimpleButton
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtPeriod1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtPstart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtpEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtpYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnnualAllow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptSpendPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeptSpend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxOnStop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAvailPeriodSpend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAvailSpend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPeriodSpend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentBal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gcStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.gcAuthUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAuthUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.gcCanAuth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCanAuth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(868, 518)
        Me.SplitContainerControl1.SplitterPosition = 260
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.lblSYSID)
        Me.GroupControl1.Controls.Add(Me.txtPeriod1)
        Me.GroupControl1.Controls.Add(Me.btnRemove)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.txtAnnualAllow)
        Me.GroupControl1.Controls.Add(Me.txtDeptSpendPeriod)
        Me.GroupControl1.Controls.Add(Me.txtName)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.txtCreditLimit)
        Me.GroupControl1.Controls.Add(Me.txtDeptSpend)
        Me.GroupControl1.Controls.Add(Me.chkboxOnStop)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.btnAddNew)
        Me.GroupControl1.Controls.Add(Me.txtAvailPeriodSpend)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.btnUpdate)
        Me.GroupControl1.Controls.Add(Me.txtAvailSpend)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.txtPeriodSpend)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.txtCurrentBal)
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(868, 260)
        Me.GroupControl1.TabIndex = 93
        Me.GroupControl1.Text = "Staff members who can purchase and their spending details"
        '
        'lblSYSID
        '
        Me.lblSYSID.Location = New System.Drawing.Point(797, 91)
        Me.lblSYSID.Name = "lblSYSID"
        Me.lblSYSID.Size = New System.Drawing.Size(6, 13)
        Me.lblSYSID.TabIndex = 105
        Me.lblSYSID.Text = "0"
        Me.lblSYSID.Visible = False
        '
        'txtPeriod1
        '
        Me.txtPeriod1.Location = New System.Drawing.Point(395, 127)
        Me.txtPeriod1.Name = "txtPeriod1"
        Me.txtPeriod1.Properties.ReadOnly = True
        Me.txtPeriod1.Size = New System.Drawing.Size(81, 20)
        Me.txtPeriod1.TabIndex = 110
        Me.txtPeriod1.Visible = False
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(684, 230)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(161, 26)
        Me.btnRemove.TabIndex = 99
        Me.btnRemove.Text = "Remove as Purchaser"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(651, 62)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl13.TabIndex = 104
        Me.LabelControl13.Text = "Name"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.txtPstart)
        Me.GroupControl2.Controls.Add(Me.txtpEnd)
        Me.GroupControl2.Controls.Add(Me.txtpYear)
        Me.GroupControl2.Controls.Add(Me.txtPeriod)
        Me.GroupControl2.Location = New System.Drawing.Point(393, 178)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(219, 77)
        Me.GroupControl2.TabIndex = 106
        Me.GroupControl2.Text = "Period Details"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(116, 52)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl10.TabIndex = 113
        Me.LabelControl10.Text = "End"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(5, 52)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl9.TabIndex = 112
        Me.LabelControl9.Text = "Start"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(89, 26)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl8.TabIndex = 111
        Me.LabelControl8.Text = "Year"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(15, 26)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl7.TabIndex = 110
        Me.LabelControl7.Text = "No"
        '
        'txtPstart
        '
        Me.txtPstart.Location = New System.Drawing.Point(34, 49)
        Me.txtPstart.Name = "txtPstart"
        Me.txtPstart.Properties.ReadOnly = True
        Me.txtPstart.Size = New System.Drawing.Size(76, 20)
        Me.txtPstart.TabIndex = 109
        '
        'txtpEnd
        '
        Me.txtpEnd.Location = New System.Drawing.Point(140, 49)
        Me.txtpEnd.Name = "txtpEnd"
        Me.txtpEnd.Properties.ReadOnly = True
        Me.txtpEnd.Size = New System.Drawing.Size(74, 20)
        Me.txtpEnd.TabIndex = 108
        '
        'txtpYear
        '
        Me.txtpYear.Location = New System.Drawing.Point(117, 23)
        Me.txtpYear.Name = "txtpYear"
        Me.txtpYear.Properties.ReadOnly = True
        Me.txtpYear.Size = New System.Drawing.Size(97, 20)
        Me.txtpYear.TabIndex = 107
        '
        'txtPeriod
        '
        Me.txtPeriod.Location = New System.Drawing.Point(34, 23)
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Properties.ReadOnly = True
        Me.txtPeriod.Size = New System.Drawing.Size(40, 20)
        Me.txtPeriod.TabIndex = 106
        '
        'txtAnnualAllow
        '
        Me.txtAnnualAllow.Location = New System.Drawing.Point(684, 119)
        Me.txtAnnualAllow.Name = "txtAnnualAllow"
        Me.txtAnnualAllow.Properties.MaxLength = 10
        Me.txtAnnualAllow.Size = New System.Drawing.Size(102, 20)
        Me.txtAnnualAllow.TabIndex = 95
        '
        'txtDeptSpendPeriod
        '
        Me.txtDeptSpendPeriod.Location = New System.Drawing.Point(510, 153)
        Me.txtDeptSpendPeriod.Name = "txtDeptSpendPeriod"
        Me.txtDeptSpendPeriod.Properties.ReadOnly = True
        Me.txtDeptSpendPeriod.Size = New System.Drawing.Size(103, 20)
        Me.txtDeptSpendPeriod.TabIndex = 105
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(684, 59)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtName.Size = New System.Drawing.Size(161, 20)
        Me.txtName.TabIndex = 103
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(393, 156)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(111, 13)
        Me.LabelControl6.TabIndex = 104
        Me.LabelControl6.Text = "Dept Spend This Period"
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.Location = New System.Drawing.Point(684, 89)
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Properties.MaxLength = 10
        Me.txtCreditLimit.Size = New System.Drawing.Size(102, 20)
        Me.txtCreditLimit.TabIndex = 96
        '
        'txtDeptSpend
        '
        Me.txtDeptSpend.Location = New System.Drawing.Point(510, 127)
        Me.txtDeptSpend.Name = "txtDeptSpend"
        Me.txtDeptSpend.Properties.ReadOnly = True
        Me.txtDeptSpend.Size = New System.Drawing.Size(103, 20)
        Me.txtDeptSpend.TabIndex = 103
        '
        'chkboxOnStop
        '
        Me.chkboxOnStop.Location = New System.Drawing.Point(682, 142)
        Me.chkboxOnStop.Name = "chkboxOnStop"
        Me.chkboxOnStop.Properties.Caption = "On Stop"
        Me.chkboxOnStop.Size = New System.Drawing.Size(104, 18)
        Me.chkboxOnStop.TabIndex = 102
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(448, 130)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl5.TabIndex = 102
        Me.LabelControl5.Text = "Dept Spend"
        '
        'btnAddNew
        '
        Me.btnAddNew.Location = New System.Drawing.Point(684, 166)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(161, 26)
        Me.btnAddNew.TabIndex = 97
        Me.btnAddNew.Text = "Add as New Purchaser"
        '
        'txtAvailPeriodSpend
        '
        Me.txtAvailPeriodSpend.Location = New System.Drawing.Point(510, 101)
        Me.txtAvailPeriodSpend.Name = "txtAvailPeriodSpend"
        Me.txtAvailPeriodSpend.Properties.ReadOnly = True
        Me.txtAvailPeriodSpend.Size = New System.Drawing.Size(103, 20)
        Me.txtAvailPeriodSpend.TabIndex = 101
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl12.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(623, 111)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(53, 39)
        Me.LabelControl12.TabIndex = 101
        Me.LabelControl12.Text = "Annual Allowance"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(406, 104)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(98, 13)
        Me.LabelControl4.TabIndex = 100
        Me.LabelControl4.Tag = ""
        Me.LabelControl4.Text = "Available This Period"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(684, 198)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(161, 26)
        Me.btnUpdate.TabIndex = 98
        Me.btnUpdate.Text = "Update Purchaser Details"
        '
        'txtAvailSpend
        '
        Me.txtAvailSpend.Location = New System.Drawing.Point(510, 75)
        Me.txtAvailSpend.Name = "txtAvailSpend"
        Me.txtAvailSpend.Properties.ReadOnly = True
        Me.txtAvailSpend.Size = New System.Drawing.Size(103, 20)
        Me.txtAvailSpend.TabIndex = 99
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(625, 92)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl11.TabIndex = 100
        Me.LabelControl11.Text = "Credit Limit"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(461, 78)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl3.TabIndex = 98
        Me.LabelControl3.Text = "Available"
        '
        'txtPeriodSpend
        '
        Me.txtPeriodSpend.Location = New System.Drawing.Point(510, 49)
        Me.txtPeriodSpend.Name = "txtPeriodSpend"
        Me.txtPeriodSpend.Properties.ReadOnly = True
        Me.txtPeriodSpend.Size = New System.Drawing.Size(103, 20)
        Me.txtPeriodSpend.TabIndex = 97
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(418, 52)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl2.TabIndex = 96
        Me.LabelControl2.Text = "Spend This Period"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(427, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl1.TabIndex = 94
        Me.LabelControl1.Text = "Current Balance"
        '
        'txtCurrentBal
        '
        Me.txtCurrentBal.Location = New System.Drawing.Point(510, 23)
        Me.txtCurrentBal.Name = "txtCurrentBal"
        Me.txtCurrentBal.Properties.ReadOnly = True
        Me.txtCurrentBal.Size = New System.Drawing.Size(103, 20)
        Me.txtCurrentBal.TabIndex = 93
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.gcStaff)
        Me.PanelControl1.Controls.Add(Me.btnAddAuth)
        Me.PanelControl1.Controls.Add(Me.btnRefresh)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl1.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(385, 238)
        Me.PanelControl1.TabIndex = 92
        '
        'gcStaff
        '
        Me.gcStaff.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcStaff.EmbeddedNavigator
        '
        Me.gcStaff.EmbeddedNavigator.Name = ""
        Me.gcStaff.Location = New System.Drawing.Point(0, 0)
        Me.gcStaff.MainView = Me.gvStaff
        Me.gcStaff.Name = "gcStaff"
        Me.gcStaff.Size = New System.Drawing.Size(385, 186)
        Me.gcStaff.TabIndex = 91
        Me.gcStaff.TabStop = False
        Me.gcStaff.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvStaff})
        '
        'gvStaff
        '
        Me.gvStaff.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvStaff.GridControl = Me.gcStaff
        Me.gvStaff.Name = "gvStaff"
        Me.gvStaff.OptionsBehavior.Editable = False
        Me.gvStaff.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvStaff.OptionsView.ColumnAutoWidth = False
        Me.gvStaff.OptionsView.ShowGroupPanel = False
        Me.gvStaff.OptionsView.ShowIndicator = False
        '
        'btnAddAuth
        '
        Me.btnAddAuth.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddAuth.Location = New System.Drawing.Point(0, 186)
        Me.btnAddAuth.Name = "btnAddAuth"
        Me.btnAddAuth.Size = New System.Drawing.Size(385, 26)
        Me.btnAddAuth.TabIndex = 93
        Me.btnAddAuth.Text = "Add Selected as Authorisation User"
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 212)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(385, 26)
        Me.btnRefresh.TabIndex = 92
        Me.btnRefresh.Text = "Refresh List"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupControl3)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupControl4)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(868, 252)
        Me.SplitContainerControl2.SplitterPosition = 421
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.PanelControl2)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(421, 252)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "Authorisation users"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.gcAuthUsers)
        Me.PanelControl2.Controls.Add(Me.btnRemoveAuthUser)
        Me.PanelControl2.Controls.Add(Me.btnRefreshAuthUsers)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(417, 230)
        Me.PanelControl2.TabIndex = 93
        '
        'gcAuthUsers
        '
        Me.gcAuthUsers.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcAuthUsers.EmbeddedNavigator
        '
        Me.gcAuthUsers.EmbeddedNavigator.Name = ""
        Me.gcAuthUsers.Location = New System.Drawing.Point(0, 0)
        Me.gcAuthUsers.MainView = Me.gvAuthUsers
        Me.gcAuthUsers.Name = "gcAuthUsers"
        Me.gcAuthUsers.Size = New System.Drawing.Size(417, 178)
        Me.gcAuthUsers.TabIndex = 91
        Me.gcAuthUsers.TabStop = False
        Me.gcAuthUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvAuthUsers})
        '
        'gvAuthUsers
        '
        Me.gvAuthUsers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvAuthUsers.GridControl = Me.gcAuthUsers
        Me.gvAuthUsers.Name = "gvAuthUsers"
        Me.gvAuthUsers.OptionsBehavior.Editable = False
        Me.gvAuthUsers.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvAuthUsers.OptionsView.ColumnAutoWidth = False
        Me.gvAuthUsers.OptionsView.ShowGroupPanel = False
        Me.gvAuthUsers.OptionsView.ShowIndicator = False
        '
        'btnRemoveAuthUser
        '
        Me.btnRemoveAuthUser.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveAuthUser.Location = New System.Drawing.Point(0, 178)
        Me.btnRemoveAuthUser.Name = "btnRemoveAuthUser"
        Me.btnRemoveAuthUser.Size = New System.Drawing.Size(417, 26)
        Me.btnRemoveAuthUser.TabIndex = 93
        Me.btnRemoveAuthUser.Text = "Remove Selected as an Authorisation User"
        '
        'btnRefreshAuthUsers
        '
        Me.btnRefreshAuthUsers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshAuthUsers.Location = New System.Drawing.Point(0, 204)
        Me.btnRefreshAuthUsers.Name = "btnRefreshAuthUsers"
        Me.btnRefreshAuthUsers.Size = New System.Drawing.Size(417, 26)
        Me.btnRefreshAuthUsers.TabIndex = 92
        Me.btnRefreshAuthUsers.Text = "Refresh List"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.PanelControl3)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl4.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(441, 252)
        Me.GroupControl4.TabIndex = 1
        Me.GroupControl4.Text = "Staff members they can authorise"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.gcCanAuth)
        Me.PanelControl3.Controls.Add(Me.btnRemoveCanAuthUser)
        Me.PanelControl3.Controls.Add(Me.btnAddCanAuthUser)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(437, 230)
        Me.PanelControl3.TabIndex = 93
        '
        'gcCanAuth
        '
        Me.gcCanAuth.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcCanAuth.EmbeddedNavigator
        '
        Me.gcCanAuth.EmbeddedNavigator.Name = ""
        Me.gcCanAuth.Location = New System.Drawing.Point(0, 0)
        Me.gcCanAuth.MainView = Me.gvCanAuth
        Me.gcCanAuth.Name = "gcCanAuth"
        Me.gcCanAuth.Size = New System.Drawing.Size(437, 178)
        Me.gcCanAuth.TabIndex = 91
        Me.gcCanAuth.TabStop = False
        Me.gcCanAuth.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCanAuth})
        '
        'gvCanAuth
        '
        Me.gvCanAuth.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCanAuth.GridControl = Me.gcCanAuth
        Me.gvCanAuth.Name = "gvCanAuth"
        Me.gvCanAuth.OptionsBehavior.Editable = False
        Me.gvCanAuth.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCanAuth.OptionsView.ColumnAutoWidth = False
        Me.gvCanAuth.OptionsView.ShowGroupPanel = False
        Me.gvCanAuth.OptionsView.ShowIndicator = False
        '
        'btnRemoveCanAuthUser
        '
        Me.btnRemoveCanAuthUser.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveCanAuthUser.Location = New System.Drawing.Point(0, 178)
        Me.btnRemoveCanAuthUser.Name = "btnRemoveCanAuthUser"
        Me.btnRemoveCanAuthUser.Size = New System.Drawing.Size(437, 26)
        Me.btnRemoveCanAuthUser.TabIndex = 93
        Me.btnRemoveCanAuthUser.Text = "Remove Selected Staff Member from Authorisation User"
        '
        'btnAddCanAuthUser
        '
        Me.btnAddCanAuthUser.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddCanAuthUser.Location = New System.Drawing.Point(0, 204)
        Me.btnAddCanAuthUser.Name = "btnAddCanAuthUser"
        Me.btnAddCanAuthUser.Size = New System.Drawing.Size(437, 26)
        Me.btnAddCanAuthUser.TabIndex = 92
        Me.btnAddCanAuthUser.Text = "Add Staff Member to Authorisation User..."
        '
        'frmPOManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 518)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPOManage"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtPeriod1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtPstart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtpEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtpYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnnualAllow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptSpendPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeptSpend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxOnStop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAvailPeriodSpend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAvailSpend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPeriodSpend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentBal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gcStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.gcAuthUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAuthUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.gcCanAuth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCanAuth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gcStaff As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvStaff As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtCurrentBal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDeptSpendPeriod As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDeptSpend As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAvailPeriodSpend As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAvailSpend As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPeriodSpend As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtpYear As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPeriod As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPeriod1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPstart As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtpEnd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnnualAllow As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCreditLimit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddAuth As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxOnStop As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSYSID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gcAuthUsers As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvAuthUsers As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRemoveAuthUser As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefreshAuthUsers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gcCanAuth As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvCanAuth As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRemoveCanAuthUser As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddCanAuthUser As DevExpress.XtraEditors.SimpleButton
End Class
