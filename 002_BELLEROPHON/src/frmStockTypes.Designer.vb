<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockTypes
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
        Me.pTop = New System.Windows.Forms.Panel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridStockTypes = New DevExpress.XtraGrid.GridControl()
        Me.GridViewStockTypes = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnSetAsDef = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.gcStockTypes = New DevExpress.XtraEditors.GroupControl()
        Me.chkboxNonBOM = New DevExpress.XtraEditors.CheckEdit()
        Me.chkboxPicked = New DevExpress.XtraEditors.CheckEdit()
        Me.txtOldCode = New DevExpress.XtraEditors.TextEdit()
        Me.chkboxCollSet = New DevExpress.XtraEditors.CheckEdit()
        Me.chkboxBackFlush = New DevExpress.XtraEditors.CheckEdit()
        Me.chkboxIncInCap = New DevExpress.XtraEditors.CheckEdit()
        Me.chkboxPieces = New DevExpress.XtraEditors.CheckEdit()
        Me.chkboxSplit = New DevExpress.XtraEditors.CheckEdit()
        Me.lblStockTypeID = New DevExpress.XtraEditors.LabelControl()
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCode = New DevExpress.XtraEditors.TextEdit()
        Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDesc = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.seColMin = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.seColMax = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.seRangeMin = New DevExpress.XtraEditors.SpinEdit()
        Me.seRangeMax = New DevExpress.XtraEditors.SpinEdit()
        Me.pTop.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridStockTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewStockTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcStockTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcStockTypes.SuspendLayout()
        CType(Me.chkboxNonBOM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxPicked.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOldCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxCollSet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxBackFlush.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxIncInCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxPieces.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxSplit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seColMin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seColMax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seRangeMin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seRangeMax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.Controls.Add(Me.LabelControl1)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(952, 13)
        Me.pTop.TabIndex = 9
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.LookAndFeel.SkinName = "Money Twins"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(952, 13)
        Me.LabelControl1.TabIndex = 9
        Me.LabelControl1.Text = "Stock Types"
        Me.LabelControl1.UseMnemonic = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridStockTypes)
        Me.GroupControl1.Controls.Add(Me.btnSetAsDef)
        Me.GroupControl1.Controls.Add(Me.btnRemove)
        Me.GroupControl1.Controls.Add(Me.btnRefresh)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl1.Location = New System.Drawing.Point(0, 13)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(360, 591)
        Me.GroupControl1.TabIndex = 15
        Me.GroupControl1.Text = "Current Stock Types"
        '
        'GridStockTypes
        '
        Me.GridStockTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridStockTypes.EmbeddedNavigator.Name = ""
        Me.GridStockTypes.Location = New System.Drawing.Point(2, 20)
        Me.GridStockTypes.MainView = Me.GridViewStockTypes
        Me.GridStockTypes.Name = "GridStockTypes"
        Me.GridStockTypes.Size = New System.Drawing.Size(356, 485)
        Me.GridStockTypes.TabIndex = 8
        Me.GridStockTypes.TabStop = False
        Me.GridStockTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewStockTypes})
        '
        'GridViewStockTypes
        '
        Me.GridViewStockTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus
        Me.GridViewStockTypes.GridControl = Me.GridStockTypes
        Me.GridViewStockTypes.Name = "GridViewStockTypes"
        Me.GridViewStockTypes.OptionsBehavior.Editable = False
        Me.GridViewStockTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewStockTypes.OptionsView.ColumnAutoWidth = False
        Me.GridViewStockTypes.OptionsView.ShowGroupPanel = False
        Me.GridViewStockTypes.OptionsView.ShowIndicator = False
        '
        'btnSetAsDef
        '
        Me.btnSetAsDef.Appearance.Options.UseTextOptions = True
        Me.btnSetAsDef.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSetAsDef.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSetAsDef.ImageIndex = 7
        Me.btnSetAsDef.Location = New System.Drawing.Point(2, 505)
        Me.btnSetAsDef.Name = "btnSetAsDef"
        Me.btnSetAsDef.Size = New System.Drawing.Size(356, 28)
        Me.btnSetAsDef.TabIndex = 25
        Me.btnSetAsDef.TabStop = False
        Me.btnSetAsDef.Text = "Set Selected as the Default Type"
        '
        'btnRemove
        '
        Me.btnRemove.Appearance.Options.UseTextOptions = True
        Me.btnRemove.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRemove.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemove.ImageIndex = 7
        Me.btnRemove.Location = New System.Drawing.Point(2, 533)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(356, 28)
        Me.btnRemove.TabIndex = 24
        Me.btnRemove.TabStop = False
        Me.btnRemove.Text = "Remove Selected Stock Type"
        '
        'btnRefresh
        '
        Me.btnRefresh.Appearance.Options.UseTextOptions = True
        Me.btnRefresh.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.ImageIndex = 7
        Me.btnRefresh.Location = New System.Drawing.Point(2, 561)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(356, 28)
        Me.btnRefresh.TabIndex = 16
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        '
        'gcStockTypes
        '
        Me.gcStockTypes.Controls.Add(Me.seRangeMax)
        Me.gcStockTypes.Controls.Add(Me.seRangeMin)
        Me.gcStockTypes.Controls.Add(Me.LabelControl7)
        Me.gcStockTypes.Controls.Add(Me.seColMax)
        Me.gcStockTypes.Controls.Add(Me.LabelControl6)
        Me.gcStockTypes.Controls.Add(Me.seColMin)
        Me.gcStockTypes.Controls.Add(Me.LabelControl4)
        Me.gcStockTypes.Controls.Add(Me.LabelControl3)
        Me.gcStockTypes.Controls.Add(Me.chkboxNonBOM)
        Me.gcStockTypes.Controls.Add(Me.chkboxPicked)
        Me.gcStockTypes.Controls.Add(Me.txtOldCode)
        Me.gcStockTypes.Controls.Add(Me.chkboxCollSet)
        Me.gcStockTypes.Controls.Add(Me.chkboxBackFlush)
        Me.gcStockTypes.Controls.Add(Me.chkboxIncInCap)
        Me.gcStockTypes.Controls.Add(Me.chkboxPieces)
        Me.gcStockTypes.Controls.Add(Me.chkboxSplit)
        Me.gcStockTypes.Controls.Add(Me.lblStockTypeID)
        Me.gcStockTypes.Controls.Add(Me.btnClear)
        Me.gcStockTypes.Controls.Add(Me.btnUpdate)
        Me.gcStockTypes.Controls.Add(Me.LabelControl2)
        Me.gcStockTypes.Controls.Add(Me.txtCode)
        Me.gcStockTypes.Controls.Add(Me.btnAddNew)
        Me.gcStockTypes.Controls.Add(Me.LabelControl5)
        Me.gcStockTypes.Controls.Add(Me.txtDesc)
        Me.gcStockTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcStockTypes.Location = New System.Drawing.Point(360, 13)
        Me.gcStockTypes.Name = "gcStockTypes"
        Me.gcStockTypes.Size = New System.Drawing.Size(592, 591)
        Me.gcStockTypes.TabIndex = 25
        Me.gcStockTypes.Text = "Stock Type Details"
        '
        'chkboxNonBOM
        '
        Me.chkboxNonBOM.EditValue = True
        Me.chkboxNonBOM.Location = New System.Drawing.Point(77, 213)
        Me.chkboxNonBOM.Name = "chkboxNonBOM"
        Me.chkboxNonBOM.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxNonBOM.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxNonBOM.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxNonBOM.Properties.AutoHeight = False
        Me.chkboxNonBOM.Properties.Caption = "Define as a Type which adds other 'Non BOM' Items to an order to be Picked"
        Me.chkboxNonBOM.Size = New System.Drawing.Size(248, 36)
        Me.chkboxNonBOM.TabIndex = 29
        '
        'chkboxPicked
        '
        Me.chkboxPicked.EditValue = True
        Me.chkboxPicked.Location = New System.Drawing.Point(77, 194)
        Me.chkboxPicked.Name = "chkboxPicked"
        Me.chkboxPicked.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxPicked.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxPicked.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxPicked.Properties.AutoHeight = False
        Me.chkboxPicked.Properties.Caption = "Define as a Stocked Item which is 'Picked' Type"
        Me.chkboxPicked.Size = New System.Drawing.Size(320, 24)
        Me.chkboxPicked.TabIndex = 28
        '
        'txtOldCode
        '
        Me.txtOldCode.EditValue = ""
        Me.txtOldCode.Location = New System.Drawing.Point(136, 24)
        Me.txtOldCode.Name = "txtOldCode"
        Me.txtOldCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtOldCode.Properties.Appearance.Options.UseBackColor = True
        Me.txtOldCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOldCode.Properties.MaxLength = 15
        Me.txtOldCode.Size = New System.Drawing.Size(40, 20)
        Me.txtOldCode.TabIndex = 27
        Me.txtOldCode.Visible = False
        '
        'chkboxCollSet
        '
        Me.chkboxCollSet.EditValue = True
        Me.chkboxCollSet.Location = New System.Drawing.Point(77, 170)
        Me.chkboxCollSet.Name = "chkboxCollSet"
        Me.chkboxCollSet.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxCollSet.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxCollSet.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxCollSet.Properties.AutoHeight = False
        Me.chkboxCollSet.Properties.Caption = "Define as 'Collection' Set Type"
        Me.chkboxCollSet.Size = New System.Drawing.Size(320, 24)
        Me.chkboxCollSet.TabIndex = 6
        '
        'chkboxBackFlush
        '
        Me.chkboxBackFlush.EditValue = True
        Me.chkboxBackFlush.Location = New System.Drawing.Point(77, 146)
        Me.chkboxBackFlush.Name = "chkboxBackFlush"
        Me.chkboxBackFlush.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxBackFlush.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxBackFlush.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxBackFlush.Properties.AutoHeight = False
        Me.chkboxBackFlush.Properties.Caption = "Define as 'Non Stocked' Type (Include in Backflush Routine)"
        Me.chkboxBackFlush.Size = New System.Drawing.Size(311, 24)
        Me.chkboxBackFlush.TabIndex = 5
        '
        'chkboxIncInCap
        '
        Me.chkboxIncInCap.EditValue = True
        Me.chkboxIncInCap.Location = New System.Drawing.Point(77, 122)
        Me.chkboxIncInCap.Name = "chkboxIncInCap"
        Me.chkboxIncInCap.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxIncInCap.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxIncInCap.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxIncInCap.Properties.AutoHeight = False
        Me.chkboxIncInCap.Properties.Caption = "Define as Include in 'Capacity' Type"
        Me.chkboxIncInCap.Size = New System.Drawing.Size(320, 24)
        Me.chkboxIncInCap.TabIndex = 4
        '
        'chkboxPieces
        '
        Me.chkboxPieces.EditValue = True
        Me.chkboxPieces.Location = New System.Drawing.Point(77, 98)
        Me.chkboxPieces.Name = "chkboxPieces"
        Me.chkboxPieces.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxPieces.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxPieces.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxPieces.Properties.AutoHeight = False
        Me.chkboxPieces.Properties.Caption = "Define as 'Cut Pieces' Type"
        Me.chkboxPieces.Size = New System.Drawing.Size(320, 24)
        Me.chkboxPieces.TabIndex = 3
        '
        'chkboxSplit
        '
        Me.chkboxSplit.EditValue = True
        Me.chkboxSplit.Location = New System.Drawing.Point(77, 74)
        Me.chkboxSplit.Name = "chkboxSplit"
        Me.chkboxSplit.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxSplit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.chkboxSplit.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxSplit.Properties.AutoHeight = False
        Me.chkboxSplit.Properties.Caption = "Define as 'Split' Sales Order Qty Type"
        Me.chkboxSplit.Size = New System.Drawing.Size(320, 24)
        Me.chkboxSplit.TabIndex = 2
        '
        'lblStockTypeID
        '
        Me.lblStockTypeID.Appearance.Options.UseTextOptions = True
        Me.lblStockTypeID.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblStockTypeID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblStockTypeID.Location = New System.Drawing.Point(226, 24)
        Me.lblStockTypeID.Name = "lblStockTypeID"
        Me.lblStockTypeID.Size = New System.Drawing.Size(88, 24)
        Me.lblStockTypeID.TabIndex = 26
        Me.lblStockTypeID.Text = "0"
        Me.lblStockTypeID.Visible = False
        '
        'btnClear
        '
        Me.btnClear.Appearance.Options.UseTextOptions = True
        Me.btnClear.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClear.ImageIndex = 7
        Me.btnClear.Location = New System.Drawing.Point(302, 357)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(104, 28)
        Me.btnClear.TabIndex = 9
        Me.btnClear.Text = "Clear Details"
        '
        'btnUpdate
        '
        Me.btnUpdate.Appearance.Options.UseTextOptions = True
        Me.btnUpdate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdate.ImageIndex = 7
        Me.btnUpdate.Location = New System.Drawing.Point(190, 357)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(104, 28)
        Me.btnUpdate.TabIndex = 8
        Me.btnUpdate.Text = "Update"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(0, 24)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(72, 24)
        Me.LabelControl2.TabIndex = 18
        Me.LabelControl2.Text = "Type Code"
        '
        'txtCode
        '
        Me.txtCode.EditValue = ""
        Me.txtCode.Location = New System.Drawing.Point(80, 24)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCode.Properties.Appearance.Options.UseBackColor = True
        Me.txtCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCode.Properties.MaxLength = 15
        Me.txtCode.Size = New System.Drawing.Size(40, 20)
        Me.txtCode.TabIndex = 0
        '
        'btnAddNew
        '
        Me.btnAddNew.Appearance.Options.UseTextOptions = True
        Me.btnAddNew.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddNew.ImageIndex = 7
        Me.btnAddNew.Location = New System.Drawing.Point(78, 357)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(104, 28)
        Me.btnAddNew.TabIndex = 7
        Me.btnAddNew.Text = "Add New"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(0, 48)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(72, 24)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Desc"
        '
        'txtDesc
        '
        Me.txtDesc.Location = New System.Drawing.Point(80, 48)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDesc.Properties.Appearance.Options.UseBackColor = True
        Me.txtDesc.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesc.Properties.MaxLength = 30
        Me.txtDesc.Size = New System.Drawing.Size(192, 20)
        Me.txtDesc.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(79, 276)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(134, 24)
        Me.LabelControl3.TabIndex = 30
        Me.LabelControl3.Text = "Default Colour MIN Level"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(79, 329)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(133, 24)
        Me.LabelControl4.TabIndex = 31
        Me.LabelControl4.Text = "Default Range MIN Level"
        '
        'seColMin
        '
        Me.seColMin.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seColMin.Location = New System.Drawing.Point(209, 278)
        Me.seColMin.Name = "seColMin"
        Me.seColMin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seColMin.Size = New System.Drawing.Size(49, 20)
        Me.seColMin.TabIndex = 32
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(79, 253)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(134, 24)
        Me.LabelControl6.TabIndex = 33
        Me.LabelControl6.Text = "Default Colour MAX Level"
        '
        'seColMax
        '
        Me.seColMax.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seColMax.Location = New System.Drawing.Point(209, 255)
        Me.seColMax.Name = "seColMax"
        Me.seColMax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seColMax.Size = New System.Drawing.Size(49, 20)
        Me.seColMax.TabIndex = 34
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(80, 304)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(133, 24)
        Me.LabelControl7.TabIndex = 35
        Me.LabelControl7.Text = "Default Range MAX Level"
        '
        'seRangeMin
        '
        Me.seRangeMin.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seRangeMin.Location = New System.Drawing.Point(209, 331)
        Me.seRangeMin.Name = "seRangeMin"
        Me.seRangeMin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seRangeMin.Size = New System.Drawing.Size(49, 20)
        Me.seRangeMin.TabIndex = 36
        '
        'seRangeMax
        '
        Me.seRangeMax.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seRangeMax.Location = New System.Drawing.Point(209, 308)
        Me.seRangeMax.Name = "seRangeMax"
        Me.seRangeMax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seRangeMax.Size = New System.Drawing.Size(49, 20)
        Me.seRangeMax.TabIndex = 37
        '
        'frmStockTypes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 604)
        Me.ControlBox = False
        Me.Controls.Add(Me.gcStockTypes)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmStockTypes"
        Me.ShowInTaskbar = False
        Me.pTop.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridStockTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewStockTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcStockTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcStockTypes.ResumeLayout(False)
        CType(Me.chkboxNonBOM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxPicked.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOldCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxCollSet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxBackFlush.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxIncInCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxPieces.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxSplit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seColMin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seColMax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seRangeMin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seRangeMax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridStockTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewStockTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcStockTypes As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblStockTypeID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkboxIncInCap As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxPieces As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxSplit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxBackFlush As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxCollSet As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtOldCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkboxPicked As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnSetAsDef As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxNonBOM As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents seColMin As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seRangeMax As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seRangeMin As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seColMax As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
End Class
