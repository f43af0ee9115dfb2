<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelpDeskHelpMe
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
        Me.btnReset = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.radiogroupRequest = New DevExpress.XtraEditors.RadioGroup
        Me.ComDept = New DevExpress.XtraEditors.ComboBoxEdit
        Me.pnlCustomer = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.lookupNo = New DevExpress.XtraEditors.LookUpEdit
        Me.lookupName = New DevExpress.XtraEditors.LookUpEdit
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtNotes = New DevExpress.XtraEditors.MemoEdit
        Me.btnSendRequest = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.flowTypes = New System.Windows.Forms.FlowLayoutPanel
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.radiogroupRequest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCustomer.SuspendLayout()
        CType(Me.lookupNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookupName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.btnReset)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.radiogroupRequest)
        Me.PanelControl1.Controls.Add(Me.ComDept)
        Me.PanelControl1.Controls.Add(Me.pnlCustomer)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(868, 60)
        Me.PanelControl1.TabIndex = 0
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(3, 5)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(105, 50)
        Me.btnReset.TabIndex = 51
        Me.btnReset.Text = "Reset Form"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(114, 5)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl5.TabIndex = 50
        Me.LabelControl5.Text = "Department"
        '
        'radiogroupRequest
        '
        Me.radiogroupRequest.Enabled = False
        Me.radiogroupRequest.Location = New System.Drawing.Point(114, 30)
        Me.radiogroupRequest.Name = "radiogroupRequest"
        Me.radiogroupRequest.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Staff Request"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Customer Request")})
        Me.radiogroupRequest.Size = New System.Drawing.Size(266, 24)
        Me.radiogroupRequest.TabIndex = 49
        '
        'ComDept
        '
        Me.ComDept.Location = New System.Drawing.Point(195, 4)
        Me.ComDept.Name = "ComDept"
        Me.ComDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComDept.Size = New System.Drawing.Size(185, 20)
        Me.ComDept.TabIndex = 48
        '
        'pnlCustomer
        '
        Me.pnlCustomer.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.pnlCustomer.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlCustomer.Appearance.Options.UseBackColor = True
        Me.pnlCustomer.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCustomer.Controls.Add(Me.LabelControl13)
        Me.pnlCustomer.Controls.Add(Me.LabelControl8)
        Me.pnlCustomer.Controls.Add(Me.lookupNo)
        Me.pnlCustomer.Controls.Add(Me.lookupName)
        Me.pnlCustomer.Location = New System.Drawing.Point(386, 10)
        Me.pnlCustomer.Name = "pnlCustomer"
        Me.pnlCustomer.Size = New System.Drawing.Size(255, 48)
        Me.pnlCustomer.TabIndex = 47
        Me.pnlCustomer.Visible = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(116, 3)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(96, 14)
        Me.LabelControl13.TabIndex = 33
        Me.LabelControl13.Text = "Customer Name"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(3, 3)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(83, 14)
        Me.LabelControl8.TabIndex = 32
        Me.LabelControl8.Text = "Customer No."
        '
        'lookupNo
        '
        Me.lookupNo.Location = New System.Drawing.Point(3, 22)
        Me.lookupNo.Name = "lookupNo"
        Me.lookupNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupNo.Properties.NullText = ""
        Me.lookupNo.Size = New System.Drawing.Size(107, 20)
        Me.lookupNo.TabIndex = 4
        '
        'lookupName
        '
        Me.lookupName.Location = New System.Drawing.Point(116, 22)
        Me.lookupName.Name = "lookupName"
        Me.lookupName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupName.Properties.NullText = ""
        Me.lookupName.Size = New System.Drawing.Size(133, 20)
        Me.lookupName.TabIndex = 5
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.txtNotes)
        Me.PanelControl2.Controls.Add(Me.btnSendRequest)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 418)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(868, 100)
        Me.PanelControl2.TabIndex = 1
        '
        'txtNotes
        '
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Location = New System.Drawing.Point(2, 18)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(864, 52)
        Me.txtNotes.TabIndex = 52
        '
        'btnSendRequest
        '
        Me.btnSendRequest.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSendRequest.Location = New System.Drawing.Point(2, 70)
        Me.btnSendRequest.Name = "btnSendRequest"
        Me.btnSendRequest.Size = New System.Drawing.Size(864, 28)
        Me.btnSendRequest.TabIndex = 53
        Me.btnSendRequest.Text = "Send Request to HelpDesk"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(172, 16)
        Me.LabelControl1.TabIndex = 51
        Me.LabelControl1.Text = "Description of the problem"
        '
        'flowTypes
        '
        Me.flowTypes.AutoScroll = True
        Me.flowTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flowTypes.Location = New System.Drawing.Point(0, 60)
        Me.flowTypes.Name = "flowTypes"
        Me.flowTypes.Size = New System.Drawing.Size(868, 358)
        Me.flowTypes.TabIndex = 45
        '
        'frmHelpDeskHelpMe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 518)
        Me.ControlBox = False
        Me.Controls.Add(Me.flowTypes)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmHelpDeskHelpMe"
        Me.ShowInTaskbar = False
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.radiogroupRequest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCustomer.ResumeLayout(False)
        Me.pnlCustomer.PerformLayout()
        CType(Me.lookupNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookupName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlCustomer As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lookupNo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lookupName As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ComDept As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents radiogroupRequest As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents flowTypes As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents txtNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSendRequest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnReset As DevExpress.XtraEditors.SimpleButton
End Class
