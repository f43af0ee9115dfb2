''' <summary>
''' Shows helpdesk job totals for a set of staff on a stats panel. The set is either the rows
''' selected in the parent form's user grid or every staff member in the parent's department.
''' getTotals turns the period radio choice into date filters and the staff choice into an SQL IN
''' clause. It then runs six COUNT queries on agHELPDESKJOBS over the parent's open connection and
''' writes each result to a text box. Changing the period re-runs getTotals, with department mode
''' taken from a button on the form above the parent.
''' </summary>
Public Class ucHelpdeskStats
    Public myDad As frmBellerophon
    Public myMum As frmCustServManagement
    Public Sub getTotals(Optional ByVal bDept As Boolean = False)
        Dim i As Integer
        Dim mySQL2str As String
        Dim DateStrClosing As String = ""
        Dim DateStrJobs As String = ""

        Dim lClosedLate As Boolean = False
        Dim s As String = ""
        Dim cancelledid As Integer
        Dim cStaff As String
        Dim cSurname As String
        Dim dStart As Date
        Dim dEnd As Date
        Dim myStaffID As Integer
        Dim cJobStaff As String

        ' The cancelled status ID is looked up once so that the open and open-late counts can
        ' leave cancelled jobs out.
        cancelledid = GetID("SYSHELPDESKSTATUS", "AGHELPDESKSTATUS", "SSTATUS='CANCELLED'", myDad)

        ' Index 0 leaves both filters empty, so every date counts. Indexes 1 to 3 add a range on
        ' dLASTDATE and another on dDATE, so a job is counted only when both dates fall inside the
        ' period.
        Select Case radSelection.SelectedIndex

            Case 0
                dStart = Date.Now
                dEnd = Date.Now
                DateStrClosing = ""
                DateStrJobs = ""

            Case 1
                ' The date text is built in day/month or month/day order to match the output
                ' format before it is converted to a Date. For a year such as 2024, "31/12/2024"
                ' or "12/31/2024" both give the last day of that year.
                If cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
                    dStart = "01/01/" & Date.Now.Year
                    dEnd = "31/12/" & Date.Now.Year
                Else
                    dStart = "01/01/" & Date.Now.Year
                    dEnd = "12/31/" & Date.Now.Year
                End If
                DateStrClosing = " AND (dLASTDATE >= '" & Format(dStart, cnstDTBINFORMAT) & "' AND dLASTDATE <= '" & Format(dEnd, cnstDTBINFORMAT) & "')"
                DateStrJobs = " AND (dDATE >= '" & Format(dStart, cnstDTBINFORMAT) & "' AND dDATE <= '" & Format(dEnd, cnstDTBINFORMAT) & "')"

            Case 2
                If cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
                    dStart = "01/" & Date.Now.Month & "/" & Date.Now.Year
                    ' DaysInMonth gives the last day of the month, for example 29 for February in
                    ' a leap year.
                    dEnd = Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year
                Else
                    dStart = Date.Now.Month & "/01/" & Date.Now.Year
                    dEnd = Date.Now.Month & "/" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Year
                End If
                DateStrClosing = " AND (dLASTDATE >= '" & Format(dStart, cnstDTBINFORMAT) & "' AND dLASTDATE <= '" & Format(dEnd, cnstDTBINFORMAT) & "')"
                DateStrJobs = " AND (dDATE >= '" & Format(dStart, cnstDTBINFORMAT) & "' AND dDATE <= '" & Format(dEnd, cnstDTBINFORMAT) & "')"

            Case 3
                If cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
                    dStart = "01/01/" & Date.Now.Year
                    dEnd = "31/12/" & Date.Now.Year
                Else
                    dStart = "01/01/" & Date.Now.Year
                    dEnd = "12/31/" & Date.Now.Year
                End If

                ' A custom range uses the parent's from and to dates, which replace the year
                ' bounds set just above.
                dStart = myMum.myDateFrom
                dEnd = myMum.myDateTo
                DateStrClosing = " AND (dLASTDATE >= '" & Format(dStart, cnstDTBINFORMAT) & "' AND dLASTDATE <= '" & Format(dEnd, cnstDTBINFORMAT) & "')"
                DateStrJobs = " AND (dDATE >= '" & Format(dStart, cnstDTBINFORMAT) & "' AND dDATE <= '" & Format(dEnd, cnstDTBINFORMAT) & "')"
        End Select

        ' The IN list starts open and gains one "id," for each selected staff member. The trailing
        ' comma is swapped for ")" further down, so IDs 5 and 9 give " IN (5,9)".
        cJobStaff = " IN ("
        If bDept = False Then
            myMum.gridUsers.Visible = True
            Dim selection() As Integer = myMum.GridView1.GetSelectedRows
            s = ""
            For i = 0 To selection.Length - 1
                ' Each selected grid row index is used to read the StaffID cell, which drives both
                ' the name lookup and the IN list.
                myStaffID = selection(i)
                cStaff = GetText("ForeName", "s3Staff", "SYSID = " & myMum.GridView1.GetRowCellValue(myStaffID, "StaffID"), myDad)
                cSurname = GetText("Surname", "s3Staff", "SYSID = " & myMum.GridView1.GetRowCellValue(myStaffID, "StaffID"), myDad)
                s = s & cStaff & " " & cSurname & ", "
                cJobStaff = cJobStaff & myMum.GridView1.GetRowCellValue(myStaffID, "StaffID") & ","
            Next i
            ' Drops the final ", " from the name list, so "Ann Lee, Bob Ray, " becomes "Ann Lee,
            ' Bob Ray".
            If s <> "" And s <> ", " Then s = s.Substring(0, s.Length - 2)
            TextEdit1.Text = "User Overview For " & s
        Else
            myMum.gridUsers.Visible = False
            ' Department mode uses a subquery that already ends in ")". The trim below removes
            ' that bracket and adds it back, so the clause stays the same.
            cJobStaff = " IN (SELECT SYSID FROM S3STAFF WHERE DEPARTMENT = " & myMum.myDeptID & ")"
            TextEdit1.Text = GetText("DEPARTMENT", "s3STAFFDEPARTMENTS", "SYSID = " & myMum.myDeptID, myDad) & " Department Overview"
        End If

        Dim myOleTotCommand As New OleDb.OleDbCommand
        myOleTotCommand.Connection = myDad.myOleConnection
        Dim myRec As ADODB.Recordset
        Dim myOleCommand As OleDb.OleDbCommand
        Dim cSQLStr As String = ""

        myRec = New ADODB.Recordset

        ' With no rows selected the list is still " IN (", so a message is shown and no query
        ' runs.
        If cJobStaff <> "" And cJobStaff <> "," And cJobStaff <> " IN (" Then
            cJobStaff = cJobStaff.Substring(0, cJobStaff.Length - 1)
            cJobStaff = cJobStaff & ")"
        Else
            cMsgBoxOK("OK", "Cannot find a member of staff selected.", "Error", True, True)
            Exit Sub
        End If

        Try

#Region "Do Tot Actions"
            ' Called before any query so that myMum.DoNotIncludeSQLStr can be appended to each
            ' WHERE clause.
            myMum.GetDoNotIncludeID()
            cSQLStr = "SELECT COUNT(SYSHELPDESKJOBS) " & _
                    "FROM agHELPDESKJOBS " & _
                    "WHERE iASSIGNEDTO" & cJobStaff & myMum.DoNotIncludeSQLStr & DateStrClosing & DateStrJobs
            myOleTotCommand.CommandText = cSQLStr
            txtTotJobs.Text = "Total Jobs: " & myOleTotCommand.ExecuteScalar

            ' A job counts as closed when its status equals the parent's completed status ID.
            cSQLStr = "SELECT COUNT(SYSHELPDESKJOBS) " & _
                "FROM agHELPDESKJOBS " & _
                "WHERE iASSIGNEDTO" & cJobStaff & " AND iSTATUS=" & myMum.myCompSYSID.ToString & myMum.DoNotIncludeSQLStr & DateStrClosing & DateStrJobs
            myOleTotCommand.CommandText = cSQLStr
            txtClosedJobs.Text = "Total Closed Jobs: " & myOleTotCommand.ExecuteScalar

            cSQLStr = "SELECT COUNT(SYSHELPDESKJOBS) " & _
                "FROM agHELPDESKJOBS " & _
                "WHERE iASSIGNEDTO" & cJobStaff & " AND iSTATUS<>" & myMum.myCompSYSID.ToString & " AND ISTATUS <> " & cancelledid & myMum.DoNotIncludeSQLStr & DateStrClosing & DateStrJobs
            myOleTotCommand.CommandText = cSQLStr
            txtOpenJobs.Text = "Total Open: " & myOleTotCommand.ExecuteScalar

            ' Open late means not completed, not cancelled, and an estimated completion date
            ' earlier than now.
            cSQLStr = "SELECT COUNT(SYSHELPDESKJOBS) " & _
                "FROM agHELPDESKJOBS " & _
                "WHERE iASSIGNEDTO" & cJobStaff & " AND iSTATUS<>" & myMum.myCompSYSID.ToString & " AND ISTATUS <> " & cancelledid & " AND dESTCOMPDATE<'" & Format(Now, cnstDTBINFORMAT) & "'" & myMum.DoNotIncludeSQLStr & DateStrClosing & DateStrJobs
            myOleTotCommand.CommandText = cSQLStr
            txtOpenLate.Text = "Total Open Late Jobs: " & myOleTotCommand.ExecuteScalar()

            ' Closed late and closed on time split the closed jobs by comparing dLASTDATE with
            ' dESTCOMPDATE, so the two counts add up to the closed total when both dates are
            ' present.
            cSQLStr = "SELECT COUNT(SYSHELPDESKJOBS) " & _
                "FROM agHELPDESKJOBS " & _
                "WHERE iASSIGNEDTO" & cJobStaff & " AND iSTATUS=" & myMum.myCompSYSID.ToString & " AND (dLASTDATE > dESTCOMPDATE)" & myMum.DoNotIncludeSQLStr & DateStrClosing & DateStrJobs
            myOleTotCommand.CommandText = cSQLStr
            txtClosedLate.Text = "Total Closed Jobs Late: " & myOleTotCommand.ExecuteScalar()

            cSQLStr = "SELECT COUNT(SYSHELPDESKJOBS) " & _
                "FROM agHELPDESKJOBS " & _
                "WHERE iASSIGNEDTO" & cJobStaff & " AND iSTATUS=" & myMum.myCompSYSID.ToString & " AND (dLASTDATE <= dESTCOMPDATE)" & myMum.DoNotIncludeSQLStr & DateStrClosing & DateStrJobs
            myOleTotCommand.CommandText = cSQLStr
            txtClosedOnTime.Text = "Total Closed Jobs Ontime: " & myOleTotCommand.ExecuteScalar

            If lClosedLate = True Then
            End If
#End Region

        Catch ex As Exception
            ' Any failing query stops the remaining counts and shows one general message. Boxes
            ' filled before the failure keep their new values.
            cMsgBoxOK("Ok", "There was an Error Getting the User Information.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the totals for the new period. The Down state of the department button decides
    ''' whether department mode is used.
    ''' </summary>
    Private Sub radSelection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSelection.SelectedIndexChanged
        getTotals(myMum.myMum.BtnDept.Down)
    End Sub
End Class
