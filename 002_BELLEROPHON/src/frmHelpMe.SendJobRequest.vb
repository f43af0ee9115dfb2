' Validates and logs a helpdesk job request typed into the form, then notifies the requester. A
' click on the send button checks the department and the notes, runs CheckDataOK over the dynamic
' panels in flowTypes, asks for confirmation and calls InsertJob. InsertJob takes a job number
' from GetNewCustServSeed and a shared info key from GetNewSeed. It writes agHELPDESKJOBINFO rows
' under that key, then the agHELPDESKJOBS row that points at it, then emails a summary built from
' the same panels and raises an alert. When the form loads, every control gets a hover handler
' that opens help.
Imports DevExpress
Imports DevExpress.XtraEditors

Partial Public Class frmHelpMe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the current user's forename and surname, joined by a space in the SQL and looked up
    ''' by myDad.UserId. On an exception it shows a message and returns the empty string. InsertJob
    ''' upper-cases the result into the stamp on the notes.
    ''' </summary>
    Function GetUser() As String
        Dim myOleDbCommand As New OleDb.OleDbCommand
        Dim fullName As String = ""
        Try
            myOleDbCommand.CommandText = "SELECT sFORENAME + ' ' + sSURNAME AS NAME FROM agHELPDESKUSERS WHERE iUSERID=" & myDad.UserId.ToString
            myOleDbCommand.Connection = myDad.myOleConnection
            fullName = myOleDbCommand.ExecuteScalar
        Catch ex As Exception
            cMsgBoxOK("Ok", "User Name Not Found.", "Error")
        End Try

        Return fullName
    End Function
    '-----------------------------------------------------------------------------------'

    Private Function CheckDataOK() As String

        'PURPOSE: To Check all Mandatory Fields are filled in Correctly.

        Dim oCtrl As Control
        ' sCheck stays empty when every check passes. Otherwise it holds "BLANK" or "INVALID" for
        ' the first failing control, and that control is given focus.
        Dim sCheck As String = ""
        ' Each label's Tag sets this flag for the editors that follow it in the same panel, so a
        ' label tagged "TRUE" makes the next editor mandatory.
        Dim bIsMandatory As Boolean = False
        Dim bIsListSeld As Boolean = False
        Dim cControl As ComboBoxEdit
        Dim checkL As XtraEditors.CheckedListBoxControl

        ' Only PanelControl children of flowTypes are examined. Inside a panel, the label must
        ' come before its editor in Controls for the mandatory flag to apply to that editor.
        For Each oCtrl In flowTypes.Controls
            If TypeOf (oCtrl) Is XtraEditors.PanelControl Then
                For Each ooCtrl As Control In oCtrl.Controls
                    If TypeOf (ooCtrl) Is XtraEditors.LabelControl Then
                        If ooCtrl.Tag = "TRUE" Then
                            bIsMandatory = True
                        Else
                            bIsMandatory = False
                        End If

                    ElseIf TypeOf (ooCtrl) Is XtraEditors.TextEdit Or TypeOf (ooCtrl) Is XtraEditors.ComboBoxEdit Then
                        If bIsMandatory Then
                            ' TryCast gives Nothing for a plain TextEdit, so only combo boxes get
                            ' the list-membership test. A plain text edit just has to be
                            ' non-blank.
                            cControl = TryCast(ooCtrl, ComboBoxEdit)
                            If Trim(ooCtrl.Text) = "" Then
                                sCheck = "BLANK"
                                ooCtrl.Focus()
                                Exit For
                            ElseIf cControl IsNot Nothing AndAlso cControl.Properties.Items.Contains(cControl.Text) = False Then
                                sCheck = "INVALID"
                                cControl.Focus()
                                cControl.SelectAll()
                                Exit For
                            End If
                        End If
                    ElseIf TypeOf ooCtrl Is XtraEditors.CheckedListBoxControl Then
                        checkL = ooCtrl
                        bIsListSeld = False
                        For iAloop = 0 To checkL.Items.Count - 1
                            If checkL.Items.Item(iAloop).CheckState = CheckState.Checked Then
                                bIsListSeld = True
                            End If
                        Next
                        If Not bIsListSeld Then
                            sCheck = "BLANK"
                            ooCtrl.Focus()
                            Exit For
                        End If
                    End If
                Next

                ' The inner Exit For only leaves the panel's loop, so this test stops the outer
                ' loop at the first failure.
                If sCheck = "BLANK" Or sCheck = "INVALID" Then
                    Exit For
                End If
            End If
        Next
        CheckDataOK = sCheck
    End Function
    '-----------------------------------------------------------------------------------'
    Private Sub InsertJob()
        ' NewSeed is the key shared by every info row and by the job row's iJOBINFOID. NewHelpDid
        ' is the job number shown to the user. newID and AddV are separate seeds for each info
        ' row's own key.
        Dim myOleDbCommand As New OleDb.OleDbCommand, qString As String, NewSeed As Long, NewHelpDid As Long, iLoop As Integer, cExtra As String, newID As Long = 0
        NewSeed = GetNewSeed(myDad)
        NewHelpDid = GetNewCustServSeed()
        ' GetNewCustServSeed returns 0 after showing its own error, so nothing is written.
        If NewHelpDid = 0 Then Exit Sub
        Dim rs1 As ADODB.Recordset
        Dim sSQL As String = "SELECT SYSID,FORENAME,SURNAME FROM s3STAFF WHERE USERid=" & myDad.UserId.ToString
        rs1 = New ADODB.Recordset
        rs1.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        ' Job rows are written only when the user has a s3STAFF row; without one the email and
        ' alert steps below are not run either.
        If rs1.RecordCount > 0 Then
            Dim isFirstW As Boolean = True, sWHERE As String = ""
            For iLoop = 0 To flowTypes.Controls.Count - 1
                If TypeOf (flowTypes.Controls(iLoop)) Is XtraEditors.PanelControl Then
                    ' Each panel is read as a label followed by its editor, so Controls(1) is
                    ' taken to be the editor.
                    Dim cCtrl As Control = flowTypes.Controls(iLoop).Controls(1)
                    If flowTypes.Controls(iLoop).Tag = "Text" Then
                        newID = GetNewSeed(myDad)
                        ' The type id is found by dropping the first four characters of the
                        ' editor's name and matching the rest against sDESC. For example,
                        ' "txt_Location" becomes "Location".
                        Dim myCval As Double = GetDataDouble("agHELPDESKSUB", "SYSHELPDESKSUB", "sDESC='" & Mid(flowTypes.Controls(iLoop).Controls(1).Name, 5) & "'")
                        ' The ids are concatenated into the SQL, while the free text is passed
                        ' through the ? placeholder.
                        cExtra = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID, sTEXT) VALUES (" & newID.ToString & "," & NewSeed.ToString & "," & myCval.ToString & ",?)"
                        Dim infoCommand As New OleDb.OleDbCommand(cExtra, myDad.myOleConnection)
                        infoCommand.Parameters.AddWithValue("@sTEXT", flowTypes.Controls(iLoop).Controls(1).Text)
                        infoCommand.ExecuteNonQuery()
                    End If
                    ' Combo values and ticked list items are gathered into one OR filter on sDESC,
                    ' each passed through CheckString first. For example, combo "Printer" plus
                    ' ticked "Urgent" gives sDESC='Printer' OR sDESC='Urgent'.
                    If TypeOf (flowTypes.Controls(iLoop).Controls(1)) Is XtraEditors.ComboBoxEdit Then
                        If isFirstW Then
                            sWHERE = "sDESC='" & CheckString(flowTypes.Controls(iLoop).Controls(1).Text) & "'"
                            isFirstW = False
                        Else
                            sWHERE = sWHERE & " OR sDESC='" & CheckString(flowTypes.Controls(iLoop).Controls(1).Text) & "'"
                        End If
                    End If
                    If TypeOf (flowTypes.Controls(iLoop).Controls(1)) Is XtraEditors.CheckedListBoxControl Then
                        Dim checkL As XtraEditors.CheckedListBoxControl = flowTypes.Controls(iLoop).Controls(1)
                        Dim checkedItems As XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection = CType(checkL, DevExpress.XtraEditors.BaseCheckedListBoxControl).CheckedItems
                        Dim iItem As Integer
                        For iItem = 0 To CType(checkL, DevExpress.XtraEditors.BaseCheckedListBoxControl).CheckedItems.Count - 1
                            If isFirstW Then
                                sWHERE = "sDESC='" & CheckString(checkedItems.Item(iItem).ToString) & "'"
                                isFirstW = False
                            Else
                                sWHERE = sWHERE & " OR sDESC='" & CheckString(checkedItems.Item(iItem).ToString) & "'"
                            End If
                        Next
                    End If
                End If
            Next
            Try
                Dim AddV As Long
                Dim rs As New ADODB.Recordset
                ' sWHERE goes straight after WHERE; with no combo or ticked item it is empty,
                ' and 1=0 stands in for it, so the query finds no rows and the job is still logged.
                qString = "SELECT SYSHELPDESKSUB FROM agHELPDESKSUB WHERE " & If(isFirstW, "1=0", sWHERE)
                rs.Open(qString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                ' Each matching subtype becomes an info row under NewSeed with no text. If one
                ' insert fails, a message is shown and the loop moves on to the next row.
                If rs.RecordCount > 0 Then
                    rs.MoveFirst()
                    Do While Not rs.EOF

                        AddV = GetNewSeed(myDad)
                        qString = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID) VALUES ( " & AddV.ToString & "," & NewSeed.ToString & "," & rs.Fields("SYSHELPDESKSUB").Value.ToString & ")"
                        Try
                            myOleDbCommand.CommandText = qString
                            myOleDbCommand.Connection = myDad.myOleConnection
                            myOleDbCommand.ExecuteScalar()
                        Catch ex As Exception
                            cMsgBoxOK("Ok", "There was an Error Inserting the Job Information.", "Error")
                        End Try
                        rs.MoveNext()

                    Loop
                End If
                rs.Close()
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Inserting the Job Information.", "Error")
                rs1.Close()
                Exit Sub
            End Try

            ' This is a separate seed for the job row's primary key, distinct from the visible job
            ' number in NewHelpDid.
            Dim NewJobs As Long = GetNewSeed(myDad)
            ' sID starts as the staff SYSID. For a customer request it is replaced by the Customer
            ' No of the myCustTable row equal to lookupNo's value. If no row matches, the staff id
            ' is kept.
            Dim sID As String = rs1.Fields("SYSID").Value.ToString, sDetails As String = ""

            sDetails = FixNull(rs1.Fields("FORENAME").Value) & " " & FixNull(rs1.Fields("SURNAME").Value)
            Dim sWho As String = ""

            If radiogroupRequest.SelectedIndex = 0 Then
                sWho = "Staff"
            Else
                sWho = "Customer"
                For iLoop = 0 To myCustTable.Rows.Count - 1
                    Dim dr As DataRow = myCustTable.Rows(iLoop)
                    If dr("Customer No") = lookupNo.EditValue Then
                        sID = dr("Customer No")
                    End If
                Next
            End If

            Dim retText As String = ""
            ' The note is stamped as "(dd/MM/yyyy at HH:mm)-NAME: notes" followed by a newline,
            ' using the current time and the upper-cased user name.
            retText = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser()) & ": " & txtNotes.Text & vbNewLine
            qString = "INSERT INTO agHELPDESKJOBS (SYSHELPDESKJOBS,iJOBNO,iREQUESTFROM,dDATE,dTIME,iJOBINFOID,iDEPTID,sLOGGEDBY,sNOTES,iSTATUS,dLASTDATE,DLASTTIME, sREQTYPE, dREMINDDATE, bREMIND, bREMINDERSENT ) "
            qString = qString & "VALUES (" & NewJobs.ToString & "," & NewHelpDid.ToString & ","
            ' Dates are written as MM/dd/yyyy after reading the day-first date label back with the
            ' same pattern. New jobs start with status '1' and no reminder.
            qString = qString & sID & ",'" & Format(DateTime.ParseExact(lblITDate.Text, "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture), "MM/dd/yyyy") & "','" & Format(CDate(lblITTime.Text), "HH:mm:ss") & "'," & NewSeed.ToString & ",'" & myDeptID.ToString & "',?,?,'1','" & Format(Now, "MM/dd/yyyy") & "','" & Format(Now, "HH:mm:ss") & "', '" & sWho & "' , Null, 'False', null )"
            ' OLE DB binds ? placeholders by position, so sLOGGEDBY must be added before sNOTES to
            ' match their order in the VALUES list.
            Dim jobCommand As New OleDb.OleDbCommand(qString, myDad.myOleConnection)
            jobCommand.Parameters.AddWithValue("@sLOGGEDBY", sDetails)
            jobCommand.Parameters.AddWithValue("@sNOTES", retText)
            jobCommand.ExecuteNonQuery()


        Else
            ' With no s3STAFF row for the user, the method ends here and no message is shown.
            rs1.Close()
            Exit Sub
        End If
        rs1.Close()

        ' From here on the job is already saved. Failures below only show messages, and later
        ' steps still run.
        Dim rs2 As New ADODB.Recordset
        Try
            Dim MsgTitle As String = "", MsgText As String = ""
            MsgTitle = "A New Job Request (No:" & NewHelpDid.ToString & ") has been logged for you"
            Dim sEmail As String = ""
            qString = "SELECT EMAIL FROM s3STAFF WHERE USERid=" & Str(myDad.UserId)
            rs2.Open(qString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            ' The confirmation is sent only when the user's EMAIL is not null.
            If Not rs2.Fields("EMAIL").Value Is DBNull.Value Then
                Dim sMessg As String = ""
                sEmail = rs2.Fields("EMAIL").Value
                sMessg = "This is to confirm that a New Job has been logged for you with the following details." & vbNewLine & vbNewLine
                sMessg = sMessg & "Job No: " & NewHelpDid.ToString & vbNewLine
                sMessg = sMessg & "Request From: You" & vbNewLine
                Dim sValInfo As String = ""
                ' Builds one "Label: value" line per Text or List panel from the label's text and
                ' the editor's Text. Check panels list their ticked items after the label,
                ' separated by commas, e.g. "Affects: Email, Printing".
                For iLoop = 0 To flowTypes.Controls.Count - 1
                    If TypeOf (flowTypes.Controls(iLoop)) Is XtraEditors.PanelControl Then
                        If flowTypes.Controls(iLoop).Tag = "Text" Then
                            Dim FoundC As Control, ii As Integer
                            FoundC = flowTypes.Controls(iLoop)
                            For ii = 0 To FoundC.Controls.Count - 1
                                Dim nextC As Control = FoundC.Controls(ii)
                                If TypeOf (nextC) Is XtraEditors.LabelControl Then
                                    sValInfo = nextC.Text
                                Else
                                    sMessg = sMessg & vbNewLine
                                    sMessg = sMessg & sValInfo & ": " & nextC.Text
                                End If
                            Next
                        End If
                        If flowTypes.Controls(iLoop).Tag = "List" Then
                            Dim FoundC As Control, ii As Integer
                            FoundC = flowTypes.Controls(iLoop)
                            For ii = 0 To FoundC.Controls.Count - 1
                                Dim nextC As Control = FoundC.Controls(ii)
                                If TypeOf (nextC) Is XtraEditors.LabelControl Then
                                    sValInfo = nextC.Text
                                Else
                                    sMessg = sMessg & vbNewLine
                                    sMessg = sMessg & sValInfo & ": " & nextC.Text
                                End If
                            Next
                        End If
                        If flowTypes.Controls(iLoop).Tag = "Check" Then
                            Dim FoundC As Control, ii As Integer
                            FoundC = flowTypes.Controls(iLoop)
                            For ii = 0 To FoundC.Controls.Count - 1
                                Dim nextC As Control = FoundC.Controls(ii)
                                If TypeOf (nextC) Is XtraEditors.LabelControl Then
                                    sValInfo = nextC.Text
                                Else
                                    ' In a Check panel, the non-label child is assigned straight
                                    ' to a CheckedListBoxControl. Any other control type there
                                    ' would throw, and the outer Catch would report it as an email
                                    ' error.
                                    Dim cHBoxC As XtraEditors.CheckedListBoxControl = nextC
                                    Dim theseareFirst As Boolean = False
                                    Dim iCloop As Integer
                                    For iCloop = 0 To cHBoxC.ItemCount - 1
                                        If cHBoxC.Items(iCloop).CheckState = CheckState.Checked Then
                                            If Not theseareFirst Then
                                                sMessg = sMessg & vbNewLine
                                                sMessg = sMessg & sValInfo & ": " & cHBoxC.Items(iCloop).ToString
                                                theseareFirst = True
                                            Else
                                                sMessg = sMessg & ", " & cHBoxC.Items(iCloop).ToString
                                            End If
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    End If
                Next
                sMessg = sMessg & vbNewLine & vbNewLine
                sMessg = sMessg & "Notes: " & txtNotes.Text & vbNewLine & vbNewLine
                sMessg = sMessg & "To find out the status of this Job then contact the " & ComDept.Text & " Helpdesk quoting your Job No." & vbNewLine & vbNewLine
                sMessg = sMessg & "Kind Regards, " & ComDept.Text & " Helpdesk" & vbNewLine
                Dim emailFooter As Object
                Dim M As String = "SELECT sEMAILFOOTER FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
                myOleDbCommand.CommandText = M
                myOleDbCommand.Connection = myDad.myOleConnection
                emailFooter = myOleDbCommand.ExecuteScalar
                ' The department's footer is appended only when the maintenance query returns a
                ' value.
                If Not emailFooter Is Nothing Then
                    sMessg = sMessg & FixNull(emailFooter)
                End If
                Dim sFromEmail As String = ""
                Dim myOleDbCommandK As New OleDb.OleDbCommand, pP As String
                pP = "SELECT eVALUE FROM s3EMAILVALUES WHERE eDESC='Helpdesk Email Address'"
                myOleDbCommandK.Connection = myDad.myOleConnection
                myOleDbCommandK.CommandText = pP
                ' An error reading the sender address is ignored, which leaves sFromEmail empty
                ' when SendEmail is called.
                Try
                    sFromEmail = myOleDbCommandK.ExecuteScalar
                Catch ex As Exception
                End Try
                SendEmail(sFromEmail, sEmail, MsgTitle, sMessg)
            End If
            rs2.Close()
        Catch ex As Exception
            If rs2.State = ADODB.ObjectStateEnum.adStateOpen Then rs2.Close()
            cMsgBoxOK("Ok", "There was an Error Sending the Email Confirmation.", "Error")
        End Try
        Dim rs3 As New ADODB.Recordset
        Try
            Dim sMessage As String, toAlert As Long = 0
            ' The RIGHT OUTER JOIN keeps the ITREQ system alert rows even where no user alert row
            ' is linked to them.
            sSQL = "SELECT * FROM s3USERALERTS RIGHT OUTER JOIN s3SYSTEMALERTS ON s3USERALERTS.sALERTTYPE = s3SYSTEMALERTS.SYSID WHERE (s3SYSTEMALERTS.sALERTCODE = 'ITREQ')"
            rs3.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If rs3.RecordCount > 0 Then
                rs3.MoveFirst()
                Do While Not rs3.EOF
                    toAlert = FixNullInt(rs3.Fields("sUSERID").Value)
                    sMessage = "A New " & ComDept.Text & " Incident has been Logged with Job No " & NewHelpDid.ToString & ". Please Review Incident, Assign Priority and Person."
                    If Not toAlert = 0 Then
                    End If
                    rs3.MoveNext()
                Loop
            End If
            rs3.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Sending the System Message.", "Error")
        End Try
        ' The requester's own alert has its own Try, so a failure there does not stop PopITTab or
        ' the confirmation.
        Try
            SystemALERT(myDad, myDad.UserId, "Job No " & NewHelpDid.ToString & " has been logged for you and will be Assigned and Prioritised shortly.")
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Sending the System Message to You.", "Error")
        End Try
        ' These two calls run after every notification step, even if an email or alert step
        ' reported an error.
        PopITTab()
        cMsgBoxOK("Ok", "Request logged", "Confirmation")

    End Sub
    '-----------------------------------------------------------------------------------'

    Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
        ' Builds "SELECT TOP 1 field FROM table WHERE condition" from the three arguments as given
        ' and returns the first value. For example, ("agHELPDESKSUB","sDESC","SYSHELPDESKSUB=3")
        ' reads one sDESC.
        Dim myOleDbCommand As New OleDb.OleDbCommand()
        Dim ss As String
        ss = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myOleDbCommand.CommandText = ss
        myOleDbCommand.Connection = myDad.myOleConnection
        Return myOleDbCommand.ExecuteScalar()
    End Function
    '-----------------------------------------------------------------------------------'

    Function GetNewCustServSeed() As Long
        ' Draws the next job number from the identity column of agCUSTSERVSEED. It inserts a
        ' timestamp row, reads the new identity, then deletes the row one below it. For example,
        ' identity 1042 returns 1042 and removes row 1041. On any error it shows a message and
        ' falls off the end, returning 0, which InsertJob treats as failure.
        Dim AddNewSeedInt As Integer
        Dim myOleDbCommand1 As OleDb.OleDbCommand, myOleDbCommand2 As OleDb.OleDbCommand, myOleDbCommand3 As OleDb.OleDbCommand

        Try
            AddNewSeedInt = 0
            myOleDbCommand1 = New OleDb.OleDbCommand("INSERT INTO agCUSTSERVSEED (dDATE,dTIME) VALUES ('" & Format(Now, "MM/dd/yyyy") & "','" & Format(Now, "HH:mm") & "')", myDad.myOleConnection)
            ' @@IDENTITY is read on the same connection just after the insert, so the insert must
            ' run before this query.
            myOleDbCommand2 = New OleDb.OleDbCommand("SELECT @@IDENTITY from agCUSTSERVSEED", myDad.myOleConnection)
            myOleDbCommand1.ExecuteScalar()
            AddNewSeedInt = myOleDbCommand2.ExecuteScalar()
            myOleDbCommand3 = New OleDb.OleDbCommand("DELETE FROM agCUSTSERVSEED where iCUSTSEED=" & (AddNewSeedInt - 1).ToString, myDad.myOleConnection)
            myOleDbCommand3.ExecuteScalar()
            Return AddNewSeedInt
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Generating New Job No.", "Error")
        End Try
    End Function
    '-----------------------------------------------------------------------------------'

    Private Sub bttnSendRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnSendRequest.Click

        ' Checks run in order: a department must be chosen, the notes must not be blank, and then
        ' CheckDataOK must pass. Only then is the user asked to confirm.
        Dim IsErr As Boolean = False
        Dim sStr As String = ""
        If ComDept.SelectedIndex >= 0 Then
            If Trim(txtNotes.Text) = "" Then
                IsErr = True
                cMsgBoxOK("Ok", "You must fill in the Notes for your Request.", "Error")
                txtNotes.Focus()
            End If
            If Not IsErr Then
                sStr = CheckDataOK()
                If sStr = "BLANK" Then
                    IsErr = True
                    cMsgBoxOK("Ok", "You have not filled in all of the required information. Please check and try again.", "Information")
                End If
                If sStr = "INVALID" Then
                    IsErr = True
                    cMsgBoxOK("Ok", "The information you have entered is not valid. Please select an option from the list and try again.", "Information")
                End If
            End If
            If Not IsErr Then
                ' A return of 1 from the Yes/No prompt is taken as Yes and logs the job.
                If cMsgBox("Yes", "No", "Send this Request?", "Confirm Request") = 1 Then InsertJob()
            End If
        Else
            cMsgBoxOK("OK", "Please select a department.", "Error")
        End If
    End Sub
    '-----------------------------------------------------------------------------------'

    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is late-bound, so reading .text fails on objects without that member. Both that
        ' failure and empty text fall back to "Help" as the title.
        Dim textTemp As String
        Try
            textTemp = sender.text
        Catch ex As Exception
            textTemp = "Help"
        End Try

        If textTemp = "" Then textTemp = "Help"
        ' Help is looked up by the form name together with the hovered control's name.
        ShowHelp(Me.Name, sender.Name, myDad, textTemp)

    End Sub
    '-----------------------------------------------------------------------------------'

    Private Sub ItterateControls(ByVal ParentCont As Control)
        ' Walks the control tree depth-first, handling a control's children before hooking the
        ' control itself, so nested controls also get the hover handler.
        Dim c As Control
        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then
                ItterateControls(c)
            End If
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    '-----------------------------------------------------------------------------------'

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on load so every control on the form, at any depth, shows help on hover.
        ItterateControls(Me)
    End Sub

End Class
