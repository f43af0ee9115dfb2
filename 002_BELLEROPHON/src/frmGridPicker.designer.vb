<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGridPicker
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
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.pRight = New DevExpress.XtraEditors.PanelControl
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton
        Me.btnCopy = New DevExpress.XtraEditors.SimpleButton
        Me.pLeft = New DevExpress.XtraEditors.PanelControl
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.GridPick = New DevExpress.XtraGrid.GridControl
        Me.GridViewPick = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.pRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pRight.SuspendLayout()
        CType(Me.pLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pLeft.SuspendLayout()
        CType(Me.GridPick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Appearance.Options.UseTextOptions = True
        Me.btnOK.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOK.Location = New System.Drawing.Point(12, 0)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 28)
        Me.btnOK.TabIndex = 41
        Me.btnOK.Text = "Ok"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.pRight)
        Me.PanelControl1.Controls.Add(Me.pLeft)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 236)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(484, 28)
        Me.PanelControl1.TabIndex = 42
        '
        'pRight
        '
        Me.pRight.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pRight.Controls.Add(Me.btnExport)
        Me.pRight.Controls.Add(Me.btnCopy)
        Me.pRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pRight.Location = New System.Drawing.Point(224, 0)
        Me.pRight.Name = "pRight"
        Me.pRight.Size = New System.Drawing.Size(260, 28)
        Me.pRight.TabIndex = 44
        '
        'btnExport
        '
        Me.btnExport.Appearance.Options.UseTextOptions = True
        Me.btnExport.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnExport.Location = New System.Drawing.Point(126, 0)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(120, 28)
        Me.btnExport.TabIndex = 43
        Me.btnExport.Text = "Export List to Excel..."
        '
        'btnCopy
        '
        Me.btnCopy.Appearance.Options.UseTextOptions = True
        Me.btnCopy.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCopy.Location = New System.Drawing.Point(0, 0)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(120, 28)
        Me.btnCopy.TabIndex = 42
        Me.btnCopy.Text = "Copy List to Clipboard"
        '
        'pLeft
        '
        Me.pLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pLeft.Controls.Add(Me.btnCancel)
        Me.pLeft.Controls.Add(Me.btnOK)
        Me.pLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pLeft.Location = New System.Drawing.Point(0, 0)
        Me.pLeft.Name = "pLeft"
        Me.pLeft.Size = New System.Drawing.Size(209, 28)
        Me.pLeft.TabIndex = 43
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.Options.UseTextOptions = True
        Me.btnCancel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCancel.Location = New System.Drawing.Point(113, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(95, 28)
        Me.btnCancel.TabIndex = 42
        Me.btnCancel.Text = "Cancel"
        '
        'GridPick
        '
        Me.GridPick.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPick.EmbeddedNavigator.Name = ""
        Me.GridPick.Location = New System.Drawing.Point(0, 0)
        Me.GridPick.MainView = Me.GridViewPick
        Me.GridPick.Name = "GridPick"
        Me.GridPick.Size = New System.Drawing.Size(484, 236)
        Me.GridPick.TabIndex = 43
        Me.GridPick.TabStop = False
        Me.GridPick.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPick})
        '
        'GridViewPick
        '
        Me.GridViewPick.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewPick.GridControl = Me.GridPick
        Me.GridViewPick.Name = "GridViewPick"
        Me.GridViewPick.OptionsBehavior.Editable = False
        Me.GridViewPick.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewPick.OptionsView.ColumnAutoWidth = False
        Me.GridViewPick.OptionsView.ShowGroupPanel = False
        Me.GridViewPick.OptionsView.ShowIndicator = False
        '
        'frmGridPicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 264)
        Me.Controls.Add(Me.GridPick)
        Me.Controls.Add(Me.PanelControl1)
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Name = "frmGridPicker"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select an Option From Below"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.pRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pRight.ResumeLayout(False)
        CType(Me.pLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pLeft.ResumeLayout(False)
        CType(Me.GridPick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPick, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridPick As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPick As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pRight As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopy As DevExpress.XtraEditors.SimpleButton
End Class
