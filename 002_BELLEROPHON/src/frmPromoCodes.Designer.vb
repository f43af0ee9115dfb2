<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPromoCodes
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
        Me.pTop = New System.Windows.Forms.Panel
        Me.lblFormText = New DevExpress.XtraEditors.LabelControl
        Me.gcCodeDetails = New DevExpress.XtraEditors.GroupControl
        Me.chkboxEnabled = New DevExpress.XtraEditors.CheckEdit
        Me.deEnd = New DevExpress.XtraEditors.DateEdit
        Me.pProdCodes = New DevExpress.XtraEditors.PanelControl
        Me.btnRemoveCode = New DevExpress.XtraEditors.SimpleButton
        Me.GridProdCodes = New DevExpress.XtraGrid.GridControl
        Me.GridViewProdCodes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtProdCode = New DevExpress.XtraEditors.TextEdit
        Me.pProdTypes = New DevExpress.XtraEditors.PanelControl
        Me.btnUnTickAll = New DevExpress.XtraEditors.SimpleButton
        Me.btnTickAll = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.cboxSupplier = New DevExpress.XtraEditors.ComboBoxEdit
        Me.clbcProdTypes = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.deStart = New DevExpress.XtraEditors.DateEdit
        Me.rgPromoType = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.rgValueType = New DevExpress.XtraEditors.RadioGroup
        Me.lblID = New DevExpress.XtraEditors.LabelControl
        Me.btnClearDetails = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtDesc = New DevExpress.XtraEditors.TextEdit
        Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtCode = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GridCodes = New DevExpress.XtraGrid.GridControl
        Me.GridViewCodes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.txtValue = New DevExpress.XtraEditors.SpinEdit
        Me.pTop.SuspendLayout()
        CType(Me.gcCodeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcCodeDetails.SuspendLayout()
        CType(Me.chkboxEnabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pProdCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pProdCodes.SuspendLayout()
        CType(Me.GridProdCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewProdCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProdCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pProdTypes.SuspendLayout()
        CType(Me.cboxSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clbcProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgPromoType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgValueType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.Controls.Add(Me.lblFormText)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Location = New System.Drawing.Point(0, 0)
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(924, 13)
        Me.pTop.TabIndex = 8
        '
        'lblFormText
        '
        Me.lblFormText.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormText.Appearance.Options.UseFont = True
        Me.lblFormText.Appearance.Options.UseTextOptions = True
        Me.lblFormText.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblFormText.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFormText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFormText.Location = New System.Drawing.Point(0, 0)
        Me.lblFormText.Name = "lblFormText"
        Me.lblFormText.Size = New System.Drawing.Size(924, 13)
        Me.lblFormText.TabIndex = 9
        Me.lblFormText.Text = "Promotional Codes"
        Me.lblFormText.UseMnemonic = False
        '
        'gcCodeDetails
        '
        Me.gcCodeDetails.Controls.Add(Me.txtValue)
        Me.gcCodeDetails.Controls.Add(Me.chkboxEnabled)
        Me.gcCodeDetails.Controls.Add(Me.deEnd)
        Me.gcCodeDetails.Controls.Add(Me.pProdCodes)
        Me.gcCodeDetails.Controls.Add(Me.pProdTypes)
        Me.gcCodeDetails.Controls.Add(Me.LabelControl7)
        Me.gcCodeDetails.Controls.Add(Me.LabelControl6)
        Me.gcCodeDetails.Controls.Add(Me.deStart)
        Me.gcCodeDetails.Controls.Add(Me.rgPromoType)
        Me.gcCodeDetails.Controls.Add(Me.LabelControl5)
        Me.gcCodeDetails.Controls.Add(Me.rgValueType)
        Me.gcCodeDetails.Controls.Add(Me.lblID)
        Me.gcCodeDetails.Controls.Add(Me.btnClearDetails)
        Me.gcCodeDetails.Controls.Add(Me.btnUpdate)
        Me.gcCodeDetails.Controls.Add(Me.LabelControl4)
        Me.gcCodeDetails.Controls.Add(Me.LabelControl3)
        Me.gcCodeDetails.Controls.Add(Me.LabelControl1)
        Me.gcCodeDetails.Controls.Add(Me.txtDesc)
        Me.gcCodeDetails.Controls.Add(Me.btnAddNew)
        Me.gcCodeDetails.Controls.Add(Me.LabelControl2)
        Me.gcCodeDetails.Controls.Add(Me.txtCode)
        Me.gcCodeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcCodeDetails.Location = New System.Drawing.Point(360, 13)
        Me.gcCodeDetails.Name = "gcCodeDetails"
        Me.gcCodeDetails.Size = New System.Drawing.Size(564, 523)
        Me.gcCodeDetails.TabIndex = 24
        Me.gcCodeDetails.Text = "Promotional Code Details"
        '
        'chkboxEnabled
        '
        Me.chkboxEnabled.EditValue = True
        Me.chkboxEnabled.Location = New System.Drawing.Point(320, 288)
        Me.chkboxEnabled.Name = "chkboxEnabled"
        Me.chkboxEnabled.Properties.Caption = "Code Enabled"
        Me.chkboxEnabled.Size = New System.Drawing.Size(120, 19)
        Me.chkboxEnabled.TabIndex = 37
        '
        'deEnd
        '
        Me.deEnd.EditValue = Nothing
        Me.deEnd.Location = New System.Drawing.Point(216, 288)
        Me.deEnd.Name = "deEnd"
        Me.deEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deEnd.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deEnd.Size = New System.Drawing.Size(80, 20)
        Me.deEnd.TabIndex = 7
        '
        'pProdCodes
        '
        Me.pProdCodes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pProdCodes.Controls.Add(Me.btnRemoveCode)
        Me.pProdCodes.Controls.Add(Me.GridProdCodes)
        Me.pProdCodes.Controls.Add(Me.LabelControl8)
        Me.pProdCodes.Controls.Add(Me.txtProdCode)
        Me.pProdCodes.Location = New System.Drawing.Point(48, 136)
        Me.pProdCodes.Name = "pProdCodes"
        Me.pProdCodes.Size = New System.Drawing.Size(240, 144)
        Me.pProdCodes.TabIndex = 36
        Me.pProdCodes.Visible = False
        '
        'btnRemoveCode
        '
        Me.btnRemoveCode.Appearance.Options.UseTextOptions = True
        Me.btnRemoveCode.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveCode.ImageIndex = 7
        Me.btnRemoveCode.Location = New System.Drawing.Point(48, 112)
        Me.btnRemoveCode.Name = "btnRemoveCode"
        Me.btnRemoveCode.Size = New System.Drawing.Size(184, 28)
        Me.btnRemoveCode.TabIndex = 26
        Me.btnRemoveCode.TabStop = False
        Me.btnRemoveCode.Text = "Remove Selected"
        '
        'GridProdCodes
        '
        Me.GridProdCodes.EmbeddedNavigator.Name = ""
        Me.GridProdCodes.Location = New System.Drawing.Point(48, 32)
        Me.GridProdCodes.MainView = Me.GridViewProdCodes
        Me.GridProdCodes.Name = "GridProdCodes"
        Me.GridProdCodes.Size = New System.Drawing.Size(184, 80)
        Me.GridProdCodes.TabIndex = 19
        Me.GridProdCodes.TabStop = False
        Me.GridProdCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewProdCodes})
        '
        'GridViewProdCodes
        '
        Me.GridViewProdCodes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewProdCodes.GridControl = Me.GridProdCodes
        Me.GridViewProdCodes.Name = "GridViewProdCodes"
        Me.GridViewProdCodes.OptionsBehavior.Editable = False
        Me.GridViewProdCodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewProdCodes.OptionsSelection.MultiSelect = True
        Me.GridViewProdCodes.OptionsView.ShowColumnHeaders = False
        Me.GridViewProdCodes.OptionsView.ShowGroupPanel = False
        Me.GridViewProdCodes.OptionsView.ShowIndicator = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(8, 8)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(32, 24)
        Me.LabelControl8.TabIndex = 18
        Me.LabelControl8.Text = "Code"
        '
        'txtProdCode
        '
        Me.txtProdCode.Location = New System.Drawing.Point(48, 8)
        Me.txtProdCode.Name = "txtProdCode"
        Me.txtProdCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtProdCode.Properties.Appearance.Options.UseBackColor = True
        Me.txtProdCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdCode.Properties.MaxLength = 25
        Me.txtProdCode.Size = New System.Drawing.Size(160, 20)
        Me.txtProdCode.TabIndex = 5
        '
        'pProdTypes
        '
        Me.pProdTypes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pProdTypes.Controls.Add(Me.btnUnTickAll)
        Me.pProdTypes.Controls.Add(Me.btnTickAll)
        Me.pProdTypes.Controls.Add(Me.LabelControl9)
        Me.pProdTypes.Controls.Add(Me.cboxSupplier)
        Me.pProdTypes.Controls.Add(Me.clbcProdTypes)
        Me.pProdTypes.Location = New System.Drawing.Point(96, 136)
        Me.pProdTypes.Name = "pProdTypes"
        Me.pProdTypes.Size = New System.Drawing.Size(384, 144)
        Me.pProdTypes.TabIndex = 35
        '
        'btnUnTickAll
        '
        Me.btnUnTickAll.Appearance.Options.UseTextOptions = True
        Me.btnUnTickAll.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUnTickAll.ImageIndex = 7
        Me.btnUnTickAll.Location = New System.Drawing.Point(192, 120)
        Me.btnUnTickAll.Name = "btnUnTickAll"
        Me.btnUnTickAll.Size = New System.Drawing.Size(80, 24)
        Me.btnUnTickAll.TabIndex = 38
        Me.btnUnTickAll.TabStop = False
        Me.btnUnTickAll.Text = "UnTick All"
        '
        'btnTickAll
        '
        Me.btnTickAll.Appearance.Options.UseTextOptions = True
        Me.btnTickAll.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnTickAll.ImageIndex = 7
        Me.btnTickAll.Location = New System.Drawing.Point(192, 96)
        Me.btnTickAll.Name = "btnTickAll"
        Me.btnTickAll.Size = New System.Drawing.Size(80, 24)
        Me.btnTickAll.TabIndex = 37
        Me.btnTickAll.TabStop = False
        Me.btnTickAll.Text = "Tick All"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(184, 0)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(176, 24)
        Me.LabelControl9.TabIndex = 36
        Me.LabelControl9.Text = "Optional Specify Supplier for Type"
        '
        'cboxSupplier
        '
        Me.cboxSupplier.Location = New System.Drawing.Point(192, 24)
        Me.cboxSupplier.Name = "cboxSupplier"
        Me.cboxSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSupplier.Size = New System.Drawing.Size(184, 20)
        Me.cboxSupplier.TabIndex = 35
        Me.cboxSupplier.TabStop = False
        '
        'clbcProdTypes
        '
        Me.clbcProdTypes.Location = New System.Drawing.Point(0, 0)
        Me.clbcProdTypes.Name = "clbcProdTypes"
        Me.clbcProdTypes.Size = New System.Drawing.Size(184, 144)
        Me.clbcProdTypes.TabIndex = 34
        Me.clbcProdTypes.TabStop = False
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(184, 288)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(24, 24)
        Me.LabelControl7.TabIndex = 33
        Me.LabelControl7.Text = "To"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(8, 280)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(80, 32)
        Me.LabelControl6.TabIndex = 32
        Me.LabelControl6.Text = "Apply Promotion From"
        '
        'deStart
        '
        Me.deStart.EditValue = Nothing
        Me.deStart.Location = New System.Drawing.Point(96, 288)
        Me.deStart.Name = "deStart"
        Me.deStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deStart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deStart.Size = New System.Drawing.Size(80, 20)
        Me.deStart.TabIndex = 6
        '
        'rgPromoType
        '
        Me.rgPromoType.Location = New System.Drawing.Point(96, 104)
        Me.rgPromoType.Name = "rgPromoType"
        Me.rgPromoType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "By Product Types"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "By Product Codes"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Entire Order")})
        Me.rgPromoType.Size = New System.Drawing.Size(344, 24)
        Me.rgPromoType.TabIndex = 4
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(0, 104)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl5.TabIndex = 28
        Me.LabelControl5.Text = "Promotion Type"
        '
        'rgValueType
        '
        Me.rgValueType.Location = New System.Drawing.Point(232, 72)
        Me.rgValueType.Name = "rgValueType"
        Me.rgValueType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Money"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Percentage")})
        Me.rgValueType.Size = New System.Drawing.Size(208, 24)
        Me.rgValueType.TabIndex = 3
        '
        'lblID
        '
        Me.lblID.Appearance.Options.UseTextOptions = True
        Me.lblID.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblID.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblID.Location = New System.Drawing.Point(304, 24)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(88, 24)
        Me.lblID.TabIndex = 26
        Me.lblID.Text = "lblID"
        Me.lblID.Visible = False
        '
        'btnClearDetails
        '
        Me.btnClearDetails.Appearance.Options.UseTextOptions = True
        Me.btnClearDetails.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnClearDetails.ImageIndex = 7
        Me.btnClearDetails.Location = New System.Drawing.Point(320, 328)
        Me.btnClearDetails.Name = "btnClearDetails"
        Me.btnClearDetails.Size = New System.Drawing.Size(104, 28)
        Me.btnClearDetails.TabIndex = 10
        Me.btnClearDetails.TabStop = False
        Me.btnClearDetails.Text = "Clear Details"
        '
        'btnUpdate
        '
        Me.btnUpdate.Appearance.Options.UseTextOptions = True
        Me.btnUpdate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnUpdate.ImageIndex = 7
        Me.btnUpdate.Location = New System.Drawing.Point(208, 328)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(104, 28)
        Me.btnUpdate.TabIndex = 9
        Me.btnUpdate.Text = "Update"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(168, 72)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(56, 24)
        Me.LabelControl4.TabIndex = 22
        Me.LabelControl4.Text = "Value Type"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(16, 72)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(72, 24)
        Me.LabelControl3.TabIndex = 20
        Me.LabelControl3.Text = "Value"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(16, 48)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(72, 24)
        Me.LabelControl1.TabIndex = 18
        Me.LabelControl1.Text = "Description"
        '
        'txtDesc
        '
        Me.txtDesc.EditValue = ""
        Me.txtDesc.Location = New System.Drawing.Point(96, 48)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDesc.Properties.Appearance.Options.UseBackColor = True
        Me.txtDesc.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDesc.Properties.MaxLength = 100
        Me.txtDesc.Size = New System.Drawing.Size(344, 20)
        Me.txtDesc.TabIndex = 1
        '
        'btnAddNew
        '
        Me.btnAddNew.Appearance.Options.UseTextOptions = True
        Me.btnAddNew.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnAddNew.ImageIndex = 7
        Me.btnAddNew.Location = New System.Drawing.Point(96, 328)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(104, 28)
        Me.btnAddNew.TabIndex = 8
        Me.btnAddNew.Text = "Add New"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(0, 24)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(88, 24)
        Me.LabelControl2.TabIndex = 16
        Me.LabelControl2.Text = "Code"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(96, 24)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCode.Properties.Appearance.Options.UseBackColor = True
        Me.txtCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCode.Properties.MaxLength = 50
        Me.txtCode.Size = New System.Drawing.Size(192, 20)
        Me.txtCode.TabIndex = 0
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridCodes)
        Me.GroupControl1.Controls.Add(Me.btnRemove)
        Me.GroupControl1.Controls.Add(Me.btnRefresh)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl1.Location = New System.Drawing.Point(0, 13)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(360, 523)
        Me.GroupControl1.TabIndex = 25
        Me.GroupControl1.Text = "Current Promotional Codes"
        '
        'GridCodes
        '
        Me.GridCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCodes.EmbeddedNavigator.Name = ""
        Me.GridCodes.Location = New System.Drawing.Point(2, 20)
        Me.GridCodes.MainView = Me.GridViewCodes
        Me.GridCodes.Name = "GridCodes"
        Me.GridCodes.Size = New System.Drawing.Size(356, 445)
        Me.GridCodes.TabIndex = 8
        Me.GridCodes.TabStop = False
        Me.GridCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCodes})
        '
        'GridViewCodes
        '
        Me.GridViewCodes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridViewCodes.GridControl = Me.GridCodes
        Me.GridViewCodes.Name = "GridViewCodes"
        Me.GridViewCodes.OptionsBehavior.Editable = False
        Me.GridViewCodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCodes.OptionsView.ColumnAutoWidth = False
        Me.GridViewCodes.OptionsView.ShowGroupPanel = False
        Me.GridViewCodes.OptionsView.ShowIndicator = False
        '
        'btnRemove
        '
        Me.btnRemove.Appearance.Options.UseTextOptions = True
        Me.btnRemove.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRemove.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemove.ImageIndex = 7
        Me.btnRemove.Location = New System.Drawing.Point(2, 465)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(356, 28)
        Me.btnRemove.TabIndex = 24
        Me.btnRemove.TabStop = False
        Me.btnRemove.Text = "Remove Selected Code"
        Me.btnRemove.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.Appearance.Options.UseTextOptions = True
        Me.btnRefresh.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.ImageIndex = 7
        Me.btnRefresh.Location = New System.Drawing.Point(2, 493)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(356, 28)
        Me.btnRefresh.TabIndex = 16
        Me.btnRefresh.TabStop = False
        Me.btnRefresh.Text = "Refresh List"
        '
        'txtValue
        '
        Me.txtValue.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue.Location = New System.Drawing.Point(96, 74)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtValue.Size = New System.Drawing.Size(64, 20)
        Me.txtValue.TabIndex = 38
        '
        'frmPromoCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 536)
        Me.ControlBox = False
        Me.Controls.Add(Me.gcCodeDetails)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.pTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmPromoCodes"
        Me.ShowInTaskbar = False
        Me.pTop.ResumeLayout(False)
        CType(Me.gcCodeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcCodeDetails.ResumeLayout(False)
        CType(Me.chkboxEnabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pProdCodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pProdCodes.ResumeLayout(False)
        CType(Me.GridProdCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewProdCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProdCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pProdTypes.ResumeLayout(False)
        CType(Me.cboxSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clbcProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgPromoType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgValueType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents lblFormText As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcCodeDetails As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClearDetails As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRemove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgValueType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents deEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents deStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents rgPromoType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents pProdCodes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pProdTypes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents clbcProdTypes As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProdCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnRemoveCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridProdCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewProdCodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxSupplier As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnUnTickAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTickAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxEnabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtValue As DevExpress.XtraEditors.SpinEdit
End Class
