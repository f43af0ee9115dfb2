Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports System.Windows.Forms.DockStyle
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Created together with this form instance, not on first use.
    ''' </summary>
    Private frmDoc As New frmDocumentStore
    Dim CodeTextChanged As Boolean = False  'to avoid recursion when the textchanged event of a combobox triggers its own textchanged event

    Dim myNewMode As Boolean = False  'this is used to tell the form whether a new sales orders is being created or an existing one is being edited
    ''' <summary>
    ''' Public, so code outside the form can read or set it. It starts as the text "0".
    ''' </summary>
    Public iOrdNo As String = "0"
    Dim sOldOutletName As String = ""
    Dim bOrderLocked As Boolean = False

    Dim bCalcPrices As Boolean = True
    Dim bUseOutletDisc As Boolean = False
    Dim iOutletID As Long = 0
    Dim bReturnsOrder As Boolean = False
    Dim bRecChanges As Boolean = False

    'store current worktop configuration to refresh grid on cancel
    Dim sOrderWtop As String = ""
    Dim sOrderDoorHandle As String = ""
    Dim sOrderDrawerHandle As String = ""

    Dim bIgnoreTabChange As Boolean = True
    Dim sDelDatesSQL As String = ""

    Dim iCustTypeID As Long = 0
    Dim custRanges As String = ""

    'store old values with which to check against community discount
    Dim myOldDiscPrice As Double = 0
    Dim myOldItemType As String = ""
    Dim myOldListPrice As Double = 0
    Dim myOldQty As Integer = 0
    Dim myOldWtopLen As Double = 0
    Dim myOldWtopDepth As Double = 0

    Dim PlanitItemErrors As Boolean = False

    Dim chgSalesPerson As Boolean = False
    Dim chgSourceMaster As Boolean = False
    Dim chgLevel6 As Boolean = False
    Dim iSalesPersonID As Long = 0
    Dim iSourceMasterID As Long = 0
    Dim iLevel3ID As Long = 0
    Dim iItemRangeID As Long = 0
    Dim bItemsAmended As Boolean = False
    Dim bLIVEFOC1 As Boolean = False

    Dim sOrdTown As String = ""

    Dim myDefForm As New DevExpress.XtraEditors.XtraForm
    Dim myCollForm As New DevExpress.XtraEditors.XtraForm
    Dim bDefAdded As Boolean = False

    Dim bDrawOnce As Boolean = False
    Dim bFormStart As Boolean = True

    Dim bOrdServLoad As Boolean = False

    Dim bCantModify As Boolean = False

    Dim mySchedAppID As String = ""

    Dim bOrderLoading As Boolean = False
    ' If the order is being loaded from SelectOrders we don't want to save on exit as lookups don't seem to have been set up yet

    Dim myPOValue As Decimal = 0
    Dim myPOVAT As Decimal = 0
    Dim myPOTotal As Decimal = 0
    Dim myPONotes As String = ""
    Dim mySplitPos As Int16 = 0
    Dim myStatCode As String = ""

    Dim bCalcVAT As Boolean = True

    Dim bVis1 As Boolean = False

    Dim bMultiAdd As Boolean = False
    Dim bCustChg As Boolean = False
    Dim bDelChg As Boolean = False

    '  stores whether certain elements of the order's information have changed in order to avoid unnecessary saves (like the recalculation when the order is updated on closing)
    Dim bOrderInfoChg As Boolean = False

    Dim bOrderPriceChg As Boolean = False

    Dim myCollSetForm As New DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Field initializers, including the forms created with New above, run before this body, so
    ''' they already exist when InitializeComponent builds the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method rather than into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call. When run from the
        ' finalizer, disposing is False and other managed objects must not be touched. The Nothing
        ' check covers a form whose designer created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, after this class's own cleanup, so the form's window handle
        ' and child controls are released in either case.
        MyBase.Dispose(disposing)
    End Sub

End Class
