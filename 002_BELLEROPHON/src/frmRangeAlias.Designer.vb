<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRangeAlias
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.xtcCustOpt = New DevExpress.XtraTab.XtraTabControl
        Me.xtpCustType = New DevExpress.XtraTab.XtraTabPage
        Me.gcCustTypes = New DevExpress.XtraGrid.GridControl
        Me.gvCustTypes = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnAddNewCustType = New DevExpress.XtraEditors.SimpleButton
        Me.xtpCusts = New DevExpress.XtraTab.XtraTabPage
        Me.btnAddNewCust = New DevExpress.XtraEditors.SimpleButton
        Me.lblCustID = New DevExpress.XtraEditors.LabelControl
        Me.txtCustName = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.gcCustAliases = New DevExpress.XtraGrid.GridControl
        Me.gvCustAliases = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnDelAliasCust = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefreshCurrCusts = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.gcAliases = New DevExpress.XtraGrid.GridControl
        Me.gvAliases = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.chkboxAssigned = New DevExpress.XtraEditors.CheckEdit
        Me.chkboxAvail = New DevExpress.XtraEditors.CheckEdit
        Me.chkboxShowAlias = New DevExpress.XtraEditors.CheckEdit
        Me.btnCopyAliases = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemoveAllAlias = New DevExpress.XtraEditors.SimpleButton
        Me.btnCopyItems = New DevExpress.XtraEditors.SimpleButton
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.xtcCustOpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcCustOpt.SuspendLayout()
        Me.xtpCustType.SuspendLayout()
        CType(Me.gcCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCustTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtpCusts.SuspendLayout()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.gcCustAliases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvCustAliases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.gcAliases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAliases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.chkboxAssigned.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxAvail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkboxShowAlias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.SplitContainerControl2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(868, 518)
        Me.PanelControl1.TabIndex = 1
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GroupControl5)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.SplitContainerControl1)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(862, 512)
        Me.SplitContainerControl2.SplitterPosition = 228
        Me.SplitContainerControl2.TabIndex = 29
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.xtcCustOpt)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(862, 228)
        Me.GroupControl5.TabIndex = 5
        Me.GroupControl5.Text = "Add New Range Aliases by Customer Type/Customer"
        '
        'xtcCustOpt
        '
        Me.xtcCustOpt.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcCustOpt.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcCustOpt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcCustOpt.Location = New System.Drawing.Point(2, 20)
        Me.xtcCustOpt.Name = "xtcCustOpt"
        Me.xtcCustOpt.SelectedTabPage = Me.xtpCustType
        Me.xtcCustOpt.Size = New System.Drawing.Size(858, 206)
        Me.xtcCustOpt.TabIndex = 3
        Me.xtcCustOpt.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.xtpCustType, Me.xtpCusts})
        '
        'xtpCustType
        '
        Me.xtpCustType.Controls.Add(Me.gcCustTypes)
        Me.xtpCustType.Controls.Add(Me.btnAddNewCustType)
        Me.xtpCustType.Name = "xtpCustType"
        Me.xtpCustType.Size = New System.Drawing.Size(849, 176)
        Me.xtpCustType.Text = "By Customer Type"
        '
        'gcCustTypes
        '
        Me.gcCustTypes.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcCustTypes.EmbeddedNavigator
        '
        Me.gcCustTypes.EmbeddedNavigator.Name = ""
        Me.gcCustTypes.Location = New System.Drawing.Point(0, 0)
        Me.gcCustTypes.MainView = Me.gvCustTypes
        Me.gcCustTypes.Name = "gcCustTypes"
        Me.gcCustTypes.Size = New System.Drawing.Size(849, 150)
        Me.gcCustTypes.TabIndex = 12
        Me.gcCustTypes.TabStop = False
        Me.gcCustTypes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCustTypes})
        '
        'gvCustTypes
        '
        Me.gvCustTypes.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCustTypes.GridControl = Me.gcCustTypes
        Me.gvCustTypes.Name = "gvCustTypes"
        Me.gvCustTypes.OptionsBehavior.Editable = False
        Me.gvCustTypes.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCustTypes.OptionsView.ColumnAutoWidth = False
        Me.gvCustTypes.OptionsView.ShowGroupPanel = False
        Me.gvCustTypes.OptionsView.ShowIndicator = False
        '
        'btnAddNewCustType
        '
        Me.btnAddNewCustType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddNewCustType.Location = New System.Drawing.Point(0, 150)
        Me.btnAddNewCustType.Name = "btnAddNewCustType"
        Me.btnAddNewCustType.Size = New System.Drawing.Size(849, 26)
        Me.btnAddNewCustType.TabIndex = 48
        Me.btnAddNewCustType.Text = "Add New Customer Type"
        '
        'xtpCusts
        '
        Me.xtpCusts.Controls.Add(Me.btnAddNewCust)
        Me.xtpCusts.Controls.Add(Me.lblCustID)
        Me.xtpCusts.Controls.Add(Me.txtCustName)
        Me.xtpCusts.Controls.Add(Me.LabelControl8)
        Me.xtpCusts.Name = "xtpCusts"
        Me.xtpCusts.Size = New System.Drawing.Size(851, 175)
        Me.xtpCusts.Text = "By Customer"
        '
        'btnAddNewCust
        '
        Me.btnAddNewCust.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnAddNewCust.Location = New System.Drawing.Point(0, 149)
        Me.btnAddNewCust.Name = "btnAddNewCust"
        Me.btnAddNewCust.Size = New System.Drawing.Size(851, 26)
        Me.btnAddNewCust.TabIndex = 47
        Me.btnAddNewCust.Text = "Add New Customer"
        '
        'lblCustID
        '
        Me.lblCustID.Location = New System.Drawing.Point(246, 25)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.Size = New System.Drawing.Size(6, 13)
        Me.lblCustID.TabIndex = 46
        Me.lblCustID.Text = "0"
        Me.lblCustID.Visible = False
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(3, 22)
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtCustName.Size = New System.Drawing.Size(237, 20)
        Me.txtCustName.TabIndex = 44
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(3, 6)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(229, 13)
        Me.LabelControl8.TabIndex = 45
        Me.LabelControl8.Text = "Customer Search (By Name, Cust No or Acc No)"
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
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GroupControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(862, 278)
        Me.SplitContainerControl1.SplitterPosition = 263
        Me.SplitContainerControl1.TabIndex = 28
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.gcCustAliases)
        Me.GroupControl2.Controls.Add(Me.btnDelAliasCust)
        Me.GroupControl2.Controls.Add(Me.btnRefreshCurrCusts)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(263, 278)
        Me.GroupControl2.TabIndex = 18
        Me.GroupControl2.Text = "Current Customer Type/Customers with Aliases"
        '
        'gcCustAliases
        '
        Me.gcCustAliases.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcCustAliases.EmbeddedNavigator
        '
        Me.gcCustAliases.EmbeddedNavigator.Name = ""
        Me.gcCustAliases.Location = New System.Drawing.Point(2, 20)
        Me.gcCustAliases.MainView = Me.gvCustAliases
        Me.gcCustAliases.Name = "gcCustAliases"
        Me.gcCustAliases.Size = New System.Drawing.Size(259, 204)
        Me.gcCustAliases.TabIndex = 13
        Me.gcCustAliases.TabStop = False
        Me.gcCustAliases.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvCustAliases})
        '
        'gvCustAliases
        '
        Me.gvCustAliases.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvCustAliases.GridControl = Me.gcCustAliases
        Me.gvCustAliases.Name = "gvCustAliases"
        Me.gvCustAliases.OptionsBehavior.Editable = False
        Me.gvCustAliases.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvCustAliases.OptionsView.ColumnAutoWidth = False
        Me.gvCustAliases.OptionsView.ShowGroupPanel = False
        Me.gvCustAliases.OptionsView.ShowIndicator = False
        '
        'btnDelAliasCust
        '
        Me.btnDelAliasCust.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDelAliasCust.Location = New System.Drawing.Point(2, 224)
        Me.btnDelAliasCust.Name = "btnDelAliasCust"
        Me.btnDelAliasCust.Size = New System.Drawing.Size(259, 26)
        Me.btnDelAliasCust.TabIndex = 16
        Me.btnDelAliasCust.TabStop = False
        Me.btnDelAliasCust.Text = "Remove Customer Type/Customer"
        '
        'btnRefreshCurrCusts
        '
        Me.btnRefreshCurrCusts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshCurrCusts.Location = New System.Drawing.Point(2, 250)
        Me.btnRefreshCurrCusts.Name = "btnRefreshCurrCusts"
        Me.btnRefreshCurrCusts.Size = New System.Drawing.Size(259, 26)
        Me.btnRefreshCurrCusts.TabIndex = 15
        Me.btnRefreshCurrCusts.TabStop = False
        Me.btnRefreshCurrCusts.Text = "Refresh List"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.gcAliases)
        Me.GroupControl1.Controls.Add(Me.PanelControl2)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(593, 278)
        Me.GroupControl1.TabIndex = 26
        Me.GroupControl1.Text = "Current Ranges and their Aliases"
        '
        'gcAliases
        '
        Me.gcAliases.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcAliases.EmbeddedNavigator
        '
        Me.gcAliases.EmbeddedNavigator.Name = ""
        Me.gcAliases.Location = New System.Drawing.Point(182, 20)
        Me.gcAliases.MainView = Me.gvAliases
        Me.gcAliases.Name = "gcAliases"
        Me.gcAliases.Size = New System.Drawing.Size(409, 256)
        Me.gcAliases.TabIndex = 8
        Me.gcAliases.TabStop = False
        Me.gcAliases.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvAliases})
        '
        'gvAliases
        '
        Me.gvAliases.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvAliases.GridControl = Me.gcAliases
        Me.gvAliases.Name = "gvAliases"
        Me.gvAliases.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvAliases.OptionsSelection.MultiSelect = True
        Me.gvAliases.OptionsView.ColumnAutoWidth = False
        Me.gvAliases.OptionsView.ShowGroupPanel = False
        Me.gvAliases.OptionsView.ShowIndicator = False
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.chkboxAssigned)
        Me.PanelControl2.Controls.Add(Me.chkboxAvail)
        Me.PanelControl2.Controls.Add(Me.chkboxShowAlias)
        Me.PanelControl2.Controls.Add(Me.btnCopyAliases)
        Me.PanelControl2.Controls.Add(Me.btnRemoveAllAlias)
        Me.PanelControl2.Controls.Add(Me.btnCopyItems)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl2.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(180, 256)
        Me.PanelControl2.TabIndex = 18
        '
        'chkboxAssigned
        '
        Me.chkboxAssigned.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkboxAssigned.Location = New System.Drawing.Point(0, 92)
        Me.chkboxAssigned.Name = "chkboxAssigned"
        Me.chkboxAssigned.Properties.Appearance.Options.UseTextOptions = True
        Me.chkboxAssigned.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkboxAssigned.Properties.AutoHeight = False
        Me.chkboxAssigned.Properties.Caption = "Only Show Ranges Assigned in Range Customer Availability"
        Me.chkboxAssigned.Size = New System.Drawing.Size(180, 39)
        Me.chkboxAssigned.TabIndex = 99
        '
        'chkboxAvail
        '
        Me.chkboxAvail.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkboxAvail.Location = New System.Drawing.Point(0, 131)
        Me.chkboxAvail.Name = "chkboxAvail"
        Me.chkboxAvail.Properties.Caption = "Only Show Available Ranges"
        Me.chkboxAvail.Size = New System.Drawing.Size(180, 18)
        Me.chkboxAvail.TabIndex = 98
        '
        'chkboxShowAlias
        '
        Me.chkboxShowAlias.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkboxShowAlias.Location = New System.Drawing.Point(0, 149)
        Me.chkboxShowAlias.Name = "chkboxShowAlias"
        Me.chkboxShowAlias.Properties.Caption = "Only Show Ranges with Aliases"
        Me.chkboxShowAlias.Size = New System.Drawing.Size(180, 18)
        Me.chkboxShowAlias.TabIndex = 17
        '
        'btnCopyAliases
        '
        Me.btnCopyAliases.Appearance.Options.UseTextOptions = True
        Me.btnCopyAliases.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnCopyAliases.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnCopyAliases.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyAliases.ImageIndex = 7
        Me.btnCopyAliases.Location = New System.Drawing.Point(0, 167)
        Me.btnCopyAliases.Name = "btnCopyAliases"
        Me.btnCopyAliases.Size = New System.Drawing.Size(180, 37)
        Me.btnCopyAliases.TabIndex = 18
        Me.btnCopyAliases.TabStop = False
        Me.btnCopyAliases.Text = "Copy Aliases to Customer Type/Customer..."
        '
        'btnRemoveAllAlias
        '
        Me.btnRemoveAllAlias.Appearance.Options.UseTextOptions = True
        Me.btnRemoveAllAlias.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnRemoveAllAlias.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemoveAllAlias.ImageIndex = 7
        Me.btnRemoveAllAlias.Location = New System.Drawing.Point(0, 204)
        Me.btnRemoveAllAlias.Name = "btnRemoveAllAlias"
        Me.btnRemoveAllAlias.Size = New System.Drawing.Size(180, 26)
        Me.btnRemoveAllAlias.TabIndex = 16
        Me.btnRemoveAllAlias.TabStop = False
        Me.btnRemoveAllAlias.Text = "Remove All Aliases in the List"
        '
        'btnCopyItems
        '
        Me.btnCopyItems.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCopyItems.Location = New System.Drawing.Point(0, 230)
        Me.btnCopyItems.Name = "btnCopyItems"
        Me.btnCopyItems.Size = New System.Drawing.Size(180, 26)
        Me.btnCopyItems.TabIndex = 97
        Me.btnCopyItems.Text = "Copy Alias List to Clipboard"
        '
        'frmRangeAlias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 518)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmRangeAlias"
        Me.ShowInTaskbar = False
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.xtcCustOpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtcCustOpt.ResumeLayout(False)
        Me.xtpCustType.ResumeLayout(False)
        CType(Me.gcCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCustTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.xtpCusts.ResumeLayout(False)
        Me.xtpCusts.PerformLayout()
        CType(Me.txtCustName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.gcCustAliases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvCustAliases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.gcAliases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAliases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.chkboxAssigned.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxAvail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkboxShowAlias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents xtcCustOpt As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpCustType As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gcCustTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvCustTypes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnAddNewCustType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents xtpCusts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnAddNewCust As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblCustID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCustName As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcCustAliases As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvCustAliases As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnDelAliasCust As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefreshCurrCusts As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents gcAliases As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvAliases As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRemoveAllAlias As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxShowAlias As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnCopyAliases As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxAvail As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkboxAssigned As DevExpress.XtraEditors.CheckEdit
End Class
