' A user control whose background is painted as a diagonal gradient from white to the stdCRed,
' stdCGreen, stdCBlue colour, unless bRemote is set.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class MyLeftBar
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The base call paints the plain back colour first, so that colour is what stays visible
        ' when bRemote skips the gradient.
        MyBase.OnPaintBackground(e)
        ' An out-of-range colour component or an empty client area makes the brush constructor
        ' throw; the error is ignored and the later brush calls are skipped too.
        On Error Resume Next
        Dim lgBrush As LinearGradientBrush = New LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then
            e.Graphics.FillRectangle(lgBrush, Me.ClientRectangle)
        End If
        lgBrush.Dispose()
    End Sub

End Class
