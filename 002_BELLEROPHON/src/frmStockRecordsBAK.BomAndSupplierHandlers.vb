' Stock record form handlers for bill-of-materials lookups, supplier codes and default suppliers,
' handing, search-list navigation and copying structure and routing between products. Most
' handlers take ids from hidden subitems of the selected rows in lvRanges, lvSupps,
' lvSupplierPrices and lvBOM. They join these with the current product id iStockSYSCODE into SQL
' text for UpdateData, DELETEData or ADODB recordsets, then reload lists with GetStockSupps,
' GetStockSuppliersInfo, UpdateBom or UpdateStructure. The supplier search sets iStockSYSCODE, and
' the SaveChanges flag decides whether the edit menus and the handing picker act. The supplier
' handlers read lvRanges.SelectedItems(0), so a range row must be selected first or the indexer
' throws.
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region "Bill of Materials"

    ''' <summary>
    ''' Enter (key value 13) in the BOM X box runs the BOM code search, so a size can be typed and
    ''' searched without the mouse.
    ''' </summary>
    Private Sub tbBOMSize_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBOMX.KeyDown
        If e.KeyValue = 13 Then bBOMCodeSearch.PerformClick()
    End Sub

    Private Sub tbBOMSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbBOMX.KeyPress
        ' A True result from AllowNumber marks the key handled, which swallows the character
        ' before it reaches the box.
        If (s3GBCode.AllowNumber(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub tbBOMSize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBOMX.TextChanged

    End Sub

    ''' <summary>
    ''' Opens a material type picker and copies the chosen description and its id into the two
    ''' labels.
    ''' </summary>
    Private Sub lBOMMatType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lBOMMatType.Click
        Dim i As Integer
        Dim f As Integer = -1
        Dim lv As New ListView
        lv.Columns.Add("Description", 100, HorizontalAlignment.Center)
        ' A zero-width column hides the id from the user but keeps it as subitem 1, where it is
        ' read back below.
        lv.Columns.Add("SysID", 0, HorizontalAlignment.Center)
        Dim lvA As ListView
        ' The picker is given the template list view and returns a separate one, and the selection
        ' is read only from the returned one.
        lvA = s3GBCode.DbPickerNoTick("Material Type", myDad.myConnection, lv, "SELECT sDESCRIPTION,SYSID FROM s3MATERIALTYPE", False)

        lv.Dispose()
        ' The loop keeps the last selected index, and f stays -1 when nothing was picked, so a
        ' cancelled pick leaves both labels unchanged.
        For i = 0 To lvA.Items.Count - 1
            If lvA.Items.Item(i).Selected Then f = i
        Next
        If f > -1 Then
            lBOMMatType.Text = lvA.Items.Item(f).SubItems(0).Text
            lBOMMatTypeID.Text = lvA.Items.Item(f).SubItems(1).Text
        End If
        lvA.Dispose()
    End Sub

    Private Sub bClearBOMMatType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bClearBOMMatType.Click
        lBOMMatType.Text = ""
        ' The id label is reset to "0" rather than emptied, so it still holds a number after a
        ' clear.
        lBOMMatTypeID.Text = "0"
    End Sub

    Private Sub tbBOMY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBOMY.KeyDown
        ' Same Enter-to-search behaviour as the X box, for the Y box.
        If e.KeyValue = 13 Then bBOMCodeSearch.PerformClick()
    End Sub

    Private Sub tbBOMY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbBOMY.KeyPress
        If (s3GBCode.AllowNumber(e.KeyChar)) Then e.Handled = True
    End Sub

#End Region

    ''' <summary>
    ''' Finds stock by supplier code with one of four queries: containment or exact match, each with
    ''' or without a stock type filter.
    ''' </summary>
    Private Sub btSuppSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSuppSearch.Click
        ' Keeps the previous product id before the first hit overwrites iStockSYSCODE.
        iBackStockSYSCODE = iStockSYSCODE
        Dim rs As Recordset = New ADODB.Recordset
        Dim sSQL As String = ""
        Dim i As Long
        Dim sHide As String = ""
        ' Unless unpublished items are wanted, only rows whose sPUBLISH is 'True' are returned.
        If Not chkUnpublish.Checked Then sHide = " AND s3STOCKDESCRIPTION.sPUBLISH='True' "
        If cbFuzzy.Checked Then
            If Trim(cboxSearchType.Text) = "" Then
                ' Fuzzy form: the typed code has its quotes doubled, is wrapped in % on both sides
                ' and upper-cased, so "ab" becomes LIKE UPPER('%ab%'); UPPER applies to the typed
                ' text, not to the column.
                sSQL = "SELECT  DISTINCT   s3STOCKSUPPLIERS.sSUPPCODE, " & _
                 "s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sDESCRIPTION, " & _
                 "s3STOCKDESCRIPTION.sSTOCKID " & _
                 "FROM s3STOCKRANGECOSTING INNER JOIN " & _
                 "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                 "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                 "WHERE sSUPPCODE like UPPER('%" & Replace(tbCode.Text, "'", "''") & "%') " & sHide & _
                 " ORDER BY sOURCODE"
            Else
                ' The stock type is joined with LEFT OUTER JOIN, but the WHERE test on sTYPEDESC
                ' drops rows without a type, so only products of the named type come back.
                sSQL = "SELECT  DISTINCT   s3STOCKSUPPLIERS.sSUPPCODE, " & _
                 "s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sDESCRIPTION, " & _
                 "s3STOCKDESCRIPTION.sSTOCKID, s3STOCKTYPES.sTYPECODE, s3STOCKTYPES.sTYPEDESC " & _
                 "FROM s3STOCKRANGECOSTING INNER JOIN " & _
                 "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                 "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                 "LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                 "WHERE sSUPPCODE like UPPER('%" & Replace(tbCode.Text, "'", "''") & "%') AND s3STOCKTYPES.sTYPEDESC = '" & Replace(cboxSearchType.Text, "'", "''") & "'  " & sHide & _
                 " ORDER BY sOURCODE"
            End If
        Else
            If Trim(cboxSearchType.Text) = "" Then
                ' Exact form: the supplier code must equal the upper-cased typed text.
                sSQL = "SELECT  DISTINCT   s3STOCKSUPPLIERS.sSUPPCODE, " & _
                 "s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sDESCRIPTION, " & _
                 "s3STOCKDESCRIPTION.sSTOCKID " & _
                 "FROM s3STOCKRANGECOSTING INNER JOIN " & _
                 "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                 "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                 "WHERE sSUPPCODE = UPPER('" & Replace(tbCode.Text, "'", "''") & "')  " & sHide & _
                 " ORDER BY sOURCODE"
            Else
                sSQL = "SELECT  DISTINCT   s3STOCKSUPPLIERS.sSUPPCODE, " & _
                 "s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sDESCRIPTION, " & _
                 "s3STOCKDESCRIPTION.sSTOCKID, s3STOCKTYPES.sTYPECODE, s3STOCKTYPES.sTYPEDESC " & _
                 "FROM s3STOCKRANGECOSTING INNER JOIN " & _
                 "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                 "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                 "LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                 "WHERE sSUPPCODE = UPPER('" & Replace(tbCode.Text, "'", "''") & "') AND s3STOCKTYPES.sTYPEDESC = '" & Replace(cboxSearchType.Text, "'", "''") & "'  " & sHide & _
                 " ORDER BY sOURCODE"
            End If
        End If
        ' A keyset cursor is opened because ADO gives a real RecordCount for it, and the loop
        ' below depends on that count.
        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        ' DISTINCT covers the supplier code as well, so one product appears once for each matching
        ' supplier code, for example twice when a fuzzy search hits two of its codes.
        If rs.RecordCount > 0 Then
            lblResults.Text = rs.RecordCount.ToString
            rs.MoveFirst()
            ' The first row becomes the current product, and the tabs are refreshed for it below.
            iStockSYSCODE = s3GBCode.FixNullInt(rs.Fields("sStockID").Value)
            lbSearchResults.Items.Clear()
            ' lbSearchBACK is a parallel list: item i holds the stock id of display row i in
            ' lbSearchResults.
            lbSearchBACK.Items.Clear()
            For i = 0 To rs.RecordCount - 1

                lbSearchResults.Items.Add(s3GBCode.FixNull(rs.Fields("sOURCODE").Value) & " : " & s3GBCode.FixNull(rs.Fields("sDescription").Value))
                lbSearchBACK.Items.Add(s3GBCode.FixNull(rs.Fields("sSTOCKID").Value).ToString)
                rs.MoveNext()
            Next
            UpdateTabs(iStockSYSCODE)
            rs.Close()

        Else
            ' On no match both lists are emptied, but iStockSYSCODE keeps its previous value.
            lblResults.Text = "not found."
            lbSearchResults.Items.Clear()
            lbSearchBACK.Items.Clear()
            rs.Close()
        End If

        ' Runs after either outcome.
        edgechecks()
    End Sub

    Private Sub tcTools_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcTools.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons and stores L, A or E in sSOLDBY for the current
    ''' product. UpdateData takes the value as SQL text, so strings carry their own quotes here
    ''' while ids elsewhere go bare.
    ''' </summary>
    Private Sub rbEach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbEach.Click, rbArea.Click, rbLengths.Click
        Dim sValue As String = ""
        If rbLengths.Checked Then sValue = "'L'"
        If rbArea.Checked Then sValue = "'A'"
        If rbEach.Checked Then sValue = "'E'"
        UpdateData("s3STOCKDESCRIPTION", "sSOLDBY", "sSTOCKID =" & iStockSYSCODE.ToString, sValue)
    End Sub

#Region "Supplier Labels"
    Private Sub rbEach_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbEach.CheckedChanged

    End Sub

    Private Sub cAvail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAvail.CheckedChanged

    End Sub


    Private Sub cbE1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbE1.CheckedChanged

    End Sub

    Private Sub cbG2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbG2.CheckedChanged

    End Sub

    ''' <summary>
    ''' The whole menu is disabled unless SaveChanges is set. Inside it, the first item and the
    ''' change-supplier item need a selected supplier, and duplicate removal needs a default count
    ''' above 1; Val gives 0 for non-numeric text.
    ''' </summary>
    Private Sub cmsDefSupp_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsDefSupp.Opening
        If SaveChanges = True Then
            cmsDefSupp.Enabled = True
            If lvSupps.SelectedItems.Count > 0 Then
                cmsDefSupp.Items(0).Enabled = True
                ChangeSupplierFromToolStripMenuItem.Enabled = True
                ChangeSupplierFromToolStripMenuItem.Text = "Change Supplier From '" & lvSupps.SelectedItems(0).SubItems(0).Text & "' to..."
            Else
                ChangeSupplierFromToolStripMenuItem.Enabled = False
                ChangeSupplierFromToolStripMenuItem.Text = "Change Supplier From"
                cmsDefSupp.Items(0).Enabled = False
            End If
            If Val(lblDefSupCount.Text) > 1 Then
                RemoveDuplicateDefaultSupplierToolStripMenuItem.Enabled = True
            Else
                RemoveDuplicateDefaultSupplierToolStripMenuItem.Enabled = False
            End If
        Else
            cmsDefSupp.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Makes the selected supplier the only default for the current product and selected range. Its
    ''' rows are set to 'True' and all other suppliers' rows to 'False', then the list is reloaded.
    ''' The range id is subitem 4 of the range row and the supplier id is subitem 2.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        'remove dups
        UpdateData("s3STOCKSUPPS", "sDEFAULT", "sSUPPID=" & lvSupps.SelectedItems(0).SubItems(2).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text, "'True'")
        UpdateData("s3STOCKSUPPS", "sDEFAULT", "sSUPPID<>" & lvSupps.SelectedItems(0).SubItems(2).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text, "'False'")
        GetStockSupps()
    End Sub

#End Region


#Region "Search Listview"

    ''' <summary>
    ''' Selects, focuses and scrolls to the first row whose given subitem starts with the search
    ''' text, then stops. For example, "AB" over rows "A1", "AB2", "AB3" selects "AB2".
    ''' </summary>
    Private Sub SearchListView(ByVal mySearchText As String, ByVal myListView As ListView, ByVal mySubItemIdx As Short)
        Dim i As Short = 0
        For i = 0 To myListView.Items.Count - 1
            If (Microsoft.VisualBasic.Left(myListView.Items.Item(i).SubItems.Item(mySubItemIdx).Text, Len(mySearchText)) = mySearchText) Then
                myListView.Items.Item(i).Selected = True
                myListView.Items.Item(i).Focused = True
                myListView.Items.Item(i).EnsureVisible()
                Return
            End If
        Next
    End Sub

    Private Sub txtFindRangeR_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindRangeR.KeyUp
        ' Empty text is skipped because Left(...,0) is "", which would match the first row.
        If txtFindRangeR.Text <> "" Then SearchListView(txtFindRangeR.Text, lvRanges, 0)
    End Sub

    Private Sub txtFindRangeR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindRangeR.TextChanged

    End Sub

    Private Sub txtFindRangeLvl_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindRangeLvl.KeyUp
        ' Same prefix search over the range levels list.
        If txtFindRangeLvl.Text <> "" Then SearchListView(txtFindRangeLvl.Text, lvRangeLevels, 0)
    End Sub

    Private Sub txtFindRangeLvl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindRangeLvl.TextChanged

    End Sub

#End Region

#Region "Supp Codes"

    ''' <summary>
    ''' Removes each checked supplier, together with its supplier codes, from the selected range of
    ''' the current product, after confirmation.
    ''' </summary>
    Private Sub RemoveCheckedSuppliersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveCheckedSuppliersToolStripMenuItem.Click
        If lvSupps.CheckedItems.Count > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "This will also Remove the Supplier Codes related to the Supplier. Are you sure you want to Remove the Checked Suppliers?", "Confirm Supplier Removal", False, False) = 1 Then
                Try
                    Dim x As Short = 0
                    Dim B As Boolean = False
                    For x = 0 To lvSupps.Items.Count - 1
                        If lvSupps.Items(x).Checked Then
                            ' An "X" in subitem 1 marks a default supplier, and B records that a
                            ' default is being removed.
                            If lvSupps.Items(x).SubItems(1).Text = "X" Then B = True
                            lvSupps.SelectedItems.Clear()
                            ' Selecting the supplier fires lvSupps_SelectedIndexChanged, which
                            ' reloads lvSupplierPrices with that supplier's codes, so the loop
                            ' below deletes that supplier's codes.
                            lvSupps.Items(x).Selected = True
                            For Each li As ListViewItem In lvSupplierPrices.Items
                                DELETEData("s3STOCKSUPPLIERS", "SYSID=" & li.SubItems(5).Text)
                            Next
                            ' Then the supplier's link row for this range and product is deleted.
                            DELETEData("s3STOCKSUPPS", "sSUPPID=" & lvSupps.Items(x).SubItems(2).Text & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString)
                        End If
                    Next
                    If B Then
                        ' When a default was removed, a remaining supplier row for the range is
                        ' made default. A result of 0 means none is left, and then no default is
                        ' set.
                        Dim s As String = s3GBCode.GetID("SYSID", "s3STOCKSUPPS", "sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString, myDad)
                        If Not s = 0 Then UpdateData("s3STOCKSUPPS", "sDEFAULT", "SYSID=" & s, "'True'")
                    End If
                    lvSupplierPrices.Items.Clear()
                    GetStockSupps()

                    s3GBCode.cMsgBoxOK("Ok", "The Checked Suppliers were Removed.", "Removal Complete", False, False)
                Catch ex As Exception
                    ' Any exception stops the loop with one message, and rows already deleted stay
                    ' deleted.
                    s3GBCode.cMsgBoxOK("Ok", "There was an Error Removing the Checked Suppliers.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the handing list only when it is empty, ordered by SYSID, with cbSYSHAND holding each
    ''' SYSID at the same index.
    ''' </summary>
    Private Sub cbHand_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbHand.DropDown
        Dim sSQL As String
        Dim i As Integer
        Dim rs As Recordset

        If cbHand.Items.Count < 1 Then
            Try
                sSQL = "SELECT * from s3ORDERHANDING ORDER BY SYSID"
                rs = New ADODB.Recordset
                rs.ActiveConnection = myDad.myConnection
                rs.Open(sSQL, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
                ' MoveFirst on an empty table throws, and the catch then leaves the list empty, so
                ' the fill is tried again on the next drop-down.
                rs.MoveFirst()
                cbHand.Items.Clear()
                cbSYSHAND.Items.Clear()
                i = 0
                Do Until rs.EOF
                    cbHand.Items.Add(rs.Fields("hDESCRIPTION").Value.ToString)
                    cbSYSHAND.Items.Add(rs.Fields("SYSID").Value.ToString)
                    rs.MoveNext()
                Loop
                rs.Close()
            Catch ex As Exception
                If rs IsNot Nothing AndAlso rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            End Try
        End If
    End Sub

#End Region

#Region " BOM "

    Private Sub btUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdate.Click
        ' A handing not picked from the list gets the same message as a missing selection.
        If lvBOM.SelectedItems.Count > 0 And Val(s3GBCode.FixNullInt(tbQTY.Text)) > 0 And cbHand.Text <> "" And cbHand.SelectedIndex >= 0 Then
            ' The quantity is written with the invariant culture, so 2.5 is sent as "2.5" whatever
            ' the local decimal separator. The BOM row's SYSID is subitem 3.
            UpdateData("s3BILLOFMATERIALS", "bQTY", "SYSID=" & lvBOM.SelectedItems(0).SubItems(3).Text, Val(tbQTY.Text).ToString(System.Globalization.CultureInfo.InvariantCulture))
            ' The handing id is taken from the parallel cbSYSHAND list at the combo's selected
            ' index.
            UpdateData("s3BILLOFMATERIALS", "bHANDING", "SYSID=" & lvBOM.SelectedItems(0).SubItems(3).Text, cbSYSHAND.Items(cbHand.SelectedIndex).ToString)
            UpdateBom(iStockSYSCODE)
        Else
            s3GBCode.cMsgBoxOK("Ok", "Select an item to edit first", "BOM Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected BOM row into the edit fields. The catch absorbs the exception when the
    ''' event fires with no row selected.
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
    ''' Takes the code between " x " and " : " in the node text and runs a code search on it. For "2
    ''' x ABC123 : Widget", n is 11 and n2 is 2+3=5, so Mid(s,5,6) gives "ABC123".
    ''' </summary>
    Private Sub tvBom_DoubleClick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tvBom.DoubleClick
        Try
            Dim n As Integer
            Dim n2 As Integer
            Dim s As String = tvBom.SelectedNode.Text
            n = InStr(s, " : ")
            n2 = InStr(s, " x ") + 3
            ' Without " x ", InStr gives 0, so n2 is 3 and is moved to 1, the start of the text.
            If n2 = 3 Then n2 = 1
            If n = 0 Then
                ' Without " : ", the end is one past the text, so "ABC123" alone yields the whole
                ' string.
                n = Len(tvBom.SelectedNode.Text) + 1
            End If
            Dim st As String = Mid(s, n2, n - n2)
            tbCode.Text = Trim(st)
            bCodeSearch.PerformClick()
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Handing"

    Private Sub lHanding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lHanding.Click
        ' Only acts when SaveChanges is set. The chosen handing id is written to sHANDING for the
        ' current product, and its description is shown in the label.
        If SaveChanges Then
            Cursor.Current = Cursors.WaitCursor
            Dim lv As New ListView
            lv.Columns.Add("Handing", 100, HorizontalAlignment.Center)
            lv.Columns.Add("ID", 0, HorizontalAlignment.Center)
            Dim lvA As ListView
            lvA = s3GBCode.DbPickerNoTick("Select a Handing", myDad.myConnection, lv, "SELECT hDESCRIPTION,SYSID FROM s3ORDERHANDING", False)
            Cursor.Current = Cursors.Default
            ' A cancelled pick selects nothing, so nothing is saved.
            If lvA.SelectedItems.Count <> 0 Then
                UpdateData("s3STOCKSTRUCTURE", "sHANDING", "sSTOCKID =" & iStockSYSCODE.ToString, lvA.SelectedItems(0).SubItems(1).Text)
                lHanding.Text = lvA.SelectedItems(0).SubItems(0).Text
            End If
            lv.Dispose()
            lvA.Dispose()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Clearing the selection empties the codes list. Otherwise the codes are loaded for the range
    ''' id in subitem 3 of the range row and the supplier id in subitem 2. ClearSuppPriceInfo runs
    ''' in both cases.
    ''' </summary>
    Private Sub lvSupps_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvSupps.SelectedIndexChanged
        If lvSupps.SelectedItems.Count = 0 Then
            lvSupplierPrices.Items.Clear()
        Else
            GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
            SetSupplierLabels(lvSupps.SelectedItems(0).SubItems(2).Text)
        End If

        ClearSuppPriceInfo()
    End Sub

    ''' <summary>
    ''' Deletes each checked supplier code by its SYSID in subitem 5, reloads the codes for the
    ''' selected range and supplier, and recalculates the lowest lead time.
    ''' </summary>
    Private Sub RemoveTickedCodesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveTickedCodesToolStripMenuItem.Click
        If lvSupplierPrices.CheckedItems.Count > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove the Checked Codes?", "Confirm Code Removal", False, False) = 1 Then
                Try
                    Dim x As Short = 0
                    For x = 0 To lvSupplierPrices.Items.Count - 1
                        If lvSupplierPrices.Items(x).Checked Then DELETEData("s3STOCKSUPPLIERS", "SYSID=" & lvSupplierPrices.Items(x).SubItems(5).Text)
                    Next
                    ClearSuppPriceInfo()
                    Me.GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                    CalcLowestLeadTime()
                    s3GBCode.cMsgBoxOK("Ok", "The Checked Codes were Removed.", "Removal Complete", False, False)
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "There was an Error Removing the Checked Codes.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    Private Sub cmsSuppCodes_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsSuppCodes.Opening
        ' The codes menu is usable only while SaveChanges is set.
        If SaveChanges Then
            cmsSuppCodes.Enabled = True
        Else
            cmsSuppCodes.Enabled = False
        End If
    End Sub

#Region "Dropship"

    Private Sub ButtonUpdate()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for check boxes attached to it at run time. The
    ''' column is "sC" plus the third character of the box name, so a box named cb4 writes 'True' or
    ''' 'False' to sC4.
    ''' </summary>
    Private Sub cb1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cb As CheckBox
        cb = CType(sender, CheckBox)
        UpdateData("s3STOCKMASTER", "sC" & Trim(Mid(cb.Name, 3, 1)), "SYSID =" & iStockSYSCODE.ToString, "'" & cb.Checked.ToString & "'")
        ButtonUpdate()
    End Sub

#End Region

    Private Sub btCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopy.Click
        ' Looks up the product whose code is typed in tbCopy; quotes are doubled before the code
        ' goes into the SQL.
        Dim i As Long = CInt(ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & Replace(tbCopy.Text, "'", "''") & "'"))
        If i > 0 Then
            ' Copies from the found product onto the current one, then reloads the structure view
            ' after the success message.
            CopyStructure(i, iStockSYSCODE)
            s3GBCode.cMsgBoxOK("Ok", "Copied", "Success", False, False)
            UpdateStructure(iStockSYSCODE)
        Else
            s3GBCode.cMsgBoxOK("Ok", "Product to copy from not found", "Error", True, False)
        End If
    End Sub

    ''' <summary>
    ''' The source is read before the target's routing is deleted, so a copy onto itself or from a
    ''' product with no routing leaves the target as it was. No transaction covers the delete and
    ''' the inserts. An error partway leaves the target with only the rows copied so far.
    ''' </summary>
    Private Function CopyRoute(ByVal copyFrom As Long, ByVal copyTo As Long) As Boolean
        ' Copying onto itself counts as success without touching any rows.
        If copyFrom = copyTo Then Return True
        Dim sSQL As String
        Dim rs As Recordset
        rs = New ADODB.Recordset
        sSQL = "SELECT * from s3STOCKROUTING where sSTOCKID=" & copyFrom.ToString
        rs.ActiveConnection = myDad.myConnection
        rs.Open(sSQL)
        If rs.EOF Then
            rs.Close()
            s3GBCode.cMsgBoxOK("Ok", "Error in route copy", "Error", True, False)
            ' Leaving here returns the default False.
            Exit Function
        End If

        ' delete old entries for copyTO
        sSQL = "DELETE from s3STOCKROUTING where sstockid=" & copyTo.ToString
        ' The delete and inserts run on the OleDb connection, while the source rows come from the
        ' ADODB recordset on myConnection.
        Dim iCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        iCmd.Connection = myDad.myOleConnection
        iCmd.CommandText = sSQL
        iCmd.ExecuteScalar()
        ' insert new entries

        Dim oCmd As OleDb.OleDbCommand
        Dim sins As String

        Try
            rs.MoveFirst()
            Do Until rs.EOF
                oCmd = New OleDb.OleDbCommand
                ' Each copied row gets a new SYSID from GetNewSeed. sSTAGE goes in unquoted as a
                ' number, and sTIME is written as a quoted month/day/year 24-hour literal.
                sins = "INSERT INTO s3STOCKROUTING (SYSID,sSTOCKID,sSTAGE,sTIME) VALUES (" & _
                s3GBCode.GetNewSeed(myDad).ToString & "," & copyTo.ToString & "," & _
                "" & rs.Fields("sSTAGE").Value.ToString & ",'" & _
                Format(rs.Fields("sTIME").Value, "MM/dd/yyyy HH:mm:ss") & "')"
                oCmd.Connection = myDad.myOleConnection
                oCmd.CommandText = sins
                oCmd.ExecuteScalar()
                oCmd.Dispose()
                rs.MoveNext()
            Loop
            ' True is returned only after every source row has been inserted.
            CopyRoute = True
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error in route copy", "Error", True, False)
        Finally
            ' Also covers an exception raised before the first command was built.
            If oCmd IsNot Nothing Then oCmd.Dispose()
            rs.Close()
            iCmd.Dispose()
        End Try
    End Function
End Class
