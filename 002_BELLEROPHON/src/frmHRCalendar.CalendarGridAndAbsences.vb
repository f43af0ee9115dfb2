' Drives an HR calendar grid in which each row is one month, columns "1" to "31" hold per-day
' values, and a marker row flagged IsNewYear follows every December to label the next year.
' BuildCalendarTable defines the columns once. BuildCalendarGrid fills month rows for a date range
' and keeps an unfilled copy in tableBackup, and PopCalendarGrid is then called with the focused
' staff member's ID; scrolling near either end adds months and repeats that call. Selection
' handlers drop cells that are not real dates. GetStaffWeek, CheckTimeStart and CheckTimeFin read
' the staff rota from agHRSTAFFHOURS, caching the rota length and week-1 start in WeeksInIt and
' myStart until another staff row is focused.
Imports System.Math
Imports DevExpress.XtraScheduler


Partial Public Class frmHRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub gridviewCalendar_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles gridviewCalendar.CustomDrawRowIndicator
        ' Handles with no data row behind them keep the grid's default indicator text.
        If Not gridviewCalendar.GetDataRow(e.RowHandle) Is Nothing Then
            Dim d As Date
            Dim i As Integer

            d = gridviewCalendar.GetDataRow(e.RowHandle)("Date")

            ' The indicator shows the row's month name, and the same name is stored in the
            ' form-level myPrevMonth.
            Select Case d.Month
                Case 1
                    e.Info.DisplayText = "January"
                    myPrevMonth = "January"
                Case 2
                    e.Info.DisplayText = "February"
                    myPrevMonth = "February"
                Case 3
                    e.Info.DisplayText = "March"
                    myPrevMonth = "March"
                Case 4
                    e.Info.DisplayText = "April"
                    myPrevMonth = "April"
                Case 5
                    e.Info.DisplayText = "May"
                    myPrevMonth = "May"
                Case 6
                    e.Info.DisplayText = "June"
                    myPrevMonth = "June"
                Case 7
                    e.Info.DisplayText = "July"
                    myPrevMonth = "July"
                Case 8
                    e.Info.DisplayText = "August"
                    myPrevMonth = "August"
                Case 9
                    e.Info.DisplayText = "September"
                    myPrevMonth = "September"
                Case 10
                    e.Info.DisplayText = "October"
                    myPrevMonth = "October"
                Case 11
                    e.Info.DisplayText = "November"
                    myPrevMonth = "November"
                Case 12
                    ' Each December row is followed by an IsNewYear marker row. A row flagged
                    ' IsNewYear is the marker and shows the following year in bold.
                    If gridviewCalendar.GetDataRow(e.RowHandle)("IsNewYear") = True Then
                        e.Info.DisplayText = (CDate(gridviewCalendar.GetDataRow(e.RowHandle)("Date")).Year + 1).ToString()
                        ' The marker row's year label is drawn bold and one point larger than the
                        ' current indicator font.
                        e.Info.Appearance.Font = New System.Drawing.Font(e.Info.Appearance.Font.FontFamily.Name, e.Info.Appearance.Font.Size + 1, FontStyle.Bold, GraphicsUnit.Point)
                    Else
                        e.Info.DisplayText = "December"
                    End If

                    myPrevMonth = "December"

            End Select
        End If
    End Sub

    Private Sub gridviewCalendar_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles gridviewCalendar.SelectionChanged
        ' On a single-cell add, GetSelectedCells(row) returns the columns selected in that row.
        If e.Action = ComponentModel.CollectionChangeAction.Add Then
            Dim cells() As DevExpress.XtraGrid.Columns.GridColumn
            Dim sDate As String
            Dim [cDate] As String

            Dim iCount As Integer

            cells = gridviewCalendar.GetSelectedCells(e.ControllerRow)
            iCount = 0

            Dim bEnd As Boolean = False

            ' The loop stops at the first cell that is not a real date, so at most one cell is
            ' unselected per add.
            Do While iCount < cells.Length And bEnd = False
                If gridviewCalendar.GetDataRow(e.ControllerRow)("IsNewYear") = False Then
                    sDate = gridviewCalendar.GetDataRow(e.ControllerRow)("Date").ToString
                    ' Columns 1 to 31 have AbsoluteIndex equal to their day, and Mid(...,3) drops
                    ' the two-digit day of a day-first date string. For a row dated 01/02/2023,
                    ' column 30 gives "30/02/2023 ...", which IsDate rejects.
                    [cDate] = CStr(cells(iCount).AbsoluteIndex) + Mid(sDate, 3)
                    If IsDate([cDate]) Then iCount += 1 Else bEnd = True
                Else
                    bEnd = True
                End If

            Loop

            ' cells(iCount) is where the loop stopped; on the marker row that is the first
            ' selected cell.
            If bEnd Then gridviewCalendar.UnselectCell(e.ControllerRow, cells(iCount))

        ElseIf e.Action = ComponentModel.CollectionChangeAction.Refresh Then

            ' A Refresh action, such as a range or drag selection, is checked cell by cell across
            ' all rows.
            Dim cells() As DevExpress.XtraGrid.Views.Base.GridCell
            Dim iCount As Integer
            Dim cell As DevExpress.XtraGrid.Views.Base.GridCell
            Dim sDate As String
            Dim [cDate] As String

            cells = gridviewCalendar.GetSelectedCells()

            iCount = 0
            Dim bCanStart As Boolean = False

            Do While iCount < cells.Length
                cell = cells(iCount)
                bCanStart = False

                ' Marker rows are never selectable; other cells are unselected when their day does
                ' not exist in that month.
                If gridviewCalendar.GetDataRow(cell.RowHandle)("IsNewYear") = False Then
                    sDate = gridviewCalendar.GetDataRow(cell.RowHandle)("Date").ToString
                    [cDate] = CStr(cell.Column.AbsoluteIndex) + Mid(sDate, 3)
                    If Not IsDate([cDate]) Then bCanStart = True

                Else
                    bCanStart = True

                End If

                If bCanStart Then gridviewCalendar.UnselectCell(cell)

                iCount += 1

            Loop

        End If

    End Sub

    Private Sub gridviewCalendar_ShownEditor(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridviewCalendar.ShownEditor
    End Sub

    Private Sub gridviewCalendar_TopRowChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridviewCalendar.TopRowChanged
        Dim iTopRow As Integer
        iTopRow = gridviewCalendar.TopRowIndex

        Dim gInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridViewInfo = gridviewCalendar.GetViewInfo()
        Dim iRowsDisplayed As Integer = gInfo.RowsInfo.Count

        ' Reaching row 0 prepends the month before the first row, so the calendar grows backwards
        ' as the user scrolls up.
        If iTopRow = 0 Then
            'First visible row is the first in the table

            Dim years As Date = CType(tableCalendar.Rows(0)("Date"), Date).AddMonths(-1)

            ' When the new month is December, the marker is inserted at 0 first, so after the
            ' month is also inserted at 0 the order is December, then marker.
            If years.Month = 12 Then
                Dim drNewYear As DataRow
                drNewYear = tableCalendar.NewRow
                drNewYear("Date") = years
                drNewYear("IsNewYear") = True

                tableCalendar.Rows.InsertAt(drNewYear, 0)

            End If

            Dim drNew As DataRow
            drNew = tableCalendar.NewRow
            drNew("Date") = years
            drNew("IsNewYEar") = False

            tableCalendar.Rows.InsertAt(drNew, 0)

            ' The grid is repopulated for the focused staff member; myStaffTable is indexed by the
            ' staff grid's row handle.
            PopCalendarGrid(myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("StaffID"))
            gridviewCalendar.RefreshData()
            ' Moving the top off row 0 means a further scroll up reaches row 0 again and adds
            ' another month.
            gridviewCalendar.TopRowIndex = 1

        ElseIf iTopRow + iRowsDisplayed > gridviewCalendar.RowCount - 5 Then


            ' Within five rows of the end, one month is appended after the last row.
            Dim drNew As DataRow
            Dim years As Date
            Dim drNewYear As DataRow

            drNew = tableCalendar.NewRow
            years = CType(tableCalendar.Rows(gridviewCalendar.RowCount - 1)("Date"), Date)

            ' The last row may be a December marker, whose Date is December, so AddMonths(1) still
            ' gives January. The grid's last row index is used as the table index.
            years = tableCalendar.Rows(gridviewCalendar.RowCount - 1)("Date").AddMonths(1)

            drNew("Date") = years
            drNew("IsNewYEar") = False

            tableCalendar.Rows.InsertAt(drNew, tableCalendar.Rows.Count)

            ' A new December gets its marker row straight after it, as in BuildCalendarGrid.
            If years.Month = 12 Then
                drNewYear = tableCalendar.NewRow
                drNewYear("Date") = years
                drNewYear("IsNewYear") = True
                tableCalendar.Rows.InsertAt(drNewYear, tableCalendar.Rows.Count)


            End If

            PopCalendarGrid(myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("StaffID"))

            gridviewCalendar.RefreshData()

        End If

    End Sub

    Private Sub bttnChangeView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnChangeView.Click
    End Sub

    Private Sub CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIn.CheckedChanged, chkHol.CheckedChanged, chkIll.CheckedChanged, chkMatPat.CheckedChanged, chkTrain.CheckedChanged, chkUnauth.CheckedChanged, chkWorkSched.CheckedChanged
        ' Each of these seven check boxes only repaints the calendar grid; no data changes.
        gridCalendar.Refresh()
    End Sub
    Private Sub XtraTabControl1_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs)

        ' Nothing is rebuilt while no staff row is focused.
        If gridViewStaff.FocusedRowHandle < 0 Then Exit Sub

        ' The range runs from the 1st of the first row's month to a day in the last row's month.
        ' For a last row dated 01/03/2024, AddMonths(1).AddDays(-1) is 31/03/2024, so the end is
        ' the 31st. Strings are built day-first.
        BuildCalendarGrid(CDate("01/" + CDate(gridviewCalendar.GetDataRow(0)("Date")).Month.ToString + "/" + CDate(gridviewCalendar.GetDataRow(0)("Date")).Year.ToString), _
                            CDate(CDate(gridviewCalendar.GetDataRow(gridviewCalendar.RowCount - 1)("Date")).AddMonths(1).AddDays(-1).Day.ToString + "/" + CDate(gridviewCalendar.GetDataRow(gridviewCalendar.RowCount - 1)("Date")).Month.ToString + "/" + CDate(gridviewCalendar.GetDataRow(gridviewCalendar.RowCount - 1)("Date")).Year.ToString))

        PopCalendarGrid(CStr(myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("StaffID")))
        gridCalendar.Refresh()
        ' Scrolls so roughly one screen of 28-pixel rows sits at the bottom: a working height of
        ' 1040 gives Round(37.14) = 37, so the top is RowCount - 37.
        gridviewCalendar.TopRowIndex = CInt(gridviewCalendar.RowCount - Round(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 28))
    End Sub
    Private Sub BuildCalendarTable()
        Dim dcColumn As DataColumn

        '<date>
        dcColumn = New DataColumn
        ' Date is column 0, so each day column's index matches its day number, which the selection
        ' handlers rely on.
        dcColumn.Caption = "Date"
        dcColumn.ColumnName = "Date"
        dcColumn.DataType = System.Type.GetType("System.DateTime")
        tableCalendar.Columns.Add(dcColumn)

        '<days>
        For iAloop = 1 To 31
            dcColumn = New DataColumn
            dcColumn.Caption = iAloop.ToString
            dcColumn.ColumnName = iAloop.ToString
            dcColumn.DataType = System.Type.GetType("System.String")
            tableCalendar.Columns.Add(dcColumn)
        Next

        ' IsNewYear is added last, at index 32, after the 31 day columns.
        dcColumn = New DataColumn
        dcColumn.Caption = "IsNewYear"
        dcColumn.ColumnName = "IsNewYear"
        dcColumn.DataType = System.Type.GetType("System.Boolean")
        tableCalendar.Columns.Add(dcColumn)

    End Sub
    ''' <summary>
    ''' The myStart parameter hides the form's cached myStart field inside this method.
    ''' </summary>
    Private Sub BuildCalendarGrid(ByVal myStart As Date, ByVal myEnd As Date)
        Dim drCalRow As DataRow

        tableCalendar.Rows.Clear()

        iAloop = 0

        ' Each month is offset from myStart itself, so the day does not drift. From 31/01 the rows
        ' are 31/01, 29/02 or 28/02, then 31/03. A row is added while its date is not after myEnd.
        Do While myStart.AddMonths(iAloop) <= myEnd
            drCalRow = tableCalendar.NewRow()
            drCalRow("Date") = myStart.AddMonths(iAloop)
            drCalRow("IsNewYEar") = False
            tableCalendar.Rows.Add(drCalRow)

            ' Every December row is followed by an IsNewYear marker carrying the same date.
            If myStart.AddMonths(iAloop).Month = 12 Then
                drCalRow = tableCalendar.NewRow()
                drCalRow("Date") = myStart.AddMonths(iAloop)
                drCalRow("IsNewYear") = True
                tableCalendar.Rows.Add(drCalRow)

            End If

            iAloop += 1
        Loop

        'First bind to gridControl
        gridCalendar.DataSource = tableCalendar

        ' Columns exist only after binding creates them from the table; hiding Date and IsNewYear
        ' leaves the 31 day columns.
        If gridviewCalendar.Columns.Count > 0 Then
            gridviewCalendar.Columns("Date").Visible = False
            gridviewCalendar.Columns("IsNewYear").Visible = False
        End If

        For iAloop = 0 To gridviewCalendar.Columns.Count - 1
            gridviewCalendar.Columns(iAloop).Width = 22
        Next

        ' The snapshot holds the month rows before any PopCalendarGrid call. RemoveAll restores
        ' it, so months added later by scrolling are not in it.
        tableBackup = tableCalendar.Copy

    End Sub
    Private Sub gridViewStaff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridViewStaff.Click
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then

        End If
    End Sub
    ''' <summary>
    ''' Negative handles such as group rows are ignored.
    ''' </summary>
    Private Sub gridViewStaff_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridViewStaff.FocusedRowChanged
        If e.FocusedRowHandle < 0 Then Exit Sub

        ' Clearing the cache makes the next GetStaffWeek call re-read rota length and week-1 start
        ' for the newly focused staff member.
        WeeksInIt = Nothing
        myStart = Nothing

        ' Loads five years of months up to today, each row keeping today's day of month.
        BuildCalendarGrid(Now.AddYears(-5), Now)
        PopCalendarGrid(CStr(myStaffTable.Rows(e.FocusedRowHandle)("StaffID")))
        GetStaffDays(CStr(myStaffTable.Rows(e.FocusedRowHandle)("StaffID")))
        ' Shows the latest months, using 50 pixels per row: a working height of 1000 gives a top
        ' row of RowCount - 20.
        gridviewCalendar.TopRowIndex = CInt(gridviewCalendar.RowCount - Round(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height / 50))

    End Sub

    ''' <summary>
    ''' Returns dStart's date with the scheduled start time for that weekday and rota week, or
    ''' dStart unchanged when the hours field is null.
    ''' </summary>
    Private Function CheckTimeStart(ByVal dStart As Date) As Date
        Dim tmpStart As Object
        ' The field name is built from the weekday, such as Monday giving dMONSTART. The rota week
        ' is embedded in the SQL, while the staff ID binds to the single "?".
        tmpStart = GetDate("d" + UCase(Mid(dStart.DayOfWeek.ToString, 1, 3)) + "START", "agHRSTAFFHOURS", "sSTAFFID=? AND iWEEK=" + GetStaffWeek(myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("StaffID"), dStart).ToString, myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("StaffID"))
        If Not tmpStart Is DBNull.Value Then
            ' The first ten characters of dStart's string keep its date, and characters from 11
            ' onward of the stored value supply its time.
            Return CDate(Mid(dStart.ToString, 1, 10) + Mid(tmpStart.ToString, 11))
        Else
            Return dStart
        End If
    End Function

    ''' <summary>
    ''' Mirrors CheckTimeStart, using the weekday's ...FIN column for the scheduled finish time.
    ''' </summary>
    Private Function CheckTimeFin(ByVal dFin As Date) As Date
        Dim tmpFin As Object
        tmpFin = GetDate("d" + UCase(Mid(dFin.DayOfWeek.ToString, 1, 3)) + "FIN", "agHRSTAFFHOURS", "sSTAFFID=? AND iWEEK=" + GetStaffWeek(myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("StaffID"), dFin).ToString, myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("StaffID"))
        If Not tmpFin Is DBNull.Value Then
            Return CDate(Mid(dFin.ToString, 1, 10) + Mid(tmpFin.ToString, 11))
        Else
            Return dFin
        End If
    End Function

    ''' <summary>
    ''' Returns the first column of the first row, DBNull when that value is null. Values bind to
    ''' "?" markers in order.
    ''' </summary>
    Private Function GetDate(ByVal sField As String, ByVal sTable As String, ByVal sWhere As String, ByVal ParamArray oValues() As Object) As Object
        Dim cmdCommand As OleDb.OleDbCommand
        Dim sGetDateQuery As String

        sGetDateQuery = "SELECT " + sField + " FROM " + sTable + " WHERE " + sWhere

        cmdCommand = New OleDb.OleDbCommand
        cmdCommand.CommandText = sGetDateQuery
        cmdCommand.Connection = myDad.myOleConnection
        For Each oValue As Object In oValues
            ' OleDb binds by position, so the generated names p0, p1 and so on only need to be
            ' distinct.
            cmdCommand.Parameters.AddWithValue("p" & cmdCommand.Parameters.Count.ToString, oValue)
        Next

        Return (cmdCommand.ExecuteScalar)

    End Function
    ''' <summary>
    ''' When blnTxt is True, an absence already exists, so only an error message is shown. Otherwise
    ''' frmHRAbsence opens modally with the dates, cells, mode and this form as myMum.
    ''' </summary>
    Private Sub ShowAbsenceDialog(ByVal myStart As Date, ByVal myFinish As Date, ByVal blnTxt As Boolean, ByVal arrCells As ArrayList, ByVal sType As String)
        Dim frm_Absence As frmHRAbsence

        If Not blnTxt Then
            frm_Absence = New frmHRAbsence
            frm_Absence.dStart = myStart
            frm_Absence.dFinish = myFinish
            frm_Absence.arrCells = arrCells
            frm_Absence.myDad = myDad
            frm_Absence.myMum = Me
            frm_Absence.sType = sType

            frm_Absence.ShowDialog()

        Else
            ' Spans of more than one day get the plural wording; start and finish on consecutive
            ' days count as 1 and get the singular.
            If DateDiff(DateInterval.DayOfYear, myStart, myFinish) > 1 Then
                s3GBCode.cMsgBoxOK("OK", "The selected staff member already has one or more absences logged on these dates.", "Error", False, False)
            Else
                s3GBCode.cMsgBoxOK("OK", "The selected staff member already has an absence logged on this date.", "Error", False, False)
            End If

        End If

    End Sub
    Private Sub RemoveAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveAllToolStripMenuItem.Click
        ' cMsgBox returning 1 is treated as the Yes button.
        If s3GBCode.cMsgBox("Yes", "No", "This will permanently remove all of " + myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("Forename") + " " + myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("Surname") + "'s  absences. Continue?", "Remove All", False, False) = 1 Then
            Dim sBackupSQL As String
            Dim cmdCommand As OleDb.OleDbCommand
            Dim iTopRow As Integer

            sBackupSQL = "DELETE FROM agHRSTAFFATTENDANCE WHERE sSTAFFID =?"

            cmdCommand = New OleDb.OleDbCommand
            cmdCommand.Connection = myDad.myOleConnection
            cmdCommand.CommandText = sBackupSQL
            cmdCommand.Parameters.AddWithValue("sSTAFFID", myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("StaffID"))

            ' Every attendance row for this staff ID is deleted, regardless of the visible date
            ' range.
            cmdCommand.ExecuteNonQuery()
            iTopRow = gridviewCalendar.TopRowIndex
            ' tableCalendar becomes a new copy of the backup, so the grid must be rebound before
            ' repopulating. The saved top row keeps the scroll position.
            tableCalendar = tableBackup.Copy
            gridCalendar.DataSource = tableCalendar
            PopCalendarGrid(myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("StaffID"))
            gridviewCalendar.TopRowIndex = iTopRow

        End If
    End Sub
    Private Sub RemoveSelectionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveSelectedToolStripMenuItem.Click
        If s3GBCode.cMsgBox("Yes", "No", "This will permanentley remove the selected attendance information for " + myStaffTable.Rows(gridViewStaff.FocusedRowHandle)("Name") + ". Continue?", "Remove Selected", False, False) = 1 Then

        End If
    End Sub

    Private Sub EditAbsenceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditAbsenceToolStripMenuItem.Click
        Dim rsGeneral As New ADODB.Recordset
        Try
            Dim dDate As Date

            ' The focused column's caption is its day number, joined to the row's date without its
            ' day; a day that does not exist in that month makes CDate throw and lands in the
            ' Catch.
            dDate = CDate(gridviewCalendar.FocusedColumn.Caption & Mid(tableCalendar.Rows(gridviewCalendar.FocusedRowHandle)("Date"), 3))

            ' Dates are written as MM/dd/yyyy literals, and single quotes in the staff ID are
            ' doubled. The query finds any absence whose start-to-end span covers the clicked day.
            mySQLString = "SELECT * FROM agHRSTAFFATTENDANCE WHERE dSTART<='" & Format(dDate, "MM/dd/yyyy") & "' AND dEND>='" & Format(dDate, "MM/dd/yyyy") & "' AND sSTAFFID='" & Replace(myStaffTable.Rows(gridViewStaff.FocusedRowHandle).Item("StaffID").ToString, "'", "''") & "'"

            ' A keyset cursor gives a usable RecordCount, which the next check depends on.
            rsGeneral.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rsGeneral.RecordCount > 0 Then
                rsGeneral.MoveFirst()

                ' When spans overlap, only the first matching record is opened, in Edit mode with
                ' an empty cell list.
                ShowAbsenceDialog(CDate(rsGeneral.Fields("dSTART").Value), _
                                  CDate(rsGeneral.Fields("dEND").Value), _
                                  False, New ArrayList, _
                                  "Edit")

            End If
            rsGeneral.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error retrieving the staff attendance information.", "Error", False, False)
        Finally
            ' Closes the recordset only if it is still open, such as after an exception before the
            ' Close in the Try.
            If (rsGeneral.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsGeneral.Close()
        End Try
    End Sub

    Public Function GetStaffWeek(ByVal StaffID As String, ByVal myDate As Date) As Integer
        'This function takes a date and returns the week number for the given week

        Dim cmdCom As New OleDb.OleDbCommand
        Dim myQuery As String = ""
        Dim myWeeks As Long = 0

        Dim myDays As Long
        Dim myDivisor As Double
        Dim dDayStart As DayOfWeek

        Dim myWeek As Integer
        'To determine how many weeks are on a given rota run:
        'Subtract one from the other, and divide by 7. Take
        'the non-decimal component from the divisor.

        ' First, check the number of rows in agHRSTAFFHOURS for the given staff member.
        ' Take any top week that is greater than the number of rows, and subtract the
        ' greatest number above the top week that is less than the number of rows as
        ' a multiple (e.g. if there are 6 rows in agHRSTAFFHOURS and the top week is 10,
        ' take 6 as the multiple and 10-6 as the difference)
        ' If the difference = 0, set difference to top week

        If WeeksInIt Is Nothing Then
            ' The number of agHRSTAFFHOURS rows for the staff member is used as the rota length in
            ' weeks.
            myQuery = "SELECT COUNT(sSTAFFID) FROM agHRSTAFFHOURS WHERE sSTAFFID=?"

            cmdCom.CommandText = myQuery
            cmdCom.Parameters.AddWithValue("sSTAFFID", If(StaffID, ""))
            cmdCom.Connection = myDad.myOleConnection

            WeeksInIt = s3GBCode.FixNullDbl(cmdCom.ExecuteScalar)

            ' The same command is reused, so the sSTAFFID parameter added earlier still binds to
            ' this query's "?".
            myQuery = "SELECT dWEEKSTART FROM agHRSTAFFHOURS WHERE sSTAFFID=? AND iWEEK=1"

            cmdCom.CommandText = myQuery
            cmdCom.Connection = myDad.myOleConnection

            ' ExecuteScalar gives Nothing when there is no week-1 row and DBNull when its date is
            ' null; both lead to week 0.
            myStart = cmdCom.ExecuteScalar()

        End If

        myWeek = 0

        If Not myStart Is Nothing Then

            If Not myStart Is DBNull.Value Then
                Dim myMon
                myMon = Nothing

                ' Moves myDate back to its Monday: Wednesday 17/01/2024 becomes Monday 15/01/2024.
                Select Case myDate.DayOfWeek
                    Case DayOfWeek.Monday
                        myMon = myDate
                    Case DayOfWeek.Tuesday
                        myMon = myDate.AddDays(-1)
                    Case DayOfWeek.Wednesday
                        myMon = myDate.AddDays(-2)
                    Case DayOfWeek.Thursday
                        myMon = myDate.AddDays(-3)
                    Case DayOfWeek.Friday
                        myMon = myDate.AddDays(-4)
                    Case DayOfWeek.Saturday
                        myMon = myDate.AddDays(-5)
                    Case DayOfWeek.Sunday
                        myMon = myDate.AddDays(-6)
                End Select

                ' Days from the week-1 start to that Monday; with a start of 01/01/2024 that is
                ' 14, so myDivisor is 2.
                myDays = (DateDiff(DateInterval.DayOfYear, CDate(myStart), CDate(myMon)))
                myDivisor = myDays / 7

                ' A rota with no rows returns week 0, which also avoids dividing by zero below.
                If WeeksInIt <> 0 Then
                    ' The week is the whole weeks modulo the rota length, plus one. With 3
                    ' rows: 0 days gives week 1; 21 days gives 3 - 3*1 + 1 = 1; 7 days gives
                    ' week 2; -7 days gives -1 - 3*(-1) + 1 = 3. A week-1 start that is not a
                    ' Monday leaves a fraction, which is rounded first.
                    myWeek = Round(myDivisor) - (WeeksInIt * Floor(Round(myDivisor) / WeeksInIt)) + 1
                Else
                    myWeek = 0
                End If

            End If
        Else
            myWeek = 0
        End If

        Return myWeek

    End Function

    Private Sub SplitContainerControl1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkBtnnDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBtnnDetail.CheckedChanged
        pnlCalDetail.Visible = chkBtnnDetail.Checked
    End Sub

    Private Sub gridCalendar_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridCalendar.SizeChanged
        'Here we need to see if the cell width is larger than the min width. If so, use column autowidth
        If gridviewCalendar.Columns.Count > 0 Then
            ' Each day column needs 22 pixels. A width of 700 with a 60-pixel indicator gives
            ' 640/31 ≈ 20.6, so auto-width is off and the grid scrolls sideways; at 800 it is
            ' about 23.9 and columns stretch to fill.
            If (gridCalendar.Width - gridviewCalendar.IndicatorWidth) / 31 < 22 Then
                gridviewCalendar.OptionsView.ColumnAutoWidth = False
            Else
                gridviewCalendar.OptionsView.ColumnAutoWidth = True
            End If

        End If

    End Sub

End Class
