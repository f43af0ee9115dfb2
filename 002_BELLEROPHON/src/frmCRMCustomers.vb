' Declares fields for a Windows Forms window: private arrays of typed records, public links to
' other forms, and the standard and DevExpress controls that make up its layout. The file contains
' no methods, so everything here is state that the class's own members must fill, read and wire
' up. Because the class is Partial, all its declarations join into the single frmCRMCustomers
' type. The arrays and the form links start as Nothing, so code must assign them before reading
' them. The WithEvents controls let event handlers attach through Handles clauses.
Partial Public Class frmCRMCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim fields are Private to this form. Each array is Nothing until it is assigned,
    ''' so reading its Length or UBound before it is filled throws instead of giving zero.
    ''' </summary>
    Dim arrSTATUS() As STATUS
    ''' <summary>
    ''' Each array here is declared with empty parentheses and so has no size. It gets elements only
    ''' through ReDim or by assigning a whole array, and each one holds its own record type.
    ''' </summary>
    Dim arrCUSTTYPE() As CUSTTYPE
    Dim arrOUTLET() As OUTLET
    Dim arrSOURCEMASTER() As SOURCEMASTER
    Dim arrSOURCEDETAIL() As SOURCEDETAIL
    Dim arrCREDITCODE() As CREDITCODE
    Dim arrMANAGERCODE() As MANAGERCODE
    Dim arrCOUNTRYCODE() As COUNTRYCODE
    Dim arrORDTYPES() As ORDTYPES
    Dim arrPRODTYPES() As PRODTYPES
    Dim arrRANGES() As RANGES
    ''' <summary>
    ''' These Public fields can be set by any code that holds a reference to this form, and each one
    ''' stays Nothing until that happens. Check them for Nothing before use.
    ''' </summary>
    Public mymum As frmSalesOrders
    ''' <summary>
    ''' This field is separate from mymum and has a different type. The form can therefore be linked
    ''' to a frmSalesOrders, a frmPurchasing, both or neither, and each link must be checked on its
    ''' own.
    ''' </summary>
    Public mymum2 As frmPurchasing
    ''' <summary>
    ''' Typed as the base Form class, so only members of Form can be reached through it without a
    ''' cast.
    ''' </summary>
    Public MainForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Unlike MainForm, this field is typed as frmBellerophon, so members declared on that class
    ''' can be called through it without a cast.
    ''' </summary>
    Public myDad As frmBellerophon


    ''' <summary>
    ''' Friend lets any code in the same assembly read or replace these controls. Because they are
    ''' WithEvents, reassigning a field detaches Handles-bound handlers from the old object and
    ''' attaches them to the new one. Setting a field to Nothing stops those handlers from firing.
    ''' </summary>
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pCopyDiscs As System.Windows.Forms.Panel
    Friend WithEvents btnFindCust As System.Windows.Forms.Button
    Friend WithEvents txtCustSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnCopyDiscToAll As System.Windows.Forms.Button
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
    Friend WithEvents btnCustTasks As System.Windows.Forms.Button
    Friend WithEvents btnReassignRole As System.Windows.Forms.Button
    ''' <summary>
    ''' This GridControl is declared beside two GridView fields. A GridControl can own several
    ''' views, so the field names alone do not show which view the grid displays at any moment.
    ''' </summary>
    Friend WithEvents grdRoles As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pnlCntGrid As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlContTxtBox As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' Despite its name, this field is a MemoEdit, the multi-line DevExpress editor, rather than a
    ''' single-line TextEdit. Code that relies on line breaks in its text works because of that
    ''' type.
    ''' </summary>
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnAssTasks As System.Windows.Forms.Button
    Friend WithEvents btnCalender As System.Windows.Forms.Button
    Friend WithEvents cboxCustTypeDisc As System.Windows.Forms.ComboBox
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' The WithEvents and Friend rules noted above apply equally to the controls inside this
    ''' region.
    ''' </summary>
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label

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
    Friend WithEvents tcCustomers As System.Windows.Forms.TabControl
    Friend WithEvents tpCustDetails As System.Windows.Forms.TabPage
    Friend WithEvents tpCustDisc As System.Windows.Forms.TabPage
    Friend WithEvents cboxSourceMaster As System.Windows.Forms.ComboBox
    Friend WithEvents cboxSourceDetail As System.Windows.Forms.ComboBox
#End Region

    ''' <summary>
    ''' This field stays Nothing until assigned. Because it is typed as IContainer, anything stored
    ''' in it can be reached only through that interface, such as its Components collection and
    ''' Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
