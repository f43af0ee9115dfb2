<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoiceAdmin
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.pProdTypes = New DevExpress.XtraEditors.PanelControl
        Me.btnUnTickAll = New DevExpress.XtraEditors.SimpleButton
        Me.GridProdTypes = New DevExpress.XtraGrid.GridControl
        Me.GridViewProdTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnTickAll = New DevExpress.XtraEditors.SimpleButton
        Me.chkboxTagProdTypes = New DevExpress.XtraEditors.CheckEdit
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.pJobRoles = New DevExpress.XtraEditors.PanelControl
        Me.btnUnTickAll2 = New DevExpress.XtraEditors.SimpleButton
        Me.btnTickAll2 = New DevExpress.XtraEditors.SimpleButton
        Me.grdJobRoles = New DevExpress.XtraGrid.GridControl
        Me.grdViewJobRoles = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.chkboxTagJobRoles = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.chkboxIncNOV = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.MemoEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.btnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.btnDel = New DevExpress.XtraEditors.SimpleButton
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnUp = New DevExpress.XtraEditors.SimpleButton
        Me.btnDown = New DevExpress.XtraEditors.SimpleButton
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.pProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pProdTypes.SuspendLayout()
        CType(Me.GridProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxTagProdTypes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.pJobRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pJobRoles.SuspendLayout()
        CType(Me.grdJobRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewJobRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxTagJobRoles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chkboxIncNOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl1.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(6, 6)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Name"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(6, 30)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "Description"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.XtraTabControl1)
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(444, 328)
        Me.PanelControl1.TabIndex = 4
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 154)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(444, 161)
        Me.XtraTabControl1.TabIndex = 21
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.pProdTypes)
        Me.XtraTabPage1.Controls.Add(Me.chkboxTagProdTypes)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(435, 130)
        Me.XtraTabPage1.Text = "Product Types"
        '
        'pProdTypes
        '
        Me.pProdTypes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pProdTypes.Controls.Add(Me.btnUnTickAll)
        Me.pProdTypes.Controls.Add(Me.GridProdTypes)
        Me.pProdTypes.Controls.Add(Me.btnTickAll)
        Me.pProdTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pProdTypes.Location = New System.Drawing.Point(0, 24)
        Me.pProdTypes.Name = "pProdTypes"
        Me.pProdTypes.Size = New System.Drawing.Size(435, 106)
        Me.pProdTypes.TabIndex = 19
        Me.pProdTypes.Visible = False
        '
        'btnUnTickAll
        '
        Me.btnUnTickAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnTickAll.Location = New System.Drawing.Point(357, 80)
        Me.btnUnTickAll.Name = "btnUnTickAll"
        Me.btnUnTickAll.Size = New System.Drawing.Size(75, 23)
        Me.btnUnTickAll.TabIndex = 20
        Me.btnUnTickAll.Text = "UnTick All"
        '
        'GridProdTypes
        '
        Me.GridProdTypes.Dock = System.Windows.Forms.DockStyle.Left
        '
        '
        '
        Me.GridProdTypes.EmbeddedNavigator.Name = ""
        Me.GridProdTypes.Location = New System.Drawing.Point(0, 0)
        Me.GridProdTypes.MainView = Me.GridViewProdTypes
        Me.GridProdTypes.Name = "GridProdTypes"
        Me.GridProdTypes.Size = New System.Drawing.Size(346, 106)
        Me.GridProdTypes.TabIndex = 18
        Me.GridProdTypes.TabStop = False
        Me.GridProdTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewProdTypes})
        '
        'GridViewProdTypes
        '
        Me.GridViewProdTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewProdTypes.GridControl = Me.GridProdTypes
        Me.GridViewProdTypes.Name = "GridViewProdTypes"
        Me.GridViewProdTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewProdTypes.OptionsView.ShowGroupPanel = False
        Me.GridViewProdTypes.OptionsView.ShowIndicator = False
        '
        'btnTickAll
        '
        Me.btnTickAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTickAll.Location = New System.Drawing.Point(357, 51)
        Me.btnTickAll.Name = "btnTickAll"
        Me.btnTickAll.Size = New System.Drawing.Size(75, 23)
        Me.btnTickAll.TabIndex = 19
        Me.btnTickAll.Text = "Tick All"
        '
        'chkboxTagProdTypes
        '
        Me.chkboxTagProdTypes.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkboxTagProdTypes.Location = New System.Drawing.Point(0, 0)
        Me.chkboxTagProdTypes.Name = "chkboxTagProdTypes"
        Me.chkboxTagProdTypes.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkboxTagProdTypes.Properties.Appearance.Options.UseForeColor = True
        Me.chkboxTagProdTypes.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxTagProdTypes.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkboxTagProdTypes.Properties.AutoHeight = False
        Me.chkboxTagProdTypes.Properties.Caption = "Tag Product Types to Invoice Option for Sales Ordering Auto Calculation"
        Me.chkboxTagProdTypes.Size = New System.Drawing.Size(435, 24)
        Me.chkboxTagProdTypes.TabIndex = 5
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.pJobRoles)
        Me.XtraTabPage2.Controls.Add(Me.chkboxTagJobRoles)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(435, 130)
        Me.XtraTabPage2.Text = "Job Roles"
        '
        'pJobRoles
        '
        Me.pJobRoles.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pJobRoles.Controls.Add(Me.btnUnTickAll2)
        Me.pJobRoles.Controls.Add(Me.btnTickAll2)
        Me.pJobRoles.Controls.Add(Me.grdJobRoles)
        Me.pJobRoles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pJobRoles.Location = New System.Drawing.Point(0, 24)
        Me.pJobRoles.Name = "pJobRoles"
        Me.pJobRoles.Size = New System.Drawing.Size(435, 106)
        Me.pJobRoles.TabIndex = 7
        '
        'btnUnTickAll2
        '
        Me.btnUnTickAll2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnTickAll2.Location = New System.Drawing.Point(357, 80)
        Me.btnUnTickAll2.Name = "btnUnTickAll2"
        Me.btnUnTickAll2.Size = New System.Drawing.Size(75, 23)
        Me.btnUnTickAll2.TabIndex = 25
        Me.btnUnTickAll2.Text = "UnTick All"
        '
        'btnTickAll2
        '
        Me.btnTickAll2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTickAll2.Location = New System.Drawing.Point(357, 51)
        Me.btnTickAll2.Name = "btnTickAll2"
        Me.btnTickAll2.Size = New System.Drawing.Size(75, 23)
        Me.btnTickAll2.TabIndex = 24
        Me.btnTickAll2.Text = "Tick All"
        '
        'grdJobRoles
        '
        Me.grdJobRoles.Dock = System.Windows.Forms.DockStyle.Left
        '
        '
        '
        Me.grdJobRoles.EmbeddedNavigator.Name = ""
        Me.grdJobRoles.Location = New System.Drawing.Point(0, 0)
        Me.grdJobRoles.MainView = Me.grdViewJobRoles
        Me.grdJobRoles.Name = "grdJobRoles"
        Me.grdJobRoles.Size = New System.Drawing.Size(346, 106)
        Me.grdJobRoles.TabIndex = 23
        Me.grdJobRoles.TabStop = False
        Me.grdJobRoles.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewJobRoles})
        '
        'grdViewJobRoles
        '
        Me.grdViewJobRoles.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.grdViewJobRoles.GridControl = Me.grdJobRoles
        Me.grdViewJobRoles.Name = "grdViewJobRoles"
        Me.grdViewJobRoles.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.grdViewJobRoles.OptionsView.ShowGroupPanel = False
        Me.grdViewJobRoles.OptionsView.ShowIndicator = False
        '
        'chkboxTagJobRoles
        '
        Me.chkboxTagJobRoles.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkboxTagJobRoles.Location = New System.Drawing.Point(0, 0)
        Me.chkboxTagJobRoles.Name = "chkboxTagJobRoles"
        Me.chkboxTagJobRoles.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkboxTagJobRoles.Properties.Appearance.Options.UseForeColor = True
        Me.chkboxTagJobRoles.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxTagJobRoles.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkboxTagJobRoles.Properties.AutoHeight = False
        Me.chkboxTagJobRoles.Properties.Caption = "Tag Job Roles to Invoice Option for Sales Ordering Auto Calculation"
        Me.chkboxTagJobRoles.Size = New System.Drawing.Size(435, 24)
        Me.chkboxTagJobRoles.TabIndex = 6
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.chkboxIncNOV)
        Me.PanelControl2.Controls.Add(Me.CheckEdit1)
        Me.PanelControl2.Controls.Add(Me.TextEdit3)
        Me.PanelControl2.Controls.Add(Me.ComboBoxEdit1)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.btnEdit)
        Me.PanelControl2.Controls.Add(Me.btnDel)
        Me.PanelControl2.Controls.Add(Me.btnAdd)
        Me.PanelControl2.Controls.Add(Me.TextEdit1)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(444, 154)
        Me.PanelControl2.TabIndex = 20
        '
        'chkboxIncNOV
        '
        Me.chkboxIncNOV.EditValue = True
        Me.chkboxIncNOV.Location = New System.Drawing.Point(64, 128)
        Me.chkboxIncNOV.Name = "chkboxIncNOV"
        Me.chkboxIncNOV.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.chkboxIncNOV.Properties.Appearance.Options.UseForeColor = True
        Me.chkboxIncNOV.Properties.Caption = "Include in NOV Calculations"
        Me.chkboxIncNOV.Size = New System.Drawing.Size(232, 19)
        Me.chkboxIncNOV.TabIndex = 4
        '
        'CheckEdit1
        '
        Me.CheckEdit1.EditValue = True
        Me.CheckEdit1.Location = New System.Drawing.Point(64, 104)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Caption = "Fixed VAT Rate"
        Me.CheckEdit1.Size = New System.Drawing.Size(103, 19)
        Me.CheckEdit1.TabIndex = 2
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(64, 32)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(232, 64)
        Me.TextEdit3.TabIndex = 1
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(168, 104)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(128, 20)
        Me.ComboBoxEdit1.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(6, 102)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "VAT Type"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(360, 40)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "Update"
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(360, 72)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 23)
        Me.btnDel.TabIndex = 8
        Me.btnDel.Text = "Delete"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(360, 8)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Text = "Add"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(64, 8)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.MaxLength = 50
        Me.TextEdit1.Size = New System.Drawing.Size(230, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelControl3.Location = New System.Drawing.Point(0, 315)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl3.TabIndex = 13
        Me.LabelControl3.Text = "LabelControl3"
        Me.LabelControl3.Visible = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainerControl1.Size = New System.Drawing.Size(779, 328)
        Me.SplitContainerControl1.SplitterPosition = 444
        Me.SplitContainerControl1.TabIndex = 5
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(302, 328)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.TabStop = False
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Right
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(302, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.btnUp)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.btnDown)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(27, 328)
        Me.SplitContainerControl2.SplitterPosition = 165
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'btnUp
        '
        Me.btnUp.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnUp.Appearance.Options.UseFont = True
        Me.btnUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUp.Location = New System.Drawing.Point(0, 0)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(27, 165)
        Me.btnUp.TabIndex = 0
        Me.btnUp.Text = "á"
        '
        'btnDown
        '
        Me.btnDown.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnDown.Appearance.Options.UseFont = True
        Me.btnDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDown.Location = New System.Drawing.Point(0, 0)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(27, 157)
        Me.btnDown.TabIndex = 1
        Me.btnDown.Text = "â"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 328)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(779, 370)
        Me.XtraScrollableControl1.TabIndex = 6
        Me.XtraScrollableControl1.TabStop = False
        '
        'frmInvoiceAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 698)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl1)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmInvoiceAdmin"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.pProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pProdTypes.ResumeLayout(False)
        CType(Me.GridProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxTagProdTypes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.pJobRoles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pJobRoles.ResumeLayout(False)
        CType(Me.grdJobRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewJobRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxTagJobRoles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.chkboxIncNOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkboxTagProdTypes As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridProdTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewProdTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pProdTypes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnTickAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUnTickAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxIncNOV As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxTagJobRoles As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pJobRoles As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnUnTickAll2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTickAll2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grdJobRoles As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewJobRoles As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDown As DevExpress.XtraEditors.SimpleButton
End Class
