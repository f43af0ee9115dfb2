Partial Class frmHRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.gridCalendar = New DevExpress.XtraGrid.GridControl()
        Me.contextMenuCalendar = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddAbscenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAbsenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.gridviewCalendar = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.gridStaff = New DevExpress.XtraGrid.GridControl()
        Me.gridViewStaff = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl()
        Me.chkBtnnDetail = New DevExpress.XtraEditors.CheckButton()
        Me.chkWorkSched = New DevExpress.XtraEditors.CheckEdit()
        Me.chkIn = New DevExpress.XtraEditors.CheckEdit()
        Me.chkHol = New DevExpress.XtraEditors.CheckEdit()
        Me.bttnChangeView = New DevExpress.XtraEditors.SimpleButton()
        Me.chkIll = New DevExpress.XtraEditors.CheckEdit()
        Me.chkMatPat = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTrain = New DevExpress.XtraEditors.CheckEdit()
        Me.chkUnauth = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.bttnStaffView = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.comboID = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.comboDivision = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.comboDept = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.comboStaff = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.bttnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.bttnFilter = New DevExpress.XtraEditors.SimpleButton()
        Me.bttnStaffNew = New DevExpress.XtraEditors.SimpleButton()
        Me.lblEntitleRemain = New DevExpress.XtraEditors.LabelControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.pnlCalDetail = New DevExpress.XtraEditors.PanelControl()
        Me.lblDaysUnauth = New DevExpress.XtraEditors.LabelControl()
        Me.lblDaysHoliday = New DevExpress.XtraEditors.LabelControl()
        Me.lblDaysMatPat = New DevExpress.XtraEditors.LabelControl()
        Me.lblDaysTraining = New DevExpress.XtraEditors.LabelControl()
        Me.lblDaysIllness = New DevExpress.XtraEditors.LabelControl()
        Me.lblEntitle = New DevExpress.XtraEditors.LabelControl()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.RepositoryItemPopupContainerEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.RepositoryItemPopupContainerEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        CType(Me.gridCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextMenuCalendar.SuspendLayout()
        CType(Me.gridviewCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.chkWorkSched.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIll.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMatPat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTrain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnauth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.comboID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDivision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.pnlCalDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCalDetail.SuspendLayout()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridCalendar
        '
        Me.gridCalendar.ContextMenuStrip = Me.contextMenuCalendar
        Me.gridCalendar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridCalendar.EmbeddedNavigator.Name = ""
        Me.gridCalendar.Location = New System.Drawing.Point(0, 0)
        Me.gridCalendar.MainView = Me.gridviewCalendar
        Me.gridCalendar.Name = "gridCalendar"
        Me.gridCalendar.Size = New System.Drawing.Size(649, 208)
        Me.gridCalendar.TabIndex = 3
        Me.gridCalendar.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewCalendar})
        '
        'contextMenuCalendar
        '
        Me.contextMenuCalendar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddAbscenceToolStripMenuItem, Me.EditAbsenceToolStripMenuItem, Me.RemoveSelectedToolStripMenuItem, Me.RemoveAllToolStripMenuItem})
        Me.contextMenuCalendar.Name = "contextMenuCalendar"
        Me.contextMenuCalendar.Size = New System.Drawing.Size(169, 92)
        '
        'AddAbscenceToolStripMenuItem
        '
        Me.AddAbscenceToolStripMenuItem.Name = "AddAbscenceToolStripMenuItem"
        Me.AddAbscenceToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AddAbscenceToolStripMenuItem.Text = "Add Absence"
        '
        'EditAbsenceToolStripMenuItem
        '
        Me.EditAbsenceToolStripMenuItem.Name = "EditAbsenceToolStripMenuItem"
        Me.EditAbsenceToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.EditAbsenceToolStripMenuItem.Text = "Edit Absence"
        '
        'RemoveSelectedToolStripMenuItem
        '
        Me.RemoveSelectedToolStripMenuItem.Name = "RemoveSelectedToolStripMenuItem"
        Me.RemoveSelectedToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RemoveSelectedToolStripMenuItem.Text = "Remove Selection"
        '
        'RemoveAllToolStripMenuItem
        '
        Me.RemoveAllToolStripMenuItem.Name = "RemoveAllToolStripMenuItem"
        Me.RemoveAllToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RemoveAllToolStripMenuItem.Text = "Remove All"
        '
        'gridviewCalendar
        '
        Me.gridviewCalendar.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gridviewCalendar.GridControl = Me.gridCalendar
        Me.gridviewCalendar.IndicatorWidth = 70
        Me.gridviewCalendar.Name = "gridviewCalendar"
        Me.gridviewCalendar.OptionsBehavior.Editable = False
        Me.gridviewCalendar.OptionsCustomization.AllowColumnMoving = False
        Me.gridviewCalendar.OptionsCustomization.AllowColumnResizing = False
        Me.gridviewCalendar.OptionsCustomization.AllowFilter = False
        Me.gridviewCalendar.OptionsCustomization.AllowGroup = False
        Me.gridviewCalendar.OptionsCustomization.AllowSort = False
        Me.gridviewCalendar.OptionsMenu.EnableColumnMenu = False
        Me.gridviewCalendar.OptionsMenu.EnableFooterMenu = False
        Me.gridviewCalendar.OptionsMenu.EnableGroupPanelMenu = False
        Me.gridviewCalendar.OptionsSelection.MultiSelect = True
        Me.gridviewCalendar.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.gridviewCalendar.OptionsSelection.UseIndicatorForSelection = False
        Me.gridviewCalendar.OptionsView.ShowGroupPanel = False
        '
        'gridStaff
        '
        Me.gridStaff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridStaff.EmbeddedNavigator.Name = ""
        Me.gridStaff.Location = New System.Drawing.Point(0, 0)
        Me.gridStaff.MainView = Me.gridViewStaff
        Me.gridStaff.Name = "gridStaff"
        Me.gridStaff.Size = New System.Drawing.Size(617, 226)
        Me.gridStaff.TabIndex = 0
        Me.gridStaff.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewStaff})
        '
        'gridViewStaff
        '
        Me.gridViewStaff.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridViewStaff.GridControl = Me.gridStaff
        Me.gridViewStaff.Name = "gridViewStaff"
        Me.gridViewStaff.OptionsBehavior.Editable = False
        Me.gridViewStaff.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridViewStaff.OptionsView.ShowGroupPanel = False
        Me.gridViewStaff.OptionsView.ShowIndicator = False
        '
        'PanelControl9
        '
        Me.PanelControl9.Controls.Add(Me.chkBtnnDetail)
        Me.PanelControl9.Controls.Add(Me.chkWorkSched)
        Me.PanelControl9.Controls.Add(Me.chkIn)
        Me.PanelControl9.Controls.Add(Me.chkHol)
        Me.PanelControl9.Controls.Add(Me.bttnChangeView)
        Me.PanelControl9.Controls.Add(Me.chkIll)
        Me.PanelControl9.Controls.Add(Me.chkMatPat)
        Me.PanelControl9.Controls.Add(Me.chkTrain)
        Me.PanelControl9.Controls.Add(Me.chkUnauth)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl9.Location = New System.Drawing.Point(0, 208)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(862, 52)
        Me.PanelControl9.TabIndex = 4
        '
        'chkBtnnDetail
        '
        Me.chkBtnnDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkBtnnDetail.Location = New System.Drawing.Point(774, 0)
        Me.chkBtnnDetail.Name = "chkBtnnDetail"
        Me.chkBtnnDetail.Size = New System.Drawing.Size(86, 25)
        Me.chkBtnnDetail.TabIndex = 19
        Me.chkBtnnDetail.Text = "View Detail"
        '
        'chkWorkSched
        '
        Me.chkWorkSched.EditValue = True
        Me.chkWorkSched.Location = New System.Drawing.Point(281, 27)
        Me.chkWorkSched.Name = "chkWorkSched"
        Me.chkWorkSched.Properties.Appearance.BackColor = System.Drawing.Color.PaleGreen
        Me.chkWorkSched.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWorkSched.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkWorkSched.Properties.Appearance.Options.UseBackColor = True
        Me.chkWorkSched.Properties.Appearance.Options.UseFont = True
        Me.chkWorkSched.Properties.Appearance.Options.UseForeColor = True
        Me.chkWorkSched.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.chkWorkSched.Properties.Caption = "Work Scheduled"
        Me.chkWorkSched.Size = New System.Drawing.Size(133, 21)
        Me.chkWorkSched.TabIndex = 18
        '
        'chkIn
        '
        Me.chkIn.EditValue = True
        Me.chkIn.Location = New System.Drawing.Point(3, 3)
        Me.chkIn.Name = "chkIn"
        Me.chkIn.Properties.Appearance.BackColor = System.Drawing.Color.ForestGreen
        Me.chkIn.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIn.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.chkIn.Properties.Appearance.Options.UseBackColor = True
        Me.chkIn.Properties.Appearance.Options.UseFont = True
        Me.chkIn.Properties.Appearance.Options.UseForeColor = True
        Me.chkIn.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.chkIn.Properties.Caption = "In"
        Me.chkIn.Size = New System.Drawing.Size(133, 21)
        Me.chkIn.TabIndex = 17
        '
        'chkHol
        '
        Me.chkHol.EditValue = True
        Me.chkHol.Location = New System.Drawing.Point(420, 3)
        Me.chkHol.Name = "chkHol"
        Me.chkHol.Properties.Appearance.BackColor = System.Drawing.Color.Blue
        Me.chkHol.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHol.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.chkHol.Properties.Appearance.Options.UseBackColor = True
        Me.chkHol.Properties.Appearance.Options.UseFont = True
        Me.chkHol.Properties.Appearance.Options.UseForeColor = True
        Me.chkHol.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.chkHol.Properties.Caption = "Holiday"
        Me.chkHol.Size = New System.Drawing.Size(133, 21)
        Me.chkHol.TabIndex = 14
        '
        'bttnChangeView
        '
        Me.bttnChangeView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnChangeView.Location = New System.Drawing.Point(774, 27)
        Me.bttnChangeView.Name = "bttnChangeView"
        Me.bttnChangeView.Size = New System.Drawing.Size(86, 25)
        Me.bttnChangeView.TabIndex = 16
        Me.bttnChangeView.Text = "Change View"
        '
        'chkIll
        '
        Me.chkIll.EditValue = True
        Me.chkIll.Location = New System.Drawing.Point(281, 3)
        Me.chkIll.Name = "chkIll"
        Me.chkIll.Properties.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.chkIll.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIll.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkIll.Properties.Appearance.Options.UseBackColor = True
        Me.chkIll.Properties.Appearance.Options.UseFont = True
        Me.chkIll.Properties.Appearance.Options.UseForeColor = True
        Me.chkIll.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.chkIll.Properties.Caption = "Illness"
        Me.chkIll.Size = New System.Drawing.Size(133, 21)
        Me.chkIll.TabIndex = 12
        '
        'chkMatPat
        '
        Me.chkMatPat.EditValue = True
        Me.chkMatPat.Location = New System.Drawing.Point(142, 27)
        Me.chkMatPat.Name = "chkMatPat"
        Me.chkMatPat.Properties.Appearance.BackColor = System.Drawing.Color.Pink
        Me.chkMatPat.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMatPat.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkMatPat.Properties.Appearance.Options.UseBackColor = True
        Me.chkMatPat.Properties.Appearance.Options.UseFont = True
        Me.chkMatPat.Properties.Appearance.Options.UseForeColor = True
        Me.chkMatPat.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.chkMatPat.Properties.Caption = "Maternity/Paternity"
        Me.chkMatPat.Size = New System.Drawing.Size(133, 21)
        Me.chkMatPat.TabIndex = 15
        '
        'chkTrain
        '
        Me.chkTrain.EditValue = True
        Me.chkTrain.Location = New System.Drawing.Point(3, 27)
        Me.chkTrain.Name = "chkTrain"
        Me.chkTrain.Properties.Appearance.BackColor = System.Drawing.Color.Brown
        Me.chkTrain.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTrain.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.chkTrain.Properties.Appearance.Options.UseBackColor = True
        Me.chkTrain.Properties.Appearance.Options.UseFont = True
        Me.chkTrain.Properties.Appearance.Options.UseForeColor = True
        Me.chkTrain.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.chkTrain.Properties.Caption = "Training"
        Me.chkTrain.Size = New System.Drawing.Size(133, 21)
        Me.chkTrain.TabIndex = 13
        '
        'chkUnauth
        '
        Me.chkUnauth.EditValue = True
        Me.chkUnauth.Location = New System.Drawing.Point(142, 3)
        Me.chkUnauth.Name = "chkUnauth"
        Me.chkUnauth.Properties.Appearance.BackColor = System.Drawing.Color.Red
        Me.chkUnauth.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUnauth.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.chkUnauth.Properties.Appearance.Options.UseBackColor = True
        Me.chkUnauth.Properties.Appearance.Options.UseFont = True
        Me.chkUnauth.Properties.Appearance.Options.UseForeColor = True
        Me.chkUnauth.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.chkUnauth.Properties.Caption = "Unauthorised"
        Me.chkUnauth.Size = New System.Drawing.Size(133, 21)
        Me.chkUnauth.TabIndex = 11
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.bttnStaffView)
        Me.PanelControl2.Controls.Add(Me.PanelControl3)
        Me.PanelControl2.Controls.Add(Me.bttnStaffNew)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl2.Location = New System.Drawing.Point(617, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(245, 226)
        Me.PanelControl2.TabIndex = 5
        '
        'bttnStaffView
        '
        Me.bttnStaffView.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnStaffView.Appearance.Options.UseFont = True
        Me.bttnStaffView.ImageIndex = 1
        Me.bttnStaffView.Location = New System.Drawing.Point(97, 3)
        Me.bttnStaffView.Name = "bttnStaffView"
        Me.bttnStaffView.Size = New System.Drawing.Size(85, 26)
        Me.bttnStaffView.TabIndex = 2
        Me.bttnStaffView.Text = "View"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.comboID)
        Me.PanelControl3.Controls.Add(Me.comboDivision)
        Me.PanelControl3.Controls.Add(Me.comboDept)
        Me.PanelControl3.Controls.Add(Me.comboStaff)
        Me.PanelControl3.Controls.Add(Me.LabelControl4)
        Me.PanelControl3.Controls.Add(Me.LabelControl1)
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Controls.Add(Me.bttnClear)
        Me.PanelControl3.Controls.Add(Me.LabelControl3)
        Me.PanelControl3.Controls.Add(Me.bttnFilter)
        Me.PanelControl3.Location = New System.Drawing.Point(6, 35)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(232, 182)
        Me.PanelControl3.TabIndex = 49
        '
        'comboID
        '
        Me.comboID.Location = New System.Drawing.Point(86, 14)
        Me.comboID.Name = "comboID"
        Me.comboID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboID.Size = New System.Drawing.Size(100, 20)
        Me.comboID.TabIndex = 51
        '
        'comboDivision
        '
        Me.comboDivision.Location = New System.Drawing.Point(86, 66)
        Me.comboDivision.Name = "comboDivision"
        Me.comboDivision.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDivision.Size = New System.Drawing.Size(141, 20)
        Me.comboDivision.TabIndex = 50
        '
        'comboDept
        '
        Me.comboDept.Location = New System.Drawing.Point(86, 92)
        Me.comboDept.Name = "comboDept"
        Me.comboDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboDept.Size = New System.Drawing.Size(141, 20)
        Me.comboDept.TabIndex = 49
        '
        'comboStaff
        '
        Me.comboStaff.Location = New System.Drawing.Point(86, 40)
        Me.comboStaff.Name = "comboStaff"
        Me.comboStaff.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.comboStaff.Size = New System.Drawing.Size(141, 20)
        Me.comboStaff.TabIndex = 48
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(6, 16)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(12, 14)
        Me.LabelControl4.TabIndex = 47
        Me.LabelControl4.Text = "ID"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(6, 68)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(39, 14)
        Me.LabelControl1.TabIndex = 39
        Me.LabelControl1.Text = "Division"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(6, 42)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(74, 14)
        Me.LabelControl2.TabIndex = 40
        Me.LabelControl2.Text = "Staff Member"
        '
        'bttnClear
        '
        Me.bttnClear.ImageIndex = 1
        Me.bttnClear.Location = New System.Drawing.Point(127, 133)
        Me.bttnClear.Name = "bttnClear"
        Me.bttnClear.Size = New System.Drawing.Size(100, 28)
        Me.bttnClear.TabIndex = 45
        Me.bttnClear.Text = "Clear Filters"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(6, 94)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(66, 14)
        Me.LabelControl3.TabIndex = 43
        Me.LabelControl3.Text = "Department"
        '
        'bttnFilter
        '
        Me.bttnFilter.ImageIndex = 0
        Me.bttnFilter.Location = New System.Drawing.Point(5, 133)
        Me.bttnFilter.Name = "bttnFilter"
        Me.bttnFilter.Size = New System.Drawing.Size(100, 28)
        Me.bttnFilter.TabIndex = 44
        Me.bttnFilter.Text = "Filter"
        '
        'bttnStaffNew
        '
        Me.bttnStaffNew.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnStaffNew.Appearance.Options.UseFont = True
        Me.bttnStaffNew.ImageIndex = 0
        Me.bttnStaffNew.Location = New System.Drawing.Point(6, 3)
        Me.bttnStaffNew.Name = "bttnStaffNew"
        Me.bttnStaffNew.Size = New System.Drawing.Size(85, 26)
        Me.bttnStaffNew.TabIndex = 0
        Me.bttnStaffNew.Text = "New"
        '
        'lblEntitleRemain
        '
        Me.lblEntitleRemain.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntitleRemain.Appearance.Options.UseFont = True
        Me.lblEntitleRemain.Location = New System.Drawing.Point(6, 144)
        Me.lblEntitleRemain.Name = "lblEntitleRemain"
        Me.lblEntitleRemain.Size = New System.Drawing.Size(165, 14)
        Me.lblEntitleRemain.TabIndex = 1
        Me.lblEntitleRemain.Text = "Holiday Entitlement Remaining"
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gridStaff)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraScrollableControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(866, 500)
        Me.SplitContainerControl1.SplitterPosition = 230
        Me.SplitContainerControl1.TabIndex = 6
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.gridCalendar)
        Me.XtraScrollableControl1.Controls.Add(Me.pnlCalDetail)
        Me.XtraScrollableControl1.Controls.Add(Me.PanelControl9)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(862, 260)
        Me.XtraScrollableControl1.TabIndex = 6
        '
        'pnlCalDetail
        '
        Me.pnlCalDetail.Controls.Add(Me.lblDaysUnauth)
        Me.pnlCalDetail.Controls.Add(Me.lblDaysHoliday)
        Me.pnlCalDetail.Controls.Add(Me.lblDaysMatPat)
        Me.pnlCalDetail.Controls.Add(Me.lblDaysTraining)
        Me.pnlCalDetail.Controls.Add(Me.lblDaysIllness)
        Me.pnlCalDetail.Controls.Add(Me.lblEntitleRemain)
        Me.pnlCalDetail.Controls.Add(Me.lblEntitle)
        Me.pnlCalDetail.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlCalDetail.Location = New System.Drawing.Point(649, 0)
        Me.pnlCalDetail.Name = "pnlCalDetail"
        Me.pnlCalDetail.Size = New System.Drawing.Size(213, 208)
        Me.pnlCalDetail.TabIndex = 5
        '
        'lblDaysUnauth
        '
        Me.lblDaysUnauth.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysUnauth.Appearance.Options.UseFont = True
        Me.lblDaysUnauth.Location = New System.Drawing.Point(6, 83)
        Me.lblDaysUnauth.Name = "lblDaysUnauth"
        Me.lblDaysUnauth.Size = New System.Drawing.Size(133, 14)
        Me.lblDaysUnauth.TabIndex = 7
        Me.lblDaysUnauth.Text = "Total Days Unauthorised"
        '
        'lblDaysHoliday
        '
        Me.lblDaysHoliday.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysHoliday.Appearance.Options.UseFont = True
        Me.lblDaysHoliday.Location = New System.Drawing.Point(6, 23)
        Me.lblDaysHoliday.Name = "lblDaysHoliday"
        Me.lblDaysHoliday.Size = New System.Drawing.Size(99, 14)
        Me.lblDaysHoliday.TabIndex = 6
        Me.lblDaysHoliday.Text = "Total Days Holiday"
        '
        'lblDaysMatPat
        '
        Me.lblDaysMatPat.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysMatPat.Appearance.Options.UseFont = True
        Me.lblDaysMatPat.Location = New System.Drawing.Point(6, 63)
        Me.lblDaysMatPat.Name = "lblDaysMatPat"
        Me.lblDaysMatPat.Size = New System.Drawing.Size(166, 14)
        Me.lblDaysMatPat.TabIndex = 5
        Me.lblDaysMatPat.Text = "Total Days Maternity/Paternity"
        '
        'lblDaysTraining
        '
        Me.lblDaysTraining.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysTraining.Appearance.Options.UseFont = True
        Me.lblDaysTraining.Location = New System.Drawing.Point(6, 43)
        Me.lblDaysTraining.Name = "lblDaysTraining"
        Me.lblDaysTraining.Size = New System.Drawing.Size(104, 14)
        Me.lblDaysTraining.TabIndex = 4
        Me.lblDaysTraining.Text = "Total Days Training"
        '
        'lblDaysIllness
        '
        Me.lblDaysIllness.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysIllness.Appearance.Options.UseFont = True
        Me.lblDaysIllness.Location = New System.Drawing.Point(6, 3)
        Me.lblDaysIllness.Name = "lblDaysIllness"
        Me.lblDaysIllness.Size = New System.Drawing.Size(93, 14)
        Me.lblDaysIllness.TabIndex = 2
        Me.lblDaysIllness.Text = "Total Days Illness"
        '
        'lblEntitle
        '
        Me.lblEntitle.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntitle.Appearance.Options.UseFont = True
        Me.lblEntitle.Location = New System.Drawing.Point(6, 124)
        Me.lblEntitle.Name = "lblEntitle"
        Me.lblEntitle.Size = New System.Drawing.Size(106, 14)
        Me.lblEntitle.TabIndex = 0
        Me.lblEntitle.Text = "Holiday Entitlement"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Detail"
        Me.BarButtonItem1.Id = 4
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'RepositoryItemPopupContainerEdit1
        '
        Me.RepositoryItemPopupContainerEdit1.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit1.Name = "RepositoryItemPopupContainerEdit1"
        '
        'RepositoryItemPopupContainerEdit2
        '
        Me.RepositoryItemPopupContainerEdit2.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit2.Name = "RepositoryItemPopupContainerEdit2"
        '
        'RepositoryItemPopupContainerEdit3
        '
        Me.RepositoryItemPopupContainerEdit3.AutoHeight = False
        Me.RepositoryItemPopupContainerEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemPopupContainerEdit3.Name = "RepositoryItemPopupContainerEdit3"
        '
        'frmHRCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(866, 500)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmHRCalendar"
        Me.Text = "frmHRCalendar"
        CType(Me.gridCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextMenuCalendar.ResumeLayout(False)
        CType(Me.gridviewCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        CType(Me.chkWorkSched.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIll.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMatPat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTrain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnauth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.comboID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDivision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.comboStaff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.pnlCalDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCalDetail.ResumeLayout(False)
        Me.pnlCalDetail.PerformLayout()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
