<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHROverBrad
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHROverBrad))
        Me.gridOver = New DevExpress.XtraGrid.GridControl
        Me.gridviewOver = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.repoPic = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
        Me.chartOver = New DevExpress.XtraCharts.ChartControl
        Me.radioGroupChart = New DevExpress.XtraEditors.RadioGroup
        Me.dateFrom = New DevExpress.XtraEditors.DateEdit
        Me.dateTo = New DevExpress.XtraEditors.DateEdit
        Me.lblDateFrom = New DevExpress.XtraEditors.LabelControl
        Me.lblDateTo = New DevExpress.XtraEditors.LabelControl
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.overImages = New DevExpress.Utils.ImageCollection(Me.components)
        Me.timeTo = New DevExpress.XtraEditors.TimeEdit
        Me.timeFrom = New DevExpress.XtraEditors.TimeEdit
        Me.lblTimeFrom = New DevExpress.XtraEditors.LabelControl
        Me.lblTimeTo = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl
        CType(Me.gridOver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewOver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chartOver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioGroupChart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.overImages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridOver
        '
        Me.gridOver.Dock = System.Windows.Forms.DockStyle.Left
        '
        'gridOver.EmbeddedNavigator
        '
        Me.gridOver.EmbeddedNavigator.Name = ""
        Me.gridOver.Location = New System.Drawing.Point(0, 0)
        Me.gridOver.MainView = Me.gridviewOver
        Me.gridOver.Name = "gridOver"
        Me.gridOver.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repoPic})
        Me.gridOver.Size = New System.Drawing.Size(174, 357)
        Me.gridOver.TabIndex = 0
        Me.gridOver.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewOver})
        '
        'gridviewOver
        '
        Me.gridviewOver.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewOver.GridControl = Me.gridOver
        Me.gridviewOver.Name = "gridviewOver"
        Me.gridviewOver.OptionsBehavior.Editable = False
        Me.gridviewOver.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewOver.OptionsView.ShowGroupPanel = False
        Me.gridviewOver.OptionsView.ShowIndicator = False
        '
        'repoPic
        '
        Me.repoPic.Name = "repoPic"
        '
        'chartOver
        '
        Me.chartOver.Location = New System.Drawing.Point(6, 0)
        Me.chartOver.Name = "chartOver"
        Me.chartOver.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.chartOver.SeriesTemplate.PointOptionsTypeName = "PointOptions"
        Me.chartOver.Size = New System.Drawing.Size(681, 301)
        Me.chartOver.TabIndex = 1
        '
        'radioGroupChart
        '
        Me.radioGroupChart.Location = New System.Drawing.Point(3, 0)
        Me.radioGroupChart.Name = "radioGroupChart"
        Me.radioGroupChart.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radioGroupChart.Properties.Appearance.Options.UseBackColor = True
        Me.radioGroupChart.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Bradford Scores"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Hours worked : Hours Assigned Ratio"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Total Staff At Specific TImes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Total Days Sick/Absent"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Staff Joined/Left")})
        Me.radioGroupChart.Size = New System.Drawing.Size(622, 44)
        Me.radioGroupChart.TabIndex = 2
        '
        'dateFrom
        '
        Me.dateFrom.EditValue = New Date(2007, 12, 11, 9, 51, 58, 709)
        Me.dateFrom.Enabled = False
        Me.dateFrom.Location = New System.Drawing.Point(433, 25)
        Me.dateFrom.Name = "dateFrom"
        Me.dateFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dateFrom.Size = New System.Drawing.Size(100, 20)
        Me.dateFrom.TabIndex = 3
        '
        'dateTo
        '
        Me.dateTo.EditValue = New Date(2007, 12, 11, 9, 51, 47, 267)
        Me.dateTo.Enabled = False
        Me.dateTo.Location = New System.Drawing.Point(587, 25)
        Me.dateTo.Name = "dateTo"
        Me.dateTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dateTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dateTo.Size = New System.Drawing.Size(100, 20)
        Me.dateTo.TabIndex = 4
        '
        'lblDateFrom
        '
        Me.lblDateFrom.Enabled = False
        Me.lblDateFrom.Location = New System.Drawing.Point(377, 28)
        Me.lblDateFrom.Name = "lblDateFrom"
        Me.lblDateFrom.Size = New System.Drawing.Size(50, 13)
        Me.lblDateFrom.TabIndex = 5
        Me.lblDateFrom.Text = "Date From"
        '
        'lblDateTo
        '
        Me.lblDateTo.Enabled = False
        Me.lblDateTo.Location = New System.Drawing.Point(543, 28)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(38, 13)
        Me.lblDateTo.TabIndex = 6
        Me.lblDateTo.Text = "Date To"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.chartOver)
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(174, 50)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(690, 301)
        Me.XtraScrollableControl1.TabIndex = 7
        '
        'overImages
        '
        Me.overImages.ImageStream = CType(resources.GetObject("overImages.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'timeTo
        '
        Me.timeTo.EditValue = New Date(2007, 12, 12, 0, 0, 0, 0)
        Me.timeTo.Enabled = False
        Me.timeTo.Location = New System.Drawing.Point(587, 3)
        Me.timeTo.Name = "timeTo"
        Me.timeTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeTo.Size = New System.Drawing.Size(100, 20)
        Me.timeTo.TabIndex = 8
        '
        'timeFrom
        '
        Me.timeFrom.EditValue = New Date(2007, 12, 12, 0, 0, 0, 0)
        Me.timeFrom.Enabled = False
        Me.timeFrom.Location = New System.Drawing.Point(433, 3)
        Me.timeFrom.Name = "timeFrom"
        Me.timeFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.timeFrom.Size = New System.Drawing.Size(100, 20)
        Me.timeFrom.TabIndex = 9
        '
        'lblTimeFrom
        '
        Me.lblTimeFrom.Enabled = False
        Me.lblTimeFrom.Location = New System.Drawing.Point(377, 6)
        Me.lblTimeFrom.Name = "lblTimeFrom"
        Me.lblTimeFrom.Size = New System.Drawing.Size(49, 13)
        Me.lblTimeFrom.TabIndex = 10
        Me.lblTimeFrom.Text = "Time From"
        '
        'lblTimeTo
        '
        Me.lblTimeTo.Enabled = False
        Me.lblTimeTo.Location = New System.Drawing.Point(543, 6)
        Me.lblTimeTo.Name = "lblTimeTo"
        Me.lblTimeTo.Size = New System.Drawing.Size(37, 13)
        Me.lblTimeTo.TabIndex = 11
        Me.lblTimeTo.Text = "Time To"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.radioGroupChart)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 357)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(864, 44)
        Me.PanelControl1.TabIndex = 12
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.lblTitle)
        Me.PanelControl2.Controls.Add(Me.lblTimeFrom)
        Me.PanelControl2.Controls.Add(Me.dateFrom)
        Me.PanelControl2.Controls.Add(Me.dateTo)
        Me.PanelControl2.Controls.Add(Me.lblTimeTo)
        Me.PanelControl2.Controls.Add(Me.lblDateFrom)
        Me.PanelControl2.Controls.Add(Me.lblDateTo)
        Me.PanelControl2.Controls.Add(Me.timeFrom)
        Me.PanelControl2.Controls.Add(Me.timeTo)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(174, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(690, 50)
        Me.PanelControl2.TabIndex = 13
        '
        'lblTitle
        '
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.Options.UseFont = True
        Me.lblTitle.Appearance.Options.UseTextOptions = True
        Me.lblTitle.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTitle.Location = New System.Drawing.Point(6, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(365, 44)
        Me.lblTitle.TabIndex = 12
        Me.lblTitle.Text = "LabelControl1"
        '
        'frmHROverBrad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 401)
        Me.Controls.Add(Me.XtraScrollableControl1)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.gridOver)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHROverBrad"
        Me.Text = "frmHROverBrad"
        CType(Me.gridOver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewOver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartOver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioGroupChart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.overImages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridOver As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewOver As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents chartOver As DevExpress.XtraCharts.ChartControl
    Friend WithEvents radioGroupChart As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents dateFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dateTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblDateFrom As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDateTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents overImages As DevExpress.Utils.ImageCollection
    Friend WithEvents repoPic As DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
    Friend WithEvents timeTo As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeFrom As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents lblTimeFrom As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTimeTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
End Class
