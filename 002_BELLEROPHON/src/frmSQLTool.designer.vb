<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSQLTool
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSQLTool))
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.meSQL = New DevExpress.XtraEditors.MemoEdit()
        Me.ribMain = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.bbiRunSQL = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiOpenSQL = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiSaveSQL = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiCopyToClip = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemRadioGroup2 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.gcData = New DevExpress.XtraGrid.GridControl()
        Me.gvData = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.clboxCols = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.lblRowCount = New DevExpress.XtraEditors.LabelControl()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.meSQL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.gcData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clboxCols, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.ribMain)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblRowCount)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(931, 622)
        Me.SplitContainerControl1.SplitterPosition = 248
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.meSQL)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 95)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(931, 153)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "SQL Command"
        '
        'meSQL
        '
        Me.meSQL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.meSQL.Location = New System.Drawing.Point(2, 20)
        Me.meSQL.Name = "meSQL"
        Me.meSQL.Size = New System.Drawing.Size(927, 131)
        Me.meSQL.TabIndex = 0
        '
        'ribMain
        '
        Me.ribMain.ApplicationButtonKeyTip = ""
        Me.ribMain.ApplicationIcon = Nothing
        Me.ribMain.Images = Me.ImageCollection1
        Me.ribMain.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiRunSQL, Me.bbiOpenSQL, Me.bbiSaveSQL, Me.bbiCopyToClip, Me.BarSubItem1, Me.BarButtonItem1, Me.BarButtonItem2})
        Me.ribMain.Location = New System.Drawing.Point(0, 0)
        Me.ribMain.MaxItemId = 23
        Me.ribMain.Name = "ribMain"
        Me.ribMain.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.ribMain.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroup1, Me.RepositoryItemRadioGroup2})
        Me.ribMain.SelectedPage = Me.RibbonPage1
        Me.ribMain.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.ribMain.ShowToolbarCustomizeItem = False
        Me.ribMain.Size = New System.Drawing.Size(931, 95)
        Me.ribMain.Toolbar.ShowCustomizeItem = False
        Me.ribMain.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'bbiRunSQL
        '
        Me.bbiRunSQL.Caption = "Run SQL"
        Me.bbiRunSQL.Id = 0
        Me.bbiRunSQL.ImageIndex = 0
        Me.bbiRunSQL.Name = "bbiRunSQL"
        Me.bbiRunSQL.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiOpenSQL
        '
        Me.bbiOpenSQL.Caption = "Open SQL File..."
        Me.bbiOpenSQL.Id = 1
        Me.bbiOpenSQL.ImageIndex = 1
        Me.bbiOpenSQL.Name = "bbiOpenSQL"
        Me.bbiOpenSQL.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiSaveSQL
        '
        Me.bbiSaveSQL.Caption = "Save SQL to File..."
        Me.bbiSaveSQL.Id = 2
        Me.bbiSaveSQL.ImageIndex = 2
        Me.bbiSaveSQL.Name = "bbiSaveSQL"
        Me.bbiSaveSQL.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bbiCopyToClip
        '
        Me.bbiCopyToClip.Caption = "Copy to Clipboard"
        Me.bbiCopyToClip.Id = 3
        Me.bbiCopyToClip.ImageIndex = 3
        Me.bbiCopyToClip.Name = "bbiCopyToClip"
        Me.bbiCopyToClip.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Export to File"
        Me.BarSubItem1.Id = 10
        Me.BarSubItem1.ImageIndex = 4
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2)})
        Me.BarSubItem1.Name = "BarSubItem1"
        Me.BarSubItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "In Excel Format..."
        Me.BarButtonItem1.Id = 21
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "In PDF Format..."
        Me.BarButtonItem2.Id = 22
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2})
        Me.RibbonPage1.KeyTip = ""
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "RibbonPage1"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiRunSQL)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiOpenSQL)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.bbiSaveSQL)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "SQL Command Options"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bbiCopyToClip)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarSubItem1)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Results Options"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'RepositoryItemRadioGroup2
        '
        Me.RepositoryItemRadioGroup2.Name = "RepositoryItemRadioGroup2"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.gcData)
        Me.GroupControl1.Controls.Add(Me.clboxCols)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(931, 355)
        Me.GroupControl1.TabIndex = 11
        Me.GroupControl1.Text = "Results"
        '
        'gcData
        '
        Me.gcData.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcData.EmbeddedNavigator
        '
        Me.gcData.EmbeddedNavigator.Name = ""
        Me.gcData.Location = New System.Drawing.Point(126, 20)
        Me.gcData.MainView = Me.gvData
        Me.gcData.Name = "gcData"
        Me.gcData.Size = New System.Drawing.Size(803, 333)
        Me.gcData.TabIndex = 9
        Me.gcData.TabStop = False
        Me.gcData.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvData})
        '
        'gvData
        '
        Me.gvData.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.gvData.GridControl = Me.gcData
        Me.gvData.Name = "gvData"
        Me.gvData.OptionsBehavior.Editable = False
        Me.gvData.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvData.OptionsSelection.MultiSelect = True
        Me.gvData.OptionsView.ColumnAutoWidth = False
        Me.gvData.OptionsView.ShowGroupPanel = False
        Me.gvData.OptionsView.ShowIndicator = False
        '
        'clboxCols
        '
        Me.clboxCols.CheckOnClick = True
        Me.clboxCols.Dock = System.Windows.Forms.DockStyle.Left
        Me.clboxCols.Location = New System.Drawing.Point(2, 20)
        Me.clboxCols.Name = "clboxCols"
        Me.clboxCols.Size = New System.Drawing.Size(124, 333)
        Me.clboxCols.TabIndex = 10
        Me.clboxCols.Visible = False
        '
        'lblRowCount
        '
        Me.lblRowCount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRowCount.Location = New System.Drawing.Point(0, 355)
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(45, 13)
        Me.lblRowCount.TabIndex = 10
        Me.lblRowCount.Text = "0 records"
        '
        'frmSQLTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(931, 622)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSQLTool"
        Me.Text = "frmQualityControl"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.meSQL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.gcData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clboxCols, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents meSQL As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents gcData As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvData As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblRowCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ribMain As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents bbiRunSQL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents bbiOpenSQL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSaveSQL As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCopyToClip As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemRadioGroup2 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents clboxCols As DevExpress.XtraEditors.CheckedListBoxControl
End Class
