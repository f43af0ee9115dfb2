<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesOrds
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesOrds))
        Me.ribcSalesOrds = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bbiNewOrder = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCustomers = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSalesOutlets = New DevExpress.XtraBars.BarButtonItem
        Me.bbiPromoCodes = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSalesNew = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSecCodes = New DevExpress.XtraBars.BarButtonItem
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.xtcSalesOrders = New DevExpress.XtraTab.XtraTabControl
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcSalesOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ribcSalesOrds
        '
        Me.ribcSalesOrds.ApplicationButtonKeyTip = ""
        Me.ribcSalesOrds.ApplicationIcon = Nothing
        Me.ribcSalesOrds.Images = Me.ImageCollection1
        Me.ribcSalesOrds.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiNewOrder, Me.bbiCustomers, Me.bbiSalesOutlets, Me.bbiPromoCodes, Me.bbiSalesNew, Me.bbiSecCodes})
        Me.ribcSalesOrds.Location = New System.Drawing.Point(0, 0)
        Me.ribcSalesOrds.MaxItemId = 6
        Me.ribcSalesOrds.Name = "ribcSalesOrds"
        Me.ribcSalesOrds.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.ribcSalesOrds.SelectedPage = Me.RibbonPage1
        Me.ribcSalesOrds.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.ribcSalesOrds.ShowToolbarCustomizeItem = False
        Me.ribcSalesOrds.Size = New System.Drawing.Size(952, 95)
        Me.ribcSalesOrds.Toolbar.ShowCustomizeItem = False
        Me.ribcSalesOrds.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bbiNewOrder
        '
        Me.bbiNewOrder.Caption = "New/Amend Sales Orders"
        Me.bbiNewOrder.Id = 0
        Me.bbiNewOrder.ImageIndex = 0
        Me.bbiNewOrder.Name = "bbiNewOrder"
        Me.bbiNewOrder.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiCustomers
        '
        Me.bbiCustomers.Caption = "Customers"
        Me.bbiCustomers.Id = 1
        Me.bbiCustomers.ImageIndex = 1
        Me.bbiCustomers.Name = "bbiCustomers"
        Me.bbiCustomers.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        Me.bbiCustomers.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'bbiSalesOutlets
        '
        Me.bbiSalesOutlets.Caption = "Sales Outlets"
        Me.bbiSalesOutlets.Id = 2
        Me.bbiSalesOutlets.ImageIndex = 2
        Me.bbiSalesOutlets.Name = "bbiSalesOutlets"
        Me.bbiSalesOutlets.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiPromoCodes
        '
        Me.bbiPromoCodes.Caption = "Promotional Codes"
        Me.bbiPromoCodes.Id = 3
        Me.bbiPromoCodes.ImageIndex = 3
        Me.bbiPromoCodes.Name = "bbiPromoCodes"
        Me.bbiPromoCodes.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiSalesNew
        '
        Me.bbiSalesNew.Caption = "Sales New"
        Me.bbiSalesNew.Id = 4
        Me.bbiSalesNew.ImageIndex = 0
        Me.bbiSalesNew.Name = "bbiSalesNew"
        Me.bbiSalesNew.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiSecCodes
        '
        Me.bbiSecCodes.Caption = "Security Codes"
        Me.bbiSecCodes.Id = 5
        Me.bbiSecCodes.ImageIndex = 4
        Me.bbiSecCodes.Name = "bbiSecCodes"
        Me.bbiSecCodes.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage1.KeyTip = ""
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "RibbonPage1"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiNewOrder)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiSecCodes)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiCustomers)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiPromoCodes)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiSalesNew)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Sales Orders"
        '
        'xtcSalesOrders
        '
        Me.xtcSalesOrders.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcSalesOrders.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcSalesOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcSalesOrders.Images = Me.ImageCollection2
        Me.xtcSalesOrders.Location = New System.Drawing.Point(0, 95)
        Me.xtcSalesOrders.LookAndFeel.SkinName = "Money Twins"
        Me.xtcSalesOrders.Name = "xtcSalesOrders"
        Me.xtcSalesOrders.Size = New System.Drawing.Size(952, 509)
        Me.xtcSalesOrders.TabIndex = 11
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'frmSalesOrds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 604)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcSalesOrders)
        Me.Controls.Add(Me.ribcSalesOrds)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSalesOrds"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcSalesOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ribcSalesOrds As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents xtcSalesOrders As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents bbiNewOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCustomers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSalesOutlets As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPromoCodes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents ImageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents bbiSalesNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSecCodes As DevExpress.XtraBars.BarButtonItem
End Class
