' Jobs of the CRM trial's menu (see ../shared/notes/jobs.md), each opened as a user opens it: the
' C.R.M group's CRM Customers (with the buttons of its customer screen) and Campaigns, and System
' Options > Events.
Public Class CrmJobs
    Implements IClassFixture(Of CrmSession)
    Private ReadOnly s As CrmSession
    Private Shared seeded As frmBellerophon

    ' What a customer needs beyond the edition's own data, entered once per session as a user enters
    ' it: System Options' Divisions/Customer Types, Sales Outlets, Lookup Maintenance (a credit code
    ' and a manager code), Staff/Users' Job Roles page and CRM > Task Admin, and Sales Order Maint.'s
    ' Type level for the discounts (a beta screen, placed as its handler places it).
    Public Sub New(ByVal s As CrmSession)
        Me.s = s
        If seeded Is s.Main Then Return
        seeded = s.Main
        Dim m = s.SysMenu()
        Dim types = s.Screen(Of frmCustTypes)(m, m.bbiDivisions)
        types.txtDivName.Text = "Retail" : types.txtDivCode.Text = "RT"
        s.Boxes.Run(Sub() Session.Click(types.btnAddNewDiv))
        For Each t In {({"End User", "EU"}), ({"Trade", "TR"})}
            types.txtCustName.Text = t(0) : types.txtCustCode.Text = t(1) : types.cboxCustDivision.SelectedItem = "Retail"
            s.Boxes.Run(Sub() Session.Click(types.btnAddNewCust))
        Next
        Dim outlets = s.Screen(Of frmSalesOutlets)(m, m.bbiSalesOutlets)
        outlets.txtOutletNo.Text = "1" : outlets.txtAccNo.Text = "SHOP" : outlets.txtOutletName.Text = "Shop" : outlets.txtCredLimit.Text = "500"
        outlets.cboxStatus.Text = "OK" : outlets.cboxType.Text = "End User" : outlets.cboxDivision.Text = "Retail"
        outlets.txtAdd1.Text = "1 Market St" : outlets.txtTelNo.Text = "0123"
        s.Boxes.Run(Sub() Session.Click(outlets.btnAddNew))
        Dim lookups = s.Screen(Of frmLUMaint)(m, m.bbiLUMaint)
        For Each row In {({"Credit Codes", "cCODE", "30D", "cTERMS", "30 days"}), ({"Manager Codes", "mSTAFFCODE", "AB", Nothing, Nothing})}
            lookups.GridViewTables.FocusedRowHandle = Enumerable.Range(0, lookups.GridViewTables.RowCount).Single(Function(i) CStr(lookups.GridViewTables.GetRowCellValue(i, "Table")) = row(0))
            s.Boxes.Run(Sub() Session.Click(lookups.btnAddNew))
            lookups.GridViewTableDetails.SetRowCellValue(lookups.GridViewTableDetails.RowCount - 1, row(1), row(2))
            If row(3) IsNot Nothing Then lookups.GridViewTableDetails.SetRowCellValue(lookups.GridViewTableDetails.RowCount - 1, row(3), row(4))
            s.Boxes.Run(Sub() Session.Click(lookups.btnSaveNew))
        Next
        Dim staff = s.Screen(Of frmStaffAndUser)(m, m.bbiStaff)
        s.Boxes.Run(Sub() staff.xtcStaffNew.SelectedTabPageIndex = 1)
        Dim roles = Session.Find(Of frmStaffRole)(staff.xtcStaffNew.TabPages(1))
        roles.txtCustRole.Text = "Account Manager"
        roles.comboStaff.SelectedItem = "System Administrator"
        roles.comboEscStaff.SelectedItem = "System Administrator"
        roles.comboType.SelectedItem = "Customer"
        s.Boxes.Run(Sub() Session.Click(roles.bttnAddRole))
        s.Boxes.Run(Sub() m.bbiCRMTaskAdmin.PerformClick())
        Dim task = Session.Find(Of frmNewTask)(m.xtcSystem.SelectedTabPage)
        task.lsbTaskType.SelectedItem = "Customer"
        s.Boxes.Run(Sub() Session.Click(task.lsbTaskType))
        task.lsbRoles.SelectedItem = "Account Manager"
        task.txtTaskName.Text = "Call back"
        task.txtTimeConstraint.Text = "3"
        task.txtTaskDesc.Text = "Ring the customer"
        task.ComboBoxEdit1.SelectedItem = "1 Day"
        task.txtStartDelay.Text = "0"
        s.Boxes.Run(Sub() Session.Click(task.SimpleButton3))
        Dim maint As New frmSalesOrdsMaint With {.myDad = s.Main, .myMum = m, .TopLevel = False, .Dock = DockStyle.Fill, .Visible = True}
        Dim page As New DevExpress.XtraTab.XtraTabPage With {.Text = m.bbiSalesOrdMaint.Caption}
        page.Controls.Add(maint)
        m.xtcSystem.TabPages.Add(page)
        m.xtcSystem.SelectedTabPage = page
        s.Boxes.Run(Sub() maint.FormStart())
        Dim level = maint.xscOrderLevels.Controls.OfType(Of ucSalesOrdLevels)().Single(Function(l) l.lblType.Text = "Type")
        level.txtName.Text = "Kitchens"
        s.Boxes.Run(Sub() Session.Click(level.btnAdd))
        page.Dispose()
    End Sub

    ' Opens a combo's list as a user does (some lists are filled then).
    Private Shared Sub DropDown(ByVal c As ComboBox)
        GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Opens CRM Customers afresh (the program keeps one such tab) and adds a customer as a user
    ' does: New, fill in every box (the country stays at New's "UK"), Save New, Yes.
    Private Function NewCustomer(ByVal name As String, ByVal type As String, Optional ByVal accountNo As String = "") As frmCusts
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "CRM Customers").ToList()
            p.Dispose()
        Next
        Dim page = s.Open("C.R.M", "CRM Customers")
        Assert.Equal("CRM Customers", page.Text)
        Dim f = Session.Find(Of frmCusts)(page)
        s.KeyCustomer(f, name, accountNo:=accountNo)
        f.cboxCustType.SelectedItem = type
        s.Boxes.Run(Sub() f.btnSave.PerformClick())
        Return f
    End Function

    <Fact>
    Public Sub CrmCustomersSavesANewCustomerAndFindsItByName()
        Dim n = s.Boxes.Said.Count
        Dim f = NewCustomer("Acme Ltd", "End User")
        Assert.Equal({"Are you sure you want to Save the New Customer Details?", "New Customer Details Saved."}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT SYSID, CUSTOMERNO, COUNTRYCODE FROM s3CUSTOMER WHERE NAME = ?", "Acme Ltd")
        Assert.Equal(CStr(rs.Fields("CUSTOMERNO").Value), f.txtCustNo.Text)
        Assert.Equal("UK", CStr(s.Sql("SELECT cCODE FROM s3COUNTRYCODES WHERE SYSID = ?", rs.Fields("COUNTRYCODE").Value).Fields("cCODE").Value))
        Assert.Equal(2, CInt(s.Sql("SELECT COUNT(*) AS n FROM s3CUSTOMERADDRESSES WHERE CUSTOMERID = ?", rs.Fields("SYSID").Value).Fields("n").Value))
        f.txtFind.Text = "Acme"
        s.Boxes.Run(Sub() f.btnFind.PerformClick())
        Assert.Equal("Acme Ltd", f.lviewCustNames.Items.Cast(Of ListViewItem)().Single().SubItems(2).Text)
    End Sub

    ' Save New refuses an account number that another customer already has.
    <Fact>
    Public Sub SaveNewRefusesAnAccountNumberInUse()
        NewCustomer("First Co", "Trade", "ACC1")
        Dim n = s.Boxes.Said.Count
        NewCustomer("Second Co", "Trade", "ACC1")
        Assert.Equal({"The Account No you have entered already exists. Please enter another one."}, s.Boxes.Said.Skip(n))
        Assert.Equal(0, CInt(s.Sql("SELECT COUNT(*) AS n FROM s3CUSTOMER WHERE NAME = ?", "Second Co").Fields("n").Value))
    End Sub

    ' The discounts page is shut for End User customers and open for the others; a discount added
    ' there takes a range on Update.
    <Fact>
    Public Sub CustomerDiscountsAreForTradeCustomersOnly()
        Dim f = NewCustomer("Home Owner", "End User")
        f.tcCustomers.SelectedTab = f.tpCustDisc
        Assert.False(f.pDisc.Enabled)
        f = NewCustomer("Builder Ltd", "Trade")
        f.tcCustomers.SelectedTab = f.tpCustDisc
        Assert.True(f.pDisc.Enabled)
        f.txtDisc.Text = "10"
        f.chkboxOrderType.Checked = True
        DropDown(f.cboxOrdType)
        f.cboxOrdType.SelectedIndex = 0
        s.Boxes.Run(Sub() f.btnAddDisc.PerformClick())
        Assert.Equal(1, f.lviewDiscounts.Items.Count)
        Assert.Equal(10.0, CDbl(s.Sql("SELECT cDISCOUNT FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID = ?", CInt(f.lblSYSID.Text)).Fields("cDISCOUNT").Value))
        ' (a range, as Stock & M.R.P > Ranges adds it)
        Dim r = Session.Find(Of frmRanges)(s.OpenFresh("Stock & M.R.P", "Ranges"))
        r.txtRangeName.Text = "Shaker"
        s.Picking(Sub() r.btLUPriceGroup.PerformClick())
        s.Picking(Sub() r.btLUCatType.PerformClick())
        Assert.Equal({"Add the New Range Details?", "The New Range was Added successfully."}, s.Clicking(r.btAddRange))
        ' The discount, double-clicked, is given the range picked from the list; Update, Yes, saves it.
        Session.Reveal(f.lviewDiscounts)
        f.lviewDiscounts.Items(0).Selected = True
        Session.Invoke(f.lviewDiscounts, "OnDoubleClick", EventArgs.Empty)
        f.chkboxRange.Checked = True
        DropDown(f.cboxRange)
        f.cboxRange.SelectedItem = "Shaker"
        Assert.Equal({"Update This Discount To The Customer?"}, s.Clicking(f.btnUpdateDisc))
        Assert.Equal(s.Scalar("SELECT SYSID FROM s3RANGES WHERE rRANGENAME = ?", "Shaker"), s.Scalar("SELECT cRANGETYPE FROM s3CUSTOMERDISCOUNTS WHERE cCUSTID = ?", CInt(f.lblSYSID.Text)))
    End Sub

    ' Assign Role on the customer (its Roles page): the Account Manager role, to the System
    ' Administrator; gives the Roles page.
    Private Function AssignRole(ByVal f As frmCusts) As frmCustRole
        s.Boxes.Run(Sub() f.btnReassignRole.PerformClick())
        Assert.Equal("Roles", f.tcCustomers.SelectedTab.Text)
        Dim r = Session.Find(Of frmCustRole)(f.tcCustomers.SelectedTab)
        r.lsbRoleName.SelectedItem = "Account Manager"
        r.cmbRoleStaff.Text = "System Administrator"
        r.cmbRoleEscStaff.Text = "System Administrator"
        s.Boxes.Run(Sub() r.btnAssignRole.PerformClick())
        f.tcCustomers.SelectedTab = f.tpCustDetails
        s.Boxes.Run(Sub() f.btnNext.PerformClick())
        Return r
    End Function

    ' Assign Task on the customer (once it has its role): the Call back task, to the System
    ' Administrator; gives the Assign Task page.
    Private Function AssignTask(ByVal f As frmCusts) As frmAssignTasks
        s.Boxes.Run(Sub() f.btnAssTasks.PerformClick())
        Dim a = Session.Find(Of frmAssignTasks)(f.tcCustomers.SelectedTab)
        a.ComboBoxEdit1.SelectedItem = "Customer"
        a.ListBoxControl5.SelectedItem = "Call back"
        a.cbAssignee.Text = "System Administrator"
        a.cbEsc.Text = "System Administrator"
        s.Boxes.Run(Sub() a.Button2.PerformClick())
        f.tcCustomers.SelectedTab = f.tpCustDetails
        Return a
    End Function

    <Fact>
    Public Sub AssignRoleListsTheRoleOnTheCustomer()
        Dim f = NewCustomer("Role Co", "Trade")
        Dim r = AssignRole(f)
        Assert.StartsWith("The role ACCOUNT MANAGER", r.LabelControl4.Text)
        Assert.Equal("Account Manager", f.GridView1.GetDataRow(0)(1))
    End Sub

    ' A task given to the customer's role is written, with its alert on the customer's Calender.
    <Fact>
    Public Sub AssignTaskWritesTheTaskAndItsAlert()
        Dim f = NewCustomer("Task Co", "Trade")
        AssignRole(f)
        s.Boxes.Run(Sub() f.btnAssTasks.PerformClick())
        Assert.EndsWith("Do you want to assign the task to the customer role ACCOUNT MANAGER?", s.Boxes.Said.Last())
        Dim a = Session.Find(Of frmAssignTasks)(f.tcCustomers.SelectedTab)
        a.ComboBoxEdit1.SelectedItem = "Customer"
        a.ListBoxControl5.SelectedItem = "Call back"
        a.cbAssignee.Text = "System Administrator"
        a.cbEsc.Text = "System Administrator"
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() a.Button2.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("You have assigned the task CALL BACK to SYSTEM ADMINISTRATOR for customer TASK CO", a.TextEdit2.Text)
        Assert.Equal("Open", s.Sql("SELECT sStatus FROM agTASKASSIGN WHERE iCustID = ?", CInt(f.lblSYSID.Text)).Fields("sStatus").Value)

        f.tcCustomers.SelectedTab = f.tpCustDetails
        s.Boxes.Run(Sub() f.btnCalender.PerformClick())
        Dim c = Session.Find(Of frmViewAlerts)(f.tcCustomers.SelectedTab)
        Assert.Equal("Call back" & vbCrLf & "Task Co", c.SchedulerStorage1.Appointments.Items.Single().Subject)
        Assert.Equal("You are currently viewing the alerts of Task Co" & Environment.NewLine & "There are 1 in the calender.", c.lblMessage.Text)
    End Sub

    ' Assign Task, No to the customer's own role, then a click on another role in the list: the
    ' role's rota gives the task to the first member of staff on it and moves on by one only.
    <Fact>
    Public Sub AssignTaskToAListedRoleTakesTheNextOnItsRota()
        ' (a second customer role on Staff/Users' Job Roles page, and on its Customer Roles page a second
        ' turn on its rota, for End Users; the rota's order, which no screen sets, by SQL)
        Dim m = s.SysMenu()
        Dim staff = s.Screen(Of frmStaffAndUser)(m, m.bbiStaff)
        s.Boxes.Run(Sub() staff.xtcStaffNew.SelectedTabPageIndex = 1)
        Dim roles = Session.Find(Of frmStaffRole)(staff.xtcStaffNew.TabPages(1))
        roles.txtCustRole.Text = "Rota Role"
        roles.comboStaff.SelectedItem = "System Administrator"
        roles.comboEscStaff.SelectedItem = "System Administrator"
        roles.comboType.SelectedItem = "Customer"
        s.Boxes.Run(Sub() Session.Click(roles.bttnAddRole))
        m = s.SysMenu()
        staff = s.Screen(Of frmStaffAndUser)(m, m.bbiStaff)
        s.Boxes.Run(Sub() staff.xtcStaffNew.SelectedTabPageIndex = 2)
        Dim r = Session.Find(Of frmCustRole)(staff.xtcStaffNew.TabPages(2))
        r.gridviewStaffAll.FocusedRowHandle = Enumerable.Range(0, r.gridviewStaffAll.RowCount).Single(Function(i) CStr(r.gridviewStaffAll.GetRowCellValue(i, "Name")) = "System Administrator")
        s.Boxes.Run(Sub() Session.Click(r.bttnEditRole))
        r.cbRoles.SelectedItem = "Rota Role"
        r.cbEscStaff.SelectedItem = "System Administrator"
        r.lbCustType.SelectedItem = "End User"
        s.Boxes.Run(Sub() Session.Click(r.bttnEditRole))
        Dim role = s.Scalar("SELECT sysJobRoles FROM agJobRoles WHERE sJobRole = ?", "Rota Role")
        s.Sql("UPDATE agCUSTSTAFFDEFAULT SET assignment = CASE iCUSTTYPE WHEN 0 THEN 1 ELSE 2 END WHERE iROLEID = ?", role)
        Dim f = NewCustomer("Rota Co", "Trade")
        AssignRole(f)
        Dim no As New MessageBoxes(2)
        no.Run(Sub() f.btnAssTasks.PerformClick())
        Dim a = Session.Find(Of frmAssignTasks)(f.tcCustomers.SelectedTab)
        s.Boxes.Run(Sub()
                        a.ListBoxControl6.SelectedItem = "Rota Role"
                        Session.Click(a.ListBoxControl6)
                    End Sub)
        Assert.Equal("System Administrator", a.staffname)
        Assert.Equal("2", s.Scalar("SELECT assignment FROM agCUSTSTAFFDEFAULT WHERE iROLEID = ? AND iCUSTTYPE <> 0", role))
        f.tcCustomers.SelectedTab = f.tpCustDetails
    End Sub

    ' Assign Task on a customer with no role asks for a role first; once it has one, Cancel on the
    ' Assign Task page closes the page.
    <Fact>
    Public Sub AssignTaskWantsARoleAndCancelClosesItsPage()
        Dim f = NewCustomer("Cancel Co", "Trade")
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnAssTasks.PerformClick())
        Assert.Equal({"You need to add some roles first."}, s.Boxes.Said.Skip(n))
        Dim pages = Function() f.tcCustomers.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToList()
        Assert.DoesNotContain("Assign Task", pages())
        AssignRole(f)
        s.Boxes.Run(Sub() f.btnAssTasks.PerformClick())
        Dim a = Session.Find(Of frmAssignTasks)(f.tcCustomers.SelectedTab)
        s.Boxes.Run(Sub() a.btCancel.PerformClick())
        Assert.DoesNotContain("Assign Task", pages())
        Assert.True(a.IsDisposed)
    End Sub

    ' View Tasks lists the customer's open task; Yes (done) on it closes it and its alert.
    <Fact>
    Public Sub ViewTasksListsAndClosesTheCustomersTask()
        Dim f = NewCustomer("Done Co", "Trade")
        AssignRole(f)
        AssignTask(f)
        Dim task = CInt(s.Sql("SELECT sysTaskAssign FROM agTASKASSIGN WHERE iCustID = ?", CInt(f.lblSYSID.Text)).Fields(0).Value)
        s.Boxes.Run(Sub() f.btnCustTasks.PerformClick())
        Dim v = Session.Find(Of frmViewTasks)(f.tcCustomers.SelectedTab)
        Assert.Equal(1, v.GridView1.RowCount)
        v.GridView1.FocusedRowHandle = 0
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v.grdTasks.Controls(0), {EventArgs.Empty}))
        Assert.Equal("Call back", v.txtTaskName.Text)
        s.Boxes.Run(Sub() v.SimpleButton1.PerformClick())
        Assert.Equal("There are no tasks linked to this task.", s.Boxes.Said.Last())
        Assert.Equal("Closed", s.Sql("SELECT sStatus FROM agTASKASSIGN WHERE sysTaskAssign = ?", task).Fields("sStatus").Value)
        Assert.Equal("Closed", s.Sql("SELECT Status FROM agALERTS WHERE sysTaskAssign = ?", task).Fields("Status").Value)
        Assert.Equal(0, v.GridView1.RowCount)
    End Sub

    ' Yes (done) on one of the customer's two open tasks leaves the customer's tab counting the other.
    <Fact>
    Public Sub ViewTasksCountsTheCustomersOtherOpenTask()
        Dim f = NewCustomer("Two Task Co", "Trade")
        AssignRole(f)
        AssignTask(f)
        AssignTask(f)
        s.Boxes.Run(Sub() f.btnCustTasks.PerformClick())
        Dim v = Session.Find(Of frmViewTasks)(f.tcCustomers.SelectedTab)
        v.GridView1.FocusedRowHandle = 0
        s.Boxes.Run(Sub() Session.Invoke(v.grdTasks.Controls(0), "OnClick", EventArgs.Empty))
        s.Boxes.Run(Sub() v.SimpleButton1.PerformClick())
        Assert.Equal(1, v.GridView1.RowCount)
        Assert.Equal("Customer Tasks (1)", f.xtpTasks.Text)
    End Sub

    ' My CRM Alerts lists the open tasks assigned to the user, with their customer; the details of
    ' the one clicked show below the list.
    <Fact>
    Public Sub MyCrmAlertsListsTheUsersOpenTasks()
        Dim f = NewCustomer("Alert Co", "Trade")
        AssignRole(f)
        AssignTask(f)
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "My CRM Alerts").ToList()
            p.Dispose()
        Next
        Dim n = s.Boxes.Said.Count
        Dim page = s.Open("User Options", "My CRM Alerts")
        Assert.Equal("My CRM Alerts", page.Text)
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim v = Session.Find(Of frmViewTasks)(page)
        Dim row = Enumerable.Range(0, v.GridView1.RowCount).Single(Function(i) CStr(v.GridView1.GetRowCellValue(i, "Customer")) = "Alert Co")
        Assert.Equal("Call back", CStr(v.GridView1.GetRowCellValue(row, "Task Name")))
        Assert.Equal("Open", CStr(v.GridView1.GetRowCellValue(row, "Status")))
        v.GridView1.FocusedRowHandle = row
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v.grdTasks.Controls(0), {EventArgs.Empty}))
        Assert.Equal("Call back", v.txtTaskName.Text)
    End Sub

    ' Opens System Options > Events afresh, as a user opens it from the application menu.
    Private Function Events() As frmEvents
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "System Options").ToList()
            p.Dispose()
        Next
        s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
        Dim m = Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
        s.Boxes.Run(Sub() m.bbiCRMEvents.PerformClick())
        Return Session.Find(Of frmEvents)(m.xtcSystem.SelectedTabPage)
    End Function

    ' System Options > Events: an event on a new Trade customer, with the Call back task, made on the
    ' screen (Add); CRM Customers then saves a Trade customer and the event's action is written for it.
    ' Amended later (the event picked in the list, End User, Update), it acts on End User customers.
    <Fact>
    Public Sub EventsActOnANewCustomerOfTheirType()
        Dim f = Events()
        Assert.Equal({"s3CUSTOMER", "s3ORDERS", "s3POMAIN"}, f.cbTable.Properties.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
        f.txtEventName.Text = "New trade customer"
        s.Boxes.Run(Sub() f.cbTable.SelectedItem = "s3CUSTOMER")
        f.cbAction.SelectedItem = "Insert"
        f.cbType.SelectedItem = "Trade"
        f.ListBoxControl2.SelectedItem = "Call back"
        Assert.Empty(s.Saying(Sub() f.SimpleButton3.PerformClick()))
        Assert.Equal("The trigger NEWTRADES3CUSTOMER has now been created. On the INSERT command for the table S3CUSTOMER for type TRADE", f.LabelControl13.Text)
        Dim eventId = Function() CInt(s.Sql("SELECT sysEventID FROM agEvents WHERE sEventName = ?", "New trade customer").Fields(0).Value)
        Dim first = eventId()
        Assert.Equal("Call back", CStr(s.Sql("SELECT a.sTaskName FROM agTaskEvents e JOIN agTaskAdmin a ON a.sysTaskAdmin = e.sysTaskID WHERE e.sysEventID = ?", first).Fields(0).Value))
        Dim actions = Function(c As frmCusts) s.Sql("SELECT ieventID FROM agEventAction WHERE iCustID = ?", CInt(c.lblSYSID.Text))
        Assert.Equal(first, CInt(actions(NewCustomer("Event Co", "Trade")).Fields(0).Value))

        f = Events()
        f.GridView1.FocusedRowHandle = 0
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.grdEvents.Controls(0), {EventArgs.Empty}))
        Assert.Equal({"NewTrades3CUSTOMER", "Trade"}, {f.txtTrigName.Text, f.cbType.Text})
        ' (Update with the event's name left empty is refused, and the event stays as it was)
        f.txtEventName.Text = ""
        Assert.Equal({"You haven't entered a name for the event."}, s.Saying(Sub() f.SimpleButton5.PerformClick()))
        Assert.Equal(first, eventId())
        f.txtEventName.Text = "New trade customer"
        f.cbType.SelectedItem = "End User"
        Assert.Empty(s.Saying(Sub() f.SimpleButton5.PerformClick()))
        Assert.StartsWith("The trigger NEWENDUSERS3CUSTOMER has now been created.", f.LabelControl13.Text)
        Assert.True(actions(NewCustomer("Trade Two", "Trade")).EOF)
        Assert.Equal(eventId(), CInt(actions(NewCustomer("Home Two", "End User")).Fields(0).Value))
        ' (a task search that leaves the event's task out of the list, then the event picked again)
        f.TextEdit5.Text = "zzz"
        Assert.Equal({"There are no tasks setup for that task type"}, s.Saying(Sub() Session.Click(f.SimpleButton2)))
        f.GridView1.FocusedRowHandle = 0
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.grdEvents.Controls(0), {EventArgs.Empty}))
        Assert.Equal("NewEndUsers3CUSTOMER", f.txtTrigName.Text)
    End Sub

    ' Campaigns is a beta screen: the program opens it only for three server names of its own.
    <Fact>
    Public Sub CampaignsIsRefusedAsABetaScreen()
        Dim n = s.Boxes.Said.Count
        s.Open("C.R.M", "Campaigns")
        Assert.Equal({"Beta: Access Denied."}, s.Boxes.Said.Skip(n))
        Assert.DoesNotContain(s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)(), Function(t) t.Text = "CRM Campaigns")
    End Sub

    ' Performance Targets' order-level SQL (its targets page, View SQL): a count of a data field over
    ' the orders of the order status ticked alone, then of the product type ticked alone, runs and
    ' gives its number.
    <Fact>
    Public Sub PerformanceTargetsCountsOverTheStatusOrTheProductTypeTickedAlone()
        ' (a data field of the order level: no screen enters the fields offered there; a product
        ' type, as Stock & M.R.P > Stock Types adds it)
        s.Sql("INSERT INTO s3SQLGENFIELDS (FIELD, NAME) VALUES (?, ?)", "s3ORDERPRICE.sFURN", "Furniture")
        Dim types = Session.Find(Of frmStockTypes)(s.OpenFresh("Stock & M.R.P", "Stock Types"))
        types.txtCode.Text = "60" : types.txtDesc.Text = "Worktops" : types.chkboxSplit.Checked = False
        Assert.Empty(s.Clicking(types.btnAddNew))
        Dim t = Session.Find(Of frmTargets)(s.OpenFresh("Analysis", "Performance Targets"))
        t.rbCount.Checked = True
        t.lvData.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Furniture").Checked = True
        t.lvStat.Items(0).Checked = True
        Assert.Equal({"0"}, s.Clicking(t.Button2))
        t.lvStat.Items(0).Checked = False
        t.lvProd.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Worktops").Checked = True
        Assert.Equal({"0"}, s.Clicking(t.Button2))
    End Sub

    ' Performance Targets lists on its Divisions page the division targets of the year it opens on
    ' (the year of today's period), as its Update saved them.
    <Fact>
    Public Sub PerformanceTargetsListsTheDivisionTargetsOfItsYear()
        ' (thirteen four-week periods of this year, today in the second: no screen of this edition enters them)
        For p = 1 To 13
            Dim start = Today.AddDays(28 * (p - 2))
            s.Sql("INSERT INTO s3ACCOUNTPERIODS (SYSID, PYEAR, PPERIODNO, PPERIODSTART, PPERIODEND) VALUES (?, ?, ?, ?, ?)",
                  960000 + p, Today.Year.ToString(), p, start.ToString("MM/dd/yyyy H:mm"), start.AddDays(28).AddMinutes(-1).ToString("MM/dd/yyyy H:mm"))
        Next
        Dim t = Session.Find(Of frmTargets)(s.OpenFresh("Analysis", "Performance Targets"))
        t.tbName.Text = "Retail push" : t.tbTarget.Text = "1300"
        Assert.Empty(s.Clicking(t.btNew))
        t.dgvEdit.Rows(0).Cells(2).Value = 100.0
        s.Boxes.Run(Sub() Session.Invoke(t.dgvEdit, "OnCellEndEdit", New DataGridViewCellEventArgs(2, 0)))
        t.cbSub.Text = "Retail"
        Assert.Equal({"Updated target successfully"}, s.Clicking(t.btUpdate))
        t = Session.Find(Of frmTargets)(s.OpenFresh("Analysis", "Performance Targets"))
        Assert.Equal("Retail push", CStr(t.dgvDiv.Rows(0).Cells(1).Value))
    End Sub

    ' Performance Targets' New with a target typed with two dots (its box takes digits and dots)
    ' asks for a valid target.
    <Fact>
    Public Sub PerformanceTargetsNewAsksForAValidTargetTypedWithTwoDots()
        Dim t = Session.Find(Of frmTargets)(s.OpenFresh("Analysis", "Performance Targets"))
        t.tbName.Text = "Typo push" : t.tbTarget.Text = "1..5"
        Assert.Equal({"Please make sure you enter a valid New Target Name and Budget"}, s.Clicking(t.btNew))
    End Sub
End Class
