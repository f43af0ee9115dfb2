<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDispAddRoutes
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
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcRoutes = New DevExpress.XtraGrid.GridControl
        Me.gvRoutes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.chkShowEnabled = New DevExpress.XtraEditors.CheckEdit
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcRoutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRoutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkShowEnabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcRoutes)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(926, 590)
        Me.SplitContainerControl1.SplitterPosition = 200
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gcRoutes
        '
        Me.gcRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcRoutes.EmbeddedNavigator
        '
        Me.gcRoutes.EmbeddedNavigator.Name = ""
        Me.gcRoutes.Location = New System.Drawing.Point(0, 0)
        Me.gcRoutes.MainView = Me.gvRoutes
        Me.gcRoutes.Name = "gcRoutes"
        Me.gcRoutes.Size = New System.Drawing.Size(200, 548)
        Me.gcRoutes.TabIndex = 93
        Me.gcRoutes.TabStop = False
        Me.gcRoutes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRoutes})
        '
        'gvRoutes
        '
        Me.gvRoutes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvRoutes.GridControl = Me.gcRoutes
        Me.gvRoutes.Name = "gvRoutes"
        Me.gvRoutes.OptionsBehavior.Editable = False
        Me.gvRoutes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvRoutes.OptionsView.ColumnAutoWidth = False
        Me.gvRoutes.OptionsView.ShowGroupPanel = False
        Me.gvRoutes.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.chkShowEnabled)
        Me.PanelControl1.Controls.Add(Me.btnRefresh)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 548)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(200, 42)
        Me.PanelControl1.TabIndex = 94
        '
        'chkShowEnabled
        '
        Me.chkShowEnabled.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkShowEnabled.EditValue = True
        Me.chkShowEnabled.Location = New System.Drawing.Point(0, 0)
        Me.chkShowEnabled.Name = "chkShowEnabled"
        Me.chkShowEnabled.Properties.Caption = "Only Show Enabled Routes"
        Me.chkShowEnabled.Size = New System.Drawing.Size(200, 19)
        Me.chkShowEnabled.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 18)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(200, 24)
        Me.btnRefresh.TabIndex = 0
        Me.btnRefresh.Text = "Refresh List"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(720, 590)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'frmDispAddRoutes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(926, 590)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDispAddRoutes"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcRoutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvRoutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.chkShowEnabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents gcRoutes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvRoutes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkShowEnabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
End Class
