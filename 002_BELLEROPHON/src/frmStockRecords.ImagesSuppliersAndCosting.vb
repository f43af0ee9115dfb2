' Handles the image, supplier and costing parts of the stock record form. The stock item's picture
' is kept as binary in s3STOCKSTRUCTURE.sIMAGE: the Add and Remove buttons write to it, then call
' GetItemImage to refresh the display. A supplier price row picked in lvSupplierPrices is shown in
' labels, with its costs converted to the home currency. Supplier codes, supplier tags and cost or
' list-price lifts all key off the rows selected in lvRanges and lvSupps and off iStockSYSCODE.
' Several of these writes run only while the form-level SaveChanges flag is set.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports adodb
Imports System.Data.OleDb
Imports Microsoft.VisualBasic


Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Lets the user pick a picture file and stores its raw bytes in the sIMAGE column of the
    ''' current stock item's structure row, after a Yes/No confirmation.
    ''' </summary>
    Private Sub btAddImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddImage.Click

        Dim dlg As New OpenFileDialog

        dlg.Filter = "Picture Files (*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif)|*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif"
        dlg.Title = "Select the Image to Add"
        dlg.InitialDirectory = "c:\"
        ' The dialog is newly created, so its FileName is empty unless a file was chosen; a cancel
        ' with no file name skips everything below.
        If dlg.ShowDialog() <> Windows.Forms.DialogResult.Cancel Or dlg.FileName <> "" Then
            ' The code treats a return of 1 from cMsgBox as the first ("Yes") button.
            If cMsgBox("Yes", "No", "Are you sure you want to Add the Image to this Item?", "Confirm Adding Image", False, False) = 1 Then
                Dim adostream As ADODB.Stream = Nothing
                Dim myRecordSet As New Recordset
                Try
                    Dim strSQL As String = "SELECT * FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & iStockSYSCODE.ToString
                    ' A keyset cursor with optimistic locking makes the fetched row editable in
                    ' place, so the field can be assigned and written back with Update instead of
                    ' building an UPDATE statement.
                    myRecordSet.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

                    ' A binary ADODB stream reads the whole file into memory, and Read with no
                    ' count returns every byte, so the full file lands in sIMAGE. If no row
                    ' matches the stock id, assigning the field fails and the error message is
                    ' shown instead.
                    adostream = New ADODB.Stream()
                    adostream.Type = StreamTypeEnum.adTypeBinary
                    adostream.Open()
                    adostream.LoadFromFile(dlg.FileName)
                    myRecordSet.Fields("sIMAGE").Value = adostream.Read
                    myRecordSet.Update()
                    myRecordSet.Close()
                    adostream.Close()
                    adostream = Nothing

                    ' Reloads the picture from the database, so the display shows what was
                    ' actually stored.
                    GetItemImage(iStockSYSCODE)
                    cMsgBoxOK("Ok", "The Image was Added to the Item.", "Success", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Adding the Image File.", "Error", False, False)
                Finally
                    ' Runs on both success and failure. After an error the recordset may still be
                    ' open with an edit pending; CancelUpdate discards that edit so closing does
                    ' not leave a half-written image behind.
                    If myRecordSet.State <> ObjectStateEnum.adStateClosed Then
                        If Not myRecordSet.EOF AndAlso myRecordSet.EditMode <> EditModeEnum.adEditNone Then myRecordSet.CancelUpdate()
                        myRecordSet.Close()
                    End If
                    ' The stream is set to Nothing only on the success path, so here it is closed
                    ' only when an error left it open.
                    If adostream IsNot Nothing Then
                        If adostream.State <> ObjectStateEnum.adStateClosed Then adostream.Close()
                    End If
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the stored picture by setting sIMAGE to NULL for the current stock item, then
    ''' refreshes the display.
    ''' </summary>
    Private Sub btRemoveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveImage.Click
        If cMsgBox("Yes", "No", "Are you sure you want to Remove the Image?", "Confirm Image Removal", False, False) = 1 Then
            Try
                Dim myCommand As New OleDbCommand()
                myCommand.CommandText = "UPDATE s3STOCKSTRUCTURE SET sIMAGE=NULL WHERE sSTOCKID=" & iStockSYSCODE.ToString
                myCommand.Connection = myDad.myOleConnection
                ' ExecuteScalar is used to run the UPDATE; its return value is ignored.
                myCommand.ExecuteScalar()
                GetItemImage(iStockSYSCODE)
                cMsgBoxOK("Ok", "The Image was Removed from the Item.", "Image Removed", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Removing the Image.", "Error", False, False)
            End Try
        End If
    End Sub

    Private Sub pbLeftEdge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbLeftEdge.Click

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the checked state changes, so e.NewValue is read instead of the
    ''' item's Checked property. Checked rows take the form's highlight colour and unchecked rows go
    ''' back to the list's own background.
    ''' </summary>
    Private Sub lvSupplierPrices_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvSupplierPrices.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lvSupplierPrices.Items(e.Index).BackColor = Me.myHighLightColor
        Else
            lvSupplierPrices.Items(e.Index).BackColor = lvSupplierPrices.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected supplier price row into the detail labels. Sub-items 0 to 9 map in order
    ''' to code, description, retail cost, commission cost, lead time, price id, minimum order, pack
    ''' size, pack type and required quantity.
    ''' </summary>
    Private Sub lvSupplierPrices_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSupplierPrices.SelectedIndexChanged
        If lvSupplierPrices.SelectedItems.Count > 0 Then
            lSuppCode.Text = lvSupplierPrices.SelectedItems(0).SubItems(0).Text
            lSuppDesc.Text = lvSupplierPrices.SelectedItems(0).SubItems(1).Text
            lRetCost.Text = lvSupplierPrices.SelectedItems(0).SubItems(2).Text
            lCommCost.Text = lvSupplierPrices.SelectedItems(0).SubItems(3).Text
            lLeadT.Text = lvSupplierPrices.SelectedItems(0).SubItems(4).Text
            lblSuppPriceID.Text = lvSupplierPrices.SelectedItems(0).SubItems(5).Text
            lMinOrdQty.Text = lvSupplierPrices.SelectedItems(0).SubItems(6).Text
            lPackSize.Text = lvSupplierPrices.SelectedItems(0).SubItems(7).Text
            lPackType.Text = lvSupplierPrices.SelectedItems(0).SubItems(8).Text
            lReqQty.Text = lvSupplierPrices.SelectedItems(0).SubItems(9).Text
            Try
                Dim myExchangeRate As Double
                ' The currency comes from the supplier selected in lvSupps, whose SYSID is
                ' sub-item 2. If no supplier is selected the lookup throws, and the catch below
                ' shows the conversion error.
                Dim CurrID As Long = GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & lvSupps.SelectedItems(0).SubItems(2).Text, myDad)
                ' A currency id of 0 is handled like the home currency: the prices are shown
                ' unconverted.
                If CurrID = 0 Then
                    lRetCost1.Text = lvSupplierPrices.SelectedItems(0).SubItems(2).Text
                    lCommCost1.Text = lvSupplierPrices.SelectedItems(0).SubItems(3).Text
                ElseIf CurrID = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'", myDad) Then
                    lRetCost1.Text = lvSupplierPrices.SelectedItems(0).SubItems(2).Text
                    lCommCost1.Text = lvSupplierPrices.SelectedItems(0).SubItems(3).Text
                Else
                    ' Foreign prices are divided by that currency's rate: a retail cost of 110
                    ' with rEXCHRATE 1.1 shows as 100.00 in the home-price label.
                    myExchangeRate = GetDouble("rEXCHRATE", "agCURRENCIES", "SYSCURRENCIES=" & CurrID.ToString, myDad)
                    lRetCost1.Text = Format(CDbl(lvSupplierPrices.SelectedItems(0).SubItems(2).Text) / myExchangeRate, "0.00")
                    lCommCost1.Text = Format(CDbl(lvSupplierPrices.SelectedItems(0).SubItems(3).Text) / myExchangeRate, "0.00")
                End If
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Displaying the converted Home Prices for the Supplier Item Selected.", "Error", False, False)
            End Try
        Else
            ClearSuppPriceInfo()
        End If
    End Sub

    ''' <summary>
    ''' Empties every supplier price label. The price id label is set to "0" rather than blank, so
    ''' it always holds a number.
    ''' </summary>
    Private Sub ClearSuppPriceInfo()
        lSuppCode.Text = ""
        lSuppDesc.Text = ""
        lRetCost.Text = ""
        lCommCost.Text = ""
        lRetCost1.Text = ""
        lCommCost1.Text = ""
        lLeadT.Text = ""
        lMinOrdQty.Text = ""
        lPackSize.Text = ""
        lPackType.Text = ""
        lblSuppPriceID.Text = "0"
        lReqQty.Text = ""
    End Sub

    Private Sub btClearPrices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClearPrices.Click
        ClearSuppPriceInfo()
    End Sub

    ''' <summary>
    ''' Finds the shortest supplier lead time for the range costing row selected in lvRanges
    ''' (sub-item 3) and saves it into s3STOCKRANGECOSTING.sLEADTIME. It needs a selected range, or
    ''' indexing SelectedItems(0) throws.
    ''' </summary>
    Private Sub CalcLowestLeadTime()
        Dim bUnlockedRecord As Boolean
        Dim iCount As Short
        Dim iLeadTime As Short = 0
        Dim iLowestLeadTime As Short = 999
        Dim myRecordSet As Recordset
        Dim strSQL As String = ""
        myRecordSet = New Recordset
        ' TOP (1) with ascending order returns the minimum sLEADTIME. With no supplier rows the
        ' 999 default is written instead.
        strSQL = "SELECT TOP (1) sLEADTIME FROM s3STOCKSUPPLIERS "
        strSQL = strSQL & "WHERE (sRANGECOSTID = " & lvRanges.SelectedItems(0).SubItems(3).Text & ") ORDER BY sLEADTIME ASC"
        myRecordSet.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        ' The keyset cursor gives a real RecordCount, so this test tells an empty result from a
        ' non-empty one.
        If myRecordSet.RecordCount > 0 Then
            iLowestLeadTime = FixNullInt(myRecordSet.Fields("sLEADTIME").Value)
        End If
        myRecordSet.Close()
        bUnlockedRecord = False
        ' SaveChanges is cleared only while UpdateData runs and is restored afterwards only if it
        ' was set, so the flag ends the same as it began.
        If SaveChanges Then
            SaveChanges = False
            bUnlockedRecord = True
        End If
        UpdateData("s3STOCKRANGECOSTING", "sLEADTIME", "SYSID=" & lvRanges.SelectedItems(0).SubItems(3).Text, iLowestLeadTime.ToString())
        If bUnlockedRecord = True Then
            'lock the record again
            SaveChanges = True
        End If

        ' The Short value is implicitly converted to text for the label.
        lLeadTime.Text = iLowestLeadTime

    End Sub

#Region " Supplier Items "

    ''' <summary>
    ''' Adds a new supplier code row for the selected supplier and range costing. The row is
    ''' rejected without a message unless both text boxes are filled and a range and a supplier are
    ''' selected.
    ''' </summary>
    Private Sub btAddNewCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddNewCode.Click
        Dim bCheckError As Boolean = False
        If tbNewSuppCode.Text = "" Then bCheckError = True
        If tbNewSuppDesc.Text = "" Then bCheckError = True
        If lvRanges.SelectedItems.Count < 1 Then bCheckError = True
        If lvSupps.SelectedItems.Count < 1 Then bCheckError = True
        If bCheckError = False Then
            If cMsgBox("Yes", "No", "Are you sure you want to Add the New Code Details?", "Confirm New Code", False, False) = 1 Then
                Try
                    Dim sField As String
                    Dim sfieldname As String
                    Dim iDefault As Short = 0
                    ' Both inputs pass through CheckString before being placed between quotes in
                    ' the insert values.
                    Dim sNewSuppCode As String = CheckString(tbNewSuppCode.Text)
                    Dim sNewSuppDesc As String = CheckString(tbNewSuppDesc.Text)
                    sfieldname = "SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sREQQTY,sMINORDQTY,sPACKSIZE"
                    sField = ""
                    ' The new row gets a fresh seed id, the supplier SYSID (lvSupps sub-item 2)
                    ' and the range costing id (lvRanges sub-item 3). Costs and lead time start at
                    ' 0, the cost date is today in MM/dd/yyyy format, and required quantity,
                    ' minimum order and pack size start at 1.
                    sField = GetNewSeed(myDad).ToString & "," & lvSupps.SelectedItems(0).SubItems(2).Text & ",'" & sNewSuppCode & "','" & sNewSuppDesc & "',0,0,0,'" & Format(Now(), "MM/dd/yyyy") & "'," & lvRanges.SelectedItems(0).SubItems(3).Text & ",1,1,1"
                    InsertData("s3STOCKSUPPLIERS", sfieldname, sField)
                    ' Reloads the supplier price list for the same range and supplier so the new
                    ' code appears, then empties the two input boxes.
                    GetStockSuppliersInfo(lvSupplierPrices, lvRanges.SelectedItems(0).SubItems(3).Text, lvSupps.SelectedItems(0).SubItems(2).Text)
                    btClearSupp.PerformClick()
                    cMsgBoxOK("Ok", "The New Code was Added.", "Success", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Adding the New Supplier Code.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticks every item in whichever list view has focus. If none has focus, GetFocusedListView
    ''' returns Nothing; the loop then throws, and the empty Catch turns the menu item into a no-op.
    ''' Setting Checked raises each list's ItemCheck, so lists with highlight handlers recolour too.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click

        Try
            Dim iCount As Short = 0
            Dim myLV As ListView = GetFocusedListView()
            For iCount = 0 To myLV.Items.Count - 1
                myLV.Items(iCount).Checked = True
            Next
            myLV = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirror of Select All: unticks every item in the focused list view, and it likewise does
    ''' nothing when no list view has focus.
    ''' </summary>
    Private Sub DeSelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeSelectAllToolStripMenuItem.Click
        Try
            Dim iCount As Short = 0
            Dim myLV As ListView = GetFocusedListView()
            For iCount = 0 To myLV.Items.Count - 1
                myLV.Items(iCount).Checked = False
            Next
            myLV = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Finds the focused ListView on the selected tab of tcStock, then on the selected tab of
    ''' tcTools. It looks one level deep: direct children, children of Panels, and children of both
    ''' panels of SplitContainers. A ListView nested any deeper is not found, and Nothing is
    ''' returned.
    ''' </summary>
    Private Function GetFocusedListView() As ListView
        Dim getLV As ListView
        Dim oControl As Control
        Dim oSubControl As Control
        getLV = Nothing
        Dim iCount As Short = 0
        Dim oSplit As SplitContainer
        For Each oControl In tcStock.SelectedTab.Controls
            If TypeOf oControl Is ListView Then
                If oControl.Focused Then
                    getLV = oControl
                End If
            End If
            If TypeOf oControl Is Panel Then
                For Each oSubControl In oControl.Controls
                    If TypeOf oSubControl Is ListView Then
                        If oSubControl.Focused Then
                            getLV = oSubControl
                        End If
                    End If
                Next
            End If

            If TypeOf oControl Is SplitContainer Then

                oSplit = oControl
                For Each oSubControl In oSplit.Panel1.Controls
                    If TypeOf oSubControl Is ListView Then
                        If oSubControl.Focused Then
                            getLV = oSubControl
                        End If
                    End If
                Next
                For Each oSubControl In oSplit.Panel2.Controls
                    If TypeOf oSubControl Is ListView Then
                        If oSubControl.Focused Then
                            getLV = oSubControl
                        End If
                    End If
                Next
            End If
        Next
        ' The tools tab is searched only when the stock tab held no focused list, so a match on
        ' the stock tab takes precedence.
        If getLV Is Nothing Then
            ' now check the tools
            For Each oControl In tcTools.SelectedTab.Controls
                If TypeOf oControl Is ListView Then
                    If oControl.Focused Then
                        getLV = oControl
                    End If
                End If
                If TypeOf oControl Is Panel Then
                    For Each oSubControl In oControl.Controls
                        If TypeOf oSubControl Is ListView Then
                            If oSubControl.Focused Then
                                getLV = oSubControl
                            End If
                        End If
                    Next
                End If

                If TypeOf oControl Is SplitContainer Then

                    oSplit = oControl
                    For Each oSubControl In oSplit.Panel1.Controls
                        If TypeOf oSubControl Is ListView Then
                            If oSubControl.Focused Then
                                getLV = oSubControl
                            End If
                        End If
                    Next
                    For Each oSubControl In oSplit.Panel2.Controls
                        If TypeOf oSubControl Is ListView Then
                            If oSubControl.Focused Then
                                getLV = oSubControl
                            End If
                        End If
                    Next
                End If
            Next
        End If
        Return getLV
    End Function

#End Region

    ''' <summary>
    ''' Same check highlighting as the supplier price list, applied to the bill-of-materials list.
    ''' </summary>
    Private Sub lvBOM_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvBOM.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lvBOM.Items(e.Index).BackColor = Me.myHighLightColor
        Else
            lvBOM.Items(e.Index).BackColor = lvBOM.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Tags a supplier against the current stock item and the selected range. It runs only while
    ''' SaveChanges is set.
    ''' </summary>
    Private Sub btGetSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGetSuppliers.Click
        If Me.SaveChanges = True Then
            Dim SuppList As New ListView
            SuppList.Columns.Add("Supplier", 100, HorizontalAlignment.Center)
            SuppList.Columns.Add("SysID", 0, HorizontalAlignment.Center)
            ' The picker lists every supplier; the zero-width SysID column carries the id without
            ' showing it.
            Dim oList As ListView = DbPickerNoTick("Select a Supplier from below or Click Ok to Exit", myDad.myConnection, SuppList, "SELECT sCOMPANYNAME,SYSID FROM s3SUPPLIERS", False)
            SuppList.Dispose()

            Dim iCount As Integer = 0
            Dim iSuppSelect As Integer = -1
            ' If several rows are selected, the last selected index wins; -1 means nothing was
            ' picked and no insert happens.
            For iCount = 0 To oList.Items.Count - 1
                If oList.Items(iCount).Selected = True Then
                    iSuppSelect = iCount
                End If
            Next

            If iSuppSelect > -1 AndAlso lvRanges.SelectedItems.Count > 0 Then
                ' Guards against duplicates: GetID returning 0 means no s3STOCKSUPPS row yet for
                ' this supplier, stock item and range. Sub-item 4 of lvRanges is used as the range
                ' id here, while sub-item 3 serves as the range costing id elsewhere in this
                ' class.
                If GetID("SYSID", "s3STOCKSUPPS", "sSUPPID=" & oList.Items(iSuppSelect).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text, myDad) = 0 Then
                    Dim Default1 As Boolean = False
                    ' The first supplier tagged for the item, when lvSupps is still empty, is
                    ' marked as the default.
                    If lvSupps.Items.Count = 0 Then Default1 = True

                    Dim sfieldname As String = "SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT"
                    Dim sField As String = ""
                    ' The Boolean is written as the quoted text 'True' or 'False'.
                    sField = GetNewSeed(myDad).ToString & "," & oList.Items(iSuppSelect).SubItems(1).Text & "," & lvRanges.SelectedItems(0).SubItems(4).Text & "," & iStockSYSCODE.ToString & ",'" & Default1.ToString & "'"
                    InsertData("s3STOCKSUPPS", sfieldname, sField)
                    GetStockSupps()
                Else
                    cMsgBoxOK("Ok", "The Supplier is aleady Taggeed against this Range and therefore cannot be Added again.", "Supplier Exists", False, False)
                End If
            End If
            oList.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Forwards a click to the supplier picker button.
    ''' </summary>
    Private Sub lSuppName_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btGetSuppliers.PerformClick()
    End Sub

    ''' <summary>
    ''' Forwards a click to the supplier picker button.
    ''' </summary>
    Private Sub tbSuppName_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btGetSuppliers.PerformClick()
    End Sub

    Private Sub btClearSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClearSupp.Click
        tbNewSuppCode.Text = ""
        tbNewSuppDesc.Text = ""
    End Sub

#Region " Costing Tab "

    ''' <summary>
    ''' Checked ranges in the costing selection are shown in yellow; unchecked ones return to the
    ''' list's background.
    ''' </summary>
    Private Sub lvRangeSel_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvRangeSel.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lvRangeSel.Items(e.Index).BackColor = System.Drawing.Color.Yellow
        Else
            lvRangeSel.Items(e.Index).BackColor = lvRangeSel.BackColor
        End If
    End Sub

    Private Sub btClearRangeSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClearRangeSel.Click
        lvRangeSel.Items.Clear()
    End Sub

    ''' <summary>
    ''' Opens a picker of available ranges, optionally filtered by the category type typed in
    ''' cboxRangeType1. The ticked ranges are appended to lvRangeSel without duplicates.
    ''' </summary>
    Private Sub btSelectRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelectRanges.Click
        Dim i As Short
        Dim j As Short
        Dim bFoundSelection As Boolean
        Dim RangeList As New ListView
        Dim sTextToAdd As String = ""
        RangeList.Columns.Add("Description", 100, HorizontalAlignment.Center)
        RangeList.Columns.Add("SysID", 0, HorizontalAlignment.Center)
        If Trim(cboxRangeType1.Text) <> "" Then
            ' Single quotes are doubled so the typed text stays inside the SQL string literal.
            sTextToAdd = " AND s3RANGECATTYPES.rDESCRIPTION='" & Replace(cboxRangeType1.Text, "'", "''") & "'"
        End If

        Dim strSQL As String = "SELECT rRANGENAME, s3RANGES.SYSID "
        ' The LEFT OUTER JOIN keeps ranges that have no category type whenever no type filter is
        ' applied.
        strSQL = strSQL & "FROM s3RANGES LEFT OUTER JOIN "
        strSQL = strSQL & "s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID "
        strSQL = strSQL & "WHERE rAVAILABLE='True'" & sTextToAdd & " ORDER BY rRANGENAME ASC"


        Dim RangeLV As ListView = DbPicker("Tick Ranges to Add or Click Ok to Exit", myDad.myConnection, RangeList, strSQL, False)
        RangeList.Dispose()

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        i = 0
        j = 0
        bFoundSelection = False
        ' Duplicates are matched on SysID (sub-item 1). For example, if lvRangeSel already holds
        ' ids 5 and 7, a ticked 7 hits a match at j = 1, which clears the flag and exits, so it is
        ' skipped; a ticked 9 differs from every row, so the flag ends True and it is added.
        For i = 0 To RangeLV.Items.Count - 1
            If RangeLV.Items(i).Checked = True Then
                If lvRangeSel.Items.Count = 0 Then
                    ' A ListViewItem can belong to only one ListView, so a clone is added rather
                    ' than the picker's own item.
                    lvRangeSel.Items.Add(RangeLV.Items(i).Clone)
                Else
                    For j = 0 To lvRangeSel.Items.Count - 1
                        If lvRangeSel.Items(j).SubItems(1).Text <> RangeLV.Items(i).SubItems(1).Text Then
                            bFoundSelection = True
                        Else
                            bFoundSelection = False
                            Exit For
                        End If
                    Next
                End If
                If bFoundSelection = True Then
                    lvRangeSel.Items.Add(RangeLV.Items(i).Clone)
                End If
            End If
        Next
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Raises or lowers sCOSTPRICE depending on rbLift, then calls UpdateRANGES for the current
    ''' item. The two branches are mutually exclusive, and nothing runs unless SaveChanges is set.
    ''' </summary>
    Private Sub btLiftCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLiftCost.Click
        If SaveChanges = True Then
            If rbLift.Checked = True Then
                LiftCost("sCOSTPRICE", "+")
                UpdateRANGES(iStockSYSCODE)
            End If
            If rbLift.Checked = False Then
                LiftCost("sCOSTPRICE", "-")
                UpdateRANGES(iStockSYSCODE)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the sSTOCKTYPE of the item's first description row. If no row is found, the Nothing
    ''' from ExecuteScalar becomes 0 in the Long; a conversion or query error returns -1.
    ''' </summary>
    Private Function getStockStypeID(ByVal sStockid As Long) As Long
        Dim myResult As Long
        Dim SQLString As String
        SQLString = "SELECT TOP 1 sSTOCKTYPE "
        SQLString += "from s3STOCKDESCRIPTION "
        SQLString += "where sSTOCKID=" & sStockid.ToString

        Dim command As OleDbCommand
        command = New OleDbCommand()
        command.Connection = myDad.myOleConnection

        command.CommandText = SQLString
        Try
            myResult = command.ExecuteScalar
            Return myResult
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Changes the list price of the selected ranges for every stock item of the same product type,
    ''' after an access check and a confirmation.
    ''' </summary>
    Private Sub btAllProdType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAllProdType.Click
        ' Manages the updating of all stock items in the same product type.
        If Not CanUserAccess(Me.myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then Exit Sub
        Dim myProdType As String
        ' The product type name is used only in the confirmation and completion messages.
        myProdType = getStockType(getStockStypeID(iStockSYSCODE))
        If cMsgBox("Yes", "No", "Are you sure you want to Change the List Price of all the Selected Ranges for " & myProdType, "Confirm Price Change", False, False) = 1 Then
            Dim bCheckError As Boolean = False
            Dim sCheckErrorText As String = ""
            ' Each check runs only when the previous one passed, so the first failing check's
            ' message is the one shown.
            If bCheckError = False Then
                If Me.NumericUpDown1.Value = 0 Then
                    bCheckError = True
                    sCheckErrorText = "You must set the decimal percentage box to a value."
                End If
            End If
            If bCheckError = False Then
                If lvRangeSel.Items.Count < 1 Then
                    bCheckError = True
                    sCheckErrorText = "You must select at least one range before you can change the List Price."
                End If
            End If
            ' When SaveChanges is not set, nothing is changed and no message is shown, even if the
            ' checks failed.
            If SaveChanges = True Then
                If bCheckError = False Then
                    Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    If rbLift.Checked = True Then
                        ' The stock type id is looked up again here and passed to LiftCost2, which
                        ' applies the percentage to sLISTPRICE in the chosen direction.
                        LiftCost2("sLISTPRICE", "+", getStockStypeID(iStockSYSCODE))
                        UpdateRANGES(iStockSYSCODE)
                    End If
                    If rbLift.Checked = False Then
                        LiftCost2("sLISTPRICE", "-", getStockStypeID(iStockSYSCODE))
                        UpdateRANGES(iStockSYSCODE)
                    End If
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                    cMsgBoxOK("Ok", "The List Price was changed for the Ranges choosen for " & myProdType & ".", "Price Change Complete", False, False)
                Else
                    cMsgBoxOK("Ok", sCheckErrorText, "Error", False, False)

                End If
            End If
        End If
    End Sub

#End Region

End Class
