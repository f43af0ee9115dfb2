' Gives the form a diagonal white-to-stdC-color gradient background unless bRemote is set, resets
' three fields before building controls, and releases designer components on disposal.
Partial Public Class frmManuCutList
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors from creating or filling the brush are skipped, so painting continues.
        On Error Resume Next
        Dim b As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, System.Drawing.Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then
            e.Graphics.FillRectangle(b, Me.ClientRectangle)
        End If
        b.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        bGroups = False
        myMonth = 0
        loadin = False
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only when disposing is True, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
