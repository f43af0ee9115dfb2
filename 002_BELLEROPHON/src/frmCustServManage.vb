' Builds a customer-service performance report from the s3CUSTSERVICE table, showing one row per
' staff member for the date range set in dtpFrom and dtpTo. FormStart must run first: it loads the
' id of the COMPLETED status into myCompSYSID, sets the previous month as the range, loads the
' staff into arrCUSTSERVPEOPLE and the combo box, then fills and sorts the list. Changing either
' date picker, directly or through the month buttons, reruns CalcSummary and sorts again by the
' on-time column. Double-clicking a row shows all-time figures for that person in the labels, and
' hovering over any control raises help.
Imports ADODB

Public Class frmCustServManage
    ''' <summary>
    ''' One staff row; entry i of arrCUSTSERVPEOPLE matches item i of cboxCustServPeople, and
    ''' CalcSummary relies on that match.
    ''' </summary>
    Private Structure CUSTSERVPEOPLE
        Friend SYSID As Long
        Friend FORENAME As String
        Friend SURNAME As String
    End Structure

    ''' <summary>
    ''' Filled by FindCustServPeople and read by CalcSummary, which uses the combo box item count as
    ''' its loop bound.
    ''' </summary>
    Dim arrCUSTSERVPEOPLE() As CUSTSERVPEOPLE
    ''' <summary>
    ''' -1 means no column has been sorted yet, so the first click on any column counts as a new
    ''' column.
    ''' </summary>
    Dim sortColumn As Integer = -1
    ''' <summary>
    ''' SYSID of the COMPLETED status, loaded in FormStart; every completed or not-completed query
    ''' compares cSTATUS with it. It stays 0 if that lookup fails.
    ''' </summary>
    Dim myCompSYSID As Integer
    ''' <summary>
    ''' Set by GetUsername and used when the staff list is limited to the current user's own row.
    ''' </summary>
    Dim myForename As String
    Dim mySurname As String

    ''' <summary>
    ''' Sorts list rows by the text of one subitem. Numbers are compared as text, so the zero-padded
    ''' "000" and "000.0" formats in CalcSummary keep text order equal to numeric order: "007" sorts
    ''' before "012", but "7" would sort after "12".
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        Private order As SortOrder

        ''' <summary>
        ''' Defaults to column 0, ascending.
        ''' </summary>
        Public Sub New()
            col = 0
            order = SortOrder.Ascending
        End Sub

        Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
            col = column
            Me.order = order
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
           Implements IComparer.Compare

            Dim returnVal As Integer = -1
            ' Both arguments must be ListViewItems that have a subitem at index col, or the cast
            ' or the index throws.
            returnVal = String.Compare(CType(x, ListViewItem).SubItems(col).Text, _
                                       CType(y, ListViewItem).SubItems(col).Text)

            ' Determine whether the sort order is descending.
            If (order = SortOrder.Descending) Then
                ' Invert the value returned by String.Compare.
                returnVal *= -1
            End If
            Return returnVal
        End Function
    End Class

    Public myMum As frmBellerophon

    ''' <summary>
    ''' Paints a diagonal gradient from white to the shared stdCRed/stdCGreen/stdCBlue colour over
    ''' the base background. On Error Resume Next lets painting go on if building or drawing the
    ''' brush fails.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)

        On Error Resume Next


        Dim MyBrush As Drawing2D.LinearGradientBrush = _
                New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is set, the gradient is skipped and only the base background remains.
        If Not bRemote Then
            e.Graphics.FillRectangle(MyBrush, Me.ClientRectangle)
        End If
        ' The brush is disposed on both paths, including when nothing was drawn.
        MyBrush.Dispose()
    End Sub


    Public MainForm As Form
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Clears the parent's bCustServManage flag, then removes this screen's entry through
    ''' DelUserScreen using the form's Tag. Each step has its own Try so a failure in the first does
    ''' not skip the second.
    ''' </summary>
    Private Sub frmCustServManage_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Disposed
        Try
            myMum.bCustServManage = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on Load, despite its name, and applies Skin through an Object reference to the form.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Load
        Dim ff As Object = Me
        Skin(ff)
    End Sub

    ''' <summary>
    ''' Column 0 has width 0, so SYSID stays hidden but remains the item Text that CalcIndividual
    ''' queries by. Column index 6 here is "% Completed On Time", the column that SortListView(6)
    ''' uses.
    ''' </summary>
    Private Sub ListViewHeadings()
        Try
            lviewData.Columns.Clear()
            lviewData.Columns.Add("SYSID", 0, HorizontalAlignment.Left)
            lviewData.Columns.Add("Name", 110, HorizontalAlignment.Left)
            lviewData.Columns.Add("Total Jobs", 70, HorizontalAlignment.Left)
            lviewData.Columns.Add("Total Complete", 90, HorizontalAlignment.Left)
            lviewData.Columns.Add("Total Not Complete", 115, HorizontalAlignment.Left)
            lviewData.Columns.Add("Total Overdue", 90, HorizontalAlignment.Left)
            lviewData.Columns.Add("% Completed On Time", 130, HorizontalAlignment.Left)
            lviewData.Columns.Add("% Overdue", 75, HorizontalAlignment.Left)
            lviewData.Columns.Add("% Complete Est Date Changed", 170, HorizontalAlignment.Left)
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", ex.ToString, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the name of myDad.UserId. Str gives non-negative numbers a leading space, which the
    ''' SQL accepts. On failure the message is shown and the names keep their earlier values
    ''' (Nothing on the first run). Finally closes the recordset in both cases.
    ''' </summary>
    Sub GetUsername()
        Dim rsTemp As New ADODB.Recordset
        Try
            Dim mySQL As String = "SELECT FORENAME,SURNAME from s3STAFF WHERE USERID=" & Str(myDad.UserId)
            rsTemp.Open(mySQL, myDad.myConnection)
            myForename = rsTemp.Fields("FORENAME").Value
            mySurname = rsTemp.Fields("SURNAME").Value
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "User Name Not Found", "Error")
            Exit Sub
        Finally
            If rsTemp.State = ObjectStateEnum.adStateOpen Then rsTemp.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Fills the combo box and arrCUSTSERVPEOPLE together, in the same order, with the staff that
    ''' CalcSummary reports on.
    ''' </summary>
    Private Sub FindCustServPeople()
        Dim i As Integer
        Dim rsSearch As ADODB.Recordset
        Dim lRow As Long
        Dim mySQL As String
        Dim myName As String

        Try

            GetUsername()

            rsSearch = New ADODB.Recordset

            ' At a SecClear of 8 or more, lists all enabled SALES OFFICE and DISPATCH staff by
            ' forename. Below that, lists only the row matching the user's own forename and
            ' surname, so the summary shows just them.
            If myDad.SecClear >= 8 Then
                mySQL = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,ENABLED FROM s3STAFF " & _
                    "LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE " & _
                "(s3STAFFDEPARTMENTS.DEPARTMENT = 'SALES OFFICE' OR s3STAFFDEPARTMENTS.DEPARTMENT = 'DISPATCH') AND " & _
                   "ENABLED='True' " & _
                     "ORDER BY FORENAME"
            Else
                'this user
                mySQL = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,ENABLED FROM s3STAFF " & _
                    "LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE " & _
                "(s3STAFFDEPARTMENTS.DEPARTMENT = 'SALES OFFICE' OR s3STAFFDEPARTMENTS.DEPARTMENT = 'DISPATCH') AND " & _
                   "ENABLED ='True' " & _
                        "AND FORENAME='" & Replace(myForename, "'", "''") & "' AND SURNAME='" & Replace(mySurname, "'", "''") & "'"
            End If


            ' A static cursor is opened so that RecordCount gives the real row count; a
            ' forward-only cursor would report -1.
            rsSearch.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            lRow = rsSearch.RecordCount
            ' With no matching rows the combo stays empty, so the CalcSummary loop runs zero
            ' times.
            cboxCustServPeople.Items.Clear()
            If rsSearch.RecordCount > 0 Then
                rsSearch.MoveFirst()
                ReDim arrCUSTSERVPEOPLE(CInt(lRow))
                For i = 0 To CInt(lRow - 1)
                    arrCUSTSERVPEOPLE(i).SYSID = rsSearch.Fields("SYSID").Value
                    arrCUSTSERVPEOPLE(i).FORENAME = rsSearch.Fields("FORENAME").Value
                    arrCUSTSERVPEOPLE(i).SURNAME = rsSearch.Fields("SURNAME").Value
                    myName = arrCUSTSERVPEOPLE(i).FORENAME & " " & arrCUSTSERVPEOPLE(i).SURNAME
                    ' Names are added in upper case, in the same order as the array entries.
                    cboxCustServPeople.Items.Add(UCase(myName))
                    rsSearch.MoveNext()
                Next i
            End If
            rsSearch.Close()
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error In Customer Services Staff Lookup.", "Error")
        End Try
    End Sub

    ''' <summary>
    ''' For each person, runs separate queries limited to cGIVENTO and the cESTJOBDATE range, then
    ''' adds one nine-column row. Example: 20 jobs, 10 completed, 8 of those on time, 5 overdue
    ''' gives "080.0%" on time (8/10) and "025.0%" overdue (5/20).
    ''' </summary>
    Private Sub CalcSummary()
        Dim i As Integer
        Dim rsSearch As ADODB.Recordset
        Dim rsSearch2 As ADODB.Recordset
        Dim myWhere As String = ""
        Dim myWhere2 As String = ""
        Dim myOverDue As Integer
        Dim myPerOverdue As Double
        Dim myPerCompOnTime As Integer
        Dim mySQL As String
        Dim myFigure As Double
        Dim lRowTotal As Long
        Dim lRowStatus As Long
        Dim lRowNotComplete As Long
        Dim lRowOverdue As Long
        Dim myListItems As ListViewItem
        Dim myEstDateChanged As Double

        Try

            rsSearch = New ADODB.Recordset
            rsSearch2 = New ADODB.Recordset

            myWhere = ""
            myWhere2 = ""
            lviewData.Items.Clear()

            ' The bound comes from the combo item count, which is correct only because
            ' FindCustServPeople fills the combo and the array together.
            For i = 0 To cboxCustServPeople.Items.Count - 1
                ' SYSID becomes the item Text, which is shown in the hidden column 0.
                myListItems = New ListViewItem(CStr(arrCUSTSERVPEOPLE(i).SYSID), 0) 'Create the List view Item

                myListItems.SubItems.Add(UCase(arrCUSTSERVPEOPLE(i).FORENAME) & " " & UCase(arrCUSTSERVPEOPLE(i).SURNAME))  'Add the rest of the subitems

                'Count the total number of jobs assigned
                mySQL = "SELECT * " & _
                        "FROM s3CUSTSERVICE " & _
                        "WHERE cGIVENTO=" & CStr(arrCUSTSERVPEOPLE(i).SYSID)
                ' The range includes both end dates, which are sent as MM/dd/yyyy string literals.
                ' The same bounds are repeated in every query below.
                mySQL = mySQL & " AND cESTJOBDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "'"
                mySQL = mySQL & " AND cESTJOBDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'"
                rsSearch.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                lRowTotal = rsSearch.RecordCount
                ' "000" pads counts to three digits, e.g. 7 becomes "007", so that text sorting
                ' works.
                myListItems.SubItems.Add(Format(lRowTotal, "000"))
                rsSearch.Close()

                'Count the total jobs completed
                mySQL = "SELECT * " & _
                        "FROM s3CUSTSERVICE " & _
                        "WHERE cGIVENTO=" & CStr(arrCUSTSERVPEOPLE(i).SYSID) & " AND cSTATUS=" & myCompSYSID.ToString
                mySQL = mySQL & " AND cESTJOBDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "'"
                mySQL = mySQL & " AND cESTJOBDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'"
                rsSearch.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                lRowStatus = rsSearch.RecordCount

                myListItems.SubItems.Add(Format(lRowStatus, "000"))
                rsSearch.Close()

                'Count the total not completed
                mySQL = "SELECT * " & _
                       "FROM s3CUSTSERVICE " & _
                       "WHERE cGIVENTO=" & CStr(arrCUSTSERVPEOPLE(i).SYSID) & " AND cSTATUS<>" & myCompSYSID.ToString
                mySQL = mySQL & " AND cESTJOBDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "'"
                mySQL = mySQL & " AND cESTJOBDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'"
                rsSearch.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                lRowNotComplete = rsSearch.RecordCount

                myListItems.SubItems.Add(Format(lRowNotComplete, "000"))
                rsSearch.Close()

                'Work out the total overdue
                myWhere = ""
                ' Overdue means not completed, inside the range, and with an estimated date before
                ' today.
                myWhere = myWhere & " AND cGIVENTO = " & CStr(arrCUSTSERVPEOPLE(i).SYSID)
                myWhere = myWhere & " AND cSTATUS <> " & myCompSYSID.ToString
                myWhere = myWhere & " AND cESTJOBDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "'"
                myWhere = myWhere & " AND cESTJOBDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'"
                myWhere = myWhere & " AND cESTJOBDATE <'" & Format(Now(), "MM/dd/yyyy") & "'"

                ' The clause is built with a leading " AND". Mid from position 5 removes that and
                ' "WHERE " is put in front, so " AND cGIVENTO = 5 ..." becomes "WHERE  cGIVENTO =
                ' 5 ...".
                If Mid(myWhere, 1, 4) = " AND" Then
                    myWhere2 = ""
                    myWhere2 = "WHERE " & Mid(myWhere, 5, Len(myWhere))
                End If

                myOverDue = 0
                mySQL = "SELECT COUNT(*) as myOverdue " & _
                        "FROM s3CUSTSERVICE " & _
                        myWhere2
                rsSearch.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                ' COUNT(*) returns a single row, so a default cursor is enough here.
                myOverDue = rsSearch.Fields("myOverdue").Value
                lRowOverdue = myOverDue
                myListItems.SubItems.Add(Format(lRowOverdue, "000"))
                rsSearch.Close()

                'Work out the percentage completed on time
                myPerCompOnTime = 0
                mySQL = "SELECT COUNT(*) as myOnTime FROM s3CUSTSERVICE WHERE cGIVENTO=" & CStr(arrCUSTSERVPEOPLE(i).SYSID) & " AND cSTATUS=" & myCompSYSID.ToString
                mySQL = mySQL & " AND cESTJOBDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "'"
                mySQL = mySQL & " AND cESTJOBDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'"
                ' On time means the last update date is not later than the estimated job date,
                ' with the difference worked out by the database.
                mySQL = mySQL & " AND (cLASTUPDDATE - cESTJOBDATE <= 0)"
                rsSearch.Open(mySQL, myDad.myConnection)
                myPerCompOnTime = rsSearch.Fields("myOnTime").Value

                If myPerCompOnTime = 0 Then
                    myFigure = 0
                Else
                    ' The divisor is the completed count. On-time rows are a subset of completed
                    ' rows, so a non-zero numerator means a non-zero divisor.
                    myFigure = ((myPerCompOnTime / lRowStatus) * 100)
                End If

                myListItems.SubItems.Add(Format(myFigure, "000.0") & "%")
                rsSearch.Close()

                'Work out the percentage remaining overdue
                If myOverDue = 0 Then
                    myPerOverdue = 0
                Else
                    ' Overdue rows are a subset of all rows in the range, so lRowTotal is at least
                    ' myOverDue here.
                    myPerOverdue = ((myOverDue / lRowTotal) * 100)
                End If

                myListItems.SubItems.Add(Format(myPerOverdue, "000.0") & "%")

                'Work out % Complete Est Date Changed
                mySQL = "SELECT * " & _
                        "FROM s3CUSTSERVICE " & _
                        "WHERE cGIVENTO=" & CStr(arrCUSTSERVPEOPLE(i).SYSID)
                mySQL = mySQL & " AND cSTATUS=" & myCompSYSID.ToString
                ' Counts completed jobs whose notes contain this phrase. The percentage is taken
                ' over all completed jobs in the range.
                mySQL = mySQL & " AND cNOTES LIKE '%Changed the EST COMP DATE%'"
                mySQL = mySQL & " AND cESTJOBDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "'"
                mySQL = mySQL & " AND cESTJOBDATE<='" & Format(dtpTo.Value, "MM/dd/yyyy") & "'"

                rsSearch.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
                If rsSearch.RecordCount = 0 Then
                    myEstDateChanged = 0
                Else
                    myEstDateChanged = (CDbl(rsSearch.RecordCount) / CDbl(lRowStatus)) * 100
                End If

                myListItems.SubItems.Add(Format(myEstDateChanged, "000.0") & "%")
                rsSearch.Close()

                ' The row is added only after all nine columns are filled. An exception at any
                ' step ends the whole loop at the Catch.
                lviewData.Items.AddRange(New ListViewItem() {myListItems})
            Next i


        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Displaying Summary Figures.", "Error")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' A new column starts ascending, and clicking the same column again reverses the order. The
    ''' comparer is built from the resulting Sorting value.
    ''' </summary>
    Private Sub lviewData_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewData.ColumnClick

        ' Determine whether the column is the same as the last column clicked.
        If e.Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = e.Column
            ' Set the sort order to ascending by default.
            lviewData.Sorting = Windows.Forms.SortOrder.Ascending
        Else
            ' Determine what the last sort order was and change it.
            If lviewData.Sorting = Windows.Forms.SortOrder.Ascending Then
                lviewData.Sorting = Windows.Forms.SortOrder.Descending
            Else
                lviewData.Sorting = Windows.Forms.SortOrder.Ascending
            End If
        End If

        ' Call the sort method to manually sort.
        lviewData.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object.
        lviewData.ListViewItemSorter = New ListViewItemComparer(e.Column, lviewData.Sorting)

    End Sub

    ''' <summary>
    ''' A new column starts descending, so FormStart and date changes show the highest on-time
    ''' percentage first. The same column keeps its current Sorting.
    ''' </summary>
    Private Sub SortListView(ByVal Column As Integer)
        If Column <> sortColumn Then
            ' Set the sort column to the new column.
            sortColumn = Column
            ' Set the sort order to ascending by default.
            lviewData.Sorting = SortOrder.Descending
        End If
        ' Call the sort method to manually sort.
        lviewData.Sort()
        ' Set the ListViewItemSorter property to a new ListViewItemComparer
        ' object.
        lviewData.ListViewItemSorter = New ListViewItemComparer(Column, _
                                                   lviewData.Sorting)
    End Sub

    ''' <summary>
    ''' Sets dtpFrom and dtpTo to the first and last day of a month relative to dtpFrom. From any
    ''' January date, BackMonth gives month 0, which rolls to December of the previous year, 1 to
    ''' 31.
    ''' </summary>
    Private Sub FindMonth(ByVal myButton As String)
        Dim myChangeMonth As Integer
        Dim myStartMonth As Integer
        Dim myStartYear As Integer
        Dim myStartDay As Integer
        Dim myEndDay As Integer
        Dim myStartDateString As DateTime
        Dim myEndDateString As DateTime
        Dim myStartDate As Date
        Dim myEndDate As Date

        Try

            ' ThisMonth resets dtpFrom to today with a change of 0. That assignment already raises
            ' ValueChanged before the range is set.
            If myButton = "ThisMonth" Then dtpFrom.Value = Today
            If myButton = "BackMonth" Then myChangeMonth = -1
            If myButton = "ForwardMonth" Then myChangeMonth = 1

            myStartMonth = Month(dtpFrom.Value)
            myStartMonth += myChangeMonth
            myStartYear = Year(dtpFrom.Value)
            If myStartMonth = 13 Then
                myStartMonth = 1
                myStartYear += 1
            End If

            If myStartMonth = 0 Then
                myStartMonth = 12
                myStartYear -= 1
            End If

            myStartDay = 1
            ' DaysInMonth accounts for leap years, e.g. 29 for February in a leap year.
            myEndDay = Date.DaysInMonth(myStartYear, myStartMonth)
            myStartDateString = New Date(myStartYear, myStartMonth, myStartDay)
            myEndDateString = New Date(myStartYear, myStartMonth, myEndDay)
            myStartDate = myStartDateString.Date
            myEndDate = myEndDateString.Date
            ' Each assignment raises that picker's ValueChanged, so the summary is worked out
            ' again after each one.
            dtpFrom.Value = myStartDate
            dtpTo.Value = myEndDate

        Catch ex As Exception
            cMsgBox("Ok", "Cancel", ex.ToString, "Error")
        End Try

    End Sub

#Region "Button Events"

    Private Sub btnThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThisMonth.Click
        FindMonth("ThisMonth")
    End Sub

    Private Sub btnBackMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackMonth.Click
        FindMonth("BackMonth")
    End Sub

    Private Sub btnForwardMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForwardMonth.Click
        FindMonth("ForwardMonth")
    End Sub

#End Region

    ''' <summary>
    ''' Runs in a fixed order: status id, date range, headings, people, summary, sort. CalcSummary
    ''' depends on myCompSYSID and on the people list being loaded.
    ''' </summary>
    Public Sub FormStart()
        Dim rsTemp As New Recordset
        Dim mySQL As String
        mySQL = "SELECT SYSID FROM s3CUSTSERVICESTATUS WHERE cSTATUS='COMPLETED'"
        rsTemp.Open(mySQL, myDad.myConnection)
        Try
            myCompSYSID = rsTemp.Fields("SYSID").Value
        Catch ex As Exception

        End Try
        rsTemp.Close()

        dtpFrom.Value = Today
        dtpTo.Value = Today
        ' Runs FindMonth("BackMonth") so the starting range is the whole previous month. The
        ' ValueChanged runs triggered here find an empty combo and add no rows.
        btnBackMonth.PerformClick()

        ListViewHeadings()
        FindCustServPeople()
        CalcSummary()
        SortListView(6) 'Sort by % Completed On Time
    End Sub

    ''' <summary>
    ''' Opens the all-time figures for the selected row.
    ''' </summary>
    Private Sub lviewData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewData.DoubleClick
        CalcIndividual()
    End Sub

    ''' <summary>
    ''' Shows all-time figures, with no date range, for the selected row, queried by the hidden
    ''' SYSID in the item Text. With no row selected, SelectedItems(0) throws and the error message
    ''' is shown.
    ''' </summary>
    Private Sub CalcIndividual()
        Dim rsSearch As Recordset
        Dim rsSearch2 As Recordset
        Dim myWhere As String = ""
        Dim myWhere2 As String = ""
        Dim myOnTimeCount As Integer
        Dim myCompOnTime As Double
        Dim myOverDue As Double
        Dim mySQL As String

        Try
            rsSearch2 = New Recordset
            rsSearch = New Recordset
            myWhere = ""
            myWhere2 = ""

            lblName.Text = "Individual Overall Details for " & lviewData.SelectedItems(0).SubItems(1).Text

            'GIVENTO
            mySQL = "SELECT * FROM s3CUSTSERVICE WHERE cGIVENTO=" & CStr(lviewData.SelectedItems(0).Text)
            rsSearch2.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            lblTotJobs.Text = CStr(rsSearch2.RecordCount)
            rsSearch2.Close()

            'COMPLETED
            mySQL = "SELECT * FROM s3CUSTSERVICE WHERE cGIVENTO=" & CStr(lviewData.SelectedItems(0).Text) & " AND cSTATUS=" & myCompSYSID.ToString
            rsSearch2.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            lblTotComp.Text = CStr(rsSearch2.RecordCount)
            rsSearch2.Close()

            mySQL = "SELECT * FROM s3CUSTSERVICE WHERE cGIVENTO=" & CStr(lviewData.SelectedItems(0).Text) & " AND cSTATUS<>" & myCompSYSID.ToString
            rsSearch2.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            lblTotNotComp.Text = CStr(rsSearch2.RecordCount)
            rsSearch2.Close()

            'Total Overdue
            myWhere = myWhere & " AND cGIVENTO=" & CStr(lviewData.SelectedItems(0).Text)
            myWhere = myWhere & " AND cSTATUS <> " & myCompSYSID.ToString
            myWhere = myWhere & " AND cESTJOBDATE < '" & Format(Now(), "MM/dd/yyyy") & "'"

            If Mid(myWhere, 1, 4) = " AND" Then
                myWhere2 = "WHERE " & Mid(myWhere, 5, Len(myWhere))
            End If

            mySQL = "SELECT * " & _
                    "FROM s3CUSTSERVICE " & _
                    myWhere2
            rsSearch2.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenStatic)
            lblTotOverdue.Text = CStr(rsSearch2.RecordCount)
            rsSearch2.Close()

            'Percentage Complete On Time
            myOnTimeCount = 0
            mySQL = "SELECT COUNT(*) as myOnTime FROM s3CUSTSERVICE WHERE cSTATUS=" & myCompSYSID.ToString & " AND cGIVENTO=" & CStr(lviewData.SelectedItems(0).Text)
            mySQL = mySQL & " AND (cLASTUPDDATE - cESTJOBDATE <= 0)"
            rsSearch2.Open(mySQL, myDad.myConnection)
            myOnTimeCount = rsSearch2.Fields("myOnTime").Value
            ' Divides by the completed count, read back from lblTotComp. On-time rows are
            ' completed rows, so a non-zero count means a non-zero divisor.
            If myOnTimeCount = 0 Then myCompOnTime = 0 Else myCompOnTime = (myOnTimeCount / CInt(lblTotComp.Text)) * 100
            lblPerOnTime.Text = Format(myCompOnTime, "0.0") & "%"
            rsSearch2.Close()


            If CInt(lblTotOverdue.Text) = 0 Then
                myOverDue = 0
            Else
                ' Divides the overdue count by the total jobs, both read back from the labels
                ' filled above.
                myOverDue = (CInt(lblTotOverdue.Text) / CInt(lblTotJobs.Text)) * 100
            End If
            lblPerOverdue.Text = Format(myOverDue, "0.0") & "%"
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Displaying Individual Figures.", "Error")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' A change to either picker updates the heading, recalculates every row, and sorts again by
    ''' the on-time column.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        DisplayMonthName()
        CalcSummary()
        SortListView(6) 'Sort by % Completed On Time
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        DisplayMonthName()
        CalcSummary()
        SortListView(6) 'Sort by % Completed On Time
    End Sub

    ''' <summary>
    ''' Shows a single month when both dates fall in the same month and year, and otherwise shows a
    ''' from-to range.
    ''' </summary>
    Private Sub DisplayMonthName()
        Dim myFromStart As String
        Dim myToStart As String

        myFromStart = Format(dtpFrom.Value, "MMMM yyyy")
        myToStart = Format(dtpTo.Value, "MMMM yyyy")

        If myToStart = myFromStart Then
            lblSummary.Text = "Summary Table for " & myFromStart
        Else
            lblSummary.Text = "Summary Table for " & myFromStart & " to " & myToStart
        End If


    End Sub

    Private Sub CopyListInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyListInfoToolStripMenuItem.Click
        CopyListViewToClipboard(lviewData)
    End Sub

    ''' <summary>
    ''' Uses the hovered control's Text as the help title, falling back to "Help" when there is no
    ''' Text or it is empty. sender is late-bound, so Name and Text are looked up at run time.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim myStr As String
        Try
            myStr = sender.text
        Catch
            myStr = "Help"
        End Try
        If myStr = "" Then myStr = "Help"

        Call ShowHelp(Me.Name, sender.Name, myDad, myStr, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, handling the children before the control itself, and
    ''' attaches DoHelp to MouseHover at every level. Each call adds the handlers again.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim f As Control
        Dim ctl As IEnumerator
        ctl = ParentCont.Controls.GetEnumerator
        Do While ctl.MoveNext
            f = ctl.Current
            If f.Controls.Count > 0 Then
                ItterateControls(f)
            End If
            Try
                AddHandler f.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Loop
    End Sub

    ''' <summary>
    ''' Load is also handled by frmBlank_Activated, so skinning and the help hookup both run when
    ''' the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
