Imports System.Reflection
Imports DevExpress.XtraNavBar

' Jobs of the Stock & M.R.P and Goods In groups (see ../shared/notes/jobs.md), each opened behind the
' trial's licence gate by clicking its link as a user does, on data the tests enter.
<TestCaseOrderer("BELLEROPHON.StockTransactionsLast", "BELLEROPHON.Tests")>
Public Class StockJobs
    Implements IClassFixture(Of HelpdeskSession)
    Private Const Stock As String = "Stock & M.R.P"
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    ' A user's click on a check box of the program (the box inside the editor).
    Private Sub Tick(ByVal c As DevExpress.XtraEditors.CheckEdit)
        Dim box = c.Controls.OfType(Of CheckBox)().Single()
        s.Boxes.Run(Sub() GetType(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty}))
    End Sub

    ' A supplier saved through Suppliers (its name, code and first address line). Gives its id.
    Private Function Supplier(ByVal code As String, ByVal name As String) As String
        Dim f = Session.Find(Of frmSupps)(s.OpenFresh(Stock, "Suppliers"))
        s.Boxes.Run(Sub() f.btnReset.PerformClick())
        f.txtSuppName.Text = name
        f.txtSuppCode.Text = code
        f.txtAdd1.Text = "1 Mill Lane"
        Assert.Equal({"Save the New Supplier Details?"}, s.Saying(Sub() f.btnAddNew.PerformClick()))
        Return s.Scalar("SELECT SYSID FROM s3SUPPLIERS WHERE sCODE = ?", code)
    End Function

    ' A supplier tagged against an item's range on the Stock Records Ranges tab (the item's first, so
    ' its default), with the supplier's code and description for it and, where given, its retail and
    ' commercial costs. Gives the screen.
    Private Function StockSupplier(ByVal code As String, ByVal range As String, ByVal supplierName As String, ByVal suppCode As String, ByVal suppDesc As String, Optional ByVal retail As String = Nothing, Optional ByVal commercial As String = Nothing) As frmStockRecords
        Dim f = FindItem(code)
        Session.Reveal(f.lvRanges)
        s.Boxes.Run(Sub() f.lvRanges.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = range).Selected = True)
        Assert.Empty(s.PickingRow(supplierName, Sub() f.btGetSuppliers.PerformClick()))
        s.Boxes.Run(Sub() f.lvSupps.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = supplierName).Selected = True)
        f.tbNewSuppCode.Text = suppCode
        f.tbNewSuppDesc.Text = suppDesc
        Assert.Equal({"Are you sure you want to Add the New Code Details?", "The New Code was Added."}, s.Clicking(f.btAddNewCode))
        If retail IsNot Nothing Then
            s.Boxes.Run(Sub() f.lvSupplierPrices.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = suppCode).Selected = True)
            Edit(f, f.lRetCost, retail)
            Edit(f, f.lCommCost, commercial)
        End If
        Return f
    End Function

    ' A purchase order of qty of an item (found by our code; the supplier's code for it entered on Stock
    ' Records), keyed in Purchasing > New/Amend PO's to the supplier with the supplier's reference and
    ' tomorrow as the date wanted (it refuses a day already past), authorised (Purchase Management,
    ' Authorise PO's), then ordered as My PO's Order marks an order, its lines and the range's stock on
    ' order (ordering needs a printer, a mail server or a fax, which this machine has none of). What
    ' the screen needs of its buyer is entered as the Finance tests enter it (EnterBuyer). Gives the
    ' order's number.
    Private Function PurchaseOrder(ByVal supplierName As String, ByVal code As String, ByVal qty As Integer, ByVal suppRef As String) As String
        EnterStockRoom()
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenFresh("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiNewAmend.PerformClick())
        Dim f = Session.Find(Of frmPONew)(menu.xtcPurchasing.SelectedTabPage)
        f.cboxSuppName.SelectedItem = supplierName
        f.cboxCustName.SelectedItem = "Stock Room"
        f.txtCode.Text = code
        f.txtQty.Text = CStr(qty)
        f.txtCostCentre.Text = "GEN"
        f.txtAccCode.Text = "4000"
        f.cboxEmpName.SelectedIndex = 0
        Assert.Empty(s.Saying(Sub() f.btnAddItem.PerformClick()))
        f.txtSuppRef.Text = suppRef
        f.chkReqDelDate.Checked = True
        f.dtpReqDelDate.Value = Today.AddDays(1)
        Dim said = s.Saying(Sub() f.btnSavePO.PerformClick())
        Dim no = s.Scalar("SELECT MAX(pPONO) FROM s3POMAIN WHERE pSUPPREF = ?", suppRef)
        Assert.Equal({"Save this New Purchase Order?", "P.O. No " & no & " Saved and waiting for Authorisation."}, said)
        ' authorised: the buyer made an authoriser in Purchase Management (once), then Authorise
        ' PO's, in edit mode (two letters of the password), authorises the order's line
        s.Boxes.Run(Sub() menu.bbiPurchManage.PerformClick())
        Dim pm = Session.Find(Of frmPOManage)(menu.xtcPurchasing.SelectedTabPage)
        s.Boxes.Run(Sub() pm.btnRefresh.PerformClick())
        Dim user = s.Main.UserId.ToString()
        If Enumerable.Range(0, pm.gvAuthUsers.RowCount).All(Function(i) CStr(pm.gvAuthUsers.GetRowCellValue(i, "USERID")) <> user) Then
            s.Boxes.Run(Sub() pm.gvStaff.FocusedRowHandle = Enumerable.Range(0, pm.gvStaff.RowCount).Single(Function(i) CStr(pm.gvStaff.GetRowCellValue(i, "USERID")) = user))
            Assert.Equal({"Add this staff member as an authorisation user?"}, s.Saying(Sub() pm.btnAddAuth.PerformClick()))
        End If
        s.Boxes.Run(Sub() menu.bbiAuth.PerformClick())
        Dim a = Session.Find(Of frmPOAuth)(menu.xtcPurchasing.SelectedTabPage)
        Dim order = a.lviewPOList.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = no)
        Session.Invoke(a.lviewPOList, "OnGotFocus", EventArgs.Empty)   ' (the user clicks into the list)
        s.Boxes.Run(Sub() order.Selected = True)
        Session.Invoke(a.lviewPOList, "OnLostFocus", EventArgs.Empty)
        a.txtPass1.Text = Mid(LoginTests.FirstPassword, CInt(a.lblLetter1.Text), 1)
        a.txtPass2.Text = Mid(LoginTests.FirstPassword, CInt(a.lblLetter2.Text), 1)
        Assert.Empty(s.Saying(Sub() a.btnEditMode.PerformClick()))
        s.Boxes.Run(Sub() a.lviewItems.Items(0).Checked = True)
        Assert.Empty(s.Saying(Sub() a.rbAuth.Checked = True))
        Assert.Equal("Y", s.Scalar("SELECT pAUTH FROM s3POMAIN WHERE pPONO = ?", no))
        s.Sql("UPDATE s3POMAIN SET pORDERED = 'Y', pORDEREDDATETIME = ?, pSTATUS = 'ORD', pPOORDEREDBY = ? WHERE pPONO = ?", Now.ToString("MM/dd/yyyy HH:mm:ss"), s.Main.UserId, no)
        s.Sql("UPDATE s3POLINE SET pSTATUS = 'ORD' WHERE pPONO = ?", no)
        s.Sql("UPDATE s3STOCKRANGELEVELS SET sONORDER = sONORDER + ? WHERE SYSID IN (SELECT l.SYSID FROM s3STOCKRANGELEVELS l JOIN s3STOCKRANGECOSTING c ON c.sSTOCKID = l.sSTOCKID AND c.sRANGEID = l.sRANGEID JOIN s3POLINE p ON p.pSTOCKCRANGECOSTID = c.SYSID WHERE p.pPONO = ?)", qty, no)
        Return no
    End Function

    ' The id of a range, by its name.
    Private Function RangeId(ByVal name As String) As String
        Return s.Scalar("SELECT SYSID FROM s3RANGES WHERE rRANGENAME = ?", name)
    End Function

    ' A published stock item with one range, entered as a user does: its stock type (Stock Types, code
    ' typeCode, "Type of" the item), its range (Ranges) and a location "BIN" and the code (Locations);
    ' then Stock Records adds the code, describes it ("code item"), picks its type, publishes it, adds
    ' the range (which writes its costing and levels rows: maximum 1, minimum 0) and gives the range a
    ' list price of 20. Gives the item's stock id.
    Private Function StockItemWithARange(ByVal typeCode As Integer, ByVal code As String, ByVal range As String) As Integer
        Dim t = Session.Find(Of frmStockTypes)(s.OpenFresh(Stock, "Stock Types"))
        t.txtCode.Text = CStr(typeCode)
        t.txtDesc.Text = "Type of " & code
        Assert.Empty(s.Saying(Sub() t.btnAddNew.PerformClick()))
        Dim r = Session.Find(Of frmRanges)(s.OpenFresh(Stock, "Ranges"))
        r.txtRangeName.Text = range
        s.Picking(Sub() r.btLUPriceGroup.PerformClick())
        s.Picking(Sub() r.btLUCatType.PerformClick())
        Assert.Equal({"Add the New Range Details?", "The New Range was Added successfully."}, s.Saying(Sub() r.btAddRange.PerformClick()))
        Dim l = Session.Find(Of frmLocations)(s.OpenFresh(Stock, "Locations"))
        l.tbBase.Text = "BIN" & code
        l.tbRow.Text = "1"
        l.tbRack.Text = "A"
        l.tbBay.Text = "1"
        Assert.Empty(s.Saying(Sub() l.btnAddLoc.PerformClick()))
        Dim f = Session.Find(Of frmStockRecords)(s.OpenFresh(Stock, "Stock Records"))
        Assert.Empty(s.Clicking(f.btEdit))
        f.tbNewItem.Text = code
        Assert.Equal({"Are you sure you want to Add New Code '" & code & "'?", "The New Code '" & code & "' was added."}, s.Clicking(f.btAddNewItem))
        f.tbCode.Text = code
        Assert.Empty(s.Clicking(f.bCodeSearch))
        Edit(f, f.lShortDesc, code & " item")
        Edit(f, f.lLongDesc, code & " item")
        Session.Reveal(f.lStockType)
        Assert.Empty(s.PickingRow("Type of " & code, Sub() Session.Invoke(f.lStockType, "OnClick", EventArgs.Empty)))
        Session.Reveal(f.cPub)
        If Not f.cPub.Checked Then s.Boxes.Run(Sub() Session.Invoke(f.cPub, "OnClick", EventArgs.Empty))
        Assert.Equal({"Please rememeber to add relevant Supplier information for this product for the Ranges you have added."}, s.PickingRow(range, Sub() s.Clicking(f.btAddRange)))
        s.Boxes.Run(Sub() f.lvRanges.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = range).Selected = True)
        Edit(f, f.lLpInR, "20")
        Return CInt(s.Scalar("SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", code))
    End Function

    ' A click on a Stock Records field that opens its edit box, the value typed and Enter pressed.
    Private Sub Edit(ByVal f As frmStockRecords, ByVal field As Label, ByVal value As String)
        Session.Reveal(field)
        s.Boxes.Run(Sub() Session.Invoke(field, "OnClick", EventArgs.Empty))
        Assert.True(f.EditBox.Visible, field.Name & " opens no edit box")
        f.EditBox.Text = value
        s.Boxes.Run(Sub() Session.Invoke(f.EditBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
        Assert.Equal(value, field.Text)
    End Sub

    ' A user's press of an editor's (first) button.
    Private Sub Press(ByVal c As DevExpress.XtraEditors.ButtonEdit)
        Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() press.Invoke(c, {c.Properties.Buttons(0)}))
    End Sub

    ' Books qty of an item in (its one range) at a location through Stock Book In/Out, as a user
    ' does: the item found by its code, "Only Show Locations Assigned to Item" ticked off to list
    ' every location, the location picked and the current level updated. Gives the screen.
    Private Function BookIn(ByVal code As String, ByVal location As String, ByVal qty As Integer) As frmStockBookInOut
        Dim f = Session.Find(Of frmStockBookInOut)(s.OpenFresh(Stock, "Stock Book In/Out"))
        f.txtCodeSearch.Text = code
        Press(f.txtCodeSearch)
        Assert.Equal(1, f.gvResults.RowCount)
        Tick(f.chkboxShowLocsForItem)
        f.gvLocations.FocusedRowHandle = Enumerable.Range(0, f.gvLocations.RowCount).Single(Function(i) CStr(f.gvLocations.GetRowCellValue(i, "BASE")) = location)
        f.txtQty.Value = qty
        Assert.Empty(s.Saying(Sub() f.btnUpdateCurr.PerformClick()))
        Return f
    End Function

    ' On an open Stock Book In/Out, qty of the item's given range booked in at a location, every
    ' location listed (the "Only Show Locations Assigned to Item" tick the range's focus sets, taken off).
    Private Sub BookInRange(ByVal f As frmStockBookInOut, ByVal range As String, ByVal location As String, ByVal qty As Integer)
        f.gvRangeCol.FocusedRowHandle = Enumerable.Range(0, f.gvRangeCol.RowCount).Single(Function(i) CStr(f.gvRangeCol.GetRowCellValue(i, "Range")) = range)
        Tick(f.chkboxShowLocsForItem)
        f.gvLocations.FocusedRowHandle = Enumerable.Range(0, f.gvLocations.RowCount).Single(Function(i) CStr(f.gvLocations.GetRowCellValue(i, "BASE")) = location)
        f.txtQty.Value = qty
        Assert.Empty(s.Saying(Sub() f.btnUpdateCurr.PerformClick()))
    End Sub

    ' A further range (Ranges) added to an item on the Stock Records Ranges tab, as
    ' StockItemWithARange adds its first.
    Private Sub AnotherRange(ByVal code As String, ByVal range As String)
        Dim r = Session.Find(Of frmRanges)(s.OpenFresh(Stock, "Ranges"))
        r.txtRangeName.Text = range
        s.Picking(Sub() r.btLUPriceGroup.PerformClick())
        s.Picking(Sub() r.btLUCatType.PerformClick())
        Assert.Equal({"Add the New Range Details?", "The New Range was Added successfully."}, s.Saying(Sub() r.btAddRange.PerformClick()))
        Dim f = FindItem(code)
        Assert.Equal({"Please rememeber to add relevant Supplier information for this product for the Ranges you have added."}, s.PickingRow(range, Sub() s.Clicking(f.btAddRange)))
    End Sub

    ' What an item's ranges hold at a location, in the order of the ranges given.
    Private Function AtLocation(ByVal stockId As Integer, ByVal location As String, ByVal ranges As String()) As IEnumerable(Of String)
        Return ranges.Select(Function(r) s.Scalar("SELECT l.sNOATLOCATION FROM s3STOCKLOCLEVEL l JOIN s3STOCKLOCATIONS b ON b.SYSID = l.sLOCATIONID WHERE l.sSTOCKID = ? AND l.sCOLOURID = ? AND b.BASE = ?", stockId, RangeId(r), location)).ToList()
    End Function

    ' The moves logged for an item, oldest first: type and quantity, and the levels before and after.
    Private Function Moves(ByVal stockId As Integer) As List(Of String)
        Dim rs = s.Sql("SELECT y.sDESC, t.QTY, t.CURRQTYB, t.CURRQTYA, t.ORDQTYB, t.ORDQTYA, t.unAllocQTYB, t.unAllocQTYA FROM agSTOCKTRANSACTION t JOIN agSTOCKTRANSACTIONTYPE y ON y.SYSSTOCKTRANSACTIONTYPE = t.MOVETYPE WHERE t.STOCKID = ? ORDER BY t.sysSTOCKTRANSACTION", stockId)
        Dim found As New List(Of String)
        While Not rs.EOF
            found.Add(String.Format("{0} {1}: current {2} -> {3}, on order {4} -> {5}, unallocated {6} -> {7}", Enumerable.Range(0, 8).Select(Function(i) rs.Fields(i).Value).ToArray()))
            rs.MoveNext()
        End While
        Return found
    End Function

    ' Stock Types adds a type to its grid and refuses a second one of the same code.
    <Fact>
    Public Sub StockTypesAddsATypeAndRefusesADuplicate()
        Dim f = Session.Find(Of frmStockTypes)(s.OpenFresh(Stock, "Stock Types"))
        f.txtCode.Text = "BOARD"
        f.txtDesc.Text = "Boards"
        Assert.Empty(s.Saying(Sub() f.btnAddNew.PerformClick()))
        Assert.Equal("Boards", s.Scalar("SELECT sTYPEDESC FROM s3STOCKTYPES WHERE sTYPECODE = ?", "BOARD"))
        Assert.Contains("BOARD", Enumerable.Range(0, f.GridViewStockTypes.RowCount).Select(Function(i) CStr(f.GridViewStockTypes.GetRowCellValue(i, "Type Code"))))
        f.txtDesc.Text = "Boards again"
        Assert.Equal({"The Stock Type Code you are trying to Add already exists. Please check and try again."}, s.Saying(Sub() f.btnAddNew.PerformClick()))
    End Sub

    ' Colours saves a new colour after asking and wants every field filled.
    <Fact>
    Public Sub ColoursAddsAColour()
        Dim f = Session.Find(Of frmColours)(s.OpenFresh(Stock, "Colours"))
        f.tbColourName.Text = "Beech"
        f.tbCode.Text = "BEE"
        f.tbDescription.Text = "Light beech"
        f.ChkAvailable.Checked = True
        Assert.Equal({"Save the Details as a New Colour?", "The New Colour Details were Saved."}, s.Saying(Sub() f.btAdd.PerformClick()))
        Assert.Equal("BEE", s.Scalar("SELECT cCODE FROM s3COLOURS WHERE cNAME = ? AND cAVAILABLE = 'True'", "Beech"))
        f.tbColourName.Text = "Walnut"
        Assert.Equal({"Make sure all fields are filled corectly."}, s.Saying(Sub() f.btAdd.PerformClick()))
    End Sub

    ' Locations adds a location to its list; a blank Bay is refused.
    <Fact>
    Public Sub LocationsAddsALocation()
        Dim f = Session.Find(Of frmLocations)(s.OpenFresh(Stock, "Locations"))
        f.tbBase.Text = "WH1"
        f.tbRow.Text = "1"
        f.tbRack.Text = "1"
        f.tbBay.Text = "1"
        Dim before = f.gvLocs.RowCount
        Assert.Empty(s.Saying(Sub() f.btnAddLoc.PerformClick()))
        Assert.Equal(before + 1, f.gvLocs.RowCount)
        Assert.Equal((before + 1).ToString & " locations", f.lblLocCount.Text)
        f.tbBay.Text = ""
        Assert.Equal({"The Bay value cannot be blank."}, s.Saying(Sub() f.btnAddLoc.PerformClick()))
    End Sub

    ' Suppliers saves a new supplier after asking and shows it; a second one of the same code is refused.
    <Fact>
    Public Sub SuppliersAddsASupplier()
        Dim f = Session.Find(Of frmSupps)(s.OpenFresh(Stock, "Suppliers"))
        s.Boxes.Run(Sub() f.btnReset.PerformClick())
        f.txtSuppName.Text = "Timber Co"
        f.txtSuppCode.Text = "TIM01"
        f.txtAdd1.Text = "1 Mill Lane"
        Assert.Equal({"Save the New Supplier Details?"}, s.Saying(Sub() f.btnAddNew.PerformClick()))
        Assert.Equal("Timber Co", s.Scalar("SELECT sCOMPANYNAME FROM s3SUPPLIERS WHERE sCODE = ?", "TIM01"))
        Assert.Equal("TIM01", f.lblSUPPCODE.Text)
        Assert.Equal(CStr(s.Main.UserId), s.Scalar("SELECT sADDEDBY FROM s3SUPPLIERS WHERE sCODE = ?", "TIM01").Trim())
        Assert.Equal({"The Supplier Code you are trying to add already exists. Please enter another one."}, s.Saying(Sub() f.btnAddNew.PerformClick()))
    End Sub

    ' Stock Records adds two items by code, finds the first by its code, amends its description and
    ' copies it to a new code; a code that exists already is refused.
    <Fact>
    Public Sub StockRecordsAddsFindsAndCopiesItems()
        Dim f = Session.Find(Of frmStockRecords)(s.OpenFresh(Stock, "Stock Records"))
        Assert.Empty(s.Clicking(f.btEdit))
        Assert.Equal("Edit Mode", f.lbMode.Text)
        For Each code In {"CAB600", "DOOR500"}
            f.tbNewItem.Text = code
            Assert.Equal({"Are you sure you want to Add New Code '" & code & "'?", "The New Code '" & code & "' was added."}, s.Clicking(f.btAddNewItem))
        Next
        Assert.Equal("2", s.Scalar("SELECT COUNT(*) FROM s3STOCKDESCRIPTION WHERE sOURCODE IN (?, ?)", "CAB600", "DOOR500"))
        f.tbNewItem.Text = "CAB600"
        Assert.Equal({"The New Item Code you are trying to Add already Exists."}, s.Clicking(f.btAddNewItem))
        f.chkUnpublish.Checked = True
        f.cbFuzzy.Checked = True
        f.tbCode.Text = "cab"
        Assert.Empty(s.Clicking(f.bCodeSearch))
        Assert.Equal("1", f.lblResults.Text)
        Assert.Equal("CAB600", f.lProductCode.Text)
        ' amend: a click on the short description opens its edit box; Enter saves it
        Session.Reveal(f.lShortDesc)
        s.Boxes.Run(Sub() Session.Invoke(f.lShortDesc, "OnClick", EventArgs.Empty))
        Assert.True(f.EditBox.Visible)
        f.EditBox.Text = "Cabinet 600 wide"
        s.Boxes.Run(Sub() Session.Invoke(f.EditBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
        Assert.Equal("Cabinet 600 wide", f.lShortDesc.Text)
        Assert.Equal("Cabinet 600 wide", s.Scalar("SELECT sSHORTDESC FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", "CAB600"))
        f.tbCopytoCode.Text = "CAB601"
        f.tbCopytoDesc.Text = "Cabinet 601"
        Dim said = s.Clicking(f.btCopyCode)
        Assert.Equal("Are you sure you want to Copy the Current Product to New Code 'CAB601'? This may take a minute or two.", said.First())
        Assert.Equal("Cabinet 601", s.Scalar("SELECT sDESCRIPTION FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", "CAB601"))
    End Sub

    ' Stock Records finds an item in edit mode, its code typed in and searched for.
    Private Function FindItem(ByVal code As String) As frmStockRecords
        Dim f = Session.Find(Of frmStockRecords)(s.OpenFresh(Stock, "Stock Records"))
        Assert.Empty(s.Clicking(f.btEdit))
        f.tbCode.Text = code
        Assert.Empty(s.Clicking(f.bCodeSearch))
        Assert.Equal(code, f.lProductCode.Text)
        Return f
    End Function

    ' Stock Records' Levels tab adds a location to an item's range and shows it; the same location
    ' a second time is refused.
    <Fact>
    Public Sub StockRecordsAddsALocationToAnItemsRange()
        Dim id = StockItemWithARange(71, "PANEL7", "Maple")
        Dim f = FindItem("PANEL7")
        Session.Reveal(f.lvRangeLevels)
        f.lvRangeLevels.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Maple").Selected = True
        Assert.Equal({"Add this New Location for the Item?"}, s.PickingRow("BINPANEL7", Sub() f.btrAddNewLoc.PerformClick()))
        Assert.Equal(s.Scalar("SELECT SYSID FROM s3STOCKLOCATIONS WHERE BASE = ?", "BINPANEL7"), s.Scalar("SELECT sLOCATIONID FROM s3STOCKLOCLEVEL WHERE sSTOCKID = ? AND sCOLOURID = ?", id, RangeId("Maple")))
        Assert.Equal({"1", "BINPANEL7"}, {f.lrLocTot.Text, f.lrBase.Text})
        Assert.Equal({"You cannot add the location to the Item in this Range as it aleady exists."}, s.PickingRow("BINPANEL7", Sub() f.btrAddNewLoc.PerformClick()))
    End Sub

    ' Stock Records' Levels tab: the stock at an item's one location in a range, set to 5 and then to
    ' 0, sets the range's current level to 5 and then back to 0.
    <Fact>
    Public Sub StockRecordsSetsARangesLevelBackToNothing()
        Dim id = StockItemWithARange(90, "PLINTH9", "Elm")
        Dim f = FindItem("PLINTH9")
        Session.Reveal(f.lvRangeLevels)
        f.lvRangeLevels.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Elm").Selected = True
        Assert.Equal({"Add this New Location for the Item?"}, s.PickingRow("BINPLINTH9", Sub() f.btrAddNewLoc.PerformClick()))
        For Each level In {"5", "0"}
            Edit(f, f.lrLocLev, level)
            Assert.Equal({level, level}, {f.lrCur.Text, s.Scalar("SELECT sCURRENT FROM s3STOCKRANGELEVELS WHERE sSTOCKID = ? AND sRANGEID = ?", id, RangeId("Elm"))})
        Next
    End Sub

    ' Stock Records' Ranges tab tags a supplier against an item's range (once only) and adds the
    ' supplier's code and description for it.
    <Fact>
    Public Sub StockRecordsAddsASupplierAndItsCodeToARange()
        Dim id = StockItemWithARange(72, "DRAWER8", "Beech")
        Dim supplierId = Supplier("RUN", "Runner Supplies")
        Dim f = FindItem("DRAWER8")
        Session.Reveal(f.lvRanges)
        f.lvRanges.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Beech").Selected = True
        Assert.Empty(s.PickingRow("Runner Supplies", Sub() f.btGetSuppliers.PerformClick()))
        Dim tagged = f.lvSupps.Items.Cast(Of ListViewItem)().Single()
        Assert.Equal({"Runner Supplies", "X", supplierId}, tagged.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(3).Select(Function(x) x.Text))
        Assert.Equal({"The Supplier is aleady Taggeed against this Range and therefore cannot be Added again."}, s.PickingRow("Runner Supplies", Sub() f.btGetSuppliers.PerformClick()))
        tagged.Selected = True
        f.tbNewSuppCode.Text = "R-800"
        f.tbNewSuppDesc.Text = "Runner 800"
        Assert.Equal({"Are you sure you want to Add the New Code Details?", "The New Code was Added."}, s.Clicking(f.btAddNewCode))
        Dim r = s.Sql("SELECT sSUPPDESC, sSUPPLIERID, sRANGECOSTID FROM s3STOCKSUPPLIERS WHERE sSUPPCODE = ?", "R-800")
        Assert.Equal({"Runner 800", supplierId, s.Scalar("SELECT SYSID FROM s3STOCKRANGECOSTING WHERE sSTOCKID = ?", id)}, Enumerable.Range(0, 3).Select(Function(k) Convert.ToString(r.Fields(k).Value)))
    End Sub

    ' Stock Records' Structure tab: a new item's structure takes its sizes through the edit box, each
    ' saved to the item's structure row.
    <Fact>
    Public Sub StockRecordsSetsAnItemsStructureSizes()
        Dim f = Session.Find(Of frmStockRecords)(s.OpenFresh(Stock, "Stock Records"))
        Assert.Empty(s.Clicking(f.btEdit))
        f.tbNewItem.Text = "SIDE720"
        s.Clicking(f.btAddNewItem)
        f.tbCode.Text = "SIDE720"
        Assert.Empty(s.Clicking(f.bCodeSearch))
        For Each size In {New With {.Box = f.lXd, .Value = "720"}, New With {.Box = f.lyd, .Value = "560"}, New With {.Box = f.lzd, .Value = "18"}}
            Session.Reveal(size.Box)
            s.Boxes.Run(Sub() Session.Invoke(size.Box, "OnClick", EventArgs.Empty))
            f.EditBox.Text = size.Value
            s.Boxes.Run(Sub() Session.Invoke(f.EditBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
        Next
        Dim r = s.Sql("SELECT sX, sY, sZ FROM s3STOCKSTRUCTURE WHERE sSTOCKID = (SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?)", "SIDE720")
        Assert.Equal({"720", "560", "18"}, Enumerable.Range(0, 3).Select(Function(k) Convert.ToString(r.Fields(k).Value)))
    End Sub

    ' Stock Records' Structure tab: an edge code picked for a side shows on that side's label; the
    ' item's sub-type label keeps its text. (Edge codes are reference data no screen enters.)
    <Fact>
    Public Sub StockRecordsShowsAnEdgeCodeOnItsSideLabel()
        s.Sql("INSERT INTO agSTOCKEDGE (sSYSSTOCKEDGE, sEDGECODE, sEDGEDESCRIPTION) VALUES (?, ?, ?)", 931501, "ABS2", "ABS edge 2mm")
        Dim f = Session.Find(Of frmStockRecords)(s.OpenFresh(Stock, "Stock Records"))
        Assert.Empty(s.Clicking(f.btEdit))
        f.tbNewItem.Text = "EDGE720"
        s.Clicking(f.btAddNewItem)
        f.tbCode.Text = "EDGE720"
        Assert.Empty(s.Clicking(f.bCodeSearch))
        Dim subType = f.lType.Text
        Session.Reveal(f.lbl_EDGE_1)
        s.WithDialog(Of frmGridPicker)(Sub() Session.Invoke(f.lbl_EDGE_1, "OnClick", EventArgs.Empty),
                                       Sub(d)
                                           d.GridViewPick.FocusedRowHandle = Enumerable.Range(0, d.GridViewPick.RowCount).Single(Function(r) CStr(d.GridViewPick.GetRowCellValue(r, "Code")) = "ABS2")
                                           d.btnOK.PerformClick()
                                       End Sub)
        Assert.Equal({"ABS2", subType}, {f.lbl_EDGE_1.Text, f.lType.Text})
    End Sub

    ' Stock Records' Costing tab costs an item from its bill of materials: two of a bought-in part
    ' whose range costs 8 make the item's colour cost 16, on average costing.
    <Fact>
    Public Sub StockRecordsCostsAnItemFromItsParts()
        Dim id = StockItemWithARange(77, "UNIT9", "Ash")
        Dim part = StockItemWithARange(78, "HINGE5", "Steel")
        ' the part's range costs 8 (no screen shows a way to enter a range's cost price: Stock Records
        ' hides its Lift Cost and Copy Cost buttons)
        s.Sql("UPDATE s3STOCKRANGECOSTING SET sCOSTPRICE = 8 WHERE sSTOCKID = ?", part)
        ' a colour (Colours), given to the item on its Colours tab; two of the part on its BOM tab
        Dim c = Session.Find(Of frmColours)(s.OpenFresh(Stock, "Colours"))
        c.tbColourName.Text = "Sage"
        c.tbCode.Text = "SAG"
        c.tbDescription.Text = "Sage"
        c.ChkAvailable.Checked = True
        Assert.Equal({"Save the Details as a New Colour?", "The New Colour Details were Saved."}, s.Saying(Sub() c.btAdd.PerformClick()))
        Dim f = FindItem("UNIT9")
        Assert.Empty(s.PickingRow("Sage", Sub() s.Clicking(f.btAddColourSelection)))
        Session.Reveal(f.tbAddCode)
        f.tbAddCode.Text = "HINGE5"
        f.tbQTY.Text = "2"
        s.Boxes.Run(Sub() Session.Invoke(f.cbHand, "OnDropDown", EventArgs.Empty))
        f.cbHand.SelectedItem = "Unhanded"
        Assert.Empty(s.Clicking(f.btAddSubFromCode))
        Assert.Equal("2", s.Scalar("SELECT bQTY FROM s3BILLOFMATERIALS WHERE bSTOCKID = ? AND bCHILD <> bSTOCKID", id))
        Assert.Empty(s.Clicking(f.btCostCurrent))
        Assert.Equal("Last costing run: Average", f.LabelControl1.Text)
        Dim r = s.Sql("SELECT sCOST, sCOSTTYPE FROM s3STOCKCOLOURS WHERE sSTOCKID = ?", id)
        Assert.Equal({"16", "Average"}, Enumerable.Range(0, 2).Select(Function(k) Convert.ToString(r.Fields(k).Value)))
    End Sub

    ' Stock Records' Copy tools: an item's colours copied from the item itself stay on it.
    <Fact>
    Public Sub StockRecordsCopiesAnItemsColoursOntoItself()
        Dim id = StockItemWithARange(164, "DRESSER3", "Pine")
        Dim c = Session.Find(Of frmColours)(s.OpenFresh(Stock, "Colours"))
        c.tbColourName.Text = "Teal"
        c.tbCode.Text = "TEA"
        c.tbDescription.Text = "Teal"
        c.ChkAvailable.Checked = True
        Assert.Equal({"Save the Details as a New Colour?", "The New Colour Details were Saved."}, s.Saying(Sub() c.btAdd.PerformClick()))
        Dim f = FindItem("DRESSER3")
        Assert.Empty(s.PickingRow("Teal", Sub() s.Clicking(f.btAddColourSelection)))
        Session.Reveal(f.tbCopy3)
        f.tbCopy3.Text = "DRESSER3"
        Assert.Equal({"Copied"}, s.Clicking(f.btCopy3))
        Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM s3STOCKCOLOURS WHERE sSTOCKID = ?", id))
    End Sub

    ' Stock Records' BOM tree shows each part under its own parent: an item with two legs, one leg
    ' with one foot and the other with two, lists each foot under its leg.
    <Fact>
    Public Sub StockRecordsBomTreeShowsEachPartUnderItsParent()
        Dim f = Session.Find(Of frmStockRecords)(s.OpenFresh(Stock, "Stock Records"))
        Assert.Empty(s.Clicking(f.btEdit))
        For Each code In {"TVTOP", "TVLEGA", "TVLEGB", "TVFOOTA", "TVFOOTB1", "TVFOOTB2"}
            f.tbNewItem.Text = code
            Assert.Equal({"Are you sure you want to Add New Code '" & code & "'?", "The New Code '" & code & "' was added."}, s.Clicking(f.btAddNewItem))
        Next
        f.chkUnpublish.Checked = True
        For Each link In {"TVLEGA>TVFOOTA", "TVLEGB>TVFOOTB1", "TVLEGB>TVFOOTB2", "TVTOP>TVLEGA", "TVTOP>TVLEGB"}
            f.tbCode.Text = link.Split(">"c)(0)
            Assert.Empty(s.Clicking(f.bCodeSearch))
            Session.Reveal(f.tbAddCode)
            f.tbAddCode.Text = link.Split(">"c)(1)
            f.tbQTY.Text = "1"
            s.Boxes.Run(Sub() Session.Invoke(f.cbHand, "OnDropDown", EventArgs.Empty))
            f.cbHand.SelectedItem = "Unhanded"
            Assert.Empty(s.Clicking(f.btAddSubFromCode))
        Next
        ' a node's text is "1 x CODE : description - handing"
        Dim codeOf As Func(Of TreeNode, String) = Function(n) n.Text.Split(" "c)(2)
        Dim legs = f.tvBom.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) codeOf(n) & ":" & String.Join(",", n.Nodes.Cast(Of TreeNode)().Select(codeOf)))
        Assert.Equal({"TVLEGA:TVFOOTA", "TVLEGB:TVFOOTB1,TVFOOTB2"}, legs)
    End Sub

    ' Stock Book In/Out books 5 of an item in at a location and 2 out again: the location and the
    ' range's current level hold 3, and each move is logged with the current level before and after
    ' it. "Only Show Locations Assigned to Item" ticked shows the item's one location, unticked
    ' every location.
    <Fact>
    Public Sub StockBookInOutMovesTheLevels()
        Dim id = StockItemWithARange(73, "SHELF1", "Classic")
        Dim f = BookIn("SHELF1", "BINSHELF1", 5)
        Assert.Equal("Classic", CStr(f.gvRangeCol.GetRowCellValue(f.gvRangeCol.FocusedRowHandle, "Range")))
        Assert.Equal("5", f.txtCurr.Text)
        Assert.True(f.chkboxShowLocsForItem.Checked)
        Assert.Equal(1, f.gvLocations.RowCount)
        Assert.Equal(5, CInt(f.gvLocations.GetRowCellValue(0, "No At Loc")))
        Tick(f.chkboxShowLocsForItem)
        Assert.Equal(CInt(s.Scalar("SELECT COUNT(*) FROM s3STOCKLOCATIONS")), f.gvLocations.RowCount)
        Tick(f.chkboxShowLocsForItem)
        Assert.Equal("BINSHELF1", CStr(f.gvLocations.GetRowCellValue(0, "BASE")))
        f.gvLocations.FocusedRowHandle = 0
        f.txtQty.Value = -2
        Assert.Empty(s.Saying(Sub() f.btnUpdateCurr.PerformClick()))
        Assert.Equal("3", f.txtCurr.Text)
        Assert.Equal("3", s.Scalar("SELECT sNOATLOCATION FROM s3STOCKLOCLEVEL WHERE sSTOCKID = ?", id))
        Assert.Equal({"BOOK IN 5: current 0 -> 5, on order 0 -> 0, unallocated 0 -> 0",
                      "BOOK OUT -2: current 5 -> 3, on order 0 -> 0, unallocated 0 -> 0"}, Moves(id))
    End Sub

    ' Stock Book In/Out books one range of an item in at a location that holds another of its ranges
    ' too: only that range's stock there changes.
    <Fact>
    Public Sub StockBookInOutBooksInOneRangeOfSeveralAtALocation()
        Dim id = StockItemWithARange(93, "SHELF2", "Alder")
        AnotherRange("SHELF2", "Birch")
        Dim f = BookIn("SHELF2", "BINSHELF2", 5)
        BookInRange(f, "Birch", "BINSHELF2", 3)
        BookInRange(f, "Alder", "BINSHELF2", 2)
        Assert.Equal({"7", "3"}, AtLocation(id, "BINSHELF2", {"Alder", "Birch"}))
    End Sub

    ' Stock Book In/Out moves one range of an item, from a location that holds another of its ranges
    ' too, to a second location twice (where it has none, then where it has some): only that range's
    ' stock moves.
    <Fact>
    Public Sub StockBookInOutMovesOneRangeOfSeveralBetweenLocations()
        Dim id = StockItemWithARange(94, "SHELF3", "Cedar")
        AnotherRange("SHELF3", "Larch")
        Dim l = Session.Find(Of frmLocations)(s.OpenFresh(Stock, "Locations"))
        l.tbBase.Text = "BAYSHELF3"
        l.tbRow.Text = "2"
        l.tbRack.Text = "A"
        l.tbBay.Text = "1"
        Assert.Empty(s.Saying(Sub() l.btnAddLoc.PerformClick()))
        Dim f = BookIn("SHELF3", "BINSHELF3", 5)
        BookInRange(f, "Larch", "BINSHELF3", 4)
        BookInRange(f, "Larch", "BAYSHELF3", 1)
        f.gvRangeCol.FocusedRowHandle = 0   ' Cedar
        Tick(f.chkboxFromLocToLoc)
        Tick(f.chkboxShowLocsForItem1)   ' every location as the destination
        For Each qty In {2, 1}
            f.gvLocations.FocusedRowHandle = Enumerable.Range(0, f.gvLocations.RowCount).Single(Function(i) CStr(f.gvLocations.GetRowCellValue(i, "BASE")) = "BINSHELF3")
            f.gvAllLocations.FocusedRowHandle = Enumerable.Range(0, f.gvAllLocations.RowCount).Single(Function(i) CStr(f.gvAllLocations.GetRowCellValue(i, "BASE")) = "BAYSHELF3")
            f.txtQtyMove.Value = qty
            Assert.Empty(s.Saying(Sub() f.btnMoveItems.PerformClick()))
        Next
        Assert.Equal({"2", "4"}, AtLocation(id, "BINSHELF3", {"Cedar", "Larch"}))
        Assert.Equal({"3", "1"}, AtLocation(id, "BAYSHELF3", {"Cedar", "Larch"}))
    End Sub

    ' Stock Book In/Out's update with a quantity of 0 books nothing: no further move is logged.
    <Fact>
    Public Sub StockBookInOutBooksNothingForAQuantityOfNothing()
        Dim id = StockItemWithARange(632, "SHELF7", "Poplar")
        Dim f = BookIn("SHELF7", "BINSHELF7", 5)
        f.gvLocations.FocusedRowHandle = 0
        f.txtQty.Value = 0
        Assert.Empty(s.Saying(Sub() f.btnUpdateCurr.PerformClick()))
        Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM agSTOCKTRANSACTION WHERE STOCKID = ?", id))
    End Sub

    ' Stock Book In/Out, with no range or colour to list (no item found yet), lists every location
    ' when "Only Show Locations Assigned to Item" is ticked off, and an update there books nothing.
    <Fact>
    Public Sub StockBookInOutListsEveryLocationWithNoRangeListed()
        Dim l = Session.Find(Of frmLocations)(s.OpenFresh(Stock, "Locations"))
        l.tbBase.Text = "BINSHELF8"
        l.tbRow.Text = "1"
        l.tbRack.Text = "A"
        l.tbBay.Text = "1"
        Assert.Empty(s.Saying(Sub() l.btnAddLoc.PerformClick()))
        Dim f = Session.Find(Of frmStockBookInOut)(s.OpenFresh(Stock, "Stock Book In/Out"))
        Assert.Equal(0, f.gvRangeCol.RowCount)
        Tick(f.chkboxShowLocsForItem)
        Assert.Equal(CInt(s.Scalar("SELECT COUNT(*) FROM s3STOCKLOCATIONS")), f.gvLocations.RowCount)
        f.gvLocations.FocusedRowHandle = 0   ' (with no range to book it to, an update books nothing)
        Assert.Empty(s.Saying(Sub() f.btnUpdateCurr.PerformClick()))
    End Sub

    ' Stock Transactions lists the moves the screens of the other jobs made (it runs after them, see
    ' StockTransactionsLast): Book In/Out's, Goods In's and Stock Take's, each with its type,
    ' quantity, range and the current level before and after it; a search by user name finds them.
    <Fact>
    Public Sub StockTransactionsListsTheMoves()
        Dim f = Session.Find(Of frmStockTrans)(s.OpenFresh(Stock, "Stock Transactions"))
        f.rdSearchBy.SelectedIndex = 3
        f.txtSearch.Text = "ADMIN"
        Assert.Empty(s.Saying(Sub() f.btnReloadGrid.PerformClick()))
        Dim v = f.GridViewTrans
        Dim rows = Enumerable.Range(0, v.RowCount).Where(Function(i) {"SHELF1", "HINGE9", "PLINTH1"}.Contains(CStr(v.GetRowCellValue(i, "PRODUCT CODE")))).
            Select(Function(i) String.Join(" ", {"PRODUCT CODE", "MoveType", "Qty", "Range", "CurrQtyBefore", "CurrQtyAfter"}.Select(Function(c) CStr(v.GetRowCellValue(i, c))))).
            OrderBy(Function(x) x, StringComparer.Ordinal).ToList()
        Assert.Equal({"HINGE9 GOODS IN 2 Standard 4 6", "HINGE9 GOODS IN 4 Standard 0 4",
                      "PLINTH1 BOOK IN 8 Plain 0 8", "PLINTH1 STOCK TAKE -1 Plain 8 7",
                      "SHELF1 BOOK IN 5 Classic 0 5", "SHELF1 BOOK OUT -2 Classic 5 3"}, rows)
        ' Two move types and one stock type ticked: that type's moves of those two kinds.
        For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In f.chFilterBy.Items
            item.CheckState = If({"BOOK IN", "BOOK OUT"}.Contains(CStr(item.Value)), CheckState.Checked, CheckState.Unchecked)
        Next
        For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In f.chkStockTypes.Items
            item.CheckState = If(CStr(item.Value) = "Type of SHELF1", CheckState.Checked, CheckState.Unchecked)
        Next
        Assert.Empty(s.Saying(Sub() f.btnReloadGrid.PerformClick()))
        Assert.Equal({"SHELF1 BOOK IN", "SHELF1 BOOK OUT"}, Enumerable.Range(0, v.RowCount).Select(Function(i) CStr(v.GetRowCellValue(i, "PRODUCT CODE")) & " " & CStr(v.GetRowCellValue(i, "MoveType"))).OrderBy(Function(x) x, StringComparer.Ordinal))
    End Sub

    ' A stock take counts what a location holds: listed, published, loaded back, the count of 7
    ' entered where 8 were booked in, and the live stock updated: the location and the range's
    ' current level now hold 7, and the move is logged as 8 before and 7 after.
    <Fact>
    Public Sub StockTakeCountsALocationAndUpdatesTheLevels()
        Dim id = StockItemWithARange(74, "PLINTH1", "Plain")
        BookIn("PLINTH1", "BINPLINTH1", 8)
        Dim f = Session.Find(Of frmStockTake)(s.OpenFresh(Stock, "Stock Take"))
        f.tcStockTake.SelectedTab = f.tbCreate
        Assert.Equal({"Please fill in required data"}, s.Saying(Sub() f.btList.PerformClick()))
        f.tbName.Text = "Plinth count"
        f.cbTakeType.SelectedItem = "Stock"
        f.cbLocations.SelectedItem = "BINPLINTH1"
        Assert.Empty(s.Saying(Sub() f.btList.PerformClick()))
        Assert.Equal(1, f.dgvStockList.Rows.Count)
        Assert.Equal({"Continue to publish stock take?", "Successfully published stock take"}, s.Saying(Sub() f.bPublish.PerformClick()))
        f.dtLoadDate.Value = Today
        f.dtFromDate.Value = Today
        s.Boxes.Run(Sub() Session.Invoke(f.tbLoadName, "OnDropDown", EventArgs.Empty))
        f.tbLoadName.SelectedItem = "Plinth count"
        Assert.Empty(s.Saying(Sub() f.btLoad.PerformClick()))
        Dim row = f.dgvStockList.Rows(0)
        Assert.Equal("PLINTH1", CStr(row.Cells("Our Code").Value))
        Assert.Equal(8, CInt(row.Cells("Expected").Value))
        row.Cells(7).Value = 7
        Assert.Equal({"Are you sure this will reset stock levels for these items", "Successfully updated live stock"}, s.Saying(Sub() f.btUpdate.PerformClick()))
        Assert.Equal("7", s.Scalar("SELECT sNOATLOCATION FROM s3STOCKLOCLEVEL WHERE sSTOCKID = ?", id))
        Assert.Equal("7", s.Scalar("SELECT sCURRENT FROM s3STOCKRANGELEVELS WHERE sSTOCKID = ?", id))
        Assert.Equal("STOCK TAKE -1: current 8 -> 7, on order 0 -> 0, unallocated 0 -> 0", Moves(id).Last())
    End Sub

    ' Print Sheets for a published take, pressed twice, opens a tab of the take's name each time,
    ' each holding its own viewer of the sheets' report (STOCKTAKE2, imported in System Options >
    ' Report Store), and shows the second.
    <Fact>
    Public Sub StockTakePrintsItsSheetsTwice()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "StockJobs " & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim report = IO.Path.Combine(folder, "STOCKTAKE2.rpt")
        IO.File.WriteAllText(report, "STOCKTAKE2")
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiRepStore.PerformClick())
        Dim store = Session.Find(Of frmReportStore1)(m.xtcSystem.SelectedTabPage)
        Assert.Empty(s.WithFile("Please Select a New Report to Import", report, Sub() store.btnImportNewRep.PerformClick()))
        IO.File.Delete(report)   ' (the folder stays: Mono's file dialog opens next in the last folder used, and loops in one that is gone)
        StockItemWithARange(92, "PLINTH3", "Oak")
        BookIn("PLINTH3", "BINPLINTH3", 4)
        Dim f = Session.Find(Of frmStockTake)(s.OpenFresh(Stock, "Stock Take"))
        f.tcStockTake.SelectedTab = f.tbCreate
        f.tbName.Text = "Oak count"
        f.cbTakeType.SelectedItem = "Stock"
        f.cbLocations.SelectedItem = "BINPLINTH3"
        Assert.Empty(s.Saying(Sub() f.btList.PerformClick()))
        Assert.Equal({"Continue to publish stock take?", "Successfully published stock take"}, s.Saying(Sub() f.bPublish.PerformClick()))
        f.dtLoadDate.Value = Today
        f.dtFromDate.Value = Today
        s.Boxes.Run(Sub() Session.Invoke(f.tbLoadName, "OnDropDown", EventArgs.Empty))
        f.tbLoadName.SelectedItem = "Oak count"
        Assert.Empty(s.Saying(Sub() f.btSheets.PerformClick()))
        f.tcStockTake.SelectedTab = f.tbCreate   ' (back to the button)
        Assert.Empty(s.Saying(Sub() f.btSheets.PerformClick()))
        Dim tabs = f.tcStockTake.TabPages.Cast(Of TabPage)().Where(Function(t) t.Text = "Oak count").ToList()
        Assert.Equal(2, tabs.Count)
        Assert.Same(tabs(1), f.tcStockTake.SelectedTab)
        Assert.Equal({1, 1}, tabs.Select(Function(t) t.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)().Count()))
        Dim viewer = Session.Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(f.tcStockTake.SelectedTab)
        Assert.Equal("Oak count", CStr(viewer.ParameterFieldInfo.Cast(Of CrystalDecisions.Shared.ParameterField)().Single(Function(p) p.Name = "@MYNAME").CurrentValues(0).Value))
    End Sub

    ' Stock Export writes the published items with their price in each range of the ticked
    ' catalogues to the file a user names; with no catalogue ticked it asks for one.
    <Fact>
    Public Sub StockExportWritesTheItemsToAFile()
        StockItemWithARange(75, "WORKTOP1", "Country")
        Dim country = "Country (" & RangeId("Country") & ")"
        Dim f = Session.Find(Of frmExport)(s.OpenFresh(Stock, "Stock Export"))
        Dim notRequired = f.lvCatTypes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "NOT REQUIRED")
        notRequired.Checked = False
        Assert.Equal({"You must at least tick one Catalogue Type."}, s.Saying(Sub() f.btnExports.PerformClick()))
        notRequired.Checked = True
        ' every published item: not only those in the guide, of any room
        f.cboxAvail.Checked = False
        f.cboxKit.Checked = False
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "StockJobs export " & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.Delete(file)
        Dim said = s.WithFile("Export File To", file, Sub() f.btnExports.PerformClick())
        Assert.Equal("Product Information Saved as '" & file & "'", said.Last())
        Dim lines = IO.File.ReadAllLines(file)
        Assert.StartsWith("Product Code,Description,Category,Width,Height,Depth,Range Dependant Units,", lines(0))
        Assert.Contains(country & ",", lines(0))
        Dim col = lines(0).Split(","c).ToList().IndexOf(country)
        Dim item = lines.Single(Function(l) l.StartsWith("WORKTOP1,")).Split(","c)
        Assert.Equal({"WORKTOP1", "WORKTOP1 item", "Type of WORKTOP1"}, item.Take(3))
        Assert.Equal("20", item(col))
        IO.File.Delete(file)
    End Sub

    ' Supplier Stock Import reads a supplier's file in the layout of its own export: a new code is
    ' added with its range price and the supplier's code for it; a line naming a supplier that does
    ' not exist is skipped.
    <Fact>
    Public Sub SupplierStockImportAddsTheFilesItems()
        ' the supplier, range and stock type, entered through Suppliers, Ranges and Stock Types
        Dim supplierId = Supplier("IMP01", "Import Supplies")
        Dim r = Session.Find(Of frmRanges)(s.OpenFresh(Stock, "Ranges"))
        r.txtRangeName.Text = "Import Shaker"
        s.Picking(Sub() r.btLUPriceGroup.PerformClick())
        s.Picking(Sub() r.btLUCatType.PerformClick())
        Assert.Equal({"Add the New Range Details?", "The New Range was Added successfully."}, s.Saying(Sub() r.btAddRange.PerformClick()))
        Dim t = Session.Find(Of frmStockTypes)(s.OpenFresh(Stock, "Stock Types"))
        t.txtCode.Text = "97"
        t.txtDesc.Text = "Doors"
        Assert.Empty(s.Saying(Sub() t.btnAddNew.PerformClick()))
        Dim head = "Code,ShortDesc,LongDesc,ProdType,Publish,MadeIn,Tagged,InGuide,KBBType,List,RetCost,CommCost,SuppName,SuppCode,DefSupp,SuppProdCode,SuppProdDesc,MinOrdQty,PackSize,ReqQty,LeadTime,MaxLvl,MinLvl,Range,UseExpiry,ExpiryDate,UsePublish,PublishDate,"
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "StockJobs import " & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(file, {head.TrimEnd(","c),
            "DOOR715,Shaker door 715,Shaker door 715 x 497,97,True,False,False,True,K,45.50,20.00,18.00,Import Supplies,IMP01,True,SD-715,Door 715,1,1,1,5,10,2,Import Shaker,False,,False,",
            "DOOR716,Shaker door 716,,97,True,False,False,True,K,47.00,21.00,19.00,Nobody,NOBODY,True,SD-716,Door 716,1,1,1,5,10,2,Import Shaker,False,,False,"})
        Dim f = Session.Find(Of frmSuppStockImp)(s.OpenFresh(Stock, "Supplier Stock Import"))
        Assert.Equal({"You haven't selected a Stock File to Import."}, s.Saying(Sub() f.btnAddProds.PerformClick()))
        s.WithFile("Open", file, Sub() f.btnChooseFile.PerformClick())
        Assert.Equal("File Location: '" & file & "'", f.tbFileName.Text)
        Dim said = s.Saying(Sub() f.btnAddProds.PerformClick())
        Assert.Equal("Are you sure you want to Add/Update the Stock?", said.First())
        Assert.Contains("Codes Added: 1", said.Last())
        Assert.Contains("Codes Skipped: 1", said.Last())
        Dim id = s.Scalar("SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", "DOOR715")
        Assert.Equal("Shaker door 715", s.Scalar("SELECT sSHORTDESC FROM s3STOCKDESCRIPTION WHERE sSTOCKID = ?", id))
        Assert.Equal("45.5", s.Scalar("SELECT sLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID = ? AND sRANGEID = ?", id, RangeId("Import Shaker")))
        Assert.Equal("SD-715", s.Scalar("SELECT sSUPPCODE FROM s3STOCKSUPPLIERS WHERE sSUPPLIERID = ?", supplierId))
        Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", "DOOR716"))
        ' the same code again updates the item: its description, type and flags as the file gives them
        Dim type = s.Scalar("SELECT sSTOCKTYPE FROM s3STOCKDESCRIPTION WHERE sSTOCKID = ?", id)
        IO.File.WriteAllLines(file, {head.TrimEnd(","c),
            "DOOR715,Shaker door 715 B,Shaker door 715 x 497,97,True,False,False,True,K,45.50,20.00,18.00,Import Supplies,IMP01,True,SD-715,Door 715,1,1,1,5,10,2,Import Shaker,False,,False,"})
        s.WithFile("Open", file, Sub() f.btnChooseFile.PerformClick())
        Assert.Contains("Codes Updated: 1", s.Saying(Sub() f.btnAddProds.PerformClick()).Last())
        Dim d = s.Sql("SELECT sSHORTDESC, sSTOCKTYPE, sUSEEXPIRY, sUSEACT FROM s3STOCKDESCRIPTION WHERE sSTOCKID = ?", id)
        Assert.Equal({"Shaker door 715 B", type, "False", "False"}, Enumerable.Range(0, 4).Select(Function(i) CStr(d.Fields(i).Value)))
        IO.File.Delete(file)
    End Sub

    ' Import Products (the older Supplier Stock Import of the Stock menu, placed as its button places
    ' it): a file's new code is added with the supplier, quantities, levels and lead time chosen, its
    ' commercial price uplifted by 50% as the list price, on the range a new item is given ('NOT
    ' REQUIRED', entered through Ranges and taken away again after).
    <Fact>
    Public Sub ImportProductsAddsACodeWithTheChosenSupplierAndPrices()
        Dim supplierId = Supplier("IMP05", "Import Five")
        Dim t = Session.Find(Of frmStockTypes)(s.OpenFresh(Stock, "Stock Types"))
        t.txtCode.Text = "592"
        t.txtDesc.Text = "Imported knobs"
        Assert.Empty(s.Saying(Sub() t.btnAddNew.PerformClick()))
        Dim r = Session.Find(Of frmRanges)(s.OpenFresh(Stock, "Ranges"))
        r.txtRangeName.Text = "NOT REQUIRED"
        s.Picking(Sub() r.btLUPriceGroup.PerformClick())
        s.Picking(Sub() r.btLUCatType.PerformClick())
        Assert.Equal({"Add the New Range Details?", "The New Range was Added successfully."}, s.Saying(Sub() r.btAddRange.PerformClick()))
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "StockJobs import products " & Guid.NewGuid().ToString("N") & ".csv")
        Try
            IO.File.WriteAllLines(file, {"KNOB505,Knob 505,10.00,8.00"})
            Dim f As New frmImportProds With {.TopLevel = False, .Dock = DockStyle.Fill, .Visible = True, .myDad = s.Main, .myMum = s.Main}
            Dim page As New DevExpress.XtraTab.XtraTabPage With {.Text = "Supplier Stock Import"}
            s.Boxes.Run(Sub()
                            page.Controls.Add(f)
                            s.Main.xtcMain.TabPages.Add(page)
                            s.Main.xtcMain.SelectedTabPage = page
                        End Sub)
            s.WithFile("Open", file, Sub() Session.Click(f.btnChooseFile))
            s.Boxes.Run(Sub() Session.Invoke(f.cbSupplier, "OnDropDown", EventArgs.Empty))
            f.cbSupplier.SelectedItem = "Import Five"
            Assert.Empty(s.PickingRow("592", Sub() Session.Click(f.btnLUProdType)))
            f.txtMinOrdQty.Text = "2" : f.txtPackSize.Text = "5" : f.txtReqQty.Text = "3"
            f.txtMax.Text = "40" : f.txtMin.Text = "4" : f.txtLeadTime.Text = "7"
            f.rbCom.Checked = True : f.cbUplift.Checked = True : f.nListPer.Value = 50
            Dim said = s.Saying(Sub() Session.Click(f.btnAddProds))
            Assert.Equal("Are you sure you want to Add/Update the Stock based on your options?", said.First())
            Assert.Contains("Codes Added: 1", said.Last())
            Dim id = s.Scalar("SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", "KNOB505")
            Assert.Equal("12", s.Scalar("SELECT sLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID = ? AND sRANGEID = ?", id, RangeId("NOT REQUIRED")))
            Assert.Equal(supplierId, s.Scalar("SELECT sSUPPID FROM s3STOCKSUPPS WHERE sSTOCKID = ?", id))
            Dim c = s.Sql("SELECT sRETAILCOST, sCOMMCOST, sMINORDQTY, sPACKSIZE, sREQQTY, sLEADTIME FROM s3STOCKSUPPLIERS WHERE sSUPPLIERID = ?", supplierId)
            Assert.Equal({"10", "8", "2", "5", "3", "7"}, Enumerable.Range(0, 6).Select(Function(i) CStr(c.Fields(i).Value)))
            Dim l = s.Sql("SELECT sMAX, sMIN FROM s3STOCKRANGELEVELS WHERE sSTOCKID = ?", id)
            Assert.Equal({"40", "4"}, Enumerable.Range(0, 2).Select(Function(i) CStr(l.Fields(i).Value)))
        Finally
            s.Sql("DELETE FROM s3RANGES WHERE rRANGENAME = ?", "NOT REQUIRED")
            IO.File.Delete(file)
        End Try
    End Sub

    ' Goods In: a delivery note of a supplier is made, the purchase order it brings is linked to it,
    ' and its line is booked in: 4 of the 6 first, with the reason the rest is short, then the other
    ' 2: the order line is received, the order closed, the item's range gains the stock it had on
    ' order, and each receipt is logged with its quantity and the levels before and after it.
    <Fact>
    Public Sub GoodsInBooksADeliveryAgainstAPurchaseOrder()
        Dim id = StockItemWithARange(81, "HINGE9", "Standard")
        ' the supplier (Suppliers) and its code for the item (Stock Records); an order of 6 (Purchasing)
        Supplier("HGS", "Hinge Supplies")
        StockSupplier("HINGE9", "Standard", "Hinge Supplies", "HG-9", "Hinge 9", "3", "2")
        Dim po = PurchaseOrder("Hinge Supplies", "HINGE9", 6, "HGS-6")
        Dim line = s.Scalar("SELECT SYSID FROM s3POLINE WHERE pPONO = ?", po)

        Dim f = Session.Find(Of frmGoodsIn)(s.OpenFresh("Goods In", "Delivery Notes"))
        Assert.Equal({"Please fill in all the fields"}, s.Saying(Sub() f.btnNewPO.PerformClick()))
        f.tbSup.Text = "Hinge"
        s.Picking(Sub() f.btSupFind.PerformClick())
        s.Picking(Sub() f.btRecBy.PerformClick())
        Assert.Equal("Hinge Supplies", f.tbSup.Text)
        f.tbDispatch.Text = "DN-77"
        f.tbTime.Text = "09:30:00"
        Assert.Equal({"Created Note"}, s.Saying(Sub() f.btnNewPO.PerformClick()))
        Dim note = f.lviewPOList.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "DN-77")
        s.Boxes.Run(Sub() note.Selected = True)
        Assert.Equal("Hinge Supplies", f.tbSup.Text)
        f.tbRelPo.Text = po
        s.Picking(Sub() f.btRelPo.PerformClick())
        Assert.Equal({"Created link"}, s.Saying(Sub() f.btAddPo.PerformClick()))
        ' (the note's list of orders shows only orders made for a customer; this one is for stock)
        Assert.Equal(s.Scalar("SELECT SYSID FROM s3POMAIN WHERE pPONO = ?", po), s.Scalar("SELECT POID FROM s3DISPATCHNOTEPOS WHERE DISPNOTEID = ?", f.tbDISPNOTESYSID.Text))

        s.Boxes.Run(Sub() f.tcGoodsIn.SelectedTab = f.tpUpdate)
        Assert.Equal(1, f.lvUpdate.Items.Count)
        s.Boxes.Run(Sub() f.lvUpdate.Items(0).Selected = True)
        Assert.Equal("6", f.tbReq.Text)
        f.tbQTYREC.Text = "4"
        Assert.True(f.cbReason.Visible)
        s.Boxes.Run(Sub() Session.Invoke(f.cbReason, "OnDropDown", EventArgs.Empty))
        f.cbReason.SelectedItem = "Missing"
        Dim no As New MessageBoxes(2)   ' no labels printed
        no.Run(Sub() f.btUpdate.PerformClick())
        Assert.Equal({"Line update successful. Print Labels?"}, no.Said)
        Assert.Equal("MIS", s.Scalar("SELECT pSTATUS FROM s3POLINE WHERE SYSID = ?", line))
        Assert.Equal("ORD", s.Scalar("SELECT pSTATUS FROM s3POMAIN WHERE pPONO = ?", po))
        s.Boxes.Run(Sub() f.lvUpdate.Items(0).Selected = True)
        Assert.Equal("2", f.tbReq.Text)
        f.tbQTYREC.Text = "2"
        Assert.False(f.cbReason.Visible)
        no = New MessageBoxes(2)
        no.Run(Sub() f.btUpdate.PerformClick())
        Assert.Equal({"Line update successful. Print Labels?", "Accounts have been informed."}, no.Said)
        Assert.Equal(6, CInt(s.Scalar("SELECT pQTYREC FROM s3POLINE WHERE SYSID = ?", line)))
        Assert.Equal("REC", s.Scalar("SELECT pSTATUS FROM s3POLINE WHERE SYSID = ?", line))
        Assert.Equal("REC", s.Scalar("SELECT pSTATUS FROM s3POMAIN WHERE pPONO = ?", po))
        Dim levels = s.Sql("SELECT sCURRENT, sONORDER, sUNALLOCATED FROM s3STOCKRANGELEVELS WHERE sSTOCKID = ?", id)
        Assert.Equal({6, 0, 6}, Enumerable.Range(0, 3).Select(Function(i) CInt(levels.Fields(i).Value)))
        Assert.Equal({"GOODS IN 4: current 0 -> 4, on order 6 -> 2, unallocated 0 -> 4",
                      "GOODS IN 2: current 4 -> 6, on order 2 -> 0, unallocated 4 -> 6"}, Moves(id))
        Assert.Equal("DN-77", s.Scalar("SELECT ID FROM agSTOCKTRANSACTION WHERE STOCKID = ?", id))
    End Sub

    ' Goods In: a new delivery note whose time is not a time is not saved, and the program says so
    ' instead of failing.
    <Fact>
    Public Sub GoodsInSaysANotesTimeIsNotATime()
        Supplier("TMS", "Time Supplies")
        Dim f = Session.Find(Of frmGoodsIn)(s.OpenFresh("Goods In", "Delivery Notes"))
        f.tbSup.Text = "Time Supp"
        s.Picking(Sub() f.btSupFind.PerformClick())
        s.Picking(Sub() f.btRecBy.PerformClick())
        f.tbDispatch.Text = "DN-78"
        f.tbTime.Text = "half nine"
        Assert.StartsWith("Error :", s.Saying(Sub() f.btnNewPO.PerformClick()).Single())
        Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM s3DISPATCHNOTES WHERE DISPNO = ?", "DN-78"))
    End Sub

    ' Stock Valuations values a bought-in item at its default supplier's cost times its current
    ' level, by range: nothing while none is in stock (and says why), 40 once 5 at 8 are booked in.
    <Fact>
    Public Sub StockValuationsFollowTheLevel()
        StockItemWithARange(79, "PANEL9", "Panel")
        ' its supplier's prices (retail 10, commercial 6 for a pack of 1) on the Stock Records Ranges tab
        Supplier("PNL", "Panel Supplies")
        StockSupplier("PANEL9", "Panel", "Panel Supplies", "P-9", "Panel 9", "10", "6")
        Dim page = s.OpenFresh(Stock, "Stock Valuations")
        Dim f = Session.Find(Of frmStockVals)(page)
        f.txtStockSearch.Text = "PANEL9"
        Dim value = Function()
                        Assert.Empty(s.Saying(Sub() f.btnRefreshView.PerformClick()))
                        Dim v = f.GridViewValues
                        Assert.Equal(1, v.RowCount)
                        Return String.Join("|", {"RANGE", "Current (£)", "Info"}.Select(Function(c) Convert.ToString(v.GetRowCellValue(0, c))))
                    End Function
        Assert.Equal("Panel|0|Current level zero.", value())
        BookIn("PANEL9", "BINPANEL9", 5)
        s.Boxes.Run(Sub() s.Main.xtcMain.SelectedTabPage = page)   ' back to the valuations' tab
        Assert.Equal("Panel|40|", value())
        f.txtStockSearch.Text = "NOSUCH"
        Assert.Equal({"Can't find stock item NOSUCH"}, s.Saying(Sub() f.btnRefreshView.PerformClick()))
    End Sub

    ' Expected/Overdue Deliveries shows, on the day a purchase order is wanted (tomorrow), its
    ' supplier with the order (its number and the supplier's reference).
    <Fact>
    Public Sub ExpectedDeliveriesShowAnOrderOnItsDay()
        ' an item, its supplier and the supplier's code for it; an ordered purchase order
        StockItemWithARange(82, "BRACKET1", "Bracket")
        Supplier("EXP", "Expected Supplies")
        StockSupplier("BRACKET1", "Bracket", "Expected Supplies", "EX-1", "Bracket", "1", "1")
        Dim po = PurchaseOrder("Expected Supplies", "BRACKET1", 3, "REF-A")
        Dim f = Session.Find(Of frmExpectedDels)(s.OpenFresh("Goods In", "Expected/Overdue Deliveries"))
        Dim wanted = Today.AddDays(1)
        If wanted.DayOfWeek = DayOfWeek.Monday Then s.Boxes.Run(Sub() f.btnForward.PerformClick())   ' (next week's)
        Dim day = {f.tvMon, f.tvTue, f.tvWed, f.tvThu, f.tvFri, f.tvSat, f.tvSun}((CInt(wanted.DayOfWeek) + 6) Mod 7)
        Dim supplierNode = day.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "Expected Supplies")
        Assert.Equal({po & " - REF-A"}, supplierNode.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
    End Sub

    ' All PO's: a line of an ordered purchase order is un-ordered (Un-Order Item, confirmed), then the
    ' whole order (Un-Order, confirmed): the range's stock on order goes back by the line's quantity
    ' once, not a second time for the line already un-ordered.
    <Fact>
    Public Sub AllPOsUnOrdersALineThenTheOrderTakingItsStockOffOrderOnce()
        Dim id = StockItemWithARange(88, "LATCH8", "Latch")
        Supplier("LAT", "Latch Supplies")
        StockSupplier("LATCH8", "Latch", "Latch Supplies", "LT-8", "Latch 8", "1", "1")
        Dim po = PurchaseOrder("Latch Supplies", "LATCH8", 4, "LAT-4")
        Assert.Equal("4", s.Scalar("SELECT sONORDER FROM s3STOCKRANGELEVELS WHERE sSTOCKID = ?", id))
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenFresh("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiAllPO.PerformClick())
        Dim f = Session.Find(Of frmPOAll)(menu.xtcPurchasing.SelectedTabPage)
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())   ' (the tab may be open from before)
        s.Boxes.Run(Sub() f.lviewPOList.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = po).Selected = True)
        s.Boxes.Run(Sub() f.lviewItems.Items(0).Selected = True)
        Assert.Equal({"Un-Order the Selected Item?", "Item Un-Ordered."}, s.Saying(Sub() f.btnUnOrdItem.PerformClick()))
        Assert.Equal("0", s.Scalar("SELECT sONORDER FROM s3STOCKRANGELEVELS WHERE sSTOCKID = ?", id))
        Assert.Equal({"Mark this P.O. as Un-Ordered?", "The P.O.'s Ordered Status was Changed."}, s.Saying(Sub() f.btnUnOrder.PerformClick()))
        Assert.Equal("0", s.Scalar("SELECT sONORDER FROM s3STOCKRANGELEVELS WHERE sSTOCKID = ?", id))
    End Sub

    ' PO Invoicing, by the date ordered (From a week ago, To today, as it opens), lists an order
    ' placed today; its line, of nothing invoiced yet, is not ticked paid by a click on its Pay box.
    <Fact>
    Public Sub POInvoicingListsAnOrderPlacedTodayAndPaysNoLineNotInvoiced()
        StockItemWithARange(89, "CATCH8", "Catch")
        Supplier("CAT", "Catch Supplies")
        StockSupplier("CATCH8", "Catch", "Catch Supplies", "CT-8", "Catch 8", "1", "1")
        Dim po = PurchaseOrder("Catch Supplies", "CATCH8", 2, "CAT-2")
        Dim f = Session.Find(Of frmPOInv)(s.OpenFresh("Finance", "PO Invoicing"))
        s.Boxes.Run(Sub() f.rgDateOpts.SelectedIndex = 1)
        Assert.Empty(s.Saying(Sub() f.btnRefresh.PerformClick()))
        Assert.Contains(po, Enumerable.Range(0, f.gvPOs.RowCount).Select(Function(i) CStr(f.gvPOs.GetRowCellValue(i, "PO No"))))
        s.Boxes.Run(Sub() f.gvPOs.FocusedRowHandle = Enumerable.Range(0, f.gvPOs.RowCount).Single(Function(i) CStr(f.gvPOs.GetRowCellValue(i, "PO No")) = po))
        Assert.Equal(1, f.gvItems.RowCount)
        Assert.Equal("0", CStr(f.gvItems.GetRowCellValue(0, "Inv Qty")))
        Dim table = f.gcItems.Controls.OfType(Of DataGridView)().Single()
        Dim cell = table.Rows(0).Cells.Cast(Of DataGridViewCell)().Single(Function(c) c.OwningColumn.DataPropertyName = "Pay")
        Assert.Empty(s.Saying(Sub()
                                  table.CurrentCell = cell
                                  GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(table, {New DataGridViewCellEventArgs(cell.ColumnIndex, 0)})
                              End Sub))
        Assert.False(CBool(f.gvItems.GetRowCellValue(0, "Pay")))
    End Sub

    ' What New/Amend PO's needs of its user (EnterBuyer, once) and the customer the orders are for.
    Private Sub EnterStockRoom()
        If s.Scalar("SELECT COUNT(*) FROM s3PURCHASINGPOWER") = "0" Then s.EnterBuyer()
        If s.Scalar("SELECT COUNT(*) FROM s3CUSTOMER WHERE NAME = ?", "Stock Room") = "0" Then
            ' the customer the order is for, saved on Help Desk > Customers (New, every box, the first
            ' item of each list, Save New), with what its lists need entered on System Options: a sales
            ' outlet (Sales Outlets) and a credit and a manager code (Lookup Maintenance)
            Dim m = s.SysMenu()
            If s.Scalar("SELECT COUNT(*) FROM s3SALESOUTLETS") = "0" Then
                s.Boxes.Run(Sub() m.bbiSalesOutlets.PerformClick())
                Dim outlets = Session.Find(Of frmSalesOutlets)(m.xtcSystem.SelectedTabPage)
                outlets.txtOutletNo.Text = "1" : outlets.txtAccNo.Text = "STORE" : outlets.txtOutletName.Text = "Stores" : outlets.txtCredLimit.Text = "500"
                outlets.cboxStatus.Text = "OK" : outlets.cboxType.Text = "System" : outlets.cboxDivision.Text = "System"
                outlets.txtAdd1.Text = "1 Mill Lane" : outlets.txtTelNo.Text = "0123"
                s.Boxes.Run(Sub() Session.Invoke(outlets.btnAddNew, "OnClick", EventArgs.Empty))
            End If
            s.Boxes.Run(Sub() m.bbiLUMaint.PerformClick())
            Dim lookups = Session.Find(Of frmLUMaint)(m.xtcSystem.SelectedTabPage)
            For Each row In {({"Credit Codes", "cCODE", "30D"}), ({"Manager Codes", "mSTAFFCODE", "AB"})}
                Dim v = lookups.GridViewTables
                v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).Single(Function(i) CStr(v.GetRowCellValue(i, "Table")) = row(0))
                s.Boxes.Run(Sub() Session.Invoke(lookups.btnAddNew, "OnClick", EventArgs.Empty))
                lookups.GridViewTableDetails.SetRowCellValue(lookups.GridViewTableDetails.RowCount - 1, row(1), row(2))
                s.Boxes.Run(Sub() Session.Invoke(lookups.btnSaveNew, "OnClick", EventArgs.Empty))
            Next
            Dim c = Session.Find(Of frmCusts)(s.OpenFresh("Help Desk", "Customers"))
            s.Boxes.Run(Sub() c.btnNew.PerformClick())
            c.txtCustName.Text = "Stock Room"
            c.txtCreditLimit.Text = "1000"
            c.txtAdd1.Text = "1 Mill Lane" : c.txtAdd2.Text = "Town" : c.txtAdd3.Text = "County" : c.txtAdd4.Text = "Region"
            c.txtPostCode.Text = "AB1 2CD" : c.txtTelno.Text = "0123456" : c.txtContactF.Text = "Ann" : c.txtContactS.Text = "Smith"
            For Each b In {c.cboxCredCode, c.cboxStatus, c.cboxOutlet, c.cboxManagerCode, c.cboxTitle, c.cboxCustType}
                b.SelectedIndex = 0
            Next
            Assert.Equal({"Are you sure you want to Save the New Customer Details?", "New Customer Details Saved."}, s.Saying(Sub() c.btnSave.PerformClick()))
        End If
    End Sub

    ' Purchasing > New/Amend PO's opened afresh, keyed as PurchaseOrder keys it up to the line's
    ' employee: the supplier, the customer, our code, the quantity, the cost centre and the account code.
    Private Function KeyedPurchaseOrderLine(ByVal supplierName As String, ByVal code As String, ByVal qty As Integer) As frmPONew
        EnterStockRoom()
        Dim menu = Session.Find(Of myPurchasingMenu)(s.OpenFresh("Finance", "Purchasing"))
        s.Boxes.Run(Sub() menu.bbiNewAmend.PerformClick())
        Dim f = Session.Find(Of frmPONew)(menu.xtcPurchasing.SelectedTabPage)
        f.cboxSuppName.SelectedItem = supplierName
        f.cboxCustName.SelectedItem = "Stock Room"
        f.txtCode.Text = code
        f.txtQty.Text = CStr(qty)
        f.txtCostCentre.Text = "GEN"
        f.txtAccCode.Text = "4000"
        Return f
    End Function

    ' New/Amend PO's saves the keyed order with the supplier's reference, wanted on the day given;
    ' gives its number.
    Private Function SavedPurchaseOrder(ByVal f As frmPONew, ByVal suppRef As String, ByVal wanted As Date) As String
        f.txtSuppRef.Text = suppRef
        f.chkReqDelDate.Checked = True
        f.dtpReqDelDate.Value = wanted
        Dim said = s.Saying(Sub() f.btnSavePO.PerformClick())
        Dim no = s.Scalar("SELECT ISNULL(MAX(pPONO), 0) FROM s3POMAIN WHERE pSUPPREF = ?", suppRef)
        Assert.Equal({"Save this New Purchase Order?", "P.O. No " & no & " Saved and waiting for Authorisation."}, said)
        Return no
    End Function

    ' New/Amend PO's: a line for a customer's job (I/E double-clicked to E, then the customer's name,
    ' reference and job number; no employee, whose list is on the internal panel) is added, and the
    ' order saved with it.
    <Fact>
    Public Sub NewAmendPOsSavesAnExternalLineWithNoEmployee()
        StockItemWithARange(85, "SHELF5", "Shelf")
        Supplier("SHF", "Shelf Supplies")
        StockSupplier("SHELF5", "Shelf", "Shelf Supplies", "SH-5", "Shelf 5", "1", "1")
        Dim f = KeyedPurchaseOrderLine("Shelf Supplies", "SHELF5", 2)
        s.Boxes.Run(Sub() Session.Invoke(f.txtIntorExt, "OnDoubleClick", EventArgs.Empty))
        f.txtCustName.Text = "Ann Smith" : f.txtCustRef.Text = "AS-1" : f.txtJobNo.Text = "41"
        Assert.Empty(s.Saying(Sub() f.btnAddItem.PerformClick()))
        Dim no = SavedPurchaseOrder(f, "SHF-2", Today.AddDays(1))
        Dim rs = s.Sql("SELECT pINTOREXT, pECUSTNAME, pEJOBNO FROM s3POLINE WHERE pPONO = ?", no)
        Assert.Equal({"E", "Ann Smith", "41"}, Enumerable.Range(0, 3).Select(Function(i) CStr(rs.Fields(i).Value)))
    End Sub

    ' New/Amend PO's takes today as the day an order is wanted: the order is saved, then amended
    ' (confirmed) and copied (confirmed) to a new order wanted today too.
    <Fact>
    Public Sub NewAmendPOsSavesAndCopiesAnOrderWantedToday()
        StockItemWithARange(86, "RAIL6", "Rail")
        Supplier("RLS", "Rail Supplies")
        StockSupplier("RAIL6", "Rail", "Rail Supplies", "RL-6", "Rail 6", "1", "1")
        Dim f = KeyedPurchaseOrderLine("Rail Supplies", "RAIL6", 2)
        f.cboxEmpName.SelectedIndex = 0
        Assert.Empty(s.Saying(Sub() f.btnAddItem.PerformClick()))
        Dim no = SavedPurchaseOrder(f, "RLS-2", Today)
        f.txtAmendPO.Text = no
        Assert.Equal({"All current P.O. information will be cleared. Continue?"}, s.Saying(Sub() f.btnAmend.PerformClick()))
        Dim said = s.Saying(Sub() f.btnCopyPO.PerformClick())
        Dim copy = s.Scalar("SELECT MAX(pPONO) FROM s3POMAIN WHERE pSUPPREF = ?", "RLS-2")
        Assert.Equal({"Copy this Purchase Order to a New UnAuthorised Purchase Order?", "Purchase Order was Copied to New No " & copy & " and is waiting for Authorisation."}, said)
        Assert.Equal(Today, CDate(s.Sql("SELECT pREQDELDATE FROM s3POMAIN WHERE pPONO = ?", copy).Fields(0).Value))
    End Sub

    ' New/Amend PO's: Amend of an earlier order, answered No, leaves the order being keyed a new one,
    ' which is then saved.
    <Fact>
    Public Sub NewAmendPOsStillSavesANewOrderWhenAmendIsAnsweredNo()
        StockItemWithARange(87, "KNOB7", "Knob")
        Supplier("KNS", "Knob Stores")
        StockSupplier("KNOB7", "Knob", "Knob Stores", "KN-7", "Knob 7", "1", "1")
        Dim f = KeyedPurchaseOrderLine("Knob Stores", "KNOB7", 1)
        f.cboxEmpName.SelectedIndex = 0
        Assert.Empty(s.Saying(Sub() f.btnAddItem.PerformClick()))
        Dim earlier = SavedPurchaseOrder(f, "KNB-1", Today.AddDays(1))
        f = KeyedPurchaseOrderLine("Knob Stores", "KNOB7", 2)
        f.txtAmendPO.Text = earlier
        Dim no As New MessageBoxes(2)
        no.Run(Sub() f.btnAmend.PerformClick())
        Assert.Equal({"All current P.O. information will be cleared. Continue?"}, no.Said)
        f.cboxEmpName.SelectedIndex = 0
        Assert.Empty(s.Saying(Sub() f.btnAddItem.PerformClick()))
        SavedPurchaseOrder(f, "KNB-2", Today.AddDays(1))
    End Sub

    ' New/Amend PO's: an amended order of two lines is updated as it stands; an update that cannot write
    ' its second line again (a date cell of the line that is no date) keeps both lines it had.
    <Fact>
    Public Sub NewAmendPOsKeepsAnOrdersLinesWhenItsUpdateFails()
        StockItemWithARange(591, "CLIP5", "Clip")
        Supplier("CLS", "Clip Supplies")
        StockSupplier("CLIP5", "Clip", "Clip Supplies", "CL-5", "Clip 5", "1", "1")
        Dim f = KeyedPurchaseOrderLine("Clip Supplies", "CLIP5", 1)
        f.cboxEmpName.SelectedIndex = 0
        Assert.Empty(s.Saying(Sub() f.btnAddItem.PerformClick()))
        f.txtCode.Text = "CLIP5" : f.txtQty.Text = "2" : f.txtCostCentre.Text = "GEN" : f.txtAccCode.Text = "4000"
        f.cboxEmpName.SelectedIndex = 0
        Assert.Empty(s.Saying(Sub() f.btnAddItem.PerformClick()))
        Dim no = SavedPurchaseOrder(f, "CLS-1", Today.AddDays(1))
        f.txtAmendPO.Text = no
        Assert.Equal({"All current P.O. information will be cleared. Continue?"}, s.Saying(Sub() f.btnAmend.PerformClick()))
        Assert.Contains("Purchase Order No " & no & " has been Updated.", s.Saying(Sub() f.btnUpdatePO.PerformClick()))
        f.lviewItems.Items(1).SubItems(20).Text = "no date"
        Assert.Contains("Error Updating P.O. Item Details.", s.Saying(Sub() f.btnUpdatePO.PerformClick()))
        Assert.Equal("2", s.Scalar("SELECT COUNT(*) FROM s3POLINE WHERE pPONO = ?", no))
    End Sub

    ' Route Maintenance adds a route type to the default machine group and lists it; a route type
    ' with no name is refused.
    <Fact>
    Public Sub RouteMaintenanceAddsARouteType()
        DefaultMachineGroup(7986001, "Cutting")
        Dim f = Session.Find(Of frmRouteMaintenance)(s.OpenFresh(Stock, "Route Maintenance"))
        Assert.Equal({"Please fill in all fields"}, s.Saying(Sub() f.BtnAdd.PerformClick()))
        f.txtroutename.Text = "Cut and edge"
        f.ChkX.Checked = True
        Dim said = s.Saying(Sub() f.BtnAdd.PerformClick())
        Assert.Empty(said)
        Dim v = f.GvRouteTypes
        Dim row = Enumerable.Range(0, v.RowCount).Single(Function(i) CStr(v.GetRowCellValue(i, "Name")) = "Cut and edge")
        Dim group = s.Scalar("SELECT GROUPID FROM agROUTETYPETYPES WHERE ROUTENAME = ?", "Cut and edge")
        Assert.Equal(DefaultGroupId(), group)
        Assert.Equal(s.Scalar("SELECT sGROUPNAME FROM agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?", group), CStr(v.GetRowCellValue(row, "Group")))
    End Sub

    ' Stock Blocking takes a customer type into its blocking list once; a second time it says so.
    <Fact>
    Public Sub StockBlockingTakesACustomerType()
        ' a division and a customer type of it, entered in System Options > Divisions/Customer Types
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiDivisions.PerformClick())
        Dim types = Session.Find(Of frmCustTypes)(m.xtcSystem.SelectedTabPage)
        types.txtDivName.Text = "Trade"
        types.txtDivCode.Text = "TR"
        Assert.Empty(s.Saying(Sub() types.btnAddNewDiv.PerformClick()))
        types.txtCustName.Text = "Trade counter"
        types.txtCustCode.Text = "TRD"
        types.cboxCustDivision.SelectedItem = "Trade"
        Assert.Empty(s.Saying(Sub() types.btnAddNewCust.PerformClick()))
        Dim f = Session.Find(Of frmStockCustTypeBlock)(s.OpenFresh(Stock, "Stock Blocking"))
        Dim v = f.gvCustTypes
        v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).Single(Function(i) CStr(v.GetRowCellValue(i, "Customer Type")) = "Trade counter")
        Assert.Empty(s.Saying(Sub() f.btnAddNewCustType.PerformClick()))
        Assert.Contains("Trade counter", Enumerable.Range(0, f.gvBlocked.RowCount).Select(Function(i) Convert.ToString(f.gvBlocked.GetRowCellValue(i, "Cust Type"))))
        Assert.Equal({"The customer type has already been added. Please add to the current blocking options for it."}, s.Saying(Sub() f.btnAddNewCustType.PerformClick()))
    End Sub

    ' Stock Blocking: a stock type blocked for one newly added customer type leaves another newly
    ' added type, which has no option yet, in the blocking list.
    <Fact>
    Public Sub StockBlockingKeepsAnotherNewCustomerTypeWhenOneTakesAnOption()
        Dim t = Session.Find(Of frmStockTypes)(s.OpenFresh(Stock, "Stock Types"))
        t.txtCode.Text = "91"
        t.txtDesc.Text = "Blocked type"
        Assert.Empty(s.Saying(Sub() t.btnAddNew.PerformClick()))
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiDivisions.PerformClick())
        Dim types = Session.Find(Of frmCustTypes)(m.xtcSystem.SelectedTabPage)
        types.txtDivName.Text = "Export"
        types.txtDivCode.Text = "EX"
        Assert.Empty(s.Saying(Sub() types.btnAddNewDiv.PerformClick()))
        For Each name In {"Export agent", "Export direct"}
            types.txtCustName.Text = name
            types.txtCustCode.Text = Left(name, 1) & Right(name, 2).ToUpper()
            types.cboxCustDivision.SelectedItem = "Export"
            Assert.Empty(s.Saying(Sub() types.btnAddNewCust.PerformClick()))
        Next
        Dim f = Session.Find(Of frmStockCustTypeBlock)(s.OpenFresh(Stock, "Stock Blocking"))
        Dim pick = Sub(v As DevExpress.XtraGrid.Views.Grid.GridView, col As String, text As String) v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).Single(Function(i) Convert.ToString(v.GetRowCellValue(i, col)) = text)
        For Each name In {"Export agent", "Export direct"}
            pick(f.gvCustTypes, "Customer Type", name)
            Assert.Empty(s.Saying(Sub() f.btnAddNewCustType.PerformClick()))
        Next
        pick(f.gvBlocked, "Cust Type", "Export agent")
        pick(f.gvProdTypes, "Description", "Blocked type")
        Assert.Empty(s.Saying(Sub() f.btnAddProdType.PerformClick()))
        f = Session.Find(Of frmStockCustTypeBlock)(s.OpenFresh(Stock, "Stock Blocking"))
        Assert.Contains("Export direct", Enumerable.Range(0, f.gvBlocked.RowCount).Select(Function(i) Convert.ToString(f.gvBlocked.GetRowCellValue(i, "Cust Type"))))
    End Sub

    ' Routes adds a route stage (description, code, cost) to the default machine group and lists it;
    ' one with a field left empty is refused.
    <Fact>
    Public Sub RoutesAddsARouteStage()
        DefaultMachineGroup(7989001, "Edging")
        Dim f = Session.Find(Of frmAddRoute)(s.OpenFresh(Stock, "Routes"))
        f.tbRoute.Text = "Edge band"
        f.tbCode.Text = "EB1"
        Assert.Equal({"Please fill in all fields"}, s.Saying(Sub() f.btAddColourSelection.PerformClick()))
        f.tbCost.Text = "2.5"
        Assert.Empty(s.Saying(Sub() f.btAddColourSelection.PerformClick()))
        Dim stage = f.lvROUTES.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Edge band")
        Assert.Equal({"Edge band", "EB1", "2.5"}, stage.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(3).Select(Function(x) x.Text))
        Assert.Equal(s.Scalar("SELECT sGROUPNAME FROM agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?", DefaultGroupId()), stage.SubItems(4).Text)
    End Sub

    ' Ranges adds two ranges, each with the price group and catalogue type picked from their lists,
    ' and lists them; a range whose name is taken already is refused.
    <Fact>
    Public Sub RangesAddsTwoRangesAndRefusesADuplicate()
        Dim f = Session.Find(Of frmRanges)(s.OpenFresh(Stock, "Ranges"))
        For Each name In {"Oak Shaker", "Walnut Slab"}
            f.txtRangeName.Text = name
            s.Picking(Sub() f.btLUPriceGroup.PerformClick())
            s.Picking(Sub() f.btLUCatType.PerformClick())
            Assert.Equal({"Add the New Range Details?", "The New Range was Added successfully."}, s.Saying(Sub() f.btAddRange.PerformClick()))
        Next
        Dim listed = f.lvRanges.Items.Cast(Of ListViewItem)().Where(Function(i) i.Text = "Oak Shaker" OrElse i.Text = "Walnut Slab").ToList()
        Assert.Equal({"Oak Shaker", "Walnut Slab"}, listed.Select(Function(i) i.Text))
        Assert.All(listed, Sub(i) Assert.Equal({"0", "NOT REQUIRED"}, {i.SubItems(1).Text, i.SubItems(6).Text}))
        f.txtRangeName.Text = "Oak Shaker"
        s.Picking(Sub() f.btLUPriceGroup.PerformClick())
        Assert.Equal({"You cannot Add this Range as it already exists. Please check and re-enter."}, s.Saying(Sub() f.btAddRange.PerformClick()))
        Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM s3RANGES WHERE rRANGENAME = ?", "Oak Shaker"))
    End Sub

    ' Routes New adds a route stage (description, code, cost) to the default machine group and lists it.
    <Fact>
    Public Sub RoutesNewAddsARouteStage()
        DefaultMachineGroup(7992001, "Drilling")
        Dim f = Session.Find(Of frmRoutes)(s.OpenFresh(Stock, "Routes New"))
        f.TxtRouteName.Text = "Hinge bore"
        f.TxtCode.Text = "HB1"
        f.TxtCost.Text = "1.5"
        Dim said = s.Saying(Sub() f.BtnAdd.PerformClick())
        Assert.Empty(said)
        Dim v = f.GvRoutes
        Dim row = Enumerable.Range(0, v.RowCount).Single(Function(i) CStr(v.GetRowCellValue(i, "Description")) = "Hinge bore")
        Assert.Equal({"HB1", "1.5"}, {CStr(v.GetRowCellValue(row, "Code")), Convert.ToString(v.GetRowCellValue(row, "Cost"))})
        Assert.Equal(s.Scalar("SELECT sGROUPNAME FROM agMACHINEGROUPS WHERE sSYSMACHINEGROUPS = ?", DefaultGroupId()), CStr(v.GetRowCellValue(row, "Group")))
    End Sub

    ' Routes New removes a route stage that has a work type (added in Route Maintenance) attached,
    ' and lists it no more.
    <Fact>
    Public Sub RoutesNewRemovesARouteStageWithAWorkType()
        DefaultMachineGroup(7992001, "Drilling")
        Dim rm = Session.Find(Of frmRouteMaintenance)(s.OpenFresh(Stock, "Route Maintenance"))
        rm.txtroutename.Text = "Bore"
        Assert.Empty(s.Saying(Sub() rm.BtnAdd.PerformClick()))
        Dim f = Session.Find(Of frmRoutes)(s.OpenFresh(Stock, "Routes New"))
        f.TxtRouteName.Text = "Dowel bore" : f.TxtCode.Text = "DB1" : f.TxtCost.Text = "2"
        Assert.Empty(s.Saying(Sub() f.BtnAdd.PerformClick()))
        Dim v = f.GvRoutes
        Dim focus = Sub() s.Boxes.Run(Sub() v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).Single(Function(i) CStr(v.GetRowCellValue(i, "Description")) = "Dowel bore"))
        focus()
        s.Boxes.Run(Sub() f.ComType.SelectedItem = "Bore")
        Assert.Empty(s.Saying(Sub() f.BtnAddType.PerformClick()))
        Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM agROUTETYPES t JOIN s3ROUTESTAGES r ON r.SYSID = t.RouteSys WHERE r.rROUTEDESCRIPTION = ?", "Dowel bore"))
        focus()
        Assert.Equal({"Delete route: Dowel bore"}, s.Saying(Sub() f.BtnRemove.PerformClick()))
        Assert.DoesNotContain("Dowel bore", Enumerable.Range(0, v.RowCount).Select(Function(i) CStr(v.GetRowCellValue(i, "Description"))))
        ' (the work type removed again in Route Maintenance, and that screen closed: it fills its name
        ' box from the first type it lists)
        rm = Session.Find(Of frmRouteMaintenance)(s.OpenFresh(Stock, "Route Maintenance"))
        s.Boxes.Run(Sub() rm.GvRouteTypes.FocusedRowHandle = Enumerable.Range(0, rm.GvRouteTypes.RowCount).Single(Function(i) CStr(rm.GvRouteTypes.GetRowCellValue(i, "Name")) = "Bore"))
        Assert.Equal({"Delete type: Bore"}, s.Saying(Sub() rm.BtnRemove.PerformClick()))
        s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Single(Function(p) p.Controls.Contains(rm)).Dispose()
    End Sub

    ' Update Products reads a supplier's price file (the supplier's id on each line) and updates the
    ' ticked details of the supplier's code: its description, retail and commercial costs and the
    ' range's list price.
    <Fact>
    Public Sub UpdateProductsUpdatesTheSuppliersPrices()
        Dim id = StockItemWithARange(80, "KNOB3", "Brass")
        Dim supplierId = Supplier("KNB", "Knob Supplies")
        ' the supplier's code for the item (retail 10, commercial 6), on the Stock Records Ranges tab
        StockSupplier("KNOB3", "Brass", "Knob Supplies", "K-3", "Knob 3", "10", "6")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "StockJobs prices " & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(file, {"0," & supplierId & ",Knob Supplies,KNOB3,K-3,Brass knob 3,12,7,K-3,25"})
        Dim f = Session.Find(Of frmImport)(s.OpenFresh(Stock, "Update Products"))
        s.WithFile("Open", file, Sub() Session.Invoke(f.tbFileName, "OnClick", EventArgs.Empty))
        Assert.Equal(file, f.tbFileName.Text)
        s.Boxes.Run(Sub() f.Button1.PerformClick())
        Assert.Equal("K-3", CStr(f.dgvImp.Rows(0).Cells("SUPPCODE").Value))
        For Each c In {f.cbUseSuppID, f.cbDesc, f.cbRetail, f.cbComm, f.cbList}
            c.Checked = True
        Next
        Dim said = s.Saying(Sub() f.Button2.PerformClick())
        Assert.Equal("Are you Sure you want to Update the Supplier Information?", said.First())
        ' (the file's line is updated; then the grid's empty row for a new line, which the loop also
        ' reads, ends the run with the program's "Problem with update", as it would on Windows)
        Assert.StartsWith("Problem with update", said.Last())
        Dim r = s.Sql("SELECT sSUPPDESC, sRETAILCOST, sCOMMCOST FROM s3STOCKSUPPLIERS WHERE sSUPPCODE = ?", "K-3")
        Assert.Equal({"Brass knob 3", "12", "7"}, Enumerable.Range(0, 3).Select(Function(i) Convert.ToString(r.Fields(i).Value)))
        Assert.Equal("25", s.Scalar("SELECT sLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID = ?", id))
        IO.File.Delete(file)
    End Sub

    ' Update Products reads a line shorter than the file's columns as empty where it ends: a line
    ' with no description does not take the description of the line before it.
    <Fact>
    Public Sub UpdateProductsGivesAShortLineNoValueOfTheLineBefore()
        StockItemWithARange(83, "PULL1", "Pewter")
        StockItemWithARange(84, "PULL2", "Copper")
        Dim supplierId = Supplier("PLS", "Pull Supplies")
        StockSupplier("PULL1", "Pewter", "Pull Supplies", "PL-1", "Pull 1")
        StockSupplier("PULL2", "Copper", "Pull Supplies", "PL-2", "Pull 2")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "StockJobs short line " & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(file, {"0," & supplierId & ",Pull Supplies,PULL1,PL-1,Pewter pull,12,7,PL-1,25", "0," & supplierId & ",Pull Supplies,PULL2,PL-2"})
        Dim f = Session.Find(Of frmImport)(s.OpenFresh(Stock, "Update Products"))
        s.WithFile("Open", file, Sub() Session.Invoke(f.tbFileName, "OnClick", EventArgs.Empty))
        s.Boxes.Run(Sub() f.Button1.PerformClick())
        f.cbUseSuppID.Checked = True
        f.cbDesc.Checked = True
        ' (the grid's empty row for a new line ends the run with "Problem with update", as above)
        Assert.StartsWith("Problem with update", s.Saying(Sub() f.Button2.PerformClick()).Last())
        Assert.Equal("Pewter pull", s.Scalar("SELECT sSUPPDESC FROM s3STOCKSUPPLIERS WHERE sSUPPCODE = ?", "PL-1"))
        Assert.NotEqual("Pewter pull", s.Scalar("SELECT sSUPPDESC FROM s3STOCKSUPPLIERS WHERE sSUPPCODE = ?", "PL-2"))
        IO.File.Delete(file)
    End Sub

    ' Update Products, with the supplier's id not read from the file, asks for the supplier when
    ' none is chosen, and changes nothing.
    <Fact>
    Public Sub UpdateProductsAsksForTheSupplier()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "StockJobs no supplier " & Guid.NewGuid().ToString("N") & ".csv")
        IO.File.WriteAllLines(file, {"0,,,BOLT1,B-1,Bolt 1,12,7,B-1,25"})
        Dim f = Session.Find(Of frmImport)(s.OpenFresh(Stock, "Update Products"))
        s.WithFile("Open", file, Sub() Session.Invoke(f.tbFileName, "OnClick", EventArgs.Empty))
        s.Boxes.Run(Sub() f.Button1.PerformClick())
        f.cbDesc.Checked = True
        Assert.Equal({"Are you Sure you want to Update the Supplier Information?", "Please select a Supplier."}, s.Saying(Sub() f.Button2.PerformClick()))
        IO.File.Delete(file)
    End Sub

    ' M.R.P. orders what brings each range below its minimum back up to its maximum: an item with 2
    ' in stock, a minimum of 5 and a maximum of 20 gets an M.R.P. order line of 18.
    <Fact>
    Public Sub MrpOrdersWhatIsBelowItsMinimum()
        Dim id = StockItemWithARange(76, "LEG4", "Chrome")
        ' its range's levels: a maximum of 20 and a minimum of 5 on the Stock Records Levels tab, 2 booked in
        Dim f0 = FindItem("LEG4")
        Session.Reveal(f0.lvRangeLevels)
        s.Boxes.Run(Sub() f0.lvRangeLevels.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Chrome").Selected = True)
        Edit(f0, f0.lrMax, "20")
        Edit(f0, f0.lrMin, "5")
        BookIn("LEG4", "BINLEG4", 2)
        Dim f = Session.Find(Of frmMRP)(s.OpenFresh(Stock, "M.R.P"))
        Dim said = s.Saying(Sub() f.Button1.PerformClick())
        Dim order = s.Scalar("SELECT sORDERID FROM s3ORDERDETAIL WHERE sITEM = ?", id)
        Assert.Equal({"MRP Order " & order & " is ready to be collated in P.O. Collation"}, said)
        Assert.Equal(18, CInt(s.Scalar("SELECT sQTY FROM s3ORDERDETAIL WHERE sITEM = ?", id)))
        Assert.Equal(RangeId("Chrome"), s.Scalar("SELECT sRANGE FROM s3ORDERDETAIL WHERE sITEM = ?", id))
        Assert.True(CBool(s.Scalar("SELECT sMRP FROM s3ORDERS WHERE SYSID = ?", order)))
        Assert.Equal("Complete", f.lbMRP.Text)
    End Sub

    ' A default machine group, as Machine Management writes it, unless the session has one already.
    Private Sub DefaultMachineGroup(ByVal id As Integer, ByVal name As String)
        If s.Scalar("SELECT COUNT(*) FROM agMACHINEGROUPS WHERE sDEFAULTGROUP = 'True'") = "0" Then
            s.Sql("INSERT INTO agMACHINEGROUPS (sSYSMACHINEGROUPS, sGROUPNAME, sDEFAULTGROUP, sDISPTYPE) VALUES (?, ?, 'True', ?)", id, name, "")
        End If
    End Sub

    ' The default machine group the route screens take: the first of the default ones by name, last first.
    Private Function DefaultGroupId() As String
        Return s.Scalar("SELECT TOP 1 sSYSMACHINEGROUPS FROM agMACHINEGROUPS WHERE sDEFAULTGROUP = 'True' ORDER BY sGROUPNAME DESC")
    End Function
End Class

' Runs the stock jobs in xunit's own order, but Stock Transactions last: it lists the moves that
' the other jobs' screens made.
Public Class StockTransactionsLast
    Implements Xunit.Sdk.ITestCaseOrderer
    Private ReadOnly byDefault As Xunit.Sdk.ITestCaseOrderer

    Public Sub New(ByVal sink As Xunit.Abstractions.IMessageSink)
        byDefault = New Xunit.Sdk.DefaultTestCaseOrderer(sink)
    End Sub

    Public Function OrderTestCases(Of TTestCase As Xunit.Abstractions.ITestCase)(ByVal testCases As IEnumerable(Of TTestCase)) As IEnumerable(Of TTestCase) Implements Xunit.Sdk.ITestCaseOrderer.OrderTestCases
        Return byDefault.OrderTestCases(testCases).OrderBy(Function(t) t.TestMethod.Method.Name = "StockTransactionsListsTheMoves").ToList()
    End Function
End Class
