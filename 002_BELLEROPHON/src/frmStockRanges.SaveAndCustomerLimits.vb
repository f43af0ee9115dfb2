' Saves a stock range's list price and minimum/maximum limits, and maintains the customer-type
' limit rows attached to that range, all through the shared command object myCMD and the form's
' grids. saveChanges writes the range-level values, then reloads the page and restores grid focus.
' The customer-limits grid handler checks each edit against the range limits and queues accepted
' changes in updateSQL instead of running them. The add and remove buttons insert or delete
' AGSTOCKCUSTLIMIT rows directly, then rebuild the grid and call frmStock.updateMade so the parent
' stock form learns of the change.
Imports ADODB
Imports DevExpress.XtraEditors

Partial Public Class frmStockRanges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless bUpdateMade is set. A blank or "0" size becomes " 1", and blank limits
    ''' become "0", before anything is written. The ? markers are filled from parameters added in
    ''' the same order they appear in the SQL.
    ''' </summary>
    Public Sub saveChanges(ByVal stockID As Integer)
        If bUpdateMade = True Then
            ' The focused range handle is kept because updatePage below reloads the grids and
            ' would otherwise lose the user's position.
            rangesHandle = Me.grdViewRanges.FocusedRowHandle
            Dim strSQL As String = ""
            If Me.txtSize.Text = "0" Or Me.txtSize.Text = "" Then
                Me.txtSize.Text = " 1"
            End If

            If txtMinLimit.Text = "" Then
                txtMinLimit.Text = "0"
            End If
            If txtMaxLimit.Text = "" Then
                txtMaxLimit.Text = "0"
            End If
            myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)

            Dim tranCount As Integer = 0

            ' The list price is saved on its own first. A failure here is reported only when no
            ' supplier row is focused. strSQL keeps this UPDATE so the batch built below runs it
            ' again together with the limit statement.
            strSQL = "UPDATE S3STOCKRANGECOSTING SET SLISTPRICE = ? WHERE SSTOCKID = " & currStockID & " AND SRANGEID = " & rangeID
            myCMD.CommandText = strSQL
            myCMD.Parameters.Clear()
            myCMD.Parameters.AddWithValue("@ListPrice", Me.txtListPrice.Text)
            Try
                myCMD.ExecuteScalar()
            Catch ex As Exception
                If grdViewSuppliers.FocusedRowHandle <= -1 Then
                    myCMD.Parameters.Clear()
                    cMsgBoxOK("OK", "Error updating ranges screen.", "Error", True, True)
                    ' Leaving here skips the reset of bUpdateMade at the end, so the pending
                    ' change is still flagged for the next call.
                    Exit Sub
                End If
            End Try
            myCMD.Parameters.Clear()

            ' Limits are written only when a supplier row is focused. Otherwise only the list
            ' price above is saved before the page refresh.
            If grdViewSuppliers.FocusedRowHandle > -1 Then
                myROW = grdViewSuppliers.GetDataRow(grdViewSuppliers.FocusedRowHandle)
                Dim suppID As Integer = CInt(myROW!sSUPPID)
                If grdViewSuppInfo.FocusedRowHandle > -1 Then
                    updateSuppInfo()
                End If

                ' The filter leaves visible only the customer types whose limit is below the new
                ' range minimum. Any visible row blocks the limit write, so the batch then carries
                ' only the list price UPDATE.
                grdViewCustLimits.ActiveFilterString = "Limit < " & Me.txtMinLimit.Text
                Dim bRowsAffected As Boolean = False
                If grdViewCustLimits.RowCount > 0 Then
                    cMsgBoxOKBig("OK", "OK", "There are customers with a minimum limit below that that you have specified for the selected range, please amend the customer minimum limits before changing the minimum limit for the range.", "Minimum Limits Error")
                    bRowsAffected = True
                End If

                If bRowsAffected = False Then
                    myCMD.CommandText = "SELECT COUNT(MINLIMIT) FROM AGSTOCKRANGELIMIT WHERE SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & Me.rangeID

                    ' The count chooses UPDATE or INSERT, so each stock and range pair keeps a
                    ' single AGSTOCKRANGELIMIT row. A new row takes its key from GetNewSeed.
                    If FixNullInt(myCMD.ExecuteScalar) > 0 Then
                        strSQL += " UPDATE AGSTOCKRANGELIMIT SET MINLIMIT = ?, MAXLIMIT = ? WHERE SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & Me.rangeID & ";"
                    Else
                        strSQL += " INSERT INTO AGSTOCKRANGELIMIT (SYSSTOCKRANGELIMIT, SSTOCKID, SRANGEID, MINLIMIT, MAXLIMIT) VALUES (" & GetNewSeed(myDad) & ", " & frmStock.recordID & ", " & Me.rangeID & ", ?, ?);"
                    End If
                End If

                ' strSQL always holds the list price UPDATE at this point, so this batch always
                ' runs.
                If strSQL <> "" Then
                    myCMD.CommandText = strSQL
                    myCMD.Parameters.Clear()
                    myCMD.Parameters.AddWithValue("@ListPrice", Me.txtListPrice.Text)
                    ' Min and max parameters are added only when a limit statement was appended,
                    ' which keeps the parameter count equal to the number of ? markers.
                    If bRowsAffected = False Then
                        myCMD.Parameters.AddWithValue("@MinLimit", Me.txtMinLimit.Text)
                        myCMD.Parameters.AddWithValue("@MaxLimit", Me.txtMaxLimit.Text)
                    End If
                    Try
                        myCMD.ExecuteScalar()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error updating ranges screen.", "Error", True, True)
                    End Try
                    myCMD.Parameters.Clear()
                End If
            End If
            ' The flag is cleared even if the batch failed, because the catch above only shows a
            ' message.
            bUpdateMade = False

            updatePage(currStockID)

            ' Focus is restored only if the reloaded grid still has that many rows. For example,
            ' saved handle 3 with 2 rows after reload leaves focus where updatePage put it.
            If grdViewRanges.RowCount > rangesHandle Then
                grdViewRanges.FocusedRowHandle = rangesHandle
            End If

            If grdViewSuppliers.RowCount > suppHandle Then
                grdViewSuppliers.FocusedRowHandle = suppHandle
            End If

            If grdViewSuppInfo.RowCount > suppInfoHandle Then
                grdViewSuppInfo.FocusedRowHandle = suppInfoHandle
            End If

            frmStock.updateMade()

        End If

    End Sub

    ''' <summary>
    ''' Runs only while bUpdate is set. This handler only appends statements to updateSQL and never
    ''' runs them, and it enables or disables btnUpdateLimits to match whether the last edit passed.
    ''' </summary>
    Private Sub grdViewCustLimits_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewCustLimits.CellValueChanged
        Dim total As Integer = 0
        Dim ID As String = ""
        Dim intFor As Integer = 0
        If bUpdate = True Then
            myROW = grdViewCustLimits.GetDataRow(e.RowHandle)
            ''~~~~~~ Do the customer limit checks here ~~~~~~
            If e.Column.Name = "colLimit" Then
                ' For example, Limit 5 with Allocated 3 and Current Level 4 gives 5 < 7, which is
                ' rejected. The new value stays in the cell but the update button is disabled.
                If myROW!Limit < myROW!Allocated + myROW("Current Level") Then
                    cMsgBoxOK("OK", "The sum of the allocated and current fields exceed the limit field.", "Error", True, True)
                    btnUpdateLimits.Enabled = False
                Else
                    ' A limit of zero or less passes no further checks and queues nothing.
                    If myROW!Limit > 0 Then 'NEED TO BE GREATER THAN 0
                        grdViewCustLimits.ActiveFilterString = "Limit > 0"
                        'Add up the minimum limit for ALL customers types
                        For intFor = 0 To grdViewCustLimits.RowCount - 1
                            ' Under the "Limit > 0" filter, handles 0 to RowCount-1 cover only the
                            ' visible positive limits. For example, limits 10 and 20 give a total
                            ' of 30.
                            myROW = grdViewCustLimits.GetDataRow(intFor)
                            total += myROW!Limit
                        Next
                        grdViewCustLimits.ActiveFilterString = ""

                        ' With a total of 30, a minimum of 25 and a maximum of 40 accept the edit.
                        ' A minimum of 35 only disables the button, while a maximum of 25 also
                        ' puts the stored limit back into the cell.
                        If total < CDbl(txtMinLimit.Text) Then
                            cMsgBoxOK("OK", "The minimum values of each customer type don't add upto the minimum value specified for this range", "Error", True, True)
                            btnUpdateLimits.Enabled = False
                        ElseIf total > CDbl(txtMaxLimit.Text) Then
                            cMsgBoxOK("OK", "The minimum values of each customer type exceed the maximum value specified for this range", "Error", True, True)
                            ' The row is fetched again because the summing loop left myROW
                            ' pointing at the last visible row, not the edited one.
                            myROW = grdViewCustLimits.GetDataRow(e.RowHandle)
                            myROW!Limit = GetID("Limit", "AGSTOCKCUSTLIMIT", "SYSSTOCKCUSTLIMIT = " & myROW!SYSSTOCKCUSTLIMIT, myDad)
                            btnUpdateLimits.Enabled = False
                        Else
                            myROW = grdViewCustLimits.GetDataRow(e.RowHandle)
                            updateSQL += "UPDATE AGSTOCKCUSTLIMIT SET LIMIT = " & myROW!LIMIT & " WHERE SYSSTOCKCUSTLIMIT = " & myROW!SYSSTOCKCUSTLIMIT & ";"
                            btnUpdateLimits.Enabled = True
                        End If
                    End If
                End If
            ElseIf e.Column.Name = "colCurrentLevel" Or e.Column.Name = "colAllocated" Then
                ' An over-limit edit is undone by reloading both current level and allocated from
                ' the database, found by customer type, stock and range.
                If myROW!Limit < (myROW!Allocated + myROW("Current Level")) Then
                    ID = "ICUSTTYPE = " & myROW!ICUSTTYPE & " AND SSTOCKID = " & myROW!SSTOCKID & " AND SRANGEID = " & myROW!SRANGEID
                    myROW("Current Level") = GetID("Curr", "AGSTOCKCUSTLIMIT", ID, myDad)
                    myROW!Allocated = GetID("ALLOC", "AGSTOCKCUSTLIMIT", ID, myDad)
                    cMsgBoxOK("OK", "The sum of the allocated and current levels exceeds the limit for this customer type.", "Error", True, True)
                    btnUpdateLimits.Enabled = False

                Else
                    updateSQL += "UPDATE AGSTOCKCUSTLIMIT SET ALLOC = " & myROW!Allocated & ", Curr = " & myROW("Current Level") & " WHERE SYSSTOCKCUSTLIMIT = " & myROW!SYSSTOCKCUSTLIMIT & ";"
                    btnUpdateLimits.Enabled = True

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens either the given SQL or the whole table. The table name alone decides which column is
    ''' collected, so any table other than the three listed gives an empty collection.
    ''' </summary>
    Public Function getALL(ByVal table As String, Optional ByVal mySQL As String = "") As Microsoft.VisualBasic.Collection
        Dim myCol As New Microsoft.VisualBasic.Collection
        Dim RS As New ADODB.Recordset
        RS.ActiveConnection = myDad.myConnection
        If mySQL <> "" Then
            RS.Open(mySQL)
        Else
            RS.Open("SELECT * FROM " & table)
        End If

        If RS.EOF = False Then
            RS.MoveFirst()
            Do While RS.EOF = False
                If table = "S3RANGES" Then
                    myCol.Add(RS.Fields("RRANGENAME").Value)
                ElseIf table = "S3CUSTOMERTYPES" Then
                    myCol.Add(RS.Fields("DESCRIPTION").Value)
                ElseIf table = "S3SUPPLIERS" Then
                    myCol.Add(RS.Fields("SCOMPANYNAME").Value)
                End If
                RS.MoveNext()
            Loop
        End If

        RS.Close()
        Return myCol
    End Function

    ''' <summary>
    ''' Requires access rights and at least one range row. New customer types are attached to the
    ''' focused range with limit, current and allocated all set to 0.
    ''' </summary>
    Private Sub btnAddCustType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustType.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then
            If grdViewRanges.RowCount > 0 Then
                myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
                Dim strSQL As String
                Dim loopCount As Integer = 0

                Dim checkRANGE As Integer = CInt(myROW!RangeID)
                strSQL = "SELECT CODE, DESCRIPTION FROM S3CUSTOMERTYPES ORDER BY DESCRIPTION"
                Dim coll As New Microsoft.VisualBasic.Collection
                Dim ID As Integer = 0
                coll = ShowLookupGridMultiSelect(myDad, strSQL, "DESCRIPTION", "CODE", True, 0)
                strSQL = ""

                TextEdit1.Text = ""
                If coll.Count > 0 Then
                    ' A first pick of "ALL", in any letter case, is replaced by every customer
                    ' type description from getALL.
                    If coll.Item(1).ToString.ToUpper = "ALL" Then
                        coll = getALL("S3CUSTOMERTYPES", "")
                    End If
                    For loopCount = 1 To coll.Count
                        ' Each chosen item is a description, with single quotes doubled, and is
                        ' turned into its SYSID. Types already on this stock and range are
                        ' skipped.
                        ID = GetID("SYSID", "S3CUSTOMERTYPES", "DESCRIPTION = '" & Replace(Convert.ToString(coll.Item(loopCount)), "'", "''") & "'", myDad)
                        If checkCustTypeAdded(frmStock.recordID, checkRANGE, ID) = False Then
                            strSQL += "INSERT INTO AGSTOCKCUSTLIMIT (SYSSTOCKCUSTLIMIT, ICUSTTYPE, SSTOCKID, SRANGEID, LIMIT, Curr, ALLOC) VALUES "
                            strSQL += "(" & GetNewSeed(myDad) & ", " & ID & ", " & frmStock.recordID & ", " & checkRANGE & ", 0, 0, 0)"
                        End If
                    Next
                End If
                If strSQL <> "" Then
                    myCMD.CommandText = strSQL
                    Try
                        myCMD.ExecuteScalar()
                        ' The grid is rebuilt and the parent form is notified only when the insert
                        ' succeeds.
                        popCustLimitGrid(frmStock.recordID, checkRANGE)
                        frmStock.updateMade()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error adding new customer types.", "Error", False, False)
                    End Try

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when at least one S3STOCKSUPPS row matches the supplier, stock and range.
    ''' </summary>
    Public Function checkSupplierAdded(ByVal stockID As Integer, ByVal rangeID As Integer, ByVal supplierID As Integer) As Boolean
        myCMD.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKSUPPS WHERE SSUPPID = " & supplierID & " AND SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
        If FixNullInt(myCMD.ExecuteScalar) > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns True when the customer type is already on the stock and range, so callers can avoid
    ''' inserting it twice.
    ''' </summary>
    Public Function checkCustTypeAdded(ByVal stockID As Integer, ByVal rangeID As Integer, ByVal custID As Integer) As Boolean
        myCMD.CommandText = "SELECT COUNT(ICUSTTYPE) FROM agSTOCKCUSTLIMIT WHERE ICUSTTYPE = " & custID & " AND SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
        If FixNullInt(myCMD.ExecuteScalar) > 0 Then
            Return True
        End If
        Return False
    End Function

    Private Sub btnRemCustTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemCustTypes.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then
            ' Filtering to ticked rows makes the visible handles stand for exactly the rows picked
            ' for removal.
            grdViewCustLimits.ActiveFilterString = "[Check] = True"
            Dim hasAlloc As Boolean = False
            Dim intFor As Integer = 0
            Dim strSQL As String = ""
            If grdViewCustLimits.RowCount > 0 Then
                If cMsgBox("OK", "Cancel", "Please confirm that you wish to remove the ticked customer types from this range?", "Confirm Customer Type Removal", False, False) = vbOK Then
                    ' The loop runs backwards because unticking an allocated row drops it from the
                    ' filtered view. Going from the end keeps the handles not yet visited pointing
                    ' at the same rows.
                    For intFor = grdViewCustLimits.RowCount - 1 To 0 Step -1
                        myROW = grdViewCustLimits.GetDataRow(intFor)
                        ' A customer type with any allocation is unticked and kept. Only
                        ' unallocated rows get a DELETE.
                        If myROW!Allocated > 0 Then
                            cMsgBoxOK("OK", "The customer type " & myROW("Customer Type") & " has been allocated therefore this will not be removed.", "Error", True, True)
                            myROW!Check = False
                        Else
                            strSQL += "DELETE FROM AGSTOCKCUSTLIMIT WHERE SYSSTOCKCUSTLIMIT = " & myROW!SYSSTOCKCUSTLIMIT & ";"
                        End If
                    Next
                    If strSQL.Length > 0 Then
                        myCMD.CommandText = strSQL
                        Try
                            myCMD.ExecuteScalar()
                            ' The range ID is read from the first ticked row while the grid still
                            ' shows its old data, before popCustLimitGrid reloads it.
                            myROW = grdViewCustLimits.GetDataRow(0)
                            Call popCustLimitGrid(frmStock.recordID, CInt(myROW!sRangeID))
                            Call sumAllocAndCurrent(frmStock.recordID, CInt(myROW!sRangeID))
                            frmStock.updateMade()
                        Catch ex As Exception
                            cMsgBoxOK("OK", "Error removing selected customer types.", "Error", True, True)
                        End Try
                    End If
                End If
                ' The filter is cleared on both the confirm and cancel paths, so the full customer
                ' list shows again.
                grdViewCustLimits.ActiveFilterString = ""
            Else
                grdViewCustLimits.ActiveFilterString = ""
                cMsgBoxOK("OK", "There are no selected customer types to remove.", "Error", True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds no behaviour to key presses in the customer-limits grid.
    ''' </summary>
    Private Sub grdViewCustLimits_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdViewCustLimits.KeyDown
    End Sub

End Class
