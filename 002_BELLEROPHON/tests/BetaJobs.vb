Imports System.Reflection
Imports DevExpress.XtraTab

' The beta screens: the program opens them only where its database server has one of three names of
' its own (s3GBCode.AccessAndParts.vb), a check that stays and refuses every server here. Each test opens its
' screen as the screen's handler does once that check has passed, and works its job on data of its own.
Public MustInherit Class BetaScreens
    Protected ReadOnly s As Session

    Protected Sub New(ByVal s As Session)
        Me.s = s
    End Sub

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

    ' Stock Texture (Stock & M.R.P), placed as its link's handler places it.
    Protected Function StockTexture() As frmStockTexture
        InGroupOf(s.Main.nbiStockTexture)
        Dim f = Place(New frmStockTexture With {.myDad = s.Main}, s.Main.xtcMain, "Stock Texture",
                      Sub(x)
                          x.popMatTextsGrid(-1) : x.popTextsGrid(-1) : x.popMaterials() : x.popTextures() : x.resetScreen()
                          x.tcTextures.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
                          x.tcTextures.SelectedTabPageIndex = 0
                      End Sub)
        s.Main.bStockTexture = True
        Return f
    End Function

    ' A texture added in Stock Texture (with a copy of the Blank texture's image) and linked to one material.
    Protected Sub AddTexture(ByVal f As frmStockTexture, ByVal name As String, ByVal material As String)
        s.Boxes.Run(Sub() f.btnClearTexture.PerformClick())
        f.txtTextName.Text = name
        Assert.Empty(s.Clicking(f.btnAddTexture))
        Assert.Equal("Update", f.btnAddTexture.Text)
        For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In f.chLBMaterials.Items
            item.CheckState = If(CStr(item.Value) = material, CheckState.Checked, CheckState.Unchecked)
        Next
        f.imgLB.SelectedIndex = Enumerable.Range(0, f.imgLB.Items.Count).Single(Function(i) CStr(f.imgLB.Items(i).Value) = name)
        Assert.Empty(s.Clicking(f.btnLinkMatToText))
    End Sub

    ' Makes the navigation group that holds a link the active one, as a click in it does.
    Protected Sub InGroupOf(ByVal item As DevExpress.XtraNavBar.NavBarItem)
        s.Main.nbcMain.ActiveGroup = s.Main.nbcMain.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup)().First(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)().Any(Function(l) l.Item Is item))
    End Sub

    ' The Sales Orders menu (behind the trial's licence), where Sales New, Promo Codes and Security
    ' Codes are ribbon buttons.
    Protected Function SalesOrders() As frmSalesOrds
        Return Session.Find(Of frmSalesOrds)(s.OpenBehindGate("Finance", "Sales Orders"))
    End Function

    ' Clicks the button of a button editor.
    Protected Sub Press(ByVal edit As DevExpress.XtraEditors.ButtonEdit)
        Dim b = edit.Controls.OfType(Of Button)().First()
        Session.Reveal(b)
        Assert.True(b.Visible AndAlso b.Enabled, edit.Name & "'s button is not to be clicked")
        b.PerformClick()
    End Sub

    ' A key pressed in a control, as its KeyDown handler sees it.
    Protected Function Key(ByVal c As Control, ByVal k As Keys) As List(Of String)
        Return s.Saying(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)}))
    End Function

    ' A member of staff who sells, as a user enters one in Staff/Users: Clear, the names, the shipped
    ' division and department, Save New Staff (Yes), then Can Sell ticked on the saved row.
    Protected Sub EnterSeller(ByVal forename As String, ByVal surname As String)
        Dim f = s.SysScreen(Of frmStaffAndUser)(Function(m) m.bbiStaff)
        s.Clicking(f.btnClear)
        f.txtForename.Text = forename : f.txtSurname.Text = surname
        f.cboxDivision.SelectedItem = "System" : f.cboxDept.SelectedItem = "Administration"
        Assert.Equal({"Are you sure you want to save the new staff member?"}, s.Clicking(f.btnSaveNewStaff))
        Assert.Equal(surname, CStr(f.gvStaff.GetRowCellValue(f.gvStaff.FocusedRowHandle, "Surname")))
        Assert.Empty(s.Saying(Sub() f.clboxOpts.Items(3).CheckState = CheckState.Checked))
    End Sub

    ' A click on a control that has no PerformClick, as its Click handler sees it.
    Protected Function ClickOn(ByVal c As Control) As List(Of String)
        Session.Reveal(c)
        Return s.Saying(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty}))
    End Function

    ' A published stock item in an available range at a list price, as a user keys it: Ranges adds
    ' the range (available, with the first price group and catalogue type offered) where it is not
    ' there yet; Stock Records, in edit mode, adds the code, finds it, ticks Published, gives it the
    ' stock type and colour named (picked from their lists), adds the range (ticked in the list) and
    ' takes the list price typed on it. Gives the item's stock id.
    Protected Function StockItem(ByVal code As String, ByVal range As String, Optional ByVal price As Integer = 20, Optional ByVal type As String = Nothing, Optional ByVal colour As String = Nothing) As String
        If s.Scalar("SELECT COUNT(*) FROM s3RANGES WHERE rRANGENAME = ?", range) = "0" Then
            Dim r = Session.Find(Of frmRanges)(s.OpenFresh("Stock & M.R.P", "Ranges"))
            r.txtRangeName.Text = range
            s.Picking(Sub() r.btLUPriceGroup.PerformClick())
            s.Picking(Sub() r.btLUCatType.PerformClick())
            r.cbAvail.Checked = True
            Assert.Equal({"Add the New Range Details?", "The New Range was Added successfully."}, s.Clicking(r.btAddRange))
        End If
        Dim f = Session.Find(Of frmStockRecords)(s.OpenFresh("Stock & M.R.P", "Stock Records"))
        Assert.Empty(s.Clicking(f.btEdit))
        f.tbNewItem.Text = code
        Assert.Equal({"Are you sure you want to Add New Code '" & code & "'?", "The New Code '" & code & "' was added."}, s.Clicking(f.btAddNewItem))
        f.tbCode.Text = code
        Assert.Empty(s.Clicking(f.bCodeSearch))
        Assert.Equal(code, f.lProductCode.Text)
        Assert.Empty(ClickOn(f.cPub))
        If type IsNot Nothing Then Assert.Empty(s.PickingRow(type, Sub() ClickOn(f.lStockType)))
        If colour IsNot Nothing Then Assert.Empty(s.PickingRow(colour, Sub() s.Clicking(f.btAddColourSelection)))
        Assert.Equal({"Please rememeber to add relevant Supplier information for this product for the Ranges you have added."}, s.PickingRow(range, Sub() s.Clicking(f.btAddRange)))
        f.lvRanges.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = range).Selected = True
        Assert.Empty(ClickOn(f.lLpInR))
        f.EditBox.Text = CStr(price)
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.EditBox, {New KeyPressEventArgs(ChrW(13))}))
        Return s.Scalar("SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", code)
    End Function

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

    ' What the campaign and the order of these jobs need, entered once a session through the screens
    ' that write it: a credit and a manager code (Lookup Maintenance), a customer type whose orders
    ' price themselves (Divisions/Customer Types), an outlet of that type (Sales Outlets), a seller
    ' and a campaign role (Staff/Users), two campaign tasks (Task Admin), three customers of the type
    ' (CRM Customers), a colour (Colours), the order levels (Sales Order Maint.) and a route through
    ' the customers' post code scheduled a month ahead with a van (Manage Routes, Route Schedules).
    Private Shared entered As frmBellerophon
    Private Sub EnterShared()
        If entered Is s.Main Then Return
        entered = s.Main
        Dim lu = s.SysScreen(Of frmLUMaint)(Function(m) m.bbiLUMaint)
        For Each t In {({"Credit Codes", "cCODE", "30D"}), ({"Manager Codes", "mSTAFFCODE", "AB"})}
            lu.GridViewTables.FocusedRowHandle = Enumerable.Range(0, lu.GridViewTables.RowCount).Single(Function(i) CStr(lu.GridViewTables.GetRowCellValue(i, "Table")) = t(0))
            s.Clicking(lu.btnAddNew)
            lu.GridViewTableDetails.SetRowCellValue(lu.GridViewTableDetails.RowCount - 1, t(1), t(2))
            If t(1) = "cCODE" Then lu.GridViewTableDetails.SetRowCellValue(lu.GridViewTableDetails.RowCount - 1, "cTERMS", "30 days")
            Assert.Equal({"Save the New Table Information?"}, s.Clicking(lu.btnSaveNew))
        Next
        Dim ct = s.SysScreen(Of frmCustTypes)(Function(m) m.bbiDivisions)
        ct.txtCustName.Text = "Trade" : ct.txtCustCode.Text = "TRADE" : ct.cboxCustDivision.SelectedItem = "System" : ct.chkboxAutoCalc.Checked = True
        Assert.Empty(s.Clicking(ct.btnAddNewCust))
        Dim so = s.SysScreen(Of frmSalesOutlets)(Function(m) m.bbiSalesOutlets)
        so.txtOutletNo.Text = "1" : so.txtAccNo.Text = "SHOW1" : so.txtOutletName.Text = "Showroom" : so.txtCredLimit.Text = "0"
        so.cboxStatus.Text = "OK" : so.cboxType.Text = "Trade" : so.cboxDivision.Text = "System" : so.txtAdd1.Text = "1 Mill Lane" : so.txtTelNo.Text = "0123"
        Assert.Equal({"Please remember to add this outlet as a customer and make the 'Outlet No' and 'Customer No' the same so they link together."}, s.Clicking(so.btnAddNew))
        EnterSeller("Sally", "Sales")
        Dim su = s.SysScreen(Of frmStaffAndUser)(Function(m) m.bbiStaff)
        Dim jr = Session.Find(Of frmStaffRole)(su.xtcStaffNew.TabPages(1))
        Session.Reveal(jr.comboStaff)
        jr.txtCustRole.Text = "Campaigner" : jr.comboStaff.SelectedIndex = 0 : jr.comboEscStaff.SelectedIndex = 0 : jr.comboType.SelectedItem = "Campaign"
        Assert.Empty(s.Clicking(jr.bttnAddRole))
        Dim ta = s.SysScreen(Of frmNewTask)(Function(m) m.bbiCRMTaskAdmin)
        For Each t In {({"Mail shot", "3", "Send the leaflet"}), ({"Follow-up call", "5", "Ring the customer"})}
            ta.lsbTaskType.SelectedItem = "Campaign"
            s.Boxes.Run(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ta.lsbTaskType, {EventArgs.Empty}))
            ta.lsbRoles.SelectedItem = "Campaigner"
            ta.txtTaskName.Text = t(0) : ta.txtTimeConstraint.Text = t(1) : ta.txtTaskDesc.Text = t(2) : ta.ComboBoxEdit1.SelectedItem = "1 Day" : ta.txtStartDelay.Text = "0"
            Assert.Empty(s.Clicking(ta.SimpleButton3))
            Assert.Equal("The task '" & t(0).ToUpper() & "' has been added into the database.", ta.lblMessage.Text)
        Next
        For Each name In {"Alder Co", "Birch Co", "Rowan Homes"}
            For Each p In s.Main.xtcMain.TabPages.Cast(Of XtraTabPage)().Where(Function(x) x.Text = "CRM Customers").ToList()
                p.Dispose()
            Next
            Dim cu = Session.Find(Of frmCusts)(s.Open("C.R.M", "CRM Customers"))
            s.Boxes.Run(Sub() cu.btnNew.PerformClick())
            cu.txtCustName.Text = name : cu.txtCreditLimit.Text = "10000"
            cu.txtAdd1.Text = "1 Mill Lane" : cu.txtAdd2.Text = "Town" : cu.txtAdd3.Text = "County" : cu.txtAdd4.Text = "Region"
            cu.txtPostCode.Text = "AB1 2CD" : cu.txtTelno.Text = "0123456" : cu.txtContactF.Text = "Ann" : cu.txtContactS.Text = "Smith"
            For Each c In {cu.cboxCredCode, cu.cboxStatus, cu.cboxOutlet, cu.cboxManagerCode, cu.cboxTitle}
                c.SelectedIndex = 0
            Next
            cu.cboxCustType.SelectedItem = "Trade"
            Assert.Contains("New Customer Details Saved.", s.Saying(Sub() cu.btnSave.PerformClick()))
        Next
        Dim co = Session.Find(Of frmColours)(s.OpenBehindGate("Stock & M.R.P", "Colours"))
        co.tbColourName.Text = "Ivory" : co.tbCode.Text = "IV" : co.tbDescription.Text = "Ivory" : co.ChkAvailable.Checked = True
        Assert.Equal({"Save the Details as a New Colour?", "The New Colour Details were Saved."}, s.Saying(Sub() co.btAdd.PerformClick()))
        Dim sm = s.SysMenu()
        Dim ml = Place(New frmSalesOrdsMaint With {.myDad = s.Main, .myMum = sm}, sm.xtcSystem, sm.bbiSalesOrdMaint.Caption, Sub(x) x.FormStart(), "System Options")
        sm.bSOMaint = True
        For Each l In {({"Type", "STANDARD"}), ({"Charge Type", "INVOICE"}), ({"Cross Charge", "NONE"}), ({"New/Additional", "NEW"}), ({"Full/Sundry", "FULL"})}
            Dim level = ml.xscOrderLevels.Controls.OfType(Of ucSalesOrdLevels)().Single(Function(x) x.lblType.Text = l(0))
            level.txtName.Text = l(1)
            Assert.Empty(s.Clicking(level.btnAdd))
        Next
        s.EnterRoute("North", Today.AddDays(30))
    End Sub

    ' Dispatch Types (Dispatch): two types, each linked to a product found by its code; a third with a
    ' code in use is refused.
    <Fact>
    Public Sub DispatchTypesAddsTwoTypesAndRefusesACodeInUse()
        Dim parcel = StockItem("PARCEL", "Post")
        InGroupOf(s.Main.nbiDispTypes)
        Dim f = Place(New frmDispTypes With {.myDad = s.Main, .myMum = s.Main, .MainForm = s.Main}, s.Main.xtcMain, "Dispatch Types", Sub(x) x.FormStart())
        s.Main.bDispTypes = True
        ' (Update before any type is listed: nothing to update)
        f.txtName.Text = "Small" : f.txtDesc.Text = "Small parcel" : f.txtCode.Text = "SP"
        Assert.Empty(s.Clicking(f.btnUpdate))
        For Each t In {({"Small", "Small parcel", "SP", "2"}), ({"Large", "Large parcel", "LP", "20"})}
            f.txtName.Text = t(0) : f.txtDesc.Text = t(1) : f.txtCode.Text = t(2)
            f.seMaxWeight.Value = CDec(t(3)) : f.seX.Value = 30 : f.seY.Value = 20 : f.seZ.Value = 10 : f.sePrice.Value = 4.5D
            f.txtProdCode.Text = "PARCEL"
            Key(f.txtProdCode, Keys.Enter)
            Assert.Equal("1 Found.", f.lblRecCount.Text)
            Assert.Empty(s.Clicking(f.btnUseCode))
            Assert.Empty(s.Clicking(f.btnAddNew))
        Next
        Assert.Equal({"Large", "Small"}, Enumerable.Range(0, f.GridViewDispTypes.RowCount).Select(Function(i) CStr(f.GridViewDispTypes.GetRowCellValue(i, "Name"))))
        Assert.Equal(parcel, s.Scalar("SELECT iSTOCKID FROM agDISPATCHTYPES WHERE sCODE = ?", "LP"))
        f.txtName.Text = "Medium"
        Assert.Equal({"The code you are trying to add already exists. Please check and try again."}, s.Clicking(f.btnAddNew))
        Assert.Equal("2", s.Scalar("SELECT COUNT(*) FROM agDISPATCHTYPES"))
    End Sub

    ' Promo Codes (Sales Orders): a code off the entire order and one off a product found by its code;
    ' a percentage over 100 is refused.
    <Fact>
    Public Sub PromoCodesAddsTwoCodesAndRefusesAPercentageOver100()
        Dim hinge = StockItem("HINGE", "Fittings")
        Dim m = SalesOrders()
        Dim f = Place(New frmPromoCodes With {.myDad = s.Main, .myMum = m}, m.xtcSalesOrders, "Promotional Codes", Sub(x) x.FormStart())
        m.bPromoCodes = True
        f.txtCode.Text = "SPRING" : f.txtDesc.Text = "Spring sale" : f.rgValueType.SelectedIndex = 1 : f.txtValue.Value = 10
        f.rgPromoType.SelectedIndex = 2
        f.deEnd.DateTime = Today.AddDays(30)
        Assert.Empty(s.Clicking(f.btnAddNew))
        s.Boxes.Run(Sub() f.btnClearDetails.PerformClick())
        f.txtCode.Text = "HINGE5" : f.txtDesc.Text = "Five off hinges" : f.rgValueType.SelectedIndex = 0 : f.txtValue.Value = 5
        f.rgPromoType.SelectedIndex = 1
        f.txtProdCode.Text = "HINGE"
        Assert.Empty(Key(f.txtProdCode, Keys.Enter))
        Assert.Empty(s.Clicking(f.btnAddNew))
        Assert.Equal({"HINGE5", "SPRING"}, Enumerable.Range(0, f.GridViewCodes.RowCount).Select(Function(i) CStr(f.GridViewCodes.GetRowCellValue(i, "Code"))))
        Assert.Equal(hinge, s.Scalar("SELECT p.iTYPE FROM agPROMOPRODS p JOIN agPROMOCODES c ON c.SYSPROMOCODES = p.SYSPROMOCODES WHERE c.sCODE = ?", "HINGE5"))
        s.Boxes.Run(Sub() f.btnClearDetails.PerformClick())
        f.txtCode.Text = "HALF" : f.txtDesc.Text = "Too much" : f.rgValueType.SelectedIndex = 1 : f.txtValue.Value = 150 : f.rgPromoType.SelectedIndex = 2
        Assert.Equal({"When choosing a Value Type of Precentage the value cannot be more than 100."}, s.Clicking(f.btnAddNew))
        Assert.Equal("2", s.Scalar("SELECT COUNT(*) FROM agPROMOCODES"))
    End Sub

    ' Promo Codes: Update with the details cleared (no code picked) updates nothing, says so, and
    ' writes no products for a code that is not there.
    <Fact>
    Public Sub PromoCodesUpdateWithNoCodePickedWritesNoProducts()
        StockItem("CATCH", "Fittings")
        Dim m = SalesOrders()
        Dim f = Place(New frmPromoCodes With {.myDad = s.Main, .myMum = m}, m.xtcSalesOrders, "Promotional Codes", Sub(x) x.FormStart())
        m.bPromoCodes = True
        s.Boxes.Run(Sub() f.btnClearDetails.PerformClick())
        f.txtCode.Text = "AUTUMN" : f.txtDesc.Text = "Autumn sale" : f.rgValueType.SelectedIndex = 0 : f.txtValue.Value = 5
        f.rgPromoType.SelectedIndex = 1
        f.txtProdCode.Text = "CATCH"
        Assert.Empty(Key(f.txtProdCode, Keys.Enter))
        Assert.Equal({"There was an Error Updating the Promotional Code."}, s.Clicking(f.btnUpdate))
        Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM agPROMOPRODS WHERE SYSPROMOCODES = 0"))
    End Sub

    ' Sales Order Maint. (System Options): an order type of the Type level and one of the Cross Charge
    ' level added; a Type already there is refused.
    <Fact>
    Public Sub SalesOrderMaintAddsOrderLevelsAndRefusesOneThere()
        Dim sm = s.SysMenu()
        Dim f = Place(New frmSalesOrdsMaint With {.myDad = s.Main, .myMum = sm}, sm.xtcSystem, sm.bbiSalesOrdMaint.Caption, Sub(x) x.FormStart(), "System Options")
        sm.bSOMaint = True
        Dim levels = f.xscOrderLevels.Controls.OfType(Of ucSalesOrdLevels)().ToList()
        Assert.Equal({"Category", "Type", "Schedule Type", "Charge Type", "Cross Charge", "New/Additional", "Full/Sundry"}, levels.OrderBy(Function(l) l.Top).Select(Function(l) l.lblType.Text))
        Dim type = levels.Single(Function(l) l.lblType.Text = "Type"), cross = levels.Single(Function(l) l.lblType.Text = "Cross Charge")
        type.txtName.Text = "DISPLAY"
        Assert.Empty(s.Clicking(type.btnAdd))
        cross.txtName.Text = "FREE"
        Assert.Empty(s.Clicking(cross.btnAdd))
        Assert.Contains("DISPLAY", Enumerable.Range(0, type.gvLevels.RowCount).Select(Function(i) CStr(type.gvLevels.GetRowCellValue(i, "lDESC"))))
        Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM s3ORDERTYPELEVEL5 WHERE lDESC = ?", "FREE"))
        type.txtName.Text = "DISPLAY"
        Assert.Equal({"The new order level you are trying to add already exists. Please check and amend."}, s.Clicking(type.btnAdd))
        Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM s3ORDERTYPELEVEL2 WHERE lDESC = ?", "DISPLAY"))
    End Sub

    ' Sales Order Maint.: Remove (<) with no product type in the list removes nothing and says nothing.
    <Fact>
    Public Sub SalesOrderMaintRemoveWithNoProductTypeListedDoesNothing()
        Dim sm = s.SysMenu()
        Dim f = Place(New frmSalesOrdsMaint With {.myDad = s.Main, .myMum = sm}, sm.xtcSystem, sm.bbiSalesOrdMaint.Caption, Sub(x) x.FormStart(), "System Options")
        sm.bSOMaint = True
        Assert.Empty(s.Clicking(f.btnRemoveProd))
    End Sub

    ' Stock Texture (Stock & M.R.P): two textures made, each with a copy of the shipped Blank texture's
    ' image, and each linked to a material; a texture of a name already there is refused.
    <Fact>
    Public Sub StockTextureMakesTwoTexturesLinksThemAndRefusesANameThere()
        Dim f = StockTexture()
        For Each t In {({"Oak", "STANDARD"}), ({"Ash", "MULLION"})}
            AddTexture(f, t(0), t(1))
        Next
        Dim blank = s.Scalar("SELECT encode(iTEXTURE, 'hex') FROM agTEXTURES WHERE STEXTNAME = ?", "Blank")
        Assert.StartsWith("89504e47", blank)
        Assert.Equal(blank, s.Scalar("SELECT encode(iTEXTURE, 'hex') FROM agTEXTURES WHERE STEXTNAME = ?", "Ash"))
        Assert.Equal({"STANDARD Oak", "MULLION Ash"}, Enumerable.Range(0, f.grdViewMatTextures.RowCount).Select(Function(i) f.grdViewMatTextures.GetRowCellValue(i, "Material") & " " & f.grdViewMatTextures.GetRowCellValue(i, "Texture Name")).OrderByDescending(Function(x) x.Split(" "c)(1)))
        s.Boxes.Run(Sub() f.btnClearTexture.PerformClick())
        f.txtTextName.Text = "Oak"
        Assert.Equal({"There is already a texture with that name, please try another name."}, s.Clicking(f.btnAddTexture))
        Assert.Equal("3", s.Scalar("SELECT COUNT(*) FROM agTEXTURES"))
    End Sub

    ' Campaigns (C.R.M): a campaign starting today of two tasks of its own, two customers added to it by
    ' name and the campaign started then; its progress counts the tasks given out. A start before today
    ' is refused.
    <Fact>
    Public Sub CampaignsStartsACampaignOfTwoCustomersAndShowsItsProgress()
        EnterShared()
        InGroupOf(s.Main.nbiCRMCampaign)
        Dim cs = Place(New frmCampaigns With {.myDad = s.Main}, s.Main.xtcMain, "CRM Campaigns", Sub(x) x.initPage())
        s.Main.bCRMCampaigns = True
        Dim f = Session.Find(Of frmNewCampaign)(cs.tbAddCampaign)
        f.txtCampName.Text = "Spring"
        f.dtCampStart.DateTime = Today.AddDays(-1)
        f.dtCampEnd.DateTime = Today.AddDays(30)
        f.lbCampTasks.SelectedItem = "Mail shot"
        f.lbCampCustTasks.SelectedItem = "Follow-up call"
        Assert.Equal({"The start date of the campaign needs to be on or after today's date."}, s.Clicking(f.btnAddCampaign))
        f.dtCampStart.DateTime = Today
        Assert.Empty(s.Clicking(f.btnAddCampaign))
        Assert.Equal("Spring", CStr(f.grdViewCampaigns.GetRowCellValue(f.grdViewCampaigns.FocusedRowHandle, "Title")))
        Assert.Equal("Not Started", f.txtCampStatus.Text)
        f.rgAddCustomers.SelectedIndex = 1
        f.txtCustSearch.Text = " Co"
        s.Clicking(f.btnFindCusts)
        For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In f.lbCustSearchResults.Items
            If CStr(item.Value).EndsWith(" Co") Then item.CheckState = CheckState.Checked
        Next
        Assert.Equal({"The campaign you've entered it due to start today, would you like to start it now?"}, s.Clicking(f.btnAddCustomers))
        Assert.Equal("Started", f.txtCampStatus.Text)
        Assert.Equal("2", s.Scalar("SELECT COUNT(*) FROM agCAMPAIGNCUSTS cc JOIN agTASKASSIGN t ON t.sysTaskAssign = cc.SYSTASKID JOIN agTASKADMIN a ON a.sysTaskAdmin = t.sysTaskAdmin WHERE a.sTaskName = ? AND t.sStatus = 'Open'", "Follow-up call"))
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbCampaignProg)
        Dim p = cs.myCampaignProg
        Assert.Equal({"Follow-up call Open 2", "Mail shot Open 1"}, p.grdProgress.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value & " " & r.Cells(2).Value))
        Assert.Equal("Task assignments in this campaign: 3", p.lblProgress.Text)
    End Sub

    ' Campaigns (C.R.M): a campaign (auto start ticked, as the screen offers it) set no longer to start
    ' by itself and updated, then updated again as it is, tells of the change once in its history
    ' and keeps no auto-start event.
    <Fact>
    Public Sub CampaignsTellOfAnAutoStartChangeOnce()
        EnterShared()
        InGroupOf(s.Main.nbiCRMCampaign)
        Dim cs = Place(New frmCampaigns With {.myDad = s.Main}, s.Main.xtcMain, "CRM Campaigns", Sub(x) x.initPage())
        s.Main.bCRMCampaigns = True
        Dim f = Session.Find(Of frmNewCampaign)(cs.tbAddCampaign)
        f.txtCampName.Text = "Autumn"
        f.dtCampStart.DateTime = Today.AddDays(7)
        f.dtCampEnd.DateTime = Today.AddDays(30)
        f.lbCampTasks.SelectedItem = "Mail shot"
        f.lbCampCustTasks.SelectedItem = "Follow-up call"
        Assert.Empty(s.Clicking(f.btnAddCampaign))
        Assert.True(f.chAutoStart.Checked)
        f.chAutoStart.Checked = False
        Assert.Equal({"Campaign updated successfully."}, s.Clicking(f.btnUpdate))
        Assert.False(f.chAutoStart.Checked)
        Assert.Equal({"Campaign updated successfully."}, s.Clicking(f.btnUpdate))
        Dim id = s.Scalar("SELECT SYSCAMPAIGNID FROM AGCAMPAIGNS WHERE SCAMPAIGNNAME = ?", "Autumn")
        Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM AGCAMPAIGNHISTORY WHERE SYSCAMPAIGNID = ? AND sAction LIKE ?", id, "%no longer set to auto start%"))
        Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM AGEVENTACTION WHERE IEVENTID = ?", id))
    End Sub

    ' Sales New (Sales Orders): an order keyed (a customer, its delivery address, the order's
    ' information and two items), then made Live through its status button; Live before it has a
    ' customer is refused.
    <Fact>
    Public Sub SalesNewKeysAnOrderAndMakesItLive()
        EnterShared()
        ' (a stock type for both items whose order lines are not split one a unit, as Stock Types adds it)
        Dim types = Session.Find(Of frmStockTypes)(s.OpenFresh("Stock & M.R.P", "Stock Types"))
        types.txtCode.Text = "50" : types.txtDesc.Text = "Doors" : types.chkboxSplit.Checked = False
        Assert.Empty(s.Clicking(types.btnAddNew))
        Dim door = StockItem("DOOR1", "Shaker", 20, "Doors", "Ivory")
        Dim drawer = StockItem("DRAWER1", "Shaker", 35, "Doors", "Ivory")
        ' (and a panel, of a type whose order lines hold one unit each)
        types.txtCode.Text = "51" : types.txtDesc.Text = "Panels" : types.chkboxSplit.Checked = True
        Assert.Empty(s.Clicking(types.btnAddNew))
        Dim panel = StockItem("PANEL1", "Shaker", 10, "Panels", "Ivory")
        ' (all three sold for kitchens, as the details page of Stock Records' newer item screen ticks them: a
        ' beta form behind the server-name gate, left to its own job)
        s.Sql("INSERT INTO agSTOCKAVAILABILITY (SYSSTOCKAVAILABILITY, STOCKID, STOCKTYPE) VALUES (?, ?, 1), (?, ?, 1), (?, ?, 1)", 990509, door, 990519, drawer, 990529, panel)
        ' (an invoice value summing the items' type, as Invoice Admin saves it: only Company Information
        ' opens Invoice Admin, and drops its page in the Help Desk and CRM editions, mySysMenu.vb)
        s.Sql("INSERT INTO agINVOICEVALUES (SYSINVOICEVALUES, SNAME, SDESC, SYSVATTYPE, bSOAUTOCALC, sPRODTYPES, bNOVVAL, sJobRoles, bSOAutoCalcJob, iOrder) VALUES (?, 'GOODS', 'Goods', 1, 'True', '50', 'False', '', 'False', 0)", 990560)

        Dim m = SalesOrders()
        Dim f = Place(New frmSalesOrdsNew With {.myDad = s.Main, .mymum = m, .MainForm = m}, m.xtcSalesOrders, "Sales New", Sub(x) x.FormStart(""))
        m.bSalesNew1 = True
        Assert.Empty(s.Clicking(f.btnStartNew))
        Assert.StartsWith("SO", f.lblORDERNO.Text)
        Dim ord = f.lblORDERNO.Text.Substring(2)
        Assert.Equal({"Cannot Convert this Order to 'LIVE' as there is No Customer Assigned."}, Picking("Status", "Live Order", Sub() Press(f.txtOrdStatus)))
        f.txtCustRefNo.Text = "Rowan"
        Assert.Empty(Key(f.txtCustRefNo, Keys.Enter))
        Assert.Equal("1 Found", f.lblCustsFound.Text)
        Assert.Empty(s.Clicking(f.btnUseCustDetails))
        Assert.Equal("Rowan Homes", f.txtCustName.Text)
        Assert.Empty(s.Clicking(f.btnCopyFromCust))
        Assert.Equal(s.Scalar("SELECT a.SYSID FROM s3CUSTOMERADDRESSES a JOIN s3CUSTOMER c ON c.SYSID = a.CUSTOMERID WHERE c.NAME = ? AND a.DELIVERY = 'Y'", "Rowan Homes"), s.Scalar("SELECT DELADDID FROM s3ORDERS WHERE SYSID = ?", ord))
        f.txtSalesPerson.Text = "Sally Sales"
        f.txtCustRef.Text = "Kitchen refit"
        f.txtDefRange.Text = "Shaker"
        f.txtDefCarcass.Text = "Ivory"
        For Each l In {({f.txtLevel1, "KITCHEN"}), ({f.txtLevel2, "STANDARD"}), ({f.txtLevel3, "NORMAL"}), ({f.txtLevel4, "INVOICE"}), ({f.txtLevel5, "NONE"}), ({f.txtLevel6, "NEW"}), ({f.txtLevel7, "FULL"})}
            DirectCast(l(0), DevExpress.XtraEditors.ComboBoxEdit).SelectedItem = l(1)
        Next
        ' (a source with a detail under it, as the marketing look-ups hold it: no screen here enters one)
        ' picked with no detail is refused; the source cleared again wants no detail
        s.Sql("INSERT INTO s3MARKETLEADS (SYSID, SOURCENAME, SOURCEPARENT) VALUES (?, 'Show', NULL), (?, 'Stand 4', ?)", 990571, 990572, 990571)
        f.txtSourceMaster.Text = "Show"
        Assert.Equal({"You must Enter a Valid Source Detail before you can Save the Order."}, s.Clicking(f.btnUpdateInfo))
        f.txtSourceMaster.Text = ""
        Assert.Equal({"Update the Order Information?", "Order Information Updated."}, s.Clicking(f.btnUpdateInfo))
        Assert.Equal(s.Scalar("SELECT SYSID FROM s3STAFF WHERE SURNAME = ?", "Sales"), s.Scalar("SELECT sSALES FROM s3ORDERINFO WHERE sORDERID = ?", ord))
        f.txtFindSO.Text = ord
        Assert.Empty(Key(f.txtFindSO, Keys.Enter))
        Assert.Equal("Shaker", f.txtDefRange.Text)
        For Each item In {({"DOOR1", "2"}), ({"DRAWER1", "1"})}
            f.txtItem.Text = item(0)
            Assert.Empty(Key(f.txtItem, Keys.Enter))
            f.txtQty.Text = item(1)
            Assert.Empty(s.Clicking(f.btnAddItem))
        Next
        ' the panel added, half a panel refused on update, then the panel removed
        f.txtItem.Text = "PANEL1"
        Assert.Empty(Key(f.txtItem, Keys.Enter))
        f.txtQty.Text = "1"
        Assert.Empty(s.Clicking(f.btnAddItem))
        f.GridViewOrdItems.FocusedRowHandle = Enumerable.Range(0, f.GridViewOrdItems.RowCount).Single(Function(i) CStr(f.GridViewOrdItems.GetRowCellValue(i, "Code")) = "PANEL1")
        Assert.Empty(s.Saying(Sub() f.GetType().GetMethod("GridViewOrdItems_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.GridViewOrdItems, New KeyEventArgs(Keys.Enter)})))
        f.txtQty.Text = "0.5"
        Assert.Equal({"The Qty for this item must remain as 1. If you want to Add more then use the 'Add Item' button."}, s.Clicking(f.btnUpdateItem))
        Assert.Equal({"Are you sure you want to Remove this Item?"}, s.Clicking(f.btnRemoveItem))
        Assert.Equal("2", s.Scalar("SELECT COUNT(*) FROM s3ORDERDETAIL WHERE sORDERID = ?", ord))
        Assert.Equal("75", s.Scalar("SELECT NetValue FROM agORDERPRICE WHERE OrderNo = ?", ord))
        Assert.Empty(Picking("Status", "Live Order", Sub() Press(f.txtOrdStatus)))
        Assert.Equal("Live Order", f.txtOrdStatus.Text)
        Assert.Equal(CStr(s3GBCode.cnstLIVEORDER), s.Scalar("SELECT ORDSTATUS FROM s3ORDERS WHERE SYSID = ?", ord))
        Assert.Equal(Today.AddDays(30).ToString("MM/dd/yyyy"), CDate(s.Scalar("SELECT sACTDATE FROM s3ORDERINFO WHERE sORDERID = ?", ord)).ToString("MM/dd/yyyy"))
        Assert.Equal("North", s.Scalar("SELECT t.rROUTENAME FROM s3ORDERSCHEDROUTES r JOIN s3DISPSCHEDULEDROUTES d ON d.SYSID = r.oSCHEDROUTEID JOIN s3DISPROUTESCHEDID c ON c.SYSID = d.dROUTEID JOIN s3DISPROUTES t ON t.SYSID = c.sSCHEDID WHERE r.oORDERID = ?", ord))
    End Sub

    ' Sales New's text search: an order note with an apostrophe in it is found by that text, and the
    ' order's customer ref with one shows as it is.
    <Fact>
    Public Sub SalesNewFindsAnOrderByNoteTextWithAnApostrophe()
        EnterShared()
        ' (an available range for the order's default range, as Ranges adds it)
        Dim r = Session.Find(Of frmRanges)(s.OpenFresh("Stock & M.R.P", "Ranges"))
        r.txtRangeName.Text = "Donegal"
        s.Picking(Sub() r.btLUPriceGroup.PerformClick())
        s.Picking(Sub() r.btLUCatType.PerformClick())
        r.cbAvail.Checked = True
        Assert.Equal({"Add the New Range Details?", "The New Range was Added successfully."}, s.Clicking(r.btAddRange))
        Dim m = SalesOrders()
        Dim f = Place(New frmSalesOrdsNew With {.myDad = s.Main, .mymum = m, .MainForm = m}, m.xtcSalesOrders, "Sales New", Sub(x) x.FormStart(""))
        m.bSalesNew1 = True
        s.Clicking(f.btnStartNew) ' (it may say that no invoice values are set up yet: the order starts all the same)
        Dim ord = f.lblORDERNO.Text.Substring(2)
        ' the order's customer and information keyed, its note and customer ref with apostrophes, and saved
        f.txtCustRefNo.Text = "Rowan"
        Assert.Empty(Key(f.txtCustRefNo, Keys.Enter))
        Assert.Empty(s.Clicking(f.btnUseCustDetails))
        Assert.Empty(s.Clicking(f.btnCopyFromCust))
        f.txtSalesPerson.Text = "Sally Sales"
        f.txtDefRange.Text = "Donegal"
        f.txtDefCarcass.Text = "Ivory"
        For Each l In {({f.txtLevel1, "KITCHEN"}), ({f.txtLevel2, "STANDARD"}), ({f.txtLevel3, "NORMAL"}), ({f.txtLevel4, "INVOICE"}), ({f.txtLevel5, "NONE"}), ({f.txtLevel6, "NEW"}), ({f.txtLevel7, "FULL"})}
            DirectCast(l(0), DevExpress.XtraEditors.ComboBoxEdit).SelectedItem = l(1)
        Next
        f.txtNotes.Text = "Mrs O'Neill's kitchen"
        f.txtCustRef.Text = "O'Neill"
        Assert.Equal({"Update the Order Information?", "Order Information Updated."}, s.Clicking(f.btnUpdateInfo))
        f.dtpSOFrom.DateTime = Today.AddDays(-1) : f.dtpSOTo.DateTime = Today
        f.cboxTextOpts.SelectedItem = "Order Note Text"
        f.txtSearchText.Text = "O'Neill"
        Assert.Empty(Key(f.txtSearchText, Keys.Enter))
        Assert.Equal({ord}, Enumerable.Range(0, f.dgViewOrders.RowCount).Select(Function(i) CStr(f.dgViewOrders.GetRowCellValue(i, "Order No"))))
        ' (the order found, opened: its customer ref shows as written)
        f.txtFindSO.Text = ord
        Key(f.txtFindSO, Keys.Enter) ' (it may tell of no invoice values: it opens all the same)
        Assert.Equal("O'Neill", f.txtCustRef.Text)
    End Sub

    ' Sales New's summary of the listed orders, ticked with no stock type counted in capacity: one row.
    <Fact>
    Public Sub SalesNewSummarisesTheListedOrders()
        EnterShared()
        Dim m = SalesOrders()
        Dim f = Place(New frmSalesOrdsNew With {.myDad = s.Main, .mymum = m, .MainForm = m}, m.xtcSalesOrders, "Sales New", Sub(x) x.FormStart(""))
        m.bSalesNew1 = True
        f.chkSummary.Checked = True
        Assert.Empty(s.Clicking(f.btnRefreshSOrds))
        Assert.Equal(1, DirectCast(f.GridSOSummary.DataSource, DataTable).Rows.Count)
    End Sub

    ' Sales New: a Pre-Order's Acknowledgement with Print ticked and no collection note (the report
    ' of the customer's type, ORDACK-TRADE, as Report Store keeps it) notes the print in the order's
    ' internal notes.
    <Fact>
    Public Sub SalesNewNotesAnAcknowledgementPrintedWithoutACollectionNote()
        EnterShared()
        s.Sql("INSERT INTO s3REPORTSTORE (SYSID, rNAME, rREPORT) VALUES (?, ?, convert_to(?, 'UTF8'))", 990570, "ORDACK-TRADE", "ORDACK-TRADE")
        Dim m = SalesOrders()
        Dim f = Place(New frmSalesOrdsNew With {.myDad = s.Main, .mymum = m, .MainForm = m}, m.xtcSalesOrders, "Sales New", Sub(x) x.FormStart(""))
        m.bSalesNew1 = True
        s.Clicking(f.btnStartNew)   ' (it may say that no invoice values are set up yet)
        Dim ord = f.lblORDERNO.Text.Substring(2)
        f.txtCustRefNo.Text = "Alder"
        Assert.Empty(Key(f.txtCustRefNo, Keys.Enter))
        s.Clicking(f.btnUseCustDetails)
        Picking("Status", "Pre-Order", Sub() Press(f.txtOrdStatus))
        Assert.Equal("Pre-Order", f.txtOrdStatus.Text)
        s.Saying(Sub() f.chViewSig.Checked = True)   ' (the totals panel, where Acknowledgement is, shows once the signature is ticked off)
        s.Saying(Sub() f.chViewSig.Checked = False)
        f.chkboxPrintAck.Checked = True
        Assert.Empty(s.Clicking(f.btnAck))
        Assert.Contains("Printed the Order Acknowledgement.", s.Scalar("SELECT sNOTES2 FROM s3ORDERINFO WHERE sORDERID = ?", ord))
    End Sub

    ' Sales New: an order copied (Copy Order on the orders list) with a range picked for the copy
    ' gives the new order that range.
    <Fact>
    Public Sub SalesNewCopiesAnOrderIntoTheRangePicked()
        EnterShared()
        StockItem("COPYDOOR", "Cottage")   ' (an available range to copy into)
        Dim m = SalesOrders()
        Dim f = Place(New frmSalesOrdsNew With {.myDad = s.Main, .mymum = m, .MainForm = m}, m.xtcSalesOrders, "Sales New", Sub(x) x.FormStart(""))
        m.bSalesNew1 = True
        s.Clicking(f.btnStartNew)
        Dim ord = f.lblORDERNO.Text.Substring(2)
        f.txtCustRefNo.Text = "Birch"
        Assert.Empty(Key(f.txtCustRefNo, Keys.Enter))
        s.Clicking(f.btnUseCustDetails)
        s.Clicking(f.btnRefreshSOrds)
        f.dgViewOrders.FocusedRowHandle = Enumerable.Range(0, f.dgViewOrders.RowCount).Single(Function(i) CStr(f.dgViewOrders.GetRowCellValue(i, "Order No")) = ord)
        s.Boxes.Run(Sub() f.bbiCopyOrder1.PerformClick())
        f.tbRangeCopy.Text = "Cottage" : f.tbCarcCopy.Text = "Ivory"
        Dim copied = Text.RegularExpressions.Regex.Match(s.Clicking(f.btnCopyOrder).Last(), "SO(\d+)").Groups(1).Value
        Assert.Equal(s.Scalar("SELECT SYSID FROM s3RANGES WHERE rRANGENAME = ?", "Cottage"), s.Scalar("SELECT sDEFRANGE FROM s3ORDERINFO WHERE sORDERID = ?", copied))
    End Sub

    ' Sales New: a blanket order's line whose item has since been unpublished (Stock Records) is
    ' called off (Call Off Items on the line picked, its whole quantity, Convert Items to an Order,
    ' Yes): the item is not copied, and the call-off tells of the error.
    <Fact>
    Public Sub SalesNewCallOffCountsAnItemItCouldNotCopy()
        EnterShared()
        ' (a stock type for the item, as Stock Types adds it)
        Dim types = Session.Find(Of frmStockTypes)(s.OpenFresh("Stock & M.R.P", "Stock Types"))
        types.txtCode.Text = "52" : types.txtDesc.Text = "Fronts" : types.chkboxSplit.Checked = False
        Assert.Empty(s.Clicking(types.btnAddNew))
        Dim door = StockItem("CALLDOOR", "Harbour", 20, "Fronts", "Ivory")
        ' (sold for kitchens, as the details page of Stock Records' newer item screen ticks it)
        s.Sql("INSERT INTO agSTOCKAVAILABILITY (SYSSTOCKAVAILABILITY, STOCKID, STOCKTYPE) VALUES (?, ?, 1)", 990590, door)
        Dim m = SalesOrders()
        Dim f = Place(New frmSalesOrdsNew With {.myDad = s.Main, .mymum = m, .MainForm = m}, m.xtcSalesOrders, "Sales New", Sub(x) x.FormStart(""))
        m.bSalesNew1 = True
        s.Clicking(f.btnStartNew)
        Dim ord = f.lblORDERNO.Text.Substring(2)
        f.txtCustRefNo.Text = "Birch"
        Assert.Empty(Key(f.txtCustRefNo, Keys.Enter))
        s.Clicking(f.btnUseCustDetails)
        s.Clicking(f.btnCopyFromCust)
        f.txtSalesPerson.Text = "Sally Sales"
        f.txtCustRef.Text = "Harbour kitchen"
        f.txtDefRange.Text = "Harbour"
        f.txtDefCarcass.Text = "Ivory"
        For Each l In {({f.txtLevel1, "KITCHEN"}), ({f.txtLevel2, "STANDARD"}), ({f.txtLevel3, "NORMAL"}), ({f.txtLevel4, "INVOICE"}), ({f.txtLevel5, "NONE"}), ({f.txtLevel6, "NEW"}), ({f.txtLevel7, "FULL"})}
            DirectCast(l(0), DevExpress.XtraEditors.ComboBoxEdit).SelectedItem = l(1)
        Next
        Assert.Equal({"Update the Order Information?", "Order Information Updated."}, s.Clicking(f.btnUpdateInfo))
        f.txtFindSO.Text = ord
        Key(f.txtFindSO, Keys.Enter) ' (it may tell of no invoice values: it opens all the same)
        f.txtItem.Text = "CALLDOOR"
        Assert.Empty(Key(f.txtItem, Keys.Enter))
        f.txtQty.Text = "2"
        Assert.Empty(s.Clicking(f.btnAddItem))
        ' (the program's own dialogs: the blanket order's expiry date, today as offered, and the
        ' quantities to call off)
        Dim busy = False
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If busy Then Return
                               busy = True
                               For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
                                   Dim b = Session.All(Of DevExpress.XtraEditors.SimpleButton)(d).FirstOrDefault(Function(x) (d.Text.StartsWith("Select an Expiry Date") AndAlso x.Text = "Ok") OrElse (d.Text.StartsWith("Call Off Items") AndAlso x.Text = "Convert Items to an Order"))
                                   If b IsNot Nothing Then b.PerformClick()
                               Next
                               busy = False
                           End Sub
        t.Start()
        Dim said As List(Of String)
        Try
            s.Boxes.Run(Sub() f.tcNewOrder.SelectedTabPage = f.tpPricing)
            Assert.Equal({"Are you sure you want to Convert this Order to a Blanket Type Order? This will Lock the Order from further changes."}, s.Clicking(f.btnConvBlanket))
            Dim r = Session.Find(Of frmStockRecords)(s.OpenFresh("Stock & M.R.P", "Stock Records"))
            Assert.Empty(s.Clicking(r.btEdit))
            r.tbCode.Text = "CALLDOOR"
            Assert.Empty(s.Clicking(r.bCodeSearch))
            Assert.Empty(ClickOn(r.cPub))
            s.Boxes.Run(Sub() f.GridViewOrdItemsP.SelectRow(0))
            said = s.Clicking(f.btnCallOffItems)
        Finally
            t.Stop()
        End Try
        Assert.Equal("Are you sure you want to Convert these Items to an Order?", said.First())
        ' (its one error listed and counted: the order itself is copied)
        Assert.Equal({"CALLDOOR : Product not published"}, f.rtErrors.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
        Assert.EndsWith(vbNewLine & "1 errors encountered.", said.Last())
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
        Assert.Equal({"There is no staff member selected."}, s.Clicking(f.btnAssignCode))
        EnterSeller("Sam", "Seller")
        EnterSeller("Tess", "Trader")
        s.Clicking(f.btnRefresh)
        Assert.Equal({"Sam Seller", "Tess Trader"}, Enumerable.Range(0, f.gvStaff.RowCount).Select(Function(i) CStr(f.gvStaff.GetRowCellValue(i, "Staff Member"))))
        Dim codes As New List(Of String)
        For i = 0 To 1
            f.gvStaff.FocusedRowHandle = i
            generate()
            Assert.Matches("^[A-Z]{6}$", f.txtSecCode.Text)
            codes.Add(f.txtSecCode.Text)
            Assert.Empty(s.Clicking(f.btnAssignCode))
            Assert.Equal("", f.txtSecCode.Text)
            Assert.False(f.btnAssignCode.Enabled)
        Next
        Assert.Equal(codes(0), s.Scalar("SELECT c.sCODE FROM s3SECCODES c JOIN s3STAFF st ON st.SYSID = c.sSTAFFID WHERE st.SURNAME = ? AND c.sUSED = 'False'", "Seller"))
        Assert.Equal(codes(1), s.Scalar("SELECT c.sCODE FROM s3SECCODES c JOIN s3STAFF st ON st.SYSID = c.sSTAFFID WHERE st.SURNAME = ? AND c.sUSED = 'False'", "Trader"))
    End Sub
End Class

' Sales Order Maint., on a database of its own: its Remove and Change want a level with nothing in it.
Public Class BetaOrderLevelsJob
    Inherits BetaScreens
    Implements IClassFixture(Of HelpdeskSession)

    Public Sub New(ByVal s As HelpdeskSession)
        MyBase.New(s)
    End Sub

    ' Sales Order Maint.: Remove, and Change with a new name typed, on a level with nothing in it yet
    ' change nothing and say nothing.
    <Fact>
    Public Sub SalesOrderMaintRemoveAndChangeOnAnEmptyLevelDoNothing()
        Dim sm = s.SysMenu()
        Dim f = Place(New frmSalesOrdsMaint With {.myDad = s.Main, .myMum = sm}, sm.xtcSystem, sm.bbiSalesOrdMaint.Caption, Sub(x) x.FormStart(), "System Options")
        sm.bSOMaint = True
        Dim level = f.xscOrderLevels.Controls.OfType(Of ucSalesOrdLevels)().Single(Function(l) l.lblType.Text = "Full/Sundry")
        Assert.Equal(0, level.gvLevels.RowCount)
        Assert.Empty(s.Clicking(level.btnRemove))
        level.txtName.Text = "SUNDRY"
        Assert.Empty(s.Clicking(level.btnChange))
        Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM s3ORDERTYPELEVEL7"))
    End Sub
End Class

' Stock Records' newer item screen, on a database of its own: its job enters a texture, which the
' Stock Texture job counts.
Public Class BetaStockStructureJob
    Inherits BetaScreens
    Implements IClassFixture(Of HelpdeskSession)

    Public Sub New(ByVal s As HelpdeskSession)
        MyBase.New(s)
    End Sub

    ' Stock Records' newer item screen (placed in Stock Records as openStockModule places it once the
    ' gate has passed), Structure page: a side of a work type that uses X only is added on side 5 (its
    ' Y left empty) and saved; with its program and a revision of it linked, the side is changed and
    ' saved twice, and stays one row under its key, showing its program and link.
    <Fact>
    Public Sub StockRecordsNewSavesASideOnceKeepingItsProgramLink()
        Dim id = StockItem("CARC9", "Maple")
        Dim sr = Session.Find(Of frmStockRecords)(s.OpenFresh("Stock & M.R.P", "Stock Records"))
        Assert.Empty(s.Clicking(sr.btEdit))
        sr.tbCode.Text = "CARC9"
        Assert.Empty(s.Clicking(sr.bCodeSearch))
        For Each size In {New With {.Box = sr.lXd, .Value = "720"}, New With {.Box = sr.lyd, .Value = "560"}, New With {.Box = sr.lzd, .Value = "18"}}
            Assert.Empty(ClickOn(size.Box))
            sr.EditBox.Text = size.Value
            s.Boxes.Run(Sub() GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sr.EditBox, {New KeyPressEventArgs(ChrW(13))}))
        Next
        ' (a texture for the item's material, as Stock Texture makes and links it: the 3D view draws on it)
        AddTexture(StockTexture(), "Maple", "STANDARD")
        ' (a work type shown on the structure that uses X only (Route Maintenance, in the default machine
        ' group as Machine Management writes it) and a route stage of it (Routes New))
        s.Sql("INSERT INTO agMACHINEGROUPS (sSYSMACHINEGROUPS, sGROUPNAME, sDEFAULTGROUP, sDISPTYPE) VALUES (?, ?, 'True', ?)", 990901, "Cutting", "")
        Dim rm = Session.Find(Of frmRouteMaintenance)(s.OpenFresh("Stock & M.R.P", "Route Maintenance"))
        rm.txtroutename.Text = "Groove" : rm.ChkX.Checked = True : rm.chShowWork.Checked = True
        Assert.Empty(s.Clicking(rm.BtnAdd))
        Dim rn = Session.Find(Of frmRoutes)(s.OpenFresh("Stock & M.R.P", "Routes New"))
        rn.TxtRouteName.Text = "Groove cut" : rn.TxtCode.Text = "GC1" : rn.TxtCost.Text = "1"
        Assert.Empty(s.Clicking(rn.BtnAdd))
        s.Boxes.Run(Sub() rn.GvRoutes.FocusedRowHandle = Enumerable.Range(0, rn.GvRoutes.RowCount).Single(Function(i) CStr(rn.GvRoutes.GetRowCellValue(i, "Description")) = "Groove cut"))
        s.Boxes.Run(Sub() rn.ComType.SelectedItem = "Groove")
        Assert.Empty(s.Clicking(rn.BtnAddType))
        InGroupOf(s.Main.nbiStockRec)
        Dim page As New XtraTabPage With {.Text = "Stock Records"}
        Dim sr2 As New frmStockRecords With {.TopLevel = False, .Dock = DockStyle.Fill, .Visible = True, .myDad = s.Main, .myMum = s.Main}
        Dim f As frmStockRecordsNew = Nothing
        s.Boxes.Run(Sub()
                        sr2.GetFirstRec()
                        page.Controls.Add(sr2)
                        s.Main.xtcMain.TabPages.Add(page)
                        s.Main.xtcMain.SelectedTabPage = page
                        sr2.XtraTabControl1.SelectedTabPageIndex = 0
                        sr2.myPage = page
                        sr2.FormStart()
                        f = New frmStockRecordsNew With {.myDad = s.Main, .TopLevel = False, .Dock = DockStyle.Fill, .Visible = True, .bLoading = True}
                        f.initForms()
                        f.getRecord(CInt(id))
                        sr2.XtraTabPage2.Controls.Clear()
                        sr2.XtraTabPage2.Controls.Add(f)
                        f.rbPgDetails.SelectedPage = f.rbDetails
                        f.addBOMHandle()
                        f.bLoading = False
                    End Sub)
        ' the stage added to the item's routing (Routing page), then the Structure page
        Assert.Empty(s.Saying(Sub() f.rbPgDetails.SelectedPage = f.rbRouting))
        Dim rt = f.frmRouting
        s.Boxes.Run(Sub() rt.grdViewRouting2.FocusedRowHandle = Enumerable.Range(0, rt.grdViewRouting2.RowCount).Single(Function(i) CStr(rt.grdViewRouting2.GetRowCellValue(i, "Description")) = "Groove cut"))
        Assert.Empty(s.Clicking(rt.btnRouteAddItemRoute))
        Assert.Empty(s.Saying(Sub() f.rbPgDetails.SelectedPage = f.rbStructure))
        Dim uc = f.frmStructure.ucStockStructCont
        Dim v = uc.grdViewStructure
        Assert.Empty(s.Saying(Sub() uc.cbWorkType.SelectedItem = "Groove"))
        Assert.Empty(s.Clicking(uc.btnNewSide))
        s.Boxes.Run(Sub() v.SetRowCellValue(v.FocusedRowHandle, "sideNumber", 5))
        Assert.Empty(s.Clicking(uc.btnSaveDimensions))
        Dim key = s.Scalar("SELECT SYSSTOCKSTRUCTURE FROM agSTOCKSTRUCTURE WHERE SSTOCKID = ? AND SIDENUMBER = 5 AND ENDX = 720", id)
        ' (the side's program and a revision of it, as Add Link and the document list's Update write them:
        ' the file picker they open is not to be worked here)
        s.Sql("INSERT INTO agDOCUMENTSTORE (SYSDOCUMENTSTOREID, rNAME, docType, Revision, userID, docCategory, refNum, linkID, progName) VALUES (?, 'groove.nc', '.nc', 0, ?, 'Stock Structure', '', ?, 'GROOVE'), (?, 'groove.nc', '.nc', 1, ?, 'Stock Structure', '', ?, NULL)", 990911, s.Main.UserId, key, 990912, s.Main.UserId, key)
        For Each endX In {700, 690}
            Assert.Empty(s.Saying(Sub() uc.cbWorkType.SelectedItem = "Groove"))
            s.Boxes.Run(Sub() v.FocusedRowHandle = 0)
            s.Boxes.Run(Sub() v.SetRowCellValue(0, "endX", endX))
            Assert.Empty(s.Clicking(uc.btnSaveDimensions))
        Next
        Dim rs = s.Sql("SELECT SYSSTOCKSTRUCTURE, ENDX FROM agSTOCKSTRUCTURE WHERE SSTOCKID = ?", id)
        Dim saved As New List(Of String)
        While Not rs.EOF
            saved.Add(rs.Fields(0).Value & " " & rs.Fields(1).Value)
            rs.MoveNext()
        End While
        Assert.Equal({key & " 690"}, saved)
        Assert.Equal(1, v.RowCount)
        Assert.Equal({"GROOVE", "View Link"}, {Convert.ToString(v.GetRowCellValue(0, "Program Name")), Convert.ToString(v.GetRowCellValue(0, "Link To Programs"))})
    End Sub

    ' Stock Records' newer item screen, BOM search on a part that two units use (each keyed on Stock
    ' Records' BOM tab): the results list the two units.
    <Fact>
    Public Sub StockRecordsNewBomSearchListsTheItemsUsingAPart()
        Dim sr = Session.Find(Of frmStockRecords)(s.OpenFresh("Stock & M.R.P", "Stock Records"))
        Assert.Empty(s.Clicking(sr.btEdit))
        For Each code In {"BSUNIT1", "BSUNIT2", "BSLEG"}
            sr.tbNewItem.Text = code
            Assert.Equal({"Are you sure you want to Add New Code '" & code & "'?", "The New Code '" & code & "' was added."}, s.Clicking(sr.btAddNewItem))
        Next
        sr.chkUnpublish.Checked = True
        For Each unit In {"BSUNIT1", "BSUNIT2"}
            sr.tbCode.Text = unit
            Assert.Empty(s.Clicking(sr.bCodeSearch))
            Session.Reveal(sr.tbAddCode)
            sr.tbAddCode.Text = "BSLEG"
            sr.tbQTY.Text = "4"
            s.Boxes.Run(Sub() Session.Invoke(sr.cbHand, "OnDropDown", EventArgs.Empty))
            sr.cbHand.SelectedItem = "Unhanded"
            Assert.Empty(s.Clicking(sr.btAddSubFromCode))
        Next
        Dim f As frmStockRecordsNew = Nothing
        s.Boxes.Run(Sub()
                        f = New frmStockRecordsNew With {.myDad = s.Main, .TopLevel = False, .Visible = True, .bLoading = True}
                        f.initForms()
                        f.getRecord(CInt(s.Scalar("SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", "BSLEG")))
                        f.bLoading = False
                    End Sub)
        Assert.Empty(s.Saying(Sub() f.brBOMBtn1.PerformClick()))
        Assert.Equal({"BSUNIT1", "BSUNIT2"}, DirectCast(f.grdCBOMResults.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("sOURCODE"))).OrderBy(Function(c) c))
    End Sub
End Class
