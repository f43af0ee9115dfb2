' Deletes checked supplier rows from a range, finds ranges by typed prefix, and copies the ticked
' range's stock pricing into the selected range. The copy runs in btAddRangetoProd_Click. It reads
' every costing row of the ticked range that passes the option filters. For each stock item the
' selected range does not yet price, it inserts a new costing row with an optionally lifted or
' dropped price. It then copies that item's range-supplier links and stock supplier rows,
' rewriting supplier codes, and finally calls AddRangeLevels. All work shares lvRanges' selection
' and ticks, the option controls, the lvChanges log, the pb1 progress bar and the myDad
' connections, and every inserted row takes its SYSID from GetNewSeed.
Imports System.Data.OleDb
Imports System.Math
Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form

#Region "Menu Item Click Events"

#Region "Ranges"

    ''' <summary>
    ''' Each checked row is deleted from s3RANGESUPPLIERS with its own statement and no enclosing
    ''' transaction, so rows deleted before a failure stay deleted.
    ''' </summary>
    Private Sub btDeleteSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDeleteSuppliers.Click
        Dim Cancelled As Boolean = False
        If Cancelled = False Then
            ' Nothing ticked means nothing to delete, so the user is told and no confirmation is
            ' asked.
            If lvRangeSuppliers.CheckedItems.Count < 1 Then
                Cancelled = True
                cMsgBoxOK("Ok", "You must check at least one item before you can Delete.", "Delete Error", False, False)
            End If
        End If
        If Cancelled = False Then
            ' Deletion proceeds only when cMsgBox returns 1.
            If cMsgBox("Yes", "No", "Are you sure you want to Delete the Suppliers from the Range?", "Please Confirm", False, False) = 1 Then
                For Each lvItem As ListViewItem In lvRangeSuppliers.Items
                    If lvRangeSuppliers.Items(lvItem.Index).Checked = True Then
                        Dim strSQL As String = ""
                        Dim myOleDbCommand As New OleDbCommand
                        ' The row's SYSID is read from the second column (SubItems(1)), not from
                        ' the name column.
                        strSQL = "DELETE FROM s3RANGESUPPLIERS WHERE SYSID=" & lvRangeSuppliers.Items(lvItem.Index).SubItems(1).Text
                        myOleDbCommand.Connection = myDad.myOleConnection
                        myOleDbCommand.CommandText = strSQL
                        myOleDbCommand.ExecuteScalar()
                        ' The list item is removed only after its delete statement has run, so the
                        ' list mirrors what was sent to the database.
                        lvRangeSuppliers.Items(lvItem.Index).Remove()
                    End If
                Next
                cMsgBoxOK("Ok", "The checked Suppliers were Deleted.", "Delete Complete", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The search reruns on every key release, but only while the box has text. Clearing the box
    ''' leaves the last match selected.
    ''' </summary>
    Private Sub txtRangeSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRangeSearch.KeyUp
        If Me.txtRangeSearch.Text <> "" Then
            RangeSearch()
        End If
    End Sub

    ''' <summary>
    ''' Selects the first range whose name begins with the typed text, then stops. For example,
    ''' typing "Oak" against "Maple", "Oak Classic" and "Oak Modern" selects "Oak Classic" and
    ''' scrolls it into view.
    ''' </summary>
    Private Sub RangeSearch()
        Dim x As Int16 = 0
        For x = 0 To (Me.lvRanges.Items.Count - 1)
            ' Left returns the whole name when it is shorter than the search text, so a name
            ' shorter than the text can only match if it is identical.
            If Strings.Left(Me.lvRanges.Items(x).SubItems(0).Text, Len(Me.txtRangeSearch.Text)) = Me.txtRangeSearch.Text Then
                Me.lvRanges.Items(x).Selected = True
                Me.lvRanges.Items(x).Focused = True
                Me.lvRanges.Items(x).EnsureVisible()
                Exit Sub
            End If
        Next x
    End Sub

    Private Sub txtRangeSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRangeSearch.TextChanged

    End Sub


    ''' <summary>
    ''' Copies pricing from the ticked range (the source) into the selected range (the target). Each
    ''' check below runs only if every earlier one passed.
    ''' </summary>
    Private Sub btAddRangetoProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddRangetoProd.Click
        Dim Cancelled As Boolean = False
        If Cancelled = False Then
            ' Exactly one range must be ticked and at least one selected. This is what makes the
            ' (0) indexes below valid.
            If (Me.lvRanges.SelectedItems.Count < 1) Or (Me.lvRanges.CheckedItems.Count > 1) Or (Me.lvRanges.CheckedItems.Count < 1) Then
                Cancelled = True
                cMsgBoxOK("Ok", "You must select 1 Range and Tick 1 Range for this process to run correctly.", "Error", False, False)
            End If
        End If
        If Cancelled = False Then
            ' Source and target are the same list row when their indexes match, and copying a
            ' range onto itself is refused.
            If Me.lvRanges.SelectedItems(0).Index = Me.lvRanges.CheckedItems(0).Index Then
                Cancelled = True
                cMsgBoxOK("Ok", "You cannot have the Same Range Ticked and Selected. The Ticked Range must be different from the Selected one.", "Error", False, False)
            End If
        End If
        If Cancelled = False Then
            ' With neither box ticked, no stock could pass the made-in filter, so the run is
            ' refused.
            If Me.cbMadeIn.Checked = False And Me.cbBoughtIn.Checked = False Then
                Cancelled = True
                cMsgBoxOK("Ok", "You must have at least Either Made In or Bought In Ticked.", "Error", False, False)
            End If
        End If
        If Cancelled = False Then
            If cMsgBox("Yes", "No", "Add " & Me.lvRanges.SelectedItems(0).SubItems(0).Text & " to Products based on " & Me.lvRanges.CheckedItems(0).SubItems(0).Text & "?", "Please Confirm", False, False) = 1 Then
                Cursor.Current = Cursors.WaitCursor
                Me.lvChanges.Items.Clear()
                Dim strSQL As String = ""
                Dim rsSQL As New ADODB.Recordset
                Dim rsSQL2 As New ADODB.Recordset
                Dim rsSQL3 As New ADODB.Recordset
                Dim rsSQL4 As New ADODB.Recordset
                Dim myCommand As New OleDbCommand
                Dim strMADEIN As String = ""
                Dim strBOUGHTIN As String = ""
                Dim strPublish As String = ""
                Dim curProdLEvelCost As Double = 0
                Dim curNewLevelCost As Double = 0
                Dim lngProdLEvelID As Long = 0
                Dim lngProdSuppID As Long = 0
                Dim strIgnoreCodes As String = ""
                Dim stC2 As Int16 = 0
                ' One box ticked filters on sMADEIN being 'True' or 'False'. Both boxes ticked
                ' clear both filters, so all stock is included.
                If Me.cbMadeIn.Checked = True Then strMADEIN = " AND s3STOCKDESCRIPTION.sMADEIN='True' "
                If Me.cbBoughtIn.Checked = True Then strBOUGHTIN = " AND s3STOCKDESCRIPTION.sMADEIN='False' "
                If Me.cbMadeIn.Checked = True And Me.cbBoughtIn.Checked = True Then
                    strMADEIN = ""
                    strBOUGHTIN = ""
                End If
                If Me.cbIgnoreCodes.Checked = True Then
                    ' Each ignore code excludes stock whose own code starts with it, e.g. "AB"
                    ' drops "AB100" and "ABX". Quotes are doubled so a code containing ' stays
                    ' inside the SQL string.
                    For stC2 = 0 To (Me.lbIgnoreCodes.Items.Count - 1)
                        strIgnoreCodes = strIgnoreCodes & " AND (s3STOCKDESCRIPTION.sOURCODE NOT LIKE '" + Replace(CStr(Me.lbIgnoreCodes.Items.Item(stC2)), "'", "''") + "%') "
                    Next stC2
                End If
                If Me.cbIgnoreUnPub.Checked = True Then strPublish = " AND s3STOCKDESCRIPTION.sPUBLISH='True' "

                ' A costing row is joined to its stock suppliers, range-supplier links and
                ' description, so one stock item can yield several rows. The existence check in
                ' the loop skips the repeats once the first copy has priced the item.
                strSQL = "SELECT s3STOCKRANGECOSTING.SYSID, s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sSTOCKID, "
                strSQL = strSQL + "s3STOCKRANGECOSTING.sLEADTIME AS SRLEAD, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sMADEIN, "
                strSQL = strSQL + "s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, s3STOCKSUPPLIERS.sRETAILCOST, "
                strSQL = strSQL + "s3STOCKSUPPLIERS.sLEADTIME AS SSLEAD, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sRANGECOSTID, "
                strSQL = strSQL + "s3STOCKSUPPLIERS.sDATEOFCOST, s3STOCKSUPPLIERS.sSUPPLIERID, s3STOCKSUPPLIERS.SYSID AS SSID, s3STOCKRANGECOSTING.sRANGEID, "
                strSQL = strSQL + "s3STOCKSUPPLIERS.sMINORDQTY, s3STOCKSUPPLIERS.sPACKSIZE, s3STOCKSUPPLIERS.sPACKTYPE, s3STOCKSUPPLIERS.sREQQTY, "
                strSQL = strSQL + "s3STOCKSUPPS.sDEFAULT, ISNULL(s3SUPPLIERS.sCOMPANYNAME,'') AS SUPPNAME "
                strSQL = strSQL & "FROM s3SUPPLIERS RIGHT OUTER JOIN "
                strSQL = strSQL & "s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
                strSQL = strSQL & "s3STOCKRANGECOSTING LEFT OUTER JOIN "
                strSQL = strSQL & "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID AND "
                strSQL = strSQL & "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID ON "
                strSQL = strSQL & "s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN "
                strSQL = strSQL & "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID "
                ' The third column (SubItems(2)) holds the range id. Every added filter tests
                ' s3STOCKDESCRIPTION, so once any filter is present, rows with no description fail
                ' it and drop out despite the left join.
                strSQL = strSQL & "WHERE s3STOCKRANGECOSTING.sRANGEID =" & Me.lvRanges.CheckedItems(0).SubItems(2).Text & " "
                strSQL = strSQL & strMADEIN & strBOUGHTIN & strIgnoreCodes & strPublish & " ORDER BY s3STOCKDESCRIPTION.sOURCODE"
                ' A keyset cursor is used so RecordCount gives the real row count for the progress
                ' bar maximum.
                rsSQL.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                Dim strCOSTCODE As String = ""
                ' This suffix is appended only to codes of the supplier named in lblSUPPCOPYID.
                ' Other suppliers keep their codes as they are.
                If Me.cbAddtoCode.Checked = True Then strCOSTCODE = Me.txtAddtoCode.Text
                If rsSQL.RecordCount > 0 Then
                    rsSQL.MoveFirst()
                    pb1.Value = 0
                    pb1.Maximum = rsSQL.RecordCount
                    Do While Not rsSQL.EOF
                        ' Work is done only if the target range has no costing row for this stock
                        ' item. Rerunning the copy therefore adds only missing items and never
                        ' changes existing prices.
                        strSQL = "SELECT * FROM s3STOCKRANGECOSTING WHERE sRANGEID=" & Me.lvRanges.SelectedItems(0).SubItems(2).Text & " AND sSTOCKID=" & rsSQL.Fields.Item("sSTOCKID").Value.ToString
                        rsSQL2.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                        If rsSQL2.RecordCount < 1 Then
                            ' This is the price used when neither Lift nor Drop is ticked: the
                            ' source list price, copied unchanged.
                            curNewLevelCost = rsSQL.Fields.Item("sLISTPRICE").Value
                            If Me.cbLift.Checked = True Then
                                ' The lift is a percentage of the source price. For example, 80 at
                                ' 12.5% gives 10, so the new price is 90. Math.Round rounds halves
                                ' to even, so with rounding on, 25 at 10% gives an amount of 2
                                ' (not 3) and a price of 27.
                                curProdLEvelCost = rsSQL.Fields.Item("sLISTPRICE").Value / 100 * Me.NumPercent.Value
                                If Me.cbRound.Checked = True Then
                                    curProdLEvelCost = Math.Round(curProdLEvelCost, 0)
                                    curNewLevelCost = rsSQL.Fields.Item("sLISTPRICE").Value + curProdLEvelCost
                                    curNewLevelCost = Math.Round(curNewLevelCost, 0)
                                Else
                                    curProdLEvelCost = Math.Round(curProdLEvelCost, 2)
                                    curNewLevelCost = rsSQL.Fields.Item("sLISTPRICE").Value + curProdLEvelCost
                                    curNewLevelCost = Math.Round(curNewLevelCost, 2)
                                End If
                            End If
                            If Me.cbDrop.Checked = True Then
                                ' A drop mirrors the lift. For example, 80 at 12.5% gives 10 off,
                                ' so the new price is 70.
                                curProdLEvelCost = rsSQL.Fields.Item("sLISTPRICE").Value / 100 * Me.NumPercent.Value
                                If Me.cbRound.Checked = True Then
                                    curProdLEvelCost = Math.Round(curProdLEvelCost, 0)
                                    curNewLevelCost = rsSQL.Fields.Item("sLISTPRICE").Value - curProdLEvelCost
                                    curNewLevelCost = Math.Round(curNewLevelCost, 0)
                                Else
                                    curProdLEvelCost = Math.Round(curProdLEvelCost, 2)
                                    curNewLevelCost = rsSQL.Fields.Item("sLISTPRICE").Value - curProdLEvelCost
                                    curNewLevelCost = Math.Round(curNewLevelCost, 2)
                                End If
                            End If
                            'This Goes In to record the new Range and Price it is...the ID of this
                            'record will provide a unique ID to the Supps
                            Dim lngnewCODEID As Long = GetNewSeed(myDad)
                            ' The new costing id is kept because every copied stock supplier row
                            ' points at it through sRANGECOSTID.
                            lngProdLEvelID = lngnewCODEID.ToString
                            ' The invariant culture writes the price with a "." decimal point
                            ' whatever the machine's regional settings.
                            strSQL = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sLISTPRICE,sSTOCKID,sRANGEID,sLEADTIME) VALUES (" & lngProdLEvelID.ToString & "," & curNewLevelCost.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & rsSQL.Fields.Item("sSTOCKID").Value.ToString & "," & Me.lvRanges.SelectedItems(0).SubItems(2).Text & "," & rsSQL.Fields.Item("SRLEAD").Value.ToString & ")"
                            myCommand.Connection = myDad.myOleConnection
                            myCommand.CommandText = strSQL
                            myCommand.ExecuteScalar()

                            Dim strNewSeed As String
                            Dim strNewSuppCode As String = ""

                            ' A failure while copying suppliers is reported and the loop carries
                            ' on. The costing row inserted above stays, and AddRangeLevels still
                            ' runs for this item.
                            Try
                                '*******Range Suppliers Code***
                                strSQL = "SELECT * FROM s3STOCKSUPPS "
                                ' sRANGEID here is the source range from the main query, so this
                                ' reads the source's range-supplier links. Each link is inserted
                                ' again under the target range with a new SYSID.
                                strSQL = strSQL & "WHERE (sSTOCKID = " & rsSQL.Fields.Item("sSTOCKID").Value.ToString & ") AND (sRANGEID = " & rsSQL.Fields.Item("sRANGEID").Value.ToString & ")"
                                rsSQL3.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                                If rsSQL3.RecordCount > 0 Then
                                    Do While Not rsSQL3.EOF
                                        Dim lngSSID As Long = GetNewSeed(myDad)
                                        strNewSeed = lngSSID.ToString
                                        strSQL = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES (" & strNewSeed & "," & rsSQL3.Fields.Item("sSUPPID").Value.ToString & "," & lvRanges.SelectedItems(0).SubItems(2).Text & "," & rsSQL3.Fields.Item("sSTOCKID").Value.ToString & ",'" & FixNullBool(rsSQL3.Fields.Item("sDEFAULT").Value).ToString & "')"
                                        myCommand.Connection = myDad.myOleConnection
                                        myCommand.CommandText = strSQL
                                        myCommand.ExecuteScalar()
                                        rsSQL3.MoveNext()
                                    Loop
                                End If
                                rsSQL3.Close()
                                'Stock Range Suppliers
                                strSQL = "SELECT * FROM s3STOCKSUPPLIERS LEFT OUTER JOIN "
                                strSQL = strSQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID "
                                ' These are the source costing row's stock suppliers. Each is
                                ' inserted as a copy pointing at the new costing row.
                                strSQL = strSQL & "WHERE (sRANGECOSTID = " + rsSQL.Fields.Item("SYSID").Value.ToString + ")"
                                rsSQL4.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                                If rsSQL4.RecordCount > 0 Then
                                    While Not rsSQL4.EOF
                                        ' The stored code is upper-cased, but the find text is
                                        ' compared as typed, so find text containing lower-case
                                        ' letters never matches.
                                        Dim FindText As String = FixNull(rsSQL4.Fields.Item("sSUPPCODE").Value).ToUpper
                                        strNewSuppCode = FindText
                                        Dim strT As String = ""
                                        Dim RepWord As String = ""
                                        Dim FindWord As String = ""
                                        Dim blREPLs As Boolean = False
                                        Dim ParentCheck As Boolean = False
                                        Try
                                            '****String code manipulation*******
                                            If Me.rbLeft.Checked = True Then
                                                If rsSQL4.Fields.Item("sSUPPLIERID").Value.ToString = Me.lblSUPPCOPYID.Text Then
                                                    ParentCheck = True
                                                    If Mid(FindText, 1, Len(Me.txtFind.Text)) = Me.txtFind.Text Then
                                                        blREPLs = True
                                                        strNewSuppCode = Me.txtReplace.Text & Mid(FindText, Len(Me.txtFind.Text) + 1, Len(FindText)) & strCOSTCODE
                                                    Else
                                                        strNewSuppCode = FindText & strCOSTCODE
                                                        blREPLs = False
                                                    End If
                                                Else
                                                    ParentCheck = False
                                                    strNewSuppCode = FindText
                                                End If
                                            End If
                                            If Me.rbRight.Checked = True Then
                                                If rsSQL4.Fields.Item("sSUPPLIERID").Value.ToString = Me.lblSUPPCOPYID.Text Then
                                                    ParentCheck = True
                                                    ' Right mode tests the code's ending. For example,
                                                    ' "123ABC" with find "ABC" and replace "XY" becomes
                                                    ' "123XY" plus any suffix. If the find text is
                                                    ' longer than the code, Mid gets a start below 1 and
                                                    ' throws, and the catch keeps the code unchanged.
                                                    If Mid(FindText, Len(FindText) - Len(Me.txtFind.Text) + 1, Len(Me.txtFind.Text)) = Me.txtFind.Text Then
                                                        blREPLs = True
                                                        strNewSuppCode = Mid(FindText, 1, Len(FindText) - Len(Me.txtFind.Text)) & Me.txtReplace.Text & strCOSTCODE
                                                    Else
                                                        strNewSuppCode = FindText & strCOSTCODE
                                                        blREPLs = False
                                                    End If
                                                Else
                                                    ParentCheck = False
                                                    strNewSuppCode = FindText
                                                End If
                                            End If
                                        Catch exS4 As Exception
                                            ' On any error during rewriting, the supplier code is
                                            ' copied as it was.
                                            strNewSuppCode = FindText
                                        End Try
                                        ' When only the suffix was added for the copy supplier,
                                        ' the log still reports the code as replaced. Rows marked
                                        ' "*" kept their original code.
                                        If blREPLs = True Then
                                            Me.lvChanges.Items.Add("OK. Code " & FindText & " was replaced with " & strNewSuppCode & " for " & rsSQL4.Fields.Item("sCOMPANYNAME").Value.ToString)
                                        Else
                                            If Me.cbAddtoCode.Checked = True Then
                                                If ParentCheck = True Then
                                                    Me.lvChanges.Items.Add("OK. Code " & FindText & " was replaced with " & strNewSuppCode & " for " & rsSQL4.Fields.Item("sCOMPANYNAME").Value.ToString)
                                                Else
                                                    Me.lvChanges.Items.Add("* Code " & FindText & " was not replaced for " & rsSQL4.Fields.Item("sCOMPANYNAME").Value.ToString)
                                                End If
                                            Else
                                                Me.lvChanges.Items.Add("* Code " & FindText & " was not replaced for " & rsSQL4.Fields.Item("sCOMPANYNAME").Value.ToString)
                                            End If
                                        End If
                                        ' The override is converted from the text box to Int16.
                                        ' Non-numeric text throws, which the outer catch reports
                                        ' as a data error for this item.
                                        Dim CopyLeadTime As Int16 = FixNullInt(rsSQL4.Fields.Item("sLEADTIME").Value)
                                        If Me.cbRepLeadTime.Checked = True Then
                                            CopyLeadTime = Me.txtRepLeadTime.Text
                                        End If
                                        Dim lngLEADS As Long = GetNewSeed(myDad)
                                        lngProdSuppID = lngLEADS.ToString
                                        ' The copy keeps the source's costs and quantities but
                                        ' gets today's date as its cost date and the new costing
                                        ' id as its sRANGECOSTID.
                                        strSQL = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sPACKTYPE,sREQQTY) VALUES (" & lngProdSuppID.ToString & "," & rsSQL4.Fields.Item("sSUPPLIERID").Value.ToString & ",'" & CheckString(strNewSuppCode) & "','" & CheckString(FixNull(rsSQL4.Fields.Item("sSUPPDESC").Value)) & "'," & Convert.ToString(rsSQL4.Fields.Item("sRETAILCOST").Value, System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(rsSQL4.Fields.Item("sCOMMCOST").Value, System.Globalization.CultureInfo.InvariantCulture) & "," & CopyLeadTime.ToString & ",'" & Format(Now, "MM/dd/yyyy") & "'," & lngProdLEvelID.ToString & "," & FixNullInt(rsSQL4.Fields.Item("sMINORDQTY").Value).ToString & "," & FixNullInt(rsSQL4.Fields.Item("sPACKSIZE").Value).ToString & "," & FixNullInt(rsSQL4.Fields.Item("sPACKTYPE").Value).ToString & "," & FixNullInt(rsSQL4.Fields.Item("sREQQTY").Value).ToString & ")"
                                        myCommand.Connection = myDad.myOleConnection
                                        myCommand.CommandText = strSQL
                                        myCommand.ExecuteScalar()
                                        rsSQL4.MoveNext()
                                    End While
                                End If
                                rsSQL4.Close()
                            Catch exS3 As Exception
                                ' Both inner recordsets are closed if still open, because each is
                                ' reopened for the next stock item and opening an already open
                                ' recordset fails.
                                cMsgBoxOK("Ok", "Error on Code " + rsSQL.Fields.Item("sOURCODE").Value + "(" + strNewSuppCode + ") Click Ok to Continue.", "Data Error", False, False)
                                If rsSQL3.State <> ADODB.ObjectStateEnum.adStateClosed Then rsSQL3.Close()
                                If rsSQL4.State <> ADODB.ObjectStateEnum.adStateClosed Then rsSQL4.Close()
                            End Try
                            ' Runs for every newly priced item, even when supplier copying failed
                            ' above. The string ids are converted to Long by the call.
                            AddRangeLevels(rsSQL.Fields.Item("sSTOCKID").Value.ToString, Me.lvRanges.SelectedItems(0).SubItems(2).Text)
                        End If
                        ' Closed on every pass, whether or not the item was copied, so the next
                        ' iteration can reopen it.
                        rsSQL2.Close()
                        rsSQL.MoveNext()
                        ' Advanced for every source row, including skipped ones, so the bar ends
                        ' exactly at the record count.
                        Me.pb1.Value += 1
                    Loop
                End If
                rsSQL.Close()
                Cursor.Current = Cursors.Default
                Me.pb1.Value = 0
                cMsgBoxOK("Ok", "The Range was added to Products based on the Ticked Range. Please note that you will have to change Supplier Prices and Codes that were copied.", "Complete", False, False)
                ' Centres the change log panel over pMain before showing it.
                Me.pSuppChanges.Left = Me.pMain.Width / 2 - Me.pSuppChanges.Width / 2
                Me.pSuppChanges.Top = Me.pMain.Height / 2 - Me.pSuppChanges.Height / 2
                Me.pSuppChanges.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts one stock level row for the item in the range, with sMAX set to 1 and all other
    ''' quantities 0. Any error is shown in a message box and not rethrown, so the caller's loop
    ''' continues.
    ''' </summary>
    Private Sub AddRangeLevels(ByVal MainCode As Long, ByVal RangeId As Long)

        Dim myOleDbCommand As New OleDbCommand
        Dim strSQL As String
        Dim rsSQL As New ADODB.Recordset
        Dim LevelNSysID As String

        Try
            LevelNSysID = GetNewSeed(myDad).ToString
            strSQL = "INSERT INTO s3STOCKRANGELEVELS (SYSID,sSTOCKID,sRANGEID,sCURRENT,sALLOCATED,sMAX,sMIN,sONORDER,sUNALLOCATED) VALUES (" & LevelNSysID & "," & MainCode.ToString & "," & RangeId.ToString & ",0,0,1,0,0,0)"
            myOleDbCommand.Connection = myDad.myOleConnection
            myOleDbCommand.CommandText = strSQL
            Try
                myOleDbCommand.ExecuteScalar()
            Catch ex1 As Exception
                MsgBox(ex1.ToString)
            End Try
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lift and Drop exclude each other. Unticking one does not tick the other, so both can be off,
    ''' which copies prices unchanged.
    ''' </summary>
    Private Sub cbLift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLift.CheckedChanged
        If Me.cbLift.Checked = True Then Me.cbDrop.Checked = False
    End Sub

    Private Sub cbDrop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDrop.CheckedChanged
        If Me.cbDrop.Checked = True Then Me.cbLift.Checked = False
    End Sub



    ''' <summary>
    ''' Sets bAvailChanged whenever the availability box is clicked, whatever its new state.
    ''' </summary>
    Private Sub cbAvail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAvail.Click
        Me.bAvailChanged = True
    End Sub

#End Region


#End Region

End Class
