' Closes out worktop batches, searches colours and worktop stock codes, adds offcut stock, lists
' open batches and shows the batch lines for a sales order. Marking a batch done works through the
' list box held in myGlobalBox. If the panel's "LL" caption starts with "Offcut", it first deletes
' the offcut row. It then flags each piece line's batch row and order detail, and finally disposes
' the panel. Both search buttons use ShowLookUp, which writes the chosen ID into the hidden
' tbSYSCOL or tbSYSCODE box; btAdd needs both before it inserts an offcut. Opening the batch tab
' fills the grid of unfinished batches, double-clicking a row loads that batch into the plan tab,
' and at load every control is given a hover handler that opens help.
Partial Public Class frmWorktops
    Inherits System.Windows.Forms.Form

    Private Structure myBox
        Public myCol As Long
        Public myProd As Long
        Public myLen As Double
    End Structure

    ''' <summary>
    ''' Deleting the offcut always comes before the three updates for each piece. Any failed
    ''' statement exits at once, so the panel is disposed only when every statement has succeeded.
    ''' </summary>
    Private Sub MarkAsDoneToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkAsDoneToolStripMenuItem1.Click
        If myGlobalBox Is Nothing Or tbBatchNo.Text = "" Then
            cMsgBoxOK("OK", "Make sure a vaild batch is selected", "Error on print", True, True)
        Else
            ' The list box's parent must contain a control named "LL"; if Find returns an empty
            ' array, indexing it with (0) throws.
            If Mid$(myGlobalBox.Parent.Controls.Find("LL", True)(0).Text, 1, 6) = "Offcut" Then

                For i As Int16 = 0 To myGlobalBox.Items.Count - 1
                    Dim sLine As String = myGlobalBox.Items(i)
                    If Mid$(sLine, 1, 7) = "Off Cut" Then
                        Try
                            ' The key comes from characters 11 to 30 of the "LL" caption, cut at the
                            ' colour name that follows it, not from the list line, so every "Off
                            ' Cut" line deletes the row with that same SYSID.
                            myItemSYSID = Trim$(Mid$(myGlobalBox.Parent.Controls.Find("LL", True)(0).Text, 11, 20))
                            ' Appending a space makes sure InStr finds a position even when the
                            ' trimmed text has no space, so "4711 Oak" gives "4711" and "4711"
                            ' stays "4711".
                            myItemSYSID = Mid(myItemSYSID, 1, InStr(myItemSYSID & " ", " ") - 1)
                            Dim myCommand As New OleDb.OleDbCommand()
                            Dim strSQL As String = "DELETE FROM s3WORKOFFCUTS WHERE SYSID=?"
                            myCommand.Connection = myDad.myOleConnection
                            myCommand.CommandText = strSQL
                            myCommand.Parameters.AddWithValue("SYSID", myItemSYSID)
                            ' ExecuteScalar only runs the DELETE here; its return value is
                            ' ignored.
                            myCommand.ExecuteScalar()
                        Catch ex As Exception
                            cMsgBoxOK("OK", ex.ToString, "Error on delete", True, True)
                            Exit Sub
                        End Try
                    End If
                Next
            End If
            ' Each piece line carries the order-detail SYSID after its first "|", trimmed and cut
            ' to 20 characters, so "Top 3000 | 12345" gives "12345". Lines without "|" are
            ' skipped.
            For i As Int16 = 0 To myGlobalBox.Items.Count - 1
                Dim sLine As String = myGlobalBox.Items(i)
                ' Lines such as headings or offcut captions that have no "|" are not piece lines
                ' and get no updates.
                If InStr(sLine, "|") = 0 Then Continue For
                ' Each of the three updates has its own Try. A failed statement shows a message
                ' and stops the rest, leaving the batch panel open.
                Try
                    Dim myCommand As New OleDb.OleDbCommand()
                    ' wDONE holds the text 'TRUE'. The open-batch grid query keeps only rows where
                    ' wDone='False', so a batch drops off that grid once all its rows have been
                    ' marked.
                    Dim strSQL As String = "UPDATE s3WORKTOPBATCH SET wDONE='" & "TRUE" & "' WHERE wORDDET=?"
                    myCommand.Connection = myDad.myOleConnection
                    myCommand.CommandText = strSQL
                    myCommand.Parameters.AddWithValue("wORDDET", Trim$(Mid$(sLine, InStr(sLine, "|") + 1, 20)))
                    myCommand.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("OK", ex.ToString, "Error on update", True, True)
                    Exit Sub
                End Try
                Try
                    Dim myCommand As New OleDb.OleDbCommand()
                    ' The same ID from the list line is used as SYSID in s3ORDERDETAIL, so the
                    ' batch row and its order detail are flagged together.
                    Dim strSQL As String = "UPDATE s3ORDERDETAIL SET sDRAWERSMADE='" & "TRUE" & "' WHERE SYSID=?"
                    myCommand.Connection = myDad.myOleConnection
                    myCommand.CommandText = strSQL
                    myCommand.Parameters.AddWithValue("SYSID", Trim$(Mid$(sLine, InStr(sLine, "|") + 1, 20)))
                    myCommand.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("OK", ex.ToString, "Error on update", True, True)
                    Exit Sub
                End Try

                Try
                    Dim myCommand As New OleDb.OleDbCommand()
                    ' The progress value is the s3GBCode.cnstPACKED constant, built into the SQL
                    ' text rather than passed as a parameter.
                    Dim strSQL As String = "UPDATE s3ORDERDETAIL SET sDETPROG=" & s3GBCode.cnstPACKED & " WHERE SYSID=?"
                    myCommand.Connection = myDad.myOleConnection
                    myCommand.CommandText = strSQL
                    myCommand.Parameters.AddWithValue("SYSID", Trim$(Mid$(sLine, InStr(sLine, "|") + 1, 20)))
                    myCommand.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("OK", ex.ToString, "Error on update", True, True)
                    Exit Sub
                End Try

            Next
            ' Disposing the list box's parent removes the whole batch panel from the form.
            myGlobalBox.Parent.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Builds picker columns from a comma list and shows the picker. It writes the first column of
    ''' the chosen row into myControl and returns an ID; with no selection, Return Nothing on a Long
    ''' gives 0, and callers treat 0 as "nothing chosen".
    ''' </summary>
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myControl As Control) As Long
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim i As Int16
        Dim LV As New ListView
        Dim tempString As String

        i = 0 : tempString = ""
        ' For "Colour,Code,ID", "Colour" and "Code" are added at width 40 when their commas are
        ' reached, and "ID" is added at width 15 on the last character. An empty myColumns adds no
        ' columns.
        For i = 1 To Len(myColumns)
            If Mid$(myColumns, i, 1) <> "," Then
                tempString += Mid$(myColumns, i, 1)
            Else
                LV.Columns.Add(tempString, 40, HorizontalAlignment.Left)
                tempString = ""
            End If
            If i = Len(myColumns) Then
                LV.Columns.Add(tempString, 15, HorizontalAlignment.Left)
            End If
        Next

        Dim myListview As ListView = DbPickerNoTick("Please Select an Item", myDad.myConnection, LV, mySQL, False)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        If myListview.SelectedItems.Count > 0 Then
            ' The colour and worktop queries put their ID third (SYSID, sSTOCKID), so those boxes
            ' return SubItems(2). Any other control returns the second column, converted
            ' implicitly to Long.
            If myControl.Name = "tbColor" Or myControl.Name = "tbWorktop" Then
                myControl.Text = myListview.SelectedItems(0).SubItems(0).Text
                Return CLng(myListview.SelectedItems(0).SubItems(2).Text)
            Else
                myControl.Text = myListview.SelectedItems(0).SubItems(0).Text
                Return myListview.SelectedItems(0).SubItems(1).Text
            End If
        End If
        Return Nothing
    End Function

    Private Sub btColSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColSearch.Click
        Dim myReturn As Long = 0
        ' An empty box lists every colour. Otherwise the text, after CheckString, is matched as a
        ' substring of either the code or the name.
        If tbColor.Text = "" Then
            myReturn = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS ORDER BY cCODE ASC", "Colour,Code,ID", tbColor)
            If myReturn <> 0 Then
                ' tbSYSCOL holds the colour SYSID that btAdd inserts as COLOUR.
                tbSYSCOL.Text = myReturn.ToString
            End If
        Else
            myReturn = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cCODE LIKE '%" & CheckString(tbColor.Text) & "%' OR cNAME LIKE '%" & CheckString(tbColor.Text) & "%' ORDER BY cCODE ASC", "Colour,Code,ID", tbColor)
            If myReturn <> 0 Then
                tbSYSCOL.Text = myReturn.ToString
            End If
        End If
    End Sub

    Private Sub btSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearch.Click
        Dim myReturn As Long = 0
        If tbWorktop.Text = "" Then
            ' Only stock whose type has sTYPECODE '14' is offered; the returned sSTOCKID becomes
            ' the PART of a new offcut.
            myReturn = ShowLookUp("SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE=s3STOCKTYPES.SYSID WHERE s3STOCKTYPES.sTYPECODE='14' ORDER BY sOURCODE ASC", "Code,Description,StockID", tbWorktop)
            If myReturn <> 0 Then
                tbSYSCODE.Text = myReturn.ToString
            End If
        Else
            myReturn = ShowLookUp("SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE=s3STOCKTYPES.SYSID WHERE s3STOCKTYPES.sTYPECODE='14' AND (sOURCODE LIKE '%" & CheckString(tbWorktop.Text) & "%' OR sSHORTDESC LIKE '%" & CheckString(tbWorktop.Text) & "%') ORDER BY sOURCODE ASC", "Code,Description,StockID", tbWorktop)
            If myReturn <> 0 Then
                tbSYSCODE.Text = myReturn.ToString
            End If

        End If
    End Sub

    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click
        ' All three boxes must be filled. tbSYSCOL and tbSYSCODE are set only by a lookup that
        ' returned a non-zero ID.
        If Not tbAddLength.Text = "" And Not tbSYSCOL.Text = "" And Not tbSYSCODE.Text = "" Then
            Try
                ' The key filter allows several dots, so text like "1.2.3" makes CDbl throw, and
                ' the Catch below reports it.
                Dim myLength As Double = CDbl(tbAddLength.Text)
                Dim bCanContinue As Boolean = True
                ' The limit includes 4.1 itself: 4.1 is accepted and 4.2 is refused with a
                ' message, with nothing inserted.
                If myLength > 4.1 Then
                    cMsgBoxOK("Ok", "You are trying to Add a Worktop Length greater than 4.1 metres. This cannot be done!", "Length Error", False, False)
                    bCanContinue = False
                End If
                If bCanContinue Then
                    Dim mySysColor As String = tbSYSCOL.Text
                    Dim mySysCode As String = tbSYSCODE.Text
                    ' The new SYSID comes from GetNewSeed and is built into the text. The offcut
                    ' starts with USED set to 'FALSE'.
                    Dim mySQL As String = "INSERT INTO s3WORKOFFCUTS (SYSID,LENGTH,COLOUR,PART,USED) VALUES (" & GetNewSeed(myDad).ToString & ",?,?,?," & "'FALSE')"
                    Dim mycommand As New OleDb.OleDbCommand
                    mycommand.Connection = myDad.myOleConnection
                    mycommand.CommandText = mySQL
                    mycommand.Parameters.AddWithValue("LENGTH", myLength)
                    mycommand.Parameters.AddWithValue("COLOUR", mySysColor)
                    mycommand.Parameters.AddWithValue("PART", mySysCode)
                    mycommand.ExecuteScalar()
                    ' Clearing the IDs as well as the visible text means the next offcut needs
                    ' fresh lookups before btAdd accepts it.
                    tbAddLength.Text = ""
                    tbSYSCOL.Text = ""
                    tbSYSCODE.Text = ""
                    tbWorktop.Text = ""
                    tbColor.Text = ""

                    ' RefreshOffCuts runs only after the insert has succeeded.
                    RefreshOffCuts()
                End If

            Catch ex As Exception
                cMsgBoxOK("OK", ex.ToString, "Error on add", True, True)
            End Try

        Else
            cMsgBoxOK("OK", "Fill in the fields", "Error on add", True, True)
        End If

    End Sub

    Private Sub tbAddLength_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbAddLength.KeyPress
        ' Digits, Enter, the dot and control keys such as Backspace pass through; any other key is
        ' replaced with Chr(0) instead of being typed.
        If Char.IsNumber(e.KeyChar) Or e.KeyChar = Chr(13) Or e.KeyChar = "." Or Char.IsControl(e.KeyChar) Then
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub tbColor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbColor.KeyPress
        ' Pressing Enter in the box runs the colour search with the typed text as the filter.
        If Asc(e.KeyChar) = 13 Then btColSearch.PerformClick()
    End Sub

    Private Sub tbWorktop_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbWorktop.KeyPress
        If Asc(e.KeyChar) = 13 Then btSearch.PerformClick()
    End Sub

    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' Runs on every click of the tab control while TabPage2 is selected, so the grid is
        ' requeried each time.
        If TabControl1.SelectedTab Is TabPage2 Then
            ' One row per batch that still has a row with wDone='False' joined to an order type.
            ' Earliest Date is the first non-null sACTDATE in style 3 (dd/mm/yy). Batch Type is
            ' the highest lDESC. Total Tops counts all of the batch's rows and Tops Left counts
            ' the unfinished ones.
            Dim mySQL As String = "SELECT DISTINCT a.wBATCH as [Batch No], (SELECT   TOP 1 CONVERT(CHAR(11),s3ORDERINFO.sACTDATE,3) FROM s3WORKTOPBATCH INNER JOIN s3ORDERDETAIL ON s3WORKTOPBATCH.wORDDET = s3ORDERDETAIL.SYSID INNER JOIN s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID WHERE s3WORKTOPBATCH.wBATCH=a.wBATCH and sACTDATE is not null ORDER BY sACTDATE) as [Earliest Date], (SELECT   TOP 1 s3ORDERTYPELEVEL3.lDESC FROM s3WORKTOPBATCH INNER JOIN s3ORDERDETAIL ON s3WORKTOPBATCH.wORDDET = s3ORDERDETAIL.SYSID INNER JOIN s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID INNER JOIN s3ORDERTYPE ON s3ORDERDETAIL.sORDERID = s3ORDERTYPE.sORDID INNER JOIN s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID WHERE s3WORKTOPBATCH.wBATCH=a.wBATCH ORDER BY lDESC DESC) as [Batch Type], (SELECT   COUNT(SYSID) FROM s3WORKTOPBATCH WHERE s3WORKTOPBATCH.wBATCH=a.wBATCH ) as [Total Tops], (SELECT   COUNT(SYSID) FROM s3WORKTOPBATCH WHERE s3WORKTOPBATCH.wBATCH=a.wBATCH and wDone='False' ) as [Tops Left] FROM s3WORKTOPBATCH a INNER JOIN s3ORDERDETAIL ON a.wORDDET = s3ORDERDETAIL.SYSID INNER JOIN s3ORDERTYPE ON s3ORDERDETAIL.sORDERID = s3ORDERTYPE.sORDID INNER JOIN s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID Where wDone='False'"
            Dim myAdapter As New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            Dim myData As New DataTable("Customer Orders")
            myAdapter.Fill(myData)
            dgvBatch.DataSource = myData

        End If
    End Sub

    Private Sub lvOrders_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBatch.CellContentDoubleClick

    End Sub

    Private Sub tbLength_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLength.TextChanged

    End Sub

    ''' <summary>
    ''' Enter starts the batch lookup only when the box is not empty.
    ''' </summary>
    Private Sub txtSOBatch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSOBatch.KeyDown
        If Not txtSOBatch.Text = "" Then
            If e.KeyCode = Keys.Enter Then
                btnShowBatchStat.PerformClick()
            End If
        End If
    End Sub

    Private Sub txtSOBatch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSOBatch.KeyPress
        ' Keys for which AllowNumber returns True are marked handled, so they do not reach the
        ' box.
        If AllowNumber(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub txtSOBatch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSOBatch.TextChanged

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        pBatchStat.Visible = False
    End Sub

    Private Sub btnShowBatchStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowBatchStat.Click
        If txtSOBatch.Text <> "" Then
            ShowBatchStat()
        End If
    End Sub

    ''' <summary>
    ''' Lists every batch row for the sales order in txtSOBatch. CLng throws on text that is not
    ''' numeric, and nothing here catches it. The keyset cursor makes RecordCount available for the
    ''' empty check.
    ''' </summary>
    Private Sub ShowBatchStat()
        Dim sSQL As String = ""
        Dim rsBatchSearch As New ADODB.Recordset

        sSQL = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3WORKTOPBATCH.wLen, s3WORKTOPBATCH.wBATCH, "
        ' A null wDONE counts as not done, and only the text 'True' counts as done.
        sSQL = sSQL & "CASE WHEN isnull(s3WORKTOPBATCH.wDONE, 'false')= 'True' THEN 'Done' ELSE 'Not Done' END AS DONE, "
        ' OFFCUT is "Yes" for any non-zero wOFF; a null wOFF counts as 0.
        sSQL = sSQL & "CASE WHEN isnull(s3WORKTOPBATCH.wOFF, 0) = 0 THEN 'No' ELSE 'Yes' END AS OFFCUT "
        sSQL = sSQL & "FROM s3WORKTOPBATCH LEFT OUTER JOIN "
        ' The left join keeps batch rows that have no matching stock description; their code
        ' column is then blank.
        sSQL = sSQL & "s3STOCKDESCRIPTION ON s3WORKTOPBATCH.wPart = s3STOCKDESCRIPTION.sSTOCKID "
        sSQL = sSQL & "WHERE (s3WORKTOPBATCH.wSONO = " & CLng(txtSOBatch.Text).ToString & ")"

        rsBatchSearch.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
        Try
        lvBatchStat.Items.Clear()

        If rsBatchSearch.RecordCount > 0 Then
            rsBatchSearch.MoveFirst()
            While rsBatchSearch.EOF = False
                Dim sOURCODE As String = rsBatchSearch.Fields("sOURCODE").Value.ToString
                Dim lstLine As New ListViewItem(sOURCODE)
                lstLine.SubItems.Add(rsBatchSearch.Fields("wLen").Value.ToString)
                lstLine.SubItems.Add(rsBatchSearch.Fields("wBATCH").Value)
                lstLine.SubItems.Add(rsBatchSearch.Fields("DONE").Value)
                lstLine.SubItems.Add(rsBatchSearch.Fields("OFFCUT").Value)
                lvBatchStat.Items.Add(lstLine)
                rsBatchSearch.MoveNext()
            End While

            ' The panel is shown only when at least one row was found.
            pBatchStat.Visible = True
        Else
            cMsgBoxOK("Ok", "SO" & txtSOBatch.Text & " was not Found in any Batch's.", "Not Found", False, False)
        End If
        Finally
            ' Finally closes the recordset whether the list fills or throws.
            rsBatchSearch.Close()
        End Try

    End Sub

    Private Sub dgvBatch_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBatch.CellContentClick

    End Sub

    Private Sub dgvBatch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBatch.DoubleClick
        If dgvBatch.SelectedRows.Count > 0 Then
            Try
                ' The first grid column is Batch No. A failure while loading shows a message,
                ' clears the batch number, and the tab then stays unchanged.
                tbBatchNo.Text = CStr(dgvBatch.SelectedRows(0).Cells(0).Value)
                LoadMyBatch()
                TabControl1.SelectedTab = tpPlan
            Catch ex As Exception
                tbBatchNo.Text = ""
                cMsgBoxOK("OK", ex.ToString, "Error on load", True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Hover handler for every control. It uses the control's text as the help key and falls back
    ''' to "Help" when reading Text fails or the text is empty. Name and text are read late-bound
    ''' from sender.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim myKey As String
        Try
            myKey = CStr(sender.text)
        Catch ex As Exception
            myKey = "Help"
        End Try
        If myKey = "" Then myKey = "Help"
        ShowHelp(Me.Name, CStr(sender.Name), myDad, myKey, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first, so nested controls get the handler as well. Each
    ''' call adds a handler again, so running it twice would open help twice on each hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each ctl As Control In ParentCont.Controls
            If ctl.Controls.Count > 0 Then
                ItterateControls(ctl)
            End If
            Try
                AddHandler ctl.MouseHover, _
                AddressOf DoHelp
            Catch ex As Exception

            End Try


        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Runs once when the form loads, so controls added later get no help handler.
        ItterateControls(Me)
    End Sub

End Class
