' Loads one staff member's record into this detail form and keeps its attendance and weekly-hours
' sections in step. LoadForm runs on form load. It fills the division, department, staff-name and
' outlet combos, and keeps arrDepts, arrayStaffID and arrOutlet in the same order as the combo
' items, so an item's index finds its key. CreateAttendanceTableAndPopGrid turns each
' agHRSTAFFATTENDANCE row for myStaffID into both a grid row and a scheduler appointment, then
' fills the per-type total labels. The weekday checkboxes enable or clear a day's time editors and
' recompute required hours. The methods share myStaffID, mySQLString, myExec and the blnLoading
' flag.
Imports ADODB
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Wizard
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports System.Math

Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the attendance grid and the attendance scheduler from scratch, so it can be called
    ''' again to refresh both. Each database row yields one DataTable row and one appointment that
    ''' carries the same SYSID in a custom field, which links a grid row to its calendar entry.
    ''' </summary>
    Private Sub CreateAttendanceTableAndPopGrid()
        ' create table for staff attendance
        Dim MyAttendanceRecords As Recordset
        Dim myColumn As Data.DataColumn
        Dim myRow As Data.DataRow
        Dim MyDouble() As Double

        Dim MyAppointment As DevExpress.XtraScheduler.Appointment
        Try
            ' Appointments, rows and columns are all cleared first. Without this, calling it again
            ' would duplicate appointments and fail when the columns are added a second time.
            schedStoreStaffAttendance.Appointments.Clear()
            myStaffAttendanceTable.Clear()
            myStaffAttendanceTable.Columns.Clear()
            Dim myArray(1) As Double
            myArray(0) = 0
            myArray(1) = 0
            MyDouble = myArray

            ' create cols
            myColumn = New Data.DataColumn()
            myColumn.ColumnName = "SYSID"
            myColumn.DataType = System.Type.GetType("System.Int64")
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myStaffAttendanceTable.Columns.Add(myColumn)

            myColumn = New Data.DataColumn()
            myColumn.ColumnName = "Type"
            myColumn.DataType = System.Type.GetType("System.String")
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myStaffAttendanceTable.Columns.Add(myColumn)

            myColumn = New Data.DataColumn()
            myColumn.ColumnName = "Start Date"
            myColumn.DataType = System.Type.GetType("System.DateTime")
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myStaffAttendanceTable.Columns.Add(myColumn)

            myColumn = New Data.DataColumn()
            myColumn.ColumnName = "End Date"
            myColumn.DataType = System.Type.GetType("System.DateTime")
            myColumn.ReadOnly = True
            myColumn.Unique = False
            ' End Date allows nulls because rows whose end comes before their start are stored
            ' without an end.
            myColumn.AllowDBNull = True
            myStaffAttendanceTable.Columns.Add(myColumn)

            myColumn = New Data.DataColumn()
            myColumn.ColumnName = "Notes"
            myColumn.DataType = System.Type.GetType("System.String")
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myColumn.AllowDBNull = True
            myStaffAttendanceTable.Columns.Add(myColumn)

            myColumn = New Data.DataColumn()
            myColumn.ColumnName = "Authorised By"
            myColumn.DataType = System.Type.GetType("System.String")
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myStaffAttendanceTable.Columns.Add(myColumn)

            myColumn = New Data.DataColumn()
            myColumn.ColumnName = "Doctors Note"
            myColumn.DataType = System.Type.GetType("System.String")
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myStaffAttendanceTable.Columns.Add(myColumn)

            myColumn = New Data.DataColumn()
            myColumn.ColumnName = "Payed"
            myColumn.DataType = System.Type.GetType("System.String")
            myColumn.ReadOnly = True
            myColumn.Unique = False
            myStaffAttendanceTable.Columns.Add(myColumn)

            MyAttendanceRecords = New Recordset
            ' Doubling single quotes keeps the staff ID a valid SQL string literal; for example,
            ' A'B becomes A''B.
            mySQLString = "SELECT SYSHRSTAFFATTENDANCE, dSTART, dEND, sTYPE, sNOTES, sAUTHORISEDBY, bDOCTORSNOTE, bPAYED FROM agHRSTAFFATTENDANCE WHERE sSTAFFID='" & Replace(myStaffID, "'", "''") & "'"

            ' A keyset cursor is used so RecordCount returns the real row count and the empty
            ' check below works.
            MyAttendanceRecords.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If MyAttendanceRecords.RecordCount > 0 Then
                MyAttendanceRecords.MoveFirst()


                While MyAttendanceRecords.EOF = False

                    MyAppointment = Me.schedStoreStaffAttendance.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)

                    MyAppointment.Start = MyAttendanceRecords.Fields("dSTART").Value()

                    MyAppointment.CustomFields("SYSID") = MyAttendanceRecords.Fields("SYSHRSTAFFATTENDANCE").Value

                    myRow = myStaffAttendanceTable.NewRow
                    myRow.Item("SYSID") = MyAttendanceRecords.Fields("SYSHRSTAFFATTENDANCE").Value
                    myRow.Item("Type") = MyAttendanceRecords.Fields("stype").Value
                    ' Maps the type text to a scheduler label index: Holiday 0, Training 1,
                    ' Illness 2, Maternity/Paternity 4. Any other text, such as Unauthorised,
                    ' falls to 3.
                    Select Case myRow.Item("Type").ToString
                        Case "Holiday"
                            MyAppointment.LabelId = 0
                        Case "Training"
                            MyAppointment.LabelId = 1
                        Case "Illness"
                            MyAppointment.LabelId = 2
                        Case "Maternity/Paternity"
                            MyAppointment.LabelId = 4
                        Case Else
                            MyAppointment.LabelId = 3
                    End Select
                    myRow.Item("Start Date") = MyAttendanceRecords.Fields("dSTART").Value
                    ' When dEND is earlier than dSTART, for example a start of 10:00 and an end of
                    ' 09:00, the grid shows no end date. The appointment's End is then not
                    ' assigned and keeps whatever CreateAppointment gave it.
                    If MyAttendanceRecords.Fields("dEND").Value < MyAttendanceRecords.Fields("dSTART").Value Then
                        myRow.Item("End Date") = DBNull.Value
                    Else
                        myRow.Item("End Date") = MyAttendanceRecords.Fields("dEND").Value
                        MyAppointment.End = MyAttendanceRecords.Fields("dEND").Value
                    End If
                    myRow.Item("Notes") = MyAttendanceRecords.Fields("sNOTES").Value
                    myRow.Item("Authorised By") = MyAttendanceRecords.Fields("sAUTHORISEDBY").Value
                    ' A null doctor's-note flag is shown as False, so the column never holds a
                    ' null.
                    If MyAttendanceRecords.Fields("bDOCTORSNOTE").Value Is DBNull.Value Then
                        myRow.Item("Doctors Note") = False
                    Else
                        myRow.Item("Doctors Note") = MyAttendanceRecords.Fields("bDOCTORSNOTE").Value
                    End If
                    ' A null paid flag becomes the text "False", matching how non-null values land
                    ' in this string column.
                    If Not MyAttendanceRecords.Fields("bPAYED").Value Is DBNull.Value Then
                        myRow.Item("Payed") = MyAttendanceRecords.Fields("bPAYED").Value
                    Else
                        myRow.Item("Payed") = "False"
                    End If


                    myStaffAttendanceTable.Rows.Add(myRow)
                    MyAttendanceRecords.MoveNext()
                    ' The appointment is fully populated before MoveNext, so adding it after the
                    ' cursor moves still uses this row's data.
                    Me.schedStoreStaffAttendance.Appointments.Add(MyAppointment)
                End While
            End If
            MyAttendanceRecords.Close()
            Me.gridStaffAttendance.DataSource = myStaffAttendanceTable
            Me.gridStaffAttendance.RefreshDataSource()
            Me.gridviewStaffAttendance.RefreshData()
            ' SYSID is kept in the table to identify a row but hidden from the user.
            gridviewStaffAttendance.Columns("SYSID").Visible = False
            myUsedEntitle = 0

            ' GetTotalDays is read as an array where element 0 is the total days for the type and
            ' element 1 is the workday part; only element 0 is shown for Unauthorised.
            MyDouble = GetTotalDays("Holiday", myStaffID)
            Me.lblTotHol.Text = MyDouble(0).ToString & " (Of which " & MyDouble(1).ToString & " were workdays)"
            MyDouble = GetTotalDays("Illness", myStaffID)
            Me.lblTotIll.Text = MyDouble(0).ToString & " (Of which " & MyDouble(1).ToString & " were workdays)"
            MyDouble = GetTotalDays("Training", myStaffID)
            Me.lblTotTrain.Text = MyDouble(0).ToString & " (Of which " & MyDouble(1).ToString & " were workdays)"
            MyDouble = GetTotalDays("Maternity/Paternity", myStaffID)
            Me.lblTotMatPat.Text = MyDouble(0).ToString & " (Of which " & MyDouble(1).ToString & " were workdays)"
            MyDouble = GetTotalDays("Unauthorised", myStaffID)
            Me.lblTotUnauth.Text = MyDouble(0).ToString()
        Catch ex As Exception
            ' The recordset may be Nothing or already closed if the failure happened before Open
            ' or after Close, so it is closed only when it is open.
            If MyAttendanceRecords IsNot Nothing AndAlso MyAttendanceRecords.State = ObjectStateEnum.adStateOpen Then
                MyAttendanceRecords.Close()
            End If
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating The Staff Member's Attendance", "Error", False, False)
        End Try
    End Sub

    Private Sub frmHRStaffDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadForm()
    End Sub
    ''' <summary>
    ''' Runs once on load. blnLoading stays True until the last step, so change handlers that check
    ''' it can tell programmatic filling from user edits.
    ''' </summary>
    Private Sub LoadForm()
        ' here we will load the combo boxes with the staff info
        blnLoading = True
        ' Stores the current splitter positions and height in form fields before anything is
        ' filled in.
        iSplit2 = split2.SplitterPosition
        iSplit3 = split3.SplitterPosition
        iHeight = split2.Height
        myExecString = "SELECT vVALUE FROM agHRMAINT WHERE sTYPE='Lunch Req Hours'"
        myExec.CommandText = myExecString
        myExec.Connection = myDad.myOleConnection
        Try
            ' If no setting row exists, ExecuteScalar returns Nothing and dblLunch becomes 0. A
            ' value that cannot convert to Double throws, is swallowed here, and leaves dblLunch
            ' unchanged.
            dblLunch = myExec.ExecuteScalar()
        Catch extr As Exception
            ' no lunch req hours
        End Try

        blnEPhoneChanged = False

        ' A missing staff ID means a new record: the tabs that need an existing staff member are
        ' disabled, and the new record starts enabled.
        If myStaffID Is Nothing Then
            Me.tabpageJobRole.PageEnabled = False
            Me.tabpageTrainingAndDevelopment.PageEnabled = False
            Me.tabpageSicknessAndHolidays.PageEnabled = False
            Me.tabpageClockIn.PageEnabled = False
            chkEnabled.Checked = True
        Else
            Me.tabpageJobRole.PageEnabled = True
            Me.tabpageTrainingAndDevelopment.PageEnabled = True
            Me.tabpageSicknessAndHolidays.PageEnabled = True
            Me.tabpageClockIn.PageEnabled = True
        End If

        Dim MyStaffDetail As Recordset
        MyStaffDetail = New Recordset

        Call PopStaffInfo()
        Me.arrDepts.Clear()
        comboDeptGen.Properties.Items.Clear()
        PopComboList(comboDivision, "s3STAFFDIVISiONS", "DIVISION")
        PopComboList(comboDepartment, "s3STAFFDEPARTMENTS", "DEPARTMENT")
        mySQLString = "SELECT * FROM s3STAFFDEPARTMENTS"
        ' Each department adds a combo item and its SYSID at the same position, so
        ' comboDeptGen.SelectedIndex indexes arrDepts directly.
        MyStaffDetail.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If MyStaffDetail.RecordCount > 0 Then
            While MyStaffDetail.EOF = False
                comboDeptGen.Properties.Items.Add(MyStaffDetail.Fields("DEPARTMENT").Value)
                arrDepts.Add(MyStaffDetail.Fields("SYSID").Value)
                MyStaffDetail.MoveNext()
            End While
        End If
        Call PopStaffHourSchedAndTimes()
        PopRetailOutlets()

        ' The same Recordset object is closed and reopened for the staff list rather than creating
        ' another one.
        MyStaffDetail.Close()
        mySQLString = "SELECT FORENAME + ' ' + SURNAME AS Name, STAFFID FROM    s3STAFF"
        MyStaffDetail.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        arrayStaffID.Clear()
        ' Staff names go into comboLine and their STAFFID into arrayStaffID in matching order, so
        ' the selected index gives the ID.
        If MyStaffDetail.RecordCount > 0 Then
            MyStaffDetail.MoveFirst()
            While MyStaffDetail.EOF = False
                comboLine.Properties.Items.Add(MyStaffDetail.Fields("Name").Value)
                arrayStaffID.Add(MyStaffDetail.Fields("STAFFID").Value)
                MyStaffDetail.MoveNext()
            End While
        End If
        MyStaffDetail.Close()
        If Not blnNew Then
            Dim myRole As String
            ' FixNull is applied to the role before it is compared with "", so the branch below
            ' only runs for a real role.
            myRole = s3GBCode.FixNull(GetDataField("s3STAFF", "ROLE", "STAFFID='" & Replace(myStaffID.ToString, "'", "''") & "'"))
            If Not myRole = "" Then
                lblStartTitle.Text = "Start Date As " & myRole.ToString
                Dim myDateRole As String
                myDateRole = GetDataField("agHRSTAFFDETAIL", "dSTARTROLE", "sSTAFFID='" & Replace(myStaffID.ToString, "'", "''") & "'")
                ' The role start date is preferred. If it is blank, the general start date is
                ' shown instead. Mid keeps the first 10 characters, which drops the time part from
                ' a value laid out as a 10-character date followed by a time.
                If Not myDateRole = "" Then
                    lblStartTitleDate.Text = Mid(myDateRole, 1, 10)
                Else
                    lblStartTitleDate.Text = Mid(GetDataField("agHRSTAFFDETAIL", "dSTART", "sSTAFFID='" & Replace(myStaffID.ToString, "'", "''") & "'"), 1, 10)
                End If
            Else
                lblStartTitle.Text = ""
                lblStartTitleDate.Text = ""
            End If
        Else
            ' A new staff member's start date defaults to the current date and time.
            txtStartDate.Text = Now()
            lblStartTitle.Text = ""
            lblStartTitleDate.Text = ""

        End If
        ' additional section as of eden 2.13.1
        scrollView.Visible = True
        ' Both panels fill the same area, and only one is visible at a time; the form opens with
        ' the view panel shown and the edit panel hidden.
        scrollView.Dock = DockStyle.Fill
        scrollEdit.Visible = False
        scrollEdit.Dock = DockStyle.Fill

        ' Pay is calculated after every field is loaded, and blnLoading is cleared only
        ' afterwards.
        CalcRateOfPay()
        blnLoading = False
    End Sub
    Private Sub PopRetailOutlets()
        ' populates the array with the sales outlets
        mySQLString = "SELECT SYSID,NAME FROM s3SALESOUTLETS ORDER BY NAME"
        Dim MyOutlet As New Recordset
        MyOutlet.Open(mySQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        ' ReDim with RecordCount as the upper bound gives RecordCount + 1 elements; the loop fills
        ' indexes 0 to RecordCount - 1 in the same order as comboOutlet, sorted by name. With no
        ' outlets the array has one empty element.
        ReDim arrOutlet(MyOutlet.RecordCount)
        If MyOutlet.RecordCount > 0 Then
            MyOutlet.MoveFirst()
            For iAloop = 0 To MyOutlet.RecordCount - 1
                comboOutlet.Properties.Items.Add(MyOutlet.Fields("NAME").Value)
                arrOutlet(iAloop).SYSID = MyOutlet.Fields("SYSID").Value
                arrOutlet(iAloop).Name = MyOutlet.Fields("NAME").Value
                MyOutlet.MoveNext()
            Next

        End If
        MyOutlet.Close()
    End Sub
    ''' <summary>
    ''' Appends every value of one field from one table to the combo without clearing it first. The
    ''' table and field names are placed into the SQL text as given, and the field name is also used
    ''' to read each value.
    ''' </summary>
    Private Sub PopComboList(ByVal myCombo As DevExpress.XtraEditors.ComboBoxEdit, ByVal myTable As String, ByVal myField As String)
        Dim MyStaffDetail As Recordset
        Dim myString As String

        myString = "SELECT " & myField & " FROM " & myTable

        MyStaffDetail = New Recordset

        MyStaffDetail.Open(myString, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If MyStaffDetail.RecordCount > 0 Then
            MyStaffDetail.MoveFirst()
            While MyStaffDetail.EOF = False
                myCombo.Properties.Items.Add(MyStaffDetail.Fields(myField).Value)
                MyStaffDetail.MoveNext()
            End While
        End If
        MyStaffDetail.Close()
    End Sub

    Private Sub schedStaffHours_CustomDrawDayHeader(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.CustomDrawObjectEventArgs) Handles schedStaffHours.CustomDrawDayHeader
        ' this should change the appearance of the default day headings to weekday strings eg. 01 will become "Monday"
        Dim MyHeader As DevExpress.XtraScheduler.Drawing.DayHeader
        Dim myStrDay As String
        MyHeader = e.ObjectInfo
        ' Only captions starting with "0" are rewritten. The first two characters pick the
        ' weekday, for example a caption starting "03" becomes Wednesday; a caption such as "08"
        ' becomes empty, and others are drawn unchanged.
        If MyHeader.Caption.StartsWith("0") Then
            myStrDay = Mid(MyHeader.Caption.ToString, 1, 2)

            MyHeader.Caption = ""
            Select Case myStrDay
                Case "01"
                    MyHeader.Caption = "Monday"
                Case "02"
                    MyHeader.Caption = "Tuesday"
                Case "03"
                    MyHeader.Caption = "Wednesday"
                Case "04"
                    MyHeader.Caption = "Thursday"
                Case "05"
                    MyHeader.Caption = "Friday"
                Case "06"
                    MyHeader.Caption = "Saturday"
                Case "07"
                    MyHeader.Caption = "Sunday"
            End Select
        End If
        ' Drawing the default header with the new caption and then setting Handled stops the
        ' scheduler from drawing the header a second time.
        e.DrawDefault()
        e.Handled = True
    End Sub
    Private Sub chkDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMonday.CheckedChanged, chkTuesday.CheckedChanged, chkWednesday.CheckedChanged, chkThursday.CheckedChanged, chkFriday.CheckedChanged, chkSaturday.CheckedChanged, chkSunday.CheckedChanged
        ' this enables/disables the day's time fields

        Dim myDay As String
        Dim timestart, timeFin As DevExpress.XtraEditors.TimeEdit
        Dim timestartLunch, timeFinLunch As DevExpress.XtraEditors.TimeEdit
        Dim timestartFlex, timeFinFlex As DevExpress.XtraEditors.TimeEdit

        Try
            ' Nothing happens until a week is selected in comboWeek.
            If comboWeek.SelectedIndex >= 0 Then


                ' The day is taken from the sender's name: characters 4 to 6 of chkMonday give
                ' "Mon". A checkbox whose name does not match leaves the editors Nothing; the next
                ' access then throws and is reported by the Catch.
                myDay = Mid(sender.name.ToString, 4, 3)
                timestart = Nothing
                timeFin = Nothing
                timestartLunch = Nothing
                timeFinLunch = Nothing
                timestartFlex = Nothing
                timeFinFlex = Nothing

                Select Case myDay
                    Case "Mon"
                        timestart = timeStartMonday
                        timeFin = timeFinMonday
                        timestartLunch = timeLunchStartMonday
                        timeFinLunch = timeLunchFinMonday
                        timestartFlex = timeFlexStartMonday
                        timeFinFlex = timeFlexFinMonday
                    Case "Tue"
                        timestart = timeStartTuesday
                        timeFin = timeFinTuesday
                        timestartLunch = timeLunchStartTuesday
                        timeFinLunch = timeLunchFinTuesday
                        timestartFlex = timeFlexStartTuesday
                        timeFinFlex = timeFlexFinTuesday
                    Case "Wed"
                        timestart = timeStartWednesday
                        timeFin = timeFinWednesday
                        timestartLunch = timeLunchStartWednesday
                        timeFinLunch = timeLunchFinWednesday
                        timestartFlex = timeFlexStartWednesday
                        timeFinFlex = timeFlexFinWednesday
                    Case "Thu"
                        timestart = timeStartThursday
                        timeFin = timeFinThursday
                        timestartLunch = timeLunchStartThursday
                        timeFinLunch = timeLunchFinThursday
                        timestartFlex = timeFlexStartThursday
                        timeFinFlex = timeFlexFinThursday

                    Case "Fri"
                        timestart = timeStartFriday
                        timeFin = timeFinFriday
                        timestartLunch = timeLunchStartFriday
                        timeFinLunch = timeLunchFinFriday
                        timestartFlex = timeFlexStartFriday
                        timeFinFlex = timeFlexFinFriday

                    Case "Sat"
                        timestart = timeStartSaturday
                        timeFin = timeFinSaturday
                        timestartLunch = timeLunchStartSaturday
                        timeFinLunch = timeLunchFinSaturday
                        timestartFlex = timeFlexStartSaturday
                        timeFinFlex = timeFlexFinSaturday

                    Case "Sun"
                        timestart = timeStartSunday
                        timeFin = timeFinSunday
                        timestartLunch = timeLunchStartSunday
                        timeFinLunch = timeLunchFinSunday
                        timestartFlex = timeFlexStartSunday
                        timeFinFlex = timeFlexFinSunday
                End Select
                ' Unchecking a day resets all six of its times to midnight. blnLoading is raised
                ' during the reset, as LoadForm does, and dropped afterwards.
                If sender.checked = False Then
                    blnLoading = True
                    timestart.Time = "00:00:00"
                    timestartLunch.Time = "00:00:00"
                    timeFinLunch.Time = "00:00:00"
                    timeFin.Time = "00:00:00"
                    timestartFlex.Time = "00:00:00"
                    timeFinFlex.Time = "00:00:00"
                    blnLoading = False
                End If
                ' All six editors follow the checkbox, so a day can only be edited while it is
                ' ticked.
                timestart.Enabled = sender.checked
                timeFin.Enabled = sender.checked
                timestartLunch.Enabled = sender.checked
                timeFinLunch.Enabled = sender.checked
                timestartFlex.Enabled = sender.checked
                timeFinFlex.Enabled = sender.checked
                If comboWeek.SelectedIndex >= 0 Then
                    ' Required hours are recalculated and the schedule array updated after every
                    ' change, so the label and the stored schedule match the checkboxes.
                    dblReqHours = CalcReqHours()
                    Me.lblReqHours.Text = "Req. Hours: " & dblReqHours.ToString()
                    UpdateSchedArray()
                End If
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Updating Staff Hours", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the UPDATE from raw pieces: myNewValue is inserted verbatim, so callers must supply
    ''' any quotes themselves, for example 'text' for a string column. myWhere must be a complete
    ''' condition. ExecuteScalar runs the statement and its result is discarded.
    ''' </summary>
    Private Sub UpdateField(ByVal myTable As String, ByVal myfield As String, ByVal myNewValue As String, ByVal myWhere As String)
        ' changes value in database
        Dim MyString As String
        MyString = "UPDATE " & myTable & " SET " & myfield & " = " & myNewValue & " WHERE " & myWhere
        myExec.CommandText = MyString
        myExec.Connection = myDad.myOleConnection
        myExec.ExecuteScalar()
    End Sub
End Class
