Imports System.Reflection

' Jobs of the Finance group, the Purchasing menu and the Dispatch group (see ../shared/notes/jobs.md),
' each opened by clicking its link behind the trial's gate, on data a user enters.
Public Class FinanceJobs
    Implements IClassFixture(Of HelpdeskSession)
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    ' The look-ups a user keeps before selling (the handings ship with the system data): a stock type,
    ' two stock items, a range and a colour, as their screens write them; a customer type, a sales
    ' outlet and two VAT rates, through theirs.
    Private Shared seeded As Boolean
    Private Shared outlet, trade As String
    Private Sub EnterStock()
        If seeded Then Return
        seeded = True
        s.Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 930001, "1", "Cabinets")
        s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE) VALUES (?, ?, ?, ?, ?, ?)", 930002, 930002, "BASE600", "Base unit 600", "Base 600", 930001)
        s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE) VALUES (?, ?, ?, ?, ?, ?)", 930003, 930003, "WALL500", "Wall unit 500", "Wall 500", 930001)
        s.Sql("INSERT INTO s3RANGES (SYSID, rRANGENAME, rOURCODE) VALUES (?, ?, ?)", 930004, "Shaker", "SHK")
        s.Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION) VALUES (?, ?, ?, ?)", 930005, "Ivory", "IV", "Ivory")
        ' (the customer type Trade, of the System division, in Divisions/Customer Types, and the sales
        ' outlet Showroom, of that type, in Sales Outlets, as System Options opens them)
        s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
        Dim m = Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
        Dim click = Sub(b As Control) GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
        s.Boxes.Run(Sub() m.bbiDivisions.PerformClick())
        Dim ct = Session.Find(Of frmCustTypes)(m.xtcSystem.SelectedTabPage)
        ct.txtCustName.Text = "Trade" : ct.txtCustCode.Text = "TRADE" : ct.cboxCustDivision.SelectedItem = "System"
        Assert.Empty(s.Saying(Sub() click(ct.btnAddNewCust)))
        s.Boxes.Run(Sub() m.bbiSalesOutlets.PerformClick())
        Dim so = Session.Find(Of frmSalesOutlets)(m.xtcSystem.SelectedTabPage)
        so.txtOutletNo.Text = "9" : so.txtAccNo.Text = "SHOW1" : so.txtOutletName.Text = "Showroom" : so.txtCredLimit.Text = "0"
        so.cboxStatus.Text = "OK" : so.cboxType.Text = "Trade" : so.cboxDivision.Text = "System"
        so.txtAdd1.Text = "1 Show Lane" : so.txtTelNo.Text = "0123"
        Assert.Equal({"Please remember to add this outlet as a customer and make the 'Outlet No' and 'Customer No' the same so they link together."}, s.Saying(Sub() click(so.btnAddNew)))
        outlet = CStr(s.Sql("SELECT SYSID FROM s3SALESOUTLETS WHERE NAME = ?", "Showroom").Fields(0).Value)
        trade = CStr(s.Sql("SELECT SYSID FROM s3CUSTOMERTYPES WHERE DESCRIPTION = ?", "Trade").Fields(0).Value)
        ' (the order screen sets its VAT boxes to the fourth rate: a reduced and an exempt rate join
        ' the standard and zero rates in Currency Maint.)
        s.Boxes.Run(Sub() m.bbiCurr.PerformClick())
        Dim vat = Session.Find(Of frmCurrency)(m.xtcSystem.SelectedTabPage)
        For Each r In {({"R", "5", "Reduced Rate"}), ({"E", "0", "Exempt"})}
            vat.txtVATCode.Text = r(0) : vat.txtVATValue.Text = r(1) : vat.txtVATDesc.Text = r(2)
            Assert.Empty(s.Saying(Sub() click(vat.btnAddNewVAT)))
        Next
    End Sub

    ' An order keyed for a customer added in Customers (NewCustomer, KeyOrder) and taken Live
    ' through the order status "..." on the day of the route of the session (SharedRoute), then to
    ' the progress given through the order progress "...". (For a collection of an order given, the
    ' customer is that order's.) Gives its number.
    Private Function LiveOrder(ByVal customer As String, ByVal custRef As String, Optional ByVal progress As String = Nothing, Optional ByVal linkOrder As Integer = 0, Optional ByVal more As String() = Nothing) As Integer
        Dim day = SharedRoute()
        If linkOrder = 0 Then NewCustomer(customer)
        Dim f = KeyOrder(customer, custRef, linkOrder, more)
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpPricing)
        Assert.Empty(s.Picking(Sub() f.btnLUOrderStatus.PerformClick(), "Live Order", day.ToString("dddd dd MMMM yyyy")))
        If progress IsNot Nothing Then Assert.Empty(s.Picking(Sub() f.btnLUOrderProgress.PerformClick(), progress))
        Return CInt(f.lblORDERNO.Text.Substring(2))
    End Function

    ' A live order of Cole Homes that the tests which only read it share (LiveOrder, made once).
    Private Shared coleOrder As Integer
    Private Function SharedOrder() As Integer
        If coleOrder = 0 Then coleOrder = LiveOrder("Cole Homes", "Kitchen 4")
        Return coleOrder
    End Function

    ' The route the orders of the session go live on: EnterRoute's, four weeks ahead, keyed once.
    Private Shared routeDay As Date
    Private Function SharedRoute() As Date
        If routeDay = Nothing Then
            s.EnterRoute("Granite", Today.AddDays(28))
            routeDay = Today.AddDays(28)
        End If
        Return routeDay
    End Function

    ' A report the user imports in System Options > Report Store (Import New Report, the file picked
    ' in its dialog; any file: the viewer shows what it asks for). Gives its id.
    Private Function EnterReport(ByVal name As String) As Integer
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "FinanceJobs " & Guid.NewGuid().ToString("N"))
        Dim file = IO.Path.Combine(folder, name & ".rpt")
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(file, name)
        s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
        Dim m = Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
        s.Boxes.Run(Sub() m.bbiRepStore.PerformClick())
        Dim store = Session.Find(Of frmReportStore1)(m.xtcSystem.SelectedTabPage)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Text = "Please Select a New Report to Import").ToList()
                                   Dim box = Session.All(Of ComboBox)(d).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                                   Dim open = Session.All(Of Button)(d).First(Function(x) x.Text.Replace("&", "") = "Open")
                                   box.Text = folder   ' (into the file's folder first, whichever folder the dialog opened in)
                                   open.PerformClick()
                                   box.Text = file
                                   open.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Assert.Empty(s.Saying(Sub() store.btnImportNewRep.PerformClick()))
        Finally
            t.Stop()
            IO.File.Delete(file)   ' (the folder stays: Mono's file dialog opens next in the last folder used, and loops in one that is gone)
        End Try
        Return CInt(store.gvReports.GetRowCellValue(Enumerable.Range(0, store.gvReports.RowCount).Single(Function(i) CStr(store.gvReports.GetRowCellValue(i, "Report Name")) = name), "ID"))
    End Function

    ' Invoices lists the despatched order (keyed, made live and despatched through the order
    ' screen) for its delivery date; Show Invoice gives the order's invoice; Set as Invoiced on the
    ' ticked order marks it invoiced (with nothing ticked the program says so).
    <Fact>
    Public Sub InvoicesShowsAndSetsAnOrderInvoiced()
        Dim ord = LiveOrder("Acme Kitchens", "Kitchen 3", "Despatched")
        EnterReport("INVOICE")
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmInvoices)(s.OpenBehindGate("Finance", "Invoices"))
        f.dtpTo.Value = SharedRoute()
        f.dtpFrom.Value = SharedRoute()
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim node = f.tvOrds.Nodes.Cast(Of TreeNode)().Single(Function(t) CStr(t.Tag) = ord.ToString())
        Assert.Equal("SO" & ord & " | Acme Kitchens | Showroom (Live Order,Despatched)", node.Text)
        f.tvOrds.SelectedNode = node
        s.Boxes.Run(Sub() f.btnShowInv.PerformClick())
        Assert.Equal("Single Inv SO" & ord & " ", f.tcInvoice.SelectedTab.Text)
        Dim viewer = Session.Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(f.tcInvoice.SelectedTab)
        Assert.StartsWith("{s3ORDERS.SYSID} = " & ord & " ", viewer.SelectionFormula)
        n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.SetAsInvoicedToolStripMenuItem.PerformClick())
        Assert.Equal({"Are you sure you want to set all the Ticked Orders as Invoiced?", "No Orders were set as Invoiced as No Orders were Ticked."}, s.Boxes.Said.Skip(n))
        node.Checked = True
        s.Boxes.Run(Sub() f.SetAsInvoicedToolStripMenuItem.PerformClick())
        Assert.Equal("All Ticked Orders have been set as Invoiced.", s.Boxes.Said.Last())
        Dim rs = s.Sql("SELECT ORDPROGRESS, INVOICED, INVBY FROM s3ORDERS WHERE SYSID = ?", ord)
        Assert.Equal({s3GBCode.cnstINVOICED, "True", s.Main.UserId.ToString()}, Enumerable.Range(0, 3).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Contains("Invoiced)", f.tvOrds.Nodes.Cast(Of TreeNode)().Single(Function(t) CStr(t.Tag) = ord.ToString()).Text)
    End Sub

    ' Credit Notes lists the order for collection (of the customer's first order) keyed today (by
    ' order date); Adjustments shows its
    ' two lines at their net value (2 and 1 at the list price of 100, no discount); a credit on one
    ' line is saved and listed; a second on the same line, and one of no value, are refused.
    <Fact>
    Public Sub CreditNotesCreditsALine()
        NewCustomer("Bell Interiors")
        Dim first = CInt(KeyOrder("Bell Interiors", "Kitchen 2").lblORDERNO.Text.Substring(2))
        Dim ord = CInt(KeyOrder("Bell Interiors", "Kitchen 2 return", first).lblORDERNO.Text.Substring(2))
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmCredit)(s.OpenBehindGate("Finance", "Credit Notes"))
        f.rbOrdDate.Checked = True
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim item = f.lvOrders.Items.Cast(Of ListViewItem)().Single(Function(i) CStr(i.Tag) = ord.ToString())
        Assert.Equal("Bell Interiors", item.SubItems(1).Text)
        item.Selected = True
        s.Boxes.Run(Sub() f.btnAdjustments.PerformClick())
        Assert.Equal("Bell Interiors", f.txtCustName.Text)
        Assert.Equal({"BASE600 200", "WALL500 100"}, f.lvItems.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(6).Text).OrderBy(Function(t) t))
        Dim wall = f.lvItems.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "WALL500")
        wall.Selected = True
        f.txtAdjustment.Text = ""
        s.Boxes.Run(Sub() f.btnAddNew.PerformClick())
        Assert.Equal("You must enter a New Credit Value before Adding.", s.Boxes.Said.Last())
        f.txtAdjustment.Text = "30"
        f.txtDesc.Text = "Door scratched"
        s.Boxes.Run(Sub() f.btnAddNew.PerformClick())
        Assert.Equal("Adjustments (1)", f.lblCreditHead.Text)
        Assert.Equal({"30", "Door scratched"}, {f.lvAdjustments.Items(0).Text, f.lvAdjustments.Items(0).SubItems(1).Text})
        Dim line = CStr(s.Sql("SELECT SYSID FROM s3ORDERDETAIL WHERE sORDERID = ? AND sITEM = ?", ord, 930003).Fields(0).Value)
        Dim rs = s.Sql("SELECT cCREDIT, cITEMID, cUSERID FROM s3CREDITADJUSTMENTS WHERE cORDERNO = ?", ord)
        Assert.Equal({"30", line, s.Main.UserId.ToString()}, Enumerable.Range(0, 3).Select(Function(i) CStr(rs.Fields(i).Value)))
        s.Boxes.Run(Sub() f.btnAddNew.PerformClick())
        Assert.Equal("Cannot Add the New Credit Adjustment value as there is already one Assigned to this item.", s.Boxes.Said.Last())
    End Sub

    ' Manage Routes > Add Route: a route named, with a start and an end way point (grid references),
    ' is saved and listed; a route of no name, and one of the same name, are refused.
    <Fact>
    Public Sub ManageRoutesAddsARoute()
        Dim m = Session.Find(Of frmDispManageRoutes)(s.OpenBehindGate("Dispatch", "Manage Routes"))
        s.Boxes.Run(Sub() m.bbiAddRoute.PerformClick())
        Dim f = Session.Find(Of frmDispAddRoute)(m.xtcManageRoutes.SelectedTabPage)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnSaveRoute.PerformClick())
        Assert.Equal("You must give this Route a Name.", s.Boxes.Said.Last())
        f.txtRouteName.Text = "North"
        f.txtRouteDesc.Text = "Leeds and York"
        f.cbEnabled.Checked = True
        For Each p In {"4300043300", "4600045100"}
            f.txtWayRef.Text = p
            f.txtWayPointDist.Text = "10"
            s.Boxes.Run(Sub() f.btnAddPoint.PerformClick())
        Next
        Assert.Equal(2, f.lviewWayPoints.Items.Count)
        s.Boxes.Run(Sub() f.btnSaveRoute.PerformClick())
        Assert.Equal({"You must give this Route a Name.", "Are you sure you want to Save this Route?", "The Route has been Saved."}, s.Boxes.Said.Skip(n))
        Assert.Contains("North", f.lviewRoutes.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        Assert.Equal("2", CStr(s.Sql("SELECT COUNT(*) FROM s3DISPROUTESWAYPOINTS w JOIN s3DISPROUTES r ON r.SYSID = w.rROUTEID WHERE r.rROUTENAME = ?", "North").Fields(0).Value))
        f.txtRouteName.Text = "North"
        s.Boxes.Run(Sub() f.btnSaveRoute.PerformClick())
        Assert.Equal("The Route Name you are trying to add already exists.", s.Boxes.Said.Last())
        ' A town whose post codes carry no grid reference gives no way point (none at the last point's
        ' place).
        s.Sql("INSERT INTO s3UKPOST (PCD, TWN) VALUES (?, ?)", "ZE9 9ZZ", "Nowhere")
        Dim k = f.lviewWayPoints.Items.Count
        f.txtWayCity.Text = "Nowhere"
        f.txtWayPointDist.Text = "10"
        s.Boxes.Run(Sub() f.btnAddPoint.PerformClick())
        Assert.Equal("The City/Town you are trying to Add as a Way Point does not exist. Please check and re-enter.", s.Boxes.Said.Last())
        Assert.Equal(k, f.lviewWayPoints.Items.Count)
        f.txtWayCity.Text = ""
    End Sub

    ' Manage Routes > Add Van: a van saved with the outlet Showroom (EnterStock's) is loaded again
    ' (double-click); after New Van (confirmed) a second van keyed with no outlet is saved with none.
    <Fact>
    Public Sub AddVanSavesANewVanWithoutTheLoadedVansOutlet()
        EnterStock()
        Dim m = Session.Find(Of frmDispManageRoutes)(s.OpenFresh("Dispatch", "Manage Routes"))
        s.Boxes.Run(Sub() m.bbiAddVan.PerformClick())
        Dim v = Session.Find(Of frmDispAddVan)(m.xtcManageRoutes.SelectedTabPage)
        Dim key = Sub(van As String)
                      v.txtVanName.Text = van
                      v.cboxVanSize.SelectedIndex = -1
                      v.cboxVanSize.SelectedIndex = 0
                      v.txtVanDistance.Text = "100"
                      v.txtVanCapacity.Text = "100"
                  End Sub
        key("Transit")
        v.cbOutlet.SelectedItem = "Showroom"
        s.Boxes.Run(Sub() v.btnSaveVan.PerformClick())
        v.lviewVans.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "Transit").Selected = True
        s.Boxes.Run(Sub() Session.Invoke(v.lviewVans, "OnDoubleClick", EventArgs.Empty))
        Assert.Equal("Showroom", v.cbOutlet.Text)
        s.Boxes.Run(Sub() v.btnNewVan.PerformClick())
        key("Sprinter")
        s.Boxes.Run(Sub() v.btnSaveVan.PerformClick())
        Assert.Equal({outlet, "-1"}, {"Transit", "Sprinter"}.Select(Function(n) s.Scalar("SELECT vOUTLET FROM s3DISPVANS WHERE vNAME = ?", n)))
    End Sub

    ' Sales Orders > New Order lists the customer's live order of the last days (keyed and made live
    ' through the order screen); a double-click (confirmed) shows the order with its two lines for
    ' amending.
    <Fact>
    Public Sub SalesOrdersShowsAnOrderWithItsLines()
        Dim ord = SharedOrder()
        Dim m = Session.Find(Of frmSalesOrds)(s.OpenBehindGate("Finance", "Sales Orders"))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() m.bbiNewOrder.PerformClick())
        Assert.Equal("New/Amend Sales Orders", m.xtcSalesOrders.SelectedTabPage.Text)
        Dim f = Session.Find(Of frmSalesNew)(m.xtcSalesOrders.SelectedTabPage)
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrders)   ' (the tab may be open from before)
        s.Boxes.Run(Sub() f.btnRefreshSOrds.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim row = f.dgOrders.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ord)
        Assert.Equal({"Showroom", "Cole Homes"}, {CStr(row.Cells(1).Value), CStr(row.Cells(2).Value)})
        Assert.Equal({"Live Order", "Amend Over", "3"}, {CStr(row.Cells(6).Value), CStr(row.Cells(7).Value), CStr(row.Cells(8).Value)})
        f.dgOrders.ClearSelection()
        row.Selected = True
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.dgOrders, {EventArgs.Empty}))
        Assert.Equal("SO" & ord, f.lblORDERNO.Text)
        Dim lines = f.lviewItems.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(x) x.Text))).ToList()
        Assert.Equal({"All current Information will be cleared. Make sure you have Saved any changes." & vbNewLine & "Continue and View/Amend this Order?"}, s.Boxes.Said.Skip(n))
        Assert.Equal(2, lines.Count)
        Assert.Contains("|2|BASE600|", lines(0))
        Assert.Contains("|1|WALL500|", lines(1))
    End Sub

    ' What Purchasing needs of its user (EnterBuyer); a supplier added in Purchasing > Suppliers (New,
    ' code, name, contact, address and post code; Add New, Yes; its tab closed by a double-click);
    ' then the bought-in stock item the supplier supplies, as Stock Records writes it.
    Private Shared purchasing As Boolean
    Private Shared supplier As String
    Private Sub EnterPurchasing()
        EnterStock()
        If purchasing Then Return
        purchasing = True
        s.EnterBuyer()
        Dim n = s.Boxes.Said.Count
        Dim pm = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() pm.bbiSupps.PerformClick())
        Dim su = Session.Find(Of frmSupps)(pm.xtcPurchasing.SelectedTabPage)
        s.Boxes.Run(Sub() su.btnReset.PerformClick())
        su.txtSuppCode.Text = "TIMB" : su.txtSuppName.Text = "Timber Co" : su.txtContact1F.Text = "Tom" : su.txtContact1S.Text = "Hall"
        su.txtAdd1.Text = "2 Yard Rd" : su.txtPostCode.Text = "CD3 4EF"
        s.Boxes.Run(Sub() su.btnAddNew.PerformClick())
        Assert.Equal({"Save the New Supplier Details?"}, s.Boxes.Said.Skip(n))
        supplier = CStr(s.Sql("SELECT SYSID FROM s3SUPPLIERS WHERE sCODE = ?", "TIMB").Fields(0).Value)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pm.xtcPurchasing, {EventArgs.Empty})   ' (its tab closed)
        s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?)", 934008, 934008, "HINGE1", "Soft close hinge", "Hinge", 930001, "False")
        s.Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sSTOCKID, sRANGEID, sLISTPRICE, sCOSTPRICE) VALUES (?, ?, ?, ?, ?)", 934009, 934008, 930004, 4, 2)
        s.Sql("INSERT INTO s3STOCKSUPPLIERS (SYSID, sSUPPLIERID, sRANGECOSTID, sSUPPCODE, sSUPPDESC, sRETAILCOST, sCOMMCOST, sPACKSIZE) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            934010, supplier, 934009, "TC-H1", "Hinge soft close", 2.5, 2, 1)
    End Sub

    ' Purchasing > New/Amend PO's: a purchase order to the supplier for the customer, of one line
    ' (the supplier's code found from ours), is saved awaiting authorisation; a line of no quantity is
    ' refused. The buyer is made an authoriser in Purchase Management; the order is then authorised,
    ' offered for ordering in My PO's, invoiced and un-ordered in All PO's (the steps below).
    <Fact>
    Public Sub PurchasingSavesAuthorisesAndInvoicesAPurchaseOrder()
        EnterPurchasing()
        NewCustomer("Dale Builders")
        NewPurchaseOrder()
        AddAuthoriser()
        AuthorisePurchaseOrder()
        OrderPurchaseOrder()
        InvoicePurchaseOrder()
        UnOrderPurchaseOrder()
    End Sub

    ' My PO's lists the buyer's authorised order; Order with no way of sending it ticked is refused,
    ' and printing it needs a printer, which this machine has none of (so do e-mail and fax: a mail
    ' server, a fax printer); the order stays unordered.
    Private Sub OrderPurchaseOrder()
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiMyPO.PerformClick())
        Dim f = Session.Find(Of frmPOMy)(menu.xtcPurchasing.SelectedTabPage)
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())   ' (the tab may be open from before)
        s.Boxes.Run(Sub() f.lviewPOList.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "1").Selected = True)
        Assert.Equal("1", f.lblOrderNo.Text)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnOrderPO.PerformClick())
        s.Boxes.Run(Sub() f.lboxOrderOpts.SetItemChecked(0, True))
        s.Boxes.Run(Sub() f.lboxPrintOpts.SetItemChecked(1, True))
        s.Boxes.Run(Sub() f.btnOrderPO.PerformClick())
        Assert.Equal({"You must have at least one 'Order This P.O. Options' ticked before you can Order this Purchase Order.", "Order This Purchase Order?",
                      "You do not have any installed Printers. Either install one or choose another Order Option."}, s.Boxes.Said.Skip(n))
        Assert.Equal("N", CStr(s.Sql("SELECT ISNULL(pORDERED, 'N') FROM s3POMAIN WHERE pPONO = ?", 1).Fields(0).Value))
    End Sub

    ' PO Invoicing lists the purchase order once ordered (as My PO's Order marks it); Set All Invoiced
    ' (confirmed) invoices its line in full.
    Private Sub InvoicePurchaseOrder()
        s.Sql("UPDATE s3POMAIN SET pORDERED = ?, pORDEREDDATETIME = ?, pPOORDEREDBY = ? WHERE pPONO = ?", "Y", Now.ToString("MM/dd/yyyy HH:mm"), s.Main.UserId, 1)
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmPOInv)(s.OpenBehindGate("Finance", "PO Invoicing"))
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())
        Dim row = Enumerable.Range(0, f.gvPOs.RowCount).Single(Function(i) CStr(f.gvPOs.GetRowCellValue(i, "PO No")) = "1")
        Assert.Equal("10", CStr(f.gvPOs.GetRowCellValue(row, "UnInvQty")))
        s.Boxes.Run(Sub() f.gvPOs.FocusedRowHandle = row)
        Assert.Equal(1, f.gvItems.RowCount)
        s.Boxes.Run(Sub() f.btnSetAllInv.PerformClick())
        Assert.Equal({"Are you sure you want to set all items as invoiced?"}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT fINVQTY, iPONO FROM agPOLINEINV")
        Assert.Equal({"10", "1"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
    End Sub

    ' Purchase Management (as System Options also opens it): the buyer's purchasing power, picked in
    ' the staff list, is added as an authorisation user (confirmed); picked in that list, the buyer
    ' is listed among those it can authorise.
    Private Sub AddAuthoriser()
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiPurchManage.PerformClick())
        Dim f = Session.Find(Of frmPOManage)(menu.xtcPurchasing.SelectedTabPage)
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())   ' (the tab may be open from before)
        Dim n = s.Boxes.Said.Count
        Dim user = s.Main.UserId.ToString()
        s.Boxes.Run(Sub() f.gvStaff.FocusedRowHandle = Enumerable.Range(0, f.gvStaff.RowCount).Single(Function(i) CStr(f.gvStaff.GetRowCellValue(i, "USERID")) = user))
        s.Boxes.Run(Sub() f.btnAddAuth.PerformClick())
        Assert.Equal({"Add this staff member as an authorisation user?"}, s.Boxes.Said.Skip(n))
        s.Boxes.Run(Sub() f.gvAuthUsers.FocusedRowHandle = Enumerable.Range(0, f.gvAuthUsers.RowCount).Single(Function(i) CStr(f.gvAuthUsers.GetRowCellValue(i, "USERID")) = user))
        Dim name = CStr(f.gvAuthUsers.GetRowCellValue(f.gvAuthUsers.FocusedRowHandle, "Name"))
        Assert.Equal(name & " can authorise", f.GroupControl4.Text)
        Assert.Equal({name}, Enumerable.Range(0, f.gvCanAuth.RowCount).Select(Function(i) CStr(f.gvCanAuth.GetRowCellValue(i, "Name"))))
    End Sub

    ' Authorise PO's lists the user's purchase order; edit mode asks for two letters of the user's
    ' password (wrong ones are refused); the ticked line is authorised, then the order (Authorised).
    Private Sub AuthorisePurchaseOrder()
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiAuth.PerformClick())
        Dim f = Session.Find(Of frmPOAuth)(menu.xtcPurchasing.SelectedTabPage)
        Dim po = f.lviewPOList.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "1")
        Assert.Equal("NOT AUTHORISED", po.SubItems(1).Text)
        ' (the user clicks into the list: it has the focus while an order is picked, and loses it to
        ' the lines below)
        Dim focus = Sub(c As Control, name As String) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        focus(f.lviewPOList, "OnGotFocus")
        s.Boxes.Run(Sub() po.Selected = True)
        focus(f.lviewPOList, "OnLostFocus")
        Assert.Equal("1", f.lblOrderNo.Text)
        Assert.Equal(1, f.lviewItems.Items.Count)
        Dim n = s.Boxes.Said.Count
        f.txtPass1.Text = "x"
        f.txtPass2.Text = "x"
        s.Boxes.Run(Sub() f.btnEditMode.PerformClick())
        Assert.Equal("The letters entered are not valid. Edit mode Aborted.", s.Boxes.Said.Last())
        f.txtPass1.Text = Mid(LoginTests.FirstPassword, CInt(f.lblLetter1.Text), 1)
        f.txtPass2.Text = Mid(LoginTests.FirstPassword, CInt(f.lblLetter2.Text), 1)
        s.Boxes.Run(Sub() f.btnEditMode.PerformClick())
        Assert.Equal("Edit Mode", f.lblStatus.Text)
        s.Boxes.Run(Sub() f.lviewItems.Items(0).Checked = True)
        s.Boxes.Run(Sub() f.rbAuth.Checked = True)
        Assert.Equal({"The letters entered are not valid. Edit mode Aborted."}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT pAUTH, pSTATUS, pAUTHBY FROM s3POLINE WHERE pPONO = ?", 1)
        Assert.Equal({"Y", "AUT", s.Main.UserId.ToString()}, Enumerable.Range(0, 3).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal("Y", CStr(s.Sql("SELECT pAUTH FROM s3POMAIN WHERE pPONO = ?", 1).Fields(0).Value))
    End Sub

    ' All PO's lists the ordered purchase order; Un-Order (confirmed) takes it back to authorised, as
    ' nothing of it was received.
    Private Sub UnOrderPurchaseOrder()
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiAllPO.PerformClick())
        Dim f = Session.Find(Of frmPOAll)(menu.xtcPurchasing.SelectedTabPage)
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())   ' (the tab may be open from before)
        s.Boxes.Run(Sub() f.lviewPOList.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "1").Selected = True)
        Assert.Equal("1", f.lblOrderNo.Text)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnUnOrder.PerformClick())
        Assert.Equal({"Mark this P.O. as Un-Ordered?", "The P.O.'s Ordered Status was Changed."}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT ISNULL(pORDERED, 'N'), pSTATUS FROM s3POMAIN WHERE pPONO = ?", 1)
        Assert.Equal({"N", "AUT"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
    End Sub

    Private Sub NewPurchaseOrder()
        Dim n = s.Boxes.Said.Count
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiNewAmend.PerformClick())
        Dim f = Session.Find(Of frmPONew)(menu.xtcPurchasing.SelectedTabPage)
        Assert.Equal("5,000.00", f.lblCreditLimit.Text)
        f.cboxSuppName.SelectedItem = "Timber Co"
        f.cboxCustName.SelectedItem = "Dale Builders"
        f.txtCode.Text = "HINGE1"
        f.txtQty.Text = ""
        f.txtCostCentre.Text = "GEN"
        f.txtAccCode.Text = "4000"
        f.cboxEmpName.SelectedIndex = 0
        s.Boxes.Run(Sub() f.btnAddItem.PerformClick())
        Assert.Equal("Item must have a Qty.", s.Boxes.Said.Last())
        f.txtQty.Text = "10"
        s.Boxes.Run(Sub() f.btnAddItem.PerformClick())
        Assert.Equal({"TC-H1", "10", "Hinge soft close"}, {f.lviewItems.Items(0).SubItems(1).Text, f.lviewItems.Items(0).SubItems(2).Text, f.lviewItems.Items(0).SubItems(3).Text})
        f.chkReqDelDate.Checked = True
        f.dtpReqDelDate.Value = Today.AddDays(7)
        s.Boxes.Run(Sub() f.btnSavePO.PerformClick())
        Assert.Equal({"Item must have a Qty.", "Save this New Purchase Order?", "P.O. No 1 Saved and waiting for Authorisation."}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT m.pSUPPNAME, m.pCUSTNAME, m.pAUTH, m.pSTATUS, l.pCODE, l.pQTY, l.pVALUE FROM s3POMAIN m JOIN s3POLINE l ON l.pPONO = m.pPONO WHERE m.pPONO = ?", 1)
        Dim cust = CStr(s.Sql("SELECT SYSID FROM s3CUSTOMER WHERE NAME = ?", "Dale Builders").Fields(0).Value)
        Assert.Equal({supplier, cust, "N", "REQ", "TC-H1", "10", "25"}, Enumerable.Range(0, 7).Select(Function(i) CStr(rs.Fields(i).Value)))
    End Sub
    ' Assign Orders to Routes > Not Assigned lists the order keyed and put on hold through the order
    ' status "..." (Live and On Hold orders of no route are listed), and the route of the session
    ' scheduled with its van; Update assigns the order to it: it leaves the list and is delivered on
    ' the route's date.
    <Fact>
    Public Sub AssignOrdersPutsAnOrderOnAScheduledRoute()
        Dim day = SharedRoute()
        NewCustomer("Eden Homes")
        Dim o = KeyOrder("Eden Homes", "Kitchen 5")
        Dim ord = CInt(o.lblORDERNO.Text.Substring(2))
        s.Boxes.Run(Sub() o.tcNewOrder.SelectedTab = o.tpPricing)
        Assert.Empty(s.Picking(Sub() o.btnLUOrderStatus.PerformClick(), "On Hold"))
        Dim m = Session.Find(Of frmDispAssignOrders)(s.OpenBehindGate("Dispatch", "Assign Orders to Routes"))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() m.bbiNotAssigned.PerformClick())
        Dim f = Session.Find(Of frmViewUnAssignedOrds)(m.xtcAssignOrders.SelectedTabPage)
        s.Boxes.Run(Sub() f.btnRefreshOrders.PerformClick())   ' (the tab may be open from before)
        f.dtpTo1.Value = day
        s.Boxes.Run(Sub() f.btnRefreshSchedRoutes.PerformClick())
        Dim item = f.lviewOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO" & ord)
        Assert.Equal({"Showroom", "Eden Homes", "3"}, {item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(3).Text})
        Dim route = f.lviewScheduledRoutes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "Granite")
        Assert.Equal({"Weekly", "Granite van"}, {route.SubItems(3).Text, route.SubItems(4).Text})
        item.Selected = True
        route.Selected = True
        s.Boxes.Run(Sub() f.btnUpdateOrd.PerformClick())
        Assert.Equal({"Assign this Order with the Selected Scheduled Route?", "The Order was Assigned with the Selected Scheduled Route and will now appear in the Assiged Orders List."}, s.Boxes.Said.Skip(n))
        Assert.DoesNotContain("SO" & ord, f.lviewOrders.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        Assert.Equal(day, CDate(s.Sql("SELECT sACTDATE FROM s3ORDERINFO WHERE sORDERID = ?", ord).Fields(0).Value))
        Assert.Equal(route.Text, CStr(s.Sql("SELECT oSCHEDROUTEID FROM s3ORDERSCHEDROUTES WHERE oORDERID = ?", ord).Fields(0).Value))
        ' Route Schedules keeps the route's schedule now an order is on it: Delete is refused; Update
        ' (the schedule double-clicked, confirmed) keeps its runs and the order's run on its day.
        Const Runs = "SELECT COUNT(*) FROM s3DISPSCHEDULEDROUTES d JOIN s3DISPROUTESCHEDID i ON i.SYSID = d.dROUTEID JOIN s3DISPROUTES r ON r.SYSID = i.sSCHEDID WHERE r.rROUTENAME = ?"
        Dim before = s.Scalar(Runs, "Granite")
        Dim sc = Session.Find(Of frmDispSched)(s.OpenBehindGate("Dispatch", "Route Schedules"))
        n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() sc.btnRefreshSchedRoutes.PerformClick())   ' (the tab may be open from before)
        s.Boxes.Run(Sub() sc.lviewScheduledRoutes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "Granite").Selected = True)
        s.Boxes.Run(Sub() sc.btnDeleteSched.PerformClick())
        s.Boxes.Run(Sub() Session.Invoke(sc.lviewScheduledRoutes, "OnDoubleClick", EventArgs.Empty))
        s.Boxes.Run(Sub() sc.btnUpdateSched.PerformClick())
        Assert.Equal({"You cannot Delete this Route Schedule as Orders have been Assigned to it.", "Update this Route Schedule?", "The Route Schedule has been Updated."}, s.Boxes.Said.Skip(n))
        Assert.Equal(before, s.Scalar(Runs, "Granite"))
        Assert.Equal(day, CDate(s.Sql("SELECT dDATE FROM s3DISPSCHEDULEDROUTES WHERE SYSID = ?", route.Text).Fields(0).Value))
    End Sub

    ' The week of the route of the session on Deliveries/To Follows and Collection Notes (its Forward
    ' button a week at a time; the day's tree), its orders refreshed.
    Private Function RouteDayTree(ByVal f As frmDispNotes, ByVal day As Date) As TreeView
        s.Boxes.Run(Sub() f.btnThisWeek.PerformClick())   ' (the tab may be open from before)
        For i = 1 To CInt((day - Today).TotalDays) \ 7
            s.Boxes.Run(Sub() f.btnForward.PerformClick())
        Next
        Return DirectCast(f.Controls.Find("tv" & day.DayOfWeek.ToString().Substring(0, 3), True).Single(), TreeView)
    End Function

    ' Deliveries/To Follows and Collection Notes lists the order's two lines under it on its route's
    ' day (the order made live on the route and awaiting delivery through the order screen); Despatch
    ' Items with none ticked says so; with both ticked (confirmed) the lines and the order are
    ' despatched and the order delivered.
    <Fact>
    Public Sub DeliveriesDespatchesTheTickedLinesOfAnOrder()
        Dim ord = LiveOrder("Kent Barns", "Kitchen 6", "Awaiting Delivery")
        Dim f = Session.Find(Of frmDispNotes)(s.OpenBehindGate("Dispatch", "Deliveries/To Follows and Collection Notes"))
        Dim tv = RouteDayTree(f, SharedRoute())
        Dim order = tv.Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "Granite").Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "SO" & ord)
        Assert.Equal({"1 WALL500", "2 BASE600"}, order.Nodes.Cast(Of TreeNode)().Select(Function(t) t.Text).OrderBy(Function(t) t))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnDespatchItems.PerformClick())
        For Each item As TreeNode In order.Nodes
            item.Checked = True
        Next
        s.Boxes.Run(Sub() f.btnDespatchItems.PerformClick())
        Dim ask = "This will Mark all Ticked Items as Despatched and change the Status/Progress of each Order. Continue?"
        Assert.Equal({ask, "There are no Items Ticked.", ask, "There are Items Ticked on Days in the Future. Is This Correct?", "The Ticked Items have been Marked as Depatched."}, s.Boxes.Said.Skip(n))
        Assert.Equal("2", CStr(s.Sql("SELECT COUNT(*) FROM s3ORDERDETAIL WHERE sORDERID = ? AND sDETPROG = ?", ord, s3GBCode.cnstDESPATCHED).Fields(0).Value))
        Dim rs = s.Sql("SELECT ORDSTATUS, ORDPROGRESS FROM s3ORDERS WHERE SYSID = ?", ord)
        Assert.Equal({s3GBCode.cnstDELIVERED, s3GBCode.cnstDESPATCHED}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
    End Sub

    ' Deliveries/To Follows and Collection Notes lists the order for collection (of the customer's live
    ' order) under [Collections] on its collection day (the order screen sets it 28 days after the delivery date picked when it
    ' went live); Print Collection Notes with none ticked says so; with it ticked it prints its
    ' collection note (no printer here: the note is written to a file).
    <Fact>
    Public Sub CollectionNotesPrintsTheNoteOfAnOrderOnItsCollectionDay()
        Dim ord = LiveOrder("Lark Homes", "Kitchen 7 return", "Awaiting Delivery", LiveOrder("Lark Homes", "Kitchen 7"))
        Dim rep = EnterReport("COLNOTE")
        Dim f = Session.Find(Of frmDispNotes)(s.OpenBehindGate("Dispatch", "Deliveries/To Follows and Collection Notes"))
        Dim tv = RouteDayTree(f, SharedRoute().AddDays(28))
        Dim order = tv.Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "[Collections]").Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "SO" & ord)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnPrintColNotes.PerformClick())
        order.Checked = True
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), "agRPT" & rep & ".pdf")
        IO.File.Delete(pdf)
        s.Boxes.Run(Sub() f.btnPrintColNotes.PerformClick())
        Dim ask = "Print Collection Notes for the Ticked Orders to Default Printer?"
        Assert.Equal({ask, "There are no Purple Collection Orders Ticked.", ask, "The Collection Notes for the Ticked Orders were Printed."}, s.Boxes.Said.Skip(n))
        Assert.Contains("{s3ORDERS.SYSID} = " & ord & " ", IO.File.ReadAllText(pdf))
    End Sub

    ' Deliveries/To Follows and Collection Notes shows the route's day with the order made live on it
    ' through the order screen; Print Delivery Notes with nothing ticked says so; with the order
    ' ticked it prints its note (no printer here: the note is written to a file).
    <Fact>
    Public Sub DeliveryNotesPrintsTheNoteOfAnOrderOnItsRoute()
        Dim ord = LiveOrder("Fern Lofts", "Kitchen 8", "Awaiting Delivery")
        Dim rep = EnterReport("PRE-DELNOTE")
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmDispNotes)(s.OpenBehindGate("Dispatch", "Deliveries/To Follows and Collection Notes"))
        Dim tv = RouteDayTree(f, SharedRoute())
        Dim order = tv.Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "Granite").Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "SO" & ord)
        s.Boxes.Run(Sub() f.btnPrintPreDelNotes.PerformClick())
        Assert.Equal("There are no Orders Ticked.", s.Boxes.Said.Last())
        order.Checked = True
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), "agRPT" & rep & ".pdf")
        IO.File.Delete(pdf)
        s.Boxes.Run(Sub() f.btnPrintPreDelNotes.PerformClick())
        Assert.Equal({"Print Delivery Notes for the Ticked Orders to Default Printer?", "There are no Orders Ticked.",
                      "Print Delivery Notes for the Ticked Orders to Default Printer?", "The Delivery Notes for the Ticked Orders were Printed."}, s.Boxes.Said.Skip(n))
        Assert.Contains("{s3ORDERS.SYSID} = " & ord & " ", IO.File.ReadAllText(pdf))
    End Sub
    ' Factory Order Line Collation: its maintenance page lists the product types for box types;
    ' the order found by its number shows its two lines ready to box; Create Box boxes the order
    ' typed in, and a line taken out of its box is back to assembled.
    <Fact>
    Public Sub FactoryOrderLineCollationShowsAnOrdersLines()
        Dim ord = LiveOrder("Glen Barns", "Kitchen 9", "Packed")
        Dim cole = SharedOrder()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmBoxColl)(s.OpenBehindGate("Dispatch", "Factory Order Line Collation"))
        s.Boxes.Run(Sub() f.xtcBox.SelectedTabPage = f.xtpBoxMaint)
        Assert.Contains("Cabinets", Enumerable.Range(0, f.GridViewProdTypes.RowCount).Select(Function(i) CStr(f.GridViewProdTypes.GetRowCellValue(i, "Type Desc"))))
        s.Boxes.Run(Sub() f.xtcBox.SelectedTabPage = f.xtpBoxItems)
        f.txtFindOrder.Text = ord.ToString()
        s.Boxes.Run(Sub() f.txtFindOrder.Controls.OfType(Of Button)().First().PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Items for the Order SO" & ord, f.GroupControl2.Text)
        Assert.Equal({"BASE600", "WALL500"}, Enumerable.Range(0, f.GridViewItems.RowCount).Select(Function(i) CStr(f.GridViewItems.GetRowCellValue(i, "Code"))).OrderBy(Function(c) c))
        ' A box type for Cabinets (Box Maintenance). With another order found and then this one
        ' typed in (no Enter), Create Box puts a box on the typed order; a line packed into it
        ' (ticked, Update) and taken out again (ticked, Remove Items, Yes) is back to assembled.
        s.Boxes.Run(Sub() f.xtcBox.SelectedTabPage = f.xtpBoxMaint)
        f.txtNewBoxTypeName.Text = "Carton"
        f.GridViewProdTypes.SetRowCellValue(Enumerable.Range(0, f.GridViewProdTypes.RowCount).Single(Function(i) CStr(f.GridViewProdTypes.GetRowCellValue(i, "Type Desc")) = "Cabinets"), "Include", True)
        Assert.Empty(s.Saying(Sub() f.btnCreateNewBoxType.PerformClick()))
        s.Boxes.Run(Sub() f.xtcBox.SelectedTabPage = f.xtpBoxItems)
        f.txtFindOrder.Text = cole.ToString()
        s.Boxes.Run(Sub() f.txtFindOrder.Controls.OfType(Of Button)().First().PerformClick())
        f.txtFindOrder.Text = ord.ToString()
        Assert.Empty(s.Saying(Sub() f.btnCreateBox.PerformClick()))
        Assert.Equal({"1", "0"}, {s.Scalar("SELECT COUNT(*) FROM s3FOCOLL WHERE ORDERID = ?", ord), s.Scalar("SELECT COUNT(*) FROM s3FOCOLL WHERE ORDERID = ?", cole)})
        Dim line = Enumerable.Range(0, f.GridViewItems.RowCount).Single(Function(i) CStr(f.GridViewItems.GetRowCellValue(i, "Code")) = "BASE600")
        Dim lineId = f.GridViewItems.GetRowCellValue(line, "ID")
        f.GridViewItems.SetRowCellValue(line, "Tick", True)
        Assert.Empty(s.Saying(Sub() f.btnUpdate.PerformClick()))
        Assert.Equal(s3GBCode.cnstPACKED, s.Scalar("SELECT sDETPROG FROM s3ORDERDETAIL WHERE SYSID = ?", lineId))
        f.GridViewBoxItems.SetRowCellValue(0, "Tick", True)
        Assert.Equal({"Are you sure? This will take the itmes out of the box."}, s.Saying(Sub() f.btnRemoveItems.PerformClick()))
        Assert.Equal(s3GBCode.cnstASSEMBLED, s.Scalar("SELECT sDETPROG FROM s3ORDERDETAIL WHERE SYSID = ?", lineId))
    End Sub
    ' Factory Order Line Collation: a line packed into a box is back to assembled once the box is
    ' removed (Remove Box, Yes), as when it is taken out of the box.
    <Fact>
    Public Sub FactoryOrderLineCollationRemovingABoxUnpacksItsLines()
        Dim ord = LiveOrder("Hill Farm", "Kitchen 3", "Packed")
        Dim f = Session.Find(Of frmBoxColl)(s.OpenBehindGate("Dispatch", "Factory Order Line Collation"))
        s.Boxes.Run(Sub() f.xtcBox.SelectedTabPage = f.xtpBoxMaint)
        f.txtNewBoxTypeName.Text = "Crate"
        f.GridViewProdTypes.SetRowCellValue(Enumerable.Range(0, f.GridViewProdTypes.RowCount).Single(Function(i) CStr(f.GridViewProdTypes.GetRowCellValue(i, "Type Desc")) = "Cabinets"), "Include", True)
        Assert.Empty(s.Saying(Sub() f.btnCreateNewBoxType.PerformClick()))
        s.Boxes.Run(Sub() f.xtcBox.SelectedTabPage = f.xtpBoxItems)
        f.txtFindOrder.Text = ord.ToString()
        s.Boxes.Run(Sub() f.txtFindOrder.Controls.OfType(Of Button)().First().PerformClick())
        Assert.Empty(s.Saying(Sub() f.btnCreateBox.PerformClick()))
        Dim line = Enumerable.Range(0, f.GridViewItems.RowCount).Single(Function(i) CStr(f.GridViewItems.GetRowCellValue(i, "Code")) = "BASE600")
        Dim lineId = f.GridViewItems.GetRowCellValue(line, "ID")
        f.GridViewItems.SetRowCellValue(line, "Tick", True)
        Assert.Empty(s.Saying(Sub() f.btnUpdate.PerformClick()))
        Assert.Equal(s3GBCode.cnstPACKED, s.Scalar("SELECT sDETPROG FROM s3ORDERDETAIL WHERE SYSID = ?", lineId))
        Assert.Equal({"Are you sure? This will empty the contents of the box and any other boxes within it."}, s.Saying(Sub() f.btnRemoveBox.PerformClick()))
        Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM s3FOCOLL WHERE ORDERID = ?", ord))
        Assert.Equal(s3GBCode.cnstASSEMBLED, s.Scalar("SELECT sDETPROG FROM s3ORDERDETAIL WHERE SYSID = ?", lineId))
    End Sub
    ' The Purchasing menu's other screens, and PO Invoicing, open on the buyer's data without a
    ' message; Suppliers shows the first supplier with the document stored for it. (PO Collation is
    ' left out: see the report.)
    <Fact>
    Public Sub PurchasingScreensOpen()
        EnterPurchasing()
        ' (as the document store's Add writes a document for the supplier)
        s.Sql("INSERT INTO agDOCUMENTSTORE (SYSDOCUMENTSTOREID, rNAME, docType, Revision, uploadDate, userID, docCategory, refNum, linkID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            934020, "pricelist.pdf", ".pdf", 1, Now.ToString("MM/dd/yyyy H:mm"), s.Main.UserId, "Suppliers", "", "TIMB")
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        Dim n = s.Boxes.Said.Count
        Dim opened = {menu.bbiOldPOColl, menu.bbiMyPO, menu.bbiAllPO, menu.bbiPurchManage, menu.bbiCostCentres, menu.bbiSupps}.Select(
            Function(b)
                s.Boxes.Run(Sub() b.PerformClick())
                Return menu.xtcPurchasing.SelectedTabPage.Text
            End Function).ToList()
        Assert.Equal({"Old PO Collation for History", "My PO's", "All PO's", "Purchase Management", "Cost Centres", "Suppliers"}, opened)
        Dim supps = Session.Find(Of frmSupps)(menu.xtcPurchasing.SelectedTabPage)
        Assert.Equal({"TIMB", "Supplier Documents(1)"}, {supps.txtSuppCode.Text, supps.xtpSuppDocs.Text})
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.IsType(Of frmPOInv)(s.OpenBehindGate("Finance", "PO Invoicing").Controls(0))
    End Sub
    ' Purchasing > PO Collation opens, without a message, on the live normal orders past their amend
    ' period (as going live leaves them) that are due on the days picked.
    <Fact>
    Public Sub PoCollationListsTheOrdersToBuyFor()
        EnterPurchasing()
        Dim ord = SharedOrder()
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() menu.bbiPOColl.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim f = Session.Find(Of frmPOCollation1)(menu.xtcPurchasing.SelectedTabPage)
        f.dtpTo.Value = SharedRoute()
        f.dtpFrom.Value = SharedRoute()
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Dim item = f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO" & ord)
        Assert.Equal({"Cole Homes", "Showroom"}, {2, 3}.Select(Function(i) item.SubItems(i).Text))
    End Sub

    ' PO Collation, Show Single for the selected order: the bought-in part of its third line (a
    ' cabinet built of a carcass kit of four legs, in their bills of materials) is collated against
    ' the leg's supplier and ticked; with a delivery date requested, Generate PO (Yes) saves the
    ' purchase order and its line.
    <Fact>
    Public Sub PoCollationGeneratesThePO()
        EnterPurchasing()
        For Each part In {({"939620", "BASE900", "Base unit 900", "True"}), ({"939621", "KIT900", "Carcass kit 900", "True"}), ({"939622", "LEG100", "Cabinet leg", "False"})}
            s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?)", part(0), part(0), part(1), part(2), part(2), 930001, part(3))
        Next
        s.Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 939623, 939620, 939621, 1)
        s.Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 939624, 939621, 939622, 4)
        s.Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sSTOCKID, sRANGEID, sLISTPRICE, sCOSTPRICE) VALUES (?, ?, ?, ?, ?)", 939625, 939622, 930004, 3, 2)
        s.Sql("INSERT INTO s3STOCKSUPPLIERS (SYSID, sSUPPLIERID, sRANGECOSTID, sSUPPCODE, sSUPPDESC, sRETAILCOST, sCOMMCOST, sLEADTIME, sPACKSIZE, sREQQTY) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            939626, supplier, 939625, "TC-L1", "Leg 100mm", 2.5, 2, 5, 1, 1)
        s.Sql("INSERT INTO s3STOCKSUPPS (SYSID, sSUPPID, sRANGEID, sSTOCKID, sDEFAULT) VALUES (?, ?, ?, ?, ?)", 939627, supplier, 930004, 939622, "True")
        EnterSelling()
        Sellable(939620, 300)
        Dim ord = LiveOrder("Elm Homes", "Kitchen 11", more:={"BASE900", "1"})
        Dim po As String = ""
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiPOColl.PerformClick())
        Dim f = Session.Find(Of frmPOCollation1)(menu.xtcPurchasing.SelectedTabPage)
        f.dtpTo.Value = SharedRoute()
        f.dtpFrom.Value = SharedRoute()
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO" & ord).Selected = True)
        s.Boxes.Run(Sub() f.btnCollate.PerformClick())
        Assert.Equal({"Timber Co"}, f.lviewSummary.CheckedItems.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        s.Boxes.Run(Sub() f.chkItemDelDate.Checked = True)
        s.Boxes.Run(Sub() f.btGeneratePO.PerformClick())
        Dim said = s.Boxes.Said.Skip(n).ToList()
        Assert.StartsWith("Purchase Order(s) Created and Awaiting Authorisation." & vbNewLine & "P.O. No's ", said.Last())
        po = said.Last().Split(" "c).Last()
        Dim rs = s.Sql("SELECT s3POLINE.pCODE, s3POLINE.pQTY, s3POMAIN.pSUPPNAME, s3POMAIN.pSTATUS FROM s3POMAIN JOIN s3POLINE ON s3POLINE.pPONO = s3POMAIN.pPONO WHERE s3POMAIN.pPONO = ?", po)
        Assert.Equal({"TC-L1", "4", supplier, "REQ"}, Enumerable.Range(0, 4).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal("True", CStr(s.Sql("SELECT ITEMORDERED FROM s3POCOLLATION WHERE POID = ?", po).Fields(0).Value))
    End Sub

    ' PO Collation, Collated for two ticked orders of the same cabinet (its carcass kit of legs in
    ' their bills of materials, as above): Create Collated (Yes) collates the legs against the leg's
    ' supplier; on the Retail tab, with a delivery date requested, Generate (Yes) saves the purchase
    ' order, and the collated lines it buys are marked ordered with who ordered them and when.
    <Fact>
    Public Sub PoCollationCollatedPOMarksWhoOrderedItsLines()
        EnterPurchasing()
        For Each part In {({"939640", "BASE901", "Base unit 901", "True"}), ({"939641", "KIT901", "Carcass kit 901", "True"}), ({"939642", "LEG101", "Cabinet leg 101", "False"})}
            s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?)", part(0), part(0), part(1), part(2), part(2), 930001, part(3))
        Next
        s.Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 939643, 939640, 939641, 1)
        s.Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 939644, 939641, 939642, 4)
        s.Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sSTOCKID, sRANGEID, sLISTPRICE, sCOSTPRICE) VALUES (?, ?, ?, ?, ?)", 939645, 939642, 930004, 3, 2)
        s.Sql("INSERT INTO s3STOCKSUPPLIERS (SYSID, sSUPPLIERID, sRANGECOSTID, sSUPPCODE, sSUPPDESC, sRETAILCOST, sCOMMCOST, sLEADTIME, sPACKSIZE, sREQQTY) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            939646, supplier, 939645, "TC-L2", "Leg 101mm", 2.5, 2, 5, 1, 1)
        s.Sql("INSERT INTO s3STOCKSUPPS (SYSID, sSUPPID, sRANGEID, sSTOCKID, sDEFAULT) VALUES (?, ?, ?, ?, ?)", 939647, supplier, 930004, 939642, "True")
        EnterSelling()
        Sellable(939640, 300)
        Dim ords = {LiveOrder("Ash Homes", "Kitchen 21", more:={"BASE901", "1"}), LiveOrder("Birch Homes", "Kitchen 22", more:={"BASE901", "1"})}
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiPOColl.PerformClick())
        Dim f = Session.Find(Of frmPOCollation1)(menu.xtcPurchasing.SelectedTabPage)
        f.dtpTo.Value = SharedRoute()
        f.dtpFrom.Value = SharedRoute()
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        For Each i In f.lviewFactOrders.Items.Cast(Of ListViewItem)()
            i.Checked = ords.Any(Function(o) i.Text = "SO" & o)
        Next
        ' (Collated ticks the items for stock only: the items to order ticked too; Single, with its
        ' item types, picked again afterwards, as the other cases find the screen)
        f.rbCollated.Checked = True
        f.chkbToOrder.Checked = True
        Dim n = s.Boxes.Said.Count
        Dim said As List(Of String)
        Try
            s.Boxes.Run(Sub() f.btnCollate.PerformClick())
            Assert.Equal({"Timber Co"}, f.lviewRetSummary.CheckedItems.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            s.Boxes.Run(Sub() f.tcCollated.SelectedTab = f.tpRetail)
            s.Boxes.Run(Sub() f.chkRetDelDate.Checked = True)
            s.Boxes.Run(Sub() f.btnGenerateRetail.PerformClick())
            said = s.Boxes.Said.Skip(n).ToList()
        Finally
            f.rbSingle.Checked = True
        End Try
        Assert.StartsWith("Purchase Order(s) Created and Awaiting Authorisation." & vbNewLine & "P.O. No's ", said.Last())
        Dim po = said.Last().Split(" "c).Last()
        Dim rs = s.Sql("SELECT s3POLINE.pCODE, s3POLINE.pQTY FROM s3POLINE WHERE s3POLINE.pPONO = ?", po)
        Assert.Equal({"TC-L2", "8"}, Enumerable.Range(0, 2).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal("2", s.Scalar("SELECT COUNT(*) FROM s3POCOLLATION WHERE POID = ? AND USERIDORD = ? AND DATETIMEORD IS NOT NULL", po, s.Main.UserId))
        Assert.Equal("True", CStr(s.Sql("SELECT ITEMORDERED FROM s3POCOLLATION WHERE POID = ?", po).Fields(0).Value))
    End Sub

    ' Customers (as Finance opens it): New, every box filled in but the post code when asked,
    ' the first of each list (picked afresh: New empties the boxes), the customer type named; Save
    ' New, Yes. (Its credit code and manager code lists are kept in System Options > Lookup
    ' Maintenance: a credit code and a manager code are added there first, once.)
    Private Shared lookups As Boolean
    Private Function NewCustomer(ByVal name As String, Optional ByVal postCode As String = "AB1 2CD") As frmCusts
        EnterStock()
        If Not lookups Then
            lookups = True
            s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
            Dim m = Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
            s.Boxes.Run(Sub() m.bbiLUMaint.PerformClick())
            Dim lu = Session.Find(Of frmLUMaint)(m.xtcSystem.SelectedTabPage)
            Dim click = Sub(b As Control) GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
            For Each t In {({"Credit Codes", "cCODE", "30D", "cTERMS", "30 days"}), ({"Manager Codes", "mSTAFFCODE", "AB"})}
                s.Boxes.Run(Sub() lu.GridViewTables.FocusedRowHandle = Enumerable.Range(0, lu.GridViewTables.RowCount).Single(Function(i) CStr(lu.GridViewTables.GetRowCellValue(i, "Table")) = t(0)))
                s.Boxes.Run(Sub() click(lu.btnAddNew))
                For i = 1 To t.Length - 1 Step 2
                    lu.GridViewTableDetails.SetRowCellValue(lu.GridViewTableDetails.RowCount - 1, t(i), t(i + 1))
                Next
                Assert.Equal({"Save the New Table Information?"}, s.Saying(Sub() click(lu.btnSaveNew)))
            Next
        End If
        Dim f = Session.Find(Of frmCusts)(s.OpenBehindGate("Finance", "Customers"))
        s.KeyCustomer(f, name, postCode:=postCode)
        f.cboxCustType.SelectedItem = "Trade"
        s.Boxes.Run(Sub() f.btnSave.PerformClick())
        Return f
    End Function

    ' Customers: a trade customer is saved with its invoice, head office and delivery addresses; one
    ' with a box left empty is refused.
    <Fact>
    Public Sub CustomersAddsACustomer()
        Dim n = s.Boxes.Said.Count
        NewCustomer("Ivy Lane Ltd", "")
        Assert.Equal({"Not all the box's have been filled in. Please check and Re-Save."}, s.Boxes.Said.Skip(n))
        Assert.Equal("0", CStr(s.Sql("SELECT COUNT(*) FROM s3CUSTOMER WHERE NAME = ?", "Ivy Lane Ltd").Fields(0).Value))
        Dim f = NewCustomer("Ivy Lane Ltd")
        Assert.Equal("New Customer Details Saved.", s.Boxes.Said.Last())
        Dim rs = s.Sql("SELECT SYSID, CUSTOMERNO, STATUS, TYPE FROM s3CUSTOMER WHERE NAME = ?", "Ivy Lane Ltd")
        Assert.Equal(CStr(rs.Fields("CUSTOMERNO").Value), f.txtCustNo.Text)
        Assert.Equal({"1", trade}, {CStr(rs.Fields("STATUS").Value), CStr(rs.Fields("TYPE").Value)})
        Assert.Equal("3", CStr(s.Sql("SELECT COUNT(*) FROM s3CUSTOMERADDRESSES WHERE CUSTOMERID = ? AND POSTCODE = ?", rs.Fields("SYSID").Value, "AB1 2CD").Fields(0).Value))
    End Sub

    ' What selling needs besides the customer, as Ranges, Colours, Stock Records and Sales Order
    ' Maint. save it: the range available, in a catalogue, with its default colour; each item
    ' published for kitchens, in the colour, priced 100 in the range; the order levels 2 and 4 to 7
    ' (the charge type an invoiced one); then the user made a sales person in System Options >
    ' Staff/Users (its "Can Sell" ticked).
    Private Shared selling As Boolean
    Private Sub EnterSelling()
        EnterStock()
        If selling Then Return
        selling = True
        s.Sql("UPDATE s3RANGES SET rAVAILABLE = ?, rCATTYPE = ? WHERE SYSID = ?", "True", 1, 930004)
        s.Sql("UPDATE s3COLOURS SET cAVAILABLE = ? WHERE SYSID = ?", "True", 930005)
        s.Sql("INSERT INTO s3RANGEDEFCARC (SYSID, RANGEID, COLOURID, cDEFAULT) VALUES (?, ?, ?, ?)", 939001, 930004, 930005, "True")
        For Each st In {930002, 930003}
            Sellable(st, 100)
        Next
        For Each level In {"2", "4", "5", "6", "7"}
            s.Sql("INSERT INTO s3ORDERTYPELEVEL" & level & " (SYSID, lDESC) VALUES (?, ?)", 1, If(level = "4", "INVOICE", "STANDARD"))
        Next
        s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
        Dim m = Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
        s.Boxes.Run(Sub() m.bbiStaff.PerformClick())
        Dim staff = Session.Find(Of frmStaffAndUser)(m.xtcSystem.SelectedTabPage)
        s.Boxes.Run(Sub() staff.gvStaff.FocusedRowHandle = Enumerable.Range(0, staff.gvStaff.RowCount).Single(Function(i) Convert.ToString(staff.gvStaff.GetRowCellValue(i, "USERID")) = s.Main.UserId.ToString()))
        Assert.Empty(s.Saying(Sub() staff.clboxOpts.SetItemChecked(3, True)))
    End Sub

    ' A stock item made one to sell, as Stock Records saves it: published for kitchens, in the
    ' colour, and (where a price is given) priced in the range.
    Private Sub Sellable(ByVal st As Integer, Optional ByVal price As Integer = 0)
        s.Sql("INSERT INTO s3STOCKMASTER (SYSID, sKBBTYPE) VALUES (?, ?)", st, 1)
        s.Sql("UPDATE s3STOCKDESCRIPTION SET sPUBLISH = ? WHERE SYSID = ?", "True", st)
        s.Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX) VALUES (?, ?, ?)", st + 100, st, 600)
        s.Sql("INSERT INTO s3STOCKCOLOURS (SYSID, sCOLOURID, sSTOCKID) VALUES (?, ?, ?)", st + 200, 930005, st)
        If price <> 0 Then s.Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sSTOCKID, sRANGEID, sLISTPRICE, sCOSTPRICE) VALUES (?, ?, ?, ?, ?)", st + 300, st, 930004, price, price \ 2)
    End Sub

    ' Sales Orders > New Order > Start New: the customer (added in Customers) found and used for the
    ' invoice and the delivery; the order information picked and saved with the customer's reference
    ' (for a collection, with the number of the customer's order it collects, when one is given);
    ' then two stock items added, 2 BASE600 and 1 WALL500 (and any more given, code and quantity),
    ' each typed and the box left, undrilled. Gives the order screen.
    Private Function KeyOrder(ByVal customer As String, ByVal custRef As String, Optional ByVal linkOrder As Integer = 0, Optional ByVal more As String() = Nothing) As frmSalesNew
        EnterSelling()
        Dim f = s.StartOrder(customer)
        For Each b In {f.btnLUSalesPerson, f.btnLUDefRange, f.btnLULevel1, f.btnLULevel2, f.btnLULevel3, f.btnLULevel4, f.btnLUlevel5, f.btnLULevel6, f.btnLULevel7}
            s.Picking(Sub() b.PerformClick())
        Next
        f.txtCustRef.Text = custRef
        If linkOrder <> 0 Then   ' (Collection ticked by a click)
            f.txtLinkOrder.Text = linkOrder.ToString()
            s.Boxes.Run(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.chkCollection, {EventArgs.Empty}))
        End If
        s.Boxes.Run(Sub() f.btnUpdateInfo.PerformClick())
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrderDetails)
        Dim items = {"BASE600", "2", "WALL500", "1"}.Concat(If(more, {})).ToArray()
        For i = 0 To items.Length - 1 Step 2
            s.KeyLine(f, items(i), items(i + 1))
        Next
        Return f
    End Function

    ' Sales Orders > New Order keys an order for the customer added in Customers (as above); it is
    ' listed as an enquiry. With a route keyed for its post code four weeks ahead, the order status
    ' "..." (Live Order) makes it live on the delivery date picked from that route's, and books it on
    ' the route.
    <Fact>
    Public Sub SalesOrdersKeysANewOrderAndMakesItLive()
        Dim day = SharedRoute()
        NewCustomer("Hart Homes")
        Dim n = s.Boxes.Said.Count
        Dim f = KeyOrder("Hart Homes", "Kitchen 1")
        Dim ord = CInt(f.lblORDERNO.Text.Substring(2))
        Assert.Equal({"All current Information will be cleared. Make sure you have Saved any changes." & vbNewLine & "Continue and Start a New Order?",
                      "Update the Order Information?", "Order Information Updated."}, s.Boxes.Said.Skip(n))
        Dim cust = CStr(s.Sql("SELECT SYSID FROM s3CUSTOMER WHERE NAME = ?", "Hart Homes").Fields(0).Value)
        Dim rs = s.Sql("SELECT o.CUSTID, o.DELID, o.SALESOUTLET, i.sCUSTREF, i.sDEFRANGE, t.sLEVEL1 FROM s3ORDERS o JOIN s3ORDERINFO i ON i.sORDERID = o.SYSID JOIN s3ORDERTYPE t ON t.sORDID = o.SYSID WHERE o.SYSID = ?", ord)
        Assert.Equal({cust, cust, outlet, "Kitchen 1", "930004", "1"}, Enumerable.Range(0, 6).Select(Function(i) CStr(rs.Fields(i).Value)))
        rs = s.Sql("SELECT sITEM, sQTY, sRANGE, sCARCASS, sLIST FROM s3ORDERDETAIL WHERE sORDERID = ? ORDER BY sITEM", ord)
        Assert.Equal({"930002", "2", "930004", "930005", "100"}, Enumerable.Range(0, 5).Select(Function(i) CStr(rs.Fields(i).Value)))
        rs.MoveNext()
        Assert.Equal({"930003", "1"}, Enumerable.Range(0, 2).Select(Function(i) CStr(rs.Fields(i).Value)))
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrders)
        s.Boxes.Run(Sub() f.btnRefreshSOrds.PerformClick())
        Dim row = f.dgOrders.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ord)
        Assert.Equal({"Showroom", "Hart Homes", "Enquiry", "Enquiry", "3"}, {CStr(row.Cells(1).Value), CStr(row.Cells(2).Value), CStr(row.Cells(6).Value), CStr(row.Cells(7).Value), CStr(row.Cells(8).Value)})
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpPricing)
        Assert.Empty(s.Picking(Sub() f.btnLUOrderStatus.PerformClick(), "Live Order", day.ToString("dddd dd MMMM yyyy")))
        Assert.Equal({"Live Order", "Amend Over"}, {f.txtOrdStatus.Text, f.txtOrdProgress.Text})
        rs = s.Sql("SELECT o.ORDSTATUS, t.rROUTENAME, i.sACTDATE, d.dDATE FROM s3ORDERS o JOIN s3ORDERINFO i ON i.sORDERID = o.SYSID JOIN s3ORDERSCHEDROUTES r ON r.oORDERID = o.SYSID " &
                 "JOIN s3DISPSCHEDULEDROUTES d ON d.SYSID = r.oSCHEDROUTEID JOIN s3DISPROUTESCHEDID c ON c.SYSID = d.dROUTEID JOIN s3DISPROUTES t ON t.SYSID = c.sSCHEDID WHERE o.SYSID = ?", ord)
        Assert.Equal({s3GBCode.cnstLIVEORDER, "Granite"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
        Assert.Equal({day, day}, {CDate(rs.Fields(2).Value), CDate(rs.Fields(3).Value)})
    End Sub

    ' Sales Orders > New Order: the default range "..." shut by its Close button, nothing picked,
    ' says nothing and keeps the range and colour the order has; Update Order Info keeps them.
    <Fact>
    Public Sub SalesOrdersKeepsTheDefaultRangeWhenItsLookUpIsClosed()
        NewCustomer("Pine Homes")
        Dim f = KeyOrder("Pine Homes", "Kitchen 11")
        Dim ord = CInt(f.lblORDERNO.Text.Substring(2))
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrderInfo)
        Dim n = s.Boxes.Said.Count
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.OfType(Of frmPicker)().Where(Function(x) x.Visible).ToList()
                                   d.btClose.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            s.Boxes.Run(Sub() f.btnLUDefRange.PerformClick())
        Finally
            t.Stop()
        End Try
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal({"Shaker", "Ivory"}, {f.txtDefRange.Text, f.txtDefCarcass.Text})
        s.Boxes.Run(Sub() f.btnUpdateInfo.PerformClick())
        Assert.Equal({"Update the Order Information?", "Order Information Updated."}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT sDEFRANGE, sDEFCARC FROM s3ORDERINFO WHERE sORDERID = ?", ord)
        Assert.Equal({"930004", "930005"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
    End Sub

    ' A discount the customer has in Customers > Discounts (10% on product type 1, its time limit
    ' ticked, from today to today) prices the order's lines keyed today: 10 off the list 100.
    <Fact>
    Public Sub SalesOrdersPricesALineWithTheCustomersDiscountOnItsLastDay()
        Dim c = NewCustomer("Moss Kitchens")
        Dim page = c.tcCustomers.SelectedTab
        c.tcCustomers.SelectedTab = c.tpCustDisc
        c.txtDisc.Text = "10"
        c.chkboxProdType.Checked = True
        s.Boxes.Run(Sub() Session.Invoke(c.cboxProdType, "OnDropDown", EventArgs.Empty))
        c.cboxProdType.SelectedItem = "1"
        c.chkboxTimeLimit.Checked = True
        c.dtpEndDate.Value = Today
        c.dtpStartDate.Value = Today
        Assert.Equal({"Add This Discount To The Customer?"}, s.Clicking(c.btnAddDisc))
        c.tcCustomers.SelectedTab = page   ' (back to the page the next customer is keyed on)
        Dim ord = CInt(KeyOrder("Moss Kitchens", "Kitchen 12").lblORDERNO.Text.Substring(2))
        Dim rs = s.Sql("SELECT sLIST, sTOTALDISC FROM s3ORDERDETAIL WHERE sORDERID = ? AND sITEM = ?", ord, 930002)
        Assert.Equal({100.0, 10.0}, {CDbl(rs.Fields(0).Value), CDbl(rs.Fields(1).Value)})
    End Sub

    ' The order screen's Acknowledgement with Print ticked (the report of the customer's type,
    ' ORDACK-TRADE, imported in Report Store) prints it for the live order (no printer here: the
    ' report is written to a file) and notes the print in the order's internal notes.
    <Fact>
    Public Sub SalesOrdersPrintsTheAcknowledgementAndNotesIt()
        Dim ord = LiveOrder("Reed Homes", "Kitchen 13")
        Dim rep = EnterReport("ORDACK-TRADE")
        Dim m = Session.Find(Of frmSalesOrds)(s.OpenBehindGate("Finance", "Sales Orders"))
        s.Boxes.Run(Sub() m.bbiNewOrder.PerformClick())
        Dim f = Session.Find(Of frmSalesNew)(m.xtcSalesOrders.SelectedTabPage)
        Assert.Equal("SO" & ord, f.lblORDERNO.Text)
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpPricing)
        f.chkboxPrintAck.Checked = True
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), "agRPT" & rep & ".pdf")
        IO.File.Delete(pdf)
        Assert.Empty(s.Clicking(f.btnAck))
        Assert.Contains("{s3ORDERS.SYSID} = " & ord & " ", IO.File.ReadAllText(pdf))
        Assert.Contains("Printed the Order Acknowledgement.", s.Scalar("SELECT sNOTES2 FROM s3ORDERINFO WHERE sORDERID = ?", ord))
    End Sub

    ' Sales Orders > New Order: a worktop sold by length, keyed after one sold by area was looked up
    ' (each a worktop of the range and colour, as Stock Records saves it), is added with its length
    ' alone, its depth 0.
    <Fact>
    Public Sub SalesOrdersAddsAWorktopByLengthAfterOneByArea()
        EnterSelling()
        s.Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 939010, "14", "WORKTOPS")
        For Each w In {({"939011", "WTAREA", "A"}), ({"939012", "WTLEN", "L"})}
            s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE, sSOLDBY) VALUES (?, ?, ?, ?, ?, ?, ?)", CInt(w(0)), CInt(w(0)), w(1), "Worktop", "Worktop", 939010, w(2))
            Sellable(CInt(w(0)), 50)
        Next
        NewCustomer("Oak Homes")
        Dim f = KeyOrder("Oak Homes", "Kitchen 6")
        f.txtItem.Text = "WTAREA"
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtItem, {EventArgs.Empty}))
        f.txtWtopLen.Text = "2"
        Dim n = s.Boxes.Said.Count
        s.KeyLine(f, "WTLEN", "1")
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT sLENGTH, sWIDTH FROM s3ORDERDETAIL WHERE sORDERID = ? AND sITEM = ?", CInt(f.lblORDERNO.Text.Substring(2)), 939012)
        Assert.Equal({2.0, 0.0}, {CDbl(rs.Fields(0).Value), CDbl(rs.Fields(1).Value)})
    End Sub

    ' Sales Orders > New Order: Longest Lead Time for an order with a bought-in line (its supplier's
    ' lead time 7 days) and no line of a bill of materials names that supplier's code and lead time.
    <Fact>
    Public Sub SalesOrdersShowsTheLongestLeadTimeOfAnOrderWithNoBillOfMaterials()
        EnterPurchasing()
        EnterSelling()
        s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE) VALUES (?, ?, ?, ?, ?, ?)", 939041, 939041, "SINK1", "Sink", "Sink", 930001)
        Sellable(939041, 80)
        s.Sql("INSERT INTO s3STOCKSUPPLIERS (SYSID, sSUPPLIERID, sRANGECOSTID, sSUPPCODE, sSUPPDESC, sRETAILCOST, sCOMMCOST, sLEADTIME, sPACKSIZE, sREQQTY) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            939042, supplier, 939341, "TC-S1", "Sink", 40, 35, 7, 1, 1)
        NewCustomer("Wren Homes")
        Dim f = KeyOrder("Wren Homes", "Kitchen 14", more:={"SINK1", "1"})
        Assert.Equal({"TC-S1 = 7 Days"}, s.Clicking(f.btLead))
    End Sub

    ' Sales Orders > New Order > Find Text: an order whose note holds an apostrophe (saved by Update Order
    ' Info saves it) is listed when that text is searched for in the order notes.
    <Fact>
    Public Sub SalesOrdersFindsAnOrderByANoteWithAnApostrophe()
        NewCustomer("Heron Homes")
        Dim f = KeyOrder("Heron Homes", "Kitchen 15")
        Dim ord = CInt(f.lblORDERNO.Text.Substring(2))
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrderInfo)
        f.txtNotes.Text = "Ring Mrs O'Neil first"
        s.Boxes.Run(Sub() f.btnUpdateInfo.PerformClick())
        f.txtSearchText.Text = "O'Neil"
        f.cboxTextOpts.SelectedItem = "Order Note Text"
        Assert.Empty(s.Clicking(f.btnFindText))
        Assert.Contains(ord, f.dgOrders.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(0).Value)))
    End Sub

    ' Sales Orders > New Order: an assembly line amended to a cabinet (double-clicked in the list, its
    ' code typed over and the box left, Update Item) moves its price from the order's assembly total to its
    ' furniture total.
    <Fact>
    Public Sub SalesOrdersAmendsAnAssemblyLineToACabinet()
        EnterSelling()
        s.Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 939020, "18", "ASSEMBLY")
        s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE) VALUES (?, ?, ?, ?, ?, ?)", 939021, 939021, "ASM1", "Assembly", "Assembly", 939020)
        Sellable(939021, 30)
        NewCustomer("Rowan Homes")
        Dim f = KeyOrder("Rowan Homes", "Kitchen 7", more:={"ASM1", "1"})
        Dim ord = CInt(f.lblORDERNO.Text.Substring(2))
        Dim totals = Function()
                         Dim rs = s.Sql("SELECT sFURN, sCARR FROM s3ORDERPRICE WHERE sORDERNO = ?", ord)
                         Return {CDbl(rs.Fields(0).Value), CDbl(rs.Fields(1).Value)}
                     End Function
        Assert.Equal({300.0, 30.0}, totals())
        Dim n = s.Boxes.Said.Count
        f.lviewItems.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(2).Text = "ASM1").Selected = True
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lviewItems, {EventArgs.Empty}))
        f.txtItem.Text = "WALL500"
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtItem, {EventArgs.Empty}))
        s.Boxes.Run(Sub() f.btnUpdateItem.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal({400.0, 0.0}, totals())
    End Sub

    ' Sales Orders > New Order under a regional setting that writes a decimal comma (French): a line
    ' priced 99.50 is saved at that price, and the order's furniture total with it.
    <Fact>
    Public Sub SalesOrdersSavesALineUnderADecimalCommaSetting()
        EnterSelling()
        s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE) VALUES (?, ?, ?, ?, ?, ?)", 939031, 939031, "TALL600", "Tall unit 600", "Tall 600", 930001)
        Sellable(939031)
        s.Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sSTOCKID, sRANGEID, sLISTPRICE, sCOSTPRICE) VALUES (?, ?, ?, ?, ?)", 939331, 939031, 930004, 99.5, 50)
        NewCustomer("Tarn Homes")
        Dim f = KeyOrder("Tarn Homes", "Kitchen 8")
        Dim n = s.Boxes.Said.Count
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
        Try
            s.KeyLine(f, "TALL600", "1")
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim ord = CInt(f.lblORDERNO.Text.Substring(2))
        Assert.Equal(99.5, CDbl(s.Sql("SELECT sLIST FROM s3ORDERDETAIL WHERE sORDERID = ? AND sITEM = ?", ord, 939031).Fields(0).Value))
        Assert.Equal(399.5, CDbl(s.Sql("SELECT sFURN FROM s3ORDERPRICE WHERE sORDERNO = ?", ord).Fields(0).Value))
    End Sub

    ' Purchasing > Cost Centres: a new cost centre is added (one of a code in use is refused) and
    ' assigned to the buyer picked in the staff list.
    <Fact>
    Public Sub CostCentresAddsACostCentreAndAssignsItToTheBuyer()
        EnterPurchasing()
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiCostCentres.PerformClick())
        Dim f = Session.Find(Of frmPOCostCentres)(menu.xtcPurchasing.SelectedTabPage)
        s.Boxes.Run(Sub() f.btnRefreshStaff.PerformClick())   ' (the tab may be open from before)
        Dim n = s.Boxes.Said.Count
        f.txtCostCode.Text = "GEN"
        f.txtCostDesc.Text = "Workshop"
        s.Boxes.Run(Sub() f.btnAddNewCost.PerformClick())
        f.txtCostCode.Text = "WKS"
        s.Boxes.Run(Sub() f.btnAddNewCost.PerformClick())
        Assert.Equal({"The new cost centre code already exists. Please enter another one."}, s.Boxes.Said.Skip(n))
        Dim row = Enumerable.Range(0, f.gvCCodes.RowCount).Single(Function(i) CStr(f.gvCCodes.GetRowCellValue(i, "Code")) = "WKS")
        s.Boxes.Run(Sub() f.gvStaff.FocusedRowHandle = Enumerable.Range(0, f.gvStaff.RowCount).Single(Function(i) CStr(f.gvStaff.GetRowCellValue(i, "USERID")) = s.Main.UserId.ToString()))
        f.gvCCodes.ClearSelection()
        f.gvCCodes.SelectRow(row)
        s.Boxes.Run(Sub() f.btnAssignCostCode.PerformClick())
        Assert.Equal({"The new cost centre code already exists. Please enter another one."}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT c.DESCRIPTION, c.bENABLED FROM s3COSTCENTREUSERS u JOIN s3COSTCENTRES c ON c.SYSID = u.cCOSTCENTREID WHERE c.CODE = ? AND u.cUSERID = ?", "WKS", s.Main.UserId)
        Assert.Equal({"Workshop", "True"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
    End Sub

    ' Purchasing > Cost Centres: an account code added, then set as the default (a right-click on
    ' its row, Set as Default), becomes the default account code; the default cost centre the
    ' program uses stays the one it was.
    <Fact>
    Public Sub CostCentresSetsADefaultAccountCodeAndKeepsTheDefaultCostCentre()
        EnterPurchasing()
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiCostCentres.PerformClick())
        Dim f = Session.Find(Of frmPOCostCentres)(menu.xtcPurchasing.SelectedTabPage)
        s.Boxes.Run(Sub() f.btnRefAccCodes.PerformClick())   ' (the tab may be open from before)
        f.txtAccCode.Text = "5150"
        f.txtAccDesc.Text = "Tools"
        Assert.Empty(s.Saying(Sub() f.btnAddNewAcc.PerformClick()))
        Dim costCentre = s3GBCode.cnstDefCostCentre
        s.Boxes.Run(Sub() f.gvACodes.FocusedRowHandle = Enumerable.Range(0, f.gvACodes.RowCount).Single(Function(i) CStr(f.gvACodes.GetRowCellValue(i, "Code")) = "5150"))
        s.Boxes.Run(Sub() Session.Invoke(f.gcACodes, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)))
        Assert.Empty(s.Saying(Sub() f.BarButtonItem1.PerformClick()))
        Assert.Equal("True", s.Scalar("SELECT bDEFAULT FROM s3COSTCENTRECODES WHERE sACCNO = ?", "5150"))
        Assert.Equal(costCentre, s3GBCode.cnstDefCostCentre)
    End Sub

    ' Purchasing > Old PO Collation for History lists the live order awaiting delivery on the day
    ' picked; a click on it shows its order levels and outlet, and its three lines (the bought-in
    ' hinges, keyed with the others, among them).
    <Fact>
    Public Sub OldPOCollationShowsAnOrdersLines()
        EnterPurchasing()
        EnterSelling()
        Sellable(934008)
        Dim ord = LiveOrder("Moor Homes", "Kitchen 12", "Awaiting Delivery", more:={"HINGE1", "6"})
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiOldPOColl.PerformClick())
        Dim f = Session.Find(Of frmPOCollation)(menu.xtcPurchasing.SelectedTabPage)
        Dim n = s.Boxes.Said.Count
        f.dtpTo.Value = SharedRoute()
        f.dtpFrom.Value = SharedRoute()
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Dim item = f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO" & ord)
        item.Selected = True
        ' (a left click on the order)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lviewFactOrders, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lviewFactOrders, {EventArgs.Empty}))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Items for SO" & ord, f.tcFactOrders.SelectedTab.Text)
        Assert.Equal({"1.KITCHEN 2.STANDARD 3.NORMAL 4.INVOICE 5.STANDARD 6.STANDARD 7.STANDARD", "Showroom"}, {f.txtOrderLevels.Text, f.lblOutlet.Text})
        Assert.Equal({"1 WALL500", "2 BASE600", "6 HINGE1"}, f.lviewItems.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & i.SubItems(1).Text).OrderBy(Function(t) t))
    End Sub

    ' Old PO Collation for History: a worktop sold by area (500 wide, its slab in the order's colour
    ' bought from the supplier, as Stock Records saves them) ordered 3 long is bought by its area, 1.5
    ' rounded up to 2.
    <Fact>
    Public Sub OldPOCollationBuysAWorktopSoldByAreaByItsArea()
        Dim day = SharedRoute()
        EnterPurchasing()
        EnterSelling()
        s.Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 939710, "14", "WORKTOPS")
        For Each w In {({"939711", "WTSLATE", "A"}), ({"939712", "SLATE", "E"})}
            s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE, sSOLDBY, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", CInt(w(0)), CInt(w(0)), w(1), "Slate", "Slate", 939710, w(2), "False")
            Sellable(CInt(w(0)), 50)
        Next
        s.Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 939713, 939711, 939711, 1)
        s.Sql("UPDATE s3STOCKSTRUCTURE SET sZ = ?, sMATERIALTYPE = ? WHERE sSTOCKID = ?", 500, 939714, 939711)
        s.Sql("INSERT INTO s3STOCKCOLMATMATCHES (SYSID, cCOLOURID, cMATTYPE, cPRODSYS) VALUES (?, ?, ?, ?)", 939715, 930005, 939714, 939712)
        s.Sql("INSERT INTO s3STOCKSUPPLIERS (SYSID, sSUPPLIERID, sRANGECOSTID, sSUPPCODE, sSUPPDESC, sRETAILCOST, sCOMMCOST, sLEADTIME, sPACKSIZE, sREQQTY) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            939716, supplier, 939712 + 300, "TC-S1", "Slate per m2", 30, 25, 5, 1, 1)
        s.Sql("INSERT INTO s3STOCKSUPPS (SYSID, sSUPPID, sRANGEID, sSTOCKID, sDEFAULT) VALUES (?, ?, ?, ?, ?)", 939717, supplier, 930004, 939712, "True")
        s.Sql("INSERT INTO s3STOCKRANGELEVELS (SYSID, sSTOCKID, sRANGEID, sCURRENT, sMAX, sMIN) VALUES (?, ?, ?, ?, ?, ?)", 939718, 939712, 930004, 0, 0, 0)
        NewCustomer("Slate Homes")
        Dim o = KeyOrder("Slate Homes", "Kitchen 15")
        o.txtItem.Text = "WTSLATE"
        s.Boxes.Run(Sub() Session.Invoke(o.txtItem, "OnLostFocus", EventArgs.Empty))
        o.txtWtopLen.Text = "3" : o.txtWtopDepth.Text = "0.5"
        s.KeyLine(o, "WTSLATE", "1")
        s.Boxes.Run(Sub() o.tcNewOrder.SelectedTab = o.tpPricing)
        Assert.Empty(s.Picking(Sub() o.btnLUOrderStatus.PerformClick(), "Live Order", day.ToString("dddd dd MMMM yyyy")))
        Assert.Empty(s.Picking(Sub() o.btnLUOrderProgress.PerformClick(), "Awaiting Delivery"))
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiOldPOColl.PerformClick())
        Dim f = Session.Find(Of frmPOCollation)(menu.xtcPurchasing.SelectedTabPage)
        f.dtpTo.Value = day
        f.dtpFrom.Value = day
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = o.lblORDERNO.Text).Selected = True
        Session.Invoke(f.lviewFactOrders, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        s.Boxes.Run(Sub() Session.Invoke(f.lviewFactOrders, "OnClick", EventArgs.Empty))
        Dim bought = f.lviewSuppItems.Items.Cast(Of ListViewItem)().Where(Function(i) i.SubItems(1).Text = "TC-S1").Select(Function(i) i.Text).ToList()
        Session.Invoke(menu.xtcPurchasing, "OnDoubleClick", EventArgs.Empty)   ' (its tab closed, for the case above to open it afresh)
        Assert.Equal({"2"}, bought)
    End Sub

    ' Route Schedules: the route picked (added in Manage Routes) is scheduled weekly on a day for four weeks (confirmed); with
    ' no day ticked the program says so.
    <Fact>
    Public Sub RouteSchedulesSchedulesARouteWeekly()
        s.KeyRoute("South")
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmDispSched)(s.OpenBehindGate("Dispatch", "Route Schedules"))
        s.Boxes.Run(Sub() f.btnRefreshRoutes.PerformClick())   ' (the tab may be open from before)
        Assert.Empty(s.Boxes.Said.Skip(n))
        f.lviewRoutes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "South").Selected = True
        f.rbWeekly.Checked = True
        f.dtpStartDate.Value = Today
        f.dtpEndDate.Value = Today.AddDays(27)
        s.Boxes.Run(Sub() f.btnSaveSched.PerformClick())
        Assert.Equal("You must tick at least one day to accompany the Route Schedule Choice.", s.Boxes.Said.Last())
        f.chkboxWed.Checked = True
        s.Boxes.Run(Sub() f.btnSaveSched.PerformClick())
        Assert.Equal({"You must tick at least one day to accompany the Route Schedule Choice.", "Save this Route Schedule?", "The Route Schedule has been Saved."}, s.Boxes.Said.Skip(n))
        Dim rs = s.Sql("SELECT COUNT(*) FROM s3DISPSCHEDULEDROUTES d JOIN s3DISPROUTESCHEDID i ON i.SYSID = d.dROUTEID JOIN s3DISPROUTES r ON r.SYSID = i.sSCHEDID WHERE r.rROUTENAME = ?", "South")
        Assert.Equal("4", CStr(rs.Fields(0).Value))
    End Sub
End Class
