Partial Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'LabelControl72
        '
        Me.LabelControl72.Location = New System.Drawing.Point(216, 155)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl72.TabIndex = 123
        Me.LabelControl72.Text = "Dec Handing"
        '
        'cboxItemDecHand
        '
        Me.cboxItemDecHand.EditValue = ""
        Me.cboxItemDecHand.Location = New System.Drawing.Point(280, 152)
        Me.cboxItemDecHand.Name = "cboxItemDecHand"
        Me.cboxItemDecHand.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxItemDecHand.Size = New System.Drawing.Size(88, 20)
        Me.cboxItemDecHand.TabIndex = 6
        '
        'LabelControl71
        '
        Me.LabelControl71.Appearance.Options.UseTextOptions = True
        Me.LabelControl71.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl71.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl71.Location = New System.Drawing.Point(216, 131)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl71.TabIndex = 121
        Me.LabelControl71.Text = "Dec End"
        '
        'cboxItemDecEnd
        '
        Me.cboxItemDecEnd.EditValue = ""
        Me.cboxItemDecEnd.Location = New System.Drawing.Point(280, 128)
        Me.cboxItemDecEnd.Name = "cboxItemDecEnd"
        Me.cboxItemDecEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxItemDecEnd.Size = New System.Drawing.Size(88, 20)
        Me.cboxItemDecEnd.TabIndex = 5
        '
        'LabelControl70
        '
        Me.LabelControl70.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl70.Appearance.Options.UseFont = True
        Me.LabelControl70.Location = New System.Drawing.Point(68, 131)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl70.TabIndex = 118
        Me.LabelControl70.Text = "Handing"
        '
        'cboxItemHanding
        '
        Me.cboxItemHanding.EditValue = ""
        Me.cboxItemHanding.Location = New System.Drawing.Point(120, 128)
        Me.cboxItemHanding.Name = "cboxItemHanding"
        Me.cboxItemHanding.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxItemHanding.Size = New System.Drawing.Size(88, 20)
        Me.cboxItemHanding.TabIndex = 4
        '
        'LabelControl68
        '
        Me.LabelControl68.Appearance.Options.UseTextOptions = True
        Me.LabelControl68.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl68.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl68.Location = New System.Drawing.Point(372, 155)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl68.TabIndex = 116
        Me.LabelControl68.Text = "Drawer Handle"
        '
        'txtItemDrawerHandle
        '
        Me.txtItemDrawerHandle.EditValue = ""
        Me.txtItemDrawerHandle.Location = New System.Drawing.Point(448, 152)
        Me.txtItemDrawerHandle.Name = "txtItemDrawerHandle"
        Me.txtItemDrawerHandle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtItemDrawerHandle.Size = New System.Drawing.Size(88, 20)
        Me.txtItemDrawerHandle.TabIndex = 115
        Me.txtItemDrawerHandle.TabStop = False
        '
        'LabelControl69
        '
        Me.LabelControl69.Appearance.Options.UseTextOptions = True
        Me.LabelControl69.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl69.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl69.Location = New System.Drawing.Point(372, 131)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl69.TabIndex = 114
        Me.LabelControl69.Text = "Door Handle"
        '
        'txtItemHandle
        '
        Me.txtItemHandle.EditValue = ""
        Me.txtItemHandle.Location = New System.Drawing.Point(448, 128)
        Me.txtItemHandle.Name = "txtItemHandle"
        Me.txtItemHandle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtItemHandle.Size = New System.Drawing.Size(88, 20)
        Me.txtItemHandle.TabIndex = 113
        Me.txtItemHandle.TabStop = False
        '
        'LabelControl66
        '
        Me.LabelControl66.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl66.Appearance.Options.UseFont = True
        Me.LabelControl66.Location = New System.Drawing.Point(76, 107)
        Me.LabelControl66.Name = "LabelControl66"
        Me.LabelControl66.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl66.TabIndex = 112
        Me.LabelControl66.Text = "Colour"
        '
        'txtItemCarcass
        '
        Me.txtItemCarcass.EditValue = ""
        Me.txtItemCarcass.Location = New System.Drawing.Point(120, 104)
        Me.txtItemCarcass.Name = "txtItemCarcass"
        Me.txtItemCarcass.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtItemCarcass.Size = New System.Drawing.Size(176, 20)
        Me.txtItemCarcass.TabIndex = 3
        '
        'LabelControl67
        '
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(78, 83)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl67.TabIndex = 110
        Me.LabelControl67.Text = "Range"
        '
        'txtItemRange
        '
        Me.txtItemRange.EditValue = ""
        Me.txtItemRange.Location = New System.Drawing.Point(120, 80)
        Me.txtItemRange.Name = "txtItemRange"
        Me.txtItemRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtItemRange.Size = New System.Drawing.Size(176, 20)
        Me.txtItemRange.TabIndex = 2
        '
        'txtItemDesc
        '
        Me.txtItemDesc.Location = New System.Drawing.Point(120, 32)
        Me.txtItemDesc.Name = "txtItemDesc"
        Me.txtItemDesc.Properties.ReadOnly = True
        Me.txtItemDesc.Size = New System.Drawing.Size(176, 20)
        Me.txtItemDesc.TabIndex = 108
        Me.txtItemDesc.TabStop = False
        '
        'LabelControl65
        '
        Me.LabelControl65.Location = New System.Drawing.Point(64, 35)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl65.TabIndex = 107
        Me.LabelControl65.Text = "Item Desc"
        '
        'txtItemType
        '
        Me.txtItemType.Location = New System.Drawing.Point(120, 56)
        Me.txtItemType.Name = "txtItemType"
        Me.txtItemType.Properties.ReadOnly = True
        Me.txtItemType.Size = New System.Drawing.Size(176, 20)
        Me.txtItemType.TabIndex = 106
        Me.txtItemType.TabStop = False
        '
        'LabelControl64
        '
        Me.LabelControl64.Location = New System.Drawing.Point(64, 59)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl64.TabIndex = 105
        Me.LabelControl64.Text = "Item Type"
        '
        'txtItem
        '
        Me.txtItem.Location = New System.Drawing.Point(120, 8)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtItem.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItem.Size = New System.Drawing.Size(176, 20)
        Me.txtItem.TabIndex = 1
        '
        'LabelControl56
        '
        Me.LabelControl56.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl56.Appearance.Options.UseFont = True
        Me.LabelControl56.Location = New System.Drawing.Point(86, 11)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl56.TabIndex = 103
        Me.LabelControl56.Text = "Code"
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl36.TabIndex = 32
        Me.LabelControl36.Text = "Qty"
        '
        'txtQty
        '
        Me.txtQty.EditValue = "1"
        Me.txtQty.Location = New System.Drawing.Point(32, 8)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Properties.MaxLength = 6
        Me.txtQty.Size = New System.Drawing.Size(48, 20)
        Me.txtQty.TabIndex = 0
        Me.txtQty.Tag = "1"
        '
        'pItemBtns
        '
        Me.pItemBtns.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pItemBtns.Controls.Add(Me.btnClearItem)
        Me.pItemBtns.Controls.Add(Me.btnShowToFollow)
        Me.pItemBtns.Controls.Add(Me.btnRemoveAll)
        Me.pItemBtns.Controls.Add(Me.btnUpdateItem)
        Me.pItemBtns.Controls.Add(Me.btnRemoveItem)
        Me.pItemBtns.Controls.Add(Me.btnAddItem)
        Me.pItemBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pItemBtns.Location = New System.Drawing.Point(0, 276)
        Me.pItemBtns.Name = "pItemBtns"
        Me.pItemBtns.Size = New System.Drawing.Size(948, 34)
        Me.pItemBtns.TabIndex = 0
        '
        'btnClearItem
        '
        Me.btnClearItem.Appearance.Options.UseTextOptions = True
        Me.btnClearItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClearItem.Location = New System.Drawing.Point(528, 0)
        Me.btnClearItem.Name = "btnClearItem"
        Me.btnClearItem.Size = New System.Drawing.Size(112, 28)
        Me.btnClearItem.TabIndex = 12
        Me.btnClearItem.Text = "Clear Item Info"
        '
        'btnShowToFollow
        '
        Me.btnShowToFollow.Appearance.Options.UseTextOptions = True
        Me.btnShowToFollow.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnShowToFollow.Location = New System.Drawing.Point(656, 0)
        Me.btnShowToFollow.Name = "btnShowToFollow"
        Me.btnShowToFollow.Size = New System.Drawing.Size(176, 28)
        Me.btnShowToFollow.TabIndex = 44
        Me.btnShowToFollow.TabStop = False
        Me.btnShowToFollow.Text = "Show To Follow Link Items"
        Me.btnShowToFollow.Visible = False
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.Appearance.Options.UseTextOptions = True
        Me.btnRemoveAll.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveAll.Location = New System.Drawing.Point(400, 0)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(120, 28)
        Me.btnRemoveAll.TabIndex = 11
        Me.btnRemoveAll.Text = "Remove All Items"
        '
        'btnUpdateItem
        '
        Me.btnUpdateItem.Appearance.Options.UseTextOptions = True
        Me.btnUpdateItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateItem.Enabled = False
        Me.btnUpdateItem.Location = New System.Drawing.Point(104, 0)
        Me.btnUpdateItem.Name = "btnUpdateItem"
        Me.btnUpdateItem.Size = New System.Drawing.Size(136, 28)
        Me.btnUpdateItem.TabIndex = 9
        Me.btnUpdateItem.Text = "Update Selected Item"
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.Appearance.Options.UseTextOptions = True
        Me.btnRemoveItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveItem.Location = New System.Drawing.Point(248, 0)
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.Size = New System.Drawing.Size(144, 28)
        Me.btnRemoveItem.TabIndex = 10
        Me.btnRemoveItem.Text = "Remove Selected Item"
        '
        'btnAddItem
        '
        Me.btnAddItem.Appearance.Options.UseTextOptions = True
        Me.btnAddItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddItem.Location = New System.Drawing.Point(8, 0)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(88, 28)
        Me.btnAddItem.TabIndex = 8
        Me.btnAddItem.Text = "Add Item"
        '
        'pLinkOrdItems
        '
        Me.pLinkOrdItems.Controls.Add(Me.btnCancelLink)
        Me.pLinkOrdItems.Controls.Add(Me.btnUndoLink)
        Me.pLinkOrdItems.Controls.Add(Me.btnLink)
        Me.pLinkOrdItems.Controls.Add(Me.GridLinkOrdItems)
        Me.pLinkOrdItems.Location = New System.Drawing.Point(301, 30)
        Me.pLinkOrdItems.Name = "pLinkOrdItems"
        Me.pLinkOrdItems.Size = New System.Drawing.Size(452, 146)
        Me.pLinkOrdItems.TabIndex = 11
        Me.pLinkOrdItems.Visible = False
        '
        'btnCancelLink
        '
        Me.btnCancelLink.Appearance.Options.UseTextOptions = True
        Me.btnCancelLink.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCancelLink.Location = New System.Drawing.Point(288, 88)
        Me.btnCancelLink.Name = "btnCancelLink"
        Me.btnCancelLink.Size = New System.Drawing.Size(160, 28)
        Me.btnCancelLink.TabIndex = 46
        Me.btnCancelLink.TabStop = False
        Me.btnCancelLink.Text = "Close"
        '
        'btnUndoLink
        '
        Me.btnUndoLink.Appearance.Options.UseTextOptions = True
        Me.btnUndoLink.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUndoLink.Location = New System.Drawing.Point(288, 56)
        Me.btnUndoLink.Name = "btnUndoLink"
        Me.btnUndoLink.Size = New System.Drawing.Size(160, 28)
        Me.btnUndoLink.TabIndex = 45
        Me.btnUndoLink.TabStop = False
        Me.btnUndoLink.Text = "Undo Link"
        '
        'btnLink
        '
        Me.btnLink.Appearance.Options.UseTextOptions = True
        Me.btnLink.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnLink.Location = New System.Drawing.Point(288, 24)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(160, 28)
        Me.btnLink.TabIndex = 44
        Me.btnLink.TabStop = False
        Me.btnLink.Text = "Link Selected to Selected"
        '
        'GridLinkOrdItems
        '
        Me.GridLinkOrdItems.Location = New System.Drawing.Point(0, 0)
        Me.GridLinkOrdItems.MainView = Me.GridViewLinkOrdItems
        Me.GridLinkOrdItems.Name = "GridLinkOrdItems"
        Me.GridLinkOrdItems.Size = New System.Drawing.Size(288, 144)
        Me.GridLinkOrdItems.TabIndex = 12
        Me.GridLinkOrdItems.TabStop = False
        Me.GridLinkOrdItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewLinkOrdItems})
        '
        'GridViewLinkOrdItems
        '
        Me.GridViewLinkOrdItems.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewLinkOrdItems.GridControl = Me.GridLinkOrdItems
        Me.GridViewLinkOrdItems.Name = "GridViewLinkOrdItems"
        Me.GridViewLinkOrdItems.OptionsBehavior.Editable = False
        Me.GridViewLinkOrdItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewLinkOrdItems.OptionsView.ColumnAutoWidth = False
        Me.GridViewLinkOrdItems.OptionsView.ShowGroupPanel = False
        Me.GridViewLinkOrdItems.OptionsView.ShowIndicator = False
        '
        'GridOrdItems
        '
        Me.GridOrdItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOrdItems.Location = New System.Drawing.Point(0, 0)
        Me.GridOrdItems.MainView = Me.GridViewOrdItems
        Me.GridOrdItems.Name = "GridOrdItems"
        Me.GridOrdItems.Size = New System.Drawing.Size(948, 205)
        Me.GridOrdItems.TabIndex = 10
        Me.GridOrdItems.TabStop = False
        Me.GridOrdItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOrdItems})
        '
        'GridViewOrdItems
        '
        Me.GridViewOrdItems.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewOrdItems.GridControl = Me.GridOrdItems
        Me.GridViewOrdItems.Name = "GridViewOrdItems"
        Me.GridViewOrdItems.OptionsBehavior.Editable = False
        Me.GridViewOrdItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewOrdItems.OptionsView.ColumnAutoWidth = False
        Me.GridViewOrdItems.OptionsView.ShowGroupPanel = False
        Me.GridViewOrdItems.OptionsView.ShowIndicator = False
        '
        'meItemNotes
        '
        Me.meItemNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.meItemNotes.Location = New System.Drawing.Point(0, 205)
        Me.meItemNotes.Name = "meItemNotes"
        Me.meItemNotes.Properties.ReadOnly = True
        Me.meItemNotes.Size = New System.Drawing.Size(948, 39)
        Me.meItemNotes.TabIndex = 92
        Me.meItemNotes.TabStop = False
        '
        'xtpServices
        '
        Me.xtpServices.Controls.Add(Me.SplitContainerControl2)
        Me.xtpServices.Name = "xtpServices"
        Me.xtpServices.Size = New System.Drawing.Size(948, 560)
        Me.xtpServices.Text = "Services"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl4)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(948, 560)
        Me.SplitContainerControl2.SplitterPosition = 107
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.GridOrdServices)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl11)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl7)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(948, 107)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'GridOrdServices
        '
        Me.GridOrdServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOrdServices.Location = New System.Drawing.Point(312, 0)
        Me.GridOrdServices.MainView = Me.GridViewOrdServices
        Me.GridOrdServices.Name = "GridOrdServices"
        Me.GridOrdServices.Size = New System.Drawing.Size(568, 107)
        Me.GridOrdServices.TabIndex = 11
        Me.GridOrdServices.TabStop = False
        Me.GridOrdServices.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOrdServices})
        '
        'GridViewOrdServices
        '
        Me.GridViewOrdServices.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewOrdServices.GridControl = Me.GridOrdServices
        Me.GridViewOrdServices.Name = "GridViewOrdServices"
        Me.GridViewOrdServices.OptionsBehavior.Editable = False
        Me.GridViewOrdServices.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewOrdServices.OptionsView.ColumnAutoWidth = False
        Me.GridViewOrdServices.OptionsView.ShowGroupPanel = False
        Me.GridViewOrdServices.OptionsView.ShowIndicator = False
        '
        'PanelControl11
        '
        Me.PanelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl11.Controls.Add(Me.btnFindServiceItem)
        Me.PanelControl11.Controls.Add(Me.btnRefreshServiceItems)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl11.Location = New System.Drawing.Point(880, 0)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(68, 107)
        Me.PanelControl11.TabIndex = 14
        '
        'btnFindServiceItem
        '
        Me.btnFindServiceItem.Appearance.Options.UseTextOptions = True
        Me.btnFindServiceItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnFindServiceItem.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnFindServiceItem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnFindServiceItem.Location = New System.Drawing.Point(0, 40)
        Me.btnFindServiceItem.Name = "btnFindServiceItem"
        Me.btnFindServiceItem.Size = New System.Drawing.Size(68, 40)
        Me.btnFindServiceItem.TabIndex = 13
        Me.btnFindServiceItem.Text = "Find Item in Scheduler"
        '
        'btnRefreshServiceItems
        '
        Me.btnRefreshServiceItems.Appearance.Options.UseTextOptions = True
        Me.btnRefreshServiceItems.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRefreshServiceItems.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshServiceItems.Location = New System.Drawing.Point(0, 80)
        Me.btnRefreshServiceItems.Name = "btnRefreshServiceItems"
        Me.btnRefreshServiceItems.Size = New System.Drawing.Size(68, 27)
        Me.btnRefreshServiceItems.TabIndex = 4
        Me.btnRefreshServiceItems.Text = "Refresh List"
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.pServiceItemSearch)
        Me.PanelControl7.Controls.Add(Me.lblSERVICEITEMTYPEID)
        Me.PanelControl7.Controls.Add(Me.btnUpdateServiceItem)
        Me.PanelControl7.Controls.Add(Me.lblSERVICERANGEID)
        Me.PanelControl7.Controls.Add(Me.lblSERVICESTOCKID)
        Me.PanelControl7.Controls.Add(Me.btnScheduleServiceItem)
        Me.PanelControl7.Controls.Add(Me.btnRemoveServiceItem)
        Me.PanelControl7.Controls.Add(Me.txtServiceItemPrice)
        Me.PanelControl7.Controls.Add(Me.LabelControl104)
        Me.PanelControl7.Controls.Add(Me.LabelControl103)
        Me.PanelControl7.Controls.Add(Me.txtServiceItemQty)
        Me.PanelControl7.Controls.Add(Me.txtServiceItemDesc)
        Me.PanelControl7.Controls.Add(Me.LabelControl102)
        Me.PanelControl7.Controls.Add(Me.btnAddServiceItem)
        Me.PanelControl7.Controls.Add(Me.txtServiceItem)
        Me.PanelControl7.Controls.Add(Me.LabelControl100)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(312, 107)
        Me.PanelControl7.TabIndex = 12
        '
        'pServiceItemSearch
        '
        Me.pServiceItemSearch.Controls.Add(Me.GridOrdServSearch)
        Me.pServiceItemSearch.Controls.Add(Me.btnCloseServiceSearch)
        Me.pServiceItemSearch.Location = New System.Drawing.Point(16, 24)
        Me.pServiceItemSearch.Name = "pServiceItemSearch"
        Me.pServiceItemSearch.Size = New System.Drawing.Size(80, 56)
        Me.pServiceItemSearch.TabIndex = 134
        Me.pServiceItemSearch.Visible = False
        '
        'GridOrdServSearch
        '
        Me.GridOrdServSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOrdServSearch.Location = New System.Drawing.Point(2, 2)
        Me.GridOrdServSearch.MainView = Me.GridViewOrdServSearch
        Me.GridOrdServSearch.Name = "GridOrdServSearch"
        Me.GridOrdServSearch.Size = New System.Drawing.Size(76, 28)
        Me.GridOrdServSearch.TabIndex = 133
        Me.GridOrdServSearch.TabStop = False
        Me.GridOrdServSearch.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOrdServSearch})
        '
        'GridViewOrdServSearch
        '
        Me.GridViewOrdServSearch.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewOrdServSearch.GridControl = Me.GridOrdServSearch
        Me.GridViewOrdServSearch.Name = "GridViewOrdServSearch"
        Me.GridViewOrdServSearch.OptionsBehavior.Editable = False
        Me.GridViewOrdServSearch.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewOrdServSearch.OptionsView.ColumnAutoWidth = False
        Me.GridViewOrdServSearch.OptionsView.ShowGroupPanel = False
        Me.GridViewOrdServSearch.OptionsView.ShowIndicator = False
        '
        'btnCloseServiceSearch
        '
        Me.btnCloseServiceSearch.Appearance.Options.UseTextOptions = True
        Me.btnCloseServiceSearch.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCloseServiceSearch.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseServiceSearch.Location = New System.Drawing.Point(2, 30)
        Me.btnCloseServiceSearch.Name = "btnCloseServiceSearch"
        Me.btnCloseServiceSearch.Size = New System.Drawing.Size(76, 24)
        Me.btnCloseServiceSearch.TabIndex = 134
        Me.btnCloseServiceSearch.Text = "Close"
        '
        'lblSERVICEITEMTYPEID
        '
        Me.lblSERVICEITEMTYPEID.Location = New System.Drawing.Point(8, 64)
        Me.lblSERVICEITEMTYPEID.Name = "lblSERVICEITEMTYPEID"
        Me.lblSERVICEITEMTYPEID.Size = New System.Drawing.Size(6, 13)
        Me.lblSERVICEITEMTYPEID.TabIndex = 136
        Me.lblSERVICEITEMTYPEID.Text = "0"
        Me.lblSERVICEITEMTYPEID.Visible = False
        '
        'btnUpdateServiceItem
        '
        Me.btnUpdateServiceItem.Appearance.Options.UseTextOptions = True
        Me.btnUpdateServiceItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateServiceItem.Location = New System.Drawing.Point(104, 80)
        Me.btnUpdateServiceItem.Name = "btnUpdateServiceItem"
        Me.btnUpdateServiceItem.Size = New System.Drawing.Size(96, 24)
        Me.btnUpdateServiceItem.TabIndex = 135
        Me.btnUpdateServiceItem.Text = "Update Item"
        '
        'lblSERVICERANGEID
        '
        Me.lblSERVICERANGEID.Location = New System.Drawing.Point(8, 48)
        Me.lblSERVICERANGEID.Name = "lblSERVICERANGEID"
        Me.lblSERVICERANGEID.Size = New System.Drawing.Size(6, 13)
        Me.lblSERVICERANGEID.TabIndex = 132
        Me.lblSERVICERANGEID.Text = "0"
        Me.lblSERVICERANGEID.Visible = False
        '
        'lblSERVICESTOCKID
        '
        Me.lblSERVICESTOCKID.Location = New System.Drawing.Point(8, 32)
        Me.lblSERVICESTOCKID.Name = "lblSERVICESTOCKID"
        Me.lblSERVICESTOCKID.Size = New System.Drawing.Size(6, 13)
        Me.lblSERVICESTOCKID.TabIndex = 131
        Me.lblSERVICESTOCKID.Text = "0"
        Me.lblSERVICESTOCKID.Visible = False
        '
        'btnScheduleServiceItem
        '
        Me.btnScheduleServiceItem.Appearance.Options.UseTextOptions = True
        Me.btnScheduleServiceItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnScheduleServiceItem.Location = New System.Drawing.Point(208, 80)
        Me.btnScheduleServiceItem.Name = "btnScheduleServiceItem"
        Me.btnScheduleServiceItem.Size = New System.Drawing.Size(96, 24)
        Me.btnScheduleServiceItem.TabIndex = 2
        Me.btnScheduleServiceItem.Text = "Schedule Item"
        '
        'btnRemoveServiceItem
        '
        Me.btnRemoveServiceItem.Appearance.Options.UseTextOptions = True
        Me.btnRemoveServiceItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveServiceItem.Location = New System.Drawing.Point(0, 80)
        Me.btnRemoveServiceItem.Name = "btnRemoveServiceItem"
        Me.btnRemoveServiceItem.Size = New System.Drawing.Size(96, 24)
        Me.btnRemoveServiceItem.TabIndex = 3
        Me.btnRemoveServiceItem.Text = "Remove Item"
        '
        'txtServiceItemPrice
        '
        Me.txtServiceItemPrice.Location = New System.Drawing.Point(112, 56)
        Me.txtServiceItemPrice.Name = "txtServiceItemPrice"
        Me.txtServiceItemPrice.Properties.ReadOnly = True
        Me.txtServiceItemPrice.Size = New System.Drawing.Size(88, 20)
        Me.txtServiceItemPrice.TabIndex = 114
        Me.txtServiceItemPrice.TabStop = False
        '
        'LabelControl104
        '
        Me.LabelControl104.Location = New System.Drawing.Point(80, 56)
        Me.LabelControl104.Name = "LabelControl104"
        Me.LabelControl104.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl104.TabIndex = 113
        Me.LabelControl104.Text = "Price"
        '
        'LabelControl103
        '
        Me.LabelControl103.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl103.Appearance.Options.UseFont = True
        Me.LabelControl103.Location = New System.Drawing.Point(0, 8)
        Me.LabelControl103.Name = "LabelControl103"
        Me.LabelControl103.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl103.TabIndex = 112
        Me.LabelControl103.Text = "Qty"
        '
        'txtServiceItemQty
        '
        Me.txtServiceItemQty.EditValue = "1"
        Me.txtServiceItemQty.Location = New System.Drawing.Point(24, 8)
        Me.txtServiceItemQty.Name = "txtServiceItemQty"
        Me.txtServiceItemQty.Properties.MaxLength = 6
        Me.txtServiceItemQty.Size = New System.Drawing.Size(48, 20)
        Me.txtServiceItemQty.TabIndex = 111
        Me.txtServiceItemQty.Tag = "1"
        '
        'txtServiceItemDesc
        '
        Me.txtServiceItemDesc.Location = New System.Drawing.Point(112, 32)
        Me.txtServiceItemDesc.Name = "txtServiceItemDesc"
        Me.txtServiceItemDesc.Properties.ReadOnly = True
        Me.txtServiceItemDesc.Size = New System.Drawing.Size(192, 20)
        Me.txtServiceItemDesc.TabIndex = 110
        Me.txtServiceItemDesc.TabStop = False
        '
        'LabelControl102
        '
        Me.LabelControl102.Location = New System.Drawing.Point(56, 32)
        Me.LabelControl102.Name = "LabelControl102"
        Me.LabelControl102.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl102.TabIndex = 109
        Me.LabelControl102.Text = "Item Desc"
        '
        'btnAddServiceItem
        '
        Me.btnAddServiceItem.Appearance.Options.UseTextOptions = True
        Me.btnAddServiceItem.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddServiceItem.Location = New System.Drawing.Point(208, 56)
        Me.btnAddServiceItem.Name = "btnAddServiceItem"
        Me.btnAddServiceItem.Size = New System.Drawing.Size(96, 24)
        Me.btnAddServiceItem.TabIndex = 1
        Me.btnAddServiceItem.Text = "Add Item"
        '
        'txtServiceItem
        '
        Me.txtServiceItem.Location = New System.Drawing.Point(112, 8)
        Me.txtServiceItem.Name = "txtServiceItem"
        Me.txtServiceItem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtServiceItem.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtServiceItem.Size = New System.Drawing.Size(192, 20)
        Me.txtServiceItem.TabIndex = 0
        '
        'LabelControl100
        '
        Me.LabelControl100.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl100.Appearance.Options.UseFont = True
        Me.LabelControl100.Location = New System.Drawing.Point(80, 8)
        Me.LabelControl100.Name = "LabelControl100"
        Me.LabelControl100.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl100.TabIndex = 105
        Me.LabelControl100.Text = "Code"
        '
        'SplitContainerControl4
        '
        Me.SplitContainerControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl4.Name = "SplitContainerControl4"
        '
        'SplitContainerControl4.Panel1
        '
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.pSchedControls)
        Me.SplitContainerControl4.Panel1.Text = "Panel1"
        '
        'SplitContainerControl4.Panel2
        '
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.SchedServices)
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.PanelControl10)
        Me.SplitContainerControl4.Panel2.Text = "Panel2"
        Me.SplitContainerControl4.Size = New System.Drawing.Size(948, 447)
        Me.SplitContainerControl4.SplitterPosition = 196
        Me.SplitContainerControl4.TabIndex = 35
        Me.SplitContainerControl4.Text = "SplitContainerControl4"
        '
        'pSchedControls
        '
        Me.pSchedControls.Controls.Add(Me.PanelControl6)
        Me.pSchedControls.Controls.Add(Me.pSchedSupps)
        Me.pSchedControls.Controls.Add(Me.pSchedUsers)
        Me.pSchedControls.Controls.Add(Me.PanelControl9)
        Me.pSchedControls.Controls.Add(Me.PanelControl8)
        Me.pSchedControls.Controls.Add(Me.rgSched)
        Me.pSchedControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSchedControls.Location = New System.Drawing.Point(0, 0)
        Me.pSchedControls.Name = "pSchedControls"
        Me.pSchedControls.Size = New System.Drawing.Size(196, 447)
        Me.pSchedControls.TabIndex = 134
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.meServJobNotes)
        Me.PanelControl6.Controls.Add(Me.LabelControl99)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl6.Location = New System.Drawing.Point(2, 138)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(192, 163)
        Me.PanelControl6.TabIndex = 135
        Me.PanelControl6.TabStop = True
        '
        'meServJobNotes
        '
        Me.meServJobNotes.Dock = System.Windows.Forms.DockStyle.Fill
    End Sub

End Class
