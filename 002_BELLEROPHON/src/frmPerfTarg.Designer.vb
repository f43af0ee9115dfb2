<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPerfTarg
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
        Me.pnlAddTarget = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cbSub = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cbType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtTarName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cbFinYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.pnlPeriods = New DevExpress.XtraEditors.PanelControl
        Me.gridPeriods = New DevExpress.XtraGrid.GridControl
        Me.gridViewPeriods = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.CheckedListBoxControl7 = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.CheckedListBoxControl6 = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.CheckedListBoxControl5 = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.CheckedListBoxControl3 = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.CheckedListBoxControl2 = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.CheckedListBoxControl1 = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.CheckedListBoxControl4 = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.chOrderStatus = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.chProductTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chDataFields = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        CType(Me.pnlAddTarget, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAddTarget.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSub.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTarName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbFinYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPeriods, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPeriods.SuspendLayout()
        CType(Me.gridPeriods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewPeriods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.CheckedListBoxControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedListBoxControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chOrderStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chProductTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chDataFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlAddTarget
        '
        Me.pnlAddTarget.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlAddTarget.Controls.Add(Me.SimpleButton1)
        Me.pnlAddTarget.Controls.Add(Me.TextEdit1)
        Me.pnlAddTarget.Controls.Add(Me.LabelControl4)
        Me.pnlAddTarget.Controls.Add(Me.cbSub)
        Me.pnlAddTarget.Controls.Add(Me.cbType)
        Me.pnlAddTarget.Controls.Add(Me.LabelControl3)
        Me.pnlAddTarget.Controls.Add(Me.txtTarName)
        Me.pnlAddTarget.Controls.Add(Me.LabelControl2)
        Me.pnlAddTarget.Controls.Add(Me.LabelControl1)
        Me.pnlAddTarget.Controls.Add(Me.cbFinYear)
        Me.pnlAddTarget.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAddTarget.Location = New System.Drawing.Point(0, 0)
        Me.pnlAddTarget.Name = "pnlAddTarget"
        Me.pnlAddTarget.Size = New System.Drawing.Size(1367, 52)
        Me.pnlAddTarget.TabIndex = 0
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(743, 15)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 9
        Me.SimpleButton1.Text = "Add Target"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(626, 16)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Mask.EditMask = "n"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.TabIndex = 8
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(572, 17)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "Target(£)"
        '
        'cbSub
        '
        Me.cbSub.Location = New System.Drawing.Point(441, 15)
        Me.cbSub.Name = "cbSub"
        Me.cbSub.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbSub.Size = New System.Drawing.Size(127, 20)
        Me.cbSub.TabIndex = 6
        '
        'cbType
        '
        Me.cbType.Location = New System.Drawing.Point(335, 15)
        Me.cbType.Name = "cbType"
        Me.cbType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbType.Properties.Items.AddRange(New Object() {"Division", "Sub Division", "Individual"})
        Me.cbType.Size = New System.Drawing.Size(100, 20)
        Me.cbType.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(276, 16)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Target For"
        '
        'txtTarName
        '
        Me.txtTarName.Location = New System.Drawing.Point(172, 15)
        Me.txtTarName.Name = "txtTarName"
        Me.txtTarName.Size = New System.Drawing.Size(100, 20)
        Me.txtTarName.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(136, 13)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Name"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(2, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Year"
        '
        'cbFinYear
        '
        Me.cbFinYear.Location = New System.Drawing.Point(32, 12)
        Me.cbFinYear.Name = "cbFinYear"
        Me.cbFinYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbFinYear.Size = New System.Drawing.Size(100, 20)
        Me.cbFinYear.TabIndex = 0
        '
        'pnlPeriods
        '
        Me.pnlPeriods.Controls.Add(Me.gridPeriods)
        Me.pnlPeriods.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPeriods.Location = New System.Drawing.Point(0, 52)
        Me.pnlPeriods.Name = "pnlPeriods"
        Me.pnlPeriods.Size = New System.Drawing.Size(1367, 100)
        Me.pnlPeriods.TabIndex = 1
        '
        'gridPeriods
        '
        Me.gridPeriods.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPeriods.EmbeddedNavigator.Name = ""
        Me.gridPeriods.Location = New System.Drawing.Point(3, 3)
        Me.gridPeriods.MainView = Me.gridViewPeriods
        Me.gridPeriods.Name = "gridPeriods"
        Me.gridPeriods.Size = New System.Drawing.Size(1361, 94)
        Me.gridPeriods.TabIndex = 0
        Me.gridPeriods.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewPeriods})
        '
        'gridViewPeriods
        '
        Me.gridViewPeriods.GridControl = Me.gridPeriods
        Me.gridViewPeriods.Name = "gridViewPeriods"
        Me.gridViewPeriods.OptionsView.ShowGroupPanel = False
        Me.gridViewPeriods.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "GridColumn1"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(1376, 667)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.SimpleButton2)
        Me.XtraTabPage1.Controls.Add(Me.CheckedListBoxControl7)
        Me.XtraTabPage1.Controls.Add(Me.CheckedListBoxControl6)
        Me.XtraTabPage1.Controls.Add(Me.CheckedListBoxControl5)
        Me.XtraTabPage1.Controls.Add(Me.CheckedListBoxControl3)
        Me.XtraTabPage1.Controls.Add(Me.CheckedListBoxControl2)
        Me.XtraTabPage1.Controls.Add(Me.CheckedListBoxControl1)
        Me.XtraTabPage1.Controls.Add(Me.CheckedListBoxControl4)
        Me.XtraTabPage1.Controls.Add(Me.chOrderStatus)
        Me.XtraTabPage1.Controls.Add(Me.chProductTypes)
        Me.XtraTabPage1.Controls.Add(Me.ComboBoxEdit1)
        Me.XtraTabPage1.Controls.Add(Me.chDataFields)
        Me.XtraTabPage1.Controls.Add(Me.RadioGroup1)
        Me.XtraTabPage1.Controls.Add(Me.pnlPeriods)
        Me.XtraTabPage1.Controls.Add(Me.pnlAddTarget)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1367, 637)
        Me.XtraTabPage1.Text = "Perf Targets"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(1292, 155)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 10
        Me.SimpleButton2.Text = "Save Values"
        '
        'CheckedListBoxControl7
        '
        Me.CheckedListBoxControl7.Location = New System.Drawing.Point(1115, 187)
        Me.CheckedListBoxControl7.Name = "CheckedListBoxControl7"
        Me.CheckedListBoxControl7.Size = New System.Drawing.Size(118, 95)
        Me.CheckedListBoxControl7.TabIndex = 17
        '
        'CheckedListBoxControl6
        '
        Me.CheckedListBoxControl6.Location = New System.Drawing.Point(991, 186)
        Me.CheckedListBoxControl6.Name = "CheckedListBoxControl6"
        Me.CheckedListBoxControl6.Size = New System.Drawing.Size(118, 95)
        Me.CheckedListBoxControl6.TabIndex = 16
        '
        'CheckedListBoxControl5
        '
        Me.CheckedListBoxControl5.Location = New System.Drawing.Point(867, 187)
        Me.CheckedListBoxControl5.Name = "CheckedListBoxControl5"
        Me.CheckedListBoxControl5.Size = New System.Drawing.Size(118, 95)
        Me.CheckedListBoxControl5.TabIndex = 15
        '
        'CheckedListBoxControl3
        '
        Me.CheckedListBoxControl3.Location = New System.Drawing.Point(623, 187)
        Me.CheckedListBoxControl3.Name = "CheckedListBoxControl3"
        Me.CheckedListBoxControl3.Size = New System.Drawing.Size(118, 95)
        Me.CheckedListBoxControl3.TabIndex = 14
        '
        'CheckedListBoxControl2
        '
        Me.CheckedListBoxControl2.Location = New System.Drawing.Point(499, 187)
        Me.CheckedListBoxControl2.Name = "CheckedListBoxControl2"
        Me.CheckedListBoxControl2.Size = New System.Drawing.Size(118, 95)
        Me.CheckedListBoxControl2.TabIndex = 13
        '
        'CheckedListBoxControl1
        '
        Me.CheckedListBoxControl1.Location = New System.Drawing.Point(375, 186)
        Me.CheckedListBoxControl1.Name = "CheckedListBoxControl1"
        Me.CheckedListBoxControl1.Size = New System.Drawing.Size(118, 95)
        Me.CheckedListBoxControl1.TabIndex = 12
        '
        'CheckedListBoxControl4
        '
        Me.CheckedListBoxControl4.Location = New System.Drawing.Point(743, 187)
        Me.CheckedListBoxControl4.Name = "CheckedListBoxControl4"
        Me.CheckedListBoxControl4.Size = New System.Drawing.Size(118, 95)
        Me.CheckedListBoxControl4.TabIndex = 11
        '
        'chOrderStatus
        '
        Me.chOrderStatus.Location = New System.Drawing.Point(251, 186)
        Me.chOrderStatus.Name = "chOrderStatus"
        Me.chOrderStatus.Size = New System.Drawing.Size(118, 95)
        Me.chOrderStatus.TabIndex = 6
        '
        'chProductTypes
        '
        Me.chProductTypes.Location = New System.Drawing.Point(127, 186)
        Me.chProductTypes.Name = "chProductTypes"
        Me.chProductTypes.Size = New System.Drawing.Size(118, 95)
        Me.chProductTypes.TabIndex = 5
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(1261, 382)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"Sigma", "Non Sigma"})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit1.TabIndex = 4
        '
        'chDataFields
        '
        Me.chDataFields.Location = New System.Drawing.Point(3, 186)
        Me.chDataFields.Name = "chDataFields"
        Me.chDataFields.Size = New System.Drawing.Size(118, 95)
        Me.chDataFields.TabIndex = 3
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioGroup1.Location = New System.Drawing.Point(1267, 189)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroup1.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("ordLvl", "Order Level"), New DevExpress.XtraEditors.Controls.RadioGroupItem("itmLvl", "Item Level")})
        Me.RadioGroup1.Size = New System.Drawing.Size(100, 96)
        Me.RadioGroup1.TabIndex = 2
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(1367, 637)
        Me.XtraTabPage2.Text = "Sigma Perf Targets"
        '
        'frmPerfTarg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1376, 667)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmPerfTarg"
        Me.ShowIcon = False
        CType(Me.pnlAddTarget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAddTarget.ResumeLayout(False)
        Me.pnlAddTarget.PerformLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSub.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTarName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbFinYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPeriods, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPeriods.ResumeLayout(False)
        CType(Me.gridPeriods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewPeriods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.CheckedListBoxControl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedListBoxControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chOrderStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chProductTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chDataFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAddTarget As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbFinYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cbType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTarName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbSub As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlPeriods As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gridPeriods As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridViewPeriods As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents chDataFields As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chProductTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents chOrderStatus As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents CheckedListBoxControl7 As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents CheckedListBoxControl6 As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents CheckedListBoxControl5 As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents CheckedListBoxControl3 As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents CheckedListBoxControl2 As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents CheckedListBoxControl1 As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents CheckedListBoxControl4 As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
