Imports ADODB
Public Class frmITmanage

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The base background is painted first, so the gradient is drawn over it; when bRemote is True
    ''' only the base background is shown. Errors from the fill are ignored, and the brush is still
    ''' disposed afterwards.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        Dim mybrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        On Error Resume Next
        If bRemote = False Then
            e.Graphics.FillRectangle(mybrush, Me.ClientRectangle)
        End If
        mybrush.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds one IT staff row. Entry X of arrITPEOPLE matches item X of cboxITPeople, because
    ''' CalcSummary walks the combo box count and reads the array with the same index.
    ''' </summary>
    Private Structure ITPEOPLE
        Friend SYSID As Long
        Friend FORENAME As String
        Friend SURNAME As String
    End Structure
    Private arrITPEOPLE() As ITPEOPLE
    ''' <summary>
    ''' -1 means no column has been sorted yet, so the first header click always starts ascending.
    ''' </summary>
    Private sortColumn As Integer = -1

    Private myCompSYSID As Integer
    Private myForename As String
    Private mySurname As String
    Public myMum As frmBellerophon
    Public MainForm As Form
    Public myDad As frmBellerophon

    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub

    ' create the column headings in the ListView
    Private Sub ListViewHeadings()
        Dim mycolumnheader As ColumnHeader

        Try
            lviewData.Columns.Clear()

            ' The SYSID column has width 0 so it stays hidden. Its text is the item text that
            ' CalcIndividual reads as the staff SYSID.
            mycolumnheader = lviewData.Columns.Add("SYSID", 0, HorizontalAlignment.Left)
            mycolumnheader = lviewData.Columns.Add("Name", 110, HorizontalAlignment.Left)
            mycolumnheader = lviewData.Columns.Add("Total Jobs", 70, HorizontalAlignment.Left)
            mycolumnheader = lviewData.Columns.Add("Total Complete", 90, HorizontalAlignment.Left)
            mycolumnheader = lviewData.Columns.Add("Total Not Complete", 115, HorizontalAlignment.Left)
            mycolumnheader = lviewData.Columns.Add("Total Overdue", 90, HorizontalAlignment.Left)
            mycolumnheader = lviewData.Columns.Add("% Completed On Time", 130, HorizontalAlignment.Left)
            mycolumnheader = lviewData.Columns.Add("% Overdue", 75, HorizontalAlignment.Left)
            mycolumnheader = lviewData.Columns.Add("% Complete Est Date Changed", 170, HorizontalAlignment.Left)
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", ex.ToString, "Error", False, False)
        End Try

    End Sub

    ' find the forename and surnames from the users table
    Public Sub GetUsername()
        Dim rsUsers As New Recordset
        Try
            Dim strSQL As String

            ' Str$ puts a leading space before a positive number, which the SQL ignores. If no row
            ' matches, reading Fields fails, the catch shows the message and the names keep their
            ' earlier values.
            strSQL = "SELECT FORENAME,SURNAME" _
            & " from s3STAFF WHERE USERID=" _
            & Str$(myDad.UserId)
            rsUsers.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            myForename = rsUsers.Fields("FORENAME").Value
            mySurname = rsUsers.Fields("SURNAME").Value
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "User Name Not Found", "Error", False, False)
        Finally
            If rsUsers.State = ObjectStateEnum.adStateOpen Then rsUsers.Close()
        End Try
    End Sub

    'This sub finds all the IT help desk staff, it then adds them to the combobox
    'while also storing them in an array
    Private Sub FindITPeople()
        Dim rsITHD As Recordset
        Dim X As Integer
        Dim myNoRecords As Long
        Dim SQLstring As String

        Try
            ' This must run before the query below, because the restricted branch filters on
            ' myForename and mySurname.
            GetUsername()

            rsITHD = New Recordset
            ' can see all I.T. staff members if SECURITY LEVEL is 8 or above...
            'SecClear 8+ - see all staff
            '         < 8 - only see yourself
            If myDad.SecClear >= 8 Then
                SQLstring = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,ENABLED" _
                & " FROM s3STAFF" _
                & " LEFT OUTER JOIN s3STAFFDEPARTMENTS" _
                & " ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID" _
                & " WHERE s3STAFFDEPARTMENTS.DEPARTMENT = 'I.T.'" _
                & " AND ENABLED='True'" _
                & " ORDER BY FORENAME"
            Else
                SQLstring = "SELECT s3STAFF.SYSID,FORENAME,SURNAME" _
                & " FROM s3STAFF" _
                & " LEFT OUTER JOIN s3STAFFDEPARTMENTS" _
                & " ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID" _
                & " WHERE s3STAFFDEPARTMENTS.DEPARTMENT = 'I.T.'" _
                & " AND FORENAME='" & Replace(myForename, "'", "''") _
                & "' AND SURNAME='" & Replace(mySurname, "'", "''") _
                & "'"
            End If
            ' A static cursor is used so that RecordCount gives the real row count. A forward-only
            ' cursor would report -1.
            rsITHD.Open(SQLstring, myDad.myConnection, CursorTypeEnum.adOpenStatic)

            ' With no matching staff, MoveFirst on the empty recordset fails. The catch then
            ' reports the lookup error before the combo box is cleared, so the list and the array
            ' keep their previous contents.
            rsITHD.MoveFirst()
            Dim myIT As String
            myNoRecords = rsITHD.RecordCount
            cboxITPeople.Items.Clear()
            ' The upper bound is myNoRecords, so the array has one slot more than there are rows.
            ' Only the first myNoRecords slots are filled and later read.
            ReDim arrITPEOPLE(myNoRecords)
            For X = 0 To myNoRecords - 1
                arrITPEOPLE(X).SYSID = rsITHD.Fields("SYSID").Value
                arrITPEOPLE(X).FORENAME = rsITHD.Fields("FORENAME").Value
                arrITPEOPLE(X).SURNAME = rsITHD.Fields("SURNAME").Value
                myIT = arrITPEOPLE(X).FORENAME & " " & arrITPEOPLE(X).SURNAME
                cboxITPeople.Items.Add(UCase(myIT))
                rsITHD.MoveNext()
            Next
            rsITHD.Close()
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error In IT Staff Lookup.", "Error", False, False)
        Finally
            If rsITHD IsNot Nothing AndAlso rsITHD.State = ObjectStateEnum.adStateOpen Then rsITHD.Close()
        End Try

    End Sub

    'Procedure to go through each individual and then find their summary figures,
    'Figures are displayed within listview.
    Private Sub CalcSummary()
        Dim rsITHD As Recordset
        Dim rsITHD2 As Recordset
        Dim mylistviewItem As ListViewItem
        Dim mysql, strSQL2 As String
        Dim X As Integer
        Dim myTotComp As Long
        Dim myTotOverdue As Integer
        Dim myTotOntime As Integer
        Dim myTotNOComp As Long
        Dim myTotJobs As Long
        Dim strSQLpart As String
        Dim myPerOverdue As Double
        Dim myPerOnTime As Double
        Dim myPerChanged As Double

        Try
            'Clear and set up the listview
            rsITHD = New Recordset
            ' The same recordset is opened and closed once per query. An ADO recordset cannot be
            ' opened again while it is still open, so every Open below needs its Close before the
            ' next one.
            rsITHD2 = New Recordset
            mysql = ""
            strSQLpart = ""
            ' An error for one person ends the whole loop in the catch. Rows already added stay in
            ' the list.
            lviewData.Items.Clear()
            ' loop adding one record for each IT people
            For X = 0 To cboxITPeople.Items.Count - 1
                ' this is initial listview line entry, I.D., format & description
                ' CREATE initial listviewentry (firstline)
                mylistviewItem = New ListViewItem(arrITPEOPLE(X).SYSID.ToString, 0)

                ' Add subitems to the ListViewItem.
                mylistviewItem.SubItems.Add(UCase(arrITPEOPLE(X).FORENAME) & " " & UCase(arrITPEOPLE(X).SURNAME))

                'ONLY find jobs which were given with an EST completion time between the dates chosen.
                'Calc total jobs
                strSQL2 = "SELECT * FROM s3ITHELPDESK" _
                & " WHERE hGIVENTO=" & arrITPEOPLE(X).SYSID.ToString
                ' Every count in this loop uses the same hESTJOBTIME range from the two pickers,
                ' so each figure is a subset of the total jobs figure.
                strSQL2 = strSQL2 & " AND hESTJOBTIME>='" & Format(dtpFrom.Value, "MM/dd/yyyy") _
                    & "'"
                strSQL2 = strSQL2 & " AND hESTJOBTIME<='" & Format(dtpTo.Value, "MM/dd/yyyy") _
                    & "'"

                rsITHD.Open(strSQL2, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                ' Find total jobs result 
                myTotJobs = rsITHD.RecordCount
                ' Add the total Jobs to the listview
                mylistviewItem.SubItems.Add(Format(myTotJobs, "000"))
                rsITHD.Close()
                'Calc Total completed jobs
                strSQL2 = "SELECT * FROM s3ITHELPDESK" _
                & " WHERE hGIVENTO=" & arrITPEOPLE(X).SYSID.ToString _
                & " AND hSTATUS=" & myCompSYSID.ToString
                strSQL2 = strSQL2 & " AND hESTJOBTIME>='" & Format(dtpFrom.Value, "MM/dd/yyyy") _
                    & "'"
                strSQL2 = strSQL2 & " AND hESTJOBTIME<='" & Format(dtpTo.Value, "MM/dd/yyyy") _
                    & "'"

                rsITHD.Open(strSQL2, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                ' Find total Complete result 
                myTotComp = rsITHD.RecordCount
                ' Add the total completed to the listview
                mylistviewItem.SubItems.Add(Format(myTotComp, "000"))
                rsITHD.Close()
                'Calc total NOT completed
                strSQL2 = "SELECT * FROM s3ITHELPDESK" _
                & " WHERE hGIVENTO=" & arrITPEOPLE(X).SYSID.ToString _
                & " AND hSTATUS<>" & myCompSYSID.ToString
                strSQL2 = strSQL2 & " AND hESTJOBTIME>='" & Format(dtpFrom.Value, "MM/dd/yyyy") _
                    & "'"
                strSQL2 = strSQL2 & " AND hESTJOBTIME<='" & Format(dtpTo.Value, "MM/dd/yyyy") _
                    & "'"

                rsITHD.Open(strSQL2, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                myTotNOComp = rsITHD.RecordCount
                ' Add the total NOT complete to the listview
                mylistviewItem.SubItems.Add(Format(myTotNOComp, "000"))
                rsITHD.Close()
                'Calc total over due
                'calc added onto sql string
                mysql = ""
                ' Overdue means not completed, estimated within the chosen range, and estimated
                ' before today.
                mysql = mysql & " AND hGIVENTO = " & arrITPEOPLE(X).SYSID.ToString _
                & " AND hSTATUS <> " & myCompSYSID.ToString
                'Between chosen start date and end date =  date 1 <> date2
                mysql = mysql _
                & " AND hESTJOBTIME>='" & Format(dtpFrom.Value, "MM/dd/yyyy") _
                & "'"
                mysql = mysql _
                & " AND hESTJOBTIME<='" & Format(dtpTo.Value, "MM/dd/yyyy") _
                & "'"
                mysql = mysql _
                & " AND hESTJOBTIME <'" & _
                Format(Now, "MM/dd/yyyy") & "'"
                '_______________________________________________________________________________
                'Calc the number Overdue
                '_______________________________________________________________________________
                'Create the overdue SQL clause based upon user SYSID
                'NOTE creating mySQL WHERE clause - get first 4 characters to see if AND has to be replaced by WHERE
                If Mid(mysql, 1, 4) = " AND" Then
                    strSQLpart = ""
                    strSQLpart = "WHERE " & Mid(mysql, 5, Len(mysql))
                End If

                'Calculate number of overdue items
                'Jobs which have gone over due date for everyone, regardless of status
                myTotOverdue = 0
                strSQL2 = "SELECT COUNT(*) as myOverdue FROM s3ITHELPDESK " & strSQLpart
                rsITHD.Open(strSQL2, myDad.myConnection, CursorTypeEnum.adOpenStatic)

                ' Find total overdue (row =  "myOverdue")
                myTotOverdue = rsITHD.Fields("myOverdue").Value

                ' Add the total overdue to the listview
                Dim myTotalOv As Long = myTotOverdue
                mylistviewItem.SubItems.Add(Format(myTotalOv, "000"))
                rsITHD.Close()

                '_______________________________________________________________________________
                'Calc Number Completed On Time %
                '_______________________________________________________________________________
                'Calculate number of Completed on time items For an individual
                myTotOntime = 0
                strSQL2 = "SELECT COUNT(*) as myOnTime" _
                & " FROM s3ITHELPDESK" _
                & " WHERE hGIVENTO=" & arrITPEOPLE(X).SYSID.ToString _
                & " AND hSTATUS=" & myCompSYSID.ToString

                strSQL2 = strSQL2 & " AND hESTJOBTIME>='" & Format(dtpFrom.Value, "MM/dd/yyyy") _
                    & "'"
                strSQL2 = strSQL2 & " AND hESTJOBTIME<='" & Format(dtpTo.Value, "MM/dd/yyyy") _
                    & "'"
                'Complete Jobs that were completed before the esitmated finsih date only
                strSQL2 = strSQL2 & " AND (hLASTDATE - hESTJOBTIME <= 0)"
                rsITHD.Open(strSQL2, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                ' Find out the On Time complete
                myTotOntime = rsITHD.Fields("myOnTime").Value
                ' On-time rows are a subset of the completed rows, so myTotComp is above 0
                ' whenever myTotOntime is. For example, 3 on time out of 4 completed gives
                ' "075.0%".
                If myTotOntime = 0 Then
                    myPerOnTime = 0
                Else
                    myPerOnTime = (myTotOntime / myTotComp) * 100
                End If
                ' Add the Percentage On Time result to the listview
                mylistviewItem.SubItems.Add(Format(myPerOnTime, "000.0") & "%")
                rsITHD.Close()

                '_______________________________________________________________________________
                'Calc Percentage Overdue
                '_______________________________________________________________________________
                'Make sure not an empty recordset
                If myTotalOv = 0 Then
                    myPerOverdue = 0
                Else
                    myPerOverdue = (myTotalOv / myTotJobs) * 100
                End If
                ' Add the numbero overdue percentage to listview
                mylistviewItem.SubItems.Add(Format(myPerOverdue, "000.0") & "%")

                '_______________________________________________________________________________
                'Calc Percentage Complete with Est Date Changed
                '_______________________________________________________________________________
                'Make sure don't attempt to divide by 0, as this would lead to an error
                'Find both total jobs and total complete to find those completed with the ETA changed
                strSQL2 = "SELECT * FROM s3ITHELPDESK" _
                & " WHERE hGIVENTO=" & arrITPEOPLE(X).SYSID.ToString _
                & " AND hSTATUS=" & myCompSYSID.ToString
                'Jobs which have had their ETA changed
                strSQL2 = strSQL2 & " AND hNOTES LIKE '%Changed the EST COMP DATE%'"
                strSQL2 = strSQL2 & " AND hESTJOBTIME>='" & Format(dtpFrom.Value, "MM/dd/yyyy") _
                    & "'"
                strSQL2 = strSQL2 & " AND hESTJOBTIME<='" & Format(dtpTo.Value, "MM/dd/yyyy") _
                    & "'"
                rsITHD.Open(strSQL2, myDad.myConnection, CursorTypeEnum.adOpenStatic)

                'Make sure not an empty recordset
                If rsITHD.RecordCount = 0 Then
                    myPerChanged = 0
                Else
                    ' otherwise find percentage of jobs with new ETA completion dates
                    myPerChanged = (rsITHD.RecordCount / myTotComp) * 100
                End If
                ' Add the Percentage test to the listview
                mylistviewItem.SubItems.Add(Format(myPerChanged, "000.0") & "%")

                rsITHD.Close()

                '_______________________________________________________________________________
                'ADD Complete LISTVIEW row
                '_______________________________________________________________________________
                ' all data has thus been placed within the listview at this stage for this user.
                Me.lviewData.Items.AddRange(New ListViewItem() {mylistviewItem})

            Next
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Displaying Summary Figures.", "Error", False, False)
        End Try

    End Sub

    Private Sub lviewData_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewData.ColumnClick
        'Determine whether the column is the same as the last column clicked.
        If e.Column <> sortColumn Then
            ' Set the sort column to the new Column, and set the sort ascending
            sortColumn = e.Column
            ' A new column always starts ascending. Clicking the same column again flips the
            ' order.
            lviewData.Sorting = SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it.
            If lviewData.Sorting = SortOrder.Ascending Then
                lviewData.Sorting = SortOrder.Descending
            Else
                lviewData.Sorting = SortOrder.Ascending
            End If
        End If

        ' Call the Sort method to manually sort.
        lviewData.Sort()
        ' Set the ListViewItemSorter property to a new 'ListviewItemComparer' object to sort the ListView
        lviewData.ListViewItemSorter = New ListViewItemComparer(e.Column, lviewData.Sorting)
    End Sub
    ''' <summary>
    ''' Compares the text of one subitem column. Numbers and percentages sort correctly only because
    ''' CalcSummary zero-pads them. The default constructor sorts column 0 ascending.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer
        Private order As SortOrder
        Public Sub New()
            col = 0
            order = SortOrder.Ascending
        End Sub
        Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
            col = column
            Me.order = order
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

            Dim returnVal As Integer = -1

            returnVal = [String].Compare(CType(x, ListViewItem).SubItems(col).Text, _
                        CType(y, ListViewItem).SubItems(col).Text)
            ' Negating the result reverses the order for descending.
            If order = SortOrder.Descending Then
                returnVal = returnVal * -1
            End If
            Return returnVal
        End Function
    End Class

    'select based upon the column clicked
    Private Sub SortListView(ByVal Column As Integer)
        ' Switching to another column starts descending. For the same column the current order is
        ' kept.
        If Column <> sortColumn Then
            sortColumn = Column
            lviewData.Sorting = SortOrder.Descending
        End If
        lviewData.Sort()
        lviewData.ListViewItemSorter = New ListViewItemComparer(Column, lviewData.Sorting)
    End Sub

    ''' <summary>
    ''' Sets both pickers to the first and last day of a month. "BackMonth" and "ForwardMonth" move
    ''' one month from dtpFrom. "ThisMonth" first puts today in dtpFrom and then moves 0 months. Any
    ''' other string leaves the direction at 0, which gives the month of dtpFrom.
    ''' </summary>
    Private Sub FindMonth(ByVal myButton As String)
        'finds the start and end month date based upon direction from the dates shown in the date pickers
        Dim myDirection As Integer
        Dim myMonth As Integer
        Dim myYear As Integer
        Dim myStartDay As Integer
        Dim myEndDay As Integer
        Dim myStart As Date
        Dim myEnd As Date
        Dim myFirst As Date
        Dim mySecond As Date

        Try
            If myButton = "ThisMonth" Then
                'put in today date and work out first and last of this month
                dtpFrom.Value = Today
            End If

            If myButton = "BackMonth" Then
                myDirection = -1
            End If
            If myButton = "ForwardMonth" Then
                myDirection = 1
            End If
            ' find the current month
            myMonth = DateAndTime.Month(dtpFrom.Value)
            ' add the month required
            myMonth = myMonth + myDirection
            ' find the year required
            myYear = DateAndTime.Year(dtpFrom.Value)
            ' what if jump to another year with a backward or forward click
            If myMonth = 13 Then
                myMonth = 1
                myYear = myYear + 1
            End If
            If myMonth = 0 Then
                myMonth = 12
                myYear = myYear - 1
            End If
            'find the first day of the chosen month
            myStartDay = 1
            ' find the last day of the chosen month
            myEndDay = System.DateTime.DaysInMonth(myYear, myMonth)
            'put first day in with month and year
            myFirst = New Date(myYear, myMonth, myStartDay)
            ' put second day in with month and year
            mySecond = New Date(myYear, myMonth, myEndDay)
            ' first date of the range
            myStart = myFirst


            ' second date of the range
            myEnd = mySecond

            ' Each assignment fires a ValueChanged handler, so the summary is recalculated once
            ' after dtpFrom changes (with the old dtpTo) and again after dtpTo changes.
            dtpFrom.Value = myStart
            dtpTo.Value = myEnd
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", ex.ToString, "Error", False, False)
        End Try

    End Sub

    Private Sub btnThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThisMonth.Click
        ' find this  month
        FindMonth("ThisMonth")
    End Sub

    Private Sub btnBackMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackMonth.Click
        'finds the start and end month date based upon direction back or forward from the dates shown in the date pickers
        FindMonth("BackMonth")
    End Sub

    Private Sub btnForwardMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForwardMonth.Click
        'finds the start and end month date based upon direction back or forward from the dates shown in the date pickers
        FindMonth("ForwardMonth")
    End Sub

    ''' <summary>
    ''' myDad must be set before this is called, because every query uses its connection.
    ''' </summary>
    Public Sub ITmanageStart()
        Dim rsStatus As New Recordset()
        Dim mySQL As String

        mySQL = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='COMPLETED'"
        rsStatus.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
        ' If no COMPLETED status is found, myCompSYSID stays 0, and every completed/not-completed
        ' split below uses 0.
        Try
            myCompSYSID = rsStatus.Fields("SYSID").Value
        Catch ex As Exception
        End Try
        rsStatus.Close()

        dtpFrom.Value = Today
        dtpTo.Value = Today
        ' The picker changes here run CalcSummary while the combo box is still empty, so nobody is
        ' listed until FindITPeople has run and CalcSummary is called below.
        Me.btnBackMonth.PerformClick()
        'removed difficulty when you switch to a month with less dates.  Eg. March 31 to february.  Month does not exist.
        'Set to show last day of previous month

        ' create listview headings
        ListViewHeadings()
        'Find the IT staff and put names in array and in combo box
        FindITPeople()
        'Calc summary figures for each individual IT staff member
        CalcSummary()
        ' Column 6 is "% Completed On Time". A fresh column sorts descending, so the highest
        ' on-time figures come first.
        SortListView(6)
    End Sub

    Private Sub lviewData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewData.DoubleClick
        CalcIndividual()
    End Sub
    ''' <summary>
    ''' Overall figures for the selected row, with no date filter. If no row is selected,
    ''' SelectedItems(0) fails and the catch shows the error message.
    ''' </summary>
    Private Sub CalcIndividual()
        Dim rsITHD As Recordset
        Dim rsITHD2 As Recordset
        Dim strSQL As String
        Dim myOnTime As Integer
        Dim myPerOnTime, myPerOverdue As Double
        Dim strSQLpart As String
        Dim strSQL2 As String


        'this procedure is called when the listview is double clicked on
        Try
            rsITHD = New Recordset
            rsITHD2 = New Recordset
            strSQLpart = ""
            strSQL2 = ""

            ' find the name details and put in label
            lblName.Text = "Individual Overall Details for " & lviewData.SelectedItems(0).SubItems(1).Text
            'TOTAL JOBS...
            'Create List of the IT people who helpdesk jobs have been given to
            strSQL = "SELECT * FROM s3ITHELPDESK" _
                    & " WHERE hGIVENTO=" & lviewData.SelectedItems(0).Text.ToString
            ' The item text is the hidden SYSID from column 0, not the displayed name.
            rsITHD.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            ' Find total jobs
            lblTotJobs.Text = rsITHD.RecordCount
            rsITHD.Close()
            'TOTAL COMPLETED JOBS...
            'Create List of the IT people who helpdesk jobs have been given 
            'to and which have been completed
            strSQL = "SELECT * FROM s3ITHELPDESK" _
                    & " WHERE hGIVENTO=" & lviewData.SelectedItems(0).Text.ToString _
                    & " AND hSTATUS=" & myCompSYSID.ToString

            rsITHD.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            ' Find total jobs
            lblTotComp.Text = rsITHD.RecordCount
            rsITHD.Close()


            'TOTAL NOT COMPLETED JOBS...
            'Create List of the IT people who helpdesk jobs have been given 
            'to and which have not been completed
            strSQL = "SELECT * FROM s3ITHELPDESK" _
                    & " WHERE hGIVENTO=" & lviewData.SelectedItems(0).Text.ToString _
                    & " AND hSTATUS<>" & myCompSYSID.ToString

            rsITHD.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            ' Find total jobs
            lblTotNotComp.Text = rsITHD.RecordCount
            rsITHD.Close()

            'TOTAL OVER DUE ITEMS...
            '___________________________________________________________________________


            strSQLpart = strSQLpart & " AND hGIVENTO=" & lviewData.SelectedItems(0).Text.ToString
            strSQLpart = strSQLpart & " AND hSTATUS <> " & myCompSYSID.ToString
            ' Unlike the summary, no date range is applied; any uncompleted job estimated before
            ' today counts.
            strSQLpart = strSQLpart & " AND hESTJOBTIME < '" & Format(Now, "MM/dd/yy") & "'"

            'NOTE creating mySQL WHERE clause - get first 4 characters to see if AND has to be replaced by WHERE
            If Mid(strSQLpart, 1, 4) = " AND" Then
                strSQL2 = "WHERE " & Mid(strSQLpart, 5, Len(strSQLpart))
            End If

            'Create List of the IT people who helpdesk jobs have been given 
            'totally find jobs which have gone overdue
            'and have not yet been completed
            'Find all which have an overdue date before now
            ' we loose the age count here, we find actual overdue dates not the current date 

            strSQL = "SELECT * FROM s3ITHELPDESK " & strSQL2
            rsITHD.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)

            ' Find total over Due
            lblTotOverdue.Text = rsITHD.RecordCount
            rsITHD.Close()


            'NOW WE WANT ALL THE FIGURES NEEDED TO FIND OUT THE PERCENTAGE SCORES
            ' FIND NUMBER COMPLETED ON TIME
            myOnTime = 0
            strSQL = "SELECT COUNT(*) as myOnTime" _
            & " FROM s3ITHELPDESK" _
            & " WHERE hSTATUS=" & myCompSYSID.ToString _
            & " AND hGIVENTO=" & lviewData.SelectedItems(0).Text.ToString
            'Complete Jobs that were already completed before the estimated finsih date only
            strSQL = strSQL & " AND (hLASTDATE - hESTJOBTIME <= 0)"

            rsITHD.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)

            ' Find out the On Time complete
            myOnTime = rsITHD.Fields("myOnTime").Value
            ' On-time jobs are all completed jobs, so the total completed count read back from
            ' lblTotComp is above 0 here.
            If myOnTime = 0 Then
                myPerOnTime = 0
            Else
                myPerOnTime = (myOnTime / CInt(lblTotComp.Text)) * 100
            End If
            ' Add the Percentage On Time result to the label
            lblPerOnTime.Text = Format(myPerOnTime, "0.0") & "%"
            rsITHD.Close()
            ' FIND PERCENTAGE OVERDUE
            'Check number of overdue jobs is more than 0
            If CInt(lblTotOverdue.Text) = 0 Then
                myPerOverdue = 0
            Else
                'If number of overall overdue jobs is more than 0 
                'then calculate percentage score for overdue jobs
                myPerOverdue = (CInt(lblTotOverdue.Text) / CInt(lblTotJobs.Text)) * 100
            End If
            ' Add the Percentage overdue to the label
            lblPerOverdue.Text = Format(myPerOverdue, "0.0") & "%"
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Displaying Individual Figures.", "Error", False, False)
        End Try
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        DisplayMonthName()
        CalcSummary()
        SortListView(6)
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        DisplayMonthName()
        CalcSummary()
        SortListView(6)
    End Sub
    ''' <summary>
    ''' Shows a single month name when both pickers fall in the same month and year, otherwise it
    ''' shows a range.
    ''' </summary>
    Private Sub DisplayMonthName()
        Dim myFirst As String
        Dim mySecond As String
        myFirst = Format(dtpFrom.Value, "MMMM yyyy")
        mySecond = Format(dtpTo.Value, "MMMM yyyy")
        If mySecond = myFirst Then
            lblSummary.Text = "Summary Table for " & myFirst
        Else
            lblSummary.Text = "Summary Table for " & myFirst & " to " & mySecond
        End If

    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a missing myMum or a non-numeric Tag does not stop the other
    ''' step.
    ''' </summary>
    Private Sub frmITmanage_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bITmanage = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myHelpString As String
        ' sender is late bound. A control without readable text, or with empty text, falls back to
        ' "Help".
        With sender
            Try
                myHelpString = .text
            Catch ex As Exception
                myHelpString = "Help"
            End Try
            If myHelpString = "" Then myHelpString = "Help"
        End With
        ShowHelp(Me.Name, sender.Name, myDad, myHelpString, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each ctl As Control In ParentCont.Controls
            ' Recurses into child controls first, so every nested control also gets the hover help
            ' handler.
            If ctl.Controls.Count > 0 Then ItterateControls(ctl)
            Try
                AddHandler ctl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
                'ignore the error (probably unsupported object types)
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub

End Class
