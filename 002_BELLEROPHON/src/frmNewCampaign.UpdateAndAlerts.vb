' Holds the campaign form's update and alert logic: a customer check list whose first item works
' as select-all, an alert insert that notifies the assigned staff member, and the save,
' change-tracking and clear actions for a campaign. btnUpdate_Click builds the UPDATE, then calls
' checkChanges, which compares the form against the stored row and fills form-level change flags
' and messages. It then writes the campaign row, adds or removes the auto-start event row, and
' writes one history row per change in a single batched command. btnClear_Click sets campaignID
' back to 0, and the update path refuses to save until a campaign is loaded again.
Imports System.Data.OleDb

Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler

Partial Public Class frmNewCampaign
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Turns any value into text and doubles each single quote so it can sit inside a quoted SQL
    ''' literal, e.g. O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Item 0 is a select-all entry: checking or unchecking it copies that state to every item, and
    ''' changing any other item unchecks item 0. While bAllCustOff is set, a change to item 0 does
    ''' not cascade, so a programmatic uncheck of item 0 leaves the other items alone.
    ''' </summary>
    Private Sub lbCustSearchResults_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles lbCustSearchResults.ItemCheck
        Dim i As Integer
        If e.Index = 0 Then
            If Not bAllCustOff Then
                If lbCustSearchResults.Items(0).CheckState = CheckState.Checked Then
                    For i = 0 To lbCustSearchResults.Items.Count - 1

                        lbCustSearchResults.Items(i).CheckState = CheckState.Checked

                    Next
                Else
                    For i = 0 To lbCustSearchResults.Items.Count - 1

                        lbCustSearchResults.Items(i).CheckState = CheckState.Unchecked

                    Next
                End If
            End If
        Else
            ' The SelectedIndex test keeps the cascade from the select-all loop, which runs while
            ' item 0 is normally the selected row, from unchecking item 0 again.
            If e.Index > 0 And lbCustSearchResults.SelectedIndex > 0 Then
                bAllCustOff = True
                lbCustSearchResults.Items(0).CheckState = CheckState.Unchecked
                bAllCustOff = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts one agAlerts row under a fresh seed id, audits it, then maps staffID to a user and
    ''' notifies that user. Notification failures are reported separately and leave the inserted row
    ''' in place.
    ''' </summary>
    Public Sub createAlert(ByVal taskID As Integer, ByVal staffID As Integer, ByVal startDate As Date, ByVal remindDate As Date, ByVal status As String, ByVal bSendAlert As Boolean, Optional ByVal subject As String = "", Optional ByVal priority As Integer = 0, Optional ByVal parent As Integer = 0, Optional ByVal child As Integer = 0, Optional ByVal timeConstraint As Integer = 0)
        Dim showMailCMD As OleDbCommand = New OleDbCommand
        showMailCMD.Connection = myDad.myOleConnection
        Dim dow As String
        Dim newid As Integer
        Dim endDate As Date = remindDate

        Dim length As String = s3GBCode.GetText("STASKNAME", "AGTASKADMIN, AGTASKASSIGN", "AGTASKADMIN.SYSTASKADMIN = AGTASKASSIGN.SYSTASKADMIN AND SYSTASKASSIGN = " & taskID, myDad)

        dow = endDate.DayOfWeek
        ' The same id is the row key and the key written to the audit entry.
        newid = s3GBCode.GetNewSeed(myDad)
        Dim commandText0 As String
        commandText0 = "Insert into agAlerts(sysAlertID, sysTaskAssign, sysStaffID, StartDate, dRemindDate, EndDate, Subject, Status, Priority, sNotes, iparenttask, ichildtask, bRemindSent, bEscSent) "
        commandText0 &= " Values ("
        commandText0 &= newid & ","
        commandText0 &= taskID & ","
        commandText0 &= staffID & ",'"

        ' StartDate gets startDate, and both dRemindDate and EndDate get the remind time, because
        ' endDate is a copy of remindDate.
        commandText0 &= Format(startDate, "MM/dd/yyyy H:mm") & "', '"
        commandText0 &= Format(endDate, "MM/dd/yyyy H:mm") & "','"
        commandText0 &= Format(remindDate, "MM/dd/yyyy H:mm") & "', "
        ' Subject and Status go in as positional OleDb parameters, which bind in the order they
        ' are added below. A null subject or status becomes an empty string.
        commandText0 &= "?, "
        commandText0 &= "?, "
        commandText0 &= priority & ", '"
        commandText0 &= "Notes" & "', "
        commandText0 &= parent & ","
        commandText0 &= child
        ' A new alert starts with both the reminder-sent and escalation-sent flags stored as
        ' 'False'.
        commandText0 &= ", 'False','False')"

        showMailCMD.CommandText = commandText0
        showMailCMD.Parameters.AddWithValue("?", If(subject, ""))
        showMailCMD.Parameters.AddWithValue("?", If(status, ""))

        Try
            showMailCMD.ExecuteScalar()
            ' This runs only after the insert succeeds. A failed insert skips auditing and all
            ' notification and jumps to the outer error message.
            s3GBCode.audit(myDad.UserId, "agAlerts", "insert", newid, myDad)

            Dim toEMail As String


            ' staffID is an S3STAFF SYSID and is mapped to its USERID. The email address is looked
            ' up with that user id before the id is checked.
            Dim userID As Integer = s3GBCode.GetID("USERID", "S3STAFF", "SYSID =" & staffID, myDad)

            toEMail = s3GBCode.GetText("EMAIL", "S3STAFF", "USERID = " & userID, myDad)

            ' A staff row with no user id greater than 0 gets neither an in-app alert nor an
            ' email.
            If userID > 0 Then

                Try
                    Dim msg As String
                    msg = "A new task has been assigned to you. Details should be in your alert calendar on date " & remindDate

                    ' The in-app alert depends only on bSendAlert. The email is independent of it
                    ' and needs a non-empty address and emailEnabled returning true for this task.
                    If bSendAlert Then s3GBCode.SystemALERT(myDad, userID, msg)

                    If toEMail.Length > 0 Then
                        If s3GBCode.emailEnabled(taskID, myDad) Then s3GBCode.SendEmail("CRM@crm-notify.example", toEMail, "New Task Assigned", msg, False, Nothing, "")


                    End If
                Catch ex2 As Exception
                    s3GBCode.cMsgBoxOK("OK", "There has been an error sending the alert.", "Error", True, True)
                End Try

            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There has been an error adding the alert.", "Error", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the stored campaign row and, for each editable field, sets its change flag and an
    ''' old-to-new message used later as history text. When no row matches, the flags and messages
    ''' keep whatever values they had before.
    ''' </summary>
    Public Sub checkChanges(ByVal campid As Integer)

        Dim rs1 As New ADODB.Recordset
        rs1.ActiveConnection = myDad.myConnection

        rs1.Open("SELECT * FROM AGCAMPAIGNS WHERE SYSCAMPAIGNID = " & campid)
        If Not rs1.EOF Then
            rs1.MoveFirst()
            ' CheckString is applied before comparing, so the comparison sees the same name text
            ' the UPDATE writes.
            If s3GBCode.CheckString(txtCampName.Text) <> rs1.Fields("sCAMPAIGNNAME").Value Then
                bCampNameChange = True
                sCampNameChange = "Campaign name changed from " & rs1.Fields("sCAMPAIGNNAME").Value & " to " & s3GBCode.CheckString(txtCampName.Text)
            Else
                bCampNameChange = False
                sCampNameChange = ""
            End If
            ' The selected task name is mapped back to its SYSTASKADMIN id for the comparison. The
            ' message maps the stored id forward to its name, so both sides read as names.
            If s3GBCode.GetID("SYSTASKADMIN", "AGTASKADMIN", "STASKNAME = " & "'" & SqlText(lbCampTasks.SelectedValue) & "'", myDad) <> rs1.Fields("SYSTASKID").Value Then
                bCampTaskChange = True
                sCampTaskChange = "Campaign task changed from " & s3GBCode.GetText("sTaskName", "agTASKADMIN", "sysTASKADMIN = " & rs1.Fields("SYSTASKID").Value, myDad)
                sCampTaskChange &= " to " & lbCampTasks.SelectedValue
            Else
                bCampTaskChange = False
                sCampTaskChange = ""
            End If
            If s3GBCode.GetID("SYSTASKADMIN", "AGTASKADMIN", "STASKNAME = " & "'" & SqlText(lbCampCustTasks.SelectedValue) & "'", myDad) <> rs1.Fields("SYSCUSTTASKID").Value Then
                bCustTaskChange = True
                sCustTaskChange = "Customer campaign task changed from " & s3GBCode.GetText("sTaskName", "agTASKADMIN", "sysTASKADMIN = " & rs1.Fields("SYSCUSTTASKID").Value, myDad)
                sCustTaskChange &= " to " & lbCampCustTasks.SelectedValue
            Else
                bCustTaskChange = False
                sCustTaskChange = ""
            End If
            ' Only the date part is compared, because the UPDATE stores start and end as
            ' MM/dd/yyyy with no time. The message still shows the full picker value.
            If dtCampStart.DateTime.Date <> rs1.Fields("dStartDate").Value Then
                bStartDateChange = True
                sStartDateChange = "Campaign start date changed from " & rs1.Fields("dStartDate").Value & " to " & dtCampStart.DateTime
            Else
                bStartDateChange = False
                sStartDateChange = ""
            End If
            If dtCampEnd.DateTime.Date <> rs1.Fields("dEndDate").Value Then
                bEndDateChange = True
                sEndDateChange = "Campaign end date changed from " & rs1.Fields("dEndDate").Value & " to " & dtCampEnd.DateTime
            Else
                bEndDateChange = False
                sEndDateChange = ""
            End If

            ' A stored null counts as not auto-starting. The event row is added or removed after
            ' the UPDATE succeeds.
            If chAutoStart.Checked <> s3GBCode.FixNullBool(rs1.Fields("bAutoStart").Value) Then

                If chAutoStart.Checked Then
                    sAutoStartChange = "Campaign now set to auto start."
                    bAutoStartChange = True
                Else
                    sAutoStartChange = "Campaign no longer set to auto start."
                    bAutoStartChange = True


                End If

            Else
                bAutoStartChange = False
                sAutoStartChange = ""
            End If

        End If

        rs1.Close()

    End Sub

    ''' <summary>
    ''' Saves only when a campaign is loaded, the name is not empty and the end is not before the
    ''' start; the same day is allowed. Both task names are resolved to ids before anything is
    ''' written.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim sqlstr As String = ""
        Dim sqlHistory As String = ""

        Dim taskID As Integer = s3GBCode.GetID("SYSTASKADMIN", "AGTASKADMIN", "STASKNAME = " & "'" & SqlText(lbCampTasks.SelectedValue) & "'", myDad)
        Dim custTaskID As Integer = s3GBCode.GetID("SYSTASKADMIN", "AGTASKADMIN", "STASKNAME = " & "'" & SqlText(lbCampCustTasks.SelectedValue) & "'", myDad)

        If campaignID > 0 And txtCampName.Text <> "" And dtCampEnd.DateTime >= dtCampStart.DateTime Then
            sqlstr = "UPDATE AGCAMPAIGNS SET SCAMPAIGNNAME = '" & s3GBCode.CheckString(txtCampName.Text) & "', SYSTASKID = " & taskID & ", SYSCUSTTASKID = " & custTaskID & ", "
            ' The Boolean is concatenated as its text, so bAutoStart is stored as 'True' or
            ' 'False'.
            sqlstr &= " DSTARTDATE = '" & Format(dtCampStart.DateTime, "MM/dd/yyyy") & "', DENDDATE = '" & Format(dtCampEnd.DateTime, "MM/dd/yyyy") & "', bAutoStart = '" & chAutoStart.Checked & "' WHERE SYSCAMPAIGNID = " & campaignID

            Try
                ' This must run before the UPDATE. Afterwards the stored row would already match
                ' the form, and no change would be detected or logged.
                checkChanges(campaignID)

                myCMD.CommandText = sqlstr
                myCMD.ExecuteScalar()
                ' Turning auto-start on adds an AGEVENTACTION row for this campaign dated at the
                ' start date. Turning it off deletes every event row whose IEVENTID is this
                ' campaign id.
                If bAutoStartChange Then
                    If chAutoStart.Checked Then
                        myCMD.CommandText = "INSERT INTO AGEVENTACTION(SYSEVENTACTION, IEVENTID, ICUSTID, DDATETIME, IORDERID, IPOID) VALUES "
                        myCMD.CommandText &= " (" & s3GBCode.GetNewSeed(myDad) & ", " & campaignID & ", 0, '" & Format(dtCampStart.DateTime, "MM/dd/yyyy") & "', 0,0)"
                        myCMD.ExecuteScalar()
                    Else
                        myCMD.CommandText = "DELETE FROM AGEVENTACTION WHERE IEVENTID = " & campaignID
                        myCMD.ExecuteScalar()
                    End If
                End If
                ' The label starts with a line break, so any warnings added below begin on a new
                ' line.
                lblMessage.Text = Environment.NewLine
                sqlHistory = ""
                ' The history command shares the connection and transaction of myCMD, so it runs
                ' in the same context as the campaign UPDATE.
                Dim historyCMD As OleDbCommand = New OleDbCommand
                historyCMD.Connection = myCMD.Connection
                historyCMD.Transaction = myCMD.Transaction
                ' Each change appends its own INSERT, with a new seed and one ? placeholder, and
                ' adds its parameter in the same order so the positional binding lines up. For
                ' example, a changed name and end date give two INSERTs and two parameters, in
                ' that order.
                If bCampNameChange Then
                    sqlHistory &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES ("
                    ' SYSTASKID is written as 0 for every history row. The timestamp is now in the
                    ' cnstDTBINFORMAT layout plus HH:mm:ss.
                    sqlHistory &= s3GBCode.GetNewSeed(myDad) & ", " & campaignID & ", 0, '" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "', ?," & myDad.UserId & ");"
                    historyCMD.Parameters.AddWithValue("?", " " & sCampNameChange)
                End If
                If bCampTaskChange Then
                    sqlHistory &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES ("
                    sqlHistory &= s3GBCode.GetNewSeed(myDad) & ", " & campaignID & ", 0, '" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "', ?," & myDad.UserId & ");"
                    historyCMD.Parameters.AddWithValue("?", " " & sCampTaskChange)

                    ' The button reading "End Campaign" is taken to mean the campaign is running,
                    ' so a warning is shown. The change is still saved.
                    If btnStartEndCampaign.Text = "End Campaign" Then
                        lblMessage.Text &= "Please be aware that changing the task of a campaign that has started " & Environment.NewLine
                        lblMessage.Text &= " will only take affect if you end and restart the campaign." & Environment.NewLine
                    End If
                End If
                If bCustTaskChange Then
                    sqlHistory &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES ("
                    sqlHistory &= s3GBCode.GetNewSeed(myDad) & ", " & campaignID & ", 0, '" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "', ?," & myDad.UserId & ");"
                    historyCMD.Parameters.AddWithValue("?", " " & sCustTaskChange)
                    If btnStartEndCampaign.Text = "End Campaign" Then
                        lblMessage.Text &= "Please be aware that changing the customer task of a campaign that has started " & Environment.NewLine
                        lblMessage.Text &= " will only take affect on new customers to the campaign." & Environment.NewLine
                    End If

                End If
                If bStartDateChange Then
                    sqlHistory &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES ("
                    sqlHistory &= s3GBCode.GetNewSeed(myDad) & ", " & campaignID & ", 0, '" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "', ?," & myDad.UserId & ");"
                    historyCMD.Parameters.AddWithValue("?", " " & sStartDateChange)
                End If
                If bEndDateChange Then
                    sqlHistory &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES ("
                    sqlHistory &= s3GBCode.GetNewSeed(myDad) & ", " & campaignID & ", 0, '" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "', ?," & myDad.UserId & ");"
                    historyCMD.Parameters.AddWithValue("?", " " & sEndDateChange)
                End If

                If bAutoStartChange Then
                    sqlHistory &= " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES ("
                    sqlHistory &= s3GBCode.GetNewSeed(myDad) & ", " & campaignID & ", 0, '" & Format(Date.Now, s3GBCode.cnstDTBINFORMAT & " HH:mm:ss") & "', ?," & myDad.UserId & ");"
                    historyCMD.Parameters.AddWithValue("?", " " & sAutoStartChange)
                End If
                If lblMessage.Text <> "" Then lblMessage.Visible = True
                historyCMD.CommandText = sqlHistory
                ' When nothing changed, the batch is empty and no history command is executed.
                If sqlHistory <> "" Then
                    historyCMD.ExecuteScalar()
                End If


                ' Reached only after the campaign, event and history writes have all succeeded.
                getCampaigns(campaignID, False)

                s3GBCode.cMsgBoxOK("OK", "Campaign updated successfully.", "Campaign Updated", True, True)
            Catch ex As Exception
                ' Any exception from checkChanges, the UPDATE, the event row or the history batch
                ' lands here. Statements that already ran before the failure are not undone here.
                s3GBCode.cMsgBoxOK("OK", "There has been an error updating the campaign history.", "Error", True, True)
            End Try

        Else
            ' Validation failed, so nothing is read or written.
            s3GBCode.cMsgBoxOK("OK", "There is an error with the campaign information you've input, please check the information.", "Error", True, True)

        End If

    End Sub

    ''' <summary>
    ''' Returns the form to a blank state with no campaign loaded. Both task lists go back to their
    ''' first entry, and the radio groups are set to -1 so no option is chosen.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        campaignID = 0
        txtCampName.Text = ""
        dtCampStart.DateTime = Date.Now
        dtCampEnd.DateTime = Date.Now

        lbCampTasks.SelectedIndex = 0
        lbCampCustTasks.SelectedIndex = 0

        txtCustSearch.Text = ""
        rgAddCustomers.SelectedIndex = -1
        rgAddType.SelectedIndex = -1
        lbCustSearchResults.Items.Clear()

        ' Start/End and Update stay disabled until a campaign is loaded again, matching the
        ' campaignID 0 that the update path rejects.
        btnStartEndCampaign.Enabled = False
        btnUpdate.Enabled = False

        txtCampStatus.Text = ""
        LabelControl9.Text = ""
        lblMessage.Text = ""
        chAutoStart.Visible = True
        btnSendEmail.Visible = False
    End Sub


End Class
