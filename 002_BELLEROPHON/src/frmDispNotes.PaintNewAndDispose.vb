Imports System.Drawing.Drawing2D

Partial Public Class frmDispNotes
    Inherits System.Windows.Forms.Form

    Private myPhantomItemTypes As String = ""

	'Required by the Windows Form Designer

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        ' The base background is painted first, so the gradient, when drawn, covers it completely.
        MyBase.OnPaintBackground(e)
        ' Any error below, such as a colour component outside 0 to 255 or an empty client
        ' rectangle, is skipped, leaving only the base background.
        On Error Resume Next
        Dim br As New LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set, the brush is still created and disposed, but nothing is filled.
        If Not bRemote Then
            e.Graphics.FillRectangle(br, Me.ClientRectangle)
        End If
        br.Dispose()
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
