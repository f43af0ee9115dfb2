''' <summary>
''' Serves as the customer services menu: each button opens a child form embedded in a new tab of
''' tcCustServMain, and a Boolean flag per form means later clicks select the existing tab by its
''' text. The summary ListView on the tab named "tpCustServMain" is filled by CalcSummary, which
''' counts s3CUSTSERVICE rows with ADODB queries on myDad's connection. CalcSummary runs on the
''' first Timer1 tick and whenever that tab is selected again. On Load the form is passed to Skin,
''' and every nested control gets a MouseHover handler that opens help.
''' </summary>
Public Class myCustServMenu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Passed to each child form as both myDad and myMum, and its myConnection is used by every
    ''' CalcSummary query.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Set only when the Log child form is created, so other code can reach that instance through
    ''' this menu.
    ''' </summary>
    Public myBrother As frmCustServLog
    Public myBrotherSched As frmCustServSched

    ''' <summary>
    ''' Paints a diagonal gradient from white to the standard colour built from stdCRed, stdCGreen
    ''' and stdCBlue, but only when bRemote is False. On Error Resume Next skips any failure in
    ''' creating or using the brush, so painting carries on.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        'Pass The Event Arguments To The Base Method
        MyBase.OnPaintBackground(e)
        'Resume Next When An Error Occurs
        On Error Resume Next
        ' Make A Gradient, White In The Top Left Corner, Fading To The Standard Colour.
        Dim MyBrush As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        'Fill The Client Rectangle With The Gradient MyBrush.
        If Not bRemote Then e.Graphics.FillRectangle(MyBrush, ClientRectangle)
        ' Releases the brush's GDI+ resources, since a new brush is made on every paint.
        MyBrush.Dispose()
    End Sub
    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Despite its name this handles Load, so Skin runs once when the form loads and not on each
    ''' activation.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Each flag is set True when its child tab is first created; while True, the matching button
    ''' only selects that tab.
    ''' </summary>
    Public bCustServLog As Boolean
    Public bCustServMaint As Boolean
    Public bCustServSched As Boolean
    Public bCustServManage As Boolean

    Private Sub btnCustServLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustServLog.Click
        Dim f As New frmCustServLog
        If bCustServLog = False Then
            ' A Form must be non-top-level before it can be added to a TabPage's Controls; Windows
            ' Forms throws otherwise.
            f.TopLevel = False
            f.Dock = DockStyle.Fill
            f.Visible = True
            f.myDad = myDad
            f.myMum = myDad
            myBrother = f
            f.MainForm = Me
            bCustServLog = True
            Dim myTP As New TabPage
            myTP.Controls.Add(f)
            myTP.ToolTipText = "Double click to close"
            myTP.Text = "Customer Services Log"
            myTP.ImageIndex = 3
            tcCustServMain.TabPages.Add(myTP)
            ' The new tab is always last, so TabCount - 1 selects it.
            tcCustServMain.SelectedIndex = tcCustServMain.TabCount - 1
            ' FormStart runs only after the child is in its tab and has its links set, so it can
            ' use myDad and MainForm.
            f.FormStart()
        Else
            ' Finds the tab by text, so this string must match the one given to myTP.Text above.
            SelectTabPage(tcCustServMain, "Customer Services Log")
        End If

    End Sub
    ''' <summary>
    ''' Index 0 is the summary tab and is never closed; other tabs are disposed together with the
    ''' child form inside them.
    ''' </summary>
    Private Sub tcCustServMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcCustServMain.DoubleClick
        If tcCustServMain.SelectedIndex > 0 Then tcCustServMain.SelectedTab.Dispose()
    End Sub
#Region "SUMMARY"
    ''' <summary>
    ''' Holds one summary row: a description and its value already formatted as text.
    ''' </summary>
    Private Structure SUMMARY
        Friend DESC As String
        Friend VALUE As String
    End Structure
    Private arrSUMMARY() As SUMMARY
    ''' <summary>
    ''' Clears the list, counts jobs with separate queries, works out percentages, fills arrSUMMARY
    ''' and adds one ListView row per entry.
    ''' </summary>
    Private Sub CalcSummary()
        lviewSummary.Items.Clear()

        Dim rsTemp As New ADODB.Recordset
        Dim rsTemp1 As New ADODB.Recordset
        Dim myID As Long
        Dim sSQL As String
        Dim sMyStatus As String = ""
        Dim sMyDate As String = ""
        Dim lTotalJobs As Long
        Dim lTotCompleted As Long
        Dim lTotNonComp As Long
        Dim lTotOverdue As Long
        Dim lonTime As Integer
        Dim odTime As Integer
        Dim myMonth As Integer
        Dim myYear As Integer
        Dim myTime As Long
        Dim ontimePer As Decimal
        Dim odTimePer As Decimal
        Dim lstmonthonTime As Decimal
        Dim lstmonthodTime As Decimal

        Dim myDate As Date

        sSQL = "SELECT * FROM s3CUSTSERVICE"
        ' A keyset cursor is used so RecordCount returns the real row count; a forward-only cursor
        ' would report -1.
        rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lTotalJobs = rsTemp.RecordCount
        rsTemp.Close()

        sSQL = "SELECT SYSID FROM s3CUSTSERVICESTATUS WHERE cSTATUS='COMPLETED'"
        rsTemp1.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        ' If no COMPLETED status row exists, reading the field fails and myID stays 0, so every
        ' later query compares cSTATUS with 0.
        Try
            myID = rsTemp1.Fields("SYSID").Value
        Catch ex As Exception
            'ignore the error as it's invalid and more than likely the first time or Administrator
        End Try
        rsTemp1.Close()

        sSQL = "SELECT * FROM s3CUSTSERVICE WHERE cSTATUS=" & myID.ToString
        rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lTotCompleted = rsTemp.RecordCount
        rsTemp.Close()

        sSQL = "SELECT * FROM s3CUSTSERVICE WHERE cSTATUS<>" & myID.ToString
        rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lTotNonComp = rsTemp.RecordCount
        rsTemp.Close()

        ' Builds the filter with a leading " AND", which is then stripped: Mid from position 5
        ' drops " AND". With myID 4 this gives "WHERE  cSTATUS <> 4 AND cESTJOBDATE < '<today as
        ' MM/dd/yy>'", meaning unfinished jobs whose estimated date is past.
        sMyStatus = sMyStatus & " AND cSTATUS <> " & myID.ToString
        sMyStatus = sMyStatus & " AND cESTJOBDATE < '" & Format(Now(), "MM/dd/yy") & "'"
        If Mid(sMyStatus, 1, 4) = " AND" Then
            sMyDate = "WHERE " & Mid(sMyStatus, 5, Len(sMyStatus))
        End If
        sSQL = "SELECT * FROM s3CUSTSERVICE " & sMyDate

        rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lTotOverdue = rsTemp.RecordCount
        rsTemp.Close()
        lonTime = 0
        ' On time means a completed job whose last update is no later than its estimated date. For
        ' example, 30 on time out of 40 completed gives 75.0%.
        sSQL = "SELECT COUNT (*) as myCount FROM s3CUSTSERVICE WHERE cSTATUS=" & myID.ToString
        sSQL = sSQL & " AND (cLASTUPDDATE - cESTJOBDATE <= 0)"
        rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lonTime = rsTemp.Fields("myCount").Value
        If lTotCompleted = 0 Then
            ontimePer = 0
        Else
            ontimePer = (lonTime / lTotCompleted) * 100
        End If
        rsTemp.Close()

        ' Overdue is measured against all jobs: 5 overdue of 50 gives 10.0%. Both zero checks
        ' avoid division by zero on an empty table.
        If lTotalJobs = 0 Then
            odTimePer = 0
        Else
            odTimePer = (lTotOverdue / lTotalJobs) * 100
        End If
        myDate = Today
        myMonth = Month(myDate)
        myYear = Year(myDate)
        ' Steps back one month, rolling January back to December of the previous year.
        If myMonth = 1 Then
            myMonth = 12
            myYear = myYear - 1
        Else
            myMonth = myMonth - 1
        End If

        ' Last month's figures only cover completed jobs whose estimated date falls in that month,
        ' split into on time and late.
        sSQL = "SELECT COUNT(*) AS myOnTime FROM s3CUSTSERVICE"
        sSQL = sSQL & " WHERE cSTATUS = " & myID.ToString
        sSQL = sSQL & " AND MONTH(cESTJOBDATE)=" & myMonth.ToString & " AND YEAR(cESTJOBDATE)=" & myYear.ToString
        sSQL = sSQL & " AND cLASTUPDDATE-cESTJOBDATE <=0"
        rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        lonTime = rsTemp.Fields("myOnTime").Value
        rsTemp.Close()

        sSQL = "SELECT COUNT(*) AS myOverdue FROM s3CUSTSERVICE"
        sSQL = sSQL & " WHERE cSTATUS = " & myID.ToString
        sSQL = sSQL & " AND MONTH(cESTJOBDATE)=" & myMonth.ToString & " AND YEAR(cESTJOBDATE)=" & myYear.ToString
        sSQL = sSQL & " AND cLASTUPDDATE-cESTJOBDATE >0"
        rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        odTime = rsTemp.Fields("myoverdue").Value
        rsTemp.Close()

        ' Both percentages share the same base, so they add up to 100: 3 on time and 1 late give
        ' 75.0% and 25.0%.
        myTime = lonTime + odTime
        If myTime = 0 Then
            lstmonthonTime = 0
        Else
            lstmonthonTime = (lonTime / myTime) * 100
        End If
        If myTime = 0 Then
            lstmonthodTime = 0
        Else
            lstmonthodTime = (odTime / myTime) * 100
        End If
        ' ReDim (7) makes eight elements, 0 to 7. The Long counts are turned into strings when
        ' they are assigned to VALUE.
        ReDim arrSUMMARY(7)
        arrSUMMARY(0).DESC = "Total Jobs"
        arrSUMMARY(0).VALUE = lTotalJobs
        arrSUMMARY(1).DESC = "Total Completed"
        arrSUMMARY(1).VALUE = lTotCompleted
        arrSUMMARY(2).DESC = "Total Not Completed"
        arrSUMMARY(2).VALUE = lTotNonComp
        arrSUMMARY(3).DESC = "Total Jobs Overdue"
        arrSUMMARY(3).VALUE = lTotOverdue
        arrSUMMARY(4).DESC = "% of Jobs Completed on Time"
        arrSUMMARY(4).VALUE = Format(ontimePer, "0.0") & "%"
        arrSUMMARY(5).DESC = "% of Jobs Overdue"
        arrSUMMARY(5).VALUE = Format(odTimePer, "0.0") & "%"
        arrSUMMARY(6).DESC = "Last Months % of Jobs Completed on Time"
        arrSUMMARY(6).VALUE = Format(lstmonthonTime, "0.0") & "%"
        arrSUMMARY(7).DESC = "Last Months % of Jobs Overdue"
        arrSUMMARY(7).VALUE = Format(lstmonthodTime, "0.0") & "%"
        Dim myPos As Short
        myPos = 0
        ' Add the summary items to the ListView.
        For myPos = 0 To 7
            AddItem(myPos)
        Next

    End Sub
    ''' <summary>
    ''' Adds one row with DESC in the first column and VALUE as its subitem.
    ''' </summary>
    Private Sub AddItem(ByVal myPos As Short)
        Dim summaryItem As New ListViewItem(arrSUMMARY(myPos).DESC)
        ' Add the values of other columns.
        summaryItem.SubItems.Add(arrSUMMARY(myPos).VALUE)

        ' Add the item to the ListView.
        lviewSummary.Items.AddRange(New System.Windows.Forms.ListViewItem() {summaryItem})
    End Sub
#End Region

    ''' <summary>
    ''' Disabling the timer after the first tick makes it a one-shot, so the summary loads once
    ''' after the form appears.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        CalcSummary()
        Timer1.Enabled = False
    End Sub

    Private Sub CopyListInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyListInfoToolStripMenuItem.Click
        CopyListViewToClipboard(lviewSummary)
    End Sub

    ''' <summary>
    ''' Same pattern as the Log button, but no reference to the maintenance form is kept on this
    ''' menu.
    ''' </summary>
    Private Sub btnCustServMaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustServMaint.Click
        Dim f As New frmCustServMaint
        If bCustServMaint = False Then
            f.TopLevel = False
            f.Dock = DockStyle.Fill
            f.Visible = True
            f.myDad = myDad
            f.myMum = myDad
            f.MainForm = Me
            bCustServMaint = True
            Dim myTP As New TabPage
            myTP.Controls.Add(f)
            myTP.ToolTipText = "Double click to close"
            myTP.Text = "Customer Services Log Maintenance"
            myTP.ImageIndex = 1
            tcCustServMain.TabPages.Add(myTP)
            tcCustServMain.SelectedIndex = tcCustServMain.TabCount - 1
            f.FormStart()
        Else
            SelectTabPage(tcCustServMain, "Customer Services Log Maintenance")
        End If
    End Sub

    ''' <summary>
    ''' The scheduler is started with InitSched rather than FormStart, and its instance is kept in
    ''' myBrotherSched.
    ''' </summary>
    Private Sub btnCustServSched_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustServSched.Click
        Dim f As New frmCustServSched
        If bCustServSched = False Then
            f.TopLevel = False
            f.Dock = DockStyle.Fill
            f.Visible = True
            f.myDad = myDad
            f.myMum = myDad
            myBrotherSched = f
            f.MainForm = Me
            bCustServSched = True
            Dim myTP As New TabPage
            myTP.Controls.Add(f)
            myTP.ToolTipText = "Double click to close"
            myTP.Text = "Customer Services Log Scheduler"
            myTP.ImageIndex = 2
            tcCustServMain.TabPages.Add(myTP)
            tcCustServMain.SelectedIndex = tcCustServMain.TabCount - 1
            f.InitSched()
        Else
            SelectTabPage(tcCustServMain, "Customer Services Log Scheduler")
        End If
    End Sub
    Private Sub btnCustServManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustServManage.Click
        Dim f As New frmCustServManage
        If bCustServManage = False Then
            f.TopLevel = False
            f.Dock = DockStyle.Fill
            f.Visible = True
            f.myDad = myDad
            f.myMum = myDad
            f.MainForm = Me
            bCustServManage = True
            Dim myTP As New TabPage
            myTP.Controls.Add(f)
            myTP.ToolTipText = "Double click to close"
            myTP.Text = "Customer Services Management"
            myTP.ImageIndex = 5
            tcCustServMain.TabPages.Add(myTP)
            tcCustServMain.SelectedIndex = tcCustServMain.TabCount - 1
            f.FormStart()
        Else
            SelectTabPage(tcCustServMain, "Customer Services Management")
        End If
    End Sub

    Private Sub tcCustServMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcCustServMain.SelectedIndexChanged
        ' Recounts the summary each time the main tab is reselected, so it shows changes made in
        ' the child tabs. The check relies on the tab's Name, not its text.
        If tcCustServMain.SelectedTab.Name = "tpCustServMain" Then CalcSummary()
    End Sub
    ''' <summary>
    ''' Uses the hovered control's Text as the help title, read late-bound through Object. It falls
    ''' back to "Help" when the control has no Text or the Text is empty, and passes the form name
    ''' and control name to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim itmx As String

        Try
            itmx = sender.text
        Catch ex As Exception
            itmx = "Help"
        End Try
        If itmx = "" Then itmx = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, itmx, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, so nested controls get the hover handler as well as
    ''' their containers.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each cont As Control In ParentCont.Controls
            If cont.Controls.Count > 0 Then ItterateControls(cont)
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' A second Load handler; it attaches the help handlers once, which is why ItterateControls is
    ''' not called anywhere else.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
