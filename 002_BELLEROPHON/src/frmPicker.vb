''' <summary>
''' Shows a list in lvPicker for the user to pick from, either by selecting a row or, when
''' CheckBoxes is on, by checking rows. Checked rows turn yellow through the ItemCheck handler,
''' which the check-all and uncheck-all menu items also trigger. Double-click or Enter closes the
''' form only in selection mode with a row selected. btOk closes and keeps the list, while btClose
''' empties it first.
''' </summary>
Public Class frmPicker
    Public mymum As frmBellerophon
    Public mydad As frmBellerophon

    Private Sub frmPicker_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        S3WinTop1.bCanMove = True
    End Sub

    Private Sub lvNewOrders_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvPicker.ColumnClick
        ' The Handles clause ties this handler to lvPicker despite its name.
        SortListView(lvPicker, e.Column)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim i As Integer

        ' Setting Checked raises ItemCheck, so each row's colour also changes.
        For i = 0 To lvPicker.Items.Count - 1
            lvPicker.Items(i).Checked = True
        Next
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim i As Integer

        For i = 0 To lvPicker.Items.Count - 1
            lvPicker.Items(i).Checked = False
        Next
    End Sub


    Private Sub btOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOk.Click
        Me.Close()
    End Sub


    Private Sub lvPicker_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvPicker.DoubleClick
        If lvPicker.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If lvPicker.CheckBoxes = False Then
            Me.Close()
        End If
    End Sub

    Private Sub lvPicker_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvPicker.ItemCheck

        ' ItemCheck fires before the check state changes, so NewValue is read. Indeterminate falls
        ' to the reset branch.
        If e.NewValue = CheckState.Checked Then
            lvPicker.Items(e.Index).BackColor = Color.Yellow
        Else
            lvPicker.Items(e.Index).BackColor = lvPicker.BackColor
        End If

    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Clearing before closing leaves the list empty, unlike btOk.
        lvPicker.Items.Clear()
        Me.Close()
    End Sub

    Private Sub lvPicker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvPicker.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lvPicker.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If lvPicker.CheckBoxes = False Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub lvPicker_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvPicker.SelectedIndexChanged

    End Sub
End Class
