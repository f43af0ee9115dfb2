Imports System.Reflection

' Jobs of the Finance group, the Purchasing menu and the Dispatch group (see ../shared/notes/jobs.md),
' each opened by clicking its link behind the trial's gate, on data a user enters.
Public Class FinanceJobs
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

    ' The look-ups a user keeps before selling: a stock type, two stock items, a range, a colour, a
    ' handing, a sales outlet; then a customer with an invoice address, as their screens write them.
    Private Shared seeded As Boolean
    Private Sub EnterStock()
        If seeded Then Return
        seeded = True
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 930001, "1", "Cabinets")
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE) VALUES (?, ?, ?, ?, ?, ?)", 930002, 930002, "BASE600", "Base unit 600", "Base 600", 930001)
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE) VALUES (?, ?, ?, ?, ?, ?)", 930003, 930003, "WALL500", "Wall unit 500", "Wall 500", 930001)
        Sql("INSERT INTO s3RANGES (SYSID, rRANGENAME, rOURCODE) VALUES (?, ?, ?)", 930004, "Shaker", "SHK")
        Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION) VALUES (?, ?, ?, ?)", 930005, "Ivory", "IV", "Ivory")
        Sql("INSERT INTO s3ORDERHANDING (SYSID, hCODE, hDESCRIPTION) VALUES (?, ?, ?)", 930006, "L", "Left")
        ' (as Sales Outlets saves an outlet: its figures and each text box, blank ones as '')
        Sql("INSERT INTO s3SALESOUTLETS (SYSID, NAME, ACCOUNTNO, CUSTOMERNO, CREDITLIMIT, STATUS, TYPE, DISCOUNT, DISPDISC, MARKUP) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            930007, "Showroom", "SHOW1", 930007, 0, 1, 930010, 0, 0, 0)
        Dim cols = {"ADDRESS1", "ADDRESS2", "ADDRESS3", "ADDRESS4", "ADDRESS5", "POSTCODE", "TELNO", "FAX", "MOBILE", "EMAIL", "WEBSITE", "CONTACTTITLE", "CONTACTFORENAME", "CONTACTSURNAME"}
        Sql("INSERT INTO s3SALESOUTLETSADDRESSES (SYSID, CUSTOMERID, " & String.Join(", ", cols) & ") VALUES (?, ?" & String.Concat(cols.Select(Function(c) ", ?")) & ")",
            {CObj(930011), 930007}.Concat(cols.Select(Function(c) CObj(""))).ToArray())
        ' (as Divisions/Customer Types saves a type: its discount, division, options and colours)
        Sql("INSERT INTO s3CUSTOMERTYPES (SYSID, CODE, DESCRIPTION, DISCOUNT, DIVISIONID, bSOAUTOCALC, bUSEOUTLETDISC, bUSECREDCHECK, bLIMITDELDATES, bOVERIDEDISC, bACKCHECK, iFCOL, iBCOL, sTEXT) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            930010, "TRADE", "Trade", 0, 0, "False", "False", "False", "False", "False", "False", -16777216, -1, "")
        ' (the order screen sets its VAT boxes to the fourth rate: a reduced and an exempt rate joined
        ' the standard and zero rates in Currency/VAT Maint.)
        Sql("INSERT INTO s3EXTERNAL (SYSID, eCODE, eVALUE, eDESCRIPTION, eINDEX, eDEFRATE) VALUES (?, ?, ?, ?, ?, ?)", 930008, "R", 5, "Reduced Rate", 3, "False")
        Sql("INSERT INTO s3EXTERNAL (SYSID, eCODE, eVALUE, eDESCRIPTION, eINDEX, eDEFRATE) VALUES (?, ?, ?, ?, ?, ?)", 930009, "E", 0, "Exempt", 4, "False")
    End Sub

    Private Sub EnterCustomer(ByVal id As Integer, ByVal name As String)
        EnterStock()
        Sql("INSERT INTO s3CUSTOMER (SYSID, CUSTOMERNO, NAME, ACCOUNTNO, VATABLE, TYPE, ADDEDBY, LASTUPDBY, ADATETIME, LDATETIME) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id, id, name, "ACC" & id, "True", 930010, s.Main.UserId, s.Main.UserId, Now.ToString("MM/dd/yyyy HH:mm"), Now.ToString("MM/dd/yyyy HH:mm"))
        Dim cols = {"ADDRESS1", "POSTCODE", "INVOICE", "DELIVERY", "HEADOFFICE", "ADDRESS2", "ADDRESS3", "ADDRESS4", "ADDRESS5", "TELNO", "FAX", "MOBILE", "EMAIL", "WEBSITE",
                    "CONTACTTITLE", "CONTACTFORENAME", "CONTACTSURNAME"}
        Sql("INSERT INTO s3CUSTOMERADDRESSES (SYSID, CUSTOMERID, " & String.Join(", ", cols) & ") VALUES (?, ?" & String.Concat(cols.Select(Function(c) ", ?")) & ")",
            {CObj(id + 1), id, "1 Mill Lane", "AB1 2CD", "Y", "Y", "Y"}.Concat(cols.Skip(5).Select(Function(c) CObj(""))).ToArray())
    End Sub

    ' A live sales order of two lines, as the order screens leave it once despatched: its header,
    ' its information row and its lines (qty, item, range, colour, handing, list price).
    Private Function EnterOrder(ByVal id As Integer, ByVal cust As Integer, ByVal progress As Integer, Optional ByVal collection As Boolean = False) As Integer
        EnterStock()
        Dim today = Now.ToString("MM/dd/yyyy")
        Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, SALESOUTLET, INVOICED, LASTUPDATE, LASTUSER, LASTTIME) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id, cust, s.Main.UserId, today, s3GBCode.cnstLIVEORDER, progress, 930007, "False", today, s.Main.UserId, Now.ToString("MM/dd/yyyy HH:mm"))
        Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sACTDATE, sCUSTREF, sCOLLECTION, sDEFRANGE, sDEFCARC, sUSERADD, sUSERDATE) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id, id, today, "Kitchen " & id, If(collection, "True", "False"), 930004, 930005, s.Main.UserId, today)
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sRANGE, sCARCASS, sHANDING, sLIST) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            id + 1, id, 930002, 2, 930004, 930005, 930006, 150)
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sRANGE, sCARCASS, sHANDING, sLIST) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            id + 2, id, 930003, 1, 930004, 930005, 930006, 90)
        Return id
    End Function

    ' A report the user loaded into the report store (any file: the viewer shows what it asks for).
    Private Sub EnterReport(ByVal id As Integer, ByVal name As String)
        Sql("INSERT INTO s3REPORTSTORE (SYSID, rNAME, rREPORT) VALUES (?, ?, decode('00', 'hex'))", id, name)
    End Sub

    ' Invoices lists the despatched order; Show Invoice gives the order's invoice; Set as Invoiced
    ' on the ticked order marks it invoiced (with nothing ticked the program says so).
    <Fact>
    Public Sub InvoicesShowsAndSetsAnOrderInvoiced()
        EnterCustomer(931000, "Acme Kitchens")
        Dim ord = EnterOrder(931010, 931000, CInt(s3GBCode.cnstDESPATCHED))
        EnterReport(931020, "INVOICE")
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmInvoices)(s.OpenBehindGate("Finance", "Invoices"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim node = f.tvOrds.Nodes.Cast(Of TreeNode)().Single(Function(t) CStr(t.Tag) = ord.ToString())
        Assert.Equal("SO931010 | Acme Kitchens | Showroom (Live Order,Despatched)", node.Text)
        f.tvOrds.SelectedNode = node
        s.Boxes.Run(Sub() f.btnShowInv.PerformClick())
        Assert.Equal("Single Inv SO931010 ", f.tcInvoice.SelectedTab.Text)
        Dim viewer = Session.Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(f.tcInvoice.SelectedTab)
        Assert.StartsWith("{s3ORDERS.SYSID} = 931010 ", viewer.SelectionFormula)
        n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.SetAsInvoicedToolStripMenuItem.PerformClick())
        Assert.Equal({"Are you sure you want to set all the Ticked Orders as Invoiced?", "No Orders were set as Invoiced as No Orders were Ticked."}, s.Boxes.Said.Skip(n))
        node.Checked = True
        s.Boxes.Run(Sub() f.SetAsInvoicedToolStripMenuItem.PerformClick())
        Assert.Equal("All Ticked Orders have been set as Invoiced.", s.Boxes.Said.Last())
        Dim rs = Sql("SELECT ORDPROGRESS, INVOICED, INVBY FROM s3ORDERS WHERE SYSID = ?", ord)
        Assert.Equal({s3GBCode.cnstINVOICED, "True", s.Main.UserId.ToString()}, Enumerable.Range(0, 3).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Contains("Invoiced)", f.tvOrds.Nodes.Cast(Of TreeNode)().Single(Function(t) CStr(t.Tag) = ord.ToString()).Text)
    End Sub

    ' Credit Notes lists the order for collection keyed today (by order date); Adjustments shows its
    ' two lines at their net value (2 and 1 at the list price of 100, no discount); a credit on one
    ' line is saved and listed; a second on the same line, and one of no value, are refused.
    <Fact>
    Public Sub CreditNotesCreditsALine()
        NewCustomer("Bell Interiors")
        Dim ord = CInt(KeyOrder("Bell Interiors", "Kitchen 2", collection:=True).lblORDERNO.Text.Substring(2))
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
        Dim line = CStr(Sql("SELECT SYSID FROM s3ORDERDETAIL WHERE sORDERID = ? AND sITEM = ?", ord, 930003).Fields(0).Value)
        Dim rs = Sql("SELECT cCREDIT, cITEMID, cUSERID FROM s3CREDITADJUSTMENTS WHERE cORDERNO = ?", ord)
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
        Assert.Equal("2", CStr(Sql("SELECT COUNT(*) FROM s3DISPROUTESWAYPOINTS w JOIN s3DISPROUTES r ON r.SYSID = w.rROUTEID WHERE r.rROUTENAME = ?", "North").Fields(0).Value))
        f.txtRouteName.Text = "North"
        s.Boxes.Run(Sub() f.btnSaveRoute.PerformClick())
        Assert.Equal("The Route Name you are trying to add already exists.", s.Boxes.Said.Last())
    End Sub

    ' Sales Orders > New Order lists the customer's order of the last days; a double-click (confirmed)
    ' shows the order with its two lines for amending.
    <Fact>
    Public Sub SalesOrdersShowsAnOrderWithItsLines()
        EnterCustomer(933000, "Cole Homes")
        Dim ord = EnterOrder(933010, 933000, CInt(s3GBCode.cnstONORDER))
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
        Assert.Equal({"Live Order", "On Order", "3"}, {CStr(row.Cells(6).Value), CStr(row.Cells(7).Value), CStr(row.Cells(8).Value)})
        f.dgOrders.ClearSelection()
        row.Selected = True
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.dgOrders, {EventArgs.Empty}))
        Assert.Equal("SO933010", f.lblORDERNO.Text)
        Dim lines = f.lviewItems.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(x) x.Text))).ToList()
        Assert.Equal({"All current Information will be cleared. Make sure you have Saved any changes." & vbNewLine & "Continue and View/Amend this Order?"}, s.Boxes.Said.Skip(n))
        Assert.Equal(2, lines.Count)
        Assert.Contains("|2|BASE600|", lines(0))
        Assert.Contains("|1|WALL500|", lines(1))
    End Sub

    ' What Purchasing needs of its user: purchasing power on the user's staff record (its staff id a
    ' number, as the purchasing power's is), an accounting period, a cost centre and an account code
    ' the user may use; then a supplier who supplies a bought-in stock item, as their screens write them.
    Private Shared purchasing As Boolean
    Private Sub EnterPurchasing()
        EnterStock()
        If purchasing Then Return
        purchasing = True
        Sql("INSERT INTO s3PURCHASINGPOWER (SYSID, STAFFID, CREDITLIMIT, ANNUALSPEND, ONSTOP) VALUES (?, ?, ?, ?, ?)", 934002, 934001, 5000, 50000, "False")
        Sql("INSERT INTO s3ACCOUNTPERIODS (SYSID, pYEAR, pPERIODNO, pPERIODSTART, pPERIODEND) VALUES (?, ?, ?, ?, ?)", 934003, Today.Year.ToString(), 1, "01/01/" & Today.Year, "12/31/" & Today.Year)
        Sql("INSERT INTO s3COSTCENTREUSERS (SYSID, cCOSTCENTREID, cUSERID) VALUES (?, ?, ?)", 934004, 1, s.Main.UserId)
        Sql("INSERT INTO s3COSTCENTRECODES (SYSID, sACCNO, sACCDESC, bENABLED, bDEFAULT) VALUES (?, ?, ?, ?, ?)", 934005, "4000", "Materials", "True", "False")
        Sql("INSERT INTO s3COSTCENTRECODEUSERS (SYSID, cACCID, cUSERID) VALUES (?, ?, ?)", 934006, 934005, s.Main.UserId)
        ' (the supplier screen saves each of its text boxes, blank ones as '')
        Dim cols = {"sCODE", "sCOMPANYNAME", "sCONTACTFORENAME", "sCONTACTSURNAME", "sADDRESS1", "sPOSTCODE", "sADDRESS2", "sADDRESS3", "sADDRESS4", "sADDRESS5",
                    "sACCOUNTNUMBER", "sPHONE", "sCOUNTRY", "sFAX", "sMOBILE", "sEMAIL", "sWEBSITE", "sCONTACTTITLE", "sCONTACTJOB", "sCONTACT2TITLE",
                    "sCONTACT2FORENAME", "sCONTACT2SURNAME", "sCONTACT2JOB", "sCREDITLIMIT", "sMINORDVALUE"}
        Sql("INSERT INTO s3SUPPLIERS (SYSID, sADDEDBY, sLASTUPDBY, sADATETIME, sLDATETIME, " & String.Join(", ", cols) & ") VALUES (?, ?, ?, ?, ?" & String.Concat(cols.Select(Function(c) ", ?")) & ")",
            {CObj(934007), s.Main.UserId, s.Main.UserId, Now.ToString("MM/dd/yyyy HH:mm"), Now.ToString("MM/dd/yyyy HH:mm"), "TIMB", "Timber Co", "Tom", "Hall", "2 Yard Rd", "CD3 4EF"}.Concat(cols.Skip(6).Select(Function(c) CObj(""))).ToArray())
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?)", 934008, 934008, "HINGE1", "Soft close hinge", "Hinge", 930001, "False")
        Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sSTOCKID, sRANGEID, sLISTPRICE, sCOSTPRICE) VALUES (?, ?, ?, ?, ?)", 934009, 934008, 930004, 4, 2)
        Sql("INSERT INTO s3STOCKSUPPLIERS (SYSID, sSUPPLIERID, sRANGECOSTID, sSUPPCODE, sSUPPDESC, sRETAILCOST, sCOMMCOST, sPACKSIZE) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            934010, 934007, 934009, "TC-H1", "Hinge soft close", 2.5, 2, 1)
    End Sub

    ' Purchasing > New/Amend PO's: a purchase order to the supplier for the customer, of one line
    ' (the supplier's code found from ours), is saved awaiting authorisation; a line of no quantity is
    ' refused. The buyer is made an authoriser in Purchase Management; the order is then authorised,
    ' offered for ordering in My PO's, invoiced and un-ordered in All PO's (the steps below).
    <Fact>
    Public Sub PurchasingSavesAuthorisesAndInvoicesAPurchaseOrder()
        EnterPurchasing()
        EnterCustomer(934100, "Dale Builders")
        AsBuyer(Sub()
                    NewPurchaseOrder()
                    AddAuthoriser()
                    AuthorisePurchaseOrder()
                    OrderPurchaseOrder()
                    InvoicePurchaseOrder()
                    UnOrderPurchaseOrder()
                End Sub)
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
        Assert.Equal("N", CStr(Sql("SELECT ISNULL(pORDERED, 'N') FROM s3POMAIN WHERE pPONO = ?", 1).Fields(0).Value))
    End Sub

    ' PO Invoicing lists the purchase order once ordered (as My PO's Order marks it); Set All Invoiced
    ' (confirmed) invoices its line in full.
    Private Sub InvoicePurchaseOrder()
        Sql("UPDATE s3POMAIN SET pORDERED = ?, pORDEREDDATETIME = ?, pPOORDEREDBY = ? WHERE pPONO = ?", "Y", Now.ToString("MM/dd/yyyy HH:mm"), s.Main.UserId, 1)
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmPOInv)(s.OpenBehindGate("Finance", "PO Invoicing"))
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())
        Dim row = Enumerable.Range(0, f.gvPOs.RowCount).Single(Function(i) CStr(f.gvPOs.GetRowCellValue(i, "PO No")) = "1")
        Assert.Equal("10", CStr(f.gvPOs.GetRowCellValue(row, "UnInvQty")))
        s.Boxes.Run(Sub() f.gvPOs.FocusedRowHandle = row)
        Assert.Equal(1, f.gvItems.RowCount)
        s.Boxes.Run(Sub() f.btnSetAllInv.PerformClick())
        Assert.Equal({"Are you sure you want to set all items as invoiced?"}, s.Boxes.Said.Skip(n))
        Dim rs = Sql("SELECT fINVQTY, iPONO FROM agPOLINEINV")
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
        Dim rs = Sql("SELECT pAUTH, pSTATUS, pAUTHBY FROM s3POLINE WHERE pPONO = ?", 1)
        Assert.Equal({"Y", "AUT", s.Main.UserId.ToString()}, Enumerable.Range(0, 3).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal("Y", CStr(Sql("SELECT pAUTH FROM s3POMAIN WHERE pPONO = ?", 1).Fields(0).Value))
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
        Dim rs = Sql("SELECT ISNULL(pORDERED, 'N'), pSTATUS FROM s3POMAIN WHERE pPONO = ?", 1)
        Assert.Equal({"N", "AUT"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
    End Sub

    ' Runs a step as the buyer: the user's staff record carries the purchasing power's staff id.
    Private Sub AsBuyer(ByVal stepToRun As Action)
        Dim staffId = CStr(Sql("SELECT STAFFID FROM s3STAFF WHERE USERID = ?", s.Main.UserId).Fields("STAFFID").Value)
        Sql("UPDATE s3STAFF SET STAFFID = ? WHERE USERID = ?", "934001", s.Main.UserId)
        Try
            stepToRun()
        Finally
            Sql("UPDATE s3STAFF SET STAFFID = ? WHERE USERID = ?", staffId, s.Main.UserId)
        End Try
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
        Dim rs = Sql("SELECT m.pSUPPNAME, m.pCUSTNAME, m.pAUTH, m.pSTATUS, l.pCODE, l.pQTY, l.pVALUE FROM s3POMAIN m JOIN s3POLINE l ON l.pPONO = m.pPONO WHERE m.pPONO = ?", 1)
        Assert.Equal({"934007", "934100", "N", "REQ", "TC-H1", "10", "25"}, Enumerable.Range(0, 7).Select(Function(i) CStr(rs.Fields(i).Value)))
    End Sub
    ' Assign Orders to Routes > Not Assigned lists the live order awaiting delivery and the route
    ' scheduled next week with its van; Update assigns the order to it (confirmed): it leaves the
    ' list, is delivered on the route's date and shows under Assigned.
    <Fact>
    Public Sub AssignOrdersPutsAnOrderOnAScheduledRoute()
        EnterCustomer(935000, "Eden Homes")
        Dim ord = EnterOrder(935010, 935000, CInt(s3GBCode.cnstAWAITDEL))
        Sql("UPDATE s3ORDERS SET DELADDID = ? WHERE SYSID = ?", 935001, ord)
        Dim day = Today.AddDays(7)
        ' as Manage Routes, Route Schedules and Assign Vans write them: a route, its one-off schedule on
        ' a day, a van of 20 units on that day's route
        Sql("INSERT INTO s3DISPROUTES (SYSID, rROUTENAME, rROUTEDESC, rENABLED, rHIDE, rFORCE) VALUES (?, ?, ?, ?, ?, ?)", 935020, "East", "Hull", "True", "False", "False")
        Sql("INSERT INTO s3DISPROUTESCHEDID (SYSID, sSCHEDID) VALUES (?, ?)", 935021, 935020)
        Sql("INSERT INTO s3DISPROUTESCHED (SYSID, sROUTEID, sDAYOFWEEK, sSTARTDATE, sENDDATE, sWEEK, sBIWEEK, sMONTH, sQUARTER, sSIXMONTH, sANNUAL, sONEOFF) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            935022, 935021, (CInt(day.DayOfWeek) + 6) Mod 7 + 1, day.ToString("MM/dd/yyyy"), day.ToString("MM/dd/yyyy"), "False", "False", "False", 0, 0, 0, "True")
        Sql("INSERT INTO s3DISPSCHEDULEDROUTES (SYSID, dROUTEID, dDATE) VALUES (?, ?, ?)", 935023, 935021, day.ToString("MM/dd/yyyy"))
        Sql("INSERT INTO s3DISPVANS (SYSID, vNAME, vCAPACITY, vDRIVER) VALUES (?, ?, ?, ?)", 935024, "Van 1", 20, "Sam")
        Sql("INSERT INTO s3DISPSCHEDVANS (SYSID, vROUTEID, vSCHEDROUTEID, vVANID) VALUES (?, ?, ?, ?)", 935025, 935020, 935023, 935024)
        Dim m = Session.Find(Of frmDispAssignOrders)(s.OpenBehindGate("Dispatch", "Assign Orders to Routes"))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() m.bbiNotAssigned.PerformClick())
        Dim f = Session.Find(Of frmViewUnAssignedOrds)(m.xtcAssignOrders.SelectedTabPage)
        Dim item = f.lviewOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO935010")
        Assert.Equal({"Showroom", "Eden Homes", "3"}, {item.SubItems(1).Text, item.SubItems(2).Text, item.SubItems(3).Text})
        Dim route = f.lviewScheduledRoutes.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "935023")
        Assert.Equal({"East", "One Off", "Van 1", "20"}, {route.SubItems(1).Text, route.SubItems(3).Text, route.SubItems(4).Text, route.SubItems(8).Text})
        item.Selected = True
        route.Selected = True
        s.Boxes.Run(Sub() f.btnUpdateOrd.PerformClick())
        ' (no post code list is loaded, so the order's place is not known and the program asks first)
        Assert.Equal({"This Order doesn't appear to fit on the Scheduled Route as none of it's Waypoints are close enough." & vbNewLine & "Are you sure you want to Assign it?",
                      "The Order was Assigned with the Selected Scheduled Route and will now appear in the Assiged Orders List."}, s.Boxes.Said.Skip(n))
        Assert.DoesNotContain("SO935010", f.lviewOrders.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        Assert.Equal(day, CDate(Sql("SELECT sACTDATE FROM s3ORDERINFO WHERE sORDERID = ?", ord).Fields(0).Value))
        Assert.Equal("935023", CStr(Sql("SELECT oSCHEDROUTEID FROM s3ORDERSCHEDROUTES WHERE oORDERID = ?", ord).Fields(0).Value))
    End Sub

    ' The order typed as the order screen types it, and put on a route of today's, as Manage Routes,
    ' Route Schedules and Assign Orders write them (ids from id to id + 4).
    Private Sub PutOnTodaysRoute(ByVal ord As Integer, ByVal id As Integer, ByVal route As String)
        Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL3) VALUES (?, ?, ?)", id - 9, ord, 1)
        Sql("INSERT INTO s3DISPROUTES (SYSID, rROUTENAME, rROUTEDESC, rENABLED, rHIDE, rFORCE) VALUES (?, ?, ?, ?, ?, ?)", id, route, "Bath", "True", "False", "False")
        Sql("INSERT INTO s3DISPROUTESCHEDID (SYSID, sSCHEDID) VALUES (?, ?)", id + 1, id)
        Sql("INSERT INTO s3DISPROUTESCHED (SYSID, sROUTEID, sDAYOFWEEK, sSTARTDATE, sENDDATE, sWEEK, sBIWEEK, sMONTH, sQUARTER, sSIXMONTH, sANNUAL, sONEOFF) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id + 2, id + 1, (CInt(Today.DayOfWeek) + 6) Mod 7 + 1, Today.ToString("MM/dd/yyyy"), Today.ToString("MM/dd/yyyy"), "False", "False", "False", 0, 0, 0, "True")
        Sql("INSERT INTO s3DISPSCHEDULEDROUTES (SYSID, dROUTEID, dDATE) VALUES (?, ?, ?)", id + 3, id + 1, Today.ToString("MM/dd/yyyy"))
        Sql("INSERT INTO s3ORDERSCHEDROUTES (SYSID, oORDERID, oSCHEDROUTEID, iUSERID, dDATETIME) VALUES (?, ?, ?, ?, ?)", id + 4, ord, id + 3, s.Main.UserId, Now.ToString("MM/dd/yyyy HH:mm"))
    End Sub

    ' Deliveries/To Follows and Collection Notes lists the order's two lines under it on today's
    ' route; Despatch Items with none ticked says so; with both ticked (confirmed) the lines and the
    ' order are despatched and the order delivered.
    <Fact>
    Public Sub DeliveriesDespatchesTheTickedLinesOfAnOrder()
        EnterCustomer(940000, "Kent Barns")
        Dim ord = EnterOrder(940010, 940000, CInt(s3GBCode.cnstAWAITDEL))
        PutOnTodaysRoute(ord, 940020, "Quay")
        Dim f = Session.Find(Of frmDispNotes)(s.OpenBehindGate("Dispatch", "Deliveries/To Follows and Collection Notes"))
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())   ' (the tab may be open from before)
        Dim tv = DirectCast(f.Controls.Find("tv" & Today.DayOfWeek.ToString().Substring(0, 3), True).Single(), TreeView)
        Dim order = tv.Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "Quay").Nodes.Cast(Of TreeNode)().Single()
        Assert.Equal({"1 WALL500", "2 BASE600"}, order.Nodes.Cast(Of TreeNode)().Select(Function(t) t.Text).OrderBy(Function(t) t))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnDespatchItems.PerformClick())
        For Each item As TreeNode In order.Nodes
            item.Checked = True
        Next
        s.Boxes.Run(Sub() f.btnDespatchItems.PerformClick())
        Dim ask = "This will Mark all Ticked Items as Despatched and change the Status/Progress of each Order. Continue?"
        Assert.Equal({ask, "There are no Items Ticked.", ask, "The Ticked Items have been Marked as Depatched."}, s.Boxes.Said.Skip(n))
        Assert.Equal({s3GBCode.cnstDESPATCHED, s3GBCode.cnstDESPATCHED}, Enumerable.Range(1, 2).Select(Function(i) CStr(Sql("SELECT sDETPROG FROM s3ORDERDETAIL WHERE SYSID = ?", ord + i).Fields(0).Value)))
        Dim rs = Sql("SELECT ORDSTATUS, ORDPROGRESS FROM s3ORDERS WHERE SYSID = ?", ord)
        Assert.Equal({s3GBCode.cnstDELIVERED, s3GBCode.cnstDESPATCHED}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
    End Sub

    ' Deliveries/To Follows and Collection Notes lists the order to be collected today under
    ' [Collections]; Print Collection Notes with none ticked says so; with it ticked it prints its
    ' collection note (no printer here: the note is written to a file).
    <Fact>
    Public Sub CollectionNotesPrintsTheNoteOfAnOrderCollectedToday()
        EnterCustomer(941000, "Lark Homes")
        Dim ord = EnterOrder(941010, 941000, CInt(s3GBCode.cnstAWAITDEL), collection:=True)
        Sql("UPDATE s3ORDERINFO SET sCOLLECTDATE = ? WHERE sORDERID = ?", Today.ToString("MM/dd/yyyy"), ord)   ' (as the order screen's collection date)
        EnterReport(941020, "COLNOTE")
        Dim f = Session.Find(Of frmDispNotes)(s.OpenBehindGate("Dispatch", "Deliveries/To Follows and Collection Notes"))
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())   ' (the tab may be open from before)
        Dim tv = DirectCast(f.Controls.Find("tv" & Today.DayOfWeek.ToString().Substring(0, 3), True).Single(), TreeView)
        Dim order = tv.Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "[Collections]").Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "SO941010")
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnPrintColNotes.PerformClick())
        order.Checked = True
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), "agRPT941020.pdf")
        IO.File.Delete(pdf)
        s.Boxes.Run(Sub() f.btnPrintColNotes.PerformClick())
        Dim ask = "Print Collection Notes for the Ticked Orders to Default Printer?"
        Assert.Equal({ask, "There are no Purple Collection Orders Ticked.", ask, "The Collection Notes for the Ticked Orders were Printed."}, s.Boxes.Said.Skip(n))
        Assert.Contains("{s3ORDERS.SYSID} = 941010 ", IO.File.ReadAllText(pdf))
    End Sub

    ' Deliveries/To Follows and Collection Notes shows today's route with the order assigned to it;
    ' Print Delivery Notes with nothing ticked says so; with the order ticked it prints its note
    ' (no printer here: the note is written to a file).
    <Fact>
    Public Sub DeliveryNotesPrintsTheNoteOfAnOrderOnTodaysRoute()
        EnterCustomer(936000, "Fern Lofts")
        Dim ord = EnterOrder(936010, 936000, CInt(s3GBCode.cnstAWAITDEL))
        PutOnTodaysRoute(ord, 936020, "West")
        EnterReport(936025, "PRE-DELNOTE")
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmDispNotes)(s.OpenBehindGate("Dispatch", "Deliveries/To Follows and Collection Notes"))
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())   ' (the tab may be open from before)
        Dim tv = DirectCast(f.Controls.Find("tv" & Today.DayOfWeek.ToString().Substring(0, 3), True).Single(), TreeView)
        Dim route = tv.Nodes.Cast(Of TreeNode)().Single(Function(t) t.Text = "West")
        Dim order = route.Nodes.Cast(Of TreeNode)().Single()
        Assert.Equal("SO936010", order.Text)
        s.Boxes.Run(Sub() f.btnPrintPreDelNotes.PerformClick())
        Assert.Equal("There are no Orders Ticked.", s.Boxes.Said.Last())
        order.Checked = True
        Dim pdf = IO.Path.Combine(IO.Path.GetTempPath(), "agRPT936025.pdf")
        IO.File.Delete(pdf)
        s.Boxes.Run(Sub() f.btnPrintPreDelNotes.PerformClick())
        Assert.Equal({"Print Delivery Notes for the Ticked Orders to Default Printer?", "There are no Orders Ticked.",
                      "Print Delivery Notes for the Ticked Orders to Default Printer?", "The Delivery Notes for the Ticked Orders were Printed."}, s.Boxes.Said.Skip(n))
        Assert.Contains("{s3ORDERS.SYSID} = 936010 ", IO.File.ReadAllText(pdf))
    End Sub
    ' Factory Order Line Collation: its maintenance page lists the product types for box types;
    ' the order found by its number shows its two lines ready to box.
    <Fact>
    Public Sub FactoryOrderLineCollationShowsAnOrdersLines()
        EnterCustomer(937000, "Glen Barns")
        Dim ord = EnterOrder(937010, 937000, CInt(s3GBCode.cnstPACKED))
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmBoxColl)(s.OpenBehindGate("Dispatch", "Factory Order Line Collation"))
        s.Boxes.Run(Sub() f.xtcBox.SelectedTabPage = f.xtpBoxMaint)
        Assert.Contains("Cabinets", Enumerable.Range(0, f.GridViewProdTypes.RowCount).Select(Function(i) CStr(f.GridViewProdTypes.GetRowCellValue(i, "Type Desc"))))
        s.Boxes.Run(Sub() f.xtcBox.SelectedTabPage = f.xtpBoxItems)
        f.txtFindOrder.Text = ord.ToString()
        s.Boxes.Run(Sub() f.txtFindOrder.Controls.OfType(Of Button)().First().PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Items for the Order SO937010", f.GroupControl2.Text)
        Assert.Equal({"BASE600", "WALL500"}, Enumerable.Range(0, f.GridViewItems.RowCount).Select(Function(i) CStr(f.GridViewItems.GetRowCellValue(i, "Code"))).OrderBy(Function(c) c))
    End Sub
    ' The Purchasing menu's other screens, and PO Invoicing, open on the buyer's data without a
    ' message; Suppliers shows the first supplier with the document stored for it. (PO Collation is
    ' left out: see the report.)
    <Fact>
    Public Sub PurchasingScreensOpen()
        EnterPurchasing()
        ' (as the document store's Add writes a document for the supplier)
        Sql("INSERT INTO agDOCUMENTSTORE (SYSDOCUMENTSTOREID, rNAME, docType, Revision, uploadDate, userID, docCategory, refNum, linkID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            934020, "pricelist.pdf", ".pdf", 1, Now.ToString("MM/dd/yyyy H:mm"), s.Main.UserId, "Suppliers", "", "TIMB")
        AsBuyer(Sub()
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
                End Sub)
        Assert.IsType(Of frmPOInv)(s.OpenBehindGate("Finance", "PO Invoicing").Controls(0))
    End Sub
    ' Purchasing > PO Collation opens, without a message, on the live normal orders past their amend
    ' period that are due today.
    <Fact>
    Public Sub PoCollationListsTheOrdersToBuyFor()
        EnterPurchasing()
        EnterCustomer(939500, "Oak Homes")
        Dim ord = EnterOrder(939510, 939500, 3)
        Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", ord, ord, 1, 1)
        AsBuyer(Sub()
                    Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
                    Dim n = s.Boxes.Said.Count
                    s.Boxes.Run(Sub() menu.bbiPOColl.PerformClick())
                    Assert.Empty(s.Boxes.Said.Skip(n))
                    Dim f = Session.Find(Of frmPOCollation1)(menu.xtcPurchasing.SelectedTabPage)
                    s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())   ' (the tab may be open from before)
                    Dim item = f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO939510")
                    Assert.Equal({"Oak Homes", "Showroom"}, {2, 3}.Select(Function(i) item.SubItems(i).Text))
                End Sub)
    End Sub

    ' PO Collation, Show Single for the selected order: the bought-in part of its third line (a
    ' cabinet built of a carcass kit of four legs, in their bills of materials) is collated against
    ' the leg's supplier and ticked; with a delivery date requested, Generate PO (Yes) saves the
    ' purchase order and its line.
    <Fact>
    Public Sub PoCollationGeneratesThePO()
        EnterPurchasing()
        EnterCustomer(939600, "Elm Homes")
        Dim ord = EnterOrder(939610, 939600, 3)
        Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", ord, ord, 1, 1)
        For Each part In {({"939620", "BASE900", "Base unit 900", "True"}), ({"939621", "KIT900", "Carcass kit 900", "True"}), ({"939622", "LEG100", "Cabinet leg", "False"})}
            Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?)", part(0), part(0), part(1), part(2), part(2), 930001, part(3))
        Next
        Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 939623, 939620, 939621, 1)
        Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 939624, 939621, 939622, 4)
        Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sSTOCKID, sRANGEID, sLISTPRICE, sCOSTPRICE) VALUES (?, ?, ?, ?, ?)", 939625, 939622, 930004, 3, 2)
        Sql("INSERT INTO s3STOCKSUPPLIERS (SYSID, sSUPPLIERID, sRANGECOSTID, sSUPPCODE, sSUPPDESC, sRETAILCOST, sCOMMCOST, sLEADTIME, sPACKSIZE, sREQQTY) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            939626, 934007, 939625, "TC-L1", "Leg 100mm", 2.5, 2, 5, 1, 1)
        Sql("INSERT INTO s3STOCKSUPPS (SYSID, sSUPPID, sRANGEID, sSTOCKID, sDEFAULT) VALUES (?, ?, ?, ?, ?)", 939627, 934007, 930004, 939622, "True")
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sRANGE, sCARCASS, sHANDING, sLIST) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            939613, ord, 939620, 1, 930004, 930005, 930006, 300)
        ' (the supplier's minimum order value, as its screen saves a filled-in box)
        Sql("UPDATE s3SUPPLIERS SET sMINORDVALUE = ? WHERE SYSID = ?", "0", 934007)
        Dim po As String = ""
        AsBuyer(Sub()
                    Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
                    s.Boxes.Run(Sub() menu.bbiPOColl.PerformClick())
                    Dim f = Session.Find(Of frmPOCollation1)(menu.xtcPurchasing.SelectedTabPage)
                    s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
                    Dim n = s.Boxes.Said.Count
                    s.Boxes.Run(Sub() f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO939610").Selected = True)
                    s.Boxes.Run(Sub() f.btnCollate.PerformClick())
                    Assert.Equal({"Timber Co"}, f.lviewSummary.CheckedItems.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                    s.Boxes.Run(Sub() f.chkItemDelDate.Checked = True)
                    s.Boxes.Run(Sub() f.btGeneratePO.PerformClick())
                    Dim said = s.Boxes.Said.Skip(n).ToList()
                    Assert.Equal("The Requested Delivery Date for the PO will be after or on the same day as the Delivery Date of the Order. Continue with this?", said.First())
                    Assert.StartsWith("Purchase Order(s) Created and Awaiting Authorisation." & vbNewLine & "P.O. No's ", said.Last())
                    po = said.Last().Split(" "c).Last()
                End Sub)
        Dim rs = Sql("SELECT s3POLINE.pCODE, s3POLINE.pQTY, s3POMAIN.pSUPPNAME, s3POMAIN.pSTATUS FROM s3POMAIN JOIN s3POLINE ON s3POLINE.pPONO = s3POMAIN.pPONO WHERE s3POMAIN.pPONO = ?", po)
        Assert.Equal({"TC-L1", "4", "934007", "REQ"}, Enumerable.Range(0, 4).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal("True", CStr(Sql("SELECT ITEMORDERED FROM s3POCOLLATION WHERE POID = ?", po).Fields(0).Value))
    End Sub

    ' Customers (as Finance opens it): New, every box filled in but the post code when asked,
    ' the first of each list (picked afresh: New empties the boxes), the customer type named; Save
    ' New, Yes.
    Private Function NewCustomer(ByVal name As String, Optional ByVal postCode As String = "AB1 2CD") As frmCusts
        EnterStock()
        If CInt(Sql("SELECT COUNT(*) FROM s3CUSTOMERCREDIT").Fields(0).Value) = 0 Then
            ' (as the credit code and manager code look-ups save them)
            Sql("INSERT INTO s3CUSTOMERCREDIT (SYSID, cCODE, cTERMS) VALUES (?, ?, ?)", 939003, "30D", "30 days")
            Sql("INSERT INTO s3MANAGERCODES (SYSID, mSTAFFCODE) VALUES (?, ?)", 939004, "AB")
        End If
        Dim f = Session.Find(Of frmCusts)(s.OpenBehindGate("Finance", "Customers"))
        s.Boxes.Run(Sub() f.btnNew.PerformClick())
        f.txtCustName.Text = name
        f.txtCreditLimit.Text = "1000"
        f.txtAdd1.Text = "1 High St" : f.txtAdd2.Text = "Town" : f.txtAdd3.Text = "County" : f.txtAdd4.Text = "Region"
        f.txtPostCode.Text = postCode : f.txtTelno.Text = "0123456" : f.txtContactF.Text = "Ann" : f.txtContactS.Text = "Smith"
        For Each c In {f.cboxCredCode, f.cboxStatus, f.cboxOutlet, f.cboxManagerCode, f.cboxTitle, f.cboxCustType}
            c.SelectedIndex = -1
            c.SelectedIndex = 0
        Next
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
        Assert.Equal("0", CStr(Sql("SELECT COUNT(*) FROM s3CUSTOMER WHERE NAME = ?", "Ivy Lane Ltd").Fields(0).Value))
        Dim f = NewCustomer("Ivy Lane Ltd")
        Assert.Equal("New Customer Details Saved.", s.Boxes.Said.Last())
        Dim rs = Sql("SELECT SYSID, CUSTOMERNO, STATUS, TYPE FROM s3CUSTOMER WHERE NAME = ?", "Ivy Lane Ltd")
        Assert.Equal(CStr(rs.Fields("CUSTOMERNO").Value), f.txtCustNo.Text)
        Assert.Equal({"1", "930010"}, {CStr(rs.Fields("STATUS").Value), CStr(rs.Fields("TYPE").Value)})
        Assert.Equal("3", CStr(Sql("SELECT COUNT(*) FROM s3CUSTOMERADDRESSES WHERE CUSTOMERID = ? AND POSTCODE = ?", rs.Fields("SYSID").Value, "AB1 2CD").Fields(0).Value))
    End Sub

    ' What selling needs besides the customer, as Ranges, Colours, Stock Records and Sales Order
    ' Maint. save it: the range available, in a catalogue, with its default colour; a handing for
    ' undrilled items; each item published for kitchens, in the colour, priced 100 in the range; the
    ' order levels 2 and 4 to 7 (the charge type an invoiced one); the user sells.
    Private Shared selling As Boolean
    Private Sub EnterSelling()
        EnterStock()
        If selling Then Return
        selling = True
        Sql("UPDATE s3RANGES SET rAVAILABLE = ?, rCATTYPE = ? WHERE SYSID = ?", "True", 1, 930004)
        Sql("UPDATE s3COLOURS SET cAVAILABLE = ? WHERE SYSID = ?", "True", 930005)
        Sql("INSERT INTO s3RANGEDEFCARC (SYSID, RANGEID, COLOURID, cDEFAULT) VALUES (?, ?, ?, ?)", 939001, 930004, 930005, "True")
        Sql("INSERT INTO s3ORDERHANDING (SYSID, hCODE, hDESCRIPTION) VALUES (?, ?, ?)", 939002, "U", "Undrilled")
        For Each st In {930002, 930003}
            Sql("INSERT INTO s3STOCKMASTER (SYSID, sKBBTYPE) VALUES (?, ?)", st, 1)
            Sql("UPDATE s3STOCKDESCRIPTION SET sPUBLISH = ? WHERE SYSID = ?", "True", st)
            Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX) VALUES (?, ?, ?)", st + 100, st, 600)
            Sql("INSERT INTO s3STOCKCOLOURS (SYSID, sCOLOURID, sSTOCKID) VALUES (?, ?, ?)", st + 200, 930005, st)
            Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sSTOCKID, sRANGEID, sLISTPRICE, sCOSTPRICE) VALUES (?, ?, ?, ?, ?)", st + 300, st, 930004, 100, 50)
        Next
        For Each level In {"2", "4", "5", "6", "7"}
            Sql("INSERT INTO s3ORDERTYPELEVEL" & level & " (SYSID, lDESC) VALUES (?, ?)", 1, If(level = "4", "INVOICE", "STANDARD"))
        Next
        Sql("UPDATE s3STAFF SET CANSELL = ? WHERE USERID = ?", "1", s.Main.UserId)
    End Sub

    ' Sales Orders > New Order > Start New: the customer (added in Customers) found and used for the
    ' invoice and the delivery; the order information picked and saved with the customer's reference
    ' (for collection when asked); then two stock items added, 2 BASE600 and 1 WALL500, each typed
    ' and the box left, undrilled. Gives the order screen.
    Private Function KeyOrder(ByVal customer As String, ByVal custRef As String, Optional ByVal collection As Boolean = False) As frmSalesNew
        EnterSelling()
        Dim m = Session.Find(Of frmSalesOrds)(s.OpenBehindGate("Finance", "Sales Orders"))
        s.Boxes.Run(Sub() m.bbiNewOrder.PerformClick())
        Dim f = Session.Find(Of frmSalesNew)(m.xtcSalesOrders.SelectedTabPage)
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrders)   ' (the tab may be open from before)
        s.Boxes.Run(Sub() f.btnStartNew.PerformClick())
        f.txtCustRefNo.Text = customer
        s.Boxes.Run(Sub() f.btnCustRefSearch.PerformClick())
        f.lviewCustDetails.Items.Cast(Of ListViewItem)().Single().Selected = True
        s.Boxes.Run(Sub() f.btnUseCustDetails.PerformClick())
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpDelivery)
        f.txtCustRefDel.Text = customer
        s.Boxes.Run(Sub() f.btnCustRefSearchDel.PerformClick())
        f.lviewDelDetails.Items.Cast(Of ListViewItem)().Single().Selected = True
        s.Boxes.Run(Sub() f.btnUseDelDetails.PerformClick())
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrderInfo)
        For Each b In {f.btnLUSalesPerson, f.btnLUDefRange, f.btnLULevel1, f.btnLULevel2, f.btnLULevel3, f.btnLULevel4, f.btnLUlevel5, f.btnLULevel6, f.btnLULevel7}
            s.Picking(Sub() b.PerformClick())
        Next
        f.txtCustRef.Text = custRef
        f.chkCollection.Checked = collection
        s.Boxes.Run(Sub() f.btnUpdateInfo.PerformClick())
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrderDetails)
        For Each code In {"BASE600", "WALL500"}
            ' (the code typed, the box left: the item is looked up in the order's range and colour)
            f.txtItem.Text = code
            s.Boxes.Run(Sub() GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtItem, {EventArgs.Empty}))
            f.txtQty.Text = If(code = "BASE600", "2", "1")
            f.cboxItemHanding.SelectedItem = "U"
            s.Boxes.Run(Sub() f.btnAddItem.PerformClick())
        Next
        Return f
    End Function

    ' Runs a step that opens the program's list pickers one after another, and in each takes the
    ' row of the next text given (OK); gives what the boxes said meanwhile.
    Private Function Picking(ByVal stepToRun As Action, ParamArray rows() As String) As List(Of String)
        Dim picked As New List(Of frmPicker)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.OfType(Of frmPicker)().Where(Function(x) x.Visible AndAlso Not picked.Contains(x)).ToList()
                                   Dim text = If(picked.Count < rows.Length, rows(picked.Count), "")
                                   picked.Add(d)
                                   For Each item As ListViewItem In d.lvPicker.Items
                                       item.Selected = item.Text = text
                                   Next
                                   d.btOk.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Return s.Saying(stepToRun)
        Finally
            t.Stop()
        End Try
    End Function

    ' A route through the post code AB1 2CD with a van on the day given, as a user keys it: Manage
    ' Routes > Add Route names it with the way points AB1 2CD and AB2 3EF (a new route is for every
    ' order type); Route Schedules schedules it weekly on that day's weekday for that one week; Add
    ' Van adds a van of 20 units; Assign Vans puts the van on the scheduled route. The post codes'
    ' grid references come with the post code list, and the van size with the van sizes kept: no
    ' screen enters them.
    Private Sub EnterRoute(ByVal name As String, ByVal day As Date)
        If CInt(Sql("SELECT COUNT(*) FROM s3UKPOST WHERE PCD = ?", "AB1 2CD").Fields(0).Value) = 0 Then
            Sql("INSERT INTO s3UKPOST (PCD, GRE, GRN, TWN) VALUES (?, ?, ?, ?)", "AB1 2CD", "394000", "806000", "Aberdeen")
            Sql("INSERT INTO s3UKPOST (PCD, GRE, GRN, TWN) VALUES (?, ?, ?, ?)", "AB2 3EF", "395000", "807000", "Aberdeen")
            Sql("INSERT INTO s3DISPVANSIZES (SYSID, vVANSIZE) VALUES (?, ?)", 939040, "7.5 tonne")
        End If
        Dim n = s.Boxes.Said.Count
        Dim m = Session.Find(Of frmDispManageRoutes)(s.OpenBehindGate("Dispatch", "Manage Routes"))
        s.Boxes.Run(Sub() m.bbiAddRoute.PerformClick())
        Dim r = Session.Find(Of frmDispAddRoute)(m.xtcManageRoutes.SelectedTabPage)
        r.txtRouteName.Text = name
        r.txtRouteDesc.Text = "Aberdeen"
        r.cbEnabled.Checked = True
        For Each p In {"AB1 2CD", "AB2 3EF"}
            r.txtWayCode.Text = p
            r.txtWayPointDist.Text = "10"
            s.Boxes.Run(Sub() r.btnAddPoint.PerformClick())
        Next
        s.Boxes.Run(Sub() r.btnSaveRoute.PerformClick())
        Dim sched = Session.Find(Of frmDispSched)(s.OpenBehindGate("Dispatch", "Route Schedules"))
        s.Boxes.Run(Sub() sched.btnRefreshRoutes.PerformClick())   ' (the tab may be open from before)
        sched.lviewRoutes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = name).Selected = True
        sched.rbWeekly.Checked = True
        sched.dtpStartDate.Value = day
        sched.dtpEndDate.Value = day.AddDays(6)
        DirectCast(sched.Controls.Find("chkbox" & day.DayOfWeek.ToString().Substring(0, 3), True).Single(), CheckBox).Checked = True
        s.Boxes.Run(Sub() sched.btnSaveSched.PerformClick())
        m = Session.Find(Of frmDispManageRoutes)(s.OpenBehindGate("Dispatch", "Manage Routes"))
        s.Boxes.Run(Sub() m.bbiAddVan.PerformClick())
        Dim v = Session.Find(Of frmDispAddVan)(m.xtcManageRoutes.SelectedTabPage)
        v.txtVanName.Text = name & " van"
        v.cboxVanSize.SelectedIndex = 0
        v.txtVanDistance.Text = "100"
        v.txtVanCapacity.Text = "20"
        s.Boxes.Run(Sub() v.btnSaveVan.PerformClick())
        s.Boxes.Run(Sub() m.bbiAssignVans.PerformClick())
        Dim a = Session.Find(Of frmDispAssignVan)(m.xtcManageRoutes.SelectedTabPage)
        a.dtpTo.Value = day
        s.Boxes.Run(Sub() a.btnRefreshVans.PerformClick())
        s.Boxes.Run(Sub() a.btnRefreshSchedRoutes.PerformClick())
        s.Boxes.Run(Sub() a.lviewVans.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = name & " van").Selected = True)
        s.Boxes.Run(Sub() a.lviewScheduledRoutes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = name).Selected = True)
        s.Boxes.Run(Sub() a.btnAssignVan.PerformClick())
        Assert.Equal({"Are you sure you want to Save this Route?", "The Route has been Saved.", "Save this Route Schedule?", "The Route Schedule has been Saved.",
                      "Save the Van Details?", "The Van details have been Saved.", "Assign Van '" & name & " van' to the 1 Selected Scheduled Routes?", "The Van was Assigned to the Selected Routes."},
                     s.Boxes.Said.Skip(n))
    End Sub

    ' Sales Orders > New Order keys an order for the customer added in Customers (as above); it is
    ' listed as an enquiry. With a route keyed for its post code four weeks ahead, the order status
    ' "..." (Live Order) makes it live on the delivery date picked from that route's, the order
    ' progress "..." (Despatched) marks it despatched, and Invoices lists it for that delivery date
    ' and shows its invoice.
    <Fact>
    Public Sub SalesOrdersKeysANewOrderThatIsInvoiced()
        NewCustomer("Hart Homes")
        Dim day = Today.AddDays(28)
        EnterRoute("Granite", day)
        Dim n = s.Boxes.Said.Count
        Dim f = KeyOrder("Hart Homes", "Kitchen 1")
        Dim ord = CInt(f.lblORDERNO.Text.Substring(2))
        Assert.Equal({"All current Information will be cleared. Make sure you have Saved any changes." & vbNewLine & "Continue and Start a New Order?",
                      "Update the Order Information?", "Order Information Updated."}, s.Boxes.Said.Skip(n))
        Dim cust = CStr(Sql("SELECT SYSID FROM s3CUSTOMER WHERE NAME = ?", "Hart Homes").Fields(0).Value)
        Dim rs = Sql("SELECT o.CUSTID, o.DELID, o.SALESOUTLET, i.sCUSTREF, i.sDEFRANGE, t.sLEVEL1 FROM s3ORDERS o JOIN s3ORDERINFO i ON i.sORDERID = o.SYSID JOIN s3ORDERTYPE t ON t.sORDID = o.SYSID WHERE o.SYSID = ?", ord)
        Assert.Equal({cust, cust, "930007", "Kitchen 1", "930004", "1"}, Enumerable.Range(0, 6).Select(Function(i) CStr(rs.Fields(i).Value)))
        rs = Sql("SELECT sITEM, sQTY, sRANGE, sCARCASS, sLIST FROM s3ORDERDETAIL WHERE sORDERID = ? ORDER BY sITEM", ord)
        Assert.Equal({"930002", "2", "930004", "930005", "100"}, Enumerable.Range(0, 5).Select(Function(i) CStr(rs.Fields(i).Value)))
        rs.MoveNext()
        Assert.Equal({"930003", "1"}, Enumerable.Range(0, 2).Select(Function(i) CStr(rs.Fields(i).Value)))
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrders)
        s.Boxes.Run(Sub() f.btnRefreshSOrds.PerformClick())
        Dim row = f.dgOrders.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ord)
        Assert.Equal({"Showroom", "Hart Homes", "Enquiry", "Enquiry", "3"}, {CStr(row.Cells(1).Value), CStr(row.Cells(2).Value), CStr(row.Cells(6).Value), CStr(row.Cells(7).Value), CStr(row.Cells(8).Value)})
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpPricing)
        Assert.Empty(Picking(Sub() f.btnLUOrderStatus.PerformClick(), "Live Order", day.ToString("dddd dd MMMM yyyy")))
        Assert.Equal({"Live Order", "Amend Over"}, {f.txtOrdStatus.Text, f.txtOrdProgress.Text})
        rs = Sql("SELECT o.ORDSTATUS, t.rROUTENAME, i.sACTDATE, d.dDATE FROM s3ORDERS o JOIN s3ORDERINFO i ON i.sORDERID = o.SYSID JOIN s3ORDERSCHEDROUTES r ON r.oORDERID = o.SYSID " &
                 "JOIN s3DISPSCHEDULEDROUTES d ON d.SYSID = r.oSCHEDROUTEID JOIN s3DISPROUTESCHEDID c ON c.SYSID = d.dROUTEID JOIN s3DISPROUTES t ON t.SYSID = c.sSCHEDID WHERE o.SYSID = ?", ord)
        Assert.Equal({s3GBCode.cnstLIVEORDER, "Granite"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
        Assert.Equal({day, day}, {CDate(rs.Fields(2).Value), CDate(rs.Fields(3).Value)})
        Assert.Empty(Picking(Sub() f.btnLUOrderProgress.PerformClick(), "Despatched"))
        Assert.Equal(s3GBCode.cnstDESPATCHED, CStr(Sql("SELECT ORDPROGRESS FROM s3ORDERS WHERE SYSID = ?", ord).Fields(0).Value))
        EnterReport(939020, "INVOICE")
        Dim inv = Session.Find(Of frmInvoices)(s.OpenBehindGate("Finance", "Invoices"))
        inv.dtpTo.Value = day
        inv.dtpFrom.Value = day
        s.Boxes.Run(Sub() inv.btnRefresh.PerformClick())
        Dim node = inv.tvOrds.Nodes.Cast(Of TreeNode)().Single(Function(t) CStr(t.Tag) = ord.ToString())
        Assert.Equal("SO" & ord & " | Hart Homes | Showroom (Live Order,Despatched)", node.Text)
        inv.tvOrds.SelectedNode = node
        s.Boxes.Run(Sub() inv.btnShowInv.PerformClick())
        Assert.StartsWith("{s3ORDERS.SYSID} = " & ord & " ", Session.Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(inv.tcInvoice.SelectedTab).SelectionFormula)
    End Sub

    ' Purchasing > Cost Centres: a new cost centre is added (one of a code in use is refused) and
    ' assigned to the buyer picked in the staff list.
    <Fact>
    Public Sub CostCentresAddsACostCentreAndAssignsItToTheBuyer()
        EnterPurchasing()
        AsBuyer(Sub()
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
                    Dim rs = Sql("SELECT c.DESCRIPTION, c.bENABLED FROM s3COSTCENTREUSERS u JOIN s3COSTCENTRES c ON c.SYSID = u.cCOSTCENTREID WHERE c.CODE = ? AND u.cUSERID = ?", "WKS", s.Main.UserId)
                    Assert.Equal({"Workshop", "True"}, {CStr(rs.Fields(0).Value), CStr(rs.Fields(1).Value)})
                End Sub)
    End Sub

    ' Purchasing > Old PO Collation for History lists the live order delivered today; a click on it
    ' shows its order levels and outlet, and its three lines (the bought-in hinges among them).
    <Fact>
    Public Sub OldPOCollationShowsAnOrdersLines()
        EnterPurchasing()
        EnterCustomer(942000, "Moor Homes")
        Dim ord = EnterOrder(942010, 942000, CInt(s3GBCode.cnstAWAITDEL))
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sRANGE, sCARCASS, sHANDING, sLIST) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", ord + 3, ord, 934008, 6, 930004, 930005, 930006, 4)
        Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", ord + 4, ord, 1, 1)
        AsBuyer(Sub()
                    Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
                    s.Boxes.Run(Sub() menu.bbiOldPOColl.PerformClick())
                    Dim f = Session.Find(Of frmPOCollation)(menu.xtcPurchasing.SelectedTabPage)
                    Dim n = s.Boxes.Said.Count
                    f.dtpFrom.Value = Today
                    f.dtpTo.Value = Today
                    s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
                    Dim item = f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO942010")
                    item.Selected = True
                    ' (a left click on the order)
                    GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lviewFactOrders, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
                    s.Boxes.Run(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.lviewFactOrders, {EventArgs.Empty}))
                    Assert.Empty(s.Boxes.Said.Skip(n))
                    Assert.Equal("Items for SO942010", f.tcFactOrders.SelectedTab.Text)
                    Assert.Equal({"1.KITCHEN 2. 3.NORMAL 4. 5. 6. 7.", "Showroom"}, {f.txtOrderLevels.Text, f.lblOutlet.Text})
                    Assert.Equal({"1 WALL500", "2 BASE600", "6 HINGE1"}, f.lviewItems.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & i.SubItems(1).Text).OrderBy(Function(t) t))
                End Sub)
    End Sub

    ' Route Schedules: the route picked is scheduled weekly on a day for four weeks (confirmed); with
    ' no day ticked the program says so.
    <Fact>
    Public Sub RouteSchedulesSchedulesARouteWeekly()
        Sql("INSERT INTO s3DISPROUTES (SYSID, rROUTENAME, rROUTEDESC, rENABLED, rHIDE, rFORCE, rADDBY, rADATETIME) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            938020, "South", "Exeter", "True", "False", "False", s.Main.UserId, Now.ToString("MM/dd/yyyy HH:mm"))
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
        Dim rs = Sql("SELECT COUNT(*) FROM s3DISPSCHEDULEDROUTES d JOIN s3DISPROUTESCHEDID i ON i.SYSID = d.dROUTEID WHERE i.sSCHEDID = ?", 938020)
        Assert.Equal("4", CStr(rs.Fields(0).Value))
    End Sub
End Class
