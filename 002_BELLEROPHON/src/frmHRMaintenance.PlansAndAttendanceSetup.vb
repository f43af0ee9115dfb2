' Maintains training plans, course prerequisites and time-and-attendance settings on the HR
' maintenance form. Course and plan-course combos look up a course by name with ADODB recordsets
' and append rows to in-memory DataTables that back the grids, and the remove buttons delete the
' focused row and rebind. Saving a plan writes a header row and then one detail row per listed
' course through the OleDb command myExec, with IDs taken from s3GBCode.GetNewSeed. The blnNewPlan
' flag, set by the new-plan button and cleared after an insert or a cancel, decides whether save
' inserts or updates. Tab changes embed the correspondence and hours forms once each, guarded by
' flags, and reload the attendance settings from agHRMAINT on every visit.
Option Strict Off
Option Explicit On 

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmHRMaintenance
    Inherits DevExpress.XtraEditors.XtraForm



    ''' <summary>
    ''' Looks up the chosen course by exact name and, if found, adds it to the prerequisite grid.
    ''' When the course has a training-department link, the linked staff departments are joined in,
    ''' and the first one returned is added to the departments grid unless that ID is already
    ''' listed. Only that first department record is compared and added.
    ''' </summary>
    Private Sub comboCourses_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comboCourses.EditValueChanged
        Dim tDR As DataRow
        Dim myCourse As New ADODB.Recordset
        Dim myDept As New ADODB.Recordset
        Try
            ' Single quotes are doubled so that names containing apostrophes still form a valid
            ' literal.
            mySQLString = "SELECT SYSHRTRAININGCOURSES as CourseID, sCOURSENAME as CourseName, iDEPARTMENTS FROM agHRTRAININGCOURSES WHERE sCOURSENAME='" & Replace(sender.TEXT.ToString, "'", "''") & "'"
            ' The row is created before the query runs but is added to the table only when a
            ' course matches. With no match it is dropped and nothing changes.
            tDR = myPreDatatable.NewRow
            ' A keyset cursor is used so that RecordCount holds the real row count, and the -1
            ' leaves the lock type unspecified.
            myCourse.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
            If myCourse.RecordCount > 0 Then
                myCourse.MoveFirst()
                tDR.Item("CourseID") = myCourse.Fields("CourseID").Value
                tDR.Item("CourseName") = myCourse.Fields("CourseName").Value
                If Not myCourse.Fields("iDEPARTMENTS").Value Is System.DBNull.Value Then
                    Dim DeptPresent As Boolean = False
                    Dim strDeptSQL As String
                    strDeptSQL = "SELECT s3STAFFDEPARTMENTS.SYSID, s3STAFFDEPARTMENTS.DEPARTMENT FROM agHRTRAININGDEPTS INNER JOIN " & _
                                                        "s3STAFFDEPARTMENTS ON agHRTRAININGDEPTS.iSTAFFDEPTID = s3STAFFDEPARTMENTS.SYSID WHERE" & _
                                                        " agHRTRAININGDEPTS.iTRAININGDEPTID=" & myCourse.Fields("iDEPARTMENTS").Value.ToString
                    myDept.Open(strDeptSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
                    If myDept.RecordCount > 0 Then
                        myDept.MoveFirst()
                        Dim tDeptDR As DataRow
                        ' Scans every row of the departments grid for the ID of the first returned
                        ' department. Any match sets DeptPresent, so that department is not added
                        ' twice.
                        For iAloop = 0 To gridviewDepartments.RowCount - 1

                            tDeptDR = gridviewDepartments.GetDataRow(iAloop)
                            If myDept.Fields("SYSID").Value = tDeptDR.Item("DeptID") Then
                                DeptPresent = True
                            End If
                        Next
                    End If
                    ' The RecordCount test also keeps the code from reading fields when the join
                    ' returned no rows.
                    If DeptPresent = False AndAlso myDept.RecordCount > 0 Then
                        Dim myDeptDR As DataRow
                        myDeptDR = myDeptDataTable.NewRow
                        myDeptDR.Item("DeptID") = myDept.Fields("SYSID").Value
                        myDeptDR.Item("DeptName") = myDept.Fields("DEPARTMENT").Value
                        myDeptDataTable.Rows.Add(myDeptDR)
                        ' Reassigning DataSource makes the grid show the new row.
                        gridDepartments.DataSource = myDeptDataTable
                    End If
                    myDept.Close()
                End If
                ' The course row is added whether or not a department was found or added.
                myPreDatatable.Rows.Add(tDR)
            End If
            myCourse.Close()
            gridCourses.DataSource = myPreDatatable
        Catch ex As Exception
            ' On error, any recordset still open is closed before the message. The State checks
            ' avoid closing one that never opened or is already closed.
            If myDept.State <> ADODB.ObjectStateEnum.adStateClosed Then myDept.Close()
            If myCourse.State <> ADODB.ObjectStateEnum.adStateClosed Then myCourse.Close()
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The Course", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Moving focus in the current-courses grid refreshes the course detail fields.
    ''' </summary>
    Private Sub gridviewCurrent_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewCurrent.FocusedRowChanged
        DisplayCourseInfo()
    End Sub

    ''' <summary>
    ''' GetDataRow returns Nothing when no row is focused, for example when the grid is empty, so
    ''' nothing is removed in that case. The department and level remove buttons below follow the
    ''' same pattern on their own tables.
    ''' </summary>
    Private Sub bttnRemovePreReq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemovePreReq.Click
        Dim tDR As DataRow
        tDR = gridviewCourses.GetDataRow(gridviewCourses.FocusedRowHandle)
        If Not tDR Is Nothing Then
            myPreDatatable.Rows.Remove(tDR)
            gridCourses.DataSource = myPreDatatable
        End If
    End Sub

    Private Sub bttnRemoveDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveDept.Click
        Dim tDR As DataRow
        tDR = gridviewDepartments.GetDataRow(gridviewDepartments.FocusedRowHandle)
        If Not tDR Is Nothing Then
            myDeptDataTable.Rows.Remove(tDR)
            gridDepartments.DataSource = myDeptDataTable
        End If
    End Sub

    Private Sub bttnRemoveLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveLevel.Click
        Dim tDR As DataRow
        tDR = gridviewLevels.GetDataRow(gridviewLevels.FocusedRowHandle)
        If Not tDR Is Nothing Then
            myLevelDataTable.Rows.Remove(tDR)
            gridLevels.DataSource = myLevelDataTable
        End If
    End Sub

    ''' <summary>
    ''' Unlocks the course detail fields for editing.
    ''' </summary>
    Private Sub bttnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEdit.Click
        CourseInfoReadOnly(False)
    End Sub

    ''' <summary>
    ''' Adds the typed level to the levels grid. Blank text and a description that already appears
    ''' in the grid are both rejected with a message. The new LevelID is drawn from GetNewSeed, not
    ''' from the table.
    ''' </summary>
    Private Sub txtLvlAdd_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtLvlAdd.ButtonClick
        If Not txtLvlAdd.Text = "" Then
            Try
                Dim blnFound As Boolean = False
                For iAloop = 0 To gridviewLevels.RowCount - 1
                    ' Every grid row is checked, and the loop keeps going after a match. The
                    ' comparison is on the description only.
                    If gridviewLevels.GetDataRow(iAloop).Item("LevelDesc") = txtLvlAdd.Text Then
                        blnFound = True
                    End If
                Next
                If blnFound = False Then
                    Dim myTrainLvlID As Long
                    myTrainLvlID = s3GBCode.GetNewSeed(myDad)
                    Dim tDR As DataRow
                    tDR = myLevelDataTable.NewRow
                    tDR.Item("LevelID") = myTrainLvlID
                    tDR.Item("LevelDesc") = txtLvlAdd.Text
                    myLevelDataTable.Rows.Add(tDR)
                    gridLevels.DataSource = myLevelDataTable
                    ' Hides the generated ID column so that only the description shows.
                    gridviewLevels.Columns("LevelID").Visible = False
                Else
                    s3GBCode.cMsgBoxOK("OK", "Level Already Exists", "Error", False, False)
                End If
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The Level", "Error", False, False)
            End Try
        Else
            s3GBCode.cMsgBoxOK("OK", "Level Name Cannot Be Blank", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' The Enter-key path does the same add as the button, but blank text is ignored without a
    ''' message and errors are not caught here.
    ''' </summary>
    Private Sub txtLvlAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLvlAdd.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not txtLvlAdd.Text = "" Then
                Dim blnFound As Boolean = False
                For iAloop = 0 To gridviewLevels.RowCount - 1
                    If gridviewLevels.GetDataRow(iAloop).Item("LevelDesc") = txtLvlAdd.Text Then
                        blnFound = True
                    End If
                Next
                If blnFound Then
                    s3GBCode.cMsgBoxOK("OK", "Level Already Exists", "Error", False, False)
                    Exit Sub
                End If
                Dim myTrainLvlID As Long
                myTrainLvlID = s3GBCode.GetNewSeed(myDad)
                Dim tDR As DataRow
                tDR = myLevelDataTable.NewRow
                tDR.Item("LevelID") = myTrainLvlID
                tDR.Item("LevelDesc") = txtLvlAdd.Text
                myLevelDataTable.Rows.Add(tDR)
                gridLevels.DataSource = myLevelDataTable
                gridviewLevels.Columns("LevelID").Visible = False
            End If
        End If
    End Sub

    Private Sub bttnNewPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnNewPlan.Click
        ' Marks the next save as an insert. The edit button leaves the flag as it is, so its save
        ' runs UpdatePlan.
        blnNewPlan = True
        PlanInfoReadOnly(False)
    End Sub

    Private Sub bttnEditPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEditPlan.Click
        PlanInfoReadOnly(False)
    End Sub

    Private Sub bttnPlanSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnPlanSave.Click
        ' Saves only when the plan has a name and at least one course, and otherwise returns with
        ' no message. Afterwards LoadPlanTab reloads the tab from the database.
        If Not txtPlanName.Text = "" And gridviewPlanCourses.RowCount > 0 Then
            If blnNewPlan = True Then
                InsertNewPlan()
                ' The flag is cleared only after an insert, so a later save of the same form
                ' updates.
                blnNewPlan = False
            Else
                UpdatePlan()
            End If
            LoadPlanTab()
        End If
    End Sub

    Private Sub bttnPlanCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnPlanCancel.Click
        ' Cancelling clears the new-plan flag and reloads the tab, which discards unsaved edits.
        blnNewPlan = False
        LoadPlanTab()
    End Sub

    Private Sub bttnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnCancel.Click
        blnNewCourse = False
        txtName.Text = ""
        ' A SelectedIndex of -1 clears the combo selections before the course tab is reloaded.
        comboCourses.SelectedIndex = -1
        comboDepts.SelectedIndex = -1
        comboLevels.SelectedIndex = -1
        txtLvlAdd.Text = ""
        memoDesc.Text = ""
        LoadCourseTab()
    End Sub

    ''' <summary>
    ''' Writes the plan header and then one detail row per course in grid order. The statements run
    ''' one at a time, so a failure partway through leaves the header and any earlier detail rows
    ''' already written before the error message appears.
    ''' </summary>
    Private Sub InsertNewPlan()
        Try
            Dim myTrainPlanID As Long
            Dim myPlanCourseID As Long
            Dim tDR As DataRow
            ''Add Plan
            myTrainPlanID = s3GBCode.GetNewSeed(myDad)
            ' The name and description have quotes doubled. The numeric seed is inserted unquoted.
            mySQLString = "INSERT INTO agHRTRAININGPLANS (SYSHRTRAININGPLANS, sPLANNAME, sDESC) VALUES (" & myTrainPlanID.ToString & ",'" & Replace(txtPlanName.Text, "'", "''") & "','" & Replace(memoPlanDesc.Text, "'", "''") & "')"
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            '' Add plan details
            For iAloop = 0 To gridviewPlanCourses.RowCount - 1
                myPlanCourseID = s3GBCode.GetNewSeed(myDad)
                tDR = gridviewPlanCourses.GetDataRow(iAloop)
                ' The loop counter is stored as iINDEX to keep the grid order. For example, three
                ' listed courses get indexes 0, 1 and 2, each with its own seed.
                mySQLString = "INSERT INTO agHRTRAININGPLANDETAIL (SYSHRTRAININGPLANDETAIL, iPLANID, iCOURSEID, iINDEX) VALUES (" & myPlanCourseID.ToString & "," & myTrainPlanID.ToString & "," & tDR.Item("CourseID").ToString & "," & iAloop.ToString & ")"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.ExecuteNonQuery()
            Next
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The Plan", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the direct children of pnlPlanDetail between read-only and editable. Text editors
    ''' become read-only, combo and button editors are also disabled, and plain buttons are hidden.
    ''' In DevExpress, ComboBoxEdit and ButtonEdit derive from TextEdit, so the type checks overlap
    ''' and such controls pass more than one of them. Controls nested deeper in the panel are not
    ''' touched.
    ''' </summary>
    Private Sub PlanInfoReadOnly(ByVal myReadOnly As Boolean)
        For iAloop = 0 To pnlPlanDetail.Controls.Count - 1
            If TypeOf pnlPlanDetail.Controls(iAloop) Is TextEdit Then
                Dim txtMine As TextEdit
                txtMine = CType(pnlPlanDetail.Controls(iAloop), TextEdit)
                txtMine.Properties.ReadOnly = myReadOnly
            End If
            If TypeOf pnlPlanDetail.Controls(iAloop) Is ComboBoxEdit Then
                Dim txtMine As ComboBoxEdit
                txtMine = CType(pnlPlanDetail.Controls(iAloop), ComboBoxEdit)
                txtMine.Properties.ReadOnly = myReadOnly
                txtMine.Enabled = Not myReadOnly
            End If
            If TypeOf pnlPlanDetail.Controls(iAloop) Is SimpleButton Then
                Dim bttnMine As SimpleButton
                bttnMine = CType(pnlPlanDetail.Controls(iAloop), SimpleButton)
                bttnMine.Visible = Not myReadOnly
            End If
            If TypeOf pnlPlanDetail.Controls(iAloop) Is ButtonEdit Then
                Dim txtMine As ButtonEdit
                txtMine = CType(pnlPlanDetail.Controls(iAloop), ButtonEdit)
                txtMine.Properties.ReadOnly = myReadOnly
                txtMine.Enabled = Not myReadOnly
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds the chosen course to the plan's course grid by exact-name lookup, without any
    ''' department handling. There is no duplicate check, so choosing the same course twice lists it
    ''' twice. The rows go into myPreDatatable, the same table the prerequisite combo fills.
    ''' </summary>
    Private Sub comboPlanCourse_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles comboPlanCourse.EditValueChanged
        Try
            mySQLString = "SELECT SYSHRTRAININGCOURSES as CourseID, sCOURSENAME as CourseName FROM agHRTRAININGCOURSES WHERE sCOURSENAME='" & Replace(sender.TEXT.ToString, "'", "''") & "'"
            Dim tDR As DataRow
            Dim myCourse As New ADODB.Recordset
            tDR = myPreDatatable.NewRow
            myCourse.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
            If myCourse.RecordCount > 0 Then
                myCourse.MoveFirst()
                tDR.Item("CourseID") = myCourse.Fields("CourseID").Value
                tDR.Item("CourseName") = myCourse.Fields("CourseName").Value
                myPreDatatable.Rows.Add(tDR)

            End If
            myCourse.Close()
            gridplanCourses.DataSource = myPreDatatable
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Adding The Course", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Moving focus in the plans grid refreshes the plan detail fields.
    ''' </summary>
    Private Sub gridViewPlans_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridViewPlans.FocusedRowChanged
        DisplayPlanInfo()
    End Sub

    ''' <summary>
    ''' When the staff-roles page is entered, the customer-role form on that page is reloaded only
    ''' if the staff-role form on page index 1 reports a change. The flag is then cleared so that
    ''' the reload happens once per change.
    ''' </summary>
    Private Sub tabControlMaint_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabRoles.SelectedPageChanged
        If e.Page.Name = "tabpageStaffRoles" Then
            Dim myRoleForm As frmStaffRole = CType(tabRoles.TabPages(1).Controls(0), frmStaffRole)
            If myRoleForm.blnChanged = True Then
                Dim myCustRoleForm As frmCustRole = CType(e.Page.Controls(0), frmCustRole)
                myCustRoleForm.LoadForm()
                myRoleForm.blnChanged = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads child content for the chosen maintenance tab. The correspondence and hours forms are
    ''' created and embedded once each, guarded by their flags. The time-and-attendance page is
    ''' repopulated on every visit, so it always shows stored values.
    ''' </summary>
    Private Sub tabRoles_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMaint.SelectedPageChanged
        Select Case e.Page.Name
            Case "tabpageCorrespondence"
                If blnCorrLoaded = False Then
                    Dim myCorrForm As New frmHRMaintCorr
                    ' A form must have TopLevel set to False before it can be hosted inside
                    ' another control, and Dock Fill sizes it to the tab page.
                    myCorrForm.TopLevel = False
                    myCorrForm.Dock = DockStyle.Fill
                    myCorrForm.myDad = myDad
                    myCorrForm.Visible = True
                    tabpageCorrespondence.Controls.Add(myCorrForm)
                    myCorrForm.LoadForm()
                    ' Only the correspondence form gets a LoadForm call here. The hours form is
                    ' added without one.
                    blnCorrLoaded = True
                End If
            Case "tabpageTimeAndAttendance"
                PopTandDSignStaff()
                PopTandDSignGroups()
                GetTimeAndAttendMaint()

                PopTandDFilters()
            Case "tabpageHours"
                If blnHoursLoaded = False Then
                    Dim myHoursForm As New frmHRMaintHours
                    myHoursForm.TopLevel = False
                    myHoursForm.Dock = DockStyle.Fill
                    myHoursForm.myDad = myDad
                    myHoursForm.Visible = True
                    tabpageHours.Controls.Add(myHoursForm)
                    blnHoursLoaded = True
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Fills the attendance filter controls. Both combos are cleared first so that repeat visits do
    ''' not duplicate entries. The two lookups share myStaffSignTable, one keyed on its "Unique ID"
    ''' column and the other on "Name". Departments and divisions are then read into their combos.
    ''' </summary>
    Private Sub PopTandDFilters()
        comboDept.Properties.Items.Clear()
        comboDivs.Properties.Items.Clear()
        lookupID.Properties.DataSource = myStaffSignTable
        lookupName.Properties.DataSource = myStaffSignTable
        lookupID.Properties.DisplayMember = "Unique ID"
        lookupID.Properties.ValueMember = "Unique ID"
        lookupName.Properties.DisplayMember = "Name"
        lookupName.Properties.ValueMember = "Name"


        mySQLString = "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS"
        Dim myRecordSet As New ADODB.Recordset
        myRecordSet.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
        If myRecordSet.RecordCount > 0 Then
            myRecordSet.MoveFirst()
            While myRecordSet.EOF = False
                comboDept.Properties.Items.Add(myRecordSet.Fields("DEPARTMENT").Value)
                myRecordSet.MoveNext()
            End While
        End If
        myRecordSet.Close()


        ' The same Recordset object is reopened for the second query, which works only because it
        ' was closed just above.
        mySQLString = "SELECT DIVISION FROM s3STAFFDIVISIONS"
        myRecordSet.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
        If myRecordSet.RecordCount > 0 Then
            myRecordSet.MoveFirst()
            While myRecordSet.EOF = False
                comboDivs.Properties.Items.Add(myRecordSet.Fields("DIVISION").Value)
                myRecordSet.MoveNext()
            End While
        End If
        myRecordSet.Close()

    End Sub

    ''' <summary>
    ''' Loads every agHRMAINT row and routes each value to its control by its sTYPE text. Types not
    ''' listed are ignored. For single-value types, a repeated type leaves the last row's value
    ''' showing. Years-of-service and retirement rows accumulate in the list and the table instead.
    ''' </summary>
    Private Sub GetTimeAndAttendMaint()
        Dim myRow As DataRow
        Dim myTYpeValue As String
        ' The list, the retirement table and the birthday checkbox are reset first. That way the
        ' checkbox ends up ticked only when a "Birthday Alert" row exists.
        BuildRetireTable()
        listYears.Items.Clear()
        chkBirthday.Checked = False
        mySQLString = "SELECT * FROM agHRMAINT"
        Dim myRecordSet As New ADODB.Recordset
        myRecordSet.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
        If myRecordSet.RecordCount > 0 Then

            myRecordSet.MoveFirst()
            While myRecordSet.EOF = False
                myTYpeValue = myRecordSet.Fields("sTYPE").Value.ToString
                Select Case myTYpeValue
                    Case "Auto Sign Out"
                        txtSignIn.Text = myRecordSet.Fields("vVALUE").Value
                    Case "Bradford Limit"
                        txtBradford.Text = myRecordSet.Fields("vVALUE").Value
                    Case "Days Absent Limit"
                        txtAbsent.Text = myRecordSet.Fields("vVALUE").Value
                    Case "Time Scale"
                        comboScale.EditValue = myRecordSet.Fields("vVALUE").Value
                    Case "Update Time"
                        timeeditUpdate.EditValue = myRecordSet.Fields("vVALUE").Value
                    Case "Sign Period"
                        txtSignInPeriod.Text = myRecordSet.Fields("vVALUE").Value
                    Case "Years Service Period"
                        listYears.Items.Add(myRecordSet.Fields("vVALUE").Value)
                    Case "Retirement Alert"
                        myRow = myRetireTable.NewRow
                        ' The retirement alert is stored as a total number of months and split
                        ' into years and months. For example, 67 gives Floor(67/12) = 5 years and
                        ' 67 − 60 = 7 months.
                        myRow.Item("Years") = Math.Floor(myRecordSet.Fields("vVALUE").Value / 12)
                        myRow.Item("Months") = myRecordSet.Fields("vVALUE").Value - (myRow.Item("Years") * 12)
                        myRetireTable.Rows.Add(myRow)

                    Case "Birthday Alert"
                        txtBirthdayDays.Text = myRecordSet.Fields("vVALUE").Value
                        chkBirthday.Checked = True

                    Case "Probation Alert"
                        txtProbation.Text = myRecordSet.Fields("vVALUE").Value
                End Select
                myRecordSet.MoveNext()

            End While
        End If
        myRecordSet.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the retirement table from scratch on each call. Rows are cleared before columns,
    ''' and then two Int32 columns are added and the grid is rebound, so the grid matches the fresh
    ''' schema.
    ''' </summary>
    Private Sub BuildRetireTable()
        myRetireTable.Clear()
        myRetireTable.Columns.Clear()
        Dim mycol1 As New DataColumn
        mycol1.ColumnName = "Years"
        mycol1.Caption = "Years"
        mycol1.DataType = GetType(System.Int32)
        myRetireTable.Columns.Add(mycol1)
        mycol1 = New DataColumn
        mycol1.ColumnName = "Months"
        mycol1.Caption = "Months"
        mycol1.DataType = GetType(System.Int32)
        myRetireTable.Columns.Add(mycol1)
        gridRetire.DataSource = myRetireTable
    End Sub

    Private Sub comboScale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboScale.SelectedIndexChanged
        ' Any change to an attendance setting shows the save button. Nothing in these handlers
        ' hides it again.
        bttnSaveTandD.Visible = True
    End Sub

    Private Sub chBradford_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bttnSaveTandD.Visible = True
    End Sub

    Private Sub chkDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bttnSaveTandD.Visible = True
    End Sub

    Private Sub txtBradford_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtBradford.EditValueChanged
        bttnSaveTandD.Visible = True
    End Sub

    Private Sub txtAbsent_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAbsent.EditValueChanged
        bttnSaveTandD.Visible = True
    End Sub

    ''' <summary>
    ''' Makes sure a settings row exists for the given type, inserting one with a default value when
    ''' the lookup yields 0. The type string has its quotes doubled in both statements.
    ''' </summary>
    Private Sub CheckMaintenanceType(ByVal Type As String)
        Dim myOBJ As Object
        Dim mySeed As Long
        myExecString = "SELECT SYSHRMAINT FROM agHRMAINT WHERE sTYPE='" & Replace(Type, "'", "''") & "'"
        myExec.CommandText = myExecString
        myExec.Connection = myDad.myOleConnection
        mySeed = s3GBCode.FixNullDbl(myExec.ExecuteScalar())
        If mySeed = 0 Then
            'Type does not exist, add it
            Select Case Type
                Case "Update Time"
                    ' These defaults already include their quotes because the value is spliced
                    ' straight into the SQL. For example, "Time Scale" inserts 'Total', while a
                    ' missing "Bradford Limit" falls to the Case Else and inserts an unquoted 0.
                    myOBJ = "'00:00:00'"
                Case "Time Scale"
                    myOBJ = "'Total'"
                Case Else
                    myOBJ = 0
            End Select
            myExecString = "INSERT INTO agHRMAINT (SYSHRMAINT, sTYPE, vVALUE) VALUES (" & s3GBCode.GetNewSeed(myDad).ToString & ",'" & Replace(Type, "'", "''") & "'," & myOBJ.ToString & ")"
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
        End If
    End Sub

End Class
