' Declares the controls and working state of a Windows Forms form: text boxes, combo boxes, check
' boxes, date pickers, list views with their column headers, panels, splitters, a tab control with
' two pages, an image list and a progress bar. Controls are held in Friend WithEvents fields, so
' code in the same assembly can reach them and handler methods can bind to their events with
' Handles clauses. Public fields hold references to other forms, and these are Nothing until some
' code assigns them. Private arrays, a record counter, a mode flag, Boolean change flags and a
' saved account-number string make up the rest of the state. None of these fields has an
' initializer, so each starts at its type's default value.
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a different control instance to one
    ''' of them moves any Handles-bound handlers from the old control to the new one, so a control
    ''' replaced at run time keeps its event wiring, while setting the field to Nothing removes that
    ''' wiring.
    ''' </summary>
    Friend WithEvents txtDisc As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' mymum, mymum2 and myDad are typed to specific form classes and MainForm to the base Form
    ''' class; all four are Public, start as Nothing and can be set by any caller, so code that
    ''' reads them has to allow for a reference that was never assigned.
    ''' </summary>
    Public mymum As frmSalesOrders
    Public mymum2 As frmPurchasing
    ''' <summary>
    ''' Because MainForm is typed as Form, only members of the base Form class are reachable through
    ''' it; reaching a member of a specific form class needs DirectCast or TryCast, and TryCast
    ''' yields Nothing when the object is some other form type.
    ''' </summary>
    Public MainForm As Form
    Public myDad As frmBellerophon
    ''' <summary>
    ''' A DateTimePicker throws ArgumentOutOfRangeException when its Value is set outside MinDate to
    ''' MaxDate, and it never compares itself with another picker, so any ordering between the start
    ''' and end pickers must be checked by the code that reads both.
    ''' </summary>
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents pDisc As System.Windows.Forms.Panel
    Friend WithEvents chkboxTimeLimit As System.Windows.Forms.CheckBox
    Friend WithEvents pDiscDates As System.Windows.Forms.Panel
    Friend WithEvents chkboxProdType As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxOrderType As System.Windows.Forms.CheckBox
    Friend WithEvents pOrdTypes As System.Windows.Forms.Panel
    Friend WithEvents pProdTypes As System.Windows.Forms.Panel
    Friend WithEvents cboxProdType As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblProdTypeDesc As System.Windows.Forms.Label
    Friend WithEvents btnAddDisc As System.Windows.Forms.Button
    Friend WithEvents btnRemoveDisc As System.Windows.Forms.Button
    Friend WithEvents btnUpdateDisc As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lviewDiscounts As System.Windows.Forms.ListView
    ''' <summary>
    ''' The position a column takes in a ListView comes from its order in the Columns collection,
    ''' not from the field name, so the subitem at index n shows under the nth header, and adding or
    ''' reordering headers changes which subitem lines up under which of these names.
    ''' </summary>
    Friend WithEvents Disc As System.Windows.Forms.ColumnHeader
    Friend WithEvents TimeLimitDisc As System.Windows.Forms.ColumnHeader
    Friend WithEvents StartDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents EndDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents OrderTypeDisc As System.Windows.Forms.ColumnHeader
    Friend WithEvents OrderType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProdTypeDisc As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProdType As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSaveDisc As System.Windows.Forms.Button
    Friend WithEvents UserIdAdd As System.Windows.Forms.ColumnHeader
    Friend WithEvents UserIDLM As System.Windows.Forms.ColumnHeader
    Friend WithEvents AddDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents LMDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProdTypeID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cboxOrdType As System.Windows.Forms.ComboBox
    Friend WithEvents OrdTypeID As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtDiscModDate As System.Windows.Forms.TextBox
    Friend WithEvents txtDiscModBy As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtDiscAddedDate As System.Windows.Forms.TextBox
    Friend WithEvents txtDiscAddedBy As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lviewMoreAddresses As System.Windows.Forms.ListView
    Friend WithEvents AddType As System.Windows.Forms.ColumnHeader
    Friend WithEvents pMoreCusts As System.Windows.Forms.Panel
    Friend WithEvents lblADDSYSID As System.Windows.Forms.Label
    Friend WithEvents btnAddAddress As System.Windows.Forms.Button
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chkboxRange As System.Windows.Forms.CheckBox
    Friend WithEvents pRange As System.Windows.Forms.Panel
    Friend WithEvents cboxRange As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Range As System.Windows.Forms.ColumnHeader
    Friend WithEvents RangeID As System.Windows.Forms.ColumnHeader
    Friend WithEvents RangeName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCopyDiscToCust As System.Windows.Forms.Button
    Friend WithEvents lviewCustResults As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pCopyDiscs As System.Windows.Forms.Panel
    Friend WithEvents btnFindCust As System.Windows.Forms.Button
    Friend WithEvents txtCustSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnCopyDiscToAll As System.Windows.Forms.Button
    ''' <summary>
    ''' A ProgressBar rejects a Value outside Minimum to Maximum with ArgumentOutOfRangeException;
    ''' with the defaults of 0 and 100, setting Value to the running item count while stepping
    ''' through 250 items fails at item 101 unless Maximum is set to 250 first.
    ''' </summary>
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents pControls As System.Windows.Forms.Panel
    Friend WithEvents cboxCredCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cboxManagerCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cboxCountryCode As System.Windows.Forms.ComboBox
    Friend WithEvents pAddTypes As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Splitter resizes the control docked to the same edge just before it in the docking order,
    ''' so changing the z-order or Dock setting of these splitters or the panels beside them changes
    ''' which panel gets resized.
    ''' </summary>
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnFindPCode As System.Windows.Forms.Button
    Friend WithEvents lblCustCount As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents pDiscounts As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents chkboxExclude As System.Windows.Forms.CheckBox
    Friend WithEvents lviewProdTypes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pExclusions As System.Windows.Forms.Panel
    Friend WithEvents lviewExclusions As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRemoveExclusions As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents chkboxReplace As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcludeMail As System.Windows.Forms.CheckBox
    Friend WithEvents cbForce As System.Windows.Forms.CheckBox
    Friend WithEvents cboxCustTypeDisc As System.Windows.Forms.ComboBox

    ' Status Types
    Private arrSTATUS() As STATUS
    ''' <summary>
    ''' arrSTATUS and the arrays below are declared without bounds, so each stays Nothing until code
    ''' assigns or ReDims it; reading Length or an element before then raises
    ''' NullReferenceException, and a ReDim without Preserve discards whatever the array held.
    ''' </summary>
    Private arrCUSTTYPE() As CUSTTYPE
    Private arrOUTLET() As OUTLET
    Private arrSOURCEMASTER() As SOURCEMASTER
    Private arrSOURCEDETAIL() As SOURCEDETAIL
    Private arrCREDITCODE() As CREDITCODE
    Private arrMANAGERCODE() As MANAGERCODE
    Private arrCOUNTRYCODE() As COUNTRYCODE
    Private arrORDTYPES() As ORDTYPES
    Private arrPRODTYPES() As PRODTYPES
    Private arrRANGES() As RANGES

    ''' <summary>
    ''' components starts as Nothing; an IContainer disposes every component added to it when the
    ''' container itself is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents btnNext As System.Windows.Forms.Button
    ''' <summary>
    ''' Controls refer to images in an ImageList by index or key, and inserting or removing an image
    ''' shifts the indexes of those after it, so index-based references would then show different
    ''' pictures.
    ''' </summary>
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAccNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSYSID As System.Windows.Forms.Label
    Friend WithEvents lblCUSTNO As System.Windows.Forms.Label
    Friend WithEvents pCustView As System.Windows.Forms.Panel
    Friend WithEvents lviewCustNames As System.Windows.Forms.ListView
    Friend WithEvents lblRecCount As System.Windows.Forms.Label
    Friend WithEvents pRight As System.Windows.Forms.Panel
    Friend WithEvents pOpts As System.Windows.Forms.Panel
    ''' <summary>
    ''' Although it carries the same prefix as the combo boxes, cboxFuzzy is a CheckBox, so its
    ''' state is read through Checked rather than a selected item.
    ''' </summary>
    Friend WithEvents cboxFuzzy As System.Windows.Forms.CheckBox
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboxFindBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents cboxStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblAddedBy As System.Windows.Forms.Label
    Friend WithEvents lblUpdateBy As System.Windows.Forms.Label
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblTime1 As System.Windows.Forms.Label
    Friend WithEvents lblTime2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboxCustType As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboxOutlet As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTelno As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxno As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtWeb As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtContactF As System.Windows.Forms.TextBox
    Friend WithEvents txtContactS As System.Windows.Forms.TextBox
    Friend WithEvents cboxInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents cboxDelivery As System.Windows.Forms.ComboBox
    Friend WithEvents cboxHeadOffice As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboxTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents pCustomers As System.Windows.Forms.Panel
    ''' <summary>
    ''' A TabControl shows only its selected page, but controls on the hidden page still exist and
    ''' keep their values, so code can read or fill fields on either page whichever tab is showing.
    ''' </summary>
    Friend WithEvents tcCustomers As System.Windows.Forms.TabControl
    Friend WithEvents tpCustDetails As System.Windows.Forms.TabPage
    Friend WithEvents tpCustDisc As System.Windows.Forms.TabPage
    Friend WithEvents cboxSourceMaster As System.Windows.Forms.ComboBox
    Friend WithEvents cboxSourceDetail As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' myCurrentRecNo starts at 0 and myNewMode at False; as instance fields they keep their values
    ''' between event handlers for the life of the form until code changes them.
    ''' </summary>
    Private myCurrentRecNo As Integer
    Private myNewMode As Boolean

    ''' <summary>
    ''' These flags start False, and because they are Private, only code inside frmCustomers can
    ''' change them.
    ''' </summary>
    Private myStatusUpdated As Boolean
    Private myCustomerTypeUpdated As Boolean
    Private myRetailOutletUpdated As Boolean
    Private myCreditCodeUpdated As Boolean
    Private myManagerCodeUpdated As Boolean
    Private myCountryCodeUpdated As Boolean
    Private mySourceMasterUpdated As Boolean
    Private mySourceDetailUpdated As Boolean

    ''' <summary>
    ''' myOldAccountNo starts as Nothing rather than holding a string, so calling an instance method
    ''' such as Trim on it before it is assigned raises NullReferenceException.
    ''' </summary>
    Private myOldAccountNo As String
    ''' <summary>
    ''' bOrdTypeChange, bProdTypeChange and bRangeTypeChange start False and, being Private, can be
    ''' changed only within frmCustomers.
    ''' </summary>
    Private bOrdTypeChange As Boolean
    Private bProdTypeChange As Boolean
    Private bRangeTypeChange As Boolean

End Class
