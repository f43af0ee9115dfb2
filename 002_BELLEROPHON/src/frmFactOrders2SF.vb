' Declares the controls, parent-form references and helper list view that the form class
' frmFactOrders2SF shares across its partial declarations. The WithEvents controls can be wired to
' event handlers through Handles clauses anywhere in the class. The public form fields must be set
' by calling code before anything uses them. The VB alias lets Visual Basic runtime functions be
' called as VB.Name.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Windows.Forms.ListView
Imports System.Math
Imports System.Security.Principal
Imports System.Drawing.Printing

Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    '  ## I ##  DECLARATIONS

    Public mymum As frmBellerophon
    ''' <summary>
    ''' MainForm is typed only as Form, so members of a derived form need a cast before use. Like
    ''' mymum and myDad, it stays Nothing until something assigns it.
    ''' </summary>
    Public MainForm As Form
    ''' <summary>
    ''' myDad has the same frmBellerophon type as mymum, but nothing here links the two, so each
    ''' must be assigned separately.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' This field is declared without WithEvents, so Handles clauses cannot bind to its events;
    ''' handlers would need AddHandler. It is Nothing until assigned.
    ''' </summary>
    Private myExplodedLV As ListView
    ''' <summary>
    ''' Assigning a new control to a WithEvents field moves its Handles-clause handlers to the new
    ''' control, so replacing one of these at run time carries its event wiring with it.
    ''' </summary>
    Friend WithEvents tcFactOrders As System.Windows.Forms.TabControl
    Friend WithEvents pFactOrders As System.Windows.Forms.Panel
    Friend WithEvents lviewFactOrders As System.Windows.Forms.ListView
    Friend WithEvents pList As System.Windows.Forms.Panel
    Friend WithEvents pOpts As System.Windows.Forms.Panel
    Friend WithEvents OrderNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Colour As System.Windows.Forms.ColumnHeader
    Friend WithEvents Units As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefreshList As System.Windows.Forms.Button
    Friend WithEvents tpOrderNo As System.Windows.Forms.TabPage
    Friend WithEvents pOrderNo As System.Windows.Forms.Panel
    Friend WithEvents txtShowroomNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtActDelDate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtActWkNo As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtOrdDate As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCustRef As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pItems As System.Windows.Forms.Panel
    Friend WithEvents lviewItems As System.Windows.Forms.ListView
    Friend WithEvents Qty As System.Windows.Forms.ColumnHeader
    Friend WithEvents Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents Handing As System.Windows.Forms.ColumnHeader
    Friend WithEvents StockID As System.Windows.Forms.ColumnHeader
    Friend WithEvents DecorCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents DecorHand As System.Windows.Forms.ColumnHeader
    Friend WithEvents iHandle As System.Windows.Forms.ColumnHeader
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents Range As System.Windows.Forms.ColumnHeader
    Friend WithEvents Carcass As System.Windows.Forms.ColumnHeader
    Friend WithEvents X As System.Windows.Forms.ColumnHeader
    Friend WithEvents Y As System.Windows.Forms.ColumnHeader
    Friend WithEvents Z As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtItemNotes As System.Windows.Forms.TextBox
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents cmsItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblOrderCount As System.Windows.Forms.Label
    Friend WithEvents cmsTabs As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllTabsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActDelDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnPrintOneBarCode As System.Windows.Forms.Button
    Friend WithEvents btnPrintBarCodes As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cboxOrdType As System.Windows.Forms.ComboBox
    Friend WithEvents lblFont As System.Windows.Forms.Label
    ''' <summary>
    ''' tRefresh is a WithEvents Timer, so its Tick events reach methods with a matching Handles
    ''' clause only while the timer is enabled.
    ''' </summary>
    Friend WithEvents tRefresh As System.Windows.Forms.Timer
    Friend WithEvents Tagged As System.Windows.Forms.ColumnHeader
    Friend WithEvents SYSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtOrdStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtOrdProgress As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblDef As System.Windows.Forms.Label
    Friend WithEvents lblBatch As System.Windows.Forms.Label
    ''' <summary>
    ''' cmsOrders, cmsItems and cmsTabs are separate menus. Each one appears only on a control whose
    ''' ContextMenuStrip property is set to it.
    ''' </summary>
    Friend WithEvents cmsOrders As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents printAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cancelmenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' txtCustTypeNotes is the only editor here from the DevExpress XtraEditors library rather than
    ''' System.Windows.Forms, so its properties and events follow the MemoEdit API.
    ''' </summary>
    Friend WithEvents txtCustTypeNotes As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents ViewBoms As System.Windows.Forms.ToolStripMenuItem
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The order of these field declarations has no effect on layout. Docking order is set by the
    ''' order in which the controls are added to their parent.
    ''' </summary>
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
End Class
