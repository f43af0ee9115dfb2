<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockBookInOut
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
        Me.txtCodeSearch = New DevExpress.XtraEditors.ButtonEdit
        Me.gcResults = New DevExpress.XtraGrid.GridControl
        Me.gvResults = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.rgRangeCol = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtQty = New DevExpress.XtraEditors.SpinEdit
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.gcAllLocations = New DevExpress.XtraGrid.GridControl
        Me.gvAllLocations = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcLocations = New DevExpress.XtraGrid.GridControl
        Me.gvLocations = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcRangeCol = New DevExpress.XtraGrid.GridControl
        Me.gvRangeCol = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.chkboxShowLocsForItem = New DevExpress.XtraEditors.CheckEdit
        Me.chkboxFuzzy = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.btnCheckLoc1 = New DevExpress.XtraEditors.SimpleButton
        Me.chkboxShowLocsForItem1 = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtQtyMove = New DevExpress.XtraEditors.SpinEdit
        Me.btnMoveItems = New DevExpress.XtraEditors.SimpleButton
        Me.pUpdate = New DevExpress.XtraEditors.PanelControl
        Me.btnUpdateCurr = New DevExpress.XtraEditors.SimpleButton
        Me.txtTemp = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.chkboxFromLocToLoc = New DevExpress.XtraEditors.CheckEdit
        Me.lblLvlID = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtMax = New DevExpress.XtraEditors.TextEdit
        Me.txtMin = New DevExpress.XtraEditors.TextEdit
        Me.txtCurr = New DevExpress.XtraEditors.TextEdit
        Me.txtUnAlloc = New DevExpress.XtraEditors.TextEdit
        Me.txtOnOrd = New DevExpress.XtraEditors.TextEdit
        Me.txtAlloc = New DevExpress.XtraEditors.TextEdit
        Me.btnCheckLoc = New DevExpress.XtraEditors.SimpleButton
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcAllLocs = New DevExpress.XtraEditors.GroupControl
        CType(Me.txtCodeSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgRangeCol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcAllLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAllLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcRangeCol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRangeCol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxShowLocsForItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxFuzzy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.chkboxShowLocsForItem1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQtyMove.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pUpdate.SuspendLayout()
        CType(Me.txtTemp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.chkboxFromLocToLoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnAlloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOnOrd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlloc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcAllLocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcAllLocs.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodeSearch
        '
        Me.txtCodeSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCodeSearch.Location = New System.Drawing.Point(61, 0)
        Me.txtCodeSearch.Name = "txtCodeSearch"
        Me.txtCodeSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtCodeSearch.Size = New System.Drawing.Size(201, 20)
        Me.txtCodeSearch.TabIndex = 0
        '
        'gcResults
        '
        Me.gcResults.Dock = System.Windows.Forms.DockStyle.Top
        '
        'gcResults.EmbeddedNavigator
        '
        Me.gcResults.EmbeddedNavigator.Name = ""
        Me.gcResults.Location = New System.Drawing.Point(2, 70)
        Me.gcResults.MainView = Me.gvResults
        Me.gcResults.Name = "gcResults"
        Me.gcResults.Size = New System.Drawing.Size(262, 182)
        Me.gcResults.TabIndex = 12
        Me.gcResults.TabStop = False
        Me.gcResults.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvResults})
        '
        'gvResults
        '
        Me.gvResults.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvResults.GridControl = Me.gcResults
        Me.gvResults.Name = "gvResults"
        Me.gvResults.OptionsBehavior.Editable = False
        Me.gvResults.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvResults.OptionsView.ColumnAutoWidth = False
        Me.gvResults.OptionsView.ShowGroupPanel = False
        Me.gvResults.OptionsView.ShowIndicator = False
        '
        'rgRangeCol
        '
        Me.rgRangeCol.Dock = System.Windows.Forms.DockStyle.Top
        Me.rgRangeCol.Location = New System.Drawing.Point(0, 0)
        Me.rgRangeCol.Name = "rgRangeCol"
        Me.rgRangeCol.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Range"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Colour")})
        Me.rgRangeCol.Size = New System.Drawing.Size(262, 25)
        Me.rgRangeCol.TabIndex = 13
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(61, 22)
        Me.LabelControl1.TabIndex = 14
        Me.LabelControl1.Text = "Code Search"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(207, 13)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl2.TabIndex = 17
        Me.LabelControl2.Text = "Qty"
        '
        'txtQty
        '
        Me.txtQty.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtQty.Location = New System.Drawing.Point(233, 10)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtQty.Properties.IsFloatValue = False
        Me.txtQty.Properties.Mask.EditMask = "N00"
        Me.txtQty.Properties.MaxValue = New Decimal(New Integer() {-727379969, 232, 0, 0})
        Me.txtQty.Properties.MinValue = New Decimal(New Integer() {-727379969, 232, 0, -2147483648})
        Me.txtQty.Size = New System.Drawing.Size(70, 20)
        Me.txtQty.TabIndex = 18
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(309, 6)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(118, 26)
        Me.btnUpdate.TabIndex = 26
        Me.btnUpdate.Text = "Update"
        '
        'gcAllLocations
        '
        Me.gcAllLocations.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcAllLocations.EmbeddedNavigator
        '
        Me.gcAllLocations.EmbeddedNavigator.Name = ""
        Me.gcAllLocations.Location = New System.Drawing.Point(233, 20)
        Me.gcAllLocations.MainView = Me.gvAllLocations
        Me.gcAllLocations.Name = "gcAllLocations"
        Me.gcAllLocations.Size = New System.Drawing.Size(361, 197)
        Me.gcAllLocations.TabIndex = 28
        Me.gcAllLocations.TabStop = False
        Me.gcAllLocations.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvAllLocations})
        '
        'gvAllLocations
        '
        Me.gvAllLocations.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvAllLocations.GridControl = Me.gcAllLocations
        Me.gvAllLocations.Name = "gvAllLocations"
        Me.gvAllLocations.OptionsBehavior.Editable = False
        Me.gvAllLocations.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvAllLocations.OptionsView.ColumnAutoWidth = False
        Me.gvAllLocations.OptionsView.ShowGroupPanel = False
        Me.gvAllLocations.OptionsView.ShowIndicator = False
        '
        'gcLocations
        '
        Me.gcLocations.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcLocations.EmbeddedNavigator
        '
        Me.gcLocations.EmbeddedNavigator.Name = ""
        Me.gcLocations.Location = New System.Drawing.Point(233, 20)
        Me.gcLocations.MainView = Me.gvLocations
        Me.gcLocations.Name = "gcLocations"
        Me.gcLocations.Size = New System.Drawing.Size(361, 238)
        Me.gcLocations.TabIndex = 29
        Me.gcLocations.TabStop = False
        Me.gcLocations.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLocations})
        '
        'gvLocations
        '
        Me.gvLocations.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvLocations.GridControl = Me.gcLocations
        Me.gvLocations.Name = "gvLocations"
        Me.gvLocations.OptionsBehavior.Editable = False
        Me.gvLocations.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvLocations.OptionsView.ColumnAutoWidth = False
        Me.gvLocations.OptionsView.ShowGroupPanel = False
        Me.gvLocations.OptionsView.ShowIndicator = False
        '
        'gcRangeCol
        '
        Me.gcRangeCol.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcRangeCol.EmbeddedNavigator
        '
        Me.gcRangeCol.EmbeddedNavigator.Name = ""
        Me.gcRangeCol.Location = New System.Drawing.Point(0, 25)
        Me.gcRangeCol.MainView = Me.gvRangeCol
        Me.gcRangeCol.Name = "gcRangeCol"
        Me.gcRangeCol.Size = New System.Drawing.Size(262, 241)
        Me.gcRangeCol.TabIndex = 30
        Me.gcRangeCol.TabStop = False
        Me.gcRangeCol.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRangeCol})
        '
        'gvRangeCol
        '
        Me.gvRangeCol.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvRangeCol.GridControl = Me.gcRangeCol
        Me.gvRangeCol.Name = "gvRangeCol"
        Me.gvRangeCol.OptionsBehavior.Editable = False
        Me.gvRangeCol.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvRangeCol.OptionsView.ColumnAutoWidth = False
        Me.gvRangeCol.OptionsView.ShowGroupPanel = False
        Me.gvRangeCol.OptionsView.ShowIndicator = False
        '
        'chkboxShowLocsForItem
        '
        Me.chkboxShowLocsForItem.EditValue = True
        Me.chkboxShowLocsForItem.Location = New System.Drawing.Point(6, 3)
        Me.chkboxShowLocsForItem.Name = "chkboxShowLocsForItem"
        Me.chkboxShowLocsForItem.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxShowLocsForItem.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxShowLocsForItem.Properties.AutoHeight = False
        Me.chkboxShowLocsForItem.Properties.Caption = "Only Show Locations Assigned to Item"
        Me.chkboxShowLocsForItem.Size = New System.Drawing.Size(125, 39)
        Me.chkboxShowLocsForItem.TabIndex = 31
        '
        'chkboxFuzzy
        '
        Me.chkboxFuzzy.Location = New System.Drawing.Point(59, 26)
        Me.chkboxFuzzy.Name = "chkboxFuzzy"
        Me.chkboxFuzzy.Properties.Caption = "Use Fuzzy Search"
        Me.chkboxFuzzy.Size = New System.Drawing.Size(114, 19)
        Me.chkboxFuzzy.TabIndex = 32
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.btnCheckLoc1)
        Me.PanelControl4.Controls.Add(Me.chkboxShowLocsForItem1)
        Me.PanelControl4.Controls.Add(Me.LabelControl3)
        Me.PanelControl4.Controls.Add(Me.txtQtyMove)
        Me.PanelControl4.Controls.Add(Me.btnMoveItems)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl4.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(231, 197)
        Me.PanelControl4.TabIndex = 33
        '
        'btnCheckLoc1
        '
        Me.btnCheckLoc1.Location = New System.Drawing.Point(8, 145)
        Me.btnCheckLoc1.Name = "btnCheckLoc1"
        Me.btnCheckLoc1.Size = New System.Drawing.Size(215, 26)
        Me.btnCheckLoc1.TabIndex = 33
        Me.btnCheckLoc1.Text = "Check Location Contents"
        '
        'chkboxShowLocsForItem1
        '
        Me.chkboxShowLocsForItem1.EditValue = True
        Me.chkboxShowLocsForItem1.Location = New System.Drawing.Point(6, 3)
        Me.chkboxShowLocsForItem1.Name = "chkboxShowLocsForItem1"
        Me.chkboxShowLocsForItem1.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxShowLocsForItem1.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxShowLocsForItem1.Properties.AutoHeight = False
        Me.chkboxShowLocsForItem1.Properties.Caption = "Only Show Locations Assigned to Item"
        Me.chkboxShowLocsForItem1.Size = New System.Drawing.Size(125, 38)
        Me.chkboxShowLocsForItem1.TabIndex = 32
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl3.TabIndex = 31
        Me.LabelControl3.Text = "Qty to Move"
        '
        'txtQtyMove
        '
        Me.txtQtyMove.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtQtyMove.Location = New System.Drawing.Point(76, 54)
        Me.txtQtyMove.Name = "txtQtyMove"
        Me.txtQtyMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtQtyMove.Properties.IsFloatValue = False
        Me.txtQtyMove.Properties.Mask.EditMask = "N00"
        Me.txtQtyMove.Properties.MaxValue = New Decimal(New Integer() {-727379969, 232, 0, 0})
        Me.txtQtyMove.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtQtyMove.Size = New System.Drawing.Size(70, 20)
        Me.txtQtyMove.TabIndex = 30
        '
        'btnMoveItems
        '
        Me.btnMoveItems.Appearance.Options.UseTextOptions = True
        Me.btnMoveItems.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnMoveItems.Location = New System.Drawing.Point(8, 91)
        Me.btnMoveItems.Name = "btnMoveItems"
        Me.btnMoveItems.Size = New System.Drawing.Size(215, 37)
        Me.btnMoveItems.TabIndex = 29
        Me.btnMoveItems.Text = "Move Items From Location to Location"
        '
        'pUpdate
        '
        Me.pUpdate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pUpdate.Controls.Add(Me.btnUpdateCurr)
        Me.pUpdate.Controls.Add(Me.txtTemp)
        Me.pUpdate.Controls.Add(Me.btnUpdate)
        Me.pUpdate.Controls.Add(Me.txtQty)
        Me.pUpdate.Controls.Add(Me.LabelControl2)
        Me.pUpdate.Dock = System.Windows.Forms.DockStyle.Top
        Me.pUpdate.Location = New System.Drawing.Point(0, 260)
        Me.pUpdate.Name = "pUpdate"
        Me.pUpdate.Size = New System.Drawing.Size(596, 41)
        Me.pUpdate.TabIndex = 34
        '
        'btnUpdateCurr
        '
        Me.btnUpdateCurr.Location = New System.Drawing.Point(433, 6)
        Me.btnUpdateCurr.Name = "btnUpdateCurr"
        Me.btnUpdateCurr.Size = New System.Drawing.Size(160, 26)
        Me.btnUpdateCurr.TabIndex = 34
        Me.btnUpdateCurr.Text = "Update Current Level Only"
        '
        'txtTemp
        '
        Me.txtTemp.Location = New System.Drawing.Point(10, 10)
        Me.txtTemp.Name = "txtTemp"
        Me.txtTemp.Size = New System.Drawing.Size(90, 20)
        Me.txtTemp.TabIndex = 33
        Me.txtTemp.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.PanelControl2)
        Me.GroupControl1.Controls.Add(Me.gcResults)
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(266, 520)
        Me.GroupControl1.TabIndex = 35
        Me.GroupControl1.Text = "Code and Range/Colour Options"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.gcRangeCol)
        Me.PanelControl2.Controls.Add(Me.rgRangeCol)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(2, 252)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(262, 266)
        Me.PanelControl2.TabIndex = 34
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.PanelControl5)
        Me.PanelControl1.Controls.Add(Me.chkboxFuzzy)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(262, 50)
        Me.PanelControl1.TabIndex = 33
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.txtCodeSearch)
        Me.PanelControl5.Controls.Add(Me.LabelControl1)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(262, 22)
        Me.PanelControl5.TabIndex = 33
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.gcLocations)
        Me.GroupControl2.Controls.Add(Me.PanelControl3)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(596, 260)
        Me.GroupControl2.TabIndex = 36
        Me.GroupControl2.Text = "Stock Locations and Levels for Item"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.chkboxFromLocToLoc)
        Me.PanelControl3.Controls.Add(Me.lblLvlID)
        Me.PanelControl3.Controls.Add(Me.LabelControl9)
        Me.PanelControl3.Controls.Add(Me.LabelControl8)
        Me.PanelControl3.Controls.Add(Me.LabelControl7)
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Controls.Add(Me.LabelControl4)
        Me.PanelControl3.Controls.Add(Me.txtMax)
        Me.PanelControl3.Controls.Add(Me.txtMin)
        Me.PanelControl3.Controls.Add(Me.txtCurr)
        Me.PanelControl3.Controls.Add(Me.txtUnAlloc)
        Me.PanelControl3.Controls.Add(Me.txtOnOrd)
        Me.PanelControl3.Controls.Add(Me.txtAlloc)
        Me.PanelControl3.Controls.Add(Me.btnCheckLoc)
        Me.PanelControl3.Controls.Add(Me.chkboxShowLocsForItem)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl3.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(231, 238)
        Me.PanelControl3.TabIndex = 32
        '
        'chkboxFromLocToLoc
        '
        Me.chkboxFromLocToLoc.Location = New System.Drawing.Point(6, 54)
        Me.chkboxFromLocToLoc.Name = "chkboxFromLocToLoc"
        Me.chkboxFromLocToLoc.Properties.Caption = "Move Item From Location to Location"
        Me.chkboxFromLocToLoc.Size = New System.Drawing.Size(206, 19)
        Me.chkboxFromLocToLoc.TabIndex = 46
        '
        'lblLvlID
        '
        Me.lblLvlID.Location = New System.Drawing.Point(186, 9)
        Me.lblLvlID.Name = "lblLvlID"
        Me.lblLvlID.Size = New System.Drawing.Size(37, 13)
        Me.lblLvlID.TabIndex = 45
        Me.lblLvlID.Text = "lblLVLID"
        Me.lblLvlID.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(111, 213)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl9.TabIndex = 44
        Me.LabelControl9.Text = "UnAllocated"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(124, 187)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl8.TabIndex = 43
        Me.LabelControl8.Text = "On Order"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(124, 161)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.TabIndex = 42
        Me.LabelControl7.Text = "Allocated"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(6, 213)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl6.TabIndex = 41
        Me.LabelControl6.Text = "Current"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(28, 187)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl5.TabIndex = 40
        Me.LabelControl5.Text = "Min"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(28, 161)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl4.TabIndex = 39
        Me.LabelControl4.Text = "Max"
        '
        'txtMax
        '
        Me.txtMax.Location = New System.Drawing.Point(50, 158)
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Properties.ReadOnly = True
        Me.txtMax.Size = New System.Drawing.Size(50, 20)
        Me.txtMax.TabIndex = 38
        '
        'txtMin
        '
        Me.txtMin.Location = New System.Drawing.Point(50, 184)
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Properties.ReadOnly = True
        Me.txtMin.Size = New System.Drawing.Size(50, 20)
        Me.txtMin.TabIndex = 37
        '
        'txtCurr
        '
        Me.txtCurr.Location = New System.Drawing.Point(50, 210)
        Me.txtCurr.Name = "txtCurr"
        Me.txtCurr.Properties.ReadOnly = True
        Me.txtCurr.Size = New System.Drawing.Size(50, 20)
        Me.txtCurr.TabIndex = 36
        '
        'txtUnAlloc
        '
        Me.txtUnAlloc.EditValue = ""
        Me.txtUnAlloc.Location = New System.Drawing.Point(175, 210)
        Me.txtUnAlloc.Name = "txtUnAlloc"
        Me.txtUnAlloc.Properties.ReadOnly = True
        Me.txtUnAlloc.Size = New System.Drawing.Size(50, 20)
        Me.txtUnAlloc.TabIndex = 35
        '
        'txtOnOrd
        '
        Me.txtOnOrd.Location = New System.Drawing.Point(175, 184)
        Me.txtOnOrd.Name = "txtOnOrd"
        Me.txtOnOrd.Properties.ReadOnly = True
        Me.txtOnOrd.Size = New System.Drawing.Size(50, 20)
        Me.txtOnOrd.TabIndex = 34
        '
        'txtAlloc
        '
        Me.txtAlloc.Location = New System.Drawing.Point(175, 158)
        Me.txtAlloc.Name = "txtAlloc"
        Me.txtAlloc.Properties.ReadOnly = True
        Me.txtAlloc.Size = New System.Drawing.Size(50, 20)
        Me.txtAlloc.TabIndex = 33
        '
        'btnCheckLoc
        '
        Me.btnCheckLoc.Location = New System.Drawing.Point(8, 115)
        Me.btnCheckLoc.Name = "btnCheckLoc"
        Me.btnCheckLoc.Size = New System.Drawing.Size(217, 26)
        Me.btnCheckLoc.TabIndex = 32
        Me.btnCheckLoc.Text = "Check Location Contents"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gcAllLocs)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pUpdate)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(868, 520)
        Me.SplitContainerControl1.SplitterPosition = 266
        Me.SplitContainerControl1.TabIndex = 37
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gcAllLocs
        '
        Me.gcAllLocs.Controls.Add(Me.gcAllLocations)
        Me.gcAllLocs.Controls.Add(Me.PanelControl4)
        Me.gcAllLocs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcAllLocs.Location = New System.Drawing.Point(0, 301)
        Me.gcAllLocs.Name = "gcAllLocs"
        Me.gcAllLocs.Size = New System.Drawing.Size(596, 219)
        Me.gcAllLocs.TabIndex = 37
        Me.gcAllLocs.Text = "Move Item into Location"
        Me.gcAllLocs.Visible = False
        '
        'frmStockBookInOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmStockBookInOut"
        Me.ShowInTaskbar = False
        CType(Me.txtCodeSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgRangeCol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcAllLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAllLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcRangeCol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvRangeCol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxShowLocsForItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxFuzzy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.chkboxShowLocsForItem1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQtyMove.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pUpdate.ResumeLayout(False)
        Me.pUpdate.PerformLayout()
        CType(Me.txtTemp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.chkboxFromLocToLoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnAlloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOnOrd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlloc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcAllLocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcAllLocs.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtCodeSearch As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents gcResults As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvResults As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents rgRangeCol As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtQty As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcAllLocations As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvAllLocations As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcLocations As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLocations As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcRangeCol As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvRangeCol As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents chkboxShowLocsForItem As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxFuzzy As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnMoveItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxShowLocsForItem1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtQtyMove As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents pUpdate As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCheckLoc1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCheckLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTemp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMin As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCurr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUnAlloc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOnOrd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAlloc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblLvlID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkboxFromLocToLoc As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gcAllLocs As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnUpdateCurr As DevExpress.XtraEditors.SimpleButton
End Class
