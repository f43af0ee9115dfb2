<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockBOM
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
        Me.components = New System.ComponentModel.Container
        Me.spCMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.treeBom = New DevExpress.XtraTreeList.TreeList
        Me.stockCode = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.Description = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.Quantity = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.Handing = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.SideNumber = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.OffSetX = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.OffSetY = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.OffSetZ = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.ChildID = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.sSTOCKID = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.SYSID = New DevExpress.XtraTreeList.Columns.TreeListColumn
        Me.spCBottomHalf = New DevExpress.XtraEditors.SplitContainerControl
        Me.spCTopHalf = New DevExpress.XtraEditors.SplitContainerControl
        Me.grdBOM2 = New DevExpress.XtraGrid.GridControl
        Me.grdViewBOM2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.spCArrows = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnUp = New DevExpress.XtraEditors.SimpleButton
        Me.btnDown = New DevExpress.XtraEditors.SimpleButton
        Me.pnlSwap = New DevExpress.XtraEditors.PanelControl
        Me.lblCurrentSwapable = New DevExpress.XtraEditors.LabelControl
        Me.btnSetAllSwappable = New DevExpress.XtraEditors.SimpleButton
        Me.btnEditItem = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.btnSetBOMItemSwappable = New DevExpress.XtraEditors.SimpleButton
        Me.btnSetSwappable = New DevExpress.XtraEditors.SimpleButton
        Me.btnLookUpCode = New DevExpress.XtraEditors.SimpleButton
        Me.txtSideNumber = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.memSideKey = New DevExpress.XtraEditors.MemoEdit
        Me.cbHanding = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtQty = New DevExpress.XtraEditors.TextEdit
        Me.txtCode = New DevExpress.XtraEditors.TextEdit
        Me.btnAddSubAssem = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemSubAssem = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddCompByCode = New DevExpress.XtraEditors.SimpleButton
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.cCHRemTicked = New DevExpress.XtraBars.BarCheckItem
        Me.bCHTickAll = New DevExpress.XtraBars.BarCheckItem
        Me.bCHUnTickAll = New DevExpress.XtraBars.BarCheckItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.Angle = New DevExpress.XtraTreeList.Columns.TreeListColumn
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCMain.SuspendLayout()
        CType(Me.treeBom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCBottomHalf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCBottomHalf.SuspendLayout()
        CType(Me.spCTopHalf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCTopHalf.SuspendLayout()
        CType(Me.grdBOM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewBOM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCArrows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCArrows.SuspendLayout()
        CType(Me.pnlSwap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSwap.SuspendLayout()
        CType(Me.btnEditItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSideNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memSideKey.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbHanding.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spCMain
        '
        Me.spCMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCMain.Horizontal = False
        Me.spCMain.Location = New System.Drawing.Point(0, 0)
        Me.spCMain.Name = "spCMain"
        '
        'spCMain.Panel1
        '
        Me.spCMain.Panel1.Controls.Add(Me.treeBom)
        Me.spCMain.Panel1.Text = "Panel1"
        '
        'spCMain.Panel2
        '
        Me.spCMain.Panel2.Controls.Add(Me.spCBottomHalf)
        Me.spCMain.Panel2.Text = "Panel2"
        Me.spCMain.Size = New System.Drawing.Size(728, 686)
        Me.spCMain.SplitterPosition = 243
        Me.spCMain.TabIndex = 0
        Me.spCMain.Text = "SplitContainerControl1"
        '
        'treeBom
        '
        Me.treeBom.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.stockCode, Me.Description, Me.Quantity, Me.Handing, Me.SideNumber, Me.OffSetX, Me.OffSetY, Me.OffSetZ, Me.ChildID, Me.sSTOCKID, Me.SYSID, Me.Angle})
        Me.treeBom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeBom.Location = New System.Drawing.Point(0, 0)
        Me.treeBom.Name = "treeBom"
        Me.treeBom.Size = New System.Drawing.Size(728, 243)
        Me.treeBom.TabIndex = 0
        '
        'stockCode
        '
        Me.stockCode.Caption = "Stock Code"
        Me.stockCode.FieldName = "Stock Code"
        Me.stockCode.Name = "stockCode"
        Me.stockCode.OptionsColumn.AllowEdit = False
        Me.stockCode.OptionsColumn.AllowSize = False
        Me.stockCode.OptionsColumn.AllowSort = False
        Me.stockCode.Visible = True
        Me.stockCode.VisibleIndex = 0
        '
        'Description
        '
        Me.Description.Caption = "Description"
        Me.Description.FieldName = "Description"
        Me.Description.Name = "Description"
        Me.Description.OptionsColumn.AllowEdit = False
        Me.Description.OptionsColumn.AllowSort = False
        Me.Description.Visible = True
        Me.Description.VisibleIndex = 1
        '
        'Quantity
        '
        Me.Quantity.Caption = "Quantity"
        Me.Quantity.FieldName = "Quantity"
        Me.Quantity.Name = "Quantity"
        Me.Quantity.OptionsColumn.AllowEdit = False
        Me.Quantity.OptionsColumn.AllowSort = False
        Me.Quantity.Visible = True
        Me.Quantity.VisibleIndex = 2
        '
        'Handing
        '
        Me.Handing.Caption = "Handing"
        Me.Handing.FieldName = "Handing"
        Me.Handing.Name = "Handing"
        Me.Handing.OptionsColumn.AllowEdit = False
        Me.Handing.OptionsColumn.AllowSort = False
        Me.Handing.Visible = True
        Me.Handing.VisibleIndex = 3
        '
        'SideNumber
        '
        Me.SideNumber.Caption = "SideNumber"
        Me.SideNumber.FieldName = "SideNumber"
        Me.SideNumber.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SideNumber.Name = "SideNumber"
        Me.SideNumber.OptionsColumn.AllowSort = False
        Me.SideNumber.Visible = True
        Me.SideNumber.VisibleIndex = 4
        '
        'OffSetX
        '
        Me.OffSetX.Caption = "OffSetX"
        Me.OffSetX.FieldName = "OffSetX"
        Me.OffSetX.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.OffSetX.Name = "OffSetX"
        Me.OffSetX.OptionsColumn.AllowSort = False
        Me.OffSetX.Visible = True
        Me.OffSetX.VisibleIndex = 5
        '
        'OffSetY
        '
        Me.OffSetY.Caption = "OffSetY"
        Me.OffSetY.FieldName = "OffSetY"
        Me.OffSetY.Name = "OffSetY"
        Me.OffSetY.OptionsColumn.AllowSort = False
        Me.OffSetY.Visible = True
        Me.OffSetY.VisibleIndex = 6
        '
        'OffSetZ
        '
        Me.OffSetZ.Caption = "OffSetZ"
        Me.OffSetZ.FieldName = "OffSetZ"
        Me.OffSetZ.Name = "OffSetZ"
        Me.OffSetZ.OptionsColumn.AllowSort = False
        Me.OffSetZ.Visible = True
        Me.OffSetZ.VisibleIndex = 7
        '
        'ChildID
        '
        Me.ChildID.Caption = "ChildID"
        Me.ChildID.FieldName = "ChildID"
        Me.ChildID.Name = "ChildID"
        Me.ChildID.OptionsColumn.AllowEdit = False
        Me.ChildID.OptionsColumn.AllowSort = False
        '
        'sSTOCKID
        '
        Me.sSTOCKID.Caption = "sSTOCKID"
        Me.sSTOCKID.FieldName = "sSTOCKID"
        Me.sSTOCKID.Name = "sSTOCKID"
        Me.sSTOCKID.OptionsColumn.AllowSort = False
        '
        'SYSID
        '
        Me.SYSID.Caption = "SYSID"
        Me.SYSID.FieldName = "SYSID"
        Me.SYSID.Name = "SYSID"
        Me.SYSID.OptionsColumn.AllowSort = False
        '
        'spCBottomHalf
        '
        Me.spCBottomHalf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCBottomHalf.Horizontal = False
        Me.spCBottomHalf.Location = New System.Drawing.Point(0, 0)
        Me.spCBottomHalf.Name = "spCBottomHalf"
        '
        'spCBottomHalf.Panel1
        '
        Me.spCBottomHalf.Panel1.Controls.Add(Me.spCTopHalf)
        Me.spCBottomHalf.Panel1.Text = "Panel1"
        '
        'spCBottomHalf.Panel2
        '
        Me.spCBottomHalf.Panel2.Controls.Add(Me.pnlSwap)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.btnLookUpCode)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.txtSideNumber)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.LabelControl5)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.memSideKey)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.cbHanding)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.LabelControl3)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.LabelControl2)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.LabelControl1)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.txtQty)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.txtCode)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.btnAddSubAssem)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.btnRemSubAssem)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.btnUpdate)
        Me.spCBottomHalf.Panel2.Controls.Add(Me.btnAddCompByCode)
        Me.spCBottomHalf.Panel2.Text = "Panel2"
        Me.spCBottomHalf.Size = New System.Drawing.Size(728, 437)
        Me.spCBottomHalf.SplitterPosition = 171
        Me.spCBottomHalf.TabIndex = 1
        Me.spCBottomHalf.Text = "SplitContainerControl1"
        '
        'spCTopHalf
        '
        Me.spCTopHalf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCTopHalf.Location = New System.Drawing.Point(0, 0)
        Me.spCTopHalf.Name = "spCTopHalf"
        '
        'spCTopHalf.Panel1
        '
        Me.spCTopHalf.Panel1.Controls.Add(Me.grdBOM2)
        Me.spCTopHalf.Panel1.Text = "Panel1"
        '
        'spCTopHalf.Panel2
        '
        Me.spCTopHalf.Panel2.Controls.Add(Me.spCArrows)
        Me.spCTopHalf.Panel2.Text = "Panel2"
        Me.spCTopHalf.Size = New System.Drawing.Size(728, 171)
        Me.spCTopHalf.SplitterPosition = 639
        Me.spCTopHalf.TabIndex = 0
        Me.spCTopHalf.Text = "SplitContainerControl1"
        '
        'grdBOM2
        '
        Me.grdBOM2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBOM2.Location = New System.Drawing.Point(0, 0)
        Me.grdBOM2.MainView = Me.grdViewBOM2
        Me.grdBOM2.Name = "grdBOM2"
        Me.grdBOM2.Size = New System.Drawing.Size(639, 171)
        Me.grdBOM2.TabIndex = 0
        Me.grdBOM2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewBOM2})
        '
        'grdViewBOM2
        '
        Me.grdViewBOM2.GridControl = Me.grdBOM2
        Me.grdViewBOM2.Name = "grdViewBOM2"
        Me.grdViewBOM2.OptionsCustomization.AllowSort = False
        Me.grdViewBOM2.OptionsView.ShowGroupPanel = False
        '
        'spCArrows
        '
        Me.spCArrows.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCArrows.Horizontal = False
        Me.spCArrows.Location = New System.Drawing.Point(0, 0)
        Me.spCArrows.Name = "spCArrows"
        '
        'spCArrows.Panel1
        '
        Me.spCArrows.Panel1.Controls.Add(Me.btnUp)
        Me.spCArrows.Panel1.Text = "Panel1"
        '
        'spCArrows.Panel2
        '
        Me.spCArrows.Panel2.Controls.Add(Me.btnDown)
        Me.spCArrows.Panel2.Text = "Panel2"
        Me.spCArrows.Size = New System.Drawing.Size(83, 171)
        Me.spCArrows.SplitterPosition = 85
        Me.spCArrows.TabIndex = 0
        Me.spCArrows.Text = "SplitContainerControl1"
        '
        'btnUp
        '
        Me.btnUp.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!)
        Me.btnUp.Appearance.Options.UseFont = True
        Me.btnUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUp.Location = New System.Drawing.Point(0, 0)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(83, 85)
        Me.btnUp.TabIndex = 0
        Me.btnUp.Text = "á"
        '
        'btnDown
        '
        Me.btnDown.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!)
        Me.btnDown.Appearance.Options.UseFont = True
        Me.btnDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDown.Location = New System.Drawing.Point(0, 0)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(83, 80)
        Me.btnDown.TabIndex = 1
        Me.btnDown.Text = "â"
        '
        'pnlSwap
        '
        Me.pnlSwap.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSwap.Controls.Add(Me.lblCurrentSwapable)
        Me.pnlSwap.Controls.Add(Me.btnSetAllSwappable)
        Me.pnlSwap.Controls.Add(Me.btnEditItem)
        Me.pnlSwap.Controls.Add(Me.LabelControl4)
        Me.pnlSwap.Controls.Add(Me.btnSetBOMItemSwappable)
        Me.pnlSwap.Controls.Add(Me.btnSetSwappable)
        Me.pnlSwap.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSwap.Location = New System.Drawing.Point(0, 0)
        Me.pnlSwap.Name = "pnlSwap"
        Me.pnlSwap.Size = New System.Drawing.Size(649, 66)
        Me.pnlSwap.TabIndex = 16
        '
        'lblCurrentSwapable
        '
        Me.lblCurrentSwapable.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCurrentSwapable.Appearance.Options.UseFont = True
        Me.lblCurrentSwapable.Location = New System.Drawing.Point(519, 6)
        Me.lblCurrentSwapable.Name = "lblCurrentSwapable"
        Me.lblCurrentSwapable.Size = New System.Drawing.Size(110, 13)
        Me.lblCurrentSwapable.TabIndex = 21
        Me.lblCurrentSwapable.Text = "lblCurrentSwapable"
        Me.lblCurrentSwapable.Visible = False
        '
        'btnSetAllSwappable
        '
        Me.btnSetAllSwappable.Location = New System.Drawing.Point(1, 35)
        Me.btnSetAllSwappable.Name = "btnSetAllSwappable"
        Me.btnSetAllSwappable.Size = New System.Drawing.Size(272, 23)
        Me.btnSetAllSwappable.TabIndex = 20
        Me.btnSetAllSwappable.Text = "Apply Swappable Item to All Other BOM Items"
        '
        'btnEditItem
        '
        Me.btnEditItem.Location = New System.Drawing.Point(394, 3)
        Me.btnEditItem.Name = "btnEditItem"
        Me.btnEditItem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.btnEditItem.Size = New System.Drawing.Size(119, 20)
        Me.btnEditItem.TabIndex = 19
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(278, 6)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(110, 13)
        Me.LabelControl4.TabIndex = 14
        Me.LabelControl4.Text = "Swap BOM Item For"
        '
        'btnSetBOMItemSwappable
        '
        Me.btnSetBOMItemSwappable.Location = New System.Drawing.Point(0, 6)
        Me.btnSetBOMItemSwappable.Name = "btnSetBOMItemSwappable"
        Me.btnSetBOMItemSwappable.Size = New System.Drawing.Size(272, 23)
        Me.btnSetBOMItemSwappable.TabIndex = 0
        Me.btnSetBOMItemSwappable.Text = "Set/Unset BOM item as swappable"
        '
        'btnSetSwappable
        '
        Me.btnSetSwappable.Location = New System.Drawing.Point(394, 29)
        Me.btnSetSwappable.Name = "btnSetSwappable"
        Me.btnSetSwappable.Size = New System.Drawing.Size(119, 23)
        Me.btnSetSwappable.TabIndex = 3
        Me.btnSetSwappable.Text = "Set Swappable Item"
        '
        'btnLookUpCode
        '
        Me.btnLookUpCode.Location = New System.Drawing.Point(496, 82)
        Me.btnLookUpCode.Name = "btnLookUpCode"
        Me.btnLookUpCode.Size = New System.Drawing.Size(75, 20)
        Me.btnLookUpCode.TabIndex = 18
        Me.btnLookUpCode.Text = "Lookup Code"
        '
        'txtSideNumber
        '
        Me.txtSideNumber.Location = New System.Drawing.Point(390, 167)
        Me.txtSideNumber.Name = "txtSideNumber"
        Me.txtSideNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtSideNumber.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(313, 170)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl5.TabIndex = 17
        Me.LabelControl5.Text = "Side Number"
        '
        'memSideKey
        '
        Me.memSideKey.Dock = System.Windows.Forms.DockStyle.Right
        Me.memSideKey.EditValue = "Side 1 - Left" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side 2 - Front" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side 3 - Right" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side" & _
            " 4 - Back" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side 5 - Base" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Side 6 - Top"
        Me.memSideKey.Location = New System.Drawing.Point(649, 0)
        Me.memSideKey.Name = "memSideKey"
        Me.memSideKey.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.memSideKey.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.memSideKey.Properties.Appearance.Options.UseBackColor = True
        Me.memSideKey.Properties.Appearance.Options.UseFont = True
        Me.memSideKey.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.memSideKey.Properties.ReadOnly = True
        Me.memSideKey.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.memSideKey.Size = New System.Drawing.Size(79, 260)
        Me.memSideKey.TabIndex = 15
        '
        'cbHanding
        '
        Me.cbHanding.Location = New System.Drawing.Point(390, 137)
        Me.cbHanding.Name = "cbHanding"
        Me.cbHanding.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbHanding.Size = New System.Drawing.Size(100, 20)
        Me.cbHanding.TabIndex = 2
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(338, 140)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "Handing"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(335, 111)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Quantity"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(356, 82)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl1.TabIndex = 6
        Me.LabelControl1.Text = "Code"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(390, 108)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(100, 20)
        Me.txtQty.TabIndex = 1
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(390, 80)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(100, 20)
        Me.txtCode.TabIndex = 0
        '
        'btnAddSubAssem
        '
        Me.btnAddSubAssem.Location = New System.Drawing.Point(3, 101)
        Me.btnAddSubAssem.Name = "btnAddSubAssem"
        Me.btnAddSubAssem.Size = New System.Drawing.Size(272, 23)
        Me.btnAddSubAssem.TabIndex = 6
        Me.btnAddSubAssem.Text = "Add Sub Assembly by Product Code"
        '
        'btnRemSubAssem
        '
        Me.btnRemSubAssem.Location = New System.Drawing.Point(3, 130)
        Me.btnRemSubAssem.Name = "btnRemSubAssem"
        Me.btnRemSubAssem.Size = New System.Drawing.Size(272, 23)
        Me.btnRemSubAssem.TabIndex = 7
        Me.btnRemSubAssem.Text = "Remove ticked Sub Assemblies"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(142, 72)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(133, 23)
        Me.btnUpdate.TabIndex = 5
        Me.btnUpdate.Text = "Update"
        '
        'btnAddCompByCode
        '
        Me.btnAddCompByCode.Location = New System.Drawing.Point(3, 72)
        Me.btnAddCompByCode.Name = "btnAddCompByCode"
        Me.btnAddCompByCode.Size = New System.Drawing.Size(133, 23)
        Me.btnAddCompByCode.TabIndex = 4
        Me.btnAddCompByCode.Text = "Add Component By Code"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cCHRemTicked, Me.bCHTickAll, Me.bCHUnTickAll})
        Me.BarManager1.MaxItemId = 3
        '
        'cCHRemTicked
        '
        Me.cCHRemTicked.Caption = "Remove Ticked Sub Assemblies"
        Me.cCHRemTicked.Id = 0
        Me.cCHRemTicked.Name = "cCHRemTicked"
        '
        'bCHTickAll
        '
        Me.bCHTickAll.Caption = "Tick All Items"
        Me.bCHTickAll.Id = 1
        Me.bCHTickAll.Name = "bCHTickAll"
        '
        'bCHUnTickAll
        '
        Me.bCHUnTickAll.Caption = "Untick All Items"
        Me.bCHUnTickAll.Id = 2
        Me.bCHUnTickAll.Name = "bCHUnTickAll"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bCHTickAll), New DevExpress.XtraBars.LinkPersistInfo(Me.bCHUnTickAll), New DevExpress.XtraBars.LinkPersistInfo(Me.cCHRemTicked)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'Angle
        '
        Me.Angle.Caption = "Angle"
        Me.Angle.FieldName = "Angle"
        Me.Angle.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Angle.Name = "Angle"
        Me.Angle.OptionsColumn.AllowSort = False
        Me.Angle.Visible = True
        Me.Angle.VisibleIndex = 8
        '
        'frmStockBOM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 686)
        Me.ControlBox = False
        Me.Controls.Add(Me.spCMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmStockBOM"
        Me.Text = "frmStockBOM"
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCMain.ResumeLayout(False)
        CType(Me.treeBom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spCBottomHalf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCBottomHalf.ResumeLayout(False)
        CType(Me.spCTopHalf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCTopHalf.ResumeLayout(False)
        CType(Me.grdBOM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewBOM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spCArrows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCArrows.ResumeLayout(False)
        CType(Me.pnlSwap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSwap.ResumeLayout(False)
        Me.pnlSwap.PerformLayout()
        CType(Me.btnEditItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSideNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memSideKey.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbHanding.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spCMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents spCTopHalf As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents spCArrows As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grdBOM2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewBOM2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents spCBottomHalf As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnAddSubAssem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemSubAssem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddCompByCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtQty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents cCHRemTicked As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents treeBom As DevExpress.XtraTreeList.TreeList
    Friend WithEvents bCHTickAll As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents bCHUnTickAll As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents stockCode As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Description As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Quantity As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents Handing As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents SideNumber As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents OffSetX As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents ChildID As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents sSTOCKID As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents OffSetY As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents OffSetZ As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents SYSID As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cbHanding As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSetBOMItemSwappable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSetSwappable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSideNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents memSideKey As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents pnlSwap As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnLookUpCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEditItem As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnSetAllSwappable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblCurrentSwapable As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Angle As DevExpress.XtraTreeList.Columns.TreeListColumn
End Class
