' Maintains the per-user filters for web ordering, keyed to the user focused in gvUser. Order
' filter rows in agWEBUSERORDFILTER tag another user, a customer type or a sales outlet against
' that user. Customer filter rows in agWEBUSERCUSTFILTER tag a customer or a customer type. Each
' add handler checks the picked value, resolves it to a SYSID, refuses duplicates through
' CheckExists, inserts a row with a GetNewSeed key and 0 in the unused columns, then reloads the
' matching grid through its Pop method. Delete handlers remove the focused grid row by its hidden
' ID and reload the same grid.
Imports System.Data.OleDb
Partial Public Class frmWebOrdSetup
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Adds the user chosen in cboxOrdUsers to the focused user's order filter as a row that
    ''' carries only iVIEWUSERID.
    ''' </summary>
    Private Sub btnAddOrdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOrdUser.Click
        If Trim(cboxOrdUsers.Text) <> "" Then
            ' Only text that exactly matches an entry already in the dropdown list is accepted;
            ' anything else falls to the Else branch, which refocuses the box and selects the text
            ' for retyping.
            If cboxOrdUsers.Properties.Items.Contains(cboxOrdUsers.Text) Then
                Dim sUserId, sFilterId As Long
                Dim s_User As String
                Dim sOrdFields, sOrdValues As String
                ' Resolves the typed user name to its s3USER SYSID; the text goes through
                ' CheckString before being put in quotes. If the result is 0 the handler ends with
                ' no message.
                sFilterId = GetID("SYSID", "s3USER", "USERNAME='" & s3GBCode.CheckString(cboxOrdUsers.Text) & "'", myDad)
                ' The owner of every filter row is the USERID of the focused gvUser row, read as a
                ' string and placed unquoted into the SQL and the value list.
                s_User = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
                If sFilterId <> 0 Then
                    ' Duplicate guard: a row with the same owner and the same viewed user blocks
                    ' the insert and shows the information message instead.
                    If CheckExists("SYSWEBUSERORDFILTER", "agWEBUSERORDFILTER", "iUSERID=" & s_User & " AND iVIEWUSERID=" & sFilterId.ToString) = False Then
                        sOrdFields = "SYSWEBUSERORDFILTER,iUSERID,iVIEWUSERID,iCUSTTYPEID,iOUTLETID"
                        ' The new primary key is fetched only after the duplicate check passes, so
                        ' a refused add uses no seed.
                        sUserId = GetNewSeed(myDad)
                        ' Values follow the field list order, with customer type and outlet set to
                        ' 0; for example seed 5012, owner 7 and viewed user 23 give
                        ' "5012,7,23,0,0".
                        sOrdValues = sUserId.ToString & "," & s_User & ","
                        sOrdValues &= sFilterId.ToString & ",0,0"
                        Try
                            SaveData("agWEBUSERORDFILTER", sOrdFields, sOrdValues)
                            ' The combo is cleared and the grid reloaded only when SaveData does
                            ' not throw; on failure the typed text stays for another try.
                            cboxOrdUsers.Text = ""
                            PopOrdFilterUsers(s_User)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error adding the user to the order filter.", "Error", False, False)
                        End Try
                    Else
                        cMsgBoxOK("Ok", "Cannot add as the user is already tagged against the current user.", "Information", False, False)
                    End If
                End If
            Else
                cMsgBoxOK("Ok", "The user you are trying to add is not a valid one. Please check and re-enter", "Information", False, False)
                cboxOrdUsers.Focus()
                cboxOrdUsers.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when a SELECT TOP 1 of myIDField from myTable under myWhere yields a value that
    ''' FixNullInt does not turn into 0. Callers pass the table's seed key as myIDField, so any
    ''' matching row counts.
    ''' </summary>
    Private Function CheckExists(ByVal myIDField As String, ByVal myTable As String, ByVal myWhere As String) As Boolean
        CheckExists = False
        Dim sSQL As String = ""
        Dim sComm As New OleDbCommand
        ' Uses the form's shared connection as it is; ExecuteScalar needs it already open, and
        ' errors are not caught here, so they reach the calling handler.
        sComm.Connection = myDad.myOleConnection
        sSQL = "SELECT TOP 1 " & myIDField & " FROM " & myTable & " WHERE " & myWhere
        sComm.CommandText = sSQL
        If FixNullInt(sComm.ExecuteScalar) <> 0 Then
            CheckExists = True
        End If
    End Function

    ''' <summary>
    ''' Reloads gcOrdUsers with the viewed users tagged against myUserID. The inner join on
    ''' iVIEWUSERID keeps only rows whose viewed user exists in s3USER, which separates these rows
    ''' from the customer type and outlet rows in the same table.
    ''' </summary>
    Private Sub PopOrdFilterUsers(ByVal myUserID As String)
        Cursor.Current = Cursors.WaitCursor
        'select the data
        Dim gcClear As New DataTable("Clear")
        ' An empty table is bound first, so the grid shows nothing rather than stale rows if the
        ' query below fails.
        gcOrdUsers.DataSource = gcClear
        Dim sSQL As String = ""
        sSQL = "SELECT agWEBUSERORDFILTER.SYSWEBUSERORDFILTER AS ID, s3USER.USERNAME AS [User] "
        sSQL &= "FROM agWEBUSERORDFILTER INNER JOIN "
        sSQL &= "s3USER ON agWEBUSERORDFILTER.iVIEWUSERID = s3USER.SYSID "
        sSQL &= "WHERE iUSERID=" & myUserID
        sSQL &= " ORDER BY USERNAME"
        Try
            Dim sAdapt As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
            Dim sFill As New DataTable("OrdFiltUsers")
            sAdapt.Fill(sFill)
            gcOrdUsers.DataSource = sFill
            ' The aliases in the SELECT give the column names used here; ID is hidden but stays
            ' bound because the delete handler reads it.
            gvOrdUsers.Columns.Item("ID").Visible = False
            gvOrdUsers.Columns.Item("User").Width = 180
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the order filter users list.", "Error", False, False)
        End Try
        ' The cursor is reset after both a successful load and a caught error, since the catch
        ' does not leave the method.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same pattern as PopOrdFilterUsers, but the join on iCUSTTYPEID picks the order filter rows
    ''' that carry a customer type, sorted by type description.
    ''' </summary>
    Private Sub PopOrdFilterCustomerTypes(ByVal myUserID As String)
        Cursor.Current = Cursors.WaitCursor
        'select the data
        Dim gcClear As New DataTable("Clear")
        gcOrdCustTypes.DataSource = gcClear
        Dim sSQL As String = ""
        sSQL = "SELECT agWEBUSERORDFILTER.SYSWEBUSERORDFILTER AS ID, s3CUSTOMERTYPES.DESCRIPTION AS [Customer Type] "
        sSQL &= "FROM agWEBUSERORDFILTER INNER JOIN "
        sSQL &= "s3CUSTOMERTYPES ON agWEBUSERORDFILTER.iCUSTTYPEID = s3CUSTOMERTYPES.SYSID "
        sSQL &= "WHERE iUSERID=" & myUserID
        sSQL &= " ORDER BY DESCRIPTION"
        Try
            Dim sAdapt As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
            Dim sFill As New DataTable("OrdCustTypes")
            sAdapt.Fill(sFill)
            gcOrdCustTypes.DataSource = sFill
            gvOrdCustTypes.Columns.Item("ID").Visible = False
            gvOrdCustTypes.Columns.Item("Customer Type").Width = 180
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the order filter customer types list.", "Error", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same pattern against agWEBUSERCUSTFILTER: loads the customer types tagged in the customer
    ''' filter of myUserID into gcCustTypes.
    ''' </summary>
    Private Sub PopCustFilterCustomerTypes(ByVal myUserID As String)
        Cursor.Current = Cursors.WaitCursor
        'select the data
        Dim gcClear As New DataTable("Clear")
        gcCustTypes.DataSource = gcClear
        Dim sSQL As String = ""
        sSQL = "SELECT agWEBUSERCUSTFILTER.SYSWEBUSERCUSTFILTER AS ID, s3CUSTOMERTYPES.DESCRIPTION AS [Customer Type] "
        sSQL &= "FROM agWEBUSERCUSTFILTER INNER JOIN "
        sSQL &= "s3CUSTOMERTYPES ON agWEBUSERCUSTFILTER.iCUSTTYPEID = s3CUSTOMERTYPES.SYSID "
        sSQL &= "WHERE iUSERID=" & myUserID
        sSQL &= " ORDER BY DESCRIPTION"
        Try
            Dim sAdapt As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
            Dim sFill As New DataTable("CustTypes")
            sAdapt.Fill(sFill)
            gcCustTypes.DataSource = sFill
            gvCustTypes.Columns.Item("ID").Visible = False
            gvCustTypes.Columns.Item("Customer Type").Width = 180
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the customer filter customer types list.", "Error", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Saves the checkbox state at once as the quoted text of the Boolean ("True" or "False") in
    ''' bREADONLY for the focused user. The handler runs on every CheckedChanged, whether the user
    ''' or the code changed the box.
    ''' </summary>
    Private Sub chkReadOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReadOnly.CheckedChanged
        Try
            UpdateData("agWEBUSERSETTINGS", "bREADONLY", "'" & chkReadOnly.Checked.ToString & "'", "iUSERID=" & gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error updating the setting.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnDelOrdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelOrdUser.Click

        ' Negative DevExpress row handles mean no data row is focused (for example an empty grid
        ' or a group row), so nothing is deleted.
        If gvOrdUsers.FocusedRowHandle >= 0 Then
            Try
                ' Deletes by the hidden ID column, which holds SYSWEBUSERORDFILTER, then reloads
                ' only the users grid.
                DelData("agWEBUSERORDFILTER", "SYSWEBUSERORDFILTER=" & gvOrdUsers.GetRowCellValue(gvOrdUsers.FocusedRowHandle, "ID").ToString)
                PopOrdFilterUsers(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the user.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds a customer type to the order filter in the same way as btnAddOrdUser_Click; the row
    ''' carries only iCUSTTYPEID.
    ''' </summary>
    Private Sub btnAddOrdCustType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOrdCustType.Click
        If Trim(cboxOrdCustTypes.Text) <> "" Then
            If cboxOrdCustTypes.Properties.Items.Contains(cboxOrdCustTypes.Text) Then
                Dim sCustId, sCustType As Long
                Dim s_User As String
                Dim sOrdFields, sOrdValues As String
                ' Customer types are matched by DESCRIPTION; an unknown description gives 0 and
                ' the handler ends with no message.
                sCustType = GetID("SYSID", "s3CUSTOMERTYPES", "DESCRIPTION='" & s3GBCode.CheckString(cboxOrdCustTypes.Text) & "'", myDad)
                s_User = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
                If sCustType <> 0 Then
                    ' The duplicate check compares the owner and the customer type only, so the
                    ' same type can sit in both the order filter and the customer filter.
                    If CheckExists("SYSWEBUSERORDFILTER", "agWEBUSERORDFILTER", "iUSERID=" & s_User & " AND iCUSTTYPEID=" & sCustType.ToString) = False Then
                        sOrdFields = "SYSWEBUSERORDFILTER,iUSERID,iVIEWUSERID,iCUSTTYPEID,iOUTLETID"
                        sCustId = GetNewSeed(myDad)
                        sOrdValues = sCustId.ToString & "," & s_User & ","
                        ' For owner 7 and type 4 with seed 5013 the values read "5013,7,0,4,0",
                        ' which fills iCUSTTYPEID and leaves iVIEWUSERID and iOUTLETID at 0.
                        sOrdValues &= "0," & sCustType.ToString & ",0"
                        Try
                            SaveData("agWEBUSERORDFILTER", sOrdFields, sOrdValues)
                            cboxOrdCustTypes.Text = ""
                            PopOrdFilterCustomerTypes(s_User)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error adding the customer type to the order filter.", "Error", False, False)
                        End Try
                    Else
                        cMsgBoxOK("Ok", "Cannot add as the customer type is already tagged against the current user.", "Information", False, False)
                    End If
                End If

            Else
                cMsgBoxOK("Ok", "The customer type you are trying to add is not a valid one. Please check and re-enter", "Information", False, False)
                cboxOrdCustTypes.Focus()
                cboxOrdCustTypes.SelectAll()

            End If
        End If
    End Sub


    ''' <summary>
    ''' Removes the focused customer type row from the order filter, then reloads that grid for the
    ''' focused user.
    ''' </summary>
    Private Sub btnDelOrdCustType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelOrdCustType.Click
        If gvOrdCustTypes.FocusedRowHandle >= 0 Then
            Try
                DelData("agWEBUSERORDFILTER", "SYSWEBUSERORDFILTER=" & gvOrdCustTypes.GetRowCellValue(gvOrdCustTypes.FocusedRowHandle, "ID").ToString)
                PopOrdFilterCustomerTypes(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the customer type.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds a sales outlet to the order filter; outlets are looked up by NAME, and the row carries
    ''' only iOUTLETID.
    ''' </summary>
    Private Sub btnAddOrdOutlet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOrdOutlet.Click
        If Trim(cboxOrdSalesOutlets.Text) <> "" Then
            If cboxOrdSalesOutlets.Properties.Items.Contains(cboxOrdSalesOutlets.Text) Then
                Dim sCustId, sOutletId As Long
                Dim s_User As String
                Dim sOrdFields, sOrdValues As String
                sOutletId = GetID("SYSID", "s3SALESOUTLETS", "NAME='" & s3GBCode.CheckString(cboxOrdSalesOutlets.Text) & "'", myDad)
                s_User = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
                If sOutletId <> 0 Then
                    If CheckExists("SYSWEBUSERORDFILTER", "agWEBUSERORDFILTER", "iUSERID=" & s_User & " AND iOUTLETID=" & sOutletId.ToString) = False Then
                        sOrdFields = "SYSWEBUSERORDFILTER,iUSERID,iVIEWUSERID,iCUSTTYPEID,iOUTLETID"
                        sCustId = GetNewSeed(myDad)
                        sOrdValues = sCustId.ToString & "," & s_User & ","
                        ' The outlet id goes last to match iOUTLETID in the field list, for
                        ' example "5014,7,0,0,12".
                        sOrdValues &= "0,0," & sOutletId.ToString
                        Try
                            SaveData("agWEBUSERORDFILTER", sOrdFields, sOrdValues)
                            cboxOrdSalesOutlets.Text = ""
                            PopOrdFilterOutlets(s_User)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error adding the sales outlet to the order filter.", "Error", False, False)
                        End Try
                    Else
                        cMsgBoxOK("Ok", "Cannot add as the sales outlet is already tagged against the current user.", "Information", False, False)
                    End If
                End If
            Else
                cMsgBoxOK("Ok", "The sales outlet you are trying to add is not a valid one. Please check and re-enter", "Information", False, False)
                cboxOrdSalesOutlets.Focus()
                cboxOrdSalesOutlets.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads gcOrdOutlets from the order filter rows whose iOUTLETID joins to s3SALESOUTLETS,
    ''' sorted by outlet name and labelled Outlet.
    ''' </summary>
    Private Sub PopOrdFilterOutlets(ByVal myUserID As String)
        Cursor.Current = Cursors.WaitCursor
        'select the data
        Dim gcClear As New DataTable("Clear")
        gcOrdOutlets.DataSource = gcClear
        Dim sSQL As String = ""
        sSQL = "SELECT agWEBUSERORDFILTER.SYSWEBUSERORDFILTER AS ID, s3SALESOUTLETS.NAME AS Outlet "
        sSQL &= "FROM agWEBUSERORDFILTER INNER JOIN "
        sSQL &= "s3SALESOUTLETS ON agWEBUSERORDFILTER.iOUTLETID = s3SALESOUTLETS.SYSID "
        sSQL &= "WHERE iUSERID=" & myUserID
        sSQL &= " ORDER BY NAME"
        Try
            Dim sAdapt As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
            Dim sFill As New DataTable("OrdFiltOutlets")
            sAdapt.Fill(sFill)
            gcOrdOutlets.DataSource = sFill
            gvOrdOutlets.Columns.Item("ID").Visible = False
            gvOrdOutlets.Columns.Item("Outlet").Width = 180
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the order filter sales outlets list.", "Error", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same query shape on agWEBUSERCUSTFILTER, filling gcOutlets with the outlets tagged in the
    ''' customer filter of myUserID.
    ''' </summary>
    Private Sub PopCustFilterOutlets(ByVal myUserID As String)
        Cursor.Current = Cursors.WaitCursor
        'select the data
        Dim gcClear As New DataTable("Clear")
        gcOutlets.DataSource = gcClear
        Dim sSQL As String = ""
        sSQL = "SELECT agWEBUSERCUSTFILTER.SYSWEBUSERCUSTFILTER AS ID, s3SALESOUTLETS.NAME AS Outlet "
        sSQL &= "FROM agWEBUSERCUSTFILTER INNER JOIN "
        sSQL &= "s3SALESOUTLETS ON agWEBUSERCUSTFILTER.iOUTLETID = s3SALESOUTLETS.SYSID "
        sSQL &= "WHERE iUSERID=" & myUserID
        sSQL &= " ORDER BY NAME"
        Try
            Dim sAdapt As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
            Dim sFill As New DataTable("CustFiltOutlets")
            sAdapt.Fill(sFill)
            gcOutlets.DataSource = sFill
            gvOutlets.Columns.Item("ID").Visible = False
            gvOutlets.Columns.Item("Outlet").Width = 180
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the customer filter sales outlets list.", "Error", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes the focused outlet row from the order filter by its hidden ID and refreshes the
    ''' outlet grid.
    ''' </summary>
    Private Sub btnDelOrdOutlet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelOrdOutlet.Click
        If gvOrdOutlets.FocusedRowHandle >= 0 Then
            Try
                DelData("agWEBUSERORDFILTER", "SYSWEBUSERORDFILTER=" & gvOrdOutlets.GetRowCellValue(gvOrdOutlets.FocusedRowHandle, "ID").ToString)
                PopOrdFilterOutlets(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the sales outlet.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The edit button runs the customer search, but only when the box holds some non-blank text.
    ''' </summary>
    Private Sub txtCustName_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustName.ButtonClick
        If Trim(txtCustName.Text) <> "" Then
            SearchCustNames()
        End If
    End Sub

    ''' <summary>
    ''' Any edit clears the stored customer id to "0", so a customer picked earlier no longer counts
    ''' once the text changes and the add button has to search again.
    ''' </summary>
    Private Sub txtCustName_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustName.EditValueChanged
        lblTemp.Text = "0"
    End Sub

    ''' <summary>
    ''' Pressing Enter starts the same search as the button.
    ''' </summary>
    Private Sub txtCustName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(txtCustName.Text) <> "" Then
                SearchCustNames()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches s3CUSTOMER for the typed text as a substring of name, customer number or account
    ''' number; typing "12" lists every customer with "12" anywhere in any of the three.
    ''' </summary>
    Private Sub SearchCustNames()
        Dim sCustCriteria As String = ""
        sCustCriteria = "SELECT SYSID, NAME AS Name, CUSTOMERNO AS [Cust No], ACCOUNTNO AS [Acc No] FROM s3CUSTOMER "
        sCustCriteria &= "WHERE NAME LIKE '%" & s3GBCode.CheckString(txtCustName.Text) & "%' OR "
        sCustCriteria &= "CUSTOMERNO LIKE '%" & s3GBCode.CheckString(txtCustName.Text) & "%' OR "
        sCustCriteria &= "ACCOUNTNO LIKE '%" & s3GBCode.CheckString(txtCustName.Text) & "%' "
        sCustCriteria &= "ORDER BY NAME"
        ' The lookup grid shows the results against txtCustName using the Name and SYSID columns;
        ' its result, as text, becomes the selected customer id in lblTemp, where "0" means none.
        lblTemp.Text = CStr(ShowLookupGrid(myDad, sCustCriteria, txtCustName, "Name", "SYSID", True))
    End Sub

    ''' <summary>
    ''' Adds the customer held in lblTemp to the focused user's customer filter.
    ''' </summary>
    Private Sub btnAddCustName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustName.Click
        ' When no customer has been picked yet, the search runs first, so a single click on Add
        ' can both pick and add.
        If lblTemp.Text = "0" Then
            If Trim(txtCustName.Text) <> "" Then
                SearchCustNames()
            End If
        End If
        ' The add goes ahead only if the search left both some text and a non-zero id; a cancelled
        ' lookup leaves the form unchanged.
        If Trim(txtCustName.Text) <> "" And lblTemp.Text <> "0" Then
            Dim sCustId As Long
            Dim s_User As String
            Dim sOrdFields, sOrdValues As String
            s_User = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
            If lblTemp.Text <> "0" Then
                ' The lblTemp text goes into the SQL unquoted as iCUSTID, so it must hold a
                ' numeric SYSID.
                If CheckExists("SYSWEBUSERCUSTFILTER", "agWEBUSERCUSTFILTER", "iUSERID=" & s_User & " AND iCUSTID=" & lblTemp.Text) = False Then
                    sOrdFields = "SYSWEBUSERCUSTFILTER,iUSERID,iCUSTID,iCUSTTYPEID,iOUTLETID"
                    sCustId = GetNewSeed(myDad)
                    sOrdValues = sCustId.ToString & "," & s_User & ","
                    ' Customer filter field order is key, owner, customer, type, outlet, so a
                    ' customer row reads, for example, "5015,7,881,0,0".
                    sOrdValues &= lblTemp.Text & ",0,0"
                    Try
                        SaveData("agWEBUSERCUSTFILTER", sOrdFields, sOrdValues)
                        ' Clearing the text fires EditValueChanged, which already sets lblTemp to
                        ' "0"; the next line sets it again directly.
                        txtCustName.Text = ""
                        lblTemp.Text = "0"
                        PopCustFilterCustomers(s_User)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error adding the customer to the customer filter.", "Error", False, False)
                    End Try
                Else
                    cMsgBoxOK("Ok", "Cannot add as the customer is already tagged against the current user.", "Information", False, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the focused customer row from the customer filter by its hidden SYSWEBUSERCUSTFILTER
    ''' ID and reloads the customer grid.
    ''' </summary>
    Private Sub btnDelCustName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelCustName.Click
        If gvCustNames.FocusedRowHandle >= 0 Then
            Try
                DelData("agWEBUSERCUSTFILTER", "SYSWEBUSERCUSTFILTER=" & gvCustNames.GetRowCellValue(gvCustNames.FocusedRowHandle, "ID").ToString)
                PopCustFilterCustomers(gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString)
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error removing the customer.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the customers tagged against myUserID with their name, customer number and account
    ''' number. The columns keep their field names, and no column width is set here.
    ''' </summary>
    Private Sub PopCustFilterCustomers(ByVal myUserID As String)
        Cursor.Current = Cursors.WaitCursor
        'select the data
        Dim gcClear As New DataTable("Clear")
        gcCustNames.DataSource = gcClear
        Dim sSQL As String = ""
        sSQL = "SELECT agWEBUSERCUSTFILTER.SYSWEBUSERCUSTFILTER AS ID, s3CUSTOMER.NAME, s3CUSTOMER.CUSTOMERNO, s3CUSTOMER.ACCOUNTNO "
        sSQL &= "FROM agWEBUSERCUSTFILTER INNER JOIN "
        sSQL &= "s3CUSTOMER ON agWEBUSERCUSTFILTER.iCUSTID = s3CUSTOMER.SYSID "
        sSQL &= "WHERE iUSERID=" & myUserID
        sSQL &= " ORDER BY NAME"
        Try
            Dim sAdapt As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
            Dim sFill As New DataTable("Customers")
            sAdapt.Fill(sFill)
            gcCustNames.DataSource = sFill
            gvCustNames.Columns.Item("ID").Visible = False
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the customer filter customer list.", "Error", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds a customer type to the customer filter, mirroring btnAddOrdCustType_Click but writing
    ''' to agWEBUSERCUSTFILTER.
    ''' </summary>
    Private Sub btnAddCustType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustType.Click
        If Trim(cboxCustTypes.Text) <> "" Then
            If cboxCustTypes.Properties.Items.Contains(cboxCustTypes.Text) Then
                Dim sCustId, sCustType As Long
                Dim s_User As String
                Dim sOrdFields, sOrdValues As String
                sCustType = GetID("SYSID", "s3CUSTOMERTYPES", "DESCRIPTION='" & s3GBCode.CheckString(cboxCustTypes.Text) & "'", myDad)
                s_User = gvUser.GetRowCellValue(gvUser.FocusedRowHandle, "USERID").ToString
                If sCustType <> 0 Then
                    ' Duplicates are checked only within the customer filter table for this owner
                    ' and type.
                    If CheckExists("SYSWEBUSERCUSTFILTER", "agWEBUSERCUSTFILTER", "iUSERID=" & s_User & " AND iCUSTTYPEID=" & sCustType.ToString) = False Then
                        sOrdFields = "SYSWEBUSERCUSTFILTER,iUSERID,iCUSTID,iCUSTTYPEID,iOUTLETID"
                        sCustId = GetNewSeed(myDad)
                        sOrdValues = sCustId.ToString & "," & s_User & ","
                        ' For type 4 the values read "seed,owner,0,4,0", which leaves iCUSTID and
                        ' iOUTLETID at 0.
                        sOrdValues &= "0," & sCustType.ToString & ",0"
                        Try
                            SaveData("agWEBUSERCUSTFILTER", sOrdFields, sOrdValues)
                            cboxCustTypes.Text = ""
                            PopCustFilterCustomerTypes(s_User)
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "Error adding the customer type to the customer filter.", "Error", False, False)
                        End Try
                    Else
                        cMsgBoxOK("Ok", "Cannot add as the customer type is already tagged against the current user.", "Information", False, False)
                    End If
                End If

            Else
                cMsgBoxOK("Ok", "The customer type you are trying to add is not a valid one. Please check and re-enter", "Information", False, False)
                cboxCustTypes.Focus()
                cboxCustTypes.SelectAll()

            End If
        End If
    End Sub

End Class
