' Declares the controls and form-level state of a stock records window. It holds ribbon groups and
' buttons for copying colours, popup containers and grids for picking colours, a bar manager whose
' popup menu carries tick-all and untick-all check items, a range catalogue combo box and a
' checked list of catalogues.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports System.Drawing.Image
Imports BellerophonObjects
Imports BellerophonData
Imports BELLEROPHON.BellerophonCode
Imports System.ComponentModel
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblRepProd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRepMat As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbGrpColours2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rbGrpColours3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rbGrpColours4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents rbGrpColours5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btBtnColourCopyTools1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGrpColours1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btBtnColourCopyTools2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rbGrpColours6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    ''' <summary>
    ''' Repository items only describe an in-place editor. A grid column or a bar edit item must be
    ''' pointed at one before that editor appears anywhere.
    ''' </summary>
    Friend WithEvents repForColoursCopyGrid As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents btnSelectCopyRanges As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemCheckedComboBoxEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RepositoryItemGridLookUpEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemGridLookUpEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit6View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemPopupContainerEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents RepositoryItemPopupContainerEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    ''' <summary>
    ''' A PopupContainerControl is the panel that a popup container editor drops down, so this
    ''' control stays hidden until an editor that references it is opened.
    ''' </summary>
    Friend WithEvents PopupColours As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents grdCColoursPopup As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdViewColoursPopup As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A BarEditItem hosts an editor inside a bar or ribbon, and it takes its editor type from the
    ''' repository item assigned to it.
    ''' </summary>
    Friend WithEvents grdCopyColours As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repForColoursCopyPopup As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    ''' <summary>
    ''' A DevExpress PopupMenu is shown through a BarManager. The four dock controls below are the
    ''' edges of the form where that manager can dock bars.
    ''' </summary>
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' BarCheckItem keeps its own checked state, so these two items toggle rather than just fire a
    ''' click.
    ''' </summary>
    Friend WithEvents popUpChTickAll As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents popUpUnTickAll As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents lblBOMGrid As System.Windows.Forms.Label
    Friend WithEvents rbCBRangeCatalogue As DevExpress.XtraBars.BarEditItem
    Friend WithEvents repForRBCBRangeCatalogue As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents LabelControl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chLBCatalogues As DevExpress.XtraEditors.CheckedListBoxControl

    ''' <summary>
    ''' This field is public, so the code that opens the form can hand over the main frmBellerophon
    ''' window.
    ''' </summary>
    Public myDad As frmBellerophon
    Public bAutoUpdate As Boolean
    Public bBulkCopy As Boolean
    ''' <summary>
    ''' One comma list declares all of these flags as Boolean, and each one starts as False.
    ''' </summary>
    Private bBOMFrm, bRangesFrm, bColoursFrm, bRoutingFrm, bDetailsFrm, bLevelsFrm, bCostingFrm, bDocumentsFrm, _
        bOrdersFrm, bStructureFrm As Boolean
    ''' <summary>
    ''' At class level, Dim has the same meaning as Private, so these fields stay hidden from other
    ''' forms.
    ''' </summary>
    Dim grdViewBomDetails As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Both stock values are Long and start at 0 until they are assigned.
    ''' </summary>
    Dim stockToOverWrite, newStock As Long
    Dim stockTransID As Integer

End Class
