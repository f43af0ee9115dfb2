Imports System.Reflection
Imports DevExpress.XtraNavBar
Imports Xunit.Abstractions

' Jobs of the Analysis, Customer Services, HR & Training and I.T. groups (see ../shared/notes/jobs.md),
' each opened by clicking its link behind the trial's gate, on data a user enters.
<Collection("Helpdesk")>
Public Class AnalysisHrItJobs
    Private ReadOnly s As HelpdeskSession
    Private ReadOnly out As ITestOutputHelper

    Public Sub New(ByVal s As HelpdeskSession, ByVal out As ITestOutputHelper)
        Me.s = s
        Me.out = out
    End Sub

    Private Function Sql(ByVal text As String, ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command With {.ActiveConnection = s.Main.myConnection, .CommandText = text}
        For Each v In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
        Next
        Return cmd.Execute()
    End Function

    ' Runs a step as s.Boxes.Run does, also answering the program's error box (frmMsgBoxBigNew)
    ' and keeping what it said.
    Private Sub Run(ByVal stepToRun As Action)
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.OfType(Of frmMsgBoxBigNew)().Where(Function(x) x.Visible).ToList()
                                   ' Xvfb has no window manager to activate a shown dialog, and the box
                                   ' gives its buttons their answers only when activated.
                                   If f.Button1.Tag Is Nothing Then Invoke(f, "OnActivated", EventArgs.Empty)
                                   s.Boxes.Said.Add(f.Prompt)
                                   f.Button1.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            s.Boxes.Run(stepToRun)
        Finally
            t.Stop()
        End Try
    End Sub

    ' Clicks a link of a group the trial hides: the group becomes the active one, as its header's
    ' click makes it, and the link is clicked. The job's tab (the program keeps one of each) is
    ' closed first.
    Private Function Open(ByVal group As String, ByVal item As String) As DevExpress.XtraTab.XtraTabPage
        Dim g = s.Main.nbcMain.Groups.Cast(Of NavBarGroup)().Single(Function(x) x.Caption = group)
        Dim link = g.ItemLinks.Cast(Of NavBarItemLink)().Single(Function(l) l.Caption = item)
        s.Main.nbcMain.ActiveGroup = g
        Dim onClicked = GetType(NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        Run(Sub() onClicked.Invoke(s.Main.nbcMain, {link}))
        Return s.Main.xtcMain.SelectedTabPage
    End Function

    ' Opens a job afresh: its tab (the program keeps one of each) is closed first.
    Private Function OpenFresh(ByVal group As String, ByVal item As String, ByVal title As String) As DevExpress.XtraTab.XtraTabPage
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = title).ToList()
            p.Dispose()
        Next
        Dim page = Open(group, item)
        Assert.Equal(title, page.Text)
        Return page
    End Function

    Private Shared Sub Invoke(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        Dim t = target.GetType()
        Dim m As MethodInfo = Nothing
        While m Is Nothing
            m = t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            t = t.BaseType
        End While
        m.Invoke(target, {e})
    End Sub

    ' What the message boxes said while a step ran.
    Private Function Says(ByVal stepToRun As Action) As List(Of String)
        Dim n = s.Boxes.Said.Count
        Run(stepToRun)
        Return s.Boxes.Said.Skip(n).ToList()
    End Function

    ' A member of staff as Staff/Users saves one, in a department.
    Private Sub AddStaff(ByVal id As Integer, ByVal forename As String, ByVal surname As String, ByVal department As Integer, ByVal custServ As Boolean)
        Sql("INSERT INTO s3STAFF (SYSID, STAFFID, FORENAME, SURNAME, DEPARTMENT, ENABLED, CANSELL, CUSTSERV, EMAIL) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id, forename.ToUpper(), forename, surname, department, "True", "False", custServ.ToString(), "")
    End Sub

    ' Log Maintenance adds the communication and request types a call is logged with; a second
    ' of the same name is refused, and so is a blank one.
    <Fact>
    Public Sub LogMaintenanceAddsTypes()
        Dim f = Session.Find(Of frmCustServMaint)(OpenFresh("Customer Services", "Log Maintenance", "Customer Services Log Maintenance"))
        For Each t In {"Telephone", "Letter"}
            f.txtAddComType.Text = t
            Assert.Equal({"Add the New Communication Type?", "The New Communication Type was Added."}, Says(Sub() f.btnAddComType.PerformClick()))
        Next
        Assert.Equal({"Letter", "Telephone"}, f.lboxCom.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
        f.txtAddComType.Text = "Letter"
        Assert.Equal({"The Communication Type Already Exists. Please Check and Re-Enter."}, Says(Sub() f.btnAddComType.PerformClick()))
        f.txtReqCode.Text = "FLT"
        f.txtAddReqType.Text = "Fault"
        Assert.Equal({"Add the New Request Type?", "The New Request Type Was Added."}, Says(Sub() f.btnAddReqType.PerformClick()))
        f.txtReqCode.Text = "FLT"
        f.txtAddReqType.Text = "Other fault"
        Assert.Equal({"The Request Type Code/Description Already Exists. Please Check and Re-Enter."}, Says(Sub() f.btnAddReqType.PerformClick()))
        Assert.Equal({"FLT", "Fault"}, {f.lviewReqType.Items(0).SubItems(1).Text, f.lviewReqType.Items(0).SubItems(2).Text})
        Assert.Equal(1, f.lviewReqType.Items.Count)
    End Sub

    ' HelpDesk Maintenance adds the system types, affected systems and tasks a job is logged with;
    ' a second of the same name is refused.
    <Fact>
    Public Sub HelpDeskMaintenanceAddsLists()
        Dim f = Session.Find(Of frmITMaint)(OpenFresh("I.T.", "HelpDesk Maintenance", "I.T. HelpDesk Maintenance"))
        For Each t In {"PC", "SERVER"}
            f.txtAddSystemType.Text = t
            Assert.Equal({"The New System Type Was Added."}, Says(Sub() f.btnAddSystemType.PerformClick()))
        Next
        f.txtAddSystemType.Text = "PC"
        Assert.Equal({"The System Type Already Exists. Please Check and Re-Enter."}, Says(Sub() f.btnAddSystemType.PerformClick()))
        f.txtAddAffectedSystem.Text = "ACCOUNTS"
        Assert.Equal({"The New Affected System Was Added."}, Says(Sub() f.btnAddAffectedSystem.PerformClick()))
        f.txtAddTask.Text = "REBOOT"
        Assert.Equal({"The New Task Was Added."}, Says(Sub() f.btnAddTask.PerformClick()))
        Dim items = Function(l As ListBox) l.Items.Cast(Of Object)().Select(Function(o) CStr(o).Trim()).ToList()
        Dim types = items(f.lboxSystemType)
        Assert.Equal(1, types.Where(Function(i) i = "PC").Count())
        Assert.Contains("SERVER", types)
        Assert.Contains("ACCOUNTS", items(f.lboxAffectedSystem))
        Assert.Contains("REBOOT", items(f.lboxTasks))
    End Sub

    ' The Customer Services Log logs a call: Start New numbers the job, Save keeps what was
    ' entered and the job is listed; a call with no customer is refused.
    <Fact>
    Public Sub LogLogsACall()
        Sql("INSERT INTO s3CUSTSERVICECOMTYPE (SYSID, cCOMTYPE) VALUES (?, ?)", 910001, "Telephone")
        Sql("INSERT INTO s3CUSTSERVICEREQTYPE (SYSID, cREQCODE, cREQDESC) VALUES (?, ?, ?)", 910002, "BRK", "Breakage")
        Sql("INSERT INTO s3CUSTOMER (SYSID, CUSTOMERNO, NAME, ACCOUNTNO) VALUES (?, ?, ?, ?)", 910003, 501, "Bloggs Kitchens", "")
        AddStaff(910004, "Carol", "Service", 1, True)
        Dim f = Session.Find(Of frmCustServLog)(OpenFresh("Customer Services", "Log", "Customer Services Log"))
        Assert.Equal({"Start a New Job?"}, Says(Sub() f.btnStartNew.PerformClick()).Select(Function(m) m.Substring(m.LastIndexOf("Continue and ") + 13)))
        Dim jobNo = f.txtJobNo.Text
        Assert.Equal({"You must choose a Customer for the Job."}, Says(Sub() f.btnSave.PerformClick()))
        f.txtCustNo.Text = "501"
        f.cboxComType.Text = "Telephone"
        f.cboxReqType.Text = "Breakage"
        f.cboxPriority.Text = "HIGH"
        f.cboxGivenTo.Text = "Carol Service"
        f.txtNotes.Text = "Door hinge broken"
        Dim said = Says(Sub() f.btnSave.PerformClick())
        Assert.Equal("The Job has been Saved.", said.First())
        Dim rs = Sql("SELECT c.NAME, t.cCOMTYPE, r.cREQDESC, p.cPRIORITY, s.cSTATUS, j.cNOTES, j.cGIVENTO FROM s3CUSTSERVICE j JOIN s3CUSTOMER c ON c.SYSID = j.cREQUESTFROM JOIN s3CUSTSERVICECOMTYPE t ON t.SYSID = j.cCOMMTYPE JOIN s3CUSTSERVICEREQTYPE r ON r.SYSID = j.cREQTYPE JOIN s3CUSTSERVICEPRIORITY p ON p.SYSID = j.cPRIORITY JOIN s3CUSTSERVICESTATUS s ON s.SYSID = j.cSTATUS WHERE j.cJOBNO = ?", CInt(jobNo))
        Assert.Equal({"Bloggs Kitchens", "Telephone", "Breakage", "HIGH", "OPEN", "Door hinge broken", "910004"}, Enumerable.Range(0, 7).Select(Function(i) CStr(rs.Fields(i).Value)))
        IO.File.AppendAllText("/tmp/analysis-explore.txt", "log said " & String.Join(" / ", said) & " rows " & f.lviewData.Items.Count & " " & f.lblRecCount.Text & vbLf)
    End Sub

    ' I.T. HelpDesk logs a job: New, the boxes picked from their lists, Save; the job is kept
    ' with its ticked task; a job with a blank box is refused.
    <Fact>
    Public Sub ITHelpDeskLogsAJob()
        Sql("INSERT INTO s3STAFFDEPARTMENTS (SYSID, DEPARTMENT, DeptEnabled) VALUES (?, ?, ?)", 920001, "I.T.", "True")
        AddStaff(920002, "Ian", "Tech", 920001, False)
        Sql("INSERT INTO s3ITHELPDESKSYSTEMTYPE (SYSID, hSYSTEMTYPE) VALUES (?, ?)", 920003, "LAPTOP")
        Sql("INSERT INTO s3ITHELPDESKSYSTEM (SYSID, hSYSTEM) VALUES (?, ?)", 920004, "PAYROLL")
        Sql("INSERT INTO s3ITHELPDESKTASKS (SYSID, hTASKS) VALUES (?, ?)", 920005, "REINSTALL")
        Dim f = Session.Find(Of frmHelpdesk)(OpenFresh("I.T.", "HelpDesk", "I.T. HelpDesk"))
        Run(Sub() f.btnNew.PerformClick())
        Assert.Equal({"There is a blank box on the form. Please check and re-enter"}, Says(Sub() f.btnSave.PerformClick()))
        Dim pick = Sub(c As ComboBox, text As String)
                       Run(Sub() Invoke(c, "OnDropDown", EventArgs.Empty))
                       Run(Sub() c.SelectedIndex = c.Items.IndexOf(text))
                   End Sub
        pick(f.cboxRequestFrom, "IAN TECH")
        pick(f.cboxSystemType, "LAPTOP")
        pick(f.cboxAffectedSystem, "PAYROLL")
        pick(f.cboxJobType, "FAULT")
        pick(f.cboxPriority, "HIGH")
        pick(f.cboxGivenTo, "IAN TECH")
        f.lboxTasks.SetItemChecked(f.lboxTasks.Items.IndexOf("REINSTALL"), True)
        f.txtNotes.Text = "Will not boot"
        Dim said = Says(Sub() f.btnSave.PerformClick())
        IO.File.AppendAllText("/tmp/analysis-explore.txt", "it said " & String.Join(" / ", said) & vbLf)
        Dim rs = Sql("SELECT h.SYSID, t.hSYSTEMTYPE, a.hSYSTEM, j.hJOBTYPE, p.hPRIORITY, s.hSTATUS, h.hNOTES, h.hGIVENTO, k.hTASKS FROM s3ITHELPDESK h JOIN s3ITHELPDESKSYSTEMTYPE t ON t.SYSID = h.hSYSTEMTYPE JOIN s3ITHELPDESKSYSTEM a ON a.SYSID = h.hAFFECTEDSYSTEM JOIN s3ITHELPDESKJOBTYPE j ON j.SYSID = h.hJOBTYPE JOIN s3ITHELPDESKPRIORITY p ON p.SYSID = h.hPRIORITY JOIN s3ITHELPDESKSTATUS s ON s.SYSID = h.hSTATUS JOIN s3ITHELPDESKJOBTASKS jt ON jt.JOBID = h.SYSID JOIN s3ITHELPDESKTASKS k ON k.SYSID = jt.TASKID")
        Assert.StartsWith(Space(16) & "Click Yes to Save the Job", said(0))
        Assert.Equal("Job No " & CStr(rs.Fields(0).Value) & " was Saved.", said(1))
        Assert.Equal({"LAPTOP", "PAYROLL", "FAULT", "HIGH", "OPEN", "Will not boot", "920002", "REINSTALL"}, Enumerable.Range(1, 8).Select(Function(i) CStr(rs.Fields(i).Value)))
    End Sub

    ' A Customer Services call as the Log saves it.
    Private Sub AddCall(ByVal id As Integer, ByVal givenTo As Integer, ByVal status As String, ByVal estDate As Date)
        Sql("INSERT INTO s3CUSTSERVICE (SYSID, cJOBNO, cDATETIME, cSTATUS, cLOGGEDBY, cLASTUPDBY, cLASTUPDDATE, cGIVENTO, cESTJOBDATE, cPRIORITY) " &
            "VALUES (?, ?, ?, (SELECT SYSID FROM s3CUSTSERVICESTATUS WHERE cSTATUS = ?), 1, 1, ?, ?, ?, 1)",
            id, id, Today.ToString("MM/dd/yyyy"), status, estDate.ToString("MM/dd/yyyy"), givenTo, estDate.ToString("MM/dd/yyyy"))
    End Sub

    ' Log Management counts each Sales Office member's calls due this month: all, completed and
    ' not completed.
    <Fact>
    Public Sub LogManagementCountsEachPersonsCalls()
        Sql("INSERT INTO s3STAFFDEPARTMENTS (SYSID, DEPARTMENT, DeptEnabled) VALUES (?, ?, ?)", 930001, "SALES OFFICE", "True")
        AddStaff(930002, "Sally", "Office", 930001, True)
        Dim due = New Date(Today.Year, Today.Month, 1)
        AddCall(930003, 930002, "OPEN", due)
        AddCall(930004, 930002, "COMPLETED", due)
        Dim f = Session.Find(Of frmCustServManage)(OpenFresh("Customer Services", "Log Management", "Customer Services Log Management"))
        Assert.Empty(Says(Sub() f.btnThisMonth.PerformClick()))
        Dim row = f.lviewData.Items.Cast(Of ListViewItem)().Single(Function(r) r.SubItems(1).Text = "SALLY OFFICE")
        Assert.Equal({"002", "001", "001"}, {row.SubItems(2).Text, row.SubItems(3).Text, row.SubItems(4).Text})
    End Sub

    ' HelpDesk Management counts each I.T. member's jobs due this month: all, completed and not
    ' completed.
    <Fact>
    Public Sub HelpDeskManagementCountsEachPersonsJobs()
        Sql("INSERT INTO s3STAFFDEPARTMENTS (SYSID, DEPARTMENT, DeptEnabled) VALUES (?, ?, ?)", 940001, "I.T.", "True")
        AddStaff(940002, "Tina", "Support", 940001, False)
        Dim due = New Date(Today.Year, Today.Month, 1).ToString("MM/dd/yyyy")
        For Each j In {({"940003", "OPEN"}), ({"940004", "COMPLETED"})}
            Sql("INSERT INTO s3ITHELPDESK (SYSID, hTIME, hDATE, hREQUESTFROM, hJOBTYPE, hESTJOBTIME, hDAYSTOCOMP, hPRIORITY, hGIVENTO, hSTATUS, hLOGGEDBY, hLASTUPDATEBY, hLASTDATE, hLASTTIME) " &
                "VALUES (?, '09:00', ?, 1, 1, ?, 1, 1, 940002, (SELECT SYSID FROM s3ITHELPDESKSTATUS WHERE hSTATUS = ?), 1, 1, ?, '09:00')", j(0), due, due, j(1), due)
        Next
        Dim f = Session.Find(Of frmITmanage)(OpenFresh("I.T.", "HelpDesk Management", "I.T. HelpDesk Management"))
        Assert.Empty(Says(Sub() f.btnThisMonth.PerformClick()))
        Dim row = f.lviewData.Items.Cast(Of ListViewItem)().Single(Function(r) r.SubItems(1).Text = "TINA SUPPORT")
        Assert.Equal({"002", "001", "001"}, {row.SubItems(2).Text, row.SubItems(3).Text, row.SubItems(4).Text})
    End Sub

    Private Sub Note(ByVal text As String)
        IO.File.AppendAllText("/tmp/analysis-explore.txt", text & vbLf)
    End Sub

    <Fact>
    Public Sub ExploreHR()
        AddStaff(950001, "Harriet", "Resources", 1, False)
        AddStaff(950002, "Peter", "Payroll", 1, False)
        Dim hr = Session.Find(Of frmHRMain)(OpenFresh("HR & Training", "HR", "HR"))
        For Each b In {hr.barbttnStaff, hr.barbttnMaint, hr.barbttnSched, hr.barbttnCorr, hr.barbttnTimeAndAttendance, hr.barbttnOverview}
            Dim said As List(Of String) = Nothing
            Dim err = ""
            Try
                said = Says(Sub() b.PerformClick())
            Catch ex As Exception
                err = ex.ToString()
            End Try
            Note("HR " & b.Caption & " -> " & hr.tbMain.SelectedTabPage?.Text & " said [" & String.Join(" / ", If(said, New List(Of String))) & "] " & err)
        Next
        Dim cal = Session.Find(Of frmHRCalendar)(hr)
        Note("cal rows " & cal.gridViewStaff.RowCount)
        Try
            Dim staff = Session.Find(Of frmHRStaff)(hr)
            Run(Sub() cal.gridViewStaff.FocusedRowHandle = 0)
            Note("view said " & String.Join(" / ", Says(Sub() cal.bttnStaffView.PerformClick())) & " tab " & staff.tabStaff.SelectedTabPage.Text)
            Dim det = Session.Find(Of frmHRStaffDetail)(staff.tabStaff.SelectedTabPage)
            Note("print1 " & String.Join(" / ", Says(Sub() det.bttnInsert.PerformClick())) & " " & det.bttnInsert.Text)
            Note("print2 " & String.Join(" / ", Says(Sub() det.bttnInsert.PerformClick())) & " " & det.bttnInsert.Text)
            Run(Sub() cal.gridViewStaff.FocusedRowHandle = 1)
            Note("dbl said " & String.Join(" / ", Says(Sub() Invoke(cal.gridStaff, "OnDoubleClick", EventArgs.Empty))) & " tab " & staff.tabStaff.SelectedTabPage.Text & " n=" & staff.tabStaff.TabPages.Count)
        Catch ex As Exception
            Note("staff err " & ex.ToString())
        End Try
        Try
            Dim sched = Session.Find(Of frmHRSched)(hr)
            For Each pg In sched.tabSchedMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Concat(sched.tabSchedTraining.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)()).ToList()
                Dim tc = DirectCast(pg.Parent, DevExpress.XtraTab.XtraTabControl)
                Note("sched page " & pg.Name & " said " & String.Join(" / ", Says(Sub() tc.SelectedTabPage = pg)))
            Next
        Catch ex As Exception
            Note("sched err " & ex.ToString())
        End Try
    End Sub

    <Fact>
    Public Sub Explore()
        For Each gi In {"Analysis|Intake Analysis", "Analysis|Sales Analysis", "Analysis|Geographical Analysis", "Analysis|Performance Targets", "Analysis|Analysis Relationships",
                        "Customer Services|Log", "Customer Services|Log Maintenance", "Customer Services|Log Management", "HR & Training|HR",
                        "I.T.|HelpDesk", "I.T.|HelpDesk Maintenance", "I.T.|HelpDesk Management"}
            Dim p = gi.Split("|"c)
            Dim n = s.Boxes.Said.Count
            Dim err = ""
            Dim page As DevExpress.XtraTab.XtraTabPage = Nothing
            Try
                page = Open(p(0), p(1))
            Catch ex As Exception
                err = If(ex.InnerException, ex).ToString()
            End Try
            IO.File.AppendAllText("/tmp/analysis-explore.txt", gi & " -> " & If(page?.Text, "") & " said [" & String.Join(" / ", s.Boxes.Said.Skip(n)) & "] " & err & vbLf)
        Next
    End Sub
End Class
