Imports BELLEROPHON.Startup
Imports BELLEROPHON.ToolStripMenu
Imports System.Math
Imports System.Drawing.Printing
Imports System.data.OleDb
Imports System.ComponentModel
Imports system.Collections
Imports System.reflection
Imports Microsoft.VisualBasic
Imports System.Type
Imports GT = GT

Partial Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        CType(Me.GridViewOrdItemsP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl5.SuspendLayout()
        CType(Me.pItemTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pItemTotals.SuspendLayout()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.rgAckOpts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxAckEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxPrintAck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pCredit.SuspendLayout()
        CType(Me.txtItemGTot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotVAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemTot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotDisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoOfItems.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSignature.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenuOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop1
        '
        Me.pTop1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop1.Location = New System.Drawing.Point(0, 0)
        Me.pTop1.Name = "pTop1"
        Me.pTop1.Size = New System.Drawing.Size(200, 100)
        Me.pTop1.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(75, 14)
        Me.LabelControl3.TabIndex = 0
        '
        'lblORDERNO
        '
        Me.lblORDERNO.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblORDERNO.Appearance.Options.UseFont = True
        Me.lblORDERNO.Appearance.Options.UseTextOptions = True
        Me.lblORDERNO.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblORDERNO.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblORDERNO.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblORDERNO.Location = New System.Drawing.Point(0, 0)
        Me.lblORDERNO.Name = "lblORDERNO"
        Me.lblORDERNO.Size = New System.Drawing.Size(966, 16)
        Me.lblORDERNO.TabIndex = 10
        Me.lblORDERNO.UseMnemonic = False
        '
        'tcNewOrder
        '
        Me.tcNewOrder.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcNewOrder.AppearancePage.HeaderActive.Options.UseFont = True
        Me.tcNewOrder.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tcNewOrder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcNewOrder.Location = New System.Drawing.Point(0, 16)
        Me.tcNewOrder.Name = "tcNewOrder"
        Me.tcNewOrder.SelectedTabPage = Me.tpOrders
        Me.tcNewOrder.Size = New System.Drawing.Size(966, 622)
        Me.tcNewOrder.TabIndex = 11
        Me.tcNewOrder.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tpOrders, Me.tpCustDetails, Me.tpDelivery, Me.tpOrderInfo, Me.tpOrderDetails, Me.tpPricing, Me.xtpOrderDocs})
        Me.tcNewOrder.TabStop = False
        '
        'tpOrders
        '
        Me.tpOrders.Controls.Add(Me.pSOrds)
        Me.tpOrders.Controls.Add(Me.lblSOOrderCount)
        Me.tpOrders.Controls.Add(Me.pSOSummary)
        Me.tpOrders.Controls.Add(Me.pSOFilter)
        Me.tpOrders.Controls.Add(Me.pErrors)
        Me.tpOrders.Name = "tpOrders"
        Me.tpOrders.Size = New System.Drawing.Size(957, 591)
        Me.tpOrders.Text = "Sales Order List"
        '
        'pSOrds
        '
        Me.pSOrds.Controls.Add(Me.pCopy)
        Me.pSOrds.Controls.Add(Me.dgOrders)
        Me.pSOrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pSOrds.Location = New System.Drawing.Point(232, 13)
        Me.pSOrds.Name = "pSOrds"
        Me.pSOrds.Size = New System.Drawing.Size(725, 508)
        Me.pSOrds.TabIndex = 1
        '
        'pCopy
        '
        Me.pCopy.Controls.Add(Me.tbDefDrawerCopy)
        Me.pCopy.Controls.Add(Me.tbDefDoorCopy)
        Me.pCopy.Controls.Add(Me.tbWtopCopy)
        Me.pCopy.Controls.Add(Me.tbCarcCopy)
        Me.pCopy.Controls.Add(Me.tbRangeCopy)
        Me.pCopy.Controls.Add(Me.LabelControl20)
        Me.pCopy.Controls.Add(Me.LabelControl19)
        Me.pCopy.Controls.Add(Me.LabelControl18)
        Me.pCopy.Controls.Add(Me.LabelControl17)
        Me.pCopy.Controls.Add(Me.LabelControl16)
        Me.pCopy.Controls.Add(Me.LabelControl15)
        Me.pCopy.Controls.Add(Me.btnCancelCopy)
        Me.pCopy.Controls.Add(Me.btnCopyOrder)
        Me.pCopy.Controls.Add(Me.tbCopyOrder)
        Me.pCopy.Location = New System.Drawing.Point(216, 152)
        Me.pCopy.Name = "pCopy"
        Me.pCopy.Size = New System.Drawing.Size(272, 200)
        Me.pCopy.TabIndex = 10
        Me.pCopy.Visible = False
        '
        'tbDefDrawerCopy
        '
        Me.tbDefDrawerCopy.EditValue = ""
        Me.tbDefDrawerCopy.Location = New System.Drawing.Point(120, 128)
        Me.tbDefDrawerCopy.Name = "tbDefDrawerCopy"
        Me.tbDefDrawerCopy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tbDefDrawerCopy.Size = New System.Drawing.Size(136, 20)
        Me.tbDefDrawerCopy.TabIndex = 37
        '
        'tbDefDoorCopy
        '
        Me.tbDefDoorCopy.EditValue = ""
        Me.tbDefDoorCopy.Location = New System.Drawing.Point(120, 104)
        Me.tbDefDoorCopy.Name = "tbDefDoorCopy"
        Me.tbDefDoorCopy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tbDefDoorCopy.Size = New System.Drawing.Size(136, 20)
        Me.tbDefDoorCopy.TabIndex = 36
        '
        'tbWtopCopy
        '
        Me.tbWtopCopy.EditValue = ""
        Me.tbWtopCopy.Location = New System.Drawing.Point(120, 80)
        Me.tbWtopCopy.Name = "tbWtopCopy"
        Me.tbWtopCopy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tbWtopCopy.Size = New System.Drawing.Size(136, 20)
        Me.tbWtopCopy.TabIndex = 35
        '
        'tbCarcCopy
        '
        Me.tbCarcCopy.EditValue = ""
        Me.tbCarcCopy.Location = New System.Drawing.Point(120, 56)
        Me.tbCarcCopy.Name = "tbCarcCopy"
        Me.tbCarcCopy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tbCarcCopy.Size = New System.Drawing.Size(136, 20)
        Me.tbCarcCopy.TabIndex = 34
        '
        'tbRangeCopy
        '
        Me.tbRangeCopy.EditValue = ""
        Me.tbRangeCopy.Location = New System.Drawing.Point(120, 32)
        Me.tbRangeCopy.Name = "tbRangeCopy"
        Me.tbRangeCopy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tbRangeCopy.Size = New System.Drawing.Size(136, 20)
        Me.tbRangeCopy.TabIndex = 33
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(19, 134)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl20.TabIndex = 32
        Me.LabelControl20.Text = "Def Drawer Handle"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(19, 110)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl19.TabIndex = 31
        Me.LabelControl19.Text = "Def Door Handle"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(19, 86)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl18.TabIndex = 30
        Me.LabelControl18.Text = "Def Worktop"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(19, 62)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl17.TabIndex = 29
        Me.LabelControl17.Text = "Colour"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(19, 38)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl16.TabIndex = 28
        Me.LabelControl16.Text = "Range"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(19, 14)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl15.TabIndex = 27
        Me.LabelControl15.Text = "SO Number"
        '
        'btnCancelCopy
        '
        Me.btnCancelCopy.Appearance.Options.UseTextOptions = True
        Me.btnCancelCopy.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCancelCopy.Location = New System.Drawing.Point(144, 160)
        Me.btnCancelCopy.Name = "btnCancelCopy"
        Me.btnCancelCopy.Size = New System.Drawing.Size(112, 28)
        Me.btnCancelCopy.TabIndex = 26
        Me.btnCancelCopy.Text = "Cancel"
        '
        'btnCopyOrder
        '
        Me.btnCopyOrder.Appearance.Options.UseTextOptions = True
        Me.btnCopyOrder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCopyOrder.Location = New System.Drawing.Point(16, 160)
        Me.btnCopyOrder.Name = "btnCopyOrder"
        Me.btnCopyOrder.Size = New System.Drawing.Size(112, 28)
        Me.btnCopyOrder.TabIndex = 25
        Me.btnCopyOrder.Text = "Copy Order"
        '
        'tbCopyOrder
        '
        Me.tbCopyOrder.Location = New System.Drawing.Point(120, 8)
        Me.tbCopyOrder.Name = "tbCopyOrder"
        Me.tbCopyOrder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.tbCopyOrder.Properties.ReadOnly = True
        Me.tbCopyOrder.Size = New System.Drawing.Size(136, 20)
        Me.tbCopyOrder.TabIndex = 5
        '
        'dgOrders
        '
        Me.dgOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgOrders.Location = New System.Drawing.Point(2, 2)
        Me.dgOrders.MainView = Me.dgViewOrders
        Me.dgOrders.Name = "dgOrders"
        Me.dgOrders.Size = New System.Drawing.Size(721, 504)
        Me.dgOrders.TabIndex = 9
        Me.dgOrders.TabStop = False
        Me.dgOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgViewOrders})
        '
        'dgViewOrders
        '
        Me.dgViewOrders.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.dgViewOrders.GridControl = Me.dgOrders
        Me.dgViewOrders.Name = "dgViewOrders"
        Me.dgViewOrders.OptionsBehavior.Editable = False
        Me.dgViewOrders.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.dgViewOrders.OptionsView.ColumnAutoWidth = False
        Me.dgViewOrders.OptionsView.ShowGroupPanel = False
        Me.dgViewOrders.OptionsView.ShowIndicator = False
        '
        'lblSOOrderCount
        '
        Me.lblSOOrderCount.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOOrderCount.Appearance.Options.UseFont = True
        Me.lblSOOrderCount.Appearance.Options.UseTextOptions = True
        Me.lblSOOrderCount.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblSOOrderCount.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSOOrderCount.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSOOrderCount.Location = New System.Drawing.Point(232, 0)
        Me.lblSOOrderCount.Name = "lblSOOrderCount"
        Me.lblSOOrderCount.Size = New System.Drawing.Size(725, 13)
        Me.lblSOOrderCount.TabIndex = 4
        Me.lblSOOrderCount.Text = "LabelControl15"
        '
        'pSOSummary
        '
        Me.pSOSummary.Controls.Add(Me.GridSOSummary)
        Me.pSOSummary.Controls.Add(Me.chkSummary)
        Me.pSOSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pSOSummary.Location = New System.Drawing.Point(232, 521)
        Me.pSOSummary.Name = "pSOSummary"
        Me.pSOSummary.Size = New System.Drawing.Size(725, 70)
        Me.pSOSummary.TabIndex = 2
        '
        'GridSOSummary
        '
        Me.GridSOSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSOSummary.Location = New System.Drawing.Point(103, 2)
        Me.GridSOSummary.MainView = Me.GridViewSOSummary
        Me.GridSOSummary.Name = "GridSOSummary"
        Me.GridSOSummary.Size = New System.Drawing.Size(620, 66)
        Me.GridSOSummary.TabIndex = 10
        Me.GridSOSummary.TabStop = False
        Me.GridSOSummary.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSOSummary})
        '
        'GridViewSOSummary
        '
        Me.GridViewSOSummary.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewSOSummary.GridControl = Me.GridSOSummary
        Me.GridViewSOSummary.Name = "GridViewSOSummary"
        Me.GridViewSOSummary.OptionsBehavior.Editable = False
        Me.GridViewSOSummary.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewSOSummary.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewSOSummary.OptionsView.ColumnAutoWidth = False
        Me.GridViewSOSummary.OptionsView.ShowGroupPanel = False
        Me.GridViewSOSummary.OptionsView.ShowIndicator = False
        '
        'chkSummary
        '
        Me.chkSummary.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSummary.Location = New System.Drawing.Point(2, 2)
        Me.chkSummary.Name = "chkSummary"
        Me.chkSummary.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSummary.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.chkSummary.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkSummary.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.chkSummary.Properties.AppearanceDisabled.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkSummary.Properties.AutoHeight = False
        Me.chkSummary.Properties.Caption = "Show Summary on Refresh"
        Me.chkSummary.Size = New System.Drawing.Size(101, 66)
        Me.chkSummary.TabIndex = 0
        '
        'pSOFilter
        '
        Me.pSOFilter.Controls.Add(Me.LabelControl115)
        Me.pSOFilter.Controls.Add(Me.txtFindPO)
        Me.pSOFilter.Controls.Add(Me.tbCopyDraw)
        Me.pSOFilter.Controls.Add(Me.tbCopyDoor)
        Me.pSOFilter.Controls.Add(Me.tbCopyWtop)
        Me.pSOFilter.Controls.Add(Me.tbCopyCarc)
        Me.pSOFilter.Controls.Add(Me.tbCopyRange)
        Me.pSOFilter.Controls.Add(Me.LabelControl14)
        Me.pSOFilter.Controls.Add(Me.txtSearchText)
        Me.pSOFilter.Controls.Add(Me.btnStartNew)
        Me.pSOFilter.Controls.Add(Me.chkboxIncFilter)
        Me.pSOFilter.Controls.Add(Me.LabelControl13)
        Me.pSOFilter.Controls.Add(Me.LabelControl12)
        Me.pSOFilter.Controls.Add(Me.txtFindCustRef)
        Me.pSOFilter.Controls.Add(Me.txtFindSO)
        Me.pSOFilter.Controls.Add(Me.chkboxToFollow)
        Me.pSOFilter.Controls.Add(Me.LabelControl11)
        Me.pSOFilter.Controls.Add(Me.LabelControl10)
        Me.pSOFilter.Controls.Add(Me.LabelControl9)
        Me.pSOFilter.Controls.Add(Me.LabelControl8)
        Me.pSOFilter.Controls.Add(Me.LabelControl7)
        Me.pSOFilter.Controls.Add(Me.LabelControl6)
        Me.pSOFilter.Controls.Add(Me.LabelControl5)
        Me.pSOFilter.Controls.Add(Me.btnRefreshSOrds)
        Me.pSOFilter.Controls.Add(Me.cboxTextOpts)
        Me.pSOFilter.Controls.Add(Me.cboxSOColour)
        Me.pSOFilter.Controls.Add(Me.cboxSOCustType)
        Me.pSOFilter.Controls.Add(Me.cboxSOutlets)
        Me.pSOFilter.Controls.Add(Me.cboxSMainOrdType)
        Me.pSOFilter.Controls.Add(Me.cboxSOrdProg)
        Me.pSOFilter.Controls.Add(Me.cboxSOrdStatus)
        Me.pSOFilter.Controls.Add(Me.rgDates)
        Me.pSOFilter.Controls.Add(Me.dtpSOTo)
        Me.pSOFilter.Controls.Add(Me.dtpSOFrom)
        Me.pSOFilter.Controls.Add(Me.LabelControl4)
        Me.pSOFilter.Controls.Add(Me.LabelControl2)
        Me.pSOFilter.Dock = System.Windows.Forms.DockStyle.Left
        Me.pSOFilter.Location = New System.Drawing.Point(0, 0)
        Me.pSOFilter.Name = "pSOFilter"
        Me.pSOFilter.Size = New System.Drawing.Size(232, 591)
        Me.pSOFilter.TabIndex = 0
        '
        'LabelControl115
        '
        Me.LabelControl115.Location = New System.Drawing.Point(11, 432)
        Me.LabelControl115.Name = "LabelControl115"
        Me.LabelControl115.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl115.TabIndex = 44
        Me.LabelControl115.Text = "Find PO"
        '
        'txtFindPO
        '
        Me.txtFindPO.Location = New System.Drawing.Point(88, 429)
        Me.txtFindPO.Name = "txtFindPO"
        Me.txtFindPO.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFindPO.Size = New System.Drawing.Size(136, 20)
        Me.txtFindPO.TabIndex = 43
        '
        'tbCopyDraw
        '
        Me.tbCopyDraw.EditValue = "0"
        Me.tbCopyDraw.Location = New System.Drawing.Point(120, 552)
        Me.tbCopyDraw.Name = "tbCopyDraw"
        Me.tbCopyDraw.Size = New System.Drawing.Size(80, 20)
        Me.tbCopyDraw.TabIndex = 42
        Me.tbCopyDraw.Visible = False
        '
        'tbCopyDoor
        '
        Me.tbCopyDoor.EditValue = "0"
        Me.tbCopyDoor.Location = New System.Drawing.Point(120, 528)
        Me.tbCopyDoor.Name = "tbCopyDoor"
        Me.tbCopyDoor.Size = New System.Drawing.Size(80, 20)
        Me.tbCopyDoor.TabIndex = 41
        Me.tbCopyDoor.Visible = False
        '
        'tbCopyWtop
        '
        Me.tbCopyWtop.Location = New System.Drawing.Point(120, 504)
        Me.tbCopyWtop.Name = "tbCopyWtop"
        Me.tbCopyWtop.Size = New System.Drawing.Size(80, 20)
        Me.tbCopyWtop.TabIndex = 40
        Me.tbCopyWtop.Visible = False
        '
        'tbCopyCarc
        '
        Me.tbCopyCarc.Location = New System.Drawing.Point(24, 528)
        Me.tbCopyCarc.Name = "tbCopyCarc"
        Me.tbCopyCarc.Size = New System.Drawing.Size(80, 20)
        Me.tbCopyCarc.TabIndex = 39
        Me.tbCopyCarc.Visible = False
        '
        'tbCopyRange
        '
        Me.tbCopyRange.Location = New System.Drawing.Point(24, 504)
        Me.tbCopyRange.Name = "tbCopyRange"
        Me.tbCopyRange.Size = New System.Drawing.Size(80, 20)
        Me.tbCopyRange.TabIndex = 4
        Me.tbCopyRange.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(11, 406)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl14.TabIndex = 38
        Me.LabelControl14.Text = "Search Text"
        '
        'txtSearchText
        '
        Me.txtSearchText.Location = New System.Drawing.Point(88, 400)
        Me.txtSearchText.Name = "txtSearchText"
        Me.txtSearchText.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtSearchText.Size = New System.Drawing.Size(136, 20)
        Me.txtSearchText.TabIndex = 37
        '
        'btnStartNew
        '
        Me.btnStartNew.Appearance.Options.UseTextOptions = True
        Me.btnStartNew.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnStartNew.Location = New System.Drawing.Point(8, 8)
        Me.btnStartNew.Name = "btnStartNew"
        Me.btnStartNew.Size = New System.Drawing.Size(216, 28)
        Me.btnStartNew.TabIndex = 36
        Me.btnStartNew.Text = "Start a New Order"
        '
        'chkboxIncFilter
        '
        Me.chkboxIncFilter.Location = New System.Drawing.Point(6, 346)
        Me.chkboxIncFilter.Name = "chkboxIncFilter"
        Me.chkboxIncFilter.Properties.Caption = "Include Above Filters"
        Me.chkboxIncFilter.Size = New System.Drawing.Size(168, 19)
        Me.chkboxIncFilter.TabIndex = 35
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(11, 326)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl13.TabIndex = 34
        Me.LabelControl13.Text = "Find Cust Ref"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(11, 302)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl12.TabIndex = 33
        Me.LabelControl12.Text = "Find SO"
        '
        'txtFindCustRef
        '
        Me.txtFindCustRef.Location = New System.Drawing.Point(88, 320)
        Me.txtFindCustRef.Name = "txtFindCustRef"
        Me.txtFindCustRef.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFindCustRef.Size = New System.Drawing.Size(136, 20)
        Me.txtFindCustRef.TabIndex = 32
        '
        'txtFindSO
        '
        Me.txtFindSO.Location = New System.Drawing.Point(88, 296)
        Me.txtFindSO.Name = "txtFindSO"
        Me.txtFindSO.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFindSO.Size = New System.Drawing.Size(136, 20)
        Me.txtFindSO.TabIndex = 4
        '
        'chkboxToFollow
        '
        Me.chkboxToFollow.Location = New System.Drawing.Point(8, 240)
        Me.chkboxToFollow.Name = "chkboxToFollow"
        Me.chkboxToFollow.Properties.Caption = "Show Only To Follow Orders"
        Me.chkboxToFollow.Size = New System.Drawing.Size(168, 19)
        Me.chkboxToFollow.TabIndex = 4
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(11, 382)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl11.TabIndex = 31
        Me.LabelControl11.Text = "Find SO's with"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(11, 222)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl10.TabIndex = 30
        Me.LabelControl10.Text = "Colour"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(11, 198)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl9.TabIndex = 29
        Me.LabelControl9.Text = "Customer Type"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(11, 174)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl8.TabIndex = 28
        Me.LabelControl8.Text = "Outlet"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(11, 150)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl7.TabIndex = 27
        Me.LabelControl7.Text = "Order Type"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(11, 126)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl6.TabIndex = 26
        Me.LabelControl6.Text = "Order Progress"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(11, 102)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl5.TabIndex = 25
        Me.LabelControl5.Text = "Order Status"
        '
        'btnRefreshSOrds
        '
        Me.btnRefreshSOrds.Appearance.Options.UseTextOptions = True
        Me.btnRefreshSOrds.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRefreshSOrds.Location = New System.Drawing.Point(8, 264)
        Me.btnRefreshSOrds.Name = "btnRefreshSOrds"
        Me.btnRefreshSOrds.Size = New System.Drawing.Size(216, 28)
        Me.btnRefreshSOrds.TabIndex = 24
        Me.btnRefreshSOrds.Text = "Refresh List"
        '
        'cboxTextOpts
        '
        Me.cboxTextOpts.EditValue = "ALL Text"
        Me.cboxTextOpts.Location = New System.Drawing.Point(88, 376)
        Me.cboxTextOpts.Name = "cboxTextOpts"
        Me.cboxTextOpts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxTextOpts.Properties.Items.AddRange(New Object() {"ALL Text", "Order Note Text", "Internal Note Text", "Item Note Text"})
        Me.cboxTextOpts.Size = New System.Drawing.Size(136, 20)
        Me.cboxTextOpts.TabIndex = 11
        '
        'cboxSOColour
        '
        Me.cboxSOColour.EditValue = "ALL"
        Me.cboxSOColour.Location = New System.Drawing.Point(88, 216)
        Me.cboxSOColour.Name = "cboxSOColour"
        Me.cboxSOColour.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSOColour.Size = New System.Drawing.Size(136, 20)
        Me.cboxSOColour.TabIndex = 10
        '
        'cboxSOCustType
        '
        Me.cboxSOCustType.EditValue = "ALL"
        Me.cboxSOCustType.Location = New System.Drawing.Point(88, 192)
        Me.cboxSOCustType.Name = "cboxSOCustType"
        Me.cboxSOCustType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSOCustType.Size = New System.Drawing.Size(136, 20)
        Me.cboxSOCustType.TabIndex = 9
        '
        'cboxSOutlets
        '
        Me.cboxSOutlets.EditValue = "ALL"
        Me.cboxSOutlets.Location = New System.Drawing.Point(88, 168)
        Me.cboxSOutlets.Name = "cboxSOutlets"
        Me.cboxSOutlets.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSOutlets.Size = New System.Drawing.Size(136, 20)
        Me.cboxSOutlets.TabIndex = 8
        '
        'cboxSMainOrdType
        '
        Me.cboxSMainOrdType.EditValue = "ALL"
        Me.cboxSMainOrdType.Location = New System.Drawing.Point(88, 144)
        Me.cboxSMainOrdType.Name = "cboxSMainOrdType"
        Me.cboxSMainOrdType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSMainOrdType.Size = New System.Drawing.Size(136, 20)
        Me.cboxSMainOrdType.TabIndex = 7
        '
        'cboxSOrdProg
        '
        Me.cboxSOrdProg.EditValue = "ALL"
        Me.cboxSOrdProg.Location = New System.Drawing.Point(88, 120)
        Me.cboxSOrdProg.Name = "cboxSOrdProg"
        Me.cboxSOrdProg.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSOrdProg.Size = New System.Drawing.Size(136, 20)
        Me.cboxSOrdProg.TabIndex = 6
        '
        'cboxSOrdStatus
        '
        Me.cboxSOrdStatus.EditValue = "ALL"
        Me.cboxSOrdStatus.Location = New System.Drawing.Point(88, 96)
        Me.cboxSOrdStatus.Name = "cboxSOrdStatus"
        Me.cboxSOrdStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSOrdStatus.Size = New System.Drawing.Size(136, 20)
        Me.cboxSOrdStatus.TabIndex = 4
        '
        'rgDates
        '
        Me.rgDates.Location = New System.Drawing.Point(8, 64)
        Me.rgDates.Name = "rgDates"
        Me.rgDates.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Order Date"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Delivery Date")})
        Me.rgDates.Size = New System.Drawing.Size(216, 24)
        Me.rgDates.TabIndex = 4
        '
        'dtpSOTo
        '
        Me.dtpSOTo.EditValue = Nothing
        Me.dtpSOTo.Location = New System.Drawing.Point(144, 40)
        Me.dtpSOTo.Name = "dtpSOTo"
        Me.dtpSOTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpSOTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpSOTo.Size = New System.Drawing.Size(80, 20)
        Me.dtpSOTo.TabIndex = 5
        '
        'dtpSOFrom
        '
        Me.dtpSOFrom.EditValue = Nothing
        Me.dtpSOFrom.Location = New System.Drawing.Point(40, 40)
        Me.dtpSOFrom.Name = "dtpSOFrom"
        Me.dtpSOFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpSOFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpSOFrom.Size = New System.Drawing.Size(80, 20)
        Me.dtpSOFrom.TabIndex = 4
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(126, 42)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(12, 16)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "To"
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(8, 42)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(24, 16)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "From"
        '
        'pErrors
        '
        Me.pErrors.Controls.Add(Me.rtErrors)
        Me.pErrors.Controls.Add(Me.btHide)
        Me.pErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pErrors.Location = New System.Drawing.Point(0, 0)
        Me.pErrors.Name = "pErrors"
        Me.pErrors.Size = New System.Drawing.Size(957, 591)
        Me.pErrors.TabIndex = 3
        '
        'rtErrors
        '
        Me.rtErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtErrors.Location = New System.Drawing.Point(2, 2)
        Me.rtErrors.Name = "rtErrors"
        Me.rtErrors.Size = New System.Drawing.Size(953, 559)
        Me.rtErrors.TabIndex = 38
        '
        'btHide
        '
        Me.btHide.Appearance.Options.UseTextOptions = True
        Me.btHide.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btHide.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btHide.Location = New System.Drawing.Point(2, 561)
        Me.btHide.Name = "btHide"
        Me.btHide.Size = New System.Drawing.Size(953, 28)
        Me.btHide.TabIndex = 37
        Me.btHide.Text = "Hide Me"
        '
        'tpCustDetails
        '
        Me.tpCustDetails.Controls.Add(Me.pCustFill)
        Me.tpCustDetails.Controls.Add(Me.pCustBottom)
        Me.tpCustDetails.Controls.Add(Me.pCustTop)
        Me.tpCustDetails.Name = "tpCustDetails"
    End Sub

End Class
