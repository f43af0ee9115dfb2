' Shows the current user's messages two ways: unread ones in a grid and all of them as one-hour
' appointments on a scheduler calendar, then keeps the two views, a mark-as-read checkbox and a
' message text box in step as the user clicks. The MsgID custom field on each appointment is the
' key that joins a calendar entry to its grid row ID, to a status-bar item on myDad and to its
' entry in myDad's message queue. FormLoad must run after myDad is assigned, because every data
' call goes through it. A timer and a refresh button reload both views, and the delete and
' mark-read actions write to the s3USERMESSAGES table. The bDoUpdate flag stops code-driven
' checkbox changes from being written back to the database.
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils
Public Class frmSysAlerts
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Form whose bSysAlerts flag is cleared when this form is disposed.
    ''' </summary>
    Public mymum As frmBellerophon
    Public myDad As frmBellerophon
    Public MainForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Picture drawn on unread appointments, with the grayscale copy below used for read ones; both
    ''' stay Nothing if loading the picture fails.
    ''' </summary>
    Dim myImage As Image
    Dim myGryImage As Image
    ''' <summary>
    ''' True while the day view shows the hours captured in FormLoad, and False while it shows the
    ''' full 24 hours.
    ''' </summary>
    Dim bDefHrs As Boolean = True
    Dim myDefStart As TimeSpan
    Dim myDefend As TimeSpan
    ''' <summary>
    ''' SYSID of the user named 'system'; when it is non-zero, the queries and Delete All keep only
    ''' messages sent by that user.
    ''' </summary>
    Dim mySysID As Long = 0
    ''' <summary>
    ''' LabelId values that mark an appointment as read (4) or unread (0); the code compares labels
    ''' against them to decide read state and which picture to draw.
    ''' </summary>
    Dim iReadMsg As Int16 = 4
    Dim iUnReadMsg As Int16 = 0
    ''' <summary>
    ''' Set to False while code changes ceMarkAsRead so that its CheckedChanged handler does not
    ''' call MarkAsRead.
    ''' </summary>
    Dim bDoUpdate As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each step has its own Try so that a failure clearing the flag does not skip DelUserScreen.
    ''' </summary>
    Private Sub frmSysAlerts_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bSysAlerts = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Captures the default visible hours before anything else so that btnShowHrs can restore them
    ''' later.
    ''' </summary>
    Public Sub FormLoad()

        myDefStart = SchedAlerts.Views.DayView.VisibleTime.Start
        myDefend = SchedAlerts.Views.DayView.VisibleTime.End

        SchedAlerts.GoToDate(Now.AddDays(-1))
        Try
            ' Any failure while loading or scaling the picture is ignored, which leaves both
            ' images Nothing.
            myImage = ScaleImage(myDad.GetMyPic(GetID("SYSID", "s3USER", "USERNAME='system'", myDad)), 30, 30)
            myGryImage = Grayscale(ScaleImage(myDad.GetMyPic(GetID("SYSID", "s3USER", "USERNAME='system'", myDad)), 30, 30))
        Catch ex As Exception
            'Do Nothing
        End Try

        ' Must be set before GetUserMessages, because that method builds its sender filter from
        ' this value.
        mySysID = GetID("SYSID", "s3USER", "USERNAME='system'", myDad)
        GetUserMessages()
        ' The two task views are embedded only when neither flag is set; otherwise their host
        ' panels are disposed.
        If Not cnstbHelpDeskVer And Not cnstbCRMVer Then
            Dim myfrmstuff As New frmViewTasks
            POrders.Controls.Clear()
            myfrmstuff.myDad = myDad
            myfrmstuff.viewStaffID = CInt(GetID("sysID", "s3Staff", "userID = " & myDad.UserId, myDad))
            myfrmstuff.view = "POorders"
            ' A Form must have TopLevel set to False before it can be added to another control's
            ' Controls collection, or WinForms throws.
            myfrmstuff.TopLevel = False
            myfrmstuff.Visible = True
            myfrmstuff.Dock = System.Windows.Forms.DockStyle.Fill
            myfrmstuff.BringToFront()
            myfrmstuff.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
            POrders.Controls.Add(myfrmstuff)
            ' Same setup as above, this time for the "Orders" view in its own panel.
            Dim myfrmstuff1 As New frmViewTasks
            Orders.Controls.Clear()
            myfrmstuff1.myDad = myDad
            myfrmstuff1.viewStaffID = CInt(GetID("sysID", "s3Staff", "userID = " & myDad.UserId, myDad))
            myfrmstuff1.view = "Orders"
            myfrmstuff1.TopLevel = False
            myfrmstuff1.Visible = True
            myfrmstuff1.Dock = System.Windows.Forms.DockStyle.Fill
            myfrmstuff1.BringToFront()
            myfrmstuff1.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
            Orders.Controls.Add(myfrmstuff1)
        Else
            Me.POrders.Dispose()
            Me.Orders.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Reloads both views from scratch: an OLE DB query fills the grid with unread messages only,
    ''' and a second query through an ADODB recordset rebuilds every calendar appointment, read and
    ''' unread. Any failure ends in a single error message box.
    ''' </summary>
    Private Sub GetUserMessages()
        Dim mySelect As String
        Try
            mySelect = ""
            Dim myRs As New ADODB.Recordset
            Dim myDa As System.Data.OleDb.OleDbDataAdapter
            Dim myDt As System.Data.DataTable
            Dim myUsers As String = ""
            ' For example, a mySysID of 12 appends " AND USERSENTID=12" to both WHERE clauses.
            If Not mySysID = 0 Then
                myUsers = " AND USERSENTID=" & mySysID.ToString
            End If
            mySelect = "SELECT s3USERMESSAGES.SYSID AS ID, s3USERMESSAGES.USERSENTID, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Msg From], "
            mySelect = mySelect & "s3USERMESSAGES.MESSAGE AS Message, s3USERMESSAGES.mdate AS [Sent Date], RTRIM(CONVERT(char, s3USERMESSAGES.mTime, 108)) as [Sent Time], "
            ' ISNULL treats a message whose bREAD was never set as unread.
            mySelect = mySelect & "ISNULL(bREAD,'False') as MSGREAD "
            mySelect = mySelect & "FROM s3USERMESSAGES LEFT OUTER JOIN "
            mySelect = mySelect & "s3STAFF ON s3USERMESSAGES.USERSENTID = s3STAFF.USERid "
            mySelect = mySelect & "WHERE s3USERMESSAGES.SENTTO = " & myDad.UserId.ToString & myUsers & " AND ISNULL(bREAD,'False')='False'"
            mySelect = mySelect & " ORDER BY [Sent Date], [Sent Time]"
            myDa = New System.Data.OleDb.OleDbDataAdapter(mySelect, myDad.myOleConnection)
            myDt = New System.Data.DataTable("Msgs")
            myDa.Fill(myDt)
            Me.GridAlerts.DataSource = myDt
            ' Columns are hidden by position and match the SELECT order (ID, USERSENTID, MSGREAD),
            ' so reordering the SELECT would hide the wrong columns.
            GridViewAlerts.Columns(0).Visible = False
            GridViewAlerts.Columns(1).Visible = False
            GridViewAlerts.Columns(6).Visible = False

            ' Appointments are created in code rather than bound to a data source, so the
            ' custom-field mappings need no column names; they are cleared and added again on each
            ' reload.
            SchedulerStorage1.Appointments.Clear()
            SchedulerStorage1.Appointments.CustomFieldMappings.Clear()
            SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("From", ""))
            SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("MsgID", ""))


            mySelect = "SELECT s3USERMESSAGES.SYSID AS ID, s3USERMESSAGES.USERSENTID, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Msg From], "
            mySelect = mySelect & "s3USERMESSAGES.MESSAGE AS Message, s3USERMESSAGES.mdate AS [Sent Date], RTRIM(CONVERT(char, s3USERMESSAGES.mTime, 108)) as [Sent Time], "
            mySelect = mySelect & "ISNULL(bREAD,'False') as MSGREAD "
            mySelect = mySelect & "FROM s3USERMESSAGES LEFT OUTER JOIN "
            mySelect = mySelect & "s3STAFF ON s3USERMESSAGES.USERSENTID = s3STAFF.USERid "
            ' Same query without the unread filter, so read messages still appear on the calendar.
            mySelect = mySelect & "WHERE s3USERMESSAGES.SENTTO = " & myDad.UserId.ToString & myUsers
            mySelect = mySelect & " ORDER BY [Sent Date], [Sent Time]"

            ' A keyset cursor makes RecordCount return a real count; a forward-only cursor would
            ' report -1 and skip the loop.
            myRs.Open(mySelect, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
            Try
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                While Not myRs.EOF
                    AddMsgToCal(myRs.Fields("ID").Value.ToString, myRs.Fields("Message").Value, myRs.Fields("Sent Date").Value, myRs.Fields("Sent Time").Value, myRs.Fields("USERSENTID").Value.ToString, myRs.Fields("Msg From").Value.ToString, myRs.Fields("MSGREAD").Value)
                    myRs.MoveNext()
                End While
                ' Moving focus to -1 and then to 0 forces FocusedRowChanged to fire even when row
                ' 0 was already focused, so the first unread message gets selected on the calendar
                ' and shown.
                GridViewAlerts.FocusedRowHandle = -1
                GridViewAlerts.FocusedRowHandle = 0
            End If
            Finally
            ' The recordset is closed even if adding an appointment fails, and the outer Catch
            ' still reports the error.
            myRs.Close()
            End Try
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error getting the System Messages.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Places a message in the hour slot it was sent in: a message sent at 14:37 gets a start of
    ''' 14:00 and an end of 15:00 on its sent date.
    ''' </summary>
    Private Sub AddMsgToCal(ByVal myMsgID As String, ByVal myMsg As String, ByVal myDateSent As Date, ByVal myTimeSent As Date, ByVal myUserFromID As String, ByVal myUserName As String, ByVal myMsgRead As Boolean)
        Dim myStartTime As Date
        ' The date and the hour are joined as text and then converted back to a Date, so this
        ' depends on the current culture reading its own CStr date format.
        myStartTime = CStr(myDateSent) & " " & Format(myTimeSent, "HH") & ":00:00"
        Dim appointment As Appointment = SchedulerStorage1.CreateAppointment(AppointmentType.Normal)
        appointment.AllDay = False
        appointment.Description = myMsg
        appointment.Subject = myUserName & " sent on " & CStr(myDateSent) & " at " & CStr(myTimeSent)
        appointment.Start = myStartTime
        appointment.End = myStartTime.AddHours(1)
        appointment.CustomFields("From") = myUserFromID
        ' MsgID links this appointment to its grid row, its status-bar item and its message-queue
        ' entry.
        appointment.CustomFields("MsgID") = myMsgID
        If myMsgRead Then
            appointment.LabelId = iReadMsg
        Else
            appointment.LabelId = iUnReadMsg
        End If

        SchedulerStorage1.Appointments.Add(appointment)
    End Sub

    ''' <summary>
    ''' Read appointments get the gray picture and every other label gets the coloured one.
    ''' </summary>
    Private Sub SchedAlerts_InitAppointmentImages(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentImagesEventArgs) Handles SchedAlerts.InitAppointmentImages
        If e.Appointment.LabelId = iReadMsg Then
            Dim imageInfo As New DevExpress.XtraScheduler.Drawing.AppointmentImageInfo()
            imageInfo.Image = myGryImage
            e.ImageInfoList.Add(imageInfo)
        Else
            Dim imageInfo As New DevExpress.XtraScheduler.Drawing.AppointmentImageInfo()
            imageInfo.Image = myImage
            e.ImageInfoList.Add(imageInfo)
        End If
    End Sub

    ''' <summary>
    ''' When exactly one appointment is selected, the checkbox is set with bDoUpdate off so nothing
    ''' is written to the database. Read messages are shown straight away because they have no grid
    ''' row. Unread ones are found in the grid by ID and focused there.
    ''' </summary>
    Private Sub SchedAlerts_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchedAlerts.SelectionChanged
        If SchedAlerts.SelectedAppointments.Count = 1 Then 'A Msg has been clicked
            bDoUpdate = False
            If SchedAlerts.SelectedAppointments(0).LabelId = iReadMsg Then
                ceMarkAsRead.Checked = True

                ShowMsg()
            Else
                ceMarkAsRead.Checked = False
                If GridViewAlerts.RowCount > 0 Then
                    Dim counter As Integer = 0
                    For counter = 0 To (GridViewAlerts.RowCount - 1)
                        If GridViewAlerts.GetRowCellValue(counter, "ID") = SchedAlerts.SelectedAppointments(0).CustomFields("MsgID") Then
                            ' Focusing the row raises FocusedRowChanged, which selects the same
                            ' appointment and shows its text.
                            GridViewAlerts.FocusedRowHandle = counter
                            ShowMsg()
                        End If
                    Next
                End If
            End If

        Else
            txtMsg.Text = ""
        End If
        ' Restored after both branches, although FocusedRowChanged may already have set it back to
        ' True during the loop.
        bDoUpdate = True

    End Sub

    Private Sub GridViewAlerts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewAlerts.Click

    End Sub

    ''' <summary>
    ''' Reads the first selected appointment, so every caller checks that a selection exists first.
    ''' </summary>
    Private Sub ShowMsg()
        txtMsg.Text = ""
        txtMsg.Text = "Message From: " & SchedAlerts.SelectedAppointments(0).Subject
        txtMsg.Text = txtMsg.Text & vbCrLf
        txtMsg.Text = txtMsg.Text & SchedAlerts.SelectedAppointments(0).Description

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Polls for new messages on each tick unless the user has paused polling.
        If Not cboxPause.Checked Then
            GetUserMessages()
        End If

    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetUserMessages()
    End Sub
    ''' <summary>
    ''' Finds the appointment whose MsgID equals the focused row's ID, selects it in the active
    ''' view, syncs the checkbox without writing to the database and shows its text. A negative
    ''' handle means no data row is focused, so nothing happens.
    ''' </summary>
    Private Sub GridViewAlerts_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewAlerts.FocusedRowChanged
        If GridViewAlerts.FocusedRowHandle >= 0 Then
            Dim counter As Integer = 0
            Dim selCal As SchedulerViewBase = SchedAlerts.ActiveView
            Dim selMsgID As String = GridViewAlerts.GetRowCellValue(GridViewAlerts.FocusedRowHandle, "ID")
            For counter = 0 To SchedulerStorage1.Appointments.Count - 1
                If SchedulerStorage1.Appointments(counter).CustomFields("MsgID") = selMsgID Then
                    selCal.SelectAppointment(SchedulerStorage1.Appointments(counter))
                    bDoUpdate = False
                    If SchedulerStorage1.Appointments(counter).LabelId = iReadMsg Then
                        ceMarkAsRead.Checked = True
                    Else
                        ceMarkAsRead.Checked = False
                    End If
                    bDoUpdate = True
                    ShowMsg()
                End If
            Next counter
        End If

    End Sub

    Private Sub GridViewAlerts_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewAlerts.RowStyle
        If e.RowHandle >= 0 Then
            Dim mydate As Date
            mydate = GridViewAlerts.GetRowCellValue(e.RowHandle, "Sent Date")
            ' DateDiff in days from now to the sent date is negative for any earlier calendar day:
            ' a message sent yesterday gives -1 and is shown red, while one sent today gives 0 and
            ' is shown green.
            If DateDiff(DateInterval.Day, Now(), mydate) < 0 Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = Color.White
            Else
                e.Appearance.BackColor = Color.Green
                e.Appearance.ForeColor = Color.White
            End If
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If SchedAlerts.SelectedAppointments.Count > 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to Delete the Selected Message?", "Please Confirm", False, False) = 1 Then
                ' The timer is paused so that a poll cannot rebuild the views mid-delete; it is
                ' turned back on after both success and failure.
                Timer1.Enabled = False
                Try
                    DelData("s3USERMESSAGES", "SYSID=" + SchedAlerts.SelectedAppointments(0).CustomFields("MsgID"))

                    DelMsgFromStatusBar(SchedAlerts.SelectedAppointments(0).CustomFields("MsgID").ToString)
                    ' ItemLinks(0) is the counter caption, so the message count is the number of
                    ' links minus one, followed by the user's total row count.
                    myDad.ribsMain.ItemLinks(0).Caption = (myDad.ribsMain.ItemLinks.Count - 1).ToString & " Message(s): of " & CondRecordCount(myDad, "s3USERMESSAGES", "SENTTO=" & myDad.UserId.ToString).ToString
                    Dim selApt As Appointment = SchedAlerts.SelectedAppointments(0)
                    ' Only unread messages have a grid row, and the selection handlers keep that
                    ' row focused alongside the selected appointment.
                    If selApt.LabelId = iUnReadMsg Then
                        GridViewAlerts.DeleteSelectedRows()
                    End If
                    selApt.Delete()
                    txtMsg.Text = ""

                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error trying to Delete the Message.", "Error", False, False)
                End Try
                Timer1.Enabled = True

            End If
        Else
            cMsgBoxOK("Ok", "You must Select a Message from the Calendar.", "Nothing Selected", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Joins the table and the WHERE text into a DELETE statement exactly as given and runs it on
    ''' myDad's OLE DB connection, which must already be open.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim mySQLStr As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim myOledbcmd = New System.Data.OleDb.OleDbCommand
        With myOledbcmd
            .CommandText = mySQLStr
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub
    ''' <summary>
    ''' The value is inserted verbatim, so string values must arrive already quoted, as MarkAsRead
    ''' does with "'True'".
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal myField As String, ByVal myVal As String, ByVal myWhere As String)
        Dim mySQLStr As String = "UPDATE " & myTable & " SET " & myField & "=" & myVal & " WHERE " & myWhere
        Dim myOledbcmd = New System.Data.OleDb.OleDbCommand
        With myOledbcmd
            .CommandText = mySQLStr
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Clears every message link on the status bar, then deletes only the rows sent to the current
    ''' user by mySysID before reloading. Messages from other senders stay in the table.
    ''' </summary>
    Private Sub btnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAll.Click
        If Not GridViewAlerts.RowCount > 0 Then
            Exit Sub
        End If
        If cMsgBox("Yes", "No", "Are you sure you want to Delete All the Messages?", "Please Confirm", False, False) = 1 Then
            Timer1.Enabled = False
            DelMsgFromStatusBar(CStr(0), True)
            DelData("s3USERMESSAGES", "SENTTO=" & myDad.UserId.ToString & " AND USERSENTID=" & mySysID.ToString)
            myDad.ribsMain.ItemLinks(0).Caption = (myDad.ribsMain.ItemLinks.Count - 1).ToString & " Message(s): of " & CondRecordCount(myDad, "s3USERMESSAGES", "SENTTO=" & myDad.UserId.ToString).ToString
            txtMsg.Text = ""
            GetUserMessages()
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 0 of ItemLinks is the counter caption, so the loops start at 1. Disposing a link
    ''' shrinks the collection, and any exception during a pass starts the whole pass again through
    ''' a recursive call.
    ''' </summary>
    Private Sub DelMsgFromStatusBar(ByVal myMsgID As String, Optional ByVal bAll As Boolean = False)
        Dim myCount As Integer = 0
        If bAll Then
            Try
                For myCount = 1 To myDad.ribsMain.ItemLinks.Count - 1
                    myDad.ribsMain.ItemLinks(myCount).Dispose()
                Next
            Catch ex As Exception
                DelMsgFromStatusBar(myMsgID, True)
            End Try
        Else
            Try
                For myCount = 1 To myDad.ribsMain.ItemLinks.Count - 1
                    ' Matches by numeric ItemId, so myMsgID must be a number string.
                    If myDad.ribsMain.ItemLinks(myCount).ItemId = CDbl(myMsgID) Then
                        myDad.ribsMain.ItemLinks(myCount).Dispose()
                    End If
                Next
            Catch ex As Exception
                DelMsgFromStatusBar(myMsgID, False)
            End Try
        End If

    End Sub

    Private Sub txtMsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMsg.Click

    End Sub

    Private Sub txtMsg_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMsg.EditValueChanged

    End Sub

    ''' <summary>
    ''' Switches between a full day (0:00 up to a one-day TimeSpan) and the hours saved in FormLoad.
    ''' Work time is changed too so that the visible hours match the working hours.
    ''' </summary>
    Private Sub btnShowHrs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowHrs.Click
        If bDefHrs Then
            Dim myStart As New TimeSpan(0, 0, 0, 0, 0)
            Dim myEnd As New TimeSpan(1, 0, 0, 0, 0)

            SchedAlerts.Views.DayView.VisibleTime.Start = myStart
            SchedAlerts.Views.DayView.VisibleTime.End = myEnd
            SchedAlerts.Views.DayView.WorkTime.Start = myStart
            SchedAlerts.Views.DayView.WorkTime.End = myEnd
            bDefHrs = False
            btnShowHrs.Text = "Show Default Hrs"
        Else
            SchedAlerts.Views.DayView.VisibleTime.Start = myDefStart
            SchedAlerts.Views.DayView.VisibleTime.End = myDefend

            SchedAlerts.Views.DayView.WorkTime.Start = myDefStart
            SchedAlerts.Views.DayView.WorkTime.End = myDefend
            bDefHrs = True
            btnShowHrs.Text = "Show 24Hr Calender"
        End If
        SchedAlerts.Refresh()
    End Sub

    Private Sub sp1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sp1.EditValueChanged
        ' The spin editor sets how many days the day view shows side by side.
        SchedAlerts.Views.DayView.DayCount = Convert.ToInt32(sp1.Value)
        SchedAlerts.Refresh()
    End Sub

    Private Sub GridAlerts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAlerts.Click

    End Sub

    Private Sub ceMarkAsRead_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceMarkAsRead.CheckedChanged
        ' Only changes made by the user reach the database, because code-driven changes happen
        ' with bDoUpdate set to False.
        If bDoUpdate Then
            MarkAsRead(ceMarkAsRead.Checked)
        End If
    End Sub
    ''' <summary>
    ''' Removes the message's status-bar link and writes bREAD as 'True' or 'False', matching the
    ''' ISNULL default used in the queries. Marking a message unread reloads both views so that it
    ''' returns to the grid. Marking it read removes it from myDad's message queue while myDad's
    ''' timer is paused, then deletes its grid row.
    ''' </summary>
    Private Sub MarkAsRead(ByVal bVal As Boolean)
        If SchedAlerts.SelectedAppointments.Count > 0 Then
            Timer1.Enabled = False
            DelMsgFromStatusBar(SchedAlerts.SelectedAppointments(0).CustomFields("MsgID").ToString)
            ' Unlike the delete handlers, this caption leaves out the total row count.
            myDad.ribsMain.ItemLinks(0).Caption = (myDad.ribsMain.ItemLinks.Count - 1).ToString & " Message(s):"
            UpdateData("s3USERMESSAGES", "bREAD", "'" & bVal.ToString & "'", "SYSID=" + SchedAlerts.SelectedAppointments(0).CustomFields("MsgID"))
            If bVal Then
                SchedAlerts.SelectedAppointments(0).LabelId = iReadMsg
            Else
                SchedAlerts.SelectedAppointments(0).LabelId = iUnReadMsg
                GetUserMessages()
            End If

            If bVal Then
                myDad.mTimer.Enabled = False
                Dim myItem As System.Windows.Forms.ListViewItem = Nothing
                For Each myItem In myDad.lvMessageQueUe.Items
                    If myItem.SubItems(0).Text = SchedAlerts.SelectedAppointments(0).CustomFields("MsgID") Then
                        myItem.Remove()
                    End If
                Next
                myDad.mTimer.Enabled = True
                GridViewAlerts.DeleteSelectedRows()
            End If
            Timer1.Enabled = True
        Else
            ' With nothing selected, the checkbox is flipped back with bDoUpdate off so that the
            ' revert does not call this method again.
            bDoUpdate = False
            ceMarkAsRead.Checked = Not ceMarkAsRead.Checked
            bDoUpdate = True
            cMsgBoxOK("Ok", "You must Select a Message from the Calendar.", "Nothing Selected", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Uses the hovering control's Text as the help tag and falls back to "Help" when the control
    ''' has no Text or it is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myTag As String
        Try
            myTag = sender.text
        Catch ex As Exception
            myTag = "Help"
        End Try
        If myTag = "" Then
            myTag = "Help"
        End If
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myTag, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to MouseHover on every control, both
    ''' containers and the controls inside them.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim tmpCont As System.Windows.Forms.Control
        For Each tmpCont In ParentCont.Controls
            If tmpCont.Controls.Count > 0 Then
                ItterateControls(tmpCont)
            End If
            Try
                AddHandler tmpCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on the Load event to hook up help, separately from FormLoad.
        ItterateControls(Me)
    End Sub
End Class
