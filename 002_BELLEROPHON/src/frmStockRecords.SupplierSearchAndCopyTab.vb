' Handles several tab pages of the stock record form for the item whose id is held in
' iStockSYSCODE: finding items by supplier code, choosing how an item is sold and its default
' supplier, removing suppliers and their codes, editing bill-of-materials rows and handing, and
' copying structure, routing or colours from another product found by its code. A search replaces
' iStockSYSCODE with the first hit and keeps the earlier id in iBackStockSYSCODE, and nearly every
' write then targets the new id. Many handlers read ids from hidden columns of the selected rows
' in lvRanges and lvSupps, so they need a selection in those lists before they run. Context menus
' and the handing picker act only while SaveChanges is True. Reads go through ADODB recordsets on
' myDad.myConnection, and the copy routines write through OleDb commands on myDad.myOleConnection.
Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region "Code Search"

#Region "Code Search Button"
    Private Sub btSuppSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSuppSearch.Click

        ' Keep the id of the item shown before the search, since a search with hits replaces
        ' iStockSYSCODE with its first result.
        iBackStockSYSCODE = iStockSYSCODE
        'check for remove unpublished
        Dim unpub As String = ""
        ' Left unchecked, the search is limited to published items; when checked, this filter is
        ' left out and unpublished items appear too.
        If chkUnpublish.Checked = False Then
            unpub = " AND s3STOCKDESCRIPTION.sPUBLISH='True' "
        End If

        Dim myRange As New ADODB.Recordset
        Dim Results As Long
        'searches for codes using the "LIKE %%" syntax
        Dim strSQLFuzzy As String = ""
        ' Four query forms come from two choices: fuzzy (LIKE with a wildcard on each side) or
        ' exact (=), and whether a stock type is chosen. UPPER is applied only to the typed text,
        ' not to the column, and quotes are doubled. For example, fuzzy text ab'c gives sSUPPCODE
        ' like UPPER('%ab''c%'). DISTINCT collapses the repeats an item gets when several costing
        ' rows carry the same supplier code.
        If cbFuzzy.Checked = True Then
            If Trim(cboxSearchType.Text) = "" Then
                strSQLFuzzy = "SELECT  " & _
                "DISTINCT   " & _
                "s3STOCKSUPPLIERS.sSUPPCODE, " & _
                "s3STOCKDESCRIPTION.sOURCODE, " & _
                "s3STOCKDESCRIPTION.sDESCRIPTION, " & _
                "s3STOCKDESCRIPTION.sSTOCKID " & _
                "FROM s3STOCKRANGECOSTING " & _
                "INNER JOIN s3STOCKDESCRIPTION " & _
                "ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID " & _
                "INNER JOIN s3STOCKSUPPLIERS " & _
                "ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                "WHERE " & _
                "sSUPPCODE like UPPER('%" & Replace(tbCode.Text, "'", "''") & "%') " & unpub & " ORDER BY sOURCODE"
            Else
                ' Only the type-filtered forms join s3STOCKTYPES and return its code and
                ' description. The WHERE test on sTYPEDESC keeps only items whose type description
                ' equals the chosen text.
                strSQLFuzzy = "SELECT  " & _
                "DISTINCT   " & _
                "s3STOCKSUPPLIERS.sSUPPCODE, " & _
                "s3STOCKDESCRIPTION.sOURCODE, " & _
                "s3STOCKDESCRIPTION.sDESCRIPTION, " & _
                "s3STOCKDESCRIPTION.sSTOCKID, " & _
                "s3STOCKTYPES.sTYPECODE, " & _
                "s3STOCKTYPES.sTYPEDESC " & _
                "FROM s3STOCKRANGECOSTING " & _
                "INNER JOIN s3STOCKDESCRIPTION " & _
                "ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID " & _
                "INNER JOIN s3STOCKSUPPLIERS " & _
                "ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                "LEFT OUTER JOIN s3STOCKTYPES " & _
                "ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                "WHERE " & _
                "sSUPPCODE like UPPER('%" & Replace(tbCode.Text, "'", "''") & "%') AND s3STOCKTYPES.sTYPEDESC = '" & Replace(cboxSearchType.Text, "'", "''") & "'  " & unpub & " ORDER BY sOURCODE"
            End If
        Else
            'searches for an exact match
            If Trim(cboxSearchType.Text) = "" Then
                strSQLFuzzy = "SELECT  " & _
                "DISTINCT   " & _
                "s3STOCKSUPPLIERS.sSUPPCODE, " & _
                "s3STOCKDESCRIPTION.sOURCODE, " & _
                "s3STOCKDESCRIPTION.sDESCRIPTION, " & _
                "s3STOCKDESCRIPTION.sSTOCKID " & _
                "FROM s3STOCKRANGECOSTING " & _
                "INNER JOIN s3STOCKDESCRIPTION " & _
                "ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID " & _
                "INNER JOIN s3STOCKSUPPLIERS " & _
                "ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                "WHERE " & _
                "sSUPPCODE = UPPER('" & Replace(tbCode.Text, "'", "''") & "')  " & unpub & " ORDER BY sOURCODE"
            Else
                strSQLFuzzy = "SELECT  " & _
                "DISTINCT   " & _
                "s3STOCKSUPPLIERS.sSUPPCODE, " & _
                "s3STOCKDESCRIPTION.sOURCODE, " & _
                "s3STOCKDESCRIPTION.sDESCRIPTION, " & _
                "s3STOCKDESCRIPTION.sSTOCKID, " & _
                "s3STOCKTYPES.sTYPECODE, " & _
                "s3STOCKTYPES.sTYPEDESC " & _
                "FROM s3STOCKRANGECOSTING " & _
                "INNER JOIN s3STOCKDESCRIPTION " & _
                "ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID " & _
                "INNER JOIN s3STOCKSUPPLIERS " & _
                "ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                "LEFT OUTER JOIN s3STOCKTYPES " & _
                "ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                "WHERE " & _
                "sSUPPCODE = UPPER('" & Replace(tbCode.Text, "'", "''") & "') AND s3STOCKTYPES.sTYPEDESC = '" & Replace(cboxSearchType.Text, "'", "''") & "'  " & unpub & " ORDER BY sOURCODE"
            End If

        End If
        ' Cursor type 1 is a keyset cursor, which lets RecordCount give the real row count used
        ' below; a forward-only cursor would report -1.
        myRange.Open(strSQLFuzzy, myDad.myConnection, 1, -1)

        If myRange.RecordCount > 0 Then
            ' Get the Number of records
            lblResults.Text = myRange.RecordCount.ToString
            'Get the 1st record - to display on screen (if any)
            myRange.MoveFirst()

            ' Get our seed stock item
            iStockSYSCODE = FixNullInt(myRange.Fields("sStockID").Value)

            ' Update our Listbox Collections
            lbSearchResults.Items.Clear()
            ' lbSearchResults and lbSearchBACK are filled in step, so the line at index n in the
            ' visible list has its stock id at index n in lbSearchBACK.
            lbSearchBACK.Items.Clear()
            For Results = 0 To myRange.RecordCount - 1
                lbSearchResults.Items.Add(FixNull(myRange.Fields("sOURCODE").Value) & " : " & FixNull(myRange.Fields("sDescription").Value))
                lbSearchBACK.Items.Add(FixNull(myRange.Fields("sSTOCKID").Value).ToString)
                myRange.MoveNext()
            Next
            ' The tabs are loaded only after the loop, using the id taken from the first row
            ' before the cursor moved.
            UpdateTabs(iStockSYSCODE)
            myRange.Close()
        Else
            ' Nothing found
            lblResults.Text = "not found."
            ' With no hits both lists are emptied, but iStockSYSCODE keeps the item shown before
            ' the search.
            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            myRange.Close()
        End If
        ' edgechecks runs after both a hit and a miss.
        edgechecks()
    End Sub
#End Region

#End Region


    Private Sub tcTools_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcTools.SelectedIndexChanged

    End Sub
#Region "Price Tab"


    ''' <summary>
    ''' One handler serves all three sold-by radio buttons. It stores a single quoted letter in
    ''' sSOLDBY for the current item: 'L' for lengths, 'A' for area, 'E' for each. Because the
    ''' checks run in order, the last checked button decides the value.
    ''' </summary>
    Private Sub rbEach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEach.Click, rbArea.Click, rbLengths.Click
        'save to database with subroutine
        Dim updstr As String = ""
        If rbLengths.Checked = True Then updstr = "'L'"
        If rbArea.Checked = True Then updstr = "'A'"
        If rbEach.Checked = True Then updstr = "'E'"
        UpdateData("s3STOCKDESCRIPTION", "sSOLDBY", "sSTOCKID =" & iStockSYSCODE.ToString, updstr)
    End Sub

    Private Sub rbEach_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEach.CheckedChanged

    End Sub

    Private Sub cAvail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAvail.CheckedChanged

    End Sub

    Private Sub cbE1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbE1.CheckedChanged

    End Sub

    Private Sub cbG2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbG2.CheckedChanged

    End Sub

#End Region

#Region "Sources Tab"

#Region "Sources"

    ''' <summary>
    ''' The default-supplier menu opens only in edit mode. The change-supplier items need a selected
    ''' supplier, and the duplicate-removal item needs lblDefSupCount to read more than one.
    ''' </summary>
    Private Sub cmsDefSupp_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsDefSupp.Opening


        'If SaveChanges and there is a supplier selected, make the contextmenu available
        If SaveChanges = True Then
            cmsDefSupp.Enabled = True
            'verifying a supplier is selected
            If lvSupps.SelectedItems.Count > 0 Then
                cmsDefSupp.Items(0).Enabled = True
                ChangeSupplierFromToolStripMenuItem.Enabled = True
                ' The caption names the selected supplier from its first column, for example
                ' Change Supplier From 'ACME' to...
                ChangeSupplierFromToolStripMenuItem.Text = "Change Supplier From '" & lvSupps.SelectedItems(0).SubItems(0).Text & "' to..."
            Else
                ChangeSupplierFromToolStripMenuItem.Enabled = False
                ChangeSupplierFromToolStripMenuItem.Text = "Change Supplier From"
                cmsDefSupp.Items(0).Enabled = False
            End If
            ' Val turns the label text into a number and gives 0 for text that does not start with
            ' a digit, so a blank label leaves the item disabled.
            If Val(lblDefSupCount.Text) > 1 Then
                RemoveDuplicateDefaultSupplierToolStripMenuItem.Enabled = True
            Else
                RemoveDuplicateDefaultSupplierToolStripMenuItem.Enabled = False
            End If
        Else
            'disabling contextmenu
            cmsDefSupp.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Needs a selected row in both lvSupps and lvRanges. Column 2 of the supplier row is the
    ''' supplier id and column 4 of the range row is the range id. The first update marks that
    ''' supplier as default for this item and range; the second clears the flag on every other
    ''' supplier of the same item and range, so a single default remains. The list is then reloaded.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        'set selected supplier for current range to default
        UpdateData("s3STOCKSUPPS", "sDEFAULT", "sSUPPID=" & lvSupps.SelectedItems(0).SubItems(2).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text, "'True'")
        'set others to default = false
        UpdateData("s3STOCKSUPPS", "sDEFAULT", "sSUPPID<>" & lvSupps.SelectedItems(0).SubItems(2).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text, "'False'")
        GetStockSupps()
    End Sub
#End Region

#End Region


#Region "Ranges"

    ''' <summary>
    ''' Selects and scrolls to the first row whose text in the given column starts with the search
    ''' text. For example, AB matches AB100 but not XAB. Only the first match is touched, and the
    ''' Short index allows at most 32767 rows.
    ''' </summary>
    Private Sub SearchListView(ByVal mySearchText As String, ByVal myListView As ListView, ByVal mySubItemIdx As Short)
        Dim i As Short = 0
        For i = 0 To myListView.Items.Count - 1
            If Strings.Left(myListView.Items(i).SubItems(mySubItemIdx).Text, Len(mySearchText)) = mySearchText Then
                myListView.Items(i).Selected = True
                myListView.Items(i).Focused = True
                myListView.Items(i).EnsureVisible()
                Exit For
            End If
        Next i
    End Sub

#Region "Find a Range Code"

#Region "Textbox Key-Up"
    Private Sub txtFindRangeR_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindRangeR.KeyUp
        ' Runs on every key release, so the range list follows the text as it is typed; an empty
        ' box does no search.
        If txtFindRangeR.Text <> "" Then Call SearchListView(txtFindRangeR.Text, lvRanges, 0)
    End Sub
#End Region

    Private Sub txtFindRangeR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindRangeR.TextChanged

    End Sub

#End Region

#Region "Find a Level Code"

#Region "Textbox Key-Up"
    Private Sub txtFindRangeLvl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindRangeLvl.KeyUp

        ' Same prefix search as the range box, run against the first column of the range-level
        ' list.
        If txtFindRangeLvl.Text <> "" Then Call SearchListView(txtFindRangeLvl.Text, lvRangeLevels, 0)

    End Sub
#End Region

    Private Sub txtFindRangeLvl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindRangeLvl.TextChanged

    End Sub

#End Region

#End Region

#Region "Suppliers"

    ''' <summary>
    ''' Removes every checked supplier of the selected range, together with its price codes, after
    ''' the user confirms.
    ''' </summary>
    Private Sub RemoveCheckedSuppliersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveCheckedSuppliersToolStripMenuItem.Click
        Dim lvs As ListViewItem
        Dim i As Short

        If lvSupps.CheckedItems.Count > 0 Then
            ' A return of 1 is taken as the Yes answer.
            If cMsgBox("Yes", "No", "This will also Remove the Supplier Codes related to the Supplier. Are you sure you want to Remove the Checked Suppliers?", "Confirm Supplier Removal") = 1 Then
                Try
                    i = 0
                    Dim DefaultChecked As Boolean = False
                    For i = 0 To lvSupps.Items.Count - 1
                        If lvSupps.Items(i).Checked = True Then
                            ' An X in column 1 marks the default supplier; removing it triggers
                            ' the promotion step after the loop.
                            If lvSupps.Items(i).SubItems(1).Text = "X" Then
                                DefaultChecked = True
                            End If
                            ' Selecting the row raises lvSupps_SelectedIndexChanged, which reloads
                            ' lvSupplierPrices with this supplier's codes. The inner loop then
                            ' deletes each of those codes by the SYSID in column 5, before the
                            ' supplier link itself is deleted.
                            lvSupps.Items(i).Selected = True
                            For Each lvs In lvSupplierPrices.Items
                                DELETEData("s3STOCKSUPPLIERS", "SYSID=" & lvs.SubItems(5).Text)
                            Next
                            DELETEData("s3STOCKSUPPS", "sSUPPID=" & lvSupps.Items(i).SubItems(2).Text & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString)
                        End If
                    Next
                    ' If the default was among those removed, GetID picks one remaining supplier
                    ' row for this item and range and marks it as default. A result of 0 is
                    ' treated as no supplier left.
                    If DefaultChecked = True Then
                        Dim SYSID As String = s3GBCode.GetID("SYSID", "s3STOCKSUPPS", "sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString, myDad)
                        If SYSID <> 0 Then
                            UpdateData("s3STOCKSUPPS", "sDEFAULT", "SYSID=" & SYSID, "'True'")
                        End If
                    End If
                    ' Clears the code list, which still holds the codes of the last removed
                    ' supplier.
                    lvSupplierPrices.Items.Clear()

                    GetStockSupps()
                    cMsgBoxOK("Ok", "The Checked Suppliers were Removed.", "Removal Complete")
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Removing the Checked Suppliers.", "Error")
                End Try
            End If
        End If
    End Sub


#End Region

#Region "Bill of Materials"

    ''' <summary>
    ''' Fills the handing list only the first time it drops down. cbSYSHAND gets the SYSID of each
    ''' row at the same index, so cbHand.SelectedIndex can be used to find the id of the chosen
    ''' description.
    ''' </summary>
    Private Sub cbHand_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHand.DropDown
        Dim MySQL As String
        Dim x As Integer
        Dim r As ADODB.Recordset

        If cbHand.Items.Count < 1 Then
            Try
                MySQL = "SELECT * from s3ORDERHANDING ORDER BY SYSID"

                r = New ADODB.Recordset
                r.ActiveConnection = myDad.myConnection
                ' Cursor type 2 is dynamic. If the table is empty, MoveFirst raises an error,
                ' which the Catch below handles.
                r.Open(MySQL, , 2, -1)
                r.MoveFirst()
                cbHand.Items.Clear()
                cbSYSHAND.Items.Clear()
                x = 0
                Do While r.EOF = False
                    cbHand.Items.Add(r.Fields("hDESCRIPTION").Value.ToString)
                    cbSYSHAND.Items.Add(r.Fields("SYSID").Value.ToString)
                    r.MoveNext()
                Loop
                r.Close()
            Catch ex As Exception
                ' A failed load leaves the recordset closed and the lists as far as they got. A
                ' later drop-down reloads only if the list is still empty.
                If r IsNot Nothing AndAlso r.State = ADODB.ObjectStateEnum.adStateOpen Then r.Close()
            End Try
        End If
    End Sub

    Private Sub btUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdate.Click
        ' And does not short-circuit, so every condition is evaluated. A zero quantity, an empty
        ' handing or one not picked from the list gets the same message as a missing selection.
        If lvBOM.SelectedItems.Count > 0 And Val(s3GBCode.FixNullInt(tbQTY.Text)) > 0 And cbHand.Text <> "" And cbHand.SelectedIndex >= 0 Then
            'save to database with subroutine
            UpdateData("s3BILLOFMATERIALS", "bQTY", "SYSID=" + lvBOM.SelectedItems(0).SubItems(3).Text, Val(tbQTY.Text).ToString(System.Globalization.CultureInfo.InvariantCulture))
            ' The handing is stored as the SYSID from cbSYSHAND at the selected index, not as the
            ' description shown.
            UpdateData("s3BILLOFMATERIALS", "bHANDING", "SYSID=" + lvBOM.SelectedItems(0).SubItems(3).Text, cbSYSHAND.Items(cbHand.SelectedIndex).ToString)
            ' Reloads the BOM list so it shows the saved quantity and handing.
            UpdateBom(iStockSYSCODE)
        Else
            s3GBCode.cMsgBoxOK("Ok", "Select an item to edit first", "BOM Error")
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected row's code, quantity and handing into the edit fields. This event also
    ''' fires when the selection is cleared; SelectedItems(0) then throws, and the empty Catch
    ''' ignores it.
    ''' </summary>
    Private Sub lvBOM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvBOM.SelectedIndexChanged
        Try
            tbAddCode.Text = lvBOM.SelectedItems(0).SubItems(1).Text
            tbQTY.Text = lvBOM.SelectedItems(0).SubItems(7).Text
            cbHand.Text = lvBOM.SelectedItems(0).SubItems(8).Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Takes the stock code out of a node's text and runs a code search on it. For 3 x ABC123 :
    ''' Widget, " x " is found at 2, so the start is 5, and " : " is found at 11, so Mid takes 6
    ''' characters: ABC123. The empty Catch ignores a missing node and text where " : " comes before
    ''' " x ".
    ''' </summary>
    Private Sub tvBom_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvBom.DoubleClick
        Dim aa As Integer
        Dim bb As Integer
        Try

            Dim X As String = tvBom.SelectedNode.Text
            'get " : " position
            aa = InStr(X, " : ")
            'get " x " position
            bb = InStr(X, " x ") + 3
            ' bb is 3 only when " x " was not found (0 + 3), so the code starts at the first
            ' character.
            If bb = 3 Then bb = 1
            ' Without " : " the code runs to the end of the text, so a node reading ABC123 yields
            ' ABC123.
            If aa = 0 Then aa = Len(tvBom.SelectedNode.Text) + 1
            'set tbCode to stock code of the selected node
            Dim Y As String = Mid(X, bb, aa - bb)
            tbCode.Text = Trim(Y)
            bCodeSearch.PerformClick()
        Catch ex As Exception

        End Try
    End Sub

#Region "Handing"

    ''' <summary>
    ''' In edit mode, lets the user pick a handing for the current item. The picker list has a
    ''' visible description column and a zero-width ID column, which match the two columns of the
    ''' SELECT.
    ''' </summary>
    Private Sub lHanding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lHanding.Click
        If SaveChanges = True Then

            Cursor.Current = Cursors.WaitCursor
            Dim mylistview As New ListView
            mylistview.Columns.Add("Handing", 100, HorizontalAlignment.Center)
            mylistview.Columns.Add("ID", 0, HorizontalAlignment.Center)

            Dim myPickList As ListView = s3GBCode.DbPickerNoTick("Select a Handing", myDad.myConnection, mylistview, "SELECT hDESCRIPTION,SYSID FROM s3ORDERHANDING")

            Cursor.Current = Cursors.Default

            ' Nothing is saved if the picker closes with no row selected. Otherwise the hidden
            ' SYSID is stored in sHANDING and the label shows the description.
            If myPickList.SelectedItems.Count <> 0 Then
                'save to database with subroutine
                UpdateData("s3STOCKSTRUCTURE", "sHANDING", "sSTOCKID =" & iStockSYSCODE.ToString, myPickList.SelectedItems(0).SubItems(1).Text)
                lHanding.Text = myPickList.SelectedItems(0).SubItems(0).Text
            End If
            ' Both the template list and the list returned by the picker are disposed on every
            ' path through this block.
            mylistview.Dispose()
            myPickList.Dispose()
        End If
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Loads the price codes of the selected supplier, passing column 3 of the selected range row
    ''' and the supplier id from column 2. It needs a selected range. The price detail fields are
    ''' cleared whether or not a supplier is selected.
    ''' </summary>
    Private Sub lvSupps_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvSupps.SelectedIndexChanged
        If lvSupps.SelectedItems.Count <> 0 Then

            GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
            SetSupplierLabels(lvSupps.SelectedItems(0).SubItems(2).Text)
        Else
            lvSupplierPrices.Items.Clear()
        End If
        ClearSuppPriceInfo()
    End Sub

    ''' <summary>
    ''' Deletes each checked code by the SYSID in column 5, then reloads the codes and recalculates
    ''' the lowest lead time.
    ''' </summary>
    Private Sub RemoveTickedCodesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveTickedCodesToolStripMenuItem.Click
        Dim i As Short
        If lvSupplierPrices.CheckedItems.Count > 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to Remove the Checked Codes?", "Confirm Code Removal") = 1 Then
                Try
                    i = 0
                    For i = 0 To lvSupplierPrices.Items.Count - 1
                        If lvSupplierPrices.Items(i).Checked = True Then
                            DELETEData("s3STOCKSUPPLIERS", "SYSID=" & lvSupplierPrices.Items(i).SubItems(5).Text)
                        End If
                    Next
                    ClearSuppPriceInfo()
                    ' The reload needs a selected range and supplier. If it fails, the error
                    ' message shows even though the deletes have already run.
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)

                    CalcLowestLeadTime()
                    cMsgBoxOK("Ok", "The Checked Codes were Removed.", "Removal Complete")
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Removing the Checked Codes.", "Error")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The supplier-code menu is usable only while SaveChanges is True.
    ''' </summary>
    Private Sub cmsSuppCodes_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsSuppCodes.Opening

        If SaveChanges = True Then
            cmsSuppCodes.Enabled = True
        Else

            cmsSuppCodes.Enabled = False
        End If
    End Sub

    Private Sub ButtonUpdate()
    End Sub

    ''' <summary>
    ''' Writes a checkbox's state to a column of s3STOCKMASTER whose name is built from the third
    ''' character of the checkbox name. For example, a box named cbG2 writes to sCG. The stored
    ''' value is 'True' or 'False'.
    ''' </summary>
    Private Sub cb1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim x As CheckBox = sender
        UpdateData("s3STOCKMASTER", "sC" & Trim((Mid(x.Name, 3, 1))), "SYSID =" & iStockSYSCODE.ToString, "'" & x.Checked.ToString & "'")
        ButtonUpdate()
    End Sub

#Region "Copy Tab"

    ''' <summary>
    ''' Finds the source product by the code in tbCopy, with quotes doubled. An id above 0 counts as
    ''' found. The success message and structure reload follow once CopyStructure returns.
    ''' </summary>
    Private Sub btCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopy.Click
        Dim i As Long = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & Replace(tbCopy.Text, "'", "''") & "'")
        If i > 0 Then
            CopyStructure(i, iStockSYSCODE)
            s3GBCode.cMsgBoxOK("Ok", "Copied", "Success")
            UpdateStructure(iStockSYSCODE)
        Else
            s3GBCode.cMsgBoxOK("Ok", "Product to copy from not found", "Error", True)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the target's routing with the source's. It returns True only when every row is
    ''' inserted. An empty source or a failed insert leaves the default False and shows an error.
    ''' </summary>
    Private Function CopyRoute(ByVal copyFrom As Long, ByVal copyTo As Long) As Boolean
        ' A copy onto itself leaves the routing as it is.
        If copyFrom = copyTo Then Return True
        Dim myCommand As New System.Data.OleDb.OleDbCommand
        Dim s As String
        ' The source is read before the delete, so a source with no routing leaves the target as
        ' it was. Nothing here is in a transaction, so a failure during the inserts leaves the
        ' target partly copied.
        Dim x As New ADODB.Recordset
        Dim p As String
        ' Rows are read through the ADODB connection and written through the OleDb connection,
        ' both held on myDad.
        p = "SELECT * from s3STOCKROUTING where sSTOCKID=" & copyFrom.ToString
        x.ActiveConnection = myDad.myConnection
        x.Open(p)
        If x.EOF Then
            x.Close()
            s3GBCode.cMsgBoxOK("Ok", "Error in route copy", "Error", True)
            Exit Function
        End If

        'then delete old route on the target product
        s = "DELETE from s3STOCKROUTING where sstockid=" & copyTo.ToString
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = s
        ' ExecuteScalar is used only to run the DELETE; its result is ignored.
        myCommand.ExecuteScalar()

        'then copy new route to the target product
        Try
            x.MoveFirst()
            Do While x.EOF = False
                Dim insContext As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
                ' Each copied stage gets a fresh SYSID from GetNewSeed. sTIME is written as
                ' month-first text with 24-hour time inside quotes.
                Dim insstr As String = "INSERT INTO s3STOCKROUTING (SYSID,sSTOCKID,sSTAGE,sTIME) VALUES (" & _
                    s3GBCode.GetNewSeed(myDad).ToString & "," & copyTo.ToString & "," & x.Fields("sSTAGE").Value.ToString & ",'" & Format(x.Fields("sTIME").Value, "MM/dd/yyyy HH:mm:ss") & "')"
                insContext.Connection = myDad.myOleConnection
                insContext.CommandText = insstr
                insContext.ExecuteScalar()
                x.MoveNext()
            Loop
            CopyRoute = True
        Catch s3Err As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error in route copy", "Error", True)
        End Try
        ' The recordset is closed after both a full copy and a failed insert.
        x.Close()

    End Function

    ''' <summary>
    ''' Replaces the target's colours and stock levels with one new colour row and one new level row
    ''' for each source colour. It returns True only when all inserts succeed. An empty source
    ''' leaves both tables untouched and returns False.
    ''' </summary>
    Private Function CopyColours(ByVal copyFrom As Long, ByVal copyTo As Long) As Boolean
        ' colours
        ' A copy onto itself leaves the colours as they are.
        If copyFrom = copyTo Then Return True
        Dim myCommand As New System.Data.OleDb.OleDbCommand
        Dim s As String
        ' The source is read before the deletes, so a source with no colours leaves the target
        ' as it was.
        Dim x As New ADODB.Recordset
        Dim p As String
        p = "SELECT * from s3STOCKCOLOURS where sSTOCKID=" & copyFrom.ToString
        x.ActiveConnection = myDad.myConnection
        x.Open(p)
        If x.EOF Then
            x.Close()
            s3GBCode.cMsgBoxOK("Ok", "Error in colour copy", "Error", True)
            Exit Function
        End If

        'then delete old colours on the target product
        s = "DELETE from s3STOCKCOLOURS where sstockid = " & copyTo.ToString
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = s
        myCommand.ExecuteScalar()

        ' levels
        s = "DELETE from s3STOCKLEVELS where sstockid = " & copyTo.ToString
        myCommand.Connection = myDad.myOleConnection
        myCommand.CommandText = s
        myCommand.ExecuteScalar()

        'then copy new colours to the target product
        Try
            x.MoveFirst()
            Do While x.EOF = False
                Dim insContext As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
                ' The new colour row's SYSID is kept in i so the level row below can refer to it.
                Dim i As String = (s3GBCode.GetNewSeed(myDad)).ToString
                ' Only the colour id is copied; the cost is reset to 0.0.
                Dim insstr As String = "INSERT INTO s3STOCKCOLOURS (SYSID,sSTOCKID,sCOLOURID,sCOST) VALUES (" & _
                    i & "," & copyTo.ToString & "," & x.Fields("sCOLOURID").Value.ToString & ",0.0)"
                insContext.Connection = myDad.myOleConnection
                insContext.CommandText = insstr
                insContext.ExecuteScalar()

                'Adding colours to levels table
                insstr = "INSERT INTO s3STOCKLEVELS (SYSID,sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER,sLOCATION,sUNALLOCATED) VALUES (" & _
                                     (s3GBCode.GetNewSeed(myDad)).ToString & "," & copyTo.ToString & "," & i & ",99,0,0,0,0,0,0)"
                insContext.Connection = myDad.myOleConnection
                insContext.CommandText = insstr
                insContext.ExecuteScalar()

                x.MoveNext()
            Loop
            CopyColours = True
        Catch s3Err As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error in colour copy", "Error", True)
        End Try
        x.Close()
    End Function

    ''' <summary>
    ''' The success message shows only when CopyRoute returns True, but the routing view is reloaded
    ''' either way.
    ''' </summary>
    Private Sub btcop2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcop2.Click
        Dim i As Long = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & Replace(tbCop2.Text, "'", "''") & "'")
        If i > 0 Then
            If CopyRoute(i, iStockSYSCODE) Then s3GBCode.cMsgBoxOK("Ok", "Copied", "Success")
            UpdateRouting(iStockSYSCODE)
        Else
            s3GBCode.cMsgBoxOK("Ok", "Product to copy from not found", "Error", True)
        End If
    End Sub

#End Region

#Region "Pric-Perc Radio Change"
    'change button text depending on price/percent radio status
    Private Sub rbPric_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPric.Click
        ' The button caption follows the chosen mode: a currency amount here, a percentage in the
        ' handler below.
        btLiftList.Text = "Change List By " & cnstCurrSymbol
    End Sub
    Private Sub rbPerc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPerc.Click
        btLiftList.Text = "Change List By %"
    End Sub
#End Region


    ''' <summary>
    ''' Same lookup as the other copy buttons, but copies colours and levels and then reloads the
    ''' colour view whatever the result.
    ''' </summary>
    Private Sub btCopy3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopy3.Click
        Dim i As Long = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & Replace(tbCopy3.Text, "'", "''") & "'")
        If i > 0 Then
            If CopyColours(i, iStockSYSCODE) Then s3GBCode.cMsgBoxOK("Ok", "Copied", "Success")
            UpdateColours(iStockSYSCODE)
        Else
            s3GBCode.cMsgBoxOK("Ok", "Product to copy from not found", "Error", True)
        End If
    End Sub

End Class
