Partial Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup8 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents ImageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents barbuttonRemove As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbttnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbttnUpdate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents listDepartments As DevExpress.XtraBars.BarListItem
    Friend WithEvents dateEdit As DevExpress.XtraBars.BarEditItem
    Friend WithEvents comboboxRibbonGivenTo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents comboBoxRibbonStatus As DevExpress.XtraBars.BarEditItem
    Friend WithEvents comboBoxRibbonPriority As DevExpress.XtraBars.BarEditItem
    Friend WithEvents bttnFilterJobs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnClearFilters As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtFindJobNo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents dateEditFrom As DevExpress.XtraBars.BarEditItem
    Friend WithEvents dateEditTo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents dateFromNotNull As DevExpress.XtraBars.BarEditItem
    Friend WithEvents dateToNotNull As DevExpress.XtraBars.BarEditItem
    Friend WithEvents bttnAddMonthFrom As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnAddMonthTo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rpgFilter As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents tbMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents repositoryGivenTo As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents repositoryPriority As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents repositoryStatus As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents repoJobFind As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents bttnThisMonth As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnThisYear As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnLastYear As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnDeptTot As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents blnbttnGiven As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents blnbttnPriority As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents blnbttnStatus As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents comboboxLinkPriority As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repositoryLinkPriority As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents txtVeryLow As DevExpress.XtraBars.BarEditItem
End Class
