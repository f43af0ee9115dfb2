Imports System.Reflection

' Jobs of the Manufacturing group (see ../shared/notes/jobs.md), each opened by clicking its link as
' a user does; the trial hides the group, so the link is clicked on the navigation bar itself.
Public Class ManufacturingJobs
    Implements IClassFixture(Of HelpdeskSession)
    Private ReadOnly s As HelpdeskSession

    Private Shared seeded As frmBellerophon
    ' The batches the fixture sends: the Beam Saw's (order LEG-3) and the Panel Saw's (order LEG-4).
    Private Shared beamBatch, panelBatch As String

    ' Once a session, through the screens, what a user enters before the jobs: Stock Types' three
    ' types; a customer saved in Customers; Colours' White; Ranges' Classic; in Stock Records a
    ' made-in base unit of two panels and a door and a tall unit of three shelves; four orders of
    ' them keyed in Sales Orders and taken live on the day of a route four weeks ahead (the order
    ' status offers no route day two weeks ahead): a normal one, a service one, and two normal ones
    ' that the screens below batch; Machine Management's machine group (the default one) and its
    ' two saws, which make units of panels and doors; Process Planning's White in Monday's first
    ' slot of the Beam Saw, and its weeks to pull set to five; and Process Lists' batches: LEG-3
    ' exploded and sent to the Beam Saw, LEG-4 to the Panel Saw. (The orders go by their customer's
    ' reference.)
    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
        If seeded Is s.Main Then Return
        seeded = s.Main
        Dim t = Session.Find(Of frmStockTypes)(Open("Stock Types", group:="Stock & M.R.P"))
        For Each type In {New With {.Code = "1", .Desc = "Units"}, New With {.Code = "2", .Desc = "Panels"}, New With {.Code = "3", .Desc = "Doors"}}
            t.txtCode.Text = type.Code
            t.txtDesc.Text = type.Desc
            t.chkboxIncInCap.Checked = True
            Assert.Empty(s.Saying(Sub() t.btnAddNew.PerformClick()))
        Next
        NewCustomer("Acme Kitchens")
        white = NewColour("White", "WH", "Gloss White")
        Dim r = Session.Find(Of frmRanges)(Open("Ranges", group:="Stock & M.R.P"))
        r.txtRangeName.Text = "Classic"
        r.cbAvail.Checked = True
        s.Picking(Sub() r.btLUPriceGroup.PerformClick())
        s.Picking(Sub() r.btLUCatType.PerformClick())
        Assert.Equal({"Add the New Range Details?", "The New Range was Added successfully."}, s.Saying(Sub() r.btAddRange.PerformClick()))
        classic = CInt(Rows("SELECT SYSID FROM s3RANGES WHERE rRANGENAME = ?", "Classic").Single())
        Item("BU600", "Base unit 600", "Base unit 600mm", "Units")
        Item("PN600", "Panel 600", "Panel 600", "Panels", 600, 720)
        Item("DR600", "Door 600", "Door 600", "Doors", 597, 715)
        Item("SH500", "Shelf 500", "Shelf 500", "Panels", 500, 280)
        Item("TU500", "Tall unit 500", "Tall unit 500", "Units")
        Bom("BU600", "PN600", 2)
        Bom("BU600", "DR600", 1)
        Bom("TU500", "SH500", 3)
        deliveryDay = Today.AddDays(28)
        EnterSelling()
        s.EnterRoute("Granite", deliveryDay)
        For Each o In {({"LEG-1", "NORMAL", "BU600", "2"}), ({"LEG-2", "SERVICE", "BU600", "2"}), ({"LEG-3", "NORMAL", "BU600", "2"}), ({"LEG-4", "NORMAL", "TU500", "1"})}
            orders(o(0)) = KeyLiveOrder(o(0), o(1), o(2), o(3))
        Next

        Dim m = Session.Find(Of frmMachineManagement)(Open("Machine Management"))
        ' (a second group, so that the default box can be ticked)
        AddInPopUp(m.BtnAddGroup, "Cutting", Nothing)
        AddInPopUp(m.BtnAddGroup, "Edging", Nothing)
        s.Boxes.Run(Sub() m.GVGroup.FocusedRowHandle = Enumerable.Range(0, m.GVGroup.RowCount).Single(Function(i) CStr(m.GVGroup.GetRowCellValue(i, "Machine Group")) = "Cutting"))
        m.ChkDefaultGroup.Checked = True
        s.Boxes.Run(Sub() m.BtnGroupSave.PerformClick())
        For Each saw In {"Beam Saw", "Panel Saw"}
            AddInPopUp(m.BtnAddMac, saw, "Cutting")
            ' (Amend writes the name with a space after it.)
            Dim focus = Sub() s.Boxes.Run(Sub() m.GVMachines.FocusedRowHandle = Enumerable.Range(0, m.GVMachines.RowCount).Single(Function(i) CStr(m.GVMachines.GetRowCellValue(i, "Machine Name")).Trim() = saw))
            focus()
            ' its capacity: 500 parts a week, 100 a day, counted in the group's
            m.TxtCapacity.Text = "500"
            m.ChkIncludeCap.Checked = True
            For Each day In {m.txtMon, m.TxtTue, m.txtWed, m.txtThur, m.TxtFri}
                day.Text = "100"
            Next
            s.Boxes.Run(Sub() m.BtnAmendMac.PerformClick())
            focus()
            For Each type In {New With {.Button = m.BtnAddProd, .Code = "1"}, New With {.Button = m.BtnAddPart, .Code = "2"}, New With {.Button = m.BtnAddPart, .Code = "3"}}
                s.WithDialog(Of frmMachinesPopUp)(Sub() type.Button.PerformClick(),
                                                Sub(d)
                                                    d.cboxType.SelectedValue = type.Code
                                                    d.BtnAdd.PerformClick()
                                                End Sub)
            Next
        Next

        Dim p = Session.Find(Of frmManuCutSched)(Open("Process Planning"))
        PlanSlot(p, "Beam Saw", p.tbMon1, p.tbMon1Perc, "100")
        p.tbWeeksToPull.Text = "5"
        Assert.Equal({"Warning! This will affect the Cutting List screen functionality and other areas of the system. Are you sure you want to do this?"}, s.Saying(Sub() p.btnUpdateWks.PerformClick()))

        beamBatch = ExplodeAndSend(orders("LEG-3"), "Beam Saw")
        panelBatch = ExplodeAndSend(orders("LEG-4"), "Panel Saw")
    End Sub

    ' The ids of the colour White and the range Classic, as Colours and Ranges gave them.
    Private Shared white, classic As Integer

    ' Colours: a new colour (its colour picked in the dialog), available; gives its id.
    Private Function NewColour(ByVal name As String, ByVal code As String, ByVal desc As String) As Integer
        Dim f = Session.Find(Of frmColours)(Open("Colours", group:="Stock & M.R.P"))
        f.tbColourName.Text = name
        f.tbCode.Text = code
        f.tbDescription.Text = desc
        f.tbCol.BackColor = Drawing.Color.White
        f.ChkAvailable.Checked = True
        Assert.Equal({"Save the Details as a New Colour?", "The New Colour Details were Saved."}, s.Saying(Sub() f.btAdd.PerformClick()))
        Return CInt(Rows("SELECT SYSID FROM s3COLOURS WHERE cNAME = ?", name).Single())
    End Function

    ' The customer's id, as Customers gave it.
    Private Shared customer As Integer

    ' Customers (as Finance opens it): New, every box filled in, the first of each list, Save New,
    ' Yes; first, an outlet added in System Options > Sales Outlets (of the System division and
    ' customer type the first user ships with), and the credit and manager codes the lists offer,
    ' reference data no screen enters.
    Private Sub NewCustomer(ByVal name As String)
        s.Sql("INSERT INTO s3CUSTOMERCREDIT (SYSID, cCODE, cTERMS) VALUES (?, ?, ?)", 900302, "30D", "30 days")
        s.Sql("INSERT INTO s3MANAGERCODES (SYSID, mSTAFFCODE) VALUES (?, ?)", 900303, "AB")
        s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
        Dim m = Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
        s.Boxes.Run(Sub() m.bbiSalesOutlets.PerformClick())
        Dim o = Session.Find(Of frmSalesOutlets)(m.xtcSystem.SelectedTabPage)
        o.txtOutletNo.Text = "1" : o.txtAccNo.Text = "SHOW1" : o.txtOutletName.Text = "Showroom" : o.txtCredLimit.Text = "0"
        o.cboxStatus.Text = "OK" : o.cboxType.Text = "System" : o.cboxDivision.Text = "System"
        o.txtAdd1.Text = "1 Mill Lane" : o.txtTelNo.Text = "0123"
        Assert.Equal({"Please remember to add this outlet as a customer and make the 'Outlet No' and 'Customer No' the same so they link together."},
                     s.Saying(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o.btnAddNew, {EventArgs.Empty})))
        Dim f = Session.Find(Of frmCusts)(s.OpenBehindGate("Finance", "Customers"))
        s.KeyCustomer(f, name)
        Assert.Equal({"Are you sure you want to Save the New Customer Details?", "New Customer Details Saved."}, s.Saying(Sub() f.btnSave.PerformClick()))
        customer = CInt(Rows("SELECT SYSID FROM s3CUSTOMER WHERE NAME = ?", name).Single())
    End Sub

    ' The stock ids Stock Records gave the items made, by code.
    Private Shared ids As New Dictionary(Of String, Integer)
    Private Shared Function Id(ByVal code As String) As Integer
        Return ids(code)
    End Function

    ' A stock item added in Stock Records (edit mode), as a user does: the new code added, its short
    ' and long descriptions, its stock type and (unless told not) made in; a part (given its sizes)
    ' also its structure's sizes, its material (the standard one, or the one named), its colour
    ' (White, or none) and the route stage named, if any.
    Private Sub Item(ByVal code As String, ByVal shortDesc As String, ByVal desc As String, ByVal type As String, Optional ByVal x As Integer = 0, Optional ByVal y As Integer = 0, Optional ByVal z As Integer = 18,
                     Optional ByVal material As String = "STANDARD", Optional ByVal colour As String = "Gloss White", Optional ByVal route As String = Nothing, Optional ByVal madeIn As Boolean = True)
        Dim f = StockRecords()
        f.tbNewItem.Text = code
        Assert.Equal({"Are you sure you want to Add New Code '" & code & "'?", "The New Code '" & code & "' was added."}, s.Clicking(f.btAddNewItem))
        f.tbCode.Text = code
        Assert.Empty(s.Clicking(f.bCodeSearch))
        Assert.Equal(code, f.lProductCode.Text)
        ids(code) = CInt(Rows("SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE = ?", code).Single())
        Dim edit = Sub(box As Label, value As String)
                       Session.Reveal(box)
                       s.Boxes.Run(Sub() Session.Invoke(box, "OnClick", EventArgs.Empty))
                       f.EditBox.Text = value
                       s.Boxes.Run(Sub() Session.Invoke(f.EditBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
                   End Sub
        edit(f.lShortDesc, shortDesc)
        edit(f.lLongDesc, desc)
        Session.Reveal(f.lStockType)
        Assert.Empty(s.PickingRow(type, Sub() Session.Invoke(f.lStockType, "OnClick", EventArgs.Empty)))
        Session.Reveal(f.chkboxMadeIn)
        If madeIn Then s.Boxes.Run(Sub() Session.Invoke(f.chkboxMadeIn, "OnClick", EventArgs.Empty))
        If x = 0 Then Return
        For Each size In {New With {.Box = f.lXd, .Value = x}, New With {.Box = f.lyd, .Value = y}, New With {.Box = f.lzd, .Value = z}}
            edit(size.Box, size.Value.ToString)
        Next
        Session.Reveal(f.lMatType)
        Assert.Empty(s.PickingRow(material, Sub() Session.Invoke(f.lMatType, "OnClick", EventArgs.Empty)))
        If colour IsNot Nothing Then Assert.Empty(s.PickingRow(colour, Sub() s.Clicking(f.btAddColourSelection)))
        If route Is Nothing Then Return
        Session.Reveal(f.lvRouteChoices)
        f.lvRouteChoices.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = route).Checked = True
        Assert.Empty(s.Clicking(f.btnAddChkChoices))
    End Sub

    ' A part added to a unit's bill of materials in Stock Records (its BOM tab: the part's code, the
    ' quantity and the handing).
    Private Sub Bom(ByVal unit As String, ByVal part As String, ByVal qty As Integer)
        Dim f = StockRecords()
        f.tbCode.Text = unit
        Assert.Empty(s.Clicking(f.bCodeSearch))
        Assert.Equal(unit, f.lProductCode.Text)
        Session.Reveal(f.tbAddCode)
        f.tbAddCode.Text = part
        f.tbQTY.Text = qty.ToString
        s.Boxes.Run(Sub() Session.Invoke(f.cbHand, "OnDropDown", EventArgs.Empty))
        f.cbHand.SelectedIndex = 0
        Assert.Empty(s.Clicking(f.btAddSubFromCode))
    End Sub

    ' Stock Records in edit mode (opened once, then kept).
    Private Function StockRecords() As frmStockRecords
        Dim page = s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().FirstOrDefault(Function(p) p.Text = "Stock Records")
        If page IsNot Nothing Then Return Session.Find(Of frmStockRecords)(page)
        Dim f = Session.Find(Of frmStockRecords)(Open("Stock Records", group:="Stock & M.R.P"))
        Assert.Empty(s.Clicking(f.btEdit))
        f.chkUnpublish.Checked = True   ' (the search finds unpublished items too)
        Return f
    End Function

    ' What selling needs, once: the order levels 2 and 4 to 7 (Sales Order Maint., behind the beta
    ' gate, enters them), the post codes' grid references (no screen enters them);
    ' then, through the screens, the user made a sales person (Staff/Users' "Can Sell"), a reduced
    ' and an exempt tax rate (Currency Maint.'s, a box this edition hides: the order screen's VAT
    ' boxes take the fourth rate), White the range Classic's colour (Ranges), and the units
    ' published, in White and priced 100 in Classic (Stock Records).
    Private Shared selling As Boolean
    Private Sub EnterSelling()
        If selling Then Return
        selling = True
        For Each level In {"2", "4", "5", "6", "7"}
            s.Sql("INSERT INTO s3ORDERTYPELEVEL" & level & " (SYSID, lDESC) VALUES (?, ?)", 1, If(level = "4", "INVOICE", "STANDARD"))
        Next
        s.Sql("INSERT INTO s3UKPOST (PCD, GRE, GRN, TWN) VALUES (?, ?, ?, ?)", "AB1 2CD", "394000", "806000", "Aberdeen")
        s.Sql("INSERT INTO s3UKPOST (PCD, GRE, GRN, TWN) VALUES (?, ?, ?, ?)", "AB2 3EF", "395000", "807000", "Aberdeen")
        s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
        Dim m = Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
        s.Boxes.Run(Sub() m.bbiStaff.PerformClick())
        Dim st = Session.Find(Of frmStaffAndUser)(m.xtcSystem.SelectedTabPage)
        s.Boxes.Run(Sub() st.gvStaff.FocusedRowHandle = Enumerable.Range(0, st.gvStaff.RowCount).Single(Function(i) Convert.ToString(st.gvStaff.GetRowCellValue(i, "USERID")) = s.Main.UserId.ToString))
        Assert.Empty(s.Saying(Sub() st.clboxOpts.SetItemChecked(3, True)))
        s.Boxes.Run(Sub() m.bbiCurr.PerformClick())
        Dim c = Session.Find(Of frmCurrency)(m.xtcSystem.SelectedTabPage)
        For Each vat In {({"R", "5", "Reduced Rate"}), ({"E", "0", "Exempt"})}
            c.txtVATCode.Text = vat(0) : c.txtVATValue.Text = vat(1) : c.txtVATDesc.Text = vat(2)
            Assert.Empty(s.Saying(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c.btnAddNewVAT, {EventArgs.Empty})))
        Next
        Dim r = Session.Find(Of frmRanges)(Open("Ranges", group:="Stock & M.R.P"))
        r.lvRanges.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Classic").Selected = True
        s.Picking(Sub() r.btLUColours.PerformClick(), "White")
        Assert.Equal({"Add the Colour to the Range?", "The Colour was Added successfully."}, s.Saying(Sub() r.btAddColour.PerformClick()))
        Dim f = StockRecords()
        For Each unit In {"BU600", "TU500"}
            f.tbCode.Text = unit
            Assert.Empty(s.Clicking(f.bCodeSearch))
            Session.Reveal(f.cPub)
            s.Boxes.Run(Sub() Session.Invoke(f.cPub, "OnClick", EventArgs.Empty))
            Assert.Empty(s.PickingRow("Gloss White", Sub() s.Clicking(f.btAddColourSelection)))
            Assert.Empty(s.PickingRow("Classic", Sub() s.Clicking(f.btAddRange)))
            Session.Reveal(f.lvRanges)
            f.lvRanges.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Classic").Selected = True
            Session.Reveal(f.lLpInR)
            s.Boxes.Run(Sub() Session.Invoke(f.lLpInR, "OnClick", EventArgs.Empty))
            f.EditBox.Text = "100"
            s.Boxes.Run(Sub() Session.Invoke(f.EditBox, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
        Next
    End Sub

    ' The fixture's route day, and its orders' numbers by their customer's reference.
    Private Shared deliveryDay As Date
    Private Shared orders As New Dictionary(Of String, Integer)

    ' Sales Orders > New Order > Start New: the customer found and used for the invoice and the
    ' delivery; the order information picked (the schedule type named) and saved with the
    ' customer's reference; the lines (code and quantity after each other) typed in, undrilled; then
    ' the order status "..." (Live Order) on the route's day. Gives the order's number.
    Private Function KeyLiveOrder(ByVal custRef As String, ByVal schedule As String, ByVal ParamArray lines() As String) As Integer
        EnterSelling()
        Dim f = s.StartOrder("Acme Kitchens")
        s.Picking(Sub() f.btnLUSalesPerson.PerformClick(), "")
        s.Picking(Sub() f.btnLUDefRange.PerformClick(), "")
        s.Picking(Sub() f.btnLULevel1.PerformClick(), "KITCHEN")
        s.Picking(Sub() f.btnLULevel2.PerformClick(), "STANDARD")
        s.Picking(Sub() f.btnLULevel3.PerformClick(), schedule)
        s.Picking(Sub() f.btnLULevel4.PerformClick(), "INVOICE")
        For Each b In {f.btnLUlevel5, f.btnLULevel6, f.btnLULevel7}
            s.Picking(Sub() b.PerformClick(), "STANDARD")
        Next
        f.txtCustRef.Text = custRef
        s.Boxes.Run(Sub() f.btnUpdateInfo.PerformClick())
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpOrderDetails)
        For i = 0 To lines.Length - 1 Step 2
            s.KeyLine(f, lines(i), lines(i + 1))
        Next
        s.Boxes.Run(Sub() f.tcNewOrder.SelectedTab = f.tpPricing)
        Assert.Empty(s.Picking(Sub() f.btnLUOrderStatus.PerformClick(), "Live Order", deliveryDay.ToString("dddd dd MMMM yyyy")))
        Assert.Equal("Live Order", f.txtOrdStatus.Text)
        Return CInt(f.lblORDERNO.Text.Substring(2))
    End Function

    ' Machine Management's pop-up (its Add Group or Add Machine button given) adds a group or a
    ' machine of a group.
    Private Sub AddInPopUp(ByVal button As DevExpress.XtraEditors.SimpleButton, ByVal name As String, ByVal group As String)
        s.WithDialog(Of frmMachineGroupPopUp)(Sub() button.PerformClick(),
                                            Sub(d)
                                                d.TxtGroup.Text = name
                                                If group IsNot Nothing Then d.GroupDropdown.SelectedItem = group
                                                d.BtnAddGroup.PerformClick()
                                                If d.Visible Then d.BtnCancel.PerformClick()
                                            End Sub)
    End Sub

    ' Picks a machine in a list of machines (their names as Machine Management keeps them).
    Private Shared Sub Pick(ByVal list As DevExpress.XtraEditors.ComboBoxEdit, ByVal machine As String)
        list.SelectedItem = list.Properties.Items.Cast(Of Object)().Single(Function(i) CStr(i).Trim() = machine)
    End Sub

    ' Process Planning, the machine picked: a slot double-clicked, a colour (White) picked from the
    ' list it shows, and the slot's share typed into its % box.
    Private Sub PlanSlot(ByVal f As frmManuCutSched, ByVal machine As String, ByVal slot As TextBox, ByVal share As TextBox, ByVal percent As String)
        s.Boxes.Run(Sub() Pick(f.cutCapPlanDropDown, machine))
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(slot, {EventArgs.Empty}))
        s.Boxes.Run(Sub() f.tbSelect.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "White").Selected = True)
        s.Boxes.Run(Sub() share.Text = percent)
    End Sub

    ' Process Lists: the order picked and exploded, then its parts (Monday's plan of the Beam Saw)
    ' sent to a machine; gives the batch they went in and what the boxes said while sending.
    Private Function ExplodeAndSend(ByVal order As Integer, ByVal machine As String, Optional ByRef said As List(Of String) = Nothing) As String
        Dim f = Session.Find(Of frmManuCutList)(Open("Process Lists"))
        s.Boxes.Run(Sub() f.btRefresh.PerformClick())
        Dim row = f.lvOrders.Rows.Cast(Of DataGridViewRow)().Single(Function(r) Convert.ToString(r.Cells(2).Value) = order.ToString)
        f.lvOrders.ClearSelection()
        row.Selected = True
        s.Boxes.Run(Sub() f.btExplodeOrders.PerformClick())
        Pick(f.SawToSendDropDown, machine)
        Dim before = Rows("SELECT DISTINCT BATCHNO FROM s3SAWLIST")
        said = s.Saying(Sub() f.tbSendToSaw.PerformClick())
        Return Rows("SELECT DISTINCT BATCHNO FROM s3SAWLIST").Except(before).Single()
    End Function

    Private Function Rows(ByVal text As String, ParamArray values() As Object) As List(Of String)
        Dim rs = s.Sql(text, values)
        Dim l As New List(Of String)
        While Not rs.EOF
            l.Add(String.Join("|", Enumerable.Range(0, rs.Fields.Count).Select(Function(i) Convert.ToString(rs.Fields(i).Value).Trim())))
            rs.MoveNext()
        End While
        Return l
    End Function

    ' Clicks a Manufacturing link (or one of the group named, behind the gate) afresh (its tab, if open, is
    ' closed first).
    Private Function Open(ByVal item As String, Optional ByVal tab As String = Nothing, Optional ByVal group As String = Nothing) As DevExpress.XtraTab.XtraTabPage
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = If(tab, item)).ToList()
            p.Dispose()
        Next
        If group IsNot Nothing Then Return s.OpenBehindGate(group, item)
        Dim link = s.Main.nbManufacturing.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)().Single(Function(l) l.Caption = item)
        Dim click = GetType(DevExpress.XtraNavBar.NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() click.Invoke(s.Main.nbcMain, {link}))
        Return s.Main.xtcMain.SelectedTabPage
    End Function

    ' A user's click on a grid's tick box, in the row and column given.
    Private Sub TickCell(ByVal grid As DevExpress.XtraGrid.GridControl, ByVal row As Integer, ByVal column As String)
        Dim table = grid.Controls.OfType(Of DataGridView)().Single()
        Dim cell = table.Rows(row).Cells.Cast(Of DataGridViewCell)().Single(Function(c) c.OwningColumn.DataPropertyName = column)
        s.Boxes.Run(Sub()
                        table.CurrentCell = cell
                        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(table, {New DataGridViewCellEventArgs(cell.ColumnIndex, row)})
                    End Sub)
    End Sub

    ' Machine Management adds machine groups and machines through its pop-up, as a user does, and a
    ' product type the machine makes; a group with no name is refused, and a new group is shown by
    ' colour.
    <Fact>
    Public Sub MachineManagementAddsGroupsAndMachines()
        Dim f = Session.Find(Of frmMachineManagement)(Open("Machine Management"))
        Dim n = s.Boxes.Said.Count
        AddInPopUp(f.BtnAddGroup, "", Nothing)
        Assert.Equal({"Assign the group a name by typing in the box"}, s.Boxes.Said.Skip(n))
        Dim groups = f.GVGroup.RowCount, machines = f.GVMachines.RowCount
        AddInPopUp(f.BtnAddGroup, "Saws", Nothing)
        AddInPopUp(f.BtnAddGroup, "Edgers", Nothing)
        Assert.Equal(groups + 2, f.GVGroup.RowCount)
        s.Boxes.Run(Sub() f.GVGroup.FocusedRowHandle = Enumerable.Range(0, f.GVGroup.RowCount).Single(Function(i) CStr(f.GVGroup.GetRowCellValue(i, "Machine Group")) = "Saws"))
        Assert.Equal("Colour", Convert.ToString(f.cbDispType.EditValue))
        Assert.Equal({"Colour", "Colour"}, Rows("SELECT sDISPTYPE FROM agMACHINEGROUPS WHERE sGROUPNAME IN (?, ?)", "Saws", "Edgers"))
        AddInPopUp(f.BtnAddMac, "Saw 1", "Saws")
        AddInPopUp(f.BtnAddMac, "Edger 1", "Edgers")
        Assert.Equal(machines + 2, f.GVMachines.RowCount)
        Dim machine = f.GVMachines.GetFocusedRowCellValue("sSYSMACHINES")
        Dim types = Rows("SELECT sPRODUCTID FROM agMACHINEPRODUCTTYPES WHERE sMACHINEID = ?", machine).Count
        s.WithDialog(Of frmMachinesPopUp)(Sub() f.BtnAddProd.PerformClick(),
                                        Sub(d)
                                            d.cboxType.SelectedValue = "1"
                                            d.BtnAdd.PerformClick()
                                        End Sub)
        Assert.Equal(types + 1, Rows("SELECT sPRODUCTID FROM agMACHINEPRODUCTTYPES WHERE sMACHINEID = ?", machine).Count)
        Assert.Equal({"Edger 1|Edgers", "Saw 1|Saws"}, Rows("SELECT m.sMNAME, g.sGROUPNAME FROM agMACHINES m JOIN agMACHINEGROUPS g ON g.sSYSMACHINEGROUPS = m.sGROUPID WHERE m.sMNAME LIKE '% 1' ORDER BY 1"))
    End Sub

    ' Machine Management's Edit of a downtime, with no downtime listed for the group focused, does
    ' nothing.
    <Fact>
    Public Sub MachineManagementEditsNothingWhenNoDowntimeIsListed()
        Dim f = Session.Find(Of frmMachineManagement)(Open("Machine Management"))
        AddInPopUp(f.BtnAddGroup, "Routers", Nothing)
        s.Boxes.Run(Sub() f.GVGroup.FocusedRowHandle = Enumerable.Range(0, f.GVGroup.RowCount).Single(Function(i) CStr(f.GVGroup.GetRowCellValue(i, "Machine Group")) = "Routers"))
        Assert.Equal(0, f.GVDownTime.RowCount)
        Assert.Empty(s.Clicking(f.BtnEditDT))
        Assert.Equal(0, f.GVDownTime.RowCount)
    End Sub

    ' Machine Management shows a machine's downtime of several days on its calendar as one
    ' appointment a day within the working day (09:00 to 17:00): from 16:00 on the 2nd to 10:00 on
    ' the 4th gives the 2nd's last hour, the whole 3rd and the 4th's first hour.
    <Fact>
    Public Sub MachineManagementShowsDowntimeOfThreeDaysOnEachDay()
        Dim f = Session.Find(Of frmMachineManagement)(Open("Machine Management"))
        AddInPopUp(f.BtnAddGroup, "Drills", Nothing)
        AddInPopUp(f.BtnAddMac, "Drill", "Drills")
        s.Boxes.Run(Sub() f.GVMachines.FocusedRowHandle = Enumerable.Range(0, f.GVMachines.RowCount).Single(Function(i) CStr(f.GVMachines.GetRowCellValue(i, "Machine Name")).Trim() = "Drill"))
        s.Boxes.Run(Sub() f.chkSingleMachineDT.Checked = True)
        f.DTStartDate.DateTime = New Date(2020, 3, 2)
        f.DTStartTime.Time = New Date(2020, 3, 2, 16, 0, 0)
        f.DTEndDate.DateTime = New Date(2020, 3, 4)
        f.DTEndTime.Time = New Date(2020, 3, 4, 10, 0, 0)
        f.DTDayStart.Time = New Date(2020, 3, 2, 9, 0, 0)
        f.DTDayEnd.Time = New Date(2020, 3, 2, 17, 0, 0)
        f.UpDowntimeCombo.SelectedItem = "Downtime"
        f.TxtDTReason.Text = "Service"
        Assert.Empty(s.Clicking(f.BtnNewDT))
        Assert.Equal({"02/03 16:00-02/03 17:00", "03/03 09:00-03/03 17:00", "04/03 09:00-04/03 10:00"},
                     f.DTSchedStore.Appointments.Items.Where(Function(a) a.Subject = "Drill: Service").OrderBy(Function(a) a.Start).Select(Function(a) a.Start.ToString("dd/MM HH:mm") & "-" & a.End.ToString("dd/MM HH:mm")))
    End Sub

    ' Orders Awaiting Processing lists the live normal and service orders not yet processed.
    <Fact>
    Public Sub OrdersAwaitingProcessingListsLiveOrders()
        Dim f = Session.Find(Of frmmanuViewOrders)(Open("Orders Awaiting Processing"))
        Assert.Equal("1 Normal Orders", f.lbOrders.Text)
        Assert.Equal("1 Service Orders", f.lbService.Text)
        Assert.Equal({"Acme Kitchens", "SO" & orders("LEG-1"), "White"}, {1, 3, 4}.Select(Function(i) f.lvOrders.Items(0).SubItems(i).Text))
        Assert.Equal("SO" & orders("LEG-2"), f.lvService.Items(0).SubItems(3).Text)
    End Sub

    ' Factory Orders lists the live orders past their amend period due within the dates asked for.
    <Fact>
    Public Sub FactoryOrdersListsTheOrdersPastAmendment()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmFactOrders2)(Open("Factory Orders"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim listed = f.lviewFactOrders.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToList()
        Assert.Equal(" Orders (" & listed.Count & ")", f.lblOrderCount.Text)
        Assert.Equal({"SO" & orders("LEG-1"), "SO" & orders("LEG-3")}, listed.Where(Function(t) {"LEG-1", "LEG-3"}.Any(Function(o) t = "SO" & orders(o))).OrderBy(Function(t) t))
    End Sub

    ' Batch Schedule shows the Beam Saw's batch of six parts, none of them cut yet.
    <Fact>
    Public Sub BatchScheduleShowsTheMachinesBatch()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmBatchSched)(Open("Batch Schedule"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Beam Saw", f.MachineRefreshDropdown.Text.Trim())
        Assert.Equal(1, f.lbBatchShed.Items.Count)
        Assert.Equal({beamBatch, "White", "6", "0", "6", "Not Cut"}, {1, 4, 5, 6, 7, 8}.Select(Function(i) f.lbBatchShed.Items(0).SubItems(i).Text))
        Assert.Equal("Total Parts : 6", f.lTot.Text)
    End Sub

    ' Process Planning opens on the default machine group and ranks the colours waiting to be cut.
    <Fact>
    Public Sub ProcessPlanningRanksTheColoursToCut()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmManuCutSched)(Open("Process Planning"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Cutting", f.groupcombo.Text)
        Assert.Equal({"White", "100.00"}, {1, 2}.Select(Function(i) f.lvColorRank.Items(0).SubItems(i).Text))
    End Sub

    ' Process Planning plans a colour for a slot of a machine's day: the slot double-clicked, White
    ' picked and its share typed in the % box (here Thursday's second slot of the Panel Saw, at 40%).
    <Fact>
    Public Sub ProcessPlanningPlansAColourForASlot()
        Dim f = Session.Find(Of frmManuCutSched)(Open("Process Planning"))
        Dim n = s.Boxes.Said.Count
        PlanSlot(f, "Panel Saw", f.tbThu2, f.tbThu2Perc, "40")
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal({"White", "Capacity not at Maximum by 60%"}, {f.tbThu2.Text, f.tbThuError.Text})
        Assert.Equal({"4|2|" & white & "|40"}, Rows("SELECT p.DAYOFWEEK, p.SLOTNO, p.COLOUR, p.PARTCAPPERC FROM s3CUTPLAN p JOIN agMACHINES m ON m.sSYSMACHINES = p.SAWNO WHERE RTRIM(m.sMNAME) = ?", "Panel Saw"))
    End Sub

    ' New Process Planning opens on the default machine group with the colour ranking.
    <Fact>
    Public Sub NewProcessPlanningRanksTheColoursToCut()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmManuProcessPlan)(Open("New Process Planning", "Process Planning"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Cutting", f.groupcombo.Text)
        Assert.Equal(1, f.gvColRank.RowCount)
        Assert.Equal("White", CStr(f.gvColRank.GetRowCellValue(0, "cNAME")))
        Assert.Equal(100.0, CDbl(f.gvColRank.GetRowCellValue(0, "RANK")))
    End Sub

    ' New Process Planning's weekly capacity Update saves the capacity typed for the machine shown
    ' (the Beam Saw's own 500) without a message.
    <Fact>
    Public Sub NewProcessPlanningUpdatesTheWeeklyCapacity()
        Dim f = Session.Find(Of frmManuProcessPlan)(Open("New Process Planning", "Process Planning"))
        Assert.Equal("Beam Saw", f.cutCapPlanDropDown.Text.Trim())
        f.tbWeekCap.Text = "500"
        Assert.Empty(s.Clicking(Session.All(Of Button)(f.tbWeekCap).Single()))
        Assert.Equal({"500"}, Rows("SELECT sWEEKCAPACITY FROM agMACHINES WHERE RTRIM(sMNAME) = ?", "Beam Saw"))
    End Sub

    ' Machine Lists and Machine Queues show the first machine's list of parts still to process: the
    ' Beam Saw's panels and doors.
    <Theory>
    <InlineData("Machine Lists")>
    <InlineData("Machine Queues")>
    Public Sub MachineListsShowTheMachinesParts(ByVal item As String)
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmMachines)(Open(item))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Beam Saw", f.machineDropDown.Text.Trim())
        Assert.Equal("6 parts remaining on list", f.lRemain.Text)
        Assert.Equal(2, f.GridView2.RowCount)
        Assert.Equal(item = "Machine Lists", f.PanelControl3.Visible)
    End Sub

    ' Machine Lists, switched to a machine with nothing to process (of a group of two machines
    ' added in Machine Management), says that no parts remain.
    <Fact>
    Public Sub MachineListsSayNoPartsRemainOnAMachineWithNone()
        Dim m = Session.Find(Of frmMachineManagement)(Open("Machine Management"))
        AddInPopUp(m.BtnAddGroup, "Routing", Nothing)
        AddInPopUp(m.BtnAddMac, "Router A", "Routing")
        AddInPopUp(m.BtnAddMac, "Router B", "Routing")
        Dim f = Session.Find(Of frmMachines)(Open("Machine Lists"))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.GroupCombo.SelectedItem = "Routing")
        s.Boxes.Run(Sub() Pick(f.machineDropDown, "Router B"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal(0, f.GridView2.RowCount)
        Assert.Equal("0 parts remaining on list", f.lRemain.Text)
    End Sub

    ' Batch Lists shows a queue per machine of the default group, with the Beam Saw's batch.
    <Fact>
    Public Sub BatchListsShowEachMachinesBatches()
        Dim n = s.Boxes.Said.Count
        Dim page = Open("Batch Lists", "Batch Queues")
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim queues = Session.Find(Of frmBatchQueue)(page).pMain.Controls.OfType(Of frmBatchQueues)().ToList()
        Assert.Equal(2, queues.Count)
        Dim beam = queues.Single(Function(q) q.lbBatchShed.Items.Cast(Of ListViewItem)().Any(Function(i) i.SubItems(1).Text = beamBatch))
        Assert.Equal({beamBatch}, beam.lbBatchShed.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        Assert.Equal("Parts : 6", beam.lTot.Text)
    End Sub

    ' Machine Lists marks the parts ticked on a machine's list as processed (Processing, then
    ' Processed): the Panel Saw's batch of shelves; Quality Control then lists that batch, all its
    ' parts cut and none checked yet, and saves the ticked parts as accepted.
    <Fact>
    Public Sub QualityControlAcceptsTheProcessedParts()
        Dim m = Session.Find(Of frmMachines)(Open("Machine Lists"))
        s.Boxes.Run(Sub() Pick(m.machineDropDown, "Panel Saw"))
        ' (the list comes again after each button, unticked)
        Dim tick = Sub()
                       For Each i In Enumerable.Range(0, m.GridView2.RowCount).Where(Function(r) Convert.ToString(m.GridView2.GetRowCellValue(r, "Batch")) = panelBatch).ToList()
                           TickCell(m.GridControl2, i, "CHECK")
                       Next
                   End Sub
        tick()
        Assert.Equal({"Cutting 3 Parts, 0.42 m2 of material required"}, s.Saying(Sub() m.btProcessing.PerformClick()))
        Assert.Equal({"2"}, Rows("SELECT DISTINCT CUTSTATUS FROM s3SAWLIST WHERE BATCHNO = ?", panelBatch))
        tick()
        Assert.Equal({"No printers are installed."}, s.Saying(Sub() m.btProcessed.PerformClick()))
        Assert.Equal({"3"}, Rows("SELECT DISTINCT CUTSTATUS FROM s3SAWLIST WHERE BATCHNO = ?", panelBatch))
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmQualityControl)(Open("Quality Control"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal(1, f.gvBatches.RowCount)
        Assert.Equal({panelBatch, "3", "3", "0"}, {"Batch", "Tot Parts", "Not Checked", "Accepted"}.Select(Function(c) Convert.ToString(f.gvBatches.GetRowCellValue(0, c))))
        ' Tick the batch, list its parts, tick them, set them Accepted and save.
        For Each b In {f.BtnSelect, f.BtnRefresh, f.BtnPartsTick}
            s.Boxes.Run(Sub() b.PerformClick())
        Next
        Assert.Equal(1, f.gvParts.RowCount)
        f.CmStatus.SelectedItem = "Accepted"
        s.Boxes.Run(Sub() f.btnSetStatus.PerformClick())
        s.Boxes.Run(Sub() f.BtnPartsSave.PerformClick())
        Assert.Equal({"The ticked parts status's have been changed."}, s.Boxes.Said.Skip(n))
        Assert.Equal({"1"}, Rows("SELECT DISTINCT QUALITY FROM s3SAWLIST WHERE BATCHNO = ?", panelBatch))
    End Sub

    ' Missing Parts lists the parts sent back in the last seven days; sending with no colour is refused,
    ' and the parts sent are listed at once.
    <Fact>
    Public Sub MissingPartsListsTheWeeksMissingParts()
        ' (as its Send writes a part sent back as damaged, an hour ago)
        s.Sql("INSERT INTO s3MISSINGLIST (COLORID, PARTID, QTY, BATCHNO, sUSER, sTIME, REASON, RANGEID) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            white, Id("PN600"), 1, beamBatch, 1, Now.AddHours(-1).ToString("MM/dd/yyyy HH:mm:ss"), "1", 0)
        Dim f = Session.Find(Of frmMillMiss)(Open("Missing Parts"))
        Assert.Equal(1, f.lvMissing.Items.Count)
        Assert.Equal("White", f.lvMissing.Items(0).Text)
        Assert.Equal({"1", "System Administrator", "Damaged", beamBatch}, {3, 7, 9, 10}.Select(Function(i) f.lvMissing.Items(0).SubItems(i).Text))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.tbSend.PerformClick())
        Assert.Equal({"You must Select a Colour from the List."}, s.Boxes.Said.Skip(n))
        ' A base unit's parts (two panels and a door) sent back, in White, for the Beam Saw's batch,
        ' are listed as soon as they are sent.
        Dim send = Function()
                       f.tbPartID.Text = "BU600"
                       Assert.Empty(s.Picking(Sub() f.btFind.PerformClick(), "BU600"))
                       s.Boxes.Run(Sub() Session.Invoke(f.tbColour, "OnDropDown", EventArgs.Empty))
                       s.Boxes.Run(Sub() f.tbColour.SelectedItem = "White")
                       f.tbQTY.Text = "1"
                       s.Boxes.Run(Sub() Session.Invoke(f.cbReason, "OnDropDown", EventArgs.Empty))
                       s.Boxes.Run(Sub() f.cbReason.SelectedItem = "Damaged")
                       f.txtBatchNo.Text = beamBatch
                       Return s.Saying(Sub() f.tbSend.PerformClick())
                   End Function
        Assert.Equal({"Send missing parts to cutting list?", "The Missing Parts were Added to the List."}, send())
        Assert.Equal({"DR600|1", "PN600|1", "PN600|2"}, f.lvMissing.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text & "|" & i.SubItems(3).Text).OrderBy(Function(t) t))
        ' Sent eight times more, the 19 parts listed sort by their Qty column's numbers when its header is clicked.
        For i = 1 To 8
            send()
        Next
        s.Boxes.Run(Sub() Session.Invoke(f.lvMissing, "OnColumnClick", New ColumnClickEventArgs(3)))
        Assert.Equal(Enumerable.Repeat("1", 10).Concat(Enumerable.Repeat("2", 9)), f.lvMissing.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(3).Text))
    End Sub

    ' Factory Orders Shop Floor lists the live orders past their amend period due within the dates asked for
    ' (the normal ones, not the service one).
    <Fact>
    Public Sub FactoryOrdersShopFloorListsTheOrdersPastAmendment()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmFactOrders2SF)(Open("Factory Orders Shop Floor"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        ' (its rows show the carcass colour's description)
        Assert.Equal({"LEG-1 Gloss White", "LEG-3 Gloss White", "LEG-4 Gloss White"}, FixtureOrdersIn(f.lviewFactOrders))
    End Sub

    ' Its Remove Item and Demand, on a batched order's line of two base units (two panels and a door
    ' each), takes the line off and releases its parts' allocation: four panels and two doors.
    <Fact>
    Public Sub FactoryOrdersShopFloorRemovesALineAndItsPartsDemand()
        ' (a live batched order in White due tomorrow, as Sales Orders and Process Lists leave it, by
        ' SQL as below)
        s.Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT, EXPLODED) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            900841, customer, 1, Today.ToString("MM/dd/yyyy"), 3, 4, "LEG-9", "False", "True")
        s.Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE) VALUES (?, ?, ?, ?)", 900841, 900841, white, Today.AddDays(1).ToString("MM/dd/yyyy"))
        s.Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", 900841, 900841, 1, 3)
        s.Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS) VALUES (?, ?, ?, ?, ?)", 900842, 900841, Id("BU600"), 2, white)
        ' (its parts' allocation, as taking the order live made it)
        For Each p In {"PN600", "DR600"}
            s.Sql("UPDATE s3STOCKLEVELS SET sALLOCATED = sALLOCATED + ? WHERE sCOLOURID = (SELECT SYSID FROM s3STOCKCOLOURS WHERE sSTOCKID = ? AND sCOLOURID = ?)", If(p = "PN600", 4, 2), Id(p), white)
        Next
        Try
            Dim allocated = Function(part As String) CInt(Rows("SELECT l.sALLOCATED FROM s3STOCKLEVELS l INNER JOIN s3STOCKCOLOURS c ON l.sCOLOURID = c.SYSID WHERE c.sSTOCKID = ? AND c.sCOLOURID = ?", Id(part), white).Single())
            Dim before = {allocated("PN600"), allocated("DR600")}
            Dim f = Session.Find(Of frmFactOrders2SF)(Open("Factory Orders Shop Floor"))
            f.dtpTo.Value = Today.AddDays(30)
            s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
            f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO900841").Selected = True
            s.Boxes.Run(Sub() Session.Invoke(f.lviewFactOrders, "OnDoubleClick", EventArgs.Empty))
            f.lviewItems.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(14).Text = "900842").Selected = True
            Assert.Equal("Are you sure?", s.Saying(Sub() f.RemoveItemAndDemandToolStripMenuItem.PerformClick()).First())
            Assert.Empty(Rows("SELECT SYSID FROM s3ORDERDETAIL WHERE SYSID = ?", 900842))
            Assert.Equal({4, 2}, {before(0) - allocated("PN600"), before(1) - allocated("DR600")})
        Finally
            ' (the order taken away again)
            s.Sql("DELETE FROM s3ORDERDETAIL WHERE sORDERID = ?", 900841)
            s.Sql("DELETE FROM s3ORDERTYPE WHERE sORDID = ?", 900841)
            s.Sql("DELETE FROM s3ORDERINFO WHERE sORDERID = ?", 900841)
            s.Sql("DELETE FROM s3ORDERS WHERE SYSID = ?", 900841)
        End Try
    End Sub

    ' With an order's lines shown and none picked, its Remove Item and Demand and its Split Quantity
    ' do nothing: they ask nothing, no split box opens and the order keeps its lines.
    <Fact>
    Public Sub FactoryOrdersShopFloorChangesNoLineWhenNoneIsPicked()
        Dim f = Session.Find(Of frmFactOrders2SF)(Open("Factory Orders Shop Floor"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO" & orders("LEG-1")).Selected = True
        s.Boxes.Run(Sub() Session.Invoke(f.lviewFactOrders, "OnDoubleClick", EventArgs.Empty))
        Assert.NotEmpty(f.lviewItems.Items)
        Assert.Empty(f.lviewItems.SelectedItems)
        Dim lines = Rows("SELECT SYSID FROM s3ORDERDETAIL WHERE sORDERID = ?", orders("LEG-1"))
        Assert.Empty(s.Saying(Sub() f.RemoveItemAndDemandToolStripMenuItem.PerformClick()))
        Assert.Empty(s.Saying(Sub() f.SplitQuantityToolStripMenuItem.PerformClick()))
        Assert.False(f.gbSplit.Visible)
        Assert.Equal(lines, Rows("SELECT SYSID FROM s3ORDERDETAIL WHERE sORDERID = ?", orders("LEG-1")))
    End Sub

    ' Its Split Quantity cuts a line in two: a line of three base units at 12.75 (list 15.5) split
    ' with one kept leaves one on the line and puts two on a new line at the same prices.
    <Fact>
    Public Sub FactoryOrdersShopFloorSplitsALineAtItsPrices()
        ' (a live order in White due tomorrow, by SQL as in the test above, its line priced)
        s.Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT, EXPLODED) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            900843, customer, 1, Today.ToString("MM/dd/yyyy"), 3, 4, "LEG-10", "False", "True")
        s.Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE) VALUES (?, ?, ?, ?)", 900843, 900843, white, Today.AddDays(1).ToString("MM/dd/yyyy"))
        s.Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", 900843, 900843, 1, 3)
        s.Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS, sCOST, sLIST) VALUES (?, ?, ?, ?, ?, ?, ?)", 900844, 900843, Id("BU600"), 3, white, 12.75, 15.5)
        Try
            Dim f = Session.Find(Of frmFactOrders2SF)(Open("Factory Orders Shop Floor"))
            f.dtpTo.Value = Today.AddDays(30)
            s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
            f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO900843").Selected = True
            s.Boxes.Run(Sub() Session.Invoke(f.lviewFactOrders, "OnDoubleClick", EventArgs.Empty))
            f.lviewItems.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(14).Text = "900844").Selected = True
            s.Boxes.Run(Sub() f.SplitQuantityToolStripMenuItem.PerformClick())
            f.tbNew1.Text = "1"
            Assert.Equal({"Are you sure?"}, s.Saying(Sub() f.btSplit.PerformClick()))
            Assert.Equal({"1|12.75|15.5", "2|12.75|15.5"}, Rows("SELECT sQTY, sCOST, sLIST FROM s3ORDERDETAIL WHERE sORDERID = ? ORDER BY sQTY", 900843))
        Finally
            s.Sql("DELETE FROM s3ORDERDETAIL WHERE sORDERID = ?", 900843)
            s.Sql("DELETE FROM s3ORDERTYPE WHERE sORDID = ?", 900843)
            s.Sql("DELETE FROM s3ORDERINFO WHERE sORDERID = ?", 900843)
            s.Sql("DELETE FROM s3ORDERS WHERE SYSID = ?", 900843)
        End Try
    End Sub

    ' Opening an order not yet exploded explodes it: a unit whose bill of materials still holds its
    ' own row (Stock Records writes one for every new code, and its BOM import adds parts without
    ' taking it away) besides one bought-in leg gives the leg once.
    <Fact>
    Public Sub FactoryOrdersShopFloorExplodesAUnitListedInItsOwnBillOfMaterials()
        Item("BU450", "Base unit 450", "Base unit 450mm", "Units")
        Item("LG150", "Leg 150", "Leg 150", "Units", madeIn:=False)
        ' (the leg found again and sold in Classic)
        Dim st = StockRecords()
        st.tbCode.Text = "LG150"
        Assert.Empty(s.Clicking(st.bCodeSearch))
        Assert.Equal({"Please rememeber to add relevant Supplier information for this product for the Ranges you have added."}, s.PickingRow("Classic", Sub() s.Clicking(st.btAddRange)))
        Bom("BU450", "LG150", 1)
        ' (the unit's own row, as Stock Records writes it for a new code and its BOM import keeps it)
        s.Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY, bHANDING) VALUES (?, ?, ?, ?, (SELECT SYSID FROM s3ORDERHANDING WHERE hCODE = ?))", 900845, Id("BU450"), Id("BU450"), 1, "U")
        ' (a live order of one such unit in White and Classic due tomorrow, not yet exploded, by SQL as above)
        s.Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT, EXPLODED) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
            900846, customer, 1, Today.ToString("MM/dd/yyyy"), 3, 4, "LEG-11", "False", "False")
        s.Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE) VALUES (?, ?, ?, ?)", 900846, 900846, white, Today.AddDays(1).ToString("MM/dd/yyyy"))
        s.Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", 900846, 900846, 1, 3)
        s.Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS, sRANGE) VALUES (?, ?, ?, ?, ?, ?)", 900847, 900846, Id("BU450"), 1, white, classic)
        Try
            Dim f = Session.Find(Of frmFactOrders2SF)(Open("Factory Orders Shop Floor"))
            f.dtpTo.Value = Today.AddDays(30)
            s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
            f.lviewFactOrders.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "SO900846").Selected = True
            s.Boxes.Run(Sub() Session.Invoke(f.lviewFactOrders, "OnDoubleClick", EventArgs.Empty))
            Assert.Equal({Id("LG150") & "|1"}, Rows("SELECT sITEM, sQTY FROM s3ORDERDETAIL WHERE sPARENT = ?", 900847))
        Finally
            s.Sql("DELETE FROM s3ORDERDETAIL WHERE sORDERID = ?", 900846)
            s.Sql("DELETE FROM s3ORDERTYPE WHERE sORDID = ?", 900846)
            s.Sql("DELETE FROM s3ORDERINFO WHERE sORDERID = ?", 900846)
            s.Sql("DELETE FROM s3ORDERS WHERE SYSID = ?", 900846)
        End Try
    End Sub

    ' Print Bar Codes of the listed orders (Factory Orders, Factory Orders Shop Floor) finds no
    ' printer on this machine, tries the default one and says it could not print.
    <Theory>
    <InlineData("Factory Orders")>
    <InlineData("Factory Orders Shop Floor")>
    Public Sub FactoryOrdersSayWhenTheyCannotPrintBarCodes(ByVal item As String)
        Dim f As Form = If(item = "Factory Orders", CType(Session.Find(Of frmFactOrders2)(Open(item)), Form), Session.Find(Of frmFactOrders2SF)(Open(item)))
        Dim find = Function(name As String) f.Controls.Find(name, True).Single()
        CType(find("dtpTo"), DateTimePicker).Value = Today.AddDays(30)
        s.Boxes.Run(Sub() CType(find("btnRefreshList"), Button).PerformClick())
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() CType(find("btnPrintBarCodes"), Button).PerformClick())
        Assert.Equal({"Print Bar Codes for all Orders in the List?", "There was an Error Printing the Bar Codes."}, s.Boxes.Said.Skip(n))
    End Sub

    ' Veneers, Mullions, Specials & Sprayshop lists the live normal orders due within the dates asked for.
    <Fact>
    Public Sub VeneersListsTheLiveOrders()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmMulVan)(Open("Veneers, Mullions, Specials & Sprayshop", "Veneers,Mullions,Specials & Sprayshop"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal({"LEG-1 Gloss White", "LEG-3 Gloss White", "LEG-4 Gloss White"}, FixtureOrdersIn(f.lviewFactOrders))
    End Sub

    ' Veneers, Mullions, Specials & Sprayshop finds an order by its number (Enter in the find box),
    ' due after the dates shown: both dates move to its delivery day, and the list shows the orders
    ' due that day.
    <Fact>
    Public Sub VeneersFindsAnOrderByNumberOnItsDeliveryDay()
        Dim f = Session.Find(Of frmMulVan)(Open("Veneers, Mullions, Specials & Sprayshop", "Veneers,Mullions,Specials & Sprayshop"))
        Assert.True(f.dtpTo.Value.Date < deliveryDay)
        f.txtFindOrder.Text = orders("LEG-1").ToString
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtFindOrder, {New KeyEventArgs(Keys.Enter)}))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal({deliveryDay, deliveryDay}, {f.dtpFrom.Value.Date, f.dtpTo.Value.Date})
        Assert.Equal({"LEG-1 Gloss White", "LEG-3 Gloss White", "LEG-4 Gloss White"}, FixtureOrdersIn(f.lviewFactOrders))
    End Sub

    ' The fixture's orders (by customer's reference) a list of orders shows (SO and the number,
    ' then the carcass colour).
    Private Shared Function FixtureOrdersIn(ByVal list As ListView) As List(Of String)
        Return orders.Keys.SelectMany(Function(k) list.Items.Cast(Of ListViewItem)().Where(Function(i) i.Text = "SO" & orders(k)).Select(Function(i) k & " " & i.SubItems(1).Text)).OrderBy(Function(x) x).ToList()
    End Function

    ' Veneers, Mullions, Specials & Sprayshop's "Add Items to Veneers, Specials and SprayShop from
    ' Orders" takes the live orders of the type picked, due within the dates: their veneered panels
    ' go into the Veneers list, the parts of their units routed to a special stage into Specials and
    ' those routed to the spray shop into Sprayshop (a route row each, the order lines marked
    ' routed); a second add finds none new.
    <Fact>
    Public Sub VeneersAddsTheOrdersVeneeredPanelsSpecialsAndSprayedParts()
        ' Two route stages of the machine group added in Routes; a veneered panel, an end panel
        ' routed to special shaping, a door routed to the spray shop and a unit made of both, added in
        ' Stock Records; then a live internal order in Oak due tomorrow of the panel and the unit
        ' (internal and in Oak, so that the other jobs' lists stay as they are), as Sales Orders
        ' writes it (by SQL: two more orders keyed would take the class past a minute).
        Dim r = Session.Find(Of frmAddRoute)(Open("Routes", group:="Stock & M.R.P"))
        For Each stage In {({"Special shaping", "SPL", "5"}), ({"Spray shop", "SSHOP", "8"})}
            r.tbRoute.Text = stage(0) : r.tbCode.Text = stage(1) : r.tbCost.Text = stage(2)
            Assert.Empty(s.Saying(Sub() r.btAddColourSelection.PerformClick()))
        Next
        Dim oak = NewColour("Oak", "OK", "Natural Oak")
        Item("P720VA", "Veneered panel 720", "Veneered panel 720", "Units", 18, 720, 560, colour:=Nothing)
        Item("EP720", "End panel 720", "End panel 720", "Units", 18, 720, 580, colour:=Nothing, route:="SPL")
        Item("DF500", "Door sprayed 500", "Door sprayed 500", "Units", 500, 715, 18, colour:=Nothing, route:="SSHOP")
        Item("DU600", "Dresser unit 600", "Dresser unit 600", "Units", 600, 720, 560, colour:=Nothing)
        Bom("DU600", "EP720", 1)
        Bom("DU600", "DF500", 2)
        s.Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900541, customer, 1, Today.ToString("MM/dd/yyyy"), 3, 2, "LEG-5", "False")
        s.Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE) VALUES (?, ?, ?, ?)", 900541, 900541, oak, Today.AddDays(1).ToString("MM/dd/yyyy"))
        s.Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", 900541, 900541, 1, 3)
        s.Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS) VALUES (?, ?, ?, ?, ?)", 900542, 900541, Id("P720VA"), 3, oak)
        s.Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS) VALUES (?, ?, ?, ?, ?)", 900543, 900541, Id("DU600"), 1, oak)
        Dim f = Session.Find(Of frmMulVan)(Open("Veneers, Mullions, Specials & Sprayshop", "Veneers,Mullions,Specials & Sprayshop"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.cboxOrdType.SelectedItem = "INTERNAL")
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnCreate.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim listed = Function(lv As ListView, cols As Integer()) lv.Items.Cast(Of ListViewItem)().Where(Function(i) i.Text = "900541").Select(Function(i) String.Join("|", cols.Select(Function(c) i.SubItems(c).Text))).ToList()
        Assert.Equal({"Oak|P720VA|720|560|3"}, listed(f.lvVen, {2, 3, 4, 5, 6}))
        Assert.Equal({"EP720|End panel 720|Oak"}, listed(f.lvSpecials, {1, 2, 5}))
        Assert.Equal({"DF500|Door sprayed 500|Oak"}, listed(f.lvSpray, {1, 2, 5}))
        Assert.Equal({"900542|VENEER|" & Id("P720VA"), "900543|SPECIALS|" & Id("EP720"), "900543|SPRAYSHOP|" & Id("DF500")},
                     Rows("SELECT ORDLINEID, TYPE, PARTID FROM s3FOROUTES WHERE STATUS = 0 AND ORDLINEID IN (?, ?) ORDER BY 1, 2", 900542, 900543))
        Assert.Equal({"True", "True"}, Rows("SELECT sROUTES FROM s3ORDERDETAIL WHERE sORDERID = ?", 900541))
        s.Boxes.Run(Sub() f.btnCreate.PerformClick())
        Assert.Equal(3, Rows("SELECT SYSID FROM s3FOROUTES WHERE ORDLINEID IN (?, ?)", 900542, 900543).Count)
    End Sub

    ' Its Mullions tab's Add Mullions puts the mullions (parts of the mullion material) of the units
    ' on the live orders of the type picked, due within the dates, into the Mullions list.
    <Fact>
    Public Sub MullionsAddsTheOrdersMullions()
        ' A mullion (of the mullion material) in a glazed unit's bill of materials, added in Stock
        ' Records; a live internal order in Ash due tomorrow of two glazed units, as Sales Orders
        ' writes it (by SQL, as above).
        Dim ash = NewColour("Ash", "AS", "Pale Ash")
        Item("MU720", "Mullion 720", "Mullion 720", "Units", 720, 40, material:="MULLION", colour:=Nothing)
        Item("GU500", "Glazed unit 500", "Glazed unit 500", "Units", 500, 720, colour:=Nothing)
        Bom("GU500", "MU720", 1)
        s.Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900741, customer, 1, Today.ToString("MM/dd/yyyy"), 3, 2, "LEG-7", "False")
        s.Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE) VALUES (?, ?, ?, ?)", 900741, 900741, ash, Today.AddDays(1).ToString("MM/dd/yyyy"))
        s.Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", 900741, 900741, 1, 3)
        s.Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS) VALUES (?, ?, ?, ?, ?)", 900742, 900741, Id("GU500"), 2, ash)
        Dim f = Session.Find(Of frmMulVan)(Open("Veneers, Mullions, Specials & Sprayshop", "Veneers,Mullions,Specials & Sprayshop"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.cboxOrdType.SelectedItem = "INTERNAL")
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.tcMullVan.SelectedTab = f.tpMull)
        s.Boxes.Run(Sub() f.btnAddMulls.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal({"MU720|Mullion 720|Ash|2|720|40|YES"}, f.lvMull.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", Enumerable.Range(0, 7).Select(Function(c) i.SubItems(c).Text))))
        Assert.Equal({"MULLION|0|" & Id("MU720")}, Rows("SELECT TYPE, STATUS, PARTID FROM s3FOROUTES WHERE ORDLINEID = ?", 900742))
    End Sub

    ' Multi Labels reads a scanned stock-level code and quantity and shows the part in its colour
    ' for that many labels; a scan without the quantity is a wrong barcode.
    <Fact>
    Public Sub MultiLabelsPrintsTheScannedPartsLabels()
        ' the unit's colour White, added in Stock Records; its level's code is what the label scans
        Dim sr = StockRecords()
        sr.tbCode.Text = "BU600"
        Assert.Empty(s.Clicking(sr.bCodeSearch))
        Assert.Empty(s.PickingRow("Gloss White", Sub() s.Clicking(sr.btAddColourSelection)))
        Dim level = Rows("SELECT l.SYSID FROM s3STOCKLEVELS l JOIN s3STOCKCOLOURS c ON c.SYSID = l.sCOLOURID WHERE l.sSTOCKID = ? AND c.sCOLOURID = ?", Id("BU600"), white).Single()
        Dim f = Session.Find(Of frmLabels)(Open("Multi Labels"))
        Dim scan = Sub(text As String)
                       f.tbItemCode.Text = text
                       s.Boxes.Run(Sub() f.GetType().GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.tbItemCode, {New KeyPressEventArgs(ChrW(13))}))
                   End Sub
        ' (This machine has no printer: the print that follows fails into the screen's "Wrong Barcode".)
        scan(level & "|2")
        Assert.Equal({"BU600", "Base unit 600mm", "White", "2"}, {f.lProductCode.Text, f.tbDescription.Text, f.lCodeColour.Text, f.lQTY.Text})
        Dim n = s.Boxes.Said.Count
        scan(level)
        Assert.Equal({"Wrong Barcode"}, s.Boxes.Said.Skip(n))
    End Sub

    ' New Process List lists the normal live orders of the group's product types, due within the
    ' weeks to pull, that are past their amend period and not yet processed.
    <Fact>
    Public Sub NewProcessListListsTheOrdersToProcess()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmMachineProcessList)(Open("New Process List", "Process List"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Cutting", f.Groupcombo2.Text)
        ' (it first lists before its week is set, so the list comes with Refresh)
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        Assert.Equal(1, f.GVorders.RowCount)
        Assert.Equal({"Acme Kitchens", orders("LEG-1").ToString, "White", "KITCHEN"}, {"Customer Name", "Order No", "Colour", "TYPE"}.Select(Function(c) Convert.ToString(f.GVorders.GetRowCellValue(0, c))))
    End Sub

    ' New Process List counts the area of each slot's colour, in square metres: that of the parts
    ' listed and that of the parts still open on the machine planned (the Beam Saw's batch of White).
    <Fact>
    Public Sub NewProcessListCountsTheAreaOpenOnTheMachinePlanned()
        Dim f = Session.Find(Of frmMachineProcessList)(Open("New Process List", "Process List"))
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        Assert.Equal("Beam Saw", f.planForSawDropDown.Text.Trim())
        Assert.Equal(white.ToString, CStr(f.tbmon1.Tag))
        Dim listed = Enumerable.Range(0, f.GVcutlist.RowCount).Where(Function(i) Convert.ToString(f.GVcutlist.GetRowCellValue(i, "COLORID")) = white.ToString).Sum(Function(i) CDbl(f.GVcutlist.GetRowCellValue(i, "X")) * CDbl(f.GVcutlist.GetRowCellValue(i, "Y")) * CDbl(f.GVcutlist.GetRowCellValue(i, "QTY")))
        Dim onSaw = CDbl(s.Scalar("SELECT SUM(t.sX * t.sY * l.QTY) FROM s3SAWLIST l JOIN s3STOCKSTRUCTURE t ON t.sSTOCKID = l.PART JOIN agMACHINES m ON m.sSYSMACHINES = l.SAW WHERE RTRIM(m.sMNAME) = ? AND l.CUTSTATUS < 3 AND l.COLOUR = ?", "Beam Saw", white))
        Assert.True(onSaw > 1000000)
        Assert.Equal(Format((listed + onSaw) * 0.000001, "0.00"), f.tbcv1.Text)
    End Sub

    ' New Process List's Batch All Colours lists a part once for all its colours, and Send puts it on
    ' a machine's list as a new batch linked to the orders it came from. (The machine is a sander of
    ' its own group, which makes units of panels, so that the default group's queues stay as they are.)
    <Fact>
    Public Sub NewProcessListBatchesAPartOfAllColours()
        Dim m = Session.Find(Of frmMachineManagement)(Open("Machine Management"))
        AddInPopUp(m.BtnAddGroup, "Sanding", Nothing)
        AddInPopUp(m.BtnAddMac, "Sander", "Sanding")
        s.Boxes.Run(Sub() m.GVMachines.FocusedRowHandle = Enumerable.Range(0, m.GVMachines.RowCount).Single(Function(i) CStr(m.GVMachines.GetRowCellValue(i, "Machine Name")).Trim() = "Sander"))
        For Each type In {New With {.Button = m.BtnAddProd, .Code = "1"}, New With {.Button = m.BtnAddPart, .Code = "2"}}
            s.WithDialog(Of frmMachinesPopUp)(Sub() type.Button.PerformClick(),
                                            Sub(d)
                                                d.cboxType.SelectedValue = type.Code
                                                d.BtnAdd.PerformClick()
                                            End Sub)
        Next
        ' A normal order of one tall unit (three shelves), keyed and taken live.
        Dim order = KeyLiveOrder("LEG-31", "NORMAL", "TU500", "1")
        Dim f = Session.Find(Of frmMachineProcessList)(Open("New Process List", "Process List"))
        s.Boxes.Run(Sub() Pick(f.Groupcombo2, "Sanding"))
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        Dim row = Enumerable.Range(0, f.GVorders.RowCount).Single(Function(i) Convert.ToString(f.GVorders.GetRowCellValue(i, "Order No")) = order.ToString)
        f.GVorders.ClearSelection()
        f.GVorders.SelectRow(row)
        Assert.Equal({"Complete"}, s.Saying(Sub() f.btnExplodeOrders.PerformClick()))
        Assert.Equal({"Are you sure"}, s.Saying(Sub() Session.Click(f.cbbatchall)))
        Assert.True(f.cbbatchall.Checked)
        Dim part = Enumerable.Range(0, f.GVcutlist.RowCount).Single(Function(i) Convert.ToString(f.GVcutlist.GetRowCellValue(i, "PARTID")) = Id("SH500").ToString)
        Assert.Equal({"MIXED COLOURS", "3"}, {"Colour", "QTY"}.Select(Function(c) Convert.ToString(f.GVcutlist.GetRowCellValue(part, c))))
        Assert.Equal("Sander", f.SawToSendDropDown.Text.Trim())
        Assert.Empty(s.Saying(Sub() f.tbsendtosaw.PerformClick()))
        Dim sent = Rows("SELECT BATCHNO FROM s3SAWLIST s JOIN agMACHINES m ON m.sSYSMACHINES = s.SAW WHERE s.PART = ? AND s.QTY = 3 AND s.COLOUR = -1 AND RTRIM(m.sMNAME) = ?", Id("SH500"), "Sander").Single()
        Assert.Equal({order.ToString}, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", sent))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", order))
    End Sub

    ' Process Lists lists the normal live orders of the group's product types, due within the
    ' weeks to pull, that are past their amend period and not yet processed.
    <Fact>
    Public Sub ProcessListsListsTheOrdersToProcess()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmManuCutList)(Open("Process Lists"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Cutting", f.GroupCombo.Text)
        s.Boxes.Run(Sub() f.btRefresh.PerformClick())
        Assert.Equal(1, f.lvOrders.Rows.Count)
        Assert.Equal({"Acme Kitchens", orders("LEG-1").ToString}, {0, 2}.Select(Function(i) Convert.ToString(f.lvOrders.Rows(0).Cells(i).Value)))
    End Sub

    ' Process Lists' Explode batches a picked order: the made-in parts of its units' bills of
    ' materials go into the parts to process, and the order is batched and off the list; Send then
    ' puts the parts of the planned colour on a machine's list as a new batch, linked to the order.
    <Fact>
    Public Sub ProcessListsExplodesAnOrderAndSendsItsPartsToAMachine()
        ' A normal order of one base unit (two panels and a door), keyed and taken live.
        Dim order = KeyLiveOrder("LEG-6", "NORMAL", "BU600", "1")
        Dim said As List(Of String) = Nothing
        Dim batch = ExplodeAndSend(order, "Panel Saw", said)
        Assert.Empty(said)
        Assert.Equal({"4|True"}, Rows("SELECT ORDPROGRESS, ORDCUT FROM s3ORDERS WHERE SYSID = ?", order))
        Assert.Equal({Id("PN600") & "|2|1", Id("DR600") & "|1|1"}, Rows("SELECT s.PART, s.QTY, s.CUTSTATUS FROM s3SAWLIST s JOIN agMACHINES m ON m.sSYSMACHINES = s.SAW WHERE s.BATCHNO = ? AND RTRIM(m.sMNAME) = ? ORDER BY 1", batch, "Panel Saw"))
        Assert.Equal({order.ToString}, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", batch))
        Assert.Empty(Rows("SELECT PARTID FROM s3ORDERBOM WHERE ORDERID = ?", order))
        Dim f = Session.Find(Of frmManuCutList)(s.Main.xtcMain.SelectedTabPage)
        Assert.DoesNotContain(order.ToString, f.lvOrders.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(2).Value)))
        Assert.Equal(0, f.lvCutList.Items.Count)
    End Sub

    ' Process Lists opens on the first machine's Monday plan, and its total adds up the shares of the
    ' slots planned (the Beam Saw's one slot; the other five boxes stay blank).
    <Fact>
    Public Sub ProcessListsTotalsTheDaysPlan()
        Dim f = Session.Find(Of frmManuCutList)(Open("Process Lists"))
        Assert.Equal("Beam Saw", f.planForSawDropDown.Text.Trim())
        Assert.Equal("Gloss White", f.tbMon1.Text)
        Assert.Equal({"", "", "", "", ""}, {f.tbMon2Perc.Text, f.tbMon3Perc.Text, f.tbMon4Perc.Text, f.tbMon5Perc.Text, f.tbMon6Perc.Text})
        Assert.NotEqual("", f.tbMon1Perc.Text)
        Assert.Equal(CInt(f.tbMon1Perc.Text).ToString, f.tbPlanTot.Text)
    End Sub

    ' Process Lists with Batch All ticked (Yes to its question) sends the exploded order's parts of
    ' every colour to a machine as a new batch, and links the order to that batch.
    <Fact>
    Public Sub ProcessListsBatchAllLinksTheOrderToTheBatch()
        ' A normal order of one base unit (two panels and a door), keyed and taken live.
        Dim order = KeyLiveOrder("LEG-51", "NORMAL", "BU600", "1")
        Dim f = Session.Find(Of frmManuCutList)(Open("Process Lists"))
        s.Boxes.Run(Sub() f.btRefresh.PerformClick())
        Dim row = f.lvOrders.Rows.Cast(Of DataGridViewRow)().Single(Function(r) Convert.ToString(r.Cells(2).Value) = order.ToString)
        f.lvOrders.ClearSelection()
        row.Selected = True
        s.Boxes.Run(Sub() f.btExplodeOrders.PerformClick())
        Assert.Equal({"Are you sure"}, s.Saying(Sub() Session.Click(f.cbBatchAll)))
        Assert.True(f.cbBatchAll.Checked)
        Assert.Contains(Id("PN600").ToString, f.lvCutList.Items.Cast(Of ListViewItem)().Select(Function(i) Convert.ToString(i.SubItems(1).Tag)))
        Pick(f.SawToSendDropDown, "Panel Saw")
        Dim before = Rows("SELECT DISTINCT BATCHNO FROM s3SAWLIST")
        Assert.Empty(s.Saying(Sub() f.tbSendToSaw.PerformClick()))
        Dim batch = Rows("SELECT DISTINCT BATCHNO FROM s3SAWLIST").Except(before).Single()
        Assert.Contains(order.ToString, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", batch))
        Assert.Empty(Rows("SELECT PARTID FROM s3ORDERBOM WHERE ORDERID = ?", order))
    End Sub

    ' Process Lists' Explode of an order from the list of its order type (picked in the type box).
    Private Sub ExplodeListed(ByVal f As frmManuCutList, ByVal type As String, ByVal order As Integer)
        s.Boxes.Run(Sub() f.cbType.SelectedItem = type)
        s.Boxes.Run(Sub() f.btRefresh.PerformClick())
        Dim row = f.lvOrders.Rows.Cast(Of DataGridViewRow)().Single(Function(r) Convert.ToString(r.Cells(2).Value) = order.ToString)
        f.lvOrders.ClearSelection()
        row.Selected = True
        Assert.Equal({"Complete"}, s.Saying(Sub() f.btExplodeOrders.PerformClick()))
    End Sub

    ' Process Lists' Send, on the normal orders' list, sends and takes off the parts of the normal
    ' order only: an internal order of the same part and colour, exploded from the internal orders'
    ' list, keeps its parts to process and is not linked to the batch, until it is sent from its
    ' own list. (Three units each: the Panel Saw's batches of three shelves stay the other tests',
    ' and the uncut White left is a total that New Process Planning's ranking makes 100 exactly.)
    <Fact>
    Public Sub ProcessListsSendsOnlyTheListedOrdersParts()
        ' An internal and a normal order of three tall units (three shelves each), keyed and taken live.
        Dim internal = KeyLiveOrder("LEG-81", "INTERNAL", "TU500", "3")
        Dim order = KeyLiveOrder("LEG-82", "NORMAL", "TU500", "3")
        Dim f = Session.Find(Of frmManuCutList)(Open("Process Lists"))
        ExplodeListed(f, "INTERNAL", internal)
        ExplodeListed(f, "NORMAL", order)
        Dim send = Function(type As String)
                       s.Boxes.Run(Sub() f.cbType.SelectedItem = type)
                       Dim part = f.lvCutList.Items.Cast(Of ListViewItem)().Single(Function(i) Convert.ToString(i.SubItems(1).Tag) = Id("SH500").ToString)
                       Assert.Equal("9", part.SubItems(3).Text)
                       Pick(f.SawToSendDropDown, "Panel Saw")
                       Dim before = Rows("SELECT DISTINCT BATCHNO FROM s3SAWLIST")
                       Assert.Empty(s.Saying(Sub() f.tbSendToSaw.PerformClick()))
                       Return Rows("SELECT DISTINCT BATCHNO FROM s3SAWLIST").Except(before).Single()
                   End Function
        Dim sent = send("NORMAL")
        Assert.Equal({order.ToString}, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", sent))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", order))
        Assert.Equal({white & "|" & Id("SH500") & "|9"}, Rows("SELECT COLORID, PARTID, SUM(QTY) FROM s3ORDERBOM WHERE ORDERID = ? GROUP BY COLORID, PARTID", internal))
        sent = send("INTERNAL")
        Assert.Equal({internal.ToString}, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", sent))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", internal))
    End Sub

    ' Its Bin (Yes), on the normal orders' cutting list, takes off the parts of the normal order
    ' only; the internal order's parts of the same part and colour go when its own list is binned.
    <Fact>
    Public Sub ProcessListsBinsOnlyTheListedOrdersParts()
        ' An internal and a normal order of a tall unit (three shelves), keyed and taken live.
        Dim internal = KeyLiveOrder("LEG-83", "INTERNAL", "TU500", "1")
        Dim order = KeyLiveOrder("LEG-84", "NORMAL", "TU500", "1")
        Dim f = Session.Find(Of frmManuCutList)(Open("Process Lists"))
        ExplodeListed(f, "INTERNAL", internal)
        ExplodeListed(f, "NORMAL", order)
        s.Boxes.Run(Sub() Session.Reveal(f.lvCutList))
        Assert.Equal({"Are you sure this is a distructive change"}, s.Clicking(f.btBin))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", order))
        Assert.Equal({white & "|" & Id("SH500") & "|3"}, Rows("SELECT COLORID, PARTID, SUM(QTY) FROM s3ORDERBOM WHERE ORDERID = ? GROUP BY COLORID, PARTID", internal))
        s.Boxes.Run(Sub() f.cbType.SelectedItem = "INTERNAL")
        Assert.Equal({"Are you sure this is a distructive change"}, s.Clicking(f.btBin))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", internal))
    End Sub

    ' Capacity Forecast's Settings save a query of the product types and order types picked; a
    ' query still named "New Query" is refused.
    <Fact>
    Public Sub CapacityForecastSavesAQuery()
        Dim f = Session.Find(Of frmCapacityForecastTabs)(Open("Capacity Forecast"))
        s.Boxes.Run(Sub() f.XtraTabControl2.SelectedTabPage = f.XtraTabPage2)
        Dim units = Enumerable.Range(0, f.GridView2.RowCount).Single(Function(i) CStr(f.GridView2.GetRowCellValue(i, "Name")) = "Units")
        f.GridView2.SetRowCellValue(units, "Selection", True)
        f.ChkNormal.Checked = True
        Dim n = s.Boxes.Said.Count
        f.newName.Text = "New Query"
        s.Boxes.Run(Sub() f.addSelBtn.PerformClick())
        Assert.StartsWith("The current query name is : New Query,", s.Boxes.Said.Skip(n).Single())
        Assert.Equal(0, f.GridView1.RowCount)
        f.newName.Text = "Units on order"
        s.Boxes.Run(Sub() f.addSelBtn.PerformClick())
        Assert.Equal(1, f.GridView1.RowCount)
        Assert.Equal({"Units on order", "Units", "Normal"}, {"Name", "Product Types", "Order Type"}.Select(Function(c) Convert.ToString(f.GridView1.GetRowCellValue(0, c)).Trim()))
    End Sub

    ' Worktops' Off Cuts Stock keeps the offcuts added (a worktop and colour picked through its look-ups, and a
    ' length); a length over 4.1 metres is refused.
    <Fact>
    Public Sub WorktopsKeepsTheOffcutsAdded()
        ' a worktop bought in, of the stock type Worktops, added in Stock Types and Stock Records
        Dim t = Session.Find(Of frmStockTypes)(Open("Stock Types", group:="Stock & M.R.P"))
        t.txtCode.Text = "14"
        t.txtDesc.Text = "Worktops"
        Assert.Empty(s.Saying(Sub() t.btnAddNew.PerformClick()))
        Item("WT3000", "Worktop 3m", "Worktop 3m", "Worktops", madeIn:=False)
        Dim f = Session.Find(Of frmWorktops1)(Open("Worktops"))
        s.Boxes.Run(Sub() f.TabControl1.SelectedTab = f.TabPage1)
        Dim add = Sub(length As String)
                      f.tbWorktop.Text = "WT3000" : f.tbSYSCODE.Text = Id("WT3000").ToString
                      f.tbColor.Text = "White" : f.tbSYSCOL.Text = white.ToString
                      f.tbAddLength.Text = length
                      s.Boxes.Run(Sub() f.btAdd.PerformClick())
                  End Sub
        Dim n = s.Boxes.Said.Count
        add("5")
        Assert.Equal({"You are trying to Add a Worktop Length greater than 4.1 metres. This cannot be done!"}, s.Boxes.Said.Skip(n))
        add("2.4")
        Assert.Equal(1, s.Boxes.Said.Count - n)
        Assert.Equal({"2.4", "White", "WT3000"}, {0, 1, 2}.Select(Function(i) f.lvOffCuts.Items(0).SubItems(i).Text))
        ' Remove takes the offcut picked off the list
        f.lvOffCuts.Items(0).Selected = True
        s.Boxes.Run(Sub() f.btRemove.PerformClick())
        Assert.Equal(0, f.lvOffCuts.Items.Count)
    End Sub

    ' Worktops' stock length, waste and keep boxes take the digits typed.
    <Fact>
    Public Sub WorktopsTakesDigitsInTheLengthBoxes()
        Dim f = Session.Find(Of frmWorktops1)(Open("Worktops"))
        Dim typed = New KeyPressEventArgs("3"c)
        Session.Invoke(f.tbLength, "OnKeyPress", typed)
        Assert.Equal("3"c, typed.KeyChar)
    End Sub

    ' New Process List's Explode batches a picked order: the made-in parts of its units' bills of
    ' materials go into the parts to process; Send then puts the parts of the colour planned for the
    ' day (Process Planning's slot) on a machine's list as a new batch, linked to the order.
    <Fact>
    Public Sub NewProcessListExplodesAnOrderAndSendsItsPartsToAMachine()
        ' A normal order of one tall unit (three shelves), keyed and taken live.
        Dim order = KeyLiveOrder("LEG-8", "NORMAL", "TU500", "1")
        Dim f = Session.Find(Of frmMachineProcessList)(Open("New Process List", "Process List"))
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        Dim row = Enumerable.Range(0, f.GVorders.RowCount).Single(Function(i) Convert.ToString(f.GVorders.GetRowCellValue(i, "Order No")) = order.ToString)
        f.GVorders.ClearSelection()
        f.GVorders.SelectRow(row)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnExplodeOrders.PerformClick())
        Assert.Equal({"Complete"}, s.Boxes.Said.Skip(n))
        Assert.Equal({white & "|" & Id("SH500") & "|3"}, Rows("SELECT COLORID, PARTID, SUM(QTY) FROM s3ORDERBOM WHERE ORDERID = ? GROUP BY COLORID, PARTID", order))
        Assert.Equal({"4|True"}, Rows("SELECT ORDPROGRESS, ORDCUT FROM s3ORDERS WHERE SYSID = ?", order))
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        Assert.Equal("Gloss White", f.tbmon1.Text)
        s.Boxes.Run(Sub() f.cbi1.Checked = True)
        Dim part = Enumerable.Range(0, f.GVcutlist.RowCount).Single(Function(i) Convert.ToString(f.GVcutlist.GetRowCellValue(i, "PARTID")) = Id("SH500").ToString)
        Assert.Equal("3", Convert.ToString(f.GVcutlist.GetRowCellValue(part, "QTY")))
        Pick(f.SawToSendDropDown, "Panel Saw")
        n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.tbsendtosaw.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim sent = Rows("SELECT BATCHNO FROM s3SAWLIST s JOIN agMACHINES m ON m.sSYSMACHINES = s.SAW WHERE s.PART = ? AND s.QTY = 3 AND s.CUTSTATUS = 1 AND RTRIM(m.sMNAME) = ?", Id("SH500"), "Panel Saw").Except({panelBatch}).Single()
        Assert.Equal({order.ToString}, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", sent))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", order))
    End Sub

    ' New Process List's Explode of an order from the list of its order type (picked in the type box).
    Private Sub ExplodeListed(ByVal f As frmMachineProcessList, ByVal type As String, ByVal order As Integer)
        s.Boxes.Run(Sub() f.cbtype.SelectedItem = type)
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        f.GVorders.ClearSelection()
        f.GVorders.SelectRow(Enumerable.Range(0, f.GVorders.RowCount).Single(Function(i) Convert.ToString(f.GVorders.GetRowCellValue(i, "Order No")) = order.ToString))
        Assert.Equal({"Complete"}, s.Saying(Sub() f.btnExplodeOrders.PerformClick()))
    End Sub

    ' New Process List's Send, on the normal orders' list, sends and takes off the parts of the
    ' normal order only: an internal order of the same part and colour, exploded from the internal
    ' orders' list, keeps its parts to process and is not linked to the batch, until it is sent
    ' from its own list. (Two units each, so that the Panel Saw's batches of three shelves stay
    ' the other tests'.)
    <Fact>
    Public Sub NewProcessListSendsOnlyTheListedOrdersParts()
        ' An internal and a normal order of two tall units (three shelves each), keyed and taken live.
        Dim internal = KeyLiveOrder("LEG-71", "INTERNAL", "TU500", "2")
        Dim order = KeyLiveOrder("LEG-72", "NORMAL", "TU500", "2")
        Dim f = Session.Find(Of frmMachineProcessList)(Open("New Process List", "Process List"))
        Dim send = Function(type As String)
                       s.Boxes.Run(Sub() f.cbtype.SelectedItem = type)
                       s.Boxes.Run(Sub() f.cbi1.Checked = True)
                       Dim part = Enumerable.Range(0, f.GVcutlist.RowCount).Single(Function(i) Convert.ToString(f.GVcutlist.GetRowCellValue(i, "PARTID")) = Id("SH500").ToString)
                       Assert.Equal("6", Convert.ToString(f.GVcutlist.GetRowCellValue(part, "QTY")))
                       Pick(f.SawToSendDropDown, "Panel Saw")
                       Dim before = Rows("SELECT DISTINCT BATCHNO FROM s3SAWLIST")
                       Assert.Empty(s.Saying(Sub() f.tbsendtosaw.PerformClick()))
                       Return Rows("SELECT DISTINCT BATCHNO FROM s3SAWLIST").Except(before).Single()
                   End Function
        ExplodeListed(f, "INTERNAL", internal)
        ExplodeListed(f, "NORMAL", order)
        Dim sent = send("NORMAL")
        Assert.Equal({order.ToString}, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", sent))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", order))
        Assert.Equal({white & "|" & Id("SH500") & "|6"}, Rows("SELECT COLORID, PARTID, SUM(QTY) FROM s3ORDERBOM WHERE ORDERID = ? GROUP BY COLORID, PARTID", internal))
        sent = send("INTERNAL")
        Assert.Equal({internal.ToString}, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", sent))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", internal))
    End Sub

    ' Its Bin Selected List (Yes), on the normal orders' list, takes off the parts of the normal
    ' order only; the internal order's parts of the same part and colour go when its own list is
    ' binned.
    <Fact>
    Public Sub NewProcessListBinsOnlyTheListedOrdersParts()
        ' An internal and a normal order of a tall unit (three shelves), keyed and taken live.
        Dim internal = KeyLiveOrder("LEG-73", "INTERNAL", "TU500", "1")
        Dim order = KeyLiveOrder("LEG-74", "NORMAL", "TU500", "1")
        Dim f = Session.Find(Of frmMachineProcessList)(Open("New Process List", "Process List"))
        ExplodeListed(f, "INTERNAL", internal)
        ExplodeListed(f, "NORMAL", order)
        s.Boxes.Run(Sub() f.cbi1.Checked = True)
        s.Boxes.Run(Sub() Session.Reveal(f.btchkedtobin))
        Assert.Equal({"Are you sure this is a distructive change"}, s.Saying(Sub() f.btchkedtobin.PerformClick()))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", order))
        Assert.Equal({white & "|" & Id("SH500") & "|3"}, Rows("SELECT COLORID, PARTID, SUM(QTY) FROM s3ORDERBOM WHERE ORDERID = ? GROUP BY COLORID, PARTID", internal))
        s.Boxes.Run(Sub() f.cbtype.SelectedItem = "INTERNAL")
        Assert.Equal({"Are you sure this is a distructive change"}, s.Saying(Sub() f.btchkedtobin.PerformClick()))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", internal))
    End Sub
End Class
