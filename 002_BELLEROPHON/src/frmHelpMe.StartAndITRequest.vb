' Runs a help form where the signed-in user changes their password, logs an IT help-desk request
' and looks up customers. FormStart stamps the time and date labels, drops tabs according to
' myDad.SecClear and embeds a frmHelpDeskHelpMe in the request tab, and Timer1 then keeps four of
' those labels current. The two drop-down handlers rebuild the shared arrSYSTEMTYPE and
' arrAFFECTEDSYSTEM arrays each time a list opens, and SaveRequest maps the chosen combo indexes
' back into those arrays to get row ids. SaveRequest takes a job number from GetNewITHelpSeed,
' inserts the request, then sends an e-mail and system alerts. ShowLookUp builds list columns from
' a comma list and returns the id of the picked row.
Partial Public Class frmHelpMe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each step has its own Try, so the screen entry is still removed if clearing mymum.bHelpMe
    ''' throws, and errors from either step are dropped silently.
    ''' </summary>
    Private Sub frmHelpMe_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bHelpMe = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmHelpMe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
        cbShowHelp.Checked = cnstShowHelp
    End Sub

    Public Sub FormStart()
        ' Six labels get the open time here, but Timer1 refreshes only four, so lblITTime and
        ' lblITDate keep the moment the form was started.
        lblTime.Text = Format(Now, "HH:mm")
        lblDate.Text = Format(Now, "dd/MM/yyyy")
        lblITTime.Text = Format(Now, "HH:mm")
        lblITDate.Text = Format(Now, "dd/MM/yyyy")
        lblcTime.Text = Format(Now, "HH:mm")
        lblcDate.Text = Format(Now, "dd/MM/yyyy")

        ' Users below clearance 7 lose the page at index 2. Everyone else gets their division from
        ' s3STAFF and the logged-in user list instead.
        If myDad.SecClear < 7 Then
            tcHelp.TabPages(2).Dispose()
        Else
            myDivision = GetText("DIVISION", "s3STAFF", "USERID=" & myDad.UserId.ToString, myDad)
            GetUsersLoggedIn()
        End If
        ' tpITNew is disposed whatever the clearance.
        tpITNew.Dispose()

        ' The child form is hosted as a control, so TopLevel must be False before it is added to
        ' the tab page; Dock Fill makes it track the page size. Both myDad and myMum are given
        ' this form's myDad.
        Dim frmRequests As New frmHelpDeskHelpMe
        frmRequests.TopLevel = False
        frmRequests.Dock = DockStyle.Fill
        frmRequests.Visible = True
        frmRequests.myDad = myDad
        frmRequests.myMum = myDad
        tpHelpReq.Controls.Add(frmRequests)
        ' FormStart runs after the child is placed in the tab, so it starts with its parent
        ' already set.
        frmRequests.FormStart()
        ' This removes whichever page is first once the earlier disposals have run.
        tcHelp.TabPages.Remove(tcHelp.TabPages(0))
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Or evaluates both tests; a blank first box is rejected even when both boxes are
            ' blank and equal.
            If txtPass1.Text <> txtPass2.Text Or txtPass1.Text = "" Then
                cMsgBoxOK("Ok", "Passwords don't match or New Password is blank.", "Error", False, False)
            Else
                ' A return of 1 from cMsgBox is taken as the Yes choice.
                If cMsgBox("Yes", "No", "Update the User Details?", "Confirm Update", False, False) = 1 Then
                    Dim mycomm As New OleDb.OleDbCommand
                    ' The table stores the Encrypt output, with quotes doubled so it can sit
                    ' inside the SQL literal; the row is picked by the user's id.
                    mycomm.CommandText = "UPDATE s3USER SET PASSWORD = '" & Replace(Encrypt(txtPass1.Text), "'", "''") & "' "
                    mycomm.CommandText += " WHERE SYSID=" & myDad.UserId.ToString
                    mycomm.Connection = myDad.myOleConnection
                    mycomm.ExecuteScalar()

                    ' The in-memory password is set once the table row is written, whether or not
                    ' the server login change that follows succeeds.
                    myDad.UserPass = txtPass1.Text
                    Dim frmX As frmBellerophon = Nothing
                    Try
                        ' A second frmBellerophon is created only to hold its own pair of
                        ' connections to cnstSERVERNAME and cnstDBNAME. ALTER LOGIN runs on these
                        ' rather than on myDad's connection.
                        frmX = New frmBellerophon
                        Dim MyConnection As String = "Provider=sqloledb;User ID=<user>; pwd=<password>; Data Source=" & cnstSERVERNAME & "; Initial Catalog=" & cnstDBNAME & ";Trusted_Connection=True;"
                        frmX.myConnection.ConnectionString = MyConnection
                        frmX.myOleConnection.ConnectionString = MyConnection
                        frmX.myConnection.Open()
                        frmX.myOleConnection.Open()

                        ' The same command object is reused. A closing bracket in the user name is
                        ' doubled to stay inside the bracketed identifier, and quotes in the
                        ' password are doubled for the string literal.
                        mycomm.CommandText = "ALTER LOGIN [" & Replace(myDad.UserName, "]", "]]") & "] WITH PASSWORD =" & "'" & Replace(txtPass1.Text, "'", "''") & "'"
                        mycomm.Connection = frmX.myOleConnection
                        mycomm.ExecuteScalar()

                        frmX.Close()

                        cMsgBoxOK("Ok", "Your password has been changed.", "Update Complete", False, False)
                    Catch ex As Exception
                        ' A failed login change is reported here but does not stop the method, so
                        ' the password boxes are still cleared below.
                        cMsgBoxOK("Ok", "Error Updating Login Details to SQL SERVER", "Error", False, False)
                    Finally
                        ' Runs on success and failure alike. myConnection is closed only when its
                        ' State is not closed (0), then the holder form is disposed.
                        If frmX IsNot Nothing Then
                            If frmX.myConnection.State <> 0 Then frmX.myConnection.Close()
                            frmX.myOleConnection.Close()
                            frmX.Dispose()
                        End If
                    End Try

                    ' The boxes are cleared after either outcome of the login change. They are
                    ' kept when the user answers No or the table update throws.
                    txtPass1.Text = ""
                    txtPass2.Text = ""
                End If
            End If
        Catch ex As Exception
            ' Catches failures from the s3USER update and from building the command, before the
            ' login step is reached.
            cMsgBoxOK("Ok", "Error Updating User Details. QUOTE ERR UPSS01", "Error", False, False)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblTime.Text = Format(Now, "HH:mm")
        lblDate.Text = Format(Now, "dd/MM/yyyy")
        lblcTime.Text = Format(Now, "HH:mm")
        lblcDate.Text = Format(Now, "dd/MM/yyyy")
    End Sub

    Private Sub cboxSystemType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSystemType.DropDown
        ' The list and arrSYSTEMTYPE are rebuilt from the table on every open, so changes to the
        ' table show up without reopening the form.
        PopSystemType(cboxSystemType)
    End Sub

    Private Sub cboxSystemType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSystemType.KeyPress
        ' Typed keys are discarded, so the text can only come from a list pick, which keeps
        ' SelectedIndex in step with the array that SaveRequest indexes.
        e.Handled = True
    End Sub

    Private Sub PopSystemType(ByVal myCboxName As ComboBox)
        Dim rsMvt As New ADODB.Recordset
        Try

            Dim myMvt As Integer
            Dim recCount As Long
            Dim strSQL As String
            strSQL = "SELECT SYSID,hSYSTEMTYPE FROM s3ITHELPDESKSYSTEMTYPE ORDER BY hSYSTEMTYPE"
            ' Cursor type 1 is a keyset cursor, which gives RecordCount the real number of rows.
            rsMvt.Open(strSQL, myDad.myConnection, 1, -1)
            ' With no rows MoveFirst raises an error, so an empty table reaches the catch and its
            ' message, and the combo keeps its old items.
            rsMvt.MoveFirst()
            recCount = rsMvt.RecordCount
            myCboxName.Items.Clear()

            If recCount > 0 Then

                ' ReDim(recCount) makes recCount+1 slots. The loop fills slots 0 to recCount-1 in
                ' the same order as the combo items: for 3 rows, items 0 to 2 map to slots 0 to 2
                ' and slot 3 stays empty.
                ReDim arrSYSTEMTYPE(recCount)
                For myMvt = 0 To recCount - 1
                    arrSYSTEMTYPE(myMvt).SYSID = rsMvt.Fields("SYSID").Value
                    arrSYSTEMTYPE(myMvt).hSYSTEMTYPE = rsMvt.Fields("hSYSTEMTYPE").Value

                    ' Names are trimmed for display here, while the affected-system list adds them
                    ' untrimmed.
                    myCboxName.Items.Add(Trim(arrSYSTEMTYPE(myMvt).hSYSTEMTYPE))
                    rsMvt.MoveNext()
                Next
            End If
            rsMvt.Close()

        Catch ex As Exception
            ' The recordset is closed only if the error came after it opened.
            If rsMvt.State <> 0 Then rsMvt.Close()
            cMsgBoxOK("Ok", "Error Populating System Type.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Works like PopSystemType but fills arrAFFECTEDSYSTEM from s3ITHELPDESKSYSTEM. Combo index i
    ''' again maps to array slot i.
    ''' </summary>
    Private Sub PopAffectedSystem(ByVal myCboxName As ComboBox)
        Dim rsMvt As New ADODB.Recordset
        Try

            Dim myMvt As Integer
            Dim recCount As Long
            Dim strSQL As String
            strSQL = "SELECT SYSID,hSYSTEM FROM s3ITHELPDESKSYSTEM ORDER BY hSYSTEM"
            rsMvt.Open(strSQL, myDad.myConnection, 1, -1)
            rsMvt.MoveFirst()
            recCount = rsMvt.RecordCount
            myCboxName.Items.Clear()

            If recCount > 0 Then

                ReDim arrAFFECTEDSYSTEM(recCount)
                For myMvt = 0 To recCount - 1
                    arrAFFECTEDSYSTEM(myMvt).SYSID = rsMvt.Fields("SYSID").Value
                    arrAFFECTEDSYSTEM(myMvt).hSYSTEM = rsMvt.Fields("hSYSTEM").Value
                    myCboxName.Items.Add(arrAFFECTEDSYSTEM(myMvt).hSYSTEM)

                    rsMvt.MoveNext()
                Next
            End If
            rsMvt.Close()

        Catch ex As Exception
            If rsMvt.State <> 0 Then rsMvt.Close()
            cMsgBoxOK("Ok", "Error Populating Affected System.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxAffectedSystem_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxAffectedSystem.DropDown
        PopAffectedSystem(cboxAffectedSystem)
    End Sub

    Private Sub cboxAffectedSystem_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxAffectedSystem.KeyPress
        e.Handled = True
    End Sub

    Private Sub btnSaveReq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveReq.Click
        Dim DontSend As Boolean = False
        ' Any one empty field blocks the send and shows the single message below.
        If cboxSystemType.Text = "" Then DontSend = True
        If cboxAffectedSystem.Text = "" Then DontSend = True
        If txtAddNotes.Text = "" Then DontSend = True


        If DontSend = False Then
            If cMsgBox("Yes", "No", "Send this Request?", "Confirm Request", False, False) = 1 Then
                ' The fields are cleared whenever SaveRequest returns, saved or not, because
                ' SaveRequest shows its own error messages.
                SaveRequest()
                cboxSystemType.Text = ""
                cboxAffectedSystem.Text = ""
                txtAddNotes.Text = ""

            End If
        Else
            cMsgBoxOK("Ok", "You must fill in the System Type, Affected System and Add Notes for your Request.", "Error", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Four separate Try blocks run in turn. The e-mail and both alerts go out only once the
    ''' insert has run.
    ''' </summary>
    Private Sub SaveRequest()
        Dim strSQL As String = ""
        Dim myMaina As frmBellerophon = myDad
        Dim strSQL1 As String
        Dim zLogMeInId As Long = 0
        Dim cDetails As String = ""
        Dim zStatus As Long = 0
        Dim zJobNo As String = ""
        Dim rsQuery As New ADODB.Recordset
        Dim mycomm As New OleDb.OleDbCommand
        Dim zTypeLookUP As String = ""
        Dim zTypeId As Long
        Dim zAffectLookUp As Long
        Dim zIDSeed As Long
        Try
            'GET THE STATUS 
            zTypeLookUP = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='OPEN'"
            ' zStatus stays 0 if no status row reads OPEN, and that 0 is written into hSTATUS.
            rsQuery.Open(zTypeLookUP, myDad.myConnection, 1, -1)
            If rsQuery.RecordCount > 0 Then zStatus = rsQuery.Fields("SYSID").Value
            rsQuery.Close()

            ' A zero seed means GetNewITHelpSeed has already shown its error, so the method leaves
            ' quietly and nothing is inserted.
            zIDSeed = GetNewITHelpSeed(myDad)
            If zIDSeed = 0 Then Exit Sub
            zJobNo = zIDSeed.ToString

            ' Builds text of the form "(dd/MM/yyyy at HH:mm)-USERNAME notes", with the user name
            ' upper-cased and the notes passed through CheckString.
            cDetails = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUsername()) & " " & CheckString(txtAddNotes.Text)

            ' SelectedIndex reads the arrays filled when the lists were opened. An index of -1
            ' would throw here and end in the save-error message.
            zTypeId = arrSYSTEMTYPE(cboxSystemType.SelectedIndex).SYSID
            zAffectLookUp = arrAFFECTEDSYSTEM(cboxAffectedSystem.SelectedIndex).SYSID

            zTypeLookUP = "SELECT SYSID FROM s3STAFF WHERE USERid=" & myDad.UserId.ToString
            rsQuery.Open(zTypeLookUP, myDad.myConnection, 1, -1)
            ' Without a staff row for the user nothing is inserted, no message shows and the
            ' e-mail and alerts below are not sent.
            If rsQuery.RecordCount > 0 Then
                zLogMeInId = rsQuery.Fields("SYSID").Value

                'NEW INSERT STRING
                strSQL = "INSERT INTO s3ITHELPDESK"
                strSQL += " (SYSID,hTIME,hDATE,hREQUESTFROM,hSYSTEMTYPE,hAFFECTEDSYSTEM,hSTATUS,hNOTES,hLOGGEDBY,hLASTUPDATEBY,hLASTDATE,hLASTTIME) VALUES "
                ' The job number itself is written as the row's SYSID.
                strSQL += "(" & zJobNo & ",'"
                strSQL += lblTime.Text & "','"
                ' lblDate holds day-first text. It is read back with the same day-first pattern before
                ' it is written month-first for the database.
                strSQL += Format(DateTime.ParseExact(lblDate.Text, "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture), "MM/dd/yyyy") & "',"
                strSQL += zLogMeInId.ToString & ","
                strSQL += zTypeId.ToString & "," & zAffectLookUp.ToString & ","
                strSQL += zStatus.ToString & ","
                ' The notes go in as the single positional OleDb parameter, so the one
                ' AddWithValue below fills it; every other value is built into the SQL text.
                strSQL += "?,"
                ' Str puts a leading space before a non-negative number (Str(42) gives " 42"),
                ' which SQL ignores between commas.
                strSQL += Str(myDad.UserId) & "," & Str(myDad.UserId) & ",'"
                strSQL += Format(DateTime.ParseExact(lblDate.Text, "dd/MM/yyyy", Globalization.CultureInfo.CurrentCulture), "MM/dd/yyyy") & "','"
                strSQL += lblTime.Text & "')"

                mycomm.CommandText = strSQL
                mycomm.Parameters.AddWithValue("?", cDetails)
                mycomm.Connection = myMaina.myOleConnection
                mycomm.ExecuteScalar()
                ' The confirmation appears before the e-mail and alerts are tried, so a later
                ' failure shows its own message after this one.
                cMsgBoxOK("Ok", "Your Requst has been Sent and will be Assigned and Prioritised Shortly. You will receive an Email and System Message Confirming the Request with your Job No.", "Send Confirmed", False, False)
            Else
                rsQuery.Close()
                Exit Sub
            End If
            rsQuery.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Saving the Request.", "Error", False, False)
            ' Leaving here means a failed insert sends no e-mail and no alerts.
            Exit Sub
        End Try

        Dim myADO As New ADODB.Recordset
        Try
            Dim myTo As String, mySubject As String, myBody As String
            myTo = ""
            mySubject = "A New Job Request (No:" & zJobNo.ToString & ") has been logged for you"
            myBody = ""

            strSQL1 = "SELECT EMAIL FROM s3STAFF WHERE USERid=" & Str(myDad.UserId)
            myADO.Open(strSQL1, myDad.myConnection, 1, -1)
            ' Mail goes out only when the staff row has an EMAIL value. The combo texts are still
            ' filled because the caller clears them only after SaveRequest returns.
            If myADO.Fields("EMAIL").Value IsNot DBNull.Value Then
                myTo = myADO.Fields("EMAIL").Value
                myBody = "This is to confirm that a New Job has been logged for you with the following details." & vbCrLf & vbCrLf & "Job No:" & zJobNo & vbCrLf & "Request From: You" & vbCrLf & "System Type: " & cboxSystemType.Text & vbCrLf & "Affected System: " & cboxAffectedSystem.Text & vbCrLf & "Notes: " & cDetails & vbCrLf & vbCrLf & "To find out the status of this Job then contact the I.T. Helpdesk quoting your Job No." & vbCrLf & vbCrLf & "Kind Regards, I.T. Helpdesk" & vbCrLf & "Internal Extension: 324" & vbCrLf & "External Number: 01632 960000"
                SendEmail("helpdesk@company.example", myTo, mySubject, myBody, False, Nothing, "")
            End If
            myADO.Close()
        Catch ex As Exception
            If myADO.State <> 0 Then myADO.Close()
            cMsgBoxOK("Ok", "There was an Error Sending the Email Confirmation.", "Error", False, False)
        End Try

        Try
            Dim ssMessageSubject As String
            Dim ssUserID As Long = 0

            'CHECK TO SEE IF ANYONE IS SET UP FOR SYSTEM ALERTS
            zTypeLookUP = "SELECT * FROM s3USERALERTS RIGHT OUTER JOIN s3SYSTEMALERTS ON s3USERALERTS.sALERTTYPE = s3SYSTEMALERTS.SYSID WHERE (s3SYSTEMALERTS.sALERTCODE = 'ITREQ')"
            rsQuery.Open(zTypeLookUP, myDad.myConnection, 1, -1)
            If rsQuery.RecordCount > 0 Then
                rsQuery.MoveFirst()
                'FIND OUT WHO HAS THE ALERT - THEN SEND THEM A SYSTEM ALERT
                Do Until rsQuery.EOF
                    ssUserID = FixNullInt(rsQuery.Fields("sUSERID").Value)
                    ssMessageSubject = "A New IT Incident has been Logged with Job No " & zJobNo & ". Please Review Incident, Assign Priority and IMT Technician."
                    ' A zero user id is skipped, so unsubscribed rows send nothing.
                    If ssUserID <> 0 Then SystemALERT(myDad, ssUserID, ssMessageSubject)

                    rsQuery.MoveNext()
                Loop
            End If
            rsQuery.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Sending the System Message.", "Error", False, False)
        End Try

        Try
            ' The requester's own alert is sent even if the e-mail or subscriber alerts failed.
            SystemALERT(myDad, myDad.UserId, "Job No " & zJobNo & " has been logged for you and will be Assigned and Prioritised shortly.")

        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Sending the System Message to You.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Returns a new job number taken from an identity column. After an error it falls through and
    ''' returns 0, which SaveRequest treats as no job number.
    ''' </summary>
    Public Function GetNewITHelpSeed(ByRef myMain As frmBellerophon) As Long
        Try
            Dim mycomm As OleDb.OleDbCommand
            Dim mycomm1 As OleDb.OleDbCommand
            Dim mycomm2 As OleDb.OleDbCommand
            Dim CurrentSeed As Integer = 0
            Dim strTime As String
            Dim strDate As String
            strTime = Format(Now, "HH:mm")
            strDate = Format(Now, "MM/dd/yyyy")

            ' A dummy row is inserted only to make the identity column produce a new value, with
            ' the date written month-first.
            mycomm = New OleDb.OleDbCommand("INSERT INTO s3ITHELPSEED (sIDDate,sIDTime) VALUES ('" & strDate & "','" & strTime & "')", myMain.myOleConnection)
            ' @@IDENTITY returns the last identity made on this connection, so it must run on the
            ' same connection right after the insert.
            mycomm1 = New OleDb.OleDbCommand("SELECT @@IDENTITY from s3ITHELPSEED", myMain.myOleConnection)
            mycomm.ExecuteScalar()
            ' ExecuteScalar returns an Object, which is converted to Integer here and widened to
            ' Long on return.
            CurrentSeed = mycomm1.ExecuteScalar
            ' Deletes the row numbered one below the new seed, so the table holds little more than
            ' the latest row: seed 1051 removes 1050.
            mycomm2 = New OleDb.OleDbCommand("DELETE FROM s3ITHELPSEED where sHELPSEED=" & (CurrentSeed - 1).ToString, myMain.myOleConnection)
            mycomm2.ExecuteScalar()

            Return CurrentSeed

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Generating Job No.", "Error", False, False)
        End Try
    End Function

    Public Function GetUsername() As String
        Dim mycomm1 As New OleDb.OleDbCommand
        Dim mystring As String = ""
        ' TOP 1 returns a single name for the user id; SaveRequest upper-cases it into the notes
        ' prefix.
        mycomm1.CommandText = "SELECT TOP 1 USERNAME from s3USER WHERE SYSID=" & Str(myDad.UserId)
        mycomm1.Connection = myDad.myOleConnection
        mystring = mycomm1.ExecuteScalar()
        Try
        Catch ex As Exception
            cMsgBoxOK("Ok", "User Name Not Found.", "Error", False, False)
        End Try
        Return mystring
    End Function

    Private Sub btnLUCustNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUCustNo.Click
        Dim myCUSTNo As Long = 0
        Dim mySQL As String
        ' Customer numbers match as a prefix (text then %), while the name button matches anywhere
        ' in the name.
        If txtCustNo.Text <> "" Then
            mySQL = "SELECT " & _
                    "s3CUSTOMER.CUSTOMERNO AS CUSTNO, " & _
                    "s3CUSTOMER.NAME AS CUSTNAME, " & _
                    "s3CUSTOMER.SYSID AS ID FROM s3CUSTOMER LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID WHERE (s3CUSTOMER.CUSTOMERNO LIKE '" & Replace(txtCustNo.Text, "'", "''") & "%')" & _
                    " ORDER BY CUSTNO ASC"
            ' Column order CUSTNO, CUSTNAME, ID matches the header list "Cust No,Name,ID". A
            ' nonzero returned id is stored in iCustNo.
            myCUSTNo = ShowLookUp(mySQL, "Cust No,Name,ID", txtCustNo, txtCustName)
            If myCUSTNo <> 0 Then
                iCustNo = myCUSTNo
            End If
        End If
    End Sub

    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myControl As Control, Optional ByVal myControl1 As Control = Nothing) As Long
        Cursor.Current = Cursors.WaitCursor
        Dim mvt As Short
        Dim mySelect As Long = 0
        Dim mylsr As New ListView
        mvt = 0
        Dim myString As String = ""
        'COLUMNS NEED TO BE SEPARATED LIKE THIS Forename,Surname,gender,DOB

        Dim x As Short = Len(myColumns)
        ' Each comma closes a header added 40 wide, and the text after the last comma is added 15
        ' wide when the end is reached. "Cust No,Name,ID" gives "Cust No" and "Name" at 40 and
        ' "ID" at 15, and an empty string adds no columns.
        For mvt = 1 To x
            If Mid(myColumns, mvt, 1) <> "," Then
                myString = myString & Mid(myColumns, mvt, 1)
            Else
                mylsr.Columns.Add(myString, 40, HorizontalAlignment.Left)
                myString = ""
            End If

            If mvt = Len(myColumns) Then
                mylsr.Columns.Add(myString, 15, HorizontalAlignment.Left)
            End If

        Next
        ' The picker runs the query on myDad's ADO connection and returns a ListView whose
        ' selection drives the result.
        Dim frmDB As ListView = DbPickerNoTick("Please Select an Item", myDad.myConnection, mylsr, mySQL, False)
        Cursor.Current = Cursors.Default
        If frmDB.SelectedItems.Count > 0 Then
            ' With Tag 1 the row is read as three columns: the text, a second text for myControl1,
            ' and the id. Any other Tag reads two columns: the text and the id.
            If myControl.Tag = 1 Then
                myControl.Text = frmDB.SelectedItems(0).SubItems(0).Text
                If Not myControl1 Is Nothing Then myControl1.Text = frmDB.SelectedItems(0).SubItems(1).Text
                ' The id text is converted to Long; mySelect stays 0 when nothing is picked, and
                ' callers treat 0 as no choice.
                mySelect = frmDB.SelectedItems(0).SubItems(2).Text
            Else
                myControl.Text = frmDB.SelectedItems(0).SubItems(0).Text
                mySelect = frmDB.SelectedItems(0).SubItems(1).Text
            End If

        End If
        Return mySelect
    End Function

    Private Sub btnLUCustName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUCustName.Click
        Dim myCustName As Long = 0
        Dim mySQL As String
        If txtCustName.Text <> "" Then
            mySQL = "SELECT " & _
                   "s3CUSTOMER.NAME AS CUSTNAME, " & _
                   "s3CUSTOMER.CUSTOMERNO AS CUSTNO, " & _
                   "s3CUSTOMER.SYSID AS ID FROM s3CUSTOMER LEFT OUTER JOIN s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID WHERE (s3CUSTOMER.NAME LIKE '%" & Replace(txtCustName.Text, "'", "''") & "%')" & _
                   " ORDER BY CUSTNAME"
            ' The name comes first in this query, so txtCustName takes column 0 and txtCustNo
            ' column 1 on the three-column path.
            myCustName = ShowLookUp(mySQL, "Name,Cust No,ID", txtCustName, txtCustNo)
            If myCustName <> 0 Then
                iCustName = myCustName
            End If
        End If
    End Sub

End Class
