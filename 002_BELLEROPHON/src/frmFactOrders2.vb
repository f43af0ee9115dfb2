' Declares the parent-form links, a held signature value and the WithEvents controls of a Windows
' Forms form for viewing orders, with a date-range list, option and order-detail panels and a top
' header area.
Imports ADODB
Imports System.Drawing.Color
Imports BELLEROPHON.frmSelectSO
Imports BELLEROPHON.clsPSW

Partial Public Class frmFactOrders2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' This field and myDad have the same type and are separate public fields, so setting one
    ''' leaves the other unchanged; each stays Nothing until outside code assigns it.
    ''' </summary>
    Public mymum As frmBellerophon
    Public MainForm As Form
    Public myDad As frmBellerophon
    ''' <summary>
    ''' The field is private, so only code in this class can read or replace the stored signature.
    ''' </summary>
    Private _signature As frmSalesOrdsNew.SignatureData
    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these fields receive their events, and
    ''' assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents tcFactOrders As System.Windows.Forms.TabControl
    Friend WithEvents pFactOrders As System.Windows.Forms.Panel
    Friend WithEvents lviewFactOrders As System.Windows.Forms.ListView
    Friend WithEvents pList As System.Windows.Forms.Panel
    Friend WithEvents pOpts As System.Windows.Forms.Panel
    ''' <summary>
    ''' These column headers follow the field's own name, so a column's label and order come from
    ''' whatever code adds them, not from this declaration.
    ''' </summary>
    Friend WithEvents OrderNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Colour As System.Windows.Forms.ColumnHeader
    Friend WithEvents Units As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two pickers hold separate dates, and nothing here requires dtpFrom to come before dtpTo.
    ''' </summary>
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefreshList As System.Windows.Forms.Button
    Friend WithEvents tpOrderNo As System.Windows.Forms.TabPage
    Friend WithEvents pOrderNo As System.Windows.Forms.Panel
    Friend WithEvents txtOrderLevels As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomAccNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtShowroomAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtTakenBy As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtActDelDate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtActWkNo As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnViewSFOrd As System.Windows.Forms.Button
    Friend WithEvents lblOrderNo As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboxMainType As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnViewLinkOrder As System.Windows.Forms.Button
    Friend WithEvents txtOutlet As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ilBig As System.Windows.Forms.ImageList
    Friend WithEvents DrwHandle As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtDefDrwHandle As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chkShowComp As System.Windows.Forms.CheckBox
    Friend WithEvents txtTypedSig As System.Windows.Forms.TextBox
    Friend WithEvents ViewBoms As System.Windows.Forms.ToolStripMenuItem
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Holds non-visual components of the form and stays Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Splitter resizes the control docked next to it when dragged.
    ''' </summary>
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel

#End Region

End Class
