' Handles two jobs on the stock records form: attaching stock locations to a colour or range, and
' recalculating item costs. Each location handler builds a five-column ListView template (Base,
' Row, Rack, Bay, ID) and passes it to DbPicker along with a query on s3STOCKLOCATIONS. It then
' takes the last ticked row, whose fifth subitem holds the location SYSID. That SYSID is either
' inserted as a new s3STOCKLOCLEVEL row or written into the level row whose SYSID is shown in
' lLocSYSID or lrLOCSYSID. So those labels, the position counters lLocN and lrLocN, and
' iStockSYSCODE act as shared state between the handlers. The costing handlers turn the rbAv,
' rbBest and rbWorst radio buttons into a cost-type word for getCosting2, for one item or for a
' batch. CostItem shows a per-colour cost calculation built from stored procedures.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports BELLEROPHON.Stocks
Imports System.text
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form


#Region " Stock Location Level Methods "


    ''' <summary>
    ''' Needs a colour row selected in lvColours. A ticked location is added only if the item has no
    ''' s3STOCKLOCLEVEL row for that colour with the same location. The new row is written only
    ''' after the user confirms, and the colour grid is then reloaded.
    ''' </summary>
    Private Sub btnAddNewLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddNewLoc.Click
        Dim j As Integer
        ' -1 means nothing was ticked. The loop below overwrites nItem on each checked row, so the
        ' last ticked row wins: with rows 1 and 3 ticked, nItem ends as 3.
        Dim nItem As Integer = -1
        If lvColours.SelectedItems.Count > 0 Then
            Cursor.Current = Cursors.WaitCursor
            ' lv serves only as the column template given to DbPicker, and the ticked state is
            ' read from the returned lv1. Both are disposed once the click is handled.
            Dim lv As New ListView
            lv.Columns.Add("Base", 30, HorizontalAlignment.Center)
            lv.Columns.Add("Row", 15, HorizontalAlignment.Center)
            lv.Columns.Add("Rack", 15, HorizontalAlignment.Center)
            lv.Columns.Add("Bay", 15, HorizontalAlignment.Center)
            lv.Columns.Add("ID", 20, HorizontalAlignment.Center)

            ' The SELECT column order matches the template, so SubItems(4) of a returned row is
            ' the location SYSID that is stored in sLOCATIONID.
            Dim lv1 As ListView = s3GBCode.DbPicker("Tick a Location or Click Ok to Exit", myDad.myConnection, lv, "SELECT BASE,ROW,RACK,BAY,SYSID FROM s3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY", False)
            Cursor.Current = Cursors.Default
            j = 0
            Do While j <= lv1.Items.Count - 1
                If lv1.Items(j).Checked = True Then
                    nItem = j
                End If
                j = j + 1
            Loop
            If nItem > -1 Then
                Dim cSQL As String = ""
                Dim ProcessStockColList As New ADODB.Recordset
                Dim dFound As Boolean = False
                Try
                    ' The colour ID is read from the second column (SubItems(1)) of the selected
                    ' lvColours row and is concatenated unquoted, as a numeric key.
                    cSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text
                Catch myE As Exception

                End Try
                ' A keyset cursor is used so that RecordCount gives a count the check below can
                ' rely on.
                ProcessStockColList.Open(cSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If ProcessStockColList.RecordCount > 0 Then
                    ProcessStockColList.MoveFirst()
                    Do While Not ProcessStockColList.EOF
                        ' The field value is compared with the picker's text ID, and the scan
                        ' stops at the first match.
                        If ProcessStockColList.Fields("sLOCATIONID").Value = lv1.Items(nItem).SubItems(4).Text Then
                            dFound = True
                            Exit Do
                        End If
                        ProcessStockColList.MoveNext()
                    Loop
                End If
                ProcessStockColList.Close()
                If dFound = False Then
                    If s3GBCode.cMsgBox("Yes", "No", "Add this New Location for the Item?", "Confirm New Location", False, False) = 1 Then
                        ' Each new level row gets its key from GetNewSeed. The values go to
                        ' InsertData as one comma-separated list in the same order as the column
                        ' list, with sNOATLOCATION starting at 0.
                        Dim m_NewSeed As Long = s3GBCode.GetNewSeed(myDad)
                        Dim mKeyValue As String = m_NewSeed.ToString
                        Me.InsertData("s3STOCKLOCLEVEL", "SYSID,sSTOCKID,sLOCATIONID,sNOATLOCATION,sCOLOURID", mKeyValue & "," & iStockSYSCODE.ToString & "," & lv1.Items(nItem).SubItems(4).Text & ",0," & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text)
                        ' The colour levels are reloaded so the new location appears straight
                        ' away.
                        GetColourLevels()
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "You cannot add the location to the Item in this Colour as it aleady exists.", "Error", False, False)
                End If
            End If
            lv1.Dispose()
            lv.Dispose()
        Else
            s3GBCode.cMsgBoxOK("Ok", "You must Select a Colour from above for the New Location.", "New Location Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Blanks every label of the colour-level panel: identity, max/min/current/allocated levels,
    ''' position counters, the Base/Row/Rack/Bay fields, and the derived available, on-order and
    ''' unallocated figures.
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
        lcUnAlloc.Text = ""
    End Sub

    ''' <summary>
    ''' Does the same for the range panel, whose labels carry the lr prefix.
    ''' </summary>
    Private Sub ClearRangeLevelInfo()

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
        lrUnAlloc.Text = ""
    End Sub

    ''' <summary>
    ''' Moves the displayed colour-level row to a different location. It runs only when SaveChanges
    ''' is True and lLocN holds a non-zero position. A zero position means no level row is being
    ''' shown.
    ''' </summary>
    Private Sub btGetLocations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btGetLocations.Click
        If SaveChanges = True Then
            If Not lLocN.Text = "" Then
                ' CDbl needs lLocN to hold numeric text once it is non-empty.
                If Not (CDbl(lLocN.Text) = 0) Then
                    Dim j As Integer
                    Dim nItem As Integer = -1
                    Cursor.Current = Cursors.WaitCursor
                    Dim lv As New ListView
                    lv.Columns.Add("Base", 30, HorizontalAlignment.Center)
                    lv.Columns.Add("Row", 15, HorizontalAlignment.Center)
                    lv.Columns.Add("Rack", 15, HorizontalAlignment.Center)
                    lv.Columns.Add("Bay", 15, HorizontalAlignment.Center)
                    lv.Columns.Add("ID", 20, HorizontalAlignment.Center)
                    Dim lv1 As ListView = s3GBCode.DbPicker("Tick a Location or Click Ok to Exit", myDad.myConnection, lv, "SELECT BASE,ROW,RACK,BAY,SYSID FROM s3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY", False)
                    Cursor.Current = Cursors.Default
                    j = 0
                    Do While j <= lv1.Items.Count - 1
                        If lv1.Items(j).Checked = True Then
                            nItem = j
                        End If
                        j = j + 1
                    Loop
                    If nItem > -1 Then
                        ' The location labels are filled from the first four subitems, in the
                        ' picker's Base, Row, Rack, Bay column order.
                        lBase.Text = lv1.Items(nItem).SubItems(0).Text
                        lRowv.Text = lv1.Items(nItem).SubItems(1).Text
                        lRackv.Text = lv1.Items(nItem).SubItems(2).Text
                        LBayv.Text = lv1.Items(nItem).SubItems(3).Text
                        ' The WHERE text is built from the lLocSYSID label, so that label must
                        ' hold the SYSID of the level row on display. Only sLOCATIONID is changed,
                        ' and the stock level stays with the row.
                        UpdateData("s3STOCKLOCLEVEL", "sLOCATIONID", "SYSID =" & lLocSYSID.Text, lv1.Items(nItem).SubItems(4).Text)
                    End If
                    lv1.Dispose()
                    lv.Dispose()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The range counterpart of btGetLocations_Click. It uses the lr labels and rewrites the row
    ''' whose SYSID is in lrLOCSYSID.
    ''' </summary>
    Private Sub btrGetLocations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btrGetLocations.Click
        If SaveChanges = True Then
            If Not lrLocN.Text = "" Then
                If Not (CDbl(lrLocN.Text) = 0) Then
                    Dim j As Integer
                    Dim nItem As Integer = -1
                    Cursor.Current = Cursors.WaitCursor
                    Dim lv As New ListView
                    lv.Columns.Add("Base", 30, HorizontalAlignment.Center)
                    lv.Columns.Add("Row", 15, HorizontalAlignment.Center)
                    lv.Columns.Add("Rack", 15, HorizontalAlignment.Center)
                    lv.Columns.Add("Bay", 15, HorizontalAlignment.Center)
                    lv.Columns.Add("ID", 20, HorizontalAlignment.Center)
                    Dim lv1 As ListView = s3GBCode.DbPicker("Tick a Location or Click Ok to Exit", myDad.myConnection, lv, "SELECT BASE,ROW,RACK,BAY,SYSID FROM s3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY", False)
                    Cursor.Current = Cursors.Default
                    j = 0
                    Do While j <= lv1.Items.Count - 1
                        If lv1.Items(j).Checked = True Then
                            nItem = j
                        End If
                        j = j + 1
                    Loop
                    If nItem > -1 Then
                        lrBase.Text = lv1.Items(nItem).SubItems(0).Text
                        lrRow.Text = lv1.Items(nItem).SubItems(1).Text
                        lrRack.Text = lv1.Items(nItem).SubItems(2).Text
                        lrBay.Text = lv1.Items(nItem).SubItems(3).Text
                        ' As with the colour version, only the location reference of the current
                        ' range-level row is replaced.
                        UpdateData("s3STOCKLOCLEVEL", "sLOCATIONID", "SYSID =" & lrLOCSYSID.Text, lv1.Items(nItem).SubItems(4).Text)
                    End If
                    lv1.Dispose()
                    lv.Dispose()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking the base label is a shortcut to the button, so the same SaveChanges and lrLocN
    ''' checks apply.
    ''' </summary>
    Private Sub lrBase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lrBase.Click
        btrGetLocations.PerformClick()
    End Sub

#End Region 'Stock Location Level Methods

#Region "Buying and costing"

    ''' <summary>
    ''' For each colour row of the item in s3STOCKCOLOURS, this sums part costs and adds overhead
    ''' and labour shares, then writes the total to sCOST for that colour. When showError is False,
    ''' failures pass silently.
    ''' </summary>
    Private Sub CostItem(ByVal sStockID As String, ByVal showError As Boolean)
        Cursor.Current = Cursors.WaitCursor
        Dim StockItem As New ADODB.Recordset
        Dim dummyString As String = ""

        dummyString = "Select * from s3STOCKCOLOURS where sSTOCKID=" & sStockID

        Try
            StockItem.ActiveConnection = myDad.myConnection
            StockItem.Open(dummyString)

            ' An item with no colour rows makes MoveFirst raise an error, and the outer Catch
            ' handles it.
            StockItem.MoveFirst()
            Do While Not StockItem.EOF
                Dim totalCost As Double = 0
                Dim totalPartQuantity As Integer = 0
                ' The part list is fetched again for every colour. Only the made-part cost depends
                ' on the colour, because s3MADECOST is the only procedure given the colour ID.
                Dim myList As ListBox = s3GBCode.GetMyParts(CLng(sStockID), myDad)
                For Each partID In myList.Items
                    If s3GBCode.DoWeMakeIT(CLng(partID), myDad) = True Then
                        If cbMatE.Checked = True Then
                            Dim partCostTask As New OleDb.OleDbCommand
                            Dim mySql As String = ""
                            ' The part ID and the colour ID are passed as two unquoted arguments
                            ' to the made-cost procedure.
                            mySql = "exec s3MADECOST " & partID.ToString & "," & StockItem.Fields("sCOLOURID").Value.ToString

                            partCostTask.Connection = myDad.myOleConnection
                            partCostTask.CommandText = mySql
                            totalCost = totalCost + partCostTask.ExecuteScalar
                        End If

                        ' Every made part is counted here even when cbMatE is unticked, so
                        ' overhead and labour are still charged for it. Bought parts are never
                        ' counted.
                        totalPartQuantity = totalPartQuantity + 1
                    Else
                        If cbBIN.Checked = True Then
                            Dim BoughtCostTask As New OleDb.OleDbCommand
                            Dim mySql As String = ""
                            ' The bought-cost procedure is picked by the costing radio buttons:
                            ' average, best or worst.
                            If rbAv.Checked = True Then
                                mySql = "exec s3BOUGHTCOSTAV " & partID.ToString
                            End If
                            If rbBest.Checked = True Then
                                mySql = "exec s3BOUGHTCOSTBEST " & partID.ToString
                            End If
                            If rbWorst.Checked = True Then
                                mySql = "exec s3BOUGHTCOSTWORST " & partID.ToString
                            End If
                            BoughtCostTask.Connection = myDad.myOleConnection
                            BoughtCostTask.CommandText = mySql
                            totalCost = totalCost + BoughtCostTask.ExecuteScalar
                        End If
                    End If
                Next
                Dim tCostOverhead As Double = 0
                Dim tCostLab As Double = 0
                ' The overhead and labour figures are spread over tbTot and charged per made part.
                ' For example, with tbOver 500, tbLabour 200 and tbTot 100, three made parts add
                ' 3×5 = 15 overhead and 3×2 = 6 labour.
                tCostOverhead = totalPartQuantity * (CDbl(tbOver.Text) / CInt(tbTot.Text))
                tCostLab = totalPartQuantity * (CDbl(tbLabour.Text) / CInt(tbTot.Text))
                totalCost = totalCost + tCostOverhead
                totalCost = totalCost + tCostLab

                Dim addCostTask As New OleDb.OleDbCommand
                Dim mySql1 As String = ""

                ' The update is keyed on both the colour and the stock ID, so only the current
                ' colour's row changes.
                mySql1 = "UPDATE s3STOCKCOLOURS set sCOST=" & totalCost.ToString & " WHERE sCOLOURID=" & StockItem.Fields("sCOLOURID").Value.ToString & " AND sSTOCKID=" & sStockID
                addCostTask.CommandText = mySql1
                addCostTask.Connection = myDad.myOleConnection
                ' The inner Try reports a failed update for one colour, and the loop still moves
                ' on to the next colour.
                Try
                    addCostTask.ExecuteScalar()
                Catch myE As Exception
                    If showError = True Then
                        s3GBCode.cMsgBoxOK("OK", myE.ToString, "Error on Cost update", True, True)
                    End If
                End Try

                StockItem.MoveNext()
            Loop
            Cursor.Current = Cursors.Default
            If showError = True Then
                s3GBCode.cMsgBoxOK("OK", "Success", "Cost Update", False, True)
            End If

        Catch oE As Exception
            If showError = True Then
                s3GBCode.cMsgBoxOK("OK", oE.ToString, "Error on Cost update", True, True)
            End If
        Finally
            ' The recordset is closed only if it is open, because Open itself may be what failed.
            If StockItem.State = ADODB.ObjectStateEnum.adStateOpen Then StockItem.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Costs only the item on display, passing the cost-type word that matches the ticked radio
    ''' button. When none of the three is ticked, nothing is costed.
    ''' </summary>
    Private Sub btCostCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCostCurrent.Click
        Cursor.Current = Cursors.WaitCursor
        Dim ItemID As String = iStockSYSCODE.ToString

        If rbAv.Checked = True Then
            getCosting2(ItemID, "Average")
        ElseIf rbBest.Checked = True Then
            getCosting2(ItemID, "Best")
        ElseIf rbWorst.Checked = True Then
            getCosting2(ItemID, "Worst")
        End If
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' RadioGroup1 index 0 costs every row of s3STOCKDESCRIPTION. Index 1 costs only rows whose
    ''' SSTOCKTYPE is in the list from getProdTypeColl. Each path asks for confirmation and then
    ''' calls getCosting2 once per item while advancing pbBatch.
    ''' </summary>
    Private Sub btBatchRunCosting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btBatchRunCosting.Click
        Dim CostType As String = ""
        Dim stockItemSet As New ADODB.Recordset
        Dim Ssql As String = ""
        Dim i As Integer = 0
        Dim cmdCons As New OleDbCommand
        Dim myCoressing As String = ""
        cmdCons.Connection = myDad.myOleConnection
        If RadioGroup1.SelectedIndex = 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Please confirm that you wish to run the cost update on all stock items?", "Confirm Cost Update", False, False) = 1 Then
                Try
                    ' The bar runs from 1 to count+1 and gains one step per item, so after N items
                    ' it reaches its maximum. For example, 40 items give a maximum of 41.
                    pbBatch.Maximum = s3GBCode.RecordCount(myDad, "s3STOCKDESCRIPTION") + 1
                    pbBatch.Minimum = 1
                    pbBatch.Value = 1
                    If rbAv.Checked = True Then
                        CostType = "Average"
                    ElseIf rbBest.Checked = True Then
                        CostType = "Best"
                    ElseIf rbWorst.Checked = True Then
                        CostType = "Worst"
                    End If

                    Ssql = "Select * from s3STOCKDESCRIPTION"

                    stockItemSet.ActiveConnection = myDad.myConnection
                    stockItemSet.Open(Ssql)

                    stockItemSet.MoveFirst()
                    Do While Not stockItemSet.EOF
                        ' Each row's sSTOCKID is passed as text along with the cost type chosen
                        ' above.
                        getCosting2(stockItemSet.Fields("sSTOCKID").Value.ToString, CostType)
                        stockItemSet.MoveNext()
                        ' An exception from any item leaves the loop for the Catch, and the
                        ' remaining items are not processed.
                        pbBatch.Value = pbBatch.Value + 1
                    Loop
                    s3GBCode.cMsgBoxOK("OK", "Success", "Cost Update", False, True)
                Catch myE As Exception
                    s3GBCode.cMsgBoxOK("OK", myE.ToString, "Error on Batch Cost update", True, True)
                Finally
                    If stockItemSet.State = ADODB.ObjectStateEnum.adStateOpen Then stockItemSet.Close()
                End Try
            End If
        Else
            If RadioGroup1.SelectedIndex = 1 Then
                If s3GBCode.cMsgBox("Yes", "No", "Please confirm that you wish to run the cost update on the selected stock types?", "Confirm Cost Update", False, False) = 1 Then
                    Try
                        ' The same type list feeds both the count and the selection, so the
                        ' progress bar maximum matches the number of rows looped over.
                        myCoressing = getProdTypeColl()
                        cmdCons.CommandText = "SELECT COUNT(SYSID) from s3STOCKDESCRIPTION WHERE SSTOCKTYPE IN (" & myCoressing & ")"
                        i = CInt(cmdCons.ExecuteScalar)

                        pbBatch.Maximum = i + 1
                        pbBatch.Minimum = 1
                        pbBatch.Value = 1
                        If rbAv.Checked = True Then
                            CostType = "Average"
                        ElseIf rbBest.Checked = True Then
                            CostType = "Best"
                        ElseIf rbWorst.Checked = True Then
                            CostType = "Worst"
                        End If

                        Ssql = "Select * from s3STOCKDESCRIPTION WHERE SSTOCKTYPE IN (" & myCoressing & ")"

                        stockItemSet.ActiveConnection = myDad.myConnection
                        stockItemSet.Open(Ssql)

                        stockItemSet.MoveFirst()
                        Do While Not stockItemSet.EOF
                            getCosting2(stockItemSet.Fields("sSTOCKID").Value.ToString, CostType)
                            stockItemSet.MoveNext()
                            pbBatch.Value = pbBatch.Value + 1
                        Loop
                        s3GBCode.cMsgBoxOK("OK", "Success", "Cost Update", False, True)
                    Catch myE As Exception
                        s3GBCode.cMsgBoxOK("OK", myE.ToString, "Error on Batch Cost update", True, True)
                    Finally
                        If stockItemSet.State = ADODB.ObjectStateEnum.adStateOpen Then stockItemSet.Close()
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The range counterpart of btAddNewLoc_Click. It needs a row selected in lvRangeLevels and
    ''' reloads through GetRangeLevels after the insert.
    ''' </summary>
    Private Sub btrAddNewLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btrAddNewLoc.Click
        Dim j As Integer
        Dim nItem As Integer = -1
        If lvRangeLevels.SelectedItems.Count > 0 Then
            Cursor.Current = Cursors.WaitCursor
            Dim lv As New ListView
            lv.Columns.Add("Base", 30, HorizontalAlignment.Center)
            lv.Columns.Add("Row", 15, HorizontalAlignment.Center)
            lv.Columns.Add("Rack", 15, HorizontalAlignment.Center)
            lv.Columns.Add("Bay", 15, HorizontalAlignment.Center)
            lv.Columns.Add("ID", 20, HorizontalAlignment.Center)

            Dim lv1 As ListView = s3GBCode.DbPicker("Tick a Location or Click Ok to Exit", myDad.myConnection, lv, "SELECT BASE,ROW,RACK,BAY,SYSID FROM s3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY", False)
            Cursor.Current = Cursors.Default
            j = 0
            Do While j <= lv1.Items.Count - 1
                If lv1.Items(j).Checked = True Then
                    nItem = j
                End If
                j = j + 1
            Loop
            If nItem > -1 Then
                Dim cSQL As String = ""
                Dim ProcessStockColList As New ADODB.Recordset
                Dim dFound As Boolean = False
                ' The range key comes from the third column (SubItems(2)) of the selected range
                ' row and is stored in the sCOLOURID column of s3STOCKLOCLEVEL.
                cSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text
                ProcessStockColList.Open(cSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If ProcessStockColList.RecordCount > 0 Then
                    ProcessStockColList.MoveFirst()
                    Do While Not ProcessStockColList.EOF
                        ' This scan has no early exit, so it checks every row. The outcome is the
                        ' same: any match sets dFound.
                        If ProcessStockColList.Fields("sLOCATIONID").Value = lv1.Items(nItem).SubItems(4).Text Then
                            dFound = True
                        End If
                        ProcessStockColList.MoveNext()
                    Loop
                End If
                ProcessStockColList.Close()
                If dFound = False Then
                    If s3GBCode.cMsgBox("Yes", "No", "Add this New Location for the Item?", "Confirm New Location", False, False) = 1 Then
                        Dim m_NewSeed As Long = s3GBCode.GetNewSeed(myDad)
                        Dim mKeyValue As String = m_NewSeed.ToString
                        Me.InsertData("s3STOCKLOCLEVEL", "SYSID,sSTOCKID,sLOCATIONID,sNOATLOCATION,sCOLOURID", mKeyValue & "," & iStockSYSCODE.ToString & "," & lv1.Items(nItem).SubItems(4).Text & ",0," & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text)
                        GetRangeLevels()
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "You cannot add the location to the Item in this Range as it aleady exists.", "Error", False, False)
                End If
            End If
            lv1.Dispose()
            lv.Dispose()
        Else
            s3GBCode.cMsgBoxOK("Ok", "You must Select a Range from above for the New Location.", "New Location Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Steps the range panel back one location. It runs only when lrLocN is above 1, and a range
    ''' row must be selected in lvRangeLevels.
    ''' </summary>
    Private Sub btPrevRLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btPrevRLoc.Click
        If Not lrLocN.Text = "" Then
            'get previous location
            If CDbl(lrLocN.Text) > 1 Then
                Dim cSQL As String = ""
                Dim ProcessStockLocList As New ADODB.Recordset
                Dim ProcessStockLocDetail As New ADODB.Recordset
                cSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & " AND sCOLOURID=" & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text
                ' SYSID order is treated as location order. With level rows 10, 14 and 20 and the
                ' current row 20, the descending query puts 14 first.
                cSQL = cSQL & " AND SYSID <" & lrLOCSYSID.Text & " ORDER BY SYSID DESC"
                ProcessStockLocList.Open(cSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                'if more than one done need to see what the one before looks like
                If ProcessStockLocList.RecordCount > 0 Then
                    ProcessStockLocList.MoveFirst()
                    ' The position counter moves down by one to match the earlier row now on
                    ' display.
                    lrLocN.Text = CDbl(lrLocN.Text) - 1
                    lrLocLev.Text = ProcessStockLocList.Fields("sNOATLOCATION").Value.ToString
                    lrLOCSYSID.Text = ProcessStockLocList.Fields("SYSID").Value.ToString
                    'get location details
                    cSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & ProcessStockLocList.Fields("sLOCATIONID").Value.ToString
                    ' The location's Base/Row/Rack/Bay come from s3STOCKLOCATIONS by the row's
                    ' sLOCATIONID.
                    ProcessStockLocDetail.Open(cSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    If ProcessStockLocDetail.RecordCount > 0 Then
                        ProcessStockLocList.MoveFirst()
                        lrBase.Text = ProcessStockLocDetail.Fields("BASE").Value.ToString
                        lrRow.Text = ProcessStockLocDetail.Fields("ROW").Value.ToString
                        lrRack.Text = ProcessStockLocDetail.Fields("RACK").Value.ToString
                        lrBay.Text = ProcessStockLocDetail.Fields("BAY").Value.ToString
                    Else
                        ' Resetting lrLocN to "0" blocks btrGetLocations, which needs a non-zero
                        ' value, and this handler, which needs a value above 1.
                        lrLocTot.Text = "0"
                        lrLocN.Text = "0"
                        lrLocLev.Text = "na"
                        lrLOCSYSID.Text = "na"
                        lrBase.Text = "na"
                        lrRow.Text = "na"
                        lrRack.Text = "na"
                        lrBay.Text = "na"
                    End If
                    ' The detail recordset is closed here because it is opened only in this
                    ' branch.
                    ProcessStockLocDetail.Close()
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
                ProcessStockLocList.Close()
            End If
        End If
    End Sub

#End Region

End Class
