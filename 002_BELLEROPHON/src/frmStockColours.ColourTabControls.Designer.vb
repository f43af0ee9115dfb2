Partial Class frmStockColours
    Inherits System.Windows.Forms.Form

    Friend WithEvents tcMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tbColours As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents spCColoursMain As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents spCColours1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents txtColoursInfo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents grdColours As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewColours As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtColoursCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnColPrintLabel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemColour As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddColour As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtColourStock As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlCFinInfo As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtColoursUnalloc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnColourRemLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnColourBase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtColourLevAtLoc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColourBay As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColourRack As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColourRow As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColourBase As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnColourNewLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnColourPrevLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnColourNextLoc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtColourLocationMax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColourLocation As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtColoursAlloc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColoursOnOrder As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColoursCurrentLevel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColoursMinLevel As DevExpress.XtraEditors.TextEdit

End Class
