Imports System.Reflection
Imports DevExpress.XtraTab

' The beta screens: the program opens them only where its database server has one of three names of
' its own (s3GBCode.6.vb), a check that stays and refuses every server here. Each test opens its
' screen as the screen's handler does once that check has passed, and works its job on data of its own.
Public MustInherit Class BetaScreens
    Protected ReadOnly s As Session

    Protected Sub New(ByVal s As Session)
        Me.s = s
    End Sub

    Protected Function Sql(ByVal text As String, ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command With {.ActiveConnection = s.Main.myConnection, .CommandText = text}
        For Each v In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
        Next
        Return cmd.Execute()
    End Function

    Protected Function Scalar(ByVal text As String, ParamArray values() As Object) As String
        Return CStr(Sql(text, values).Fields(0).Value)
    End Function

    ' A screen placed on a new page of a tab control and started, as the handlers do: the page
    ' selected, then start run (answering its boxes), then the visit logged under the active group.
    Protected Function Place(Of T As Form)(ByVal f As T, ByVal tabs As XtraTabControl, ByVal caption As String, ByVal start As Action(Of T), Optional ByVal group As String = Nothing) As T
        f.TopLevel = False
        f.Dock = DockStyle.Fill
        f.Visible = True
        Dim p As New XtraTabPage With {.Text = caption}
        p.Controls.Add(f)
        tabs.TabPages.Add(p)
        tabs.SelectedTabPage = p
        s.Boxes.Run(Sub() start(f))
        f.Tag = s3GBCode.LogUserScreen(s.Main.UserId, If(group, s.Main.nbcMain.ActiveGroup.Caption), caption, s.Main)
        Return f
    End Function

    ' Makes the navigation group that holds a link the active one, as a click in it does.
    Protected Sub InGroupOf(ByVal item As DevExpress.XtraNavBar.NavBarItem)
        s.Main.nbcMain.ActiveGroup = s.Main.nbcMain.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup)().First(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)().Any(Function(l) l.Item Is item))
    End Sub

    ' The Sales Orders menu (behind the trial's licence), where Sales New, Promo Codes and Security
    ' Codes are ribbon buttons.
    Protected Function SalesOrders() As frmSalesOrds
        Return Session.Find(Of frmSalesOrds)(s.OpenBehindGate("Finance", "Sales Orders"))
    End Function

    ' Brings a control to the front as a user does: each tab page that holds it is selected.
    Protected Sub Reveal(ByVal c As Control)
        Dim p = c
        While p IsNot Nothing
            If TypeOf p Is TabPage AndAlso TypeOf p.Parent Is TabControl Then DirectCast(p.Parent, TabControl).SelectedTab = DirectCast(p, TabPage)
            If TypeOf p Is XtraTabPage AndAlso TypeOf p.Parent Is XtraTabControl Then DirectCast(p.Parent, XtraTabControl).SelectedTabPage = DirectCast(p, XtraTabPage)
            p = p.Parent
        End While
    End Sub

    ' Clicks a button as a user does, once it is in view.
    Protected Function Click(ByVal b As Button) As List(Of String)
        Reveal(b)
        Assert.True(b.Visible AndAlso b.Enabled, b.Name & " is not to be clicked")
        Return s.Saying(Sub() b.PerformClick())
    End Function

    ' Clicks the button of a button editor.
    Protected Sub Press(ByVal edit As DevExpress.XtraEditors.ButtonEdit)
        Dim b = edit.Controls.OfType(Of Button)().First()
        Reveal(b)
        Assert.True(b.Visible AndAlso b.Enabled, edit.Name & "'s button is not to be clicked")
        b.PerformClick()
    End Sub

    ' A key pressed in a control, as its KeyDown handler sees it.
    Protected Function Key(ByVal c As Control, ByVal k As Keys) As List(Of String)
        Return s.Saying(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)}))
    End Function

    ' Opens System Options afresh from the application menu.
    Protected Function SystemOptions() As mySysMenu
        For Each p In s.Main.xtcMain.TabPages.Cast(Of XtraTabPage)().Where(Function(t) t.Text = "System Options").ToList()
            p.Dispose()
        Next
        s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
        Return Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
    End Function

    ' A published stock item (its master, type, description and structure rows) costed in an available
    ' range (made if no range has that name), as Stock Records and Ranges write them.
    Protected Sub StockItem(ByVal id As Integer, ByVal code As String, ByVal range As String, Optional ByVal price As Integer = 20)
        Sql("INSERT INTO s3STOCKMASTER (SYSID, sDESCRIPTION, sUSERADD, sDATEADD, sTIMEADD) VALUES (?, ?, ?, ?, ?)", id, id + 1, s.Main.UserId, Today.ToString("MM/dd/yyyy"), "01/01/1900 10:00:00")
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC, sCOSTTYPE) VALUES (?, ?, ?, '')", id + 4, CStr((id Mod 1000) \ 10), "Type of " & code)
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sDESCRIPTION, sSTOCKTYPE, sINGUIDE, sMADEIN, sTAGGED, sPUBLISH, sSOLDBY) VALUES (?, ?, ?, ?, ?, ?, 'False', 'False', 'False', 'True', 'E')", id + 1, id, code, code & " item", code & " item", id + 4)
        Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX, sY, sZ, sMATERIALTYPE) VALUES (?, ?, 600, 720, 18, 1)", id + 5, id)
        Dim r = Sql("SELECT SYSID FROM s3RANGES WHERE rRANGENAME = ?", range)
        Dim rangeId = If(r.EOF, id + 2, CInt(r.Fields(0).Value))
        If r.EOF Then Sql("INSERT INTO s3RANGES (SYSID, rRANGENAME, rOURCODE, rAVAILABLE, rCATTYPE) VALUES (?, ?, ?, 'True', 1)", rangeId, range, range)
        Sql("INSERT INTO s3STOCKRANGECOSTING (SYSID, sLISTPRICE, sCOSTPRICE, sSTOCKID, sRANGEID, sLEADTIME) VALUES (?, ?, 8, ?, ?, 1)", id + 3, price, id, rangeId)
    End Sub

    ' Runs a step that opens the program's grid pickers (ShowLookupGrid) and answers each with OK on
    ' the row whose column col holds value, or on its first row where it has no such column; gives
    ' what the boxes said meanwhile.
    Protected Function Picking(ByVal col As String, ByVal value As String, ByVal stepToRun As Action) As List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.OfType(Of frmGridPicker)().Where(Function(x) x.Visible).ToList()
                                   Dim v = d.GridViewPick
                                   v.FocusedRowHandle = If(v.Columns(col) Is Nothing, 0, Enumerable.Range(0, v.RowCount).First(Function(i) CStr(v.GetRowCellValue(i, col)) = value))
                                   d.btnOK.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Return s.Saying(stepToRun)
        Finally
            t.Stop()
        End Try
    End Function
End Class

' The jobs of the beta screens, on a CRM trial's database.
Public Class BetaJobs
    Inherits BetaScreens
    Implements IClassFixture(Of CrmSession)

    Public Sub New(ByVal s As CrmSession)
        MyBase.New(s)
    End Sub

    ' Dispatch Types (Dispatch): two types, each linked to a product found by its code; a third with a
    ' code in use is refused.
    <Fact>
    Public Sub DispatchTypesAddsTwoTypesAndRefusesACodeInUse()
        StockItem(990100, "PARCEL", "Post")
        InGroupOf(s.Main.nbiDispTypes)
        Dim f = Place(New frmDispTypes With {.myDad = s.Main, .myMum = s.Main, .MainForm = s.Main}, s.Main.xtcMain, "Dispatch Types", Sub(x) x.FormStart())
        s.Main.bDispTypes = True
        For Each t In {({"Small", "Small parcel", "SP", "2"}), ({"Large", "Large parcel", "LP", "20"})}
            f.txtName.Text = t(0) : f.txtDesc.Text = t(1) : f.txtCode.Text = t(2)
            f.seMaxWeight.Value = CDec(t(3)) : f.seX.Value = 30 : f.seY.Value = 20 : f.seZ.Value = 10 : f.sePrice.Value = 4.5D
            f.txtProdCode.Text = "PARCEL"
            Key(f.txtProdCode, Keys.Enter)
            Assert.Equal("1 Found.", f.lblRecCount.Text)
            Assert.Empty(Click(f.btnUseCode))
            Assert.Empty(Click(f.btnAddNew))
        Next
        Assert.Equal({"Large", "Small"}, Enumerable.Range(0, f.GridViewDispTypes.RowCount).Select(Function(i) CStr(f.GridViewDispTypes.GetRowCellValue(i, "Name"))))
        Assert.Equal("990100", Scalar("SELECT iSTOCKID FROM agDISPATCHTYPES WHERE sCODE = ?", "LP"))
        f.txtName.Text = "Medium"
        Assert.Equal({"The code you are trying to add already exists. Please check and try again."}, Click(f.btnAddNew))
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM agDISPATCHTYPES"))
    End Sub

    ' Promo Codes (Sales Orders): a code off the entire order and one off a product found by its code;
    ' a percentage over 100 is refused.
    <Fact>
    Public Sub PromoCodesAddsTwoCodesAndRefusesAPercentageOver100()
        StockItem(990200, "HINGE", "Fittings")
        Dim m = SalesOrders()
        Dim f = Place(New frmPromoCodes With {.myDad = s.Main, .myMum = m}, m.xtcSalesOrders, "Promotional Codes", Sub(x) x.FormStart())
        m.bPromoCodes = True
        f.txtCode.Text = "SPRING" : f.txtDesc.Text = "Spring sale" : f.rgValueType.SelectedIndex = 1 : f.txtValue.Value = 10
        f.rgPromoType.SelectedIndex = 2
        f.deEnd.DateTime = Today.AddDays(30)
        Assert.Empty(Click(f.btnAddNew))
        s.Boxes.Run(Sub() f.btnClearDetails.PerformClick())
        f.txtCode.Text = "HINGE5" : f.txtDesc.Text = "Five off hinges" : f.rgValueType.SelectedIndex = 0 : f.txtValue.Value = 5
        f.rgPromoType.SelectedIndex = 1
        f.txtProdCode.Text = "HINGE"
        Assert.Empty(Key(f.txtProdCode, Keys.Enter))
        Assert.Empty(Click(f.btnAddNew))
        Assert.Equal({"HINGE5", "SPRING"}, Enumerable.Range(0, f.GridViewCodes.RowCount).Select(Function(i) CStr(f.GridViewCodes.GetRowCellValue(i, "Code"))))
        Assert.Equal("990200", Scalar("SELECT p.iTYPE FROM agPROMOPRODS p JOIN agPROMOCODES c ON c.SYSPROMOCODES = p.SYSPROMOCODES WHERE c.sCODE = ?", "HINGE5"))
        s.Boxes.Run(Sub() f.btnClearDetails.PerformClick())
        f.txtCode.Text = "HALF" : f.txtDesc.Text = "Too much" : f.rgValueType.SelectedIndex = 1 : f.txtValue.Value = 150 : f.rgPromoType.SelectedIndex = 2
        Assert.Equal({"When choosing a Value Type of Precentage the value cannot be more than 100."}, Click(f.btnAddNew))
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM agPROMOCODES"))
    End Sub

    ' Sales Order Maint. (System Options): an order type of the Type level and one of the Cross Charge
    ' level added; a Type already there is refused.
    <Fact>
    Public Sub SalesOrderMaintAddsOrderLevelsAndRefusesOneThere()
        Dim sm = SystemOptions()
        Dim f = Place(New frmSalesOrdsMaint With {.myDad = s.Main, .myMum = sm}, sm.xtcSystem, sm.bbiSalesOrdMaint.Caption, Sub(x) x.FormStart(), "System Options")
        sm.bSOMaint = True
        Dim levels = f.xscOrderLevels.Controls.OfType(Of ucSalesOrdLevels)().ToList()
        Assert.Equal({"Category", "Type", "Schedule Type", "Charge Type", "Cross Charge", "New/Additional", "Full/Sundry"}, levels.OrderBy(Function(l) l.Top).Select(Function(l) l.lblType.Text))
        Dim type = levels.Single(Function(l) l.lblType.Text = "Type"), cross = levels.Single(Function(l) l.lblType.Text = "Cross Charge")
        type.txtName.Text = "DISPLAY"
        Assert.Empty(Click(type.btnAdd))
        cross.txtName.Text = "FREE"
        Assert.Empty(Click(cross.btnAdd))
        Assert.Contains("DISPLAY", Enumerable.Range(0, type.gvLevels.RowCount).Select(Function(i) CStr(type.gvLevels.GetRowCellValue(i, "lDESC"))))
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM s3ORDERTYPELEVEL5 WHERE lDESC = ?", "FREE"))
        type.txtName.Text = "DISPLAY"
        Assert.Equal({"The new order level you are trying to add already exists. Please check and amend."}, Click(type.btnAdd))
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM s3ORDERTYPELEVEL2 WHERE lDESC = ?", "DISPLAY"))
    End Sub

    ' Stock Texture (Stock & M.R.P): two textures made, each with a copy of the shipped Blank texture's
    ' image, and each linked to a material; a texture of a name already there is refused.
    <Fact>
    Public Sub StockTextureMakesTwoTexturesLinksThemAndRefusesANameThere()
        InGroupOf(s.Main.nbiStockTexture)
        Dim f = Place(New frmStockTexture With {.myDad = s.Main}, s.Main.xtcMain, "Stock Texture",
                      Sub(x)
                          x.popMatTextsGrid(-1) : x.popTextsGrid(-1) : x.popMaterials() : x.popTextures() : x.resetScreen()
                          x.tcTextures.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
                          x.tcTextures.SelectedTabPageIndex = 0
                      End Sub)
        s.Main.bStockTexture = True
        For Each t In {({"Oak", "STANDARD"}), ({"Ash", "MULLION"})}
            s.Boxes.Run(Sub() f.btnClearTexture.PerformClick())
            f.txtTextName.Text = t(0)
            Assert.Empty(Click(f.btnAddTexture))
            Assert.Equal("Update", f.btnAddTexture.Text)
            For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In f.chLBMaterials.Items
                item.CheckState = If(CStr(item.Value) = t(1), CheckState.Checked, CheckState.Unchecked)
            Next
            f.imgLB.SelectedIndex = Enumerable.Range(0, f.imgLB.Items.Count).Single(Function(i) CStr(f.imgLB.Items(i).Value) = t(0))
            Assert.Empty(Click(f.btnLinkMatToText))
        Next
        Dim blank = Scalar("SELECT encode(iTEXTURE, 'hex') FROM agTEXTURES WHERE STEXTNAME = ?", "Blank")
        Assert.StartsWith("89504e47", blank)
        Assert.Equal(blank, Scalar("SELECT encode(iTEXTURE, 'hex') FROM agTEXTURES WHERE STEXTNAME = ?", "Ash"))
        Assert.Equal({"STANDARD Oak", "MULLION Ash"}, Enumerable.Range(0, f.grdViewMatTextures.RowCount).Select(Function(i) f.grdViewMatTextures.GetRowCellValue(i, "Material") & " " & f.grdViewMatTextures.GetRowCellValue(i, "Texture Name")).OrderByDescending(Function(x) x.Split(" "c)(1)))
        s.Boxes.Run(Sub() f.btnClearTexture.PerformClick())
        f.txtTextName.Text = "Oak"
        Assert.Equal({"There is already a texture with that name, please try another name."}, Click(f.btnAddTexture))
        Assert.Equal("3", Scalar("SELECT COUNT(*) FROM agTEXTURES"))
    End Sub

    ' Campaigns (C.R.M): a campaign starting today of two tasks of its own, two customers added to it by
    ' name and the campaign started then; its progress counts the tasks given out. A start before today
    ' is refused.
    <Fact>
    Public Sub CampaignsStartsACampaignOfTwoCustomersAndShowsItsProgress()
        ' (the campaign tasks and the customers, as CRM Task Admin and CRM Customers write them)
        Sql("INSERT INTO agTASKADMIN (sysTaskAdmin, sTaskName, sTaskType, taskDisabled, iTimeConstraint, remindHours, sDesc) VALUES (?, ?, 'Campaign', 'False', 3, 24, ?), (?, ?, 'Campaign', 'False', 5, 24, ?)",
            990401, "Mail shot", "Send the leaflet", 990402, "Follow-up call", "Ring the customer")
        For Each c In {({"990411", "990411", "Alder Co"}), ({"990412", "990412", "Birch Co"})}
            Sql("INSERT INTO s3CUSTOMER (SYSID, CUSTOMERNO, NAME, ACCOUNTNO, TYPE) VALUES (?, ?, ?, '', 1)", c(0), c(1), c(2))
        Next
        InGroupOf(s.Main.nbiCRMCampaign)
        Dim cs = Place(New frmCampaigns With {.myDad = s.Main}, s.Main.xtcMain, "CRM Campaigns", Sub(x) x.initPage())
        s.Main.bCRMCampaigns = True
        Dim f = Session.Find(Of frmNewCampaign)(cs.tbAddCampaign)
        f.txtCampName.Text = "Spring"
        f.dtCampStart.DateTime = Today.AddDays(-1)
        f.dtCampEnd.DateTime = Today.AddDays(30)
        f.lbCampTasks.SelectedItem = "Mail shot"
        f.lbCampCustTasks.SelectedItem = "Follow-up call"
        Assert.Equal({"The start date of the campaign needs to be on or after today's date."}, Click(f.btnAddCampaign))
        f.dtCampStart.DateTime = Today
        Assert.Empty(Click(f.btnAddCampaign))
        Assert.Equal("Spring", CStr(f.grdViewCampaigns.GetRowCellValue(f.grdViewCampaigns.FocusedRowHandle, "Title")))
        Assert.Equal("Not Started", f.txtCampStatus.Text)
        f.rgAddCustomers.SelectedIndex = 1
        f.txtCustSearch.Text = " Co"
        Click(f.btnFindCusts)
        For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In f.lbCustSearchResults.Items
            If CStr(item.Value).EndsWith(" Co") Then item.CheckState = CheckState.Checked
        Next
        Assert.Equal({"The campaign you've entered it due to start today, would you like to start it now?"}, Click(f.btnAddCustomers))
        Assert.Equal("Started", f.txtCampStatus.Text)
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM agCAMPAIGNCUSTS cc JOIN agTASKASSIGN t ON t.sysTaskAssign = cc.SYSTASKID WHERE t.sysTaskAdmin = 990402 AND t.sStatus = 'Open'"))
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbCampaignProg)
        Dim p = cs.myCampaignProg
        Assert.Equal({"Follow-up call Open 2", "Mail shot Open 1"}, p.grdProgress.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value & " " & r.Cells(2).Value))
        Assert.Equal("Task assignments in this campaign: 3", p.lblProgress.Text)
    End Sub

    ' Sales New (Sales Orders): an order keyed (a customer, its delivery address, the order's
    ' information and two items), then made Live through its status button; Live before it has a
    ' customer is refused.
    <Fact>
    Public Sub SalesNewKeysAnOrderAndMakesItLive()
        StockItem(990500, "DOOR1", "Shaker")
        StockItem(990510, "DRAWER1", "Shaker", 35)
        ' (both sold for kitchens in Ivory, as Stock Details and Stock Colours tick them)
        Sql("INSERT INTO agSTOCKAVAILABILITY (SYSSTOCKAVAILABILITY, STOCKID, STOCKTYPE) VALUES (?, ?, 1), (?, ?, 1)", 990509, 990500, 990519, 990510)
        Sql("INSERT INTO s3STOCKCOLOURS (SYSID, sSTOCKID, sCOLOURID) VALUES (?, ?, 990520), (?, ?, 990520)", 990508, 990500, 990518, 990510)
        Sql("INSERT INTO s3ORDERHANDING (SYSID, bDEFAULT, hCODE, hDESCRIPTION) VALUES (?, 'True', 'N', 'None')", 990580)   ' (a handing: no screen enters them)
        ' (a colour, a customer type whose orders price themselves, a sales outlet, a customer and its addresses,
        ' as Colours, Customer Types, Sales Outlets and CRM Customers save them)
        Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION, cAVAILABLE) VALUES (?, ?, ?, ?, 'True')", 990520, "Ivory", "IV", "Ivory")
        Sql("INSERT INTO s3CUSTOMERTYPES (SYSID, CODE, DESCRIPTION, DISCOUNT, DIVISIONID, bSOAUTOCALC, bUSEOUTLETDISC, bUSECREDCHECK, bLIMITDELDATES, bOVERIDEDISC, bACKCHECK, iFCOL, iBCOL, sTEXT) VALUES (?, ?, ?, 0, 0, 'True', 'False', 'False', 'False', 'False', 'False', -16777216, -1, '')", 990530, "TRADE", "Trade")
        Sql("INSERT INTO s3SALESOUTLETS (SYSID, NAME, ACCOUNTNO, CUSTOMERNO, CREDITLIMIT, STATUS, TYPE, DISCOUNT, DISPDISC, MARKUP) VALUES (?, 'Showroom', 'SHOW1', ?, 0, 1, ?, 0, 0, 0)", 990535, 990535, 990530)
        Sql("INSERT INTO s3CUSTOMER (SYSID, CUSTOMERNO, NAME, ACCOUNTNO, VATABLE, TYPE, STATUS, CREDITLIMIT, RETAILOUTLET) VALUES (?, ?, ?, ?, 'True', ?, 1, 10000, ?)", 990540, 990540, "Rowan Homes", "ROW1", 990530, 990535)
        Dim cols = {"ADDRESS1", "POSTCODE", "INVOICE", "DELIVERY", "HEADOFFICE", "ADDRESS2", "ADDRESS3", "ADDRESS4", "ADDRESS5", "TELNO", "FAX", "MOBILE", "EMAIL", "WEBSITE", "CONTACTTITLE", "CONTACTFORENAME", "CONTACTSURNAME"}
        For Each a In {({"990541", "Y", "N", "Y"}), ({"990542", "N", "Y", "N"})}   ' (its invoice address, and a delivery copy)
            Sql("INSERT INTO s3CUSTOMERADDRESSES (SYSID, CUSTOMERID, " & String.Join(", ", cols) & ") VALUES (?, ?" & String.Concat(cols.Select(Function(c) ", ?")) & ")",
                {CObj(a(0)), 990540, "1 Mill Lane", "AB1 2CD", a(1), a(2), a(3)}.Concat(cols.Skip(5).Select(Function(c) CObj(""))).ToArray())
        Next
        Sql("INSERT INTO s3STAFF (SYSID, USERid, STAFFID, FORENAME, SURNAME, DEPARTMENT, ENABLED, CANSELL, CUSTSERV, EMAIL) VALUES (?, 0, 'SALLY', 'Sally', 'Sales', 1, 'True', 'True', 'False', '')", 990550)   ' (as Staff and Users saves a sales person)
        ' (the postcode's grid reference: no screen enters the post office's list; a route through it for
        ' kitchens, scheduled a month ahead with a van, as Route Maintenance and the route schedule write them)
        Sql("INSERT INTO s3UKPOST (PCD, GRE, GRN, TWN) VALUES ('AB1 2CD', '400000', '800000', 'Town')")
        Sql("INSERT INTO s3DISPROUTES (SYSID, rROUTENAME, rROUTEDESC, rENABLED, rHIDE, rFORCE, rKIT, rBED, rBATH) VALUES (?, 'North', 'North', 'True', 'False', 'False', 'True', 'False', 'False')", 990590)
        Sql("INSERT INTO s3DISPROUTESWAYPOINTS (SYSID, rORDER, rROUTEID, rWAYREFE, rWAYREFN, rWAYDIST) VALUES (?, 1, ?, '400000', '800000', 10)", 990591, 990590)
        Sql("INSERT INTO agDISPROUTETYPES (SYSDISPROUTETYPES, iORDLVL1ID, iROUTEID) VALUES (?, 1, ?)", 990592, 990590)
        Sql("INSERT INTO s3DISPROUTESCHEDID (SYSID, sSCHEDID) VALUES (?, ?)", 990593, 990590)
        Sql("INSERT INTO s3DISPSCHEDULEDROUTES (SYSID, dROUTEID, dDATE) VALUES (?, ?, ?)", 990594, 990593, Today.AddDays(30).ToString("MM/dd/yyyy"))
        Sql("INSERT INTO s3DISPVANS (SYSID, vNAME, vCAPACITY, vOUTLET) VALUES (?, 'Van 1', 10, -1)", 990595)
        Sql("INSERT INTO s3DISPSCHEDVANS (SYSID, vROUTEID, vSCHEDROUTEID, vVANID) VALUES (?, ?, ?, ?)", 990596, 990590, 990594, 990595)
        ' (order levels as Sales Order Maint. adds them)
        For Each l In {({"2", "STANDARD"}), ({"4", "INVOICE"}), ({"5", "NONE"}), ({"6", "NEW"}), ({"7", "FULL"})}
            Sql("INSERT INTO s3ORDERTYPELEVEL" & l(0) & " (SYSID, lDESC) VALUES (?, ?)", 990570 + CInt(l(0)), l(1))
        Next
        ' (an invoice value summing the two items' types, as Invoice Admin saves it)
        Sql("INSERT INTO agINVOICEVALUES (SYSINVOICEVALUES, SNAME, SDESC, SYSVATTYPE, bSOAUTOCALC, sPRODTYPES, bNOVVAL, sJobRoles, bSOAutoCalcJob, iOrder) VALUES (?, 'GOODS', 'Goods', 1, 'True', '50,51', 'False', '', 'False', 0)", 990560)

        Dim m = SalesOrders()
        Dim f = Place(New frmSalesOrdsNew With {.myDad = s.Main, .mymum = m, .MainForm = m}, m.xtcSalesOrders, "Sales New", Sub(x) x.FormStart(""))
        m.bSalesNew1 = True
        Assert.Empty(Click(f.btnStartNew))
        Assert.StartsWith("SO", f.lblORDERNO.Text)
        Dim ord = f.lblORDERNO.Text.Substring(2)
        Assert.Equal({"Cannot Convert this Order to 'LIVE' as there is No Customer Assigned."}, Picking("Status", "Live Order", Sub() Press(f.txtOrdStatus)))
        f.txtCustRefNo.Text = "Rowan"
        Assert.Empty(Key(f.txtCustRefNo, Keys.Enter))
        Assert.Equal("1 Found", f.lblCustsFound.Text)
        Assert.Empty(Click(f.btnUseCustDetails))
        Assert.Equal("Rowan Homes", f.txtCustName.Text)
        Assert.Empty(Click(f.btnCopyFromCust))
        Assert.Equal("990542", Scalar("SELECT DELADDID FROM s3ORDERS WHERE SYSID = ?", ord))
        f.txtSalesPerson.Text = "Sally Sales"
        f.txtCustRef.Text = "Kitchen refit"
        f.txtDefRange.Text = "Shaker"
        f.txtDefCarcass.Text = "Ivory"
        For Each l In {({f.txtLevel1, "KITCHEN"}), ({f.txtLevel2, "STANDARD"}), ({f.txtLevel3, "NORMAL"}), ({f.txtLevel4, "INVOICE"}), ({f.txtLevel5, "NONE"}), ({f.txtLevel6, "NEW"}), ({f.txtLevel7, "FULL"})}
            DirectCast(l(0), DevExpress.XtraEditors.ComboBoxEdit).SelectedItem = l(1)
        Next
        Assert.Equal({"Update the Order Information?", "Order Information Updated."}, Click(f.btnUpdateInfo))
        Assert.Equal("990550", Scalar("SELECT sSALES FROM s3ORDERINFO WHERE sORDERID = ?", ord))
        f.txtFindSO.Text = ord
        Assert.Empty(Key(f.txtFindSO, Keys.Enter))
        Assert.Equal("Shaker", f.txtDefRange.Text)
        For Each item In {({"DOOR1", "2"}), ({"DRAWER1", "1"})}
            f.txtItem.Text = item(0)
            Assert.Empty(Key(f.txtItem, Keys.Enter))
            f.txtQty.Text = item(1)
            Assert.Empty(Click(f.btnAddItem))
        Next
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM s3ORDERDETAIL WHERE sORDERID = ?", ord))
        Assert.Equal("75", Scalar("SELECT NetValue FROM agORDERPRICE WHERE OrderNo = ?", ord))
        Assert.Empty(Picking("Status", "Live Order", Sub() Press(f.txtOrdStatus)))
        Assert.Equal("Live Order", f.txtOrdStatus.Text)
        Assert.Equal(CStr(s3GBCode.cnstLIVEORDER), Scalar("SELECT ORDSTATUS FROM s3ORDERS WHERE SYSID = ?", ord))
        Assert.Equal(Today.AddDays(30).ToString("MM/dd/yyyy"), CDate(Scalar("SELECT sACTDATE FROM s3ORDERINFO WHERE sORDERID = ?", ord)).ToString("MM/dd/yyyy"))
        Assert.Equal("990594", Scalar("SELECT oSCHEDROUTEID FROM s3ORDERSCHEDROUTES WHERE oORDERID = ?", ord))
    End Sub
End Class

' Security Codes, on a database of its own: its refusal wants a list with no sales staff in it yet.
Public Class BetaSecurityCodesJob
    Inherits BetaScreens
    Implements IClassFixture(Of HelpdeskSession)

    Public Sub New(ByVal s As HelpdeskSession)
        MyBase.New(s)
    End Sub

    ' Security Codes (Sales Orders): with no sales staff listed yet, a code generated is refused for want
    ' of a staff member; then a code is generated and assigned to each of two sales staff.
    <Fact>
    Public Sub SecurityCodesAssignsACodeToTwoStaffAndWantsAStaffMember()
        Dim m = SalesOrders()
        Dim f = Place(New frmSecCodes With {.myDad = s.Main, .myMum = m}, m.xtcSalesOrders, "Security Codes", Sub(x) x.FormLoad())
        m.bSecCodes = True
        Dim generate = Sub() s.Boxes.Run(Sub() Press(f.txtSecCode))
        Assert.Equal(0, f.gvStaff.RowCount)
        generate()
        Assert.Equal({"There is no staff member selected."}, Click(f.btnAssignCode))
        ' (two staff who sell, as Staff and Users saves them)
        For Each st In {({"990301", "Sam", "Seller"}), ({"990302", "Tess", "Trader"})}
            Sql("INSERT INTO s3STAFF (SYSID, USERid, STAFFID, FORENAME, SURNAME, DEPARTMENT, ENABLED, CANSELL, CUSTSERV, EMAIL) VALUES (?, 0, ?, ?, ?, 1, 'True', 'True', 'False', '')", st(0), st(1).ToUpper(), st(1), st(2))
        Next
        Click(f.btnRefresh)
        Assert.Equal({"Sam Seller", "Tess Trader"}, Enumerable.Range(0, f.gvStaff.RowCount).Select(Function(i) CStr(f.gvStaff.GetRowCellValue(i, "Staff Member"))))
        Dim codes As New List(Of String)
        For i = 0 To 1
            f.gvStaff.FocusedRowHandle = i
            generate()
            Assert.Matches("^[A-Z]{6}$", f.txtSecCode.Text)
            codes.Add(f.txtSecCode.Text)
            Assert.Empty(Click(f.btnAssignCode))
            Assert.Equal("", f.txtSecCode.Text)
            Assert.False(f.btnAssignCode.Enabled)
        Next
        Assert.Equal(codes(0), Scalar("SELECT sCODE FROM s3SECCODES WHERE sSTAFFID = ? AND sUSED = 'False'", "990301"))
        Assert.Equal(codes(1), Scalar("SELECT sCODE FROM s3SECCODES WHERE sSTAFFID = ? AND sUSED = 'False'", "990302"))
    End Sub
End Class
