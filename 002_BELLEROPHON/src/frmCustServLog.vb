' Declares the state and controls of a Windows Forms form. It holds three public form references,
' private job-number and completion-date values, and the WithEvents fields for its controls. The
' controls include panels, combo boxes, text boxes, date pickers, a list view with its column
' headers, two image lists, a context menu and a two-page tab control. No methods are declared, so
' these fields carry whatever state is shared between the form's handlers. The ADODB and SqlClient
' imports bring classic ADO and ADO.NET type names into scope without qualification.
Imports ADODB
Imports System.Data.SqlClient


Partial Public Class frmCustServLog
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public, so any code holding the form can assign it; until then it is Nothing, so anything
    ''' that dereferences it depends on that assignment happening first.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Typed as the base Form, so it accepts any form, but members specific to frmBellerophon are
    ''' only reachable through a cast.
    ''' </summary>
    Public MainForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Same type as myDad but a separate field, so the two can refer to the same instance or to
    ''' different ones.
    ''' </summary>
    Public myMum As frmBellerophon

    ''' <summary>
    ''' Date is a value type, so before assignment this holds Date.MinValue rather than Nothing; a
    ''' test for an unset value has to compare against Date.MinValue.
    ''' </summary>
    Private myOldEstCompDate As Date
    ''' <summary>
    ''' Starts as Nothing rather than an empty string; VB's = operator treats Nothing and "" as
    ''' equal, but calling a String method on it while it is Nothing throws.
    ''' </summary>
    Public myJobNo As String
    ''' <summary>
    ''' Defaults to 0 and is an Integer, unlike the String myJobNo, so comparing the two needs a
    ''' conversion.
    ''' </summary>
    Private myChangeJobNo As Integer

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents means any handler declared with Handles on one of these fields follows the field,
    ''' so assigning a different control moves those handlers to it.
    ''' </summary>
    Friend WithEvents pNew As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckedListBox tracks checked state separately from selection, so CheckedItems and
    ''' SelectedItems can differ.
    ''' </summary>
    Friend WithEvents lboxActions As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblDaysToComp As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboxComType As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboxReqType As System.Windows.Forms.ComboBox
    Friend WithEvents dtpEstCompDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnAddNotes As System.Windows.Forms.Button
    Friend WithEvents txtAddNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblLoggedBy As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboxGivenTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboxPriority As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblNewJobDetails As System.Windows.Forms.Label
    Friend WithEvents btnLUCustNo As System.Windows.Forms.Button
    Friend WithEvents txtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents btnLUCustName As System.Windows.Forms.Button
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtJobNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboxStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblLastDate As System.Windows.Forms.Label
    Friend WithEvents lblLastBy As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents pTasksSave As System.Windows.Forms.Panel
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents pLView As System.Windows.Forms.Panel
    ''' <summary>
    ''' Its columns appear in the order they are added to the Columns collection, not in the order
    ''' the ColumnHeader fields are declared.
    ''' </summary>
    Friend WithEvents lviewData As System.Windows.Forms.ListView
    Friend WithEvents pFilter As System.Windows.Forms.Panel
    Friend WithEvents lblRecCount As System.Windows.Forms.Label
    ''' <summary>
    ''' A Splitter resizes the control docked immediately before it in the docking order, so its
    ''' effect depends on its position among the docked controls.
    ''' </summary>
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents btnDefaultFilter As System.Windows.Forms.Button
    Friend WithEvents btnNotCompleted As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons in the same container uncheck each other automatically while AutoCheck is on,
    ''' so at most one of the two is checked at a time.
    ''' </summary>
    Friend WithEvents rbEstDate As System.Windows.Forms.RadioButton
    Friend WithEvents rbJobDate As System.Windows.Forms.RadioButton
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents dtpFilterFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents dtpFilterTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnOverdue As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboxfComType As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboxfReqType As System.Windows.Forms.ComboBox
    Friend WithEvents cboxfGivenTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboxfStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents btnClearFilters As System.Windows.Forms.Button
    Friend WithEvents txtfCustName As System.Windows.Forms.TextBox
    Friend WithEvents btnFLUCustName As System.Windows.Forms.Button
    Friend WithEvents btnFindJobNo As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtFindJobNo As System.Windows.Forms.TextBox
    Friend WithEvents btnStartNew As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' ColumnHeader7 is declared before ColumnHeader6, but that order has no effect on where the
    ''' columns appear.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Each ImageList keeps its own image size and images.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageListSmall As System.Windows.Forms.ImageList
    Friend WithEvents pJobNavigate As System.Windows.Forms.Panel
    Friend WithEvents lblScrollJobs As System.Windows.Forms.Label
    Friend WithEvents btnNextJob As System.Windows.Forms.Button
    Friend WithEvents btnPreviousJob As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnReOpenJob As System.Windows.Forms.Button
    ''' <summary>
    ''' The menu only appears when it is set as a control's ContextMenuStrip or shown explicitly.
    ''' </summary>
    Friend WithEvents cmsJobs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyListInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnApprove As System.Windows.Forms.Button
    Friend WithEvents btnDecline As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboxfCustType As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    ''' <summary>
    ''' A TabControl shows one page at a time; controls on the hidden page stay alive and keep their
    ''' values.
    ''' </summary>
    Friend WithEvents tcCustServLog As System.Windows.Forms.TabControl
    Friend WithEvents tpJobDetails As System.Windows.Forms.TabPage
    Friend WithEvents tpNewAmend As System.Windows.Forms.TabPage
    Friend WithEvents pMain As System.Windows.Forms.Panel

#End Region

End Class
