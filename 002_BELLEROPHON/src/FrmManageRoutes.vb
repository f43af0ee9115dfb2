''' <summary>
''' A route-management form that paints a white-to-theme-colour diagonal gradient behind itself,
''' skins itself on load, and attaches a hover help handler to every descendant control. When
''' disposed, it clears the bManage flag on mymum and removes the user screen keyed by its Tag
''' through myDad.
''' </summary>
Public Class frmManageRoutes
    Public mymum As frmBellerophon
    Public MainForm As Form
    Public myDad As frmBellerophon
    Public bAddVan, bAddRoute, bViewRoute, bAssignVan As Boolean

#Region "Form Layout"
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Errors here, such as the brush constructor rejecting a zero-sized client rectangle, are
        ' skipped, so painting never fails.
        On Error Resume Next
        Dim br As Drawing2D.LinearGradientBrush
        br = New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is True the gradient is not drawn and only the base background remains.
        If Not bRemote Then e.Graphics.FillRectangle(br, Me.ClientRectangle)
        br.Dispose()
        br = Nothing
    End Sub

#End Region

#Region "Events Beginning and Ending"
    Private Sub frmManageRoutes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each cleanup step has its own Try, so a failure clearing the flag still lets the screen
        ' removal run.
        Try
            mymum.bManage = False
        Catch : End Try
        Try
            ' Tag must hold a value convertible to Long, otherwise the removal is silently
            ' skipped.
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch : End Try
    End Sub

#End Region

#Region "Form Level Events"
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub
#End Region

#Region "TopButtons Events"
    Private Sub btnAddVan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVan.Click

    End Sub

#End Region
#Region "TabControl Doubleclick Events"
    Private Sub tcManageRoutes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcManageRoutes.DoubleClick
        ' The first tab (index 0) can never be closed this way; any other selected tab is
        ' disposed, which removes it.
        If Me.tcManageRoutes.SelectedIndex > 0 Then Me.tcManageRoutes.SelectedTab.Dispose()
    End Sub
#End Region

    Private Sub btnAddRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRoute.Click

    End Sub

    Private Sub btnViewRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewRoutes.Click

    End Sub

    Private Sub btnAssignVans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignVans.Click

    End Sub
    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ' Double-click toggles Panel1 between collapsed (0) and 56 pixels tall.
        If Me.Panel1.Height > 0 Then
            Me.Panel1.Height = 0
        Else
            Me.Panel1.Height = 56
        End If
    End Sub
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sCurCapt As String
        Try
            ' sender is late-bound, so a control without Text falls back to "Help".
            sCurCapt = sender.text
        Catch
            sCurCapt = "Help"
        End Try
        If sCurCapt = "" Then sCurCapt = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, sCurCapt, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)
        For Each c As Windows.Forms.Control In ParentCont.Controls
            If c.Controls.Count > 0 Then
                ' Recursion reaches every nested control, not just direct children.
                ItterateControls(c)
            End If
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form itself gets no hover handler; only its descendants do.
        ItterateControls(Me)
    End Sub

End Class
