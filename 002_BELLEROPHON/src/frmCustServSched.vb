' Shows a 28-day customer service job calendar in the CustServSched control and lists the jobs of
' one chosen day in lviewJobs. InitSched must be called first: it sets the control's start date,
' adds the list columns and calls PopSched, which queries s3CUSTSERVICE once per day and writes an
' RTF summary into each box, then lists the first day. The Given To and Status combos filter both
' queries; their dropdowns reload arrGIVENTO and arrSTATUS, whose indexes line up with the combo
' items, so SelectedIndex picks a SYSID. myOldDate holds the day last listed so repeated clicks on
' the same box skip the query, and every filter change resets it. Double-clicking a listed job
' opens it in the customer services log screen reached through myMum.
Option Strict Off
Option Explicit On
Imports ADODB
Public Class frmCustServSched

    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' References set from outside the form; myMum carries the bCustServSched and bCustServLog
    ''' flags and the log screen, while myDad supplies the ADO connection used by every query here.
    ''' </summary>
    Public MainForm As Form
    Public myMum As frmBellerophon
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Date whose jobs are currently listed in lviewJobs; it is set to 01/01/9999, a date no
    ''' calendar box reaches, whenever the list must be rebuilt on the next box click.
    ''' </summary>
    Private myOldDate As Date

    ''' <summary>
    ''' Paints a diagonal gradient from white to the shared standard colour behind the controls, but
    ''' only when bRemote is false; with On Error Resume Next, a drawing failure leaves the plain
    ''' base background.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(s3GBCode.stdCRed, s3GBCode.stdCGreen, s3GBCode.stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not s3GBCode.bRemote Then
            e.Graphics.FillRectangle(myBrush, Me.ClientRectangle)
        End If
        myBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Each clean-up step has its own Try so a failure in clearing the parent's open flag still
    ''' lets the user screen entry be removed.
    ''' </summary>
    Private Sub frmCustServSched_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Try
            myMum.bCustServSched = False
        Catch ex As Exception

        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Despite its name this runs on Load, applying the shared skin to the form.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        s3GBCode.Skin(Me)
    End Sub

    ''' <summary>
    ''' The order matters: the control must be refreshed and given its start date before PopSched
    ''' reads dStartDate, and the filter combos get their default texts before the first query reads
    ''' them.
    ''' </summary>
    Public Sub InitSched()

        CustServSched.RefreshSched()
        CustServSched.SelectedDate = CustServSched.dStartDate
        myOldDate = CDate("01/01/9999")

        lviewJobs.Columns.Add("Job No", 65, HorizontalAlignment.Left)
        lviewJobs.Columns.Add("Customer", 100, HorizontalAlignment.Left)
        lviewJobs.Columns.Add("Request Type", 100, HorizontalAlignment.Left)
        lviewJobs.Columns.Add("Priority", 70, HorizontalAlignment.Left)

        cboxGivenTo.Text = "ALL"
        cboxStatus.Text = "NOT COMPLETED"

        PopSched()

        ' Box 7 maps to slot 1 in ITSched_boxClick, so the list opens on the first displayed day;
        ' myOldDate was just reset, so the query always runs.
        ITSched_boxClick(7)
    End Sub
    ''' <summary>
    ''' A new staff filter invalidates both views: the sentinel date forces the next box click to
    ''' requery, and the calendar is rebuilt at once.
    ''' </summary>
    Private Sub cboxaGivenTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxGivenTo.SelectedIndexChanged

        myOldDate = CDate("01/01/9999")

        lviewJobs.Items.Clear()

        PopSched()

    End Sub
    Private Sub cboxaGivenTo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxGivenTo.DropDown
        PopGivenTo(cboxGivenTo)
    End Sub
    ''' <summary>
    ''' Fills the combo with enabled staff from the DISPATCH and SALES OFFICE departments, sorted by
    ''' forename, and mirrors each row into arrGIVENTO at the same index as its combo item; "ALL" is
    ''' appended last, after every staff entry.
    ''' </summary>
    Private Sub PopGivenTo(ByVal myCboxName As ComboBox)

        Dim myRecordset As Recordset
        Dim strSQL As String
        Dim lRecordCount As Long
        Dim p As Integer

        Try
            myRecordset = New Recordset
            strSQL = "SELECT s3STAFF.SYSID,FORENAME,SURNAME,ENABLED FROM s3STAFF LEFT OUTER JOIN s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID " & _
                        "WHERE (s3STAFFDEPARTMENTS.DEPARTMENT = 'DISPATCH' OR s3STAFFDEPARTMENTS.DEPARTMENT='SALES OFFICE') AND ENABLED='True' ORDER BY FORENAME"
            myRecordset.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            myRecordset.MoveFirst()
            lRecordCount = myRecordset.RecordCount

            Dim strAdd As String

            If lRecordCount > 0 Then

                myCboxName.Items.Clear()

                ' ReDim with the count gives count + 1 elements, so index count exists but holds
                ' no staff; it lines up with the "ALL" item, which the queries recognise by its
                ' text before indexing.
                ReDim arrGIVENTO(lRecordCount)

                For p = 0 To lRecordCount - 1

                    arrGIVENTO(p).SYSID = CType(myRecordset.Fields("SYSID").Value, Long)
                    arrGIVENTO(p).FORENAME = CType(myRecordset.Fields("FORENAME").Value, String)
                    arrGIVENTO(p).SURNAME = CType(myRecordset.Fields("SURNAME").Value, String)

                    strAdd = arrGIVENTO(p).FORENAME + " " + arrGIVENTO(p).SURNAME

                    myCboxName.Items.Add(UCase(strAdd))

                    myRecordset.MoveNext()

                Next
                myCboxName.Items.Add("ALL")

            End If

            myRecordset.Close()

        Catch ex As Exception
            s3GBCode.cMsgBox("Ok", "Cancel", "Error Populating Given To Values.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' The control is moved to the picked date first so PopSched builds the 28 boxes from it, and
    ''' only then is that date marked as selected.
    ''' </summary>
    Private Sub dtpJumpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpJumpTo.ValueChanged
        CustServSched.ChangeDate(dtpJumpTo.Value)
        PopSched()
        CustServSched.SelectedDate = dtpJumpTo.Value
    End Sub

    ''' <summary>
    ''' Keeps the two forward buttons pinned to the right edge of the calendar control and the stats
    ''' label as wide as the job list.
    ''' </summary>
    Private Sub frmITSched_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        btnFMonth.Left = CustServSched.Width - btnFMonth.Width
        btnFWeek.Left = btnFMonth.Left - btnFWeek.Width
        lblJobStats.Width = lviewJobs.Width
    End Sub

    ''' <summary>
    ''' A "month" step is 28 days, exactly the number of boxes PopSched fills, so paging never skips
    ''' or repeats a day; for example a start of 1 March moves to 1 February in a leap year.
    ''' </summary>
    Private Sub btnBMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBMonth.Click

        Dim dateRef As DateTime
        Dim lDays As Integer
        lDays = 28

        dateRef = CustServSched.dStartDate
        CustServSched.ChangeDate(dateRef.AddDays(-lDays))

        PopSched()

    End Sub

    Private Sub btnBWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBWeek.Click

        Dim dateRef As DateTime
        Dim lDays As Integer

        lDays = 7
        dateRef = CustServSched.dStartDate
        CustServSched.ChangeDate(dateRef.AddDays(-lDays))

        PopSched()

    End Sub

    Private Sub btnFWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFWeek.Click
        Dim dateRef As DateTime
        Dim lDays As Integer

        lDays = 7
        dateRef = CustServSched.dStartDate
        CustServSched.ChangeDate(dateRef.AddDays(lDays))

        PopSched()

    End Sub
    Private Sub btnFMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFMonth.Click

        Dim dateRef As DateTime
        Dim lDays As Integer
        lDays = 28
        dateRef = CustServSched.dStartDate
        CustServSched.ChangeDate(dateRef.AddDays(lDays))

        PopSched()

    End Sub

    ''' <summary>
    ''' Rebuilds all 28 calendar boxes from dStartDate: for slot n it queries jobs whose cESTJOBDATE
    ''' is dStartDate + n - 1 days, applies the current staff and status filters, and passes an RTF
    ''' string with a bold job count and one coloured line per job to SetBoxText, then calls
    ''' UpdateSched once after the loop.
    ''' </summary>
    Private Sub PopSched()
        'populate the current scheduled displayed
        Dim StartSlot As Integer
        Dim myRecordset As Recordset
        Dim strSQL As String
        Dim lRecordCount As Long

        Dim thisDate As Date
        Dim dateRef As Date
        Dim nLoop As Integer

        Dim strTemp As String

        Try

            myRecordset = New Recordset

            'build up the RTF string
            Dim strRTFDoc As String
            Dim strRTFFont As String
            Dim strRTFColor As String
            Dim strRTFAlign As String
            Dim strRTFdef As String
            Dim strRTFCRetBlue, strRTFCRetGreen, strRTFCRetMaroon, strRTFCRetRed As String
            Dim strRTFBold, strRTFCBold, strRTFNewLine As String

            strRTFdef = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fprq2\fcharset0 Tahoma;}}"
            ' Colour table indexes used by the \cfN codes below: 1 is 0,0,255, 2 is 128,0,0, 3 is
            ' 0,128,0 and 4 is 128,128,0.
            strRTFColor = "{\colortbl;\red0\green0\blue255;\red128\green0\blue0;\red0\green128\blue0;\red128\green128\blue0;}"
            strRTFFont = "\fs16 "
            strRTFAlign = "\uc1\qc "

            strRTFBold = "\b "
            strRTFCBold = "\b0 "

            ' The variable names do not follow the table: \cf2 selects 128,0,0 and \cf3 selects
            ' 0,128,0, so when changing a colour go by the index, not the name.
            strRTFCRetBlue = "\cf1 "
            strRTFCRetMaroon = "\cf4 "
            strRTFCRetGreen = "\cf2 "
            strRTFCRetRed = "\cf3 "

            strRTFNewLine = "\par "

            strRTFDoc = strRTFdef & strRTFColor & strRTFFont & strRTFAlign

            dateRef = CustServSched.dStartDate

            For StartSlot = 1 To 28
                'for each day

                strSQL = ""

                If cboxGivenTo.Text = "ALL" Or cboxGivenTo.Text = "" Then
                    ' Dates are written as MM/dd/yyyy text inside quotes, so the database must
                    ' read cESTJOBDATE in that month-first order.
                    strSQL = strSQL & " WHERE cESTJOBDATE='" & Format((dateRef.AddDays(StartSlot - 1)), "MM/dd/yyyy") & "'"
                Else
                    strSQL = strSQL & " WHERE cGIVENTO=" & arrGIVENTO(cboxGivenTo.SelectedIndex).SYSID.ToString & " AND cESTJOBDATE='" & Format((dateRef.AddDays(StartSlot - 1)), "MM/dd/yyyy") & "'"
                End If

                'add in the status WHERE clause if the status is not blank.
                If cboxStatus.Text <> "" Then

                    ' NOT COMPLETED is not a status row; it is resolved to "any status except the
                    ' SYSID of COMPLETED", looked up afresh for each day. If that read fails,
                    ' NotfStatus keeps 0 and the filter becomes cSTATUS<>0.
                    If cboxStatus.Text = "NOT COMPLETED" Then
                        Dim rstEmp As New Recordset
                        Dim strEmpSQL As String
                        Dim NotfStatus As Integer

                        strEmpSQL = "SELECT SYSID FROM s3CUSTSERVICESTATUS WHERE cSTATUS='COMPLETED'"

                        rstEmp.Open(strEmpSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


                        Try
                            NotfStatus = CType(rstEmp.Fields("SYSID").Value, Integer)
                        Catch ex As Exception

                        End Try

                        rstEmp.Close()
                        strSQL = strSQL & " AND cSTATUS<>" & NotfStatus.ToString
                    Else
                        Dim lSTATUS As Integer
                        ' For a real status the combo index equals its arrSTATUS index, because
                        ' PopStatus adds rows in the same order it fills the array.
                        lSTATUS = CType(arrSTATUS(cboxStatus.SelectedIndex).SYSID, Integer)
                        strSQL = strSQL & " AND cSTATUS=" & lSTATUS.ToString
                    End If

                End If

                strSQL = "SELECT cJOBNO,cESTJOBDATE,cLASTUPDDATE FROM s3CUSTSERVICE" & strSQL

                ' One recordset object is reused for all 28 days; it is closed at the end of each
                ' pass, which lets the next Open succeed.
                myRecordset.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                lRecordCount = myRecordset.RecordCount

                'Populate the box with as many lines of text as we need.
                strTemp = strRTFDoc

                strTemp = strTemp & strRTFBold & (lRecordCount.ToString & " Job(s)")

                For nLoop = 1 To lRecordCount

                    ' Outside the COMPLETED view each job shows a number in brackets: the days
                    ' from today to its estimated date plus one, never below 0. For example a job
                    ' due in two days shows (3), and a job due yesterday shows (0).
                    If cboxStatus.Text <> "COMPLETED" Then

                        Dim iDayDif As Integer

                        iDayDif = 0

                        ' Taking the Date part drops the time of day, whatever the culture's date
                        ' order.
                        thisDate = CDate(myRecordset.Fields("cESTJOBDATE").Value).Date

                        Dim iDayDiff, iDayDifNow As Integer

                        Dim myLastUpdDate As Date

                        myLastUpdDate = CDate(myRecordset.Fields("cLASTUPDDATE").Value).Date

                        'compare last update to current date and get day difference

                        iDayDiff = DateDiff(DateInterval.Day, thisDate, (myLastUpdDate))

                        ' Uses Now rather than Today, so the time of day enters the count; a
                        ' positive value means the estimated date is already past, and that
                        ' decides the colour.
                        iDayDifNow = DateDiff(DateInterval.Day, thisDate, (Now()))

                        iDayDif = DateDiff(DateInterval.Day, Today(), thisDate)

                        iDayDif = iDayDif + 1

                        If iDayDif < 0 Then iDayDif = 0

                        ' Past-due jobs use \cf2 bold, jobs from today up to about three days
                        ' ahead use \cf4 bold, and later jobs use \cf3 in normal weight.
                        If iDayDifNow > 0 Then strTemp = strTemp & strRTFCRetGreen & strRTFNewLine & strRTFBold & Str(myRecordset.Fields("cJOBNO").Value) & "(" & iDayDif.ToString & ")"
                        If iDayDifNow <= 0 And iDayDifNow >= -3 Then strTemp = strTemp & strRTFCRetMaroon & strRTFNewLine & strRTFBold & Str(myRecordset.Fields("cJOBNO").Value) & "(" & iDayDif.ToString & ")"
                        If iDayDifNow <= -4 Then strTemp = strTemp & strRTFCRetRed & strRTFNewLine & strRTFCBold & Str(myRecordset.Fields("cJOBNO").Value) & "(" & iDayDif.ToString & ")"

                    Else

                        Dim iDayDif As Integer
                        Dim myLastUpdDate As Date

                        iDayDif = 0

                        thisDate = CDate(myRecordset.Fields("cESTJOBDATE").Value).Date
                        myLastUpdDate = CDate(myRecordset.Fields("cLASTUPDDATE").Value).Date

                        ' In the COMPLETED view the colour compares the last update date with the
                        ' estimated date: a later update gives \cf2 bold, the same day gives \cf4
                        ' and an earlier update gives \cf3, both in normal weight, and no day
                        ' count is shown.
                        iDayDif = DateDiff(DateInterval.Day, thisDate, (myLastUpdDate))

                        If iDayDif > 0 Then
                            strTemp = strTemp & strRTFCRetGreen & strRTFNewLine & strRTFBold & Str(myRecordset.Fields("cJOBNO").Value)
                        ElseIf iDayDif = 0 Then
                            strTemp = strTemp & strRTFCRetMaroon & strRTFNewLine & strRTFCBold & Str(myRecordset.Fields("cJOBNO").Value)
                        ElseIf iDayDif < 0 Then
                            strTemp = strTemp & strRTFCRetRed & strRTFNewLine & strRTFCBold & Str(myRecordset.Fields("cJOBNO").Value)
                        End If

                    End If

                    myRecordset.MoveNext()

                Next

                ' A day with no jobs gets an empty string instead of "0 Job(s)", leaving its box
                ' blank.
                If lRecordCount = 0 Then strTemp = ""

                CustServSched.SetBoxText(StartSlot, strTemp)

                myRecordset.Close()

            Next
            CustServSched.UpdateSched()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Scheduler Information.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Blocking all key input means the text can only change by picking from the list, so
    ''' SelectedIndex always matches an arrGIVENTO entry or "ALL".
    ''' </summary>
    Private Sub cboxGivenTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxGivenTo.KeyPress
        e.Handled = True
    End Sub

    Private Sub cboxGivenTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxGivenTo.KeyDown
        e.Handled = True
    End Sub

    'enq dropdown
    Private Sub cboxfStatus_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStatus.DropDown
        ' PopStatus only adds items, so the combo is cleared first; NOT COMPLETED is added after
        ' the status rows so it never shifts their indexes away from arrSTATUS.
        cboxStatus.Items.Clear()
        PopStatus(cboxStatus)
        cboxStatus.Items.Add("NOT COMPLETED")
    End Sub
    Private Sub PopStatus(ByVal myCboxname As ComboBox)
        Dim myRecordset As Recordset
        Dim strSQL As String
        Dim lRecordCount As Long
        Dim p As Integer

        Try
            myRecordset = New Recordset
            strSQL = "SELECT SYSID,cSTATUS FROM s3CUSTSERVICESTATUS"
            myRecordset.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            lRecordCount = myRecordset.RecordCount

            ' MoveFirst and the array rebuild run only when rows exist, so an empty table leaves
            ' just NOT COMPLETED in the combo.
            If myRecordset.RecordCount > 0 Then

                myRecordset.MoveFirst()

                ReDim arrSTATUS(lRecordCount)

                For p = 0 To lRecordCount - 1

                    arrSTATUS(p).SYSID = CType(myRecordset.Fields("SYSID").Value, Long)
                    arrSTATUS(p).hSTATUS = CType(myRecordset.Fields("cSTATUS").Value, String)

                    myCboxname.Items.Add(arrSTATUS(p).hSTATUS)

                    myRecordset.MoveNext()

                Next 'p

            End If

            myRecordset.Close()

        Catch ex As Exception
            s3GBCode.cMsgBox("Ok", "Cancel", "Error Populating Status Values.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxStatus.SelectedIndexChanged
        myOldDate = CDate("01/01/9999")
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
        JumpToJob()

    End Sub

    ''' <summary>
    ''' Needs a selected row in lviewJobs, since SelectedItems(0) is read. If the log screen is not
    ''' open, it is opened through the parent's link handler; otherwise its tab is found by the text
    ''' ToString gives and brought forward. In both cases the job number is searched, the first
    ''' result row is selected and its details are loaded.
    ''' </summary>
    Private Sub JumpToJob()
        If myMum.bCustServLog = False Then
            ' Load the Custserv screen
            myMum.nbiCustServLog_LinkClicked(lviewJobs, Nothing)
            myMum.myBrotherCustServ.txtFindJobNo.Text = lviewJobs.SelectedItems(0).SubItems(0).Text
            myMum.myBrotherCustServ.btnFindJobNo.PerformClick()
            myMum.myBrotherCustServ.lviewData.Items(0).Selected = True
            myMum.myBrotherCustServ.GetJobDetails()
        Else
            ' see which tab it's on and select it
            Dim bDone As Boolean = False
            Dim i, j As Integer
            bDone = False
            ' The loop does not stop at a match, so if several tabs match, the last one is chosen.
            For i = 0 To myMum.xtcMain.TabPages.Count - 1
                If myMum.xtcMain.TabPages(i).ToString() = "TabPage: {Customer Services Log}" Then
                    bDone = True
                    j = i
                End If
            Next i
            If bDone = True Then
                myMum.xtcMain.SelectedTabPageIndex = j
                myMum.myBrotherCustServ.txtFindJobNo.Text = lviewJobs.SelectedItems(0).SubItems(0).Text
                myMum.myBrotherCustServ.btnFindJobNo.PerformClick()
                myMum.myBrotherCustServ.lviewData.Items(0).Selected = True
                myMum.myBrotherCustServ.GetJobDetails()
            End If
        End If
    End Sub

    Private Sub btnRefreshSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSched.Click
        PopSched()

    End Sub

    ''' <summary>
    ''' Public entry that lets other screens rebuild the calendar with the current filters.
    ''' </summary>
    Public Sub RefreshSched()
        PopSched()
    End Sub
    ''' <summary>
    ''' Maps a clicked box number onto a day slot 1 to 28: rows 7-13, 21-27, 35-41 and 49-55 become
    ''' 1-7, 8-14, 15-21 and 22-28. For example box 23 becomes 10, the tenth day from dStartDate.
    ''' </summary>
    Private Sub ITSched_boxClick(ByVal iBox As Integer) Handles CustServSched.boxClick
        'Populate the list box with the details of the items in the selected square.

        If (iBox >= 7 And iBox <= 13) Then iBox = iBox - 6
        If (iBox >= 21 And iBox <= 27) Then iBox = iBox - 13
        If (iBox >= 35 And iBox <= 41) Then iBox = iBox - 20
        If (iBox >= 49 And iBox <= 55) Then iBox = iBox - 27

        Dim dateRef As DateTime


        dateRef = CustServSched.dStartDate.AddDays(iBox - 1)

        Dim thisdate As Date = dateRef.Date

        ' Clicking the day already listed does nothing, which saves a query; filter changes reset
        ' myOldDate so the same day is listed again under the new filter.
        If thisdate = myOldDate Then Exit Sub

        myOldDate = dateRef.Date
        Dim myRecordset As Recordset
        Dim strSQL As String
        Dim lRecordCount As Long

        myRecordset = New Recordset

        strSQL = ""
        If cboxGivenTo.Text = "ALL" Or cboxGivenTo.Text = "" Then
            strSQL = strSQL & "WHERE cESTJOBDATE='" & Format((dateRef), "MM/dd/yyyy") & "'"
        Else
            ' Builds the same WHERE clause as PopSched for a single date, so the list and the
            ' calendar box always count the same jobs.
            strSQL = strSQL & "WHERE cGIVENTO=" & arrGIVENTO(cboxGivenTo.SelectedIndex).SYSID.ToString & " AND cESTJOBDATE='" & Format((dateRef), "MM/dd/yyyy") & "'"
        End If

        If cboxStatus.Text <> "" Then

            If cboxStatus.Text = "NOT COMPLETED" Then
                Dim rstEmp As New Recordset
                Dim strEmpSQL As String
                Dim NotfStatus As Integer

                strEmpSQL = "SELECT SYSID FROM s3CUSTSERVICESTATUS WHERE cSTATUS='COMPLETED'"

                rstEmp.Open(strEmpSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                Try
                    NotfStatus = CType(rstEmp.Fields("SYSID").Value, Integer)
                Catch ex As Exception

                End Try

                rstEmp.Close()
                strSQL = strSQL & " AND cSTATUS<>" & NotfStatus.ToString
            Else
                Dim lSTATUS As Integer
                lSTATUS = CType(arrSTATUS(cboxStatus.SelectedIndex).SYSID, Integer)
                strSQL = strSQL & " AND cSTATUS=" & lSTATUS.ToString
            End If

        End If

        ' Left outer joins keep jobs that lack a request type, customer or priority; FixNull below
        ' handles the resulting empty columns.
        strSQL = "SELECT CS.cJOBNO, CUST.NAME, RT.cREQDESC, PR.cPRIORITY FROM s3CUSTSERVICE AS CS" & _
                 " LEFT OUTER JOIN s3CUSTSERVICEREQTYPE AS RT ON CS.cREQTYPE = RT.SYSID" & _
                 " LEFT OUTER JOIN s3CUSTOMER AS CUST ON CS.cREQUESTFROM = CUST.SYSID" & _
                 " LEFT OUTER JOIN s3CUSTSERVICEPRIORITY AS PR ON CS.cDAYSTOCOMP = PR.SYSID " & _
                 strSQL

        myRecordset.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        lRecordCount = myRecordset.RecordCount
        lviewJobs.Items.Clear()

        ' The label states the day and the job count even when the count is zero, so an empty list
        ' still shows which day was picked.
        lblJobStats.Text = Format((dateRef), "ddd, dd MMM yyyy") + " has " + lRecordCount.ToString + " job(s)"

        Dim nLoop As Integer

        For nLoop = 1 To lRecordCount

            ' Job number goes into the first column, which JumpToJob later reads as SubItems(0).
            Dim thisitem As New ListViewItem(Str(myRecordset.Fields("cJOBNO").Value), 0)

            thisitem.SubItems.Add(s3GBCode.FixNull(myRecordset.Fields("NAME").Value))
            thisitem.SubItems.Add(s3GBCode.FixNull(myRecordset.Fields("cREQDESC").Value))

            thisitem.SubItems.Add(s3GBCode.FixNull(myRecordset.Fields("cPRIORITY").Value))
            lviewJobs.Items.AddRange(New ListViewItem() {thisitem})
            myRecordset.MoveNext()

        Next

        myRecordset.Close()


    End Sub

    Private Sub ITSched_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustServSched.Load

    End Sub

    Private Sub lviewJobs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewJobs.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Shows help for the control under the mouse, using its text as the title. The text is read
    ''' late-bound, so controls without a Text property, or with empty text, fall back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim myStr As String

        Try
            myStr = sender.text
        Catch ex As Exception
            myStr = "Help"
        End Try

        If myStr = "" Then myStr = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myStr, Nothing)


    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth first, attaching DoHelp to the MouseHover of every nested
    ''' control, not only the form's direct children.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim myControl As Control

        For Each myControl In ParentCont.Controls
            If myControl.Controls.Count > 0 Then ItterateControls(myControl)
            Try
                AddHandler myControl.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception

            End Try
        Next

    End Sub

    ''' <summary>
    ''' A second Load handler alongside the skin one; it wires hover help once all designer controls
    ''' exist.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ' status stuff
    Private Structure STATUS
        Friend SYSID As Long
        Friend hSTATUS As String
    End Structure
    Private arrSTATUS() As STATUS

    ' given to stuff
    Private Structure GIVENTO
        Friend SYSID As Long
        Friend FORENAME As String
        Friend SURNAME As String
    End Structure
    Private arrGIVENTO() As GIVENTO

End Class
