' Handles supplier and price actions on a stock item's ranges: making one supplier the default on
' every range, copying a list price across ranges, adding and removing supplier information rows,
' and creating costing and level rows for ranges. The handlers read selections from three grids
' (ranges, suppliers, supplier info), run SQL through the shared command myCMD with
' frmStock.recordID as the stock ID, and then reload through RangeChange, updatePage or
' GetStockSuppliersInfo and call frmStock.updateMade. Grid filters are set for a while to pick out
' ticked or default rows, and are cleared again afterwards. Most handlers first pass
' CanUserAccessNew. ADDRANGE, AddRangeLevels and getDISC build their own OleDb commands instead of
' using myCMD.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmStockRanges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes the one supplier ticked as default in the suppliers grid the default on every range of
    ''' the stock item that already links to that supplier; ranges with no link to it are left
    ''' unchanged. The suppliers grid is filtered to the ticked default rows only to count them, and
    ''' on every exit path the filter is cleared and the bar item unchecked.
    ''' </summary>
    Private Sub bChSetDefSuppAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bChSetDefSuppAll.ItemClick
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then
            Exit Sub
        End If
        grdViewSuppliers.ActiveFilterString = "DEFAULT = True"
        Dim i As Integer = 0
        Dim suppID As Integer
        Dim updateString As String = ""
        ' Exactly one ticked default row is required; zero rows or several rows show an error and
        ' nothing is written.
        If grdViewSuppliers.RowCount > 1 Then
            grdViewSuppliers.ActiveFilterString = ""
            cMsgBoxOK("OK", "You have selected more than default supplier for this range, please select just one.", "Error", True, True)
        ElseIf grdViewSuppliers.RowCount < 1 Then
            grdViewSuppliers.ActiveFilterString = ""
            cMsgBoxOK("OK", "You haven't selected a default supplier for this range, please select one.", "Error", True, True)
        Else
            myROW = grdViewSuppliers.GetDataRow(0)
            suppID = myROW.Item("SSUPPID")
            ' Loops over the ranges grid rows visible under its current filter, so ranges hidden
            ' by a search filter are not updated.
            For i = 0 To grdViewRanges.RowCount - 1
                myROW = grdViewRanges.GetDataRow(i)
                Dim sysID As Integer
                ' A count of zero means the supplier has no S3STOCKSUPPS row for this stock and
                ' range, so the range is skipped rather than given a new row.
                myCMD.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKSUPPS WHERE SSUPPID = " & suppID & " AND SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & myROW.Item("RangeID")
                If FixNullInt(myCMD.ExecuteScalar) > 0 Then
                    ' The current default row is found by SYSID and its supplier read back; when
                    ' that supplier already equals suppID nothing is written for the range, so a
                    ' repeat run causes no updateMade calls.
                    myCMD.CommandText = "SELECT SYSID FROM S3STOCKSUPPS WHERE SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & myROW.Item("RangeID") & " AND SDEFAULT = 'TRUE'"
                    sysID = FixNullInt(myCMD.ExecuteScalar)
                    myCMD.CommandText = "SELECT SSUPPID FROM S3STOCKSUPPS WHERE SYSID = ?"
                    myCMD.Parameters.Clear()
                    myCMD.Parameters.AddWithValue("@SYSID", sysID)
                    Dim defSuppID As Integer = FixNullInt(myCMD.ExecuteScalar)
                    myCMD.Parameters.Clear()
                    If defSuppID <> suppID Then
                        ' A sysID of 0 is treated as no current default, so only the new default
                        ' is set. If clearing the old default fails, Continue For skips setting
                        ' the new one, and the range never has both flagged TRUE by this code.
                        If sysID > 0 Then
                            myCMD.CommandText = "UPDATE S3STOCKSUPPS SET SDEFAULT = 'FALSE' WHERE SYSID = " & sysID
                            Try
                                myCMD.ExecuteScalar()
                                frmStock.updateMade()
                            Catch ex As Exception
                                cMsgBoxOK("OK", "Error clearing the current default supplier.", "Error", True, True)
                                Continue For

                            End Try
                        End If
                        updateString = "UPDATE S3STOCKSUPPS SET SDEFAULT = 'TRUE' WHERE SSUPPID = " & suppID & " AND SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & myROW.Item("RangeID")
                        myCMD.CommandText = updateString
                        Try
                            myCMD.ExecuteScalar()
                            frmStock.updateMade()
                        Catch ex As Exception
                            cMsgBoxOK("OK", "Error setting the default supplier.", "Error", True, True)

                        End Try
                    End If
                End If
            Next

            ' The reload runs only in this branch, that is, only when exactly one default was
            ' ticked.
            Call RangeChange()
        End If
        grdViewSuppliers.ActiveFilterString = ""
        Me.bChSetDefSuppAll.Checked = False
    End Sub

    ''' <summary>
    ''' Copies the list price of the focused range to each unticked range of the stock item in one
    ''' batch. At the moment of the click, more than one row must be visible in the ranges grid.
    ''' </summary>
    Private Sub btnCopyLPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyLPrice.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then
            Exit Sub
        End If
        Dim listPrice As Double = 0
        Dim i As Integer = 0
        Dim queryString As String = ""
        If grdViewRanges.RowCount > 1 Then
            ' The price is read before the filter is cleared, so it comes from the row focused
            ' under whatever filter was active. Example: focused price 12.5 with three unticked
            ' ranges gives three UPDATE statements, each setting 12.5.
            myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
            listPrice = myROW.Item("List Price")
            grdViewRanges.ActiveFilterString = ""
            If cMsgBox("Yes", "No", "Please confirm that you wish to over write the list prices for all the ranges with the list price of the selected range?", "Confirm List Price Change", False, False) = 1 Then
                Cursor.Current = Cursors.WaitCursor
                ' Rows with Check ticked are left out. The focused row is included if it is
                ' unticked, which rewrites it with its own price.
                Me.grdViewRanges.ActiveFilterString = "[Check] = False"
                For i = 0 To grdViewRanges.RowCount - 1
                    myROW = grdViewRanges.GetDataRow(i)
                    ' The statements are joined with ";" and sent as one batch, so the copy fails
                    ' or succeeds as a single call. The Double is written in invariant form, for
                    ' example 12.5 becomes "12.5".
                    queryString &= "UPDATE s3STOCKRANGECOSTING SET SLISTPRICE  = " & listPrice.ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & myROW.Item("RangeID") & ";"
                Next
                ' The filter is cleared before the batch runs, so the grid shows all rows again
                ' whether the batch succeeds or fails.
                grdViewRanges.ActiveFilterString = ""
                myCMD.CommandText = queryString
                Try
                    myCMD.ExecuteScalar()
                    updatePage(frmStock.recordID)
                    frmStock.updateMade()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error updating range list prices.", "Error", True, True)
                End Try
            End If
        Else
            cMsgBoxOK("OK", "There are not enough ranges to perform this action, there must be more than one to use this function.", "No Range Checked", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns DISCOUNT from the s3CROSSCHARGE row whose DIVISION equals dType, using a new command
    ''' on myDad's OleDb connection, so myCMD's text and parameters are left as they were. A Nothing
    ''' dType is sent as an empty string. ExecuteScalar gives the first column of the first row
    ''' returned, so only one value is used if several rows match, and Nothing comes back if none
    ''' do.
    ''' </summary>
    Public Function getDISC(ByVal dType As String) As String
        Dim tmpCMD As New OleDb.OleDbCommand
        tmpCMD.Connection = myDad.myOleConnection
        tmpCMD.CommandText = "SELECT DISCOUNT from s3CROSSCHARGE where DIVISION=?"
        tmpCMD.Parameters.AddWithValue("@DIVISION", If(dType, ""))
        Return tmpCMD.ExecuteScalar
    End Function

    ''' <summary>
    ''' Permission-checked entry from the popup bar item; btnRemSuppInfo_Click does the same for the
    ''' button.
    ''' </summary>
    Private Sub bCHRemSuppInfo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bCHRemSuppInfo.ItemClick
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then
            Exit Sub
        End If
        remSuppInfo()
    End Sub

    ''' <summary>
    ''' Deletes every ticked row of the supplier info grid once the user confirms, then reloads that
    ''' grid for the focused range and supplier. The costing SYSID is looked up before any delete,
    ''' because the reload takes it as its first argument.
    ''' </summary>
    Public Sub remSuppInfo()
        Dim i As Integer = 0
        Dim removeStr As String = ""
        myROW = grdViewRanges.GetDataRow(Me.grdViewRanges.FocusedRowHandle)
        Dim rangeID As Integer = myROW.Item("RangeID")
        myROW = grdViewSuppliers.GetDataRow(Me.grdViewSuppliers.FocusedRowHandle)
        Dim suppID As Integer = myROW.Item("sSUPPID")
        Dim rangecostid As Integer
        myCMD.CommandText = "SELECT SYSID FROM S3STOCKRANGECOSTING WHERE SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & rangeID
        rangecostid = FixNullInt(myCMD.ExecuteScalar)
        Dim sysID As Integer
        ' The Check = True filter makes RowCount and GetDataRow(i) cover only ticked rows. The
        ' DELETE statements are joined with ";" and run as a single batch.
        grdViewSuppInfo.ActiveFilterString = "Check = True"
        If grdViewSuppInfo.RowCount > 0 Then
            For i = 0 To grdViewSuppInfo.RowCount - 1
                myROW = grdViewSuppInfo.GetDataRow(i)
                sysID = myROW.Item("SYSID")
                removeStr = removeStr & "DELETE FROM S3STOCKSUPPLIERS WHERE SYSID = " & sysID & ";"
            Next
            ' Cleared before the confirmation, so the grid shows all rows while the user decides;
            ' choosing Cancel deletes nothing.
            grdViewSuppInfo.ActiveFilterString = ""
            If cMsgBox("OK", "Cancel", "Please confirm that you wish to remove this item from this supplier?", "Confirm Removal", False, False) = 1 Then
                Try
                    myCMD.CommandText = removeStr
                    myCMD.ExecuteScalar()
                    GetStockSuppliersInfo(rangecostid, suppID, False, "", -1)
                    frmStock.updateMade()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error removing item from stock supplier.", "Error", True, True)
                End Try
            End If
        Else
            cMsgBoxOK("OK", "You haven't ticked the information to be removed from the stock supplier.", "Error", True, True)
        End If
        ' Cleared again on every path, including the error shown when no rows are ticked.
        grdViewSuppInfo.ActiveFilterString = ""
        Me.bCHRemSuppInfo.Checked = False
    End Sub

    Private Sub btnRemSuppInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemSuppInfo.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then
            Exit Sub
        End If
        remSuppInfo()
    End Sub

    ''' <summary>
    ''' Shows PopupMenu2 at the mouse's screen position on a right click, but only when the grid has
    ''' rows and a row is focused (a handle of -1 means none).
    ''' </summary>
    Private Sub grdSuppInfo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSuppInfo.MouseClick
        If grdViewSuppInfo.RowCount > 0 And grdViewSuppInfo.FocusedRowHandle > -1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim p As Point = New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu2.ShowPopup(BarManager1, p)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts one S3STOCKSUPPLIERS row for the focused supplier under the focused range's costing
    ''' row, taking values from the entry boxes. A supplier row must be visible and both code and
    ''' description must be filled in; blank current costs are set to 0 before anything else
    ''' happens.
    ''' </summary>
    Private Sub btnAddSuppInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSuppInfo.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then
            Exit Sub
        End If
        If grdViewSuppliers.RowCount > 0 Then
            If txtSuppInfoCode.Text <> "" And txtSuppInfoDesc.Text <> "" Then
                If txtRetCurrCost.Text = "" Then
                    txtRetCurrCost.Text = 0
                End If
                If txtCommCurrCost.Text = "" Then
                    txtCommCurrCost.Text = 0
                End If
                Dim myId As Integer
                myId = GetNewSeed(myDad)
                Dim queryString As String = ""
                Dim rangeCostID As Integer
                Dim suppID As Integer
                Dim suppInfoID As Integer
                myROW = grdViewRanges.GetDataRow(Me.grdViewRanges.FocusedRowHandle)
                ' rangeCostID holds the range's RangeID here. The costing row's SYSID is then
                ' looked up from it and kept in suppInfoID, which becomes SRANGECOSTID in the
                ' insert.
                rangeCostID = myROW.Item("RangeID")
                myROW = grdViewSuppliers.GetDataRow(Me.grdViewSuppliers.FocusedRowHandle)
                suppID = myROW.Item("sSUPPID")
                myCMD.CommandText = "SELECT SYSID FROM S3STOCKRANGECOSTING WHERE SSTOCKID = " & frmStock.recordID & " AND SRANGEID = " & rangeCostID
                suppInfoID = FixNullInt(myCMD.ExecuteScalar)
                Dim packTypeID As Integer
                ' The pack type is matched by its description in cbType, with single quotes
                ' doubled so that a description containing an apostrophe still forms a valid
                ' literal.
                packTypeID = GetID("SYSID", "S3STOCKPACKTYPES", "SDESCRIPTION = '" & cbType.Text.Replace("'", "''") & "'", myDad)
                If txtSuppInfoCode.Text <> "" And txtSuppInfoDesc.Text <> "" Then
                    ' checkSuppInfo puts defaults into the text boxes before they are read as
                    ' parameter values, so it must run before the parameter list is built.
                    checkSuppInfo()
                    queryString = "INSERT INTO S3STOCKSUPPLIERS (SYSID, SSUPPLIERID, SSUPPCODE, SSUPPDESC, SRETAILCOST, SCOMMCOST, SLEADTIME, SDATEOFCOST, SRANGECOSTID, "
                    ' The ? placeholders are filled by position, so the thirteen AddWithValue
                    ' calls below must stay in the order of the column list.
                    queryString = queryString & "SMINORDQTY, SPACKSIZE, SPACKTYPE, SREQQTY) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                    Try
                        myCMD.CommandText = queryString
                        myCMD.Parameters.Clear()
                        myCMD.Parameters.AddWithValue("@SYSID", myId)
                        myCMD.Parameters.AddWithValue("@SSUPPLIERID", suppID)
                        myCMD.Parameters.AddWithValue("@SSUPPCODE", txtSuppInfoCode.Text)
                        myCMD.Parameters.AddWithValue("@SSUPPDESC", txtSuppInfoDesc.Text)
                        myCMD.Parameters.AddWithValue("@SRETAILCOST", txtRetCurrCost.Text)
                        myCMD.Parameters.AddWithValue("@SCOMMCOST", txtCommCurrCost.Text)
                        myCMD.Parameters.AddWithValue("@SLEADTIME", txtLTime.Text)
                        ' The cost date is sent as text in month/day/year form, not as a date
                        ' value.
                        myCMD.Parameters.AddWithValue("@SDATEOFCOST", Format(Now, "MM/dd/yyyy"))
                        myCMD.Parameters.AddWithValue("@SRANGECOSTID", suppInfoID)
                        myCMD.Parameters.AddWithValue("@SMINORDQTY", txtMinOrdQty.Text)
                        myCMD.Parameters.AddWithValue("@SPACKSIZE", txtSize.Text)
                        myCMD.Parameters.AddWithValue("@SPACKTYPE", packTypeID)
                        myCMD.Parameters.AddWithValue("@SREQQTY", txtReqQty.Text)
                        Try
                            myCMD.ExecuteScalar()
                        Finally
                            myCMD.Parameters.Clear()
                        End Try
                        Call GetStockSuppliersInfo(suppInfoID, suppID, False, myId, grdViewSuppInfo.RowCount)
                        frmStock.updateMade()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error adding supplier information.", "Error", True, True)
                    End Try
                End If
            Else
                cMsgBoxOK("OK", "You need to enter a code and description for the supplier information.", "Error", False, False)
            End If
        Else
            cMsgBoxOK("OK", "You need to select a supplier to add information to.", "Error", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Fills defaults into supplier info boxes that are still blank: 0.00 for the two cost boxes, 0
    ''' for lead time, and 1 for minimum order, pack size and required quantity. Quantity boxes
    ''' holding exactly "0" also become "1"; other text, such as "00" or a negative number, is left
    ''' as typed.
    ''' </summary>
    Public Sub checkSuppInfo()
        If txtRetCost.Text = "" Then
            txtRetCost.Text = "0.00"
        End If
        If txtCommCost.Text = "" Then
            txtCommCost.Text = "0.00"
        End If
        If txtLTime.Text = "" Then
            txtLTime.Text = "0"
        End If
        If txtMinOrdQty.Text = "" Or txtMinOrdQty.Text = "0" Then
            txtMinOrdQty.Text = "1"
        End If
        If txtSize.Text = "" Or txtSize.Text = "0" Then
            txtSize.Text = "1"
        End If
        If txtReqQty.Text = "" Or txtReqQty.Text = "0" Then
            txtReqQty.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Empties every supplier info entry box and disables btnEditSuppInfo; the grids and the
    ''' database are not touched.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then
            Exit Sub
        End If
        txtRetCost.Text = ""
        txtCommCost.Text = ""
        txtRetCurrCost.Text = ""
        txtCommCurrCost.Text = ""
        txtLTime.Text = ""
        txtMinOrdQty.Text = ""
        txtSize.Text = ""
        txtReqQty.Text = ""
        btnEditSuppInfo.Enabled = False
        txtSuppInfoCode.Text = ""
        txtSuppInfoDesc.Text = ""
    End Sub

    ''' <summary>
    ''' Inserts the stock level row for one stock item and range under a new seed ID, with sMAX set
    ''' to 1 and current, allocated, min, on-order and unallocated set to 0. Errors from the seed or
    ''' the insert are shown in a message box with the full exception text and are not rethrown, so
    ''' a caller looping over ranges carries on.
    ''' </summary>
    Public Sub AddRangeLevels(ByVal MainCode As Long, ByVal RangeId As Long)
        Dim tmpAddCmd As New OleDb.OleDbCommand
        Dim QString As String
        Dim rsLoc As New ADODB.Recordset
        Dim NewLID As String

        Try

            NewLID = GetNewSeed(myDad).ToString

            QString = "INSERT INTO s3STOCKRANGELEVELS (SYSID,sSTOCKID,sRANGEID,sCURRENT,sALLOCATED,sMAX,sMIN,sONORDER,sUNALLOCATED) VALUES ("
            ' Values are joined in the same order as the column list, so VALUES (id, stock, range,
            ' 0, 0, 1, 0, 0, 0) puts the 1 in sMAX.
            QString = QString & NewLID.ToString & "," & MainCode.ToString & "," & RangeId.ToString & ",0,0,1,0,0,0)"

            tmpAddCmd.Connection = myDad.myOleConnection
            tmpAddCmd.CommandText = QString
            Try
                tmpAddCmd.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' For each s3RANGES row named 'NOT REQUIRED', inserts a costing row for stock MainCode with
    ''' list price 0.0 and lead time 10, then adds that range's level row through AddRangeLevels. It
    ''' returns 1 whether or not an error occurred.
    ''' </summary>
    Function ADDRANGE(ByVal MainCode As Long, ByVal sCODE As String) As Long
        Dim myTime As String
        Dim tmpAddCmd As New OleDb.OleDbCommand
        Dim tmpSQL2, SelectString, NewLID As String
        Dim rsLoc As New ADODB.Recordset

        SelectString = "SELECT * FROM s3RANGES where rRANGENAME='NOT REQUIRED'"
        ' Reading goes through the ADODB connection myDad.myConnection, while the inserts go
        ' through the OleDb connection.
        rsLoc.Open(SelectString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified, -1)
        Try
            rsLoc.MoveFirst()
            Do While Not rsLoc.EOF
                myTime = Format(Now, "hh:mm:ss")
                NewLID = GetNewSeed(myDad).ToString
                Dim tmpSC As String = cnstDefCustCode
                Dim SuppID As String = frmStock.frmDetails.GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", tmpSC)
                Dim tDATES As String
                Dim sCOST As String = "0.0"
                Dim sCOST2 As String = "0.0"

                tmpSQL2 = "INSERT INTO s3STOCKRANGECOSTING ("
                tmpSQL2 = tmpSQL2 & "SYSID,"
                tmpSQL2 = tmpSQL2 & "sSTOCKID,"
                tmpSQL2 = tmpSQL2 & "sRANGEID,"
                tmpSQL2 = tmpSQL2 & "sLISTPRICE,"
                tmpSQL2 = tmpSQL2 & "sLEADTIME"
                tmpSQL2 = tmpSQL2 & ") VALUES ("
                tmpSQL2 = tmpSQL2 & NewLID.ToString & ","
                tmpSQL2 = tmpSQL2 & MainCode.ToString & ","
                tmpSQL2 = tmpSQL2 & rsLoc.Fields.Item("SYSID").Value.ToString & ","
                tmpSQL2 = tmpSQL2 & sCOST2.ToString & ","
                tmpSQL2 = tmpSQL2 & "10"
                tmpSQL2 = tmpSQL2 & ")"

                tDATES = Format(Now, "MM/dd/yyyy")

                tmpAddCmd.Connection = myDad.myOleConnection
                tmpAddCmd.CommandText = tmpSQL2
                ' A failure here jumps to the Catch and ends the loop, so later ranges get neither
                ' costing nor levels. A failure inside AddRangeLevels is handled there, and the
                ' loop continues.
                tmpAddCmd.ExecuteScalar()

                AddRangeLevels(MainCode, rsLoc.Fields.Item("SYSID").Value.ToString)

                rsLoc.MoveNext()
            Loop

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Closing in Finally releases the recordset on both success and error.
            rsLoc.Close()
        End Try
        Return 1
    End Function

    ''' <summary>
    ''' Filters the ranges grid to rows whose RANGE contains the search text, with apostrophes
    ''' doubled so they do not end the filter literal. An empty box gives '%%', a pattern that
    ''' matches any text. No permission check is made here.
    ''' </summary>
    Private Sub btnFindRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindRange.Click
        grdViewRanges.ActiveFilterString = "[RANGE] like '%" & txtRangeSearch.Text.Replace("'", "''") & "%'"
    End Sub

    ''' <summary>
    ''' After the permission check, runs checkBoxes and then updateSuppInfo, marks frmStock as
    ''' changed, and calls updatePrompt with False and "ranges".
    ''' </summary>
    Private Sub btnEditSuppInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSuppInfo.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then
            Exit Sub
        End If
        checkBoxes()
        updateSuppInfo()
        frmStock.updateMade()
        frmStock.updatePrompt(False, "ranges")
    End Sub

End Class
