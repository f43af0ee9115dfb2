<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHRMaintCorr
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRMaintCorr))
        Me.PrintPreviewRepositoryItemComboBox1 = New DevExpress.XtraPrinting.Preview.PrintPreviewRepositoryItemComboBox
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageEvents = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridEvents = New DevExpress.XtraGrid.GridControl
        Me.gridviewEvents = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.gridStaff = New DevExpress.XtraGrid.GridControl
        Me.gridviewStaff = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.bttnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.bttnAssign = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.tabpageStandard = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.PrintControl1 = New DevExpress.XtraPrinting.Control.PrintControl
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.RichTextBoxLink1 = New DevExpress.XtraPrintingLinks.RichTextBoxLink
        Me.tempText = New System.Windows.Forms.RichTextBox
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.bttnAssignDoc = New DevExpress.XtraEditors.SimpleButton
        Me.gridGroups = New DevExpress.XtraGrid.GridControl
        Me.gridviewGroups = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtNewGroup = New DevExpress.XtraEditors.TextEdit
        Me.bttnAddGroup = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveGroup = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.bttnRemoveDoc = New DevExpress.XtraEditors.SimpleButton
        Me.bttnEditLetter = New DevExpress.XtraEditors.SimpleButton
        Me.bttnAddDoc = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.gridLetters = New DevExpress.XtraGrid.GridControl
        Me.gridviewLetters = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.Link1 = New DevExpress.XtraPrinting.Link(Me.components)
        CType(Me.PrintPreviewRepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabpageEvents.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gridEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gridStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.tabpageStandard.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.gridGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.gridLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewLetters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintPreviewRepositoryItemComboBox1
        '
        Me.PrintPreviewRepositoryItemComboBox1.AutoComplete = False
        Me.PrintPreviewRepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PrintPreviewRepositoryItemComboBox1.DropDownRows = 11
        Me.PrintPreviewRepositoryItemComboBox1.Name = "PrintPreviewRepositoryItemComboBox1"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabpageEvents
        Me.XtraTabControl1.Size = New System.Drawing.Size(850, 500)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageEvents, Me.tabpageStandard})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'tabpageEvents
        '
        Me.tabpageEvents.Controls.Add(Me.SplitContainerControl1)
        Me.tabpageEvents.Name = "tabpageEvents"
        Me.tabpageEvents.Size = New System.Drawing.Size(841, 470)
        Me.tabpageEvents.Text = "Events"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gridEvents)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gridStaff)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(841, 470)
        Me.SplitContainerControl1.SplitterPosition = 451
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gridEvents
        '
        Me.gridEvents.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridEvents.EmbeddedNavigator
        '
        Me.gridEvents.EmbeddedNavigator.Name = ""
        Me.gridEvents.Location = New System.Drawing.Point(0, 32)
        Me.gridEvents.MainView = Me.gridviewEvents
        Me.gridEvents.Name = "gridEvents"
        Me.gridEvents.Size = New System.Drawing.Size(451, 438)
        Me.gridEvents.TabIndex = 1
        Me.gridEvents.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewEvents})
        '
        'gridviewEvents
        '
        Me.gridviewEvents.DetailHeight = 600
        Me.gridviewEvents.GridControl = Me.gridEvents
        Me.gridviewEvents.Name = "gridviewEvents"
        Me.gridviewEvents.OptionsBehavior.Editable = False
        Me.gridviewEvents.OptionsDetail.AllowExpandEmptyDetails = True
        Me.gridviewEvents.OptionsDetail.ShowDetailTabs = False
        Me.gridviewEvents.OptionsView.ShowGroupPanel = False
        Me.gridviewEvents.OptionsView.ShowIndicator = False
        Me.gridviewEvents.ViewCaption = Nothing
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl11)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(451, 32)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(9, 9)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(154, 14)
        Me.LabelControl11.TabIndex = 28
        Me.LabelControl11.Text = "Staff Assigned To Events"
        '
        'gridStaff
        '
        Me.gridStaff.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridStaff.EmbeddedNavigator
        '
        Me.gridStaff.EmbeddedNavigator.Name = ""
        Me.gridStaff.Location = New System.Drawing.Point(0, 32)
        Me.gridStaff.MainView = Me.gridviewStaff
        Me.gridStaff.Name = "gridStaff"
        Me.gridStaff.Size = New System.Drawing.Size(384, 383)
        Me.gridStaff.TabIndex = 0
        Me.gridStaff.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewStaff})
        '
        'gridviewStaff
        '
        Me.gridviewStaff.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewStaff.GridControl = Me.gridStaff
        Me.gridviewStaff.Name = "gridviewStaff"
        Me.gridviewStaff.OptionsBehavior.Editable = False
        Me.gridviewStaff.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewStaff.OptionsView.ShowGroupPanel = False
        Me.gridviewStaff.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.bttnRemove)
        Me.PanelControl3.Controls.Add(Me.bttnAssign)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 415)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(384, 55)
        Me.PanelControl3.TabIndex = 2
        '
        'bttnRemove
        '
        Me.bttnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnRemove.Appearance.Options.UseTextOptions = True
        Me.bttnRemove.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemove.Location = New System.Drawing.Point(266, 6)
        Me.bttnRemove.Name = "bttnRemove"
        Me.bttnRemove.Size = New System.Drawing.Size(112, 41)
        Me.bttnRemove.TabIndex = 1
        Me.bttnRemove.Text = "Remove User From Event"
        '
        'bttnAssign
        '
        Me.bttnAssign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnAssign.Appearance.Options.UseTextOptions = True
        Me.bttnAssign.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnAssign.Location = New System.Drawing.Point(130, 6)
        Me.bttnAssign.Name = "bttnAssign"
        Me.bttnAssign.Size = New System.Drawing.Size(112, 41)
        Me.bttnAssign.TabIndex = 0
        Me.bttnAssign.Text = "Assign User To Selected Event"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(384, 32)
        Me.PanelControl2.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 9)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(51, 14)
        Me.LabelControl1.TabIndex = 28
        Me.LabelControl1.Text = "All Users"
        '
        'tabpageStandard
        '
        Me.tabpageStandard.Controls.Add(Me.SplitContainerControl2)
        Me.tabpageStandard.Name = "tabpageStandard"
        Me.tabpageStandard.Size = New System.Drawing.Size(841, 470)
        Me.tabpageStandard.Text = "Standard Letters"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.XtraScrollableControl2)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(841, 470)
        Me.SplitContainerControl2.SplitterPosition = 609
        Me.SplitContainerControl2.TabIndex = 1
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.PrintControl1)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl8)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl5)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(609, 470)
        Me.XtraScrollableControl1.TabIndex = 4
        '
        'PrintControl1
        '
        Me.PrintControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintControl1.IsMetric = True
        Me.PrintControl1.Location = New System.Drawing.Point(0, 23)
        Me.PrintControl1.Name = "PrintControl1"
        Me.PrintControl1.PrintingSystem = Me.PrintingSystem1
        Me.PrintControl1.ShowPageMargins = False
        Me.PrintControl1.Size = New System.Drawing.Size(609, 323)
        Me.PrintControl1.TabIndex = 3
        Me.PrintControl1.Zoom = 0.7!
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.ContinuousPageNumbering = True
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.RichTextBoxLink1})
        '
        'RichTextBoxLink1
        '
        Me.RichTextBoxLink1.ImageStream = CType(resources.GetObject("RichTextBoxLink1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.RichTextBoxLink1.PrintingSystem = Me.PrintingSystem1
        Me.RichTextBoxLink1.RichTextBox = Me.tempText
        '
        'tempText
        '
        Me.tempText.Location = New System.Drawing.Point(475, 22)
        Me.tempText.Name = "tempText"
        Me.tempText.Size = New System.Drawing.Size(12, 87)
        Me.tempText.TabIndex = 3
        Me.tempText.Text = ""
        Me.tempText.Visible = False
        '
        'PanelControl8
        '
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.bttnAssignDoc)
        Me.PanelControl8.Controls.Add(Me.gridGroups)
        Me.PanelControl8.Controls.Add(Me.txtNewGroup)
        Me.PanelControl8.Controls.Add(Me.bttnAddGroup)
        Me.PanelControl8.Controls.Add(Me.bttnRemoveGroup)
        Me.PanelControl8.Controls.Add(Me.LabelControl4)
        Me.PanelControl8.Controls.Add(Me.bttnRemoveDoc)
        Me.PanelControl8.Controls.Add(Me.tempText)
        Me.PanelControl8.Controls.Add(Me.bttnEditLetter)
        Me.PanelControl8.Controls.Add(Me.bttnAddDoc)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl8.Location = New System.Drawing.Point(0, 346)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(609, 124)
        Me.PanelControl8.TabIndex = 2
        '
        'bttnAssignDoc
        '
        Me.bttnAssignDoc.Appearance.Options.UseTextOptions = True
        Me.bttnAssignDoc.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnAssignDoc.Location = New System.Drawing.Point(206, 48)
        Me.bttnAssignDoc.Name = "bttnAssignDoc"
        Me.bttnAssignDoc.Size = New System.Drawing.Size(125, 35)
        Me.bttnAssignDoc.TabIndex = 19
        Me.bttnAssignDoc.Text = "Assign Document To Selected Group"
        '
        'gridGroups
        '
        '
        'gridGroups.EmbeddedNavigator
        '
        Me.gridGroups.EmbeddedNavigator.Name = ""
        Me.gridGroups.Location = New System.Drawing.Point(9, 18)
        Me.gridGroups.MainView = Me.gridviewGroups
        Me.gridGroups.Name = "gridGroups"
        Me.gridGroups.Size = New System.Drawing.Size(191, 101)
        Me.gridGroups.TabIndex = 18
        Me.gridGroups.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewGroups})
        '
        'gridviewGroups
        '
        Me.gridviewGroups.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewGroups.GridControl = Me.gridGroups
        Me.gridviewGroups.Name = "gridviewGroups"
        Me.gridviewGroups.OptionsBehavior.Editable = False
        Me.gridviewGroups.OptionsView.ShowColumnHeaders = False
        Me.gridviewGroups.OptionsView.ShowGroupPanel = False
        Me.gridviewGroups.OptionsView.ShowIndicator = False
        '
        'txtNewGroup
        '
        Me.txtNewGroup.Location = New System.Drawing.Point(206, 22)
        Me.txtNewGroup.Name = "txtNewGroup"
        Me.txtNewGroup.Size = New System.Drawing.Size(141, 20)
        Me.txtNewGroup.TabIndex = 16
        '
        'bttnAddGroup
        '
        Me.bttnAddGroup.Location = New System.Drawing.Point(353, 18)
        Me.bttnAddGroup.Name = "bttnAddGroup"
        Me.bttnAddGroup.Size = New System.Drawing.Size(75, 29)
        Me.bttnAddGroup.TabIndex = 15
        Me.bttnAddGroup.Text = "Add Group"
        '
        'bttnRemoveGroup
        '
        Me.bttnRemoveGroup.Location = New System.Drawing.Point(206, 89)
        Me.bttnRemoveGroup.Name = "bttnRemoveGroup"
        Me.bttnRemoveGroup.Size = New System.Drawing.Size(125, 29)
        Me.bttnRemoveGroup.TabIndex = 14
        Me.bttnRemoveGroup.Text = "Remove Selected Group"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(9, 3)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(99, 14)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "Document Groups"
        '
        'bttnRemoveDoc
        '
        Me.bttnRemoveDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnRemoveDoc.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveDoc.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveDoc.Location = New System.Drawing.Point(508, 81)
        Me.bttnRemoveDoc.Name = "bttnRemoveDoc"
        Me.bttnRemoveDoc.Size = New System.Drawing.Size(98, 38)
        Me.bttnRemoveDoc.TabIndex = 2
        Me.bttnRemoveDoc.Text = "Remove Selected Document"
        '
        'bttnEditLetter
        '
        Me.bttnEditLetter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnEditLetter.Appearance.Options.UseTextOptions = True
        Me.bttnEditLetter.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnEditLetter.Location = New System.Drawing.Point(508, 42)
        Me.bttnEditLetter.Name = "bttnEditLetter"
        Me.bttnEditLetter.Size = New System.Drawing.Size(98, 38)
        Me.bttnEditLetter.TabIndex = 0
        Me.bttnEditLetter.Text = "Edit Selected Document"
        '
        'bttnAddDoc
        '
        Me.bttnAddDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnAddDoc.Appearance.Options.UseTextOptions = True
        Me.bttnAddDoc.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnAddDoc.Location = New System.Drawing.Point(493, 3)
        Me.bttnAddDoc.Name = "bttnAddDoc"
        Me.bttnAddDoc.Size = New System.Drawing.Size(113, 38)
        Me.bttnAddDoc.TabIndex = 1
        Me.bttnAddDoc.Text = "Add New Document"
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.LabelControl3)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(609, 23)
        Me.PanelControl5.TabIndex = 2
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(115, 14)
        Me.LabelControl3.TabIndex = 12
        Me.LabelControl3.Text = "Document Preview"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.gridLetters)
        Me.XtraScrollableControl2.Controls.Add(Me.PanelControl7)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(226, 470)
        Me.XtraScrollableControl2.TabIndex = 2
        '
        'gridLetters
        '
        Me.gridLetters.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridLetters.EmbeddedNavigator
        '
        Me.gridLetters.EmbeddedNavigator.Name = ""
        Me.gridLetters.Location = New System.Drawing.Point(0, 23)
        Me.gridLetters.MainView = Me.gridviewLetters
        Me.gridLetters.Name = "gridLetters"
        Me.gridLetters.Size = New System.Drawing.Size(226, 447)
        Me.gridLetters.TabIndex = 0
        Me.gridLetters.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewLetters})
        '
        'gridviewLetters
        '
        Me.gridviewLetters.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewLetters.GridControl = Me.gridLetters
        Me.gridviewLetters.GroupFormat = "[#image]{1} {2}"
        Me.gridviewLetters.Name = "gridviewLetters"
        Me.gridviewLetters.OptionsBehavior.Editable = False
        Me.gridviewLetters.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewLetters.OptionsView.ShowColumnHeaders = False
        Me.gridviewLetters.OptionsView.ShowGroupPanel = False
        Me.gridviewLetters.OptionsView.ShowIndicator = False
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.LabelControl2)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(226, 23)
        Me.PanelControl7.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(88, 14)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "All Documents"
        '
        'Link1
        '
        Me.Link1.ImageStream = CType(resources.GetObject("Link1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.Link1.PrintingSystem = Nothing
        '
        'frmHRMaintCorr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 500)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRMaintCorr"
        Me.Text = "frmHRMaintCorr"
        CType(Me.PrintPreviewRepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabpageEvents.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gridEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.gridStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        Me.tabpageStandard.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.gridGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.gridLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewLetters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabpageEvents As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabpageStandard As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gridEvents As DevExpress.XtraGrid.GridControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gridviewEvents As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gridStaff As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewStaff As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnAssign As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents bttnEditLetter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Link1 As DevExpress.XtraPrinting.Link
    Friend WithEvents PrintPreviewRepositoryItemComboBox1 As DevExpress.XtraPrinting.Preview.PrintPreviewRepositoryItemComboBox
    Friend WithEvents PrintControl1 As DevExpress.XtraPrinting.Control.PrintControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents gridLetters As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewLetters As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnRemoveDoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnAddDoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tempText As System.Windows.Forms.RichTextBox
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents RichTextBoxLink1 As DevExpress.XtraPrintingLinks.RichTextBoxLink
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnAddGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnRemoveGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtNewGroup As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gridGroups As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewGroups As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents bttnAssignDoc As DevExpress.XtraEditors.SimpleButton
End Class
