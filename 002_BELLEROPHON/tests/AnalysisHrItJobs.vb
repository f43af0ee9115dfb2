Imports System.Reflection
Imports Xunit.Abstractions

' Jobs of the Analysis, Customer Services, HR & Training and I.T. groups (see ../shared/notes/jobs.md),
' each opened by clicking its link behind the trial's gate, on data a user enters.
' The steps the job tests share: opening a link, answering the boxes, entering what a user enters.
Public MustInherit Class AnalysisHrItSteps
    Implements IDisposable
    Protected ReadOnly s As Session
    Private ReadOnly out As ITestOutputHelper

    Protected Sub New(ByVal s As Session, ByVal out As ITestOutputHelper)
        Me.s = s
        Me.out = out
    End Sub

    ' Rows of a query, each row's columns joined with "|".
    Protected Function Rows(ByVal text As String, ParamArray values() As Object) As List(Of String)
        Dim rs = s.Sql(text, values)
        Dim l As New List(Of String)
        Do While Not rs.EOF
            l.Add(String.Join("|", Enumerable.Range(0, rs.Fields.Count).Select(Function(k) CStr(rs.Fields(k).Value))))
            rs.MoveNext()
        Loop
        Return l
    End Function

    ' The staff screen's calendar, as HR's Staff button shows it: its staff list page chosen and the
    ' list filled afresh (Clear), with what the earlier jobs added.
    Protected Function StaffList(ByRef staff As frmHRStaff) As frmHRCalendar
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnStaff.PerformClick())
        staff = Session.Find(Of frmHRStaff)(hr)
        staff.tabStaff.SelectedTabPage = staff.tabpageSelectStaff
        Dim cal = Session.Find(Of frmHRCalendar)(staff)
        Assert.Empty(s.Saying(Sub() cal.bttnClear.PerformClick()))
        Return cal
    End Function

    ' A new member of staff, as HR's staff screen makes one: New, the names and a department, Apply
    ' (the ID box left empty, as it may be), then the page closed (a double-click on its tab). Gives
    ' the member's details screen.
    Protected Function NewStaff(ByVal forename As String, ByVal surname As String) As frmHRStaffDetail
        Dim staff As frmHRStaff = Nothing
        Dim cal = StaffList(staff)
        Assert.Empty(s.Saying(Sub() cal.bttnStaffNew.PerformClick()))
        Assert.Equal("New", staff.tabStaff.SelectedTabPage.Text)
        Dim d = Session.Find(Of frmHRStaffDetail)(staff.tabStaff.SelectedTabPage)
        d.txtForename.Text = forename
        d.txtSurname.Text = surname
        d.comboDeptGen.SelectedItem = "Administration"
        Assert.Empty(s.Saying(Sub() d.bttnApplyGeneral.PerformClick()))
        Assert.Empty(s.Saying(Sub() Invoke(staff.tabStaff, "OnDoubleClick", EventArgs.Empty)))
        Return d
    End Function

    ' Opens a job afresh: its tab (the program keeps one of each) is closed first.
    Protected Function OpenFresh(ByVal group As String, ByVal item As String, ByVal title As String) As DevExpress.XtraTab.XtraTabPage
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = title).ToList()
            p.Dispose()
        Next
        Dim page = s.OpenBehindGate(group, item)
        Assert.Equal(title, page.Text)
        Return page
    End Function

    Protected Shared Sub Invoke(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        Dim t = target.GetType()
        Dim m As MethodInfo = Nothing
        While m Is Nothing
            m = t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            t = t.BaseType
        End While
        m.Invoke(target, {e})
    End Sub

    ' Stock, customers, outlets and orders a test adds by SQL are taken out again when it ends.
    Private ReadOnly added As New List(Of String())

    ' A department of staff (once a session): no screen enters one.
    Protected Sub AddDepartment(ByVal id As Integer, ByVal name As String)
        If s.Sql("SELECT SYSID FROM s3STAFFDEPARTMENTS WHERE DEPARTMENT = ?", name).EOF Then s.Sql("INSERT INTO s3STAFFDEPARTMENTS (SYSID, DEPARTMENT, DeptEnabled) VALUES (?, ?, ?)", id, name, "True")
    End Sub

    ' A customer as Customers enters one (once a session): New, the name, address and contact, the
    ' first of each list (dropped down: some fill then), the customer type, Save New, Yes. Gives its
    ' customer number. The credit and manager codes its lists offer are added first on System
    ' Options > Lookup Maintenance, and an outlet on Sales Outlets (once).
    Protected Function EnterCustomer(ByVal name As String, Optional ByVal type As String = "System") As Integer
        Dim found = Function() s.Sql("SELECT CUSTOMERNO FROM s3CUSTOMER WHERE NAME = ?", name)
        If Not found().EOF Then Return CInt(found().Fields(0).Value)
        EnterOutlet(1, "Head Office")
        If s.Sql("SELECT SYSID FROM s3CUSTOMERCREDIT").EOF Then
            Dim l = s.SysScreen(Of frmLUMaint)(Function(m) m.bbiLUMaint)
            For Each code In {({"Credit Codes", "cCODE", "C30"}), ({"Manager Codes", "mSTAFFCODE", "AB"})}
                l.GridViewTables.FocusedRowHandle = Enumerable.Range(0, l.GridViewTables.RowCount).Single(Function(i) CStr(l.GridViewTables.GetRowCellValue(i, "Table")) = code(0))
                s.Boxes.Run(Sub() Click(l.btnAddNew))
                l.GridViewTableDetails.SetRowCellValue(l.GridViewTableDetails.RowCount - 1, code(1), code(2))
                If code(1) = "cCODE" Then l.GridViewTableDetails.SetRowCellValue(l.GridViewTableDetails.RowCount - 1, "cTERMS", "30 days")
                Assert.Equal({"Save the New Table Information?"}, s.Saying(Sub() Click(l.btnSaveNew)))
            Next
        End If
        Dim f = Session.Find(Of frmCusts)(s.Open("Help Desk", "Customers"))
        s.KeyCustomer(f, name, dropDown:=True)
        f.cboxCustType.SelectedItem = type
        Assert.Equal({"Are you sure you want to Save the New Customer Details?", "New Customer Details Saved."}, s.Saying(Sub() f.btnSave.PerformClick()))
        Return CInt(found().Fields(0).Value)
    End Function

    ' A sales outlet as System Options > Sales Outlets adds one, of the shipped System division and
    ' customer type (once a session). Gives its SYSID.
    Protected Function EnterOutlet(ByVal no As Integer, ByVal name As String) As Integer
        Dim found = Function() s.Sql("SELECT SYSID FROM s3SALESOUTLETS WHERE NAME = ?", name)
        If found().EOF Then
            Dim f = s.SysScreen(Of frmSalesOutlets)(Function(m) m.bbiSalesOutlets)
            f.txtOutletNo.Text = no.ToString() : f.txtAccNo.Text = "OUT" & no : f.txtOutletName.Text = name : f.txtCredLimit.Text = "500"
            f.cboxStatus.Text = "OK" : f.cboxType.Text = "System" : f.cboxDivision.Text = "System"
            f.txtAdd1.Text = "1 " & name : f.txtTelNo.Text = "0123"
            Assert.Equal({"Please remember to add this outlet as a customer and make the 'Outlet No' and 'Customer No' the same so they link together."}, s.Saying(Sub() Click(f.btnAddNew)))
        End If
        Return CInt(found().Fields(0).Value)
    End Function

    Protected Sub Insert(ByVal table As String, ByVal columns As String, ParamArray values() As Object)
        s.Sql("INSERT INTO " & table & " (" & columns & ") VALUES (" & String.Join(", ", values.Select(Function(v) "?")) & ")", values)
        added.Add({table, values(0).ToString()})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each a In added
            s.Sql("DELETE FROM " & a(0) & " WHERE SYSID = ?", a(1))
        Next
    End Sub

    Protected Shared Sub Click(ByVal c As Control)
        Invoke(c, "OnClick", EventArgs.Empty)
    End Sub

    ' A member of staff as System Options > Staff/Users enters one (once a session: later calls find
    ' them): Clear, the names, the shipped System division and a department, Save New, then the
    ' Customer Services User option ticked when asked, and a user of their own when asked (Create
    ' User, Save User: the jobs alert the user a job is given to). Gives their staff SYSID.
    Protected Function EnterStaff(ByVal forename As String, ByVal surname As String, ByVal department As String, ByVal custServ As Boolean, Optional ByVal user As Boolean = False) As Integer
        Dim found = Function() s.Sql("SELECT SYSID FROM s3STAFF WHERE FORENAME = ? AND SURNAME = ?", forename, surname)
        If found().EOF Then
            Dim f = s.SysScreen(Of frmStaffAndUser)(Function(m) m.bbiStaff)
            s.Boxes.Run(Sub() Click(f.btnClear))
            f.txtForename.Text = forename
            f.txtSurname.Text = surname
            f.cboxDivision.SelectedItem = "System"
            f.cboxDept.SelectedItem = department
            Assert.Equal({"Are you sure you want to save the new staff member?"}, s.Saying(Sub() Click(f.btnSaveNewStaff)))
            Assert.Equal(surname, CStr(f.gvStaff.GetRowCellValue(f.gvStaff.FocusedRowHandle, "Surname")))
            If custServ Then Assert.Empty(s.Saying(Sub() f.clboxOpts.SetItemChecked(2, True)))
            If user Then
                s.Boxes.Run(Sub() f.bbiCreateUser.PerformClick())
                f.txtPassword.Text = "pass"
                f.cboxAccess.SelectedItem = "1"
                f.cboxCustType.SelectedItem = "System"
                ' (the server login it then adds is SQL Server's CREATE LOGIN: see the System Options tests)
                Assert.Equal("The New User details have been Saved.", s.Saying(Sub() Click(f.btnSaveUser)).Last())
            End If
        End If
        Return CInt(found().Fields(0).Value)
    End Function

    ' A division, and a customer type of it when named, as System Options > Divisions/Customer Types
    ' enters them (once a session).
    Protected Sub EnterDivision(ByVal name As String, ByVal code As String, Optional ByVal custType As String = Nothing, Optional ByVal custCode As String = Nothing)
        If Not s.Sql("SELECT SYSID FROM s3STAFFDIVISIONS WHERE DIVISION = ?", name).EOF Then Return
        Dim d = s.SysScreen(Of frmCustTypes)(Function(m) m.bbiDivisions)
        d.txtDivName.Text = name
        d.txtDivCode.Text = code
        Assert.Empty(s.Saying(Sub() Click(d.btnAddNewDiv)))
        If custType Is Nothing Then Return
        d.txtCustName.Text = custType
        d.txtCustCode.Text = custCode
        d.cboxCustDivision.SelectedItem = name
        Assert.Empty(s.Saying(Sub() Click(d.btnAddNewCust)))
    End Sub

    ' A stock type as Stock Types adds it, and an item of it ordered today by a new customer of the
    ' customer type (the item and the order as the stock and order screens write them, from firstId on).
    Protected Sub EnterTypeOrder(ByVal code As String, ByVal desc As String, ByVal customer As String, ByVal custType As String, ByVal firstId As Integer, ByVal qty As Integer)
        Dim types = Session.Find(Of frmStockTypes)(OpenFresh("Stock & M.R.P", "Stock Types", "Stock Types"))
        types.txtCode.Text = code
        types.txtDesc.Text = desc
        Assert.Empty(s.Saying(Sub() types.btnAddNew.PerformClick()))
        Insert("s3STOCKDESCRIPTION", "SYSID, sSTOCKID, sSTOCKTYPE", firstId, firstId, s.Sql("SELECT SYSID FROM s3STOCKTYPES WHERE sTYPECODE = ?", code).Fields(0).Value)
        Dim cust = CInt(s.Sql("SELECT SYSID FROM s3CUSTOMER WHERE CUSTOMERNO = ?", EnterCustomer(customer, custType)).Fields(0).Value)
        Insert("s3ORDERS", "SYSID, CUSTID, ORDDATE", firstId + 2, cust, Today.ToString("MM/dd/yyyy"))
        Insert("s3ORDERINFO", "SYSID, sORDERID", firstId + 3, firstId + 2)
        Insert("s3ORDERTYPE", "SYSID, sORDID", firstId + 4, firstId + 2)
        Insert("s3ORDERDETAIL", "SYSID, sORDERID, sITEM, sQTY", firstId + 5, firstId + 2, firstId, qty)
    End Sub

    ' The communication and request types a call is logged with, as Log Maintenance adds them
    ' (once a session).
    Protected Sub EnterLogTypes()
        If Not s.Sql("SELECT SYSID FROM s3CUSTSERVICEREQTYPE WHERE cREQCODE = ?", "FLT").EOF Then Return
        Dim f = Session.Find(Of frmCustServMaint)(OpenFresh("Customer Services", "Log Maintenance", "Customer Services Log Maintenance"))
        For Each t In {"Telephone", "Letter"}
            f.txtAddComType.Text = t
            Assert.Equal({"Add the New Communication Type?", "The New Communication Type was Added."}, s.Saying(Sub() f.btnAddComType.PerformClick()))
        Next
        f.txtReqCode.Text = "FLT"
        f.txtAddReqType.Text = "Fault"
        Assert.Equal({"Add the New Request Type?", "The New Request Type Was Added."}, s.Saying(Sub() f.btnAddReqType.PerformClick()))
    End Sub

    ' A call logged on the Customer Services Log: Start New, the customer's number, the boxes, the
    ' estimated completion date and the status, Save. Gives its job number.
    Protected Function LogCall(ByVal custNo As Integer, ByVal priority As String, ByVal givenTo As String, ByVal status As String, ByVal estDate As Date) As Integer
        EnterLogTypes()
        Dim f = Session.Find(Of frmCustServLog)(OpenFresh("Customer Services", "Log", "Customer Services Log"))
        s.Boxes.Run(Sub() f.btnStartNew.PerformClick())
        Dim jobNo = CInt(f.txtJobNo.Text)
        f.txtCustNo.Text = custNo.ToString()
        f.cboxComType.Text = "Telephone"
        f.cboxReqType.Text = "Fault"
        f.cboxPriority.Text = priority
        f.cboxGivenTo.Text = givenTo
        f.dtpEstCompDate.Value = estDate
        f.cboxStatus.Text = status
        Assert.Equal("The Job has been Saved.", s.Saying(Sub() f.btnSave.PerformClick()).First())
        Return jobNo
    End Function

    ' The system types, affected system and task a HelpDesk job is logged with, as HelpDesk
    ' Maintenance adds them (once a session).
    Protected Sub EnterHelpDeskLists()
        If Not s.Sql("SELECT SYSID FROM s3ITHELPDESKTASKS WHERE hTASKS = ?", "REBOOT").EOF Then Return
        Dim f = Session.Find(Of frmITMaint)(OpenFresh("I.T.", "HelpDesk Maintenance", "I.T. HelpDesk Maintenance"))
        For Each t In {"PC", "SERVER"}
            f.txtAddSystemType.Text = t
            Assert.Equal({"The New System Type Was Added."}, s.Saying(Sub() f.btnAddSystemType.PerformClick()))
        Next
        f.txtAddAffectedSystem.Text = "ACCOUNTS"
        Assert.Equal({"The New Affected System Was Added."}, s.Saying(Sub() f.btnAddAffectedSystem.PerformClick()))
        f.txtAddTask.Text = "REBOOT"
        Assert.Equal({"The New Task Was Added."}, s.Saying(Sub() f.btnAddTask.PerformClick()))
    End Sub

    ' Picks an entry of one of HelpDesk's lists, as a user does: the list dropped down, then the entry.
    Protected Sub Pick(ByVal c As ComboBox, ByVal text As String)
        s.Boxes.Run(Sub() Invoke(c, "OnDropDown", EventArgs.Empty))
        s.Boxes.Run(Sub() c.SelectedIndex = c.Items.IndexOf(text))
    End Sub

    ' A job logged on I.T. HelpDesk: New, each box picked from its list, the task ticked, the
    ' estimated completion date, then Save (or Save & Close, which saves it completed). Gives what
    ' the save said.
    Protected Function LogJob(ByVal requestFrom As String, ByVal priority As String, ByVal givenTo As String, ByVal estDate As Date, ByVal notes As String, Optional ByVal completed As Boolean = False) As List(Of String)
        EnterHelpDeskLists()
        Dim f = Session.Find(Of frmHelpdesk)(OpenFresh("I.T.", "HelpDesk", "I.T. HelpDesk"))
        s.Boxes.Run(Sub() f.btnNew.PerformClick())
        Pick(f.cboxRequestFrom, requestFrom)
        Pick(f.cboxSystemType, "PC")
        Pick(f.cboxAffectedSystem, "ACCOUNTS")
        Pick(f.cboxJobType, "FAULT")
        Pick(f.cboxPriority, priority)
        Pick(f.cboxGivenTo, givenTo)
        f.lboxTasks.SetItemChecked(f.lboxTasks.Items.IndexOf("REBOOT"), True)
        f.dtpEstCompDate.Value = estDate
        f.txtNotes.Text = notes
        Dim save = If(completed, f.btnSaveClose, f.btnSave)
        Return s.Saying(Sub() save.PerformClick())
    End Function

    ' Twelve monthly periods of this year and of last year, as the period set-up writes them into
    ' a period table (agACCOUNTPERIODS, or s3ACCOUNTPERIODS as the stock import writes it). No
    ' screen of these editions enters them: their Company Information drops its Period Admin page.
    Protected Sub AddPeriods(ByVal table As String, ByVal firstId As Integer)
        If CInt(s.Sql("SELECT COUNT(*) FROM " & table & " WHERE PYEAR = ?", Today.Year.ToString()).Fields(0).Value) >= 12 Then Return
        For Each y In {Today.Year - 1, Today.Year}
            For m = 1 To 12
                Dim start = New Date(y, m, 1)
                s.Sql("INSERT INTO " & table & " (SYSID, PYEAR, PPERIODNO, PPERIODSTART, PPERIODEND) VALUES (?, ?, ?, ?, ?)",
                    firstId + (y - Today.Year + 1) * 12 + m, y.ToString(), m, start.ToString("MM/dd/yyyy H:mm"), start.AddMonths(1).AddMinutes(-1).ToString("MM/dd/yyyy H:mm"))
            Next
        Next
    End Sub


End Class

Public Class AnalysisHrItJobs
    Inherits AnalysisHrItSteps
    Implements IClassFixture(Of HelpdeskSession)

    Public Sub New(ByVal s As HelpdeskSession, ByVal out As ITestOutputHelper)
        MyBase.New(s, out)
    End Sub

    ' Log Maintenance adds the communication and request types a call is logged with; a second
    ' of the same name is refused.
    <Fact>
    Public Sub LogMaintenanceAddsTypes()
        EnterLogTypes()
        Dim f = Session.Find(Of frmCustServMaint)(OpenFresh("Customer Services", "Log Maintenance", "Customer Services Log Maintenance"))
        Assert.Equal({"Letter", "Telephone"}, f.lboxCom.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
        f.txtAddComType.Text = "Letter"
        Assert.Equal({"The Communication Type Already Exists. Please Check and Re-Enter."}, s.Saying(Sub() f.btnAddComType.PerformClick()))
        f.txtReqCode.Text = "FLT"
        f.txtAddReqType.Text = "Other fault"
        Assert.Equal({"The Request Type Code/Description Already Exists. Please Check and Re-Enter."}, s.Saying(Sub() f.btnAddReqType.PerformClick()))
        Assert.Equal({"FLT", "Fault"}, {f.lviewReqType.Items(0).SubItems(1).Text, f.lviewReqType.Items(0).SubItems(2).Text})
        Assert.Equal(1, f.lviewReqType.Items.Count)
    End Sub

    ' HelpDesk Maintenance adds the system types, affected systems and tasks a job is logged with;
    ' a second of the same name is refused.
    <Fact>
    Public Sub HelpDeskMaintenanceAddsLists()
        EnterHelpDeskLists()
        Dim f = Session.Find(Of frmITMaint)(OpenFresh("I.T.", "HelpDesk Maintenance", "I.T. HelpDesk Maintenance"))
        f.txtAddSystemType.Text = "PC"
        Assert.Equal({"The System Type Already Exists. Please Check and Re-Enter."}, s.Saying(Sub() f.btnAddSystemType.PerformClick()))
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
        EnterLogTypes()
        Dim cust = EnterCustomer("Bloggs Kitchens")
        Dim carol = EnterStaff("Carol", "Service", "Administration", True, True)
        Dim f = Session.Find(Of frmCustServLog)(OpenFresh("Customer Services", "Log", "Customer Services Log"))
        Assert.Equal({"Start a New Job?"}, s.Saying(Sub() f.btnStartNew.PerformClick()).Select(Function(m) m.Substring(m.LastIndexOf("Continue and ") + 13)))
        Dim jobNo = f.txtJobNo.Text
        Assert.Equal({"You must choose a Customer for the Job."}, s.Saying(Sub() f.btnSave.PerformClick()))
        f.txtCustNo.Text = cust.ToString()
        f.cboxComType.Text = "Telephone"
        f.cboxReqType.Text = "Fault"
        f.cboxPriority.Text = "HIGH"
        s.Boxes.Run(Sub() Invoke(f.cboxGivenTo, "OnDropDown", EventArgs.Empty))
        Assert.Contains("Carol Service", f.cboxGivenTo.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
        f.cboxGivenTo.Text = "Carol Service"
        f.txtNotes.Text = "Door hinge broken"
        Dim said = s.Saying(Sub() f.btnSave.PerformClick())
        Assert.Equal("The Job has been Saved.", said.First())
        Dim rs = s.Sql("SELECT c.NAME, t.cCOMTYPE, r.cREQDESC, p.cPRIORITY, s.cSTATUS, j.cNOTES, j.cGIVENTO FROM s3CUSTSERVICE j JOIN s3CUSTOMER c ON c.SYSID = j.cREQUESTFROM JOIN s3CUSTSERVICECOMTYPE t ON t.SYSID = j.cCOMMTYPE JOIN s3CUSTSERVICEREQTYPE r ON r.SYSID = j.cREQTYPE JOIN s3CUSTSERVICEPRIORITY p ON p.SYSID = j.cPRIORITY JOIN s3CUSTSERVICESTATUS s ON s.SYSID = j.cSTATUS WHERE j.cJOBNO = ?", CInt(jobNo))
        Assert.Equal({"Bloggs Kitchens", "Telephone", "Fault", "HIGH", "OPEN", "Door hinge broken", carol.ToString()}, Enumerable.Range(0, 7).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal(1, f.lviewData.Items.Cast(Of ListViewItem)().Where(Function(r) r.Text = jobNo).Count())
    End Sub

    ' A call can be given to a member of staff with no login (user 0): the job is saved and the
    ' alert goes to no user, with no error; with no e-mail address the program says it sent none
    ' (and then that it was sent: its own words).
    <Fact>
    Public Sub LogGivesACallToStaffWithNoLogin()
        EnterLogTypes()
        Dim cust = EnterCustomer("Smith Joinery")
        Dim nora = EnterStaff("Nora", "Nologin", "Administration", True)
        Dim f = Session.Find(Of frmCustServLog)(OpenFresh("Customer Services", "Log", "Customer Services Log"))
        s.Boxes.Run(Sub() f.btnStartNew.PerformClick())
        Dim jobNo = CInt(f.txtJobNo.Text)
        f.txtCustNo.Text = cust.ToString()
        f.cboxComType.Text = "Letter"
        f.cboxReqType.Text = "Fault"
        f.cboxPriority.Text = "LOW"
        f.cboxGivenTo.Text = "Nora Nologin"
        f.txtNotes.Text = "Wrong colour"
        Assert.Equal({"The Job has been Saved.", "Could not send Assignment Email as the person the job has been Assigned to has no Email Address setup.", "The Assignment Email was sent."},
                     s.Saying(Sub() f.btnSave.PerformClick()))
        Assert.Equal(nora.ToString(), CStr(s.Sql("SELECT cGIVENTO FROM s3CUSTSERVICE WHERE cJOBNO = ?", jobNo).Fields(0).Value))
    End Sub

    ' I.T. HelpDesk logs a job: New, the boxes picked from their lists, Save; the job is kept
    ' with its ticked task; a job with a blank box is refused.
    <Fact>
    Public Sub ITHelpDeskLogsAJob()
        AddDepartment(920001, "I.T.")
        Dim ian = EnterStaff("Ian", "Tech", "I.T.", False)
        EnterHelpDeskLists()
        Dim f = Session.Find(Of frmHelpdesk)(OpenFresh("I.T.", "HelpDesk", "I.T. HelpDesk"))
        s.Boxes.Run(Sub() f.btnNew.PerformClick())
        Assert.Equal({"There is a blank box on the form. Please check and re-enter"}, s.Saying(Sub() f.btnSave.PerformClick()))
        Dim said = LogJob("IAN TECH", "HIGH", "IAN TECH", Today, "Will not boot")
        Assert.StartsWith(Space(16) & "Click Yes to Save the Job", said(0))
        Dim jobNo = said(1).Split(" "c)(2)
        Assert.Equal("Job No " & jobNo & " was Saved.", said(1))
        Dim rs = s.Sql("SELECT t.hSYSTEMTYPE, a.hSYSTEM, j.hJOBTYPE, p.hPRIORITY, s.hSTATUS, h.hNOTES, h.hGIVENTO, k.hTASKS FROM s3ITHELPDESK h JOIN s3ITHELPDESKSYSTEMTYPE t ON t.SYSID = h.hSYSTEMTYPE JOIN s3ITHELPDESKSYSTEM a ON a.SYSID = h.hAFFECTEDSYSTEM JOIN s3ITHELPDESKJOBTYPE j ON j.SYSID = h.hJOBTYPE JOIN s3ITHELPDESKPRIORITY p ON p.SYSID = h.hPRIORITY JOIN s3ITHELPDESKSTATUS s ON s.SYSID = h.hSTATUS JOIN s3ITHELPDESKJOBTASKS jt ON jt.JOBID = h.SYSID JOIN s3ITHELPDESKTASKS k ON k.SYSID = jt.TASKID WHERE h.SYSID = ?", CInt(jobNo))
        Assert.Equal({"PC", "ACCOUNTS", "FAULT", "HIGH", "OPEN", "Will not boot", ian.ToString(), "REBOOT"}, Enumerable.Range(0, 8).Select(Function(i) CStr(rs.Fields(i).Value)))
    End Sub

    ' HelpDesk's Export writes the listed jobs to a rich-text file, the notes as they were typed.
    <Fact>
    Public Sub ITHelpDeskExportsAJobsNotes()
        AddDepartment(920001, "I.T.")
        EnterStaff("Ian", "Tech", "I.T.", False)
        Dim jobNo = LogJob("IAN TECH", "HIGH", "IAN TECH", Today, "C:\temp {old} files")(1).Split(" "c)(2)
        Dim f = Session.Find(Of frmHelpdesk)(OpenFresh("I.T.", "HelpDesk", "I.T. HelpDesk"))
        f.txtFindJobNo.Text = jobNo
        Assert.Empty(s.Saying(Sub() Session.Click(f.btnFindJobNo)))
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "Jobs " & Guid.NewGuid().ToString("N") & ".rtf")
        Assert.Equal({"The List was Exported Successfully."}, s.WithFile("Export File To", file, Sub() Session.Click(f.btnExportList)))
        Using r As New RichTextBox
            r.LoadFile(file)
            IO.File.Delete(file)
            Assert.Contains("C:\temp {old} files", r.Text)
        End Using
    End Sub

    ' HelpDesk's "..." beside the priority rates a job: the five answers give its importance,
    ' urgency and rating, and the word for it.
    <Fact>
    Public Sub HelpDeskRatesAJobsPriority()
        Dim f = Session.Find(Of frmHelpdesk)(OpenFresh("I.T.", "HelpDesk", "I.T. HelpDesk"))
        s.Boxes.Run(Sub() f.btnNew.PerformClick())
        Dim rated As String() = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim u = Application.OpenForms.OfType(Of frmUrgent)().FirstOrDefault(Function(x) x.Visible)
                               If u Is Nothing OrElse rated IsNot Nothing Then Return
                               For Each c In {u.ComboBox1, u.ComboBox2, u.ComboBox3, u.ComboBox4, u.ComboBox5}
                                   c.SelectedIndex = 2
                               Next
                               rated = {u.lJI.Text, u.lJU.Text, u.lJR.Text, u.Label16.Text}
                               u.Close()
                           End Sub
        t.Start()
        Try
            s.Boxes.Run(Sub() f.btnPriority.PerformClick())
        Finally
            t.Stop()
        End Try
        Assert.Equal({"9/15", "6/10", "60%", "Urgent"}, rated)
    End Sub

    ' Log Management counts each Sales Office member's calls due this month: all, completed and
    ' not completed.
    <Fact>
    Public Sub LogManagementCountsEachPersonsCalls()
        AddDepartment(930001, "SALES OFFICE")
        Dim cust = EnterCustomer("Office Interiors")
        EnterStaff("Sally", "Office", "SALES OFFICE", True)
        Dim due = New Date(Today.Year, Today.Month, 1)
        LogCall(cust, "HIGH", "Sally Office", "OPEN", due)
        LogCall(cust, "HIGH", "Sally Office", "COMPLETED", due)
        Dim f = Session.Find(Of frmCustServManage)(OpenFresh("Customer Services", "Log Management", "Customer Services Log Management"))
        Assert.Empty(s.Saying(Sub() f.btnThisMonth.PerformClick()))
        Dim row = f.lviewData.Items.Cast(Of ListViewItem)().Single(Function(r) r.SubItems(1).Text = "SALLY OFFICE")
        Assert.Equal({"002", "001", "001"}, {row.SubItems(2).Text, row.SubItems(3).Text, row.SubItems(4).Text})
    End Sub

    ' HelpDesk Management counts each I.T. member's jobs due this month: all, completed and not
    ' completed.
    <Fact>
    Public Sub HelpDeskManagementCountsEachPersonsJobs()
        AddDepartment(920001, "I.T.")
        EnterStaff("Tina", "Support", "I.T.", False)
        Dim due = New Date(Today.Year, Today.Month, 1)
        LogJob("TINA SUPPORT", "HIGH", "TINA SUPPORT", due, "Printer offline")
        LogJob("TINA SUPPORT", "HIGH", "TINA SUPPORT", due, "Mouse broken", True)
        Dim f = Session.Find(Of frmITmanage)(OpenFresh("I.T.", "HelpDesk Management", "I.T. HelpDesk Management"))
        Assert.Empty(s.Saying(Sub() f.btnThisMonth.PerformClick()))
        Dim row = f.lviewData.Items.Cast(Of ListViewItem)().Single(Function(r) r.SubItems(1).Text = "TINA SUPPORT")
        Assert.Equal({"002", "001", "001"}, {row.SubItems(2).Text, row.SubItems(3).Text, row.SubItems(4).Text})
    End Sub

    ' HelpDesk Scheduler shows the day's jobs not yet completed, today's first: who asked, the
    ' system and the priority.
    <Fact>
    Public Sub HelpDeskSchedulerShowsTodaysJobs()
        AddDepartment(920001, "I.T.")
        EnterStaff("Ian", "Tech", "I.T.", False)
        Dim jobNo = LogJob("SYSTEM ADMINISTRATOR", "LOW", "IAN TECH", Today, "Stock screen slow")(1).Split(" "c)(2)
        Dim page As DevExpress.XtraTab.XtraTabPage = Nothing
        Assert.Empty(s.Saying(Sub() page = OpenFresh("I.T.", "HelpDesk Scheduler", "I.T. HelpDesk Scheduler")))
        Dim f = Session.Find(Of frmITSched)(page)
        Dim job = f.lviewJobs.Items.Cast(Of ListViewItem)().Single(Function(r) r.Text.Trim() = jobNo)
        Assert.Equal({"SYSTEM ADMINISTRATOR", "ACCOUNTS", "LOW"}, {job.SubItems(1).Text, job.SubItems(2).Text, job.SubItems(3).Text})
        Assert.StartsWith(Today.ToString("ddd, dd MMM yyyy") & " has ", f.lblJobStats.Text)
    End Sub

    ' Log Scheduler counts each day's calls not yet completed and lists the first day's: the
    ' customer, the request type and the priority.
    <Fact>
    Public Sub LogSchedulerShowsTheDaysCalls()
        Dim cust = EnterCustomer("Green Homes")
        EnterStaff("Carol", "Service", "Administration", True, True)
        Dim open = LogCall(cust, "HIGH", "Carol Service", "OPEN", Today)
        LogCall(cust, "HIGH", "Carol Service", "COMPLETED", Today)
        Dim page As DevExpress.XtraTab.XtraTabPage = Nothing
        Assert.Empty(s.Saying(Sub() page = OpenFresh("Customer Services", "Log Scheduler", "Customer Services Log Scheduler")))
        Dim f = Session.Find(Of frmCustServSched)(page)
        Dim job = f.lviewJobs.Items.Cast(Of ListViewItem)().Single(Function(r) CInt(r.Text) = open)
        Assert.Equal({"Green Homes", "Fault", "HIGH"}, {job.SubItems(1).Text, job.SubItems(2).Text, job.SubItems(3).Text})
        Assert.Equal(Today.ToString("ddd, dd MMM yyyy") & " has 1 job(s)", f.lblJobStats.Text)
    End Sub

    ' Sales Analysis charts the orders of each period of the year, for all the sales outlets
    ' set up, and shows the figures under the chart when asked.
    <Fact>
    Public Sub SalesAnalysisChartsThePeriods()
        AddPeriods("s3ACCOUNTPERIODS", 970000)
        Dim north = EnterOutlet(11, "North Shop")
        EnterOutlet(12, "South Shop")
        ' an order taken today at the North Shop, as Sales Orders saves its order and its order info
        Insert("s3ORDERS", "SYSID, ORDDATE, SALESOUTLET", 923003, Today.ToString("MM/dd/yyyy"), north)
        Insert("s3ORDERINFO", "SYSID, sORDERID", 923004, 923003)
        Dim page As DevExpress.XtraTab.XtraTabPage = Nothing
        Assert.Empty(s.Saying(Sub() page = s.OpenBehindGate("Analysis", "Sales Analysis")))
        Dim f = Session.Find(Of frmSalesAnalysis)(page)
        Dim outlets = f.lvSalesOutlets.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToList()
        Assert.Contains("North Shop", outlets)
        Assert.Contains("South Shop", outlets)
        f.cbData.Checked = True
        f.cbYear.Text = Today.Year.ToString()
        Assert.Empty(s.Saying(Sub() f.btRefresh.PerformClick()))
        Dim rows = DirectCast(f.dgvData.DataSource, DataSet).Tables(f.dgvData.DataMember).Rows.Cast(Of DataRow)().ToList()
        Assert.Equal(Enumerable.Range(1, 12).Select(Function(m) If(m = Today.Month, "1", "0")), rows.Select(Function(r) CStr(r("ORDERS0"))))
        Assert.All(rows, Sub(r) Assert.Equal(Today.Year.ToString(), CStr(r("pYEAR"))))
    End Sub

    ' Sales Analysis of the units alone names them on the chart's value axis.
    <Fact>
    Public Sub SalesAnalysisTitlesAChartOfUnitsAlone()
        AddPeriods("s3ACCOUNTPERIODS", 970000)
        Dim f = Session.Find(Of frmSalesAnalysis)(s.OpenBehindGate("Analysis", "Sales Analysis"))
        f.cbOrders.Checked = False
        f.cbValue.Checked = False
        f.cbUnits.Checked = True
        f.cbYear.Text = Today.Year.ToString()
        Assert.Empty(s.Saying(Sub() f.btRefresh.PerformClick()))
        Assert.Equal("Number of Units", f.Chart1.ChartAreas(0).AxisY.Title)
    End Sub

    ' Sales Analysis's Copy, with no figure selected under the chart, copies nothing and says nothing.
    <Fact>
    Public Sub SalesAnalysisCopiesNothingWithNoFigureSelected()
        AddPeriods("s3ACCOUNTPERIODS", 970000)
        Dim f = Session.Find(Of frmSalesAnalysis)(s.OpenBehindGate("Analysis", "Sales Analysis"))
        f.cbData.Checked = True
        f.cbYear.Text = Today.Year.ToString()
        Assert.Empty(s.Saying(Sub() f.btRefresh.PerformClick()))
        f.dgvData.ClearSelection()
        Assert.Empty(s.Saying(Sub() f.CopyToClip.PerformClick()))
    End Sub

    ' Analysis Relationships lists the divisions set up under Divisions/Customer Types.
    <Fact>
    Public Sub AnalysisRelationshipsListsTheDivisions()
        EnterDivision("RETAIL", "R")
        EnterDivision("COMMERCIAL", "C")
        Dim f = Session.Find(Of frmRelate)(OpenFresh("Analysis", "Analysis Relationships", "Analysis Relationships"))
        Dim divisions = f.dgvDiv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("DIVISION").Value)).ToList()
        Assert.Contains("RETAIL", divisions)
        Assert.Contains("COMMERCIAL", divisions)
    End Sub

    ' Geographical Analysis opens its screen, which holds nothing more (frmMapAnal has no controls);
    ' its tab closed (a double-click on it), the link opens it again.
    <Fact>
    Public Sub GeographicalAnalysisOpens()
        Dim page = s.OpenBehindGate("Analysis", "Geographical Analysis")
        Assert.Equal("Geographical Analysis", page.Text)
        Dim f = Session.Find(Of frmMapAnal)(page)
        Assert.NotNull(f)
        Assert.Same(s.Main, f.myDad)
        s.Main.xtcMain.SelectedTabPage = page
        Assert.Empty(s.Saying(Sub() Invoke(s.Main.xtcMain, "OnDoubleClick", EventArgs.Empty)))
        Assert.Equal("Geographical Analysis", s.OpenBehindGate("Analysis", "Geographical Analysis").Text)
    End Sub

    ' Staff/Users on a new database lists the first user with no message, as that screen writes a
    ' member of staff and a user; clicking the row shows the user's name, access level and customer type.
    <Fact>
    Public Sub StaffAndUsersListsTheFirstUser()
        Dim f As frmStaffAndUser = Nothing
        Assert.Empty(s.Saying(Sub() f = s.SysScreen(Of frmStaffAndUser)(Function(m) m.bbiStaff)))
        Dim admin = Enumerable.Range(0, f.gvStaff.RowCount).Single(Function(r) CStr(f.gvStaff.GetRowCellValue(r, "UserName")) = "ADMIN")
        Assert.Equal({"System", "Administrator", "System", "Administration", "10", "System"},
                     {"Forename", "Surname", "Division", "Dept", "Lvl", "CustType"}.Select(Function(c) CStr(f.gvStaff.GetRowCellValue(admin, c))))
        Assert.Empty(s.Saying(Sub() f.gvStaff.FocusedRowHandle = admin))
        Assert.Equal({"ADMIN", "10", "System", "admin"}, {f.txtUserName.Text, f.cboxAccess.Text, f.cboxCustType.Text, f.txtPassword.Text})
    End Sub

    ' Performance Targets spreads a target over the periods and saves it for a member of staff (the
    ' first user, in the division it ships with); a target with no name is refused.
    <Fact>
    Public Sub PerformanceTargetsSavesAnIndividualsTarget()
        AddPeriods("s3ACCOUNTPERIODS", 970000)
        Dim f = Session.Find(Of frmPerfTarg)(OpenFresh("Analysis", "Performance Targets", "Performance Targets"))
        Assert.Equal(Today.Year.ToString(), f.cbFinYear.Text)
        Assert.Equal({"You need to enter a target name"}, s.Saying(Sub() f.SimpleButton1.PerformClick()))
        f.txtTarName.Text = "Spring push"
        f.TextEdit1.Text = "1000"
        Assert.Empty(s.Saying(Sub() f.SimpleButton1.PerformClick()))
        Assert.Equal({" "}.Concat(Enumerable.Range(1, 12).Select(Function(i) "Period " & i)).Concat({"Total"}),
                     f.gridViewPeriods.Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn)().Select(Function(c) c.FieldName))
        s.Boxes.Run(Sub() f.gridViewPeriods.SetRowCellValue(0, "Period 1", 60))
        s.Boxes.Run(Sub() f.gridViewPeriods.SetRowCellValue(0, "Period 2", 40))
        Assert.Equal({"100", "1000"}, {CStr(f.gridViewPeriods.GetRowCellValue(0, "Total")), CStr(f.gridViewPeriods.GetRowCellValue(1, "Total"))})
        s.Boxes.Run(Sub() f.cbType.Text = "Individual")
        Assert.Contains("System Administrator", f.cbSub.Properties.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
        s.Boxes.Run(Sub() f.cbSub.Text = "System Administrator")
        Assert.Empty(s.Saying(Sub() f.SimpleButton2.PerformClick()))
        Dim y = Today.Year.ToString()
        Assert.Equal({"1|60|600|1|System|" & y, "2|40|400|1|System|" & y, "3|0|0|1|System|" & y},
                     Rows("SELECT PERIOD, TARGETPERC, TARGETCURR, STAFFMEMBER, DIVISION, YEAR FROM S3INDIVIDUALTARGETS WHERE TARGETNAME = ? AND PERIOD <= 3 ORDER BY PERIOD", "Spring push"))
    End Sub

    ' Performance Targets takes a period's percentage cleared in the grid as none: the totals follow.
    <Fact>
    Public Sub PerformanceTargetsTakesAClearedPercentageAsNone()
        AddPeriods("s3ACCOUNTPERIODS", 970000)
        Dim f = Session.Find(Of frmPerfTarg)(OpenFresh("Analysis", "Performance Targets", "Performance Targets"))
        f.txtTarName.Text = "Summer push"
        f.TextEdit1.Text = "1000"
        Assert.Empty(s.Saying(Sub() f.SimpleButton1.PerformClick()))
        s.Boxes.Run(Sub() f.gridViewPeriods.SetRowCellValue(0, "Period 1", 60))
        s.Boxes.Run(Sub() f.gridViewPeriods.SetRowCellValue(0, "Period 2", 40))
        s.Boxes.Run(Sub() f.gridViewPeriods.SetRowCellValue(0, "Period 2", DBNull.Value))
        Assert.Equal({"60", "600"}, {CStr(f.gridViewPeriods.GetRowCellValue(0, "Total")), CStr(f.gridViewPeriods.GetRowCellValue(1, "Total"))})
    End Sub

    ' Performance Targets saves an individual's target for a member HR > Staff > New made (who has no
    ' division) and Staff/Users made a user: the rows carry an empty division.
    <Fact>
    Public Sub PerformanceTargetsSavesATargetForAMemberMadeInHR()
        AddPeriods("s3ACCOUNTPERIODS", 970000)
        NewStaff("Hana", "Hired")
        Dim u = s.SysScreen(Of frmStaffAndUser)(Function(m) m.bbiStaff)
        s.Boxes.Run(Sub() u.clbFilterOpts.SetItemChecked(2, False)) ' Hide Staff Members with no User Name
        u.gvStaff.FocusedRowHandle = Enumerable.Range(0, u.gvStaff.RowCount).Single(Function(r) CStr(u.gvStaff.GetRowCellValue(r, "Surname")) = "Hired")
        s.Boxes.Run(Sub() u.bbiCreateUser.PerformClick())
        u.txtPassword.Text = "pass" : u.cboxAccess.SelectedItem = "1" : u.cboxCustType.SelectedItem = "System"
        Assert.Equal("The New User details have been Saved.", s.Saying(Sub() Click(u.btnSaveUser)).Last())
        Dim f = Session.Find(Of frmPerfTarg)(OpenFresh("Analysis", "Performance Targets", "Performance Targets"))
        f.txtTarName.Text = "Hana push" : f.TextEdit1.Text = "1000"
        Assert.Empty(s.Saying(Sub() f.SimpleButton1.PerformClick()))
        s.Boxes.Run(Sub() f.cbType.Text = "Individual")
        s.Boxes.Run(Sub() f.cbSub.Text = "Hana Hired")
        Assert.Empty(s.Saying(Sub() f.SimpleButton2.PerformClick()))
        Assert.Equal({"1|", "2|"}, Rows("SELECT PERIOD, DIVISION FROM S3INDIVIDUALTARGETS WHERE TARGETNAME = ? AND PERIOD <= 2 ORDER BY PERIOD", "Hana push"))
        ' (the user is disabled again: the trial's licence has room for one user besides ADMIN, Carol of the Log jobs)
        u.chkUserEnabled.Checked = False
        s.Boxes.Run(Sub() Click(u.btnUpdateUser))
    End Sub

    ' Performance Targets saves a target of type Division, the type it opens on, for a division
    ' entered under Divisions/Customer Types: a row a period.
    <Fact>
    Public Sub PerformanceTargetsSavesADivisionsTarget()
        AddPeriods("s3ACCOUNTPERIODS", 970000)
        EnterDivision("North", "NO")
        Dim f = Session.Find(Of frmPerfTarg)(OpenFresh("Analysis", "Performance Targets", "Performance Targets"))
        Assert.Equal("Division", f.cbType.Text)
        f.txtTarName.Text = "North push"
        f.TextEdit1.Text = "2000"
        Assert.Empty(s.Saying(Sub() f.SimpleButton1.PerformClick()))
        s.Boxes.Run(Sub() f.gridViewPeriods.SetRowCellValue(0, "Period 1", 25))
        Assert.Contains("North", f.cbSub.Properties.Items.Cast(Of Object)().Select(Function(o) CStr(o)))
        s.Boxes.Run(Sub() f.cbSub.Text = "North")
        Assert.Empty(s.Saying(Sub() f.SimpleButton2.PerformClick()))
        Dim y = Today.Year.ToString()
        Assert.Equal({"1|25|500|North|" & y, "2|0|0|North|" & y},
                     Rows("SELECT t.PERDIOD, t.TARGETPERC, t.TARGETCURR, d.DIVISION, t.YEAR FROM s3DIVISIONTARGETS t JOIN s3STAFFDIVISIONS d ON d.SYSID = t.DIVISION WHERE t.NAME = ? AND t.PERDIOD <= 2 ORDER BY t.PERDIOD", "North push"))
    End Sub

    ' Intake Analysis totals the divisions set up in Report Admin: a division grouped by customer
    ' type, with a statistical column of the units of a stock type ordered, and its SQL generated;
    ' Generate Totals then sums an order of this period.
    <Fact>
    Public Sub IntakeAnalysisTotalsTheUnitsOrdered()
        AddPeriods("agACCOUNTPERIODS", 980000)
        EnterDivision("Intake", "IN", "Trade", "TR")
        EnterTypeOrder("99", "Doors", "Trade Doors Ltd", "Trade", 990004, 5)
        ' Report Admin, from System Options
        Dim a = s.SysScreen(Of frmIntakeAnalysisAdmin)(Function(m) m.bbiReportAdmin)
        Dim click = Function(b As Control) s.Saying(Sub() Invoke(b, "OnClick", EventArgs.Empty))
        a.cbDivision.SelectedItem = "Intake"
        a.cbGrouping.SelectedItem = "Customer Type"
        a.lbCustTypes.SetItemChecked(0, True)
        Assert.Empty(click(a.btnAddGroup))
        a.txtColType.SelectedItem = "STATISTICAL"
        a.chLBInvField.SelectedItem = "[Doors]"
        Assert.Empty(click(a.SimpleButton1))
        Assert.Equal({"No column name entered."}, click(a.btnAdd))
        a.txtColName.Text = "Units"
        a.CheckEdit5.Checked = True
        Assert.Equal({"[Doors]"}, click(a.btnAdd))
        Assert.Equal({"SQL successfully generated for intake reports."}, click(a.SimpleButton4))
        Dim page As DevExpress.XtraTab.XtraTabPage = Nothing
        s.Boxes.Run(Sub() page = OpenFresh("Analysis", "Intake Analysis", "Intake Analysis"))
        Dim f = Session.Find(Of frmIntakeAnalysis)(page)
        s.Boxes.Run(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage1)
        Assert.Empty(s.Saying(Sub() f.SimpleButton1.PerformClick()))
        Dim division = Session.Find(Of ucAnalCont)(f)
        Assert.Equal("Intake Division", division.LabelControl1.Text)
        Assert.Equal({"Trade", "5.00"}, {CStr(division.GridView1.GetRowCellValue(0, division.GridView1.Columns(0))), CStr(division.GridView1.GetRowCellValue(0, "Units"))})
        Assert.Equal("5", f.txtGrandTotStat.Text)
        ' A second column of the same sum, titled ASSEMBLY, shows when last year (whose year before
        ' has no periods: no last-year columns) is viewed.
        a.txtColName.Text = "ASSEMBLY"
        Assert.Equal({"[Doors]"}, click(a.btnAdd))
        Assert.Equal({"SQL successfully generated for intake reports."}, click(a.SimpleButton4))
        s.Boxes.Run(Sub()
                        f.chUseThisYear.Checked = False
                        f.chUsePeriodNum.Checked = False
                        f.cbFinYear.Text = (Today.Year - 1).ToString()
                    End Sub)
        Assert.Equal({"There are no periods setup for the previous financial year so last year totals and difference column will not be shown."}, s.Saying(Sub() f.SimpleButton1.PerformClick()))
        division = Session.Find(Of ucAnalCont)(f)
        Assert.True(division.GridView1.Columns("ASSEMBLY").Visible)
    End Sub

    ' A column of Report Admin whose equation takes one stock type's units as a percentage of
    ' another's (here of the same) gives 100 in the SQL generated for its division.
    <Fact>
    Public Sub IntakeAnalysisTakesAPercentage()
        AddPeriods("agACCOUNTPERIODS", 980000)
        EnterDivision("Share", "SH", "Joinery", "JN")
        EnterTypeOrder("98", "Drawers", "Joinery Drawers Ltd", "Joinery", 990014, 4)
        Dim a = s.SysScreen(Of frmIntakeAnalysisAdmin)(Function(m) m.bbiReportAdmin)
        Dim click = Function(b As Control) s.Saying(Sub() Invoke(b, "OnClick", EventArgs.Empty))
        a.cbDivision.SelectedItem = "Share"
        a.cbGrouping.SelectedItem = "Customer Type"
        a.lbCustTypes.SetItemChecked(0, True)
        Assert.Empty(click(a.btnAddGroup))
        a.txtColType.SelectedItem = "STATISTICAL"
        a.chLBInvField.SelectedItem = "[Drawers]"
        Assert.Empty(click(a.SimpleButton1))
        a.cbOperator.SelectedItem = "PERCENTAGE"
        Assert.Empty(click(a.SimpleButton2))
        Assert.Empty(click(a.SimpleButton1))
        a.txtColName.Text = "Share"
        Assert.Equal({"[Drawers],%,[Drawers]"}, click(a.btnAdd))
        Dim share = CStr(s.Sql("SELECT SYSID FROM s3STAFFDIVISIONS WHERE DIVISION = ?", "Share").Fields(0).Value)
        Try
            Assert.Equal({"SQL successfully generated for intake reports."}, click(a.SimpleButton4))
            ' (run as Intake Analysis runs a division's SQL: its customer type and this month put in;
            ' its screen takes one SQL for all divisions grouped by customer type, the other job's too)
            Dim first = New Date(Today.Year, Today.Month, 1)
            Dim sql = CStr(s.Sql("SELECT SQL FROM AGINTAKESQL WHERE DIVISION = ?", share).Fields(0).Value).Replace("'GROUP'", "'JN'")
            For Each p In {"START DATE", "START DATE LY"}
                sql = sql.Replace("'" & p & "'", "'" & first.ToString("MM/dd/yyyy") & " 00:00:00'")
            Next
            For Each p In {"END DATE", "END DATE LY"}
                sql = sql.Replace("'" & p & "'", "'" & first.AddMonths(1).AddDays(-1).ToString("MM/dd/yyyy") & " 23:59:59'")
            Next
            Assert.Equal(100, CInt(s.Sql(sql).Fields("Share").Value))
        Finally
            ' (the column and its SQL taken out again: with its orders gone it would divide by nought)
            s.Sql("DELETE FROM AGINTAKEANALYSIS2 WHERE COLTITLE = ?", "Share")
            s.Sql("DELETE FROM AGINTAKESQL WHERE DIVISION = ?", share)
        End Try
    End Sub

    ' Intake Analysis, once the financial periods are set up as its message asks, opens on the
    ' current period with last year's dates beside it and no message; Generate Totals sums the
    ' divisions set up in Report Admin (none yet: nothing to sum, no error). Printing finds no
    ' printer on this machine and says so.
    <Fact>
    Public Sub IntakeAnalysisOpensOnTheCurrentPeriod()
        AddPeriods("agACCOUNTPERIODS", 980000)
        AddPeriods("s3ACCOUNTPERIODS", 970000)
        Dim page As DevExpress.XtraTab.XtraTabPage = Nothing
        Assert.Empty(s.Saying(Sub() page = OpenFresh("Analysis", "Intake Analysis", "Intake Analysis")))
        Dim f = Session.Find(Of frmIntakeAnalysis)(page)
        Dim m = Today.Month.ToString()
        Assert.Equal({Today.Year.ToString(), m, m}, {f.cbFinYear.Text, f.cbPerFrom.Text, f.cbPerTo.Text})
        Dim first = New Date(Today.Year, Today.Month, 1)
        Dim dates = "Dates: " & first.ToString("dd/MM/yyyy") & " to " & first.AddMonths(1).AddDays(-1).ToString("dd/MM/yyyy")
        Assert.Equal(dates & vbCrLf & "LY Dates: " & first.AddYears(-1).ToString("dd/MM/yyyy") & " to " & first.AddMonths(1).AddDays(-1).AddYears(-1).ToString("dd/MM/yyyy"), f.LabelControl4.Text.Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
        s.Boxes.Run(Sub() f.XtraTabControl1.SelectedTabPage = f.XtraTabPage1)
        Assert.Empty(s.Saying(Sub() f.SimpleButton1.PerformClick()))
        Assert.Equal("0", f.txtGrandTotFin.Text)
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() s.Boxes.Run(Sub() f.SimpleButton2.PerformClick()))
        Assert.IsType(Of Drawing.Printing.InvalidPrinterException)(If(ex.InnerException, ex))
        ' By period it offers the period's weeks, numbered as Week No. numbers them (week 1 holds the
        ' first Thursday): a month of this year that starts on a Monday offers that Monday's week first.
        Dim monday = Enumerable.Range(2, 11).Select(Function(i) New Date(Today.Year, i, 1)).First(Function(d) d.DayOfWeek = DayOfWeek.Monday)
        Dim pick = Sub(c As DevExpress.XtraEditors.ComboBoxEdit) c.SelectedIndex = Enumerable.Range(0, c.Properties.Items.Count).First(Function(i) CInt(c.Properties.Items(i)) = monday.Month)
        Assert.Empty(s.Saying(Sub()
                                  If monday.Month > Today.Month Then pick(f.cbPerTo)   ' (the end first when it moves on)
                                  pick(f.cbPerFrom)
                                  pick(f.cbPerTo)
                              End Sub))
        Assert.Equal(CStr(Globalization.CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(monday, Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)), CStr(f.cbWeek.Properties.Items(0)))
    End Sub

    ' Intake Analysis by week number of a financial year (not this year's) whose 1 January is a
    ' Wednesday, 2025: week 1 starts on Monday 30 December 2024, and each week chosen starts seven
    ' days after the one before. Its summary page counts the weeks alike.
    <Fact>
    Public Sub IntakeAnalysisWeeksOfAYearStartingOnAWednesday()
        AddPeriods("agACCOUNTPERIODS", 980000)
        AddPeriods("s3ACCOUNTPERIODS", 970000)
        Insert("s3ACCOUNTPERIODS", "SYSID, PYEAR, PPERIODNO, PPERIODSTART, PPERIODEND", 970100, "2025", 1, "01/01/2025 0:00", "01/31/2025 23:59")
        Dim page As DevExpress.XtraTab.XtraTabPage = Nothing
        Assert.Empty(s.Saying(Sub() page = OpenFresh("Analysis", "Intake Analysis", "Intake Analysis")))
        Dim f = Session.Find(Of frmIntakeAnalysis)(page)
        Assert.Empty(s.Saying(Sub()
                                  f.chUseThisYear.Checked = False
                                  f.cbFinYear.Text = "2025"
                                  f.chWeekNo.Checked = True
                                  f.cbWeek.Text = "3"
                              End Sub))
        Assert.StartsWith("Dates: 13/01/2025 to 19/01/2025", f.LabelControl4.Text)
        Dim menu = Session.Find(Of myAnalysisMenu)(f.XtraTabPage2)
        Assert.Empty(s.Saying(Sub()
                                  menu.cbUseThisYear.Checked = False
                                  menu.cbPeriodFrom.SelectedItem = "1"
                                  menu.cbPeriodTo.SelectedItem = "1"
                                  menu.cbYear.SelectedItem = "2025"
                                  menu.cbWeekNo.Checked = True
                                  menu.cbWeekNos.SelectedItem = "3"
                              End Sub))
        Assert.Equal({"13/01/2025", "19/01/2025"}, {menu.lDateFrom.Text, menu.lDateTo.Text})
    End Sub

End Class

' HR & Training works the staff roles of the C.R.M. (frmCustRole), whose tables only the C.R.M.
' edition's database has: its jobs are tried on that database.
Public Class HrJobs
    Inherits AnalysisHrItSteps
    Implements IClassFixture(Of CrmSession)

    Public Sub New(ByVal s As CrmSession, ByVal out As ITestOutputHelper)
        MyBase.New(s, out)
    End Sub

    ' Focuses a member of staff on the list by name.
    Private Shared Sub Choose(ByVal cal As frmHRCalendar, ByVal name As String)
        cal.gridViewStaff.FocusedRowHandle = Enumerable.Range(0, cal.gridViewStaff.RowCount).Single(Function(r) CStr(cal.gridViewStaff.GetRowCellValue(r, "Name")) = name)
    End Sub

    ' HR's staff screen makes a new member of staff: New then Apply writes the member, their HR
    ' details (no ID entered) and their first week's hours, and puts them on the staff list.
    <Fact>
    Public Sub StaffNewThenApplyAddsAMember()
        Dim d = NewStaff("Nina", "Newstart")
        Dim id = d.myStaffID
        Assert.NotNull(id)
        Assert.Equal({"Nina|Newstart|Administration|True"}, Rows("SELECT s.FORENAME, s.SURNAME, p.DEPARTMENT, s.ENABLED FROM s3STAFF s JOIN s3STAFFDEPARTMENTS p ON p.SYSID = s.DEPARTMENT WHERE s.STAFFID = ?", id))
        Assert.Equal({"|" & Today.ToString("MM/dd/yyyy")}, Rows("SELECT sUNIQUEID, CONVERT(varchar(10), dSTART, 101) FROM agHRSTAFFDETAIL WHERE sSTAFFID = ?", id))
        Assert.Equal({"1"}, Rows("SELECT iWEEK FROM agHRSTAFFHOURS WHERE sSTAFFID = ?", id))
        Dim cal = d.myMum
        Assert.Contains("Nina Newstart", Enumerable.Range(0, cal.gridViewStaff.RowCount).Select(Function(r) CStr(cal.gridViewStaff.GetRowCellValue(r, "Name"))))
    End Sub

    ' HR opens each screen of its ribbon (staff, maintenance, scheduling, correspondence,
    ' overview) without a message; the staff screen lists the staff, and the schedule's pages load
    ' as they are chosen.
    <Fact>
    Public Sub HROpensItsScreens()
        NewStaff("Harriet", "Resources")
        ' (the program keeps this tab for the session: once closed it does not open again)
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        For Each b In {hr.barbttnStaff, hr.barbttnMaint, hr.barbttnSched, hr.barbttnCorr, hr.barbttnOverview}
            Assert.Empty(s.Saying(Sub() b.PerformClick()))
        Next
        ' (each page once, whichever job of this class opened it first)
        Dim pages = hr.tbMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Select(Function(t) t.Text).ToList()
        Assert.All({"frmStaff", "frmMaint", "frmSched", "frmCorr", "frmOverview"}, Sub(p) Assert.Single(pages, p))
        Dim staff As frmHRStaff = Nothing
        Dim cal = StaffList(staff)
        Assert.Contains("Harriet Resources", Enumerable.Range(0, cal.gridViewStaff.RowCount).Select(Function(r) CStr(cal.gridViewStaff.GetRowCellValue(r, "Name"))))
        Dim sched = Session.Find(Of frmHRSched)(hr)
        For Each pg In sched.tabSchedMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Concat(sched.tabSchedTraining.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)()).ToList()
            Dim tc = DirectCast(pg.Parent, DevExpress.XtraTab.XtraTabControl)
            Assert.Empty(s.Saying(Sub() tc.SelectedTabPage = pg))
        Next
    End Sub

    ' The staff screen's calendar shows in its page; Staff View opens the chosen member's details in
    ' a page of their name, a double-click on the list does the same, and a member already open is
    ' brought forward, not opened twice.
    <Fact>
    Public Sub StaffViewOpensAMembersDetails()
        Dim vera = NewStaff("Vera", "Viewer").myStaffID
        NewStaff("Dan", "Double")
        Dim staff As frmHRStaff = Nothing
        Dim cal = StaffList(staff)
        Assert.True(cal.Visible)
        Choose(cal, "Vera Viewer")
        Assert.Empty(s.Saying(Sub() cal.bttnStaffView.PerformClick()))
        Assert.Equal("Vera Viewer", staff.tabStaff.SelectedTabPage.Text)
        Assert.Equal(vera, Session.Find(Of frmHRStaffDetail)(staff.tabStaff.SelectedTabPage).myStaffID)
        Dim list = cal.gridStaff.Controls.OfType(Of DataGridView)().First()
        Choose(cal, "Dan Double")
        Assert.Empty(s.Saying(Sub() Invoke(list, "OnDoubleClick", EventArgs.Empty)))
        Assert.Equal("Dan Double", staff.tabStaff.SelectedTabPage.Text)
        Choose(cal, "Vera Viewer")
        Dim pages = staff.tabStaff.TabPages.Count
        Assert.Empty(s.Saying(Sub() Invoke(list, "OnDoubleClick", EventArgs.Empty)))
        Assert.Equal("Vera Viewer", staff.tabStaff.SelectedTabPage.Text)
        Assert.Equal(pages, staff.tabStaff.TabPages.Count)
    End Sub

    ' A member's week saved on their Staff View's schedule with Thursday hours (and no Monday)
    ' opens again with Thursday ticked and its times, and Monday not ticked.
    <Fact>
    Public Sub StaffViewShowsAStoredThursday()
        NewStaff("Thea", "Thursday")
        Dim staff As frmHRStaff = Nothing
        Dim cal = StaffList(staff)
        Choose(cal, "Thea Thursday")
        Assert.Empty(s.Saying(Sub() cal.bttnStaffView.PerformClick()))
        Dim d = Session.Find(Of frmHRStaffDetail)(staff.tabStaff.SelectedTabPage)
        d.tabStaffDetail.SelectedTabPage = d.tabpageJobRole
        d.XtraTabControl2.SelectedTabPage = d.tabPageSchedule
        d.chkMonday.Checked = False
        d.chkThursday.Checked = True
        d.timeStartThursday.Text = "09:00"
        d.timeFinThursday.Text = "17:00"
        d.timeLunchStartThursday.Text = "12:00"
        d.timeLunchFinThursday.Text = "13:00"
        Assert.Equal({"Save Successful"}, s.Saying(Sub() d.bttnSchedSave.PerformClick()))
        Assert.Empty(s.Saying(Sub() Invoke(staff.tabStaff, "OnDoubleClick", EventArgs.Empty)))
        cal = StaffList(staff)
        Choose(cal, "Thea Thursday")
        Assert.Empty(s.Saying(Sub() cal.bttnStaffView.PerformClick()))
        d = Session.Find(Of frmHRStaffDetail)(staff.tabStaff.SelectedTabPage)
        Assert.Equal("Thea Thursday", staff.tabStaff.SelectedTabPage.Text)
        Assert.True(d.chkThursday.Checked)
        Assert.False(d.chkMonday.Checked)
        Assert.Equal("17:00", d.timeFinThursday.Time.ToString("HH:mm"))
    End Sub

    ' Edit Absence on the staff calendar moves an absence to other days of its month: it is kept on
    ' its new days only.
    <Fact>
    Public Sub EditAbsenceMovesAnAbsence()
        Dim id = NewStaff("Ed", "Moved").myStaffID
        Dim month = New Date(Today.Year, Today.Month, 1).AddMonths(-2)
        ' (the 3rd to the 5th, as Add Absence writes an absence)
        s.Sql("INSERT INTO agHRSTAFFATTENDANCE (SYSHRSTAFFATTENDANCE, sSTAFFID, dSTART, dEND, sTYPE, sNOTES, sAUTHORISEDBY, bDOCTORSNOTE, bPAYED, bHALFDAY, bHALFDAYSTART, bHALFDAYFINISH) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
              936001, id, month.AddDays(2).ToString("MM/dd/yyyy 09:00:00"), month.AddDays(4).ToString("MM/dd/yyyy 17:00:00"), "Holiday", "", "System Administrator", "False", "True", "False", "False", "False")
        Dim staff As frmHRStaff = Nothing
        Dim cal = StaffList(staff)
        Choose(cal, "Ed Moved")
        Dim v = cal.gridviewCalendar
        v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(r) CDate(v.GetRowCellValue(r, "Date")).ToString("MM/yyyy") = month.ToString("MM/yyyy"))
        v.FocusedColumn = v.Columns("4")
        s.WithDialog(Of frmHRAbsence)(Sub() cal.EditAbsenceToolStripMenuItem.PerformClick(),
                                      Sub(d)
                                          d.dateStart.DateTime = month.AddDays(9)
                                          d.dateFinish.DateTime = month.AddDays(11)
                                          d.comboType.SelectedItem = "Holiday"
                                          d.bttnEditSave.PerformClick()
                                      End Sub)
        Assert.Equal({month.AddDays(9).ToString("MM/dd/yyyy") & "|" & month.AddDays(11).ToString("MM/dd/yyyy")},
                     Rows("SELECT CONVERT(varchar(10), dSTART, 101), CONVERT(varchar(10), dEND, 101) FROM agHRSTAFFATTENDANCE WHERE sSTAFFID = ?", id))
    End Sub

    ' A holiday of three days saved on a member's Sickness and Holidays page counts three days in
    ' the staff list's holiday total.
    <Fact>
    Public Sub StaffListCountsEachDayOfAHoliday()
        NewStaff("Hugo", "Threedays")
        Dim staff As frmHRStaff = Nothing
        Dim cal = StaffList(staff)
        Choose(cal, "Hugo Threedays")
        s.Boxes.Run(Sub() cal.bttnStaffView.PerformClick())
        Dim d = Session.Find(Of frmHRStaffDetail)(staff.tabStaff.SelectedTabPage)
        Assert.Empty(s.Saying(Sub() d.tabStaffDetail.SelectedTabPage = d.tabpageSicknessAndHolidays))
        d.bttnViewAdd.PerformClick()
        d.comboType.EditValue = "Holiday"
        d.comboDateStart.EditValue = Today
        d.comboDateEnd.EditValue = Today.AddDays(2)
        Assert.Empty(s.Saying(Sub() d.bttnEditSave.PerformClick()))
        Assert.Empty(s.Saying(Sub() Invoke(staff.tabStaff, "OnDoubleClick", EventArgs.Empty)))
        cal = StaffList(staff)
        Assert.Empty(s.Saying(Sub() Choose(cal, "Hugo Threedays")))
        Assert.Equal("Total Days Holiday: 3", cal.lblDaysHoliday.Text)
    End Sub

    ' HR's Staff, once its calendar has loaded, leaves no window of its own on screen (the staff
    ' roles form the calendar makes in the background stays unseen).
    <Fact>
    Public Sub StaffLeavesNoWindowOfItsOwn()
        StaffList(Nothing)
        Assert.Empty(Application.OpenForms.OfType(Of frmCustRole)().Where(Function(f) f.Visible AndAlso f.Parent Is Nothing))
    End Sub

    ' The fingerprint reader has no sensor: New Print starts it and no image ever comes, so the
    ' template it saves to the thumb is empty (zeros), which the thumb's column does not take: the
    ' program says so, stops the reader and keeps the member's print row with no thumb.
    <Fact>
    Public Sub NewPrintWithNoSensorSavesNoThumb()
        Dim fay = NewStaff("Fay", "Finger").myStaffID
        Dim staff As frmHRStaff = Nothing
        Dim cal = StaffList(staff)
        Choose(cal, "Fay Finger")
        s.Boxes.Run(Sub() cal.bttnStaffView.PerformClick())
        Dim d = Session.Find(Of frmHRStaffDetail)(staff.tabStaff.SelectedTabPage)
        s.Boxes.Run(Sub() d.tabStaffDetail.SelectedTabPage = d.tabpageClockIn)
        Assert.Empty(s.Saying(Sub() d.bttnInsert.PerformClick()))
        Assert.Equal("Save Print To Selected Finger", d.bttnInsert.Text)
        d.gridviewPrint.FocusedRowHandle = 0
        Assert.Equal({"There was an Error Saving the File."}, s.Saying(Sub() d.bttnInsert.PerformClick()))
        Assert.Equal("New Print", d.bttnInsert.Text)
        Assert.False(d.bttnCancelPrint.Visible)
        Assert.True(IsDBNull(d.gridviewPrint.GetRowCellValue(0, "Print")))
        Dim rs = s.Sql("SELECT COUNT(*), COUNT(iTHUMB) FROM agHRPRINT WHERE sSTAFFID = ?", fay)
        Assert.Equal({"1", "0"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
    End Sub

    ' A training course as HR's maintenance screen makes one (once a session): New Course, the name,
    ' description and length, a department if given, a level added with its box's button, Save.
    Private Sub EnterCourse(ByVal name As String, Optional ByVal dept As String = Nothing)
        If Not s.Sql("SELECT SYSHRTRAININGCOURSES FROM agHRTRAININGCOURSES WHERE sCOURSENAME = ?", name).EOF Then Return
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnMaint.PerformClick())
        Dim m = Session.Find(Of frmHRMaintenance)(hr)
        ' (its courses page, which a job before may have left for another)
        s.Boxes.Run(Sub() m.tabMaint.SelectedTabPage = m.XtraTabPage1)
        m.XtraTabControl3.SelectedTabPage = m.tabpageCourses
        Assert.Empty(s.Saying(Sub() m.bttnNew.PerformClick()))
        m.txtName.Text = name
        m.memoDesc.Text = "Basic " & name.ToLower()
        m.txtDays.Text = "1"
        m.txtHours.Text = "0"
        m.txtMins.Text = "0"
        If dept IsNot Nothing Then Assert.Empty(s.Saying(Sub() m.comboDepts.EditValue = dept))
        m.txtLvlAdd.Text = "Beginner"
        Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Empty(s.Saying(Sub() press.Invoke(m.txtLvlAdd, {m.txtLvlAdd.Properties.Buttons(0)})))
        Assert.Empty(s.Saying(Sub() m.bttnSave.PerformClick()))
    End Sub

    ' The schedule's pages load what was entered as they are chosen: the courses page the courses
    ' set up under HR maintenance, the special dates page a special date entered on it (New, the
    ' name, dates and times, Save).
    <Fact>
    Public Sub SchedulePagesLoadAsTheyAreChosen()
        EnterCourse("First Aid")
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnSched.PerformClick())
        Dim sched = Session.Find(Of frmHRSched)(hr)
        Dim names = Function(v As DevExpress.XtraGrid.Views.Grid.GridView, col As String) Enumerable.Range(0, v.RowCount).Select(Function(r) CStr(v.GetRowCellValue(r, col))).ToList()
        For Each pg In {sched.tabpageTraining, sched.tabpagePlans, sched.tabpageCourses}
            Dim tc = DirectCast(pg.Parent, DevExpress.XtraTab.XtraTabControl)
            Assert.Empty(s.Saying(Sub() tc.SelectedTabPage = pg))
        Next
        Assert.Contains("First Aid", names(sched.gridviewSchedCourses, "Course Name"))
        Assert.Empty(s.Saying(Sub() sched.tabSchedMain.SelectedTabPage = sched.tabpageDates))
        Assert.Empty(s.Saying(Sub() sched.bttnSave.PerformClick()))
        sched.txtName.Text = "Boxing Day"
        sched.memoDesc.Text = "Office closed"
        sched.dateStart.EditValue = New Date(Today.Year, 12, 26)
        sched.dateEnd.EditValue = New Date(Today.Year, 12, 26)
        sched.timeStart.EditValue = New Date(Today.Year, 12, 26, 9, 0, 0)
        sched.timeEnd.EditValue = New Date(Today.Year, 12, 26, 17, 0, 0)
        sched.chkPayed.Checked = True
        Assert.Empty(s.Saying(Sub() sched.bttnSave.PerformClick()))
        Assert.Contains("Boxing Day", names(sched.gridviewDates, "Name"))
        Assert.Equal({"-1|12/26/" & Today.Year & " 09:00|12/26/" & Today.Year & " 17:00|Holiday|Office closed|ADMIN|True"},
                     Rows("SELECT sSTAFFID, CONVERT(varchar(10), dSTART, 101) + ' ' + CONVERT(varchar(5), dSTART, 108), CONVERT(varchar(10), dEND, 101) + ' ' + CONVERT(varchar(5), dEND, 108), sTYPE, sNOTES, sAUTHORISEDBY, bPAYED FROM agHRSTAFFATTENDANCE WHERE sNAME = ?", "Boxing Day"))
    End Sub

    ' The scheduled courses list with none scheduled yet; a course scheduled from the course list
    ' has no dates, and in Edit an End entered while its Start is still empty is kept, with no
    ' message.
    <Fact>
    Public Sub ScheduledCourseTakesAnEndWithNoStartYet()
        EnterCourse("First Aid")
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnSched.PerformClick())
        Dim sched = Session.Find(Of frmHRSched)(hr)
        Dim v = sched.gridviewSchedCourses
        Assert.Empty(s.Saying(Sub() sched.tabSchedMain.SelectedTabPage = sched.tabpageTraining))
        Assert.Empty(s.Saying(Sub() sched.tabSchedTraining.SelectedTabPage = sched.tabpageCourses))
        Assert.Equal("View Current Courses", sched.bttnCourseView.Text)
        Assert.Empty(s.Saying(Sub() sched.bttnCourseView.PerformClick()))
        Assert.Empty(s.Saying(Sub() sched.bttnCourseView.PerformClick()))
        v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).Single(Function(r) CStr(v.GetRowCellValue(r, "Course Name")) = "First Aid")
        Assert.Empty(s.Saying(Sub() sched.bttnCourseEdit.PerformClick()))
        Assert.Empty(s.Saying(Sub() sched.bttnCourseEdit.PerformClick()))
        Dim ends = New Date(Today.Year, 12, 27, 17, 0, 0)
        Assert.Empty(s.Saying(Sub() v.SetRowCellValue(v.FocusedRowHandle, "End", ends)))
        Assert.Equal(ends, CDate(v.GetRowCellValue(v.FocusedRowHandle, "End")))
        Assert.True(IsDBNull(v.GetRowCellValue(v.FocusedRowHandle, "Start")))
        Assert.Empty(s.Saying(Sub() sched.bttnCourseCancel.PerformClick()))
        Assert.Empty(s.Saying(Sub() sched.bttnCourseView.PerformClick()))
    End Sub

    ' A special date over several days, its end earlier in the day than its start, is saved; Edit
    ' and Update write its new description, and Delete takes it off the list.
    <Fact>
    Public Sub SpecialDateOverDaysIsSavedUpdatedAndDeleted()
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnSched.PerformClick())
        Dim sched = Session.Find(Of frmHRSched)(hr)
        Dim names = Function() Enumerable.Range(0, sched.gridviewDates.RowCount).Select(Function(r) CStr(sched.gridviewDates.GetRowCellValue(r, "Name"))).ToList()
        Assert.Empty(s.Saying(Sub() sched.tabSchedMain.SelectedTabPage = sched.tabpageDates))
        Assert.Empty(s.Saying(Sub() sched.bttnSave.PerformClick()))
        sched.txtName.Text = "Shutdown"
        sched.memoDesc.Text = "Plant closed"
        sched.dateStart.EditValue = New Date(Today.Year, 12, 28)
        sched.dateEnd.EditValue = New Date(Today.Year, 12, 30)
        sched.timeStart.EditValue = New Date(Today.Year, 12, 28, 13, 0, 0)
        sched.timeEnd.EditValue = New Date(Today.Year, 12, 28, 9, 0, 0)
        Assert.Empty(s.Saying(Sub() sched.bttnSave.PerformClick()))
        sched.gridviewDates.FocusedRowHandle = names().IndexOf("Shutdown")
        Assert.Empty(s.Saying(Sub() sched.bttnEdit.PerformClick()))
        sched.memoDesc.Text = "Plant shut"
        Assert.Empty(s.Saying(Sub() sched.bttnSave.PerformClick()))
        Assert.Equal({"12/28/" & Today.Year & " 13:00|12/30/" & Today.Year & " 09:00|Plant shut"},
                     Rows("SELECT CONVERT(varchar(10), dSTART, 101) + ' ' + CONVERT(varchar(5), dSTART, 108), CONVERT(varchar(10), dEND, 101) + ' ' + CONVERT(varchar(5), dEND, 108), sNOTES FROM agHRSTAFFATTENDANCE WHERE sNAME = ?", "Shutdown"))
        sched.gridviewDates.FocusedRowHandle = names().IndexOf("Shutdown")
        Assert.Empty(s.Saying(Sub() sched.bttnDelete.PerformClick()))
        Assert.DoesNotContain("Shutdown", names())
    End Sub

    ' HR's Overview, its bar closed and opened again, shows its scores at their height again.
    <Fact>
    Public Sub OverviewReopensAtItsHeight()
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnOverview.PerformClick())
        Dim o = Session.Find(Of frmHROver)(hr)
        Dim h = o.navMain.Height
        Assert.Empty(s.Saying(Sub() o.navgroupMain.Expanded = False))
        Assert.Empty(s.Saying(Sub() o.navgroupMain.Expanded = True))
        Assert.Equal(h, o.navMain.Height)
    End Sub

    ' HR's Overview counts each day of an illness (the row the staff details' attendance page
    ' writes) in its sick/absent days, the first and the last.
    <Fact>
    Public Sub OverviewCountsEachDayOfAnIllness()
        Dim id = NewStaff("Ian", "Ill").myStaffID
        s.Sql("INSERT INTO agHRSTAFFATTENDANCE (SYSHRSTAFFATTENDANCE, sSTAFFID, dSTART, dEND, sTYPE, sAUTHORISEDBY) VALUES (?, ?, ?, ?, ?, ?)",
              990001, id, "01/06/" & Today.Year - 1, "01/07/" & Today.Year - 1, "Illness", "ADMIN")
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnOverview.PerformClick())
        Dim b = Session.Find(Of frmHROverBrad)(Session.Find(Of frmHROver)(hr))
        s.Boxes.Run(Sub() b.radioGroupChart.SelectedIndex = 0)
        Assert.Empty(s.Saying(Sub() b.radioGroupChart.SelectedIndex = 3))
        Dim r = Enumerable.Range(0, b.gridviewOver.RowCount).Single(Function(i) CStr(b.gridviewOver.GetRowCellValue(i, "Name")) = "Ian Ill")
        Assert.Equal(2.0, CDbl(b.gridviewOver.GetRowCellValue(r, "myValue")))
    End Sub

    ' A course of a department chosen as a new course's prerequisite comes with its department,
    ' and no message.
    <Fact>
    Public Sub PrerequisiteBringsItsDepartment()
        EnterCourse("Manual Handling", "Administration")
        Dim m = Session.Find(Of frmHRMaintenance)(Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR")))
        Assert.Empty(s.Saying(Sub() m.bttnNew.PerformClick()))
        Assert.Empty(s.Saying(Sub() m.comboCourses.EditValue = "Manual Handling"))
        Assert.Equal({"Manual Handling", "Administration"}, {CStr(m.gridviewCourses.GetRowCellValue(0, "CourseName")), CStr(m.gridviewDepartments.GetRowCellValue(0, "DeptName"))})
    End Sub

    ' Maintenance's Correspondence page lists its events a level at a time: All, opened to its
    ' divisions, a division opened to its departments, with no message.
    <Fact>
    Public Sub CorrespondenceEventsOpenToDepartments()
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnMaint.PerformClick())
        Dim m = Session.Find(Of frmHRMaintenance)(hr)
        s.Boxes.Run(Sub() m.tabMaint.SelectedTabPage = m.tabpageCorrespondence)
        Dim c = Session.Find(Of frmHRMaintCorr)(m.tabpageCorrespondence)
        Assert.Empty(s.Saying(Sub() c.gridviewEvents.ExpandMasterRow(0)))
        Dim divs = DirectCast(c.gridviewEvents.GetDetailView(0, 0), DevExpress.XtraGrid.Views.Grid.GridView)
        Assert.Empty(s.Saying(Sub() divs.ExpandMasterRow(0)))
        Assert.Equal("Department", DirectCast(divs.GetDetailView(0, 0), DevExpress.XtraGrid.Views.Grid.GridView).Columns("sAREA").Caption)
    End Sub

    ' Maintenance's Hours page: a template of three weeks (a name added with its box's button, Add
    ' Week twice), Monday set on week 2 and applied from week 3, week 2 removed (Yes): the week
    ' now second shows no Monday, and Apply (offered once Tuesday is ticked and unticked) writes
    ' none to any week.
    <Fact>
    Public Sub RemovedWeekLeavesNoTimesBehind()
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnMaint.PerformClick())
        Dim m = Session.Find(Of frmHRMaintenance)(hr)
        s.Boxes.Run(Sub() m.tabMaint.SelectedTabPage = m.tabpageHours)
        Dim h = Session.Find(Of frmHRMaintHours)(m.tabpageHours)
        h.bttnEditAdd.Text = "Shifts"
        Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Empty(s.Saying(Sub() press.Invoke(h.bttnEditAdd, {h.bttnEditAdd.Properties.Buttons(0)})))
        Assert.Empty(s.Saying(Sub() h.listTemplate.SelectedIndex = h.listTemplate.FindStringExact("Shifts")))
        Assert.Empty(s.Saying(Sub() h.bttnAddWeek.PerformClick()))
        Assert.Empty(s.Saying(Sub() h.bttnAddWeek.PerformClick()))
        Dim week = Sub(i As Integer) Assert.Empty(s.Saying(Sub() h.listWeek.SelectedIndex = i))
        week(1)
        h.chkMonday.Checked = True
        h.timeStartMonday.EditValue = New Date(2000, 1, 1, 9, 0, 0)
        week(2)
        Assert.Empty(s.Saying(Sub() h.bttnApplyChanges.PerformClick()))
        week(1)
        Assert.Equal({"Remove Selected Week?"}, s.Saying(Sub() h.bttnRemoveWeek.PerformClick()))
        week(1)
        Assert.False(h.chkMonday.Checked)
        h.chkTuesday.Checked = True
        h.chkTuesday.Checked = False
        Assert.Empty(s.Saying(Sub() h.bttnApplyChanges.PerformClick()))
        Assert.Equal({"1|", "2|"}, Rows("SELECT iWEEK, ISNULL(CONVERT(varchar(5), dMONSTART, 108), '') FROM agHRSTAFFHOURS WHERE sDESC = ? ORDER BY iWEEK", "Shifts"))
    End Sub

    ' Maintenance's Time and Attendance page filters its staff by the department chosen on it: a
    ' department with no staff lists none.
    <Fact>
    Public Sub TimeAndAttendanceFiltersByDepartment()
        NewStaff("Tara", "Filter")
        AddDepartment(940001, "Warehouse")
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnMaint.PerformClick())
        Dim m = Session.Find(Of frmHRMaintenance)(hr)
        Assert.Empty(s.Saying(Sub() m.tabMaint.SelectedTabPage = m.tabpageTimeAndAttendance))
        Assert.NotEqual(0, m.gridviewStaffAssign.RowCount)
        m.comboDept.SelectedItem = "Warehouse"
        Assert.Empty(s.Saying(Sub() m.bttnFilter.PerformClick()))
        Assert.Equal(0, m.gridviewStaffAssign.RowCount)
    End Sub

    ' A training plan as HR's maintenance screen makes one (New Plan, a name, a course, Save),
    ' then chosen, Edit Plan and saved again: no message, and the plan keeps its one course.
    <Fact>
    Public Sub PlanSavedAgainKeepsItsCourse()
        EnterCourse("Fire Safety")
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnMaint.PerformClick())
        Dim m = Session.Find(Of frmHRMaintenance)(hr)
        s.Boxes.Run(Sub() m.tabMaint.SelectedTabPage = m.XtraTabPage1)
        m.XtraTabControl3.SelectedTabPage = m.tabpagePlans
        Assert.Empty(s.Saying(Sub() m.bttnNewPlan.PerformClick()))
        m.txtPlanName.Text = "Induction"
        m.memoPlanDesc.Text = "First week"
        Assert.Empty(s.Saying(Sub() m.comboPlanCourse.EditValue = "Fire Safety"))
        Assert.Empty(s.Saying(Sub() m.bttnPlanSave.PerformClick()))
        m.gridViewPlans.FocusedRowHandle = Enumerable.Range(0, m.gridViewPlans.RowCount).Single(Function(r) CStr(m.gridViewPlans.GetRowCellValue(r, "Plan Name")) = "Induction")
        Assert.Empty(s.Saying(Sub() m.bttnEditPlan.PerformClick()))
        Assert.Empty(s.Saying(Sub() m.bttnPlanSave.PerformClick()))
        Assert.Equal({"Fire Safety"}, Rows("SELECT c.sCOURSENAME FROM agHRTRAININGPLANDETAIL d JOIN agHRTRAININGPLANS p ON p.SYSHRTRAININGPLANS = d.iPLANID JOIN agHRTRAININGCOURSES c ON c.SYSHRTRAININGCOURSES = d.iCOURSEID WHERE p.sPLANNAME = ?", "Induction"))
    End Sub

    ' Time and Attendance opens in the HR screen with no message; its card view of who is in is
    ' painted once, not over and over.
    <Fact>
    Public Sub TimeAndAttendanceOpens()
        ' (the program keeps this tab for the session: once closed it does not open again)
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        Assert.Empty(s.Saying(Sub() hr.barbttnTimeAndAttendance.PerformClick()))
        Assert.IsType(Of frmHRTimeAndAttendance)(hr.tbMain.SelectedTabPage.Controls(0))
    End Sub

    ' A member of staff with no HR details yet (the first user) opens with their name.
    <Fact>
    Public Sub StaffViewShowsAMemberWithNoHRDetails()
        Dim staff As frmHRStaff = Nothing
        Dim cal = StaffList(staff)
        Choose(cal, "System Administrator")
        s.Boxes.Run(Sub() cal.bttnStaffView.PerformClick())
        Dim d = Session.Find(Of frmHRStaffDetail)(staff.tabStaff.SelectedTabPage)
        Assert.Equal({"System", "Administrator"}, {d.txtForename.Text, d.txtSurname.Text})
    End Sub

    ' Time and Attendance's Staff Movements filters the movements by a department chosen in its list
    ' (the dates cleared and the whole day's times chosen, so that only the department filters).
    <Fact>
    Public Sub StaffMovementsFiltersByDepartment()
        Dim hr = Session.Find(Of frmHRMain)(s.OpenBehindGate("HR & Training", "HR"))
        s.Boxes.Run(Sub() hr.barbttnTimeAndAttendance.PerformClick())
        Dim t = DirectCast(hr.tbMain.SelectedTabPage.Controls(0), frmHRTimeAndAttendance)
        Assert.Empty(s.Saying(Sub() t.tabAttend.SelectedTabPage = t.tabpageMovements))
        t.dateeditFrom.EditValue = Nothing
        t.dateeditTo.EditValue = Nothing
        t.timeeditFrom.EditValue = "00:00:00"
        t.timeeditTo.EditValue = "23:59:59"
        t.comboDepts.EditValue = "Administration"
        Assert.Empty(s.Saying(Sub() t.bttnFilter.PerformClick()))
    End Sub

    ' Sickness and Holidays saves a paid day's holiday for a member who started this month (their
    ' first year's share of leave lets it through) with no message.
    <Fact>
    Public Sub SicknessAndHolidaysSavesAPaidDayOfANewMember()
        Dim hal = NewStaff("Hal", "Holiday").myStaffID
        Dim staff As frmHRStaff = Nothing
        Dim cal = StaffList(staff)
        Choose(cal, "Hal Holiday")
        s.Boxes.Run(Sub() cal.bttnStaffView.PerformClick())
        Dim d = Session.Find(Of frmHRStaffDetail)(staff.tabStaff.SelectedTabPage)
        Assert.Empty(s.Saying(Sub() d.tabStaffDetail.SelectedTabPage = d.tabpageSicknessAndHolidays))
        d.bttnViewAdd.PerformClick()
        d.comboType.EditValue = "Holiday"
        d.comboDateStart.EditValue = Today
        d.comboDateEnd.EditValue = Today
        d.chkPayed.Checked = True
        Assert.Empty(s.Saying(Sub() d.bttnEditSave.PerformClick()))
        Assert.Equal({"Holiday|True"}, Rows("SELECT sTYPE, bPAYED FROM agHRSTAFFATTENDANCE WHERE sSTAFFID = ?", hal))
    End Sub

End Class
