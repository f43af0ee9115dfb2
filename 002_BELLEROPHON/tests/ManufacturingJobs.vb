Imports System.Reflection

' Jobs of the Manufacturing group (see ../shared/notes/jobs.md), each opened by clicking its link as
' a user does; the trial hides the group, so the link is clicked on the navigation bar itself.
Public Class ManufacturingJobs
    Implements IClassFixture(Of HelpdeskSession)
    Private ReadOnly s As HelpdeskSession

    Private Shared seeded As frmBellerophon

    ' Once a session: what Machine Management writes for a machine group (the default one) and its
    ' two machines, and the orders and batches below.
    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
        If seeded Is s.Main Then Return
        seeded = s.Main
        Sql("INSERT INTO agMACHINEGROUPS (sSYSMACHINEGROUPS, sGROUPNAME, sDEFAULTGROUP, sROUTINGCHOICE, sCAPACITYTOTAL) VALUES (?, ?, ?, ?, ?)",
            900201, "Cutting", "True", "Fewest jobs", 1000)
        For Each m In {New Object() {900211, "Panel Saw"}, New Object() {900212, "Beam Saw"}}
            Sql("INSERT INTO agMACHINES (sSYSMACHINES, sMNAME, sCAPACITY, sGROUPID, sWEEKCAPACITY, sALERTFLAG, sALERTLIMIT, CapMon, CapTue, CapWed, CapThur, CapFri, sUSEWEEKEND) " &
                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", m(0), m(1), "True", 900201, 500, "False", 0, 100, 100, 100, 100, 100, "False")
        Next
        ' The machines make units of panels and doors (Machine Management's product and part types).
        For Each m In {900211, 900212}
            Sql("INSERT INTO agMACHINEPRODUCTTYPES (sSYSPRODUCTTYPE, sMACHINEID, sPRODUCTID) VALUES (?, ?, ?)", m + 10, m, "1")
            For Each t In {"2", "3"}
                Sql("INSERT INTO agMACHINEPARTTYPES (sSYSPARTTYPE, sMACHINEID, sPARTID) VALUES (?, ?, ?)", m + 20 + CInt(t), m, t)
            Next
        Next
        ' A customer, a colour and a made-in unit (as Stock and Customers enter them), then three live
        ' orders of that unit as Sales Orders writes them: a normal one past its amend period, a
        ' service one on order, and a normal one batched onto the Beam Saw (its saw list rows, as
        ' batching writes them).
        Sql("INSERT INTO s3CUSTOMER (SYSID, CUSTOMERNO, NAME, ACCOUNTNO) VALUES (?, ?, ?, ?)", 900301, 1, "Acme Kitchens", "ACME01")
        Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION, cCOLOR, cAVAILABLE) VALUES (?, ?, ?, ?, ?, ?)", 900311, "White", "WH", "Gloss White", Drawing.Color.White.ToArgb(), "True")
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC, bINCINCAPACITY) VALUES (?, ?, ?, ?)", 900321, "1", "Units", "True")
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sDESCRIPTION, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?)",
            900331, 900331, "BU600", "Base unit 600", "Base unit 600mm", 900321, "True")
        For Each o In {New Object() {900341, "1", "3", "LEG-1", "False"}, New Object() {900342, "2", "2", "LEG-2", "False"}, New Object() {900343, "1", "4", "LEG-3", "True"}}
            Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                o(0), 900301, 1, Today.ToString("MM/dd/yyyy"), 3, o(2), o(3), o(4))
            Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE, sREQDELDATE) VALUES (?, ?, ?, ?, ?)",
                o(0), o(0), 900311, Today.AddDays(14).ToString("MM/dd/yyyy"), Today.AddDays(14).ToString("MM/dd/yyyy"))
            Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", o(0), o(0), 1, o(1))
            Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS) VALUES (?, ?, ?, ?, ?)", o(0), o(0), 900331, 2, 900311)
        Next
        ' (A second batch, on the Panel Saw, is all cut.)
        For Each b In {New Object() {900351, 900212, 2, 3, 900361}, New Object() {900352, 900212, 2, 0, 900361}, New Object() {900353, 900211, 3, 3, 900362}}
            Sql("INSERT INTO s3SAWLIST (SYSID, SAW, COLOUR, PART, QTY, CUTSTATUS, DATEADDED, TIMEADDED, USERADDED, BATCHNO, BATCHSEQ, MISSING) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                b(0), b(1), 900311, 900331, b(2), b(3), Today.ToString("MM/dd/yyyy"), "01/01/1900 10:30:00", 1, b(4), 1, "False")
        Next
        For Each b In {900361, 900362}
            Sql("INSERT INTO s3ORDERBATCH (ORDERID, BATCHNO, QTY, CHECKIN) VALUES (?, ?, ?, ?)", 900343, b, 1, 0)
        Next
    End Sub

    Private Function Sql(ByVal text As String, ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command With {.ActiveConnection = s.Main.myConnection, .CommandText = text}
        For Each v In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
        Next
        Return cmd.Execute()
    End Function

    Private Function Rows(ByVal text As String, ParamArray values() As Object) As List(Of String)
        Dim rs = Sql(text, values)
        Dim l As New List(Of String)
        While Not rs.EOF
            l.Add(String.Join("|", Enumerable.Range(0, rs.Fields.Count).Select(Function(i) Convert.ToString(rs.Fields(i).Value).Trim())))
            rs.MoveNext()
        End While
        Return l
    End Function

    ' Clicks a Manufacturing link afresh (its tab, if open, is closed first).
    Private Function Open(ByVal item As String, Optional ByVal tab As String = Nothing) As DevExpress.XtraTab.XtraTabPage
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = If(tab, item)).ToList()
            p.Dispose()
        Next
        Dim link = s.Main.nbManufacturing.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)().Single(Function(l) l.Caption = item)
        Dim click = GetType(DevExpress.XtraNavBar.NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() click.Invoke(s.Main.nbcMain, {link}))
        Return s.Main.xtcMain.SelectedTabPage
    End Function

    ' Runs a step that opens a dialog of type T, and works the dialog as a user does once it shows.
    Private Sub WithDialog(Of T As Form)(ByVal stepToRun As Action, ByVal work As Action(Of T))
        Dim done = False
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                   If f Is Nothing OrElse done Then Return
                                   done = True
                                   work(f)
                               End Sub
        timer.Start()
        Try
            s.Boxes.Run(stepToRun)
        Finally
            timer.Stop()
        End Try
        Assert.True(done, GetType(T).Name & " did not show")
    End Sub

    ' Machine Management adds machine groups and machines through its pop-up, as a user does, and a
    ' product type the machine makes; a group with no name is refused.
    <Fact>
    Public Sub MachineManagementAddsGroupsAndMachines()
        Dim f = Session.Find(Of frmMachineManagement)(Open("Machine Management"))
        Dim add = Sub(button As DevExpress.XtraEditors.SimpleButton, name As String, group As String)
                      WithDialog(Of frmMachineGroupPopUp)(Sub() button.PerformClick(),
                                                          Sub(d)
                                                              d.TxtGroup.Text = name
                                                              If group IsNot Nothing Then d.GroupDropdown.SelectedItem = group
                                                              d.BtnAddGroup.PerformClick()
                                                              If d.Visible Then d.BtnCancel.PerformClick()
                                                          End Sub)
                  End Sub
        Dim n = s.Boxes.Said.Count
        add(f.BtnAddGroup, "", Nothing)
        Assert.Equal({"Assign the group a name by typing in the box"}, s.Boxes.Said.Skip(n))
        Dim groups = f.GVGroup.RowCount, machines = f.GVMachines.RowCount
        add(f.BtnAddGroup, "Saws", Nothing)
        add(f.BtnAddGroup, "Edgers", Nothing)
        Assert.Equal(groups + 2, f.GVGroup.RowCount)
        add(f.BtnAddMac, "Saw 1", "Saws")
        add(f.BtnAddMac, "Edger 1", "Edgers")
        Assert.Equal(machines + 2, f.GVMachines.RowCount)
        Dim machine = f.GVMachines.GetFocusedRowCellValue("sSYSMACHINES")
        Dim types = Rows("SELECT sPRODUCTID FROM agMACHINEPRODUCTTYPES WHERE sMACHINEID = ?", machine).Count
        WithDialog(Of frmMachinesPopUp)(Sub() f.BtnAddProd.PerformClick(),
                                        Sub(d)
                                            d.cboxType.SelectedValue = "1"
                                            d.BtnAdd.PerformClick()
                                        End Sub)
        Assert.Equal(types + 1, Rows("SELECT sPRODUCTID FROM agMACHINEPRODUCTTYPES WHERE sMACHINEID = ?", machine).Count)
        Assert.Equal({"Edger 1|Edgers", "Saw 1|Saws"}, Rows("SELECT m.sMNAME, g.sGROUPNAME FROM agMACHINES m JOIN agMACHINEGROUPS g ON g.sSYSMACHINEGROUPS = m.sGROUPID WHERE m.sMNAME LIKE '% 1' ORDER BY 1"))
    End Sub

    ' Orders Awaiting Processing lists the live normal and service orders not yet processed.
    <Fact>
    Public Sub OrdersAwaitingProcessingListsLiveOrders()
        Dim f = Session.Find(Of frmmanuViewOrders)(Open("Orders Awaiting Processing"))
        Assert.Equal("1 Normal Orders", f.lbOrders.Text)
        Assert.Equal("1 Service Orders", f.lbService.Text)
        Assert.Equal({"Acme Kitchens", "SO900341", "White", "LEG-1"}, {1, 3, 4, 5}.Select(Function(i) f.lvOrders.Items(0).SubItems(i).Text))
        Assert.Equal("SO900342", f.lvService.Items(0).SubItems(3).Text)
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
        Assert.Equal({"SO900341", "SO900343"}, listed.Where(Function(t) t.StartsWith("SO9003")).OrderBy(Function(t) t))
    End Sub

    ' Batch Schedule shows the Beam Saw's batch of four parts, two of them cut.
    <Fact>
    Public Sub BatchScheduleShowsTheMachinesBatch()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmBatchSched)(Open("Batch Schedule"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Beam Saw", f.MachineRefreshDropdown.Text)
        Assert.Equal(1, f.lbBatchShed.Items.Count)
        Assert.Equal({"900361", "White", "4", "2", "2", "Cutting"}, {1, 4, 5, 6, 7, 8}.Select(Function(i) f.lbBatchShed.Items(0).SubItems(i).Text))
        Assert.Equal("Total Parts : 4", f.lTot.Text)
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

    ' Machine Lists and Machine Queues show the first machine's list of parts still to process.
    <Theory>
    <InlineData("Machine Lists")>
    <InlineData("Machine Queues")>
    Public Sub MachineListsShowTheMachinesParts(ByVal item As String)
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmMachines)(Open(item))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Beam Saw", f.machineDropDown.Text)
        Assert.Equal("2 parts remaining on list", f.lRemain.Text)
        Assert.Equal(1, f.GridView2.RowCount)
        Assert.Equal(item = "Machine Lists", f.PanelControl3.Visible)
    End Sub

    ' Batch Lists shows a queue per machine of the default group, with the Beam Saw's batch.
    <Fact>
    Public Sub BatchListsShowEachMachinesBatches()
        Dim n = s.Boxes.Said.Count
        Dim page = Open("Batch Lists", "Batch Queues")
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim queues = Session.Find(Of frmBatchQueue)(page).pMain.Controls.OfType(Of frmBatchQueues)().ToList()
        Assert.Equal(2, queues.Count)
        Dim beam = queues.Single(Function(q) q.lbBatchShed.Items.Cast(Of ListViewItem)().Any(Function(i) i.SubItems(1).Text = "900361"))
        Assert.Equal("900361", beam.lbBatchShed.Items(0).SubItems(1).Text)
        Assert.Equal("Parts : 4", beam.lTot.Text)
    End Sub

    ' Quality Control lists the batches whose parts are all cut, none of them checked yet, and
    ' saves the parts of a ticked batch as accepted.
    <Fact>
    Public Sub QualityControlAcceptsACutBatchsParts()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmQualityControl)(Open("Quality Control"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal(1, f.gvBatches.RowCount)
        Assert.Equal({"900362", "3", "3", "0"}, {"Batch", "Tot Parts", "Not Checked", "Accepted"}.Select(Function(c) Convert.ToString(f.gvBatches.GetRowCellValue(0, c))))
        ' Tick the batch, list its parts, tick them, set them Accepted and save.
        For Each b In {f.BtnSelect, f.BtnRefresh, f.BtnPartsTick}
            s.Boxes.Run(Sub() b.PerformClick())
        Next
        Assert.Equal(1, f.gvParts.RowCount)
        f.CmStatus.SelectedItem = "Accepted"
        s.Boxes.Run(Sub() f.btnSetStatus.PerformClick())
        s.Boxes.Run(Sub() f.BtnPartsSave.PerformClick())
        Assert.Equal({"The ticked parts status's have been changed."}, s.Boxes.Said.Skip(n))
        Assert.Equal({"1"}, Rows("SELECT QUALITY FROM s3SAWLIST WHERE SYSID = ?", 900353))
    End Sub

    ' Missing Parts lists the parts sent back in the last seven days; sending with no colour is refused.
    <Fact>
    Public Sub MissingPartsListsTheWeeksMissingParts()
        ' (as its Send writes a part sent back as damaged)
        Sql("INSERT INTO s3MISSINGLIST (COLORID, PARTID, QTY, BATCHNO, sUSER, sTIME, REASON, RANGEID) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900311, 900331, 1, 900361, 1, Now.AddHours(-1).ToString("MM/dd/yyyy HH:mm:ss"), "1", 0)
        Dim f = Session.Find(Of frmMillMiss)(Open("Missing Parts"))
        Assert.Equal(1, f.lvMissing.Items.Count)
        Assert.Equal("White", f.lvMissing.Items(0).Text)
        Assert.Equal({"1", "System Administrator", "Damaged", "900361"}, {3, 7, 9, 10}.Select(Function(i) f.lvMissing.Items(0).SubItems(i).Text))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.tbSend.PerformClick())
        Assert.Equal({"You must Select a Colour from the List."}, s.Boxes.Said.Skip(n))
    End Sub

    ' Factory Orders Shop Floor lists the live orders past their amend period due within the dates asked for.
    <Fact>
    Public Sub FactoryOrdersShopFloorListsTheOrdersPastAmendment()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmFactOrders2SF)(Open("Factory Orders Shop Floor"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        ' (its rows show the carcass colour's description)
        Assert.Equal(2, f.lviewFactOrders.Items.Cast(Of ListViewItem)().Count(Function(r) r.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Any(Function(c) c.Text = "Gloss White")))
    End Sub

    ' Veneers, Mullions, Specials & Sprayshop lists the live normal orders due within the dates asked for.
    <Fact>
    Public Sub VeneersListsTheLiveOrders()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmMulVan)(Open("Veneers, Mullions, Specials & Sprayshop", "Veneers,Mullions,Specials & Sprayshop"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal(2, f.lviewFactOrders.Items.Cast(Of ListViewItem)().Count(Function(r) r.SubItems(1).Text = "Gloss White"))
    End Sub

    ' Veneers, Mullions, Specials & Sprayshop's "Add Items to Veneers, Specials and SprayShop from
    ' Orders" takes the live orders of the type picked, due within the dates: their veneered panels
    ' go into the Veneers list, the parts of their units routed to a special stage into Specials and
    ' those routed to the spray shop into Sprayshop (a route row each, the order lines marked
    ' routed); a second add finds none new.
    <Fact>
    Public Sub VeneersAddsTheOrdersVeneeredPanelsSpecialsAndSprayedParts()
        ' The machine group's route stages (as Routes adds them); a veneered panel, an end panel
        ' routed to special shaping, a door routed to the spray shop and a unit made of both (as
        ' Stock Records and its bill of materials keep them); then a live internal order in Oak due
        ' tomorrow of the panel and the unit (internal and in Oak, so that the other jobs' lists stay
        ' as they are).
        Sql("INSERT INTO s3ROUTESTAGES (SYSID, rROUTEDESCRIPTION, rROUTECODE, rROUTECOST, rGROUPID) VALUES (?, ?, ?, ?, ?)", 900521, "Special shaping", "SPL", 5, 900201)
        Sql("INSERT INTO s3ROUTESTAGES (SYSID, rROUTEDESCRIPTION, rROUTECODE, rROUTECOST, rGROUPID) VALUES (?, ?, ?, ?, ?)", 900522, "Spray shop", "SSHOP", 8, 900201)
        Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION, cAVAILABLE) VALUES (?, ?, ?, ?, ?)", 900511, "Oak", "OK", "Natural Oak", "True")
        For Each p In {New Object() {900531, "P720VA", "Veneered panel 720", 18, 720, 560}, New Object() {900532, "EP720", "End panel 720", 18, 720, 580},
                       New Object() {900533, "DF500", "Door sprayed 500", 500, 715, 18}, New Object() {900534, "DU600", "Dresser unit 600", 600, 720, 560}}
            Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sDESCRIPTION, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?)", p(0), p(0), p(1), p(2), p(2), 900321, "True")
            Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX, sY, sZ, sMATERIALTYPE) VALUES (?, ?, ?, ?, ?, ?)", p(0), p(0), p(3), p(4), p(5), 1)
        Next
        Sql("INSERT INTO s3STOCKROUTING (SYSID, sSTOCKID, sSTAGE, sTIME) VALUES (?, ?, ?, ?)", 900535, 900532, 900521, Now.ToString("MM/dd/yyyy HH:mm:ss"))
        Sql("INSERT INTO s3STOCKROUTING (SYSID, sSTOCKID, sSTAGE, sTIME) VALUES (?, ?, ?, ?)", 900536, 900533, 900522, Now.ToString("MM/dd/yyyy HH:mm:ss"))
        Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 900537, 900534, 900532, 1)
        Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 900538, 900534, 900533, 2)
        Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900541, 900301, 1, Today.ToString("MM/dd/yyyy"), 3, 2, "LEG-5", "False")
        Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE) VALUES (?, ?, ?, ?)", 900541, 900541, 900511, Today.AddDays(1).ToString("MM/dd/yyyy"))
        Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", 900541, 900541, 1, 3)
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS) VALUES (?, ?, ?, ?, ?)", 900542, 900541, 900531, 3, 900511)
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS) VALUES (?, ?, ?, ?, ?)", 900543, 900541, 900534, 1, 900511)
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
        Assert.Equal({"900542|VENEER|900531", "900543|SPECIALS|900532", "900543|SPRAYSHOP|900533"},
                     Rows("SELECT ORDLINEID, TYPE, PARTID FROM s3FOROUTES WHERE STATUS = 0 AND ORDLINEID IN (?, ?) ORDER BY 1, 2", 900542, 900543))
        Assert.Equal({"True", "True"}, Rows("SELECT sROUTES FROM s3ORDERDETAIL WHERE sORDERID = ?", 900541))
        s.Boxes.Run(Sub() f.btnCreate.PerformClick())
        Assert.Equal(3, Rows("SELECT SYSID FROM s3FOROUTES WHERE ORDLINEID IN (?, ?)", 900542, 900543).Count)
    End Sub

    ' Its Mullions tab's Add Mullions puts the mullions (parts of the mullion material) of the units
    ' on the live orders of the type picked, due within the dates, into the Mullions list.
    <Fact>
    Public Sub MullionsAddsTheOrdersMullions()
        ' A mullion (as Stock Records keeps it, of the mullion material) in a glazed unit's bill of
        ' materials; a live internal order in Oak due tomorrow of two glazed units.
        Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION, cAVAILABLE) VALUES (?, ?, ?, ?, ?)", 900711, "Ash", "AS", "Pale Ash", "True")
        For Each p In {New Object() {900731, "MU720", "Mullion 720", 720, 40, 2}, New Object() {900732, "GU500", "Glazed unit 500", 500, 720, 1}}
            Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?)", p(0), p(0), p(1), p(2), 900321, "True")
            Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX, sY, sZ, sMATERIALTYPE) VALUES (?, ?, ?, ?, ?, ?)", p(0), p(0), p(3), p(4), 18, p(5))
        Next
        Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 900733, 900732, 900731, 1)
        Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900741, 900301, 1, Today.ToString("MM/dd/yyyy"), 3, 2, "LEG-7", "False")
        Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE) VALUES (?, ?, ?, ?)", 900741, 900741, 900711, Today.AddDays(1).ToString("MM/dd/yyyy"))
        Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", 900741, 900741, 1, 3)
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS) VALUES (?, ?, ?, ?, ?)", 900742, 900741, 900732, 2, 900711)
        Dim f = Session.Find(Of frmMulVan)(Open("Veneers, Mullions, Specials & Sprayshop", "Veneers,Mullions,Specials & Sprayshop"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.cboxOrdType.SelectedItem = "INTERNAL")
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.tcMullVan.SelectedTab = f.tpMull)
        s.Boxes.Run(Sub() f.btnAddMulls.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal({"MU720|Mullion 720|Ash|2|720|40|YES"}, f.lvMull.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", Enumerable.Range(0, 7).Select(Function(c) i.SubItems(c).Text))))
        Assert.Equal({"MULLION|0|900731"}, Rows("SELECT TYPE, STATUS, PARTID FROM s3FOROUTES WHERE ORDLINEID = ?", 900742))
    End Sub

    ' Multi Labels reads a scanned stock-level code and quantity and shows the part in its colour
    ' for that many labels; a scan without the quantity is a wrong barcode.
    <Fact>
    Public Sub MultiLabelsPrintsTheScannedPartsLabels()
        ' the unit in White, as Stock Records keeps it
        Sql("INSERT INTO s3STOCKCOLOURS (SYSID, sSTOCKID, sCOLOURID) VALUES (?, ?, ?)", 900371, 900331, 900311)
        Sql("INSERT INTO s3STOCKLEVELS (SYSID, sSTOCKID, sCOLOURID, sCURRENT) VALUES (?, ?, ?, ?)", 900372, 900331, 900371, 5)
        Dim f = Session.Find(Of frmLabels)(Open("Multi Labels"))
        Dim scan = Sub(text As String)
                       f.tbItemCode.Text = text
                       s.Boxes.Run(Sub() f.GetType().GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.tbItemCode, {New KeyPressEventArgs(ChrW(13))}))
                   End Sub
        ' (This machine has no printer: the print that follows fails into the screen's "Wrong Barcode".)
        scan("900372|2")
        Assert.Equal({"BU600", "Base unit 600mm", "White", "2"}, {f.lProductCode.Text, f.tbDescription.Text, f.lCodeColour.Text, f.lQTY.Text})
        Dim n = s.Boxes.Said.Count
        scan("900372")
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
        Assert.Equal({"Acme Kitchens", "900341", "White", "KITCHEN"}, {"Customer Name", "Order No", "Colour", "TYPE"}.Select(Function(c) Convert.ToString(f.GVorders.GetRowCellValue(0, c))))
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
        Assert.Equal({"Acme Kitchens", "900341"}, {0, 2}.Select(Function(i) Convert.ToString(f.lvOrders.Rows(0).Cells(i).Value)))
    End Sub

    ' Process Lists' Explode batches a picked order: the made-in parts of its units' bills of
    ' materials go into the parts to process, and the order is batched and off the list.
    <Fact>
    Public Sub ProcessListsExplodesAnOrderIntoItsParts()
        ' A tall unit made of three shelves (as Stock Records keeps them, the shelf stocked in
        ' White), a range, and an overdue normal order of one tall unit in that range.
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 900623, "2", "Shelves")
        For Each p In {New Object() {900633, "SH500", "Shelf 500", 900623}, New Object() {900634, "TU500", "Tall unit 500", 900321}}
            Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?)", p(0), p(0), p(1), p(2), p(3), "True")
        Next
        Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX, sY, sZ, sMATERIALTYPE) VALUES (?, ?, ?, ?, ?, ?)", 900633, 900633, 500, 280, 18, 1)
        Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 900635, 900634, 900633, 3)
        Sql("INSERT INTO s3STOCKCOLOURS (SYSID, sSTOCKID, sCOLOURID) VALUES (?, ?, ?)", 900636, 900633, 900311)
        Sql("INSERT INTO s3STOCKLEVELS (SYSID, sSTOCKID, sCOLOURID, sCURRENT, sALLOCATED, sONORDER, sMAXLEVEL, sMINLEVEL) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", 900637, 900633, 900636, 0, 0, 0, 0, 0)
        Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900641, 900301, 1, Today.AddDays(-7).ToString("MM/dd/yyyy"), 3, 3, "LEG-6", "False")
        Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE) VALUES (?, ?, ?, ?)", 900641, 900641, 900311, Today.AddDays(-1).ToString("MM/dd/yyyy"))
        Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", 900641, 900641, 1, 1)
        Sql("INSERT INTO s3RANGES (SYSID, rRANGENAME, rOURCODE, rAVAILABLE) VALUES (?, ?, ?, ?)", 900638, "Classic", "CLS", "True")
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS, sRANGE) VALUES (?, ?, ?, ?, ?, ?)", 900641, 900641, 900634, 1, 900311, 900638)
        Dim f = Session.Find(Of frmManuCutList)(Open("Process Lists"))
        s.Boxes.Run(Sub() f.btRefresh.PerformClick())
        Dim row = f.lvOrders.Rows.Cast(Of DataGridViewRow)().Single(Function(r) Convert.ToString(r.Cells(2).Value) = "900641")
        f.lvOrders.ClearSelection()
        row.Selected = True
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btExplodeOrders.PerformClick())
        Assert.Equal({"Complete"}, s.Boxes.Said.Skip(n))
        Assert.Equal({"900311|900633|3"}, Rows("SELECT COLORID, PARTID, SUM(QTY) FROM s3ORDERBOM WHERE ORDERID = ? GROUP BY COLORID, PARTID", 900641))
        Assert.Equal({"4|True"}, Rows("SELECT ORDPROGRESS, ORDCUT FROM s3ORDERS WHERE SYSID = ?", 900641))
        Assert.DoesNotContain("900641", f.lvOrders.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(2).Value)))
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
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 900322, "14", "Worktops")
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?)", 900332, 900332, "WT3000", "Worktop 3m", 900322, "False")
        Dim f = Session.Find(Of frmWorktops1)(Open("Worktops"))
        s.Boxes.Run(Sub() f.TabControl1.SelectedTab = f.TabPage1)
        Dim add = Sub(length As String)
                      f.tbWorktop.Text = "WT3000" : f.tbSYSCODE.Text = "900332"
                      f.tbColor.Text = "White" : f.tbSYSCOL.Text = "900311"
                      f.tbAddLength.Text = length
                      s.Boxes.Run(Sub() f.btAdd.PerformClick())
                  End Sub
        Dim n = s.Boxes.Said.Count
        add("5")
        Assert.Equal({"You are trying to Add a Worktop Length greater than 4.1 metres. This cannot be done!"}, s.Boxes.Said.Skip(n))
        add("2.4")
        Assert.Equal(1, s.Boxes.Said.Count - n)
        Assert.Equal({"2.4", "White", "WT3000"}, {0, 1, 2}.Select(Function(i) f.lvOffCuts.Items(0).SubItems(i).Text))
    End Sub

    ' New Process List's Explode batches a picked order: the made-in parts of its units' bills of
    ' materials go into the parts to process, and the order is batched.
    <Fact>
    Public Sub NewProcessListExplodesAnOrderIntoItsParts()
        ' A wall unit made of two panels (as Stock Records keeps them, the panel stocked in White),
        ' a range, and an overdue normal order of one wall unit in that range.
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 900323, "2", "Panels")
        For Each p In {New Object() {900333, "PN500", "Panel 500", 900323}, New Object() {900334, "WU500", "Wall unit 500", 900321}}
            Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?)", p(0), p(0), p(1), p(2), p(3), "True")
        Next
        Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX, sY, sZ, sMATERIALTYPE) VALUES (?, ?, ?, ?, ?, ?)", 900333, 900333, 500, 300, 18, 1)
        Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY) VALUES (?, ?, ?, ?)", 900335, 900334, 900333, 2)
        Sql("INSERT INTO s3STOCKCOLOURS (SYSID, sSTOCKID, sCOLOURID) VALUES (?, ?, ?)", 900336, 900333, 900311)
        Sql("INSERT INTO s3STOCKLEVELS (SYSID, sSTOCKID, sCOLOURID, sCURRENT, sALLOCATED, sONORDER, sMAXLEVEL, sMINLEVEL) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", 900337, 900333, 900336, 0, 0, 0, 0, 0)
        Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900344, 900301, 1, Today.AddDays(-7).ToString("MM/dd/yyyy"), 3, 3, "LEG-4", "False")
        Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE) VALUES (?, ?, ?, ?)", 900344, 900344, 900311, Today.AddDays(-1).ToString("MM/dd/yyyy"))
        Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", 900344, 900344, 1, 1)
        Sql("INSERT INTO s3RANGES (SYSID, rRANGENAME, rOURCODE, rAVAILABLE) VALUES (?, ?, ?, ?)", 900338, "Shaker", "SHK", "True")
        Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS, sRANGE) VALUES (?, ?, ?, ?, ?, ?)", 900344, 900344, 900334, 1, 900311, 900338)
        Dim f = Session.Find(Of frmMachineProcessList)(Open("New Process List", "Process List"))
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        Dim row = Enumerable.Range(0, f.GVorders.RowCount).Single(Function(i) Convert.ToString(f.GVorders.GetRowCellValue(i, "Order No")) = "900344")
        f.GVorders.ClearSelection()
        f.GVorders.SelectRow(row)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnExplodeOrders.PerformClick())
        Assert.Equal({"Complete"}, s.Boxes.Said.Skip(n))
        Assert.Equal({"900311|900333|2"}, Rows("SELECT COLORID, PARTID, SUM(QTY) FROM s3ORDERBOM WHERE ORDERID = ? GROUP BY COLORID, PARTID", 900344))
        Assert.Equal({"4|True"}, Rows("SELECT ORDPROGRESS, ORDCUT FROM s3ORDERS WHERE SYSID = ?", 900344))
    End Sub

    ' New Process List sends the parts to process of a colour planned for the day (Process
    ' Planning's slot) to a machine as a new batch.
    <Fact>
    Public Sub NewProcessListSendsThePlannedColourToAMachine()
        ' A made-in door (as Stock Records keeps it), three of them to process for the batched
        ' order (as Explode writes them), and White planned in Monday's first slot of the Beam Saw.
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC) VALUES (?, ?, ?)", 900423, "3", "Doors")
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?)", 900433, 900433, "DR500", "Door 500", 900423, "True")
        Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX, sY, sZ, sMATERIALTYPE) VALUES (?, ?, ?, ?, ?, ?)", 900433, 900433, 500, 700, 18, 1)
        Sql("INSERT INTO s3ORDERBOM (COLORID, PARTID, QTY, ORDERID, RANGEID) VALUES (?, ?, ?, ?, ?)", 900311, 900433, 3, 900343, 0)
        Sql("INSERT INTO s3CUTPLAN (SYSID, COLOUR, DAYOFWEEK, PARTCAP, PARTCAPPERC, SAWNO, SLOTNO) VALUES (?, ?, ?, ?, ?, ?, ?)", 900439, 900311, 1, 100, 100, 900212, 1)
        Dim f = Session.Find(Of frmMachineProcessList)(Open("New Process List", "Process List"))
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        Assert.Equal("Gloss White", f.tbmon1.Text)
        s.Boxes.Run(Sub() f.cbi1.Checked = True)
        Dim row = Enumerable.Range(0, f.GVcutlist.RowCount).Single(Function(i) Convert.ToString(f.GVcutlist.GetRowCellValue(i, "PARTID")) = "900433")
        Assert.Equal("3", Convert.ToString(f.GVcutlist.GetRowCellValue(row, "QTY")))
        f.SawToSendDropDown.SelectedItem = "Panel Saw"
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.tbsendtosaw.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim sent = Rows("SELECT SAW, COLOUR, QTY, CUTSTATUS, BATCHNO FROM s3SAWLIST WHERE PART = ?", 900433)
        Assert.Equal("900211|900311|3|1", String.Join("|", sent.Single().Split("|"c).Take(4)))
        Assert.Contains("900343|" & sent.Single().Split("|"c)(4), Rows("SELECT ORDERID, BATCHNO FROM s3ORDERBATCH"))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE PARTID = ?", 900433))
    End Sub
End Class
