' Keeps per-user web access filters for the user focused in gvUser: customer-type and sales-outlet
' rows in agWEBUSERCUSTFILTER, sales-person rows in agWEBUSERSALESFILTER, and settings flags in
' agWEBUSERSETTINGS. Each add or delete handler writes through SaveData or DelData and then
' reloads the matching list, so the grids reflect the table rather than being edited in place.
' btnCopyAccess_Click and ReplaceAccess copy the focused user's customer, order and sales filter
' rows, plus the read-only flag, onto each ticked user in gvWebUsers, deleting that user's
' existing rows first. New row keys come from GetNewSeed on myDad, so a user must be focused in
' gvUser before these handlers run.
Imports System.Data.OleDb

Partial Public Class frmWebOrdSetup
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnDelCustType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelCustType.Click
        ' A negative row handle means no data row is focused, so nothing is deleted.
        If gvCustTypes.FocusedRowHandle >= 0 Then
            Try
                ' The ID cell of the focused row is used as the SYSWEBUSERCUSTFILTER key, so only
                ' that one filter row is removed.
                DelData("agWEBUSERCUSTFILTER", "SYSWEBUSERCUSTFILTER=" & (gvCustTypes.GetRowCellValue(gvCustTypes.FocusedRowHandle, "ID")).ToString)
                ' Reloads the list for the focused user so the deleted row disappears; if the
                ' delete throws, the reload is skipped and the grid keeps its old rows.
                PopCustFilterCustomerTypes(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the customer type.", "Error", False, False)
            End Try
        End If

    End Sub

    Private Sub btnAddOutlet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOutlet.Click
        ' Blank or whitespace-only text is ignored without any message.
        If Not Trim(cboxOutlets.Text) = "" Then
            Dim OutletID As Long
            ' Only text matching an entry already in the dropdown is accepted; free-typed names go
            ' to the else branch.
            If cboxOutlets.Properties.Items.Contains(cboxOutlets.Text) Then
                ' CheckString is applied to the typed name before it is put inside quotes in the
                ' WHERE clause. A result of 0 is treated as not found and the handler then does
                ' nothing, without a message.
                OutletID = GetID("SYSID", "s3SALESOUTLETS", "NAME='" & CheckString(cboxOutlets.Text) & "'", myDad)
                Dim myUserID As String = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
                If Not OutletID = 0 Then
                    ' Prevents the same outlet from being linked twice to the same user.
                    If Not CheckExists("SYSWEBUSERCUSTFILTER", "agWEBUSERCUSTFILTER", "iUSERID=" & myUserID & " AND iOUTLETID=" & OutletID.ToString) Then
                        Dim sFieldList, sValueList As String
                        ' The field list and value list must stay in the same order. Customer and
                        ' customer-type IDs are stored as 0, so an outlet row is one where only
                        ' iOUTLETID is set. For example, seed 1500, user 12 and outlet 7 give
                        ' "1500,12,0,0,7".
                        sFieldList = "SYSWEBUSERCUSTFILTER,iUSERID,iCUSTID,iCUSTTYPEID,iOUTLETID"
                        sValueList = GetNewSeed(myDad).ToString & "," & myUserID & ","
                        sValueList &= "0,0," & OutletID.ToString
                        Try
                            SaveData("agWEBUSERCUSTFILTER", sFieldList, sValueList)
                            ' The box is cleared only after a successful save, so a failed entry
                            ' stays there to retry.
                            cboxOutlets.Text = ""
                            PopCustFilterOutlets(myUserID)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error adding the sales outlet to the customer filter.", "Error", False, False)
                        End Try
                    Else
                        cMsgBoxOK("Ok", "Cannot add as the sales outlet is already tagged against the current user.", "Information", False, False)
                    End If
                End If
            Else
                cMsgBoxOK("Ok", "The sales outlet you are trying to add is not a valid one. Please check and re-enter", "Information", False, False)
                ' Focus returns to the box with its text selected so the user can retype at once.
                cboxOutlets.Focus()
                cboxOutlets.SelectAll()
            End If
        End If
    End Sub

    Private Sub btnDelOutlet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelOutlet.Click
        ' Same guard as the customer-type delete: nothing happens unless a data row is focused.
        If gvOutlets.FocusedRowHandle >= 0 Then
            Try
                ' The hidden ID column holds the SYSWEBUSERCUSTFILTER key of the outlet row.
                DelData("agWEBUSERCUSTFILTER", "SYSWEBUSERCUSTFILTER=" & (gvOutlets.GetRowCellValue(gvOutlets.FocusedRowHandle, "ID")).ToString)
                PopCustFilterOutlets(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the sales outlet.", "Error", False, False)
            End Try
        End If
    End Sub

    Private Sub btnAddSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSales.Click
        If Not Trim(cboxSales.Text) = "" Then
            Dim UserID As Long
            If cboxSales.Properties.Items.Contains(cboxSales.Text) Then
                ' Matches the text against forename and surname joined by one space, which is the
                ' same form as the Name column built in PopSalesPeople.
                UserID = GetID("USERID", "s3STAFF", "FORENAME+' '+SURNAME='" & CheckString(cboxSales.Text) & "'", myDad)
                Dim myUserID As String = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
                If Not UserID = 0 Then
                    ' Rejects a sales person already linked to this user.
                    If Not CheckExists("SYSWEBUSERSALESFILTER", "agWEBUSERSALESFILTER", "iUSERID=" & myUserID & " AND iSALESUSERID=" & UserID.ToString) Then
                        Dim sFieldList, sValueList As String
                        sFieldList = "SYSWEBUSERSALESFILTER,iUSERID,iSALESUSERID"
                        ' For example, seed 1501, user 12 and sales user 34 give "1501,12,34".
                        sValueList = GetNewSeed(myDad).ToString & "," & myUserID & "," & UserID.ToString
                        Try
                            SaveData("agWEBUSERSALESFILTER", sFieldList, sValueList)
                            cboxSales.Text = ""
                            PopSalesPeople(myUserID)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error adding the sales person to the list.", "Error", False, False)
                        End Try
                    Else
                        cMsgBoxOK("Ok", "Cannot add as the sales person is already tagged against the current user.", "Information", False, False)
                    End If
                End If
            Else
                cMsgBoxOK("Ok", "The sales person you are trying to add is not a valid one. Please check and re-enter", "Information", False, False)
                cboxSales.Focus()
                cboxSales.SelectAll()
            End If
        End If
    End Sub

    Private Sub PopSalesPeople(ByVal myUserID As String)
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Binding an empty table first clears the grid, so a failed query leaves it empty instead
        ' of showing the previous user's list.
        Dim myTempTable As DataTable = New DataTable("Clear")
        gcSales.DataSource = myTempTable
        Dim sSQLCmd As String = ""
        sSQLCmd = "SELECT agWEBUSERSALESFILTER.SYSWEBUSERSALESFILTER AS ID, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS Name "
        sSQLCmd &= "FROM agWEBUSERSALESFILTER INNER JOIN "
        sSQLCmd &= "s3STAFF ON agWEBUSERSALESFILTER.iSALESUSERID = s3STAFF.USERid "
        ' OleDb uses positional ? placeholders, so the single parameter added below fills iUSERID.
        sSQLCmd &= "WHERE iUSERID=?"
        sSQLCmd &= " ORDER BY Name"

        Try
            Dim myAdapter As OleDbDataAdapter = New OleDbDataAdapter(sSQLCmd, myDad.myOleConnection)
            myAdapter.SelectCommand.Parameters.AddWithValue("?", myUserID)
            Dim myTable As DataTable = New DataTable("SalesPeople")
            myAdapter.Fill(myTable)
            gcSales.DataSource = myTable
            ' ID stays in the table but is hidden, because btnDelSales_Click reads it to find the
            ' row to delete.
            gvSales.Columns("ID").Visible = False
            gvSales.Columns("Name").Width = 180

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the sales persons list.", "Error", False, False)
        End Try

        ' The cursor reset sits after the Try block, so it runs even when loading fails.
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub


    Private Sub btnDelSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelSales.Click
        If gvSales.FocusedRowHandle >= 0 Then
            Try
                ' ID is the SYSWEBUSERSALESFILTER alias from PopSalesPeople.
                DelData("agWEBUSERSALESFILTER", "SYSWEBUSERSALESFILTER=" & (gvSales.GetRowCellValue(gvSales.FocusedRowHandle, "ID")).ToString)
                PopSalesPeople(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the sales person.", "Error", False, False)
            End Try
        End If
    End Sub

    Private Sub gvWebUsers_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvWebUsers.CellValueChanging
        ' Once a cell in colUser starts changing, editing is turned off for that whole column from
        ' then on.
        If e.Column.Name = "colUser" Then
            e.Column.OptionsColumn.AllowEdit = False
        End If
    End Sub

    Private Sub btnCopyAccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyAccess.Click
        Dim bNoAccess As Boolean = False
        Dim bAtLeastOneCopy As Boolean = False
        Dim bSkip As Boolean = False
        ' bSkip becomes True when the focused user has rows in at least one of the three filter
        ' tables. Only a user with no rows in any of them is refused as a source.
        If CondRecordCountByField(myDad, "SYSWEBUSERCUSTFILTER", "agWEBUSERCUSTFILTER", "iUSERID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString) <> 0 Then bSkip = True
        If CondRecordCountByField(myDad, "SYSWEBUSERORDFILTER", "agWEBUSERORDFILTER", "iUSERID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString) <> 0 Then bSkip = True
        If CondRecordCountByField(myDad, "SYSWEBUSERSALESFILTER", "agWEBUSERSALESFILTER", "iUSERID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString) <> 0 Then bSkip = True
        If Not bSkip Then
            bNoAccess = True
            cMsgBoxOK("Ok", "The current user has no access setup at present and therefore cannot be copied from.", "Information", False, False)
        End If
        If Not bNoAccess Then
            ' The copy goes ahead only when cMsgBox returns 1, which this handler takes as
            ' confirmation.
            If cMsgBox("Yes", "No", "Replace the ticked users Bellerophon LIVE access with the current user?", "Please Confirm", False, False) = 1 Then
                Dim I As Integer = 0
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                For I = 0 To gvWebUsers.RowCount - 1
                    If gvWebUsers.GetRowCellValue(I, "Tick") = True Then
                        ' The source user is skipped even when ticked, because ReplaceAccess
                        ' deletes the target's rows before reading the source's rows. Copying onto
                        ' itself would wipe its own access.
                        If (gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID") <> gvWebUsers.GetRowCellValue(I, "ID")) Then
                            bAtLeastOneCopy = True
                            Try
                                ' A failure is reported for that user only and the loop moves on
                                ' to the rest.
                                ReplaceAccess(gvWebUsers.GetRowCellValue(I, "ID").ToString)
                            Catch ex As Exception
                                cMsgBoxOK("Ok", "Error copying the information to the user '" + gvWebUsers.GetRowCellValue(I, "User") + "'", "Error", False, False)
                            End Try
                        End If
                        ' Every ticked row is unticked, including the skipped source and any that
                        ' failed.
                        gvWebUsers.SetRowCellValue(I, "Tick", False)
                    End If
                Next
                Windows.Forms.Cursor.Current = Cursors.Default
                ' The flag is set for each ticked user other than the source, even if their copy
                ' failed. If only the source was ticked, the message says no users are ticked.
                If bAtLeastOneCopy Then
                    cMsgBoxOK("Ok", "The access was copied to the ticked users.", "Done", False, False)
                Else
                    cMsgBoxOK("Ok", "There are no users ticked.", "Information", False, False)
                End If
            End If
        End If
    End Sub

    Private Sub ReplaceAccess(ByVal sCopyUserID As String)
        ' The target's existing rows in all three tables are removed before copying, so the result
        ' replaces rather than merges.
        DelData("agWEBUSERCUSTFILTER", "iUSERID=" & sCopyUserID)
        DelData("agWEBUSERORDFILTER", "iUSERID=" & sCopyUserID)
        DelData("agWEBUSERSALESFILTER", "iUSERID=" & sCopyUserID)

        Dim Sql As String = ""
        ' One command object is reused for every insert, and its parameters are cleared before
        ' each row.
        Dim Comm As OleDbCommand = New OleDbCommand
        Comm.Connection = myDad.myOleConnection

        Dim myADODB As ADODB.Recordset = New ADODB.Recordset
        'Customer Filter
        Dim sCurrentID As String = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
        Sql = "SELECT * FROM agWEBUSERCUSTFILTER WHERE iUSERID=" & sCurrentID
        ' A keyset cursor is used so RecordCount returns the real row count. With a forward-only
        ' cursor ADO would return -1.
        myADODB.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myADODB.RecordCount > 0 Then
            myADODB.MoveFirst()
            Do While Not myADODB.EOF
                ' INSERT ... SELECT has no column list, so the table's columns must be in this
                ' order: key, user ID, then the copied columns. The source row's own values fill
                ' everything except the new key and the target user.
                Sql = "INSERT INTO agWEBUSERCUSTFILTER SELECT "
                Sql &= "?,"
                Sql &= "?,"
                Sql &= "iCUSTID,"
                Sql &= "iCUSTTYPEID,"
                Sql &= "iOUTLETID"
                Sql &= " FROM agWEBUSERCUSTFILTER WHERE SYSWEBUSERCUSTFILTER=?"
                Comm.CommandText = Sql
                Comm.Parameters.Clear()
                ' Each copied row gets its own new seed, so keys do not clash with the source row.
                Comm.Parameters.AddWithValue("?", GetNewSeed(myDad))
                Comm.Parameters.AddWithValue("?", sCopyUserID)
                Comm.Parameters.AddWithValue("?", myADODB.Fields("SYSWEBUSERCUSTFILTER").Value.ToString)
                ' ExecuteScalar only runs the insert, and its return value is ignored.
                Comm.ExecuteScalar()
                myADODB.MoveNext()
            Loop
        End If
        myADODB.Close()

        'Order Filter
        Sql = "SELECT * FROM agWEBUSERORDFILTER WHERE iUSERID=" & sCurrentID
        myADODB.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myADODB.RecordCount > 0 Then
            myADODB.MoveFirst()
            Do While Not myADODB.EOF
                ' Order filter rows carry iVIEWUSERID, iCUSTTYPEID and iOUTLETID across unchanged.
                Sql = "INSERT INTO agWEBUSERORDFILTER SELECT "
                Sql &= "?,"
                Sql &= "?,"
                Sql &= "iVIEWUSERID,"
                Sql &= "iCUSTTYPEID,"
                Sql &= "iOUTLETID"
                Sql &= " FROM agWEBUSERORDFILTER WHERE SYSWEBUSERORDFILTER=?"
                Comm.CommandText = Sql
                Comm.Parameters.Clear()
                Comm.Parameters.AddWithValue("?", GetNewSeed(myDad))
                Comm.Parameters.AddWithValue("?", sCopyUserID)
                Comm.Parameters.AddWithValue("?", myADODB.Fields("SYSWEBUSERORDFILTER").Value.ToString)
                Comm.ExecuteScalar()
                myADODB.MoveNext()
            Loop
        End If
        myADODB.Close()

        'Sales People Filter
        Sql = "SELECT * FROM agWEBUSERSALESFILTER WHERE iUSERID=" & sCurrentID
        myADODB.Open(Sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myADODB.RecordCount > 0 Then
            myADODB.MoveFirst()
            Do While Not myADODB.EOF
                ' Sales filter rows copy only iSALESUSERID besides the new key and target user.
                Sql = "INSERT INTO agWEBUSERSALESFILTER SELECT "
                Sql &= "?,"
                Sql &= "?,"
                Sql &= "iSALESUSERID"
                Sql &= " FROM agWEBUSERSALESFILTER WHERE SYSWEBUSERSALESFILTER=?"
                Comm.CommandText = Sql
                Comm.Parameters.Clear()
                Comm.Parameters.AddWithValue("?", GetNewSeed(myDad))
                Comm.Parameters.AddWithValue("?", sCopyUserID)
                Comm.Parameters.AddWithValue("?", myADODB.Fields("SYSWEBUSERSALESFILTER").Value.ToString)
                Comm.ExecuteScalar()
                myADODB.MoveNext()
            Loop
        End If
        myADODB.Close()

        ' The read-only flag is taken from the form's checkbox, not from the database. It is
        ' written as the quoted text of Boolean.ToString, either 'True' or 'False'.
        UpdateData("agWEBUSERSETTINGS", "bREADONLY", "'" & chkReadOnly.Checked.ToString & "'", "iUSERID=" & sCopyUserID)

    End Sub

    Private Sub chkViewPrice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkViewPrice.CheckedChanged
        Try
            ' The setting is saved as soon as the checkbox changes, including changes made in
            ' code, since CheckedChanged fires on any change to Checked.
            UpdateData("agWEBUSERSETTINGS", "bVIEWPRICE", "'" & (chkViewPrice.Checked).ToString & "'", "iUSERID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error updating the setting.", "Error", False, False)
        End Try
    End Sub

    Private Sub LabelControl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelControl8.Click

    End Sub
End Class
