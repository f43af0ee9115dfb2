<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportDialog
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
        Me.gridReports = New DevExpress.XtraGrid.GridControl
        Me.gridViewReports = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.bttnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.bttnAction = New DevExpress.XtraEditors.SimpleButton
        Me.txtReport = New DevExpress.XtraEditors.TextEdit
        CType(Me.gridReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewReports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridReports.EmbeddedNavigator
        '
        Me.gridReports.EmbeddedNavigator.Name = ""
        Me.gridReports.Location = New System.Drawing.Point(12, 12)
        Me.gridReports.MainView = Me.gridViewReports
        Me.gridReports.Name = "gridReports"
        Me.gridReports.Size = New System.Drawing.Size(419, 240)
        Me.gridReports.TabIndex = 0
        Me.gridReports.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewReports})
        '
        'gridViewReports
        '
        Me.gridViewReports.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridViewReports.GridControl = Me.gridReports
        Me.gridViewReports.Name = "gridViewReports"
        Me.gridViewReports.OptionsBehavior.Editable = False
        Me.gridViewReports.OptionsCustomization.AllowColumnMoving = False
        Me.gridViewReports.OptionsCustomization.AllowFilter = False
        Me.gridViewReports.OptionsCustomization.AllowGroup = False
        Me.gridViewReports.OptionsCustomization.AllowSort = False
        Me.gridViewReports.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gridViewReports.OptionsFilter.AllowFilterEditor = False
        Me.gridViewReports.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridViewReports.OptionsView.ShowGroupPanel = False
        Me.gridViewReports.OptionsView.ShowIndicator = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(12, 260)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(19, 14)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "File"
        '
        'bttnCancel
        '
        Me.bttnCancel.Location = New System.Drawing.Point(344, 258)
        Me.bttnCancel.Name = "bttnCancel"
        Me.bttnCancel.Size = New System.Drawing.Size(83, 32)
        Me.bttnCancel.TabIndex = 3
        Me.bttnCancel.Text = "Cancel"
        '
        'bttnAction
        '
        Me.bttnAction.Location = New System.Drawing.Point(255, 258)
        Me.bttnAction.Name = "bttnAction"
        Me.bttnAction.Size = New System.Drawing.Size(83, 32)
        Me.bttnAction.TabIndex = 4
        Me.bttnAction.Text = "Open"
        '
        'txtReport
        '
        Me.txtReport.Location = New System.Drawing.Point(37, 258)
        Me.txtReport.Name = "txtReport"
        Me.txtReport.Size = New System.Drawing.Size(212, 20)
        Me.txtReport.TabIndex = 5
        '
        'frmReportDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 307)
        Me.Controls.Add(Me.txtReport)
        Me.Controls.Add(Me.bttnAction)
        Me.Controls.Add(Me.bttnCancel)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.gridReports)
        Me.Name = "frmReportDialog"
        Me.Text = "Open Report"
        CType(Me.gridReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewReports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridReports As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridViewReports As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bttnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bttnAction As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtReport As DevExpress.XtraEditors.TextEdit
End Class
