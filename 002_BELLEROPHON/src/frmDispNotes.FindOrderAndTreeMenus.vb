' Drives the dispatch schedule's seven day trees (tvMon through tvSun, held in panels inside
' pSched), where route nodes hold order nodes and order nodes hold item nodes. It handles week
' selection, finding an order, printing schedules, delivery notes and collection notes, and the
' tree context menus. Many handlers depend on the shared field myCurTreeView, the selected day's
' tree. The print loops point that field at each tree in turn so TickAllOrders can clear its
' ticks, then put the saved tree back. Order nodes carry the order number in Tag; magenta text
' marks a collection, and ToolTipText holds NORMAL or SERVICE.
Partial Public Class frmDispNotes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the picked date as the week start exactly as listed, with no shift to Monday, then sets
    ''' both pickers to a seven day span and rebuilds the labels and trees.
    ''' </summary>
    Private Sub lbDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDates.Click
        Dim mySelDate As Date
        lbDates.Visible = False
        ' The item is trimmed and converted implicitly to Date, so a list entry that does not
        ' parse as a date throws here.
        mySelDate = Trim(lbDates.SelectedItem)
        lblStartDate.Text = mySelDate
        dtpFrom.Value = mySelDate.Date
        ' From plus 6 days gives an inclusive seven day week, for example Monday through Sunday.
        dtpTo.Value = dtpFrom.Value.AddDays(6)
        myStartDate = mySelDate
        Call ChangeLabelDates()
        Call PopTreeViews()
    End Sub

    ''' <summary>
    ''' The date list acts as a popup that hides when it loses focus, whether or not a date was
    ''' picked.
    ''' </summary>
    Private Sub lbDates_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDates.Leave
        lbDates.Visible = False
    End Sub

    Private Sub lbDates_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDates.LostFocus
        lbDates.Visible = False
    End Sub

    ''' <summary>
    ''' Prints the delivery schedule for the selected day's tree after checking that a day is
    ''' selected and it has routes. The myCancel chain stops later checks from touching a null
    ''' myCurTreeView.
    ''' </summary>
    Private Sub btnPrintDelSchedDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintDelSchedDay.Click
        Dim myCancel As Boolean = False
        Dim myNode As System.Windows.Forms.TreeNode
        Dim myAns As Boolean
        If Not myCancel Then
            If myCurTreeView Is Nothing Then
                myCancel = True
                cMsgBoxOK("Ok", "There is No Day Selected.", "No Day", False, False)
            End If
        End If
        If Not myCancel Then
            If myCurTreeView.Nodes.Count < 1 Then
                myCancel = True
                cMsgBoxOK("Ok", "There are no Routes Scheduled for the Selected Day.", "No Routes", False, False)
            End If
        End If
        If Not myCancel Then
            If cMsgBox("Yes", "No", "Print a Delivery Schedule for the Selected Day to Default Printer?", "Please Confirm", False, False) = 1 Then
                myNode = Nothing
                ' With the report option ticked, one schedule is generated with route 0 rather
                ' than one per route, and success is reported without checking for orders.
                If chkboxRepOpt.Checked Then
                    GenerateSchedule(0)
                    cMsgBoxOK("Ok", "The Delivery Schedule for the Selected Day was Printed.", "Success", False, False)
                Else
                    myAns = False
                    btnPrintDelSchedDay.Enabled = False
                    Cursor.Current = Cursors.WaitCursor

                    ' Only route nodes that have order children are printed, each using its Tag as
                    ' the route id; myAns records whether any route was printed.
                    For Each myNode In myCurTreeView.Nodes
                        If myNode.Nodes.Count > 0 Then
                            GenerateSchedule(myNode.Tag)
                            myAns = True
                        End If
                    Next

                    btnPrintDelSchedDay.Enabled = True
                    Cursor.Current = Cursors.Default
                    If myAns Then
                        cMsgBoxOK("Ok", "The Delivery Schedule for the Selected Day was Printed.", "Success", False, False)
                    Else
                        cMsgBoxOK("Ok", "There are no Orders Assigned to any of the Routes for the Selected Day.", "No Orders", False, False)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks every day tree, not just the selected one, and prints a collection note for each
    ''' ticked order node shown in magenta.
    ''' </summary>
    Private Sub btnPrintColNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintColNotes.Click
        If cMsgBox("Yes", "No", "Print Collection Notes for the Ticked Orders to Default Printer?", "Please Confirm", False, False) = 1 Then
            btnPrintColNotes.Enabled = False
            Cursor.Current = Cursors.WaitCursor

            Dim myCtrl As System.Windows.Forms.Control = Nothing
            Dim myCtrl1 As System.Windows.Forms.Control = Nothing
            Dim myNode As System.Windows.Forms.TreeNode = Nothing
            Dim myChildNode As System.Windows.Forms.TreeNode = Nothing
            Dim myCurTreeViewT As System.Windows.Forms.TreeView = Nothing
            ' Saves the selected day's tree so it can be restored after the loop repoints
            ' myCurTreeView.
            Dim mnyTVTemp As System.Windows.Forms.TreeView = myCurTreeView
            Dim myFound As Boolean = False

            For Each myCtrl In pSched.Controls
                If TypeOf myCtrl Is System.Windows.Forms.Panel Then
                    For Each myCtrl1 In myCtrl.Controls
                        If TypeOf myCtrl1 Is System.Windows.Forms.TreeView Then
                            myCurTreeViewT = myCtrl1
                            ' TickAllOrders works on myCurTreeView, so it is pointed at each tree
                            ' in turn to clear that tree's ticks after its notes print. The
                            ' selected day is put back when the loop ends.
                            myCurTreeView = myCurTreeViewT
                            For Each myNode In myCurTreeViewT.Nodes
                                ' Only second-level nodes (orders under a route) are examined, so
                                ' ticks on route or item nodes have no effect here.
                                For Each myChildNode In myNode.Nodes
                                    If myChildNode.Checked Then
                                        If myChildNode.ForeColor = Color.Magenta Then 'this is a collection
                                            GenerateColNote(myChildNode.Tag)
                                            myFound = True
                                        End If
                                    End If
                                Next
                            Next
                            ' Every tree's ticks are cleared after its pass, so the same orders
                            ' are not printed again on a later click.
                            TickAllOrders(False)
                        End If
                    Next
                End If
            Next

            myCurTreeView = mnyTVTemp
            Cursor.Current = Cursors.Default
            If myFound Then
                cMsgBoxOK("Ok", "The Collection Notes for the Ticked Orders were Printed.", "Success", False, False)
            Else
                cMsgBoxOK("Ok", "There are no Purple Collection Orders Ticked.", "No Ticked Orders", False, False)
            End If
            btnPrintColNotes.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the COLNOTE report, limits it to one order and prints it straight to the default
    ''' printer. The viewer form is used only to bind and refresh the report and is never shown.
    ''' </summary>
    Private Sub GenerateColNote(ByVal myOrdNo As String)
        Dim mySQL As String = ""
        Dim myRPT As frmCRView = New frmCRView
        Dim myLOCReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing

        myLOCReport = s3GBCode.GetReport("COLNOTE", myDad)
        ' The formula keeps only rows for this order's invoice address and order lines whose
        ' exploded flag is null or false. The order number is placed in the formula unquoted, so
        ' it must be numeric.
        mySQL = "{s3ORDERS.SYSID} = " & myOrdNo & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"
        With myRPT.crRPT
            CType(myRPT.crRPT, Control).UseWaitCursor = True
            .ReportSource = myLOCReport
            .Zoom(1)
            .SelectionFormula = mySQL
            .RefreshReport()
        End With
        ' Prints two collated copies; start and end pages of 0 print every page.
        myLOCReport.PrintToPrinter(2, True, 0, 0)
        myRPT.Dispose()
        myLOCReport.Close()
        myLOCReport.Dispose()
    End Sub

    Private Sub txtFindSO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindSO.KeyDown
        ' Enter starts a search only when the box holds something other than spaces.
        If Trim(txtFindSO.Text) <> "" Then
            If e.KeyValue = Keys.Enter Then
                Call FindOrder()
            End If
        End If
    End Sub

    Private Sub txtFindSO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindSO.KeyPress
        ' Swallows every key that is not a digit, except backspace (character code 8), so only
        ' order numbers can be typed.
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> Keys.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtFindSO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindSO.TextChanged

    End Sub

    ''' <summary>
    ''' Looks up the order's date, moves the week to the Monday on or before that date, rebuilds the
    ''' trees, and highlights every matching order node. The local myCurTreeView shadows the form
    ''' field, so the selected day is not changed.
    ''' </summary>
    Private Sub FindOrder()
        Dim mySQL As String
        Dim myDate As Date
        Dim myCtrl As System.Windows.Forms.Control = Nothing
        Dim myCtrl1 As System.Windows.Forms.Control = Nothing
        Dim myNode As System.Windows.Forms.TreeNode = Nothing
        Dim myChildNode As System.Windows.Forms.TreeNode = Nothing
        Dim myCurTreeView As System.Windows.Forms.TreeView = Nothing

        Dim myDOW As Short, myD As Short


        ' The text is only put into the lookup filter when it is all digits; otherwise the search
        ' goes straight to the not-found message.
        If System.Text.RegularExpressions.Regex.IsMatch(txtFindSO.Text, "^[0-9]+$") Then
            mySQL = s3GBCode.GetText("sACTDATE", "s3ORDERINFO", "sORDERID=" & txtFindSO.Text, myDad)
        Else
            mySQL = ""
        End If
        myDate = Nothing
        If mySQL <> "" Then
            myDate = mySQL
            myDOW = myDate.DayOfWeek
            myD = 0
            ' DayOfWeek counts from Sunday = 0, so this maps it to days since Monday. For a
            ' Wednesday (3), myD is 2, and subtracting 2 days gives that week's Monday; a Sunday
            ' (0) gives 6, landing on the Monday before.
            Select Case myDOW
                Case 1 'Monday
                    myD = 0
                Case 2 'Tuesday
                    myD = 1
                Case 3 'Wednesday
                    myD = 2
                Case 4 'Thursday
                    myD = 3
                Case 5 'Friday
                    myD = 4
                Case 6 'Saturday
                    myD = 5
                Case 0 'Sunday
                    myD = 6
            End Select
            myStartDate = myDate.AddDays(-myD)
            lblStartDate.Text = Format(myStartDate, "dd/MM/yyyy")
            dtpFrom.Value = myStartDate.Date
            dtpTo.Value = dtpFrom.Value.AddDays(6)
            Call ChangeLabelDates()
            Call PopTreeViews()

            ' Searches every day tree after PopTreeViews has refilled them. Order nodes are
            ' matched by their text "SO" plus the number.
            For Each myCtrl In pSched.Controls
                If TypeOf myCtrl Is System.Windows.Forms.Panel Then
                    For Each myCtrl1 In myCtrl.Controls
                        If TypeOf myCtrl1 Is System.Windows.Forms.TreeView Then
                            myCurTreeView = myCtrl1
                            For Each myNode In myCurTreeView.Nodes
                                For Each myChildNode In myNode.Nodes
                                    If myChildNode.Text = "SO" & txtFindSO.Text Then
                                        ' Matches are marked in chocolate and scrolled into view.
                                        ' The colour is not reset by this method.
                                        myChildNode.BackColor = Color.Chocolate
                                        myChildNode.EnsureVisible()
                                    End If
                                Next
                            Next
                        End If
                    Next
                End If
            Next
        Else
            cMsgBoxOK("Ok", "SO" & txtFindSO.Text & " was not found.", "Not Found", False, False)
        End If
    End Sub

    Private Sub NodeMouseHover(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseHoverEventArgs) Handles tvMon.NodeMouseHover, tvTue.NodeMouseHover, tvWed.NodeMouseHover, tvThu.NodeMouseHover, tvFri.NodeMouseHover, tvSat.NodeMouseHover, tvSun.NodeMouseHover
    End Sub

    Private Function GetCustomerForOrder(ByVal myOrdNo As String) As String
        Dim myRet As String = ""
        Dim myAddID As String = ""
        myAddID = s3GBCode.GetID("DELADDID", "s3ORDERS", "SYSID=" & myOrdNo, myDad).ToString
        ' myAddID is a string, so this compares it numerically with 0 by implicit conversion.
        If myAddID <> 0 Then
            myRet = myRet & "SO" & myOrdNo & vbCrLf
            myRet = myRet & s3GBCode.GetText("ADDRESS1", "s3CUSTOMERADDRESSES", "SYSID=" & myAddID, myDad) & vbCrLf
            myRet = myRet & s3GBCode.GetText("ADDRESS2", "s3CUSTOMERADDRESSES", "SYSID=" & myAddID, myDad) & vbCrLf
            myRet = myRet & s3GBCode.GetText("ADDRESS3", "s3CUSTOMERADDRESSES", "SYSID=" & myAddID, myDad) & vbCrLf
            myRet = myRet & s3GBCode.GetText("ADDRESS4", "s3CUSTOMERADDRESSES", "SYSID=" & myAddID, myDad) & vbCrLf
            myRet = myRet & s3GBCode.GetText("ADDRESS5", "s3CUSTOMERADDRESSES", "SYSID=" & myAddID, myDad) & vbCrLf
            myRet = myRet & s3GBCode.GetText("POSTCODE", "s3CUSTOMERADDRESSES", "SYSID=" & myAddID, myDad)
        End If
        Return myRet
    End Function

    Private Sub ExplodeOrdersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExplodeOrdersToolStripMenuItem.Click
        Call ExplodeOrders(cmsTV.SourceControl)
    End Sub

    ''' <summary>
    ''' Expands every level of the tree and scrolls its first root node into view. For an empty tree
    ''' myFirstNode stays Nothing, and the swallowed exception makes the call a no-op.
    ''' </summary>
    Private Sub ExplodeOrders(ByVal myTreeView As System.Windows.Forms.TreeView)
        Dim myNode As System.Windows.Forms.TreeNode = Nothing
        Dim myFirstNode As System.Windows.Forms.TreeNode = Nothing
        myTreeView.ExpandAll()
        For Each myNode In myTreeView.Nodes
            myFirstNode = myNode
            Exit For
        Next
        Try
            myFirstNode.EnsureVisible()
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Collapses everything, then expands each root one level so route nodes show their orders but
    ''' not their items. It scrolls to the first root node, held in myLastNode; an empty tree is
    ''' handled by the swallowed exception.
    ''' </summary>
    Private Sub CollapseOrders(ByVal myTreeView As System.Windows.Forms.TreeView)
        Dim myNode As System.Windows.Forms.TreeNode = Nothing
        Dim myLastNode As System.Windows.Forms.TreeNode = Nothing
        myTreeView.CollapseAll()
        Dim myCancel As Boolean = False
        For Each myNode In myTreeView.Nodes
            If Not myCancel Then
                myLastNode = myNode
                myCancel = True
            End If
            myNode.Expand()
        Next
        Try
            myLastNode.EnsureVisible()
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub CollapseAllNodesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollapseAllNodesToolStripMenuItem.Click
        Call CollapseOrders(cmsTV.SourceControl)
    End Sub

    ''' <summary>
    ''' Prints delivery notes for ticked orders across all day trees in two passes: NORMAL orders
    ''' first, then SERVICE orders, matched on the node's ToolTipText. A ticked order with any other
    ''' tooltip is never printed.
    ''' </summary>
    Private Sub btnPrintPreDelNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreDelNotes.Click
        If cMsgBox("Yes", "No", "Print Delivery Notes for the Ticked Orders to Default Printer?", "Please Confirm", False, False) = 1 Then
            btnPrintPreDelNotes.Enabled = False

            Cursor.Current = Cursors.WaitCursor
            Dim myFound As Boolean = False
            Dim myPass As Short = 0
            Dim myOpt As String = ""
            Dim myCtrl As System.Windows.Forms.Control = Nothing
            Dim myCtrl1 As System.Windows.Forms.Control = Nothing
            Dim myNode As System.Windows.Forms.TreeNode = Nothing
            Dim myChildNode As System.Windows.Forms.TreeNode = Nothing
            Dim myCurTreeViewT As System.Windows.Forms.TreeView = Nothing
            Dim mnyTVTemp As System.Windows.Forms.TreeView = myCurTreeView
            Dim myRPTDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing

            ' The PRE-DELNOTE report is loaded once and shared by every GeneratePreDispNote call
            ' in both passes.
            myRPTDoc = s3GBCode.GetReport("PRE-DELNOTE", myDad)

            For myPass = 1 To 2
                If myPass = 1 Then myOpt = "NORMAL"
                If myPass = 2 Then myOpt = "SERVICE"

                For Each myCtrl In pSched.Controls
                    If TypeOf myCtrl Is System.Windows.Forms.Panel Then
                        For Each myCtrl1 In myCtrl.Controls
                            If TypeOf myCtrl1 Is System.Windows.Forms.TreeView Then
                                myCurTreeViewT = myCtrl1
                                myCurTreeView = myCurTreeViewT
                                For Each myNode In myCurTreeViewT.Nodes
                                    For Each myChildNode In myNode.Nodes
                                        If myChildNode.Checked Then
                                            If myChildNode.ToolTipText = myOpt Then
                                                ' Ticked collections print a collection note instead
                                                ' of a delivery note, inside whichever pass their
                                                ' tooltip matches.
                                                If myChildNode.ForeColor = Color.Magenta Then 'this is a collection
                                                    GenerateColNote(myChildNode.Tag)
                                                Else
                                                    GeneratePreDispNote(myChildNode.Tag, myRPTDoc)
                                                    ' Phantom item lines are marked only when a list of
                                                    ' phantom stock type codes has been configured.
                                                    If myPhantomItemTypes <> "" Then
                                                        Call DispPhantomItems(myChildNode.Tag)
                                                    End If
                                                End If
                                                myFound = True
                                            End If
                                        End If
                                    Next
                                Next
                                ' Ticks are cleared only in the second pass, because clearing them
                                ' in pass 1 would leave no ticked SERVICE orders for pass 2.
                                If myPass = 2 Then
                                    TickAllOrders(False)
                                End If
                            End If
                        Next
                    End If
                Next
            Next

            ' Restores the tree that was selected before the loops repointed myCurTreeView.
            myCurTreeView = mnyTVTemp
            Cursor.Current = Cursors.Default
            If myFound Then
                cMsgBoxOK("Ok", "The Delivery Notes for the Ticked Orders were Printed.", "Success", False, False)
            Else
                cMsgBoxOK("Ok", "There are no Orders Ticked.", "No Ticked Orders", False, False)
            End If
            btnPrintPreDelNotes.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Sets sDETPROG to cnstDELNOTSIGNED on every non-exploded line of the order whose stock type
    ''' code is in myPhantomItemTypes.
    ''' </summary>
    Private Sub DispPhantomItems(ByVal myOrdNo As String)
        Dim myRS As New ADODB.Recordset
        Dim mySQL As String = ""
        mySQL = "SELECT s3ORDERDETAIL.SYSID, s3STOCKTYPES.sTYPECODE "
        mySQL = mySQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN "
        mySQL = mySQL & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
        ' myPhantomItemTypes is pasted straight into the IN clause, so it must already be a valid
        ' SQL list. The outer joins keep lines that have no stock type, but the IN test then drops
        ' them, because a null code never matches.
        mySQL = mySQL & "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (ISNULL(s3ORDERDETAIL.sEXPLODED, 'False') = 'False') AND (s3STOCKTYPES.sTYPECODE IN (" & myPhantomItemTypes & "))"
        myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' A keyset cursor is opened so that RecordCount gives a real count; zero skips the loop.
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do While Not myRS.EOF
                ' A failed update is swallowed so that the remaining lines are still processed.
                Try
                    Call UpdateData("s3ORDERDETAIL", "sDETPROG", cnstDELNOTSIGNED, "SYSID=" & myRS.Fields("SYSID").Value.ToString)
                Catch ex As System.Exception

                End Try
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()

    End Sub

    ''' <summary>
    ''' Reads the order's sCOLLECTION flag from s3ORDERINFO.
    ''' </summary>
    Private Function IsCollectionOrd(ByVal myOrdNo As String) As Boolean
        Return s3GBCode.GetBool("sCOLLECTION", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad)
    End Function


    ''' <summary>
    ''' Uses the same guards as the schedule print, then calls GenerateDelNotesDay once for each
    ''' route on the selected day that has at least one order.
    ''' </summary>
    Private Sub btnDelNotesDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelNotesDay.Click
        Dim myCancel As Boolean = False
        Dim myNode As System.Windows.Forms.TreeNode
        Dim myAns As Boolean
        If Not myCancel Then
            If myCurTreeView Is Nothing Then
                myCancel = True
                cMsgBoxOK("Ok", "There is No Day Selected.", "No Day", False, False)
            End If
        End If
        If Not myCancel Then
            If myCurTreeView.Nodes.Count < 1 Then
                myCancel = True
                cMsgBoxOK("Ok", "There are no Routes Scheduled for the Selected Day.", "No Routes", False, False)
            End If
        End If
        If Not myCancel Then
            If cMsgBox("Yes", "No", "Print All Delivery Notes for the Selected Day to Default Printer?", "Please Confirm", False, False) = 1 Then
                myNode = Nothing
                myAns = False
                btnDelNotesDay.Enabled = False
                Cursor.Current = Cursors.WaitCursor

                For Each myNode In myCurTreeView.Nodes
                    If myNode.Nodes.Count > 0 Then
                        GenerateDelNotesDay(myNode.Tag)
                        myAns = True
                    End If
                Next

                btnDelNotesDay.Enabled = True
                Cursor.Current = Cursors.Default
                If myAns Then
                    cMsgBoxOK("Ok", "The Delivery Notes for the Selected Day were Printed.", "Success", False, False)
                Else
                    cMsgBoxOK("Ok", "There are no Orders Assigned to any of the Routes for the Selected Day.", "No Orders", False, False)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Loads the DELNOTEDAY report and builds a selection for every scheduled route on mySelDate,
    ''' applying the invoice address and exploded-line filters used for collection notes.
    ''' </summary>
    Private Sub GenerateDelNotesDay(ByVal myRouteID As String)
        Dim myRPT As frmCRView = New frmCRView, myDay As Integer, myMonth As Integer
        Dim myReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        myReport = GetReport("DELNOTEDAY", myDad)
        Dim mySQL As String = "", myYear As Integer
        myDay = mySelDate.Day
        myMonth = mySelDate.Month
        myYear = mySelDate.Year

        ' The date is passed as a Crystal date(year, month, day) call built from mySelDate's
        ' parts, which avoids depending on a date string format.
        mySQL = "{s3DISPSCHEDULEDROUTES.dDATE} = date(" & myYear.ToString & "," & myMonth.ToString & "," & myDay.ToString & ") and {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TickAllOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickAllOrderToolStripMenuItem.Click
        TickAllOrders(True)
    End Sub

    Private Sub UnTickToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnTickToolStripMenuItem.Click
        TickAllOrders(False)
    End Sub


    ''' <summary>
    ''' Sets the tick on every route, order and item node of myCurTreeView, three levels deep.
    ''' myCurTreeView must be set before this is called.
    ''' </summary>
    Private Sub TickAllOrders(ByVal myTickVal As Boolean)
        Dim myNode As System.Windows.Forms.TreeNode = Nothing
        Dim myNode1 As System.Windows.Forms.TreeNode = Nothing
        Dim myNode2 As System.Windows.Forms.TreeNode = Nothing

        For Each myNode1 In myCurTreeView.Nodes
            myNode1.Checked = myTickVal
            For Each myNode2 In myNode1.Nodes
                myNode2.Checked = myTickVal
                For Each myNode In myNode2.Nodes
                    myNode.Checked = myTickVal
                Next
            Next
        Next
    End Sub


    ''' <summary>
    ''' Reloads only the selected day's tree for mySelDate; the other days are left as they are.
    ''' </summary>
    Private Sub RefreshSelectedDayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshSelectedDayToolStripMenuItem.Click
        Call PopTrees(myCurTreeView, mySelDate)
    End Sub

    Private Sub RefreshItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshItemsToolStripMenuItem.Click
        Call RefreshItems(cmsOrder.SourceControl)
    End Sub

    ''' <summary>
    ''' Clears the selected order's item nodes and reloads them through GetItems. With no node
    ''' selected, the resulting exception is swallowed and nothing changes.
    ''' </summary>
    Private Sub RefreshItems(ByVal myTreeView As System.Windows.Forms.TreeView)
        Try
            myTreeView.SelectedNode.Nodes.Clear()
            GetItems(myTreeView.SelectedNode)
        Catch ex As System.Exception
        End Try

    End Sub

    ''' <summary>
    ''' Both buttons select the node under the pointer, so a right click selects the node that the
    ''' context menus act on. sender is late-bound, so this relies on the trees being TreeViews.
    ''' </summary>
    Private Sub TVMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvMon.MouseDown, tvTue.MouseDown, tvWed.MouseDown, tvThu.MouseDown, tvFri.MouseDown, tvSat.MouseDown, tvSun.MouseDown
        If e.Button = MouseButtons.Right Then
            sender.SelectedNode = sender.GetNodeAt(e.X, e.Y)
        Else
            sender.SelectedNode = sender.GetNodeAt(e.X, e.Y)
        End If
    End Sub

    ''' <summary>
    ''' Titles the menu items with the selected node's text from myCurTreeView. When there is no
    ''' selection, the exception is swallowed and the old titles remain.
    ''' </summary>
    Private Sub cmsOrder_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsOrder.Opening
        Try
            RefreshItemsToolStripMenuItem.Text = "Refresh Items For " & myCurTreeView.SelectedNode.Text
            ShowDeliveryAddressToolStripMenuItem.Text = "Show Delivery Address For " & myCurTreeView.SelectedNode.Text
        Catch ex As System.Exception

        End Try
    End Sub
End Class
