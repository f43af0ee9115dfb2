' Acts as the IT menu form: each button hosts one child form (help desk, management, maintenance
' or scheduler) as a page of tcITMain. Each child receives myDad and this form as MainForm. A
' Boolean flag per child stops a second copy being added; while it is set, the button selects the
' existing page by its title instead. A one-shot timer fills the summary labels from s3ITHELPDESK
' through ADODB queries on myDad.myConnection, then centres and shows them.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Localization
Imports System.Drawing.Imaging
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.VCalendar
Imports DevExpress.Utils

Public Class myITMenu
    Public bWeb As Boolean
    ''' <summary>
    ''' Scheduler child kept so a click on its tab can call RefreshSched; it is only assigned once
    ''' that tab has been created.
    ''' </summary>
    Public myBrotherSched As frmITSched
    Public myBrother As frmHelpdesk
    Public JumpJobNo As Integer
    ''' <summary>
    ''' Supplies myConnection for every summary query and is handed to each child as both myDad and
    ''' myMum.
    ''' </summary>
    Public myDad As frmBellerophon
    Public bhelp As Boolean
    ''' <summary>
    ''' Each of these flags is set when its tab is built and is not cleared anywhere in this class.
    ''' </summary>
    Public bITSched As Boolean
    Public bITMaint As Boolean
    Public bITmanage As Boolean
    Public bHelpDesk As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any failure while building or filling the brush is skipped silently, so painting never
        ' raises.
        On Error Resume Next
        Dim oColor As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, _
        Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        ' The base background is always painted; the gradient is drawn over it only when bRemote
        ' is False.
        If Not bRemote Then
            e.Graphics.FillRectangle(oColor, Me.ClientRectangle)
        End If

        ' A new brush is made on every paint, so it is disposed here each time.
        oColor.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frmChild As New frmHelpdesk
        If Not bHelpDesk Then
            ' A Form must stop being top level before it can be placed inside a TabPage.
            frmChild.TopLevel = False
            frmChild.Dock = DockStyle.Fill
            frmChild.Visible = True
            frmChild.myDad = myDad
            frmChild.myMum = myDad
            myBrother = frmChild
            frmChild.MainForm = Me
            bHelpDesk = True
            Dim tp As New TabPage
            tp.Controls.Add(frmChild)
            tp.ToolTipText = "Double click to close"
            tp.Text = "IT HelpDesk"
            tp.ImageIndex = 5
            tcITMain.TabPages.Add(tp)
            ' The page just added is last, so this brings it to the front.
            tcITMain.SelectedIndex = tcITMain.TabCount - 1
        Else
            ' The title must match the tp.Text given when the page was created, or no page is
            ' found.
            SelectTabPage(Me.tcITMain, "IT HelpDesk")
        End If
    End Sub

    Private Sub btnITmanage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnITmanage.Click
        Dim frmChild As New frmITmanage
        If Not bITmanage Then
            frmChild.TopLevel = False
            frmChild.Dock = DockStyle.Fill
            frmChild.Visible = True
            frmChild.myDad = myDad
            frmChild.myMum = myDad
            frmChild.MainForm = Me
            bITmanage = True
            Dim tp As New TabPage
            tp.Controls.Add(frmChild)
            tp.ToolTipText = "Double click to close"
            tp.Text = "IT HelpDesk Management"
            tp.ImageIndex = 6
            tcITMain.TabPages.Add(tp)
            tcITMain.SelectedIndex = tcITMain.TabCount - 1
            ' Called only after the form is on its page and that page is selected.
            frmChild.ITmanageStart()
        Else
            SelectTabPage(Me.tcITMain, "IT HelpDesk Management")
        End If
    End Sub
    ''' <summary>
    ''' Fills four count labels and four percentage labels. It first looks up the SYSID of the
    ''' COMPLETED status, then runs count queries against that id.
    ''' </summary>
    Public Sub CalcSummary()
        Dim rs As New ADODB.Recordset
        Dim rsStatus As New ADODB.Recordset
        Dim lName As String
        Dim lCount As Integer
        Dim parm As String
        Dim mydate As Date
        Dim cMonth As Integer
        Dim cYear As Integer
        Dim lOverdue As Integer
        Dim lOnTIme As Integer
        Dim lCompleted As Long
        Dim sSQL As String
        lName = ""
        parm = ""
        sSQL = "SELECT * FROM s3ITHELPDESK"
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' With a keyset cursor, RecordCount gives the number of rows the query returned.
        Dim lTotal As Long = rs.RecordCount
        Me.lblTot1.Text = CStr(lTotal)
        rs.Close()
        sSQL = "SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS='COMPLETED'"
        rsStatus.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' Reads the first matching status row; if no COMPLETED status exists, there is no current
        ' record to read.
        lCompleted = rsStatus.Fields("SYSID").Value
        rsStatus.Close()
        sSQL = "SELECT * FROM s3ITHELPDESK WHERE hSTATUS=" & lCompleted.ToString
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Dim lCompleted1 As Long = rs.RecordCount
        Me.lblTot2.Text = CStr(lCompleted1)
        rs.Close()
        sSQL = "SELECT * FROM s3ITHELPDESK WHERE hSTATUS<>" & lCompleted.ToString
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Dim lNotCompleted As Long = rs.RecordCount
        Me.lblTot3.Text = CStr(lNotCompleted)
        rs.Close()
        ' Each condition starts with " AND", and the leading one is stripped below to make a WHERE
        ' clause. For example, id 4 gives "WHERE hSTATUS <> 4 AND hESTJOBTIME < '<today as
        ' MM/dd/yy>'".
        lName = lName + " AND hSTATUS <> " & lCompleted.ToString
        ' The date goes in as text in MM/dd/yy form, and the database converts it for the
        ' comparison.
        lName = lName + " AND hESTJOBTIME < '" & Format(Now, "MM/dd/yy") & "'"
        If Mid$(lName, 1, 4) = " AND" Then
            parm = "WHERE " + Mid$(lName, 5, Len(lName))

        End If

        sSQL = "SELECT * FROM s3ITHELPDESK " & parm
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Dim lNotCompletedLate As Long = rs.RecordCount
        Me.lblTot4.Text = CStr(lNotCompletedLate)
        rs.Close()
        lCount = 0
        ' A completed job counts as on time when hLASTDATE is not later than hESTJOBTIME.
        sSQL = "SELECT COUNT (*) as myCount FROM s3ITHELPDESK WHERE hSTATUS=" & lCompleted.ToString
        sSQL += " AND (hLASTDATE - hESTJOBTIME <= 0)"
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        lCount = rs.Fields("myCount").Value
        ' Gives the on-time share of completed jobs, e.g. 30 of 40 gives 75.0%; it is 0 when
        ' nothing is completed, which avoids dividing by zero.
        Dim pCompleted As Decimal = If(lCompleted1 > 0, lCount / lCompleted1 * 100, 0)
        Me.lblPer1.Text = Format(pCompleted, "0.0") + "%"
        rs.Close()
        ' Gives overdue open jobs as a share of all jobs, e.g. 5 of 200 gives 2.5%.
        Dim pCompleted1 As Decimal = If(lTotal > 0, lNotCompletedLate / lTotal * 100, 0)
        Me.lblPer2.Text = Format(pCompleted1, "0.0") + "%"
        mydate = Today
        cMonth = Month(mydate)
        cYear = Year(mydate)
        ' Steps back to the previous calendar month; January wraps to December of the prior year.
        If cMonth = 1 Then
            cMonth = 12
            cYear = cYear - 1
        Else
            cMonth = cMonth - 1
        End If
        sSQL = "SELECT COUNT(*) AS myOnTime FROM s3ITHELPDESK"
        sSQL += " WHERE hSTATUS = " & lCompleted.ToString
        sSQL += " AND MONTH(hESTJOBTIME)=" & cMonth.ToString & " AND YEAR(hESTJOBTIME)=" & cYear.ToString
        sSQL += " AND hLASTDATE-hESTJOBTIME <=0"
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        lOnTIme = rs.Fields("myOnTime").Value
        rs.Close()
        sSQL = "SELECT COUNT(*) AS myOverdue FROM s3ITHELPDESK"
        sSQL += " WHERE hSTATUS = " & lCompleted.ToString
        sSQL += " AND MONTH(hESTJOBTIME)=" & cMonth.ToString & " AND YEAR(hESTJOBTIME)=" & cYear.ToString
        sSQL += " AND hLASTDATE-hESTJOBTIME >0"
        rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        lOverdue = rs.Fields("myoverdue").Value
        rs.Close()
        ' On-time and overdue jobs from last month are split by the same date test, so the two
        ' percentages add up to 100 whenever there are any; e.g. 9 and 3 give 75.0% and 25.0%.
        Dim lTotal2 As Long = lOnTIme + lOverdue
        Dim pOnTime As Decimal = If(lTotal2 > 0, lOnTIme / lTotal2 * 100, 0)
        Me.lblPer3.Text = Format(pOnTime, "0.0") + "%"
        Dim pOverdue As Decimal = If(lTotal2 > 0, lOverdue / lTotal2 * 100, 0)
        Me.lblPer4.Text = Format(pOverdue, "0.0") + "%"

    End Sub
    ''' <summary>
    ''' Runs once, because it disables the timer at the end. It centres the heading, computes the
    ''' summary, then centres and reveals every label in pCenter.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.lblHeading.Left = ((Me.pCenter.Width / 2) - (Me.lblHeading.Width / 2)) + Me.pCenter.Left
        CalcSummary()
        Dim myctl As Control
        For Each myctl In Me.pCenter.Controls
            If TypeOf myctl Is Label Then
                ' Centres each label on pCenter's width, e.g. width 400 and label 100 give 150
                ' plus pCenter.Left.
                myctl.Left = ((Me.pCenter.Width / 2) - (myctl.Width / 2)) + Me.pCenter.Left
            End If
        Next
        Me.lblHeading.Text = "** Please Remember to Close Jobs When Completed **"
        For Each myctl In Me.pCenter.Controls
            If TypeOf myctl Is Label Then
                myctl.Visible = True
            End If
        Next
        ' Stops further ticks, so the summary is not recomputed after this.
        Timer1.Enabled = False
    End Sub
    Private Sub btnITMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnITMaint.Click
        Dim frmChild As New frmITMaint
        If Not bITMaint Then
            frmChild.TopLevel = False
            frmChild.Dock = DockStyle.Fill
            frmChild.Visible = True
            frmChild.myDad = myDad
            frmChild.myMum = myDad
            frmChild.MainForm = Me
            bITMaint = True
            Dim tp As New TabPage
            tp.Controls.Add(frmChild)
            tp.ToolTipText = "Double click to close"
            tp.Text = "IT HelpDesk Maintenance"
            tp.ImageIndex = 7
            tcITMain.TabPages.Add(tp)
            tcITMain.SelectedIndex = tcITMain.TabCount - 1
            frmChild.ITmainStart()
        Else
            SelectTabPage(Me.tcITMain, "IT HelpDesk Maintenance")
        End If
    End Sub

    Private Sub tcITMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcITMain.DoubleClick
        ' The first page (index 0) can never be closed; any other page is disposed together with
        ' the form it hosts.
        If tcITMain.SelectedIndex > 0 Then
            tcITMain.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub btnITSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnITSched.Click
        Dim frmChild As New frmITSched
        If Not bITSched Then
            frmChild.TopLevel = False
            frmChild.Dock = DockStyle.Fill
            frmChild.Visible = True
            frmChild.myDad = myDad
            frmChild.myMum = myDad
            myBrotherSched = frmChild
            frmChild.MainForm = Me
            bITSched = True
            Dim tp As New TabPage
            tp.Controls.Add(frmChild)
            tp.ToolTipText = "Double click to close"
            tp.Text = "IT HelpDesk Scheduler"
            tp.ImageIndex = 9
            tcITMain.TabPages.Add(tp)
            tcITMain.SelectedIndex = tcITMain.TabCount - 1
            frmChild.InitSched()
        Else
            SelectTabPage(Me.tcITMain, "IT HelpDesk Scheduler")
        End If
    End Sub

    Private Sub tcITMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcITMain.Click
        ' TabPage.ToString returns "TabPage: {" plus the text plus "}", so only the scheduler page
        ' triggers a refresh.
        If tcITMain.SelectedTab.ToString = "TabPage: {IT HelpDesk Scheduler}" Then
            myBrotherSched.RefreshSched()
        End If
    End Sub

    ''' <summary>
    ''' Handles Load, despite its name, so the skin is applied once when the form loads.
    ''' </summary>
    Private Sub myITMenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.DoubleClick
        ' A double-click toggles Panel1 between collapsed (height 0) and 56 pixels.
        If Me.Panel1.Height > 0 Then
            Me.Panel1.Height = 0
        Else
            Me.Panel1.Height = 56
        End If
    End Sub
End Class
