<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserInScreens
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
        Me.components = New System.ComponentModel.Container
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcUser = New DevExpress.XtraGrid.GridControl
        Me.gvUser = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.cboxDept = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.gcScreen = New DevExpress.XtraGrid.GridControl
        Me.gvScreen = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblUser = New DevExpress.XtraEditors.LabelControl
        Me.btnRefreshScreens = New DevExpress.XtraEditors.SimpleButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvScreen, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcUser)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.gcScreen)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblUser)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnRefreshScreens)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(896, 520)
        Me.SplitContainerControl1.SplitterPosition = 343
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gcUser
        '
        Me.gcUser.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcUser.EmbeddedNavigator
        '
        Me.gcUser.EmbeddedNavigator.Name = ""
        Me.gcUser.Location = New System.Drawing.Point(0, 0)
        Me.gcUser.MainView = Me.gvUser
        Me.gcUser.Name = "gcUser"
        Me.gcUser.Size = New System.Drawing.Size(339, 456)
        Me.gcUser.TabIndex = 10
        Me.gcUser.TabStop = False
        Me.gcUser.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvUser})
        '
        'gvUser
        '
        Me.gvUser.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvUser.GridControl = Me.gcUser
        Me.gvUser.Name = "gvUser"
        Me.gvUser.OptionsBehavior.Editable = False
        Me.gvUser.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvUser.OptionsView.ColumnAutoWidth = False
        Me.gvUser.OptionsView.ShowGroupPanel = False
        Me.gvUser.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.cboxDept)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.btnRefresh)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 456)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(339, 60)
        Me.PanelControl1.TabIndex = 12
        '
        'cboxDept
        '
        Me.cboxDept.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboxDept.Location = New System.Drawing.Point(0, 13)
        Me.cboxDept.Name = "cboxDept"
        Me.cboxDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxDept.Size = New System.Drawing.Size(339, 20)
        Me.cboxDept.TabIndex = 12
        '
        'LabelControl1
        '
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(149, 13)
        Me.LabelControl1.TabIndex = 13
        Me.LabelControl1.Text = "Show only users in Department"
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 34)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(339, 26)
        Me.btnRefresh.TabIndex = 11
        Me.btnRefresh.Text = "Refresh List"
        '
        'gcScreen
        '
        Me.gcScreen.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcScreen.EmbeddedNavigator
        '
        Me.gcScreen.EmbeddedNavigator.Name = ""
        Me.gcScreen.Location = New System.Drawing.Point(0, 13)
        Me.gcScreen.MainView = Me.gvScreen
        Me.gcScreen.Name = "gcScreen"
        Me.gcScreen.Size = New System.Drawing.Size(543, 477)
        Me.gcScreen.TabIndex = 11
        Me.gcScreen.TabStop = False
        Me.gcScreen.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvScreen})
        '
        'gvScreen
        '
        Me.gvScreen.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvScreen.GridControl = Me.gcScreen
        Me.gvScreen.Name = "gvScreen"
        Me.gvScreen.OptionsBehavior.Editable = False
        Me.gvScreen.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvScreen.OptionsView.ColumnAutoWidth = False
        Me.gvScreen.OptionsView.ShowGroupPanel = False
        Me.gvScreen.OptionsView.ShowIndicator = False
        '
        'lblUser
        '
        Me.lblUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser.Location = New System.Drawing.Point(0, 0)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(0, 13)
        Me.lblUser.TabIndex = 13
        '
        'btnRefreshScreens
        '
        Me.btnRefreshScreens.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshScreens.Location = New System.Drawing.Point(0, 490)
        Me.btnRefreshScreens.Name = "btnRefreshScreens"
        Me.btnRefreshScreens.Size = New System.Drawing.Size(543, 26)
        Me.btnRefreshScreens.TabIndex = 12
        Me.btnRefreshScreens.Text = "Refresh User Screens"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 30000
        '
        'frmUserInScreens
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmUserInScreens"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcScreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvScreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gcUser As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvUser As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcScreen As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvScreen As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRefreshScreens As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblUser As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxDept As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
