Partial Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents LabelControl58 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIntNote As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtAddIntNote As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnAddIntNote As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl60 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl59 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkCollection As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents pCollection As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pCollectionOther As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl61 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCollectRef As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl62 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rgCollDel As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl63 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCustCollection As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblCOLLDELID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sccDetails As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents xscDetails As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GridOrdItems As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewOrdItems As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pItemBtns As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnAddItem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnShowToFollow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateItem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveItem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pFindCodes As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pItemInfo As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pFindCodesBtns As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCancelCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUseCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridFindCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewFindCodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtQty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtItem As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl56 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtItemType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl64 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtItemDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl65 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl66 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtItemCarcass As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl67 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtItemRange As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl68 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtItemDrawerHandle As DevExpress.XtraEditors.ComboBoxEdit

End Class
