<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecCodes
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
        Me.btnAssignCode = New DevExpress.XtraEditors.SimpleButton
        Me.txtSecCode = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.gcStaff = New DevExpress.XtraGrid.GridControl
        Me.gvStaff = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txtSecCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAssignCode
        '
        Me.btnAssignCode.Enabled = False
        Me.btnAssignCode.Location = New System.Drawing.Point(84, 48)
        Me.btnAssignCode.Name = "btnAssignCode"
        Me.btnAssignCode.Size = New System.Drawing.Size(176, 26)
        Me.btnAssignCode.TabIndex = 12
        Me.btnAssignCode.Text = "Assign Code to Staff Member"
        '
        'txtSecCode
        '
        Me.txtSecCode.EditValue = ""
        Me.txtSecCode.Location = New System.Drawing.Point(84, 22)
        Me.txtSecCode.Name = "txtSecCode"
        Me.txtSecCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtSecCode.Properties.ReadOnly = True
        Me.txtSecCode.Size = New System.Drawing.Size(104, 20)
        Me.txtSecCode.TabIndex = 13
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(11, 23)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl2.TabIndex = 16
        Me.LabelControl2.Text = "Security Code"
        '
        'gcStaff
        '
        Me.gcStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcStaff.EmbeddedNavigator.Name = ""
        Me.gcStaff.Location = New System.Drawing.Point(0, 0)
        Me.gcStaff.MainView = Me.gvStaff
        Me.gcStaff.Name = "gcStaff"
        Me.gcStaff.Size = New System.Drawing.Size(292, 510)
        Me.gcStaff.TabIndex = 17
        Me.gcStaff.TabStop = False
        Me.gcStaff.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvStaff})
        '
        'gvStaff
        '
        Me.gvStaff.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvStaff.GridControl = Me.gcStaff
        Me.gvStaff.Name = "gvStaff"
        Me.gvStaff.OptionsBehavior.Editable = False
        Me.gvStaff.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvStaff.OptionsView.ColumnAutoWidth = False
        Me.gvStaff.OptionsView.ShowGroupPanel = False
        Me.gvStaff.OptionsView.ShowIndicator = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcStaff)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnAssignCode)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtSecCode)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(924, 536)
        Me.SplitContainerControl1.SplitterPosition = 292
        Me.SplitContainerControl1.TabIndex = 18
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.btnRefresh)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 510)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(292, 26)
        Me.PanelControl1.TabIndex = 18
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(292, 26)
        Me.btnRefresh.TabIndex = 13
        Me.btnRefresh.Text = "Refresh List"
        '
        'frmSecCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 536)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSecCodes"
        Me.ShowInTaskbar = False
        CType(Me.txtSecCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAssignCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSecCode As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcStaff As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvStaff As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
End Class
