Imports System.Reflection

' Faults that sat under the jobs of many modules, each met through a screen that showed
' it: the program's error box, Mono's RichTextBox, Str() hidden by a variable, the editors'
' stand-ins and ORDER BY 'alias'. Items of the groups the trial hides are opened behind the licence
' gate by their navigation link.
Public Class SharedFaults
    Implements IClassFixture(Of HelpdeskSession)
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    ' A screen that throws from a user's click shows the program's error box, which the tests answer
    ' and keep: My CRM Alerts, clicked behind the gate in the Help Desk edition, whose database holds
    ' no CRM tables.
    <Fact>
    Public Sub AnErrorFromAClickComesBackInTheErrorBox()
        Dim link = s.Main.nbcMain.Groups.Single(Function(g) g.Caption = "User Options").ItemLinks.Single(Function(l) l.Caption = "My CRM Alerts")
        Dim click = DirectCast([Delegate].CreateDelegate(GetType(Action(Of DevExpress.XtraNavBar.NavBarItemLink)), s.Main.nbcMain,
                                                         GetType(DevExpress.XtraNavBar.NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)), Action(Of DevExpress.XtraNavBar.NavBarItemLink))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() s.Main.BeginInvoke(click, link))
        Assert.Contains(s.Boxes.Said.Skip(n), Function(m) m.Contains("does not exist"))
        Assert.True(CInt(s.Sql("SELECT COUNT(*) AS N FROM agUNHANDLEDEXCEPTIONS WHERE vERRMESSAGE LIKE ?", "%does not exist%").Fields("N").Value) > 0)
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "My CRM Alerts").ToList()
            p.Dispose()
        Next
    End Sub

    ' Customer Services > Log Scheduler shows each day's jobs in its box, today's in the first.
    <Fact>
    Public Sub LogSchedulerShowsTodaysJobs()
        s.Sql("INSERT INTO s3CUSTSERVICESTATUS (SYSID, cSTATUS) VALUES (?, ?)", 910001, "OPEN")
        s.Sql("INSERT INTO s3CUSTSERVICEREQTYPE (SYSID, cREQCODE, cREQDESC) VALUES (?, ?, ?)", 910011, "CR", "Change request")
        s.Sql("INSERT INTO s3CUSTSERVICEPRIORITY (SYSID, cPRIORITY, cDAYS) VALUES (?, ?, ?)", 910012, "HIGH", 2)
        ' as Help Me logs a job: the priority's id in cPRIORITY and cDAYSTOCOMP
        s.Sql("INSERT INTO s3CUSTSERVICE (SYSID, cJOBNO, cESTJOBDATE, cLASTUPDDATE, cSTATUS, cREQTYPE, cPRIORITY, cDAYSTOCOMP) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            910002, 910002, Today.ToString("MM/dd/yyyy"), Today.ToString("MM/dd/yyyy"), 910001, 910011, 910012, 910012)
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmCustServSched)(s.OpenBehindGate("Customer Services", "Log Scheduler"))
        Dim firstBox = f.CustServSched.Controls.Find("b1", True).Single().Text
        Assert.Contains("1 Job(s)", firstBox)
        Assert.Contains("910002(1)", firstBox)
        Assert.Equal({"Change request", "HIGH"}, {f.lviewJobs.Items(0).SubItems(2).Text, f.lviewJobs.Items(0).SubItems(3).Text})
        Assert.Empty(s.Boxes.Said.Skip(n))
    End Sub

    ' Help Desk > Customers on a database with no sales outlets yet: a letter typed in the outlet
    ' box (the boxes complete from their lists as typed) stays, with no error.
    <Fact>
    Public Sub CustomersTakesALetterTypedInAnEmptyList()
        Dim f = Session.Find(Of frmCusts)(s.Open("Help Desk", "Customers"))
        Assert.Empty(f.cboxOutlet.Items)
        f.cboxOutlet.Text = "H"
        Assert.Empty(s.Saying(Sub() Session.Invoke(f.cboxOutlet, "OnKeyUp", New KeyEventArgs(Keys.H))))
        Assert.Equal("H", f.cboxOutlet.Text)
    End Sub

    ' Finance > Purchasing opens its menu for a user given purchasing power in Purchase Management
    ' (EnterBuyer opens it, finds its menu and takes no box but Purchase Management's own).
    <Fact>
    Public Sub PurchasingOpensForAUserWithPurchasingPower()
        s.EnterBuyer()
        Assert.IsType(Of myPurchasingMenu)(s.Main.xtcMain.SelectedTabPage.Controls(0))
    End Sub

    ' Manufacturing > Capacity Forecast opens showing four weeks (its weeks editor, a spin editor,
    ' has a transparent back colour).
    <Fact>
    Public Sub CapacityForecastOpens()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmCapacityForecastTabs)(s.OpenBehindGate("Manufacturing", "Capacity Forecast"))
        Assert.Equal("Capacity Forecast", s.Main.xtcMain.SelectedTabPage.Text)
        Assert.Equal(4, CInt(f.WeeksSpin.Text))
        Assert.Empty(s.Boxes.Said.Skip(n))
    End Sub

    ' Stock > Stock Valuations opens with its valuation methods.
    <Fact>
    Public Sub StockValuationsOpens()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmStockVals)(s.OpenBehindGate("Stock & M.R.P", "Stock Valuations"))
        Assert.Equal("Stock Valuations", s.Main.xtcMain.SelectedTabPage.Text)
        Assert.NotEmpty(f.rgValMethod.Properties.Items)
        Assert.Empty(s.Boxes.Said.Skip(n))
    End Sub

    ' Finance > PO Invoicing opens on the last week: From a week ago, To today.
    <Fact>
    Public Sub POInvoicingOpensOnTheLastWeek()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmPOInv)(s.OpenBehindGate("Finance", "PO Invoicing"))
        Assert.Equal(Today.AddDays(-7), f.dtpFrom.DateTime.Date)
        Assert.Equal(Today, f.dtpTo.DateTime.Date)
        Assert.Empty(s.Boxes.Said.Skip(n))
    End Sub

    ' Stock > Routes New lists the routes by machine group, then by description.
    <Fact>
    Public Sub RoutesNewListsRoutesByGroupThenDescription()
        ' the machine groups, added in Machine Management's pop-up
        Dim m = Session.Find(Of frmMachineManagement)(s.OpenBehindGate("Manufacturing", "Machine Management"))
        For Each group In {"Saws", "Edgers"}
            s.WithDialog(Of frmMachineGroupPopUp)(Sub() m.BtnAddGroup.PerformClick(),
                                                Sub(d)
                                                    d.TxtGroup.Text = group
                                                    d.BtnAddGroup.PerformClick()
                                                    If d.Visible Then d.BtnCancel.PerformClick()
                                                End Sub)
        Next
        Dim groupId = Function(name As String) CStr(s.Sql("SELECT sSYSMACHINEGROUPS FROM agMACHINEGROUPS WHERE sGROUPNAME = ?", name).Fields(0).Value)
        For Each r In {({"910008", "Saws", "S2", "Rip"}), ({"910009", "Edgers", "E1", "Edge"}), ({"910010", "Saws", "S1", "Cross cut"})}
            s.Sql("INSERT INTO s3ROUTESTAGES (SYSID, rGROUPID, rROUTECODE, rROUTEDESCRIPTION, rROUTECOST) VALUES (?, ?, ?, ?, ?)", r(0), groupId(r(1)), r(2), r(3), 1)
        Next
        Dim f = Session.Find(Of frmRoutes)(s.OpenBehindGate("Stock & M.R.P", "Routes New"))
        Assert.Equal({"E1", "S1", "S2"}, Enumerable.Range(0, f.GvRoutes.RowCount).Select(Function(i) CStr(f.GvRoutes.GetRowCellValue(i, "Code"))))
    End Sub

    ' Sales Orders' Import reads a Planit report (an RTF file) to its end when its last label,
    ' Salesperson, is left blank, and keeps each item value in its column when a cell line ends in
    ' a space.
    <Fact>
    Public Sub PlanitImportReadsAReportWithABlankLastLabel()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "Planit " & Guid.NewGuid().ToString("N") & ".rtf")
        IO.File.WriteAllLines(file, {"{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}", "\b Range: Oak (Shaker)\par", "\b Carcase: White (Gloss)\par",
            "\b Trim: Chrome\par", "\b Worktop: Granite\par", "\b Customer: Kent Barns\par", "\b Customer Ref: KB1\par",
            "\b Address Line 1: 1 High Street\par", "\b Address Line 2: Ashford\par", "\b Address Line 3: Kent\par",
            "\b Address Line 4: England\par", "\b Address Line 5: UK\par", "\b Phone: 01234 567890\par",
            "\b Order Reference: Kitchen 1\par", "\b Postcode: TN1 1AA\par", "\b Items:\par",
            "\trowd", "{\f0 2} ", "\cell", "{\f0 BASE600} ", "\cell", "{\f0 L} ", "\cell", "{\f0 Base unit} ", "\cell", "{\f0 600} ", "\cell", "\row",
            "\trowd", "{\f0 1} ", "\cell", "{\f0 WALL500} ", "\cell", "{\f0 R} ", "\cell", "{\f0 Wall unit} ", "\cell", "{\f0 500} ", "\cell", "\row",
            "\b Salesperson:\par", "}"})
        Dim pl As s3Imports.PlanitObj
        Dim reading As New Threading.Thread(Sub() pl = s3Imports.PlanitImport(file)) With {.IsBackground = True}
        reading.Start()
        Assert.True(reading.Join(TimeSpan.FromSeconds(30)), "The import did not end.")
        Assert.Equal({"Oak (Shaker)", "Kent Barns", "TN1 1AA"}, {pl.RANGE, pl.CUSTOMER.NAME, pl.CUSTOMER.POSTCODE})
        Assert.Equal({"2|BASE600|L|Base unit|600", "1|WALL500|R|Wall unit|500"}, pl.ITEMS.Skip(1).Select(Function(i) i.QTY & "|" & i.CODE & "|" & i.HANDING & "|" & i.DESCRIPTION & "|" & i.DIMENSION))
    End Sub
End Class
