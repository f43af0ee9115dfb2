' Validates the job edit form, writes the changed fields of the selected help-desk job back to
' agHELPDESKJOBS, and rebuilds that job's agHELPDESKJOBINFO rows. UpdateJob drives the save:
' CheckForErrors first sets the shared blnError and sErr, then per-field "updated" flags set
' elsewhere decide which UPDATE statements run, and disableControls finally clears those flags and
' locks the editors. The row to save comes from myRow, which the focus-change handler keeps in
' step with the grid. All statements reuse the shared myexec command on myDad.myOleConnection.
' GetNewCustServSeed hands out job numbers from an identity insert, and the memo popup appends
' stamped lines to the notes that UpdateJob later saves.
Imports System.Linq
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Imports ADODB

Partial Public Class frmCustServJobs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets blnError and sErr for UpdateJob to report. The fixed fields are all checked in turn, so
    ''' when several are empty sErr names the last one; with both Status and SLA empty it ends as
    ''' "SLA".
    ''' </summary>
    Private Sub CheckForErrors()
        Dim sDesc As String
        Dim lAMIt As Boolean

        blnError = False
        sErr = ""

        If radiogroupRequest.SelectedIndex = 0 Then
            If comboboxRequest.SelectedIndex < 0 Then
                blnError = True
                sErr = "Request From"
            End If
        Else
            'trying to pick out customers
            If lookupNo.ItemIndex < 0 Then
                blnError = True
                sErr = "Request From"
            End If
        End If
        If comboboxAssigned.SelectedIndex < 0 Then
            blnError = True
            sErr = "Assigned To"
        End If
        If comboboxStatus.SelectedIndex < 0 Then
            blnError = True
            sErr = "Status"
        End If
        If comboboxPriority.SelectedIndex < 0 Then
            blnError = True
            sErr = "SLA"
        End If
        If comboboxEstDate.EditValue Is Nothing Then
            blnError = True
            sErr = "Est Comp Date"
        End If
        If chkRemind.Checked = True Then
            If dateeditReminder.EditValue Is Nothing OrElse dateeditReminder.EditValue.ToString = "" Then
                blnError = True
                sErr = "Remind Date"
            End If
        End If
        ' The three panel loops below stop as soon as blnError is True, so once a fixed field has
        ' failed no database lookups are made.
        sDesc = ""

        Dim iLoop As Integer = 0
        ' Each text box's name, minus its first three characters, is looked up as an sDESC in
        ' agHELPDESKMAIN for this department; its bREQ value decides whether an empty box is an
        ' error. A box named "txtSerial" would be looked up as "Serial".
        Do While iLoop < pnlTxtBox.Controls.Count And blnError = False
            If TypeOf (pnlTxtBox.Controls(iLoop)) Is TextEdit Then
                sDesc = "SELECT bREQ FROM agHELPDESKMAIN WHERE iDEPTID=" & myDeptID.ToString & " AND sDESC='" & Replace(Mid(pnlTxtBox.Controls(iLoop).Name, 4), "'", "''") & "'"
                myexec.CommandText = sDesc
                myexec.Connection = myDad.myOleConnection
                lAMIt = FixNullBool(myexec.ExecuteScalar)
                If lAMIt = True And DirectCast(pnlTxtBox.Controls(iLoop), TextEdit).EditValue Is Nothing Then
                    blnError = True
                    sErr = Mid(pnlTxtBox.Controls(iLoop).Name, 4)
                End If
            End If
            iLoop += 1
        Loop

        iLoop = 0
        ' The same check for single-choice combos, whose names carry an eight-character prefix; a
        ' required combo fails when nothing is selected.
        Do While iLoop < pnlSingleType.Controls.Count And blnError = False
            If TypeOf (pnlSingleType.Controls(iLoop)) Is ComboBoxEdit Then
                sDesc = "SELECT bREQ FROM agHELPDESKMAIN WHERE iDEPTID=" & myDeptID.ToString & " AND sDESC='" & Replace(Mid(pnlSingleType.Controls(iLoop).Name, 9), "'", "''") & "'"
                myexec.CommandText = sDesc
                myexec.Connection = myDad.myOleConnection
                lAMIt = FixNullBool(myexec.ExecuteScalar)
                If lAMIt = True And DirectCast(pnlSingleType.Controls(iLoop), ComboBoxEdit).SelectedIndex < 0 Then
                    blnError = True
                    sErr = Mid(pnlSingleType.Controls(iLoop).Name, 9)
                End If
            End If
            iLoop += 1
        Loop

        iLoop = 0
        ' The same check for multi-choice lists, whose names carry a six-character prefix; a
        ' required list fails when no item is checked.
        Do While iLoop < pnlMultiType.Controls.Count And blnError = False
            If TypeOf (pnlMultiType.Controls(iLoop)) Is CheckedListBoxControl Then
                sDesc = "SELECT bREQ FROM agHELPDESKMAIN WHERE iDEPTID=" & myDeptID.ToString & " AND sDESC='" & Replace(Mid(pnlMultiType.Controls(iLoop).Name, 7), "'", "''") & "'"
                myexec.CommandText = sDesc
                myexec.Connection = myDad.myOleConnection
                lAMIt = FixNullBool(myexec.ExecuteScalar)
                If lAMIt = True And DirectCast(pnlMultiType.Controls(iLoop), CheckedListBoxControl).CheckedItems.Count = 0 Then
                    blnError = True
                    sErr = Mid(pnlMultiType.Controls(iLoop).Name, 7)
                End If
            End If
            iLoop += 1
        Loop

    End Sub

    Public Function GetNewCustServSeed() As Long

        Dim sNew As String
        Dim myInsertCommand As OleDbCommand
        Dim myQuery As OleDbCommand
        Dim myDeletion As OleDbCommand
        Dim iSeed As Integer
        Dim ex As Exception
        Try
            iSeed = 0
            sNew = "INSERT INTO agCUSTSERVSEED (dDATE,dTIME) VALUES ('" & Format(Now, cnstDTBINFORMAT) & "','" & Format(Now, "HH:mm") & "')" 'no need to add external seed value as this will be handled by autoincrement. Date is irrelevant for control but used as double protection.

            myInsertCommand = New OleDbCommand(sNew, myDad.myOleConnection)
            myQuery = New OleDbCommand("SELECT @@IDENTITY from agCUSTSERVSEED", myDad.myOleConnection)
            myInsertCommand.ExecuteScalar()
            iSeed = myQuery.ExecuteScalar()
            myDeletion = New OleDbCommand("DELETE FROM agCUSTSERVSEED where iCUSTSEED=" & (iSeed - 1).ToString, myDad.myOleConnection)
            myDeletion.ExecuteNonQuery()

            Return iSeed

        Catch ex

            cMsgBoxOK("Ok", "Error Generating New Job No.", "Error", False, False)

        End Try
    End Function
    Private Sub gridviewJobs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridviewJobs.DoubleClick
        ' A negative handle means no data row has focus, so nothing is opened.
        If gridviewJobs.FocusedRowHandle < 0 Then Exit Sub
        myMum.frmJobsPage = Me
        bEditMode = True
        ' Editing is carried out by the parent form's Update button handler, which is triggered by
        ' simulating its click after this form is registered as the jobs page.
        myMum.RibbonControl.SelectedPage = myMum.rpageEdit
        myMum.barbttnUpdate.PerformClick()

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gridviewJobs.FocusedRowChanged

        'update display
        If blnLoading = False Then

            lblDaysLeft.Text = ""
            memoNotes.Text = ""
            myRow = gridviewJobs.FocusedRowHandle
            If blnNew = False Then
                DisplayJobInfo()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Builds one OR filter from every selected option name, turns the matches into SYSHELPDESKSUB
    ''' ids, and inserts a job-info row for each id; text boxes then get one row each holding their
    ''' typed text.
    ''' </summary>
    Private Sub GetJobInfoAndInsert(ByVal myJobID As String)
        Dim myEdit As ComboBoxEdit
        Dim sDesc As String
        Dim sString As String = ""
        Dim myList As CheckedListBoxControl
        ' Only controls at odd positions in this panel are read as combos. The filter is started
        ' at position 1 and extended with OR after that.
        For iAloop = 0 To pnlSingleType.Controls.Count - 1
            If iAloop Mod 2 <> 0 Then
                myEdit = pnlSingleType.Controls(iAloop)
                If iAloop = 1 Then
                    sString = "sDESC='" & Replace(myEdit.Text, "'", "''") & "'"
                Else
                    sString &= " OR sDESC='" & Replace(myEdit.Text, "'", "''") & "'"
                End If
            End If
        Next iAloop
        ' Only controls at even positions here are read as checked lists. Every checked item is
        ' added, with OR only when the filter is already non-empty. Combos showing "High" and
        ' "Email" plus a checked "VPN" give "sDESC='High' OR sDESC='Email' OR sDESC='VPN'".
        For iAloop = 0 To pnlMultiType.Controls.Count - 1
            If iAloop Mod 2 = 0 Then
                myList = pnlMultiType.Controls(iAloop)
                With myList.CheckedItems
                    For i = 0 To myList.CheckedItems.Count - 1
                        sString &= If(sString = "", "", " OR ") & "sDESC='" & Replace(.Item(i).ToString, "'", "''") & "'"

                    Next
                End With
            End If
        Next iAloop
        Try
            If sString <> "" Then
                Dim oRs As ADODB.Recordset  'this is to get all the main jobInfo items
                ' A keyset cursor is opened so RecordCount gives a real count before walking the
                ' rows.
                oRs = New Recordset

                sDesc = "SELECT SYSHELPDESKSUB FROM agHELPDESKSUB WHERE " & sString
                oRs.Open(sDesc, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                Try
                    If oRs.RecordCount > 0 Then
                        oRs.MoveFirst()
                        Do While Not oRs.EOF
                            InsertJobInfo(myJobID, oRs.Fields("SYSHELPDESKSUB").Value.ToString)
                            oRs.MoveNext()
                        Loop
                    End If
                Finally
                    oRs.Close()
                End Try

            End If

            'now do the text box value stuff
            If pnlTxtBox.Controls.Count > 0 Then
                For iAloop = 0 To pnlTxtBox.Controls.Count - 1
                    If TypeOf (pnlTxtBox.Controls(iAloop)) Is TextEdit Then
                        ' Each text row gets its own key from GetNewSeed. Its type id is found in
                        ' agHELPDESKSUB by the box name without its three-character prefix, and
                        ' the text has its quotes doubled.
                        Dim lSeed As Long
                        lSeed = GetNewSeed(myDad)
                        sDesc = "INSERT INTO agHELPDESKJOBINFO (SYSHELPDESKJOBINFO, iJOBINFOID, iTYPEID, sTEXT) VALUES (" & lSeed.ToString & "," & myJobID.ToString & "," & GetDataDouble("agHELPDESKSUB", "SYSHELPDESKSUB", "sDESC='" & Replace(Mid(pnlTxtBox.Controls(iAloop).Name, 4), "'", "''") & "'").ToString & ",'" & Replace(pnlTxtBox.Controls(iAloop).Text.ToString, "'", "''") & "')"
                        myexec.CommandText = sDesc
                        myexec.Connection = myDad.myOleConnection
                        myexec.ExecuteNonQuery()          'insert agHELPDESKJOBINFO record
                    End If
                Next iAloop
            End If

        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Inserting the Job Information.", "Error", False, False)

        End Try

    End Sub
    ''' <summary>
    ''' Returns False without writing anything when a field is missing, and resets blnError so the
    ''' next attempt starts clean. On success it returns True after refreshing the list and locking
    ''' the form.
    ''' </summary>
    Public Function UpdateJob() As Boolean
        'need to check for errors.


        CheckForErrors()
        If blnError = True Then


            cMsgBoxOK("Ok", "The '" & sErr & "' is not filled in. Please check.", "Informtion", False, False)
            blnError = False
            Return False

        End If
        Dim myRecord As DataRow
        Dim iFocusedRow As Integer
        Dim lCust As Integer

        ' myRow is the handle stored by the focus-change handler; every UPDATE below is keyed by
        ' this row's "Job No".
        myRecord = gridviewJobs.GetDataRow(myRow)
        Select Case radiogroupRequest.SelectedIndex
            Case 0
                'request from is at ComboboxRequest
                If blnRequestUpdated = True Then
                    mySQLString = "UPDATE agHELPDESKJOBS SET iREQUESTFROM=" & arrRequestFrom(comboboxRequest.SelectedIndex).SYSID.ToString & ", sREQTYPE='Staff' WHERE iJOBNO=" & myRecord("Job No").ToString
                    myexec.CommandText = mySQLString
                    myexec.Connection = myDad.myOleConnection
                    myexec.ExecuteNonQuery()
                End If

            Case 1
                'request from is at ComboboxCustomer
                If blnCustUpdated = True Then
                    For iAloop = 0 To myCustTable.Rows.Count - 1
                        Dim myRowAt As DataRow = myCustTable.Rows(iAloop)
                        If myRowAt("Customer No") = lookupNo.EditValue Then
                            lCust = myRowAt("Customer No")
                            mySQLString = "UPDATE agHELPDESKJOBS SET iREQUESTFROM=" & lCust.ToString & ", sREQTYPE='Customer' WHERE iJOBNO=" & myRecord("Job No").ToString
                            myexec.CommandText = mySQLString
                            myexec.Connection = myDad.myOleConnection
                            myexec.ExecuteNonQuery()
                        End If
                    Next iAloop
                End If
        End Select

        'these were checked to see if they needed to be updated!


        If blnAssignedUpdated = True Then
            mySQLString = "UPDATE agHELPDESKJOBS SET iASSIGNEDTO=" & arrAssignedTo(comboboxAssigned.SelectedIndex).StaffSYSID.ToString & " WHERE iJOBNO=" & myRecord("Job No").ToString
            myexec.CommandText = mySQLString
            myexec.Connection = myDad.myOleConnection
            myexec.ExecuteScalar()
            ' blnReAssigned records that the assignee changed during this save.
            blnReAssigned = True
        End If

        If blnStatusUpdated = True Then
            mySQLString = "UPDATE agHELPDESKJOBS SET iSTATUS=" & arrStatus(comboboxStatus.SelectedIndex).SYSID.ToString & " WHERE iJOBNO=" & myRecord("Job No").ToString
            myexec.CommandText = mySQLString
            myexec.Connection = myDad.myOleConnection
            myexec.ExecuteNonQuery()
            'this will set the Close Date field if the status
            'is COMPLETED and the record has no Close Date yet
            If comboboxStatus.Text = "COMPLETED" And FixNull(myRecord("Close Date")) = "" Then
                mySQLString = "UPDATE agHELPDESKJOBS SET dCLOSEDATE = '" & Format(Date.Now, cnstDTBINFORMAT) & "'"
                mySQLString = mySQLString & " WHERE iJOBNO=" & myRecord("Job No").ToString
                myexec.CommandText = mySQLString
                myexec.Connection = myDad.myOleConnection
                myexec.ExecuteNonQuery()
            End If
        End If

        If blnEstDateUpdated = True Then
            mySQLString = "UPDATE agHELPDESKJOBS SET dESTCOMPDATE='" & Format(comboboxEstDate.DateTime, cnstDTBINFORMAT) & "' WHERE iJOBNO=" & myRecord("Job No").ToString
            myexec.CommandText = mySQLString
            myexec.Connection = myDad.myOleConnection
            myexec.ExecuteNonQuery()
        End If

        If blnPriorityUpdated = True Then
            mySQLString = "UPDATE agHELPDESKJOBS SET iPRIORITY=" & arrPriority(comboboxPriority.SelectedIndex).SYSID.ToString & " WHERE iJOBNO=" & myRecord("Job No").ToString
            myexec.CommandText = mySQLString
            myexec.Connection = myDad.myOleConnection
            myexec.ExecuteNonQuery()
        End If
        If blnRemindUpdated = True Then
            mySQLString = "UPDATE agHELPDESKJOBS SET bREMIND='" & chkRemind.Checked.ToString & "' WHERE iJOBNO=" & myRecord("Job No").ToString
            myexec.CommandText = mySQLString
            myexec.Connection = myDad.myOleConnection
            myexec.ExecuteNonQuery()
        End If
        If blnRemindDateUpdated = True Then
            mySQLString = "UPDATE agHELPDESKJOBS SET dREMINDDATE='" & Format(dateeditReminder.DateTime, cnstDTBINFORMAT) & "' WHERE iJOBNO=" & myRecord("Job No").ToString
            myexec.CommandText = mySQLString
            myexec.Connection = myDad.myOleConnection
            myexec.ExecuteNonQuery()
        End If

        'update dLASTDATE and dLASTTIME for agHELPDESJOBS
        mySQLString = "UPDATE agHELPDESKJOBS SET dLASTDATE='" & Format(Now, cnstDTBINFORMAT) & "', dLASTTIME='" & Format(Now, "HH:mm:ss") & "' WHERE iJOBNO=" & myRecord("Job No").ToString
        myexec.CommandText = mySQLString
        myexec.Connection = myDad.myOleConnection
        myexec.ExecuteNonQuery()

        'update jobdesc AND NOTES FIELDS
        mySQLString = "UPDATE agHELPDESKJOBS SET SDESC=" & StringFix(txtJobDesc.Text) & " WHERE iJOBNO=" & myRecord("Job No").ToString
        myexec.CommandText = mySQLString
        myexec.Connection = myDad.myOleConnection
        myexec.ExecuteNonQuery()

        mySQLString = "UPDATE agHELPDESKJOBS SET sNOTES=" & StringFix(memoNotes.Text) & " WHERE iJOBNO=" & myRecord("Job No").ToString
        myexec.CommandText = mySQLString
        myexec.Connection = myDad.myOleConnection
        myexec.ExecuteNonQuery()

        'now the jobInfo
        'for now we will just delete all existing jobInfoRecords, Based on iJobInfoID
        'and reinsert the jobInfo

        mySQLString = "DELETE FROM agHELPDESKJOBINFO WHERE iJOBINFOID=" & myJobInfoID
        myexec.CommandText = mySQLString
        myexec.Connection = myDad.myOleConnection
        myexec.ExecuteNonQuery()
        'now insert them all
        GetJobInfoAndInsert(myJobInfoID)
        'send email as required.


        If chkConfirm.Checked = True And chkConfirm.Visible = True Then
            SendConfirmationEmail(myRecord("Job No"))
        End If
        If chkAssign.Checked = True Then
            SendJobEmail(myRecord("Job No"))
        End If
        ' The focused handle is kept before PopJobsList reloads the grid, so the same position can
        ' be selected again; sJobNo is set only for the span of that reload.
        iFocusedRow = gridviewJobs.FocusedRowHandle

        sJobNo = FixNullInt(myRecord("Job No"))
        PopJobsList("")
        gridviewJobs.SelectRow(iFocusedRow)
        sJobNo = ""
        blnUpdate = False
        disableControls(True)

        Dim myStatus As String
        myStatus = comboboxStatus.Text
        Return True

    End Function
    ''' <summary>
    ''' Makes the editors read-only and clears the change flags it lists, so the next UpdateJob
    ''' writes only fields changed after editing is turned on again. The ribbon button panel is left
    ''' enabled.
    ''' </summary>
    Public Sub disableControls(Optional ByVal bDisable As Boolean = True)

        memoexAdd.Enabled = False
        txtJobDesc.Properties.ReadOnly = True
        comboboxStatus.Properties.ReadOnly = True
        comboboxRequest.Properties.ReadOnly = True
        comboboxAssigned.Properties.ReadOnly = True
        lookupName.Properties.ReadOnly = True
        lookupNo.Properties.ReadOnly = True
        comboboxEstDate.Properties.ReadOnly = True
        comboboxPriority.Properties.ReadOnly = True
        radiogroupRequest.Properties.ReadOnly = True
        chkRemind.Properties.ReadOnly = True
        dateeditReminder.Properties.ReadOnly = True
        blnRequestUpdated = False
        blnAssignedUpdated = False
        blnStatusUpdated = False
        blnCustUpdated = False
        blnEstDateUpdated = False
        blnRequestTypeUpdated = False
        blnPriorityUpdated = False
        chkAssign.Visible = False
        chkConfirm.Visible = False
        PanelControl6.Enabled = True  'ribbonButtons
        pnlTxtBox.Enabled = False
        pnlSingleType.Enabled = False


    End Sub
    ''' <summary>
    ''' On OK with text, the current notes are saved in sOldNotes for the undo button, then a line
    ''' such as "(date at 14:05)-ABC: text" is appended, with the user name upper-cased. Cancel
    ''' discards the popup text; other closes keep it. The notes reach the database only when
    ''' UpdateJob writes sNOTES.
    ''' </summary>
    Private Sub memoexAdd_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles memoexAdd.Closed
        'When an Item Is Clicked, Specify How To Close The Memo Dialog.
        If e.CloseMode = PopupCloseMode.Normal Then

            'The "OK" button has been clicked. Combine the edited text
            'with the text entered into the Memo Dialog.
            If memoexAdd.Text <> "" Or memoexAdd.Text <> Nothing Then
                sOldNotes = memoNotes.Text
                btnUndoLastProb.Enabled = True
                memoNotes.Text = memoNotes.Text & "(" & Format(Now, cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUser) & ": " & memoexAdd.Text & vbCrLf
                memoexAdd.Text = Nothing
            End If
        ElseIf e.CloseMode = PopupCloseMode.Cancel Then
            'The "Cancel" button has been clicked. Discard the changes
            memoexAdd.Text = Nothing
        Else
            'Another "Standard" button (the CLOSE button for example) Has 
            'Been Clicked, Or the dialog was closed without buttons. 
            'Keep any changes made to the buttons memo value inside the 
            'message area and assign this value. DO NOT DELETE any modifications.
        End If
    End Sub

End Class
