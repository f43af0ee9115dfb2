<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoutes
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.GcRoutes = New DevExpress.XtraGrid.GridControl
        Me.GvRoutes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.BtnRemType = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.BtnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.BtnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.BtnAdd = New DevExpress.XtraEditors.SimpleButton
        Me.BtnAddType = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ComType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComGroups = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TxtCode = New DevExpress.XtraEditors.TextEdit
        Me.TxtCost = New DevExpress.XtraEditors.TextEdit
        Me.TxtRouteName = New DevExpress.XtraEditors.TextEdit
        Me.HiddenGroupDefault = New DevExpress.XtraEditors.ListBoxControl
        Me.HiddenGroupIDlist = New DevExpress.XtraEditors.ListBoxControl
        Me.hiddenGroupList = New DevExpress.XtraEditors.ListBoxControl
        Me.HiddenTypeIdList = New DevExpress.XtraEditors.ListBoxControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        CType(Me.GcRoutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GvRoutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ComType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComGroups.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRouteName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenGroupList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenTypeIdList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GcRoutes
        '
        Me.GcRoutes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GcRoutes.EmbeddedNavigator.Name = ""
        Me.GcRoutes.Location = New System.Drawing.Point(0, 0)
        Me.GcRoutes.MainView = Me.GvRoutes
        Me.GcRoutes.Name = "GcRoutes"
        Me.GcRoutes.Size = New System.Drawing.Size(820, 377)
        Me.GcRoutes.TabIndex = 0
        Me.GcRoutes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GvRoutes})
        '
        'GvRoutes
        '
        Me.GvRoutes.GridControl = Me.GcRoutes
        Me.GvRoutes.Name = "GvRoutes"
        Me.GvRoutes.OptionsBehavior.Editable = False
        Me.GvRoutes.OptionsCustomization.AllowColumnMoving = False
        Me.GvRoutes.OptionsCustomization.AllowColumnResizing = False
        Me.GvRoutes.OptionsCustomization.AllowFilter = False
        Me.GvRoutes.OptionsCustomization.AllowGroup = False
        Me.GvRoutes.OptionsCustomization.AllowSort = False
        Me.GvRoutes.OptionsMenu.EnableGroupPanelMenu = False
        Me.GvRoutes.OptionsView.ShowGroupPanel = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl1.Location = New System.Drawing.Point(0, 377)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(820, 144)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Route set up"
        '
        'BtnRemType
        '
        Me.BtnRemType.Location = New System.Drawing.Point(126, 78)
        Me.BtnRemType.Name = "BtnRemType"
        Me.BtnRemType.Size = New System.Drawing.Size(102, 27)
        Me.BtnRemType.TabIndex = 14
        Me.BtnRemType.Text = "Remove Type"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.BtnRemove)
        Me.PanelControl1.Controls.Add(Me.BtnEdit)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.BtnAdd)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.TxtRouteName)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.TxtCost)
        Me.PanelControl1.Controls.Add(Me.ComGroups)
        Me.PanelControl1.Controls.Add(Me.TxtCode)
        Me.PanelControl1.Location = New System.Drawing.Point(0, 20)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(378, 122)
        Me.PanelControl1.TabIndex = 13
        '
        'BtnRemove
        '
        Me.BtnRemove.Location = New System.Drawing.Point(241, 83)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(102, 26)
        Me.BtnRemove.TabIndex = 12
        Me.BtnRemove.Text = "Remove"
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(241, 51)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(102, 26)
        Me.BtnEdit.TabIndex = 11
        Me.BtnEdit.Text = "Edit"
        '
        'BtnAdd
        '
        Me.BtnAdd.Location = New System.Drawing.Point(241, 18)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(102, 27)
        Me.BtnAdd.TabIndex = 10
        Me.BtnAdd.Text = "Add"
        '
        'BtnAddType
        '
        Me.BtnAddType.Location = New System.Drawing.Point(18, 78)
        Me.BtnAddType.Name = "BtnAddType"
        Me.BtnAddType.Size = New System.Drawing.Size(102, 27)
        Me.BtnAddType.TabIndex = 13
        Me.BtnAddType.Text = "Attach Type"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(27, 42)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Work Type"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(13, 92)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl4.TabIndex = 8
        Me.LabelControl4.Text = "Machine Group"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(27, 68)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl3.TabIndex = 7
        Me.LabelControl3.Text = "Route Code"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(55, 42)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Cost"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(27, 16)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Route Name"
        '
        'ComType
        '
        Me.ComType.Location = New System.Drawing.Point(89, 39)
        Me.ComType.Name = "ComType"
        Me.ComType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComType.Size = New System.Drawing.Size(144, 20)
        Me.ComType.TabIndex = 4
        '
        'ComGroups
        '
        Me.ComGroups.Location = New System.Drawing.Point(90, 89)
        Me.ComGroups.Name = "ComGroups"
        Me.ComGroups.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComGroups.Size = New System.Drawing.Size(106, 20)
        Me.ComGroups.TabIndex = 3
        '
        'TxtCode
        '
        Me.TxtCode.Location = New System.Drawing.Point(90, 65)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(106, 20)
        Me.TxtCode.TabIndex = 2
        '
        'TxtCost
        '
        Me.TxtCost.Location = New System.Drawing.Point(90, 39)
        Me.TxtCost.Name = "TxtCost"
        Me.TxtCost.Size = New System.Drawing.Size(106, 20)
        Me.TxtCost.TabIndex = 1
        '
        'TxtRouteName
        '
        Me.TxtRouteName.Location = New System.Drawing.Point(90, 13)
        Me.TxtRouteName.Name = "TxtRouteName"
        Me.TxtRouteName.Size = New System.Drawing.Size(106, 20)
        Me.TxtRouteName.TabIndex = 0
        '
        'HiddenGroupDefault
        '
        Me.HiddenGroupDefault.Location = New System.Drawing.Point(261, 288)
        Me.HiddenGroupDefault.Name = "HiddenGroupDefault"
        Me.HiddenGroupDefault.Size = New System.Drawing.Size(82, 36)
        Me.HiddenGroupDefault.TabIndex = 482
        Me.HiddenGroupDefault.Visible = False
        '
        'HiddenGroupIDlist
        '
        Me.HiddenGroupIDlist.Location = New System.Drawing.Point(349, 288)
        Me.HiddenGroupIDlist.Name = "HiddenGroupIDlist"
        Me.HiddenGroupIDlist.Size = New System.Drawing.Size(100, 36)
        Me.HiddenGroupIDlist.TabIndex = 481
        Me.HiddenGroupIDlist.Visible = False
        '
        'hiddenGroupList
        '
        Me.hiddenGroupList.Location = New System.Drawing.Point(261, 196)
        Me.hiddenGroupList.Name = "hiddenGroupList"
        Me.hiddenGroupList.Size = New System.Drawing.Size(93, 86)
        Me.hiddenGroupList.TabIndex = 480
        Me.hiddenGroupList.Visible = False
        '
        'HiddenTypeIdList
        '
        Me.HiddenTypeIdList.Location = New System.Drawing.Point(360, 196)
        Me.HiddenTypeIdList.Name = "HiddenTypeIdList"
        Me.HiddenTypeIdList.Size = New System.Drawing.Size(100, 36)
        Me.HiddenTypeIdList.TabIndex = 483
        Me.HiddenTypeIdList.Visible = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.BtnRemType)
        Me.GroupControl2.Controls.Add(Me.BtnAddType)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.ComType)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupControl2.Location = New System.Drawing.Point(569, 20)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(249, 122)
        Me.GroupControl2.TabIndex = 15
        Me.GroupControl2.Text = "Work set up"
        '
        'frmRoutes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 521)
        Me.Controls.Add(Me.GcRoutes)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.HiddenGroupDefault)
        Me.Controls.Add(Me.HiddenGroupIDlist)
        Me.Controls.Add(Me.hiddenGroupList)
        Me.Controls.Add(Me.HiddenTypeIdList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRoutes"
        Me.Text = "frmRoutes"
        CType(Me.GcRoutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GvRoutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.ComType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComGroups.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRouteName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenGroupList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenTypeIdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GcRoutes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GvRoutes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TxtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtRouteName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComGroups As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BtnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HiddenGroupDefault As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents HiddenGroupIDlist As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents hiddenGroupList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents HiddenTypeIdList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BtnRemType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnAddType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
End Class
