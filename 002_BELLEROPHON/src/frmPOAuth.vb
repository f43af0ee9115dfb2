' Declares the form's working state, its public links to other forms and its child controls, and
' paints the form with a diagonal gradient background. Construction runs InitializeComponent, and
' Dispose releases the designer's component container before handing off to the base form. The
' fields hold a timeout and tick count, two password characters, a user credit limit against an
' order value, edit mode and accounting-period dates.
Imports System.Threading.Thread
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Imports ADODB

Partial Public Class frmPOAuth
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The array is declared without bounds, so it stays Nothing until code sizes it; any read
    ''' before that fails.
    ''' </summary>
    Private arrITEMID() As ITEMID
    Private myPartAuth As Boolean = False
    Private myPOListFocus As Boolean = False
    ''' <summary>
    ''' The timeout and the tick counter start equal, so a countdown that reloads myTick from
    ''' myTimeOutValue begins from the same 60.
    ''' </summary>
    Private myTimeOutValue As Integer = 60
    Private myTick As Integer = 60
    Private myPassChar1 As String = ""
    Private myPassChar2 As String = ""
    Private myUserCreditLimit As Decimal
    Private myPOValue As Decimal

    Private myEditMode As Boolean = False
    Private myOrderedBy As Long
    ''' <summary>
    ''' Zero means no period has been set.
    ''' </summary>
    Private myCurrentPeriod As Short = 0
    Private myPeriodStartDate As DateTime
    Private myPeriodEndDate As DateTime
    Private myPeriodYear As String
    Private myPeriodOneStartDate As DateTime
    ''' <summary>
    ''' These public references are not set here; the code that creates the form must assign them
    ''' before they are used.
    ''' </summary>
    Public mymum As myPurchasingMenu
    Public MainForm As Form
    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' The base background is painted first, so the form still has one if the gradient below
        ' fails.
        MyBase.OnPaintbackground(e)
        ' Under On Error Resume Next, a failure in any later line here, such as creating the
        ' brush, is skipped silently.
        On Error Resume Next
        Dim LGB As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' The gradient is filled only when bRemote is False, but the brush is still created and
        ' disposed either way.
        If bRemote = False Then
            e.Graphics.FillRectangle(LGB, Me.ClientRectangle)
        End If
        LGB.Dispose()
    End Sub

    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblListHead As System.Windows.Forms.Label
    Private WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtFindPO As System.Windows.Forms.TextBox
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader

    Public myDad As BELLEROPHON.frmBellerophon

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only when disposing is True, and the base Dispose runs in both
        ' cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
    Friend WithEvents pPOList As System.Windows.Forms.Panel
    Friend WithEvents pPOMain As System.Windows.Forms.Panel
    Friend WithEvents pPOItems As System.Windows.Forms.Panel
    Friend WithEvents pPOSearch As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lviewPOList As System.Windows.Forms.ListView
    Friend WithEvents lviewItems As System.Windows.Forms.ListView
    Friend WithEvents lblSuppName As System.Windows.Forms.Label
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblOrderedBy As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
