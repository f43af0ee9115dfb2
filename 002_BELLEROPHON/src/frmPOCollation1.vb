' Declares the state, constructor, background painting, cleanup and control fields of a
' purchase-order form that is split across several partial class files. The other parts use these
' fields: order-number lists, VAT rate, type codes and flags. OnPaintBackground lets the base
' paint first, then covers the client area with a gradient.
Option Strict Off
Option Explicit On

Imports BELLEROPHON.clsReports
Imports System.Windows.Forms.Control
Imports DevExpress.XtraGrid.Columns
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    Dim sortColumn As Integer = -1
    Private myPONOsCreated As String = ""
    Private myVAT As Double = cnstVATVALUE
    Private myPOType As String = ""
    Private myLeftButton As Boolean = False
    Private iNOTREQ As Long = 0
    Private sMsgCodeErr As String = ""
    Private bMRPord As Boolean = False
    Private myForm As Form = New Form
    Private bFormAdded As Boolean = False

    ''' <summary>
    ''' The single, collated and continuous type codes hold the distinct values 1, 2 and 3. They are
    ''' Short fields rather than constants, so code in other parts of the class can reassign them.
    ''' </summary>
    Private iSinglePOType As Short = 1
    Private iCollatedPOType As Short = 2
    Private iContinuousPOType As Short = 3

    Private sCollatedComOrders As String = ""
    Private sCollatedRetOrders As String = ""
    Private sContinuousOrders As String = ""


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' The base background is painted first, so the gradient drawn afterwards fully covers it.
        MyBase.OnPaintBackground(e)
        ' Every error below is skipped. If the brush constructor throws, for example on a
        ' minimised form whose ClientRectangle is zero-sized, LGBrush stays Nothing. The fill and
        ' Dispose calls then fail silently, so painting never raises an error.
        On Error Resume Next
        ' The gradient runs from white to the colour built from stdCRed, stdCGreen and stdCBlue,
        ' in the backward-diagonal direction.
        Dim LGBrush As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(LGBrush, ClientRectangle)
        LGBrush.Dispose()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit dispose. The base Dispose runs in both
        ' cases.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ColumnHeader103 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmsContItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUseCont As System.Windows.Forms.Button
    Friend WithEvents txtPONotes As System.Windows.Forms.TextBox
    Friend WithEvents DeleteItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteItemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader104 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ReGenerateXMLFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblOrderCount As System.Windows.Forms.Label
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pMain As System.Windows.Forms.Panel
End Class
