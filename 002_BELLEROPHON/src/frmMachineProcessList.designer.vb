Partial Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.GCorders = New DevExpress.XtraGrid.GridControl
        Me.GVorders = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeselectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InvertSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CountUnitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cbkbb = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbtype = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbweeks = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbday = New DevExpress.XtraEditors.ComboBoxEdit
        Me.planForSawDropDown = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbmattype = New DevExpress.XtraEditors.ComboBoxEdit
        Me.SawToSendDropDown = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btwcback = New DevExpress.XtraEditors.SimpleButton
        Me.btwcfwd = New DevExpress.XtraEditors.SimpleButton
        Me.tbweek = New DevExpress.XtraEditors.TextEdit
        Me.tbmon1perc = New DevExpress.XtraEditors.TextEdit
        Me.tbGT1 = New DevExpress.XtraEditors.TextEdit
        Me.tbmon1 = New DevExpress.XtraEditors.LabelControl
        Me.cbi1 = New DevExpress.XtraEditors.CheckEdit
        Me.cbi2 = New DevExpress.XtraEditors.CheckEdit
        Me.tbmon2 = New DevExpress.XtraEditors.LabelControl
        Me.tbGT2 = New DevExpress.XtraEditors.TextEdit
        Me.tbmon2perc = New DevExpress.XtraEditors.TextEdit
        Me.cbi3 = New DevExpress.XtraEditors.CheckEdit
        Me.tbmon3 = New DevExpress.XtraEditors.LabelControl
        Me.tbGT3 = New DevExpress.XtraEditors.TextEdit
        Me.tbmon3perc = New DevExpress.XtraEditors.TextEdit
        Me.cbi4 = New DevExpress.XtraEditors.CheckEdit
        Me.tbmon4 = New DevExpress.XtraEditors.LabelControl
        Me.tbGT4 = New DevExpress.XtraEditors.TextEdit
        Me.tbmon4perc = New DevExpress.XtraEditors.TextEdit
        Me.tbGT5 = New DevExpress.XtraEditors.TextEdit
        Me.tbmon5perc = New DevExpress.XtraEditors.TextEdit
        Me.btrefresh = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.tbcv4 = New DevExpress.XtraEditors.TextEdit
        Me.tbcv3 = New DevExpress.XtraEditors.TextEdit
        Me.tbcv2 = New DevExpress.XtraEditors.TextEdit
        Me.tbcv1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.tbsendtosaw = New DevExpress.XtraEditors.SimpleButton
        Me.btsendmissing = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.cbhold = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.tbcv6 = New DevExpress.XtraEditors.TextEdit
        Me.tbcv5 = New DevExpress.XtraEditors.TextEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.cbmatsys = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lvTemp = New System.Windows.Forms.ListView
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader25 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.btnExplodeOrders = New DevExpress.XtraEditors.SimpleButton
        Me.pb1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GCmatList = New DevExpress.XtraGrid.GridControl
        Me.GVmatList = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GCbatchOrders = New DevExpress.XtraGrid.GridControl
        Me.GVbatchOrders = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.tbremove = New DevExpress.XtraEditors.TextEdit
        Me.btremove = New DevExpress.XtraEditors.SimpleButton
        Me.RemChecked = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.GCcutlist = New DevExpress.XtraGrid.GridControl
        Me.GVcutlist = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.label24 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.btchkedtobin = New DevExpress.XtraEditors.SimpleButton
        Me.cbbatchall = New DevExpress.XtraEditors.CheckEdit
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage
        Me.GCmissing = New DevExpress.XtraGrid.GridControl
        Me.GVmissing = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.btnDelMiss = New DevExpress.XtraEditors.SimpleButton
        Me.tbmon6 = New DevExpress.XtraEditors.LabelControl
        Me.tbmon5 = New DevExpress.XtraEditors.LabelControl
        Me.tbTotalListSize = New DevExpress.XtraEditors.TextEdit
        Me.tbplantot = New DevExpress.XtraEditors.TextEdit
        Me.tbGT6 = New DevExpress.XtraEditors.TextEdit
        Me.tbmon6perc = New DevExpress.XtraEditors.TextEdit
        Me.cbi6 = New DevExpress.XtraEditors.CheckEdit
        Me.cbi5 = New DevExpress.XtraEditors.CheckEdit
        Me.Groupcombo2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.HiddenGroupDefault = New DevExpress.XtraEditors.ListBoxControl
        Me.HiddenGroupIDlist = New DevExpress.XtraEditors.ListBoxControl
        Me.Hiddentypelist = New DevExpress.XtraEditors.ListBoxControl
        Me.hiddenSawToSendList = New DevExpress.XtraEditors.ListBoxControl
        Me.HiddenPlanForSawList = New DevExpress.XtraEditors.ListBoxControl
        Me.cbkbb2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.testlbl = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.pExtraCols = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.lblDefWeeks = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.GCorders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVorders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.cbkbb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbtype.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbweeks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.planForSawDropDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbmattype.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SawToSendDropDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbweek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbmon1perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbGT1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbi1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbi2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbGT2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbmon2perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbi3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbGT3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbmon3perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbi4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbGT4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbmon4perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbGT5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbmon5perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbcv4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbcv3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbcv2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbcv1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbhold.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbcv6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbcv5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.cbmatsys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.pb1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GCmatList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVmatList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GCbatchOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVbatchOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.tbremove.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GCcutlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVcutlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.cbbatchall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.GCmissing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVmissing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.tbTotalListSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbplantot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbGT6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbmon6perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbi6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbi5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Groupcombo2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hiddentypelist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenSawToSendList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenPlanForSawList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbkbb2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.pExtraCols, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(3, 56)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Batch type"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(3, 82)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Type of order"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(3, 110)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(105, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Weeks to pull forward"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(3, 186)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Material type"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(3, 160)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Plan for machine"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(3, 134)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl6.TabIndex = 3
        Me.LabelControl6.Text = "Plan for day"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl7.TabIndex = 6
        Me.LabelControl7.Text = "Week Commencing"
        '
        'GCorders
        '
        Me.GCorders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCorders.Location = New System.Drawing.Point(0, 0)
        Me.GCorders.MainView = Me.GVorders
        Me.GCorders.Name = "GCorders"
        Me.GCorders.Size = New System.Drawing.Size(661, 549)
        Me.GCorders.TabIndex = 7
        Me.GCorders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVorders})
        '
        'GVorders
        '
        Me.GVorders.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GVorders.Appearance.Empty.Options.UseBackColor = True
        Me.GVorders.Appearance.Row.Options.UseTextOptions = True
        Me.GVorders.Appearance.Row.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GVorders.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GVorders.GridControl = Me.GCorders
        Me.GVorders.Name = "GVorders"
        Me.GVorders.OptionsBehavior.Editable = False
        Me.GVorders.OptionsCustomization.AllowColumnMoving = False
        Me.GVorders.OptionsCustomization.AllowFilter = False
        Me.GVorders.OptionsCustomization.AllowGroup = False
        Me.GVorders.OptionsCustomization.AllowRowSizing = True
        Me.GVorders.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GVorders.OptionsFilter.AllowFilterEditor = False
        Me.GVorders.OptionsFilter.AllowMRUFilterList = False
        Me.GVorders.OptionsMenu.EnableColumnMenu = False
        Me.GVorders.OptionsMenu.EnableFooterMenu = False
        Me.GVorders.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVorders.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVorders.OptionsSelection.MultiSelect = True
        Me.GVorders.OptionsView.ColumnAutoWidth = False
        Me.GVorders.OptionsView.ShowGroupPanel = False
        Me.GVorders.OptionsView.ShowIndicator = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.DeselectAllToolStripMenuItem, Me.InvertSelectionToolStripMenuItem, Me.CountUnitsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(156, 92)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'DeselectAllToolStripMenuItem
        '
        Me.DeselectAllToolStripMenuItem.Name = "DeselectAllToolStripMenuItem"
        Me.DeselectAllToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DeselectAllToolStripMenuItem.Text = "Deselect All"
        '
        'InvertSelectionToolStripMenuItem
        '
        Me.InvertSelectionToolStripMenuItem.Name = "InvertSelectionToolStripMenuItem"
        Me.InvertSelectionToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.InvertSelectionToolStripMenuItem.Text = "Invert Selection"
        '
        'CountUnitsToolStripMenuItem
        '
        Me.CountUnitsToolStripMenuItem.Name = "CountUnitsToolStripMenuItem"
        Me.CountUnitsToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.CountUnitsToolStripMenuItem.Text = "Count Units"
        '
        'cbkbb
        '
        Me.cbkbb.Location = New System.Drawing.Point(119, 55)
        Me.cbkbb.Name = "cbkbb"
        Me.cbkbb.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.cbkbb.Properties.Appearance.Options.UseBackColor = True
        Me.cbkbb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbkbb.Properties.Items.AddRange(New Object() {"Normal", "Service"})
        Me.cbkbb.Size = New System.Drawing.Size(171, 20)
        Me.cbkbb.TabIndex = 8
        '
        'cbtype
        '
        Me.cbtype.Location = New System.Drawing.Point(119, 81)
        Me.cbtype.Name = "cbtype"
        Me.cbtype.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.cbtype.Properties.Appearance.Options.UseBackColor = True
        Me.cbtype.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbtype.Properties.Items.AddRange(New Object() {"Normal", "Service"})
        Me.cbtype.Size = New System.Drawing.Size(171, 20)
        Me.cbtype.TabIndex = 9
        '
        'cbweeks
        '
        Me.cbweeks.EditValue = "0"
        Me.cbweeks.Location = New System.Drawing.Point(155, 107)
        Me.cbweeks.Name = "cbweeks"
        Me.cbweeks.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.cbweeks.Properties.Appearance.Options.UseBackColor = True
        Me.cbweeks.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbweeks.Properties.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50"})
        Me.cbweeks.Size = New System.Drawing.Size(135, 20)
        Me.cbweeks.TabIndex = 10
        '
        'cbday
        '
        Me.cbday.Location = New System.Drawing.Point(118, 133)
        Me.cbday.Name = "cbday"
        Me.cbday.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.cbday.Properties.Appearance.Options.UseBackColor = True
        Me.cbday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbday.Properties.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"})
        Me.cbday.Size = New System.Drawing.Size(172, 20)
        Me.cbday.TabIndex = 11
        '
        'planForSawDropDown
        '
        Me.planForSawDropDown.Location = New System.Drawing.Point(118, 159)
        Me.planForSawDropDown.Name = "planForSawDropDown"
        Me.planForSawDropDown.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.planForSawDropDown.Properties.Appearance.Options.UseBackColor = True
        Me.planForSawDropDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.planForSawDropDown.Size = New System.Drawing.Size(172, 20)
        Me.planForSawDropDown.TabIndex = 12
        '
        'cbmattype
        '
        Me.cbmattype.Location = New System.Drawing.Point(118, 185)
        Me.cbmattype.Name = "cbmattype"
        Me.cbmattype.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.cbmattype.Properties.Appearance.Options.UseBackColor = True
        Me.cbmattype.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbmattype.Size = New System.Drawing.Size(172, 20)
        Me.cbmattype.TabIndex = 13
        '
        'SawToSendDropDown
        '
        Me.SawToSendDropDown.Location = New System.Drawing.Point(118, 211)
        Me.SawToSendDropDown.Name = "SawToSendDropDown"
        Me.SawToSendDropDown.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.SawToSendDropDown.Properties.Appearance.Options.UseBackColor = True
        Me.SawToSendDropDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SawToSendDropDown.Size = New System.Drawing.Size(172, 20)
        Me.SawToSendDropDown.TabIndex = 14
        '
        'btwcback
        '
        Me.btwcback.Location = New System.Drawing.Point(118, 4)
        Me.btwcback.Name = "btwcback"
        Me.btwcback.Size = New System.Drawing.Size(30, 21)
        Me.btwcback.TabIndex = 15
        Me.btwcback.Text = "<"
        '
        'btwcfwd
        '
        Me.btwcfwd.Location = New System.Drawing.Point(260, 4)
        Me.btwcfwd.Name = "btwcfwd"
        Me.btwcfwd.Size = New System.Drawing.Size(31, 21)
        Me.btwcfwd.TabIndex = 16
        Me.btwcfwd.Text = ">"
        '
        'tbweek
        '
        Me.tbweek.EditValue = "0"
        Me.tbweek.Location = New System.Drawing.Point(154, 5)
        Me.tbweek.Name = "tbweek"
        Me.tbweek.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.tbweek.Properties.Appearance.Options.UseBackColor = True
        Me.tbweek.Properties.Appearance.Options.UseTextOptions = True
        Me.tbweek.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbweek.Size = New System.Drawing.Size(101, 20)
        Me.tbweek.TabIndex = 17
        '
        'tbmon1perc
        '
        Me.tbmon1perc.EditValue = "0"
        Me.tbmon1perc.Location = New System.Drawing.Point(109, 18)
        Me.tbmon1perc.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbmon1perc.Name = "tbmon1perc"
        Me.tbmon1perc.Properties.ReadOnly = True
        Me.tbmon1perc.Size = New System.Drawing.Size(41, 20)
        Me.tbmon1perc.TabIndex = 18
        '
        'tbGT1
        '
        Me.tbGT1.EditValue = "0"
        Me.tbGT1.Location = New System.Drawing.Point(154, 19)
        Me.tbGT1.Name = "tbGT1"
        Me.tbGT1.Size = New System.Drawing.Size(41, 20)
        Me.tbGT1.TabIndex = 19
        '
        'tbmon1
        '
        Me.tbmon1.Appearance.BackColor = System.Drawing.Color.Black
        Me.tbmon1.Appearance.ForeColor = System.Drawing.Color.White
        Me.tbmon1.Appearance.Options.UseBackColor = True
        Me.tbmon1.Appearance.Options.UseForeColor = True
        Me.tbmon1.Appearance.Options.UseTextOptions = True
        Me.tbmon1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbmon1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.tbmon1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tbmon1.Location = New System.Drawing.Point(3, 17)
        Me.tbmon1.LookAndFeel.SkinName = "Money Twins"
        Me.tbmon1.Name = "tbmon1"
        Me.tbmon1.Size = New System.Drawing.Size(100, 20)
        Me.tbmon1.TabIndex = 20
        Me.tbmon1.Text = "Empty"
        '
        'cbi1
        '
        Me.cbi1.Location = New System.Drawing.Point(240, 19)
        Me.cbi1.Name = "cbi1"
        Me.cbi1.Properties.Caption = "Use"
        Me.cbi1.Size = New System.Drawing.Size(51, 18)
        Me.cbi1.TabIndex = 21
        '
        'cbi2
        '
        Me.cbi2.Location = New System.Drawing.Point(240, 45)
        Me.cbi2.Name = "cbi2"
        Me.cbi2.Properties.Caption = "Use"
        Me.cbi2.Size = New System.Drawing.Size(51, 18)
        Me.cbi2.TabIndex = 25
        '
        'tbmon2
        '
        Me.tbmon2.Appearance.BackColor = System.Drawing.Color.Black
        Me.tbmon2.Appearance.ForeColor = System.Drawing.Color.White
        Me.tbmon2.Appearance.Options.UseBackColor = True
        Me.tbmon2.Appearance.Options.UseForeColor = True
        Me.tbmon2.Appearance.Options.UseTextOptions = True
        Me.tbmon2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbmon2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.tbmon2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tbmon2.Location = New System.Drawing.Point(3, 43)
        Me.tbmon2.LookAndFeel.SkinName = "Money Twins"
        Me.tbmon2.Name = "tbmon2"
        Me.tbmon2.Size = New System.Drawing.Size(100, 20)
        Me.tbmon2.TabIndex = 24
        Me.tbmon2.Text = "Empty"
        '
        'tbGT2
        '
        Me.tbGT2.EditValue = "0"
        Me.tbGT2.Location = New System.Drawing.Point(154, 45)
        Me.tbGT2.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbGT2.Name = "tbGT2"
        Me.tbGT2.Size = New System.Drawing.Size(41, 20)
        Me.tbGT2.TabIndex = 23
        '
        'tbmon2perc
        '
        Me.tbmon2perc.EditValue = "0"
        Me.tbmon2perc.Location = New System.Drawing.Point(109, 44)
        Me.tbmon2perc.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbmon2perc.Name = "tbmon2perc"
        Me.tbmon2perc.Properties.ReadOnly = True
        Me.tbmon2perc.Size = New System.Drawing.Size(41, 20)
        Me.tbmon2perc.TabIndex = 22
        '
        'cbi3
        '
        Me.cbi3.Location = New System.Drawing.Point(240, 71)
        Me.cbi3.Name = "cbi3"
        Me.cbi3.Properties.Caption = "Use"
        Me.cbi3.Size = New System.Drawing.Size(51, 18)
        Me.cbi3.TabIndex = 29
        '
        'tbmon3
        '
        Me.tbmon3.Appearance.BackColor = System.Drawing.Color.Black
        Me.tbmon3.Appearance.ForeColor = System.Drawing.Color.White
        Me.tbmon3.Appearance.Options.UseBackColor = True
        Me.tbmon3.Appearance.Options.UseForeColor = True
        Me.tbmon3.Appearance.Options.UseTextOptions = True
        Me.tbmon3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbmon3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.tbmon3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tbmon3.Location = New System.Drawing.Point(3, 69)
        Me.tbmon3.LookAndFeel.SkinName = "Money Twins"
        Me.tbmon3.Name = "tbmon3"
        Me.tbmon3.Size = New System.Drawing.Size(100, 20)
        Me.tbmon3.TabIndex = 28
        Me.tbmon3.Text = "Empty"
        '
        'tbGT3
        '
        Me.tbGT3.EditValue = "0"
        Me.tbGT3.Location = New System.Drawing.Point(154, 71)
        Me.tbGT3.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbGT3.Name = "tbGT3"
        Me.tbGT3.Size = New System.Drawing.Size(41, 20)
        Me.tbGT3.TabIndex = 27
        '
        'tbmon3perc
        '
        Me.tbmon3perc.EditValue = "0"
        Me.tbmon3perc.Location = New System.Drawing.Point(109, 70)
        Me.tbmon3perc.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbmon3perc.Name = "tbmon3perc"
        Me.tbmon3perc.Properties.ReadOnly = True
        Me.tbmon3perc.Size = New System.Drawing.Size(41, 20)
        Me.tbmon3perc.TabIndex = 26
        '
        'cbi4
        '
        Me.cbi4.Location = New System.Drawing.Point(240, 97)
        Me.cbi4.Name = "cbi4"
        Me.cbi4.Properties.Caption = "Use"
        Me.cbi4.Size = New System.Drawing.Size(51, 18)
        Me.cbi4.TabIndex = 33
        '
        'tbmon4
        '
        Me.tbmon4.Appearance.BackColor = System.Drawing.Color.Black
        Me.tbmon4.Appearance.ForeColor = System.Drawing.Color.White
        Me.tbmon4.Appearance.Options.UseBackColor = True
        Me.tbmon4.Appearance.Options.UseForeColor = True
        Me.tbmon4.Appearance.Options.UseTextOptions = True
        Me.tbmon4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbmon4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.tbmon4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tbmon4.Location = New System.Drawing.Point(3, 95)
        Me.tbmon4.LookAndFeel.SkinName = "Money Twins"
        Me.tbmon4.Name = "tbmon4"
        Me.tbmon4.Size = New System.Drawing.Size(100, 20)
        Me.tbmon4.TabIndex = 32
        Me.tbmon4.Text = "Empty"
        '
        'tbGT4
        '
        Me.tbGT4.EditValue = "0"
        Me.tbGT4.Location = New System.Drawing.Point(154, 97)
        Me.tbGT4.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbGT4.Name = "tbGT4"
        Me.tbGT4.Size = New System.Drawing.Size(41, 20)
        Me.tbGT4.TabIndex = 31
        '
        'tbmon4perc
        '
        Me.tbmon4perc.EditValue = "0"
        Me.tbmon4perc.Location = New System.Drawing.Point(110, 97)
        Me.tbmon4perc.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbmon4perc.Name = "tbmon4perc"
        Me.tbmon4perc.Properties.ReadOnly = True
        Me.tbmon4perc.Size = New System.Drawing.Size(41, 20)
        Me.tbmon4perc.TabIndex = 30
        '
        'tbGT5
        '
        Me.tbGT5.EditValue = "0"
        Me.tbGT5.Location = New System.Drawing.Point(154, 123)
        Me.tbGT5.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbGT5.Name = "tbGT5"
        Me.tbGT5.Size = New System.Drawing.Size(41, 20)
        Me.tbGT5.TabIndex = 35
        '
        'tbmon5perc
        '
        Me.tbmon5perc.EditValue = "0"
        Me.tbmon5perc.Location = New System.Drawing.Point(110, 123)
        Me.tbmon5perc.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbmon5perc.Name = "tbmon5perc"
        Me.tbmon5perc.Properties.ReadOnly = True
        Me.tbmon5perc.Size = New System.Drawing.Size(40, 20)
        Me.tbmon5perc.TabIndex = 34
        '
        'btrefresh
        '
        Me.btrefresh.Location = New System.Drawing.Point(118, 272)
        Me.btrefresh.Name = "btrefresh"
        Me.btrefresh.Size = New System.Drawing.Size(172, 25)
        Me.btrefresh.TabIndex = 36
        Me.btrefresh.Text = "Refresh"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(70, 9)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl12.TabIndex = 37
        Me.LabelControl12.Text = "Totals:"
        '
        'tbcv4
        '
        Me.tbcv4.Location = New System.Drawing.Point(201, 98)
        Me.tbcv4.Name = "tbcv4"
        Me.tbcv4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcv4.Properties.Appearance.Options.UseFont = True
        Me.tbcv4.Size = New System.Drawing.Size(36, 17)
        Me.tbcv4.TabIndex = 44
        '
        'tbcv3
        '
        Me.tbcv3.Location = New System.Drawing.Point(201, 71)
        Me.tbcv3.Name = "tbcv3"
        Me.tbcv3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcv3.Properties.Appearance.Options.UseFont = True
        Me.tbcv3.Size = New System.Drawing.Size(36, 17)
        Me.tbcv3.TabIndex = 42
        '
        'tbcv2
        '
        Me.tbcv2.Location = New System.Drawing.Point(201, 45)
        Me.tbcv2.Name = "tbcv2"
        Me.tbcv2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcv2.Properties.Appearance.Options.UseFont = True
        Me.tbcv2.Size = New System.Drawing.Size(36, 17)
        Me.tbcv2.TabIndex = 40
        '
        'tbcv1
        '
        Me.tbcv1.Location = New System.Drawing.Point(201, 19)
        Me.tbcv1.Name = "tbcv1"
        Me.tbcv1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcv1.Properties.Appearance.Options.UseFont = True
        Me.tbcv1.Size = New System.Drawing.Size(36, 17)
        Me.tbcv1.TabIndex = 38
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(2, 212)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl17.TabIndex = 46
        Me.LabelControl17.Text = "Machine to send to"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(211, 3)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl18.TabIndex = 47
        Me.LabelControl18.Text = "m2"
        '
        'tbsendtosaw
        '
        Me.tbsendtosaw.Location = New System.Drawing.Point(118, 235)
        Me.tbsendtosaw.Name = "tbsendtosaw"
        Me.tbsendtosaw.Size = New System.Drawing.Size(172, 31)
        Me.tbsendtosaw.TabIndex = 51
        Me.tbsendtosaw.Text = "Send to machine"
        '
        'btsendmissing
        '
        Me.btsendmissing.Dock = System.Windows.Forms.DockStyle.Top
        Me.btsendmissing.Location = New System.Drawing.Point(0, 0)
        Me.btsendmissing.Name = "btsendmissing"
        Me.btsendmissing.Size = New System.Drawing.Size(661, 26)
        Me.btsendmissing.TabIndex = 52
        Me.btsendmissing.Text = "Send Checked Missing Parts to Selected Machine"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(5, 262)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(101, 23)
        Me.SimpleButton7.TabIndex = 54
        Me.SimpleButton7.Text = "Optimiser"
        Me.SimpleButton7.Visible = False
        '
        'cbhold
        '
        Me.cbhold.Location = New System.Drawing.Point(5, 237)
        Me.cbhold.Name = "cbhold"
        Me.cbhold.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.cbhold.Properties.Appearance.Options.UseForeColor = True
        Me.cbhold.Properties.Caption = "Hold refresh"
        Me.cbhold.Size = New System.Drawing.Size(95, 18)
        Me.cbhold.TabIndex = 55
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(10, 3)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl22.TabIndex = 56
        Me.LabelControl22.Text = "Colour From Plan"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(154, 4)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl23.TabIndex = 57
        Me.LabelControl23.Text = "Actual"
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(110, 3)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl24.TabIndex = 58
        Me.LabelControl24.Text = "Planned"
        '
        'tbcv6
        '
        Me.tbcv6.Location = New System.Drawing.Point(201, 149)
        Me.tbcv6.Name = "tbcv6"
        Me.tbcv6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcv6.Properties.Appearance.Options.UseFont = True
        Me.tbcv6.Size = New System.Drawing.Size(36, 17)
        Me.tbcv6.TabIndex = 61
        '
        'tbcv5
        '
        Me.tbcv5.Location = New System.Drawing.Point(201, 123)
        Me.tbcv5.Name = "tbcv5"
        Me.tbcv5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcv5.Properties.Appearance.Options.UseFont = True
        Me.tbcv5.Size = New System.Drawing.Size(36, 17)
        Me.tbcv5.TabIndex = 59
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.XtraTabControl1.Appearance.Options.UseBackColor = True
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(300, 19)
        Me.XtraTabControl1.LookAndFeel.SkinName = "Money Twins"
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(670, 621)
        Me.XtraTabControl1.TabIndex = 65
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.ListView1)
        Me.XtraTabPage1.Controls.Add(Me.cbmatsys)
        Me.XtraTabPage1.Controls.Add(Me.lvTemp)
        Me.XtraTabPage1.Controls.Add(Me.GCorders)
        Me.XtraTabPage1.Controls.Add(Me.PanelControl7)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(661, 591)
        Me.XtraTabPage1.Text = "Orders"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.MistyRose
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader11})
        Me.ListView1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(228, 125)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(253, 117)
        Me.ListView1.TabIndex = 489
        Me.ListView1.TabStop = False
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Colour"
        Me.ColumnHeader1.Width = 130
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Code"
        Me.ColumnHeader2.Width = 65
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Material"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "QTY"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "X"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Y"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Z"
        '
        'cbmatsys
        '
        Me.cbmatsys.Location = New System.Drawing.Point(135, 272)
        Me.cbmatsys.Name = "cbmatsys"
        Me.cbmatsys.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.cbmatsys.Properties.Appearance.Options.UseBackColor = True
        Me.cbmatsys.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbmatsys.Size = New System.Drawing.Size(17, 20)
        Me.cbmatsys.TabIndex = 484
        Me.cbmatsys.Visible = False
        '
        'lvTemp
        '
        Me.lvTemp.BackColor = System.Drawing.Color.MistyRose
        Me.lvTemp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvTemp.CheckBoxes = True
        Me.lvTemp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader22, Me.ColumnHeader23})
        Me.lvTemp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvTemp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lvTemp.FullRowSelect = True
        Me.lvTemp.GridLines = True
        Me.lvTemp.HideSelection = False
        Me.lvTemp.Location = New System.Drawing.Point(69, 125)
        Me.lvTemp.MultiSelect = False
        Me.lvTemp.Name = "lvTemp"
        Me.lvTemp.Size = New System.Drawing.Size(144, 124)
        Me.lvTemp.TabIndex = 520
        Me.lvTemp.TabStop = False
        Me.lvTemp.UseCompatibleStateImageBehavior = False
        Me.lvTemp.View = System.Windows.Forms.View.Details
        Me.lvTemp.Visible = False
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "PARTID"
        Me.ColumnHeader24.Width = 80
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "QTY"
        Me.ColumnHeader25.Width = 50
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "COLOURID"
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "ORDERID"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.btnExplodeOrders)
        Me.PanelControl7.Controls.Add(Me.pb1)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl7.Location = New System.Drawing.Point(0, 549)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(661, 42)
        Me.PanelControl7.TabIndex = 8
        '
        'btnExplodeOrders
        '
        Me.btnExplodeOrders.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnExplodeOrders.Location = New System.Drawing.Point(3, 3)
        Me.btnExplodeOrders.Name = "btnExplodeOrders"
        Me.btnExplodeOrders.Size = New System.Drawing.Size(655, 25)
        Me.btnExplodeOrders.TabIndex = 486
        Me.btnExplodeOrders.Text = "Explode Orders to manufactured BOM (checking for stock before reorder )"
        '
        'pb1
        '
        Me.pb1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pb1.Location = New System.Drawing.Point(3, 26)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(655, 13)
        Me.pb1.TabIndex = 485
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(661, 591)
        Me.XtraTabPage2.Text = "Material batches"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GCmatList)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GCbatchOrders)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(661, 591)
        Me.SplitContainerControl1.SplitterPosition = 325
        Me.SplitContainerControl1.TabIndex = 76
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GCmatList
        '
        Me.GCmatList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCmatList.Location = New System.Drawing.Point(0, 0)
        Me.GCmatList.MainView = Me.GVmatList
        Me.GCmatList.Name = "GCmatList"
        Me.GCmatList.Size = New System.Drawing.Size(661, 325)
        Me.GCmatList.TabIndex = 8
        Me.GCmatList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVmatList})
        '
        'GVmatList
        '
        Me.GVmatList.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GVmatList.Appearance.Empty.Options.UseBackColor = True
        Me.GVmatList.Appearance.Row.Options.UseTextOptions = True
        Me.GVmatList.Appearance.Row.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GVmatList.GridControl = Me.GCmatList
        Me.GVmatList.Name = "GVmatList"
        Me.GVmatList.OptionsBehavior.Editable = False
        Me.GVmatList.OptionsCustomization.AllowColumnMoving = False
        Me.GVmatList.OptionsCustomization.AllowFilter = False
        Me.GVmatList.OptionsCustomization.AllowGroup = False
        Me.GVmatList.OptionsCustomization.AllowRowSizing = True
        Me.GVmatList.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GVmatList.OptionsFilter.AllowFilterEditor = False
        Me.GVmatList.OptionsFilter.AllowMRUFilterList = False
        Me.GVmatList.OptionsMenu.EnableColumnMenu = False
        Me.GVmatList.OptionsMenu.EnableFooterMenu = False
        Me.GVmatList.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVmatList.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVmatList.OptionsView.ShowGroupPanel = False
        Me.GVmatList.OptionsView.ShowIndicator = False
        '
        'GCbatchOrders
        '
        Me.GCbatchOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCbatchOrders.Location = New System.Drawing.Point(0, 0)
        Me.GCbatchOrders.MainView = Me.GVbatchOrders
        Me.GCbatchOrders.Name = "GCbatchOrders"
        Me.GCbatchOrders.Size = New System.Drawing.Size(661, 210)
        Me.GCbatchOrders.TabIndex = 75
        Me.GCbatchOrders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVbatchOrders})
        '
        'GVbatchOrders
        '
        Me.GVbatchOrders.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GVbatchOrders.Appearance.Empty.Options.UseBackColor = True
        Me.GVbatchOrders.Appearance.Row.Options.UseTextOptions = True
        Me.GVbatchOrders.Appearance.Row.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GVbatchOrders.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GVbatchOrders.GridControl = Me.GCbatchOrders
        Me.GVbatchOrders.Name = "GVbatchOrders"
        Me.GVbatchOrders.OptionsCustomization.AllowColumnMoving = False
        Me.GVbatchOrders.OptionsCustomization.AllowFilter = False
        Me.GVbatchOrders.OptionsCustomization.AllowGroup = False
        Me.GVbatchOrders.OptionsCustomization.AllowRowSizing = True
        Me.GVbatchOrders.OptionsMenu.EnableColumnMenu = False
        Me.GVbatchOrders.OptionsMenu.EnableFooterMenu = False
        Me.GVbatchOrders.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVbatchOrders.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVbatchOrders.OptionsView.ShowGroupPanel = False
        Me.GVbatchOrders.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.tbremove)
        Me.PanelControl1.Controls.Add(Me.btremove)
        Me.PanelControl1.Controls.Add(Me.RemChecked)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 210)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(661, 50)
        Me.PanelControl1.TabIndex = 79
        '
        'tbremove
        '
        Me.tbremove.Location = New System.Drawing.Point(457, 3)
        Me.tbremove.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbremove.Name = "tbremove"
        Me.tbremove.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.tbremove.Properties.Appearance.Options.UseBackColor = True
        Me.tbremove.Size = New System.Drawing.Size(76, 20)
        Me.tbremove.TabIndex = 74
        Me.tbremove.Visible = False
        '
        'btremove
        '
        Me.btremove.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btremove.Location = New System.Drawing.Point(0, 0)
        Me.btremove.Name = "btremove"
        Me.btremove.Size = New System.Drawing.Size(661, 25)
        Me.btremove.TabIndex = 72
        Me.btremove.Text = "Remove Selected Order"
        '
        'RemChecked
        '
        Me.RemChecked.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RemChecked.Location = New System.Drawing.Point(0, 25)
        Me.RemChecked.Name = "RemChecked"
        Me.RemChecked.Size = New System.Drawing.Size(661, 25)
        Me.RemChecked.TabIndex = 77
        Me.RemChecked.Text = "Remove Checked Orders"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GCcutlist)
        Me.XtraTabPage3.Controls.Add(Me.label24)
        Me.XtraTabPage3.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(661, 591)
        Me.XtraTabPage3.Text = "Processing lists"
        '
        'GCcutlist
        '
        Me.GCcutlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCcutlist.Location = New System.Drawing.Point(0, 0)
        Me.GCcutlist.MainView = Me.GVcutlist
        Me.GCcutlist.Name = "GCcutlist"
        Me.GCcutlist.Size = New System.Drawing.Size(661, 528)
        Me.GCcutlist.TabIndex = 8
        Me.GCcutlist.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVcutlist})
        '
        'GVcutlist
        '
        Me.GVcutlist.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GVcutlist.Appearance.Empty.Options.UseBackColor = True
        Me.GVcutlist.Appearance.Row.Options.UseTextOptions = True
        Me.GVcutlist.Appearance.Row.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GVcutlist.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GVcutlist.GridControl = Me.GCcutlist
        Me.GVcutlist.Name = "GVcutlist"
        Me.GVcutlist.OptionsBehavior.Editable = False
        Me.GVcutlist.OptionsCustomization.AllowColumnMoving = False
        Me.GVcutlist.OptionsCustomization.AllowFilter = False
        Me.GVcutlist.OptionsCustomization.AllowGroup = False
        Me.GVcutlist.OptionsCustomization.AllowRowSizing = True
        Me.GVcutlist.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GVcutlist.OptionsFilter.AllowFilterEditor = False
        Me.GVcutlist.OptionsFilter.AllowMRUFilterList = False
        Me.GVcutlist.OptionsMenu.EnableColumnMenu = False
        Me.GVcutlist.OptionsMenu.EnableFooterMenu = False
        Me.GVcutlist.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVcutlist.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVcutlist.OptionsSelection.MultiSelect = True
        Me.GVcutlist.OptionsView.ShowGroupPanel = False
        Me.GVcutlist.OptionsView.ShowIndicator = False
        '
        'label24
        '
        Me.label24.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.label24.Location = New System.Drawing.Point(0, 528)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(90, 13)
        Me.label24.TabIndex = 9
        Me.label24.Text = "Total parts on list: "
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.btchkedtobin)
        Me.PanelControl2.Controls.Add(Me.cbbatchall)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 541)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(661, 50)
        Me.PanelControl2.TabIndex = 54
        '
        'btchkedtobin
        '
        Me.btchkedtobin.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btchkedtobin.Location = New System.Drawing.Point(3, 25)
        Me.btchkedtobin.Name = "btchkedtobin"
        Me.btchkedtobin.Size = New System.Drawing.Size(655, 22)
        Me.btchkedtobin.TabIndex = 54
        Me.btchkedtobin.Text = "Delete Selected Parts"
        '
        'cbbatchall
        '
        Me.cbbatchall.Location = New System.Drawing.Point(3, 5)
        Me.cbbatchall.Name = "cbbatchall"
        Me.cbbatchall.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.cbbatchall.Properties.Appearance.Options.UseForeColor = True
        Me.cbbatchall.Properties.Caption = "Batch all"
        Me.cbbatchall.Size = New System.Drawing.Size(76, 18)
        Me.cbbatchall.TabIndex = 22
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GCmissing)
        Me.XtraTabPage4.Controls.Add(Me.PanelControl3)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(661, 591)
        Me.XtraTabPage4.Text = "Missing parts list"
        '
        'GCmissing
        '
        Me.GCmissing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GCmissing.Location = New System.Drawing.Point(0, 0)
        Me.GCmissing.MainView = Me.GVmissing
        Me.GCmissing.Name = "GCmissing"
        Me.GCmissing.Size = New System.Drawing.Size(661, 538)
        Me.GCmissing.TabIndex = 8
        Me.GCmissing.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GVmissing})
        '
        'GVmissing
        '
        Me.GVmissing.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.GVmissing.Appearance.Empty.Options.UseBackColor = True
        Me.GVmissing.Appearance.Row.Options.UseTextOptions = True
        Me.GVmissing.Appearance.Row.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GVmissing.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GVmissing.GridControl = Me.GCmissing
        Me.GVmissing.Name = "GVmissing"
        Me.GVmissing.OptionsCustomization.AllowColumnMoving = False
        Me.GVmissing.OptionsCustomization.AllowFilter = False
        Me.GVmissing.OptionsCustomization.AllowGroup = False
        Me.GVmissing.OptionsCustomization.AllowRowSizing = True
        Me.GVmissing.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GVmissing.OptionsFilter.AllowFilterEditor = False
        Me.GVmissing.OptionsFilter.AllowMRUFilterList = False
        Me.GVmissing.OptionsMenu.EnableColumnMenu = False
        Me.GVmissing.OptionsMenu.EnableFooterMenu = False
        Me.GVmissing.OptionsMenu.EnableGroupPanelMenu = False
        Me.GVmissing.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GVmissing.OptionsView.ShowGroupPanel = False
        Me.GVmissing.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.btnDelMiss)
        Me.PanelControl3.Controls.Add(Me.btsendmissing)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 538)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(661, 53)
        Me.PanelControl3.TabIndex = 11
        '
        'btnDelMiss
        '
        Me.btnDelMiss.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDelMiss.Location = New System.Drawing.Point(0, 26)
        Me.btnDelMiss.Name = "btnDelMiss"
        Me.btnDelMiss.Size = New System.Drawing.Size(661, 26)
        Me.btnDelMiss.TabIndex = 53
        Me.btnDelMiss.Text = "Delete Checked Missing Parts"
        '
        'tbmon6
        '
        Me.tbmon6.Appearance.BackColor = System.Drawing.Color.Black
        Me.tbmon6.Appearance.ForeColor = System.Drawing.Color.White
        Me.tbmon6.Appearance.Options.UseBackColor = True
        Me.tbmon6.Appearance.Options.UseForeColor = True
        Me.tbmon6.Appearance.Options.UseTextOptions = True
        Me.tbmon6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbmon6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.tbmon6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tbmon6.Location = New System.Drawing.Point(3, 147)
        Me.tbmon6.LookAndFeel.SkinName = "Money Twins"
        Me.tbmon6.Name = "tbmon6"
        Me.tbmon6.Size = New System.Drawing.Size(100, 20)
        Me.tbmon6.TabIndex = 67
        Me.tbmon6.Text = "Empty"
        '
        'tbmon5
        '
        Me.tbmon5.Appearance.BackColor = System.Drawing.Color.Black
        Me.tbmon5.Appearance.ForeColor = System.Drawing.Color.White
        Me.tbmon5.Appearance.Options.UseBackColor = True
        Me.tbmon5.Appearance.Options.UseForeColor = True
        Me.tbmon5.Appearance.Options.UseTextOptions = True
        Me.tbmon5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbmon5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.tbmon5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.tbmon5.Location = New System.Drawing.Point(3, 121)
        Me.tbmon5.LookAndFeel.SkinName = "Money Twins"
        Me.tbmon5.Name = "tbmon5"
        Me.tbmon5.Size = New System.Drawing.Size(100, 20)
        Me.tbmon5.TabIndex = 66
        Me.tbmon5.Text = "Empty"
        '
        'tbTotalListSize
        '
        Me.tbTotalListSize.EditValue = "0"
        Me.tbTotalListSize.Location = New System.Drawing.Point(153, 6)
        Me.tbTotalListSize.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbTotalListSize.Name = "tbTotalListSize"
        Me.tbTotalListSize.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.tbTotalListSize.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTotalListSize.Properties.Appearance.Options.UseBackColor = True
        Me.tbTotalListSize.Properties.Appearance.Options.UseFont = True
        Me.tbTotalListSize.Size = New System.Drawing.Size(41, 20)
        Me.tbTotalListSize.TabIndex = 71
        '
        'tbplantot
        '
        Me.tbplantot.AllowDrop = True
        Me.tbplantot.EditValue = "0"
        Me.tbplantot.Location = New System.Drawing.Point(109, 6)
        Me.tbplantot.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbplantot.Name = "tbplantot"
        Me.tbplantot.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbplantot.Properties.Appearance.Options.UseFont = True
        Me.tbplantot.Size = New System.Drawing.Size(40, 20)
        Me.tbplantot.TabIndex = 70
        '
        'tbGT6
        '
        Me.tbGT6.EditValue = "0"
        Me.tbGT6.Location = New System.Drawing.Point(154, 149)
        Me.tbGT6.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbGT6.Name = "tbGT6"
        Me.tbGT6.Size = New System.Drawing.Size(41, 20)
        Me.tbGT6.TabIndex = 69
        '
        'tbmon6perc
        '
        Me.tbmon6perc.EditValue = "0"
        Me.tbmon6perc.Location = New System.Drawing.Point(110, 149)
        Me.tbmon6perc.MinimumSize = New System.Drawing.Size(0, 20)
        Me.tbmon6perc.Name = "tbmon6perc"
        Me.tbmon6perc.Properties.ReadOnly = True
        Me.tbmon6perc.Size = New System.Drawing.Size(41, 20)
        Me.tbmon6perc.TabIndex = 68
        '
        'cbi6
        '
        Me.cbi6.Location = New System.Drawing.Point(240, 149)
        Me.cbi6.Name = "cbi6"
        Me.cbi6.Properties.Caption = "Use"
        Me.cbi6.Size = New System.Drawing.Size(51, 18)
        Me.cbi6.TabIndex = 73
        '
        'cbi5
        '
        Me.cbi5.Location = New System.Drawing.Point(240, 123)
        Me.cbi5.Name = "cbi5"
        Me.cbi5.Properties.Caption = "Use"
        Me.cbi5.Size = New System.Drawing.Size(51, 18)
        Me.cbi5.TabIndex = 72
        '
        'Groupcombo2
        '
        Me.Groupcombo2.Location = New System.Drawing.Point(119, 29)
        Me.Groupcombo2.Name = "Groupcombo2"
        Me.Groupcombo2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.Groupcombo2.Properties.Appearance.Options.UseBackColor = True
        Me.Groupcombo2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Groupcombo2.Size = New System.Drawing.Size(171, 20)
        Me.Groupcombo2.TabIndex = 75
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(3, 30)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl34.TabIndex = 76
        Me.LabelControl34.Text = "Machine Group"
        '
        'HiddenGroupDefault
        '
        Me.HiddenGroupDefault.Location = New System.Drawing.Point(27, 286)
        Me.HiddenGroupDefault.Name = "HiddenGroupDefault"
        Me.HiddenGroupDefault.Size = New System.Drawing.Size(10, 10)
        Me.HiddenGroupDefault.TabIndex = 482
        Me.HiddenGroupDefault.Visible = False
        '
        'HiddenGroupIDlist
        '
        Me.HiddenGroupIDlist.Location = New System.Drawing.Point(74, 286)
        Me.HiddenGroupIDlist.Name = "HiddenGroupIDlist"
        Me.HiddenGroupIDlist.Size = New System.Drawing.Size(10, 10)
        Me.HiddenGroupIDlist.TabIndex = 481
        Me.HiddenGroupIDlist.Visible = False
        '
        'Hiddentypelist
        '
        Me.Hiddentypelist.Location = New System.Drawing.Point(42, 286)
        Me.Hiddentypelist.Name = "Hiddentypelist"
        Me.Hiddentypelist.Size = New System.Drawing.Size(10, 10)
        Me.Hiddentypelist.TabIndex = 480
        Me.Hiddentypelist.Visible = False
        '
        'hiddenSawToSendList
        '
        Me.hiddenSawToSendList.Location = New System.Drawing.Point(11, 286)
        Me.hiddenSawToSendList.Name = "hiddenSawToSendList"
        Me.hiddenSawToSendList.Size = New System.Drawing.Size(10, 10)
        Me.hiddenSawToSendList.TabIndex = 479
        Me.hiddenSawToSendList.Visible = False
        '
        'HiddenPlanForSawList
        '
        Me.HiddenPlanForSawList.Location = New System.Drawing.Point(58, 286)
        Me.HiddenPlanForSawList.Name = "HiddenPlanForSawList"
        Me.HiddenPlanForSawList.Size = New System.Drawing.Size(10, 10)
        Me.HiddenPlanForSawList.TabIndex = 478
        Me.HiddenPlanForSawList.Visible = False
        '
        'cbkbb2
        '
        Me.cbkbb2.Location = New System.Drawing.Point(89, 276)
        Me.cbkbb2.Name = "cbkbb2"
        Me.cbkbb2.Properties.Appearance.BackColor = System.Drawing.Color.Honeydew
        Me.cbkbb2.Properties.Appearance.Options.UseBackColor = True
        Me.cbkbb2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbkbb2.Size = New System.Drawing.Size(23, 20)
        Me.cbkbb2.TabIndex = 483
        Me.cbkbb2.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(34, 661)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(80, 29)
        Me.SimpleButton1.TabIndex = 522
        Me.SimpleButton1.Text = "Test"
        Me.SimpleButton1.Visible = False
        '
        'testlbl
        '
        Me.testlbl.Appearance.BackColor = System.Drawing.Color.Black
        Me.testlbl.Appearance.ForeColor = System.Drawing.Color.White
        Me.testlbl.Appearance.Options.UseBackColor = True
        Me.testlbl.Appearance.Options.UseForeColor = True
        Me.testlbl.Appearance.Options.UseTextOptions = True
        Me.testlbl.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.testlbl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.testlbl.Location = New System.Drawing.Point(120, 670)
        Me.testlbl.LookAndFeel.SkinName = "Money Twins"
        Me.testlbl.MinimumSize = New System.Drawing.Size(100, 20)
        Me.testlbl.Name = "testlbl"
        Me.testlbl.Size = New System.Drawing.Size(100, 20)
        Me.testlbl.TabIndex = 523
        Me.testlbl.Text = "Empty"
        Me.testlbl.Visible = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(120, 696)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(107, 29)
        Me.SimpleButton2.TabIndex = 524
        Me.SimpleButton2.Text = "change fore colour"
        Me.SimpleButton2.Visible = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl1.Controls.Add(Me.PanelControl4)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(300, 640)
        Me.GroupControl1.TabIndex = 525
        Me.GroupControl1.Text = "Process List Controls"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl8)
        Me.XtraScrollableControl1.Controls.Add(Me.pExtraCols)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl6)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 320)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(296, 318)
        Me.XtraScrollableControl1.TabIndex = 488
        '
        'PanelControl8
        '
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.tbTotalListSize)
        Me.PanelControl8.Controls.Add(Me.tbplantot)
        Me.PanelControl8.Controls.Add(Me.LabelControl12)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl8.Location = New System.Drawing.Point(0, 172)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(296, 32)
        Me.PanelControl8.TabIndex = 488
        '
        'pExtraCols
        '
        Me.pExtraCols.AllowDrop = True
        Me.pExtraCols.AutoSize = True
        Me.pExtraCols.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pExtraCols.Dock = System.Windows.Forms.DockStyle.Top
        Me.pExtraCols.Location = New System.Drawing.Point(0, 172)
        Me.pExtraCols.Name = "pExtraCols"
        Me.pExtraCols.Size = New System.Drawing.Size(296, 0)
        Me.pExtraCols.TabIndex = 486
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.cbi6)
        Me.PanelControl6.Controls.Add(Me.cbi5)
        Me.PanelControl6.Controls.Add(Me.tbGT6)
        Me.PanelControl6.Controls.Add(Me.tbmon6perc)
        Me.PanelControl6.Controls.Add(Me.tbmon6)
        Me.PanelControl6.Controls.Add(Me.tbmon5)
        Me.PanelControl6.Controls.Add(Me.tbcv6)
        Me.PanelControl6.Controls.Add(Me.tbcv5)
        Me.PanelControl6.Controls.Add(Me.LabelControl24)
        Me.PanelControl6.Controls.Add(Me.LabelControl23)
        Me.PanelControl6.Controls.Add(Me.LabelControl22)
        Me.PanelControl6.Controls.Add(Me.LabelControl18)
        Me.PanelControl6.Controls.Add(Me.tbcv4)
        Me.PanelControl6.Controls.Add(Me.tbcv3)
        Me.PanelControl6.Controls.Add(Me.tbcv2)
        Me.PanelControl6.Controls.Add(Me.tbcv1)
        Me.PanelControl6.Controls.Add(Me.tbGT5)
        Me.PanelControl6.Controls.Add(Me.tbmon5perc)
        Me.PanelControl6.Controls.Add(Me.cbi4)
        Me.PanelControl6.Controls.Add(Me.tbmon4)
        Me.PanelControl6.Controls.Add(Me.tbGT4)
        Me.PanelControl6.Controls.Add(Me.tbmon4perc)
        Me.PanelControl6.Controls.Add(Me.cbi3)
        Me.PanelControl6.Controls.Add(Me.tbmon3)
        Me.PanelControl6.Controls.Add(Me.tbGT3)
        Me.PanelControl6.Controls.Add(Me.tbmon3perc)
        Me.PanelControl6.Controls.Add(Me.cbi2)
        Me.PanelControl6.Controls.Add(Me.tbmon2)
        Me.PanelControl6.Controls.Add(Me.tbGT2)
        Me.PanelControl6.Controls.Add(Me.tbmon2perc)
        Me.PanelControl6.Controls.Add(Me.cbi1)
        Me.PanelControl6.Controls.Add(Me.tbmon1)
        Me.PanelControl6.Controls.Add(Me.tbGT1)
        Me.PanelControl6.Controls.Add(Me.tbmon1perc)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(296, 172)
        Me.PanelControl6.TabIndex = 487
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.LabelControl8)
        Me.PanelControl4.Controls.Add(Me.lblDefWeeks)
        Me.PanelControl4.Controls.Add(Me.cbkbb2)
        Me.PanelControl4.Controls.Add(Me.HiddenGroupDefault)
        Me.PanelControl4.Controls.Add(Me.HiddenGroupIDlist)
        Me.PanelControl4.Controls.Add(Me.Hiddentypelist)
        Me.PanelControl4.Controls.Add(Me.hiddenSawToSendList)
        Me.PanelControl4.Controls.Add(Me.HiddenPlanForSawList)
        Me.PanelControl4.Controls.Add(Me.LabelControl34)
        Me.PanelControl4.Controls.Add(Me.Groupcombo2)
        Me.PanelControl4.Controls.Add(Me.cbhold)
        Me.PanelControl4.Controls.Add(Me.SimpleButton7)
        Me.PanelControl4.Controls.Add(Me.tbsendtosaw)
        Me.PanelControl4.Controls.Add(Me.LabelControl17)
        Me.PanelControl4.Controls.Add(Me.btrefresh)
        Me.PanelControl4.Controls.Add(Me.tbweek)
        Me.PanelControl4.Controls.Add(Me.btwcfwd)
        Me.PanelControl4.Controls.Add(Me.btwcback)
        Me.PanelControl4.Controls.Add(Me.SawToSendDropDown)
        Me.PanelControl4.Controls.Add(Me.cbmattype)
        Me.PanelControl4.Controls.Add(Me.planForSawDropDown)
        Me.PanelControl4.Controls.Add(Me.cbday)
        Me.PanelControl4.Controls.Add(Me.cbweeks)
        Me.PanelControl4.Controls.Add(Me.cbtype)
        Me.PanelControl4.Controls.Add(Me.cbkbb)
        Me.PanelControl4.Controls.Add(Me.LabelControl7)
        Me.PanelControl4.Controls.Add(Me.LabelControl4)
        Me.PanelControl4.Controls.Add(Me.LabelControl5)
        Me.PanelControl4.Controls.Add(Me.LabelControl6)
        Me.PanelControl4.Controls.Add(Me.LabelControl3)
        Me.PanelControl4.Controls.Add(Me.LabelControl2)
        Me.PanelControl4.Controls.Add(Me.LabelControl1)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(296, 300)
        Me.PanelControl4.TabIndex = 487
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(138, 110)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(8, 13)
        Me.LabelControl8.TabIndex = 485
        Me.LabelControl8.Text = "+"
        '
        'lblDefWeeks
        '
        Me.lblDefWeeks.Location = New System.Drawing.Point(121, 110)
        Me.lblDefWeeks.Name = "lblDefWeeks"
        Me.lblDefWeeks.Size = New System.Drawing.Size(6, 13)
        Me.lblDefWeeks.TabIndex = 484
        Me.lblDefWeeks.Text = "0"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl9.Location = New System.Drawing.Point(300, 0)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(90, 19)
        Me.LabelControl9.TabIndex = 8
        Me.LabelControl9.Text = "Routes for "
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4})
        Me.BarManager1.MaxItemId = 4
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Select All"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "DeSelect All"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Invert Selection"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Count Selected Orders Units"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'frmMachineProcessList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(970, 640)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.testlbl)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmMachineProcessList"
        Me.Text = "frmMachineProcessList"
        CType(Me.GCorders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVorders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.cbkbb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbtype.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbweeks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.planForSawDropDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbmattype.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SawToSendDropDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbweek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbmon1perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbGT1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbi1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbi2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbGT2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbmon2perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbi3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbGT3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbmon3perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbi4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbGT4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbmon4perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbGT5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbmon5perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbcv4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbcv3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbcv2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbcv1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbhold.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbcv6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbcv5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.cbmatsys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.pb1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GCmatList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVmatList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GCbatchOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVbatchOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.tbremove.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage3.PerformLayout()
        CType(Me.GCcutlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVcutlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.cbbatchall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.GCmissing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVmissing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.tbTotalListSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbplantot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbGT6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbmon6perc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbi6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbi5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Groupcombo2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hiddentypelist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenSawToSendList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenPlanForSawList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbkbb2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.pExtraCols, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
