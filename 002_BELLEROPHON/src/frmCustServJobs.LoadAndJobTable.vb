' Sets up the help-desk jobs form. On load, it writes each help-desk user's staff system ID back
' into the users table, but only when the first row returned already holds a nonzero ID. It then
' loads the department's users into the assignee combo and a matching array, and makes the edit
' controls writable or read-only depending on whether a job is being created or updated. New jobs
' get cleared fields, status OPEN, and the current user's name and time as logger. BuildJobTable
' defines the grid's DataTable schema from fixed columns plus one string column per department
' type, and GetDoNotIncludeID builds an SQL fragment that hides excluded statuses.
Partial Public Class frmCustServJobs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the load in a fixed order: sync staff IDs, fill assignees, set control modes from
    ''' blnNew/blnUpdate, reset or restore fields, show job info, then apply the estimated-date
    ''' permission. blnLoading stays True until just before DisplayJobInfo runs.
    ''' </summary>
    Sub frmCustServJobs_Load()

        Dim sSQLReader As String
        Dim LocalRecordset As New ADODB.Recordset
        Dim myDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim bConfirm As Boolean
        Dim lStaffSYSID As Long
        Dim obj As Object

        blnLoading = True

        sSQLReader = "SELECT TOP 1 iSTAFFSYSID FROM agHELPDESKUSERS"
        myexec.CommandText = sSQLReader
        myexec.Connection = myDad.myOleConnection
        ' lStaffSYSID is preset to 0 and any exception from the scalar query is swallowed, so a
        ' failed query leaves it 0 and skips the sync block below.
        lStaffSYSID = 0
        Try
            lStaffSYSID = s3GBCode.FixNullInt(myexec.ExecuteScalar)
        Catch ex As Exception

        End Try
        If lStaffSYSID <> 0 Then
            mySQLString = "SELECT sSTAFFID FROM agHELPDESKUSERS"

            LocalRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If LocalRecordset.RecordCount > 0 Then
                LocalRecordset.MoveFirst()

                Do Until LocalRecordset.EOF
                    ' For each help-desk user, looks up the matching SYSID in s3STAFF by STAFFID
                    ' and writes it into iSTAFFSYSID. Parameters are cleared before and after each
                    ' command because myexec is shared, so no stale parameter leaks into the next
                    ' query.
                    sSQLReader = "SELECT SYSID FROM s3STAFF WHERE STAFFID=?"
                    myexec.CommandText = sSQLReader
                    myexec.Connection = myDad.myOleConnection
                    myexec.Parameters.Clear()
                    myexec.Parameters.AddWithValue("@STAFFID", LocalRecordset.Fields.Item("sSTAFFID").Value)
                    lStaffSYSID = myexec.ExecuteScalar
                    myexec.Parameters.Clear()
                    ' The looked-up SYSID is inlined as number text, while the staff ID stays a
                    ' bound parameter.
                    sSQLReader = "UPDATE agHELPDESKUSERS SET iSTAFFSYSID=" & lStaffSYSID.ToString & " WHERE sSTAFFID=?"
                    myexec.CommandText = sSQLReader
                    myexec.Connection = myDad.myOleConnection
                    myexec.Parameters.Clear()
                    myexec.Parameters.AddWithValue("@STAFFID", LocalRecordset.Fields.Item("sSTAFFID").Value)
                    myexec.ExecuteNonQuery()
                    myexec.Parameters.Clear()

                    LocalRecordset.MoveNext()
                Loop
            End If

            LocalRecordset.Close()
        End If

        ' Captures the focused grid row before anything changes; myUpdateRow is used later to
        ' return focus to this row for non-new jobs.
        myRow = gridviewJobs.FocusedRowHandle
        gridviewJobs.OptionsView.ShowColumnHeaders = True
        myUpdateRow = gridviewJobs.FocusedRowHandle

        Call PopTypes()
        comboboxAssigned.Properties.Items.Clear()
        ' Only users of the current department are loaded, ordered by forename. The combo items
        ' and arrAssignedTo are filled in the same loop, so combo index i always describes array
        ' element i.
        mySQLString = "SELECT SYSHELPDESKUSERS, sFORENAME, sSURNAME, sSTAFFID, iSTAFFSYSID FROM agHELPDESKUSERS WHERE iDEPTID = " & myDeptID.ToString & " ORDER BY sFORENAME"

        LocalRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If LocalRecordset.RecordCount > 0 Then
            Try
                LocalRecordset.MoveFirst()

                ' The array is sized to the row count. For example, 3 users give elements 0 to 2,
                ' paired with combo items 0 to 2.
                ReDim arrAssignedTo(LocalRecordset.RecordCount - 1)

                For iAloop = 0 To LocalRecordset.RecordCount - 1
                    arrAssignedTo(iAloop).SYSID = LocalRecordset.Fields.Item("SYSHELPDESKUSERS").Value
                    arrAssignedTo(iAloop).Forename = LocalRecordset.Fields.Item("sFORENAME").Value
                    arrAssignedTo(iAloop).Surname = LocalRecordset.Fields.Item("sSURNAME").Value
                    arrAssignedTo(iAloop).StaffID = LocalRecordset.Fields.Item("sSTAFFID").Value
                    ' StaffSYSID is the only field passed through FixNullDbl; the other fields are
                    ' assigned straight from the recordset.
                    arrAssignedTo(iAloop).StaffSYSID = s3GBCode.FixNullDbl(LocalRecordset.Fields.Item("iSTAFFSYSID").Value)
                    comboboxAssigned.Properties.Items.Add(arrAssignedTo(iAloop).Forename & " " & arrAssignedTo(iAloop).Surname)
                    LocalRecordset.MoveNext()
                Next

            Catch myerror As Exception
                ' If a row fails, the array keeps its full size, but the combo holds only the
                ' users added before the failure, so the index pairing no longer covers every
                ' element.
                cMsgBoxOK("Ok", "There was an Error Retrieving the User Information.", "Error", False, False)
                Exit Try
            End Try
        End If

        LocalRecordset.Close()


        ' Creating or updating makes the fields editable. All the change flags are reset so that
        ' only edits made after the load count as updates.
        If blnNew = True Or blnUpdate = True Then

            memoexAdd.Enabled = True
            comboboxStatus.Properties.ReadOnly = False
            comboboxRequest.Properties.ReadOnly = False
            comboboxAssigned.Properties.ReadOnly = False
            comboboxEstDate.Properties.ReadOnly = False
            comboboxPriority.Properties.ReadOnly = False
            txtJobDesc.Properties.ReadOnly = False
            lookupName.Properties.ReadOnly = False
            lookupNo.Properties.ReadOnly = False
            chkRemind.Properties.ReadOnly = False
            pnlTxtBox.Enabled = True
            pnlSingleType.Enabled = True
            radiogroupRequest.Properties.ReadOnly = False
            blnRequestUpdated = False
            blnAssignedUpdated = False
            blnStatusUpdated = False
            blnEstDateUpdated = False
            blnPriorityUpdated = False
            blnCustUpdated = False
            blnRequestTypeUpdated = False

            ' OPEN is defaulted only for a new job; an update keeps the status already shown.
            If blnUpdate = False Then
                comboboxStatus.EditValue = "OPEN"
            End If
            ' The assign and confirm checkboxes appear ticked only in edit mode, and PanelControl6
            ' is disabled while editing.
            chkAssign.Visible = True
            chkConfirm.Visible = True
            chkAssign.Checked = True
            chkConfirm.Checked = True
            PanelControl6.Enabled = False

            ' The customer table is filled only while it is empty, so later loads reuse it. Both
            ' lookups share that one table: lookupNo binds to the number column and lookupName to
            ' the name column.
            If myCustTable.Rows.Count = 0 Then
                mySQLString = "SELECT CUSTOMERNO AS [Customer No], NAME AS [Customer Name] FROM s3CUSTOMER"
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
                myDataAdapter.Fill(myCustTable)
                lookupNo.Properties.DataSource = myCustTable
                lookupName.Properties.DataSource = myCustTable
                lookupNo.Properties.ValueMember = "Customer No"
                lookupNo.Properties.DisplayMember = "Customer No"
                lookupName.Properties.ValueMember = "Customer Name"
                lookupName.Properties.DisplayMember = "Customer Name"
            End If

        Else

            'UPDATE FROM INITIAL SCREENS LIST.
            Call PopJobsList("")

            ' Browsing mode: the job list is reloaded, every field becomes read-only, the change
            ' flags are cleared, and the status is blanked until a job is displayed.
            memoexAdd.Enabled = False

            txtJobDesc.Properties.ReadOnly = True
            comboboxStatus.Properties.ReadOnly = True
            comboboxRequest.Properties.ReadOnly = True
            comboboxAssigned.Properties.ReadOnly = True
            lookupName.Properties.ReadOnly = True
            lookupNo.Properties.ReadOnly = True
            comboboxEstDate.Properties.ReadOnly = True
            comboboxPriority.Properties.ReadOnly = True
            radiogroupRequest.Properties.ReadOnly = True
            chkRemind.Properties.ReadOnly = True
            dateeditReminder.Properties.ReadOnly = True

            blnRequestUpdated = False
            blnAssignedUpdated = False
            blnStatusUpdated = False
            blnCustUpdated = False
            blnEstDateUpdated = False
            blnRequestTypeUpdated = False
            blnPriorityUpdated = False
            comboboxStatus.EditValue = Nothing
            chkAssign.Visible = False
            chkConfirm.Visible = False
            ' PanelControl6 is enabled only in browsing mode, the reverse of the edit branch.
            PanelControl6.Enabled = True

        End If

        ' A new job starts from blank fields with today as the estimated date and the current user
        ' as logger.
        If blnNew = True Then

            comboboxRequest.Text = ""
            lookupNo.ItemIndex = -1
            comboboxAssigned.Text = ""
            comboboxPriority.Text = ""
            comboboxEstDate.Text = ""
            radiogroupRequest.SelectedIndex = 0
            memoNotes.Text = ""
            lblDaysLeft.Text = ""
            lblLogged.Text = ""
            lblDate.Text = ""
            txtJobDesc.Text = ""
            memoNotes.Text = ""
            lblDaysLeft.Text = ""
            comboboxStatus.SelectedItem = "OPEN"

            comboboxRequest.SelectedItem = Nothing
            comboboxAssigned.SelectedItem = Nothing
            comboboxEstDate.DateTime = Now
            comboboxPriority.SelectedItem = Nothing
            ' The logger's name joins two separate lookups of forename and surname, both keyed by
            ' the current user's iUSERID.
            lblLogged.Text = GetDataField("agHELPDESKUSERS", "sFORENAME", "iUSERID=" & myDad.UserId.ToString) & " " & GetDataField("agHELPDESKUSERS", "sSURNAME", "iUSERID=" & myDad.UserId.ToString)

            ' Reads the department's default request setting. No row returns Nothing and leaves
            ' the radio group at index 0 from above; an empty value selects index 1, and any other
            ' value selects index 0.
            mySQLString = "SELECT sDEFREQUEST FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
            myexec.CommandText = mySQLString
            myexec.Connection = myDad.myOleConnection
            obj = myexec.ExecuteScalar()
            If Not obj Is Nothing Then
                If s3GBCode.FixNull(obj) = "" Then
                    radiogroupRequest.SelectedIndex = 1
                Else
                    radiogroupRequest.SelectedIndex = 0
                End If
            End If

            lblDate.Text = Format(Now, s3GBCode.cnstDTBOUTFORMAT)

            ' The time uses 24-hour format, so 2:05 pm shows as 14:05.
            lblTime.Text = Format(Now, "HH:mm")

        Else

            ' A job that is not new gets focus back on the row captured before the controls were
            ' reset.
            gridviewJobs.FocusedRowHandle = myUpdateRow

        End If
        If blnUpdate = True Then

            ' For an update, DisplayJobInfo runs here only when the estimated date is still empty;
            ' it runs again unconditionally at the end of the load.
            myRow = gridviewJobs.FocusedRowHandle
            myUpdateRow = gridviewJobs.FocusedRowHandle
            gridviewJobs.FocusedRowHandle = myUpdateRow
            If comboboxEstDate.Text = "" Then
                Call DisplayJobInfo()
            End If
        Else
            ' Both new and browsing loads clear the job fields and the reminder, and set the
            ' estimated date to now.
            comboboxRequest.SelectedIndex = -1
            comboboxRequest.Text = ""
            lookupNo.ItemIndex = -1
            lookupNo.Text = ""
            comboboxAssigned.SelectedIndex = -1
            comboboxAssigned.Text = ""
            comboboxPriority.SelectedIndex = -1
            comboboxRequest.Text = ""
            comboboxEstDate.EditValue = Now
            chkRemind.Checked = False
            dateeditReminder.EditValue = Nothing
            TxtJobNumber.Text = ""
            txtJobDesc.Text = ""
        End If
        comboboxRequest.Focus()

        blnReAssigned = False
        blnLoading = False

        ' DisplayJobInfo is called after blnLoading is cleared.
        Call DisplayJobInfo()

        ' The estimated-completion date can be edited only when the current user's
        ' bCHGESTCOMPDATES flag is true.
        bConfirm = s3GBCode.GetBool("bCHGESTCOMPDATES", "agHELPDESKUSERS", "iUSERID=" & myDad.UserId.ToString, myDad)
        comboboxEstDate.Enabled = bConfirm

    End Sub

    ''' <summary>
    ''' Rebuilds the jobs schema from scratch. The grid is detached and its columns cleared first,
    ''' so it picks up the new column set when rebound. The order is 11 fixed columns, then the
    ''' department's type columns, then JobInfo ID and Legacy No.
    ''' </summary>
    Private Sub BuildJobTable()
        gridJobs.DataSource = Nothing
        gridviewJobs.Columns.Clear()

        myJobTable = New System.Data.DataTable("Jobs")

        Dim myDC As System.Data.DataColumn = New System.Data.DataColumn
        Dim sSQLString As String
        Dim myIDRS As New ADODB.Recordset

        myDC.DataType = GetType(System.Int64)
        myDC.ColumnName = "Job No"
        myDC.Caption = "Job No"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.String)
        myDC.ColumnName = "Request Type"
        myDC.Caption = "Request Type"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.String)
        myDC.ColumnName = "Request From"
        myDC.Caption = "Request From"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.String)
        myDC.ColumnName = "Assigned To"
        myDC.Caption = "Assigned To"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.String)
        myDC.ColumnName = "Priority"
        myDC.Caption = "Priority"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.String)
        myDC.ColumnName = "Status"
        myDC.Caption = "Status"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.Int64)
        myDC.ColumnName = "Days Left"
        myDC.Caption = "Days Left"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.DateTime)
        myDC.ColumnName = "Est Comp"
        myDC.Caption = "Est Comp"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.DateTime)
        myDC.ColumnName = "Last Update"
        myDC.Caption = "Last Update"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.String)
        myDC.ColumnName = "Logged By"
        myDC.Caption = "Logged By"
        myJobTable.Columns.Add(myDC)

        myDC = New System.Data.DataColumn
        myDC.DataType = GetType(System.String)
        ' Init Log Date is a string column, unlike the DateTime columns Est Comp and Last Update.
        myDC.ColumnName = "Init Log Date"
        myDC.Caption = "Init Log Date"
        myJobTable.Columns.Add(myDC)

        'ADD ALL THE TYPE COLUMNS

        sSQLString = "SELECT sDESC FROM agHELPDESKMAIN WHERE (sTYPE = 'List' OR sTYPE='Text') AND iDEPTID=" & myDeptID.ToString

        ' Each List or Text type becomes a string column named by its sDESC. A name already in the
        ' table makes Columns.Add throw, which skips the remaining columns, including JobInfo ID
        ' and Legacy No, but the table is still bound below.
        Try
            myIDRS.Open(sSQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If myIDRS.RecordCount > 0 Then
                myIDRS.MoveFirst()

                Do Until myIDRS.EOF

                    myDC = New System.Data.DataColumn
                    myDC.DataType = GetType(System.String)
                    myDC.ColumnName = myIDRS.Fields.Item("sDESC").Value
                    myDC.Caption = myIDRS.Fields.Item("sDESC").Value
                    myJobTable.Columns.Add(myDC)

                    myIDRS.MoveNext()
                Loop
            End If

            myIDRS.Close()
            ' JobInfo ID and Legacy No are appended after the type columns, so they always come
            ' last when the build succeeds.
            myDC = New System.Data.DataColumn
            myDC.DataType = GetType(System.Int64)
            myDC.ColumnName = "JobInfo ID"
            myDC.Caption = "JobInfo ID"
            myJobTable.Columns.Add(myDC)

            myDC = New System.Data.DataColumn
            myDC.DataType = GetType(System.Int64)
            myDC.ColumnName = "Legacy No"
            myDC.Caption = "Legacy No"
            myJobTable.Columns.Add(myDC)

        Catch myerror As Exception
            cMsgBoxOK("OK", "There was an error building the Jobs Table", "Error", False, False)
        End Try

        ' The table is bound even after a build error, so the grid shows whatever columns were
        ' added.
        gridJobs.DataSource = myJobTable
        gridviewJobs.RefreshData()

    End Sub


    ''' <summary>
    ''' Builds DoNotIncludeSQLStr as a run of status exclusions to append to a job query. For
    ''' example, excluded statuses 4 and 7 give " AND iSTATUS &lt;&gt; '4'  AND iSTATUS &lt;&gt; '7'
    ''' ". It starts as a single space, so appending it adds no condition when cancelled jobs are
    ''' shown.
    ''' </summary>
    Private Sub GetDoNotIncludeID()
        Dim oStatusRS As ADODB.Recordset
        Dim mSQL As String

        Try
            DoNotIncludeSQLStr = " "
            If myMum.ChkShowCancelled.EditValue = False Then

                oStatusRS = New ADODB.Recordset

                mSQL = "select SYSHELPDESKSTATUS " & _
                    "from agHELPDESKSTATUS where DONOTINCLUDE = 'True'"

                oStatusRS.ActiveConnection = myDad.myConnection
                oStatusRS.Open(mSQL)

                ' With no excluded statuses, MoveFirst on the empty recordset raises an error,
                ' which the catch turns back into the single-space string.
                oStatusRS.MoveFirst()
                Do Until oStatusRS.EOF()

                    DoNotIncludeSQLStr = DoNotIncludeSQLStr & " AND iSTATUS <> '" & oStatusRS.Fields.Item("SYSHELPDESKSTATUS").Value.ToString & "' "
                    oStatusRS.MoveNext()

                Loop

                oStatusRS.Close()
            End If
        Catch ex As Exception
            ' Any failure resets the fragment, so a partly built filter is never kept.
            DoNotIncludeSQLStr = " "
        End Try
    End Sub

End Class
