<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemModules
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.gcKeys = New DevExpress.XtraEditors.GroupControl()
        Me.pLbls = New DevExpress.XtraEditors.PanelControl()
        Me.lbl14 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl13 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl12 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl11 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl10 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl9 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl8 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl7 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl6 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl5 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl4 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl3 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl2 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl1 = New DevExpress.XtraEditors.LabelControl()
        Me.pKeys = New DevExpress.XtraEditors.PanelControl()
        Me.txtMultiCur = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtAccInt = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtReporting = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtPDA = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtGoodsIn = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtWeb = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtHR = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCustServ = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtStock = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtFinance = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtDispatch = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtCRM = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtAnalysis = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtManu = New DevExpress.XtraEditors.ButtonEdit()
        Me.gcMain = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.HyperLinkEdit1 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.btnActivate = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCompNameKey = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnReLoad = New DevExpress.XtraEditors.SimpleButton()
        Me.txtNoOfUsers = New DevExpress.XtraEditors.TextEdit()
        Me.txtSysVer = New DevExpress.XtraEditors.TextEdit()
        Me.txtCompName = New DevExpress.XtraEditors.TextEdit()
        Me.txtSysVerKey = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.gcKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcKeys.SuspendLayout()
        CType(Me.pLbls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pLbls.SuspendLayout()
        CType(Me.pKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pKeys.SuspendLayout()
        CType(Me.txtMultiCur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccInt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReporting.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPDA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGoodsIn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWeb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustServ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStock.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFinance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDispatch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCRM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnalysis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtManu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcMain.SuspendLayout()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompNameKey.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoOfUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSysVer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSysVerKey.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcKeys
        '
        Me.gcKeys.Controls.Add(Me.pLbls)
        Me.gcKeys.Controls.Add(Me.pKeys)
        Me.gcKeys.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcKeys.Location = New System.Drawing.Point(0, 122)
        Me.gcKeys.Name = "gcKeys"
        Me.gcKeys.Size = New System.Drawing.Size(938, 448)
        Me.gcKeys.TabIndex = 0
        Me.gcKeys.Text = "Modules and their Keys"
        '
        'pLbls
        '
        Me.pLbls.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pLbls.Controls.Add(Me.lbl14)
        Me.pLbls.Controls.Add(Me.lbl13)
        Me.pLbls.Controls.Add(Me.lbl12)
        Me.pLbls.Controls.Add(Me.lbl11)
        Me.pLbls.Controls.Add(Me.lbl10)
        Me.pLbls.Controls.Add(Me.lbl9)
        Me.pLbls.Controls.Add(Me.lbl8)
        Me.pLbls.Controls.Add(Me.lbl7)
        Me.pLbls.Controls.Add(Me.lbl6)
        Me.pLbls.Controls.Add(Me.lbl5)
        Me.pLbls.Controls.Add(Me.lbl4)
        Me.pLbls.Controls.Add(Me.lbl3)
        Me.pLbls.Controls.Add(Me.lbl2)
        Me.pLbls.Controls.Add(Me.lbl1)
        Me.pLbls.Location = New System.Drawing.Point(5, 23)
        Me.pLbls.Name = "pLbls"
        Me.pLbls.Size = New System.Drawing.Size(157, 370)
        Me.pLbls.TabIndex = 29
        '
        'lbl14
        '
        Me.lbl14.Appearance.Options.UseTextOptions = True
        Me.lbl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl14.Location = New System.Drawing.Point(5, 343)
        Me.lbl14.Name = "lbl14"
        Me.lbl14.Size = New System.Drawing.Size(144, 13)
        Me.lbl14.TabIndex = 14
        Me.lbl14.Tag = "MultiCurrency"
        Me.lbl14.Text = "Multi Currency"
        '
        'lbl13
        '
        Me.lbl13.Appearance.Options.UseTextOptions = True
        Me.lbl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl13.Location = New System.Drawing.Point(5, 317)
        Me.lbl13.Name = "lbl13"
        Me.lbl13.Size = New System.Drawing.Size(144, 13)
        Me.lbl13.TabIndex = 13
        Me.lbl13.Tag = "AccountsIntegration"
        Me.lbl13.Text = "Accounts Integration"
        '
        'lbl12
        '
        Me.lbl12.Appearance.Options.UseTextOptions = True
        Me.lbl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl12.Location = New System.Drawing.Point(5, 291)
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Size = New System.Drawing.Size(144, 13)
        Me.lbl12.TabIndex = 12
        Me.lbl12.Tag = "Reporting"
        Me.lbl12.Text = "Reporting"
        '
        'lbl11
        '
        Me.lbl11.Appearance.Options.UseTextOptions = True
        Me.lbl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl11.Location = New System.Drawing.Point(5, 265)
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Size = New System.Drawing.Size(144, 13)
        Me.lbl11.TabIndex = 11
        Me.lbl11.Tag = "MobileWorker"
        Me.lbl11.Text = "Mobile Worker (PDA)"
        '
        'lbl10
        '
        Me.lbl10.Appearance.Options.UseTextOptions = True
        Me.lbl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl10.Location = New System.Drawing.Point(5, 239)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(144, 13)
        Me.lbl10.TabIndex = 10
        Me.lbl10.Tag = "GoodsIn"
        Me.lbl10.Text = "Goods In"
        '
        'lbl9
        '
        Me.lbl9.Appearance.Options.UseTextOptions = True
        Me.lbl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl9.Location = New System.Drawing.Point(5, 213)
        Me.lbl9.Name = "lbl9"
        Me.lbl9.Size = New System.Drawing.Size(144, 13)
        Me.lbl9.TabIndex = 9
        Me.lbl9.Tag = "InternetOrdering"
        Me.lbl9.Text = "Bellerophon LIVE"
        '
        'lbl8
        '
        Me.lbl8.Appearance.Options.UseTextOptions = True
        Me.lbl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl8.Location = New System.Drawing.Point(5, 187)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Size = New System.Drawing.Size(144, 13)
        Me.lbl8.TabIndex = 8
        Me.lbl8.Tag = "HRTraining"
        Me.lbl8.Text = "HR & Training"
        Me.lbl8.UseMnemonic = False
        '
        'lbl7
        '
        Me.lbl7.Appearance.Options.UseTextOptions = True
        Me.lbl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl7.Location = New System.Drawing.Point(5, 161)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Size = New System.Drawing.Size(144, 13)
        Me.lbl7.TabIndex = 7
        Me.lbl7.Tag = "CustomerServices"
        Me.lbl7.Text = "Customer Services"
        '
        'lbl6
        '
        Me.lbl6.Appearance.Options.UseTextOptions = True
        Me.lbl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl6.Location = New System.Drawing.Point(5, 135)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(144, 13)
        Me.lbl6.TabIndex = 6
        Me.lbl6.Tag = "StockMRP"
        Me.lbl6.Text = "Stock & MRP"
        Me.lbl6.UseMnemonic = False
        '
        'lbl5
        '
        Me.lbl5.Appearance.Options.UseTextOptions = True
        Me.lbl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl5.Location = New System.Drawing.Point(5, 109)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(144, 13)
        Me.lbl5.TabIndex = 5
        Me.lbl5.Tag = "Finance"
        Me.lbl5.Text = "Finance"
        '
        'lbl4
        '
        Me.lbl4.Appearance.Options.UseTextOptions = True
        Me.lbl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl4.Location = New System.Drawing.Point(5, 83)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(144, 13)
        Me.lbl4.TabIndex = 4
        Me.lbl4.Tag = "Dispatch"
        Me.lbl4.Text = "Dispatch"
        '
        'lbl3
        '
        Me.lbl3.Appearance.Options.UseTextOptions = True
        Me.lbl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl3.Location = New System.Drawing.Point(5, 57)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(144, 13)
        Me.lbl3.TabIndex = 3
        Me.lbl3.Tag = "CustomerManagement"
        Me.lbl3.Text = "Customer Management (CRM)"
        '
        'lbl2
        '
        Me.lbl2.Appearance.Options.UseTextOptions = True
        Me.lbl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl2.Location = New System.Drawing.Point(5, 31)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(144, 13)
        Me.lbl2.TabIndex = 2
        Me.lbl2.Tag = "Analysis"
        Me.lbl2.Text = "Analysis"
        '
        'lbl1
        '
        Me.lbl1.Appearance.Options.UseTextOptions = True
        Me.lbl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lbl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl1.Location = New System.Drawing.Point(5, 3)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(144, 13)
        Me.lbl1.TabIndex = 1
        Me.lbl1.Tag = "Manufacturing"
        Me.lbl1.Text = "Manufacturing"
        '
        'pKeys
        '
        Me.pKeys.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pKeys.Controls.Add(Me.txtMultiCur)
        Me.pKeys.Controls.Add(Me.txtAccInt)
        Me.pKeys.Controls.Add(Me.txtReporting)
        Me.pKeys.Controls.Add(Me.txtPDA)
        Me.pKeys.Controls.Add(Me.txtGoodsIn)
        Me.pKeys.Controls.Add(Me.txtWeb)
        Me.pKeys.Controls.Add(Me.txtHR)
        Me.pKeys.Controls.Add(Me.txtCustServ)
        Me.pKeys.Controls.Add(Me.txtStock)
        Me.pKeys.Controls.Add(Me.txtFinance)
        Me.pKeys.Controls.Add(Me.txtDispatch)
        Me.pKeys.Controls.Add(Me.txtCRM)
        Me.pKeys.Controls.Add(Me.txtAnalysis)
        Me.pKeys.Controls.Add(Me.txtManu)
        Me.pKeys.Location = New System.Drawing.Point(153, 20)
        Me.pKeys.Name = "pKeys"
        Me.pKeys.Size = New System.Drawing.Size(546, 373)
        Me.pKeys.TabIndex = 28
        '
        'txtMultiCur
        '
        Me.txtMultiCur.Location = New System.Drawing.Point(10, 343)
        Me.txtMultiCur.Name = "txtMultiCur"
        Me.txtMultiCur.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtMultiCur.Size = New System.Drawing.Size(528, 20)
        Me.txtMultiCur.TabIndex = 16
        Me.txtMultiCur.Tag = "14"
        '
        'txtAccInt
        '
        Me.txtAccInt.Location = New System.Drawing.Point(10, 317)
        Me.txtAccInt.Name = "txtAccInt"
        Me.txtAccInt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtAccInt.Size = New System.Drawing.Size(528, 20)
        Me.txtAccInt.TabIndex = 15
        Me.txtAccInt.Tag = "13"
        '
        'txtReporting
        '
        Me.txtReporting.Location = New System.Drawing.Point(10, 291)
        Me.txtReporting.Name = "txtReporting"
        Me.txtReporting.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtReporting.Size = New System.Drawing.Size(528, 20)
        Me.txtReporting.TabIndex = 14
        Me.txtReporting.Tag = "12"
        '
        'txtPDA
        '
        Me.txtPDA.Location = New System.Drawing.Point(10, 265)
        Me.txtPDA.Name = "txtPDA"
        Me.txtPDA.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtPDA.Size = New System.Drawing.Size(528, 20)
        Me.txtPDA.TabIndex = 13
        Me.txtPDA.Tag = "11"
        '
        'txtGoodsIn
        '
        Me.txtGoodsIn.Location = New System.Drawing.Point(10, 239)
        Me.txtGoodsIn.Name = "txtGoodsIn"
        Me.txtGoodsIn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtGoodsIn.Size = New System.Drawing.Size(528, 20)
        Me.txtGoodsIn.TabIndex = 12
        Me.txtGoodsIn.Tag = "10"
        '
        'txtWeb
        '
        Me.txtWeb.Location = New System.Drawing.Point(10, 213)
        Me.txtWeb.Name = "txtWeb"
        Me.txtWeb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtWeb.Size = New System.Drawing.Size(528, 20)
        Me.txtWeb.TabIndex = 11
        Me.txtWeb.Tag = "9"
        '
        'txtHR
        '
        Me.txtHR.Location = New System.Drawing.Point(10, 187)
        Me.txtHR.Name = "txtHR"
        Me.txtHR.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtHR.Size = New System.Drawing.Size(528, 20)
        Me.txtHR.TabIndex = 10
        Me.txtHR.Tag = "8"
        '
        'txtCustServ
        '
        Me.txtCustServ.Location = New System.Drawing.Point(10, 161)
        Me.txtCustServ.Name = "txtCustServ"
        Me.txtCustServ.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtCustServ.Size = New System.Drawing.Size(528, 20)
        Me.txtCustServ.TabIndex = 9
        Me.txtCustServ.Tag = "7"
        '
        'txtStock
        '
        Me.txtStock.Location = New System.Drawing.Point(10, 135)
        Me.txtStock.Name = "txtStock"
        Me.txtStock.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtStock.Size = New System.Drawing.Size(528, 20)
        Me.txtStock.TabIndex = 8
        Me.txtStock.Tag = "6"
        '
        'txtFinance
        '
        Me.txtFinance.Location = New System.Drawing.Point(10, 109)
        Me.txtFinance.Name = "txtFinance"
        Me.txtFinance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtFinance.Size = New System.Drawing.Size(528, 20)
        Me.txtFinance.TabIndex = 7
        Me.txtFinance.Tag = "5"
        '
        'txtDispatch
        '
        Me.txtDispatch.Location = New System.Drawing.Point(10, 83)
        Me.txtDispatch.Name = "txtDispatch"
        Me.txtDispatch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtDispatch.Size = New System.Drawing.Size(528, 20)
        Me.txtDispatch.TabIndex = 6
        Me.txtDispatch.Tag = "4"
        '
        'txtCRM
        '
        Me.txtCRM.Location = New System.Drawing.Point(10, 57)
        Me.txtCRM.Name = "txtCRM"
        Me.txtCRM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtCRM.Size = New System.Drawing.Size(528, 20)
        Me.txtCRM.TabIndex = 5
        Me.txtCRM.Tag = "3"
        '
        'txtAnalysis
        '
        Me.txtAnalysis.Location = New System.Drawing.Point(10, 31)
        Me.txtAnalysis.Name = "txtAnalysis"
        Me.txtAnalysis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtAnalysis.Size = New System.Drawing.Size(528, 20)
        Me.txtAnalysis.TabIndex = 4
        Me.txtAnalysis.Tag = "2"
        '
        'txtManu
        '
        Me.txtManu.Location = New System.Drawing.Point(10, 3)
        Me.txtManu.Name = "txtManu"
        Me.txtManu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtManu.Size = New System.Drawing.Size(528, 20)
        Me.txtManu.TabIndex = 3
        Me.txtManu.Tag = "1"
        '
        'gcMain
        '
        Me.gcMain.Controls.Add(Me.LabelControl1)
        Me.gcMain.Controls.Add(Me.HyperLinkEdit1)
        Me.gcMain.Controls.Add(Me.btnActivate)
        Me.gcMain.Controls.Add(Me.txtCompNameKey)
        Me.gcMain.Controls.Add(Me.btnReLoad)
        Me.gcMain.Controls.Add(Me.txtNoOfUsers)
        Me.gcMain.Controls.Add(Me.txtSysVer)
        Me.gcMain.Controls.Add(Me.txtCompName)
        Me.gcMain.Controls.Add(Me.txtSysVerKey)
        Me.gcMain.Controls.Add(Me.LabelControl17)
        Me.gcMain.Controls.Add(Me.LabelControl16)
        Me.gcMain.Controls.Add(Me.LabelControl15)
        Me.gcMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.gcMain.Location = New System.Drawing.Point(0, 0)
        Me.gcMain.Name = "gcMain"
        Me.gcMain.Size = New System.Drawing.Size(938, 122)
        Me.gcMain.TabIndex = 1
        Me.gcMain.Text = "General Information"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(448, 100)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(185, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Click this link to register your product"
        '
        'HyperLinkEdit1
        '
        Me.HyperLinkEdit1.EditValue = "www.registration.example/register.html"
        Me.HyperLinkEdit1.Location = New System.Drawing.Point(630, 97)
        Me.HyperLinkEdit1.Name = "HyperLinkEdit1"
        Me.HyperLinkEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.HyperLinkEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HyperLinkEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit1.Properties.ReadOnly = True
        Me.HyperLinkEdit1.Size = New System.Drawing.Size(217, 18)
        Me.HyperLinkEdit1.TabIndex = 14
        Me.HyperLinkEdit1.TabStop = False
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(708, 66)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(119, 25)
        Me.btnActivate.TabIndex = 13
        Me.btnActivate.TabStop = False
        Me.btnActivate.Text = "Activate"
        '
        'txtCompNameKey
        '
        Me.txtCompNameKey.Location = New System.Drawing.Point(163, 23)
        Me.txtCompNameKey.Name = "txtCompNameKey"
        Me.txtCompNameKey.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtCompNameKey.Size = New System.Drawing.Size(528, 20)
        Me.txtCompNameKey.TabIndex = 1
        '
        'btnReLoad
        '
        Me.btnReLoad.Location = New System.Drawing.Point(708, 23)
        Me.btnReLoad.Name = "btnReLoad"
        Me.btnReLoad.Size = New System.Drawing.Size(119, 25)
        Me.btnReLoad.TabIndex = 11
        Me.btnReLoad.TabStop = False
        Me.btnReLoad.Text = "Re-Load All Keys"
        '
        'txtNoOfUsers
        '
        Me.txtNoOfUsers.Location = New System.Drawing.Point(367, 97)
        Me.txtNoOfUsers.Name = "txtNoOfUsers"
        Me.txtNoOfUsers.Properties.ReadOnly = True
        Me.txtNoOfUsers.Size = New System.Drawing.Size(75, 20)
        Me.txtNoOfUsers.TabIndex = 10
        Me.txtNoOfUsers.TabStop = False
        '
        'txtSysVer
        '
        Me.txtSysVer.Location = New System.Drawing.Point(163, 97)
        Me.txtSysVer.Name = "txtSysVer"
        Me.txtSysVer.Properties.ReadOnly = True
        Me.txtSysVer.Size = New System.Drawing.Size(122, 20)
        Me.txtSysVer.TabIndex = 9
        Me.txtSysVer.TabStop = False
        '
        'txtCompName
        '
        Me.txtCompName.Location = New System.Drawing.Point(163, 46)
        Me.txtCompName.Name = "txtCompName"
        Me.txtCompName.Properties.ReadOnly = True
        Me.txtCompName.Size = New System.Drawing.Size(528, 20)
        Me.txtCompName.TabIndex = 7
        Me.txtCompName.TabStop = False
        '
        'txtSysVerKey
        '
        Me.txtSysVerKey.Location = New System.Drawing.Point(163, 71)
        Me.txtSysVerKey.Name = "txtSysVerKey"
        Me.txtSysVerKey.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Update Key", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleRight, Nothing)})
        Me.txtSysVerKey.Size = New System.Drawing.Size(528, 20)
        Me.txtSysVerKey.TabIndex = 2
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(289, 100)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl17.TabIndex = 4
        Me.LabelControl17.Text = "No of Users"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Location = New System.Drawing.Point(66, 74)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl16.TabIndex = 3
        Me.LabelControl16.Text = "System Version"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Location = New System.Drawing.Point(51, 26)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl15.TabIndex = 2
        Me.LabelControl15.Text = "Company Name"
        '
        'frmSystemModules
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 570)
        Me.ControlBox = False
        Me.Controls.Add(Me.gcKeys)
        Me.Controls.Add(Me.gcMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSystemModules"
        Me.ShowInTaskbar = False
        CType(Me.gcKeys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcKeys.ResumeLayout(False)
        CType(Me.pLbls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pLbls.ResumeLayout(False)
        CType(Me.pKeys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pKeys.ResumeLayout(False)
        CType(Me.txtMultiCur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccInt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReporting.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPDA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGoodsIn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWeb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustServ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStock.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFinance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDispatch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCRM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnalysis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtManu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcMain.ResumeLayout(False)
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompNameKey.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoOfUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSysVer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSysVerKey.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gcKeys As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lbl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtManu As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtMultiCur As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtAccInt As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtReporting As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtPDA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtGoodsIn As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtWeb As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtHR As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCustServ As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtStock As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFinance As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtDispatch As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtCRM As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtAnalysis As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lbl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcMain As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCompName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSysVerKey As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents pKeys As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtSysVer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNoOfUsers As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pLbls As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnReLoad As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCompNameKey As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnActivate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HyperLinkEdit1 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
