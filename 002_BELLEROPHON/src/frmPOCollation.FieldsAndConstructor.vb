' Holds the form's working state, paints a white-to-colour diagonal gradient behind its controls,
' builds the controls through InitializeComponent and frees the component container on disposal.
Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starting at -1 puts it below any zero-based column index.
    ''' </summary>
    Private sortColumn As Integer = -1
    ''' <summary>
    ''' Copied from the shared s3GBCode VAT constant when each form instance is created.
    ''' </summary>
    Private myVATVal As Double = s3GBCode.cnstVATVALUE
    Private myPOType As String = ""
    Private myTableName As String = ""
    Private myLeftButton As Boolean = False
    Private iNOTREQ As Long = 0
    Private sMsgCodeErr As String = ""
    Private bMRPord As Boolean = False
    Private myLoadFormOnce As Boolean = False
    Private myForm As New Form
    Private myBtn As New Button
    Private myLabel As New Label
    Private myText As New TextBox

#Region " Windows Form Designer generated code "

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' The base background is drawn first, then covered by the gradient.
        MyBase.OnPaintBackground(e)
        ' Any error while painting is skipped instead of raised from the paint call.
        On Error Resume Next
        ' Color.FromArgb fails for a part outside 0–255, which the handler above absorbs.
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        myBrush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pTop As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Splitter4 As Splitter
    Friend WithEvents pMain As Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkboxIgnore As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader80 As System.Windows.Forms.ColumnHeader

#End Region

End Class
