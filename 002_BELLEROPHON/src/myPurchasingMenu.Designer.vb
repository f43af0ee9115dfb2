<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class myPurchasingMenu
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(myPurchasingMenu))
        Me.lblFormText = New DevExpress.XtraEditors.LabelControl
        Me.ribcPurch = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.icMain32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bbiNewAmend = New DevExpress.XtraBars.BarButtonItem
        Me.bbiPOColl = New DevExpress.XtraBars.BarButtonItem
        Me.bbiAuth = New DevExpress.XtraBars.BarButtonItem
        Me.bbiMyPO = New DevExpress.XtraBars.BarButtonItem
        Me.bbiAllPO = New DevExpress.XtraBars.BarButtonItem
        Me.bbiSupps = New DevExpress.XtraBars.BarButtonItem
        Me.bbiPurchManage = New DevExpress.XtraBars.BarButtonItem
        Me.bbiCostCentres = New DevExpress.XtraBars.BarButtonItem
        Me.bbiOldPOColl = New DevExpress.XtraBars.BarButtonItem
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.icMainSmall = New DevExpress.Utils.ImageCollection(Me.components)
        Me.xtcPurchasing = New DevExpress.XtraTab.XtraTabControl
        CType(Me.icMain32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icMainSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcPurchasing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFormText
        '
        Me.lblFormText.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormText.Appearance.Options.UseFont = True
        Me.lblFormText.Appearance.Options.UseTextOptions = True
        Me.lblFormText.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblFormText.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFormText.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFormText.Location = New System.Drawing.Point(0, 0)
        Me.lblFormText.Name = "lblFormText"
        Me.lblFormText.Size = New System.Drawing.Size(960, 13)
        Me.lblFormText.TabIndex = 10
        Me.lblFormText.Text = "Purchasing"
        Me.lblFormText.UseMnemonic = False
        '
        'ribcPurch
        '
        Me.ribcPurch.ApplicationButtonKeyTip = ""
        Me.ribcPurch.ApplicationIcon = Nothing
        Me.ribcPurch.Images = Me.icMain32x32
        Me.ribcPurch.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiNewAmend, Me.bbiPOColl, Me.bbiAuth, Me.bbiMyPO, Me.bbiAllPO, Me.bbiSupps, Me.bbiPurchManage, Me.bbiCostCentres, Me.bbiOldPOColl})
        Me.ribcPurch.Location = New System.Drawing.Point(0, 13)
        Me.ribcPurch.MaxItemId = 9
        Me.ribcPurch.Name = "ribcPurch"
        Me.ribcPurch.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.ribcPurch.SelectedPage = Me.RibbonPage1
        Me.ribcPurch.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.ribcPurch.ShowToolbarCustomizeItem = False
        Me.ribcPurch.Size = New System.Drawing.Size(960, 94)
        Me.ribcPurch.Toolbar.ShowCustomizeItem = False
        Me.ribcPurch.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'icMain32x32
        '
        Me.icMain32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.icMain32x32.ImageStream = CType(resources.GetObject("icMain32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bbiNewAmend
        '
        Me.bbiNewAmend.Caption = "New/Amend PO's"
        Me.bbiNewAmend.Id = 0
        Me.bbiNewAmend.ImageIndex = 0
        Me.bbiNewAmend.Name = "bbiNewAmend"
        Me.bbiNewAmend.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiPOColl
        '
        Me.bbiPOColl.Caption = "PO Collation"
        Me.bbiPOColl.Id = 1
        Me.bbiPOColl.ImageIndex = 1
        Me.bbiPOColl.Name = "bbiPOColl"
        Me.bbiPOColl.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiAuth
        '
        Me.bbiAuth.Caption = "Authorise PO's"
        Me.bbiAuth.Id = 2
        Me.bbiAuth.ImageIndex = 2
        Me.bbiAuth.Name = "bbiAuth"
        Me.bbiAuth.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiMyPO
        '
        Me.bbiMyPO.Caption = "My PO's"
        Me.bbiMyPO.Id = 3
        Me.bbiMyPO.ImageIndex = 3
        Me.bbiMyPO.Name = "bbiMyPO"
        Me.bbiMyPO.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiAllPO
        '
        Me.bbiAllPO.Caption = "All PO's"
        Me.bbiAllPO.Id = 4
        Me.bbiAllPO.ImageIndex = 4
        Me.bbiAllPO.Name = "bbiAllPO"
        Me.bbiAllPO.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiSupps
        '
        Me.bbiSupps.Caption = "Suppliers"
        Me.bbiSupps.Id = 5
        Me.bbiSupps.ImageIndex = 5
        Me.bbiSupps.Name = "bbiSupps"
        Me.bbiSupps.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiPurchManage
        '
        Me.bbiPurchManage.Caption = "Purchase Management"
        Me.bbiPurchManage.Id = 6
        Me.bbiPurchManage.ImageIndex = 6
        Me.bbiPurchManage.Name = "bbiPurchManage"
        Me.bbiPurchManage.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiCostCentres
        '
        Me.bbiCostCentres.Caption = "Cost Centres"
        Me.bbiCostCentres.Id = 7
        Me.bbiCostCentres.ImageIndex = 7
        Me.bbiCostCentres.Name = "bbiCostCentres"
        Me.bbiCostCentres.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiOldPOColl
        '
        Me.bbiOldPOColl.Caption = "Old PO Collation for History"
        Me.bbiOldPOColl.Id = 8
        Me.bbiOldPOColl.ImageIndex = 1
        Me.bbiOldPOColl.Name = "bbiOldPOColl"
        Me.bbiOldPOColl.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup3})
        Me.RibbonPage1.KeyTip = ""
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "RibbonPage1"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.AllowTextClipping = False
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiNewAmend)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiPOColl)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiOldPOColl)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiAuth)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Creation/Authorisation"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.AllowTextClipping = False
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiMyPO)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiAllPO)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Ordering/Viewing"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.AllowTextClipping = False
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiSupps)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiPurchManage)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.bbiCostCentres)
        Me.RibbonPageGroup3.KeyTip = ""
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Administration"
        '
        'icMainSmall
        '
        Me.icMainSmall.ImageStream = CType(resources.GetObject("icMainSmall.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'xtcPurchasing
        '
        Me.xtcPurchasing.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcPurchasing.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcPurchasing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcPurchasing.Images = Me.icMainSmall
        Me.xtcPurchasing.Location = New System.Drawing.Point(0, 107)
        Me.xtcPurchasing.LookAndFeel.SkinName = "Money Twins"
        Me.xtcPurchasing.Name = "xtcPurchasing"
        Me.xtcPurchasing.Size = New System.Drawing.Size(960, 473)
        Me.xtcPurchasing.TabIndex = 12
        '
        'myPurchasingMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 580)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcPurchasing)
        Me.Controls.Add(Me.ribcPurch)
        Me.Controls.Add(Me.lblFormText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "myPurchasingMenu"
        Me.ShowInTaskbar = False
        CType(Me.icMain32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icMainSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcPurchasing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFormText As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ribcPurch As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents bbiNewAmend As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPOColl As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAuth As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiMyPO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAllPO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSupps As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPurchManage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCostCentres As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents icMainSmall As DevExpress.Utils.ImageCollection
    Friend WithEvents icMain32x32 As DevExpress.Utils.ImageCollection
    Friend WithEvents xtcPurchasing As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents bbiOldPOColl As DevExpress.XtraBars.BarButtonItem
#End Region
End Class
