<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCRM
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
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.brCustDetails = New DevExpress.XtraBars.BarButtonItem
        Me.brAssignCustRole = New DevExpress.XtraBars.BarButtonItem
        Me.brUnAssignCustRole = New DevExpress.XtraBars.BarButtonItem
        Me.brViewCustTasks = New DevExpress.XtraBars.BarButtonItem
        Me.brUnAssignCustTask = New DevExpress.XtraBars.BarButtonItem
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.btnViewCustTasks = New DevExpress.XtraEditors.SimpleButton
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.lsbCustFoundID = New DevExpress.XtraEditors.ListBoxControl
        Me.txtCustTaskSearch = New DevExpress.XtraEditors.TextEdit
        Me.lsbCustFound = New DevExpress.XtraEditors.ListBoxControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.lsbCustFoundID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustTaskSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lsbCustFound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonControl1
        '
        Me.RibbonControl1.ApplicationButtonKeyTip = ""
        Me.RibbonControl1.ApplicationIcon = Nothing
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.brCustDetails, Me.brAssignCustRole, Me.brUnAssignCustRole, Me.brViewCustTasks, Me.brUnAssignCustTask})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.MaxItemId = 5
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl1.SelectedPage = Me.RibbonPage1
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(679, 94)
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl1.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        Me.RibbonControl1.Visible = False
        '
        'brCustDetails
        '
        Me.brCustDetails.Caption = "Customer Details"
        Me.brCustDetails.Id = 0
        Me.brCustDetails.Name = "brCustDetails"
        Me.brCustDetails.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'brAssignCustRole
        '
        Me.brAssignCustRole.Caption = "Assign Customer Role"
        Me.brAssignCustRole.Id = 1
        Me.brAssignCustRole.Name = "brAssignCustRole"
        Me.brAssignCustRole.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'brUnAssignCustRole
        '
        Me.brUnAssignCustRole.Caption = "Unassign Customer Role"
        Me.brUnAssignCustRole.Id = 2
        Me.brUnAssignCustRole.Name = "brUnAssignCustRole"
        Me.brUnAssignCustRole.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'brViewCustTasks
        '
        Me.brViewCustTasks.Caption = "View Customer Tasks"
        Me.brViewCustTasks.Id = 3
        Me.brViewCustTasks.Name = "brViewCustTasks"
        Me.brViewCustTasks.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'brUnAssignCustTask
        '
        Me.brUnAssignCustTask.Caption = "Assign Customer Task"
        Me.brUnAssignCustTask.Id = 4
        Me.brUnAssignCustTask.Name = "brUnAssignCustTask"
        Me.brUnAssignCustTask.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.RibbonPage1.KeyTip = ""
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "RibbonPage1"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.brCustDetails)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.brViewCustTasks)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.brAssignCustRole)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.brUnAssignCustRole)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.brUnAssignCustTask)
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.ShowCaptionButton = False
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 94)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.Size = New System.Drawing.Size(679, 446)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(670, 437)
        Me.XtraTabPage2.Text = "Customers"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.btnViewCustTasks)
        Me.XtraTabPage1.Controls.Add(Me.btnSearch)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl27)
        Me.XtraTabPage1.Controls.Add(Me.lsbCustFoundID)
        Me.XtraTabPage1.Controls.Add(Me.txtCustTaskSearch)
        Me.XtraTabPage1.Controls.Add(Me.lsbCustFound)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl26)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.PageVisible = False
        Me.XtraTabPage1.Size = New System.Drawing.Size(670, 437)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'btnViewCustTasks
        '
        Me.btnViewCustTasks.Location = New System.Drawing.Point(7, 211)
        Me.btnViewCustTasks.Name = "btnViewCustTasks"
        Me.btnViewCustTasks.Size = New System.Drawing.Size(144, 24)
        Me.btnViewCustTasks.TabIndex = 20
        Me.btnViewCustTasks.Text = "View Tasks"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(376, 8)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(144, 24)
        Me.btnSearch.TabIndex = 19
        Me.btnSearch.Text = "Search"
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(9, 249)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(0, 13)
        Me.LabelControl27.TabIndex = 17
        Me.LabelControl27.Visible = False
        '
        'lsbCustFoundID
        '
        Me.lsbCustFoundID.Location = New System.Drawing.Point(8, 178)
        Me.lsbCustFoundID.Name = "lsbCustFoundID"
        Me.lsbCustFoundID.Size = New System.Drawing.Size(512, 22)
        Me.lsbCustFoundID.TabIndex = 16
        Me.lsbCustFoundID.Visible = False
        '
        'txtCustTaskSearch
        '
        Me.txtCustTaskSearch.EditValue = ""
        Me.txtCustTaskSearch.Location = New System.Drawing.Point(211, 10)
        Me.txtCustTaskSearch.Name = "txtCustTaskSearch"
        Me.txtCustTaskSearch.Size = New System.Drawing.Size(141, 20)
        Me.txtCustTaskSearch.TabIndex = 14
        '
        'lsbCustFound
        '
        Me.lsbCustFound.Location = New System.Drawing.Point(8, 40)
        Me.lsbCustFound.Name = "lsbCustFound"
        Me.lsbCustFound.Size = New System.Drawing.Size(512, 161)
        Me.lsbCustFound.TabIndex = 13
        Me.lsbCustFound.Visible = False
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(8, 16)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(191, 13)
        Me.LabelControl26.TabIndex = 12
        Me.LabelControl26.Text = "Please enter the customer to search for"
        '
        'frmCRM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 540)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCRM"
        Me.Text = "frmCRM"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.lsbCustFoundID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustTaskSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lsbCustFound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents brCustDetails As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents brAssignCustRole As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents brUnAssignCustRole As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents brViewCustTasks As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lsbCustFoundID As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents txtCustTaskSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lsbCustFound As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents brUnAssignCustTask As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnViewCustTasks As DevExpress.XtraEditors.SimpleButton
End Class
