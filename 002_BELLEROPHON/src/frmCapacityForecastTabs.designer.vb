<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapacityForecastTabs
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
        Me.components = New System.ComponentModel.Container()
        Dim CalendarDetailsPrintStyle1 As DevExpress.XtraScheduler.Printing.CalendarDetailsPrintStyle
        Dim DailyPrintStyle1 As DevExpress.XtraScheduler.Printing.DailyPrintStyle
        Dim GrayScalePrintColorConverter1 As DevExpress.XtraScheduler.Printing.GrayScalePrintColorConverter
        Dim GrayScalePrintColorConverter2 As DevExpress.XtraScheduler.Printing.GrayScalePrintColorConverter
        Dim MemoPrintStyle1 As DevExpress.XtraScheduler.Printing.MemoPrintStyle
        Dim MonthlyPrintStyle1 As DevExpress.XtraScheduler.Printing.MonthlyPrintStyle
        Dim MonthlyPrintStyle2 As DevExpress.XtraScheduler.Printing.MonthlyPrintStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapacityForecastTabs))
        Dim TimeRuler1 As DevExpress.XtraScheduler.TimeRuler
        Dim TimeRuler2 As DevExpress.XtraScheduler.TimeRuler
        Dim TriFoldPrintStyle1 As DevExpress.XtraScheduler.Printing.TriFoldPrintStyle
        Dim WeeklyPrintStyle1 As DevExpress.XtraScheduler.Printing.WeeklyPrintStyle
        DailyPrintStyle1 = New DevExpress.XtraScheduler.Printing.DailyPrintStyle()
        WeeklyPrintStyle1 = New DevExpress.XtraScheduler.Printing.WeeklyPrintStyle()
        MonthlyPrintStyle1 = New DevExpress.XtraScheduler.Printing.MonthlyPrintStyle()
        GrayScalePrintColorConverter1 = New DevExpress.XtraScheduler.Printing.GrayScalePrintColorConverter()
        TriFoldPrintStyle1 = New DevExpress.XtraScheduler.Printing.TriFoldPrintStyle()
        CalendarDetailsPrintStyle1 = New DevExpress.XtraScheduler.Printing.CalendarDetailsPrintStyle()
        MemoPrintStyle1 = New DevExpress.XtraScheduler.Printing.MemoPrintStyle()
        MonthlyPrintStyle2 = New DevExpress.XtraScheduler.Printing.MonthlyPrintStyle()
        GrayScalePrintColorConverter2 = New DevExpress.XtraScheduler.Printing.GrayScalePrintColorConverter()
        TimeRuler1 = New DevExpress.XtraScheduler.TimeRuler()
        TimeRuler2 = New DevExpress.XtraScheduler.TimeRuler()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.ChkNormal = New DevExpress.XtraEditors.CheckEdit()
        Me.ChkInternal = New DevExpress.XtraEditors.CheckEdit()
        Me.ChkService = New DevExpress.XtraEditors.CheckEdit()
        Me.taggedGrp = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.ProggressGridCtrl = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.editSelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.removeSelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.operatorList = New DevExpress.XtraEditors.RadioGroup()
        Me.newName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.addSelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.orderTypeList = New DevExpress.XtraEditors.RadioGroup()
        Me.productTypeGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.capTabPage = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.NextWeekBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.PrevWeekBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.actquerieslbl = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.WeeksSpin = New DevExpress.XtraEditors.SpinEdit()
        Me.DisplayCombo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.CurrentmonthLbl = New DevExpress.XtraEditors.LabelControl()
        Me.capforecastLbl = New DevExpress.XtraEditors.LabelControl()
        Me.statusLbl = New DevExpress.XtraEditors.LabelControl()
        Me.printBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.totalLbl = New DevExpress.XtraEditors.LabelControl()
        Me.currentMonthBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.prevMonthBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.monthLbl = New DevExpress.XtraEditors.LabelControl()
        Me.nextMonthBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.refreshSchedBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.printGreyBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.capForecastSched = New DevExpress.XtraScheduler.SchedulerControl()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ChkNormal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkInternal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkService.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.taggedGrp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProggressGridCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.operatorList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.orderTypeList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.productTypeGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.capTabPage.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.WeeksSpin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayCombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.capForecastSched, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Size = New System.Drawing.Size(300, 300)
        Me.XtraTabControl1.TabIndex = 0
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.SplitContainerControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(1077, 838)
        Me.XtraTabPage2.Text = "Settings"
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
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.taggedGrp)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl6)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.ProggressGridCtrl)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.editSelBtn)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.removeSelBtn)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.operatorList)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.newName)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl5)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl4)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.addSelBtn)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl1)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.orderTypeList)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.productTypeGrid)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl3)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl2)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(1077, 838)
        Me.SplitContainerControl2.SplitterPosition = 170
        Me.SplitContainerControl2.TabIndex = 25
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.ForeColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Appearance.Options.UseForeColor = True
        Me.PanelControl1.Controls.Add(Me.ChkNormal)
        Me.PanelControl1.Controls.Add(Me.ChkInternal)
        Me.PanelControl1.Controls.Add(Me.ChkService)
        Me.PanelControl1.Location = New System.Drawing.Point(179, 19)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(99, 63)
        Me.PanelControl1.TabIndex = 28
        '
        'ChkNormal
        '
        Me.ChkNormal.EditValue = True
        Me.ChkNormal.Location = New System.Drawing.Point(5, 2)
        Me.ChkNormal.Name = "ChkNormal"
        Me.ChkNormal.Properties.Caption = "Normal"
        Me.ChkNormal.Size = New System.Drawing.Size(75, 18)
        Me.ChkNormal.TabIndex = 25
        '
        'ChkInternal
        '
        Me.ChkInternal.Location = New System.Drawing.Point(5, 44)
        Me.ChkInternal.Name = "ChkInternal"
        Me.ChkInternal.Properties.Caption = "Internal"
        Me.ChkInternal.Size = New System.Drawing.Size(75, 18)
        Me.ChkInternal.TabIndex = 27
        '
        'ChkService
        '
        Me.ChkService.Location = New System.Drawing.Point(5, 23)
        Me.ChkService.Name = "ChkService"
        Me.ChkService.Properties.Caption = "Service"
        Me.ChkService.Size = New System.Drawing.Size(75, 18)
        Me.ChkService.TabIndex = 26
        '
        'taggedGrp
        '
        Me.taggedGrp.EditValue = " and ((s.sTAGGED='0') or  (s.sTAGGED='1'))  "
        Me.taggedGrp.Location = New System.Drawing.Point(429, 82)
        Me.taggedGrp.Name = "taggedGrp"
        Me.taggedGrp.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(" and (s.sTAGGED='1') ", "Tagged"), New DevExpress.XtraEditors.Controls.RadioGroupItem(" and (s.sTAGGED='0') ", "Not Tagged"), New DevExpress.XtraEditors.Controls.RadioGroupItem(" and ((s.sTAGGED='0') or  (s.sTAGGED='1'))  ", "Either")})
        Me.taggedGrp.Size = New System.Drawing.Size(99, 59)
        Me.taggedGrp.TabIndex = 24
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(429, 63)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl6.TabIndex = 22
        Me.LabelControl6.Text = "Tagged"
        '
        'ProggressGridCtrl
        '
        '
        'ProggressGridCtrl.EmbeddedNavigator
        '
        Me.ProggressGridCtrl.EmbeddedNavigator.Name = ""
        Me.ProggressGridCtrl.Location = New System.Drawing.Point(287, 19)
        Me.ProggressGridCtrl.MainView = Me.GridView3
        Me.ProggressGridCtrl.Name = "ProggressGridCtrl"
        Me.ProggressGridCtrl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit2})
        Me.ProggressGridCtrl.Size = New System.Drawing.Size(132, 145)
        Me.ProggressGridCtrl.TabIndex = 20
        Me.ProggressGridCtrl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.ProggressGridCtrl
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        Me.GridView3.OptionsView.ShowIndicator = False
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'editSelBtn
        '
        Me.editSelBtn.Appearance.Options.UseTextOptions = True
        Me.editSelBtn.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.editSelBtn.Image = CType(resources.GetObject("editSelBtn.Image"), System.Drawing.Image)
        Me.editSelBtn.Location = New System.Drawing.Point(972, 63)
        Me.editSelBtn.Name = "editSelBtn"
        Me.editSelBtn.Size = New System.Drawing.Size(99, 44)
        Me.editSelBtn.TabIndex = 19
        Me.editSelBtn.Text = "Edit selected query"
        Me.editSelBtn.Visible = False
        '
        'removeSelBtn
        '
        Me.removeSelBtn.Appearance.Options.UseTextOptions = True
        Me.removeSelBtn.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.removeSelBtn.Image = CType(resources.GetObject("removeSelBtn.Image"), System.Drawing.Image)
        Me.removeSelBtn.Location = New System.Drawing.Point(972, 120)
        Me.removeSelBtn.Name = "removeSelBtn"
        Me.removeSelBtn.Size = New System.Drawing.Size(99, 44)
        Me.removeSelBtn.TabIndex = 3
        Me.removeSelBtn.Text = "Remove selected"
        '
        'operatorList
        '
        Me.operatorList.EditValue = "="
        Me.operatorList.Location = New System.Drawing.Point(179, 103)
        Me.operatorList.Name = "operatorList"
        Me.operatorList.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("<", "Less Than"), New DevExpress.XtraEditors.Controls.RadioGroupItem("=", "Equal To "), New DevExpress.XtraEditors.Controls.RadioGroupItem(">", "Greater Than")})
        Me.operatorList.Size = New System.Drawing.Size(99, 61)
        Me.operatorList.TabIndex = 15
        '
        'newName
        '
        Me.newName.Location = New System.Drawing.Point(495, 31)
        Me.newName.Name = "newName"
        Me.newName.Size = New System.Drawing.Size(131, 20)
        Me.newName.TabIndex = 13
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(179, 88)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl5.TabIndex = 17
        Me.LabelControl5.Text = "Progress Operator"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(425, 34)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl4.TabIndex = 12
        Me.LabelControl4.Text = "Query Name:"
        '
        'addSelBtn
        '
        Me.addSelBtn.Appearance.Options.UseTextOptions = True
        Me.addSelBtn.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.addSelBtn.Image = CType(resources.GetObject("addSelBtn.Image"), System.Drawing.Image)
        Me.addSelBtn.Location = New System.Drawing.Point(972, 3)
        Me.addSelBtn.Name = "addSelBtn"
        Me.addSelBtn.Size = New System.Drawing.Size(99, 44)
        Me.addSelBtn.TabIndex = 2
        Me.addSelBtn.Text = "Add to forecast"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(16, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl1.TabIndex = 9
        Me.LabelControl1.Text = "Product Type"
        '
        'orderTypeList
        '
        Me.orderTypeList.EditValue = " AND (x.sLEVEL3='27377431') "
        Me.orderTypeList.Location = New System.Drawing.Point(600, 103)
        Me.orderTypeList.Name = "orderTypeList"
        Me.orderTypeList.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(" AND (x.sLEVEL3='27377431') ", "Normal"), New DevExpress.XtraEditors.Controls.RadioGroupItem(" AND (x.sLEVEL3='27377432') ", "Service"), New DevExpress.XtraEditors.Controls.RadioGroupItem("  AND ((x.sLEVEL3='27377431')  OR (x.sLEVEL3='27377432')) ", "Both")})
        Me.orderTypeList.Size = New System.Drawing.Size(99, 59)
        Me.orderTypeList.TabIndex = 8
        Me.orderTypeList.Visible = False
        '
        'productTypeGrid
        '
        '
        'productTypeGrid.EmbeddedNavigator
        '
        Me.productTypeGrid.EmbeddedNavigator.Name = ""
        Me.productTypeGrid.Location = New System.Drawing.Point(16, 19)
        Me.productTypeGrid.MainView = Me.GridView2
        Me.productTypeGrid.Name = "productTypeGrid"
        Me.productTypeGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.productTypeGrid.Size = New System.Drawing.Size(157, 145)
        Me.productTypeGrid.TabIndex = 18
        Me.productTypeGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.productTypeGrid
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.OptionsView.ShowIndicator = False
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(287, 3)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl3.TabIndex = 11
        Me.LabelControl3.Text = "Progress"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(179, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl2.TabIndex = 10
        Me.LabelControl2.Text = "Order Type"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridControl1.EmbeddedNavigator
        '
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1077, 662)
        Me.GridControl1.TabIndex = 16
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'capTabPage
        '
        Me.capTabPage.Controls.Add(Me.SplitContainerControl1)
        Me.capTabPage.Name = "capTabPage"
        Me.capTabPage.Size = New System.Drawing.Size(1077, 839)
        Me.capTabPage.Text = "Capacity Forecast"
        Me.capTabPage.Tooltip = "Each type is shown with total number / total not packed"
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
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.capForecastSched)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1077, 839)
        Me.SplitContainerControl1.SplitterPosition = 75
        Me.SplitContainerControl1.TabIndex = 11
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.NextWeekBtn)
        Me.PanelControl2.Controls.Add(Me.PrevWeekBtn)
        Me.PanelControl2.Controls.Add(Me.actquerieslbl)
        Me.PanelControl2.Controls.Add(Me.LabelControl8)
        Me.PanelControl2.Controls.Add(Me.WeeksSpin)
        Me.PanelControl2.Controls.Add(Me.DisplayCombo)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.CurrentmonthLbl)
        Me.PanelControl2.Controls.Add(Me.capforecastLbl)
        Me.PanelControl2.Controls.Add(Me.statusLbl)
        Me.PanelControl2.Controls.Add(Me.printBtn)
        Me.PanelControl2.Controls.Add(Me.totalLbl)
        Me.PanelControl2.Controls.Add(Me.currentMonthBtn)
        Me.PanelControl2.Controls.Add(Me.prevMonthBtn)
        Me.PanelControl2.Controls.Add(Me.monthLbl)
        Me.PanelControl2.Controls.Add(Me.nextMonthBtn)
        Me.PanelControl2.Controls.Add(Me.refreshSchedBtn)
        Me.PanelControl2.Controls.Add(Me.printGreyBtn)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1077, 75)
        Me.PanelControl2.TabIndex = 8
        '
        'NextWeekBtn
        '
        Me.NextWeekBtn.Appearance.Options.UseTextOptions = True
        Me.NextWeekBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NextWeekBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.NextWeekBtn.Location = New System.Drawing.Point(569, 21)
        Me.NextWeekBtn.Name = "NextWeekBtn"
        Me.NextWeekBtn.Size = New System.Drawing.Size(30, 30)
        Me.NextWeekBtn.TabIndex = 6
        Me.NextWeekBtn.Text = ">"
        Me.NextWeekBtn.ToolTip = "Click to navigate to the next week"
        '
        'PrevWeekBtn
        '
        Me.PrevWeekBtn.Appearance.Options.UseTextOptions = True
        Me.PrevWeekBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.PrevWeekBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.PrevWeekBtn.Location = New System.Drawing.Point(413, 21)
        Me.PrevWeekBtn.Name = "PrevWeekBtn"
        Me.PrevWeekBtn.Size = New System.Drawing.Size(30, 30)
        Me.PrevWeekBtn.TabIndex = 4
        Me.PrevWeekBtn.Text = "<"
        Me.PrevWeekBtn.ToolTip = "Click to navigate to the previous week"
        '
        'actquerieslbl
        '
        Me.actquerieslbl.Appearance.Options.UseTextOptions = True
        Me.actquerieslbl.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.actquerieslbl.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.actquerieslbl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.actquerieslbl.Location = New System.Drawing.Point(282, 57)
        Me.actquerieslbl.Name = "actquerieslbl"
        Me.actquerieslbl.Size = New System.Drawing.Size(72, 13)
        Me.actquerieslbl.TabIndex = 17
        Me.actquerieslbl.Text = "Active queries:"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl8.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl8.Location = New System.Drawing.Point(844, 55)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl8.TabIndex = 16
        Me.LabelControl8.Text = "Weeks displayed:  "
        '
        'WeeksSpin
        '
        Me.WeeksSpin.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.WeeksSpin.Location = New System.Drawing.Point(930, 53)
        Me.WeeksSpin.Name = "WeeksSpin"
        Me.WeeksSpin.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.WeeksSpin.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.WeeksSpin.Properties.Appearance.Options.UseBackColor = True
        Me.WeeksSpin.Properties.Appearance.Options.UseForeColor = True
        Me.WeeksSpin.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.WeeksSpin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.WeeksSpin.Size = New System.Drawing.Size(31, 18)
        Me.WeeksSpin.TabIndex = 8
        '
        'DisplayCombo
        '
        Me.DisplayCombo.EditValue = "Incomplete Items"
        Me.DisplayCombo.Location = New System.Drawing.Point(126, 55)
        Me.DisplayCombo.Name = "DisplayCombo"
        Me.DisplayCombo.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.DisplayCombo.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.DisplayCombo.Properties.Appearance.Options.UseBackColor = True
        Me.DisplayCombo.Properties.Appearance.Options.UseForeColor = True
        Me.DisplayCombo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.DisplayCombo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.DisplayCombo.Properties.Items.AddRange(New Object() {"Complete Items", "Incomplete Items"})
        Me.DisplayCombo.Size = New System.Drawing.Size(106, 18)
        Me.DisplayCombo.TabIndex = 2
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl7.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.LabelControl7.Location = New System.Drawing.Point(9, 57)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(111, 13)
        Me.LabelControl7.TabIndex = 13
        Me.LabelControl7.Text = "Showing: Total Items / "
        '
        'CurrentmonthLbl
        '
        Me.CurrentmonthLbl.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CurrentmonthLbl.Appearance.Options.UseFont = True
        Me.CurrentmonthLbl.Appearance.Options.UseTextOptions = True
        Me.CurrentmonthLbl.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CurrentmonthLbl.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.CurrentmonthLbl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.CurrentmonthLbl.Location = New System.Drawing.Point(426, 57)
        Me.CurrentmonthLbl.Name = "CurrentmonthLbl"
        Me.CurrentmonthLbl.Size = New System.Drawing.Size(101, 13)
        Me.CurrentmonthLbl.TabIndex = 11
        Me.CurrentmonthLbl.Text = "Capacity Forecast"
        '
        'capforecastLbl
        '
        Me.capforecastLbl.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.capforecastLbl.Appearance.Options.UseFont = True
        Me.capforecastLbl.Appearance.Options.UseTextOptions = True
        Me.capforecastLbl.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.capforecastLbl.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.capforecastLbl.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.capforecastLbl.Location = New System.Drawing.Point(449, 0)
        Me.capforecastLbl.Name = "capforecastLbl"
        Me.capforecastLbl.Size = New System.Drawing.Size(101, 13)
        Me.capforecastLbl.TabIndex = 10
        Me.capforecastLbl.Text = "Capacity Forecast"
        '
        'statusLbl
        '
        Me.statusLbl.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.statusLbl.Appearance.Options.UseFont = True
        Me.statusLbl.Location = New System.Drawing.Point(9, 109)
        Me.statusLbl.Name = "statusLbl"
        Me.statusLbl.Size = New System.Drawing.Size(180, 19)
        Me.statusLbl.TabIndex = 8
        Me.statusLbl.Text = "Calculating ... Please wait"
        Me.statusLbl.Visible = False
        '
        'printBtn
        '
        Me.printBtn.Location = New System.Drawing.Point(3, 21)
        Me.printBtn.Name = "printBtn"
        Me.printBtn.Size = New System.Drawing.Size(135, 30)
        Me.printBtn.TabIndex = 1
        Me.printBtn.Text = "Print"
        '
        'totalLbl
        '
        Me.totalLbl.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.totalLbl.Appearance.Options.UseFont = True
        Me.totalLbl.Location = New System.Drawing.Point(837, 109)
        Me.totalLbl.Name = "totalLbl"
        Me.totalLbl.Size = New System.Drawing.Size(97, 19)
        Me.totalLbl.TabIndex = 6
        Me.totalLbl.Text = "Weekly Total:"
        Me.totalLbl.Visible = False
        '
        'currentMonthBtn
        '
        Me.currentMonthBtn.Appearance.Options.UseTextOptions = True
        Me.currentMonthBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.currentMonthBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.currentMonthBtn.Location = New System.Drawing.Point(449, 21)
        Me.currentMonthBtn.Name = "currentMonthBtn"
        Me.currentMonthBtn.Size = New System.Drawing.Size(114, 30)
        Me.currentMonthBtn.TabIndex = 5
        Me.currentMonthBtn.Text = "Current Date"
        Me.currentMonthBtn.ToolTip = "Click to return to the current month"
        '
        'prevMonthBtn
        '
        Me.prevMonthBtn.Appearance.Options.UseTextOptions = True
        Me.prevMonthBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.prevMonthBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.prevMonthBtn.Location = New System.Drawing.Point(377, 21)
        Me.prevMonthBtn.Name = "prevMonthBtn"
        Me.prevMonthBtn.Size = New System.Drawing.Size(30, 30)
        Me.prevMonthBtn.TabIndex = 3
        Me.prevMonthBtn.Text = "<<"
        Me.prevMonthBtn.ToolTip = "Click to navigate to the previous month"
        '
        'monthLbl
        '
        Me.monthLbl.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.monthLbl.Appearance.Options.UseFont = True
        Me.monthLbl.Location = New System.Drawing.Point(408, 96)
        Me.monthLbl.Name = "monthLbl"
        Me.monthLbl.Size = New System.Drawing.Size(110, 19)
        Me.monthLbl.TabIndex = 5
        Me.monthLbl.Text = "-month-, -year-"
        Me.monthLbl.Visible = False
        '
        'nextMonthBtn
        '
        Me.nextMonthBtn.Appearance.Options.UseTextOptions = True
        Me.nextMonthBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.nextMonthBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.nextMonthBtn.Location = New System.Drawing.Point(605, 21)
        Me.nextMonthBtn.Name = "nextMonthBtn"
        Me.nextMonthBtn.Size = New System.Drawing.Size(30, 30)
        Me.nextMonthBtn.TabIndex = 7
        Me.nextMonthBtn.Text = ">>"
        Me.nextMonthBtn.ToolTip = "Click to navigate to the next month"
        '
        'refreshSchedBtn
        '
        Me.refreshSchedBtn.Appearance.Options.UseTextOptions = True
        Me.refreshSchedBtn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.refreshSchedBtn.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.refreshSchedBtn.Location = New System.Drawing.Point(750, 21)
        Me.refreshSchedBtn.Name = "refreshSchedBtn"
        Me.refreshSchedBtn.Size = New System.Drawing.Size(237, 30)
        Me.refreshSchedBtn.TabIndex = 0
        Me.refreshSchedBtn.Text = "Calculate capacity forecast"
        Me.refreshSchedBtn.ToolTip = "Click to calculate the capacity forecast for the 4 weeks shown in the current vie" & _
            "w "
        '
        'printGreyBtn
        '
        Me.printGreyBtn.Location = New System.Drawing.Point(579, 96)
        Me.printGreyBtn.Name = "printGreyBtn"
        Me.printGreyBtn.Size = New System.Drawing.Size(135, 30)
        Me.printGreyBtn.TabIndex = 9
        Me.printGreyBtn.Text = "Print in greyscale"
        Me.printGreyBtn.Visible = False
        '
        'capForecastSched
        '
        Me.capForecastSched.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Month
        Me.capForecastSched.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.capForecastSched.Dock = System.Windows.Forms.DockStyle.Fill
        Me.capForecastSched.DragDropMode = DevExpress.XtraScheduler.DragDropMode.Manual
        Me.capForecastSched.Enabled = False
        Me.capForecastSched.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.capForecastSched.Location = New System.Drawing.Point(0, 0)
        Me.capForecastSched.LookAndFeel.UseDefaultLookAndFeel = False
        Me.capForecastSched.Name = "capForecastSched"
        Me.capForecastSched.OptionsBehavior.ShowRemindersForm = False
        Me.capForecastSched.OptionsCustomization.AllowAppointmentConflicts = DevExpress.XtraScheduler.AppointmentConflictsMode.Forbidden
        Me.capForecastSched.OptionsCustomization.AllowAppointmentCopy = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentCreate = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentDelete = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentDrag = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentDragBetweenResources = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentEdit = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowAppointmentMultiSelect = False
        Me.capForecastSched.OptionsCustomization.AllowAppointmentResize = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsCustomization.AllowDisplayAppointmentForm = DevExpress.XtraScheduler.AllowDisplayAppointmentForm.Always
        Me.capForecastSched.OptionsCustomization.AllowInplaceEditor = DevExpress.XtraScheduler.UsedAppointmentType.None
        Me.capForecastSched.OptionsPrint.PrintStyle = DevExpress.XtraScheduler.Printing.SchedulerPrintStyleKind.Monthly
        MonthlyPrintStyle1.AppointmentFont = New System.Drawing.Font("Tahoma", 7.0!)
        MonthlyPrintStyle1.CalendarHeaderVisible = False
        GrayScalePrintColorConverter1.ApplyToAllDayArea = True
        GrayScalePrintColorConverter1.ApplyToAppointment = True
        GrayScalePrintColorConverter1.ApplyToAppointmentStatus = True
        GrayScalePrintColorConverter1.ApplyToCells = True
        GrayScalePrintColorConverter1.ApplyToHeader = True
        GrayScalePrintColorConverter1.ApplyToTimeRuler = True
        GrayScalePrintColorConverter1.DisplayName = "Gray Scale"
        MonthlyPrintStyle1.ColorConverter = GrayScalePrintColorConverter1
        MonthlyPrintStyle1.CompressWeekend = False
        MonthlyPrintStyle1.HeadingsFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MonthlyPrintStyle1.OneMonthPerPage = False
        MonthlyPrintStyle1.ResourceOptions.GroupType = DevExpress.XtraScheduler.SchedulerGroupType.Resource
        MonthlyPrintStyle1.ResourceOptions.ResourcesKind = DevExpress.XtraScheduler.Printing.ResourcesKind.All
        MonthlyPrintStyle2.AppointmentFont = New System.Drawing.Font("Tahoma", 8.25!)
        GrayScalePrintColorConverter2.ApplyToAllDayArea = True
        GrayScalePrintColorConverter2.ApplyToAppointment = True
        GrayScalePrintColorConverter2.ApplyToAppointmentStatus = True
        GrayScalePrintColorConverter2.ApplyToCells = True
        GrayScalePrintColorConverter2.ApplyToHeader = True
        GrayScalePrintColorConverter2.ApplyToTimeRuler = True
        GrayScalePrintColorConverter2.DisplayName = "Gray Scale"
        MonthlyPrintStyle2.ColorConverter = GrayScalePrintColorConverter2
        MonthlyPrintStyle2.CompressWeekend = False
        MonthlyPrintStyle2.DisplayName = "Copy of Monthly Style"
        MonthlyPrintStyle2.HeadingsFont = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.capForecastSched.PrintStyles.Add(DailyPrintStyle1)
        Me.capForecastSched.PrintStyles.Add(WeeklyPrintStyle1)
        Me.capForecastSched.PrintStyles.Add(MonthlyPrintStyle1)
        Me.capForecastSched.PrintStyles.Add(TriFoldPrintStyle1)
        Me.capForecastSched.PrintStyles.Add(CalendarDetailsPrintStyle1)
        Me.capForecastSched.PrintStyles.Add(MemoPrintStyle1)
        Me.capForecastSched.PrintStyles.Add(MonthlyPrintStyle2)
        Me.capForecastSched.ResourceNavigator.Visibility = DevExpress.XtraScheduler.ResourceNavigatorVisibility.Always
        Me.capForecastSched.Size = New System.Drawing.Size(1077, 758)
        Me.capForecastSched.Start = New Date(2007, 12, 3, 0, 0, 0, 0)
        Me.capForecastSched.Storage = Me.SchedulerStorage1
        Me.capForecastSched.TabIndex = 10
        Me.capForecastSched.Text = "SchedulerControl1"
        Me.capForecastSched.Views.DayView.Enabled = False
        Me.capForecastSched.Views.DayView.TimeRulers.Add(TimeRuler1)
        Me.capForecastSched.Views.MonthView.CompressWeekend = False
        Me.capForecastSched.Views.MonthView.NavigationButtonVisibility = DevExpress.XtraScheduler.NavigationButtonVisibility.Never
        Me.capForecastSched.Views.MonthView.ShowMoreButtons = False
        Me.capForecastSched.Views.MonthView.WeekCount = 4
        Me.capForecastSched.Views.TimelineView.Enabled = False
        Me.capForecastSched.Views.WeekView.Enabled = False
        Me.capForecastSched.Views.WorkWeekView.Enabled = False
        Me.capForecastSched.Views.WorkWeekView.TimeRulers.Add(TimeRuler2)
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.capTabPage
        Me.XtraTabControl2.Size = New System.Drawing.Size(1086, 869)
        Me.XtraTabControl2.TabIndex = 0
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.capTabPage, Me.XtraTabPage2})
        '
        'frmCapacityForecastTabs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1086, 869)
        Me.Controls.Add(Me.XtraTabControl2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCapacityForecastTabs"
        Me.Text = "frmCapacityForecastTabs"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerStorage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.ChkNormal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkInternal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkService.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.taggedGrp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProggressGridCtrl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.operatorList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.orderTypeList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.productTypeGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.capTabPage.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.WeeksSpin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayCombo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.capForecastSched, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents taggedGrp As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ProggressGridCtrl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents editSelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents removeSelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents operatorList As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents newName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents addSelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents orderTypeList As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents productTypeGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents capTabPage As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents NextWeekBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PrevWeekBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents actquerieslbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents WeeksSpin As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents DisplayCombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CurrentmonthLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents capforecastLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents statusLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents printBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents totalLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents currentMonthBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents prevMonthBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents monthLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents nextMonthBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents refreshSchedBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents printGreyBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents capForecastSched As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChkNormal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChkInternal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChkService As DevExpress.XtraEditors.CheckEdit
End Class
