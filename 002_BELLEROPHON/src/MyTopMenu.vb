' A top-bar user control that, once loaded, attaches a help handler to the hover event of every
' nested child control. Hovering opens help through ShowHelp, captioned with the hovered control's
' text. Double-clicking the picture retitles and minimizes the hosting form, and clicking the
' title shows the configured server name.
Imports System.Windows.Forms

Public Class MyTopMenu
    Public myDad, myMum As frmBellerophon

    Private Sub PictureBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        ' The title is set before minimizing, so the minimized window shows cnstMainTabPageOn.
        Me.ParentForm.Text = cnstMainTabPageOn
        Me.ParentForm.WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub lblTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTitle.Click
        cMsgBoxOK("Ok", "Current Server Name is '" & cnstSERVERNAME & "'", "System Server Info", False, False)

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sCaption As String

        Try
            ' The sender is read late-bound as Object, so a sender without a Text member throws,
            ' and the caption falls back to "Help".
            sCaption = sender.text
        Catch ex As Exception
            sCaption = "Help"
        End Try

        ' An empty Text also falls back to "Help", so ShowHelp always gets a caption.
        If sCaption = "" Then sCaption = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sCaption, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)

        For Each ControlEach As Control In ParentCont.Controls
            ' Children are wired first, depth-first, and then the control itself gets the handler.
            If ControlEach.Controls.Count > 0 Then ItterateControls(ControlEach)
            Try
                AddHandler ControlEach.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The wiring runs only at Load, so controls added later get no hover help.
        ItterateControls(Me)
    End Sub
End Class
