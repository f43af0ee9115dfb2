<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucHelpdeskStats
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.txtOpenJobs = New DevExpress.XtraEditors.TextEdit
        Me.radSelection = New DevExpress.XtraEditors.RadioGroup
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.txtClosedJobs = New DevExpress.XtraEditors.TextEdit
        Me.txtTotJobs = New DevExpress.XtraEditors.TextEdit
        Me.txtClosedLate = New DevExpress.XtraEditors.TextEdit
        Me.txtClosedOnTime = New DevExpress.XtraEditors.TextEdit
        Me.txtOpenLate = New DevExpress.XtraEditors.TextEdit
        CType(Me.txtOpenJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radSelection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClosedJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotJobs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClosedLate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClosedOnTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpenLate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtOpenJobs
        '
        Me.txtOpenJobs.EditValue = "Total Open:"
        Me.txtOpenJobs.Location = New System.Drawing.Point(182, 48)
        Me.txtOpenJobs.Name = "txtOpenJobs"
        Me.txtOpenJobs.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtOpenJobs.Properties.ReadOnly = True
        Me.txtOpenJobs.Size = New System.Drawing.Size(194, 18)
        Me.txtOpenJobs.TabIndex = 24
        '
        'radSelection
        '
        Me.radSelection.Dock = System.Windows.Forms.DockStyle.Left
        Me.radSelection.Location = New System.Drawing.Point(0, 18)
        Me.radSelection.Name = "radSelection"
        Me.radSelection.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radSelection.Properties.Appearance.Options.UseBackColor = True
        Me.radSelection.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.radSelection.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Total"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "This Year"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "This Month"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Between Selected Months")})
        Me.radSelection.Size = New System.Drawing.Size(170, 92)
        Me.radSelection.TabIndex = 22
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "User Overview"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(690, 18)
        Me.TextEdit1.TabIndex = 21
        '
        'txtClosedJobs
        '
        Me.txtClosedJobs.EditValue = "Total Closed Jobs:"
        Me.txtClosedJobs.Location = New System.Drawing.Point(182, 72)
        Me.txtClosedJobs.Name = "txtClosedJobs"
        Me.txtClosedJobs.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtClosedJobs.Properties.ReadOnly = True
        Me.txtClosedJobs.Size = New System.Drawing.Size(194, 18)
        Me.txtClosedJobs.TabIndex = 27
        '
        'txtTotJobs
        '
        Me.txtTotJobs.EditValue = "Total Jobs:"
        Me.txtTotJobs.Location = New System.Drawing.Point(182, 24)
        Me.txtTotJobs.Name = "txtTotJobs"
        Me.txtTotJobs.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtTotJobs.Properties.Appearance.Options.UseFont = True
        Me.txtTotJobs.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtTotJobs.Properties.ReadOnly = True
        Me.txtTotJobs.Size = New System.Drawing.Size(194, 18)
        Me.txtTotJobs.TabIndex = 25
        '
        'txtClosedLate
        '
        Me.txtClosedLate.EditValue = "Total Closed Jobs Late:"
        Me.txtClosedLate.Location = New System.Drawing.Point(385, 72)
        Me.txtClosedLate.Name = "txtClosedLate"
        Me.txtClosedLate.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtClosedLate.Properties.ReadOnly = True
        Me.txtClosedLate.Size = New System.Drawing.Size(194, 18)
        Me.txtClosedLate.TabIndex = 30
        '
        'txtClosedOnTime
        '
        Me.txtClosedOnTime.EditValue = "Total Closed Jobs Ontime:"
        Me.txtClosedOnTime.Location = New System.Drawing.Point(385, 48)
        Me.txtClosedOnTime.Name = "txtClosedOnTime"
        Me.txtClosedOnTime.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtClosedOnTime.Properties.ReadOnly = True
        Me.txtClosedOnTime.Size = New System.Drawing.Size(194, 18)
        Me.txtClosedOnTime.TabIndex = 29
        '
        'txtOpenLate
        '
        Me.txtOpenLate.EditValue = "Total Open Late Jobs:"
        Me.txtOpenLate.Location = New System.Drawing.Point(385, 24)
        Me.txtOpenLate.Name = "txtOpenLate"
        Me.txtOpenLate.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtOpenLate.Properties.ReadOnly = True
        Me.txtOpenLate.Size = New System.Drawing.Size(194, 18)
        Me.txtOpenLate.TabIndex = 28
        '
        'ucHelpdeskStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtClosedLate)
        Me.Controls.Add(Me.txtClosedOnTime)
        Me.Controls.Add(Me.txtOpenLate)
        Me.Controls.Add(Me.txtClosedJobs)
        Me.Controls.Add(Me.txtTotJobs)
        Me.Controls.Add(Me.txtOpenJobs)
        Me.Controls.Add(Me.radSelection)
        Me.Controls.Add(Me.TextEdit1)
        Me.Name = "ucHelpdeskStats"
        Me.Size = New System.Drawing.Size(690, 110)
        CType(Me.txtOpenJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radSelection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClosedJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotJobs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClosedLate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClosedOnTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpenLate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtOpenJobs As DevExpress.XtraEditors.TextEdit
    Friend WithEvents radSelection As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtClosedJobs As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTotJobs As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtClosedLate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtClosedOnTime As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOpenLate As DevExpress.XtraEditors.TextEdit
End Class
