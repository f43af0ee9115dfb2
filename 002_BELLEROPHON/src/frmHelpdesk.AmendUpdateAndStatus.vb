' Runs the amend side of the helpdesk form and some of its filter controls. Combo, task, status
' and reopen handlers each append a timestamped line to txtJobNotes and raise a per-field flag.
' btnUpdate_Click later reads those flags and writes only the flagged fields to the s3ITHELPDESK
' row whose SYSID equals lblaJobNo.Text. It then writes the notes and last-update columns, sends
' completion or reassignment mail and re-runs the last filter. The arr* arrays must hold one entry
' per combo or list item in the same order, because each ID is read by SelectedIndex.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Math
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Discarding every key press means the combo's text can only change through a list selection,
    ''' so SelectedIndex stays in step with the ID arrays read at save time.
    ''' </summary>
    Private Sub cboxaAffectedSystem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxaAffectedSystem.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxaJobType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxaJobType.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxaPriority_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxaPriority.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxaGivenTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxaGivenTo.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' myOldRequestFrom supplies the "from" part of the note and then moves forward, so the next
    ''' change reports from this value. The ID is read from arrREQUESTFROM at the same index as the
    ''' selected item.
    ''' </summary>
    Private Sub cboxaRequestFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxaRequestFrom.SelectedIndexChanged
        ComboValueChanged("Changed the REQUEST from " & myOldRequestFrom & " to " & cboxaRequestFrom.Text)
        myOldRequestFrom = cboxaRequestFrom.Text
        myRequestFromUpdated = True
        myIsJobUpdated = True
        myAmendReqFromID = arrREQUESTFROM(cboxaRequestFrom.SelectedIndex).SYSID
    End Sub

    ''' <summary>
    ''' No ID is stored here; btnUpdate_Click reads arrSYSTEMTYPE at the current index when it
    ''' saves.
    ''' </summary>
    Private Sub cboxaSystemType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxaSystemType.SelectedIndexChanged
        ComboValueChanged("Changed the SYSTEM TYPE from " & myOldSystemType & " to " & cboxaSystemType.Text)
        myOldSystemType = cboxaSystemType.Text
        mySystemTypeUpdated = True
        myIsJobUpdated = True
    End Sub

    Private Sub cboxaAffectedSystem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxaAffectedSystem.SelectedIndexChanged
        ComboValueChanged("Changed the AFFECTED SYSTEM from " & myOldAffectedSystem & " to " & cboxaAffectedSystem.Text)
        myOldAffectedSystem = cboxaAffectedSystem.Text
        myAffectedSystemUpdated = True
        myIsJobUpdated = True
    End Sub


    '15/03/07
    Private Sub cboxaGivenTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxaGivenTo.SelectedIndexChanged
        ' Nothing is logged until SelectionChangeCommitted has set myGivenToReason. The flag is
        ' not cleared here, so later index changes log again with the last reason held in
        ' myinputbox.
        If myGivenToReason = True Then
            ComboValueChanged("Changed the GIVEN TO from " & myOldGivenTo & " to " & cboxaGivenTo.Text & " with the Valid Reason-" & myinputbox)
            myOldGivenTo = cboxaGivenTo.Text
            myGivenToUpdated = True
            myIsJobUpdated = True
            myAmendGivenToID = arrGIVENTO(cboxaGivenTo.SelectedIndex).SYSID
        End If
    End Sub

    Private Sub cboxaGivenTo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxaGivenTo.SelectionChangeCommitted
Sub1:
        ' InputBox returns an empty string on Cancel as well as on blank input, so this loop keeps
        ' asking until some reason text is entered.
        myinputbox = InputBox("Please Enter a Valid Reason For Changing The " & vbCrLf & " GIVEN TO.", "GIVEN TO Change Reason")
        If myinputbox = "" Then GoTo Sub1
        myGivenToReason = True
    End Sub

    ''' <summary>
    ''' Builds a line in the form "(dd/MM/yyyy at HH:mm)-USERNAME change text", with the user name
    ''' upper-cased, and appends it with a trailing line break so each change sits on its own line.
    ''' </summary>
    Private Sub ComboValueChanged(ByVal myChangeText As String)

        Dim myInsert As String = ""
        myInsert = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUsername()) & " " & myChangeText

        txtJobNotes.Text = txtJobNotes.Text & myInsert & vbCrLf
        ' SendKeys goes to whichever control has focus, so focus is moved first; Ctrl+End then
        ' places the caret at the newly added last line.
        txtJobNotes.Focus()
        SendKeys.Send("^({END})")

    End Sub

    ''' <summary>
    ''' Only records that the picker was touched. The comparison with the original date and the note
    ''' line are done in btnUpdate_Click.
    ''' </summary>
    Private Sub dtpaEstCompDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpaEstCompDate.ValueChanged
        myDateChanged = True
    End Sub

    Private Sub lboxaTasks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lboxaTasks.SelectedIndexChanged
        ' Logs Added or Removed from the current check state of the selected item, so a selection
        ' change without a check change can still log a line.
        If lboxaTasks.GetItemChecked(lboxaTasks.SelectedIndex) Then
            ComboValueChanged("Added the TASK " & lboxaTasks.SelectedItem)
        Else
            ComboValueChanged("Removed the TASK " & lboxaTasks.SelectedItem)
        End If
        myTasksUpdated = True
        myIsJobUpdated = True
    End Sub

    ''' <summary>
    ''' Order matters: validate, log the date change, write each flagged field, save tasks, resolve
    ''' and write status, then write notes and audit columns last so they include every note line
    ''' added above.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim blankcontrol As Boolean
        blankcontrol = False
        ' Only ComboBoxes placed directly in pChange are checked, and cboxaDays and cboxaStatus
        ' may be left empty.
        For Each c As Control In pChange.Controls
            If TypeOf (c) Is ComboBox Then
                If c.Name <> "cboxaDays" And c.Name <> "cboxaStatus" Then
                    If c.Text = "" Then
                        blankcontrol = True
                    End If
                End If
            End If
        Next

        If blankcontrol = True Then
            s3GBCode.cMsgBoxOK("Ok", "There is a blank box on the form. Please check and re-enter", "Update Error")
            Exit Sub
        End If

        Dim STR As String
        Dim myDad As frmBellerophon = Me.myDad
        Dim myAmendJobCOMMAND As New System.Data.OleDb.OleDbCommand
        Dim myEstComp As String
        Dim myResults As String

        'update EST COMP DATE field...EST COMP DATE TO BE UPDATED BEFORE NOTES FIELD

        If myDateChanged = True Then
            ' A note is added only when the value really differs, so opening the picker and
            ' keeping the same date logs nothing.
            If myOriginalDate <> dtpaEstCompDate.Value Then
                myResults = ""
                myEstComp = ""
                myEstComp = "Changed the EST COMP DATE from " & myOriginalDate & " to " & dtpaEstCompDate.Value
                myResults = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUsername()) & " " & myEstComp
                txtJobNotes.Text = txtJobNotes.Text & myResults & vbCrLf
                txtJobNotes.Focus()
                SendKeys.Send("^({END})")
                myEstCompDateUpdated = True
            End If
        End If

        ' After a save, myOriginalDate holds the saved value and the flag stays set, so a later
        ' update on the same job compares against this value.
        myOriginalDate = dtpaEstCompDate.Value
        myDateChanged = True

        'amend REQUEST FROM field...store new text

        If myRequestFromUpdated = True Then
            ' The new ID is concatenated as an integer. The job number goes through the positional
            ' ? parameter, whose name OLE DB ignores.
            Dim myREQUESTFROM As Integer = arrREQUESTFROM(cboxaRequestFrom.SelectedIndex).SYSID
            STR = "UPDATE s3ITHELPDESK SET hREQUESTFROM = " & myREQUESTFROM.ToString & " WHERE SYSID=?"
            myAmendJobCOMMAND.CommandText = STR
            myAmendJobCOMMAND.Parameters.Clear()
            myAmendJobCOMMAND.Parameters.AddWithValue("@SYSID", lblaJobNo.Text)
            myAmendJobCOMMAND.Connection = myDad.myOleConnection
            ' ExecuteScalar is used to run an UPDATE; its return value is not read.
            myAmendJobCOMMAND.ExecuteScalar()
        End If

        'amend SYSTEM TYPE field...store new text
        If mySystemTypeUpdated = True Then
            Dim mySYSTEMTYPE As Integer = arrSYSTEMTYPE(cboxaSystemType.SelectedIndex).SYSID
            STR = "UPDATE s3ITHELPDESK SET hSYSTEMTYPE = " & mySYSTEMTYPE.ToString & " WHERE SYSID=?"
            myAmendJobCOMMAND.CommandText = STR
            myAmendJobCOMMAND.Parameters.Clear()
            myAmendJobCOMMAND.Parameters.AddWithValue("@SYSID", lblaJobNo.Text)
            myAmendJobCOMMAND.Connection = myDad.myOleConnection
            myAmendJobCOMMAND.ExecuteScalar()
        End If

        'amend AFFECTED SYSTEM field...store new text
        If myAffectedSystemUpdated = True Then
            Dim myAFFECTEDSYSTEM As Integer = arrAFFECTEDSYSTEM(cboxaAffectedSystem.SelectedIndex).SYSID
            STR = "UPDATE s3ITHELPDESK SET hAFFECTEDSYSTEM = " & myAFFECTEDSYSTEM.ToString & " WHERE SYSID=?"
            myAmendJobCOMMAND.CommandText = STR
            myAmendJobCOMMAND.Parameters.Clear()
            myAmendJobCOMMAND.Parameters.AddWithValue("@SYSID", lblaJobNo.Text)
            myAmendJobCOMMAND.Connection = myDad.myOleConnection
            myAmendJobCOMMAND.ExecuteScalar()
        End If

        'amend JOB TYPE field...store new text
        If myJobTypeUpdated = True Then
            Dim myJOBTYPE As Integer = arrJOBTYPE(cboxaJobType.SelectedIndex).SYSID
            STR = "UPDATE s3ITHELPDESK SET hJOBTYPE = " & myJOBTYPE.ToString & " WHERE SYSID=?"
            myAmendJobCOMMAND.CommandText = STR
            myAmendJobCOMMAND.Parameters.Clear()
            myAmendJobCOMMAND.Parameters.AddWithValue("@SYSID", lblaJobNo.Text)
            myAmendJobCOMMAND.Connection = myDad.myOleConnection
            myAmendJobCOMMAND.ExecuteScalar()
        End If

        'amend PRIORITY field...store new text
        If myPriorityUpdated = True Then
            Dim myPRIORITY As Integer = arrPRIORITY(cboxaPriority.SelectedIndex).SYSID
            ' hDAYSTOCOMP receives the same priority SYSID that is written to hPRIORITY.
            STR = "UPDATE s3ITHELPDESK SET hPRIORITY = " & myPRIORITY.ToString & ",hDAYSTOCOMP = " & myPRIORITY.ToString & " WHERE SYSID=?"
            myAmendJobCOMMAND.CommandText = STR
            myAmendJobCOMMAND.Parameters.Clear()
            myAmendJobCOMMAND.Parameters.AddWithValue("@SYSID", lblaJobNo.Text)
            myAmendJobCOMMAND.Connection = myDad.myOleConnection
            myAmendJobCOMMAND.ExecuteScalar()
        End If

        'amend GIVENTO field...store new text

        If myGivenToUpdated = True Then
            Dim myGVT As Integer = arrGIVENTO(cboxaGivenTo.SelectedIndex).SYSID
            STR = "UPDATE s3ITHELPDESK SET hGIVENTO = " & myGVT.ToString & " WHERE SYSID=?"
            myAmendJobCOMMAND.CommandText = STR
            myAmendJobCOMMAND.Parameters.Clear()
            myAmendJobCOMMAND.Parameters.AddWithValue("@SYSID", lblaJobNo.Text)
            myAmendJobCOMMAND.Connection = myDad.myOleConnection
            myAmendJobCOMMAND.ExecuteScalar()
        End If

        'amend TASKS list field...store existing and new text
        If myTasksUpdated = True Then
            ' The flag is reset before the call. On failure the method returns before the status,
            ' notes and emails, but field updates already executed stay in the table.
            myTasksSaveFailed = False
            SaveAmendedTasks()
            If myTasksSaveFailed Then Exit Sub
        End If

        'amend STATUS field...store new text
        If myStatusUpdated = True Then
            ' The status ID is looked up by the text in lblaStatus, which the status combo and
            ' btnReOpenJob_Click both set, rather than by an index.
            Dim myRsSTAT As New ADODB.Recordset
            Dim mySqlSTAT As String
            Dim mySTATUS As Long

            Dim myCmdSTAT As New ADODB.Command
            mySqlSTAT = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS=?"
            myCmdSTAT.ActiveConnection = myDad.myConnection
            myCmdSTAT.CommandText = mySqlSTAT
            ' Math.Max keeps the declared parameter size at 1 or more even when the label is
            ' empty.
            myCmdSTAT.Parameters.Append(myCmdSTAT.CreateParameter("hSTATUS", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(lblaStatus.Text)), lblaStatus.Text))
            myRsSTAT = myCmdSTAT.Execute()
            ' The first matching row's SYSID is taken.
            mySTATUS = myRsSTAT.Fields("SYSID").Value
            myRsSTAT.Close()

            STR = "UPDATE s3ITHELPDESK SET hSTATUS = " & mySTATUS.ToString & " WHERE SYSID=?"
            myAmendJobCOMMAND.CommandText = STR
            myAmendJobCOMMAND.Parameters.Clear()
            myAmendJobCOMMAND.Parameters.AddWithValue("@SYSID", lblaJobNo.Text)
            myAmendJobCOMMAND.Connection = myDad.myOleConnection
            myAmendJobCOMMAND.ExecuteScalar()
        End If

        'amend new NOTES field and LAST UPDATE BY field

        Dim STR4 As String = txtJobNotes.Text


        Dim myTimespent As Integer
        'If no time spent. Then set to zero
        myTimespent = 0

        If txtTimeSpent.Text = "" Then
            myTimespent = 0
        Else
            myTimespent = CInt(txtTimeSpent.Text)
        End If
        ' Database dates are written as MM/dd/yyyy literals, while the note lines use dd/MM/yyyy.
        ' Empty time spent is stored as 0. Any other text must convert to an integer.
        ' Conversion.Str: the local STR hides Str(), and STR(myDad.UserId) is a character of its last text.
        STR = "UPDATE s3ITHELPDESK SET hESTJOBTIME = '" & Format(dtpaEstCompDate.Value, "MM/dd/yyyy") & "',hNOTES = ?,hLASTUPDATEBY = " & Conversion.Str(myDad.UserId) & ",hLASTDATE = '" & Format(Now, "MM/dd/yyyy") & "',hLASTTIME = '" & Format(Now, "HH:mm") & "',hCHARGEABLE = '" & chkbCharge.Checked.ToString & "',hTIMESPENT = " & myTimespent.ToString & " WHERE SYSID=?"
        ' OLE DB matches ? markers by position, so @hNOTES must be added before @SYSID to follow
        ' their order in the SQL.
        myAmendJobCOMMAND.CommandText = STR
        myAmendJobCOMMAND.Parameters.Clear()
        myAmendJobCOMMAND.Parameters.AddWithValue("@hNOTES", STR4)
        myAmendJobCOMMAND.Parameters.AddWithValue("@SYSID", lblaJobNo.Text)
        myAmendJobCOMMAND.Connection = myDad.myOleConnection
        myAmendJobCOMMAND.ExecuteScalar()

        'send COMPLETE Email if status changed to complete
        If cboxaStatus.Text = "COMPLETED" Then
            SendCompletedEmail()
        End If

        'send REASSIGNED email
        If cboxaStatus.Text <> "COMPLETED" Then
            If myGivenToUpdated = True Then
                SendReAssignmentEmail()
            End If
        End If

        s3GBCode.cMsgBoxOK("Ok", "Job No " & lblaJobNo.Text & " has been Updated successfully.", "Update Job")
        txtaNotes.Text = ""
        myNotesUpdated = False
        ' Clicks btnCancelUpdate in code, so its Click handler runs after the save.
        btnCancelUpdate.PerformClick()

        ' myLastFilterClicked is set by each filter handler, for example btnOverdue_Click, so
        ' clicking that button again reloads the list with the same criteria after the update.
        If myLastFilterClicked = "btnDefaultFilter" Then btnDefaultFilter.PerformClick()
        If myLastFilterClicked = "btnFilter" Then btnFilter.PerformClick()
        If myLastFilterClicked = "btnNotCompleted" Then btnNotCompleted.PerformClick()
        If myLastFilterClicked = "btnOverdue" Then btnOverdue.PerformClick()
        If myLastFilterClicked = "btnFindJobNo" Then btnFindJobNo.PerformClick()
        pFilterOpts.Visible = True
    End Sub

    ''' <summary>
    ''' Reads the new assignee's address from s3STAFF by the SYSID selected in cboxaGivenTo, builds
    ''' a plain-text summary from the form's current values and sends it. On success it also raises
    ''' a system alert for the matching user ID.
    ''' </summary>
    Private Sub SendReAssignmentEmail()

        Dim myName As String
        Dim rsAdd As New ADODB.Recordset, sqlAdd As String = ""
        Dim HDexcepmess As Exception
        Dim mySubj As String = ""
        Dim myMess As String = ""
        Dim myiUserID As Long

        myName = ""

        mySubj = "Job (No:" & lblaJobNo.Text & ") has been Re-Assigned"
        myMess = ""

        sqlAdd = "SELECT EMAIL FROM s3STAFF WHERE SYSID=" & arrGIVENTO(cboxaGivenTo.SelectedIndex).SYSID.ToString
        ' A keyset cursor makes RecordCount return the real row count; a forward-only ADO cursor
        ' would report -1.
        rsAdd.Open(sqlAdd, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
        If rsAdd.RecordCount > 0 Then
            myName = s3GBCode.FixNull(rsAdd.Fields("EMAIL").Value)
        End If
        rsAdd.Close()

        myMess = "This email is to confirm that a job that was logged onto the IT HelpDesk System "
        myMess = myMess & "has been re-assigned to you with the following details." & vbCrLf & vbCrLf

        myMess = myMess & "Job No: " & lblaJobNo.Text & vbCrLf
        myMess = myMess & "Request From: " & cboxaRequestFrom.Text & vbCrLf
        myMess = myMess & "System Type: " & cboxaSystemType.Text & vbCrLf
        myMess = myMess & "Affected System: " & cboxaAffectedSystem.Text & vbCrLf
        myMess = myMess & "Job Type: " & cboxaJobType.Text & vbCrLf
        myMess = myMess & "Priority: " & cboxaPriority.Text & vbCrLf
        myMess = myMess & "Est Comp Date: " & dtpaEstCompDate.Value & vbCrLf
        myMess = myMess & "Given To: " & cboxaGivenTo.Text & vbCrLf
        myMess = myMess & "Status: " & lblaStatus.Text & vbCrLf
        myMess = myMess & "Logged By: " & lblaLoggedBy.Text & vbCrLf
        myMess = myMess & "Notes: " & txtJobNotes.Text & vbCrLf & vbCrLf

        myMess = myMess & "Kind Regards, I.T. Helpdesk" & vbCrLf
        myMess = myMess & "Internal Extension: 888" & vbCrLf
        myMess = myMess & "External Number: 01632 960000"

        ' An exception from sending, the user-ID lookup or the alert all end in the same catch,
        ' which reports a send error even if the mail has already gone.
        If myName <> "" Then
            Try
                s3GBCode.SendEmail("helpdesk@firm.example", myName, mySubj, myMess)

                myiUserID = s3GBCode.USERIDFROMSTAFFID(myDad.myOleConnection, arrGIVENTO(cboxaGivenTo.SelectedIndex).SYSID)

                s3GBCode.SystemALERT(myDad, myiUserID.ToString, "Job (No:" & lblaJobNo.Text & ") Has Been Re-Assigned To You")

                s3GBCode.cMsgBoxOK("Ok", "Re-Assignment Email Sent to " & cboxaGivenTo.Text & ".", "Success")

            Catch HDexcepmess
                s3GBCode.cMsgBoxOK("Ok", "Error Sending Job Re-Assignment Email to " & myName & ". Message not Sent.", "Error")
            End Try
        Else
            s3GBCode.cMsgBoxOK("Ok", cboxaGivenTo.Text & " doesn't have an Email Address.", "Email Error")
        End If
    End Sub

    Private Sub cboxfSystemType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfSystemType.DropDown
        PopSystemType(cboxfSystemType)
    End Sub

    Private Sub cboxfAffectedSystem_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfAffectedSystem.DropDown
        PopAffectedSystem(cboxfAffectedSystem)
    End Sub

    Private myTasksSaveFailed As Boolean

    ''' <summary>
    ''' Replaces the job's task rows. It deletes every row for the job, then inserts one row per
    ''' checked item, using arrTASKS at the item's index for TASKID and a fresh GetNewSeed value for
    ''' SYSID.
    ''' </summary>
    Private Sub SaveAmendedTasks()
        Dim myCtr As Integer

        Dim strData As String
        Dim myUpdateCommand As New System.Data.OleDb.OleDbCommand
        Dim myDad As frmBellerophon = Me.myDad

        Dim numWHQ As Integer

        Try
            strData = "DELETE FROM s3ITHELPDESKJOBTASKS WHERE JOBID=?"
            myUpdateCommand.CommandText = strData
            myUpdateCommand.Parameters.Clear()
            myUpdateCommand.Parameters.AddWithValue("@JOBID", lblaJobNo.Text)
            myUpdateCommand.Connection = myDad.myOleConnection
            ' If an insert later fails, this delete has already run, and the catch reports the
            ' failure through myTasksSaveFailed.
            myUpdateCommand.ExecuteScalar()

            For myCtr = 0 To lboxaTasks.Items.Count - 1

                If lboxaTasks.GetItemChecked(myCtr) Then
                    ' The seed is converted through its string form, so whatever type GetNewSeed
                    ' returns becomes an Integer key.
                    numWHQ = CInt(s3GBCode.GetNewSeed(myDad).ToString)

                    strData = "INSERT INTO s3ITHELPDESKJOBTASKS (SYSID,JOBID,TASKID) VALUES "
                    strData = strData & "(" & numWHQ.ToString & ",?," & arrTASKS(myCtr).SYSID.ToString & ")"

                    myUpdateCommand.CommandText = strData
                    myUpdateCommand.Parameters.Clear()
                    myUpdateCommand.Parameters.AddWithValue("@JOBID", lblaJobNo.Text)
                    myUpdateCommand.Connection = myDad.myOleConnection
                    myUpdateCommand.ExecuteScalar()
                End If
            Next

        Catch HDExcepem As Exception
            myTasksSaveFailed = True
            s3GBCode.cMsgBoxOK("Ok", "Error Saving Amended Tasks.", "Error")
        End Try

    End Sub
    Private Sub lviewData_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewData.DoubleClick
        btnAmendJob.PerformClick()
    End Sub

    ''' <summary>
    ''' Reloads the status combo and arrSTATUS from s3ITHELPDESKSTATUS in table order, so item index
    ''' i maps to arrSTATUS(i).
    ''' </summary>
    Private Sub PopStatus(ByVal myCboxname As ComboBox)
        Dim myCtr As Integer
        Dim STR As String
        Dim numEMAILgroups As Long
        Dim myRs2 As New ADODB.Recordset

        Try

            STR = "SELECT SYSID,hSTATUS FROM s3ITHELPDESKSTATUS"
            ' The keyset cursor is needed because RecordCount sizes both the array and the loop.
            myRs2.Open(STR, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
            numEMAILgroups = myRs2.RecordCount

            ' The combo is cleared before the count check, so an empty table leaves it empty
            ' rather than stale.
            myCboxname.Items.Clear()

            If myRs2.RecordCount > 0 Then
                myRs2.MoveFirst()
                ' ReDim with n gives indexes 0 to n, one more than the n rows filled, so the last
                ' element stays at its default.
                ReDim arrSTATUS(numEMAILgroups)

                For myCtr = 0 To numEMAILgroups - 1
                    arrSTATUS(myCtr).SYSID = myRs2.Fields("SYSID").Value
                    arrSTATUS(myCtr).hSTATUS = myRs2.Fields("hSTATUS").Value

                    myCboxname.Items.Add(arrSTATUS(myCtr).hSTATUS)

                    myRs2.MoveNext()
                Next
            End If

            myRs2.Close()
        Catch exPopStatus As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Status.", "Error")
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilt on every drop-down. NOT COMPLETED is a pseudo-status appended after the table rows
    ''' and has no arrSTATUS entry.
    ''' </summary>
    Private Sub cboxfStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfStatus.DropDown
        PopStatus(cboxfStatus)
        cboxfStatus.Items.Add("NOT COMPLETED")
    End Sub

    Private Sub cboxfJobType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfJobType.DropDown
        PopJobType(cboxfJobType)
    End Sub

    ''' <summary>
    ''' Builds a WHERE clause for jobs not in COMPLETED status whose estimated completion is on or
    ''' before a few days ahead, then passes it to ApplyFilter.
    ''' </summary>
    Private Sub btnOverdue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOverdue.Click
        Dim myDaysDiff As Integer
        Dim myFilterString As String = ""
        Dim myWHQstring As String = ""
        Dim myStrStatus As Long
        Dim myRs As New ADODB.Recordset
        Dim STR As String

        myLastFilterClicked = "btnOverdue"

        STR = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='COMPLETED'"
        myRs.Open(STR, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
        myStrStatus = myRs.Fields("SYSID").Value
        myRs.Close()

        myFilterString = myFilterString & " AND HD.hSTATUS <> " & myStrStatus.ToString

        ' Days are added from today. Thursday plus 4 reaches Monday and Friday plus 4 reaches
        ' Tuesday, while any other day gets 3, so Monday reaches Thursday.
        If Now.DayOfWeek = DayOfWeek.Thursday Or Now.DayOfWeek = DayOfWeek.Friday Then
            myDaysDiff = 4
        Else
            myDaysDiff = 3
        End If

        ' The cutoff is written as an MM/dd/yy literal with a two-digit year, unlike the
        ' four-digit year used when btnUpdate_Click saves hESTJOBTIME.
        myFilterString = myFilterString & " AND HD.hESTJOBTIME <= '" & Format(Now.AddDays(myDaysDiff), "MM/dd/yy") & "'"

        ' The built string always starts with " AND", so dropping those four characters and
        ' prefixing WHERE turns " AND HD.hSTATUS <> n" into "WHERE  HD.hSTATUS <> n".
        If Mid(myFilterString, 1, 4) = " AND" Then
            myWHQstring = "WHERE " & Mid(myFilterString, 5, Len(myFilterString))
        End If

        ApplyFilter(myWHQstring)
    End Sub

    Private Sub btnReOpenJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReOpenJob.Click
        ' Only the label changes. btnUpdate_Click later looks up "OPEN" in s3ITHELPDESKSTATUS by
        ' this text to get the ID it stores.
        lblaStatus.Text() = "OPEN"
        btnUpdate.Enabled = True

        Dim myStatus As String = ""
        myStatus = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUsername()) & " Has ReOpened the Job"
        txtJobNotes.Text = txtJobNotes.Text & myStatus & vbCrLf
        txtJobNotes.Focus()
        SendKeys.Send("^({END})")
        myStatusUpdated = True
        myIsJobUpdated = True
    End Sub

    Private Sub cboxaStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxaStatus.DropDown
        PopStatus(cboxaStatus)
    End Sub

    Private Sub cboxaStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxaStatus.SelectedIndexChanged
        ' lblaStatus mirrors the combo because btnUpdate_Click resolves the status ID from the
        ' label text, not from the combo.
        lblaStatus.Text() = cboxaStatus.Text
        Dim myStatus As String = ""
        ' myOldStatus gives the "from" value, and it is moved forward so that repeated changes
        ' chain correctly.
        myStatus = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUsername()) & " Changed the STATUS from " & myOldStatus & " to " & cboxaStatus.Text
        myOldStatus = cboxaStatus.Text
        txtJobNotes.Text = txtJobNotes.Text & myStatus & vbCrLf
        txtJobNotes.Focus()
        SendKeys.Send("^({END})")
        myStatusUpdated = True
        myIsJobUpdated = True
    End Sub


    Private Sub AddOutlookTask()


    End Sub

    Private Sub btnNotCompleted_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNotCompleted.Click
        Dim myFilterString As String = ""
        Dim myWHQstring As String = ""
        Dim myStrStatus As Long
        Dim myRs As New ADODB.Recordset
        Dim STR As String

        ' The list is set to descending order before the filter is applied.
        lviewData.Sorting = System.Windows.Forms.SortOrder.Descending
        myLastFilterClicked = "btnNotCompleted"

        STR = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='COMPLETED'"
        myRs.Open(STR, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, -1)
        Try
            ' If the COMPLETED lookup fails, the error is swallowed and myStrStatus keeps its
            ' default of 0, so the clause becomes "hSTATUS <> 0".
            myStrStatus = myRs.Fields("SYSID").Value
        Catch ex As Exception

        End Try
        myRs.Close()

        myFilterString = myFilterString & " AND HD.hSTATUS <> " & myStrStatus.ToString

        ' The same " AND" stripping as in btnOverdue_Click, applied here to the status condition
        ' alone.
        If Mid(myFilterString, 1, 4) = " AND" Then
            myWHQstring = "WHERE " & Mid(myFilterString, 5, Len(myFilterString))
        End If

        ApplyFilter(myWHQstring)
    End Sub

   End Class
