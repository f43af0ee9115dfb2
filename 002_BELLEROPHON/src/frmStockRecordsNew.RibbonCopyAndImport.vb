' Ribbon handlers for the stock form's copy and import features. They cover copying the current
' item to a new code, bulk copying from a CSV of code pairs, importing a product from the Draw
' Power Jet database, and pulling structure, routing or colours from another product into the
' current record (recordID). PopDataGrid parses the CSV into a DataTable with CodeFrom, CodeTo and
' Status columns and binds it to grdCBulkCopy. The bulk copy handler then walks grdViewBulkCopy's
' rows and records an outcome in each row's Status, which the results button can copy to the
' clipboard. Most action handlers first check CanUserAccessNew, and several share the form's flags
' (bNewItem, bBulkCopy, bLoading) and the myDad connection object.
Imports BELLEROPHON
Imports DevExpress.XtraBars
Imports System.IO

Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the bulk copy option that replaces the product type. Checking it opens a lookup of
    ''' stock types, and the chosen ID is kept in rbChkRepProdBulkCopy.Tag, where 0 means no
    ''' replacement.
    ''' </summary>
    Private Sub repForBulkCopyReplaceProdType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles repForBulkCopyReplaceProdType.CheckedChanged
        If rbChkRepProdBulkCopy.EditValue = repForBulkCopyReplaceProdType.ValueChecked Then
            rbChkRepProdBulkCopy.Caption = "Replace Product Type"
            rbChkRepProdBulkCopy.Tag = 0
            lblRepProd.Text = ""
        Else
            ' ShowLookupGrid fills lblRepProd with the chosen description and returns the ID
            ' column, so Tag holds a SYSID from s3STOCKTYPES.
            rbChkRepProdBulkCopy.Tag = ShowLookupGrid(myDad, "SELECT SYSID AS ID,sTYPEDESC AS [Desc] FROM s3STOCKTYPES ORDER BY sTYPEDESC", lblRepProd, "Desc", "ID", True)

            ' A zero return is treated as the lookup being dismissed without a choice.
            If rbChkRepProdBulkCopy.Tag <> 0 Then
                rbChkRepProdBulkCopy.Caption = "Replace Product Type with"
            Else
                ' Nothing was picked, so the option is reverted to unchecked, leaving caption, Tag
                ' and label consistent with the "no replacement" state.
                rbChkRepProdBulkCopy.EditValue = repForBulkCopyReplaceProdType.ValueUnchecked
                rbChkRepProdBulkCopy.Caption = "Replace Product Type"
                rbChkRepProdBulkCopy.Tag = 0
                lblRepProd.Text = ""
            End If
        End If
    End Sub

    Private Sub repForBulkCopyReplaceProdType_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles repForBulkCopyReplaceProdType.CheckStateChanged

    End Sub

    ''' <summary>
    ''' Reads a comma-delimited file of code pairs into a fresh DataTable bound to the bulk copy
    ''' grid and to the CSV lookup editor. It then reports how many rows were loaded. Any read or
    ''' parse error is caught and shown as a format message instead of being raised.
    ''' </summary>
    Private Sub PopDataGrid(ByVal myFileName As String)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim bIsFirstColumn As Boolean = False
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)
            MyReader.Delimiters = New String() {","}

            ' Existing column definitions are cleared so the editor's view picks up only the three
            ' columns of the new table.
            repForGridSelectCSVBulkCopy.View.Columns.Clear()
            repForGridSelectCSVBulkCopy.View.Columns.Clear()

            ' Every column is a string, so codes keep their leading zeros and any other characters
            ' exactly as they appear in the file.
            Dim myDataTable As New DataTable("Codes")

            Dim dc As New DataColumn("CodeFrom")
            dc.DataType = System.Type.GetType("System.String")
            myDataTable.Columns.Add(dc)

            dc = New DataColumn("CodeTo")
            dc.DataType = System.Type.GetType("System.String")
            myDataTable.Columns.Add(dc)

            dc = New DataColumn("Status")
            dc.DataType = System.Type.GetType("System.String")
            myDataTable.Columns.Add(dc)

            ' Binding happens before rows are added because rows are inserted through the editor's
            ' view rather than straight into the table.
            grdCBulkCopy.DataSource = myDataTable
            repForGridSelectCSVBulkCopy.DataSource = myDataTable

            repForGridSelectCSVBulkCopy.View.Columns("CodeFrom").Width = 70
            repForGridSelectCSVBulkCopy.View.Columns("CodeTo").Width = 70
            repForGridSelectCSVBulkCopy.View.Columns("Status").Width = 80

            Dim strEntry As String = ""
            Dim rowID As Integer = 0
            ' Alternates between the CodeFrom and CodeTo targets field by field. It is not reset
            ' per line, so with two fields per line the first goes to CodeFrom and the second to
            ' CodeTo, but a line with three fields shifts the next line to start at CodeTo.
            Dim imageRow As Boolean = False

            Try
                While Not MyReader.EndOfData
                    Dim currentRow As String() = MyReader.ReadFields()

                    ' A new row is added per CSV line, and RefreshData makes RowCount include it
                    ' so RowCount - 1 addresses it.
                    repForGridSelectCSVBulkCopy.View.AddNewRow()
                    repForGridSelectCSVBulkCopy.View.RefreshData()
                    rowID = repForGridSelectCSVBulkCopy.View.RowCount - 1

                    For Each currentField As String In currentRow
                        strEntry = currentField
                        If Not imageRow Then
                            repForGridSelectCSVBulkCopy.View.SetRowCellValue(rowID, "CodeFrom", strEntry)
                            imageRow = True
                        Else
                            repForGridSelectCSVBulkCopy.View.SetRowCellValue(rowID, "CodeTo", strEntry)
                            imageRow = False
                        End If
                    Next

                End While

                ' The first parsed line is removed, so a header line such as "Code From,Code To"
                ' is not counted. For a file with a header and 25 code lines, the caption reports
                ' 25.
                repForGridSelectCSVBulkCopy.View.DeleteRow(0)
                rbTextBulkCopy.Caption = (repForGridSelectCSVBulkCopy.View.RowCount).ToString & " stock items found in the CSV file." & System.Environment.NewLine & "Please click below to see them."

            Catch Ex As Exception
                ' The wait cursor is reset here as well, because the modal message box shows
                ' before the final reset after the Using block.
                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "There was a problem reading the file. Please check it is a valid CSV file and that the information is in the correct format (Code From & Code To Columns).", "Error", False, False)
            End Try
        End Using

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies every row of the bulk copy results, including each Status, to the clipboard.
    ''' </summary>
    Private Sub rbBtnCopyBulkCopyResults_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBtnCopyBulkCopyResults.ItemClick
        Cursor.Current = Cursors.WaitCursor

        Try
            ' Multi-select is switched on only long enough for SelectAll to cover every row, then
            ' restored so normal single-row selection is unchanged.
            grdViewBulkCopy.OptionsSelection.MultiSelect = True
            grdViewBulkCopy.SelectAll()
            grdViewBulkCopy.CopyToClipboard()
            grdViewBulkCopy.OptionsSelection.MultiSelect = False

            cMsgBoxOK("Ok", "Details copied to clipboard.", "Information", False, False)
        Catch Ex As Exception
            cMsgBoxOK("Ok", "Error copying the information to the clipboard.", "Error", False, False)
        End Try

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs the bulk copy over every row of grdViewBulkCopy after confirmation. Each row gets one
    ''' Status: "Exists already." when the target code is taken, "Code Not Found." when the source
    ''' code has no stock record, "Copied." on success, or "Copy Error." when CopyCode throws. A
    ''' failing row does not stop the loop.
    ''' </summary>
    Private Sub rbBtnStartBulkCopy1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBtnStartBulkCopy.ItemClick
        ' cMsgBox returns 1 for the first button ("Yes").
        Dim bContinue As Boolean = cMsgBox("Yes", "No", "This may take some time depending on the number of codes in the list. Continue with Bulk Copy?", "Please Confirm", False, False) = 1

        If bContinue Then
            Cursor.Current = Cursors.WaitCursor
            brProgBarBulkItemCopy.Visibility = BarItemVisibility.Always
            Dim intCount As Integer = 0
            ' bBulkCopy stays True for the whole loop and is cleared only after the completion
            ' message.
            bBulkCopy = True

            ' The maximum is RowCount - 1 and the bar steps once per row, so with 10 rows it runs
            ' from 0 to 9.
            repForProgBarBulkItemCopy.Maximum = grdViewBulkCopy.RowCount - 1
            repForProgBarBulkItemCopy.Minimum = 0
            pbCopy.Position = repForProgBarBulkItemCopy.Minimum

            repForProgBarBulkItemCopy.Step = 1

            For intCount = 0 To grdViewBulkCopy.RowCount - 1
                pbCopy.PerformStep()
                pbCopy.Update()

                ' Focusing each row moves the grid's current record along with the loop.
                grdViewBulkCopy.FocusedRowHandle = intCount

                Dim strItemCodeFrom As String = CheckString(grdViewBulkCopy.GetRowCellValue(intCount, "CodeFrom"))
                Dim strItemCodeTo As String = CheckString(grdViewBulkCopy.GetRowCellValue(intCount, "CodeTo"))
                Dim desc As String

                'Make sure the Copy To code doesn't exists already
                If Not frmDetails.CheckCodeExists(strItemCodeTo, 0) Then
                    'Lets grab the record number
                    Dim recID As Long = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(strItemCodeFrom, "'", "''") & "'", myDad)
                    ' The source item's short description is looked up by code and passed to
                    ' CopyCode as the new item's description. Quotes in the code are doubled so
                    ' the SQL literal stays intact.
                    desc = GetText("sSHORTDESC", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(strItemCodeFrom, "'", "''") & "'", myDad)

                    ' GetID returning 0 is taken to mean no s3STOCKDESCRIPTION row has this source
                    ' code.
                    If recID <> 0 Then
                        Try
                            ' The False argument differs from the single-item copy, which passes
                            ' True.
                            CopyCode(strItemCodeTo, desc, False)
                            grdViewBulkCopy.SetRowCellValue(intCount, "Status", "Copied.")
                        Catch ex As Exception
                            grdViewBulkCopy.SetRowCellValue(intCount, "Status", "Copy Error.")
                        End Try
                    Else
                        grdViewBulkCopy.SetRowCellValue(intCount, "Status", "Code Not Found.")
                    End If
                Else
                    grdViewBulkCopy.SetRowCellValue(intCount, "Status", "Exists already.")
                End If
            Next

            Cursor.Current = Cursors.Default
            brProgBarBulkItemCopy.Visibility = BarItemVisibility.Never
            cMsgBoxOK("Ok", "Bulk Copy Complete.", "Information", False, False)
            bBulkCopy = False
        End If
    End Sub

    ''' <summary>
    ''' Switches the ribbon to the new-item group only, blanks the detail page and puts the form
    ''' into new-item mode with Update disabled.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnMenuNew.ItemClick
        'Stock Page
        rbGrpNewItem.Visible = True
        rbGrpCopyItem.Visible = False
        rbGrpCopyItemByFile.Visible = False
        rbGrpImportItem.Visible = False
        rbGrpCopyItemPricing.Visible = False

        ' The page is blanked before popControls and disAbleControls(False), so the controls are
        ' filled and enabled on an empty record.
        frmDetails.blankPage()
        btnUpdate.Enabled = False
        bNewItem = True
        updatePrompt(False, "New Item")

        frmDetails.popControls()
        frmDetails.disAbleControls(False)
    End Sub

    ''' <summary>
    ''' Shows the three copy-related groups (copy to code, copy by file, copy pricing) after
    ''' abandoning any pending new item.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnMenuCopy.ItemClick
        'Stock Page
        brBtnNewItemCancel.PerformClick()

        ' The cancel click above runs first, so bNewItem is cleared and record 0 is reloaded
        ' before the copy groups appear.
        rbGrpNewItem.Visible = False
        rbGrpCopyItem.Visible = True
        rbGrpCopyItemByFile.Visible = True
        rbGrpImportItem.Visible = False
        rbGrpCopyItemPricing.Visible = True
    End Sub

    ''' <summary>
    ''' Shows only the import group, after cancelling any pending new item in the same way as the
    ''' copy menu.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnMenuImport.ItemClick
        'Stock Page
        brBtnNewItemCancel.PerformClick()

        rbGrpNewItem.Visible = False
        rbGrpCopyItem.Visible = False
        rbGrpCopyItemByFile.Visible = False
        rbGrpImportItem.Visible = True
        rbGrpCopyItemPricing.Visible = False
    End Sub

    ''' <summary>
    ''' Generates a new unique stock code for a permitted user, shows it, then puts it on the
    ''' clipboard.
    ''' </summary>
    Private Sub rbBtnUniqueCode_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBtnUniqueCode.ItemClick
        'Get new unique stock code
        If CanUserAccessNew(myDad, Me.Name, "rbBtnUniqueCode", myDad.UserId.ToString, False, False) Then
            Dim strCode As String = GetNewCode(myDad)
            cMsgBoxOK("Ok", "Your new unique code is - " & strCode & vbNewLine & "It has been copied to the clipboard", "New Code", False, True)

            'Place the Unique Code on the clipboard for easy copy and paste
            System.Windows.Forms.Clipboard.Clear()
            ' The clipboard is cleared first so only the new code remains as text.
            System.Windows.Forms.Clipboard.SetText(strCode)
        End If
    End Sub

    ''' <summary>
    ''' Starts a new item through the details page for a permitted user.
    ''' </summary>
    Private Sub rbBtnNewItem_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBtnNewItem.ItemClick
        'Add new item
        If CanUserAccessNew(myDad, Me.Name, "rbBtnNewItem", myDad.UserId.ToString, False, False) Then
            frmDetails.newItem()
        End If
    End Sub

    ''' <summary>
    ''' Leaves new-item mode, clears the entered code and reloads via getRecord(0). The copy and
    ''' import menus reuse this through PerformClick.
    ''' </summary>
    Private Sub brBtnNewItemCancel_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnNewItemCancel.ItemClick
        bLoading = False
        bNewItem = False
        rbGrpNewItem.Visible = False
        rbTxtNewItem.EditValue = ""
        ' The 0 passed to getRecord is the same value the menu handlers rely on when they cancel
        ' before switching groups.
        getRecord(0)
    End Sub

    ''' <summary>
    ''' Copies the current product to the code in rbTxtCopyTo after checking that the code is
    ''' entered, not in use and confirmed. Both input boxes are cleared only after a copy.
    ''' </summary>
    Private Sub rbBtnCopyCode_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBtnCopyCode.ItemClick
        'Allow for item details to be copied to a new item code
        If CanUserAccessNew(myDad, Me.Name, "rbBtnCopyCode", myDad.UserId.ToString, False, False) Then
            If Trim(rbTxtCopyTo.EditValue) <> "" Then
                If Not frmDetails.CheckCodeExists(rbTxtCopyTo.EditValue, 0) Then

                    If cMsgBox("Yes", "No", "Are you sure you want to Copy the Current Product to New Code '" + rbTxtCopyTo.EditValue + "'? This may take a minute or two.", "Confirm Copy", False, False) = 1 Then
                        Dim desc As String = ""
                        ' A blank new description falls back to the current item's short
                        ' description in txtSDesc.
                        If Trim(rbTxtNewDesc.EditValue) = "" Then
                            desc = CheckString(txtSDesc.Text)
                        Else
                            desc = CheckString(rbTxtNewDesc.EditValue)
                        End If
                        CopyCode(CheckString(rbTxtCopyTo.EditValue), desc, True)

                        rbTxtNewDesc.EditValue = ""
                        rbTxtCopyTo.EditValue = ""
                    End If
                Else
                    cMsgBoxOK("Ok", "The New Item Code you are trying to Copy to already Exists.", "Error", False, False)
                End If
            Else
                cMsgBoxOK("Ok", "You must enter an Item Code to Copy to.", "Error", False, False)
            End If

            ' updateMade runs for every outcome once access is granted, including the error paths.
            updateMade()
        End If
    End Sub

    ''' <summary>
    ''' Imports one product by name from the Draw Power database, whose path is read from
    ''' s3PROGRAMLINKS. The item is handed to frmDetails.ImportItem after confirmation.
    ''' </summary>
    Private Sub rbBtnImportCode_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBtnImportCode.ItemClick
        If CanUserAccessNew(myDad, Me.Name, "rbBtnImportCode", myDad.UserId.ToString, False, False) Then
            Dim newCode As String = ""

            If Trim(rbTxtDPower.EditValue) <> "" Then
                ' CheckItemCode returning True blocks the import with "Item Code already exists".
                If Not CheckItemCode(rbTxtDPower.EditValue) Then
                    newCode = rbTxtDPower.EditValue

                    'Verify the location of the Product database file
                    'to import from
                    Dim strConDrawPower As String
                    ' The Jet data source is the stored directory followed by the data file name,
                    ' taken from the DRAWPOWER row.
                    strConDrawPower = GetDATA("sDIRECTORY", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")
                    strConDrawPower = strConDrawPower + GetDATA("sDATAFILE", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")
                    If strConDrawPower <> "0" Then

                        'Create database connection
                        Dim tblCN As New ADODB.Connection
                        Dim tblRS As New ADODB.Recordset
                        ' The path is wrapped in single quotes inside the connection string.
                        Dim strServer As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & "'" & strConDrawPower & "'"
                        Dim strSQL As String
                        tblCN.Open(strServer)

                        ' Quotes in the entered name are doubled before being embedded in the SQL
                        ' literal.
                        strSQL = "SELECT * FROM PRODUCT WHERE PRODUCTNAME ='" & Replace(CStr(rbTxtDPower.EditValue), "'", "''") & "'"

                        Try
                            ' A keyset cursor is used so RecordCount reports the number of matches
                            ' rather than an unknown count.
                            tblRS.Open(strSQL, tblCN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                            If tblRS.RecordCount > 0 Then
                                tblRS.MoveFirst()

                                If cMsgBox("Yes", "No", "Are you sure you want to import the item '" + rbTxtDPower.EditValue + "' from Draw Power? ", "Confirm Import", False, False) = 1 Then
                                    frmDetails.ImportItem(tblRS)
                                Else
                                    ' Declining returns early, so the recordset and connection are
                                    ' closed here because the shared cleanup below is skipped.
                                    tblRS.Close()
                                    tblCN.Close()
                                    Exit Sub
                                End If
                            Else
                                cMsgBoxOK("Ok", "Product does not exist!", "Error in import", False, False)
                            End If
                        Catch Ex As Exception
                            MsgBox("Error " & Ex.ToString, MsgBoxStyle.Critical)
                        End Try

                        ' The recordset is closed only if Open succeeded, since an exception in
                        ' Open leaves it closed. The connection is closed on every path that
                        ' reaches here.
                        If tblRS.State = ADODB.ObjectStateEnum.adStateOpen Then tblRS.Close()
                        tblCN.Close()
                    Else
                        'Create message saying DRAW POWER is not setup on this system
                        cMsgBoxOK("OK", "Draw Power is not setup on this system", "Error", False, False)
                    End If
                Else
                    cMsgBoxOK("OK", "Item Code already exists", "Error", False, False)
                End If
            Else
                cMsgBoxOK("Ok", "You must enter a valid Product Code.", "Error", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the structure of the product named in brTxtStrucCopyProd onto the current record
    ''' after confirmation.
    ''' </summary>
    Private Sub brBtnStrucCopy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBtnStrucCopy.ItemClick
        If CanUserAccessNew(myDad, Me.Name, "brBtnStrucCopy", myDad.UserId.ToString, False, False) Then
            ' The source product's stock ID is found by its code. A result of 0 or less is
            ' reported as not found.
            Dim productToCopyID As Integer = GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(CStr(brTxtStrucCopyProd.EditValue), "'", "''") & "'", myDad)

            If productToCopyID > 0 Then
                If cMsgBox("Yes", "No", "Are you sure you want to copy the structure of the item '" + brTxtStrucCopyProd.EditValue + "' to this item? ", "Confirm Structure Copy", False, False) = 1 Then
                    ' Source ID first, target recordID second, so the current item is the one
                    ' overwritten.
                    copyStructure(productToCopyID, recordID, False)
                End If
            Else
                cMsgBoxOK("OK", "Couldn't find product to copy the structure from.", "Product Not Found", True, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared handler for the label, texture and side-label options. Any change redraws the 3D
    ''' structure of the current record and recentres the view.
    ''' </summary>
    Private Sub repForStrucChkPartLabels_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btStrucChkSideLabels.EditValueChanged, repForStrucChkPartLabels.CheckedChanged, repForStrucChkTexture.CheckedChanged
        btnNext.Focus()
        ' Focus is moved off the ribbon editor first. The parts are then redrawn before moveBox
        ' and the recentre click, so both act on the new drawing.
        frmStructure.AgCanvas3D1.DrawParts(myDad, recordID, 0, 1, True)
        frmStructure.AgCanvas3D1.moveBox()
        frmStructure.btnRecentre.PerformClick()
    End Sub

    ''' <summary>
    ''' Copies the routing of the product named in btTxtRoutCopyProd to the current record after
    ''' confirmation.
    ''' </summary>
    Private Sub btBtnRoutCopy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btBtnRoutCopy.ItemClick
        If CanUserAccessNew(myDad, Me.Name, "btBtnRoutCopy", myDad.UserId.ToString, False, False) Then
            ' ReturnOne looks up the source sSTOCKID by its code, with quotes doubled for the SQL
            ' literal.
            Dim productToCopyID As Long = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & Replace(CStr(btTxtRoutCopyProd.EditValue), "'", "''") & "'")

            If productToCopyID > 0 Then
                If cMsgBox("Yes", "No", "Are you sure you want to copy the routing of the item '" + btTxtRoutCopyProd.EditValue + "' to this item? ", "Confirm Routing Copy", False, False) = 1 Then
                    ' Success is shown only when CopyRoute returns True. The routing page is
                    ' refreshed after a confirmed copy either way.
                    If CopyRoute(productToCopyID, recordID) Then
                        cMsgBoxOK("Ok", "Copied", "Success", False, False)
                    End If

                    ' Refreshes the routing page for recordID so it shows the current routing for
                    ' the record.
                    frmRouting.updatePage(recordID)
                End If
            Else
                cMsgBoxOK("Ok", "Product to copy from not found", "Error", True, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the colours of the product named in btTxtColCopyProd to the current record. The
    ''' success message and colours page refresh follow any confirmed copy.
    ''' </summary>
    Private Sub btBtnColCopy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btBtnColCopy.ItemClick
        If CanUserAccessNew(myDad, Me.Name, "btBtnColCopy", myDad.UserId.ToString, False, False) Then
            Dim productToCopyID As Long = ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & Replace(CStr(btTxtColCopyProd.EditValue), "'", "''") & "'")

            If productToCopyID > 0 Then
                If cMsgBox("Yes", "No", "Are you sure you want to copy the colours of the item '" + btTxtColCopyProd.EditValue + "' to this item? ", "Confirm Colours Copy", False, False) = 1 Then
                    ' CopyColours returns no result here, so "Copied" is shown whenever the call
                    ' completes without an exception.
                    CopyColours(productToCopyID, recordID)
                    cMsgBoxOK("Ok", "Copied", "Success", False, False)
                    frmColours.updatePage(recordID)
                End If
            Else
                cMsgBoxOK("Ok", "Product to copy from not found", "Error", True, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows only the colours copy group and hides colour groups 2 to 6.
    ''' </summary>
    Private Sub btBtnColourCopyTools1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btBtnColourCopyTools1.ItemClick
        rbGrpColoursCopy.Visible = True
        rbGrpColours2.Visible = False
        rbGrpColours3.Visible = False
        rbGrpColours4.Visible = False
        rbGrpColours5.Visible = False
        rbGrpColours6.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the copy group and groups 3 to 5, leaving groups 2 and 6 visible.
    ''' </summary>
    Private Sub btBtnColourCopyTools2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btBtnColourCopyTools2.ItemClick
        rbGrpColoursCopy.Visible = False
        rbGrpColours2.Visible = True
        rbGrpColours3.Visible = False
        rbGrpColours4.Visible = False
        rbGrpColours5.Visible = False
        rbGrpColours6.Visible = True
    End Sub

End Class
