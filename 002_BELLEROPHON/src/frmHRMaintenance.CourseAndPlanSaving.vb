' Saves and loads training courses, training plans and their detail lists for the HR maintenance
' form. Each course row stores three group numbers (iDEPARTMENTS, iPREREQ, iLEVELS). The rows in
' the departments, prerequisites and levels tables share their course's group number, and each
' also gets its own key from GetNewSeed. The combo handlers fill the departments and levels grids,
' and the save methods write those grids out as fresh child rows. All SQL goes through the shared
' command myExec and the shared string mySQLString, so each step sets CommandText and the
' connection itself and clears parameters after use.
Imports ADODB

Partial Public Class frmHRMaintenance
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub UpdateCourse()
        ' Both checks must pass. A blank name and an empty levels grid each end in the same
        ' blank-name message at the bottom.
        If txtName.Text <> "" And gridviewLevels.RowCount > 0 Then
            Dim CourseExists As Boolean
            CourseExists = False
            If CourseExists = False Then
                Dim myTrans As OleDb.OleDbTransaction = Nothing
                Try
                    Dim myRow As DataRow
                    Dim lCourseID As Long
                    ' The course key comes from the focused row of gridviewCurrent. If nothing is
                    ' focused, the row is Nothing and the failure lands in the Catch before any
                    ' transaction exists, which is why the rollback checks myTrans first.
                    myRow = gridviewCurrent.GetDataRow(gridviewCurrent.FocusedRowHandle)
                    lCourseID = myRow("CourseID")
                    ' One transaction holds the course, its group deletes and the inserts, so a
                    ' failure part way leaves the old rows in place.
                    myTrans = myDad.myOleConnection.BeginTransaction()
                    ' OleDb will not run a command on a connection with a pending local
                    ' transaction unless the command carries that transaction. GetDataDouble
                    ' reuses myExec, so its lookups below also run inside this transaction, and
                    ' myTrans is handed to GetNewSeed as well.
                    myExec.Transaction = myTrans
                    ' OleDb ? markers are positional, so the AddWithValue calls must stay in this
                    ' column order. The text box strings are passed as they are.
                    mySQLString = "UPDATE agHRTRAININGCOURSES SET sCOURSENAME =?,sDESC=?, iDAYS=?, iHOURS =?, iMINS=?" _
                    & " WHERE SYSHRTRAININGCOURSES= " & lCourseID.ToString
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("?", txtName.Text)
                    myExec.Parameters.AddWithValue("?", memoDesc.Text)
                    myExec.Parameters.AddWithValue("?", txtDays.Text)
                    myExec.Parameters.AddWithValue("?", txtHours.Text)
                    myExec.Parameters.AddWithValue("?", txtMins.Text)
                    myExec.ExecuteNonQuery()
                    ' Cleared so that the concatenated statements that follow, and GetDataDouble,
                    ' run with no leftover parameters.
                    myExec.Parameters.Clear()

                    'If dept is not 0 then try to find dept, if there delete all, if not, get new seedID
                    Dim lDeptID As Long
                    ' Reads the course's department group number. A NULL value leaves no row, so
                    ' ExecuteScalar returns Nothing, which converts to 0.
                    lDeptID = GetDataDouble("agHRTRAININGCOURSES", "iDEPARTMENTS", "SYSHRTRAININGCOURSES=" & lCourseID.ToString)

                    ' Every row of the old group is removed before the grid contents are written
                    ' back, so the grid becomes the whole new list.
                    mySQLString = "DELETE FROM agHRTRAININGDEPTS WHERE iTRAININGDEPTID=" & lDeptID.ToString
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()

                    If gridviewDepartments.RowCount > 0 Then
                        If lDeptID = 0 Then
                            ' A group number is allocated only when the grid has rows. For
                            ' example, course 50 with iDEPARTMENTS NULL and two departments in the
                            ' grid gets a new group, say 300, and two agHRTRAININGDEPTS rows with
                            ' iTRAININGDEPTID 300. An emptied grid leaves the old number on the
                            ' course with no child rows, and a later save reuses it.
                            lDeptID = GetNewSeed(myDad, myTrans)
                            mySQLString = "UPDATE agHRTRAININGCOURSES SET iDEPARTMENTS = " & lDeptID.ToString _
                            & " WHERE SYSHRTRAININGCOURSES= " & lCourseID.ToString
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        End If

                        For iAloop = 0 To gridviewDepartments.RowCount - 1
                            Dim myRow1 As DataRow
                            Dim lTrainingDeptID As Long
                            myRow1 = gridviewDepartments.GetDataRow(iAloop)
                            ' Each child row gets its own key, while iTRAININGDEPTID ties it to
                            ' the group and iSTAFFDEPTID holds the DeptID that
                            ' comboDepts_EditValueChanged placed in the grid.
                            lTrainingDeptID = GetNewSeed(myDad, myTrans)
                            mySQLString = "INSERT INTO agHRTRAININGDEPTS (SYSHRTRAININGDEPTS, iTRAININGDEPTID, iSTAFFDEPTID) VALUES (" _
                            & lTrainingDeptID.ToString & "," & lDeptID.ToString & "," & myRow1("DeptID").ToString & ")"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        Next
                    End If

                    Dim lPrereqID As Long
                    ' Prerequisites follow the same read, delete and reinsert pattern as
                    ' departments, using iPREREQ and the CourseID column of gridviewCourses.
                    lPrereqID = GetDataDouble("agHRTRAININGCOURSES", "iPREREQ", "SYSHRTRAININGCOURSES=" & lCourseID.ToString)

                    mySQLString = "DELETE FROM agHRTRAININGPREREQS WHERE iPREREQID= " & lPrereqID.ToString
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()

                    If gridviewCourses.RowCount > 0 Then
                        If lPrereqID = 0 Then
                            lPrereqID = GetNewSeed(myDad, myTrans)
                            mySQLString = "UPDATE agHRTRAININGCOURSES SET iPREREQ=" & lPrereqID.ToString _
 & " WHERE SYSHRTRAININGCOURSES= " & lCourseID.ToString
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        End If
                        For iAloop = 0 To gridviewCourses.RowCount - 1
                            Dim myRow3 As DataRow
                            Dim lTrainingPrereqID As Long
                            myRow3 = gridviewCourses.GetDataRow(iAloop)
                            lTrainingPrereqID = GetNewSeed(myDad, myTrans)
                            mySQLString = "INSERT INTO agHRTRAININGPREREQS (SYSHRTRAININGPREREQS, iPREREQID, iCOURSEID) VALUES (" _
                            & lTrainingPrereqID.ToString & "," & lPrereqID.ToString & "," & myRow3("CourseID").ToString & ")"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        Next
                    End If

                    Dim lLevelID As Long
                    ' Levels follow the same pattern. Since the guard at the top requires level
                    ' rows, this part always writes at least one level row.
                    lLevelID = GetDataDouble("agHRTRAININGCOURSES", "iLEVELS", "SYSHRTRAININGCOURSES=" & lCourseID.ToString)

                    mySQLString = "DELETE FROM agHRTRAININGLEVELS WHERE iLEVELID=" & lLevelID.ToString
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()

                    If gridviewLevels.RowCount > 0 Then
                        If lLevelID = 0 Then
                            lLevelID = GetNewSeed(myDad, myTrans)
                            mySQLString = "UPDATE agHRTRAININGCOURSES SET iLEVELS=" & lLevelID.ToString _
                            & " WHERE SYSHRTRAININGCOURSES= " & lCourseID.ToString
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        End If
                        For iAloop = 0 To gridviewLevels.RowCount - 1
                            Dim myRow2 As DataRow
                            Dim lTrainingLevelID As Long
                            lTrainingLevelID = GetNewSeed(myDad, myTrans)
                            myRow2 = gridviewLevels.GetDataRow(iAloop)
                            mySQLString = "INSERT INTO agHRTRAININGLEVELS (SYSHRTRAININGLEVELS, iLEVELID, sDESC) VALUES (" _
                            & lTrainingLevelID.ToString & "," & lLevelID.ToString & ",?)"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.Parameters.Clear()
                            ' The description goes in as a parameter while the two keys are
                            ' concatenated. Clear runs before and after so the single ? matches
                            ' only this value.
                            myExec.Parameters.AddWithValue("?", myRow2("LevelDesc").ToString)
                            myExec.ExecuteNonQuery()
                            myExec.Parameters.Clear()
                        Next
                    End If
                    ' Nothing is written permanently until this commit. Any exception above skips
                    ' it and reaches the rollback.
                    myTrans.Commit()

                Catch ex As Exception
                    If myTrans IsNot Nothing Then myTrans.Rollback()
                    cMsgBoxOK("OK", "There Was An Error Updating The Course", "Error", False, False)
                End Try
                ' Detaches the finished transaction from the shared command so later statements on
                ' myExec run on their own.
                myExec.Transaction = Nothing
            Else
                cMsgBoxOK("OK", "Course Already Exists With This Name", "Error", False, False)
            End If
        Else
            cMsgBoxOK("OK", "Course Name Cannot Be Blank", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the focused plan's name and description, then replaces all its detail rows with the
    ''' courses in gridviewPlanCourses. Unlike UpdateCourse, there is no transaction here, so each
    ''' statement takes effect as soon as it runs.
    ''' </summary>
    Private Sub UpdatePlan()
        Try
            Dim myRow As DataRow

            Dim lPlanID As Long
            myRow = gridViewPlans.GetDataRow(gridViewPlans.FocusedRowHandle)
            ' PlanID is the hidden column set up in LoadPlanTab.
            lPlanID = myRow("PlanID")

            mySQLString = "UPDATE agHRTRAININGPLANS SET sPLANNAME=?, sDESC=? WHERE SYSHRTRAININGPLANS=" & lPlanID.ToString
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.Parameters.Clear()
            myExec.Parameters.AddWithValue("?", txtPlanName.Text)
            myExec.Parameters.AddWithValue("?", memoPlanDesc.Text)
            myExec.ExecuteNonQuery()
            myExec.Parameters.Clear()

            mySQLString = "DELETE FROM agHRTRAININGPLANDETAIL WHERE iPLANID=" & lPlanID.ToString
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            For iAloop = 0 To gridviewPlanCourses.RowCount - 1
                Dim myRow2 As DataRow
                Dim lDetailID As Long
                lDetailID = GetNewSeed(myDad)
                myRow2 = gridviewPlanCourses.GetDataRow(iAloop)
                ' iINDEX stores the grid position. A plan listing courses A, B and C in that order
                ' saves them with iINDEX 0, 1 and 2, so the order shown in the grid is kept.
                mySQLString = "INSERT INTO agHRTRAININGPLANDETAIL (SYSHRTRAININGPLANDETAIL, iPLANID, iCOURSEID, iINDEX) VALUES (" _
                & lDetailID.ToString & ", " & lPlanID.ToString & ",?," & iAloop.ToString & ")"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("?", myRow2("CourseID").ToString)
                myExec.ExecuteNonQuery()
                myExec.Parameters.Clear()
            Next

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Updating The Plan", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a new course, using the same validation as UpdateCourse plus a duplicate-name check.
    ''' The course key and its levels group are allocated before the insert, since a course is not
    ''' saved without levels.
    ''' </summary>
    Private Sub InsertNewCourse()
        If txtName.Text <> "" And gridviewLevels.RowCount > 0 Then
            Dim CourseExists As Boolean
            CourseExists = False
            ' The duplicate check compares only against the course names loaded in
            ' gridviewCurrent, not against the table itself.
            For iAloop = 0 To gridviewCurrent.RowCount - 1
                If gridviewCurrent.GetDataRow(iAloop)("CourseName") = txtName.Text Then CourseExists = True
            Next
            If CourseExists = False Then
                Try
                    Dim bNoDept As Boolean
                    Dim lCourseID As Long
                    Dim lDeptID As Long
                    Dim lLevelID As Long
                    bNoDept = False
                    ' Keys come from GetNewSeed without a transaction, and the statements below
                    ' are not grouped, so rows written before an error stay in the table.
                    lCourseID = GetNewSeed(myDad)
                    lLevelID = GetNewSeed(myDad)
                    ' iDEPARTMENTS and iPREREQ are left out here. The later UPDATEs set them only
                    ' when their grids have rows.
                    mySQLString = "INSERT INTO agHRTRAININGCOURSES (SYSHRTRAININGCOURSES, iLEVELS,sCOURSENAME,sDESC, iDAYS, iHOURS, iMINS) VALUES (" _
                    & lCourseID.ToString & "," & lLevelID.ToString & ",?,?,?,?,?)"
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("?", txtName.Text)
                    myExec.Parameters.AddWithValue("?", memoDesc.Text)
                    myExec.Parameters.AddWithValue("?", txtDays.Text)
                    myExec.Parameters.AddWithValue("?", txtHours.Text)
                    myExec.Parameters.AddWithValue("?", txtMins.Text)
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()


                    If gridviewDepartments.RowCount > 0 Then

                        lDeptID = GetNewSeed(myDad)
                        mySQLString = "UPDATE agHRTRAININGCOURSES SET iDEPARTMENTS=" & lDeptID.ToString & " WHERE SYSHRTRAININGCOURSES=" & lCourseID.ToString
                        myExec.CommandText = mySQLString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()

                        For iAloop = 0 To gridviewDepartments.RowCount - 1
                            Dim myRow As DataRow
                            Dim lTrainingDeptID As Long
                            myRow = gridviewDepartments.GetDataRow(iAloop)
                            lTrainingDeptID = GetNewSeed(myDad)
                            mySQLString = "INSERT INTO agHRTRAININGDEPTS (SYSHRTRAININGDEPTS, iTRAININGDEPTID, iSTAFFDEPTID) VALUES (" _
                            & lTrainingDeptID.ToString & "," & lDeptID.ToString & "," & myRow("DeptID").ToString & ")"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        Next
                    Else
                        For iAloop = 0 To gridviewDepartments.RowCount - 1
                            Dim lTrainingDeptID As Long
                            Dim lDeptID2 As Long
                            lTrainingDeptID = GetNewSeed(myDad)
                            lDeptID2 = GetNewSeed(myDad)
                            mySQLString = "INSERT INTO agHRTRAININGDEPTS (SYSHRTRAININGDEPTS, iTRAININGDEPTID, iSTAFFDEPTID) VALUES (" _
                            & lDeptID2.ToString & "," & lTrainingDeptID.ToString & ",0" & ")"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        Next

                    End If


                    If gridviewCourses.RowCount > 0 Then
                        Dim lPrereqID As Long
                        ' A prerequisite group is made only when prerequisite courses were chosen.
                        ' For example, two rows in gridviewCourses give one iPREREQ value and two
                        ' agHRTRAININGPREREQS rows that carry it.
                        lPrereqID = GetNewSeed(myDad)
                        mySQLString = "UPDATE agHRTRAININGCOURSES SET iPREREQ=" & lPrereqID.ToString _
                             & " WHERE SYSHRTRAININGCOURSES=" & lCourseID.ToString
                        myExec.CommandText = mySQLString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                        'Add in prereqs if any
                        For iAloop = 0 To gridviewCourses.RowCount - 1
                            Dim myRow3 As DataRow
                            Dim lTrainingPrereqID As Long
                            myRow3 = gridviewCourses.GetDataRow(iAloop)
                            lTrainingPrereqID = GetNewSeed(myDad)
                            mySQLString = "INSERT INTO agHRTRAININGPREREQS (SYSHRTRAININGPREREQS, iPREREQID, iCOURSEID) VALUES (" _
                            & lTrainingPrereqID.ToString & "," & lPrereqID.ToString & "," & myRow3("CourseID").ToString & ")"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        Next
                    End If

                    If gridviewLevels.RowCount > 0 Then
                        'Add in levels
                        For iAloop = 0 To gridviewLevels.RowCount - 1
                            Dim myRow2 As DataRow
                            Dim lTrainingLevelID As Long
                            lTrainingLevelID = GetNewSeed(myDad)
                            myRow2 = gridviewLevels.GetDataRow(iAloop)
                            ' Each level row takes lLevelID, the group number already written into
                            ' the course row by the insert above.
                            mySQLString = "INSERT INTO agHRTRAININGLEVELS (SYSHRTRAININGLEVELS, iLEVELID, sDESC) VALUES (" _
                            & lTrainingLevelID.ToString & "," & lLevelID.ToString & ",?)"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.Parameters.Clear()
                            myExec.Parameters.AddWithValue("?", myRow2("LevelDesc").ToString)
                            myExec.ExecuteNonQuery()
                            myExec.Parameters.Clear()
                        Next
                    End If
                Catch ex As Exception
                    cMsgBoxOK("OK", "There Was An Error Inserting The Course", "Error", False, False)
                End Try
            Else
                cMsgBoxOK("OK", "Course Already Exists With This Name", "Error", False, False)
            End If
        Else
            cMsgBoxOK("OK", "Course Name Cannot Be Blank", "Error", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Fills the levels grid from the chosen entry. The text DEFAULT loads the level rows keyed 0
    ''' and 1, and any other text is taken as a course name whose levels are loaded through its
    ''' iLEVELS group. The save methods then write the grid's LevelDesc values as new level rows for
    ''' the course being edited.
    ''' </summary>
    Private Sub comboLevels_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboLevels.EditValueChanged
        Try
            Dim sCourseName As String = Nothing
            If sender.text = "DEFAULT" Then
                mySQLString = "SELECT agHRTRAININGLEVELS.sDESC as LevelDesc, agHRTRAININGLEVELS.SYSHRTRAININGLEVELS as LevelID FROM agHRTRAININGLEVELS WHERE SYSHRTRAININGLEVELS= 0 OR SYSHRTRAININGLEVELS = 1"

            Else
                ' Appending an empty string turns a Nothing text into an empty string, so the
                ' parameter always gets a value.
                sCourseName = sender.text & ""
                mySQLString = "SELECT agHRTRAININGLEVELS.sDESC as LevelDesc, agHRTRAININGLEVELS.SYSHRTRAININGLEVELS as LevelID" _
                  & " FROM agHRTRAININGCOURSES RIGHT OUTER JOIN agHRTRAININGLEVELS ON agHRTRAININGCOURSES.iLEVELS = agHRTRAININGLEVELS.iLEVELID WHERE sCOURSENAME=?"
            End If

            Dim myDataAdaptor As OleDb.OleDbDataAdapter
            myDataAdaptor = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            myDataAdaptor.SelectCommand.CommandText = mySQLString
            ' Only the course-name query has a ? marker, so the parameter is added only in that
            ' case.
            If sCourseName IsNot Nothing Then myDataAdaptor.SelectCommand.Parameters.AddWithValue("?", sCourseName)
            ' Clearing first replaces the grid's levels rather than adding to them.
            myLevelDataTable.Clear()
            myDataAdaptor.Fill(myLevelDataTable)
            gridLevels.DataSource = myLevelDataTable
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Adding The Levels", "Error", False, False)
        End Try



    End Sub

    ''' <summary>
    ''' Loads the course and plan tabs, then embeds two role forms as child controls in their tab
    ''' pages. Each embedded form is given this form's myDad.
    ''' </summary>
    Private Sub frmHRMaintenance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCourseTab()
        LoadPlanTab()

        Dim f As New frmCustRole
        ' A form must have TopLevel set to False before it can be added to another control's
        ' Controls collection, or WinForms throws.
        f.TopLevel = False
        f.Dock = DockStyle.Fill
        f.myDad = myDad
        f.Visible = True
        tabpageStaffRoles.Controls.Add(f)
        ' Shows only XtraTabPage2 of the embedded form and hides the tab headers, so the user
        ' cannot switch pages.
        f.XtraTabControl1.SelectedTabPage = f.XtraTabPage2
        f.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False

        Dim c As New frmStaffRole()
        c.TopLevel = False
        c.Dock = DockStyle.Fill
        c.myDad = myDad
        c.Visible = True
        tabpageRoleMaint.Controls.Add(c)

    End Sub

    ''' <summary>
    ''' Binds every plan's key and name to gridPlans and fills the plan course combo, then calls
    ''' PlanInfoReadOnly with True.
    ''' </summary>
    Private Sub LoadPlanTab()
        Try
            mySQLString = "SELECT SYSHRTRAININGPLANS AS PlanID, sPLANNAME AS [Plan Name] FROM agHRTRAININGPLANS"
            Dim myPlanDataTable As New DataTable
            Dim myDataAdaptor As OleDb.OleDbDataAdapter
            myDataAdaptor = New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            myDataAdaptor.Fill(myPlanDataTable)
            gridPlans.DataSource = myPlanDataTable
            ' PlanID stays in the bound table, only hidden, because UpdatePlan reads it from the
            ' focused row.
            gridViewPlans.Columns.Item("PlanID").Visible = False

            ' The table argument carries its own WHERE clause, so the combo lists only courses
            ' whose iLEVELS is not -1.
            PopComboBox(comboPlanCourse, "agHRTRAININGCOURSES WHERE iLEVELS<>-1", "sCOURSENAME")

            PlanInfoReadOnly(True)
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Loading The Plans", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the chosen department name through ADODB on myDad.myConnection, not the OleDb
    ''' connection used elsewhere in this file. It appends the first match to myDeptDataTable, whose
    ''' DeptID column the save methods write to iSTAFFDEPTID.
    ''' </summary>
    Private Sub comboDepts_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboDepts.EditValueChanged
        Dim myrecordset As New ADODB.Recordset
        Try
            mySQLString = "SELECT SYSID as DeptID, DEPARTMENT as DeptName FROM s3STAFFDEPARTMENTS WHERE DEPARTMENT = ?"
            Dim newRow As DataRow
            newRow = myDeptDataTable.NewRow

            Dim myCommand As New ADODB.Command
            myCommand.ActiveConnection = myDad.myConnection
            myCommand.CommandText = mySQLString
            myCommand.Parameters.Append(myCommand.CreateParameter("DEPARTMENT", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, sender.TEXT & ""))
            ' A keyset cursor is used so that RecordCount reports the row count. If no department
            ' matches, nothing is added.
            myrecordset.Open(myCommand, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If myrecordset.RecordCount > 0 Then
                myrecordset.MoveFirst()
                ' Columns are added only on the first use, and later calls just append rows.
                ' Choosing the same department twice appends a second row, because nothing here
                ' checks for duplicates.
                If myDeptDataTable.Columns.Count = 0 Then
                    myDeptDataTable.Columns.Add("DeptID")
                    myDeptDataTable.Columns.Add("DeptName")
                End If
                newRow("DeptID") = myrecordset.Fields("DeptID").Value
                newRow("DeptName") = myrecordset.Fields("DeptName").Value
                myDeptDataTable.Rows.Add(newRow)
                gridDepartments.DataSource = myDeptDataTable
            End If
            myrecordset.Close()

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Adding The Department", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first non-NULL value of one field among rows matching myWhere, or 0 when there
    ''' is none, because ExecuteScalar gives Nothing for an empty result and Nothing converts to 0.
    ''' For example, GetDataDouble("agHRTRAININGCOURSES", "iLEVELS", "SYSHRTRAININGCOURSES=50")
    ''' gives course 50's levels group, or 0 if that field is NULL. It reuses myExec, so it runs
    ''' inside any transaction set on it and relies on the parameters already being cleared. The
    ''' three arguments are pasted into the SQL as they are.
    ''' </summary>
    Function GetDataDouble(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As Double
        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere & " AND " & myField & " IS NOT NULL"
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection
        Return myExec.ExecuteScalar()

    End Function

End Class
