' Part of the staff detail form that handles schedule templates, third-party training entry,
' per-control hover help and the calendar table layout. Templates are the agHRSTAFFHOURS rows
' whose sSTAFFID is '-1', grouped by sDESC. Showing pnlSchedTemplate lists the templates, and
' picking one loads its times through GetStaffTimes. Applying a template copies arrTemplate into
' arrStaffSched and then hides the panel, which rebuilds the week list from that array. Saving
' third-party training writes four linked rows through the shared myExec command, with myStaffID
' as the staff key and myDad supplying the connections and the current user.
Option Explicit On 

Imports System.data.OleDb
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.io


Partial Public Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Template Apply Procedures "

    ''' <summary>
    ''' Clears and locks all seven day checkboxes. It is called when there is no template or no week
    ''' to show, so the user cannot tick days that have nothing behind them.
    ''' </summary>
    Private Sub DisableTimeEdits()
        chkMonday.Checked = False
        chkTuesday.Checked = False
        chkWednesday.Checked = False
        chkThursday.Checked = False
        chkFriday.Checked = False
        chkSaturday.Checked = False
        chkSunday.Checked = False

        chkMonday.Enabled = False
        chkTuesday.Enabled = False
        chkWednesday.Enabled = False
        chkThursday.Enabled = False
        chkFriday.Enabled = False
        chkSaturday.Enabled = False
        chkSunday.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs on pnlSchedTemplate.VisibleChanged. When the panel is shown, the template list is
    ''' refilled and comboWeek keeps its old items. When it is hidden, only the week list is
    ''' rebuilt. The week check below runs in both cases.
    ''' </summary>
    Private Sub pnlTemplateHour_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlSchedTemplate.VisibleChanged
        If pnlSchedTemplate.Visible = True Then
            'fill the combo box with the list of templates available
            comboTemplates.Properties.Items.Clear()

            Dim myRs As ADODB.Recordset
            ' DISTINCT gives one entry per template description, since one template is stored as
            ' several hour rows.
            mySQLString = "SELECT DISTINCT sDESC FROM agHRSTAFFHOURS WHERE sSTAFFID='-1'"
            myRs = New ADODB.Recordset
            ' A keyset cursor makes ADO report a real RecordCount; with a forward-only cursor the
            ' count would be -1 and the check below would skip the loop.
            myRs.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                Do While Not myRs.EOF
                    comboTemplates.Properties.Items.Add(myRs.Fields("sDESC").Value)
                    myRs.MoveNext()
                Loop
            End If
            myRs.Close()
            If comboTemplates.Properties.Items.Count > 0 Then
                ' Moving to -1 first makes the move to 0 raise SelectedIndexChanged even when
                ' index 0 was already selected, so the first template's times are always loaded.
                comboTemplates.SelectedIndex = -1
                comboTemplates.SelectedIndex = 0
            Else
                Call DisableTimeEdits()
            End If
        Else
            comboWeek.Properties.Items.Clear()
            ' One entry per schedule week, numbered from 1; for example, three weeks in
            ' arrStaffSched give the items "1", "2" and "3".
            For iWeek As Integer = 0 To arrStaffSched.Count - 1
                comboWeek.Properties.Items.Add((iWeek + 1).ToString)
            Next
        End If

        If comboWeek.Properties.Items.Count > 0 Then
            comboWeek.SelectedIndex = 0
        Else
            Call DisableTimeEdits()
        End If

        ' Apply/Cancel is shown only while the template panel is hidden, so the two sets of
        ' buttons never show together.
        pnlApplyCancel.Visible = Not pnlSchedTemplate.Visible
    End Sub

    Private Sub comboTemplates_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTemplates.SelectedIndexChanged
        If comboTemplates.SelectedIndex >= 0 Then
            ' Passes a WHERE fragment to GetStaffTimes. Single quotes are doubled so that a
            ' description containing an apostrophe stays one valid SQL string literal.
            Call GetStaffTimes("sSTAFFID='-1' AND sDESC='" & comboTemplates.SelectedItem.ToString.Replace("'", "''") & "'")
        End If
    End Sub

    Private Sub comboTemplates_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTemplates.SelectedValueChanged

    End Sub

    Private Sub bttnApplyTemplate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnApplyTemplate.Click
        Try
            ' populate the array
            arrStaffSched = arrTemplate

            ' Hiding the panel runs pnlTemplateHour_VisibleChanged at once, which rebuilds the
            ' week list from arrStaffSched as assigned above.
            pnlSchedTemplate.Visible = False
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There Was An Error Applying The Template", "Error", False, False)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Snaps the chosen date to the Monday of its week, and clamps future dates to today first. For
    ''' example, a Thursday gives lDaysOff = -3, which moves the date back to that week's Monday. A
    ''' Sunday goes back six days, so weeks run Monday to Sunday. Setting DateTime raises this
    ''' handler again, and the second pass stops because the date is now a Monday. The whole body is
    ''' skipped while blnLoading is True.
    ''' </summary>
    Private Sub dateWeek_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateWeek.EditValueChanged
        Dim lDaysOff As Integer
        If blnLoading = False Then
            'set to the first day in the week (always monday)
            If dateWeek.DateTime > Now.Date Then
                dateWeek.DateTime = Now
            End If
            If dateWeek.DateTime.DayOfWeek <> DayOfWeek.Monday Then
                Select Case dateWeek.DateTime.DayOfWeek
                    Case DayOfWeek.Monday : lDaysOff = 0
                    Case DayOfWeek.Tuesday : lDaysOff = -1
                    Case DayOfWeek.Wednesday : lDaysOff = -2
                    Case DayOfWeek.Thursday : lDaysOff = -3
                    Case DayOfWeek.Friday : lDaysOff = -4
                    Case DayOfWeek.Saturday : lDaysOff = -5
                    Case DayOfWeek.Sunday : lDaysOff = -6

                End Select
                dateWeek.DateTime = dateWeek.DateTime.AddDays(lDaysOff)
            End If
        End If

    End Sub

    Private Sub tabStaffDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabStaffDetail.Click
    End Sub

    ''' <summary>
    ''' The Up button writes the level text into sNOTES of this staff member's Training attendance
    ''' row for the focused course. It then puts the same text into the grid row's "Level" column so
    ''' the grid matches without a reload.
    ''' </summary>
    Private Sub comboCurrLvl_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles comboCurrLvl.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Up Then
            Dim focusedRow As DataRow = gridviewTraining.GetDataRow(gridviewTraining.FocusedRowHandle)
            If focusedRow Is Nothing Then Exit Sub
            ' OleDb binds ? markers by position, so the AddWithValue calls below must stay in the
            ' same order as the markers.
            myExecString = "UPDATE agHRSTAFFATTENDANCE SET sNOTES=?" & _
                     " WHERE sSTAFFID=?" & _
                     " AND sNAME=?" & _
                     " AND sTYPE='Training'"

            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.Parameters.Clear()
            myExec.Parameters.AddWithValue("@sNOTES", comboCurrLvl.Text)
            ' A missing staff ID is sent as an empty string, which matches no staff row instead of
            ' passing Nothing to the provider.
            myExec.Parameters.AddWithValue("@sSTAFFID", If(myStaffID, String.Empty))
            myExec.Parameters.AddWithValue("@sNAME", gridviewTraining.GetDataRow(gridviewTraining.FocusedRowHandle).Item("Course Name"))
            myExec.ExecuteNonQuery()
            myExec.Parameters.Clear()

            ' The focused data row is updated directly, so grid sorting or filtering does not matter.
            focusedRow.Item("Level") = comboCurrLvl.Text
        End If
    End Sub

    Private Sub bttnEditCourseAdd_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    Private Sub bttnEditCourseAdd_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub

    ''' <summary>
    ''' The button caption serves as the mode flag: it decides which panels show and is then
    ''' swapped. Changing either caption string without changing the comparison breaks the toggle.
    ''' </summary>
    Private Sub bttnTypeChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnTypeChange.Click
        If bttnTypeChange.Text = "Add 3rd Party Training" Then
            pnl3rdParty.Visible = True
            pnlPlans.Visible = False
            pnlCourses.Visible = False
            pnlBttnView.Visible = False
            bttnTypeChange.Text = "Add Pre-Defined Course(s)"
        Else
            pnl3rdParty.Visible = False
            pnlPlans.Visible = True
            pnlCourses.Visible = True
            pnlBttnView.Visible = True
            bttnTypeChange.Text = "Add 3rd Party Training"
        End If
    End Sub

    ''' <summary>
    ''' This handler and the three after it hold the same rule. Date and time are joined into
    ''' "dd/MM/yyyy HH:mm:ss" text and parsed back with CDate. If the start is after the end, the
    ''' control that was just edited is reset to match the other one, so start edits move the start
    ''' and end edits move the end. Resetting raises the handler again, and it then finds the two
    ''' values equal. radio3rdDay shows only when DateDiff counts at most one day boundary; for
    ''' example, 23:00 to 01:00 the next day gives 1, so it shows.
    ''' </summary>
    Private Sub date3rdStart_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles date3rdStart.DateTimeChanged
        If CDate(Format(date3rdStart.EditValue, "dd/MM/yyyy") & " " & Format(time3rdStart.EditValue, "HH:mm:ss")) > CDate(Format(date3rdEnd.EditValue, "dd/MM/yyyy") & " " & Format(time3rdEnd.EditValue, "HH:mm:ss")) Then
            date3rdStart.DateTime = date3rdEnd.DateTime
            time3rdStart.Time = time3rdEnd.Time
        End If
        If DateDiff(DateInterval.Day, CDate(Format(date3rdStart.EditValue, "dd/MM/yyyy") & " " & Format(time3rdStart.EditValue, "HH:mm:ss")), CDate(Format(date3rdEnd.EditValue, "dd/MM/yyyy") & " " & Format(time3rdEnd.EditValue, "HH:mm:ss"))) <= 1 Then
            radio3rdDay.Visible = True
        Else
            radio3rdDay.Visible = False
        End If
    End Sub

    Private Sub date3rdEnd_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles date3rdEnd.EditValueChanged
        If CDate(Format(date3rdStart.EditValue, "dd/MM/yyyy") & " " & Format(time3rdStart.EditValue, "HH:mm:ss")) > CDate(Format(date3rdEnd.EditValue, "dd/MM/yyyy") & " " & Format(time3rdEnd.EditValue, "HH:mm:ss")) Then
            date3rdEnd.DateTime = date3rdStart.DateTime
            time3rdEnd.Time = time3rdStart.Time
        End If
        If DateDiff(DateInterval.Day, CDate(Format(date3rdStart.EditValue, "dd/MM/yyyy") & " " & Format(time3rdStart.EditValue, "HH:mm:ss")), CDate(Format(date3rdEnd.EditValue, "dd/MM/yyyy") & " " & Format(time3rdEnd.EditValue, "HH:mm:ss"))) <= 1 Then
            radio3rdDay.Visible = True
        Else
            radio3rdDay.Visible = False
        End If
    End Sub

    Private Sub time3rdStart_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles time3rdStart.EditValueChanged
        If CDate(Format(date3rdStart.EditValue, "dd/MM/yyyy") & " " & Format(time3rdStart.EditValue, "HH:mm:ss")) > CDate(Format(date3rdEnd.EditValue, "dd/MM/yyyy") & " " & Format(time3rdEnd.EditValue, "HH:mm:ss")) Then
            date3rdStart.DateTime = date3rdEnd.DateTime
            time3rdStart.Time = time3rdEnd.Time
        End If
        If DateDiff(DateInterval.Day, CDate(Format(date3rdStart.EditValue, "dd/MM/yyyy") & " " & Format(time3rdStart.EditValue, "HH:mm:ss")), CDate(Format(date3rdEnd.EditValue, "dd/MM/yyyy") & " " & Format(time3rdEnd.EditValue, "HH:mm:ss"))) <= 1 Then
            radio3rdDay.Visible = True
        Else
            radio3rdDay.Visible = False
        End If
    End Sub

    Private Sub time3rdEnd_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles time3rdEnd.EditValueChanged
        If CDate(Format(date3rdStart.EditValue, "dd/MM/yyyy") & " " & Format(time3rdStart.EditValue, "HH:mm:ss")) > CDate(Format(date3rdEnd.EditValue, "dd/MM/yyyy") & " " & Format(time3rdEnd.EditValue, "HH:mm:ss")) Then
            date3rdEnd.DateTime = date3rdStart.DateTime
            time3rdEnd.Time = time3rdStart.Time
        End If
        If DateDiff(DateInterval.Day, CDate(Format(date3rdStart.EditValue, "dd/MM/yyyy") & " " & Format(time3rdStart.EditValue, "HH:mm:ss")), CDate(Format(date3rdEnd.EditValue, "dd/MM/yyyy") & " " & Format(time3rdEnd.EditValue, "HH:mm:ss"))) <= 1 Then
            radio3rdDay.Visible = True
        Else
            radio3rdDay.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Saves third-party training as four chained inserts, each keyed by a fresh GetNewSeed value.
    ''' The course row is saved with levels -1 and zero duration. The event row carries the course
    ''' key and the start and end. The staff-training row links the event to myStaffID with level
    ''' -1. The attendance row is typed 'Training'. Each insert runs on its own, so an error midway
    ''' leaves the rows already written in place.
    ''' </summary>
    Private Sub bttnSave3rdParty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnSave3rdParty.Click
        Try
            Dim blnIsOneDay As Boolean
            blnIsOneDay = False
            ' The duration choice counts only while radio3rdDay is visible, which is when the span
            ' is a day or less. Index 1 then sets the flag that is stored in bHALFDAY.
            If radio3rdDay.Visible = True And radio3rdDay.SelectedIndex = 1 Then
                blnIsOneDay = True
            End If
            Dim iNewID As Long
            iNewID = GetNewSeed(myDad)
            myExecString = "INSERT INTO agHRTRAININGCOURSES (SYSHRTRAININGCOURSES," & _
                                                            "sCOURSENAME," & _
                                                            "iLEVELS," & _
                                                            "iDAYS," & _
                                                            "iHOURS," & _
                                                            "iMINS, " & _
                                                            "bPAYED," & _
                                                            "bHALFDAY) " & _
                                    "VALUES (" & _
                                        iNewID.ToString & _
                                        ",?" & _
                                    ",-1,0,0,0," & _
                                    CInt(chk3rdPayed.Checked) & "," & _
                                    CInt(blnIsOneDay) & ")"
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.Parameters.Clear()
            myExec.Parameters.AddWithValue("@sCOURSENAME", txt3rdName.Text)
            myExec.ExecuteNonQuery()
            myExec.Parameters.Clear()

            Dim iNewCourseID As Long
            ' iNewCourseID holds the key of the event row. iNewID is the course key that the event
            ' points to.
            iNewCourseID = GetNewSeed(myDad)
            myExecString = "INSERT INTO agHRTRAININGEVENTS (SYSHRTRAININGEVENTS, iCOURSEID,dSTART,dEND,iOCCURENCE) VALUES (" & _
                                iNewCourseID.ToString & "," & _
                                iNewID.ToString & "," & _
                                "'" & Format(date3rdStart.EditValue, "MM/dd/yyyy") & _
                                " " & Format(time3rdStart.EditValue, "HH:mm:ss") & "','" & _
                                Format(date3rdEnd.EditValue, "MM/dd/yyyy") & _
                                " " & Format(time3rdEnd.EditValue, "HH:mm:ss") & "',1)"
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            ' This insert has no ? markers. The parameters were cleared after the course insert,
            ' so none carry over.
            myExec.ExecuteNonQuery()

            myExecString = "INSERT INTO agHRSTAFFTRAINING (SYSHRSTAFFTRAINING, iEVENTID, sSTAFFID, iLEVELID) VALUES (" & _
                            GetNewSeed(myDad).ToString & "," & _
                            iNewCourseID.ToString & ",?,-1)"
            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.Parameters.AddWithValue("@sSTAFFID", If(myStaffID, String.Empty))
            myExec.ExecuteNonQuery()
            myExec.Parameters.Clear()

            myExecString = "INSERT INTO agHRSTAFFATTENDANCE (SYSHRSTAFFATTENDANCE, sSTAFFID, dSTART, dEND, sTYPE, sAUTHORISEDBY, sNAME, bPAYED, bHALFDAY) VALUES (" & _
                            GetNewSeed(myDad).ToString & ",?,'" & _
                            Format(date3rdStart.EditValue, "MM/dd/yyyy") & _
                            " " & Format(time3rdStart.EditValue, "HH:mm:ss") & "','" & _
                            Format(date3rdEnd.EditValue, "MM/dd/yyyy") & _
                            " " & Format(time3rdEnd.EditValue, "HH:mm:ss") & "','Training',?,?," & _
                            CInt(chk3rdPayed.Checked) & "," & _
                            CInt(blnIsOneDay) & ")"

            myExec.CommandText = myExecString
            myExec.Connection = myDad.myOleConnection
            myExec.Parameters.AddWithValue("@sSTAFFID", If(myStaffID, String.Empty))
            ' The authoriser is the current user's forename and surname from s3STAFF, joined by a
            ' space; this makes two lookups keyed by myDad.UserId.
            myExec.Parameters.AddWithValue("@sAUTHORISEDBY", GetDataField("s3STAFF", "FORENAME", "USERID=" & myDad.UserId.ToString) & " " & _
                            GetDataField("s3STAFF", "SURNAME", "USERID=" & myDad.UserId.ToString))
            myExec.Parameters.AddWithValue("@sNAME", txt3rdName.Text)
            myExec.ExecuteNonQuery()
            myExec.Parameters.Clear()
            txt3rdName.Text = ""
            ' Reloads the current course list so the new training shows at once.
            Call PopStaffCurrentCourses()
        Catch ex As Exception
            ' Clears any parameters left by the failed step so that the next use of the shared
            ' myExec does not bind stale values.
            If myExec IsNot Nothing Then myExec.Parameters.Clear()
            s3GBCode.cMsgBoxOK("OK", "There was an error saving the third party training", "Error", False, False)
        End Try

    End Sub

#Region " Memory Leak Stopper "

    ''' <summary>
    ''' Shows help for the control under the mouse. It uses late binding on sender. A control
    ''' without a Text property, or with empty text, falls back to the caption "Help". The form name
    ''' and the control name are passed to ShowHelp along with the caption.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim mystr As String

        Try
            mystr = sender.text
        Catch ex As Exception
            mystr = "Help"
        End Try
        If mystr = "" Then
            mystr = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, mystr, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth first. Every control at every depth, containers included, gets
    ''' DoHelp on MouseHover. Running it a second time would attach the handler again, and each
    ''' hover would then call DoHelp twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        For Each ctrl As Control In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If

            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next
    End Sub

#End Region

#Region " Form Loading "

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Attaches hover help once, when the form loads.
        Call ItterateControls(Me)

    End Sub

    ''' <summary>
    ''' Lays out tableCalendar as one DateTime "Date" column, then string columns named "1" to "31"
    ''' (one per day of the month), then the Boolean "IsNewYear" column, 33 columns in all. A second
    ''' call would throw, because DataTable rejects duplicate column names. The counter is the
    ''' shared field iAloop.
    ''' </summary>
    Private Sub BuildCalendarTable()
        Dim tableColumn As DataColumn

        tableColumn = New DataColumn
        tableColumn.Caption = "Date"
        tableColumn.ColumnName = "Date"
        tableColumn.DataType = GetType(System.DateTime)
        tableCalendar.Columns.Add(tableColumn)
        iAloop = 1
        Do While iAloop <= 31
            tableColumn = New DataColumn
            tableColumn.Caption = iAloop.ToString
            tableColumn.ColumnName = iAloop.ToString
            tableColumn.DataType = GetType(System.String)
            tableCalendar.Columns.Add(tableColumn)
            iAloop += 1
        Loop

        'hidden: new year (use to change from green to orange in week view
        tableColumn = New DataColumn
        tableColumn.Caption = "IsNewYear"
        tableColumn.ColumnName = "IsNewYear"
        tableColumn.DataType = GetType(System.Boolean)
        tableCalendar.Columns.Add(tableColumn)

    End Sub

#End Region

    Private Sub chkFlex_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFlex.CheckedChanged
        ' The flex panel shows exactly while chkFlex is ticked.
        pnlFlex.Visible = chkFlex.Checked
    End Sub
End Class
