' Writes a timestamped audit line to memoNotes for each job field the user changes while blnUpdate
' is set, and keeps the estimated completion data current while blnNew or blnUpdate is set. Most
' handlers compare the control's current value with a stored previous value (myJobArray,
' myTxtArray, myOldStatus and the other myOld fields), append "(date at HH:mm)-USERNAME message"
' to memoNotes, then store the new value so the next change is measured from it. Several handlers
' also raise flags such as blnStatusUpdated that record which fields changed. GetUser fetches the
' display name through the shared myexec command on every logged change. ComboValueChanged also
' looks up a priority for default categories and passes it to SetEstDateByPriority.
Partial Public Class frmCustServJobs
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"

#End Region

    ''' <summary>
    ''' Handles a category combo change. The category description is the combo name from its ninth
    ''' character on, e.g. a combo named "comboboxArea" gives "Area". Any exception ends the handler
    ''' silently, including one raised partway through the audit pass.
    ''' </summary>
    Private Sub ComboValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim myCombo As DevExpress.XtraEditors.ComboBoxEdit = sender

            ' The priority lookup runs both for a new job and for an edited one. The audit logging
            ' below runs only for an edited job.
            If blnNew = True Or blnUpdate = True Then
                Dim myCommand As String = "SELECT bDEFAULT FROM agHELPDESKMAIN WHERE agHELPDESKMAIN.sDESC=? AND iDEPTID=" & myDeptID.ToString
                myexec.CommandText = myCommand
                myexec.Connection = myDad.myOleConnection
                myexec.Parameters.Clear()
                myexec.Parameters.AddWithValue("@sDESC", Mid(myCombo.Name, 9))
                ' ExecuteScalar returns Nothing when no agHELPDESKMAIN row matches the description
                ' and department, so an unknown category skips the priority lookup.
                Dim myTestResult As Object = myexec.ExecuteScalar
                myexec.Parameters.Clear()
                If Not myTestResult Is Nothing Then

                    Dim blnDefault As Boolean = s3GBCode.FixNullBool(myTestResult)
                    ' Only categories flagged as default drive the estimated date. Other
                    ' categories are still audited below.
                    If blnDefault = True Then
                        myCommand = "SELECT SYSHELPDESKMAIN FROM agHELPDESKMAIN WHERE sDESC=? AND iDEPTID=" & myDeptID.ToString
                        myexec.CommandText = myCommand
                        myexec.Connection = myDad.myOleConnection
                        myexec.Parameters.Clear()
                        myexec.Parameters.AddWithValue("@sDESC", Mid(myCombo.Name, 9))
                        ' If the query finds no row, the Nothing result converts to 0 in this
                        ' Long.
                        Dim iMainID As Long = myexec.ExecuteScalar
                        myexec.Parameters.Clear()

                        If myCombo.Text <> "" Then
                            ' Finds the maintenance row linked to the sub item whose description
                            ' equals the selected text under this main category. Its key is passed
                            ' on as the priority.
                            myCommand = "SELECT agHELPDESKMAINTENANCE.SYSHELPDESKMAINTENANCE FROM agHELPDESKMAINTENANCE INNER JOIN agHELPDESKSUB ON agHELPDESKMAINTENANCE.iASSOCIATEDITEM =agHELPDESKSUB.SYSHELPDESKSUB WHERE agHELPDESKSUB.iMAINID=" & iMainID.ToString & " AND agHELPDESKSUB.sDESC=? AND agHELPDESKMAINTENANCE.iDEPTID=" & myDeptID.ToString
                            myexec.CommandText = myCommand
                            myexec.Connection = myDad.myOleConnection
                            myexec.Parameters.Clear()
                            myexec.Parameters.AddWithValue("@sDESC", myCombo.Text)
                            Dim iPriority As Long = myexec.ExecuteScalar
                            myexec.Parameters.Clear()
                            SetEstDateByPriority(iPriority)
                        End If
                    End If
                End If
            End If

            ' The audit pass rescans every combo in pnlSingleType, not just the sender, so one
            ' event can log changes made to several combos.
            If blnUpdate = True Then
                iBloop = 0
                Dim myMessage As String = ""
                Dim strFinalMessage As String = ""
                Dim blnFound As Boolean = False
                For iAloop = 0 To pnlSingleType.Controls.Count - 1
                    If TypeOf pnlSingleType.Controls(iAloop) Is DevExpress.XtraEditors.ComboBoxEdit Then

                        myCombo = pnlSingleType.Controls(iAloop)
                        iBloop = 0
                        blnFound = False
                        ' Linear search of myJobArray for the entry whose sMain matches this
                        ' combo. The loop does not stop at a match, so every duplicate entry is
                        ' compared and updated.
                        Do While iBloop < myJobArray.Count
                            Dim myCurrentJobDetail As JobDetail = myJobArray(iBloop)
                            If (Mid(myCombo.Name, 9) = myCurrentJobDetail.sMain) Then
                                blnFound = True
                                If myCombo.Text <> myCurrentJobDetail.sSub Then
                                    myMessage = "Changed the " & Mid(myCombo.Name, 9) & " FROM "
                                    myMessage = myMessage & CType(myJobArray(iBloop), JobDetail).sSub.ToString & " TO "
                                    myMessage = myMessage & myCombo.Text

                                    ' The modified copy is written back into the array so the next
                                    ' event compares against the new sub value and does not log
                                    ' the same change again.
                                    myCurrentJobDetail.sSub = myCombo.Text
                                    myJobArray(iBloop) = myCurrentJobDetail
                                    strFinalMessage = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " " & myMessage
                                    memoNotes.Text = memoNotes.Text & strFinalMessage & vbNewLine
                                End If

                            End If
                            iBloop = iBloop + 1
                        Loop
                        ' No stored entry exists for this category. A non-empty selection is
                        ' therefore logged as an addition and stored.
                        If blnFound = False Then
                            If myCombo.Text <> "" Then
                                ' The Like test skips the note when memoNotes already holds the
                                ' same "Added the" text. Any *, ?, # or [ in the name or text acts
                                ' as a pattern character here.
                                If Not memoNotes.Text Like "*Added the " & Mid(myCombo.Name, 9) & " " & myCombo.Text & "*" Then
                                    myMessage = "Added the " & Mid(myCombo.Name, 9) & " " & myCombo.Text
                                    strFinalMessage = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " " & myMessage
                                    memoNotes.Text = memoNotes.Text & strFinalMessage & vbNewLine
                                    Dim myJobDetailNewItem As New JobDetail
                                    myJobDetailNewItem.sMain = Mid(myCombo.Name, 9)
                                    myJobDetailNewItem.sSub = myCombo.Text
                                    myJobArray.Add(myJobDetailNewItem)
                                End If
                            End If
                        End If
                    End If
                Next iAloop
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the name of the given control. A Nothing argument throws.
    ''' </summary>
    Private Function SaveLastChanged(ByVal lastchange As Control) As String
        Return lastchange.Name
    End Function
    ''' <summary>
    ''' Compares the description with the "Job Desc" column of the focused grid row. An empty column
    ''' is logged as an addition, and a non-empty one as an update. The row is not changed here, so
    ''' each focus loss while the text still differs logs the change again.
    ''' </summary>
    Private Sub txtJobDesc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJobDesc.LostFocus
        If (blnUpdate = True) Then
            Dim myDRV As DataRow = gridviewJobs.GetDataRow(gridviewJobs.FocusedRowHandle)

            Dim myMessage As String = ""
            Dim strFinalMessage As String = ""
            If txtJobDesc.Text <> s3GBCode.FixNull(myDRV("Job Desc")) Then
                If (s3GBCode.FixNull(myDRV("Job Desc")) = "") Then
                    myMessage = "Added the Job Description " & txtJobDesc.Text
                    strFinalMessage = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " " & myMessage
                    memoNotes.Text = memoNotes.Text & strFinalMessage & vbNewLine
                Else
                    myMessage = "Updated the Job Description from '" & myDRV("Job Desc") & "' to '" & txtJobDesc.Text & "'"
                    strFinalMessage = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " " & myMessage
                    memoNotes.Text = memoNotes.Text & strFinalMessage & vbNewLine

                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Pairs the TextEdits in pnlTxtBox with myTxtArray by position. iBloop counts only TextEdits,
    ''' so the nth TextEdit is compared with myTxtArray(n). The field name drops the first three
    ''' characters, e.g. "txtColour" gives "Colour".
    ''' </summary>
    Private Sub TextValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If blnUpdate = True Then

            iBloop = 0
            Dim myMessage As String = ""
            Dim strFinalMessage As String = ""
            For iAloop = 0 To pnlTxtBox.Controls.Count - 1
                If TypeOf pnlTxtBox.Controls(iAloop) Is DevExpress.XtraEditors.TextEdit Then

                    Dim myTxt As DevExpress.XtraEditors.TextEdit = pnlTxtBox.Controls(iAloop)

                    ' A TextEdit beyond the stored values is logged as "Added" but is not appended
                    ' to myTxtArray. For example, with 3 stored values and 4 boxes, the fourth box
                    ' is logged as "Added" again on every change event.
                    If iBloop < myTxtArray.Count Then
                        If myTxt.Text <> myTxtArray(iBloop) Then
                            myMessage = "Changed the " & Mid(myTxt.Name, 4) & " FROM "
                            myMessage = myMessage & myTxtArray(iBloop).ToString & " TO "
                            myMessage = myMessage & myTxt.Text

                            ' Storing the new text makes the next event compare against it, so one
                            ' edit is logged once.
                            myTxtArray(iBloop) = myTxt.Text

                            strFinalMessage = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " " & myMessage
                            memoNotes.Text = memoNotes.Text & strFinalMessage & vbNewLine
                        End If
                    Else
                        myMessage = "Added the " & Mid(myTxt.Name, 4) & " " & myTxt.Text
                        strFinalMessage = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " " & myMessage
                        memoNotes.Text = memoNotes.Text & strFinalMessage & vbNewLine

                    End If
                    iBloop = iBloop + 1
                End If
            Next iAloop
        End If

    End Sub

    ''' <summary>
    ''' Logs a check or uncheck in a checked list. The list label is its name from the seventh
    ''' character on.
    ''' </summary>
    Private Sub CheckValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs)

        If blnUpdate = True Then

            Dim myList As DevExpress.XtraEditors.CheckedListBoxControl = sender

            Dim strFinalMessage As String = ""

            ' Reads the item's CheckState when the event fires. Checked logs "Added", and any
            ' other state logs "Removed".
            If myList.Items(e.Index).CheckState = CheckState.Checked Then
                strFinalMessage = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " Added the " & Mid(myList.Name, 7) & " " & myList.Items(e.Index).ToString
            Else
                strFinalMessage = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " Removed the " & Mid(myList.Name, 7) & " " & myList.Items(e.Index).ToString
            End If
            memoNotes.Text = memoNotes.Text & strFinalMessage & vbNewLine
        End If
    End Sub
    ''' <summary>
    ''' Runs the name query on every call. It overwrites myexec's text and connection, so callers
    ''' must finish their own myexec queries before calling it. A failure shows a message box and
    ''' returns an empty string.
    ''' </summary>
    Public Function GetUser() As String
        Dim myUser As String = ""
        Try
            Dim myCommand As String = "SELECT sFORENAME + ' ' + sSURNAME AS NAME FROM agHELPDESKUSERS WHERE iUSERID=" & myDad.UserId.ToString
            myexec.CommandText = myCommand
            myexec.Connection = myDad.myOleConnection
            myUser = myexec.ExecuteScalar
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "User Name Not Found.", "Error", False, False)
        End Try
        Return myUser
    End Function

    Private Sub comboboxStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxStatus.SelectedIndexChanged
        If blnUpdate = True Then
            ' myOldStatus holds the status before this change. It is set outside this file for the
            ' first change and updated below for later ones.
            Dim myMessage As String = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " Changed the STATUS from " & myOldStatus & " to " & comboboxStatus.Text
            memoNotes.Text = memoNotes.Text & myMessage & vbNewLine
            ' Records that the status changed during this edit.
            blnStatusUpdated = True
            myOldStatus = comboboxStatus.Text
        End If
    End Sub
    Private Sub comboboxRequest_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxRequest.SelectedIndexChanged
        If blnUpdate = True Then

            ' Same pattern as the status handler, using myOldRequest and blnRequestUpdated.
            Dim myMessage As String = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " Changed the REQUEST from " & myOldRequest & " to " & comboboxRequest.Text
            memoNotes.Text = memoNotes.Text & myMessage & vbNewLine
            blnRequestUpdated = True
            myOldRequest = comboboxRequest.Text

        End If
    End Sub

    Private Sub comboboxEstDate_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxEstDate.DateTimeChanged
        If blnUpdate = True Then

            ' Same pattern as the status handler, using the date editor's text as the old and new
            ' values.
            Dim myMessage As String = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " Changed the EST COMP DATE from " & myOldEstDate & " to " & comboboxEstDate.Text
            memoNotes.Text = memoNotes.Text & myMessage & vbNewLine
            blnEstDateUpdated = True
            myOldEstDate = comboboxEstDate.Text
        End If

        ' Runs for new jobs too, without logging. Both dates pass through Format and CDate with
        ' cnstDTBOUTFORMAT, so they are compared in the same form. DateDiff gives estimated minus
        ' today, e.g. today on the 10th and estimate on the 14th gives 4. A past estimate gives a
        ' negative count.
        If blnNew = True Or blnUpdate = True Then lblDaysLeft.Text = DateDiff(DateInterval.Day, CDate(Format(Now, cnstDTBOUTFORMAT)), CDate(Format(comboboxEstDate.DateTime, cnstDTBOUTFORMAT)))
    End Sub
    Private Sub comboboxAssigned_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboboxAssigned.SelectedIndexChanged
        If blnUpdate = True Then

            ' Same pattern as the status handler, using myOldAssigned and blnAssignedUpdated.
            Dim myMessage As String = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " Changed the ASSIGNED TO from " & myOldAssigned & " to " & comboboxAssigned.Text
            memoNotes.Text = memoNotes.Text & myMessage & vbNewLine
            blnAssignedUpdated = True
            myOldAssigned = comboboxAssigned.Text

        End If
    End Sub

    Private Sub chkRemind_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemind.CheckedChanged
        If blnNew = True Or blnUpdate = True Then
            ' The reminder date can be edited only while the box is ticked.
            dateeditReminder.Properties.ReadOnly = Not chkRemind.Checked
            If blnUpdate = True Then

                ' The previous state is taken as the negation of the current one, because a
                ' checkbox change always flips the value.
                Dim myMessage As String = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " Changed the JOB REMINDER  from " & (Not chkRemind.Checked).ToString & " to " & (chkRemind.Checked).ToString
                memoNotes.Text = memoNotes.Text & myMessage & vbNewLine
                blnRemindUpdated = True
            End If
            ' Unticking clears the reminder date, so no date is kept for a disabled reminder.
            If chkRemind.Checked = False Then
                dateeditReminder.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' If the reminder box was toggled during this edit, the date is logged as newly set and
    ''' myOldRemindDate is left alone. Otherwise the change is logged from myOldRemindDate, which
    ''' then takes the new value.
    ''' </summary>
    Private Sub dateeditReminder_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateeditReminder.DateTimeChanged
        If blnUpdate = True Then

            If blnRemindUpdated Then
                Dim myMessage As String = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " Set the JOB REMIND DATEto " & dateeditReminder.DateTime.ToString
                memoNotes.Text = memoNotes.Text & myMessage & vbNewLine
            Else
                Dim myMessage As String = "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & " Changed the JOB REMIND DATE  from " & myOldRemindDate.ToString & " to " & dateeditReminder.DateTime.ToString
                memoNotes.Text = memoNotes.Text & myMessage & vbNewLine
                myOldRemindDate = dateeditReminder.DateTime
            End If
            ' Marks the reminder date as changed whenever this handler runs in update mode,
            ' whichever branch logged it.
            blnRemindDateUpdated = True
        End If
    End Sub

End Class
