<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustRole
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
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl
        Me.cbEscStaffRoleAssign = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbStaffRoleAssign = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl
        Me.lblAssignRole = New DevExpress.XtraEditors.LabelControl
        Me.lsbAssignRoleID = New DevExpress.XtraEditors.ListBoxControl
        Me.lsbAssignRole = New DevExpress.XtraEditors.ListBoxControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.lsbStaffAssignID = New DevExpress.XtraEditors.ListBoxControl
        Me.lsbStaffAssign = New DevExpress.XtraEditors.ListBoxControl
        Me.lbCustFoundID = New DevExpress.XtraEditors.ListBoxControl
        Me.btnFindStaff = New System.Windows.Forms.Button
        Me.txtCustAssignSearch = New DevExpress.XtraEditors.TextEdit
        Me.lbCustFound = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cmbRoleEscStaff = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbRoleStaff = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.lsbRoleName = New DevExpress.XtraEditors.ListBoxControl
        Me.lsbCustID = New DevExpress.XtraEditors.ListBoxControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.lsbCustName = New DevExpress.XtraEditors.ListBoxControl
        Me.lblStaffSearch = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.btnStaffSearch = New DevExpress.XtraEditors.SimpleButton
        Me.btnAssignRole = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl5 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl6 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl7 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridStaffAll = New DevExpress.XtraGrid.GridControl
        Me.gridviewStaffAll = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.gridStaff = New DevExpress.XtraGrid.GridControl
        Me.gridviewStaff = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl
        Me.bttnAssign = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.gridRolesAssigned = New DevExpress.XtraGrid.GridControl
        Me.gridViewRolesAssigned = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cbRoles = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnRemoveRole = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.chklstArea = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.bttnEditRole = New DevExpress.XtraEditors.SimpleButton
        Me.lbCustType = New DevExpress.XtraEditors.ListBoxControl
        Me.cbEscStaff = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.lblAssigned = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl8 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridRoles = New DevExpress.XtraGrid.GridControl
        Me.gridviewRoles = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.gridRolesCust = New DevExpress.XtraGrid.GridControl
        Me.gridviewRolesCust = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.lblRolesCust = New DevExpress.XtraEditors.LabelControl
        CType(Me.cbEscStaffRoleAssign.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbStaffRoleAssign.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbAssignRoleID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbAssignRole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbStaffAssignID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbStaffAssign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbCustFoundID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustAssignSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbCustFound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRoleEscStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRoleStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbRoleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbCustID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbCustName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.SplitContainerControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl5.SuspendLayout()
        CType(Me.SplitContainerControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl6.SuspendLayout()
        CType(Me.SplitContainerControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl7.SuspendLayout()
        CType(Me.gridStaffAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewStaffAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.gridStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.gridRolesAssigned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewRolesAssigned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.cbRoles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chklstArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbCustType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbEscStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.SplitContainerControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl8.SuspendLayout()
        CType(Me.gridRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.gridRolesCust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewRolesCust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(14, 337)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(199, 13)
        Me.LabelControl42.TabIndex = 15
        Me.LabelControl42.Text = "Please select the escalation staff member"
        '
        'cbEscStaffRoleAssign
        '
        Me.cbEscStaffRoleAssign.Location = New System.Drawing.Point(294, 335)
        Me.cbEscStaffRoleAssign.Name = "cbEscStaffRoleAssign"
        Me.cbEscStaffRoleAssign.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbEscStaffRoleAssign.Size = New System.Drawing.Size(230, 20)
        Me.cbEscStaffRoleAssign.TabIndex = 14
        '
        'cbStaffRoleAssign
        '
        Me.cbStaffRoleAssign.Location = New System.Drawing.Point(294, 255)
        Me.cbStaffRoleAssign.Name = "cbStaffRoleAssign"
        Me.cbStaffRoleAssign.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbStaffRoleAssign.Size = New System.Drawing.Size(230, 20)
        Me.cbStaffRoleAssign.TabIndex = 13
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(14, 258)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(274, 13)
        Me.LabelControl41.TabIndex = 12
        Me.LabelControl41.Text = "Please select the staff that you wish to assign the role to"
        '
        'lblAssignRole
        '
        Me.lblAssignRole.Location = New System.Drawing.Point(14, 130)
        Me.lblAssignRole.Name = "lblAssignRole"
        Me.lblAssignRole.Size = New System.Drawing.Size(216, 13)
        Me.lblAssignRole.TabIndex = 11
        Me.lblAssignRole.Text = "Please select the role that you wish to assign"
        '
        'lsbAssignRoleID
        '
        Me.lsbAssignRoleID.Location = New System.Drawing.Point(14, 197)
        Me.lsbAssignRoleID.Name = "lsbAssignRoleID"
        Me.lsbAssignRoleID.Size = New System.Drawing.Size(510, 34)
        Me.lsbAssignRoleID.TabIndex = 10
        Me.lsbAssignRoleID.Visible = False
        '
        'lsbAssignRole
        '
        Me.lsbAssignRole.Location = New System.Drawing.Point(14, 156)
        Me.lsbAssignRole.Name = "lsbAssignRole"
        Me.lsbAssignRole.Size = New System.Drawing.Size(510, 75)
        Me.lsbAssignRole.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 378)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Label4"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(548, 332)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(93, 23)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "Assign Role"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'lsbStaffAssignID
        '
        Me.lsbStaffAssignID.Location = New System.Drawing.Point(564, 155)
        Me.lsbStaffAssignID.Name = "lsbStaffAssignID"
        Me.lsbStaffAssignID.Size = New System.Drawing.Size(100, 29)
        Me.lsbStaffAssignID.TabIndex = 6
        Me.lsbStaffAssignID.Visible = False
        '
        'lsbStaffAssign
        '
        Me.lsbStaffAssign.Location = New System.Drawing.Point(564, 102)
        Me.lsbStaffAssign.Name = "lsbStaffAssign"
        Me.lsbStaffAssign.Size = New System.Drawing.Size(100, 82)
        Me.lsbStaffAssign.TabIndex = 5
        '
        'lbCustFoundID
        '
        Me.lbCustFoundID.Location = New System.Drawing.Point(14, 80)
        Me.lbCustFoundID.Name = "lbCustFoundID"
        Me.lbCustFoundID.Size = New System.Drawing.Size(510, 22)
        Me.lbCustFoundID.TabIndex = 4
        Me.lbCustFoundID.Visible = False
        '
        'btnFindStaff
        '
        Me.btnFindStaff.Location = New System.Drawing.Point(548, 17)
        Me.btnFindStaff.Name = "btnFindStaff"
        Me.btnFindStaff.Size = New System.Drawing.Size(75, 23)
        Me.btnFindStaff.TabIndex = 3
        Me.btnFindStaff.Text = "Search"
        Me.btnFindStaff.UseVisualStyleBackColor = True
        '
        'txtCustAssignSearch
        '
        Me.txtCustAssignSearch.EditValue = "txtCustAssignSearch"
        Me.txtCustAssignSearch.Location = New System.Drawing.Point(383, 19)
        Me.txtCustAssignSearch.Name = "txtCustAssignSearch"
        Me.txtCustAssignSearch.Size = New System.Drawing.Size(141, 20)
        Me.txtCustAssignSearch.TabIndex = 2
        '
        'lbCustFound
        '
        Me.lbCustFound.Location = New System.Drawing.Point(14, 46)
        Me.lbCustFound.Name = "lbCustFound"
        Me.lbCustFound.Size = New System.Drawing.Size(510, 56)
        Me.lbCustFound.TabIndex = 1
        Me.lbCustFound.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(8, 152)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(272, 13)
        Me.LabelControl1.TabIndex = 31
        Me.LabelControl1.Text = "Please select the escalation staff member"
        '
        'cmbRoleEscStaff
        '
        Me.cmbRoleEscStaff.Location = New System.Drawing.Point(288, 144)
        Me.cmbRoleEscStaff.Name = "cmbRoleEscStaff"
        Me.cmbRoleEscStaff.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRoleEscStaff.Size = New System.Drawing.Size(224, 20)
        Me.cmbRoleEscStaff.TabIndex = 30
        '
        'cmbRoleStaff
        '
        Me.cmbRoleStaff.Location = New System.Drawing.Point(288, 112)
        Me.cmbRoleStaff.Name = "cmbRoleStaff"
        Me.cmbRoleStaff.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRoleStaff.Size = New System.Drawing.Size(224, 20)
        Me.cmbRoleStaff.TabIndex = 29
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(8, 112)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(272, 32)
        Me.LabelControl2.TabIndex = 28
        Me.LabelControl2.Text = "Please select the staff member that you wish to assign the role to"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(8, 8)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(216, 13)
        Me.LabelControl3.TabIndex = 27
        Me.LabelControl3.Text = "Please select the role that you wish to assign"
        '
        'lsbRoleName
        '
        Me.lsbRoleName.Location = New System.Drawing.Point(8, 24)
        Me.lsbRoleName.Name = "lsbRoleName"
        Me.lsbRoleName.Size = New System.Drawing.Size(509, 75)
        Me.lsbRoleName.TabIndex = 25
        '
        'lsbCustID
        '
        Me.lsbCustID.Location = New System.Drawing.Point(8, 74)
        Me.lsbCustID.Name = "lsbCustID"
        Me.lsbCustID.Size = New System.Drawing.Size(510, 22)
        Me.lsbCustID.TabIndex = 20
        Me.lsbCustID.Visible = False
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = ""
        Me.TextEdit1.Location = New System.Drawing.Point(120, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(141, 20)
        Me.TextEdit1.TabIndex = 18
        '
        'lsbCustName
        '
        Me.lsbCustName.Location = New System.Drawing.Point(8, 40)
        Me.lsbCustName.Name = "lsbCustName"
        Me.lsbCustName.Size = New System.Drawing.Size(510, 56)
        Me.lsbCustName.TabIndex = 17
        '
        'lblStaffSearch
        '
        Me.lblStaffSearch.Location = New System.Drawing.Point(11, 5)
        Me.lblStaffSearch.Name = "lblStaffSearch"
        Me.lblStaffSearch.Size = New System.Drawing.Size(97, 13)
        Me.lblStaffSearch.TabIndex = 16
        Me.lblStaffSearch.Text = "Search for customer"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(8, 216)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl4.TabIndex = 32
        Me.LabelControl4.Text = "LabelControl4"
        Me.LabelControl4.Visible = False
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(850, 500)
        Me.XtraTabControl1.TabIndex = 33
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.PanelControl4)
        Me.XtraTabPage1.Controls.Add(Me.btnAssignRole)
        Me.XtraTabPage1.Controls.Add(Me.cmbRoleEscStaff)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl4)
        Me.XtraTabPage1.Controls.Add(Me.cmbRoleStaff)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl2)
        Me.XtraTabPage1.Controls.Add(Me.lsbRoleName)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl3)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(841, 469)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.lsbCustName)
        Me.PanelControl4.Controls.Add(Me.lsbCustID)
        Me.PanelControl4.Controls.Add(Me.btnStaffSearch)
        Me.PanelControl4.Controls.Add(Me.TextEdit1)
        Me.PanelControl4.Controls.Add(Me.lblStaffSearch)
        Me.PanelControl4.Location = New System.Drawing.Point(0, 344)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(648, 104)
        Me.PanelControl4.TabIndex = 35
        Me.PanelControl4.Visible = False
        '
        'btnStaffSearch
        '
        Me.btnStaffSearch.Location = New System.Drawing.Point(272, 0)
        Me.btnStaffSearch.Name = "btnStaffSearch"
        Me.btnStaffSearch.Size = New System.Drawing.Size(96, 24)
        Me.btnStaffSearch.TabIndex = 33
        Me.btnStaffSearch.Text = "Search"
        '
        'btnAssignRole
        '
        Me.btnAssignRole.Location = New System.Drawing.Point(416, 176)
        Me.btnAssignRole.Name = "btnAssignRole"
        Me.btnAssignRole.Size = New System.Drawing.Size(96, 24)
        Me.btnAssignRole.TabIndex = 34
        Me.btnAssignRole.Text = "Assign Role"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.SplitContainerControl5)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(841, 469)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'SplitContainerControl5
        '
        Me.SplitContainerControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl5.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl5.Horizontal = False
        Me.SplitContainerControl5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl5.Name = "SplitContainerControl5"
        '
        'SplitContainerControl5.Panel1
        '
        Me.SplitContainerControl5.Panel1.Controls.Add(Me.SplitContainerControl6)
        Me.SplitContainerControl5.Panel1.Text = "Panel1"
        '
        'SplitContainerControl5.Panel2
        '
        Me.SplitContainerControl5.Panel2.Controls.Add(Me.SplitContainerControl8)
        Me.SplitContainerControl5.Panel2.Text = "Panel2"
        Me.SplitContainerControl5.Size = New System.Drawing.Size(841, 469)
        Me.SplitContainerControl5.SplitterPosition = 222
        Me.SplitContainerControl5.TabIndex = 17
        Me.SplitContainerControl5.Text = "SplitContainerControl5"
        '
        'SplitContainerControl6
        '
        Me.SplitContainerControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl6.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl6.Name = "SplitContainerControl6"
        '
        'SplitContainerControl6.Panel1
        '
        Me.SplitContainerControl6.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl6.Panel1.Controls.Add(Me.SplitContainerControl7)
        Me.SplitContainerControl6.Panel1.Text = "Panel1"
        '
        'SplitContainerControl6.Panel2
        '
        Me.SplitContainerControl6.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl6.Panel2.Controls.Add(Me.gridRolesAssigned)
        Me.SplitContainerControl6.Panel2.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl6.Panel2.Controls.Add(Me.PanelControl9)
        Me.SplitContainerControl6.Panel2.Text = "Panel2"
        Me.SplitContainerControl6.Size = New System.Drawing.Size(837, 237)
        Me.SplitContainerControl6.SplitterPosition = 249
        Me.SplitContainerControl6.TabIndex = 0
        Me.SplitContainerControl6.Text = "SplitContainerControl6"
        '
        'SplitContainerControl7
        '
        Me.SplitContainerControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl7.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl7.Horizontal = False
        Me.SplitContainerControl7.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl7.Name = "SplitContainerControl7"
        '
        'SplitContainerControl7.Panel1
        '
        Me.SplitContainerControl7.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl7.Panel1.Controls.Add(Me.gridStaffAll)
        Me.SplitContainerControl7.Panel1.Controls.Add(Me.PanelControl7)
        Me.SplitContainerControl7.Panel1.Text = "Panel1"
        '
        'SplitContainerControl7.Panel2
        '
        Me.SplitContainerControl7.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl7.Panel2.Controls.Add(Me.gridStaff)
        Me.SplitContainerControl7.Panel2.Controls.Add(Me.PanelControl12)
        Me.SplitContainerControl7.Panel2.Controls.Add(Me.PanelControl8)
        Me.SplitContainerControl7.Panel2.Text = "Panel2"
        Me.SplitContainerControl7.Size = New System.Drawing.Size(249, 237)
        Me.SplitContainerControl7.SplitterPosition = 153
        Me.SplitContainerControl7.TabIndex = 0
        Me.SplitContainerControl7.Text = "SplitContainerControl7"
        '
        'gridStaffAll
        '
        Me.gridStaffAll.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridStaffAll.EmbeddedNavigator
        '
        Me.gridStaffAll.EmbeddedNavigator.Name = ""
        Me.gridStaffAll.Location = New System.Drawing.Point(0, 20)
        Me.gridStaffAll.MainView = Me.gridviewStaffAll
        Me.gridStaffAll.Name = "gridStaffAll"
        Me.gridStaffAll.Size = New System.Drawing.Size(249, 58)
        Me.gridStaffAll.TabIndex = 20
        Me.gridStaffAll.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewStaffAll})
        '
        'gridviewStaffAll
        '
        Me.gridviewStaffAll.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewStaffAll.GridControl = Me.gridStaffAll
        Me.gridviewStaffAll.Name = "gridviewStaffAll"
        Me.gridviewStaffAll.OptionsBehavior.Editable = False
        Me.gridviewStaffAll.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewStaffAll.OptionsSelection.MultiSelect = True
        Me.gridviewStaffAll.OptionsView.ShowGroupPanel = False
        Me.gridviewStaffAll.OptionsView.ShowIndicator = False
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.LabelControl11)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(249, 20)
        Me.PanelControl7.TabIndex = 0
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(42, 14)
        Me.LabelControl11.TabIndex = 0
        Me.LabelControl11.Text = "All Staff"
        '
        'gridStaff
        '
        Me.gridStaff.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridStaff.EmbeddedNavigator
        '
        Me.gridStaff.EmbeddedNavigator.Name = ""
        Me.gridStaff.Location = New System.Drawing.Point(0, 20)
        Me.gridStaff.MainView = Me.gridviewStaff
        Me.gridStaff.Name = "gridStaff"
        Me.gridStaff.Size = New System.Drawing.Size(249, 104)
        Me.gridStaff.TabIndex = 19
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
        'PanelControl12
        '
        Me.PanelControl12.Controls.Add(Me.bttnAssign)
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl12.Location = New System.Drawing.Point(0, 124)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(249, 29)
        Me.PanelControl12.TabIndex = 2
        '
        'bttnAssign
        '
        Me.bttnAssign.Location = New System.Drawing.Point(0, 3)
        Me.bttnAssign.Name = "bttnAssign"
        Me.bttnAssign.Size = New System.Drawing.Size(75, 23)
        Me.bttnAssign.TabIndex = 12
        Me.bttnAssign.Text = "Assign"
        '
        'PanelControl8
        '
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.LabelControl13)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl8.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(249, 20)
        Me.PanelControl8.TabIndex = 1
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(141, 14)
        Me.LabelControl13.TabIndex = 1
        Me.LabelControl13.Text = "Staff Members With Roles"
        '
        'gridRolesAssigned
        '
        Me.gridRolesAssigned.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridRolesAssigned.EmbeddedNavigator
        '
        Me.gridRolesAssigned.EmbeddedNavigator.Name = ""
        Me.gridRolesAssigned.Location = New System.Drawing.Point(0, 20)
        Me.gridRolesAssigned.MainView = Me.gridViewRolesAssigned
        Me.gridRolesAssigned.Name = "gridRolesAssigned"
        Me.gridRolesAssigned.Size = New System.Drawing.Size(582, 94)
        Me.gridRolesAssigned.TabIndex = 6
        Me.gridRolesAssigned.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewRolesAssigned})
        '
        'gridViewRolesAssigned
        '
        Me.gridViewRolesAssigned.GridControl = Me.gridRolesAssigned
        Me.gridViewRolesAssigned.Name = "gridViewRolesAssigned"
        Me.gridViewRolesAssigned.OptionsBehavior.Editable = False
        Me.gridViewRolesAssigned.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridViewRolesAssigned.OptionsView.ShowGroupPanel = False
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.cbRoles)
        Me.XtraScrollableControl1.Controls.Add(Me.bttnRemoveRole)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl1.Controls.Add(Me.chklstArea)
        Me.XtraScrollableControl1.Controls.Add(Me.bttnEditRole)
        Me.XtraScrollableControl1.Controls.Add(Me.lbCustType)
        Me.XtraScrollableControl1.Controls.Add(Me.cbEscStaff)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 114)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(582, 123)
        Me.XtraScrollableControl1.TabIndex = 13
        '
        'cbRoles
        '
        Me.cbRoles.Location = New System.Drawing.Point(3, 22)
        Me.cbRoles.Name = "cbRoles"
        Me.cbRoles.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbRoles.Size = New System.Drawing.Size(154, 20)
        Me.cbRoles.TabIndex = 1
        '
        'bttnRemoveRole
        '
        Me.bttnRemoveRole.Location = New System.Drawing.Point(506, 94)
        Me.bttnRemoveRole.Name = "bttnRemoveRole"
        Me.bttnRemoveRole.Size = New System.Drawing.Size(75, 23)
        Me.bttnRemoveRole.TabIndex = 14
        Me.bttnRemoveRole.Text = "Remove"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Customer Role"
        '
        'chklstArea
        '
        Me.chklstArea.CheckOnClick = True
        Me.chklstArea.Location = New System.Drawing.Point(346, 22)
        Me.chklstArea.Name = "chklstArea"
        Me.chklstArea.Size = New System.Drawing.Size(154, 95)
        Me.chklstArea.TabIndex = 11
        '
        'bttnEditRole
        '
        Me.bttnEditRole.Location = New System.Drawing.Point(506, 68)
        Me.bttnEditRole.Name = "bttnEditRole"
        Me.bttnEditRole.Size = New System.Drawing.Size(75, 23)
        Me.bttnEditRole.TabIndex = 13
        Me.bttnEditRole.Text = "Edit"
        '
        'lbCustType
        '
        Me.lbCustType.Location = New System.Drawing.Point(186, 19)
        Me.lbCustType.Name = "lbCustType"
        Me.lbCustType.Size = New System.Drawing.Size(154, 98)
        Me.lbCustType.TabIndex = 5
        '
        'cbEscStaff
        '
        Me.cbEscStaff.Location = New System.Drawing.Point(3, 81)
        Me.cbEscStaff.Name = "cbEscStaff"
        Me.cbEscStaff.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbEscStaff.Size = New System.Drawing.Size(154, 20)
        Me.cbEscStaff.TabIndex = 7
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(186, 0)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl7.TabIndex = 4
        Me.LabelControl7.Text = "Customer Type"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(3, 62)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(154, 13)
        Me.LabelControl8.TabIndex = 6
        Me.LabelControl8.Text = "Default Escalation Staff Member"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(346, 3)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl9.TabIndex = 10
        Me.LabelControl9.Text = "Included Areas"
        '
        'PanelControl9
        '
        Me.PanelControl9.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl9.Controls.Add(Me.lblAssigned)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl9.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(582, 20)
        Me.PanelControl9.TabIndex = 1
        '
        'lblAssigned
        '
        Me.lblAssigned.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssigned.Appearance.Options.UseFont = True
        Me.lblAssigned.Location = New System.Drawing.Point(3, 3)
        Me.lblAssigned.Name = "lblAssigned"
        Me.lblAssigned.Size = New System.Drawing.Size(0, 14)
        Me.lblAssigned.TabIndex = 2
        '
        'SplitContainerControl8
        '
        Me.SplitContainerControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl8.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl8.Name = "SplitContainerControl8"
        '
        'SplitContainerControl8.Panel1
        '
        Me.SplitContainerControl8.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl8.Panel1.Controls.Add(Me.gridRoles)
        Me.SplitContainerControl8.Panel1.Controls.Add(Me.PanelControl10)
        Me.SplitContainerControl8.Panel1.Text = "Panel1"
        '
        'SplitContainerControl8.Panel2
        '
        Me.SplitContainerControl8.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl8.Panel2.Controls.Add(Me.gridRolesCust)
        Me.SplitContainerControl8.Panel2.Controls.Add(Me.PanelControl11)
        Me.SplitContainerControl8.Panel2.Text = "Panel2"
        Me.SplitContainerControl8.Size = New System.Drawing.Size(837, 218)
        Me.SplitContainerControl8.SplitterPosition = 367
        Me.SplitContainerControl8.TabIndex = 0
        Me.SplitContainerControl8.Text = "SplitContainerControl8"
        '
        'gridRoles
        '
        Me.gridRoles.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridRoles.EmbeddedNavigator
        '
        Me.gridRoles.EmbeddedNavigator.Name = ""
        Me.gridRoles.Location = New System.Drawing.Point(0, 20)
        Me.gridRoles.MainView = Me.gridviewRoles
        Me.gridRoles.Name = "gridRoles"
        Me.gridRoles.Size = New System.Drawing.Size(367, 198)
        Me.gridRoles.TabIndex = 13
        Me.gridRoles.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewRoles})
        '
        'gridviewRoles
        '
        Me.gridviewRoles.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewRoles.GridControl = Me.gridRoles
        Me.gridviewRoles.Name = "gridviewRoles"
        Me.gridviewRoles.OptionsBehavior.Editable = False
        Me.gridviewRoles.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewRoles.OptionsView.ShowGroupPanel = False
        Me.gridviewRoles.OptionsView.ShowIndicator = False
        '
        'PanelControl10
        '
        Me.PanelControl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl10.Controls.Add(Me.LabelControl14)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl10.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(367, 20)
        Me.PanelControl10.TabIndex = 1
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(28, 14)
        Me.LabelControl14.TabIndex = 2
        Me.LabelControl14.Text = "Roles"
        '
        'gridRolesCust
        '
        Me.gridRolesCust.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridRolesCust.EmbeddedNavigator
        '
        Me.gridRolesCust.EmbeddedNavigator.Name = ""
        Me.gridRolesCust.Location = New System.Drawing.Point(0, 20)
        Me.gridRolesCust.MainView = Me.gridviewRolesCust
        Me.gridRolesCust.Name = "gridRolesCust"
        Me.gridRolesCust.Size = New System.Drawing.Size(464, 198)
        Me.gridRolesCust.TabIndex = 12
        Me.gridRolesCust.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewRolesCust})
        '
        'gridviewRolesCust
        '
        Me.gridviewRolesCust.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewRolesCust.GridControl = Me.gridRolesCust
        Me.gridviewRolesCust.Name = "gridviewRolesCust"
        Me.gridviewRolesCust.OptionsBehavior.Editable = False
        Me.gridviewRolesCust.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewRolesCust.OptionsView.ShowGroupPanel = False
        Me.gridviewRolesCust.OptionsView.ShowIndicator = False
        '
        'PanelControl11
        '
        Me.PanelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl11.Controls.Add(Me.lblRolesCust)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl11.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(464, 20)
        Me.PanelControl11.TabIndex = 1
        '
        'lblRolesCust
        '
        Me.lblRolesCust.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRolesCust.Appearance.Options.UseFont = True
        Me.lblRolesCust.Location = New System.Drawing.Point(2, 3)
        Me.lblRolesCust.Name = "lblRolesCust"
        Me.lblRolesCust.Size = New System.Drawing.Size(0, 14)
        Me.lblRolesCust.TabIndex = 2
        '
        'frmCustRole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 500)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCustRole"
        Me.Text = "frmCustRole"
        CType(Me.cbEscStaffRoleAssign.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbStaffRoleAssign.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbAssignRoleID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbAssignRole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbStaffAssignID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbStaffAssign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbCustFoundID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustAssignSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbCustFound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRoleEscStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRoleStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbRoleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbCustID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbCustName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.SplitContainerControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl5.ResumeLayout(False)
        CType(Me.SplitContainerControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl6.ResumeLayout(False)
        CType(Me.SplitContainerControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl7.ResumeLayout(False)
        CType(Me.gridStaffAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewStaffAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.gridStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl12.ResumeLayout(False)
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.gridRolesAssigned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewRolesAssigned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.cbRoles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chklstArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbCustType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbEscStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        Me.PanelControl9.PerformLayout()
        CType(Me.SplitContainerControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl8.ResumeLayout(False)
        CType(Me.gridRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        Me.PanelControl10.PerformLayout()
        CType(Me.gridRolesCust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewRolesCust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        Me.PanelControl11.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbEscStaffRoleAssign As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbStaffRoleAssign As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAssignRole As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lsbAssignRoleID As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lsbAssignRole As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents lsbStaffAssignID As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lsbStaffAssign As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lbCustFoundID As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnFindStaff As System.Windows.Forms.Button
    Friend WithEvents txtCustAssignSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbCustFound As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbRoleEscStaff As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbRoleStaff As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lsbRoleName As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lsbCustID As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lsbCustName As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lblStaffSearch As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents cbRoles As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbCustType As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbEscStaff As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chklstArea As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents gridRolesCust As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewRolesCust As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gridStaff As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewStaff As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents bttnAssign As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnRemoveRole As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEditRole As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnStaffSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAssignRole As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents gridStaffAll As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewStaffAll As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gridRolesAssigned As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridViewRolesAssigned As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl5 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl6 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl7 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl8 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl12 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl9 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl10 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl11 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAssigned As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRolesCust As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gridRoles As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewRoles As DevExpress.XtraGrid.Views.Grid.GridView
End Class
