Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTab
Partial Class frmBoxColl
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridItems As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewItems As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridBoxItems As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewBoxItems As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtFindOrder As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnCreateBox As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Barcode3 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents Barcode2 As IDAutomation.Windows.Forms.LinearBarCode.Barcode
    Friend WithEvents txtDelName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCustName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtShowroomNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtOrdDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtActDelDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCustRef As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtActWkNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveBox As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbBoxes As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents GridTemp As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTemp As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnUpdateMiss As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBoxProg As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pChangeProg As DevExpress.XtraEditors.PanelControl
    Friend WithEvents rgProg As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnMissInBox As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TreeListDoors As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TreeListColumn2 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents btnTakeOutOfBox As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents TreeListColumn1 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents chkboxIncSubBoxes As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ImageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents xtcBox As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpBoxItems As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpBoxMaint As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnDelBoxType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateBoxType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridBoxTypes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewBoxTypes As DevExpress.XtraGrid.Views.Grid.GridView
End Class
