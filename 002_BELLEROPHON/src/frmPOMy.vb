' Declares the state of a Windows Forms form that is split across a partial class. It holds public
' references that other code can assign, a few private values that start as False, zero or Nothing
' until set, and a long run of WithEvents control fields. No logic lives here, and every other
' part of the same partial class shares these fields, so code that reads or writes them must agree
' on what they mean. Because the controls are declared WithEvents, handlers elsewhere can bind to
' them with Handles clauses.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Partial Public Class frmPOMy
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' These references are public and start as Nothing, so any caller may set or replace them, and
    ''' nothing in this declaration guarantees that they are assigned before use.
    ''' </summary>
    Public mymum As myPurchasingMenu
    Public MainForm As Form
    Public myDad As frmBellerophon

    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so fname and frmDoorCheck are visible only
    ''' inside this class, and fname starts as Nothing rather than an empty string.
    ''' </summary>
    Dim fname As String

    Dim frmDoorCheck As Form

    ''' <summary>
    ''' Boolean fields start as False, so bFormAdded and myPOListFocus read False until some member
    ''' sets them.
    ''' </summary>
    Private bFormAdded As Boolean

    Private myPOListFocus As Boolean

    ''' <summary>
    ''' WithEvents lets methods declared with Handles receive these controls' events, and assigning
    ''' a new control to one of these fields detaches those handlers from the old object and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents pPrintPoOpts As System.Windows.Forms.Panel
    ''' <summary>
    ''' Unlike the neighbouring controls, this splitter is Private, so code outside the class cannot
    ''' reach it.
    ''' </summary>
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lblListHead As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblUSEREMAIL As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblOrderDateTime As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtFindPO As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' directly without marshalling.
    ''' </summary>
    Friend WithEvents tDelete As System.Windows.Forms.Timer
    Friend WithEvents lblReqDelDate As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblPOOrdBy As System.Windows.Forms.Label

    ''' <summary>
    ''' A Decimal starts at zero, so until it is assigned, any comparison against this value sees a
    ''' limit of 0.
    ''' </summary>
    Private myUserCreditLimit As Decimal

    Friend WithEvents btnRePrint As System.Windows.Forms.Button

    Private bCreateErr As Boolean

    Friend WithEvents chkboxAlloc As System.Windows.Forms.CheckBox
    Friend WithEvents btnBatch As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents cmsPOs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowDoorDrawerCheckForToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pDoorCheck As System.Windows.Forms.Panel
    Friend WithEvents lvDoorCheck As System.Windows.Forms.ListView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPO As System.Windows.Forms.Label
    Friend WithEvents lblSO As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' This combo box comes from the DevExpress editor library rather than Windows Forms, so its
    ''' events and properties follow that library's API.
    ''' </summary>
    Friend WithEvents CBpoSearch As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label

    ''' <summary>
    ''' An Integer starts at 0, which is also a valid first index, so a 0 here cannot by itself tell
    ''' an unset value from the first item.
    ''' </summary>
    Private ItemOnIndex As Integer

    ''' <summary>
    ''' This is the container slot the designer pattern uses for non-visual components such as
    ''' timers and image lists, and it stays Nothing until it is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pPOList As System.Windows.Forms.Panel
    Friend WithEvents lviewPOList As System.Windows.Forms.ListView
    Friend WithEvents pPOSearch As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pPOMain As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAuthTime As System.Windows.Forms.Label
    Friend WithEvents lblAuthDate As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lblAuthBy As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblVAT As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalExVAT As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblOrderedBy As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents lblSuppName As System.Windows.Forms.Label
    Friend WithEvents lblPOMainHeading As System.Windows.Forms.Label
    Friend WithEvents pPOItems As System.Windows.Forms.Panel
    Friend WithEvents lviewItems As System.Windows.Forms.ListView
    Friend WithEvents lblPOItemHeading As System.Windows.Forms.Label
    Friend WithEvents lblAuthStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' An ImageList only holds images, and a list view shows them only once it is linked through
    ''' its SmallImageList or LargeImageList property.
    ''' </summary>
    Friend WithEvents ilistSmall As System.Windows.Forms.ImageList
    Friend WithEvents btnOrderPO As System.Windows.Forms.Button
    ''' <summary>
    ''' A CheckedListBox keeps checked state separately from selection, so code must read
    ''' CheckedItems or CheckedIndices, not SelectedItems, to learn which options are ticked.
    ''' </summary>
    Friend WithEvents lboxPrintOpts As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents iListBig As System.Windows.Forms.ImageList
    Friend WithEvents lblcreditlimit As System.Windows.Forms.Label
    Friend WithEvents lboxOrderOpts As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
