Partial Class frmBellerophon
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Friend WithEvents nbiSawQueues As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiSuppliers As DevExpress.XtraNavBar.NavBarItem

    Friend WithEvents lbluser As System.Windows.Forms.Label
    Friend WithEvents nbHelpDesk As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiHelpDesk As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiCloseAllTab As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCloseAllButCurTab As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCloseCurTab As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents nbiIntakeAna As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbCRM As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiCRM As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiHR As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbUserOpts As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nbiMyCust As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMySysAlerts As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMyCRMAlerts As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMyUserInt As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMyInternet As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiHelpMe As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMyShortcuts As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ImageCollection As DevExpress.Utils.ImageCollection
    Friend WithEvents desktopMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents showShortcuts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideShortcuts As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cancelbtn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents openMyShortcuts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nbiMachines As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMachManage As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiFactOrdColl1 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiMachProcList As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiRepTool As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiStockTypes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiStockTrans As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents bbiSwitchUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents HelpTimer As System.Windows.Forms.Timer
    Friend WithEvents nbiroutesnew As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiroutetypes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiDispTypes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nbiCustomers As DevExpress.XtraNavBar.NavBarItem
End Class
