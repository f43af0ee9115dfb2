Imports System.Reflection
Imports DevExpress.XtraNavBar
Imports Xunit.Abstractions

' Jobs of the Finance group, the Purchasing menu and the Dispatch group (see ../shared/notes/jobs.md),
' each opened by clicking its link behind the trial's gate, on data a user enters.
<Collection("Helpdesk")>
Public Class FinanceJobs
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

    ' Clicks a link of a group the trial hides: the group becomes the active one, as its header's
    ' click makes it, and the link is clicked.
    Private Function Open(ByVal group As String, ByVal item As String) As DevExpress.XtraTab.XtraTabPage
        Dim g = s.Main.nbcMain.Groups.Cast(Of NavBarGroup)().Single(Function(x) x.Caption = group)
        Dim link = g.ItemLinks.Cast(Of NavBarItemLink)().Single(Function(l) l.Caption = item)
        s.Main.nbcMain.ActiveGroup = g
        Dim onClicked = GetType(NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() onClicked.Invoke(s.Main.nbcMain, {link}))
        Return s.Main.xtcMain.SelectedTabPage
    End Function

    ' The look-ups a user keeps before selling: a stock type, two stock items, a range, a colour, a
    ' handing, a sales outlet; then a customer with an invoice address, as their screens write them.
    Private Shared seeded As Boolean
    Private Sub EnterStock()
        If seeded Then Return
        seeded = True
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 910001, "1", "Cabinets")
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE) VALUES (?, ?, ?, ?, ?, ?)", 910002, 910002, "BASE600", "Base unit 600", "Base 600", 910001)
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sDESCRIPTION, sSHORTDESC, sSTOCKTYPE) VALUES (?, ?, ?, ?, ?, ?)", 910003, 910003, "WALL500", "Wall unit 500", "Wall 500", 910001)
        Sql("INSERT INTO s3RANGES (SYSID, rRANGENAME, rOURCODE) VALUES (?, ?, ?)", 910004, "Shaker", "SHK")
        Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION) VALUES (?, ?, ?, ?)", 910005, "Ivory", "IV", "Ivory")
        Sql("INSERT INTO s3ORDERHANDING (SYSID, hCODE, hDESCRIPTION) VALUES (?, ?, ?)", 910006, "L", "Left")
        Sql("INSERT INTO s3SALESOUTLETS (SYSID, NAME, ACCOUNTNO, CUSTOMERNO) VALUES (?, ?, ?, ?)", 910007, "Showroom", "SHOW1", 1)
        ' (the order screen sets its VAT boxes to the fourth rate: a reduced and an exempt rate joined
        ' the standard and zero rates in Currency/VAT Maint.)
        Sql("INSERT INTO s3EXTERNAL (SYSID, eCODE, eVALUE, eDESCRIPTION, eINDEX, eDEFRATE) VALUES (?, ?, ?, ?, ?, ?)", 910008, "R", 5, "Reduced Rate", 3, "False")
        Sql("INSERT INTO s3EXTERNAL (SYSID, eCODE, eVALUE, eDESCRIPTION, eINDEX, eDEFRATE) VALUES (?, ?, ?, ?, ?, ?)", 910009, "E", 0, "Exempt", 4, "False")
    End Sub

    Private Sub EnterCustomer(ByVal id As Integer, ByVal name As String)
        Sql("INSERT INTO s3CUSTOMER (SYSID, CUSTOMERNO, NAME, ACCOUNTNO, VATABLE, ADDEDBY, LASTUPDBY, ADATETIME, LDATETIME) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id, id, name, "ACC" & id, "True", s.Main.UserId, s.Main.UserId, Now.ToString("MM/dd/yyyy HH:mm"), Now.ToString("MM/dd/yyyy HH:mm"))
        Sql("INSERT INTO s3CUSTOMERADDRESSES (SYSID, CUSTOMERID, ADDRESS1, POSTCODE, INVOICE, DELIVERY, HEADOFFICE) VALUES (?, ?, ?, ?, ?, ?, ?)",
            id + 1, id, "1 Mill Lane", "AB1 2CD", "Y", "Y", "Y")
    End Sub

    ' A live sales order of two lines, as the order screens leave it once despatched: its header,
    ' its information row and its lines (qty, item, range, colour, handing, net price).
    Private Function EnterOrder(ByVal id As Integer, ByVal cust As Integer, ByVal progress As Integer, Optional ByVal collection As Boolean = False) As Integer
        EnterStock()
        Dim today = Now.ToString("MM/dd/yyyy")
        Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, SALESOUTLET, INVOICED, LASTUPDATE, LASTUSER, LASTTIME) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id, cust, s.Main.UserId, today, s3GBCode.cnstLIVEORDER, progress, 910007, "False", today, s.Main.UserId, Now.ToString("MM/dd/yyyy HH:mm"))
        Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sACTDATE, sCUSTREF, sCOLLECTION, sDEFRANGE, sDEFCARC, sUSERADD, sUSERDATE) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id, id, today, "Kitchen " & id, If(collection, "True", "False"), 910004, 910005, s.Main.UserId, today)
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sRANGE, sCARCASS, sHANDING, sLIST, sTotalDisc) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id + 1, id, 910002, 2, 910004, 910005, 910006, 150, 120)
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sRANGE, sCARCASS, sHANDING, sLIST, sTotalDisc) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            id + 2, id, 910003, 1, 910004, 910005, 910006, 90, 80)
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
        EnterCustomer(911000, "Acme Kitchens")
        Dim ord = EnterOrder(911010, 911000, CInt(s3GBCode.cnstDESPATCHED))
        EnterReport(911020, "INVOICE")
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmInvoices)(Open("Finance", "Invoices"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim node = f.tvOrds.Nodes.Cast(Of TreeNode)().Single(Function(t) CStr(t.Tag) = ord.ToString())
        Assert.Equal("SO911010 | Acme Kitchens | Showroom (Live Order,Despatched)", node.Text)
        f.tvOrds.SelectedNode = node
        s.Boxes.Run(Sub() f.btnShowInv.PerformClick())
        Assert.Equal("Single Inv SO911010 ", f.tcInvoice.SelectedTab.Text)
        Dim viewer = Session.Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(f.tcInvoice.SelectedTab)
        Assert.StartsWith("{s3ORDERS.SYSID} = 911010 ", viewer.SelectionFormula)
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

    ' Credit Notes lists the collected order; Adjustments shows its two lines; a credit on one line
    ' is saved and listed; a second on the same line, and one of no value, are refused.
    <Fact>
    Public Sub CreditNotesCreditsALine()
        EnterCustomer(912000, "Bell Interiors")
        Dim ord = EnterOrder(912010, 912000, CInt(s3GBCode.cnstDESPATCHED), collection:=True)
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmCredit)(Open("Finance", "Credit Notes"))
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim item = f.lvOrders.Items.Cast(Of ListViewItem)().Single(Function(i) CStr(i.Tag) = ord.ToString())
        Assert.Equal("Bell Interiors", item.SubItems(1).Text)
        item.Selected = True
        s.Boxes.Run(Sub() f.btnAdjustments.PerformClick())
        Assert.Equal("Bell Interiors", f.txtCustName.Text)
        Assert.Equal({"BASE600", "WALL500"}, f.lvItems.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        Assert.Equal("240", f.lvItems.Items(0).SubItems(6).Text)
        f.lvItems.Items(1).Selected = True
        f.txtAdjustment.Text = ""
        s.Boxes.Run(Sub() f.btnAddNew.PerformClick())
        Assert.Equal("You must enter a New Credit Value before Adding.", s.Boxes.Said.Last())
        f.txtAdjustment.Text = "30"
        f.txtDesc.Text = "Door scratched"
        s.Boxes.Run(Sub() f.btnAddNew.PerformClick())
        Assert.Equal("Adjustments (1)", f.lblCreditHead.Text)
        Assert.Equal({"30", "Door scratched"}, {f.lvAdjustments.Items(0).Text, f.lvAdjustments.Items(0).SubItems(1).Text})
        Dim rs = Sql("SELECT cCREDIT, cITEMID, cUSERID FROM s3CREDITADJUSTMENTS WHERE cORDERNO = ?", ord)
        Assert.Equal({"30", (ord + 2).ToString(), s.Main.UserId.ToString()}, Enumerable.Range(0, 3).Select(Function(i) CStr(rs.Fields(i).Value)))
        s.Boxes.Run(Sub() f.btnAddNew.PerformClick())
        Assert.Equal("Cannot Add the New Credit Adjustment value as there is already one Assigned to this item.", s.Boxes.Said.Last())
    End Sub

    ' Manage Routes > Add Route: a route named, with a start and an end way point (grid references),
    ' is saved and listed; a route of no name, and one of the same name, are refused.
    <Fact>
    Public Sub ManageRoutesAddsARoute()
        Dim m = Session.Find(Of frmDispManageRoutes)(Open("Dispatch", "Manage Routes"))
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
        EnterCustomer(913000, "Cole Homes")
        Dim ord = EnterOrder(913010, 913000, CInt(s3GBCode.cnstONORDER))
        Dim m = Session.Find(Of frmSalesOrds)(Open("Finance", "Sales Orders"))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() m.bbiNewOrder.PerformClick())
        Assert.Equal("New/Amend Sales Orders", m.xtcSalesOrders.SelectedTabPage.Text)
        Dim f = Session.Find(Of frmSalesNew)(m.xtcSalesOrders.SelectedTabPage)
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim row = f.dgOrders.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = ord)
        Assert.Equal({"Showroom", "Cole Homes"}, {CStr(row.Cells(1).Value), CStr(row.Cells(2).Value)})
        Assert.Equal({"Live Order", "On Order", "3"}, {CStr(row.Cells(6).Value), CStr(row.Cells(7).Value), CStr(row.Cells(8).Value)})
        f.dgOrders.ClearSelection()
        row.Selected = True
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.dgOrders, {EventArgs.Empty}))
        Assert.Equal("SO913010", f.lblORDERNO.Text)
        Dim lines = f.lviewItems.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(x) x.Text))).ToList()
        Assert.Equal({"All current Information will be cleared. Make sure you have Saved any changes." & vbNewLine & "Continue and View/Amend this Order?"}, s.Boxes.Said.Skip(n))
        Assert.Equal(2, lines.Count)
        Assert.Contains("|2|BASE600|", lines(0))
        Assert.Contains("|1|WALL500|", lines(1))
    End Sub

End Class
