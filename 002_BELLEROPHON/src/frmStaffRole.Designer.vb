<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStaffRole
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lblRoleDelName = New DevExpress.XtraEditors.LabelControl
        Me.lsbDelRole = New DevExpress.XtraEditors.ListBoxControl
        Me.lblStaffRoleDel = New DevExpress.XtraEditors.LabelControl
        Me.btnCustRoleDelSearch = New System.Windows.Forms.Button
        Me.txtCustRoleDelSearch = New DevExpress.XtraEditors.TextEdit
        Me.lblCustRoleDelete = New DevExpress.XtraEditors.LabelControl
        Me.btnReset = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.comboType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.comboEscStaff = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.comboStaff = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnDelRole = New DevExpress.XtraEditors.SimpleButton
        Me.bttnAddRole = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateRole = New DevExpress.XtraEditors.SimpleButton
        Me.bttnEditStaffRole = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lsbRoleEdit = New DevExpress.XtraEditors.ListBoxControl
        Me.txtCustRoleEdit = New DevExpress.XtraEditors.TextEdit
        Me.lblStaffRoleEdit = New DevExpress.XtraEditors.LabelControl
        Me.txtCustRoleEditSearch = New DevExpress.XtraEditors.TextEdit
        Me.lblCustRoleEdit = New DevExpress.XtraEditors.LabelControl
        Me.lblCustRole = New DevExpress.XtraEditors.LabelControl
        Me.lblCustRoleMess = New DevExpress.XtraEditors.LabelControl
        Me.txtCustRole = New DevExpress.XtraEditors.TextEdit
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.lsbDelRole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustRoleDelSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboEscStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbRoleEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustRoleEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustRoleEditSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustRole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.lblRoleDelName)
        Me.PanelControl1.Controls.Add(Me.lsbDelRole)
        Me.PanelControl1.Controls.Add(Me.lblStaffRoleDel)
        Me.PanelControl1.Controls.Add(Me.btnCustRoleDelSearch)
        Me.PanelControl1.Controls.Add(Me.txtCustRoleDelSearch)
        Me.PanelControl1.Controls.Add(Me.lblCustRoleDelete)
        Me.PanelControl1.Location = New System.Drawing.Point(198, 395)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(445, 154)
        Me.PanelControl1.TabIndex = 7
        Me.PanelControl1.Visible = False
        '
        'lblRoleDelName
        '
        Me.lblRoleDelName.Location = New System.Drawing.Point(236, 498)
        Me.lblRoleDelName.Name = "lblRoleDelName"
        Me.lblRoleDelName.Size = New System.Drawing.Size(73, 13)
        Me.lblRoleDelName.TabIndex = 28
        Me.lblRoleDelName.Text = "lblRoleDelName"
        Me.lblRoleDelName.Visible = False
        '
        'lsbDelRole
        '
        Me.lsbDelRole.Location = New System.Drawing.Point(385, 451)
        Me.lsbDelRole.Name = "lsbDelRole"
        Me.lsbDelRole.Size = New System.Drawing.Size(178, 95)
        Me.lsbDelRole.TabIndex = 26
        Me.lsbDelRole.Visible = False
        '
        'lblStaffRoleDel
        '
        Me.lblStaffRoleDel.Location = New System.Drawing.Point(236, 468)
        Me.lblStaffRoleDel.Name = "lblStaffRoleDel"
        Me.lblStaffRoleDel.Size = New System.Drawing.Size(70, 13)
        Me.lblStaffRoleDel.TabIndex = 25
        Me.lblStaffRoleDel.Text = "lblStaffRoleDel"
        Me.lblStaffRoleDel.Visible = False
        '
        'btnCustRoleDelSearch
        '
        Me.btnCustRoleDelSearch.Location = New System.Drawing.Point(415, 426)
        Me.btnCustRoleDelSearch.Name = "btnCustRoleDelSearch"
        Me.btnCustRoleDelSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnCustRoleDelSearch.TabIndex = 24
        Me.btnCustRoleDelSearch.Text = "Search"
        Me.btnCustRoleDelSearch.UseVisualStyleBackColor = True
        Me.btnCustRoleDelSearch.Visible = False
        '
        'txtCustRoleDelSearch
        '
        Me.txtCustRoleDelSearch.EditValue = "txtCustRoleDelSearch"
        Me.txtCustRoleDelSearch.Location = New System.Drawing.Point(239, 428)
        Me.txtCustRoleDelSearch.Name = "txtCustRoleDelSearch"
        Me.txtCustRoleDelSearch.Size = New System.Drawing.Size(137, 20)
        Me.txtCustRoleDelSearch.TabIndex = 23
        Me.txtCustRoleDelSearch.Visible = False
        '
        'lblCustRoleDelete
        '
        Me.lblCustRoleDelete.Location = New System.Drawing.Point(147, 428)
        Me.lblCustRoleDelete.Name = "lblCustRoleDelete"
        Me.lblCustRoleDelete.Size = New System.Drawing.Size(70, 13)
        Me.lblCustRoleDelete.TabIndex = 22
        Me.lblCustRoleDelete.Text = "Role To Delete"
        Me.lblCustRoleDelete.Visible = False
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(173, 94)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 40
        Me.btnReset.Text = "Clear Form"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(7, 97)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl4.TabIndex = 39
        Me.LabelControl4.Text = "Task Type"
        '
        'comboType
        '
        Me.comboType.Location = New System.Drawing.Point(7, 116)
        Me.comboType.Name = "comboType"
        Me.comboType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboType.Properties.Items.AddRange(New Object() {"Campaign", "Customer", "Order", "Purchase Order"})
        Me.comboType.Size = New System.Drawing.Size(162, 20)
        Me.comboType.TabIndex = 38
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(175, 52)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(154, 13)
        Me.LabelControl3.TabIndex = 37
        Me.LabelControl3.Text = "Default Escalation Staff Member"
        '
        'comboEscStaff
        '
        Me.comboEscStaff.Location = New System.Drawing.Point(175, 71)
        Me.comboEscStaff.Name = "comboEscStaff"
        Me.comboEscStaff.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboEscStaff.Size = New System.Drawing.Size(162, 20)
        Me.comboEscStaff.TabIndex = 36
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(7, 52)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl2.TabIndex = 35
        Me.LabelControl2.Text = "Default Staff Member"
        '
        'comboStaff
        '
        Me.comboStaff.Location = New System.Drawing.Point(7, 71)
        Me.comboStaff.Name = "comboStaff"
        Me.comboStaff.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboStaff.Size = New System.Drawing.Size(162, 20)
        Me.comboStaff.TabIndex = 34
        '
        'btnDelRole
        '
        Me.btnDelRole.Location = New System.Drawing.Point(173, 65)
        Me.btnDelRole.Name = "btnDelRole"
        Me.btnDelRole.Size = New System.Drawing.Size(75, 23)
        Me.btnDelRole.TabIndex = 33
        Me.btnDelRole.Text = "Delete"
        '
        'bttnAddRole
        '
        Me.bttnAddRole.Location = New System.Drawing.Point(173, 113)
        Me.bttnAddRole.Name = "bttnAddRole"
        Me.bttnAddRole.Size = New System.Drawing.Size(75, 23)
        Me.bttnAddRole.TabIndex = 32
        Me.bttnAddRole.Text = "Add Role"
        '
        'btnUpdateRole
        '
        Me.btnUpdateRole.Location = New System.Drawing.Point(173, 163)
        Me.btnUpdateRole.Name = "btnUpdateRole"
        Me.btnUpdateRole.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdateRole.TabIndex = 31
        Me.btnUpdateRole.Text = "Update"
        Me.btnUpdateRole.Visible = False
        '
        'bttnEditStaffRole
        '
        Me.bttnEditStaffRole.Location = New System.Drawing.Point(173, 17)
        Me.bttnEditStaffRole.Name = "bttnEditStaffRole"
        Me.bttnEditStaffRole.Size = New System.Drawing.Size(75, 23)
        Me.bttnEditStaffRole.TabIndex = 30
        Me.bttnEditStaffRole.Text = "Search"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(10, 47)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl1.TabIndex = 29
        Me.LabelControl1.Text = "Staff Roles"
        '
        'lsbRoleEdit
        '
        Me.lsbRoleEdit.Location = New System.Drawing.Point(7, 65)
        Me.lsbRoleEdit.Name = "lsbRoleEdit"
        Me.lsbRoleEdit.Size = New System.Drawing.Size(160, 95)
        Me.lsbRoleEdit.TabIndex = 21
        '
        'txtCustRoleEdit
        '
        Me.txtCustRoleEdit.EditValue = ""
        Me.txtCustRoleEdit.Location = New System.Drawing.Point(7, 166)
        Me.txtCustRoleEdit.Name = "txtCustRoleEdit"
        Me.txtCustRoleEdit.Size = New System.Drawing.Size(160, 20)
        Me.txtCustRoleEdit.TabIndex = 19
        Me.txtCustRoleEdit.Visible = False
        '
        'lblStaffRoleEdit
        '
        Me.lblStaffRoleEdit.Location = New System.Drawing.Point(282, 24)
        Me.lblStaffRoleEdit.Name = "lblStaffRoleEdit"
        Me.lblStaffRoleEdit.Size = New System.Drawing.Size(73, 13)
        Me.lblStaffRoleEdit.TabIndex = 18
        Me.lblStaffRoleEdit.Text = "lblStaffRoleEdit"
        Me.lblStaffRoleEdit.Visible = False
        '
        'txtCustRoleEditSearch
        '
        Me.txtCustRoleEditSearch.EditValue = ""
        Me.txtCustRoleEditSearch.Location = New System.Drawing.Point(7, 20)
        Me.txtCustRoleEditSearch.Name = "txtCustRoleEditSearch"
        Me.txtCustRoleEditSearch.Size = New System.Drawing.Size(160, 20)
        Me.txtCustRoleEditSearch.TabIndex = 16
        '
        'lblCustRoleEdit
        '
        Me.lblCustRoleEdit.Location = New System.Drawing.Point(7, 1)
        Me.lblCustRoleEdit.Name = "lblCustRoleEdit"
        Me.lblCustRoleEdit.Size = New System.Drawing.Size(33, 13)
        Me.lblCustRoleEdit.TabIndex = 15
        Me.lblCustRoleEdit.Text = "Search"
        '
        'lblCustRole
        '
        Me.lblCustRole.Location = New System.Drawing.Point(7, 7)
        Me.lblCustRole.Name = "lblCustRole"
        Me.lblCustRole.Size = New System.Drawing.Size(51, 13)
        Me.lblCustRole.TabIndex = 1
        Me.lblCustRole.Text = "Role Name"
        '
        'lblCustRoleMess
        '
        Me.lblCustRoleMess.Location = New System.Drawing.Point(173, 29)
        Me.lblCustRoleMess.Name = "lblCustRoleMess"
        Me.lblCustRoleMess.Size = New System.Drawing.Size(77, 13)
        Me.lblCustRoleMess.TabIndex = 5
        Me.lblCustRoleMess.Text = "lblCustRoleMess"
        Me.lblCustRoleMess.Visible = False
        '
        'txtCustRole
        '
        Me.txtCustRole.EditValue = ""
        Me.txtCustRole.Location = New System.Drawing.Point(7, 26)
        Me.txtCustRole.Name = "txtCustRole"
        Me.txtCustRole.Size = New System.Drawing.Size(160, 20)
        Me.txtCustRole.TabIndex = 3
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnReset)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lblCustRoleEdit)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnDelRole)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtCustRoleEditSearch)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnUpdateRole)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lblStaffRoleEdit)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.bttnEditStaffRole)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtCustRoleEdit)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.lsbRoleEdit)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnUpdate)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblCustRole)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl4)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtCustRole)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.comboType)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblCustRoleMess)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.bttnAddRole)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.comboEscStaff)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.comboStaff)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(643, 549)
        Me.SplitContainerControl1.SplitterPosition = 201
        Me.SplitContainerControl1.TabIndex = 8
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(254, 113)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 40
        Me.btnUpdate.Text = "Update Role"
        Me.btnUpdate.Visible = False
        '
        'frmStaffRole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(643, 549)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmStaffRole"
        Me.Text = "frmStaffRole"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.lsbDelRole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustRoleDelSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboEscStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbRoleEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustRoleEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustRoleEditSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustRole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblRoleDelName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lsbDelRole As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lblStaffRoleDel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCustRoleDelSearch As System.Windows.Forms.Button
    Friend WithEvents txtCustRoleDelSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCustRoleDelete As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lsbRoleEdit As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents txtCustRoleEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblStaffRoleEdit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCustRoleEditSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCustRoleEdit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCustRole As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCustRoleMess As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCustRole As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDelRole As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnAddRole As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateRole As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnEditStaffRole As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboStaff As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents comboEscStaff As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents comboType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
End Class
