Imports System.Reflection

' The stored procedures of the program's database scripts, run as the program runs them: EXEC name with
' ? parameters on an OleDb adapter (Stock Take) and on an ADODB command (Goods In), EXEC name with its
' arguments written in (costing a stock item) and a command of the procedure's name alone (Machine Management).
Public Class StoredProcedures
    Implements IClassFixture(Of HelpdeskSession)
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    ' A cabinet (CAB-1) of two made-in sides (SIDE-1, 500 x 400, cut from a 2000 x 1000 board BOARD-OAK
    ' in colour 910120, which costs 30 or 50 by range) and one bought-in hinge (HINGE-1, 4 or 6 by
    ' range). The four items are added on Stock Records (the made-in ones ticked so) and the cabinet's
    ' bill of materials keyed on its BOM tab, so that each part keeps the line of itself that a new
    ' item gets and the cabinet's own line gives way to its parts. Gives the cabinet's stock id.
    Private Function Cabinet() As Integer
        Dim id = Function(code As String) CInt(s.Sql("SELECT sSTOCKID AS ID FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", code).Fields("ID").Value)
        If CInt(s.Sql("SELECT COUNT(*) AS N FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", "CAB-1").Fields("N").Value) > 0 Then Return id("CAB-1")
        Dim f = Session.Find(Of frmStockRecords)(s.OpenBehindGate("Stock & M.R.P", "Stock Records"))
        Session.Reveal(f.btEdit)
        s.Boxes.Run(Sub() f.btEdit.PerformClick())
        For Each d In {({"CAB-1", True}), ({"SIDE-1", True}), ({"HINGE-1", False}), ({"BOARD-OAK", False})}
            f.tbNewItem.Text = CStr(d(0))
            s.Boxes.Run(Sub() f.btAddNewItem.PerformClick())
            If CBool(d(1)) Then
                Session.Reveal(f.chkboxMadeIn)
                s.Boxes.Run(Sub() GetType(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.chkboxMadeIn, {EventArgs.Empty}))
            End If
        Next
        f.chkUnpublish.Checked = True   ' (new items are unpublished)
        f.tbCode.Text = "CAB-1"
        s.Boxes.Run(Sub() f.bCodeSearch.PerformClick())
        Session.Reveal(f.tbAddCode)
        For Each part In {({"SIDE-1", "2"}), ({"HINGE-1", "1"})}
            f.tbAddCode.Text = part(0)
            f.tbQTY.Text = part(1)
            s.Boxes.Run(Sub() GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.cbHand, {EventArgs.Empty}))
            f.cbHand.SelectedItem = "Unhanded"
            s.Boxes.Run(Sub() f.btAddSubFromCode.PerformClick())
        Next
        Assert.Equal("CAB-1", f.lProductCode.Text)
        s.Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX, sY, sZ, sMATERIALTYPE) VALUES (?, ?, ?, ?, ?, ?)", 910150, id("SIDE-1"), 500, 400, 18, 910110)
        s.Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX, sY, sZ, sMATERIALTYPE) VALUES (?, ?, ?, ?, ?, ?)", 910151, id("BOARD-OAK"), 2000, 1000, 18, 910110)
        s.Sql("INSERT INTO s3STOCKCOLMATMATCHES (SYSID, cCOLOURID, cMATTYPE, cPRODSYS) VALUES (?, ?, ?, ?)", 910160, 910120, 910110, id("BOARD-OAK"))
        For Each c In {({910170, id("BOARD-OAK"), 30}), ({910171, id("BOARD-OAK"), 50}), ({910172, id("HINGE-1"), 4}), ({910173, id("HINGE-1"), 6})}
            s.Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sSTOCKID, sRANGEID, sCOSTPRICE) VALUES (?, ?, ?, ?)", c(0), c(1), c(0), c(2))
        Next
        s.Sql("INSERT INTO s3STOCKCOLOURS (SYSID, sCOLOURID, sSTOCKID) VALUES (?, ?, ?)", 910130, 910120, id("CAB-1"))
        Return id("CAB-1")
    End Function

    ' Stock Take lists what each location holds (EXEC s3GETSTOCKTAKE ?, ?), publishes it as a take and
    ' loads that take back by its name and date (EXEC s3RETURNSTOCKTAKE1 ?, ?).
    <Fact>
    Public Sub StockTakeListsPublishesAndLoadsATake()
        s.Sql("INSERT INTO s3STOCKLOCATIONS (SYSID, BASE, ROW, RACK, BAY) VALUES (?, ?, ?, ?, ?)", 910001, "MAIN", 1, "A", "2")
        s.Sql("INSERT INTO s3COLOURS (SYSID, cNAME) VALUES (?, ?)", 910002, "Oak")
        s.Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sMADEIN) VALUES (?, ?, ?, ?, ?)", 910003, 910003, "DOOR-1", "Oak door", "True")
        s.Sql("INSERT INTO s3STOCKLOCLEVEL (SYSID, sSTOCKID, sCOLOURID, sLOCATIONID, sNOATLOCATION) VALUES (?, ?, ?, ?, ?)", 910004, 910003, 910002, 910001, 5)
        Dim f = Session.Find(Of frmStockTake)(s.OpenBehindGate("Stock & M.R.P", "Stock Take"))
        f.tcStockTake.SelectedTab = f.tbCreate
        f.tbName.Text = "Year end"
        f.cbTakeType.SelectedItem = "Stock"
        f.cbLocations.SelectedItem = "MAIN"
        Dim said = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btList.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(said))
        Dim listed = DirectCast(f.dgvStockList.DataSource, DataTable)
        Assert.Equal(1, listed.Rows.Count)
        Assert.Equal("DOOR-1", CStr(listed.Rows(0)("Our Code")))
        Assert.Equal("Oak", CStr(listed.Rows(0)("Colour")))
        Assert.Equal(5, CInt(listed.Rows(0)(9)))   ' expected
        Assert.Equal(910001, CInt(listed.Rows(0)(11)))   ' location
        Assert.Equal(910004, CInt(listed.Rows(0)(12)))   ' its level at the location

        s.Boxes.Run(Sub() f.bPublish.PerformClick())
        Assert.Equal("Successfully published stock take", s.Boxes.Said.Last())
        Dim takeId = CInt(listed.Rows(0)(14))
        Assert.Equal("Year end", CStr(s.Sql("SELECT sTAKENAME FROM s3STOCKTAKE WHERE SYSID = ?", takeId).Fields("sTAKENAME").Value))

        f.dtLoadDate.Value = Today
        f.dtFromDate.Value = Today
        s.Boxes.Run(Sub() GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.tbLoadName, {EventArgs.Empty}))
        Assert.Equal({"Year end"}, f.tbLoadName.Items.Cast(Of String)())
        f.tbLoadName.SelectedIndex = 0
        s.Boxes.Run(Sub() f.btLoad.PerformClick())
        Dim row = f.dgvStockList.Rows(0)
        Assert.Equal(1, f.dgvStockList.Rows.Count)
        Assert.Equal("DOOR-1", CStr(row.Cells("Our Code").Value))
        Assert.Equal(5, CInt(row.Cells(6).Value))   ' expected
        Assert.True(IsDBNull(row.Cells(7).Value))   ' not counted yet
        Assert.Equal(910001, CInt(row.Cells(9).Value))   ' location
        Assert.Equal(910002, CInt(row.Cells(10).Value))   ' colour
        Assert.Equal("M", CStr(row.Cells(11).Value))
        Assert.Equal(910003, CInt(row.Cells(12).Value))   ' stock item
        Assert.Equal(CInt(s.Sql("SELECT SYSID FROM s3STOCKTAKEDETAIL WHERE sTAKEID = ?", takeId).Fields("SYSID").Value), CInt(row.Cells(13).Value))
    End Sub

    ' Goods In lists the lines of the orders a delivery note brings in (EXEC s3GETGRN ? on an ADODB command).
    <Fact>
    Public Sub GoodsInListsTheDeliveryNotesOrderLines()
        s.Sql("INSERT INTO s3POMAIN (SYSID, pPONO, pSUPPNAME) VALUES (?, ?, ?)", 920001, 5001, 1)
        s.Sql("INSERT INTO s3POLINE (SYSID, pPONO, pCODE, pDESC, pQTY, pQTYREC, pEJOBNO, pLASTUPDBY, pLASTUPDDATE) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            920002, 5001, "HG-35", "Soft close hinge", 10, 4, "7001", s.Main.UserId, Today.ToString("MM/dd/yyyy"))
        s.Sql("INSERT INTO s3DISPATCHNOTEPOS (SYSID, DISPNOTEID, POID) VALUES (?, ?, ?)", 920003, 920004, 920001)
        Dim f = Session.Find(Of frmGoodsIn)(s.OpenBehindGate("Goods In", "Delivery Notes"))
        f.tbGRNID.Text = "920004"
        s.Boxes.Run(Sub() f.tcGoodsIn.SelectedTab = f.tpUpdate)
        Assert.Equal(1, f.lvUpdate.Items.Count)
        Dim line = f.lvUpdate.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(i) i.Text).ToList()
        Assert.Equal({"5001", "HG-35", "Soft close hinge", "10", "4", "920002", "7001", "System Administrator"}, line.Take(8))
    End Sub

    ' Costing a stock item adds, for each colour, the cost of each made-in part cut from its board in
    ' that colour (exec [agGETMADEIN...] part, colour) and of each bought-in part by its ranges
    ' (exec [agGETRANGE...] part): average, best or worst.
    <Fact>
    Public Sub CostingAddsThePartsCostsByColour()
        Dim cabinet = Me.Cabinet()
        ' (the Stock Records screen that holds this costing does not open here once a stock item exists:
        ' frmStockRecords.UpdateUserInfo closes a closed recordset; so its form is made as the screen makes it)
        Dim f As New frmStockRecords With {.myDad = s.Main, .myMum = s.Main}
        Dim cost = Function(type As String) As Double
                       s.Boxes.Run(Sub() f.getCosting2(CStr(cabinet), type))
                       Dim r = s.Sql("SELECT sCOST, sCOSTTYPE FROM s3STOCKCOLOURS WHERE SYSID = ?", 910130)
                       Assert.Equal(type, CStr(r.Fields("sCOSTTYPE").Value))
                       Return CDbl(r.Fields("sCOST").Value)
                   End Function
        ' sides: 500 x 400 of a 2000 x 1000 board, a tenth of its cost, twice; hinge: its range's cost
        Assert.Equal(2 * 4.0 + 5, cost("Average"))
        Assert.Equal(2 * 3.0 + 4, cost("Best"))
        Assert.Equal(2 * 5.0 + 6, cost("Worst"))
    End Sub

    ' Machine Management works out a machine's daily parts from its weekly capacity and the average
    ' number of parts in a product's bill of materials (the command "s3SPAVGPARTS").
    <Fact>
    Public Sub MachineManagementCalculatesDailyPartsFromTheAverageParts()
        Cabinet()
        Dim f = Session.Find(Of frmMachineManagement)(s.OpenBehindGate("Manufacturing", "Machine Management"))
        f.TxtCapacity.Text = "10"
        s.Boxes.Run(Sub() f.BtnCalculate.PerformClick())
        Assert.Equal("3", f.TxtPPU.Text)
        Assert.Equal("6", f.txtMon.Text)   ' 10 x 3 over 5 days
    End Sub
End Class
