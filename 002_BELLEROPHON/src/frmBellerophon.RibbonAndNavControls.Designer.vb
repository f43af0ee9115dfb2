Partial Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents ribsMain As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ribcMain As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents nbcMain As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents nbHR As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbFinance As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiPurchasing As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSalesOrders As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSecCodes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiInvoices As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCreditNotes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbManufacturing As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbStock As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbDispatch As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbAnalysis As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbIT As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbCustomerService As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbGoodsIn As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbReports As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents xtcMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents icMainSmall As DevExpress.Utils.ImageCollection
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ApplicationMenu1 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents bbiUserOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiSystemOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiProdPlanning As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCuttingLists As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiOrdsAwaitingCut As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMillMissParts As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiFactOrds As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiFactOrdsSF As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMultiLabels As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiBatchSched As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiVeneers As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiBatchLists As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiWorktops As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCapForecast As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiStockRec As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiStockTake As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiStockVals As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiLocations As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiRanges As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiColours As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMRP As DevExpress.XtraNavBar.NavBarItem
End Class
