' Fills the helpdesk form's job type, priority and task lists from lookup tables, works out an
' estimated completion date, shows a job sheet report and lists filtered jobs with colour-coded
' deadlines. Lookup rows are copied into the arrays arrJOBTYPE, arrPRIORITY and arrTASKS in the
' same order as the list items, so a selected index reads straight back into the array. Choosing a
' job type reloads its priorities, and choosing a priority sets the days to complete and the date
' picker. Later changes to the estimated date are written into the notes text as a dated line.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Environment
Imports System.Math
Imports System.Runtime
Imports System.String
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine




Partial Public Class frmHelpdesk
    Inherits System.Windows.Forms.Form



#Region " Windows Form Designer generated code "

#End Region



    ''' <summary>
    ''' Rebuilds the given combo box from the job type table. Array slot i holds the row shown as
    ''' item i, which PopPriority relies on when it reads arrJOBTYPE by SelectedIndex.
    ''' </summary>
    Private Sub PopJobType(ByVal myCboxName As System.Windows.Forms.ComboBox)
        Dim i, RecSetcount As Integer
        Dim CnGBR As ADODB.Recordset
        Dim strSQL As String

        Try
            'pick up the job types
            CnGBR = New ADODB.Recordset
            strSQL = "SELECT SYSID,hJOBTYPE,hTYPE FROM s3ITHELPDESKJOBTYPE"
            CnGBR.Open(strSQL, myDad.myConnection, _
            ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockOptimistic)
            RecSetcount = CnGBR.RecordCount
            ' The list is cleared before the count check, so a table with no rows leaves the list
            ' empty instead of keeping old items.
            myCboxName.Items.Clear()
            If RecSetcount > 0 Then
                CnGBR.MoveFirst()
                ReDim arrJOBTYPE(RecSetcount)
                For i = 0 To (RecSetcount - 1)
                    arrJOBTYPE(i).SYSID = CnGBR.Fields("SYSID").Value
                    arrJOBTYPE(i).hJOBTYPE = CnGBR.Fields("hJOBTYPE").Value
                    arrJOBTYPE(i).hTYPE = CnGBR.Fields("hTYPE").Value
                    myCboxName.Items.Add(Strings.Trim(arrJOBTYPE(i).hJOBTYPE))
                    CnGBR.MoveNext()
                Next
            End If
            CnGBR.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Job Type.", "Error", False, False)
        Finally
            ' Closes the recordset only if an error left it open, because the normal path has
            ' already closed it.
            If CnGBR IsNot Nothing AndAlso CnGBR.State = ADODB.ObjectStateEnum.adStateOpen Then CnGBR.Close()
        End Try


    End Sub

    Private Sub cboxJobType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxJobType.DropDown
        ' Loads the list only on the first drop-down. Later drop-downs reuse the items already
        ' there.
        If cboxJobType.Items.Count = 0 Then
            'populate
            PopJobType(cboxJobType)
        End If
    End Sub

    ''' <summary>
    ''' Loads the priorities for one job type into two parallel combo boxes, one for priority names
    ''' and one for their day counts. They are kept index for index so CalcDaysToComp can match
    ''' them.
    ''' </summary>
    Private Sub PopPriority( _
    ByVal myCboxPriority As System.Windows.Forms.ComboBox, _
    ByVal myCboxDays As System.Windows.Forms.ComboBox, _
    ByVal myCboxJobType As System.Windows.Forms.ComboBox, _
    ByVal myLabel As System.Windows.Forms.Label)
        Dim i, [ctype] As Integer
        Dim RecSetcount As Long
        Dim CnGBR As ADODB.Recordset
        Dim strSQL As String

        Try
            myCboxPriority.Items.Clear()
            myCboxDays.Items.Clear()
            'pick up the priorities associated with the selected job type
            CnGBR = New ADODB.Recordset
            ' With no job type selected, the type number is read from lblJobType. A fresh
            ' selection instead clears the shown priority and days label, since they belonged to
            ' the previous type.
            If myCboxJobType.SelectedIndex < 0 Then
                [ctype] = CInt(lblJobType.Text)
            Else
                myCboxPriority.Text = ""
                myLabel.Text = ""
                [ctype] = arrJOBTYPE(myCboxJobType.SelectedIndex).hTYPE
            End If
            ' The type is an Integer here, so only digits reach the query text.
            strSQL = "SELECT SYSID,hPRIORITY,hDAYS FROM s3ITHELPDESKPRIORITY WHERE hTYPE=" & [ctype].ToString
            CnGBR.Open(strSQL, myDad.myConnection, _
            ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockOptimistic)
            RecSetcount = CnGBR.RecordCount
            If RecSetcount > 0 Then
                CnGBR.MoveFirst()
                ReDim arrPRIORITY(RecSetcount)
                For i = 0 To (RecSetcount - 1)
                    arrPRIORITY(i).SYSID = CnGBR.Fields("SYSID").Value
                    arrPRIORITY(i).hPRIORITY = CnGBR.Fields("hPRIORITY").Value
                    arrPRIORITY(i).hDAYS = CnGBR.Fields("hDAYS").Value
                    myCboxPriority.Items.Add(arrPRIORITY(i).hPRIORITY)
                    myCboxDays.Items.Add(arrPRIORITY(i).hDAYS)
                    CnGBR.MoveNext()
                Next
            End If
            CnGBR.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Priorities.", "Error", False, False)
        End Try

    End Sub

    Private Sub cboxJobType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxJobType.SelectedIndexChanged
        PopPriority(cboxPriority, cboxDays, cboxJobType, lblDaysToComp)
    End Sub

    ''' <summary>
    ''' Sets the estimated completion date by adding the priority's working days plus two weekend
    ''' days for each full five, then moving a weekend result on to Monday. Example: 7 days from a
    ''' Monday gives 7 \ 5 = 1 week, so 7 + 2 = 9 days, landing on the next Wednesday.
    ''' </summary>
    Private Sub CalcDaysToComp( _
    ByVal MyCboxDays As System.Windows.Forms.ComboBox, _
    ByVal MyCboxPriority As System.Windows.Forms.ComboBox, _
    ByVal MyLblDaysToComp As System.Windows.Forms.Label, _
    ByVal MyDTPEstCompDate As System.Windows.Forms.DateTimePicker)
        Dim myDate As Date
        Dim mythedate As Date
        Dim weeksndays As Integer

        Try
            ' The days list was filled in the same order as the priority list, so matching the
            ' indexes picks the day count for the chosen priority.
            MyCboxDays.SelectedIndex = MyCboxPriority.SelectedIndex
            ' The amend picker counts from the job's date in lblaDate and sets myDateChanged True,
            ' so its later edits are logged. The new-job picker counts from today and turns
            ' logging off while its value is set here.
            If MyDTPEstCompDate.Name = "dtpaEstCompDate" Then
                mythedate = lblaDate.Text
                myDateChanged = True
            Else
                mythedate = Today
                myDateChanged = False
            End If
            weeksndays = CInt(MyCboxDays.Text) \ 5
            weeksndays = weeksndays * 2
            myDate = mythedate.AddDays(CInt(MyCboxDays.Text) + weeksndays)
            ' A Saturday moves two days and a Sunday one, so both land on Monday. After the
            ' Saturday move, the Sunday test no longer matches.
            If myDate.DayOfWeek = DayOfWeek.Saturday Then myDate = myDate.AddDays(2)
            If myDate.DayOfWeek = DayOfWeek.Sunday Then myDate = myDate.AddDays(1)
            MyLblDaysToComp.Text = MyCboxDays.Text
            ' Setting the value can raise dtpEstCompDate_ValueChanged, which turns myDateChanged
            ' back on. The next line then takes the computed date as the baseline for later change
            ' notes.
            MyDTPEstCompDate.Value = myDate
            myOriginalDate = MyDTPEstCompDate.Value
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Calculating Days to Complete.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxPriority_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxPriority.SelectedIndexChanged
        CalcDaysToComp(cboxDays, cboxPriority, lblDaysToComp, dtpEstCompDate)
    End Sub

    ''' <summary>
    ''' When logging is on, appends a note such as "(dd/MM/yyyy at HH:mm)-USERNAME Changed the EST
    ''' COMP DATE from old to new". It then always stores the new value as the baseline and turns
    ''' logging on, so on the new-job picker only the change made by CalcDaysToComp goes unlogged.
    ''' </summary>
    Private Sub dtpEstCompDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEstCompDate.ValueChanged
        If myDateChanged Then
            Dim myHeader As String = ""
            Dim myLine As String = ""
            myLine = "Changed the EST COMP DATE from " & Me.myOriginalDate & " to " & Me.dtpEstCompDate.Value
            myHeader = "(" & Format(Now, "dd/MM/yyyy") & " at " & Format(Now, "HH:mm") & ")-" & UCase(GetUsername()) & " " & myLine
            txtNotes.Text &= myHeader & vbCrLf
            ' Sends a Ctrl+End keystroke to whichever control has focus.
            System.Windows.Forms.SendKeys.Send("^({END})")
        End If
        Me.myOriginalDate = Me.dtpEstCompDate.Value
        Me.myDateChanged = True
    End Sub

	''' <summary>
	''' Marks the job COMPLETED and sets btnCompletedClick before running btnSave's click handler,
	''' so the save runs with the status and flag already set.
	''' </summary>
	Private Sub btnSaveClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        Me.lblStatus.Text = "COMPLETED"
        btnCompletedClick = True
        btnSave.PerformClick()
    End Sub

    Private Sub PopulateTasksLIST()
        Dim i, RecSetcount As Integer
        Dim CnGBR As ADODB.Recordset
        Dim strSQL As String

        ' The task list is loaded from the database only while the list box is empty, so repeat
        ' calls keep the existing items.
        If Me.lboxTasks.Items.Count = 0 Then
            Try
                CnGBR = New ADODB.Recordset
                strSQL = "SELECT SYSID,hTASKS FROM s3ITHELPDESKTASKS"
                CnGBR.Open(strSQL, myDad.myConnection, _
                ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)
                RecSetcount = CnGBR.RecordCount
                If RecSetcount > 0 Then
                    CnGBR.MoveFirst()
                    ReDim arrTASKS(RecSetcount)
                    For i = 0 To (RecSetcount - 1)
                        arrTASKS(i).SYSID = CnGBR.Fields("SYSID").Value
                        arrTASKS(i).hTASKS = CnGBR.Fields("hTASKS").Value
                        Me.lboxTasks.Items.Add(arrTASKS(i).hTASKS)
                        CnGBR.MoveNext()
                    Next
                End If
                CnGBR.Close()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Populating Task List.", "Error", False, False)
            End Try
        End If
	End Sub

	''' <summary>
	''' Shows the print panel and hides the others. The myPrintJob and myJobAmendMode flags each
	''' load a job number and show its report once, then are cleared. If both are set, the amend
	''' job's report is shown last.
	''' </summary>
	Private Sub btnPrintJob_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintJob.Click
        Try
            pPrintJob.Visible = True
            pNew.Visible = False
            pView.Visible = False
            pListOpts.Visible = True
            pChange.Visible = False
            If myPrintJob Then
                txtPickJob.Text = myJobNo
                btnShowJobRep.PerformClick()
                myPrintJob = False
            End If
            If myJobAmendMode Then
                txtPickJob.Text = lblaJobNo.Text
                btnShowJobRep.PerformClick()
                myJobAmendMode = False
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Printing Job Sheet.", "Error", False, False)
        End Try

    End Sub

    Private Sub btnShowJobRep_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowJobRep.Click
        Dim objRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim myselection As String
        Dim CnGBSQ As ADODB.Recordset
        Dim strSQL As String
        ' An empty job number does nothing.
        If txtPickJob.Text <> "" Then
            Try
                CnGBSQ = New ADODB.Recordset
                ' For the existence check, the job number is quoted and its single quotes are
                ' doubled.
                strSQL = "SELECT SYSID FROM s3ITHELPDESK WHERE SYSID='" & txtPickJob.Text.Replace("'", "''") & "'"
                CnGBSQ.Open(strSQL, myDad.myConnection, _
                ADODB.CursorTypeEnum.adOpenDynamic, _
                ADODB.LockTypeEnum.adLockOptimistic)
                ' A missing job shows a message and leaves the viewer as it was.
                If CnGBSQ.RecordCount < 1 Then
                    cMsgBoxOK("Ok", "Job No " & txtPickJob.Text & " was not Found.", "Report Error", False, False)
                    CnGBSQ.Close()
                    Exit Sub
                Else
                    objRpt = GetReport("ITHELPDESKJOBCARD", myDad)
                    crview1.ReportSource = objRpt
                    crview1.Zoom(1)
                    ' The selection formula uses the number unquoted. txtPickJob_KeyPress limits
                    ' typed input to digits, which keeps this a numeric comparison.
                    myselection = "{s3ITHELPDESK.SYSID} = " & txtPickJob.Text
                    crview1.SelectionFormula = myselection
                    crview1.RefreshReport()
                End If
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Showing Job CheckList.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keeps the job number box numeric. Digits and Backspace pass, Enter shows the report and is
    ''' then swallowed, and every other key is dropped.
    ''' </summary>
    Private Sub txtPickJob_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPickJob.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            'moves on to the NEXT ROUTINE - ENTER
            If Asc(e.KeyChar).ToString = 13 Then
                btnShowJobRep.PerformClick()
            End If
            'allows BACKSPACE
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The column order here must match the order in which ApplyFilter adds sub-items to each row.
    ''' </summary>
    Private Sub ListViewHeadings()
        Try
            lviewData.Columns.Clear()
            lviewData.Columns.Add("Job No", 70, HorizontalAlignment.Left)
            lviewData.Columns.Add("Days Left", 60, HorizontalAlignment.Left)
            lviewData.Columns.Add("Given To", 100, HorizontalAlignment.Left)
            lviewData.Columns.Add("Request From", 120, HorizontalAlignment.Left)
            lviewData.Columns.Add("Priority", 70, HorizontalAlignment.Left)
            lviewData.Columns.Add("Affected System", 100, HorizontalAlignment.Left)
            lviewData.Columns.Add("Notes", 100, HorizontalAlignment.Left)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating List View Headings.", "Error", False, False)
        End Try
	End Sub

    Private Sub cboxfRequestFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxfRequestFrom.DropDown
        ' Called on every drop-down, unlike the job type list, which loads only when empty.
        PopRequestFrom(cboxfRequestFrom)

    End Sub

    ''' <summary>
    ''' Lists the jobs matching mySQLFilter and sets each row's image index and text colour from how
    ''' the job stands against its estimated completion date. The filter is added after the last
    ''' join, so it must be empty or a valid clause such as WHERE or ORDER BY.
    ''' </summary>
    Private Sub ApplyFilter(ByVal mySQLFilter As String)
        Dim bVal As Integer
        Dim CnGBR As ADODB.Recordset
        Dim myDiffDays As Integer
        Dim myDiff As Integer
        Dim dDate As Date
        Dim myLaterDate As Date
        Dim arrLVItem As ListViewItem
        Dim strSQL As String
        Dim myNewDate As String
        Try
            CnGBR = New ADODB.Recordset
            bVal = 0
            Me.lviewData.SmallImageList = ImageListSmall
            ' Left outer joins keep jobs whose lookups are missing. ISNULL turns a missing name,
            ' job type, priority or estimate into an empty string.
            strSQL = "SELECT HD.SYSID, HD.hTIME, HD.hDATE, SF1.FORENAME AS rfFORENAME, SF1.SURNAME AS rfSURNAME, ST.hSYSTEMTYPE, SY.hSYSTEM, " _
            & "ISNULL(JT.hJOBTYPE, '') AS JOBTYPE, ISNULL(PR.hPRIORITY, '') AS PRIORITY, PR.hDAYS, ISNULL(HD.hESTJOBTIME, '') AS ESTJOBTIME, " _
            & "ISNULL(SF2.FORENAME, '') AS gtFORENAME, ISNULL(SF2.SURNAME, '') AS gtSURNAME, HS.hSTATUS, US.USERNAME, HD.hNOTES, JT.hTYPE, " _
            & "US1.USERNAME AS luUSERNAME, HD.hLASTDATE, HD.hLASTTIME " _
            & "FROM s3ITHELPDESK HD LEFT OUTER JOIN " _
            & "s3ITHELPDESKPRIORITY PR ON HD.hDAYSTOCOMP = PR.SYSID LEFT OUTER JOIN " _
            & "s3USER US ON HD.hLOGGEDBY = US.SYSID LEFT OUTER JOIN " _
            & "s3ITHELPDESKSTATUS HS ON HD.hSTATUS = HS.SYSID LEFT OUTER JOIN " _
            & "s3STAFF SF2 ON HD.hGIVENTO = SF2.SYSID LEFT OUTER JOIN " _
            & "s3ITHELPDESKJOBTYPE JT ON HD.hJOBTYPE = JT.SYSID LEFT OUTER JOIN " _
            & "s3ITHELPDESKSYSTEM SY ON HD.hAFFECTEDSYSTEM = SY.SYSID LEFT OUTER JOIN " _
            & "s3ITHELPDESKSYSTEMTYPE ST ON HD.hSYSTEMTYPE = ST.SYSID LEFT OUTER JOIN " _
            & "s3STAFF SF1 ON HD.hREQUESTFROM = SF1.SYSID LEFT OUTER JOIN " _
            & "s3USER US1 ON HD.hLASTUPDATEBY = US1.SYSID " & mySQLFilter
            CnGBR.Open(strSQL, myDad.myConnection, _
            ADODB.CursorTypeEnum.adOpenDynamic, _
            ADODB.LockTypeEnum.adLockOptimistic)
            Me.lviewData.Items.Clear()
            If CnGBR.RecordCount > 0 Then
                CnGBR.MoveFirst()
                Do While Not CnGBR.EOF
                    myDiffDays = 0
                    ' Formatting to a dd/MM/yyyy string and converting back drops the time part,
                    ' so day differences count whole dates.
                    dDate = Format(CnGBR.Fields("ESTJOBTIME").Value, "dd/MM/yyyy")
                    ' With no last update date, the job is compared against its own estimate,
                    ' which gives a difference of 0.
                    If IsDBNull(CnGBR.Fields("hLASTDATE").Value) Then myLaterDate = dDate Else myLaterDate = Format(CnGBR.Fields("hLASTDATE").Value, "dd/MM/yyyy")
                    myDiff = DateDiff(DateInterval.Day, dDate, myLaterDate)
                    ' For a completed job, myDiff is the days from the estimate to the last
                    ' update. A difference of 0 gives gold index 4, an earlier update gives green
                    ' 3, and a later one gives red 5.
                    If CnGBR.Fields("hSTATUS").Value = "COMPLETED" Then
                        If myDiff = 0 Then bVal = 4 'gold
                        If myDiff < 0 Then bVal = 3 'green
                        If myDiff > 0 Then bVal = 5 'red
                    End If
                    If CnGBR.Fields("hSTATUS").Value <> "COMPLETED" Then
                        ' For an open job, myDiff is the days from the estimate to now. Past the
                        ' estimate gives red 2, due within three days gives amber 1, and four or
                        ' more days away gives green 0. Example: an estimate on the 10th with
                        ' today the 8th gives -2, so amber.
                        myDiff = DateDiff(DateInterval.Day, dDate, Now)
                        If myDiff > 0 Then bVal = 2 'red
                        If myDiff <= 0 And myDiff >= -3 Then bVal = 1 'amber
                        If myDiff <= -4 Then bVal = 0 'green
                        ' Days left includes today, so that example shows 2 + 1 = 3. An overdue
                        ' job shows 0, and completed jobs keep the 0 set at the top of the loop.
                        myDiffDays = DateDiff(DateInterval.Day, Today, dDate)
                        myDiffDays += 1
                        If myDiffDays < 0 Then myDiffDays = 0
                    End If
                    ' Job numbers are padded to six digits, so 42 shows as 000042.
                    myNewDate = Format(CnGBR.Fields("SYSID").Value, "000000")
                    arrLVItem = New ListViewItem(myNewDate, bVal)
                    If bVal = 2 Or bVal = 5 Then arrLVItem.ForeColor = Color.Red
                    If bVal = 1 Then arrLVItem.ForeColor = Color.DarkOrange
                    If bVal = 0 Or bVal = 3 Then arrLVItem.ForeColor = Color.Green
                    If bVal = 4 Then arrLVItem.ForeColor = Color.Gold
                    ' Days left is padded to three digits, so 3 shows as 003.
                    arrLVItem.SubItems.Add(Format(myDiffDays, "000"))
                    arrLVItem.SubItems.Add(UCase(CnGBR.Fields("gtFORENAME").Value) + " " + UCase(CnGBR.Fields("gtSURNAME").Value))
                    arrLVItem.SubItems.Add(UCase(FixNull(CnGBR.Fields("rfFORENAME").Value)) + " " + UCase(FixNull(CnGBR.Fields("rfSURNAME").Value)))
                    arrLVItem.SubItems.Add(CnGBR.Fields("PRIORITY").Value)
                    arrLVItem.SubItems.Add(FixNull(CnGBR.Fields("hSYSTEM").Value))
                    arrLVItem.SubItems.Add(CnGBR.Fields("hNOTES").Value)
                    lviewData.Items.AddRange(New ListViewItem() {arrLVItem})
                    CnGBR.MoveNext()
                Loop

            End If
            ' The count comes from the recordset, so it is shown even when no rows were listed.
            lblRecCount.Text = CnGBR.RecordCount.ToString & " Job(s) Found"
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating List View.", "Error", False, False)
        Finally
            If CnGBR IsNot Nothing AndAlso CnGBR.State = ADODB.ObjectStateEnum.adStateOpen Then CnGBR.Close()
        End Try
	End Sub

End Class
