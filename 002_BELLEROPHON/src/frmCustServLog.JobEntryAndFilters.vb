' Runs the job-entry and job-list side of the customer-service log form. Starting a job clears the
' entry panel, takes a six-digit number from a seed, inserts a minimal OPEN row through SaveNewJob
' and SaveData, and fills the header labels. The lookup combos refill from their tables on
' drop-down. Their change handlers call ValueChange only when neither bNavigate nor bNewMode is
' set, and each keeps the previous text in a myOld field so the next message can show both the old
' and the new value. MainFilter turns the filter controls into AND clauses for ShowFilter, which
' runs one joined query and fills lviewData. Double-clicking a row loads that job through
' GetJobDetails.
Imports System.Data.OleDb
Imports ADODB
Imports System.ComponentModel
Partial Public Class frmCustServLog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads forename and surname with two separate scalar queries on the shared OleDb connection
    ''' and joins them with one space. FullName is set only after both reads succeed. If either read
    ''' throws (for example, CStr on a null column value), the message box shows and the result is
    ''' an empty string.
    ''' </summary>
    Private Function GetStaffName(ByVal myID As Long) As String
        Dim myCommand As New OleDbCommand
        Dim Name1 As String = ""
        Dim FullName As String
        Dim Name2 As String = ""
        FullName = ""

        Try
            myCommand.CommandText = "SELECT TOP 1 FORENAME FROM s3STAFF WHERE USERID=" & myID.ToString
            myCommand.Connection = myDad.myOleConnection
            Name1 = CStr(myCommand.ExecuteScalar)

            myCommand.CommandText = "SELECT TOP 1 SURNAME FROM s3STAFF WHERE USERID=" & myID.ToString
            myCommand.Connection = myDad.myOleConnection
            Name2 = CStr(myCommand.ExecuteScalar)

            FullName = Name1 & " " & Name2

        Catch
            Call cMsgBoxOK("Ok", "User Name Not Found.", "Error", False, False)
        End Try

        Return FullName

    End Function

    Private Sub btnStartNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStartNew.Click
        ' Only a return of 1 goes ahead; any other answer leaves the form and the table untouched.
        If cMsgBox("Yes", "No", "All current Information will be cleared. Make sure you have Saved any changes." & vbNewLine & "Continue and Start a New Job?", "Please Confirm", False, False) = 1 Then
            ' Set before clearing and filling the combos, so their SelectedIndexChanged handlers
            ' skip ValueChange while the form is reset.
            bNewMode = True
            Call ResetData()
            ' The seed is padded to six digits, so 42 becomes 000042. The same text goes to
            ' SaveNewJob, so the job row exists before any details are entered.
            txtJobNo.Text = Format(GetNewCustServSeed(myDad), "000000")
            Call SaveNewJob(txtJobNo.Text)
            btnUpdate.Visible = False
            pTasksSave.Visible = True
            pJobNavigate.Visible = False
            btnSave.Visible = True
            cboxStatus.Text = "OPEN"

            ' Str gives the ID as text with a leading space, and it is converted back to Long for
            ' the parameter.
            lblLoggedBy.Text = GetStaffName(Str(myDad.UserId))
            lblDate.Text = Format(Now, "dd/MM/yyyy HH:mm")
            lblLastBy.Text = GetStaffName(Str(myDad.UserId))
            lblLastDate.Text = Format(Now, "dd/MM/yyyy HH:mm")

            Call PopulateActions()
            tcCustServLog.SelectedTab = tpJobDetails
        End If
    End Sub

    ''' <summary>
    ''' Clears only the TextBox and ComboBox controls that are direct children of pNew; controls
    ''' inside nested containers keep their text. Then resets the selection fields to 0.
    ''' </summary>
    Private Sub ResetData()
        Dim myControl As Control

        For Each myControl In pNew.Controls
            If TypeOf myControl Is TextBox Or TypeOf myControl Is ComboBox Then
                myControl.Text = ""
            End If
        Next

        lblDaysToComp.Text = ""

        iCustNo = 0
        iCustName = 0
        iCommType = 0
        iReqType = 0
        iPriority = 0
        iGivenTo = 0
        iStatus = 0
    End Sub

    ''' <summary>
    ''' Rebuilds the list each time, so the confirmation action starts unchecked and the assignment
    ''' action starts checked.
    ''' </summary>
    Private Sub PopulateActions()
        lboxActions.Items.Clear()
        lboxActions.Items.Add("Send Confirmation Email", False)
        lboxActions.Items.Add("Send Assignment Email", True)
    End Sub

    ''' <summary>
    ''' Inserts a skeleton job row with a new SYSID from GetNewSeed and the job number written as an
    ''' unquoted literal. Both timestamps are month-first quoted strings, the status is the SYSID of
    ''' the OPEN status row, and the current user is both logger and last updater.
    ''' </summary>
    Private Sub SaveNewJob(ByVal myJobNo As String)
        Dim myTable As String = "s3CUSTSERVICE"
        Dim myFields As String = "SYSID,cJOBNO,cDATETIME,cSTATUS,cLOGGEDBY,cLASTUPDBY,cLASTUPDDATE"
        Dim myValues As String = ""
        Dim myStatus As String = GetID("SYSID", "s3CUSTSERVICESTATUS", "cSTATUS='OPEN'", myDad).ToString

        ' The values must stay in the same order as myFields. Seed 57, job 000042 and user 7 give
        ' 57,000042,'<time>',<status>, 7, 7,'<time>'.
        myValues = GetNewSeed(myDad).ToString & "," & myJobNo & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & myStatus & "," & Str(myDad.UserId) & "," & Str(myDad.UserId) & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'"
        Call SaveData(myTable, myFields, myValues)
    End Sub

    ''' <summary>
    ''' Joins the pieces into one INSERT as they are, so every value must already be a SQL literal,
    ''' with quotes where the column needs them. ExecuteScalar's result is ignored.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim mySQL As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myCommand As New OleDbCommand
        With myCommand
            .CommandText = mySQL
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Sets one field only. mySetVal must be a ready SQL literal, and myWhere must be a non-empty
    ''' condition, or the statement ends with a bare WHERE.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim mySQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myCommand As New OleDbCommand
        With myCommand
            .CommandText = mySQL
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Opens an ADODB keyset cursor on myDad.myConnection, not the OleDb connection, so RecordCount
    ''' is known at once. The caller owns the returned recordset and must close it.
    ''' </summary>
    Private Function GetData(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Recordset
        Dim myData As New Recordset
        Dim myDataQuery As New OleDbCommand

        With myDataQuery
            Dim mySQL As String = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
            myData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        End With

        Return myData
    End Function

    ''' <summary>
    ''' While no job number exists, a switch to any tab other than tpNewAmend is cancelled and the
    ''' selection is forced back to it.
    ''' </summary>
    Private Sub tcCustServLog_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcCustServLog.Selecting
        If txtJobNo.Text = "" Then
            e.Cancel = e.TabPage IsNot tpNewAmend
            tcCustServLog.SelectedTab = tpNewAmend
        End If
    End Sub

    ''' <summary>
    ''' PopCombo runs on every drop-down, so the list always reflects the lookup table's current
    ''' rows.
    ''' </summary>
    Private Sub cboxReqType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxReqType.DropDown
        PopCombo(cboxReqType, "*", "s3CUSTSERVICEREQTYPE", "cREQDESC", True, "")
    End Sub

    Private Sub cboxReqType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxReqType.KeyUp
        AutoComplete(cboxReqType, e)
    End Sub

    ''' <summary>
    ''' The old value is updated only when a change is logged, so the next message reports the last
    ''' logged value.
    ''' </summary>
    Private Sub cboxReqType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxReqType.SelectedIndexChanged
        If bNavigate = False And bNewMode = False Then
            ValueChange("Changed the REQ TYPE from " & myOldReqType & " to " & cboxReqType.Text)
            myOldReqType = cboxReqType.Text
        End If
    End Sub

    Private Sub cboxComType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxComType.DropDown
        PopCombo(cboxComType, "*", "s3CUSTSERVICECOMTYPE", "cCOMTYPE", True, "")
    End Sub

    Private Sub cboxComType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxComType.KeyUp
        AutoComplete(cboxComType, e)
    End Sub

    Private Sub cboxComType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxComType.SelectedIndexChanged
        If bNavigate = False And bNewMode = False Then
            ValueChange("Changed the COM TYPE from " & myOldComType & " to " & cboxComType.Text)
            myOldComType = cboxComType.Text
        End If
    End Sub

    Private Sub cboxPriority_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxPriority.DropDown
        PopCombo(cboxPriority, "*", "s3CUSTSERVICEPRIORITY", "cPRIORITY", False, "")
    End Sub

    Private Sub cboxPriority_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxPriority.KeyUp
        AutoComplete(cboxPriority, e)
    End Sub

    ''' <summary>
    ''' GetDaysToComp runs in both branches, so the estimated date always follows the priority; only
    ''' the change log is suppressed during navigation or new-job setup.
    ''' </summary>
    Private Sub cboxPriority_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxPriority.SelectedIndexChanged
        If bNavigate = False And bNewMode = False Then
            Call GetDaysToComp(cboxPriority.Text)
            ValueChange("Changed the PRIORITY from " & myOldPriority & " to " & cboxPriority.Text)
            myOldPriority = cboxPriority.Text
        Else
            Call GetDaysToComp(cboxPriority.Text)
        End If
    End Sub

    Private Sub GetDaysToComp(ByVal myPriority As String)
        ' Single quotes in the priority are doubled before they go into the literal.
        Dim myDays As Recordset = GetData("s3CUSTSERVICEPRIORITY", "cDAYS", "cPRIORITY='" & Replace(myPriority, "'", "''") & "'")

        ' With no matching priority row, the days label and the estimated date keep their earlier
        ' values.
        If myDays.RecordCount > 0 Then
            lblDaysToComp.Text = myDays.Fields("cDAYS").Value
            Call CalcDaysToComp()
        End If
        myDays.Close()
    End Sub

    Private Sub CalcDaysToComp()
        ' Today drops the time so the result is a plain date, whatever the culture's date order.
        Dim myDate As Date = Today
        ' Adds two weekend days for each rounded five days. Three days gives 3/5 = 0.6, which CInt
        ' rounds to 1, so 2 extra days and 5 days in all; ten days gives 14. The label must hold
        ' integer text or CInt throws.
        Dim myExtras As Integer = CInt(CInt(lblDaysToComp.Text) / 5)
        myExtras = myExtras * 2
        Dim myReturnDate As Date = myDate.AddDays(CInt(lblDaysToComp.Text) + myExtras)

        ' Saturday moves forward two days to Monday, so the Sunday check below cannot fire after
        ' it; a Sunday moves one day to Monday.
        If myReturnDate.DayOfWeek = DayOfWeek.Saturday Then
            myReturnDate = myReturnDate.AddDays(2)
        End If
        If myReturnDate.DayOfWeek = DayOfWeek.Sunday Then
            myReturnDate = myReturnDate.AddDays(1)
        End If

        dtpEstCompDate.Value = myReturnDate
    End Sub

    Private Sub cboxGivenTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxGivenTo.DropDown
        PopGivenTo(cboxGivenTo)
    End Sub

    Private Sub cboxGivenTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxGivenTo.KeyUp
        AutoComplete(cboxGivenTo, e)
    End Sub

    Private Sub cboxGivenTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxGivenTo.SelectedIndexChanged
        If bNavigate = False And bNewMode = False Then
            ValueChange("Changed the GIVEN TO from " & myOldGivenTo & " to " & cboxGivenTo.Text)
            myOldGivenTo = cboxGivenTo.Text
        End If
    End Sub

    Private Sub cboxStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStatus.DropDown
        PopCombo(cboxStatus, "*", "s3CUSTSERVICESTATUS", "cSTATUS", False, "")
    End Sub

    Private Sub cboxStatus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxStatus.KeyUp
        AutoComplete(cboxStatus, e)
    End Sub

    Private Sub cboxStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxStatus.SelectedIndexChanged
        If bNavigate = False And bNewMode = False Then
            ValueChange("Changed the STATUS from " & myOldStatus & " to " & cboxStatus.Text)
            myOldStatus = cboxStatus.Text
        End If
    End Sub

    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Call MainFilter()
    End Sub

    ''' <summary>
    ''' Shows a wait cursor and disables the button while the query runs, then restores both after
    ''' ShowFilter returns.
    ''' </summary>
    Private Sub MainFilter()
        Cursor.Current = Cursors.WaitCursor
        btnFilter.Text = "Refreshing List..."
        btnFilter.Enabled = False

        Dim myCust As String = ""
        Dim myComType As String = ""
        Dim myReqType As String = ""
        Dim myGivenTo As String = ""
        Dim myStatus As String = ""
        Dim myCustType As String = ""

        ' Each non-empty filter control adds an AND clause with its single quotes doubled. The
        ' date condition is always sent first, so the WHERE clause is never empty.
        If txtfCustName.Text <> "" Then
            myCust = "AND s3CUSTOMER.NAME='" & Replace(txtfCustName.Text, "'", "''") & "'"
        End If

        If cboxfCustType.Text <> "" Then
            myCustType = " AND s3CUSTOMERTYPES.DESCRIPTION='" & Replace(cboxfCustType.Text, "'", "''") & "'"
        End If

        If cboxfComType.Text <> "" Then
            myComType = " AND s3CUSTSERVICECOMTYPE.cCOMTYPE='" & Replace(cboxfComType.Text, "'", "''") & "'"
        End If

        If cboxfReqType.Text <> "" Then
            myReqType = " AND s3CUSTSERVICEREQTYPE.cREQDESC='" & Replace(cboxfReqType.Text, "'", "''") & "'"
        End If

        If cboxfGivenTo.Text <> "" Then
            ' Matches staff by forename, a space and surname joined in SQL, the same form the
            ' list's staff column shows.
            myGivenTo = " AND s3STAFF.FORENAME+' '+s3STAFF.SURNAME='" & Replace(cboxfGivenTo.Text, "'", "''") & "'"
        End If

        If cboxfStatus.Text <> "" Then
            ' NOT COMPLETED is not a stored status; it selects every job whose status is anything
            ' other than COMPLETED.
            If cboxfStatus.Text = "NOT COMPLETED" Then
                myStatus = " AND s3CUSTSERVICESTATUS.cSTATUS<>'COMPLETED'"
            Else
                myStatus = " AND s3CUSTSERVICESTATUS.cSTATUS='" & Replace(cboxfStatus.Text, "'", "''") & "'"
            End If
        End If

        If rbJobDate.Checked = True Then
            ' The To bound is midnight at the start of the following day, so the whole To day is included.
            ' Dates go to SQL month-first, unlike the day-first display format.
            ShowFilter("s3CUSTSERVICE.cDATETIME>='" & Format(dtpFilterFrom.Value, "MM/dd/yyyy") & "' AND s3CUSTSERVICE.cDATETIME<'" & Format(dtpFilterTo.Value.AddDays(1), "MM/dd/yyyy") & "'", myCust, myComType, myReqType, myGivenTo, myStatus, "", myCustType)
        Else
            ' Filters on the estimated job date, with both bounds inclusive. The empty string
            ' takes the job-number slot.
            ShowFilter("s3CUSTSERVICE.cESTJOBDATE>='" & Format(dtpFilterFrom.Value, "MM/dd/yyyy") & "' AND s3CUSTSERVICE.cESTJOBDATE<='" & Format(dtpFilterTo.Value, "MM/dd/yyyy") & "'", myCust, myComType, myReqType, myGivenTo, myStatus, "", myCustType)
        End If

        Cursor.Current = Cursors.Default
        btnFilter.Text = "Show Filter for Above"
        btnFilter.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds one query and appends the clauses directly after WHERE. So myDates must be a complete
    ''' condition, and each later argument must be empty or start with AND. ISNULL turns null text
    ''' columns into empty strings for the string work below; LASTUPDATE and cDATETIME are not
    ''' wrapped. The right outer joins keep every service row, even with no customer or customer
    ''' type, and the lookup tables are left joined.
    ''' </summary>
    Private Overloads Sub ShowFilter(ByVal myDates As String, ByVal myCust As String, ByVal myComType As String, ByVal myReqType As String, ByVal myGivenTo As String, ByVal myStatus As String, ByVal FindJobNo As String, ByVal myCustType As String)
        Dim FilterData As New Recordset
        Dim mySQL As String = ""
        Dim i As Integer = 0
        Dim DaysSinceLast As Integer
        Dim DaysTillComp As Integer
        Dim myListItem As ListViewItem
        Dim LastUpddate As Date
        Dim EstComplete As Date
        Dim DaysOvrd As Integer

        mySQL = "SELECT s3CUSTSERVICE.cJOBNO, " & _
                "ISNULL(s3STAFF.FORENAME, '') AS FORENAME, " & _
                "ISNULL(s3STAFF.SURNAME, '') AS SURNAME, " & _
                "ISNULL(s3CUSTOMER.NAME, '') AS CUSTNAME, " & _
                "ISNULL(s3CUSTSERVICE.cCUSTREF, '') AS CUSTREF, " & _
                "ISNULL(s3CUSTSERVICEPRIORITY.cPRIORITY, '') AS PRIORITY, " & _
                "ISNULL(s3CUSTSERVICE.cORDERNO, '') AS ORDERNO, " & _
                "ISNULL(s3CUSTSERVICECOMTYPE.cCOMTYPE, '') AS COMTYPE, " & _
                "ISNULL(s3CUSTSERVICEREQTYPE.cREQDESC, '') AS REQTYPE, " & _
                "ISNULL(s3CUSTSERVICESTATUS.cSTATUS, '') AS JOBSTATUS, " & _
                "ISNULL(s3CUSTSERVICE.cESTJOBDATE, '') AS ESTJOBDATE, " & _
                "s3CUSTSERVICE.cLASTUPDDATE AS LASTUPDATE, " & _
                "s3CUSTSERVICE.cDATETIME " & _
                "FROM  s3CUSTOMERTYPES RIGHT OUTER JOIN " & _
                "s3CUSTOMER ON s3CUSTOMERTYPES.SYSID = s3CUSTOMER.TYPE RIGHT OUTER JOIN " & _
                "s3CUSTSERVICE LEFT OUTER JOIN " & _
                "s3CUSTSERVICESTATUS ON s3CUSTSERVICE.cSTATUS = s3CUSTSERVICESTATUS.SYSID LEFT OUTER JOIN " & _
                "s3CUSTSERVICEREQTYPE ON s3CUSTSERVICE.cREQTYPE = s3CUSTSERVICEREQTYPE.SYSID LEFT OUTER JOIN " & _
                "s3CUSTSERVICECOMTYPE ON s3CUSTSERVICE.cCOMMTYPE = s3CUSTSERVICECOMTYPE.SYSID LEFT OUTER JOIN " & _
                "s3CUSTSERVICEPRIORITY ON s3CUSTSERVICE.cPRIORITY = s3CUSTSERVICEPRIORITY.SYSID ON " & _
                "s3CUSTOMER.SYSID = s3CUSTSERVICE.cREQUESTFROM LEFT OUTER JOIN " & _
                "s3STAFF ON s3CUSTSERVICE.cGIVENTO = s3STAFF.SYSID " & _
                "WHERE " & myDates & myCust & myComType & myReqType & myGivenTo & myStatus & FindJobNo & myCustType
        ' The keyset cursor makes RecordCount valid before the loop, both for the label and the
        ' empty check.
        FilterData.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        lblRecCount.Text = FilterData.RecordCount.ToString & " Job(s) Found"
        lviewData.Items.Clear()

        If FilterData.RecordCount > 0 Then
            FilterData.MoveFirst()

            Do While FilterData.EOF = False
                Dim JobNumber As String = Format(FilterData.Fields("cJOBNO").Value, "000000")
                Dim iIndex As Integer = 0

                ' LastUpddate holds the estimated job date and EstComplete the last update date.
                ' Taking the Date part drops the times so DateDiff counts whole calendar days.
                LastUpddate = CDate(FilterData.Fields("ESTJOBDATE").Value).Date
                EstComplete = CDate(FilterData.Fields("LASTUPDATE").Value).Date
                ' Counts whole days from the estimated date to the last update. An estimate on the
                ' 10th and a last update on the 12th gives 2.
                DaysOvrd = CInt(DateDiff(DateInterval.Day, LastUpddate, EstComplete))

                ' For a completed job, the image is 3 if it finished before the estimate, 4 on the
                ' same day, and 5 after it. The three tests cover every value, and the days-left
                ' column is 0.
                If FilterData.Fields("JOBSTATUS").Value = "COMPLETED" Then
                    DaysTillComp = 0
                    If DaysOvrd = 0 Then
                        i = 4
                    End If
                    If DaysOvrd < 0 Then
                        i = 3
                    End If
                    If DaysOvrd > 0 Then
                        i = 5
                    End If
                End If

                If FilterData.Fields("JOBSTATUS").Value <> "COMPLETED" Then
                    ' For an open job, the image depends on days from the estimated date to now. A
                    ' positive value gives 2, 0 down to -3 gives 1, and -4 or less gives 0. An
                    ' estimate three days ahead gives -3, so the job shows as due. These ranges
                    ' also cover every value, so i never carries over from the previous row.
                    DaysSinceLast = DateDiff(DateInterval.Day, LastUpddate, Now)
                    If DaysSinceLast > 0 Then
                        i = 2 'overdue
                    End If
                    If DaysSinceLast <= 0 And DaysSinceLast >= -3 Then
                        i = 1 'due
                    End If
                    If DaysSinceLast <= -4 Then
                        i = 0 'not due
                    End If

                    ' Counts days from today to the estimate plus one, floored at zero. An
                    ' estimate tomorrow shows 2, one today shows 1, and one yesterday shows 0.
                    DaysTillComp = DateDiff(DateInterval.Day, Today, LastUpddate)
                    DaysTillComp = DaysTillComp + 1
                    If DaysTillComp < 0 Then
                        DaysTillComp = 0
                    End If
                End If

                ' i is the image index and also picks the colour. Red means open overdue or
                ' completed late, dark orange means due, green means not due or completed early,
                ' and gold means completed on the estimated day.
                myListItem = New ListViewItem(JobNumber, i)
                If i = 2 Or i = 5 Then
                    myListItem.ForeColor = Color.Red
                End If
                If i = 1 Then
                    myListItem.ForeColor = Color.DarkOrange
                End If
                If i = 0 Or i = 3 Then
                    myListItem.ForeColor = Color.Green
                End If
                If i = 4 Then
                    myListItem.ForeColor = Color.Gold
                End If

                ' Padded to three digits, so 7 shows as 007.
                myListItem.SubItems.Add(Format(DaysTillComp, "000"))
                ' Both name parts come through ISNULL, so + never sees a null. A job with no
                ' assignee shows a single space.
                myListItem.SubItems.Add(FilterData.Fields("FORENAME").Value + " " + FilterData.Fields("SURNAME").Value)
                myListItem.SubItems.Add(FilterData.Fields("CUSTNAME").Value)
                myListItem.SubItems.Add(FilterData.Fields("CUSTREF").Value)
                myListItem.SubItems.Add(FilterData.Fields("REQTYPE").Value)
                myListItem.SubItems.Add(FilterData.Fields("PRIORITY").Value)
                myListItem.SubItems.Add(FilterData.Fields("ORDERNO").Value)
                ' The creation time is shown day-first, unlike the month-first literals sent to
                ' SQL.
                myListItem.SubItems.Add(Format(FilterData.Fields("cDATETIME").Value, "dd/MM/yyyy HH:mm"))
                lviewData.Items.AddRange(New ListViewItem() {myListItem})
                FilterData.MoveNext()
            Loop

        End If

        ' Closed only after the whole result has been copied into the list view.
        FilterData.Close()
    End Sub

    Private Sub btnAddNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddNotes.Click
        Dim myMessage As String = ""

        If txtAddNotes.Text <> "" Then
            ' Builds a line such as (<date> at <time>)-FULL NAME: text, with the name in upper
            ' case. If the staff lookup fails, the name part is empty.
            myMessage = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")" & "-" & UCase(GetStaffName(myDad.UserId)) & ": " & txtAddNotes.Text
            txtNotes.Text = txtNotes.Text & myMessage & vbNewLine
            txtNotes.Focus()
            ' Focus comes first because SendKeys types into the focused control. Ctrl+End moves
            ' the caret past the new note.
            SendKeys.Send("^({END})")
            txtAddNotes.Text = ""
        End If
    End Sub

    Private Sub cboxfComType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfComType.DropDown
        PopCombo(cboxfComType, "*", "s3CUSTSERVICECOMTYPE", "cCOMTYPE", True, "")
    End Sub

    Private Sub cboxfComType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxfComType.KeyUp
        AutoComplete(cboxfComType, e)
    End Sub

    Private Sub cboxfComType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxfComType.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' SortListView receives the index of the clicked column.
    ''' </summary>
    Private Sub lviewData_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewData.ColumnClick
        SortListView(lviewData, e.Column)
    End Sub

    ''' <summary>
    ''' Next is enabled only when the selected row is not the last, and Previous only when it is not
    ''' the first; neither is disabled here. The position text comes from Str, so it has a leading
    ''' space, as in " 3 of 10". Clearing bNewMode lets the combo handlers log changes again,
    ''' subject to bNavigate.
    ''' </summary>
    Private Sub lviewData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewData.DoubleClick
        If lviewData.SelectedItems.Count > 0 Then
            If lviewData.SelectedItems(0).Index < lviewData.Items.Count - 1 Then
                btnNextJob.Enabled = True
            End If
            If lviewData.SelectedItems(0).Index > 0 Then
                btnPreviousJob.Enabled = True
            End If
            lblScrollJobs.Text = Str(lviewData.SelectedItems(0).Index + 1) & " of " & lviewData.Items.Count.ToString
            bNewMode = False
            Call GetJobDetails()
        End If
    End Sub

End Class
