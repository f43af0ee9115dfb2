' Declares, within the Partial class frmPONew, the form's state: arrays of SUPPNAME, CUSTNAME,
' EMPNAME and ITEMID records, Boolean flags, Decimal running totals, accounting-period values and
' WithEvents references to its list views, text boxes, buttons, panels, a Timer and an ImageList.
' None of these fields is initialized here. Every flag starts False, every number at 0, every Date
' at Date.MinValue, and every String, array and control reference at Nothing until code in the
' class assigns it. Option Strict Off allows late binding and implicit narrowing conversions
' throughout the class, while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dynamic arrays declared without bounds are Nothing, so reading Length or any element before
    ''' a ReDim or assignment throws NullReferenceException.
    ''' </summary>
    Private arrSUPPNAME() As SUPPNAME
    Private arrCUSTNAME() As CUSTNAME
    Private arrEMPNAME() As EMPNAME
    Private arrITEMID() As ITEMID

    ''' <summary>
    ''' These are Public fields, so any code holding the form can set them. Each is Nothing until
    ''' assigned, and calling a member through an unassigned one throws NullReferenceException.
    ''' </summary>
    Public mymum As myPurchasingMenu
    Public MainForm As System.Windows.Forms.Form
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Class-level Dim fields are Private to the form and start as Nothing. Concatenating Nothing
    ''' with &amp; yields the other operand unchanged, so an unset value disappears silently from
    ''' built-up text.
    ''' </summary>
    Dim myTitle As String
    Dim mySurname As String

    ''' <summary>
    ''' Both flags start False, so the supplier and customer names count as not valid until code
    ''' explicitly sets them True.
    ''' </summary>
    Dim myValidSuppName As Boolean
    Dim myValidCustName As Boolean
    ''' <summary>
    ''' Starts at 0, which is also the index of the first ListView item, so 0 alone does not show
    ''' that no row was chosen.
    ''' </summary>
    Dim myListViewPos As Integer
    ''' <summary>
    ''' Decimal keeps base-10 amounts exact. For example, 0.10 + 0.20 gives exactly 0.30, where
    ''' Double would give 0.30000000000000004, so these totals can be compared with =.
    ''' </summary>
    Dim myVAT As Decimal
    Dim myItemEXVAT As Decimal
    Dim myItemVAT As Decimal
    Dim myItemTotal As Decimal
    ''' <summary>
    ''' These keep their values for as long as the form instance lives, so a running sum continues
    ''' from whatever was last stored unless it is set back to 0.
    ''' </summary>
    Dim myPOExVATTotal As Decimal
    Dim myPOVATTotal As Decimal
    Dim myPOTotal As Decimal
    Dim myUserCreditLimit As Decimal

    Dim myCanAmend As Boolean

    ''' <summary>
    ''' Short holds -32,768 to 32,767. With Option Strict Off, assigning a larger Integer compiles
    ''' but throws OverflowException at run time.
    ''' </summary>
    Dim myCurrentPeriod As Short
    ''' <summary>
    ''' An unassigned Date equals Date.MinValue, 1 January 0001, so it compares earlier than any
    ''' real period boundary.
    ''' </summary>
    Dim myPeriodStartDate As Date
    Dim myPeriodEndDate As Date
    ''' <summary>
    ''' The year is held as a String, so comparisons are textual: "10" sorts before "9". Convert it
    ''' to a number before any range or ordering test.
    ''' </summary>
    Dim myPeriodYear As String
    Dim myPeriodOneStartDate As Date
    ''' <summary>
    ''' Marked Private explicitly, which gives the same access as the Dim fields around it.
    ''' </summary>
    Private myOnStop As Boolean
    Dim myTempIndexCheck As Boolean

    Dim myCurrentPOAuth As String

    ''' <summary>
    ''' Both flags start False until code sets them.
    ''' </summary>
    Dim myPOOrdered As Boolean
    Dim myValidItemCode As Boolean

    ' Used to show or not to show single line message about unauthorised credit or available credit.
    Dim bOneCredAlert As Boolean

    ''' <summary>
    ''' Column headers for list views. Each ListViewItem shows SubItems(n) in column n, so adding,
    ''' removing or reordering columns changes which SubItems index each value appears under.
    ''' </summary>
    Friend WithEvents iAuth As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents iQty As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents iNR As System.Windows.Forms.ColumnHeader
    Friend WithEvents iIE As System.Windows.Forms.ColumnHeader
    Friend WithEvents iValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents iVatable As System.Windows.Forms.ColumnHeader
    Friend WithEvents iVAT As System.Windows.Forms.ColumnHeader
    Friend WithEvents iTot As System.Windows.Forms.ColumnHeader
    Friend WithEvents iOurCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents iEmpName As System.Windows.Forms.ColumnHeader
    Friend WithEvents iDept As System.Windows.Forms.ColumnHeader
    Friend WithEvents iRef As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCustName As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCustRef As System.Windows.Forms.ColumnHeader
    Friend WithEvents iJobNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents iEmpID As System.Windows.Forms.ColumnHeader
    Friend WithEvents iAddBy As System.Windows.Forms.ColumnHeader
    Friend WithEvents iAddTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents iAddDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents iLUPDBy As System.Windows.Forms.ColumnHeader
    Friend WithEvents iLUPDTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents iLUPDDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCostCentre As System.Windows.Forms.ColumnHeader
    Friend WithEvents iCostCentreID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtSuppRef As System.Windows.Forms.TextBox
    Friend WithEvents btnCodeSearch As System.Windows.Forms.Button
    Friend WithEvents iStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents iQtyRec As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A DateTimePicker's Value is never Nothing, so the picker alone cannot represent "no date".
    ''' The separate CheckBox next to it is the only declared field here that can carry that state.
    ''' </summary>
    Friend WithEvents dtpReqDelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkReqDelDate As System.Windows.Forms.CheckBox
    Friend WithEvents iItemSYSID As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' These labels hold identifiers as Label.Text, which is a String. Under Option Strict Off,
    ''' using the text as a number converts it implicitly and throws InvalidCastException when the
    ''' text is not numeric.
    ''' </summary>
    Friend WithEvents lblItemID As System.Windows.Forms.Label
    Friend WithEvents iCollated As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnChangeDel As System.Windows.Forms.Button
    ''' <summary>
    ''' Panel grouping its own ListView, search box and buttons. Setting the panel's Visible to
    ''' False hides every control placed on it together.
    ''' </summary>
    Friend WithEvents pDel As System.Windows.Forms.Panel
    Friend WithEvents lvDelAdds As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtDelSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnFindDel As System.Windows.Forms.Button
    Friend WithEvents btnCloseDel As System.Windows.Forms.Button
    Friend WithEvents btnUseDel As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDELADDID As System.Windows.Forms.Label
    Friend WithEvents btnLUCostCentre As System.Windows.Forms.Button
    Friend WithEvents txtCostCentre As System.Windows.Forms.TextBox
    Friend WithEvents btnLUAccCode As System.Windows.Forms.Button
    Friend WithEvents txtAccCode As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lblCostCentreID As System.Windows.Forms.Label
    Friend WithEvents lblAccCodeID As System.Windows.Forms.Label
    Friend WithEvents iAccCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents iAccCodeID As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Also holds an identifier as text, so it needs the same numeric conversion as the other ID
    ''' labels.
    ''' </summary>
    Friend WithEvents lblSUPID As System.Windows.Forms.Label
    Friend WithEvents btnChangeDate As System.Windows.Forms.Button
    Friend WithEvents chkboxDD As System.Windows.Forms.CheckBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents iPackSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtPackSize As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckBox's Checked property defaults to False unless the designer sets it otherwise.
    ''' </summary>
    Friend WithEvents chkboxOveridePOQty As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Nothing until assigned. Under Option Compare Binary (the default), string comparisons
    ''' against it are case-sensitive, so "Amend" and "amend" differ.
    ''' </summary>
    Dim myCurrentMode As String

    ''' <summary>
    ''' Container for components owned by the form; it stays Nothing until created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    ''' <summary>
    ''' Item rows are ListViewItem objects whose SubItems line up by position with the column
    ''' headers declared above.
    ''' </summary>
    Friend WithEvents lviewItems As System.Windows.Forms.ListView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboxSuppName As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddSupp As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSuppCode As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblOrderedBy As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtVAT As System.Windows.Forms.TextBox
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboxCustName As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddCust As System.Windows.Forms.Button
    Friend WithEvents txtSupAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtDelAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblCustNo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents txtItemValue As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalExVAT As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnClearAll As System.Windows.Forms.Button
    Friend WithEvents btnDelItem As System.Windows.Forms.Button
    ''' <summary>
    ''' ListView items point to images by index or key in this list, so removing or reordering
    ''' images changes the icons those items display.
    ''' </summary>
    Friend WithEvents ilistSmall As System.Windows.Forms.ImageList
    Friend WithEvents txtNeworRep As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtIntorExt As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtVatable As System.Windows.Forms.TextBox
    Friend WithEvents pInternal As System.Windows.Forms.Panel
    ''' <summary>
    ''' ComboBox SelectedIndex is -1 when nothing is selected, so reading Items(SelectedIndex)
    ''' without checking throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents cboxEmpName As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblDept As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtRef As System.Windows.Forms.TextBox
    Friend WithEvents pExternal As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnSavePO As System.Windows.Forms.Button
    Friend WithEvents txtOurCode As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtJobNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdateItem As System.Windows.Forms.Button
    Friend WithEvents btnAmend As System.Windows.Forms.Button
    Friend WithEvents btnUpdatePO As System.Windows.Forms.Button
    Friend WithEvents btnClearInt As System.Windows.Forms.Button
    Friend WithEvents btnClearExt As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btnClearItem As System.Windows.Forms.Button
    Friend WithEvents txtAmendPO As System.Windows.Forms.TextBox
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents btnNewPO As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblPeriodNo As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblYourStatus As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblAvailToSpend As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' directly. It fires only while Enabled is True, at the Interval in milliseconds, and a
    ''' long-running handler delays the rest of the form's input.
    ''' </summary>
    Friend WithEvents tCheckUserStatus As System.Windows.Forms.Timer
    Friend WithEvents btnCopyPO As System.Windows.Forms.Button

End Class
