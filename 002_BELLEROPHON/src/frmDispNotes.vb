' Declares the fields of a Windows Forms form: references to two frmBellerophon instances and a
' general Form, five Date values, two TreeView references, and the form's controls. The controls
' are seven day panels, a tree view, labels, text boxes, navigation and print buttons, a context
' menu with its items, and a copies counter. Every control is declared WithEvents, so any handler
' bound with a Handles clause follows whichever instance is assigned to the field.
Imports DevExpress.XtraNavBar
Imports System.Windows.Forms
Imports System.Windows.Forms.TreeNode

Partial Public Class frmDispNotes
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public, so code outside the form can set it; it stays Nothing until then, and so does mymum,
    ''' which has the same type.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Typed as the base Form, so any form can be stored here, but only base Form members are
    ''' reachable without a cast.
    ''' </summary>
    Public MainForm As Form
    ''' <summary>
    ''' Date is a value type, so these Date fields hold Date.MinValue rather than Nothing until they
    ''' are assigned.
    ''' </summary>
    Private myStartDate As Date
    Private myDefDate As Date
    ''' <summary>
    ''' These two TreeView fields are plain references without WithEvents, so no Handles clause can
    ''' bind to their events.
    ''' </summary>
    Private myCurTreeView As TreeView
    Private myTodayTreeView As TreeView
    Private mySelDate As Date
    Friend WithEvents pSched As System.Windows.Forms.Panel
    Friend WithEvents pLeft As System.Windows.Forms.Panel
    Friend WithEvents pSun As System.Windows.Forms.Panel
    Friend WithEvents pSat As System.Windows.Forms.Panel
    Friend WithEvents pFri As System.Windows.Forms.Panel
    Friend WithEvents pThu As System.Windows.Forms.Panel
    Friend WithEvents pWed As System.Windows.Forms.Panel
    Friend WithEvents pTue As System.Windows.Forms.Panel
    Friend WithEvents pMon As System.Windows.Forms.Panel
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSelRoute As System.Windows.Forms.TextBox
    Friend WithEvents txtSelDay As System.Windows.Forms.TextBox
    Friend WithEvents pMonTop As System.Windows.Forms.Panel
    Friend WithEvents btnPrintDelSched As System.Windows.Forms.Button
    Friend WithEvents btnPrintDelNotes As System.Windows.Forms.Button
    Friend WithEvents tvMon As System.Windows.Forms.TreeView
    Friend WithEvents lblMon As System.Windows.Forms.Label
    Friend WithEvents lblMonDate As System.Windows.Forms.Label
    Friend WithEvents pTueTop As System.Windows.Forms.Panel
    Friend WithEvents lblTueDate As System.Windows.Forms.Label
    Friend WithEvents lblTue As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblSunDate As System.Windows.Forms.Label
    Friend WithEvents lblSun As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblSatDate As System.Windows.Forms.Label
    Friend WithEvents lblSat As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblFriDate As System.Windows.Forms.Label
    Friend WithEvents lblFri As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblThuDate As System.Windows.Forms.Label
    Friend WithEvents lblThu As System.Windows.Forms.Label
    Friend WithEvents pWedTop As System.Windows.Forms.Panel
    ''' <summary>
    ''' ToolStripMenuItem1 below is a separator, not a clickable item, despite its name.
    ''' </summary>
    Friend WithEvents TickAllOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnTickToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshSelectedDayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The ContextMenuStrip is declared apart from its items, so they appear in the menu only after
    ''' they are added to its Items collection.
    ''' </summary>
    Friend WithEvents cmsOrder As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RefreshItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowDeliveryAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDespatchItems As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal held between Minimum and Maximum, which default to 0 and
    ''' 100.
    ''' </summary>
    Friend WithEvents nCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnViewColKey As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public mymum As frmBellerophon
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Splitter resizes the docked control beside it and needs docking to work.
    ''' </summary>
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
End Class
