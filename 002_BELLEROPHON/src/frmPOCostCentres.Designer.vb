<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOCostCentres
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
        Me.components = New System.ComponentModel.Container
        Me.gcStaff = New DevExpress.XtraGrid.GridControl
        Me.gvStaff = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.btnRefreshStaff = New DevExpress.XtraEditors.SimpleButton
        Me.chkboxMyDept = New DevExpress.XtraEditors.CheckEdit
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcStaffCCodes = New DevExpress.XtraGrid.GridControl
        Me.gvStaffCCodes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnDelCodes = New DevExpress.XtraEditors.SimpleButton
        Me.gcStaffACodes = New DevExpress.XtraGrid.GridControl
        Me.gvStaffACodes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.btnDelCodes1 = New DevExpress.XtraEditors.SimpleButton
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcCCodes = New DevExpress.XtraGrid.GridControl
        Me.gvCCodes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton
        Me.btnImport = New DevExpress.XtraEditors.SimpleButton
        Me.btnAssignCostCode = New DevExpress.XtraEditors.SimpleButton
        Me.btnDisableCCodes = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.btnRefCostCentres = New DevExpress.XtraEditors.SimpleButton
        Me.chkboxHide1 = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtCostDesc = New DevExpress.XtraEditors.TextEdit
        Me.txtCostCode = New DevExpress.XtraEditors.TextEdit
        Me.btnUpdateCost = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddNewCost = New DevExpress.XtraEditors.SimpleButton
        Me.gcACodes = New DevExpress.XtraGrid.GridControl
        Me.gvACodes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.btnExport1 = New DevExpress.XtraEditors.SimpleButton
        Me.btnImport1 = New DevExpress.XtraEditors.SimpleButton
        Me.btnAssignAccCode = New DevExpress.XtraEditors.SimpleButton
        Me.btnDisableACodes = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.btnRefAccCodes = New DevExpress.XtraEditors.SimpleButton
        Me.chkboxHide2 = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.txtAccDesc = New DevExpress.XtraEditors.TextEdit
        Me.txtAccCode = New DevExpress.XtraEditors.TextEdit
        Me.btnUpdateAcc = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddNewAcc = New DevExpress.XtraEditors.SimpleButton
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.gcStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chkboxMyDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.gcStaffCCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvStaffCCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcStaffACodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvStaffACodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.gcCCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCCodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.chkboxHide1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCostDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCostCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcACodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvACodes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.chkboxHide2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcStaff
        '
        Me.gcStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcStaff.EmbeddedNavigator.Name = ""
        Me.gcStaff.Location = New System.Drawing.Point(2, 2)
        Me.gcStaff.MainView = Me.gvStaff
        Me.gcStaff.Name = "gcStaff"
        Me.gcStaff.Size = New System.Drawing.Size(180, 490)
        Me.gcStaff.TabIndex = 9
        Me.gcStaff.TabStop = False
        Me.gcStaff.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvStaff})
        '
        'gvStaff
        '
        Me.gvStaff.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvStaff.GridControl = Me.gcStaff
        Me.gvStaff.Name = "gvStaff"
        Me.gvStaff.OptionsBehavior.Editable = False
        Me.gvStaff.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvStaff.OptionsView.ColumnAutoWidth = False
        Me.gvStaff.OptionsView.ShowGroupPanel = False
        Me.gvStaff.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.gcStaff)
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(184, 556)
        Me.PanelControl1.TabIndex = 10
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.btnRefreshStaff)
        Me.PanelControl2.Controls.Add(Me.chkboxMyDept)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(2, 492)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(180, 62)
        Me.PanelControl2.TabIndex = 13
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.Red
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(5, 19)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(120, 13)
        Me.LabelControl4.TabIndex = 15
        Me.LabelControl4.Text = "Indicates a User On Stop"
        '
        'btnRefreshStaff
        '
        Me.btnRefreshStaff.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshStaff.Location = New System.Drawing.Point(0, 36)
        Me.btnRefreshStaff.Name = "btnRefreshStaff"
        Me.btnRefreshStaff.Size = New System.Drawing.Size(180, 26)
        Me.btnRefreshStaff.TabIndex = 10
        Me.btnRefreshStaff.Text = "Refresh List"
        '
        'chkboxMyDept
        '
        Me.chkboxMyDept.EditValue = True
        Me.chkboxMyDept.Location = New System.Drawing.Point(3, 1)
        Me.chkboxMyDept.Name = "chkboxMyDept"
        Me.chkboxMyDept.Properties.Caption = "Show only my Department"
        Me.chkboxMyDept.Size = New System.Drawing.Size(175, 19)
        Me.chkboxMyDept.TabIndex = 11
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(184, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl3)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(728, 556)
        Me.SplitContainerControl1.SplitterPosition = 242
        Me.SplitContainerControl1.TabIndex = 11
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.gcStaffCCodes)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl1)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.btnDelCodes)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.gcStaffACodes)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.LabelControl3)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.btnDelCodes1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(724, 238)
        Me.SplitContainerControl2.SplitterPosition = 367
        Me.SplitContainerControl2.TabIndex = 1
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'gcStaffCCodes
        '
        Me.gcStaffCCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcStaffCCodes.EmbeddedNavigator.Name = ""
        Me.gcStaffCCodes.Location = New System.Drawing.Point(0, 13)
        Me.gcStaffCCodes.MainView = Me.gvStaffCCodes
        Me.gcStaffCCodes.Name = "gcStaffCCodes"
        Me.gcStaffCCodes.Size = New System.Drawing.Size(367, 199)
        Me.gcStaffCCodes.TabIndex = 10
        Me.gcStaffCCodes.TabStop = False
        Me.gcStaffCCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvStaffCCodes})
        '
        'gvStaffCCodes
        '
        Me.gvStaffCCodes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvStaffCCodes.GridControl = Me.gcStaffCCodes
        Me.gvStaffCCodes.Name = "gvStaffCCodes"
        Me.gvStaffCCodes.OptionsBehavior.Editable = False
        Me.gvStaffCCodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvStaffCCodes.OptionsSelection.MultiSelect = True
        Me.gvStaffCCodes.OptionsView.ColumnAutoWidth = False
        Me.gvStaffCCodes.OptionsView.ShowGroupPanel = False
        Me.gvStaffCCodes.OptionsView.ShowIndicator = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(164, 13)
        Me.LabelControl1.TabIndex = 12
        Me.LabelControl1.Text = "Staff Assigned Cost Centre Codes"
        '
        'btnDelCodes
        '
        Me.btnDelCodes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelCodes.Location = New System.Drawing.Point(0, 212)
        Me.btnDelCodes.Name = "btnDelCodes"
        Me.btnDelCodes.Size = New System.Drawing.Size(367, 26)
        Me.btnDelCodes.TabIndex = 11
        Me.btnDelCodes.Text = "Remove Selected Codes From User"
        '
        'gcStaffACodes
        '
        Me.gcStaffACodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcStaffACodes.EmbeddedNavigator.Name = ""
        Me.gcStaffACodes.Location = New System.Drawing.Point(0, 13)
        Me.gcStaffACodes.MainView = Me.gvStaffACodes
        Me.gcStaffACodes.Name = "gcStaffACodes"
        Me.gcStaffACodes.Size = New System.Drawing.Size(351, 199)
        Me.gcStaffACodes.TabIndex = 14
        Me.gcStaffACodes.TabStop = False
        Me.gcStaffACodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvStaffACodes})
        '
        'gvStaffACodes
        '
        Me.gvStaffACodes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvStaffACodes.GridControl = Me.gcStaffACodes
        Me.gvStaffACodes.Name = "gvStaffACodes"
        Me.gvStaffACodes.OptionsBehavior.Editable = False
        Me.gvStaffACodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvStaffACodes.OptionsSelection.MultiSelect = True
        Me.gvStaffACodes.OptionsView.ColumnAutoWidth = False
        Me.gvStaffACodes.OptionsView.ShowGroupPanel = False
        Me.gvStaffACodes.OptionsView.ShowIndicator = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl3.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(145, 13)
        Me.LabelControl3.TabIndex = 13
        Me.LabelControl3.Text = "Staff Assigned Account Codes"
        '
        'btnDelCodes1
        '
        Me.btnDelCodes1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelCodes1.Location = New System.Drawing.Point(0, 212)
        Me.btnDelCodes1.Name = "btnDelCodes1"
        Me.btnDelCodes1.Size = New System.Drawing.Size(351, 26)
        Me.btnDelCodes1.TabIndex = 11
        Me.btnDelCodes1.Text = "Remove Selected Codes From User"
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
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.gcCCodes)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.PanelControl7)
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.gcACodes)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.PanelControl8)
        Me.SplitContainerControl3.Panel2.Controls.Add(Me.PanelControl4)
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(724, 304)
        Me.SplitContainerControl3.SplitterPosition = 367
        Me.SplitContainerControl3.TabIndex = 0
        Me.SplitContainerControl3.Text = "SplitContainerControl3"
        '
        'gcCCodes
        '
        Me.gcCCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcCCodes.EmbeddedNavigator.Name = ""
        Me.gcCCodes.Location = New System.Drawing.Point(0, 12)
        Me.gcCCodes.MainView = Me.gvCCodes
        Me.gcCCodes.Name = "gcCCodes"
        Me.gcCCodes.Size = New System.Drawing.Size(367, 159)
        Me.gcCCodes.TabIndex = 15
        Me.gcCCodes.TabStop = False
        Me.gcCCodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCCodes})
        '
        'gvCCodes
        '
        Me.gvCCodes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCCodes.GridControl = Me.gcCCodes
        Me.gvCCodes.Name = "gvCCodes"
        Me.gvCCodes.OptionsBehavior.Editable = False
        Me.gvCCodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCCodes.OptionsSelection.MultiSelect = True
        Me.gvCCodes.OptionsView.ColumnAutoWidth = False
        Me.gvCCodes.OptionsView.ShowGroupPanel = False
        Me.gvCCodes.OptionsView.ShowIndicator = False
        '
        'PanelControl7
        '
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.LabelControl9)
        Me.PanelControl7.Controls.Add(Me.LabelControl2)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(367, 12)
        Me.PanelControl7.TabIndex = 16
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Location = New System.Drawing.Point(107, 0)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(129, 13)
        Me.LabelControl9.TabIndex = 14
        Me.LabelControl9.Text = "Indicates the Default Code"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl2.TabIndex = 13
        Me.LabelControl2.Text = "Cost Centre Codes"
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.btnExport)
        Me.PanelControl3.Controls.Add(Me.btnImport)
        Me.PanelControl3.Controls.Add(Me.btnAssignCostCode)
        Me.PanelControl3.Controls.Add(Me.btnDisableCCodes)
        Me.PanelControl3.Controls.Add(Me.PanelControl5)
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Controls.Add(Me.txtCostDesc)
        Me.PanelControl3.Controls.Add(Me.txtCostCode)
        Me.PanelControl3.Controls.Add(Me.btnUpdateCost)
        Me.PanelControl3.Controls.Add(Me.btnAddNewCost)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 171)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(367, 133)
        Me.PanelControl3.TabIndex = 14
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(269, 26)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(79, 26)
        Me.btnExport.TabIndex = 24
        Me.btnExport.Text = "Export List..."
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(269, 0)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(79, 26)
        Me.btnImport.TabIndex = 23
        Me.btnImport.Text = "Import List..."
        '
        'btnAssignCostCode
        '
        Me.btnAssignCostCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAssignCostCode.Location = New System.Drawing.Point(0, 54)
        Me.btnAssignCostCode.Name = "btnAssignCostCode"
        Me.btnAssignCostCode.Size = New System.Drawing.Size(367, 26)
        Me.btnAssignCostCode.TabIndex = 15
        Me.btnAssignCostCode.Text = "Assign Selected Codes to Selected User"
        '
        'btnDisableCCodes
        '
        Me.btnDisableCCodes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDisableCCodes.Location = New System.Drawing.Point(0, 80)
        Me.btnDisableCCodes.Name = "btnDisableCCodes"
        Me.btnDisableCCodes.Size = New System.Drawing.Size(367, 26)
        Me.btnDisableCCodes.TabIndex = 17
        Me.btnDisableCCodes.Text = "Enable/Disable Selected Codes"
        '
        'PanelControl5
        '
        Me.PanelControl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl5.Controls.Add(Me.btnRefCostCentres)
        Me.PanelControl5.Controls.Add(Me.chkboxHide1)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl5.Location = New System.Drawing.Point(0, 106)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(367, 27)
        Me.PanelControl5.TabIndex = 22
        '
        'btnRefCostCentres
        '
        Me.btnRefCostCentres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefCostCentres.Location = New System.Drawing.Point(0, 0)
        Me.btnRefCostCentres.Name = "btnRefCostCentres"
        Me.btnRefCostCentres.Size = New System.Drawing.Size(249, 27)
        Me.btnRefCostCentres.TabIndex = 14
        Me.btnRefCostCentres.Text = "Refresh List"
        '
        'chkboxHide1
        '
        Me.chkboxHide1.Dock = System.Windows.Forms.DockStyle.Right
        Me.chkboxHide1.EditValue = True
        Me.chkboxHide1.Location = New System.Drawing.Point(249, 0)
        Me.chkboxHide1.Name = "chkboxHide1"
        Me.chkboxHide1.Properties.Appearance.BackColor = System.Drawing.Color.Red
        Me.chkboxHide1.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.chkboxHide1.Properties.Appearance.Options.UseBackColor = True
        Me.chkboxHide1.Properties.Appearance.Options.UseForeColor = True
        Me.chkboxHide1.Properties.Caption = "Hide Disabled Codes"
        Me.chkboxHide1.Size = New System.Drawing.Size(118, 19)
        Me.chkboxHide1.TabIndex = 15
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(4, 31)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl6.TabIndex = 21
        Me.LabelControl6.Text = "Desc"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(4, 6)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl5.TabIndex = 20
        Me.LabelControl5.Text = "Code"
        '
        'txtCostDesc
        '
        Me.txtCostDesc.Location = New System.Drawing.Point(35, 28)
        Me.txtCostDesc.Name = "txtCostDesc"
        Me.txtCostDesc.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCostDesc.Properties.MaxLength = 50
        Me.txtCostDesc.Size = New System.Drawing.Size(152, 20)
        Me.txtCostDesc.TabIndex = 19
        '
        'txtCostCode
        '
        Me.txtCostCode.Location = New System.Drawing.Point(35, 3)
        Me.txtCostCode.Name = "txtCostCode"
        Me.txtCostCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCostCode.Properties.MaxLength = 6
        Me.txtCostCode.Size = New System.Drawing.Size(72, 20)
        Me.txtCostCode.TabIndex = 18
        '
        'btnUpdateCost
        '
        Me.btnUpdateCost.Location = New System.Drawing.Point(193, 26)
        Me.btnUpdateCost.Name = "btnUpdateCost"
        Me.btnUpdateCost.Size = New System.Drawing.Size(70, 26)
        Me.btnUpdateCost.TabIndex = 13
        Me.btnUpdateCost.Text = "Update"
        '
        'btnAddNewCost
        '
        Me.btnAddNewCost.Location = New System.Drawing.Point(193, 0)
        Me.btnAddNewCost.Name = "btnAddNewCost"
        Me.btnAddNewCost.Size = New System.Drawing.Size(70, 26)
        Me.btnAddNewCost.TabIndex = 12
        Me.btnAddNewCost.Text = "Add New"
        '
        'gcACodes
        '
        Me.gcACodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcACodes.EmbeddedNavigator.Name = ""
        Me.gcACodes.Location = New System.Drawing.Point(0, 12)
        Me.gcACodes.MainView = Me.gvACodes
        Me.gcACodes.Name = "gcACodes"
        Me.gcACodes.Size = New System.Drawing.Size(351, 159)
        Me.gcACodes.TabIndex = 16
        Me.gcACodes.TabStop = False
        Me.gcACodes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvACodes})
        '
        'gvACodes
        '
        Me.gvACodes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvACodes.GridControl = Me.gcACodes
        Me.gvACodes.Name = "gvACodes"
        Me.gvACodes.OptionsBehavior.Editable = False
        Me.gvACodes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvACodes.OptionsSelection.MultiSelect = True
        Me.gvACodes.OptionsView.ColumnAutoWidth = False
        Me.gvACodes.OptionsView.ShowGroupPanel = False
        Me.gvACodes.OptionsView.ShowIndicator = False
        '
        'PanelControl8
        '
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.LabelControl10)
        Me.PanelControl8.Controls.Add(Me.LabelControl11)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl8.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(351, 12)
        Me.PanelControl8.TabIndex = 17
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.Location = New System.Drawing.Point(87, 0)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(129, 13)
        Me.LabelControl10.TabIndex = 14
        Me.LabelControl10.Text = "Indicates the Default Code"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl11.TabIndex = 13
        Me.LabelControl11.Text = "Account Codes"
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.btnExport1)
        Me.PanelControl4.Controls.Add(Me.btnImport1)
        Me.PanelControl4.Controls.Add(Me.btnAssignAccCode)
        Me.PanelControl4.Controls.Add(Me.btnDisableACodes)
        Me.PanelControl4.Controls.Add(Me.PanelControl6)
        Me.PanelControl4.Controls.Add(Me.LabelControl7)
        Me.PanelControl4.Controls.Add(Me.LabelControl8)
        Me.PanelControl4.Controls.Add(Me.txtAccDesc)
        Me.PanelControl4.Controls.Add(Me.txtAccCode)
        Me.PanelControl4.Controls.Add(Me.btnUpdateAcc)
        Me.PanelControl4.Controls.Add(Me.btnAddNewAcc)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(0, 171)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(351, 133)
        Me.PanelControl4.TabIndex = 15
        '
        'btnExport1
        '
        Me.btnExport1.Location = New System.Drawing.Point(269, 26)
        Me.btnExport1.Name = "btnExport1"
        Me.btnExport1.Size = New System.Drawing.Size(79, 26)
        Me.btnExport1.TabIndex = 28
        Me.btnExport1.Text = "Export List..."
        '
        'btnImport1
        '
        Me.btnImport1.Location = New System.Drawing.Point(269, 0)
        Me.btnImport1.Name = "btnImport1"
        Me.btnImport1.Size = New System.Drawing.Size(79, 26)
        Me.btnImport1.TabIndex = 27
        Me.btnImport1.Text = "Import List..."
        '
        'btnAssignAccCode
        '
        Me.btnAssignAccCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAssignAccCode.Location = New System.Drawing.Point(0, 55)
        Me.btnAssignAccCode.Name = "btnAssignAccCode"
        Me.btnAssignAccCode.Size = New System.Drawing.Size(351, 26)
        Me.btnAssignAccCode.TabIndex = 19
        Me.btnAssignAccCode.Text = "Assign Selected Codes to Selected User"
        '
        'btnDisableACodes
        '
        Me.btnDisableACodes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDisableACodes.Location = New System.Drawing.Point(0, 81)
        Me.btnDisableACodes.Name = "btnDisableACodes"
        Me.btnDisableACodes.Size = New System.Drawing.Size(351, 26)
        Me.btnDisableACodes.TabIndex = 21
        Me.btnDisableACodes.Text = "Enable/Disable Selected Codes"
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.btnRefAccCodes)
        Me.PanelControl6.Controls.Add(Me.chkboxHide2)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl6.Location = New System.Drawing.Point(0, 107)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(351, 26)
        Me.PanelControl6.TabIndex = 26
        '
        'btnRefAccCodes
        '
        Me.btnRefAccCodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefAccCodes.Location = New System.Drawing.Point(0, 0)
        Me.btnRefAccCodes.Name = "btnRefAccCodes"
        Me.btnRefAccCodes.Size = New System.Drawing.Size(233, 26)
        Me.btnRefAccCodes.TabIndex = 18
        Me.btnRefAccCodes.Text = "Refresh List"
        '
        'chkboxHide2
        '
        Me.chkboxHide2.Dock = System.Windows.Forms.DockStyle.Right
        Me.chkboxHide2.EditValue = True
        Me.chkboxHide2.Location = New System.Drawing.Point(233, 0)
        Me.chkboxHide2.Name = "chkboxHide2"
        Me.chkboxHide2.Properties.Appearance.BackColor = System.Drawing.Color.Red
        Me.chkboxHide2.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.chkboxHide2.Properties.Appearance.Options.UseBackColor = True
        Me.chkboxHide2.Properties.Appearance.Options.UseForeColor = True
        Me.chkboxHide2.Properties.Caption = "Hide Disabled Codes"
        Me.chkboxHide2.Size = New System.Drawing.Size(118, 19)
        Me.chkboxHide2.TabIndex = 19
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(5, 31)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl7.TabIndex = 25
        Me.LabelControl7.Text = "Desc"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(5, 6)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl8.TabIndex = 24
        Me.LabelControl8.Text = "Code"
        '
        'txtAccDesc
        '
        Me.txtAccDesc.Location = New System.Drawing.Point(34, 28)
        Me.txtAccDesc.Name = "txtAccDesc"
        Me.txtAccDesc.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccDesc.Properties.MaxLength = 50
        Me.txtAccDesc.Size = New System.Drawing.Size(153, 20)
        Me.txtAccDesc.TabIndex = 23
        '
        'txtAccCode
        '
        Me.txtAccCode.Location = New System.Drawing.Point(34, 3)
        Me.txtAccCode.Name = "txtAccCode"
        Me.txtAccCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAccCode.Properties.MaxLength = 12
        Me.txtAccCode.Size = New System.Drawing.Size(72, 20)
        Me.txtAccCode.TabIndex = 22
        '
        'btnUpdateAcc
        '
        Me.btnUpdateAcc.Location = New System.Drawing.Point(193, 26)
        Me.btnUpdateAcc.Name = "btnUpdateAcc"
        Me.btnUpdateAcc.Size = New System.Drawing.Size(71, 26)
        Me.btnUpdateAcc.TabIndex = 17
        Me.btnUpdateAcc.Text = "Update"
        '
        'btnAddNewAcc
        '
        Me.btnAddNewAcc.Location = New System.Drawing.Point(193, 0)
        Me.btnAddNewAcc.Name = "btnAddNewAcc"
        Me.btnAddNewAcc.Size = New System.Drawing.Size(71, 26)
        Me.btnAddNewAcc.TabIndex = 16
        Me.btnAddNewAcc.Text = "Add New"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1})
        Me.BarManager1.MaxItemId = 1
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Set This Code as Default"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'frmPOCostCentres
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 556)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPOCostCentres"
        Me.ShowInTaskbar = False
        Me.Text = "frmPOCostCentres"
        CType(Me.gcStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.chkboxMyDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.gcStaffCCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvStaffCCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcStaffACodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvStaffACodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.gcCCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCCodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.chkboxHide1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCostDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCostCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcACodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvACodes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.chkboxHide2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gcStaff As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvStaff As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRefreshStaff As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxMyDept As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gcStaffCCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvStaffCCodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnDelCodes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelCodes1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcStaffACodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvStaffACodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAddNewCost As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnUpdateCost As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAssignCostCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefCostCentres As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAssignAccCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefAccCodes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateAcc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddNewAcc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDisableCCodes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDisableACodes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCostDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCostCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAccCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents gcCCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvCCodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcACodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvACodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtAccDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkboxHide1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkboxHide2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExport1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImport1 As DevExpress.XtraEditors.SimpleButton
End Class
