' Loads enabled routes and existing route schedules into two list views, then writes a new or
' replacement schedule from the day checkboxes, schedule-type radio buttons and date pickers.
' FormStart fills both lists, refreshes the schedule display and centres two panels over it.
' SaveSched checks the input and, for a new save, creates an ID row keyed by a fresh seed; for an
' update it keeps only the dated rows referenced by orders. It then writes one schedule row per
' ticked day and expands the date range into single dated rows before refreshing the lists. The
' date-picker handlers keep the end date no earlier than the start and within five calendar years
' of it.
Imports System
Imports ADODB
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmDispSched
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each step has its own Try, so a failure clearing the flag does not skip DelUserScreen, and
    ''' neither failure reaches the caller. Me.Tag must convert to a Long, or CLng throws and the
    ''' screen entry is not removed.
    ''' </summary>
    Private Sub frmDispSched_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bSched = False
        Catch Ex As Exception

        End Try

        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch Ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this handles Load, so Skin runs once when the form first loads and not on
    ''' each activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Both route lists are filled before the schedule display is refreshed. PopRoutesLIST may
    ''' disable pMain when no enabled routes exist. Panels are centred last, after the schedule has
    ''' been refreshed and populated.
    ''' </summary>
    Public Sub FormStart()
        PopRoutesLIST()
        PopScheduledRoutesLIST()
        ShowWeekNumbers()
        DispSched.RefreshSched()
        PopSched()
        CentrePanels()
    End Sub
    Private Sub CentrePanels()
        ' Example: DispSched width 800 and left 10, with pDayRoutes width 200, gives 800/2 - 200/2
        ' + 10 = 310. The "/" yields a Double that is converted to the integer position.
        pDayRoutes.Left = DispSched.Width / 2 - pDayRoutes.Width / 2 + DispSched.Left
        pDayRoutes.Top = DispSched.Height / 2 - pDayRoutes.Height / 2 + DispSched.Top
        pExtend.Left = DispSched.Width / 2 - pExtend.Width / 2 + DispSched.Left
        pExtend.Top = DispSched.Height / 2 - pExtend.Height / 2 + DispSched.Top
    End Sub
    Private Sub PopRoutesLIST()
        Dim myCount As Short
        Dim myRecordset As New Recordset
        Dim mySQL As String

        ' Only routes whose rENABLED holds True are listed, ordered by name.
        mySQL = "SELECT * FROM s3DISPROUTES WHERE s3DISPROUTES.rENABLED='True' ORDER BY rROUTENAME"

        ' A keyset cursor gives a real RecordCount, which the loop below depends on; a
        ' forward-only cursor may report -1.
        myRecordset.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        lviewRoutes.Items.Clear()

        If myRecordset.RecordCount > 0 Then

            myRecordset.MoveFirst()

            Dim iTEM As ListViewItem
            Dim SYSID As Long

            For myCount = 1 To myRecordset.RecordCount
                SYSID = myRecordset.Fields("SYSID").Value
                ' The route's SYSID becomes the item text. SaveSched reads it back from
                ' SubItems(0) and converts it to Long for the ID row.
                iTEM = New ListViewItem(SYSID)

                iTEM.SubItems.Add(myRecordset.Fields("rROUTENAME").Value)
                iTEM.SubItems.Add(myRecordset.Fields("rROUTEDESC").Value)

                lviewRoutes.Items.AddRange(New ListViewItem() {iTEM})

                myRecordset.MoveNext()
            Next
        Else
            ' With no enabled routes the whole main panel is disabled; nothing in this code
            ' enables it again.
            cMsgBoxOK("Ok", "There are no Routes setup. You must setup Routes before you can Schedule them.", "Error", False, False)
            pMain.Enabled = False
        End If

        myRecordset.Close()

    End Sub
    Private Sub PopScheduledRoutesLIST()
        Dim myRecordset As New Recordset
        Dim myRecordset2 As New Recordset
        Try
            Dim myCount, myCount2 As Short
            Dim mySDate As Date, myEDate As Date
            Dim myId As Long
            Dim mySQL As String
            Dim DOWSTRING, SCHEDSTRING, ROUTENAME As String
            Dim iTEM As ListViewItem

            DOWSTRING = ""
            SCHEDSTRING = ""
            ROUTENAME = ""

            ' Each distinct sROUTEID holds one saved schedule and becomes one list item, queried
            ' separately below.
            mySQL = "SELECT DISTINCT sROUTEID AS ROUTEID FROM s3DISPROUTESCHED"

            myRecordset.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            lviewScheduledRoutes.Items.Clear()

            If myRecordset.RecordCount > 0 Then

                myRecordset.MoveFirst()

                For myCount = 1 To myRecordset.RecordCount
                    'GET THE ROUTE ID
                    myId = myRecordset.Fields("ROUTEID").Value
                    'SCROLL THROUGH EACH RECORD RETRIEVE DOW AND SCHEDULE TYPE
                    mySQL = "SELECT s3DISPROUTES.rROUTENAME AS ROUTENAME, s3DISPROUTES.rROUTEDESC AS ROUTEDESC, "
                    ' The joins go route SYSID to s3DISPROUTESCHEDID.sSCHEDID, and that table's
                    ' SYSID to s3DISPROUTESCHED.sROUTEID. So sROUTEID holds the ID-row key
                    ' SaveSched creates, not the route's own SYSID.
                    mySQL &= "s3DISPROUTESCHEDID.sSCHEDID AS SCHEDID, s3DISPROUTESCHED.sROUTEID AS ROUTEID, s3DISPROUTESCHED.sDAYOFWEEK AS DOW, "
                    mySQL &= "s3DISPROUTESCHED.sSTARTDATE AS SDATE, s3DISPROUTESCHED.sENDDATE AS EDATE, s3DISPROUTESCHED.sWEEK AS WEEK, "
                    mySQL &= "s3DISPROUTESCHED.sBIWEEK AS BIWEEK, s3DISPROUTESCHED.sMONTH AS MONTH, s3DISPROUTESCHED.sQUARTER AS QUARTER, "
                    mySQL &= "s3DISPROUTESCHED.sSIXMONTH AS SIXMONTH, s3DISPROUTESCHED.sANNUAL AS ANNUAL, s3DISPROUTESCHED.sONEOFF AS ONEOFF "
                    mySQL &= "FROM s3DISPROUTES LEFT OUTER JOIN "
                    mySQL &= "s3DISPROUTESCHEDID ON s3DISPROUTES.SYSID = s3DISPROUTESCHEDID.sSCHEDID LEFT OUTER JOIN "
                    mySQL &= "s3DISPROUTESCHED ON s3DISPROUTESCHEDID.SYSID = s3DISPROUTESCHED.sROUTEID "
                    mySQL &= "WHERE s3DISPROUTESCHED.sROUTEID =" & myId.ToString

                    myRecordset2.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    'USE ROUTE NAME AND DOW AND SCHEDULE TYPE AND MOVE TO NEXT RECORD
                    ROUTENAME = myRecordset2.Fields("ROUTENAME").Value
                    ' Name, dates and type flags come from the first row only; every row of one
                    ' save is written with the same values.
                    mySDate = myRecordset2.Fields("SDATE").Value
                    myEDate = myRecordset2.Fields("EDATE").Value

                    ' The checks run in order and a later match overwrites an earlier one.
                    ' SaveSched writes at most one of these flags as True, because the radio
                    ' buttons are exclusive.
                    If myRecordset2.Fields("WEEK").Value = True Then
                        SCHEDSTRING = "Weekly"
                    End If
                    If myRecordset2.Fields("BIWEEK").Value = True Then
                        SCHEDSTRING = "Bi Weekly"
                    End If
                    If myRecordset2.Fields("MONTH").Value = True Then
                        SCHEDSTRING = "Monthly"
                    End If
                    If myRecordset2.Fields("ONEOFF").Value = True Then
                        SCHEDSTRING = "One Off"
                    End If

                    ' Day numbers 1 to 7 map to Mon to Sun. These match the day numbers SaveSched
                    ' writes from the checkbox positions.
                    For myCount2 = 1 To myRecordset2.RecordCount
                        If myRecordset2.Fields("DOW").Value = 1 Then
                            DOWSTRING += "Mon,"
                        End If
                        If myRecordset2.Fields("DOW").Value = 2 Then
                            DOWSTRING += "Tue,"
                        End If
                        If myRecordset2.Fields("DOW").Value = 3 Then
                            DOWSTRING += "Wed,"
                        End If
                        If myRecordset2.Fields("DOW").Value = 4 Then
                            DOWSTRING += "Thu,"
                        End If
                        If myRecordset2.Fields("DOW").Value = 5 Then
                            DOWSTRING += "Fri,"
                        End If
                        If myRecordset2.Fields("DOW").Value = 6 Then
                            DOWSTRING += "Sat,"
                        End If
                        If myRecordset2.Fields("DOW").Value = 7 Then
                            DOWSTRING += "Sun,"
                        End If
                        myRecordset2.MoveNext()
                    Next
                    ' Drops the trailing comma, e.g. "Mon,Wed," becomes "Mon,Wed".
                    DOWSTRING = Microsoft.VisualBasic.Left(DOWSTRING, Len(DOWSTRING) - 1)

                    ' The first column is the ID-row key, which an UPDATE save reads back as the
                    ' key to rebuild.
                    iTEM = New ListViewItem(myId)
                    iTEM.SubItems.Add(ROUTENAME)
                    iTEM.SubItems.Add(SCHEDSTRING)
                    iTEM.SubItems.Add(DOWSTRING)
                    iTEM.SubItems.Add(mySDate)
                    iTEM.SubItems.Add(myEDate)

                    lviewScheduledRoutes.Items.AddRange(New ListViewItem() {iTEM})

                    ' Both strings are cleared so one route's days and type do not carry into the
                    ' next item.
                    SCHEDSTRING = ""
                    DOWSTRING = ""
                    myRecordset2.Close()
                    myRecordset.MoveNext()
                Next

            End If

            myRecordset.Close()

        Catch Ex As Exception
            ' Whichever recordset is still open is closed before the message; items added before
            ' the error stay in the list.
            If myRecordset2.State = ObjectStateEnum.adStateOpen Then myRecordset2.Close()
            If myRecordset.State = ObjectStateEnum.adStateOpen Then myRecordset.Close()
            cMsgBoxOK("Ok", "There was an Error Populating the Scheduled Routes List.", "Error", False, False)
        End Try
    End Sub
    Private Sub btnRefreshRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshRoutes.Click
        PopRoutesLIST()
    End Sub
    Private Sub lviewRoutes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewRoutes.SelectedIndexChanged

    End Sub
    Private Sub btnSaveSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSched.Click
        Dim REBUILD As Boolean = False
        ' The deleted-route check runs only when a route is selected. With none selected,
        ' SaveSched runs and reports the missing selection itself.
        If lviewRoutes.SelectedItems.Count > 0 Then
            REBUILD = CheckRouteDeleted("s3DISPROUTES", "SYSID", lviewRoutes)
        End If

        If REBUILD = False Then
            SaveSched("NEW", "Save", "Saved", "Saving")
        Else
            cMsgBoxOK("Ok", "You cannot Save a New Route Schedule using this Route as it has been Deleted.", "Error", False, False)
            ' Instead of saving, all three lists are refreshed through their buttons so the
            ' deleted route disappears.
            btnRefreshRoutes.PerformClick()
            btnRefreshSchedRoutes.PerformClick()
            btnRefreshSched.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' mySaveStatus is "NEW" or "UPDATE"; myMsg1 and myMsg2 fill the confirm and completion
    ''' messages. Each stage runs only while FLAG is still False, so the first failed check shows
    ''' its message and stops the save with nothing written.
    ''' </summary>
    Private Sub SaveSched(ByVal mySaveStatus As String, ByVal myMsg1 As String, ByVal myMsg2 As String, ByVal myMsg3 As String)
        Dim myCount2 As Short
        Dim mySchedRouteDate As Date
        Dim LASTDATE As Integer
        Dim FLAG As Boolean
        Dim FLAGCOUNT As Short
        FLAG = False
        FLAGCOUNT = 0
        Dim SQL2 As String = ""
        Dim SQLN2 As String = ""
        Dim mySeed As Long
        Dim CHK As CheckBox
        Dim myCount As Short
        Dim myCmds As OleDb.OleDbCommand
        Dim myFRM As frmBellerophon
        Dim mySQL As String
        Dim myTempPrimaryKey, myPrimaryKey As Long
        Dim myL2 As Short

        If mySaveStatus = "NEW" Then
            If FLAG = False Then
                If lviewRoutes.SelectedItems.Count < 1 Then
                    FLAG = True
                    cMsgBoxOK("Ok", "You must Select a Route Name to Assign Route Schedule Choices to.", "No Route Name Selected", False, False)
                End If
            End If
        End If

        If FLAG = False Then
            'SETUP A ARRAY TO UPDATE THE SCHEDULE DAY CHECKBOXES ON SCHED TABLE
            'AND ALSO EVALUATE IF ANY OF THE CHECKBOXES HAVE BEEN TICKED

            'COUNT HOW MANY CHECKBOXES HAVE BEEN TICKED
            myCount2 = 1
            ' ReDim (7) gives slots 0 to 7, and slots 1 to 7 are used. A slot is filled by the
            ' checkbox's position in pDays.Controls, not by its Tag. Every control in pDays must
            ' be a CheckBox, or the loop's cast throws.
            ReDim arrDaysTicked(7)
            'TELL THE SYSTEM WHICH DAYS HAVE BEEN TICKED
            For Each CHK In pDays.Controls
                If CHK.Checked = True Then
                    arrDaysTicked(myCount2).DAYTICKED = True
                    FLAGCOUNT = FLAGCOUNT + 1
                Else
                    arrDaysTicked(myCount2).DAYTICKED = False
                End If
                myCount2 += 1
            Next

            'CHECK NO OF TICKED DAYS IS ZERO 
            If FLAGCOUNT = 0 Then
                FLAG = True
                cMsgBoxOK("Ok", "You must tick at least one day to accompany the Route Schedule Choice.", "No Days Ticked", False, False)
            End If

        End If

        If FLAG = False Then
            'HANDLE EXCEPTION OF WEEKLY SELECTED BUT DATES LESS THAN A WEEK
            If rbWeekly.Checked = True Then
                ' Equal start and end dates get one day added to the end, which also raises
                ' dtpEndDate_ValueChanged.
                If dtpStartDate.Value = dtpEndDate.Value Then
                    dtpEndDate.Value = dtpEndDate.Value.AddDays(1)
                End If
            End If
        End If

        If FLAG = False Then
            'PREPARE SQL TO WRITE ROUTE SCHED CHOICES TO DATABASE
            SQL2 = "INSERT INTO s3DISPROUTESCHED (SYSID,sROUTEID,sDAYOFWEEK,sSTARTDATE,sENDDATE,"
            ' The column order here must match the order of values built for each day row below.
            SQL2 &= "sWEEK,sBIWEEK,sMONTH,sQUARTER,sSIXMONTH,sANNUAL,sONEOFF)"

            ' Each piece ends with ',' so the next value stays inside quotes; the opening quote is
            ' added after the day number. Dates are written as yyyyMMdd in the invariant culture,
            ' which the server reads the same way under any date order.
            SQLN2 = dtpStartDate.Value.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "','"
            SQLN2 &= dtpEndDate.Value.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "','"
        End If

        If FLAG = False Then

            ' Nothing is written unless the confirm box returns 1.
            If cMsgBox("Yes", "No", myMsg1 & " this Route Schedule?", "Confirm " & myMsg1, False, False) = 1 Then

                myCmds = New OleDb.OleDbCommand
                myFRM = myDad

                'IF NEW CREATE ID RECORD
                If mySaveStatus = "NEW" Then

                    mySeed = GetNewSeed(myDad)
                    ' A new save gets a fresh key from GetNewSeed. This key links the ID row to
                    ' every schedule and dated row written below.
                    myPrimaryKey = CLng(mySeed.ToString)

                    mySQL = "INSERT INTO s3DISPROUTESCHEDID (SYSID,sSCHEDID) "
                    mySQL &= "VALUES (" & myPrimaryKey.ToString & ","
                    ' The ID row pairs the new key with the SYSID of the route selected in
                    ' lviewRoutes.
                    mySQL &= CLng(lviewRoutes.SelectedItems.Item(0).SubItems(0).Text).ToString & ")"

                    myCmds.CommandText = mySQL
                    myCmds.Connection = myFRM.myOleConnection
                    myCmds.ExecuteScalar()
                End If

                'IF UPDATE SOME STUFF NEEDS TO BE TAKEN CARE OF FIRST THEN PROCEED AS FOR NEW
                If mySaveStatus = "UPDATE" Then

                    '-- TRUNCATE temp table
                    '-- INSERT data from main table for route to be deleted
                    '-- DELETE route schedule records
                    '-- DELETE scheduled routes records
                    '-- INSERT data from temp table

                    mySQL = "TRUNCATE TABLE s3TEMPDISPSCHEDULEDROUTES; INSERT INTO s3TEMPDISPSCHEDULEDROUTES SELECT DISTINCT s3DISPSCHEDULEDROUTES.SYSID, s3DISPSCHEDULEDROUTES.dROUTEID, s3DISPSCHEDULEDROUTES.dDATE FROM s3DISPSCHEDULEDROUTES RIGHT OUTER JOIN s3ORDERSCHEDROUTES ON s3DISPSCHEDULEDROUTES.SYSID = s3ORDERSCHEDROUTES.oSCHEDROUTEID WHERE(s3DISPSCHEDULEDROUTES.dROUTEID = " & CLng(lviewScheduledRoutes.SelectedItems.Item(0).SubItems(0).Text).ToString & ")"
                    ' The batch empties the temp table and copies in this schedule's distinct
                    ' dated rows that s3ORDERSCHEDROUTES references. The WHERE on the left table
                    ' makes the right join keep only rows with orders. After the two deletes, only
                    ' those rows come back.
                    myCmds.CommandText = mySQL
                    myCmds.Connection = myFRM.myOleConnection
                    myCmds.ExecuteScalar()

                    mySQL = "DELETE FROM s3DISPROUTESCHED WHERE sROUTEID=" & CLng(lviewScheduledRoutes.SelectedItems.Item(0).SubItems(0).Text).ToString
                    myCmds.CommandText = mySQL
                    myCmds.Connection = myFRM.myOleConnection
                    myCmds.ExecuteScalar()

                    mySQL = "DELETE FROM s3DISPSCHEDULEDROUTES WHERE dROUTEID=" & CLng(lviewScheduledRoutes.SelectedItems.Item(0).SubItems(0).Text).ToString
                    myCmds.CommandText = mySQL
                    myCmds.Connection = myFRM.myOleConnection
                    myCmds.ExecuteScalar()

                    mySQL = "INSERT INTO s3DISPSCHEDULEDROUTES SELECT SYSID, dROUTEID, dDATE FROM s3TEMPDISPSCHEDULEDROUTES"
                    myCmds.CommandText = mySQL
                    myCmds.Connection = myFRM.myOleConnection
                    myCmds.ExecuteScalar()

                    ' An update keeps the existing key from the scheduled list, so the old ID row
                    ' is reused rather than recreated.
                    myPrimaryKey = lviewScheduledRoutes.SelectedItems.Item(0).SubItems(0).Text

                End If

                'NOW WRITE THE SCHED CHOICE
                For myCount = 1 To 7
                    'use array to check which checkboxes have been clicked
                    If arrDaysTicked(myCount).DAYTICKED = True Then
                        'ONLY WRITE RECORDS FOR CHECKBOXES TICKED
                        mySeed = GetNewSeed(myDad)
                        ' Each ticked day gets its own seed as row key, while all share
                        ' myPrimaryKey as sROUTEID.
                        myTempPrimaryKey = CLng(mySeed.ToString)
                        mySQL = SQL2
                        mySQL &= " VALUES ("

                        mySQL &= myTempPrimaryKey.ToString & ","
                        mySQL &= myPrimaryKey.ToString & ","
                        ' The day number is followed by the quote that opens the start-date value
                        ' held in SQLN2.
                        mySQL &= myCount.ToString & ",'"
                        mySQL &= SQLN2
                        ' Boolean.ToString writes "True" or "False" as text. The quarter,
                        ' six-month and annual columns are always written as '0'.
                        mySQL &= rbWeekly.Checked.ToString & "','"
                        mySQL &= rbBiWeekly.Checked.ToString & "','"
                        mySQL &= rbMonthly.Checked.ToString & "','"
                        mySQL &= "0','"
                        mySQL &= "0','"
                        mySQL &= "0','"
                        mySQL &= rbOneOff.Checked.ToString & "')"

                        myCmds.CommandText = mySQL
                        myCmds.Connection = myFRM.myOleConnection
                        myCmds.ExecuteScalar()
                    End If
                Next

                'NOW WRITE THE SCHED DATES
                myL2 = 1
                ' LASTDATE is the whole-day span between the pickers, e.g. 1st to 15th gives 14,
                ' so the loop makes passes 0 to 15. Each pass hands its offset to
                ' GetSchedRouteDate.
                LASTDATE = (DateDiff(DateInterval.Day, dtpStartDate.Value, dtpEndDate.Value))

                'CYCLE THROUGH EACH DATE IN THE RANGE
                For myCount = 0 To LASTDATE + 1

                    If rbOneOff.Checked = True Then
                        mySchedRouteDate = GetSchedRouteDate(myCount)
                    End If
                    If rbWeekly.Checked = True Then
                        mySchedRouteDate = GetSchedRouteDate(myCount)
                    End If
                    If rbBiWeekly.Checked = True Then
                        ' myL2 steps once per seven passes of the date loop, cycling 1 to 4. Only
                        ' the passes in the second and fourth week of each four keep their date.
                        If myL2 = 2 Or myL2 = 4 Then
                            'ok bi weekly is week 2 or 4 in a row of 4
                            mySchedRouteDate = GetSchedRouteDate(myCount)
                        Else
                            ' 01/01/9999 marks a pass as skipped; day and month are both 01, so
                            ' day-first and month-first cultures read it alike.
                            mySchedRouteDate = CDate("01/01/9999")
                        End If
                        ' Trace: passes 0 to 6 run in week 1 and are skipped. Pass 6 moves myL2 to
                        ' 2, so passes 7 to 13 are kept. Passes 14 to 20 are skipped, 21 to 27 are
                        ' kept, and pass 27 takes myL2 to 5, which wraps to 1.
                        If (myCount + 1) Mod 7 = 0 Then myL2 += 1
                        If myL2 > 4 Then myL2 = 1
                    End If
                    If rbMonthly.Checked = True Then
                        'ok monthly is first 7 days of each month
                        mySchedRouteDate = GetSchedRouteDate(myCount)
                        ' Only days 1 to 7 of each month survive, e.g. the 2nd is kept and the 8th
                        ' is skipped.
                        If mySchedRouteDate.Day > 7 Then
                            mySchedRouteDate = CDate("01/01/9999")
                        End If
                    End If

                    If mySchedRouteDate <> CDate("01/01/9999") Then
                        'we have a winner
                        mySQL = "INSERT INTO s3DISPSCHEDULEDROUTES (SYSID,dROUTEID,dDATE) "
                        ' INSERT with a SELECT and no FROM yields one row, or none when the WHERE
                        ' NOT EXISTS fails. This lets a date already restored from the temp table
                        ' be skipped without an error.
                        mySQL = mySQL & "SELECT "

                        ' A seed is drawn even when the NOT EXISTS check then inserts nothing.
                        mySQL = mySQL & GetNewSeed(myDad).ToString & ","
                        mySQL = mySQL & myPrimaryKey.ToString & ",'"
                        mySQL = mySQL & mySchedRouteDate.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "' "
                        ' A date an UPDATE has already put back from the temp table is not added again.
                        mySQL = mySQL & "WHERE NOT EXISTS (SELECT 1 FROM s3DISPSCHEDULEDROUTES WHERE dROUTEID=? AND dDATE=?)"

                        myCmds.CommandText = mySQL
                        ' The command object is reused for every statement, so old parameters are
                        ' cleared. The two OleDb "?" markers are bound by position: key first,
                        ' then date.
                        myCmds.Parameters.Clear()
                        myCmds.Parameters.AddWithValue("?", myPrimaryKey)
                        myCmds.Parameters.AddWithValue("?", mySchedRouteDate.Date)
                        myCmds.Connection = myFRM.myOleConnection
                        myCmds.ExecuteScalar()

                    End If

                Next

                ' The lists are refreshed before ResetRoute clears the inputs, and only then does
                ' the completion message show.
                PopScheduledRoutesLIST()
                PopSched()
                ResetRoute()
                cMsgBoxOK("Ok", "The Route Schedule has been " & myMsg2 & ".", myMsg1 & " Complete", False, False)

            End If

        End If
    End Sub
    ''' <summary>
    ''' Setting dtpStartDate raises its handler, which copies the start into the end date; the end
    ''' is then set to Now again.
    ''' </summary>
    Private Sub ResetRoute()
        Dim CHK As CheckBox
        rbWeekly.Checked = True
        For Each CHK In pDays.Controls
            CHK.Checked = False
        Next
        dtpStartDate.Value = Now()
        dtpEndDate.Value = Now()
    End Sub
    Private Sub dtpStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStartDate.ValueChanged
        Dim DOW As Short
        ' A start date earlier than the current moment is moved up to Now, time of day included.
        If dtpStartDate.Value < Now() Then
            dtpStartDate.Value = Now()
        End If
        If rbOneOff.Checked = True Then
            ' DayOfWeek numbers Sunday as 0 through Saturday as 6, and that number is matched
            ' against each checkbox Tag. The save loop instead numbers days 1 to 7 by control
            ' position.
            DOW = dtpStartDate.Value.DayOfWeek()
            CheckBoxs(DOW)
        End If
        ' Every change of start date resets the end date to the same value, so the end must be
        ' picked after the start.
        dtpEndDate.Value = dtpStartDate.Value
    End Sub
    Private Sub CheckBoxs(ByVal myDay As Short)
        Dim CHK As CheckBox = Nothing
        For Each CHK In pDays.Controls
            ' Tag is an Object compared late-bound with a Short, so a Tag of "3" matches day 3.
            If CHK.Tag = myDay Then
                CHK.Checked = True
            Else
                CHK.Checked = False
            End If
        Next
    End Sub
    Private Sub dtpEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEndDate.ValueChanged
        Dim yy, ed As Short
        ' An end date before the start is raised to the start.
        If dtpEndDate.Value < dtpStartDate.Value Then
            dtpEndDate.Value = dtpStartDate.Value
        End If
        'handle ex users picking back to ex years
        yy = 5
        ' Only calendar years are compared. Start year Y and end year Y+7 give ed 7, so the end
        ' moves back 2 years to Y+5; the span in days can still approach six years.
        ed = Year(dtpEndDate.Value) - Year(dtpStartDate.Value)
        If ed > yy Then
            dtpEndDate.Value = dtpEndDate.Value.AddYears(-(ed - yy))
        End If
    End Sub
End Class
