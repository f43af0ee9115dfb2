<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHRLetter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRLetter))
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.barbuttonSave = New DevExpress.XtraBars.BarButtonItem
        Me.barbuttonCancel = New DevExpress.XtraBars.BarButtonItem
        Me.bareditFont = New DevExpress.XtraBars.BarEditItem
        Me.repoFont = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.barbuttonRight = New DevExpress.XtraBars.BarButtonItem
        Me.barbuttonLeft = New DevExpress.XtraBars.BarButtonItem
        Me.barbuttonBold = New DevExpress.XtraBars.BarButtonItem
        Me.barbuttonUnderline = New DevExpress.XtraBars.BarButtonItem
        Me.barbuttonCenter = New DevExpress.XtraBars.BarButtonItem
        Me.bareditSize = New DevExpress.XtraBars.BarEditItem
        Me.reposSize = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.barEditName = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.barEditGroups = New DevExpress.XtraBars.BarEditItem
        Me.repoGroups = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.groupDocument = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.groupFont = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtDoc = New System.Windows.Forms.RichTextBox
        CType(Me.repoFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.reposSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonKeyTip = ""
        Me.RibbonControl1.ApplicationIcon = CType(Nothing, System.Drawing.Bitmap)
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barbuttonSave, Me.barbuttonCancel, Me.bareditFont, Me.barbuttonRight, Me.barbuttonLeft, Me.barbuttonBold, Me.barbuttonUnderline, Me.barbuttonCenter, Me.bareditSize, Me.barEditName, Me.barEditGroups})
        Me.RibbonControl1.LargeImages = Me.ImageCollection2
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 12
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repoFont, Me.reposSize, Me.RepositoryItemTextEdit1, Me.repoGroups})
        Me.RibbonControl1.SelectedPage = Me.RibbonPage1
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(850, 94)
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'barbuttonSave
        '
        Me.barbuttonSave.Caption = "Save"
        Me.barbuttonSave.Id = 0
        Me.barbuttonSave.LargeImageIndex = 0
        Me.barbuttonSave.Name = "barbuttonSave"
        Me.barbuttonSave.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'barbuttonCancel
        '
        Me.barbuttonCancel.Caption = "Cancel"
        Me.barbuttonCancel.Id = 1
        Me.barbuttonCancel.LargeImageIndex = 1
        Me.barbuttonCancel.Name = "barbuttonCancel"
        Me.barbuttonCancel.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bareditFont
        '
        Me.bareditFont.Caption = "Font Style"
        Me.bareditFont.Edit = Me.repoFont
        Me.bareditFont.Id = 2
        Me.bareditFont.Name = "bareditFont"
        Me.bareditFont.Width = 150
        '
        'repoFont
        '
        Me.repoFont.AutoHeight = False
        Me.repoFont.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repoFont.Name = "repoFont"
        '
        'barbuttonRight
        '
        Me.barbuttonRight.Caption = "Align Right"
        Me.barbuttonRight.Id = 4
        Me.barbuttonRight.ImageIndex = 2
        Me.barbuttonRight.LargeImageIndex = 4
        Me.barbuttonRight.Name = "barbuttonRight"
        Me.barbuttonRight.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'barbuttonLeft
        '
        Me.barbuttonLeft.Caption = "Align Left"
        Me.barbuttonLeft.Id = 5
        Me.barbuttonLeft.ImageIndex = 1
        Me.barbuttonLeft.LargeImageIndex = 3
        Me.barbuttonLeft.Name = "barbuttonLeft"
        Me.barbuttonLeft.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'barbuttonBold
        '
        Me.barbuttonBold.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.barbuttonBold.Caption = "Bold"
        Me.barbuttonBold.Id = 6
        Me.barbuttonBold.Name = "barbuttonBold"
        Me.barbuttonBold.OwnFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barbuttonBold.UseOwnFont = True
        '
        'barbuttonUnderline
        '
        Me.barbuttonUnderline.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.barbuttonUnderline.Caption = "Underline"
        Me.barbuttonUnderline.Id = 7
        Me.barbuttonUnderline.Name = "barbuttonUnderline"
        Me.barbuttonUnderline.OwnFont = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barbuttonUnderline.UseOwnFont = True
        '
        'barbuttonCenter
        '
        Me.barbuttonCenter.Caption = "AlignCenter"
        Me.barbuttonCenter.Id = 8
        Me.barbuttonCenter.LargeImageIndex = 2
        Me.barbuttonCenter.Name = "barbuttonCenter"
        Me.barbuttonCenter.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'bareditSize
        '
        Me.bareditSize.Caption = "Font Size "
        Me.bareditSize.Edit = Me.reposSize
        Me.bareditSize.Id = 9
        Me.bareditSize.Name = "bareditSize"
        Me.bareditSize.Width = 47
        '
        'reposSize
        '
        Me.reposSize.AutoHeight = False
        Me.reposSize.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.reposSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72"})
        Me.reposSize.Name = "reposSize"
        '
        'barEditName
        '
        Me.barEditName.Caption = "Name"
        Me.barEditName.Edit = Me.RepositoryItemTextEdit1
        Me.barEditName.Id = 10
        Me.barEditName.Name = "barEditName"
        Me.barEditName.Width = 100
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'barEditGroups
        '
        Me.barEditGroups.Caption = "Group"
        Me.barEditGroups.Edit = Me.repoGroups
        Me.barEditGroups.Id = 11
        Me.barEditGroups.Name = "barEditGroups"
        Me.barEditGroups.Width = 100
        '
        'repoGroups
        '
        Me.repoGroups.AutoHeight = False
        Me.repoGroups.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repoGroups.Name = "repoGroups"
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.groupDocument, Me.groupFont})
        Me.RibbonPage1.KeyTip = ""
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "RibbonPage1"
        '
        'groupDocument
        '
        Me.groupDocument.ItemLinks.Add(Me.barEditName)
        Me.groupDocument.ItemLinks.Add(Me.barEditGroups)
        Me.groupDocument.ItemLinks.Add(Me.barbuttonSave, True)
        Me.groupDocument.ItemLinks.Add(Me.barbuttonCancel)
        Me.groupDocument.KeyTip = ""
        Me.groupDocument.Name = "groupDocument"
        Me.groupDocument.Text = "Document"
        '
        'groupFont
        '
        Me.groupFont.ItemLinks.Add(Me.bareditFont)
        Me.groupFont.ItemLinks.Add(Me.bareditSize)
        Me.groupFont.ItemLinks.Add(Me.barbuttonLeft, True)
        Me.groupFont.ItemLinks.Add(Me.barbuttonCenter)
        Me.groupFont.ItemLinks.Add(Me.barbuttonRight)
        Me.groupFont.ItemLinks.Add(Me.barbuttonUnderline, True)
        Me.groupFont.ItemLinks.Add(Me.barbuttonBold)
        Me.groupFont.KeyTip = ""
        Me.groupFont.Name = "groupFont"
        Me.groupFont.Text = "Font"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl1.Location = New System.Drawing.Point(0, 94)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(156, 406)
        Me.PanelControl1.TabIndex = 2
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.DarkGray
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(693, 94)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(157, 406)
        Me.PanelControl2.TabIndex = 3
        '
        'txtDoc
        '
        Me.txtDoc.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtDoc.Location = New System.Drawing.Point(156, 94)
        Me.txtDoc.Name = "txtDoc"
        Me.txtDoc.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtDoc.Size = New System.Drawing.Size(537, 406)
        Me.txtDoc.TabIndex = 5
        Me.txtDoc.Text = ""
        '
        'frmHRLetter
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.Dialog
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 500)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.txtDoc)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRLetter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Correspondence"
        CType(Me.repoFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.reposSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents groupDocument As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents groupFont As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents barbuttonSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbuttonCancel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bareditFont As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repoFont As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents barbuttonRight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbuttonLeft As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbuttonBold As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbuttonUnderline As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtDoc As System.Windows.Forms.RichTextBox
    Friend WithEvents barbuttonCenter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bareditSize As DevExpress.XtraBars.BarEditItem
    Friend WithEvents reposSize As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents ImageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents barEditName As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents barEditGroups As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repoGroups As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
End Class
