<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPDASetup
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
        Me.gcUser = New DevExpress.XtraGrid.GridControl
        Me.gvUser = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.chkboxShowPDAUsers = New DevExpress.XtraEditors.CheckEdit
        Me.cboxDept = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnSetAsPDAUser = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.pPDA = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.gcPDAUsers = New DevExpress.XtraGrid.GridControl
        Me.gvPDAUsers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.btnTick = New DevExpress.XtraEditors.SimpleButton
        Me.btnCopyAccess = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.chkboxSignInCheck = New DevExpress.XtraEditors.CheckEdit
        Me.pProdTypes = New DevExpress.XtraEditors.PanelControl
        Me.btnRemoveAllProdTypes = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveProdType = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddAllProdTypes = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddProdType = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.gcUserProdTypes = New DevExpress.XtraGrid.GridControl
        Me.gvUserProdTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.gcProdTypes = New DevExpress.XtraGrid.GridControl
        Me.gvProdTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.pScreens = New DevExpress.XtraEditors.PanelControl
        Me.btnRemoveAllScreens = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddAllScreens = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveScreen = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.gcUserPDAScreens = New DevExpress.XtraGrid.GridControl
        Me.gvUserPDAScreens = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.btnDown = New DevExpress.XtraEditors.SimpleButton
        Me.btnUp = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddScreen = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.gcPDAScreens = New DevExpress.XtraGrid.GridControl
        Me.gvPDAScreens = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblUser = New DevExpress.XtraEditors.LabelControl
        Me.lblHide = New DevExpress.XtraEditors.LabelControl
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.gcUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkboxShowPDAUsers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pPDA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pPDA.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.gcPDAUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvPDAUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.chkboxSignInCheck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pProdTypes.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.gcUserProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUserProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.gcProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProdTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pScreens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pScreens.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.gcUserPDAScreens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUserPDAScreens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.gcPDAScreens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvPDAScreens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.gcUser)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.pPDA)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblHide)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(896, 520)
        Me.SplitContainerControl1.SplitterPosition = 261
        Me.SplitContainerControl1.TabIndex = 1
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'gcUser
        '
        Me.gcUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcUser.EmbeddedNavigator.Name = ""
        Me.gcUser.Location = New System.Drawing.Point(0, 0)
        Me.gcUser.MainView = Me.gvUser
        Me.gcUser.Name = "gcUser"
        Me.gcUser.Size = New System.Drawing.Size(261, 403)
        Me.gcUser.TabIndex = 10
        Me.gcUser.TabStop = False
        Me.gcUser.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvUser})
        '
        'gvUser
        '
        Me.gvUser.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvUser.GridControl = Me.gcUser
        Me.gvUser.Name = "gvUser"
        Me.gvUser.OptionsBehavior.Editable = False
        Me.gvUser.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvUser.OptionsView.ColumnAutoWidth = False
        Me.gvUser.OptionsView.ShowGroupPanel = False
        Me.gvUser.OptionsView.ShowIndicator = False
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.chkboxShowPDAUsers)
        Me.PanelControl1.Controls.Add(Me.cboxDept)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.btnSetAsPDAUser)
        Me.PanelControl1.Controls.Add(Me.btnRefresh)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 403)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(261, 117)
        Me.PanelControl1.TabIndex = 12
        '
        'chkboxShowPDAUsers
        '
        Me.chkboxShowPDAUsers.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkboxShowPDAUsers.Location = New System.Drawing.Point(0, 46)
        Me.chkboxShowPDAUsers.Name = "chkboxShowPDAUsers"
        Me.chkboxShowPDAUsers.Properties.Caption = "Show Only PDA Users"
        Me.chkboxShowPDAUsers.Size = New System.Drawing.Size(261, 18)
        Me.chkboxShowPDAUsers.TabIndex = 21
        '
        'cboxDept
        '
        Me.cboxDept.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboxDept.Location = New System.Drawing.Point(0, 26)
        Me.cboxDept.Name = "cboxDept"
        Me.cboxDept.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxDept.Size = New System.Drawing.Size(261, 20)
        Me.cboxDept.TabIndex = 14
        '
        'LabelControl1
        '
        Me.LabelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl1.Location = New System.Drawing.Point(0, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(149, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Show only users in Department"
        '
        'btnSetAsPDAUser
        '
        Me.btnSetAsPDAUser.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnSetAsPDAUser.Location = New System.Drawing.Point(0, 65)
        Me.btnSetAsPDAUser.Name = "btnSetAsPDAUser"
        Me.btnSetAsPDAUser.Size = New System.Drawing.Size(261, 26)
        Me.btnSetAsPDAUser.TabIndex = 12
        Me.btnSetAsPDAUser.Text = "Set/Unset Selected User as a PDA User"
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefresh.Location = New System.Drawing.Point(0, 91)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(261, 26)
        Me.btnRefresh.TabIndex = 11
        Me.btnRefresh.Text = "Refresh List"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl2.TabIndex = 16
        Me.LabelControl2.Text = "Indicates a PDA User"
        '
        'pPDA
        '
        Me.pPDA.Controls.Add(Me.PanelControl2)
        Me.pPDA.Controls.Add(Me.PanelControl4)
        Me.pPDA.Controls.Add(Me.pProdTypes)
        Me.pPDA.Controls.Add(Me.pScreens)
        Me.pPDA.Controls.Add(Me.lblUser)
        Me.pPDA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pPDA.Location = New System.Drawing.Point(0, 0)
        Me.pPDA.Name = "pPDA"
        Me.pPDA.Size = New System.Drawing.Size(629, 520)
        Me.pPDA.TabIndex = 0
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.GroupControl5)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(3, 404)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(623, 113)
        Me.PanelControl2.TabIndex = 24
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.gcPDAUsers)
        Me.GroupControl5.Controls.Add(Me.PanelControl6)
        Me.GroupControl5.Controls.Add(Me.LabelControl4)
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(536, 115)
        Me.GroupControl5.TabIndex = 22
        Me.GroupControl5.Text = "Copy Tool (List of PDA Users to Copy Current Access to)"
        '
        'gcPDAUsers
        '
        Me.gcPDAUsers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcPDAUsers.EmbeddedNavigator.Name = ""
        Me.gcPDAUsers.Location = New System.Drawing.Point(2, 20)
        Me.gcPDAUsers.MainView = Me.gvPDAUsers
        Me.gcPDAUsers.Name = "gcPDAUsers"
        Me.gcPDAUsers.Size = New System.Drawing.Size(225, 93)
        Me.gcPDAUsers.TabIndex = 24
        Me.gcPDAUsers.TabStop = False
        Me.gcPDAUsers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvPDAUsers})
        '
        'gvPDAUsers
        '
        Me.gvPDAUsers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvPDAUsers.GridControl = Me.gcPDAUsers
        Me.gvPDAUsers.Name = "gvPDAUsers"
        Me.gvPDAUsers.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvPDAUsers.OptionsView.ColumnAutoWidth = False
        Me.gvPDAUsers.OptionsView.ShowColumnHeaders = False
        Me.gvPDAUsers.OptionsView.ShowGroupPanel = False
        Me.gvPDAUsers.OptionsView.ShowIndicator = False
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.btnTick)
        Me.PanelControl6.Controls.Add(Me.btnCopyAccess)
        Me.PanelControl6.Controls.Add(Me.LabelControl3)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl6.Location = New System.Drawing.Point(227, 20)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(307, 93)
        Me.PanelControl6.TabIndex = 26
        '
        'btnTick
        '
        Me.btnTick.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnTick.Location = New System.Drawing.Point(3, 3)
        Me.btnTick.Name = "btnTick"
        Me.btnTick.Size = New System.Drawing.Size(301, 26)
        Me.btnTick.TabIndex = 25
        Me.btnTick.Text = "Tick/UnTick All"
        '
        'btnCopyAccess
        '
        Me.btnCopyAccess.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyAccess.Location = New System.Drawing.Point(3, 38)
        Me.btnCopyAccess.Name = "btnCopyAccess"
        Me.btnCopyAccess.Size = New System.Drawing.Size(301, 26)
        Me.btnCopyAccess.TabIndex = 20
        Me.btnCopyAccess.Text = "Copy current Users Access to the ticked users"
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelControl3.Location = New System.Drawing.Point(3, 64)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(301, 26)
        Me.LabelControl3.TabIndex = 22
        Me.LabelControl3.Text = "Please note this will remove the access for the user being copied to and replace " & _
            "it with the current users access."
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(2, 26)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(108, 13)
        Me.LabelControl4.TabIndex = 23
        Me.LabelControl4.Text = "Select User to Copy to"
        '
        'PanelControl4
        '
        Me.PanelControl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl4.Controls.Add(Me.GroupControl6)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(3, 356)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(623, 48)
        Me.PanelControl4.TabIndex = 25
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.chkboxSignInCheck)
        Me.GroupControl6.Location = New System.Drawing.Point(2, 0)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(534, 48)
        Me.GroupControl6.TabIndex = 0
        Me.GroupControl6.Text = "Other Options"
        '
        'chkboxSignInCheck
        '
        Me.chkboxSignInCheck.Location = New System.Drawing.Point(1, 23)
        Me.chkboxSignInCheck.Name = "chkboxSignInCheck"
        Me.chkboxSignInCheck.Properties.Caption = "Check for Signatures to upload at Log In of PDA"
        Me.chkboxSignInCheck.Size = New System.Drawing.Size(259, 18)
        Me.chkboxSignInCheck.TabIndex = 0
        '
        'pProdTypes
        '
        Me.pProdTypes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pProdTypes.Controls.Add(Me.btnRemoveAllProdTypes)
        Me.pProdTypes.Controls.Add(Me.btnRemoveProdType)
        Me.pProdTypes.Controls.Add(Me.btnAddAllProdTypes)
        Me.pProdTypes.Controls.Add(Me.btnAddProdType)
        Me.pProdTypes.Controls.Add(Me.GroupControl4)
        Me.pProdTypes.Controls.Add(Me.GroupControl3)
        Me.pProdTypes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pProdTypes.Location = New System.Drawing.Point(3, 192)
        Me.pProdTypes.Name = "pProdTypes"
        Me.pProdTypes.Size = New System.Drawing.Size(623, 164)
        Me.pProdTypes.TabIndex = 19
        Me.pProdTypes.Visible = False
        '
        'btnRemoveAllProdTypes
        '
        Me.btnRemoveAllProdTypes.Location = New System.Drawing.Point(234, 133)
        Me.btnRemoveAllProdTypes.Name = "btnRemoveAllProdTypes"
        Me.btnRemoveAllProdTypes.Size = New System.Drawing.Size(34, 26)
        Me.btnRemoveAllProdTypes.TabIndex = 23
        Me.btnRemoveAllProdTypes.Text = "<<"
        '
        'btnRemoveProdType
        '
        Me.btnRemoveProdType.Location = New System.Drawing.Point(234, 73)
        Me.btnRemoveProdType.Name = "btnRemoveProdType"
        Me.btnRemoveProdType.Size = New System.Drawing.Size(34, 26)
        Me.btnRemoveProdType.TabIndex = 22
        Me.btnRemoveProdType.Text = "<"
        '
        'btnAddAllProdTypes
        '
        Me.btnAddAllProdTypes.Location = New System.Drawing.Point(234, 106)
        Me.btnAddAllProdTypes.Name = "btnAddAllProdTypes"
        Me.btnAddAllProdTypes.Size = New System.Drawing.Size(34, 26)
        Me.btnAddAllProdTypes.TabIndex = 21
        Me.btnAddAllProdTypes.Text = ">>"
        '
        'btnAddProdType
        '
        Me.btnAddProdType.Location = New System.Drawing.Point(234, 46)
        Me.btnAddProdType.Name = "btnAddProdType"
        Me.btnAddProdType.Size = New System.Drawing.Size(34, 26)
        Me.btnAddProdType.TabIndex = 20
        Me.btnAddProdType.Text = ">"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.gcUserProdTypes)
        Me.GroupControl4.Location = New System.Drawing.Point(274, 0)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(262, 161)
        Me.GroupControl4.TabIndex = 19
        Me.GroupControl4.Text = "Prod Types for Screen for User"
        '
        'gcUserProdTypes
        '
        Me.gcUserProdTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcUserProdTypes.EmbeddedNavigator.Name = ""
        Me.gcUserProdTypes.Location = New System.Drawing.Point(2, 20)
        Me.gcUserProdTypes.MainView = Me.gvUserProdTypes
        Me.gcUserProdTypes.Name = "gcUserProdTypes"
        Me.gcUserProdTypes.Size = New System.Drawing.Size(258, 139)
        Me.gcUserProdTypes.TabIndex = 12
        Me.gcUserProdTypes.TabStop = False
        Me.gcUserProdTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvUserProdTypes})
        '
        'gvUserProdTypes
        '
        Me.gvUserProdTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvUserProdTypes.GridControl = Me.gcUserProdTypes
        Me.gvUserProdTypes.Name = "gvUserProdTypes"
        Me.gvUserProdTypes.OptionsBehavior.Editable = False
        Me.gvUserProdTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvUserProdTypes.OptionsView.ColumnAutoWidth = False
        Me.gvUserProdTypes.OptionsView.ShowGroupPanel = False
        Me.gvUserProdTypes.OptionsView.ShowIndicator = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.gcProdTypes)
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(228, 161)
        Me.GroupControl3.TabIndex = 18
        Me.GroupControl3.Text = "Prod Types"
        '
        'gcProdTypes
        '
        Me.gcProdTypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcProdTypes.EmbeddedNavigator.Name = ""
        Me.gcProdTypes.Location = New System.Drawing.Point(2, 20)
        Me.gcProdTypes.MainView = Me.gvProdTypes
        Me.gcProdTypes.Name = "gcProdTypes"
        Me.gcProdTypes.Size = New System.Drawing.Size(224, 139)
        Me.gcProdTypes.TabIndex = 12
        Me.gcProdTypes.TabStop = False
        Me.gcProdTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProdTypes})
        '
        'gvProdTypes
        '
        Me.gvProdTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvProdTypes.GridControl = Me.gcProdTypes
        Me.gvProdTypes.Name = "gvProdTypes"
        Me.gvProdTypes.OptionsBehavior.Editable = False
        Me.gvProdTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvProdTypes.OptionsView.ColumnAutoWidth = False
        Me.gvProdTypes.OptionsView.ShowGroupPanel = False
        Me.gvProdTypes.OptionsView.ShowIndicator = False
        '
        'pScreens
        '
        Me.pScreens.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pScreens.Controls.Add(Me.btnRemoveAllScreens)
        Me.pScreens.Controls.Add(Me.btnAddAllScreens)
        Me.pScreens.Controls.Add(Me.btnRemoveScreen)
        Me.pScreens.Controls.Add(Me.GroupControl2)
        Me.pScreens.Controls.Add(Me.btnAddScreen)
        Me.pScreens.Controls.Add(Me.GroupControl1)
        Me.pScreens.Dock = System.Windows.Forms.DockStyle.Top
        Me.pScreens.Location = New System.Drawing.Point(3, 22)
        Me.pScreens.Name = "pScreens"
        Me.pScreens.Size = New System.Drawing.Size(623, 170)
        Me.pScreens.TabIndex = 23
        '
        'btnRemoveAllScreens
        '
        Me.btnRemoveAllScreens.Location = New System.Drawing.Point(234, 139)
        Me.btnRemoveAllScreens.Name = "btnRemoveAllScreens"
        Me.btnRemoveAllScreens.Size = New System.Drawing.Size(34, 26)
        Me.btnRemoveAllScreens.TabIndex = 17
        Me.btnRemoveAllScreens.Text = "<<"
        '
        'btnAddAllScreens
        '
        Me.btnAddAllScreens.Location = New System.Drawing.Point(234, 112)
        Me.btnAddAllScreens.Name = "btnAddAllScreens"
        Me.btnAddAllScreens.Size = New System.Drawing.Size(34, 26)
        Me.btnAddAllScreens.TabIndex = 16
        Me.btnAddAllScreens.Text = ">>"
        '
        'btnRemoveScreen
        '
        Me.btnRemoveScreen.Location = New System.Drawing.Point(234, 74)
        Me.btnRemoveScreen.Name = "btnRemoveScreen"
        Me.btnRemoveScreen.Size = New System.Drawing.Size(34, 26)
        Me.btnRemoveScreen.TabIndex = 15
        Me.btnRemoveScreen.Text = "<"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.gcUserPDAScreens)
        Me.GroupControl2.Controls.Add(Me.PanelControl3)
        Me.GroupControl2.Location = New System.Drawing.Point(274, 4)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(262, 161)
        Me.GroupControl2.TabIndex = 14
        Me.GroupControl2.Text = "PDA Screens for User and their Display order"
        '
        'gcUserPDAScreens
        '
        Me.gcUserPDAScreens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcUserPDAScreens.EmbeddedNavigator.Name = ""
        Me.gcUserPDAScreens.Location = New System.Drawing.Point(2, 20)
        Me.gcUserPDAScreens.MainView = Me.gvUserPDAScreens
        Me.gcUserPDAScreens.Name = "gcUserPDAScreens"
        Me.gcUserPDAScreens.Size = New System.Drawing.Size(232, 139)
        Me.gcUserPDAScreens.TabIndex = 11
        Me.gcUserPDAScreens.TabStop = False
        Me.gcUserPDAScreens.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvUserPDAScreens})
        '
        'gvUserPDAScreens
        '
        Me.gvUserPDAScreens.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvUserPDAScreens.GridControl = Me.gcUserPDAScreens
        Me.gvUserPDAScreens.Name = "gvUserPDAScreens"
        Me.gvUserPDAScreens.OptionsBehavior.Editable = False
        Me.gvUserPDAScreens.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvUserPDAScreens.OptionsView.ColumnAutoWidth = False
        Me.gvUserPDAScreens.OptionsView.ShowGroupPanel = False
        Me.gvUserPDAScreens.OptionsView.ShowIndicator = False
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.btnDown)
        Me.PanelControl3.Controls.Add(Me.btnUp)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControl3.Location = New System.Drawing.Point(234, 20)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(26, 139)
        Me.PanelControl3.TabIndex = 12
        '
        'btnDown
        '
        Me.btnDown.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!)
        Me.btnDown.Appearance.Options.UseFont = True
        Me.btnDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDown.Location = New System.Drawing.Point(0, 68)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(26, 71)
        Me.btnDown.TabIndex = 2
        Me.btnDown.Text = "â"
        '
        'btnUp
        '
        Me.btnUp.Appearance.Font = New System.Drawing.Font("Wingdings", 8.25!)
        Me.btnUp.Appearance.Options.UseFont = True
        Me.btnUp.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnUp.Location = New System.Drawing.Point(0, 0)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(26, 69)
        Me.btnUp.TabIndex = 1
        Me.btnUp.Text = "á"
        '
        'btnAddScreen
        '
        Me.btnAddScreen.Location = New System.Drawing.Point(234, 47)
        Me.btnAddScreen.Name = "btnAddScreen"
        Me.btnAddScreen.Size = New System.Drawing.Size(34, 26)
        Me.btnAddScreen.TabIndex = 13
        Me.btnAddScreen.Text = ">"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.gcPDAScreens)
        Me.GroupControl1.Location = New System.Drawing.Point(0, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(228, 161)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "PDA Screens"
        '
        'gcPDAScreens
        '
        Me.gcPDAScreens.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcPDAScreens.EmbeddedNavigator.Name = ""
        Me.gcPDAScreens.Location = New System.Drawing.Point(2, 20)
        Me.gcPDAScreens.MainView = Me.gvPDAScreens
        Me.gcPDAScreens.Name = "gcPDAScreens"
        Me.gcPDAScreens.Size = New System.Drawing.Size(224, 139)
        Me.gcPDAScreens.TabIndex = 11
        Me.gcPDAScreens.TabStop = False
        Me.gcPDAScreens.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvPDAScreens})
        '
        'gvPDAScreens
        '
        Me.gvPDAScreens.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvPDAScreens.GridControl = Me.gcPDAScreens
        Me.gvPDAScreens.Name = "gvPDAScreens"
        Me.gvPDAScreens.OptionsBehavior.Editable = False
        Me.gvPDAScreens.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvPDAScreens.OptionsView.ColumnAutoWidth = False
        Me.gvPDAScreens.OptionsView.ShowGroupPanel = False
        Me.gvPDAScreens.OptionsView.ShowIndicator = False
        '
        'lblUser
        '
        Me.lblUser.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.Appearance.Options.UseFont = True
        Me.lblUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblUser.Location = New System.Drawing.Point(3, 3)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(114, 19)
        Me.lblUser.TabIndex = 1
        Me.lblUser.Text = "LabelControl3"
        '
        'lblHide
        '
        Me.lblHide.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHide.Appearance.Options.UseFont = True
        Me.lblHide.Appearance.Options.UseTextOptions = True
        Me.lblHide.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblHide.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblHide.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblHide.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblHide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHide.Location = New System.Drawing.Point(0, 0)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(629, 520)
        Me.lblHide.TabIndex = 1
        Me.lblHide.Text = "User Not Set"
        '
        'frmPDASetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPDASetup"
        Me.ShowInTaskbar = False
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.gcUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkboxShowPDAUsers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboxDept.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pPDA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pPDA.ResumeLayout(False)
        Me.pPDA.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.gcPDAUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvPDAUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.chkboxSignInCheck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pProdTypes.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.gcUserProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUserProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.gcProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProdTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pScreens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pScreens.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.gcUserPDAScreens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUserPDAScreens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.gcPDAScreens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvPDAScreens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents gcUser As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvUser As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnSetAsPDAUser As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboxDept As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pPDA As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblHide As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUser As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcPDAScreens As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvPDAScreens As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnRemoveAllScreens As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddAllScreens As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveScreen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcUserPDAScreens As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvUserPDAScreens As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnAddScreen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pProdTypes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnRemoveAllProdTypes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveProdType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddAllProdTypes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddProdType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyAccess As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxShowPDAUsers As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gcUserProdTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvUserProdTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcProdTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvProdTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pScreens As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcPDAUsers As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvPDAUsers As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnTick As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkboxSignInCheck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
End Class
