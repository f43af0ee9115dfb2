Imports System.Reflection

' Jobs of the application menu, the welcome page and System Options (mySysMenu), each opened as a
' user opens it (see ../shared/notes/jobs.md, "Login / main window" and "Security / Admin").
Public Class SystemOptionsJobs
    Implements IClassFixture(Of HelpdeskSession)
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    Private Function Count(ByVal text As String, ParamArray values() As Object) As Integer
        Return CInt(s.Sql(text, values).Fields(0).Value)
    End Function

    ' Divisions/Customer Types: a division, then a customer type of that division, as the user
    ' enters them (once: later calls find them).
    Private Sub EnterDivisionAndCustomerType(ByVal m As mySysMenu)
        If Count("SELECT COUNT(*) FROM s3CUSTOMERTYPES WHERE DESCRIPTION = ?", "End User") > 0 Then Return
        Dim f = s.Screen(Of frmCustTypes)(m, m.bbiDivisions)
        f.txtDivName.Text = "Retail"
        f.txtDivCode.Text = "RT"
        s.Boxes.Run(Sub() Session.Click(f.btnAddNewDiv))
        f.txtCustName.Text = "End User"
        f.txtCustCode.Text = "EU"
        f.cboxCustDivision.SelectedItem = "Retail"
        s.Boxes.Run(Sub() Session.Click(f.btnAddNewCust))
    End Sub

    <Fact>
    Public Sub DivisionsAndCustomerTypesAddsThemAndRefusesADuplicate()
        Dim m = s.SysMenu()
        EnterDivisionAndCustomerType(m)
        Dim f = s.Screen(Of frmCustTypes)(m, m.bbiDivisions)
        Assert.Equal("Retail", CStr(f.GridViewDiv.GetRowCellValue(0, "Division")))
        Assert.Equal("End User", CStr(f.GridViewCusts.GetRowCellValue(0, "Customer Type")))
        Assert.Equal("RT", CStr(s.Sql("SELECT DIVISIONCODE FROM s3CUSTOMERTYPES WHERE CODE = ?", "EU").Fields(0).Value))
        Dim n = s.Boxes.Said.Count
        f.txtDivName.Text = "Retail"
        f.txtDivCode.Text = "R2"
        s.Boxes.Run(Sub() Session.Click(f.btnAddNewDiv))
        Assert.Equal({"The Division Name you are trying to Add already exists. Please check and try again."}, s.Boxes.Said.Skip(n))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM s3STAFFDIVISIONS WHERE DIVISION = ?", "Retail"))
    End Sub

    ' Staff/Users: a new staff member, then a user for them; the user can then switch in (Switch
    ' User), is refused a screen their access level does not reach, and the administrator switches
    ' back, to a main window that is enabled and can be closed. The user's server login (a name of this
    ' run's own: logins are the server's) logs in with the password and reads the tables.
    <Fact>
    Public Sub StaffAndUsersAddsAStaffMemberAndAUserWhoCanLogIn()
        Dim m = s.SysMenu()
        EnterDivisionAndCustomerType(m)
        For Each p In m.xtcSystem.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "Staff and Users").ToList()
            p.Dispose()
        Next
        ' (The list opens on its first row; when that is the first user, who has no customer type, the
        ' program's own cast of it fails: "Error Populating Users List.")
        Dim f = s.Screen(Of frmStaffAndUser)(m, m.bbiStaff)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() Session.Click(f.btnClear))
        f.txtForename.Text = "Jane"
        f.txtSurname.Text = "Doe"
        f.cboxDivision.SelectedItem = "Retail"
        f.cboxDept.SelectedItem = "Administration"
        s.Boxes.Run(Sub() Session.Click(f.btnSaveNewStaff))
        Assert.Equal("Jane", CStr(f.gvStaff.GetRowCellValue(f.gvStaff.FocusedRowHandle, "Forename")))
        s.Boxes.Run(Sub() f.bbiCreateUser.PerformClick())
        Assert.Equal("jdoe", f.txtUserName.Text)
        Dim user = "JDoe" & DateTime.Now.ToString("MMddHHmmss")
        f.txtUserName.Text = user
        f.txtPassword.Text = "secret"
        f.cboxAccess.SelectedItem = "1"
        f.cboxCustType.SelectedItem = "End User"
        s.Boxes.Run(Sub() Session.Click(f.btnSaveUser))
        Assert.Equal({"Are you sure you want to save the new staff member?", "Save the New User Details?",
                      "The New User details have been Saved."}, s.Boxes.Said.Skip(n))
        Dim login As New ADODB.Connection(), rs As New ADODB.Recordset()
        login.Open("Provider=sqloledb;Data Source=127.0.0.1;Initial Catalog=" & s3GBCode.cnstDBNAME & ";User ID=" & user & ";pwd=secret")
        rs.Open("SELECT u.ACCESSLEVEL FROM s3USER u JOIN s3STAFF st ON st.USERID = u.SYSID WHERE u.USERNAME = CURRENT_USER AND st.SURNAME = 'Doe'", login)
        Assert.Equal("1", CStr(rs.Fields(0).Value))
        login.Close()
        ' The trial's licence is for one user: with two enabled now, a further user is refused.
        n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() Session.Click(f.btnSaveUser))
        Assert.Equal({"You have reached the Maximum amount of Users you can setup under your current License agreement."}, s.Boxes.Said.Skip(n))

        Dim admin = s.Main.UserId
        SwitchUser(user, "secret")
        Assert.Equal("Jane Doe", s.Main.lbluser.Text)
        n = s.Boxes.Said.Count
        Assert.Null(s.SysMenu())
        Assert.Equal({"Contact your SuperUser or Line Manager."}, s.Boxes.Said.Skip(n))
        Assert.DoesNotContain(s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)(), Function(t) t.Text = "System Options")
        SwitchUser("ADMIN", "admin")
        Assert.Equal(admin, s.Main.UserId)
        ' (the main window is enabled again after each switch, so Close asks to exit: No here)
        Assert.True(s.Main.Enabled)
        Dim no As New MessageBoxes(2)
        no.Run(Sub() s.Main.Close())
        Assert.Equal({"Are you sure you want to Exit the System? All Un-Saved work will be lost."}, no.Said)
        Assert.False(s.Main.IsDisposed)
    End Sub

    ' A user with a personal right to System Options (entered in User/Group Security's System
    ' Button Maintenance) whose access level is empty (which no screen enters: Staff/Users and
    ' Users take only a level from their list): the check's error denies the screen, as its box says.
    <Fact>
    Public Sub AnErrorCheckingAccessDeniesTheScreen()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmUserSecurity)(m, m.bbiUserGroupSec)
        s.Boxes.Run(Sub() f.bbiSysBtnMaint.PerformClick())
        f.txtMod.Text = "Main"
        s.Boxes.Run(Sub() Session.Click(f.btnAddNewMod))
        f.txtScreenName.Text = "Main"
        f.cboxFormName.Text = s.Main.Name
        s.Boxes.Run(Sub() Session.Click(f.btnAddNewScreen))
        f.txtBtnText.Text = "System Options"
        f.cboxBtnName.Text = s.Main.ribcMain.Items(1).Name
        s.Boxes.Run(Sub() Session.Click(f.btnAddNewBtn))
        f.cboxUser.Text = "ADMIN"
        s.Boxes.Run(Sub() Session.Click(f.btnAddToUser))
        Assert.Equal("System Options", CStr(f.GridViewUserBtns.GetRowCellValue(0, "Button Text")))
        s.Sql("UPDATE s3USER SET ACCESSLEVEL = NULL WHERE SYSID = ?", s.Main.UserId)
        Try
            Dim n = s.Boxes.Said.Count
            Assert.Null(s.SysMenu())
            Assert.Equal({"There was an Error checking your Access Level. You have been automatically Denied Access. Contact I.T. for further Assistance."}, s.Boxes.Said.Skip(n))
        Finally
            s.Sql("UPDATE s3USER SET ACCESSLEVEL = 10 WHERE SYSID = ?", s.Main.UserId)
            s.Sql("DELETE FROM s3SECURITYACCESS WHERE USERID = ?", s.Main.UserId)
        End Try
    End Sub

    ' Switch User refuses a wrong password and keeps the user who is logged in.
    <Fact>
    Public Sub SwitchUserRefusesAWrongPassword()
        Dim n = s.Boxes.Said.Count
        SwitchUser("ADMIN", "wrong")
        Assert.Equal({"Error in Login" & vbNewLine & "Please contact support, quote error L002"}, s.Boxes.Said.Skip(n))
        Assert.Equal("System Administrator", s.Main.lbluser.Text)
        Assert.Equal(1, Count("SELECT COUNT(*) FROM s3USER WHERE SYSID = ?", s.Main.UserId))
    End Sub

    ' The application menu's Switch User: the dialog takes the user's name and password.
    Private Sub SwitchUser(ByVal user As String, ByVal password As String)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.OfType(Of frmswitchuser)().FirstOrDefault(Function(x) x.Visible)
                               If d Is Nothing Then Return
                               t.Stop()
                               d.tUser.Text = user
                               d.tPass.Text = password
                               Session.Click(d.btnSwitch)
                               If d.Visible Then d.Close()
                           End Sub
        t.Start()
        s.Boxes.Run(Sub() s.Main.bbiSwitchUser.PerformClick())
        t.Stop()
    End Sub

    ' Help Me changes the password of the user logged in (the shipped ADMIN) and of their server
    ' login; it is then changed back, for the other tests' logins.
    <Fact>
    Public Sub HelpMeChangesThePassword()
        Dim f = Session.Find(Of frmHelpMe)(s.OpenFresh("User Options", "Help Me"))
        For Each password In {"n3wPass", LoginTests.FirstPassword}
            f.txtPass1.Text = password
            f.txtPass2.Text = password
            Assert.Equal({"Update the User Details?", "Your password has been changed."}, s.Clicking(f.btnSave))
        Next
    End Sub

    ' System Alerts (which this edition hides) adds an alert, refuses its code again, and assigns a
    ' user to it.
    <Fact>
    Public Sub SystemAlertsAddsAnAlertAndAssignsAUser()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmSystemAlerts)(m, m.bbiSysAlerts)
        Dim n = s.Boxes.Said.Count
        For Each i In {1, 2}
            f.txtAlertCode.Text = "BK"
            f.txtAlertDesc.Text = "Backup finished"
            s.Boxes.Run(Sub() Session.Click(f.btnSaveNew))
        Next
        Dim alert = f.lviewSysAlerts.Items.Cast(Of ListViewItem)().Single()
        Assert.Equal("Backup finished", alert.SubItems(2).Text)
        alert.Selected = True
        f.lviewSystemUsers.Items.Cast(Of ListViewItem)().Single(Function(u) u.SubItems(1).Text = "System Administrator").Selected = True
        s.Boxes.Run(Sub() Session.Click(f.btnAssignUser))
        Assert.Equal({"Save this System Alert?", "The System Alert has been Saved.", "This Code already Exists. Please Enter another one.",
                      "Assign this User to the Alert?", "The User was Assigned to the Alert."}, s.Boxes.Said.Skip(n))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM s3USERALERTS a JOIN s3SYSTEMALERTS t ON t.SYSID = a.sALERTTYPE WHERE a.sUSERID = ? AND t.sALERTCODE = ?", s.Main.UserId, "BK"))
        Assert.Equal("System Administrator", f.lviewUsers.Items.Cast(Of ListViewItem)().Single().SubItems(1).Text)
        ' another alert may not be updated to that code
        f.txtAlertCode.Text = "RS" : f.txtAlertDesc.Text = "Restore finished"
        s.Boxes.Run(Sub() Session.Click(f.btnSaveNew))
        f.lviewSysAlerts.Items.Cast(Of ListViewItem)().Single(Function(a) a.SubItems(1).Text = "RS").Selected = True
        f.txtAlertCode.Text = "BK"
        Assert.Equal({"This Code already Exists. Please Enter another one."}, s.Saying(Sub() Session.Click(f.btnUpdate)))
    End Sub

    ' Sales Outlets adds an outlet of a division and customer type; an outlet number in use is refused.
    <Fact>
    Public Sub SalesOutletsAddsAnOutlet()
        Dim m = s.SysMenu()
        EnterDivisionAndCustomerType(m)
        Dim f = s.Screen(Of frmSalesOutlets)(m, m.bbiSalesOutlets)
        Dim n = s.Boxes.Said.Count
        For Each name In {"High Street", "Market Square"}
            f.txtOutletNo.Text = "7" : f.txtAccNo.Text = name.Substring(0, 4) : f.txtOutletName.Text = name : f.txtCredLimit.Text = "500"
            f.cboxStatus.Text = "OK" : f.cboxType.Text = "End User" : f.cboxDivision.Text = "Retail"
            f.txtAdd1.Text = "1 " & name : f.txtTelNo.Text = "0123"
            s.Boxes.Run(Sub() Session.Click(f.btnAddNew))
        Next
        Assert.Equal({"Please remember to add this outlet as a customer and make the 'Outlet No' and 'Customer No' the same so they link together.",
                      "The Outlet No already exists. Please check and re-enter."}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT o.NAME, o.CREDITLIMIT, a.ADDRESS1 FROM s3SALESOUTLETS o JOIN s3SALESOUTLETSADDRESSES a ON a.CUSTOMERID = o.SYSID WHERE o.CUSTOMERNO = ?", 7)
        Assert.Equal({"High Street", "500", "1 High Street"}, Enumerable.Range(0, 3).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal("High Street", CStr(f.GridViewOutlets.GetRowCellValue(0, "Outlet Name")))
    End Sub

    ' Sales Outlets: an outlet with no address row, picked after one with an address, shows empty
    ' address fields; the credit limit left blank (which the check allows) updates the outlet, as 0.
    <Fact>
    Public Sub SalesOutletsShowsNoAddressForAnOutletWithoutOneAndUpdatesABlankCreditLimit()
        Dim m = s.SysMenu()
        EnterDivisionAndCustomerType(m)
        Dim f = s.Screen(Of frmSalesOutlets)(m, m.bbiSalesOutlets)
        f.txtOutletNo.Text = "31" : f.txtAccNo.Text = "WHARF" : f.txtOutletName.Text = "Wharf Exchange" : f.txtCredLimit.Text = "500"
        f.cboxStatus.Text = "OK" : f.cboxType.Text = "End User" : f.cboxDivision.Text = "Retail"
        f.txtAdd1.Text = "1 Wharf St"
        s.Boxes.Run(Sub() Session.Click(f.btnAddNew))
        s.Sql("INSERT INTO s3SALESOUTLETS (SYSID, CUSTOMERNO, ACCOUNTNO, NAME, DISCOUNT, DISPDISC, MARKUP) VALUES (?, ?, ?, ?, ?, ?, ?)", 990032, 32, "YARD", "Yard Shop", 0, 0, 0)
        s.Boxes.Run(Sub() Session.Click(f.btnRefresh))
        Dim row = Function(name As String) Enumerable.Range(0, f.GridViewOutlets.RowCount).Single(Function(i) CStr(f.GridViewOutlets.GetRowCellValue(i, "Outlet Name")) = name)
        f.GridViewOutlets.FocusedRowHandle = row("Wharf Exchange")
        Assert.Equal("1 Wharf St", f.txtAdd1.Text)
        f.GridViewOutlets.FocusedRowHandle = row("Yard Shop")
        Assert.Equal("", f.txtAdd1.Text)
        f.GridViewOutlets.FocusedRowHandle = row("Wharf Exchange")
        f.txtOutletName.Text = "Wharf Hall" : f.txtCredLimit.Text = ""
        Assert.Empty(s.Saying(Sub() Session.Click(f.btnUpdate)))
        Dim rs = s.Sql("SELECT NAME, CREDITLIMIT FROM s3SALESOUTLETS WHERE CUSTOMERNO = ?", 31)
        Assert.Equal({"Wharf Hall", "0"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
    End Sub

    ' Company Information adds the company's details, then shows them again for update.
    <Fact>
    Public Sub CompanyInformationAddsAndUpdatesTheDetails()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmCompanyInfo)(m, m.bbiInvLookup)
        Assert.Equal("Add Company", f.SimpleButton1.Text)
        f.TextEdit1.Text = "Acme Ltd" : f.MemoEdit1.Text = "1 High St" : f.TextEdit2.Text = "AB1 2CD" : f.TextEdit3.Text = "GB123"
        f.TextEdit4.Text = "0123" : f.TextEdit5.Text = "0124" : f.TextEdit6.Text = "info@acme.test" : f.TextEdit7.Text = "acme.test" : f.TextEdit8.Text = "4567"
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() Session.Click(f.SimpleButton1))
        Assert.Equal("Update Info", f.SimpleButton1.Text)
        Assert.Equal({"Acme Ltd", "1 High St", "AB1 2CD", "GB123", "0123", "0124", "info@acme.test", "acme.test", "4567"},
                     {f.TextEdit1, f.MemoEdit1, f.TextEdit2, f.TextEdit3, f.TextEdit4, f.TextEdit5, f.TextEdit6, f.TextEdit7, f.TextEdit8}.Select(Function(t) t.Text))
        f.TextEdit4.Text = "0999"
        s.Boxes.Run(Sub() Session.Click(f.SimpleButton1))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("0999", CStr(s.Sql("SELECT ITELNUMBER FROM AGCOMPANYINFORMATION WHERE SCOMPANYNAME = ?", "Acme Ltd").Fields(0).Value))
    End Sub

    ' Company Information's Invoice Admin page (only the full edition shows it; built here as the
    ' page's loadTabs builds it): of three invoice options, the first is removed and a fourth is
    ' added; it goes last, and each option keeps a place of its own.
    <Fact>
    Public Sub InvoiceAdminAddsAnOptionLastAfterOneIsRemoved()
        Dim f As New frmInvoiceAdmin With {.myDad = s.Main, .TopLevel = False, .Visible = True}
        Dim add = Sub(name As String)
                      f.TextEdit1.Text = name
                      f.TextEdit3.Text = name & " charge"
                      f.CheckEdit1.Checked = False
                      Assert.Empty(s.Saying(Sub() Session.Click(f.btnAdd)))
                  End Sub
        s.Boxes.Run(Sub() f.popControls())
        For Each name In {"Carriage", "Fitting", "Survey"}
            add(name)
        Next
        Dim names = Function() Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "Name"))).ToList()
        Assert.Equal({"Carriage", "Fitting", "Survey"}, names())
        s.Boxes.Run(Sub() f.GridView1.FocusedRowHandle = 1)
        s.Boxes.Run(Sub() f.GridView1.FocusedRowHandle = 0)
        Assert.Equal("Carriage", f.TextEdit1.Text)
        Assert.Empty(s.Saying(Sub() Session.Click(f.btnDel)))
        add("Disposal")
        Assert.Equal({"Fitting", "Survey", "Disposal"}, names())
        Dim rs = s.Sql("SELECT sName, iORDER FROM agINVOICEVALUES ORDER BY iORDER, sName")
        Dim found As New List(Of String)
        While Not rs.EOF
            found.Add(CStr(rs.Fields(0).Value) & " " & CStr(rs.Fields(1).Value))
            rs.MoveNext()
        End While
        Assert.Equal({"Fitting 0", "Survey 1", "Disposal 2"}, found)
    End Sub

    ' Company Information's Period Admin page (only the full edition shows it; built here as the
    ' page's loadTabs builds it): thirteen four-week periods of one year, with the 5th week left
    ' unticked and its period left empty, are all set up.
    <Fact>
    Public Sub PeriodAdminSetsUpFourWeekPeriodsWithNoFifthWeek()
        Dim f As New frmPeriodAdmin With {.myDad = s.Main, .TopLevel = False, .Visible = True}
        s.Boxes.Run(Sub() f.popCombos())
        f.dtStartDate.DateTime = New Date(2031, 1, 6)
        f.cmbNumPeriods.Text = "13"
        Assert.Equal("4 Weeks", f.cmbIntervals.Text)
        Assert.Equal({"Periods have now been setup."}, s.Saying(Sub() Session.Click(f.SimpleButton1)))
        Assert.Equal(13, Count("SELECT COUNT(*) FROM agACCOUNTPERIODS WHERE PYEAR = ?", "2031/2032"))
    End Sub

    ' Period Admin: three years of four-week periods with a 5th week in period 13, the first and the
    ' third year ticked for it: the first year's period 13 runs to the end of the extra week.
    <Fact>
    Public Sub PeriodAdminGivesTheExtraWeekWhenMoreThanOneYearIsTicked()
        Dim f As New frmPeriodAdmin With {.myDad = s.Main, .TopLevel = False, .Visible = True}
        s.Boxes.Run(Sub() f.popCombos())
        f.dtStartDate.DateTime = New Date(2041, 1, 7)
        f.cmbNumYears.Text = "3"
        f.cmbNumPeriods.Text = "13"
        f.ch5thWeek.Checked = True
        f.cmbExtraWeekPeriod.Text = "13"
        f.dtExtraWeek.DateTime = New Date(2042, 1, 6)
        Assert.Equal({"2042", "2043", "2044"}, f.chLBExtraWeekYears.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
        f.chLBExtraWeekYears.SetItemChecked(0, True)
        f.chLBExtraWeekYears.SetItemChecked(2, True)
        Assert.Equal({"Periods have now been setup."}, s.Saying(Sub() Session.Click(f.SimpleButton1)))
        Dim ends = s.Sql("SELECT PPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = ? AND PPERIODNO = 13", "2041/2042")
        Assert.Equal(New Date(2042, 1, 12, 23, 59, 0), CDate(ends.Fields(0).Value))
    End Sub

    ' Period Admin: a 5th week in period 13 with no year ticked for it: period 13 is an ordinary
    ' four-week one, ending 364 days after the start at 23:59.
    <Fact>
    Public Sub PeriodAdminKeepsFourWeeksWhenNoYearIsTickedForTheFifthWeek()
        Dim f As New frmPeriodAdmin With {.myDad = s.Main, .TopLevel = False, .Visible = True}
        s.Boxes.Run(Sub() f.popCombos())
        f.dtStartDate.DateTime = New Date(2061, 1, 3)
        f.cmbNumPeriods.Text = "13"
        f.ch5thWeek.Checked = True
        f.cmbExtraWeekPeriod.Text = "13"
        f.dtExtraWeek.DateTime = New Date(2062, 1, 2)
        Assert.Equal({"Periods have now been setup."}, s.Saying(Sub() Session.Click(f.SimpleButton1)))
        Dim ends = s.Sql("SELECT PPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = ? AND PPERIODNO = 13", "2061/2062")
        Assert.Equal(New Date(2062, 1, 1, 23, 59, 0), CDate(ends.Fields(0).Value))
    End Sub

    ' Period Admin: twelve monthly periods from the first of January end at 23:59 on each month's
    ' last day.
    <Fact>
    Public Sub PeriodAdminEndsMonthlyPeriodsOnTheMonthsLastDay()
        Dim f As New frmPeriodAdmin With {.myDad = s.Main, .TopLevel = False, .Visible = True}
        s.Boxes.Run(Sub() f.popCombos())
        f.dtStartDate.DateTime = New Date(2071, 1, 1)
        f.cmbNumPeriods.Text = "12"
        Assert.Equal("Monthly", f.cmbIntervals.Text)
        Assert.Equal({"Periods have now been setup."}, s.Saying(Sub() Session.Click(f.SimpleButton1)))
        Dim ends = s.Sql("SELECT PPERIODEND FROM agACCOUNTPERIODS WHERE PYEAR = ? AND PPERIODNO IN (1, 12) ORDER BY PPERIODNO", "2071/2072")
        Assert.Equal(New Date(2071, 1, 31, 23, 59, 0), CDate(ends.Fields(0).Value))
        ends.MoveNext()
        Assert.Equal(New Date(2071, 12, 31, 23, 59, 0), CDate(ends.Fields(0).Value))
    End Sub

    ' PDA User Setup (which this edition hides) makes the user a PDA user, with settings of their own.
    <Fact>
    Public Sub PdaUserSetupMakesAUserAPdaUser()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmPDASetup)(m, m.bbiPDASetup)
        f.gvUser.FocusedRowHandle = Enumerable.Range(0, f.gvUser.RowCount).Single(Function(i) CStr(f.gvUser.GetRowCellValue(i, "User")) = "ADMIN")
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() Session.Click(f.btnSetAsPDAUser))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.True(CBool(s.Sql("SELECT PDAUSER FROM s3STAFF WHERE USERID = ?", s.Main.UserId).Fields(0).Value))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM agPDAUSERSETTINGS WHERE iUSERID = ?", s.Main.UserId))
    End Sub

    ' PDA User Setup: of three screens given to a PDA user, the middle one removed, the last moved
    ' up changes place with the first (the orders left with a gap).
    <Fact>
    Public Sub PdaUserSetupMovesAScreenUpPastARemovedOne()
        ' (the PDA screens come with the product: no screen of the program adds them)
        For Each screen In {({"990101", "Goods In"}), ({"990102", "Picking"}), ({"990103", "Stock Check"})}
            s.Sql("INSERT INTO agPDASCREENS (SYSPDASCREENS, sSCREEN, bSHOWPRODTYPES) VALUES (?, ?, 'False')", screen(0), screen(1))
        Next
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmPDASetup)(m, m.bbiPDASetup)
        Dim admin = Function() Enumerable.Range(0, f.gvUser.RowCount).Single(Function(i) CStr(f.gvUser.GetRowCellValue(i, "User")) = "ADMIN")
        f.gvUser.FocusedRowHandle = admin()
        Dim wasPda = CBool(f.gvUser.GetRowCellValue(admin(), "PDA"))
        If Not wasPda Then s.Boxes.Run(Sub() Session.Click(f.btnSetAsPDAUser))
        m = s.SysMenu()
        f = s.Screen(Of frmPDASetup)(m, m.bbiPDASetup)
        f.gvUser.FocusedRowHandle = admin()
        Dim pick = Sub(view As DevExpress.XtraGrid.Views.Grid.GridView, name As String) view.FocusedRowHandle = Enumerable.Range(0, view.RowCount).Single(Function(i) CStr(view.GetRowCellValue(i, "Screen Name")) = name)
        Dim n = s.Boxes.Said.Count
        For Each name In {"Goods In", "Picking", "Stock Check"}
            pick(f.gvPDAScreens, name)
            s.Boxes.Run(Sub() Session.Click(f.btnAddScreen))
        Next
        pick(f.gvUserPDAScreens, "Picking")
        s.Boxes.Run(Sub() Session.Click(f.btnRemoveScreen))
        pick(f.gvUserPDAScreens, "Stock Check")
        s.Boxes.Run(Sub() Session.Click(f.btnUp))
        Assert.Equal({"Are you sure you want to remove the PDA screen from the user?"}, s.Boxes.Said.Skip(n))
        Assert.Equal({"Stock Check", "Goods In"}, Enumerable.Range(0, f.gvUserPDAScreens.RowCount).Select(Function(i) CStr(f.gvUserPDAScreens.GetRowCellValue(i, "Screen Name"))))
        Assert.Equal(2, Count("SELECT COUNT(DISTINCT iORDER) FROM agPDASCREENSUSER WHERE iUSERID = ?", s.Main.UserId))
        ' (the user left as the other jobs find it)
        If Not wasPda Then s.Boxes.Run(Sub() Session.Click(f.btnSetAsPDAUser))
    End Sub

    ' Bellerophon LIVE User Setup (which this edition hides) makes the user a LIVE user, with
    ' settings of their own.
    <Fact>
    Public Sub LiveUserSetupMakesAUserALiveUser()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmWebOrdSetup)(m, m.bbiWebSetup)
        f.gvUser.FocusedRowHandle = Enumerable.Range(0, f.gvUser.RowCount).Single(Function(i) CStr(f.gvUser.GetRowCellValue(i, "User")) = "ADMIN")
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() Session.Click(f.btnSetAsWebUser))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.True(CBool(s.Sql("SELECT WEBUSER FROM s3STAFF WHERE USERID = ?", s.Main.UserId).Fields(0).Value))
        Assert.Equal("True", CStr(s.Sql("SELECT bVIEWPRICE FROM agWEBUSERSETTINGS WHERE iUSERID = ?", s.Main.UserId).Fields(0).Value))
    End Sub

    ' Purchase Management (which this edition hides) gives a staff member, found by name, a credit
    ' limit and an annual allowance; the same staff member is not added twice.
    <Fact>
    Public Sub PurchaseManagementGivesAStaffMemberACreditLimit()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmPOManage)(m, m.bbiPurchManage)
        Dim n = s.Boxes.Said.Count
        For Each i In {1, 2}
            f.txtName.Text = "System Adm"
            PickInLookup("Name", "System Administrator", Sub() f.GetType().GetMethod("txtName_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.txtName, New KeyEventArgs(Keys.Enter)}))
            f.txtCreditLimit.Text = "1000" : f.txtAnnualAllow.Text = "5000"
            s.Boxes.Run(Sub() Session.Click(f.btnAddNew))
        Next
        Assert.Equal({"Are you sure you want to Add these New Details?",
                      "The staff member you are trying to add has already been added to the list. Please check."}, s.Boxes.Said.Skip(n))
        Assert.Equal("System Administrator", CStr(f.gvStaff.GetRowCellValue(0, "Name")))
        Assert.Equal(1000.0, CDbl(f.gvStaff.GetRowCellValue(0, "CreditLimit")))
        Assert.Equal(1, f.gvStaff.RowCount)
    End Sub

    ' Runs a step that opens the program's lookup grid, and picks the row whose column has the value.
    Private Sub PickInLookup(ByVal column As String, ByVal value As String, ByVal stepToRun As Action)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.OfType(Of frmGridPicker)().FirstOrDefault(Function(x) x.Visible)
                               If d Is Nothing Then Return
                               t.Stop()
                               d.GridViewPick.FocusedRowHandle = Enumerable.Range(0, d.GridViewPick.RowCount).Single(Function(r) CStr(d.GridViewPick.GetRowCellValue(r, column)) = value)
                               Session.Click(d.btnOK)
                           End Sub
        t.Start()
        s.Boxes.Run(stepToRun)
        t.Stop()
    End Sub

    ' Report Store (which this edition hides) creates a report group; a group of that name again is
    ' refused.
    <Fact>
    Public Sub ReportStoreCreatesAReportGroup()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmReportStore1)(m, m.bbiRepStore)
        Dim n = s.Boxes.Said.Count
        For Each i In {1, 2}
            f.btnCreateGroup.Text = "Sales reports"
            s.Boxes.Run(Sub() f.GetType().GetMethod("btnCreateGroup_ButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.btnCreateGroup, Nothing}))
        Next
        Assert.Equal({"The report group you are trying to add already exists. Please amend and try again."}, s.Boxes.Said.Skip(n))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM agREPORTSTOREGROUPS WHERE vGROUPNAME = ?", "Sales reports"))
        Assert.Equal(1, f.gvReportGroups.RowCount)
    End Sub

    ' Report Store's Remove Duplicate Suppliers first backs the supplier links up under the
    ' minute's name; run again within that minute, the backup fails: the screen says so, and its
    ' Convert button is left usable.
    <Fact>
    Public Sub ReportStoreRemoveDuplicateSuppliersRunTwiceInAMinute()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmReportStore1)(m, m.bbiRepStore)
        If Now.Second > 50 Then Threading.Thread.Sleep((61 - Now.Second) * 1000)
        Assert.Empty(s.Saying(Sub() Session.Click(f.btnRemDupSuppliers)))
        Assert.Equal("Done. 0 products in ranges, 0 records removed. 0 errors.", f.lblStat.Text)
        Assert.Empty(s.Saying(Sub() Session.Click(f.btnRemDupSuppliers)))
        Assert.StartsWith("Backup failed: ", f.lblStat.Text)
        Assert.True(f.SimpleButton3.Enabled)
    End Sub

    ' Users (which this edition hides) starts a user for a staff member without one, suggesting a
    ' user name from their name. (Its Access Level list has no levels to pick: the screen fills none.)
    <Fact>
    Public Sub UsersSuggestsAUserNameForAStaffMember()
        Dim m = s.SysMenu()
        EnterDivisionAndCustomerType(m)
        ' (a staff member saved on Staff/Users, Save New: no user yet)
        Dim staff = s.Screen(Of frmStaffAndUser)(m, m.bbiStaff)
        s.Boxes.Run(Sub() Session.Click(staff.btnClear))
        staff.txtForename.Text = "Sam"
        staff.txtSurname.Text = "Brown"
        staff.cboxDivision.SelectedItem = "Retail"
        staff.cboxDept.SelectedItem = "Administration"
        s.Boxes.Run(Sub() Session.Click(staff.btnSaveNewStaff))
        Dim f = s.Screen(Of frmUserNew)(m, m.bbiUsers)
        f.lviewStaff.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(3).Text = "Brown").Selected = True
        s.Boxes.Run(Sub() Session.Click(f.btnNew))
        Assert.Equal("New User Details for Sam Brown", f.lblUser.Text)
        Assert.Equal("sbrown", f.txtUsername.Text)
        Assert.Equal(0, f.cboxAccess.Items.Count)
    End Sub

    ' Users' Clear User Alerts with no user picked does nothing.
    <Fact>
    Public Sub UsersClearUserAlertsWantsAUser()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmUserNew)(m, m.bbiUsers)
        f.lviewUsers.SelectedItems.Clear()
        Assert.Empty(s.Saying(Sub() Session.Click(f.BtnClearUserAlerts)))
    End Sub

    ' User/Group Security's Group Admin adds a security group (not twice) and puts a user in it.
    <Fact>
    Public Sub UserGroupSecurityAddsAGroupWithAUser()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmUserSecurity)(m, m.bbiUserGroupSec)
        s.Boxes.Run(Sub() f.bbiGroupAdmin.PerformClick())
        Dim n = s.Boxes.Said.Count
        For Each i In {1, 2}
            f.txtNewGroup.Text = "Sales"
            s.Boxes.Run(Sub() Session.Click(f.btnAddNewGroup))
        Next
        Assert.Equal({"The Group you are trying to Add already Exists. Please try again."}, s.Boxes.Said.Skip(n))
        f.GridViewGroups.FocusedRowHandle = 0
        Assert.Equal("Sales", CStr(f.GridViewGroups.GetRowCellValue(0, "Group Name")))
        f.cbAddUserToGroup.SelectedItem = "ADMIN"
        s.Boxes.Run(Sub() Session.Click(f.btnAddUserToGroup))
        Assert.Equal("System Administrator", CStr(f.GridViewUsersInGroup.GetRowCellValue(0, "Name")))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM agUSERSECINGROUPS g JOIN agUSERSECGROUPS n ON n.SYSUSERSECGROUPS = g.SYSUSERSECGROUPS WHERE g.iUSERID = ? AND n.sGROUP = ?", s.Main.UserId, "Sales"))
    End Sub

    ' Report Admin (which this edition hides) groups a division's reports by customer type; the same
    ' division again is refused.
    <Fact>
    Public Sub ReportAdminGroupsADivisionByCustomerType()
        Dim m = s.SysMenu()
        EnterDivisionAndCustomerType(m)
        Dim f = s.Screen(Of frmIntakeAnalysisAdmin)(m, m.bbiReportAdmin)
        Dim n = s.Boxes.Said.Count
        For Each i In {1, 2}
            f.cbDivision.SelectedItem = "Retail"
            f.cbGrouping.SelectedItem = "Customer Type"
            f.lbCustTypes.SetItemChecked(0, True)
            s.Boxes.Run(Sub() Session.Click(f.btnAddGroup))
        Next
        Assert.Equal({"The Division Retail is already setup within the system, please use the update button."}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT g.GROUPID, t.DESCRIPTION FROM AGREPORTDIVISIONGROUPINGS g JOIN s3STAFFDIVISIONS d ON d.SYSID = g.IDIVISIONID JOIN s3CUSTOMERTYPES t ON CAST(t.SYSID AS varchar(20)) = g.GROUPFILTER WHERE d.DIVISION = ?", "Retail")
        Assert.Equal({"Customer Type", "End User"}, Enumerable.Range(0, 2).Select(Function(i) CStr(rs.Fields(i).Value)))
    End Sub

    ' Report Admin adds a column to the System division under a title that Retail's column has.
    <Fact>
    Public Sub ReportAdminAddsATitleAnotherDivisionHas()
        Dim m = s.SysMenu()
        EnterDivisionAndCustomerType(m)
        Dim f = s.Screen(Of frmIntakeAnalysisAdmin)(m, m.bbiReportAdmin)
        f.txtColType.SelectedItem = "FINANCIAL"
        f.chLBInvField.SelectedItem = "List Price"
        s.Boxes.Run(Sub() Session.Click(f.SimpleButton1))
        f.txtColName.Text = "Sales"
        For Each division In {"Retail", "System"}
            f.cbDivision.SelectedItem = division
            s.Boxes.Run(Sub() Session.Click(f.btnAdd))
        Next
        Assert.Equal(2, Count("SELECT COUNT(*) FROM agINTAKEANALYSIS2 WHERE colTitle = ?", "Sales"))
    End Sub

    ' SQL Script Tool runs the script the user types: a change says how many rows it touched, a
    ' query fills the grid.
    <Fact>
    Public Sub SqlScriptToolRunsTheTypedScript()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmSQLTool)(m, m.bbiSQLTool)
        Dim n = s.Boxes.Said.Count
        f.meSQL.Text = "UPDATE s3STAFFDEPARTMENTS SET DeptEnabled = 1 WHERE DEPARTMENT = 'Administration'"
        s.Boxes.Run(Sub() f.bbiRunSQL.PerformClick())
        f.meSQL.Text = "SELECT DEPARTMENT FROM s3STAFFDEPARTMENTS"
        s.Boxes.Run(Sub() f.bbiRunSQL.PerformClick())
        Assert.Equal({"Are you sure you want to run the SQL command?", "The SQL command ran successfully. 1 rows were affected.",
                      "Are you sure you want to run the SQL command?"}, s.Boxes.Said.Skip(n))
        Assert.Equal("Administration", CStr(f.gvData.GetRowCellValue(0, "DEPARTMENT")))
        Assert.Equal("1 records.", f.lblRowCount.Text)
    End Sub

    ' SQL Script Tool runs a table's creation once: it says the command ran, and the table is there.
    <Fact>
    Public Sub SqlScriptToolCreatesATableOnce()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmSQLTool)(m, m.bbiSQLTool)
        Dim n = s.Boxes.Said.Count
        f.meSQL.Text = "CREATE TABLE agSCRIPTNOTES (sNOTE nvarchar(50))"
        s.Boxes.Run(Sub() f.bbiRunSQL.PerformClick())
        Assert.Equal({"Are you sure you want to run the SQL command?", "The SQL command ran successfully. 0 rows were affected."}, s.Boxes.Said.Skip(n))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM agSCRIPTNOTES"))
    End Sub

    ' System Keys: activating sends the keys to the activation service, whose stand-in refuses
    ' them; the trial stays as it was.
    <Fact>
    Public Sub SystemKeysActivationIsRefused()
        StartActivationService()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmSystemModules)(m, m.bbiSysModules)
        f.txtCompNameKey.Text = "ACME-1234"
        f.txtSysVerKey.Text = "ABCD-EFGH-IJKL"
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() Session.Click(f.btnActivate))
        Assert.Equal({"Are you sure you want to activate the product at this time?",
                      "The key provided doesn't appear to be legal. Please contact support."}, s.Boxes.Said.Skip(n))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM s3GBDBVARS WHERE iROW = 301"))
        Assert.True(f.btnActivate.Enabled)
        Assert.EndsWith("TRIAL VERSION 14 Day(s) Left", s.Main.ribcMain.ApplicationCaption)
    End Sub

    ' The activation service's stand-in, run in this process unless it already runs on its port.
    ' The test host reads no program's config file: the program's settings take the values of
    ' its own app.config (the service's address) as the program does when it runs.
    Private Shared Sub StartActivationService()
        Dim settings = GetType(frmBellerophon).Assembly.GetType("BELLEROPHON.Settings")
        Dim current = settings.GetProperty("Default").GetValue(Nothing)
        Dim config = Xml.Linq.XDocument.Load(GetType(frmBellerophon).Assembly.Location & ".config")
        For Each setting In config.Descendants("setting")
            settings.GetProperty("Item", {GetType(String)}).SetValue(current, setting.Element("value").Value, {setting.Attribute("name").Value})
        Next
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Assembly.Load("Activation").EntryPoint.Invoke(Nothing, {New String() {}})
                                          Catch ex As Exception
                                          End Try
                                      End Sub) With {.IsBackground = True}
        t.Start()
        Threading.Thread.Sleep(500)
    End Sub

    ' Currency Maint.: a new currency and a new tax rate (a box this edition hides, clicked behind
    ' that gate) are added; a currency whose abbreviation is in use is refused.
    <Fact>
    Public Sub CurrencyMaintAddsACurrencyAndATaxRate()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmCurrency)(m, m.bbiCurr)
        Dim n = s.Boxes.Said.Count
        f.txtCurrName.Text = "Euro" : f.txtCurrAbr.Text = "EUR" : f.txtCurrSym.Text = "E" : f.txtExcRate.Text = "1.15"
        s.Boxes.Run(Sub() Session.Click(f.btnAddNewCurr))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal(1.15, CDbl(s.Sql("SELECT rEXCHRATE FROM agCURRENCIES WHERE sABBR = ?", "EUR").Fields(0).Value))
        Assert.Equal(2, f.GridViewCurr.RowCount)
        f.txtCurrName.Text = "Euro Again" : f.txtCurrAbr.Text = "EUR" : f.txtCurrSym.Text = "E" : f.txtExcRate.Text = "1.2"
        s.Boxes.Run(Sub() Session.Click(f.btnAddNewCurr))
        Assert.Equal({"A Currency with the Abbreviation you are trying to add already exists. Please check and try again."}, s.Boxes.Said.Skip(n))
        f.txtVATCode.Text = "L" : f.txtVATValue.Text = "5" : f.txtVATDesc.Text = "Low Rate"
        s.Boxes.Run(Sub() Session.Click(f.btnAddNewVAT))
        Assert.Equal(5.0, CDbl(s.Sql("SELECT eVALUE FROM s3EXTERNAL WHERE eCODE = ?", "L").Fields(0).Value))
        Assert.Equal(3, f.GridViewVAT.RowCount)
    End Sub

    ' My Shortcuts (the desktop menu's): New Shortcut offers the screens open in tabs and the icons,
    ' Preview names the shortcut after the screen picked, Save keeps it for the user (once: later
    ' calls find it).
    Private Sub SaveShortcut()
        If Count("SELECT COUNT(*) FROM S3SHORTCUTS WHERE USERID = ?", s.Main.UserId) > 0 Then Return
        s.Open("User Options", "My Customisation")
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "My Shortcuts").ToList()
            p.Dispose()
        Next
        s.Boxes.Run(Sub() s.Main.openMyShortcuts.PerformClick())
        Dim f = Session.Find(Of frmShortcutPage)(s.Main.xtcMain.SelectedTabPage)
        s.Boxes.Run(Sub() Session.Click(f.newShortcutBtn))
        f.ListBoxControl1.SelectedItem = "My Customisation"
        f.ImageListBoxControl1.SelectedIndex = f.ImageListBoxControl1.Items.Count - 1
        s.Boxes.Run(Sub() Session.Click(f.previewShortcutBtn))
        Assert.Equal("My Customisation", f.shortcutNameTxtBox.Text)
        f.shortcutNameTxtBox.Text = "Customise"
        s.Boxes.Run(Sub() Session.Click(f.saveShortcutBtn))
    End Sub

    ' My Shortcuts saves a shortcut to an open screen with the icon picked (the last of its list).
    <Fact>
    Public Sub MyShortcutsSavesAShortcut()
        Dim n = s.Boxes.Said.Count
        SaveShortcut()
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim f = Session.Find(Of frmShortcutPage)(s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Single(Function(t) t.Text = "My Shortcuts"))
        Dim rs = s.Sql("SELECT SCNAME, FORMID, FORMNAME, SCICON FROM S3SHORTCUTS WHERE USERID = ?", s.Main.UserId)
        Assert.Equal({"Customise", "My Customisation", "frmCustom", CStr(f.ImageListBoxControl1.Items.Count - 1)}, Enumerable.Range(0, 4).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal("Customise", f.FlowLayoutPanel1.Controls.OfType(Of DevExpress.XtraEditors.LabelControl)().Single().Text)
    End Sub

    ' My User Interaction opens again once its tab is closed.
    <Fact>
    Public Sub MyUserInteractionOpensAgainOnceClosed()
        Dim tabs = Function() s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "My User Interaction").ToList()
        For Each p In tabs()
            p.Dispose()
        Next
        For Each i In {1, 2}
            Dim page = s.Open("User Options", "My User Interaction")
            Assert.Equal({page}, tabs())
            Assert.IsType(Of frmUserInteraction)(page.Controls(0))
            s.Boxes.Run(Sub() s.Main.bbiCloseCurTab.PerformClick())
            Assert.Empty(tabs())
        Next
    End Sub

    ' Lookup Maintenance lists the lookups of the Help Desk edition's Customers and adds a credit
    ' code.
    <Fact>
    Public Sub LookupMaintenanceAddsACreditCode()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmLUMaint)(m, m.bbiLUMaint)
        Assert.Equal({"Country Codes", "Credit Codes", "Manager Codes"}, Enumerable.Range(0, f.GridViewTables.RowCount).Select(Function(i) CStr(f.GridViewTables.GetRowCellValue(i, "Table"))))
        f.GridViewTables.FocusedRowHandle = 1
        s.Boxes.Run(Sub() Session.Click(f.btnAddNew))
        f.GridViewTableDetails.SetRowCellValue(f.GridViewTableDetails.RowCount - 1, "cCODE", "C30")
        f.GridViewTableDetails.SetRowCellValue(f.GridViewTableDetails.RowCount - 1, "cTERMS", "30 days")
        Assert.Equal({"Save the New Table Information?"}, s.Saying(Sub() Session.Click(f.btnSaveNew)))
        Assert.Equal("30 days", CStr(s.Sql("SELECT cTERMS FROM s3CUSTOMERCREDIT WHERE cCODE = ?", "C30").Fields(0).Value))
    End Sub

    ' Lookup Maintenance amends a saved credit code's terms to text that is also a code (COD, cash on
    ' delivery, given terms "COD"), and Delete Row takes a saved code off the list.
    <Fact>
    Public Sub LookupMaintenanceAmendsTermsAndDeletesACreditCode()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmLUMaint)(m, m.bbiLUMaint)
        f.GridViewTables.FocusedRowHandle = Enumerable.Range(0, f.GridViewTables.RowCount).Single(Function(i) CStr(f.GridViewTables.GetRowCellValue(i, "Table")) = "Credit Codes")
        For Each code In {({"COD", "Cash on delivery"}), ({"C60", "60 days"})}
            s.Boxes.Run(Sub() Session.Click(f.btnAddNew))
            f.GridViewTableDetails.SetRowCellValue(f.GridViewTableDetails.RowCount - 1, "cCODE", code(0))
            f.GridViewTableDetails.SetRowCellValue(f.GridViewTableDetails.RowCount - 1, "cTERMS", code(1))
        Next
        Assert.Equal({"Save the New Table Information?"}, s.Saying(Sub() Session.Click(f.btnSaveNew)))
        Dim codes = Function() Enumerable.Range(0, f.GridViewTableDetails.RowCount).Select(Function(i) CStr(f.GridViewTableDetails.GetRowCellValue(i, "cCODE"))).ToList()
        f.GridViewTableDetails.FocusedRowHandle = codes().IndexOf("COD")
        Assert.Empty(s.Saying(Sub() f.GridViewTableDetails.SetRowCellValue(codes().IndexOf("COD"), "cTERMS", "COD")))
        Assert.Equal("COD", s.Scalar("SELECT cTERMS FROM s3CUSTOMERCREDIT WHERE cCODE = ?", "COD"))
        f.GridViewTableDetails.FocusedRowHandle = codes().IndexOf("C60")
        Assert.Equal({"Warning! Deleting data from a Lookup Table may have an adverse affect on the system if data has been assigned to it. Are you sure?"}, s.Saying(Sub() Session.Click(f.btnDelRow)))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM s3CUSTOMERCREDIT WHERE cCODE = ?", "C60"))
        Assert.DoesNotContain("C60", codes())
        Assert.Contains("COD", codes())
    End Sub

    ' Lookup Maintenance saves a new country code whose home-code tick is left as it is.
    <Fact>
    Public Sub LookupMaintenanceSavesACountryCodeLeftUnticked()
        Dim m = s.SysMenu()
        Dim f = s.Screen(Of frmLUMaint)(m, m.bbiLUMaint)
        f.GridViewTables.FocusedRowHandle = Enumerable.Range(0, f.GridViewTables.RowCount).Single(Function(i) CStr(f.GridViewTables.GetRowCellValue(i, "Table")) = "Country Codes")
        s.Boxes.Run(Sub() Session.Click(f.btnAddNew))
        f.GridViewTableDetails.SetRowCellValue(f.GridViewTableDetails.RowCount - 1, "cCODE", "FR")
        Assert.Equal({"Save the New Table Information?"}, s.Saying(Sub() Session.Click(f.btnSaveNew)))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM s3COUNTRYCODES WHERE cCODE = ?", "FR"))
    End Sub

    ' Help Me's HelpDesk request, for a department whose request asks for a room, a printer and the
    ' software (a text, a list and a multiple choice, set up on Help Desk's Maintenance page): the
    ' job is logged with what was entered, and the user is told its number.
    <Fact>
    Public Sub HelpMeLogsAHelpDeskRequest()
        Dim admin = HelpDeskMaintenance()
        Dim said As New List(Of String)
        For Each field In {({"Room", "Text", ""}), ({"Printer", "Single Selection", "Laser"}), ({"Software", "Multiple Selection", "Word"})}
            admin.txtNewType.Text = field(0)
            admin.listFormat.SelectedItem = field(1)
            said.AddRange(s.Saying(Sub() Session.Click(admin.bttnAddNewType)))
            If field(2) = "" Then Continue For
            admin.gridviewTypes.FocusedRowHandle = Enumerable.Range(0, admin.gridviewTypes.RowCount).Single(Function(i) CStr(admin.gridviewTypes.GetRowCellValue(i, "sDESC")) = field(0))
            admin.bttnEditAddSub.Text = field(2)
            said.AddRange(s.Saying(Sub() Invoke(admin.bttnEditAddSub, "OnKeyUp", New KeyEventArgs(Keys.Enter))))
        Next

        Dim f = Session.Find(Of frmHelpDeskHelpMe)(s.OpenBehindGate("User Options", "Help Me"))
        f.ComDept.SelectedItem = "Administration"
        Dim inputs = f.flowTypes.Controls.Cast(Of Control)().Select(Function(p) p.Controls(1)).ToList()
        inputs(0).Text = "B12"
        DirectCast(inputs(1), DevExpress.XtraEditors.ComboBoxEdit).SelectedItem = "Laser"
        DirectCast(inputs(2), DevExpress.XtraEditors.CheckedListBoxControl).SetItemChecked(0, True)
        f.txtNotes.Text = "Out of toner"
        said.AddRange(s.Saying(Sub() Session.Click(f.btnSendRequest)))
        ' (with no mail server set up, the confirmation e-mail is not sent)
        Assert.Equal({"Send this Request?", "Error sending Email.", "Request logged"}, said)
        Dim job = s.Sql("SELECT iJOBNO, iJOBINFOID FROM agHELPDESKJOBS WHERE sNOTES LIKE ?", "%Out of toner%")
        Dim info = s.Sql("SELECT s.sDESC, i.sTEXT FROM agHELPDESKJOBINFO i JOIN agHELPDESKSUB s ON s.SYSHELPDESKSUB = i.iTYPEID WHERE i.iJOBINFOID = ? ORDER BY s.sDESC", CStr(job.Fields("iJOBINFOID").Value))
        Dim entered As New List(Of String)
        Do While Not info.EOF
            entered.Add(CStr(info.Fields(0).Value) & "=" & If(TypeOf info.Fields(1).Value Is DBNull, "", CStr(info.Fields(1).Value)))
            info.MoveNext()
        Loop
        Assert.Equal({"Laser=", "Room=B12", "Word="}, entered)
        Assert.Equal(1, Count("SELECT COUNT(*) FROM s3USERMESSAGES WHERE SENTTO = ? AND MESSAGE = ?", s.Main.UserId, "Job No " & CStr(job.Fields("iJOBNO").Value) & " has been logged for you and will be Assigned and Prioritised shortly."))
    End Sub

    ' Help Me's HelpDesk request for a department with no fields (Administration's removed on Help
    ' Desk's Maintenance page): the job is logged, and the user is told its number.
    <Fact>
    Public Sub HelpMeLogsARequestForADepartmentWithoutFields()
        Dim admin = HelpDeskMaintenance()
        For i = 1 To admin.listboxRemove.ItemCount
            admin.listboxRemove.SelectedIndex = 0
            s.Boxes.Run(Sub() Session.Click(admin.bttnRemove))
        Next
        Dim f = Session.Find(Of frmHelpDeskHelpMe)(s.OpenBehindGate("User Options", "Help Me"))
        f.ComDept.SelectedItem = "Administration"
        Assert.Empty(f.flowTypes.Controls)
        f.txtNotes.Text = "Screen flickers"
        Assert.Equal({"Send this Request?", "Error sending Email.", "Request logged"}, s.Saying(Sub() Session.Click(f.btnSendRequest)))
        Dim job = s.Sql("SELECT iJOBNO FROM agHELPDESKJOBS WHERE sNOTES LIKE ?", "%Screen flickers%")
        Assert.Equal(1, Count("SELECT COUNT(*) FROM s3USERMESSAGES WHERE SENTTO = ? AND MESSAGE = ?", s.Main.UserId, "Job No " & CStr(job.Fields("iJOBNO").Value) & " has been logged for you and will be Assigned and Prioritised shortly."))
    End Sub

    ' Help Desk's Maintenance page, opened afresh (and Help Me closed).
    Private Function HelpDeskMaintenance() As frmCustServAdmin
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "Help Desk" OrElse t.Text = "Help Me").ToList()
            p.Dispose()
        Next
        Dim cs = Session.Find(Of frmCustServ)(s.Open("Help Desk", "Help Desk"))
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(4))
        Return DirectCast(cs.tbMain.TabPages(4).Controls(0), frmCustServAdmin)
    End Function

    ' Runs a control's On... method, as the control does on the user's key or click.
    Private Shared Sub Invoke(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        Dim t = target.GetType()
        Dim m As MethodInfo = Nothing
        While m Is Nothing
            m = t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            t = t.BaseType
        End While
        m.Invoke(target, {e})
    End Sub

    ' A message in the status bar opens My System Alerts when "system" sent it, and My User
    ' Interaction when another user did.
    <Fact>
    Public Sub StatusBarMessageOpensTheScreenOfItsSender()
        s.Sql("INSERT INTO s3USERMESSAGES (SYSID, USERSENTID, SENTTO, MESSAGE, mDate, mTime, bREAD) VALUES (?, ?, ?, ?, ?, ?, ?), (?, ?, ?, ?, ?, ?, ?)",
            910001, 2, s.Main.UserId, "Backup finished", Today.ToString("MM/dd/yyyy"), "01/01/1900 09:30:00", "False",
            910002, s.Main.UserId, s.Main.UserId, "Lunch?", Today.ToString("MM/dd/yyyy"), "01/01/1900 09:31:00", "False")
        s.Boxes.Run(Sub() s.Main.GetType().GetMethod("mTimer_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.Main, {Nothing, EventArgs.Empty}))
        Dim buttons = s.Main.ribsMain.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink)().Select(Function(l) l.Item).OfType(Of DevExpress.XtraBars.BarButtonItem)().ToList()
        Dim sys = buttons.Single(Function(b) b.Id = 910001)
        Dim user = buttons.Single(Function(b) b.Id = 910002)
        Assert.Equal("System Alerts: Backup finished", sys.Caption)
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "My System Alerts").ToList()
            p.Dispose()
        Next
        s.Boxes.Run(Sub() sys.PerformClick())
        Assert.Equal("My System Alerts", s.Main.xtcMain.SelectedTabPage.Text)
        s.Boxes.Run(Sub() user.PerformClick())
        Assert.Equal("My User Interaction", s.Main.xtcMain.SelectedTabPage.Text)
    End Sub

    ' The desktop's Show shortcuts shows the user's shortcut tiles (one saved in My Shortcuts), a
    ' tile opens the screen it names, and Hide shortcuts hides them again; both are kept.
    <Fact>
    Public Sub ShortcutsShowOpenAndHide()
        SaveShortcut()
        Dim shown = Function() CBool(s.Sql("SELECT SHOWSHORTCUTS FROM S3USERCUSTOM WHERE USERID = ?", s.Main.UserId).Fields(0).Value)
        s.Main.xtcMain.SelectedTabPage = s.Main.xtpWelcome
        s.Boxes.Run(Sub() s.Main.showShortcuts.PerformClick())
        Assert.True(shown())
        Assert.True(s.Main.FlowLayoutPanel1.Visible)
        Dim tile = s.Main.FlowLayoutPanel1.Controls.OfType(Of DevExpress.XtraEditors.LabelControl)().Single()
        Assert.Equal("Customise", tile.Text)
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "My Customisation").ToList()
            p.Dispose()
        Next
        s.Boxes.Run(Sub() Session.Click(tile))
        Assert.Equal("My Customisation", s.Main.xtcMain.SelectedTabPage.Text)
        Assert.IsType(Of frmCustom)(s.Main.xtcMain.SelectedTabPage.Controls(0))
        s.Main.xtcMain.SelectedTabPage = s.Main.xtpWelcome
        s.Boxes.Run(Sub() s.Main.HideShortcuts.PerformClick())
        Assert.False(shown())
        Assert.False(s.Main.FlowLayoutPanel1.Visible)
    End Sub
End Class

' The CRM edition's System Options: its CRM group (Task Admin, Task Flow Chart, Events) and the
' lookups that edition ships.
Public Class SystemOptionsCrmJobs
    Implements IClassFixture(Of CrmSession)
    Private ReadOnly s As CrmSession

    Public Sub New(ByVal s As CrmSession)
        Me.s = s
    End Sub

    ' Users In Screens lists the users logged in and, for the one picked, the screens they have open
    ' (the Help Desk edition logs no screens, so this runs in the CRM one).
    <Fact>
    Public Sub UsersInScreensListsTheUsersScreens()
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiCurr.PerformClick())
        s.Boxes.Run(Sub() m.bbiUserInScreens.PerformClick())
        Dim f = Session.Find(Of frmUserInScreens)(m.xtcSystem.SelectedTabPage)
        Assert.Equal("ADMIN", CStr(f.gvUser.GetRowCellValue(0, "User")))
        f.gvUser.FocusedRowHandle = 0
        Dim screens = Enumerable.Range(0, f.gvScreen.RowCount).Select(Function(i) CStr(f.gvScreen.GetRowCellValue(i, "Module")) & " > " & CStr(f.gvScreen.GetRowCellValue(i, "Screen"))).ToList()
        Assert.Contains("System Options > Currency Maint.", screens)
    End Sub

    ' Lookup Maintenance adds a row to a lookup table of the edition's (Country Codes); a code
    ' already there is not saved again.
    <Fact>
    Public Sub LookupMaintenanceAddsACountryCode()
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiLUMaint.PerformClick())
        Dim f = Session.Find(Of frmLUMaint)(m.xtcSystem.SelectedTabPage)
        f.GridViewTables.FocusedRowHandle = Enumerable.Range(0, f.GridViewTables.RowCount).Single(Function(i) CStr(f.GridViewTables.GetRowCellValue(i, "Table")) = "Country Codes")
        Dim n = s.Boxes.Said.Count
        For Each code In {"IE", "UK"}
            s.Boxes.Run(Sub() Session.Click(f.btnAddNew))
            f.GridViewTableDetails.SetRowCellValue(f.GridViewTableDetails.RowCount - 1, "cCODE", code)
            f.GridViewTableDetails.SetRowCellValue(f.GridViewTableDetails.RowCount - 1, "cHOMECODE", False)
        Next
        s.Boxes.Run(Sub() Session.Click(f.btnSaveNew))
        Assert.Equal({"Save the New Table Information?", "Some information was not saved as it already exists within the Table. Please check."}, s.Boxes.Said.Skip(n))
        Assert.Equal(1, CInt(s.Sql("SELECT COUNT(*) FROM s3COUNTRYCODES WHERE cCODE = ?", "IE").Fields(0).Value))
        Assert.Equal(1, CInt(s.Sql("SELECT COUNT(*) FROM s3COUNTRYCODES WHERE cCODE = ?", "UK").Fields(0).Value))
        Assert.Equal(2, f.GridViewTableDetails.RowCount)
    End Sub

    ' A job role for the tasks, entered on Staff/Users' Job Roles page (Add Role; once).
    Private Sub EnterJobRole()
        If CInt(s.Sql("SELECT COUNT(*) FROM agJOBROLES WHERE sJobRole = ?", "Sales Lead").Fields(0).Value) > 0 Then Return
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiStaff.PerformClick())
        Dim staff = Session.Find(Of frmStaffAndUser)(m.xtcSystem.SelectedTabPage)
        s.Boxes.Run(Sub() staff.xtcStaffNew.SelectedTabPageIndex = 1)
        Dim roles = Session.Find(Of frmStaffRole)(staff.xtcStaffNew.TabPages(1))
        roles.txtCustRole.Text = "Sales Lead"
        roles.comboStaff.SelectedItem = "System Administrator"
        roles.comboEscStaff.SelectedItem = "System Administrator"
        roles.comboType.SelectedItem = "Customer"
        s.Boxes.Run(Sub() Session.Click(roles.bttnAddRole))
    End Sub

    ' Staff/Users' Customer Roles page: the System Administrator, given a second role (Surveyor) on the
    ' Job Roles page beside Sales Lead, has the two listed; Remove on the Surveyor row removes that
    ' role only.
    <Fact>
    Public Sub CustomerRolesRemovesOneRoleOfAMember()
        EnterJobRole()
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiStaff.PerformClick())
        Dim staff = Session.Find(Of frmStaffAndUser)(m.xtcSystem.SelectedTabPage)
        s.Boxes.Run(Sub() staff.xtcStaffNew.SelectedTabPageIndex = 1)
        Dim roles = Session.Find(Of frmStaffRole)(staff.xtcStaffNew.TabPages(1))
        roles.txtCustRole.Text = "Surveyor"
        roles.comboStaff.SelectedItem = "System Administrator"
        roles.comboEscStaff.SelectedItem = "System Administrator"
        roles.comboType.SelectedItem = "Customer"
        s.Boxes.Run(Sub() Session.Click(roles.bttnAddRole))
        m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiStaff.PerformClick())
        staff = Session.Find(Of frmStaffAndUser)(m.xtcSystem.SelectedTabPage)
        s.Boxes.Run(Sub() staff.xtcStaffNew.SelectedTabPageIndex = 2)
        Dim r = Session.Find(Of frmCustRole)(staff.xtcStaffNew.TabPages(2))
        r.gridviewStaffAll.FocusedRowHandle = Enumerable.Range(0, r.gridviewStaffAll.RowCount).Single(Function(i) CStr(r.gridviewStaffAll.GetRowCellValue(i, "Name")) = "System Administrator")
        Dim held = Function() Enumerable.Range(0, r.gridViewRolesAssigned.RowCount).Select(Function(i) CStr(r.gridViewRolesAssigned.GetRowCellValue(i, "Job Role"))).OrderBy(Function(x) x).ToList()
        Assert.Equal({"Sales Lead", "Surveyor"}, held())
        r.gridViewRolesAssigned.FocusedRowHandle = Enumerable.Range(0, r.gridViewRolesAssigned.RowCount).Single(Function(i) CStr(r.gridViewRolesAssigned.GetRowCellValue(i, "Job Role")) = "Surveyor")
        s.Boxes.Run(Sub() Session.Click(r.bttnRemoveRole))
        Assert.Equal({"Sales Lead"}, held())
        Dim stored = s.Sql("SELECT j.sJobRole FROM agCUSTSTAFFDEFAULT d JOIN agJOBROLES j ON j.sysJobRoles = d.iROLEID JOIN s3STAFF t ON t.SYSID = d.STAFFID WHERE t.FORENAME = ? AND t.SURNAME = ?", "System", "Administrator")
        Assert.Equal("Sales Lead", CStr(stored.Fields(0).Value))
        stored.MoveNext()
        Assert.True(stored.EOF)
    End Sub

    ' Staff/Users' Job Roles page: with nothing picked in the edit list, Delete removes the role
    ' found and picked in the delete list, and no other.
    <Fact>
    Public Sub JobRolesDeletesTheRolePickedInTheDeleteList()
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiStaff.PerformClick())
        Dim staff = Session.Find(Of frmStaffAndUser)(m.xtcSystem.SelectedTabPage)
        s.Boxes.Run(Sub() staff.xtcStaffNew.SelectedTabPageIndex = 1)
        Dim roles = Session.Find(Of frmStaffRole)(staff.xtcStaffNew.TabPages(1))
        For Each name In {"Fitter", "Glazier"}
            roles.txtCustRole.Text = name
            roles.comboStaff.SelectedItem = "System Administrator"
            roles.comboEscStaff.SelectedItem = "System Administrator"
            roles.comboType.SelectedItem = "Customer"
            s.Boxes.Run(Sub() Session.Click(roles.bttnAddRole))
        Next
        roles.txtCustRoleDelSearch.Text = "Glazier"
        s.Boxes.Run(Sub() Session.Click(roles.btnCustRoleDelSearch))
        roles.lsbDelRole.SelectedItem = "Glazier"
        s.Boxes.Run(Sub() Session.Click(roles.btnDelRole))
        Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM agJOBROLES WHERE sJobRole = ?", "Glazier"))
        Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM agJOBROLES WHERE sJobRole = ?", "Fitter"))
    End Sub

    ' Staff/Users' Job Roles page: a role picked in the edit list and deleted, Update Role (still
    ' shown) with a new name typed asks for a role.
    <Fact>
    Public Sub JobRolesUpdateAfterADeleteAsksForARole()
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiStaff.PerformClick())
        Dim staff = Session.Find(Of frmStaffAndUser)(m.xtcSystem.SelectedTabPage)
        s.Boxes.Run(Sub() staff.xtcStaffNew.SelectedTabPageIndex = 1)
        Dim roles = Session.Find(Of frmStaffRole)(staff.xtcStaffNew.TabPages(1))
        roles.txtCustRole.Text = "Joiner"
        roles.comboStaff.SelectedItem = "System Administrator"
        roles.comboEscStaff.SelectedItem = "System Administrator"
        roles.comboType.SelectedItem = "Customer"
        s.Boxes.Run(Sub() Session.Click(roles.bttnAddRole))
        Session.Reveal(roles.lsbRoleEdit)
        roles.lsbRoleEdit.SelectedItem = "Joiner"
        Assert.Equal({"Please confirm you wish to remove role Joiner"}, s.Clicking(roles.btnDelRole))
        roles.txtCustRole.Text = "Carpenter"
        Assert.Equal({"Please Select A Role."}, s.Clicking(roles.btnUpdate))
    End Sub

    ' Task Admin with a customer task for the Sales Lead role filled in (and what more is given) and
    ' Add clicked; gives the screen.
    Private Function AddTask(ByVal name As String, Optional ByVal more As Action(Of frmNewTask) = Nothing) As frmNewTask
        EnterJobRole()
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiCRMTaskAdmin.PerformClick())
        Dim f = Session.Find(Of frmNewTask)(m.xtcSystem.SelectedTabPage)
        f.lsbTaskType.SelectedItem = "Customer"
        s.Boxes.Run(Sub() Session.Click(f.lsbTaskType))
        f.lsbRoles.SelectedItem = "Sales Lead"
        f.txtTimeConstraint.Text = "5"
        f.txtTaskDesc.Text = "Post the brochure"
        f.ComboBoxEdit1.SelectedItem = "1 Day"
        f.txtStartDelay.Text = "0"
        f.txtTaskName.Text = name
        If more IsNot Nothing Then more(f)
        s.Boxes.Run(Sub() Session.Click(f.SimpleButton3))
        Return f
    End Function

    ' Task Admin adds a customer task for a role; a task without a name is refused.
    <Fact>
    Public Sub TaskAdminAddsATask()
        Dim n = s.Boxes.Said.Count
        Dim f = AddTask("")
        Assert.Equal({"You haven't entered a name for the task"}, s.Boxes.Said.Skip(n))
        f.txtTaskName.Text = "Send brochure"
        s.Boxes.Run(Sub() Session.Click(f.SimpleButton3))
        Assert.Equal("The task 'SEND BROCHURE' has been added into the database.", f.lblMessage.Text)
        Dim rs = s.Sql("SELECT t.sDesc, t.remindHours, r.sJobRole FROM agTASKADMIN t JOIN agJOBROLES r ON r.sysJobRoles = t.iRoleID WHERE t.sTaskName = ?", "Send brochure")
        Assert.Equal({"Post the brochure", "24", "Sales Lead"}, Enumerable.Range(0, 3).Select(Function(i) CStr(rs.Fields(i).Value)))
    End Sub

    ' Task Admin's Move Up and Move Down, with no task picked in the list of tasks, leave the list
    ' as it is.
    <Fact>
    Public Sub TaskAdminMovesNoTaskWhenNoneIsPicked()
        Dim f = AddTask("Ring back")
        Dim listed = Function() Enumerable.Range(0, f.lbTasks.ItemCount).Select(Function(i) CStr(f.lbTasks.GetItemValue(i))).ToList()
        Dim before = listed()
        Assert.Contains("Ring back", before)
        f.lbTasks.SelectedIndex = -1
        s.Boxes.Run(Sub() Session.Click(f.SimpleButton11))
        s.Boxes.Run(Sub() Session.Click(f.SimpleButton10))
        Assert.Equal(before, listed())
    End Sub

    ' Task Flow Chart draws a box for each customer task (one added on Task Admin).
    <Fact>
    Public Sub TaskFlowChartShowsTheTasks()
        AddTask("Follow up")
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiCRMTaskFlowChart.PerformClick())
        Dim f = Session.Find(Of frmNewTask)(m.xtcSystem.SelectedTabPage)
        Assert.Same(f.XtraTabPage2, f.XtraTabControl1.SelectedTabPage)
        Dim chart = Session.Find(Of frmCRMFlowChart)(f.XtraTabPage2)
        Assert.Equal("Flow Chart for CUSTOMER tasks.", chart.LabelControl1.Text)
        Assert.Contains("Name:FOLLOW UP" & vbLf & "Succ: NO TASK" & vbLf & "Fail: NO TASK", chart.pnlFlow.Controls.OfType(Of RichTextBox)().Select(Function(b) b.Text.Replace(vbCr, "")))
    End Sub

    ' Task Flow Chart of more than nine tasks: Scale Chart gives the chart that fits the screen, whose
    ' text size can be typed; the size box cleared and Enter pressed leave that chart as it was.
    <Fact>
    Public Sub TaskFlowChartKeepsTheScaledChartWhenItsTextSizeIsCleared()
        For i = 1 To 10
            AddTask("Step " & i)
        Next
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiCRMTaskFlowChart.PerformClick())
        Dim f = Session.Find(Of frmNewTask)(m.xtcSystem.SelectedTabPage)
        Dim chart = Session.Find(Of frmCRMFlowChart)(f.XtraTabPage2)
        Assert.Equal("Scale Chart", chart.btnSave.Text)
        s.Boxes.Run(Sub() Session.Click(chart.btnSave))
        Dim scaled = Session.Find(Of frmCRMFlowChart)(f.XtraTabPage2)
        Assert.True(scaled.cbTextSize.Enabled)
        s.Boxes.Run(Sub()
                        scaled.cbTextSize.Text = ""
                        Session.Invoke(scaled.cbTextSize, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                    End Sub)
        Assert.Same(scaled, Session.Find(Of frmCRMFlowChart)(f.XtraTabPage2))
        Assert.Equal(8.0F, scaled.textSize)
    End Sub

    ' Task Flow Chart of a task whose success child is a disabled task (so not on the chart) draws no
    ' route for it: nowhere on the chart, below its key, is a line drawn in the key's blue.
    <Fact>
    Public Sub TaskFlowChartDrawsNoRouteToAChildNotOnTheChart()
        AddTask("Hidden step", Sub(t) t.CheckEdit3.Checked = True)
        AddTask("Parent step", Sub(t)
                                   t.TextEdit9.Text = "Hidden"
                                   s.Boxes.Run(Sub() Session.Click(t.SimpleButton9))
                                   t.lsbTaskSearch.SelectedItem = "Hidden step"
                                   s.Boxes.Run(Sub() Session.Click(t.SimpleButton6))
                               End Sub)
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiCRMTaskFlowChart.PerformClick())
        Dim f = Session.Find(Of frmNewTask)(m.xtcSystem.SelectedTabPage)
        Dim chart = Session.Find(Of frmCRMFlowChart)(f.XtraTabPage2)
        Assert.Contains("Name:PARENT STEP" & vbLf & "Succ: HIDDEN STEP" & vbLf & "Fail: NO TASK", chart.pnlFlow.Controls.OfType(Of RichTextBox)().Select(Function(b) b.Text.Replace(vbCr, "")))
        s.Boxes.Run(Sub() chart.pnlFlow.Refresh())
        Dim shown = Drawing.Rectangle.Intersect(chart.XtraScrollableControl1.RectangleToScreen(chart.XtraScrollableControl1.ClientRectangle), Screen.PrimaryScreen.Bounds)
        Dim below = chart.pnlFlow.PointToScreen(New Drawing.Point(0, chart.keyF.Bottom + 10)).Y
        Dim blue As New List(Of Drawing.Point)
        Using shot As New Drawing.Bitmap(shown.Width, shown.Height), g = Drawing.Graphics.FromImage(shot)
            g.CopyFromScreen(shown.Location, Drawing.Point.Empty, shown.Size)
            For y = Math.Max(0, below - shown.Top) To shown.Height - 1
                For x = 0 To shown.Width - 1
                    If shot.GetPixel(x, y).ToArgb() = Drawing.Color.Blue.ToArgb() Then blue.Add(New Drawing.Point(x, y))
                Next
            Next
        End Using
        Assert.Empty(blue)
    End Sub

    ' My Shortcuts: the third of three shortcuts picked, the first deleted, Move Up puts the picked
    ' one above the second.
    <Fact>
    Public Sub MyShortcutsMovesUpThePickedShortcutAfterADelete()
        s.Open("User Options", "My Customisation")
        s.Boxes.Run(Sub() s.Main.openMyShortcuts.PerformClick())
        Dim f = Session.Find(Of frmShortcutPage)(s.Main.xtcMain.SelectedTabPage)
        For Each name In {"First", "Second", "Third"}
            s.Boxes.Run(Sub() Session.Click(f.newShortcutBtn))
            f.ListBoxControl1.SelectedItem = "My Customisation"
            f.ImageListBoxControl1.SelectedIndex = 0
            s.Boxes.Run(Sub() Session.Click(f.previewShortcutBtn))
            f.shortcutNameTxtBox.Text = name
            s.Boxes.Run(Sub() Session.Click(f.saveShortcutBtn))
        Next
        Dim labels = Function() f.FlowLayoutPanel1.Controls.OfType(Of DevExpress.XtraEditors.LabelControl)().ToList()
        s.Boxes.Run(Sub() Session.Click(labels().Single(Function(l) l.Text = "Third")))
        f.ListBoxControl4.SelectedIndex = 0
        Assert.Equal({"Are you sure you want to delete your First shortcut?"}, s.Saying(Sub() Session.Click(f.deleteSelected)))
        s.Boxes.Run(Sub() Session.Click(f.btnMoveUp))
        Assert.Equal({"Third", "Second"}, labels().Select(Function(l) l.Text))
    End Sub
End Class

' Closing the main window with Yes (a session of its own, since it ends that session).
Public Class MainWindowExitJob
    ' Yes to the exit question logs the user out (a LOGOUT row after the LOGIN one) and closes the
    ' main window.
    <Fact>
    Public Sub ExitLogsTheUserOut()
        Dim s As New HelpdeskSession()
        Dim db = s3GBCode.cnstDBNAME
        s.Boxes.Run(Sub() s.Main.Close())
        Assert.Equal("Are you sure you want to Exit the System? All Un-Saved work will be lost.", s.Boxes.Said.Last())
        Assert.True(s.Main.IsDisposed)
        Dim c As New ADODB.Connection()
        c.Open("Provider=sqloledb;Data Source=127.0.0.1;Initial Catalog=" & db & ";Integrated Security=SSPI")
        Dim rs As New ADODB.Recordset()
        rs.Open("SELECT STATUS FROM s3USERMOVEMENTS WHERE USERID = 1 ORDER BY SYSID", c)
        Dim statuses As New List(Of String)
        Do While Not rs.EOF
            statuses.Add(CStr(rs.Fields("STATUS").Value))
            rs.MoveNext()
        Loop
        c.Close()
        Assert.Equal({"LOGIN", "LOGOUT"}, statuses)
    End Sub
End Class
