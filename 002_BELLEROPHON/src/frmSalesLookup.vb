''' <summary>
''' Maintains three lookup tables for sales orders (status, type and progress), each shown in its
''' own ListView with code and description boxes and save, update and delete buttons. FormStart
''' loads all three lists through myDad's ADODB connection. Every write goes through an OleDb
''' command on myDad.myOleConnection and is followed by a reload of the affected list. Status and
''' progress rows carry a position column kept as a 1-based unbroken sequence: new rows go last,
''' deletes close the gap, and MoveListViewItem swaps neighbours. The *RecCount fields hold the next
''' free position and tie the loaders to the save, delete and button-state code.
''' </summary>
Public Class frmSalesLookup

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Parent form whose bSalesLookup flag is cleared when this form is disposed, so the parent can
    ''' tell the lookup is closed.
    ''' </summary>
    Public mymum As frmSalesOrders        ' link back to parent form for pop up list
    Public MainForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Owner of both database connections; it is also passed to GetNewSeed and ShowHelp. It must be
    ''' assigned before FormStart or any button is used, because every query dereferences it.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Each count is the list's row count plus one, so it is the position a newly saved row takes
    ''' and the value used to spot the last row. An empty table gives 1; three rows give 4.
    ''' </summary>
    Private myOrderStatusRecCount As Short = 0
    Private myOrderTypesRecCount As Short = 0
    Private myOrderProgressRecCount As Short = 0

    ''' <summary>
    ''' Paints a diagonal gradient from white to the shared standard colour over the whole client
    ''' area after the normal background. The fill is skipped when bRemote is set, leaving the plain
    ''' background.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any drawing error is ignored, so painting never raises from this method.
        On Error Resume Next
        Dim EdgeBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then e.Graphics.FillRectangle(EdgeBrush, Me.ClientRectangle)
        ' The brush wraps a GDI+ object and is released straight after use, because a new one is
        ' built on every paint.
        EdgeBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Despite its name this handles Load, so the shared skin is applied once when the form is
    ''' first shown. frmGen_Load also handles the same event.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' The Try swallows the error raised when mymum was never assigned, so closing a form opened
    ''' without a parent does not fail.
    ''' </summary>
    Private Sub frmSalesLookup_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bSalesLookup = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Entry point that callers use after setting myDad. It fills all three lists and primes the
    ''' three count fields, which the save, delete and selection code rely on.
    ''' </summary>
    Public Sub FormStart()
        PopOrderStatus()
        PopOrderTypes()
        PopOrderProgress()
    End Sub

    ''' <summary>
    ''' Reloads the status list from the table ordered by position, rebuilding the columns each time
    ''' so repeated calls do not stack extra columns.
    ''' </summary>
    Private Sub PopOrderStatus()
        Dim i As Integer
        Dim rs As ADODB.Recordset
        Dim lRecCount As Long
        Dim sSQL As String
        Dim iOrder As Long
        Dim lviColItem As ListViewItem
        Try
            rs = New ADODB.Recordset
            ' Ordering by position makes the ListView index line up with the position column,
            ' which the up/down and last-row checks assume.
            sSQL = "SELECT * FROM s3ORDERSTATUS ORDER BY sORDER ASC"
            ' A keyset cursor is used so RecordCount reports the real number of rows; the loop
            ' below depends on that count.
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            lRecCount = rs.RecordCount
            ' Set before the list is filled, so a read failure later in the loop still leaves the
            ' count describing the table. Three rows give 4.
            myOrderStatusRecCount = CShort(rs.RecordCount + 1)
            lviewOrderStatus.Items.Clear()
            lviewOrderStatus.Columns.Clear()
            ' The hidden zero-width first column holds SYSID; the selection handlers read it from
            ' subitem 0 to target updates and deletes.
            lviewOrderStatus.Columns.Add("SYSID", 0, HorizontalAlignment.Left)
            lviewOrderStatus.Columns.Add("Code", 60, HorizontalAlignment.Left)
            lviewOrderStatus.Columns.Add("Description", 160, HorizontalAlignment.Left)
            ' The fourth column (subitem 3) holds the position and is the one MoveListViewItem
            ' edits and writes back.
            lviewOrderStatus.Columns.Add("Order", 45, HorizontalAlignment.Left)
            If lRecCount > 0 Then
                rs.MoveFirst()
                ' Walks exactly RecordCount rows from the first; with no rows the block is skipped
                ' and the list stays empty with headers only.
                For i = 0 To lRecCount - 1
                    iOrder = rs.Fields("SYSID").Value
                    lviColItem = New ListViewItem(CStr(iOrder))
                    lviColItem.SubItems.Add(rs.Fields("sCODE").Value)
                    lviColItem.SubItems.Add(rs.Fields("sDESCRIPTION").Value)
                    lviColItem.SubItems.Add(rs.Fields("sORDER").Value)
                    lviewOrderStatus.Items.AddRange(New ListViewItem() {lviColItem})
                    rs.MoveNext()
                Next i
            End If
            rs.Close()
        Catch ex As Exception
            ' Any failure opening or reading the table shows one message; the list may be left
            ' partly filled, and the recordset is not closed on this path.
            cMsgBoxOK("Ok", "Error Populating Order Status Lookup.", "Error", False, False) ' - gbCode.cMsgBox(enum)
        End Try
    End Sub

    ''' <summary>
    ''' Same load pattern as PopOrderStatus, but order types have no position column, so the list is
    ''' ordered by code and has no Order column.
    ''' </summary>
    Private Sub PopOrderTypes()
        Dim i As Integer
        Dim rs As ADODB.Recordset
        Dim lRecCount As Long
        Dim sSQL As String
        Dim iOrder As Long
        Dim lviColItem As ListViewItem
        Try
            rs = New ADODB.Recordset
            sSQL = "SELECT * FROM s3ORDERTYPES ORDER BY tCODE ASC"
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            lRecCount = rs.RecordCount
            ' Stored for symmetry with the other lists; no shown code for types reads it.
            myOrderTypesRecCount = CShort(rs.RecordCount + 1)
            lviewOrderTypes.Items.Clear()
            lviewOrderTypes.Columns.Clear()
            lviewOrderTypes.Columns.Add("SYSID", 0, HorizontalAlignment.Left)
            lviewOrderTypes.Columns.Add("Code", 60, HorizontalAlignment.Left)
            lviewOrderTypes.Columns.Add("Description", 200, HorizontalAlignment.Left)
            If lRecCount > 0 Then
                rs.MoveFirst()
                For i = 0 To lRecCount - 1
                    iOrder = rs.Fields("SYSID").Value
                    lviColItem = New ListViewItem(CStr(iOrder))
                    lviColItem.SubItems.Add(rs.Fields("tCODE").Value)
                    lviColItem.SubItems.Add(rs.Fields("tDESCRIPTION").Value)
                    lviewOrderTypes.Items.AddRange(New ListViewItem() {lviColItem})
                    rs.MoveNext()
                Next i
            End If
            rs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Order Types Lookup.", "Error", False, False) ' - gbCode.cMsgBox(enum)
        End Try
    End Sub

    ''' <summary>
    ''' Same load pattern as PopOrderStatus for the progress table, with its own position column
    ''' oORDER at subitem 3.
    ''' </summary>
    Private Sub PopOrderProgress()
        Dim i As Integer
        Dim rs As ADODB.Recordset
        Dim lRecCount As Long
        Dim sSQL As String
        Dim iOrder As Long
        Dim lviColItem As ListViewItem
        Try
            rs = New ADODB.Recordset
            sSQL = "SELECT * FROM s3ORDERPROGRESS ORDER BY oORDER ASC"
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            lRecCount = rs.RecordCount
            myOrderProgressRecCount = CShort(rs.RecordCount + 1)
            lviewOrderProgress.Items.Clear()
            lviewOrderProgress.Columns.Clear()
            lviewOrderProgress.Columns.Add("SYSID", 0, HorizontalAlignment.Left)
            lviewOrderProgress.Columns.Add("Code", 60, HorizontalAlignment.Left)
            lviewOrderProgress.Columns.Add("Description", 165, HorizontalAlignment.Left)
            lviewOrderProgress.Columns.Add("Order", 45, HorizontalAlignment.Left)
            If lRecCount > 0 Then
                rs.MoveFirst()
                For i = 0 To lRecCount - 1
                    iOrder = rs.Fields("SYSID").Value
                    lviColItem = New ListViewItem(CStr(iOrder))
                    lviColItem.SubItems.Add(rs.Fields("oCODE").Value)
                    lviColItem.SubItems.Add(rs.Fields("oDESCRIPTION").Value)
                    lviColItem.SubItems.Add(rs.Fields("oORDER").Value)
                    lviewOrderProgress.Items.AddRange(New ListViewItem() {lviColItem})
                    rs.MoveNext()
                Next i
            End If
            rs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Order Progress Lookup.", "Error", False, False) ' - gbCode.cMsgBox(enum)
        End Try
    End Sub

    ' **********************************************************************************
    '                               ORDER STATUS LIST
    ' **********************************************************************************
    Private Sub lviewOrderStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewOrderStatus.SelectedIndexChanged
        ' Copies the selected row's hidden SYSID and its position into labels; update and delete
        ' read those labels later rather than the selection.
        If lviewOrderStatus.SelectedItems.Count > 0 Then
            ' Populate form details
            lblSYSID.Text = (lviewOrderStatus.SelectedItems(0).SubItems.Item(0).Text)
            txtCode.Text = (lviewOrderStatus.SelectedItems(0).SubItems.Item(1).Text)
            txtDescription.Text = (lviewOrderStatus.SelectedItems(0).SubItems.Item(2).Text)
            lblOrder.Text = (lviewOrderStatus.SelectedItems(0).SubItems.Item(3).Text)
            btnUpdate.Enabled = True
            btnDel.Enabled = True
            btnUp.Enabled = True
            btnDown.Enabled = True
            ' The first row cannot move up.
            If lviewOrderStatus.SelectedItems(0).Index = 0 Then btnUp.Enabled = False
            ' The row is last when its index plus 2 equals the count: with 3 rows the count is 4,
            ' and the last index 2 gives 2 + 2 = 4.
            If lviewOrderStatus.SelectedItems(0).Index + 2 = myOrderStatusRecCount Then btnDown.Enabled = False
        Else
            ' With no selection, only the move buttons are turned off; update and delete keep
            ' their last state, and the labels keep the last row's SYSID.
            btnUp.Enabled = False
            btnDown.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rewrites code and description for the row whose SYSID is in lblSYSID; the position is not
    ''' touched. Both boxes must be non-empty, and the dialog must return 1 (Yes).
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ans As Long
        ' The And here evaluates both tests, which is harmless because both only read text.
        If (txtCode.Text <> "" And txtDescription.Text <> "") Then
            ans = cMsgBox("Yes", "No", "Are you sure you want to Update the Order Status Details?", "Confirm Update", False, False)
            If ans = 1 Then
                Dim myCmdString As String
                Dim myCmd As New OleDb.OleDbCommand
                With myDad
                    Try
                        ' Quotes in user text are doubled by CheckString before being placed
                        ' inside the SQL literals.
                        Dim sDescription As String = CheckString(txtDescription.Text)
                        myCmdString = "UPDATE s3ORDERSTATUS SET sCODE = '" & CheckString(txtCode.Text) & "', "
                        myCmdString = myCmdString & "sDESCRIPTION ='" & sDescription & "'"
                        ' The SYSID label, filled by the selection handler, chooses the row; it is
                        ' compared as a quoted value here.
                        myCmdString = myCmdString & " WHERE SYSID='" & lblSYSID.Text & "'"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                        ' The list is reloaded before the boxes are cleared, so the reload sees
                        ' the new values and the selection is dropped.
                        PopOrderStatus()
                        txtCode.Text = ""
                        txtDescription.Text = ""
                        lblOrder.Text = ""
                        btnDel.Enabled = False
                        btnUpdate.Enabled = False
                        btnUp.Enabled = False
                        btnDown.Enabled = False
                        cMsgBoxOK("Ok", "Order Status Updated.", "Update Complete", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error Updating Order Status Details.", "Error", False, False) ' - gbCode.cMsgBox(enum)
                        Exit Sub
                    End Try
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a new status row at the end of the sequence. It first rejects a code that already
    ''' exists, then requires both boxes to be filled and a Yes answer.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim bOK As Boolean = False
        Dim lCount As Long
        Dim ans As Long
        Dim rs2 As New ADODB.Recordset
        Dim lRecCount2 As Long
        Dim s2SQL As String
        ' The duplicate check runs before the empty-box check, so an empty code is looked up as ''
        ' and a matching stored row triggers the exists message.
        s2SQL = "SELECT * FROM s3ORDERSTATUS WHERE sCODE='" & CheckString(txtCode.Text) & "'"
        rs2.Open(s2SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lRecCount2 = rs2.RecordCount
        rs2.Close()
        lCount = lRecCount2
        ' bOK being True means a duplicate was found, not that the input is acceptable.
        If lCount > 0 Then
            bOK = True
        End If
        If bOK = True Then
            cMsgBoxOK("Ok", "Order Status Code already exists.", "Code Error", False, False) ' - gbCode.cMsgBox(enum)
            Exit Sub
        End If
        If txtCode.Text <> "" And txtDescription.Text <> "" Then
            ans = cMsgBox("Yes", "No", "Are you sure you want to Save the New Order Status Details?", "Confirm Save", False, False)
            If ans = 1 Then
                Dim myCmdString As String
                Dim myCmd As New OleDb.OleDbCommand
                With myDad
                    Try
                        Dim sDescription As String = CheckString(txtDescription.Text)
                        ' The new SYSID comes from GetNewSeed; the ToString and CLng round trip
                        ' gives back the same number.
                        Dim newseed As Long = GetNewSeed(myDad)
                        Dim mySeed As Long = CLng(newseed.ToString)
                        myCmdString = "INSERT INTO s3ORDERSTATUS (SYSID,sCODE,sDESCRIPTION,sORDER) VALUES ("
                        myCmdString = myCmdString & mySeed.ToString & ",'" & CheckString(txtCode.Text) & "','"
                        ' The position written is the count field, that is rows plus one, placing
                        ' the new row last. Rows at positions 1 to 3 give the new row 4.
                        myCmdString = myCmdString & sDescription & "'," & myOrderStatusRecCount.ToString & ")"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                        ' Reloading also raises the count field, so a second save in a row gets
                        ' the next position.
                        PopOrderStatus()
                        txtCode.Text = ""
                        txtDescription.Text = ""
                        lblOrder.Text = ""
                        btnDel.Enabled = False
                        btnUpdate.Enabled = False
                        btnUp.Enabled = False
                        btnDown.Enabled = False
                        cMsgBoxOK("Ok", "Order Status Saved.", "Save Complete", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error Saving Order Status Details.", "Error", False, False) ' - gbCode.cMsgBox(enum)
                        Exit Sub
                    End Try
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the text with every single quote doubled so it can sit inside a quoted SQL literal,
    ''' for example O'Neil becomes O''Neil. An empty string returns empty, because the loop never
    ''' runs.
    ''' </summary>
    Private Function CheckString(ByVal myString As String) As String
        Dim SaveString As String
        Dim y As Integer
        SaveString = ""
        ' Mid and Len are 1-based, so the loop covers characters 1 through Len.
        For y = 1 To Len(myString)
            If Mid(myString, y, 1) = "'" Then
                SaveString = SaveString & "'"
            End If
            SaveString = SaveString & Mid(myString, y, 1)
        Next
        CheckString = SaveString
    End Function

    ''' <summary>
    ''' Deletes the selected status row, then shifts every later row up one position so the sequence
    ''' has no gap. The selection must have filled lblSYSID and lblOrder first.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim myCmdString As String
        Dim ans As Long
        Dim MylOrder As Short
        Dim myCount As Short
        Dim i As Short
        ans = cMsgBox("Yes", "No", "Warning: This operation cannot be undone. " & vbNewLine & "Are you sure you want to Delete the selected Order Code?", "Confirm Delete", False, False)
        If ans = 1 Then
            Dim myCmd As New OleDb.OleDbCommand
            With myDad
                ' The deleted row's order is read from lblOrder after this delete. The list must
                ' not be reloaded before the renumbering below.
                myCmdString = "DELETE FROM s3ORDERSTATUS WHERE SYSID=" & lblSYSID.Text
                myCmd.CommandText = myCmdString
                myCmd.Connection = .myOleConnection
                myCmd.ExecuteScalar()
                ' Start from the first position after the deleted one. Deleting position 2 of 5
                ' rows gives MylOrder = 3.
                MylOrder = CShort(CDbl(lblOrder.Text) + 1)
                ' The count is rows plus one from the last load, so this is the highest position
                ' in use; 5 rows give 5.
                myCount = myOrderStatusRecCount - 1
                ' Working upward, each row moves into the slot just freed. For i = 3, 4, 5 the
                ' updates are 3 to 2, 4 to 3 and 5 to 4, leaving positions 1 to 4 with no
                ' collisions.
                For i = MylOrder To myCount
                    ' Str puts a leading space before positive numbers, which the SQL accepts as
                    ' the same number.
                    myCmdString = "UPDATE s3ORDERSTATUS SET sORDER=" & Str(i - 1) & " WHERE sORDER=" & i.ToString
                    myCmd.CommandText = myCmdString
                    myCmd.Connection = .myOleConnection
                    myCmd.ExecuteScalar()
                Next i
                PopOrderStatus()
                txtCode.Text = ""
                txtDescription.Text = ""
                lblOrder.Text = ""
                btnDel.Enabled = False
                btnUpdate.Enabled = False
                btnUp.Enabled = False
                btnDown.Enabled = False
                cMsgBoxOK("Ok", "Order Status Deleted.", "Delete Complete", False, False)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected status row one place up in both the list and the table.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        MoveListViewItem(lviewOrderStatus, True, "s3ORDERSTATUS", "sORDER")
    End Sub

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        MoveListViewItem(lviewOrderStatus, False, "s3ORDERSTATUS", "sORDER")
    End Sub

    ''' <summary>
    ''' Swaps the selected row with its neighbour in the list and writes both rows' new positions.
    ''' lv must have a selection and a position column at subitem 3, and myFieldName names that
    ''' column. It takes two updates because the neighbour's position is derived from the selected
    ''' row's.
    ''' </summary>
    Private Sub MoveListViewItem(ByRef lv As ListView, ByVal moveUp As Boolean, ByVal myTableName As String, ByVal myFieldName As String)
        Dim myCmdString As String
        Dim myCmd As New OleDb.OleDbCommand
        With myDad
            Try
                With lv
                    Dim temp As String
                    Dim i As Integer
                    ' Reading SelectedItems(0) throws when nothing is selected; the Catch then
                    ' reports an ordering error.
                    Dim idx As Integer = .SelectedItems(0).Index
                    If moveUp Then
                        ' Nothing above the first row, so nothing to do.
                        If idx = 0 Then Exit Sub
                        ' The text is converted to a number for the subtraction and back to text
                        ' by late binding. Moving position 3 up sets it to 2.
                        .SelectedItems(0).SubItems.Item(3).Text = .SelectedItems(0).SubItems.Item(3).Text - 1
                        ' The position is written as a quoted value and matched on the row's own
                        ' SYSID, so only the moving row changes.
                        myCmdString = "UPDATE " & myTableName & " SET " & myFieldName & " = '" & .SelectedItems.Item(0).SubItems.Item(3).Text & "'"
                        myCmdString = myCmdString & " WHERE SYSID='" & .SelectedItems(0).SubItems.Item(0).Text & "'"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = myDad.myOleConnection
                        myCmd.ExecuteScalar()
                        ' Swaps every subitem text, SYSID included, between the two ListViewItems.
                        ' The item objects stay put, so the selected item at idx now shows the
                        ' neighbour's data.
                        For i = 0 To .Items(idx).SubItems.Count - 1
                            temp = .Items(idx - 1).SubItems.Item(i).Text
                            .Items(idx - 1).SubItems.Item(i).Text = .Items(idx).SubItems.Item(i).Text
                            .Items(idx).SubItems.Item(i).Text = temp
                        Next i
                        ' The item at idx now holds the neighbour, whose position text equals the
                        ' value just written (2 in the example); adding one gives 3, its new slot.
                        .SelectedItems(0).SubItems.Item(3).Text = .SelectedItems(0).SubItems.Item(3).Text + 1
                        ' This second update targets the neighbour's SYSID, which now sits in the
                        ' still-selected item at idx.
                        myCmdString = "UPDATE " & myTableName & " SET " & myFieldName & " = '" & .SelectedItems.Item(0).SubItems.Item(3).Text & "'"
                        myCmdString = myCmdString & " WHERE SYSID='" & .SelectedItems(0).SubItems.Item(0).Text & "'"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = myDad.myOleConnection
                        myCmd.ExecuteScalar()
                        ' Selecting the moved row raises SelectedIndexChanged, which refreshes the
                        ' labels and the up/down enabling for its new index.
                        .Items(idx - 1).Selected = True
                        .Refresh()
                        ' Returns focus to the list so the selection stays visible after the
                        ' button click.
                        .Focus()
                    Else
                        ' Nothing below the last row; here the list's own item count is used
                        ' rather than the count field.
                        If idx = lv.Items.Count - 1 Then Exit Sub
                        ' Mirror of the upward case: position 2 moving down becomes 3 and is
                        ' written for the moving row's SYSID.
                        .SelectedItems(0).SubItems.Item(3).Text = .SelectedItems(0).SubItems.Item(3).Text + 1
                        myCmdString = "UPDATE " & myTableName & " SET " & myFieldName & " = '" & .SelectedItems.Item(0).SubItems.Item(3).Text & "'"
                        myCmdString = myCmdString & " WHERE SYSID='" & .SelectedItems(0).SubItems.Item(0).Text & "'"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = myDad.myOleConnection
                        myCmd.ExecuteScalar()
                        ' Swaps all subitem texts with the row below, leaving the neighbour's data
                        ' in the selected item at idx.
                        For i = 0 To .Items(idx).SubItems.Count - 1
                            temp = .Items(idx + 1).SubItems.Item(i).Text
                            .Items(idx + 1).SubItems.Item(i).Text = .Items(idx).SubItems.Item(i).Text
                            .Items(idx).SubItems.Item(i).Text = temp
                        Next i
                        ' The neighbour's text now equals the written value (3); subtracting one
                        ' gives 2, its new slot, written against its own SYSID next.
                        .SelectedItems(0).SubItems.Item(3).Text = .SelectedItems(0).SubItems.Item(3).Text - 1
                        myCmdString = "UPDATE " & myTableName & " SET " & myFieldName & " = '" & .SelectedItems.Item(0).SubItems.Item(3).Text & "'"
                        myCmdString = myCmdString & " WHERE SYSID='" & .SelectedItems(0).SubItems.Item(0).Text & "'"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = myDad.myOleConnection
                        myCmd.ExecuteScalar()
                        ' Selects the moved row in its new place so the handler updates the labels
                        ' and the buttons.
                        .Items(idx + 1).Selected = True
                        .Refresh()
                        .Focus()
                    End If
                End With
            Catch ex As Exception
                ' A failure between the two updates can leave the table and the list out of step,
                ' since neither is rolled back or reloaded here.
                cMsgBoxOK("Ok", "Error Changing Order of Item.", "Error", False, False) ' - gbCode.cMsgBox(enum)
                Exit Sub
            End Try
        End With
    End Sub
    ' **********************************************************************************
    '                               ORDER TYPES LIST
    ' **********************************************************************************
    Private Sub lviewOrderTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewOrderTypes.SelectedIndexChanged
        ' Order types have no position, so only the update and delete buttons are switched on.
        ' Nothing is turned off when the selection clears.
        If lviewOrderTypes.SelectedItems.Count > 0 Then
            ' Populate form details
            lbl2SYSID.Text = (lviewOrderTypes.SelectedItems(0).SubItems.Item(0).Text)
            txt2Code.Text = (lviewOrderTypes.SelectedItems(0).SubItems.Item(1).Text)
            txt2Description.Text = (lviewOrderTypes.SelectedItems(0).SubItems.Item(2).Text)
            btn2Update.Enabled = True
            btn2Del.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected type by the SYSID in lbl2SYSID; with no position column there is no
    ''' renumbering, just a reload.
    ''' </summary>
    Private Sub btn2Del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn2Del.Click
        Dim myCmdString As String
        Dim ans As Long
        ans = cMsgBox("Yes", "No", "Warning: This operation cannot be undone. " & vbNewLine & "Are you sure you want to Delete the selected Order Type?", "Confirm Delete", False, False)
        If ans = 1 Then
            Dim myCmd As New OleDb.OleDbCommand
            With myDad
                Try
                    ' The SYSID is placed unquoted here, unlike the update handlers, which quote
                    ' it.
                    myCmdString = "DELETE FROM s3ORDERTYPES WHERE SYSID=" & lbl2SYSID.Text
                    myCmd.CommandText = myCmdString
                    myCmd.Connection = .myOleConnection
                    myCmd.ExecuteScalar()
                    ' The reload comes before the boxes are cleared, but lbl2SYSID keeps the
                    ' deleted row's id until another row is selected.
                    PopOrderTypes()
                    txt2Code.Text = ""
                    txt2Description.Text = ""
                    btn2Del.Enabled = False
                    btn2Update.Enabled = False
                    cMsgBoxOK("Ok", "Order Type Deleted.", "Delete Complete", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error Deleting Order Type Details.", "Error", False, False) ' - gbCode.cMsgBox(enum)
                    Exit Sub
                End Try
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same duplicate-then-confirm flow as btnSave_Click, but it checks tCODE and inserts no
    ''' position.
    ''' </summary>
    Private Sub btn2Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn2Save.Click
        Dim bOK As Boolean = False
        Dim lCount As Long
        Dim ans As Long
        Dim rs2 As New ADODB.Recordset
        Dim lRecCount2 As Long
        Dim s2SQL As String
        s2SQL = "SELECT * FROM s3ORDERTYPES WHERE tCODE='" & CheckString(txt2Code.Text) & "'"
        rs2.Open(s2SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lRecCount2 = rs2.RecordCount
        rs2.Close()
        lCount = lRecCount2
        ' A count above zero means the code already exists, so the save is refused before any
        ' prompt.
        If lCount > 0 Then
            bOK = True
        End If
        If bOK = True Then
            cMsgBoxOK("Ok", "Order Type already exists.", "Order Type Error", False, False) ' gbCode.cMsgBox(enum)
            Exit Sub
        End If
        If txt2Code.Text <> "" And txt2Description.Text <> "" Then
            ans = cMsgBox("Yes", "No", "Are you sure you want to Save the New Order Type Details?", "Confirm Save", False, False)
            If ans = 1 Then
                Dim myCmdString As String
                Dim myCmd As New OleDb.OleDbCommand
                With myDad
                    Try
                        Dim sDescription As String = CheckString(txt2Description.Text)
                        ' New SYSID from GetNewSeed, used as the only numeric value in the insert.
                        Dim newseed As Long = GetNewSeed(myDad)
                        Dim mySeed As Long = CLng(newseed.ToString)
                        myCmdString = "INSERT INTO s3ORDERTYPES (SYSID,tCODE,tDESCRIPTION) VALUES ("
                        myCmdString = myCmdString & mySeed.ToString & ",'" & CheckString(txt2Code.Text) & "','" & sDescription & "')"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                        PopOrderTypes()
                        txt2Code.Text = ""
                        txt2Description.Text = ""
                        btn2Del.Enabled = False
                        btn2Update.Enabled = False
                        cMsgBoxOK("Ok", "Order Type Saved.", "Save Complete", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error Saving Order Type Details.", "Error", False, False) ' - gbCode.cMsgBox(enum)
                        Exit Sub
                    End Try
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rewrites code and description of the order type whose SYSID is in lbl2SYSID after a Yes
    ''' answer; both boxes must be non-empty.
    ''' </summary>
    Private Sub btn2Update_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn2Update.Click
        Dim ans As Long
        If (txt2Code.Text <> "" And txt2Description.Text <> "") Then
            ans = cMsgBox("Yes", "No", "Are you sure you want to Update the Order Type Details?", "Confirm Update", False, False)
            If ans = 1 Then
                Dim myCmdString As String
                Dim myCmd As New OleDb.OleDbCommand
                With myDad
                    Try
                        Dim sDescription As String = CheckString(txt2Description.Text)
                        myCmdString = "UPDATE s3ORDERTYPES SET tCODE = '" & CheckString(txt2Code.Text) & "', "
                        myCmdString = myCmdString & "tDESCRIPTION ='" & sDescription & "'"
                        myCmdString = myCmdString & " WHERE SYSID='" & lbl2SYSID.Text & "'"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                        ' Reload first so the list shows the new values, then clear the edit boxes
                        ' and disable the row buttons.
                        PopOrderTypes()
                        txt2Code.Text = ""
                        txt2Description.Text = ""
                        btn2Del.Enabled = False
                        btn2Update.Enabled = False
                        cMsgBoxOK("Ok", "Order Type Updated.", "Update Complete", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error Updating Order Type Details.", "Error", False, False) ' - gbCode.cMsgBox(enum)
                        Exit Sub
                    End Try
                End With
            End If
        End If
    End Sub

    ' **********************************************************************************
    '                               ORDER PROGRESS LIST
    ' **********************************************************************************
    Private Sub lviewOrderProgress_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewOrderProgress.SelectedIndexChanged
        ' Progress counterpart of the status selection handler, with the same first-row and
        ' last-row checks against myOrderProgressRecCount.
        If lviewOrderProgress.SelectedItems.Count > 0 Then
            ' Populate form details
            lbl3SYSID.Text = (lviewOrderProgress.SelectedItems(0).SubItems.Item(0).Text)
            txt3Code.Text = (lviewOrderProgress.SelectedItems(0).SubItems.Item(1).Text)
            txt3Description.Text = (lviewOrderProgress.SelectedItems(0).SubItems.Item(2).Text)
            lbl3Order.Text = (lviewOrderProgress.SelectedItems(0).SubItems.Item(3).Text)
            btn3Update.Enabled = True
            btn3Del.Enabled = True
            btn3Up.Enabled = True
            btn3Down.Enabled = True
            If lviewOrderProgress.SelectedItems(0).Index = 0 Then btn3Up.Enabled = False
            ' The last row is at index count - 2; 4 rows give a count of 5 and a last index of 3.
            If lviewOrderProgress.SelectedItems(0).Index + 2 = myOrderProgressRecCount Then btn3Down.Enabled = False
        Else
            btn3Up.Enabled = False
            btn3Down.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Progress counterpart of btnDel_Click: delete by SYSID, then close the gap in oORDER. Here a
    ''' failure is caught and reported instead of escaping the handler.
    ''' </summary>
    Private Sub btn3Del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn3Del.Click
        Dim myCmdString As String
        Dim ans As Long
        Dim MylOrder As Short
        Dim myCount As Short
        Dim i As Short
        ans = cMsgBox("Yes", "No", "Warning: This operation cannot be undone. " & vbNewLine & "Are you sure you want to Delete the selected Progress Code?", "Confirm Delete", False, False)
        If ans = 1 Then
            Dim myCmd As New OleDb.OleDbCommand
            With myDad
                Try
                    ' The renumbering below reads the deleted row's order from lbl3Order, and the
                    ' list is only reloaded after it.
                    myCmdString = "DELETE FROM s3ORDERPROGRESS WHERE SYSID=" & lbl3SYSID.Text
                    myCmd.CommandText = myCmdString
                    myCmd.Connection = .myOleConnection
                    myCmd.ExecuteScalar()
                    ' lbl3Order holds the deleted row's position from the last selection; one past
                    ' it is the first row to shift.
                    MylOrder = CShort(CDbl(lbl3Order.Text) + 1)
                    myCount = myOrderProgressRecCount - 1
                    ' Ascending updates move each later row into the slot freed just before it, so
                    ' positions stay unique at every step.
                    For i = MylOrder To myCount
                        myCmdString = "UPDATE s3ORDERPROGRESS SET oORDER=" & Str(i - 1) & " WHERE oORDER=" & i.ToString
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                    Next i
                    ' Reloading resets myOrderProgressRecCount to the new row count plus one,
                    ' ready for the next save.
                    PopOrderProgress()
                    txt3Code.Text = ""
                    txt3Description.Text = ""
                    lbl3Order.Text = ""
                    btn3Del.Enabled = False
                    btn3Update.Enabled = False
                    btn3Up.Enabled = False
                    btn3Down.Enabled = False
                    cMsgBoxOK("Ok", "Order Progress Deleted.", "Delete Complete", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error Deleting Order Progress Details.", "Error", False, False) ' - gbCode.cMsgBox(enum)
                    Exit Sub
                End Try
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a progress row after rejecting an existing oCODE; its oORDER is the current count,
    ''' placing it last.
    ''' </summary>
    Private Sub btn3Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn3Save.Click
        Dim bOK As Boolean = False
        Dim lCount As Long
        Dim ans As Long
        Dim rs2 As New ADODB.Recordset
        Dim lRecCount2 As Long
        Dim s2SQL As String
        s2SQL = "SELECT * FROM s3ORDERPROGRESS WHERE oCODE='" & CheckString(txt3Code.Text) & "'"
        rs2.Open(s2SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lRecCount2 = rs2.RecordCount
        rs2.Close()
        lCount = lRecCount2
        ' Any match on the code, including an empty code matching '', stops the save with the
        ' exists message.
        If lCount > 0 Then
            bOK = True
        End If
        If bOK = True Then
            cMsgBoxOK("Ok", "Order Progress Code already exists.", "Code Error", False, False) ' gbCode.cMsgBox(enum)
            Exit Sub
        End If
        If txt3Code.Text <> "" And txt3Description.Text <> "" Then
            ans = cMsgBox("Yes", "No", "Are you sure you want to Save the New Order Progress Details?", "Confirm Save", False, False)
            If ans = 1 Then
                Dim myCmdString As String
                Dim myCmd As New OleDb.OleDbCommand
                With myDad
                    Try
                        Dim sDescription As String = CheckString(txt3Description.Text)
                        Dim newseed As Long = GetNewSeed(myDad)
                        Dim mySeed As Long = CLng(newseed.ToString)
                        myCmdString = "INSERT INTO s3ORDERPROGRESS (SYSID,oCODE,oDESCRIPTION,oORDER) VALUES ("
                        myCmdString = myCmdString & mySeed.ToString & ",'" & CheckString(txt3Code.Text) & "','"
                        ' myOrderProgressRecCount is rows plus one, so 4 rows give the new row
                        ' position 5.
                        myCmdString = myCmdString & sDescription & "'," & myOrderProgressRecCount.ToString & ")"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                        PopOrderProgress()
                        txt3Code.Text = ""
                        txt3Description.Text = ""
                        lbl3Order.Text = ""
                        btn3Del.Enabled = False
                        btn3Update.Enabled = False
                        btn3Up.Enabled = False
                        btn3Down.Enabled = False
                        cMsgBoxOK("Ok", "Order Progress Saved.", "Save Complete", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error Saving Order Progress Details.", "Error", False, False) ' - gbCode.cMsgBox(enum)
                        Exit Sub
                    End Try
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rewrites code and description of the progress row in lbl3SYSID; its position is left as it
    ''' is.
    ''' </summary>
    Private Sub btn3Update_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn3Update.Click
        Dim ans As Long
        If (txt3Code.Text <> "" And txt3Description.Text <> "") Then
            ans = cMsgBox("Yes", "No", "Are you sure you want to Update the Order Progress Details?", "Confirm Update", False, False)
            If ans = 1 Then
                Dim myCmdString As String
                Dim myCmd As New OleDb.OleDbCommand
                With myDad
                    Try
                        Dim sDescription As String = CheckString(txt3Description.Text)
                        myCmdString = "UPDATE s3ORDERPROGRESS SET oCODE = '" & CheckString(txt3Code.Text) & "', "
                        myCmdString = myCmdString & "oDESCRIPTION ='" & sDescription & "'"
                        myCmdString = myCmdString & " WHERE SYSID='" & lbl3SYSID.Text & "'"
                        myCmd.CommandText = myCmdString
                        myCmd.Connection = .myOleConnection
                        myCmd.ExecuteScalar()
                        ' The list is reloaded before clearing, and all four row buttons are
                        ' disabled until a new selection.
                        PopOrderProgress()
                        txt3Code.Text = ""
                        txt3Description.Text = ""
                        lbl3Order.Text = ""
                        btn3Del.Enabled = False
                        btn3Update.Enabled = False
                        btn3Up.Enabled = False
                        btn3Down.Enabled = False
                        cMsgBoxOK("Ok", "Order Progress Updated.", "Update Complete", False, False)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error Updating Order Progress Details.", "Error", False, False) ' - gbCode.cMsgBox(enum)
                        Exit Sub
                    End Try
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected progress row up through the shared swap routine using the oORDER column.
    ''' </summary>
    Private Sub btn3Up_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn3Up.Click
        MoveListViewItem(lviewOrderProgress, True, "s3ORDERPROGRESS", "oORDER")
    End Sub

    Private Sub btn3Down_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn3Down.Click
        MoveListViewItem(lviewOrderProgress, False, "s3ORDERPROGRESS", "oORDER")
    End Sub
#Region "Help"
    ''' <summary>
    ''' Shows help for the control under the mouse. Its caption, read by late binding, is used as
    ''' the title, falling back to "Help" when the control has no text property or the text is
    ''' empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myString As String
        Try
            ' Late-bound access throws if the sender has no Text member; the Catch supplies the
            ' default title.
            myString = CStr(sender.text)
        Catch ex As Exception
            myString = "Help"
        End Try
        If myString = "" Then myString = "Help"
        ' Passes the form's name and the control's name, so help can be found per control on this
        ' form.
        ShowHelp(Me.Name, CStr(sender.Name), myDad, myString, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth-first, attaching DoHelp to the MouseHover of every
    ''' control, including those inside containers.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each myControl As Control In ParentCont.Controls
            ' Containers are searched first so their children get the handler too; the container
            ' itself still gets one afterwards.
            If myControl.Controls.Count > 0 Then
                ItterateControls(myControl)
            End If
            Try
                AddHandler myControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next myControl
    End Sub
#End Region

    ''' <summary>
    ''' Runs when the form loads, alongside the skinning handler, so hover help is in place before
    ''' the user can reach any control.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
