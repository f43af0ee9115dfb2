''' <summary>
''' The Help Desk schedule tab of frmCustServ and frmCustServ3: the department's open jobs in a
''' grid, and each one on the calendar on its estimated completion date.
''' </summary>
Public Class frmCustServScheduler
    Public myDad As frmBellerophon
    Public myMain As frmCustServ
    Public myRibbon As DevExpress.XtraBars.Ribbon.RibbonControl
    Public myTab As DevExpress.XtraTab.XtraTabControl
    Public myDeptID As Long
    ''' <summary>
    ''' Conditions the ribbon filters add, each starting with " AND"; empty shows every open job.
    ''' </summary>
    Public mySchedFilter As String = ""

    ''' <summary>
    ''' Reloads the grid and the calendar for myDeptID, mySchedFilter and the Help Desk ribbon's
    ''' filter (myMain.sFilterString, which Filter Jobs and Clear Filters set).
    ''' </summary>
    Public Sub LoadForm()
        Dim sSQL As String = "SELECT agHELPDESKJOBS.iJOBNO AS [Job No], agHELPDESKJOBS.sREQTYPE AS [Request Type], "
        sSQL &= "agHELPDESKUSERS.sFORENAME + ' ' + agHELPDESKUSERS.sSURNAME AS [Assigned To], agHELPDESKPRIORITY.sPRIORITY AS Priority, "
        sSQL &= "agHELPDESKSTATUS.sSTATUS AS Status, agHELPDESKJOBS.dDATE AS [Init Log Date], agHELPDESKJOBS.dESTCOMPDATE AS [Est Comp], "
        sSQL &= "agHELPDESKJOBS.sDESC AS [Job Desc] FROM agHELPDESKJOBS LEFT OUTER JOIN agHELPDESKUSERS ON "
        sSQL &= "agHELPDESKJOBS.iASSIGNEDTO = agHELPDESKUSERS.iSTAFFSYSID AND agHELPDESKUSERS.iDEPTID = agHELPDESKJOBS.iDEPTID LEFT OUTER JOIN "
        sSQL &= "agHELPDESKPRIORITY ON agHELPDESKJOBS.iPRIORITY = agHELPDESKPRIORITY.SYSHELPDESKPRIORITY LEFT OUTER JOIN "
        sSQL &= "agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS = agHELPDESKSTATUS.SYSHELPDESKSTATUS "
        sSQL &= "WHERE agHELPDESKJOBS.iDEPTID = ? AND agHELPDESKSTATUS.sSTATUS <> 'COMPLETED' AND agHELPDESKSTATUS.sSTATUS <> 'CANCELLED'"
        sSQL &= mySchedFilter & If(myMain Is Nothing, "", myMain.sFilterString) & " ORDER BY agHELPDESKJOBS.dESTCOMPDATE, agHELPDESKJOBS.iJOBNO"
        Try
            Dim myDA As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            myDA.SelectCommand.Parameters.AddWithValue("?", myDeptID)
            Dim myDT As New DataTable("Jobs")
            myDA.Fill(myDT)
            gridJobs.DataSource = myDT

            SchedulerStorage1.Appointments.Clear()
            For Each myRow As DataRow In myDT.Rows
                If Not IsDBNull(myRow("Est Comp")) Then
                    Dim myApp As DevExpress.XtraScheduler.Appointment = SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    myApp.AllDay = True
                    myApp.Start = CDate(myRow("Est Comp")).Date
                    myApp.End = myApp.Start.AddDays(1)
                    myApp.Subject = "Job " & myRow("Job No").ToString & ": " & myRow("Job Desc").ToString
                    myApp.Description = myRow("Status").ToString & ", " & myRow("Assigned To").ToString
                    SchedulerStorage1.Appointments.Add(myApp)
                End If
            Next
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error loading the Help Desk schedule", "Error", False, False)
        End Try
    End Sub
End Class
