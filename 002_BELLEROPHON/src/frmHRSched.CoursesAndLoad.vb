' Drives a scheduling form's course and training-plan grids. While an edit flag is set, it allows
' editing of only the Start and End columns, and it keeps End no earlier than Start by deriving
' End from the course's stored day, hour and minute duration. Focusing a course row reloads its
' department and prerequisite lists, selects the matching timeline appointments and shows the
' half-day choice for short spans. Button captions act as shared state: the view buttons toggle
' between current and available lists, and the course edit button steps through Schedule, Edit and
' Save, writing events to the database and reloading. Handlers compare exact caption strings, so
' renaming any caption means changing every place that tests it.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views


Partial Public Class frmHRSched
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Editing is granted only when focus lands on a column captioned Start or End while
    ''' blnCourseEditable is set. Any other column, or the flag being off, turns editing off again,
    ''' so renaming those captions would block all edits.
    ''' </summary>
    Private Sub gridviewSchedCourses_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridviewSchedCourses.FocusedColumnChanged
        If gridviewSchedCourses.Columns.Count > 0 Then
            If Not e.FocusedColumn Is Nothing Then
                If blnCourseEditable = True Then
                    Select Case e.FocusedColumn.Caption
                        Case "Start", "End"
                            ' Only the date columns can be edited
                            gridviewSchedCourses.OptionsBehavior.Editable = True
                        Case Else
                            ' Disable editing
                            gridviewSchedCourses.OptionsBehavior.Editable = False
                    End Select
                Else
                    ' Disable editing
                    gridviewSchedCourses.OptionsBehavior.Editable = False
                End If

            End If
        End If

    End Sub

    Private Sub gridviewSchedCourses_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridviewSchedCourses.CellValueChanged
        ' The duration lookups convert the Double from GetDataDouble to Integer. All three use the
        ' row's iCOURSEID as the key into agHRTRAININGCOURSES.
        Dim iDays, iHours, iMins As Integer
        Dim dtEnd As Date
        Dim dtStart As Date
        iDays = GetDataDouble("agHRTRAININGCOURSES", "iDAYS", "SYSHRTRAININGCOURSES=" & gridviewSchedCourses.GetDataRow(e.RowHandle)("iCOURSEID").ToString)
        iHours = GetDataDouble("agHRTRAININGCOURSES", "iHOURS", "SYSHRTRAININGCOURSES=" & gridviewSchedCourses.GetDataRow(e.RowHandle)("iCOURSEID").ToString)
        iMins = GetDataDouble("agHRTRAININGCOURSES", "iMINS", "SYSHRTRAININGCOURSES=" & gridviewSchedCourses.GetDataRow(e.RowHandle)("iCOURSEID").ToString)
        Select Case e.Column.Caption
            Case "Start"
                ' Example: Start Mon 09:00 with a course of 1 day, 2 hours and 30 minutes gives a
                ' derived End of Tue 11:30.
                dtStart = e.Value
                ' A blank End is filled first, so the comparison below always has a date to
                ' compare the new Start against.
                If FixNull(gridviewSchedCourses.GetDataRow(e.RowHandle)("End")) = "" Then
                    gridviewSchedCourses.GetDataRow(e.RowHandle)("End") = dtStart.AddDays(iDays).AddHours(iHours).AddMinutes(iMins)
                End If
                ' A Start moved past the current End resets End to Start plus the course duration,
                ' rather than just copying Start.
                If e.Value > gridviewSchedCourses.GetDataRow(e.RowHandle)("End") Then
                    gridviewSchedCourses.GetDataRow(e.RowHandle)("End") = dtStart.AddDays(iDays).AddHours(iHours).AddMinutes(iMins)
                End If
                If gridviewSchedCourses.Columns.Count > 0 And blnCourseEditable = True Then
                    ' DateDiff by Day counts calendar-day boundaries crossed, not whole 24-hour
                    ' spans. Mon 09:00 to Tue 17:00 gives 1, so the half-day choice stays visible,
                    ' while Mon to Wed gives 2 and hides it. A missing date counts as Now through
                    ' FixNullDate.
                    If DateDiff(DateInterval.Day, FixNullDate(gridviewSchedCourses.GetDataRow(e.RowHandle)("Start")), FixNullDate(gridviewSchedCourses.GetDataRow(e.RowHandle)("End"))) <= 1 Then
                        radioDay.Visible = True
                    Else
                        radioDay.Visible = False
                    End If

                End If
            Case "End"
                ' End is checked only when Start exists. dtEnd actually holds the Start value, so
                ' an End earlier than Start is replaced by Start plus the duration.
                If Not gridviewSchedCourses.GetDataRow(e.RowHandle)("Start") Is DBNull.Value Then
                    dtEnd = gridviewSchedCourses.GetDataRow(e.RowHandle)("Start")
                    If e.Value < gridviewSchedCourses.GetDataRow(e.RowHandle)("Start") Then
                        gridviewSchedCourses.GetDataRow(e.RowHandle)("End") = dtEnd.AddDays(iDays).AddHours(iHours).AddMinutes(iMins)
                    End If
                End If
                If gridviewSchedCourses.Columns.Count > 0 And blnCourseEditable = True Then
                    If DateDiff(DateInterval.Day, FixNullDate(gridviewSchedCourses.GetDataRow(e.RowHandle)("Start")), FixNullDate(gridviewSchedCourses.GetDataRow(e.RowHandle)("End"))) <= 1 Then
                        radioDay.Visible = True
                    Else
                        radioDay.Visible = False
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Applies the same Start/End rules to the plan grid, but without the half-day toggle. It also
    ''' chains rows: an End edit can push the following row's Start forward.
    ''' </summary>
    Private Sub gridviewSchedPlanCourses_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gridviewSchedPlanCourses.CellValueChanged
        Dim iDays, iHours, iMins As Integer
        Dim dtEnd As Date
        Dim dtStart As Date
        iDays = GetDataDouble("agHRTRAININGCOURSES", "iDAYS", "SYSHRTRAININGCOURSES=" & gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("iCOURSEID").ToString)
        iHours = GetDataDouble("agHRTRAININGCOURSES", "iHOURS", "SYSHRTRAININGCOURSES=" & gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("iCOURSEID").ToString)
        iMins = GetDataDouble("agHRTRAININGCOURSES", "iMINS", "SYSHRTRAININGCOURSES=" & gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("iCOURSEID").ToString)
        If e.Column.Caption = "Start" Then
            dtStart = e.Value
            If FixNull(gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("End")) = "" Then
                gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("End") = dtStart.AddDays(iDays).AddHours(iHours).AddMinutes(iMins)
            End If
            If e.Value > gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("End") Then
                gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("End") = dtStart.AddDays(iDays).AddHours(iHours).AddMinutes(iMins)
            End If
        End If
        If e.Column.Caption = "End" And Not gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("Start") Is DBNull.Value Then
            dtEnd = gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("Start")
            If e.Value < gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("Start") Then
                gridviewSchedPlanCourses.GetDataRow(e.RowHandle)("End") = dtEnd.AddDays(iDays).AddHours(iHours).AddMinutes(iMins)
            End If
        End If
        ' This step is skipped for the last row, since it has no following row to adjust.
        If e.Column.Caption = "End" And Not (e.RowHandle = gridviewSchedPlanCourses.RowCount - 1) Then
            ' Change start date of next row to the end date of this row
            If Not gridviewSchedPlanCourses.GetDataRow(e.RowHandle + 1)(0) Is Nothing Then
                If Not gridviewSchedPlanCourses.GetDataRow(e.RowHandle + 1)("Start") Is DBNull.Value Then
                    ' The next row's Start is only ever moved later, to this row's new End, and
                    ' its End is left unchanged. Example: if row 0's End becomes 10 Mar and row 1
                    ' starts 8 Mar, row 1 now starts 10 Mar; if row 1 starts 12 Mar, it is
                    ' untouched.
                    If gridviewSchedPlanCourses.GetDataRow(e.RowHandle + 1)("Start") < (e.Value) Or FixNull(gridviewSchedPlanCourses.GetDataRow(e.RowHandle + 1)("Start")) = "" Then
                        gridviewSchedPlanCourses.GetDataRow(e.RowHandle + 1)("Start") = (e.Value)
                    End If
                Else
                    ' A null Start on the next row is simply set to this row's End.
                    gridviewSchedPlanCourses.GetDataRow(e.RowHandle + 1)("Start") = (e.Value)
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same column gate as the course grid, but driven by blnPlanEditable, which the plan view
    ''' toggle does not reset.
    ''' </summary>
    Private Sub gridviewSchedPlanCourses_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles gridviewSchedPlanCourses.FocusedColumnChanged
        If gridviewSchedPlanCourses.Columns.Count > 0 Then
            If Not e.FocusedColumn Is Nothing Then
                If blnPlanEditable = True Then
                    Select Case e.FocusedColumn.Caption
                        Case "Start", "End"
                            ' Only the date columns can be edited
                            gridviewSchedPlanCourses.OptionsBehavior.Editable = True
                        Case Else
                            ' Disable editing
                            gridviewSchedPlanCourses.OptionsBehavior.Editable = False
                    End Select
                Else
                    ' Disable editing
                    gridviewSchedPlanCourses.OptionsBehavior.Editable = False
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the department and prerequisite lists for the focused course row. Both tables are
    ''' created fresh on each call and bound even when their keys are blank, so an empty key clears
    ''' the grid instead of leaving the previous course's data. Any failure, including a query
    ''' error, ends in one generic message.
    ''' </summary>
    Private Sub RefreshCoursePreReqs()
        Dim row As DataRow
        Try
            row = gridviewSchedCourses.GetDataRow(gridviewSchedCourses.FocusedRowHandle)
            If Not row Is Nothing Then
                Dim FieldDatas As New DataTable("Pre Requisites")
                Dim DeptData As New DataTable("Course Depts")
                FieldDatas.Clear()
                DeptData.Clear()
                ' Load Depts
                If row("iDEPARTMENTS").ToString <> "" Then
                    Dim sSQL As String
                    sSQL = "SELECT s3STAFFDEPARTMENTS.DEPARTMENT FROM agHRTRAININGDEPTS INNER JOIN s3STAFFDEPARTMENTS ON agHRTRAININGDEPTS.iSTAFFDEPTID = s3STAFFDEPARTMENTS.SYSID WHERE agHRTRAININGDEPTS.iTRAININGDEPTID=?"
                    Dim mySQLAdapter As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
                    ' The OLE DB provider binds "?" by position, so the name given here does not
                    ' matter; only the order of the parameters does.
                    mySQLAdapter.SelectCommand.Parameters.AddWithValue("?", row("iDEPARTMENTS"))
                    mySQLAdapter.Fill(DeptData)
                End If

                If row("iPREREQ").ToString <> "" Then
                    Dim sSQL As String
                    ' The RIGHT OUTER JOIN keeps every prerequisite link row, so a link whose
                    ' course no longer exists still appears, with an empty CourseName.
                    sSQL = "SELECT agHRTRAININGCOURSES.sCOURSENAME AS CourseName FROM agHRTRAININGCOURSES RIGHT OUTER JOIN agHRTRAININGPREREQS ON agHRTRAININGCOURSES.SYSHRTRAININGCOURSES = agHRTRAININGPREREQS.iCOURSEID WHERE agHRTRAININGPREREQS.iPREREQID=?"
                    Dim mySQLAdapter As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
                    mySQLAdapter.SelectCommand.Parameters.AddWithValue("?", row("iPREREQ"))
                    mySQLAdapter.Fill(FieldDatas)
                End If
                gridSchedCourseDepts.DataSource = DeptData
                gridSchedPreReqs.DataSource = FieldDatas
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Loading The Course Information", "Error", False, False)
        End Try
    End Sub

    Private Sub gridviewSchedCourses_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewSchedCourses.FocusedRowChanged
        ' Moving to another row always leaves edit mode, so unsaved date changes on the previous
        ' row are not written to the database.
        blnCourseEditable = False
        gridviewSchedCourses.OptionsBehavior.Editable = False
        ' The caption "View Available Courses" means the current-courses list is showing. Only in
        ' that view are prerequisites, appointments, the half-day choice and the paid flag synced.
        If bttnCourseView.Text = "View Available Courses" Then
            bttnCourseEdit.Text = "Edit Selected Course"
            bttnCourseCancel.Visible = False
            RefreshCoursePreReqs()
            If gridviewSchedCourses.GetDataRow(e.FocusedRowHandle) Is Nothing Then Exit Sub

            For iAloop = 0 To schedStoreCourses.Appointments.Count - 1
                ' Appointments are matched to the event row through their Description text, which
                ' is compared with SYSHRTRAININGEVENTS as a string.
                If schedStoreCourses.Appointments(iAloop).Description.ToString = gridviewSchedCourses.GetDataRow(e.FocusedRowHandle)("SYSHRTRAININGEVENTS").ToString Then
                    schedCourses.TimelineView.SelectAppointment(schedStoreCourses.Appointments(iAloop))
                End If
            Next

            If gridviewSchedCourses.Columns.Count > 0 Then
                ' "Not > 1" is the same one-day-boundary test used in the cell handler, so both
                ' places agree on when the half-day choice is offered.
                If Not DateDiff(DateInterval.Day, FixNullDate(gridviewSchedCourses.GetDataRow(e.FocusedRowHandle)("Start")), FixNullDate(gridviewSchedCourses.GetDataRow(e.FocusedRowHandle)("End"))) > 1 Then
                    radioDay.Visible = True
                Else
                    radioDay.Visible = False
                End If
            End If
            chkCoursePayed.Checked = FixNullBool(gridviewSchedCourses.GetDataRow(e.FocusedRowHandle)("bPAYED"))
        End If
    End Sub

    ''' <summary>
    ''' Substitutes the current moment for a database null. As a result, a row with only one date is
    ''' measured against today in the day-span tests.
    ''' </summary>
    Private Function FixNullDate(ByVal DateValue As Object) As Date
        If DateValue Is DBNull.Value Then
            Return Now()
        Else
            Return DateValue
        End If
    End Function

    Private Sub frmHRSched_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the course schedule is loaded at startup. The plan schedule loads when the plan
        ' view button is clicked.
        Call LoadCourseSched()

    End Sub

    Private Sub bttnCourseView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnCourseView.Click
        ' The caption names the view the button switches to. Each case rewrites the captions and
        ' control visibility before LoadCourseSched runs, so the new state is in place during the
        ' reload.
        Select Case bttnCourseView.Text
            Case "View Current Courses"
                bttnCourseEdit.Text = "Edit Selected Course"
                bttnCourseView.Text = "View Available Courses"
                chkCoursePayed.Visible = True
                radioDay.Visible = True
                bttnRemoveCourse.Visible = True
                bttnCourseEdit.ImageIndex = 4
                Call LoadCourseSched()
            Case "View Available Courses"
                ' Switching to available courses drops any pending edit mode, because the edit
                ' button then means "schedule".
                blnCourseEditable = False
                bttnCourseView.Text = "View Current Courses"
                bttnCourseEdit.Text = "Schedule Selected Course"
                chkCoursePayed.Visible = False
                radioDay.Visible = False
                bttnRemoveCourse.Visible = False
                bttnCourseEdit.ImageIndex = 0
                Call LoadCourseSched()
        End Select

    End Sub

    Private Sub bttnPlanView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnPlanView.Click
        ' Mirrors the course toggle for plans. bttnRemovePlan is shown or hidden after
        ' LoadPlanSched instead of before it.
        Select Case bttnPlanView.Text
            Case "View Current Plans"
                bttnPlanView.Text = "View Available Plans"
                bttnPlanEdit.Text = "Edit Selected Plan"
                bttnPlanEdit.ImageIndex = 4
                Call LoadPlanSched()
                bttnRemovePlan.Visible = True
            Case "View Available Plans"
                bttnPlanView.Text = "View Current Plans"
                bttnPlanEdit.Text = "Schedule Selected Plan"
                bttnPlanEdit.ImageIndex = 0
                Call LoadPlanSched()
                bttnRemovePlan.Visible = False
        End Select
    End Sub

    Private Sub bttnCourseEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnCourseEdit.Click
        ' The caption chooses the action: "Schedule Selected Course" inserts a new event, "Edit
        ' Selected Course" enters edit mode if allowed, and "Save" writes the edited dates.
        Select Case bttnCourseEdit.Text
            Case "Schedule Selected Course"
                Dim blnHalfDay As Boolean
                Dim intCourseID As Long
                Dim intOccurence As Long
                Dim newSEED As Long
                Dim myRow As DataRow
                Dim sSQL As String
                Try
                    blnHalfDay = False
                    ' A hidden half-day choice always means a full-day event. Index 1 is the
                    ' half-day option.
                    If radioDay.Visible = True Then
                        If radioDay.SelectedIndex = 1 Then
                            blnHalfDay = True
                        Else
                            blnHalfDay = False
                        End If
                    End If
                    myRow = gridviewSchedCourses.GetDataRow(gridviewSchedCourses.FocusedRowHandle)
                    intCourseID = myRow("SYSHRTRAININGCOURSES")
                    newSEED = GetNewSeed(myDad)
                    ' The occurrence is GetDataDouble's iOCCURENCE value for standalone events of
                    ' this course (those with a null iPLANID) plus one.
                    intOccurence = GetDataDouble("agHRTRAININGEVENTS", "iOCCURENCE", "iCOURSEID=" & intCourseID.ToString & " AND iPLANID IS NULL") + 1
                    ' The Booleans are written as the text 'True' or 'False'. dSTART and dEND are
                    ' not set here; they stay empty until the Save step.
                    sSQL = "INSERT INTO agHRTRAININGEVENTS (SYSHRTRAININGEVENTS, iCOURSEID, iOCCURENCE,bHALFDAY,bPAYED) VALUES (" & newSEED.ToString & "," & intCourseID.ToString & "," & intOccurence.ToString & ",'" & blnHalfDay.ToString & "','" & chkCoursePayed.Checked.ToString & "')"
                    myExec.CommandText = sSQL
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                    ' Sets the caption to the current-courses view before reloading, so the list
                    ' that comes back contains the new event and the scan below can find it by
                    ' newSEED.
                    bttnCourseView.Text = "View Available Courses"
                    Call LoadCourseSched()

                    For iAloop = 0 To gridviewSchedCourses.RowCount - 1
                        If gridviewSchedCourses.GetDataRow(iAloop)("SYSHRTRAININGEVENTS") = newSEED Then
                            ' Changing the focused row raises FocusedRowChanged, which resets edit
                            ' mode and refreshes the prerequisites for the new event.
                            gridviewSchedCourses.FocusedRowHandle = iAloop
                        End If
                    Next

                    bttnCourseEdit.Text = "Edit Selected Course"
                    bttnCourseEdit.ImageIndex = 4
                Catch ex As Exception
                    cMsgBoxOK("OK", "There Was An Error Scheduling The Course", "Error", False, False)
                End Try
            Case "Edit Selected Course"
                'Check it whether course can be editable
                myExecString = "SELECT iCOURSEID FROM agHRTRAININGEVENTS INNER JOIN agHRSTAFFTRAINING ON agHRTRAININGEVENTS.SYSHRTRAININGEVENTS = agHRSTAFFTRAINING.iEVENTID WHERE agHRSTAFFTRAINING.iEVENTID=" & CLng(gridviewSchedCourses.GetDataRow(gridviewSchedCourses.FocusedRowHandle)("SYSHRTRAININGEVENTS")).ToString()
                myExec.Connection = myDad.myOleConnection
                myExec.CommandText = myExecString
                If myExec.ExecuteScalar Is Nothing Then
                    ' Editable 
                    gridviewSchedCourses.FocusedColumn = gridviewSchedCourses.Columns(0)
                    blnCourseEditable = True
                    gridviewSchedCourses.OptionsSelection.EnableAppearanceFocusedCell = True
                    bttnCourseEdit.Text = "Save"
                    bttnCourseCancel.Visible = True
                Else
                    cMsgBoxOK("OK", "Cannot Edit Selected Course As Staff Are Assigned To it", "Error", False, False)
                End If

            Case "Save"
                Dim blnHalfDay As Boolean
                Dim myRow As DataRow
                Try
                    blnHalfDay = False
                    If radioDay.Visible = True Then
                        If radioDay.SelectedIndex = 1 Then
                            blnHalfDay = True
                        Else
                            blnHalfDay = False
                        End If
                    End If

                    myRow = gridviewSchedCourses.GetDataRow(gridviewSchedCourses.FocusedRowHandle)
                    ' The dates are written as MM/dd/yyyy text, so any time of day in the grid is
                    ' dropped. A null Start or End makes CDate fail, which ends in the save error
                    ' message.
                    mySQLString = "UPDATE agHRTRAININGEVENTS SET dSTART='" & Format(CDate(myRow("Start")), "MM/dd/yyyy") & "', dEND='" & Format(CDate(myRow("End")), "MM/dd/yyyy") & "', bHALFDAY='" & blnHalfDay.ToString & "', bPAYED = '" & chkCoursePayed.Checked.ToString & "' WHERE SYSHRTRAININGEVENTS=" & CLng(myRow("SYSHRTRAININGEVENTS")).ToString
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                    ' The list is reloaded before edit mode is cleared. Afterward, focus moves to
                    ' the course name column so the column gate leaves the grid read-only.
                    LoadCourseSched()
                    bttnCourseCancel.Visible = False
                    bttnCourseEdit.Text = "Edit Selected Course"
                    bttnCourseEdit.ImageIndex = 4
                    blnCourseEditable = False
                    gridviewSchedCourses.OptionsSelection.EnableAppearanceFocusedCell = False
                    gridviewSchedCourses.FocusedColumn = gridviewSchedCourses.Columns("Course Name")
                Catch ex As Exception
                    cMsgBoxOK("OK", "There Was An Error Saving The Course", "Error", False, False)
                End Try
        End Select
    End Sub

End Class
