Partial Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.pRevisionDetails.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pRevisionDetails.Controls.Add(Me.gcRevItems)
        Me.pRevisionDetails.Controls.Add(Me.PanelControl19)
        Me.pRevisionDetails.Controls.Add(Me.meRevItemNotes)
        Me.pRevisionDetails.Controls.Add(Me.PanelControl17)
        Me.pRevisionDetails.Controls.Add(Me.pRevInvBoxs)
        Me.pRevisionDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pRevisionDetails.Location = New System.Drawing.Point(2, 136)
        Me.pRevisionDetails.Name = "pRevisionDetails"
        Me.pRevisionDetails.Size = New System.Drawing.Size(944, 422)
        Me.pRevisionDetails.TabIndex = 56
        Me.pRevisionDetails.Visible = False
        '
        'gcRevItems
        '
        Me.gcRevItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcRevItems.Location = New System.Drawing.Point(0, 151)
        Me.gcRevItems.MainView = Me.gvRevItems
        Me.gcRevItems.Name = "gcRevItems"
        Me.gcRevItems.Size = New System.Drawing.Size(944, 206)
        Me.gcRevItems.TabIndex = 12
        Me.gcRevItems.TabStop = False
        Me.gcRevItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRevItems})
        '
        'gvRevItems
        '
        Me.gvRevItems.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvRevItems.GridControl = Me.gcRevItems
        Me.gvRevItems.Name = "gvRevItems"
        Me.gvRevItems.OptionsBehavior.Editable = False
        Me.gvRevItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvRevItems.OptionsSelection.MultiSelect = True
        Me.gvRevItems.OptionsView.ColumnAutoWidth = False
        Me.gvRevItems.OptionsView.ShowGroupPanel = False
        Me.gvRevItems.OptionsView.ShowIndicator = False
        '
        'PanelControl19
        '
        Me.PanelControl19.Controls.Add(Me.txtRevOverrideVAT)
        Me.PanelControl19.Controls.Add(Me.txtRevInvGTot)
        Me.PanelControl19.Controls.Add(Me.LabelControl111)
        Me.PanelControl19.Controls.Add(Me.txtRevInvTot)
        Me.PanelControl19.Controls.Add(Me.LabelControl112)
        Me.PanelControl19.Controls.Add(Me.txtRevInvVAT)
        Me.PanelControl19.Controls.Add(Me.LabelControl113)
        Me.PanelControl19.Controls.Add(Me.chkRevOverrideVAT)
        Me.PanelControl19.Controls.Add(Me.LabelControl114)
        Me.PanelControl19.Controls.Add(Me.txtRevMargin)
        Me.PanelControl19.Controls.Add(Me.txtRevMarginPer)
        Me.PanelControl19.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl19.Location = New System.Drawing.Point(0, 120)
        Me.PanelControl19.Name = "PanelControl19"
        Me.PanelControl19.Size = New System.Drawing.Size(944, 31)
        Me.PanelControl19.TabIndex = 158
        '
        'txtRevOverrideVAT
        '
        Me.txtRevOverrideVAT.Location = New System.Drawing.Point(340, 6)
        Me.txtRevOverrideVAT.Name = "txtRevOverrideVAT"
        Me.txtRevOverrideVAT.Properties.ReadOnly = True
        Me.txtRevOverrideVAT.Size = New System.Drawing.Size(72, 20)
        Me.txtRevOverrideVAT.TabIndex = 192
        Me.txtRevOverrideVAT.Visible = False
        '
        'txtRevInvGTot
        '
        Me.txtRevInvGTot.Location = New System.Drawing.Point(476, 6)
        Me.txtRevInvGTot.Name = "txtRevInvGTot"
        Me.txtRevInvGTot.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevInvGTot.Properties.Appearance.Options.UseFont = True
        Me.txtRevInvGTot.Properties.ReadOnly = True
        Me.txtRevInvGTot.Size = New System.Drawing.Size(80, 20)
        Me.txtRevInvGTot.TabIndex = 191
        Me.txtRevInvGTot.TabStop = False
        '
        'LabelControl111
        '
        Me.LabelControl111.Location = New System.Drawing.Point(420, 12)
        Me.LabelControl111.Name = "LabelControl111"
        Me.LabelControl111.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl111.TabIndex = 190
        Me.LabelControl111.Text = "Grand Total"
        '
        'txtRevInvTot
        '
        Me.txtRevInvTot.Location = New System.Drawing.Point(35, 5)
        Me.txtRevInvTot.Name = "txtRevInvTot"
        Me.txtRevInvTot.Properties.ReadOnly = True
        Me.txtRevInvTot.Size = New System.Drawing.Size(80, 20)
        Me.txtRevInvTot.TabIndex = 189
        Me.txtRevInvTot.TabStop = False
        '
        'LabelControl112
        '
        Me.LabelControl112.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl112.Name = "LabelControl112"
        Me.LabelControl112.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl112.TabIndex = 188
        Me.LabelControl112.Text = "Total"
        '
        'txtRevInvVAT
        '
        Me.txtRevInvVAT.Location = New System.Drawing.Point(169, 5)
        Me.txtRevInvVAT.Name = "txtRevInvVAT"
        Me.txtRevInvVAT.Properties.ReadOnly = True
        Me.txtRevInvVAT.Size = New System.Drawing.Size(80, 20)
        Me.txtRevInvVAT.TabIndex = 187
        Me.txtRevInvVAT.TabStop = False
        '
        'LabelControl113
        '
        Me.LabelControl113.Location = New System.Drawing.Point(124, 11)
        Me.LabelControl113.Name = "LabelControl113"
        Me.LabelControl113.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl113.TabIndex = 186
        Me.LabelControl113.Text = "Calc VAT"
        '
        'chkRevOverrideVAT
        '
        Me.chkRevOverrideVAT.Enabled = False
        Me.chkRevOverrideVAT.Location = New System.Drawing.Point(255, 6)
        Me.chkRevOverrideVAT.Name = "chkRevOverrideVAT"
        Me.chkRevOverrideVAT.Properties.Caption = "Overide VAT"
        Me.chkRevOverrideVAT.Size = New System.Drawing.Size(93, 19)
        Me.chkRevOverrideVAT.TabIndex = 185
        '
        'LabelControl114
        '
        Me.LabelControl114.Location = New System.Drawing.Point(566, 12)
        Me.LabelControl114.Name = "LabelControl114"
        Me.LabelControl114.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl114.TabIndex = 182
        Me.LabelControl114.Text = "Margin"
        '
        'txtRevMargin
        '
        Me.txtRevMargin.Location = New System.Drawing.Point(601, 5)
        Me.txtRevMargin.Name = "txtRevMargin"
        Me.txtRevMargin.Properties.ReadOnly = True
        Me.txtRevMargin.Size = New System.Drawing.Size(80, 20)
        Me.txtRevMargin.TabIndex = 183
        Me.txtRevMargin.TabStop = False
        '
        'txtRevMarginPer
        '
        Me.txtRevMarginPer.Location = New System.Drawing.Point(689, 5)
        Me.txtRevMarginPer.Name = "txtRevMarginPer"
        Me.txtRevMarginPer.Properties.ReadOnly = True
        Me.txtRevMarginPer.Size = New System.Drawing.Size(72, 20)
        Me.txtRevMarginPer.TabIndex = 184
        Me.txtRevMarginPer.TabStop = False
        '
        'meRevItemNotes
        '
        Me.meRevItemNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.meRevItemNotes.Location = New System.Drawing.Point(0, 357)
        Me.meRevItemNotes.Name = "meRevItemNotes"
        Me.meRevItemNotes.Properties.ReadOnly = True
        Me.meRevItemNotes.Size = New System.Drawing.Size(944, 39)
        Me.meRevItemNotes.TabIndex = 93
        Me.meRevItemNotes.TabStop = False
        '
        'PanelControl17
        '
        Me.PanelControl17.Controls.Add(Me.txtRevItemTot)
        Me.PanelControl17.Controls.Add(Me.txtRevItemGTot)
        Me.PanelControl17.Controls.Add(Me.LabelControl91)
        Me.PanelControl17.Controls.Add(Me.txtRevTotVAT)
        Me.PanelControl17.Controls.Add(Me.LabelControl106)
        Me.PanelControl17.Controls.Add(Me.LabelControl107)
        Me.PanelControl17.Controls.Add(Me.txtRevTotDisc)
        Me.PanelControl17.Controls.Add(Me.LabelControl108)
        Me.PanelControl17.Controls.Add(Me.txtRevTotList)
        Me.PanelControl17.Controls.Add(Me.LabelControl109)
        Me.PanelControl17.Controls.Add(Me.txtRevNoOfItems)
        Me.PanelControl17.Controls.Add(Me.LabelControl110)
        Me.PanelControl17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl17.Location = New System.Drawing.Point(0, 396)
        Me.PanelControl17.Name = "PanelControl17"
        Me.PanelControl17.Size = New System.Drawing.Size(944, 26)
        Me.PanelControl17.TabIndex = 157
        '
        'txtRevItemTot
        '
        Me.txtRevItemTot.Location = New System.Drawing.Point(448, 4)
        Me.txtRevItemTot.Name = "txtRevItemTot"
        Me.txtRevItemTot.Properties.ReadOnly = True
        Me.txtRevItemTot.Size = New System.Drawing.Size(80, 20)
        Me.txtRevItemTot.TabIndex = 127
        Me.txtRevItemTot.TabStop = False
        '
        'txtRevItemGTot
        '
        Me.txtRevItemGTot.Location = New System.Drawing.Point(710, 3)
        Me.txtRevItemGTot.Name = "txtRevItemGTot"
        Me.txtRevItemGTot.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevItemGTot.Properties.Appearance.Options.UseFont = True
        Me.txtRevItemGTot.Properties.ReadOnly = True
        Me.txtRevItemGTot.Size = New System.Drawing.Size(80, 20)
        Me.txtRevItemGTot.TabIndex = 131
        Me.txtRevItemGTot.TabStop = False
        '
        'LabelControl91
        '
        Me.LabelControl91.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl91.Location = New System.Drawing.Point(649, 5)
        Me.LabelControl91.Name = "LabelControl91"
        Me.LabelControl91.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl91.TabIndex = 130
        Me.LabelControl91.Text = "Grand Total"
        '
        'txtRevTotVAT
        '
        Me.txtRevTotVAT.Location = New System.Drawing.Point(562, 4)
        Me.txtRevTotVAT.Name = "txtRevTotVAT"
        Me.txtRevTotVAT.Properties.ReadOnly = True
        Me.txtRevTotVAT.Size = New System.Drawing.Size(80, 20)
        Me.txtRevTotVAT.TabIndex = 129
        Me.txtRevTotVAT.TabStop = False
        '
        'LabelControl106
        '
        Me.LabelControl106.Appearance.Options.UseTextOptions = True
        Me.LabelControl106.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl106.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl106.Location = New System.Drawing.Point(525, 6)
        Me.LabelControl106.Name = "LabelControl106"
        Me.LabelControl106.Size = New System.Drawing.Size(31, 16)
        Me.LabelControl106.TabIndex = 128
        Me.LabelControl106.Text = "VAT"
        '
        'LabelControl107
        '
        Me.LabelControl107.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl107.Location = New System.Drawing.Point(418, 6)
        Me.LabelControl107.Name = "LabelControl107"
        Me.LabelControl107.Size = New System.Drawing.Size(24, 16)
        Me.LabelControl107.TabIndex = 126
        Me.LabelControl107.Text = "Total"
        '
        'txtRevTotDisc
        '
        Me.txtRevTotDisc.Location = New System.Drawing.Point(340, 4)
        Me.txtRevTotDisc.Name = "txtRevTotDisc"
        Me.txtRevTotDisc.Properties.ReadOnly = True
        Me.txtRevTotDisc.Size = New System.Drawing.Size(72, 20)
        Me.txtRevTotDisc.TabIndex = 125
        Me.txtRevTotDisc.TabStop = False
        '
        'LabelControl108
        '
        Me.LabelControl108.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl108.Location = New System.Drawing.Point(266, 6)
        Me.LabelControl108.Name = "LabelControl108"
        Me.LabelControl108.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl108.TabIndex = 124
        Me.LabelControl108.Text = "Total Discount"
        '
        'txtRevTotList
        '
        Me.txtRevTotList.Location = New System.Drawing.Point(188, 4)
        Me.txtRevTotList.Name = "txtRevTotList"
        Me.txtRevTotList.Properties.ReadOnly = True
        Me.txtRevTotList.Size = New System.Drawing.Size(72, 20)
        Me.txtRevTotList.TabIndex = 123
        Me.txtRevTotList.TabStop = False
        '
        'LabelControl109
        '
        Me.LabelControl109.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl109.Location = New System.Drawing.Point(142, 6)
        Me.LabelControl109.Name = "LabelControl109"
        Me.LabelControl109.Size = New System.Drawing.Size(43, 16)
        Me.LabelControl109.TabIndex = 122
        Me.LabelControl109.Text = "Total List"
        '
        'txtRevNoOfItems
        '
        Me.txtRevNoOfItems.Location = New System.Drawing.Point(64, 3)
        Me.txtRevNoOfItems.Name = "txtRevNoOfItems"
        Me.txtRevNoOfItems.Properties.ReadOnly = True
        Me.txtRevNoOfItems.Size = New System.Drawing.Size(72, 20)
        Me.txtRevNoOfItems.TabIndex = 121
        Me.txtRevNoOfItems.TabStop = False
        '
        'LabelControl110
        '
        Me.LabelControl110.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl110.Location = New System.Drawing.Point(5, 5)
        Me.LabelControl110.Name = "LabelControl110"
        Me.LabelControl110.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl110.TabIndex = 120
        Me.LabelControl110.Text = "No of Items"
        '
        'pRevInvBoxs
        '
        Me.pRevInvBoxs.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pRevInvBoxs.Controls.Add(Me.xscRevInvBoxs)
        Me.pRevInvBoxs.Dock = System.Windows.Forms.DockStyle.Top
        Me.pRevInvBoxs.Location = New System.Drawing.Point(0, 0)
        Me.pRevInvBoxs.Name = "pRevInvBoxs"
        Me.pRevInvBoxs.Size = New System.Drawing.Size(944, 120)
        Me.pRevInvBoxs.TabIndex = 156
        '
        'xscRevInvBoxs
        '
        Me.xscRevInvBoxs.Controls.Add(Me.flpRevInvBoxs)
        Me.xscRevInvBoxs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscRevInvBoxs.Location = New System.Drawing.Point(0, 0)
        Me.xscRevInvBoxs.Name = "xscRevInvBoxs"
        Me.xscRevInvBoxs.Size = New System.Drawing.Size(944, 120)
        Me.xscRevInvBoxs.TabIndex = 0
        '
        'flpRevInvBoxs
        '
        Me.flpRevInvBoxs.AutoScroll = True
        Me.flpRevInvBoxs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpRevInvBoxs.Location = New System.Drawing.Point(0, 0)
        Me.flpRevInvBoxs.Name = "flpRevInvBoxs"
        Me.flpRevInvBoxs.Size = New System.Drawing.Size(944, 120)
        Me.flpRevInvBoxs.TabIndex = 2
        '
        'PanelControl18
        '
        Me.PanelControl18.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl18.Controls.Add(Me.btnViewOrdVer)
        Me.PanelControl18.Controls.Add(Me.btnUpdateVerNotes)
        Me.PanelControl18.Controls.Add(Me.gcOrderVers)
        Me.PanelControl18.Controls.Add(Me.meOrdVerNotes)
        Me.PanelControl18.Controls.Add(Me.LabelControl1)
        Me.PanelControl18.Controls.Add(Me.btnSetAsCurVer)
        Me.PanelControl18.Controls.Add(Me.btnCreateNewVer)
        Me.PanelControl18.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl18.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl18.Name = "PanelControl18"
        Me.PanelControl18.Size = New System.Drawing.Size(944, 116)
        Me.PanelControl18.TabIndex = 57
        '
        'btnViewOrdVer
        '
        Me.btnViewOrdVer.Appearance.Options.UseTextOptions = True
        Me.btnViewOrdVer.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnViewOrdVer.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnViewOrdVer.Location = New System.Drawing.Point(660, 75)
        Me.btnViewOrdVer.Name = "btnViewOrdVer"
        Me.btnViewOrdVer.Size = New System.Drawing.Size(167, 36)
        Me.btnViewOrdVer.TabIndex = 55
        Me.btnViewOrdVer.Text = "View Selected Version Items and Pricing"
        '
        'btnUpdateVerNotes
        '
        Me.btnUpdateVerNotes.Appearance.Options.UseTextOptions = True
        Me.btnUpdateVerNotes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateVerNotes.Location = New System.Drawing.Point(463, 87)
        Me.btnUpdateVerNotes.Name = "btnUpdateVerNotes"
        Me.btnUpdateVerNotes.Size = New System.Drawing.Size(82, 24)
        Me.btnUpdateVerNotes.TabIndex = 54
        Me.btnUpdateVerNotes.Text = "Update Notes"
        '
        'gcOrderVers
        '
        Me.gcOrderVers.Location = New System.Drawing.Point(0, 0)
        Me.gcOrderVers.MainView = Me.gvOrderVers
        Me.gcOrderVers.Name = "gcOrderVers"
        Me.gcOrderVers.Size = New System.Drawing.Size(424, 111)
        Me.gcOrderVers.TabIndex = 53
        Me.gcOrderVers.TabStop = False
        Me.gcOrderVers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvOrderVers})
        '
        'gvOrderVers
        '
        Me.gvOrderVers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvOrderVers.GridControl = Me.gcOrderVers
        Me.gvOrderVers.Name = "gvOrderVers"
        Me.gvOrderVers.OptionsBehavior.Editable = False
        Me.gvOrderVers.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvOrderVers.OptionsView.ColumnAutoWidth = False
        Me.gvOrderVers.OptionsView.ShowGroupPanel = False
        Me.gvOrderVers.OptionsView.ShowIndicator = False
        '
        'meOrdVerNotes
        '
        Me.meOrdVerNotes.Location = New System.Drawing.Point(463, 3)
        Me.meOrdVerNotes.Name = "meOrdVerNotes"
        Me.meOrdVerNotes.Size = New System.Drawing.Size(191, 83)
        Me.meOrdVerNotes.TabIndex = 52
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(429, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl1.TabIndex = 51
        Me.LabelControl1.Text = "Notes"
        '
        'btnSetAsCurVer
        '
        Me.btnSetAsCurVer.Appearance.Options.UseTextOptions = True
        Me.btnSetAsCurVer.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnSetAsCurVer.Location = New System.Drawing.Point(660, 45)
        Me.btnSetAsCurVer.Name = "btnSetAsCurVer"
        Me.btnSetAsCurVer.Size = New System.Drawing.Size(167, 24)
        Me.btnSetAsCurVer.TabIndex = 19
        Me.btnSetAsCurVer.Text = "Set Selected Version as Current"
        '
        'btnCreateNewVer
        '
        Me.btnCreateNewVer.Appearance.Options.UseTextOptions = True
        Me.btnCreateNewVer.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCreateNewVer.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnCreateNewVer.Location = New System.Drawing.Point(660, 3)
        Me.btnCreateNewVer.Name = "btnCreateNewVer"
        Me.btnCreateNewVer.Size = New System.Drawing.Size(167, 36)
        Me.btnCreateNewVer.TabIndex = 18
        Me.btnCreateNewVer.Text = "Create New Version From the Current Version"
        '
        'tpOrderDetails
        '
        Me.tpOrderDetails.Controls.Add(Me.xtcOrderDetails)
        Me.tpOrderDetails.Name = "tpOrderDetails"
        Me.tpOrderDetails.Size = New System.Drawing.Size(957, 591)
        Me.tpOrderDetails.Text = "Order Details"
        '
        'xtcOrderDetails
        '
        Me.xtcOrderDetails.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcOrderDetails.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcOrderDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcOrderDetails.Location = New System.Drawing.Point(0, 0)
        Me.xtcOrderDetails.Name = "xtcOrderDetails"
        Me.xtcOrderDetails.SelectedTabPage = Me.xtpProducts
        Me.xtcOrderDetails.Size = New System.Drawing.Size(957, 591)
        Me.xtcOrderDetails.TabIndex = 1
        Me.xtcOrderDetails.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpProducts, Me.xtpServices, Me.xtpPromoCodes})
        '
        'xtpProducts
        '
        Me.xtpProducts.Controls.Add(Me.sccDetails)
        Me.xtpProducts.Name = "xtpProducts"
        Me.xtpProducts.Size = New System.Drawing.Size(948, 560)
        Me.xtpProducts.Text = "Products"
        '
        'sccDetails
        '
        Me.sccDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sccDetails.Horizontal = False
        Me.sccDetails.Location = New System.Drawing.Point(0, 0)
        Me.sccDetails.Name = "sccDetails"
        '
        'sccDetails.Panel1
        '
        Me.sccDetails.Panel1.Controls.Add(Me.xscDetails)
        Me.sccDetails.Panel1.Text = "Panel1"
        '
        'sccDetails.Panel2
        '
        Me.sccDetails.Panel2.Controls.Add(Me.pLinkOrdItems)
        Me.sccDetails.Panel2.Controls.Add(Me.GridOrdItems)
        Me.sccDetails.Panel2.Controls.Add(Me.meItemNotes)
        Me.sccDetails.Panel2.Text = "Panel2"
        Me.sccDetails.Size = New System.Drawing.Size(948, 560)
        Me.sccDetails.SplitterPosition = 310
        Me.sccDetails.TabIndex = 0
        Me.sccDetails.Text = "SplitContainerControl1"
        '
        'xscDetails
        '
        Me.xscDetails.Controls.Add(Me.pFindCodes)
        Me.xscDetails.Controls.Add(Me.pItemInfo)
        Me.xscDetails.Controls.Add(Me.pItemBtns)
        Me.xscDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscDetails.Location = New System.Drawing.Point(0, 0)
        Me.xscDetails.Name = "xscDetails"
        Me.xscDetails.Size = New System.Drawing.Size(948, 310)
        Me.xscDetails.TabIndex = 0
        '
        'pFindCodes
        '
        Me.pFindCodes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pFindCodes.Controls.Add(Me.GridFindCodes)
        Me.pFindCodes.Controls.Add(Me.pFindCodesBtns)
        Me.pFindCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pFindCodes.Location = New System.Drawing.Point(0, 176)
        Me.pFindCodes.Name = "pFindCodes"
        Me.pFindCodes.Size = New System.Drawing.Size(948, 100)
        Me.pFindCodes.TabIndex = 1
        '
        'GridFindCodes
        '
        Me.GridFindCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFindCodes.Location = New System.Drawing.Point(0, 0)
        Me.GridFindCodes.MainView = Me.GridViewFindCodes
        Me.GridFindCodes.Name = "GridFindCodes"
        Me.GridFindCodes.Size = New System.Drawing.Size(948, 68)
        Me.GridFindCodes.TabIndex = 11
        Me.GridFindCodes.TabStop = False
        Me.GridFindCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewFindCodes})
        '
        'GridViewFindCodes
        '
        Me.GridViewFindCodes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewFindCodes.GridControl = Me.GridFindCodes
        Me.GridViewFindCodes.Name = "GridViewFindCodes"
        Me.GridViewFindCodes.OptionsBehavior.Editable = False
        Me.GridViewFindCodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewFindCodes.OptionsView.ColumnAutoWidth = False
        Me.GridViewFindCodes.OptionsView.ShowGroupPanel = False
        Me.GridViewFindCodes.OptionsView.ShowIndicator = False
        '
        'pFindCodesBtns
        '
        Me.pFindCodesBtns.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pFindCodesBtns.Controls.Add(Me.lblCodesFound)
        Me.pFindCodesBtns.Controls.Add(Me.btnCancelCode)
        Me.pFindCodesBtns.Controls.Add(Me.btnUseCode)
        Me.pFindCodesBtns.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pFindCodesBtns.Location = New System.Drawing.Point(0, 68)
        Me.pFindCodesBtns.Name = "pFindCodesBtns"
        Me.pFindCodesBtns.Size = New System.Drawing.Size(948, 32)
        Me.pFindCodesBtns.TabIndex = 0
        '
        'lblCodesFound
        '
        Me.lblCodesFound.Location = New System.Drawing.Point(8, 8)
        Me.lblCodesFound.Name = "lblCodesFound"
        Me.lblCodesFound.Size = New System.Drawing.Size(6, 13)
        Me.lblCodesFound.TabIndex = 43
        Me.lblCodesFound.Text = "0"
        '
        'btnCancelCode
        '
        Me.btnCancelCode.Appearance.Options.UseTextOptions = True
        Me.btnCancelCode.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCancelCode.Location = New System.Drawing.Point(304, 0)
        Me.btnCancelCode.Name = "btnCancelCode"
        Me.btnCancelCode.Size = New System.Drawing.Size(136, 28)
        Me.btnCancelCode.TabIndex = 42
        Me.btnCancelCode.TabStop = False
        Me.btnCancelCode.Text = "Cancel"
        '
        'btnUseCode
        '
        Me.btnUseCode.Appearance.Options.UseTextOptions = True
        Me.btnUseCode.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUseCode.Location = New System.Drawing.Point(144, 0)
        Me.btnUseCode.Name = "btnUseCode"
        Me.btnUseCode.Size = New System.Drawing.Size(136, 28)
        Me.btnUseCode.TabIndex = 41
        Me.btnUseCode.TabStop = False
        Me.btnUseCode.Text = "Use Details"
        '
        'pItemInfo
        '
        Me.pItemInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pItemInfo.Controls.Add(Me.btnLUAliases1)
        Me.pItemInfo.Controls.Add(Me.lblWtopLen)
        Me.pItemInfo.Controls.Add(Me.chkboxItemFuzzy)
        Me.pItemInfo.Controls.Add(Me.btnUseDefCol)
        Me.pItemInfo.Controls.Add(Me.btnUseDefRange)
        Me.pItemInfo.Controls.Add(Me.pImport)
        Me.pItemInfo.Controls.Add(Me.lblITEMLENGTH)
        Me.pItemInfo.Controls.Add(Me.lblITEMTYPEID)
        Me.pItemInfo.Controls.Add(Me.lblListPrice)
        Me.pItemInfo.Controls.Add(Me.lblSTOCKID)
        Me.pItemInfo.Controls.Add(Me.txtWtopDepth)
        Me.pItemInfo.Controls.Add(Me.lblWtopDepth)
        Me.pItemInfo.Controls.Add(Me.txtWtopLen)
        Me.pItemInfo.Controls.Add(Me.LabelControl73)
        Me.pItemInfo.Controls.Add(Me.txtItemNotes)
        Me.pItemInfo.Controls.Add(Me.LabelControl72)
        Me.pItemInfo.Controls.Add(Me.cboxItemDecHand)
        Me.pItemInfo.Controls.Add(Me.LabelControl71)
        Me.pItemInfo.Controls.Add(Me.cboxItemDecEnd)
        Me.pItemInfo.Controls.Add(Me.LabelControl70)
        Me.pItemInfo.Controls.Add(Me.cboxItemHanding)
        Me.pItemInfo.Controls.Add(Me.LabelControl68)
        Me.pItemInfo.Controls.Add(Me.txtItemDrawerHandle)
        Me.pItemInfo.Controls.Add(Me.LabelControl69)
        Me.pItemInfo.Controls.Add(Me.txtItemHandle)
        Me.pItemInfo.Controls.Add(Me.LabelControl66)
        Me.pItemInfo.Controls.Add(Me.txtItemCarcass)
        Me.pItemInfo.Controls.Add(Me.LabelControl67)
        Me.pItemInfo.Controls.Add(Me.txtItemRange)
        Me.pItemInfo.Controls.Add(Me.txtItemDesc)
        Me.pItemInfo.Controls.Add(Me.LabelControl65)
        Me.pItemInfo.Controls.Add(Me.txtItemType)
        Me.pItemInfo.Controls.Add(Me.LabelControl64)
        Me.pItemInfo.Controls.Add(Me.txtItem)
        Me.pItemInfo.Controls.Add(Me.LabelControl56)
        Me.pItemInfo.Controls.Add(Me.LabelControl36)
        Me.pItemInfo.Controls.Add(Me.txtQty)
        Me.pItemInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pItemInfo.Location = New System.Drawing.Point(0, 0)
        Me.pItemInfo.Name = "pItemInfo"
        Me.pItemInfo.Size = New System.Drawing.Size(948, 176)
        Me.pItemInfo.TabIndex = 2
        '
        'btnLUAliases1
        '
        Me.btnLUAliases1.Location = New System.Drawing.Point(296, 80)
        Me.btnLUAliases1.Name = "btnLUAliases1"
        Me.btnLUAliases1.Size = New System.Drawing.Size(68, 20)
        Me.btnLUAliases1.TabIndex = 138
        Me.btnLUAliases1.TabStop = False
        Me.btnLUAliases1.Text = "Aliases"
        '
        'lblWtopLen
        '
        Me.lblWtopLen.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWtopLen.Appearance.Options.UseFont = True
        Me.lblWtopLen.Location = New System.Drawing.Point(384, 11)
        Me.lblWtopLen.Name = "lblWtopLen"
        Me.lblWtopLen.Size = New System.Drawing.Size(63, 13)
        Me.lblWtopLen.TabIndex = 126
        Me.lblWtopLen.Text = "Length (m)"
        Me.lblWtopLen.Visible = False
        '
        'chkboxItemFuzzy
        '
        Me.chkboxItemFuzzy.Location = New System.Drawing.Point(304, 0)
        Me.chkboxItemFuzzy.Name = "chkboxItemFuzzy"
        Me.chkboxItemFuzzy.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxItemFuzzy.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxItemFuzzy.Properties.AutoHeight = False
        Me.chkboxItemFuzzy.Properties.Caption = "Use Fuzzy Search"
        Me.chkboxItemFuzzy.Size = New System.Drawing.Size(88, 32)
        Me.chkboxItemFuzzy.TabIndex = 137
        Me.chkboxItemFuzzy.TabStop = False
        '
        'btnUseDefCol
        '
        Me.btnUseDefCol.Appearance.Options.UseTextOptions = True
        Me.btnUseDefCol.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUseDefCol.Location = New System.Drawing.Point(296, 104)
        Me.btnUseDefCol.Name = "btnUseDefCol"
        Me.btnUseDefCol.Size = New System.Drawing.Size(68, 20)
        Me.btnUseDefCol.TabIndex = 136
        Me.btnUseDefCol.TabStop = False
        Me.btnUseDefCol.Text = "Use Default"
        Me.btnUseDefCol.Visible = False
        '
        'btnUseDefRange
        '
        Me.btnUseDefRange.Appearance.Options.UseTextOptions = True
        Me.btnUseDefRange.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUseDefRange.Location = New System.Drawing.Point(296, 80)
        Me.btnUseDefRange.Name = "btnUseDefRange"
        Me.btnUseDefRange.Size = New System.Drawing.Size(68, 20)
        Me.btnUseDefRange.TabIndex = 135
        Me.btnUseDefRange.TabStop = False
        Me.btnUseDefRange.Text = "Use Default"
        Me.btnUseDefRange.Visible = False
        '
        'pImport
        '
        Me.pImport.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pImport.Controls.Add(Me.btnRemoveItemErrors)
        Me.pImport.Controls.Add(Me.btnImport)
        Me.pImport.Location = New System.Drawing.Point(656, 72)
        Me.pImport.Name = "pImport"
        Me.pImport.Size = New System.Drawing.Size(184, 64)
        Me.pImport.TabIndex = 134
        '
        'btnRemoveItemErrors
        '
        Me.btnRemoveItemErrors.Appearance.Options.UseTextOptions = True
        Me.btnRemoveItemErrors.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveItemErrors.Location = New System.Drawing.Point(0, 32)
        Me.btnRemoveItemErrors.Name = "btnRemoveItemErrors"
        Me.btnRemoveItemErrors.Size = New System.Drawing.Size(176, 28)
        Me.btnRemoveItemErrors.TabIndex = 46
        Me.btnRemoveItemErrors.TabStop = False
        Me.btnRemoveItemErrors.Text = "Remove All Items with Errors"
        '
        'btnImport
        '
        Me.btnImport.Appearance.Options.UseTextOptions = True
        Me.btnImport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnImport.Location = New System.Drawing.Point(0, 0)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(176, 28)
        Me.btnImport.TabIndex = 45
        Me.btnImport.TabStop = False
        Me.btnImport.Text = "Import Planit Report File..."
        '
        'lblITEMLENGTH
        '
        Me.lblITEMLENGTH.Location = New System.Drawing.Point(720, 56)
        Me.lblITEMLENGTH.Name = "lblITEMLENGTH"
        Me.lblITEMLENGTH.Size = New System.Drawing.Size(6, 13)
        Me.lblITEMLENGTH.TabIndex = 133
        Me.lblITEMLENGTH.Text = "0"
        Me.lblITEMLENGTH.Visible = False
        '
        'lblITEMTYPEID
        '
        Me.lblITEMTYPEID.Location = New System.Drawing.Point(720, 40)
        Me.lblITEMTYPEID.Name = "lblITEMTYPEID"
        Me.lblITEMTYPEID.Size = New System.Drawing.Size(6, 13)
        Me.lblITEMTYPEID.TabIndex = 132
        Me.lblITEMTYPEID.Text = "0"
        Me.lblITEMTYPEID.Visible = False
        '
        'lblListPrice
        '
        Me.lblListPrice.Location = New System.Drawing.Point(720, 24)
        Me.lblListPrice.Name = "lblListPrice"
        Me.lblListPrice.Size = New System.Drawing.Size(6, 13)
        Me.lblListPrice.TabIndex = 131
        Me.lblListPrice.Text = "0"
        Me.lblListPrice.Visible = False
        '
        'lblSTOCKID
        '
        Me.lblSTOCKID.Location = New System.Drawing.Point(720, 8)
        Me.lblSTOCKID.Name = "lblSTOCKID"
        Me.lblSTOCKID.Size = New System.Drawing.Size(6, 13)
        Me.lblSTOCKID.TabIndex = 130
        Me.lblSTOCKID.Text = "0"
        Me.lblSTOCKID.Visible = False
        '
        'txtWtopDepth
        '
        Me.txtWtopDepth.EditValue = "0"
        Me.txtWtopDepth.Location = New System.Drawing.Point(448, 32)
        Me.txtWtopDepth.Name = "txtWtopDepth"
        Me.txtWtopDepth.Properties.MaxLength = 50
        Me.txtWtopDepth.Size = New System.Drawing.Size(72, 20)
        Me.txtWtopDepth.TabIndex = 129
        Me.txtWtopDepth.TabStop = False
        Me.txtWtopDepth.Tag = "1"
        Me.txtWtopDepth.Visible = False
        '
        'lblWtopDepth
        '
        Me.lblWtopDepth.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWtopDepth.Appearance.Options.UseFont = True
        Me.lblWtopDepth.Location = New System.Drawing.Point(389, 35)
        Me.lblWtopDepth.Name = "lblWtopDepth"
        Me.lblWtopDepth.Size = New System.Drawing.Size(58, 13)
        Me.lblWtopDepth.TabIndex = 128
        Me.lblWtopDepth.Text = "Depth (m)"
        Me.lblWtopDepth.Visible = False
        '
        'txtWtopLen
        '
        Me.txtWtopLen.EditValue = "0"
        Me.txtWtopLen.Location = New System.Drawing.Point(448, 8)
        Me.txtWtopLen.Name = "txtWtopLen"
        Me.txtWtopLen.Properties.MaxLength = 50
        Me.txtWtopLen.Size = New System.Drawing.Size(72, 20)
        Me.txtWtopLen.TabIndex = 127
        Me.txtWtopLen.TabStop = False
        Me.txtWtopLen.Tag = "1"
        Me.txtWtopLen.Visible = False
        '
        'LabelControl73
        '
        Me.LabelControl73.Location = New System.Drawing.Point(392, 72)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl73.TabIndex = 125
        Me.LabelControl73.Text = "Item Notes"
        '
        'txtItemNotes
        '
        Me.txtItemNotes.Location = New System.Drawing.Point(448, 72)
        Me.txtItemNotes.Name = "txtItemNotes"
        Me.txtItemNotes.Size = New System.Drawing.Size(200, 48)
        Me.txtItemNotes.TabIndex = 7
        '
        'LabelControl72
        '
        Me.LabelControl72.Appearance.Options.UseTextOptions = True
        Me.LabelControl72.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl72.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    End Sub

End Class
