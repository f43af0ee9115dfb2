' Screens the job tests of several classes work alike, each worked as a user works it.
Public Module Screens
    ' Manage Routes > Add Route: a route named, with the way points AB1 2CD and AB2 3EF (a new route
    ' is for every order type), saved. The post codes' grid references come with the post code
    ' list: no screen enters them.
    <Runtime.CompilerServices.Extension>
    Public Sub KeyRoute(ByVal s As Session, ByVal name As String)
        If CInt(s.Sql("SELECT COUNT(*) FROM s3UKPOST WHERE PCD = ?", "AB1 2CD").Fields(0).Value) = 0 Then
            s.Sql("INSERT INTO s3UKPOST (PCD, GRE, GRN, TWN) VALUES (?, ?, ?, ?)", "AB1 2CD", "394000", "806000", "Aberdeen")
            s.Sql("INSERT INTO s3UKPOST (PCD, GRE, GRN, TWN) VALUES (?, ?, ?, ?)", "AB2 3EF", "395000", "807000", "Aberdeen")
        End If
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
    End Sub

    ' A route through the post code AB1 2CD with a van on the day given, as a user keys it: the route
    ' (KeyRoute); Route Schedules schedules it weekly on that day's weekday for that one week; Add
    ' Van adds a van of 100 units (of a van size the program ships); Assign Vans puts the van on the
    ' scheduled route.
    <Runtime.CompilerServices.Extension>
    Public Sub EnterRoute(ByVal s As Session, ByVal name As String, ByVal day As Date)
        Dim n = s.Boxes.Said.Count
        s.KeyRoute(name)
        Dim sched = Session.Find(Of frmDispSched)(s.OpenBehindGate("Dispatch", "Route Schedules"))
        s.Boxes.Run(Sub() sched.btnRefreshRoutes.PerformClick())   ' (the tab may be open from before)
        sched.lviewRoutes.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = name).Selected = True
        sched.rbWeekly.Checked = True
        sched.dtpStartDate.Value = day
        sched.dtpEndDate.Value = day.AddDays(6)
        DirectCast(sched.Controls.Find("chkbox" & day.DayOfWeek.ToString().Substring(0, 3), True).Single(), CheckBox).Checked = True
        s.Boxes.Run(Sub() sched.btnSaveSched.PerformClick())
        Dim m = Session.Find(Of frmDispManageRoutes)(s.OpenBehindGate("Dispatch", "Manage Routes"))
        s.Boxes.Run(Sub() m.bbiAddVan.PerformClick())
        Dim v = Session.Find(Of frmDispAddVan)(m.xtcManageRoutes.SelectedTabPage)
        v.txtVanName.Text = name & " van"
        v.cboxVanSize.SelectedIndex = 0
        v.txtVanDistance.Text = "100"
        v.txtVanCapacity.Text = "100"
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

    ' Customers > New: a customer keyed as a user keys one (the account number where one is given,
    ' each list at its first entry, the lists first opened where dropDown says so), not yet saved.
    <Runtime.CompilerServices.Extension>
    Public Sub KeyCustomer(ByVal s As Session, ByVal f As frmCusts, ByVal name As String, Optional ByVal address As String = "1 High St", Optional ByVal postCode As String = "AB1 2CD", Optional ByVal accountNo As String = Nothing, Optional ByVal dropDown As Boolean = False)
        s.Boxes.Run(Sub() f.btnNew.PerformClick())
        f.txtCustName.Text = name
        If accountNo IsNot Nothing Then f.txtAccNo.Text = accountNo
        f.txtCreditLimit.Text = "1000"
        f.txtAdd1.Text = address : f.txtAdd2.Text = "Town" : f.txtAdd3.Text = "County" : f.txtAdd4.Text = "Region"
        f.txtPostCode.Text = postCode : f.txtTelno.Text = "0123456" : f.txtContactF.Text = "Ann" : f.txtContactS.Text = "Smith"
        For Each c In {f.cboxCredCode, f.cboxStatus, f.cboxOutlet, f.cboxManagerCode, f.cboxTitle, f.cboxCustType}
            If dropDown Then s.Boxes.Run(Sub() Session.Invoke(c, "OnDropDown", EventArgs.Empty))
            c.SelectedIndex = -1
            c.SelectedIndex = 0
        Next
    End Sub

    ' Sales Orders > New Order > Start New: the customer found by its reference and used for the
    ' invoice and the delivery. Gives the order screen, on its Order Info tab.
    <Runtime.CompilerServices.Extension>
    Public Function StartOrder(ByVal s As Session, ByVal customer As String) As frmSalesNew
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
        Return f
    End Function

    ' An order line as a user keys it: the code typed and the box left (the item is looked up in the
    ' order's range and colour), the quantity, handing U, Add Item.
    <Runtime.CompilerServices.Extension>
    Public Sub KeyLine(ByVal s As Session, ByVal f As frmSalesNew, ByVal code As String, ByVal qty As String)
        f.txtItem.Text = code
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtItem, {EventArgs.Empty}))
        f.txtQty.Text = qty
        f.cboxItemHanding.SelectedItem = "U"
        s.Boxes.Run(Sub() f.btnAddItem.PerformClick())
    End Sub

    ' What Purchasing needs of its buyer, the user: purchasing power, given in System Options >
    ' Purchase Management (Purchasing opens only for a user who has it: the user found by name, Enter,
    ' picked in the look-up; a credit limit of 5000 and an annual allowance of 50000; Add as New
    ' Purchaser, Yes), an accounting period (no screen of these editions enters one); then in
    ' Purchasing > Cost Centres an account code added, and it and the shipped cost centre GEN
    ' assigned to the user.
    <Runtime.CompilerServices.Extension>
    Public Sub EnterBuyer(ByVal s As Session)
        Dim n = s.Boxes.Said.Count
        Dim p = s.SysScreen(Of frmPOManage)(Function(m) m.bbiPurchManage)
        p.txtName.Text = "System Adm"
        s.WithDialog(Of frmGridPicker)(Sub() Session.Invoke(p.txtName, "OnKeyDown", New KeyEventArgs(Keys.Enter)),
                                       Sub(d)
                                           d.GridViewPick.FocusedRowHandle = Enumerable.Range(0, d.GridViewPick.RowCount).Single(Function(r) CStr(d.GridViewPick.GetRowCellValue(r, "Name")) = "System Administrator")
                                           d.btnOK.PerformClick()
                                       End Sub)
        p.txtCreditLimit.Text = "5000"
        p.txtAnnualAllow.Text = "50000"
        s.Boxes.Run(Sub() p.btnAddNew.PerformClick())
        s.Sql("INSERT INTO s3ACCOUNTPERIODS (SYSID, pYEAR, pPERIODNO, pPERIODSTART, pPERIODEND) VALUES (?, ?, ?, ?, ?)", 934003, Today.Year.ToString(), 1, "01/01/" & Today.Year, "12/31/" & Today.Year)
        Dim pm = Session.Find(Of myPurchasingMenu)(s.OpenBehindGate("Finance", "Purchasing"))
        s.Boxes.Run(Sub() pm.bbiCostCentres.PerformClick())
        Dim cc = Session.Find(Of frmPOCostCentres)(pm.xtcPurchasing.SelectedTabPage)
        s.Boxes.Run(Sub() cc.gvStaff.FocusedRowHandle = Enumerable.Range(0, cc.gvStaff.RowCount).Single(Function(i) CStr(cc.gvStaff.GetRowCellValue(i, "USERID")) = s.Main.UserId.ToString()))
        cc.txtAccCode.Text = "4000"
        cc.txtAccDesc.Text = "Materials"
        s.Boxes.Run(Sub() cc.btnAddNewAcc.PerformClick())
        For Each g In {cc.gvCCodes, cc.gvACodes}
            g.ClearSelection()
            g.SelectRow(Enumerable.Range(0, g.RowCount).Single(Function(i) CStr(g.GetRowCellValue(i, "Code")) = If(g Is cc.gvCCodes, "GEN", "4000")))
        Next
        s.Boxes.Run(Sub() cc.btnAssignCostCode.PerformClick())
        s.Boxes.Run(Sub() cc.btnAssignAccCode.PerformClick())
        Assert.Equal({"Are you sure you want to Add these New Details?"}, s.Boxes.Said.Skip(n))
    End Sub
End Module
