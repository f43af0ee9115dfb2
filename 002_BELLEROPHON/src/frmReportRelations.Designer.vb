Partial Class frmReportRelations
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageReportFields = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridFields = New DevExpress.XtraGrid.GridControl
        Me.gridviewFields = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.bttnEditRenameField = New DevExpress.XtraEditors.ButtonEdit
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddField = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtFrName = New DevExpress.XtraEditors.TextEdit
        Me.comboFieldTable = New DevExpress.XtraEditors.ComboBoxEdit
        Me.comboFieldField = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.bttnRemoveField = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridFieldLinks = New DevExpress.XtraGrid.GridControl
        Me.gridviewFieldLinks = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.bttnRemoveFieldLink = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.gridAddLink = New DevExpress.XtraGrid.GridControl
        Me.gridviewAddLink = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddFieldLink = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridFieldParameters = New DevExpress.XtraGrid.GridControl
        Me.gridviewFieldParameters = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.bttnRemoveParameter = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtValParam = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.comboOperationParam = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.comboTableParam = New DevExpress.XtraEditors.ComboBoxEdit
        Me.comboFieldParam = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.bttnAddParameter = New DevExpress.XtraEditors.SimpleButton
        Me.tabPageLinks = New DevExpress.XtraTab.XtraTabPage
        Me.gridLinks = New DevExpress.XtraGrid.GridControl
        Me.gridviewLinks = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pnlLink = New DevExpress.XtraEditors.PanelControl
        Me.pnlRemoveLink = New DevExpress.XtraEditors.PanelControl
        Me.bttnRemoveLink = New DevExpress.XtraEditors.SimpleButton
        Me.pnlSaveLink = New DevExpress.XtraEditors.PanelControl
        Me.bttnSaveLink = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCancelLink = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.chkTable2 = New DevExpress.XtraEditors.CheckEdit
        Me.chkTable1 = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.comboField2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.comboTable2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.comboField1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.comboTable1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.pnlAddLink = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddLink = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabpageReportFields.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gridFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.bttnEditRenameField.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.txtFrName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboFieldTable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboFieldField.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.gridFieldLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewFieldLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.gridAddLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewAddLink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.gridFieldParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewFieldParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.txtValParam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboOperationParam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboTableParam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboFieldParam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageLinks.SuspendLayout()
        CType(Me.gridLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLink.SuspendLayout()
        CType(Me.pnlRemoveLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRemoveLink.SuspendLayout()
        CType(Me.pnlSaveLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSaveLink.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.chkTable2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTable1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboField2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboTable2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboField1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboTable1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlAddLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAddLink.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabpageReportFields
        Me.XtraTabControl1.Size = New System.Drawing.Size(892, 523)
        Me.XtraTabControl1.TabIndex = 31
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpageReportFields, Me.tabPageLinks})
        '
        'tabpageReportFields
        '
        Me.tabpageReportFields.Controls.Add(Me.SplitContainerControl1)
        Me.tabpageReportFields.Name = "tabpageReportFields"
        Me.tabpageReportFields.Size = New System.Drawing.Size(883, 492)
        Me.tabpageReportFields.Text = "Report Fields"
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gridFields)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl5)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraTabControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(883, 492)
        Me.SplitContainerControl1.SplitterPosition = 358
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gridFields
        '
        Me.gridFields.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridFields.EmbeddedNavigator
        '
        Me.gridFields.EmbeddedNavigator.Name = ""
        Me.gridFields.Location = New System.Drawing.Point(0, 23)
        Me.gridFields.MainView = Me.gridviewFields
        Me.gridFields.Name = "gridFields"
        Me.gridFields.Size = New System.Drawing.Size(358, 311)
        Me.gridFields.TabIndex = 0
        Me.gridFields.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewFields})
        '
        'gridviewFields
        '
        Me.gridviewFields.GridControl = Me.gridFields
        Me.gridviewFields.Name = "gridviewFields"
        Me.gridviewFields.OptionsBehavior.Editable = False
        Me.gridviewFields.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewFields.OptionsView.ShowColumnHeaders = False
        Me.gridviewFields.OptionsView.ShowGroupPanel = False
        Me.gridviewFields.OptionsView.ShowIndicator = False
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.LabelControl2)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(358, 23)
        Me.PanelControl5.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(80, 14)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Report Fields"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl13)
        Me.PanelControl1.Controls.Add(Me.bttnEditRenameField)
        Me.PanelControl1.Controls.Add(Me.PanelControl8)
        Me.PanelControl1.Controls.Add(Me.bttnRemoveField)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 334)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(358, 158)
        Me.PanelControl1.TabIndex = 0
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(6, 137)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(124, 14)
        Me.LabelControl13.TabIndex = 20
        Me.LabelControl13.Text = "Rename Selected Field"
        '
        'bttnEditRenameField
        '
        Me.bttnEditRenameField.Location = New System.Drawing.Point(136, 135)
        Me.bttnEditRenameField.Name = "bttnEditRenameField"
        Me.bttnEditRenameField.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bttnEditRenameField.Size = New System.Drawing.Size(155, 20)
        Me.bttnEditRenameField.TabIndex = 17
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.bttnAddField)
        Me.PanelControl8.Controls.Add(Me.LabelControl12)
        Me.PanelControl8.Controls.Add(Me.LabelControl11)
        Me.PanelControl8.Controls.Add(Me.LabelControl10)
        Me.PanelControl8.Controls.Add(Me.txtFrName)
        Me.PanelControl8.Controls.Add(Me.comboFieldTable)
        Me.PanelControl8.Controls.Add(Me.comboFieldField)
        Me.PanelControl8.Controls.Add(Me.LabelControl8)
        Me.PanelControl8.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(247, 130)
        Me.PanelControl8.TabIndex = 16
        '
        'bttnAddField
        '
        Me.bttnAddField.Appearance.Options.UseTextOptions = True
        Me.bttnAddField.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnAddField.Location = New System.Drawing.Point(163, 100)
        Me.bttnAddField.Name = "bttnAddField"
        Me.bttnAddField.Size = New System.Drawing.Size(79, 26)
        Me.bttnAddField.TabIndex = 22
        Me.bttnAddField.Text = "Add"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(5, 76)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 14)
        Me.LabelControl12.TabIndex = 21
        Me.LabelControl12.Text = "Field"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(3, 50)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(30, 14)
        Me.LabelControl11.TabIndex = 20
        Me.LabelControl11.Text = "Table"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(3, 24)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(76, 14)
        Me.LabelControl10.TabIndex = 19
        Me.LabelControl10.Text = "Friendly Name"
        '
        'txtFrName
        '
        Me.txtFrName.Location = New System.Drawing.Point(87, 22)
        Me.txtFrName.Name = "txtFrName"
        Me.txtFrName.Size = New System.Drawing.Size(155, 20)
        Me.txtFrName.TabIndex = 18
        '
        'comboFieldTable
        '
        Me.comboFieldTable.Location = New System.Drawing.Point(87, 48)
        Me.comboFieldTable.Name = "comboFieldTable"
        Me.comboFieldTable.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboFieldTable.Size = New System.Drawing.Size(155, 20)
        Me.comboFieldTable.TabIndex = 17
        '
        'comboFieldField
        '
        Me.comboFieldField.Location = New System.Drawing.Point(87, 74)
        Me.comboFieldField.Name = "comboFieldField"
        Me.comboFieldField.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboFieldField.Size = New System.Drawing.Size(155, 20)
        Me.comboFieldField.TabIndex = 16
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(3, 5)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(56, 14)
        Me.LabelControl8.TabIndex = 15
        Me.LabelControl8.Text = "Add Field"
        '
        'bttnRemoveField
        '
        Me.bttnRemoveField.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveField.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveField.Location = New System.Drawing.Point(251, 3)
        Me.bttnRemoveField.Name = "bttnRemoveField"
        Me.bttnRemoveField.Size = New System.Drawing.Size(100, 37)
        Me.bttnRemoveField.TabIndex = 14
        Me.bttnRemoveField.Text = "Remove Selected Field"
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl2.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl2.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl2.Size = New System.Drawing.Size(519, 492)
        Me.XtraTabControl2.TabIndex = 17
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.SplitContainerControl2)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(510, 461)
        Me.XtraTabPage1.Text = "Field Links"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.gridFieldLinks)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.PanelControl6)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.gridAddLink)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.PanelControl9)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.PanelControl7)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(510, 461)
        Me.SplitContainerControl2.SplitterPosition = 259
        Me.SplitContainerControl2.TabIndex = 16
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'gridFieldLinks
        '
        Me.gridFieldLinks.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridFieldLinks.EmbeddedNavigator
        '
        Me.gridFieldLinks.EmbeddedNavigator.Name = ""
        Me.gridFieldLinks.Location = New System.Drawing.Point(0, 23)
        Me.gridFieldLinks.MainView = Me.gridviewFieldLinks
        Me.gridFieldLinks.Name = "gridFieldLinks"
        Me.gridFieldLinks.Size = New System.Drawing.Size(510, 205)
        Me.gridFieldLinks.TabIndex = 4
        Me.gridFieldLinks.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewFieldLinks})
        '
        'gridviewFieldLinks
        '
        Me.gridviewFieldLinks.GridControl = Me.gridFieldLinks
        Me.gridviewFieldLinks.Name = "gridviewFieldLinks"
        Me.gridviewFieldLinks.OptionsBehavior.Editable = False
        Me.gridviewFieldLinks.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewFieldLinks.OptionsCustomization.AllowFilter = False
        Me.gridviewFieldLinks.OptionsCustomization.AllowGroup = False
        Me.gridviewFieldLinks.OptionsCustomization.AllowSort = False
        Me.gridviewFieldLinks.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewFieldLinks.OptionsView.ShowGroupPanel = False
        Me.gridviewFieldLinks.OptionsView.ShowIndicator = False
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.bttnRemoveFieldLink)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl6.Location = New System.Drawing.Point(0, 228)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(510, 31)
        Me.PanelControl6.TabIndex = 5
        '
        'bttnRemoveFieldLink
        '
        Me.bttnRemoveFieldLink.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveFieldLink.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveFieldLink.Enabled = False
        Me.bttnRemoveFieldLink.Location = New System.Drawing.Point(3, 0)
        Me.bttnRemoveFieldLink.Name = "bttnRemoveFieldLink"
        Me.bttnRemoveFieldLink.Size = New System.Drawing.Size(131, 27)
        Me.bttnRemoveFieldLink.TabIndex = 15
        Me.bttnRemoveFieldLink.Text = "Remove Selected Link"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.LabelControl7)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(510, 23)
        Me.PanelControl3.TabIndex = 3
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(127, 14)
        Me.LabelControl7.TabIndex = 3
        Me.LabelControl7.Text = "Selected Field's Links"
        '
        'gridAddLink
        '
        Me.gridAddLink.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridAddLink.EmbeddedNavigator
        '
        Me.gridAddLink.EmbeddedNavigator.Name = ""
        Me.gridAddLink.Location = New System.Drawing.Point(0, 23)
        Me.gridAddLink.MainView = Me.gridviewAddLink
        Me.gridAddLink.Name = "gridAddLink"
        Me.gridAddLink.Size = New System.Drawing.Size(510, 142)
        Me.gridAddLink.TabIndex = 7
        Me.gridAddLink.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewAddLink})
        '
        'gridviewAddLink
        '
        Me.gridviewAddLink.GridControl = Me.gridAddLink
        Me.gridviewAddLink.Name = "gridviewAddLink"
        Me.gridviewAddLink.OptionsBehavior.Editable = False
        Me.gridviewAddLink.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewAddLink.OptionsCustomization.AllowFilter = False
        Me.gridviewAddLink.OptionsCustomization.AllowGroup = False
        Me.gridviewAddLink.OptionsCustomization.AllowRowSizing = True
        Me.gridviewAddLink.OptionsCustomization.AllowSort = False
        Me.gridviewAddLink.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewAddLink.OptionsView.ShowGroupPanel = False
        Me.gridviewAddLink.OptionsView.ShowIndicator = False
        '
        'PanelControl9
        '
        Me.PanelControl9.Controls.Add(Me.bttnAddFieldLink)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl9.Location = New System.Drawing.Point(0, 165)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(510, 31)
        Me.PanelControl9.TabIndex = 6
        '
        'bttnAddFieldLink
        '
        Me.bttnAddFieldLink.Appearance.Options.UseTextOptions = True
        Me.bttnAddFieldLink.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnAddFieldLink.Location = New System.Drawing.Point(5, 2)
        Me.bttnAddFieldLink.Name = "bttnAddFieldLink"
        Me.bttnAddFieldLink.Size = New System.Drawing.Size(79, 26)
        Me.bttnAddFieldLink.TabIndex = 16
        Me.bttnAddFieldLink.Text = "Add Link"
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.LabelControl9)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(510, 23)
        Me.PanelControl7.TabIndex = 0
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(5, 5)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(54, 14)
        Me.LabelControl9.TabIndex = 17
        Me.LabelControl9.Text = "Add Link"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.SplitContainerControl3)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(510, 461)
        Me.XtraTabPage2.Text = "Field Parameters"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Horizontal = False
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.gridFieldParameters)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.PanelControl10)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.PanelControl11)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.txtValParam)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.LabelControl18)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.LabelControl19)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.comboOperationParam)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.LabelControl16)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.LabelControl17)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.comboTableParam)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.comboFieldParam)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.LabelControl15)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.bttnAddParameter)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(510, 461)
        Me.SplitContainerControl3.SplitterPosition = 338
        Me.SplitContainerControl3.TabIndex = 17
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'gridFieldParameters
        '
        Me.gridFieldParameters.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridFieldParameters.EmbeddedNavigator
        '
        Me.gridFieldParameters.EmbeddedNavigator.Name = ""
        Me.gridFieldParameters.Location = New System.Drawing.Point(0, 23)
        Me.gridFieldParameters.MainView = Me.gridviewFieldParameters
        Me.gridFieldParameters.Name = "gridFieldParameters"
        Me.gridFieldParameters.Size = New System.Drawing.Size(510, 284)
        Me.gridFieldParameters.TabIndex = 4
        Me.gridFieldParameters.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewFieldParameters})
        '
        'gridviewFieldParameters
        '
        Me.gridviewFieldParameters.GridControl = Me.gridFieldParameters
        Me.gridviewFieldParameters.Name = "gridviewFieldParameters"
        Me.gridviewFieldParameters.OptionsBehavior.Editable = False
        Me.gridviewFieldParameters.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewFieldParameters.OptionsCustomization.AllowFilter = False
        Me.gridviewFieldParameters.OptionsCustomization.AllowGroup = False
        Me.gridviewFieldParameters.OptionsCustomization.AllowSort = False
        Me.gridviewFieldParameters.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewFieldParameters.OptionsView.ShowGroupPanel = False
        Me.gridviewFieldParameters.OptionsView.ShowIndicator = False
        '
        'PanelControl10
        '
        Me.PanelControl10.Controls.Add(Me.bttnRemoveParameter)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl10.Location = New System.Drawing.Point(0, 307)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(510, 31)
        Me.PanelControl10.TabIndex = 5
        '
        'bttnRemoveParameter
        '
        Me.bttnRemoveParameter.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveParameter.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveParameter.Enabled = False
        Me.bttnRemoveParameter.Location = New System.Drawing.Point(3, 0)
        Me.bttnRemoveParameter.Name = "bttnRemoveParameter"
        Me.bttnRemoveParameter.Size = New System.Drawing.Size(165, 27)
        Me.bttnRemoveParameter.TabIndex = 15
        Me.bttnRemoveParameter.Text = "Remove Selected Parameter"
        '
        'PanelControl11
        '
        Me.PanelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl11.Controls.Add(Me.LabelControl14)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl11.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(510, 23)
        Me.PanelControl11.TabIndex = 3
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(165, 14)
        Me.LabelControl14.TabIndex = 3
        Me.LabelControl14.Text = "Selected Field's Parameters"
        '
        'txtValParam
        '
        Me.txtValParam.Location = New System.Drawing.Point(278, 55)
        Me.txtValParam.Name = "txtValParam"
        Me.txtValParam.Size = New System.Drawing.Size(155, 20)
        Me.txtValParam.TabIndex = 30
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(220, 57)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(30, 14)
        Me.LabelControl18.TabIndex = 29
        Me.LabelControl18.Text = "Value"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(218, 31)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(54, 14)
        Me.LabelControl19.TabIndex = 28
        Me.LabelControl19.Text = "Operation"
        '
        'comboOperationParam
        '
        Me.comboOperationParam.EditValue = "Equal To"
        Me.comboOperationParam.Location = New System.Drawing.Point(278, 29)
        Me.comboOperationParam.Name = "comboOperationParam"
        Me.comboOperationParam.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.comboOperationParam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboOperationParam.Properties.Items.AddRange(New Object() {"Equal To", "Not Equal To", "Greater Than Or Equal To", "Greater Than", "Less Than Or Equal To", "Less Than"})
        Me.comboOperationParam.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.comboOperationParam.Size = New System.Drawing.Size(155, 20)
        Me.comboOperationParam.TabIndex = 27
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(3, 57)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(24, 14)
        Me.LabelControl16.TabIndex = 25
        Me.LabelControl16.Text = "Field"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(1, 31)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(30, 14)
        Me.LabelControl17.TabIndex = 24
        Me.LabelControl17.Text = "Table"
        '
        'comboTableParam
        '
        Me.comboTableParam.Location = New System.Drawing.Point(37, 29)
        Me.comboTableParam.Name = "comboTableParam"
        Me.comboTableParam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboTableParam.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.comboTableParam.Size = New System.Drawing.Size(155, 20)
        Me.comboTableParam.TabIndex = 23
        '
        'comboFieldParam
        '
        Me.comboFieldParam.Location = New System.Drawing.Point(37, 55)
        Me.comboFieldParam.Name = "comboFieldParam"
        Me.comboFieldParam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboFieldParam.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.comboFieldParam.Size = New System.Drawing.Size(155, 20)
        Me.comboFieldParam.TabIndex = 22
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(3, 9)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(92, 14)
        Me.LabelControl15.TabIndex = 17
        Me.LabelControl15.Text = "Add Parameter"
        '
        'bttnAddParameter
        '
        Me.bttnAddParameter.Appearance.Options.UseTextOptions = True
        Me.bttnAddParameter.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnAddParameter.Location = New System.Drawing.Point(307, 81)
        Me.bttnAddParameter.Name = "bttnAddParameter"
        Me.bttnAddParameter.Size = New System.Drawing.Size(126, 26)
        Me.bttnAddParameter.TabIndex = 16
        Me.bttnAddParameter.Text = "Add Parameter"
        '
        'tabPageLinks
        '
        Me.tabPageLinks.Controls.Add(Me.gridLinks)
        Me.tabPageLinks.Controls.Add(Me.pnlLink)
        Me.tabPageLinks.Controls.Add(Me.PanelControl2)
        Me.tabPageLinks.Name = "tabPageLinks"
        Me.tabPageLinks.Size = New System.Drawing.Size(883, 492)
        Me.tabPageLinks.Text = "Link Maintenance"
        '
        'gridLinks
        '
        Me.gridLinks.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridLinks.EmbeddedNavigator
        '
        Me.gridLinks.EmbeddedNavigator.Name = ""
        Me.gridLinks.Location = New System.Drawing.Point(0, 22)
        Me.gridLinks.MainView = Me.gridviewLinks
        Me.gridLinks.Name = "gridLinks"
        Me.gridLinks.Size = New System.Drawing.Size(621, 470)
        Me.gridLinks.TabIndex = 0
        Me.gridLinks.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewLinks})
        '
        'gridviewLinks
        '
        Me.gridviewLinks.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.gridviewLinks.GridControl = Me.gridLinks
        Me.gridviewLinks.Name = "gridviewLinks"
        Me.gridviewLinks.OptionsBehavior.Editable = False
        Me.gridviewLinks.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewLinks.OptionsCustomization.AllowFilter = False
        Me.gridviewLinks.OptionsCustomization.AllowGroup = False
        Me.gridviewLinks.OptionsCustomization.AllowSort = False
        Me.gridviewLinks.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewLinks.OptionsView.ShowGroupPanel = False
        Me.gridviewLinks.OptionsView.ShowIndicator = False
        '
        'pnlLink
        '
        Me.pnlLink.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlLink.Controls.Add(Me.pnlRemoveLink)
        Me.pnlLink.Controls.Add(Me.pnlSaveLink)
        Me.pnlLink.Controls.Add(Me.pnlAddLink)
        Me.pnlLink.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlLink.Location = New System.Drawing.Point(621, 22)
        Me.pnlLink.Name = "pnlLink"
        Me.pnlLink.Size = New System.Drawing.Size(262, 470)
        Me.pnlLink.TabIndex = 3
        '
        'pnlRemoveLink
        '
        Me.pnlRemoveLink.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlRemoveLink.Controls.Add(Me.bttnRemoveLink)
        Me.pnlRemoveLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRemoveLink.Location = New System.Drawing.Point(0, 289)
        Me.pnlRemoveLink.Name = "pnlRemoveLink"
        Me.pnlRemoveLink.Size = New System.Drawing.Size(262, 181)
        Me.pnlRemoveLink.TabIndex = 15
        '
        'bttnRemoveLink
        '
        Me.bttnRemoveLink.Appearance.Options.UseTextOptions = True
        Me.bttnRemoveLink.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bttnRemoveLink.Location = New System.Drawing.Point(3, 3)
        Me.bttnRemoveLink.Name = "bttnRemoveLink"
        Me.bttnRemoveLink.Size = New System.Drawing.Size(100, 37)
        Me.bttnRemoveLink.TabIndex = 12
        Me.bttnRemoveLink.Text = "Remove Selected Link"
        '
        'pnlSaveLink
        '
        Me.pnlSaveLink.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlSaveLink.Controls.Add(Me.bttnSaveLink)
        Me.pnlSaveLink.Controls.Add(Me.bttnCancelLink)
        Me.pnlSaveLink.Controls.Add(Me.PanelControl4)
        Me.pnlSaveLink.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSaveLink.Location = New System.Drawing.Point(0, 71)
        Me.pnlSaveLink.Name = "pnlSaveLink"
        Me.pnlSaveLink.Size = New System.Drawing.Size(262, 218)
        Me.pnlSaveLink.TabIndex = 14
        Me.pnlSaveLink.Visible = False
        '
        'bttnSaveLink
        '
        Me.bttnSaveLink.Location = New System.Drawing.Point(6, 170)
        Me.bttnSaveLink.Name = "bttnSaveLink"
        Me.bttnSaveLink.Size = New System.Drawing.Size(100, 37)
        Me.bttnSaveLink.TabIndex = 13
        Me.bttnSaveLink.Text = "Save Link"
        '
        'bttnCancelLink
        '
        Me.bttnCancelLink.Location = New System.Drawing.Point(149, 170)
        Me.bttnCancelLink.Name = "bttnCancelLink"
        Me.bttnCancelLink.Size = New System.Drawing.Size(100, 37)
        Me.bttnCancelLink.TabIndex = 12
        Me.bttnCancelLink.Text = "Cancel"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.chkTable2)
        Me.PanelControl4.Controls.Add(Me.chkTable1)
        Me.PanelControl4.Controls.Add(Me.LabelControl5)
        Me.PanelControl4.Controls.Add(Me.comboField2)
        Me.PanelControl4.Controls.Add(Me.LabelControl6)
        Me.PanelControl4.Controls.Add(Me.comboTable2)
        Me.PanelControl4.Controls.Add(Me.LabelControl4)
        Me.PanelControl4.Controls.Add(Me.comboField1)
        Me.PanelControl4.Controls.Add(Me.LabelControl3)
        Me.PanelControl4.Controls.Add(Me.comboTable1)
        Me.PanelControl4.Location = New System.Drawing.Point(6, 3)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(251, 161)
        Me.PanelControl4.TabIndex = 0
        '
        'chkTable2
        '
        Me.chkTable2.Location = New System.Drawing.Point(3, 126)
        Me.chkTable2.Name = "chkTable2"
        Me.chkTable2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTable2.Properties.Appearance.Options.UseFont = True
        Me.chkTable2.Properties.Caption = "Select All From..."
        Me.chkTable2.Size = New System.Drawing.Size(248, 19)
        Me.chkTable2.TabIndex = 12
        '
        'chkTable1
        '
        Me.chkTable1.Location = New System.Drawing.Point(3, 101)
        Me.chkTable1.Name = "chkTable1"
        Me.chkTable1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTable1.Properties.Appearance.Options.UseFont = True
        Me.chkTable1.Properties.Caption = "Select All From..."
        Me.chkTable1.Size = New System.Drawing.Size(248, 19)
        Me.chkTable1.TabIndex = 11
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(127, 48)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(35, 14)
        Me.LabelControl5.TabIndex = 10
        Me.LabelControl5.Text = "Field 2"
        '
        'comboField2
        '
        Me.comboField2.Location = New System.Drawing.Point(127, 65)
        Me.comboField2.Name = "comboField2"
        Me.comboField2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboField2.Size = New System.Drawing.Size(116, 20)
        Me.comboField2.TabIndex = 9
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(5, 48)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(41, 14)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "Table 2"
        '
        'comboTable2
        '
        Me.comboTable2.Location = New System.Drawing.Point(5, 65)
        Me.comboTable2.Name = "comboTable2"
        Me.comboTable2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboTable2.Size = New System.Drawing.Size(116, 20)
        Me.comboTable2.TabIndex = 7
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(127, 5)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(35, 14)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Field 1"
        '
        'comboField1
        '
        Me.comboField1.Location = New System.Drawing.Point(127, 22)
        Me.comboField1.Name = "comboField1"
        Me.comboField1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboField1.Size = New System.Drawing.Size(116, 20)
        Me.comboField1.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(5, 5)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(41, 14)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Table 1"
        '
        'comboTable1
        '
        Me.comboTable1.Location = New System.Drawing.Point(5, 22)
        Me.comboTable1.Name = "comboTable1"
        Me.comboTable1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboTable1.Size = New System.Drawing.Size(116, 20)
        Me.comboTable1.TabIndex = 3
        '
        'pnlAddLink
        '
        Me.pnlAddLink.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlAddLink.Controls.Add(Me.bttnAddLink)
        Me.pnlAddLink.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAddLink.Location = New System.Drawing.Point(0, 0)
        Me.pnlAddLink.Name = "pnlAddLink"
        Me.pnlAddLink.Size = New System.Drawing.Size(262, 71)
        Me.pnlAddLink.TabIndex = 13
        '
        'bttnAddLink
        '
        Me.bttnAddLink.Location = New System.Drawing.Point(3, 31)
        Me.bttnAddLink.Name = "bttnAddLink"
        Me.bttnAddLink.Size = New System.Drawing.Size(100, 37)
        Me.bttnAddLink.TabIndex = 11
        Me.bttnAddLink.Text = "Add Link"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(883, 22)
        Me.PanelControl2.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(31, 14)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Links"
        '
        'frmReportRelations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 523)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmReportRelations"
        Me.Text = "frmRelations"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabpageReportFields.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gridFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.bttnEditRenameField.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.txtFrName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboFieldTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboFieldField.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.gridFieldLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewFieldLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.gridAddLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewAddLink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.gridFieldParameters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewFieldParameters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        Me.PanelControl11.PerformLayout()
        CType(Me.txtValParam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboOperationParam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboTableParam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboFieldParam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageLinks.ResumeLayout(False)
        CType(Me.gridLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewLinks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLink.ResumeLayout(False)
        CType(Me.pnlRemoveLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRemoveLink.ResumeLayout(False)
        CType(Me.pnlSaveLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSaveLink.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.chkTable2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTable1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboField2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboTable2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboField1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboTable1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlAddLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAddLink.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
