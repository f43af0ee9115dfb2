''' <summary>
''' Builds a form that paints a diagonal gradient background, applies the shared skin on load, and
''' attaches hover help to every control it contains. On load, ItterateControls walks the whole
''' control tree and hooks DoHelp to each MouseHover, so hovering over a control calls ShowHelp with
''' the form name, the control name and its caption. When the form is disposed it clears bAssignOrd
''' on mymum.
''' </summary>
Public Class frmAssignOrders
    Public myDad As frmBellerophon
    Public mymum As frmBellerophon
    Public MainForm As Form
    Public bAssigned As Boolean
    Public bUnAssigned As Boolean
    Public bViewOrders As Boolean
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' If the brush cannot be built, for example because a minimised form has an empty
        ' ClientRectangle, the failing lines are skipped and painting goes on.
        On Error Resume Next
        Dim LGBrush As System.Drawing.Drawing2D.LinearGradientBrush
        LGBrush = New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)

        ' When bRemote is True only the base background is drawn and the gradient is skipped.
        If bRemote = False Then
            e.Graphics.FillRectangle(LGBrush, Me.ClientRectangle)
        End If
        LGBrush.Dispose()
    End Sub

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmAssignOrders_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' Any exception, such as mymum never having been set, is ignored.
            mymum.bAssignOrd = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub

    Private Sub tcAssignOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcAssignOrders.DoubleClick
        ' The first tab (index 0) is never closed, while double-clicking any later tab disposes
        ' it.
        If tcAssignOrders.SelectedIndex > 0 Then
            tcAssignOrders.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub btnViewAssigned_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewAssigned.Click
    End Sub


    Private Sub btnViewUnAssigned_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewUnAssigned.Click
    End Sub

    Private Sub btnViewOrders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewOrders.Click
    End Sub

    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ' This toggles Panel1 between collapsed (0) and 56 pixels.
        If Me.Panel1.Height > 0 Then
            Me.Panel1.Height = 0
        Else
            Me.Panel1.Height = 56
        End If
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sName As String

        Try
            ' The sender is late-bound, so a control without Text, or with empty text, falls back
            ' to "Help".
            sName = sender.text
        Catch ex As Exception
            sName = "Help"
        End Try

        If sName = "" Then
            sName = "Help"
        End If

        ShowHelp(Me.Name, sender.Name, myDad, sName, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim Cont As Control
        For Each Cont In ParentCont.Controls
            ' Recursion reaches nested children, and each container also receives its own handler.
            If Cont.Controls.Count > 0 Then
                ItterateControls(Cont)
            End If
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub

End Class
