<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowReports
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.xtcReports = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.xtpMyReps = New DevExpress.XtraTab.XtraTabPage
        Me.gcMyReports = New DevExpress.XtraGrid.GridControl
        Me.gvMyReports = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.btnRemoveFromMyReports = New DevExpress.XtraEditors.SimpleButton
        Me.rgMyTick = New DevExpress.XtraEditors.RadioGroup
        Me.xtpGroupReps = New DevExpress.XtraTab.XtraTabPage
        Me.gcGroupReports = New DevExpress.XtraGrid.GridControl
        Me.gvGroupReports = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.btnAddToMyReps = New DevExpress.XtraEditors.SimpleButton
        Me.rgGroupTick = New DevExpress.XtraEditors.RadioGroup
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.btnRunReport = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.dtpTo = New DevExpress.XtraEditors.DateEdit
        Me.dtpFrom = New DevExpress.XtraEditors.DateEdit
        Me.cboxCustType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.chkbUsePickers = New DevExpress.XtraEditors.CheckEdit
        CType(Me.xtcReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcReports.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.xtpMyReps.SuspendLayout()
        CType(Me.gcMyReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvMyReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.rgMyTick.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpGroupReps.SuspendLayout()
        CType(Me.gcGroupReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvGroupReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.rgGroupTick.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.dtpTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxCustType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkbUsePickers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'xtcReports
        '
        Me.xtcReports.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcReports.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcReports.Location = New System.Drawing.Point(0, 0)
        Me.xtcReports.Name = "xtcReports"
        Me.xtcReports.SelectedTabPage = Me.XtraTabPage1
        Me.xtcReports.Size = New System.Drawing.Size(868, 518)
        Me.xtcReports.TabIndex = 0
        Me.xtcReports.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(859, 487)
        Me.XtraTabPage1.Text = "Current Report Screen"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.XtraTabControl1)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage2.Controls.Add(Me.PanelControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(859, 487)
        Me.XtraTabPage2.Text = "New Reports Screen"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 42)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.xtpMyReps
        Me.XtraTabControl1.Size = New System.Drawing.Size(859, 417)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpMyReps, Me.xtpGroupReps})
        '
        'xtpMyReps
        '
        Me.xtpMyReps.Controls.Add(Me.gcMyReports)
        Me.xtpMyReps.Controls.Add(Me.PanelControl3)
        Me.xtpMyReps.Name = "xtpMyReps"
        Me.xtpMyReps.Size = New System.Drawing.Size(850, 386)
        Me.xtpMyReps.Text = "My Reports"
        '
        'gcMyReports
        '
        Me.gcMyReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcMyReports.Location = New System.Drawing.Point(0, 0)
        Me.gcMyReports.MainView = Me.gvMyReports
        Me.gcMyReports.Name = "gcMyReports"
        Me.gcMyReports.Size = New System.Drawing.Size(684, 386)
        Me.gcMyReports.TabIndex = 94
        Me.gcMyReports.TabStop = False
        Me.gcMyReports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvMyReports})
        '
        'gvMyReports
        '
        Me.gvMyReports.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvMyReports.GridControl = Me.gcMyReports
        Me.gvMyReports.Name = "gvMyReports"
        Me.gvMyReports.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvMyReports.OptionsView.ColumnAutoWidth = False
        Me.gvMyReports.OptionsView.ShowGroupPanel = False
        Me.gvMyReports.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.btnRemoveFromMyReports)
        Me.PanelControl3.Controls.Add(Me.rgMyTick)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl3.Location = New System.Drawing.Point(684, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(166, 386)
        Me.PanelControl3.TabIndex = 95
        '
        'btnRemoveFromMyReports
        '
        Me.btnRemoveFromMyReports.Appearance.Options.UseTextOptions = True
        Me.btnRemoveFromMyReports.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnRemoveFromMyReports.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveFromMyReports.Location = New System.Drawing.Point(0, 308)
        Me.btnRemoveFromMyReports.Name = "btnRemoveFromMyReports"
        Me.btnRemoveFromMyReports.Size = New System.Drawing.Size(166, 37)
        Me.btnRemoveFromMyReports.TabIndex = 3
        Me.btnRemoveFromMyReports.Text = "Remove Ticked Reports From My Reports List"
        '
        'rgMyTick
        '
        Me.rgMyTick.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rgMyTick.Location = New System.Drawing.Point(0, 345)
        Me.rgMyTick.Name = "rgMyTick"
        Me.rgMyTick.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Tick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "UnTick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Refresh List")})
        Me.rgMyTick.Size = New System.Drawing.Size(166, 41)
        Me.rgMyTick.TabIndex = 97
        '
        'xtpGroupReps
        '
        Me.xtpGroupReps.Controls.Add(Me.gcGroupReports)
        Me.xtpGroupReps.Controls.Add(Me.PanelControl4)
        Me.xtpGroupReps.Name = "xtpGroupReps"
        Me.xtpGroupReps.Size = New System.Drawing.Size(850, 386)
        Me.xtpGroupReps.Text = "My Groups Reports"
        '
        'gcGroupReports
        '
        Me.gcGroupReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcGroupReports.Location = New System.Drawing.Point(0, 0)
        Me.gcGroupReports.MainView = Me.gvGroupReports
        Me.gcGroupReports.Name = "gcGroupReports"
        Me.gcGroupReports.Size = New System.Drawing.Size(684, 386)
        Me.gcGroupReports.TabIndex = 97
        Me.gcGroupReports.TabStop = False
        Me.gcGroupReports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvGroupReports})
        '
        'gvGroupReports
        '
        Me.gvGroupReports.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvGroupReports.GridControl = Me.gcGroupReports
        Me.gvGroupReports.Name = "gvGroupReports"
        Me.gvGroupReports.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvGroupReports.OptionsView.ColumnAutoWidth = False
        Me.gvGroupReports.OptionsView.ShowGroupPanel = False
        Me.gvGroupReports.OptionsView.ShowIndicator = False
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.btnAddToMyReps)
        Me.PanelControl4.Controls.Add(Me.rgGroupTick)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl4.Location = New System.Drawing.Point(684, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(166, 386)
        Me.PanelControl4.TabIndex = 96
        '
        'btnAddToMyReps
        '
        Me.btnAddToMyReps.Appearance.Options.UseTextOptions = True
        Me.btnAddToMyReps.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnAddToMyReps.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddToMyReps.Location = New System.Drawing.Point(0, 308)
        Me.btnAddToMyReps.Name = "btnAddToMyReps"
        Me.btnAddToMyReps.Size = New System.Drawing.Size(166, 37)
        Me.btnAddToMyReps.TabIndex = 3
        Me.btnAddToMyReps.Text = "Add Ticked Reports To My Reports List"
        '
        'rgGroupTick
        '
        Me.rgGroupTick.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rgGroupTick.Location = New System.Drawing.Point(0, 345)
        Me.rgGroupTick.Name = "rgGroupTick"
        Me.rgGroupTick.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Tick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "UnTick All"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Refresh List")})
        Me.rgGroupTick.Size = New System.Drawing.Size(166, 41)
        Me.rgGroupTick.TabIndex = 97
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.btnRunReport)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 459)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(859, 28)
        Me.PanelControl2.TabIndex = 1
        '
        'btnRunReport
        '
        Me.btnRunReport.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRunReport.Location = New System.Drawing.Point(0, 2)
        Me.btnRunReport.Name = "btnRunReport"
        Me.btnRunReport.Size = New System.Drawing.Size(859, 26)
        Me.btnRunReport.TabIndex = 4
        Me.btnRunReport.Text = "Run Selected Report"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.dtpTo)
        Me.PanelControl1.Controls.Add(Me.dtpFrom)
        Me.PanelControl1.Controls.Add(Me.cboxCustType)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.chkbUsePickers)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(859, 42)
        Me.PanelControl1.TabIndex = 0
        '
        'dtpTo
        '
        Me.dtpTo.EditValue = Nothing
        Me.dtpTo.Location = New System.Drawing.Point(307, 11)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpTo.Size = New System.Drawing.Size(88, 20)
        Me.dtpTo.TabIndex = 6
        '
        'dtpFrom
        '
        Me.dtpFrom.EditValue = Nothing
        Me.dtpFrom.Location = New System.Drawing.Point(196, 11)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFrom.Size = New System.Drawing.Size(88, 20)
        Me.dtpFrom.TabIndex = 5
        '
        'cboxCustType
        '
        Me.cboxCustType.EditValue = "RKHE"
        Me.cboxCustType.Location = New System.Drawing.Point(505, 11)
        Me.cboxCustType.Name = "cboxCustType"
        Me.cboxCustType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxCustType.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.cboxCustType.Properties.Items.AddRange(New Object() {"RKHE", "N", "BUTI", "NODSG"})
        Me.cboxCustType.Size = New System.Drawing.Size(106, 20)
        Me.cboxCustType.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(402, 14)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(97, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "For Customer Types"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(289, 14)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "To"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(166, 14)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "From"
        '
        'chkbUsePickers
        '
        Me.chkbUsePickers.Location = New System.Drawing.Point(3, 1)
        Me.chkbUsePickers.Name = "chkbUsePickers"
        Me.chkbUsePickers.Properties.Appearance.Options.UseTextOptions = True
        Me.chkbUsePickers.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkbUsePickers.Properties.AutoHeight = False
        Me.chkbUsePickers.Properties.Caption = "For the Intake/Output Reports Use these options"
        Me.chkbUsePickers.Size = New System.Drawing.Size(157, 41)
        Me.chkbUsePickers.TabIndex = 0
        '
        'frmShowReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 518)
        Me.ControlBox = False
        Me.Controls.Add(Me.xtcReports)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmShowReports"
        Me.ShowInTaskbar = False
        CType(Me.xtcReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcReports.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.xtpMyReps.ResumeLayout(False)
        CType(Me.gcMyReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvMyReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.rgMyTick.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpGroupReps.ResumeLayout(False)
        CType(Me.gcGroupReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvGroupReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.rgGroupTick.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.dtpTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxCustType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkbUsePickers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents xtcReports As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpMyReps As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpGroupReps As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gcMyReports As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvMyReports As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRemoveFromMyReports As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgMyTick As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnRunReport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcGroupReports As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvGroupReports As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnAddToMyReps As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgGroupTick As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chkbUsePickers As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxCustType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents dtpTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpFrom As DevExpress.XtraEditors.DateEdit
End Class
