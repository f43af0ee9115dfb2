' Declares the form's mode flags, numeric fields and saved text values for the rest of the class,
' paints its background as a diagonal gradient, and frees its designer components on disposal.
Partial Public Class frmCustServLog
    Inherits System.Windows.Forms.Form

    Private bNewMode As Boolean = False
    Private bNavigate As Boolean = False
    Private bEstDateChanged As Boolean = False

    Private iCustNo As Long = 0
    Private iCustName As Long = 0
    Private iCommType As Long = 0
    Private iReqType As Long = 0
    Private iPriority As Long = 0
    Private iGivenTo As Long = 0
    Private iStatus As Long = 0

    Private myFilterClicked As String = ""
    Private myOldCustNo As String = ""
    Private myOldCustName As String = ""
    Private myOldCustRef As String = ""
    Private myOldOrderNo As String = ""
    Private myOldComType As String = ""
    Private myOldReqType As String = ""
    Private myOldPriority As String = ""
    Private myOldGivenTo As String = ""
    Private myOriginalGivenTo As String = ""
    Private myOldStatus As String = ""

    Public myCustServSchedViewJob As Boolean = False
    Public JumpJobNo As Integer = 0

    'Required by the Windows Form Designer

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any error from here on is skipped, so an out-of-range colour value leaves only the base
        ' background instead of crashing painting.
        On Error Resume Next
        ' BackwardDiagonal runs the blend from white at the upper-right corner to the
        ' stdCRed/stdCGreen/stdCBlue colour at the lower-left.
        Dim formGraphics1 As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set the brush is still built and disposed but never drawn.
        If Not bRemote Then
            e.Graphics.FillRectangle(formGraphics1, Me.ClientRectangle)
        End If
        ' A new brush is made on every paint, so it is released here each time.
        formGraphics1.Dispose()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing when the designer added no components.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
