<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCampaignHistory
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
        Me.splitMain = New DevExpress.XtraEditors.SplitContainerControl
        Me.pnlCampInfo = New DevExpress.XtraEditors.PanelControl
        Me.txtLastUpdate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtAddDate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.txtNextFailureTask = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.btnNextFailureTask = New DevExpress.XtraEditors.SimpleButton
        Me.btnEndCampaign = New DevExpress.XtraEditors.SimpleButton
        Me.txtNextSuccessTask = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtTaskStatus = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.btnNextSuccessTask = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.txtCustQuant = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtCurrTask = New DevExpress.XtraEditors.TextEdit
        Me.txtCampEnd = New DevExpress.XtraEditors.TextEdit
        Me.txtCampStart = New DevExpress.XtraEditors.TextEdit
        Me.txtCampName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.grdCampHist = New DevExpress.XtraGrid.GridControl
        Me.grdViewCampHist = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtHistView = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.grdCCampCustomers = New DevExpress.XtraGrid.GridControl
        Me.grdViewCampCustomers = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.txtClosed = New DevExpress.XtraEditors.TextEdit
        Me.txtOpen = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtFilter = New DevExpress.XtraEditors.TextEdit
        Me.txtLabel = New DevExpress.XtraEditors.TextEdit
        Me.btnRemCust = New DevExpress.XtraEditors.SimpleButton
        Me.txtCampCusts = New DevExpress.XtraEditors.TextEdit
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.SuspendLayout()
        CType(Me.pnlCampInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCampInfo.SuspendLayout()
        CType(Me.txtLastUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextFailureTask.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextSuccessTask.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustQuant.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrTask.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCampEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCampStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCampName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCampHist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewCampHist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHistView.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.grdCCampCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewCampCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtClosed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLabel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCampCusts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.splitMain.Panel1.Controls.Add(Me.pnlCampInfo)
        Me.splitMain.Panel1.Controls.Add(Me.grdCampHist)
        Me.splitMain.Panel1.Controls.Add(Me.txtHistView)
        Me.splitMain.Panel1.Text = "Panel1"
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.PanelControl2)
        Me.splitMain.Panel2.Text = "Panel2"
        Me.splitMain.Size = New System.Drawing.Size(856, 787)
        Me.splitMain.SplitterPosition = 599
        Me.splitMain.TabIndex = 0
        Me.splitMain.Text = "SplitContainerControl1"
        '
        'pnlCampInfo
        '
        Me.pnlCampInfo.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCampInfo.Controls.Add(Me.txtLastUpdate)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl11)
        Me.pnlCampInfo.Controls.Add(Me.txtAddDate)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl10)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl9)
        Me.pnlCampInfo.Controls.Add(Me.txtNextFailureTask)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl8)
        Me.pnlCampInfo.Controls.Add(Me.btnNextFailureTask)
        Me.pnlCampInfo.Controls.Add(Me.btnEndCampaign)
        Me.pnlCampInfo.Controls.Add(Me.txtNextSuccessTask)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl7)
        Me.pnlCampInfo.Controls.Add(Me.txtTaskStatus)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl6)
        Me.pnlCampInfo.Controls.Add(Me.btnNextSuccessTask)
        Me.pnlCampInfo.Controls.Add(Me.TextEdit1)
        Me.pnlCampInfo.Controls.Add(Me.txtCustQuant)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl5)
        Me.pnlCampInfo.Controls.Add(Me.txtCurrTask)
        Me.pnlCampInfo.Controls.Add(Me.txtCampEnd)
        Me.pnlCampInfo.Controls.Add(Me.txtCampStart)
        Me.pnlCampInfo.Controls.Add(Me.txtCampName)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl4)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl3)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl2)
        Me.pnlCampInfo.Controls.Add(Me.LabelControl1)
        Me.pnlCampInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCampInfo.Location = New System.Drawing.Point(0, 346)
        Me.pnlCampInfo.Name = "pnlCampInfo"
        Me.pnlCampInfo.Size = New System.Drawing.Size(599, 441)
        Me.pnlCampInfo.TabIndex = 2
        '
        'txtLastUpdate
        '
        Me.txtLastUpdate.Location = New System.Drawing.Point(165, 90)
        Me.txtLastUpdate.Name = "txtLastUpdate"
        Me.txtLastUpdate.Properties.ReadOnly = True
        Me.txtLastUpdate.Size = New System.Drawing.Size(297, 20)
        Me.txtLastUpdate.TabIndex = 24
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(10, 93)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl11.TabIndex = 23
        Me.LabelControl11.Text = "Campaign Last Updated"
        '
        'txtAddDate
        '
        Me.txtAddDate.Location = New System.Drawing.Point(165, 61)
        Me.txtAddDate.Name = "txtAddDate"
        Me.txtAddDate.Properties.ReadOnly = True
        Me.txtAddDate.Size = New System.Drawing.Size(297, 20)
        Me.txtAddDate.TabIndex = 22
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(10, 64)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(111, 13)
        Me.LabelControl10.TabIndex = 21
        Me.LabelControl10.Text = "Campaign Add Date"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(321, 285)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl9.TabIndex = 20
        Me.LabelControl9.Text = "Failure Task"
        '
        'txtNextFailureTask
        '
        Me.txtNextFailureTask.Location = New System.Drawing.Point(321, 304)
        Me.txtNextFailureTask.Name = "txtNextFailureTask"
        Me.txtNextFailureTask.Properties.ReadOnly = True
        Me.txtNextFailureTask.Size = New System.Drawing.Size(141, 20)
        Me.txtNextFailureTask.TabIndex = 19
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(165, 285)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl8.TabIndex = 18
        Me.LabelControl8.Text = "Success Task"
        '
        'btnNextFailureTask
        '
        Me.btnNextFailureTask.Location = New System.Drawing.Point(321, 330)
        Me.btnNextFailureTask.Name = "btnNextFailureTask"
        Me.btnNextFailureTask.Size = New System.Drawing.Size(141, 23)
        Me.btnNextFailureTask.TabIndex = 17
        Me.btnNextFailureTask.Text = "Raise Next Failure Task"
        '
        'btnEndCampaign
        '
        Me.btnEndCampaign.Location = New System.Drawing.Point(165, 359)
        Me.btnEndCampaign.Name = "btnEndCampaign"
        Me.btnEndCampaign.Size = New System.Drawing.Size(297, 23)
        Me.btnEndCampaign.TabIndex = 16
        Me.btnEndCampaign.Text = "End Campaign"
        '
        'txtNextSuccessTask
        '
        Me.txtNextSuccessTask.Location = New System.Drawing.Point(165, 304)
        Me.txtNextSuccessTask.Name = "txtNextSuccessTask"
        Me.txtNextSuccessTask.Properties.ReadOnly = True
        Me.txtNextSuccessTask.Size = New System.Drawing.Size(141, 20)
        Me.txtNextSuccessTask.TabIndex = 15
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(10, 307)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(115, 13)
        Me.LabelControl7.TabIndex = 14
        Me.LabelControl7.Text = "Next Campaign Task"
        '
        'txtTaskStatus
        '
        Me.txtTaskStatus.Location = New System.Drawing.Point(165, 240)
        Me.txtTaskStatus.Name = "txtTaskStatus"
        Me.txtTaskStatus.Properties.ReadOnly = True
        Me.txtTaskStatus.Size = New System.Drawing.Size(297, 20)
        Me.txtTaskStatus.TabIndex = 13
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(10, 243)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl6.TabIndex = 12
        Me.LabelControl6.Text = "Task Status"
        '
        'btnNextSuccessTask
        '
        Me.btnNextSuccessTask.Location = New System.Drawing.Point(165, 330)
        Me.btnNextSuccessTask.Name = "btnNextSuccessTask"
        Me.btnNextSuccessTask.Size = New System.Drawing.Size(141, 23)
        Me.btnNextSuccessTask.TabIndex = 11
        Me.btnNextSuccessTask.Text = "Raise Next Success Task"
        '
        'TextEdit1
        '
        Me.TextEdit1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit1.EditValue = "Campaign Information"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.ReadOnly = True
        Me.TextEdit1.Size = New System.Drawing.Size(599, 20)
        Me.TextEdit1.TabIndex = 10
        '
        'txtCustQuant
        '
        Me.txtCustQuant.Location = New System.Drawing.Point(165, 179)
        Me.txtCustQuant.Name = "txtCustQuant"
        Me.txtCustQuant.Properties.ReadOnly = True
        Me.txtCustQuant.Size = New System.Drawing.Size(297, 20)
        Me.txtCustQuant.TabIndex = 9
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(10, 182)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(122, 13)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "Number of Customers"
        '
        'txtCurrTask
        '
        Me.txtCurrTask.Location = New System.Drawing.Point(165, 209)
        Me.txtCurrTask.Name = "txtCurrTask"
        Me.txtCurrTask.Properties.ReadOnly = True
        Me.txtCurrTask.Size = New System.Drawing.Size(297, 20)
        Me.txtCurrTask.TabIndex = 7
        '
        'txtCampEnd
        '
        Me.txtCampEnd.Location = New System.Drawing.Point(165, 149)
        Me.txtCampEnd.Name = "txtCampEnd"
        Me.txtCampEnd.Properties.ReadOnly = True
        Me.txtCampEnd.Size = New System.Drawing.Size(297, 20)
        Me.txtCampEnd.TabIndex = 6
        '
        'txtCampStart
        '
        Me.txtCampStart.Location = New System.Drawing.Point(165, 119)
        Me.txtCampStart.Name = "txtCampStart"
        Me.txtCampStart.Properties.ReadOnly = True
        Me.txtCampStart.Size = New System.Drawing.Size(297, 20)
        Me.txtCampStart.TabIndex = 5
        '
        'txtCampName
        '
        Me.txtCampName.Location = New System.Drawing.Point(165, 33)
        Me.txtCampName.Name = "txtCampName"
        Me.txtCampName.Properties.ReadOnly = True
        Me.txtCampName.Size = New System.Drawing.Size(297, 20)
        Me.txtCampName.TabIndex = 4
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(10, 212)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(132, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Current Campaign Task"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(10, 152)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Campaign End Date"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(10, 122)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(118, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Campaign Start Date"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(10, 36)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Campaign Name"
        '
        'grdCampHist
        '
        Me.grdCampHist.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdCampHist.EmbeddedNavigator.Name = ""
        Me.grdCampHist.Location = New System.Drawing.Point(0, 20)
        Me.grdCampHist.MainView = Me.grdViewCampHist
        Me.grdCampHist.Name = "grdCampHist"
        Me.grdCampHist.Size = New System.Drawing.Size(599, 326)
        Me.grdCampHist.TabIndex = 0
        Me.grdCampHist.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewCampHist})
        '
        'grdViewCampHist
        '
        Me.grdViewCampHist.GridControl = Me.grdCampHist
        Me.grdViewCampHist.Name = "grdViewCampHist"
        Me.grdViewCampHist.OptionsBehavior.Editable = False
        Me.grdViewCampHist.OptionsView.ShowGroupPanel = False
        '
        'txtHistView
        '
        Me.txtHistView.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtHistView.Location = New System.Drawing.Point(0, 0)
        Me.txtHistView.Name = "txtHistView"
        Me.txtHistView.Properties.ReadOnly = True
        Me.txtHistView.Size = New System.Drawing.Size(599, 20)
        Me.txtHistView.TabIndex = 1
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.grdCCampCustomers)
        Me.PanelControl2.Controls.Add(Me.PanelControl3)
        Me.PanelControl2.Controls.Add(Me.PanelControl1)
        Me.PanelControl2.Controls.Add(Me.btnRemCust)
        Me.PanelControl2.Controls.Add(Me.txtCampCusts)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(245, 781)
        Me.PanelControl2.TabIndex = 14
        '
        'grdCCampCustomers
        '
        Me.grdCCampCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCCampCustomers.EmbeddedNavigator.Name = ""
        Me.grdCCampCustomers.Location = New System.Drawing.Point(0, 20)
        Me.grdCCampCustomers.MainView = Me.grdViewCampCustomers
        Me.grdCCampCustomers.Name = "grdCCampCustomers"
        Me.grdCCampCustomers.Size = New System.Drawing.Size(245, 691)
        Me.grdCCampCustomers.TabIndex = 0
        Me.grdCCampCustomers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdViewCampCustomers})
        '
        'grdViewCampCustomers
        '
        Me.grdViewCampCustomers.GridControl = Me.grdCCampCustomers
        Me.grdViewCampCustomers.Name = "grdViewCampCustomers"
        Me.grdViewCampCustomers.OptionsBehavior.Editable = False
        Me.grdViewCampCustomers.OptionsView.ShowGroupPanel = False
        '
        'PanelControl3
        '
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.txtClosed)
        Me.PanelControl3.Controls.Add(Me.txtOpen)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 711)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(245, 23)
        Me.PanelControl3.TabIndex = 23
        '
        'txtClosed
        '
        Me.txtClosed.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtClosed.EditValue = "Closed Task"
        Me.txtClosed.Location = New System.Drawing.Point(100, 0)
        Me.txtClosed.Name = "txtClosed"
        Me.txtClosed.Properties.Appearance.BackColor = System.Drawing.Color.Coral
        Me.txtClosed.Properties.Appearance.Options.UseBackColor = True
        Me.txtClosed.Properties.ReadOnly = True
        Me.txtClosed.Size = New System.Drawing.Size(100, 20)
        Me.txtClosed.TabIndex = 22
        '
        'txtOpen
        '
        Me.txtOpen.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtOpen.EditValue = "Open Task"
        Me.txtOpen.Location = New System.Drawing.Point(0, 0)
        Me.txtOpen.Name = "txtOpen"
        Me.txtOpen.Properties.Appearance.BackColor = System.Drawing.Color.LightGreen
        Me.txtOpen.Properties.Appearance.Options.UseBackColor = True
        Me.txtOpen.Properties.ReadOnly = True
        Me.txtOpen.Size = New System.Drawing.Size(100, 20)
        Me.txtOpen.TabIndex = 21
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.txtFilter)
        Me.PanelControl1.Controls.Add(Me.txtLabel)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 734)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(245, 24)
        Me.PanelControl1.TabIndex = 0
        '
        'txtFilter
        '
        Me.txtFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFilter.Location = New System.Drawing.Point(63, 0)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(182, 20)
        Me.txtFilter.TabIndex = 2
        '
        'txtLabel
        '
        Me.txtLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtLabel.EditValue = "Name Filter"
        Me.txtLabel.Location = New System.Drawing.Point(0, 0)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtLabel.Properties.ReadOnly = True
        Me.txtLabel.Size = New System.Drawing.Size(63, 18)
        Me.txtLabel.TabIndex = 3
        '
        'btnRemCust
        '
        Me.btnRemCust.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRemCust.Location = New System.Drawing.Point(0, 758)
        Me.btnRemCust.Name = "btnRemCust"
        Me.btnRemCust.Size = New System.Drawing.Size(245, 23)
        Me.btnRemCust.TabIndex = 0
        Me.btnRemCust.Text = "Remove Customer From Campaign"
        '
        'txtCampCusts
        '
        Me.txtCampCusts.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtCampCusts.Location = New System.Drawing.Point(0, 0)
        Me.txtCampCusts.Name = "txtCampCusts"
        Me.txtCampCusts.Properties.ReadOnly = True
        Me.txtCampCusts.Size = New System.Drawing.Size(245, 20)
        Me.txtCampCusts.TabIndex = 1
        '
        'frmCampaignHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 787)
        Me.Controls.Add(Me.splitMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCampaignHistory"
        Me.Text = "frmCampaignHistory"
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.ResumeLayout(False)
        CType(Me.pnlCampInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCampInfo.ResumeLayout(False)
        Me.pnlCampInfo.PerformLayout()
        CType(Me.txtLastUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextFailureTask.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextSuccessTask.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustQuant.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrTask.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCampEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCampStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCampName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCampHist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewCampHist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHistView.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.grdCCampCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewCampCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.txtClosed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLabel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCampCusts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents splitMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents grdCCampCustomers As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewCampCustomers As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdCampHist As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewCampHist As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtHistView As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCampCusts As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtFilter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLabel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnRemCust As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlCampInfo As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCurrTask As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCampEnd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCampStart As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCampName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCustQuant As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnNextSuccessTask As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTaskStatus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtNextSuccessTask As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNextFailureTask As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnNextFailureTask As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEndCampaign As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtClosed As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOpen As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtLastUpdate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAddDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
End Class
