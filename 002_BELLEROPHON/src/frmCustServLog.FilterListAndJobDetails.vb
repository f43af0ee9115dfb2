' Loads the job picked in the list view into the details tab, keeps the filter date range in
' order, applies the preset filters, and saves an edited job. GetJobDetails copies one joined
' recordset row into the controls and into the myOld* fields. btnUpdate_Click later compares the
' controls with those myOld* fields to decide which lines ValueChange appends to the notes, and
' then writes each column back with UpdateData. While GetJobDetails runs, bNavigate is True, so
' loading a job is not counted as a user edit of the estimated date. The approval handler emails
' the person who logged the job, and copies the eCODE 9 address list when that person's department
' is COMMERCIAL.
Imports ADODB
Imports DevExpress

Partial Public Class frmCustServLog
    Inherits System.Windows.Forms.Form

#Region "Methods"
    ''' <summary>
    ''' The job number comes from the first subitem of the first selected list item, so a selection
    ''' must exist or SelectedItems(0) throws. bNavigate is raised for the whole load so that
    ''' dtpEstCompDate_ValueChanged does not set bEstDateChanged when the picker is filled from the
    ''' database.
    ''' </summary>
    Public Sub GetJobDetails()
        bNavigate = True
        Dim sSQL As String = ""
        Dim myDR As Recordset = New Recordset
        ' Most text columns are wrapped in ISNULL so a missing joined row yields '' rather than a
        ' null. The job number is appended unquoted, so cJOBNO is matched as a number.
        sSQL = "SELECT s3CUSTSERVICE.cJOBNO, ISNULL(s3STAFF_1.FORENAME, '') AS FORENAME, ISNULL(s3STAFF_1.SURNAME, '') AS SURNAME, ISNULL(s3CUSTOMER.NAME, '') AS CUSTNAME, ISNULL(s3CUSTSERVICE.cCUSTREF, '') AS CUSTREF, " & _
               "ISNULL(s3CUSTSERVICEPRIORITY.cPRIORITY,'') AS PRIORITY, ISNULL(s3CUSTSERVICE.cORDERNO, '') AS ORDERNO, ISNULL(s3CUSTSERVICECOMTYPE.cCOMTYPE, '') AS COMTYPE, ISNULL(s3CUSTSERVICEREQTYPE.cREQDESC, '') AS REQTYPE, ISNULL(s3CUSTSERVICESTATUS.cSTATUS, '') AS JOBSTATUS, " & _
               "ISNULL(s3CUSTSERVICE.cESTJOBDATE, '') AS ESTJOBDATE, s3CUSTSERVICE.cLASTUPDDATE AS LASTUPDATE, s3CUSTOMER.CUSTOMERNO, s3CUSTSERVICE.cCUSTREF, s3CUSTSERVICE.cORDERNO, s3CUSTSERVICEPRIORITY.cDAYS, s3CUSTSERVICE.cESTJOBDATE, s3CUSTSERVICE.cNOTES, s3STAFF_2.FORENAME AS LOGBYFORENAME, s3STAFF_2.SURNAME AS LOGBYSURNAME, " & _
                         "s3CUSTSERVICE.cDATETIME, s3STAFF.FORENAME AS MODBYFORENAME, s3STAFF.SURNAME AS MODBYSURNAME FROM s3CUSTSERVICE LEFT OUTER JOIN s3STAFF ON s3CUSTSERVICE.cLASTUPDBY = s3STAFF.USERid LEFT OUTER JOIN s3STAFF AS s3STAFF_2 ON s3CUSTSERVICE.cLOGGEDBY = s3STAFF_2.USERid LEFT OUTER JOIN " & _
                         "s3CUSTSERVICESTATUS ON s3CUSTSERVICE.cSTATUS = s3CUSTSERVICESTATUS.SYSID LEFT OUTER JOIN s3CUSTSERVICEREQTYPE ON s3CUSTSERVICE.cREQTYPE = s3CUSTSERVICEREQTYPE.SYSID LEFT OUTER JOIN s3CUSTSERVICECOMTYPE ON s3CUSTSERVICE.cCOMMTYPE = s3CUSTSERVICECOMTYPE.SYSID LEFT OUTER JOIN " & _
                         "s3CUSTSERVICEPRIORITY ON s3CUSTSERVICE.cPRIORITY = s3CUSTSERVICEPRIORITY.SYSID LEFT OUTER JOIN s3CUSTOMER ON s3CUSTSERVICE.cREQUESTFROM = s3CUSTOMER.SYSID LEFT OUTER JOIN s3STAFF AS s3STAFF_1 ON s3CUSTSERVICE.cGIVENTO = s3STAFF_1.SYSID WHERE s3CUSTSERVICE.cJOBNO=" & lviewData.SelectedItems(0).SubItems(0).Text
        myDR.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, Options:=-1)
        ' When no row matches, the controls keep their previous job's values and the tab does not
        ' switch, but the recordset is still closed below.
        If myDR.RecordCount > 0 Then
            txtJobNo.Text = lviewData.SelectedItems(0).SubItems(0).Text
            txtCustNo.Text = FixNullInt(myDR.Fields("CUSTOMERNO").Value)
            txtCustName.Text = FixNull(myDR.Fields("CUSTNAME").Value)
            txtCustRef.Text = myDR.Fields("CUSTREF").Value
            txtOrderNo.Text = myDR.Fields("ORDERNO").Value
            cboxComType.Text = myDR.Fields("COMTYPE").Value
            cboxReqType.Text = myDR.Fields("REQTYPE").Value
            cboxPriority.Text = myDR.Fields("PRIORITY").Value
            lblDaysToComp.Text = FixNullInt(myDR.Fields("cDAYS").Value)
            ' The date is turned into a dd/MM/yyyy string and converted back when assigned to
            ' Value. This drops the time part, and the string must parse under the current
            ' culture.
            dtpEstCompDate.Value = Format(myDR.Fields("ESTJOBDATE").Value, "dd/MM/yyyy")
            cboxGivenTo.Text = myDR.Fields("FORENAME").Value + " " + myDR.Fields("SURNAME").Value
            cboxStatus.Text = myDR.Fields("JOBSTATUS").Value
            txtNotes.Text = FixNull(myDR.Fields("cNOTES").Value)
            ' These snapshots are the baseline that btnUpdate_Click compares against.
            ' myOriginalGivenTo is kept separately from myOldGivenTo and is only used after
            ' saving, to decide whether to send the reassignment email.
            myOldCustNo = txtCustNo.Text
            myOldCustName = txtCustName.Text
            myOldCustRef = txtCustRef.Text
            myOldOrderNo = txtOrderNo.Text
            myOldComType = cboxComType.Text
            myOldReqType = cboxReqType.Text
            myOldPriority = cboxPriority.Text
            myOldEstCompDate = dtpEstCompDate.Value
            myOldGivenTo = cboxGivenTo.Text
            myOriginalGivenTo = cboxGivenTo.Text
            myOldStatus = cboxStatus.Text
            lblLoggedBy.Text = myDR.Fields("LOGBYFORENAME").Value + " " + myDR.Fields("LOGBYSURNAME").Value
            lblDate.Text = Format(myDR.Fields("cDATETIME").Value, "dd/MM/yyyy HH:mm")
            lblLastBy.Text = myDR.Fields("MODBYFORENAME").Value + " " + myDR.Fields("MODBYSURNAME").Value
            lblLastDate.Text = Format(myDR.Fields("LASTUPDATE").Value, "dd/MM/yyyy HH:mm")
            pTasksSave.Visible = False
            pJobNavigate.Visible = True
            btnSave.Visible = False
            ' A COMPLETED job shows a disabled Update button, and the reopen button appears only
            ' for SecClear 8 or above. For example, SecClear 8 shows it and 7 hides it.
            If myDR.Fields("JOBSTATUS").Value <> "COMPLETED" Then
                btnUpdate.Visible = True
                btnUpdate.Enabled = True
                btnReOpenJob.Visible = False
            Else
                btnUpdate.Visible = True
                btnUpdate.Enabled = False
                If myDad.SecClear >= 8 Then
                    btnReOpenJob.Visible = True
                Else
                    btnReOpenJob.Visible = False
                End If
            End If
            tcCustServLog.SelectedTab = tpJobDetails
        End If
        myDR.Close()
        bNavigate = False
    End Sub
#End Region

#Region "Form Contents"
#Region "InfoList"
    Private Sub lviewData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewData.SelectedIndexChanged

    End Sub
    Private Sub dtpFilterFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFilterFrom.KeyDown
        ' Pressing Enter in either date picker runs the current filter as if the button were
        ' clicked.
        If e.KeyValue = Keys.Enter Then
            btnFilter.PerformClick()
        End If
    End Sub
    Private Sub dtpFilterFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFilterFrom.ValueChanged
        ' This keeps From no later than To: moving From past To snaps it back to To.
        ' dtpFilterTo_ValueChanged does the mirror clamp.
        If dtpFilterFrom.Value > dtpFilterTo.Value Then
            dtpFilterFrom.Value = dtpFilterTo.Value
        End If
    End Sub
    Private Sub dtpFilterTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFilterTo.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnFilter.PerformClick()
        End If
    End Sub
    Private Sub dtpFilterTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFilterTo.ValueChanged
        If dtpFilterTo.Value < dtpFilterFrom.Value Then
            dtpFilterTo.Value = dtpFilterFrom.Value
        End If
    End Sub
    Private Sub btnDefaultFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultFilter.Click
        ' The button name is stored as a string, and then the current-month range is set before
        ' the not-completed filter runs.
        myFilterClicked = "btnDefaultFilter"
        ShowDefault()
        ShowNotCompleted()
    End Sub
    Private Sub btnNotCompleted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotCompleted.Click
        myFilterClicked = "btnNotCompleted"
        ShowNotCompleted()
    End Sub
    Private Sub ShowNotCompleted()
        ' ShowFilter takes eight string arguments, and only the sixth, a status condition, is
        ' filled here.
        ShowFilter("", "", "", "", "", "s3CUSTSERVICESTATUS.cSTATUS<>'COMPLETED'", "", "")
    End Sub
    Private Sub btnOverdue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOverdue.Click
        myFilterClicked = "btnOverdue"
        ShowOverDue()
    End Sub
    Private Sub ShowOverDue()
        Dim mySearch As String = ""
        Dim myDays As Short = 0
        ' The cutoff is 4 days ahead on Thursday or Friday and 3 days otherwise. A Thursday the
        ' 10th gives the 14th, and a Monday the 7th gives the 10th. Jobs with earlier est dates,
        ' including past ones, also match.
        If Now.DayOfWeek = DayOfWeek.Thursday Or Now.DayOfWeek = DayOfWeek.Friday Then
            myDays = 4
        Else
            myDays = 3
        End If
        ' The date literal is written as MM/dd/yy, and the text starts with AND because it is
        ' appended after the status condition.
        mySearch = "AND s3CUSTSERVICE.cESTJOBDATE <= '" & Format(Now.AddDays(myDays), "MM/dd/yy") & "'"
        ShowFilter("", "", "", "", "", "s3CUSTSERVICESTATUS.cSTATUS<>'COMPLETED' " & mySearch, "", "")
    End Sub
    Private Sub ShowDefault()
        Dim dtFDate As DateTime
        Dim iFMonth As Integer
        Dim iFYear As Integer
        Dim iMaxDays As Integer
        ' To is set before From. As a result, From (the 1st) is never after the new To, so the
        ' From clamp does not fire. If the old From lies beyond this month's end, the To clamp
        ' holds To at that old From. In a 29-day February the range becomes 1 Feb to 29 Feb.
        rbEstDate.Checked = True
        iFMonth = Month(Today)
        iFYear = Year(Today)
        iMaxDays = DateTime.DaysInMonth(iFYear, iFMonth)
        dtFDate = New Date(iFYear, iFMonth, iMaxDays)
        dtpFilterTo.Value = dtFDate
        dtFDate = New Date(iFYear, iFMonth, 1)
        dtpFilterFrom.Value = dtFDate
    End Sub

#End Region


#Region "NewAmend"
    Private Sub btnFLUCustName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFLUCustName.Click
        Dim sSQL As String = ""
        Dim mySearch As Int64 = 0
        ' The lookup runs only for non-empty text. Single quotes are doubled to fit the SQL
        ' literal, and the name is matched anywhere with LIKE '%text%'.
        If txtfCustName.Text <> "" Then
            ' Because the type join is filtered in WHERE with CODE <> 'E', customers with no
            ' matching type row are excluded as well as type E. The heading list passed below
            ' follows the column order of this SELECT.
            sSQL = "SELECT s3CUSTOMER.NAME AS CUSTNAME, s3CUSTOMER.CUSTOMERNO AS CUSTNO, s3CUSTOMER.SYSID AS ID FROM s3CUSTOMER LEFT OUTER JOIN " & _
                   "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID WHERE (s3CUSTOMERTYPES.CODE <> 'E') AND (s3CUSTOMER.NAME LIKE '%" & _
                   Replace(txtfCustName.Text, "'", "''") & "%') ORDER BY CUSTNAME"
            mySearch = ShowLookUp(sSQL, "Name,Cust No,ID", txtfCustName, Nothing)
        End If
    End Sub
    Private Sub txtfCustName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfCustName.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnFLUCustName.PerformClick()
        End If
    End Sub
    Private Sub txtfCustName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfCustName.TextChanged

    End Sub
    Private Sub cboxfReqType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfReqType.DropDown
        PopCombo(cboxfReqType, "*", "s3CUSTSERVICEREQTYPE", "cREQDESC", True, "")
    End Sub
    Private Sub cboxfReqType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxfReqType.KeyUp
        AutoComplete(cboxfReqType, e)
    End Sub
    Private Sub cboxfReqType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfReqType.SelectedIndexChanged

    End Sub
    Private Sub cboxfGivenTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfGivenTo.DropDown
        PopGivenTo(cboxfGivenTo)
    End Sub
    Private Sub cboxfGivenTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxfGivenTo.KeyUp
        AutoComplete(cboxfGivenTo, e)
    End Sub
    Private Sub cboxfGivenTo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfGivenTo.SelectedIndexChanged

    End Sub
    Private Sub cboxfStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfStatus.DropDown
        ' After the status values are loaded, the extra entry NOT COMPLETED is added as a choice.
        PopCombo(cboxfStatus, "*", "s3CUSTSERVICESTATUS", "cSTATUS", False, "")
        cboxfStatus.Items.Add("NOT COMPLETED")
    End Sub
    Private Sub cboxfStatus_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxfStatus.KeyUp
        AutoComplete(cboxfStatus, e)
    End Sub
    Private Sub cboxfStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfStatus.SelectedIndexChanged

    End Sub
    Private Sub btnClearFilters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFilters.Click
        txtfCustName.Text = ""
        cboxfCustType.Text = ""
        cboxfComType.Text = ""
        cboxfReqType.Text = ""
        cboxfGivenTo.Text = ""
        ' Clearing the filters resets the status to NOT COMPLETED rather than leaving it blank.
        cboxfStatus.Text = "NOT COMPLETED"
    End Sub
#End Region


#Region "Job Details"
    Private Sub lboxActions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lboxActions.SelectedIndexChanged

    End Sub
    Private Sub btnFindJobNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindJobNo.Click
        Dim lJobID As Int64 = 0
        If txtFindJobNo.Text <> "" Then
            ' Only numeric text is looked up. Non-numeric text leaves lJobID at 0 and so shows the
            ' not-found message.
            If IsNumeric(txtFindJobNo.Text) Then
                lJobID = GetID("SYSID", "s3CUSTSERVICE", "cJOBNO=" & txtFindJobNo.Text, myDad)
            End If
            If lJobID <> 0 Then
                ' The current date range still applies alongside the job number. The upper bound
                ' is To plus one day with <, so a To of 31 March includes the whole of that day by
                ' using < '04/01/yyyy'.
                ShowFilter("s3CUSTSERVICE.cDATETIME>='" & Format(dtpFilterFrom.Value, "MM/dd/yyyy") & "' AND s3CUSTSERVICE.cDATETIME<'" & Format(dtpFilterTo.Value.AddDays(1), "MM/dd/yyyy") & "'", "", "", "", "", "", " AND s3CUSTSERVICE.cJOBNO=" & txtFindJobNo.Text, "")
            Else
                cMsgBoxOK("Ok", "Job No " & txtFindJobNo.Text & " was not Found.", "Not Found", False, False)
            End If
        End If
    End Sub
    Private Sub txtFindJobNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindJobNo.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnFindJobNo.PerformClick()
        End If
    End Sub
    Private Sub txtFindJobNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindJobNo.KeyPress
        ' The keystroke is swallowed whenever AllowNumber returns True.
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtFindJobNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindJobNo.TextChanged

    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim bError As Boolean = False
        ' CheckData returns True when the data is invalid. In that case nothing is logged or
        ' written.
        bError = CheckData()
        If bError = False Then
            ' The est date change is logged only when the user edited the picker, not when
            ' navigation loaded it. The flag is then cleared.
            If bEstDateChanged = True Then
                ValueChange("Changed the EST COMP DATE from " & myOldEstCompDate & " to " & dtpEstCompDate.Value)
                bEstDateChanged = False
            End If
            ' A customer change is detected by customer number but logged using the old and new
            ' names.
            If txtCustNo.Text <> myOldCustNo Then
                ValueChange("Changed the CUSTOMER from " & myOldCustName & " to " & txtCustName.Text)
            End If
            If txtCustRef.Text <> myOldCustRef Then
                ValueChange("Changed the CUSTOMER REF from " & myOldCustRef & " to " & txtCustRef.Text)
            End If
            If txtOrderNo.Text <> myOldOrderNo Then
                ValueChange("Changed the ORDER NO from " & myOldOrderNo & " to " & txtOrderNo.Text)
            End If
            ' Each column is written by its own UpdateData call keyed on cJOBNO. Numeric ids go in
            ' unquoted, and text goes in quoted, with order-number apostrophes doubled.
            ' cDAYSTOCOMP and cPRIORITY both receive iPriority.
            UpdateData("s3CUSTSERVICE", "cREQUESTFROM", iCustNo.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cORDERNO", "'" & Replace(txtOrderNo.Text, "'", "''") & "'", "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cCUSTREF", "'" & CheckString(txtCustRef.Text) & "'", "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cCOMMTYPE", iCommType.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cREQTYPE", iReqType.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cESTJOBDATE", "'" & Format(dtpEstCompDate.Value, "MM/dd/yyyy") & "'", "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cDAYSTOCOMP", iPriority.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cPRIORITY", iPriority.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cGIVENTO", iGivenTo.ToString, "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cSTATUS", iStatus.ToString, "cJOBNO=" & txtJobNo.Text)
            ' The notes are written after the ValueChange calls above have appended their lines,
            ' so those log entries are saved in this same update.
            UpdateData("s3CUSTSERVICE", "cNOTES", "'" & CheckString(txtNotes.Text) & "'", "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cLASTUPDBY", Str(myDad.UserId), "cJOBNO=" & txtJobNo.Text)
            UpdateData("s3CUSTSERVICE", "cLASTUPDDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "cJOBNO=" & txtJobNo.Text)
            cMsgBoxOK("Ok", "The Job has been Updated.", "Success", False, False)
            ' The email address is looked up in s3STAFF by SYSID, which matches how cGIVENTO joins
            ' to s3STAFF in GetJobDetails.
            If myOriginalGivenTo <> cboxGivenTo.Text Then
                'Send Email TO New User
                Dim sEmail As String = ""
                sEmail = FixNull(GetText("EMAIL", "s3STAFF", "SYSID=" & iGivenTo.ToString, myDad).ToString)
                sEmail = CheckString(sEmail)
                SendReAssignmentEmail(sEmail, iGivenTo.ToString)
            End If
            ' After saving, the form is reset, the list is refreshed through the filter button
            ' logic, and the list tab is shown again.
            ResetData()
            ClickFilterButton()
            tcCustServLog.SelectedTab = tpNewAmend
        End If
    End Sub
    Private Sub btnNextJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextJob.Click
        Try
            ' At the last item, the next button is disabled and nothing is loaded. The catch
            ' handles an empty selection and any load error from GetJobDetails.
            If lviewData.SelectedItems(0).Index < lviewData.Items.Count - 1 Then
                lviewData.Items(lviewData.SelectedItems(0).Index + 1).Selected = True
                lviewData.Items(lviewData.SelectedItems(0).Index).Focused = True
                GetJobDetails()
                btnNextJob.Enabled = True
                btnPreviousJob.Enabled = True
                ' The label shows a 1-based position. Index 4 of 10 items gives " 5 of 10", where
                ' Str adds a leading space for positive numbers.
                lblScrollJobs.Text = Str(lviewData.SelectedItems(0).Index + 1) + " of " + lviewData.Items.Count.ToString
            Else
                btnNextJob.Enabled = False
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Loading the Job. Please contact Support.", "Error", False, False)
        End Try
    End Sub
    Private Sub btnPreviousJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviousJob.Click
        Try
            If lviewData.SelectedItems(0).Index > 0 Then
                lviewData.Items(lviewData.SelectedItems(0).Index - 1).Selected = True
                lviewData.Items(lviewData.SelectedItems(0).Index).Focused = True
                GetJobDetails()
                btnPreviousJob.Enabled = True
                btnNextJob.Enabled = True
                lblScrollJobs.Text = Str(lviewData.SelectedItems(0).Index + 1) + " of " + lviewData.Items.Count.ToString
            Else
                btnPreviousJob.Enabled = False
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Loading the Job. Please contact Support.", "Error", False, False)
        End Try
    End Sub
    Private Sub btnReOpenJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReOpenJob.Click
        ' Reopening only changes the status text and enables Update. Nothing reaches the database
        ' until Update is clicked, although the log line is appended now.
        cboxStatus.Text = "OPEN"
        btnUpdate.Enabled = True
        ValueChange("Has ReOpened the Job")
    End Sub
    Private Sub ValueChange(ByVal myMessage As String)
        Dim sAction As String = ""
        ' Each entry reads "(dd/MM/yyyy at HH:mm)-Name: message" and is added on its own line at
        ' the end of the notes.
        sAction = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")" & "-" & GetStaffName(Str(myDad.UserId)) & ": " & myMessage
        txtNotes.Text = txtNotes.Text & sAction & ControlChars.NewLine
        ' Focus is moved to the notes first because SendKeys goes to the active control. Ctrl+End
        ' then moves the caret to the newest entry.
        txtNotes.Focus()
        SendKeys.Send("^({END})")
    End Sub
    Private Sub dtpEstCompDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpEstCompDate.ValueChanged
        ' Only changes made while no job is loading count as user edits of the est date.
        If bNavigate = False Then
            bEstDateChanged = True
        End If
    End Sub
#End Region

    Private Sub CopyListInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyListInfoToolStripMenuItem.Click
        CopyListViewToClipboard(lviewData)
    End Sub

    Private Sub btnApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApprove.Click
        Dim bConfirm As Boolean
        Dim sMsg, sSubject As String
        Dim bSendCopy As Boolean = False
        ' Only a dialog result of 1 continues to send the email.
        bConfirm = cMsgBox("Yes", "No", "Continue to Send Approval Email to " & lblLoggedBy.Text & "?", "Please Confirm", False, False) = 1
        If bConfirm Then
            Try
                Dim lLoggedBy As Int64 = 0
                Dim sLoggedBy As String = ""
                Dim sEmail As String = ""
                Dim sLogDept As String = ""
                Dim sLogDeptName As String = ""
                ' The logger is traced from cLOGGEDBY to s3STAFF by USERID, then to the department
                ' id, then to the department name in s3STAFFDEPARTMENTS by SYSID. This follows the
                ' cLOGGEDBY to USERid join used in GetJobDetails.
                lLoggedBy = GetID("cLOGGEDBY", "s3CUSTSERVICE", "cJOBNO=" & txtJobNo.Text, myDad)
                sLoggedBy = lLoggedBy.ToString
                sEmail = GetText("EMAIL", "s3STAFF", "USERID=" & sLoggedBy, myDad)
                sLogDept = GetText("DEPARTMENT", "s3STAFF", "USERID=" & sLoggedBy, myDad).ToString
                sLogDeptName = GetText("DEPARTMENT", "s3STAFFDEPARTMENTS", "SYSID=" & sLogDept, myDad).ToString
                bSendCopy = False
                ' Only the COMMERCIAL department triggers the extra copy to the eCODE 9 list.
                If sLogDeptName = "COMMERCIAL" Then
                    bSendCopy = True
                End If
                sMsg = "The Change Request that you logged (" & lblDate.Text & " Job No " & txtJobNo.Text & ") has been Approved." & ControlChars.NewLine
                sMsg = sMsg & "Customer: " & txtCustName.Text & ControlChars.NewLine
                sMsg = sMsg & "Cust Ref: " & txtCustRef.Text & ControlChars.NewLine & ControlChars.NewLine
                sMsg = sMsg & txtNotes.Text
                sSubject = "Change Request Approved (SO" & txtOrderNo.Text & ")"
                ' When the logger has no email address, nothing is sent, including the copies, and
                ' the user is told why.
                If sEmail <> "" Then
                    SendEmail(cnstCustServicesEmail, sEmail, sSubject, sMsg, False, Nothing, "")
                    If bSendCopy = True Then
                        SendCopyEmail(txtOrderNo.Text, txtJobNo.Text, sMsg, sSubject)
                    End If
                    cMsgBoxOK("Ok", "Approval Email Sent.", "Success", False, False)
                Else
                    cMsgBoxOK("Ok", "The User who Logged this Job doesn't have an Email Address setup in the system.", "Email Problem", False, False)
                End If
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Sending the Email. Please contact Support.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The same subject and message are sent to every non-empty eVALUE in the eCODE 9 rows.
    ''' </summary>
    Private Sub SendCopyEmail(ByVal myOrd As String, ByVal myJobNo As String, ByVal sMsg As String, ByVal sSubject As String)
        Dim sSQL As String = ""
        Dim myDR As Recordset = New Recordset
        Dim sEmail As String = ""

        sSQL = "SELECT * FROM s3EMAILVALUES WHERE eCODE=9"
        myDR.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, Options:=-1)
        ' The RecordCount check skips MoveFirst on an empty set. The loop then walks every row
        ' until EOF.
        If myDR.RecordCount > 0 Then
            myDR.MoveFirst()
            While myDR.EOF = False
                sEmail = FixNull(myDR.Fields("eVALUE").Value)
                If sEmail <> "" Then
                    SendEmail(cnstCustServicesEmail, sEmail, sSubject, sMsg, False, Nothing, "")
                End If
                myDR.MoveNext()
            End While
        End If
        myDR.Close()

    End Sub

    Private Sub SendNotificationEmails(ByVal myOrd As String, ByVal myJobNo As String)
        Dim sSQL As String = ""
        Dim myDR As Recordset = New Recordset
        Dim sEmail As String = ""
        Dim sSubject As String = ""
        Dim sMessage As String = ""

        ' The text names the user shown in myDad.lbluser and the order number with an SO prefix.
        sMessage = myDad.lbluser.Text & " has approved a Change Request for SO" & myOrd & ". Customer Services Job No " & myJobNo & "." & ControlChars.NewLine & ControlChars.NewLine
        sMessage = sMessage & "Please confirm with Customer Services the details of the change so that any necessary action can be taken."

        ' Recipients are every non-empty eVALUE with eCODE 6, and the mail is sent from
        ' cnstOrdersEmail rather than cnstCustServicesEmail.
        sSQL = "SELECT * FROM s3EMAILVALUES WHERE eCODE=6"
        myDR.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, Options:=-1)
        If myDR.RecordCount > 0 Then
            myDR.MoveFirst()
            While myDR.EOF = False
                sEmail = FixNull(myDR.Fields("eVALUE").Value)
                If sEmail <> "" Then
                    SendEmail(cnstOrdersEmail, sEmail, "Change Request Approved (SO" & myOrd & ")", sMessage, False, Nothing, "")
                End If
                myDR.MoveNext()
            End While
        End If
        myDR.Close()

    End Sub
#End Region
End Class
