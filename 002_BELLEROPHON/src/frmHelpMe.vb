' Declares the fields of a help-request form as a partial class, so its layout and event code can
' sit in other parts of the same class and still reach these fields. Public fields let other code
' hand in two frmBellerophon references, a main form and a department ID from outside. Private
' fields hold a loaded flag, an SQL string, department text and a loop counter that any method of
' the class can share. The controls mix standard Windows Forms types with DevExpress editors, and
' several of them are tab pages. The imports bring the OleDb, SQL Server client, Crystal Reports
' and IDAutomation barcode namespaces into scope, so members of this class can use those types
' without qualifying them.
Imports System.Data.OleDb
Imports System.Math
Imports IDAutomation.Windows.Forms.LinearBarCode
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient


Partial Public Class frmHelpMe
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both fields are public so other code can assign them. They stay Nothing until set, so
    ''' nothing should use them before then.
    ''' </summary>
    Public myDad As frmBellerophon
    Public mymum As frmBellerophon
    'Structure to hold the System Type results
    Dim arrSYSTEMTYPE() As SYSTEMTYPE
    'Structure to hold the Affected System Type results
    Dim arrAFFECTEDSYSTEM() As AFFECTEDSYSTEM


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Declared without New, so it stays Nothing until something assigns a container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this field's object. Assigning a new object to the
    ''' field detaches those handlers from the old object and attaches them to the new one. Setting
    ''' the field to Nothing leaves the handlers with no object to listen to.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cboxSystemType As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboxAffectedSystem As System.Windows.Forms.ComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPass1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler may update controls
    ''' directly, but slow work inside Tick freezes the whole form while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnSaveReq As System.Windows.Forms.Button
    ''' <summary>
    ''' TabControl raises its selection events whenever the user moves to another tab. Code that
    ''' runs on those events sees only the tab pages actually added to it.
    ''' </summary>
    Friend WithEvents tcHelp As System.Windows.Forms.TabControl
    Friend WithEvents tpIT As System.Windows.Forms.TabPage
    Friend WithEvents tpCustServ As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveCustServ As System.Windows.Forms.Button
    Friend WithEvents txtcNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblcTime As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblcDate As System.Windows.Forms.Label
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnLUCustName As System.Windows.Forms.Button
    Friend WithEvents txtCustName As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnLUCustNo As System.Windows.Forms.Button
    Friend WithEvents txtCustNo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnLUOrdNo As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboxReqType As System.Windows.Forms.ComboBox
    Friend WithEvents cboxReqTypeID As System.Windows.Forms.ComboBox
    Friend WithEvents lblDaysToComp As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value outside MinDate to MaxDate throws ArgumentOutOfRangeException, so any computed
    ''' completion date has to be checked against those limits before it is assigned.
    ''' </summary>
    Friend WithEvents dtpEstCompDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbShowHelp As System.Windows.Forms.CheckBox
    Friend WithEvents tpResetUsers As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A ListView holds its rows as ListViewItem objects. Each row's first column is the item text
    ''' and every later column is a subitem, matched to the column headers by position.
    ''' </summary>
    Friend WithEvents lvUsers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    ''' <summary>
    ''' A ContextMenuStrip only appears for a control whose ContextMenuStrip property points to it.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TickAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is also Nothing until a caller assigns it.
    ''' </summary>
    Public MainForm As System.Windows.Forms.Form
    Friend WithEvents tpITNew As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblITTime As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblITDate As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' FlowLayoutPanel lays out its children in the order they are added and wraps them when they
    ''' reach the panel edge. Changing the order of Controls.Add calls changes their on-screen
    ''' order.
    ''' </summary>
    Friend WithEvents flowTypes As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents bttnSendRequest As System.Windows.Forms.Button
    ''' <summary>
    ''' A Long field starts at 0, so a department ID of 0 cannot be told apart from one that was
    ''' never assigned.
    ''' </summary>
    Public myDeptID As Long
    ''' <summary>
    ''' This starts False like any Boolean field.
    ''' </summary>
    Private blnLoaded As Boolean
    ''' <summary>
    ''' A String field starts as Nothing. VB's &amp; operator treats Nothing as an empty string when
    ''' concatenating, but calling an instance method on it throws NullReferenceException.
    ''' </summary>
    Private mySQLString As String
    Private myDeptText As String
    ''' <summary>
    ''' As a field rather than a local variable, this counter keeps its value between method calls.
    ''' Any loop that uses it has to reset it first.
    ''' </summary>
    Private iAloop As Integer
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' DevExpress ComboBoxEdit holds its choices in Properties.Items. It reports the current choice
    ''' through SelectedIndex, which is -1 when nothing is chosen.
    ''' </summary>
    Friend WithEvents ComDept As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents pnlCustomer As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' LookUpEdit takes its list from a data source and keeps the chosen key in EditValue.
    ''' EditValue is Nothing or DBNull when no row is selected, so reads need to allow for both.
    ''' </summary>
    Friend WithEvents lookupNo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lookupName As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' RadioGroup reports its choice through SelectedIndex and EditValue. SelectedIndex is -1 until
    ''' one of its items is chosen.
    ''' </summary>
    Friend WithEvents radiogroupRequest As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents tpHelpReq As System.Windows.Forms.TabPage
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Splitter resizes the docked control just before it in docking order. It does nothing
    ''' useful unless it and that control share the same dock edge.
    ''' </summary>
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel

#End Region

End Class
