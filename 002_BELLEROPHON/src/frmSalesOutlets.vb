' Declares the controls of a DevExpress form: a combo box, spin editors, two grids with their
' views, tab pages, and a bar manager holding tick, untick and invert buttons plus a popup menu.
' It also declares public links to two other objects and private per-record state. The constructor
' builds the controls, and Dispose releases the designer's component container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSalesOutlets
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboxDivision As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seDispDisc As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcRangeDisc As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvRangeDisc As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents xtcOutletMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpMain As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpRangeDisc As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents btnRemoveTickRanges As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddTickRanges As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcRanges As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvRanges As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents bbiTickAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiUnTick As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiInvertTick As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seAddStan As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seAddDisp As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bbiTickCatalogue As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiUnTickCatalogue As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Both links are public so other code can assign them; nothing here sets them, so they stay
    ''' Nothing until then.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As mySysMenu
    Public mySelRow As Int32 = 0
    ''' <summary>
    ''' Initialised so these strings are never Nothing before their first assignment.
    ''' </summary>
    Private myOutletID As String = ""
    Private myOldOutletNo As String = ""
    Private myOldAccNo As String = ""
    Private myOldOutletName As String = ""
    ''' <summary>
    ''' Holds a grid view reference; it is Nothing until assigned.
    ''' </summary>
    Private myGlobalGV As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every WithEvents control field above is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing, so the check avoids a NullReferenceException; it runs only
        ' on explicit disposal, not from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always called, so the base form still releases its handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
