<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCampaigns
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
        Me.tbMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tbAddCampaign = New DevExpress.XtraTab.XtraTabPage()
        Me.tbCampaignHist = New DevExpress.XtraTab.XtraTabPage()
        Me.tbCampaignProg = New DevExpress.XtraTab.XtraTabPage()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbMain
        '
        Me.tbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMain.Location = New System.Drawing.Point(0, 0)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.SelectedTabPage = Me.tbAddCampaign
        Me.tbMain.Size = New System.Drawing.Size(722, 731)
        Me.tbMain.TabIndex = 0
        Me.tbMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tbAddCampaign, Me.tbCampaignHist, Me.tbCampaignProg})
        '
        'tbAddCampaign
        '
        Me.tbAddCampaign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tbAddCampaign.Name = "tbAddCampaign"
        Me.tbAddCampaign.Size = New System.Drawing.Size(713, 700)
        Me.tbAddCampaign.Text = "Add Campaign"
        '
        'tbCampaignHist
        '
        Me.tbCampaignHist.Name = "tbCampaignHist"
        Me.tbCampaignHist.Size = New System.Drawing.Size(713, 700)
        Me.tbCampaignHist.Text = "Campaign History"
        '
        'tbCampaignProg
        '
        Me.tbCampaignProg.Name = "tbCampaignProg"
        Me.tbCampaignProg.Size = New System.Drawing.Size(713, 700)
        Me.tbCampaignProg.Text = "Campaign Progress"
        '
        'frmCampaigns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 731)
        Me.Controls.Add(Me.tbMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCampaigns"
        Me.Text = "frmCampaigns"
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbAddCampaign As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbCampaignHist As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbCampaignProg As DevExpress.XtraTab.XtraTabPage
End Class
