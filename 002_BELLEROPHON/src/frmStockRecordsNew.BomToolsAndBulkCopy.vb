' Supports the stock records form's ribbon tools for finding stock by BOM structure, swapping one
' component for another across several bills of materials, and choosing bulk-copy options. The BOM
' search button builds a WHERE clause from the checked stock types and material types, the code
' text and minimum X/Y values, then binds the result to grdCBOMResults. A replacement runs in
' steps that share form fields. repForBOMSearch fills BOMsToSearch with parent items,
' repForBOMCompSearch sets stockToOverWrite to a component found in those BOMs, and repForRepComp
' sets newStock to the replacement. brBOMReplace then calls upDateBOM for each parent and clears
' that state. The EditValueChanging handlers copy the typed text into bomSearch, bomRepCompWith
' and bomRepComp, which the lookup buttons read.
Imports ADODB
Imports System.Data.OleDb
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Wizard
Imports System.IO
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils

Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    Private Sub brSearchBtnBOMTools_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brSearchBtnBOMTools.ItemClick
        Dim ds As System.Data.DataTable = New System.Data.DataTable
        Dim buttonSearchType As Integer = 0
        Dim sql As String = ""
        Dim rsX As New ADODB.Recordset

        ' Val makes both edit values numeric so that the "= 0" tests and the numeric text in the
        ' SQL below work. Empty or non-numeric text becomes 0, which turns that filter off.
        brBOMX.EditValue = Val(brBOMX.EditValue)
        brBOMY.EditValue = Val(brBOMY.EditValue)

        Cursor.Current = Cursors.WaitCursor
        Dim criteria As String = ""
        Dim stockType As String = ""
        Dim matType As String = ""
        Dim X As String = ""
        Dim y As String = ""
        Dim searchType As String = ""
        Dim stockid As String = ""
        Dim sourcodes As String = ""
        Dim YValue As Integer = 0
        Dim XValue As Integer = 0
        Dim stockSearch As String = ""
        Dim fieldNames As String = ""
        Dim valueMember As String = ""
        Dim matFieldNames As String = ""
        Dim matValMember As String = ""
        Dim stockCode As String = ""
        Dim bomNarrative As String = ""
        Dim prodMaterialType As String = ""
        Dim prodComponenetSearch As String = ""
        Dim XSearch As String = ""
        Dim YSearch As String = ""
        Dim updateSearch As String = ""
        Dim i As Integer = 0

        ' Each checked stock type description is converted to its sTYPECODE id and appended with
        ' ", ". For example, types resolving to 3 and 7 give "3, 7, ". A checked "All" item
        ' empties the list and ends the loop, so there is no stock type filter even if other items
        ' are checked.
        For i = 0 To repBOMStockType2.Items.Count - 1
            If repBOMStockType2.Items.Item(i).CheckState = CheckState.Checked Then
                If repBOMStockType2.Items.Item(i).Value = "All" Then
                    stockType = ""
                    Exit For
                Else
                    XValue = s3GBCode.GetID("sTYPECODE", "s3STOCKTYPES", "STYPEDESC = '" & repBOMStockType2.Items.Item(i).Value.ToString.Replace("'", "''") & "'", myDad)
                    stockType = stockType & XValue & ", "
                End If
            End If
        Next

        ' Does the same for material types, turning each checked description into its
        ' S3MATERIALTYPE.STYPE id.
        For i = 0 To repForBOMMatType.Items.Count - 1
            If repForBOMMatType.Items.Item(i).CheckState = CheckState.Checked Then
                If repForBOMMatType.Items.Item(i).Value = "All" Then
                    matType = ""
                    Exit For
                Else
                    YValue = s3GBCode.GetID("STYPE", "S3MATERIALTYPE", "SDESCRIPTION = '" & repForBOMMatType.Items.Item(i).Value.ToString.Replace("'", "''") & "'", myDad)
                    matType = matType & YValue & ", "
                End If
            End If
        Next

        ' Removes the trailing ", ", so "3, 7, " becomes "3, 7" and the clause reads "
        ' s3STOCKTYPES.sTYPECODE IN (3, 7)".
        If Not stockType = "" Then
            stockType = stockType.Remove(stockType.Length - 2, 2)
            criteria = " s3STOCKTYPES.sTYPECODE IN (" & stockType & ")"
        End If

        ' updateSearch is still empty here, so the material type clause becomes its first
        ' condition.
        If Not matType = "" Then
            matType = matType.Remove(matType.Length - 2, 2)
            matType = " s3STOCKSTRUCTURE.sMATERIALTYPE IN (" & matType & ")"
            If Not updateSearch = "" Then
                updateSearch &= " AND " & matType
            Else
                updateSearch = matType
            End If
        End If

        ' The code text filter is ANDed onto the stock type clause inside criteria. criteria is
        ' then appended to updateSearch, giving the order: material type, stock type, code, X, Y.
        If rbBOMCompSearch2.EditValue <> "" Then
            If criteria = "" Then
                criteria = criteria & "s3STOCKDESCRIPTION.sOURCODE LIKE '%" & rbBOMCompSearch2.EditValue.ToString.Replace("'", "''") & "%'"
            Else
                criteria = criteria & " AND s3STOCKDESCRIPTION.sOURCODE LIKE '%" & rbBOMCompSearch2.EditValue.ToString.Replace("'", "''") & "%'"
            End If
        End If

        If Not criteria = "" Then
            If Not updateSearch = "" Then
                updateSearch &= " AND " & criteria
            Else
                updateSearch = criteria
            End If
        End If

        ' A zero X or Y means no limit. For example, X = 100 adds " (s3STOCKSTRUCTURE.sX>=100) "
        ' as a minimum.
        If brBOMX.EditValue = 0 Then
            XSearch = ""
        Else
            XSearch = " (s3STOCKSTRUCTURE.sX>=" & brBOMX.EditValue & ") "
            If Not updateSearch = "" Then
                updateSearch &= " AND " & XSearch
            Else
                updateSearch = XSearch
            End If
        End If

        If brBOMY.EditValue = 0 Then
            YSearch = ""
        Else
            YSearch = " (s3STOCKSTRUCTURE.sY>=" & brBOMY.EditValue & ") "
            If Not updateSearch = "" Then
                updateSearch &= " AND " & YSearch
            Else
                updateSearch = YSearch
            End If
        End If

        ' The left outer joins keep stock items that have no type row or no structure row.
        ' However, any filter on sTYPECODE, sMATERIALTYPE, sX or sY drops those rows, because a
        ' comparison with NULL is never true.
        sql = "SELECT     s3STOCKDESCRIPTION.sOURCODE as [Code], s3STOCKDESCRIPTION.sDESCRIPTION as [Desc], s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3STOCKTYPES.sTYPEDESC as [Type] "
        sql += " FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
        sql += " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
        sql += "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID "

        If Not updateSearch = "" Then
            sql &= " WHERE " & updateSearch
        End If

        sql &= " ORDER BY sX,sY ASC"

        ' The query runs through the shared OLE DB connection on myDad, and the rows land in the
        ' DataTable ds.
        Dim da As New OleDbDataAdapter(sql, myDad.myOleConnection)
        da.Fill(ds)

        ' The found-count caption is set only when rows come back. The zero-row caption and
        ' message are handled after the grid is rebound.
        If ds.Rows.Count > 0 Then
            brBOMSearchResInfo.Caption = "There were " & ds.Rows.Count & " stock items found, please click on the downwards arrow on the control below to view them."
        End If

        brBOMResults.Width = 500
        Me.rbGroupBOMSearchRes.Visible = True
        ' Clearing the view's columns before setting the new DataSource lets the grid build its
        ' columns from this result, not from an earlier one.
        grdViewBOMResults.Columns.Clear()
        grdCBOMResults.DataSource = ds   'bind the grid to the data source

        If ds.Rows.Count = 0 Then
            Me.brBOMSearchResInfo.Caption = "There were no matches found for the BOM search."
            s3GBCode.cMsgBoxOK("OK", "There were no matches for your search.", "Nothing found", False, True)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Attaches click handlers to the dropdown grid's view at runtime. AddHandler adds a further
    ''' handler on every call, so calling this twice makes each click run twice.
    ''' </summary>
    Sub addBOMHandle()
        AddHandler Me.repGridBomResults.View.DoubleClick, AddressOf grdGridBomResults_DoubleClick
        AddHandler Me.repGridBomResults.View.Click, AddressOf grdGridBomResults_Click
    End Sub

    Private Sub grdGridBomResults_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is the grid view, accessed late-bound. A negative FocusedRowHandle means no data
        ' row is focused, so that case is skipped.
        If sender.FocusedRowHandle > -1 And repGridBomResults.View.RowCount > 0 Then
            Dim selectedDataRow As DataRow = sender.GetDataRow(sender.FocusedRowHandle)
            ' The row's Code is converted to its SSTOCKID so that openStockModule gets an id
            ' rather than a code.
            Dim stockid As Integer = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & selectedDataRow("Code").ToString.Replace("'", "''") & "'", myDad)
            ' Puts the focused row's key value (the Code column, set in the Popup handler) into
            ' the results editor.
            Me.brBOMResults.EditValue = Me.repGridBomResults.GetKeyValue(CInt(sender.FocusedRowHandle)).ToString

            ' A return of 1 from the two-button prompt opens the stock module for that item,
            ' passing the view's name and the resolved id.
            If s3GBCode.cMsgBox("View Item", "Cancel", "Would you like to view the item " & selectedDataRow("Code") & "?", "View Item", False, False) = 1 Then
                myDad.openStockModule(sender.name, stockid)
            End If

        End If
    End Sub

    Private Sub grdGridBomResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.grdViewBomDetails.FocusedRowHandle > -1 And Me.grdViewBomDetails.RowCount > 0 Then

        End If
    End Sub

    ''' <summary>
    ''' Runs each time the dropdown opens. It enables column resizing and word wrap, makes Code both
    ''' the key and the displayed value, and stores the view in grdViewBomDetails, which the
    ''' DoubleClick handler tests.
    ''' </summary>
    Private Sub repGridBomResults_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles repGridBomResults.Popup
        repGridBomResults.View.OptionsCustomization.AllowColumnResizing = True
        repGridBomResults.View.Appearance.Row.TextOptions.WordWrap = WordWrap.Wrap
        repGridBomResults.ValueMember = "Code"
        repGridBomResults.DisplayMember = "Code"
        grdViewBomDetails = repGridBomResults.View
    End Sub

    Private Sub brBOMReplaceBtn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles brBOMReplace.ItemClick
        ' The whole replacement is gated by CanUserAccessNew for the "brBOMReplace" item and the
        ' current user id.
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, "brBOMReplace", myDad.UserId.ToString, False, False) Then
            Dim count As Integer = 0
            Dim comm As New OleDbCommand
            Dim sql As String = ""
            Dim sqlAdd As String = ""
            Dim bomList As String = ""

            comm.Connection = myDad.myOleConnection

            ' Before anything is written, four things are required: parents in BOMsToSearch, a
            ' confirmed prompt, a replacement (newStock > 0) and a component to replace
            ' (stockToOverWrite > 0). Each missing value shows its own message, except an empty
            ' BOMsToSearch, which does nothing.
            If BOMsToSearch.Count > 0 Then

                If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm you wish to update the BOM? This will effect the BOM of upto " & BOMsToSearch.Count & " items.", "Confirm BOM Update", False, False) = 1 Then
                    If newStock > 0 Then
                        If stockToOverWrite > 0 Then
                            Dim stockID As Integer = 0

                            ' BOMsToSearch is read from index 1 up to Count. Each parent code is
                            ' converted to its SSTOCKID and passed to upDateBOM with the component
                            ' and its replacement. Every non-empty string returned is collected
                            ' for the summary. For example, "A1" and "B2" become "A1, B2" after
                            ' the trailing separator is trimmed.
                            For count = 1 To BOMsToSearch.Count
                                stockID = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(CStr(BOMsToSearch.Item(count)), "'", "''") & "'", myDad)
                                sqlAdd = upDateBOM(stockID, CInt(stockToOverWrite), CInt(newStock))
                                If Not sqlAdd = "" Then
                                    bomList &= sqlAdd & ", "
                                End If
                            Next

                            If Not bomList = "" Then bomList = bomList.Remove(bomList.Length - 2, 2)
                            ' After the updates, the search editors and typed text are cleared and
                            ' the checks are reset through popControls. frmBOM is refreshed for
                            ' recordID, and the summary is shown before BOMsToSearch is emptied.
                            ' Setting newStock and stockToOverWrite to Nothing makes the > 0
                            ' checks fail until new choices are made. Finally, btnUpdate is
                            ' clicked.
                            rbStockSearch.EditValue = ""
                            rbRepBOMComp.EditValue = ""
                            rbBOMCompSearch.EditValue = ""
                            rbLevItemTypeSearch.EditValue = ""
                            bomRepComp = ""
                            bomRepCompWith = ""
                            bomSearch = ""
                            newStock = Nothing
                            popControls("uncheck")
                            frmBOM.updatePage(recordID)
                            s3GBCode.cMsgBoxOKBig("OK", "OK", "The BOM replacement has been successfully executed the BOMS of the below items have been updated." & Environment.NewLine & bomList, "Stock Items Updated")
                            BOMsToSearch.Clear()
                            stockToOverWrite = Nothing
                            btnUpdate.PerformClick()
                        Else
                            s3GBCode.cMsgBoxOK("OK", "You haven't selected anything to over write, please search again.", "No Stock Items Found", True, True)
                        End If
                    Else
                        s3GBCode.cMsgBoxOK("OK", "Cannot resolve replacement stock code, please enter another code to replace the BOM component with.", "Cannot Resolve Stock Code", True, True)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub repForRepComp_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles repForRepComp.EditValueChanging
        ' e.NewValue is stored while the editor is still changing, so the field holds the text on
        ' screen when the editor's button is pressed.
        bomRepComp = e.NewValue
    End Sub

    Private Sub repForBOMCompSearch_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles repForBOMCompSearch.EditValueChanging
        bomRepCompWith = e.NewValue
    End Sub

    Private Sub repForBOMSearch_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles repForBOMSearch.EditValueChanging
        bomSearch = e.NewValue
    End Sub

    Private Sub repForBOMSearch_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repForBOMSearch.ButtonClick
        ' getProdTypes supplies the stock type id list for the IN clause. When it is empty, the
        ' button does nothing.
        Dim prodTypes As String = getProdTypes()
        Dim comm As New OleDbCommand
        comm.Connection = myDad.myOleConnection

        If Not prodTypes = "" Then
            Dim sql As String = "SELECT COUNT(SYSID) FROM S3STOCKDESCRIPTION WHERE SOURCODE LIKE '%" & Replace(bomSearch, "'", "''") & "%' AND SSTOCKTYPE IN (" & prodTypes & ")"
            comm.CommandText = sql

            ' The count query runs first, so a search with no matches shows a message instead of
            ' an empty lookup.
            If s3GBCode.FixNullInt(comm.ExecuteScalar) > 0 Then
                sql = "SELECT SYSID, SOURCODE as [STOCK CODE], SSHORTDESC AS [DESCRIPTION] FROM S3STOCKDESCRIPTION WHERE SOURCODE LIKE '%" & Replace(bomSearch, "'", "''") & "%' AND SSTOCKTYPE IN (" & prodTypes & ")" & " ORDER BY SOURCODE"

                ' The multi-select lookup returns the chosen stock codes as a collection indexed
                ' from 1. The first one is shown in rbStockSearch.
                BOMsToSearch = s3GBCode.ShowLookupGridMultiSelect(myDad, sql, "STOCK CODE", "DESCRIPTION", True, 0)

                If Not BOMsToSearch.Count = 0 Then
                    rbStockSearch.EditValue = BOMsToSearch.Item(1).ToString
                    ' If the first returned item is "ALL" (in any case), the collection is rebuilt
                    ' from every row of the same query. This uses an ADODB recordset on
                    ' myConnection and reads the STOCK CODE alias.
                    If BOMsToSearch.Item(1).ToString.ToUpper = "ALL" Then
                        BOMsToSearch.Clear()
                        Dim guideRes As New ADODB.Recordset
                        guideRes.ActiveConnection = myDad.myConnection
                        guideRes.Open(sql)
                        If Not guideRes.EOF Then
                            guideRes.MoveFirst()
                            While Not guideRes.EOF
                                BOMsToSearch.Add(guideRes.Fields("STOCK CODE").Value)
                                guideRes.MoveNext()
                            End While
                        End If
                        guideRes.Close()
                    End If
                End If


            Else
                s3GBCode.cMsgBoxOK("OK", "Nothing found, please search again.", "No Stock Items Found", True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Joins BOMsToSearch into a comma-separated list. By default each code is converted to its
    ''' SSTOCKID for use in an IN clause. With bShowName the raw codes are used, without quotes. For
    ''' example, codes resolving to 10, 20 and 30 give "10,20,30", one code gives "10", and an empty
    ''' collection gives "".
    ''' </summary>
    Public Function getBOMCollection(Optional ByVal bShowName As Boolean = False) As String
        Dim gridcount As Integer = 0
        Dim strData As String = 0
        getBOMCollection = ""

        If BOMsToSearch.Count > 0 Then
            For gridcount = 1 To BOMsToSearch.Count
                If bShowName = False Then
                    strData = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(CStr(BOMsToSearch.Item(gridcount)), "'", "''") & "'", myDad)
                Else
                    strData = BOMsToSearch.Item(gridcount)
                End If

                ' A single item is returned on its own. Otherwise a comma follows every item
                ' except the last, so the list never ends with a separator.
                If BOMsToSearch.Count = 1 Then
                    getBOMCollection = strData
                ElseIf gridcount < BOMsToSearch.Count Then
                    getBOMCollection &= strData & ","
                Else
                    getBOMCollection &= strData
                End If
            Next
        End If
    End Function

    Private Sub repForBOMCompSearch_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repForBOMCompSearch.ButtonClick
        Dim comm As New OleDbCommand
        comm.Connection = myDad.myOleConnection
        Dim sql As String = ""
        ' The id list of the chosen parents limits the search to components that appear in those
        ' BOMs.
        Dim BOM As String = getBOMCollection(False)

        If Not BOM = "" Then
            sql = "SELECT     COUNT(sOURCODE)"
            sql &= " FROM         s3BILLOFMATERIALS INNER JOIN"
            sql &= " s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bSTOCKID = s3STOCKDESCRIPTION.sSTOCKID"
            ' The count joins on bSTOCKID and checks whether any chosen parent has a child whose
            ' code contains bomRepCompWith.
            sql &= " WHERE     s3BILLOFMATERIALS.bSTOCKID IN (" & BOM & ") AND BCHILD IN (SELECT SSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE LIKE '%" & Replace(bomRepCompWith, "'", "''") & "%')"
            comm.CommandText = sql

            If s3GBCode.FixNullInt(comm.ExecuteScalar) > 0 Then

                ' The lookup joins on BCHILD instead and groups by the child, so a component used
                ' by several parents is listed once.
                sql = "SELECT SSTOCKID, SOURCODE as [STOCK CODE], SSHORTDESC AS [DESCRIPTION]" & _
                " FROM         s3BILLOFMATERIALS INNER JOIN" & _
                " s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.BCHILD = s3STOCKDESCRIPTION.sSTOCKID" & _
                " WHERE     s3BILLOFMATERIALS.bSTOCKID IN (" & getBOMCollection(False) & ") AND BCHILD IN (SELECT SSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE LIKE '%" & Replace(bomRepCompWith, "'", "''") & "%') GROUP BY sSTOCKID, SOURCODE, sSHORTDESC" & " ORDER BY SOURCODE"

                ' The chosen child's SSTOCKID becomes stockToOverWrite, and its code is written
                ' back into rbBOMCompSearch for display.
                stockToOverWrite = s3GBCode.ShowLookupGrid(myDad, sql, Label1, "STOCK CODE", "SSTOCKID", True)
                rbBOMCompSearch.EditValue = s3GBCode.GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & stockToOverWrite, myDad)

            Else
                s3GBCode.cMsgBoxOK("OK", "Nothing found, please search again.", "No Stock Items Found", True, True)
            End If
        Else
            s3GBCode.cMsgBoxOK("OK", "You need to select a BOM to search.", "No BOM To Search", True, True)
        End If
    End Sub

    Private Sub repForRepComp_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles repForRepComp.ButtonClick
        Dim comm As New OleDbCommand
        comm.Connection = myDad.myOleConnection
        ' Any stock item whose code contains bomRepComp is searched, with no limit on stock type.
        ' This is the replacement list, unlike the component search above.
        Dim sql As String = "SELECT COUNT(SYSID) FROM S3STOCKDESCRIPTION WHERE SOURCODE LIKE '%" & Replace(bomRepComp, "'", "''") & "%'"
        comm.CommandText = sql
        If s3GBCode.FixNullInt(comm.ExecuteScalar) > 0 Then
            sql = "SELECT SSTOCKID, SOURCODE as [STOCK CODE], SSHORTDESC AS [DESCRIPTION] FROM S3STOCKDESCRIPTION WHERE SOURCODE LIKE '%" & Replace(bomRepComp, "'", "''") & "%' ORDER BY SOURCODE"
            ' The chosen SSTOCKID becomes newStock, which the replace button requires to be
            ' greater than zero. Its code is shown in rbRepBOMComp.
            newStock = s3GBCode.ShowLookupGrid(myDad, sql, Label1, "STOCK CODE", "SSTOCKID", True)
            rbRepBOMComp.EditValue = s3GBCode.GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & newStock, myDad)
        Else
            s3GBCode.cMsgBoxOK("OK", "Nothing found, please search again.", "No Stock Items Found", True, True)
        End If
    End Sub

    Private Sub rbBtnChooseBulkCopyFile_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbBtnChooseBulkCopyFile.ItemClick
        Dim OFDialog As New OpenFileDialog
        OFDialog.InitialDirectory = "c:\"
        OFDialog.Filter = "*.csv|*.CSV"
        ' Any exception raised while PopDataGrid loads the chosen CSV produces the same "Could not
        ' load the file." message.
        If Not OFDialog.ShowDialog = DialogResult.Cancel Then
            Try
                PopDataGrid(OFDialog.FileName)
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Could not load the file.", "Error", False, False)
            End Try
        End If
    End Sub

    Private Sub rbChRepMatBulCopy_ItemPress(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbChRepMatBulCopy.ItemPress
    End Sub

    Private Sub rbChkRepProdBulkCopy_ItemPress(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbChkRepProdBulkCopy.ItemPress
    End Sub

    Private Sub rbChRepMatBulCopy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbChRepMatBulCopy.ItemClick
    End Sub

    Private Sub rbChkRepProdBulkCopy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rbChkRepProdBulkCopy.ItemClick
    End Sub

    Private Sub rbChRepMatBulCopy_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbChRepMatBulCopy.EditValueChanged
    End Sub

    Private Sub rbChkRepProdBulkCopy_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbChkRepProdBulkCopy.EditValueChanged
    End Sub

    Private Sub repForBulkCopyReplaceMatType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles repForBulkCopyReplaceMatType.CheckedChanged
        ' When the bar item's EditValue equals ValueChecked, the material type replacement is
        ' reset. Otherwise a material type lookup is shown, and the chosen id is kept in Tag,
        ' where 0 means none.
        If rbChRepMatBulCopy.EditValue = repForBulkCopyReplaceMatType.ValueChecked Then
            Me.rbChRepMatBulCopy.Caption = "Replace Material Type"
            rbChRepMatBulCopy.Tag = 0
            Me.lblRepMat.Text = ""
        Else
            rbChRepMatBulCopy.Tag = s3GBCode.ShowLookupGrid(myDad, "SELECT SYSID AS ID,sDESCRIPTION AS [Desc] FROM s3MATERIALTYPE ORDER BY sDESCRIPTION", lblRepMat, "Desc", "ID", True)

            ' If the lookup gives 0, the check is set back to ValueUnchecked and the caption, Tag
            ' and label are reset, so an unchecked box never keeps a stale id.
            If rbChRepMatBulCopy.Tag <> 0 Then
                Me.rbChRepMatBulCopy.Caption = "Replace Material Type with"
            Else
                rbChRepMatBulCopy.EditValue = repForBulkCopyReplaceMatType.ValueUnchecked
                Me.rbChRepMatBulCopy.Caption = "Replace Material Type"
                rbChRepMatBulCopy.Tag = 0
                Me.lblRepMat.Text = ""
            End If
        End If
    End Sub

    Private Sub repForBulkCopyReplaceMatType_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles repForBulkCopyReplaceMatType.EditValueChanging
    End Sub

End Class
