<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSalesOrdLevels
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton
        Me.lblType = New DevExpress.XtraEditors.LabelControl
        Me.btnChange = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.gcLevels = New DevExpress.XtraGrid.GridControl
        Me.gvLevels = New DevExpress.XtraGrid.Views.Grid.GridView
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(7, 31)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(120, 24)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add New"
        '
        'lblType
        '
        Me.lblType.Appearance.Options.UseTextOptions = True
        Me.lblType.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblType.Location = New System.Drawing.Point(368, 7)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(120, 13)
        Me.lblType.TabIndex = 3
        Me.lblType.Text = "Order Level 1 - Category"
        '
        'btnChange
        '
        Me.btnChange.Location = New System.Drawing.Point(7, 55)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(120, 24)
        Me.btnChange.TabIndex = 2
        Me.btnChange.Text = "Change"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(368, 55)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(120, 24)
        Me.btnRemove.TabIndex = 4
        Me.btnRemove.Text = "Remove Selected"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(7, 5)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Properties.MaxLength = 50
        Me.txtName.Size = New System.Drawing.Size(120, 20)
        Me.txtName.TabIndex = 0
        '
        'gcLevels
        '
        '
        'gcLevels.EmbeddedNavigator
        '
        Me.gcLevels.EmbeddedNavigator.Name = ""
        Me.gcLevels.Location = New System.Drawing.Point(133, 7)
        Me.gcLevels.MainView = Me.gvLevels
        Me.gcLevels.Name = "gcLevels"
        Me.gcLevels.Size = New System.Drawing.Size(229, 71)
        Me.gcLevels.TabIndex = 5
        Me.gcLevels.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvLevels})
        '
        'gvLevels
        '
        Me.gvLevels.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvLevels.GridControl = Me.gcLevels
        Me.gvLevels.Name = "gvLevels"
        Me.gvLevels.OptionsBehavior.Editable = False
        Me.gvLevels.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvLevels.OptionsView.ShowColumnHeaders = False
        Me.gvLevels.OptionsView.ShowGroupPanel = False
        Me.gvLevels.OptionsView.ShowIndicator = False
        '
        'ucSalesOrdLevels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gcLevels)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblType)
        Me.Name = "ucSalesOrdLevels"
        Me.Size = New System.Drawing.Size(491, 86)
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvLevels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblType As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnChange As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents gcLevels As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLevels As DevExpress.XtraGrid.Views.Grid.GridView
End Class
