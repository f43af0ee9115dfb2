''' <summary>
''' Maintains two code lists, cost centres in s3COSTCENTRES and account codes in s3COSTCENTRECODES,
''' and links them to the people in s3PURCHASINGPOWER through the link tables s3COSTCENTREUSERS and
''' s3COSTCENTRECODEUSERS. FormStart fills the staff grid and both code grids. Focusing a staff row
''' loads that user's linked codes into two further grids, and the assign and remove buttons insert
''' or delete link rows and then reload those grids. Codes can be added, edited, toggled between
''' enabled and disabled, made the single default through a right-click menu, and exported to or
''' imported from CSV files with Code, Desc and Enabled columns, with the hidden dgvImp grid
''' buffering imported rows. Every query and command runs on myDad.myOleConnection, so myDad must be
''' assigned before FormStart or any handler runs.
''' </summary>
Public Class frmPOCostCentres
    ''' <summary>
    ''' Owner whose bPOCostCentre flag is set back to False when this form is disposed.
    ''' </summary>
    Public mymum As myPurchasingMenu
    ''' <summary>
    ''' Supplies myOleConnection for every adapter and command in this form, and UserDept for the
    ''' staff department filter.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Set by the two right-click handlers to "gcCCodes" or "gcACodes" just before the popup opens.
    ''' BarButtonItem1 reads it to choose the table whose default changes, and any other value,
    ''' including the initial empty string, selects the account codes.
    ''' </summary>
    Private sGridName As String = ""
    ''' <summary>
    ''' Export clears this at the start of each run and stores a message in it when the chosen file
    ''' name is blank.
    ''' </summary>
    Private sMsg As String = ""

    ''' <summary>
    ''' Entry point the caller runs once after setting myDad. It prepares the import buffer, then
    ''' fills the staff grid and both code grids, and each grid uses the current state of its own
    ''' filter check box.
    ''' </summary>
    Public Sub FormStart()
        'use the datagrid as a buffer for the import
        dgvImp.AllowUserToAddRows = False
        'Populate Grids
        PopStaff(chkboxMyDept.Checked)

        ' The cost centre grid and the account code grid use separate check boxes, chkboxHide1 and
        ' chkboxHide2, so each list can hide its disabled codes on its own.
        GetCostCentres(chkboxHide1.Checked)
        GetAccCodes(chkboxHide2.Checked)
    End Sub
    ''' <summary>
    ''' Reloads the cost centre grid from s3COSTCENTRES. The hidden ENABLED and DEF columns come
    ''' from ISNULL, so a missing bENABLED counts as enabled and a missing bDEFAULT counts as not
    ''' default. The RowStyle, right-click and enable/disable handlers all read those two columns by
    ''' name.
    ''' </summary>
    Private Sub GetCostCentres(ByVal bFilterHidden As Boolean)
        'clear grid
        Dim dt As New DataTable("Clear")
        ' Binding an empty table first empties the grid, so if the fill below throws, the grid
        ' shows nothing rather than the list from before the reload.
        gcCCodes.DataSource = dt

        ' Populates the cost centres Grid
        Dim mySQL As String = ""
        Dim myOleAdp As OleDb.OleDbDataAdapter
        Dim myWhereClause As String = ""

        Dim ds As System.Data.DataTable

        ' Example: with the filter on, a row whose bENABLED is 'False' is dropped, while rows with
        ' 'True' or a null flag are kept, which matches how ENABLED is computed in the SELECT.
        If bFilterHidden = True Then myWhereClause = "WHERE ISNULL(bENABLED,'True')='True'"
        'Added bDEFAULT to the sql below
        mySQL = "SELECT SYSID AS ID,CODE AS Code,DESCRIPTION AS Description, ISNULL(bENABLED,'True') AS ENABLED,ISNULL(bDEFAULT,'False') AS DEF FROM s3COSTCENTRES " & myWhereClause & " ORDER BY CODE ASC"

        myOleAdp = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        ds = New DataTable("CCodes")

        myOleAdp.Fill(ds)
        gcCCodes.DataSource = ds
        ' These names are the aliases from the SELECT above, so renaming an alias breaks these
        ' column lookups and every handler that reads Code, Description, ID, ENABLED or DEF.
        gvCCodes.Columns("Description").Width = 200
        gvCCodes.Columns("ID").Visible = False
        gvCCodes.Columns("ENABLED").Visible = False
        gvCCodes.Columns("DEF").Visible = False
    End Sub
    ''' <summary>
    ''' Same as GetCostCentres but for s3COSTCENTRECODES. sACCNO and sACCDESC are aliased to Code
    ''' and Description so both code grids expose the same column names to the shared handler
    ''' pattern.
    ''' </summary>
    Private Sub GetAccCodes(ByVal bFilterHidden As Boolean)
        'clear grid
        Dim dt As New DataTable("Clear")
        gcACodes.DataSource = dt

        ' Populates the account codes Grid
        Dim mySQL As String = ""
        Dim myOleAdp As OleDb.OleDbDataAdapter
        Dim myWhereClause As String = ""

        Dim ds As System.Data.DataTable

        If bFilterHidden = True Then myWhereClause = "WHERE ISNULL(bENABLED,'True')='True'"

        mySQL = "SELECT SYSID AS ID,sACCNO AS Code,sACCDESC as Description,ISNULL(bENABLED,'True') AS ENABLED,ISNULL(bDEFAULT,'False') AS DEF FROM s3COSTCENTRECODES " & myWhereClause & " ORDER BY sACCNO ASC"

        myOleAdp = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        ds = New DataTable("ACodes")

        myOleAdp.Fill(ds)
        gcACodes.DataSource = ds
        gvACodes.Columns("Description").Width = 200
        gvACodes.Columns("ID").Visible = False
        gvACodes.Columns("ENABLED").Visible = False
        gvACodes.Columns("DEF").Visible = False
    End Sub
    Private Sub btnRefreshStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshStaff.Click
        'refresh users grid
        PopStaff(chkboxMyDept.Checked)
    End Sub
    ''' <summary>
    ''' Reloads the staff grid and tries to put focus back on the same row position. The right outer
    ''' joins start from s3PURCHASINGPOWER, so each purchasing-power row appears even if it has no
    ''' matching staff or department row, and the missing columns then come back null.
    ''' </summary>
    Private Sub PopStaff(ByVal bFilterDept As Boolean)
        'Populates the staff grid 
        Dim iCurrentRow As Integer = gvStaff.FocusedRowHandle

        'Clear the grid
        Dim dt As New DataTable("Clear")
        gcStaff.DataSource = dt

        Dim myOleAdp As OleDb.OleDbDataAdapter
        Dim mySQL As String = ""
        Dim myWhereClause As String = ""

        Dim ds As System.Data.DataTable

        ' Example: with the check box ticked and UserDept set to a department name, only staff
        ' whose department row carries that name remain. Rows with no department are dropped
        ' because their DEPARTMENT is null.
        If bFilterDept = True Then myWhereClause = "WHERE s3STAFFDEPARTMENTS.DEPARTMENT='" & s3GBCode.CheckString(myDad.UserDept) & "'"

        mySQL = ""
        ' PURCH.SYSID becomes the hidden ID. SF.USERID stays hidden but is the key passed to
        ' GetUserCostCodes and GetUserAccCodes and written into the link tables.
        mySQL &= "SELECT PURCH.SYSID AS ID,SF.USERID, SF.FORENAME+' '+SF.SURNAME AS Name, s3STAFFDEPARTMENTS.DEPARTMENT AS Department, PURCH.CREDITLIMIT as CredLimit, "
        mySQL &= "PURCH.ANNUALSPEND AS AnnualSpend, PURCH.ONSTOP AS OnStop "
        mySQL &= "FROM s3STAFFDEPARTMENTS RIGHT OUTER JOIN "
        mySQL &= "s3STAFF AS SF ON s3STAFFDEPARTMENTS.SYSID = SF.DEPARTMENT RIGHT OUTER JOIN "
        mySQL &= "s3PURCHASINGPOWER AS PURCH ON SF.STAFFID = PURCH.STAFFID " & myWhereClause

        mySQL &= " ORDER BY FORENAME ASC,SURNAME ASC"

        myOleAdp = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)

        ds = New DataTable("Staff")
        myOleAdp.Fill(ds)
        gcStaff.DataSource = ds
        gvStaff.Columns("ID").Visible = False
        gvStaff.Columns("USERID").Visible = False
        gvStaff.Columns("Name").Width = 100
        gvStaff.Columns("Department").Width = 100
        gvStaff.Columns("CredLimit").Width = 70
        gvStaff.Columns("AnnualSpend").Width = 90
        gvStaff.Columns("OnStop").Width = 60

        ' Setting the focused row raises gvStaff_FocusedRowChanged, which reloads both of the
        ' user's code grids. Any failure to restore the focus is ignored.
        Try
            gvStaff.FocusedRowHandle = iCurrentRow
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try block, so a failure clearing the owner's flag, for example
    ''' when mymum was never set, does not stop DelUserScreen from running.
    ''' </summary>
    Private Sub frmPOCostCentres_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bPOCostCentre = False
        Catch ex As Exception

        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub chkboxMyDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxMyDept.CheckedChanged
        PopStaff(chkboxMyDept.Checked)
    End Sub
    ''' <summary>
    ''' Lists the cost centres linked to one user. ID here is the SYSID of the s3COSTCENTREUSERS
    ''' link row, not of the cost centre, which is why btnDelCodes deletes link rows by it. The left
    ''' join keeps link rows whose cost centre is missing, and those rows show an empty code and
    ''' description.
    ''' </summary>
    Private Sub GetUserCostCodes(ByVal myID As String)
        Dim mySQL As String = ""
        mySQL = "SELECT s3COSTCENTREUSERS.SYSID AS ID,s3COSTCENTRES.CODE AS Code, s3COSTCENTRES.DESCRIPTION AS Description "
        mySQL &= "FROM s3COSTCENTREUSERS LEFT OUTER JOIN "
        mySQL &= "s3COSTCENTRES ON s3COSTCENTREUSERS.cCOSTCENTREID = s3COSTCENTRES.SYSID "
        ' myID is placed in the SQL without quotes, so it must be the numeric USERID text taken
        ' from the staff grid.
        mySQL &= "WHERE s3COSTCENTREUSERS.cUSERID=" & myID
        mySQL &= " ORDER BY s3COSTCENTRES.CODE ASC"

        Dim myOleAdp As OleDb.OleDbDataAdapter
        myOleAdp = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)

        Dim dt As DataTable
        dt = New DataTable("StaffCCodes")
        myOleAdp.Fill(dt)
        gcStaffCCodes.DataSource = dt
        gvStaffCCodes.Columns("ID").Visible = False
        gvStaffCCodes.Columns("Description").Width = 200
    End Sub
    ''' <summary>
    ''' Account-code version of GetUserCostCodes. ID is the SYSID of the s3COSTCENTRECODEUSERS link
    ''' row, and btnDelCodes1 deletes by that value.
    ''' </summary>
    Private Sub GetUserAccCodes(ByVal myID As String)
        Dim mySQL As String = ""
        mySQL = "SELECT s3COSTCENTRECODEUSERS.SYSID AS ID, s3COSTCENTRECODES.sACCNO AS Code, s3COSTCENTRECODES.sACCDESC AS Description "
        mySQL &= "FROM s3COSTCENTRECODEUSERS LEFT OUTER JOIN "
        mySQL &= "s3COSTCENTRECODES ON s3COSTCENTRECODEUSERS.cACCID = s3COSTCENTRECODES.SYSID "
        mySQL &= "WHERE s3COSTCENTRECODEUSERS.cUSERID=" & myID
        mySQL &= " ORDER BY s3COSTCENTRECODES.sACCNO ASC"

        Dim myOleAdp As OleDb.OleDbDataAdapter
        myOleAdp = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)

        Dim dt As DataTable
        dt = New DataTable("StaffACodes")
        myOleAdp.Fill(dt)
        gcStaffACodes.DataSource = dt
        gvStaffACodes.Columns("ID").Visible = False
        gvStaffACodes.Columns("Description").Width = 200
    End Sub

    ''' <summary>
    ''' Only non-negative handles are data rows. When focus moves to a negative handle, the two
    ''' user-code grids keep showing the codes of the previously focused person.
    ''' </summary>
    Private Sub gvStaff_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvStaff.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            GetUserCostCodes(gvStaff.GetRowCellValue(e.FocusedRowHandle, "USERID"))
            GetUserAccCodes(gvStaff.GetRowCellValue(e.FocusedRowHandle, "USERID"))
        End If
    End Sub

    ''' <summary>
    ''' Keeps the layout in proportion. Example: at a form height of 900, the top splitter sits at
    ''' 300, and a panel 1000 wide has its inner splitter at 500. Assigning the Double result to the
    ''' position rounds it to a whole number.
    ''' </summary>
    Private Sub frmPOCostCentres_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        SplitContainerControl1.SplitterPosition = Me.Height / 3
        SplitContainerControl2.SplitterPosition = SplitContainerControl1.Panel1.Width / 2
        SplitContainerControl3.SplitterPosition = SplitContainerControl1.Panel2.Width / 2
    End Sub

    ''' <summary>
    ''' Unlinks the selected cost centres from the focused user. The deletes run only when cMsgBox
    ''' returns 1. The cost centre rows themselves stay in s3COSTCENTRES.
    ''' </summary>
    Private Sub btnDelCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelCodes.Click
        If gvStaffCCodes.SelectedRowsCount <= 0 Then
            Exit Sub
        End If

        Dim i, inc, inc1, myValue As Integer

        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove the selected codes from the user?", "Please Confirm", False, False) = 1 Then
            i = 0
            inc1 = 0
            myValue = 0
            ' i and inc advance together, so each pass reads the next entry of the selected-handle
            ' array returned by GetSelectedRows.
            For inc = 0 To gvStaffCCodes.SelectedRowsCount - 1
                ' Negative handles are skipped because they are not data rows and have no ID cell.
                If gvStaffCCodes.GetSelectedRows()(i) >= 0 Then
                    inc1 = gvStaffCCodes.GetSelectedRows()(i)
                    ' The ID text is converted into the Integer myValue, so the link SYSID must be
                    ' numeric.
                    myValue = gvStaffCCodes.GetRowCellValue(inc1, "ID").ToString
                    DelData("s3COSTCENTREUSERS", "SYSID=" & myValue.ToString)
                End If
                i = i + 1
            Next

            'Refresh Code list
            GetUserCostCodes(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID"))
        End If
    End Sub

    ''' <summary>
    ''' Account-code version of btnDelCodes_Click. It deletes s3COSTCENTRECODEUSERS rows by their
    ''' link SYSID and then reloads only the account-code list for the focused user.
    ''' </summary>
    Private Sub btnDelCodes1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelCodes1.Click
        If gvStaffACodes.SelectedRowsCount <= 0 Then
            Exit Sub
        End If

        Dim i, inc, inc1, myValue As Integer

        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove the selected codes from the user?", "Please Confirm", False, False) = 1 Then
            i = 0
            inc1 = 0
            myValue = 0
            For inc = 0 To gvStaffACodes.SelectedRowsCount - 1
                If gvStaffACodes.GetSelectedRows()(i) >= 0 Then
                    inc1 = gvStaffACodes.GetSelectedRows()(i)
                    myValue = gvStaffACodes.GetRowCellValue(inc1, "ID").ToString
                    DelData("s3COSTCENTRECODEUSERS", "SYSID=" & myValue.ToString)
                End If
                i = i + 1
            Next

            'Refresh Code list
            GetUserAccCodes(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID"))
        End If
    End Sub

    ''' <summary>
    ''' Builds an INSERT from raw fragments. The caller must pass the field list and a value list
    ''' that is already quoted and in the same order.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim mySQL As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myOleCmd As New OleDb.OleDbCommand
        myOleCmd.CommandText = mySQL
        myOleCmd.Connection = myDad.myOleConnection
        myOleCmd.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Sets one column on the rows matching myWhere. mySetVal is inserted exactly as given, so text
    ''' values need their quotes. Example: ("s3COSTCENTRES","bDEFAULT","'False'","bDEFAULT='True'")
    ''' produces UPDATE s3COSTCENTRES SET bDEFAULT='False' WHERE bDEFAULT='True'.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim mySQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myOleCmd As New OleDb.OleDbCommand
        myOleCmd.CommandText = mySQL
        myOleCmd.Connection = myDad.myOleConnection
        myOleCmd.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Deletes the rows of myTable that match myWhere. Example:
    ''' ("s3COSTCENTREUSERS","cCOSTCENTREID=7") removes every user link to cost centre 7.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim mySQL As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim myOleCmd As New OleDb.OleDbCommand
        myOleCmd.CommandText = mySQL
        myOleCmd.Connection = myDad.myOleConnection
        myOleCmd.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Any staff row whose OnStop value equals "Y" is painted red. If the comparison throws, the
    ''' row keeps its normal style.
    ''' </summary>
    Private Sub gvStaff_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvStaff.RowStyle
        'fill in red if on stop
        Try
            If gvStaff.GetRowCellValue(e.RowHandle, "OnStop") = "Y" Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = Color.White
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Makes the focused row of the chosen grid the default for its table. All 'True' flags are
    ''' cleared first and then the focused row is set, so afterwards that row is the only one marked
    ''' 'True'. For cost centres, the new ID is also stored in s3GBCode.cnstDefCostCentre.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        'Set grid
        Dim myView As New DevExpress.XtraGrid.Views.Grid.GridView
        Dim myTable As String = ""

        ' Any sGridName other than "gcCCodes" falls through to the account codes.
        If sGridName = "gcCCodes" Then
            myView = gvCCodes
            myTable = "s3COSTCENTRES"
        Else
            myView = gvACodes
            myTable = "s3COSTCENTRECODES"
        End If

        'Get Current Default and clear it
        UpdateData(myTable, "bDEFAULT", "'False'", "bDEFAULT='True'")
        'Set current row as default
        UpdateData(myTable, "bDEFAULT", "'True'", "SYSID=" & myView.GetRowCellValue(myView.FocusedRowHandle, "ID").ToString)
        'Re-enable the Default Cost Centre Code ID when a new default cost centre code has been assigned.
        If sGridName = "gcCCodes" Then s3GBCode.cnstDefCostCentre = myView.GetRowCellValue(myView.FocusedRowHandle, "ID").ToString
        'Update screen
        If sGridName = "gcCCodes" Then
            ' Reloading the grid lets the RowStyle handler move the yellow default highlight to
            ' the new row.
            GetCostCentres(chkboxHide1.Checked)
        Else
            GetAccCodes(chkboxHide2.Checked)
        End If

    End Sub

    ''' <summary>
    ''' Opens the set-default menu on a right-click, but only for an enabled code; a disabled code
    ''' gets a message instead. The check uses the focused row, because that is the row the menu
    ''' action will change.
    ''' </summary>
    Private Sub gcCCodes_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcCCodes.MouseClick
        'Pop Menu if Right mouse click enabling only enabled codes to be set as a default
        If gvCCodes.FocusedRowHandle >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim point As New Point(Windows.Forms.Cursor.Position.X, Windows.Forms.Cursor.Position.Y)
                Me.sGridName = "gcCCodes"
                ' ENABLED comes from ISNULL(bENABLED,'True'). The late-bound comparison with True
                ' converts the cell value, so the text "True" also matches.
                If gvCCodes.GetRowCellValue(gvCCodes.FocusedRowHandle, "ENABLED") = True Then
                    PopupMenu1.ShowPopup(BarManager1, point)
                Else 'code is disabled
                    s3GBCode.cMsgBoxOK("Ok", "You cannot set a disabled code as default.", "Information", False, False)
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Account-code version of gcCCodes_MouseClick. It records "gcACodes" so the menu action
    ''' changes s3COSTCENTRECODES.
    ''' </summary>
    Private Sub gcACodes_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcACodes.MouseClick
        'Pop Menu if Right mouse click enabling only enabled codes to be set as a default
        If gvACodes.FocusedRowHandle >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim point As New Point(Windows.Forms.Cursor.Position.X, Windows.Forms.Cursor.Position.Y)
                Me.sGridName = "gcACodes"
                If gvACodes.GetRowCellValue(gvACodes.FocusedRowHandle, "ENABLED") = True Then
                    PopupMenu1.ShowPopup(BarManager1, point)
                Else 'code is disabled
                    s3GBCode.cMsgBoxOK("Ok", "You cannot set a disabled code as default.", "Information", False, False)
                End If
            End If
        End If
    End Sub

    Private Sub btnRefCostCentres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefCostCentres.Click
        GetCostCentres(chkboxHide1.Checked)
    End Sub
    Private Sub btnRefAccCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefAccCodes.Click
        GetAccCodes(chkboxHide2.Checked)
    End Sub
    ''' <summary>
    ''' Copies the focused code into the edit boxes. The Update button is enabled only while a data
    ''' row is focused, and btnUpdateCost_Click relies on that for its WHERE clause.
    ''' </summary>
    Private Sub gvCCodes_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvCCodes.FocusedRowChanged
        If gvCCodes.FocusedRowHandle < 0 Then
            txtCostCode.Text = ""
            txtCostDesc.Text = ""

            btnUpdateCost.Enabled = False
        Else
            txtCostCode.Text = gvCCodes.GetRowCellValue(gvCCodes.FocusedRowHandle, "Code")
            txtCostDesc.Text = gvCCodes.GetRowCellValue(gvCCodes.FocusedRowHandle, "Description")

            btnUpdateCost.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' A disabled code is painted red and the default code yellow. The default check runs second,
    ''' so a row that is both disabled and default shows yellow.
    ''' </summary>
    Private Sub gvCCodes_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvCCodes.RowStyle
        'fill in red if not enabled
        Try
            If gvCCodes.GetRowCellValue(e.RowHandle, "ENABLED") = False Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = Color.White
            End If
            If gvCCodes.GetRowCellValue(e.RowHandle, "DEF") = True Then
                e.Appearance.BackColor = Color.Yellow
                e.Appearance.ForeColor = Color.Black
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same as the cost centre version, for the account code edit boxes and btnUpdateAcc.
    ''' </summary>
    Private Sub gvACodes_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvACodes.FocusedRowChanged
        If gvACodes.FocusedRowHandle < 0 Then
            txtAccCode.Text = ""
            txtAccDesc.Text = ""

            btnUpdateAcc.Enabled = False
        Else
            txtAccCode.Text = gvACodes.GetRowCellValue(e.FocusedRowHandle, "Code")
            txtAccDesc.Text = gvACodes.GetRowCellValue(e.FocusedRowHandle, "Description")

            btnUpdateAcc.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same colouring rules as gvCCodes_RowStyle: red when disabled, yellow when default, and
    ''' yellow wins when both apply.
    ''' </summary>
    Private Sub gvACodes_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvACodes.RowStyle
        'fill in red if not enabled
        Try
            If gvACodes.GetRowCellValue(e.RowHandle, "ENABLED") = False Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = Color.White
            End If
            If gvACodes.GetRowCellValue(e.RowHandle, "DEF") = True Then
                e.Appearance.BackColor = Color.Yellow
                e.Appearance.ForeColor = Color.Black
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ticking or clearing the box reloads the list straight away with the new filter.
    ''' </summary>
    Private Sub chkboxHide1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxHide1.CheckedChanged
        GetCostCentres(chkboxHide1.Checked)
    End Sub
    Private Sub chkboxHide2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxHide2.CheckedChanged
        GetAccCodes(chkboxHide2.Checked)
    End Sub

    ''' <summary>
    ''' Adds a cost centre in three stages, each run only if no earlier stage set myStop: a
    ''' required-field check, a duplicate-code check, then the insert. The new code is enabled, and
    ''' it becomes the default only when the cost centre grid shows no rows.
    ''' </summary>
    Private Sub btnAddNewCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewCost.Click
        Dim myStop As Boolean = False
        'Set the code to default or not
        Dim bIsDefault As Boolean
        Dim mySQL As String
        Dim cmdChk As OleDb.OleDbCommand

        If Not myStop Then
            ' Trim makes text made only of spaces count as missing.
            If Trim(txtCostCode.Text) = "" Or Trim(txtCostDesc.Text) = "" Then
                myStop = True
                s3GBCode.cMsgBoxOK("Ok", "The new cost centre must have a code and description.", "Information", False, False)
            End If
        End If

        If Not myStop Then
            ' A code is a duplicate only when the text matches an existing CODE exactly.
            If CheckExistsNew("SELECT SYSID FROM s3COSTCENTRES WHERE CODE='" & s3GBCode.CheckString(txtCostCode.Text) & "'") Then
                myStop = True
                s3GBCode.cMsgBoxOK("Ok", "The new cost centre code already exists. Please enter another one.", "Information", False, False)
                txtCostCode.Focus()
                txtCostCode.SelectAll()
            End If
        End If

        If Not myStop Then
            cmdChk = New OleDb.OleDbCommand
            bIsDefault = False

            ' RowCount counts the rows the grid shows. With chkboxHide1 ticked and every stored
            ' code disabled, the count is 0, so the new code is made the default.
            If gvCCodes.RowCount = 0 Then
                bIsDefault = True
            End If

            mySQL = "INSERT INTO s3COSTCENTRES "
            mySQL &= "(SYSID,CODE,DESCRIPTION,bENABLED,bDEFAULT) VALUES ("
            ' The SYSID comes from s3GBCode.GetNewSeed, not from the database, so each insert asks
            ' for a fresh seed.
            mySQL &= s3GBCode.GetNewSeed(myDad).ToString & ",'"
            mySQL &= s3GBCode.CheckString(txtCostCode.Text) & "','"
            mySQL &= s3GBCode.CheckString(txtCostDesc.Text) & "','True','"
            ' Boolean.ToString gives "True" or "False", the same text the flag columns are
            ' compared with elsewhere.
            mySQL &= bIsDefault.ToString & "')"
            cmdChk.CommandText = mySQL
            cmdChk.Connection = myDad.myOleConnection
            Try
                cmdChk.ExecuteScalar()
                ' The grid reloads only when the insert succeeds. On failure the typed code stays
                ' in the boxes for correction.
                GetCostCentres(chkboxHide1.Checked)
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error adding the new cost centre code.", "Error", False, False)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Runs a query whose first column is a SYSID and returns True only when FixNullInt of the
    ''' first value is above zero. A matching row whose SYSID is 0 or less therefore counts as not
    ''' found.
    ''' </summary>
    Private Function CheckExistsNew(ByVal mySQL As String) As Boolean
        Dim bReturn As Boolean = False
        Dim cmdChk As New OleDb.OleDbCommand
        cmdChk.CommandText = mySQL
        cmdChk.Connection = myDad.myOleConnection
        If s3GBCode.FixNullInt(cmdChk.ExecuteScalar) > 0 Then
            bReturn = True
        End If
        Return bReturn
    End Function

    ''' <summary>
    ''' Saves the edit boxes back to the focused cost centre. The duplicate check runs only when the
    ''' code text differs from the grid value. Example: changing only the description of "A100"
    ''' skips the check, while renaming it to an existing "A200" stops the save.
    ''' </summary>
    Private Sub btnUpdateCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateCost.Click
        Dim myStop As Boolean = False
        If Not myStop Then
            If txtCostCode.Text <> gvCCodes.GetRowCellValue(gvCCodes.FocusedRowHandle, "Code") Then
                If CheckExistsNew("SELECT SYSID FROM s3COSTCENTRES WHERE CODE='" & s3GBCode.CheckString(txtCostCode.Text) & "'") Then
                    myStop = True
                    s3GBCode.cMsgBoxOK("Ok", "The cost centre code already exists. Please enter another one.", "Information", False, False)
                    txtCostCode.Focus()
                    txtCostCode.SelectAll()
                End If
            End If
        End If

        If Not myStop Then
            Dim cmdChk As New OleDb.OleDbCommand
            Dim mySQL As String
            mySQL = "UPDATE s3COSTCENTRES "
            mySQL &= "SET CODE='" & s3GBCode.CheckString(txtCostCode.Text) & "',"
            mySQL &= "DESCRIPTION='" & s3GBCode.CheckString(txtCostDesc.Text) & "' "
            ' The row is chosen by the hidden ID of the focused grid row, not by the old code, so
            ' renaming a code still updates the right row.
            mySQL &= "WHERE SYSID=" & gvCCodes.GetRowCellValue(gvCCodes.FocusedRowHandle, "ID").ToString
            cmdChk.CommandText = mySQL
            cmdChk.Connection = myDad.myOleConnection
            Try
                cmdChk.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error updating the cost centre code.", "Error", False, False)
            End Try
            ' The lists reload even when the update failed. The user's linked list is reloaded
            ' too, because it shows the cost centre code and description through a join.
            GetCostCentres(chkboxHide1.Checked)
            If gvStaff.FocusedRowHandle >= 0 Then
                GetUserCostCodes(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Links the selected cost centres to the focused user. It needs at least one selected code and
    ''' a focused staff row, and it checks them in that order so only the first missing item is
    ''' reported.
    ''' </summary>
    Private Sub btnAssignCostCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignCostCode.Click
        Dim myStop As Boolean = False
        If Not myStop Then
            If gvCCodes.SelectedRowsCount = 0 Then
                myStop = True
                s3GBCode.cMsgBoxOK("Ok", "You must select at least one code before you can assign them to a user.", "Information", False, False)
            End If
        End If

        If Not myStop Then
            If gvStaff.FocusedRowHandle < 0 Then
                myStop = True
                s3GBCode.cMsgBoxOK("Ok", "You must select a user to assign the codes to.", "Information", False, False)
            End If
        End If

        If Not myStop Then
            'Assign the code to the user
            Dim cmdChk As New OleDb.OleDbCommand
            Dim inc, incSel, id As Integer
            inc = 0
            incSel = 0
            id = 0
            ' For each selected data row, a link is inserted only if the user does not already
            ' have it and the code is enabled. Assigning the same selection twice therefore adds
            ' nothing the second time, and disabled codes are skipped without a message.
            For inc = 0 To gvCCodes.SelectedRowsCount - 1
                If gvCCodes.GetSelectedRows()(inc) >= 0 Then
                    incSel = gvCCodes.GetSelectedRows()(inc)
                    ' The ID text is converted into the Integer id, which is then used in the
                    ' duplicate-link query and the INSERT below.
                    id = gvCCodes.GetRowCellValue(incSel, "ID").ToString
                    'only assign enabled codes the user does not already have
                    If CheckExistsNew("SELECT SYSID FROM s3COSTCENTREUSERS WHERE cCOSTCENTREID=" & id.ToString & " AND cUSERID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID").ToString) = False Then
                        If gvCCodes.GetRowCellValue(incSel, "ENABLED") = True Then
                            Dim mySQL As String
                            mySQL = "INSERT INTO s3COSTCENTREUSERS (SYSID,cCOSTCENTREID,cUSERID) VALUES ( "
                            mySQL &= s3GBCode.GetNewSeed(myDad).ToString & ","
                            mySQL &= id.ToString & ","
                            ' USERID is written unquoted, so it must be numeric.
                            mySQL &= gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID").ToString & ")"
                            cmdChk.CommandText = mySQL
                            cmdChk.Connection = myDad.myOleConnection
                            Try
                                ' A failed insert shows a message for that code, and the loop goes
                                ' on to the remaining selected codes.
                                cmdChk.ExecuteScalar()
                            Catch ex As Exception
                                s3GBCode.cMsgBoxOK("Ok", "Error assigning the cost centre code to the user.", "Error", False, False)
                            End Try
                        End If
                    End If
                End If
            Next
            'Refresh Code list
            GetUserCostCodes(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID"))
        End If
    End Sub

    ''' <summary>
    ''' Flips the enabled flag of each selected cost centre after confirmation. An enabled code
    ''' becomes disabled and all its user links are deleted, while a disabled code becomes enabled
    ''' again. A code whose DEF is True is left untouched in both directions.
    ''' </summary>
    Private Sub btnDisableCCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableCCodes.Click
        'Switch enable to disable and vice versa from the current selection

        If gvCCodes.SelectedRowsCount <= 0 Then
            Exit Sub
        End If

        If s3GBCode.cMsgBox("Yes", "No", "Any codes that are disabled will also be removed from all users. Are you sure you want to enable/disable the selected codes?", "Please Confirm", False, False) = 1 Then
            Dim cmdChk As New OleDb.OleDbCommand
            Dim inc, incSel, id As Integer
            inc = 0
            incSel = 0
            id = 0
            ' bIsDisabled ends up as the opposite of the current flag, which is the new value
            ' written to bENABLED. Example: ENABLED True gives bIsDisabled False, so the links are
            ' deleted and bENABLED is set to 'False'.
            Dim bIsEnabled As Boolean = False
            Dim bIsDisabled As Boolean = False
            Dim bIsDefault As Boolean = False
            For inc = 0 To gvCCodes.SelectedRowsCount - 1
                If gvCCodes.GetSelectedRows()(inc) >= 0 Then
                    incSel = gvCCodes.GetSelectedRows()(inc)
                    ' CBool parses the "True" or "False" text. Because DEF and ENABLED come from
                    ' ISNULL, neither value is null here.
                    id = CInt(gvCCodes.GetRowCellValue(incSel, "ID").ToString)
                    bIsEnabled = CBool(gvCCodes.GetRowCellValue(incSel, "ENABLED").ToString)
                    bIsDefault = CBool(gvCCodes.GetRowCellValue(incSel, "DEF").ToString)

                    If bIsEnabled = True Then
                        bIsDisabled = False
                    Else
                        bIsDisabled = True
                    End If

                    'Don't disable default code
                    If bIsDefault = False Then

                        'Remove from all users when the code is being disabled
                        If bIsDisabled = False Then
                            ' The links are removed only when the code is currently enabled,
                            ' meaning it is about to be disabled. Re-enabling a code does not
                            ' restore links that were deleted before.
                            DelData("s3COSTCENTREUSERS", "cCOSTCENTREID=" & id.ToString)
                        End If

                        'Disable/Enable Code
                        UpdateData("s3COSTCENTRES", "bENABLED", "'" & bIsDisabled.ToString & "'", "SYSID=" & id.ToString)

                    End If
                End If
            Next

            'Refresh list
            GetCostCentres(chkboxHide1.Checked)

            'Refresh User list
            GetUserCostCodes(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID"))

        End If
    End Sub

    ''' <summary>
    ''' Account-code version of btnDisableCCodes_Click, acting on s3COSTCENTRECODES and its links in
    ''' s3COSTCENTRECODEUSERS.
    ''' </summary>
    Private Sub btnDisableACodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableACodes.Click
        'Switch enable to disable and vice versa from the current selection

        If gvACodes.SelectedRowsCount <= 0 Then
            Exit Sub
        End If

        If s3GBCode.cMsgBox("Yes", "No", "Any codes that are disabled will also be removed from all users. Are you sure you want to enable/disable the selected codes?", "Please Confirm", False, False) = 1 Then
            Dim cmdChk As New OleDb.OleDbCommand
            Dim inc, incSel, id As Integer
            inc = 0
            incSel = 0
            id = 0
            Dim bIsEnabled As Boolean = False
            Dim bIsDisabled As Boolean = False
            Dim bIsDefault As Boolean = False

            For inc = 0 To gvACodes.SelectedRowsCount - 1
                If gvACodes.GetSelectedRows()(inc) >= 0 Then
                    incSel = gvACodes.GetSelectedRows()(inc)
                    id = CInt(gvACodes.GetRowCellValue(incSel, "ID").ToString)
                    bIsEnabled = CBool(gvACodes.GetRowCellValue(incSel, "ENABLED").ToString)
                    bIsDefault = CBool(gvACodes.GetRowCellValue(incSel, "DEF").ToString)

                    If bIsEnabled = True Then
                        bIsDisabled = False
                    Else
                        bIsDisabled = True
                    End If

                    'Don't disable default code
                    If bIsDefault = False Then

                        'Remove from all users when the code is being disabled
                        If bIsDisabled = False Then
                            ' Disabling an account code deletes its links for every user, not just
                            ' for the focused one.
                            DelData("s3COSTCENTRECODEUSERS", "cACCID=" & id.ToString)
                        End If
                        'Disable/Enable Code
                        UpdateData("s3COSTCENTRECODES", "bENABLED", "'" & bIsDisabled.ToString & "'", "SYSID=" & id.ToString)

                    End If
                End If
            Next

            'Refresh list
            GetAccCodes(chkboxHide2.Checked)

            'Refresh User list
            GetUserAccCodes(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID"))
        End If
    End Sub

    ''' <summary>
    ''' Account-code version of btnAddNewCost_Click: required-field check, duplicate check on
    ''' sACCNO, then an insert that is the default only when the account code grid is empty.
    ''' </summary>
    Private Sub btnAddNewAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewAcc.Click
        Dim myStop As Boolean = False
        'Set the code to default or not
        Dim bIsDefault As Boolean
        Dim mySQL As String
        Dim cmdChk As OleDb.OleDbCommand

        If Not myStop Then
            If Trim(txtAccCode.Text) = "" Or Trim(txtAccDesc.Text) = "" Then
                myStop = True
                s3GBCode.cMsgBoxOK("Ok", "The new account code must have a code and description.", "Information", False, False)
            End If
        End If

        If Not myStop Then
            If CheckExistsNew("SELECT SYSID FROM s3COSTCENTRECODES WHERE sACCNO='" & s3GBCode.CheckString(txtAccCode.Text) & "'") Then
                myStop = True
                s3GBCode.cMsgBoxOK("Ok", "The new account code already exists. Please enter another one.", "Information", False, False)
                txtAccCode.Focus()
                txtAccCode.SelectAll()
            End If
        End If

        If Not myStop Then
            cmdChk = New OleDb.OleDbCommand
            bIsDefault = False

            ' As with cost centres, this counts the rows the grid shows, so the chkboxHide2 filter
            ' affects whether the new code becomes the default.
            If gvACodes.RowCount = 0 Then
                bIsDefault = True
            End If

            mySQL = "INSERT INTO s3COSTCENTRECODES "
            mySQL &= "(SYSID,sACCNO,sACCDESC,bENABLED,bDEFAULT) VALUES ("
            mySQL &= s3GBCode.GetNewSeed(myDad).ToString & ",'"
            mySQL &= s3GBCode.CheckString(txtAccCode.Text) & "','"
            mySQL &= s3GBCode.CheckString(txtAccDesc.Text) & "','True','"
            mySQL &= bIsDefault.ToString & "')"
            cmdChk.CommandText = mySQL
            cmdChk.Connection = myDad.myOleConnection
            Try
                cmdChk.ExecuteScalar()
                GetAccCodes(chkboxHide2.Checked)
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error adding the new account code.", "Error", False, False)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Saves the account code edit boxes to the focused row. Duplicates are checked only when the
    ''' code text has changed, and the row is chosen by its hidden ID.
    ''' </summary>
    Private Sub btnUpdateAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateAcc.Click
        Dim myStop As Boolean = False
        If Not myStop Then
            ' The text box is compared with the grid's current Code. An unchanged code skips the
            ' lookup, which would otherwise find the row itself.
            If txtAccCode.Text <> gvACodes.GetRowCellValue(gvACodes.FocusedRowHandle, "Code") Then
                If CheckExistsNew("SELECT SYSID FROM s3COSTCENTRECODES WHERE sACCNO='" & s3GBCode.CheckString(txtAccCode.Text) & "'") Then
                    myStop = True
                    s3GBCode.cMsgBoxOK("Ok", "The account code already exists. Please enter another one.", "Information", False, False)
                    txtAccCode.Focus()
                    txtAccCode.SelectAll()
                End If
            End If
        End If

        If Not myStop Then
            Dim cmdChk As New OleDb.OleDbCommand
            Dim mySQL As String
            mySQL = "UPDATE s3COSTCENTRECODES "
            mySQL &= "SET sACCNO='" & s3GBCode.CheckString(txtAccCode.Text) & "',"
            mySQL &= "sACCDESC='" & s3GBCode.CheckString(txtAccDesc.Text) & "' "
            mySQL &= "WHERE SYSID=" & gvACodes.GetRowCellValue(gvACodes.FocusedRowHandle, "ID").ToString
            cmdChk.CommandText = mySQL
            cmdChk.Connection = myDad.myOleConnection
            Try
                cmdChk.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error updating the account code.", "Error", False, False)
            End Try
            GetAccCodes(chkboxHide2.Checked)
            If gvStaff.FocusedRowHandle >= 0 Then
                GetUserAccCodes(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Account-code version of btnAssignCostCode_Click: for each selected row, it inserts a
    ''' s3COSTCENTRECODEUSERS link only when the link is new and the code is enabled.
    ''' </summary>
    Private Sub btnAssignAccCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignAccCode.Click
        Dim myStop As Boolean = False
        If Not myStop Then
            If gvACodes.SelectedRowsCount = 0 Then
                myStop = True
                s3GBCode.cMsgBoxOK("Ok", "You must select at least one code before you can assign them to a user.", "Information", False, False)
            End If
        End If

        If Not myStop Then
            If gvStaff.FocusedRowHandle < 0 Then
                myStop = True
                s3GBCode.cMsgBoxOK("Ok", "You must select a user to assign the codes to.", "Information", False, False)
            End If
        End If

        If Not myStop Then
            'Assign the code to the user
            Dim cmdChk As New OleDb.OleDbCommand
            Dim inc, incSel, id As Integer
            inc = 0
            incSel = 0
            id = 0
            For inc = 0 To gvACodes.SelectedRowsCount - 1
                If gvACodes.GetSelectedRows()(inc) >= 0 Then
                    incSel = gvACodes.GetSelectedRows()(inc)
                    id = gvACodes.GetRowCellValue(incSel, "ID").ToString
                    ' The duplicate test matches both the account code ID and the focused USERID,
                    ' so other users' links to the same code do not block this one.
                    If CheckExistsNew("SELECT SYSID FROM s3COSTCENTRECODEUSERS WHERE cACCID=" & id.ToString & " AND cUSERID=" & gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID").ToString) = False Then
                        If gvACodes.GetRowCellValue(incSel, "ENABLED") = True Then
                            Dim mySQL As String
                            mySQL = "INSERT INTO s3COSTCENTRECODEUSERS (SYSID,cACCID,cUSERID) VALUES ( "
                            mySQL &= s3GBCode.GetNewSeed(myDad).ToString & ","
                            mySQL &= id.ToString & ","
                            mySQL &= gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID").ToString & ")"
                            cmdChk.CommandText = mySQL
                            cmdChk.Connection = myDad.myOleConnection
                            Try
                                cmdChk.ExecuteScalar()
                            Catch ex As Exception
                                s3GBCode.cMsgBoxOK("Ok", "Error assigning the account code to the user.", "Error", False, False)
                            End Try
                        End If
                    End If
                End If
            Next
            'Refresh Code list
            GetUserAccCodes(gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "USERID"))
        End If
    End Sub

    Private Sub gcStaff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gcStaff.Click

    End Sub

#Region ".    Local Help File  ."
    ''' <summary>
    ''' Hover handler attached to every child control. It passes the control's Text as the help
    ''' topic and uses "Help" when reading Text fails or gives an empty string. sender is read
    ''' late-bound for both Text and Name.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myName As String

        Try
            myName = sender.text
        Catch ex As Exception
            myName = "Help"
        End Try

        If myName = "" Then myName = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myName, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth first and attaches DoHelp to each nested control's MouseHover.
    ''' The control passed in, here the form itself, gets no handler. Calling this twice would
    ''' attach the handler twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ChildCont As Control

        For Each ChildCont In ParentCont.Controls
            If ChildCont.Controls.Count > 0 Then
                ItterateControls(ChildCont)
            End If
            Try
                AddHandler ChildCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Help hooks are wired once, when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
#End Region

    ''' <summary>
    ''' The button stays disabled for the whole import so it cannot be started a second time
    ''' mid-run. The list reloads afterwards to show added and updated codes.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        btnImport.Enabled = False
        StartImport("CostCentres")
        GetCostCentres(chkboxHide1.Checked)
        btnImport.Enabled = True
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        btnExport.Enabled = False
        ' The export writes code, description and enabled flag in that order, which is the
        ' three-column layout that ImportData reads by position.
        Export("s3COSTCENTRES", "CODE,DESCRIPTION,bENABLED", "CostCentres")
        btnExport.Enabled = True
    End Sub

    Private Sub btnImport1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport1.Click
        btnImport1.Enabled = False
        StartImport("AccountCodes")
        GetAccCodes(chkboxHide2.Checked)
        btnImport1.Enabled = True
    End Sub

    Private Sub btnExport1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport1.Click
        btnExport1.Enabled = False
        Export("s3COSTCENTRECODES", "sACCNO,sACCDESC,bENABLED", "AccountCodes")
        btnExport1.Enabled = True
    End Sub

#Region ".   Import Functions  .   "

    ''' <summary>
    ''' An in-memory DataGridView that holds the rows read from a CSV file between PopDataGrid and
    ''' ImportData. FormStart turns off its blank new row so Rows holds only file data.
    ''' </summary>
    Private dgvImp As New DataGridView
    ''' <summary>
    ''' The number of cells CheckColsOK expects in the header row: Code, Desc and Enabled.
    ''' </summary>
    Private iMaxCols As Short = 3

    ''' <summary>
    ''' Asks for a CSV file, loads it into dgvImp, and runs ImportData only when loading reported no
    ''' error. myType is "CostCentres" for cost centres, and any other value is treated as account
    ''' codes.
    ''' </summary>
    Private Sub StartImport(ByVal myType As String)
        Dim objFileDialog As New OpenFileDialog
        ' Set the initial file path and filter for the OpenFileDialog Control
        objFileDialog.InitialDirectory = "c:\"
        'Display only csv files in the Open/Import dialog
        objFileDialog.Filter = "*.csv|*.CSV"

        Dim bError As Boolean = False

        ' Display the OpenFileDialog Control
        If (objFileDialog.ShowDialog = System.Windows.Forms.DialogResult.Cancel) = False Then
            'Import To Temp Table
            Try
                ' PopDataGrid returns True on failure, not on success.
                bError = PopDataGrid(objFileDialog.FileName)
            Catch ex As Exception
                bError = True
                s3GBCode.cMsgBoxOK("Ok", "Error Opening File.", "Error", False, False)
            End Try

            If Not bError Then
                ImportData(myType)
            End If

        End If
    End Sub

    ''' <summary>
    ''' After confirmation, adds or updates one code per buffered row. A row with an empty cell is
    ''' skipped and counted. A row whose code already exists updates the description and enabled
    ''' flag. Any other row is inserted. Each row is committed on its own, so a failure part-way
    ''' leaves the earlier rows saved.
    ''' </summary>
    Private Sub ImportData(ByVal myType As String)
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Add/Update the Codes?", "Please Confirm", False, False) = 1 Then
            'Do the import
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim myCode As String = ""
            Dim myDesc As String = ""
            Dim myEnabled As String = ""
            Dim iNONew As Integer = 0
            Dim iNOUpd As Integer = 0
            Dim iNOErr As Integer = 0
            Dim iTot As Integer = 0
            Dim iNOEmp As Integer = 0
            Dim iExists As Long = 0

            For Each myRow As DataGridViewRow In dgvImp.Rows
                ' Commas in the code and description become spaces before the lookup. Example: a
                ' code "A,1" is looked up and stored as "A 1".
                myCode = Convert.ToString(myRow.Cells(0).Value).Replace(",", " ")
                myDesc = Convert.ToString(myRow.Cells(1).Value).Replace(",", " ")

                ' The Enabled text is stored as it appears in the file, so it should use the same
                ' "True"/"False" text that Export writes.
                myEnabled = Convert.ToString(myRow.Cells(2).Value)

                ' Skipped rows add to iNOEmp but not to iTot.
                If RowDataOk(myRow) Then
                    Try
                        iExists = 0
                        If myType = "CostCentres" Then
                            iExists = CheckExists(myCode)
                        Else
                            iExists = CheckExists1(myCode)
                        End If

                        ' CheckExists returns 0 when no row matches, which sends the row down the
                        ' add branch.
                        If iExists = 0 Then
                            'add
                            If myType = "CostCentres" Then
                                AddCode(myCode, myDesc, myEnabled)
                            Else
                                AddCode1(myCode, myDesc, myEnabled)
                            End If
                            iNONew += 1
                        Else
                            'update
                            If myType = "CostCentres" Then
                                UpdateCode(myCode, myDesc, myEnabled)
                            Else
                                UpdateCode1(myCode, myDesc, myEnabled)
                            End If
                            iNOUpd += 1
                        End If

                    Catch ex As Exception
                        ' If an add or update throws, the row is counted as an error and the loop
                        ' continues with the next row.
                        iNOErr += 1
                    End Try
                    iTot += 1
                Else
                    iNOEmp += 1
                End If
            Next

            System.Windows.Forms.Cursor.Current = Cursors.Default

            ' Example: 10 rows, with 2 skipped, 1 error and 7 saved, give "Out of 10 Codes 1 were
            ' not Added/Updated." The counts use dgvImp.Rows.Count, which no longer includes the
            ' header row but does include skipped rows.
            If iNOErr > 0 Then
                If iNONew > 0 Or iNOUpd > 0 Then
                    s3GBCode.cMsgBoxOK("Ok", "Out of " & dgvImp.Rows.Count.ToString & " Codes " & iNOErr.ToString & " were not Added/Updated.", "Part Success", False, False)
                Else
                    s3GBCode.cMsgBoxOK("Ok", dgvImp.Rows.Count.ToString & " Codes were not Added/Updated.", "Failed", False, False)
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "Out of " & dgvImp.Rows.Count.ToString & " Codes." & vbNewLine & _
                    "Codes Added: " & iNONew.ToString & vbNewLine & _
                    "Codes Updated: " & iNOUpd.ToString & vbNewLine & _
                    "Codes Skipped: " & iNOEmp.ToString, "Success", False, False)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Inserts one imported cost centre as not default. OleDb binds "?" parameters by position, so
    ''' the three AddWithValue calls must stay in the same order as the placeholders.
    ''' </summary>
    Private Sub AddCode(ByVal myCode As String, ByVal myDesc As String, ByVal myEnabled As String)
        Dim cmdChk As New OleDb.OleDbCommand
        Dim mySQL As String = ""
        mySQL = "INSERT INTO s3COSTCENTRES (SYSID,CODE,DESCRIPTION,bENABLED,bDEFAULT) VALUES ("
        mySQL &= s3GBCode.GetNewSeed(myDad).ToString & ",?,?,?,'False')"

        cmdChk.Connection = myDad.myOleConnection
        cmdChk.CommandText = mySQL
        cmdChk.Parameters.AddWithValue("@CODE", myCode)
        cmdChk.Parameters.AddWithValue("@DESCRIPTION", myDesc)
        cmdChk.Parameters.AddWithValue("@bENABLED", myEnabled)
        cmdChk.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Account-code version of AddCode. The parameter order sACCNO, sACCDESC, bENABLED matches the
    ''' placeholders.
    ''' </summary>
    Private Sub AddCode1(ByVal myCode As String, ByVal myDesc As String, ByVal myEnabled As String)
        Dim cmdChk As New OleDb.OleDbCommand
        Dim mySQL As String = ""
        mySQL = "INSERT INTO s3COSTCENTRECODES (SYSID,sACCNO,sACCDESC,bENABLED,bDEFAULT) VALUES ("
        mySQL &= s3GBCode.GetNewSeed(myDad).ToString & ",?,?,?,'False')"

        cmdChk.Connection = myDad.myOleConnection
        cmdChk.CommandText = mySQL
        cmdChk.Parameters.AddWithValue("@sACCNO", myCode)
        cmdChk.Parameters.AddWithValue("@sACCDESC", myDesc)
        cmdChk.Parameters.AddWithValue("@bENABLED", myEnabled)
        cmdChk.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Updates an existing cost centre by its code. The parameter order (description, enabled,
    ''' code) must match the placeholders. bDEFAULT is left as it is, so an import can change the
    ''' enabled flag of the default row.
    ''' </summary>
    Private Sub UpdateCode(ByVal myCode As String, ByVal myDesc As String, ByVal myEnabled As String)
        Dim cmdChk As New OleDb.OleDbCommand
        Dim mySQL As String = ""
        mySQL = "UPDATE s3COSTCENTRES SET DESCRIPTION=?, bENABLED=? "
        mySQL &= "WHERE CODE=?"
        cmdChk.Connection = myDad.myOleConnection
        cmdChk.CommandText = mySQL
        cmdChk.Parameters.AddWithValue("@DESCRIPTION", myDesc)
        cmdChk.Parameters.AddWithValue("@bENABLED", myEnabled)
        cmdChk.Parameters.AddWithValue("@CODE", myCode)
        cmdChk.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Account-code version of UpdateCode. The parameters go in placeholder order, with sACCNO last
    ''' for the WHERE clause.
    ''' </summary>
    Private Sub UpdateCode1(ByVal myCode As String, ByVal myDesc As String, ByVal myEnabled As String)
        Dim cmdChk As New OleDb.OleDbCommand
        Dim mySQL As String = ""
        mySQL = "UPDATE s3COSTCENTRECODES SET sACCDESC=?, bENABLED=? "
        mySQL &= "WHERE sACCNO=?"

        cmdChk.Connection = myDad.myOleConnection
        cmdChk.CommandText = mySQL
        cmdChk.Parameters.AddWithValue("@sACCDESC", myDesc)
        cmdChk.Parameters.AddWithValue("@bENABLED", myEnabled)
        cmdChk.Parameters.AddWithValue("@sACCNO", myCode)
        cmdChk.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Returns the SYSID of the cost centre whose CODE matches exactly, or 0 when there is no row
    ''' or the value is null.
    ''' </summary>
    Private Function CheckExists(ByVal myCode As String) As Long
        Dim iId As Long = 0
        Dim cmdChk As New OleDb.OleDbCommand("SELECT SYSID FROM s3COSTCENTRES WHERE CODE=?", myDad.myOleConnection)
        cmdChk.Parameters.AddWithValue("@CODE", myCode)
        Dim oId As Object = cmdChk.ExecuteScalar()
        If oId IsNot Nothing AndAlso Not IsDBNull(oId) Then iId = CLng(oId)
        Return iId
    End Function
    ''' <summary>
    ''' Same as CheckExists, but looks up sACCNO in s3COSTCENTRECODES.
    ''' </summary>
    Private Function CheckExists1(ByVal myCode As String) As Long
        Dim iId As Long = 0
        Dim cmdChk As New OleDb.OleDbCommand("SELECT SYSID FROM s3COSTCENTRECODES WHERE sACCNO=?", myDad.myOleConnection)
        cmdChk.Parameters.AddWithValue("@sACCNO", myCode)
        Dim oId As Object = cmdChk.ExecuteScalar()
        If oId IsNot Nothing AndAlso Not IsDBNull(oId) Then iId = CLng(oId)
        Return iId
    End Function
    ''' <summary>
    ''' A row fails when any of its cell values compares equal to "". Cells holding only spaces
    ''' pass.
    ''' </summary>
    Private Function RowDataOk(ByVal myRow As DataGridViewRow) As Boolean
        Dim rValue As Boolean = True
        For Each mycell As DataGridViewCell In myRow.Cells
            If mycell.Value = "" Then
                rValue = False
            End If
        Next
        Return rValue
    End Function
    ''' <summary>
    ''' Reads the CSV with TextFieldParser, splitting on commas, into freshly rebuilt Code, Desc and
    ''' Enabled columns. The first line is checked as a header and reading stops as soon as the
    ''' header is wrong. Returns True when anything failed.
    ''' </summary>
    Private Function PopDataGrid(ByVal myFileName As String) As Boolean
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim bHeadSkipped As Boolean = False
        Dim bError As Boolean = False

        'read file into grid
        'Then cycle through grid and update table
        'Open File using VB functions
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)
            MyReader.Delimiters = New String() {","}

            'set grid up
            dgvImp.DataSource = Nothing
            dgvImp.Columns.Clear()
            dgvImp.Columns.Add("Code", "Code")
            dgvImp.Columns.Add("Desc", "Desc")
            dgvImp.Columns.Add("Enabled", "Enabled")

            ' Loop through all lines in the file, stopping if the column headings are wrong
            Try
                ' Reading stops at the end of the file or as soon as bError is set by the header
                ' check.
                While Not MyReader.EndOfData And bError = False
                    dgvImp.Rows.Add(MyReader.ReadFields)
                    'Check Col Headings
                    If bHeadSkipped = False Then
                        bHeadSkipped = True
                        ' CheckColsOK returns True for a bad header. The header row is then
                        ' removed so that only data rows remain in dgvImp.
                        bError = CheckColsOK(dgvImp.Rows.Item(0))
                    End If
                End While
                'Remove the column headings row
                dgvImp.Rows.RemoveAt(0)
                'Check for Error
                If bError = True Then
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    dgvImp.Columns.Clear()
                    s3GBCode.cMsgBoxOK("Ok", "There is a problem with the column format contained within the file you are trying to Import. Please check and ensure it is in exactly the same format as the Export.", "Data Format Error", False, False)
                End If
            Catch ex As Exception
                ' An empty file also ends up here, because there is no header row to remove.
                bError = True
                System.Windows.Forms.Cursor.Current = Cursors.Default
                s3GBCode.cMsgBoxOK("Ok", "Unable to read the CSV file. This program will only read Comma Seperated Value Files.", "Information", False, False)
            End Try

        End Using
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return bError
    End Function
    ''' <summary>
    ''' Returns True when the row is not exactly the header Code, Desc, Enabled. A row with the
    ''' wrong cell count, different text, or a value that cannot be compared all count as bad.
    ''' </summary>
    Private Function CheckColsOK(ByVal myRow As DataGridViewRow) As Boolean
        Dim bReturn As Boolean = False
        Dim bError As Boolean = True

        If myRow.Cells.Count <> iMaxCols Then
            bReturn = True
        End If
        Try
            If Not bReturn Then
                If myRow.Cells(0).Value <> "Code" Then bReturn = True
                If myRow.Cells(1).Value <> "Desc" Then bReturn = True
                If myRow.Cells(2).Value <> "Enabled" Then bReturn = True
            End If
        Catch ex As Exception
            bReturn = True
        End Try

        Return bReturn
    End Function


#End Region

#Region ".   Export Functions   ."


    ''' <summary>
    ''' Writes myFields of myTable to the chosen CSV file using legacy file number 1. It starts a
    ''' further numbered file after each block of rows, and each file repeats the header line.
    ''' </summary>
    Private Sub Export(ByVal myTable As String, ByVal myFields As String, ByVal myType As String)
        Dim objFileDialog As New SaveFileDialog
        Dim bError As Boolean = False
        Dim myTot As String = ""
        Dim myLine As String = ""
        Dim myVal As String = ""
        Dim myAppend As String = ""
        sMsg = ""

        'Display only csv files in the Export dialog
        objFileDialog.Filter = "Comma Seperated Values|*.csv"
        objFileDialog.Title = "Export File To"
        objFileDialog.FileName = myType & ".csv"

        'Get export file name
        If objFileDialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then bError = True
        If objFileDialog.FileName = "" Then
            bError = True
            sMsg = "Export File Name cannot be blank."
        End If

        If Not bError Then
            'Chosen all options - start export
            Dim myFilePath As String = objFileDialog.FileName
            Dim mySpecFilePath As String = ""
            Dim myDesc As String = ""
            Dim bFileError As Boolean = False

            Dim cmdExp As New OleDb.OleDbCommand
            Dim myRecCnt As Integer = 1
            Dim myTotRecCnt As Integer = 0
            Dim myFileCnt As Short = 1
            Dim i As Short = 0
            Dim iPeriod As Short = 0

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            btnExport.Enabled = False

            'Set Main SQL String
            myDesc = "SELECT " & myFields & " FROM " & myTable

            cmdExp.Connection = myDad.myOleConnection
            cmdExp.CommandText = myDesc
            Dim myReader As OleDb.OleDbDataReader
            ' The reader stays open on the shared connection until the Close call after the write
            ' loop, which runs whether or not any rows were found.
            myReader = cmdExp.ExecuteReader
            If myReader.HasRows Then
                Try
                    FileOpen(1, myFilePath, OpenMode.Output)
                Catch ex As Exception
                    bFileError = True
                End Try

                If Not bFileError Then
                    Try
                        'Do Column Headers here
                        myTot &= "Code" & ","
                        myTot &= "Desc" & ","
                        ' The header written is "Code,Desc,Enabled,", and each data line follows
                        ' the same layout with a trailing comma.
                        myTot &= "Enabled" & ","

                        PrintLine(1, myTot)
                        myLine = myTot
                        'Loop through the data and write to file - Change number of records to be written here - although it will create multiple files if over 50k records
                        While myReader.Read
                            'Add details to file
                            myVal = myReader(0) 'code
                            ' Commas in the description become spaces and CR-LF pairs are removed,
                            ' so each record stays on one line. Example: "Rent, rates" is written
                            ' as "Rent  rates". The code value is written unchanged.
                            myAppend = myReader(1) 'description
                            If myAppend.Contains(",") Then
                                myAppend = myAppend.Replace(",", " ")
                            End If
                            If myAppend.Contains(vbNewLine) Then
                                myAppend = myAppend.Replace(vbNewLine, "")
                            End If

                            myTot = ""
                            myTot &= myVal & ","
                            myTot &= myAppend & ","
                            ' A null enabled flag is written as empty text.
                            myTot &= myReader(2).ToString & ","
                            PrintLine(1, myTot)
                            myRecCnt += 1
                            myTotRecCnt += 1

                            ' myRecCnt starts at 1, so the switch to a new file happens after row
                            ' 49,999, and each later file holds 49,999 rows before the next
                            ' switch.
                            If myRecCnt >= 50000 Then
                                myRecCnt = 1
                                'Start a new file
                                FileClose(1)
                                mySpecFilePath = ""

                                'Add a number to the end
                                For i = Len(myFilePath) To 1 Step -1
                                    If Mid(myFilePath, i, 1) = "." Then
                                        iPeriod = i
                                        Exit For
                                    End If
                                Next

                                For i = 1 To Len(myFilePath)
                                    If Not i = iPeriod Then
                                        mySpecFilePath &= Mid(myFilePath, i, 1)
                                    Else
                                        mySpecFilePath = mySpecFilePath & "_" & myFileCnt.ToString & "."
                                    End If

                                Next
                                FileOpen(1, mySpecFilePath, OpenMode.Output)
                                'Print Column Headings
                                PrintLine(1, myLine)
                                ' myFileCnt is raised after each extra file, so the closing
                                ' message counts the first file too: one split reports 2 files.
                                myFileCnt += 1
                            End If
                        End While
                        s3GBCode.cMsgBoxOK("Ok", myTotRecCnt.ToString & " records Exported. " & myFileCnt.ToString & " file(s) created.", "Export Complete", False, False)
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "An Error occurred during the Export. Not all of the information was Exported.", "Export Error", False, False)
                    End Try
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "No Records were found that matched your Export Options.", "Export Aborted", False, False)
            End If

            ' The FileClose below sits in a Try block because the file may never have been opened.
            myReader.Close()
            If bFileError Then
                s3GBCode.cMsgBoxOK("Ok", "Could not Open the File. It may already be in Use.", "File Error", False, False)
            End If
            Try
                FileClose(1)
            Catch ex As Exception

            End Try
            System.Windows.Forms.Cursor.Current = Cursors.Default
            btnExport.Enabled = True
        End If

    End Sub

#End Region

End Class
