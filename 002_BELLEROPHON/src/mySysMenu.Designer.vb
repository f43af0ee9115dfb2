<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mySysMenu
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mySysMenu))
        Me.RibSysMenu = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bbiStaff = New DevExpress.XtraBars.BarButtonItem
        Me.bbiUsers = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSysAlerts = New DevExpress.XtraBars.BarButtonItem
        Me.bbiUserGroupSec = New DevExpress.XtraBars.BarButtonItem
        Me.bbiPurchManage = New DevExpress.XtraBars.BarButtonItem
        Me.bbiRepStore = New DevExpress.XtraBars.BarButtonItem
        Me.bbiLUMaint = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCRMEvents = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCRMTaskAdmin = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCurr = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCRMTaskFlowChart = New DevExpress.XtraBars.BarButtonItem
        Me.bbiInvLookup = New DevExpress.XtraBars.BarButtonItem
        Me.bbiReportAdmin = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSalesOutlets = New DevExpress.XtraBars.BarButtonItem
        Me.bbiDivisions = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSQLTool = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSalesOrdMaint = New DevExpress.XtraBars.BarButtonItem
        Me.bbiUserInScreens = New DevExpress.XtraBars.BarButtonItem
        Me.bbiPDASetup = New DevExpress.XtraBars.BarButtonItem
        Me.bbiWebSetup = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSysModules = New DevExpress.XtraBars.BarButtonItem
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.lblSys = New DevExpress.XtraEditors.LabelControl
        Me.pTop = New System.Windows.Forms.Panel
        Me.xtcSystem = New DevExpress.XtraTab.XtraTabControl
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pTop.SuspendLayout()
        CType(Me.xtcSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibSysMenu
        '
        Me.RibSysMenu.ApplicationButtonKeyTip = ""
        Me.RibSysMenu.ApplicationIcon = Nothing
        Me.RibSysMenu.Images = Me.ImageCollection1
        Me.RibSysMenu.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiStaff, Me.bbiUsers, Me.bbiSysAlerts, Me.bbiUserGroupSec, Me.bbiPurchManage, Me.bbiRepStore, Me.bbiLUMaint, Me.bbiCRMEvents, Me.bbiCRMTaskAdmin, Me.bbiCurr, Me.bbiCRMTaskFlowChart, Me.bbiInvLookup, Me.bbiReportAdmin, Me.bbiSalesOutlets, Me.bbiDivisions, Me.bbiSQLTool, Me.bbiSalesOrdMaint, Me.bbiUserInScreens, Me.bbiPDASetup, Me.bbiWebSetup, Me.bbiSysModules})
        Me.RibSysMenu.Location = New System.Drawing.Point(0, 13)
        Me.RibSysMenu.MaxItemId = 23
        Me.RibSysMenu.Name = "RibSysMenu"
        Me.RibSysMenu.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibSysMenu.SelectedPage = Me.RibbonPage1
        Me.RibSysMenu.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibSysMenu.ShowToolbarCustomizeItem = False
        Me.RibSysMenu.Size = New System.Drawing.Size(952, 95)
        Me.RibSysMenu.Toolbar.ShowCustomizeItem = False
        Me.RibSysMenu.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bbiStaff
        '
        Me.bbiStaff.Caption = "Staff/Users"
        Me.bbiStaff.Id = 0
        Me.bbiStaff.ImageIndex = 3
        Me.bbiStaff.Name = "bbiStaff"
        Me.bbiStaff.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiUsers
        '
        Me.bbiUsers.Caption = "Users"
        Me.bbiUsers.Id = 2
        Me.bbiUsers.ImageIndex = 1
        Me.bbiUsers.Name = "bbiUsers"
        Me.bbiUsers.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        Me.bbiUsers.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'bbiSysAlerts
        '
        Me.bbiSysAlerts.Caption = "System Alerts"
        Me.bbiSysAlerts.Id = 3
        Me.bbiSysAlerts.ImageIndex = 0
        Me.bbiSysAlerts.Name = "bbiSysAlerts"
        Me.bbiSysAlerts.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiUserGroupSec
        '
        Me.bbiUserGroupSec.Caption = "User/Group Security"
        Me.bbiUserGroupSec.Id = 5
        Me.bbiUserGroupSec.ImageIndex = 2
        Me.bbiUserGroupSec.Name = "bbiUserGroupSec"
        Me.bbiUserGroupSec.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiPurchManage
        '
        Me.bbiPurchManage.Caption = "Purchase Management"
        Me.bbiPurchManage.Id = 6
        Me.bbiPurchManage.ImageIndex = 10
        Me.bbiPurchManage.Name = "bbiPurchManage"
        Me.bbiPurchManage.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiRepStore
        '
        Me.bbiRepStore.Caption = "Report Store"
        Me.bbiRepStore.Id = 7
        Me.bbiRepStore.ImageIndex = 14
        Me.bbiRepStore.Name = "bbiRepStore"
        Me.bbiRepStore.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiLUMaint
        '
        Me.bbiLUMaint.Caption = "Lookup Maintenance"
        Me.bbiLUMaint.Id = 8
        Me.bbiLUMaint.ImageIndex = 5
        Me.bbiLUMaint.Name = "bbiLUMaint"
        Me.bbiLUMaint.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiCRMEvents
        '
        Me.bbiCRMEvents.Caption = "Events"
        Me.bbiCRMEvents.Id = 9
        Me.bbiCRMEvents.ImageIndex = 9
        Me.bbiCRMEvents.Name = "bbiCRMEvents"
        Me.bbiCRMEvents.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiCRMTaskAdmin
        '
        Me.bbiCRMTaskAdmin.Caption = "Task Admin"
        Me.bbiCRMTaskAdmin.Id = 10
        Me.bbiCRMTaskAdmin.ImageIndex = 8
        Me.bbiCRMTaskAdmin.Name = "bbiCRMTaskAdmin"
        Me.bbiCRMTaskAdmin.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiCurr
        '
        Me.bbiCurr.Caption = "Currency/VAT Maint."
        Me.bbiCurr.Id = 11
        Me.bbiCurr.ImageIndex = 6
        Me.bbiCurr.Name = "bbiCurr"
        Me.bbiCurr.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiCRMTaskFlowChart
        '
        Me.bbiCRMTaskFlowChart.Caption = "Task Flow Chart"
        Me.bbiCRMTaskFlowChart.Id = 12
        Me.bbiCRMTaskFlowChart.ImageIndex = 7
        Me.bbiCRMTaskFlowChart.Name = "bbiCRMTaskFlowChart"
        Me.bbiCRMTaskFlowChart.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiInvLookup
        '
        Me.bbiInvLookup.Caption = "Company Information"
        Me.bbiInvLookup.Id = 13
        Me.bbiInvLookup.ImageIndex = 13
        Me.bbiInvLookup.Name = "bbiInvLookup"
        Me.bbiInvLookup.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiReportAdmin
        '
        Me.bbiReportAdmin.Caption = "Report Admin"
        Me.bbiReportAdmin.Id = 14
        Me.bbiReportAdmin.ImageIndex = 7
        Me.bbiReportAdmin.Name = "bbiReportAdmin"
        Me.bbiReportAdmin.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiSalesOutlets
        '
        Me.bbiSalesOutlets.Caption = "Sales Outlets"
        Me.bbiSalesOutlets.Id = 15
        Me.bbiSalesOutlets.ImageIndex = 11
        Me.bbiSalesOutlets.Name = "bbiSalesOutlets"
        Me.bbiSalesOutlets.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiDivisions
        '
        Me.bbiDivisions.Caption = "Divisions/Customer Types"
        Me.bbiDivisions.Id = 16
        Me.bbiDivisions.ImageIndex = 12
        Me.bbiDivisions.Name = "bbiDivisions"
        Me.bbiDivisions.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiSQLTool
        '
        Me.bbiSQLTool.Caption = "SQL Script Tool"
        Me.bbiSQLTool.Id = 17
        Me.bbiSQLTool.ImageIndex = 15
        Me.bbiSQLTool.Name = "bbiSQLTool"
        Me.bbiSQLTool.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiSalesOrdMaint
        '
        Me.bbiSalesOrdMaint.Caption = "Sales Order Maint."
        Me.bbiSalesOrdMaint.Id = 18
        Me.bbiSalesOrdMaint.ImageIndex = 7
        Me.bbiSalesOrdMaint.Name = "bbiSalesOrdMaint"
        Me.bbiSalesOrdMaint.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'bbiUserInScreens
        '
        Me.bbiUserInScreens.Caption = "Users In Screens"
        Me.bbiUserInScreens.Id = 19
        Me.bbiUserInScreens.ImageIndex = 16
        Me.bbiUserInScreens.Name = "bbiUserInScreens"
        '
        'bbiPDASetup
        '
        Me.bbiPDASetup.Caption = "PDA User Setup"
        Me.bbiPDASetup.Id = 20
        Me.bbiPDASetup.ImageIndex = 17
        Me.bbiPDASetup.Name = "bbiPDASetup"
        '
        'bbiWebSetup
        '
        Me.bbiWebSetup.Caption = "Bellerophon LIVE User Setup"
        Me.bbiWebSetup.Id = 21
        Me.bbiWebSetup.ImageIndex = 17
        Me.bbiWebSetup.Name = "bbiWebSetup"
        '
        'bbiSysModules
        '
        Me.bbiSysModules.Caption = "System Keys"
        Me.bbiSysModules.Id = 22
        Me.bbiSysModules.ImageIndex = 18
        Me.bbiSysModules.Name = "bbiSysModules"
        Me.bbiSysModules.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup3, Me.RibbonPageGroup4, Me.RibbonPageGroup2, Me.RibbonPageGroup1})
        Me.RibbonPage1.KeyTip = ""
        Me.RibbonPage1.Name = "RibbonPage1"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiStaff)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiUserGroupSec)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiUsers)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiUserInScreens)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiPDASetup)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiWebSetup)
        Me.RibbonPageGroup3.KeyTip = ""
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Staff and Users"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.bbiPurchManage)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.bbiCurr)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.bbiDivisions)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.bbiSalesOrdMaint)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.bbiSalesOutlets)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.bbiInvLookup)
        Me.RibbonPageGroup4.KeyTip = ""
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Finance"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiCRMTaskAdmin)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiCRMTaskFlowChart)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiCRMEvents)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "CRM"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiSysAlerts)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiRepStore)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiReportAdmin)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiLUMaint)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiSQLTool)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiSysModules)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Other Options"
        '
        'lblSys
        '
        Me.lblSys.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSys.Appearance.Options.UseFont = True
        Me.lblSys.Appearance.Options.UseTextOptions = True
        Me.lblSys.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblSys.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSys.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSys.Location = New System.Drawing.Point(0, 0)
        Me.lblSys.Name = "lblSys"
        Me.lblSys.Size = New System.Drawing.Size(952, 13)
        Me.lblSys.TabIndex = 9
        Me.lblSys.Text = "System Module"
        Me.lblSys.UseMnemonic = False
        '
        'pTop
        '
        Me.pTop.Controls.Add(Me.lblSys)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(952, 13)
        Me.pTop.TabIndex = 8
        '
        'xtcSystem
        '
        Me.xtcSystem.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcSystem.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcSystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcSystem.Images = Me.ImageCollection2
        Me.xtcSystem.Location = New System.Drawing.Point(0, 108)
        Me.xtcSystem.Name = "xtcSystem"
        Me.xtcSystem.Size = New System.Drawing.Size(952, 496)
        Me.xtcSystem.TabIndex = 9
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Company Information"
        Me.BarButtonItem1.Id = 13
        Me.BarButtonItem1.ImageIndex = 8
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Company Information"
        Me.BarButtonItem2.Id = 13
        Me.BarButtonItem2.ImageIndex = 8
        Me.BarButtonItem2.Name = "BarButtonItem2"
        Me.BarButtonItem2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'mySysMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 604)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcSystem)
        Me.Controls.Add(Me.RibSysMenu)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "mySysMenu"
        Me.ShowInTaskbar = False
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pTop.ResumeLayout(False)
        CType(Me.xtcSystem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibSysMenu As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents bbiStaff As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiUsers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSysAlerts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiUserGroupSec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPurchManage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiRepStore As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiLUMaint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCRMEvents As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCRMTaskAdmin As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCurr As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblSys As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents xtcSystem As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents ImageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents bbiCRMTaskFlowChart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiInvLookup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiReportAdmin As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSalesOutlets As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiDivisions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSQLTool As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSalesOrdMaint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiUserInScreens As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPDASetup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiWebSetup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSysModules As DevExpress.XtraBars.BarButtonItem
End Class
