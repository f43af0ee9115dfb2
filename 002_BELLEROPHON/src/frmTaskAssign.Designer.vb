<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskAssign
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
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lbCustID = New DevExpress.XtraEditors.ListBoxControl
        Me.lbCustomer = New DevExpress.XtraEditors.ListBoxControl
        Me.lblNumCustFound = New DevExpress.XtraEditors.LabelControl
        Me.btnCustSearch = New DevExpress.XtraEditors.SimpleButton
        Me.txtCustNameSearch = New DevExpress.XtraEditors.TextEdit
        Me.btnAssignTask = New DevExpress.XtraEditors.SimpleButton
        Me.lbStaffCustRole = New DevExpress.XtraEditors.ListBoxControl
        Me.cmbCustRole = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.ListBoxControl1 = New DevExpress.XtraEditors.ListBoxControl
        Me.txtStaffSearch = New System.Windows.Forms.TextBox
        Me.lblAssignTo = New DevExpress.XtraEditors.LabelControl
        Me.lsbStaff = New DevExpress.XtraEditors.ListBoxControl
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.lbCustID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustNameSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbStaffCustRole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCustRole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(743, 699)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage1.Controls.Add(Me.btnAssignTask)
        Me.XtraTabPage1.Controls.Add(Me.lbStaffCustRole)
        Me.XtraTabPage1.Controls.Add(Me.cmbCustRole)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl21)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(734, 669)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lbCustID)
        Me.PanelControl1.Controls.Add(Me.lbCustomer)
        Me.PanelControl1.Controls.Add(Me.lblNumCustFound)
        Me.PanelControl1.Controls.Add(Me.btnCustSearch)
        Me.PanelControl1.Controls.Add(Me.txtCustNameSearch)
        Me.PanelControl1.Location = New System.Drawing.Point(16, 312)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(640, 224)
        Me.PanelControl1.TabIndex = 96
        Me.PanelControl1.Visible = False
        '
        'lbCustID
        '
        Me.lbCustID.Location = New System.Drawing.Point(8, 184)
        Me.lbCustID.Name = "lbCustID"
        Me.lbCustID.Size = New System.Drawing.Size(522, 24)
        Me.lbCustID.TabIndex = 92
        Me.lbCustID.Visible = False
        '
        'lbCustomer
        '
        Me.lbCustomer.Location = New System.Drawing.Point(5, 82)
        Me.lbCustomer.Name = "lbCustomer"
        Me.lbCustomer.Size = New System.Drawing.Size(525, 127)
        Me.lbCustomer.TabIndex = 86
        Me.lbCustomer.Visible = False
        '
        'lblNumCustFound
        '
        Me.lblNumCustFound.Location = New System.Drawing.Point(8, 56)
        Me.lblNumCustFound.Name = "lblNumCustFound"
        Me.lblNumCustFound.Size = New System.Drawing.Size(83, 13)
        Me.lblNumCustFound.TabIndex = 90
        Me.lblNumCustFound.Text = "lblNumCustFound"
        Me.lblNumCustFound.Visible = False
        '
        'btnCustSearch
        '
        Me.btnCustSearch.Location = New System.Drawing.Point(224, 16)
        Me.btnCustSearch.Name = "btnCustSearch"
        Me.btnCustSearch.Size = New System.Drawing.Size(120, 24)
        Me.btnCustSearch.TabIndex = 94
        Me.btnCustSearch.Text = "Search Customers"
        '
        'txtCustNameSearch
        '
        Me.txtCustNameSearch.EditValue = ""
        Me.txtCustNameSearch.Location = New System.Drawing.Point(8, 20)
        Me.txtCustNameSearch.Name = "txtCustNameSearch"
        Me.txtCustNameSearch.Size = New System.Drawing.Size(200, 20)
        Me.txtCustNameSearch.TabIndex = 87
        Me.txtCustNameSearch.Visible = False
        '
        'btnAssignTask
        '
        Me.btnAssignTask.Location = New System.Drawing.Point(184, 176)
        Me.btnAssignTask.Name = "btnAssignTask"
        Me.btnAssignTask.Size = New System.Drawing.Size(120, 24)
        Me.btnAssignTask.TabIndex = 95
        Me.btnAssignTask.Text = "Assign Task"
        Me.btnAssignTask.Visible = False
        '
        'lbStaffCustRole
        '
        Me.lbStaffCustRole.Location = New System.Drawing.Point(184, 48)
        Me.lbStaffCustRole.Name = "lbStaffCustRole"
        Me.lbStaffCustRole.Size = New System.Drawing.Size(296, 115)
        Me.lbStaffCustRole.TabIndex = 89
        '
        'cmbCustRole
        '
        Me.cmbCustRole.EditValue = ""
        Me.cmbCustRole.Location = New System.Drawing.Point(184, 16)
        Me.cmbCustRole.Name = "cmbCustRole"
        Me.cmbCustRole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCustRole.Properties.Items.AddRange(New Object() {"Yes", "No"})
        Me.cmbCustRole.Size = New System.Drawing.Size(122, 20)
        Me.cmbCustRole.TabIndex = 85
        '
        'LabelControl21
        '
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl21.Location = New System.Drawing.Point(8, 16)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(167, 24)
        Me.LabelControl21.TabIndex = 84
        Me.LabelControl21.Text = "Assign task to a customer job role?"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.SimpleButton2)
        Me.XtraTabPage2.Controls.Add(Me.SimpleButton1)
        Me.XtraTabPage2.Controls.Add(Me.ListBoxControl1)
        Me.XtraTabPage2.Controls.Add(Me.txtStaffSearch)
        Me.XtraTabPage2.Controls.Add(Me.lblAssignTo)
        Me.XtraTabPage2.Controls.Add(Me.lsbStaff)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(734, 669)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(342, 150)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 83
        Me.SimpleButton2.Text = "Assign Task"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(202, 25)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 82
        Me.SimpleButton1.Text = "Search"
        '
        'ListBoxControl1
        '
        Me.ListBoxControl1.Location = New System.Drawing.Point(468, 26)
        Me.ListBoxControl1.Name = "ListBoxControl1"
        Me.ListBoxControl1.Size = New System.Drawing.Size(120, 95)
        Me.ListBoxControl1.TabIndex = 80
        Me.ListBoxControl1.Visible = False
        '
        'txtStaffSearch
        '
        Me.txtStaffSearch.Location = New System.Drawing.Point(71, 28)
        Me.txtStaffSearch.Name = "txtStaffSearch"
        Me.txtStaffSearch.Size = New System.Drawing.Size(100, 20)
        Me.txtStaffSearch.TabIndex = 77
        '
        'lblAssignTo
        '
        Me.lblAssignTo.Location = New System.Drawing.Point(11, 31)
        Me.lblAssignTo.Name = "lblAssignTo"
        Me.lblAssignTo.Size = New System.Drawing.Size(54, 13)
        Me.lblAssignTo.TabIndex = 75
        Me.lblAssignTo.Text = "Staff Name"
        '
        'lsbStaff
        '
        Me.lsbStaff.Location = New System.Drawing.Point(342, 26)
        Me.lsbStaff.Name = "lsbStaff"
        Me.lsbStaff.Size = New System.Drawing.Size(120, 95)
        Me.lsbStaff.TabIndex = 76
        '
        'frmTaskAssign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(743, 699)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmTaskAssign"
        Me.ShowIcon = False
        Me.Text = "frmTaskAssign"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.lbCustID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustNameSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbStaffCustRole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCustRole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.ListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbStaff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lbCustID As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lblNumCustFound As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbStaffCustRole As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents txtCustNameSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbCustomer As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents cmbCustRole As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ListBoxControl1 As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents txtStaffSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblAssignTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lsbStaff As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnCustSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAssignTask As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
End Class
