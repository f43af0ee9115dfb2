''' <summary>
''' Hosts goods-in screens as tabs inside the tcGoodsInMain tab control. Each button first checks
''' access through CanUserAccess and then either opens its screen as an embedded, docked form on a
''' new tab or selects the tab it opened before. The bDelNotes and bExpectedDels flags record which
''' screens are open. Double-clicking a tab clears the matching flag and disposes the tab, so the
''' button can open it again.
''' </summary>
Public Class myGoodsInMenu

    Public bUserNew As Boolean
    Public myDad As frmBellerophon
    Public myMum As mySystemMenu

    Public MainForm As System.Windows.Forms.Form

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        ' Paints a diagonal gradient from white to the standard colour, but only when bRemote is
        ' false; the brush is disposed either way.
        Dim gradientBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then
            e.Graphics.FillRectangle(gradientBrush, Me.ClientRectangle)
        End If
        gradientBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Although named Activated, this handles Load, so the skin is applied once.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)

    End Sub
    Private Sub Label1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ' Toggles the button panel between hidden (height 0) and 56 pixels.
        If pBtns.Height > 0 Then
            pBtns.Height = 0
        Else
            pBtns.Height = 56
        End If
    End Sub

    Private Sub btnDelNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelNotes.Click


        ' The check uses this form's name and the clicked button's name.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            ' The flag stops a second Delivery Notes tab; when set, the existing tab is selected
            ' by its title instead.
            If Not bDelNotes Then
                Dim frm As New frmGoodsIn

                frm.TopLevel = False
                frm.Dock = DockStyle.Fill
                frm.Visible = True
                frm.myDad = myDad
                frm.mymum = myDad
                bDelNotes = True
                Dim gr As New TabPage
                gr.Controls.Add(frm)
                gr.ToolTipText = "Double click to close"
                gr.Text = "Delivery Notes"
                gr.ImageIndex = 3
                ' The refresh runs before the tab is added; frmStart runs after it is added.
                frm.btnRefresh.PerformClick()

                tcGoodsInMain.TabPages.Add(gr)
                frm.frmStart()
                tcGoodsInMain.SelectedIndex = tcGoodsInMain.TabCount - 1

            Else
                SelectTabPage(tcGoodsInMain, "Delivery Notes")
            End If
        End If


    End Sub
    Private Sub btnExpectedDels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpectedDels.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            If Not bExpectedDels Then
                Dim frm As New frmExpectedDels

                frm.TopLevel = False
                frm.Dock = DockStyle.Fill
                frm.Visible = True
                frm.myDad = myDad
                frm.mymum = myDad
                bExpectedDels = True
                Dim gr As New TabPage
                gr.Controls.Add(frm)
                gr.ToolTipText = "Double click to close"
                gr.Text = "Expected/Overdue Deliveries"
                gr.ImageIndex = 4

                tcGoodsInMain.TabPages.Add(gr)
                frm.FormStart()
                tcGoodsInMain.SelectedIndex = tcGoodsInMain.TabCount - 1

            Else
                SelectTabPage(tcGoodsInMain, "Expected/Overdue Deliveries")
            End If
        End If

    End Sub

    Private Sub tcGoodsInMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcGoodsInMain.DoubleClick
        ' Tab index 0 is never closed; titles must match the button handlers' strings exactly, or
        ' the flag stays set and the screen cannot be reopened.
        If tcGoodsInMain.SelectedIndex > 0 Then
            If tcGoodsInMain.SelectedTab.Text = "Delivery Notes" Then bDelNotes = False
            If tcGoodsInMain.SelectedTab.Text = "Expected/Overdue Deliveries" Then bExpectedDels = False
            tcGoodsInMain.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub tcGoodsInMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcGoodsInMain.SelectedIndexChanged

    End Sub

    Public bDelNotes As Boolean, bExpectedDels As Boolean
   
End Class
