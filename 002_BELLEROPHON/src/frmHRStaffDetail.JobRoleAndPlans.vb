' Saves the job-role, pay, working-pattern and sales-outlet settings edited on the staff detail
' form, and maintains the outlet and training grids that feed that save. Outlet edits only change
' the in-memory myOutletTable and set blnOutletsChanged. The save handler compares each control
' with the snapshot in myStaffInfo, writes changed fields through UpdateField, then rewrites the
' stored outlet rows when that flag is set. Training lists load on demand: selecting the training
' tab fills the staff course lists, and moving focus in the plans grid reloads the events for the
' focused plan. Audit and LoadForm run after every save attempt, including failed ones.
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports DevExpress.XtraCharts

Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Resources
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.Utils
Imports DevExpress.Utils.Win
Imports IDAutomation.LinearBarCode
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Alerter

Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Most fields are written only when the control differs from myStaffInfo, but flexitime and
    ''' leave entitlement are written on every save. Each write is a separate statement, so an
    ''' exception stops the remaining writes and earlier ones are not undone here.
    ''' </summary>
    Private Sub SimpleButton2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnSaveJobRole.Click
        Try
            Dim longDepartment As Long
            Dim longOutlet As Long
            Dim longCode As Long


            ' Department is stored as the SYSID key from s3STAFFDEPARTMENTS, so the selected name
            ' is looked up first. Single quotes are doubled for the SQL literal, so O'Neil is sent
            ' as O''Neil.
            If Me.myStaffInfo.Department <> Me.comboDepartment.EditValue Then
                'The Department has changed
                longDepartment = GetDataDouble("s3STAFFDEPARTMENTS", "SYSID", "DEPARTMENT='" + Convert.ToString(Me.comboDepartment.EditValue).Replace("'", "''") + "'")
                ' A zero result means no matching department. Only the department write is
                ' skipped, and the remaining fields are still saved.
                If longDepartment = 0 Then
                    'Error no department so reset!
                    GoTo SkipDepartment
                End If
                UpdateField("s3STAFF", "DEPARTMENT", longDepartment.ToString, "STAFFID='" + myStaffID.ToString + "'")
            End If

SkipDepartment:
            'Division
            If Me.myStaffInfo.Division <> Me.comboDivision.EditValue Then
                'The division has changed
                UpdateField("s3STAFF", "DIVISION", "'" + Convert.ToString(Me.comboDivision.EditValue).Replace("'", "''") + "'", "STAFFID='" + myStaffID.ToString + "'")
            End If
            'Role
            If Me.myStaffInfo.JobTitle <> txtJobTitle.Text Then
                ' The title is quoted and has its single quotes doubled, the same way as the
                ' division.
                UpdateField("s3STAFF", "ROLE", "'" + txtJobTitle.Text.Replace("'", "''") + "'", "STAFFID='" + myStaffID.ToString + "'")
                ' A changed title also stamps dSTARTROLE with today's date, written month first to
                ' match the other date literals in this file.
                UpdateField("agHRSTAFFDETAIL", "dSTARTROLE", "'" + Format(Now, "MM/dd/yyyy") + "'", "sSTAFFID='" + myStaffID.ToString + "'")
            End If
            'Line Manager
            If Me.myStaffInfo.LineManager <> Me.comboLine.EditValue Then
                'Line MAnager has changed
                UpdateField("s3STAFF", "LINEMNGID", arrayStaffID.Item(comboLine.SelectedIndex).ToString, "STAFFID='" + myStaffID.ToString + "'")
            End If
            ' Salary is compared as text against the stored value's ToString. An empty box is
            ' ignored rather than saved as zero.
            If myStaffInfo.Salary.ToString <> txtSalary.EditValue And txtSalary.EditValue <> "" Then
                'Salary has changed
                UpdateField("agHRSTAFFDETAIL", "iSALARY", NumericSqlValue(txtSalary.EditValue), "sSTAFFID='" + myStaffID.ToString + "'")
            End If
            'Overtime
            If myStaffInfo.OverTimeLimit.ToString <> txtOverHours.EditValue Then
                ' Unlike salary, a cleared overtime box is saved as 0.
                If txtOverHours.EditValue <> "" Then
                    UpdateField("agHRSTAFFDETAIL", "iOVERTIME", NumericSqlValue(txtOverHours.EditValue), "sSTAFFID='" + myStaffID.ToString + "'")
                Else
                    UpdateField("agHRSTAFFDETAIL", "iOVERTIME", "0", "sSTAFFID='" + myStaffID.ToString + "'")
                End If
            End If
            'Flexitime
            Me.UpdateField("agHRSTAFFDETAIL", "bFLEXTIME", "'" + Me.chkFlex.Checked.ToString + "'", "sSTAFFID='" + myStaffID.ToString + "'")
            'Time Worked
            Select Case Me.radiogroupTime.SelectedIndex
                ' Index 0 maps to 'Full' and 1 to 'Part'. Any other index, such as -1 when nothing
                ' is selected, writes nothing.
                Case 0
                    If myStaffInfo.TimeType <> "Full" Then
                        UpdateField("agHRSTAFFDETAIL", "sTIME", "'Full'", "sSTAFFID='" + myStaffID.ToString + "'")
                    End If

                Case 1
                    If myStaffInfo.TimeType <> "Part" Then
                        UpdateField("agHRSTAFFDETAIL", "sTIME", "'Part'", "sSTAFFID='" + myStaffID.ToString + "'")
                    End If
            End Select
            'rate
            Select Case Me.radiogroupRate.SelectedIndex
                ' Index 0 maps to 'Hourly', 1 to 'Monthly' and 2 to 'Yearly'. Other indexes leave
                ' the stored rate unchanged.
                Case 0
                    If myStaffInfo.Rate <> "Hourly" Then
                        UpdateField("agHRSTAFFDETAIL", "sSALARYRATE", "'Hourly'", "sSTAFFID='" + myStaffID.ToString + "'")
                    End If

                Case 1
                    If myStaffInfo.Rate <> "Monthly" Then
                        UpdateField("agHRSTAFFDETAIL", "sSALARYRATE", "'Monthly'", "sSTAFFID='" + myStaffID.ToString + "'")
                    End If
                Case 2
                    If myStaffInfo.Rate <> "Yearly" Then
                        UpdateField("agHRSTAFFDETAIL", "sSALARYRATE", "'Yearly'", "sSTAFFID='" + myStaffID.ToString + "'")
                    End If
            End Select
            'Employment Type
            Select Case Me.radiogroupEmpType.SelectedIndex
                ' Index 0 maps to 'Permanent', 1 to 'Temp' and 2 to 'Contract'. Other indexes
                ' leave the stored type unchanged.
                Case 0
                    If myStaffInfo.EmpType <> "Permanent" Then
                        UpdateField("agHRSTAFFDETAIL", "sEMPTYPE", "'Permanent'", "sSTAFFID='" + myStaffID.ToString + "'")
                    End If

                Case 1
                    If myStaffInfo.EmpType <> "Temp" Then
                        UpdateField("agHRSTAFFDETAIL", "sEMPTYPE", "'Temp'", "sSTAFFID='" + myStaffID.ToString + "'")
                    End If
                Case 2
                    If myStaffInfo.EmpType <> "Contract" Then
                        UpdateField("agHRSTAFFDETAIL", "sEMPTYPE", "'Contract'", "sSTAFFID='" + myStaffID.ToString + "'")
                    End If

            End Select
            'Leave Entitlement
            Me.UpdateField("agHRSTAFFDETAIL", "iLEAVEENTITLEMENT", NumericSqlValue(Me.txtLeave.Text), "sSTAFFID='" + myStaffID.ToString + "'")

            'Update the sales outlets table
            If blnOutletsChanged = True Then
                ' Stored outlet rows are rewritten only while the staff member can sell. If
                ' selling is unchecked, nothing is deleted or inserted, but the flag is still
                ' cleared below.
                If chkCanSell.Checked = True Then
                    'Apply new outlet list
                    mySQLString = "DELETE FROM s3STAFFOUTLETS WHERE sSTAFFOUTLETID=" + myStaffOutletID.ToString
                    ' All stored rows for this staff outlet group are deleted first, then every
                    ' row of myOutletTable is inserted. The grid's table therefore replaces the
                    ' stored list completely.
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.ExecuteNonQuery()
                    ' An outlet id of zero means the staff member has no group yet. A new seed
                    ' becomes the group id and is saved in s3STAFF.RETAILOUTLET before any rows
                    ' are inserted.
                    If myStaffOutletID = 0 Then
                        'Generate a new master record
                        myStaffOutletID = GetNewSeed(myDad)
                        mySQLString = "UPDATE s3STAFF SET RETAILOUTLET=" + myStaffOutletID.ToString + " WHERE STAFFID=" + myStaffID.ToString
                        myExec.CommandText = mySQLString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                        For iAloop = 0 To Me.myOutletTable.Rows.Count - 1
                            ' Every row needs a fresh SYSID here, because no rows existed for this
                            ' staff member before.
                            longCode = GetNewSeed(myDad)
                            mySQLString = "INSERT INTO s3STAFFOUTLETS (SYSID, sSTAFFOUTLETID, sOUTLETID, sCODEREQ, sDEFAULT) VALUES (" + longCode.ToString + "," + myStaffOutletID.ToString + "," + myOutletTable.Rows(iAloop).Item("sOUTLETID").ToString + ",'" + myOutletTable.Rows(iAloop).Item("sCODEREQ") + "','" + myOutletTable.Rows(iAloop).Item("sDEFAULT") + "')"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        Next
                    Else
                        For iAloop = 0 To Me.myOutletTable.Rows.Count - 1
                            ' Rows added in the grid carry SYSID 0 and are given a new seed.
                            ' Existing rows reuse their SYSID, which the delete above has just
                            ' freed.
                            If myOutletTable.Rows(iAloop).Item("SYSID") = 0 Then
                                longOutlet = GetNewSeed(myDad)
                            Else
                                longOutlet = myOutletTable.Rows(iAloop).Item("SYSID")
                            End If
                            mySQLString = "INSERT INTO s3STAFFOUTLETS (SYSID, sSTAFFOUTLETID, sOUTLETID, sCODEREQ, sDEFAULT) VALUES (" + longOutlet.ToString + "," + myStaffOutletID.ToString + "," + myOutletTable.Rows(iAloop).Item("sOUTLETID").ToString + ",'" + myOutletTable.Rows(iAloop).Item("sCODEREQ") + "','" + myOutletTable.Rows(iAloop).Item("sDEFAULT") + "')"
                            myExec.CommandText = mySQLString
                            myExec.Connection = myDad.myOleConnection
                            myExec.ExecuteNonQuery()
                        Next
                    End If
                End If
                ' This line is reached only after every insert succeeds. After an exception the
                ' flag stays set, so the next save rewrites the outlets again.
                blnOutletsChanged = False
                ' The success message appears only when outlets were changed. Saving other fields
                ' alone shows no confirmation.
                cMsgBoxOK("OK", "Changes Applied Successfully", "Apply Changes", False, False)
            End If

        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Saving Staff Member's Details", "Error", False, False)
        End Try
        ' This sits outside the Try block, so the audit and reload also run after a failed save.
        Audit()
        Me.LoadForm()
    End Sub


    ''' <summary>
    ''' This changes only the in-memory table; the database is updated on the next save. If the
    ''' removed row was the default and others remain, row 0 becomes the default, or row 1 when row
    ''' 0 itself is removed. For example, removing the default at handle 2 of three rows makes row 0
    ''' the default.
    ''' </summary>
    Private Sub bttnOutletRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnOutletRemove.Click
        Try
            Dim thisRow As DataRow = Me.gridviewSalesOutlets.GetDataRow(gridviewSalesOutlets.FocusedRowHandle)
            ' Default flags are held as the text "True" or "False", not as Booleans.
            If thisRow.Item("Default") = "True" Then
                'Check is more than one row -> if so set to default
                If myOutletTable.Rows.Count > 1 Then
                    'there is another set this one to default
                    If gridviewSalesOutlets.FocusedRowHandle <> 0 Then
                        myOutletTable.Rows(0).Item("Default") = "True"
                    Else
                        myOutletTable.Rows(1).Item("Default") = "True"
                    End If
                End If
            End If
            myOutletTable.Rows.Remove(thisRow)
            ' The table is rebound so the grid shows the removal.
            gridSalesOutlets.DataSource = myOutletTable
            blnOutletsChanged = True
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Removing The Outlet", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Every default flag is cleared first, so only the focused row ends up marked as default.
    ''' </summary>
    Private Sub bttnOutletDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnOutletDefault.Click
        'Reset all others
        For iAloop = 0 To Me.myOutletTable.Rows.Count - 1
            If myOutletTable.Rows(iAloop).Item("Default") = "True" Then
                myOutletTable.Rows(iAloop).Item("Default") = "False"
            End If
        Next
        myOutletTable.Rows(gridviewSalesOutlets.FocusedRowHandle).Item("Default") = "True"
        gridSalesOutlets.DataSource = myOutletTable
        blnOutletsChanged = True
    End Sub

    Private Sub chkCodeReq_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCodeReq.CheckedChanged
        ' The checkbox state is written as the text "True" or "False" into the focused outlet row,
        ' matching how the default flag is held.
        myOutletTable.Rows(gridviewSalesOutlets.FocusedRowHandle).Item("Code Req") = chkCodeReq.Checked.ToString
        gridSalesOutlets.DataSource = myOutletTable
        blnOutletsChanged = True
    End Sub

    Private Sub chkRoleCanSell_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRoleCanSell.CheckedChanged
        ' This box and chkCanSell mirror each other. Setting the other box raises its handler
        ' once, and that handler then sets this box to the value it already has, so the events
        ' stop there.
        pnlSalesOutlets.Visible = chkRoleCanSell.Checked
        chkCanSell.Checked = chkRoleCanSell.Checked
    End Sub

    Private Sub chkCanSell_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCanSell.CheckedChanged
        ' Same mirroring as chkRoleCanSell; both boxes also show or hide the outlet panel.
        pnlSalesOutlets.Visible = chkCanSell.Checked
        chkRoleCanSell.Checked = chkCanSell.Checked
    End Sub

    Private Sub tabTandD_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabTandD.SelectedPageChanged
        Dim pagename As String = e.Page.Name
        Select Case pagename
            ' The course lists load only when the training page is selected, not when the form
            ' opens.
            Case "tabpageTraining"
                PopStaffCourses()
                PopStaffCurrentCourses()
        End Select
    End Sub

    Private Sub bttnRemoveCourse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnRemoveCourse.Click
        ' If no row is focused, row is Nothing and the exception is raised here, outside the Try
        ' block.
        Dim row As DataRow = Me.gridviewTraining.GetDataRow(gridviewTraining.FocusedRowHandle)

        Try
            mySQLString = "DELETE FROM agHRSTAFFTRAINING WHERE SYSHRSTAFFTRAINING=" + row.Item("SYSHRSTAFFTRAINING").ToString
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
            ' Attendance rows are matched by staff id and by the course start date written month
            ' first, so every attendance row that shares that start date is removed.
            mySQLString = "DELETE FROM agHRSTAFFATTENDANCE WHERE sSTAFFID='" + myStaffID + "' AND dSTART='" + Format(row.Item("Start"), "MM/dd/yyyy") + "'"
            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.ExecuteNonQuery()
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Removing The Course", "Error", False, False)
        End Try
        ' The list is refreshed even when a delete failed, so the grid shows what is actually
        ' stored.
        PopStaffCurrentCourses()
    End Sub

    Private Sub gridviewPlans_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewPlans.FocusedRowChanged
        ' Course focus is cleared before the reload so no course row from the previous plan stays
        ' selected.
        gridviewCourses.FocusedRowHandle = -1
        ReFreshPlanCourses()
    End Sub

    ''' <summary>
    ''' Rebuilds arrayTrainingCourses from the training events whose iOCCURENCE equals the focused
    ''' plan's SYSID. Only events with a plan id and both dates set are included.
    ''' </summary>
    Private Sub ReFreshPlanCourses()
        Try
            Me.arrayTrainingCourses.Clear()

            Dim thisCourseRecord As TrainingRecord
            ' When no plan is focused, for example in an empty grid, GetRow returns Nothing. The
            ' cleared list is then left unbound.
            thisCourseRecord = Me.gridviewPlans.GetRow(Me.gridviewPlans.FocusedRowHandle)
            If Not thisCourseRecord Is Nothing Then
                Dim recTraining As ADODB.Recordset
                recTraining = New ADODB.Recordset


                Me.mySQLString = "SELECT DISTINCT agHRTRAININGEVENTS.iOCCURENCE, agHRTRAININGEVENTS.SYSHRTRAININGEVENTS, agHRTRAININGCOURSES.sCOURSENAME AS [Course Name], agHRTRAININGEVENTS.dSTART AS [Start], agHRTRAININGEVENTS.dEND AS [End], agHRTRAININGEVENTS.SYSHRTRAININGEVENTS FROM agHRTRAININGEVENTS LEFT OUTER JOIN agHRTRAININGCOURSES ON agHRTRAININGEVENTS.iCOURSEID = agHRTRAININGCOURSES.SYSHRTRAININGCOURSES WHERE agHRTRAININGEVENTS.iOCCURENCE=" + thisCourseRecord.SYSID.ToString + " AND iPLANID IS NOT NULL AND agHRTRAININGEVENTS.dSTART IS NOT NULL AND  agHRTRAININGEVENTS.dEND IS NOT NULL"
                ' A keyset cursor is used so that RecordCount returns the real row count that the
                ' loop below relies on.
                recTraining.Open(Me.mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
                If recTraining.RecordCount > 0 Then
                    recTraining.MoveFirst()
                    ' Each record becomes one TrainingRecord holding the event id, course name and
                    ' start and end dates.
                    For Me.iAloop = 0 To recTraining.RecordCount - 1
                        Me.arrayTrainingCourses.Add(New TrainingRecord(recTraining.Fields.Item("SYSHRTRAININGEVENTS").Value, recTraining.Fields.Item("Course Name").Value, recTraining.Fields.Item("Start").Value, recTraining.Fields.Item("End").Value))
                        recTraining.MoveNext()
                    Next
                End If
                Me.gridCourses.DataSource = Me.arrayTrainingCourses
                recTraining.Close()

                ' Columns exist only after binding has generated them from TrainingRecord's
                ' properties. The id column is hidden, the rest are ordered name, start, end, and
                ' dates use the "g" short date-and-time format.
                If gridviewCourses.Columns.Count > 0 Then
                    gridviewCourses.Columns("SYSID").Visible = False
                    gridviewCourses.Columns("Name").VisibleIndex = 0
                    gridviewCourses.Columns("StartDate").VisibleIndex = 1
                    gridviewCourses.Columns("EndDate").VisibleIndex = 2
                    gridviewCourses.Columns("StartDate").DisplayFormat.FormatString = "g"
                    gridviewCourses.Columns("EndDate").DisplayFormat.FormatString = "g"
                    gridviewCourses.Columns("Name").Caption = "Course Name"
                    gridviewCourses.Columns("StartDate").Caption = "Start"
                    gridviewCourses.Columns("EndDate").Caption = "End"


                End If
            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Displaying Staff Member's Plans", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' The text is parsed with the current culture and re-emitted in invariant form. For example,
    ''' "1,250.50" under an English culture becomes 1250.50. Text that is not a number throws, which
    ''' ends the save in its Catch block.
    ''' </summary>
    Private Function NumericSqlValue(ByVal value As Object) As String
        'Parses the entered number and renders it as an invariant SQL numeric literal
        Return Decimal.Parse(Convert.ToString(value), System.Globalization.NumberStyles.Number).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
