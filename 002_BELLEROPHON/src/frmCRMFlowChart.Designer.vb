<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCRMFlowChart
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlFlow = New System.Windows.Forms.Panel
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cbTextSize = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.keyF = New DevExpress.XtraEditors.LabelControl
        Me.keyS = New DevExpress.XtraEditors.LabelControl
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pnlFlow.SuspendLayout()
        CType(Me.cbTextSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFlow
        '
        Me.pnlFlow.Controls.Add(Me.LabelControl2)
        Me.pnlFlow.Controls.Add(Me.cbTextSize)
        Me.pnlFlow.Controls.Add(Me.LabelControl1)
        Me.pnlFlow.Controls.Add(Me.btnSave)
        Me.pnlFlow.Controls.Add(Me.keyF)
        Me.pnlFlow.Controls.Add(Me.keyS)
        Me.pnlFlow.Location = New System.Drawing.Point(0, 0)
        Me.pnlFlow.Name = "pnlFlow"
        Me.pnlFlow.Size = New System.Drawing.Size(632, 504)
        Me.pnlFlow.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(304, 28)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "Text Size"
        '
        'cbTextSize
        '
        Me.cbTextSize.EditValue = "8"
        Me.cbTextSize.Enabled = False
        Me.cbTextSize.Location = New System.Drawing.Point(367, 25)
        Me.cbTextSize.Name = "cbTextSize"
        Me.cbTextSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbTextSize.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cbTextSize.Properties.Items.AddRange(New Object() {"5", "5.5", "6", "6.5", "7", "7.5", "8", "8.5"})
        Me.cbTextSize.Size = New System.Drawing.Size(100, 20)
        Me.cbTextSize.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(219, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Flow Chart for"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(219, 22)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Scale Chart"
        '
        'keyF
        '
        Me.keyF.Location = New System.Drawing.Point(3, 22)
        Me.keyF.Name = "keyF"
        Me.keyF.Size = New System.Drawing.Size(32, 13)
        Me.keyF.TabIndex = 1
        Me.keyF.Text = "Failure"
        '
        'keyS
        '
        Me.keyS.Location = New System.Drawing.Point(3, 3)
        Me.keyS.Name = "keyS"
        Me.keyS.Size = New System.Drawing.Size(38, 13)
        Me.keyS.TabIndex = 0
        Me.keyS.Text = "Success"
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MemoEdit1.Location = New System.Drawing.Point(0, 540)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Size = New System.Drawing.Size(641, 96)
        Me.MemoEdit1.TabIndex = 0
        Me.MemoEdit1.Visible = False
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.pnlFlow)
        Me.XtraScrollableControl1.Controls.Add(Me.MemoEdit1)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(641, 636)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'frmCRMFlowChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(641, 636)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCRMFlowChart"
        Me.ShowIcon = False
        Me.pnlFlow.ResumeLayout(False)
        Me.pnlFlow.PerformLayout()
        CType(Me.cbTextSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlFlow As System.Windows.Forms.Panel
    Friend WithEvents keyF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents keyS As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbTextSize As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
End Class
