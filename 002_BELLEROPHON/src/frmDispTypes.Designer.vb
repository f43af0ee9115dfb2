<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDispTypes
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
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GridDispTypes = New DevExpress.XtraGrid.GridControl
        Me.GridViewDispTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefreshList = New DevExpress.XtraEditors.SimpleButton
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.pControls = New DevExpress.XtraEditors.PanelControl
        Me.btnClearDetails = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton
        Me.pCodes = New DevExpress.XtraEditors.PanelControl
        Me.GridCodes = New DevExpress.XtraGrid.GridControl
        Me.GridViewCodes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.lblRecCount = New DevExpress.XtraEditors.LabelControl
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnUseCode = New DevExpress.XtraEditors.SimpleButton
        Me.pDetails = New DevExpress.XtraEditors.PanelControl
        Me.chkUseFuzzy = New DevExpress.XtraEditors.CheckEdit
        Me.lblRANGEID = New DevExpress.XtraEditors.LabelControl
        Me.lblSTOCKID = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtProdCode = New DevExpress.XtraEditors.ButtonEdit
        Me.sePrice = New DevExpress.XtraEditors.SpinEdit
        Me.seZ = New DevExpress.XtraEditors.SpinEdit
        Me.seY = New DevExpress.XtraEditors.SpinEdit
        Me.seX = New DevExpress.XtraEditors.SpinEdit
        Me.seMaxWeight = New DevExpress.XtraEditors.SpinEdit
        Me.txtCode = New DevExpress.XtraEditors.TextEdit
        Me.txtDesc = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.pTop.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridDispTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDispTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.pControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pControls.SuspendLayout()
        CType(Me.pCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCodes.SuspendLayout()
        CType(Me.GridCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.pDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pDetails.SuspendLayout()
        CType(Me.chkUseFuzzy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProdCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sePrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seMaxWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.Controls.Add(Me.LabelControl3)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(807, 13)
        Me.pTop.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(807, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "Dispatch Types"
        Me.LabelControl3.UseMnemonic = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 13)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraScrollableControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(807, 567)
        Me.SplitContainerControl1.SplitterPosition = 300
        Me.SplitContainerControl1.TabIndex = 7
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.GroupControl1)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(294, 561)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridDispTypes)
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(294, 561)
        Me.GroupControl1.TabIndex = 10
        Me.GroupControl1.Text = "Current Dispatch Types"
        '
        'GridDispTypes
        '
        Me.GridDispTypes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridDispTypes.EmbeddedNavigator
        '
        Me.GridDispTypes.EmbeddedNavigator.Name = ""
        Me.GridDispTypes.Location = New System.Drawing.Point(2, 20)
        Me.GridDispTypes.MainView = Me.GridViewDispTypes
        Me.GridDispTypes.Name = "GridDispTypes"
        Me.GridDispTypes.Size = New System.Drawing.Size(290, 483)
        Me.GridDispTypes.TabIndex = 9
        Me.GridDispTypes.TabStop = False
        Me.GridDispTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDispTypes})
        '
        'GridViewDispTypes
        '
        Me.GridViewDispTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewDispTypes.GridControl = Me.GridDispTypes
        Me.GridViewDispTypes.Name = "GridViewDispTypes"
        Me.GridViewDispTypes.OptionsBehavior.Editable = False
        Me.GridViewDispTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewDispTypes.OptionsView.ColumnAutoWidth = False
        Me.GridViewDispTypes.OptionsView.ShowGroupPanel = False
        Me.GridViewDispTypes.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.btnRemove)
        Me.PanelControl1.Controls.Add(Me.btnRefreshList)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(2, 503)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(290, 56)
        Me.PanelControl1.TabIndex = 10
        '
        'btnRemove
        '
        Me.btnRemove.Appearance.Options.UseTextOptions = True
        Me.btnRemove.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRemove.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemove.ImageIndex = 7
        Me.btnRemove.Location = New System.Drawing.Point(0, 0)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(290, 28)
        Me.btnRemove.TabIndex = 37
        Me.btnRemove.TabStop = False
        Me.btnRemove.Text = "Remove Selected Dispatch Type"
        '
        'btnRefreshList
        '
        Me.btnRefreshList.Appearance.Options.UseTextOptions = True
        Me.btnRefreshList.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRefreshList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshList.ImageIndex = 7
        Me.btnRefreshList.Location = New System.Drawing.Point(0, 28)
        Me.btnRefreshList.Name = "btnRefreshList"
        Me.btnRefreshList.Size = New System.Drawing.Size(290, 28)
        Me.btnRefreshList.TabIndex = 37
        Me.btnRefreshList.TabStop = False
        Me.btnRefreshList.Text = "Refresh List"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl2)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(495, 561)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.pControls)
        Me.GroupControl2.Controls.Add(Me.pCodes)
        Me.GroupControl2.Controls.Add(Me.pDetails)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(495, 561)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Dispatch Type Details"
        '
        'pControls
        '
        Me.pControls.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pControls.Controls.Add(Me.btnClearDetails)
        Me.pControls.Controls.Add(Me.btnUpdate)
        Me.pControls.Controls.Add(Me.btnAddNew)
        Me.pControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.pControls.Location = New System.Drawing.Point(2, 216)
        Me.pControls.Name = "pControls"
        Me.pControls.Size = New System.Drawing.Size(491, 31)
        Me.pControls.TabIndex = 29
        '
        'btnClearDetails
        '
        Me.btnClearDetails.Appearance.Options.UseTextOptions = True
        Me.btnClearDetails.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClearDetails.ImageIndex = 7
        Me.btnClearDetails.Location = New System.Drawing.Point(244, 0)
        Me.btnClearDetails.Name = "btnClearDetails"
        Me.btnClearDetails.Size = New System.Drawing.Size(104, 28)
        Me.btnClearDetails.TabIndex = 11
        Me.btnClearDetails.Text = "Clear Details"
        '
        'btnUpdate
        '
        Me.btnUpdate.Appearance.Options.UseTextOptions = True
        Me.btnUpdate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdate.ImageIndex = 7
        Me.btnUpdate.Location = New System.Drawing.Point(114, 0)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(104, 28)
        Me.btnUpdate.TabIndex = 10
        Me.btnUpdate.Text = "Update"
        '
        'btnAddNew
        '
        Me.btnAddNew.Appearance.Options.UseTextOptions = True
        Me.btnAddNew.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddNew.ImageIndex = 7
        Me.btnAddNew.Location = New System.Drawing.Point(0, 0)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(104, 28)
        Me.btnAddNew.TabIndex = 9
        Me.btnAddNew.Text = "Add New"
        '
        'pCodes
        '
        Me.pCodes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pCodes.Controls.Add(Me.GridCodes)
        Me.pCodes.Controls.Add(Me.PanelControl2)
        Me.pCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCodes.Location = New System.Drawing.Point(2, 216)
        Me.pCodes.Name = "pCodes"
        Me.pCodes.Size = New System.Drawing.Size(491, 343)
        Me.pCodes.TabIndex = 31
        Me.pCodes.Visible = False
        '
        'GridCodes
        '
        Me.GridCodes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridCodes.EmbeddedNavigator
        '
        Me.GridCodes.EmbeddedNavigator.Name = ""
        Me.GridCodes.Location = New System.Drawing.Point(0, 0)
        Me.GridCodes.MainView = Me.GridViewCodes
        Me.GridCodes.Name = "GridCodes"
        Me.GridCodes.Size = New System.Drawing.Size(491, 314)
        Me.GridCodes.TabIndex = 10
        Me.GridCodes.TabStop = False
        Me.GridCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCodes})
        '
        'GridViewCodes
        '
        Me.GridViewCodes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewCodes.GridControl = Me.GridCodes
        Me.GridViewCodes.Name = "GridViewCodes"
        Me.GridViewCodes.OptionsBehavior.Editable = False
        Me.GridViewCodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCodes.OptionsView.ColumnAutoWidth = False
        Me.GridViewCodes.OptionsView.ShowGroupPanel = False
        Me.GridViewCodes.OptionsView.ShowIndicator = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.lblRecCount)
        Me.PanelControl2.Controls.Add(Me.btnCancel)
        Me.PanelControl2.Controls.Add(Me.btnUseCode)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 314)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(491, 29)
        Me.PanelControl2.TabIndex = 11
        '
        'lblRecCount
        '
        Me.lblRecCount.Location = New System.Drawing.Point(242, 8)
        Me.lblRecCount.Name = "lblRecCount"
        Me.lblRecCount.Size = New System.Drawing.Size(6, 13)
        Me.lblRecCount.TabIndex = 32
        Me.lblRecCount.Text = "0"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.Options.UseTextOptions = True
        Me.btnCancel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCancel.ImageIndex = 7
        Me.btnCancel.Location = New System.Drawing.Point(114, 1)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 28)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        '
        'btnUseCode
        '
        Me.btnUseCode.Appearance.Options.UseTextOptions = True
        Me.btnUseCode.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUseCode.ImageIndex = 7
        Me.btnUseCode.Location = New System.Drawing.Point(1, 0)
        Me.btnUseCode.Name = "btnUseCode"
        Me.btnUseCode.Size = New System.Drawing.Size(104, 28)
        Me.btnUseCode.TabIndex = 11
        Me.btnUseCode.Text = "Use Code"
        '
        'pDetails
        '
        Me.pDetails.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pDetails.Controls.Add(Me.chkUseFuzzy)
        Me.pDetails.Controls.Add(Me.lblRANGEID)
        Me.pDetails.Controls.Add(Me.lblSTOCKID)
        Me.pDetails.Controls.Add(Me.LabelControl11)
        Me.pDetails.Controls.Add(Me.txtProdCode)
        Me.pDetails.Controls.Add(Me.sePrice)
        Me.pDetails.Controls.Add(Me.seZ)
        Me.pDetails.Controls.Add(Me.seY)
        Me.pDetails.Controls.Add(Me.seX)
        Me.pDetails.Controls.Add(Me.seMaxWeight)
        Me.pDetails.Controls.Add(Me.txtCode)
        Me.pDetails.Controls.Add(Me.txtDesc)
        Me.pDetails.Controls.Add(Me.LabelControl9)
        Me.pDetails.Controls.Add(Me.LabelControl8)
        Me.pDetails.Controls.Add(Me.LabelControl7)
        Me.pDetails.Controls.Add(Me.LabelControl6)
        Me.pDetails.Controls.Add(Me.LabelControl5)
        Me.pDetails.Controls.Add(Me.LabelControl4)
        Me.pDetails.Controls.Add(Me.LabelControl1)
        Me.pDetails.Controls.Add(Me.LabelControl2)
        Me.pDetails.Controls.Add(Me.txtName)
        Me.pDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.pDetails.Location = New System.Drawing.Point(2, 20)
        Me.pDetails.Name = "pDetails"
        Me.pDetails.Size = New System.Drawing.Size(491, 196)
        Me.pDetails.TabIndex = 30
        '
        'chkUseFuzzy
        '
        Me.chkUseFuzzy.Location = New System.Drawing.Point(258, 166)
        Me.chkUseFuzzy.Name = "chkUseFuzzy"
        Me.chkUseFuzzy.Properties.Caption = "Use Fuzzy Search"
        Me.chkUseFuzzy.Size = New System.Drawing.Size(128, 18)
        Me.chkUseFuzzy.TabIndex = 32
        '
        'lblRANGEID
        '
        Me.lblRANGEID.Location = New System.Drawing.Point(282, 83)
        Me.lblRANGEID.Name = "lblRANGEID"
        Me.lblRANGEID.Size = New System.Drawing.Size(6, 13)
        Me.lblRANGEID.TabIndex = 31
        Me.lblRANGEID.Text = "0"
        Me.lblRANGEID.Visible = False
        '
        'lblSTOCKID
        '
        Me.lblSTOCKID.Location = New System.Drawing.Point(282, 64)
        Me.lblSTOCKID.Name = "lblSTOCKID"
        Me.lblSTOCKID.Size = New System.Drawing.Size(6, 13)
        Me.lblSTOCKID.TabIndex = 30
        Me.lblSTOCKID.Text = "0"
        Me.lblSTOCKID.Visible = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(2, 162)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(106, 24)
        Me.LabelControl11.TabIndex = 29
        Me.LabelControl11.Text = "Link to Product Code"
        '
        'txtProdCode
        '
        Me.txtProdCode.Location = New System.Drawing.Point(114, 164)
        Me.txtProdCode.Name = "txtProdCode"
        Me.txtProdCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtProdCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdCode.Size = New System.Drawing.Size(138, 20)
        Me.txtProdCode.TabIndex = 8
        '
        'sePrice
        '
        Me.sePrice.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.sePrice.Location = New System.Drawing.Point(114, 138)
        Me.sePrice.Name = "sePrice"
        Me.sePrice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.sePrice.Size = New System.Drawing.Size(61, 20)
        Me.sePrice.TabIndex = 7
        '
        'seZ
        '
        Me.seZ.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seZ.Location = New System.Drawing.Point(282, 111)
        Me.seZ.Name = "seZ"
        Me.seZ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seZ.Size = New System.Drawing.Size(61, 20)
        Me.seZ.TabIndex = 6
        '
        'seY
        '
        Me.seY.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seY.Location = New System.Drawing.Point(200, 111)
        Me.seY.Name = "seY"
        Me.seY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seY.Size = New System.Drawing.Size(61, 20)
        Me.seY.TabIndex = 5
        '
        'seX
        '
        Me.seX.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seX.Location = New System.Drawing.Point(114, 111)
        Me.seX.Name = "seX"
        Me.seX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seX.Size = New System.Drawing.Size(61, 20)
        Me.seX.TabIndex = 4
        '
        'seMaxWeight
        '
        Me.seMaxWeight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seMaxWeight.Location = New System.Drawing.Point(114, 85)
        Me.seMaxWeight.Name = "seMaxWeight"
        Me.seMaxWeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seMaxWeight.Size = New System.Drawing.Size(61, 20)
        Me.seMaxWeight.TabIndex = 3
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(114, 59)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCode.Properties.Appearance.Options.UseBackColor = True
        Me.txtCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCode.Properties.MaxLength = 10
        Me.txtCode.Size = New System.Drawing.Size(61, 20)
        Me.txtCode.TabIndex = 2
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(114, 33)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDesc.Properties.Appearance.Options.UseBackColor = True
        Me.txtDesc.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesc.Properties.MaxLength = 100
        Me.txtDesc.Size = New System.Drawing.Size(229, 20)
        Me.txtDesc.TabIndex = 1
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(18, 136)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl9.TabIndex = 26
        Me.LabelControl9.Text = "Price"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(257, 109)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(17, 24)
        Me.LabelControl8.TabIndex = 25
        Me.LabelControl8.Text = "Z"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(173, 109)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(19, 24)
        Me.LabelControl7.TabIndex = 24
        Me.LabelControl7.Text = "Y"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(18, 109)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl6.TabIndex = 23
        Me.LabelControl6.Text = "Max Dimension X"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(-5, 83)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(113, 24)
        Me.LabelControl5.TabIndex = 22
        Me.LabelControl5.Text = "Max Weight (grams)"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(18, 57)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl4.TabIndex = 21
        Me.LabelControl4.Text = "Code"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(18, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl1.TabIndex = 20
        Me.LabelControl1.Text = "Description"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(18, 7)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl2.TabIndex = 19
        Me.LabelControl2.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(114, 7)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtName.Properties.Appearance.Options.UseBackColor = True
        Me.txtName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Properties.MaxLength = 50
        Me.txtName.Size = New System.Drawing.Size(138, 20)
        Me.txtName.TabIndex = 0
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(7, 182)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(113, 24)
        Me.LabelControl10.TabIndex = 27
        Me.LabelControl10.Text = "Link to Product Code"
        '
        'frmDispTypes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 580)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmDispTypes"
        Me.ShowInTaskbar = False
        Me.pTop.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridDispTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDispTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.pControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pControls.ResumeLayout(False)
        CType(Me.pCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pCodes.ResumeLayout(False)
        CType(Me.GridCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.pDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pDetails.ResumeLayout(False)
        Me.pDetails.PerformLayout()
        CType(Me.chkUseFuzzy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProdCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sePrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seMaxWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GridDispTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDispTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAddNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProdCode As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents sePrice As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seZ As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seY As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seX As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seMaxWeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnRefreshList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearDetails As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pControls As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pDetails As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pCodes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUseCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRANGEID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSTOCKID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkUseFuzzy As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblRecCount As DevExpress.XtraEditors.LabelControl
End Class
