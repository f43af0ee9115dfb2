Imports System
Imports ADODB
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports BELLEROPHON.ApplicationGlobals
Imports System.Windows.Forms
Imports BELLEROPHON.ERRORLOG
Imports BELLEROPHON.DatabaseLayer.DBAccess.mdbConnection
Imports System.Web.Mail
Imports BELLEROPHON.SalesOrderPrice
Imports BELLEROPHON.Search_Window
Imports BELLEROPHON.CustOrder
Imports BELLEROPHON.CustomerLayer
Imports BELLEROPHON.Appointments
Imports BELLEROPHON.CoGeneratorLayer
Imports BELLEROPHON.CostingLayer
Imports BELLEROPHON.ProductLayer
Imports BELLEROPHON.NewOrderVendor
Imports BELLEROPHON.InvoiceLayer
Imports BELLEROPHON.Invoices
Imports BELLEROPHON.OrderLayer
Imports DevExpress.XtraScheduler


Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Every field here is declared WithEvents, so any handler in this partial class that binds to
    ''' a control through a Handles clause refers to it by this exact field name. Renaming or
    ''' removing a field breaks those Handles clauses at compile time. Friend scope leaves each
    ''' control reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents btRangeCopy As System.Windows.Forms.Button
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents tbCopyOrder As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents tbCopyCarc As System.Windows.Forms.TextBox
    Friend WithEvents tbCopyRange As System.Windows.Forms.TextBox
    Friend WithEvents btFindOrder As System.Windows.Forms.Button
    Friend WithEvents CopyOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pCopy As System.Windows.Forms.Panel
    Friend WithEvents pErrors As System.Windows.Forms.Panel
    Friend WithEvents rtErrors As System.Windows.Forms.RichTextBox
    Friend WithEvents btHide As System.Windows.Forms.Button
    Friend WithEvents btGetWorktop As System.Windows.Forms.Button
    Friend WithEvents txtDefWorktop As System.Windows.Forms.TextBox
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents chkboxToFollow As System.Windows.Forms.CheckBox
    Friend WithEvents btnUpdateNotes As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader62 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader63 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btLead As System.Windows.Forms.Button
    Friend WithEvents btnCancelCopy As System.Windows.Forms.Button
    Friend WithEvents tbWtopCopy As System.Windows.Forms.TextBox
    Friend WithEvents btWtopCopy As System.Windows.Forms.Button
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents tbDefDrawerCopy As System.Windows.Forms.TextBox
    Friend WithEvents btDefDrawerCopy As System.Windows.Forms.Button
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents tbDefDoorCopy As System.Windows.Forms.TextBox
    Friend WithEvents btDefDoorCopy As System.Windows.Forms.Button
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents tbCopyDraw As System.Windows.Forms.TextBox
    Friend WithEvents tbCopyDoor As System.Windows.Forms.TextBox
    Friend WithEvents tbCopyWtop As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite its name, this field is typed as a ToolStripSeparator, not a ToolStripMenuItem. Code
    ''' that uses it as a menu item, such as handling a click or setting a check state, will not
    ''' compile against this type.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintFactoryOrderForToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkboxIStore As System.Windows.Forms.CheckBox
    Friend WithEvents pStore As System.Windows.Forms.Panel
    Friend WithEvents btnCancelDefDate As System.Windows.Forms.Button
    Friend WithEvents btnDefDate As System.Windows.Forms.Button
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents dtpDefDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ViewOrdersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsPricing As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyListInformationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pCollDate As System.Windows.Forms.Panel
    Friend WithEvents btnCancelCollDate As System.Windows.Forms.Button
    Friend WithEvents btnUseCollDate As System.Windows.Forms.Button
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents dtpCollDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnChgCollDate As System.Windows.Forms.Button
    Friend WithEvents chkboxEmailEndUser As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader64 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader65 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader66 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnFindText As System.Windows.Forms.Button
#End Region
End Class
