' Drives the helpdesk form's job list filter and its job amend panel. The filter button turns the
' non-empty filter combos and the chosen date range into a WHERE clause and hands it to
' ApplyFilter. Amend Job needs a row selected in lviewData; GetJobInfo then loads that job through
' one joined query into the amend controls, keeps the loaded text and IDs in form fields, and
' calls PopulateAmendTasksLIST to tick the job's tasks. Edits in the amend combos and notes set
' per-field updated flags plus myIsJobUpdated, and Cancel clears them all and returns to the list
' and filter panels.
Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each active filter appends " AND condition", and the combo's SelectedIndex is used as an
    ''' index into its matching arr* array to get the SYSID. The HD, SF1 and SF2 aliases match those
    ''' in GetJobInfo's query. Example: request-from SYSID 15 and job type SYSID 4 give " AND
    ''' SF1.SYSID=15 AND HD.hJOBTYPE=4", which becomes "WHERE  SF1.SYSID=15 AND HD.hJOBTYPE=4".
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        Try
            Dim SQLString As String
            Dim myString As String
            Dim filterNo As Integer
            Dim FilterString As String
            Dim rsCode As ADODB.Recordset
            Dim completedStatus As Integer
            Dim NotCopmletedSQL As String

            ' Kept in form state as the filter button used most recently.
            myLastFilterClicked = "btnFilter"
            FilterString = ""
            SQLString = ""

            If cboxfRequestFrom.Text <> "" Then
                ' The combo items and arrREQUESTFROM are expected to be in the same order, because
                ' the position in the list is the array index.
                filterNo = arrREQUESTFROM(cboxfRequestFrom.SelectedIndex).SYSID
                FilterString = FilterString & " AND SF1.SYSID=" & filterNo.ToString
            End If

            If cboxfSystemType.Text <> "" Then
                filterNo = arrSYSTEMTYPE(cboxfSystemType.SelectedIndex).SYSID
                FilterString = FilterString & " AND HD.hSYSTEMTYPE=" & filterNo.ToString
            End If

            If cboxfAffectedSystem.Text <> "" Then
                filterNo = arrAFFECTEDSYSTEM(cboxfAffectedSystem.SelectedIndex).SYSID
                FilterString = FilterString & " AND HD.hAFFECTEDSYSTEM=" & filterNo.ToString
            End If

            If cboxfJobType.Text <> "" Then
                filterNo = arrJOBTYPE(cboxfJobType.SelectedIndex).SYSID
                FilterString = FilterString & " AND HD.hJOBTYPE=" & filterNo.ToString
            End If

            If cboxfGivenTo.Text <> "" Then
                filterNo = arrGIVENTO(cboxfGivenTo.SelectedIndex).SYSID
                FilterString = FilterString & " AND SF2.SYSID=" & filterNo.ToString
            End If

            If cboxfStatus.Text <> "" Then
                ' "NOT COMPLETED" is not looked up in arrSTATUS. Instead the SYSID of the
                ' COMPLETED status is read from the status table and excluded.
                If cboxfStatus.Text = "NOT COMPLETED" Then
                rsCode = New ADODB.Recordset
                NotCopmletedSQL = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='COMPLETED'"
                rsCode.Open(NotCopmletedSQL, myDad.myConnection, 1, -1)
                ' Reads the first row only. If there is no COMPLETED row, reading the field fails
                ' and the Catch below reports the error.
                completedStatus = rsCode.Fields("SYSID").Value
                rsCode.Close()
                FilterString = FilterString & " AND HD.hSTATUS<>" & completedStatus.ToString
                Else
                filterNo = arrSTATUS(cboxfStatus.SelectedIndex).SYSID
                FilterString = FilterString & " AND HD.hSTATUS=" & filterNo.ToString
                End If
            End If

            ' Both bounds come from the same pair of pickers and are inclusive. They are sent as
            ' MM/dd/yyyy text, so the ordering does not depend on the dd/MM format used for
            ' display elsewhere.
            If rbtnJobDate.Checked = True Then
                FilterString = FilterString & " AND HD.hDATE>='" & Format(dtpFilterFrom.Value, "MM/dd/yyyy") & "'"
                FilterString = FilterString & " AND HD.hDATE<='" & Format(dtpFilterTo.Value, "MM/dd/yyyy") & "'"
            End If

            If rbtnEstDate.Checked = True Then
                FilterString = FilterString & " AND HD.hESTJOBTIME>='" & Format(dtpFilterFrom.Value, "MM/dd/yyyy") & "'"
                FilterString = FilterString & " AND HD.hESTJOBTIME<='" & Format(dtpFilterTo.Value, "MM/dd/yyyy") & "'"
            End If

            ' When a job is opened from the schedule view, every filter built above is discarded
            ' and only that job number is matched.
            If myITSchedViewJob = True Then
                FilterString = ""
                FilterString = FilterString & " AND HD.SYSID = " & JumpJobNo.ToString
            End If

            ' Any condition starts with " AND". Mid from position 5 keeps the rest, starting with
            ' its leading space. With no conditions, SQLString stays empty and ApplyFilter
            ' receives an empty string.
            myString = Mid(FilterString, 1, 4)

            If myString = " AND" Then
                SQLString = "WHERE " & Mid(FilterString, 5, Len(FilterString))
            End If

            ApplyFilter(SQLString)

        Catch ex As Exception
            ' Any failure while building, including the status lookup, shows this message, and
            ' ApplyFilter is skipped.
            s3GBCode.cMsgBoxOK("Ok", "Error Passing SQL Filter.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxfGivenTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfGivenTo.DropDown
        PopGivenTo(cboxfGivenTo)
    End Sub

    ''' <summary>
    ''' Empties the item lists of the five lookup combos and blanks the status text.
    ''' </summary>
    Private Sub btnClearFilters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFilters.Click
        cboxfRequestFrom.Items.Clear()
        cboxfSystemType.Items.Clear()
        cboxfAffectedSystem.Items.Clear()
        cboxfJobType.Items.Clear()
        cboxfGivenTo.Items.Clear()
        cboxfStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Unsaved notes trigger a confirmation. Only a cMsgBox result of 1 closes the panel; any other
    ''' answer leaves the panel and every flag as they are.
    ''' </summary>
    Private Sub btnCancelUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelUpdate.Click
        If myNotesUpdated Then
            Dim mymessage As Long = s3GBCode.cMsgBox("Yes", "No", "You have added notes without Updating the Job is this correct?", "Confirmation Required", False, False)
            If mymessage = 1 Then
                ' Same reset as the no-notes branch: back to the list and filter panels, with
                ' amend mode and all per-field change flags cleared.
                pChange.Visible = False
                pListOpts.Visible = True
                lblViewAmend.Text = "View / Amends Jobs"
                myRequestFromUpdated = False
                mySystemTypeUpdated = False
                myAffectedSystemUpdated = False
                myJobTypeUpdated = False
                myPriorityUpdated = False
                myEstCompDateUpdated = False
                myGivenToUpdated = False
                myTasksUpdated = False
                myNotesUpdated = False
                myStatusUpdated = False
                myIsJobUpdated = False
                myJobAmendMode = False
                pFilterOpts.Visible = True
            End If
        Else
            pChange.Visible = False
            pListOpts.Visible = True
            lblViewAmend.Text = "View / Amends Jobs"
            myRequestFromUpdated = False
            mySystemTypeUpdated = False
            myAffectedSystemUpdated = False
            myJobTypeUpdated = False
            myPriorityUpdated = False
            myEstCompDateUpdated = False
            myGivenToUpdated = False
            myTasksUpdated = False
            myNotesUpdated = False
            myStatusUpdated = False
            myIsJobUpdated = False
            myJobAmendMode = False
            pFilterOpts.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' With nothing selected, nothing happens. The navigation buttons are only ever enabled here,
    ''' never disabled. Example: 10 rows with index 0 selected enables Next, leaves Previous alone,
    ''' and shows " 1 of 10", where Str adds the leading space.
    ''' </summary>
    Private Sub btnAmendJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmendJob.Click
        If lviewData.SelectedItems.Count > 0 Then
            If lviewData.SelectedItems(0).Index < lviewData.Items.Count - 1 Then
                btnNextJob.Enabled = True
            End If
            If lviewData.SelectedItems(0).Index > 0 Then
                btnPreviousJob.Enabled = True
            End If
            lblScrollJobs.Text = Str(lviewData.SelectedItems(0).Index + 1) & " of " & lviewData.Items.Count.ToString
            GetJobInfo()
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The job number comes from the first column of the first selected row, so a selection must
    ''' exist. Every lookup uses LEFT OUTER JOIN, so the job row is still returned when a lookup is
    ''' missing, and ISNULL supplies '' or 0 for the optional columns.
    ''' </summary>
    Private Sub GetJobInfo()
        Dim rsCode As New ADODB.Recordset
        Dim SQLString As String
        Dim sqlwhere As String
        pFilterOpts.Visible = False
        myChangeJobNo = CInt(lviewData.SelectedItems(0).Text)
        pChange.Visible = True
        pListOpts.Visible = False
        myJobAmendMode = True

        sqlwhere = "WHERE HD.SYSID = " & myChangeJobNo.ToString

        SQLString = "SELECT HD.SYSID, HD.hTIME, HD.hDATE, " _
         & "HD.hREQUESTFROM , SF1.FORENAME AS rfFORENAME, SF1.SURNAME AS rfSURNAME, " _
         & "ST.hSYSTEMTYPE, SY.hSYSTEM, " _
         & "ISNULL(JT.hJOBTYPE, '') AS JOBTYPE, " _
         & "ISNULL(PR.hPRIORITY, '') AS PRIORITY, ISNULL(HD.hGIVENTO,0) as hGIVENTO,  " _
         & "ISNULL(PR.hDAYS, 0) AS hDAYS, ISNULL(HD.hESTJOBTIME, '') AS hESTJOBTIME, " _
         & "ISNULL(SF2.FORENAME, '') AS gtFORENAME, ISNULL(SF2.SURNAME, '') AS gtSURNAME, " _
         & "HS.hSTATUS, US.USERNAME, HD.hNOTES, ISNULL(JT.hTYPE,0) as hTYPE, " _
         & "US1.USERNAME AS luUSERNAME, HD.hLASTDATE, HD.hLASTTIME," _
         & "ISNULL(HD.hCHARGEABLE,'False') AS CHARGEABLE, ISNULL(HD.hTIMESPENT,'0') AS TIMESPENT " _
         & "FROM s3ITHELPDESK HD LEFT OUTER JOIN " _
         & "s3ITHELPDESKPRIORITY PR ON HD.hDAYSTOCOMP = PR.SYSID LEFT OUTER JOIN " _
         & "s3USER US ON HD.hLOGGEDBY = US.SYSID LEFT OUTER JOIN " _
         & "s3ITHELPDESKSTATUS HS ON HD.hSTATUS = HS.SYSID LEFT OUTER JOIN " _
         & "s3STAFF SF2 ON HD.hGIVENTO = SF2.SYSID LEFT OUTER JOIN " _
         & "s3ITHELPDESKJOBTYPE JT ON HD.hJOBTYPE = JT.SYSID LEFT OUTER JOIN " _
         & "s3ITHELPDESKSYSTEM SY ON HD.hAFFECTEDSYSTEM = SY.SYSID LEFT OUTER JOIN " _
         & "s3ITHELPDESKSYSTEMTYPE ST ON HD.hSYSTEMTYPE = ST.SYSID LEFT OUTER JOIN " _
         & "s3STAFF SF1 ON HD.hREQUESTFROM = SF1.SYSID LEFT OUTER JOIN " _
         & "s3USER US1 ON HD.hLASTUPDATEBY = US1.SYSID " _
         & sqlwhere


        ' Cursor type 1 (keyset) with an unspecified lock type.
        rsCode.Open(SQLString, myDad.myConnection, 1, -1)
        ' Finally closes the recordset even if a field conversion throws; the exception still
        ' reaches the caller.
        Try
        lblViewAmend.Text = "Amend Job No: " & lviewData.SelectedItems(0).SubItems(0).Text
        lblaJobNo.Text = lviewData.SelectedItems(0).SubItems(0).Text
        lblaTime.Text = Format(rsCode.Fields("hTIME").Value, "HH:mm")
        lblaDate.Text = Format(rsCode.Fields("hDATE").Value, "dd/MM/yyyy")
        cboxaRequestFrom.Text = Trim(UCase$(rsCode.Fields("rfFORENAME").Value) & " " & UCase$(rsCode.Fields("rfSURNAME").Value))
        ' The myOld* values keep the text as loaded, so the change handlers can report "from X to
        ' Y".
        myOldRequestFrom = Trim(UCase$(rsCode.Fields("rfFORENAME").Value) & " " & UCase$(rsCode.Fields("rfSURNAME").Value))
        ' The staff IDs are kept separately from the displayed names, which are joined as
        ' upper-case forename and surname.
        myAmendReqFromID = rsCode.Fields("hREQUESTFROM").Value
        cboxaSystemType.Text = Trim(rsCode.Fields("hSYSTEMTYPE").Value)
        myOldSystemType = Trim(rsCode.Fields("hSYSTEMTYPE").Value)
        cboxaAffectedSystem.Text = Trim(rsCode.Fields("hSYSTEM").Value)
        myOldAffectedSystem = Trim(rsCode.Fields("hSYSTEM").Value)
        cboxaJobType.Text = Trim(rsCode.Fields("JOBTYPE").Value)
        myOldJobType = Trim(rsCode.Fields("JOBTYPE").Value)
        cboxaPriority.Text = Trim(rsCode.Fields("PRIORITY").Value)
        myOldPriority = Trim(rsCode.Fields("PRIORITY").Value)
        lblaDaysToComp.Text = rsCode.Fields("hDAYS").Value
        ' Passing the value through a dd/MM/yyyy string drops its time of day before the picker is
        ' set.
        dtpaEstCompDate.Value = CDate(Format(rsCode.Fields("hESTJOBTIME").Value, "dd/MM/yyyy"))
        ' Holds the estimated completion date as loaded.
        myOriginalDate = dtpaEstCompDate.Value
        cboxaGivenTo.Text = Trim(UCase$(rsCode.Fields("gtFORENAME").Value) & " " & UCase$(rsCode.Fields("gtSURNAME").Value))
        myOldGivenTo = Trim(UCase$(rsCode.Fields("gtFORENAME").Value) & " " & UCase$(rsCode.Fields("gtSURNAME").Value))
        myAmendGivenToID = rsCode.Fields("hGIVENTO").Value
        lblaStatus.Text = Trim(rsCode.Fields("hSTATUS").Value)
        myOldStatus = Trim(rsCode.Fields("hSTATUS").Value)
        lblaLoggedBy.Text = UCase$(rsCode.Fields("USERNAME").Value)
        txtJobNotes.Text = rsCode.Fields("hNOTES").Value
        lblJobType.Text = rsCode.Fields("hTYPE").Value
        lblaLastBy.Text = UCase$(rsCode.Fields("luUSERNAME").Value)
        lblaLastDate.Text = Format(rsCode.Fields("hLASTDATE").Value, "dd/MM/yyyy")
        lblaLastTime.Text = Format(rsCode.Fields("hLASTTIME").Value, "HH:mm")
        ' ISNULL defaults this to 'False' so the Boolean assignment works for jobs with no value.
        chkbCharge.Checked = rsCode.Fields("CHARGEABLE").Value
        txtTimeSpent.Text = rsCode.Fields("TIMESPENT").Value
        Finally
            rsCode.Close()
        End Try
        ' Runs after the job recordset is closed and uses myChangeJobNo set above.
        PopulateAmendTasksLIST()

        ' Completed jobs load read-only as far as Update is concerned.
        If lblaStatus.Text = "COMPLETED" Then
            btnUpdate.Enabled = False
        Else
            btnUpdate.Enabled = True
        End If

        ' Below clearance 9 the Re-open button's visibility is left as it was.
        If myDad.SecClear >= 9 Then
            If lblaStatus.Text = "COMPLETED" Then
                btnReOpenJob.Visible = True
            Else
                btnReOpenJob.Visible = False
            End If
        End If
        DateAccess()
        cboxaStatus.Items.Clear()
    End Sub

    Private Sub cboxaRequestFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxaRequestFrom.KeyPress
        ' Marking every keystroke handled blocks typing, so the value can only change by picking
        ' from the list.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Rebuilds arrTASKS and lboxaTasks from every task in the same order, so list position i and
    ''' array index i refer to the same task. Each task is then compared with every link row for the
    ''' job. Example: tasks with SYSID 1, 2 and 3 and job rows with TASKID 2 and 3 tick items 1 and
    ''' 2.
    ''' </summary>
    Private Sub PopulateAmendTasksLIST()
        Try
            Dim rsTasks As New ADODB.Recordset
            Dim SQLString As String
            Dim amount As Integer
            Dim maxamount As Integer
            Dim i As Integer
            Dim j As Integer
            Dim rsJobTasks As New ADODB.Recordset

            SQLString = "SELECT SYSID,hTASKS FROM s3ITHELPDESKTASKS"
            rsTasks.Open(SQLString, myDad.myConnection, 1, -1)
            ' With a keyset cursor, RecordCount gives the actual number of rows.
            amount = rsTasks.RecordCount


            SQLString = "SELECT JOBID,TASKID FROM s3ITHELPDESKJOBTASKS WHERE JOBID=" & myChangeJobNo.ToString
            rsJobTasks.Open(SQLString, myDad.myConnection, 1, -1)

            ' With no tasks at all, the list is left as it was and both recordsets are simply
            ' closed.
            If amount > 0 Then
                rsTasks.MoveFirst()
                maxamount = amount
                ' ReDim with maxamount gives indices 0 to amount, one more slot than is filled.
                ReDim arrTASKS(maxamount)
                lboxaTasks.Items.Clear()
                For i = 0 To amount - 1
                    arrTASKS(i).SYSID = rsTasks.Fields("SYSID").Value
                    arrTASKS(i).hTASKS = rsTasks.Fields("hTASKS").Value
                    lboxaTasks.Items.Add(arrTASKS(i).hTASKS)
                    If rsJobTasks.RecordCount > 0 Then
                        ' The link rows are rewound for each task because the inner loop reads
                        ' them to the end.
                        rsJobTasks.MoveFirst()
                        For j = 1 To rsJobTasks.RecordCount
                            If arrTASKS(i).SYSID = rsJobTasks.Fields("TASKID").Value Then
                                lboxaTasks.SetItemChecked(i, True)
                            End If
                            rsJobTasks.MoveNext()
                        Next j
                    End If
                    rsTasks.MoveNext()
                Next i

            End If
            rsTasks.Close()
            rsJobTasks.Close()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Amended Tasks.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' An empty note does nothing. Otherwise the note is stamped with the current date, time and
    ''' upper-cased user name, e.g. "(dd/MM/yyyy at HH:mm)-USER: text", and appended as a new line.
    ''' </summary>
    Private Sub btnaNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnaNotes.Click
        Dim newNotes As String = ""
        If txtaNotes.Text = "" Then
            Exit Sub
        End If
        newNotes = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUsername()) & ": " & txtaNotes.Text
        txtJobNotes.Text = txtJobNotes.Text & newNotes & vbCrLf
        ' Focus must come first so that the Ctrl+End keystroke sent next reaches the notes box and
        ' shows the newest note.
        txtJobNotes.Focus()
        SendKeys.Send("^({END})")
        txtaNotes.Text = ""
        ' These flags make Cancel ask for confirmation before the appended notes are dropped.
        myNotesUpdated = True
        myIsJobUpdated = True
    End Sub


    Private Sub cboxaRequestFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxaRequestFrom.DropDown
        PopRequestFrom(cboxaRequestFrom)
    End Sub

    Private Sub cboxaGivenTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxaGivenTo.DropDown
        PopGivenTo(cboxaGivenTo)
    End Sub

    Private Sub cboxaSystemType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxaSystemType.DropDown
        PopSystemType(cboxaSystemType)
    End Sub

    Private Sub cboxaAffectedSystem_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxaAffectedSystem.DropDown
        PopAffectedSystem(cboxaAffectedSystem)
    End Sub

    Private Sub cboxaJobType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxaJobType.DropDown
        PopJobType(cboxaJobType)
    End Sub

    Private Sub cboxaJobType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxaJobType.SelectedIndexChanged
        ' The label gets the job type's 1-based position in the list, replacing the hTYPE value
        ' loaded in GetJobInfo.
        lblJobType.Text = cboxaJobType.SelectedIndex + 1
        PopPriority(cboxaPriority, cboxaDays, cboxaJobType, lblaDaysToComp)
        ' The change is reported using the previous text, and the previous text is then replaced,
        ' so a second change reports from this value.
        ComboValueChanged("Changed the JOB TYPE from " & myOldJobType & " to " & cboxaJobType.Text)
        myOldJobType = cboxaJobType.Text
        myJobTypeUpdated = True
        myIsJobUpdated = True
    End Sub

    Private Sub cboxaPriority_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxaPriority.SelectedIndexChanged
        ' Recalculates the days to completion and the estimated date before the change is logged.
        CalcDaysToComp(cboxaDays, cboxaPriority, lblaDaysToComp, dtpaEstCompDate)
        ComboValueChanged("Changed the PRIORITY from " & myOldPriority & " to " & cboxaPriority.Text)
        myOldPriority = cboxaPriority.Text
        myPriorityUpdated = True
        myIsJobUpdated = True
    End Sub

    Private Sub cboxaSystemType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxaSystemType.KeyPress
        ' Blocks typing in the same way as the request-from combo.
        e.Handled = True
    End Sub

End Class
