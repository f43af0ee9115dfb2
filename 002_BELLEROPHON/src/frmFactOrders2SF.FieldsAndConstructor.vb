Imports System
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' -1 is not a valid column index, so no column sort applies until one is chosen.
    ''' </summary>
    Dim sortColumn As Integer = -1
    Public myPrintDown As Int16 = 10
    Public myPrintOrderNo As String = ""
    Public myPrintMode As String = ""
    Public myPrintMorePages As Boolean = False
    Public myPrintStart As Int16 = 0
    Public myPrintPageNo As Int16 = 1
    Public myOrderNo As Long = 0
    Public myUpdateOrdProg As Boolean = False
    Public myFactOrdIndex As Int16 = 0
    Private myItemsRefresh As Boolean = False
    Private myAPPLRS As ADODB.Recordset = New ADODB.Recordset
    Private sApplDelAdd As String = ""
    Private iCustID As Long = 0
    Private iCustTypeID As Long = 0
    Private sBtnSQL As String = ""

    'Required by the Windows Form Designer

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' The base call paints the plain BackColor first. That is what stays visible when bRemote
        ' is True or the gradient brush cannot be made.
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        ' An empty client area, as on a minimised form, or a colour part outside 0-255 stops the
        ' brush being made. On Error Resume Next then leaves oBrush as Nothing, and the fill and
        ' Dispose below are skipped without an error.
        Dim oBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then e.Graphics.FillRectangle(oBrush, Me.ClientRectangle)
        oBrush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, never from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
