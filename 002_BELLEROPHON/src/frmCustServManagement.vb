''' <summary>
''' Builds monthly helpdesk job statistics for one department and shows them as a grid and a
''' DevExpress chart. The summary is either per staff member (getUserJobTotals) or per month for the
''' whole department (getDeptJobTotals); RefreshDates picks one using the parent form's bttnDeptTot
''' toggle. Each summary fills gridUsers and then calls drawGraph, which reruns month-by-month
''' counts for the department's helpdesk users or the selected staff. buildDataTable must run before
''' any count query because it refreshes the status IDs and the notCompString filter those queries
''' use. myMum supplies the department, the date pickers and the remembered row selection, and myDad
''' supplies the database connections. blnLoaded and blnSorting stop selection events from redrawing
''' while a grid is rebuilt or sorted.
''' </summary>
Public Class frmCustServManagement
    ''' <summary>
    ''' Shared by GetDataField, which overwrites its CommandText and Connection on every call, so it
    ''' holds only the most recent lookup.
    ''' </summary>
    Dim myExec As New OleDb.OleDbCommand
    Dim mySqlString As String
    Dim myUserCount As Integer

    Private arrDeptUsers() As DeptUsers
    Private Structure CompOnTime
        Friend Value As Double
        Friend Argument As Date
    End Structure
    Private iAloop As Integer
    ''' <summary>
    ''' Set at Load to the SYSHELPDESKSTATUS whose sSTATUS is 'COMPLETED'; the value comes back from
    ''' GetDataField as a string and is converted implicitly to Integer.
    ''' </summary>
    Public myCompSYSID As Integer
    ''' <summary>
    ''' Built by GetDoNotIncludeID as a chain of " AND iSTATUS &lt;&gt; '...' " clauses that can be
    ''' appended straight after a WHERE condition; it is a single space when nothing is flagged.
    ''' </summary>
    Public DoNotIncludeSQLStr As String
    Private Structure DeptUsers
        Friend SYSID As Long
        Friend Forename As String
        Friend Surname As String
    End Structure

    ''' <summary>
    ''' Read-only holder for one staff member's totals; the three percentage figures are kept as
    ''' preformatted strings rather than numbers.
    ''' </summary>
    Public Class UserRecord
        ''' <summary>
        ''' Copies each argument into its backing field unchanged; no range or null checks are made.
        ''' </summary>
        Sub New(ByVal StaffID As Long, ByVal Name As String, ByVal TotalJobs As Integer, ByVal TotalComplete As Integer, ByVal TotalNotComplete As Integer, ByVal TotalOverdue As Integer, ByVal PCompleteOnTime As String, ByVal POverdue As String, ByVal PCompleteOnChange As String)
            _StaffID = StaffID
            _Name = Name
            _TotalJobs = TotalJobs
            _TotalComplete = TotalComplete
            _TotalNotComplete = TotalNotComplete
            _TotalOverdue = TotalOverdue
            _PCompleteOnTime = PCompleteOnTime
            _POverdue = POverdue
            _PCompleteOnChange = PCompleteOnChange
        End Sub
        Private _StaffID As Long
        Private _Name As String
        Private _TotalJobs As Integer
        Private _TotalComplete As Integer
        Private _TotalNotComplete As Integer
        Private _TotalOverdue As Integer
        Private _PCompleteOnTime As String
        Private _POverdue As String
        Private _PCompleteOnChange As String

        Public ReadOnly Property StaffID() As Long
            Get
                Return _StaffID
            End Get
        End Property
        Public ReadOnly Property Name() As String
            Get
                Return _Name
            End Get
        End Property
        Public ReadOnly Property TotalJobs() As Integer
            Get
                Return _TotalJobs
            End Get
        End Property
        Public ReadOnly Property TotalComplete() As Integer
            Get
                Return _TotalComplete
            End Get
        End Property
        Public ReadOnly Property TotalNotComplete() As Integer
            Get
                Return _TotalNotComplete
            End Get
        End Property
        Public ReadOnly Property TotalOverdue() As Integer
            Get
                Return _TotalOverdue
            End Get
        End Property
        Public ReadOnly Property PCompleteOnTime() As String
            Get
                Return _PCompleteOnTime
            End Get
        End Property
        Public ReadOnly Property POverdue() As String
            Get
                Return _POverdue
            End Get
        End Property
        Public ReadOnly Property PCompleteOnChange() As String
            Get
                Return _PCompleteOnChange
            End Get
        End Property
    End Class

    Private arrayUsers As New ArrayList
    Private arrayChart As New ArrayList

    ''' <summary>
    ''' False while a grid is being rebuilt, so the SelectionChanged handler ignores the selection
    ''' churn caused by rebinding and does not redraw the chart halfway through.
    ''' </summary>
    Private blnLoaded As Boolean = False
    ''' <summary>
    ''' True between StartSorting and EndSorting so that selection changes raised by a sort do not
    ''' trigger a redraw.
    ''' </summary>
    Private blnSorting As Boolean = False
    Private myGroupArray As New ArrayList

    ''' <summary>
    ''' Department used by the per-user grid queries and by every drawGraph query; the headings and
    ''' getDeptJobTotals use myMum.myDeptID instead, so the two must name the same department.
    ''' </summary>
    Public myDeptID As Long
    Public myChartType As String
    Private tableChart As DataTable
    Public myMum As frmCustServ
    ''' <summary>
    ''' Only the month and year of myDateFrom and myDateTo matter: each summary widens them to the
    ''' first day of the From month and the last day of the To month.
    ''' </summary>
    Public myDateFrom As Date
    Public myDateTo As Date
    Private myForename As String
    Private mySurname As String

    Private myHDStats As New ucHelpdeskStats
    Private myTotal As Integer, myTotalComp As Integer, myTotalNotComp As Integer, myTotalOver As Integer
    Private myCompOntime As Double, myOver As Double, myCompOnChange As Double
    ''' <summary>
    ''' Supplies myOleConnection for the OleDb commands and myConnection for the ADODB recordset in
    ''' GetDoNotIncludeID.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' View type given to every series that drawGraph creates; ChangeChartType updates it so later
    ''' redraws keep the user's chosen chart style.
    ''' </summary>
    Private currentChartType As DevExpress.XtraCharts.ViewType
    ''' <summary>
    ''' Filled by buildDataTable. notCompString excludes completed and cancelled jobs; if completeID
    ''' were 4 and cancelID 6 it would read " AND ISTATUS &lt;&gt;4 AND ISTATUS &lt;&gt;6".
    ''' </summary>
    Private cancelID As Integer = 0, openID As Integer = 0, completeID As Integer = 0, notCompString As String = ""
    ''' <summary>
    ''' Looks up the completed-status ID and then sets blnLoaded, which lets grid selection changes
    ''' draw the chart from this point on.
    ''' </summary>
    Private Sub frmCustServManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myCompSYSID = GetDataField("agHELPDESKSTATUS", "SYSHELPDESKSTATUS", "sSTATUS = 'COMPLETED'")
        blnLoaded = True
    End Sub
    ''' <summary>
    ''' Creates a table with a Date column and three Double columns, binds it to chartUser, and maps
    ''' three series to it by name; the chart must already contain series named "Completed On Time",
    ''' "Completed On Change" and "Completed Late".
    ''' </summary>
    Private Sub BuildChartTable()
        tableChart = New DataTable
        Dim DataCol As DataColumn
        DataCol = New DataColumn()
        DataCol.DataType = GetType(Date)
        DataCol.ColumnName = "Date"
        tableChart.Columns.Add(DataCol)

        DataCol = New DataColumn()
        DataCol.DataType = GetType(Double)
        DataCol.ColumnName = "CompOnTime"
        tableChart.Columns.Add(DataCol)

        DataCol = New DataColumn()
        DataCol.DataType = GetType(Double)
        DataCol.ColumnName = "CompOnChange"
        tableChart.Columns.Add(DataCol)

        DataCol = New DataColumn()
        DataCol.DataType = GetType(Double)
        DataCol.ColumnName = "CompOver"
        tableChart.Columns.Add(DataCol)

        chartUser.DataSource = tableChart
        chartUser.Series("Completed On Time").ArgumentDataMember = "Date"
        chartUser.Series("Completed On Time").ValueDataMembers.AddRange(New String() {New String("CompOnTime")})
        chartUser.Series("Completed On Time").ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime

        chartUser.Series("Completed On Change").ArgumentDataMember = "Date"
        chartUser.Series("Completed On Change").ValueDataMembers.AddRange(New String() {New String("CompOnChange")})
        chartUser.Series("Completed On Change").ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime

        chartUser.Series("Completed Late").ArgumentDataMember = "Date"
        chartUser.Series("Completed Late").ValueDataMembers.AddRange(New String() {New String("CompOver")})
        chartUser.Series("Completed Late").ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime

    End Sub
    ''' <summary>
    ''' Called when the date range changes: it rebuilds the department-by-month view when the
    ''' parent's department-totals button is pressed, and the per-staff view otherwise.
    ''' </summary>
    Public Sub RefreshDates()
        If myMum.bttnDeptTot.Down Then
            getDeptJobTotals()
        Else
            getUserJobTotals()
        End If
    End Sub
    ''' <summary>
    ''' Collects every status flagged DONOTINCLUDE = 'True' into DoNotIncludeSQLStr using the ADODB
    ''' connection rather than the OleDb one.
    ''' </summary>
    Public Sub GetDoNotIncludeID()
        Try
            ' Reset first so that repeated calls do not keep appending clauses left over from an
            ' earlier call.
            DoNotIncludeSQLStr = " "
            Dim rsTemp As New ADODB.Recordset
            Dim strSQL As String
            strSQL = "select SYSHELPDESKSTATUS from agHELPDESKSTATUS where DONOTINCLUDE = 'True'"

            rsTemp.ActiveConnection = myDad.myConnection
            rsTemp.Open(strSQL, , ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
            ' MoveFirst on an empty recordset throws, so it is skipped when no statuses are
            ' flagged and the string is left as a single space.
            If Not rsTemp.EOF Then rsTemp.MoveFirst()

            While rsTemp.EOF = False
                ' Each ID is quoted as a string literal; with flagged IDs 4 and 7 the string
                ' becomes "  AND iSTATUS <> '4'  AND iSTATUS <> '7' ".
                DoNotIncludeSQLStr = DoNotIncludeSQLStr & " AND iSTATUS <> '" & rsTemp("SYSHELPDESKSTATUS").Value.ToString & "' "
                rsTemp.MoveNext()
            End While
            rsTemp.Close()
        Catch ex As Exception
            ' On any error the partly built string is discarded and replaced by a single space, so
            ' appending it adds no condition at all.
            DoNotIncludeSQLStr = " "
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Returns an empty table in one of two shapes: for the chart, a "When" label plus five Double
    ''' columns; for the grid, "Name" plus five Integer counts, with a StaffID column added only in
    ''' per-user mode. It also reloads the cancelled, open and completed status IDs and rebuilds
    ''' notCompString, so callers rely on it running before their count queries.
    ''' </summary>
    Public Function buildDataTable(ByVal bDept As Boolean, Optional ByVal bGraph As Boolean = False) As DataTable
        Dim DataCol As DataColumn
        Dim newTable As New DataTable
        'If we are building just for the graph then we only put in the columns we need.
        If bGraph Then
            Dim DataCol1 As DataColumn
            Dim DataCol2 As DataColumn
            Dim DataCol3 As DataColumn
            Dim DataCol4 As DataColumn
            Dim DataCol5 As DataColumn

            DataCol = New DataColumn()
            DataCol.DataType = GetType(String)
            ' Holds the "MMM/yyyy" month label that drawGraph writes, which is then used as each
            ' point's argument.
            DataCol.ColumnName = "When"

            DataCol1 = New DataColumn()
            DataCol1.DataType = GetType(Double)
            DataCol1.ColumnName = "ClosedOnTime"

            DataCol2 = New DataColumn()
            DataCol2.DataType = GetType(Double)
            DataCol2.ColumnName = "ClosedLate"

            DataCol3 = New DataColumn()
            DataCol3.DataType = GetType(Double)
            DataCol3.ColumnName = "Logged"

            DataCol4 = New DataColumn()
            DataCol4.DataType = GetType(Double)
            DataCol4.ColumnName = "Open"

            DataCol5 = New DataColumn()
            DataCol5.DataType = GetType(Double)
            DataCol5.ColumnName = "OpenLate"

            newTable.Columns.Add(DataCol)
            newTable.Columns.Add(DataCol1)
            newTable.Columns.Add(DataCol2)
            newTable.Columns.Add(DataCol3)
            newTable.Columns.Add(DataCol4)
            newTable.Columns.Add(DataCol5)
        Else
            Dim DataCol1 As DataColumn
            Dim DataCol2 As DataColumn
            Dim DataCol3 As DataColumn
            Dim DataCol4 As DataColumn
            Dim DataCol5 As DataColumn
            Dim DataCol6 As DataColumn

            DataCol1 = New DataColumn()
            DataCol1.DataType = GetType(String)
            ' In department mode this column holds the month label instead of a person's name, and
            ' getDeptJobTotals changes its caption to "Date".
            DataCol1.Caption = "Name"
            DataCol1.ColumnName = "Name"

            DataCol2 = New DataColumn()
            DataCol2.DataType = GetType(Integer)
            DataCol2.Caption = "Total Open Jobs"
            DataCol2.ColumnName = "Total Open Jobs"


            DataCol3 = New DataColumn()
            DataCol3.DataType = GetType(Integer)
            DataCol3.Caption = "New Jobs This Period"
            DataCol3.ColumnName = "New Jobs This Period"

            DataCol4 = New DataColumn()
            DataCol4.DataType = GetType(Integer)
            DataCol4.Caption = "Closed Jobs This Period"
            DataCol4.ColumnName = "Closed Jobs This Period"

            DataCol5 = New DataColumn()
            DataCol5.DataType = GetType(Integer)
            DataCol5.Caption = "Total Open Overdue Jobs"
            DataCol5.ColumnName = "Total Open Overdue Jobs"

            DataCol6 = New DataColumn()
            DataCol6.DataType = GetType(Integer)
            DataCol6.Caption = "Closed Late This Period"
            DataCol6.ColumnName = "Closed Late This Period"

            newTable.Columns.Add(DataCol1)
            newTable.Columns.Add(DataCol2)
            newTable.Columns.Add(DataCol3)
            newTable.Columns.Add(DataCol4)
            newTable.Columns.Add(DataCol5)
            newTable.Columns.Add(DataCol6)

            ' StaffID lets drawGraph map a selected grid row back to a staff member;
            ' getUserJobTotals hides it once the grid is bound.
            If Not bDept Then
                Dim DataCol7 As DataColumn
                DataCol7 = New DataColumn()
                DataCol7.DataType = GetType(Integer)
                DataCol7.Caption = "StaffID"
                DataCol7.ColumnName = "StaffID"

                newTable.Columns.Add(DataCol7)
            End If
        End If

        ' These three IDs are looked up again on every call, so a change in the status table is
        ' picked up at the next refresh.
        cancelID = GetID("SYSHELPDESKSTATUS", "AGHELPDESKSTATUS", "SSTATUS='CANCELLED'", myDad)
        openID = GetID("SYSHELPDESKSTATUS", "AGHELPDESKSTATUS", "SSTATUS='OPEN'", myDad)
        completeID = GetID("SYSHELPDESKSTATUS", "AGHELPDESKSTATUS", "SSTATUS='COMPLETED'", myDad)
        notCompString = " AND ISTATUS <>" & completeID & " AND ISTATUS <>" & cancelID

        Return newTable
    End Function

    ''' <summary>
    ''' Builds one grid row per helpdesk user in myDeptID, holding five job counts for the selected
    ''' month range. It then binds the grid, restores the previous selection and draws the chart for
    ''' the selected staff.
    ''' </summary>
    Public Sub getUserJobTotals()
        ' Suppresses SelectionChanged redraws until the grid is rebound and the selection
        ' restored, at the end of this method.
        blnLoaded = False

        Dim myTotalString As String
        Dim myDeptString As String

        Dim myNewDateFrom As Date
        Dim myNewDateTo As Date
        Dim myTotalMonths As Integer
        ' The dates are built as text in the configured day/month order and converted implicitly
        ' to Date; a From date in any month becomes the 1st of that month, and a To date in
        ' February of a leap year becomes the 29th.
        If cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
            myNewDateFrom = "01/" & myDateFrom.Month & "/" & myDateFrom.Year
            myNewDateTo = DateTime.DaysInMonth(myDateTo.Year, myDateTo.Month) & "/" & myDateTo.Month & "/" & myDateTo.Year
        Else
            myNewDateFrom = myDateFrom.Month & "/01/" & myDateFrom.Year
            myNewDateTo = myDateTo.Month & "/" & DateTime.DaysInMonth(myDateTo.Year, myDateTo.Month) & "/" & myDateTo.Year
        End If
        myTotalMonths = DateDiff(DateInterval.Month, myNewDateFrom, myNewDateTo)
        myTotalString = ""

        Dim tabOpenCount As New OleDb.OleDbCommand
        tabOpenCount.Connection = myDad.myOleConnection
        ' Lists the helpdesk users of the department; each user drives five scalar queries on the
        ' same connection inside the loop below.
        Dim tabUsers As New OleDb.OleDbCommand("SELECT iSTAFFSYSID, sFORENAME, sSURNAME FROM agHELPDESKUSERS WHERE SYSHELPDESKUSERS IS NOT NULL AND iDEPTID=" & myDeptID.ToString, myDad.myOleConnection)

        Dim rdUsers As OleDb.OleDbDataReader = tabUsers.ExecuteReader

        ' Called before the loop because the queries below read notCompString and completeID,
        ' which this call sets.
        Dim myTable As DataTable = buildDataTable(False)
        myDeptString = ""


        ' The heading shows the department name looked up for myMum.myDeptID and the month and
        ' year values taken from the parent's pickers.
        Dim sDept As String = GetText("DEPARTMENT", "s3STAFFDEPARTMENTS", "SYSID=" & myMum.myDeptID, myDad)
        TextEdit1.Text = "A Summary Of Helpdesk Information between " & myMum.dtFromMonth.EditValue & " " & myMum.dtYearFrom.EditValue & " To " & myMum.dtToMonth.EditValue & " " & myMum.dtYearTo.EditValue & " Of Staff in Department " & sDept

        While rdUsers.Read
            Dim iStaffID As Integer
            iStaffID = rdUsers("iSTAFFSYSID")

            Dim myOpen As Integer
            Dim myOpenLate As Integer
            Dim myClosedLate As Integer
            Dim myNewLate As Integer
            Dim myLogged As Integer

            ' Total open jobs means jobs assigned to this person, logged on or before the end of
            ' the range, whose current status is neither completed nor cancelled; it reflects
            ' status today, not status at the range end.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO =" & iStaffID & notCompString
            ' Dates are written as quoted literals in cnstDTBINFORMAT, so the boundaries include
            ' the whole first and last day only as far as the stored values carry no time part.
            myTotalString = myTotalString & " AND DDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' AND IDEPTID = " & myDeptID
            tabOpenCount.CommandText = myTotalString
            myOpen = tabOpenCount.ExecuteScalar

            ' Counts every job logged within the range, whatever its status.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO =" & iStaffID & " AND "
            myTotalString = myTotalString & "DDATE >= '" & Format(myNewDateFrom, cnstDTBINFORMAT) & "' AND DDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' AND IDEPTID = " & myDeptID
            tabOpenCount.CommandText = myTotalString
            myNewLate = tabOpenCount.ExecuteScalar

            ' Open and overdue means not completed or cancelled and with an estimated completion
            ' date strictly before the last day of the range.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO =" & iStaffID & notCompString
            myTotalString = myTotalString & " AND DESTCOMPDATE < '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' AND IDEPTID = " & myDeptID
            tabOpenCount.CommandText = myTotalString
            myOpenLate = tabOpenCount.ExecuteScalar

            ' Completed jobs whose close date falls inside the range, with both ends included.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO = " & iStaffID & " AND ISTATUS= " & completeID
            myTotalString = myTotalString & " AND DCLOSEDATE >= '" & Format(myNewDateFrom, cnstDTBINFORMAT) & "' AND DCLOSEDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' AND IDEPTID = " & myDeptID
            tabOpenCount.CommandText = myTotalString
            myLogged = tabOpenCount.ExecuteScalar

            ' Late closures are the subset of the previous count whose estimated completion date
            ' is earlier than the close date.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO = " & iStaffID & " AND ISTATUS= " & completeID
            myTotalString = myTotalString & " AND DCLOSEDATE >= '" & Format(myNewDateFrom, cnstDTBINFORMAT) & "' AND DCLOSEDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' AND DESTCOMPDATE < DCLOSEDATE AND IDEPTID = " & myDeptID
            tabOpenCount.CommandText = myTotalString
            myClosedLate = tabOpenCount.ExecuteScalar

            Dim dataRow As DataRow = myTable.NewRow
            myTable.Columns(0).Caption = "Name"

            ' Joins forename and surname with a single space as the visible label of the row.
            dataRow("Name") = rdUsers("SFORENAME") & " " & rdUsers("SSURNAME")
            dataRow("Total Open Jobs") = myOpen
            dataRow("New Jobs This Period") = myNewLate
            dataRow("Total Open Overdue Jobs") = myOpenLate
            dataRow("Closed Jobs This Period") = myLogged
            dataRow("Closed Late This Period") = myClosedLate
            dataRow("StaffID") = iStaffID
            myTable.Rows.Add(dataRow)

        End While

        rdUsers.Close()

        ' Clearing the data source and the columns before rebinding makes the view build its
        ' columns afresh, because the department and per-user tables have different columns and
        ' captions.
        gridUsers.DataSource = ""
        GridView1.Columns.Clear()
        gridUsers.DataSource = myTable
        ' StaffID exists only in the per-user table, so hiding it is done here and not in
        ' getDeptJobTotals.
        GridView1.Columns("StaffID").Visible = False
        Dim i As Integer
        ' Clears any selection the rebind carried over before the remembered selection is
        ' reapplied.
        For i = 0 To GridView1.RowCount - 1
            GridView1.UnselectRow(i)
        Next
        ' Reapplies the row handles remembered on the parent form; handles beyond the new last row
        ' are skipped, and the focus ends on the last handle that was restored.
        If Not myMum.rowHandles Is Nothing Then
            If myMum.rowHandles.Length > 0 Then
                For i = 0 To myMum.rowHandles.Length - 1
                    If myMum.rowHandles(i) <= GridView1.RowCount - 1 Then
                        GridView1.SelectRow(myMum.rowHandles(i))
                        GridView1.FocusedRowHandle = myMum.rowHandles(i)

                    End If
                Next
            End If
            ' If nothing could be restored, the stored handles are dropped and the first row
            ' becomes the selection instead.
            If GridView1.SelectedRowsCount = 0 Then
                myMum.rowHandles = Nothing
                GridView1.FocusedRowHandle = 0
                GridView1.SelectRow(0)
            End If
            ' With an empty grid, drawGraph shows the "No members of staff found" message and
            ' clears the chart.
            drawGraph(False)
        Else
            If GridView1.RowCount > 0 Then
                GridView1.FocusedRowHandle = 0
                GridView1.SelectRow(0)
                drawGraph(False)
            End If
        End If
        blnLoaded = True
    End Sub
    ''' <summary>
    ''' Charts one point per month from the start to the end of the range for either all helpdesk
    ''' users of the department (bDept) or the staff selected in the grid. The radPerc choice
    ''' decides whether the values are percentages with a target line or raw counts with an axis
    ''' scaled to the data.
    ''' </summary>
    Public Sub drawGraph(ByVal bDept As Boolean)
        ' The graph-shaped table; this call also refreshes cancelID and completeID, which the
        ' monthly queries below use.
        Dim myTable As DataTable = buildDataTable(False, True)

        Dim i As Integer
        Dim myUsers As String
        Dim mySeries As DevExpress.XtraCharts.Series
        Dim mySeries2 As DevExpress.XtraCharts.Series
        Dim mySeries3 As DevExpress.XtraCharts.Series
        Dim mySeries4 As DevExpress.XtraCharts.Series
        Dim mySeries5 As DevExpress.XtraCharts.Series
        Dim rowHandles() As Integer
        Dim dMaxValue As Double
        Dim myTotalMonths As Integer
        Dim myCount As OleDb.OleDbCommand
        Dim myOnTarget As Double
        Dim myConstantLine As DevExpress.XtraCharts.ConstantLine
        Dim myTotalString As String
        Dim myNewDateTo As Date

        Dim sName As String = ""
        Dim s1 As New DevExpress.XtraCharts.Series
        Dim s2 As New DevExpress.XtraCharts.Series
        Dim s3 As New DevExpress.XtraCharts.Series
        Dim s4 As New DevExpress.XtraCharts.Series
        Dim s5 As New DevExpress.XtraCharts.Series
        myTotalString = ""
        ' Collects the staff IDs of every helpdesk user in the department as a comma-terminated
        ' list such as "12,15,".
        If bDept Then
            Dim mySqlString As String = "SELECT * FROM agHELPDESKUSERS WHERE IDEPTID = " & myDeptID
            Dim myCommand As New OleDb.OleDbCommand(mySqlString, myDad.myOleConnection)
            Dim myReader As OleDb.OleDbDataReader = myCommand.ExecuteReader
            While myReader.Read
                myUsers = myUsers & myReader("iSTAFFSYSID") & ","
            End While
            myReader.Close()
        Else
            ' Prefers the handles stored on the parent form, which survive a grid rebuild, and
            ' falls back to the grid's current selection.
            If Not myMum.rowHandles Is Nothing Then
                If myMum.rowHandles.Length > 0 Then
                    rowHandles = myMum.rowHandles
                Else
                    rowHandles = GridView1.GetSelectedRows()
                End If
            Else
                rowHandles = GridView1.GetSelectedRows()
            End If
            gridUsers.Visible = True
            ' Without rows there is no staff to chart, so the chart title and series are cleared
            ' and the method ends.
            If GridView1.RowCount = 0 Then
                cMsgBoxOK("OK", "No members of staff found.", "No Staff Found", True, True)
                chartUser.Titles(0).Text = ""
                chartUser.Series.Clear()
                Exit Sub
            End If
            ' The values in rowHandles are grid row handles, not staff IDs; the real ID is read
            ' from the hidden StaffID cell of each row, and handles past the last row are skipped.
            For i = 0 To rowHandles.Length - 1
                Dim myStaffID As Integer = rowHandles(i)
                If myStaffID <= GridView1.RowCount - 1 Then
                    Dim myForename As String = GetText("ForeName", "s3Staff", "SYSID = " & GridView1.GetRowCellValue(myStaffID, "StaffID"), myDad)
                    Dim mySurname As String = GetText("Surname", "s3Staff", "SYSID = " & GridView1.GetRowCellValue(myStaffID, "StaffID"), myDad)
                    ' Builds the title list as "First Last, " for each selected person; the final
                    ' comma and space stay in the chart title.
                    sName = sName & myForename & " " & mySurname & ", "
                    myUsers = myUsers & GridView1.GetRowCellValue(myStaffID, "StaffID") & ","



                 End If
            Next

        End If
        ' Fetches the department's target percentage, which is drawn as a dashed line in
        ' percentage mode.
        myCount = New OleDb.OleDbCommand
        mySqlString = "SELECT iPERCENT FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
        myCount.CommandText = mySqlString
        myCount.Connection = myDad.myOleConnection
        myOnTarget = FixNullDbl(myCount.ExecuteScalar)
        myConstantLine = New DevExpress.XtraCharts.ConstantLine

        Try
            If radPerc.SelectedIndex = 0 Then
            Else
            End If
        Catch ex As Exception

        End Try
        ' Strips the trailing comma, so "12,15," becomes "12,15"; a list that was never assigned
        ' compares equal to "" in Visual Basic, so an empty selection also ends here with a
        ' message.
        If myUsers <> "" And myUsers <> "," Then
            myUsers = myUsers.Substring(0, myUsers.Length - 1)
        Else
            cMsgBoxOK("OK", "Cannot find a member of staff selected.", "Error", True, True)
            Return
        End If

        ' The range runs from the 1st of the From month to the last day of the To month.
        Dim myNewDateTo2 As Date = myDateTo
        Dim myNewDateFrom2 As Date = New Date(myDateFrom.Year, myDateFrom.Month, 1)

        Dim myDaysInMonth As Integer = DateTime.DaysInMonth(myNewDateTo2.Year, myNewDateTo2.Month)
        If cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
            myNewDateTo2 = myDaysInMonth & "/" & myNewDateTo2.Month & "/" & myNewDateTo2.Year
        Else
            myNewDateTo2 = myNewDateTo2.Month & "/" & myDaysInMonth & "/" & myNewDateTo2.Year
        End If

        ' The loop runs myTotalMonths + 1 times; a range from March to May of the same year gives
        ' a DateDiff of 2 and three points, for March, April and May.
        myTotalMonths = DateDiff(DateInterval.Month, myNewDateFrom2, myNewDateTo2)
        ' The end of the first month, used on the first pass where i is 0.
        If cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
            myNewDateTo = DateTime.DaysInMonth(myNewDateFrom2.Year, myNewDateFrom2.Month) & "/" & myNewDateFrom2.Month & "/" & myNewDateFrom2.Year
        Else
            myNewDateTo = myNewDateFrom2.Month & "/" & DateTime.DaysInMonth(myNewDateFrom2.Year, myNewDateFrom2.Month) & "/" & myNewDateFrom2.Year
        End If

        For i = 0 To myTotalMonths
            If i > 0 Then
                ' myNewDateFrom2 starts on day 1, so AddMonths keeps it on day 1.
                myNewDateFrom2 = myNewDateFrom2.AddMonths(1)
                If cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
                    myNewDateTo = DateTime.DaysInMonth(myNewDateFrom2.Year, myNewDateFrom2.Month) & "/" & myNewDateFrom2.Month & "/" & myNewDateFrom2.Year
                Else
                    myNewDateTo = myNewDateFrom2.Month & "/" & DateTime.DaysInMonth(myNewDateFrom2.Year, myNewDateFrom2.Month) & "/" & myNewDateFrom2.Year
                End If
            End If

            ' Jobs open at the end of this month: logged by the month end, not closed by then or
            ' never closed, and not cancelled. Unlike the grid, this is a point-in-time count.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO in (" & myUsers & ")"
            myTotalString = myTotalString & " AND DDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' AND (DCLOSEDATE > '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' OR DCLOSEDATE IS NULL) AND ISTATUS<> " & cancelID
            myTotalString = myTotalString & "  AND IDEPTID = " & myDeptID
            myCount.CommandText = myTotalString

            Dim myOpen As Integer = myCount.ExecuteScalar

            ' Jobs logged within this calendar month.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO in (" & myUsers & ") AND "
            myTotalString = myTotalString & "DDATE >= '" & Format(myNewDateFrom2, cnstDTBINFORMAT) & "' AND DDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "'"
            myTotalString = myTotalString & "  AND IDEPTID = " & myDeptID
            myCount.CommandText = myTotalString
            Dim myNewLate As Integer = myCount.ExecuteScalar

            ' Jobs open at the month end whose estimated completion date had already passed by
            ' then.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO in (" & myUsers & ") AND DDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "'"
            myTotalString = myTotalString & " AND DESTCOMPDATE < '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' AND (DCLOSEDATE > '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' OR DCLOSEDATE IS NULL) AND ISTATUS<> " & cancelID
            myTotalString = myTotalString & "  AND IDEPTID = " & myDeptID
            myCount.CommandText = myTotalString
            Dim myOpenLate As Integer = myCount.ExecuteScalar

            ' Completed jobs whose close date falls within this month.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO in (" & myUsers & ") AND ISTATUS= " & completeID
            myTotalString = myTotalString & " AND DCLOSEDATE >= '" & Format(myNewDateFrom2, cnstDTBINFORMAT) & "' AND DCLOSEDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "'"
            myTotalString = myTotalString & "  AND IDEPTID = " & myDeptID
            myCount.CommandText = myTotalString
            Dim myLogged As Integer = myCount.ExecuteScalar

            ' The subset of those completions that closed after their estimated completion date.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO in (" & myUsers & ") AND ISTATUS= " & completeID
            myTotalString = myTotalString & " AND DCLOSEDATE >= '" & Format(myNewDateFrom2, cnstDTBINFORMAT) & "' AND DCLOSEDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' AND DESTCOMPDATE < DCLOSEDATE"
            myTotalString = myTotalString & "  AND IDEPTID = " & myDeptID
            myCount.CommandText = myTotalString
            Dim myClosedLate As Integer = myCount.ExecuteScalar

            Try
                Dim dataRow As DataRow = myTable.NewRow
                dataRow("When") = myNewDateTo.ToString("MMM") & "/" & myNewDateTo.ToString("yyyy")
                ' Percentage mode. With 10 closed and 3 of them late, ClosedOnTime is 70 and
                ' ClosedLate is 30; CInt rounds, so 2 of 3 gives 67. OpenLate and Logged are taken
                ' as a share of the jobs open at the month end, and any zero count gives 0 instead
                ' of dividing.
                If radPerc.SelectedIndex = 0 Then
                    Dim myClosed As Integer
                    myClosed = myLogged - myClosedLate
                    Dim myTotal As Integer = myClosed + myClosedLate
                    If myTotal > 0 And myClosed > 0 Then
                        dataRow("ClosedOnTime") = CInt((myClosed / myTotal) * 100)
                    Else
                        dataRow("ClosedOnTime") = 0
                    End If
                    If myClosedLate > 0 And myTotal > 0 Then
                        dataRow("ClosedLate") = CInt((myClosedLate / myTotal) * 100)
                    Else
                        dataRow("ClosedLate") = 0
                    End If

                    dataRow("Open") = myOpen
                    If myOpenLate > 0 And myOpen > 0 Then
                        dataRow("OpenLate") = CInt((myOpenLate / myOpen) * 100)
                    Else
                        dataRow("OpenLate") = 0
                    End If
                    If myNewLate > 0 And myOpen > 0 Then
                        dataRow("Logged") = CInt((myNewLate / myOpen) * 100)
                    Else
                        dataRow("Logged") = 0
                    End If

                Else
                    ' Count mode: the raw figures, with closed on time derived as all closures
                    ' minus the late ones.
                    dataRow("ClosedOnTime") = myLogged - myClosedLate
                    dataRow("ClosedLate") = myClosedLate
                    dataRow("Open") = myOpen
                    dataRow("OpenLate") = myOpenLate
                    dataRow("Logged") = myNewLate

                End If
                myTable.Rows.Add(dataRow)
            Catch ex As Exception
                MsgBox("Error " & ex.ToString)
            End Try
        Next

        ' Every new series uses currentChartType, so a type chosen through ChangeChartType
        ' persists across redraws.
        mySeries = New DevExpress.XtraCharts.Series("Job Completed On Time", currentChartType)
        mySeries2 = New DevExpress.XtraCharts.Series("Job Completion Late", currentChartType)
        mySeries3 = New DevExpress.XtraCharts.Series("Jobs Logged", currentChartType)
        mySeries4 = New DevExpress.XtraCharts.Series("Jobs Open and Late at End of Month", currentChartType)
        mySeries5 = New DevExpress.XtraCharts.Series("Jobs Open", currentChartType)

        mySeries.Name = "Job Completed On Time"
        mySeries2.Name = "Job Completed Late"
        mySeries3.Name = "Jobs Logged"
        mySeries4.Name = "Jobs Open and Late at End of Month"
        mySeries5.Name = "Jobs Open"
        ' dMaxValue tracks the largest plotted value for scaling the axis in count mode; Logged
        ' only counts toward it in count mode, where its series is actually shown.
        dMaxValue = 0

        For i = 0 To myTable.Rows.Count - 1
            Try
                Dim drow As DataRow = myTable.Rows(i)
                Dim sDate2 As String = drow("When")

                mySeries.Points.Add(New DevExpress.XtraCharts.SeriesPoint(drow("When"), drow("ClosedOnTime")))
                If drow("ClosedOnTime") > dMaxValue Then
                    dMaxValue = drow("ClosedOnTime")
                End If

                mySeries2.Points.Add(New DevExpress.XtraCharts.SeriesPoint(drow("When"), drow("ClosedLate")))
                If drow("ClosedLate") > dMaxValue Then
                    dMaxValue = drow("ClosedLate")
                End If

                mySeries3.Points.Add(New DevExpress.XtraCharts.SeriesPoint(drow("When"), drow("Logged")))
                If drow("Logged") > dMaxValue And radPerc.SelectedIndex = 1 Then
                    dMaxValue = drow("Logged")
                End If

                mySeries4.Points.Add(New DevExpress.XtraCharts.SeriesPoint(drow("When"), drow("OpenLate")))
                If drow("OpenLate") > dMaxValue Then
                    dMaxValue = drow("OpenLate")
                End If
            Catch ex As Exception

            End Try
        Next
        ' The old series are removed before the new ones are added; the Logged series is added
        ' only in count mode.
        chartUser.Series.Clear()
        chartUser.DataSource = myTable
        chartUser.Series.Add(mySeries)
        chartUser.Series.Add(mySeries2)
        If radPerc.SelectedIndex = 1 Then
            chartUser.Series.Add(mySeries3)
        End If
        chartUser.Series.Add(mySeries4)
        Try
            Dim xDiagram As New DevExpress.XtraCharts.XYDiagram
            xDiagram = chartUser.Diagram
            If Not xDiagram Is Nothing Then
                ' Month labels stay horizontal for fewer than 15 points and turn vertical from 15
                ' on so that they do not overlap.
                If myTable.Rows.Count < 15 And myTable.Rows.Count > 0 Then
                    CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Angle = 0
                ElseIf myTable.Rows.Count > 0 Then
                    CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisX.Label.Angle = 90
                End If
                ' In percentage mode the axis is fixed at 0 to 100 with gridlines every 10, and
                ' the department target is drawn as a dashed line.
                If radPerc.SelectedIndex = 0 Then

                    myConstantLine.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dash
                    myConstantLine.LineStyle.Thickness = 3
                    myConstantLine.Visible = True
                    myConstantLine.AxisValue = myOnTarget
                    myConstantLine.LegendText = "Completion Target"
                    myConstantLine.Color = Color.DarkBlue
                    CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.ConstantLines.Clear()
                    CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.ConstantLines.Add(myConstantLine)
                    CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.Range.MaxValue = 100
                    CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.GridSpacing = 10
                Else
                    If CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.ConstantLines.Count > 0 Then
                        CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.ConstantLines.Clear()
                    End If
                    ' Rounds the maximum up to a multiple of 10 so that ten gridlines divide it
                    ' evenly; a maximum of 23 becomes 30 with a spacing of 3.
                    While dMaxValue Mod 10 > 0
                        dMaxValue += 1
                    End While
                    CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.GridSpacing = dMaxValue / 10
                    CType(chartUser.Diagram, DevExpress.XtraCharts.XYDiagram).AxisY.Range.MaxValue = dMaxValue
                End If
            End If
        Catch ex As Exception

        End Try
        ' The department title uses the department name looked up for myDeptID; the staff title
        ' uses the names collected from the selection.
        If bDept Then
            chartUser.Titles(0).Text = GetText("DEPARTMENT", "s3STAFFDEPARTMENTS", "SYSID = " & myDeptID, myDad) & " Job Completion Record"
        Else
            chartUser.Titles(0).Text = sName & " Job Completion Record"
        End If
    End Sub

    ''' <summary>
    ''' Builds one grid row per month of the range with five department-wide counts, then charts all
    ''' helpdesk users of the department.
    ''' </summary>
    Public Sub getDeptJobTotals()
        blnLoaded = False

        Dim myTotalString As String
        Dim myDeptString As String

        Dim myNewDateFrom As Date
        Dim myNewDateTo As Date
        Dim myTotalMonths As Integer
        If cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
            myNewDateFrom = "01/" & myDateFrom.Month & "/" & myDateFrom.Year
            myNewDateTo = DateTime.DaysInMonth(myDateTo.Year, myDateTo.Month) & "/" & myDateTo.Month & "/" & myDateTo.Year
        Else
            myNewDateFrom = myDateFrom.Month & "/01/" & myDateFrom.Year
            myNewDateTo = myDateTo.Month & "/" & DateTime.DaysInMonth(myDateTo.Year, myDateTo.Month) & "/" & myDateTo.Year
        End If
        myTotalMonths = DateDiff(DateInterval.Month, myNewDateFrom, myNewDateTo)
        myTotalString = ""

        Dim tabOpenCount As New OleDb.OleDbCommand
        tabOpenCount.Connection = myDad.myOleConnection

        Dim myTable As DataTable = buildDataTable(True)
        myDeptString = ""

        Dim sDept As String = GetText("DEPARTMENT", "s3STAFFDEPARTMENTS", "SYSID=" & myMum.myDeptID, myDad)
        TextEdit1.Text = "A Summary Of Helpdesk Information between " & myMum.dtFromMonth.EditValue & " " & myMum.dtYearFrom.EditValue & " To " & myMum.dtToMonth.EditValue & " " & myMum.dtYearTo.EditValue & " For Department " & sDept

        ' The first pass uses the 1st of the From month; each later pass moves forward one month
        ' and recalculates that month's last day.
        For i As Integer = 0 To myTotalMonths
            If i > 0 Then
                myNewDateFrom = myNewDateFrom.AddMonths(1)
            End If
            If cnstDTBOUTFORMAT = "dd/MM/yyyy" Then
                myNewDateTo = DateTime.DaysInMonth(myNewDateFrom.Year, myNewDateFrom.Month) & "/" & myNewDateFrom.Month & "/" & myNewDateFrom.Year
            Else
                myNewDateTo = myNewDateFrom.Month & "/" & DateTime.DaysInMonth(myNewDateFrom.Year, myNewDateFrom.Month) & "/" & myNewDateFrom.Year
            End If

            ' The department is selected here through the staff table's DEPARTMENT field and
            ' myMum.myDeptID, with no IDEPTID filter, so this can cover different jobs than the
            ' per-user and chart queries do.
            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO IN (SELECT SYSID FROM S3STAFF WHERE DEPARTMENT = " & myMum.myDeptID & ")" & notCompString
            myTotalString = myTotalString & " AND DDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "'"
            tabOpenCount.CommandText = myTotalString
            Dim myOpen As Integer = tabOpenCount.ExecuteScalar

            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO IN (SELECT SYSID FROM S3STAFF WHERE DEPARTMENT = " & myMum.myDeptID & ") AND "
            myTotalString = myTotalString & "DDATE >= '" & Format(myNewDateFrom, cnstDTBINFORMAT) & "' AND DDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "'"
            tabOpenCount.CommandText = myTotalString
            Dim myNewLate As Integer = tabOpenCount.ExecuteScalar

            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO IN (SELECT SYSID FROM S3STAFF WHERE DEPARTMENT = " & myMum.myDeptID & ")" & notCompString
            ' Overdue open jobs are compared against the end of each month, while their open
            ' status is the current one.
            myTotalString = myTotalString & " AND DESTCOMPDATE < '" & Format(myNewDateTo, cnstDTBINFORMAT) & "'"
            tabOpenCount.CommandText = myTotalString
            Dim myOpenLate As Integer = tabOpenCount.ExecuteScalar

            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO IN (SELECT SYSID FROM S3STAFF WHERE DEPARTMENT = " & myMum.myDeptID & ") AND ISTATUS= " & completeID
            myTotalString = myTotalString & " AND DCLOSEDATE >= '" & Format(myNewDateFrom, cnstDTBINFORMAT) & "' AND DCLOSEDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "'"
            tabOpenCount.CommandText = myTotalString
            Dim myLogged As Integer = tabOpenCount.ExecuteScalar

            myTotalString = "SELECT COUNT(SYSHELPDESKJOBS) FROM AGHELPDESKJOBS WHERE IASSIGNEDTO IN (SELECT SYSID FROM S3STAFF WHERE DEPARTMENT = " & myMum.myDeptID & ") AND ISTATUS= " & completeID
            myTotalString = myTotalString & " AND DCLOSEDATE >= '" & Format(myNewDateFrom, cnstDTBINFORMAT) & "' AND DCLOSEDATE <= '" & Format(myNewDateTo, cnstDTBINFORMAT) & "' AND DESTCOMPDATE < DCLOSEDATE"
            tabOpenCount.CommandText = myTotalString
            Dim myClosedLate As Integer = tabOpenCount.ExecuteScalar

            Dim dataRow As DataRow = myTable.NewRow
            ' The first column holds month labels in this mode, so its caption is changed to
            ' match.
            myTable.Columns(0).Caption = "Date"

            ' The label comes from the first day of the month, such as "Mar/" followed by the
            ' year.
            dataRow("Name") = myNewDateFrom.ToString("MMM") & "/" & myNewDateFrom.ToString("yyyy")
            dataRow("Total Open Jobs") = myOpen
            dataRow("New Jobs This Period") = myNewLate
            dataRow("Total Open Overdue Jobs") = myOpenLate
            dataRow("Closed Jobs This Period") = myLogged
            dataRow("Closed Late This Period") = myClosedLate

            myTable.Rows.Add(dataRow)

        Next

        gridUsers.DataSource = ""
        GridView1.Columns.Clear()
        gridUsers.DataSource = myTable
        ' Draws the department-wide chart; no StaffID column exists here, so nothing is hidden
        ' before this call.
        drawGraph(True)
        blnLoaded = True

    End Sub
    ''' <summary>
    ''' Runs "SELECT field FROM table WHERE condition" through the shared myExec and returns the
    ''' first column of the first row, converted to String.
    ''' </summary>
    Public Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
        myExec.CommandText = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        myExec.Connection = myDad.myOleConnection
        Return myExec.ExecuteScalar
    End Function

    ''' <summary>
    ''' Switches each current series to the new view and remembers the type for later redraws; when
    ''' the chart has no series the loop body never runs, so currentChartType stays as it was.
    ''' </summary>
    Public Sub ChangeChartType(ByVal chartType As DevExpress.XtraCharts.ViewType)
        Dim i As Integer
        Try
            For i = 0 To chartUser.Series.Count - 1
                chartUser.Series(i).ChangeView(chartType)
                currentChartType = chartType
            Next
        Catch ex As Exception
            ' An error part way through leaves the series that were already converted in the new
            ' view and the rest in the old one.
            cMsgBoxOK("OK", "There was an error changing the chart type.", "Error", False, False)
            Exit Sub
        End Try
    End Sub
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click

    End Sub

    Private Sub GridView1_EndSorting(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.EndSorting

        blnSorting = False

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
    End Sub

    ''' <summary>
    ''' Shades every row whose Name cell is exactly "Total" in light gray.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Dim sText As String = GridView1.GetRowCellValue(e.RowHandle, "Name")
        If sText = "Total" Then
            e.Appearance.BackColor = Color.LightGray
        End If
    End Sub

    ''' <summary>
    ''' Redraws only once loading has finished, when no sort is under way and the grid has rows. The
    ''' selection is stored on the parent form so that the next rebuild of the grid restores it.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        If blnLoaded And Not blnSorting And GridView1.RowCount > 0 Then

            ' A From date later than the To date is rejected here before any query runs.
            If myDateFrom > myDateTo Then
                cMsgBoxOK("Ok", "Please Select a Valid Date Interval.", "Error", False, False)
            Else
                If GridView1.SelectedRowsCount > 0 Then
                    myMum.rowHandles = GridView1.GetSelectedRows
                    If myMum.rowHandles.Length > 0 Then
                        drawGraph(myMum.bttnDeptTot.Down)
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub GridView1_StartSorting(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.StartSorting
        blnSorting = True
    End Sub
    ''' <summary>
    ''' Sets DCLOSEDATE to DLASTDATE for every job whose ISTATUS is 3, running all the updates as a
    ''' single batched command.
    ''' </summary>
    Public Sub setCloseDates()
        Dim OleCmd2 As New OleDb.OleDbCommand("SELECT * FROM AGHELPDESKJOBS WHERE ISTATUS = 3", myDad.myOleConnection)
        Dim tabRecordset As OleDb.OleDbDataReader = OleCmd2.ExecuteReader
        Dim strSQL As String = ""

        While tabRecordset.Read
            ' Adds one UPDATE per job, each ending in a semicolon, to form a single batch.
            strSQL = strSQL & "UPDATE AGHELPDESKJOBS SET DCLOSEDATE = '" & Format(tabRecordset.Item("DLASTDATE"), cnstDTBINFORMAT) & "' WHERE SYSHELPDESKJOBS = " & tabRecordset.Item("SYSHELPDESKJOBS") & ";"
        End While
        Try
            ' The reader has to be closed first, because a command with an open reader cannot
            ' execute another statement.
            tabRecordset.Close()
            OleCmd2.CommandText = strSQL
            OleCmd2.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("OK", "Error creating close dates.", "Error", True, True)
        End Try

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnPrint.Click
        ' Builds the document for the third link of the printing system, shows the preview and
        ' then opens the print dialog.
        PrintingSystem1.Links(2).CreateDocument()
        PrintingSystem1.PreviewFormEx.ShowDialog()
        PrintingSystem1.PrintDlg()
    End Sub


    ''' <summary>
    ''' Mouse-hover handler that opens help for the hovered control, titled with the control's text
    ''' or with "Help" when that text is empty or cannot be read late-bound.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myName As String
        Try
            myName = sender.text
        Catch ex As Exception
            myName = "Help"
        End Try
        If myName = "" Then
            myName = "Help"
        End If

        ShowHelp(Me.Name, sender.Name, myDad, myName, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first and attaches DoHelp to the MouseHover event of
    ''' every control at every level.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctl As Control

        ' test all controls in parent control
        For Each ctl In ParentCont.Controls

            ' is ctl itself a parent?
            If ctl.Controls.Count > 0 Then
                ' call this routine recursively
                ItterateControls(ctl)
            End If

            Try
                AddHandler ctl.MouseHover, AddressOf DoHelp

            Catch ex As Exception

            End Try
        Next 'child control

    End Sub

    ''' <summary>
    ''' A second Load handler besides frmCustServManagement_Load; it wires hover help across every
    ''' control of the form.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub

    Private Sub gridUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridUsers.Click

    End Sub

    ''' <summary>
    ''' Copies the selected grid rows to the clipboard as text, with a header row of captions and no
    ''' StaffID column, through the hidden gridCopy grid.
    ''' </summary>
    Private Sub SimpleButton1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnExport.Click
        Dim rowHandles() As Integer
        Dim i As Integer
        Dim myTable1 As DataTable
        Dim myRow As DataRow
        Dim myNewRow As DataRow
        Dim count As Integer
        Dim cnt2 As Integer
        Try
            rowHandles = GridView1.GetSelectedRows()
            myTable1 = New DataTable
            count = 0
            cnt2 = 0
            For i = 0 To GridView1.Columns.Count - 1
                Dim dataCol As DataColumn
                dataCol = New DataColumn
                dataCol.DataType = GetType(String)
                ' Columns are keyed by the grid column's Name; when the caption is blank, the
                ' first three characters of that name are dropped, so "colTotal" becomes "Total".
                dataCol.ColumnName = GridView1.Columns(i).Name
                dataCol.Caption = GridView1.Columns(i).Caption
                If dataCol.Caption = "" Then
                    dataCol.Caption = dataCol.ColumnName.Substring(3, dataCol.ColumnName.Length - 3)
                End If
                If dataCol.Caption <> "StaffID" Then
                    myTable1.Columns.Add(dataCol)
                End If
            Next
            myRow = myTable1.NewRow
            ' Header cells are filled by position, which works only while the hidden StaffID
            ' column comes after the visible columns.
            For i = 0 To myTable1.Columns.Count - 1
                myRow(i) = GridView1.Columns(i).Caption

            Next
            myTable1.Rows.Add(myRow)

            For i = 0 To rowHandles.Length - 1
                cnt2 = 0
                Dim drow As DataRow = GridView1.GetDataRow(rowHandles(i))
                myNewRow = myTable1.NewRow
                myNewRow = myTable1.NewRow
                ' Copies the first six fields by position, which are Name and the five counts,
                ' leaving any StaffID out.
                myNewRow(cnt2) = drow(cnt2)
                cnt2 += 1
                myNewRow(cnt2) = drow(cnt2)
                cnt2 += 1
                myNewRow(cnt2) = drow(cnt2)
                cnt2 += 1
                myNewRow(cnt2) = drow(cnt2)
                cnt2 += 1
                myNewRow(cnt2) = drow(cnt2)
                cnt2 += 1
                myNewRow(cnt2) = drow(cnt2)
                myTable1.Rows.Add(myNewRow)
            Next
            ' The copy grid needs multi-select and a full selection so that CopyToClipboard
            ' includes every row.
            gridCopy.DataSource = myTable1
            gridviewCopy.OptionsSelection.MultiSelect = True
            gridviewCopy.PopulateColumns()
            gridviewCopy.SelectAll()
            gridviewCopy.CopyToClipboard()
            cMsgBoxOK("OK", "Selection Has Been Copied To Clipboard", "Success", False, False)
        Catch ex As Exception
            cMsgBoxOK("OK", "Error Copying Selection To Clipboard", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Switching between percentages and counts redraws the chart in the current department or
    ''' staff mode.
    ''' </summary>
    Private Sub radPerc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPerc.SelectedIndexChanged
        drawGraph(myMum.bttnDeptTot.Down)
    End Sub
End Class
