<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignChildTask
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
        Me.lblTaskName = New DevExpress.XtraEditors.LabelControl
        Me.memTaskNotes = New DevExpress.XtraEditors.MemoEdit
        Me.lbRoles = New DevExpress.XtraEditors.ListBoxControl
        Me.lblRoles = New DevExpress.XtraEditors.LabelControl
        Me.lblNotes = New DevExpress.XtraEditors.LabelControl
        Me.btnAssign = New System.Windows.Forms.Button
        Me.txtMessage = New DevExpress.XtraEditors.TextEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        CType(Me.memTaskNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbRoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTaskName
        '
        Me.lblTaskName.Location = New System.Drawing.Point(12, 24)
        Me.lblTaskName.Name = "lblTaskName"
        Me.lblTaskName.Size = New System.Drawing.Size(59, 13)
        Me.lblTaskName.TabIndex = 0
        Me.lblTaskName.Text = "lblTaskName"
        '
        'memTaskNotes
        '
        Me.memTaskNotes.Location = New System.Drawing.Point(389, 215)
        Me.memTaskNotes.Name = "memTaskNotes"
        Me.memTaskNotes.Size = New System.Drawing.Size(242, 96)
        Me.memTaskNotes.TabIndex = 1
        '
        'lbRoles
        '
        Me.lbRoles.Location = New System.Drawing.Point(389, 64)
        Me.lbRoles.Name = "lbRoles"
        Me.lbRoles.Size = New System.Drawing.Size(242, 95)
        Me.lbRoles.TabIndex = 2
        '
        'lblRoles
        '
        Me.lblRoles.Location = New System.Drawing.Point(12, 64)
        Me.lblRoles.Name = "lblRoles"
        Me.lblRoles.Size = New System.Drawing.Size(287, 13)
        Me.lblRoles.TabIndex = 3
        Me.lblRoles.Text = "Please choose the role you wish to assign the above task to"
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(12, 196)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(163, 13)
        Me.lblNotes.TabIndex = 4
        Me.lblNotes.Text = "Please add any notes for this task"
        '
        'btnAssign
        '
        Me.btnAssign.Location = New System.Drawing.Point(556, 394)
        Me.btnAssign.Name = "btnAssign"
        Me.btnAssign.Size = New System.Drawing.Size(75, 23)
        Me.btnAssign.TabIndex = 5
        Me.btnAssign.Text = "Assign"
        Me.btnAssign.UseVisualStyleBackColor = True
        '
        'txtMessage
        '
        Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtMessage.Location = New System.Drawing.Point(0, 609)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(763, 20)
        Me.txtMessage.TabIndex = 6
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.Size = New System.Drawing.Size(772, 638)
        Me.XtraTabControl1.TabIndex = 7
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.lblTaskName)
        Me.XtraTabPage1.Controls.Add(Me.txtMessage)
        Me.XtraTabPage1.Controls.Add(Me.lblRoles)
        Me.XtraTabPage1.Controls.Add(Me.btnAssign)
        Me.XtraTabPage1.Controls.Add(Me.lbRoles)
        Me.XtraTabPage1.Controls.Add(Me.memTaskNotes)
        Me.XtraTabPage1.Controls.Add(Me.lblNotes)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(763, 629)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'frmAssignChildTask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 638)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmAssignChildTask"
        CType(Me.memTaskNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbRoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTaskName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents memTaskNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents lbRoles As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lblRoles As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAssign As System.Windows.Forms.Button
    Friend WithEvents txtMessage As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
End Class
