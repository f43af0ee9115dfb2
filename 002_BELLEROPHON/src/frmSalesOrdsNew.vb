' Declares the controls and the per-order state of a DevExpress sales-order form. The controls
' include bar dock areas, a popup order menu, a tab control with product, service and promo-code
' pages, grids with their views, and a service scheduler with its storage. The fields below the
' controls hold links to other forms, signature data, item arrays, change flags, lookup IDs and
' visibility switches. Every one of these is class-level, so any method of the class can read or
' change them between events.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler
Imports System.Data.SqlClient
Imports DevExpress.XtraScheduler.Localization
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Native
Imports GrFingerXLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These four dock controls are the top, bottom, left and right areas where a DevExpress
    ''' BarManager places its bars. WithEvents lets handlers attach to them and to every control
    ''' below through Handles clauses.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' Context menu for order actions. It sits alongside the bbi button items declared further
    ''' down.
    ''' </summary>
    Friend WithEvents PopupMenuOrders As DevExpress.XtraBars.PopupMenu
    ''' <summary>
    ''' The three tab pages that follow are declared next to this tab control; their placement and
    ''' order are set where the controls are built.
    ''' </summary>
    Friend WithEvents xtcOrderDetails As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents xtpProducts As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpServices As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents xtpPromoCodes As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' Each GridControl here shows its data through the GridView declared with it, so grid cell and
    ''' row events are raised on the view.
    ''' </summary>
    Friend WithEvents GridOrdServices As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewOrdServices As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GridOrdPromo As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewOrdPromo As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' ButtonEdit is a text box with embedded buttons, so a button click raises its own event,
    ''' separate from a change to the text.
    ''' </summary>
    Friend WithEvents txtPromoCode As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl94 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRemAllPromoCodes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemPromoCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddPromoCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridPromoCodes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPromoCodes As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnChangeHandles As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkboxItemFuzzy As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SplitContainerControl4 As DevExpress.XtraEditors.SplitContainerControl
    ''' <summary>
    ''' SchedulerStorage holds the appointments and resources that a SchedulerControl draws. The
    ''' scheduler shows nothing unless it is bound to a storage.
    ''' </summary>
    Friend WithEvents SchedServices As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents chkboxShowWeekends As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl98 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' SpinEdit holds a number the user can step up or down. Its Value is a Decimal, so code
    ''' reading it as a count needs a conversion.
    ''' </summary>
    Friend WithEvents seWeeks As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents chkboxShowInfoForAllOrders As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' The items ending in 1 are separate BarButtonItem objects from the ones without the suffix. A
    ''' handler fires for both only if its Handles clause names both.
    ''' </summary>
    Friend WithEvents bbiViewOrders As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPrintFOrd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCopyOrder As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCopyList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCopyList1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiCopyOrder1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiPrintFOrd1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiViewOrders1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelControl10 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtServiceItem As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl100 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' chViewSig is a CheckEdit; its Checked value is False until it is set.
    ''' </summary>
    Friend WithEvents chViewSig As DevExpress.XtraEditors.CheckEdit


#Region "DECLARATIONS/IMPORTS"

    ''' <summary>
    ''' These public form references start as Nothing. Any code that uses one must first check that
    ''' it has been assigned.
    ''' </summary>
    Public mymum As frmSalesOrds
    Public mymum1 As frmCusts
    Public MainForm As Form
    Public myDad As frmBellerophon
    'For saving signature data
    Private _signature As SignatureData
    ''' <summary>
    ''' Starts False and stays False unless some method sets it.
    ''' </summary>
    Private bWebOrder As Boolean
    

    'items - UNDO old items

    'PlanIt items
    Private arrPLANITITEMS() As PLANITITEMS

    'Call Off items.
    Private arrCALLOFFITEMS() As STRUCTCALLOFFITEMS


    'Collection Set items.
    Private arrCOLLETIONSETITEMS() As COLLECTIONSETITEMS
    'Changes
    ''' <summary>
    ''' Each change flag starts False and is independent of the matching ID field below. Setting an
    ''' ID does not set its flag, and clearing a flag does not reset the ID.
    ''' </summary>
    Private chgContactPerson As Boolean
    Private chgDefRange As Boolean
    Private chgDefCarcass As Boolean
    Private chgDefHandle As Boolean
    Private chgSourceDetail As Boolean
    Private chgCustAge As Boolean
    Private chgOrdStatus As Boolean
    Private chgOrdProgress As Boolean
    Private chgLevel1 As Boolean
    Private chgLevel2 As Boolean
    Private chgLevel3 As Boolean
    Private chgLevel4 As Boolean
    Private chgLevel5 As Boolean
    Private chgLevel7 As Boolean
    Private chgFOC1 As Boolean
    Private chgFOC2 As Boolean

    'DefItems
    ''' <summary>
    ''' Every lookup ID here starts at 0 until a value is picked. These are Long, so they can hold
    ''' any 64-bit identity value without overflow.
    ''' </summary>
    Private iContactPersonID As Long
    Private iDefRangeID As Long
    Private iDefCarcassID As Long
    Private iDefWorktopID As Long
    Private iDefHandleID As Long
    Private iDefDrawerHandleID As Long
    Private iSourceDetailID As Long
    Private iPaymentMethodID As Long
    Private iCustAgeID As Long
    Private iOrderStatusID As Long
    Private iOrderProgressID As Long
    Private iLevel1ID As Long
    Private iLevel2ID As Long
    Private iLevel4ID As Long
    Private iLevel5ID As Long
    Private iLevel6ID As Long
    Private iLevel7ID As Long
    Private iFOC1ID As Long
    Private iFOC2ID As Long
    ''' <summary>
    ''' The item-level IDs are distinct fields from the iDef defaults above. Changing iDefCarcassID,
    ''' iDefHandleID or iDefDrawerHandleID leaves these unchanged, and the reverse also holds.
    ''' </summary>
    Private iItemCarcassID As Long
    Private iItemHandleID As Long
    Private iItemDrawerHandleID As Long

    'Live FOCs
    ''' <summary>
    ''' Both start False until set.
    ''' </summary>
    Private bLIVEFOC2 As Boolean


    ''' <summary>
    ''' Starts False; nothing in these declarations sets it.
    ''' </summary>
    Private bCollAdded As Boolean

    ''' <summary>
    ''' Each bVis flag starts False on its own; none is linked to a control's Visible property by
    ''' these declarations.
    ''' </summary>
    Private bVis2 As Boolean
    Private bVis3 As Boolean
    Private bVis4 As Boolean
    Private bVis5 As Boolean


#End Region

End Class
