<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustServScheduler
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.splitMain = New System.Windows.Forms.SplitContainer
        Me.gridJobs = New DevExpress.XtraGrid.GridControl
        Me.gridviewJobs = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.schedJobs = New DevExpress.XtraScheduler.SchedulerControl
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Name = "splitMain"
        Me.splitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.splitMain.Panel1.Controls.Add(Me.gridJobs)
        Me.splitMain.Panel2.Controls.Add(Me.schedJobs)
        Me.splitMain.Size = New System.Drawing.Size(900, 600)
        Me.splitMain.SplitterDistance = 220
        '
        'gridJobs
        '
        Me.gridJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridJobs.MainView = Me.gridviewJobs
        Me.gridJobs.Name = "gridJobs"
        Me.gridJobs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewJobs})
        '
        'gridviewJobs
        '
        Me.gridviewJobs.GridControl = Me.gridJobs
        Me.gridviewJobs.Name = "gridviewJobs"
        '
        'schedJobs
        '
        Me.schedJobs.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.WorkWeek
        Me.schedJobs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.schedJobs.Name = "schedJobs"
        Me.schedJobs.Storage = Me.SchedulerStorage1
        '
        'frmCustServScheduler
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.splitMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCustServScheduler"
        Me.Text = "Help Desk Schedule"
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents gridJobs As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewJobs As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents schedJobs As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
End Class
