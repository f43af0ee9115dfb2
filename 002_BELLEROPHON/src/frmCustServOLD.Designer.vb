<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustServOLD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustServOLD))
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.barbuttonRemove = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.barbttnNew = New DevExpress.XtraBars.BarButtonItem
        Me.barbttnUpdate = New DevExpress.XtraBars.BarButtonItem
        Me.listDepartments = New DevExpress.XtraBars.BarListItem
        Me.dateEdit = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.comboboxRibbonGivenTo = New DevExpress.XtraBars.BarEditItem
        Me.repositoryGivenTo = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.comboBoxRibbonStatus = New DevExpress.XtraBars.BarEditItem
        Me.repositoryStatus = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.comboBoxRibbonPriority = New DevExpress.XtraBars.BarEditItem
        Me.repositoryPriority = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.bttnFilterJobs = New DevExpress.XtraBars.BarButtonItem
        Me.bttnClearFilters = New DevExpress.XtraBars.BarButtonItem
        Me.listChangeView = New DevExpress.XtraBars.BarListItem
        Me.txtFindJobNo = New DevExpress.XtraBars.BarEditItem
        Me.repoJobFind = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.dateEditFrom = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.dateEditTo = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.dateFromNotNull = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.dateToNotNull = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.bttnAddMonthFrom = New DevExpress.XtraBars.BarButtonItem
        Me.bttnAddMonthTo = New DevExpress.XtraBars.BarButtonItem
        Me.bttnThisMonth = New DevExpress.XtraBars.BarButtonItem
        Me.bttnThisYear = New DevExpress.XtraBars.BarButtonItem
        Me.bttnLastYear = New DevExpress.XtraBars.BarButtonItem
        Me.bttnDeptTot = New DevExpress.XtraBars.BarButtonItem
        Me.listChartView = New DevExpress.XtraBars.BarListItem
        Me.blnbttnGiven = New DevExpress.XtraBars.BarButtonItem
        Me.blnbttnPriority = New DevExpress.XtraBars.BarButtonItem
        Me.blnbttnStatus = New DevExpress.XtraBars.BarButtonItem
        Me.comboboxLinkPriority = New DevExpress.XtraBars.BarEditItem
        Me.repositoryLinkPriority = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.txtVeryLow = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtLow = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtMedium = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtHigh = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtVeryHigh = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtUrgent = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.txtDeptTarget = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.comboboxTypeItem = New DevExpress.XtraBars.BarEditItem
        Me.repositorySubItem = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.comboBoxRibbonStaff = New DevExpress.XtraBars.BarEditItem
        Me.repositoryReqStaff = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.comboBoxRibbonCust = New DevExpress.XtraBars.BarEditItem
        Me.repositoryReqCust = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.bttnExport = New DevExpress.XtraBars.BarButtonItem
        Me.bttnInfoSearch = New DevExpress.XtraBars.BarEditItem
        Me.repoInfoSearch = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.bttnFindSimilar = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonGroup1 = New DevExpress.XtraBars.BarButtonGroup
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BtnJobs = New DevExpress.XtraBars.BarButtonItem
        Me.BtnFilter = New DevExpress.XtraBars.BarButtonItem
        Me.BtnDept = New DevExpress.XtraBars.BarButtonItem
        Me.ChkShowCancelled = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.legacysearch = New DevExpress.XtraBars.BarEditItem
        Me.repolegacysearch = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup13 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.jobsDepartmentGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.schedDepartmentGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.managementDepartmentGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage4 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup12 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.SLA = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.adminDepartmentGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RepositoryItemMRUEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMRUEdit
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemGridLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemGridLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
        Me.RepositoryItemGridLookUpEdit2View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RepositoryItemFontEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemFontEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemFontEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
        Me.RepositoryItemPopupContainerEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.RepositoryItemPopupContainerEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemTextEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.tbMain = New DevExpress.XtraTab.XtraTabControl
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.rtf1 = New System.Windows.Forms.RichTextBox
        Me.imagesSmall = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryGivenTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoJobFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryLinkPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositorySubItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryReqStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryReqCust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repoInfoSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repolegacysearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMRUEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemFontEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imagesSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Filter"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.KeyTip = ""
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Filter"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.KeyTip = ""
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Filter"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.KeyTip = ""
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Filter"
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonKeyTip = ""
        Me.RibbonControl.ApplicationIcon = CType(resources.GetObject("RibbonControl.ApplicationIcon"), System.Drawing.Bitmap)
        Me.RibbonControl.Images = Me.ImageCollection2
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barbuttonRemove, Me.BarButtonItem1, Me.barbttnNew, Me.barbttnUpdate, Me.listDepartments, Me.dateEdit, Me.comboboxRibbonGivenTo, Me.comboBoxRibbonStatus, Me.comboBoxRibbonPriority, Me.bttnFilterJobs, Me.bttnClearFilters, Me.listChangeView, Me.txtFindJobNo, Me.dateEditFrom, Me.dateEditTo, Me.dateFromNotNull, Me.dateToNotNull, Me.bttnAddMonthFrom, Me.bttnAddMonthTo, Me.bttnThisMonth, Me.bttnThisYear, Me.bttnLastYear, Me.bttnDeptTot, Me.listChartView, Me.blnbttnGiven, Me.blnbttnPriority, Me.blnbttnStatus, Me.comboboxLinkPriority, Me.txtVeryLow, Me.txtLow, Me.txtMedium, Me.txtHigh, Me.txtVeryHigh, Me.txtUrgent, Me.txtDeptTarget, Me.comboboxTypeItem, Me.comboBoxRibbonStaff, Me.comboBoxRibbonCust, Me.bttnExport, Me.bttnInfoSearch, Me.bttnFindSimilar, Me.BarButtonGroup1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BtnJobs, Me.BtnFilter, Me.BtnDept, Me.ChkShowCancelled, Me.legacysearch})
        Me.RibbonControl.ItemsVertAlign = DevExpress.Utils.VertAlignment.Top
        Me.RibbonControl.LargeImages = Me.ImageCollection2
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 100
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage2, Me.RibbonPage1, Me.RibbonPage3, Me.RibbonPage4})
        Me.RibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repositoryLinkPriority, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemTextEdit5, Me.RepositoryItemTextEdit6, Me.RepositoryItemTextEdit7, Me.repositorySubItem, Me.RepositoryItemMRUEdit1, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemGridLookUpEdit1, Me.RepositoryItemGridLookUpEdit2, Me.repositoryReqStaff, Me.RepositoryItemFontEdit1, Me.RepositoryItemFontEdit2, Me.RepositoryItemFontEdit3, Me.repositoryReqCust, Me.repoInfoSearch, Me.RepositoryItemPopupContainerEdit1, Me.RepositoryItemPopupContainerEdit2, Me.RepositoryItemRadioGroup1, Me.RepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit2, Me.repolegacysearch, Me.RepositoryItemTextEdit8})
        Me.RibbonControl.SelectedPage = Me.RibbonPage2
        Me.RibbonControl.ShowToolbarCustomizeItem = False
        Me.RibbonControl.Size = New System.Drawing.Size(1127, 115)
        Me.RibbonControl.Toolbar.ShowCustomizeItem = False
        Me.RibbonControl.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'ImageCollection2
        '
        Me.ImageCollection2.ImageSize = New System.Drawing.Size(48, 48)
        Me.ImageCollection2.ImageStream = CType(resources.GetObject("ImageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'barbuttonRemove
        '
        Me.barbuttonRemove.ActAsDropDown = True
        Me.barbuttonRemove.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.barbuttonRemove.Caption = "Remove Type"
        Me.barbuttonRemove.Id = 0
        Me.barbuttonRemove.ImageIndex = 4
        Me.barbuttonRemove.LargeImageIndex = 4
        Me.barbuttonRemove.LargeWidth = 60
        Me.barbuttonRemove.Name = "barbuttonRemove"
        Me.barbuttonRemove.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.ActAsDropDown = True
        Me.BarButtonItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem1.Caption = "New Type"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.ImageIndex = 0
        Me.BarButtonItem1.LargeImageIndex = 0
        Me.BarButtonItem1.LargeWidth = 60
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'barbttnNew
        '
        Me.barbttnNew.Caption = "New"
        Me.barbttnNew.Id = 2
        Me.barbttnNew.LargeImageIndex = 0
        Me.barbttnNew.LargeWidth = 40
        Me.barbttnNew.Name = "barbttnNew"
        Me.barbttnNew.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'barbttnUpdate
        '
        Me.barbttnUpdate.Caption = "Update"
        Me.barbttnUpdate.Id = 3
        Me.barbttnUpdate.LargeImageIndex = 3
        Me.barbttnUpdate.LargeWidth = 40
        Me.barbttnUpdate.Name = "barbttnUpdate"
        Me.barbttnUpdate.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'listDepartments
        '
        Me.listDepartments.Caption = "Select Department"
        Me.listDepartments.Id = 13
        Me.listDepartments.LargeImageIndex = 14
        Me.listDepartments.Name = "listDepartments"
        Me.listDepartments.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'dateEdit
        '
        Me.dateEdit.Caption = "Go To Date"
        Me.dateEdit.Edit = Me.RepositoryItemDateEdit1
        Me.dateEdit.Id = 14
        Me.dateEdit.Name = "dateEdit"
        Me.dateEdit.Width = 85
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'comboboxRibbonGivenTo
        '
        Me.comboboxRibbonGivenTo.Edit = Me.repositoryGivenTo
        Me.comboboxRibbonGivenTo.Id = 18
        Me.comboboxRibbonGivenTo.Name = "comboboxRibbonGivenTo"
        Me.comboboxRibbonGivenTo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        Me.comboboxRibbonGivenTo.Width = 100
        '
        'repositoryGivenTo
        '
        Me.repositoryGivenTo.AutoHeight = False
        Me.repositoryGivenTo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryGivenTo.Name = "repositoryGivenTo"
        '
        'comboBoxRibbonStatus
        '
        Me.comboBoxRibbonStatus.Edit = Me.repositoryStatus
        Me.comboBoxRibbonStatus.Id = 19
        Me.comboBoxRibbonStatus.Name = "comboBoxRibbonStatus"
        Me.comboBoxRibbonStatus.Width = 100
        '
        'repositoryStatus
        '
        Me.repositoryStatus.AutoHeight = False
        Me.repositoryStatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryStatus.Name = "repositoryStatus"
        '
        'comboBoxRibbonPriority
        '
        Me.comboBoxRibbonPriority.Edit = Me.repositoryPriority
        Me.comboBoxRibbonPriority.Id = 20
        Me.comboBoxRibbonPriority.Name = "comboBoxRibbonPriority"
        Me.comboBoxRibbonPriority.Width = 100
        '
        'repositoryPriority
        '
        Me.repositoryPriority.AutoHeight = False
        Me.repositoryPriority.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryPriority.Name = "repositoryPriority"
        '
        'bttnFilterJobs
        '
        Me.bttnFilterJobs.Caption = "Filter Jobs"
        Me.bttnFilterJobs.Id = 21
        Me.bttnFilterJobs.ImageIndex = 17
        Me.bttnFilterJobs.Name = "bttnFilterJobs"
        '
        'bttnClearFilters
        '
        Me.bttnClearFilters.Caption = "Reset Filters"
        Me.bttnClearFilters.Id = 22
        Me.bttnClearFilters.ImageIndex = 11
        Me.bttnClearFilters.Name = "bttnClearFilters"
        '
        'listChangeView
        '
        Me.listChangeView.Caption = "Scheduler View"
        Me.listChangeView.Id = 24
        Me.listChangeView.ImageIndex = 10
        Me.listChangeView.Name = "listChangeView"
        Me.listChangeView.Strings.AddRange(New Object() {"Week", "Month", "Timeline"})
        '
        'txtFindJobNo
        '
        Me.txtFindJobNo.Caption = "Find Job No"
        Me.txtFindJobNo.Edit = Me.repoJobFind
        Me.txtFindJobNo.Id = 25
        Me.txtFindJobNo.Name = "txtFindJobNo"
        '
        'repoJobFind
        '
        Me.repoJobFind.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.repoJobFind.AutoHeight = False
        Me.repoJobFind.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.repoJobFind.Name = "repoJobFind"
        '
        'dateEditFrom
        '
        Me.dateEditFrom.Caption = "Date From"
        Me.dateEditFrom.Edit = Me.RepositoryItemDateEdit2
        Me.dateEditFrom.Id = 28
        Me.dateEditFrom.Name = "dateEditFrom"
        Me.dateEditFrom.Width = 80
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'dateEditTo
        '
        Me.dateEditTo.Caption = "Date To    "
        Me.dateEditTo.Edit = Me.RepositoryItemDateEdit3
        Me.dateEditTo.Id = 29
        Me.dateEditTo.Name = "dateEditTo"
        Me.dateEditTo.Width = 80
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        Me.RepositoryItemDateEdit3.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'dateFromNotNull
        '
        Me.dateFromNotNull.Caption = "Date From"
        Me.dateFromNotNull.Edit = Me.RepositoryItemDateEdit4
        Me.dateFromNotNull.Id = 30
        Me.dateFromNotNull.Name = "dateFromNotNull"
        Me.dateFromNotNull.Width = 85
        '
        'RepositoryItemDateEdit4
        '
        Me.RepositoryItemDateEdit4.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemDateEdit4.AutoHeight = False
        Me.RepositoryItemDateEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit4.Name = "RepositoryItemDateEdit4"
        Me.RepositoryItemDateEdit4.NullDate = New Date(2007, 10, 2, 16, 23, 29, 251)
        Me.RepositoryItemDateEdit4.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'dateToNotNull
        '
        Me.dateToNotNull.Caption = "Date To    "
        Me.dateToNotNull.Edit = Me.RepositoryItemDateEdit5
        Me.dateToNotNull.Id = 31
        Me.dateToNotNull.Name = "dateToNotNull"
        Me.dateToNotNull.Width = 85
        '
        'RepositoryItemDateEdit5
        '
        Me.RepositoryItemDateEdit5.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemDateEdit5.AutoHeight = False
        Me.RepositoryItemDateEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit5.Name = "RepositoryItemDateEdit5"
        Me.RepositoryItemDateEdit5.NullDate = New Date(2007, 10, 2, 16, 23, 10, 916)
        Me.RepositoryItemDateEdit5.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'bttnAddMonthFrom
        '
        Me.bttnAddMonthFrom.Caption = "Forward 1 Month"
        Me.bttnAddMonthFrom.Id = 32
        Me.bttnAddMonthFrom.ImageIndex = 7
        Me.bttnAddMonthFrom.Name = "bttnAddMonthFrom"
        '
        'bttnAddMonthTo
        '
        Me.bttnAddMonthTo.Caption = "Back 1 Month"
        Me.bttnAddMonthTo.Id = 33
        Me.bttnAddMonthTo.ImageIndex = 8
        Me.bttnAddMonthTo.Name = "bttnAddMonthTo"
        '
        'bttnThisMonth
        '
        Me.bttnThisMonth.Caption = "This Month"
        Me.bttnThisMonth.Id = 36
        Me.bttnThisMonth.ImageIndex = 9
        Me.bttnThisMonth.Name = "bttnThisMonth"
        '
        'bttnThisYear
        '
        Me.bttnThisYear.Caption = "This Year"
        Me.bttnThisYear.Id = 37
        Me.bttnThisYear.ImageIndex = 13
        Me.bttnThisYear.Name = "bttnThisYear"
        '
        'bttnLastYear
        '
        Me.bttnLastYear.Caption = "Last Year"
        Me.bttnLastYear.Id = 38
        Me.bttnLastYear.ImageIndex = 14
        Me.bttnLastYear.Name = "bttnLastYear"
        '
        'bttnDeptTot
        '
        Me.bttnDeptTot.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.bttnDeptTot.Caption = "Show Department Totals"
        Me.bttnDeptTot.Id = 39
        Me.bttnDeptTot.Name = "bttnDeptTot"
        Me.bttnDeptTot.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'listChartView
        '
        Me.listChartView.Caption = "Chart View"
        Me.listChartView.Id = 41
        Me.listChartView.ImageIndex = 10
        Me.listChartView.Name = "listChartView"
        Me.listChartView.Strings.AddRange(New Object() {"Line", "Area"})
        '
        'blnbttnGiven
        '
        Me.blnbttnGiven.Caption = "Given To"
        Me.blnbttnGiven.Id = 42
        Me.blnbttnGiven.Name = "blnbttnGiven"
        '
        'blnbttnPriority
        '
        Me.blnbttnPriority.Caption = "SLA"
        Me.blnbttnPriority.Id = 43
        Me.blnbttnPriority.Name = "blnbttnPriority"
        '
        'blnbttnStatus
        '
        Me.blnbttnStatus.Caption = "Status"
        Me.blnbttnStatus.Id = 44
        Me.blnbttnStatus.Name = "blnbttnStatus"
        '
        'comboboxLinkPriority
        '
        Me.comboboxLinkPriority.Caption = "Link Priority With"
        Me.comboboxLinkPriority.Edit = Me.repositoryLinkPriority
        Me.comboboxLinkPriority.Id = 45
        Me.comboboxLinkPriority.Name = "comboboxLinkPriority"
        Me.comboboxLinkPriority.Width = 140
        '
        'repositoryLinkPriority
        '
        Me.repositoryLinkPriority.AutoHeight = False
        Me.repositoryLinkPriority.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryLinkPriority.Name = "repositoryLinkPriority"
        '
        'txtVeryLow
        '
        Me.txtVeryLow.Caption = "Very Low"
        Me.txtVeryLow.Edit = Me.RepositoryItemTextEdit1
        Me.txtVeryLow.Id = 46
        Me.txtVeryLow.Name = "txtVeryLow"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'txtLow
        '
        Me.txtLow.Caption = "Low        "
        Me.txtLow.Edit = Me.RepositoryItemTextEdit2
        Me.txtLow.Id = 47
        Me.txtLow.Name = "txtLow"
        Me.txtLow.Width = 51
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'txtMedium
        '
        Me.txtMedium.Caption = "Medium   "
        Me.txtMedium.Edit = Me.RepositoryItemTextEdit3
        Me.txtMedium.Id = 48
        Me.txtMedium.Name = "txtMedium"
        Me.txtMedium.Width = 49
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'txtHigh
        '
        Me.txtHigh.Caption = "High        "
        Me.txtHigh.Edit = Me.RepositoryItemTextEdit4
        Me.txtHigh.Id = 49
        Me.txtHigh.Name = "txtHigh"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'txtVeryHigh
        '
        Me.txtVeryHigh.Caption = "Very High"
        Me.txtVeryHigh.Edit = Me.RepositoryItemTextEdit5
        Me.txtVeryHigh.Id = 50
        Me.txtVeryHigh.Name = "txtVeryHigh"
        Me.txtVeryHigh.Width = 49
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'txtUrgent
        '
        Me.txtUrgent.Caption = "Urgent    "
        Me.txtUrgent.Edit = Me.RepositoryItemTextEdit6
        Me.txtUrgent.Id = 51
        Me.txtUrgent.Name = "txtUrgent"
        '
        'RepositoryItemTextEdit6
        '
        Me.RepositoryItemTextEdit6.AutoHeight = False
        Me.RepositoryItemTextEdit6.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        '
        'txtDeptTarget
        '
        Me.txtDeptTarget.Caption = "Department Comp. Target"
        Me.txtDeptTarget.Edit = Me.RepositoryItemTextEdit7
        Me.txtDeptTarget.Id = 53
        Me.txtDeptTarget.Name = "txtDeptTarget"
        '
        'RepositoryItemTextEdit7
        '
        Me.RepositoryItemTextEdit7.AutoHeight = False
        Me.RepositoryItemTextEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit7.Name = "RepositoryItemTextEdit7"
        '
        'comboboxTypeItem
        '
        Me.comboboxTypeItem.Caption = "Item"
        Me.comboboxTypeItem.Edit = Me.repositorySubItem
        Me.comboboxTypeItem.Id = 54
        Me.comboboxTypeItem.Name = "comboboxTypeItem"
        Me.comboboxTypeItem.Width = 84
        '
        'repositorySubItem
        '
        Me.repositorySubItem.AutoHeight = False
        Me.repositorySubItem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositorySubItem.Name = "repositorySubItem"
        '
        'comboBoxRibbonStaff
        '
        Me.comboBoxRibbonStaff.Caption = "Request From Staff member"
        Me.comboBoxRibbonStaff.Edit = Me.repositoryReqStaff
        Me.comboBoxRibbonStaff.Id = 68
        Me.comboBoxRibbonStaff.Name = "comboBoxRibbonStaff"
        Me.comboBoxRibbonStaff.Width = 100
        '
        'repositoryReqStaff
        '
        Me.repositoryReqStaff.AutoHeight = False
        Me.repositoryReqStaff.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryReqStaff.Name = "repositoryReqStaff"
        '
        'comboBoxRibbonCust
        '
        Me.comboBoxRibbonCust.Caption = "Request From Customer      "
        Me.comboBoxRibbonCust.Edit = Me.repositoryReqCust
        Me.comboBoxRibbonCust.Id = 74
        Me.comboBoxRibbonCust.Name = "comboBoxRibbonCust"
        Me.comboBoxRibbonCust.Width = 101
        '
        'repositoryReqCust
        '
        Me.repositoryReqCust.AutoHeight = False
        Me.repositoryReqCust.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryReqCust.Name = "repositoryReqCust"
        '
        'bttnExport
        '
        Me.bttnExport.Caption = "Export To File"
        Me.bttnExport.Id = 77
        Me.bttnExport.ImageIndex = 15
        Me.bttnExport.Name = "bttnExport"
        '
        'bttnInfoSearch
        '
        Me.bttnInfoSearch.Caption = "Search Problem Info"
        Me.bttnInfoSearch.Edit = Me.repoInfoSearch
        Me.bttnInfoSearch.EditValue = ""
        Me.bttnInfoSearch.Id = 78
        Me.bttnInfoSearch.Name = "bttnInfoSearch"
        Me.bttnInfoSearch.Width = 100
        '
        'repoInfoSearch
        '
        Me.repoInfoSearch.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.repoInfoSearch.AutoHeight = False
        Me.repoInfoSearch.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.repoInfoSearch.Name = "repoInfoSearch"
        '
        'bttnFindSimilar
        '
        Me.bttnFindSimilar.Caption = "Find Similar Jobs"
        Me.bttnFindSimilar.Id = 79
        Me.bttnFindSimilar.Name = "bttnFindSimilar"
        Me.bttnFindSimilar.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonGroup1
        '
        Me.BarButtonGroup1.Caption = "BarButtonGroup1"
        Me.BarButtonGroup1.Id = 85
        Me.BarButtonGroup1.Name = "BarButtonGroup1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 86
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 87
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BtnJobs
        '
        Me.BtnJobs.Caption = "Jobs"
        Me.BtnJobs.Id = 89
        Me.BtnJobs.Name = "BtnJobs"
        '
        'BtnFilter
        '
        Me.BtnFilter.Caption = "Filter"
        Me.BtnFilter.Id = 90
        Me.BtnFilter.Name = "BtnFilter"
        '
        'BtnDept
        '
        Me.BtnDept.Caption = "Dept."
        Me.BtnDept.Id = 91
        Me.BtnDept.Name = "BtnDept"
        '
        'ChkShowCancelled
        '
        Me.ChkShowCancelled.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.ChkShowCancelled.Caption = "Show Cancelled"
        Me.ChkShowCancelled.Edit = Me.RepositoryItemCheckEdit1
        Me.ChkShowCancelled.EditValue = False
        Me.ChkShowCancelled.Id = 96
        Me.ChkShowCancelled.Name = "ChkShowCancelled"
        Me.ChkShowCancelled.Width = 20
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit1.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit1.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit1.Appearance.Options.UseBackColor = True
        Me.RepositoryItemCheckEdit1.Appearance.Options.UseBorderColor = True
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'legacysearch
        '
        Me.legacysearch.Caption = "Search Legacy No"
        Me.legacysearch.Edit = Me.repolegacysearch
        Me.legacysearch.Id = 99
        Me.legacysearch.Name = "legacysearch"
        Me.legacysearch.Width = 110
        '
        'repolegacysearch
        '
        Me.repolegacysearch.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.repolegacysearch.AutoHeight = False
        Me.repolegacysearch.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.repolegacysearch.Name = "repolegacysearch"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup13, Me.RibbonPageGroup7, Me.RibbonPageGroup5, Me.jobsDepartmentGroup})
        Me.RibbonPage2.KeyTip = ""
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Jobs"
        '
        'RibbonPageGroup13
        '
        Me.RibbonPageGroup13.ItemLinks.Add(Me.BtnJobs)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.BtnFilter)
        Me.RibbonPageGroup13.ItemLinks.Add(Me.BtnDept)
        Me.RibbonPageGroup13.KeyTip = ""
        Me.RibbonPageGroup13.Name = "RibbonPageGroup13"
        Me.RibbonPageGroup13.ShowCaptionButton = False
        Me.RibbonPageGroup13.Text = "Menu"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.AllowMinimize = False
        Me.RibbonPageGroup7.ItemLinks.Add(Me.barbttnNew)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.barbttnUpdate)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.comboboxTypeItem)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.txtFindJobNo)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.bttnExport)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.bttnInfoSearch)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.legacysearch)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.bttnFindSimilar)
        Me.RibbonPageGroup7.KeyTip = ""
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.ShowCaptionButton = False
        Me.RibbonPageGroup7.Text = "Jobs"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.AllowMinimize = False
        Me.RibbonPageGroup5.ItemLinks.Add(Me.blnbttnGiven)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.blnbttnStatus)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.blnbttnPriority)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.comboboxRibbonGivenTo)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.comboBoxRibbonStatus)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.comboBoxRibbonPriority)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.comboBoxRibbonStaff)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.comboBoxRibbonCust)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.ChkShowCancelled)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.dateEditFrom, True)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.dateEditTo)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.bttnFilterJobs, True)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.bttnClearFilters)
        Me.RibbonPageGroup5.KeyTip = ""
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.ShowCaptionButton = False
        Me.RibbonPageGroup5.Text = "Filter"
        Me.RibbonPageGroup5.Visible = False
        '
        'jobsDepartmentGroup
        '
        Me.jobsDepartmentGroup.AllowMinimize = False
        Me.jobsDepartmentGroup.ItemLinks.Add(Me.listDepartments)
        Me.jobsDepartmentGroup.KeyTip = ""
        Me.jobsDepartmentGroup.Name = "jobsDepartmentGroup"
        Me.jobsDepartmentGroup.ShowCaptionButton = False
        Me.jobsDepartmentGroup.Text = "Department"
        Me.jobsDepartmentGroup.Visible = False
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2, Me.RibbonPageGroup9, Me.schedDepartmentGroup})
        Me.RibbonPage1.KeyTip = ""
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Scheduler"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.AllowMinimize = False
        Me.RibbonPageGroup2.ItemLinks.Add(Me.blnbttnGiven)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.blnbttnStatus)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.blnbttnPriority)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.comboboxRibbonGivenTo)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.comboBoxRibbonStatus)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.comboBoxRibbonPriority)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bttnFilterJobs, True)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bttnClearFilters)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.ChkShowCancelled)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.ShowCaptionButton = False
        Me.RibbonPageGroup2.Text = "Filter"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.AllowMinimize = False
        Me.RibbonPageGroup9.ItemLinks.Add(Me.dateEdit)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.listChangeView)
        Me.RibbonPageGroup9.KeyTip = ""
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.ShowCaptionButton = False
        Me.RibbonPageGroup9.Text = "View"
        '
        'schedDepartmentGroup
        '
        Me.schedDepartmentGroup.AllowMinimize = False
        Me.schedDepartmentGroup.ItemLinks.Add(Me.listDepartments)
        Me.schedDepartmentGroup.KeyTip = ""
        Me.schedDepartmentGroup.Name = "schedDepartmentGroup"
        Me.schedDepartmentGroup.ShowCaptionButton = False
        Me.schedDepartmentGroup.Text = "Department"
        '
        'RibbonPage3
        '
        Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6, Me.RibbonPageGroup11, Me.managementDepartmentGroup})
        Me.RibbonPage3.KeyTip = ""
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "Management"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.AllowMinimize = False
        Me.RibbonPageGroup6.ItemLinks.Add(Me.dateFromNotNull)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.dateToNotNull)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.bttnAddMonthFrom, True)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.bttnThisMonth)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.bttnAddMonthTo)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.bttnThisYear, True)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.bttnLastYear)
        Me.RibbonPageGroup6.KeyTip = ""
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.ShowCaptionButton = False
        Me.RibbonPageGroup6.Text = "Date Filter"
        '
        'RibbonPageGroup11
        '
        Me.RibbonPageGroup11.AllowMinimize = False
        Me.RibbonPageGroup11.ItemLinks.Add(Me.bttnDeptTot)
        Me.RibbonPageGroup11.ItemLinks.Add(Me.listChartView)
        Me.RibbonPageGroup11.KeyTip = ""
        Me.RibbonPageGroup11.Name = "RibbonPageGroup11"
        Me.RibbonPageGroup11.ShowCaptionButton = False
        Me.RibbonPageGroup11.Text = "View"
        '
        'managementDepartmentGroup
        '
        Me.managementDepartmentGroup.AllowMinimize = False
        Me.managementDepartmentGroup.ItemLinks.Add(Me.listDepartments)
        Me.managementDepartmentGroup.KeyTip = ""
        Me.managementDepartmentGroup.Name = "managementDepartmentGroup"
        Me.managementDepartmentGroup.ShowCaptionButton = False
        Me.managementDepartmentGroup.Text = "Department"
        '
        'RibbonPage4
        '
        Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup10, Me.RibbonPageGroup12, Me.SLA, Me.adminDepartmentGroup})
        Me.RibbonPage4.KeyTip = ""
        Me.RibbonPage4.Name = "RibbonPage4"
        Me.RibbonPage4.Text = "Maintenance"
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.AllowMinimize = False
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem1)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.barbuttonRemove)
        Me.RibbonPageGroup10.KeyTip = ""
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.ShowCaptionButton = False
        Me.RibbonPageGroup10.Text = "Type Maintenance"
        '
        'RibbonPageGroup12
        '
        Me.RibbonPageGroup12.AllowMinimize = False
        Me.RibbonPageGroup12.ItemLinks.Add(Me.comboboxTypeItem)
        Me.RibbonPageGroup12.ItemLinks.Add(Me.txtUrgent, True)
        Me.RibbonPageGroup12.ItemLinks.Add(Me.txtVeryHigh)
        Me.RibbonPageGroup12.ItemLinks.Add(Me.txtHigh)
        Me.RibbonPageGroup12.ItemLinks.Add(Me.txtMedium)
        Me.RibbonPageGroup12.ItemLinks.Add(Me.txtLow)
        Me.RibbonPageGroup12.ItemLinks.Add(Me.txtVeryLow)
        Me.RibbonPageGroup12.KeyTip = ""
        Me.RibbonPageGroup12.Name = "RibbonPageGroup12"
        Me.RibbonPageGroup12.Text = "Default Days To Complete"
        Me.RibbonPageGroup12.Visible = False
        '
        'SLA
        '
        Me.SLA.ItemLinks.Add(Me.comboboxLinkPriority)
        Me.SLA.KeyTip = ""
        Me.SLA.Name = "SLA"
        Me.SLA.Text = "SLA"
        Me.SLA.Visible = False
        '
        'adminDepartmentGroup
        '
        Me.adminDepartmentGroup.AllowMinimize = False
        Me.adminDepartmentGroup.ItemLinks.Add(Me.listDepartments)
        Me.adminDepartmentGroup.KeyTip = ""
        Me.adminDepartmentGroup.Name = "adminDepartmentGroup"
        Me.adminDepartmentGroup.Text = "Department"
        '
        'RepositoryItemMRUEdit1
        '
        Me.RepositoryItemMRUEdit1.AutoHeight = False
        Me.RepositoryItemMRUEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemMRUEdit1.Name = "RepositoryItemMRUEdit1"
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        '
        'RepositoryItemGridLookUpEdit1
        '
        Me.RepositoryItemGridLookUpEdit1.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEdit1.Name = "RepositoryItemGridLookUpEdit1"
        Me.RepositoryItemGridLookUpEdit1.ValidateOnEnterKey = True
        Me.RepositoryItemGridLookUpEdit1.View = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemGridLookUpEdit2
        '
        Me.RepositoryItemGridLookUpEdit2.AutoHeight = False
        Me.RepositoryItemGridLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemGridLookUpEdit2.Name = "RepositoryItemGridLookUpEdit2"
        Me.RepositoryItemGridLookUpEdit2.ValidateOnEnterKey = True
        Me.RepositoryItemGridLookUpEdit2.View = Me.RepositoryItemGridLookUpEdit2View
        '
        'RepositoryItemGridLookUpEdit2View
        '
        Me.RepositoryItemGridLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit2View.Name = "RepositoryItemGridLookUpEdit2View"
        Me.RepositoryItemGridLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit2View.OptionsView.ShowGroupPanel = False
        '
        'RepositoryItemFontEdit1
        '
        Me.RepositoryItemFontEdit1.AutoHeight = False
        Me.RepositoryItemFontEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit1.Name = "RepositoryItemFontEdit1"
        '
        'RepositoryItemFontEdit2
        '
        Me.RepositoryItemFontEdit2.AutoHeight = False
        Me.RepositoryItemFontEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit2.Name = "RepositoryItemFontEdit2"
        '
        'RepositoryItemFontEdit3
        '
        Me.RepositoryItemFontEdit3.AutoHeight = False
        Me.RepositoryItemFontEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemFontEdit3.Name = "RepositoryItemFontEdit3"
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
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'RepositoryItemTextEdit8
        '
        Me.RepositoryItemTextEdit8.AutoHeight = False
        Me.RepositoryItemTextEdit8.Name = "RepositoryItemTextEdit8"
        '
        'tbMain
        '
        Me.tbMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbMain.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMain.HeaderButtons = DevExpress.XtraTab.TabButtons.None
        Me.tbMain.HeaderButtonsShowMode = DevExpress.XtraTab.TabButtonShowMode.Never
        Me.tbMain.Location = New System.Drawing.Point(0, 115)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.tbMain.Size = New System.Drawing.Size(1127, 450)
        Me.tbMain.TabIndex = 3
        Me.tbMain.TabStop = False
        '
        'rtf1
        '
        Me.rtf1.Location = New System.Drawing.Point(603, 74)
        Me.rtf1.Name = "rtf1"
        Me.rtf1.Size = New System.Drawing.Size(100, 96)
        Me.rtf1.TabIndex = 0
        Me.rtf1.Text = ""
        '
        'imagesSmall
        '
        Me.imagesSmall.ImageStream = CType(resources.GetObject("imagesSmall.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'frmCustServOLD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1127, 565)
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.RibbonControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Money Twins"
        Me.Name = "frmCustServ"
        Me.Text = "frmCustServ2"
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryGivenTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoJobFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryLinkPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositorySubItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryReqStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryReqCust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repoInfoSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repolegacysearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMRUEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit2View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemFontEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPopupContainerEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagesSmall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents ImageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents barbuttonRemove As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbttnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbttnUpdate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents listDepartments As DevExpress.XtraBars.BarListItem
    Friend WithEvents dateEdit As DevExpress.XtraBars.BarEditItem
    Friend WithEvents comboboxRibbonGivenTo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents comboBoxRibbonStatus As DevExpress.XtraBars.BarEditItem
    Friend WithEvents comboBoxRibbonPriority As DevExpress.XtraBars.BarEditItem
    Friend WithEvents bttnFilterJobs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnClearFilters As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents listChangeView As DevExpress.XtraBars.BarListItem
    Friend WithEvents txtFindJobNo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents dateEditFrom As DevExpress.XtraBars.BarEditItem
    Friend WithEvents dateEditTo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents dateFromNotNull As DevExpress.XtraBars.BarEditItem
    Friend WithEvents dateToNotNull As DevExpress.XtraBars.BarEditItem
    Friend WithEvents bttnAddMonthFrom As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnAddMonthTo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents jobsDepartmentGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents managementDepartmentGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage4 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents tbMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents repositoryGivenTo As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents repositoryPriority As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents repositoryStatus As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents repoJobFind As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents bttnThisMonth As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents schedDepartmentGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents bttnThisYear As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnLastYear As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnDeptTot As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents listChartView As DevExpress.XtraBars.BarListItem
    Friend WithEvents blnbttnGiven As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents blnbttnPriority As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents blnbttnStatus As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents comboboxLinkPriority As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repositoryLinkPriority As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents txtVeryLow As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents txtLow As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents txtMedium As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents txtHigh As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents txtVeryHigh As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents txtUrgent As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RibbonPageGroup12 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents txtDeptTarget As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents adminDepartmentGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents comboboxTypeItem As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repositorySubItem As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents rtf1 As System.Windows.Forms.RichTextBox
    Friend WithEvents imagesSmall As DevExpress.Utils.ImageCollection
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemMRUEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMRUEdit
    Friend WithEvents RepositoryItemGridLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit2View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents comboBoxRibbonStaff As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repositoryReqStaff As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemFontEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents RepositoryItemFontEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents RepositoryItemFontEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemFontEdit
    Friend WithEvents comboBoxRibbonCust As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repositoryReqCust As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents bttnExport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnInfoSearch As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repoInfoSearch As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents bttnFindSimilar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemPopupContainerEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents RepositoryItemPopupContainerEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents BarButtonGroup1 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnJobs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnFilter As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnDept As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup13 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents ChkShowCancelled As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents SLA As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents legacysearch As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repolegacysearch As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemTextEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
