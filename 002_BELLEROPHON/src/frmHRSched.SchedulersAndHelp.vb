Imports DevExpress.XtraScheduler
Imports DevExpress.Utils

Partial Public Class frmHRSched
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub gridviewSchedPlanCourses_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewSchedPlanCourses.FocusedRowChanged
        ' A focus change always drops edit rights, and in view mode puts the buttons back to their
        ' edit-entry state.
        blnCourseEditable = False
        ' The button caption is the mode flag, so this literal must match the caption set
        ' elsewhere exactly.
        If bttnPlanView.Text = "View Available Plans" Then
            bttnPlanEdit.Text = "Edit Selected Plan"
            bttnPlanCancel.Visible = False
        End If
        ' Appointment descriptions hold the course key as text, so every appointment whose
        ' description matches the focused row is selected.
        For iAloop = 0 To schedStorePlans.Appointments.Count - 1
            If gridviewSchedPlanCourses.GetDataRow(e.FocusedRowHandle) IsNot Nothing AndAlso schedStorePlans.Appointments(iAloop).Description.ToString = gridviewSchedPlanCourses.GetDataRow(e.FocusedRowHandle)("SYSHRTRAININGEVENTS").ToString Then
                schedPlans.TimelineView.SelectAppointment(schedStorePlans.Appointments(iAloop))
            End If
        Next

    End Sub

    Private Sub schedPlans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles schedPlans.Click
        If schedPlans.SelectedAppointments.Count > 0 Then
            For iAloop = 0 To gridviewSchedPlanCourses.RowCount - 1
                ' Calendar click focuses the matching grid row. Only the first selected
                ' appointment is used, and if several rows match, the last one keeps focus.
                If gridviewSchedPlanCourses.GetDataRow(iAloop)("SYSHRTRAININGEVENTS") = schedPlans.SelectedAppointments(0).Description Then
                    gridviewSchedPlanCourses.FocusedRowHandle = iAloop
                End If
            Next
        End If
    End Sub

    Private Sub schedCourses_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles schedCourses.Click
        If schedCourses.SelectedAppointments.Count > 0 Then
            For iAloop = 0 To gridviewSchedCourses.RowCount - 1
                ' Same calendar-to-grid sync as for plans, driven by the course key in the
                ' description.
                If gridviewSchedCourses.GetDataRow(iAloop)("SYSHRTRAININGEVENTS") = schedCourses.SelectedAppointments(0).Description Then
                    gridviewSchedCourses.FocusedRowHandle = iAloop
                End If
            Next
        End If
    End Sub

    Private Sub bttnRemoveCourse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemoveCourse.Click
        Try
            ' attempt to remove the course if:
            '   - no staff assigned to the course (agHRSTAFFTRAINING)
            Dim myReturn As Object

            ' One row per booking. Only whether any row exists matters, not its value.
            myExecString = "SELECT agHRSTAFFTRAINING.iEVENTID FROM agHRSTAFFTRAINING WHERE agHRSTAFFTRAINING.iEVENTID=?"
            myExec.Connection = myDad.myOleConnection
            myExec.CommandText = myExecString
            myExec.Parameters.Clear()
            ' OLE DB binds parameters by position, so the "?" name is ignored and the order of
            ' adds is what counts.
            myExec.Parameters.AddWithValue("?", gridviewSchedCourses.GetDataRow(gridviewSchedCourses.FocusedRowHandle)("SYSHRTRAININGEVENTS"))
            myReturn = myExec.ExecuteScalar
            ' The command object is shared by the handlers, so parameters are cleared after each
            ' use.
            myExec.Parameters.Clear()

            ' ExecuteScalar returns Nothing when the query yields no rows, meaning nobody is
            ' booked.
            If myReturn Is Nothing Then
                ' no staff assigned to the course so delete it
                myExecString = "DELETE FROM agHRTRAININGEVENTS WHERE SYSHRTRAININGEVENTS=?"
                myExec.Connection = myDad.myOleConnection
                myExec.CommandText = myExecString
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("?", gridviewSchedCourses.GetDataRow(gridviewSchedCourses.FocusedRowHandle)("SYSHRTRAININGEVENTS"))
                myExec.ExecuteNonQuery()
                myExec.Parameters.Clear()
                ' Reload so the calendar and grid stop showing the deleted course.
                LoadCourseSched()
            Else
                ' staff assigned to course 
                s3GBCode.cMsgBoxOK("OK", "Cannot Remove course as staff are assigned to it.", "Error", False, False)
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error removing the selected course.", "Error", False, False)
        End Try
    End Sub

    Private Sub bttnRemovePlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnRemovePlan.Click
        Try
            ' attempt to remove the plan if:
            '   - no staff assigned to any courses in the plan (agHRSTAFFTRAINING)
            Dim myReturn As Object
            Dim blnAssigned As Boolean = False

            ' Every course in the plan is checked before anything is deleted, so a single booking
            ' blocks removal of the whole plan.
            For iAloop = 0 To gridviewSchedPlanCourses.RowCount - 1
                myExecString = "SELECT agHRSTAFFTRAINING.iEVENTID FROM agHRSTAFFTRAINING WHERE agHRSTAFFTRAINING.iEVENTID=?"
                myExec.Connection = myDad.myOleConnection
                myExec.CommandText = myExecString
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("?", gridviewSchedPlanCourses.GetDataRow(iAloop)("SYSHRTRAININGEVENTS"))
                myReturn = myExec.ExecuteScalar
                myExec.Parameters.Clear()

                If Not myReturn Is Nothing Then
                    blnAssigned = True
                End If
            Next

            If blnAssigned = False Then
                ' no staff assigned to any course in the plan so delete all
                For iAloop = 0 To gridviewSchedPlanCourses.RowCount - 1
                    myExecString = "DELETE FROM agHRTRAININGEVENTS WHERE SYSHRTRAININGEVENTS=?"
                    myExec.Connection = myDad.myOleConnection
                    myExec.CommandText = myExecString
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("?", gridviewSchedPlanCourses.GetDataRow(iAloop)("SYSHRTRAININGEVENTS"))
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()
                Next

                ' Reload so the removed plan's courses disappear from calendar and grid.
                LoadPlanSched()
            Else
                ' staff assigned to course 
                s3GBCode.cMsgBoxOK("OK", "Cannot remove plan as staff are assigned to it", "Error", False, False)
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error removing the plan.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' The view button names the other view: while it reads "View Current Courses" the grid lists
    ''' the courses that can be scheduled, otherwise the scheduled course events (those outside a
    ''' plan), which the calendar also shows.
    ''' </summary>
    Private Sub LoadCourseSched()
        Dim myDT As New DataTable("Courses")
        Try
            gridviewSchedCourses.Columns.Clear()
            schedStoreCourses.Appointments.Clear()
            If bttnCourseView.Text = "View Current Courses" Then
                mySQLString = "SELECT SYSHRTRAININGCOURSES, sCOURSENAME AS [Course Name], sDESC AS [Description] FROM agHRTRAININGCOURSES WHERE iLEVELS<>-1"
            Else
                mySQLString = "SELECT agHRTRAININGEVENTS.SYSHRTRAININGEVENTS, agHRTRAININGEVENTS.iCOURSEID, agHRTRAININGCOURSES.sCOURSENAME AS [Course Name], agHRTRAININGEVENTS.dSTART AS Start, agHRTRAININGEVENTS.dEND AS [End], agHRTRAININGEVENTS.bPAYED, agHRTRAININGCOURSES.iDEPARTMENTS, agHRTRAININGCOURSES.iPREREQ FROM agHRTRAININGEVENTS LEFT OUTER JOIN agHRTRAININGCOURSES ON agHRTRAININGEVENTS.iCOURSEID = agHRTRAININGCOURSES.SYSHRTRAININGCOURSES WHERE agHRTRAININGEVENTS.iPLANID IS NULL"
            End If
            Dim myDA As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            myDA.Fill(myDT)
            gridSchedCourses.DataSource = myDT
            ' Only the name, description and dates are shown; the keys stay in the rows.
            For Each myCol As DataColumn In myDT.Columns
                If Not gridviewSchedCourses.Columns(myCol.ColumnName) Is Nothing Then
                    gridviewSchedCourses.Columns(myCol.ColumnName).Visible = (myCol.ColumnName = "Course Name" Or myCol.ColumnName = "Description" Or myCol.ColumnName = "Start" Or myCol.ColumnName = "End")
                End If
            Next
            If myDT.Columns.Contains("SYSHRTRAININGEVENTS") Then AddAppointments(schedStoreCourses, myDT.Rows)
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Loading The Courses", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' As LoadCourseSched: "View Current Plans" lists the plans that can be scheduled, otherwise one
    ''' row per scheduled occurrence of a plan. The plan's courses follow the focused row.
    ''' </summary>
    Private Sub LoadPlanSched()
        Dim myDT As New DataTable("Plans")
        Try
            gridviewSchedPlans.Columns.Clear()
            schedStorePlans.Appointments.Clear()
            If bttnPlanView.Text = "View Current Plans" Then
                mySQLString = "SELECT SYSHRTRAININGPLANS, sPLANNAME AS [Plan Name], sDESC AS [Description] FROM agHRTRAININGPLANS"
            Else
                mySQLString = "SELECT DISTINCT agHRTRAININGPLANS.SYSHRTRAININGPLANS, agHRTRAININGPLANS.sPLANNAME AS [Plan Name], agHRTRAININGEVENTS.iOCCURENCE FROM agHRTRAININGEVENTS INNER JOIN agHRTRAININGPLANS ON agHRTRAININGEVENTS.iPLANID = agHRTRAININGPLANS.SYSHRTRAININGPLANS"
            End If
            Dim myDA As New OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
            myDA.Fill(myDT)
            gridSchedPlans.DataSource = myDT
            If gridviewSchedPlans.Columns.Count > 0 Then
                gridviewSchedPlans.Columns("SYSHRTRAININGPLANS").Visible = False
            End If
            RefreshPlanCourses()
        Catch ex As Exception
            cMsgBoxOK("OK", "There Was An Error Loading The Plans", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the scheduled courses listed in the plan course grid on the plan calendar.
    ''' </summary>
    Private Sub PopPlanScheduler()
        schedStorePlans.Appointments.Clear()
        Dim myDT As DataTable = TryCast(gridSchedPlanCourses.DataSource, DataTable)
        If Not myDT Is Nothing Then AddAppointments(schedStorePlans, myDT.Rows)
    End Sub

    ''' <summary>
    ''' One appointment per event row with both dates set, with the event key in its Description as
    ''' the grid and calendar handlers expect.
    ''' </summary>
    Private Sub AddAppointments(ByVal myStore As SchedulerStorage, ByVal myRows As DataRowCollection)
        For Each myRow As DataRow In myRows
            If Not myRow("Start") Is DBNull.Value And Not myRow("End") Is DBNull.Value Then
                Dim a As Appointment = myStore.CreateAppointment(AppointmentType.Normal)
                a.Start = CDate(myRow("Start"))
                a.End = CDate(myRow("End"))
                a.Subject = FixNull(myRow("Course Name"))
                a.Description = myRow("SYSHRTRAININGEVENTS").ToString
                myStore.Appointments.Add(a)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the courses, plans and special dates when the screen is opened again.
    ''' </summary>
    Public Sub RefreshData()
        LoadCourseSched()
        LoadPlanSched()
        PopSpecialDates()
    End Sub

    ''' <summary>
    ''' Each page's data is reloaded whenever the page is shown. The designer selects the first
    ''' pages before the form has its connection, so nothing loads until myDad is set.
    ''' </summary>
    Private Sub tabSched_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabSchedMain.SelectedPageChanged, tabSchedTraining.SelectedPageChanged
        If myDad Is Nothing Or e.Page Is Nothing Then Exit Sub
        Select Case e.Page.Name
            Case "tabpageCourses"
                LoadCourseSched()
            Case "tabpagePlans"
                LoadPlanSched()
            Case "tabpageDates"
                PopSpecialDates()
        End Select
    End Sub

    ' Procedure used to provide help for this screen
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim stext As String
        Try
            ' Late-bound read; a control with no Text member falls into the Catch and gets "Help".
            stext = sender.text
        Catch
            stext = "Help"
        End Try
        If stext = "" Then stext = "Help"
        ' The screen name plus the hovered control's name select the help topic.
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, stext, Nothing)
    End Sub

    ' Procedure used to provide help for this screen
    Private Sub ItterateControls(ByVal ParentCont As Control)
        ' Recurses into children first, so nested controls at every depth get the hover handler.
        ' Controls added after this runs get none.
        For Each cont As Control In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                ' A failure on one control is ignored so the rest still get hooked.
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'loop through all the controls on the form and hook up the help handler
        ItterateControls(Me)
    End Sub

End Class
