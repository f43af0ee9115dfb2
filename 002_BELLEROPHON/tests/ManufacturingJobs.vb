Imports System.Reflection

' Jobs of the Manufacturing group (see ../shared/notes/jobs.md), each opened by clicking its link as
' a user does; the trial hides the group, so the link is clicked on the navigation bar itself.
Public Class ManufacturingJobs
    Implements IClassFixture(Of HelpdeskSession)
    Private ReadOnly s As HelpdeskSession

    Private Shared seeded As frmBellerophon
    ' The batches the fixture sends: the Beam Saw's (order LEG-3) and the Panel Saw's (order LEG-4).
    Private Shared beamBatch, panelBatch As String
    Private Shared bomRow As Integer = 900900

    ' Once a session: stock types, a customer, a colour, a range, a made-in base unit of two panels
    ' and a door and a tall unit of three shelves (as Stock Records writes them), and four live
    ' orders of them (as Sales Orders writes them): a normal one past its amend period, a service one
    ' on order, and two normal ones that the screens below batch. Then, through the screens, what a
    ' user enters before the jobs: Machine Management's machine group (the default one) and its two
    ' saws, which make units of panels and doors; Process Planning's White in Monday's first slot of
    ' the Beam Saw; and Process Lists' batches: LEG-3 exploded and sent to the Beam Saw, LEG-4 to the
    ' Panel Saw.
    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
        If seeded Is s.Main Then Return
        seeded = s.Main
        For Each t In {New Object() {900321, "1", "Units"}, New Object() {900324, "2", "Panels"}, New Object() {900325, "3", "Doors"}}
            Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC, bINCINCAPACITY) VALUES (?, ?, ?, ?)", t(0), t(1), t(2), "True")
        Next
        Sql("INSERT INTO s3CUSTOMER (SYSID, CUSTOMERNO, NAME, ACCOUNTNO) VALUES (?, ?, ?, ?)", 900301, 1, "Acme Kitchens", "ACME01")
        Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION, cCOLOR, cAVAILABLE) VALUES (?, ?, ?, ?, ?, ?)", 900311, "White", "WH", "Gloss White", Drawing.Color.White.ToArgb(), "True")
        Sql("INSERT INTO s3RANGES (SYSID, rRANGENAME, rOURCODE, rAVAILABLE) VALUES (?, ?, ?, ?)", 900315, "Classic", "CLS", "True")
        Item(900331, "BU600", "Base unit 600", "Base unit 600mm", 900321)
        Item(900801, "PN600", "Panel 600", "Panel 600", 900324, 600, 720)
        Item(900802, "DR600", "Door 600", "Door 600", 900325, 597, 715)
        Item(900803, "SH500", "Shelf 500", "Shelf 500", 900324, 500, 280)
        Item(900804, "TU500", "Tall unit 500", "Tall unit 500", 900321)
        Bom(900331, 900801, 2)
        Bom(900331, 900802, 1)
        Bom(900804, 900803, 3)
        For Each o In {New Object() {900341, "1", "LEG-1", 14, 900331, 2}, New Object() {900342, "2", "LEG-2", 14, 900331, 2},
                       New Object() {900343, "1", "LEG-3", 14, 900331, 2}, New Object() {900344, "1", "LEG-4", -1, 900804, 1}}
            Order(CInt(o(0)), o(1), If(o(0) = 900342, 2, 3), CStr(o(2)), CInt(o(3)), CInt(o(4)), CInt(o(5)), If(o(0) > 900342, 900315, 0))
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
                WithDialog(Of frmMachinesPopUp)(Sub() type.Button.PerformClick(),
                                                Sub(d)
                                                    d.cboxType.SelectedValue = type.Code
                                                    d.BtnAdd.PerformClick()
                                                End Sub)
            Next
        Next

        Dim p = Session.Find(Of frmManuCutSched)(Open("Process Planning"))
        PlanSlot(p, "Beam Saw", p.tbMon1, p.tbMon1Perc, "100")

        beamBatch = ExplodeAndSend(900343, "Beam Saw")
        panelBatch = ExplodeAndSend(900344, "Panel Saw")
    End Sub

    ' A stock item as Stock Records writes it: its description, and its own row in its bill of
    ' materials; a part (given its sizes) also its structure, in the standard material, and its
    ' White colour and levels.
    Private Sub Item(ByVal id As Integer, ByVal code As String, ByVal shortDesc As String, ByVal desc As String, ByVal type As Integer, Optional ByVal x As Integer = 0, Optional ByVal y As Integer = 0)
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sDESCRIPTION, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?)", id, id, code, shortDesc, desc, type, "True")
        Bom(id, id, 1)
        If x = 0 Then Return
        Sql("INSERT INTO s3STOCKSTRUCTURE (SYSID, sSTOCKID, sX, sY, sZ, sMATERIALTYPE) VALUES (?, ?, ?, ?, ?, ?)", id, id, x, y, 18, 1)
        Sql("INSERT INTO s3STOCKCOLOURS (SYSID, sSTOCKID, sCOLOURID) VALUES (?, ?, ?)", id + 10, id, 900311)
        Sql("INSERT INTO s3STOCKLEVELS (SYSID, sSTOCKID, sCOLOURID, sCURRENT, sALLOCATED, sONORDER, sMAXLEVEL, sMINLEVEL) VALUES (?, ?, ?, 0, 0, 0, 0, 0)", id + 20, id, id + 10)
    End Sub

    ' A row of a bill of materials, as Stock Records writes it.
    Private Sub Bom(ByVal parent As Integer, ByVal child As Integer, ByVal qty As Integer)
        bomRow += 1
        Sql("INSERT INTO s3BILLOFMATERIALS (SYSID, bSTOCKID, bCHILD, bQTY, bHANDING) VALUES (?, ?, ?, ?, 0)", bomRow, parent, child, qty)
    End Sub

    ' A live order of one line, in White (and a range, where one is given), as Sales Orders writes
    ' it, due in the days given.
    Private Sub Order(ByVal id As Integer, ByVal orderType As String, ByVal progress As Integer, ByVal legacy As String, ByVal dueIn As Integer, ByVal item As Integer, ByVal qty As Integer, Optional ByVal range As Integer = 0)
        Sql("INSERT INTO s3ORDERS (SYSID, CUSTID, USERID, ORDDATE, ORDSTATUS, ORDPROGRESS, LEGACYNO, ORDCUT) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            id, 900301, 1, If(dueIn < 0, Today.AddDays(-7), Today).ToString("MM/dd/yyyy"), 3, progress, legacy, "False")
        Sql("INSERT INTO s3ORDERINFO (SYSID, sORDERID, sDEFCARC, sACTDATE, sREQDELDATE) VALUES (?, ?, ?, ?, ?)",
            id, id, 900311, Today.AddDays(dueIn).ToString("MM/dd/yyyy"), Today.AddDays(dueIn).ToString("MM/dd/yyyy"))
        Sql("INSERT INTO s3ORDERTYPE (SYSID, sORDID, sLEVEL1, sLEVEL3) VALUES (?, ?, ?, ?)", id, id, 1, orderType)
        If range = 0 Then
            Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS) VALUES (?, ?, ?, ?, ?)", id, id, item, qty, 900311)
        Else
            Sql("INSERT INTO s3ORDERDETAIL (SYSID, sORDERID, sITEM, sQTY, sCARCASS, sRANGE) VALUES (?, ?, ?, ?, ?, ?)", id, id, item, qty, 900311, range)
        End If
    End Sub

    ' Machine Management's pop-up (its Add Group or Add Machine button given) adds a group or a
    ' machine of a group.
    Private Sub AddInPopUp(ByVal button As DevExpress.XtraEditors.SimpleButton, ByVal name As String, ByVal group As String)
        WithDialog(Of frmMachineGroupPopUp)(Sub() button.PerformClick(),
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
        Assert.Equal({"4|2|900311|40"}, Rows("SELECT p.DAYOFWEEK, p.SLOTNO, p.COLOUR, p.PARTCAPPERC FROM s3CUTPLAN p JOIN agMACHINES m ON m.sSYSMACHINES = p.SAWNO WHERE RTRIM(m.sMNAME) = ?", "Panel Saw"))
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
        Assert.Empty(s.Saying(Sub() m.btProcessed.PerformClick()))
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

    ' Missing Parts lists the parts sent back in the last seven days; sending with no colour is refused.
    <Fact>
    Public Sub MissingPartsListsTheWeeksMissingParts()
        ' (as its Send writes a part sent back as damaged)
        Sql("INSERT INTO s3MISSINGLIST (COLORID, PARTID, QTY, BATCHNO, sUSER, sTIME, REASON, RANGEID) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
            900311, 900801, 1, beamBatch, 1, Now.AddHours(-1).ToString("MM/dd/yyyy HH:mm:ss"), "1", 0)
        Dim f = Session.Find(Of frmMillMiss)(Open("Missing Parts"))
        Assert.Equal(1, f.lvMissing.Items.Count)
        Assert.Equal("White", f.lvMissing.Items(0).Text)
        Assert.Equal({"1", "System Administrator", "Damaged", beamBatch}, {3, 7, 9, 10}.Select(Function(i) f.lvMissing.Items(0).SubItems(i).Text))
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
            Bom(CInt(p(0)), CInt(p(0)), 1)
        Next
        Sql("INSERT INTO s3STOCKROUTING (SYSID, sSTOCKID, sSTAGE, sTIME) VALUES (?, ?, ?, ?)", 900535, 900532, 900521, Now.ToString("MM/dd/yyyy HH:mm:ss"))
        Sql("INSERT INTO s3STOCKROUTING (SYSID, sSTOCKID, sSTAGE, sTIME) VALUES (?, ?, ?, ?)", 900536, 900533, 900522, Now.ToString("MM/dd/yyyy HH:mm:ss"))
        Bom(900534, 900532, 1)
        Bom(900534, 900533, 2)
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
            Bom(CInt(p(0)), CInt(p(0)), 1)
        Next
        Bom(900732, 900731, 1)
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
    ' materials go into the parts to process, and the order is batched and off the list; Send then
    ' puts the parts of the planned colour on a machine's list as a new batch, linked to the order.
    <Fact>
    Public Sub ProcessListsExplodesAnOrderAndSendsItsPartsToAMachine()
        ' An overdue normal order of one base unit (two panels and a door).
        Order(900641, "1", 3, "LEG-6", -1, 900331, 1, 900315)
        Dim said As List(Of String) = Nothing
        Dim batch = ExplodeAndSend(900641, "Panel Saw", said)
        Assert.Empty(said)
        Assert.Equal({"4|True"}, Rows("SELECT ORDPROGRESS, ORDCUT FROM s3ORDERS WHERE SYSID = ?", 900641))
        Assert.Equal({"900801|2|1", "900802|1|1"}, Rows("SELECT s.PART, s.QTY, s.CUTSTATUS FROM s3SAWLIST s JOIN agMACHINES m ON m.sSYSMACHINES = s.SAW WHERE s.BATCHNO = ? AND RTRIM(m.sMNAME) = ? ORDER BY 1", batch, "Panel Saw"))
        Assert.Equal({"900641"}, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", batch))
        Assert.Empty(Rows("SELECT PARTID FROM s3ORDERBOM WHERE ORDERID = ?", 900641))
        Dim f = Session.Find(Of frmManuCutList)(s.Main.xtcMain.SelectedTabPage)
        Assert.DoesNotContain("900641", f.lvOrders.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(2).Value)))
        Assert.Equal(0, f.lvCutList.Items.Count)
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
    ' materials go into the parts to process; Send then puts the parts of the colour planned for the
    ' day (Process Planning's slot) on a machine's list as a new batch, linked to the order.
    <Fact>
    Public Sub NewProcessListExplodesAnOrderAndSendsItsPartsToAMachine()
        ' An overdue normal order of one tall unit (three shelves).
        Order(900644, "1", 3, "LEG-8", -1, 900804, 1, 900315)
        Dim f = Session.Find(Of frmMachineProcessList)(Open("New Process List", "Process List"))
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        Dim row = Enumerable.Range(0, f.GVorders.RowCount).Single(Function(i) Convert.ToString(f.GVorders.GetRowCellValue(i, "Order No")) = "900644")
        f.GVorders.ClearSelection()
        f.GVorders.SelectRow(row)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnExplodeOrders.PerformClick())
        Assert.Equal({"Complete"}, s.Boxes.Said.Skip(n))
        Assert.Equal({"900311|900803|3"}, Rows("SELECT COLORID, PARTID, SUM(QTY) FROM s3ORDERBOM WHERE ORDERID = ? GROUP BY COLORID, PARTID", 900644))
        Assert.Equal({"4|True"}, Rows("SELECT ORDPROGRESS, ORDCUT FROM s3ORDERS WHERE SYSID = ?", 900644))
        s.Boxes.Run(Sub() f.btrefresh.PerformClick())
        Assert.Equal("Gloss White", f.tbmon1.Text)
        s.Boxes.Run(Sub() f.cbi1.Checked = True)
        Dim part = Enumerable.Range(0, f.GVcutlist.RowCount).Single(Function(i) Convert.ToString(f.GVcutlist.GetRowCellValue(i, "PARTID")) = "900803")
        Assert.Equal("3", Convert.ToString(f.GVcutlist.GetRowCellValue(part, "QTY")))
        Pick(f.SawToSendDropDown, "Panel Saw")
        n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.tbsendtosaw.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Dim sent = Rows("SELECT BATCHNO FROM s3SAWLIST s JOIN agMACHINES m ON m.sSYSMACHINES = s.SAW WHERE s.PART = ? AND s.QTY = 3 AND s.CUTSTATUS = 1 AND RTRIM(m.sMNAME) = ?", 900803, "Panel Saw").Except({panelBatch}).Single()
        Assert.Equal({"900644"}, Rows("SELECT DISTINCT ORDERID FROM s3ORDERBATCH WHERE BATCHNO = ?", sent))
        Assert.Empty(Rows("SELECT QTY FROM s3ORDERBOM WHERE ORDERID = ?", 900644))
    End Sub
End Class
