' Builds plain-text helpdesk emails from the current state of the form's controls and sends them
' over SMTP, and also writes job-info rows and reads single database values. SendJobEmail notifies
' the staff member chosen in comboboxAssigned. SendConfirmationEmail notifies the person who made
' the request, who may be a staff member or a customer. Email addresses are read through an ADODB
' recordset on myDad.myConnection. Footer, sender and single-value lookups share the form-level
' OleDb command myexec on myDad.myOleConnection, so each use must set its CommandText again before
' executing. The subject wording depends on the blnNew and blnReAssigned flags, which are set
' elsewhere in the form.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmCustServJobs
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Helpdesk Email Subs "

    ''' <summary>
    ''' Sends the assignment notice to the staff member selected in comboboxAssigned. Failures are
    ''' reported in message boxes and never thrown, so the caller cannot tell whether the email went
    ''' out.
    ''' </summary>
    Private Sub SendJobEmail(ByVal JobNo As Long)
        Dim blnFirst As Boolean = True
        Dim strErrorInfo As String = ""
        Dim strPlainTextBody As String
        Dim strSubject As String
        Dim myEmailColl As System.Net.Mail.MailAddressCollection
        Dim iDaysToCompletion As Integer
        Dim strSQL As String
        Dim myRecordSet As Recordset
        Dim myMail As New System.Net.Mail.MailMessage()
        Dim Department As String

        Dim insSmtpClient As New System.Net.Mail.SmtpClient()
        Dim strToAddress As String
        myRecordSet = New ADODB.Recordset
        myEmailColl = New System.Net.Mail.MailAddressCollection()


        ' Whole days from today to the estimated completion date, for example today the 10th and
        ' estimate the 13th gives 3. A date in the past gives a negative number.
        iDaysToCompletion = DateDiff(DateInterval.Day, Today, comboboxEstDate.DateTime)
        Department = GetDataField("s3STAFFDEPARTMENTS", "DEPARTMENT", "SYSID=" & myDeptID.ToString)

        ' Single quotes are doubled so the StaffID fits inside the SQL string literal. A
        ' SelectedIndex of -1 (nothing selected) makes the array access throw before any query
        ' runs.
        strSQL = "SELECT EMAIL FROM s3STAFF WHERE STAFFID='" & Replace(arrAssignedTo(comboboxAssigned.SelectedIndex).StaffID, "'", "''") & "'"

        myRecordSet.Open(strSQL, myDad.myConnection, 1, -1)
        ' No matching staff row or a null EMAIL leads to the "doesn't have an Email Address"
        ' message.
        If Not myRecordSet.EOF AndAlso myRecordSet.Fields("EMAIL").Value IsNot System.DBNull.Value Then
            'Exists so Start Email Add footer

            strToAddress = CType(myRecordSet.Fields("EMAIL").Value, String)
            ' The recordset is closed as soon as the address is read, and the Else branch closes
            ' it too, so it is closed on both paths.
            myRecordSet.Close()

            ' blnNew is checked before blnReAssigned, so a new job that is also flagged as
            ' reassigned still gets the "new job" wording.
            If blnNew Then
                strSubject = "A New Job (No:" & JobNo.ToString & ") Has Been Assigned To You"
                strPlainTextBody = "This email is to confirm that a new job has been logged onto the " & Department & " HelpDesk System "
            ElseIf blnReAssigned Then
                strSubject = "A Job (No:" & JobNo.ToString & ") Has Been Re-Assigned To You"
                strPlainTextBody = "This email is to confirm that a job has been re-assigned to you on the " & Department & " HelpDesk System "
            Else
                strSubject = "A Job (No:" & JobNo.ToString & ") Assigned To You Has Been Updated"
                strPlainTextBody = "This email is to confirm that a job assigned to you has been updated on the " & Department & " HelpDesk System "
            End If
            ' Finishes the sentence started in each branch above, which all end with a trailing
            ' space.
            strPlainTextBody = strPlainTextBody & "with the following details." & vbNewLine & vbNewLine


            strPlainTextBody = strPlainTextBody & "Job No: " & JobNo.ToString & vbNewLine
            strPlainTextBody = strPlainTextBody & "Request From: " & comboboxRequest.Text & vbNewLine

            ' Each label in the panel is paired with the control named "txt" plus the label's
            ' text. For example, label "Serial" and textbox "txtSerial" holding "ABC123" add the
            ' line "Serial: ABC123". A label with no matching control adds nothing.
            For iAloop = 0 To pnlTxtBox.Controls.Count - 1
                If TypeOf pnlTxtBox.Controls.Item(iAloop) Is DevExpress.XtraEditors.LabelControl Then
                    For iBloop = 0 To pnlTxtBox.Controls.Count - 1
                        If pnlTxtBox.Controls.Item(iBloop).Name = "txt" & pnlTxtBox.Controls.Item(iAloop).Text Then
                            strPlainTextBody = strPlainTextBody & pnlTxtBox.Controls.Item(iAloop).Text & ": " & pnlTxtBox.Controls.Item(iBloop).Text & vbNewLine
                        End If
                    Next
                End If
            Next
            ' Same label pairing as above, using the "combobox" name prefix for single-choice
            ' fields.
            For iAloop = 0 To pnlSingleType.Controls.Count - 1
                If TypeOf pnlSingleType.Controls.Item(iAloop) Is DevExpress.XtraEditors.LabelControl Then
                    For iBloop = 0 To pnlSingleType.Controls.Count - 1
                        If pnlSingleType.Controls.Item(iBloop).Name = "combobox" & pnlSingleType.Controls.Item(iAloop).Text Then
                            strPlainTextBody = strPlainTextBody & pnlSingleType.Controls.Item(iAloop).Text & ": " & pnlSingleType.Controls.Item(iBloop).Text & vbNewLine
                        End If
                    Next
                End If
            Next

            ' For multi-choice fields, the checked items of the list named "lstbox" plus the label
            ' text are joined after the label. For example, checked "A" and "C" under label "Cat"
            ' give "Cat: A, C".
            For iAloop = 0 To pnlMultiType.Controls.Count - 1
                If TypeOf pnlMultiType.Controls.Item(iAloop) Is DevExpress.XtraEditors.LabelControl Then
                    ' Reset for each label so the first checked item in every list gets the
                    ' "Label: " prefix.
                    blnFirst = True
                    For iBloop = 0 To pnlMultiType.Controls.Count - 1
                        If pnlMultiType.Controls.Item(iBloop).Name = "lstbox" & pnlMultiType.Controls.Item(iAloop).Text Then
                            Dim lstTemp As DevExpress.XtraEditors.CheckedListBoxControl = CType(pnlMultiType.Controls.Item(iBloop), DevExpress.XtraEditors.CheckedListBoxControl)
                            For iCloop = 0 To lstTemp.Items.Count - 1
                                If lstTemp.Items.Item(iCloop).CheckState = CheckState.Checked Then
                                    If blnFirst Then
                                        strPlainTextBody = strPlainTextBody & pnlMultiType.Controls.Item(iAloop).Text & ": " & lstTemp.Items.Item(iCloop).ToString
                                        blnFirst = False
                                    Else
                                        strPlainTextBody = strPlainTextBody & ", " & lstTemp.Items.Item(iCloop).ToString
                                    End If
                                End If

                            Next
                        End If
                    Next
                    ' Added once for every label, so a label with nothing checked or no matching
                    ' list still adds an empty line.
                    strPlainTextBody = strPlainTextBody & vbNewLine
                End If
            Next
            strPlainTextBody = strPlainTextBody & "Priority: " & comboboxPriority.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Days to Comp: " & iDaysToCompletion.ToString & vbNewLine
            strPlainTextBody = strPlainTextBody & "Est Comp Date: " & comboboxEstDate.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Given To: " & comboboxAssigned.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Status: " & comboboxStatus.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Logged By: " & lblLogged.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Notes: " & memoNotes.Text & vbNewLine & vbNewLine
            strPlainTextBody = strPlainTextBody & "Kind Regards, " & Department & " Helpdesk" & vbNewLine

            ' Department-specific footer. ExecuteScalar returns Nothing when there is no row, and
            ' in that case the footer is left off.
            strSQL = "SELECT sEMAILFOOTER FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
            myexec.CommandText = strSQL
            myexec.Connection() = myDad.myOleConnection
            Dim objTemp As Object = myexec.ExecuteScalar
            If objTemp IsNot Nothing Then
                strPlainTextBody &= s3GBCode.FixNull(objTemp)
            End If

            ' Prepare the MailMessage object and SmtpClient to send the e-mail
            strSQL = "SELECT eVALUE FROM s3EMAILVALUES WHERE eDESC='Helpdesk Email Address'"
            myexec.CommandText = strSQL
            myexec.Connection() = myDad.myOleConnection
            ' A missing row gives Nothing, which VB treats as equal to "" in this test. Sending
            ' still goes ahead, and strErrorInfo is only shown if a later step throws and reaches
            ' the Catch.
            Dim strFromAddress As String = CType(myexec.ExecuteScalar, String)
            If strFromAddress = "" Then
                strErrorInfo = "No helpdesk email address has been setup"
            End If
            Try

                With myMail.To
                    .Add(strToAddress)
                End With
                ' This collection only supplies the sender string for Send below. Its ToString
                ' gives the addresses separated by commas.
                myEmailColl.Add(strFromAddress)
                myMail.Subject = strSubject
                myMail.Body = strPlainTextBody


                myMail.IsBodyHtml = False

                ' Authenticates to the mail server as the current Windows user.
                insSmtpClient.Credentials = System.Net.CredentialCache.DefaultNetworkCredentials
                ' cnstMailServer is a form-level cache, so the database is only queried while it
                ' is empty. SendConfirmationEmail reads this field without looking it up, so it
                ' depends on the value having been filled here or elsewhere first.
                If cnstMailServer = "" Then
                    cnstMailServer = s3GBCode.GetText("EVALUE", "S3EMAILVALUES", "eDESC = 'Mail Server Setting'", myDad)
                End If


                If cnstMailServer = "" Then
                    strErrorInfo = "No email server can be found."
                End If
                insSmtpClient.Host = cnstMailServer
                ' The string overload of Send builds its own message from these four values. Only
                ' the sender, recipient list, subject and body text of myMail are used.
                insSmtpClient.Send(myEmailColl.ToString, myMail.To.ToString, myMail.Subject, myMail.Body)
                cMsgBoxOK("Ok", "Assignment Email Sent to " & comboboxAssigned.Text & ".", "Success", False, False)
            Catch ex As Exception
                ' Adds strErrorInfo so that a missing sender address or mail server shows up in
                ' the error text.
                cMsgBoxOK("Ok", "Error sending Assignment email to " & comboboxAssigned.Text & "." & System.Environment.NewLine & strErrorInfo, "Error", False, False)
            Finally
                ' Runs after both success and failure, so the message and the client are released
                ' on every path through the Try.
                myMail.Dispose()
                insSmtpClient.Dispose()
            End Try
        Else
            ' Reached when no staff row matches or its EMAIL is null. The user is told and nothing
            ' is sent.
            myRecordSet.Close()
            cMsgBoxOK("Ok", comboboxAssigned.Text & " doesn't have an Email Address.", "Email Error", False, False)
            Exit Sub
        End If
    End Sub
#End Region

#Region "Buttons, Combos etc."
    ''' <summary>
    ''' Sends the confirmation to whoever made the request. If radiogroupRequest is at index 0, the
    ''' address comes from the staff record in arrRequestFrom. Otherwise it comes from the
    ''' customer's address rows found through lookupNo. Failures are reported in message boxes only.
    ''' </summary>
    Private Sub SendConfirmationEmail(ByVal JobNo As Long)
        Dim blnFirst As Boolean = True
        Dim strPlainTextBody As String
        Dim strSubject, strToAddress As String
        Dim myEmailColl As System.Net.Mail.MailAddressCollection
        Dim iDaysToCompletion As Integer
        Dim strSQL As String
        Dim myRecordSet As Recordset
        Dim myMail As New System.Net.Mail.MailMessage()
        Dim Department As String
        Dim insSmtpClient As New System.Net.Mail.SmtpClient()
        Dim strFromAddress As String
        Dim strFromName As String

        myEmailColl = New System.Net.Mail.MailAddressCollection()
        iDaysToCompletion = DateDiff(DateInterval.Day, Today, comboboxEstDate.DateTime)
        Department = GetDataField("s3STAFFDEPARTMENTS", "DEPARTMENT", "SYSID=" & myDeptID.ToString)

        myRecordSet = New ADODB.Recordset
        strFromName = ""
        strSQL = "SELECT EMAIL FROM s3STAFF WHERE STAFFID='" & Replace(arrAssignedTo(comboboxAssigned.SelectedIndex).StaffID, "'", "''") & "'"

        myRecordSet.Open(strSQL, myDad.myConnection, 1, -1)
        If myRecordSet.RecordCount > 0 Then
            'Exists so Start Email Add footer
            If myRecordSet.Fields("EMAIL").Value Is System.DBNull.Value Then
                strSQL = "SELECT eVALUE FROM s3EMAILVALUES WHERE eDESC='Helpdesk Email Address'"
                myexec.CommandText = strSQL
                myexec.Connection() = myDad.myOleConnection
                strFromAddress = CType(myexec.ExecuteScalar, String)
            Else
                strFromAddress = CType(myRecordSet.Fields("EMAIL").Value, String)

            End If
        Else
            strSQL = "SELECT eVALUE FROM s3EMAILVALUES WHERE eDESC='Helpdesk Email Address'"
            myexec.CommandText = strSQL
            myexec.Connection() = myDad.myOleConnection
            strFromAddress = CType(myexec.ExecuteScalar, String)
        End If

        ' Closed here so the same recordset object can be reopened below for the requester's
        ' address.
        myRecordSet.Close()
        strToAddress = ""
        If radiogroupRequest.SelectedIndex = 0 Then
            ' SYSID is put into the query unquoted, so the query depends on it being numeric.
            ' strFromName is set before the query so the error message in the Else branch can name
            ' the requester.
            strSQL = "SELECT EMAIL FROM s3STAFF WHERE SYSID=" & arrRequestFrom(comboboxRequest.SelectedIndex).SYSID.ToString
            strFromName = comboboxRequest.Text
        Else
            ' Joins customer address rows to the customer with the number held in lookupNo, and
            ' only the first returned row's EMAIL is checked below.
            strSQL = "SELECT EMAIL FROM s3CUSTOMERADDRESSES INNER JOIN s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID=s3CUSTOMER.SYSID WHERE s3CUSTOMER.CUSTOMERNO=" & lookupNo.EditValue.ToString
            strFromName = lookupName.Text
        End If
        myRecordSet.Open(strSQL, myDad.myConnection, 1, -1)
        If Not myRecordSet.EOF AndAlso myRecordSet.Fields("EMAIL").Value IsNot System.DBNull.Value Then
            'Exists so Start Email Add footer
            strToAddress = CType(myRecordSet.Fields("EMAIL").Value, String)
            myRecordSet.Close()

            ' There is no reassigned case here, so a reassignment gets the "updated" wording.
            If blnNew Then
                strSubject = "A New Job (No:" & JobNo.ToString & ") Has Been Logged"
                strPlainTextBody = "This email is to confirm that a New job has been logged onto the " & Department & " HelpDesk System "
            Else
                strSubject = "A Job (No:" & JobNo.ToString & ") Has Been Updated"
                strPlainTextBody = "This email is to confirm that a job has been updated on the " & Department & " HelpDesk System "

            End If
            ' Unlike the assignee email, this body names the person the job was assigned to.
            strPlainTextBody = strPlainTextBody & "and assigned to " & comboboxAssigned.Text & " with the following details." & vbNewLine & vbNewLine

            strPlainTextBody = strPlainTextBody & "Job No: " & JobNo.ToString & vbNewLine
            strPlainTextBody = strPlainTextBody & "Request From: " & comboboxRequest.Text & vbNewLine

            ' This repeats the label-to-control pairing used in SendJobEmail. A change to the
            ' "txt", "combobox" or "lstbox" naming has to be made in both methods.
            For iAloop = 0 To pnlTxtBox.Controls.Count - 1
                If TypeOf pnlTxtBox.Controls.Item(iAloop) Is DevExpress.XtraEditors.LabelControl Then
                    For iBloop = 0 To pnlTxtBox.Controls.Count - 1
                        If pnlTxtBox.Controls.Item(iBloop).Name = "txt" & pnlTxtBox.Controls.Item(iAloop).Text Then
                            strPlainTextBody = strPlainTextBody & pnlTxtBox.Controls.Item(iAloop).Text & ": " & pnlTxtBox.Controls.Item(iBloop).Text & vbNewLine
                        End If
                    Next
                End If
            Next
            For iAloop = 0 To pnlSingleType.Controls.Count - 1
                If TypeOf pnlSingleType.Controls.Item(iAloop) Is DevExpress.XtraEditors.LabelControl Then
                    For iBloop = 0 To pnlSingleType.Controls.Count - 1
                        If pnlSingleType.Controls.Item(iBloop).Name = "combobox" & pnlSingleType.Controls.Item(iAloop).Text Then
                            strPlainTextBody = strPlainTextBody & pnlSingleType.Controls.Item(iAloop).Text & ": " & pnlSingleType.Controls.Item(iBloop).Text & vbNewLine
                        End If
                    Next
                End If
            Next

            For iAloop = 0 To pnlMultiType.Controls.Count - 1
                If TypeOf pnlMultiType.Controls.Item(iAloop) Is DevExpress.XtraEditors.LabelControl Then
                    blnFirst = True
                    For iBloop = 0 To pnlMultiType.Controls.Count - 1
                        If pnlMultiType.Controls.Item(iBloop).Name = "lstbox" & pnlMultiType.Controls.Item(iAloop).Text Then
                            Dim lstTemp As DevExpress.XtraEditors.CheckedListBoxControl = CType(pnlMultiType.Controls.Item(iBloop), DevExpress.XtraEditors.CheckedListBoxControl)
                            For iCloop = 0 To lstTemp.Items.Count - 1
                                If lstTemp.Items.Item(iCloop).CheckState = CheckState.Checked Then
                                    If blnFirst Then
                                        strPlainTextBody = strPlainTextBody & pnlMultiType.Controls.Item(iAloop).Text & ": " & lstTemp.Items.Item(iCloop).ToString
                                        blnFirst = False
                                    Else
                                        strPlainTextBody = strPlainTextBody & ", " & lstTemp.Items.Item(iCloop).ToString
                                    End If
                                End If

                            Next
                        End If
                    Next
                    strPlainTextBody = strPlainTextBody & vbNewLine
                End If
            Next
            strPlainTextBody = strPlainTextBody & "Priority: " & comboboxPriority.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Days to Comp: " & iDaysToCompletion.ToString & vbNewLine
            strPlainTextBody = strPlainTextBody & "Est Comp Date: " & comboboxEstDate.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Given To: " & comboboxAssigned.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Status: " & comboboxStatus.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Logged By: " & lblLogged.Text & vbNewLine
            strPlainTextBody = strPlainTextBody & "Notes: " & memoNotes.Text & vbNewLine & vbNewLine
            strPlainTextBody = strPlainTextBody & "Kind Regards, " & Department & " Helpdesk" & vbNewLine

            strSQL = "SELECT sEMAILFOOTER FROM agHELPDESKMAINTENANCE WHERE iDEPTID=" & myDeptID.ToString
            myexec.CommandText = strSQL
            myexec.Connection() = myDad.myOleConnection
            Dim objTemp As Object = myexec.ExecuteScalar
            If objTemp IsNot Nothing Then
                strPlainTextBody &= s3GBCode.FixNull(objTemp)
            End If


            ' Sender address read with its own command. A failed lookup is swallowed and leaves
            ' the empty string, and the send is still attempted inside the Try below.
            Dim strHelpDeskEmail As String = ""
            Dim cmdSelectCommand As New OleDb.OleDbCommand
            Dim strSQLCommand As String = "SELECT eVALUE FROM s3EMAILVALUES WHERE eDESC='Helpdesk Email Address'"
            cmdSelectCommand.Connection = myDad.myOleConnection
            cmdSelectCommand.CommandText = strSQLCommand
            Try
                strHelpDeskEmail = CType(cmdSelectCommand.ExecuteScalar, String)
            Catch ex As Exception
            End Try

            Try
                With myMail.To
                    .Add(strToAddress)
                End With
                myEmailColl.Add(strHelpDeskEmail)
                myMail.Subject = strSubject
                myMail.Body = strPlainTextBody
                myMail.IsBodyHtml = False
                insSmtpClient.Credentials = System.Net.CredentialCache.DefaultNetworkCredentials
                ' Uses the cached server name without looking it up, so it is empty unless it was
                ' filled earlier, for example by SendJobEmail.
                insSmtpClient.Host = cnstMailServer
                insSmtpClient.Send(myEmailColl.ToString, myMail.To.ToString, myMail.Subject, myMail.Body)
                cMsgBoxOK("Ok", "Confirmation Email Sent to " & strFromName & ".", "Success", False, False)
            Catch ex As Exception
                ' Unlike the assignee email, no configuration detail is added to this message.
                cMsgBoxOK("Ok", "Error sending Confirmation email to " & strFromName & ".", "Error", False, False)
            Finally
                myMail.Dispose()
                insSmtpClient.Dispose()


            End Try
        Else
            myRecordSet.Close()
            cMsgBoxOK("Ok", strFromName & " doesn't have an Email Address.", "Email Error", False, False)
            Exit Sub
        End If
    End Sub

#End Region

#Region "Database Procedures"
    ''' <summary>
    ''' Inserts one job-info row keyed by a new value from GetNewSeed. Both ids are concatenated
    ''' into the SQL unquoted, so they must be numeric text. ExecuteScalar is used for the insert
    ''' and its result is ignored. Errors are shown but not rethrown, so callers continue as if the
    ''' insert worked.
    ''' </summary>
    Private Sub InsertJobInfo(ByVal myJobInfoID As String, ByVal myTypeID As String)
        Dim myNewSeed As String = s3GBCode.GetNewSeed(myDad).ToString
        Try
            mySQLString = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID) VALUES ( " & myNewSeed & "," & myJobInfoID & "," & myTypeID & ")"
            myexec.CommandText = mySQLString
            myexec.Connection = myDad.myOleConnection
            myexec.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Inserting the Job Information.", "Error", False, False)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first column of the first matching row as a String, or Nothing when no row
    ''' matches. All three arguments are pasted into the SQL as they are, so callers must quote
    ''' string values themselves. For example, ("s3STAFFDEPARTMENTS", "DEPARTMENT", "SYSID=5") runs
    ''' "SELECT TOP 1 DEPARTMENT FROM s3STAFFDEPARTMENTS WHERE SYSID=5". The call overwrites
    ''' mySQLString and myexec's CommandText.
    ''' </summary>
    Public Function GetDataField(ByVal myTable As String, ByVal myField As String, ByVal myWhere As String) As String
        mySQLString = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere
        myexec.CommandText = mySQLString
        myexec.Connection = myDad.myOleConnection
        Return CType(myexec.ExecuteScalar, String)
    End Function

#End Region

End Class
