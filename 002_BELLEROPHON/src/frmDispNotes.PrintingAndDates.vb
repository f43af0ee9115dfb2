' Keeps track of which day's route is selected in a week of seven day tree views, and prints
' Crystal Reports from that selection: delivery notes for ticked orders, a route or whole-day
' delivery schedule, and a to-follow list for a date range. EnterTreeView and AfterNodeSelect
' write the active day and route into shared state (mySelDate, myCurTreeView, txtSelRoute,
' lblROUTEID, lblNodeCount). btnPrintDelSched later reads that state, so a day tree has to be
' entered or a route node selected before a schedule can print. Each report is loaded by GetReport
' and given a selection formula through a frmCRView viewer. PrintToPrinter is then called on the
' report document. The remaining handlers keep the From/To date pickers in order and move the
' displayed week.
Partial Public Class frmDispNotes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches by Name against each of the seven day labels in turn, so every call repaints all
    ''' seven: the matching one becomes PaleTurquoise and the rest LightSteelBlue. A label that is
    ''' not one of the seven leaves all of them LightSteelBlue.
    ''' </summary>
    Private Sub SetLabelCol(ByVal myLabel As Label)

        If myLabel.Name = lblMon.Name Then
            lblMon.BackColor = Color.PaleTurquoise
        Else
            lblMon.BackColor = Color.LightSteelBlue
        End If

        If myLabel.Name = lblTue.Name Then
            lblTue.BackColor = Color.PaleTurquoise
        Else
            lblTue.BackColor = Color.LightSteelBlue
        End If

        If myLabel.Name = lblWed.Name Then
            lblWed.BackColor = Color.PaleTurquoise
        Else
            lblWed.BackColor = Color.LightSteelBlue
        End If

        If myLabel.Name = lblThu.Name Then
            lblThu.BackColor = Color.PaleTurquoise
        Else
            lblThu.BackColor = Color.LightSteelBlue
        End If

        If myLabel.Name = lblFri.Name Then
            lblFri.BackColor = Color.PaleTurquoise
        Else
            lblFri.BackColor = Color.LightSteelBlue
        End If

        If myLabel.Name = lblSat.Name Then
            lblSat.BackColor = Color.PaleTurquoise
        Else
            lblSat.BackColor = Color.LightSteelBlue
        End If

        If myLabel.Name = lblSun.Name Then
            lblSun.BackColor = Color.PaleTurquoise
        Else
            lblSun.BackColor = Color.LightSteelBlue
        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the late-bound Name of the sender, so exactly one of the seven identical
    ''' branches runs. Each branch sets the day caption, the selected date, the label highlight and
    ''' the current tree, then refreshes the route fields from the tree's selected node.
    ''' </summary>
    Private Sub EnterTreeView(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvMon.Enter, tvSun.Enter, tvSat.Enter, tvFri.Enter, tvThu.Enter, tvWed.Enter, tvTue.Enter

        If sender.name = "tvMon" Then
            ' Builds the caption from the day label plus its date label reformatted as day, full
            ' month name and year. CDate parses the label text under the current culture and is
            ' outside the Try, so a non-date label text throws here.
            txtSelDay.Text = lblMon.Text & ", " & Format(CDate(lblMonDate.Text), "dd MMMM yyyy")
            ' mySelDate is what GenerateSchedule uses when the per-day schedule option is ticked.
            mySelDate = CDate(lblMonDate.Text)
            SetLabelCol(lblMon)
            myCurTreeView = tvMon
            ' Reading Level on a SelectedNode of Nothing throws, and the Catch turns that into the
            ' same "no route" values that btnPrintDelSched checks for.
            Try
                ' Only a top-level route node updates the fields. If an order or line node is
                ' selected, the fields keep whatever values they already had.
                If tvMon.SelectedNode.Level = 0 Then
                    ' A route node whose Tag is 0 is treated as no route, and the fields are
                    ' cleared to "" and "0".
                    If tvMon.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvMon.SelectedNode.Text
                        lblROUTEID.Text = CStr(tvMon.SelectedNode.Tag)
                        ' The count of child order nodes is converted implicitly to text.
                        ' btnPrintDelSched refuses to print when it reads "0".
                        lblNodeCount.Text = tvMon.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0"
                    End If
                End If
            Catch ex As Exception
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        ' Tuesday branch; same steps as Monday using the Tuesday controls.
        If sender.name = "tvTue" Then
            txtSelDay.Text = lblTue.Text & ", " & Format(CDate(lblTueDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblTueDate.Text)
            SetLabelCol(lblTue)
            myCurTreeView = tvTue
            Try

                If tvTue.SelectedNode.Level = 0 Then
                    If tvTue.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvTue.SelectedNode.Text
                        lblROUTEID.Text = CStr(tvTue.SelectedNode.Tag)
                        lblNodeCount.Text = tvTue.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0"
                    End If
                End If
            Catch ex As Exception
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        ' Wednesday branch; same steps as Monday using the Wednesday controls.
        If sender.name = "tvWed" Then
            txtSelDay.Text = lblWed.Text & ", " & Format(CDate(lblWedDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblWedDate.Text)
            SetLabelCol(lblWed)
            myCurTreeView = tvWed
            Try
                If tvWed.SelectedNode.Level = 0 Then
                    If tvWed.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvWed.SelectedNode.Text
                        lblROUTEID.Text = CStr(tvWed.SelectedNode.Tag)
                        lblNodeCount.Text = tvWed.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0"
                    End If
                End If
            Catch ex As Exception
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        ' Thursday branch; same steps as Monday using the Thursday controls.
        If sender.name = "tvThu" Then
            txtSelDay.Text = lblThu.Text & ", " & Format(CDate(lblThuDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblThuDate.Text)
            SetLabelCol(lblThu)
            myCurTreeView = tvThu
            Try

                If tvThu.SelectedNode.Level = 0 Then
                    If tvThu.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvThu.SelectedNode.Text
                        lblROUTEID.Text = CStr(tvThu.SelectedNode.Tag)
                        lblNodeCount.Text = tvThu.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0"
                    End If
                End If
            Catch ex As Exception
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        ' Friday branch; same steps as Monday using the Friday controls.
        If sender.name = "tvFri" Then
            txtSelDay.Text = lblFri.Text & ", " & Format(CDate(lblFriDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblFriDate.Text)
            SetLabelCol(lblFri)
            myCurTreeView = tvFri
            Try

                If tvFri.SelectedNode.Level = 0 Then
                    If tvFri.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvFri.SelectedNode.Text
                        lblROUTEID.Text = CStr(tvFri.SelectedNode.Tag)
                        lblNodeCount.Text = tvFri.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0"
                    End If
                End If
            Catch ex As Exception
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        ' Saturday branch; same steps as Monday using the Saturday controls.
        If sender.name = "tvSat" Then
            txtSelDay.Text = lblSat.Text & ", " & Format(CDate(lblSatDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblSatDate.Text)
            SetLabelCol(lblSat)
            myCurTreeView = tvSat
            Try

                If tvSat.SelectedNode.Level = 0 Then
                    If tvSat.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvSat.SelectedNode.Text
                        lblROUTEID.Text = CStr(tvSat.SelectedNode.Tag)
                        lblNodeCount.Text = tvSat.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0"
                    End If
                End If
            Catch ex As Exception
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        ' Sunday branch; same steps as Monday using the Sunday controls.
        If sender.name = "tvSun" Then
            txtSelDay.Text = lblSun.Text & ", " & Format(CDate(lblSunDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblSunDate.Text)
            SetLabelCol(lblSun)
            myCurTreeView = tvSun
            Try

                If tvSun.SelectedNode.Level = 0 Then
                    If tvSun.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvSun.SelectedNode.Text
                        lblROUTEID.Text = CStr(tvSun.SelectedNode.Tag)
                        lblNodeCount.Text = tvSun.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0"
                    End If
                End If
            Catch ex As Exception
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The context menu is assigned to the whole tree view (sender), not to the node, so the menu
    ''' shown follows the node depth of the last selection. A node deeper than level 2 leaves the
    ''' previous menu in place.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMon.AfterSelect, tvSun.AfterSelect, tvSat.AfterSelect, tvFri.AfterSelect, tvThu.AfterSelect, tvWed.AfterSelect, tvTue.AfterSelect

        'Route node: show lblROUTEID.Text (routeid), lblNodeCount.Text (node count) and txtSelRoute.Text
        'Set the Node ContextMenu Strip to cmsTV
        If e.Node.Level = 0 Then
            sender.ContextMenuStrip = cmsTV
            ' Uses the same Tag test as EnterTreeView, so both entry points leave lblROUTEID and
            ' lblNodeCount in agreement.
            If e.Node.Tag <> 0 Then
                txtSelRoute.Text = e.Node.Text
                lblROUTEID.Text = CStr(e.Node.Tag)
                lblNodeCount.Text = e.Node.Nodes.Count
            Else
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End If
        End If

        'Order node: set the Node ContextMenu Strip to cmsOrder
        If e.Node.Level = 1 Then
            sender.ContextMenuStrip = cmsOrder
        End If

        'Line node: set the Node ContextMenu Strip to nothing
        If e.Node.Level = 2 Then
            sender.ContextMenuStrip = Nothing
        End If

        ' Copying ImageIndex into SelectedImageIndex keeps the node showing its own icon while it
        ' is highlighted.
        e.Node.SelectedImageIndex = e.Node.ImageIndex

    End Sub

    Private Sub btnPrintDelNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintDelNotes.Click

        ' Only a result of 1 (the first button, "Yes") prints; any other result leaves the form
        ' untouched.
        If cMsgBox("Yes", "No", "Print Delivery Notes for the Ticked Orders to Default Printer?", "Please Confirm", False, False) = 1 Then ' cmsgbox can return 1 or 2

            Dim cCtrl1, cCtrl2 As Control
            Dim cNode As TreeNode, rNode As TreeNode
            Dim cTreeView As TreeView

            Dim myDNPrinted As Boolean = False
            btnPrintDelNotes.Enabled = False
            Cursor.Current = Cursors.WaitCursor

            Dim crReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument
            ' The DELNOTE report is loaded once and shared by every ticked order. Each
            ' GenerateDispNote call replaces its selection formula before printing.
            crReportDocument = GetReport("DELNOTE", myDad)

            ' Walks pSched, then its Panels, then each TreeView, then the route nodes, then their
            ' order nodes. Only the ticks on second-level (order) nodes count; ticked route nodes
            ' and line nodes are ignored.
            For Each cCtrl1 In pSched.Controls
                If TypeOf (cCtrl1) Is Panel Then
                    For Each cCtrl2 In cCtrl1.Controls
                        If TypeOf (cCtrl2) Is TreeView Then
                            cTreeView = cCtrl2
                            For Each cNode In cTreeView.Nodes
                                For Each rNode In cNode.Nodes
                                    If rNode.Checked = True Then
                                        ' The order node's Tag becomes the order number that is
                                        ' spliced into the report's selection formula.
                                        GenerateDispNote(rNode.Tag, crReportDocument)
                                        ' Set once any order prints, so the closing message can
                                        ' tell "printed" apart from "nothing ticked".
                                        myDNPrinted = True
                                    End If
                                Next
                            Next
                        End If
                    Next
                End If
            Next

            Cursor.Current = Cursors.Default ' Use Default cursor style to not mix with hand


            If myDNPrinted = True Then
                cMsgBoxOK("Ok", "The Delivery Notes for the Ticked Orders were Printed.", "Success", False, False)
            Else
                cMsgBoxOK("Ok", "There are no Orders Ticked.", "No Ticked Orders", False, False)
            End If

            btnPrintDelNotes.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Restricts the shared report to one order: its SYSID, invoice addresses with INVOICE = 'Y',
    ''' and detail rows whose sEXPLODED is null or false. It then prints nCopies copies. For
    ''' example, order 1234 gives a formula beginning "{s3ORDERS.SYSID} = 1234 AND".
    ''' </summary>
    Private Sub GenerateDispNote(ByVal myOrdNo As String, ByVal crReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim frmCR As New frmCRView
        Dim selstring As String
        selstring = ""

        ' The order number is concatenated without quotes, so it has to be numeric text for the
        ' formula to parse.
        selstring = "{s3ORDERS.SYSID} = " & myOrdNo & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"

        frmCR.crRPT.UseWaitCursor = True
        frmCR.crRPT.ReportSource = crReportDocument
        frmCR.crRPT.Zoom(1)
        frmCR.crRPT.SelectionFormula = selstring
        ' The selection formula is applied to the report document through the viewer's refresh,
        ' and that has to happen before PrintToPrinter.
        frmCR.crRPT.RefreshReport()
        ' The arguments are copies from nCopies, collated, and start and end page 0, which prints
        ' all pages.
        crReportDocument.PrintToPrinter(Convert.ToInt32(nCopies.Value), True, 0, 0)
        ' The report document is detached before the viewer is disposed, because
        ' btnPrintDelNotes_Click goes on to reuse it for the next ticked order.
        frmCR.crRPT.ReportSource = Nothing
        frmCR.Dispose()

    End Sub

    ''' <summary>
    ''' Uses the same order filter and print steps as GenerateDispNote.
    ''' </summary>
    Private Sub GeneratePreDispNote(ByVal myOrdNo As String, ByVal crReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim frmCR As New frmCRView
        Dim selstring As String
        selstring = ""

        selstring = "{s3ORDERS.SYSID} = " & myOrdNo & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"

        frmCR.crRPT.UseWaitCursor = True
        frmCR.crRPT.ReportSource = crReportDocument
        frmCR.crRPT.Zoom(1)
        frmCR.crRPT.SelectionFormula = selstring
        frmCR.crRPT.RefreshReport()
        crReportDocument.PrintToPrinter(Convert.ToInt32(nCopies.Value), True, 0, 0)
        frmCR.crRPT.ReportSource = Nothing
        frmCR.Dispose()

    End Sub

    ''' <summary>
    ''' Reads the route state left by EnterTreeView or AfterNodeSelect. A "0" in lblROUTEID means no
    ''' route is selected, and a "0" in lblNodeCount means the route has no orders.
    ''' </summary>
    Private Sub btnPrintDelSched_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintDelSched.Click

        'if there is a route selected and it has orders assigned
        ''then ask the user if they want to print the delivery schedule for the selected route to the default printer
        'generate the report and print it
        'Otherwise 
        'Tell the user that there are no orders assigned or that no route is selected to print

        Dim mymsg As Long

        If Not lblROUTEID.Text = "0" Then
            If Not lblNodeCount.Text = "0" Then
                mymsg = cMsgBox("Yes", "No", "Print a Delivery Schedule for the Selected Route to Default Printer?", "Please Confirm", False, False) ' cmsgbox can return 1 or 2
                If mymsg = 1 Then ' they've said yes

                    btnPrintDelSched.Enabled = False
                    Cursor.Current = Cursors.WaitCursor
                    ' The route id is passed as text. GenerateSchedule ignores it when the per-day
                    ' option is ticked and uses mySelDate instead.
                    GenerateSchedule(lblROUTEID.Text)
                    btnPrintDelSched.Enabled = True
                    Cursor.Current = Cursors.Default ' Use Default cursor style to not mix with hand
                    cMsgBoxOK("Ok", "The Delivery Schedule for the Selected Route was Printed.", "Success", False, False)

                End If
            Else
                cMsgBoxOK("Ok", "There are no Orders Assigned to this Route.", "No Orders", False, False)
            End If
        Else
            cMsgBoxOK("Ok", "You must first Select a Route for a Day.", "No Route Selected", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Prints one of two schedule reports. DELSCHEDDAY is chosen when chkboxRepOpt is ticked and
    ''' selects every scheduled route on mySelDate. DELSCHED is chosen otherwise and selects the one
    ''' route id. Both variants exclude exploded detail rows.
    ''' </summary>
    Private Sub GenerateSchedule(ByVal myRouteID As String)

        Dim frmCR As New frmCRView
        Dim selstring As String
        Dim crReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument
        crReportDocument = Nothing
        selstring = ""
        'We need to apply the record selection formula
        'Either the normal (per route) or the per day version is printed

        Dim myDay, myMonth, myYear As Integer

        If chkboxRepOpt.Checked = True Then
            crReportDocument = GetReport("DELSCHEDDAY", myDad)
            myDay = mySelDate.Day
            myMonth = mySelDate.Month
            myYear = mySelDate.Year
            ' Day, month and year are written as plain integers into Crystal's date(year, month,
            ' day), so no zero padding is needed; month 3 and day 5 appear as ",3,5)".
            selstring = "{s3DISPSCHEDULEDROUTES.dDATE} = date(" & CStr(myYear) & "," & CStr(myMonth) & "," & CStr(myDay) & ") and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"
        Else
            crReportDocument = GetReport("DELSCHED", myDad)
            ' The route id is concatenated without quotes, so it is expected to be numeric text,
            ' as lblROUTEID holds.
            selstring = "{s3ORDERSCHEDROUTES.oSCHEDROUTEID}=" & myRouteID & " and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"
        End If

        frmCR.crRPT.UseWaitCursor = True
        frmCR.crRPT.ReportSource = crReportDocument
        frmCR.crRPT.Zoom(1)
        frmCR.crRPT.SelectionFormula = selstring
        frmCR.crRPT.RefreshReport()
        ' Prints a single uncollated copy of all pages; nCopies is not used here.
        crReportDocument.PrintToPrinter(1, False, 0, 0)

    End Sub

    Private Sub btnPrintToFollows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintToFollows.Click
        Dim mymsg As Long

        ' Prints only when the first button, "Yes", is chosen.
        mymsg = cMsgBox("Yes", "No", "Print to Follow Items for the Date Range specified to Default Printer?", "Please Confirm", False, False) ' cmsgbox can return 1 or 2
        If mymsg = 1 Then ' they've said yes

            btnPrintToFollows.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            ' The picker values are passed as they are; GenerateToFollowList formats only their
            ' date parts into the formula.
            GenerateToFollowList(dtpFrom.Value, dtpTo.Value)
            Cursor.Current = Cursors.Default ' Use Default cursor style to not mix with hand
            cMsgBoxOK("Ok", "The to Follow Items for the Dates specified were Printed.", "Success", False, False)
            btnPrintToFollows.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Fills the report's DateFrom and DateTo text objects, which are looked up by name and must
    ''' exist as TextObjects. It then selects undelivered rows whose sACTDATE falls in the range or
    ''' before it. The OutStanding formula field is rewritten to flag the rows dated before the
    ''' range.
    ''' </summary>
    Private Sub GenerateToFollowList(ByVal myDateFrom As Date, ByVal myDateTo As Date)
        Dim frmCR As New frmCRView
        Dim selstring As String
        Dim crReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim formulaFD As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition ' set formula field object
        Dim DateToBox As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim DateFromBox As CrystalDecisions.CrystalReports.Engine.TextObject
        crReportDocument = Nothing

        crReportDocument = GetReport("DELTOFOLLOWS", myDad)

        DateFromBox = crReportDocument.ReportDefinition.ReportObjects("DateFrom")
        DateToBox = crReportDocument.ReportDefinition.ReportObjects("DateTo")
        ' CStr writes each date in the current culture's format for display only; it plays no part
        ' in the selection.
        DateFromBox.Text = CStr(myDateFrom)
        DateToBox.Text = CStr(myDateTo)


        selstring = ""
        ' Format "yyyy,MM,dd" produces comma-separated parts that slot straight into date(...).
        ' Because rows before myDateFrom are also included, the selection is in effect everything
        ' dated up to myDateTo.
        selstring = "({s3ORDERINFO.sACTDATE} in date(" & Format(myDateFrom, "yyyy,MM,dd") & ") to date(" & Format(myDateTo, "yyyy,MM,dd") & ") or {s3ORDERINFO.sACTDATE} < date(" & Format(myDateFrom, "yyyy,MM,dd") & ")) and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"

        ' Only the formula field named OutStanding is rewritten; if the report has no such field,
        ' nothing changes.
        For Each formulaFD In crReportDocument.DataDefinition.FormulaFields
            If formulaFD.Name = "OutStanding" Then
                ' Uses the same cut-off date as the selection, so exactly the rows chosen by its
                ' "< date" branch come out True.
                formulaFD.Text = "if {s3ORDERINFO.sACTDATE}<date(" & Format(myDateFrom, "yyyy,MM,dd") & ") then True Else False "
            End If
        Next

        frmCR.crRPT.UseWaitCursor = True
        frmCR.crRPT.ReportSource = crReportDocument
        frmCR.crRPT.Zoom(1)
        frmCR.crRPT.SelectionFormula = selstring
        frmCR.crRPT.RefreshReport()
        crReportDocument.PrintToPrinter(1, False, 0, 0)

    End Sub

    ''' <summary>
    ''' Keeps From no later than To by pulling To forward. The change this makes to dtpTo raises
    ''' dtpTo_ValueChanged, which finds the pair already in order and stops, so the two handlers do
    ''' not loop.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        If dtpFrom.Value > dtpTo.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub

    ''' <summary>
    ''' The mirror of dtpFrom_ValueChanged: pushes From back so that From never passes To.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If dtpTo.Value < dtpFrom.Value Then
            dtpFrom.Value = dtpTo.Value
        End If
    End Sub

    ''' <summary>
    ''' Opens lbDates over the start-date label with nine week-start dates: four weeks back, the
    ''' current start, and four weeks ahead. The offsets run 28, 21, 14, 7 days back, then 7, 14,
    ''' 21, 28 days forward.
    ''' </summary>
    Private Sub lblStartDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStartDate.Click
        Dim iDateCount As Short
        Dim myBaseDate As Date
        Dim myDateToAdd As Date
        Dim iDayMoveBack As Short

        lbDates.Width = lblStartDate.Width
        lbDates.Left = lblStartDate.Left
        lbDates.Top = lblStartDate.Top
        ' Stretches the list from the label's top down to the bottom of pLeft.
        lbDates.Height = pLeft.Height - lbDates.Top
        lbDates.Items.Clear()

        ' Taking the Date part drops any time of day, so every listed date is midnight.
        myBaseDate = myStartDate.Date
        iDayMoveBack = 7 * 4
        iDateCount = 0

        For iDateCount = 1 To 4
            myDateToAdd = myBaseDate.AddDays(-iDayMoveBack)
            lbDates.Items.Add(myDateToAdd)
            iDayMoveBack = iDayMoveBack - 7
        Next
        ' The current start is added as an indented string, while the other eight items are Date
        ' values, so any code reading the list items has to handle both types.
        lbDates.Items.Add("   " & CStr(myBaseDate))
        ' Index 4 is the current start, because exactly four earlier dates precede it.
        lbDates.SetSelected(4, True)
        iDayMoveBack = 7
        ' Offsets restart at 7 days after the current start.
        For iDateCount = 1 To 4
            myDateToAdd = myBaseDate.AddDays(iDayMoveBack)
            lbDates.Items.Add(myDateToAdd)
            iDayMoveBack = iDayMoveBack + 7
        Next

        lbDates.BringToFront()
        lbDates.Visible = True
        lbDates.Focus()

    End Sub

    Private Sub btnThisWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThisWeek.Click
        ' The label always uses day/month/year with zero padding, whatever the culture.
        lblStartDate.Text = Format(myDefDate, "dd/MM/yyyy")
        ' Taking the Date part drops the time of day from myDefDate.
        dtpFrom.Value = myDefDate.Date
        ' dtpFrom is set first, so its handler has already moved dtpTo forward if needed. Adding 6
        ' days then gives a seven-day range that includes both ends.
        dtpTo.Value = dtpFrom.Value.AddDays(6)
        ' myStartDate is updated before ChangeLabelDates and PopTreeViews are called.
        myStartDate = myDefDate
        ChangeLabelDates()
        PopTreeViews()
    End Sub

End Class
