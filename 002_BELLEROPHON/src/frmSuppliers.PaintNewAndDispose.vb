' Paints the supplier form's background as a diagonal gradient from white to the shared standard
' colour, skipping the fill when s3GBCode.bRemote is true, and frees designer components on
' disposal.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form
    Dim frmDoc As New frmDocumentStore()
    Dim myCurrentRecNo As Integer = 1
    Dim myNavigate As Boolean = True
    Dim myDataChanged As Boolean = False
    Dim myOldSuppName As String = "", myOldSuppCode As String = "", myOldAccNo As String = ""

    Protected Overrides Sub OnPaintBackground(ByVal e As  _
       System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors in the brush setup, such as a zero-size client area that LinearGradientBrush
        ' rejects, are ignored, so painting continues.
        On Error Resume Next
        Dim r As Rectangle
        r = Me.ClientRectangle
        Dim brBack As New Drawing2D.LinearGradientBrush(r, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' In remote sessions only the base background drawn above remains.
        If s3GBCode.bRemote = False Then
            e.Graphics.FillRectangle(brBack, Me.ClientRectangle)
        End If
        brBack.Dispose()

    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is true.
        MyBase.Dispose(disposing)
    End Sub
End Class
