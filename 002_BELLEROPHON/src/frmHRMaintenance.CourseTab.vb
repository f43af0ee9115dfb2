' Runs the course tab of the HR maintenance form. It lists training courses in a grid, fills the
' combo boxes, and shows the focused course's or plan's details, prerequisites, departments and
' levels. The display methods share the form-level mySQLString and several DataTables that stay
' bound to grids; each table is cleared before it is refilled. "New Course" clears the editors and
' unlocks the detail panel. Save then branches on blnNewCourse to update or insert, and finally
' reloads both tabs, which locks the panel again.
#Region " Imports "
Imports System.Xml.Serialization
Imports s3.Miscellaneous
#End Region
Partial Public Class frmHRMaintenance
    Inherits DevExpress.XtraEditors.XtraForm

#Region "   Tasks "
#Region "   Course Tab "

    'The following code loads the courses tab, as well as the combo boxes
    Private Sub LoadCourseTab()
        ' Courses whose iLEVELS is -1 are left out. CourseID is fetched but hidden, because
        ' DisplayCourseInfo reads it from the focused row.
        Try
            'Get the courses, load the grid
            mySQLString = "SELECT SYSHRTRAININGCOURSES AS CourseID, sCOURSENAME as CourseName FROM agHRTRAININGCOURSES WHERE iLEVELS<>-1"

            Dim CoursesDataAdaptor As New System.Data.OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            Dim myCourseTable As New DataTable("Courses")
            CoursesDataAdaptor.SelectCommand.CommandText = mySQLString
            CoursesDataAdaptor.Fill(myCourseTable)
            gridCurrent.DataSource = myCourseTable
            gridviewCurrent.Columns("CourseID").Visible = False


            ' comboLevels is filled from course names, and then "DEFAULT" is appended as its last
            ' item so that bttnNew_Click can select it for a new course.
            PopComboBox(comboCourses, "agHRTRAININGCOURSES", "sCOURSENAME")
            PopComboBox(comboDepts, "s3STAFFDEPARTMENTS", "DEPARTMENT")
            PopComboBox(comboLevels, "agHRTRAININGCOURSES", "sCOURSENAME")
            comboLevels.Properties.Items.Add("DEFAULT")

            ' These grids are bound by DisplayCourseInfo, so they may be empty or still hold an
            ' earlier course's rows; the ID columns are hidden only when there are rows.
            If gridviewCourses.RowCount > 0 Then
                gridviewCourses.Columns("CourseID").Visible = False
            End If
            If gridviewDepartments.RowCount > 0 Then
                gridviewDepartments.Columns("DeptID").Visible = False
            End If
            If gridviewLevels.RowCount > 0 Then
                gridviewLevels.Columns("LevelID").Visible = False
            End If
            ' The tab always ends read-only, so the details can't be edited until "New Course"
            ' unlocks them.
            CourseInfoReadOnly(True)

        Catch ex As Exception
            'Make the error message
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Loading The Courses", "Error", False, False)


        End Try
    End Sub

    'The following code  displays the currently selected plan
    Private Sub DisplayPlanInfo()
        ' If no plan row is focused, or the plan has no record, the exception raised ends in the
        ' message box below.
        Try
            'Get the info
            Dim myCurrentRow As DataRow = gridViewPlans.GetDataRow(gridViewPlans.FocusedRowHandle)
            Dim myPlanID As Long = myCurrentRow("PlanID")

            'get the plan name, desription
            mySQLString = "SELECT sPLANNAME, sDESC FROM agHRTRAININGPLANS WHERE SYSHRTRAININGPLANS=" & myPlanID.ToString
            Dim myRS As New ADODB.Recordset
            myRS.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            'display info
            txtPlanName.Text = s3GBCode.FixNull(myRS.Fields("sPLANNAME").Value)
            memoPlanDesc.Text = s3GBCode.FixNull(myRS.Fields("sDESC").Value)
            myRS.Close()

            'Get the courses
            Dim myDataad As New System.Data.OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            ' The adapter was created with the plan query, so the command text is replaced before
            ' Fill. The outer joins return one row per agHRTRAININGPLANDETAIL entry of the plan,
            ' and Course Name is null where no course matches iCOURSEID.
            mySQLString = "SELECT agHRTRAININGCOURSES.sCOURSENAME AS [Course Name], agHRTRAININGPLANDETAIL.iCOURSEID AS CourseID FROM agHRTRAININGPLANS RIGHT OUTER JOIN  agHRTRAININGPLANDETAIL ON agHRTRAININGPLANS.SYSHRTRAININGPLANS = agHRTRAININGPLANDETAIL.iPLANID LEFT OUTER JOIN   agHRTRAININGCOURSES ON agHRTRAININGPLANDETAIL.iCOURSEID = agHRTRAININGCOURSES.SYSHRTRAININGCOURSES WHERE agHRTRAININGPLANS.SYSHRTRAININGPLANS= " & myPlanID.ToString
            myDataad.SelectCommand.CommandText = mySQLString
            ' Clearing first keeps the previous plan's courses from piling up in the bound table.
            myCourseDatatable.Clear()
            myDataad.Fill(myCourseDatatable)

            gridplanCourses.DataSource = myCourseDatatable
            ' CourseID is kept for UpdatePlan, which writes the plan's courses again.
            gridviewPlanCourses.Columns("CourseID").Visible = False

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Displaying The Plan Information", "Error", False, False)
        End Try
    End Sub

    'The following code displays the currently selected course details 
    Private Sub DisplayCourseInfo()
        Try
            'get the course data
            Dim myRow As DataRow = gridviewCurrent.GetDataRow(gridviewCurrent.FocusedRowHandle)
            Dim myCourseID As Long = myRow("CourseID")

            'place the data into the fields
            Dim myDataad As New System.Data.OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            mySQLString = "SELECT sDESC, sCOURSENAME, iPREREQ, iDAYS, iHOURS, iMINS FROM agHRTRAININGCOURSES WHERE SYSHRTRAININGCOURSES=" & myCourseID.ToString
            Dim myCRS As New ADODB.Recordset
            myCRS.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            txtName.Text = s3GBCode.FixNull(myCRS.Fields("sCOURSENAME").Value)
            txtDays.Text = myCRS.Fields("iDAYS").Value
            txtHours.Text = myCRS.Fields("iHOURS").Value
            txtMins.Text = myCRS.Fields("iMINS").Value
            memoDesc.Text = s3GBCode.FixNull(myCRS.Fields("sDESC").Value)
            ' A null iPREREQ becomes 0, so the prerequisite query below then searches for
            ' iPREREQID = 0.
            Dim myPrereqID As Long
            If myCRS.Fields("iPREREQ").Value Is DBNull.Value Then
                myPrereqID = 0
            Else
                myPrereqID = myCRS.Fields("iPREREQ").Value
            End If
            myCRS.Close()


            'Get the data for the prerequisecourses
            mySQLString = "SELECT agHRTRAININGCOURSES.SYSHRTRAININGCOURSES AS CourseID, agHRTRAININGCOURSES.sCOURSENAME AS CourseName FROM agHRTRAININGCOURSES RIGHT OUTER JOIN agHRTRAININGPREREQS ON agHRTRAININGCOURSES.SYSHRTRAININGCOURSES = agHRTRAININGPREREQS.iCOURSEID WHERE agHRTRAININGPREREQS.iPREREQID=" & myPrereqID.ToString
            myDataad.SelectCommand.CommandText = mySQLString
            myPreDatatable.Clear()
            myDataad.Fill(myPreDatatable)

            'View the data forPrereq
            gridCourses.DataSource = myPreDatatable
            gridviewCourses.RefreshData()
            ' The hide runs only when the grid has more than one column.
            If gridviewCourses.Columns.Count > 1 Then
                gridviewCourses.Columns("CourseID").Visible = False
            End If

            'Set up the dept tab

            mySQLString = "SELECT s3STAFFDEPARTMENTS.DEPARTMENT AS DeptName," & _
                            " agHRTRAININGDEPTS.iSTAFFDEPTID AS DeptID" & _
                            " FROM  agHRTRAININGDEPTS LEFT OUTER JOIN" & _
                            " agHRTRAININGCOURSES ON agHRTRAININGDEPTS.iTRAININGDEPTID = agHRTRAININGCOURSES.iDEPARTMENTS LEFT OUTER JOIN" & _
                            " s3STAFFDEPARTMENTS ON agHRTRAININGDEPTS.iSTAFFDEPTID = s3STAFFDEPARTMENTS.SYSID" & _
                            " WHERE agHRTRAININGCOURSES.SYSHRTRAININGCOURSES=" & myCourseID.ToString

            ' This query returns the agHRTRAININGDEPTS rows whose iTRAININGDEPTID equals the
            ' course's iDEPARTMENTS, with names looked up by SYSID. Because the WHERE clause
            ' filters on the course, the join to courses keeps only matching rows.
            myDataad.SelectCommand.CommandText = mySQLString
            myDeptDataTable.Clear()
            myDataad.Fill(myDeptDataTable)

            'View the data forDepartments
            gridDepartments.DataSource = myDeptDataTable
            gridviewDepartments.RefreshData()

            'Set up the level tab
            mySQLString = "SELECT agHRTRAININGLEVELS.sDESC as LevelDesc, agHRTRAININGLEVELS.SYSHRTRAININGLEVELS as LevelID FROM agHRTRAININGCOURSES RIGHT OUTER JOIN  agHRTRAININGLEVELS ON agHRTRAININGCOURSES.iLEVELS = agHRTRAININGLEVELS.iLEVELID WHERE agHRTRAININGCOURSES.SYSHRTRAININGCOURSES=" & myCourseID.ToString
            ' This query returns the levels whose iLEVELID equals the course's iLEVELS. LevelID is
            ' hidden by LoadCourseTab, and only when the grid has rows.
            myDataad.SelectCommand.CommandText = mySQLString
            myLevelDataTable.Clear()
            myDataad.Fill(myLevelDataTable)

            gridLevels.DataSource = myLevelDataTable
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Displaying The Course Information", "Error", False, False)
        End Try
    End Sub

    'The following code fills a combo box with the values of one field of a table
    Private Sub PopComboBox(ByVal myCombo As DevExpress.XtraEditors.ComboBoxEdit, ByVal myTable As String, ByVal myField As String)
        ' Clearing first means repeated loads don't duplicate the items.
        myCombo.Properties.Items.Clear()
        Dim myRS As ADODB.Recordset
        ' The table and field names are spliced into the SQL as given. Every row is added, so
        ' duplicate values appear as separate items.
        Dim mySQL As String = "SELECT " & myField & " FROM " & myTable
        myRS = New ADODB.Recordset
        myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' When the recordset is empty, the combo is left empty. There is no handler here, so
        ' errors reach the caller.
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do While Not myRS.EOF
                myCombo.Properties.Items.Add(myRS.Fields(myField).Value)
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()
    End Sub

    ' When new course button is pressed. this opens the record for the user to change and save. do not write to
    ' db yet.
    Private Sub bttnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnNew.Click
        ' The method branches on the button's caption. The "New Plan" case, and any other caption,
        ' does nothing.
        Select Case bttnNew.Text
            Case "New Course"
                ' bttnSave_Click reads this flag to choose between inserting and updating.
                blnNewCourse = True
                txtName.Text = ""
                comboCourses.Text = ""
                comboDepts.Text = ""
                memoDesc.Text = ""
                myPreDatatable.Rows.Clear()
                ' The table may never have been filled if no course was displayed, so its columns
                ' are added by hand with the same names the queries alias.
                If myPreDatatable.Columns.Count = 0 Then
                    'If there are no columns, add them
                    myPreDatatable.Columns.Add("CourseID")
                    myPreDatatable.Columns.Add("CourseName")
                End If
                gridCourses.DataSource = myPreDatatable

                myDeptDataTable.Rows.Clear()
                If myDeptDataTable.Columns.Count = 0 Then
                    'If there are no columns, add them
                    myDeptDataTable.Columns.Add("DeptID")
                    myDeptDataTable.Columns.Add("DeptName")
                End If
                gridDepartments.DataSource = myDeptDataTable

                ' This selects the "DEFAULT" item that LoadCourseTab appended.
                comboLevels.EditValue = "DEFAULT"

                CourseInfoReadOnly(False)


            Case "New Plan"

        End Select
    End Sub

    ' when save button is clicked form will check if new course tab is open if yes program will
    ' insert the new course otherwise it will write the changes to the existing course
    Private Sub bttnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnSave.Click
        ' The flag is cleared only after the insert call returns, so later saves update.
        If blnNewCourse = False Then
            'Save an updated course
            UpdateCourse()
        Else
            'Save the new course
            InsertNewCourse()
            blnNewCourse = False
        End If
        ' The editors are reset and both tabs reloaded. LoadCourseTab rebinds the course grid and
        ' locks the panel again.
        txtName.Text = ""
        comboCourses.SelectedIndex = -1
        comboDepts.SelectedIndex = -1
        comboLevels.SelectedIndex = -1
        Me.txtLvlAdd.Text = ""
        memoDesc.Text = ""
        LoadCourseTab()
        LoadPlanTab()

    End Sub

    ' this fuction makes the form controls readonly if readonly = true, false makes it writable
    Private Sub CourseInfoReadOnly(ByVal myReadOnly As Boolean)
        Dim myTextEdit As DevExpress.XtraEditors.TextEdit
        Dim myComboEdit As DevExpress.XtraEditors.ComboBoxEdit
        Dim mySbttn As DevExpress.XtraEditors.SimpleButton
        Dim myButtonEdit As DevExpress.XtraEditors.ButtonEdit

        ' Only direct children of scrollCourseDetail are visited; controls nested inside
        ' containers are left as they are.
        For iAloop = 0 To scrollCourseDetail.Controls.Count - 1
            ' In DevExpress, ComboBoxEdit and ButtonEdit derive from TextEdit, so those controls
            ' pass this check as well as their own checks below. Each check sets the same
            ' read-only value.
            If TypeOf scrollCourseDetail.Controls(iAloop) Is DevExpress.XtraEditors.TextEdit Then
                myTextEdit = scrollCourseDetail.Controls(iAloop)
                myTextEdit.Properties.ReadOnly = myReadOnly
            End If

            If TypeOf scrollCourseDetail.Controls(iAloop) Is DevExpress.XtraEditors.ComboBoxEdit Then
                myComboEdit = scrollCourseDetail.Controls(iAloop)
                myComboEdit.Properties.ReadOnly = myReadOnly
                myComboEdit.Enabled = Not myReadOnly
            End If
            If TypeOf scrollCourseDetail.Controls(iAloop) Is DevExpress.XtraEditors.SimpleButton Then
                mySbttn = scrollCourseDetail.Controls(iAloop)
                ' Buttons are hidden, not disabled, while the panel is read-only.
                mySbttn.Visible = Not myReadOnly
            End If
            If TypeOf scrollCourseDetail.Controls(iAloop) Is DevExpress.XtraEditors.ButtonEdit Then
                myButtonEdit = scrollCourseDetail.Controls(iAloop)
                myButtonEdit.Properties.ReadOnly = myReadOnly
                myButtonEdit.Enabled = Not myReadOnly
            End If
        Next
    End Sub

#End Region
#End Region

End Class
