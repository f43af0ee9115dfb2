<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRouteMaintenance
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
        Me.BtnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.BtnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.BtnAdd = New DevExpress.XtraEditors.SimpleButton
        Me.GcRouteTypes = New DevExpress.XtraGrid.GridControl
        Me.GvRouteTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.HiddenGroupDefault = New DevExpress.XtraEditors.ListBoxControl
        Me.HiddenGroupIDlist = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.BtnClear2 = New DevExpress.XtraEditors.SimpleButton
        Me.chShowWork = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ColorEdit1 = New DevExpress.XtraEditors.ColorEdit
        Me.ChkZ = New DevExpress.XtraEditors.CheckEdit
        Me.ChkY = New DevExpress.XtraEditors.CheckEdit
        Me.ChkX = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtroutename = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.ComGroups = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TxtSize = New DevExpress.XtraEditors.TextEdit
        Me.hiddenGroupList = New DevExpress.XtraEditors.ListBoxControl
        Me.spCMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.gcSubTypes = New DevExpress.XtraGrid.GridControl
        Me.gViewSubTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtInfo = New DevExpress.XtraEditors.TextEdit
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.btnEditSub = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelSub = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddSub = New DevExpress.XtraEditors.SimpleButton
        Me.chSubDefault = New DevExpress.XtraEditors.CheckEdit
        Me.txtSubDesc = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtSubCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        CType(Me.GcRouteTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GvRouteTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chShowWork.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtroutename.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComGroups.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenGroupList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spCMain.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gcSubTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gViewSubTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInfo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chSubDefault.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnRemove
        '
        Me.BtnRemove.Location = New System.Drawing.Point(13, 39)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(124, 26)
        Me.BtnRemove.TabIndex = 12
        Me.BtnRemove.Text = "Remove"
        '
        'BtnEdit
        '
        Me.BtnEdit.Enabled = False
        Me.BtnEdit.Location = New System.Drawing.Point(13, 65)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(124, 26)
        Me.BtnEdit.TabIndex = 11
        Me.BtnEdit.Text = "Update"
        '
        'BtnAdd
        '
        Me.BtnAdd.Location = New System.Drawing.Point(13, 12)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(124, 27)
        Me.BtnAdd.TabIndex = 10
        Me.BtnAdd.Text = "Add"
        '
        'GcRouteTypes
        '
        Me.GcRouteTypes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'GcRouteTypes.EmbeddedNavigator
        '
        Me.GcRouteTypes.EmbeddedNavigator.Name = ""
        Me.GcRouteTypes.Location = New System.Drawing.Point(0, 0)
        Me.GcRouteTypes.MainView = Me.GvRouteTypes
        Me.GcRouteTypes.Name = "GcRouteTypes"
        Me.GcRouteTypes.Size = New System.Drawing.Size(704, 174)
        Me.GcRouteTypes.TabIndex = 483
        Me.GcRouteTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GvRouteTypes})
        '
        'GvRouteTypes
        '
        Me.GvRouteTypes.GridControl = Me.GcRouteTypes
        Me.GvRouteTypes.Name = "GvRouteTypes"
        Me.GvRouteTypes.OptionsBehavior.Editable = False
        Me.GvRouteTypes.OptionsCustomization.AllowColumnMoving = False
        Me.GvRouteTypes.OptionsCustomization.AllowColumnResizing = False
        Me.GvRouteTypes.OptionsCustomization.AllowFilter = False
        Me.GvRouteTypes.OptionsCustomization.AllowGroup = False
        Me.GvRouteTypes.OptionsCustomization.AllowRowSizing = True
        Me.GvRouteTypes.OptionsMenu.EnableGroupPanelMenu = False
        Me.GvRouteTypes.OptionsView.ShowGroupPanel = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(19, 44)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Dimension"
        '
        'HiddenGroupDefault
        '
        Me.HiddenGroupDefault.Location = New System.Drawing.Point(198, 114)
        Me.HiddenGroupDefault.Name = "HiddenGroupDefault"
        Me.HiddenGroupDefault.Size = New System.Drawing.Size(60, 36)
        Me.HiddenGroupDefault.TabIndex = 487
        Me.HiddenGroupDefault.Visible = False
        '
        'HiddenGroupIDlist
        '
        Me.HiddenGroupIDlist.Location = New System.Drawing.Point(280, 114)
        Me.HiddenGroupIDlist.Name = "HiddenGroupIDlist"
        Me.HiddenGroupIDlist.Size = New System.Drawing.Size(60, 36)
        Me.HiddenGroupIDlist.TabIndex = 486
        Me.HiddenGroupIDlist.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(19, 72)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl4.TabIndex = 8
        Me.LabelControl4.Text = "Machine Group"
        '
        'GroupControl1
        '
        Me.GroupControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GroupControl1.Controls.Add(Me.GcRouteTypes)
        Me.GroupControl1.Controls.Add(Me.PanelControl2)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(866, 174)
        Me.GroupControl1.TabIndex = 484
        Me.GroupControl1.Text = "Route Type set up"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.BtnClear2)
        Me.PanelControl2.Controls.Add(Me.BtnEdit)
        Me.PanelControl2.Controls.Add(Me.BtnRemove)
        Me.PanelControl2.Controls.Add(Me.BtnAdd)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl2.Location = New System.Drawing.Point(704, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(162, 174)
        Me.PanelControl2.TabIndex = 501
        '
        'BtnClear2
        '
        Me.BtnClear2.Location = New System.Drawing.Point(13, 92)
        Me.BtnClear2.Name = "BtnClear2"
        Me.BtnClear2.Size = New System.Drawing.Size(124, 26)
        Me.BtnClear2.TabIndex = 503
        Me.BtnClear2.Text = "Clear"
        '
        'chShowWork
        '
        Me.chShowWork.Location = New System.Drawing.Point(96, 133)
        Me.chShowWork.Name = "chShowWork"
        Me.chShowWork.Properties.Caption = "Show Route on Stock Structure"
        Me.chShowWork.Size = New System.Drawing.Size(175, 19)
        Me.chShowWork.TabIndex = 490
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(19, 108)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl1.TabIndex = 489
        Me.LabelControl1.Text = "Colour"
        '
        'ColorEdit1
        '
        Me.ColorEdit1.EditValue = System.Drawing.Color.Empty
        Me.ColorEdit1.Location = New System.Drawing.Point(98, 107)
        Me.ColorEdit1.Name = "ColorEdit1"
        Me.ColorEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit1.Size = New System.Drawing.Size(165, 20)
        Me.ColorEdit1.TabIndex = 488
        '
        'ChkZ
        '
        Me.ChkZ.Location = New System.Drawing.Point(170, 44)
        Me.ChkZ.Name = "ChkZ"
        Me.ChkZ.Properties.Caption = "Z"
        Me.ChkZ.Size = New System.Drawing.Size(30, 19)
        Me.ChkZ.TabIndex = 19
        '
        'ChkY
        '
        Me.ChkY.Location = New System.Drawing.Point(134, 43)
        Me.ChkY.Name = "ChkY"
        Me.ChkY.Properties.Caption = "Y"
        Me.ChkY.Size = New System.Drawing.Size(30, 19)
        Me.ChkY.TabIndex = 18
        '
        'ChkX
        '
        Me.ChkX.Location = New System.Drawing.Point(96, 44)
        Me.ChkX.Name = "ChkX"
        Me.ChkX.Properties.Caption = "X"
        Me.ChkX.Size = New System.Drawing.Size(30, 19)
        Me.ChkX.TabIndex = 17
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(24, 17)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl6.TabIndex = 16
        Me.LabelControl6.Text = "Name"
        '
        'txtroutename
        '
        Me.txtroutename.Location = New System.Drawing.Point(98, 12)
        Me.txtroutename.Name = "txtroutename"
        Me.txtroutename.Size = New System.Drawing.Size(165, 20)
        Me.txtroutename.TabIndex = 14
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(295, 25)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Size (mm)"
        Me.LabelControl2.Visible = False
        '
        'ComGroups
        '
        Me.ComGroups.Location = New System.Drawing.Point(98, 71)
        Me.ComGroups.Name = "ComGroups"
        Me.ComGroups.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComGroups.Size = New System.Drawing.Size(165, 20)
        Me.ComGroups.TabIndex = 3
        '
        'TxtSize
        '
        Me.TxtSize.Location = New System.Drawing.Point(355, 43)
        Me.TxtSize.Name = "TxtSize"
        Me.TxtSize.Size = New System.Drawing.Size(100, 20)
        Me.TxtSize.TabIndex = 1
        Me.TxtSize.Visible = False
        '
        'hiddenGroupList
        '
        Me.hiddenGroupList.Location = New System.Drawing.Point(99, 114)
        Me.hiddenGroupList.Name = "hiddenGroupList"
        Me.hiddenGroupList.Size = New System.Drawing.Size(93, 86)
        Me.hiddenGroupList.TabIndex = 485
        Me.hiddenGroupList.Visible = False
        '
        'spCMain
        '
        Me.spCMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spCMain.Horizontal = False
        Me.spCMain.Location = New System.Drawing.Point(0, 0)
        Me.spCMain.Name = "spCMain"
        '
        'spCMain.Panel1
        '
        Me.spCMain.Panel1.Controls.Add(Me.SplitContainerControl1)
        Me.spCMain.Panel1.Text = "Panel1"
        '
        'spCMain.Panel2
        '
        Me.spCMain.Panel2.Controls.Add(Me.btnClear)
        Me.spCMain.Panel2.Controls.Add(Me.TextEdit1)
        Me.spCMain.Panel2.Controls.Add(Me.btnEditSub)
        Me.spCMain.Panel2.Controls.Add(Me.btnDelSub)
        Me.spCMain.Panel2.Controls.Add(Me.btnAddSub)
        Me.spCMain.Panel2.Controls.Add(Me.chSubDefault)
        Me.spCMain.Panel2.Controls.Add(Me.txtSubDesc)
        Me.spCMain.Panel2.Controls.Add(Me.LabelControl8)
        Me.spCMain.Panel2.Controls.Add(Me.txtSubCode)
        Me.spCMain.Panel2.Controls.Add(Me.LabelControl7)
        Me.spCMain.Panel2.Text = "Panel2"
        Me.spCMain.Size = New System.Drawing.Size(870, 532)
        Me.spCMain.SplitterPosition = 370
        Me.spCMain.TabIndex = 488
        Me.spCMain.Text = "SplitContainerControl1"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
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
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.HiddenGroupIDlist)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.hiddenGroupList)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.HiddenGroupDefault)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(866, 366)
        Me.SplitContainerControl1.SplitterPosition = 174
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.gcSubTypes)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.txtInfo)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(866, 186)
        Me.SplitContainerControl3.SplitterPosition = 356
        Me.SplitContainerControl3.TabIndex = 492
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.chShowWork)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.ColorEdit1)
        Me.PanelControl1.Controls.Add(Me.ChkZ)
        Me.PanelControl1.Controls.Add(Me.ChkY)
        Me.PanelControl1.Controls.Add(Me.ChkX)
        Me.PanelControl1.Controls.Add(Me.txtroutename)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.ComGroups)
        Me.PanelControl1.Controls.Add(Me.TxtSize)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(356, 186)
        Me.PanelControl1.TabIndex = 491
        '
        'gcSubTypes
        '
        Me.gcSubTypes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcSubTypes.EmbeddedNavigator
        '
        Me.gcSubTypes.EmbeddedNavigator.Name = ""
        Me.gcSubTypes.Location = New System.Drawing.Point(0, 20)
        Me.gcSubTypes.MainView = Me.gViewSubTypes
        Me.gcSubTypes.Name = "gcSubTypes"
        Me.gcSubTypes.Size = New System.Drawing.Size(504, 166)
        Me.gcSubTypes.TabIndex = 0
        Me.gcSubTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gViewSubTypes})
        '
        'gViewSubTypes
        '
        Me.gViewSubTypes.GridControl = Me.gcSubTypes
        Me.gViewSubTypes.Name = "gViewSubTypes"
        Me.gViewSubTypes.OptionsBehavior.Editable = False
        Me.gViewSubTypes.OptionsView.ShowGroupPanel = False
        '
        'txtInfo
        '
        Me.txtInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtInfo.Location = New System.Drawing.Point(0, 0)
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtInfo.Properties.Appearance.Options.UseFont = True
        Me.txtInfo.Properties.ReadOnly = True
        Me.txtInfo.Size = New System.Drawing.Size(504, 20)
        Me.txtInfo.TabIndex = 0
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(362, 105)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(124, 26)
        Me.btnClear.TabIndex = 502
        Me.btnClear.Text = "Clear"
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "Add New Sub Type"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(866, 20)
        Me.TextEdit1.TabIndex = 501
        '
        'btnEditSub
        '
        Me.btnEditSub.Enabled = False
        Me.btnEditSub.Location = New System.Drawing.Point(362, 79)
        Me.btnEditSub.Name = "btnEditSub"
        Me.btnEditSub.Size = New System.Drawing.Size(124, 26)
        Me.btnEditSub.TabIndex = 499
        Me.btnEditSub.Text = "Update"
        '
        'btnDelSub
        '
        Me.btnDelSub.Location = New System.Drawing.Point(362, 53)
        Me.btnDelSub.Name = "btnDelSub"
        Me.btnDelSub.Size = New System.Drawing.Size(124, 26)
        Me.btnDelSub.TabIndex = 500
        Me.btnDelSub.Text = "Remove"
        '
        'btnAddSub
        '
        Me.btnAddSub.Location = New System.Drawing.Point(362, 26)
        Me.btnAddSub.Name = "btnAddSub"
        Me.btnAddSub.Size = New System.Drawing.Size(124, 27)
        Me.btnAddSub.TabIndex = 498
        Me.btnAddSub.Text = "Add"
        '
        'chSubDefault
        '
        Me.chSubDefault.Location = New System.Drawing.Point(295, 26)
        Me.chSubDefault.Name = "chSubDefault"
        Me.chSubDefault.Properties.Caption = "Default"
        Me.chSubDefault.Size = New System.Drawing.Size(75, 19)
        Me.chSubDefault.TabIndex = 497
        '
        'txtSubDesc
        '
        Me.txtSubDesc.Location = New System.Drawing.Point(99, 50)
        Me.txtSubDesc.Name = "txtSubDesc"
        Me.txtSubDesc.Size = New System.Drawing.Size(165, 92)
        Me.txtSubDesc.TabIndex = 496
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(20, 29)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl8.TabIndex = 495
        Me.LabelControl8.Text = "Code"
        '
        'txtSubCode
        '
        Me.txtSubCode.Location = New System.Drawing.Point(99, 26)
        Me.txtSubCode.Name = "txtSubCode"
        Me.txtSubCode.Size = New System.Drawing.Size(165, 20)
        Me.txtSubCode.TabIndex = 494
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(19, 52)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl7.TabIndex = 493
        Me.LabelControl7.Text = "Description"
        '
        'frmRouteMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 532)
        Me.Controls.Add(Me.spCMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRouteMaintenance"
        Me.Text = "frmRouteMaintenance"
        CType(Me.GcRouteTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GvRouteTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenGroupIDlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.chShowWork.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtroutename.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComGroups.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hiddenGroupList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spCMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spCMain.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.gcSubTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gViewSubTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInfo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chSubDefault.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GcRouteTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GvRouteTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents HiddenGroupDefault As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents HiddenGroupIDlist As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComGroups As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TxtSize As DevExpress.XtraEditors.TextEdit
    Friend WithEvents hiddenGroupList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtroutename As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ChkZ As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChkY As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChkX As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ColorEdit1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chShowWork As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents spCMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gcSubTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gViewSubTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtInfo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubDesc As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnEditSub As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelSub As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddSub As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chSubDefault As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnClear2 As DevExpress.XtraEditors.SimpleButton

End Class
