' Shows one staff member's absences in two views: DisplayStaffCalendar fills the schedStoreAttend
' scheduler with appointments read from agHRSTAFFATTENDANCE, and the CustomDrawCell handler
' colours the day cells of gridviewCalendar by a two-letter code. Both read the same type check
' boxes: for the scheduler they narrow the SQL query, and for the grid they decide whether a code
' gets its colour. Attendance rows stored under staff ID -1 apply to everyone and are repeated
' once a year, from the staff member's start date up to now. Grid cells with no code are looked up
' in agHRSTAFFHOURS for the staff member focused in gridViewStaff, and are given an IN or WS code
' as they are drawn.
Option Explicit On
Imports DevExpress


Partial Public Class frmHRCalendar
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    Private Sub DisplayStaffCalendar(ByVal StaffID As String)
        Dim OleDbCom As New OleDb.OleDbCommand
        ' Clearing first means each call replaces what the scheduler shows rather than adding to
        ' it.
        Me.schedStoreAttend.Appointments.Clear()

        Dim myRecordset As ADODB.Recordset
        ' Builds one bracketed OR group from the ticked boxes. For example, Illness and Holiday
        ' give "AND ( sTYPE='Illness'  OR sTYPE='Holiday'  )". With nothing ticked the condition
        ' stays empty, so every type is shown. chkIn and chkWorkSched play no part in this filter.
        Dim condition As String = ""
        If chkUnauth.Checked Then
            If condition = "" Then
                condition = "AND ( sTYPE='Unauthorised' "
            Else
                condition = condition & " OR sTYPE='Unauthorised' "
            End If
        End If
        If chkIll.Checked Then
            If condition = "" Then
                condition = "AND ( sTYPE='Illness' "
            Else
                condition = condition & " OR sTYPE='Illness' "
            End If
        End If
        If chkTrain.Checked Then
            If condition = "" Then
                condition = "AND ( sTYPE='Training' "
            Else
                condition = condition & " OR sTYPE='Training' "
            End If
        End If
        If chkHol.Checked Then
            If condition = "" Then
                condition = "AND ( sTYPE='Holiday' "
            Else
                condition = condition & " OR sTYPE='Holiday' "
            End If
        End If
        If chkMatPat.Checked Then
            If condition = "" Then
                condition = "AND ( sTYPE='Maternity/Paternity' "
            Else
                condition = condition & " OR sTYPE='Maternity/Paternity' "
            End If
        End If
        ' Closes the bracket opened by the first ticked type.
        If condition <> "" Then
            condition = condition & " )"
        End If

        ' lastAttend is the staff member's dSTART from the detail table. It sets the lowest year
        ' for the shared -1 rows and is skipped below when it is DBNull.
        mySQLString = "SELECT dSTART FROM agHRSTAFFDETAIL WHERE sSTAFFID='" & Replace(StaffID, "'", "''") & "'"
        OleDbCom.CommandText = mySQLString
        OleDbCom.Connection = myDad.myOleConnection
        Dim lastAttend As Object
        lastAttend = OleDbCom.ExecuteScalar
        'Get regular attendance
        mySQLString = "SELECT sSTAFFID, dSTART, dEND, sTYPE, sNOTES, sNAME, bPAYED FROM agHRSTAFFATTENDANCE WHERE (sSTAFFID='" & Replace(StaffID, "'", "''") & "' OR sSTAFFID='-1') " & condition & " ORDER BY SYSHRSTAFFATTENDANCE"

        myRecordset = New ADODB.Recordset
        ' A keyset cursor is opened so that RecordCount gives a real count for the check below.
        myRecordset.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Dim dStartString As String
        If myRecordset.RecordCount > 0 Then
            myRecordset.MoveFirst()
            dStartString = Nothing
            Do Until myRecordset.EOF
                ' dStartString is taken from the first record only, whatever its staff ID. Its
                ' year is used to re-date the shared rows below.
                If dStartString Is Nothing Then
                    dStartString = (myRecordset.Fields("dSTART").Value).ToString
                End If
                ' Maps the type text to scheduler labels 1 to 5. Any other type keeps label 0.
                Dim labID As Integer = 0
                Dim [type] As String
                [type] = myRecordset.Fields("sTYPE").Value.ToString
                If [type] = "Unauthorised" Then labID = 1
                If [type] = "Illness" Then labID = 2
                If [type] = "Training" Then labID = 3
                If [type] = "Holiday" Then labID = 4
                If [type] = "Maternity/Paternity" Then labID = 5
                ' Shared rows (staff ID -1) are yearly entries and are expanded into one
                ' appointment per year.
                If FixNull(myRecordset.Fields("sSTAFFID").Value) = "-1" Then
                    Dim h As Integer = 0
                    Dim dStart As Date
                    Dim dEnd As Date
                    dEnd = myRecordset.Fields("dEND").Value
                    ' When the end falls later in the year than the first record's start, the year
                    ' in the stored text is swapped for dStartString's year. The first six
                    ' characters (for example "25/12/") and everything from character 11 on are
                    ' kept. This relies on the text being laid out as dd/MM/yyyy followed by the
                    ' time.
                    If dEnd.DayOfYear > CDate(dStartString).DayOfYear Then
                        dStart = CDate(Mid(myRecordset.Fields("dSTART").Value, 1, 6) & CDate(dStartString).Year.ToString & Mid(myRecordset.Fields("dSTART").Value, 11))
                        dEnd = CDate(Mid(myRecordset.Fields("dEND").Value, 1, 6) & CDate(dStartString).Year.ToString & Mid(myRecordset.Fields("dEND").Value, 11))
                    Else
                        dStart = CDate(myRecordset.Fields("dSTART").Value)
                        dEnd = CDate(myRecordset.Fields("dEND").Value)
                    End If
                    'Set Year lowerbound
                    If Not lastAttend Is DBNull.Value Then
                        If CDate(dStart.Day.ToString & "/" & dStart.Month.ToString & "/" & CDate(lastAttend).Year.ToString) < CDate(lastAttend) Then
                            dEnd = CDate(dEnd.Day.ToString & "/" & dEnd.Month.ToString & "/" & CDate(lastAttend).AddYears(1 + DateDiff(DateInterval.Year, dStart, dEnd)).Year.ToString)
                            dStart = CDate(dStart.Day.ToString & "/" & dStart.Month.ToString & "/" & CDate(lastAttend).AddYears(1).Year.ToString)
                        Else
                            dEnd = CDate(dEnd.Day.ToString & "/" & dEnd.Month.ToString & "/" & CDate(lastAttend).AddYears(DateDiff(DateInterval.Year, dStart, dEnd)).Year.ToString)
                            dStart = CDate(dStart.Day.ToString & "/" & dStart.Month.ToString & "/" & CDate(lastAttend).Year.ToString)
                        End If
                    End If
                    ' Adds one appointment per year, h years after the base dates, while the
                    ' shifted end is not later than Now. With a base of 01/01/2021 and Now in
                    ' mid-2023, this gives 2021, 2022 and 2023. An entry whose end is already in
                    ' the future gives no appointment.
                    Do Until dEnd.AddYears(h) > Now
                        Dim a As DevExpress.XtraScheduler.Appointment
                        a = schedStoreAttend.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                        a.Start = dStart.AddYears(h)
                        a.End = dEnd.AddYears(h)
                        a.Subject = FixNull(myRecordset.Fields("sTYPE").Value)
                        a.LabelId = labID
                        a.Description = FixNull(myRecordset.Fields("sNOTES").Value)
                        schedStoreAttend.Appointments.Add(a)
                        h += 1
                    Loop
                Else
                    Dim a As DevExpress.XtraScheduler.Appointment
                    a = schedStoreAttend.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
                    ' Individual rows give a single appointment. Each date is sent through
                    ' dd/MM/yyyy HH:mm:ss text and back through CDate.
                    a.Start = CDate(Format(CDate(myRecordset.Fields("dSTART").Value), "dd/MM/yyyy HH:mm:ss"))
                    a.End = CDate(Format(CDate(myRecordset.Fields("dEND").Value), "dd/MM/yyyy HH:mm:ss"))
                    a.Subject = FixNull(myRecordset.Fields("sTYPE").Value)
                    a.LabelId = labID
                    a.Description = FixNull(myRecordset.Fields("sNOTES").Value)
                    schedStoreAttend.Appointments.Add(a)
                End If
                myRecordset.MoveNext()

            Loop

        End If
        myRecordset.Close()
    End Sub

    Private Sub gridviewCalendar_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles gridviewCalendar.CustomDrawCell
        ' Only data rows are styled; negative row handles keep the grid's default drawing.
        If e.RowHandle >= 0 Then
            Dim theSelectedCell As Boolean = False
            Dim col() As DevExpress.XtraGrid.Views.Base.GridCell
            col = gridviewCalendar.GetSelectedCells
            Dim b As Boolean = False
            Dim i As Integer = 0
            Dim cell As DevExpress.XtraGrid.Views.Base.GridCell
            ' Scans the selected cells and stops at the first one matching this cell's column and
            ' row. When b is True, the cell being drawn is selected.
            While i < col.Length And b = False
                cell = col(i)
                If cell.Column Is e.Column And cell.RowHandle = e.RowHandle Then
                    b = True
                End If
                i = i + 1
            End While

            ' Rows flagged IsNewYear are painted plain WhiteSmoke whatever they hold.
            If gridviewCalendar.GetDataRow(e.RowHandle)("IsNewYear") = True Then
                e.Appearance.BackColor = Color.WhiteSmoke
            Else
                If b = False Then
                    Dim dateAsString As String
                    ' The column caption holds the day number, which is joined to the row's month
                    ' and year. For example, caption "30" on a February 2023 row gives
                    ' "30/2/2023". IsDate rejects that, so the cell is blanked by painting its
                    ' text and background the same colour.
                    dateAsString = e.Column.Caption & "/" & CDate(gridviewCalendar.GetDataRow(e.RowHandle)("Date")).Month.ToString & "/" & CDate(gridviewCalendar.GetDataRow(e.RowHandle)("Date")).Year.ToString
                    Dim theDate As Date
                    If Not IsDate(dateAsString) Then
                        e.Appearance.BackColor = Color.WhiteSmoke
                        e.Appearance.ForeColor = Color.WhiteSmoke
                    Else
                        theDate = CDate(dateAsString)
                        ' The text colour is set equal to the background, so a code stays hidden
                        ' unless a case below recolours it.
                        If theDate.DayOfWeek = DayOfWeek.Saturday Or theDate.DayOfWeek = DayOfWeek.Sunday Then
                            e.Appearance.BackColor = Color.Moccasin
                            e.Appearance.ForeColor = Color.Moccasin
                        Else
                            e.Appearance.BackColor = Color.LemonChiffon
                            e.Appearance.ForeColor = Color.LemonChiffon
                        End If
                        Dim str As String
                        str = e.DisplayText

                        ' Each known code gets its own colours only while its box is ticked.
                        ' Otherwise the cell keeps the hidden weekday or weekend look.
                        Select Case str
                            Case "UN"
                                If chkUnauth.Checked Then
                                    e.Appearance.BackColor = Color.Red
                                    e.Appearance.ForeColor = Color.White
                                End If
                            Case "IL"
                                If chkIll.Checked Then
                                    e.Appearance.BackColor = Color.Yellow
                                    e.Appearance.ForeColor = Color.Black
                                End If
                            Case "TR"
                                If chkTrain.Checked Then
                                    e.Appearance.BackColor = Color.Brown
                                    e.Appearance.ForeColor = Color.White
                                End If
                            Case "HL"
                                If chkHol.Checked Then
                                    e.Appearance.BackColor = Color.Blue
                                    e.Appearance.ForeColor = Color.White
                                End If
                            Case "MP"
                                If chkMatPat.Checked Then
                                    e.Appearance.BackColor = Color.Pink
                                    e.Appearance.ForeColor = Color.Black
                                End If
                            Case "IN"
                                If chkIn.Checked Then
                                    e.Appearance.BackColor = Color.ForestGreen
                                    e.Appearance.ForeColor = Color.White
                                End If

                            Case "WS"
                                If chkWorkSched.Checked Then
                                    e.Appearance.BackColor = Color.PaleGreen
                                    e.Appearance.ForeColor = Color.Black
                                End If

                            Case Else
                                ' Any other text triggers a lookup of the weekday's start column,
                                ' named from the first three letters of the day name (Tuesday
                                ' gives dTUESTART). The query uses the staff member focused in
                                ' gridViewStaff and the week number GetStaffWeek returns for this
                                ' date. It runs once for each such cell every time that cell is
                                ' drawn.
                                sExec = "SELECT d" + UCase(Mid(theDate.DayOfWeek.ToString, 1, 3)) + "START FROM agHRSTAFFHOURS WHERE sSTAFFID='" + Replace(myStaffTable.Rows(gridViewStaff.FocusedRowHandle).Item("StaffID"), "'", "''") + "' AND iWEEK=" + GetStaffWeek(myStaffTable.Rows(gridViewStaff.FocusedRowHandle).Item("StaffID"), theDate).ToString
                                myCmd.Connection = myDad.myOleConnection
                                myCmd.CommandText = sExec
                                Dim result As Object
                                result = myCmd.ExecuteScalar
                                ' A start time means the staff member is scheduled that day.
                                ' theDate is at midnight, so today already counts as past and
                                ' becomes IN, while later days become WS. These colours are
                                ' applied without checking chkIn or chkWorkSched. The code is also
                                ' written into tableCalendar at this row index and column
                                ' position.
                                If Not result Is DBNull.Value And Not result Is Nothing Then
                                    If theDate < Now Then
                                        e.Appearance.BackColor = Color.ForestGreen
                                        e.Appearance.ForeColor = Color.White
                                        tableCalendar.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = "IN"

                                    Else

                                        e.Appearance.BackColor = Color.PaleGreen
                                        e.Appearance.ForeColor = Color.Black
                                        tableCalendar.Rows(e.RowHandle).Item(e.Column.AbsoluteIndex) = "WS"
                                    End If
                                End If
                        End Select

                    End If
                Else
                    ' The type is read from the cell being drawn. The text shows
                    ' white only when that type's box is ticked, or when the code is not one of
                    ' the listed types.
                    Dim b2 As Boolean = True
                    Dim str As String
                    ' Reads the value stored in the data row, unlike the branch above, which uses
                    ' DisplayText.
                    str = gridviewCalendar.GetDataRow(e.RowHandle).Item(e.Column.AbsoluteIndex).ToString

                    Select Case str
                        Case "UN"
                            b2 = chkUnauth.Checked
                        Case "IL"
                            b2 = chkIll.Checked
                        Case "TR"
                            b2 = chkTrain.Checked
                        Case "HL"
                            b2 = chkHol.Checked
                        Case "MP"
                            b2 = chkMatPat.Checked
                        Case "IN"
                            b2 = chkIn.Checked

                        Case "WS"
                            b2 = chkWorkSched.Checked

                        Case Else

                    End Select

                    If b2 = False Then
                        e.Appearance.ForeColor = Color.DeepSkyBlue
                    Else
                        e.Appearance.ForeColor = Color.White
                    End If
                    ' Selected cells always get a solid DeepSkyBlue background, with both gradient
                    ' colours set to it.
                    e.Appearance.BackColor = Color.DeepSkyBlue
                    e.Appearance.BackColor2 = Color.DeepSkyBlue

                End If
                If theSelectedCell Then
                    ' Paints the cell by hand: background, a black cross from corner to corner, a
                    ' border, then the text. Setting Handled stops the grid's own drawing of this
                    ' cell.
                    e.Graphics.FillRectangle(e.Appearance.GetBackBrush(e.Cache), e.Bounds)
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, e.Bounds.X, e.Bounds.Y, e.Bounds.X + e.Bounds.Width, e.Bounds.Y + e.Bounds.Height)
                    e.Graphics.DrawLine(System.Drawing.Pens.Black, e.Bounds.X, e.Bounds.Y + e.Bounds.Height, e.Bounds.X + e.Bounds.Width, e.Bounds.Y)
                    e.Graphics.DrawRectangle(System.Drawing.Pens.Black, e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
                    e.Appearance.DrawString(e.Cache, e.DisplayText, e.Bounds)
                    e.Handled = True
                End If
            End If
        End If
    End Sub

#End Region

End Class
