<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDispManageRoutes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDispManageRoutes))
        Me.ribcDispManageRoutes = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.lblFormText = New DevExpress.XtraEditors.LabelControl
        Me.bbiAddVan = New DevExpress.XtraBars.BarButtonItem
        Me.bbiAddRoute = New DevExpress.XtraBars.BarButtonItem
        Me.bbiAssignVans = New DevExpress.XtraBars.BarButtonItem
        Me.bbiViewRoutes = New DevExpress.XtraBars.BarButtonItem
        Me.icMainSmall = New DevExpress.Utils.ImageCollection(Me.components)
        Me.icMain32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.xtcManageRoutes = New DevExpress.XtraTab.XtraTabControl
        CType(Me.icMainSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icMain32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcManageRoutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ribcDispManageRoutes
        '
        Me.ribcDispManageRoutes.ApplicationButtonKeyTip = ""
        Me.ribcDispManageRoutes.ApplicationIcon = Nothing
        Me.ribcDispManageRoutes.Images = Me.icMain32x32
        Me.ribcDispManageRoutes.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiAddVan, Me.bbiAddRoute, Me.bbiAssignVans, Me.bbiViewRoutes})
        Me.ribcDispManageRoutes.Location = New System.Drawing.Point(0, 13)
        Me.ribcDispManageRoutes.MaxItemId = 4
        Me.ribcDispManageRoutes.Name = "ribcDispManageRoutes"
        Me.ribcDispManageRoutes.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.ribcDispManageRoutes.SelectedPage = Me.RibbonPage1
        Me.ribcDispManageRoutes.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Hide
        Me.ribcDispManageRoutes.Size = New System.Drawing.Size(946, 94)
        Me.ribcDispManageRoutes.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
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
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiAddVan)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiAddRoute)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiAssignVans)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiViewRoutes)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Manage Routes"
        '
        'lblFormText
        '
        Me.lblFormText.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormText.Appearance.Options.UseFont = True
        Me.lblFormText.Appearance.Options.UseTextOptions = True
        Me.lblFormText.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblFormText.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblFormText.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFormText.Location = New System.Drawing.Point(0, 0)
        Me.lblFormText.Name = "lblFormText"
        Me.lblFormText.Size = New System.Drawing.Size(946, 13)
        Me.lblFormText.TabIndex = 11
        Me.lblFormText.Text = "Manage Routes"
        Me.lblFormText.UseMnemonic = False
        '
        'bbiAddVan
        '
        Me.bbiAddVan.Caption = "Add/Amend Vans"
        Me.bbiAddVan.Id = 0
        Me.bbiAddVan.ImageIndex = 0
        Me.bbiAddVan.Name = "bbiAddVan"
        Me.bbiAddVan.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiAddRoute
        '
        Me.bbiAddRoute.Caption = "Add/Amend Routes"
        Me.bbiAddRoute.Id = 1
        Me.bbiAddRoute.ImageIndex = 1
        Me.bbiAddRoute.Name = "bbiAddRoute"
        Me.bbiAddRoute.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiAssignVans
        '
        Me.bbiAssignVans.Caption = "Assign Vans To Scheduled Routes"
        Me.bbiAssignVans.Id = 2
        Me.bbiAssignVans.ImageIndex = 2
        Me.bbiAssignVans.Name = "bbiAssignVans"
        Me.bbiAssignVans.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiViewRoutes
        '
        Me.bbiViewRoutes.Caption = "View Routes"
        Me.bbiViewRoutes.Id = 3
        Me.bbiViewRoutes.ImageIndex = 3
        Me.bbiViewRoutes.Name = "bbiViewRoutes"
        Me.bbiViewRoutes.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'icMainSmall
        '
        Me.icMainSmall.ImageStream = CType(resources.GetObject("icMainSmall.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'icMain32x32
        '
        Me.icMain32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.icMain32x32.ImageStream = CType(resources.GetObject("icMain32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'xtcManageRoutes
        '
        Me.xtcManageRoutes.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcManageRoutes.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcManageRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcManageRoutes.Images = Me.icMainSmall
        Me.xtcManageRoutes.Location = New System.Drawing.Point(0, 107)
        Me.xtcManageRoutes.LookAndFeel.SkinName = "Money Twins"
        Me.xtcManageRoutes.Name = "xtcManageRoutes"
        Me.xtcManageRoutes.Size = New System.Drawing.Size(946, 439)
        Me.xtcManageRoutes.TabIndex = 13
        '
        'DispManageRoutes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(946, 546)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcManageRoutes)
        Me.Controls.Add(Me.ribcDispManageRoutes)
        Me.Controls.Add(Me.lblFormText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "DispManageRoutes"
        Me.ShowInTaskbar = False
        CType(Me.icMainSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icMain32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcManageRoutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ribcDispManageRoutes As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents lblFormText As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bbiAddVan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAddRoute As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAssignVans As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiViewRoutes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents icMainSmall As DevExpress.Utils.ImageCollection
    Friend WithEvents icMain32x32 As DevExpress.Utils.ImageCollection
    Friend WithEvents xtcManageRoutes As DevExpress.XtraTab.XtraTabControl

End Class
