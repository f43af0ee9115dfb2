' Partial form code that finds stock records, tracks which one is current and loads the supplier
' lists for the selected range. The code and description searches query s3STOCKDescription with an
' exact or a substring match, an optional stock-type filter and a published-only filter. Matches
' fill two parallel list boxes: lbSearchResults shows "code : description" and lbSearchBACK holds
' the stock ID at the same index. Picking a result looks that ID up and refreshes the tabs through
' UpdateTabs. iStockSYSCODE holds the current stock ID, which the tab, supplier and
' bill-of-materials handlers all read, and iBackStockSYSCODE keeps the one it replaced.
Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    Private Sub bCodeSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCodeSearch.Click
        ' Saves the current stock ID as the back ID before the search may replace iStockSYSCODE
        ' with the first match.
        iBackStockSYSCODE = iStockSYSCODE
        Dim mySearchrs As New ADODB.Recordset
        Dim stSearchString As String = ""
        Dim strPublicSearch As String = ""
        Dim strPublicSearchFUZZY As String = ""
        Dim r As Long

        ' With unpublished items excluded, both filters restrict to published rows; the joined
        ' query uses the table-qualified column name.
        If chkUnpublish.Checked = False Then
            strPublicSearch = " AND sPUBLISH='True' "
            strPublicSearchFUZZY = " AND s3STOCKDESCRIPTION.sPUBLISH='True' "
        End If

        ' Doubling single quotes keeps the typed text inside its SQL string literal, so O'Brien
        ' becomes O''Brien.
        Dim sSafeCode As String = tbCode.Text.Replace("'", "''")
        Dim sSafeType As String = cboxSearchType.Text.Replace("'", "''")

        ' A fuzzy search wraps the code in % wildcards for LIKE, so "12" matches "A123"; UPPER on
        ' both sides makes every variant case-insensitive.
        If cbFuzzy.Checked Then ' the user wants to search using fuzzy logic
            ' With no stock type chosen, the query needs no join to s3STOCKTYPES.
            If Trim(cboxSearchType.Text) = "" Then
                stSearchString = "SELECT * FROM s3STOCKDescription where UPPER(sOurCOde) like UPPER('%" & sSafeCode & "%') " & strPublicSearch & " ORDER BY sOURCODE"
            Else
                ' The join supplies sTYPEDESC, which the WHERE clause matches exactly against the
                ' chosen type text.
                stSearchString = "SELECT *,s3STOCKTYPES.sTYPEDESC, s3STOCKTYPES.sTYPECODE FROM s3STOCKDescription LEFT OUTER JOIN "
                stSearchString = stSearchString & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                stSearchString = stSearchString & "where UPPER(sOurCOde) like UPPER('%" & sSafeCode & "%') AND s3STOCKTYPES.sTYPEDESC='" & sSafeType & "' " & strPublicSearchFUZZY & " ORDER BY sOURCODE"
            End If
        Else
            If Trim(cboxSearchType.Text) = "" Then
                stSearchString = "SELECT * FROM s3STOCKDescription where UPPER(sOurCOde) = UPPER('" & sSafeCode & "') " & strPublicSearch & " ORDER BY sOURCODE"
            Else
                stSearchString = "SELECT *,s3STOCKTYPES.sTYPEDESC, s3STOCKTYPES.sTYPECODE FROM s3STOCKDescription LEFT OUTER JOIN "
                stSearchString = stSearchString & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                stSearchString = stSearchString & "where UPPER(sOurCOde) = UPPER('" & sSafeCode & "') AND s3STOCKTYPES.sTYPEDESC='" & sSafeType & "' " & strPublicSearchFUZZY & " ORDER BY sOURCODE"
            End If
        End If
        ' A keyset cursor is opened so that RecordCount returns the real row count that the loop
        ' below depends on.
        mySearchrs.Open(stSearchString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' The count is shown, and the first row in sOURCODE order becomes the current stock
        ' record.
        If mySearchrs.RecordCount > 0 Then
            lblResults.Text = mySearchrs.RecordCount.ToString
            mySearchrs.MoveFirst()
            iStockSYSCODE = FixNullInt(mySearchrs.Fields("sStockID").Value)

            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            ' Both lists are appended in lockstep, so index i in lbSearchResults always maps to
            ' the ID at index i in lbSearchBACK; lbSearchResults_SelectedIndexChanged relies on
            ' this.
            For r = 0 To mySearchrs.RecordCount - 1
                lbSearchResults.Items.Add(FixNull(mySearchrs.Fields("sOURCODE").Value) & " : " & FixNull(mySearchrs.Fields("sDescription").Value))
                lbSearchBACK.Items.Add(FixNull(mySearchrs.Fields("sSTOCKID").Value).ToString)
                mySearchrs.MoveNext()
            Next
            ' The tabs are refreshed for the first match, not for any row the user has picked.
            UpdateTabs(iStockSYSCODE)
            mySearchrs.Close()
        Else
            ' With no match, both lists are emptied while iStockSYSCODE keeps its previous value.
            lblResults.Text = "not found."
            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            mySearchrs.Close()
        End If
        ' edgechecks runs whether or not anything was found.
        edgechecks()
    End Sub

    ''' <summary>
    ''' Same flow as the code search, but the text in tbCode is matched against sdescription; this
    ''' handler leaves iBackStockSYSCODE unchanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDescSearch.Click
        Dim mySearchrs As New ADODB.Recordset
        Dim stSearchString As String = ""
        Dim strPublicSearch As String = ""
        Dim strPublicSearchFUZZY As String = ""
        Dim r As Long
        If chkUnpublish.Checked = False Then
            strPublicSearch = " AND sPUBLISH='True' "
            strPublicSearchFUZZY = " AND s3STOCKDESCRIPTION.sPUBLISH='True' "
        End If

        Dim sSafeCode As String = tbCode.Text.Replace("'", "''")
        Dim sSafeType As String = cboxSearchType.Text.Replace("'", "''")

        If cbFuzzy.Checked Then ' the user wants to search using fuzzy logic
            If Trim(cboxSearchType.Text) = "" Then
                ' A substring match anywhere in the description, so "bolt" finds "Hex BOLT M8".
                stSearchString = "SELECT * FROM s3STOCKDescription where UPPER(sdescription) like UPPER('%" & sSafeCode & "%') " & strPublicSearch & " ORDER BY sOURCODE"
            Else
                stSearchString = "SELECT *,s3STOCKTYPES.sTYPEDESC, s3STOCKTYPES.sTYPECODE FROM s3STOCKDescription LEFT OUTER JOIN "
                stSearchString = stSearchString & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                stSearchString = stSearchString & "where UPPER(sdescription) like UPPER('%" & sSafeCode & "%') AND s3STOCKTYPES.sTYPEDESC='" & sSafeType & "' " & strPublicSearchFUZZY & " ORDER BY sOURCODE"
            End If
        Else
            If Trim(cboxSearchType.Text) = "" Then
                ' An exact match needs the whole description, ignoring case only.
                stSearchString = "SELECT * FROM s3STOCKDescription where UPPER(sdescription) = UPPER('" & sSafeCode & "') " & strPublicSearch & " ORDER BY sOURCODE"
            Else
                stSearchString = "SELECT *,s3STOCKTYPES.sTYPEDESC, s3STOCKTYPES.sTYPECODE FROM s3STOCKDescription LEFT OUTER JOIN "
                stSearchString = stSearchString & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                stSearchString = stSearchString & "where UPPER(sdescription) = UPPER('" & sSafeCode & "') AND s3STOCKTYPES.sTYPEDESC='" & sSafeType & "' " & strPublicSearchFUZZY & " ORDER BY sOURCODE"
            End If
        End If

        mySearchrs.Open(stSearchString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If mySearchrs.RecordCount > 0 Then
            lblResults.Text = mySearchrs.RecordCount.ToString
            mySearchrs.MoveFirst()
            iStockSYSCODE = FixNullInt(mySearchrs.Fields("sStockID").Value)

            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            For r = 0 To mySearchrs.RecordCount - 1

                lbSearchResults.Items.Add(FixNull(mySearchrs.Fields("sOURCODE").Value) & " : " & FixNull(mySearchrs.Fields("sDescription").Value))
                lbSearchBACK.Items.Add(FixNull(mySearchrs.Fields("sSTOCKID").Value).ToString)

                mySearchrs.MoveNext()
            Next
            UpdateTabs(iStockSYSCODE)
            mySearchrs.Close()
        Else
            lblResults.Text = "not found."
            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            mySearchrs.Close()
        End If
        edgechecks()
    End Sub

    ''' <summary>
    ''' Makes the picked search result the current stock record, keeping the previous one as the
    ''' back ID.
    ''' </summary>
    Private Sub lbSearchResults_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSearchResults.SelectedIndexChanged
        iBackStockSYSCODE = iStockSYSCODE
        Dim AllAfkas, mySearchString As String

        Dim mySearchrs As New ADODB.Recordset

        ' SelectedIndex is -1 when the list is cleared or deselected, and the bound check keeps
        ' the lookup inside the parallel ID list.
        If lbSearchResults.SelectedIndex < 0 OrElse lbSearchResults.SelectedIndex >= lbSearchBACK.Items.Count Then Exit Sub

        ' The stock ID is read from the parallel list at the same index as the visible entry.
        AllAfkas = lbSearchBACK.Items(lbSearchResults.SelectedIndex)

        ' The ID is placed into the SQL as a bare numeric literal.
        mySearchString = "SELECT TOP 1 * FROM s3STOCKDESCRIPTION where sSTOCKID=" & AllAfkas
        mySearchrs.Open(mySearchString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' If no row comes back, the current stock stays as it was, though the back ID has already
        ' been overwritten.
        If mySearchrs.RecordCount > 0 Then
            mySearchrs.MoveFirst()
            iStockSYSCODE = mySearchrs.Fields("sSTOCKID").Value
            UpdateTabs(iStockSYSCODE)
        End If
        mySearchrs.Close()

    End Sub

    ''' <summary>
    ''' Each tab change resizes the controls, reloads the new tab for the current stock and moves
    ''' tcTools to the matching page, so both tab controls must have their pages in the same order.
    ''' </summary>
    Private Sub tcStock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcStock.SelectedIndexChanged
        ResizeControls()
        UpdateTabs(iStockSYSCODE)
        tcTools.SelectedIndex = tcStock.SelectedIndex
        lblTools.Text = tcStock.TabPages(tcStock.SelectedIndex).Text + " Tools"
        IsTabDone()
    End Sub

    ''' <summary>
    ''' ImageIndex 1 on the selected tab marks it done, so the label and checkbox image offer the
    ''' opposite action.
    ''' </summary>
    Private Sub IsTabDone()
        If tcStock.SelectedTab.ImageIndex = 1 Then
            lblSetTab.Text = "Set Selected Tab Not Done"
            chkboxTabDone.ImageIndex = 0
        Else
            lblSetTab.Text = "Set Selected Tab Done"
            chkboxTabDone.ImageIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Returns the trimmed text before the first colon, e.g. "AB12 : Widget" gives "AB12"; without
    ''' a colon the whole string is returned trimmed, and strings longer than 32766 characters would
    ''' overflow the Int16 counter.
    ''' </summary>
    Private Function GetCode(ByVal sCode As String) As String
        Dim iCount As Int16
        GetCode = ""
        iCount = 1
        While iCount < sCode.Length + 1 And Not (Mid(sCode, iCount, 1) = ":")
            GetCode = GetCode & Mid(sCode, iCount, 1)
            iCount = iCount + 1
        End While
        GetCode = Trim(GetCode)
    End Function

    ''' <summary>
    ''' Returns the trimmed text between the first and second colons, e.g. "AB12 : Widget" gives
    ''' "Widget" and "A:B:C" gives "B"; without a colon the result is empty.
    ''' </summary>
    Private Function GetDesc(ByVal sCode As String) As String
        Dim iCount As Int16
        GetDesc = ""
        iCount = 1
        While iCount < sCode.Length + 1 And Not (Mid(sCode, iCount, 1) = ":")
            iCount = iCount + 1
        End While

        ' Steps past the first colon so it is not copied into the description.
        iCount = iCount + 1
        While iCount < sCode.Length + 1 And Not (Mid(sCode, iCount, 1) = ":")
            GetDesc = GetDesc & Mid(sCode, iCount, 1)
            iCount = iCount + 1
        End While
        GetDesc = Trim(GetDesc)
    End Function

    ''' <summary>
    ''' OleDb binds ? markers by position, so the parameters must be added in the order code then
    ''' description; their names are ignored.
    ''' </summary>
    Private Function GetSYSIDfromCodeandDesc(ByVal scode As String, ByVal sdesc As String) As Long

        Dim iCommand As New OleDb.OleDbCommand("SELECT TOP 1 sStockID from s3STOCKDESCRIPTION Where sOURCODE=? and sDESCRIPTION=?", myDad.myOleConnection)
        ' Nothing is sent as an empty string.
        iCommand.Parameters.AddWithValue("@scode", If(scode, ""))
        iCommand.Parameters.AddWithValue("@sdesc", If(sdesc, ""))
        ' When no row matches, ExecuteScalar returns Nothing, which converts to 0 for the Long
        ' result.
        Return iCommand.ExecuteScalar

    End Function

    ''' <summary>
    ''' One handler paints every listed tab page, always sizing the gradient from tpStockRec's
    ''' display rectangle whichever page raised the event.
    ''' </summary>
    Private Sub tpStockRec_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tpStockRec.Paint, tpColour.Paint, tpRange.Paint, tpBOM.Paint, tpSuppliers.Paint, tpRoute.Paint, tpStruct.Paint, tpCosting.Paint, _
            tTDetails.Paint, tTSuppliers.Paint, tTBOM.Paint, tTRanges.Paint, tTColours.Paint, tTStruct.Paint, tTROUTING.Paint, tTCosting.Paint
        PaintBackGrad(e, Me.tpStockRec.DisplayRectangle)
    End Sub

    Private Sub lvRanges_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvRanges.ItemCheck
        ' ItemCheck fires before the check state changes, so e.NewValue, not the item's Checked
        ' property, gives the state being set.
        If e.NewValue = CheckState.Checked Then
            lvRanges.Items(e.Index).BackColor = myHighLightColor
        Else
            lvRanges.Items(e.Index).BackColor = lvRanges.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Selecting a range shows its details and loads its suppliers; clearing the selection empties
    ''' the supplier and price views and resets the price ID to 0.
    ''' </summary>
    Private Sub cbRangeList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvRanges.SelectedIndexChanged
        If lvRanges.SelectedItems.Count = 0 Then
            lvSupps.Items.Clear()
            lvSupplierPrices.Items.Clear()
            lblSuppPriceID.Text = 0
            ClearSuppPriceInfo()
        Else
            lLpInR.Text = ""
            lSelectedRange.Text = ""
            ' SubItems(1) of the range row goes to lLpInR and SubItems(0), the range name, goes
            ' into the "code in range" caption.
            lLpInR.Text = lvRanges.SelectedItems(0).SubItems(1).Text
            lSelectedRange.Text = lProductCode.Text & " in " & lvRanges.SelectedItems(0).SubItems(0).Text
            CalcLowestLeadTime()

            ' The supplier detail labels are blanked so no values from the previous supplier
            ' remain while GetStockSupps refills the list.
            lSuppCode.Text = ""
            lSuppDesc.Text = ""
            lRetCost.Text = ""
            lCommCost.Text = ""
            lLeadT.Text = ""

            GetStockSupps()
        End If
    End Sub

    ''' <summary>
    ''' Lists the suppliers linked to the current stock in the selected range; it needs a selected
    ''' item in lvRanges, whose SubItems(4) supplies the range ID.
    ''' </summary>
    Private Sub GetStockSupps()

        Dim mySearchString, isDef As String
        Dim iDefCount As Int16
        Dim mySearchrs As New ADODB.Recordset

        mySearchString = ""
        isDef = ""
        iDefCount = 0
        ' The left join keeps link rows that have no matching supplier, and FixNull turns their
        ' missing company name into an empty string.
        mySearchString = "SELECT s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPS.sDEFAULT, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPS.SYSID " & _
                            "FROM s3STOCKSUPPS LEFT OUTER JOIN s3SUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID " & _
                            "WHERE sRANGEID = " & lvRanges.SelectedItems(0).SubItems(4).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString
        mySearchrs.Open(mySearchString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        lvSupps.Items.Clear()


        If mySearchrs.RecordCount > 0 Then
            mySearchrs.MoveFirst()
            Do Until mySearchrs.EOF
                Dim SuppToAdd As ListViewItem
                Dim sCompName As String
                sCompName = FixNull(mySearchrs.Fields("sCOMPANYNAME").Value)
                SuppToAdd = New ListViewItem(sCompName)
                ' Default suppliers get an "X", are counted and are pre-selected; all other rows
                ' are left unselected.
                If FixNullBool(mySearchrs.Fields("sDEFAULT").Value) = "True" Then
                    isDef = "X"
                    iDefCount = iDefCount + 1
                    SuppToAdd.Selected = True 'only want to pre-select default suppliers
                Else
                    isDef = ""
                End If

                ' The column order is default flag, supplier ID, then link SYSID, and code reading
                ' lvSupps subitems depends on it.
                SuppToAdd.SubItems.Add(isDef)
                SuppToAdd.SubItems.Add(mySearchrs.Fields("sSUPPID").Value)
                SuppToAdd.SubItems.Add(mySearchrs.Fields("SYSID").Value)

                lvSupps.Items.AddRange(New ListViewItem() {SuppToAdd})
                mySearchrs.MoveNext()
            Loop

        End If
        ' Shows how many default suppliers this range has, 0 if none.
        lblDefSupCount.Text = iDefCount
        mySearchrs.Close()
    End Sub

    ''' <summary>
    ''' Fills the given list view with the supplier price rows for one range cost and one supplier,
    ''' both inserted as bare numeric literals.
    ''' </summary>
    Private Sub GetStockSuppliersInfo(ByRef myListView As System.Windows.Forms.ListView, ByVal myRangeCostID As String, ByVal mySuppID As String)

        Dim mySearchString As String
        Dim mySearchrs As New ADODB.Recordset
        mySearchString = ""
        mySearchString = "SELECT s3STOCKSUPPLIERS.*,s3SUPPLIERS.sCOMPANYNAME FROM s3STOCKSUPPLIERS LEFT OUTER JOIN " & _
                            "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID WHERE sRANGECOSTID=" & myRangeCostID & " AND sSUPPLIERID=" & mySuppID
        mySearchrs.Open(mySearchString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        myListView.Items.Clear()

        If mySearchrs.RecordCount > 0 Then
            mySearchrs.MoveFirst()
            Do Until mySearchrs.EOF
                Dim SuppToAdd As ListViewItem
                Dim sCompDesc, sCompCode As String
                sCompDesc = ""
                sCompCode = FixNull(mySearchrs.Fields("sSUPPCODE").Value)
                ' The column order is supplier code, description, retail cost, commercial cost,
                ' lead time, SYSID, minimum order, pack size, a blank column and required
                ' quantity.
                SuppToAdd = New ListViewItem(sCompCode)
                SuppToAdd.SubItems.Add(FixNull(mySearchrs.Fields("sSUPPDESC").Value))
                SuppToAdd.SubItems.Add(mySearchrs.Fields("sRETAILCOST").Value)
                SuppToAdd.SubItems.Add(mySearchrs.Fields("sCOMMCOST").Value)
                SuppToAdd.SubItems.Add(mySearchrs.Fields("sLEADTIME").Value)
                SuppToAdd.SubItems.Add(mySearchrs.Fields("SYSID").Value)
                SuppToAdd.SubItems.Add(FixNullInt(mySearchrs.Fields("sMINORDQTY").Value))
                SuppToAdd.SubItems.Add(FixNullInt(mySearchrs.Fields("sPACKSIZE").Value))
                ' The blank column keeps the required quantity at subitem index 9.
                SuppToAdd.SubItems.Add("")
                SuppToAdd.SubItems.Add(FixNullInt(mySearchrs.Fields("sREQQTY").Value))
                myListView.Items.AddRange(New ListViewItem() {SuppToAdd})
                mySearchrs.MoveNext()
            Loop
        End If
        mySearchrs.Close()
    End Sub

    ''' <summary>
    ''' Lists every stock item whose bill of materials has the current stock as a child, joining on
    ''' bSTOCKID, and reuses the search lists and first-row selection of the search handlers.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim j As Long
        Dim mySearchrs As New ADODB.Recordset
        Dim mySearchString As String

        mySearchString = "SELECT *FROM s3BILLOFMATERIALS INNER JOIN s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bSTOCKID = s3STOCKDESCRIPTION.sSTOCKID WHERE     (s3BILLOFMATERIALS.bCHILD = " + iStockSYSCODE.ToString + ")"
        mySearchrs.Open(mySearchString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If mySearchrs.RecordCount > 0 Then
            lblResults.Text = mySearchrs.RecordCount.ToString
            mySearchrs.MoveFirst()
            ' The first parent found becomes the current stock before its tabs are loaded.
            iStockSYSCODE = FixNullInt(mySearchrs.Fields("sStockID").Value)

            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            For j = 0 To mySearchrs.RecordCount - 1

                lbSearchResults.Items.Add(FixNull(mySearchrs.Fields("sOURCODE").Value) & " : " & FixNull(mySearchrs.Fields("sDescription").Value))
                lbSearchBACK.Items.Add(FixNull(mySearchrs.Fields("sSTOCKID").Value).ToString)

                mySearchrs.MoveNext()
            Next
            UpdateTabs(iStockSYSCODE)
            mySearchrs.Close()
        Else
            lblResults.Text = "not found."
            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            mySearchrs.Close()
        End If
    End Sub
End Class
