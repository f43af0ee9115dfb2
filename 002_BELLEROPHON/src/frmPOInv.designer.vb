<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOInv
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
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gcPOs = New DevExpress.XtraGrid.GridControl
        Me.gvPOs = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lblFound = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.rgTypeOpts = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.rgDateOpts = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.dtpTo = New DevExpress.XtraEditors.DateEdit
        Me.dtpFrom = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cboxSupplier = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtFindPO = New DevExpress.XtraEditors.ButtonEdit
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.mePOMain = New DevExpress.XtraEditors.MemoEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.gcItems = New DevExpress.XtraGrid.GridControl
        Me.gvItems = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pNotes = New DevExpress.XtraEditors.PanelControl
        Me.meItemNote = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.btnSaveItemNote = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.rgPay = New DevExpress.XtraEditors.RadioGroup
        Me.chkboxShowUser = New DevExpress.XtraEditors.CheckEdit
        Me.btnCopyItems = New DevExpress.XtraEditors.SimpleButton
        Me.btnResetItems = New DevExpress.XtraEditors.SimpleButton
        Me.btnSetAllInv = New DevExpress.XtraEditors.SimpleButton
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcPOs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvPOs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.rgTypeOpts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgDateOpts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindPO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.mePOMain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.gcItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pNotes.SuspendLayout()
        CType(Me.meItemNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.rgPay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxShowUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcPOs)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitContainerControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(868, 518)
        Me.SplitContainerControl1.SplitterPosition = 230
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gcPOs
        '
        Me.gcPOs.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcPOs.EmbeddedNavigator
        '
        Me.gcPOs.EmbeddedNavigator.Name = ""
        Me.gcPOs.Location = New System.Drawing.Point(0, 239)
        Me.gcPOs.MainView = Me.gvPOs
        Me.gcPOs.Name = "gcPOs"
        Me.gcPOs.Size = New System.Drawing.Size(230, 279)
        Me.gcPOs.TabIndex = 92
        Me.gcPOs.TabStop = False
        Me.gcPOs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvPOs})
        '
        'gvPOs
        '
        Me.gvPOs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvPOs.GridControl = Me.gcPOs
        Me.gvPOs.Name = "gvPOs"
        Me.gvPOs.OptionsBehavior.Editable = False
        Me.gvPOs.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvPOs.OptionsView.ColumnAutoWidth = False
        Me.gvPOs.OptionsView.ShowGroupPanel = False
        Me.gvPOs.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.LabelControl7)
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Controls.Add(Me.lblFound)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 204)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(230, 35)
        Me.PanelControl3.TabIndex = 105
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.OrangeRed
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(149, 16)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl7.TabIndex = 107
        Me.LabelControl7.Text = "None Invoiced"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.BackColor = System.Drawing.Color.Orange
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl6.Appearance.Options.UseBackColor = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(69, 16)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl6.TabIndex = 106
        Me.LabelControl6.Text = "Some Invoiced"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.LightGreen
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(2, 16)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl5.TabIndex = 105
        Me.LabelControl5.Text = "All  Invoiced"
        '
        'lblFound
        '
        Me.lblFound.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFound.Location = New System.Drawing.Point(2, 2)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(39, 13)
        Me.lblFound.TabIndex = 104
        Me.lblFound.Text = "0 Found"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.btnRefresh)
        Me.PanelControl1.Controls.Add(Me.rgTypeOpts)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.rgDateOpts)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.dtpTo)
        Me.PanelControl1.Controls.Add(Me.dtpFrom)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.cboxSupplier)
        Me.PanelControl1.Controls.Add(Me.txtFindPO)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(230, 204)
        Me.PanelControl1.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 109)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(230, 26)
        Me.btnRefresh.TabIndex = 1
        Me.btnRefresh.Text = "Refresh List"
        '
        'rgTypeOpts
        '
        Me.rgTypeOpts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rgTypeOpts.Location = New System.Drawing.Point(0, 135)
        Me.rgTypeOpts.Name = "rgTypeOpts"
        Me.rgTypeOpts.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Show All Invoiced"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Show Some Invoiced"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Show None Invoiced")})
        Me.rgTypeOpts.Size = New System.Drawing.Size(230, 69)
        Me.rgTypeOpts.TabIndex = 104
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(19, 90)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl4.TabIndex = 103
        Me.LabelControl4.Text = "Find PO"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(3, 64)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl3.TabIndex = 102
        Me.LabelControl3.Text = "By Supplier"
        '
        'rgDateOpts
        '
        Me.rgDateOpts.Location = New System.Drawing.Point(3, 29)
        Me.rgDateOpts.Name = "rgDateOpts"
        Me.rgDateOpts.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "By Creation Date"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "By Ordered Date")})
        Me.rgDateOpts.Size = New System.Drawing.Size(224, 26)
        Me.rgDateOpts.TabIndex = 8
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(129, 6)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl2.TabIndex = 100
        Me.LabelControl2.Text = "To"
        '
        'dtpTo
        '
        Me.dtpTo.EditValue = Nothing
        Me.dtpTo.Location = New System.Drawing.Point(147, 3)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpTo.Size = New System.Drawing.Size(80, 20)
        Me.dtpTo.TabIndex = 7
        '
        'dtpFrom
        '
        Me.dtpFrom.EditValue = Nothing
        Me.dtpFrom.Location = New System.Drawing.Point(46, 3)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpFrom.Size = New System.Drawing.Size(80, 20)
        Me.dtpFrom.TabIndex = 6
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(16, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl1.TabIndex = 96
        Me.LabelControl1.Text = "From"
        '
        'cboxSupplier
        '
        Me.cboxSupplier.Location = New System.Drawing.Point(62, 61)
        Me.cboxSupplier.Name = "cboxSupplier"
        Me.cboxSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxSupplier.Size = New System.Drawing.Size(165, 20)
        Me.cboxSupplier.TabIndex = 9
        '
        'txtFindPO
        '
        Me.txtFindPO.EditValue = ""
        Me.txtFindPO.Location = New System.Drawing.Point(62, 87)
        Me.txtFindPO.Name = "txtFindPO"
        Me.txtFindPO.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFindPO.Properties.MaxLength = 12
        Me.txtFindPO.Size = New System.Drawing.Size(85, 20)
        Me.txtFindPO.TabIndex = 0
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(632, 518)
        Me.SplitContainerControl2.SplitterPosition = 109
        Me.SplitContainerControl2.TabIndex = 0
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.mePOMain)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(632, 109)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "PO Main Details"
        '
        'mePOMain
        '
        Me.mePOMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mePOMain.Location = New System.Drawing.Point(2, 20)
        Me.mePOMain.Name = "mePOMain"
        Me.mePOMain.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mePOMain.Properties.Appearance.Options.UseFont = True
        Me.mePOMain.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.mePOMain.Properties.ReadOnly = True
        Me.mePOMain.Size = New System.Drawing.Size(628, 87)
        Me.mePOMain.TabIndex = 122
        Me.mePOMain.TabStop = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.gcItems)
        Me.GroupControl2.Controls.Add(Me.pNotes)
        Me.GroupControl2.Controls.Add(Me.PanelControl2)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(632, 403)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "PO Items"
        '
        'gcItems
        '
        Me.gcItems.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcItems.EmbeddedNavigator
        '
        Me.gcItems.EmbeddedNavigator.Name = ""
        Me.gcItems.Location = New System.Drawing.Point(2, 20)
        Me.gcItems.MainView = Me.gvItems
        Me.gcItems.Name = "gcItems"
        Me.gcItems.Size = New System.Drawing.Size(628, 285)
        Me.gcItems.TabIndex = 93
        Me.gcItems.TabStop = False
        Me.gcItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvItems})
        '
        'gvItems
        '
        Me.gvItems.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvItems.GridControl = Me.gcItems
        Me.gvItems.Name = "gvItems"
        Me.gvItems.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvItems.OptionsView.ColumnAutoWidth = False
        Me.gvItems.OptionsView.ShowGroupPanel = False
        Me.gvItems.OptionsView.ShowIndicator = False
        '
        'pNotes
        '
        Me.pNotes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pNotes.Controls.Add(Me.meItemNote)
        Me.pNotes.Controls.Add(Me.LabelControl8)
        Me.pNotes.Controls.Add(Me.btnSaveItemNote)
        Me.pNotes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pNotes.Location = New System.Drawing.Point(2, 305)
        Me.pNotes.Name = "pNotes"
        Me.pNotes.Size = New System.Drawing.Size(628, 40)
        Me.pNotes.TabIndex = 96
        '
        'meItemNote
        '
        Me.meItemNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.meItemNote.Location = New System.Drawing.Point(53, 0)
        Me.meItemNote.Name = "meItemNote"
        Me.meItemNote.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.meItemNote.Size = New System.Drawing.Size(430, 40)
        Me.meItemNote.TabIndex = 95
        '
        'LabelControl8
        '
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelControl8.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(53, 40)
        Me.LabelControl8.TabIndex = 103
        Me.LabelControl8.Text = "Item Note"
        '
        'btnSaveItemNote
        '
        Me.btnSaveItemNote.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSaveItemNote.Enabled = False
        Me.btnSaveItemNote.Location = New System.Drawing.Point(483, 0)
        Me.btnSaveItemNote.Name = "btnSaveItemNote"
        Me.btnSaveItemNote.Size = New System.Drawing.Size(145, 40)
        Me.btnSaveItemNote.TabIndex = 96
        Me.btnSaveItemNote.Text = "Save Item Note"
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.rgPay)
        Me.PanelControl2.Controls.Add(Me.chkboxShowUser)
        Me.PanelControl2.Controls.Add(Me.btnCopyItems)
        Me.PanelControl2.Controls.Add(Me.btnResetItems)
        Me.PanelControl2.Controls.Add(Me.btnSetAllInv)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(2, 345)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(628, 56)
        Me.PanelControl2.TabIndex = 94
        '
        'rgPay
        '
        Me.rgPay.Location = New System.Drawing.Point(148, 2)
        Me.rgPay.Name = "rgPay"
        Me.rgPay.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Set All Items as Ok to Pay"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Set All Items as Not Ok To Pay")})
        Me.rgPay.Size = New System.Drawing.Size(176, 51)
        Me.rgPay.TabIndex = 6
        '
        'chkboxShowUser
        '
        Me.chkboxShowUser.Location = New System.Drawing.Point(330, 35)
        Me.chkboxShowUser.Name = "chkboxShowUser"
        Me.chkboxShowUser.Properties.Caption = "Show User Info"
        Me.chkboxShowUser.Size = New System.Drawing.Size(103, 19)
        Me.chkboxShowUser.TabIndex = 5
        '
        'btnCopyItems
        '
        Me.btnCopyItems.Location = New System.Drawing.Point(330, 3)
        Me.btnCopyItems.Name = "btnCopyItems"
        Me.btnCopyItems.Size = New System.Drawing.Size(145, 26)
        Me.btnCopyItems.TabIndex = 4
        Me.btnCopyItems.Text = "Copy Item List to Clipboard"
        '
        'btnResetItems
        '
        Me.btnResetItems.Location = New System.Drawing.Point(1, 28)
        Me.btnResetItems.Name = "btnResetItems"
        Me.btnResetItems.Size = New System.Drawing.Size(141, 26)
        Me.btnResetItems.TabIndex = 3
        Me.btnResetItems.Text = "Reset All Items Back to 0"
        '
        'btnSetAllInv
        '
        Me.btnSetAllInv.Location = New System.Drawing.Point(1, 0)
        Me.btnSetAllInv.Name = "btnSetAllInv"
        Me.btnSetAllInv.Size = New System.Drawing.Size(141, 26)
        Me.btnSetAllInv.TabIndex = 2
        Me.btnSetAllInv.Text = "Set All Items as Invoiced"
        '
        'frmPOInv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 518)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPOInv"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcPOs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvPOs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.rgTypeOpts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgDateOpts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFindPO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.mePOMain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.gcItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pNotes.ResumeLayout(False)
        CType(Me.meItemNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.rgPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxShowUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxSupplier As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtFindPO As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dtpTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgDateOpts As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcPOs As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvPOs As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents mePOMain As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcItems As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvItems As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnResetItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSetAllInv As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxShowUser As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblFound As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgPay As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents pNotes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents meItemNote As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSaveItemNote As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents rgTypeOpts As DevExpress.XtraEditors.RadioGroup
End Class
