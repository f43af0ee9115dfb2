' Handles searching, stepping and list-driven selection on the stock records form. Each handler
' builds a SQL string, opens an ADODB keyset recordset on myDad.myConnection, sets the form-wide
' current id iStockSYSCODE, and then calls UpdateTabs so the tabs show that record. Code and
' description searches fill two parallel list boxes: lbSearchResults holds the visible "code :
' description" text, and lbSearchBACK holds the sSTOCKID at the same index, which the selection
' handler reads back. On the Ranges tab, selecting a range row fills lvSupps with that range's
' suppliers, and GetStockSuppliersInfo fills any price list view for one range cost and supplier.
' Tab changes keep tcTools on the same index as tcStock.
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region " Main Form Buttons n Things "
    ''' <summary>
    ''' Moves to the stock master row with the next lower SYSID. With SYSIDs 50, 55 and 57 and
    ''' current 57, the query returns 55. On the lowest record no row comes back and nothing
    ''' changes.
    ''' </summary>
    Private Sub bPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPrev.Click

        Dim adRecordset As New ADODB.Recordset
        ' Sorting descending under TOP 1 picks the largest SYSID still below the current one, not
        ' merely any lower one.
        Dim sSQL As String = "SELECT TOP 1 * FROM s3STOCKMASTER where SYSID<" & iStockSYSCODE.ToString & " ORDER BY SYSID desc"

        adRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' RecordCount is usable here because the cursor is keyset. A forward-only ADO cursor can
        ' report -1 instead.
        If adRecordset.RecordCount > 0 Then
            adRecordset.MoveFirst()
            iStockSYSCODE = adRecordset.Fields("SYSID").Value
            UpdateTabs(iStockSYSCODE)
            edgechecks()
        End If
        adRecordset.Close()


    End Sub
    ''' <summary>
    ''' Searches on stock code. The current id is saved to iBackStockSYSCODE first, so it keeps the
    ''' record shown before the search.
    ''' </summary>
    Private Sub bCodeSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCodeSearch.Click

        iBackStockSYSCODE = iStockSYSCODE

        Dim adRecordset As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim referencewhere As String = ""
        Dim referencewhere2 As String = ""
        ' Unless chkUnpublish is ticked, only rows whose sPUBLISH is 'True' are kept. The second
        ' filter names the table explicitly for use in the joined queries.
        If chkUnpublish.Checked = False Then
            referencewhere = " AND sPUBLISH='True' "
            referencewhere2 = " AND s3STOCKDESCRIPTION.sPUBLISH='True' "
        End If


        ' Two switches give four query shapes. cbFuzzy picks a contained match or an exact match,
        ' and a non-blank search type adds the join to s3STOCKTYPES and a type filter.
        If cbFuzzy.Checked Then

            If Trim(cboxSearchType.Text) = "" Then

                ' Doubling single quotes keeps typed text inside the literal, so O'Neil becomes
                ' 'O''Neil'. UPPER on both sides makes the match ignore case, so "abc" finds
                ' "XABCY".
                sSQL = "SELECT * FROM s3STOCKDescription where UPPER(sOurCOde) like UPPER('%" & Replace(tbCode.Text, "'", "''") & "%') " & referencewhere & " ORDER BY sOURCODE"

            Else

                sSQL = "SELECT *,s3STOCKTYPES.sTYPEDESC, s3STOCKTYPES.sTYPECODE FROM s3STOCKDescription LEFT OUTER JOIN "
                sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                ' The type filter sits in WHERE, so stock rows with no matching type row drop out
                ' even though the join is LEFT OUTER.
                sSQL = sSQL & "where UPPER(sOurCOde) like UPPER('%" & Replace(tbCode.Text, "'", "''") & "%') AND " & _
                "s3STOCKTYPES.sTYPEDESC='" & Replace(cboxSearchType.Text, "'", "''") & "' " & _
                referencewhere2 & " ORDER BY sOURCODE"
            End If

        Else

            If Trim(cboxSearchType.Text) = "" Then

                sSQL = "SELECT * FROM s3STOCKDescription where UPPER(sOurCOde) = UPPER('" & Replace(tbCode.Text, "'", "''") & "') " & referencewhere & " ORDER BY sOURCODE"

            Else

                sSQL = "SELECT *,s3STOCKTYPES.sTYPEDESC, s3STOCKTYPES.sTYPECODE FROM s3STOCKDescription LEFT OUTER JOIN "
                sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                sSQL = sSQL & "where UPPER(sOurCOde) = UPPER('" & Replace(tbCode.Text, "'", "''") & "') AND " & _
                "s3STOCKTYPES.sTYPEDESC='" & Replace(cboxSearchType.Text, "'", "''") & "' " & _
                referencewhere2 & " ORDER BY sOURCODE"
            End If

        End If
        ' The first row in sOURCODE order becomes the current record, and the list still holds
        ' every match.
        adRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If adRecordset.RecordCount > 0 Then
            lblResults.Text = adRecordset.RecordCount.ToString
            adRecordset.MoveFirst()
            iStockSYSCODE = s3GBCode.FixNullInt(adRecordset.Fields("sStockID").Value)

            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()

            ' Each pass adds to both list boxes, so index i in lbSearchResults always pairs with
            ' index i in lbSearchBACK. lbSearchResults_SelectedIndexChanged depends on this
            ' pairing.
            For iLoop As Long = 0 To adRecordset.RecordCount - 1
                lbSearchResults.Items.Add(s3GBCode.FixNull(adRecordset.Fields("sOURCODE").Value) & " : " & s3GBCode.FixNull(adRecordset.Fields("sDescription").Value))
                lbSearchBACK.Items.Add(s3GBCode.FixNull(adRecordset.Fields("sSTOCKID").Value).ToString)
                adRecordset.MoveNext()
            Next
            UpdateTabs(iStockSYSCODE)

            adRecordset.Close()
        Else
            ' With no match, both lists are emptied but iStockSYSCODE and the tabs keep the
            ' previous record.
            lblResults.Text = "not found."
            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            adRecordset.Close()
        End If
        ' Runs whether or not anything was found.
        edgechecks()
    End Sub
    ''' <summary>
    ''' Matches on sdescription instead of the code, but otherwise builds and reads the same four
    ''' query shapes as the code search. Results are still ordered by sOURCODE. Unlike the code
    ''' search, it does not save iBackStockSYSCODE first.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDescSearch.Click

        Dim adRecordset As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim referencewhere As String = ""
        Dim referencewhere2 As String = ""
        If chkUnpublish.Checked = False Then
            referencewhere = " AND sPUBLISH='True' "
            referencewhere2 = " AND s3STOCKDESCRIPTION.sPUBLISH='True' "
        End If

        If cbFuzzy.Checked Then

            If Trim(cboxSearchType.Text) = "" Then

                sSQL = "SELECT * FROM s3STOCKDescription where UPPER(sdescription) like UPPER('%" & Replace(tbCode.Text, "'", "''") & "%') " & referencewhere & " ORDER BY sOURCODE"

            Else

                sSQL = "SELECT *,s3STOCKTYPES.sTYPEDESC, s3STOCKTYPES.sTYPECODE FROM s3STOCKDescription LEFT OUTER JOIN "
                sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                sSQL = sSQL & "where UPPER(sdescription) like UPPER('%" & Replace(tbCode.Text, "'", "''") & "%') AND " & _
                "s3STOCKTYPES.sTYPEDESC='" & Replace(cboxSearchType.Text, "'", "''") & "' " & _
                referencewhere2 & " ORDER BY sOURCODE"
            End If

        Else

            If Trim(cboxSearchType.Text) = "" Then

                sSQL = "SELECT * FROM s3STOCKDescription where UPPER(sdescription) = UPPER('" & Replace(tbCode.Text, "'", "''") & "') " & referencewhere & " ORDER BY sOURCODE"

            Else

                sSQL = "SELECT *,s3STOCKTYPES.sTYPEDESC, s3STOCKTYPES.sTYPECODE FROM s3STOCKDescription LEFT OUTER JOIN "
                sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                sSQL = sSQL & "where UPPER(sdescription) = UPPER('" & Replace(tbCode.Text, "'", "''") & "') AND " & _
                "s3STOCKTYPES.sTYPEDESC='" & Replace(cboxSearchType.Text, "'", "''") & "' " & _
                referencewhere2 & " ORDER BY sOURCODE"
            End If

        End If
        adRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If adRecordset.RecordCount > 0 Then
            lblResults.Text = adRecordset.RecordCount.ToString
            adRecordset.MoveFirst()
            iStockSYSCODE = s3GBCode.FixNullInt(adRecordset.Fields("sStockID").Value)

            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()

            For iLoop As Long = 0 To adRecordset.RecordCount - 1
                lbSearchResults.Items.Add(s3GBCode.FixNull(adRecordset.Fields("sOURCODE").Value) & " : " & s3GBCode.FixNull(adRecordset.Fields("sDescription").Value))
                lbSearchBACK.Items.Add(s3GBCode.FixNull(adRecordset.Fields("sSTOCKID").Value).ToString)
                adRecordset.MoveNext()
            Next
            UpdateTabs(iStockSYSCODE)

            adRecordset.Close()
        Else
            lblResults.Text = "not found."
            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            adRecordset.Close()
        End If
        edgechecks()

    End Sub
    ''' <summary>
    ''' The previous id is saved before the index check, so even a cleared selection overwrites
    ''' iBackStockSYSCODE.
    ''' </summary>
    Private Sub lbSearchResults_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSearchResults.SelectedIndexChanged
        iBackStockSYSCODE = iStockSYSCODE
        ' SelectedIndex is -1 when the selection is cleared, for example after a search empties
        ' the list.
        If lbSearchResults.SelectedIndex < 0 Then Exit Sub
        Dim adRecordset As New ADODB.Recordset
        ' The id comes from lbSearchBACK at the same position as the clicked text. It goes into
        ' the query unquoted, as a number.
        Dim mySysCODE As String = lbSearchBACK.Items.Item(lbSearchResults.SelectedIndex)
        Dim sSQL As String = "SELECT TOP 1 * FROM s3STOCKDESCRIPTION where sSTOCKID=" & mySysCODE
        adRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If adRecordset.RecordCount > 0 Then
            adRecordset.MoveFirst()
            iStockSYSCODE = adRecordset.Fields("sSTOCKID").Value
            UpdateTabs(iStockSYSCODE)
        End If
        adRecordset.Close()
    End Sub

#End Region

#Region " Tab Navigation "
    ''' <summary>
    ''' The tabs are resized before they are refreshed for the current record. The tools tab is then
    ''' set by index, which assumes tcTools has its pages in the same order as tcStock.
    ''' </summary>
    Private Sub tcStock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcStock.SelectedIndexChanged
        ResizeControls()
        UpdateTabs(iStockSYSCODE)

        tcTools.SelectedIndex = tcStock.SelectedIndex
        ' A stock tab titled Costing gives the label "Costing Tools".
        lblTools.Text = tcStock.TabPages.Item(tcStock.SelectedIndex).Text & " Tools"
        IsTabDone()
    End Sub
    ''' <summary>
    ''' When the selected tab shows image 1, it counts as done. The label then offers the opposite
    ''' action, and the checkbox shows the other image.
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
#End Region


#Region " Support Functions "
    ''' <summary>
    ''' Walks the string one character at a time with 1-based Mid and stops at the first colon.
    ''' "B3343:MY NEW BIKE" gives "B3343". The search lists use " : ", so Trim drops the space and
    ''' "AB1 : Wheel" gives "AB1". A string with no colon comes back whole, trimmed.
    ''' </summary>
    Private Function GetCode(ByVal sCode As String) As String
        'used to get The Code from a listbox value of type "B3343:MY NEW BIKE"
        Dim iLoop As Short = 1
        Dim sReturnCode As String = ""

        Do While iLoop < sCode.Length + 1 And Mid(sCode, iLoop, 1) <> ":"
            sReturnCode = sReturnCode & Mid(sCode, iLoop, 1)
            iLoop = iLoop + 1
        Loop
        Return Trim(sReturnCode)
    End Function
    ''' <summary>
    ''' Skips to the first colon, steps past it, and keeps the rest, so "B3343:MY NEW BIKE" gives
    ''' "MY NEW BIKE". With no colon, the first loop ends at Length+1 and the step moves past the
    ''' end, so the result is "".
    ''' </summary>
    Private Function GetDesc(ByVal sCode As String) As String
        'used to get The Descriptor from a listbox value of type "B3343:MY NEW BIKE"
        Dim iLoop As Short = 1
        Dim sReturnCode As String = ""

        Do While iLoop < sCode.Length + 1 And Mid(sCode, iLoop, 1) <> ":"
            iLoop = iLoop + 1
        Loop
        iLoop = iLoop + 1

        Do While iLoop < sCode.Length + 1
            sReturnCode = sReturnCode & Mid(sCode, iLoop, 1)
            iLoop = iLoop + 1
        Loop

        Return Trim(sReturnCode)
    End Function
    ''' <summary>
    ''' OleDb binds ? markers by position, not by the parameter names, so the two AddWithValue calls
    ''' must stay in this order. Nothing is sent as "". The connection must already be open.
    ''' ExecuteScalar returns Nothing when no row matches, and that converts to 0 as a Long.
    ''' </summary>
    Private Function GetSYSIDfromCodeandDesc(ByVal scode As String, ByVal sdesc As String) As Long
        Dim oCmd As OleDb.OleDbCommand
        oCmd = New OleDb.OleDbCommand("SELECT TOP 1 sStockID from s3STOCKDESCRIPTION Where sOURCODE=? and sDESCRIPTION=?", myDad.myOleConnection)
        oCmd.Parameters.AddWithValue("@sOURCODE", If(scode, ""))
        oCmd.Parameters.AddWithValue("@sDESCRIPTION", If(sdesc, ""))

        Return oCmd.ExecuteScalar
    End Function

#End Region


#Region " Main Tab "


    ''' <summary>
    ''' One handler paints a gradient on every listed page. The rectangle always comes from
    ''' tpStockRec, so each page is painted with that page's size.
    ''' </summary>
    Private Sub tpStockRec_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tpStockRec.Paint, tpStruct.Paint, tpSuppliers.Paint, tpRoute.Paint, tpRange.Paint, tpColour.Paint, tpCosting.Paint, tpBOM.Paint, tTStruct.Paint, tTSuppliers.Paint, tTROUTING.Paint, tTRanges.Paint, tTColours.Paint, tTCosting.Paint, tTBOM.Paint, tTDetails.Paint
        s3GBCode.PaintBackGrad(e, tpStockRec.DisplayRectangle)
    End Sub



#End Region

#Region " Ranges Tab "
    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the new state must be read from
    ''' e.NewValue rather than from the item. Checked rows get myHighLightColor, and unchecked rows
    ''' go back to the list's own back colour.
    ''' </summary>
    Private Sub lvRanges_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvRanges.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lvRanges.Items(e.Index).BackColor = myHighLightColor
        Else
            lvRanges.Items(e.Index).BackColor = lvRanges.BackColor
        End If

    End Sub
    ''' <summary>
    ''' Also fires when the selection is cleared. In that case the supplier and price views are
    ''' emptied instead. Subitem 0 of a range row is its name, subitem 1 goes to lLpInR, and subitem
    ''' 4 is the range id used by GetStockSupps.
    ''' </summary>
    Private Sub cbRangeList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvRanges.SelectedIndexChanged

        If lvRanges.SelectedItems.Count <> 0 Then


            lLpInR.Text = ""
            lSelectedRange.Text = ""

            lLpInR.Text = lvRanges.SelectedItems.Item(0).SubItems(1).Text
            lSelectedRange.Text = lProductCode.Text & " in " & lvRanges.SelectedItems.Item(0).SubItems(0).Text


            ' CalcLowestLeadTime runs before the supplier detail labels are blanked and the
            ' supplier list is reloaded.
            CalcLowestLeadTime()

            lSuppCode.Text = ""
            lSuppDesc.Text = ""
            lRetCost.Text = ""
            lCommCost.Text = ""
            lLeadT.Text = ""

            GetStockSupps()

        Else
            lvSupps.Items.Clear()
            lvSupplierPrices.Items.Clear()
            ' The integer 0 becomes the text "0".
            lblSuppPriceID.Text = 0
            ClearSuppPriceInfo()
        End If

    End Sub
    ''' <summary>
    ''' Needs a selected row in lvRanges, because it reads SelectedItems(0). Lists the suppliers
    ''' linked to that range and to iStockSYSCODE. Columns are name, default mark, supplier id and
    ''' link SYSID. Each default supplier is marked "X", selected and counted, so two defaults set
    ''' lblDefSupCount to "2".
    ''' </summary>
    Private Sub GetStockSupps()

        Dim sSQL As String = ""
        Dim adRecordset As New ADODB.Recordset
        Dim sDEF As String = ""
        Dim iCount As Short = 0

        sSQL = "SELECT s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPS.sDEFAULT, s3STOCKSUPPS.sSUPPID, " & _
        "s3STOCKSUPPS.SYSID " & _
        "FROM s3STOCKSUPPS LEFT OUTER JOIN " & _
        "s3SUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID " & _
        "WHERE sRANGEID = " & lvRanges.SelectedItems.Item(0).SubItems.Item(4).Text & _
        " AND sSTOCKID=" & iStockSYSCODE.ToString

        adRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' The list is cleared before the count check, so an empty result leaves an empty list and
        ' a count of 0.
        lvSupps.Items.Clear()

        If adRecordset.RecordCount > 0 Then
            adRecordset.MoveFirst()
            Do While adRecordset.EOF = False
                Dim mycomp As String = s3GBCode.FixNull(adRecordset.Fields("sCOMPANYNAME").Value)
                Dim SuppListItem As New ListViewItem(mycomp)
                ' bDEF is true only when the sDEFAULT value, read through FixNullBool, equals
                ' True.
                Dim bDEF As Boolean = (s3GBCode.FixNullBool(adRecordset.Fields("sDEFAULT").Value) = True)
                If bDEF = True Then
                    sDEF = "X"
                    iCount = iCount + 1
                    SuppListItem.Selected = True
                Else
                    sDEF = ""

                End If

                SuppListItem.SubItems.Add(sDEF)
                SuppListItem.SubItems.Add(adRecordset.Fields("sSUPPID").Value)
                SuppListItem.SubItems.Add(adRecordset.Fields("SYSID").Value)

                lvSupps.Items.AddRange(New ListViewItem() {SuppListItem})
                adRecordset.MoveNext()
            Loop
        End If
        lblDefSupCount.Text = iCount

        adRecordset.Close()

    End Sub
    ''' <summary>
    ''' Fills the given list view with one row per price entry for a single range cost id and
    ''' supplier id. Both ids go into the SQL unquoted, as numbers. Columns are supplier code,
    ''' description, retail cost, comm cost, lead time, SYSID, minimum order quantity, pack size, a
    ''' blank column and required quantity.
    ''' </summary>
    Private Sub GetStockSuppliersInfo(ByRef myListView As ListView, ByVal myRangeCostID As String, ByVal mySuppID As String)

        Dim adRecordset As New ADODB.Recordset
        Dim sSQL As String = ""
        Dim sDefault As String = ""
        Dim mySuppCode As String
        sSQL = "SELECT s3STOCKSUPPLIERS.*,s3SUPPLIERS.sCOMPANYNAME FROM s3STOCKSUPPLIERS LEFT OUTER JOIN " & _
                "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID WHERE sRANGECOSTID=" & myRangeCostID & _
                " AND sSUPPLIERID=" & mySuppID
        adRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' The view is cleared before reading, so a range with no prices shows an empty list.
        myListView.Items.Clear()

        If adRecordset.RecordCount > 0 Then
            adRecordset.MoveFirst()
            Do While Not adRecordset.EOF
                sDefault = ""
                mySuppCode = s3GBCode.FixNull(adRecordset.Fields("sSUPPCODE").Value)

                Dim SuppPriceListItem As New ListViewItem(mySuppCode)

                SuppPriceListItem.SubItems.Add(s3GBCode.FixNull(adRecordset.Fields("sSUPPDESC").Value))
                SuppPriceListItem.SubItems.Add(adRecordset.Fields("sRETAILCOST").Value)
                SuppPriceListItem.SubItems.Add(adRecordset.Fields("sCOMMCOST").Value)
                SuppPriceListItem.SubItems.Add(adRecordset.Fields("sLEADTIME").Value)
                SuppPriceListItem.SubItems.Add(adRecordset.Fields("SYSID").Value) '--------- must stay in column 5 for a few reasons.
                SuppPriceListItem.SubItems.Add(s3GBCode.FixNullInt(adRecordset.Fields("sMINORDQTY").Value))
                SuppPriceListItem.SubItems.Add(s3GBCode.FixNullInt(adRecordset.Fields("sPACKSIZE").Value))
                ' The blank subitem holds column 8, which keeps sREQQTY at column 9.
                SuppPriceListItem.SubItems.Add("")
                SuppPriceListItem.SubItems.Add(s3GBCode.FixNullInt(adRecordset.Fields("sREQQTY").Value))

                myListView.Items.AddRange(New ListViewItem() {SuppPriceListItem})
                adRecordset.MoveNext()
            Loop
        Else
            'no prices have been entered.
        End If

        adRecordset.Close()
    End Sub
#End Region


#Region " Tools "
    ''' <summary>
    ''' Lists the stock items whose bill of materials has the current item as bCHILD. It uses the
    ''' same two parallel lists as the searches and moves to the first of those items. Unlike the
    ''' searches, it does not call edgechecks.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim adRecordset As New ADODB.Recordset
        ' iStockSYSCODE is read here, before the first result replaces it.
        Dim sSQL As String = "SELECT *FROM s3BILLOFMATERIALS INNER JOIN s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bSTOCKID = s3STOCKDESCRIPTION.sSTOCKID WHERE     (s3BILLOFMATERIALS.bCHILD = " & iStockSYSCODE.ToString & ")"

        adRecordset.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If adRecordset.RecordCount > 0 Then
            lblResults.Text = adRecordset.RecordCount.ToString
            adRecordset.MoveFirst()
            iStockSYSCODE = s3GBCode.FixNullInt(adRecordset.Fields("sStockID").Value)

            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()

            ' Keeps the same index pairing between lbSearchResults and lbSearchBACK that the
            ' selection handler relies on.
            For iLoop As Long = 0 To adRecordset.RecordCount - 1
                lbSearchResults.Items.Add(s3GBCode.FixNull(adRecordset.Fields("sOURCODE").Value) & " : " & s3GBCode.FixNull(adRecordset.Fields("sDescription").Value))
                lbSearchBACK.Items.Add(s3GBCode.FixNull(adRecordset.Fields("sSTOCKID").Value).ToString)
                adRecordset.MoveNext()
            Next
            UpdateTabs(iStockSYSCODE)

            adRecordset.Close()
        Else
            lblResults.Text = "not found."
            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            adRecordset.Close()
        End If
    End Sub
#End Region
End Class
