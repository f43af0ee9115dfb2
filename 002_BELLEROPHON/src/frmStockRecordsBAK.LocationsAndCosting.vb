' Shows and edits where a stock item is held and what it costs, reading ADODB recordsets and
' running OleDb commands on the two connections held by myDad. The range panel (the lr* labels) is
' filled by GetRangeLevels. The colour panel (the l* labels) is stepped through one location-level
' row at a time by the previous and next buttons, which share lLocN, lLocTot and lLocSYSID as a
' cursor keyed on iStockSYSCODE. The location buttons open a DbPicker list of s3STOCKLOCATIONS,
' then either add a new s3STOCKLOCLEVEL row for the selected colour or repoint the current row at
' a different location. CostItem totals part costs per colour into s3STOCKCOLOURS.sCOST, and the
' batch button runs it over every stock description.
Imports ADODB
Imports System.Data.OleDb
Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the range panel for the row selected in lvRangeLevels; with nothing selected,
    ''' SelectedItems(0) throws before any query runs. The third sub-item of that row supplies the
    ''' ID used in both queries, and only the first matching location-level row is shown, with
    ''' lrLocTot holding how many there are.
    ''' </summary>
    Private Sub GetRangeLevels()
        ' Gets the details - level - for each locaktion the Item is 

        Dim sSQL As String = "", i As Integer
        Dim rsLevels As New Recordset, rsCodeLevels As New Recordset, rsLocations As New Recordset

        lCodeInRange.Text = lProductCode.Text & " in " & lvRangeLevels.SelectedItems(0).SubItems(0).Text

        ' Get overall levels - using Allocation level from colour level?
        sSQL = "SELECT * FROM s3STOCKRANGELEVELS where sStockID=" & iStockSYSCODE.ToString
        sSQL = sSQL & " AND sRANGEID=" & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text


        ' A keyset cursor is used so that RecordCount gives a real count, which the checks below
        ' rely on.
        rsLevels.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsLevels.RecordCount > 0 Then
            rsLevels.MoveFirst()
            lrMax.Text = FixNull((rsLevels.Fields("sMAX").Value))
            lrMin.Text = FixNull((rsLevels.Fields("sMIN").Value))
            lrCur.Text = FixNull((rsLevels.Fields("sCURRENT").Value))
            lrAlloc.Text = FixNull((rsLevels.Fields("sALLOCATED").Value))
            ' Available is current minus allocated, with both values passed through FixNullInt
            ' before subtracting; for current 10 and allocated 3 this shows 7.
            lrAvail.Text = FixNullInt(rsLevels.Fields("sCURRENT").Value) - FixNullInt(rsLevels.Fields("sALLOCATED").Value)
            lrOnOrd.Text = FixNullInt(rsLevels.Fields("sONORDER").Value)
        Else
            ' With no range-level row every figure shows "na" rather than being blanked as
            ' ClearRangeLevelInfo does.
            lrMax.Text = "na"
            lrMin.Text = "na"
            lrCur.Text = "na"
            lrAlloc.Text = "na"
            lrAvail.Text = "na"
            lrOnOrd.Text = "na"
        End If

        rsLevels.Close()

        ' now get individual locations for the item

        sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString
        sSQL = sSQL & " AND sCOLOURID=" & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text

        rsCodeLevels.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsCodeLevels.RecordCount > 0 Then
            rsCodeLevels.MoveFirst()
            ' lrLocTot holds how many location-level rows match and lrLocN the 1-based position of
            ' the one shown, which here is always the first.
            lrLocTot.Text = rsCodeLevels.RecordCount.ToString
            lrLocN.Text = "1"
            lrLocLev.Text = rsCodeLevels.Fields("sNOATLOCATION").Value.ToString
            ' lrLOCSYSID keeps the SYSID of the displayed row so btrGetLocations_Click knows which
            ' s3STOCKLOCLEVEL row to repoint.
            lrLOCSYSID.Text = rsCodeLevels.Fields("SYSID").Value.ToString

            ' The location-level row stores only sLOCATIONID; the BASE, ROW, RACK and BAY values
            ' come from s3STOCKLOCATIONS.
            sSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & rsCodeLevels.Fields("sLOCATIONID").Value.ToString
            rsLocations.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If rsLocations.RecordCount > 0 Then
                rsCodeLevels.MoveFirst()
                lrBase.Text = rsLocations.Fields("BASE").Value.ToString
                lrRow.Text = rsLocations.Fields("ROW").Value.ToString
                lrRack.Text = rsLocations.Fields("RACK").Value.ToString
                lrBay.Text = rsLocations.Fields("BAY").Value.ToString
            Else
                ' A level row whose location cannot be found resets the whole panel, counters
                ' included, to 0 and "na", the same as having no rows at all.
                lrLocTot.Text = "0"
                lrLocN.Text = "0"
                lrLocLev.Text = "na"
                lrLOCSYSID.Text = "na"
                lrBase.Text = "na"
                lrRow.Text = "na"
                lrRack.Text = "na"
                lrBay.Text = "na"
            End If
            rsLocations.Close()
        Else
            lrLocTot.Text = "0"
            lrLocN.Text = "0"
            lrLocLev.Text = "na"
            lrLOCSYSID.Text = "na"
            lrBase.Text = "na"
            lrRow.Text = "na"
            lrRack.Text = "na"
            lrBay.Text = "na"
        End If
        rsCodeLevels.Close()
    End Sub
    ''' <summary>
    ''' Steps back to the previous location-level row for the selected colour. Rows are ordered by
    ''' SYSID, so the previous one is the highest SYSID below the one in lLocSYSID, and lLocN is
    ''' decremented to match.
    ''' </summary>
    Private Sub bPrevS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPrevS.Click
        ' go back to previous location
        Dim sSQL As String, rs As Recordset, rsL As Recordset

        ' The empty check must stay ahead of CDbl, which throws on empty text; a position of 1 or
        ' less means there is nothing earlier to move to.
        If lLocN.Text = "" Then Exit Sub
        If CDbl(lLocN.Text) <= 1 Then Exit Sub


        sSQL = ""
        rs = New Recordset
        rsL = New Recordset

        sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString
        ' The colour ID comes from the second sub-item of the selected lvColours row, so a colour
        ' must be selected.
        sSQL = sSQL & " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text
        sSQL = sSQL & " AND SYSID <" & lLocSYSID.Text & " ORDER BY SYSID DESC"

        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            ' Only the first row of the descending result is used: with SYSIDs 5, 8 and 12 and 12
            ' shown at position 3, this lands on 8 and lLocN drops to 2.
            lLocN.Text = CDbl(lLocN.Text) - 1
            lLocLev.Text = rs.Fields("sNOATLOCATION").Value.ToString
            lLocSYSID.Text = rs.Fields("SYSID").Value.ToString
            sSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & rs.Fields("sLOCATIONID").Value.ToString
            rsL.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If rsL.RecordCount > 0 Then
                rs.MoveFirst()
                lBase.Text = rsL.Fields("BASE").Value.ToString
                lRowv.Text = rsL.Fields("ROW").Value.ToString
                lRackv.Text = rsL.Fields("RACK").Value.ToString
                LBayv.Text = rsL.Fields("BAY").Value.ToString
            Else
                ' On failure the counters go to 0, which leaves both navigation buttons inert
                ' until the labels are set again: previous needs more than 1 and next needs lLocN
                ' below lLocTot.
                lLocTot.Text = "0"
                lLocN.Text = "0"
                lLocLev.Text = "na"
                lLocSYSID.Text = "na"
                lBase.Text = "na"
                lRowv.Text = "na"
                lRackv.Text = "na"
                LBayv.Text = "na"
            End If
            rsL.Close()
        Else
            lLocTot.Text = "0"
            lLocN.Text = "0"
            lLocLev.Text = "na"
            lLocSYSID.Text = "na"
            lBase.Text = "na"
            lRowv.Text = "na"
            lRackv.Text = "na"
            LBayv.Text = "na"
        End If
        rs.Close()


    End Sub
    ''' <summary>
    ''' Mirror of bPrevS_Click: the next row is the lowest SYSID above the one in lLocSYSID, and
    ''' lLocN is incremented.
    ''' </summary>
    Private Sub bNextS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNextS.Click
        ' go to next location
        Dim sSQL As String, rs As Recordset, rsL As Recordset
        ' Val treats empty text as 0, so an empty counter never passes the comparison; And
        ' evaluates both sides, and neither side can throw.
        If Val(lLocN.Text) < Val(lLocTot.Text) And lLocTot.Text <> "" Then
            sSQL = ""
            rs = New Recordset
            rsL = New Recordset

            sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString
            sSQL = sSQL & " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text
            sSQL = sSQL & " AND SYSID >" & lLocSYSID.Text & " ORDER BY SYSID ASC"

            rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                lLocN.Text = CDbl(lLocN.Text) + 1
                lLocLev.Text = rs.Fields("sNOATLOCATION").Value.ToString
                lLocSYSID.Text = rs.Fields("SYSID").Value.ToString
                sSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & rs.Fields("sLOCATIONID").Value.ToString
                rsL.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                If rsL.RecordCount > 0 Then
                    rs.MoveFirst()
                    lBase.Text = rsL.Fields("BASE").Value.ToString
                    lRowv.Text = rsL.Fields("ROW").Value.ToString
                    lRackv.Text = rsL.Fields("RACK").Value.ToString
                    LBayv.Text = rsL.Fields("BAY").Value.ToString
                Else
                    lLocTot.Text = "0"
                    lLocN.Text = "0"
                    lLocLev.Text = "na"
                    lLocSYSID.Text = "na"
                    lBase.Text = "na"
                    lRowv.Text = "na"
                    lRackv.Text = "na"
                    LBayv.Text = "na"
                End If
                rsL.Close()
            Else
                lLocTot.Text = "0"
                lLocN.Text = "0"
                lLocLev.Text = "na"
                lLocSYSID.Text = "na"
                lBase.Text = "na"
                lRowv.Text = "na"
                lRackv.Text = "na"
                LBayv.Text = "na"
            End If
            rs.Close()

        End If

    End Sub
    ''' <summary>
    ''' Links a picked location to the stock item in the selected colour by inserting a new
    ''' s3STOCKLOCLEVEL row with a level of 0, unless that colour already has a row for the same
    ''' location.
    ''' </summary>
    Private Sub btnAddNewLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewLoc.Click
        If lvColours.SelectedItems.Count = 0 Then
            cMsgBoxOK("Ok", "You must Select a Colour from above for the New Location.", "New Location Error", False, False)
            Exit Sub
        End If
        Dim i As Integer, iIndex As Integer

        Cursor.Current = Cursors.WaitCursor

        Dim lvLoc As New ListView

        lvLoc.Columns.Add("Base", 30, HorizontalAlignment.Center)
        lvLoc.Columns.Add("Row", 15, HorizontalAlignment.Center)
        lvLoc.Columns.Add("Rack", 15, HorizontalAlignment.Center)
        lvLoc.Columns.Add("Bay", 15, HorizontalAlignment.Center)
        lvLoc.Columns.Add("ID", 20, HorizontalAlignment.Center)

        ' DbPicker returns the list filled from this query; the fifth column carries the location
        ' SYSID used for matching and inserting.
        Dim lvLocations As ListView = DbPicker("Tick a Location or Click Ok to Exit", myDad.myConnection, lvLoc, "SELECT BASE,ROW,RACK,BAY,SYSID " & _
                              "FROM s3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY", False)
        Cursor.Current = Cursors.Default

        iIndex = 0
        Dim index As Integer = -1
        ' If several rows are ticked, the loop keeps overwriting index, so the last ticked one
        ' wins; none ticked leaves -1 and the handler only disposes the lists.
        For iIndex = 0 To lvLocations.Items.Count - 1
            If lvLocations.Items(iIndex).Checked Then
                index = iIndex
            End If
        Next
        If index > -1 Then
            Dim rs As New Recordset, sSQL As String = ""
            Dim L As Boolean = False
            Try
                sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString
                sSQL = sSQL & " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text
            Catch ex As Exception

            End Try

            rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                ' Scans the item's rows for this colour for one already pointing at the chosen
                ' location, comparing the field value with the list text.
                While Not rs.EOF
                    If rs.Fields("sLOCATIONID").Value = lvLocations.Items(index).SubItems(4).Text Then
                        L = True
                        Exit While
                    End If
                    rs.MoveNext()
                End While

            End If
            If Not L Then
                If cMsgBox("Yes", "No", "Add this New Location for the Item?", "Confirm New Location", False, False) = 1 Then

                    ' GetNewSeed supplies the SYSID for the new row, and the stock level at the
                    ' location starts at 0.
                    Dim s As String = GetNewSeed(myDad).ToString
                    Me.InsertData("s3STOCKLOCLEVEL", "SYSID,sSTOCKID,sLOCATIONID,sNOATLOCATION,sCOLOURID", s & "," & iStockSYSCODE.ToString & "," & lvLocations.Items(index).SubItems(4).Text & ",0," & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text)
                    GetColourLevels()
                End If
            Else
                cMsgBoxOK("Ok", "You cannot add the location to the Item in this Colour as it aleady exists.", "Error", False, False)
            End If
        End If
        ' Both lists are disposed on every path, including when nothing was picked.
        lvLocations.Dispose()
        lvLoc.Dispose()
    End Sub
    ''' <summary>
    ''' Blanks every colour-panel label, the navigation counters included, so both navigation
    ''' buttons do nothing until the counters are filled again.
    ''' </summary>
    Private Sub ClearColourLevelInfo()
        lCODECOLOUR.Text = ""
        lLocSYSID.Text = ""
        lcMax.Text = ""
        lcMin.Text = ""
        lcCurr.Text = ""
        lcAllo.Text = ""
        lLocN.Text = ""
        lLocTot.Text = ""
        lBase.Text = ""
        lRowv.Text = ""
        lRackv.Text = ""
        LBayv.Text = ""
        lLocLev.Text = ""
        lcAvail.Text = ""
        lcOnOrd.Text = ""
    End Sub
    ''' <summary>
    ''' Counterpart of ClearColourLevelInfo for the lr* labels; an empty lrLocN makes
    ''' btrGetLocations_Click exit early.
    ''' </summary>
    Private Sub ClearRangeLevelInfo()
        ' to clear down the range level labels
        lCodeInRange.Text = ""
        lrLOCSYSID.Text = ""
        lrMax.Text = ""
        lrMin.Text = ""
        lrCur.Text = ""
        lrAlloc.Text = ""
        lrLocN.Text = ""
        lrLocTot.Text = ""
        lrBase.Text = ""
        lrRow.Text = ""
        lrRack.Text = ""
        lrBay.Text = ""
        lrLocLev.Text = ""
        lrAvail.Text = ""
        lrOnOrd.Text = ""
    End Sub
    ''' <summary>
    ''' Repoints the colour panel's current location-level row, identified by lLocSYSID, at a
    ''' location picked from the list, changing only its sLOCATIONID. It does nothing when
    ''' SaveChanges returns False or when no row is shown, that is when lLocN is empty or 0.
    ''' </summary>
    Private Sub btGetLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGetLocations.Click
        If Not SaveChanges Then Exit Sub
        If lLocN.Text = "" Then Exit Sub
        If CDbl(lLocN.Text) = 0 Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Dim lvLoc As New ListView

        lvLoc.Columns.Add("Base", 30, HorizontalAlignment.Center)
        lvLoc.Columns.Add("Row", 15, HorizontalAlignment.Center)
        lvLoc.Columns.Add("Rack", 15, HorizontalAlignment.Center)
        lvLoc.Columns.Add("Bay", 15, HorizontalAlignment.Center)
        lvLoc.Columns.Add("ID", 20, HorizontalAlignment.Center)

        Dim lvLocations As ListView = DbPicker("Tick a Location or Click Ok to Exit", myDad.myConnection, lvLoc, "SELECT BASE,ROW,RACK,BAY,SYSID " & _
                              "FROM s3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY", False)
        Cursor.Current = Cursors.Default

        Dim i As Integer
        Dim index As Integer = -1
        For i = 0 To lvLocations.Items.Count - 1
            If lvLocations.Items(i).Checked Then
                index = i
            End If
        Next
        If index > -1 Then
            ' The labels are set from the picked row before UpdateData writes, so the panel shows
            ' the new location straight away.
            lBase.Text = lvLocations.Items(index).SubItems(0).Text
            lRowv.Text = lvLocations.Items(index).SubItems(1).Text
            lRackv.Text = lvLocations.Items(index).SubItems(2).Text
            LBayv.Text = lvLocations.Items(index).SubItems(3).Text
            UpdateData("s3STOCKLOCLEVEL", "sLOCATIONID", "SYSID =" & lLocSYSID.Text, lvLocations.Items(index).SubItems(4).Text)
        End If
        lvLocations.Dispose()
        lvLoc.Dispose()
    End Sub
    ''' <summary>
    ''' Same as btGetLocations_Click but for the range panel, writing to the row whose SYSID is in
    ''' lrLOCSYSID.
    ''' </summary>
    Private Sub btrGetLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btrGetLocations.Click
        If Not SaveChanges Then Exit Sub
        If lrLocN.Text = "" Then Exit Sub
        If CDbl(lrLocN.Text) = 0 Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Dim lvLoc As New ListView

        lvLoc.Columns.Add("Base", 30, HorizontalAlignment.Center)
        lvLoc.Columns.Add("Row", 15, HorizontalAlignment.Center)
        lvLoc.Columns.Add("Rack", 15, HorizontalAlignment.Center)
        lvLoc.Columns.Add("Bay", 15, HorizontalAlignment.Center)
        lvLoc.Columns.Add("ID", 20, HorizontalAlignment.Center)

        Dim lvLocations As ListView = DbPicker("Tick a Location or Click Ok to Exit", myDad.myConnection, lvLoc, "SELECT BASE,ROW,RACK,BAY,SYSID " & _
                              "FROM s3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY", False)
        Cursor.Current = Cursors.Default

        Dim i As Integer
        Dim index As Integer = -1
        For i = 0 To lvLocations.Items.Count - 1
            If lvLocations.Items(i).Checked Then
                index = i
            End If
        Next
        If index > -1 Then
            lrBase.Text = lvLocations.Items(index).SubItems(0).Text
            lrRow.Text = lvLocations.Items(index).SubItems(1).Text
            lrRack.Text = lvLocations.Items(index).SubItems(2).Text
            lrBay.Text = lvLocations.Items(index).SubItems(3).Text
            UpdateData("s3STOCKLOCLEVEL", "sLOCATIONID", "SYSID =" & lrLOCSYSID.Text, lvLocations.Items(index).SubItems(4).Text)
        End If
        lvLocations.Dispose()
        lvLoc.Dispose()
    End Sub
    ''' <summary>
    ''' Clicking the base label is a shortcut for the range location button and goes through the
    ''' same guards.
    ''' </summary>
    Private Sub lrBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lrBase.Click
        btrGetLocations.PerformClick()
    End Sub
    ''' <summary>
    ''' Recomputes sCOST for every colour row of the given item. For each colour it walks the item's
    ''' parts from GetMyParts: made parts add s3MADECOST for that part and colour when cbMatE is
    ''' ticked, and bought parts add one of three procedures, picked by rbAv, rbBest or rbWorst,
    ''' when cbBIN is ticked. showError controls whether failures and the final success are shown;
    ''' the batch run passes False.
    ''' </summary>
    Private Sub CostItem(ByVal sStockID As String, ByVal showError As Boolean)
        Cursor.Current = Cursors.WaitCursor
        Dim rp As New ADODB.Recordset
        Dim sSQL As String = ""
        sSQL = "Select * from s3STOCKCOLOURS where sSTOCKID=" & sStockID

        Try

            ' Colours are read through the ADODB connection, while the cost procedures and the
            ' update go through myDad.myOleConnection.
            rp.ActiveConnection = myDad.myConnection
            rp.Open(sSQL)

            ' An item with no colour rows leaves the recordset empty; MoveFirst then raises an
            ' error that lands in the outer Catch, so no cost is written.
            rp.MoveFirst()

            Do While rp.EOF = False
                ' The total and part count are reset per colour, so each colour's cost is built
                ' independently.
                Dim dTot As Double = 0.0, iParts As Integer = 0

                ' The parts list is fetched again for each colour, though it is requested with
                ' only the item ID.
                Dim lstItems As ListBox = GetMyParts(sStockID, myDad)
                For Each di As Object In lstItems.Items
                    If DoWeMakeIT(di, myDad) Then

                        ' It is made get costing of made item
                        If cbMatE.Checked Then
                            Dim mcm As New System.Data.OleDb.OleDbCommand
                            sSQL = ""
                            sSQL = "exec s3MADECOST " & (di.ToString) & "," & rp.Fields("sCOLOURID").Value.ToString

                            mcm.Connection = myDad.myOleConnection
                            mcm.CommandText = sSQL
                            dTot += mcm.ExecuteScalar
                        End If

                        ' iParts counts made parts only, and counts them even when cbMatE is
                        ' unticked; bought parts never add to it.
                        iParts += 1

                    Else
                        ' it is bought get the costing of bought item
                        If cbBIN.Checked Then
                            Dim bcm As New System.Data.OleDb.OleDbCommand
                            sSQL = ""
                            If rbAv.Checked Then sSQL = "exec s3BOUGHTCOSTAV " & (di.ToString)
                            If rbBest.Checked Then sSQL = "exec s3BOUGHTCOSTBEST " & (di.ToString)
                            If rbWorst.Checked Then sSQL = "exec s3BOUGHTCOSTWORST " & (di.ToString)
                            bcm.Connection = myDad.myOleConnection
                            bcm.CommandText = sSQL
                            dTot += bcm.ExecuteScalar
                        End If
                    End If
                Next
                Dim [dO] As Double = 0.0
                Dim dL As Double = 0.0
                ' add overheads and labour costing
                [dO] += iParts * (CDbl(tbOver.Text) / CInt(tbTot.Text))
                dL += iParts * (CDbl(tbLabour.Text) / CInt(tbTot.Text))

                dTot += [dO]
                dTot += dL
                ' Update s3STOCKCOLOURS for the item colour combination
                Dim cm As New System.Data.OleDb.OleDbCommand
                Dim sSQL2 As String = ""
                sSQL2 = "UPDATE s3STOCKCOLOURS set sCOST=" & (dTot.ToString) & " WHERE sCOLOURID=" & rp.Fields("sCOLOURID").Value.ToString & _
                                    " AND sSTOCKID=" & sStockID
                cm.CommandText = sSQL2
                cm.Connection = myDad.myOleConnection

                ' The inner Try lets one colour's failed update be reported without stopping the
                ' loop over the remaining colours.
                Try
                    cm.ExecuteScalar()
                Catch ex As Exception
                    If showError Then cMsgBoxOK("OK", ex.ToString, "Error on Cost update", True, True)
                End Try

                rp.MoveNext()
            Loop

            Cursor.Current = Cursors.Default
            ' Success is reported only when showError is True, after all colours are done.
            If showError Then cMsgBoxOK("OK", "Success", "Cost Update", False, True)

        Catch ex As Exception
            If showError Then cMsgBoxOK("OK", ex.ToString, "Error on Cost update", True, True)
        Finally
            ' The recordset is closed whether or not costing failed, provided it reached the open
            ' state.
            If rp.State = ObjectStateEnum.adStateOpen Then rp.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows getCosting2's result for the current item, using the method named by the chosen radio
    ''' button; with none checked nothing is shown.
    ''' </summary>
    Private Sub btCostCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCostCurrent.Click
        Cursor.Current = Cursors.WaitCursor
        Dim sItem As String = iStockSYSCODE.ToString
        If rbAv.Checked Then
            MsgBox(getCosting2(sItem, "Average"))
        ElseIf rbBest.Checked Then
            MsgBox(getCosting2(sItem, "Best"))
        ElseIf rbWorst.Checked Then
            MsgBox(getCosting2(sItem, "Worst"))
        End If
        Cursor.Current = Cursors.Arrow
    End Sub
    Private Sub btBatchRunCosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBatchRunCosting.Click

        ' The bar runs from 1 to count + 1 and gains 1 per item, so after the last item it sits at
        ' Maximum; 50 descriptions give a range of 1 to 51.
        pbBatch.Maximum = RecordCount(myDad, "s3STOCKDESCRIPTION") + 1
        pbBatch.Minimum = 1
        pbBatch.Value = pbBatch.Minimum
        Dim rsDes As New ADODB.Recordset, sSQL As String = ""
        sSQL = "Select * from s3STOCKDESCRIPTION"
        Try

            rsDes.ActiveConnection = myDad.myConnection
            rsDes.Open(sSQL)

            rsDes.MoveFirst()

            Do While rsDes.EOF = False
                ' Each item is costed with showError False, so per-item failures stay silent and
                ' only the final success, or an error from reading the descriptions, is shown.
                CostItem(rsDes.Fields("sSTOCKID").Value.ToString, False)
                rsDes.MoveNext()
                pbBatch.Value += 1
            Loop
            cMsgBoxOK("OK", "Success", "Cost Update", False, True)
        Catch ex As Exception
            cMsgBoxOK("OK", ex.ToString, "Error on Batch Cost update", True, True)
        Finally
            If rsDes.State = ObjectStateEnum.adStateOpen Then rsDes.Close()
        End Try


    End Sub

End Class
