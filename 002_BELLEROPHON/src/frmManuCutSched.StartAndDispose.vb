' Builds the form, frees its designer components on disposal, and paints its background as a
' diagonal gradient from white to the colour given by s3GBCode's red, green and blue values,
' skipping the fill when bRemote is true.
Partial Public Class frmManuCutSched
    Inherits System.Windows.Forms.Form

    Private myOrder As Int16 = 1
    Private myStartCodeFound As Boolean = False
    Private myEndCodeFound As Boolean = False
    Private cnt As Long = 0
    Private loadin As Boolean = False

    Public bGroups1 As Boolean = False
    Private bErr As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any error from here on is ignored, leaving only the base background drawn by the call
        ' above.
        On Error Resume Next
        Dim l As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)

        If bRemote = False Then
            e.Graphics.FillRectangle(l, Me.ClientRectangle)
        End If
        ' Disposed after each paint, whether or not the fill ran.
        l.Dispose()
    End Sub

End Class
