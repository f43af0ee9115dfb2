''' <summary>
''' A dialog that adds or edits one staff absence and mirrors it into the parent calendar grid.
''' Before showing it, the caller sets myDad, myMum, sType, dStart and dFinish, and, for "Add",
''' fills arrCells with the selected grid cells. On load and on every date or time change,
''' CheckTimes reads the staff member's scheduled hours and shows only the half-day boxes that
''' apply. Closing with OK checks the range, deletes the old rows when editing, and inserts the new
''' row. The calendar cells are then rewritten with a two-letter code, all through the one shared
''' myExec command.
''' </summary>
Public Class frmHRAbsence

    ''' <summary>
    ''' One calendar cell as GetCells records it: the row index of a month row, and the day-of-month
    ''' column, 1 to 31.
    ''' </summary>
    Public Structure tempCell
        Friend iRow As Integer
        Friend iColumn As Integer
    End Structure

    ''' <summary>
    ''' myDad supplies the open OLE DB connection and the current UserId. myMum supplies the staff
    ''' grid, the calendar grid and GetStaffWeek.
    ''' </summary>
    Public myDad As frmBellerophon, myMum As frmHRCalendar
    Public sType As String
    ''' <summary>
    ''' These set the pickers' initial values on load. For "Edit" they also mark the original range
    ''' whose rows and cells are removed.
    ''' </summary>
    Public dStart, dFinish As DateTime

    ''' <summary>
    ''' Holds DevExpress GridCell objects passed in by the caller for "Add". For "Edit", GetCells
    ''' clears it and refills it with tempCell values, so it must already exist.
    ''' </summary>
    Public arrCells As ArrayList

    Public blnHalfStart, blnHalfFinish As Boolean

    Dim myExecString As String = ""
    ''' <summary>
    ''' One command object is reused by every query here. Each use therefore sets its own text and
    ''' connection, and clears the positional parameters before and after.
    ''' </summary>
    Dim myExec As New OleDb.OleDbCommand
    ''' <summary>
    ''' Stays False until Load has filled the pickers. Those assignments fire the EditValueChanged
    ''' handlers, and CheckTimes ignores them until this is True.
    ''' </summary>
    Private blnLoaded As Boolean = False

    ''' <summary>
    ''' Validation and saving happen here on close. Setting e.Cancel keeps the dialog open. An
    ''' exception shows a message and sets e.Cancel, so the form stays open.
    ''' </summary>
    Private Sub frmHRAbsence_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Me.DialogResult = Windows.Forms.DialogResult.OK Then

            Try
                ' Joins the date picker's day with the time picker's time to get one instant. For
                ' example, 05/08/2008 and 13:30:00 give 05/08/2008 13:30:00.
                Dim dStartCheck As DateTime = CDate(Format(Me.dateStart.DateTime, "dd/MM/yyyy") & " " & Format(Me.timeStart.Time, "HH:mm:ss"))
                Dim dFinishCheck As DateTime = CDate(Format(Me.dateFinish.DateTime, "dd/MM/yyyy") & " " & Format(Me.timeFinish.Time, "HH:mm:ss"))

                ' The absence belongs to whichever staff row is focused in the parent form, not to
                ' anything chosen in this dialog.
                Dim sStaffID As String = myMum.gridViewStaff.GetDataRow(myMum.gridViewStaff.FocusedRowHandle)("StaffID")
                Dim obj As Object = Nothing

                If sType = "Add" Then
                    ' Finds an existing record for this staff member that covers either the new
                    ' start instant or the new finish instant, or lies wholly inside the new range.
                    myExecString = "SELECT SYSHRSTAFFATTENDANCE FROM agHRSTAFFATTENDANCE WHERE ((dSTART<='" & Format(dStartCheck, "MM/dd/yyyy HH:mm:ss") & "' AND dEND>='" & Format(dStartCheck, "MM/dd/yyyy HH:mm:ss") & "') OR (dSTART<='" & Format(dFinishCheck, "MM/dd/yyyy HH:mm:ss") & "' AND dEND>='" & Format(dFinishCheck, "MM/dd/yyyy HH:mm:ss") & "') OR (dSTART>='" & Format(dStartCheck, "MM/dd/yyyy HH:mm:ss") & "' AND dEND<='" & Format(dFinishCheck, "MM/dd/yyyy HH:mm:ss") & "')) AND sSTAFFID=?"
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("?", sStaffID & "")
                    ' ExecuteScalar returns Nothing when no row matches, so a non-Nothing obj
                    ' means an overlap. For "Edit" obj stays Nothing and this check is skipped.
                    obj = myExec.ExecuteScalar
                    myExec.Parameters.Clear()
                End If

                If obj IsNot Nothing Then
                    s3GBCode.cMsgBoxOK("OK", "The selected staff member already has one or more absences logged between " & Me.dateStart.EditValue & " and " & Me.dateFinish.EditValue & ".", "Error", False, False)
                    e.Cancel = True
                ElseIf CDate(Format(Me.dateStart.DateTime, "dd/MM/yyyy") & " " & Format(Me.timeStart.Time, "HH:mm:ss")) > CDate(Format(Me.dateFinish.DateTime, "dd/MM/yyyy") & " " & Format(Me.timeFinish.Time, "HH:mm:ss")) Then
                    s3GBCode.cMsgBoxOK("OK", "Start date cannot be after end date", "Error", False, False)
                    e.Cancel = True
                Else
                    Dim sShortType As String = ""
                    If sType = "Edit" Then
                        ' An edit deletes every record for this staff member covering the original
                        ' start or finish, then inserts a fresh row below. The delete must run
                        ' before the insert.
                        myExecString = "DELETE FROM agHRSTAFFATTENDANCE WHERE  ((dSTART<='" & Format(dStart, "MM/dd/yyyy HH:mm:ss") & "' AND dEND>='" & Format(dStart, "MM/dd/yyyy HH:mm:ss") & "') OR (dSTART<='" & Format(dFinish, "MM/dd/yyyy HH:mm:ss") & "' AND dEND>='" & Format(dFinish, "MM/dd/yyyy HH:mm:ss") & "')) AND sSTAFFID=?"
                        myExec.CommandText = myExecString
                        myExec.Connection = myDad.myOleConnection
                        myExec.Parameters.Clear()
                        myExec.Parameters.AddWithValue("?", sStaffID & "")
                        myExec.ExecuteNonQuery()
                        myExec.Parameters.Clear()
                    End If

                    ' Turns the combo's text into the code written to calendar cells. An item not
                    ' listed here leaves sShortType as it was set above.
                    Select Case Me.comboType.SelectedItem.ToString
                        Case "Illness"
                            sShortType = "IL"
                        Case "Training"
                            sShortType = "TR"
                        Case "Holiday"
                            sShortType = "HL"
                        Case "Maternity/Paternity"
                            sShortType = "MP"
                    End Select
                    ' Looks up the current user's full name to store as the authoriser. If no row
                    ' is found, the & "" on the bound value below turns Nothing into text.
                    myExecString = "SELECT FORENAME + ' ' + SURNAME AS NAME FROM s3STAFF WHERE USERID=" & myDad.UserId.ToString
                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    Dim sAuthBy As String = myExec.ExecuteScalar

                    Dim blnHDisset As Boolean = False

                    If Me.chkHalfDay.Visible = True And Me.chkHalfDay.Checked = True Then blnHDisset = True

                    Dim blnHDstartSet, blnHDfinishSet, blnHDused As Boolean


                    blnHDstartSet = False
                    blnHDfinishSet = False
                    blnHDused = False

                    ' A half-day box counts only while visible, so a box that CheckTimes hid after
                    ' it was ticked is ignored.
                    If Me.chkHalfDayStart.Visible = True And Me.chkHalfDayStart.Checked = True Then blnHDstartSet = True

                    If Me.chkHalfDayFinish.Visible = True And Me.chkHalfDayFinish.Checked = True Then blnHDfinishSet = True

                    If Me.chkHalfDay.Visible = True And Me.chkHalfDay.Checked = True Then blnHDused = True


                    ' OLE DB binds "?" by position, so the three values added below must stay in
                    ' the order staff ID, notes, authoriser. The key comes from GetNewSeed. Dates
                    ' go in as MM/dd/yyyy text and flags as "True" or "False".
                    myExecString = "INSERT INTO agHRSTAFFATTENDANCE (" & _
                  "SYSHRSTAFFATTENDANCE,sSTAFFID,dSTART,dEND,sTYPE,sNOTES,sAUTHORISEDBY, bDOCTORSNOTE,bPAYED, " & _
                  "bHALFDAY, bHALFDAYSTART, bHALFDAYFINISH" & _
                  ") VALUES (" & _
                 s3GBCode.GetNewSeed(myDad).ToString & ",?,'" & _
                 Format(dStartCheck, "MM/dd/yyyy HH:mm:ss") & "','" & _
                 Format(dFinishCheck, "MM/dd/yyyy HH:mm:ss") & "','" & _
                 Me.comboType.SelectedItem & "',?,?,'" & _
                 Me.chkDoctorsNote.Checked.ToString & "','" & _
                 Me.chkPayed.Checked.ToString & "','" & _
                 blnHDused.ToString & "','" & _
                 blnHDstartSet.ToString & "','" & _
                 blnHDfinishSet.ToString & "')"

                    myExec.CommandText = myExecString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("?", sStaffID & "")
                    myExec.Parameters.AddWithValue("?", Me.txtEditNotes.Text & "")
                    myExec.Parameters.AddWithValue("?", sAuthBy & "")
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()

                    Dim ctr As Integer = 0
                    Dim arrCell As DevExpress.XtraGrid.Views.Base.GridCell

                    If sType = "Add" Then

                        ' In "Add" mode the caller's cells are written directly, using each cell's
                        ' absolute column index in its data row.
                        For ctr = 0 To arrCells.Count - 1
                            arrCell = arrCells(ctr)
                            myMum.gridviewCalendar.GetDataRow(arrCell.RowHandle)(arrCell.Column.AbsoluteIndex) = sShortType
                        Next ctr
                    Else
                        ' Clearing the old range before filling the new one matters. If a day lies
                        ' in both ranges, the reverse order would blank the new code.
                        GetCells(dStart, dFinish)
                        'delete first

                        For ctr = 0 To arrCells.Count - 1
                            With myMum.gridviewCalendar.GetDataRow(CType(arrCells(ctr), tempCell).iRow)
                                .Item(CType(arrCells(ctr), tempCell).iColumn) = System.DBNull.Value
                            End With
                        Next ctr

                        'insert new values
                        GetCells(dStartCheck, dFinishCheck)
                        For ctr = 0 To arrCells.Count - 1
                            With myMum.gridviewCalendar.GetDataRow(CType(arrCells(ctr), tempCell).iRow)
                                .Item(CType(arrCells(ctr), tempCell).iColumn) = sShortType
                            End With
                        Next ctr

                    End If
                End If
            Catch ex As Exception
                ' Any failure above, including a database error partway through an edit, ends
                ' here. The message depends only on the mode.
                If sType = "Edit" Then
                    s3GBCode.cMsgBoxOK("OK", "There was an error editing the absence.", "Error", False, False)
                Else
                    s3GBCode.cMsgBoxOK("OK", "There was an error adding the absence.", "Error", False, False)
                End If
                e.Cancel = True

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fills arrCells with one tempCell for each calendar day from dGetStart to dGetFinish
    ''' inclusive, comparing dates without times. For 28/01 to 03/02, it collects days 28 to 31 of
    ''' the January row and days 1 to 3 of the February row.
    ''' </summary>
    Private Sub GetCells(ByVal dGetStart As DateTime, ByVal dGetFinish As DateTime)


        Dim ctr As Integer = 0
        Dim ctr2 As Integer = 0
        Dim ctr3 As Integer = 0
        Dim cellTemp As tempCell
        arrCells.Clear()

        ' Calendar rows are taken as one row per month, in month order. Mid(…, 4, 7) keeps
        ' "MM/yyyy", e.g. "05/08/2008 09:00:00" gives "08/2008", compared as 01/08/2008. The loop
        ' stops once ctr is at the start month row and ctr2 at the finish month row, or at the
        ' last row.
        While ctr2 < myMum.gridviewCalendar.RowCount - 1 And (CDate("01/" & Mid(myMum.gridviewCalendar.GetDataRow(ctr).Item("Date").ToString, 4, 7)) < CDate("01/" & Mid(dGetStart.ToString, 4, 7)) Or CDate("01/" & Mid(myMum.gridviewCalendar.GetDataRow(ctr2).Item("Date").ToString, 4, 7)) < CDate("01/" & Mid(dGetFinish.ToString, 4, 7)))
            If CDate("01/" & Mid(myMum.gridviewCalendar.GetDataRow(ctr).Item("Date").ToString, 4, 7)) < CDate("01/" & Mid(dGetStart.ToString, 4, 7)) Then ctr = ctr + 1
            ctr2 = ctr2 + 1
        End While

        ' Walks every month row from the start month to the finish month inclusive.
        While ctr <= ctr2
            Dim dRow As DataRow = myMum.gridviewCalendar.GetDataRow(ctr)
            ctr3 = 1
            Do
                ' Day columns are numbered 1 to 31, so the column index is the day of the month.
                ' IsDate skips days the month lacks, such as 31 in a 30-day month, and year-marker
                ' rows are skipped.
                If dRow.Item("IsNewYear") = False And IsDate(ctr3.ToString & Mid(dRow.Item("Date").ToString, 3, 8)) Then
                    ' Puts the day number in front of the row's "/MM/yyyy" to form that cell's
                    ' date. The date is kept only if it falls on or between the two range dates.
                    If CDate(ctr3.ToString & Mid(Format(dRow.Item("Date"), "dd/MM/yyyy"), 3)) >= CDate(Format(dGetStart, "dd/MM/yyyy")) And CDate(ctr3.ToString & Mid(Format(dRow.Item("Date"), "dd/MM/yyyy"), 3)) <= CDate(Format(dGetFinish, "dd/MM/yyyy")) Then
                        cellTemp = New tempCell
                        cellTemp.iColumn = ctr3
                        cellTemp.iRow = ctr
                        arrCells.Add(cellTemp)
                    End If
                End If
                ctr3 = ctr3 + 1
            Loop Until ctr3 = 32
            ctr = ctr + 1
        End While



    End Sub

    ''' <summary>
    ''' Only the date and the time parts of dStart and dFinish are copied into the separate pickers.
    ''' </summary>
    Private Sub frmHRAbsence_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dateStart.DateTime = Format(dStart, "dd/MM/yyyy")
        timeStart.Time = Format(dStart, "HH:mm:ss")
        dateFinish.DateTime = Format(dFinish, "dd/MM/yyyy")
        timeFinish.Time = Format(dFinish, "HH:mm:ss")

        If sType = "Add" Then
            Me.Text = "Add Absence"
        Else
            Me.Text = "Edit Absence"
        End If
        blnLoaded = True
        ' A single check now that blnLoaded lets CheckTimes run, reflecting the values just
        ' loaded.
        CheckTimes()

    End Sub

    ''' <summary>
    ''' Any change to a date or time picker re-evaluates which half-day boxes to show.
    ''' </summary>
    Private Sub dateStart_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateStart.EditValueChanged
        CheckTimes()
    End Sub

    ''' <summary>
    ''' Shows or hides the half-day boxes from the focused staff member's scheduled hours for the
    ''' week that GetStaffWeek returns. The column name comes from the weekday; Monday, for example,
    ''' gives "Mon" and so dMONSTART or dMONFIN.
    ''' </summary>
    Private Sub CheckTimes()
        If blnLoaded = True Then
            Dim objTIME1 As Object
            Dim objTIME2 As Object
            Dim sStaffID As String = myMum.gridViewStaff.GetDataRow(myMum.gridViewStaff.FocusedRowHandle)("StaffID").ToString
            ' DateDiff on date-only values gives 0 when start and finish fall on the same calendar
            ' day.
            If DateDiff(DateInterval.DayOfYear, CDate(Format(Me.dateStart.DateTime, "dd/MM/yyyy")), CDate(Format(Me.dateFinish.DateTime, "dd/MM/yyyy"))) = 0 Then

                myExecString = "SELECT d" & UCase(Mid(dateStart.DateTime.DayOfWeek.ToString, 1, 3)) & "START FROM agHRSTAFFHOURS WHERE sSTAFFID=? AND iWEEK=" & myMum.GetStaffWeek(myMum.gridViewStaff.GetDataRow(myMum.gridViewStaff.FocusedRowHandle)("StaffID"), Me.dateStart.DateTime).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("?", sStaffID)
                objTIME1 = myExec.ExecuteScalar
                myExec.Parameters.Clear()
                ' Nothing means no hours row for that staff member and week. DBNull means no time
                ' is set for that weekday. Either way that day has no schedule, so no half-day is
                ' offered.
                If objTIME1 Is DBNull.Value Or objTIME1 Is Nothing Then Me.chkHalfDay.Visible = False Else Me.chkHalfDay.Visible = True
                Me.chkHalfDayStart.Visible = False
                Me.chkHalfDayFinish.Visible = False
            Else
                Me.chkHalfDay.Visible = False

                myExecString = "SELECT d" & UCase(Mid(dateStart.DateTime.DayOfWeek.ToString, 1, 3)) & "START FROM agHRSTAFFHOURS WHERE sSTAFFID=? AND iWEEK=" & myMum.GetStaffWeek(myMum.gridViewStaff.GetDataRow(myMum.gridViewStaff.FocusedRowHandle)("StaffID"), Me.dateStart.DateTime).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("?", sStaffID)
                objTIME2 = myExec.ExecuteScalar
                myExec.Parameters.Clear()
                ' Mid from character 11 takes the text after a ten-character date. If the schedule
                ' starts at 09:00 and the absence starts at 13:00, the start box is shown.
                If objTIME2 Is DBNull.Value Or objTIME2 Is Nothing Then Me.chkHalfDayStart.Visible = False Else Me.chkHalfDayStart.Visible = (CDate(Format(Me.dateStart.DateTime, "dd/MM/yyyy") & " " & Format(Me.timeStart.Time, "HH:mm:ss")) > CDate(Format(Me.dateStart.DateTime, "dd/MM/yyyy") & " " & Mid(objTIME2.ToString, 11)))


                myExecString = "SELECT d" & UCase(Mid(dateFinish.DateTime.DayOfWeek.ToString, 1, 3)) & "FIN FROM agHRSTAFFHOURS WHERE sSTAFFID=? AND iWEEK=" & myMum.GetStaffWeek(myMum.gridViewStaff.GetDataRow(myMum.gridViewStaff.FocusedRowHandle)("StaffID"), Me.dateFinish.DateTime).ToString
                myExec.CommandText = myExecString
                myExec.Connection = myDad.myOleConnection
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("?", sStaffID)
                objTIME2 = myExec.ExecuteScalar
                myExec.Parameters.Clear()
                ' The finish box is shown only when the absence ends before the scheduled finish
                ' on its last day. For example, it ends at 12:00 against a 17:00 finish.
                If objTIME2 Is DBNull.Value Or objTIME2 Is Nothing Then Me.chkHalfDayFinish.Visible = False Else Me.chkHalfDayFinish.Visible = (CDate(Format(Me.dateFinish.DateTime, "dd/MM/yyyy") & " " & Format(Me.timeFinish.Time, "HH:mm:ss")) < CDate(Format(Me.dateFinish.DateTime, "dd/MM/yyyy") & " " & Mid(objTIME2.ToString, 11)))


            End If
        End If

    End Sub

    Private Sub dateEnd_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateFinish.EditValueChanged
        CheckTimes()
    End Sub

    Private Sub timeStart_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles timeStart.EditValueChanged
        CheckTimes()
    End Sub

    Private Sub timeFinish_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles timeFinish.EditValueChanged
        CheckTimes()
    End Sub

End Class
