''' <summary>
''' Shows rows in a grid and lets the user accept them or back out. OK, or a double-click on a
''' focused data row, closes the form with the data kept; Cancel or any other close swaps in an
''' empty table named "Clear", so anything reading GridPick afterwards finds either the offered rows
''' or nothing. Ticking a cell selects its row and unticking unselects it. On load, Export and Copy
''' are disabled if the grid is empty, and every control gets a mouse-hover handler for the help
''' system.
''' </summary>
Public Class frmGridPicker
    Public myDad As frmBellerophon
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Starts True so that closing the window any other way also clears the data.
    ''' </summary>
    Private bClearData As Boolean = True

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        bClearData = False
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        bClearData = True
        Me.Close()
    End Sub

    Private Sub GridViewPick_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewPick.CellValueChanged
        If e.Value = True Then 'mark the row
            sender.SelectRow(e.RowHandle)
        Else
            sender.UnselectRow(e.RowHandle)
        End If
    End Sub

    Private Sub GridViewPick_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPick.DoubleClick
        ' A negative handle means no ordinary data row has focus, so the double-click does not
        ' count as a pick.
        If GridViewPick.FocusedRowHandle < 0 Then Exit Sub
        bClearData = False
        Me.Close()
    End Sub
    Private Sub frmGridPicker_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If bClearData = True Then
            Dim dt As New DataTable("Clear")
            GridPick.DataSource = dt
        End If
    End Sub
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim sHelpString As String
        Try
            ' Sender is late-bound, so a control without a Text property falls back to "Help", as
            ' does an empty Text.
            sHelpString = CStr(sender.text)
        Catch ex As Exception
            sHelpString = "Help"
        End Try
        If sHelpString = "" Then sHelpString = "Help"
        Call ShowHelp(Me.Name, CStr(sender.Name), myDad, sHelpString, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        'Used with the F12 help system.
        For Each ctrl As Control In ParentCont.Controls
            'If the control is has any child controls then search through them also
            If ctrl.Controls.Count > 0 Then ItterateControls(ctrl)
            Try
                ' Each call adds another handler, so running this twice would fire help twice per
                ' hover.
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Itterate though the form controls and assign an F12 handler
        If GridViewPick.RowCount = 0 Then
            btnExport.Enabled = False
            btnCopy.Enabled = False
        End If
        ItterateControls(Me)
    End Sub
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If GridViewPick.RowCount > 0 Then
            Dim sfd As New SaveFileDialog
            sfd.Filter = "*.xls|*.XLS"
            sfd.FileName = "Export.xls"
            If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                GridViewPick.ExportToXls(sfd.FileName)
            End If
        End If
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Cursor.Current = Cursors.WaitCursor
        ' MultiSelect is on only long enough for SelectAll to take every row, so the whole grid
        ' reaches the clipboard.
        GridViewPick.OptionsSelection.MultiSelect = True
        GridViewPick.SelectAll()
        GridViewPick.CopyToClipboard()
        GridViewPick.OptionsSelection.MultiSelect = False
        Cursor.Current = Cursors.Default
    End Sub

End Class
