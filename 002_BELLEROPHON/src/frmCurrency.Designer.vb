<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCurrency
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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridCurr = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCurr = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnSetHomeCurr = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddNewCurr = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCurrName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCurrAbr = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCurrSym = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtExcRate = New DevExpress.XtraEditors.TextEdit()
        Me.gcCurrDetails = New DevExpress.XtraEditors.GroupControl()
        Me.lblID = New DevExpress.XtraEditors.LabelControl()
        Me.btnClearDetails = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.gcVAT = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.GridVAT = New DevExpress.XtraGrid.GridControl()
        Me.GridViewVAT = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.btnRemoveVAT = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSetDefVAT = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRefreshVAT = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.lblVATID = New DevExpress.XtraEditors.LabelControl()
        Me.btnClearVATDetails = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUpdateVAT = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVATDesc = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVATValue = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtVATCode = New DevExpress.XtraEditors.TextEdit()
        Me.btnAddNewVAT = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridCurr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCurr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrAbr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrSym.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExcRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcCurrDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcCurrDetails.SuspendLayout()
        CType(Me.gcVAT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcVAT.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridVAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewVAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtVATDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVATValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVATCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridCurr)
        Me.GroupControl1.Controls.Add(Me.btnSetHomeCurr)
        Me.GroupControl1.Controls.Add(Me.btnRemove)
        Me.GroupControl1.Controls.Add(Me.btnRefresh)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(360, 570)
        Me.GroupControl1.TabIndex = 13
        Me.GroupControl1.Text = "Current Currencies"
        '
        'GridCurr
        '
        Me.GridCurr.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridCurr.EmbeddedNavigator
        '
        Me.GridCurr.EmbeddedNavigator.Name = ""
        Me.GridCurr.Location = New System.Drawing.Point(2, 20)
        Me.GridCurr.MainView = Me.GridViewCurr
        Me.GridCurr.Name = "GridCurr"
        Me.GridCurr.Size = New System.Drawing.Size(356, 464)
        Me.GridCurr.TabIndex = 8
        Me.GridCurr.TabStop = False
        Me.GridCurr.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCurr})
        '
        'GridViewCurr
        '
        Me.GridViewCurr.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewCurr.GridControl = Me.GridCurr
        Me.GridViewCurr.Name = "GridViewCurr"
        Me.GridViewCurr.OptionsBehavior.Editable = False
        Me.GridViewCurr.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCurr.OptionsView.ColumnAutoWidth = False
        Me.GridViewCurr.OptionsView.ShowGroupPanel = False
        Me.GridViewCurr.OptionsView.ShowIndicator = False
        '
        'btnSetHomeCurr
        '
        Me.btnSetHomeCurr.Appearance.Options.UseTextOptions = True
        Me.btnSetHomeCurr.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSetHomeCurr.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSetHomeCurr.ImageIndex = 7
        Me.btnSetHomeCurr.Location = New System.Drawing.Point(2, 484)
        Me.btnSetHomeCurr.Name = "btnSetHomeCurr"
        Me.btnSetHomeCurr.Size = New System.Drawing.Size(356, 28)
        Me.btnSetHomeCurr.TabIndex = 17
        Me.btnSetHomeCurr.TabStop = False
        Me.btnSetHomeCurr.Text = "Set Selected as Home Currency"
        '
        'btnRemove
        '
        Me.btnRemove.Appearance.Options.UseTextOptions = True
        Me.btnRemove.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRemove.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemove.ImageIndex = 7
        Me.btnRemove.Location = New System.Drawing.Point(2, 512)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(356, 28)
        Me.btnRemove.TabIndex = 24
        Me.btnRemove.TabStop = False
        Me.btnRemove.Text = "Remove Selected Currency"
        '
        'btnRefresh
        '
        Me.btnRefresh.Appearance.Options.UseTextOptions = True
        Me.btnRefresh.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.ImageIndex = 7
        Me.btnRefresh.Location = New System.Drawing.Point(2, 540)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(356, 28)
        Me.btnRefresh.TabIndex = 16
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        '
        'btnAddNewCurr
        '
        Me.btnAddNewCurr.Appearance.Options.UseTextOptions = True
        Me.btnAddNewCurr.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddNewCurr.ImageIndex = 7
        Me.btnAddNewCurr.Location = New System.Drawing.Point(128, 120)
        Me.btnAddNewCurr.Name = "btnAddNewCurr"
        Me.btnAddNewCurr.Size = New System.Drawing.Size(104, 28)
        Me.btnAddNewCurr.TabIndex = 4
        Me.btnAddNewCurr.Text = "Add New"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(32, 24)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl2.TabIndex = 16
        Me.LabelControl2.Text = "Currency Name"
        '
        'txtCurrName
        '
        Me.txtCurrName.Location = New System.Drawing.Point(128, 24)
        Me.txtCurrName.Name = "txtCurrName"
        Me.txtCurrName.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCurrName.Properties.Appearance.Options.UseBackColor = True
        Me.txtCurrName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCurrName.Properties.MaxLength = 255
        Me.txtCurrName.Size = New System.Drawing.Size(192, 20)
        Me.txtCurrName.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(8, 48)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(112, 24)
        Me.LabelControl1.TabIndex = 18
        Me.LabelControl1.Text = "Currency Abbreviation"
        '
        'txtCurrAbr
        '
        Me.txtCurrAbr.EditValue = ""
        Me.txtCurrAbr.Location = New System.Drawing.Point(128, 48)
        Me.txtCurrAbr.Name = "txtCurrAbr"
        Me.txtCurrAbr.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCurrAbr.Properties.Appearance.Options.UseBackColor = True
        Me.txtCurrAbr.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCurrAbr.Properties.MaxLength = 3
        Me.txtCurrAbr.Size = New System.Drawing.Size(40, 20)
        Me.txtCurrAbr.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(8, 72)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(112, 24)
        Me.LabelControl3.TabIndex = 20
        Me.LabelControl3.Text = "Currency Symbol"
        '
        'txtCurrSym
        '
        Me.txtCurrSym.EditValue = ""
        Me.txtCurrSym.Location = New System.Drawing.Point(128, 72)
        Me.txtCurrSym.Name = "txtCurrSym"
        Me.txtCurrSym.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCurrSym.Properties.Appearance.Options.UseBackColor = True
        Me.txtCurrSym.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCurrSym.Properties.MaxLength = 3
        Me.txtCurrSym.Size = New System.Drawing.Size(40, 20)
        Me.txtCurrSym.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(8, 96)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(112, 24)
        Me.LabelControl4.TabIndex = 22
        Me.LabelControl4.Text = "Exchange Rate"
        '
        'txtExcRate
        '
        Me.txtExcRate.Location = New System.Drawing.Point(128, 96)
        Me.txtExcRate.Name = "txtExcRate"
        Me.txtExcRate.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtExcRate.Properties.Appearance.Options.UseBackColor = True
        Me.txtExcRate.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtExcRate.Properties.MaxLength = 10
        Me.txtExcRate.Size = New System.Drawing.Size(96, 20)
        Me.txtExcRate.TabIndex = 3
        '
        'gcCurrDetails
        '
        Me.gcCurrDetails.Controls.Add(Me.lblID)
        Me.gcCurrDetails.Controls.Add(Me.btnClearDetails)
        Me.gcCurrDetails.Controls.Add(Me.btnUpdate)
        Me.gcCurrDetails.Controls.Add(Me.LabelControl4)
        Me.gcCurrDetails.Controls.Add(Me.txtExcRate)
        Me.gcCurrDetails.Controls.Add(Me.LabelControl3)
        Me.gcCurrDetails.Controls.Add(Me.txtCurrSym)
        Me.gcCurrDetails.Controls.Add(Me.LabelControl1)
        Me.gcCurrDetails.Controls.Add(Me.txtCurrAbr)
        Me.gcCurrDetails.Controls.Add(Me.btnAddNewCurr)
        Me.gcCurrDetails.Controls.Add(Me.LabelControl2)
        Me.gcCurrDetails.Controls.Add(Me.txtCurrName)
        Me.gcCurrDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.gcCurrDetails.Location = New System.Drawing.Point(360, 0)
        Me.gcCurrDetails.Name = "gcCurrDetails"
        Me.gcCurrDetails.Size = New System.Drawing.Size(578, 155)
        Me.gcCurrDetails.TabIndex = 23
        Me.gcCurrDetails.Text = "Currency Details"
        '
        'lblID
        '
        Me.lblID.Appearance.Options.UseTextOptions = True
        Me.lblID.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblID.Location = New System.Drawing.Point(240, 96)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(88, 24)
        Me.lblID.TabIndex = 26
        Me.lblID.Text = "0"
        Me.lblID.Visible = False
        '
        'btnClearDetails
        '
        Me.btnClearDetails.Appearance.Options.UseTextOptions = True
        Me.btnClearDetails.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClearDetails.ImageIndex = 7
        Me.btnClearDetails.Location = New System.Drawing.Point(352, 120)
        Me.btnClearDetails.Name = "btnClearDetails"
        Me.btnClearDetails.Size = New System.Drawing.Size(104, 28)
        Me.btnClearDetails.TabIndex = 25
        Me.btnClearDetails.TabStop = False
        Me.btnClearDetails.Text = "Clear Details"
        '
        'btnUpdate
        '
        Me.btnUpdate.Appearance.Options.UseTextOptions = True
        Me.btnUpdate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdate.ImageIndex = 7
        Me.btnUpdate.Location = New System.Drawing.Point(240, 120)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(104, 28)
        Me.btnUpdate.TabIndex = 5
        Me.btnUpdate.Text = "Update"
        '
        'gcVAT
        '
        Me.gcVAT.Controls.Add(Me.PanelControl1)
        Me.gcVAT.Controls.Add(Me.PanelControl2)
        Me.gcVAT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcVAT.Location = New System.Drawing.Point(360, 155)
        Me.gcVAT.Name = "gcVAT"
        Me.gcVAT.Size = New System.Drawing.Size(578, 415)
        Me.gcVAT.TabIndex = 24
        Me.gcVAT.Text = "Home Currency *** Details"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.GridVAT)
        Me.PanelControl1.Controls.Add(Me.PanelControl3)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(574, 281)
        Me.PanelControl1.TabIndex = 28
        '
        'GridVAT
        '
        Me.GridVAT.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridVAT.EmbeddedNavigator
        '
        Me.GridVAT.EmbeddedNavigator.Name = ""
        Me.GridVAT.Location = New System.Drawing.Point(200, 3)
        Me.GridVAT.MainView = Me.GridViewVAT
        Me.GridVAT.Name = "GridVAT"
        Me.GridVAT.Size = New System.Drawing.Size(371, 275)
        Me.GridVAT.TabIndex = 27
        Me.GridVAT.TabStop = False
        Me.GridVAT.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewVAT})
        '
        'GridViewVAT
        '
        Me.GridViewVAT.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewVAT.GridControl = Me.GridVAT
        Me.GridViewVAT.Name = "GridViewVAT"
        Me.GridViewVAT.OptionsBehavior.Editable = False
        Me.GridViewVAT.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewVAT.OptionsView.ColumnAutoWidth = False
        Me.GridViewVAT.OptionsView.ShowGroupPanel = False
        Me.GridViewVAT.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.btnRemoveVAT)
        Me.PanelControl3.Controls.Add(Me.btnSetDefVAT)
        Me.PanelControl3.Controls.Add(Me.btnRefreshVAT)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl3.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(197, 275)
        Me.PanelControl3.TabIndex = 31
        '
        'btnRemoveVAT
        '
        Me.btnRemoveVAT.Appearance.Options.UseTextOptions = True
        Me.btnRemoveVAT.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveVAT.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveVAT.ImageIndex = 7
        Me.btnRemoveVAT.Location = New System.Drawing.Point(3, 188)
        Me.btnRemoveVAT.Name = "btnRemoveVAT"
        Me.btnRemoveVAT.Size = New System.Drawing.Size(191, 28)
        Me.btnRemoveVAT.TabIndex = 28
        Me.btnRemoveVAT.TabStop = False
        Me.btnRemoveVAT.Text = "Remove Selected Value"
        '
        'btnSetDefVAT
        '
        Me.btnSetDefVAT.Appearance.Options.UseTextOptions = True
        Me.btnSetDefVAT.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnSetDefVAT.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSetDefVAT.ImageIndex = 7
        Me.btnSetDefVAT.Location = New System.Drawing.Point(3, 216)
        Me.btnSetDefVAT.Name = "btnSetDefVAT"
        Me.btnSetDefVAT.Size = New System.Drawing.Size(191, 28)
        Me.btnSetDefVAT.TabIndex = 29
        Me.btnSetDefVAT.TabStop = False
        Me.btnSetDefVAT.Text = "Set Selected as Default Value"
        '
        'btnRefreshVAT
        '
        Me.btnRefreshVAT.Appearance.Options.UseTextOptions = True
        Me.btnRefreshVAT.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRefreshVAT.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshVAT.ImageIndex = 7
        Me.btnRefreshVAT.Location = New System.Drawing.Point(3, 244)
        Me.btnRefreshVAT.Name = "btnRefreshVAT"
        Me.btnRefreshVAT.Size = New System.Drawing.Size(191, 28)
        Me.btnRefreshVAT.TabIndex = 30
        Me.btnRefreshVAT.TabStop = False
        Me.btnRefreshVAT.Text = "Refresh List"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.lblVATID)
        Me.PanelControl2.Controls.Add(Me.btnClearVATDetails)
        Me.PanelControl2.Controls.Add(Me.btnUpdateVAT)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.txtVATDesc)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.txtVATValue)
        Me.PanelControl2.Controls.Add(Me.LabelControl8)
        Me.PanelControl2.Controls.Add(Me.txtVATCode)
        Me.PanelControl2.Controls.Add(Me.btnAddNewVAT)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(2, 301)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(574, 112)
        Me.PanelControl2.TabIndex = 29
        '
        'lblVATID
        '
        Me.lblVATID.Appearance.Options.UseTextOptions = True
        Me.lblVATID.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblVATID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblVATID.Location = New System.Drawing.Point(360, 56)
        Me.lblVATID.Name = "lblVATID"
        Me.lblVATID.Size = New System.Drawing.Size(88, 24)
        Me.lblVATID.TabIndex = 26
        Me.lblVATID.Text = "0"
        Me.lblVATID.Visible = False
        '
        'btnClearVATDetails
        '
        Me.btnClearVATDetails.Appearance.Options.UseTextOptions = True
        Me.btnClearVATDetails.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClearVATDetails.ImageIndex = 7
        Me.btnClearVATDetails.Location = New System.Drawing.Point(344, 80)
        Me.btnClearVATDetails.Name = "btnClearVATDetails"
        Me.btnClearVATDetails.Size = New System.Drawing.Size(104, 28)
        Me.btnClearVATDetails.TabIndex = 25
        Me.btnClearVATDetails.TabStop = False
        Me.btnClearVATDetails.Text = "Clear Details"
        '
        'btnUpdateVAT
        '
        Me.btnUpdateVAT.Appearance.Options.UseTextOptions = True
        Me.btnUpdateVAT.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateVAT.ImageIndex = 7
        Me.btnUpdateVAT.Location = New System.Drawing.Point(232, 80)
        Me.btnUpdateVAT.Name = "btnUpdateVAT"
        Me.btnUpdateVAT.Size = New System.Drawing.Size(104, 28)
        Me.btnUpdateVAT.TabIndex = 5
        Me.btnUpdateVAT.Text = "Update"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(32, 56)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(80, 24)
        Me.LabelControl6.TabIndex = 22
        Me.LabelControl6.Text = "Description"
        '
        'txtVATDesc
        '
        Me.txtVATDesc.Location = New System.Drawing.Point(120, 56)
        Me.txtVATDesc.Name = "txtVATDesc"
        Me.txtVATDesc.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtVATDesc.Properties.Appearance.Options.UseBackColor = True
        Me.txtVATDesc.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVATDesc.Properties.MaxLength = 25
        Me.txtVATDesc.Size = New System.Drawing.Size(176, 20)
        Me.txtVATDesc.TabIndex = 3
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(32, 32)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(80, 24)
        Me.LabelControl7.TabIndex = 20
        Me.LabelControl7.Text = "Value"
        '
        'txtVATValue
        '
        Me.txtVATValue.EditValue = ""
        Me.txtVATValue.Location = New System.Drawing.Point(120, 32)
        Me.txtVATValue.Name = "txtVATValue"
        Me.txtVATValue.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtVATValue.Properties.Appearance.Options.UseBackColor = True
        Me.txtVATValue.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVATValue.Size = New System.Drawing.Size(56, 20)
        Me.txtVATValue.TabIndex = 2
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(32, 8)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(80, 24)
        Me.LabelControl8.TabIndex = 18
        Me.LabelControl8.Text = "Code"
        '
        'txtVATCode
        '
        Me.txtVATCode.EditValue = ""
        Me.txtVATCode.Location = New System.Drawing.Point(120, 8)
        Me.txtVATCode.Name = "txtVATCode"
        Me.txtVATCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtVATCode.Properties.Appearance.Options.UseBackColor = True
        Me.txtVATCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVATCode.Properties.MaxLength = 10
        Me.txtVATCode.Size = New System.Drawing.Size(88, 20)
        Me.txtVATCode.TabIndex = 1
        '
        'btnAddNewVAT
        '
        Me.btnAddNewVAT.Appearance.Options.UseTextOptions = True
        Me.btnAddNewVAT.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddNewVAT.ImageIndex = 7
        Me.btnAddNewVAT.Location = New System.Drawing.Point(120, 80)
        Me.btnAddNewVAT.Name = "btnAddNewVAT"
        Me.btnAddNewVAT.Size = New System.Drawing.Size(104, 28)
        Me.btnAddNewVAT.TabIndex = 4
        Me.btnAddNewVAT.Text = "Add New"
        '
        'frmCurrency
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 570)
        Me.ControlBox = False
        Me.Controls.Add(Me.gcVAT)
        Me.Controls.Add(Me.gcCurrDetails)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCurrency"
        Me.ShowInTaskbar = False
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridCurr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCurr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrAbr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrSym.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExcRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcCurrDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcCurrDetails.ResumeLayout(False)
        CType(Me.gcVAT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcVAT.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.GridVAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewVAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.txtVATDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVATValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVATCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridCurr As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCurr As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnAddNewCurr As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCurrName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCurrAbr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCurrSym As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtExcRate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gcCurrDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearDetails As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSetHomeCurr As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcVAT As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridVAT As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewVAT As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblVATID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClearVATDetails As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateVAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVATDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVATValue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtVATCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddNewVAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnSetDefVAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveVAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefreshVAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
End Class
