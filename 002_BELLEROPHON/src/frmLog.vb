''' <summary>
''' Gives this form a diagonal gradient background and, once loaded, shows help for whichever nested
''' control the mouse hovers over.
''' </summary>
Public Class frmLog
    Public mymum As frmBellerophon
    Public mydad As frmBellerophon

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ':::Draw A GradientBrush for the background
        On Error Resume Next
        Dim gBrush As New System.Drawing.Drawing2D.LinearGradientBrush( _
            Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' The gradient is drawn only when bRemote is False; otherwise only the base background
        ' painted above remains.
        If bRemote = False Then e.Graphics.FillRectangle(gBrush, Me.ClientRectangle)
        gBrush.Dispose()

    End Sub
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s As String
        Try
            ' The late-bound read fails for senders without a text member, so the caption falls
            ' back to "Help", as does empty text.
            s = sender.text
        Catch ex As Exception
            s = "Help"
        End Try
        If s = "" Then s = "Help"
        ShowHelp(Me.Name, sender.Name, mydad, s, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        'Attach Help to each control cascading - IF possible
        Dim c As System.Windows.Forms.Control
        For Each c In ParentCont.Controls
            ' Recursion reaches children at every depth; the form itself never gets the handler,
            ' only its descendants.
            If c.Controls.Count > 0 Then ItterateControls(c)
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception


            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)

    End Sub
End Class
