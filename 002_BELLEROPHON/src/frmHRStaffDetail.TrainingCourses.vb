Imports ADODB
Imports DevExpress.XtraEditors

Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Arrays"

#End Region

    Public Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String

        Dim myValue As Object = ""

        ' myWhere is inserted as it stands, so callers must quote values and double single quotes
        ' themselves. Only the first matching row is read.
        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myExec.CommandText = mySQLString
        ' Scalar reads and the insert use the OleDb connection, while the recordsets use the
        ' parent's ADODB connection. These are two separate connections.
        myExec.Connection = myDad.myOleConnection

        myValue = myExec.ExecuteScalar

        ' ExecuteScalar gives DBNull for a null field and Nothing when no row matches, and both
        ' become "" so CStr does not throw.
        If myValue Is DBNull.Value Then myValue = ""
        If myValue Is Nothing Then myValue = ""

        GetDataField = CStr(myValue)

    End Function

#Region "Train Add Buttons"
    Private Sub bttnAddCourse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim myRow As DataRow = Me.gridviewCourses.GetDataRow(Me.gridviewCourses.FocusedRowHandle)
            Dim mySeed As Long = GetNewSeed(myDad)

            ' The new key comes from GetNewSeed. Single quotes in the staff id are doubled to keep
            ' it inside the quoted literal.
            mySQLString = "INSERT INTO agHRSTAFFTRAINING (SYSHRSTAFFTRAINING, iEVENTID, sSTAFFID) VALUES (" & mySeed.ToString & "," & myRow("SYSHRTRAININGEVENTS").ToString & ",'" & Replace(myStaffID, "'", "''") & "')"

            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()

        Catch ex As Exception
            ' Any failure only shows this message. The current courses grid is still refreshed
            ' after the Try block.
            cMsgBoxOK("OK", "There Was An Error Adding The Course", "Error", False, False)
        End Try

        ' Populates Staff Members Training Record Current Courses Grid
        PopStaffCurrentCourses()

    End Sub

    ' This method is used to populate the Current Courses grid on the Train tab
    ' of the Staff detail form by merging the courses held in the staff member's
    ' training record with the training recorded via the Attendance module.
    ' The results of the merge are held in a datatable which populates the grid.
    Private Sub PopStaffCurrentCourses()
        Try
            ' Start off by populating the current courses grid with the courses
            ' in the staff member's training record. Select all the courses this
            ' staff memeber is qualifed in from the HRSTAFFTRAINING,
            ' TRAININGEVENTS, TRAININGCOURSES and TRAININGLEVELS files.

            mySQLString = "SELECT agHRSTAFFTRAINING.SYSHRSTAFFTRAINING, " & _
                            "agHRTRAININGCOURSES.sCOURSENAME AS [Course Name], " & _
                            "agHRTRAININGEVENTS.dSTART AS [Start], " & _
                            "agHRTRAININGEVENTS.dEND AS [End], " & _
                            "agHRTRAININGLEVELS.sDESC AS [Level], " & _
                            "agHRTRAININGCOURSES.iLEVELS " & _
                          "FROM agHRTRAININGLEVELS RIGHT OUTER JOIN " & _
                            "agHRSTAFFTRAINING ON " & _
                            "agHRTRAININGLEVELS.SYSHRTRAININGLEVELS = " & _
                            "agHRSTAFFTRAINING.iLEVELID LEFT OUTER JOIN " & _
                            "agHRTRAININGCOURSES RIGHT OUTER JOIN " & _
                            "agHRTRAININGEVENTS ON " & _
                            "agHRTRAININGCOURSES.SYSHRTRAININGCOURSES = " & _
                            "agHRTRAININGEVENTS.iCOURSEID ON " & _
                            "agHRSTAFFTRAINING.iEVENTID = " & _
                            "agHRTRAININGEVENTS.SYSHRTRAININGEVENTS " & _
                          "WHERE agHRSTAFFTRAINING.sSTAFFID='" & Replace(myStaffID, "'", "''") & "'"

            Dim myStaffcoursesAdapter As New System.Data.OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            Dim myStaffCoursesData As New System.Data.DataTable("Current Courses")

            myStaffcoursesAdapter.Fill(myStaffCoursesData)
            ' The table is bound before the attendance rows are added, and the grid shows them as
            ' they are added to the same DataTable.
            gridTraining.DataSource = myStaffCoursesData

            ' Select the Training records for this staff member from the
            ' HRSTAFFATTENDANCE table and add them to the current courses

            mySQLString = "SELECT sNAME AS [Name], " & _
                            "sNOTES AS [Level], " & _
                            "dSTART, " & _
                            "dEND " & _
                          "FROM agHRSTAFFATTENDANCE " & _
                          "WHERE sTYPE='Training' " & _
                          "AND (sSTAFFID='" & Replace(myStaffID, "'", "''") & "' OR sSTAFFID='-1')"

            ' The query above also takes attendance rows whose sSTAFFID is '-1', so those rows are
            ' shown for every staff member.
            Dim myAttendance As ADODB.Recordset
            myAttendance = New ADODB.Recordset
            ' The keyset cursor is needed so RecordCount holds the real row count, since a
            ' forward-only ADO cursor reports -1 and this loop would never run.
            myAttendance.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If myAttendance.RecordCount > 0 Then

                myAttendance.MoveFirst()

                Do While myAttendance.EOF = False

                    Dim myNewRow As DataRow
                    myNewRow = myStaffCoursesData.NewRow

                    ' Attendance rows have no SYSHRSTAFFTRAINING or iLEVELS value, so those
                    ' columns stay null, and the Level column shows the attendance notes.
                    myNewRow("Course Name") = FixNull(myAttendance.Fields("Name").Value)
                    myNewRow("Start") = myAttendance.Fields("dSTART").Value
                    myNewRow("End") = myAttendance.Fields("dEND").Value
                    myNewRow("Level") = FixNull(myAttendance.Fields("Level").Value)
                    myStaffCoursesData.Rows.Add(myNewRow)

                    myAttendance.MoveNext()
                Loop
            End If

            myAttendance.Close()

            ' Columns exist only after binding has produced them, so the formatting is skipped
            ' when the view has none.
            If Me.gridviewTraining.Columns.Count > 0 Then
                Dim ColName As String = Me.gridviewTraining.Columns.Item(2).Name.ToString

                ' These column names come from the SQL aliases above, so renaming an alias breaks
                ' these lookups and jumps to the error message.
                Me.gridviewTraining.Columns("SYSHRSTAFFTRAINING").Visible = False
                Me.gridviewTraining.Columns("iLEVELS").Visible = False

                ' "g" shows the date with the short time.
                Me.gridviewTraining.Columns("Start").DisplayFormat.FormatString = "g"
                Me.gridviewTraining.Columns("End").DisplayFormat.FormatString = "g"

            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Popluating Staff Member's Courses", "Error", False, False)
        End Try
    End Sub

#End Region

#Region "Populates Staff Training Plans"

    ' This Method populates the Available Courses grid, displaying all the courses
    ' in the Training courses file which the staff member's department can take

    Private Sub PopStaffCourses()

        Try

            ' Store this staff members department id as no course will be listed that
            ' they are not allowed to attend. They are allowed to attend their own
            ' departemnt's courses and 'all department courses'

            Dim staffDept As Long
            ' Assigning the Double to a Long rounds any fraction. If the staff member has no
            ' department, this is 0, and only courses open to all departments (iSTAFFDEPTID = 0)
            ' are listed.
            staffDept = GetDataDouble("s3STAFF", "DEPARTMENT", "STAFFID='" & Replace(myStaffID, "'", "''") & "'")

            ' This recordset is used to select the values from the Course Planner 
            ' Module to populate the available courses grid with

            Dim rstStaffCourses As ADODB.Recordset
            rstStaffCourses = New ADODB.Recordset

            ' Events with an iPLANID are left out because plans are listed in their own grid.
            ' Events lacking either date are also left out.
            mySQLString = "SELECT agHRTRAININGEVENTS.SYSHRTRAININGEVENTS, agHRTRAININGCOURSES.iPREREQ, " & _
                            "agHRTRAININGEVENTS.iCOURSEID, " & _
                            "agHRTRAININGCOURSES.sCOURSENAME AS [Course Name], " & _
                            "agHRTRAININGEVENTS.dSTART AS Start, agHRTRAININGEVENTS.dEND AS [End] " & _
                          "FROM agHRTRAININGDEPTS LEFT OUTER JOIN " & _
                            "agHRTRAININGCOURSES ON " & _
                            "agHRTRAININGDEPTS.iTRAININGDEPTID = " & _
                            "agHRTRAININGCOURSES.iDEPARTMENTS RIGHT OUTER JOIN " & _
                            "agHRTRAININGEVENTS ON " & _
                            "agHRTRAININGCOURSES.SYSHRTRAININGCOURSES = " & _
                            "agHRTRAININGEVENTS.iCOURSEID " & _
                          "WHERE (agHRTRAININGEVENTS.iPLANID IS NULL) " & _
                            "AND agHRTRAININGEVENTS.dSTART IS NOT NULL " & _
                            "AND agHRTRAININGEVENTS.dEND IS NOT NULL " & _
                            "AND (agHRTRAININGDEPTS.iSTAFFDEPTID = " & staffDept.ToString & _
                            " OR agHRTRAININGDEPTS.iSTAFFDEPTID = 0) "

            ' The list is cleared first, so a repeated call does not duplicate the courses.
            arrayTrainingCourses.Clear()

            ' Open the recordset and if rows are found, add each available course's values 
            ' to the current course array which is then used to populate the available
            ' courses grid view

            rstStaffCourses.Open(mySQLString, Me.myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If rstStaffCourses.RecordCount > 0 Then

                rstStaffCourses.MoveFirst()

                Do While rstStaffCourses.EOF = False

                    ' The arguments go to SYSID, Name, StartDate and EndDate in that order, and
                    ' the grid setup below uses those column names.
                    arrayTrainingCourses.Add(New TrainingRecord(rstStaffCourses.Fields("SYSHRTRAININGEVENTS").Value, rstStaffCourses.Fields("Course Name").Value, rstStaffCourses.Fields("Start").Value, rstStaffCourses.Fields("End").Value))
                    rstStaffCourses.MoveNext()

                Loop

            End If

            rstStaffCourses.Close()

            ' Populate the Available Course grid using the TrainingRecord array

            Me.gridCourses.DataSource = arrayTrainingCourses

            ' Column setup runs only once the bound list has produced columns, which does not
            ' happen for an empty list.
            If Me.gridviewCourses.Columns.Count > 1 Then

                Me.gridviewCourses.Columns("SYSID").Visible = False
                Me.gridviewCourses.Columns("StartDate").Caption = "Start"
                Me.gridviewCourses.Columns("EndDate").Caption = "End"
                Me.gridviewCourses.Columns("Name").Caption = "Course Name"

                Me.gridviewCourses.Columns("Name").VisibleIndex = 0
                Me.gridviewCourses.Columns("StartDate").VisibleIndex = 1
                Me.gridviewCourses.Columns("EndDate").VisibleIndex = 2

                Me.gridviewCourses.Columns("StartDate").DisplayFormat.FormatString = "g"
                Me.gridviewCourses.Columns("EndDate").DisplayFormat.FormatString = "g"

            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Populating Staff Member's Courses", "Error", False, False)
        End Try

    End Sub

    ' This Method populates the Available Plans grid

    Private Sub PopStaffPlans()

        Try

            Dim staffDept As Long = GetDataDouble("s3STAFF", "DEPARTMENT", "STAFFID='" & Replace(myStaffID, "'", "''") & "'")

            ' This recordset is used to select the plans available to the staff member's department

            Dim rstStaffCourses As ADODB.Recordset

            ' DISTINCT runs over occurrence, name and plan key together, so one plan appears once
            ' for each distinct event occurrence.
            mySQLString = "SELECT DISTINCT agHRTRAININGEVENTS.iOCCURENCE, " & _
                            "agHRTRAININGPLANS.sPLANNAME AS [Plan Name], " & _
                            "agHRTRAININGPLANS.SYSHRTRAININGPLANS " & _
                         "FROM agHRTRAININGDEPTS LEFT OUTER JOIN " & _
                              "agHRTRAININGCOURSES ON " & _
                              "agHRTRAININGDEPTS.iTRAININGDEPTID = agHRTRAININGCOURSES.iDEPARTMENTS " & _
                              "RIGHT OUTER JOIN agHRTRAININGPLANDETAIL ON " & _
                              "agHRTRAININGCOURSES.SYSHRTRAININGCOURSES = agHRTRAININGPLANDETAIL.iCOURSEID " & _
                              "LEFT OUTER JOIN agHRTRAININGPLANS ON " & _
                              "agHRTRAININGPLANDETAIL.iPLANID = agHRTRAININGPLANS.SYSHRTRAININGPLANS " & _
                              "RIGHT OUTER JOIN agHRTRAININGEVENTS ON " & _
                              "agHRTRAININGPLANS.SYSHRTRAININGPLANS = agHRTRAININGEVENTS.iPLANID " & _
                         "WHERE(agHRTRAININGPLANS.SYSHRTRAININGPLANS Is Not NULL) " & _
                               "AND (agHRTRAININGDEPTS.iSTAFFDEPTID = 0 " & _
                               "OR agHRTRAININGDEPTS.iSTAFFDEPTID=" & staffDept.ToString & ")"

            rstStaffCourses = New ADODB.Recordset
            rstStaffCourses.Open(mySQLString, Me.myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            arrayTrainingPlans.Clear()

            If rstStaffCourses.RecordCount > 0 Then
                rstStaffCourses.MoveFirst()

                Do While rstStaffCourses.EOF = False
                    ' The occurrence number, not the plan key, is stored as SYSID. Plans carry no
                    ' dates, so both date columns are hidden below.
                    arrayTrainingPlans.Add(New TrainingRecord(rstStaffCourses.Fields("iOCCURENCE").Value, rstStaffCourses.Fields("Plan Name").Value, Nothing, Nothing))
                    rstStaffCourses.MoveNext()
                Loop
            End If

            rstStaffCourses.Close()

            Me.gridPlans.DataSource = arrayTrainingPlans

            If Me.gridviewPlans.Columns.Count > 1 Then

                Me.gridviewPlans.Columns("SYSID").Visible = False
                Me.gridviewPlans.Columns("StartDate").Visible = False
                Me.gridviewPlans.Columns("EndDate").Visible = False
                Me.gridviewPlans.Columns("Name").Caption = "Plan Name"

            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Populating Staff Member's Plans", "Error", False, False)
        End Try

    End Sub

#End Region

    Public Function GetDataDouble(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double

        GetDataDouble = 0

        ' Null fields are skipped, so the next non-null row is used. If no row matches, Nothing
        ' converts to 0.
        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere & " AND " & myField & " IS NOT NULL"
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection

        GetDataDouble = myExec.ExecuteScalar

    End Function

End Class
