' Adds training courses to a staff member's record, lets the user set the level reached on a
' course, works out an hourly rate of pay from salary and recorded working hours, and builds the
' fingerprint grid. bttnView switches the course grid between single courses and plans by changing
' button captions, and bttnAdd then picks its behaviour from its own caption. Adding a course
' first checks agHRSTAFFATTENDANCE for clashing dates, then writes one agHRSTAFFTRAINING row and
' one 'Training' attendance row per course, then calls PopStaffCurrentCourses to refresh. Every
' query reuses the shared mySQLString and myExec command against myDad's connections, so each call
' overwrites the last one's text. PopPrintTable must run before PopPrints, because PopPrints
' writes to table rows 0 to 4 by position.
#Region " Imports "

Imports ADODB
Imports System.Data.OleDb
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors

#End Region

Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Form Level Vars "

    'to be set by forms

#End Region

#Region " Training "

#Region " Add Course "

    ''' <summary>
    ''' The work this button does depends on its caption, which bttnView_Click switches between "Add
    ''' Course" and "Add Plan Courses". Any other caption matches no Case, so a click does nothing.
    ''' </summary>
    Private Sub bttnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnAdd.Click
        Dim blDates As Boolean = True

        ' Finds the logged-in user's STAFFID from their USERID. It is used only to look up the
        ' forename and surname written to sAUTHORISEDBY, not as the staff member who receives the
        ' course.
        Dim myUserId As String = GetDataField("s3STAFF", "STAFFID", "USERID=" & myDad.UserId.ToString)

        Select Case bttnAdd.Text
            'add the selected course, or every course of the plan, to the staff training and attendance tables

            Case "Add Course"
                ' Exits quietly when no row is focused or the focused row is not a TrainingRecord.
                Dim myTrainingRec As TrainingRecord = CType(gridviewCourses.GetRow(gridviewCourses.FocusedRowHandle), TrainingRecord)
                If myTrainingRec Is Nothing Then Exit Sub
                Try
                    ' Reads the event's own dates and flags, so the attendance row copies them
                    ' from agHRTRAININGEVENTS rather than from the grid. If no event row exists,
                    ' nothing is inserted and no message is shown.
                    Dim sTrainSQL As String = "SELECT dSTART, dEND, bHALFDAY, bPAYED FROM agHRTRAININGEVENTS " _
                                                    & "WHERE SYSHRTRAININGEVENTS=" & myTrainingRec.SYSID.ToString

                    Dim sStartDate As Date
                    Dim sEndDate As Date

                    Dim rsTrainEvent As New Recordset
                    rsTrainEvent.Open(sTrainSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    If rsTrainEvent.RecordCount > 0 Then
                        rsTrainEvent.MoveFirst()

                        sStartDate = rsTrainEvent.Fields("dSTART").Value
                        sEndDate = rsTrainEvent.Fields("dEND").Value

                        'check if there are any holidays or training events between these dates
                        Dim rsCourseCheck As New Recordset
                        ' Matches any attendance row of this staff member whose range covers the
                        ' course start, or that begins on or before the course end and ends on or
                        ' after the course start. Holidays and earlier training rows both live in
                        ' this table, so any match blocks the course. Dates are sent as MM/dd/yyyy
                        ' text.
                        mySQLString = "SELECT * FROM agHRSTAFFATTENDANCE WHERE " _
                            & "(dSTART<='" & Format(sStartDate, "MM/dd/yyyy") & "' AND dEND >='" & Format(sStartDate, "MM/dd/yyyy") & "' AND sSTAFFID='" & SafeSQL(myStaffID) & "') " _
                            & "OR (dSTART<='" & Format(sEndDate, "MM/dd/yyyy") & "' AND dEND >='" & Format(sStartDate, "MM/dd/yyyy") & "' AND sSTAFFID='" & SafeSQL(myStaffID) & "')"
                        rsCourseCheck.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                        If rsCourseCheck.RecordCount > 0 Then
                            'a holiday or training event falls on one of these days
                            blDates = False

                        End If
                        rsCourseCheck.Close()

                        ' The training row and the attendance row are written as two separate
                        ' commands with separate seeds. If the second command throws, the first
                        ' row is already stored, and the catch only shows a message.
                        If blDates = True Then

                            'insert course into - agHRSTAFFTRAINING
                            Dim lNewSeed As Long = s3GBCode.GetNewSeed(myDad)

                            ' Links the staff member to the event through iEVENTID, using a fresh
                            ' key from GetNewSeed.
                            mySQLString = "INSERT INTO agHRSTAFFTRAINING (SYSHRSTAFFTRAINING, iEVENTID, sSTAFFID) " _
                            & "VALUES (" & lNewSeed.ToString & "," _
                            & myTrainingRec.SYSID.ToString & ",'" _
                            & SafeSQL(myStaffID.ToString) & "')"

                            ' The connection is set again before every execute, because GetDate
                            ' and other callers share myExec.
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()

                            'insert the training event into their attendance sheet
                            Dim lNewAttendanceSeed As Long = s3GBCode.GetNewSeed(myDad)

                            ' The authoriser is stored as "forename surname" of the logged-in
                            ' user. bPAYED and bHALFDAY are copied as text from the event record.
                            mySQLString = "INSERT INTO agHRSTAFFATTENDANCE (SYSHRSTAFFATTENDANCE, sSTAFFID, dSTART, dEND, sTYPE, sAUTHORISEDBY, bPAYED,bHALFDAY ) " _
                            & "VALUES  (" & lNewAttendanceSeed.ToString & ",'" _
                            & SafeSQL(myStaffID.ToString) & "','" _
                            & Format(sStartDate, "MM/dd/yyyy") & "','" _
                            & Format(sEndDate, "MM/dd/yyyy") & "', 'Training', '" _
                            & SafeSQL(GetDataField("s3staff", "FORENAME", "STAFFID='" & SafeSQL(myUserId) & "'")) & " " _
                            & SafeSQL(GetDataField("s3staff", "SURNAME", "STAFFID='" & SafeSQL(myUserId) & "'")) _
                            & "','" & rsTrainEvent.Fields("bPAYED").Value.ToString & "','" & rsTrainEvent.Fields("bHALFDAY").Value.ToString & "')"

                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()

                            'refresh grid
                            PopStaffCurrentCourses()

                        Else
                            ' The name in this message is the staff member being edited
                            ' (myStaffID), not the logged-in user.
                            s3GBCode.cMsgBoxOK("OK", GetDataField("s3staff", "FORENAME", "STAFFID='" & SafeSQL(myStaffID) & "'") & " " _
                        & GetDataField("s3staff", "SURNAME", "STAFFID='" & SafeSQL(myStaffID) & "'") _
                        & " is not available for training on these dates", "Dates Unavailable", False, False)
                        End If
                    End If
                    rsTrainEvent.Close()

                Catch Ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The Course", "Error", False, False)
                End Try


            ' Plan mode works all-or-nothing. Every course in the grid is checked first, and a
            ' clash on any one of them blocks the whole plan, because blDates is never reset to
            ' True inside the loop.
            Case "Add Plan Courses"
                Try
                    'firstly check if it is possible

                    'get all the courses in the plan grid
                    'check if user is on holiday at the same time

                    For iAloop = 0 To gridviewCourses.RowCount - 1
                        ' RowCount here is whatever the courses grid currently shows, which in
                        ' plan mode is filled through ReFreshPlanCourses.
                        Dim myTrainingRec As TrainingRecord = CType(gridviewCourses.GetRow(iAloop), TrainingRecord)

                        ' GetDate runs a separate scalar query for each of the two dates.
                        Dim sStartDate As Date = GetDate("agHRTRAININGEVENTS", "dSTART", "SYSHRTRAININGEVENTS=" & myTrainingRec.SYSID.ToString)
                        Dim sEndDate As Date = GetDate("agHRTRAININGEVENTS", "dEND", "SYSHRTRAININGEVENTS=" & myTrainingRec.SYSID.ToString)

                        'check if there are any holidays or training events between these dates
                        Dim rsCourseCheck As New Recordset
                        mySQLString = "SELECT * FROM agHRSTAFFATTENDANCE WHERE " _
                            & "(dSTART<='" & Format(sStartDate, "MM/dd/yyyy") & "' AND dEND >='" & Format(sStartDate, "MM/dd/yyyy") & "' AND sSTAFFID='" & SafeSQL(myStaffID) & "') " _
                            & "OR (dSTART<='" & Format(sEndDate, "MM/dd/yyyy") & "' AND dEND >='" & Format(sStartDate, "MM/dd/yyyy") & "' AND sSTAFFID='" & SafeSQL(myStaffID) & "')"
                        rsCourseCheck.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                        If rsCourseCheck.RecordCount > 0 Then
                            'a holiday or training event falls on one of these days
                            blDates = False

                        End If
                        rsCourseCheck.Close()

                    Next

                    ' Only reached with no clash found. A second pass then re-reads each event in
                    ' full to get its flags as well as its dates.
                    If blDates = True Then
                        'add every course of the plan to the training and attendance tables

                        For iAloop = 0 To gridviewCourses.RowCount - 1
                            Dim myTrainingRec As TrainingRecord = CType(gridviewCourses.GetRow(iAloop), TrainingRecord)

                            Dim sTrainSQL As String = "SELECT dSTART, dEND, bHALFDAY, bPAYED FROM agHRTRAININGEVENTS " _
                            & "WHERE SYSHRTRAININGEVENTS=" & myTrainingRec.SYSID.ToString

                            Dim rsTrainEvent As New Recordset
                            rsTrainEvent.Open(sTrainSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                            ' Events with no record in agHRTRAININGEVENTS are skipped without
                            ' notice, while the rest of the plan is still added.
                            If rsTrainEvent.RecordCount > 0 Then

                                'insert course into - agHRSTAFFTRAINING
                                Dim lNewSeed As Long = s3GBCode.GetNewSeed(myDad)

                                mySQLString = "INSERT INTO agHRSTAFFTRAINING (SYSHRSTAFFTRAINING, iEVENTID, sSTAFFID) " _
                                    & "VALUES (" & lNewSeed.ToString & "," _
                                    & myTrainingRec.SYSID.ToString & ",'" _
                                    & SafeSQL(myStaffID) & "')"

                                myExec.CommandText = mySQLString
                                myExec.Connection = myDad.myOleConnection
                                myExec.ExecuteNonQuery()

                                ' The dates are re-read from the recordset here, separately from
                                ' the values used during the check pass.
                                Dim sStartDate As Date = rsTrainEvent.Fields("dSTART").Value
                                Dim sEndDate As Date = rsTrainEvent.Fields("dEND").Value

                                Dim lNewAttendanceSeed As Long = s3GBCode.GetNewSeed(myDad)

                                ' Builds the authoriser by joining the forename, a space and the
                                ' surname inside the SQL text (' + ' ' + '), so the result depends
                                ' on the database's string + operator.
                                mySQLString = "INSERT INTO agHRSTAFFATTENDANCE (SYSHRSTAFFATTENDANCE, sSTAFFID, dSTART, dEND, sTYPE, sAUTHORISEDBY, bPAYED, bHALFDAY) " _
                                & "VALUES (" & lNewAttendanceSeed.ToString & ",'" _
                                & SafeSQL(myStaffID) & "','" _
                                & Format(sStartDate, "MM/dd/yyyy") & "','" _
                                & Format(sEndDate, "MM/dd/yyyy") & "', 'Training', '" _
                                & SafeSQL(GetDataField("s3staff", "FORENAME", "STAFFID='" & SafeSQL(myUserId) & "'")) & "' + ' ' + '" _
                                & SafeSQL(GetDataField("s3staff", "SURNAME", "STAFFID='" & SafeSQL(myUserId) & "'")) _
                                & "','" & rsTrainEvent.Fields("bPAYED").Value.ToString _
                                & "','" & rsTrainEvent.Fields("bHALFDAY").Value.ToString & "')"
                                myExec.CommandText = mySQLString
                                myExec.Connection = myDad.myOleConnection
                                myExec.ExecuteNonQuery()

                            End If
                            rsTrainEvent.Close()
                        Next

                        ' The refresh runs once after all courses are inserted, not once per
                        ' course.
                        PopStaffCurrentCourses()
                    Else

                        s3GBCode.cMsgBoxOK("OK", GetDataField("s3staff", "FORENAME", "STAFFID='" & SafeSQL(myStaffID) & "'") & " " _
                          & GetDataField("s3staff", "SURNAME", "STAFFID='" & SafeSQL(myStaffID) & "'") _
                          & " is not available for training on these dates", "Dates Unavailable", False, False)
                    End If

                Catch Ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The Plan Courses", "Error", False, False)
                End Try

        End Select


    End Sub

#End Region

    ''' <summary>
    ''' Builds "SELECT field FROM table WHERE clause" and returns the first column of the first row.
    ''' The where text is passed in unescaped, so callers must build it themselves. It shares
    ''' myExec, so it replaces any CommandText set earlier.
    ''' </summary>
    Public Function GetDate(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Date
        Dim mySQL As String

        mySQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        myExec.CommandText = mySQL
        myExec.Connection = myDad.myOleConnection

        ' ExecuteScalar returns an Object, and the return type converts it to Date implicitly.
        Return myExec.ExecuteScalar

    End Function

    ''' <summary>
    ''' Example: it's becomes it''s, which SQL reads back as a single quote inside a '...' literal.
    ''' </summary>
    Private Function SafeSQL(ByVal sValue As String) As String
        'doubles single quotes so the value can sit inside a quoted SQL literal
        Return Replace(sValue, "'", "''")
    End Function

    ''' <summary>
    ''' Each branch clears the grid's columns and data source before refilling it, so columns from
    ''' the other mode do not carry over. It also swaps both button captions, which is what switches
    ''' bttnAdd_Click between its two Cases.
    ''' </summary>
    Private Sub bttnView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnView.Click

        'toggles the view from courses and plans
        Select Case bttnView.Text

            Case "View Plans"

                gridviewCourses.Columns.Clear()
                gridCourses.DataSource = Nothing

                PopStaffPlans()

                Me.pnlPlans.Visible = True
                bttnView.Text = "View Courses"
                ' This caption must exactly match the Case text in bttnAdd_Click, or the button
                ' will stop working.
                bttnAdd.Text = "Add Plan Courses"
                ReFreshPlanCourses()

            Case "View Courses"

                gridviewCourses.Columns.Clear()
                gridCourses.DataSource = Nothing

                PopStaffCourses()

                Me.pnlPlans.Visible = False
                bttnView.Text = "View Plans"
                bttnAdd.Text = "Add Course"
        End Select

    End Sub

    ''' <summary>
    ''' Refills the level choices for the focused training row. The choices come from every
    ''' agHRTRAININGLEVELS row whose iLEVELID equals the row's iLEVELS value.
    ''' </summary>
    Private Sub gridviewTraining_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewTraining.FocusedRowChanged

        'check if the staff member has executed that course
        'if so then the level can be updated
        comboCurrLvl.Properties.Items.Clear()
        comboCurrLvl.Text = ""

        ' A handle that is not a data row, such as a group row, gives Nothing, so the combo is
        ' left empty.
        Dim myRow As DataRow = gridviewTraining.GetDataRow(e.FocusedRowHandle)

        If myRow Is Nothing Then Exit Sub

        ' A blank iLEVELS means the course has no level set, so the combo stays empty.
        If Not s3GBCode.FixNull(myRow("iLEVELS").ToString) = "" Then
            mySQLString = "SELECT sDESC FROM agHRTRAININGLEVELS WHERE iLEVELID = " & myRow("iLEVELS").ToString

            Dim rs As New Recordset

            rs.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                While Not rs.EOF
                    comboCurrLvl.Properties.Items.Add(rs.Fields("sDESC").Value)
                    rs.MoveNext()
                End While
            End If

            rs.Close()
        End If


        ' A value in SYSHRSTAFFTRAINING means this staff member already has a training record for
        ' the course. Only then is the update button shown and the combo's button turned into a
        ' Clear button.
        If Not s3GBCode.FixNull(myRow("SYSHRSTAFFTRAINING")) = "" Then
            comboCurrLvl.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Clear
            bttnUpdateLevel.Visible = True
        Else
            comboCurrLvl.Properties.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown
            bttnUpdateLevel.Visible = False
        End If

    End Sub

#End Region

#Region " RATE OF PAY "

    ''' <summary>
    ''' Fills lblRate from txtSalary and the staff member's agHRSTAFFHOURS rows. Each row is treated
    ''' as one week's pattern of daily start and finish times.
    ''' </summary>
    Private Sub CalcRateOfPay()

        If txtSalary.EditValue <> "" Then
            ' calculates the hourly rate of pay
            Try
                Dim iTotalWeeks As Integer

                ' initalize weekly hours
                Dim dWeeklyHours As Double = 0.0

                ' create a recordset for calculations
                Dim rsCalc As New Recordset
                ' retrieves start time and finish time for each day

                mySQLString = "SELECT * FROM agHRSTAFFHOURS WHERE sSTAFFID='" & SafeSQL(myStaffID.ToString) & "'"

                ' With no hours rows, dWeeklyHours stays 0 and the label falls through to "£0 per
                ' hour".
                rsCalc.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                If rsCalc.RecordCount > 0 Then
                    ' The number of week-pattern rows, used as the divisor to average the weekly
                    ' hours.
                    iTotalWeeks = rsCalc.RecordCount

                    rsCalc.MoveFirst()

                    ' Adds up all seven days of every row into one total. A day counts only when
                    ' both its start and finish are present; a blank side gives 0 hours for that
                    ' day.
                    While Not rsCalc.EOF
                        ' calculates hours for each day if both start time and end 
                        ' time are specified
                        ' sums weekly hours
                        dWeeklyHours = dWeeklyHours + GetDateDiffNull(s3GBCode.FixNull(rsCalc.Fields("dMONSTART").Value), s3GBCode.FixNull(rsCalc.Fields("dMONFIN").Value)) _
                                    + GetDateDiffNull(s3GBCode.FixNull(rsCalc.Fields("dTUESTART").Value), s3GBCode.FixNull(rsCalc.Fields("dTUEFIN").Value)) _
                                    + GetDateDiffNull(s3GBCode.FixNull(rsCalc.Fields("dWEDSTART").Value), s3GBCode.FixNull(rsCalc.Fields("dWEDFIN").Value)) _
                                    + GetDateDiffNull(s3GBCode.FixNull(rsCalc.Fields("dTHUSTART").Value), s3GBCode.FixNull(rsCalc.Fields("dTHUFIN").Value)) _
                                    + GetDateDiffNull(s3GBCode.FixNull(rsCalc.Fields("dFRISTART").Value), s3GBCode.FixNull(rsCalc.Fields("dFRIFIN").Value)) _
                                    + GetDateDiffNull(s3GBCode.FixNull(rsCalc.Fields("dSATSTART").Value), s3GBCode.FixNull(rsCalc.Fields("dSATFIN").Value)) _
                                    + GetDateDiffNull(s3GBCode.FixNull(rsCalc.Fields("dSUNSTART").Value), s3GBCode.FixNull(rsCalc.Fields("dSUNFIN").Value))

                        rsCalc.MoveNext()
                    End While

                End If

                rsCalc.Close()


                ' Also guards the divide in Case 2. Without it, a zero total would divide by zero.
                If Not dWeeklyHours = 0 Then

                    ' The selected radio index says how to read txtSalary. Index 0 shows it as an
                    ' hourly rate as entered; index 1 leaves lblRate unchanged.
                    Select Case radiogroupRate.SelectedIndex
                        Case 0
                            ' then just display the Hourly rate in the rate label
                            lblRate.Text = txtSalary.Text & " per hour"
                        Case 1

                        ' Example: a salary of 26000 with two week rows totalling 80 hours gives
                        ' 26000/52 = 500 per week. The average week is 80/2 = 40 hours, so 500/40
                        ' = 12.5, shown as "£12.5 per hour".
                        Case 2

                            ' divide the annual salary by 52 weeks and by the average
                            ' weekly hours worked
                            lblRate.Text = "£" & Math.Round((txtSalary.EditValue / 52) / (dWeeklyHours / iTotalWeeks), 2).ToString & " per hour"
                    End Select


                Else
                    ' Covers staff with no hours recorded, or only blank or zero-length days.
                    lblRate.Text = "£0 per hour"

                End If

            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "There Was An Error Calculating The Rate Of Pay", "Error", False, False)
            End Try

        Else
            lblRate.Text = "£0 per hour"
        End If

    End Sub

    ''' <summary>
    ''' Takes the start and finish as strings (FixNull output) and returns the hours between them,
    ''' or 0 if either is blank.
    ''' </summary>
    Public Function GetDateDiffNull(ByVal myStartDate As String, ByVal myEndDate As String) As Double

        If Not myStartDate = "" And Not myEndDate = "" Then

            ' The count is in whole hours. For example, 09:00 to 17:30 counts as 8, so half hours
            ' are lost from the weekly total. A finish earlier than the start gives a negative
            ' value.
            Return (DateDiff(DateInterval.Hour, CDate(myStartDate), CDate(myEndDate)))
        Else
            Return 0
        End If

    End Function

#End Region

    ''' <summary>
    ''' Saves the level chosen in comboCurrLvl against the focused staff training record. Rows
    ''' without a record are passed over.
    ''' </summary>
    Private Sub bttnUpdateLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnUpdateLevel.Click
        Dim myRow As DataRow = gridviewTraining.GetDataRow(gridviewTraining.FocusedRowHandle)

        If Not comboCurrLvl.Text = "" Then
            Try

                If s3GBCode.FixNullDbl(myRow("SYSHRSTAFFTRAINING")) = 0 Then
                    'do nothing this course has never been executed by this member of staff

                Else
                    ' Turns the chosen description back into a key. It looks up the level row that
                    ' belongs to this course's level group (iLEVELS) and has the same sDESC.
                    Dim lLevel As Long = GetDataDouble("agHRTRAININGLEVELS", "SYSHRTRAININGLEVELS", "iLEVELID=" & myRow("iLEVELS").ToString _
                                                       & " AND sDESC='" & SafeSQL(comboCurrLvl.Text) & "'")

                    ' The level row's SYSHRTRAININGLEVELS key is what gets stored in the staff
                    ' training row's iLEVELID column.
                    mySQLString = "UPDATE agHRSTAFFTRAINING SET iLEVELID=" & lLevel.ToString & " WHERE SYSHRSTAFFTRAINING=" & myRow("SYSHRSTAFFTRAINING").ToString

                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()

                End If

            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "There Was An Error Updating The Level", "Error", False, False)
            End Try

            ' Runs whether the update worked or failed, so the grid always shows what is actually
            ' stored.
            PopStaffCurrentCourses()

        End If
    End Sub

    ''' <summary>
    ''' Recalculates on every edit, so lblRate follows the salary as it is typed.
    ''' </summary>
    Private Sub txtSalary_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalary.EditValueChanged
        CalcRateOfPay()
    End Sub

#Region "Fingerprint"


    ''' <summary>
    ''' Reads only the first agHRPRINT row for the staff member. A non-blank finger column puts "X"
    ''' in that finger's grid row.
    ''' </summary>
    Private Sub PopPrints()

        'marks the fingers that have a print stored for this staff member
        Try

            mySQLString = "SELECT * FROM agHRPRINT WHERE sSTAFFID='" & SafeSQL(myStaffID) & "'"

            Dim rs As New Recordset
            rs.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' The row indexes 0 to 4 depend on the Thumb, Index, Middle, Ring, Little order set up
            ' in PopPrintTable.
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                'mark the boxes
                If Not s3GBCode.FixNull(rs.Fields("iTHUMB").Value) = "" Then myPrintTable.Rows(0).Item("Print") = "X" 'Thumb
                If Not s3GBCode.FixNull(rs.Fields("iINDEX").Value) = "" Then myPrintTable.Rows(1).Item("Print") = "X" 'Index
                If Not s3GBCode.FixNull(rs.Fields("iMIDDLE").Value) = "" Then myPrintTable.Rows(2).Item("Print") = "X" 'Middle
                If Not s3GBCode.FixNull(rs.Fields("iRING").Value) = "" Then myPrintTable.Rows(3).Item("Print") = "X" ' ring 
                If Not s3GBCode.FixNull(rs.Fields("iLITTLE").Value) = "" Then myPrintTable.Rows(4).Item("Print") = "X" 'Little
            End If
            rs.Close()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating The Fingerprint Grid", "Error", False, False)
        End Try
    End Sub


    Private Sub PopPrintTable()

        'creates the fingerprint datatable
        ' - the agHRPRINT table associates the staff and the prints
        ' ****************************************************************
        If myPrintTable.Columns.Count = 0 Then
            ' The Columns.Count check above builds the table only once, so later calls add no
            ' duplicate columns or rows and do not rebind the grid.
            Dim column As System.Data.DataColumn

            column = New DataColumn
            column.ColumnName = "Finger"
            column.DataType = GetType(String)
            column.Caption = "Finger"
            myPrintTable.Columns.Add(column)

            column = New DataColumn
            column.ColumnName = "Print"
            column.DataType = GetType(String)
            column.Caption = "Print"
            myPrintTable.Columns.Add(column)

            Dim row As DataRow
            ' Adds one row per finger, each with an empty Print column that PopPrints may fill
            ' later.
            row = myPrintTable.NewRow()
            row("Finger") = "Thumb"
            myPrintTable.Rows.Add(row)


            row = myPrintTable.NewRow()
            row("Finger") = "Index Finger"
            myPrintTable.Rows.Add(row)

            row = myPrintTable.NewRow()
            row("Finger") = "Middle Finger"
            myPrintTable.Rows.Add(row)


            row = myPrintTable.NewRow()
            row("Finger") = "Ring Finger"
            myPrintTable.Rows.Add(row)


            row = myPrintTable.NewRow()
            row("Finger") = "Little Finger"
            myPrintTable.Rows.Add(row)
            ' The grid is bound only when the table is first built. After that it keeps showing
            ' the same DataTable object as its rows change.
            gridPrint.DataSource = myPrintTable

        End If


    End Sub

#End Region

End Class
