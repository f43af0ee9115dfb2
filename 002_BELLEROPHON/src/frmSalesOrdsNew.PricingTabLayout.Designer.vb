Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.Data

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()

        '
        'tpPricing
        '
        Me.tpPricing.Size = New System.Drawing.Size(957, 591)
        Me.tpPricing.Text = "Order Pricing and Status"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.xscInvDetails)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pCollDate)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pStore)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridOrdItemsP)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl5)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(957, 591)
        Me.SplitContainerControl1.SplitterPosition = 223
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'xscInvDetails
        '
        Me.xscInvDetails.Controls.Add(Me.chViewSig)
        Me.xscInvDetails.Controls.Add(Me.btnSchedColSets)
        Me.xscInvDetails.Controls.Add(Me.btnCallOffItems)
        Me.xscInvDetails.Controls.Add(Me.LabelControl80)
        Me.xscInvDetails.Controls.Add(Me.btnConvBlanket)
        Me.xscInvDetails.Controls.Add(Me.LabelControl81)
        Me.xscInvDetails.Controls.Add(Me.pInvBoxs)
        Me.xscInvDetails.Controls.Add(Me.btnRefreshPrices)
        Me.xscInvDetails.Controls.Add(Me.btnUpdatePricing)
        Me.xscInvDetails.Controls.Add(Me.txtOrdProgress)
        Me.xscInvDetails.Controls.Add(Me.txtOverrideVAT)
        Me.xscInvDetails.Controls.Add(Me.chkboxIStore)
        Me.xscInvDetails.Controls.Add(Me.txtInvGTot)
        Me.xscInvDetails.Controls.Add(Me.pCollectDate)
        Me.xscInvDetails.Controls.Add(Me.LabelControl90)
        Me.xscInvDetails.Controls.Add(Me.LabelControl84)
        Me.xscInvDetails.Controls.Add(Me.txtOrdStatus)
        Me.xscInvDetails.Controls.Add(Me.txtInvTot)
        Me.xscInvDetails.Controls.Add(Me.txtActDelDate)
        Me.xscInvDetails.Controls.Add(Me.LabelControl89)
        Me.xscInvDetails.Controls.Add(Me.txtInvVAT)
        Me.xscInvDetails.Controls.Add(Me.lblROUTEID)
        Me.xscInvDetails.Controls.Add(Me.LabelControl88)
        Me.xscInvDetails.Controls.Add(Me.lblORDSTATID)
        Me.xscInvDetails.Controls.Add(Me.chkOverrideVAT)
        Me.xscInvDetails.Controls.Add(Me.LabelControl82)
        Me.xscInvDetails.Controls.Add(Me.txtMargin)
        Me.xscInvDetails.Controls.Add(Me.txtMarginPer)
        Me.xscInvDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscInvDetails.Location = New System.Drawing.Point(0, 0)
        Me.xscInvDetails.Name = "xscInvDetails"
        Me.xscInvDetails.Size = New System.Drawing.Size(957, 223)
        Me.xscInvDetails.TabIndex = 0
        '
        'chViewSig
        '
        Me.chViewSig.Location = New System.Drawing.Point(846, 125)
        Me.chViewSig.MenuManager = Me.BarManager1
        Me.chViewSig.Name = "chViewSig"
        Me.chViewSig.Properties.Appearance.Options.UseTextOptions = True
        Me.chViewSig.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chViewSig.Properties.Caption = "View Delivery Signature"
        Me.chViewSig.Size = New System.Drawing.Size(105, 31)
        Me.chViewSig.TabIndex = 129
        '
        'btnSchedColSets
        '
        Me.btnSchedColSets.Appearance.Options.UseTextOptions = True
        Me.btnSchedColSets.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnSchedColSets.Location = New System.Drawing.Point(690, 192)
        Me.btnSchedColSets.Name = "btnSchedColSets"
        Me.btnSchedColSets.Size = New System.Drawing.Size(150, 28)
        Me.btnSchedColSets.TabIndex = 185
        Me.btnSchedColSets.Text = "Schedule Collection Sets"
        '
        'btnCallOffItems
        '
        Me.btnCallOffItems.Appearance.Options.UseTextOptions = True
        Me.btnCallOffItems.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCallOffItems.Location = New System.Drawing.Point(690, 158)
        Me.btnCallOffItems.Name = "btnCallOffItems"
        Me.btnCallOffItems.Size = New System.Drawing.Size(150, 28)
        Me.btnCallOffItems.TabIndex = 186
        Me.btnCallOffItems.Text = "Call Off Selected Items"
        Me.btnCallOffItems.Visible = False
        '
        'LabelControl80
        '
        Me.LabelControl80.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl80.Appearance.Options.UseFont = True
        Me.LabelControl80.Location = New System.Drawing.Point(269, 125)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl80.TabIndex = 156
        Me.LabelControl80.Text = "Order Status"
        '
        'btnConvBlanket
        '
        Me.btnConvBlanket.Appearance.Options.UseTextOptions = True
        Me.btnConvBlanket.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnConvBlanket.Location = New System.Drawing.Point(690, 124)
        Me.btnConvBlanket.Name = "btnConvBlanket"
        Me.btnConvBlanket.Size = New System.Drawing.Size(150, 28)
        Me.btnConvBlanket.TabIndex = 184
        Me.btnConvBlanket.Text = "Convert to Blanket Order"
        '
        'LabelControl81
        '
        Me.LabelControl81.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl81.Appearance.Options.UseFont = True
        Me.LabelControl81.Location = New System.Drawing.Point(259, 149)
        Me.LabelControl81.Name = "LabelControl81"
        Me.LabelControl81.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl81.TabIndex = 158
        Me.LabelControl81.Text = "Order Progress"
        '
        'pInvBoxs
        '
        Me.pInvBoxs.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pInvBoxs.Controls.Add(Me.xscInvBoxs)
        Me.pInvBoxs.Dock = System.Windows.Forms.DockStyle.Top
        Me.pInvBoxs.Location = New System.Drawing.Point(0, 0)
        Me.pInvBoxs.Name = "pInvBoxs"
        Me.pInvBoxs.Size = New System.Drawing.Size(957, 120)
        Me.pInvBoxs.TabIndex = 155
        '
        'xscInvBoxs
        '
        Me.xscInvBoxs.Controls.Add(Me.flpInvBoxs)
        Me.xscInvBoxs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscInvBoxs.Location = New System.Drawing.Point(0, 0)
        Me.xscInvBoxs.Name = "xscInvBoxs"
        Me.xscInvBoxs.Size = New System.Drawing.Size(957, 120)
        Me.xscInvBoxs.TabIndex = 0
        '
        'flpInvBoxs
        '
        Me.flpInvBoxs.AutoScroll = True
        Me.flpInvBoxs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpInvBoxs.Location = New System.Drawing.Point(0, 0)
        Me.flpInvBoxs.Name = "flpInvBoxs"
        Me.flpInvBoxs.Size = New System.Drawing.Size(957, 120)
        Me.flpInvBoxs.TabIndex = 2
        '
        'btnRefreshPrices
        '
        Me.btnRefreshPrices.Appearance.Options.UseTextOptions = True
        Me.btnRefreshPrices.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRefreshPrices.Location = New System.Drawing.Point(514, 192)
        Me.btnRefreshPrices.Name = "btnRefreshPrices"
        Me.btnRefreshPrices.Size = New System.Drawing.Size(128, 28)
        Me.btnRefreshPrices.TabIndex = 173
        Me.btnRefreshPrices.Text = "Refresh Item Prices"
        '
        'btnUpdatePricing
        '
        Me.btnUpdatePricing.Appearance.Options.UseTextOptions = True
        Me.btnUpdatePricing.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdatePricing.Location = New System.Drawing.Point(515, 158)
        Me.btnUpdatePricing.Name = "btnUpdatePricing"
        Me.btnUpdatePricing.Size = New System.Drawing.Size(127, 28)
        Me.btnUpdatePricing.TabIndex = 172
        Me.btnUpdatePricing.Text = "Update Invoice Details"
        '
        'txtOrdProgress
        '
        Me.txtOrdProgress.Location = New System.Drawing.Point(336, 146)
        Me.txtOrdProgress.Name = "txtOrdProgress"
        Me.txtOrdProgress.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtOrdProgress.Properties.ReadOnly = True
        Me.txtOrdProgress.Size = New System.Drawing.Size(146, 20)
        Me.txtOrdProgress.TabIndex = 159
        '
        'txtOverrideVAT
        '
        Me.txtOverrideVAT.Location = New System.Drawing.Point(152, 150)
        Me.txtOverrideVAT.Name = "txtOverrideVAT"
        Me.txtOverrideVAT.Size = New System.Drawing.Size(72, 20)
        Me.txtOverrideVAT.TabIndex = 181
        Me.txtOverrideVAT.Visible = False
        '
        'chkboxIStore
        '
        Me.chkboxIStore.Location = New System.Drawing.Point(335, 166)
        Me.chkboxIStore.Name = "chkboxIStore"
        Me.chkboxIStore.Properties.Caption = "Deferred for Storage"
        Me.chkboxIStore.Size = New System.Drawing.Size(149, 19)
        Me.chkboxIStore.TabIndex = 166
        Me.chkboxIStore.Visible = False
        '
        'txtInvGTot
        '
        Me.txtInvGTot.Location = New System.Drawing.Point(64, 174)
        Me.txtInvGTot.Name = "txtInvGTot"
        Me.txtInvGTot.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInvGTot.Properties.Appearance.Options.UseFont = True
        Me.txtInvGTot.Properties.ReadOnly = True
        Me.txtInvGTot.Size = New System.Drawing.Size(80, 20)
        Me.txtInvGTot.TabIndex = 180
        Me.txtInvGTot.TabStop = False
        '
        'pCollectDate
        '
        Me.pCollectDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pCollectDate.Controls.Add(Me.txtCollectDate)
        Me.pCollectDate.Controls.Add(Me.LabelControl85)
        Me.pCollectDate.Location = New System.Drawing.Point(249, 186)
        Me.pCollectDate.Name = "pCollectDate"
        Me.pCollectDate.Size = New System.Drawing.Size(242, 21)
        Me.pCollectDate.TabIndex = 169
        Me.pCollectDate.Visible = False
        '
        'txtCollectDate
        '
        Me.txtCollectDate.Location = New System.Drawing.Point(88, 0)
        Me.txtCollectDate.Name = "txtCollectDate"
        Me.txtCollectDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCollectDate.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCollectDate.Size = New System.Drawing.Size(144, 20)
        Me.txtCollectDate.TabIndex = 110
        '
        'LabelControl85
        '
        Me.LabelControl85.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl85.Appearance.Options.UseFont = True
        Me.LabelControl85.Location = New System.Drawing.Point(10, 2)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl85.TabIndex = 109
        Me.LabelControl85.Text = "Collection Date"
        '
        'LabelControl90
        '
        Me.LabelControl90.Location = New System.Drawing.Point(5, 177)
        Me.LabelControl90.Name = "LabelControl90"
        Me.LabelControl90.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl90.TabIndex = 179
        Me.LabelControl90.Text = "Grand Total"
        '
        'LabelControl84
        '
        Me.LabelControl84.Location = New System.Drawing.Point(492, 125)
        Me.LabelControl84.Name = "LabelControl84"
        Me.LabelControl84.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl84.TabIndex = 167
        Me.LabelControl84.Text = "Delivery Date"
        '
        'txtOrdStatus
        '
        Me.txtOrdStatus.Location = New System.Drawing.Point(336, 124)
        Me.txtOrdStatus.Name = "txtOrdStatus"
        Me.txtOrdStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtOrdStatus.Properties.ReadOnly = True
        Me.txtOrdStatus.Size = New System.Drawing.Size(146, 20)
        Me.txtOrdStatus.TabIndex = 157
        '
        'txtInvTot
        '
        Me.txtInvTot.Location = New System.Drawing.Point(64, 124)
        Me.txtInvTot.Name = "txtInvTot"
        Me.txtInvTot.Properties.ReadOnly = True
        Me.txtInvTot.Size = New System.Drawing.Size(80, 20)
        Me.txtInvTot.TabIndex = 178
        Me.txtInvTot.TabStop = False
        '
        'txtActDelDate
        '
        Me.txtActDelDate.Location = New System.Drawing.Point(563, 124)
        Me.txtActDelDate.Name = "txtActDelDate"
        Me.txtActDelDate.Properties.ReadOnly = True
        Me.txtActDelDate.Size = New System.Drawing.Size(78, 20)
        Me.txtActDelDate.TabIndex = 168
        Me.txtActDelDate.TabStop = False
        '
        'LabelControl89
        '
        Me.LabelControl89.Location = New System.Drawing.Point(5, 127)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl89.TabIndex = 177
        Me.LabelControl89.Text = "Total"
        '
        'txtInvVAT
        '
        Me.txtInvVAT.Location = New System.Drawing.Point(64, 150)
        Me.txtInvVAT.Name = "txtInvVAT"
        Me.txtInvVAT.Properties.ReadOnly = True
        Me.txtInvVAT.Size = New System.Drawing.Size(80, 20)
        Me.txtInvVAT.TabIndex = 176
        Me.txtInvVAT.TabStop = False
        '
        'lblROUTEID
        '
        Me.lblROUTEID.Location = New System.Drawing.Point(152, 176)
        Me.lblROUTEID.Name = "lblROUTEID"
        Me.lblROUTEID.Size = New System.Drawing.Size(6, 13)
        Me.lblROUTEID.TabIndex = 160
        Me.lblROUTEID.Text = "0"
        Me.lblROUTEID.Visible = False
        '
        'LabelControl88
        '
        Me.LabelControl88.Location = New System.Drawing.Point(5, 153)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl88.TabIndex = 175
        Me.LabelControl88.Text = "Calc VAT"
        '
        'lblORDSTATID
        '
        Me.lblORDSTATID.Location = New System.Drawing.Point(184, 176)
        Me.lblORDSTATID.Name = "lblORDSTATID"
        Me.lblORDSTATID.Size = New System.Drawing.Size(6, 13)
        Me.lblORDSTATID.TabIndex = 161
        Me.lblORDSTATID.Text = "0"
        Me.lblORDSTATID.Visible = False
        '
        'chkOverrideVAT
        '
        Me.chkOverrideVAT.Location = New System.Drawing.Point(150, 132)
        Me.chkOverrideVAT.Name = "chkOverrideVAT"
        Me.chkOverrideVAT.Properties.Caption = "Override VAT"
        Me.chkOverrideVAT.Size = New System.Drawing.Size(93, 19)
        Me.chkOverrideVAT.TabIndex = 174
        '
        'LabelControl82
        '
        Me.LabelControl82.Location = New System.Drawing.Point(5, 203)
        Me.LabelControl82.Name = "LabelControl82"
        Me.LabelControl82.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl82.TabIndex = 162
        Me.LabelControl82.Text = "Margin"
        '
        'txtMargin
        '
        Me.txtMargin.Location = New System.Drawing.Point(64, 200)
        Me.txtMargin.Name = "txtMargin"
        Me.txtMargin.Properties.ReadOnly = True
        Me.txtMargin.Size = New System.Drawing.Size(80, 20)
        Me.txtMargin.TabIndex = 163
        Me.txtMargin.TabStop = False
        '
        'txtMarginPer
        '
        Me.txtMarginPer.Location = New System.Drawing.Point(152, 200)
        Me.txtMarginPer.Name = "txtMarginPer"
        Me.txtMarginPer.Properties.ReadOnly = True
        Me.txtMarginPer.Size = New System.Drawing.Size(72, 20)
        Me.txtMarginPer.TabIndex = 165
        Me.txtMarginPer.TabStop = False
        '
        'pCollDate
        '
        Me.pCollDate.Controls.Add(Me.dtpCollDate)
        Me.pCollDate.Controls.Add(Me.LabelControl86)
        Me.pCollDate.Controls.Add(Me.btnCancelCollDate)
        Me.pCollDate.Controls.Add(Me.btnUseCollDate)
        Me.pCollDate.Location = New System.Drawing.Point(492, 40)
        Me.pCollDate.Name = "pCollDate"
        Me.pCollDate.Size = New System.Drawing.Size(247, 71)
        Me.pCollDate.TabIndex = 171
        Me.pCollDate.Visible = False
        '
        'dtpCollDate
        '
        Me.dtpCollDate.EditValue = Nothing
        Me.dtpCollDate.Location = New System.Drawing.Point(88, 8)
        Me.dtpCollDate.Name = "dtpCollDate"
        Me.dtpCollDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpCollDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpCollDate.Size = New System.Drawing.Size(96, 20)
        Me.dtpCollDate.TabIndex = 148
        '
        'LabelControl86
        '
        Me.LabelControl86.Appearance.Options.UseTextOptions = True
        Me.LabelControl86.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl86.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl86.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl86.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(80, 25)
        Me.LabelControl86.TabIndex = 147
        Me.LabelControl86.Text = "Choose New Collection Date"
        '
        'btnCancelCollDate
        '
        Me.btnCancelCollDate.Appearance.Options.UseTextOptions = True
        Me.btnCancelCollDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCancelCollDate.Location = New System.Drawing.Point(160, 32)
        Me.btnCancelCollDate.Name = "btnCancelCollDate"
        Me.btnCancelCollDate.Size = New System.Drawing.Size(77, 28)
        Me.btnCancelCollDate.TabIndex = 146
        Me.btnCancelCollDate.Text = "Cancel"
        '
        'btnUseCollDate
        '
        Me.btnUseCollDate.Appearance.Options.UseTextOptions = True
        Me.btnUseCollDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUseCollDate.Location = New System.Drawing.Point(5, 32)
        Me.btnUseCollDate.Name = "btnUseCollDate"
        Me.btnUseCollDate.Size = New System.Drawing.Size(144, 28)
        Me.btnUseCollDate.TabIndex = 145
        Me.btnUseCollDate.Text = "Use New Collection Date"
        '
        'pStore
        '
        Me.pStore.Controls.Add(Me.lblTempDelDate)
        Me.pStore.Controls.Add(Me.btnDefDate)
        Me.pStore.Controls.Add(Me.dtpDefDate)
        Me.pStore.Controls.Add(Me.LabelControl87)
        Me.pStore.Controls.Add(Me.btnCancelDefDate)
        Me.pStore.Location = New System.Drawing.Point(152, 72)
        Me.pStore.Name = "pStore"
        Me.pStore.Size = New System.Drawing.Size(253, 71)
        Me.pStore.TabIndex = 170
        Me.pStore.Visible = False
        '
        'lblTempDelDate
        '
        Me.lblTempDelDate.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTempDelDate.Location = New System.Drawing.Point(112, 40)
        Me.lblTempDelDate.Name = "lblTempDelDate"
        Me.lblTempDelDate.Size = New System.Drawing.Size(88, 16)
        Me.lblTempDelDate.TabIndex = 183
        Me.lblTempDelDate.Visible = False
        '
        'btnDefDate
        '
        Me.btnDefDate.Appearance.Options.UseTextOptions = True
        Me.btnDefDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnDefDate.Location = New System.Drawing.Point(5, 32)
        Me.btnDefDate.Name = "btnDefDate"
        Me.btnDefDate.Size = New System.Drawing.Size(155, 28)
        Me.btnDefDate.TabIndex = 149
        Me.btnDefDate.Text = "Tag Date to Internal Notes"
        '
        'dtpDefDate
        '
        Me.dtpDefDate.EditValue = Nothing
        Me.dtpDefDate.Location = New System.Drawing.Point(104, 8)
        Me.dtpDefDate.Name = "dtpDefDate"
        Me.dtpDefDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDefDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDefDate.Size = New System.Drawing.Size(96, 20)
        Me.dtpDefDate.TabIndex = 152
        '
        'LabelControl87
        '
        Me.LabelControl87.Appearance.Options.UseTextOptions = True
        Me.LabelControl87.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl87.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl87.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl87.Location = New System.Drawing.Point(8, 0)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(88, 25)
        Me.LabelControl87.TabIndex = 151
        Me.LabelControl87.Text = "Enter the Deferrel Date If Known"
        '
        'btnCancelDefDate
        '
        Me.btnCancelDefDate.Appearance.Options.UseTextOptions = True
        Me.btnCancelDefDate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCancelDefDate.Location = New System.Drawing.Point(168, 32)
        Me.btnCancelDefDate.Name = "btnCancelDefDate"
        Me.btnCancelDefDate.Size = New System.Drawing.Size(77, 28)
        Me.btnCancelDefDate.TabIndex = 150
        Me.btnCancelDefDate.Text = "Cancel"
        '
        'GridOrdItemsP
        '
        Me.GridOrdItemsP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOrdItemsP.Location = New System.Drawing.Point(0, 0)
        Me.GridOrdItemsP.MainView = Me.GridViewOrdItemsP
        Me.GridOrdItemsP.Name = "GridOrdItemsP"
        Me.GridOrdItemsP.Size = New System.Drawing.Size(957, 268)
        Me.GridOrdItemsP.TabIndex = 11
        Me.GridOrdItemsP.TabStop = False
        Me.GridOrdItemsP.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOrdItemsP})
        '
        'GridViewOrdItemsP
        '
        Me.GridViewOrdItemsP.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewOrdItemsP.GridControl = Me.GridOrdItemsP
        Me.GridViewOrdItemsP.Name = "GridViewOrdItemsP"
        Me.GridViewOrdItemsP.OptionsBehavior.Editable = False
        Me.GridViewOrdItemsP.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewOrdItemsP.OptionsSelection.MultiSelect = True
        Me.GridViewOrdItemsP.OptionsView.ColumnAutoWidth = False
        Me.GridViewOrdItemsP.OptionsView.ShowGroupPanel = False
        Me.GridViewOrdItemsP.OptionsView.ShowIndicator = False
        '
        'SplitContainerControl5
        '
        Me.SplitContainerControl5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitContainerControl5.Location = New System.Drawing.Point(0, 268)
        Me.SplitContainerControl5.Name = "SplitContainerControl5"
        '
        'SplitContainerControl5.Panel1
        '
        Me.SplitContainerControl5.Panel1.Controls.Add(Me.pItemTotals)
        Me.SplitContainerControl5.Panel1.Text = "Panel1"
        '
        'SplitContainerControl5.Panel2
        '
        Me.SplitContainerControl5.Panel2.Controls.Add(Me.LabelControl117)
        Me.SplitContainerControl5.Panel2.Controls.Add(Me.LabelControl116)
        Me.SplitContainerControl5.Panel2.Controls.Add(Me.txtSigName)
        Me.SplitContainerControl5.Panel2.Controls.Add(Me.picSignature)
        Me.SplitContainerControl5.Panel2.Text = "Panel2"
        Me.SplitContainerControl5.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
        Me.SplitContainerControl5.Size = New System.Drawing.Size(957, 94)
        Me.SplitContainerControl5.SplitterPosition = 871
        Me.SplitContainerControl5.TabIndex = 172
        Me.SplitContainerControl5.Text = "SplitContainerControl5"
        '
        'pItemTotals
        '
        Me.pItemTotals.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pItemTotals.Controls.Add(Me.PanelControl12)
        Me.pItemTotals.Controls.Add(Me.btLead)
        Me.pItemTotals.Controls.Add(Me.pCredit)
        Me.pItemTotals.Controls.Add(Me.txtItemGTot)
        Me.pItemTotals.Controls.Add(Me.LabelControl79)
        Me.pItemTotals.Controls.Add(Me.txtTotVAT)
        Me.pItemTotals.Controls.Add(Me.LabelControl78)
        Me.pItemTotals.Controls.Add(Me.txtItemTot)
        Me.pItemTotals.Controls.Add(Me.LabelControl77)
        Me.pItemTotals.Controls.Add(Me.txtTotDisc)
        Me.pItemTotals.Controls.Add(Me.LabelControl76)
        Me.pItemTotals.Controls.Add(Me.txtTotList)
        Me.pItemTotals.Controls.Add(Me.LabelControl75)
        Me.pItemTotals.Controls.Add(Me.txtNoOfItems)
        Me.pItemTotals.Controls.Add(Me.LabelControl74)
        Me.pItemTotals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pItemTotals.Location = New System.Drawing.Point(0, 0)
        Me.pItemTotals.Name = "pItemTotals"
        Me.pItemTotals.Size = New System.Drawing.Size(0, 0)
        Me.pItemTotals.TabIndex = 0
        '
        'PanelControl12
        '
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl12.Controls.Add(Me.SimpleButton1)
        Me.PanelControl12.Controls.Add(Me.rgAckOpts)
        Me.PanelControl12.Controls.Add(Me.chkboxAckEmail)
        Me.PanelControl12.Controls.Add(Me.chkboxPrintAck)
        Me.PanelControl12.Controls.Add(Me.btnAck)
        Me.PanelControl12.Location = New System.Drawing.Point(313, 0)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(337, 66)
        Me.PanelControl12.TabIndex = 128
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Options.UseTextOptions = True
        Me.SimpleButton1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SimpleButton1.Location = New System.Drawing.Point(225, 40)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(104, 26)
        Me.SimpleButton1.TabIndex = 147
        Me.SimpleButton1.Text = "Tag Doc Test"
        Me.SimpleButton1.Visible = False
        '
        'rgAckOpts
        '
        Me.rgAckOpts.EditValue = 0
        Me.rgAckOpts.Enabled = False
        Me.rgAckOpts.Location = New System.Drawing.Point(51, 0)
        Me.rgAckOpts.Name = "rgAckOpts"
        Me.rgAckOpts.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Email Me"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Email Customer/Sales Outlet"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Email End User Customer")})
        Me.rgAckOpts.Size = New System.Drawing.Size(168, 65)
        Me.rgAckOpts.TabIndex = 126
        '
        'chkboxAckEmail
        '
        Me.chkboxAckEmail.Location = New System.Drawing.Point(3, 2)
        Me.chkboxAckEmail.Name = "chkboxAckEmail"
        Me.chkboxAckEmail.Properties.Caption = "Email"
        Me.chkboxAckEmail.Size = New System.Drawing.Size(65, 19)
        Me.chkboxAckEmail.TabIndex = 127
        '
        'chkboxPrintAck
        '
        Me.chkboxPrintAck.EditValue = True
        Me.chkboxPrintAck.Location = New System.Drawing.Point(3, 23)
        Me.chkboxPrintAck.Name = "chkboxPrintAck"
        Me.chkboxPrintAck.Properties.Caption = "Print"
        Me.chkboxPrintAck.Size = New System.Drawing.Size(56, 19)
        Me.chkboxPrintAck.TabIndex = 122
        '
        'btnAck
        '
        Me.btnAck.Appearance.Options.UseTextOptions = True
        Me.btnAck.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAck.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnAck.Location = New System.Drawing.Point(225, 0)
        Me.btnAck.Name = "btnAck"
        Me.btnAck.Size = New System.Drawing.Size(104, 43)
        Me.btnAck.TabIndex = 109
        Me.btnAck.Text = "Generate Acknowledgement"
        '
        'btLead
        '
        Me.btLead.Appearance.Options.UseTextOptions = True
        Me.btLead.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btLead.Location = New System.Drawing.Point(681, 3)
        Me.btLead.Name = "btLead"
        Me.btLead.Size = New System.Drawing.Size(157, 28)
        Me.btLead.TabIndex = 121
        Me.btLead.Text = "Find Longest Lead Time"
        '
        'pCredit
        '
        Me.pCredit.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pCredit.Controls.Add(Me.btnCreateCredNote)
        Me.pCredit.Location = New System.Drawing.Point(742, 32)
        Me.pCredit.Name = "pCredit"
        Me.pCredit.Size = New System.Drawing.Size(104, 28)
        Me.pCredit.TabIndex = 120
        Me.pCredit.Visible = False
        '
        'btnCreateCredNote
        '
        Me.btnCreateCredNote.Appearance.Options.UseTextOptions = True
        Me.btnCreateCredNote.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCreateCredNote.Location = New System.Drawing.Point(0, 0)
        Me.btnCreateCredNote.Name = "btnCreateCredNote"
        Me.btnCreateCredNote.Size = New System.Drawing.Size(96, 28)
        Me.btnCreateCredNote.TabIndex = 122
        Me.btnCreateCredNote.Text = "Credit Note"
        '
        'txtItemGTot
        '
        Me.txtItemGTot.Location = New System.Drawing.Point(217, 46)
        Me.txtItemGTot.Name = "txtItemGTot"
        Me.txtItemGTot.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemGTot.Properties.Appearance.Options.UseFont = True
        Me.txtItemGTot.Properties.ReadOnly = True
        Me.txtItemGTot.Size = New System.Drawing.Size(80, 20)
        Me.txtItemGTot.TabIndex = 119
        Me.txtItemGTot.TabStop = False
        '
        'LabelControl79
        '
        Me.LabelControl79.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl79.Location = New System.Drawing.Point(156, 48)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl79.TabIndex = 118
        Me.LabelControl79.Text = "Grand Total"
        '
        'txtTotVAT
        '
        Me.txtTotVAT.Location = New System.Drawing.Point(217, 25)
        Me.txtTotVAT.Name = "txtTotVAT"
        Me.txtTotVAT.Properties.ReadOnly = True
        Me.txtTotVAT.Size = New System.Drawing.Size(80, 20)
        Me.txtTotVAT.TabIndex = 117
        Me.txtTotVAT.TabStop = False
        '
        'LabelControl78
        '
        Me.LabelControl78.Appearance.Options.UseTextOptions = True
        Me.LabelControl78.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl78.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl78.Location = New System.Drawing.Point(168, 27)
        Me.LabelControl78.Name = "LabelControl78"
        Me.LabelControl78.Size = New System.Drawing.Size(43, 16)
        Me.LabelControl78.TabIndex = 116
        Me.LabelControl78.Text = "VAT"
        '
        'txtItemTot
        '
        Me.txtItemTot.Location = New System.Drawing.Point(217, 3)
        Me.txtItemTot.Name = "txtItemTot"
        Me.txtItemTot.Properties.ReadOnly = True
        Me.txtItemTot.Size = New System.Drawing.Size(80, 20)
        Me.txtItemTot.TabIndex = 115
        Me.txtItemTot.TabStop = False
        '
        'LabelControl77
        '
        Me.LabelControl77.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl77.Location = New System.Drawing.Point(187, 4)
        Me.LabelControl77.Name = "LabelControl77"
        Me.LabelControl77.Size = New System.Drawing.Size(24, 16)
        Me.LabelControl77.TabIndex = 114
        Me.LabelControl77.Text = "Total"
        '
        'txtTotDisc
        '
        Me.txtTotDisc.Location = New System.Drawing.Point(74, 46)
        Me.txtTotDisc.Name = "txtTotDisc"
        Me.txtTotDisc.Properties.ReadOnly = True
        Me.txtTotDisc.Size = New System.Drawing.Size(72, 20)
        Me.txtTotDisc.TabIndex = 113
        Me.txtTotDisc.TabStop = False
        '
        'LabelControl76
        '
        Me.LabelControl76.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl76.Location = New System.Drawing.Point(3, 48)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Size = New System.Drawing.Size(68, 16)
        Me.LabelControl76.TabIndex = 112
        Me.LabelControl76.Text = "Total Discount"
        '
        'txtTotList
        '
        Me.txtTotList.Location = New System.Drawing.Point(74, 25)
        Me.txtTotList.Name = "txtTotList"
        Me.txtTotList.Properties.ReadOnly = True
        Me.txtTotList.Size = New System.Drawing.Size(72, 20)
        Me.txtTotList.TabIndex = 111
        Me.txtTotList.TabStop = False
        '
        'LabelControl75
        '
        Me.LabelControl75.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl75.Location = New System.Drawing.Point(28, 27)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(43, 16)
        Me.LabelControl75.TabIndex = 110
        Me.LabelControl75.Text = "Total List"
        '
        'txtNoOfItems
        '
        Me.txtNoOfItems.Location = New System.Drawing.Point(74, 3)
        Me.txtNoOfItems.Name = "txtNoOfItems"
        Me.txtNoOfItems.Properties.ReadOnly = True
        Me.txtNoOfItems.Size = New System.Drawing.Size(72, 20)
        Me.txtNoOfItems.TabIndex = 108
        Me.txtNoOfItems.TabStop = False
        '
        'LabelControl74
        '
        Me.LabelControl74.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl74.Location = New System.Drawing.Point(15, 5)
        Me.LabelControl74.Name = "LabelControl74"
    End Sub

End Class
