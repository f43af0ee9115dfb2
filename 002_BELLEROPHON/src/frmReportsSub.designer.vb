<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportsSub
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
        Me.pnlOKCancel = New DevExpress.XtraEditors.PanelControl
        Me.bttnOK = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.pnlReports = New DevExpress.XtraEditors.PanelControl
        Me.gridReports = New DevExpress.XtraGrid.GridControl
        Me.gridViewReports = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.pnlParam = New DevExpress.XtraEditors.PanelControl
        Me.tabControlSub = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.gridParameters = New DevExpress.XtraGrid.GridControl
        Me.gridViewParameters = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.repoValType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.repoValLookup = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.repoValText = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.gridStatic = New DevExpress.XtraGrid.GridControl
        Me.gridviewStatic = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        CType(Me.pnlOKCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOKCancel.SuspendLayout()
        CType(Me.pnlReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReports.SuspendLayout()
        CType(Me.gridReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.pnlParam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlParam.SuspendLayout()
        CType(Me.tabControlSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabControlSub.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.gridParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewParameters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoValType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoValLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoValText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.gridStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlOKCancel
        '
        Me.pnlOKCancel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlOKCancel.Controls.Add(Me.bttnOK)
        Me.pnlOKCancel.Controls.Add(Me.bttnCancel)
        Me.pnlOKCancel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlOKCancel.Location = New System.Drawing.Point(0, 311)
        Me.pnlOKCancel.Name = "pnlOKCancel"
        Me.pnlOKCancel.Size = New System.Drawing.Size(784, 43)
        Me.pnlOKCancel.TabIndex = 0
        '
        'bttnOK
        '
        Me.bttnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bttnOK.Location = New System.Drawing.Point(625, 6)
        Me.bttnOK.Name = "bttnOK"
        Me.bttnOK.Size = New System.Drawing.Size(75, 35)
        Me.bttnOK.TabIndex = 1
        Me.bttnOK.Text = "OK"
        '
        'bttnCancel
        '
        Me.bttnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bttnCancel.Location = New System.Drawing.Point(706, 5)
        Me.bttnCancel.Name = "bttnCancel"
        Me.bttnCancel.Size = New System.Drawing.Size(75, 35)
        Me.bttnCancel.TabIndex = 0
        Me.bttnCancel.Text = "Cancel"
        '
        'pnlReports
        '
        Me.pnlReports.Controls.Add(Me.gridReports)
        Me.pnlReports.Controls.Add(Me.PanelControl4)
        Me.pnlReports.Controls.Add(Me.PanelControl5)
        Me.pnlReports.Controls.Add(Me.PanelControl1)
        Me.pnlReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlReports.Location = New System.Drawing.Point(0, 0)
        Me.pnlReports.Name = "pnlReports"
        Me.pnlReports.Size = New System.Drawing.Size(248, 311)
        Me.pnlReports.TabIndex = 1
        '
        'gridReports
        '
        Me.gridReports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridReports.EmbeddedNavigator.Name = ""
        Me.gridReports.Location = New System.Drawing.Point(12, 22)
        Me.gridReports.MainView = Me.gridViewReports
        Me.gridReports.Name = "gridReports"
        Me.gridReports.Size = New System.Drawing.Size(224, 287)
        Me.gridReports.TabIndex = 3
        Me.gridReports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewReports})
        '
        'gridViewReports
        '
        Me.gridViewReports.GridControl = Me.gridReports
        Me.gridViewReports.Name = "gridViewReports"
        Me.gridViewReports.OptionsBehavior.Editable = False
        Me.gridViewReports.OptionsView.ShowGroupPanel = False
        Me.gridViewReports.OptionsView.ShowIndicator = False
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl4.Location = New System.Drawing.Point(236, 22)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(10, 287)
        Me.PanelControl4.TabIndex = 0
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl5.Location = New System.Drawing.Point(2, 22)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(10, 287)
        Me.PanelControl5.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(244, 20)
        Me.PanelControl1.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(10, 5)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(49, 14)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Reports"
        '
        'pnlParam
        '
        Me.pnlParam.Controls.Add(Me.tabControlSub)
        Me.pnlParam.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlParam.Location = New System.Drawing.Point(248, 0)
        Me.pnlParam.Name = "pnlParam"
        Me.pnlParam.Size = New System.Drawing.Size(536, 311)
        Me.pnlParam.TabIndex = 2
        '
        'tabControlSub
        '
        Me.tabControlSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControlSub.Location = New System.Drawing.Point(2, 2)
        Me.tabControlSub.Name = "tabControlSub"
        Me.tabControlSub.SelectedTabPage = Me.XtraTabPage1
        Me.tabControlSub.Size = New System.Drawing.Size(532, 307)
        Me.tabControlSub.TabIndex = 0
        Me.tabControlSub.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.gridParameters)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(523, 276)
        Me.XtraTabPage1.Text = "Parameter"
        '
        'gridParameters
        '
        Me.gridParameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridParameters.EmbeddedNavigator.Name = ""
        Me.gridParameters.Location = New System.Drawing.Point(0, 0)
        Me.gridParameters.MainView = Me.gridViewParameters
        Me.gridParameters.Name = "gridParameters"
        Me.gridParameters.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repoValType, Me.repoValLookup, Me.repoValText})
        Me.gridParameters.Size = New System.Drawing.Size(523, 276)
        Me.gridParameters.TabIndex = 4
        Me.gridParameters.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewParameters})
        '
        'gridViewParameters
        '
        Me.gridViewParameters.GridControl = Me.gridParameters
        Me.gridViewParameters.Name = "gridViewParameters"
        Me.gridViewParameters.OptionsBehavior.Editable = False
        Me.gridViewParameters.OptionsCustomization.AllowColumnMoving = False
        Me.gridViewParameters.OptionsCustomization.AllowFilter = False
        Me.gridViewParameters.OptionsCustomization.AllowGroup = False
        Me.gridViewParameters.OptionsCustomization.AllowSort = False
        Me.gridViewParameters.OptionsView.ShowGroupPanel = False
        Me.gridViewParameters.OptionsView.ShowIndicator = False
        '
        'repoValType
        '
        Me.repoValType.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.repoValType.AutoHeight = False
        Me.repoValType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repoValType.Items.AddRange(New Object() {"Defined Value", "Field", "Running Total", "Formula", "Static Value"})
        Me.repoValType.Name = "repoValType"
        '
        'repoValLookup
        '
        Me.repoValLookup.AutoHeight = False
        Me.repoValLookup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repoValLookup.Name = "repoValLookup"
        '
        'repoValText
        '
        Me.repoValText.AutoHeight = False
        Me.repoValText.Name = "repoValText"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.gridStatic)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(523, 276)
        Me.XtraTabPage2.Text = "Static Values"
        '
        'gridStatic
        '
        Me.gridStatic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridStatic.EmbeddedNavigator.Name = ""
        Me.gridStatic.Location = New System.Drawing.Point(0, 0)
        Me.gridStatic.MainView = Me.gridviewStatic
        Me.gridStatic.Name = "gridStatic"
        Me.gridStatic.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemTextEdit1})
        Me.gridStatic.Size = New System.Drawing.Size(523, 276)
        Me.gridStatic.TabIndex = 5
        Me.gridStatic.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewStatic})
        '
        'gridviewStatic
        '
        Me.gridviewStatic.GridControl = Me.gridStatic
        Me.gridviewStatic.Name = "gridviewStatic"
        Me.gridviewStatic.OptionsBehavior.Editable = False
        Me.gridviewStatic.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewStatic.OptionsCustomization.AllowFilter = False
        Me.gridviewStatic.OptionsCustomization.AllowGroup = False
        Me.gridviewStatic.OptionsCustomization.AllowSort = False
        Me.gridviewStatic.OptionsView.ShowGroupPanel = False
        Me.gridviewStatic.OptionsView.ShowIndicator = False
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"Static", "Field", "Running Total", "Formula"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'frmReportsSub
        '
        Me.AcceptButton = Me.bttnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bttnCancel
        Me.ClientSize = New System.Drawing.Size(784, 354)
        Me.Controls.Add(Me.pnlReports)
        Me.Controls.Add(Me.pnlParam)
        Me.Controls.Add(Me.pnlOKCancel)
        Me.Name = "frmReportsSub"
        Me.Text = "Sub Report"
        CType(Me.pnlOKCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOKCancel.ResumeLayout(False)
        CType(Me.pnlReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReports.ResumeLayout(False)
        CType(Me.gridReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.pnlParam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlParam.ResumeLayout(False)
        CType(Me.tabControlSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControlSub.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.gridParameters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewParameters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoValType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoValLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoValText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.gridStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlOKCancel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlReports As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlParam As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gridReports As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridViewReports As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gridParameters As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridViewParameters As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents bttnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents repoValType As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents repoValLookup As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents repoValText As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents tabControlSub As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gridStatic As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewStatic As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

End Class
