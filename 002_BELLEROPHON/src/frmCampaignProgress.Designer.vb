<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCampaignProgress
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProgress = New System.Windows.Forms.Label
        Me.grdProgress = New System.Windows.Forms.DataGridView
        CType(Me.grdProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblProgress
        '
        Me.lblProgress.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblProgress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(713, 24)
        Me.lblProgress.Text = "Select a campaign to see the progress of its tasks."
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdProgress
        '
        Me.grdProgress.AllowUserToAddRows = False
        Me.grdProgress.AllowUserToDeleteRows = False
        Me.grdProgress.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdProgress.BackgroundColor = System.Drawing.Color.White
        Me.grdProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdProgress.Name = "grdProgress"
        Me.grdProgress.ReadOnly = True
        Me.grdProgress.RowHeadersVisible = False
        Me.grdProgress.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'frmCampaignProgress
        '
        Me.ClientSize = New System.Drawing.Size(713, 700)
        Me.Controls.Add(Me.grdProgress)
        Me.Controls.Add(Me.lblProgress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCampaignProgress"
        Me.Text = "Campaign Progress"
        CType(Me.grdProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents grdProgress As System.Windows.Forms.DataGridView
End Class
