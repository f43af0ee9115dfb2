<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLUMaint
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
        Me.pTop = New System.Windows.Forms.Panel
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.btnDelRow = New DevExpress.XtraEditors.SimpleButton
        Me.GridTables = New DevExpress.XtraGrid.GridControl
        Me.GridViewTables = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.GridTableDetails = New DevExpress.XtraGrid.GridControl
        Me.GridViewTableDetails = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton
        Me.btnSaveNew = New DevExpress.XtraEditors.SimpleButton
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.pTop.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GridTableDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTableDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.Controls.Add(Me.LabelControl3)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(807, 13)
        Me.pTop.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(807, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "LookUp Maintenance"
        Me.LabelControl3.UseMnemonic = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.btnDelRow)
        Me.GroupControl1.Controls.Add(Me.GridTables)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(217, 561)
        Me.GroupControl1.TabIndex = 18
        Me.GroupControl1.Text = "Current LookUp Tables"
        '
        'btnDelRow
        '
        Me.btnDelRow.Location = New System.Drawing.Point(21, 521)
        Me.btnDelRow.Name = "btnDelRow"
        Me.btnDelRow.Size = New System.Drawing.Size(171, 24)
        Me.btnDelRow.TabIndex = 22
        Me.btnDelRow.Text = "Delete Selected Row"
        Me.btnDelRow.Visible = False
        '
        'GridTables
        '
        Me.GridTables.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridTables.EmbeddedNavigator
        '
        Me.GridTables.EmbeddedNavigator.Name = ""
        Me.GridTables.Location = New System.Drawing.Point(2, 20)
        Me.GridTables.MainView = Me.GridViewTables
        Me.GridTables.Name = "GridTables"
        Me.GridTables.Size = New System.Drawing.Size(213, 539)
        Me.GridTables.TabIndex = 8
        Me.GridTables.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTables})
        '
        'GridViewTables
        '
        Me.GridViewTables.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewTables.GridControl = Me.GridTables
        Me.GridViewTables.Name = "GridViewTables"
        Me.GridViewTables.OptionsBehavior.Editable = False
        Me.GridViewTables.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewTables.OptionsView.ColumnAutoWidth = False
        Me.GridViewTables.OptionsView.ShowGroupPanel = False
        Me.GridViewTables.OptionsView.ShowIndicator = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.GridTableDetails)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(572, 505)
        Me.GroupControl2.TabIndex = 19
        Me.GroupControl2.Text = "Table Details"
        '
        'GridTableDetails
        '
        Me.GridTableDetails.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GridTableDetails.EmbeddedNavigator
        '
        Me.GridTableDetails.EmbeddedNavigator.Name = ""
        Me.GridTableDetails.Location = New System.Drawing.Point(2, 20)
        Me.GridTableDetails.MainView = Me.GridViewTableDetails
        Me.GridTableDetails.Name = "GridTableDetails"
        Me.GridTableDetails.Size = New System.Drawing.Size(568, 483)
        Me.GridTableDetails.TabIndex = 0
        Me.GridTableDetails.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTableDetails})
        '
        'GridViewTableDetails
        '
        Me.GridViewTableDetails.GridControl = Me.GridTableDetails
        Me.GridViewTableDetails.Name = "GridViewTableDetails"
        Me.GridViewTableDetails.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewTableDetails.OptionsView.ShowGroupPanel = False
        '
        'btnAddNew
        '
        Me.btnAddNew.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnAddNew.Location = New System.Drawing.Point(3, 3)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(566, 24)
        Me.btnAddNew.TabIndex = 20
        Me.btnAddNew.Text = "Add a New Row to Grid for Editing"
        '
        'btnSaveNew
        '
        Me.btnSaveNew.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSaveNew.Location = New System.Drawing.Point(3, 29)
        Me.btnSaveNew.Name = "btnSaveNew"
        Me.btnSaveNew.Size = New System.Drawing.Size(566, 24)
        Me.btnSaveNew.TabIndex = 21
        Me.btnSaveNew.Text = "Save the New Rows"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 13)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(807, 567)
        Me.SplitContainerControl1.SplitterPosition = 223
        Me.SplitContainerControl1.TabIndex = 22
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnAddNew)
        Me.PanelControl1.Controls.Add(Me.btnSaveNew)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 505)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(572, 56)
        Me.PanelControl1.TabIndex = 22
        '
        'frmLUMaint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 580)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmLUMaint"
        Me.ShowInTaskbar = False
        Me.pTop.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GridTableDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTableDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridTables As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTables As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridTableDetails As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTableDetails As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnAddNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaveNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnDelRow As DevExpress.XtraEditors.SimpleButton
End Class
