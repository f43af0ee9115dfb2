<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportParam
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
        Me.bttnOK = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.gridParam = New DevExpress.XtraGrid.GridControl
        Me.gridviewParam = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.repoValue = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gridParam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewParam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bttnOK
        '
        Me.bttnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bttnOK.Location = New System.Drawing.Point(357, 12)
        Me.bttnOK.Name = "bttnOK"
        Me.bttnOK.Size = New System.Drawing.Size(75, 23)
        Me.bttnOK.TabIndex = 0
        Me.bttnOK.Text = "OK"
        '
        'bttnCancel
        '
        Me.bttnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bttnCancel.Location = New System.Drawing.Point(438, 12)
        Me.bttnCancel.Name = "bttnCancel"
        Me.bttnCancel.Size = New System.Drawing.Size(75, 23)
        Me.bttnCancel.TabIndex = 1
        Me.bttnCancel.Text = "Cancel"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.bttnCancel)
        Me.PanelControl1.Controls.Add(Me.bttnOK)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 343)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(519, 48)
        Me.PanelControl1.TabIndex = 2
        '
        'gridParam
        '
        Me.gridParam.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridParam.EmbeddedNavigator.Name = ""
        Me.gridParam.Location = New System.Drawing.Point(0, 0)
        Me.gridParam.MainView = Me.gridviewParam
        Me.gridParam.Name = "gridParam"
        Me.gridParam.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repoValue})
        Me.gridParam.Size = New System.Drawing.Size(519, 343)
        Me.gridParam.TabIndex = 3
        Me.gridParam.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewParam})
        '
        'gridviewParam
        '
        Me.gridviewParam.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewParam.GridControl = Me.gridParam
        Me.gridviewParam.Name = "gridviewParam"
        Me.gridviewParam.OptionsBehavior.Editable = False
        Me.gridviewParam.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewParam.OptionsCustomization.AllowFilter = False
        Me.gridviewParam.OptionsCustomization.AllowGroup = False
        Me.gridviewParam.OptionsCustomization.AllowSort = False
        Me.gridviewParam.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewParam.OptionsView.ShowGroupPanel = False
        Me.gridviewParam.OptionsView.ShowIndicator = False
        '
        'repoValue
        '
        Me.repoValue.AutoHeight = False
        Me.repoValue.DisplayFormat.FormatString = "n0"
        Me.repoValue.EditFormat.FormatString = "n0"
        Me.repoValue.Name = "repoValue"
        '
        'frmReportParam
        '
        Me.AcceptButton = Me.bttnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bttnCancel
        Me.ClientSize = New System.Drawing.Size(519, 391)
        Me.Controls.Add(Me.gridParam)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "frmReportParam"
        Me.Text = "Please Enter Report Parameters"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gridParam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewParam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bttnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gridParam As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridviewParam As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents repoValue As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
