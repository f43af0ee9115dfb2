' Declares the state of a Windows Forms form: the controls it shows, plus a few plain fields for
' form references, flags, a month, a date and group strings. Every control field is WithEvents, so
' any method in this class with a Handles clause naming one is wired to that control's event when
' the field is assigned, and unwired when it is reassigned or set to Nothing. The Imports bring
' DevExpress, Crystal Reports, SQL Server and OLE DB namespaces into scope for the whole file,
' though these declarations use only System.Windows.Forms and DevExpress.XtraEditors types.
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Native
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging

Partial Public Class frmManuCutList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mymum and myDad are both typed frmBellerophon, while MainForm is a plain Form. All three are
    ''' Public and nothing here assigns them, so each stays Nothing until a caller sets it, and
    ''' reaching through one before then raises a NullReferenceException.
    ''' </summary>
    Public mymum As frmBellerophon
    Public MainForm As Form
    Public myDad As frmBellerophon
    ''' <summary>
    ''' bGroups starts False, as Boolean fields do, and because it is Public it can be set from
    ''' outside the form.
    ''' </summary>
    Public bGroups As Boolean
    ''' <summary>
    ''' Dim at class level declares Private fields, so myMonth and MyDate are visible only inside
    ''' this class. myMonth starts at 0 and MyDate at Date.MinValue until something assigns them.
    ''' </summary>
    Dim myMonth As Short
    Dim MyDate As Date

    Friend WithEvents pMain As System.Windows.Forms.Panel
    ''' <summary>
    ''' In VB a single As clause covers every name in the list, so globGroupdispType, GlobGroupName
    ''' and GlobGroupNumber are all String, not just the last. Each starts as Nothing, and
    ''' GlobGroupNumber, being a String, needs converting before any arithmetic.
    ''' </summary>
    Dim globGroupdispType, GlobGroupName, GlobGroupNumber As String
    Friend WithEvents ilSmall As System.Windows.Forms.ImageList
    Friend WithEvents cbKBB2 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' lvCutList and the seven ColumnHeader fields after it are separate objects, and declaring
    ''' them here does not attach them to the list. The column order a user sees comes from the
    ''' order they are added to its Columns collection.
    ''' </summary>
    Friend WithEvents lvCutList As System.Windows.Forms.ListView
    Friend WithEvents Colour As System.Windows.Forms.ColumnHeader
    Friend WithEvents Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents ORDERNO As System.Windows.Forms.ColumnHeader
    Friend WithEvents QTY As System.Windows.Forms.ColumnHeader
    Friend WithEvents X As System.Windows.Forms.ColumnHeader
    Friend WithEvents Y As System.Windows.Forms.ColumnHeader
    Friend WithEvents Z As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvMatlist As System.Windows.Forms.ListView
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btExplodeOrders As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbMatSys As System.Windows.Forms.ComboBox
    Friend WithEvents cbKBB As System.Windows.Forms.ComboBox
    Friend WithEvents cbMatType As System.Windows.Forms.ComboBox
    Friend WithEvents btWCFWD As System.Windows.Forms.Button
    Friend WithEvents btWCBack As System.Windows.Forms.Button
    Friend WithEvents btOptimiser As System.Windows.Forms.Button
    Friend WithEvents btRefresh As System.Windows.Forms.Button
    Friend WithEvents tbSendToSaw As System.Windows.Forms.Button
    Friend WithEvents tbTotalListSize As System.Windows.Forms.TextBox
    Friend WithEvents tbMonm6 As System.Windows.Forms.TextBox
    Friend WithEvents tbMonm4 As System.Windows.Forms.TextBox
    Friend WithEvents tbMonm5 As System.Windows.Forms.TextBox
    Friend WithEvents tbMonm3 As System.Windows.Forms.TextBox
    Friend WithEvents cbI6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbI5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbI4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbI3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbI2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbI1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbWeeks As System.Windows.Forms.ComboBox
    Friend WithEvents cbSaw As System.Windows.Forms.ComboBox
    Friend WithEvents cbDay As System.Windows.Forms.ComboBox
    Friend WithEvents tbMon6Perc As System.Windows.Forms.TextBox
    Friend WithEvents tbMon5Perc As System.Windows.Forms.TextBox
    Friend WithEvents tbMon4Perc As System.Windows.Forms.TextBox
    Friend WithEvents tbMon3Perc As System.Windows.Forms.TextBox
    Friend WithEvents tbMon2Perc As System.Windows.Forms.TextBox
    Friend WithEvents tbMon1Perc As System.Windows.Forms.TextBox
    Friend WithEvents tbCV6 As System.Windows.Forms.TextBox
    Friend WithEvents tbGT6 As System.Windows.Forms.TextBox
    Friend WithEvents tbCV4 As System.Windows.Forms.TextBox
    Friend WithEvents tbGT4 As System.Windows.Forms.TextBox
    Friend WithEvents tbCV5 As System.Windows.Forms.TextBox
    Friend WithEvents tbGT5 As System.Windows.Forms.TextBox
    Friend WithEvents tbCV3 As System.Windows.Forms.TextBox
    Friend WithEvents tbGT3 As System.Windows.Forms.TextBox
    Friend WithEvents tbCV2 As System.Windows.Forms.TextBox
    Friend WithEvents tbGT2 As System.Windows.Forms.TextBox
    Friend WithEvents tbCV1 As System.Windows.Forms.TextBox
    Friend WithEvents tbGT1 As System.Windows.Forms.TextBox
    Friend WithEvents tbPlanTot As System.Windows.Forms.TextBox
    Friend WithEvents tbWeek As System.Windows.Forms.TextBox
    Friend WithEvents tbMon6 As System.Windows.Forms.TextBox
    Friend WithEvents tbMon3 As System.Windows.Forms.TextBox
    Friend WithEvents tbMon5 As System.Windows.Forms.TextBox
    Friend WithEvents tbMon2 As System.Windows.Forms.TextBox
    Friend WithEvents tbMonm2 As System.Windows.Forms.TextBox
    Friend WithEvents tbMonm1 As System.Windows.Forms.TextBox
    Friend WithEvents tbMon4 As System.Windows.Forms.TextBox
    Friend WithEvents tbMon1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Numbered ColumnHeader fields carry no link to a particular ListView. Which list each one
    ''' belongs to is decided by the Columns collection that receives it.
    ''' </summary>
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' ContextMenuStrip1, its three item fields and CountUnitsToolStripMenuItem are WithEvents, so
    ''' each item's Click can be bound through a Handles clause in this class.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeselectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvertSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvMissing As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btSendMissing As System.Windows.Forms.Button
    Friend WithEvents cbSAWSend As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread. A handler can therefore touch
    ''' these controls directly, but a long-running handler freezes the form until it returns.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cbHold As System.Windows.Forms.CheckBox
    Friend WithEvents lvTemp As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' dgvStockList and lvOrders are both DataGridView. Despite its lv prefix, lvOrders has no
    ''' Items collection and is read through Rows and cells like any grid.
    ''' </summary>
    Friend WithEvents dgvStockList As System.Windows.Forms.DataGridView
    Friend WithEvents lvOrders As DataGridView
    Friend WithEvents btBin As System.Windows.Forms.Button
    Friend WithEvents cbBatchAll As System.Windows.Forms.CheckBox
    Friend WithEvents CountUnitsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label23 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Label24 As Label
    Friend WithEvents tbremove As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents btRemove As Button
    Friend WithEvents Label25 As Label
    Friend WithEvents SplitContainer1 As SplitContainer
    ''' <summary>
    ''' lvBatchOrders is a ListView, unlike lvOrders, so its contents are reached through Items and
    ''' SubItems.
    ''' </summary>
    Friend WithEvents lvBatchOrders As ListView
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents btnDelMissing As Button
    ''' <summary>
    ''' These DevExpress XtraEditors fields keep their item lists under different members from the
    ''' standard ComboBox fields such as cbSaw; a ComboBoxEdit, for example, holds them in
    ''' Properties.Items. Code that fills or reads them cannot treat the two kinds interchangeably.
    ''' </summary>
    Friend WithEvents HiddenPlanForSawList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents planForSawDropDown As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents hiddenSawToSendList As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents SawToSendDropDown As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Hiddentypelist As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents GroupCombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents HiddenGroupDefault As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents HiddenGroupIDlist As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents lblDefWeeks As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents colRange As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' loadin is a Private Boolean that starts False until assigned.
    ''' </summary>
    Dim loadin As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' pTop, Label1 and Splitter4 follow the components field but are declared the same way as the
    ''' other controls. A Splitter resizes the control docked just before it in docking order, so
    ''' reordering the docked controls changes what it drags.
    ''' </summary>
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter

End Class
