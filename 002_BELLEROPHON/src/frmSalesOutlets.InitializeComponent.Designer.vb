Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports App_Classes.Transactions
Imports System.Speech.Synthesis

Partial Public Class frmSalesOutlets
  Inherits DevExpress.XtraEditors.XtraForm


#Region " Constants "

#End Region

#Region " Private Members "

#End Region

#Region " Enumerators "


#End Region

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.pTop = New System.Windows.Forms.Panel()
    Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
    Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
    Me.GridOutlets = New DevExpress.XtraGrid.GridControl()
    Me.GridViewOutlets = New DevExpress.XtraGrid.Views.Grid.GridView()
    Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton()
    Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton()
    Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton()
    Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
    Me.txtOutletNo = New DevExpress.XtraEditors.TextEdit()
    Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
    Me.lblCredLimit = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
    Me.txtAccNo = New DevExpress.XtraEditors.TextEdit()
    Me.txtOutletName = New DevExpress.XtraEditors.TextEdit()
    Me.txtCredLimit = New DevExpress.XtraEditors.TextEdit()
    Me.cboxStatus = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.cboxType = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
    Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
    Me.bePostCode = New DevExpress.XtraEditors.ButtonEdit()
    Me.cboxTitle = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.txtSurname = New DevExpress.XtraEditors.TextEdit()
    Me.txtForename = New DevExpress.XtraEditors.TextEdit()
    Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
    Me.txtWeb = New DevExpress.XtraEditors.TextEdit()
    Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
    Me.txtMobNo = New DevExpress.XtraEditors.TextEdit()
    Me.txtFaxNo = New DevExpress.XtraEditors.TextEdit()
    Me.txtTelNo = New DevExpress.XtraEditors.TextEdit()
    Me.txtAdd5 = New DevExpress.XtraEditors.TextEdit()
    Me.txtAdd4 = New DevExpress.XtraEditors.TextEdit()
    Me.txtAdd3 = New DevExpress.XtraEditors.TextEdit()
    Me.txtAdd2 = New DevExpress.XtraEditors.TextEdit()
    Me.txtAdd1 = New DevExpress.XtraEditors.TextEdit()
    Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
    Me.btnClear = New DevExpress.XtraEditors.SimpleButton()
    Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
    Me.xtcOutletMain = New DevExpress.XtraTab.XtraTabControl()
    Me.xtpMain = New DevExpress.XtraTab.XtraTabPage()
    Me.seDisc = New DevExpress.XtraEditors.SpinEdit()
    Me.seDispDisc = New DevExpress.XtraEditors.SpinEdit()
    Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
    Me.cboxDivision = New DevExpress.XtraEditors.ComboBoxEdit()
    Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
    Me.seMarkUp = New DevExpress.XtraEditors.SpinEdit()
    Me.xtpRangeDisc = New DevExpress.XtraTab.XtraTabPage()
    Me.seAddDisp = New DevExpress.XtraEditors.SpinEdit()
    Me.seAddStan = New DevExpress.XtraEditors.SpinEdit()
    Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
    Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
    Me.btnRemoveTickRanges = New DevExpress.XtraEditors.SimpleButton()
    Me.btnAddTickRanges = New DevExpress.XtraEditors.SimpleButton()
    Me.gcRanges = New DevExpress.XtraGrid.GridControl()
    Me.gvRanges = New DevExpress.XtraGrid.Views.Grid.GridView()
    Me.gcRangeDisc = New DevExpress.XtraGrid.GridControl()
    Me.gvRangeDisc = New DevExpress.XtraGrid.Views.Grid.GridView()
    Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
    Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
    Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
    Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
    Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
    Me.bbiTickAll = New DevExpress.XtraBars.BarButtonItem()
    Me.bbiUnTick = New DevExpress.XtraBars.BarButtonItem()
    Me.bbiInvertTick = New DevExpress.XtraBars.BarButtonItem()
    Me.bbiTickCatalogue = New DevExpress.XtraBars.BarButtonItem()
    Me.bbiUnTickCatalogue = New DevExpress.XtraBars.BarButtonItem()
    Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
    Me.pTop.SuspendLayout()
    CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupControl1.SuspendLayout()
    CType(Me.GridOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridViewOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtOutletNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAccNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtOutletName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCredLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboxStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboxType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupControl2.SuspendLayout()
    CType(Me.bePostCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboxTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtSurname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtForename.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtWeb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtMobNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTelNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAdd5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAdd4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAdd3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAdd2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAdd1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupControl3.SuspendLayout()
    CType(Me.xtcOutletMain, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.xtcOutletMain.SuspendLayout()
    Me.xtpMain.SuspendLayout()
    CType(Me.seDisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.seDispDisc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboxDivision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.seMarkUp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.xtpRangeDisc.SuspendLayout()
    CType(Me.seAddDisp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.seAddStan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.gcRanges, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.gvRanges, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.gcRangeDisc, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.gvRangeDisc, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'pTop
    '
    Me.pTop.Controls.Add(Me.LabelControl3)
    Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.pTop.Location = New System.Drawing.Point(0, 0)
    Me.pTop.Name = "pTop"
    Me.pTop.Size = New System.Drawing.Size(868, 13)
    Me.pTop.TabIndex = 7
    '
    'LabelControl3
    '
    Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelControl3.Appearance.Options.UseFont = True
    Me.LabelControl3.Appearance.Options.UseTextOptions = True
    Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
    Me.LabelControl3.Name = "LabelControl3"
    Me.LabelControl3.Size = New System.Drawing.Size(868, 13)
    Me.LabelControl3.TabIndex = 9
    Me.LabelControl3.Text = "Sales Outlets"
    Me.LabelControl3.UseMnemonic = False
    '
    'GroupControl1
    '
    Me.GroupControl1.Controls.Add(Me.GridOutlets)
    Me.GroupControl1.Controls.Add(Me.btnRefresh)
    Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Left
    Me.GroupControl1.Location = New System.Drawing.Point(0, 13)
    Me.GroupControl1.Name = "GroupControl1"
    Me.GroupControl1.Size = New System.Drawing.Size(192, 505)
    Me.GroupControl1.TabIndex = 19
    Me.GroupControl1.Text = "Current Sales Outlets"
    '
    'GridOutlets
    '
    Me.GridOutlets.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridOutlets.Location = New System.Drawing.Point(2, 20)
    Me.GridOutlets.MainView = Me.GridViewOutlets
    Me.GridOutlets.Name = "GridOutlets"
    Me.GridOutlets.Size = New System.Drawing.Size(188, 459)
    Me.GridOutlets.TabIndex = 8
    Me.GridOutlets.TabStop = False
    Me.GridOutlets.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewOutlets})
    '
    'GridViewOutlets
    '
    Me.GridViewOutlets.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
    Me.GridViewOutlets.GridControl = Me.GridOutlets
    Me.GridViewOutlets.Name = "GridViewOutlets"
    Me.GridViewOutlets.OptionsBehavior.Editable = False
    Me.GridViewOutlets.OptionsSelection.EnableAppearanceFocusedCell = False
    Me.GridViewOutlets.OptionsView.ColumnAutoWidth = False
    Me.GridViewOutlets.OptionsView.ShowGroupPanel = False
    Me.GridViewOutlets.OptionsView.ShowIndicator = False
    '
    'btnRefresh
    '
    Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.btnRefresh.Location = New System.Drawing.Point(2, 479)
    Me.btnRefresh.Name = "btnRefresh"
    Me.btnRefresh.Size = New System.Drawing.Size(188, 24)
    Me.btnRefresh.TabIndex = 23
    Me.btnRefresh.Text = "Refresh List"
    '
    'btnAddNew
    '
    Me.btnAddNew.Appearance.Options.UseTextOptions = True
    Me.btnAddNew.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.btnAddNew.Location = New System.Drawing.Point(88, 219)
    Me.btnAddNew.Name = "btnAddNew"
    Me.btnAddNew.Size = New System.Drawing.Size(104, 24)
    Me.btnAddNew.TabIndex = 23
    Me.btnAddNew.Text = "Add New"
    '
    'btnUpdate
    '
    Me.btnUpdate.Appearance.Options.UseTextOptions = True
    Me.btnUpdate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.btnUpdate.Location = New System.Drawing.Point(216, 219)
    Me.btnUpdate.Name = "btnUpdate"
    Me.btnUpdate.Size = New System.Drawing.Size(104, 24)
    Me.btnUpdate.TabIndex = 24
    Me.btnUpdate.Text = "Update"
    '
    'LabelControl1
    '
    Me.LabelControl1.Appearance.Options.UseTextOptions = True
    Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl1.Location = New System.Drawing.Point(3, 5)
    Me.LabelControl1.Name = "LabelControl1"
    Me.LabelControl1.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl1.TabIndex = 25
    Me.LabelControl1.Text = "Outlet No"
    '
    'txtOutletNo
    '
    Me.txtOutletNo.Location = New System.Drawing.Point(83, 5)
    Me.txtOutletNo.Name = "txtOutletNo"
    Me.txtOutletNo.Size = New System.Drawing.Size(80, 20)
    Me.txtOutletNo.TabIndex = 0
    '
    'LabelControl2
    '
    Me.LabelControl2.Appearance.Options.UseTextOptions = True
    Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl2.Location = New System.Drawing.Point(3, 29)
    Me.LabelControl2.Name = "LabelControl2"
    Me.LabelControl2.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl2.TabIndex = 27
    Me.LabelControl2.Text = "Account No"
    '
    'LabelControl4
    '
    Me.LabelControl4.Appearance.Options.UseTextOptions = True
    Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl4.Location = New System.Drawing.Point(3, 53)
    Me.LabelControl4.Name = "LabelControl4"
    Me.LabelControl4.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl4.TabIndex = 28
    Me.LabelControl4.Text = "Outlet Name"
    '
    'lblCredLimit
    '
    Me.lblCredLimit.Appearance.Options.UseTextOptions = True
    Me.lblCredLimit.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.lblCredLimit.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.lblCredLimit.Location = New System.Drawing.Point(3, 77)
    Me.lblCredLimit.Name = "lblCredLimit"
    Me.lblCredLimit.Size = New System.Drawing.Size(72, 16)
    Me.lblCredLimit.TabIndex = 29
    Me.lblCredLimit.Text = "Credit Limit"
    '
    'LabelControl6
    '
    Me.LabelControl6.Appearance.Options.UseTextOptions = True
    Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl6.Location = New System.Drawing.Point(3, 102)
    Me.LabelControl6.Name = "LabelControl6"
    Me.LabelControl6.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl6.TabIndex = 30
    Me.LabelControl6.Text = "Status"
    '
    'LabelControl7
    '
    Me.LabelControl7.Appearance.Options.UseTextOptions = True
    Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl7.Location = New System.Drawing.Point(3, 126)
    Me.LabelControl7.Name = "LabelControl7"
    Me.LabelControl7.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl7.TabIndex = 31
    Me.LabelControl7.Text = "Type"
    '
    'txtAccNo
    '
    Me.txtAccNo.Location = New System.Drawing.Point(83, 29)
    Me.txtAccNo.Name = "txtAccNo"
    Me.txtAccNo.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtAccNo.Properties.MaxLength = 10
    Me.txtAccNo.Size = New System.Drawing.Size(80, 20)
    Me.txtAccNo.TabIndex = 1
    '
    'txtOutletName
    '
    Me.txtOutletName.Location = New System.Drawing.Point(83, 53)
    Me.txtOutletName.Name = "txtOutletName"
    Me.txtOutletName.Properties.MaxLength = 50
    Me.txtOutletName.Size = New System.Drawing.Size(160, 20)
    Me.txtOutletName.TabIndex = 2
    '
    'txtCredLimit
    '
    Me.txtCredLimit.Location = New System.Drawing.Point(83, 77)
    Me.txtCredLimit.Name = "txtCredLimit"
    Me.txtCredLimit.Size = New System.Drawing.Size(80, 20)
    Me.txtCredLimit.TabIndex = 3
    '
    'cboxStatus
    '
    Me.cboxStatus.Location = New System.Drawing.Point(83, 102)
    Me.cboxStatus.Name = "cboxStatus"
    Me.cboxStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cboxStatus.Size = New System.Drawing.Size(96, 20)
    Me.cboxStatus.TabIndex = 4
    '
    'cboxType
    '
    Me.cboxType.Location = New System.Drawing.Point(83, 126)
    Me.cboxType.Name = "cboxType"
    Me.cboxType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cboxType.Size = New System.Drawing.Size(160, 20)
    Me.cboxType.TabIndex = 5
    '
    'LabelControl8
    '
    Me.LabelControl8.Appearance.Options.UseTextOptions = True
    Me.LabelControl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl8.Location = New System.Drawing.Point(251, 32)
    Me.LabelControl8.Name = "LabelControl8"
    Me.LabelControl8.Size = New System.Drawing.Size(104, 16)
    Me.LabelControl8.TabIndex = 37
    Me.LabelControl8.Text = "Standard Disc %"
    '
    'LabelControl9
    '
    Me.LabelControl9.Appearance.Options.UseTextOptions = True
    Me.LabelControl9.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl9.Location = New System.Drawing.Point(275, 8)
    Me.LabelControl9.Name = "LabelControl9"
    Me.LabelControl9.Size = New System.Drawing.Size(80, 16)
    Me.LabelControl9.TabIndex = 38
    Me.LabelControl9.Text = "Markup Factor"
    '
    'GroupControl2
    '
    Me.GroupControl2.Controls.Add(Me.bePostCode)
    Me.GroupControl2.Controls.Add(Me.cboxTitle)
    Me.GroupControl2.Controls.Add(Me.txtSurname)
    Me.GroupControl2.Controls.Add(Me.txtForename)
    Me.GroupControl2.Controls.Add(Me.LabelControl23)
    Me.GroupControl2.Controls.Add(Me.LabelControl22)
    Me.GroupControl2.Controls.Add(Me.LabelControl21)
    Me.GroupControl2.Controls.Add(Me.btnAddNew)
    Me.GroupControl2.Controls.Add(Me.btnUpdate)
    Me.GroupControl2.Controls.Add(Me.txtWeb)
    Me.GroupControl2.Controls.Add(Me.txtEmail)
    Me.GroupControl2.Controls.Add(Me.txtMobNo)
    Me.GroupControl2.Controls.Add(Me.txtFaxNo)
    Me.GroupControl2.Controls.Add(Me.txtTelNo)
    Me.GroupControl2.Controls.Add(Me.txtAdd5)
    Me.GroupControl2.Controls.Add(Me.txtAdd4)
    Me.GroupControl2.Controls.Add(Me.txtAdd3)
    Me.GroupControl2.Controls.Add(Me.txtAdd2)
    Me.GroupControl2.Controls.Add(Me.txtAdd1)
    Me.GroupControl2.Controls.Add(Me.LabelControl20)
    Me.GroupControl2.Controls.Add(Me.LabelControl19)
    Me.GroupControl2.Controls.Add(Me.LabelControl18)
    Me.GroupControl2.Controls.Add(Me.LabelControl17)
    Me.GroupControl2.Controls.Add(Me.LabelControl16)
    Me.GroupControl2.Controls.Add(Me.LabelControl15)
    Me.GroupControl2.Controls.Add(Me.LabelControl14)
    Me.GroupControl2.Controls.Add(Me.LabelControl13)
    Me.GroupControl2.Controls.Add(Me.LabelControl12)
    Me.GroupControl2.Controls.Add(Me.LabelControl11)
    Me.GroupControl2.Controls.Add(Me.LabelControl10)
    Me.GroupControl2.Controls.Add(Me.btnClear)
    Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GroupControl2.Location = New System.Drawing.Point(192, 257)
    Me.GroupControl2.Name = "GroupControl2"
    Me.GroupControl2.Size = New System.Drawing.Size(676, 261)
    Me.GroupControl2.TabIndex = 39
    Me.GroupControl2.Text = "Outlet Address Details"
    '
    'bePostCode
    '
    Me.bePostCode.EditValue = ""
    Me.bePostCode.Location = New System.Drawing.Point(88, 145)
    Me.bePostCode.Name = "bePostCode"
    Me.bePostCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.bePostCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.bePostCode.Properties.MaxLength = 10
    Me.bePostCode.Size = New System.Drawing.Size(80, 20)
    Me.bePostCode.TabIndex = 14
    '
    'cboxTitle
    '
    Me.cboxTitle.Location = New System.Drawing.Point(344, 145)
    Me.cboxTitle.Name = "cboxTitle"
    Me.cboxTitle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cboxTitle.Properties.MaxLength = 30
    Me.cboxTitle.Size = New System.Drawing.Size(72, 20)
    Me.cboxTitle.TabIndex = 20
    '
    'txtSurname
    '
    Me.txtSurname.Location = New System.Drawing.Point(344, 193)
    Me.txtSurname.Name = "txtSurname"
    Me.txtSurname.Properties.MaxLength = 20
    Me.txtSurname.Size = New System.Drawing.Size(160, 20)
    Me.txtSurname.TabIndex = 22
    '
    'txtForename
    '
    Me.txtForename.Location = New System.Drawing.Point(344, 169)
    Me.txtForename.Name = "txtForename"
    Me.txtForename.Properties.MaxLength = 20
    Me.txtForename.Size = New System.Drawing.Size(160, 20)
    Me.txtForename.TabIndex = 21
    '
    'LabelControl23
    '
    Me.LabelControl23.Appearance.Options.UseTextOptions = True
    Me.LabelControl23.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl23.Location = New System.Drawing.Point(232, 193)
    Me.LabelControl23.Name = "LabelControl23"
    Me.LabelControl23.Size = New System.Drawing.Size(104, 16)
    Me.LabelControl23.TabIndex = 64
    Me.LabelControl23.Text = "Contact Surname"
    '
    'LabelControl22
    '
    Me.LabelControl22.Appearance.Options.UseTextOptions = True
    Me.LabelControl22.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl22.Location = New System.Drawing.Point(232, 169)
    Me.LabelControl22.Name = "LabelControl22"
    Me.LabelControl22.Size = New System.Drawing.Size(104, 16)
    Me.LabelControl22.TabIndex = 63
    Me.LabelControl22.Text = "Contact Forename"
    '
    'LabelControl21
    '
    Me.LabelControl21.Appearance.Options.UseTextOptions = True
    Me.LabelControl21.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl21.Location = New System.Drawing.Point(264, 145)
    Me.LabelControl21.Name = "LabelControl21"
    Me.LabelControl21.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl21.TabIndex = 62
    Me.LabelControl21.Text = "Contact Title"
    '
    'txtWeb
    '
    Me.txtWeb.Location = New System.Drawing.Point(344, 121)
    Me.txtWeb.Name = "txtWeb"
    Me.txtWeb.Properties.MaxLength = 50
    Me.txtWeb.Size = New System.Drawing.Size(160, 20)
    Me.txtWeb.TabIndex = 19
    '
    'txtEmail
    '
    Me.txtEmail.Location = New System.Drawing.Point(344, 97)
    Me.txtEmail.Name = "txtEmail"
    Me.txtEmail.Properties.MaxLength = 50
    Me.txtEmail.Size = New System.Drawing.Size(160, 20)
    Me.txtEmail.TabIndex = 18
    '
    'txtMobNo
    '
    Me.txtMobNo.Location = New System.Drawing.Point(344, 73)
    Me.txtMobNo.Name = "txtMobNo"
    Me.txtMobNo.Properties.MaxLength = 15
    Me.txtMobNo.Size = New System.Drawing.Size(88, 20)
    Me.txtMobNo.TabIndex = 17
    '
    'txtFaxNo
    '
    Me.txtFaxNo.Location = New System.Drawing.Point(344, 49)
    Me.txtFaxNo.Name = "txtFaxNo"
    Me.txtFaxNo.Properties.MaxLength = 15
    Me.txtFaxNo.Size = New System.Drawing.Size(88, 20)
    Me.txtFaxNo.TabIndex = 16
    '
    'txtTelNo
    '
    Me.txtTelNo.Location = New System.Drawing.Point(344, 25)
    Me.txtTelNo.Name = "txtTelNo"
    Me.txtTelNo.Properties.MaxLength = 15
    Me.txtTelNo.Size = New System.Drawing.Size(88, 20)
    Me.txtTelNo.TabIndex = 15
    '
    'txtAdd5
    '
    Me.txtAdd5.Location = New System.Drawing.Point(88, 121)
    Me.txtAdd5.Name = "txtAdd5"
    Me.txtAdd5.Properties.MaxLength = 50
    Me.txtAdd5.Size = New System.Drawing.Size(160, 20)
    Me.txtAdd5.TabIndex = 13
    '
    'txtAdd4
    '
    Me.txtAdd4.Location = New System.Drawing.Point(88, 97)
    Me.txtAdd4.Name = "txtAdd4"
    Me.txtAdd4.Properties.MaxLength = 50
    Me.txtAdd4.Size = New System.Drawing.Size(160, 20)
    Me.txtAdd4.TabIndex = 12
    '
    'txtAdd3
    '
    Me.txtAdd3.Location = New System.Drawing.Point(88, 73)
    Me.txtAdd3.Name = "txtAdd3"
    Me.txtAdd3.Properties.MaxLength = 50
    Me.txtAdd3.Size = New System.Drawing.Size(160, 20)
    Me.txtAdd3.TabIndex = 11
    '
    'txtAdd2
    '
    Me.txtAdd2.Location = New System.Drawing.Point(88, 49)
    Me.txtAdd2.Name = "txtAdd2"
    Me.txtAdd2.Properties.MaxLength = 50
    Me.txtAdd2.Size = New System.Drawing.Size(160, 20)
    Me.txtAdd2.TabIndex = 10
    '
    'txtAdd1
    '
    Me.txtAdd1.Location = New System.Drawing.Point(88, 25)
    Me.txtAdd1.Name = "txtAdd1"
    Me.txtAdd1.Properties.MaxLength = 50
    Me.txtAdd1.Size = New System.Drawing.Size(160, 20)
    Me.txtAdd1.TabIndex = 9
    '
    'LabelControl20
    '
    Me.LabelControl20.Appearance.Options.UseTextOptions = True
    Me.LabelControl20.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl20.Location = New System.Drawing.Point(264, 121)
    Me.LabelControl20.Name = "LabelControl20"
    Me.LabelControl20.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl20.TabIndex = 49
    Me.LabelControl20.Text = "Website"
    '
    'LabelControl19
    '
    Me.LabelControl19.Appearance.Options.UseTextOptions = True
    Me.LabelControl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl19.Location = New System.Drawing.Point(264, 97)
    Me.LabelControl19.Name = "LabelControl19"
    Me.LabelControl19.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl19.TabIndex = 48
    Me.LabelControl19.Text = "Email"
    '
    'LabelControl18
    '
    Me.LabelControl18.Appearance.Options.UseTextOptions = True
    Me.LabelControl18.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl18.Location = New System.Drawing.Point(264, 73)
    Me.LabelControl18.Name = "LabelControl18"
    Me.LabelControl18.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl18.TabIndex = 47
    Me.LabelControl18.Text = "Mobile No"
    '
    'LabelControl17
    '
    Me.LabelControl17.Appearance.Options.UseTextOptions = True
    Me.LabelControl17.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl17.Location = New System.Drawing.Point(264, 49)
    Me.LabelControl17.Name = "LabelControl17"
    Me.LabelControl17.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl17.TabIndex = 46
    Me.LabelControl17.Text = "Fax No"
    '
    'LabelControl16
    '
    Me.LabelControl16.Appearance.Options.UseTextOptions = True
    Me.LabelControl16.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl16.Location = New System.Drawing.Point(264, 25)
    Me.LabelControl16.Name = "LabelControl16"
    Me.LabelControl16.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl16.TabIndex = 45
    Me.LabelControl16.Text = "Tel No"
    '
    'LabelControl15
    '
    Me.LabelControl15.Appearance.Options.UseTextOptions = True
    Me.LabelControl15.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl15.Location = New System.Drawing.Point(8, 145)
    Me.LabelControl15.Name = "LabelControl15"
    Me.LabelControl15.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl15.TabIndex = 44
    Me.LabelControl15.Text = "Post Code"
    '
    'LabelControl14
    '
    Me.LabelControl14.Appearance.Options.UseTextOptions = True
    Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl14.Location = New System.Drawing.Point(8, 121)
    Me.LabelControl14.Name = "LabelControl14"
    Me.LabelControl14.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl14.TabIndex = 43
    Me.LabelControl14.Text = "County"
    '
    'LabelControl13
    '
    Me.LabelControl13.Appearance.Options.UseTextOptions = True
    Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl13.Location = New System.Drawing.Point(8, 97)
    Me.LabelControl13.Name = "LabelControl13"
    Me.LabelControl13.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl13.TabIndex = 42
    Me.LabelControl13.Text = "Town"
    '
    'LabelControl12
    '
    Me.LabelControl12.Appearance.Options.UseTextOptions = True
    Me.LabelControl12.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl12.Location = New System.Drawing.Point(8, 73)
    Me.LabelControl12.Name = "LabelControl12"
    Me.LabelControl12.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl12.TabIndex = 41
    Me.LabelControl12.Text = "Locality"
    '
    'LabelControl11
    '
    Me.LabelControl11.Appearance.Options.UseTextOptions = True
    Me.LabelControl11.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl11.Location = New System.Drawing.Point(8, 49)
    Me.LabelControl11.Name = "LabelControl11"
    Me.LabelControl11.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl11.TabIndex = 40
    Me.LabelControl11.Text = "Street"
    '
    'LabelControl10
    '
    Me.LabelControl10.Appearance.Options.UseTextOptions = True
    Me.LabelControl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl10.Location = New System.Drawing.Point(8, 25)
    Me.LabelControl10.Name = "LabelControl10"
    Me.LabelControl10.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl10.TabIndex = 39
    Me.LabelControl10.Text = "Property"
    '
    'btnClear
    '
    Me.btnClear.Appearance.Options.UseTextOptions = True
    Me.btnClear.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.btnClear.Location = New System.Drawing.Point(344, 219)
    Me.btnClear.Name = "btnClear"
    Me.btnClear.Size = New System.Drawing.Size(104, 24)
    Me.btnClear.TabIndex = 25
    Me.btnClear.Text = "Clear Details"
    '
    'GroupControl3
    '
    Me.GroupControl3.Controls.Add(Me.xtcOutletMain)
    Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Top
    Me.GroupControl3.Location = New System.Drawing.Point(192, 13)
    Me.GroupControl3.Name = "GroupControl3"
    Me.GroupControl3.Size = New System.Drawing.Size(676, 244)
    Me.GroupControl3.TabIndex = 40
    Me.GroupControl3.Text = "Outlet Main Details"
    '
    'xtcOutletMain
    '
    Me.xtcOutletMain.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.xtcOutletMain.AppearancePage.HeaderActive.Options.UseFont = True
    Me.xtcOutletMain.Dock = System.Windows.Forms.DockStyle.Fill
    Me.xtcOutletMain.Location = New System.Drawing.Point(2, 20)
    Me.xtcOutletMain.Name = "xtcOutletMain"
    Me.xtcOutletMain.SelectedTabPage = Me.xtpMain
    Me.xtcOutletMain.Size = New System.Drawing.Size(672, 222)
    Me.xtcOutletMain.TabIndex = 0
    Me.xtcOutletMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpMain, Me.xtpRangeDisc})
    '
    'xtpMain
    '
    Me.xtpMain.Controls.Add(Me.seDisc)
    Me.xtpMain.Controls.Add(Me.cboxStatus)
    Me.xtpMain.Controls.Add(Me.LabelControl9)
    Me.xtpMain.Controls.Add(Me.seDispDisc)
    Me.xtpMain.Controls.Add(Me.LabelControl5)
    Me.xtpMain.Controls.Add(Me.txtAccNo)
    Me.xtpMain.Controls.Add(Me.LabelControl8)
    Me.xtpMain.Controls.Add(Me.LabelControl7)
    Me.xtpMain.Controls.Add(Me.LabelControl6)
    Me.xtpMain.Controls.Add(Me.txtCredLimit)
    Me.xtpMain.Controls.Add(Me.cboxDivision)
    Me.xtpMain.Controls.Add(Me.lblCredLimit)
    Me.xtpMain.Controls.Add(Me.LabelControl24)
    Me.xtpMain.Controls.Add(Me.LabelControl4)
    Me.xtpMain.Controls.Add(Me.seMarkUp)
    Me.xtpMain.Controls.Add(Me.cboxType)
    Me.xtpMain.Controls.Add(Me.txtOutletName)
    Me.xtpMain.Controls.Add(Me.LabelControl2)
    Me.xtpMain.Controls.Add(Me.LabelControl1)
    Me.xtpMain.Controls.Add(Me.txtOutletNo)
    Me.xtpMain.Name = "xtpMain"
    Me.xtpMain.Size = New System.Drawing.Size(663, 192)
    Me.xtpMain.Text = "Main Info"
    '
    'seDisc
    '
    Me.seDisc.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seDisc.Location = New System.Drawing.Point(363, 32)
    Me.seDisc.Name = "seDisc"
    Me.seDisc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.seDisc.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
    Me.seDisc.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, -2147483648})
    Me.seDisc.Size = New System.Drawing.Size(48, 20)
    Me.seDisc.TabIndex = 8
    '
    'seDispDisc
    '
    Me.seDispDisc.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seDispDisc.Location = New System.Drawing.Point(363, 58)
    Me.seDispDisc.Name = "seDispDisc"
    Me.seDispDisc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.seDispDisc.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
    Me.seDispDisc.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, -2147483648})
    Me.seDispDisc.Size = New System.Drawing.Size(48, 20)
    Me.seDispDisc.TabIndex = 9
    '
    'LabelControl5
    '
    Me.LabelControl5.Appearance.Options.UseTextOptions = True
    Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl5.Location = New System.Drawing.Point(251, 58)
    Me.LabelControl5.Name = "LabelControl5"
    Me.LabelControl5.Size = New System.Drawing.Size(104, 16)
    Me.LabelControl5.TabIndex = 42
    Me.LabelControl5.Text = "Display Disc %"
    '
    'cboxDivision
    '
    Me.cboxDivision.Location = New System.Drawing.Point(83, 150)
    Me.cboxDivision.Name = "cboxDivision"
    Me.cboxDivision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cboxDivision.Size = New System.Drawing.Size(160, 20)
    Me.cboxDivision.TabIndex = 6
    '
    'LabelControl24
    '
    Me.LabelControl24.Appearance.Options.UseTextOptions = True
    Me.LabelControl24.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl24.Location = New System.Drawing.Point(3, 150)
    Me.LabelControl24.Name = "LabelControl24"
    Me.LabelControl24.Size = New System.Drawing.Size(72, 16)
    Me.LabelControl24.TabIndex = 40
    Me.LabelControl24.Text = "Division"
    '
    'seMarkUp
    '
    Me.seMarkUp.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seMarkUp.Location = New System.Drawing.Point(363, 6)
    Me.seMarkUp.Name = "seMarkUp"
    Me.seMarkUp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.seMarkUp.Properties.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
    Me.seMarkUp.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
    Me.seMarkUp.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, -2147483648})
    Me.seMarkUp.Size = New System.Drawing.Size(48, 20)
    Me.seMarkUp.TabIndex = 7
    '
    'xtpRangeDisc
    '
    Me.xtpRangeDisc.Controls.Add(Me.seAddDisp)
    Me.xtpRangeDisc.Controls.Add(Me.seAddStan)
    Me.xtpRangeDisc.Controls.Add(Me.LabelControl28)
    Me.xtpRangeDisc.Controls.Add(Me.LabelControl27)
    Me.xtpRangeDisc.Controls.Add(Me.LabelControl26)
    Me.xtpRangeDisc.Controls.Add(Me.LabelControl25)
    Me.xtpRangeDisc.Controls.Add(Me.btnRemoveTickRanges)
    Me.xtpRangeDisc.Controls.Add(Me.btnAddTickRanges)
    Me.xtpRangeDisc.Controls.Add(Me.gcRanges)
    Me.xtpRangeDisc.Controls.Add(Me.gcRangeDisc)
    Me.xtpRangeDisc.Name = "xtpRangeDisc"
    Me.xtpRangeDisc.Size = New System.Drawing.Size(663, 192)
    Me.xtpRangeDisc.Text = "Optional Range Discounts"
    '
    'seAddDisp
    '
    Me.seAddDisp.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seAddDisp.Location = New System.Drawing.Point(296, 118)
    Me.seAddDisp.Name = "seAddDisp"
    Me.seAddDisp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.seAddDisp.Properties.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
    Me.seAddDisp.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
    Me.seAddDisp.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, -2147483648})
    Me.seAddDisp.Size = New System.Drawing.Size(48, 20)
    Me.seAddDisp.TabIndex = 50
    '
    'seAddStan
    '
    Me.seAddStan.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
    Me.seAddStan.Location = New System.Drawing.Point(296, 76)
    Me.seAddStan.Name = "seAddStan"
    Me.seAddStan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
    Me.seAddStan.Properties.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
    Me.seAddStan.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
    Me.seAddStan.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, -2147483648})
    Me.seAddStan.Size = New System.Drawing.Size(48, 20)
    Me.seAddStan.TabIndex = 48
    '
    'LabelControl28
    '
    Me.LabelControl28.Appearance.Options.UseTextOptions = True
    Me.LabelControl28.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl28.Location = New System.Drawing.Point(338, 120)
    Me.LabelControl28.Name = "LabelControl28"
    Me.LabelControl28.Size = New System.Drawing.Size(21, 16)
    Me.LabelControl28.TabIndex = 53
    Me.LabelControl28.Text = "%"
    '
    'LabelControl27
    '
    Me.LabelControl27.Appearance.Options.UseTextOptions = True
    Me.LabelControl27.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl27.Location = New System.Drawing.Point(338, 78)
    Me.LabelControl27.Name = "LabelControl27"
    Me.LabelControl27.Size = New System.Drawing.Size(21, 16)
    Me.LabelControl27.TabIndex = 52
    Me.LabelControl27.Text = "%"
    '
    'LabelControl26
    '
    Me.LabelControl26.Appearance.Options.UseTextOptions = True
    Me.LabelControl26.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl26.Location = New System.Drawing.Point(277, 100)
    Me.LabelControl26.Name = "LabelControl26"
    Me.LabelControl26.Size = New System.Drawing.Size(82, 16)
    Me.LabelControl26.TabIndex = 51
    Me.LabelControl26.Text = "Display Disc+"
    '
    'LabelControl25
    '
    Me.LabelControl25.Appearance.Options.UseTextOptions = True
    Me.LabelControl25.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
    Me.LabelControl25.Location = New System.Drawing.Point(281, 61)
    Me.LabelControl25.Name = "LabelControl25"
    Me.LabelControl25.Size = New System.Drawing.Size(82, 16)
    Me.LabelControl25.TabIndex = 49
    Me.LabelControl25.Text = "Standard Disc+ "
    '
    'btnRemoveTickRanges
    '
    Me.btnRemoveTickRanges.Appearance.Options.UseTextOptions = True
    Me.btnRemoveTickRanges.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.btnRemoveTickRanges.Location = New System.Drawing.Point(264, 144)
    Me.btnRemoveTickRanges.Name = "btnRemoveTickRanges"
    Me.btnRemoveTickRanges.Size = New System.Drawing.Size(95, 24)
    Me.btnRemoveTickRanges.TabIndex = 47
    Me.btnRemoveTickRanges.Text = "< Remove Ticked"
    '
    'btnAddTickRanges
    '
    Me.btnAddTickRanges.Appearance.Options.UseTextOptions = True
    Me.btnAddTickRanges.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
    Me.btnAddTickRanges.Location = New System.Drawing.Point(264, 33)
    Me.btnAddTickRanges.Name = "btnAddTickRanges"
    Me.btnAddTickRanges.Size = New System.Drawing.Size(95, 24)
    Me.btnAddTickRanges.TabIndex = 46
    Me.btnAddTickRanges.Text = "Add Ticked >"
    '
    'gcRanges
    '
    Me.gcRanges.Location = New System.Drawing.Point(0, 0)
    Me.gcRanges.MainView = Me.gvRanges
    Me.gcRanges.Name = "gcRanges"
    Me.gcRanges.Size = New System.Drawing.Size(258, 188)
    Me.gcRanges.TabIndex = 45
    Me.gcRanges.TabStop = False
    Me.gcRanges.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRanges})
    '
    'gvRanges
    '
    Me.gvRanges.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
    Me.gvRanges.GridControl = Me.gcRanges
    Me.gvRanges.Name = "gvRanges"
    Me.gvRanges.OptionsSelection.EnableAppearanceFocusedCell = False
    Me.gvRanges.OptionsView.ColumnAutoWidth = False
    Me.gvRanges.OptionsView.ShowGroupPanel = False
    Me.gvRanges.OptionsView.ShowIndicator = False
    '
    'gcRangeDisc
    '
    Me.gcRangeDisc.Location = New System.Drawing.Point(365, 0)
    Me.gcRangeDisc.MainView = Me.gvRangeDisc
    Me.gcRangeDisc.Name = "gcRangeDisc"
    Me.gcRangeDisc.Size = New System.Drawing.Size(267, 188)
    Me.gcRangeDisc.TabIndex = 44
    Me.gcRangeDisc.TabStop = False
    Me.gcRangeDisc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRangeDisc})
    '
    'gvRangeDisc
    '
    Me.gvRangeDisc.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
    Me.gvRangeDisc.GridControl = Me.gcRangeDisc
    Me.gvRangeDisc.Name = "gvRangeDisc"
    Me.gvRangeDisc.OptionsSelection.EnableAppearanceFocusedCell = False
    Me.gvRangeDisc.OptionsView.ColumnAutoWidth = False
    Me.gvRangeDisc.OptionsView.ShowGroupPanel = False
    Me.gvRangeDisc.OptionsView.ShowIndicator = False
    '
    'BarManager1
    '
    Me.BarManager1.DockControls.Add(Me.barDockControlTop)
    Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
    Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
    Me.BarManager1.DockControls.Add(Me.barDockControlRight)
    Me.BarManager1.Form = Me
    Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bbiTickAll, Me.bbiUnTick, Me.bbiInvertTick, Me.bbiTickCatalogue, Me.bbiUnTickCatalogue})
    Me.BarManager1.MaxItemId = 5
    '
    'bbiTickAll
    '
    Me.bbiTickAll.Caption = "Tick All"
    Me.bbiTickAll.Id = 0
    Me.bbiTickAll.Name = "bbiTickAll"
    '
    'bbiUnTick
    '
    Me.bbiUnTick.Caption = "UnTick All"
    Me.bbiUnTick.Id = 1
    Me.bbiUnTick.Name = "bbiUnTick"
    '
    'bbiInvertTick
    '
    Me.bbiInvertTick.Caption = "Invert Ticks"
    Me.bbiInvertTick.Id = 2
    Me.bbiInvertTick.Name = "bbiInvertTick"
    '
    'bbiTickCatalogue
    '
    Me.bbiTickCatalogue.Caption = "Tick Catalogue Type"
    Me.bbiTickCatalogue.Id = 3
    Me.bbiTickCatalogue.Name = "bbiTickCatalogue"
    '
    'bbiUnTickCatalogue
    '
    Me.bbiUnTickCatalogue.Caption = "Untick Catalogue Type"
    Me.bbiUnTickCatalogue.Id = 4
    Me.bbiUnTickCatalogue.Name = "bbiUnTickCatalogue"
    '
    'PopupMenu1
    '
    Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bbiTickAll), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiUnTick), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiInvertTick), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiTickCatalogue), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiUnTickCatalogue)})
    Me.PopupMenu1.Manager = Me.BarManager1
    Me.PopupMenu1.Name = "PopupMenu1"
    '
    'frmSalesOutlets
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(868, 518)
    Me.ControlBox = False
    Me.Controls.Add(Me.GroupControl2)
    Me.Controls.Add(Me.GroupControl3)
    Me.Controls.Add(Me.GroupControl1)
    Me.Controls.Add(Me.pTop)
    Me.Controls.Add(Me.barDockControlLeft)
    Me.Controls.Add(Me.barDockControlRight)
    Me.Controls.Add(Me.barDockControlBottom)
    Me.Controls.Add(Me.barDockControlTop)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.LookAndFeel.SkinName = "Money Twins"
    Me.Name = "frmSalesOutlets"
    Me.pTop.ResumeLayout(False)
    CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupControl1.ResumeLayout(False)
    CType(Me.GridOutlets, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridViewOutlets, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtOutletNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAccNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtOutletName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCredLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboxStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboxType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupControl2.ResumeLayout(False)
    CType(Me.bePostCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboxTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtSurname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtForename.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtWeb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtMobNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTelNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAdd5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAdd4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAdd3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAdd2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAdd1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupControl3.ResumeLayout(False)
    CType(Me.xtcOutletMain, System.ComponentModel.ISupportInitialize).EndInit()
    Me.xtcOutletMain.ResumeLayout(False)
    Me.xtpMain.ResumeLayout(False)
    CType(Me.seDisc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.seDispDisc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboxDivision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.seMarkUp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    Me.xtpRangeDisc.ResumeLayout(False)
    CType(Me.seAddDisp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.seAddStan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.gcRanges, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.gvRanges, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.gcRangeDisc, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.gvRangeDisc, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

#End Region

End Class
