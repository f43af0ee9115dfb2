Imports System.Reflection

' Jobs of the Manufacturing group (see ../shared/notes/jobs.md), each opened by clicking its link as
' a user does; the trial hides the group, so the link is clicked on the navigation bar itself.
<Collection("Helpdesk")>
Public Class ManufacturingJobs
    Private ReadOnly s As HelpdeskSession

    Private Shared seeded As frmBellerophon

    ' What Machine Management writes for a machine group (the default one) and its two machines,
    ' once a session.
    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
        If seeded Is s.Main Then Return
        seeded = s.Main
        ' The full edition loads the order status and progress codes at login (SetCnstValues); the
        ' Helpdesk edition, whose menu has no Manufacturing, does not: load them as the full one does.
        GetType(frmBellerophon).GetMethod("SetCnstValues", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s.Main, Nothing)
        Sql("INSERT INTO agMACHINEGROUPS (sSYSMACHINEGROUPS, sGROUPNAME, sDEFAULTGROUP, sROUTINGCHOICE, sCAPACITYTOTAL) VALUES (?, ?, ?, ?, ?)",
            900201, "Cutting", "True", "Fewest jobs", 1000)
        For Each m In {New Object() {900211, "Panel Saw"}, New Object() {900212, "Beam Saw"}}
            Sql("INSERT INTO agMACHINES (sSYSMACHINES, sMNAME, sCAPACITY, sGROUPID, sWEEKCAPACITY, sALERTFLAG, sALERTLIMIT, CapMon, CapTue, CapWed, CapThur, CapFri, sUSEWEEKEND) " &
                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", m(0), m(1), "True", 900201, 500, "False", 0, 100, 100, 100, 100, 100, "False")
        Next
        ' A customer, a colour and a made-in unit (as Stock and Customers enter them), then three
        ' live orders of that unit as Sales Orders writes them: a normal and a service order on
        ' order, and a normal one batched onto the Beam Saw (its saw list rows, as batching writes them).
        Sql("INSERT INTO s3CUSTOMER (SYSID, CUSTOMERNO, NAME, ACCOUNTNO) VALUES (?, ?, ?, ?)", 900301, 1, "Acme Kitchens", "ACME01")
        Sql("INSERT INTO s3COLOURS (SYSID, cNAME, cCODE, cDESCRIPTION, cCOLOR, cAVAILABLE) VALUES (?, ?, ?, ?, ?, ?)", 900311, "White", "WH", "Gloss White", Drawing.Color.White.ToArgb(), "True")
        Sql("INSERT INTO s3STOCKTYPES (SYSID, sTYPECODE, sTYPEDESC, bINCINCAPACITY) VALUES (?, ?, ?, ?)", 900321, "1", "Units", "True")
        Sql("INSERT INTO s3STOCKDESCRIPTION (SYSID, sSTOCKID, sOURCODE, sSHORTDESC, sDESCRIPTION, sSTOCKTYPE, sMADEIN) VALUES (?, ?, ?, ?, ?, ?, ?)",
            900331, 900331, "BU600", "Base unit 600", "Base unit 600mm", 900321, "True")
        For Each o In {New Object() {900341, "1", "2", "LEG-1", "False"}, New Object() {900342, "2", "2", "LEG-2", "False"}, New Object() {900343, "1", "4", "LEG-3", "True"}}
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

    ' Machine Management adds machine groups and machines through its pop-up, as a user does; a
    ' group with no name is refused.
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

    ' Factory Orders lists the batched live order due within the dates asked for.
    <Fact>
    Public Sub FactoryOrdersListsTheBatchedOrder()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmFactOrders2)(Open("Factory Orders"))
        Assert.Equal(" Orders (0)", f.lblOrderCount.Text)
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal(" Orders (1)", f.lblOrderCount.Text)
        Assert.Equal("SO900343", f.lviewFactOrders.Items(0).Text)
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

    ' Quality Control lists the batches whose parts are all cut, none of them checked yet.
    <Fact>
    Public Sub QualityControlListsCutBatches()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmQualityControl)(Open("Quality Control"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal(1, f.gvBatches.RowCount)
        Assert.Equal({"900362", "3", "3", "0"}, {"Batch", "Tot Parts", "Not Checked", "Accepted"}.Select(Function(c) Convert.ToString(f.gvBatches.GetRowCellValue(0, c))))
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

    ' Factory Orders Shop Floor lists the batched live order due within the dates asked for.
    <Fact>
    Public Sub FactoryOrdersShopFloorListsTheBatchedOrder()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmFactOrders2SF)(Open("Factory Orders Shop Floor"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal(" Orders (1)", f.lblOrderCount.Text)
    End Sub

    ' Veneers, Mullions, Specials & Sprayshop lists the live normal orders due within the dates asked for.
    <Fact>
    Public Sub VeneersListsTheLiveOrders()
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmMulVan)(Open("Veneers, Mullions, Specials & Sprayshop", "Veneers,Mullions,Specials & Sprayshop"))
        f.dtpTo.Value = Today.AddDays(30)
        s.Boxes.Run(Sub() f.btnRefreshList.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal(" Orders (1)", f.lblOrderCount.Text)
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
End Class
