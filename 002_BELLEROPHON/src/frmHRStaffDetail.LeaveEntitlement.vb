' Works out a staff member's annual leave entitlement, records sickness and holiday attendance,
' and counts the days taken. It does all of this through the shared myExec command, mySQLString
' and the agHRSTAFFDETAIL and agHRSTAFFATTENDANCE tables. CalcEntitleMent builds a total from the
' start date in txtStartDate plus a carried-over figure and shows it in lblTotalEntitle. It shows
' the stored remaining entitlement in lblEntitleLeft, seeding that stored value when it is null.
' The button handlers toggle the view and edit panels, and blnUpdateAttendance decides whether a
' save inserts a new attendance row or updates the focused grid row. A save writes lblTotalEntitle
' minus myUsedEntitle back as the stored entitlement, so lblTotalEntitle must already hold a
' number from CalcEntitleMent, and GetTotalDays adds paid scheduled days into myUsedEntitle as it
' counts.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Leave-year boundaries are built as the text '01/05/' followed by a year, converted to dates
    ''' with the current culture and paired with checks against month 5. The result has two parts.
    ''' dblEntitlement is the stored iLEAVEENTITLEMENT plus the leave years since dLASTUPDATE, and
    ''' it is worked out only when dLASTUPDATE is not null. dblTotalEntitle is the current year's
    ''' entitlement from the start date. Their sum goes to lblTotalEntitle. With an empty start date
    ''' only lblEntitleLeft is cleared.
    ''' </summary>
    Private Sub CalcEntitleMent(ByVal StaffID As String)

        Dim dblTotalEntitle As Double = 0
        Dim objEntitle As Object
        Dim dtStartLeave As DateTime
        Dim dblDays As Double
        Dim dblEntitlement As Double
        Dim dtSixthOfMayPrevYear As DateTime
        Dim dtSixthOfMayLastYear As DateTime
        Dim i As Integer
        Dim z As Integer
        Dim dtStartDateLast As DateTime
        Dim dtEndDateLast As DateTime
        Dim lngYears As Long

        Dim dtEntryDate As DateTime

        If txtStartDate.Text <> "" Then

            dtStartLeave = txtStartDate.Text
            dblEntitlement = 0

            mySQLString = "SELECT dLASTUPDATE " + _
                            "FROM agHRSTAFFDETAIL " + _
                            "WHERE sSTAFFID=?"

            myExec.Connection = myDad.myOleConnection
            myExec.CommandText = mySQLString
            myExec.Parameters.Clear()
            myExec.Parameters.AddWithValue("?", StaffID.ToString)
            ' A null dLASTUPDATE skips the whole carried-over part, leaving dblEntitlement at 0.
            objEntitle = myExec.ExecuteScalar
            myExec.Parameters.Clear()

            If Not objEntitle Is System.DBNull.Value Then

                'Get carried over entitlement
                mySQLString = "SELECT iLEAVEENTITLEMENT " + _
                                                "FROM agHRSTAFFDETAIL " + _
                                                "WHERE sSTAFFID=?"

                myExec.Connection = myDad.myOleConnection
                myExec.CommandText = mySQLString
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("?", StaffID.ToString)
                dblEntitlement = s3GBCode.FixNullDbl(myExec.ExecuteScalar)
                myExec.Parameters.Clear()
                'If start date within this years entitlement
                If Year(objEntitle) = Year(Now) Then

                    ' This branch adds anything only when the last update was before month 5 of
                    ' this year and the current date is in month 5 or later; otherwise the stored
                    ' figure is used as read.
                    If Month(objEntitle) < 5 And Month(Now) >= 5 Then
                        If Month(objEntitle) < 5 Then
                            dtSixthOfMayPrevYear = "01/05/" & Year(objEntitle).ToString
                        Else
                            dtSixthOfMayPrevYear = "01/05/" & DateAdd(DateInterval.Year, 1, CDate(objEntitle)).Year.ToString
                        End If

                        'Calculate Entitlement uptil start date
                        dblEntitlement += Math.Round(DateDiff(DateInterval.Day, CDate("01/05/" & Year(objEntitle).ToString), dtSixthOfMayPrevYear, , ) / 365 * 20, 1)
                    End If
                Else
                    'Calculate entitlement uptil either  6th of May last year or next year

                    If Month(objEntitle) < 5 Then
                        ' Picks the first boundary on or after the last update: a month before 5
                        ' keeps the same year, while month 5 or later moves to the next year. The
                        ' figure added below is the days from the update year's boundary to this
                        ' one, divided by 365, times 20 and rounded to one decimal, so a 365-day
                        ' span adds 20.
                        dtSixthOfMayLastYear = "01/05/" & Year(objEntitle).ToString

                    Else
                        dtSixthOfMayLastYear = "01/05/" & DateAdd(DateInterval.Year, 1, CDate(objEntitle)).Year.ToString
                    End If

                    'Calculate entitlement uptil start date
                    dblEntitlement += Math.Round(DateDiff(DateInterval.Day, CDate("01/05/" & Year(objEntitle).ToString), dtSixthOfMayLastYear, , ) / 365 * 20, 1)

                    'Decimal handling - round up when at least 0.5
                    If dblEntitlement - Math.Round(dblEntitlement, 0) <> 0 Then
                        ' The fraction is read from the last character of the number's text. 12.3
                        ' ends in 3 and becomes 12.5 by swapping that digit. 12.7 ends in 7 and
                        ' rounds up to 13, and 12.5 also rounds up to 13. Whole numbers skip this
                        ' because their difference from the rounded value is zero.
                        If CInt(Mid(dblEntitlement.ToString, dblEntitlement.ToString.Length, 1)) < 5 Then
                            'keep as a .5
                            dblEntitlement = Mid(dblEntitlement.ToString, 1, dblEntitlement.ToString.Length - 1) & "5"
                        Else
                            'round up
                            dblEntitlement = Math.Round(dblEntitlement, 0, MidpointRounding.AwayFromZero)
                        End If
                    End If

                    'Start of the current leave year
                    If Month(Now) < 5 Then
                        ' dtSixthOfMayPrevYear becomes the boundary that opened the current leave
                        ' year: last year's boundary before month 5, otherwise this year's.
                        dtSixthOfMayPrevYear = "01/05/" & DateAdd(DateInterval.Year, -1, Now).Year.ToString
                    Else
                        dtSixthOfMayPrevYear = "01/05/" & Now.Year.ToString
                    End If

                    dtEntryDate = dtStartLeave
                    ' dtEntryDate is the first boundary after the start date and is the base for
                    ' years of service. A start in month 8 of 2015 gives the 2016 boundary, and a
                    ' start in month 3 of 2015 gives the 2015 boundary.
                    If dtStartLeave.Month >= 5 Then
                        dtEntryDate = "01/05/" & dtStartLeave.AddYears(1).Year.ToString
                    Else
                        dtEntryDate = "01/05/" & dtStartLeave.Year.ToString
                    End If


                    'Add increment
                    i = 0
                    ' Adds one leave year per boundary, from dtSixthOfMayLastYear up to and
                    ' including the current leave-year boundary; if the first boundary is already
                    ' later, the loop adds nothing.
                    Do While dtSixthOfMayLastYear.AddYears(i) <= dtSixthOfMayPrevYear
                        lngYears = DateDiff(DateInterval.Year, dtEntryDate, dtSixthOfMayLastYear.AddYears(i))
                        ' The award is 20 days plus one per year between the entry boundary and
                        ' the boundary being added, from 20 at 0 years to 24 at 4, then 25.
                        ' DateDiff with DateInterval.Year counts calendar years crossed, so entry
                        ' 2016 and boundary 2019 give 3 and add 23. A negative count matches no 0
                        ' To 4 case and falls to Case Else.
                        Select Case lngYears
                            Case 0 To 4
                                Select Case lngYears
                                    Case 0
                                        dblEntitlement += 20
                                    Case 1
                                        dblEntitlement += 21
                                    Case 2
                                        dblEntitlement += 22
                                    Case 3
                                        dblEntitlement += 23
                                    Case 4
                                        dblEntitlement += 24
                                End Select
                            Case Else
                                dblEntitlement += 25
                        End Select
                        i += 1
                    Loop
                End If
            End If

            'Calculate entitlement 
            dblDays = DateDiff(DateInterval.Day, dtStartLeave, Now, , )

            ' Compares the days since the start date with the length of the past year (365 or
            ' 366). Starters of under a year get a pro-rated or flat 20, while longer service gets
            ' a tiered figure.
            If dblDays < DateDiff(DateInterval.Day, Now.AddYears(-1), Now, , ) Then
                'Start date not last year

                If dtStartLeave.Month < Now.Month OrElse (dtStartLeave.Month = Now.Month AndAlso dtStartLeave.Year = Now.Year) Then
                    'Start date in or before this month and not last year
                    If Now.Month >= 5 And dtStartLeave.Month < 5 Then
                        ' A start before month 5 with the current date at month 5 or later puts
                        ' the start in a leave year that has already closed, so the full 20
                        ' applies.
                        dblTotalEntitle = 20
                    Else
                        If dtStartLeave.Month < 5 Then
                            ' Pro-rates from the start date to the next boundary as days divided
                            ' by 365, times 20, rounded to one decimal. A start 89 days before the
                            ' boundary gives 89 / 365 * 20 = 4.877, rounded to 4.9, which the
                            ' decimal handling below turns into 5.
                            dblTotalEntitle = Math.Round(DateDiff(DateInterval.Day, dtStartLeave, CDate("01/05/" & dtStartLeave.Year.ToString), , ) / 365 * 20, 1)
                        Else

                            ' A start in month 5 or later runs to the boundary of the following
                            ' year.
                            dblTotalEntitle = Math.Round(DateDiff(DateInterval.Day, dtStartLeave, CDate("01/05/" & dtStartLeave.AddYears(1).Year.ToString), , ) / 365 * 20, 1)
                        End If
                    End If
                Else
                    ' A start in a later month, or in this month of last year, reaches this branch.
                    If dtStartLeave.Month >= Now.Month Then
                        'Start date in or after this month last year
                        If Now.Month < 5 And dtStartLeave.Month >= 5 Then
                            ' Before month 5, a start from month 5 onward last year is still in
                            ' the current leave year, so it is pro-rated up to this year's
                            ' boundary; any other case here gets the flat 20.
                            dblTotalEntitle = Math.Round(DateDiff(DateInterval.Day, dtStartLeave, CDate("01/05/" & Now.Year.ToString), , ) / 365 * 20, 1)
                        Else
                            dblTotalEntitle = 20
                        End If
                    End If
                End If

                'Decimal handling - round up when at least 0.5
                If dblTotalEntitle - Math.Round(dblTotalEntitle, 0) <> 0 Then
                    ' Same last-character rule as the carried-over figure: x.1 to x.4 become x.5,
                    ' and x.5 to x.9 become the next whole number.
                    If CInt(Mid(dblTotalEntitle.ToString, dblTotalEntitle.ToString.Length, 1)) < 5 Then
                        'keep as a .5
                        dblTotalEntitle = Mid(dblTotalEntitle.ToString, 1, dblTotalEntitle.ToString.Length - 1) & "5"
                    Else
                        'round up
                        dblTotalEntitle = Math.Round(dblTotalEntitle, 0, MidpointRounding.AwayFromZero)
                    End If
                End If

            Else
                'Start date last year or more

                z = 0
                ' The tiers count from the first boundary on or after the start date to the next
                ' boundary after today. The start itself is kept only when it falls exactly on its
                ' own year's boundary.
                dtStartDateLast = dtStartLeave
                If dtStartLeave.Month >= 5 Then
                    If Not dtStartLeave = "01/05/" & Year(dtStartLeave).ToString Then
                        dtStartDateLast = "01/05/" & DateAdd(DateInterval.Year, 1, dtStartLeave).Year.ToString
                    End If
                Else
                    dtStartDateLast = "01/05/" & Year(dtStartLeave).ToString
                End If
                If Month(Now) < 5 Then
                    dtEndDateLast = "01/05/" & Now.Year.ToString
                Else
                    dtEndDateLast = "01/05/" & DateAdd(DateInterval.Year, 1, Now).Year.ToString
                End If
                ' z is the calendar-year gap between those two boundaries. A start in month 9 of
                ' 2021 (boundary 2022) with today in month 3 of 2024 (end boundary 2024) gives 2
                ' and a total of 22, while 5 or more gives 25.
                z = DateDiff(DateInterval.Year, dtStartDateLast, dtEndDateLast, , )

                Select Case z
                    Case 0
                        dblTotalEntitle = 20
                    Case 1
                        dblTotalEntitle = 21
                    Case 2
                        dblTotalEntitle = 22
                    Case 3
                        dblTotalEntitle = 23
                    Case 4
                        dblTotalEntitle = 24
                    Case Else
                        dblTotalEntitle = 25
                End Select
            End If

            'Add carried over entitlement
            dblTotalEntitle += dblEntitlement
            ' The shown total is this leave year's figure plus the carried-over part worked out
            ' above.
            lblTotalEntitle.Text = dblTotalEntitle.ToString

            'Entitlement left from previous entitlement calculations
            mySQLString = "SELECT iLEAVEENTITLEMENT " + _
                            "FROM agHRSTAFFDETAIL " + _
                            "WHERE sSTAFFID=?"

            myExec.CommandText = mySQLString
            myExec.Connection = myDad.myOleConnection
            myExec.Parameters.Clear()
            myExec.Parameters.AddWithValue("?", StaffID.ToString)
            ' Reads the stored figure again, after the total is known, to decide what
            ' lblEntitleLeft shows.
            objEntitle = myExec.ExecuteScalar
            myExec.Parameters.Clear()

            ' When nothing is stored yet, the new total is written into iLEAVEENTITLEMENT as
            ' literal SQL text and shown as the remaining entitlement; a stored value is shown as
            ' it is and not overwritten.
            If objEntitle Is System.DBNull.Value Then
                objEntitle = dblTotalEntitle
                mySQLString = "UPDATE agHRSTAFFDETAIL SET iLEAVEENTITLEMENT =" + objEntitle.ToString + _
                                " WHERE sSTAFFID=?"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("?", StaffID)
                myExec.ExecuteNonQuery()
                myExec.Parameters.Clear()
            End If

            'Label on bottom of screen
            lblEntitleLeft.Text = objEntitle.ToString
        Else
            ' An empty label here also makes bttnEditSave_Click reject any paid leave.
            lblEntitleLeft.Text = ""
        End If

    End Sub


    Private Sub timeStartMonday_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timeStartMonday.EditValueChanged, timeStartTuesday.EditValueChanged, timeStartWednesday.EditValueChanged, timeStartThursday.EditValueChanged, timeStartFriday.EditValueChanged, timeStartSaturday.EditValueChanged, timeStartSunday.EditValueChanged, timeLunchStartMonday.EditValueChanged, timeLunchStartTuesday.EditValueChanged, timeLunchStartWednesday.EditValueChanged, timeLunchStartThursday.EditValueChanged, timeLunchStartFriday.EditValueChanged, timeLunchStartSaturday.EditValueChanged, timeLunchStartSunday.EditValueChanged, timeFinMonday.EditValueChanged, timeFinTuesday.EditValueChanged, timeFinWednesday.EditValueChanged, timeFinThursday.EditValueChanged, timeFinFriday.EditValueChanged, timeFinSaturday.EditValueChanged, timeFinSunday.EditValueChanged, timeLunchFinMonday.EditValueChanged, timeLunchFinTuesday.EditValueChanged, timeLunchFinWednesday.EditValueChanged, timeLunchFinThursday.EditValueChanged, timeLunchFinFriday.EditValueChanged, timeLunchFinSaturday.EditValueChanged, timeLunchFinSunday.EditValueChanged, timeFlexFinMonday.EditValueChanged, timeFlexFinTuesday.EditValueChanged, timeFlexFinWednesday.EditValueChanged, timeFlexFinThursday.EditValueChanged, timeFlexFinFriday.EditValueChanged, timeFlexFinSaturday.EditValueChanged, timeFlexFinSunday.EditValueChanged, timeFlexStartMonday.EditValueChanged, timeFlexStartTuesday.EditValueChanged, timeFlexStartWednesday.EditValueChanged, timeFlexStartThursday.EditValueChanged, timeFlexStartFriday.EditValueChanged, timeFlexStartSaturday.EditValueChanged, timeFlexStartSunday.EditValueChanged
        ' Recalculates only when a week is chosen in comboWeek, so edits with no week selected
        ' leave dblReqHours and the schedule array untouched.
        If comboWeek.SelectedIndex >= 0 Then
            dblReqHours = CalcReqHours()
            lblReqHours.Text = "Req. Hours: " + dblReqHours.ToString
            UpdateSchedArray()
        End If
    End Sub


    Private Sub bttnViewAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnViewAdd.Click
        ' Add mode relies on blnUpdateAttendance being False, which a successful save resets; the
        ' editors keep whatever values they last held.
        scrollView.Visible = False
        scrollEdit.Visible = True
    End Sub

    Private Sub bttnViewUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnViewUpdate.Click
        Dim drow As DataRowView

        blnUpdateAttendance = True
        scrollView.Visible = False
        scrollEdit.Visible = True

        ' The editors are filled from the focused grid row, and the save later uses that row's
        ' SYSID column as the key of the row to update.
        drow = CType(gridviewStaffAttendance.GetRow(gridviewStaffAttendance.FocusedRowHandle), DataRowView)
        comboType.EditValue = drow.Item("Type")
        comboDateStart.EditValue = drow.Item("Start Date")
        comboDateEnd.EditValue = drow.Item("End Date")
        txtEditNotes.Text = s3GBCode.FixNull(drow.Item("Notes"))
        chkDoctorsNote.EditValue = drow.Item("Doctors Note")
        ' A null Payed value shows as unchecked rather than being assigned to the check box.
        If Not drow.Item("Payed") Is System.DBNull.Value Then
            chkPayed.Checked = drow.Item("Payed")
        Else
            chkPayed.Checked = False
        End If

    End Sub

    Private Sub bttnEditSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEditSave.Click
        Dim flgStop As Boolean = False
        Dim username As String
        Dim newseed As Long
        Dim newSeedString As Long
        Dim drow As DataRowView
        Dim UserError As Exception

        ' Every check runs, so one click can raise several messages; flgStop gathers the results
        ' and nothing is saved if any check failed.
        If comboType.EditValue Is Nothing Or comboType.EditValue = "" Then
            s3GBCode.cMsgBoxOK("Ok", "Please Enter A Type Value.", "Error", False, False)
            flgStop = True
        End If
        If comboDateStart.EditValue Is Nothing Then
            s3GBCode.cMsgBoxOK("Ok", "Please Enter A Start Date.", "Error", False, False)
            flgStop = True
        Else
            If comboDateStart.EditValue > comboDateEnd.EditValue Then
                s3GBCode.cMsgBoxOK("Ok", "Start Date Cannot Be Later Than End Date.", "Error", False, False)
                flgStop = True
            End If
        End If
        If chkPayed.Checked Then
            ' Only the exact text "0" or an empty label blocks here.
            If lblEntitleLeft.Text = "0" OrElse lblEntitleLeft.Text = "" Then
                s3GBCode.cMsgBoxOK("OK", "Staff Member Does Not Have Any More Leave Entitlement", "Error", False, False)
                flgStop = True
            Else
                ' DateDiff counts day boundaries, so a range from day 1 to day 4 is 3 days and a
                ' single-day range is 0. The label text is converted to a number for the
                ' comparison.
                If DateDiff(DateInterval.Day, CDate(comboDateStart.EditValue), CDate(comboDateEnd.EditValue)) > lblEntitleLeft.Text Then
                    s3GBCode.cMsgBoxOK("OK", "Staff Member Does Not Have Enough Leave Entitlement", "Error", False, False)
                    flgStop = True
                End If

            End If
        End If

        If flgStop = False Then

            Try
                ' The authorising name is the current user's forename and surname from s3STAFF,
                ' joined with a space.
                username = GetDataField("s3STAFF", "FORENAME", "USERID=" & myDad.UserId.ToString) & " " & _
                         GetDataField("s3STAFF", "SURNAME", "USERID=" & myDad.UserId.ToString)


                If blnUpdateAttendance = False Then

                    'insert leave into DB
                    newseed = s3GBCode.GetNewSeed(myDad)
                    newSeedString = newseed.ToString
                    ' Dates are written into the statement as MM/dd/yyyy text and the flags as
                    ' True or False text. The four ? placeholders are positional, so the
                    ' parameters below must be added in column order: staff ID, type, notes,
                    ' authoriser.
                    mySQLString = "INSERT INTO agHRSTAFFATTENDANCE " + _
                                    "(SYSHRSTAFFATTENDANCE,sSTAFFID,dSTART,dEND,sTYPE,sNOTES,sAUTHORISEDBY,bDOCTORSNOTE,bPAYED) VALUES (" + _
                                    newSeedString.ToString + _
                                    ",?,'" + Format(comboDateStart.EditValue, "MM/dd/yyyy") + "','" + _
                                    Format(comboDateEnd.EditValue, "MM/dd/yyyy") + "',?,?,?,'" + chkDoctorsNote.Checked.ToString + "','" + _
                                    chkPayed.Checked.ToString + "')"
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    ' A null myStaffID is stored as an empty string.
                    myExec.Parameters.AddWithValue("?", If(myStaffID, ""))
                    myExec.Parameters.AddWithValue("?", comboType.EditValue)
                    myExec.Parameters.AddWithValue("?", txtEditNotes.Text)
                    myExec.Parameters.AddWithValue("?", username)
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()

                    ' The half-day flag is written in a second statement only while radioDay is
                    ' visible, and index 1 means half day.
                    If radioDay.Visible Then
                        mySQLString = "UPDATE agHRSTAFFATTENDANCE SET bHALFDAY='" & (radioDay.SelectedIndex = 1).ToString & _
                                                                 "' WHERE SYSHRSTAFFATTENDANCE=" & newSeedString.ToString
                        myExec.CommandText = mySQLString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()

                    End If

                Else
                    'update leave 

                    drow = CType(gridviewStaffAttendance.GetRow(gridviewStaffAttendance.FocusedRowHandle), DataRowView)

                    ' The update uses the same text formats and parameter order, minus the staff
                    ' ID, and targets the row by the focused grid row's SYSID.
                    mySQLString = "UPDATE agHRSTAFFATTENDANCE SET dSTART='" & Format(comboDateStart.EditValue, "MM/dd/yyyy") & "', dEND='" & _
                                            Format(comboDateEnd.EditValue, "MM/dd/yyyy") & "', sTYPE=?, sNOTES=?," & " sAUTHORISEDBY=?, bDOCTORSNOTE='" & _
                                            chkDoctorsNote.Checked.ToString & "', bPAYED='" & _
                                            chkPayed.Checked.ToString & "' " & _
                                            "WHERE SYSHRSTAFFATTENDANCE ="
                    mySQLString += drow("SYSID").ToString
                    myExec.CommandText = mySQLString
                    myExec.Connection = myDad.myOleConnection
                    myExec.Parameters.Clear()
                    myExec.Parameters.AddWithValue("?", comboType.EditValue)
                    myExec.Parameters.AddWithValue("?", txtEditNotes.Text)
                    myExec.Parameters.AddWithValue("?", username)
                    myExec.ExecuteNonQuery()
                    myExec.Parameters.Clear()

                    If radioDay.Visible Then
                        mySQLString = "UPDATE agHRSTAFFATTENDANCE SET bHALFDAY='" & (radioDay.SelectedIndex = 1).ToString & _
                                                                 "' WHERE SYSHRSTAFFATTENDANCE=" & drow("SYSID").ToString
                        myExec.CommandText = mySQLString
                        myExec.Connection = myDad.myOleConnection
                        myExec.ExecuteNonQuery()
                    End If
                End If

                scrollEdit.Visible = False
                scrollView.Visible = True

                ' The grid is rebuilt first, then the stored entitlement is rewritten as
                ' lblTotalEntitle minus myUsedEntitle, so a total of 22.5 with 7 used days stores
                ' 15.5. A non-numeric total throws in CDbl and reaches the Catch after the
                ' attendance row is already written.
                CreateAttendanceTableAndPopGrid()

                'Update Leave Entitlement
                mySQLString = "UPDATE agHRSTAFFDETAIL SET iLEAVEENTITLEMENT=" + (CDbl(lblTotalEntitle.Text) - myUsedEntitle).ToString + " WHERE sSTAFFID=?"
                myExec.CommandText = mySQLString
                myExec.Connection = myDad.myOleConnection
                myExec.Parameters.Clear()
                myExec.Parameters.AddWithValue("?", myStaffID.ToString)
                myExec.ExecuteNonQuery()
                myExec.Parameters.Clear()

                ' Resetting the mode here means the next save started from the add button inserts.
                blnUpdateAttendance = False

            Catch UserError
                ' Clearing the parameters keeps a failed command's values from being reused by the
                ' next call on the shared myExec. blnUpdateAttendance keeps its value after an
                ' error.
                myExec.Parameters.Clear()
                s3GBCode.cMsgBoxOK("Ok", "There was an error inserting the sickness/holiday information.", "Error", False, False)
            End Try

            ' Audit runs whenever validation passed, whether or not the database work succeeded.
            Audit()
        End If

    End Sub

    Private Sub bttnEditCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnEditCancel.Click
        ' Cancel only swaps the panels, leaving edited values and the update flag as they are.
        scrollEdit.Visible = False
        scrollView.Visible = True
    End Sub

    ''' <summary>
    ''' Returns a two-element Double array for records of type myType. Element 0 counts every
    ''' calendar day from start to end, and element 1 counts days on which the staff member has a
    ''' scheduled start time. Half-day records count 0.5 per day. Paid scheduled days are also added
    ''' to myUsedEntitle, which this function adds to and does not reset. Records are selected by
    ''' the myStaffID field.
    ''' </summary>
    Public Function GetTotalDays(ByVal myType As String, ByVal StaffID As String) As Array
        Dim sSQLCmd As String
        Dim rsADO As ADODB.Recordset

        Dim dblTotal(1) As Double
        Dim blnHalfDay As Boolean
        Dim i As Integer
        Dim dtStart As DateTime
        Dim dtEnd As DateTime
        Dim myDay As String

        ' Single quotes are doubled so the values can be embedded as SQL literals.
        sSQLCmd = "SELECT dSTART, dEND, bPAYED, bHALFDAY FROM agHRSTAFFATTENDANCE WHERE sTYPE='" + Replace(myType, "'", "''") + "' AND sSTAFFID='" + Replace(myStaffID, "'", "''") + "'"
        rsADO = New ADODB.Recordset
        dblTotal(0) = 0
        dblTotal(1) = 0
        ' A keyset cursor is opened so RecordCount gives a usable row count for the check below.
        rsADO.Open(sSQLCmd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rsADO.RecordCount > 0 Then
            rsADO.MoveFirst()
            Do Until rsADO.EOF = True
                blnHalfDay = False
                If Not rsADO.Fields("bHALFDAY").Value Is System.DBNull.Value Then
                    blnHalfDay = CBool(rsADO.Fields("bHALFDAY").Value)
                End If

                ' An end date earlier than the start is read as still running and counted up to
                ' now.
                If rsADO.Fields("dEND").Value < rsADO.Fields("dSTART").Value Then
                    dtEnd = Now
                Else
                    dtEnd = rsADO.Fields("dEND").Value
                End If

                'Count days
                i = 0
                ' Counts inclusively by calendar date: start day 1 and end day 3 give 3 days, or
                ' 1.5 for a half-day record.
                Do While CDate(rsADO.Fields("dSTART").Value).AddDays(i).Date <= dtEnd.Date
                    If blnHalfDay Then
                        dblTotal(0) = dblTotal(0) + 0.5
                    Else
                        dblTotal(0) = dblTotal(0) + 1
                    End If
                    i += 1
                Loop

                'Work out date by date whether entitled
                dtStart = rsADO.Fields("dSTART").Value
                ' This second pass compares full date-times and stops before the end and before
                ' now. With midnight times, an end on day 3 checks only days 1 and 2, and future
                ' days are never counted.
                Do While dtStart < dtEnd And dtStart < Now
                    myDay = Mid(dtStart.DayOfWeek.ToString, 1, 3)
                    ' A day counts as a working day when the staff hours row for the week from
                    ' GetStaffWeek has a value in the column named d, then the first three letters
                    ' of the weekday, then START, such as dMonSTART.
                    If Not s3GBCode.FixNull(GetDataField("agHRSTAFFHOURS", "d" & Mid(dtStart.DayOfWeek.ToString, 1, 3) & "START", "sSTAFFID='" & Replace(myStaffID, "'", "''") & "' AND iWEEK=" & GetStaffWeek(myStaffID, dtStart).ToString)) = "" Then
                        If blnHalfDay Then
                            dblTotal(1) = dblTotal(1) + 0.5
                        Else
                            dblTotal(1) = dblTotal(1) + 1
                        End If
                        ' Only records whose paid flag reads as the text True add to
                        ' myUsedEntitle.
                        If s3GBCode.FixNull(rsADO.Fields("bPAYED").Value) = "True" Then
                            If blnHalfDay Then
                                myUsedEntitle = myUsedEntitle + 0.5
                            Else
                                myUsedEntitle = myUsedEntitle + 1
                            End If
                        End If
                    End If
                    dtStart = dtStart.AddDays(1)
                Loop

                rsADO.MoveNext()
            Loop
        End If
        rsADO.Close()

        If dblTotal(0) < 0 Then
            dblTotal(0) = 0
        End If

        Return dblTotal
    End Function

End Class
