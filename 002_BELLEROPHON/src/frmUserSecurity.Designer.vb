Partial Class frmUserSecurity
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserSecurity))
        Me.RibSec = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bbiView = New DevExpress.XtraBars.BarButtonItem
        Me.bbiGroupAdmin = New DevExpress.XtraBars.BarButtonItem
        Me.bbiGroupSecAcc = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSysBtnMaint = New DevExpress.XtraBars.BarButtonItem
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.xtcUserSec = New DevExpress.XtraTab.XtraTabControl
        Me.xtpView = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl8 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.GridUsers = New DevExpress.XtraGrid.GridControl
        Me.GridViewUsers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SplitContainerControl9 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl10 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcUserGroups = New DevExpress.XtraEditors.GroupControl
        Me.GridGroupsForUser = New DevExpress.XtraGrid.GridControl
        Me.GridViewGroupsForUser = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.GridBtnsForGroup = New DevExpress.XtraGrid.GridControl
        Me.GridViewBtnsForGroup = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnEx = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl
        Me.GridUserEx = New DevExpress.XtraGrid.GridControl
        Me.GridViewUserEx = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRemoveEx = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.xtpGroupAdmin = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcGroups = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl
        Me.txtNewGroup = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddNewGroup = New DevExpress.XtraEditors.SimpleButton
        Me.btnRenameGroup = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelGroup = New DevExpress.XtraEditors.SimpleButton
        Me.GridGroups = New DevExpress.XtraGrid.GridControl
        Me.GridViewGroups = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcUsersInGroup = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl
        Me.cbAddUserToGroup = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddUserToGroup = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveUserFromGroup = New DevExpress.XtraEditors.SimpleButton
        Me.GridUsersInGroup = New DevExpress.XtraGrid.GridControl
        Me.GridViewUsersInGroup = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.xtpGroupSecAcc = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GridSecAccGroups = New DevExpress.XtraGrid.GridControl
        Me.GridViewSecAccGroups = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcGroupSecAcc = New DevExpress.XtraEditors.GroupControl
        Me.GridSecAccItems = New DevExpress.XtraGrid.GridControl
        Me.GridViewSecAccItems = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.btnRemoveSecAcc = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.GridSecAccAllBtns = New DevExpress.XtraGrid.GridControl
        Me.GridViewSecAccAllBtns = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.btnAddBtnToGroup = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.xtpSysBtnMaint = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl4 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl5 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.GridModules = New DevExpress.XtraGrid.GridControl
        Me.GridViewModules = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.txtMod = New DevExpress.XtraEditors.TextEdit
        Me.btnAddNewMod = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelMod = New DevExpress.XtraEditors.SimpleButton
        Me.SplitContainerControl6 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.GridForms = New DevExpress.XtraGrid.GridControl
        Me.GridViewForms = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.txtScreenName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddNewScreen = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.cboxFormName = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.btnDelScreen = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.GridButtons = New DevExpress.XtraGrid.GridControl
        Me.GridViewButtons = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.txtBtnText = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.btnAddNewBtn = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.cboxBtnName = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.btnDelBtn = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.SplitContainerControl7 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GridUserBtns = New DevExpress.XtraGrid.GridControl
        Me.GridViewUserBtns = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRemoveFromUser = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.btnAddToUser = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.cboxUser = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnShowAccess = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.pTop = New System.Windows.Forms.Panel
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcUserSec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcUserSec.SuspendLayout()
        Me.xtpView.SuspendLayout()
        CType(Me.SplitContainerControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl8.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl9.SuspendLayout()
        CType(Me.SplitContainerControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl10.SuspendLayout()
        CType(Me.gcUserGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcUserGroups.SuspendLayout()
        CType(Me.GridGroupsForUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewGroupsForUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.GridBtnsForGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewBtnsForGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.GridUserEx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewUserEx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpGroupAdmin.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcGroups.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl13.SuspendLayout()
        CType(Me.txtNewGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcUsersInGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcUsersInGroup.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.cbAddUserToGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridUsersInGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewUsersInGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpGroupSecAcc.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridSecAccGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSecAccGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcGroupSecAcc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcGroupSecAcc.SuspendLayout()
        CType(Me.GridSecAccItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSecAccItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GridSecAccAllBtns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSecAccAllBtns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.xtpSysBtnMaint.SuspendLayout()
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl4.SuspendLayout()
        CType(Me.SplitContainerControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl5.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.GridModules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewModules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.txtMod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl6.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.GridForms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewForms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.txtScreenName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.cboxFormName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.GridButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.txtBtnText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.cboxBtnName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.SplitContainerControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl7.SuspendLayout()
        CType(Me.GridUserBtns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewUserBtns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.cboxUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibSec
        '
        Me.RibSec.ApplicationButtonKeyTip = ""
        Me.RibSec.ApplicationIcon = Nothing
        Me.RibSec.Images = Me.ImageCollection1
        Me.RibSec.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiView, Me.bbiGroupAdmin, Me.bbiGroupSecAcc, Me.bbiSysBtnMaint})
        Me.RibSec.Location = New System.Drawing.Point(0, 13)
        Me.RibSec.MaxItemId = 14
        Me.RibSec.Name = "RibSec"
        Me.RibSec.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibSec.SelectedPage = Me.RibbonPage1
        Me.RibSec.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibSec.ShowToolbarCustomizeItem = False
        Me.RibSec.Size = New System.Drawing.Size(844, 94)
        Me.RibSec.Toolbar.ShowCustomizeItem = False
        Me.RibSec.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bbiView
        '
        Me.bbiView.Caption = "View User Group Security and Configure Exclusions"
        Me.bbiView.Id = 3
        Me.bbiView.ImageIndex = 0
        Me.bbiView.Name = "bbiView"
        Me.bbiView.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiGroupAdmin
        '
        Me.bbiGroupAdmin.Caption = "Group and User Assignment"
        Me.bbiGroupAdmin.Id = 8
        Me.bbiGroupAdmin.ImageIndex = 1
        Me.bbiGroupAdmin.Name = "bbiGroupAdmin"
        Me.bbiGroupAdmin.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiGroupSecAcc
        '
        Me.bbiGroupSecAcc.Caption = "Group Button Access"
        Me.bbiGroupSecAcc.Id = 11
        Me.bbiGroupSecAcc.ImageIndex = 2
        Me.bbiGroupSecAcc.Name = "bbiGroupSecAcc"
        Me.bbiGroupSecAcc.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiSysBtnMaint
        '
        Me.bbiSysBtnMaint.Caption = "System Button Maintenance"
        Me.bbiSysBtnMaint.Id = 12
        Me.bbiSysBtnMaint.ImageIndex = 3
        Me.bbiSysBtnMaint.Name = "bbiSysBtnMaint"
        Me.bbiSysBtnMaint.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
        Me.RibbonPage1.KeyTip = ""
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "User Security"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiView)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiGroupAdmin)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiGroupSecAcc)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiSysBtnMaint)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.ShowCaptionButton = False
        Me.RibbonPageGroup2.Text = "Security Options"
        '
        'xtcUserSec
        '
        Me.xtcUserSec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcUserSec.Location = New System.Drawing.Point(0, 107)
        Me.xtcUserSec.Name = "xtcUserSec"
        Me.xtcUserSec.SelectedTabPage = Me.xtpView
        Me.xtcUserSec.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.xtcUserSec.Size = New System.Drawing.Size(844, 460)
        Me.xtcUserSec.TabIndex = 7
        Me.xtcUserSec.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpView, Me.xtpGroupAdmin, Me.xtpGroupSecAcc, Me.xtpSysBtnMaint})
        '
        'xtpView
        '
        Me.xtpView.Controls.Add(Me.SplitContainerControl8)
        Me.xtpView.Controls.Add(Me.LabelControl2)
        Me.xtpView.Name = "xtpView"
        Me.xtpView.Size = New System.Drawing.Size(835, 451)
        Me.xtpView.Text = "View User Group Security and Configure Exclusions"
        '
        'SplitContainerControl8
        '
        Me.SplitContainerControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl8.Location = New System.Drawing.Point(0, 13)
        Me.SplitContainerControl8.Name = "SplitContainerControl8"
        '
        'SplitContainerControl8.Panel1
        '
        Me.SplitContainerControl8.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl8.Panel1.Text = "Panel1"
        '
        'SplitContainerControl8.Panel2
        '
        Me.SplitContainerControl8.Panel2.Controls.Add(Me.SplitContainerControl9)
        Me.SplitContainerControl8.Panel2.Text = "Panel2"
        Me.SplitContainerControl8.Size = New System.Drawing.Size(835, 438)
        Me.SplitContainerControl8.SplitterPosition = 240
        Me.SplitContainerControl8.TabIndex = 12
        Me.SplitContainerControl8.Text = "SplitContainerControl8"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.GridUsers)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(234, 432)
        Me.GroupControl2.TabIndex = 10
        Me.GroupControl2.Text = "Current Users"
        '
        'GridUsers
        '
        Me.GridUsers.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridUsers.EmbeddedNavigator
        '
        Me.GridUsers.EmbeddedNavigator.Name = ""
        Me.GridUsers.Location = New System.Drawing.Point(2, 20)
        Me.GridUsers.MainView = Me.GridViewUsers
        Me.GridUsers.Name = "GridUsers"
        Me.GridUsers.Size = New System.Drawing.Size(230, 410)
        Me.GridUsers.TabIndex = 8
        Me.GridUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewUsers})
        '
        'GridViewUsers
        '
        Me.GridViewUsers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewUsers.GridControl = Me.GridUsers
        Me.GridViewUsers.Name = "GridViewUsers"
        Me.GridViewUsers.OptionsBehavior.Editable = False
        Me.GridViewUsers.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewUsers.OptionsView.ColumnAutoWidth = False
        Me.GridViewUsers.OptionsView.ShowGroupPanel = False
        Me.GridViewUsers.OptionsView.ShowIndicator = False
        '
        'SplitContainerControl9
        '
        Me.SplitContainerControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl9.Horizontal = False
        Me.SplitContainerControl9.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl9.Name = "SplitContainerControl9"
        '
        'SplitContainerControl9.Panel1
        '
        Me.SplitContainerControl9.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl9.Panel1.Controls.Add(Me.SplitContainerControl10)
        Me.SplitContainerControl9.Panel1.Text = "Panel1"
        '
        'SplitContainerControl9.Panel2
        '
        Me.SplitContainerControl9.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl9.Panel2.Controls.Add(Me.GroupControl9)
        Me.SplitContainerControl9.Panel2.Controls.Add(Me.btnRemoveEx)
        Me.SplitContainerControl9.Panel2.Text = "Panel2"
        Me.SplitContainerControl9.Size = New System.Drawing.Size(583, 432)
        Me.SplitContainerControl9.SplitterPosition = 202
        Me.SplitContainerControl9.TabIndex = 0
        Me.SplitContainerControl9.Text = "SplitContainerControl9"
        '
        'SplitContainerControl10
        '
        Me.SplitContainerControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl10.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl10.Name = "SplitContainerControl10"
        '
        'SplitContainerControl10.Panel1
        '
        Me.SplitContainerControl10.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl10.Panel1.Controls.Add(Me.gcUserGroups)
        Me.SplitContainerControl10.Panel1.Text = "Panel1"
        '
        'SplitContainerControl10.Panel2
        '
        Me.SplitContainerControl10.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl10.Panel2.Controls.Add(Me.GroupControl8)
        Me.SplitContainerControl10.Panel2.Controls.Add(Me.btnEx)
        Me.SplitContainerControl10.Panel2.Text = "Panel2"
        Me.SplitContainerControl10.Size = New System.Drawing.Size(583, 202)
        Me.SplitContainerControl10.SplitterPosition = 247
        Me.SplitContainerControl10.TabIndex = 0
        Me.SplitContainerControl10.Text = "SplitContainerControl10"
        '
        'gcUserGroups
        '
        Me.gcUserGroups.Controls.Add(Me.GridGroupsForUser)
        Me.gcUserGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcUserGroups.Location = New System.Drawing.Point(0, 0)
        Me.gcUserGroups.Name = "gcUserGroups"
        Me.gcUserGroups.Size = New System.Drawing.Size(247, 202)
        Me.gcUserGroups.TabIndex = 11
        '
        'GridGroupsForUser
        '
        Me.GridGroupsForUser.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridGroupsForUser.EmbeddedNavigator
        '
        Me.GridGroupsForUser.EmbeddedNavigator.Name = ""
        Me.GridGroupsForUser.Location = New System.Drawing.Point(2, 20)
        Me.GridGroupsForUser.MainView = Me.GridViewGroupsForUser
        Me.GridGroupsForUser.Name = "GridGroupsForUser"
        Me.GridGroupsForUser.Size = New System.Drawing.Size(243, 180)
        Me.GridGroupsForUser.TabIndex = 9
        Me.GridGroupsForUser.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewGroupsForUser})
        '
        'GridViewGroupsForUser
        '
        Me.GridViewGroupsForUser.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewGroupsForUser.GridControl = Me.GridGroupsForUser
        Me.GridViewGroupsForUser.Name = "GridViewGroupsForUser"
        Me.GridViewGroupsForUser.OptionsBehavior.Editable = False
        Me.GridViewGroupsForUser.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewGroupsForUser.OptionsView.ColumnAutoWidth = False
        Me.GridViewGroupsForUser.OptionsView.ShowGroupPanel = False
        Me.GridViewGroupsForUser.OptionsView.ShowIndicator = False
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.GridBtnsForGroup)
        Me.GroupControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl8.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(330, 178)
        Me.GroupControl8.TabIndex = 12
        '
        'GridBtnsForGroup
        '
        Me.GridBtnsForGroup.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridBtnsForGroup.EmbeddedNavigator
        '
        Me.GridBtnsForGroup.EmbeddedNavigator.Name = ""
        Me.GridBtnsForGroup.Location = New System.Drawing.Point(2, 20)
        Me.GridBtnsForGroup.MainView = Me.GridViewBtnsForGroup
        Me.GridBtnsForGroup.Name = "GridBtnsForGroup"
        Me.GridBtnsForGroup.Size = New System.Drawing.Size(326, 156)
        Me.GridBtnsForGroup.TabIndex = 9
        Me.GridBtnsForGroup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewBtnsForGroup})
        '
        'GridViewBtnsForGroup
        '
        Me.GridViewBtnsForGroup.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewBtnsForGroup.GridControl = Me.GridBtnsForGroup
        Me.GridViewBtnsForGroup.Name = "GridViewBtnsForGroup"
        Me.GridViewBtnsForGroup.OptionsBehavior.Editable = False
        Me.GridViewBtnsForGroup.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewBtnsForGroup.OptionsSelection.MultiSelect = True
        Me.GridViewBtnsForGroup.OptionsView.ColumnAutoWidth = False
        Me.GridViewBtnsForGroup.OptionsView.ShowGroupPanel = False
        Me.GridViewBtnsForGroup.OptionsView.ShowIndicator = False
        '
        'btnEx
        '
        Me.btnEx.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnEx.Location = New System.Drawing.Point(0, 178)
        Me.btnEx.Name = "btnEx"
        Me.btnEx.Size = New System.Drawing.Size(330, 24)
        Me.btnEx.TabIndex = 13
        Me.btnEx.Text = "Exclude Selected for User"
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.GridUserEx)
        Me.GroupControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl9.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(583, 200)
        Me.GroupControl9.TabIndex = 12
        '
        'GridUserEx
        '
        Me.GridUserEx.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridUserEx.EmbeddedNavigator
        '
        Me.GridUserEx.EmbeddedNavigator.Name = ""
        Me.GridUserEx.Location = New System.Drawing.Point(2, 20)
        Me.GridUserEx.MainView = Me.GridViewUserEx
        Me.GridUserEx.Name = "GridUserEx"
        Me.GridUserEx.Size = New System.Drawing.Size(579, 178)
        Me.GridUserEx.TabIndex = 9
        Me.GridUserEx.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewUserEx})
        '
        'GridViewUserEx
        '
        Me.GridViewUserEx.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewUserEx.GridControl = Me.GridUserEx
        Me.GridViewUserEx.Name = "GridViewUserEx"
        Me.GridViewUserEx.OptionsBehavior.Editable = False
        Me.GridViewUserEx.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewUserEx.OptionsSelection.MultiSelect = True
        Me.GridViewUserEx.OptionsView.ColumnAutoWidth = False
        Me.GridViewUserEx.OptionsView.ShowGroupPanel = False
        Me.GridViewUserEx.OptionsView.ShowIndicator = False
        '
        'btnRemoveEx
        '
        Me.btnRemoveEx.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveEx.Location = New System.Drawing.Point(0, 200)
        Me.btnRemoveEx.Name = "btnRemoveEx"
        Me.btnRemoveEx.Size = New System.Drawing.Size(583, 24)
        Me.btnRemoveEx.TabIndex = 14
        Me.btnRemoveEx.Text = "Remove Selected Exclusions for User"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(835, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "View User Group Security and Configure Exclusions"
        '
        'xtpGroupAdmin
        '
        Me.xtpGroupAdmin.Controls.Add(Me.SplitContainerControl1)
        Me.xtpGroupAdmin.Controls.Add(Me.LabelControl1)
        Me.xtpGroupAdmin.Name = "xtpGroupAdmin"
        Me.xtpGroupAdmin.Size = New System.Drawing.Size(835, 450)
        Me.xtpGroupAdmin.Text = "Group and User Assignment"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 13)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcGroups)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gcUsersInGroup)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(835, 437)
        Me.SplitContainerControl1.SplitterPosition = 409
        Me.SplitContainerControl1.TabIndex = 12
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gcGroups
        '
        Me.gcGroups.Controls.Add(Me.PanelControl1)
        Me.gcGroups.Controls.Add(Me.GridGroups)
        Me.gcGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcGroups.Location = New System.Drawing.Point(0, 0)
        Me.gcGroups.Name = "gcGroups"
        Me.gcGroups.Size = New System.Drawing.Size(403, 431)
        Me.gcGroups.TabIndex = 10
        Me.gcGroups.Text = "User Security Groups"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.PanelControl13)
        Me.PanelControl1.Controls.Add(Me.btnAddNewGroup)
        Me.PanelControl1.Controls.Add(Me.btnRenameGroup)
        Me.PanelControl1.Controls.Add(Me.btnDelGroup)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(224, 333)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(177, 96)
        Me.PanelControl1.TabIndex = 12
        '
        'PanelControl13
        '
        Me.PanelControl13.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl13.Controls.Add(Me.txtNewGroup)
        Me.PanelControl13.Controls.Add(Me.LabelControl12)
        Me.PanelControl13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl13.Location = New System.Drawing.Point(0, 2)
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(177, 22)
        Me.PanelControl13.TabIndex = 13
        '
        'txtNewGroup
        '
        Me.txtNewGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNewGroup.EditValue = ""
        Me.txtNewGroup.Location = New System.Drawing.Point(59, 0)
        Me.txtNewGroup.Name = "txtNewGroup"
        Me.txtNewGroup.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNewGroup.Properties.MaxLength = 30
        Me.txtNewGroup.Size = New System.Drawing.Size(118, 20)
        Me.txtNewGroup.TabIndex = 10
        '
        'LabelControl12
        '
        Me.LabelControl12.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl12.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl12.TabIndex = 16
        Me.LabelControl12.Text = "Group Name"
        '
        'btnAddNewGroup
        '
        Me.btnAddNewGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddNewGroup.Location = New System.Drawing.Point(0, 24)
        Me.btnAddNewGroup.Name = "btnAddNewGroup"
        Me.btnAddNewGroup.Size = New System.Drawing.Size(177, 24)
        Me.btnAddNewGroup.TabIndex = 1
        Me.btnAddNewGroup.Text = "Add New Group"
        '
        'btnRenameGroup
        '
        Me.btnRenameGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRenameGroup.Location = New System.Drawing.Point(0, 48)
        Me.btnRenameGroup.Name = "btnRenameGroup"
        Me.btnRenameGroup.Size = New System.Drawing.Size(177, 24)
        Me.btnRenameGroup.TabIndex = 12
        Me.btnRenameGroup.Text = "Rename Group"
        '
        'btnDelGroup
        '
        Me.btnDelGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelGroup.Location = New System.Drawing.Point(0, 72)
        Me.btnDelGroup.Name = "btnDelGroup"
        Me.btnDelGroup.Size = New System.Drawing.Size(177, 24)
        Me.btnDelGroup.TabIndex = 11
        Me.btnDelGroup.Text = "Remove Group"
        '
        'GridGroups
        '
        Me.GridGroups.Dock = System.Windows.Forms.DockStyle.Left
        '
        'GridGroups.EmbeddedNavigator
        '
        Me.GridGroups.EmbeddedNavigator.Name = ""
        Me.GridGroups.Location = New System.Drawing.Point(2, 20)
        Me.GridGroups.MainView = Me.GridViewGroups
        Me.GridGroups.Name = "GridGroups"
        Me.GridGroups.Size = New System.Drawing.Size(222, 409)
        Me.GridGroups.TabIndex = 9
        Me.GridGroups.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewGroups})
        '
        'GridViewGroups
        '
        Me.GridViewGroups.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewGroups.GridControl = Me.GridGroups
        Me.GridViewGroups.Name = "GridViewGroups"
        Me.GridViewGroups.OptionsBehavior.Editable = False
        Me.GridViewGroups.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewGroups.OptionsView.ColumnAutoWidth = False
        Me.GridViewGroups.OptionsView.ShowGroupPanel = False
        Me.GridViewGroups.OptionsView.ShowIndicator = False
        '
        'gcUsersInGroup
        '
        Me.gcUsersInGroup.Controls.Add(Me.PanelControl2)
        Me.gcUsersInGroup.Controls.Add(Me.GridUsersInGroup)
        Me.gcUsersInGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcUsersInGroup.Location = New System.Drawing.Point(0, 0)
        Me.gcUsersInGroup.Name = "gcUsersInGroup"
        Me.gcUsersInGroup.Size = New System.Drawing.Size(414, 431)
        Me.gcUsersInGroup.TabIndex = 11
        Me.gcUsersInGroup.Text = "Users Assigned to Group"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.PanelControl12)
        Me.PanelControl2.Controls.Add(Me.btnAddUserToGroup)
        Me.PanelControl2.Controls.Add(Me.btnRemoveUserFromGroup)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(224, 355)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(188, 74)
        Me.PanelControl2.TabIndex = 15
        '
        'PanelControl12
        '
        Me.PanelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl12.Controls.Add(Me.cbAddUserToGroup)
        Me.PanelControl12.Controls.Add(Me.LabelControl11)
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl12.Location = New System.Drawing.Point(0, 2)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(188, 24)
        Me.PanelControl12.TabIndex = 16
        '
        'cbAddUserToGroup
        '
        Me.cbAddUserToGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbAddUserToGroup.Location = New System.Drawing.Point(52, 0)
        Me.cbAddUserToGroup.Name = "cbAddUserToGroup"
        Me.cbAddUserToGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbAddUserToGroup.Size = New System.Drawing.Size(136, 20)
        Me.cbAddUserToGroup.TabIndex = 14
        '
        'LabelControl11
        '
        Me.LabelControl11.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl11.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl11.TabIndex = 15
        Me.LabelControl11.Text = "User Name"
        '
        'btnAddUserToGroup
        '
        Me.btnAddUserToGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddUserToGroup.Location = New System.Drawing.Point(0, 26)
        Me.btnAddUserToGroup.Name = "btnAddUserToGroup"
        Me.btnAddUserToGroup.Size = New System.Drawing.Size(188, 24)
        Me.btnAddUserToGroup.TabIndex = 12
        Me.btnAddUserToGroup.Text = "Add User to Group"
        '
        'btnRemoveUserFromGroup
        '
        Me.btnRemoveUserFromGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveUserFromGroup.Location = New System.Drawing.Point(0, 50)
        Me.btnRemoveUserFromGroup.Name = "btnRemoveUserFromGroup"
        Me.btnRemoveUserFromGroup.Size = New System.Drawing.Size(188, 24)
        Me.btnRemoveUserFromGroup.TabIndex = 13
        Me.btnRemoveUserFromGroup.Text = "Remove User from Group"
        '
        'GridUsersInGroup
        '
        Me.GridUsersInGroup.Dock = System.Windows.Forms.DockStyle.Left
        '
        'GridUsersInGroup.EmbeddedNavigator
        '
        Me.GridUsersInGroup.EmbeddedNavigator.Name = ""
        Me.GridUsersInGroup.Location = New System.Drawing.Point(2, 20)
        Me.GridUsersInGroup.MainView = Me.GridViewUsersInGroup
        Me.GridUsersInGroup.Name = "GridUsersInGroup"
        Me.GridUsersInGroup.Size = New System.Drawing.Size(222, 409)
        Me.GridUsersInGroup.TabIndex = 10
        Me.GridUsersInGroup.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewUsersInGroup})
        '
        'GridViewUsersInGroup
        '
        Me.GridViewUsersInGroup.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewUsersInGroup.GridControl = Me.GridUsersInGroup
        Me.GridViewUsersInGroup.Name = "GridViewUsersInGroup"
        Me.GridViewUsersInGroup.OptionsBehavior.Editable = False
        Me.GridViewUsersInGroup.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewUsersInGroup.OptionsView.ColumnAutoWidth = False
        Me.GridViewUsersInGroup.OptionsView.ShowGroupPanel = False
        Me.GridViewUsersInGroup.OptionsView.ShowIndicator = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(835, 13)
        Me.LabelControl1.TabIndex = 8
        Me.LabelControl1.Text = "Group and User Assignment"
        '
        'xtpGroupSecAcc
        '
        Me.xtpGroupSecAcc.Controls.Add(Me.SplitContainerControl2)
        Me.xtpGroupSecAcc.Controls.Add(Me.LabelControl4)
        Me.xtpGroupSecAcc.Name = "xtpGroupSecAcc"
        Me.xtpGroupSecAcc.Size = New System.Drawing.Size(835, 450)
        Me.xtpGroupSecAcc.Text = "Group Button Access"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 13)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.SplitContainerControl3)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupControl3)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(835, 437)
        Me.SplitContainerControl2.SplitterPosition = 153
        Me.SplitContainerControl2.TabIndex = 15
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.gcGroupSecAcc)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(829, 147)
        Me.SplitContainerControl3.SplitterPosition = 361
        Me.SplitContainerControl3.TabIndex = 0
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridSecAccGroups)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(361, 147)
        Me.GroupControl1.TabIndex = 11
        Me.GroupControl1.Text = "User Security Groups"
        '
        'GridSecAccGroups
        '
        Me.GridSecAccGroups.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridSecAccGroups.EmbeddedNavigator
        '
        Me.GridSecAccGroups.EmbeddedNavigator.Name = ""
        Me.GridSecAccGroups.Location = New System.Drawing.Point(2, 20)
        Me.GridSecAccGroups.MainView = Me.GridViewSecAccGroups
        Me.GridSecAccGroups.Name = "GridSecAccGroups"
        Me.GridSecAccGroups.Size = New System.Drawing.Size(357, 125)
        Me.GridSecAccGroups.TabIndex = 9
        Me.GridSecAccGroups.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSecAccGroups})
        '
        'GridViewSecAccGroups
        '
        Me.GridViewSecAccGroups.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewSecAccGroups.GridControl = Me.GridSecAccGroups
        Me.GridViewSecAccGroups.Name = "GridViewSecAccGroups"
        Me.GridViewSecAccGroups.OptionsBehavior.Editable = False
        Me.GridViewSecAccGroups.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewSecAccGroups.OptionsView.ColumnAutoWidth = False
        Me.GridViewSecAccGroups.OptionsView.ShowGroupPanel = False
        Me.GridViewSecAccGroups.OptionsView.ShowIndicator = False
        '
        'gcGroupSecAcc
        '
        Me.gcGroupSecAcc.Controls.Add(Me.GridSecAccItems)
        Me.gcGroupSecAcc.Controls.Add(Me.PanelControl4)
        Me.gcGroupSecAcc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcGroupSecAcc.Location = New System.Drawing.Point(0, 0)
        Me.gcGroupSecAcc.Name = "gcGroupSecAcc"
        Me.gcGroupSecAcc.Size = New System.Drawing.Size(462, 147)
        Me.gcGroupSecAcc.TabIndex = 12
        '
        'GridSecAccItems
        '
        Me.GridSecAccItems.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridSecAccItems.EmbeddedNavigator
        '
        Me.GridSecAccItems.EmbeddedNavigator.Name = ""
        Me.GridSecAccItems.Location = New System.Drawing.Point(2, 20)
        Me.GridSecAccItems.MainView = Me.GridViewSecAccItems
        Me.GridSecAccItems.Name = "GridSecAccItems"
        Me.GridSecAccItems.Size = New System.Drawing.Size(458, 95)
        Me.GridSecAccItems.TabIndex = 10
        Me.GridSecAccItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSecAccItems})
        '
        'GridViewSecAccItems
        '
        Me.GridViewSecAccItems.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewSecAccItems.GridControl = Me.GridSecAccItems
        Me.GridViewSecAccItems.Name = "GridViewSecAccItems"
        Me.GridViewSecAccItems.OptionsBehavior.Editable = False
        Me.GridViewSecAccItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewSecAccItems.OptionsSelection.MultiSelect = True
        Me.GridViewSecAccItems.OptionsView.ColumnAutoWidth = False
        Me.GridViewSecAccItems.OptionsView.ShowGroupPanel = False
        Me.GridViewSecAccItems.OptionsView.ShowIndicator = False
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.btnRemoveSecAcc)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(2, 115)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(458, 30)
        Me.PanelControl4.TabIndex = 14
        '
        'btnRemoveSecAcc
        '
        Me.btnRemoveSecAcc.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveSecAcc.Location = New System.Drawing.Point(3, 3)
        Me.btnRemoveSecAcc.Name = "btnRemoveSecAcc"
        Me.btnRemoveSecAcc.Size = New System.Drawing.Size(452, 24)
        Me.btnRemoveSecAcc.TabIndex = 1
        Me.btnRemoveSecAcc.Text = "Remove Access to Selected Buttons from Group"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.GridSecAccAllBtns)
        Me.GroupControl3.Controls.Add(Me.PanelControl3)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(829, 272)
        Me.GroupControl3.TabIndex = 14
        Me.GroupControl3.Text = "Current Buttons setup within the System"
        '
        'GridSecAccAllBtns
        '
        Me.GridSecAccAllBtns.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridSecAccAllBtns.EmbeddedNavigator
        '
        Me.GridSecAccAllBtns.EmbeddedNavigator.Name = ""
        Me.GridSecAccAllBtns.Location = New System.Drawing.Point(2, 20)
        Me.GridSecAccAllBtns.MainView = Me.GridViewSecAccAllBtns
        Me.GridSecAccAllBtns.Name = "GridSecAccAllBtns"
        Me.GridSecAccAllBtns.Size = New System.Drawing.Size(825, 220)
        Me.GridSecAccAllBtns.TabIndex = 10
        Me.GridSecAccAllBtns.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSecAccAllBtns})
        '
        'GridViewSecAccAllBtns
        '
        Me.GridViewSecAccAllBtns.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewSecAccAllBtns.GridControl = Me.GridSecAccAllBtns
        Me.GridViewSecAccAllBtns.Name = "GridViewSecAccAllBtns"
        Me.GridViewSecAccAllBtns.OptionsBehavior.Editable = False
        Me.GridViewSecAccAllBtns.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewSecAccAllBtns.OptionsSelection.MultiSelect = True
        Me.GridViewSecAccAllBtns.OptionsView.ColumnAutoWidth = False
        Me.GridViewSecAccAllBtns.OptionsView.ShowGroupPanel = False
        Me.GridViewSecAccAllBtns.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.btnAddBtnToGroup)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(2, 240)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(825, 30)
        Me.PanelControl3.TabIndex = 13
        '
        'btnAddBtnToGroup
        '
        Me.btnAddBtnToGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddBtnToGroup.Location = New System.Drawing.Point(3, 3)
        Me.btnAddBtnToGroup.Name = "btnAddBtnToGroup"
        Me.btnAddBtnToGroup.Size = New System.Drawing.Size(819, 24)
        Me.btnAddBtnToGroup.TabIndex = 1
        Me.btnAddBtnToGroup.Text = "Add Access to Selected Buttons for Above Group"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl4.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(835, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "Group Button Access"
        '
        'xtpSysBtnMaint
        '
        Me.xtpSysBtnMaint.Controls.Add(Me.SplitContainerControl4)
        Me.xtpSysBtnMaint.Controls.Add(Me.LabelControl5)
        Me.xtpSysBtnMaint.Name = "xtpSysBtnMaint"
        Me.xtpSysBtnMaint.Size = New System.Drawing.Size(835, 450)
        Me.xtpSysBtnMaint.Text = "System Button Maintenance"
        '
        'SplitContainerControl4
        '
        Me.SplitContainerControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl4.Horizontal = False
        Me.SplitContainerControl4.Location = New System.Drawing.Point(0, 13)
        Me.SplitContainerControl4.Name = "SplitContainerControl4"
        '
        'SplitContainerControl4.Panel1
        '
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.SplitContainerControl5)
        Me.SplitContainerControl4.Panel1.Text = "Panel1"
        '
        'SplitContainerControl4.Panel2
        '
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.GroupControl7)
        Me.SplitContainerControl4.Panel2.Text = "Panel2"
        Me.SplitContainerControl4.Size = New System.Drawing.Size(835, 437)
        Me.SplitContainerControl4.SplitterPosition = 199
        Me.SplitContainerControl4.TabIndex = 18
        Me.SplitContainerControl4.Text = "SplitContainerControl4"
        '
        'SplitContainerControl5
        '
        Me.SplitContainerControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl5.Name = "SplitContainerControl5"
        '
        'SplitContainerControl5.Panel1
        '
        Me.SplitContainerControl5.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl5.Panel1.Controls.Add(Me.GroupControl4)
        Me.SplitContainerControl5.Panel1.Text = "Panel1"
        '
        'SplitContainerControl5.Panel2
        '
        Me.SplitContainerControl5.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl5.Panel2.Controls.Add(Me.SplitContainerControl6)
        Me.SplitContainerControl5.Panel2.Text = "Panel2"
        Me.SplitContainerControl5.Size = New System.Drawing.Size(829, 193)
        Me.SplitContainerControl5.SplitterPosition = 249
        Me.SplitContainerControl5.TabIndex = 0
        Me.SplitContainerControl5.Text = "SplitContainerControl5"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.GridModules)
        Me.GroupControl4.Controls.Add(Me.PanelControl11)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl4.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(249, 193)
        Me.GroupControl4.TabIndex = 12
        Me.GroupControl4.Text = "Current Modules"
        '
        'GridModules
        '
        Me.GridModules.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridModules.EmbeddedNavigator
        '
        Me.GridModules.EmbeddedNavigator.Name = ""
        Me.GridModules.Location = New System.Drawing.Point(2, 20)
        Me.GridModules.MainView = Me.GridViewModules
        Me.GridModules.Name = "GridModules"
        Me.GridModules.Size = New System.Drawing.Size(245, 123)
        Me.GridModules.TabIndex = 9
        Me.GridModules.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewModules})
        '
        'GridViewModules
        '
        Me.GridViewModules.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewModules.GridControl = Me.GridModules
        Me.GridViewModules.Name = "GridViewModules"
        Me.GridViewModules.OptionsBehavior.Editable = False
        Me.GridViewModules.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewModules.OptionsView.ColumnAutoWidth = False
        Me.GridViewModules.OptionsView.ShowGroupPanel = False
        Me.GridViewModules.OptionsView.ShowIndicator = False
        '
        'PanelControl11
        '
        Me.PanelControl11.Controls.Add(Me.txtMod)
        Me.PanelControl11.Controls.Add(Me.btnAddNewMod)
        Me.PanelControl11.Controls.Add(Me.btnDelMod)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl11.Location = New System.Drawing.Point(2, 143)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(245, 48)
        Me.PanelControl11.TabIndex = 20
        '
        'txtMod
        '
        Me.txtMod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMod.EditValue = ""
        Me.txtMod.Location = New System.Drawing.Point(3, 3)
        Me.txtMod.Name = "txtMod"
        Me.txtMod.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMod.Properties.MaxLength = 50
        Me.txtMod.Size = New System.Drawing.Size(141, 20)
        Me.txtMod.TabIndex = 19
        '
        'btnAddNewMod
        '
        Me.btnAddNewMod.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAddNewMod.Location = New System.Drawing.Point(144, 3)
        Me.btnAddNewMod.Name = "btnAddNewMod"
        Me.btnAddNewMod.Size = New System.Drawing.Size(98, 21)
        Me.btnAddNewMod.TabIndex = 10
        Me.btnAddNewMod.Text = "Add New Module"
        '
        'btnDelMod
        '
        Me.btnDelMod.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelMod.Location = New System.Drawing.Point(3, 24)
        Me.btnDelMod.Name = "btnDelMod"
        Me.btnDelMod.Size = New System.Drawing.Size(239, 21)
        Me.btnDelMod.TabIndex = 11
        Me.btnDelMod.Text = "Remove Module"
        '
        'SplitContainerControl6
        '
        Me.SplitContainerControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl6.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl6.Name = "SplitContainerControl6"
        '
        'SplitContainerControl6.Panel1
        '
        Me.SplitContainerControl6.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl6.Panel1.Controls.Add(Me.GroupControl5)
        Me.SplitContainerControl6.Panel1.Text = "Panel1"
        '
        'SplitContainerControl6.Panel2
        '
        Me.SplitContainerControl6.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl6.Panel2.Controls.Add(Me.GroupControl6)
        Me.SplitContainerControl6.Panel2.Text = "Panel2"
        Me.SplitContainerControl6.Size = New System.Drawing.Size(574, 193)
        Me.SplitContainerControl6.SplitterPosition = 284
        Me.SplitContainerControl6.TabIndex = 0
        Me.SplitContainerControl6.Text = "SplitContainerControl6"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.GridForms)
        Me.GroupControl5.Controls.Add(Me.PanelControl5)
        Me.GroupControl5.Controls.Add(Me.PanelControl6)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(284, 193)
        Me.GroupControl5.TabIndex = 15
        Me.GroupControl5.Text = "Forms within Module"
        '
        'GridForms
        '
        Me.GridForms.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridForms.EmbeddedNavigator
        '
        Me.GridForms.EmbeddedNavigator.Name = ""
        Me.GridForms.Location = New System.Drawing.Point(2, 20)
        Me.GridForms.MainView = Me.GridViewForms
        Me.GridForms.Name = "GridForms"
        Me.GridForms.Size = New System.Drawing.Size(280, 123)
        Me.GridForms.TabIndex = 9
        Me.GridForms.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewForms})
        '
        'GridViewForms
        '
        Me.GridViewForms.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewForms.GridControl = Me.GridForms
        Me.GridViewForms.Name = "GridViewForms"
        Me.GridViewForms.OptionsBehavior.Editable = False
        Me.GridViewForms.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewForms.OptionsView.ColumnAutoWidth = False
        Me.GridViewForms.OptionsView.ShowGroupPanel = False
        Me.GridViewForms.OptionsView.ShowIndicator = False
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.txtScreenName)
        Me.PanelControl5.Controls.Add(Me.LabelControl6)
        Me.PanelControl5.Controls.Add(Me.btnAddNewScreen)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl5.Location = New System.Drawing.Point(2, 143)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(280, 24)
        Me.PanelControl5.TabIndex = 18
        '
        'txtScreenName
        '
        Me.txtScreenName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtScreenName.EditValue = ""
        Me.txtScreenName.Location = New System.Drawing.Point(63, 0)
        Me.txtScreenName.Name = "txtScreenName"
        Me.txtScreenName.Properties.MaxLength = 50
        Me.txtScreenName.Size = New System.Drawing.Size(119, 20)
        Me.txtScreenName.TabIndex = 20
        '
        'LabelControl6
        '
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl6.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(63, 24)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Screen Name"
        '
        'btnAddNewScreen
        '
        Me.btnAddNewScreen.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAddNewScreen.Location = New System.Drawing.Point(182, 0)
        Me.btnAddNewScreen.Name = "btnAddNewScreen"
        Me.btnAddNewScreen.Size = New System.Drawing.Size(98, 24)
        Me.btnAddNewScreen.TabIndex = 12
        Me.btnAddNewScreen.Text = "Add New Screen"
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.cboxFormName)
        Me.PanelControl6.Controls.Add(Me.LabelControl7)
        Me.PanelControl6.Controls.Add(Me.btnDelScreen)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl6.Location = New System.Drawing.Point(2, 167)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(280, 24)
        Me.PanelControl6.TabIndex = 19
        '
        'cboxFormName
        '
        Me.cboxFormName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboxFormName.Location = New System.Drawing.Point(63, 0)
        Me.cboxFormName.Name = "cboxFormName"
        Me.cboxFormName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxFormName.Properties.Sorted = True
        Me.cboxFormName.Size = New System.Drawing.Size(119, 20)
        Me.cboxFormName.TabIndex = 16
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl7.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(63, 24)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Form Name"
        '
        'btnDelScreen
        '
        Me.btnDelScreen.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDelScreen.Location = New System.Drawing.Point(182, 0)
        Me.btnDelScreen.Name = "btnDelScreen"
        Me.btnDelScreen.Size = New System.Drawing.Size(98, 24)
        Me.btnDelScreen.TabIndex = 13
        Me.btnDelScreen.Text = "Remove Screen"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.GridButtons)
        Me.GroupControl6.Controls.Add(Me.PanelControl7)
        Me.GroupControl6.Controls.Add(Me.PanelControl8)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(284, 193)
        Me.GroupControl6.TabIndex = 16
        Me.GroupControl6.Text = "Buttons within Form"
        '
        'GridButtons
        '
        Me.GridButtons.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridButtons.EmbeddedNavigator
        '
        Me.GridButtons.EmbeddedNavigator.Name = ""
        Me.GridButtons.Location = New System.Drawing.Point(2, 20)
        Me.GridButtons.MainView = Me.GridViewButtons
        Me.GridButtons.Name = "GridButtons"
        Me.GridButtons.Size = New System.Drawing.Size(280, 123)
        Me.GridButtons.TabIndex = 9
        Me.GridButtons.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewButtons})
        '
        'GridViewButtons
        '
        Me.GridViewButtons.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewButtons.GridControl = Me.GridButtons
        Me.GridViewButtons.Name = "GridViewButtons"
        Me.GridViewButtons.OptionsBehavior.Editable = False
        Me.GridViewButtons.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewButtons.OptionsSelection.MultiSelect = True
        Me.GridViewButtons.OptionsView.ColumnAutoWidth = False
        Me.GridViewButtons.OptionsView.ShowGroupPanel = False
        Me.GridViewButtons.OptionsView.ShowIndicator = False
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.txtBtnText)
        Me.PanelControl7.Controls.Add(Me.LabelControl8)
        Me.PanelControl7.Controls.Add(Me.btnAddNewBtn)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl7.Location = New System.Drawing.Point(2, 143)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(280, 24)
        Me.PanelControl7.TabIndex = 19
        '
        'txtBtnText
        '
        Me.txtBtnText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBtnText.EditValue = ""
        Me.txtBtnText.Location = New System.Drawing.Point(63, 0)
        Me.txtBtnText.Name = "txtBtnText"
        Me.txtBtnText.Properties.MaxLength = 50
        Me.txtBtnText.Size = New System.Drawing.Size(115, 20)
        Me.txtBtnText.TabIndex = 20
        '
        'LabelControl8
        '
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl8.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(63, 24)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Button Text"
        '
        'btnAddNewBtn
        '
        Me.btnAddNewBtn.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAddNewBtn.Location = New System.Drawing.Point(178, 0)
        Me.btnAddNewBtn.Name = "btnAddNewBtn"
        Me.btnAddNewBtn.Size = New System.Drawing.Size(102, 24)
        Me.btnAddNewBtn.TabIndex = 14
        Me.btnAddNewBtn.Text = "Add New Button"
        '
        'PanelControl8
        '
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.cboxBtnName)
        Me.PanelControl8.Controls.Add(Me.LabelControl9)
        Me.PanelControl8.Controls.Add(Me.btnDelBtn)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl8.Location = New System.Drawing.Point(2, 167)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(280, 24)
        Me.PanelControl8.TabIndex = 20
        '
        'cboxBtnName
        '
        Me.cboxBtnName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboxBtnName.Location = New System.Drawing.Point(63, 0)
        Me.cboxBtnName.Name = "cboxBtnName"
        Me.cboxBtnName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxBtnName.Properties.Sorted = True
        Me.cboxBtnName.Size = New System.Drawing.Size(117, 20)
        Me.cboxBtnName.TabIndex = 16
        '
        'LabelControl9
        '
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl9.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(63, 24)
        Me.LabelControl9.TabIndex = 0
        Me.LabelControl9.Text = "Button Name"
        '
        'btnDelBtn
        '
        Me.btnDelBtn.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDelBtn.Location = New System.Drawing.Point(180, 0)
        Me.btnDelBtn.Name = "btnDelBtn"
        Me.btnDelBtn.Size = New System.Drawing.Size(100, 24)
        Me.btnDelBtn.TabIndex = 15
        Me.btnDelBtn.Text = "Remove Selected"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.SplitContainerControl7)
        Me.GroupControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl7.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(829, 226)
        Me.GroupControl7.TabIndex = 17
        Me.GroupControl7.Text = "Buttons User Can Access"
        '
        'SplitContainerControl7
        '
        Me.SplitContainerControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl7.Location = New System.Drawing.Point(2, 20)
        Me.SplitContainerControl7.Name = "SplitContainerControl7"
        '
        'SplitContainerControl7.Panel1
        '
        Me.SplitContainerControl7.Panel1.Controls.Add(Me.GridUserBtns)
        Me.SplitContainerControl7.Panel1.Controls.Add(Me.btnRemoveFromUser)
        Me.SplitContainerControl7.Panel1.Text = "Panel1"
        '
        'SplitContainerControl7.Panel2
        '
        Me.SplitContainerControl7.Panel2.Controls.Add(Me.PanelControl9)
        Me.SplitContainerControl7.Panel2.Text = "Panel2"
        Me.SplitContainerControl7.Size = New System.Drawing.Size(825, 204)
        Me.SplitContainerControl7.SplitterPosition = 544
        Me.SplitContainerControl7.TabIndex = 15
        Me.SplitContainerControl7.Text = "SplitContainerControl7"
        '
        'GridUserBtns
        '
        Me.GridUserBtns.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridUserBtns.EmbeddedNavigator
        '
        Me.GridUserBtns.EmbeddedNavigator.Name = ""
        Me.GridUserBtns.Location = New System.Drawing.Point(0, 0)
        Me.GridUserBtns.MainView = Me.GridViewUserBtns
        Me.GridUserBtns.Name = "GridUserBtns"
        Me.GridUserBtns.Size = New System.Drawing.Size(538, 174)
        Me.GridUserBtns.TabIndex = 9
        Me.GridUserBtns.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewUserBtns})
        '
        'GridViewUserBtns
        '
        Me.GridViewUserBtns.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewUserBtns.GridControl = Me.GridUserBtns
        Me.GridViewUserBtns.Name = "GridViewUserBtns"
        Me.GridViewUserBtns.OptionsBehavior.Editable = False
        Me.GridViewUserBtns.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewUserBtns.OptionsSelection.MultiSelect = True
        Me.GridViewUserBtns.OptionsView.ColumnAutoWidth = False
        Me.GridViewUserBtns.OptionsView.ShowGroupPanel = False
        Me.GridViewUserBtns.OptionsView.ShowIndicator = False
        '
        'btnRemoveFromUser
        '
        Me.btnRemoveFromUser.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveFromUser.Location = New System.Drawing.Point(0, 174)
        Me.btnRemoveFromUser.Name = "btnRemoveFromUser"
        Me.btnRemoveFromUser.Size = New System.Drawing.Size(538, 24)
        Me.btnRemoveFromUser.TabIndex = 14
        Me.btnRemoveFromUser.Text = "Remove Selected Buttons From User"
        '
        'PanelControl9
        '
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.btnAddToUser)
        Me.PanelControl9.Controls.Add(Me.PanelControl10)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl9.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(269, 198)
        Me.PanelControl9.TabIndex = 10
        '
        'btnAddToUser
        '
        Me.btnAddToUser.Appearance.Options.UseTextOptions = True
        Me.btnAddToUser.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.btnAddToUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAddToUser.Location = New System.Drawing.Point(0, 0)
        Me.btnAddToUser.Name = "btnAddToUser"
        Me.btnAddToUser.Size = New System.Drawing.Size(269, 24)
        Me.btnAddToUser.TabIndex = 17
        Me.btnAddToUser.Text = "Add Above Selected Buttons to User"
        '
        'PanelControl10
        '
        Me.PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl10.Controls.Add(Me.cboxUser)
        Me.PanelControl10.Controls.Add(Me.btnShowAccess)
        Me.PanelControl10.Controls.Add(Me.LabelControl10)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl10.Location = New System.Drawing.Point(0, 158)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(269, 40)
        Me.PanelControl10.TabIndex = 16
        '
        'cboxUser
        '
        Me.cboxUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboxUser.Location = New System.Drawing.Point(0, 16)
        Me.cboxUser.Name = "cboxUser"
        Me.cboxUser.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxUser.Size = New System.Drawing.Size(242, 20)
        Me.cboxUser.TabIndex = 15
        '
        'btnShowAccess
        '
        Me.btnShowAccess.Appearance.Options.UseTextOptions = True
        Me.btnShowAccess.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.btnShowAccess.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnShowAccess.Location = New System.Drawing.Point(242, 16)
        Me.btnShowAccess.Name = "btnShowAccess"
        Me.btnShowAccess.Size = New System.Drawing.Size(27, 24)
        Me.btnShowAccess.TabIndex = 18
        Me.btnShowAccess.Text = "..."
        '
        'LabelControl10
        '
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl10.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(269, 16)
        Me.LabelControl10.TabIndex = 16
        Me.LabelControl10.Text = "Show Button Access for User"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl5.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(835, 13)
        Me.LabelControl5.TabIndex = 14
        Me.LabelControl5.Text = "System Button Maintenance"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "RibbonPageGroup1"
        '
        'pTop
        '
        Me.pTop.Controls.Add(Me.LabelControl3)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(844, 13)
        Me.pTop.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(844, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "User & Group Security"
        Me.LabelControl3.UseMnemonic = False
        '
        'frmUserSecurity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 567)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcUserSec)
        Me.Controls.Add(Me.RibSec)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmUserSecurity"
        Me.ShowInTaskbar = False
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcUserSec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcUserSec.ResumeLayout(False)
        Me.xtpView.ResumeLayout(False)
        CType(Me.SplitContainerControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl8.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl9.ResumeLayout(False)
        CType(Me.SplitContainerControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl10.ResumeLayout(False)
        CType(Me.gcUserGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcUserGroups.ResumeLayout(False)
        CType(Me.GridGroupsForUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewGroupsForUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.GridBtnsForGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewBtnsForGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        CType(Me.GridUserEx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewUserEx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpGroupAdmin.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcGroups.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl13.ResumeLayout(False)
        Me.PanelControl13.PerformLayout()
        CType(Me.txtNewGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcUsersInGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcUsersInGroup.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl12.ResumeLayout(False)
        Me.PanelControl12.PerformLayout()
        CType(Me.cbAddUserToGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridUsersInGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewUsersInGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpGroupSecAcc.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridSecAccGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSecAccGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcGroupSecAcc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcGroupSecAcc.ResumeLayout(False)
        CType(Me.GridSecAccItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSecAccItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GridSecAccAllBtns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSecAccAllBtns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.xtpSysBtnMaint.ResumeLayout(False)
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl4.ResumeLayout(False)
        CType(Me.SplitContainerControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl5.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.GridModules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewModules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        CType(Me.txtMod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl6.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.GridForms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewForms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.txtScreenName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.cboxFormName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.GridButtons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewButtons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.txtBtnText.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        CType(Me.cboxBtnName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        CType(Me.SplitContainerControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl7.ResumeLayout(False)
        CType(Me.GridUserBtns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewUserBtns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        CType(Me.cboxUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
