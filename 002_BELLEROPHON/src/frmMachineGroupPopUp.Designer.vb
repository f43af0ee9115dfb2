<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMachineGroupPopUp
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
        Me.BtnAddGroup = New DevExpress.XtraEditors.SimpleButton
        Me.BtnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.TxtGroup = New DevExpress.XtraEditors.TextEdit
        Me.ChkDefaultGroup2 = New DevExpress.XtraEditors.CheckEdit
        Me.GroupDropdown = New DevExpress.XtraEditors.ComboBoxEdit
        Me.hiddenGrouplist = New DevExpress.XtraEditors.ListBoxControl
        Me.hiddendefaultlist = New DevExpress.XtraEditors.ListBoxControl
        CType(Me.TxtGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkDefaultGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupDropdown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenGrouplist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddendefaultlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAddGroup
        '
        Me.BtnAddGroup.Location = New System.Drawing.Point(12, 3)
        Me.BtnAddGroup.Name = "BtnAddGroup"
        Me.BtnAddGroup.Size = New System.Drawing.Size(108, 25)
        Me.BtnAddGroup.TabIndex = 0
        Me.BtnAddGroup.Text = "Add Group"
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(12, 32)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(108, 24)
        Me.BtnCancel.TabIndex = 1
        Me.BtnCancel.Text = "Cancel"
        '
        'TxtGroup
        '
        Me.TxtGroup.Location = New System.Drawing.Point(135, 8)
        Me.TxtGroup.Name = "TxtGroup"
        Me.TxtGroup.Size = New System.Drawing.Size(122, 20)
        Me.TxtGroup.TabIndex = 2
        '
        'ChkDefaultGroup2
        '
        Me.ChkDefaultGroup2.Location = New System.Drawing.Point(142, 38)
        Me.ChkDefaultGroup2.Name = "ChkDefaultGroup2"
        Me.ChkDefaultGroup2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChkDefaultGroup2.Properties.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.ChkDefaultGroup2.Properties.Appearance.Options.UseFont = True
        Me.ChkDefaultGroup2.Properties.Appearance.Options.UseForeColor = True
        Me.ChkDefaultGroup2.Properties.Caption = "Default Group"
        Me.ChkDefaultGroup2.Size = New System.Drawing.Size(106, 19)
        Me.ChkDefaultGroup2.TabIndex = 22
        '
        'GroupDropdown
        '
        Me.GroupDropdown.Location = New System.Drawing.Point(135, 33)
        Me.GroupDropdown.Name = "GroupDropdown"
        Me.GroupDropdown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GroupDropdown.Size = New System.Drawing.Size(121, 20)
        Me.GroupDropdown.TabIndex = 23
        Me.GroupDropdown.Visible = False
        '
        'hiddenGrouplist
        '
        Me.hiddenGrouplist.Location = New System.Drawing.Point(262, 10)
        Me.hiddenGrouplist.Name = "hiddenGrouplist"
        Me.hiddenGrouplist.Size = New System.Drawing.Size(24, 43)
        Me.hiddenGrouplist.TabIndex = 24
        Me.hiddenGrouplist.Visible = False
        '
        'hiddendefaultlist
        '
        Me.hiddendefaultlist.Location = New System.Drawing.Point(292, 10)
        Me.hiddendefaultlist.Name = "hiddendefaultlist"
        Me.hiddendefaultlist.Size = New System.Drawing.Size(24, 43)
        Me.hiddendefaultlist.TabIndex = 25
        Me.hiddendefaultlist.Visible = False
        '
        'frmMachineGroupPopUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(262, 62)
        Me.Controls.Add(Me.hiddendefaultlist)
        Me.Controls.Add(Me.hiddenGrouplist)
        Me.Controls.Add(Me.GroupDropdown)
        Me.Controls.Add(Me.ChkDefaultGroup2)
        Me.Controls.Add(Me.TxtGroup)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnAddGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMachineGroupPopUp"
        Me.Text = "Add Group"
        CType(Me.TxtGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkDefaultGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupDropdown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenGrouplist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddendefaultlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAddGroup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TxtGroup As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ChkDefaultGroup2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupDropdown As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents hiddenGrouplist As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents hiddendefaultlist As DevExpress.XtraEditors.ListBoxControl
End Class
