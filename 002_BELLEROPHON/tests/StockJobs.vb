Imports System.Reflection
Imports DevExpress.XtraNavBar

' Jobs of the Stock & M.R.P and Goods In groups (see ../shared/notes/jobs.md), each opened behind the
' trial's licence gate by clicking its link as a user does, on data the tests enter.
<Collection("Helpdesk")>
Public Class StockJobs
    Private Const Stock As String = "Stock & M.R.P"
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

    Private Function Scalar(ByVal text As String, ParamArray values() As Object) As String
        Return CStr(Sql(text, values).Fields(0).Value)
    End Function

    ' Opens a job afresh (its tab closed first) by clicking its link in a group the trial hides: the
    ' group becomes the active one, as its header's click makes it, and the link is clicked.
    Private Function OpenFresh(ByVal group As String, ByVal item As String) As DevExpress.XtraTab.XtraTabPage
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = item).ToList()
            p.Dispose()
        Next
        Dim g = s.Main.nbcMain.Groups.Cast(Of NavBarGroup)().Single(Function(x) x.Caption = group)
        Dim link = g.ItemLinks.Cast(Of NavBarItemLink)().Single(Function(l) l.Caption = item)
        s.Main.nbcMain.ActiveGroup = g
        Dim onClicked = GetType(NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() onClicked.Invoke(s.Main.nbcMain, {link}))
        Return s.Main.xtcMain.SelectedTabPage
    End Function

    ' Brings a control to the front as a user does: each tab page that holds it is selected.
    Private Sub Reveal(ByVal c As Control)
        Dim p = c
        While p IsNot Nothing
            If TypeOf p Is TabPage AndAlso TypeOf p.Parent Is TabControl Then DirectCast(p.Parent, TabControl).SelectedTab = DirectCast(p, TabPage)
            If TypeOf p Is DevExpress.XtraTab.XtraTabPage AndAlso TypeOf p.Parent Is DevExpress.XtraTab.XtraTabControl Then DirectCast(p.Parent, DevExpress.XtraTab.XtraTabControl).SelectedTabPage = DirectCast(p, DevExpress.XtraTab.XtraTabPage)
            p = p.Parent
        End While
    End Sub

    ' Clicks a button as a user does, once it is in view.
    Private Function Click(ByVal b As Button) As List(Of String)
        Reveal(b)
        Assert.True(b.Visible AndAlso b.Enabled, b.Name & " is not to be clicked")
        Return Saying(Sub() b.PerformClick())
    End Function

    ' A user's click on a check box of the program (the box inside the editor).
    Private Sub Tick(ByVal c As DevExpress.XtraEditors.CheckEdit)
        Dim box = c.Controls.OfType(Of CheckBox)().Single()
        s.Boxes.Run(Sub() GetType(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty}))
    End Sub

    ' A published stock item with one range, as Stock Records writes it (its master and description
    ' rows, a range costing row and the range's levels row), and a location, as Locations writes it.
    Private Sub StockItemWithARange(ByVal id As Integer, ByVal code As String, ByVal range As String)
        Sql("INSERT INTO s3STOCKMASTER (SYSID, sDESCRIPTION, sUSERADD, sDATEADD, sTIMEADD) VALUES (?, ?, ?, ?, ?)", id, id + 1, s.Main.UserId, Today.ToString("MM/dd/yyyy"), "01/01/1900 10:00:00")
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC, sCOSTTYPE) VALUES (?, ?, ?, '')", id + 6, CStr(id \ 10000), "Type of " & code)
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sDESCRIPTION, sSTOCKTYPE, sMADEIN, sPUBLISH) VALUES (?, ?, ?, ?, ?, ?, 'False', 'True')", id + 1, id, code, code & " item", code & " item", id + 6)
        Sql("INSERT INTO s3RANGES (SYSID, rRANGENAME, rOURCODE, rAVAILABLE, rCATTYPE) VALUES (?, ?, ?, 'True', 1)", id + 2, range, range)
        Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sLISTPRICE, sCOSTPRICE, sSTOCKID, sRANGEID, sLEADTIME) VALUES (?, 20, 8, ?, ?, 1)", id + 3, id, id + 2)
        Sql("INSERT INTO s3STOCKRANGELEVELS (SYSID, sSTOCKID, sRANGEID, sCURRENT, sALLOCATED, sMAX, sMIN, sONORDER, sUNALLOCATED) VALUES (?, ?, ?, 0, 0, 1, 0, 0, 0)", id + 4, id, id + 2)
        Sql("INSERT INTO s3STOCKLOCATIONS (SYSID, BASE, ROW, RACK, BAY) VALUES (?, ?, 1, 'A', '1')", id + 5, "BIN" & code)
    End Sub

    ' A user's press of an editor's (first) button.
    Private Sub Press(ByVal c As DevExpress.XtraEditors.ButtonEdit)
        Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() press.Invoke(c, {c.Properties.Buttons(0)}))
    End Sub

    ' Runs a step that asks for a file (a file dialog titled title) and answers it with the file named.
    Private Function WithFile(ByVal title As String, ByVal file As String, ByVal stepToRun As Action) As List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Text = title).ToList()
                                   Dim name = All(Of ComboBox)(d).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                                   name.Text = file
                                   All(Of Button)(d).First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open").PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Return Saying(stepToRun)
        Finally
            t.Stop()
        End Try
    End Function

    Private Shared Function All(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(DirectCast(c, T))
            found.AddRange(All(Of T)(c))
        Next
        Return found
    End Function

    ' What the boxes said while a step ran.
    Private Function Saying(ByVal stepToRun As Action) As List(Of String)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(stepToRun)
        Return s.Boxes.Said.Skip(n).ToList()
    End Function

    ' Stock Types adds a type to its grid and refuses a second one of the same code.
    <Fact>
    Public Sub StockTypesAddsATypeAndRefusesADuplicate()
        Dim f = Session.Find(Of frmStockTypes)(OpenFresh(Stock, "Stock Types"))
        f.txtCode.Text = "BOARD"
        f.txtDesc.Text = "Boards"
        Assert.Empty(Saying(Sub() f.btnAddNew.PerformClick()))
        Assert.Equal("Boards", Scalar("SELECT sTYPEDESC FROM s3STOCKTYPES WHERE sTYPECODE = ?", "BOARD"))
        Assert.Contains("BOARD", Enumerable.Range(0, f.GridViewStockTypes.RowCount).Select(Function(i) CStr(f.GridViewStockTypes.GetRowCellValue(i, "Type Code"))))
        f.txtDesc.Text = "Boards again"
        Assert.Equal({"The Stock Type Code you are trying to Add already exists. Please check and try again."}, Saying(Sub() f.btnAddNew.PerformClick()))
    End Sub

    ' Colours saves a new colour after asking and wants every field filled. (Its list stops at a colour
    ' with no colour value, which the screen never writes, so it is not read here.)
    <Fact>
    Public Sub ColoursAddsAColour()
        Dim f = Session.Find(Of frmColours)(OpenFresh(Stock, "Colours"))
        f.tbColourName.Text = "Beech"
        f.tbCode.Text = "BEE"
        f.tbDescription.Text = "Light beech"
        f.ChkAvailable.Checked = True
        Assert.Equal({"Save the Details as a New Colour?", "The New Colour Details were Saved."}, Saying(Sub() f.btAdd.PerformClick()))
        Assert.Equal("BEE", Scalar("SELECT cCODE FROM s3COLOURS WHERE cNAME = ? AND cAVAILABLE = 'True'", "Beech"))
        f.tbColourName.Text = "Walnut"
        Assert.Equal({"Make sure all fields are filled corectly."}, Saying(Sub() f.btAdd.PerformClick()))
    End Sub

    ' Locations adds a location to its list; a blank Bay is refused.
    <Fact>
    Public Sub LocationsAddsALocation()
        Dim f = Session.Find(Of frmLocations)(OpenFresh(Stock, "Locations"))
        f.tbBase.Text = "WH1"
        f.tbRow.Text = "1"
        f.tbRack.Text = "1"
        f.tbBay.Text = "1"
        Dim before = f.gvLocs.RowCount
        Assert.Empty(Saying(Sub() f.btnAddLoc.PerformClick()))
        Assert.Equal(before + 1, f.gvLocs.RowCount)
        Assert.Equal((before + 1).ToString & " locations", f.lblLocCount.Text)
        f.tbBay.Text = ""
        Assert.Equal({"The Bay value cannot be blank."}, Saying(Sub() f.btnAddLoc.PerformClick()))
    End Sub

    ' Suppliers saves a new supplier after asking and shows it; a second one of the same code is refused.
    <Fact>
    Public Sub SuppliersAddsASupplier()
        Dim f = Session.Find(Of frmSupps)(OpenFresh(Stock, "Suppliers"))
        s.Boxes.Run(Sub() f.btnReset.PerformClick())
        f.txtSuppName.Text = "Timber Co"
        f.txtSuppCode.Text = "TIM01"
        f.txtAdd1.Text = "1 Mill Lane"
        Assert.Equal({"Save the New Supplier Details?"}, Saying(Sub() f.btnAddNew.PerformClick()))
        Assert.Equal("Timber Co", Scalar("SELECT sCOMPANYNAME FROM s3SUPPLIERS WHERE sCODE = ?", "TIM01"))
        Assert.Equal("TIM01", f.lblSUPPCODE.Text)
        Assert.Equal(CStr(s.Main.UserId), Scalar("SELECT sADDEDBY FROM s3SUPPLIERS WHERE sCODE = ?", "TIM01").Trim())
        Assert.Equal({"The Supplier Code you are trying to add already exists. Please enter another one."}, Saying(Sub() f.btnAddNew.PerformClick()))
    End Sub

    ' Stock Records adds two items by code, finds the first by its code and copies it to a new code;
    ' a code that exists already is refused.
    <Fact>
    Public Sub StockRecordsAddsFindsAndCopiesItems()
        Dim f = Session.Find(Of frmStockRecords)(OpenFresh(Stock, "Stock Records"))
        Assert.Empty(Click(f.btEdit))
        Assert.Equal("Edit Mode", f.lbMode.Text)
        For Each code In {"CAB600", "DOOR500"}
            f.tbNewItem.Text = code
            Assert.Equal({"Are you sure you want to Add New Code '" & code & "'?", "The New Code '" & code & "' was added."}, Click(f.btAddNewItem))
        Next
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM s3STOCKDESCRIPTION WHERE sOURCODE IN (?, ?)", "CAB600", "DOOR500"))
        f.tbNewItem.Text = "CAB600"
        Assert.Equal({"The New Item Code you are trying to Add already Exists."}, Click(f.btAddNewItem))
        f.chkUnpublish.Checked = True
        f.cbFuzzy.Checked = True
        f.tbCode.Text = "cab"
        Assert.Empty(Click(f.bCodeSearch))
        Assert.Equal("1", f.lblResults.Text)
        Assert.Equal("CAB600", f.lProductCode.Text)
        f.tbCopytoCode.Text = "CAB601"
        f.tbCopytoDesc.Text = "Cabinet 601"
        Dim said = Click(f.btCopyCode)
        Assert.Equal("Are you sure you want to Copy the Current Product to New Code 'CAB601'? This may take a minute or two.", said.First())
        Assert.Equal("Cabinet 601", Scalar("SELECT sDESCRIPTION FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", "CAB601"))
    End Sub

    ' Stock Book In/Out books 5 of an item's range into a location and 2 out again: the range's
    ' current level, the location's count and the stock transactions follow.
    <Fact>
    Public Sub StockBookInOutMovesTheLevels()
        StockItemWithARange(920000, "SHELF1", "Classic")
        Dim f = Session.Find(Of frmStockBookInOut)(OpenFresh(Stock, "Stock Book In/Out"))
        f.txtCodeSearch.Text = "SHELF1"
        Press(f.txtCodeSearch)
        Assert.Equal(1, f.gvResults.RowCount)
        Assert.Equal("Classic", CStr(f.gvRangeCol.GetRowCellValue(f.gvRangeCol.FocusedRowHandle, "Range")))
        Tick(f.chkboxShowLocsForItem)
        Tick(f.chkboxShowLocsForItem)
        f.gvLocations.FocusedRowHandle = Enumerable.Range(0, f.gvLocations.RowCount).Single(Function(i) CStr(f.gvLocations.GetRowCellValue(i, "BASE")) = "BINSHELF1")
        f.txtQty.Value = 5
        Assert.Empty(Saying(Sub() f.btnUpdateCurr.PerformClick()))
        Assert.Equal("5", f.txtCurr.Text)
        Assert.Equal(5, CInt(f.gvLocations.GetRowCellValue(0, "No At Loc")))
        f.txtQty.Value = -2
        Assert.Empty(Saying(Sub() f.btnUpdateCurr.PerformClick()))
        Assert.Equal("3", f.txtCurr.Text)
        Assert.Equal("3", Scalar("SELECT sNOATLOCATION FROM s3STOCKLOCLEVEL WHERE sSTOCKID = ?", 920000))
        Dim rs = Sql("SELECT t.QTY, y.sDESC FROM agSTOCKTRANSACTION t JOIN agSTOCKTRANSACTIONTYPE y ON y.SYSSTOCKTRANSACTIONTYPE = t.MOVETYPE WHERE t.STOCKID = ? ORDER BY t.sysSTOCKTRANSACTION", 920000)
        Dim moves As New List(Of String)
        While Not rs.EOF
            moves.Add(CStr(rs.Fields(0).Value) & " " & CStr(rs.Fields(1).Value))
            rs.MoveNext()
        End While
        Assert.Equal({"5 BOOK IN", "-2 BOOK OUT"}, moves)
    End Sub

    ' Stock Transactions lists the moves of the last days with their type, range and user; a
    ' search by user name finds them.
    <Fact>
    Public Sub StockTransactionsListsTheMoves()
        StockItemWithARange(930000, "RAIL1", "Modern")
        For Each m In {New With {.Id = 930010, .Type = 2, .Qty = 7, .B = 0, .A = 7}, New With {.Id = 930011, .Type = 3, .Qty = -4, .B = 7, .A = 3}}
            ' as logTransaction writes a move
            Sql("INSERT INTO agSTOCKTRANSACTION (sysSTOCKTRANSACTION, STOCKID, CRID, MOVETYPE, QTY, CURRQTYB, CURRQTYA, ALLOCQTYB, ALLOCQTYA, ORDQTYB, ORDQTYA, unAllocQTYB, unAllocQTYA, USERID, dDATE, ID) VALUES (?, ?, ?, ?, ?, ?, ?, 0, 0, 0, 0, 0, 0, ?, ?, ?)",
                m.Id, 930000, 930002, m.Type, m.Qty, m.B, m.A, s.Main.UserId, Now.ToString("MM/dd/yyyy H:mm"), "ADMIN")
        Next
        Dim f = Session.Find(Of frmStockTrans)(OpenFresh(Stock, "Stock Transactions"))
        f.rdSearchBy.SelectedIndex = 3
        f.txtSearch.Text = "ADMIN"
        Assert.Empty(Saying(Sub() f.btnReloadGrid.PerformClick()))
        Dim rows = Enumerable.Range(0, f.GridViewTrans.RowCount).Where(Function(i) CStr(f.GridViewTrans.GetRowCellValue(i, "PRODUCT CODE")) = "RAIL1").
            Select(Function(i) CStr(f.GridViewTrans.GetRowCellValue(i, "MoveType")) & " " & CStr(f.GridViewTrans.GetRowCellValue(i, "Qty")) & " " & CStr(f.GridViewTrans.GetRowCellValue(i, "Range")) & " " & CStr(f.GridViewTrans.GetRowCellValue(i, "CurrQtyAfter"))).OrderBy(Function(x) x).ToList()
        Assert.Equal({"BOOK IN 7 Modern 7", "BOOK OUT -4 Modern 3"}, rows)
    End Sub

    ' A stock take counts what a location holds: listed, published, loaded back, the count of 3
    ' entered where 5 were expected and the live stock updated: the location and the colour's
    ' current level now hold 3.
    <Fact>
    Public Sub StockTakeCountsALocationAndUpdatesTheLevels()
        ' a made-in item in one colour, 5 of it at a location, as Stock Records and Book In/Out write them
        Sql("INSERT INTO s3STOCKLOCATIONS (SYSID, BASE, ROW, RACK, BAY) VALUES (?, ?, ?, ?, ?)", 950001, "YARD", 2, "B", "1")
        Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION, cCOLOR, cAVAILABLE, cAVAILBY, cAVAILDATE, cADDBY, cADDDATE) VALUES (?, ?, ?, ?, ?, 'True', ?, ?, ?, ?)",
            950002, "Maple", "MAP", "Maple", -1, s.Main.UserId, Today.ToString("MM/dd/yyyy"), s.Main.UserId, Today.ToString("MM/dd/yyyy"))
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sMADEIN) VALUES (?, ?, ?, ?, 'True')", 950003, 950003, "PLINTH1", "Plinth")
        Sql("INSERT INTO s3STOCKCOLOURS (SYSID, sSTOCKID, sCOLOURID) VALUES (?, ?, ?)", 950004, 950003, 950002)
        Sql("INSERT INTO s3STOCKLEVELS (SYSID, sSTOCKID, sCOLOURID, sMAXLEVEL, sMINLEVEL, sALLOCATED, sCURRENT, sONORDER, sUNALLOCATED) VALUES (?, ?, ?, 250, 0, 0, 5, 0, 0)", 950005, 950003, 950002)
        Sql("INSERT INTO s3STOCKLOCLEVEL (SYSID, sSTOCKID, sCOLOURID, sLOCATIONID, sNOATLOCATION) VALUES (?, ?, ?, ?, 5)", 950006, 950003, 950002, 950001)
        Dim page = OpenFresh(Stock, "Stock Take")
        Dim f = Session.Find(Of frmStockTake)(page)
        f.tcStockTake.SelectedTab = f.tbCreate
        Assert.Equal({"Please fill in required data"}, Saying(Sub() f.btList.PerformClick()))
        f.tbName.Text = "Yard count"
        f.cbTakeType.SelectedItem = "Stock"
        f.cbLocations.SelectedItem = "YARD"
        Assert.Empty(Saying(Sub() f.btList.PerformClick()))
        Assert.Equal(1, f.dgvStockList.Rows.Count)
        Assert.Equal({"Continue to publish stock take?", "Successfully published stock take"}, Saying(Sub() f.bPublish.PerformClick()))
        f.dtLoadDate.Value = Today
        f.dtFromDate.Value = Today
        s.Boxes.Run(Sub() GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.tbLoadName, {EventArgs.Empty}))
        f.tbLoadName.SelectedItem = "Yard count"
        Assert.Empty(Saying(Sub() f.btLoad.PerformClick()))
        Dim row = f.dgvStockList.Rows(0)
        Assert.Equal("PLINTH1", CStr(row.Cells("Our Code").Value))
        row.Cells(7).Value = 3
        Assert.Equal({"Are you sure this will reset stock levels for these items", "Successfully updated live stock"}, Saying(Sub() f.btUpdate.PerformClick()))
        Assert.Equal("3", Scalar("SELECT sNOATLOCATION FROM s3STOCKLOCLEVEL WHERE SYSID = ?", 950006))
        Assert.Equal("3", Scalar("SELECT sCURRENT FROM s3STOCKLEVELS WHERE SYSID = ?", 950005))
        ' (the program keeps one Stock Take tab, and lists the day's takes: a later test starts afresh)
        page.Dispose()
        Sql("DELETE FROM s3STOCKTAKEDETAIL WHERE sTAKEID IN (SELECT SYSID FROM s3STOCKTAKE WHERE sTAKENAME = ?)", "Yard count")
        Sql("DELETE FROM s3STOCKTAKE WHERE sTAKENAME = ?", "Yard count")
    End Sub

    ' Stock Export writes the published items with their price in each range of the ticked
    ' catalogues to the file a user names; with no catalogue ticked it asks for one.
    <Fact>
    Public Sub StockExportWritesTheItemsToAFile()
        StockItemWithARange(960000, "WORKTOP1", "Country")
        Dim f = Session.Find(Of frmExport)(OpenFresh(Stock, "Stock Export"))
        Dim notRequired = f.lvCatTypes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "NOT REQUIRED")
        notRequired.Checked = False
        Assert.Equal({"You must at least tick one Catalogue Type."}, Saying(Sub() f.btnExports.PerformClick()))
        notRequired.Checked = True
        ' every published item: not only those in the guide, of any room
        f.cboxAvail.Checked = False
        f.cboxKit.Checked = False
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "StockJobs export " & s.Main.UserId & ".csv")
        IO.File.Delete(file)
        Dim said = WithFile("Export File To", file, Sub() f.btnExports.PerformClick())
        Assert.Equal("Product Information Saved as '" & file & "'", said.Last())
        Dim lines = IO.File.ReadAllLines(file)
        Assert.StartsWith("Product Code,Description,Category,Width,Height,Depth,Range Dependant Units,", lines(0))
        Assert.Contains("Country (960002),", lines(0))
        Dim col = lines(0).Split(","c).ToList().IndexOf("Country (960002)")
        Dim item = lines.Single(Function(l) l.StartsWith("WORKTOP1,")).Split(","c)
        Assert.Equal({"WORKTOP1", "WORKTOP1 item", "Type of WORKTOP1"}, item.Take(3))
        Assert.Equal("20", item(col))
        IO.File.Delete(file)
    End Sub
End Class
