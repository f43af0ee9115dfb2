' Declares a Windows Forms window class split across partial files. It holds the designer-created
' controls, the form's working fields and a native GDI block-copy import. Construction runs
' InitializeComponent, which must come before any control field is used, because until then those
' fields are Nothing. Disposal releases the designer's component container and then hands off to
' the base form. Fields declared here are reachable from every part of the partial class and keep
' their values for the life of one form instance.
Imports System
Imports IDAutomation.Windows.Forms.LinearBarCode
Imports System.Data.sqlclient
Imports System.Math
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWorktops
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first so that every WithEvents control below is created and wired
    ''' before any other constructor logic could use it.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not during finalization, and only
        ' then may other managed objects be disposed; components can be Nothing when the designer
        ' added nothing that needs a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases and last, so the base form's resources are released
        ' after the contained components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in the other part of this partial class attach through Handles
    ''' clauses; assigning a new control to one of these fields moves those handlers to the new
    ''' control.
    ''' </summary>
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

    ''' <summary>
    ''' These public fields are Nothing until some caller or other member of the class assigns them.
    ''' </summary>
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Because this field is declared without As, it is typed Object and holds a boxed Integer 7;
    ''' type inference applies only to locals, not to class fields.
    ''' </summary>
    Dim LabSize = 7
    Public myGlobalBox As ListBox

    ''' <summary>
    ''' A class-level Dim is Private, so these values are visible only inside this form and keep
    ''' their contents between method calls on the same instance.
    ''' </summary>
    Dim myQty As Integer
    Dim myItemCode As String
    Dim myItemDesc As String
    Dim myItemRange As String
    Dim myItemCarc As String
    Dim myItemSYSID As String
    Dim myItemLength As String
    Dim myOrderNO As String
    Dim myCustomer As String
    Dim myCustRef As String
    Dim myDelDate As String
    Dim myDelAdd As String

    ''' <summary>
    ''' SRCCOPY is the GDI raster operation that copies source pixels to the destination unchanged,
    ''' the value meant for BitBlt's dwRop argument.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020
    Private m_PrintBitmap As Bitmap

    ''' <summary>
    ''' Auto picks the ANSI or Unicode entry point for the platform; BitBlt copies an nWidth by
    ''' nHeight rectangle from the source device context at (nXSrc, nYSrc) to the destination at
    ''' (nXDest, nYDest) and returns False on failure.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
End Class
