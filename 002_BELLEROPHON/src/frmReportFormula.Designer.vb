Partial Class frmReportFormula
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gridFormulaDetail = New DevExpress.XtraGrid.GridControl
        Me.gridviewFormulaDetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.repoButtonEditFormula = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pnlFormulaNew = New DevExpress.XtraEditors.PanelControl
        Me.pnlConditions = New DevExpress.XtraEditors.PanelControl
        Me.bttnRemoveCondition = New DevExpress.XtraEditors.SimpleButton
        Me.bttnAddConditon = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.bttnEditFormula = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtElseValue = New DevExpress.XtraEditors.TextEdit
        Me.comboElseValue = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lookupElseField = New DevExpress.XtraEditors.LookUpEdit
        Me.comboElseType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnCancelFormula = New DevExpress.XtraEditors.SimpleButton
        Me.bttnSaveFormula = New DevExpress.XtraEditors.SimpleButton
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.radiogroupFormula = New DevExpress.XtraEditors.RadioGroup
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.pnlFormulaCalc = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.bttnPopupCancel = New DevExpress.XtraEditors.SimpleButton
        Me.bttnPopupSave = New DevExpress.XtraEditors.SimpleButton
        Me.pnlIf = New DevExpress.XtraEditors.PanelControl
        Me.pnlThen = New DevExpress.XtraEditors.PanelControl
        Me.bttnEditCalcFormula = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.lookupThenField = New DevExpress.XtraEditors.LookUpEdit
        Me.comboThenType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtThenValue = New DevExpress.XtraEditors.TextEdit
        Me.comboThenValue = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.bttnLOrEqual = New DevExpress.XtraEditors.SimpleButton
        Me.bttnOr = New DevExpress.XtraEditors.SimpleButton
        Me.bttnAnd = New DevExpress.XtraEditors.SimpleButton
        Me.bttnGThan = New DevExpress.XtraEditors.SimpleButton
        Me.bttnNotEqual = New DevExpress.XtraEditors.SimpleButton
        Me.bttnGOrEqual = New DevExpress.XtraEditors.SimpleButton
        Me.bttnEquals = New DevExpress.XtraEditors.SimpleButton
        Me.bttnLThan = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl16 = New DevExpress.XtraEditors.PanelControl
        Me.txtCalc = New DevExpress.XtraEditors.TextEdit
        Me.pnlCalcIf = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.comboCalcStatic = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnFormTxt = New DevExpress.XtraEditors.ButtonEdit
        Me.lookupFormulaField = New DevExpress.XtraEditors.LookUpEdit
        Me.comboCalcTotal = New DevExpress.XtraEditors.ComboBoxEdit
        Me.comboCalcFormulae = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bttnCalcMinus = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcBack = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcDivide = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcPlus = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcRBracket = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcClear = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcLBracket = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcMult = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcPower = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc9 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc6 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc3 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalcPoint = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc4 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc8 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc2 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc1 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc0 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc7 = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCalc5 = New DevExpress.XtraEditors.SimpleButton
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        CType(Me.gridFormulaDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewFormulaDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoButtonEditFormula, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlFormulaNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFormulaNew.SuspendLayout()
        CType(Me.pnlConditions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConditions.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.bttnEditFormula.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtElseValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboElseValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookupElseField.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboElseType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.radiogroupFormula.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.pnlFormulaCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFormulaCalc.SuspendLayout()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.pnlIf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIf.SuspendLayout()
        CType(Me.pnlThen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlThen.SuspendLayout()
        CType(Me.bttnEditCalcFormula.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookupThenField.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboThenType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThenValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboThenValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.PanelControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl16.SuspendLayout()
        CType(Me.txtCalc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCalcIf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCalcIf.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.comboCalcStatic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bttnFormTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lookupFormulaField.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboCalcTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboCalcFormulae.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridFormulaDetail
        '
        Me.gridFormulaDetail.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gridFormulaDetail.EmbeddedNavigator
        '
        Me.gridFormulaDetail.EmbeddedNavigator.Name = ""
        Me.gridFormulaDetail.Location = New System.Drawing.Point(0, 0)
        Me.gridFormulaDetail.MainView = Me.gridviewFormulaDetail
        Me.gridFormulaDetail.Name = "gridFormulaDetail"
        Me.gridFormulaDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repoButtonEditFormula})
        Me.gridFormulaDetail.Size = New System.Drawing.Size(876, 280)
        Me.gridFormulaDetail.TabIndex = 23
        Me.gridFormulaDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewFormulaDetail, Me.GridView2})
        '
        'gridviewFormulaDetail
        '
        Me.gridviewFormulaDetail.GridControl = Me.gridFormulaDetail
        Me.gridviewFormulaDetail.Name = "gridviewFormulaDetail"
        Me.gridviewFormulaDetail.OptionsCustomization.AllowSort = False
        Me.gridviewFormulaDetail.OptionsFilter.AllowColumnMRUFilterList = False
        Me.gridviewFormulaDetail.OptionsFilter.AllowFilterEditor = False
        Me.gridviewFormulaDetail.OptionsFilter.AllowMRUFilterList = False
        Me.gridviewFormulaDetail.OptionsView.ShowGroupPanel = False
        '
        'repoButtonEditFormula
        '
        Me.repoButtonEditFormula.AutoHeight = False
        Me.repoButtonEditFormula.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.repoButtonEditFormula.Name = "repoButtonEditFormula"
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.gridFormulaDetail
        Me.GridView2.Name = "GridView2"
        '
        'pnlFormulaNew
        '
        Me.pnlFormulaNew.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlFormulaNew.Controls.Add(Me.pnlConditions)
        Me.pnlFormulaNew.Controls.Add(Me.bttnCancelFormula)
        Me.pnlFormulaNew.Controls.Add(Me.bttnSaveFormula)
        Me.pnlFormulaNew.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlFormulaNew.Location = New System.Drawing.Point(876, 0)
        Me.pnlFormulaNew.Name = "pnlFormulaNew"
        Me.pnlFormulaNew.Size = New System.Drawing.Size(165, 303)
        Me.pnlFormulaNew.TabIndex = 24
        '
        'pnlConditions
        '
        Me.pnlConditions.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlConditions.Controls.Add(Me.bttnRemoveCondition)
        Me.pnlConditions.Controls.Add(Me.bttnAddConditon)
        Me.pnlConditions.Controls.Add(Me.LabelControl9)
        Me.pnlConditions.Controls.Add(Me.PanelControl2)
        Me.pnlConditions.Location = New System.Drawing.Point(3, 23)
        Me.pnlConditions.Name = "pnlConditions"
        Me.pnlConditions.Size = New System.Drawing.Size(159, 221)
        Me.pnlConditions.TabIndex = 30
        Me.pnlConditions.Visible = False
        '
        'bttnRemoveCondition
        '
        Me.bttnRemoveCondition.Location = New System.Drawing.Point(3, 40)
        Me.bttnRemoveCondition.Name = "bttnRemoveCondition"
        Me.bttnRemoveCondition.Size = New System.Drawing.Size(100, 31)
        Me.bttnRemoveCondition.TabIndex = 31
        Me.bttnRemoveCondition.Text = "Remove Condition"
        '
        'bttnAddConditon
        '
        Me.bttnAddConditon.Location = New System.Drawing.Point(3, 3)
        Me.bttnAddConditon.Name = "bttnAddConditon"
        Me.bttnAddConditon.Size = New System.Drawing.Size(100, 31)
        Me.bttnAddConditon.TabIndex = 30
        Me.bttnAddConditon.Text = "Add Condition"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(9, 90)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(23, 14)
        Me.LabelControl9.TabIndex = 25
        Me.LabelControl9.Text = "Else"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.bttnEditFormula)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.txtElseValue)
        Me.PanelControl2.Controls.Add(Me.comboElseValue)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.lookupElseField)
        Me.PanelControl2.Controls.Add(Me.comboElseType)
        Me.PanelControl2.Location = New System.Drawing.Point(9, 105)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(141, 106)
        Me.PanelControl2.TabIndex = 29
        '
        'bttnEditFormula
        '
        Me.bttnEditFormula.Location = New System.Drawing.Point(5, 63)
        Me.bttnEditFormula.Name = "bttnEditFormula"
        Me.bttnEditFormula.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bttnEditFormula.Size = New System.Drawing.Size(100, 20)
        Me.bttnEditFormula.TabIndex = 29
        Me.bttnEditFormula.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 47)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Value"
        '
        'txtElseValue
        '
        Me.txtElseValue.Location = New System.Drawing.Point(5, 63)
        Me.txtElseValue.Name = "txtElseValue"
        Me.txtElseValue.Size = New System.Drawing.Size(100, 20)
        Me.txtElseValue.TabIndex = 28
        '
        'comboElseValue
        '
        Me.comboElseValue.Location = New System.Drawing.Point(5, 63)
        Me.comboElseValue.Name = "comboElseValue"
        Me.comboElseValue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboElseValue.Size = New System.Drawing.Size(100, 20)
        Me.comboElseValue.TabIndex = 27
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 5)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Type"
        '
        'lookupElseField
        '
        Me.lookupElseField.Location = New System.Drawing.Point(5, 63)
        Me.lookupElseField.Name = "lookupElseField"
        Me.lookupElseField.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupElseField.Size = New System.Drawing.Size(100, 20)
        Me.lookupElseField.TabIndex = 24
        '
        'comboElseType
        '
        Me.comboElseType.EditValue = "Defined Value"
        Me.comboElseType.Location = New System.Drawing.Point(5, 21)
        Me.comboElseType.Name = "comboElseType"
        Me.comboElseType.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.comboElseType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboElseType.Properties.Items.AddRange(New Object() {"Defined Value", "Field", "Running Total", "Existing Formula", "Static Value", "Formula"})
        Me.comboElseType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.comboElseType.Size = New System.Drawing.Size(100, 20)
        Me.comboElseType.TabIndex = 26
        '
        'bttnCancelFormula
        '
        Me.bttnCancelFormula.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bttnCancelFormula.Location = New System.Drawing.Point(87, 276)
        Me.bttnCancelFormula.Name = "bttnCancelFormula"
        Me.bttnCancelFormula.Size = New System.Drawing.Size(75, 24)
        Me.bttnCancelFormula.TabIndex = 17
        Me.bttnCancelFormula.Text = "Cancel"
        '
        'bttnSaveFormula
        '
        Me.bttnSaveFormula.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bttnSaveFormula.Location = New System.Drawing.Point(6, 275)
        Me.bttnSaveFormula.Name = "bttnSaveFormula"
        Me.bttnSaveFormula.Size = New System.Drawing.Size(75, 25)
        Me.bttnSaveFormula.TabIndex = 16
        Me.bttnSaveFormula.Text = "Save"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.radiogroupFormula)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(876, 23)
        Me.PanelControl1.TabIndex = 33
        '
        'radiogroupFormula
        '
        Me.radiogroupFormula.Location = New System.Drawing.Point(3, 1)
        Me.radiogroupFormula.Name = "radiogroupFormula"
        Me.radiogroupFormula.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.radiogroupFormula.Properties.Appearance.Options.UseBackColor = True
        Me.radiogroupFormula.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Calculated"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Conditional")})
        Me.radiogroupFormula.Size = New System.Drawing.Size(198, 22)
        Me.radiogroupFormula.TabIndex = 22
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.pnlFormulaCalc)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(165, 62)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(569, 140)
        Me.PopupContainerControl1.TabIndex = 34
        '
        'pnlFormulaCalc
        '
        Me.pnlFormulaCalc.Controls.Add(Me.PanelControl11)
        Me.pnlFormulaCalc.Controls.Add(Me.pnlIf)
        Me.pnlFormulaCalc.Controls.Add(Me.PanelControl5)
        Me.pnlFormulaCalc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFormulaCalc.Location = New System.Drawing.Point(0, 0)
        Me.pnlFormulaCalc.Name = "pnlFormulaCalc"
        Me.pnlFormulaCalc.Size = New System.Drawing.Size(569, 140)
        Me.pnlFormulaCalc.TabIndex = 22
        '
        'PanelControl11
        '
        Me.PanelControl11.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl11.Controls.Add(Me.bttnPopupCancel)
        Me.PanelControl11.Controls.Add(Me.bttnPopupSave)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl11.Location = New System.Drawing.Point(506, 2)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(61, 136)
        Me.PanelControl11.TabIndex = 32
        '
        'bttnPopupCancel
        '
        Me.bttnPopupCancel.Appearance.Options.UseTextOptions = True
        Me.bttnPopupCancel.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.bttnPopupCancel.Location = New System.Drawing.Point(4, 92)
        Me.bttnPopupCancel.Name = "bttnPopupCancel"
        Me.bttnPopupCancel.Size = New System.Drawing.Size(56, 39)
        Me.bttnPopupCancel.TabIndex = 31
        Me.bttnPopupCancel.Text = "Cancel"
        '
        'bttnPopupSave
        '
        Me.bttnPopupSave.Appearance.Options.UseTextOptions = True
        Me.bttnPopupSave.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.bttnPopupSave.Location = New System.Drawing.Point(4, 50)
        Me.bttnPopupSave.Name = "bttnPopupSave"
        Me.bttnPopupSave.Size = New System.Drawing.Size(56, 39)
        Me.bttnPopupSave.TabIndex = 30
        Me.bttnPopupSave.Text = "Save"
        '
        'pnlIf
        '
        Me.pnlIf.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlIf.Controls.Add(Me.pnlThen)
        Me.pnlIf.Controls.Add(Me.PanelControl4)
        Me.pnlIf.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlIf.Location = New System.Drawing.Point(354, 2)
        Me.pnlIf.Name = "pnlIf"
        Me.pnlIf.Size = New System.Drawing.Size(152, 136)
        Me.pnlIf.TabIndex = 2
        '
        'pnlThen
        '
        Me.pnlThen.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlThen.Controls.Add(Me.bttnEditCalcFormula)
        Me.pnlThen.Controls.Add(Me.LabelControl14)
        Me.pnlThen.Controls.Add(Me.lookupThenField)
        Me.pnlThen.Controls.Add(Me.comboThenType)
        Me.pnlThen.Controls.Add(Me.txtThenValue)
        Me.pnlThen.Controls.Add(Me.comboThenValue)
        Me.pnlThen.Location = New System.Drawing.Point(3, 3)
        Me.pnlThen.Name = "pnlThen"
        Me.pnlThen.Size = New System.Drawing.Size(142, 46)
        Me.pnlThen.TabIndex = 32
        '
        'bttnEditCalcFormula
        '
        Me.bttnEditCalcFormula.Location = New System.Drawing.Point(35, 23)
        Me.bttnEditCalcFormula.Name = "bttnEditCalcFormula"
        Me.bttnEditCalcFormula.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bttnEditCalcFormula.Size = New System.Drawing.Size(107, 20)
        Me.bttnEditCalcFormula.TabIndex = 40
        Me.bttnEditCalcFormula.Visible = False
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(3, 2)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(29, 14)
        Me.LabelControl14.TabIndex = 18
        Me.LabelControl14.Text = "Then"
        '
        'lookupThenField
        '
        Me.lookupThenField.Location = New System.Drawing.Point(35, 23)
        Me.lookupThenField.Name = "lookupThenField"
        Me.lookupThenField.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupThenField.Properties.NullText = ""
        Me.lookupThenField.Size = New System.Drawing.Size(107, 20)
        Me.lookupThenField.TabIndex = 39
        Me.lookupThenField.Visible = False
        '
        'comboThenType
        '
        Me.comboThenType.EditValue = "Defined Value"
        Me.comboThenType.Location = New System.Drawing.Point(35, 0)
        Me.comboThenType.Name = "comboThenType"
        Me.comboThenType.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.comboThenType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboThenType.Properties.Items.AddRange(New Object() {"Defined Value", "Field", "Running Total", "Existing Formula", "Static Value", "Formula"})
        Me.comboThenType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.comboThenType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.comboThenType.ShowToolTips = False
        Me.comboThenType.Size = New System.Drawing.Size(107, 20)
        Me.comboThenType.TabIndex = 19
        '
        'txtThenValue
        '
        Me.txtThenValue.Location = New System.Drawing.Point(35, 23)
        Me.txtThenValue.Name = "txtThenValue"
        Me.txtThenValue.Size = New System.Drawing.Size(107, 20)
        Me.txtThenValue.TabIndex = 31
        '
        'comboThenValue
        '
        Me.comboThenValue.Location = New System.Drawing.Point(35, 23)
        Me.comboThenValue.Name = "comboThenValue"
        Me.comboThenValue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboThenValue.Size = New System.Drawing.Size(107, 20)
        Me.comboThenValue.TabIndex = 20
        Me.comboThenValue.Visible = False
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.bttnLOrEqual)
        Me.PanelControl4.Controls.Add(Me.bttnOr)
        Me.PanelControl4.Controls.Add(Me.bttnAnd)
        Me.PanelControl4.Controls.Add(Me.bttnGThan)
        Me.PanelControl4.Controls.Add(Me.bttnNotEqual)
        Me.PanelControl4.Controls.Add(Me.bttnGOrEqual)
        Me.PanelControl4.Controls.Add(Me.bttnEquals)
        Me.PanelControl4.Controls.Add(Me.bttnLThan)
        Me.PanelControl4.Location = New System.Drawing.Point(4, 50)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(143, 68)
        Me.PanelControl4.TabIndex = 3
        '
        'bttnLOrEqual
        '
        Me.bttnLOrEqual.Location = New System.Drawing.Point(65, 4)
        Me.bttnLOrEqual.Name = "bttnLOrEqual"
        Me.bttnLOrEqual.Size = New System.Drawing.Size(28, 25)
        Me.bttnLOrEqual.TabIndex = 34
        Me.bttnLOrEqual.Text = "<="
        '
        'bttnOr
        '
        Me.bttnOr.Location = New System.Drawing.Point(99, 29)
        Me.bttnOr.Name = "bttnOr"
        Me.bttnOr.Size = New System.Drawing.Size(42, 25)
        Me.bttnOr.TabIndex = 21
        Me.bttnOr.Text = "Or"
        '
        'bttnAnd
        '
        Me.bttnAnd.Location = New System.Drawing.Point(99, 4)
        Me.bttnAnd.Name = "bttnAnd"
        Me.bttnAnd.Size = New System.Drawing.Size(42, 25)
        Me.bttnAnd.TabIndex = 20
        Me.bttnAnd.Text = "And"
        '
        'bttnGThan
        '
        Me.bttnGThan.Location = New System.Drawing.Point(35, 29)
        Me.bttnGThan.Name = "bttnGThan"
        Me.bttnGThan.Size = New System.Drawing.Size(28, 25)
        Me.bttnGThan.TabIndex = 31
        Me.bttnGThan.Text = ">"
        '
        'bttnNotEqual
        '
        Me.bttnNotEqual.Location = New System.Drawing.Point(5, 29)
        Me.bttnNotEqual.Name = "bttnNotEqual"
        Me.bttnNotEqual.Size = New System.Drawing.Size(28, 25)
        Me.bttnNotEqual.TabIndex = 29
        Me.bttnNotEqual.Text = "<>"
        '
        'bttnGOrEqual
        '
        Me.bttnGOrEqual.Location = New System.Drawing.Point(35, 4)
        Me.bttnGOrEqual.Name = "bttnGOrEqual"
        Me.bttnGOrEqual.Size = New System.Drawing.Size(28, 25)
        Me.bttnGOrEqual.TabIndex = 32
        Me.bttnGOrEqual.Text = ">="
        '
        'bttnEquals
        '
        Me.bttnEquals.Location = New System.Drawing.Point(5, 4)
        Me.bttnEquals.Name = "bttnEquals"
        Me.bttnEquals.Size = New System.Drawing.Size(28, 25)
        Me.bttnEquals.TabIndex = 30
        Me.bttnEquals.Text = "="
        '
        'bttnLThan
        '
        Me.bttnLThan.Location = New System.Drawing.Point(65, 29)
        Me.bttnLThan.Name = "bttnLThan"
        Me.bttnLThan.Size = New System.Drawing.Size(28, 25)
        Me.bttnLThan.TabIndex = 33
        Me.bttnLThan.Text = "<"
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.PanelControl16)
        Me.PanelControl5.Controls.Add(Me.PanelControl3)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl5.Location = New System.Drawing.Point(2, 2)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(352, 136)
        Me.PanelControl5.TabIndex = 31
        '
        'PanelControl16
        '
        Me.PanelControl16.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl16.Controls.Add(Me.txtCalc)
        Me.PanelControl16.Controls.Add(Me.pnlCalcIf)
        Me.PanelControl16.Location = New System.Drawing.Point(5, 3)
        Me.PanelControl16.Name = "PanelControl16"
        Me.PanelControl16.Size = New System.Drawing.Size(341, 23)
        Me.PanelControl16.TabIndex = 28
        '
        'txtCalc
        '
        Me.txtCalc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCalc.EditValue = ""
        Me.txtCalc.Location = New System.Drawing.Point(15, 0)
        Me.txtCalc.Name = "txtCalc"
        Me.txtCalc.Properties.ReadOnly = True
        Me.txtCalc.Size = New System.Drawing.Size(326, 20)
        Me.txtCalc.TabIndex = 0
        '
        'pnlCalcIf
        '
        Me.pnlCalcIf.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCalcIf.Controls.Add(Me.LabelControl7)
        Me.pnlCalcIf.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlCalcIf.Location = New System.Drawing.Point(0, 0)
        Me.pnlCalcIf.Name = "pnlCalcIf"
        Me.pnlCalcIf.Size = New System.Drawing.Size(15, 23)
        Me.pnlCalcIf.TabIndex = 1
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(3, 2)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(8, 14)
        Me.LabelControl7.TabIndex = 22
        Me.LabelControl7.Text = "If"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.comboCalcStatic)
        Me.PanelControl3.Controls.Add(Me.bttnFormTxt)
        Me.PanelControl3.Controls.Add(Me.lookupFormulaField)
        Me.PanelControl3.Controls.Add(Me.comboCalcTotal)
        Me.PanelControl3.Controls.Add(Me.comboCalcFormulae)
        Me.PanelControl3.Controls.Add(Me.bttnCalcMinus)
        Me.PanelControl3.Controls.Add(Me.bttnCalcBack)
        Me.PanelControl3.Controls.Add(Me.bttnCalcDivide)
        Me.PanelControl3.Controls.Add(Me.bttnCalcPlus)
        Me.PanelControl3.Controls.Add(Me.bttnCalcRBracket)
        Me.PanelControl3.Controls.Add(Me.bttnCalcClear)
        Me.PanelControl3.Controls.Add(Me.bttnCalcLBracket)
        Me.PanelControl3.Controls.Add(Me.bttnCalcMult)
        Me.PanelControl3.Controls.Add(Me.bttnCalcPower)
        Me.PanelControl3.Controls.Add(Me.bttnCalc9)
        Me.PanelControl3.Controls.Add(Me.bttnCalc6)
        Me.PanelControl3.Controls.Add(Me.bttnCalc3)
        Me.PanelControl3.Controls.Add(Me.bttnCalcPoint)
        Me.PanelControl3.Controls.Add(Me.bttnCalc4)
        Me.PanelControl3.Controls.Add(Me.bttnCalc8)
        Me.PanelControl3.Controls.Add(Me.bttnCalc2)
        Me.PanelControl3.Controls.Add(Me.bttnCalc1)
        Me.PanelControl3.Controls.Add(Me.bttnCalc0)
        Me.PanelControl3.Controls.Add(Me.bttnCalc7)
        Me.PanelControl3.Controls.Add(Me.bttnCalc5)
        Me.PanelControl3.Location = New System.Drawing.Point(5, 27)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(341, 106)
        Me.PanelControl3.TabIndex = 0
        '
        'comboCalcStatic
        '
        Me.comboCalcStatic.EditValue = "[Static Value]"
        Me.comboCalcStatic.Location = New System.Drawing.Point(111, 57)
        Me.comboCalcStatic.Name = "comboCalcStatic"
        Me.comboCalcStatic.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboCalcStatic.Properties.NullText = "[Formula]"
        Me.comboCalcStatic.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.comboCalcStatic.Size = New System.Drawing.Size(100, 20)
        Me.comboCalcStatic.TabIndex = 39
        '
        'bttnFormTxt
        '
        Me.bttnFormTxt.Location = New System.Drawing.Point(111, 81)
        Me.bttnFormTxt.Name = "bttnFormTxt"
        Me.bttnFormTxt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.bttnFormTxt.Properties.NullText = "[Text]"
        Me.bttnFormTxt.Size = New System.Drawing.Size(113, 20)
        Me.bttnFormTxt.TabIndex = 35
        '
        'lookupFormulaField
        '
        Me.lookupFormulaField.Location = New System.Drawing.Point(5, 32)
        Me.lookupFormulaField.Name = "lookupFormulaField"
        Me.lookupFormulaField.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupFormulaField.Properties.NullText = "[Field]"
        Me.lookupFormulaField.Size = New System.Drawing.Size(100, 20)
        Me.lookupFormulaField.TabIndex = 38
        '
        'comboCalcTotal
        '
        Me.comboCalcTotal.EditValue = "[Running Total]"
        Me.comboCalcTotal.Location = New System.Drawing.Point(111, 32)
        Me.comboCalcTotal.Name = "comboCalcTotal"
        Me.comboCalcTotal.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboCalcTotal.Properties.NullText = "[Running Total]"
        Me.comboCalcTotal.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.comboCalcTotal.Size = New System.Drawing.Size(100, 20)
        Me.comboCalcTotal.TabIndex = 37
        '
        'comboCalcFormulae
        '
        Me.comboCalcFormulae.Location = New System.Drawing.Point(5, 57)
        Me.comboCalcFormulae.Name = "comboCalcFormulae"
        Me.comboCalcFormulae.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboCalcFormulae.Properties.NullText = "[Formula]"
        Me.comboCalcFormulae.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.comboCalcFormulae.Size = New System.Drawing.Size(100, 20)
        Me.comboCalcFormulae.TabIndex = 36
        '
        'bttnCalcMinus
        '
        Me.bttnCalcMinus.Location = New System.Drawing.Point(308, 53)
        Me.bttnCalcMinus.Name = "bttnCalcMinus"
        Me.bttnCalcMinus.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcMinus.TabIndex = 32
        Me.bttnCalcMinus.Text = "-"
        '
        'bttnCalcBack
        '
        Me.bttnCalcBack.Location = New System.Drawing.Point(78, 3)
        Me.bttnCalcBack.Name = "bttnCalcBack"
        Me.bttnCalcBack.Size = New System.Drawing.Size(64, 25)
        Me.bttnCalcBack.TabIndex = 18
        Me.bttnCalcBack.Text = "Backspace"
        '
        'bttnCalcDivide
        '
        Me.bttnCalcDivide.Location = New System.Drawing.Point(308, 3)
        Me.bttnCalcDivide.Name = "bttnCalcDivide"
        Me.bttnCalcDivide.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcDivide.TabIndex = 30
        Me.bttnCalcDivide.Text = "/"
        '
        'bttnCalcPlus
        '
        Me.bttnCalcPlus.Location = New System.Drawing.Point(308, 78)
        Me.bttnCalcPlus.Name = "bttnCalcPlus"
        Me.bttnCalcPlus.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcPlus.TabIndex = 29
        Me.bttnCalcPlus.Text = "+"
        '
        'bttnCalcRBracket
        '
        Me.bttnCalcRBracket.Location = New System.Drawing.Point(35, 81)
        Me.bttnCalcRBracket.Name = "bttnCalcRBracket"
        Me.bttnCalcRBracket.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcRBracket.TabIndex = 15
        Me.bttnCalcRBracket.Text = ")"
        '
        'bttnCalcClear
        '
        Me.bttnCalcClear.Location = New System.Drawing.Point(6, 3)
        Me.bttnCalcClear.Name = "bttnCalcClear"
        Me.bttnCalcClear.Size = New System.Drawing.Size(66, 25)
        Me.bttnCalcClear.TabIndex = 17
        Me.bttnCalcClear.Text = "Clear"
        '
        'bttnCalcLBracket
        '
        Me.bttnCalcLBracket.Location = New System.Drawing.Point(5, 81)
        Me.bttnCalcLBracket.Name = "bttnCalcLBracket"
        Me.bttnCalcLBracket.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcLBracket.TabIndex = 13
        Me.bttnCalcLBracket.Text = "("
        '
        'bttnCalcMult
        '
        Me.bttnCalcMult.Location = New System.Drawing.Point(308, 28)
        Me.bttnCalcMult.Name = "bttnCalcMult"
        Me.bttnCalcMult.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcMult.TabIndex = 31
        Me.bttnCalcMult.Text = "*"
        '
        'bttnCalcPower
        '
        Me.bttnCalcPower.Location = New System.Drawing.Point(65, 81)
        Me.bttnCalcPower.Name = "bttnCalcPower"
        Me.bttnCalcPower.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcPower.TabIndex = 14
        Me.bttnCalcPower.Text = "^"
        '
        'bttnCalc9
        '
        Me.bttnCalc9.Location = New System.Drawing.Point(279, 3)
        Me.bttnCalc9.Name = "bttnCalc9"
        Me.bttnCalc9.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc9.TabIndex = 28
        Me.bttnCalc9.Text = "9"
        '
        'bttnCalc6
        '
        Me.bttnCalc6.Location = New System.Drawing.Point(279, 28)
        Me.bttnCalc6.Name = "bttnCalc6"
        Me.bttnCalc6.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc6.TabIndex = 26
        Me.bttnCalc6.Text = "6"
        '
        'bttnCalc3
        '
        Me.bttnCalc3.Location = New System.Drawing.Point(279, 53)
        Me.bttnCalc3.Name = "bttnCalc3"
        Me.bttnCalc3.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc3.TabIndex = 25
        Me.bttnCalc3.Text = "3"
        '
        'bttnCalcPoint
        '
        Me.bttnCalcPoint.Location = New System.Drawing.Point(279, 78)
        Me.bttnCalcPoint.Name = "bttnCalcPoint"
        Me.bttnCalcPoint.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalcPoint.TabIndex = 27
        Me.bttnCalcPoint.Text = "."
        '
        'bttnCalc4
        '
        Me.bttnCalc4.Location = New System.Drawing.Point(219, 28)
        Me.bttnCalc4.Name = "bttnCalc4"
        Me.bttnCalc4.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc4.TabIndex = 6
        Me.bttnCalc4.Text = "4"
        '
        'bttnCalc8
        '
        Me.bttnCalc8.Location = New System.Drawing.Point(249, 3)
        Me.bttnCalc8.Name = "bttnCalc8"
        Me.bttnCalc8.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc8.TabIndex = 24
        Me.bttnCalc8.Text = "8"
        '
        'bttnCalc2
        '
        Me.bttnCalc2.Location = New System.Drawing.Point(249, 53)
        Me.bttnCalc2.Name = "bttnCalc2"
        Me.bttnCalc2.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc2.TabIndex = 22
        Me.bttnCalc2.Text = "2"
        '
        'bttnCalc1
        '
        Me.bttnCalc1.Location = New System.Drawing.Point(219, 53)
        Me.bttnCalc1.Name = "bttnCalc1"
        Me.bttnCalc1.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc1.TabIndex = 5
        Me.bttnCalc1.Text = "1"
        '
        'bttnCalc0
        '
        Me.bttnCalc0.Location = New System.Drawing.Point(249, 78)
        Me.bttnCalc0.Name = "bttnCalc0"
        Me.bttnCalc0.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc0.TabIndex = 21
        Me.bttnCalc0.Text = "0"
        '
        'bttnCalc7
        '
        Me.bttnCalc7.Location = New System.Drawing.Point(219, 3)
        Me.bttnCalc7.Name = "bttnCalc7"
        Me.bttnCalc7.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc7.TabIndex = 20
        Me.bttnCalc7.Text = "7"
        '
        'bttnCalc5
        '
        Me.bttnCalc5.Location = New System.Drawing.Point(249, 28)
        Me.bttnCalc5.Name = "bttnCalc5"
        Me.bttnCalc5.Size = New System.Drawing.Size(28, 25)
        Me.bttnCalc5.TabIndex = 23
        Me.bttnCalc5.Text = "5"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.PopupContainerControl1)
        Me.XtraScrollableControl1.Controls.Add(Me.gridFormulaDetail)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 23)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(876, 280)
        Me.XtraScrollableControl1.TabIndex = 35
        '
        'frmReportFormula
        '
        Me.AcceptButton = Me.bttnSaveFormula
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bttnCancelFormula
        Me.ClientSize = New System.Drawing.Size(1041, 303)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.pnlFormulaNew)
        Me.Name = "frmReportFormula"
        Me.Text = "Formula Editor"
        CType(Me.gridFormulaDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridviewFormulaDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoButtonEditFormula, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlFormulaNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFormulaNew.ResumeLayout(False)
        CType(Me.pnlConditions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConditions.ResumeLayout(False)
        Me.pnlConditions.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.bttnEditFormula.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtElseValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboElseValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookupElseField.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboElseType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.radiogroupFormula.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.pnlFormulaCalc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFormulaCalc.ResumeLayout(False)
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        CType(Me.pnlIf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIf.ResumeLayout(False)
        CType(Me.pnlThen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlThen.ResumeLayout(False)
        Me.pnlThen.PerformLayout()
        CType(Me.bttnEditCalcFormula.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookupThenField.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboThenType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThenValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboThenValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.PanelControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl16.ResumeLayout(False)
        CType(Me.txtCalc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCalcIf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCalcIf.ResumeLayout(False)
        Me.pnlCalcIf.PerformLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.comboCalcStatic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bttnFormTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lookupFormulaField.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboCalcTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboCalcFormulae.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
