' Sends a manufacturing cut list to a saw. Each cut-list row becomes an s3SAWLIST row under one
' batch number. The matching order BOM lines are then linked to that batch in s3ORDERBATCH and
' deleted. Ticked missing items take the same insert path with MISSING set to 'TRUE', and are then
' removed from s3ORDERMISSING. A set of stock helpers reads s3STOCKLEVELS through s3STOCKCOLOURS
' and adjusts the on-order and allocated counts by reading, adding or subtracting, and writing
' back. Both send handlers share one reused OleDb command, insert all rows before deleting any,
' and skip the deletes for rows whose insert threw.
Partial Public Class frmManuCutList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes over lvCutList. The first pass writes one s3SAWLIST row per item. The
    ''' second pass, only for items whose insert did not throw, links the item's orders to the batch
    ''' and removes their BOM lines. The lists are reloaded after both passes.
    ''' </summary>
    Private Sub tbSendToSaw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSendToSaw.Click
        tbSendToSaw.Enabled = False
        ' Two separate seed calls supply the batch number and the batch sequence. Both stay fixed
        ' for the whole click, so every saw row written here carries the same pair, and
        ' myBatchNewNo is also the batch value written into s3ORDERBATCH.
        Dim myBatchNewNo As Long = s3GBCode.GetNewBatchSeed(myDad)
        Dim myBatchSeqNo As Long = s3GBCode.GetNewBatchSeed(myDad)
        Dim myItem As ListViewItem
        Dim mySql As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim isserv As String
        ' Collects the cut-list items whose saw insert threw, so that the second pass leaves their
        ' BOM lines and batch links untouched.
        Dim failedItems As New System.Collections.Generic.List(Of ListViewItem)
        ' One command object serves every statement in both passes, so its text and parameters are
        ' replaced before each execution.
        myCommand.Connection = myDad.myOleConnection
        For Each myItem In lvCutList.Items

            ' The display mode decides the column set: a Range row also carries RANGEID from
            ' sub-item 7. For any other mode no saw row is written for the item, and the item is
            ' not added to failedItems.
            If globGroupdispType = "Colour" Then
                ' UCase makes the match case-insensitive, so "Service" or "service" both write the
                ' literal 'TRUE' into MISSING, and any other type writes 'FALSE'.
                If UCase(cbType.Text) = "SERVICE" Then
                    isserv = "TRUE"
                Else
                    isserv = "FALSE"
                End If

                mySql = "INSERT INTO s3SAWLIST (SYSID,SAW,COLOUR,PART,MATERIAL,QTY,CUTSTATUS,DATEADDED,TIMEADDED,USERADDED,BATCHNO,BATCHSEQ,MISSING) VALUES"

                ' OleDb binds ? placeholders by position, not by name, so the five AddWithValue
                ' calls below must stay in the order SAW, COLOUR, PART, MATERIAL, QTY. SYSID,
                ' CUTSTATUS 1, the user, the batch values and MISSING are written into the text
                ' directly. The time uses a 24-hour clock, so 3:05:09 PM is stored as 15:05:09.
                mySql = mySql & "(" & s3GBCode.GetNewSeed(myDad).ToString & ",?,?,?," _
                    & "?,?,1,'" _
                    & Format(Now, "MM/dd/yyyy") & "','" _
                    & Format(Now, "HH:mm:ss") & "'," & myDad.UserId.ToString & "," _
                    & myBatchNewNo.ToString & "," & myBatchSeqNo.ToString & ",'" & isserv & "')"

                myCommand.CommandText = mySql
                ' Without this Clear, the previous item's values would stay in the collection and
                ' shift every positional binding.
                myCommand.Parameters.Clear()
                ' The saw comes from the hidden field's text. Colour, part and material are taken
                ' from the sub-item Tags, and the quantity from the visible text of sub-item 3.
                myCommand.Parameters.AddWithValue("?", Me.hiddenSawToSendList.Text.ToString)
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(0).Tag)
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(1).Tag)
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(2).Tag)
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(3).Text)

                Try
                    ' ExecuteScalar only runs the insert here; its return value is not read.
                    myCommand.ExecuteScalar()
                Catch exp As Exception
                    failedItems.Add(myItem)
                    ' The name lookups only serve the message. If either lookup throws, no message
                    ' is shown, but the item is already recorded in failedItems.
                    Try
                        Dim StockID As String = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & myItem.SubItems(1).Tag.ToString, myDad)
                        Dim ColorName As String = s3GBCode.GetText("cNAME", "s3COLOURS", "SYSID=" & myItem.SubItems(0).Tag.ToString, myDad)
                        s3GBCode.cMsgBoxOK("Ok", "The part " & StockID & " in colour " & ColorName & " was not sent to " & Me.SawToSendDropDown.Text & " as there was an error.", "Error", False, False)
                    Catch
                    End Try
                End Try
            ElseIf globGroupdispType = "Range" Then
                If UCase(cbType.Text) = "SERVICE" Then
                    isserv = "TRUE"
                Else
                    isserv = "FALSE"
                End If

                mySql = "INSERT INTO s3SAWLIST (SYSID,SAW,COLOUR,PART,MATERIAL,QTY,CUTSTATUS,DATEADDED,TIMEADDED,USERADDED,BATCHNO,BATCHSEQ,MISSING, RANGEID) VALUES"

                ' Builds the same row as the Colour branch, with RANGEID added as a sixth
                ' placeholder. That is why its value is bound last.
                mySql = mySql & "(" & s3GBCode.GetNewSeed(myDad).ToString & ",?,?,?," _
                    & "?,?,1,'" _
                    & Format(Now, "MM/dd/yyyy") & "','" _
                    & Format(Now, "HH:mm:ss") & "'," & myDad.UserId.ToString & "," _
                    & myBatchNewNo.ToString & "," & myBatchSeqNo.ToString & ",'" & isserv & "', ?)"

                myCommand.CommandText = mySql
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("?", Me.hiddenSawToSendList.Text.ToString)
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(0).Tag)
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(1).Tag)
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(2).Tag)
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(3).Text)
                ' RANGEID is bound as the string form of sub-item 7's Tag.
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(7).Tag.ToString)

                Try
                    myCommand.ExecuteScalar()
                Catch exp As Exception
                    failedItems.Add(myItem)
                    Try
                        Dim StockID As String = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & myItem.SubItems(1).Tag.ToString, myDad)
                        Dim ColorName As String = s3GBCode.GetText("cNAME", "s3COLOURS", "SYSID=" & myItem.SubItems(0).Tag.ToString, myDad)
                        s3GBCode.cMsgBoxOK("Ok", "The part " & StockID & " in colour " & ColorName & " was not sent to " & Me.SawToSendDropDown.Text & " as there was an error.", "Error", False, False)
                    Catch
                    End Try
                End Try
            End If
        Next
        ' This loop starts only after every saw row is in. In each row the batch link is made
        ' before the delete, because the link is selected from the s3ORDERBOM rows that the delete
        ' then removes.
        ' Only the orders the cut list was drawn from are linked to the batch and give up their BOM
        ' lines: each statement below ends with that condition and takes its values after its own.
        Dim sListed As String = ListedOrders()
        For Each myItem In lvCutList.Items
            ' Skips items whose saw insert threw: no batch link is made for them, and their BOM
            ' lines stay in place.
            If failedItems.Contains(myItem) Then Continue For
            Dim myCOLOR As String = myItem.SubItems(0).Tag.ToString
            Dim myCOLORORIGINAL As String = myItem.SubItems(0).Tag.ToString
            ' With Batch All ticked, myCOLOR is "-1" and the link insert below matches the part in every colour.
            If cbBatchAll.Checked = True Then myCOLOR = "-1"
            ' SELECT DISTINCT gives one s3ORDERBATCH row per matching order. Each row holds the
            ' batch number, the quantity text bound to the first ?, and 0. The bindings follow in
            ' this order: quantity, colour (only when Batch All is unticked), part, then the
            ' listed-order values.
            mySql = "INSERT INTO s3ORDERBATCH SELECT DISTINCT ORDERID," & myBatchNewNo.ToString & ",?,0 FROM s3ORDERBOM WHERE " & IIf(cbBatchAll.Checked, "", "COLORID=? AND ") & "PARTID=?" & sListed
            myCommand.CommandText = mySql
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("?", myItem.SubItems(3).Text)
            If cbBatchAll.Checked = False Then myCommand.Parameters.AddWithValue("?", myCOLOR)
            myCommand.Parameters.AddWithValue("?", myItem.SubItems(1).Tag)
            AddListedOrders(myCommand)
            Try
                myCommand.ExecuteScalar()
            Catch exp As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Inserting ORDER BATCH data.", "Error", False, False)
                ' Skipping to the next item here leaves the BOM lines in place when their batch
                ' link could not be written.
                Continue For
            End Try

            ' The delete uses the same filter as the link insert. For colour 12 and part 40 with
            ' Batch All unticked, only the colour-12 lines for part 40 go; with it ticked, part
            ' 40's lines go in every colour.
            If cbBatchAll.Checked = False Then
                mySql = "DELETE FROM s3ORDERBOM WHERE COLORID=? AND PARTID=?" & sListed
                myCommand.CommandText = mySql
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("?", myCOLOR)
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(1).Tag)
                AddListedOrders(myCommand)
                Try
                    myCommand.ExecuteScalar()
                Catch exp As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Deleting ORDER BOM data.", "Error", False, False)
                End Try
            Else
                mySql = "DELETE FROM s3ORDERBOM WHERE PARTID=?" & sListed
                myCommand.CommandText = mySql
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(1).Tag)
                AddListedOrders(myCommand)
                Try
                    myCommand.ExecuteScalar()
                Catch exp As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Deleting ORDER BOM data.", "Error", False, False)
                End Try
            End If
        Next
        RefreshList()
        RefreshCutList()
        tbSendToSaw.Enabled = True
    End Sub
    ''' <summary>
    ''' Returns the free quantity of a stock item in a colour, read from the first s3STOCKLEVELS row
    ''' reached through s3STOCKCOLOURS. The query is built by concatenating the two Long ids.
    ''' </summary>
    Private Function CheckAvail(ByVal mySTOCKID As Long, ByVal myCOLORID As Long) As Short
        Dim myRS As New ADODB.Recordset
        Dim RetVal As Short = 0
        Dim tmpStr As String = ""
        Dim SqlString As String = "SELECT TOP 1 * FROM s3STOCKLEVELS INNER JOIN s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID=s3STOCKCOLOURS.SYSID where s3STOCKCOLOURS.sCOLOURID=" & myCOLORID.ToString & " AND s3STOCKLEVELS.sStockID=" & mySTOCKID.ToString
        myRS.Open(SqlString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            myRS.MoveFirst()
            ' Only a row with sMAXLEVEL above 1 yields a figure. With current 10, allocated 4 and
            ' on order 3 the result is 10 - 4 + 3 = 9; a lower maximum level yields 0.
            If myRS.Fields("sMAXLEVEL").Value > 1 Then
                RetVal = myRS.Fields("sCURRENT").Value - myRS.Fields("sallocated").Value + myRS.Fields("sONORDER").Value
            Else
                RetVal = 0
            End If
        Catch exp As Exception
            Try
                tmpStr = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & mySTOCKID.ToString, myDad)
            Catch exp1 As Exception
            End Try
            MsgBox("Error in CheckAvail Procedure. " & tmpStr)
        End Try
        ' The recordset is closed after both the success path and the error path before the value
        ' is returned.
        myRS.Close()
        Return RetVal
    End Function
    ''' <summary>
    ''' Returns sONORDER from the same stock-level row CheckAvail reads, or 0 after showing a
    ''' message when the read fails.
    ''' </summary>
    Private Function CheckOnOrder(ByVal mySTOCKID As Long, ByVal myCOLORID As Long) As Short
        Dim myRS As New ADODB.Recordset
        Dim RetVal As Short = 0
        Dim tmpStr As String = ""
        Dim SqlString As String = "SELECT TOP 1 * FROM s3STOCKLEVELS INNER JOIN s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID=s3STOCKCOLOURS.SYSID where s3STOCKCOLOURS.sCOLOURID=" & myCOLORID.ToString & " AND s3STOCKLEVELS.sStockID=" & mySTOCKID.ToString
        myRS.Open(SqlString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            myRS.MoveFirst()
            RetVal = myRS.Fields("sONORDER").Value
        Catch exp As Exception
            Try
                tmpStr = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & mySTOCKID.ToString, myDad)
            Catch exp1 As Exception
            End Try
            MsgBox("Error in CheckOnOrderProcedure. " & tmpStr)
        End Try
        myRS.Close()
        Return RetVal
    End Function
    ''' <summary>
    ''' Returns sAllocated from the same stock-level row, or 0 after showing a message when the read
    ''' fails.
    ''' </summary>
    Private Function CheckAllocated(ByVal mySTOCKID As Long, ByVal myCOLORID As Long) As Short
        Dim myRS As New ADODB.Recordset
        Dim RetVal As Short = 0
        Dim tmpStr As String = ""
        Dim SqlString As String = "SELECT TOP 1 * FROM s3STOCKLEVELS INNER JOIN s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID=s3STOCKCOLOURS.SYSID where s3STOCKCOLOURS.sCOLOURID=" & myCOLORID.ToString & " AND s3STOCKLEVELS.sStockID=" & mySTOCKID.ToString
        myRS.Open(SqlString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            myRS.MoveFirst()
            RetVal = myRS.Fields("sAllocated").Value
        Catch exp As Exception
            Try
                tmpStr = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & mySTOCKID.ToString, myDad)
            Catch exp1 As Exception
            End Try
            MsgBox("Error in CheckAllocatedProcedure. " & tmpStr)
        End Try
        myRS.Close()
        Return RetVal
    End Function
    ''' <summary>
    ''' Maps a stock id and colour id to the SYSID of their s3STOCKCOLOURS row.
    ''' s3STOCKLEVELS.sCOLOURID holds that SYSID, not the colour id itself, as the join in
    ''' CheckAvail shows. On failure it shows a message and returns 0.
    ''' </summary>
    Private Function GetStockCOLOURID(ByVal mySTOCKID As Long, ByVal myCOLORID As Long) As Long
        Dim myRS As New ADODB.Recordset
        Dim RetVal As Long = 0
        Dim tmpStr As String = ""
        Dim SqlString As String = "SELECT SYSID FROM s3STOCKCOLOURS where sCOLOURID=" & myCOLORID.ToString & " AND sStockID=" & mySTOCKID.ToString
        myRS.Open(SqlString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            myRS.MoveFirst()
            RetVal = myRS.Fields("SYSID").Value
        Catch exp As Exception
            Try
                tmpStr = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & mySTOCKID.ToString, myDad)
            Catch
            End Try
            MsgBox("Error in GETSTOCKCOLOURID. " & tmpStr)
        End Try
        myRS.Close()
        Return RetVal
    End Function
    ''' <summary>
    ''' Adds to the stored on-order and allocated counts by reading the current value, adding the
    ''' argument and writing the sum back. An argument of zero or below leaves that count unchanged.
    ''' With 5 on order and onorder 3, sONORDER becomes 8.
    ''' </summary>
    Private Sub UpdateStock(ByVal onorder As Short, ByVal allocated As Short, ByVal StockID As Long, ByVal colourID As Long)
        Dim newVal As Short
        If onorder > 0 Then
            Dim Curm As Integer = CheckOnOrder(StockID, colourID)
            newVal = Curm + onorder
            Dim updateCommand As New System.Data.OleDb.OleDbCommand
            ' The colour argument is translated through GetStockCOLOURID, because s3STOCKLEVELS
            ' keys on the stock-colour SYSID. Any lookup message appears before the update runs.
            Dim strUpdate As String = "UPDATE s3STOCKLEVELS SET sONORDER=" & newVal.ToString & " where sCOLOURID=" & GetStockCOLOURID(StockID, colourID).ToString & " AND sStockID=" & StockID.ToString
            updateCommand.Connection = myDad.myOleConnection
            updateCommand.CommandText = strUpdate
            Try
                ' Update errors are shown in a message. If GetStockCOLOURID returned 0, the update filters on
                ' sCOLOURID=0.
                updateCommand.ExecuteScalar()
            Catch exp As Exception
                MsgBox("Error in UpdateStock Procedure. " & exp.Message)
            End Try
        End If
        ' The allocated count follows the same read, add and write steps, using CheckAllocated and
        ' its own command.
        If allocated > 0 Then
            Dim Curm As Integer = CheckAllocated(StockID, colourID)
            Dim allocv As Short = Curm + allocated
            Dim updateCommand1 As New System.Data.OleDb.OleDbCommand
            Dim strUpdate As String = "UPDATE s3STOCKLEVELS SET sALLOCATED=" & allocv.ToString & " where sCOLOURID=" & GetStockCOLOURID(StockID, colourID).ToString & " AND sStockID=" & StockID.ToString
            updateCommand1.Connection = myDad.myOleConnection
            updateCommand1.CommandText = strUpdate
            Try
                updateCommand1.ExecuteScalar()
            Catch exp As Exception
                MsgBox("Error in UpdateStock Procedure. " & exp.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors UpdateStock but subtracts. The result is not limited at zero, so removing more than
    ''' is recorded stores a negative count.
    ''' </summary>
    Private Sub RemoveStock(ByVal onorder As Short, ByVal allocated As Short, ByVal StockID As Long, ByVal colourID As Long)
        Dim newVal As Short
        If onorder > 0 Then
            Dim Curm As Integer = CheckOnOrder(StockID, colourID)
            ' With 8 on order and onorder 3, the stored value becomes 5.
            newVal = Curm - onorder
            Dim updateCommand As New System.Data.OleDb.OleDbCommand
            Dim strUpdate As String = "UPDATE s3STOCKLEVELS SET sONORDER=" & newVal.ToString & " where sCOLOURID=" & GetStockCOLOURID(StockID, colourID).ToString & " AND sStockID=" & StockID.ToString
            updateCommand.Connection = myDad.myOleConnection
            updateCommand.CommandText = strUpdate
            Try
                updateCommand.ExecuteScalar()
            Catch exp As Exception
                MsgBox("Error in RemoveStock Procedure. " & exp.Message)
            End Try
        End If
        If allocated > 0 Then
            Dim Curm As Integer = CheckAllocated(StockID, colourID)
            Dim allocv As Short = Curm - allocated
            Dim updateCommand1 As New System.Data.OleDb.OleDbCommand
            Dim strUpdate As String = "UPDATE s3STOCKLEVELS SET sALLOCATED=" & allocv.ToString & " where sCOLOURID=" & GetStockCOLOURID(StockID, colourID).ToString & " AND sStockID=" & StockID.ToString
            updateCommand1.Connection = myDad.myOleConnection
            updateCommand1.CommandText = strUpdate
            Try
                updateCommand1.ExecuteScalar()
            Catch exp As Exception
                MsgBox("Error in RemoveStock Procedure. " & exp.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Selects every row of the lvOrders grid by index.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        Dim i As Short = 0
        For i = 0 To lvOrders.Rows.Count - 1
            lvOrders.Rows(i).Selected = True
        Next i
    End Sub

    Private Sub DeselectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAllToolStripMenuItem.Click
        Dim i As Short = 0
        For i = 0 To lvOrders.Rows.Count - 1
            lvOrders.Rows(i).Selected = False
        Next i
    End Sub

    ''' <summary>
    ''' Flips each row's selection, so selected rows become unselected and the rest become selected.
    ''' </summary>
    Private Sub InvertSelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertSelectionToolStripMenuItem.Click
        Dim i As Short = 0
        For i = 0 To lvOrders.Rows.Count - 1
            If lvOrders.Rows(i).Selected = True Then
                lvOrders.Rows(i).Selected = False
            Else
                lvOrders.Rows(i).Selected = True
            End If
        Next i
    End Sub


    ''' <summary>
    ''' Reloads the order, cut and missing lists on each tick. Ticking cbHold freezes all three
    ''' lists.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If cbHold.Checked = False Then
            RefreshList()
            RefreshCutList()
            RefreshMissingList()
        End If
    End Sub

    ''' <summary>
    ''' Shared by lvCutList, lvMatlist and lvMissing. Because sender is typed Object,
    ''' ListViewItemSorter and Sorting are resolved late-bound at run time, and the comparer gets
    ''' the clicked column and the control's current Sorting value.
    ''' </summary>
    Private Sub lvOrders_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvCutList.ColumnClick, lvMatlist.ColumnClick, lvMissing.ColumnClick

        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object. Setting this property immediately sorts the 
        ' ListView using the ListViewItemComparer object.
        sender.ListViewItemSorter = New s3GBCode.ListViewItemComparer(e.Column, sender.Sorting)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sends only the ticked missing items. Each one gets a saw row first, and the s3ORDERMISSING
    ''' rows are deleted only after every insert has been tried.
    ''' </summary>
    Private Sub btSendMissing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSendMissing.Click
        If Me.lvMissing.CheckedItems.Count > 0 Then
            Me.btSendMissing.Enabled = False
            Dim myCommand As New OleDb.OleDbCommand
            ' As in the cut-list send, both seeds are drawn once, so every missing item sent in
            ' this click shares the same batch number and sequence.
            Dim myBatchNewNo As Long = s3GBCode.GetNewBatchSeed(myDad)
            Dim myBatchSeqNo As Long = s3GBCode.GetNewBatchSeed(myDad)
            Dim mySql As String
            Dim failedMissing As New System.Collections.Generic.List(Of ListViewItem)
            myCommand.Connection = myDad.myOleConnection
            For Each lvNewItem As ListViewItem In Me.lvMissing.Items
                If lvNewItem.Checked = True Then
                    'LOAD IN SAW LIST FOR MISSING
                    mySql = "INSERT INTO s3SAWLIST (SYSID,SAW,COLOUR,PART,MATERIAL,QTY,CUTSTATUS,DATEADDED,TIMEADDED,USERADDED,BATCHNO,BATCHSEQ,MISSING,RANGEID) VALUES"
                    ' MISSING is always 'TRUE' here, whatever cbType shows. RANGEID is the sixth
                    ' placeholder, bound last from sub-item 7's Tag.
                    mySql = mySql & "(" & s3GBCode.GetNewSeed(myDad).ToString & ",?,?,?," _
                    & "?,?,1,'" _
                    & Format(Now, "MM/dd/yyyy") & "','" _
                    & Format(Now, "HH:mm:ss") & "'," & myDad.UserId.ToString & "," _
                    & myBatchNewNo.ToString & "," & myBatchSeqNo.ToString & ",'TRUE',?)"
                    myCommand.CommandText = mySql
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("?", Me.hiddenSawToSendList.Text.ToString)
                    myCommand.Parameters.AddWithValue("?", lvNewItem.SubItems(0).Tag)
                    myCommand.Parameters.AddWithValue("?", lvNewItem.SubItems(1).Tag)
                    myCommand.Parameters.AddWithValue("?", lvNewItem.SubItems(2).Tag)
                    myCommand.Parameters.AddWithValue("?", lvNewItem.SubItems(3).Text)
                    myCommand.Parameters.AddWithValue("?", lvNewItem.SubItems(7).Tag)
                    Try
                        ' A failed insert is reported, and that row is kept out of the deletes
                        ' below.
                        myCommand.ExecuteScalar()
                    Catch exp As Exception
                        failedMissing.Add(lvNewItem)
                        s3GBCode.cMsgBoxOK("Ok", "A ticked missing item was not sent to " & Me.SawToSendDropDown.Text & " as there was an error.", "Error", False, False)
                    End Try
                End If
            Next

            'END LOAD IN SAW LIST FOR MISSING

            For Each lvNewItem As ListViewItem In Me.lvMissing.Items
                ' The delete filters only on colour and part, so it removes every s3ORDERMISSING
                ' row with that pair, not just one order's row.
                If lvNewItem.Checked = True AndAlso Not failedMissing.Contains(lvNewItem) Then
                    ' DELETE MISSING ITEM
                    mySql = "DELETE FROM s3ORDERMISSING WHERE COLORID=? AND PARTID=?"
                    myCommand.CommandText = mySql
                    myCommand.Parameters.Clear()
                    myCommand.Parameters.AddWithValue("?", lvNewItem.SubItems(0).Tag)
                    myCommand.Parameters.AddWithValue("?", lvNewItem.SubItems(1).Tag)
                    Try
                        myCommand.ExecuteScalar()
                    Catch exp As Exception
                        s3GBCode.cMsgBoxOK("Ok", "Error Deleting ORDER MISSING data.", "Error", False, False)
                    End Try
                End If
            Next
            ' Only the order and cut lists are reloaded here; lvMissing is reloaded by the timer
            ' tick.
            RefreshList()
            RefreshCutList()
            Me.btSendMissing.Enabled = True
        Else
            ' Nothing is written when no item is ticked.
            s3GBCode.cMsgBoxOK("Ok", "There are no Missing Items Ticked to Send.", "Send Ticked Missing", False, False)
        End If
    End Sub

    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        ' While loadin is True the button does nothing.
        If loadin = False Then
            RefreshList()
            RefreshCutList()
        End If
    End Sub
End Class
