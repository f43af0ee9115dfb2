<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDispAssignOrders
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDispAssignOrders))
        Me.lblFormText = New DevExpress.XtraEditors.LabelControl
        Me.ribcAssignOrds = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.icMain32x32 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bbiAssigned = New DevExpress.XtraBars.BarButtonItem
        Me.bbiNotAssigned = New DevExpress.XtraBars.BarButtonItem
        Me.bbiViewOrds = New DevExpress.XtraBars.BarButtonItem
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.xtcAssignOrders = New DevExpress.XtraTab.XtraTabControl
        Me.icMainSmall = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.icMain32x32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtcAssignOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icMainSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.lblFormText.Size = New System.Drawing.Size(932, 13)
        Me.lblFormText.TabIndex = 12
        Me.lblFormText.Text = "Assign Orders to Routes"
        Me.lblFormText.UseMnemonic = False
        '
        'ribcAssignOrds
        '
        Me.ribcAssignOrds.ApplicationButtonKeyTip = ""
        Me.ribcAssignOrds.ApplicationIcon = Nothing
        Me.ribcAssignOrds.Images = Me.icMain32x32
        Me.ribcAssignOrds.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiAssigned, Me.bbiNotAssigned, Me.bbiViewOrds})
        Me.ribcAssignOrds.Location = New System.Drawing.Point(0, 13)
        Me.ribcAssignOrds.MaxItemId = 3
        Me.ribcAssignOrds.Name = "ribcAssignOrds"
        Me.ribcAssignOrds.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.ribcAssignOrds.SelectedPage = Me.RibbonPage1
        Me.ribcAssignOrds.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.ribcAssignOrds.ShowToolbarCustomizeItem = False
        Me.ribcAssignOrds.Size = New System.Drawing.Size(932, 94)
        Me.ribcAssignOrds.Toolbar.ShowCustomizeItem = False
        Me.ribcAssignOrds.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'icMain32x32
        '
        Me.icMain32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.icMain32x32.ImageStream = CType(resources.GetObject("icMain32x32.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bbiAssigned
        '
        Me.bbiAssigned.Caption = "View Orders Assigned to Routes"
        Me.bbiAssigned.Id = 0
        Me.bbiAssigned.ImageIndex = 0
        Me.bbiAssigned.Name = "bbiAssigned"
        Me.bbiAssigned.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiNotAssigned
        '
        Me.bbiNotAssigned.Caption = "View Orders Not Assigned to Routes"
        Me.bbiNotAssigned.Id = 1
        Me.bbiNotAssigned.ImageIndex = 1
        Me.bbiNotAssigned.Name = "bbiNotAssigned"
        Me.bbiNotAssigned.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiViewOrds
        '
        Me.bbiViewOrds.Caption = "View Orders Assigned and Not Assigned to Routes"
        Me.bbiViewOrds.Id = 2
        Me.bbiViewOrds.ImageIndex = 2
        Me.bbiViewOrds.Name = "bbiViewOrds"
        Me.bbiViewOrds.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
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
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiAssigned)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiNotAssigned)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiViewOrds)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Assign Orders to Routes"
        '
        'xtcAssignOrders
        '
        Me.xtcAssignOrders.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcAssignOrders.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcAssignOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcAssignOrders.Images = Me.icMainSmall
        Me.xtcAssignOrders.Location = New System.Drawing.Point(0, 107)
        Me.xtcAssignOrders.LookAndFeel.SkinName = "Money Twins"
        Me.xtcAssignOrders.Name = "xtcAssignOrders"
        Me.xtcAssignOrders.Size = New System.Drawing.Size(932, 405)
        Me.xtcAssignOrders.TabIndex = 14
        '
        'icMainSmall
        '
        Me.icMainSmall.ImageStream = CType(resources.GetObject("icMainSmall.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'frmDispAssignOrders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 512)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcAssignOrders)
        Me.Controls.Add(Me.ribcAssignOrds)
        Me.Controls.Add(Me.lblFormText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDispAssignOrders"
        Me.ShowInTaskbar = False
        CType(Me.icMain32x32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtcAssignOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icMainSmall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFormText As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ribcAssignOrds As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents xtcAssignOrders As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents icMainSmall As DevExpress.Utils.ImageCollection
    Friend WithEvents icMain32x32 As DevExpress.Utils.ImageCollection
    Friend WithEvents bbiAssigned As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiNotAssigned As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiViewOrds As DevExpress.XtraBars.BarButtonItem
End Class
