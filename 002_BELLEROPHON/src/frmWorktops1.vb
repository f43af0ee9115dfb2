' Partial definition of a Windows Forms screen for worktop planning that declares its controls,
' holds details of one order line, and sets up a GDI copy for printing. The Friend WithEvents
' fields are list views for offcuts, data and batch status, a batch grid, text boxes, buttons,
' check boxes and a date picker, and the constructor builds them through InitializeComponent. The
' private fields hold item, order, customer and delivery details as plain values for the form's
' other members to read and write. BitBlt, SRCCOPY and m_PrintBitmap together let screen pixels be
' copied into a bitmap that can later be printed.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports IDAutomation.Windows.Forms.LinearBarCode
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWorktops1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-clause
    ''' handlers onto that new instance, so they should be set only during form setup.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvOffCuts As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbSYSCODE As System.Windows.Forms.TextBox
    Friend WithEvents tbSYSCOL As System.Windows.Forms.TextBox
    Friend WithEvents tbColor As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbWorktop As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btRemove As System.Windows.Forms.Button
    Friend WithEvents btAdd As System.Windows.Forms.Button
    Friend WithEvents btColSearch As System.Windows.Forms.Button
    Friend WithEvents btSearch As System.Windows.Forms.Button
    Friend WithEvents tbAddLength As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PrintSelectedLabelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dtpReqDelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lvDataOff As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lFontSmall As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgvBatch As System.Windows.Forms.DataGridView
    Friend WithEvents cbService As System.Windows.Forms.CheckBox
    Friend WithEvents cbOverRide As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtSOBatch As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnShowBatchStat As System.Windows.Forms.Button
    Friend WithEvents pBatchStat As System.Windows.Forms.Panel
    Friend WithEvents lvBatchStat As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader51 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader52 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader54 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader55 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader

    'this is the WORTKOP plan screeen
    Public myDad As BELLEROPHON.frmBellerophon
    ''' <summary>
    ''' myDad and myMum have the same type and are Public, so they stay Nothing unless the code that
    ''' creates this form assigns them.
    ''' </summary>
    Public myMum As BELLEROPHON.frmBellerophon
    ''' <summary>
    ''' Declared without As, so its type follows Option Infer: Integer when it is on, Object holding
    ''' a boxed 7 when it is off.
    ''' </summary>
    Dim LabSize = 7
    ''' <summary>
    ''' -1 means no column has been chosen yet; ListView column indices start at 0, so it can never
    ''' match a real column.
    ''' </summary>
    Dim sortColumn As Integer = -1
    ''' <summary>
    ''' Public and never assigned here, so any use must allow for Nothing until another form
    ''' supplies a ListBox.
    ''' </summary>
    Public myGlobalBox As ListBox
    Private myQty As Integer
    Private myItemCode As String
    Private myItemDesc As String
    Private myItemRange As String
    Private myItemCarc As String
    Private myItemSYSID As String
    ''' <summary>
    ''' Length, order number and delivery date are all kept as strings, so any arithmetic or date
    ''' comparison needs an explicit parse first.
    ''' </summary>
    Private myItemLength As String
    Private myOrderNO As String
    Private myCustomer As String
    Private myCustRef As String
    Private myDelDate As String
    Private myDelAdd As String

#Region " Print "

    ''' <summary>
    ''' Standard GDI raster-operation code for a straight source-to-destination copy, passed as
    ''' dwRop to BitBlt.
    ''' </summary>
    Private Const SRCCOPY As Int32 = &HCC0020
    ''' <summary>
    ''' Stays Nothing until something draws into it, so print code must check it before use.
    ''' </summary>
    Private m_PrintBitmap As Bitmap

    ''' <summary>
    ''' Copies a rectangle of pixels from one device context to another and returns False if GDI
    ''' fails; a handle taken with Graphics.GetHdc must be released with ReleaseHdc before that
    ''' Graphics is used again.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every control field above is Nothing until it
    ''' does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not from the finalizer, and
        ' components can be Nothing when the designer created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the window handle and child controls are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub

End Class
