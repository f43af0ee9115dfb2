' Keeps per-range costing for the stock item held in iStockSYSCODE up to date. The handlers remove
' ticked ranges together with their supplier, range-supply and range-level rows. They also copy
' ranges and suppliers from another product code, push one cost or list price into every range,
' and raise or lower a price field by a percentage or a fixed amount. Writes run as OleDb commands
' on myDad.myOleConnection, while reads use ADODB recordsets on myDad.myConnection. Most handlers
' then call UpdateRANGES to rebuild the range list from the database. A final handler adds a
' bill-of-materials component found by its code.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each ticked row this deletes four kinds of row. It removes the costing row and the
    ''' supplier rows, both found by the costing SYSID in subitem 3. It removes the s3STOCKSUPPS and
    ''' s3STOCKRANGELEVELS rows, both found by this stock id and the range id taken from subitem 4.
    ''' All rows for all ticked ranges go in one transaction, so a single failure undoes the whole
    ''' removal.
    ''' </summary>
    Private Sub btRemoveSelectedRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveSelectedRanges.Click
        If lvRanges.CheckedItems.Count > 0 Then
            ' Work goes ahead only when cMsgBox returns 1, which is the first ("Yes") button here.
            If cMsgBox("Yes", "No", "This will also Remove any Associated Supplier Information. Are you sure you want to Remove the ticked Ranges?", "Confirm Removal", False, False) = 1 Then
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Dim cnt As Integer = 0
                Dim bFailed As Boolean = False
                Dim trans As OleDbTransaction = Nothing
                Try
                    Dim cmd As New OleDbCommand
                    ' Each command run on the connection while this transaction is open must carry
                    ' it in cmd.Transaction, or OleDb refuses to execute it.
                    trans = myDad.myOleConnection.BeginTransaction()
                    cmd.Transaction = trans
                    ' This walks every item and tests Checked, so cnt indexes Items directly
                    ' rather than the CheckedItems collection.
                    For cnt = 0 To lvRanges.Items.Count - 1
                        If lvRanges.Items(cnt).Checked Then

                            cmd.CommandText = "DELETE FROM s3STOCKRANGECOSTING WHERE SYSID=" & lvRanges.Items(cnt).SubItems(3).Text
                            cmd.Connection = myDad.myOleConnection
                            cmd.ExecuteScalar()

                            cmd.CommandText = "DELETE FROM s3STOCKSUPPS WHERE sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID = " & lvRanges.Items(cnt).SubItems(4).Text
                            cmd.Connection = myDad.myOleConnection
                            cmd.ExecuteScalar()

                            ' Supplier cost rows point at the costing row through sRANGECOSTID, so
                            ' they are matched on the same SYSID deleted just above.
                            cmd.CommandText = "DELETE FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & lvRanges.Items(cnt).SubItems(3).Text
                            cmd.Connection = myDad.myOleConnection
                            cmd.ExecuteScalar()

                            cmd.CommandText = "DELETE FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID = " & lvRanges.Items(cnt).SubItems(4).Text
                            cmd.Connection = myDad.myOleConnection
                            cmd.ExecuteScalar()
                        End If
                    Next
                    ' Commits only after every ticked row has been processed. An exception at any
                    ' row skips this line and goes to the rollback.
                    trans.Commit()
                Catch
                    bFailed = True
                    ' trans is still Nothing if BeginTransaction itself failed. Any rollback error
                    ' is swallowed so that the user message below still appears.
                    If trans IsNot Nothing Then
                        Try
                            trans.Rollback()
                        Catch
                        End Try
                    End If
                    cMsgBoxOK("Ok", "There was an Error Removing the selected Ranges.", "Error", False, False)
                End Try
                ' The list is refreshed on both success and failure, so it shows the committed
                ' state or the rolled-back state.
                UpdateRANGES(iStockSYSCODE)
                UpdateUserMod()
                Windows.Forms.Cursor.Current = Cursors.Default
                If Not bFailed Then
                    cMsgBoxOK("Ok", "The ticked Ranges were Removed.", "Delete Confirmed", False, False)
                End If
            End If
            ' The timeout counter is reset whenever there were ticked rows, even if the user
            ' answered No.
            iTimeOut = iTimeOutInterval
        End If
    End Sub

    ''' <summary>
    ''' Copies ranges from the product whose sOURCODE matches tbUpdateCode. A range is copied only
    ''' if this stock item does not already have it; existing ranges are skipped untouched. Each
    ''' copied range gets a new costing row, copies of its s3STOCKSUPPS links, copies of its
    ''' s3STOCKSUPPLIERS cost rows tied to the new costing SYSID, and range levels from
    ''' AddRangeLevels. These inserts run without a transaction, so rows written before an error
    ''' remain.
    ''' </summary>
    Private Sub btUpdateFromColours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdateFromColours.Click
        If Trim(tbUpdateCode.Text) <> "" Then
            If cMsgBox("Yes", "No", "Are you sure you want to Add all the Range and Supplier information from a '" & tbUpdateCode.Text & "' to the current Product?", "Confirm Add Ranges", False, False) = 1 Then
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Dim rs As New ADODB.Recordset
                Dim rsSUPPS As New ADODB.Recordset
                Dim rsspp As New ADODB.Recordset
                Dim rsINSERT As New ADODB.Recordset
                Dim mySQL As String = ""
                Dim cmd3 As New OleDb.OleDbCommand
                Dim cmd2 As New OleDb.OleDbCommand
                Dim AddedSomething As Boolean = False
                ' Reads every costing row of every stock item that carries the entered code. The
                ' joined sOURCODE column comes along with the costing fields.
                mySQL = "SELECT a.*,b.sOURCODE FROM s3STOCKRANGECOSTING a INNER JOIN s3STOCKDESCRIPTION b ON a.sSTOCKID=b.sSTOCKID WHERE b.sOURCODE=" & StringFix(tbUpdateCode.Text)
                rs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                Try
                    ' A count of zero is reported as an unknown product code. This also happens
                    ' when the code exists but has no costing rows.
                    If rs.RecordCount > 0 Then
                        rs.MoveFirst()
                        Do While Not rs.EOF
                            ' Checks whether the current item already has this range; only a count
                            ' below 1 leads to a copy.
                            mySQL = "SELECT * FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & rs.Fields("sRANGEID").Value.ToString
                            rsspp.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                            If rsspp.RecordCount < 1 Then
                                AddedSomething = True
                                ' The new SYSID is kept because the copied supplier cost rows
                                ' below use it as their sRANGECOSTID.
                                Dim SYSID As String = GetNewSeed(myDad).ToString

                                ' Only list price and lead time are carried over from the source
                                ' row; cost price is not copied.
                                cmd2.CommandText = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sLISTPRICE,sSTOCKID,sRANGEID,sLEADTIME) VALUES (" & SYSID.ToString & "," & rs.Fields("sLISTPRICE").Value.ToString & "," & iStockSYSCODE.ToString & "," & rs.Fields("sRANGEID").Value.ToString & "," & rs.Fields("sLEADTIME").Value.ToString & ")"
                                cmd2.Connection = myDad.myOleConnection
                                cmd2.ExecuteScalar()

                                ' Supplier links are read by the source stock id but inserted
                                ' under iStockSYSCODE.
                                mySQL = "SELECT * FROM s3STOCKSUPPS WHERE sSTOCKID=" & rs.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & rs.Fields("sRANGEID").Value.ToString
                                rsSUPPS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                                If rsSUPPS.RecordCount > 0 Then
                                    rsSUPPS.MoveFirst()
                                    Do While Not rsSUPPS.EOF
                                        Dim SID As String = GetNewSeed(myDad).ToString
                                        ' OleDb placeholders are positional, so the single ? takes
                                        ' the one sDEFAULT parameter. Clear is needed because cmd3
                                        ' is reused for every row.
                                        cmd3.CommandText = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES (" & SID & "," & rsSUPPS.Fields("sSUPPID").Value.ToString & "," & rsSUPPS.Fields("sRANGEID").Value.ToString & "," & iStockSYSCODE.ToString & ",?)"
                                        cmd3.Parameters.Clear()
                                        cmd3.Parameters.AddWithValue("@sDEFAULT", rsSUPPS.Fields("sDEFAULT").Value.ToString)
                                        cmd3.Connection = myDad.myOleConnection
                                        cmd3.ExecuteScalar()
                                        cmd3.Dispose()
                                        rsSUPPS.MoveNext()
                                    Loop
                                End If
                                rsSUPPS.Close()

                                ' Supplier cost rows belong to the source costing row through its
                                ' SYSID.
                                mySQL = "SELECT * FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & rs.Fields("SYSID").Value.ToString
                                rsINSERT.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                                If rsINSERT.RecordCount > 0 Then
                                    Dim SUPPCODE As String = ""
                                    Dim SUPPDESC As String = ""
                                    rsINSERT.MoveFirst()
                                    Do While Not rsINSERT.EOF
                                        ' When chkboxMadeIn is ticked, every copied supplier row
                                        ' gets this product's own code and short description
                                        ' instead of the source supplier's values.
                                        If chkboxMadeIn.Checked = True Then
                                            SUPPCODE = lProductCode.Text
                                            SUPPDESC = lShortDesc.Text
                                        Else
                                            SUPPCODE = FixNull(rsINSERT.Fields("sSUPPCODE").Value)
                                            SUPPDESC = FixNull(rsINSERT.Fields("sSUPPDESC").Value)
                                        End If

                                        Dim SYSIDT As String = GetNewSeed(myDad).ToString

                                        ' The two ? placeholders are filled in the order the
                                        ' parameters are added: sSUPPCODE first, then sSUPPDESC.
                                        ' Reordering these lines would swap the stored values.
                                        cmd3.Parameters.Clear()
                                        cmd3.Parameters.AddWithValue("@sSUPPCODE", SUPPCODE)
                                        cmd3.Parameters.AddWithValue("@sSUPPDESC", SUPPDESC)
                                        ' The date of cost is written as MM/dd/yyyy text. Null
                                        ' quantities become numbers through FixNullInt before they
                                        ' are concatenated.
                                        cmd3.CommandText = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sPACKTYPE,sREQQTY) VALUES (" & SYSIDT.ToString & "," & rsINSERT.Fields("sSUPPLIERID").Value.ToString & ",?,?," & rsINSERT.Fields("sRETAILCOST").Value.ToString & "," & rsINSERT.Fields("sCOMMCOST").Value.ToString & "," & rsINSERT.Fields("sLEADTIME").Value.ToString & ",'" & Format(rsINSERT.Fields("sDATEOFCOST").Value, "MM/dd/yyyy") & "'," & SYSID.ToString & "," & FixNullInt(rsINSERT.Fields("sMINORDQTY").Value).ToString & "," & FixNullInt(rsINSERT.Fields("sPACKSIZE").Value).ToString & "," & FixNullInt(rsINSERT.Fields("sPACKTYPE").Value).ToString & "," & FixNullInt(rsINSERT.Fields("sREQQTY").Value).ToString & ")"
                                        cmd3.Connection = myDad.myOleConnection
                                        cmd3.ExecuteScalar()
                                        cmd3.Dispose()
                                        rsINSERT.MoveNext()
                                    Loop
                                End If
                                rsINSERT.Close()

                                AddRangeLevels(iStockSYSCODE.ToString, rs.Fields("sRANGEID").Value.ToString)

                            End If
                            ' rsspp is closed on each pass so that it can be reopened for the next
                            ' source range.
                            rsspp.Close()
                            rs.MoveNext()
                        Loop
                        UpdateRANGES(iStockSYSCODE)

                        iTimeOut = iTimeOutInterval

                        If AddedSomething = True Then
                            UpdateUserMod()
                            cMsgBoxOK("Ok", "The Range and Supplier information from a '" & tbUpdateCode.Text & "' was Added.", "Add Ranges Complete", False, False)
                        Else
                            cMsgBoxOK("Ok", "No Ranges were Added as they already exist on the Product.", "Add Ranges Aborted", False, False)
                        End If
                    Else
                        cMsgBoxOK("Ok", "The Product Code '" & tbUpdateCode.Text & "' does not exist. Operation Aborted.", "Invalid Product Code", False, False)
                    End If

                Catch exx As Exception
                    If (rsspp.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsspp.Close()
                    If (rsSUPPS.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsSUPPS.Close()
                    If (rsINSERT.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsINSERT.Close()
                    cMsgBoxOK("Ok", "There was an Error in Adding the Ranges from the Product.", "Error", False, False)
                End Try
                rs.Close()
                Windows.Forms.Cursor.Current = Cursors.Default
            End If
        Else
            cMsgBoxOK("Ok", "You must Enter a Product Code to Copy the Ranges from.", "No Code", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Writes the retail cost into column 1 of every range row. It then deletes every costing row
    ''' for this stock item and reinserts each one from the list values, all inside one transaction.
    ''' Reinserting with the original SYSIDs keeps the supplier rows that point to them through
    ''' sRANGECOSTID linked.
    ''' </summary>
    Private Sub btCopyCosttoAllRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopyCosttoAllRanges.Click

        If cMsgBox("Yes", "No", "Are you Sure?", "Copy 'Cost Price' to all ranges?", False, False) = 1 Then

            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim cnt As Integer = 0
            For cnt = 0 To lvRanges.Items.Count - 1
                ' Mid from position 2 drops the first character of lRetCost, and Val reads the
                ' number that follows. For example "£12.50" gives 12.5, which is stored as "12.5".
                lvRanges.Items(cnt).SubItems(1).Text = Val(Mid(lRetCost.Text, 2, lRetCost.Text.Length - 1)).ToString
            Next

            Dim cmd As New OleDbCommand
            Dim trans As OleDbTransaction = myDad.myOleConnection.BeginTransaction()
            cmd.CommandText = "DELETE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & iStockSYSCODE.ToString
            cmd.Connection = myDad.myOleConnection
            cmd.Transaction = trans
            Try
                ' A failed delete is reported, but the inserts still run in the same transaction.
                cmd.ExecuteScalar()
            Catch ex As Exception
                cMsgBox("Ok", "Cancel", ex.ToString, "Problem in delete X12364456386", False, False)
            End Try


            cmd.Dispose()

            Dim cmd2 As New OleDbCommand
            Dim bRolledBack As Boolean = False
            For cnt = 0 To lvRanges.Items.Count - 1
                Try
                    ' The insert takes its values from these columns: 3 for SYSID, 1 for cost, 2
                    ' for list price, 5 for range id, 6 for the date (parsed by CDate and written
                    ' as MM/dd/yyyy), 7 for sSUPID and 4 for lead time.
                    cmd2.CommandText = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sCOSTPRICE,sLISTPRICE,sSTOCKID,sRANGEID,sDATEOFCOST,sSUPID,sLEADTIME) VALUES (" & lvRanges.Items(cnt).SubItems(3).Text & "," & lvRanges.Items(cnt).SubItems(1).Text & "," & lvRanges.Items(cnt).SubItems(2).Text & "," & iStockSYSCODE.ToString & "," & lvRanges.Items(cnt).SubItems(5).Text & ",'" & Format(CDate(lvRanges.Items(cnt).SubItems(6).Text), "MM/dd/yyyy") & "'," & lvRanges.Items(cnt).SubItems(7).Text & "," & lvRanges.Items(cnt).SubItems(4).Text & ")"
                    cmd2.Connection = myDad.myOleConnection
                    cmd2.Transaction = trans
                    cmd2.ExecuteScalar()
                Catch ex As Exception
                    cMsgBox("Ok", "Cancel", ex.ToString, "Problem in delete X1254635386", False, False)
                    ' The first failed insert rolls back the delete and every earlier insert, then
                    ' stops the loop.
                    trans.Rollback()
                    bRolledBack = True
                    Exit For
                End Try
            Next
            ' Commits only when no insert failed, so the table ends up either fully replaced or
            ' untouched by the inserts.
            If Not bRolledBack Then trans.Commit()
            cmd2.Dispose()
            UpdateRANGES(iStockSYSCODE)
            Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sets sLISTPRICE on every costing row of this stock item to the value in lLpInR. That text
    ''' must convert with CDbl. Empty text skips the handler without a message.
    ''' </summary>
    Private Sub btCopyPricetoAllRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopyPricetoAllRanges.Click

        If lLpInR.Text <> "" Then
            If cMsgBox("Yes", "No", "Are yo Sure you want to Copy this Price?", "Confirm Price Copy", False, False) = 1 Then
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Dim cmd As New OleDb.OleDbCommand
                cmd.CommandText = "UPDATE s3STOCKRANGECOSTING SET sLISTPRICE=" & CDbl(lLpInR.Text).ToString & " WHERE sSTOCKID=" & iStockSYSCODE.ToString
                cmd.Connection = myDad.myOleConnection
                cmd.ExecuteScalar()
                cmd.Dispose()
                UpdateRANGES(iStockSYSCODE)
                UpdateUserMod()
                cMsgBoxOK("Ok", "The Price was copied to all the Ranges.", "Copy Complete", False, False)
                Windows.Forms.Cursor.Current = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adjusts myField on this stock item's costing rows for every range listed in lvRangeSel.
    ''' addSub is placed straight into the SQL between the field and the amount. With rbPerc ticked,
    ''' the amount is the row's own value divided by 100 and multiplied by NumericUpDown1, rounded
    ''' to 0 or 2 decimals depending on cbRound; otherwise the amount is NumericUpDown1 itself. For
    ''' example, 47.30 at 10% gives 4.73, or 5 when rounded.
    ''' </summary>
    Private Sub LiftCost(ByVal myField As String, ByVal addSub As String)
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim iNO As Short
        ' Every range is unticked first, then each one is ticked as it is processed. EnsureVisible
        ' and Refresh repaint the list during the blocking loop so the user can see progress.
        For iNO = 0 To lvRangeSel.Items.Count - 1
            lvRangeSel.Items(iNO).Checked = False
        Next

        For iNO = 0 To lvRangeSel.Items.Count - 1
            lvRangeSel.Items(iNO).Checked = True
            lvRangeSel.EnsureVisible(iNO)
            lvRangeSel.Refresh()
            Dim cmd As New OleDb.OleDbCommand
            Dim rs As New ADODB.Recordset
            Dim cmd3 As New OleDb.OleDbCommand
            Dim myQT As String = "SELECT * FROM s3STOCKRANGECOSTING WHERE sRANGEID=" & lvRangeSel.Items(iNO).SubItems(1).Text & " and sSTOCKID=" & iStockSYSCODE.ToString
            rs.Open(myQT, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            Dim calcvalue As Double
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                ProgressBar2.Minimum = 0
                ' The progress bar's range is reset for each range to that range's row count.
                ProgressBar2.Maximum = rs.RecordCount
                ProgressBar2.Value = 0
                Do While Not rs.EOF
                    If rbPerc.Checked = True Then
                        calcvalue = (rs.Fields(myField).Value / 100) * NumericUpDown1.Value
                        If cbRound.Checked = True Then
                            calcvalue = Math.Round(calcvalue, 0)
                        Else
                            calcvalue = Math.Round(calcvalue, 2)
                        End If
                    Else
                        calcvalue = NumericUpDown1.Value
                    End If
                    ' The database applies the change to the stored value with field = field plus
                    ' or minus the amount. The percentage amount, however, comes from the value
                    ' read into rs.
                    myQT = "UPDATE s3STOCKRANGECOSTING SET " & myField & "=" & myField & addSub & calcvalue.ToString & " WHERE  SYSID=" & rs.Fields("SYSID").Value.ToString
                    cmd3.Connection = myDad.myOleConnection
                    cmd3.CommandText = myQT
                    Try
                        cmd3.ExecuteScalar()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error changing the price for '" & lvRangeSel.Items(iNO).SubItems(0).Text & "'", "Error", False, False)
                    End Try
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        Next
        ProgressBar2.Value = 0
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like LiftCost, but it selects costing rows of every stock item whose sSTOCKTYPE equals
    ''' pProdType instead of only the current item.
    ''' </summary>
    Private Sub LiftCost2(ByVal myField As String, ByVal addSub As String, ByVal pProdType As Long)
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim iNO As Short
        For iNO = 0 To lvRangeSel.Items.Count - 1
            lvRangeSel.Items(iNO).Checked = False
        Next

        For iNO = 0 To lvRangeSel.Items.Count - 1
            lvRangeSel.Items(iNO).Checked = True
            lvRangeSel.EnsureVisible(iNO)
            lvRangeSel.Refresh()
            Dim cmd As New OleDb.OleDbCommand
            Dim rs As New ADODB.Recordset
            Dim cmd3 As New OleDb.OleDbCommand
            Dim myQT As String = "SELECT * FROM s3STOCKRANGECOSTING WHERE sRANGEID=" & lvRangeSel.Items(iNO).SubItems(1).Text & " and sSTOCKID IN (SELECT sSTOCKID from s3STOCKDESCRIPTION WHERE sSTOCKTYPE=" & pProdType.ToString & ") "
            rs.Open(myQT, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            Dim calcvalue As Double
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                ProgressBar2.Minimum = 0
                ProgressBar2.Maximum = rs.RecordCount
                ProgressBar2.Value = 0
                Do While Not rs.EOF
                    If rbPerc.Checked = True Then
                        calcvalue = (rs.Fields(myField).Value / 100) * NumericUpDown1.Value
                        If cbRound.Checked = True Then
                            calcvalue = Math.Round(calcvalue, 0)
                        Else
                            calcvalue = Math.Round(calcvalue, 2)
                        End If
                    Else
                        calcvalue = NumericUpDown1.Value
                    End If
                    myQT = "UPDATE s3STOCKRANGECOSTING SET " & myField & "=" & myField & addSub & calcvalue.ToString & " WHERE  SYSID=" & rs.Fields("SYSID").Value.ToString
                    cmd3.Connection = myDad.myOleConnection
                    cmd3.CommandText = myQT
                    Try
                        cmd3.ExecuteScalar()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error changing the price for '" & lvRangeSel.Items(iNO).SubItems(0).Text & "'", "Error", False, False)
                    End Try
                    ProgressBar2.Value = ProgressBar2.Value + 1
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        Next
        ProgressBar2.Value = 0
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clicking the base label does the same as pressing btGetLocations.
    ''' </summary>
    Private Sub lBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lBase.Click
        btGetLocations.PerformClick()
    End Sub

    ''' <summary>
    ''' Clears bmyStockRecords on myMum when the form is disposed. Any exception raised by that
    ''' access is ignored.
    ''' </summary>
    Private Sub frmStockRecords_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bmyStockRecords = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds a bill-of-materials row that makes the item with code tbAddCode a child of the current
    ''' item. It requires a quantity above zero, a different item, and a lookup result above zero.
    ''' The handing value comes from cbSYSHAND at the index selected in cbHand.
    ''' </summary>
    Private Sub btAddSubFromCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddSubFromCode.Click
        Dim RQStockID As Long = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & tbAddCode.Text.Replace("'", "''") & "'")
        If Val(tbQTY.Text) > 0 Then
            If RQStockID <> iStockSYSCODE Then
                If RQStockID > 0 Then
                    Try
                        ' Str(Val(...)) writes numbers with a "." decimal point whatever the
                        ' culture. The child order is the existing child count plus one; for
                        ' example, with 3 existing rows the new row gets 4.
                        InsertData("s3BILLOFMATERIALS", "SYSID,bCHILD,bSTOCKID,bQTY,bHANDING,bCHILDORDER", GetNewSeed(myDad).ToString & "," & RQStockID.ToString & "," & iStockSYSCODE.ToString & "," & Str(Val(tbQTY.Text)) & "," & cbSYSHAND.Items(cbHand.SelectedIndex).ToString & "," & Str(CondRecordCount(myDad, "s3BILLOFMATERIALS", "bSTOCKID=" & iStockSYSCODE.ToString) + 1))
                        ' Runs after the insert and removes any row where the current item is
                        ' listed as its own child.
                        DELETEData("s3BILLOFMATERIALS", "bCHILD=" & iStockSYSCODE.ToString & " AND bSTOCKID=" & iStockSYSCODE.ToString)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error Adding the New Component. Please Check all required information is correct.", "Error", False, False)
                    End Try
                    ' The BOM display is refreshed even after an error.
                    UpdateBom(iStockSYSCODE)
                Else
                    cMsgBoxOK("Ok", "A '" & tbAddCode.Text & "' was not Found.", "Not Found", False, False)
                End If
            Else
                cMsgBoxOK("Ok", "You cannot add itself as a part.", "BOM Error", False, False)
            End If
        Else
            cMsgBoxOK("Ok", "You must enter a QTY for the Item.", "QTY Error", False, False)
        End If
    End Sub

End Class
