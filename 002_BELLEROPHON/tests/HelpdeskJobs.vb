Imports System.Reflection

' Jobs of the Help Desk trial's menu (see ../shared/notes/jobs.md), each opened as a user opens it:
' the User Options, Reporting and Help Desk groups, the application menu and the main window's own.
Public Class HelpdeskJobs
    Implements IClassFixture(Of HelpdeskSession)
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    Private Function Sql(ByVal text As String, ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command With {.ActiveConnection = s.Main.myConnection, .CommandText = text}
        For Each v In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
        Next
        Return cmd.Execute()
    End Function

    ' Opens a job afresh: its tab (the program keeps one of each) is closed first.
    Private Function OpenFresh(ByVal group As String, ByVal item As String) As DevExpress.XtraTab.XtraTabPage
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = item).ToList()
            p.Dispose()
        Next
        Dim page = s.Open(group, item)
        Assert.Equal(item, page.Text)
        Return page
    End Function

    Private Shared Sub Invoke(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ' The trial shows User Options (less My CRM Alerts, My Shortcuts, Help Me), Reporting (less Show
    ' Reports) and Help Desk with its Customers; the licence hides every other group.
    <Fact>
    Public Sub TrialShowsItsOwnGroupsAndItems()
        Dim shown = Function(t As Type) s.Main.nbcMain.Controls.OfType(Of Control)().Where(Function(c) c.GetType() Is t AndAlso c.Visible).Select(Function(c) c.Text).ToList()
        Assert.Equal({"User Options", "Reporting", "Help Desk"}, shown(GetType(Button)))
        Dim items = {"User Options", "Reporting", "Help Desk"}.SelectMany(Function(g)
                                                                              s.Boxes.Run(Sub() s.Main.nbcMain.Controls.OfType(Of Button)().Single(Function(b) b.Text = g).PerformClick())
                                                                              Return shown(GetType(LinkLabel))
                                                                          End Function)
        Assert.Equal({"My Customisation", "My System Alerts", "My User Interaction", "Report Creation Tool", "Help Desk", "Customers"}, items)
    End Sub

    ' My Customisation shows the user's default printers and saves the skin picked for the menus.
    <Fact>
    Public Sub MyCustomisationSavesThePickedSkin()
        Dim f = Session.Find(Of frmCustom)(OpenFresh("User Options", "My Customisation"))
        Assert.Equal("No default set.", f.txtDefLBLPrint.Text)
        f.cboxSysMainCol.SelectedItem = "Black"
        Assert.Equal("Black", CStr(Sql("SELECT SKINNAME FROM s3USERCUSTOM WHERE USERID = ?", s.Main.UserId).Fields("SKINNAME").Value))
        Assert.Equal("SkinNav:Black", s.Main.nbcMain.PaintStyleName)
    End Sub

    ' My System Alerts lists the unread messages the system sent the user, and puts them on its calendar.
    <Fact>
    Public Sub MySystemAlertsListsTheSystemsMessages()
        Sql("INSERT INTO s3USERMESSAGES (SYSID, USERSENTID, SENTTO, MESSAGE, mDate, mTime, bREAD) VALUES (?, ?, ?, ?, ?, ?, ?)",
            900001, 2, s.Main.UserId, "Backup finished", Today.ToString("MM/dd/yyyy"), "01/01/1900 09:30:00", "False")
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmSysAlerts)(OpenFresh("User Options", "My System Alerts"))
        Assert.Empty(s.Boxes.Said.Skip(n))   ' (the message goes on its calendar too, at its time)
        Assert.Equal(1, f.GridViewAlerts.RowCount)
        Assert.Equal("Backup finished", CStr(f.GridViewAlerts.GetRowCellValue(0, "Message")))
        Assert.Equal("System Alerts", CStr(f.GridViewAlerts.GetRowCellValue(0, "Msg From")).Trim())
    End Sub

    ' My User Interaction lists another user's message; clicking it shows it and marks it read.
    <Fact>
    Public Sub MyUserInteractionShowsAMessageAndMarksItRead()
        Sql("INSERT INTO s3USERMESSAGES (SYSID, USERSENTID, SENTTO, MESSAGE, mDate, mTime, bREAD) VALUES (?, ?, ?, ?, ?, ?, ?)",
            900002, s.Main.UserId, s.Main.UserId, "Lunch at one?", Today.ToString("MM/dd/yyyy"), "01/01/1900 11:00:00", "False")
        ' (the program keeps this tab for the session: once closed it does not open again)
        Dim f = Session.Find(Of frmUserInteraction)(s.Open("User Options", "My User Interaction"))
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())
        Assert.Equal("Messages from other users (1)", f.lblTitle.Text)
        Assert.Equal("System Administrator", CStr(f.grdMessages.Rows(0).Cells("From").Value))
        s.Boxes.Run(Sub() Invoke(f.grdMessages, "OnCellClick", New DataGridViewCellEventArgs(0, 0)))
        Assert.Equal("Lunch at one?", f.txtMessage.Text)
        Assert.True(CBool(Sql("SELECT bREAD FROM s3USERMESSAGES WHERE SYSID = ?", 900002).Fields("bREAD").Value))
    End Sub

    ' The Report Creation Tool offers the fields of agREPORTFIELDS to its formulas and totals.
    <Fact>
    Public Sub ReportCreationToolOffersTheReportFields()
        Sql("INSERT INTO agREPORTFIELDS (SYSREPORTFIELDS, sFRFIELD, sTABLE) VALUES (?, ?, ?)", 900003, "Job No", "agHELPDESKJOBS")
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        Dim fields = DirectCast(f.lookupFormulaField.Properties.DataSource, DataTable)
        Assert.Equal({"Job No"}, fields.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("sFRFIELD"))))
    End Sub

    ' Report Creation Tool: New, then Save As with a name, keeps the new report's layout in agREPORTS.
    <Fact>
    Public Sub ReportCreationToolSavesANewReport()
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        Dim tools = Session.Find(Of ToolStrip)(f.designPanel)
        Dim button = Function(caption As String) tools.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = caption)
        s.Boxes.Run(Sub() button("New").PerformClick())
        ' the Save As dialog, answered as a user does: a name, then Save
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.OfType(Of frmReportDialog)().Where(Function(x) x.Visible).ToList()
                                   t.Stop()
                                   d.txtReport.Text = "Open jobs"
                                   d.bttnAction.PerformClick()
                               Next
                           End Sub
        t.Start()
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() button("Save As").PerformClick())
        t.Stop()
        ' (the designer stand-in has no designer host, so the field list cannot be refreshed and
        ' says "There was an error refreshing the field list.")
        Assert.Equal("Report Saved Successfully", s.Boxes.Said.Last())
        Assert.DoesNotContain("There was an error saving the query to the database", s.Boxes.Said.Skip(n))
        Assert.Equal("Open jobs", f.lblReportName.Text)
        Dim rs = Sql("SELECT iREPORT, sFROM FROM agREPORTS WHERE sFILENAME = ?", "Open jobs")
        Assert.False(rs.EOF OrElse IsDBNull(rs.Fields("iREPORT").Value))
    End Sub

    ' Show Reports (hidden by the trial; opened behind the gate by its link): a report the user
    ' loaded into the report store and gave to a report group of theirs, run from Group Reports
    ' with the date pickers and a customer type, then exported from the viewer to a file.
    <Fact>
    Public Sub ShowReportsRunsAndExportsAGroupReport()
        Sql("INSERT INTO s3REPORTSTORE (SYSID, rNAME, rSYSTEM, iRUNCOUNT, rREPORT) VALUES (?, ?, 'False', 0, decode('00', 'hex'))", 900401, "Jobs by type")
        Sql("INSERT INTO agREPORTSTOREGROUPS (SYSREPORTSTOREGROUPS, vGROUPNAME) VALUES (?, ?)", 900402, "Help Desk")
        Sql("INSERT INTO agREPORTSTOREREPORTS (SYSREPORTSTOREREPORTS, iREPSTOREID, SYSREPORTSTOREGROUPS) VALUES (?, ?, ?)", 900403, 900401, 900402)
        Sql("INSERT INTO agREPORTSTOREUSERS (SYSREPORTSTOREUSERS, iUSERID, SYSREPORTSTOREGROUPS) VALUES (?, ?, ?)", 900404, s.Main.UserId, 900402)
        Dim link = s.Main.nbcMain.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup)().Single(Function(g) g.Caption = "Reporting").ItemLinks.
            Cast(Of DevExpress.XtraNavBar.NavBarItemLink)().Single(Function(l) l.Caption = "Show Reports")
        Dim n = s.Boxes.Said.Count
        Dim onClicked = GetType(DevExpress.XtraNavBar.NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() onClicked.Invoke(s.Main.nbcMain, {link}))
        Dim f = Session.Find(Of frmShowReports)(s.Main.xtcMain.SelectedTabPage)
        f.xtcReports.SelectedTabPage = f.XtraTabPage2
        f.XtraTabControl1.SelectedTabPage = f.xtpGroupReps
        f.gvGroupReports.FocusedRowHandle = 0
        Assert.Equal("Jobs by type", CStr(f.gvGroupReports.GetRowCellValue(0, "Report Name")))
        f.chkbUsePickers.Checked = True
        f.dtpFrom.DateTime = #3/1/2024#
        f.cboxCustType.Text = "TRADE"
        s.Boxes.Run(Sub() f.btnRunReport.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Jobs by type", f.xtcReports.SelectedTabPage.Text)
        Dim viewer = Session.Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(f.xtcReports.SelectedTabPage)
        Assert.Equal({"@START=03/01/2024", "@TYPE=TRADE"}, viewer.ParameterFieldInfo.Cast(Of CrystalDecisions.Shared.ParameterField)().
            Where(Function(p) p.Name <> "@END").Select(Function(p) p.Name & "=" & CStr(p.CurrentValues(0).Value)))
        Assert.Equal("1", CStr(Sql("SELECT iRUNCOUNT FROM s3REPORTSTORE WHERE SYSID = ?", 900401).Fields("iRUNCOUNT").Value))
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "Jobs by type " & Guid.NewGuid().ToString("N") & ".pdf")
        DirectCast(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, file)
        Try
            Assert.Contains("(Parameter @TYPE = TRADE) Tj", IO.File.ReadAllText(file))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ' Help Desk logs a new job as the user fills it in (New, the boxes, Add): the job is saved and
    ' listed; with no mail server set up the program says the emails could not be sent.
    <Fact>
    Public Sub HelpDeskLogsANewJob()
        Dim page = OpenFresh("Help Desk", "Help Desk")
        Dim cs = Session.Find(Of frmCustServ)(page)
        Dim jobs = Session.Find(Of frmCustServJobs)(page)
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(1))
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        jobs.radiogroupRequest.SelectedIndex = 0
        jobs.comboboxRequest.SelectedItem = "System Administrator"
        jobs.comboboxAssigned.SelectedItem = "System Administrator"
        jobs.comboboxPriority.SelectedItem = "HIGH"
        jobs.txtJobDesc.Text = "Printer jammed"
        jobs.memoNotes.Text = "Paper stuck in tray 2"
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.Equal("New", cs.barbttnNew.Caption)
        Assert.All(s.Boxes.Said.Skip(n), Sub(m) Assert.StartsWith("Error sending", m))
        Dim rs = Sql("SELECT j.sDESC, j.sNOTES, j.iASSIGNEDTO, p.sPRIORITY, t.sSTATUS FROM agHELPDESKJOBS j JOIN agHELPDESKPRIORITY p ON p.SYSHELPDESKPRIORITY = j.iPRIORITY JOIN agHELPDESKSTATUS t ON t.SYSHELPDESKSTATUS = j.iSTATUS")
        Assert.Equal({"Printer jammed", "Paper stuck in tray 2", "1", "HIGH", "OPEN"}, Enumerable.Range(0, 5).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal(1, jobs.gridviewJobs.RowCount)
        Assert.Equal("Printer jammed", CStr(jobs.gridviewJobs.GetRowCellValue(0, "Job Desc")))
    End Sub

    ' A customer as Customers' own Save New writes it: every text box saved, blank ones as ''.
    Private Sub AddCustomer(ByVal sysId As Integer, ByVal no As Integer, ByVal name As String, ByVal address As String)
        Sql("INSERT INTO s3CUSTOMER (SYSID, CUSTOMERNO, NAME, ACCOUNTNO, ADDEDBY, LASTUPDBY, ADATETIME, LDATETIME) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            sysId, no, name, "", s.Main.UserId, s.Main.UserId, "01/02/2024 10:00", "01/02/2024 10:00")
        Dim cols = {"ADDRESS1", "POSTCODE", "ADDRESS2", "ADDRESS3", "ADDRESS4", "ADDRESS5", "TELNO", "FAX", "MOBILE", "EMAIL", "WEBSITE",
                    "CONTACTTITLE", "CONTACTFORENAME", "CONTACTSURNAME", "INVOICE", "DELIVERY", "HEADOFFICE"}
        Sql("INSERT INTO s3CUSTOMERADDRESSES (SYSID, CUSTOMERID, " & String.Join(", ", cols) & ") VALUES (?, ?" & String.Concat(cols.Select(Function(c) ", ?")) & ")",
            {CObj(sysId + 1), sysId, address, "AB1 2CD"}.Concat(cols.Skip(2).Select(Function(c) CObj(""))).ToArray())
    End Sub

    ' The row of a Help Desk job in the jobs grid, by its description.
    Private Shared Function JobRow(ByVal jobs As frmCustServJobs, ByVal desc As String) As Integer
        Return Enumerable.Range(0, jobs.gridviewJobs.RowCount).Where(Function(i) CStr(jobs.gridviewJobs.GetRowCellValue(i, "Job Desc")) = desc).DefaultIfEmpty(-1).First()
    End Function

    ' Help Desk: a job logged for a customer (once without an assignee, which Add refuses), later
    ' given to another user of the department with a new status, then completed: Update, the
    ' boxes, Save Changes, OK. The completed job gets its close date and leaves the list.
    <Fact>
    Public Sub HelpDeskAssignsMovesOnAndClosesACustomersJob()
        Dim page = OpenFresh("Help Desk", "Help Desk")
        Dim cs = Session.Find(Of frmCustServ)(page)
        Dim jobs = Session.Find(Of frmCustServJobs)(page)
        AddCustomer(900101, 77, "Bolt Ltd", "2 Mill Rd")
        ' a second user of the department, as Maintenance's Add User writes it
        Dim dept = CStr(Sql("SELECT iDEPTID FROM agHELPDESKUSERS WHERE iUSERID = ?", s.Main.UserId).Fields("iDEPTID").Value)
        Sql("INSERT INTO s3STAFF (SYSID, STAFFID, FORENAME, SURNAME) VALUES (?, ?, ?, ?)", 900110, "BB", "Bob", "Brown")
        Sql("INSERT INTO agHELPDESKUSERS (SYSHELPDESKUSERS, sFORENAME, sSURNAME, iDEPTID, iUSERID, sSTAFFID, iSTAFFSYSID, bCHGESTCOMPDATES) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900111, "Bob", "Brown", dept, 0, "BB", 900110, "False")
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(1))
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        jobs.radiogroupRequest.SelectedIndex = 1
        jobs.lookupNo.EditValue = 77
        Assert.Equal("Bolt Ltd", jobs.lookupName.Text)
        jobs.comboboxPriority.SelectedItem = "MEDIUM"
        jobs.txtJobDesc.Text = "Boiler leaking"
        jobs.memoNotes.Text = "Under the stairs"
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.Equal({"The 'Assigned To' is not filled in. Please check."}, s.Boxes.Said.Skip(n))
        Assert.Equal("Add", cs.barbttnNew.Caption)
        jobs.comboboxAssigned.SelectedItem = "System Administrator"
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.Equal("New", cs.barbttnNew.Caption)
        Dim saved = Function(column As String) Sql("SELECT " & column & " AS v FROM agHELPDESKJOBS WHERE sDESC = ?", "Boiler leaking").Fields("v").Value
        Assert.Equal({"Customer", "77"}, {CStr(saved("sREQTYPE")), CStr(saved("iREQUESTFROM"))})

        ' later, from Help Desk opened again: assign it to Bob and mark it being actioned
        page = OpenFresh("Help Desk", "Help Desk")
        cs = Session.Find(Of frmCustServ)(page)
        jobs = Session.Find(Of frmCustServJobs)(page)
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(1))
        jobs.gridviewJobs.FocusedRowHandle = JobRow(jobs, "Boiler leaking")
        s.Boxes.Run(Sub() cs.barbttnUpdate.PerformClick())
        Assert.Equal("Save Changes", cs.barbttnNew.Caption)
        jobs.comboboxAssigned.SelectedItem = "Bob Brown"
        jobs.comboboxStatus.SelectedItem = "BEING ACTIONED"
        n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        ' (with no mail server set up, nor an address for Bob, the emails are not sent)
        Assert.Equal({"Save Changes To Job?", "Error sending Confirmation email to Bolt Ltd.", "Bob Brown doesn't have an Email Address."}, s.Boxes.Said.Skip(n))
        Assert.Equal("New", cs.barbttnNew.Caption)
        Assert.Equal("900110", CStr(saved("iASSIGNEDTO")))
        Assert.Equal("BEING ACTIONED", CStr(Sql("SELECT sSTATUS FROM agHELPDESKSTATUS WHERE SYSHELPDESKSTATUS = ?", CStr(saved("iSTATUS"))).Fields("sSTATUS").Value))
        Assert.Contains("Changed the ASSIGNED TO from SYSTEM ADMINISTRATOR to Bob Brown", CStr(saved("sNOTES")), StringComparison.OrdinalIgnoreCase)

        ' close it
        jobs.gridviewJobs.FocusedRowHandle = JobRow(jobs, "Boiler leaking")
        s.Boxes.Run(Sub() cs.barbttnUpdate.PerformClick())
        jobs.comboboxStatus.SelectedItem = "COMPLETED"
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.Equal(Today, CDate(saved("DCLOSEDATE")).Date)
        Assert.Equal(-1, JobRow(jobs, "Boiler leaking"))
    End Sub

    ' Help Desk's schedule shows the department's open jobs on their completion dates; the ribbon's
    ' SLA filter (Filter Jobs) narrows it to the urgent job, and Clear Filters shows both again.
    <Fact>
    Public Sub HelpDeskScheduleFollowsTheRibbonFilters()
        Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
        ' two jobs as Help Desk's Add writes them
        For Each j In {({"900201", "501", "URGENT", "Server down"}), ({"900202", "502", "LOW", "New mouse"})}
            Sql("INSERT INTO agHELPDESKJOBS (SYSHELPDESKJOBS, iJOBNO, iASSIGNEDTO, iREQUESTFROM, dESTCOMPDATE, iPRIORITY, dDATE, dTIME, iJOBINFOID, iDEPTID, sLOGGEDBY, sNOTES, iSTATUS, dLASTDATE, dLASTTIME, sREQTYPE, bREMIND, sDESC) " &
                "SELECT ?, ?, 1, 1, GETDATE() + 2, SYSHELPDESKPRIORITY, GETDATE(), '10:00:00', ?, ?, 'System Administrator', '', (SELECT SYSHELPDESKSTATUS FROM agHELPDESKSTATUS WHERE sSTATUS = 'OPEN'), GETDATE(), '10:00:00', 'Staff', 'False', ? FROM agHELPDESKPRIORITY WHERE sPRIORITY = ?",
                j(0), j(1), j(0), cs.myDeptID, j(3), j(2))
        Next
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(2))
        Dim sched = DirectCast(cs.tbMain.TabPages(2).Controls(0), frmCustServScheduler)
        Dim shown = Function() sched.SchedulerStorage1.Appointments.Items.Select(Function(a) a.Subject).Where(Function(t) t.StartsWith("Job 50")).OrderBy(Function(t) t).ToList()
        Assert.Equal({"Job 501: Server down", "Job 502: New mouse"}, shown())
        Assert.Equal(Today.AddDays(2), sched.SchedulerStorage1.Appointments.Items.First(Function(a) a.Subject = "Job 501: Server down").Start)
        cs.comboBoxRibbonPriority.EditValue = "URGENT"
        s.Boxes.Run(Sub() cs.bttnFilterJobs.PerformClick())
        Assert.Equal({"Job 501: Server down"}, shown())
        s.Boxes.Run(Sub() cs.bttnClearFilters.PerformClick())
        Assert.Equal({"Job 501: Server down", "Job 502: New mouse"}, shown())
    End Sub

    ' Help Desk's Management page counts each user's jobs for the period: here Carl's job still
    ' open and past its date, and his job completed today on time.
    <Fact>
    Public Sub HelpDeskManagementCountsEachUsersJobs()
        Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
        Sql("INSERT INTO s3STAFF (SYSID, STAFFID, FORENAME, SURNAME) VALUES (?, ?, ?, ?)", 900301, "CC", "Carl", "Cole")
        Sql("INSERT INTO agHELPDESKUSERS (SYSHELPDESKUSERS, sFORENAME, sSURNAME, iDEPTID, iUSERID, sSTAFFID, iSTAFFSYSID, bCHGESTCOMPDATES) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900302, "Carl", "Cole", cs.myDeptID, 0, "CC", 900301, "False")
        Dim day = Function(d As Integer) Today.AddDays(d).ToString("MM/dd/yyyy")
        For Each j In {({"900303", "601", "OPEN", day(-1)}), ({"900304", "602", "COMPLETED", day(5)})}
            Sql("INSERT INTO agHELPDESKJOBS (SYSHELPDESKJOBS, iJOBNO, iASSIGNEDTO, iREQUESTFROM, dESTCOMPDATE, iPRIORITY, dDATE, dTIME, iJOBINFOID, iDEPTID, sLOGGEDBY, sNOTES, iSTATUS, dLASTDATE, dLASTTIME, sREQTYPE, bREMIND, sDESC) " &
                "VALUES (?, ?, 900301, 1, ?, 3, ?, '10:00:00', ?, ?, 'System Administrator', '', (SELECT SYSHELPDESKSTATUS FROM agHELPDESKSTATUS WHERE sSTATUS = ?), ?, '10:00:00', 'Staff', 'False', 'Carl''s job')",
                j(0), j(1), j(3), day(0), j(0), cs.myDeptID, j(2), day(0))
        Next
        ' (as Help Desk's Save Changes sets the close date of a completed job)
        Sql("UPDATE agHELPDESKJOBS SET DCLOSEDATE = ? WHERE SYSHELPDESKJOBS = ?", day(0), 900304)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(3))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim m = DirectCast(cs.tbMain.TabPages(3).Controls(0), frmCustServManagement)
        Dim row = Enumerable.Range(0, m.GridView1.RowCount).Single(Function(i) CStr(m.GridView1.GetRowCellValue(i, "Name")) = "Carl Cole")
        Dim cols = {"Total Open Jobs", "New Jobs This Period", "Total Open Overdue Jobs", "Closed Jobs This Period", "Closed Late This Period"}
        Assert.Equal({1, 2, 1, 1, 0}, cols.Select(Function(c) CInt(m.GridView1.GetRowCellValue(row, c))))
    End Sub

    ' Help Desk's other pages (Scheduler, Management, Maintenance, Summary) open without an error.
    <Fact>
    Public Sub HelpDeskPagesOpen()
        Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
        Dim n = s.Boxes.Said.Count
        For Each i In {2, 3, 4, 0}
            s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(i))
            Assert.Same(cs.tbMain.TabPages(i), cs.tbMain.SelectedTabPage)
        Next
        Assert.IsType(Of frmCustServManagement)(cs.tbMain.TabPages(3).Controls(0))
        Assert.Empty(s.Boxes.Said.Skip(n))
    End Sub

    ' Customers shows the first customer with its address and the number of customers.
    <Fact>
    Public Sub CustomersShowsTheFirstCustomer()
        AddCustomer(900004, 1, "Acme Ltd", "1 High St")
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmCusts)(s.Open("Help Desk", "Customers"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Acme Ltd", f.txtCustName.Text)
        Assert.Equal("1 High St", f.txtAdd1.Text)
        Assert.Equal("Customer Records (" & CStr(Sql("SELECT COUNT(*) AS n FROM s3CUSTOMER").Fields("n").Value) & ")", f.lblCustCount.Text)
    End Sub

    ' System Options opens as a tab with the trial's own items (the licence hides the others), and
    ' each item opens its screen in a tab of the menu.
    <Fact>
    Public Sub SystemOptionsOpensEachOfItsScreens()
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "System Options").ToList()
            p.Dispose()
        Next
        s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
        Assert.Equal("System Options", s.Main.xtcMain.SelectedTabPage.Text)
        Dim m = Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
        Dim items = m.RibbonPage1.Groups.Cast(Of DevExpress.XtraBars.Ribbon.RibbonPageGroup)().Where(Function(g) g.Visible).
            SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink)()).Select(Function(l) l.Item).
            Where(Function(i) i.Visibility <> DevExpress.XtraBars.BarItemVisibility.Never).ToList()
        Assert.Equal({"Staff/Users", "User/Group Security", "Currency Maint.", "Divisions/Customer Types", "Sales Outlets",
                      "Company Information", "Lookup Maintenance", "System Keys"}, items.Select(Function(i) i.Caption))
        Dim n = s.Boxes.Said.Count
        Dim opened = items.Select(Function(i)
                                      s.Boxes.Run(Sub() i.PerformClick())
                                      Return m.xtcSystem.SelectedTabPage.Text
                                  End Function).ToList()
        Assert.Equal({"Staff and Users", "User and Group Security", "Currency Maint.", "Divisions/Customer Types", "Sales Outlets",
                      "Company Information", "Lookup Maintenance", "System Keys"}, opened)
        ' (Staff/Users says "Error Populating Users List." once: the first user has no customer type.)
        Assert.Equal({"Error Populating Users List."}, s.Boxes.Said.Skip(n))
    End Sub

    ' The menu's Close Current, Close All But Current and Close All Main Tabs close the tabs they
    ' name and keep the Welcome tab.
    <Fact>
    Public Sub MenuClosesTabs()
        Dim titles = Function() s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Select(Function(t) t.Text).ToList()
        Dim welcome = s.Main.xtpWelcome.Text
        s.Boxes.Run(Sub() s.Main.bbiCloseAllTab.PerformClick())
        s.Open("User Options", "My Customisation")
        s.Open("Reporting", "Report Creation Tool")
        s.Boxes.Run(Sub() s.Main.bbiCloseCurTab.PerformClick())
        Assert.Equal({welcome, "My Customisation"}, titles())
        s.Open("User Options", "My System Alerts")
        s.Main.xtcMain.SelectedTabPage = s.Main.xtcMain.TabPages(1)
        s.Boxes.Run(Sub() s.Main.bbiCloseAllButCurTab.PerformClick())
        Assert.Equal({welcome, "My Customisation"}, titles())
        s.Open("User Options", "My System Alerts")
        s.Boxes.Run(Sub() s.Main.bbiCloseAllTab.PerformClick())
        Assert.Equal({welcome}, titles())
        Assert.Equal("My Customisation", s.Open("User Options", "My Customisation").Text)
    End Sub

    ' Toggle Show Help turns the help on and off for the user, kept in s3USER.
    <Fact>
    Public Sub ToggleShowHelpSavesTheUsersChoice()
        Dim saved = Function() CBool(Sql("SELECT showhelp FROM s3USER WHERE SYSID = ?", s.Main.UserId).Fields("showhelp").Value)
        s.Boxes.Run(Sub() s.Main.BarCheckItem1.PerformClick())
        Assert.True(s.Main.BarCheckItem1.Checked AndAlso s3GBCode.cnstShowHelp AndAlso saved())
        s.Boxes.Run(Sub() s.Main.BarCheckItem1.PerformClick())
        Assert.False(s.Main.BarCheckItem1.Checked OrElse s3GBCode.cnstShowHelp OrElse saved())
    End Sub

    ' A double-click on the tab strip closes the selected tab; on the Welcome tab it shows the
    ' system information instead.
    <Fact>
    Public Sub TabDoubleClickClosesTheTabOrShowsSystemInfo()
        Dim page = s.Open("User Options", "My Customisation")
        s.Boxes.Run(Sub() Invoke(s.Main.xtcMain, "OnDoubleClick", EventArgs.Empty))
        Assert.DoesNotContain(page, s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)())
        s.Main.xtcMain.SelectedTabPage = s.Main.xtpWelcome
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() Invoke(s.Main.xtcMain, "OnDoubleClick", EventArgs.Empty))
        Assert.StartsWith("Server Name: 127.0.0.1 (", s.Boxes.Said.Skip(n).Single())
        Assert.Contains("DB Name: bellhd", s.Boxes.Said.Last())
        Assert.Contains(s.Main.xtpWelcome, s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)())
    End Sub

    ' Closing the main window asks first; No keeps the window and its tabs.
    <Fact>
    Public Sub ClosingTheMainWindowAsksFirst()
        Dim no As New MessageBoxes(2)
        no.Run(Sub() s.Main.Close())
        Assert.Equal({"Are you sure you want to Exit the System? All Un-Saved work will be lost."}, no.Said)
        Assert.True(s.Main.Visible)
        Assert.False(s.Main.IsDisposed)
    End Sub
End Class
