Imports System.Reflection

' Jobs of the Help Desk trial's menu (see ../shared/notes/jobs.md), each opened as a user opens it:
' the User Options, Reporting and Help Desk groups, the application menu and the main window's own
' (with System Options' screens where a job needs what they enter).
Public Class HelpdeskJobs
    Implements IClassFixture(Of HelpdeskSession)
    Private ReadOnly s As HelpdeskSession

    Public Sub New(ByVal s As HelpdeskSession)
        Me.s = s
    End Sub

    ' Opens a job afresh: its tab (the program keeps one of each) is closed first.
    Private Function OpenFresh(ByVal group As String, ByVal item As String) As DevExpress.XtraTab.XtraTabPage
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = item).ToList()
            p.Dispose()
        Next
        Dim page = s.Open(group, item)
        Assert.Equal(item, page.Text)
        Return page
    End Function

    Private Shared Sub Invoke(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ' The trial shows User Options (less My CRM Alerts, My Shortcuts, Help Me), Reporting (less Show
    ' Reports) and Help Desk with its Customers; the licence hides every other group.
    <Fact>
    Public Sub TrialShowsItsOwnGroupsAndItems()
        Dim shown = Function(t As Type) s.Main.nbcMain.Controls.OfType(Of Control)().Where(Function(c) c.GetType() Is t AndAlso c.Visible).Select(Function(c) c.Text).ToList()
        Assert.Equal({"User Options", "Reporting", "Help Desk"}, shown(GetType(Button)))
        Dim items = {"User Options", "Reporting", "Help Desk"}.SelectMany(Function(g)
                                                                              s.Boxes.Run(Sub() s.Main.nbcMain.Controls.OfType(Of Button)().Single(Function(b) b.Text = g).PerformClick())
                                                                              Return shown(GetType(LinkLabel))
                                                                          End Function)
        Assert.Equal({"My Customisation", "My System Alerts", "My User Interaction", "Report Creation Tool", "Help Desk", "Customers"}, items)
    End Sub

    ' My Customisation shows the user's default printers and saves the skin picked for the menus.
    <Fact>
    Public Sub MyCustomisationSavesThePickedSkin()
        Dim f = Session.Find(Of frmCustom)(OpenFresh("User Options", "My Customisation"))
        Assert.Equal("No default set.", f.txtDefLBLPrint.Text)
        f.cboxSysMainCol.SelectedItem = "Black"
        Assert.Equal("Black", CStr(s.Sql("SELECT SKINNAME FROM s3USERCUSTOM WHERE USERID = ?", s.Main.UserId).Fields("SKINNAME").Value))
        Assert.Equal("SkinNav:Black", s.Main.nbcMain.PaintStyleName)
    End Sub

    ' My System Alerts lists the unread messages the system sent the user, and puts them on its calendar.
    <Fact>
    Public Sub MySystemAlertsListsTheSystemsMessages()
        s.Sql("INSERT INTO s3USERMESSAGES (SYSID, USERSENTID, SENTTO, MESSAGE, mDate, mTime, bREAD) VALUES (?, ?, ?, ?, ?, ?, ?)",
            900001, 2, s.Main.UserId, "Backup finished", Today.ToString("MM/dd/yyyy"), "01/01/1900 09:30:00", "False")
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmSysAlerts)(OpenFresh("User Options", "My System Alerts"))
        Assert.Empty(s.Boxes.Said.Skip(n))   ' (the message goes on its calendar too, at its time)
        Assert.Equal(1, f.GridViewAlerts.RowCount)
        Assert.Equal("Backup finished", CStr(f.GridViewAlerts.GetRowCellValue(0, "Message")))
        Assert.Equal("System Alerts", CStr(f.GridViewAlerts.GetRowCellValue(0, "Msg From")).Trim())
    End Sub

    ' My User Interaction lists another user's message; clicking it shows it and marks it read.
    <Fact>
    Public Sub MyUserInteractionShowsAMessageAndMarksItRead()
        s.Sql("INSERT INTO s3USERMESSAGES (SYSID, USERSENTID, SENTTO, MESSAGE, mDate, mTime, bREAD) VALUES (?, ?, ?, ?, ?, ?, ?)",
            900002, s.Main.UserId, s.Main.UserId, "Lunch at one?", Today.ToString("MM/dd/yyyy"), "01/01/1900 11:00:00", "False")
        ' (the program keeps this tab for the session: once closed it does not open again)
        Dim f = Session.Find(Of frmUserInteraction)(s.Open("User Options", "My User Interaction"))
        s.Boxes.Run(Sub() f.btnRefresh.PerformClick())
        Assert.Equal("Messages from other users (1)", f.lblTitle.Text)
        Assert.Equal("System Administrator", CStr(f.grdMessages.Rows(0).Cells("From").Value))
        s.Boxes.Run(Sub() Invoke(f.grdMessages, "OnCellClick", New DataGridViewCellEventArgs(0, 0)))
        Assert.Equal("Lunch at one?", f.txtMessage.Text)
        Assert.True(CBool(s.Sql("SELECT bREAD FROM s3USERMESSAGES WHERE SYSID = ?", 900002).Fields("bREAD").Value))
    End Sub

    ' The application menu's User Options: My Internet opens one browser tab however often it is
    ' clicked; My Internet and My Interaction, their tabs closed by a double-click, open again.
    <Fact>
    Public Sub UserOptionsOpensATabOnceAndAgainOnceClosed()
        s.Boxes.Run(Sub() s.Main.bbiUserOptions.PerformClick())
        Dim m = Session.Find(Of myUserMenu)(s.Main.xtcMain.SelectedTabPage)
        Dim open = Function(text As String) m.tcUserMenu.TabPages.Cast(Of TabPage)().Count(Function(p) p.Text = text)
        s.Boxes.Run(Sub() Session.Click(m.btnInternet))
        s.Boxes.Run(Sub() Session.Click(m.btnInternet))
        Assert.Equal(1, open("My Internet"))
        For Each item In {Tuple.Create(m.btnInternet, "My Internet"), Tuple.Create(m.btnInteract, "My Interaction")}
            s.Boxes.Run(Sub() Session.Click(item.Item1))
            s.Boxes.Run(Sub() Session.Invoke(m.tcUserMenu, "OnDoubleClick", EventArgs.Empty))
            Assert.Equal(0, open(item.Item2))
            s.Boxes.Run(Sub() Session.Click(item.Item1))
            Assert.Equal(1, open(item.Item2))
        Next
    End Sub

    ' The Report Creation Tool offers the fields of agREPORTFIELDS to its formulas and totals.
    <Fact>
    Public Sub ReportCreationToolOffersTheReportFields()
        s.Sql("INSERT INTO agREPORTFIELDS (SYSREPORTFIELDS, sFRFIELD, sTABLE) VALUES (?, ?, ?)", 900003, "Job No", "agHELPDESKJOBS")
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        Dim fields = DirectCast(f.lookupFormulaField.Properties.DataSource, DataTable)
        Assert.Equal({"Job No"}, fields.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("sFRFIELD"))))
    End Sub

    ' The Report Creation Tool's toolbar button of that caption.
    Private Shared Function ToolButton(ByVal f As frmReports2, ByVal caption As String) As ToolStripItem
        Return Session.Find(Of ToolStrip)(f.designPanel).Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = caption)
    End Function

    ' Save As, the dialog answered as a user does (a name, then Save; Yes to overwrite); gives what
    ' the boxes said.
    Private Function SaveAs(ByVal f As frmReports2, ByVal name As String) As List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.OfType(Of frmReportDialog)().Where(Function(x) x.Visible).ToList()
                                   t.Stop()
                                   d.txtReport.Text = name
                                   s.Boxes.Run(Sub() d.bttnAction.PerformClick())
                               Next
                           End Sub
        t.Start()
        Try
            Return s.Saying(Sub() ToolButton(f, "Save As").PerformClick())
        Finally
            t.Stop()
        End Try
    End Function

    ' Report Creation Tool: New, then Save As with a name, keeps the new report's layout in agREPORTS;
    ' Save As over that name, Yes to overwrite, then keeps the layout as since edited (a label put on
    ' it) in its place.
    <Fact>
    Public Sub ReportCreationToolSavesANewReportAndOverIt()
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        s.Boxes.Run(Sub() ToolButton(f, "New").PerformClick())
        Dim said = SaveAs(f, "Open jobs")
        ' (the designer stand-in has no designer host, so the field list cannot be refreshed and
        ' says "There was an error refreshing the field list.")
        Dim refresh = "There was an error refreshing the field list."
        Assert.Equal({"Report Saved Successfully"}, said.Where(Function(x) x <> refresh))
        Assert.Equal("Open jobs", f.lblReportName.Text)
        Dim saved = Function() s.Sql("SELECT iREPORT FROM agREPORTS WHERE sFILENAME = ?", "Open jobs")
        Assert.False(saved().EOF OrElse IsDBNull(saved().Fields("iREPORT").Value))
        Dim detail As New DevExpress.XtraReports.UI.DetailBand With {.Name = "Detail"}
        detail.Controls.Add(New DevExpress.XtraReports.UI.XRLabel With {.Name = "lblWeek", .Text = "Week 12"})
        f.designPanel.Report.Bands.Add(detail)
        said = SaveAs(f, "Open jobs")
        Assert.Equal({"The File Open jobs already exists. Overwrite?", "Report Saved Successfully"}, said.Where(Function(x) x <> refresh))
        Dim rs = saved()
        Assert.Contains("Week 12", Text.Encoding.UTF8.GetString(DirectCast(rs.Fields("iREPORT").Value, Byte())))
        rs.MoveNext()
        Assert.True(rs.EOF)
    End Sub

    ' Report Creation Tool: after a Save As cancelled from the toolbar, the next command (Save As
    ' again, with a name) still saves.
    <Fact>
    Public Sub ReportCreationToolWorksAfterACancelledSaveAs()
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        s.Boxes.Run(Sub() ToolButton(f, "New").PerformClick())
        s.WithDialog(Of frmReportDialog)(Sub() ToolButton(f, "Save As").PerformClick(), Sub(d) d.bttnCancel.PerformClick())
        Assert.Contains("Report Saved Successfully", SaveAs(f, "Closed jobs"))
    End Sub

    ' Report Creation Tool: the formula of a new running total's evaluation (Running Totals, New,
    ' Evaluate by Formula), its condition keyed on the calculator (cell, keys, Save, Save); gives
    ' what the evaluation's box then shows, and what the boxes said.
    Private Function EvaluationFormula(ByVal ParamArray keys() As String) As Tuple(Of String, List(Of String))
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        s.Boxes.Run(Sub() ToolButton(f, "New").PerformClick())
        s.Boxes.Run(Sub() Session.Reveal(f.bttnNewTotal))
        s.Clicking(f.bttnNewTotal)
        f.comboTotEvalType.SelectedItem = "Formula"
        Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim n = s.Boxes.Said.Count
        s.WithDialog(Of frmReportFormula)(Sub() press.Invoke(f.bttnEditEval, {f.bttnEditEval.Properties.Buttons(0)}),
            Sub(d)
                Session.Invoke(Session.Find(Of DataGridView)(d.gridFormulaDetail), "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                Dim calc = Session.All(Of DevExpress.XtraEditors.SimpleButton)(d.PopupContainerControl1)
                For Each k In keys
                    calc.Single(Function(b) b.Text = k).PerformClick()
                Next
                d.bttnPopupSave.PerformClick()
                d.bttnSaveFormula.PerformClick()
            End Sub)
        Return Tuple.Create(f.bttnEditEval.Text, s.Boxes.Said.Skip(n).Where(Function(x) x <> "There was an error refreshing the field list.").ToList())
    End Function

    ' The Report Creation Tool's formula keeps a decimal as keyed, zeros after the point and all.
    <Fact>
    Public Sub ReportCreationToolKeepsTheZerosOfADecimal()
        Dim r = EvaluationFormula("1", ".", "0", "0", "5")
        Assert.Empty(r.Item2)
        Assert.Equal("1.005", r.Item1)
    End Sub

    ' The Report Creation Tool's formula dialog refuses a formula it cannot solve (a stray ")"), and
    ' the running total does not take it.
    <Fact>
    Public Sub ReportCreationToolRefusesAFormulaItCannotSolve()
        Dim r = EvaluationFormula("1", ")")
        Assert.Equal({"The formula is not valid."}, r.Item2)
        Assert.Equal("", r.Item1)
    End Sub

    ' Report Creation Tool: in a running total's evaluation formula, an else part made a formula of
    ' its own (an if statement with a condition, Save) shows that condition when opened again.
    <Fact>
    Public Sub ReportCreationToolShowsTheConditionsOfAnElseStatementOpenedAgain()
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        s.Boxes.Run(Sub() ToolButton(f, "New").PerformClick())
        s.Boxes.Run(Sub() Session.Reveal(f.bttnNewTotal))
        s.Clicking(f.bttnNewTotal)
        f.comboTotEvalType.SelectedItem = "Formula"
        Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' (the else part's formula opens in a dialog over the evaluation's own)
        Dim elseFormula = Sub(d As frmReportFormula, work As Action(Of frmReportFormula))
                              Dim t As New Timer With {.Interval = 100}
                              AddHandler t.Tick, Sub()
                                                     Dim e = Application.OpenForms.OfType(Of frmReportFormula)().FirstOrDefault(Function(x) x.Visible AndAlso x IsNot d)
                                                     If e Is Nothing Then Return
                                                     t.Stop()
                                                     work(e)
                                                 End Sub
                              t.Start()
                              press.Invoke(d.bttnEditFormula, {d.bttnEditFormula.Properties.Buttons(0)})
                              t.Stop()
                          End Sub
        Dim shown As New List(Of String)
        s.WithDialog(Of frmReportFormula)(Sub() press.Invoke(f.bttnEditEval, {f.bttnEditEval.Properties.Buttons(0)}),
            Sub(d)
                d.comboElseType.SelectedItem = "Formula"
                elseFormula(d, Sub(e)
                                   e.radiogroupFormula.SelectedIndex = 1
                                   Session.Click(e.bttnAddConditon)
                                   e.comboElseType.SelectedItem = "Defined Value"
                                   e.txtElseValue.Text = "0"
                                   Session.Click(e.bttnSaveFormula)
                               End Sub)
                elseFormula(d, Sub(e)
                                   shown.AddRange(Enumerable.Range(0, e.gridviewFormulaDetail.RowCount).Select(Function(i) CStr(e.gridviewFormulaDetail.GetRowCellValue(i, "Detail"))))
                                   Session.Click(e.bttnCancelFormula)
                               End Sub)
                Session.Click(d.bttnCancelFormula)
            End Sub)
        Assert.Equal({"If  Then "}, shown)
    End Sub

    ' The Report Creation Tool's Relationships tab, with the rows its tests add to the report tables
    ' taken out again afterwards.
    Private Sub WithRelations(ByVal work As Action(Of frmReportRelations))
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        s.Boxes.Run(Sub() f.tabcontrolReports.SelectedTabPage = f.tabpageRelationships)
        Try
            work(Session.Find(Of frmReportRelations)(f.tabpageRelationships))
        Finally
            For Each t In {"agREPORTFIELDSPARAM", "agREPORTFIELDSDET", "agREPORTLINKS"}
                s.Sql("DELETE FROM " & t)
            Next
            s.Sql("DELETE FROM agREPORTFIELDS WHERE sFRFIELD = ?", "Staff Name")
        End Try
    End Sub

    ' A report field on a table (Relationships, Report Fields: name, table, field, Add), focused.
    Private Sub AddStaffNameField(ByVal r As frmReportRelations)
        r.comboFieldTable.SelectedItem = "s3STAFF"
        r.comboFieldField.SelectedItem = "FORENAME"
        r.txtFrName.EditValue = "Staff Name"
        s.Clicking(r.bttnAddField)
        r.gridviewFields.FocusedRowHandle = RowOf(r.gridviewFields, "sFRFIELD", "Staff Name")
    End Sub

    ' Relationships: removing a link (Links, Remove, Yes) that a report field uses takes the link
    ' and the field's use of it away.
    <Fact>
    Public Sub ReportRelationsRemovesALinkAndTheFieldsUseOfIt()
        WithRelations(Sub(r)
                          s.Clicking(r.bttnAddLink)
                          r.comboTable1.SelectedItem = "agHELPDESKJOBS" : r.comboField1.SelectedItem = "iASSIGNEDTO"
                          r.comboTable2.SelectedItem = "s3STAFF" : r.comboField2.SelectedItem = "SYSID"
                          Assert.Empty(s.Clicking(r.bttnSaveLink))
                          AddStaffNameField(r)
                          r.gridviewAddLink.FocusedRowHandle = RowOf(r.gridviewAddLink, "Table 2", "agHELPDESKJOBS")
                          Assert.Empty(s.Clicking(r.bttnAddFieldLink))
                          Assert.Equal(1, r.gridviewFieldLinks.RowCount)
                          r.gridviewLinks.FocusedRowHandle = 0
                          Assert.Equal({"Remove the selected link?"}, s.Clicking(r.bttnRemoveLink))
                          Assert.Equal(0, r.gridviewLinks.RowCount)
                          Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM agREPORTLINKS"))
                          Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM agREPORTFIELDSDET"))
                      End Sub)
    End Sub

    ' Relationships: a report field's parameter entered a second time, the same in every part, is
    ' refused.
    <Fact>
    Public Sub ReportRelationsRefusesTheSameParameterTwice()
        WithRelations(Sub(r)
                          AddStaffNameField(r)
                          Session.Reveal(r.bttnAddParameter)
                          r.comboTableParam.SelectedItem = "s3STAFF"
                          r.comboFieldParam.SelectedItem = "FORENAME"
                          r.comboOperationParam.SelectedItem = "Equal To"
                          r.txtValParam.EditValue = "Ann"
                          Assert.Empty(s.Clicking(r.bttnAddParameter))
                          r.comboTableParam.SelectedItem = "s3STAFF"
                          r.comboFieldParam.SelectedItem = "FORENAME"
                          r.txtValParam.EditValue = "Ann"
                          Assert.Equal({"Parameter already exists."}, s.Clicking(r.bttnAddParameter))
                          Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM agREPORTFIELDSPARAM"))
                      End Sub)
    End Sub

    ' Relationships: links that a report field uses, removed one after the other (Links, Remove,
    ' Yes), leave none of the removal's reads open, so the second takes no more connections to the
    ' server than the first.
    <Fact>
    Public Sub ReportRelationsRemovesLinksWithNoReadLeftOpen()
        WithRelations(Sub(r)
                          For Each field In {"iASSIGNEDTO", "iREQUESTFROM"}
                              s.Clicking(r.bttnAddLink)
                              r.comboTable1.SelectedItem = "agHELPDESKJOBS" : r.comboField1.SelectedItem = field
                              r.comboTable2.SelectedItem = "s3STAFF" : r.comboField2.SelectedItem = "SYSID"
                              Assert.Empty(s.Clicking(r.bttnSaveLink))
                          Next
                          AddStaffNameField(r)
                          For Each field In {"iASSIGNEDTO", "iREQUESTFROM"}
                              r.gridviewAddLink.FocusedRowHandle = RowOf(r.gridviewAddLink, "Field 2", field)
                              Assert.Empty(s.Clicking(r.bttnAddFieldLink))
                          Next
                          Dim connections As New List(Of String)
                          For Each link In {1, 2}
                              r.gridviewLinks.FocusedRowHandle = 0
                              Assert.Equal({"Remove the selected link?"}, s.Clicking(r.bttnRemoveLink))
                              connections.Add(s.Scalar("SELECT COUNT(*) FROM pg_stat_activity WHERE datname = current_database()"))
                          Next
                          Assert.Equal(0, r.gridviewLinks.RowCount)
                          Assert.Equal(connections(0), connections(1))
                      End Sub)
    End Sub

    ' Report Creation Tool, a sub-report's source (the report picker its property opens): a static
    ' value whose name and value hold a comma (Defined Value "1,5"), OK, shows the same type and
    ' value when the picker opens again.
    <Fact>
    Public Sub ReportCreationToolKeepsACommaInASubReportsStaticValue()
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        s.Boxes.Run(Sub() ToolButton(f, "New").PerformClick())
        Assert.Contains("Report Saved Successfully", SaveAs(f, "Rates"))
        s.Sql("INSERT INTO agREPORTSTATIC (SYSREPORTSTATIC, sNAME, SYSREPORTS) SELECT 900011, ?, SYSREPORTS FROM agREPORTS WHERE sFILENAME = ?", "Rate, net", "Rates")
        Dim caller As New frmReports2.ReportSourceRepxEditor
        Dim picker As frmReportsSub = Nothing
        For Each pass In {1, 2}
            picker = New frmReportsSub With {.myDad = s.Main, .myMum = f, .myCaller = caller}
            s.WithDialog(Of frmReportsSub)(Sub() picker.ShowDialog(),
                Sub(d)
                    If pass = 2 Then
                        Session.Click(d.bttnCancel)
                        Return
                    End If
                    d.gridViewReports.FocusedRowHandle = RowOf(d.gridViewReports, "sFILENAME", "Rates")
                    d.gridviewStatic.SetRowCellValue(0, "Value Type", "Defined Value")
                    d.gridviewStatic.SetRowCellValue(0, "Value", "1,5")
                    Session.Click(d.bttnOK)
                End Sub)
        Next
        Assert.Equal({"Defined Value", "1,5"}, {"Value Type", "Value"}.Select(Function(c) Convert.ToString(picker.gridviewStatic.GetRowCellValue(0, c))))
    End Sub

    ' The names of the reports kept in agREPORTS.
    Private Function ReportNames() As List(Of String)
        Dim names As New List(Of String)
        Dim rs = s.Sql("SELECT sFILENAME FROM agREPORTS")
        Do Until rs.EOF
            names.Add(CStr(rs.Fields("sFILENAME").Value))
            rs.MoveNext()
        Loop
        Return names
    End Function

    ' Report Creation Tool: new reports saved under these names (the last one stays open), then
    ' the Report Maintenance tab with its grid sorted by report name.
    Private Function MaintenanceSortedBy(ByVal order As DevExpress.Data.ColumnSortOrder, ByVal ParamArray names() As String) As frmReports2
        Dim f As frmReports2 = Nothing
        For Each name In names
            f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
            s.Boxes.Run(Sub() ToolButton(f, "New").PerformClick())
            Assert.Contains("Report Saved Successfully", SaveAs(f, name))
        Next
        s.Boxes.Run(Sub() f.tabcontrolReports.SelectedTabPage = f.tabpageReportMaintenance)
        f.gridviewReportsMaint.Columns("sFILENAME").SortOrder = order
        Return f
    End Function

    ' Report Maintenance, its grid sorted Z to A: Remove (Yes) takes away the focused report only.
    <Fact>
    Public Sub ReportMaintenanceRemovesTheFocusedReportOfASortedGrid()
        Dim f = MaintenanceSortedBy(DevExpress.Data.ColumnSortOrder.Descending, "Xray jobs", "Zulu jobs", "Yankee jobs")
        f.gridviewReportsMaint.FocusedRowHandle = RowOf(f.gridviewReportsMaint, "sFILENAME", "Zulu jobs")
        Assert.Equal({"Permamently remove the selected report?"}, s.Saying(Sub() f.bttnRemoveReport.PerformClick()))
        Dim names = ReportNames()
        Assert.DoesNotContain("Zulu jobs", names)
        Assert.Contains("Xray jobs", names)
        Assert.Contains("Yankee jobs", names)
    End Sub

    ' Report Maintenance, its grid sorted A to Z: a name typed in Rename goes to the focused report.
    <Fact>
    Public Sub ReportMaintenanceRenamesTheFocusedReportOfASortedGrid()
        Dim f = MaintenanceSortedBy(DevExpress.Data.ColumnSortOrder.Ascending, "Bravo jobs", "Alpha jobs", "Charlie jobs")
        f.gridviewReportsMaint.FocusedRowHandle = RowOf(f.gridviewReportsMaint, "sFILENAME", "Alpha jobs")
        f.bttnEditRenameReport.Text = "Delta jobs"
        Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Empty(s.Saying(Sub() press.Invoke(f.bttnEditRenameReport, {f.bttnEditRenameReport.Properties.Buttons(0)})))
        Dim names = ReportNames()
        Assert.DoesNotContain("Alpha jobs", names)
        Assert.Contains("Delta jobs", names)
        Assert.Contains("Bravo jobs", names)
    End Sub

    ' Report Creation Tool: a new calculated formula typed as "(12" with the point key pressed by
    ' mistake, then ")", reads "(12)".
    <Fact>
    Public Sub ReportCreationToolDropsAPendingPointBeforeABracket()
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        s.Boxes.Run(Sub() ToolButton(f, "New").PerformClick())
        s.Boxes.Run(Sub() f.tabcontrolReports.SelectedTabPage = f.tabpageReportEdit)
        s.Boxes.Run(Sub() f.tabControlEdit.SelectedTabPage = f.tabPageFormulae)
        f.txtNewFormula.Text = "Margin"
        s.Boxes.Run(Sub() f.bttnNewFormula.PerformClick())
        ' (a double click on the formula's detail row opens its calculator)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() Invoke(f.gridviewFormulaDetail, "CellDoubleClicked", New DataGridViewCellEventArgs(0, 0)))
        For Each key In {f.bttnCalcLBracket, f.bttnCalc1, f.bttnCalc2, f.bttnCalcPoint, f.bttnCalcRBracket}
            s.Boxes.Run(Sub() key.PerformClick())
        Next
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("(12)", f.txtCalc.Text)
    End Sub

    ' Report Creation Tool: a running total (Count of a field) evaluated on a change of that field
    ' keeps the field when the report is saved.
    <Fact>
    Public Sub ReportCreationToolSavesTheEvaluationFieldOfARunningTotal()
        s.Sql("INSERT INTO agREPORTFIELDS (SYSREPORTFIELDS, sACTFIELD, sFRFIELD, sTABLE) VALUES (?, ?, ?, ?)", 900005, "iASSIGNEDTO", "Assigned To", "agHELPDESKJOBS")
        ' (the field is taken out again at the end: ReportCreationToolOffersTheReportFields expects its own field alone)
        Try
            Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
            s.Boxes.Run(Sub() ToolButton(f, "New").PerformClick())
            s.Boxes.Run(Sub() f.tabcontrolReports.SelectedTabPage = f.tabpageReportEdit)
            s.Boxes.Run(Sub() f.tabControlEdit.SelectedTabPage = f.XtraTabPage2)
            s.Boxes.Run(Sub() f.bttnNewTotal.PerformClick())
            f.comboboxTotalType.SelectedItem = "Count"
            f.radiogroupTotal.SelectedIndex = 0
            Dim fields = DirectCast(f.lookupTotal.Properties.DataSource, DataTable).Rows.Cast(Of DataRow)().ToList()
            f.lookupTotal.ItemIndex = fields.FindIndex(Function(r) CStr(r("sFRFIELD")) = "Assigned To")
            f.comboTotEvalType.SelectedItem = "Change Of Field"
            f.lookupFieldTotEval.ItemIndex = f.lookupTotal.ItemIndex
            s.Boxes.Run(Sub() f.bttnAddTotal.PerformClick())
            Assert.Contains("Report Saved Successfully", SaveAs(f, "Jobs per engineer"))
            Dim rs = s.Sql("SELECT t.sEVALTYPE, t.sEVALFIELDNAME FROM agREPORTTOTALS t JOIN agREPORTS r ON t.iREPORTID = r.SYSREPORTS WHERE r.sFILENAME = ?", "Jobs per engineer")
            Assert.Equal("Change Of Field", CStr(rs.Fields("sEVALTYPE").Value))
            Assert.Equal("iASSIGNEDTO", Convert.ToString(rs.Fields("sEVALFIELDNAME").Value))
        Finally
            s.Sql("DELETE FROM agREPORTFIELDS WHERE SYSREPORTFIELDS = ?", 900005)
        End Try
    End Sub

    ' Report Creation Tool: a selection condition edited (a second value added) and saved stays one
    ' condition in the list.
    <Fact>
    Public Sub ReportCreationToolEditsASelectionInPlace()
        s.Sql("INSERT INTO agREPORTFIELDS (SYSREPORTFIELDS, sACTFIELD, sFRFIELD, sTABLE) VALUES (?, ?, ?, ?)", 900011, "iTYPE", "Job Type", "agHELPDESKJOBS")
        Try
            Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
            Dim view = DirectCast(f.gridSelection.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim addValue = Sub(v As String)
                               f.bttnAddOp.Text = v
                               press.Invoke(f.bttnAddOp, {f.bttnAddOp.Properties.Buttons(0)})
                           End Sub
            s.Boxes.Run(Sub()
                            ToolButton(f, "New").PerformClick()
                            f.tabcontrolReports.SelectedTabPage = f.tabpageReportEdit
                            f.tabControlEdit.SelectedTabPage = f.XtraTabPage1
                        End Sub)
            Dim said = s.Saying(Sub()
                                    f.bttnAddSelection.PerformClick()
                                    f.lookupFieldSubject.Text = "Job Type"
                                    f.comboOperation.Text = "Equal To"
                                    addValue("5")
                                    f.bttnSaveSelection.PerformClick()
                                    view.FocusedRowHandle = 0
                                    f.bttnEditSelection.PerformClick()
                                    addValue("7")
                                    f.bttnSaveSelection.PerformClick()
                                End Sub)
            ' (the designer stand-in has no designer host, so the field list cannot be refreshed)
            Assert.Empty(said.Where(Function(x) x <> "There was an error refreshing the field list."))
            Assert.Equal(1, view.RowCount)
            Assert.Equal("Job Type", CStr(view.GetRowCellValue(0, "Field")))
        Finally
            s.Sql("DELETE FROM agREPORTFIELDS WHERE SYSREPORTFIELDS = ?", 900011)
        End Try
    End Sub

    ' Report Creation Tool: a number typed on the formula calculator as 1 . 0 5 is kept as 1.05, as
    ' the formula shows when opened again.
    <Fact>
    Public Sub ReportCreationToolKeepsADecimalTypedInAFormula()
        Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
        Dim typed As String = Nothing
        s.Boxes.Run(Sub()
                        ToolButton(f, "New").PerformClick()
                        f.tabcontrolReports.SelectedTabPage = f.tabpageReportEdit
                        f.tabControlEdit.SelectedTabPage = f.tabPageFormulae
                    End Sub)
        Dim said = s.Saying(Sub()
                                f.txtNewFormula.Text = "Rate"
                                f.radiogroupFormula.SelectedIndex = 0
                                f.bttnNewFormula.PerformClick()
                                ' (a double click on the formula's row opens the calculator)
                                Dim rows = Session.Find(Of DataGridView)(f.gridFormulaDetail)
                                Dim detail = rows.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.Tag Is f.gridviewFormulaDetail.Columns("Detail")).Index
                                Invoke(rows, "OnCellDoubleClick", New DataGridViewCellEventArgs(detail, 0))
                                For Each b In {f.bttnCalc1, f.bttnCalcPoint, f.bttnCalc0, f.bttnCalc5}
                                    b.PerformClick()
                                Next
                                typed = f.txtCalc.Text
                                f.bttnSaveFormula.PerformClick()
                                f.gridviewFormulae.FocusedRowHandle = 0
                                f.bttnFormulaEdit.PerformClick()
                            End Sub)
        Assert.Empty(said.Where(Function(x) x <> "There was an error refreshing the field list."))
        Assert.Equal("1.05", typed)
        Assert.Equal("1.05", f.txtCalc.Text)
    End Sub

    ' Report Creation Tool: a formula that adds to itself (Tally, 1, then edited to 1 + Tally), on a
    ' report with a running total of a field, is still saved after the report is previewed.
    <Fact>
    Public Sub ReportCreationToolKeepsAFormulaOfItselfAfterAPreview()
        s.Sql("INSERT INTO agREPORTFIELDS (SYSREPORTFIELDS, sACTFIELD, sFRFIELD, sTABLE) VALUES (?, ?, ?, ?)", 900091, "iASSIGNEDTO", "Engineer", "agHELPDESKJOBS")
        s.Sql("INSERT INTO agHELPDESKJOBS (SYSHELPDESKJOBS, iJOBNO, iASSIGNEDTO) VALUES (990911, 990911, 7)")
        Try
            Dim f = Session.Find(Of frmReports2)(OpenFresh("Reporting", "Report Creation Tool"))
            s.Boxes.Run(Sub()
                            ToolButton(f, "New").PerformClick()
                            f.tabcontrolReports.SelectedTabPage = f.tabpageReportEdit
                            f.tabControlEdit.SelectedTabPage = f.XtraTabPage2
                            f.bttnNewTotal.PerformClick()
                        End Sub)
            f.comboboxTotalType.SelectedItem = "Count"
            f.radiogroupTotal.SelectedIndex = 0
            Dim fields = DirectCast(f.lookupTotal.Properties.DataSource, DataTable).Rows.Cast(Of DataRow)().ToList()
            f.lookupTotal.ItemIndex = fields.FindIndex(Function(r) CStr(r("sFRFIELD")) = "Engineer")
            Dim typed As String = Nothing
            Dim said = s.Saying(Sub()
                                    f.bttnAddTotal.PerformClick()
                                    f.tabControlEdit.SelectedTabPage = f.tabPageFormulae
                                    f.txtNewFormula.Text = "Tally"
                                    f.radiogroupFormula.SelectedIndex = 0
                                    f.bttnNewFormula.PerformClick()
                                    ' (a double click on the formula's row opens the calculator)
                                    Dim rows = Session.Find(Of DataGridView)(f.gridFormulaDetail)
                                    Dim detail = rows.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) c.Tag Is f.gridviewFormulaDetail.Columns("Detail")).Index
                                    Invoke(rows, "OnCellDoubleClick", New DataGridViewCellEventArgs(detail, 0))
                                    f.bttnCalc1.PerformClick()
                                    f.bttnSaveFormula.PerformClick()
                                    f.gridviewFormulae.FocusedRowHandle = 0
                                    f.bttnFormulaEdit.PerformClick()
                                    Invoke(rows, "OnCellDoubleClick", New DataGridViewCellEventArgs(detail, 0))
                                    f.bttnCalcPlus.PerformClick()
                                    f.comboCalcFormulae.SelectedIndex = 0
                                    Session.Invoke(Session.Find(Of ComboBox)(f.comboCalcFormulae), "OnDropDownClosed", EventArgs.Empty)
                                    typed = f.txtCalc.Text
                                    f.bttnSaveFormula.PerformClick()
                                End Sub)
            Assert.Empty(said.Where(Function(x) x <> "There was an error refreshing the field list."))
            Assert.Equal("1+Tally", typed)
            Assert.Contains("Report Saved Successfully", SaveAs(f, "Tally of jobs"))
            ' (the preview, read on a thread of its own, is waited for until it ends or says something;
            ' its progress timer divides by the count of records, which the thread first has to read)
            Dim n = s.Boxes.Said.Count
            Dim enabled = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Enabled).ToList()
            s.Boxes.Run(Sub()
                            f.designPanel.SelectedTabIndex = 1
                            Threading.Thread.Sleep(2000)
                            Dim until = DateTime.Now.AddSeconds(30)
                            While f.barBttnThread.Enabled AndAlso s.Boxes.Said.Count = n AndAlso DateTime.Now < until
                                Application.DoEvents()
                            End While
                            f.designPanel.SelectedTabIndex = 0
                        End Sub)
            ' (Mono leaves disabled the windows that a box shown by the preview's thread disabled)
            enabled.ForEach(Sub(x) x.Enabled = True)
            Assert.Contains("Report Saved Successfully", SaveAs(f, "Tally of jobs"))
            Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM agREPORTFORMULAE m JOIN agREPORTS r ON m.iREPORTID = r.SYSREPORTS WHERE r.sFILENAME = ?", "Tally of jobs"))
        Finally
            s.Sql("DELETE FROM agHELPDESKJOBS WHERE SYSHELPDESKJOBS = 990911")
            s.Sql("DELETE FROM agREPORTFIELDS WHERE SYSREPORTFIELDS = ?", 900091)
        End Try
    End Sub

    ' The row of a grid whose column holds text.
    Private Shared Function RowOf(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal column As String, ByVal text As String) As Integer
        Return Enumerable.Range(0, view.RowCount).Single(Function(i) CStr(view.GetRowCellValue(i, column)) = text)
    End Function

    ' Report Store (System Options, which the trial hides) imports a report file (Import New Report,
    ' its file dialog), makes a report group, and gives the group the report and the user; Show
    ' Reports (hidden by the trial too; opened behind the gate by its link) then runs it from Group
    ' Reports with the date pickers and a customer type, and it is exported from the viewer to a file.
    <Fact>
    Public Sub ShowReportsRunsAndExportsAnImportedReport()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "HelpdeskJobs " & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim report = IO.Path.Combine(folder, "Jobs by type.rpt")
        IO.File.WriteAllText(report, "Jobs by type")
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiRepStore.PerformClick())
        Dim store = Session.Find(Of frmReportStore1)(m.xtcSystem.SelectedTabPage)
        Assert.Empty(s.WithFile("Please Select a New Report to Import", report, Sub() store.btnImportNewRep.PerformClick()))
        IO.File.Delete(report)   ' (the folder stays: Mono's file dialog opens next in the last folder used, and loops in one that is gone)
        Dim id = CInt(store.gvReports.GetRowCellValue(RowOf(store.gvReports, "Report Name", "Jobs by type"), "ID"))
        Assert.Equal("Jobs by type", Text.Encoding.ASCII.GetString(DirectCast(s.Sql("SELECT rREPORT FROM s3REPORTSTORE WHERE SYSID = ?", id).Fields(0).Value, Byte())))
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() store.xtcReports.SelectedTabPage = store.xtpRepGroups)
        store.btnCreateGroup.Text = "Help Desk"
        Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() press.Invoke(store.btnCreateGroup, {store.btnCreateGroup.Properties.Buttons(0)}))
        store.gvReportGroups.FocusedRowHandle = RowOf(store.gvReportGroups, "Group Name", "Help Desk")
        store.gvUsers.SetRowCellValue(RowOf(store.gvUsers, "Name", "System Administrator"), "Tick", True)
        s.Boxes.Run(Sub() store.btnAssignUsersToGroup.PerformClick())
        s.Boxes.Run(Sub() store.XtraTabControl1.SelectedTabPage = store.XtraTabPage2)
        store.gvReports.SetRowCellValue(RowOf(store.gvReports, "Report Name", "Jobs by type"), "Tick", True)
        s.Boxes.Run(Sub() store.btnAssignRepsToGroup.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))

        Dim link = s.Main.nbcMain.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup)().Single(Function(g) g.Caption = "Reporting").ItemLinks.
            Cast(Of DevExpress.XtraNavBar.NavBarItemLink)().Single(Function(l) l.Caption = "Show Reports")
        n = s.Boxes.Said.Count
        Dim onClicked = GetType(DevExpress.XtraNavBar.NavBarControl).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() onClicked.Invoke(s.Main.nbcMain, {link}))
        Dim f = Session.Find(Of frmShowReports)(s.Main.xtcMain.SelectedTabPage)
        f.xtcReports.SelectedTabPage = f.XtraTabPage2
        f.XtraTabControl1.SelectedTabPage = f.xtpGroupReps
        f.gvGroupReports.FocusedRowHandle = 0
        Assert.Equal("Jobs by type", CStr(f.gvGroupReports.GetRowCellValue(0, "Report Name")))
        f.chkbUsePickers.Checked = True
        f.dtpFrom.DateTime = #3/1/2024#
        f.cboxCustType.Text = "TRADE"
        s.Boxes.Run(Sub() f.btnRunReport.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal("Jobs by type", f.xtcReports.SelectedTabPage.Text)
        Dim viewer = Session.Find(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)(f.xtcReports.SelectedTabPage)
        Assert.Equal({"@START=03/01/2024", "@TYPE=TRADE"}, viewer.ParameterFieldInfo.Cast(Of CrystalDecisions.Shared.ParameterField)().
            Where(Function(p) p.Name <> "@END").Select(Function(p) p.Name & "=" & CStr(p.CurrentValues(0).Value)))
        Assert.Equal("1", CStr(s.Sql("SELECT iRUNCOUNT FROM s3REPORTSTORE WHERE SYSID = ?", id).Fields("iRUNCOUNT").Value))
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "Jobs by type " & Guid.NewGuid().ToString("N") & ".pdf")
        DirectCast(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, file)
        Try
            Assert.Contains("(Parameter @TYPE = TRADE) Tj", IO.File.ReadAllText(file))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    ' Show Reports runs an entry of My Reports whose report has since gone from the store (the list
    ' keeps the entry, with no name): the screen says there is no such report.
    <Fact>
    Public Sub ShowReportsRunsAMyReportsEntryWhoseReportIsGone()
        s.Sql("INSERT INTO agREPORTSTOREUSERREPS (SYSREPORTSTOREUSERREPS, iUSERID, SYSREPORTSTOREREPORTS) VALUES (?, ?, ?)", 990491, s.Main.UserId, 990492)
        Dim f = Session.Find(Of frmShowReports)(s.OpenFresh("Reporting", "Show Reports"))
        f.xtcReports.SelectedTabPage = f.XtraTabPage2
        f.XtraTabControl1.SelectedTabPage = f.xtpMyReps
        f.gvMyReports.FocusedRowHandle = RowOf(f.gvMyReports, "ID", "990491")
        Assert.Contains("The Report that is being requested " & vbNewLine & "''" & vbNewLine & " does not exist.", s.Saying(Sub() f.btnRunReport.PerformClick()))
    End Sub

    ' Report Store gives a report group the ticked reports: with one of them in the group already,
    ' the other is added and unticked, and only the one left ticked is said to be not added.
    <Fact>
    Public Sub ReportStoreUnticksTheReportsItAddsToAGroup()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "HelpdeskJobs " & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiRepStore.PerformClick())
        Dim store = Session.Find(Of frmReportStore1)(m.xtcSystem.SelectedTabPage)
        For Each name In {"Open jobs", "Closed jobs"}
            Dim report = IO.Path.Combine(folder, name & ".rpt")
            IO.File.WriteAllText(report, name)
            Assert.Empty(s.WithFile("Please Select a New Report to Import", report, Sub() store.btnImportNewRep.PerformClick()))
            IO.File.Delete(report)
        Next
        s.Boxes.Run(Sub() store.xtcReports.SelectedTabPage = store.xtpRepGroups)
        store.btnCreateGroup.Text = "Job reports"
        Dim press = GetType(DevExpress.XtraEditors.ButtonEdit).GetMethod("PressButton", BindingFlags.NonPublic Or BindingFlags.Instance)
        s.Boxes.Run(Sub() press.Invoke(store.btnCreateGroup, {store.btnCreateGroup.Properties.Buttons(0)}))
        store.gvReportGroups.FocusedRowHandle = RowOf(store.gvReportGroups, "Group Name", "Job reports")
        s.Boxes.Run(Sub() store.XtraTabControl1.SelectedTabPage = store.XtraTabPage2)
        store.gvReports.SetRowCellValue(RowOf(store.gvReports, "Report Name", "Open jobs"), "Tick", True)
        Assert.Empty(s.Saying(Sub() store.btnAssignRepsToGroup.PerformClick()))
        store.gvReports.SetRowCellValue(RowOf(store.gvReports, "Report Name", "Open jobs"), "Tick", True)
        store.gvReports.SetRowCellValue(RowOf(store.gvReports, "Report Name", "Closed jobs"), "Tick", True)
        Assert.Equal({"The remaining ticked reports were not added as they are already assigned to the group or they are classified as 'System Reports'."},
                     s.Saying(Sub() store.btnAssignRepsToGroup.PerformClick()))
        Assert.False(CBool(store.gvReports.GetRowCellValue(RowOf(store.gvReports, "Report Name", "Closed jobs"), "Tick")))
        Assert.True(CBool(store.gvReports.GetRowCellValue(RowOf(store.gvReports, "Report Name", "Open jobs"), "Tick")))
        Assert.Equal(2, store.gvRepsInGroup.RowCount)
    End Sub

    ' Help Desk logs a new job as the user fills it in (New, the boxes, Add): the job is saved and
    ' listed; with no mail server set up the program says the emails could not be sent.
    <Fact>
    Public Sub HelpDeskLogsANewJob()
        Dim page = OpenFresh("Help Desk", "Help Desk")
        Dim cs = Session.Find(Of frmCustServ)(page)
        Dim jobs = Session.Find(Of frmCustServJobs)(page)
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(1))
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        jobs.radiogroupRequest.SelectedIndex = 0
        jobs.comboboxRequest.SelectedItem = "System Administrator"
        jobs.comboboxAssigned.SelectedItem = "System Administrator"
        jobs.comboboxPriority.SelectedItem = "HIGH"
        jobs.txtJobDesc.Text = "Printer jammed"
        jobs.memoNotes.Text = "Paper stuck in tray 2"
        ' (a reminder ticked with no date is refused, then unticked)
        jobs.chkRemind.Checked = True
        Assert.Equal({"The 'Remind Date' is not filled in. Please check."}, s.Saying(Sub() cs.barbttnNew.PerformClick()))
        jobs.chkRemind.Checked = False
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.Equal("New", cs.barbttnNew.Caption)
        Assert.All(s.Boxes.Said.Skip(n), Sub(m) Assert.StartsWith("Error sending", m))
        Dim rs = s.Sql("SELECT j.sDESC, j.sNOTES, j.iASSIGNEDTO, p.sPRIORITY, t.sSTATUS FROM agHELPDESKJOBS j JOIN agHELPDESKPRIORITY p ON p.SYSHELPDESKPRIORITY = j.iPRIORITY JOIN agHELPDESKSTATUS t ON t.SYSHELPDESKSTATUS = j.iSTATUS")
        Assert.Equal({"Printer jammed", "Paper stuck in tray 2", "1", "HIGH", "OPEN"}, Enumerable.Range(0, 5).Select(Function(i) CStr(rs.Fields(i).Value)))
        Assert.Equal(1, jobs.gridviewJobs.RowCount)
        Assert.Equal("Printer jammed", CStr(jobs.gridviewJobs.GetRowCellValue(0, "Job Desc")))
    End Sub

    ' A customer saved on Help Desk > Customers as a user saves one (New, every box, the first item
    ' of each list, Save New, Yes), with what its lists need entered once on System Options: a sales
    ' outlet (Sales Outlets) and a credit and a manager code (Lookup Maintenance). Gives its number.
    Private Function NewCustomer(ByVal name As String, ByVal address As String) As Integer
        If CInt(s.Sql("SELECT COUNT(*) FROM s3SALESOUTLETS").Fields(0).Value) = 0 Then
            Dim m = s.SysMenu()
            s.Boxes.Run(Sub() m.bbiSalesOutlets.PerformClick())
            Dim outlets = Session.Find(Of frmSalesOutlets)(m.xtcSystem.SelectedTabPage)
            outlets.txtOutletNo.Text = "1" : outlets.txtAccNo.Text = "DESK" : outlets.txtOutletName.Text = "Service Desk" : outlets.txtCredLimit.Text = "500"
            outlets.cboxStatus.Text = "OK" : outlets.cboxType.Text = "System" : outlets.cboxDivision.Text = "System"
            outlets.txtAdd1.Text = "1 Market St" : outlets.txtTelNo.Text = "0123"
            s.Boxes.Run(Sub() Session.Click(outlets.btnAddNew))
            s.Boxes.Run(Sub() m.bbiLUMaint.PerformClick())
            Dim lookups = Session.Find(Of frmLUMaint)(m.xtcSystem.SelectedTabPage)
            For Each row In {({"Credit Codes", "cCODE", "30D"}), ({"Manager Codes", "mSTAFFCODE", "AB"})}
                lookups.GridViewTables.FocusedRowHandle = RowOf(lookups.GridViewTables, "Table", row(0))
                s.Boxes.Run(Sub() Session.Click(lookups.btnAddNew))
                lookups.GridViewTableDetails.SetRowCellValue(lookups.GridViewTableDetails.RowCount - 1, row(1), row(2))
                s.Boxes.Run(Sub() Session.Click(lookups.btnSaveNew))
            Next
        End If
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "Customers").ToList()
            p.Dispose()
        Next
        Dim f = Session.Find(Of frmCusts)(s.Open("Help Desk", "Customers"))
        s.KeyCustomer(f, name, address)
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() f.btnSave.PerformClick())
        Assert.Equal({"Are you sure you want to Save the New Customer Details?", "New Customer Details Saved."}, s.Boxes.Said.Skip(n))
        Return CInt(f.txtCustNo.Text)
    End Function

    ' The row of a Help Desk job in the jobs grid, by its description.
    Private Shared Function JobRow(ByVal jobs As frmCustServJobs, ByVal desc As String) As Integer
        Return Enumerable.Range(0, jobs.gridviewJobs.RowCount).Where(Function(i) CStr(jobs.gridviewJobs.GetRowCellValue(i, "Job Desc")) = desc).DefaultIfEmpty(-1).First()
    End Function

    ' Bob Brown, a second user of the department, entered as a user enters him (once): a division and a
    ' customer type (System Options > Divisions/Customer Types), Bob on Staff/Users (Save New) with a
    ' user of his own (Create User, Save User), then added to the department on the Help Desk's
    ' Maintenance page (Add User). Gives his staff SYSID.
    Private Function SecondUser() As Integer
        Dim bob = Function() s.Sql("SELECT h.iSTAFFSYSID FROM agHELPDESKUSERS h JOIN s3STAFF st ON st.SYSID = h.iSTAFFSYSID WHERE st.SURNAME = ?", "Brown")
        If Not bob().EOF Then Return CInt(bob().Fields(0).Value)
        Dim m = s.SysMenu()
        s.Boxes.Run(Sub() m.bbiDivisions.PerformClick())
        Dim types = Session.Find(Of frmCustTypes)(m.xtcSystem.SelectedTabPage)
        types.txtDivName.Text = "Service"
        types.txtDivCode.Text = "SV"
        s.Boxes.Run(Sub() Session.Click(types.btnAddNewDiv))
        types.txtCustName.Text = "Contract"
        types.txtCustCode.Text = "CT"
        types.cboxCustDivision.SelectedItem = "Service"
        s.Boxes.Run(Sub() Session.Click(types.btnAddNewCust))
        s.Boxes.Run(Sub() m.bbiStaff.PerformClick())
        Dim staff = Session.Find(Of frmStaffAndUser)(m.xtcSystem.SelectedTabPage)
        s.Boxes.Run(Sub() Session.Click(staff.btnClear))
        staff.txtForename.Text = "Bob"
        staff.txtSurname.Text = "Brown"
        staff.cboxDivision.SelectedItem = "Service"
        staff.cboxDept.SelectedItem = "Administration"
        s.Boxes.Run(Sub() Session.Click(staff.btnSaveNewStaff))
        s.Boxes.Run(Sub() staff.bbiCreateUser.PerformClick())
        staff.txtPassword.Text = "bob"
        staff.cboxAccess.SelectedItem = "1"
        staff.cboxCustType.SelectedItem = "Contract"
        s.Boxes.Run(Sub() Session.Click(staff.btnSaveUser))
        Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(4))
        Dim maint = DirectCast(cs.tbMain.TabPages(4).Controls(0), frmCustServAdmin)
        s.Boxes.Run(Sub() maint.XtraTabControl1.SelectedTabPage = maint.tabpageDeptMaint)
        maint.GridView1.FocusedRowHandle = RowOf(maint.GridView1, "Surname", "Brown")
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() maint.bttnAddUser.PerformClick())
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Contains("Bob Brown", Enumerable.Range(0, maint.gvDeptUsers.RowCount).Select(Function(i) CStr(maint.gvDeptUsers.GetRowCellValue(i, "Name"))))
        Return CInt(bob().Fields(0).Value)
    End Function

    ' Help Desk: a job logged for a customer (once without an assignee, which Add refuses), later
    ' given to another user of the department with a new status, then completed: Update, the
    ' boxes, Save Changes, OK. The completed job gets its close date and leaves the list.
    <Fact>
    Public Sub HelpDeskAssignsMovesOnAndClosesACustomersJob()
        Dim bob = SecondUser()
        Dim bolt = NewCustomer("Bolt Ltd", "2 Mill Rd")
        Dim anvil = NewCustomer("Anvil Ltd", "3 Forge Ln")
        Dim page = OpenFresh("Help Desk", "Help Desk")
        Dim cs = Session.Find(Of frmCustServ)(page)
        Dim jobs = Session.Find(Of frmCustServJobs)(page)
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(1))
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        jobs.radiogroupRequest.SelectedIndex = 1
        jobs.lookupNo.EditValue = bolt
        Assert.Equal("Bolt Ltd", jobs.lookupName.Text)
        jobs.comboboxPriority.SelectedItem = "MEDIUM"
        jobs.txtJobDesc.Text = "Boiler leaking"
        jobs.memoNotes.Text = "Under the stairs"
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.Equal({"The 'Assigned To' is not filled in. Please check."}, s.Boxes.Said.Skip(n))
        Assert.Equal("Add", cs.barbttnNew.Caption)
        jobs.comboboxAssigned.SelectedItem = "System Administrator"
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.Equal("New", cs.barbttnNew.Caption)
        Dim saved = Function(column As String) s.Sql("SELECT " & column & " AS v FROM agHELPDESKJOBS WHERE sDESC = ?", "Boiler leaking").Fields("v").Value
        Assert.Equal({"Customer", CStr(bolt)}, {CStr(saved("sREQTYPE")), CStr(saved("iREQUESTFROM"))})

        ' later, from Help Desk opened again: assign it to Bob and mark it being actioned
        page = OpenFresh("Help Desk", "Help Desk")
        cs = Session.Find(Of frmCustServ)(page)
        jobs = Session.Find(Of frmCustServJobs)(page)
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(1))
        jobs.gridviewJobs.FocusedRowHandle = JobRow(jobs, "Boiler leaking")
        s.Boxes.Run(Sub() cs.barbttnUpdate.PerformClick())
        Assert.Equal("Save Changes", cs.barbttnNew.Caption)
        ' (while it is edited the other pages stay shut: a click on the Scheduler's tab leaves the job
        ' showing, and Save Changes saves it)
        Dim schedTab = Session.Find(Of ToolStrip)(cs.tbMain).Items.Cast(Of ToolStripItem)().Single(Function(t) t.Text = cs.tpSched.Text)
        If schedTab.Enabled Then s.Boxes.Run(Sub() schedTab.PerformClick())
        Assert.Same(cs.tpJobs, cs.tbMain.SelectedTabPage)
        jobs.comboboxAssigned.SelectedItem = "Bob Brown"
        jobs.comboboxStatus.SelectedItem = "BEING ACTIONED"
        n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        ' (with no mail server nor help desk address set up, the emails are not sent)
        Assert.Equal({"Save Changes To Job?", "Error sending Confirmation email to Bolt Ltd.", "Error sending Assignment email to Bob Brown."},
                     s.Boxes.Said.Skip(n).Select(Function(x) x.Split({Environment.NewLine}, StringSplitOptions.None)(0)))
        Assert.Equal("New", cs.barbttnNew.Caption)
        Assert.Equal(bob, CInt(saved("iASSIGNEDTO")))
        Assert.Equal("BEING ACTIONED", CStr(s.Sql("SELECT sSTATUS FROM agHELPDESKSTATUS WHERE SYSHELPDESKSTATUS = ?", CStr(saved("iSTATUS"))).Fields("sSTATUS").Value))
        Assert.Contains("Changed the ASSIGNED TO from SYSTEM ADMINISTRATOR to Bob Brown", CStr(saved("sNOTES")), StringComparison.OrdinalIgnoreCase)

        ' close it, for the customer it turned out to be
        jobs.gridviewJobs.FocusedRowHandle = JobRow(jobs, "Boiler leaking")
        s.Boxes.Run(Sub() cs.barbttnUpdate.PerformClick())
        jobs.lookupNo.EditValue = anvil
        jobs.comboboxStatus.SelectedItem = "COMPLETED"
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.Equal(Today, CDate(saved("DCLOSEDATE")).Date)
        Assert.Equal({"Customer", CStr(anvil)}, {CStr(saved("sREQTYPE")), CStr(saved("iREQUESTFROM"))})
        Assert.Equal(-1, JobRow(jobs, "Boiler leaking"))
    End Sub

    ' Help Desk: a new job's estimated date follows the SLA days of the sub type chosen, here the
    ' second of a main type's two (Maintenance page: Add Type, its sub types; SLA Targets: 1 day at
    ' every level for Laptop, 10 for Desktop), when the priority is chosen after the sub type.
    <Fact>
    Public Sub HelpDeskEstDateFollowsTheChosenSubTypesDays()
        Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
        Try
            s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(4))
            Dim maint = DirectCast(cs.tbMain.TabPages(4).Controls(0), frmCustServAdmin)
            maint.txtNewType.Text = "Hardware"
            maint.listFormat.SelectedItem = "Single Selection"
            s.Boxes.Run(Sub() Session.Click(maint.bttnAddNewType))
            maint.gridviewTypes.FocusedRowHandle = RowOf(maint.gridviewTypes, "sDESC", "Hardware")
            For Each subType In {"Laptop", "Desktop"}
                maint.bttnEditAddSub.Text = subType
                s.Boxes.Run(Sub() Session.Invoke(maint.bttnEditAddSub, "OnKeyUp", New KeyEventArgs(Keys.Enter)))
            Next
            s.Boxes.Run(Sub() maint.XtraTabControl1.SelectedTabPage = maint.tpageSLA)
            maint.GVpriority.FocusedRowHandle = RowOf(maint.GVpriority, "sDESC", "Hardware")
            For Each target In {({"Laptop", "1"}), ({"Desktop", "10"})}
                maint.GVsubTypes.FocusedRowHandle = RowOf(maint.GVsubTypes, "sDESC", target(0))
                For Each box In {maint.txtVlow, maint.txtLow, maint.txtMed, maint.txtHigh, maint.txtVhigh, maint.txtUrgent}
                    box.Text = target(1)
                Next
                Assert.Empty(s.Saying(Sub() Session.Click(maint.BtnSaveDays)))
            Next
            Assert.Equal("2", s.Scalar("SELECT COUNT(*) FROM agHELPDESKMAINTENANCE WHERE iHIGH IS NOT NULL"))
            ' (the main type drives the estimated date: no screen sets that)
            s.Sql("UPDATE agHELPDESKMAIN SET bDEFAULT = 'True' WHERE sDESC = ?", "Hardware")

            Dim page = OpenFresh("Help Desk", "Help Desk")
            cs = Session.Find(Of frmCustServ)(page)
            Dim jobs = Session.Find(Of frmCustServJobs)(page)
            s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(1))
            s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
            Dim hardware = jobs.pnlSingleType.Controls.OfType(Of DevExpress.XtraEditors.ComboBoxEdit)().Single(Function(c) c.Name = "comboboxHardware")
            s.Boxes.Run(Sub() hardware.SelectedItem = "Desktop")
            Assert.Empty(s.Saying(Sub() jobs.comboboxPriority.SelectedItem = "HIGH"))
            ' (10 weekdays on, not Laptop's 1)
            Assert.True(jobs.comboboxEstDate.DateTime >= Today.AddDays(10), jobs.comboboxEstDate.DateTime.ToString())
        Finally
            For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "Help Desk").ToList()
                p.Dispose()
            Next
            s.Sql("DELETE FROM agHELPDESKMAINTENANCE WHERE iASSOCIATEDITEM IN (SELECT SYSHELPDESKSUB FROM agHELPDESKSUB WHERE iMAINID IN (SELECT SYSHELPDESKMAIN FROM agHELPDESKMAIN WHERE sDESC = ?))", "Hardware")
            s.Sql("DELETE FROM agHELPDESKSUB WHERE iMAINID IN (SELECT SYSHELPDESKMAIN FROM agHELPDESKMAIN WHERE sDESC = ?)", "Hardware")
            s.Sql("DELETE FROM agHELPDESKMAIN WHERE sDESC = ?", "Hardware")
        End Try
    End Sub

    ' The System Administrator may change the estimated completion dates: Change Est Date ticked
    ' for them on the Help Desk's Maintenance page (department users), Save (once).
    Private Sub AllowEstDates()
        If CBool(s.Sql("SELECT COUNT(*) FROM agHELPDESKUSERS WHERE iUSERID = ? AND bCHGESTCOMPDATES = 'True'", s.Main.UserId).Fields(0).Value) Then Return
        Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(4))
        Dim maint = DirectCast(cs.tbMain.TabPages(4).Controls(0), frmCustServAdmin)
        s.Boxes.Run(Sub() maint.XtraTabControl1.SelectedTabPage = maint.tabpageDeptMaint)
        maint.gvDeptUsers.SetRowCellValue(RowOf(maint.gvDeptUsers, "Name", "System Administrator"), "Change Est Date", True)
        s.Boxes.Run(Sub() Session.Click(maint.btnSaveUserChanges))
    End Sub

    ' Help Desk logs a staff job as HelpDeskLogsANewJob does (New, the boxes, Add), due in days;
    ' gives its job number.
    Private Function LogJob(ByVal desc As String, ByVal priority As String, ByVal assignee As String, ByVal days As Integer) As Integer
        AllowEstDates()
        Dim page = OpenFresh("Help Desk", "Help Desk")
        Dim cs = Session.Find(Of frmCustServ)(page)
        Dim jobs = Session.Find(Of frmCustServJobs)(page)
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(1))
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.True(jobs.comboboxEstDate.Enabled)
        jobs.radiogroupRequest.SelectedIndex = 0
        jobs.comboboxRequest.SelectedItem = "System Administrator"
        jobs.comboboxAssigned.SelectedItem = assignee
        jobs.comboboxPriority.SelectedItem = priority
        jobs.comboboxEstDate.DateTime = Today.AddDays(days)
        jobs.txtJobDesc.Text = desc
        s.Boxes.Run(Sub() cs.barbttnNew.PerformClick())
        Assert.Equal("New", cs.barbttnNew.Caption)
        Return CInt(s.Sql("SELECT iJOBNO FROM agHELPDESKJOBS WHERE sDESC = ?", desc).Fields(0).Value)
    End Function

    ' Help Desk's schedule shows the department's open jobs on their completion dates; the ribbon's
    ' SLA filter (Filter Jobs) narrows it to the urgent job, and Clear Filters shows both again.
    <Fact>
    Public Sub HelpDeskScheduleFollowsTheRibbonFilters()
        Dim server = "Job " & LogJob("Server down", "URGENT", "System Administrator", 2) & ": Server down"
        Dim mouse = "Job " & LogJob("New mouse", "LOW", "System Administrator", 2) & ": New mouse"
        Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(2))
        Dim sched = DirectCast(cs.tbMain.TabPages(2).Controls(0), frmCustServScheduler)
        Dim shown = Function() sched.SchedulerStorage1.Appointments.Items.Select(Function(a) a.Subject).Where(Function(t) t = server OrElse t = mouse).OrderBy(Function(t) t.Substring(t.IndexOf(":"))).ToList()
        Assert.Equal({mouse, server}, shown())
        Assert.Equal(Today.AddDays(2), sched.SchedulerStorage1.Appointments.Items.First(Function(a) a.Subject = server).Start)
        cs.comboBoxRibbonPriority.EditValue = "URGENT"
        s.Boxes.Run(Sub() cs.bttnFilterJobs.PerformClick())
        Assert.Equal({server}, shown())
        s.Boxes.Run(Sub() cs.bttnClearFilters.PerformClick())
        Assert.Equal({mouse, server}, shown())
    End Sub

    ' Customer Services > Log Scheduler: the mouse released over the calendar itself (not a day's
    ' box) selects nothing and raises no error.
    <Fact>
    Public Sub LogSchedulerTakesAReleaseOutsideTheBoxes()
        Dim f = Session.Find(Of frmCustServSched)(s.OpenBehindGate("Customer Services", "Log Scheduler"))
        Dim selected = f.CustServSched.SelectedDate
        Assert.Empty(s.Saying(Sub() Session.Invoke(f.CustServSched, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))))
        Assert.Equal(selected, f.CustServSched.SelectedDate)
    End Sub

    ' Log Scheduler moved on a week (the right-hand 1 Week button): a click on the first day's box
    ' selects the first day now shown.
    <Fact>
    Public Sub LogSchedulerSelectsTheDayShownAfterAWeekOn()
        Dim f = Session.Find(Of frmCustServSched)(s.OpenBehindGate("Customer Services", "Log Scheduler"))
        Assert.Empty(s.Saying(Sub() f.btnFWeek.PerformClick()))
        Dim box = f.CustServSched.Controls.Find("b1", True).Single()
        Assert.Empty(s.Saying(Sub() Session.Invoke(box, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))))
        Assert.Equal(f.CustServSched.dStartDate, f.CustServSched.SelectedDate)
    End Sub

    ' Help Desk's Management page counts each user's jobs for the period: here two more of Bob's,
    ' logged on Help Desk, one still open and past its date, one completed today on time (Update,
    ' COMPLETED, Save Changes).
    <Fact>
    Public Sub HelpDeskManagementCountsEachUsersJobs()
        SecondUser()
        Dim cols = {"Total Open Jobs", "New Jobs This Period", "Total Open Overdue Jobs", "Closed Jobs This Period", "Closed Late This Period"}
        Dim counts = Function()
                         Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
                         Dim n = s.Boxes.Said.Count
                         s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(3))
                         Assert.Empty(s.Boxes.Said.Skip(n))
                         Dim m = DirectCast(cs.tbMain.TabPages(3).Controls(0), frmCustServManagement)
                         Dim row = RowOf(m.GridView1, "Name", "Bob Brown")
                         Return cols.Select(Function(c) CInt(m.GridView1.GetRowCellValue(row, c))).ToList()
                     End Function
        Dim before = counts()
        LogJob("Bob's late job", "LOW", "Bob Brown", -1)
        LogJob("Bob's done job", "LOW", "Bob Brown", 5)
        Dim page = OpenFresh("Help Desk", "Help Desk")
        Dim cs2 = Session.Find(Of frmCustServ)(page)
        Dim jobs = Session.Find(Of frmCustServJobs)(page)
        s.Boxes.Run(Sub() cs2.tbMain.SelectedTabPage = cs2.tbMain.TabPages(1))
        jobs.gridviewJobs.FocusedRowHandle = JobRow(jobs, "Bob's done job")
        s.Boxes.Run(Sub() cs2.barbttnUpdate.PerformClick())
        jobs.comboboxStatus.SelectedItem = "COMPLETED"
        s.Boxes.Run(Sub() cs2.barbttnNew.PerformClick())
        Dim after = counts()
        Assert.Equal({1, 2, 1, 1, 0}, Enumerable.Range(0, cols.Length).Select(Function(i) after(i) - before(i)))
    End Sub

    ' Help Desk's Maintenance page: a job status added (Add Status, its name, Update, Confirm) is
    ' saved once however often Update is pressed; on SLA Targets, with no type to set them for,
    ' Save and Cancel leave the six days unsaved.
    <Fact>
    Public Sub HelpDeskMaintenanceSavesAJobStatusOnce()
        Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
        s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(4))
        Dim maint = DirectCast(cs.tbMain.TabPages(4).Controls(0), frmCustServAdmin)
        s.Boxes.Run(Sub() maint.XtraTabControl1.SelectedTabPage = maint.tPageJobStatus)
        s.Boxes.Run(Sub() Session.Click(maint.btnAddStatus))
        maint.grdViewJobStatus.SetRowCellValue(maint.grdViewJobStatus.RowCount - 1, "Status", "ON HOLD")
        Assert.Equal({"Confirm you want to save to your changes?"}, s.Saying(Sub() Session.Click(maint.btnUpdateStatus)))
        Assert.Equal({"Confirm you want to save to your changes?"}, s.Saying(Sub() Session.Click(maint.btnUpdateStatus)))
        Assert.Equal("1", s.Scalar("SELECT COUNT(*) FROM agHELPDESKSTATUS WHERE sSTATUS = ?", "ON HOLD"))

        s.Boxes.Run(Sub() maint.XtraTabControl1.SelectedTabPage = maint.tpageSLA)
        Assert.Equal(0, maint.GVsubTypes.RowCount)
        For Each box In {maint.txtVlow, maint.txtLow, maint.txtMed, maint.txtHigh, maint.txtVhigh, maint.txtUrgent}
            box.Text = "2"
        Next
        Assert.Empty(s.Saying(Sub() Session.Click(maint.BtnSaveDays)))
        Assert.Empty(s.Saying(Sub() Session.Click(maint.BtnCancelDays)))
        Assert.Equal("", maint.txtVlow.Text)
        Assert.Equal("0", s.Scalar("SELECT COUNT(*) FROM agHELPDESKMAINTENANCE WHERE iURGENT IS NOT NULL"))
    End Sub

    ' Help Desk's other pages (Scheduler, Management, Maintenance, Summary) open without an error.
    <Fact>
    Public Sub HelpDeskPagesOpen()
        Dim cs = Session.Find(Of frmCustServ)(OpenFresh("Help Desk", "Help Desk"))
        Dim n = s.Boxes.Said.Count
        For Each i In {2, 3, 4, 0}
            s.Boxes.Run(Sub() cs.tbMain.SelectedTabPage = cs.tbMain.TabPages(i))
            Assert.Same(cs.tbMain.TabPages(i), cs.tbMain.SelectedTabPage)
        Next
        Assert.IsType(Of frmCustServManagement)(cs.tbMain.TabPages(3).Controls(0))
        Assert.Empty(s.Boxes.Said.Skip(n))
    End Sub

    ' Customers, opened again once its tab is closed (here after a customer is saved on it), shows the
    ' first customer (the lowest number) with its address, and the number of customers.
    <Fact>
    Public Sub CustomersShowsTheFirstCustomer()
        NewCustomer("Acme Ltd", "1 High St")
        Dim first = s.Sql("SELECT c.NAME, a.ADDRESS1 FROM s3CUSTOMER c JOIN s3CUSTOMERADDRESSES a ON a.CUSTOMERID = c.SYSID WHERE c.CUSTOMERNO = (SELECT MIN(CUSTOMERNO) FROM s3CUSTOMER)")
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "Customers").ToList()
            p.Dispose()
        Next
        Dim n = s.Boxes.Said.Count
        Dim f = Session.Find(Of frmCusts)(s.Open("Help Desk", "Customers"))
        Assert.Empty(s.Boxes.Said.Skip(n))
        Assert.Equal({CStr(first.Fields(0).Value), CStr(first.Fields(1).Value)}, {f.txtCustName.Text, f.txtAdd1.Text})
        Assert.Equal("Customer Records (" & CStr(s.Sql("SELECT COUNT(*) AS n FROM s3CUSTOMER").Fields("n").Value) & ")", f.lblCustCount.Text)
    End Sub

    ' System Options opens as a tab with the trial's own items (the licence hides the others), and
    ' each item opens its screen in a tab of the menu.
    <Fact>
    Public Sub SystemOptionsOpensEachOfItsScreens()
        For Each p In s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(t) t.Text = "System Options").ToList()
            p.Dispose()
        Next
        s.Boxes.Run(Sub() s.Main.bbiSystemOptions.PerformClick())
        Assert.Equal("System Options", s.Main.xtcMain.SelectedTabPage.Text)
        Dim m = Session.Find(Of mySysMenu)(s.Main.xtcMain.SelectedTabPage)
        Dim items = m.RibbonPage1.Groups.Cast(Of DevExpress.XtraBars.Ribbon.RibbonPageGroup)().Where(Function(g) g.Visible).
            SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraBars.BarItemLink)()).Select(Function(l) l.Item).
            Where(Function(i) i.Visibility <> DevExpress.XtraBars.BarItemVisibility.Never).ToList()
        Assert.Equal({"Staff/Users", "User/Group Security", "Currency Maint.", "Divisions/Customer Types", "Sales Outlets",
                      "Company Information", "Lookup Maintenance", "System Keys"}, items.Select(Function(i) i.Caption))
        Dim n = s.Boxes.Said.Count
        Dim opened = items.Select(Function(i)
                                      s.Boxes.Run(Sub() i.PerformClick())
                                      Return m.xtcSystem.SelectedTabPage.Text
                                  End Function).ToList()
        Assert.Equal({"Staff and Users", "User and Group Security", "Currency Maint.", "Divisions/Customer Types", "Sales Outlets",
                      "Company Information", "Lookup Maintenance", "System Keys"}, opened)
        Assert.Empty(s.Boxes.Said.Skip(n))
    End Sub

    ' The menu's Close Current, Close All But Current and Close All Main Tabs close the tabs they
    ' name and keep the Welcome tab.
    <Fact>
    Public Sub MenuClosesTabs()
        Dim titles = Function() s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)().Select(Function(t) t.Text).ToList()
        Dim welcome = s.Main.xtpWelcome.Text
        s.Boxes.Run(Sub() s.Main.bbiCloseAllTab.PerformClick())
        s.Open("User Options", "My Customisation")
        s.Open("Reporting", "Report Creation Tool")
        s.Boxes.Run(Sub() s.Main.bbiCloseCurTab.PerformClick())
        Assert.Equal({welcome, "My Customisation"}, titles())
        s.Open("User Options", "My System Alerts")
        s.Main.xtcMain.SelectedTabPage = s.Main.xtcMain.TabPages(1)
        s.Boxes.Run(Sub() s.Main.bbiCloseAllButCurTab.PerformClick())
        Assert.Equal({welcome, "My Customisation"}, titles())
        s.Open("User Options", "My System Alerts")
        s.Boxes.Run(Sub() s.Main.bbiCloseAllTab.PerformClick())
        Assert.Equal({welcome}, titles())
        Assert.Equal("My Customisation", s.Open("User Options", "My Customisation").Text)
    End Sub

    ' Toggle Show Help turns the help on and off for the user, kept in s3USER.
    <Fact>
    Public Sub ToggleShowHelpSavesTheUsersChoice()
        Dim saved = Function() CBool(s.Sql("SELECT showhelp FROM s3USER WHERE SYSID = ?", s.Main.UserId).Fields("showhelp").Value)
        s.Boxes.Run(Sub() s.Main.BarCheckItem1.PerformClick())
        Assert.True(s.Main.BarCheckItem1.Checked AndAlso s3GBCode.cnstShowHelp AndAlso saved())
        s.Boxes.Run(Sub() s.Main.BarCheckItem1.PerformClick())
        Assert.False(s.Main.BarCheckItem1.Checked OrElse s3GBCode.cnstShowHelp OrElse saved())
    End Sub

    ' A double-click on the tab strip closes the selected tab; on the Welcome tab it shows the
    ' system information instead.
    <Fact>
    Public Sub TabDoubleClickClosesTheTabOrShowsSystemInfo()
        Dim page = s.Open("User Options", "My Customisation")
        s.Boxes.Run(Sub() Invoke(s.Main.xtcMain, "OnDoubleClick", EventArgs.Empty))
        Assert.DoesNotContain(page, s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)())
        s.Main.xtcMain.SelectedTabPage = s.Main.xtpWelcome
        Dim n = s.Boxes.Said.Count
        s.Boxes.Run(Sub() Invoke(s.Main.xtcMain, "OnDoubleClick", EventArgs.Empty))
        Assert.StartsWith("Server Name: 127.0.0.1 (", s.Boxes.Said.Skip(n).Single())
        Assert.Contains("DB Name: bellhd", s.Boxes.Said.Last())
        Assert.Contains(s.Main.xtpWelcome, s.Main.xtcMain.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage)())
    End Sub

    ' Closing the main window asks first; No keeps the window and its tabs.
    <Fact>
    Public Sub ClosingTheMainWindowAsksFirst()
        Dim no As New MessageBoxes(2)
        no.Run(Sub() s.Main.Close())
        Assert.Equal({"Are you sure you want to Exit the System? All Un-Saved work will be lost."}, no.Said)
        Assert.True(s.Main.Visible)
        Assert.False(s.Main.IsDisposed)
    End Sub
End Class
