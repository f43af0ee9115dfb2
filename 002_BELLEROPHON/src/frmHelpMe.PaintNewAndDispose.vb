' Paints the form's background as a diagonal gradient from white to the colour made of stdCRed,
' stdCGreen and stdCBlue, unless bRemote is set, and frees the designer's components when the form
' is disposed.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmHelpMe
    Inherits System.Windows.Forms.Form

    Private iCustNo As Long = 0
    Private iCustName As Long = 0
    Private myCustTable As New System.Data.DataTable("Customers")

    Public myDivision As String = ""
    Dim arrayUserDepts As New ArrayList

#Region "Paint Background"

    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' If creating or filling the brush fails, execution continues, so the plain background
        ' drawn by the base call stays.
        On Error Resume Next
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is true the gradient is skipped and only the base background shows.
        If Not bRemote Then e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        ' A new brush is built on every paint, so it is released here each time.
        myBrush.Dispose()

    End Sub
#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components is Nothing when the designer added none.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region

End Class
