' Runs the campaign screen's start, end and restart button, the counting and status queries behind
' it, the grid filter and search keys, hover help on every control, and the bulk email send for
' the focused campaign. Most queries share the form's myCMD command and the campaignID of the
' campaign being edited. A confirmed action is always applied first and then logged to
' AGCAMPAIGNHISTORY, and getCampaigns then refreshes the grid. The email routine works on its own
' command and ADODB recordsets. For each active customer it reads report parameter values and
' sends one report email.
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports System.Math
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports System.Data.OleDb
Imports s3GlobalBasic.s3GBCode


Partial Public Class frmNewCampaign
    Inherits DevExpress.XtraEditors.XtraForm

    'dad coz I'm too lazy to rewrite the whole of the existing code
#Region "campaign"
    ''' <summary>
    ''' The button's caption picks the action. A caption other than these three does nothing. A
    ''' dialog answer other than Ok leaves SQLStr without an insert, so nothing is logged or
    ''' refreshed.
    ''' </summary>
    Private Sub btnStartCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartEndCampaign.Click
        Dim SQLStr As String = ""
        Select Case btnStartEndCampaign.Text
            Case "Start Campaign"
                'check for customers first, must have at leastv one other wise no point
                If numCusts(campaignID) > 0 Then
                    ' A campaign with no active customers never reaches this prompt. numCusts
                    ' counts only rows flagged bACTIVE = 'TRUE'.
                    If cMsgBox("Start Campaign", "Cancel", "Please confirm that you wish to start the campaign " & txtCampName.Text & "?", "Confirm Campaign Start", False, False) = MsgBoxResult.Ok Then
                        Call startCampaign(0)
                        ' SYSTASKID is written as 0 here, unlike the email log, which records the
                        ' focused row's current task id. The campaign name passes through
                        ' CheckString inside the SQL literal. The message boxes show the raw text.
                        SQLStr = " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & _
                        GetNewSeed(myDad) & ", " & campaignID & ", " & "0, " & _
                        "'" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', " & _
                        "'" & "Campaign " & CheckString(txtCampName.Text) & _
                        " manually started.'," & myDad.UserId & ");"
                        cMsgBoxOK("OK", "The campaign " & txtCampName.Text & " has been started.", "Campaign Started", True, True)

                    End If
                Else
                    cMsgBoxOK("OK", "There are no customers in campaign " & txtCampName.Text & " please add some before starting a campaign.", "No customers", True, True)
                End If
            Case "End Campaign"
                ' SQLStr holds the prompt text at this point. The open-task count is read before
                ' endCampaign closes those tasks, so the user sees how many will be closed.
                SQLStr = "Please confirm that you wish to end the campaign " & CheckString(txtCampName.Text) & "? " & _
                "This campaign currently has " & campTaskNum(campaignID) & " open tasks. These will all be closed."
                If cMsgBox("End Campaign", "Cancel", SQLStr, "Confirm End of Campaign", False, False) = MsgBoxResult.Ok Then
                    ' endCampaign swallows its own errors, so the history row and the "ended"
                    ' message follow even if an update failed.
                    Call endCampaign(campaignID)
                    SQLStr = " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & _
                    GetNewSeed(myDad) & ", " & campaignID & ", " & "0, " & _
                    "'" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', " & _
                    "'" & "Campaign " & CheckString(txtCampName.Text) & _
                    " manually ended. All campaign/customer tasks closed.'," & myDad.UserId & ");"
                    cMsgBoxOK("OK", "The campaign " & txtCampName.Text & " has been ended.", "Campaign Ended", True, True)
                End If
            Case "Restart Campaign"
                ' The customer count is built into the second prompt before either prompt is
                ' shown. Only a confirmed restart uses it.
                SQLStr = "There were " & numCusts(campaignID) & " customer(s) in this campaign do you wish to reuse this customer base?"
                If cMsgBox("Restart Campaign", "Cancel", "Confirm that you wish to restart the Campaign " & txtCampName.Text, "Confirm that you wish to restart the Campaign", False, False) = MsgBoxResult.Ok Then
                    ' The Ok answer of this second prompt means reuse the existing customers. Any
                    ' other answer only shows the instruction below, without restarting or
                    ' logging.
                    If cMsgBox("Use exisiting", "Add new", SQLStr, "Campaign Customers", False, False) = MsgBoxResult.Ok Then
                        'use exisiting customers so simply restart the campaign
                        Call startCampaign(0)
                        'log that we started the campaign manually
                        SQLStr = " INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE,sAction, userID) VALUES (" & _
                        GetNewSeed(myDad) & ", " & campaignID & ", " & "0, " & _
                        "'" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', " & _
                        "'" & "Campaign " & CheckString(txtCampName.Text) & _
                        " manually restarted.'," & myDad.UserId & ");"
                        cMsgBoxOK("OK", "The campaign " & txtCampName.Text & " has been restarted.", "Campaign Restarted", True, True)
                    Else
                        cMsgBoxOKBig("OK", "OK", "Please add more customers to the campaign in the panel at the bottom of the screen and then restart the campaign. Please note that the exisiting customers for the campaign will still be on the customer list unless removed from the campaign history tab.", "Add more campaign")
                    End If

                End If
        End Select
        ' SQLStr serves as both prompt text and statement. Only the history inserts name
        ' AGCAMPAIGNHISTORY, so only a confirmed start, end or restart runs an insert and
        ' refreshes the grid.
        If SQLStr.Contains("AGCAMPAIGNHISTORY") Then
            myCMD.CommandText = SQLStr
            myCMD.ExecuteScalar()
            'refresh the grid
            getCampaigns(campaignID, False)
        End If

    End Sub
    ''' <summary>
    ''' Counts the campaign's assignment rows whose status is exactly 'Open'. FixNullInt turns the
    ''' scalar into an Integer for the caller.
    ''' </summary>
    Public Function campTaskNum(ByRef campID As Integer) As Integer
        'get the number of open tasks for a campaign
        myCMD.CommandText = "SELECT COUNT(SYSTASKASSIGN) FROM AGTASKASSIGN WHERE ICAMPAIGNID = " & campID & " AND SSTATUS = 'Open'"
        Return FixNullInt(myCMD.ExecuteScalar)
    End Function
    ''' <summary>
    ''' Only a campStatus reading STARTED, in any letter case, gives True. Finished, empty or any
    ''' other status gives False.
    ''' </summary>
    Public Function campStarted(ByRef campID As Integer) As Boolean
        'checks to see if the campaign is running or not
        myCMD.CommandText = "SELECT campSTATUS FROM AGCAMPAIGNS WHERE SYSCAMPAIGNID = " & campID
        If FixNull(myCMD.ExecuteScalar).ToString.ToUpper = "STARTED" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' The updates run in this order: every task row of the campaign, then the campaign row, then
    ''' the alerts linked to those tasks. Running it again just rewrites the same values.
    ''' </summary>
    Public Sub endCampaign(ByRef campID As Integer)
        'end a campaign and all the tasks, idempotent so can be called multiple times
        Dim aSQL As String = ""
        '1. stop all the tasks
        aSQL = "UPDATE AGTASKASSIGN SET SSTATUS = 'Closed', TaskOnTime = 'Ended by campaign closure' WHERE ICAMPAIGNID = " & campID
        myCMD.CommandText = aSQL
        ' An exception at any step skips the remaining updates and shows nothing. Steps already
        ' executed stay applied.
        Try
            'exec this to stop the jobs
            myCMD.ExecuteScalar()
            'stop the campaign status
            myCMD.CommandText = "UPDATE AGCAMPAIGNS SET CAMPSTATUS = 'Finished', SYSCURRTASKID = 0 WHERE SYSCAMPAIGNID = " & _
                campID
            ' SYSCURRTASKID is reset to 0 along with the Finished status.
            myCMD.ExecuteScalar()
            'next set all the campaign tasks to complete
            myCMD.CommandText = "UPDATE AGALERTS SET STATUS = 'Closed' WHERE SYSTASKASSIGN IN (SELECT SYSTASKASSIGN FROM AGTASKASSIGN WHERE ICAMPAIGNID = " & _
                campID & ")"
            ' The subquery selects every assignment of the campaign, so alerts of tasks closed
            ' earlier are closed too.
            myCMD.ExecuteScalar()

        Catch ex As Exception
            'do nowt
        End Try
    End Sub
    ''' <summary>
    ''' Counts only active customer links. The start and restart flows use this count for their
    ''' checks and messages.
    ''' </summary>
    Public Function numCusts(ByRef campID As Integer) As Integer
        myCMD.CommandText = "SELECT COUNT(SYSCAMPAIGNID) FROM AGCAMPAIGNCUSTS WHERE SYSCAMPAIGNID = " & campID & " AND bACTIVE = 'TRUE'"
        Return FixNullInt(myCMD.ExecuteScalar)
    End Function
    Private Sub txtCustSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustSearch.KeyDown
        'start the search if enter hit
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Return Then
            ' Pressing Enter runs the search through the find button's own click handler, so both
            ' paths share one search.
            btnFindCusts.PerformClick()
        End If
    End Sub
    Private Sub grdViewCampaigns_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdViewCampaigns.FocusedRowChanged

    End Sub
    ''' <summary>
    ''' Wired to KeyUp, so the filter sees the text after the key has changed it. Doubling single
    ''' quotes keeps the filter string valid when a title search contains an apostrophe. The
    ''' surrounding % signs match the text anywhere in Title.
    ''' </summary>
    Private Sub txtFilter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilter.KeyUp
        Me.grdViewCampaigns.ActiveFilterString = "Title like '%" & Replace(txtFilter.Text, "'", "''") & "%'"
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Reloads the grid for the current campaign, the same call the start, end and email paths
        ' make after writing.
        getCampaigns(campaignID, False)
    End Sub
#End Region

#Region "Helper"
    'stuff to do with the form
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Text and Name are read late-bound on the sender.
        Dim sHelpTerm As String
        Try
            ' A sender without a readable Text property falls into the Catch and gets the generic
            ' "Help" term.
            sHelpTerm = sender.text
        Catch
            sHelpTerm = "Help"
        End Try
        ' A control with an empty caption also gets "Help", so ShowHelp always receives a
        ' non-empty term.
        If sHelpTerm = "" Then sHelpTerm = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sHelpTerm, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first. Each child's own children are wired before the child
    ''' itself. Every descendant of ParentCont gets DoHelp on MouseHover, but ParentCont itself does
    ''' not.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim c As Control
        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then ItterateControls(c)
            ' A failure to attach the handler on one control is ignored, and the walk continues
            ' with the next control.
            Try
                AddHandler c.MouseHover, AddressOf Me.DoHelp
            Catch excp As Exception
            End Try
        Next c
    End Sub
    ''' <summary>
    ''' Handles this form's Load, so hover help is wired once the designer's controls exist.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
#End Region

    Private Sub btnSendEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendEmail.Click
        'find if the task is a send email one if not do nowt
        Dim bStarted As Boolean = campStarted(Me.campaignID)
        Dim tempCMD As OleDbCommand
        Dim DetaSQL As String
        Dim resaSub As String
        Dim dr As DataRow
        Dim taskAct As String = ""
        Dim taskAdminID As Integer
        Dim currTaskID As Integer = 0
        Dim tableSQLstr As String
        ' The task ids come from the grid's focused campaign row. SYSCURRTASKID is the assignment
        ' row flagged after sending, and SYSTASKID is the task definition whose action and
        ' document are used.
        dr = grdViewCampaigns.GetDataRow(grdViewCampaigns.FocusedRowHandle)
        currTaskID = dr("SYSCURRTASKID")
        taskAdminID = dr("SYSTASKID")

        tempCMD = New OleDbCommand
        tempCMD.Connection = myDad.myOleConnection
        tempCMD.CommandText = "SELECT COUNT(SYSCUSTID) FROM agCAMPAIGNCUSTS WHERE SYSCAMPAIGNID = " & campaignID & " AND bACTIVE = 'TRUE'"
        ' Nothing is attempted for a campaign with no active customers. Only the message at the
        ' end is shown.
        If FixNullInt(tempCMD.ExecuteScalar) > 0 Then
            tempCMD.CommandText = "SELECT TASKACTION FROM AGTASKADMIN WHERE SYSTASKADMIN = " & taskAdminID
            taskAct = FixNull(tempCMD.ExecuteScalar)
            Dim tempRS As New ADODB.Recordset
            Dim tempRS2 As New ADODB.Recordset
            tempRS.ActiveConnection = myDad.myConnection
            tempRS2.ActiveConnection = myDad.myConnection
            Dim curFileName As String
            Dim tableSysID As Integer
            ' The report to send is found by the task's document file name, with quotes doubled
            ' for the lookup. Its SYSREPORTS id selects the parameter rows read for each customer.
            curFileName = getDocumentName(taskAdminID)
            tableSysID = GetID("SYSREPORTS", "AGREPORTS", "SFILENAME = '" & Replace(curFileName, "'", "''") & "'", myDad)
            '07/09/2006 patch, combined email and other tasks into one and only send the one email
            'loop the customers list and send an email to each one
            tableSQLstr = "SELECT " & _
            "s3CUSTOMER.CUSTOMERNO, s3CUSTOMER.SYSID, s3CUSTOMER.ACCOUNTNO " & _
            "FROM agCAMPAIGNCUSTS INNER JOIN s3CUSTOMER ON agCAMPAIGNCUSTS.SYSCUSTID = s3CUSTOMER.SYSID " & _
            "WHERE SYSCAMPAIGNID = " & campaignID & " AND bACTIVE = 'TRUE'"
            Dim i As Integer = 0
            Dim toAddr As String = ""
            Dim cusID As Integer
            tempRS.Open(tableSQLstr)
            If Not tempRS.EOF Then
                tempRS.MoveFirst()
                ' toAddr and the parameter index are reset for each customer, so one customer's
                ' address or parameters never carry over to the next.
                Do
                    Try
                        toAddr = ""
                        i = 0
                        cusID = tempRS.Fields("SYSID").Value
                        If bStarted Then
                            tempRS2.Open("SELECT * FROM AGREPORTPARAMETERS WHERE SYSREPORTS = " & tableSysID)
                            If Not tempRS2.EOF Then
                                ' With i at 0 this starts as a one-element array. ReDim Preserve
                                ' grows it by one per parameter row, so three parameter rows end
                                ' up in params(0) to params(2).
                                Dim params(i) As Parameter
                                Dim curParam As Parameter
                                Dim addrFLD As String = ""
                                tempRS2.MoveFirst()
                                Do
                                    ReDim Preserve params(i)
                                    curParam = Nothing
                                    addrFLD = ""
                                    ' A customer-table parameter takes its value from the
                                    ' S3CUSTOMER row whose SYSID is the current customer.
                                    If tempRS2.Fields("SFIELDTABLE").Value.ToString.ToUpper = "S3CUSTOMER" Then
                                        'if its customer then opt on the sysid
                                        addrFLD = "SYSID"
                                        tempCMD.CommandText = "SELECT " & tempRS2.Fields("SACTFIELDNAME").Value & " FROM " & _
                                            tempRS2.Fields("SFIELDTABLE").Value & " WHERE " & addrFLD & " = " & cusID

                                    ElseIf tempRS2.Fields("SFIELDTABLE").Value.ToString.ToUpper = "S3CUSTOMERADDRESSES" Then
                                        ' An address-table parameter first reads the campaign's
                                        ' chosen address type.
                                        tempCMD.CommandText = "SELECT SADDTYPE FROM AGCAMPAIGNS WHERE SYSCAMPAIGNID = " & _
                                        campaignID
                                        resaSub = FixNull(tempCMD.ExecuteScalar)
                                        Select Case resaSub
                                            ' A campaign saved while its task had no document has no address type: the
                                            ' screen's own first choice, delivery, is taken.
                                            Case "delivery", ""
                                                addrFLD = "defDELIVERY"
                                            Case "headOffice"
                                                addrFLD = "defHEADOFFICE"
                                            Case "invoice"
                                                addrFLD = "defINVOICE"
                                        End Select
                                        ' Finds the customer's address flagged as default for that
                                        ' type. Its EMAIL becomes the recipient. If several
                                        ' parameters come from the address table, each repeats the
                                        ' lookup with the same result.
                                        tempCMD.CommandText = "SELECT SYSID FROM " & _
                                            tempRS2.Fields("SFIELDTABLE").Value & " WHERE " & addrFLD & " = 'TRUE' AND CUSTOMERID = " & cusID
                                        'get the email seperately and store it so it can be sent seperately
                                        tableSQLstr = "SELECT EMAIL FROM S3CUSTOMERADDRESSES WHERE SYSID = " & _
                                        FixNullInt(tempCMD.ExecuteScalar)
                                        tempCMD.CommandText = tableSQLstr
                                        toAddr = FixNull(tempCMD.ExecuteScalar)
                                        tempCMD.CommandText = "SELECT " & tempRS2.Fields("SACTFIELDNAME").Value & " FROM " & _
                                            tempRS2.Fields("SFIELDTABLE").Value & " WHERE " & addrFLD & " = 'TRUE' AND CUSTOMERID = " & cusID
                                    Else
                                        'Cusid default
                                        tempCMD.CommandText = "SELECT " & tempRS2.Fields("SACTFIELDNAME").Value & " FROM " & _
                                            tempRS2.Fields("SFIELDTABLE").Value & " WHERE " & addrFLD & " = " & cusID
                                    End If
                                    '1. add a parameters object as this is what the function expects
                                    curParam.sActField = tempRS2.Fields("SACTFIELDNAME").Value
                                    curParam.sFrField = tempRS2.Fields("sFrField").Value
                                    curParam.sOperation = tempRS2.Fields("SOP").Value
                                    curParam.sTable = tempRS2.Fields("SFIELDTABLE").Value
                                    curParam.sValue = FixNull(tempCMD.ExecuteScalar)
                                    params(i) = curParam
                                    i = i + 1
                                    tempRS2.MoveNext()
                                Loop While Not tempRS2.EOF
                                '2. send the report to the customer
                                If (taskAct = "Send Email" And hasDocument(taskAdminID)) Then
                                    If toAddr = "" Then
                                        ' Without an address-table parameter, the recipient falls
                                        ' back to an EMAIL of any address row of the customer.
                                        toAddr = GetText("EMAIL", "S3CUSTOMERADDRESSES", "CUSTOMERID= " & cusID, myDad)
                                    End If
                                    Try
                                        ' The report file, the filled parameters, the recipient
                                        ' and the campaign and customer ids go to SendReportEmail.
                                        ' Only its returning without an exception counts as sent.
                                        SendReportEmail(curFileName, params, toAddr, "mail@telterel.com", myDad, True, campaignID, cusID)
                                        'mark the email as sent
                                        DetaSQL = "UPDATE AGTASKASSIGN SET SEMAILSENT = 'Yes' WHERE SYSTASKASSIGN = " & currTaskID
                                        tempCMD.CommandText = DetaSQL
                                        tempCMD.ExecuteScalar()
                                        ' A history row is logged per customer sent. A failing
                                        ' insert is ignored and does not mark the email as failed.
                                        DetaSQL = "INSERT INTO AGCAMPAIGNHISTORY(SYSCAMPAIGNHISTORY, SYSCAMPAIGNID, SYSTASKID, DDATE, sAction, userID) VALUES (" & _
                                        GetNewSeed(myDad) & ", " & campaignID & ", " & currTaskID & ", " & _
                                        "'" & Format(Date.Now, cnstDTBINFORMAT & " HH:mm:ss") & "', " & _
                                        "'" & "Campaign " & CheckString(txtCampName.Text) & _
                                        " emails sent.'," & myDad.UserId & ");"
                                        tempCMD.CommandText = DetaSQL
                                        Try
                                            tempCMD.ExecuteScalar()
                                        Catch ex As Exception

                                        End Try
                                    Catch ex As Exception
                                        'the email could not be sent
                                        DetaSQL = "UPDATE AGTASKASSIGN SET SEMAILSENT = 'No' WHERE SYSTASKASSIGN = " & currTaskID
                                        tempCMD.CommandText = DetaSQL
                                        tempCMD.ExecuteScalar()
                                    End Try
                                End If
                            End If
                            'move imediately to the next one
                            tempRS2.Close()
                            getCampaigns(campaignID, False)
                        End If
                    Catch ex As Exception
                        If tempRS2.State <> ADODB.ObjectStateEnum.adStateClosed Then tempRS2.Close()
                        cMsgBoxOK("OK", "An email could not be sent to a customer in campaign " & txtCampName.Text & ". " & ex.Message, "Email Not Sent", True, True)
                    End Try
                    tempRS.MoveNext()
                Loop While Not tempRS.EOF
            End If
            ' The customer recordset is closed once, after every row has been visited.
            tempRS.Close()
        Else
            cMsgBoxOK("OK", "There are no customers assigned to this campaign yet.", "No Customers", True, True)
        End If


    End Sub
End Class
