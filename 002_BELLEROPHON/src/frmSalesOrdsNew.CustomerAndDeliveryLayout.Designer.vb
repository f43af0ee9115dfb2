Partial Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    '*************************************************
    '*************************************************
    '**************INITIALISECOMPONENT****************
    '*************************************************
    '*************************************************

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'tpCustDetails
        '
        Me.tpCustDetails.Size = New System.Drawing.Size(957, 591)
        Me.tpCustDetails.Text = "Customer Details"
        '
        'pCustFill
        '
        Me.pCustFill.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pCustFill.Controls.Add(Me.GridCusts)
        Me.pCustFill.Controls.Add(Me.PanelControl1)
        Me.pCustFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCustFill.Location = New System.Drawing.Point(0, 32)
        Me.pCustFill.Name = "pCustFill"
        Me.pCustFill.Size = New System.Drawing.Size(957, 321)
        Me.pCustFill.TabIndex = 40
        '
        'GridCusts
        '
        Me.GridCusts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCusts.Location = New System.Drawing.Point(0, 0)
        Me.GridCusts.MainView = Me.GridViewCusts
        Me.GridCusts.Name = "GridCusts"
        Me.GridCusts.Size = New System.Drawing.Size(957, 289)
        Me.GridCusts.TabIndex = 37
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
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblCustsFound)
        Me.PanelControl1.Controls.Add(Me.btnUseCustDetails)
        Me.PanelControl1.Controls.Add(Me.btnCancelCustDetails)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 289)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(957, 32)
        Me.PanelControl1.TabIndex = 41
        '
        'lblCustsFound
        '
        Me.lblCustsFound.Location = New System.Drawing.Point(17, 14)
        Me.lblCustsFound.Name = "lblCustsFound"
        Me.lblCustsFound.Size = New System.Drawing.Size(6, 13)
        Me.lblCustsFound.TabIndex = 41
        Me.lblCustsFound.Text = "0"
        '
        'btnUseCustDetails
        '
        Me.btnUseCustDetails.Appearance.Options.UseTextOptions = True
        Me.btnUseCustDetails.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUseCustDetails.Location = New System.Drawing.Point(144, 2)
        Me.btnUseCustDetails.Name = "btnUseCustDetails"
        Me.btnUseCustDetails.Size = New System.Drawing.Size(136, 28)
        Me.btnUseCustDetails.TabIndex = 39
        Me.btnUseCustDetails.TabStop = False
        Me.btnUseCustDetails.Text = "Use Details"
        '
        'btnCancelCustDetails
        '
        Me.btnCancelCustDetails.Appearance.Options.UseTextOptions = True
        Me.btnCancelCustDetails.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCancelCustDetails.Location = New System.Drawing.Point(304, 2)
        Me.btnCancelCustDetails.Name = "btnCancelCustDetails"
        Me.btnCancelCustDetails.Size = New System.Drawing.Size(136, 28)
        Me.btnCancelCustDetails.TabIndex = 40
        Me.btnCancelCustDetails.TabStop = False
        Me.btnCancelCustDetails.Text = "Cancel"
        '
        'pCustBottom
        '
        Me.pCustBottom.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pCustBottom.Controls.Add(Me.PanelControl13)
        Me.pCustBottom.Controls.Add(Me.PanelControl15)
        Me.pCustBottom.Controls.Add(Me.PanelControl14)
        Me.pCustBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pCustBottom.Location = New System.Drawing.Point(0, 353)
        Me.pCustBottom.Name = "pCustBottom"
        Me.pCustBottom.Size = New System.Drawing.Size(957, 238)
        Me.pCustBottom.TabIndex = 39
        '
        'PanelControl13
        '
        Me.PanelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl13.Controls.Add(Me.GridCustOrders)
        Me.PanelControl13.Controls.Add(Me.PanelControl16)
        Me.PanelControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl13.Location = New System.Drawing.Point(474, 0)
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(483, 210)
        Me.PanelControl13.TabIndex = 103
        '
        'GridCustOrders
        '
        Me.GridCustOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCustOrders.Location = New System.Drawing.Point(0, 47)
        Me.GridCustOrders.MainView = Me.GridViewCustOrders
        Me.GridCustOrders.Name = "GridCustOrders"
        Me.GridCustOrders.Size = New System.Drawing.Size(483, 163)
        Me.GridCustOrders.TabIndex = 46
        Me.GridCustOrders.TabStop = False
        Me.GridCustOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCustOrders})
        '
        'GridViewCustOrders
        '
        Me.GridViewCustOrders.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewCustOrders.GridControl = Me.GridCustOrders
        Me.GridViewCustOrders.Name = "GridViewCustOrders"
        Me.GridViewCustOrders.OptionsBehavior.Editable = False
        Me.GridViewCustOrders.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCustOrders.OptionsView.ColumnAutoWidth = False
        Me.GridViewCustOrders.OptionsView.ShowGroupPanel = False
        Me.GridViewCustOrders.OptionsView.ShowIndicator = False
        '
        'PanelControl16
        '
        Me.PanelControl16.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl16.Controls.Add(Me.chkboxShowLinked)
        Me.PanelControl16.Controls.Add(Me.txtCustOrdMonths)
        Me.PanelControl16.Controls.Add(Me.LabelControl93)
        Me.PanelControl16.Controls.Add(Me.lblCustFocusRow)
        Me.PanelControl16.Controls.Add(Me.lblCustOrders)
        Me.PanelControl16.Controls.Add(Me.LabelControl92)
        Me.PanelControl16.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl16.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl16.Name = "PanelControl16"
        Me.PanelControl16.Size = New System.Drawing.Size(483, 47)
        Me.PanelControl16.TabIndex = 103
        '
        'chkboxShowLinked
        '
        Me.chkboxShowLinked.Location = New System.Drawing.Point(8, 23)
        Me.chkboxShowLinked.Name = "chkboxShowLinked"
        Me.chkboxShowLinked.Properties.Caption = "Show Linked Orders for"
        Me.chkboxShowLinked.Size = New System.Drawing.Size(360, 19)
        Me.chkboxShowLinked.TabIndex = 102
        '
        'txtCustOrdMonths
        '
        Me.txtCustOrdMonths.EditValue = "3"
        Me.txtCustOrdMonths.Location = New System.Drawing.Point(136, 3)
        Me.txtCustOrdMonths.Name = "txtCustOrdMonths"
        Me.txtCustOrdMonths.Properties.MaxLength = 2
        Me.txtCustOrdMonths.Size = New System.Drawing.Size(24, 20)
        Me.txtCustOrdMonths.TabIndex = 101
        Me.txtCustOrdMonths.TabStop = False
        Me.txtCustOrdMonths.Tag = "1"
        '
        'LabelControl93
        '
        Me.LabelControl93.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl93.Location = New System.Drawing.Point(164, 3)
        Me.LabelControl93.Name = "LabelControl93"
        Me.LabelControl93.Size = New System.Drawing.Size(48, 21)
        Me.LabelControl93.TabIndex = 100
        Me.LabelControl93.Text = "months"
        '
        'lblCustFocusRow
        '
        Me.lblCustFocusRow.Location = New System.Drawing.Point(403, 6)
        Me.lblCustFocusRow.Name = "lblCustFocusRow"
        Me.lblCustFocusRow.Size = New System.Drawing.Size(6, 13)
        Me.lblCustFocusRow.TabIndex = 35
        Me.lblCustFocusRow.Text = "0"
        Me.lblCustFocusRow.Visible = False
        '
        'lblCustOrders
        '
        Me.lblCustOrders.Appearance.Options.UseTextOptions = True
        Me.lblCustOrders.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblCustOrders.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCustOrders.Location = New System.Drawing.Point(218, 3)
        Me.lblCustOrders.Name = "lblCustOrders"
        Me.lblCustOrders.Size = New System.Drawing.Size(153, 24)
        Me.lblCustOrders.TabIndex = 98
        Me.lblCustOrders.Text = "Orders"
        '
        'LabelControl92
        '
        Me.LabelControl92.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl92.Location = New System.Drawing.Point(8, 3)
        Me.LabelControl92.Name = "LabelControl92"
        Me.LabelControl92.Size = New System.Drawing.Size(128, 21)
        Me.LabelControl92.TabIndex = 47
        Me.LabelControl92.Text = "Customer Orders for past"
        '
        'PanelControl15
        '
        Me.PanelControl15.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl15.Controls.Add(Me.LabelControl26)
        Me.PanelControl15.Controls.Add(Me.btnUpdateCust)
        Me.PanelControl15.Controls.Add(Me.txtCustDetails)
        Me.PanelControl15.Controls.Add(Me.LabelControl23)
        Me.PanelControl15.Controls.Add(Me.txtSecCode)
        Me.PanelControl15.Controls.Add(Me.txtOutlet)
        Me.PanelControl15.Controls.Add(Me.txtCustName)
        Me.PanelControl15.Controls.Add(Me.LabelControl22)
        Me.PanelControl15.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl15.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl15.Name = "PanelControl15"
        Me.PanelControl15.Size = New System.Drawing.Size(474, 210)
        Me.PanelControl15.TabIndex = 105
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(73, 33)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl26.TabIndex = 45
        Me.LabelControl26.Text = "Sales Outlet"
        '
        'btnUpdateCust
        '
        Me.btnUpdateCust.Appearance.Options.UseTextOptions = True
        Me.btnUpdateCust.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateCust.Location = New System.Drawing.Point(144, 176)
        Me.btnUpdateCust.Name = "btnUpdateCust"
        Me.btnUpdateCust.Size = New System.Drawing.Size(136, 28)
        Me.btnUpdateCust.TabIndex = 1
        Me.btnUpdateCust.Text = "Update Customer"
        Me.btnUpdateCust.Visible = False
        '
        'txtCustDetails
        '
        Me.txtCustDetails.Location = New System.Drawing.Point(144, 56)
        Me.txtCustDetails.Name = "txtCustDetails"
        Me.txtCustDetails.Properties.ReadOnly = True
        Me.txtCustDetails.Size = New System.Drawing.Size(312, 117)
        Me.txtCustDetails.TabIndex = 37
        Me.txtCustDetails.TabStop = False
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(358, 14)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl23.TabIndex = 36
        Me.LabelControl23.Text = "Security Code"
        '
        'txtSecCode
        '
        Me.txtSecCode.Location = New System.Drawing.Point(360, 32)
        Me.txtSecCode.Name = "txtSecCode"
        Me.txtSecCode.Size = New System.Drawing.Size(96, 20)
        Me.txtSecCode.TabIndex = 35
        Me.txtSecCode.TabStop = False
        '
        'txtOutlet
        '
        Me.txtOutlet.Location = New System.Drawing.Point(144, 32)
        Me.txtOutlet.Name = "txtOutlet"
        Me.txtOutlet.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtOutlet.Properties.ReadOnly = True
        Me.txtOutlet.Size = New System.Drawing.Size(200, 20)
        Me.txtOutlet.TabIndex = 34
        Me.txtOutlet.TabStop = False
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(144, 8)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Properties.ReadOnly = True
        Me.txtCustName.Size = New System.Drawing.Size(200, 20)
        Me.txtCustName.TabIndex = 33
        Me.txtCustName.TabStop = False
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(6, 9)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(125, 13)
        Me.LabelControl22.TabIndex = 32
        Me.LabelControl22.Text = "Customer/Company Name"
        '
        'PanelControl14
        '
        Me.PanelControl14.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl14.Controls.Add(Me.LabelControl25)
        Me.PanelControl14.Controls.Add(Me.LabelControl24)
        Me.PanelControl14.Controls.Add(Me.txtLastModByDate)
        Me.PanelControl14.Controls.Add(Me.txtAddedByDate)
        Me.PanelControl14.Controls.Add(Me.txtLastModBy)
        Me.PanelControl14.Controls.Add(Me.txtAddedBy)
        Me.PanelControl14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl14.Location = New System.Drawing.Point(0, 210)
        Me.PanelControl14.Name = "PanelControl14"
        Me.PanelControl14.Size = New System.Drawing.Size(957, 28)
        Me.PanelControl14.TabIndex = 104
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(382, 5)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl25.TabIndex = 44
        Me.LabelControl25.Text = "Last Modified By"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(10, 5)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl24.TabIndex = 43
        Me.LabelControl24.Text = "Added By"
        '
        'txtLastModByDate
        '
        Me.txtLastModByDate.Location = New System.Drawing.Point(647, 2)
        Me.txtLastModByDate.Name = "txtLastModByDate"
        Me.txtLastModByDate.Properties.ReadOnly = True
        Me.txtLastModByDate.Size = New System.Drawing.Size(96, 20)
        Me.txtLastModByDate.TabIndex = 42
        Me.txtLastModByDate.TabStop = False
        '
        'txtAddedByDate
        '
        Me.txtAddedByDate.AllowDrop = True
        Me.txtAddedByDate.Location = New System.Drawing.Point(244, 2)
        Me.txtAddedByDate.Name = "txtAddedByDate"
        Me.txtAddedByDate.Properties.ReadOnly = True
        Me.txtAddedByDate.Size = New System.Drawing.Size(96, 20)
        Me.txtAddedByDate.TabIndex = 41
        Me.txtAddedByDate.TabStop = False
        '
        'txtLastModBy
        '
        Me.txtLastModBy.AllowDrop = True
        Me.txtLastModBy.Location = New System.Drawing.Point(473, 2)
        Me.txtLastModBy.Name = "txtLastModBy"
        Me.txtLastModBy.Properties.ReadOnly = True
        Me.txtLastModBy.Size = New System.Drawing.Size(168, 20)
        Me.txtLastModBy.TabIndex = 40
        Me.txtLastModBy.TabStop = False
        '
        'txtAddedBy
        '
        Me.txtAddedBy.Location = New System.Drawing.Point(68, 2)
        Me.txtAddedBy.Name = "txtAddedBy"
        Me.txtAddedBy.Properties.ReadOnly = True
        Me.txtAddedBy.Size = New System.Drawing.Size(168, 20)
        Me.txtAddedBy.TabIndex = 39
        Me.txtAddedBy.TabStop = False
        '
        'pCustTop
        '
        Me.pCustTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pCustTop.Controls.Add(Me.lblCUSTADDID)
        Me.pCustTop.Controls.Add(Me.txtCustNo)
        Me.pCustTop.Controls.Add(Me.lblOUTLETID)
        Me.pCustTop.Controls.Add(Me.lblOutletDisc)
        Me.pCustTop.Controls.Add(Me.lblCUSTID)
        Me.pCustTop.Controls.Add(Me.lblCustType)
        Me.pCustTop.Controls.Add(Me.LabelControl21)
        Me.pCustTop.Controls.Add(Me.txtCustRefNo)
        Me.pCustTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pCustTop.Location = New System.Drawing.Point(0, 0)
        Me.pCustTop.Name = "pCustTop"
        Me.pCustTop.Size = New System.Drawing.Size(957, 32)
        Me.pCustTop.TabIndex = 38
        '
        'lblCUSTADDID
        '
        Me.lblCUSTADDID.Location = New System.Drawing.Point(746, 11)
        Me.lblCUSTADDID.Name = "lblCUSTADDID"
        Me.lblCUSTADDID.Size = New System.Drawing.Size(6, 13)
        Me.lblCUSTADDID.TabIndex = 35
        Me.lblCUSTADDID.Text = "0"
        Me.lblCUSTADDID.Visible = False
        '
        'txtCustNo
        '
        Me.txtCustNo.Location = New System.Drawing.Point(288, 8)
        Me.txtCustNo.Name = "txtCustNo"
        Me.txtCustNo.Properties.ReadOnly = True
        Me.txtCustNo.Size = New System.Drawing.Size(104, 20)
        Me.txtCustNo.TabIndex = 34
        Me.txtCustNo.TabStop = False
        '
        'lblOUTLETID
        '
        Me.lblOUTLETID.Location = New System.Drawing.Point(848, 8)
        Me.lblOUTLETID.Name = "lblOUTLETID"
        Me.lblOUTLETID.Size = New System.Drawing.Size(6, 13)
        Me.lblOUTLETID.TabIndex = 31
        Me.lblOUTLETID.Text = "0"
        Me.lblOUTLETID.Visible = False
        '
        'lblOutletDisc
        '
        Me.lblOutletDisc.Location = New System.Drawing.Point(817, 8)
        Me.lblOutletDisc.Name = "lblOutletDisc"
        Me.lblOutletDisc.Size = New System.Drawing.Size(6, 13)
        Me.lblOutletDisc.TabIndex = 30
        Me.lblOutletDisc.Text = "0"
        Me.lblOutletDisc.Visible = False
        '
        'lblCUSTID
        '
        Me.lblCUSTID.Location = New System.Drawing.Point(792, 8)
        Me.lblCUSTID.Name = "lblCUSTID"
        Me.lblCUSTID.Size = New System.Drawing.Size(6, 13)
        Me.lblCUSTID.TabIndex = 29
        Me.lblCUSTID.Text = "0"
        Me.lblCUSTID.Visible = False
        '
        'lblCustType
        '
        Me.lblCustType.Location = New System.Drawing.Point(877, 5)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(46, 13)
        Me.lblCustType.TabIndex = 28
        Me.lblCustType.Text = "CustType"
        Me.lblCustType.Visible = False
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(61, 11)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl21.TabIndex = 27
        Me.LabelControl21.Text = "Customer Ref"
        '
        'txtCustRefNo
        '
        Me.txtCustRefNo.Location = New System.Drawing.Point(144, 8)
        Me.txtCustRefNo.Name = "txtCustRefNo"
        Me.txtCustRefNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCustRefNo.Size = New System.Drawing.Size(136, 20)
        Me.txtCustRefNo.TabIndex = 0
        '
        'tpDelivery
        '
        Me.tpDelivery.Controls.Add(Me.pDelFill)
        Me.tpDelivery.Controls.Add(Me.pDelBottom)
        Me.tpDelivery.Controls.Add(Me.pDelTop)
        Me.tpDelivery.Name = "tpDelivery"
        Me.tpDelivery.Size = New System.Drawing.Size(957, 591)
        Me.tpDelivery.Text = "Delivery Details"
        '
        'pDelFill
        '
        Me.pDelFill.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pDelFill.Controls.Add(Me.GridDels)
        Me.pDelFill.Controls.Add(Me.PanelControl4)
        Me.pDelFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pDelFill.Location = New System.Drawing.Point(0, 32)
        Me.pDelFill.Name = "pDelFill"
        Me.pDelFill.Size = New System.Drawing.Size(957, 345)
        Me.pDelFill.TabIndex = 41
        '
        'GridDels
        '
        Me.GridDels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDels.Location = New System.Drawing.Point(0, 0)
        Me.GridDels.MainView = Me.GridViewDels
        Me.GridDels.Name = "GridDels"
        Me.GridDels.Size = New System.Drawing.Size(957, 313)
        Me.GridDels.TabIndex = 37
        Me.GridDels.TabStop = False
        Me.GridDels.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDels})
        '
        'GridViewDels
        '
        Me.GridViewDels.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewDels.GridControl = Me.GridDels
        Me.GridViewDels.Name = "GridViewDels"
        Me.GridViewDels.OptionsBehavior.Editable = False
        Me.GridViewDels.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewDels.OptionsView.ColumnAutoWidth = False
        Me.GridViewDels.OptionsView.ShowGroupPanel = False
        Me.GridViewDels.OptionsView.ShowIndicator = False
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.lblDelCusts)
        Me.PanelControl4.Controls.Add(Me.btnUseDelDetails)
        Me.PanelControl4.Controls.Add(Me.btnCancelDelDetails)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(0, 313)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(957, 32)
        Me.PanelControl4.TabIndex = 41
        '
        'lblDelCusts
        '
        Me.lblDelCusts.Location = New System.Drawing.Point(17, 13)
        Me.lblDelCusts.Name = "lblDelCusts"
        Me.lblDelCusts.Size = New System.Drawing.Size(6, 13)
        Me.lblDelCusts.TabIndex = 41
        Me.lblDelCusts.Text = "0"
        '
        'btnUseDelDetails
        '
        Me.btnUseDelDetails.Appearance.Options.UseTextOptions = True
        Me.btnUseDelDetails.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUseDelDetails.Location = New System.Drawing.Point(144, 2)
        Me.btnUseDelDetails.Name = "btnUseDelDetails"
        Me.btnUseDelDetails.Size = New System.Drawing.Size(136, 28)
        Me.btnUseDelDetails.TabIndex = 39
        Me.btnUseDelDetails.TabStop = False
        Me.btnUseDelDetails.Text = "Use Details"
        '
        'btnCancelDelDetails
        '
        Me.btnCancelDelDetails.Appearance.Options.UseTextOptions = True
        Me.btnCancelDelDetails.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCancelDelDetails.Location = New System.Drawing.Point(304, 2)
        Me.btnCancelDelDetails.Name = "btnCancelDelDetails"
        Me.btnCancelDelDetails.Size = New System.Drawing.Size(136, 28)
        Me.btnCancelDelDetails.TabIndex = 40
        Me.btnCancelDelDetails.TabStop = False
        Me.btnCancelDelDetails.Text = "Cancel"
        '
        'pDelBottom
        '
        Me.pDelBottom.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pDelBottom.Controls.Add(Me.btnCopyFromCust)
        Me.pDelBottom.Controls.Add(Me.btnUpdateDel)
        Me.pDelBottom.Controls.Add(Me.txtDelDetails)
        Me.pDelBottom.Controls.Add(Me.txtCompanyName)
        Me.pDelBottom.Controls.Add(Me.LabelControl37)
        Me.pDelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pDelBottom.Location = New System.Drawing.Point(0, 377)
        Me.pDelBottom.Name = "pDelBottom"
        Me.pDelBottom.Size = New System.Drawing.Size(957, 214)
        Me.pDelBottom.TabIndex = 42
        '
        'btnCopyFromCust
        '
        Me.btnCopyFromCust.Appearance.Options.UseTextOptions = True
        Me.btnCopyFromCust.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCopyFromCust.Location = New System.Drawing.Point(8, 176)
        Me.btnCopyFromCust.Name = "btnCopyFromCust"
        Me.btnCopyFromCust.Size = New System.Drawing.Size(128, 28)
        Me.btnCopyFromCust.TabIndex = 2
        Me.btnCopyFromCust.Text = "Use Customer Details"
        '
        'btnUpdateDel
        '
        Me.btnUpdateDel.Appearance.Options.UseTextOptions = True
        Me.btnUpdateDel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateDel.Location = New System.Drawing.Point(144, 176)
        Me.btnUpdateDel.Name = "btnUpdateDel"
        Me.btnUpdateDel.Size = New System.Drawing.Size(136, 28)
        Me.btnUpdateDel.TabIndex = 1
        Me.btnUpdateDel.Text = "Update Delivery"
        Me.btnUpdateDel.Visible = False
        '
        'txtDelDetails
        '
        Me.txtDelDetails.Location = New System.Drawing.Point(144, 32)
        Me.txtDelDetails.Name = "txtDelDetails"
        Me.txtDelDetails.Properties.ReadOnly = True
        Me.txtDelDetails.Size = New System.Drawing.Size(312, 136)
        Me.txtDelDetails.TabIndex = 37
        Me.txtDelDetails.TabStop = False
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(144, 8)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Properties.ReadOnly = True
        Me.txtCompanyName.Size = New System.Drawing.Size(200, 20)
        Me.txtCompanyName.TabIndex = 33
        Me.txtCompanyName.TabStop = False
        '
        'LabelControl37
        '
        Me.LabelControl37.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(125, 13)
        Me.LabelControl37.TabIndex = 32
        Me.LabelControl37.Text = "Customer/Company Name"
        '
        'pDelTop
        '
        Me.pDelTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pDelTop.Controls.Add(Me.cboxShowDefDels)
        Me.pDelTop.Controls.Add(Me.lblDELADDID)
        Me.pDelTop.Controls.Add(Me.lblDELID)
        Me.pDelTop.Controls.Add(Me.LabelControl31)
        Me.pDelTop.Controls.Add(Me.txtCustRefDel)
        Me.pDelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pDelTop.Location = New System.Drawing.Point(0, 0)
        Me.pDelTop.Name = "pDelTop"
        Me.pDelTop.Size = New System.Drawing.Size(957, 32)
        Me.pDelTop.TabIndex = 39
        '
        'cboxShowDefDels
        '
        Me.cboxShowDefDels.Location = New System.Drawing.Point(288, 8)
        Me.cboxShowDefDels.Name = "cboxShowDefDels"
        Me.cboxShowDefDels.Properties.Caption = "Only Show Default Delivery Addresses"
        Me.cboxShowDefDels.Size = New System.Drawing.Size(224, 19)
        Me.cboxShowDefDels.TabIndex = 36
        '
        'lblDELADDID
        '
        Me.lblDELADDID.Location = New System.Drawing.Point(709, 5)
        Me.lblDELADDID.Name = "lblDELADDID"
        Me.lblDELADDID.Size = New System.Drawing.Size(6, 13)
        Me.lblDELADDID.TabIndex = 30
        Me.lblDELADDID.Text = "0"
        Me.lblDELADDID.Visible = False
        '
        'lblDELID
        '
        Me.lblDELID.Location = New System.Drawing.Point(621, 5)
        Me.lblDELID.Name = "lblDELID"
        Me.lblDELID.Size = New System.Drawing.Size(6, 13)
        Me.lblDELID.TabIndex = 29
        Me.lblDELID.Text = "0"
        Me.lblDELID.Visible = False
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.Location = New System.Drawing.Point(61, 11)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl31.TabIndex = 27
        Me.LabelControl31.Text = "Customer Ref"
        '
        'txtCustRefDel
        '
        Me.txtCustRefDel.Location = New System.Drawing.Point(144, 8)
        Me.txtCustRefDel.Name = "txtCustRefDel"
        Me.txtCustRefDel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCustRefDel.Size = New System.Drawing.Size(136, 20)
        Me.txtCustRefDel.TabIndex = 0
        '
        'tpOrderInfo
        '
        Me.tpOrderInfo.Controls.Add(Me.xtcOrderInfo)
        Me.tpOrderInfo.Name = "tpOrderInfo"
        Me.tpOrderInfo.Size = New System.Drawing.Size(957, 591)
        Me.tpOrderInfo.Text = "Order Info"
        '
        'xtcOrderInfo
        '
        Me.xtcOrderInfo.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcOrderInfo.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcOrderInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcOrderInfo.Location = New System.Drawing.Point(0, 0)
        Me.xtcOrderInfo.Name = "xtcOrderInfo"
        Me.xtcOrderInfo.SelectedTabPage = Me.xtpOrderInfoMain
        Me.xtcOrderInfo.Size = New System.Drawing.Size(957, 591)
        Me.xtcOrderInfo.TabIndex = 106
        Me.xtcOrderInfo.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpOrderInfoMain, Me.xtpOrderVers})
        '
        'xtpOrderInfoMain
        '
        Me.xtpOrderInfoMain.Controls.Add(Me.pInfo)
        Me.xtpOrderInfoMain.Name = "xtpOrderInfoMain"
        Me.xtpOrderInfoMain.Size = New System.Drawing.Size(948, 560)
        Me.xtpOrderInfoMain.Text = "Main Details"
        '
        'pInfo
        '
        Me.pInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pInfo.Controls.Add(Me.btnLUAliases)
        Me.pInfo.Controls.Add(Me.btnChangeHandles)
        Me.pInfo.Controls.Add(Me.txtDefColSearch)
        Me.pInfo.Controls.Add(Me.btnUpdateNotes)
        Me.pInfo.Controls.Add(Me.pCollection)
        Me.pInfo.Controls.Add(Me.chkCollection)
        Me.pInfo.Controls.Add(Me.btnAddIntNote)
        Me.pInfo.Controls.Add(Me.LabelControl60)
        Me.pInfo.Controls.Add(Me.LabelControl59)
        Me.pInfo.Controls.Add(Me.txtAddIntNote)
        Me.pInfo.Controls.Add(Me.txtIntNote)
        Me.pInfo.Controls.Add(Me.txtReqAppTime)
        Me.pInfo.Controls.Add(Me.LabelControl58)
        Me.pInfo.Controls.Add(Me.dtpReqAppDate)
        Me.pInfo.Controls.Add(Me.LabelControl57)
        Me.pInfo.Controls.Add(Me.LabelControl55)
        Me.pInfo.Controls.Add(Me.txtLinkOrder)
        Me.pInfo.Controls.Add(Me.LabelControl54)
        Me.pInfo.Controls.Add(Me.LabelControl53)
        Me.pInfo.Controls.Add(Me.txtFOC2)
        Me.pInfo.Controls.Add(Me.txtFOC1)
        Me.pInfo.Controls.Add(Me.LabelControl52)
        Me.pInfo.Controls.Add(Me.LabelControl51)
        Me.pInfo.Controls.Add(Me.txtNotes)
        Me.pInfo.Controls.Add(Me.btnUpdateInfo)
        Me.pInfo.Controls.Add(Me.LabelControl50)
        Me.pInfo.Controls.Add(Me.txtLevel7)
        Me.pInfo.Controls.Add(Me.LabelControl49)
        Me.pInfo.Controls.Add(Me.txtLevel6)
        Me.pInfo.Controls.Add(Me.LabelControl48)
        Me.pInfo.Controls.Add(Me.txtLevel5)
        Me.pInfo.Controls.Add(Me.LabelControl47)
        Me.pInfo.Controls.Add(Me.txtLevel4)
        Me.pInfo.Controls.Add(Me.LabelControl46)
        Me.pInfo.Controls.Add(Me.txtLevel3)
        Me.pInfo.Controls.Add(Me.LabelControl45)
        Me.pInfo.Controls.Add(Me.txtLevel2)
        Me.pInfo.Controls.Add(Me.LabelControl44)
        Me.pInfo.Controls.Add(Me.txtLevel1)
        Me.pInfo.Controls.Add(Me.LabelControl43)
        Me.pInfo.Controls.Add(Me.txtDefDrawerHandle)
        Me.pInfo.Controls.Add(Me.LabelControl42)
        Me.pInfo.Controls.Add(Me.txtDefHandle)
        Me.pInfo.Controls.Add(Me.LabelControl41)
        Me.pInfo.Controls.Add(Me.txtDefWorktop)
        Me.pInfo.Controls.Add(Me.LabelControl40)
        Me.pInfo.Controls.Add(Me.txtDefCarcass)
        Me.pInfo.Controls.Add(Me.LabelControl39)
        Me.pInfo.Controls.Add(Me.txtDefRange)
        Me.pInfo.Controls.Add(Me.btnUpdateCustRef)
        Me.pInfo.Controls.Add(Me.txtCustRef)
        Me.pInfo.Controls.Add(Me.LabelControl38)
        Me.pInfo.Controls.Add(Me.dtpDelDate)
        Me.pInfo.Controls.Add(Me.LabelControl35)
        Me.pInfo.Controls.Add(Me.txtCustBudget)
        Me.pInfo.Controls.Add(Me.LabelControl34)
        Me.pInfo.Controls.Add(Me.LabelControl33)
        Me.pInfo.Controls.Add(Me.txtCustAge)
        Me.pInfo.Controls.Add(Me.LabelControl32)
        Me.pInfo.Controls.Add(Me.txtPaymentMethod)
        Me.pInfo.Controls.Add(Me.LabelControl30)
        Me.pInfo.Controls.Add(Me.txtSourceDetail)
        Me.pInfo.Controls.Add(Me.LabelControl29)
        Me.pInfo.Controls.Add(Me.txtSourceMaster)
        Me.pInfo.Controls.Add(Me.LabelControl28)
        Me.pInfo.Controls.Add(Me.txtContactPerson)
        Me.pInfo.Controls.Add(Me.LabelControl27)
        Me.pInfo.Controls.Add(Me.txtSalesPerson)
        Me.pInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pInfo.Location = New System.Drawing.Point(0, 0)
        Me.pInfo.Name = "pInfo"
        Me.pInfo.Size = New System.Drawing.Size(948, 560)
        Me.pInfo.TabIndex = 105
        '
        'btnLUAliases
        '
        Me.btnLUAliases.Location = New System.Drawing.Point(295, 106)
        Me.btnLUAliases.Name = "btnLUAliases"
        Me.btnLUAliases.Size = New System.Drawing.Size(64, 20)
        Me.btnLUAliases.TabIndex = 106
        Me.btnLUAliases.TabStop = False
        Me.btnLUAliases.Text = "Aliases"
        '
        'btnChangeHandles
        '
        Me.btnChangeHandles.Location = New System.Drawing.Point(377, 178)
        Me.btnChangeHandles.Name = "btnChangeHandles"
        Me.btnChangeHandles.Size = New System.Drawing.Size(151, 22)
        Me.btnChangeHandles.TabIndex = 105
        Me.btnChangeHandles.TabStop = False
        Me.btnChangeHandles.Text = "Change Defaults and Items"
        '
        'txtDefColSearch
        '
        Me.txtDefColSearch.EditValue = ""
    End Sub
End Class
