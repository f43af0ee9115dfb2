Partial Class frmBoxColl
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBoxColl))
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GridItems = New DevExpress.XtraGrid.GridControl()
        Me.GridViewItems = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.pItemKey = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.btnShowItemColKey = New DevExpress.XtraEditors.SimpleButton()
        Me.Barcode3a = New IDAutomation.Windows.Forms.LinearBarCode.Barcode()
        Me.Barcode2a = New IDAutomation.Windows.Forms.LinearBarCode.Barcode()
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnUpdateMiss = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPack = New DevExpress.XtraEditors.SimpleButton()
        Me.txtActWkNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtCustRef = New DevExpress.XtraEditors.TextEdit()
        Me.txtActDelDate = New DevExpress.XtraEditors.TextEdit()
        Me.txtOrdDate = New DevExpress.XtraEditors.TextEdit()
        Me.txtCustName = New DevExpress.XtraEditors.TextEdit()
        Me.txtShowroomNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtDelName = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.GridItemFilter = New DevExpress.XtraGrid.GridControl()
        Me.GridViewItemFilter = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.chkboxShowAll = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.lblOrderNo = New DevExpress.XtraEditors.LabelControl()
        Me.chkboxLabel = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFindOrder = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridBoxItems = New DevExpress.XtraGrid.GridControl()
        Me.GridViewBoxItems = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnRemoveItems = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMissInBox = New DevExpress.XtraEditors.SimpleButton()
        Me.GridTemp = New DevExpress.XtraGrid.GridControl()
        Me.GridViewTemp = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GridNewBox = New DevExpress.XtraGrid.GridControl()
        Me.GridViewNewBox = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.chkboxIncSubBoxes = New DevExpress.XtraEditors.CheckEdit()
        Me.btnTakeOutOfBox = New DevExpress.XtraEditors.SimpleButton()
        Me.TreeListDoors = New DevExpress.XtraTreeList.TreeList()
        Me.TreeListColumn2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.pChangeProg = New DevExpress.XtraEditors.PanelControl()
        Me.rgProg = New DevExpress.XtraEditors.RadioGroup()
        Me.btnBoxProg = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lbBoxes = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnCreateBox = New DevExpress.XtraEditors.SimpleButton()
        Me.Barcode3 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode()
        Me.Barcode2 = New IDAutomation.Windows.Forms.LinearBarCode.Barcode()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRemoveBox = New DevExpress.XtraEditors.SimpleButton()
        Me.xtcBox = New DevExpress.XtraTab.XtraTabControl()
        Me.xtpBoxItems = New DevExpress.XtraTab.XtraTabPage()
        Me.xtpBoxMaint = New DevExpress.XtraTab.XtraTabPage()
        Me.rgTick = New DevExpress.XtraEditors.RadioGroup()
        Me.btnClearBoxType = New DevExpress.XtraEditors.SimpleButton()
        Me.lblBoxID = New DevExpress.XtraEditors.LabelControl()
        Me.GridProdTypes = New DevExpress.XtraGrid.GridControl()
        Me.GridViewProdTypes = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.btnUpdateBoxType = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.GridBoxTypes = New DevExpress.XtraGrid.GridControl()
        Me.GridViewBoxTypes = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnSpecial = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelBoxType = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRefreshTypeList = New DevExpress.XtraEditors.SimpleButton()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.btnCreateNewBoxType = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNewBoxTypeName = New DevExpress.XtraEditors.TextEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pItemKey, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pItemKey.SuspendLayout()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActWkNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustRef.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActDelDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrdDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShowroomNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDelName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.GridItemFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewItemFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxShowAll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.chkboxLabel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridBoxItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewBoxItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.GridNewBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewNewBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxIncSubBoxes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TreeListDoors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pChangeProg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pChangeProg.SuspendLayout()
        CType(Me.rgProg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbBoxes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcBox.SuspendLayout()
        Me.xtpBoxItems.SuspendLayout()
        Me.xtpBoxMaint.SuspendLayout()
        CType(Me.rgTick.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GridBoxTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewBoxTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewBoxTypeName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(873, 547)
        Me.SplitContainerControl1.SplitterPosition = 421
        Me.SplitContainerControl1.TabIndex = 7
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.GridItems)
        Me.GroupControl2.Controls.Add(Me.pItemKey)
        Me.GroupControl2.Controls.Add(Me.btnShowItemColKey)
        Me.GroupControl2.Controls.Add(Me.Barcode3a)
        Me.GroupControl2.Controls.Add(Me.Barcode2a)
        Me.GroupControl2.Controls.Add(Me.btnUpdate)
        Me.GroupControl2.Controls.Add(Me.btnUpdateMiss)
        Me.GroupControl2.Controls.Add(Me.btnPack)
        Me.GroupControl2.Controls.Add(Me.txtActWkNo)
        Me.GroupControl2.Controls.Add(Me.txtCustRef)
        Me.GroupControl2.Controls.Add(Me.txtActDelDate)
        Me.GroupControl2.Controls.Add(Me.txtOrdDate)
        Me.GroupControl2.Controls.Add(Me.txtCustName)
        Me.GroupControl2.Controls.Add(Me.txtShowroomNo)
        Me.GroupControl2.Controls.Add(Me.txtDelName)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 96)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(417, 447)
        Me.GroupControl2.TabIndex = 11
        Me.GroupControl2.Text = "Items for the Order"
        '
        'GridItems
        '
        Me.GridItems.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridItems.EmbeddedNavigator
        '
        Me.GridItems.EmbeddedNavigator.Name = ""
        Me.GridItems.Location = New System.Drawing.Point(2, 155)
        Me.GridItems.MainView = Me.GridViewItems
        Me.GridItems.Name = "GridItems"
        Me.GridItems.Size = New System.Drawing.Size(413, 206)
        Me.GridItems.TabIndex = 8
        Me.GridItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewItems})
        '
        'GridViewItems
        '
        Me.GridViewItems.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewItems.GridControl = Me.GridItems
        Me.GridViewItems.Name = "GridViewItems"
        Me.GridViewItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewItems.OptionsView.ColumnAutoWidth = False
        Me.GridViewItems.OptionsView.ShowGroupPanel = False
        Me.GridViewItems.OptionsView.ShowIndicator = False
        '
        'pItemKey
        '
        Me.pItemKey.Controls.Add(Me.LabelControl14)
        Me.pItemKey.Controls.Add(Me.LabelControl13)
        Me.pItemKey.Controls.Add(Me.LabelControl12)
        Me.pItemKey.Controls.Add(Me.LabelControl11)
        Me.pItemKey.Controls.Add(Me.LabelControl10)
        Me.pItemKey.Controls.Add(Me.LabelControl9)
        Me.pItemKey.Controls.Add(Me.LabelControl8)
        Me.pItemKey.Controls.Add(Me.LabelControl7)
        Me.pItemKey.Dock = System.Windows.Forms.DockStyle.Top
        Me.pItemKey.Location = New System.Drawing.Point(2, 48)
        Me.pItemKey.Name = "pItemKey"
        Me.pItemKey.Size = New System.Drawing.Size(413, 107)
        Me.pItemKey.TabIndex = 452
        Me.pItemKey.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Silver
        Me.LabelControl14.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseForeColor = True
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl14.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl14.Location = New System.Drawing.Point(2, 93)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(409, 13)
        Me.LabelControl14.TabIndex = 7
        Me.LabelControl14.Text = "Missing"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.LabelControl13.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl13.Appearance.Options.UseBackColor = True
        Me.LabelControl13.Appearance.Options.UseForeColor = True
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl13.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl13.Location = New System.Drawing.Point(2, 80)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(409, 13)
        Me.LabelControl13.TabIndex = 6
        Me.LabelControl13.Text = "Despatched/Delivered"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.YellowGreen
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl12.Location = New System.Drawing.Point(2, 67)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(409, 13)
        Me.LabelControl12.TabIndex = 5
        Me.LabelControl12.Text = "In Bay"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.LightBlue
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl11.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl11.Location = New System.Drawing.Point(2, 54)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(409, 13)
        Me.LabelControl11.TabIndex = 4
        Me.LabelControl11.Text = "Awaiting Delivery"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.LimeGreen
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl10.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl10.Location = New System.Drawing.Point(2, 41)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(409, 13)
        Me.LabelControl10.TabIndex = 3
        Me.LabelControl10.Text = "Packed"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.Orange
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl9.Location = New System.Drawing.Point(2, 28)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(409, 13)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "Assembled"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.Red
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl8.Location = New System.Drawing.Point(2, 15)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(409, 13)
        Me.LabelControl8.TabIndex = 1
        Me.LabelControl8.Text = "Picked"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl7.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(409, 13)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "No Status"
        '
        'btnShowItemColKey
        '
        Me.btnShowItemColKey.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnShowItemColKey.Location = New System.Drawing.Point(2, 20)
        Me.btnShowItemColKey.Name = "btnShowItemColKey"
        Me.btnShowItemColKey.Size = New System.Drawing.Size(413, 28)
        Me.btnShowItemColKey.TabIndex = 453
        Me.btnShowItemColKey.Text = "Show/Hide Item Colour Key"
        '
        'Barcode3a
        '
        Me.Barcode3a.ApplyTilde = True
        Me.Barcode3a.BackColor = System.Drawing.Color.White
        Me.Barcode3a.BarHeightCM = "0.500"
        Me.Barcode3a.CaptionAbove = ""
        Me.Barcode3a.CaptionBelow = ""
        Me.Barcode3a.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3a.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode3a.CaptionBottomSpace = "0.10"
        Me.Barcode3a.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3a.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3a.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3a.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode3a.CaptionTopSpace = "0.10"
        Me.Barcode3a.CheckCharacter = True
        Me.Barcode3a.CheckCharacterInText = False
        Me.Barcode3a.CODABARStartChar = "A"
        Me.Barcode3a.CODABARStopChar = "B"
        Me.Barcode3a.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.SetAuto
        Me.Barcode3a.DataToEncode = "1234567890"
        Me.Barcode3a.DoPaint = True
        Me.Barcode3a.FitControlToBarcode = True
        Me.Barcode3a.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode3a.ForeColor = System.Drawing.Color.Black
        Me.Barcode3a.LeftMarginCM = "0.100"
        Me.Barcode3a.Location = New System.Drawing.Point(160, 248)
        Me.Barcode3a.Name = "Barcode3a"
        Me.Barcode3a.NarrowToWideRatio = "1.1"
        Me.Barcode3a.PostnetHeightShort = "0.1270"
        Me.Barcode3a.PostnetHeightTall = "0.3226"
        Me.Barcode3a.PostnetSpacing = "0.066"
        Me.Barcode3a.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.DPI200
        Me.Barcode3a.ResolutionCustomDPI = "200.00"
        Me.Barcode3a.ResolutionPrinterToUse = ""
        Me.Barcode3a.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode3a.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.BarcodeRotate0
        Me.Barcode3a.ShowText = False
        Me.Barcode3a.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.BarcodeBelowCentered
        Me.Barcode3a.Size = New System.Drawing.Size(97, 32)
        Me.Barcode3a.SuppSeparationCM = "0.350"
        Me.Barcode3a.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code39
        Me.Barcode3a.TabIndex = 451
        Me.Barcode3a.TextFontColor = System.Drawing.Color.Black
        Me.Barcode3a.TextMarginCM = "0.100"
        Me.Barcode3a.TopMarginCM = "0.200"
        Me.Barcode3a.UPCESystem = "1"
        Me.Barcode3a.Visible = False
        Me.Barcode3a.XDimensionCM = "0.0010"
        Me.Barcode3a.XDimensionMILS = "0.4000"
        '
        'Barcode2a
        '
        Me.Barcode2a.ApplyTilde = True
        Me.Barcode2a.BackColor = System.Drawing.Color.White
        Me.Barcode2a.BarHeightCM = "0.500"
        Me.Barcode2a.CaptionAbove = ""
        Me.Barcode2a.CaptionBelow = ""
        Me.Barcode2a.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2a.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode2a.CaptionBottomSpace = "0.10"
        Me.Barcode2a.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2a.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2a.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2a.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode2a.CaptionTopSpace = "0.10"
        Me.Barcode2a.CheckCharacter = True
        Me.Barcode2a.CheckCharacterInText = False
        Me.Barcode2a.CODABARStartChar = "A"
        Me.Barcode2a.CODABARStopChar = "B"
        Me.Barcode2a.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.SetAuto
        Me.Barcode2a.DataToEncode = "1234567890"
        Me.Barcode2a.DoPaint = True
        Me.Barcode2a.FitControlToBarcode = True
        Me.Barcode2a.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode2a.ForeColor = System.Drawing.Color.Black
        Me.Barcode2a.LeftMarginCM = "0.100"
        Me.Barcode2a.Location = New System.Drawing.Point(159, 218)
        Me.Barcode2a.Name = "Barcode2a"
        Me.Barcode2a.NarrowToWideRatio = "1.1"
        Me.Barcode2a.PostnetHeightShort = "0.1270"
        Me.Barcode2a.PostnetHeightTall = "0.3226"
        Me.Barcode2a.PostnetSpacing = "0.066"
        Me.Barcode2a.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.DPI200
        Me.Barcode2a.ResolutionCustomDPI = "200.00"
        Me.Barcode2a.ResolutionPrinterToUse = ""
        Me.Barcode2a.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode2a.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.BarcodeRotate0
        Me.Barcode2a.ShowText = False
        Me.Barcode2a.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.BarcodeBelowCentered
        Me.Barcode2a.Size = New System.Drawing.Size(97, 32)
        Me.Barcode2a.SuppSeparationCM = "0.350"
        Me.Barcode2a.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code39
        Me.Barcode2a.TabIndex = 450
        Me.Barcode2a.TextFontColor = System.Drawing.Color.Black
        Me.Barcode2a.TextMarginCM = "0.100"
        Me.Barcode2a.TopMarginCM = "0.200"
        Me.Barcode2a.UPCESystem = "1"
        Me.Barcode2a.Visible = False
        Me.Barcode2a.XDimensionCM = "0.0010"
        Me.Barcode2a.XDimensionMILS = "0.4000"
        '
        'btnUpdate
        '
        Me.btnUpdate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnUpdate.ImageIndex = 0
        Me.btnUpdate.ImageList = Me.ImageCollection2
        Me.btnUpdate.Location = New System.Drawing.Point(2, 361)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(413, 28)
        Me.btnUpdate.TabIndex = 16
        Me.btnUpdate.Text = "Add Ticked Items to Box"
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'btnUpdateMiss
        '
        Me.btnUpdateMiss.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnUpdateMiss.ImageIndex = 1
        Me.btnUpdateMiss.ImageList = Me.ImageCollection2
        Me.btnUpdateMiss.Location = New System.Drawing.Point(2, 389)
        Me.btnUpdateMiss.Name = "btnUpdateMiss"
        Me.btnUpdateMiss.Size = New System.Drawing.Size(413, 28)
        Me.btnUpdateMiss.TabIndex = 17
        Me.btnUpdateMiss.Text = "Add Ticked Items to Box and Mark as Missing"
        Me.btnUpdateMiss.Visible = False
        '
        'btnPack
        '
        Me.btnPack.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnPack.ImageIndex = 5
        Me.btnPack.ImageList = Me.ImageCollection2
        Me.btnPack.Location = New System.Drawing.Point(2, 417)
        Me.btnPack.Name = "btnPack"
        Me.btnPack.Size = New System.Drawing.Size(413, 28)
        Me.btnPack.TabIndex = 18
        Me.btnPack.Text = "Set Ticked Non Boxed Items as Packed"
        '
        'txtActWkNo
        '
        Me.txtActWkNo.Location = New System.Drawing.Point(104, 328)
        Me.txtActWkNo.Name = "txtActWkNo"
        Me.txtActWkNo.Size = New System.Drawing.Size(184, 20)
        Me.txtActWkNo.TabIndex = 15
        '
        'txtCustRef
        '
        Me.txtCustRef.Location = New System.Drawing.Point(104, 304)
        Me.txtCustRef.Name = "txtCustRef"
        Me.txtCustRef.Size = New System.Drawing.Size(184, 20)
        Me.txtCustRef.TabIndex = 14
        '
        'txtActDelDate
        '
        Me.txtActDelDate.Location = New System.Drawing.Point(104, 280)
        Me.txtActDelDate.Name = "txtActDelDate"
        Me.txtActDelDate.Size = New System.Drawing.Size(184, 20)
        Me.txtActDelDate.TabIndex = 13
        '
        'txtOrdDate
        '
        Me.txtOrdDate.Location = New System.Drawing.Point(104, 256)
        Me.txtOrdDate.Name = "txtOrdDate"
        Me.txtOrdDate.Size = New System.Drawing.Size(184, 20)
        Me.txtOrdDate.TabIndex = 12
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(104, 232)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(184, 20)
        Me.txtCustName.TabIndex = 11
        '
        'txtShowroomNo
        '
        Me.txtShowroomNo.Location = New System.Drawing.Point(104, 208)
        Me.txtShowroomNo.Name = "txtShowroomNo"
        Me.txtShowroomNo.Size = New System.Drawing.Size(184, 20)
        Me.txtShowroomNo.TabIndex = 10
        Me.txtShowroomNo.Visible = False
        '
        'txtDelName
        '
        Me.txtDelName.Location = New System.Drawing.Point(104, 184)
        Me.txtDelName.Name = "txtDelName"
        Me.txtDelName.Size = New System.Drawing.Size(184, 20)
        Me.txtDelName.TabIndex = 9
        Me.txtDelName.Visible = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.PanelControl3)
        Me.PanelControl1.Controls.Add(Me.PanelControl4)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(417, 96)
        Me.PanelControl1.TabIndex = 0
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.GridItemFilter)
        Me.PanelControl3.Controls.Add(Me.chkboxShowAll)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(224, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(193, 96)
        Me.PanelControl3.TabIndex = 7
        '
        'GridItemFilter
        '
        Me.GridItemFilter.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridItemFilter.EmbeddedNavigator
        '
        Me.GridItemFilter.EmbeddedNavigator.Name = ""
        Me.GridItemFilter.Enabled = False
        Me.GridItemFilter.Location = New System.Drawing.Point(0, 0)
        Me.GridItemFilter.MainView = Me.GridViewItemFilter
        Me.GridItemFilter.Name = "GridItemFilter"
        Me.GridItemFilter.Size = New System.Drawing.Size(193, 77)
        Me.GridItemFilter.TabIndex = 465
        Me.GridItemFilter.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewItemFilter})
        '
        'GridViewItemFilter
        '
        Me.GridViewItemFilter.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewItemFilter.GridControl = Me.GridItemFilter
        Me.GridViewItemFilter.Name = "GridViewItemFilter"
        Me.GridViewItemFilter.OptionsBehavior.Editable = False
        Me.GridViewItemFilter.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewItemFilter.OptionsView.ShowColumnHeaders = False
        Me.GridViewItemFilter.OptionsView.ShowGroupPanel = False
        Me.GridViewItemFilter.OptionsView.ShowIndicator = False
        '
        'chkboxShowAll
        '
        Me.chkboxShowAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkboxShowAll.EditValue = True
        Me.chkboxShowAll.Location = New System.Drawing.Point(0, 77)
        Me.chkboxShowAll.Name = "chkboxShowAll"
        Me.chkboxShowAll.Properties.Caption = "Show All Items"
        Me.chkboxShowAll.Size = New System.Drawing.Size(193, 19)
        Me.chkboxShowAll.TabIndex = 6
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.lblOrderNo)
        Me.PanelControl4.Controls.Add(Me.chkboxLabel)
        Me.PanelControl4.Controls.Add(Me.LabelControl1)
        Me.PanelControl4.Controls.Add(Me.txtFindOrder)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(224, 96)
        Me.PanelControl4.TabIndex = 10
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Location = New System.Drawing.Point(77, 29)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(6, 13)
        Me.lblOrderNo.TabIndex = 9
        Me.lblOrderNo.Text = "0"
        Me.lblOrderNo.Visible = False
        '
        'chkboxLabel
        '
        Me.chkboxLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkboxLabel.EditValue = True
        Me.chkboxLabel.Location = New System.Drawing.Point(0, 77)
        Me.chkboxLabel.Name = "chkboxLabel"
        Me.chkboxLabel.Properties.Caption = "On Setting items as Packed Print Label"
        Me.chkboxLabel.Size = New System.Drawing.Size(224, 19)
        Me.chkboxLabel.TabIndex = 8
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(8, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 24)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Find Order SO"
        '
        'txtFindOrder
        '
        Me.txtFindOrder.EditValue = ""
        Me.txtFindOrder.Location = New System.Drawing.Point(80, 8)
        Me.txtFindOrder.Name = "txtFindOrder"
        Me.txtFindOrder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFindOrder.Properties.MaxLength = 12
        Me.txtFindOrder.Size = New System.Drawing.Size(120, 20)
        Me.txtFindOrder.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridBoxItems)
        Me.GroupControl1.Controls.Add(Me.btnRemoveItems)
        Me.GroupControl1.Controls.Add(Me.btnMissInBox)
        Me.GroupControl1.Controls.Add(Me.GridTemp)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 237)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(442, 306)
        Me.GroupControl1.TabIndex = 12
        Me.GroupControl1.Text = "Items in the Box"
        '
        'GridBoxItems
        '
        Me.GridBoxItems.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridBoxItems.EmbeddedNavigator
        '
        Me.GridBoxItems.EmbeddedNavigator.Name = ""
        Me.GridBoxItems.Location = New System.Drawing.Point(2, 20)
        Me.GridBoxItems.MainView = Me.GridViewBoxItems
        Me.GridBoxItems.Name = "GridBoxItems"
        Me.GridBoxItems.Size = New System.Drawing.Size(438, 228)
        Me.GridBoxItems.TabIndex = 8
        Me.GridBoxItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewBoxItems})
        '
        'GridViewBoxItems
        '
        Me.GridViewBoxItems.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewBoxItems.GridControl = Me.GridBoxItems
        Me.GridViewBoxItems.Name = "GridViewBoxItems"
        Me.GridViewBoxItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewBoxItems.OptionsView.ColumnAutoWidth = False
        Me.GridViewBoxItems.OptionsView.ShowGroupPanel = False
        Me.GridViewBoxItems.OptionsView.ShowIndicator = False
        '
        'btnRemoveItems
        '
        Me.btnRemoveItems.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveItems.ImageIndex = 2
        Me.btnRemoveItems.ImageList = Me.ImageCollection2
        Me.btnRemoveItems.Location = New System.Drawing.Point(2, 248)
        Me.btnRemoveItems.Name = "btnRemoveItems"
        Me.btnRemoveItems.Size = New System.Drawing.Size(438, 28)
        Me.btnRemoveItems.TabIndex = 7
        Me.btnRemoveItems.Text = "Remove Ticked Items From Box"
        '
        'btnMissInBox
        '
        Me.btnMissInBox.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnMissInBox.ImageIndex = 3
        Me.btnMissInBox.ImageList = Me.ImageCollection2
        Me.btnMissInBox.Location = New System.Drawing.Point(2, 276)
        Me.btnMissInBox.Name = "btnMissInBox"
        Me.btnMissInBox.Size = New System.Drawing.Size(438, 28)
        Me.btnMissInBox.TabIndex = 10
        Me.btnMissInBox.Text = "Mark Ticked Missing Items as now in the Box"
        Me.btnMissInBox.Visible = False
        '
        'GridTemp
        '
        '
        'GridTemp.EmbeddedNavigator
        '
        Me.GridTemp.EmbeddedNavigator.Name = ""
        Me.GridTemp.Location = New System.Drawing.Point(72, 112)
        Me.GridTemp.MainView = Me.GridViewTemp
        Me.GridTemp.Name = "GridTemp"
        Me.GridTemp.Size = New System.Drawing.Size(278, 156)
        Me.GridTemp.TabIndex = 9
        Me.GridTemp.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTemp})
        Me.GridTemp.Visible = False
        '
        'GridViewTemp
        '
        Me.GridViewTemp.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewTemp.GridControl = Me.GridTemp
        Me.GridViewTemp.Name = "GridViewTemp"
        Me.GridViewTemp.OptionsBehavior.Editable = False
        Me.GridViewTemp.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewTemp.OptionsSelection.MultiSelect = True
        Me.GridViewTemp.OptionsView.ColumnAutoWidth = False
        Me.GridViewTemp.OptionsView.ShowGroupPanel = False
        Me.GridViewTemp.OptionsView.ShowIndicator = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl19)
        Me.PanelControl2.Controls.Add(Me.PanelControl5)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.GridNewBox)
        Me.PanelControl2.Controls.Add(Me.chkboxIncSubBoxes)
        Me.PanelControl2.Controls.Add(Me.btnTakeOutOfBox)
        Me.PanelControl2.Controls.Add(Me.TreeListDoors)
        Me.PanelControl2.Controls.Add(Me.pChangeProg)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.lbBoxes)
        Me.PanelControl2.Controls.Add(Me.btnCreateBox)
        Me.PanelControl2.Controls.Add(Me.Barcode3)
        Me.PanelControl2.Controls.Add(Me.Barcode2)
        Me.PanelControl2.Controls.Add(Me.btnPrint)
        Me.PanelControl2.Controls.Add(Me.btnRemoveBox)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(442, 237)
        Me.PanelControl2.TabIndex = 1
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl19.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.Location = New System.Drawing.Point(8, 184)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(68, 19)
        Me.LabelControl19.TabIndex = 467
        Me.LabelControl19.Text = "Box Colours"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.LabelControl18)
        Me.PanelControl5.Controls.Add(Me.LabelControl17)
        Me.PanelControl5.Controls.Add(Me.LabelControl16)
        Me.PanelControl5.Controls.Add(Me.LabelControl15)
        Me.PanelControl5.Location = New System.Drawing.Point(80, 184)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(319, 19)
        Me.PanelControl5.TabIndex = 466
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.LabelControl18.Appearance.Options.UseBackColor = True
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.Location = New System.Drawing.Point(224, 3)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl18.TabIndex = 4
        Me.LabelControl18.Text = "Despatched"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.LightBlue
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(134, 3)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl17.TabIndex = 3
        Me.LabelControl17.Text = "Awaiting Delivery"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.BackColor = System.Drawing.Color.YellowGreen
        Me.LabelControl16.Appearance.Options.UseBackColor = True
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(66, 3)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl16.TabIndex = 2
        Me.LabelControl16.Text = "In Bay"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.BackColor = System.Drawing.Color.White
        Me.LabelControl15.Appearance.Options.UseBackColor = True
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(2, 3)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl15.TabIndex = 1
        Me.LabelControl15.Text = "No Status"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(0, 8)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(77, 29)
        Me.LabelControl2.TabIndex = 465
        Me.LabelControl2.Text = "Choose Box Type to Create"
        '
        'GridNewBox
        '
        '
        'GridNewBox.EmbeddedNavigator
        '
        Me.GridNewBox.EmbeddedNavigator.Name = ""
        Me.GridNewBox.Location = New System.Drawing.Point(80, 8)
        Me.GridNewBox.MainView = Me.GridViewNewBox
        Me.GridNewBox.Name = "GridNewBox"
        Me.GridNewBox.Size = New System.Drawing.Size(200, 56)
        Me.GridNewBox.TabIndex = 464
        Me.GridNewBox.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewNewBox})
        '
        'GridViewNewBox
        '
        Me.GridViewNewBox.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewNewBox.GridControl = Me.GridNewBox
        Me.GridViewNewBox.Name = "GridViewNewBox"
        Me.GridViewNewBox.OptionsBehavior.Editable = False
        Me.GridViewNewBox.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewNewBox.OptionsView.ShowColumnHeaders = False
        Me.GridViewNewBox.OptionsView.ShowGroupPanel = False
        Me.GridViewNewBox.OptionsView.ShowIndicator = False
        '
        'chkboxIncSubBoxes
        '
        Me.chkboxIncSubBoxes.Location = New System.Drawing.Point(282, 164)
        Me.chkboxIncSubBoxes.Name = "chkboxIncSubBoxes"
        Me.chkboxIncSubBoxes.Properties.AutoHeight = False
        Me.chkboxIncSubBoxes.Properties.Caption = "Inc Sub Boxes on Print"
        Me.chkboxIncSubBoxes.Size = New System.Drawing.Size(142, 16)
        Me.chkboxIncSubBoxes.TabIndex = 463
        '
        'btnTakeOutOfBox
        '
        Me.btnTakeOutOfBox.Appearance.Options.UseTextOptions = True
        Me.btnTakeOutOfBox.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnTakeOutOfBox.ImageIndex = 4
        Me.btnTakeOutOfBox.ImageList = Me.ImageCollection2
        Me.btnTakeOutOfBox.Location = New System.Drawing.Point(282, 100)
        Me.btnTakeOutOfBox.Name = "btnTakeOutOfBox"
        Me.btnTakeOutOfBox.Size = New System.Drawing.Size(134, 28)
        Me.btnTakeOutOfBox.TabIndex = 462
        Me.btnTakeOutOfBox.Text = "Take Box out of Box"
        '
        'TreeListDoors
        '
        Me.TreeListDoors.Appearance.FocusedCell.BackColor = System.Drawing.SystemColors.HotTrack
        Me.TreeListDoors.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.TreeListDoors.Appearance.FocusedCell.Options.UseBackColor = True
        Me.TreeListDoors.Appearance.FocusedCell.Options.UseForeColor = True
        Me.TreeListDoors.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn2, Me.TreeListColumn1})
        Me.TreeListDoors.Location = New System.Drawing.Point(80, 68)
        Me.TreeListDoors.Name = "TreeListDoors"
        Me.TreeListDoors.OptionsBehavior.DragNodes = True
        Me.TreeListDoors.OptionsMenu.EnableColumnMenu = False
        Me.TreeListDoors.OptionsMenu.EnableFooterMenu = False
        Me.TreeListDoors.OptionsView.ShowIndicator = False
        Me.TreeListDoors.Size = New System.Drawing.Size(200, 112)
        Me.TreeListDoors.StateImageList = Me.ImageCollection1
        Me.TreeListDoors.TabIndex = 461
        '
        'TreeListColumn2
        '
        Me.TreeListColumn2.Caption = "Box Name"
        Me.TreeListColumn2.FieldName = "Box Name"
        Me.TreeListColumn2.MinWidth = 27
        Me.TreeListColumn2.Name = "TreeListColumn2"
        Me.TreeListColumn2.OptionsColumn.AllowEdit = False
        Me.TreeListColumn2.OptionsColumn.AllowSort = False
        Me.TreeListColumn2.Visible = True
        Me.TreeListColumn2.VisibleIndex = 0
        '
        'TreeListColumn1
        '
        Me.TreeListColumn1.Caption = "Box Status"
        Me.TreeListColumn1.FieldName = "Box Status"
        Me.TreeListColumn1.Name = "TreeListColumn1"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'pChangeProg
        '
        Me.pChangeProg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pChangeProg.Controls.Add(Me.rgProg)
        Me.pChangeProg.Controls.Add(Me.btnBoxProg)
        Me.pChangeProg.Location = New System.Drawing.Point(80, 206)
        Me.pChangeProg.Name = "pChangeProg"
        Me.pChangeProg.Size = New System.Drawing.Size(336, 28)
        Me.pChangeProg.TabIndex = 459
        Me.pChangeProg.Visible = False
        '
        'rgProg
        '
        Me.rgProg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgProg.Location = New System.Drawing.Point(154, 0)
        Me.rgProg.Name = "rgProg"
        Me.rgProg.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Move to Bay"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Check on Van")})
        Me.rgProg.Size = New System.Drawing.Size(182, 28)
        Me.rgProg.TabIndex = 459
        '
        'btnBoxProg
        '
        Me.btnBoxProg.Appearance.Options.UseTextOptions = True
        Me.btnBoxProg.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnBoxProg.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnBoxProg.ImageIndex = 6
        Me.btnBoxProg.ImageList = Me.ImageCollection2
        Me.btnBoxProg.Location = New System.Drawing.Point(0, 0)
        Me.btnBoxProg.Name = "btnBoxProg"
        Me.btnBoxProg.Size = New System.Drawing.Size(154, 28)
        Me.btnBoxProg.TabIndex = 458
        Me.btnBoxProg.Text = "Change Box Progress to"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(0, 68)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(77, 29)
        Me.LabelControl4.TabIndex = 8
        Me.LabelControl4.Text = "Boxes for this Order"
        '
        'lbBoxes
        '
        Me.lbBoxes.HorizontalScrollbar = True
        Me.lbBoxes.Location = New System.Drawing.Point(8, 120)
        Me.lbBoxes.Name = "lbBoxes"
        Me.lbBoxes.Size = New System.Drawing.Size(56, 40)
        Me.lbBoxes.TabIndex = 7
        Me.lbBoxes.Visible = False
        '
        'btnCreateBox
        '
        Me.btnCreateBox.Appearance.Options.UseTextOptions = True
        Me.btnCreateBox.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCreateBox.ImageIndex = 7
        Me.btnCreateBox.ImageList = Me.ImageCollection2
        Me.btnCreateBox.Location = New System.Drawing.Point(282, 8)
        Me.btnCreateBox.Name = "btnCreateBox"
        Me.btnCreateBox.Size = New System.Drawing.Size(134, 28)
        Me.btnCreateBox.TabIndex = 2
        Me.btnCreateBox.Text = "Create New Box"
        '
        'Barcode3
        '
        Me.Barcode3.ApplyTilde = True
        Me.Barcode3.BackColor = System.Drawing.Color.White
        Me.Barcode3.BarHeightCM = "0.500"
        Me.Barcode3.CaptionAbove = ""
        Me.Barcode3.CaptionBelow = ""
        Me.Barcode3.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode3.CaptionBottomSpace = "0.10"
        Me.Barcode3.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode3.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode3.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode3.CaptionTopSpace = "0.10"
        Me.Barcode3.CheckCharacter = True
        Me.Barcode3.CheckCharacterInText = False
        Me.Barcode3.CODABARStartChar = "A"
        Me.Barcode3.CODABARStopChar = "B"
        Me.Barcode3.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.SetAuto
        Me.Barcode3.DataToEncode = "1234567890"
        Me.Barcode3.DoPaint = True
        Me.Barcode3.FitControlToBarcode = True
        Me.Barcode3.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode3.ForeColor = System.Drawing.Color.Black
        Me.Barcode3.LeftMarginCM = "0.100"
        Me.Barcode3.Location = New System.Drawing.Point(8, 132)
        Me.Barcode3.Name = "Barcode3"
        Me.Barcode3.NarrowToWideRatio = "1.1"
        Me.Barcode3.PostnetHeightShort = "0.1270"
        Me.Barcode3.PostnetHeightTall = "0.3226"
        Me.Barcode3.PostnetSpacing = "0.066"
        Me.Barcode3.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.DPI200
        Me.Barcode3.ResolutionCustomDPI = "200.00"
        Me.Barcode3.ResolutionPrinterToUse = ""
        Me.Barcode3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode3.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.BarcodeRotate0
        Me.Barcode3.ShowText = False
        Me.Barcode3.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.None
        Me.Barcode3.Size = New System.Drawing.Size(97, 20)
        Me.Barcode3.SuppSeparationCM = "0.350"
        Me.Barcode3.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code39
        Me.Barcode3.TabIndex = 455
        Me.Barcode3.TextFontColor = System.Drawing.Color.Black
        Me.Barcode3.TextMarginCM = "0.010"
        Me.Barcode3.TopMarginCM = "0.010"
        Me.Barcode3.UPCESystem = "1"
        Me.Barcode3.Visible = False
        Me.Barcode3.XDimensionCM = "0.0010"
        Me.Barcode3.XDimensionMILS = "0.4000"
        '
        'Barcode2
        '
        Me.Barcode2.ApplyTilde = True
        Me.Barcode2.BackColor = System.Drawing.Color.White
        Me.Barcode2.BarHeightCM = "0.500"
        Me.Barcode2.CaptionAbove = ""
        Me.Barcode2.CaptionBelow = ""
        Me.Barcode2.CaptionBottomAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionBottomColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionBottomSpace = "0.10"
        Me.Barcode2.CaptionFontAbove = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionFontBelow = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.Barcode2.CaptionTopAlignment = System.Drawing.StringAlignment.Center
        Me.Barcode2.CaptionTopColor = System.Drawing.Color.Black
        Me.Barcode2.CaptionTopSpace = "0.10"
        Me.Barcode2.CheckCharacter = True
        Me.Barcode2.CheckCharacterInText = False
        Me.Barcode2.CODABARStartChar = "A"
        Me.Barcode2.CODABARStopChar = "B"
        Me.Barcode2.Code128Set = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Code128CharacterSets.SetAuto
        Me.Barcode2.DataToEncode = "1234567890"
        Me.Barcode2.DoPaint = True
        Me.Barcode2.FitControlToBarcode = True
        Me.Barcode2.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barcode2.ForeColor = System.Drawing.Color.Black
        Me.Barcode2.LeftMarginCM = "0.100"
        Me.Barcode2.Location = New System.Drawing.Point(8, 106)
        Me.Barcode2.Name = "Barcode2"
        Me.Barcode2.NarrowToWideRatio = "1.1"
        Me.Barcode2.PostnetHeightShort = "0.1270"
        Me.Barcode2.PostnetHeightTall = "0.3226"
        Me.Barcode2.PostnetSpacing = "0.066"
        Me.Barcode2.Resolution = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Resolutions.DPI200
        Me.Barcode2.ResolutionCustomDPI = "200.00"
        Me.Barcode2.ResolutionPrinterToUse = ""
        Me.Barcode2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Barcode2.RotationAngle = IDAutomation.Windows.Forms.LinearBarCode.Barcode.RotationAngles.BarcodeRotate0
        Me.Barcode2.ShowText = False
        Me.Barcode2.ShowTextLocation = IDAutomation.Windows.Forms.LinearBarCode.Barcode.HRTextPositions.None
        Me.Barcode2.Size = New System.Drawing.Size(97, 20)
        Me.Barcode2.SuppSeparationCM = "0.350"
        Me.Barcode2.SymbologyID = IDAutomation.Windows.Forms.LinearBarCode.Barcode.Symbologies.Code39
        Me.Barcode2.TabIndex = 454
        Me.Barcode2.TextFontColor = System.Drawing.Color.Black
        Me.Barcode2.TextMarginCM = "0.010"
        Me.Barcode2.TopMarginCM = "0.010"
        Me.Barcode2.UPCESystem = "1"
        Me.Barcode2.Visible = False
        Me.Barcode2.XDimensionCM = "0.0010"
        Me.Barcode2.XDimensionMILS = "0.4000"
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.Options.UseTextOptions = True
        Me.btnPrint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnPrint.ImageIndex = 5
        Me.btnPrint.ImageList = Me.ImageCollection2
        Me.btnPrint.Location = New System.Drawing.Point(282, 132)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(134, 28)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = "Print Box Labels"
        '
        'btnRemoveBox
        '
        Me.btnRemoveBox.Appearance.Options.UseTextOptions = True
        Me.btnRemoveBox.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveBox.ImageIndex = 2
        Me.btnRemoveBox.ImageList = Me.ImageCollection2
        Me.btnRemoveBox.Location = New System.Drawing.Point(282, 68)
        Me.btnRemoveBox.Name = "btnRemoveBox"
        Me.btnRemoveBox.Size = New System.Drawing.Size(134, 28)
        Me.btnRemoveBox.TabIndex = 5
        Me.btnRemoveBox.Text = "Delete Box"
        '
        'xtcBox
        '
        Me.xtcBox.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcBox.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcBox.Location = New System.Drawing.Point(0, 0)
        Me.xtcBox.Name = "xtcBox"
        Me.xtcBox.SelectedTabPage = Me.xtpBoxItems
        Me.xtcBox.Size = New System.Drawing.Size(882, 578)
        Me.xtcBox.TabIndex = 8
        Me.xtcBox.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpBoxItems, Me.xtpBoxMaint})
        '
        'xtpBoxItems
        '
        Me.xtpBoxItems.Controls.Add(Me.SplitContainerControl1)
        Me.xtpBoxItems.Name = "xtpBoxItems"
        Me.xtpBoxItems.Size = New System.Drawing.Size(873, 547)
        Me.xtpBoxItems.Text = "Order Items and Box Creation"
        '
        'xtpBoxMaint
        '
        Me.xtpBoxMaint.Controls.Add(Me.rgTick)
        Me.xtpBoxMaint.Controls.Add(Me.btnClearBoxType)
        Me.xtpBoxMaint.Controls.Add(Me.lblBoxID)
        Me.xtpBoxMaint.Controls.Add(Me.GridProdTypes)
        Me.xtpBoxMaint.Controls.Add(Me.LabelControl6)
        Me.xtpBoxMaint.Controls.Add(Me.btnUpdateBoxType)
        Me.xtpBoxMaint.Controls.Add(Me.GroupControl3)
        Me.xtpBoxMaint.Controls.Add(Me.btnCreateNewBoxType)
        Me.xtpBoxMaint.Controls.Add(Me.LabelControl5)
        Me.xtpBoxMaint.Controls.Add(Me.txtNewBoxTypeName)
        Me.xtpBoxMaint.Name = "xtpBoxMaint"
        Me.xtpBoxMaint.Size = New System.Drawing.Size(873, 547)
        Me.xtpBoxMaint.Text = "Box Type Maintenance"
        '
        'rgTick
        '
        Me.rgTick.Location = New System.Drawing.Point(476, 281)
        Me.rgTick.Name = "rgTick"
        Me.rgTick.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Tick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "UnTick All")})
        Me.rgTick.Size = New System.Drawing.Size(139, 26)
        Me.rgTick.TabIndex = 20
        '
        'btnClearBoxType
        '
        Me.btnClearBoxType.Appearance.Options.UseTextOptions = True
        Me.btnClearBoxType.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClearBoxType.ImageList = Me.ImageCollection2
        Me.btnClearBoxType.Location = New System.Drawing.Point(624, 280)
        Me.btnClearBoxType.Name = "btnClearBoxType"
        Me.btnClearBoxType.Size = New System.Drawing.Size(136, 28)
        Me.btnClearBoxType.TabIndex = 19
        Me.btnClearBoxType.Text = "Clear Details"
        '
        'lblBoxID
        '
        Me.lblBoxID.Appearance.Options.UseTextOptions = True
        Me.lblBoxID.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblBoxID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblBoxID.Location = New System.Drawing.Point(760, 24)
        Me.lblBoxID.Name = "lblBoxID"
        Me.lblBoxID.Size = New System.Drawing.Size(104, 24)
        Me.lblBoxID.TabIndex = 18
        Me.lblBoxID.Text = "0"
        Me.lblBoxID.Visible = False
        '
        'GridProdTypes
        '
        '
        'GridProdTypes.EmbeddedNavigator
        '
        Me.GridProdTypes.EmbeddedNavigator.Name = ""
        Me.GridProdTypes.Location = New System.Drawing.Point(472, 48)
        Me.GridProdTypes.MainView = Me.GridViewProdTypes
        Me.GridProdTypes.Name = "GridProdTypes"
        Me.GridProdTypes.Size = New System.Drawing.Size(288, 181)
        Me.GridProdTypes.TabIndex = 17
        Me.GridProdTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewProdTypes})
        '
        'GridViewProdTypes
        '
        Me.GridViewProdTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewProdTypes.GridControl = Me.GridProdTypes
        Me.GridViewProdTypes.Name = "GridViewProdTypes"
        Me.GridViewProdTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewProdTypes.OptionsView.ShowGroupPanel = False
        Me.GridViewProdTypes.OptionsView.ShowIndicator = False
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(368, 56)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(96, 40)
        Me.LabelControl6.TabIndex = 16
        Me.LabelControl6.Text = "To Contain these Product Types"
        '
        'btnUpdateBoxType
        '
        Me.btnUpdateBoxType.Appearance.Options.UseTextOptions = True
        Me.btnUpdateBoxType.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdateBoxType.ImageIndex = 6
        Me.btnUpdateBoxType.ImageList = Me.ImageCollection2
        Me.btnUpdateBoxType.Location = New System.Drawing.Point(624, 240)
        Me.btnUpdateBoxType.Name = "btnUpdateBoxType"
        Me.btnUpdateBoxType.Size = New System.Drawing.Size(136, 28)
        Me.btnUpdateBoxType.TabIndex = 13
        Me.btnUpdateBoxType.Text = "Update Box Type"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.GridBoxTypes)
        Me.GroupControl3.Controls.Add(Me.btnSpecial)
        Me.GroupControl3.Controls.Add(Me.btnDelBoxType)
        Me.GroupControl3.Controls.Add(Me.btnRefreshTypeList)
        Me.GroupControl3.Controls.Add(Me.TextEdit2)
        Me.GroupControl3.Controls.Add(Me.TextEdit3)
        Me.GroupControl3.Controls.Add(Me.TextEdit4)
        Me.GroupControl3.Controls.Add(Me.TextEdit5)
        Me.GroupControl3.Controls.Add(Me.TextEdit6)
        Me.GroupControl3.Controls.Add(Me.TextEdit7)
        Me.GroupControl3.Controls.Add(Me.TextEdit8)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(360, 547)
        Me.GroupControl3.TabIndex = 12
        Me.GroupControl3.Text = "Current Box Types"
        '
        'GridBoxTypes
        '
        Me.GridBoxTypes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridBoxTypes.EmbeddedNavigator
        '
        Me.GridBoxTypes.EmbeddedNavigator.Name = ""
        Me.GridBoxTypes.Location = New System.Drawing.Point(2, 20)
        Me.GridBoxTypes.MainView = Me.GridViewBoxTypes
        Me.GridBoxTypes.Name = "GridBoxTypes"
        Me.GridBoxTypes.Size = New System.Drawing.Size(356, 441)
        Me.GridBoxTypes.TabIndex = 8
        Me.GridBoxTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewBoxTypes})
        '
        'GridViewBoxTypes
        '
        Me.GridViewBoxTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewBoxTypes.GridControl = Me.GridBoxTypes
        Me.GridViewBoxTypes.Name = "GridViewBoxTypes"
        Me.GridViewBoxTypes.OptionsBehavior.Editable = False
        Me.GridViewBoxTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewBoxTypes.OptionsView.ShowGroupPanel = False
        Me.GridViewBoxTypes.OptionsView.ShowIndicator = False
        '
        'btnSpecial
        '
        Me.btnSpecial.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSpecial.ImageIndex = 3
        Me.btnSpecial.ImageList = Me.ImageCollection2
        Me.btnSpecial.Location = New System.Drawing.Point(2, 461)
        Me.btnSpecial.Name = "btnSpecial"
        Me.btnSpecial.Size = New System.Drawing.Size(356, 28)
        Me.btnSpecial.TabIndex = 17
        Me.btnSpecial.Text = "Set/UnSet Box Type as Special Process"
        '
        'btnDelBoxType
        '
        Me.btnDelBoxType.Appearance.Options.UseTextOptions = True
        Me.btnDelBoxType.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnDelBoxType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelBoxType.ImageIndex = 2
        Me.btnDelBoxType.ImageList = Me.ImageCollection2
        Me.btnDelBoxType.Location = New System.Drawing.Point(2, 489)
        Me.btnDelBoxType.Name = "btnDelBoxType"
        Me.btnDelBoxType.Size = New System.Drawing.Size(356, 28)
        Me.btnDelBoxType.TabIndex = 14
        Me.btnDelBoxType.Text = "Delete Box Type"
        '
        'btnRefreshTypeList
        '
        Me.btnRefreshTypeList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshTypeList.ImageList = Me.ImageCollection2
        Me.btnRefreshTypeList.Location = New System.Drawing.Point(2, 517)
        Me.btnRefreshTypeList.Name = "btnRefreshTypeList"
        Me.btnRefreshTypeList.Size = New System.Drawing.Size(356, 28)
        Me.btnRefreshTypeList.TabIndex = 16
        Me.btnRefreshTypeList.Text = "Refresh List"
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(104, 328)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(184, 20)
        Me.TextEdit2.TabIndex = 15
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(104, 304)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(184, 20)
        Me.TextEdit3.TabIndex = 14
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(104, 280)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(184, 20)
        Me.TextEdit4.TabIndex = 13
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(104, 256)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(184, 20)
        Me.TextEdit5.TabIndex = 12
        '
        'TextEdit6
        '
        Me.TextEdit6.Location = New System.Drawing.Point(104, 232)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Size = New System.Drawing.Size(184, 20)
        Me.TextEdit6.TabIndex = 11
        '
        'TextEdit7
        '
        Me.TextEdit7.Location = New System.Drawing.Point(104, 208)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Size = New System.Drawing.Size(184, 20)
        Me.TextEdit7.TabIndex = 10
        Me.TextEdit7.Visible = False
        '
        'TextEdit8
        '
        Me.TextEdit8.Location = New System.Drawing.Point(104, 184)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Size = New System.Drawing.Size(184, 20)
        Me.TextEdit8.TabIndex = 9
        Me.TextEdit8.Visible = False
        '
        'btnCreateNewBoxType
        '
        Me.btnCreateNewBoxType.Appearance.Options.UseTextOptions = True
        Me.btnCreateNewBoxType.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCreateNewBoxType.ImageIndex = 7
        Me.btnCreateNewBoxType.ImageList = Me.ImageCollection2
        Me.btnCreateNewBoxType.Location = New System.Drawing.Point(472, 240)
        Me.btnCreateNewBoxType.Name = "btnCreateNewBoxType"
        Me.btnCreateNewBoxType.Size = New System.Drawing.Size(144, 28)
        Me.btnCreateNewBoxType.TabIndex = 6
        Me.btnCreateNewBoxType.Text = "Create New Box Type"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(360, 24)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(104, 24)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "New Box Type Name"
        '
        'txtNewBoxTypeName
        '
        Me.txtNewBoxTypeName.Location = New System.Drawing.Point(472, 24)
        Me.txtNewBoxTypeName.Name = "txtNewBoxTypeName"
        Me.txtNewBoxTypeName.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNewBoxTypeName.Properties.Appearance.Options.UseBackColor = True
        Me.txtNewBoxTypeName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewBoxTypeName.Properties.MaxLength = 40
        Me.txtNewBoxTypeName.Size = New System.Drawing.Size(288, 20)
        Me.txtNewBoxTypeName.TabIndex = 5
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
        Me.BarButtonItem1.Caption = "Tick All By Code"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Un-Tick All By Code"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Tick All"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Un-Tick All"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'frmBoxColl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcBox)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmBoxColl"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pItemKey, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pItemKey.ResumeLayout(False)
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActWkNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustRef.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActDelDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrdDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShowroomNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDelName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.GridItemFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewItemFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxShowAll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.chkboxLabel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFindOrder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridBoxItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewBoxItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.GridNewBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewNewBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxIncSubBoxes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TreeListDoors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pChangeProg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pChangeProg.ResumeLayout(False)
        CType(Me.rgProg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbBoxes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcBox.ResumeLayout(False)
        Me.xtpBoxItems.ResumeLayout(False)
        Me.xtpBoxMaint.ResumeLayout(False)
        CType(Me.rgTick.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GridBoxTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewBoxTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewBoxTypeName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
