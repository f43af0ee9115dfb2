<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQualityControl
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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.gcBatches = New DevExpress.XtraGrid.GridControl
        Me.gvBatches = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.txtFindBatch = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.BtnSelect = New DevExpress.XtraEditors.SimpleButton
        Me.BtnDeselect = New DevExpress.XtraEditors.SimpleButton
        Me.BtnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefreshBatch = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.gcParts = New DevExpress.XtraGrid.GridControl
        Me.gvParts = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.btnSetStatus = New DevExpress.XtraEditors.SimpleButton
        Me.pReason = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.CmReason = New DevExpress.XtraEditors.ComboBoxEdit
        Me.BtnPartsSave = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.chkboxIgnore = New DevExpress.XtraEditors.CheckEdit
        Me.BtnPartsUntick = New DevExpress.XtraEditors.SimpleButton
        Me.BtnPartsTick = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.CmStatus = New DevExpress.XtraEditors.ComboBoxEdit
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.gcBatches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvBatches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.txtFindBatch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.gcParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.pReason, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pReason.SuspendLayout()
        CType(Me.CmReason.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.chkboxIgnore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(940, 622)
        Me.SplitContainerControl1.SplitterPosition = 202
        Me.SplitContainerControl1.TabIndex = 3
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.gcBatches)
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(202, 622)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Batches that have been Processed"
        '
        'gcBatches
        '
        Me.gcBatches.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.gcBatches.EmbeddedNavigator.Name = ""
        Me.gcBatches.Location = New System.Drawing.Point(2, 20)
        Me.gcBatches.MainView = Me.gvBatches
        Me.gcBatches.Name = "gcBatches"
        Me.gcBatches.Size = New System.Drawing.Size(198, 455)
        Me.gcBatches.TabIndex = 0
        Me.gcBatches.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvBatches})
        '
        'gvBatches
        '
        Me.gvBatches.GridControl = Me.gcBatches
        Me.gvBatches.Name = "gvBatches"
        Me.gvBatches.OptionsSelection.MultiSelect = True
        Me.gvBatches.OptionsSelection.UseIndicatorForSelection = False
        Me.gvBatches.OptionsView.ColumnAutoWidth = False
        Me.gvBatches.OptionsView.ShowGroupPanel = False
        Me.gvBatches.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.PanelControl4)
        Me.PanelControl1.Controls.Add(Me.BtnSelect)
        Me.PanelControl1.Controls.Add(Me.BtnDeselect)
        Me.PanelControl1.Controls.Add(Me.BtnRefresh)
        Me.PanelControl1.Controls.Add(Me.btnRefreshBatch)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(2, 475)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(198, 145)
        Me.PanelControl1.TabIndex = 4
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.txtFindBatch)
        Me.PanelControl4.Controls.Add(Me.LabelControl3)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(0, 2)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(198, 23)
        Me.PanelControl4.TabIndex = 6
        '
        'txtFindBatch
        '
        Me.txtFindBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFindBatch.Location = New System.Drawing.Point(68, 2)
        Me.txtFindBatch.Name = "txtFindBatch"
        Me.txtFindBatch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtFindBatch.Size = New System.Drawing.Size(128, 20)
        Me.txtFindBatch.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl3.Location = New System.Drawing.Point(2, 2)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(66, 19)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Find Batch No"
        '
        'BtnSelect
        '
        Me.BtnSelect.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnSelect.Location = New System.Drawing.Point(0, 25)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(198, 30)
        Me.BtnSelect.TabIndex = 2
        Me.BtnSelect.Text = "Tick all"
        '
        'BtnDeselect
        '
        Me.BtnDeselect.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnDeselect.Location = New System.Drawing.Point(0, 55)
        Me.BtnDeselect.Name = "BtnDeselect"
        Me.BtnDeselect.Size = New System.Drawing.Size(198, 30)
        Me.BtnDeselect.TabIndex = 3
        Me.BtnDeselect.Text = "Untick all"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnRefresh.Location = New System.Drawing.Point(0, 85)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(198, 30)
        Me.BtnRefresh.TabIndex = 1
        Me.BtnRefresh.Text = "Populate parts list with ticked batches"
        '
        'btnRefreshBatch
        '
        Me.btnRefreshBatch.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshBatch.Location = New System.Drawing.Point(0, 115)
        Me.btnRefreshBatch.Name = "btnRefreshBatch"
        Me.btnRefreshBatch.Size = New System.Drawing.Size(198, 30)
        Me.btnRefreshBatch.TabIndex = 5
        Me.btnRefreshBatch.Text = "Refresh Batch List"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.gcParts)
        Me.GroupControl2.Controls.Add(Me.GroupControl3)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(732, 622)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "Parts List From Ticked Batches"
        '
        'gcParts
        '
        Me.gcParts.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.gcParts.EmbeddedNavigator.Name = ""
        Me.gcParts.Location = New System.Drawing.Point(2, 20)
        Me.gcParts.MainView = Me.gvParts
        Me.gcParts.Name = "gcParts"
        Me.gcParts.Size = New System.Drawing.Size(728, 488)
        Me.gcParts.TabIndex = 1
        Me.gcParts.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvParts})
        '
        'gvParts
        '
        Me.gvParts.GridControl = Me.gcParts
        Me.gvParts.Name = "gvParts"
        Me.gvParts.OptionsDetail.ShowDetailTabs = False
        Me.gvParts.OptionsMenu.EnableColumnMenu = False
        Me.gvParts.OptionsMenu.EnableFooterMenu = False
        Me.gvParts.OptionsMenu.EnableGroupPanelMenu = False
        Me.gvParts.OptionsSelection.MultiSelect = True
        Me.gvParts.OptionsSelection.UseIndicatorForSelection = False
        Me.gvParts.OptionsView.ColumnAutoWidth = False
        Me.gvParts.OptionsView.ShowGroupPanel = False
        Me.gvParts.OptionsView.ShowIndicator = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.btnSetStatus)
        Me.GroupControl3.Controls.Add(Me.pReason)
        Me.GroupControl3.Controls.Add(Me.BtnPartsSave)
        Me.GroupControl3.Controls.Add(Me.PanelControl3)
        Me.GroupControl3.Controls.Add(Me.LabelControl1)
        Me.GroupControl3.Controls.Add(Me.CmStatus)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl3.Location = New System.Drawing.Point(2, 508)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(728, 112)
        Me.GroupControl3.TabIndex = 6
        Me.GroupControl3.Text = "Part Status Options"
        '
        'btnSetStatus
        '
        Me.btnSetStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSetStatus.Location = New System.Drawing.Point(108, 50)
        Me.btnSetStatus.Name = "btnSetStatus"
        Me.btnSetStatus.Size = New System.Drawing.Size(618, 30)
        Me.btnSetStatus.TabIndex = 13
        Me.btnSetStatus.Text = "Set Above Status to Ticked Parts"
        '
        'pReason
        '
        Me.pReason.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pReason.Controls.Add(Me.LabelControl2)
        Me.pReason.Controls.Add(Me.CmReason)
        Me.pReason.Location = New System.Drawing.Point(326, 23)
        Me.pReason.Name = "pReason"
        Me.pReason.Size = New System.Drawing.Size(194, 24)
        Me.pReason.TabIndex = 12
        Me.pReason.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(3, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "With Reason"
        '
        'CmReason
        '
        Me.CmReason.Location = New System.Drawing.Point(80, 1)
        Me.CmReason.Name = "CmReason"
        Me.CmReason.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmReason.Size = New System.Drawing.Size(111, 20)
        Me.CmReason.TabIndex = 7
        '
        'BtnPartsSave
        '
        Me.BtnPartsSave.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BtnPartsSave.Location = New System.Drawing.Point(108, 80)
        Me.BtnPartsSave.Name = "BtnPartsSave"
        Me.BtnPartsSave.Size = New System.Drawing.Size(618, 30)
        Me.BtnPartsSave.TabIndex = 10
        Me.BtnPartsSave.Text = "Save Status to Ticked Parts"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.chkboxIgnore)
        Me.PanelControl3.Controls.Add(Me.BtnPartsUntick)
        Me.PanelControl3.Controls.Add(Me.BtnPartsTick)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl3.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(106, 90)
        Me.PanelControl3.TabIndex = 11
        '
        'chkboxIgnore
        '
        Me.chkboxIgnore.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkboxIgnore.Location = New System.Drawing.Point(0, 71)
        Me.chkboxIgnore.Name = "chkboxIgnore"
        Me.chkboxIgnore.Properties.Caption = "Ignore Accepted"
        Me.chkboxIgnore.Size = New System.Drawing.Size(106, 19)
        Me.chkboxIgnore.TabIndex = 6
        '
        'BtnPartsUntick
        '
        Me.BtnPartsUntick.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnPartsUntick.Location = New System.Drawing.Point(0, 30)
        Me.BtnPartsUntick.Name = "BtnPartsUntick"
        Me.BtnPartsUntick.Size = New System.Drawing.Size(106, 30)
        Me.BtnPartsUntick.TabIndex = 5
        Me.BtnPartsUntick.Text = "Untick all"
        '
        'BtnPartsTick
        '
        Me.BtnPartsTick.Dock = System.Windows.Forms.DockStyle.Top
        Me.BtnPartsTick.Location = New System.Drawing.Point(0, 0)
        Me.BtnPartsTick.Name = "BtnPartsTick"
        Me.BtnPartsTick.Size = New System.Drawing.Size(106, 30)
        Me.BtnPartsTick.TabIndex = 4
        Me.BtnPartsTick.Text = "Tick all"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(112, 26)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(108, 13)
        Me.LabelControl1.TabIndex = 8
        Me.LabelControl1.Text = "Set Status of ticked as"
        '
        'CmStatus
        '
        Me.CmStatus.EditValue = "Not Checked"
        Me.CmStatus.Location = New System.Drawing.Point(226, 23)
        Me.CmStatus.Name = "CmStatus"
        Me.CmStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmStatus.Properties.Items.AddRange(New Object() {"Not Checked", "Accepted", "Rejected"})
        Me.CmStatus.Size = New System.Drawing.Size(94, 20)
        Me.CmStatus.TabIndex = 6
        '
        'frmQualityControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 622)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmQualityControl"
        Me.Text = "frmQualityControl"
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.gcBatches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvBatches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.txtFindBatch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.gcParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.pReason, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pReason.ResumeLayout(False)
        Me.pReason.PerformLayout()
        CType(Me.CmReason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.chkboxIgnore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcBatches As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvBatches As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcParts As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvParts As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnDeselect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnSelect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BtnPartsUntick As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnPartsTick As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CmStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CmReason As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BtnPartsSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pReason As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnSetStatus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxIgnore As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnRefreshBatch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFindBatch As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
End Class
