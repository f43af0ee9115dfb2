<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustServ3
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustServ3))
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.popupNewType = New DevExpress.XtraEditors.PopupContainerControl
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl
        Me.barbuttonRemove = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.listDepartments = New DevExpress.XtraBars.BarListItem
        Me.dateEdit = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.comboboxGivenTo = New DevExpress.XtraBars.BarEditItem
        Me.repositoryGivenTo = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.comboBoxStatus = New DevExpress.XtraBars.BarEditItem
        Me.repositoryStatus = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.comboBoxPriority = New DevExpress.XtraBars.BarEditItem
        Me.repositoryPriority = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.bttnFilterJobs = New DevExpress.XtraBars.BarButtonItem
        Me.bttnClearFilters = New DevExpress.XtraBars.BarButtonItem
        Me.listChangeView = New DevExpress.XtraBars.BarListItem
        Me.txtFindJobNo = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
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
        Me.RibbonGalleryBarItem1 = New DevExpress.XtraBars.RibbonGalleryBarItem
        Me.RibbonGalleryBarItem2 = New DevExpress.XtraBars.RibbonGalleryBarItem
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.schedDepartmentGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.jobsDepartmentGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.managementDepartmentGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RibbonPage4 = New DevExpress.XtraBars.Ribbon.RibbonPage
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.adminDepartmentGroup = New DevExpress.XtraBars.Ribbon.RibbonPageGroup
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.tbMain = New DevExpress.XtraTab.XtraTabControl
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupNewType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryGivenTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(48, 48)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.KeyTip = ""
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.ShowCaptionButton = False
        Me.RibbonPageGroup3.Text = "Jobs"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.KeyTip = ""
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Filter"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.KeyTip = ""
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "RibbonPageGroup1"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(23, 35)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'popupNewType
        '
        Me.popupNewType.Location = New System.Drawing.Point(5, 5)
        Me.popupNewType.Name = "popupNewType"
        Me.popupNewType.Size = New System.Drawing.Size(200, 100)
        Me.popupNewType.TabIndex = 0
        '
        'RibbonControl
        '
        Me.RibbonControl.ApplicationButtonKeyTip = ""
        Me.RibbonControl.ApplicationIcon = CType(resources.GetObject("RibbonControl.ApplicationIcon"), System.Drawing.Bitmap)
        Me.RibbonControl.Images = Me.ImageCollection1
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barbuttonRemove, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.listDepartments, Me.dateEdit, Me.comboboxGivenTo, Me.comboBoxStatus, Me.comboBoxPriority, Me.bttnFilterJobs, Me.bttnClearFilters, Me.listChangeView, Me.txtFindJobNo, Me.dateEditFrom, Me.dateEditTo, Me.dateFromNotNull, Me.dateToNotNull, Me.bttnAddMonthFrom, Me.bttnAddMonthTo, Me.RibbonGalleryBarItem1, Me.RibbonGalleryBarItem2})
        Me.RibbonControl.LargeImages = Me.ImageCollection1
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 36
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1, Me.RibbonPage2, Me.RibbonPage3, Me.RibbonPage4})
        Me.RibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.repositoryGivenTo, Me.repositoryStatus, Me.repositoryPriority, Me.RepositoryItemButtonEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemDateEdit3, Me.RepositoryItemDateEdit4, Me.RepositoryItemDateEdit5})
        Me.RibbonControl.SelectedPage = Me.RibbonPage3
        Me.RibbonControl.Size = New System.Drawing.Size(755, 147)
        Me.RibbonControl.ToolbarLocation = DevExpress.XtraBars.Ribbon.RibbonQuickAccessToolbarLocation.Hidden
        '
        'barbuttonRemove
        '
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
        Me.BarButtonItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem1.Caption = "New Type"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.ImageIndex = 0
        Me.BarButtonItem1.LargeImageIndex = 0
        Me.BarButtonItem1.LargeWidth = 60
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "New"
        Me.BarButtonItem2.Id = 2
        Me.BarButtonItem2.LargeImageIndex = 0
        Me.BarButtonItem2.LargeWidth = 60
        Me.BarButtonItem2.Name = "BarButtonItem2"
        Me.BarButtonItem2.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Update"
        Me.BarButtonItem3.Id = 3
        Me.BarButtonItem3.LargeImageIndex = 3
        Me.BarButtonItem3.LargeWidth = 60
        Me.BarButtonItem3.Name = "BarButtonItem3"
        Me.BarButtonItem3.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'listDepartments
        '
        Me.listDepartments.Caption = "Select Department"
        Me.listDepartments.Id = 13
        Me.listDepartments.Name = "listDepartments"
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
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'comboboxGivenTo
        '
        Me.comboboxGivenTo.Caption = "Given To"
        Me.comboboxGivenTo.Edit = Me.repositoryGivenTo
        Me.comboboxGivenTo.Id = 18
        Me.comboboxGivenTo.Name = "comboboxGivenTo"
        Me.comboboxGivenTo.Width = 150
        '
        'repositoryGivenTo
        '
        Me.repositoryGivenTo.AutoHeight = False
        Me.repositoryGivenTo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryGivenTo.Name = "repositoryGivenTo"
        '
        'comboBoxStatus
        '
        Me.comboBoxStatus.Caption = "Status "
        Me.comboBoxStatus.Edit = Me.repositoryStatus
        Me.comboBoxStatus.Id = 19
        Me.comboBoxStatus.Name = "comboBoxStatus"
        Me.comboBoxStatus.Width = 150
        '
        'repositoryStatus
        '
        Me.repositoryStatus.AutoHeight = False
        Me.repositoryStatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryStatus.Name = "repositoryStatus"
        '
        'comboBoxPriority
        '
        Me.comboBoxPriority.Caption = "Priority"
        Me.comboBoxPriority.Edit = Me.repositoryPriority
        Me.comboBoxPriority.Id = 20
        Me.comboBoxPriority.Name = "comboBoxPriority"
        Me.comboBoxPriority.Width = 150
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
        Me.bttnFilterJobs.Name = "bttnFilterJobs"
        '
        'bttnClearFilters
        '
        Me.bttnClearFilters.Caption = "Clear Filters"
        Me.bttnClearFilters.Id = 22
        Me.bttnClearFilters.Name = "bttnClearFilters"
        '
        'listChangeView
        '
        Me.listChangeView.Caption = "Change View"
        Me.listChangeView.Id = 24
        Me.listChangeView.Name = "listChangeView"
        Me.listChangeView.Strings.AddRange(New Object() {"Week", "Month", "Timeline"})
        '
        'txtFindJobNo
        '
        Me.txtFindJobNo.Caption = "Find Job No"
        Me.txtFindJobNo.Edit = Me.RepositoryItemButtonEdit1
        Me.txtFindJobNo.Id = 25
        Me.txtFindJobNo.Name = "txtFindJobNo"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'dateEditFrom
        '
        Me.dateEditFrom.Caption = "Date From"
        Me.dateEditFrom.Edit = Me.RepositoryItemDateEdit2
        Me.dateEditFrom.Id = 28
        Me.dateEditFrom.Name = "dateEditFrom"
        Me.dateEditFrom.Width = 85
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'dateEditTo
        '
        Me.dateEditTo.Caption = "Date To    "
        Me.dateEditTo.Edit = Me.RepositoryItemDateEdit3
        Me.dateEditTo.Id = 29
        Me.dateEditTo.Name = "dateEditTo"
        Me.dateEditTo.Width = 85
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        Me.RepositoryItemDateEdit3.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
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
        Me.RepositoryItemDateEdit4.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'dateToNotNull
        '
        Me.dateToNotNull.Caption = "Date To"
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
        Me.RepositoryItemDateEdit5.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'bttnAddMonthFrom
        '
        Me.bttnAddMonthFrom.Caption = "             <1 Month"
        Me.bttnAddMonthFrom.Id = 32
        Me.bttnAddMonthFrom.Name = "bttnAddMonthFrom"
        Me.bttnAddMonthFrom.SmallWithTextWidth = 143
        '
        'bttnAddMonthTo
        '
        Me.bttnAddMonthTo.Caption = "             1 Month >"
        Me.bttnAddMonthTo.Id = 33
        Me.bttnAddMonthTo.Name = "bttnAddMonthTo"
        Me.bttnAddMonthTo.SmallWithTextWidth = 131
        '
        'RibbonGalleryBarItem1
        '
        Me.RibbonGalleryBarItem1.Caption = "RibbonGalleryBarItem1"
        Me.RibbonGalleryBarItem1.Id = 34
        Me.RibbonGalleryBarItem1.Name = "RibbonGalleryBarItem1"
        '
        'RibbonGalleryBarItem2
        '
        Me.RibbonGalleryBarItem2.Caption = "RibbonGalleryBarItem2"
        Me.RibbonGalleryBarItem2.Id = 35
        Me.RibbonGalleryBarItem2.Name = "RibbonGalleryBarItem2"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup8, Me.RibbonPageGroup9, Me.schedDepartmentGroup})
        Me.RibbonPage1.KeyTip = ""
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Helpdesk"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.comboboxGivenTo)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.comboBoxStatus)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.comboBoxPriority)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.bttnFilterJobs, True)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.bttnClearFilters)
        Me.RibbonPageGroup8.KeyTip = ""
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Filter"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.dateEdit)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.listChangeView)
        Me.RibbonPageGroup9.KeyTip = ""
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.Text = "View"
        '
        'schedDepartmentGroup
        '
        Me.schedDepartmentGroup.ItemLinks.Add(Me.listDepartments)
        Me.schedDepartmentGroup.KeyTip = ""
        Me.schedDepartmentGroup.Name = "schedDepartmentGroup"
        Me.schedDepartmentGroup.Text = "Department"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup7, Me.RibbonPageGroup2, Me.jobsDepartmentGroup})
        Me.RibbonPage2.KeyTip = ""
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Jobs"
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem2)
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem3)
        Me.RibbonPageGroup7.KeyTip = ""
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "Jobs"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.comboboxGivenTo)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.comboBoxStatus)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.comboBoxPriority)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.dateEditFrom)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.dateEditTo)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bttnFilterJobs, True)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.bttnClearFilters)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.txtFindJobNo, True)
        Me.RibbonPageGroup2.KeyTip = ""
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Filter"
        '
        'jobsDepartmentGroup
        '
        Me.jobsDepartmentGroup.ItemLinks.Add(Me.listDepartments)
        Me.jobsDepartmentGroup.KeyTip = ""
        Me.jobsDepartmentGroup.Name = "jobsDepartmentGroup"
        Me.jobsDepartmentGroup.Text = "Department"
        '
        'RibbonPage3
        '
        Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup5, Me.managementDepartmentGroup})
        Me.RibbonPage3.KeyTip = ""
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "Maintenance"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.dateFromNotNull)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.bttnAddMonthFrom)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.dateToNotNull, True)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.bttnAddMonthTo)
        Me.RibbonPageGroup5.KeyTip = ""
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "View"
        '
        'managementDepartmentGroup
        '
        Me.managementDepartmentGroup.ItemLinks.Add(Me.listDepartments)
        Me.managementDepartmentGroup.KeyTip = ""
        Me.managementDepartmentGroup.Name = "managementDepartmentGroup"
        Me.managementDepartmentGroup.Text = "Department"
        '
        'RibbonPage4
        '
        Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup6, Me.adminDepartmentGroup})
        Me.RibbonPage4.KeyTip = ""
        Me.RibbonPage4.Name = "RibbonPage4"
        Me.RibbonPage4.Text = "Admin"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem1)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.barbuttonRemove)
        Me.RibbonPageGroup6.KeyTip = ""
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.Text = "RibbonPageGroup6"
        '
        'adminDepartmentGroup
        '
        Me.adminDepartmentGroup.ItemLinks.Add(Me.listDepartments)
        Me.adminDepartmentGroup.KeyTip = ""
        Me.adminDepartmentGroup.Name = "adminDepartmentGroup"
        Me.adminDepartmentGroup.Text = "Department"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'tbMain
        '
        Me.tbMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbMain.HeaderButtons = DevExpress.XtraTab.TabButtons.None
        Me.tbMain.HeaderButtonsShowMode = DevExpress.XtraTab.TabButtonShowMode.Never
        Me.tbMain.Location = New System.Drawing.Point(0, 147)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.tbMain.Size = New System.Drawing.Size(755, 492)
        Me.tbMain.TabIndex = 2
        Me.tbMain.Text = "XtraTabControl1"
        '
        'frmCustServ3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbMain)
        Me.Controls.Add(Me.RibbonControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCustServ3"
        Me.Ribbon = Me.RibbonControl
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = " "
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupNewType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryGivenTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents popupNewType As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents barbuttonRemove As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPage4 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup7 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents tbMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents schedDepartmentGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents jobsDepartmentGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents managementDepartmentGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents adminDepartmentGroup As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents listDepartments As DevExpress.XtraBars.BarListItem
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents dateEdit As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents comboboxGivenTo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repositoryGivenTo As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents comboBoxStatus As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repositoryStatus As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents comboBoxPriority As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repositoryPriority As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents bttnFilterJobs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnClearFilters As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents listChangeView As DevExpress.XtraBars.BarListItem
    Friend WithEvents txtFindJobNo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents dateEditFrom As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents dateEditTo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents dateFromNotNull As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents dateToNotNull As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents bttnAddMonthFrom As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnAddMonthTo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonGalleryBarItem1 As DevExpress.XtraBars.RibbonGalleryBarItem
    Friend WithEvents RibbonGalleryBarItem2 As DevExpress.XtraBars.RibbonGalleryBarItem
End Class
