' Shows a 28-day calendar of IT help-desk jobs, filtered by assignee and status, and lists the
' jobs of one chosen day. PopSched queries each of the 28 days starting at ITSched.dStartDate,
' builds an RTF summary for each box and hands it to the ITSched control. A box click turns the
' box number into a day and fills lviewJobs with that day's jobs. Both queries build the same
' WHERE clause from cboxGivenTo and cboxStatus, whose selected indexes address arrGIVENTO and
' arrSTATUS, so the drop-down handlers must fill those arrays before a named person or status can
' be used. All queries run on myDad.myConnection, and myOldDate lets a repeated click on the same
' day skip its query.
Imports ADODB

Public Class frmITSched

    Private Structure GIVENTO
        Friend SYSID As Long
        Friend FORENAME As String
        Friend SURNAME As String
    End Structure
    ''' <summary>
    ''' Filled by PopGivenTo in the same order as the combo items, so a staff entry's SelectedIndex
    ''' is its index here. The extra slot left by ReDim sits at the position of the trailing "ALL"
    ''' item and is never read, because "ALL" is tested by text first.
    ''' </summary>
    Private arrGIVENTO() As GIVENTO
    Private Structure STATUS
        Friend SYSID As Long
        Friend hSTATUS As String
    End Structure
    ''' <summary>
    ''' Paired with cboxStatus in the same way: index i holds the status shown as item i, and "NOT
    ''' COMPLETED" is appended after them.
    ''' </summary>
    Private arrSTATUS() As STATUS
    ''' <summary>
    ''' Calendar day whose jobs are currently in lviewJobs; ITSched_boxClick skips its query when
    ''' the clicked day equals it.
    ''' </summary>
    Private myOldDate As Date
    Public MainForm As System.Windows.Forms.Form
    Public myMum As frmBellerophon
    Public myDad As frmBellerophon

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        ' Draw a LinearGradient on the form's surface
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' When bRemote is True the gradient is skipped, and only the background drawn by the base
        ' call above remains.
        If bRemote = False Then
            e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        End If
        myBrush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs on Load, not on activation, and applies Skin; frmGen_Load also handles Load.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Skin(Me)
    End Sub
    ''' <summary>
    ''' Must run after myDad is set, since every query here uses its connection.
    ''' </summary>
    Public Sub InitSched()
        Try
            ITSched.RefreshSched()
            ITSched.SelectedDate = ITSched.dStartDate

            ' Sentinel that no real clicked day can match, so the first box click always queries.
            ' Day and month are both 01, so the string converts the same under either date order.
            myOldDate = "01/01/9999"

            ' Configure ListView columns for the day's jobs
            lviewJobs.Columns.Add("Job No", 65, HorizontalAlignment.Left)
            lviewJobs.Columns.Add("Request From", 100, HorizontalAlignment.Left)
            lviewJobs.Columns.Add("Affected System", 100, HorizontalAlignment.Left)
            lviewJobs.Columns.Add("Priority", 70, HorizontalAlignment.Left)

            ' Setting Text is enough here, because both queries test these exact strings before
            ' they index the arrays.
            cboxGivenTo.Text = "ALL"
            cboxStatus.Text = "NOT COMPLETED"
            PopSched()
            ' Box 7 maps to day 1 in ITSched_boxClick, so the list opens on the jobs for
            ' dStartDate.
            Call ITSched_boxClick(7)
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Initialising Scheduler.", "Error")
        End Try
    End Sub
    ''' <summary>
    ''' Resetting myOldDate and emptying the list makes the next box click query again under the new
    ''' filter, even for the same day; the calendar itself is redrawn at once.
    ''' </summary>
    Private Sub cboxaGivenTo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxGivenTo.SelectedIndexChanged
        myOldDate = "01/01/9999"
        lviewJobs.Items.Clear()
        PopSched()
    End Sub

    Private Sub cboxaGivenTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxGivenTo.DropDown
        ' Staff are reloaded each time the list opens, so arrGIVENTO matches the items at the
        ' moment one is chosen.
        PopGivenTo(cboxGivenTo)
    End Sub

    Private Sub PopGivenTo(ByVal myCboxName As System.Windows.Forms.ComboBox)
        Try
            Dim rs As New ADODB.Recordset
            Dim sSQL As String, i As Integer, iRecs As Long, s As String
            ' Only enabled staff of the I.T. department, ordered by forename; this order sets the
            ' indexes shared by the combo and arrGIVENTO.
            sSQL = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,ENABLED FROM s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID WHERE s3STAFFDEPARTMENTS.DEPARTMENT = 'I.T.' AND ENABLED='True' ORDER BY FORENAME"
            ' A keyset cursor is used so that RecordCount gives the real row count; a forward-only
            ' ADO cursor would report -1.
            rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            iRecs = rs.RecordCount
            ' With no rows, both the combo items and arrGIVENTO are left as they were.
            If iRecs > 0 Then
                rs.MoveFirst()
                myCboxName.Items.Clear()
                ReDim arrGIVENTO(iRecs)
                For i = 0 To iRecs - 1
                    arrGIVENTO(i).SYSID = rs.Fields("SYSID").Value
                    arrGIVENTO(i).FORENAME = rs.Fields("FORENAME").Value
                    arrGIVENTO(i).SURNAME = rs.Fields("SURNAME").Value
                    s = arrGIVENTO(i).FORENAME & " " & arrGIVENTO(i).SURNAME
                    myCboxName.Items.Add(UCase(s))
                    rs.MoveNext()
                Next
                ' "ALL" goes last, so the staff entries keep indexes 0 to iRecs-1.
                myCboxName.Items.Add("ALL")
            End If
            rs.Close()
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Populating Given To Values.", "Error")
        End Try
    End Sub

    Private Sub dtpJumpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpJumpTo.ValueChanged
        ' ChangeDate moves the calendar's first day, PopSched redraws from the new dStartDate, and
        ' only then is the picked date selected.
        ITSched.ChangeDate(dtpJumpTo.Value)
        PopSched()
        ITSched.SelectedDate = dtpJumpTo.Value
    End Sub

    Private Sub frmITSched_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps the forward-month button flush with the calendar's right edge and the forward-week
        ' button just to its left.
        btnFMonth.Left = ITSched.Width - btnFMonth.Width
        btnFWeek.Left = btnFMonth.Left - btnFWeek.Width
        lblJobStats.Width = lviewJobs.Width
    End Sub

    Private Sub btnBMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBMonth.Click
        ' A 28-day step equals the 28 boxes PopSched fills, so it moves a whole page back or
        ' forward; the week buttons move seven boxes.
        ITSched.ChangeDate(ITSched.dStartDate.AddDays(-28))
        PopSched()
    End Sub

    Private Sub btnBWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBWeek.Click
        ITSched.ChangeDate(ITSched.dStartDate.AddDays(-7))
        PopSched()
    End Sub

    Private Sub btnFWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFWeek.Click
        ITSched.ChangeDate(ITSched.dStartDate.AddDays(7))
        PopSched()
    End Sub

    Private Sub btnFMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFMonth.Click
        ITSched.ChangeDate(ITSched.dStartDate.AddDays(28))
        PopSched()
    End Sub

    ''' <summary>
    ''' Each calendar box gets a job count, then one line per job. The job number is coloured by how
    ''' its estimated date relates to now, or, when viewing completed jobs, to its last update.
    ''' </summary>
    Private Sub PopSched()
        Try
            Dim rs As New ADODB.Recordset
            Dim sRtfHead As String, sBoxText As String, sSQL As String
            ' RTF Text Formatters
            Dim sFontHead As String, sColorTable As String, sFontSize As String
            Dim sStandard As String, sBlue As String, sTeal As String, sGreen As String, sOrange As String
            Dim sBold As String, sUnBold As String, sCRLF As String, iStatus As Integer
            ' END RTF Text Formatters

            Dim dDateStart As Date, dLastUpdate As Date, iDiff As Integer, iDiffNow As Integer, iDiffToday As Integer, lCount As Long
            Dim i As Integer, j As Integer

            sFontHead = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fprq2\fcharset0 Tahoma;}}"
            ' Colour table entries are 1 = (0,0,255), 2 = (128,0,0), 3 = (0,128,0) and 4 =
            ' (128,128,0). Going by the code, sGreen selects entry 2, sOrange entry 3, sTeal entry
            ' 4 and sBlue entry 1.
            sColorTable = "{\colortbl;\red0\green0\blue255;\red128\green0\blue0;\red0\green128\blue0;\red128\green128\blue0;}"
            ' \fs16 is in half-points, so the text is 8 point; \qc in sStandard centres it.
            sFontSize = "\fs16 "
            sStandard = "\uc1\qc "
            sBlue = "\cf1 "
            sTeal = "\cf4 "
            sGreen = "\cf2 "
            sOrange = "\cf3 "
            sBold = "\b "
            sUnBold = "\b0 "
            ' \par starts a new line; every job line begins with it, so the count stays alone on
            ' the first line.
            sCRLF = "\par "
            sRtfHead = sFontHead & sColorTable & sFontSize & sStandard
            dDateStart = ITSched.dStartDate
            Dim dbJob As Date
            ' Box i shows day dStartDate + (i - 1); for example, i = 8 queries dStartDate plus
            ' seven days.
            For i = 1 To 28
                Dim sWhere As String
                sWhere = ""
                ' Dates go to the database as MM/dd/yyyy string literals compared with
                ' hESTJOBTIME. A named assignee filters on the SYSID at the combo's SelectedIndex.
                If cboxGivenTo.Text = "ALL" Or cboxGivenTo.Text = "" Then sWhere = sWhere & " WHERE hESTJOBTIME='" & Format(dDateStart.AddDays(i - 1), "MM/dd/yyyy") & "'" Else sWhere = sWhere & " WHERE hGIVENTO=" & arrGIVENTO(cboxGivenTo.SelectedIndex).SYSID.ToString & " AND hESTJOBTIME='" & Format(dDateStart.AddDays(i - 1), "MM/dd/yyyy") & "'"
                If cboxStatus.Text <> "" Then
                    ' NOT COMPLETED looks up the id of the status named COMPLETED and excludes it.
                    ' If reading that id fails, the error is ignored and iStatus keeps its
                    ' previous value, which is 0 before any successful read.
                    If cboxStatus.Text = "NOT COMPLETED" Then
                        Dim rs3 As New ADODB.Recordset, sSQL3 As String

                        sSQL3 = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='COMPLETED'"
                        rs3.Open(sSQL3, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                        Try
                            iStatus = CType(rs3.Fields("SYSID").Value, Integer)
                        Catch ex As Exception

                        End Try


                        rs3.Close()
                        sWhere = sWhere & " AND hSTATUS<>" & iStatus.ToString
                    Else
                        ' Any other status filters on the id stored at the same index in
                        ' arrSTATUS.
                        iStatus = CType(arrSTATUS(cboxStatus.SelectedIndex).SYSID, Integer)
                        sWhere = sWhere & " AND hSTATUS=" & iStatus.ToString
                    End If
                End If
                sSQL = "SELECT SYSID,hESTJOBTIME,hLASTDATE FROM s3ITHELPDESK" & sWhere

                ' rs is reused for all 28 days, so it has to be closed at the end of each pass
                ' before the next Open.
                rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                lCount = rs.RecordCount

                sBoxText = sRtfHead

                ' The count is bold, and bold carries on into each job line until a \b0 is
                ' emitted.
                sBoxText = sBoxText & sBold & lCount.ToString & " Job(s)"
                For j = 1 To lCount
                    If cboxStatus.Text <> "COMPLETED" Then
                        iDiffToday = 0
                        ' Taking the Date part drops the time, so DateDiff counts whole calendar
                        ' days.
                        dbJob = CDate(rs.Fields("hESTJOBTIME").Value).Date
                        If IsDBNull(rs.Fields("hLASTDATE").Value) Then dLastUpdate = dbJob Else dLastUpdate = CDate(rs.Fields("hLASTDATE").Value).Date
                        iDiff = DateDiff(DateInterval.Day, dbJob, dLastUpdate)
                        iDiffNow = DateDiff(DateInterval.Day, dbJob, Now)

                        ' The bracketed number is the days from today to the estimated day plus
                        ' one, floored at 0: a job today shows (1), one in three days shows (4),
                        ' and yesterday or earlier shows (0).
                        iDiffToday = DateDiff(DateInterval.Day, Today, dbJob)
                        iDiffToday = iDiffToday + 1
                        If iDiffToday < 0 Then iDiffToday = 0
                        ' The three ranges do not overlap, so each job gets exactly one line. A
                        ' past estimated day gets entry 2 in bold, today up to three days ahead
                        ' gets entry 4 in bold, and four or more days ahead gets entry 3 in plain
                        ' text.
                        If iDiffNow > 0 Then
                            sBoxText = sBoxText & sGreen & sCRLF & sBold & Str(rs.Fields("SYSID").Value) & "(" & iDiffToday.ToString & ")"
                        End If
                        If iDiffNow <= 0 And iDiffNow >= -3 Then
                            sBoxText = sBoxText & sTeal & sCRLF & sBold & Str(rs.Fields("SYSID").Value) & "(" & iDiffToday.ToString & ")"
                        End If
                        If iDiffNow <= -4 Then
                            sBoxText = sBoxText & sOrange & sCRLF & sUnBold & Str(rs.Fields("SYSID").Value) & "(" & iDiffToday.ToString & ")"
                        End If
                    Else
                        iDiffToday = 0
                        ' For the COMPLETED view, iDiff is the number of days from the estimated
                        ' day to the last update, and it is 0 when hLASTDATE is null. For example,
                        ' estimated on the 10th and last updated on the 12th gives 2, which is
                        ' entry 2 in bold; the same day gives entry 4 and an earlier update gives
                        ' entry 3.
                        dbJob = CDate(rs.Fields("hESTJOBTIME").Value).Date
                        If IsDBNull(rs.Fields("hLASTDATE").Value) Then dLastUpdate = dbJob Else dLastUpdate = CDate(rs.Fields("hLASTDATE").Value).Date
                        iDiff = DateDiff(DateInterval.Day, dbJob, dLastUpdate)

                        If iDiff > 0 Then
                            sBoxText = sBoxText & sGreen & sCRLF & sBold & Str(rs.Fields("SYSID").Value)
                        End If

                        If iDiff = 0 Then
                            sBoxText = sBoxText & sTeal & sCRLF & sUnBold & Str(rs.Fields("SYSID").Value)
                        End If

                        If iDiff < 0 Then
                            sBoxText = sBoxText & sOrange & sCRLF & sUnBold & Str(rs.Fields("SYSID").Value)
                        End If
                    End If

                    rs.MoveNext()
                Next
                ' A day with no matching jobs gets empty text instead of "0 Job(s)".
                If lCount = 0 Then sBoxText = ""
                ITSched.SetBoxText(i, sBoxText)
                rs.Close()
            Next i

            ' UpdateSched is called once, after all 28 boxes have their text.
            ITSched.UpdateSched()

        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Populating Scheduler Information.", "Error")
        End Try
    End Sub

    Private Sub frmITSched_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Each cleanup step has its own Try, so a failure while clearing bITSched does not skip
        ' DelUserScreen.
        Try
            myMum.bITSched = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub cboxGivenTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxGivenTo.KeyPress
        ' stop people being able to enter text in the combo box
        e.Handled = True
    End Sub

    Private Sub cboxGivenTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxGivenTo.KeyDown
        ' stop people being able to enter text in the combo box
        e.Handled = True
    End Sub

    Private Sub cboxfStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStatus.DropDown
        ' Items are rebuilt each time the list opens: database statuses take the indexes that
        ' match arrSTATUS, and NOT COMPLETED goes last.
        cboxStatus.Items.Clear()
        PopStatus(cboxStatus)
        cboxStatus.Items.Add("NOT COMPLETED")
    End Sub
    Private Sub PopStatus(ByVal myCboxname As System.Windows.Forms.ComboBox)
        Try
            Dim rs As New ADODB.Recordset
            Dim sSQL As String, i As Integer, iRecs As Long
            sSQL = "SELECT SYSID,hSTATUS FROM s3ITHELPDESKSTATUS"
            rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            iRecs = rs.RecordCount
            ' With no statuses, arrSTATUS is left unchanged and only NOT COMPLETED is listed.
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                ReDim arrSTATUS(iRecs)
                For i = 0 To iRecs - 1
                    arrSTATUS(i).SYSID = rs.Fields("SYSID").Value
                    arrSTATUS(i).hSTATUS = rs.Fields("hSTATUS").Value

                    myCboxname.Items.Add(arrSTATUS(i).hSTATUS)
                    rs.MoveNext()
                Next
            End If
            rs.Close()
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Populating Status Values.", "Error")
        End Try
    End Sub

    Private Sub cboxStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStatus.SelectedIndexChanged
        ' Same reset as for the assignee filter, so the next box click queries again with the new
        ' status.
        myOldDate = "01/01/9999"
        lviewJobs.Items.Clear()
        PopSched()
    End Sub

    Private Sub cboxStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxStatus.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxStatus.KeyDown
        e.Handled = True
    End Sub

    Private Sub lviewJobs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewJobs.DoubleClick
        Call JumpToJob()
    End Sub
    ''' <summary>
    ''' The job number from the first column is handed to myBrother, and its View button is clicked.
    ''' If the help desk is not open, its link handler opens it first; otherwise its tab is selected
    ''' and Cancel Update is clicked before View.
    ''' </summary>
    Private Sub JumpToJob()
        Try
            If myMum.bHelpDesk = False Then
                myMum.nbiITHelp_LinkClicked(lviewJobs, Nothing)
                myMum.myBrother.myITSchedViewJob = True
                ' SelectedItems(0) throws when nothing is selected; the Catch below then shows the
                ' error message.
                myMum.myBrother.JumpJobNo = lviewJobs.SelectedItems(0).SubItems.Item(0).Text
                myMum.myBrother.btnView.PerformClick()
            Else
                Dim myIndex As Integer = -1, j As Integer
                Dim bFound As Boolean = False
                ' The scan does not stop at a match, so with several matching tabs the last one is
                ' selected; with none, nothing happens.
                For j = 0 To myMum.xtcMain.TabPages.Count - 1
                    If CType(myMum.xtcMain.TabPages.Item(j), System.Windows.Forms.Panel).ToString = "TabPage: {IT HelpDesk}" Then
                        bFound = True
                        myIndex = j
                    End If
                Next j
                If bFound = True Then
                    myMum.xtcMain.SelectedTabPageIndex = myIndex
                    myMum.myBrother.myITSchedViewJob = True
                    myMum.myBrother.JumpJobNo = lviewJobs.SelectedItems(0).SubItems.Item(0).Text
                    myMum.myBrother.btnCancelUpdate.PerformClick()
                    myMum.myBrother.btnView.PerformClick()
                End If
            End If
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Jumping to Job in IT HelpDesk.", "Error")
        End Try
    End Sub

    Private Sub btnRefreshSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSched.Click
        PopSched()
    End Sub
    ''' <summary>
    ''' Public entry point so that other forms can redraw the calendar.
    ''' </summary>
    Public Sub RefreshSched()
        PopSched()
    End Sub

#Region "ITSched Scheduler"

    ''' <summary>
    ''' Only boxes 7–13, 21–27, 35–41 and 49–55 are remapped, to days 1–7, 8–14, 15–21 and 22–28;
    ''' any other number is used unchanged. For example, box 36 becomes 16, giving dStartDate plus
    ''' 15 days.
    ''' </summary>
    Private Sub ITSched_boxClick(ByVal iBox As Integer) Handles ITSched.boxClick
        If iBox >= 7 And iBox <= 13 Then iBox = iBox - 6
        If iBox >= 21 And iBox <= 27 Then iBox = iBox - 13
        If iBox >= 35 And iBox <= 41 Then iBox = iBox - 20
        If iBox >= 49 And iBox <= 55 Then iBox = iBox - 27
        Try
            Dim dDate As Date = ITSched.dStartDate
            dDate = dDate.AddDays(iBox - 1)
            Dim dNew As Date
            ' Taking the Date part drops the time, so the check against myOldDate is by
            ' calendar day.
            dNew = dDate.Date
            ' Clicking the same day again does nothing, until a filter change resets myOldDate to
            ' the sentinel.
            If dNew <> myOldDate Then
                myOldDate = dDate.Date
                Dim rs As New ADODB.Recordset
                Dim sSQL As String, sWhere As String = ""
                Dim i As Integer

                If cboxGivenTo.Text = "ALL" Or cboxGivenTo.Text = "" Then sWhere = sWhere & "WHERE hESTJOBTIME='" & Format(dDate, "MM/dd/yyyy") & "'" Else sWhere = sWhere & "WHERE hGIVENTO=" & arrGIVENTO(cboxGivenTo.SelectedIndex).SYSID.ToString & " AND hESTJOBTIME='" & Format(dDate, "MM/dd/yyyy") & "'"
                If cboxStatus.Text <> "" Then
                    If cboxStatus.Text = "NOT COMPLETED" Then
                        Dim rs3 As New ADODB.Recordset, sSQL3 As String
                        Dim iStatus As Integer
                        sSQL3 = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='COMPLETED'"
                        rs3.Open(sSQL3, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                        Try
                            iStatus = CType(rs3.Fields("SYSID").Value, Integer)
                        Catch ex As Exception

                        End Try


                        rs3.Close()
                        sWhere = sWhere & " AND hSTATUS<>" & iStatus.ToString
                    Else
                        Dim iStatus As Integer = CType(arrSTATUS(cboxStatus.SelectedIndex).SYSID, Integer)
                        sWhere = sWhere & " AND hSTATUS=" & iStatus.ToString
                    End If
                End If
                ' The LEFT OUTER JOINs keep jobs whose requester, system or priority row is
                ' missing, and FixNull below handles the resulting null fields.
                sSQL = "SELECT HD.SYSID,SF1.FORENAME AS rfFORENAME, SF1.SURNAME AS rfSURNAME, SY.hSYSTEM, PR.hPRIORITY FROM s3ITHELPDESK HD " & _
                    "LEFT OUTER JOIN s3STAFF SF1 ON HD.hREQUESTFROM = SF1.SYSID " & _
                    "LEFT OUTER JOIN s3ITHELPDESKSYSTEM SY ON HD.hAFFECTEDSYSTEM = SY.SYSID " & _
                    "LEFT OUTER JOIN s3ITHELPDESKPRIORITY PR ON HD.hDAYSTOCOMP = PR.SYSID " & _
                    sWhere
                rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Dim lCount As Long = rs.RecordCount
                lviewJobs.Items.Clear()
                ' The label reports the chosen day and its row count even when the count is 0.
                lblJobStats.Text = Format(dDate, "ddd, dd MMM yyyy") & " has " & lCount.ToString & " job(s)"
                For i = 1 To lCount
                    ' Str puts a leading space before positive numbers, so the Job No text, and
                    ' the JumpJobNo taken from it, carry that space.
                    Dim lItem As New ListViewItem(Str(rs.Fields("SYSID").Value), 0)
                    lItem.SubItems.Add(UCase(FixNull(rs.Fields("rfFORENAME").Value)) + " " + UCase(FixNull(rs.Fields("rfSURNAME").Value)))
                    lItem.SubItems.Add(FixNull(rs.Fields("hSYSTEM").Value))
                    lItem.SubItems.Add(FixNull(rs.Fields("hPRIORITY").Value))
                    lviewJobs.Items.AddRange(New ListViewItem() {lItem})
                    rs.MoveNext()
                Next
                rs.Close()
            End If
        Catch ex As Exception
            cMsgBox("Ok", "Cancel", "Error Showing Jobs for the Day in ListView.", "Error")
        End Try
    End Sub
#End Region

    Private Sub ITSched_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ITSched.Load

    End Sub
#Region "OLD"
    ''' <summary>
    ''' Reads the hovered control's text late-bound; if that fails or is empty, "Help" is used
    ''' instead. ShowHelp then receives the form and control names.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim fHelp As String
        Try
            fHelp = sender.text
        Catch ex As Exception
            fHelp = "Help"
        End Try
        If fHelp = "" Then fHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, fHelp)
    End Sub
    ''' <summary>
    ''' Recurses into child controls before adding the handler to the container itself, so every
    ''' nested control gets the MouseHover handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctr As Control
        For Each ctr In ParentCont.Controls
            If ctr.Controls.Count > 0 Then
                ItterateControls(ctr)
            End If
            Try
                AddHandler ctr.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Second Load handler, so both the help hooks and Skin from frmBlank_Activated are applied
    ''' when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
#End Region

End Class
