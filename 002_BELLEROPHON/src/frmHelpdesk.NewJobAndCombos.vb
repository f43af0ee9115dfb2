Imports ADODB
Imports System.Windows.Forms.DateTimePicker
Imports System.Net.Mail
Imports System.Math

Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form

    'This is an event to provide the same skin to all forms in the application
    Private Sub frmBlank_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tied to Load, so the skin is applied once when the form opens.
        Skin(Me)
    End Sub

    ''' <summary>
    ''' The labels show minutes only, so most ticks write the same text again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'This subroutine holds the timer event which is set to occur every second.
        lblTime.Text = Strings.Format(Now, "HH:mm")
        lblDate.Text = Strings.Format(Now, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Only an exactly empty box is skipped. Each note is stamped as (dd/MM/yyyy at
    ''' HH:mm)-USERNAME: text and added on its own line.
    ''' </summary>
    Private Sub btnAddNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNotes.Click
        'This event is fired when the controls Add Notes button is clicked.
        Dim myNote As String = ""
        Dim myName As String
        'check to ensure the text box is not blank
        If Not txtAddNotes.Text = "" Then
            'make up the user name and time
            myName = "(" & Strings.Format(Now(), "dd/MM/yyyy") & " at " & Strings.Format(Now, "HH:mm") & ")-" & UCase(GetUsername) & ": " & txtAddNotes.Text
            'add to Curren Notes text box
            myNote = myName
            'adds the notes and a return carriage to the Current Details textbox
            txtNotes.Text += myNote + vbCrLf
            'scrolls the window to the bottom as new notes are added
            SendKeys.Send("^({END})")
            'clear the textbox ready to add the notes
            txtAddNotes.Text = ""
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'This event occours when user clicks Cancel button on New Panel
        'Hide New Panel
        ResetData()
        pNew.Visible = False
        'Hide Print Panel
        pPrintJob.Visible = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        'This event occours when user clicks New button on Control Panel
        Dim myUserName As String

        pNew.Visible = True                                     'Show New Panel
        lblTime.Text = Strings.Format(Now, "HH:mm")                     'Show Time on New Panel
        lblDate.Text = Strings.Format(Now, "dd/MM/yyyy")                'Show Date on New Panel
        pView.Visible = False                                   'Hide View Panel
        pPrintJob.Visible = False                               'Hide Print Panel                    
        pListOpts.Visible = True
        pChange.Visible = False                                 'Hide Change Panel
        ' ResetData clears lboxTasks, so it must run before the task and action lists are filled
        ' again.
        ResetData()                                             'Set everything to Blank
        PopulateTasksLIST()                                     'Polulate Tasks into New job List
        PopulateActions()                                       'Call routine to populate Actions
        myUserName = GetUsername()                              'Get username of logged in user
        lblLoggedBy.Text = UCase(myUserName)                    'Set Logged By to user logged in 
        ' Today has no time part, so the estimated completion date starts as today at midnight.
        dtpEstCompDate.Value = Today                                    'Set estimated comp date to todays date
        cboxRequestFrom.Focus()
    End Sub

    ''' <summary>
    ''' The combo lists are emptied, not just deselected. They are refilled from the database on
    ''' each DropDown, so after a reset SelectedIndex stays -1 until the user picks again.
    ''' </summary>
    Private Sub ResetData()
        'This routine will set all values in the new job panel to blank, waiting to be filled by the user
        'Reset Combo Boxes
        cboxRequestFrom.Items.Clear()
        cboxAffectedSystem.Items.Clear()
        cboxSystemType.Items.Clear()
        cboxGivenTo.Items.Clear()
        txtAddNotes.Text = ""
        txtNotes.Text = ""
        cboxJobType.Items.Clear()
        cboxPriority.Items.Clear()
        cboxDays.Text = ""
        lblDaysToComp.Text = ""
        lboxTasks.Items.Clear()
        myDateChanged = False
        lblStatus.Text = "OPEN"                                 'Set Status to Open for New Jobs
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        'This event occours when user clicks the view / amend button on control panel
        pNew.Visible = False                        'Hide New Panel from user
        pView.Visible = True                        'Show View Panel to user
        pPrintJob.Visible = False                   'Hide Print Job Panel
        pFilterOpts.Visible = True                  'Picks Filter Headings and Fields to Match With
        pChange.Visible = False
        pListOpts.Visible = True
        lblViewAmend.Text = "View / Amends Jobs"
        If myITSchedViewJob Then btnFilter.PerformClick()
        ' Headings and the default filter are built only while myShowFilterHeadings is False.
        ' DefaultListView sets it True, so later clicks keep the user's filter. When the form is
        ' opened for a scheduled job the default filter is skipped, so it is built on a later
        ' click.
        If myShowFilterHeadings = False Then
            Me.ListViewHeadings()
            If myITSchedViewJob = False Then
                Me.DefaultListView()
                SortListView()
            End If
            Me.DateAccess()
        End If
        ' The scheduled-job request applies to this one click only.
        myITSchedViewJob = False
    End Sub


    ''' <summary>
    ''' Sets the filter range to one whole month and shows jobs not completed. The month and the
    ''' year come from today. In March 2023 the range is 01/3/2023 to 31/3/2023.
    ''' </summary>
    Private Sub DefaultListView()
        'This subroutine shows the listview headings and print job panel.
        myLastFilterClicked = "btnDefaultFilter"
        myShowFilterHeadings = True                             'Set global field True to indicate headings are displayed
        rbtnEstDate.Checked = True                              'Set filter by Estimated Date           

        Dim monthdays As Integer = 0
        Dim myMonth As Integer = Month(Today)
        Dim myYear As Integer = Year(Today)
        Dim myFromDate As Date
        Dim myToDate As Date

        ' DaysInMonth allows for leap years: February 2024 gives 29.
        monthdays = DateTime.DaysInMonth(myYear, myMonth)
        myToDate = New Date(myYear, myMonth, monthdays)
        dtpFilterTo.Value = myToDate
        myFromDate = New Date(myYear, myMonth, 1)
        dtpFilterFrom.Value = myFromDate
        ' Filters are cleared before the status is set, so NOT COMPLETED is not wiped by the
        ' clear.
        btnClearFilters.PerformClick()
        cboxfStatus.Text = "NOT COMPLETED"
        btnNotCompleted.PerformClick()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'This event saves the new job info to the s3ITHELPDESK main table. When a new job is saved, the new job no is shown. 
        'Checks are made to make sure no fields are left blank. If they are, a message is displayed to warn user 
        'before record is saved.

        Dim myRst As Recordset
        Dim myFlag As Boolean                           'Flag to indicate one control on form is blank, true or false
        Dim myCtrl As Control                           'Control variable to be used on the new panel to check for blank fields
        Dim myRequestFromID As Long                     'Variable to hold the selected Request From from combo box
        Dim myAffectedSystemID As Long                  'Variable to hold the selected Affected System from combo box
        Dim mySystemTypeID As Long                      'Variable to hold the selected System Type from combo box
        Dim myJobTypeID As Long                         'Variable to hold the selected Job Type from combo box
        Dim myPriorityID As Long                        'Variable to hold the selected Priority from combo box
        Dim myGivenToID As Long                         'Variable to hold the selected Given To from combo box
        Dim myQuery As String                           'Variable to pass to database
        Dim NewHelpDeskJobTaskSysID As Long             'Variable for NEW Helpdesk JobTask SysID
        Dim NewHelpDeskJobSysID As Long                 'Variable for NEW Helpdesk JobSysID
        Dim Counter As Integer
        Try
            myFlag = False
            ' Only ComboBoxes placed directly on pNew are checked, and only for an empty Text.
            ' cboxDays may be left blank, and text boxes such as the notes are not checked.
            For Each myCtrl In Me.pNew.Controls                     'For each control on the New panel
                If TypeOf (myCtrl) Is ComboBox Then                 'if it's a ComboBox
                    If Not myCtrl.Name = "cboxDays" Then
                        If myCtrl.Text = "" Then                    'And it has no text selected
                            myFlag = True                           'Then set the flag to true
                        End If
                    End If
                End If
            Next
            If myFlag Then
                cMsgBoxOK("Ok", "There is a blank box on the form. Please check and re-enter", "Save Error", False, False)
                Exit Sub                                            'The flag is set to true, so exit the save option ans allow user to choose better data
            End If
            myRst = New ADODB.Recordset                             'Declare new recordset
            'Get the status id for the new job
            If btnCompletedClick = False Then
                myQuery = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='OPEN'"
            Else
                myQuery = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='COMPLETED'"
                btnCompletedClick = False
            End If
            myRst.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            ' This holds the SYSID of the status row, written to hSTATUS, not a job id. The first
            ' matching row is used.
            NewHelpDeskJobSysID = myRst.Fields("SYSID").Value
            myRst.Close()
            ' Each combo index picks the row loaded by the matching Pop routine, which fills its
            ' array in the same order as the combo items. The boxes are refilled on every
            ' drop-down, so index and array stay in step.
            myRequestFromID = arrREQUESTFROM(cboxRequestFrom.SelectedIndex).SYSID
            mySystemTypeID = arrSYSTEMTYPE(cboxSystemType.SelectedIndex).SYSID
            myAffectedSystemID = arrAFFECTEDSYSTEM(cboxAffectedSystem.SelectedIndex).SYSID
            myJobTypeID = arrJOBTYPE(cboxJobType.SelectedIndex).SYSID
            myPriorityID = arrPRIORITY(cboxPriority.SelectedIndex).SYSID
            myGivenToID = arrGIVENTO(cboxGivenTo.SelectedIndex).SYSID
            'Save Data if so indicated.
            If cMsgBoxBig("Yes", "No", Space(16) & "Click Yes to Save the Job or No to return to the previous screen." _
                & vbCrLf & vbCrLf & "Job No: WILL BE ASSIGNED WHEN YES IS CLICKED." _
                & vbCrLf & "Request From: " & cboxRequestFrom.Text _
                & vbCrLf & "System Type: " & cboxSystemType.Text _
                & vbCrLf & "Affected System: " & cboxAffectedSystem.Text _
                & vbCrLf & "Job Type: " & cboxJobType.Text _
                & vbCrLf & "Priority: " & cboxPriority.Text _
                & vbCrLf & "Days to Comp: " & lblDaysToComp.Text _
                & vbCrLf & "Est Comp Date: " & dtpEstCompDate.Value _
                & vbCrLf & "Given To: " & cboxGivenTo.Text _
                & vbCrLf & "Status: " & lblStatus.Text _
                & vbCrLf & "Logged By: " & lblLoggedBy.Text, "Save This Job?") = 1 Then

                'If User Presses YES then save Record to s3ITHELPDESK Table

                Dim myCmd As New System.Data.OleDb.OleDbCommand                 'Declare new command
                Dim myMain As frmBellerophon = myDad                            'Make me main var
                ' The number is drawn only after Yes, which is why the confirmation shows it as
                ' not yet assigned. Answering No uses up no number.
                myJobNo = GetNewITHelpSeed(myDad).ToString                      'Get new job no
                If myJobNo = "0" Then Exit Sub                                  'No job no was generated, so nothing is saved
                Dim myNotesSingleQuotes As String                               'Variable to hold notes with extra quotes inserted if necessary
                myNotesSingleQuotes = ""
                ' Each single quote in the notes is doubled so it stays inside the SQL string
                ' literal and is stored as one quote. For example, it's done becomes it''s done.
                For Counter = 1 To Len(txtNotes.Text)                           'While we move through a string
                    If Mid(txtNotes.Text, Counter, 1) = "'" Then                'Go through the string and add an extra ' if one exists
                        myNotesSingleQuotes += "'"                              'This does not save but displays as a single '
                    End If                                                      'in the textbox when retreived from database
                    myNotesSingleQuotes += Mid(txtNotes.Text, Counter, 1)
                Next
                ' The value list below must follow this column list position by position. Text and
                ' dates go in single quotes, ids without. Dates are written month first
                ' (MM/dd/yyyy), while the form shows dd/MM/yyyy.
                myQuery = "INSERT INTO s3ITHELPDESK"
                myQuery += " (SYSID,hTIME,hDATE,hREQUESTFROM,hSYSTEMTYPE,hAFFECTEDSYSTEM,hJOBTYPE,hESTJOBTIME,hDAYSTOCOMP,hPRIORITY,hGIVENTO,hSTATUS,hNOTES,hLOGGEDBY,hLASTUPDATEBY,hLASTDATE,hLASTTIME) VALUES "
                'SYSID = clng(MY JOBNO)
                myQuery += "(" & myJobNo & ",'"
                'TIME
                myQuery += lblTime.Text & _
                "','" & Strings.Format(CDate(lblDate.Text), "MM/dd/yyyy") & "',"    'DATE
                'REQUEST FROM
                myQuery += myRequestFromID.ToString & ","
                'SYSTEM TYPE, AFFECTED SYSTEM, JOB TYPE
                myQuery += mySystemTypeID.ToString & "," & myAffectedSystemID.ToString & "," & myJobTypeID.ToString
                'ESTIMATED TIME TO COMPLETION
                myQuery += ",'" & Strings.Format(dtpEstCompDate.Value, "MM/dd/yyyy") & "',"
                'DAYS TO COMPLETION, PRIORITY
                myQuery += myPriorityID.ToString & "," & myPriorityID.ToString
                'GIVEN TO
                myQuery += "," & myGivenToID.ToString & ","
                'STATUS
                myQuery += NewHelpDeskJobSysID.ToString & ",'" & myNotesSingleQuotes & "',"
                'LOG BY
                myQuery += Str(myDad.UserId) & "," & Str(myDad.UserId) 'Logged By, Last Update By
                'LAST DATE / TIME
                myQuery += ",'" & Strings.Format(CDate(lblDate.Text), "MM/dd/yyyy") & "','" & lblTime.Text _
                & "')"

                myCmd.CommandText = myQuery
                myCmd.Connection = myMain.myOleConnection
                myCmd.ExecuteScalar()

                ' Item i of lboxTasks is taken to be arrTASKS(i). Only ticked items get a link
                ' row, each with its own id from GetNewSeed, and all of them point at myJobNo.
                For Counter = 0 To lboxTasks.Items.Count - 1                    'For all the tasks listed under the new task listbox
                    If (lboxTasks.GetItemChecked(Counter)) Then                 'if the item is checked
                        NewHelpDeskJobTaskSysID = GetNewSeed(myMain).ToString   'get new job task id
                        myQuery = "INSERT INTO s3ITHELPDESKJOBTASKS (SYSID,JOBID,TASKID) VALUES "
                        myQuery += "(" & NewHelpDeskJobTaskSysID.ToString _
                        & "," & myJobNo.ToString & "," & arrTASKS(Counter).SYSID.ToString & ")"
                        myCmd.CommandText = myQuery
                        myCmd.Connection = myMain.myOleConnection
                        myCmd.ExecuteScalar()
                    End If
                Next

                ' By now the job and its task rows are written. The assignment mail has its own
                ' Try, so a mail failure shows only its own message. The in-app alert to the
                ' assignee is raised whether or not any action is ticked.
                cMsgBoxOK("Ok", "Job No " + myJobNo + " was Saved.", "Job Saved", False, False)

                'Send COnfirmation Email
                SendConfirmationEmail()

                'Send Assignment Email
                If lboxActions.GetItemChecked(1) Then
                    ' This block runs only when entry index 1 of lboxActions is ticked; index 2
                    ' controls printing.
                    Dim myEmailRst As Recordset
                    Dim myGivenToEmail As String                            'variable to hold the given to person
                    Dim myEmailMsg As String                                'variable to hold the email msg to be sent
                    Dim myEmailSubject As String                            'variable to hold the email subject line to be sent
                    Dim myMessage As New MailMessage()
                    Dim mySmtp As New SmtpClient()
                    Dim myAddressTo As String
                    Dim myCC As New MailAddressCollection

                    myEmailRst = New ADODB.Recordset
                    ' The address is looked up by the assignee's s3STAFF SYSID, and the first
                    ' row's EMAIL is used.
                    myQuery = "SELECT EMAIL FROM s3STAFF WHERE SYSID=" & arrGIVENTO(cboxGivenTo.SelectedIndex).SYSID.ToString
                    myEmailRst.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    myGivenToEmail = myEmailRst.Fields("EMAIL").Value
                    myEmailRst.Close()

                    myEmailSubject = "A New Job (No:" + myJobNo.ToString + ") Has Been Assigned To You"
                    myEmailMsg = "This email is to confirm that a new job has been logged onto the IT HelpDesk System "
                    myEmailMsg += "with the following details." & vbCrLf & vbCrLf
                    myEmailMsg += "Job No: " + myJobNo.ToString & vbCrLf
                    myEmailMsg += "Request From: " + cboxRequestFrom.Text & vbCrLf
                    myEmailMsg += "System Type: " + cboxSystemType.Text & vbCrLf
                    myEmailMsg += "Affected System: " + cboxAffectedSystem.Text & vbCrLf
                    myEmailMsg += "Job Type: " + cboxJobType.Text & vbCrLf
                    myEmailMsg += "Priority: " + cboxPriority.Text & vbCrLf
                    myEmailMsg += "Days to Comp: " + lblDaysToComp.Text & vbCrLf
                    myEmailMsg += "Est Comp Date: " & dtpEstCompDate.Value & vbCrLf
                    myEmailMsg += "Given To: " + cboxGivenTo.Text & vbCrLf
                    myEmailMsg += "Status: " + lblStatus.Text & vbCrLf
                    myEmailMsg += "Logged By: " + lblLoggedBy.Text & vbCrLf
                    myEmailMsg += "Notes: " + txtNotes.Text & vbCrLf & vbCrLf
                    myEmailMsg += "Kind Regards, I.T. Helpdesk" & vbCrLf
                    myEmailMsg += "Internal Extension: 888" & vbCrLf
                    myEmailMsg += "External Number: 01632 960000"
                    myAddressTo = myGivenToEmail

                    Try
                        With myMessage              'Build the email
                            .To.Add(myAddressTo)
                            myCC.Add("helpdesk@company.example")
                            .Subject = myEmailSubject
                            .Body = myEmailMsg
                            .IsBodyHtml = False                            'now always false
                        End With

                        With mySmtp
                            .Host = cnstMailServer
                            ' This overload takes sender, recipients, subject and body as plain
                            ' strings. The helpdesk address held in myCC is the sender, and the To
                            ' list of myMessage gives the recipient. Only its Subject and Body are
                            ' used; myMessage itself is not sent.
                            .Send(myCC.ToString, myMessage.To.ToString(), myMessage.Subject, myMessage.Body)
                            cMsgBoxOK("Ok", "Assignment Email Sent to " & cboxGivenTo.Text & ".", "Success", False, False)
                        End With
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error sending Assignment email to " & cboxGivenTo.Text & ".", "Error", False, False)
                    End Try
                End If

                'Send Alert
                SystemALERT(myDad, USERIDFROMSTAFFID(myDad.myOleConnection, arrGIVENTO(cboxGivenTo.SelectedIndex).SYSID), _
                "A New Job (No:" + myJobNo.ToString + ") Has Been Assigned To You")

                'Send to Printer, job details
                'If user selects show printer window then
                If lboxActions.GetItemChecked(2) Then
                    ' The flag is set before the click so it is already true when the print
                    ' handler runs.
                    myPrintJob = True
                    btnPrintJob.PerformClick()
                End If

                ' Clearing after a save empties every list, so the next job queries them again.
                ResetData()
                pNew.Visible = False
            Else    'User Clicked No
                Exit Sub
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Saving Job.", "Error", False, False)
        End Try
    End Sub

    Public Function GetUsername() As String
        'This function sunds the username from the s3USER table 
        'based on the logged in user. The retruned function is 
        'the actual user name.
        Dim myCMD As New System.Data.OleDb.OleDbCommand()
        Dim myUserName As String = ""

        Try
            ' Str puts a leading space before a positive id, which the SQL ignores. If the lookup
            ' fails, a message is shown and an empty name is returned.
            myCMD.CommandText = "SELECT TOP 1 USERNAME from s3USER WHERE SYSID=" & Str(myDad.UserId)
            myCMD.Connection = myDad.myOleConnection
            myUserName = myCMD.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "User Name Not Found.", "Error", False, False)
        End Try

        Return myUserName
    End Function

    ''' <summary>
    ''' Inserts ten rows into s3MARKETAGE, each holding only a new seed as SYSID. A failing row is
    ''' reported and the loop carries on.
    ''' </summary>
    Public Sub PopulateTable()
        'This is reusable coding used to populate large tables of data fast.
        Dim myCMD As New System.Data.OleDb.OleDbCommand()
        Dim Query As String
        Dim myMain As frmBellerophon = myDad
        For count As Integer = 1 To 10
            Try
                Query = "INSERT INTO s3MARKETAGE (SYSID) VALUES (" & GetNewSeed(myMain).ToString + ")"
                myCMD.CommandText = Query
                myCMD.Connection = myMain.myOleConnection
                myCMD.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            End Try
        Next
    End Sub

    Private Sub PopAffectedSystem(ByVal myCboxName As ComboBox)
        Dim myQuery As String
        Dim myRst As Recordset
        Dim RecCount As Long
        Dim Counter As Integer

        ' One query fills both the combo and arrAFFECTEDSYSTEM in the same order, so combo item i
        ' is array row i. A keyset cursor is used so RecordCount is known. With no rows the combo
        ' stays empty and the array keeps its earlier content.
        Try
            myRst = New ADODB.Recordset
            myQuery = "SELECT SYSID,hSYSTEM FROM s3ITHELPDESKSYSTEM ORDER BY hSYSTEM"
            myRst.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            RecCount = myRst.RecordCount
            myCboxName.Items.Clear()
            If RecCount > 0 Then
                myRst.MoveFirst()
                'First, initialise array to the exact size
                ReDim arrAFFECTEDSYSTEM(CInt(RecCount))

                For Counter = 0 To RecCount - 1
                    arrAFFECTEDSYSTEM(Counter).SYSID = myRst.Fields("SYSID").Value
                    arrAFFECTEDSYSTEM(Counter).hSYSTEM = myRst.Fields("hSYSTEM").Value
                    myCboxName.Items.Add(arrAFFECTEDSYSTEM(Counter).hSYSTEM)
                    myRst.MoveNext()
                Next
            End If
            myRst.Close()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Affected System.", "Error", False, False)
        End Try
    End Sub


    ''' <summary>
    ''' Re-queried on every drop-down so the list and its id array are rebuilt together.
    ''' </summary>
    Private Sub cboxAffectedSystem_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxAffectedSystem.DropDown
        Call PopAffectedSystem(cboxAffectedSystem)
    End Sub

    Private Sub cboxRequestFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxRequestFrom.DropDown
        Call PopRequestFrom(cboxRequestFrom)
    End Sub


    Private Sub PopRequestFrom(ByVal myCboxName As ComboBox)
        Dim myRst As Recordset
        Dim myQuery As String
        Dim myName As String
        Dim RecCount As Long
        Dim Counter As Integer
        Try
            myRst = New ADODB.Recordset
            myName = ""
            ' Only enabled staff are listed, shown in upper case as FORENAME SURNAME.
            myQuery = "SELECT SYSID,FORENAME,SURNAME,ENABLED FROM s3STAFF WHERE ENABLED='True' ORDER BY FORENAME"
            myRst.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            RecCount = myRst.RecordCount
            myCboxName.Items.Clear()
            If RecCount > 0 Then
                myRst.MoveFirst()
                'First, initialise array to the exact size
                ReDim arrREQUESTFROM(CInt(RecCount))
                For Counter = 0 To RecCount - 1
                    arrREQUESTFROM(Counter).SYSID = myRst.Fields("SYSID").Value
                    arrREQUESTFROM(Counter).FORENAME = myRst.Fields("FORENAME").Value
                    arrREQUESTFROM(Counter).SURNAME = myRst.Fields("SURNAME").Value
                    myName = arrREQUESTFROM(Counter).FORENAME & " " & arrREQUESTFROM(Counter).SURNAME
                    myCboxName.Items.Add(UCase(myName))
                    myRst.MoveNext()
                Next
            End If
            myRst.Close()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Request From.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxGivenTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxGivenTo.DropDown
        Call PopGivenTo(cboxGivenTo)
    End Sub


    Private Sub PopGivenTo(ByVal myCboxName As ComboBox)
        Dim myRst As Recordset
        Dim myQuery As String
        Dim RecCount As Long
        Dim myName As String
        Dim Counter As Integer
        Try
            myRst = New ADODB.Recordset

            ' Only enabled staff in the I.T. department are listed. The condition on
            ' s3STAFFDEPARTMENTS leaves out staff with no department despite the outer join.
            myQuery = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,ENABLED FROM s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE s3STAFFDEPARTMENTS.DEPARTMENT = 'I.T.' AND ENABLED='True' ORDER BY FORENAME"
            myRst.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            RecCount = myRst.RecordCount
            myCboxName.Items.Clear()
            If RecCount > 0 Then
                myRst.MoveFirst()
                'First, initialise array to the exact size
                ReDim arrGIVENTO(CInt(RecCount))
                For Counter = 0 To RecCount - 1
                    arrGIVENTO(Counter).SYSID = myRst.Fields("SYSID").Value
                    arrGIVENTO(Counter).FORENAME = myRst.Fields("FORENAME").Value
                    arrGIVENTO(Counter).SURNAME = myRst.Fields("SURNAME").Value
                    myName = arrGIVENTO(Counter).FORENAME & " " & arrGIVENTO(Counter).SURNAME
                    myCboxName.Items.Add(UCase(myName))
                    myRst.MoveNext()
                Next
            End If
            myRst.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Given To.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' The returned autonumber becomes the job number and the SYSID of the new s3ITHELPDESK row. If
    ''' any step fails, a message is shown and the function ends without an explicit value, so the
    ''' caller gets 0.
    ''' </summary>
    Public Function GetNewITHelpSeed(ByRef myMain As frmBellerophon) As Long
        'This function gets a PK number from the s3ITHELPSEED table
        'and saves a time and date to record when the number was taken
        Dim myCMD1, myCMD2, myCMD3 As System.Data.OleDb.OleDbCommand
        Dim myID As Integer
        Dim myDate, myTime As String

        Try
            myID = 0
            myTime = Strings.Format(Now, "HH:mm")
            myDate = Strings.Format(Now, "MM/dd/yyyy")
            'Insert job ID and date time record onto table
            myCMD1 = New System.Data.OleDb.OleDbCommand("INSERT INTO s3ITHELPSEED (sIDDate,sIDTime) VALUES ('" & myDate & "','" & myTime & "')", myMain.myOleConnection)
            'Get id number of row inserted
            myCMD2 = New System.Data.OleDb.OleDbCommand("SELECT @@IDENTITY from s3ITHELPSEED", myMain.myOleConnection)
            'execute the insert and get the id number of this first command
            myCMD1.ExecuteScalar()
            ' @@IDENTITY gives the last autonumber made on this connection. That is why the insert
            ' runs first and both commands share myMain.myOleConnection.
            myID = myCMD2.ExecuteScalar()
            'Delete the row before the one which was just inserted
            myCMD3 = New System.Data.OleDb.OleDbCommand("DELETE FROM s3ITHELPSEED where sHELPSEED=" & myID - 1, myMain.myOleConnection)
            myCMD3.ExecuteScalar()
            Return myID
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Generating Job No.", "Error", False, False)
        End Try
    End Function

    Private Sub PopSystemType(ByVal myCboxName As ComboBox)
        Dim myQuery As String
        Dim myRst As Recordset
        Dim RecCount As Long
        Dim Counter As Integer

        Try
            myRst = New ADODB.Recordset
            myQuery = "SELECT SYSID,hSYSTEMTYPE FROM s3ITHELPDESKSYSTEMTYPE ORDER BY hSYSTEMTYPE"
            myRst.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            RecCount = myRst.RecordCount
            myCboxName.Items.Clear()
            If RecCount > 0 Then
                myRst.MoveFirst()
                'First, initialise array to the exact size
                ReDim arrSYSTEMTYPE(CInt(RecCount))

                For Counter = 0 To RecCount - 1
                    arrSYSTEMTYPE(Counter).SYSID = myRst.Fields("SYSID").Value
                    arrSYSTEMTYPE(Counter).hSYSTEMTYPE = myRst.Fields("hSYSTEMTYPE").Value
                    ' Trimmed for display only; the array keeps the text as read.
                    myCboxName.Items.Add(Trim(arrSYSTEMTYPE(Counter).hSYSTEMTYPE))
                    myRst.MoveNext()

                Next
            End If
            myRst.Close()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating System Type.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxSystemType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSystemType.DropDown
        Call PopSystemType(cboxSystemType)
    End Sub

End Class
