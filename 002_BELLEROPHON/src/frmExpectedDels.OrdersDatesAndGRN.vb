' Runs the weekly expected-deliveries schedule: it finds a PO and highlights it, moves expected
' delivery dates on ticked PO lines, and creates GRNs for ticked POs. FindOrder works out the
' Monday of the PO's requested delivery week, stores it in myStartDate, rebuilds the labels and
' day trees, and then searches them. SetNewDate opens a reusable modal dialog; btnSetNew calls
' SetNew for each ticked sibling item and passes the line id through lblItemID; SetNew sets
' bRefresh so that SetNewDate reloads the affected nodes afterwards. btnCreateGRN walks every day
' tree and calls CreateGRN for each ticked PO node; CreateGRN asks for a delivery note number,
' calls SaveGRN to insert the rows, and prints. The tree levels are supplier roots, then PO nodes,
' then item nodes.
Partial Public Class frmExpectedDels
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With the default empty PO number, or any non-numeric text, TryParse fails, myExpectedDate
    ''' stays empty, and the not-found message is shown.
    ''' </summary>
    Private Sub FindOrder(Optional ByVal myPONo As String = "")

        Try

            Dim dDelDate As Date
            Dim iDayNum As Short
            Dim iPlus As Short
            Dim myExpectedDate As String

            Dim lPONo As Long
            ' Only text that parses as a whole number is placed into the pPONO filter.
            If Long.TryParse(myPONo, lPONo) Then
                myExpectedDate = s3GBCode.GetText("pREQDELDATE", "s3POMAIN", "pPONO=" + lPONo.ToString, myDad)
            Else
                myExpectedDate = ""
            End If


            dDelDate = Nothing

            If myExpectedDate <> "" Then
                ' An unparseable date throws here and is reported by the Catch below as a generic
                ' find error.
                dDelDate = CDate(myExpectedDate)

                'Convert Delivery Date to Actualy Week Ending Date
                iDayNum = dDelDate.DayOfWeek
                iPlus = 0

                ' DayOfWeek numbers Sunday as 0, so iPlus is the count of days back to Monday. For
                ' example, Thursday (4) goes back 3 days and Sunday (0) goes back 6, which puts
                ' Sunday in the week that began the previous Monday.
                Select Case (iDayNum)
                    'Monday
                    Case (1)
                        iPlus = 0
                        'tuesday
                    Case (2)
                        iPlus = 1
                    Case (3)
                        iPlus = 2
                    Case (4)
                        iPlus = 3
                    Case (5)
                        iPlus = 4
                    Case (6)
                        iPlus = 5
                        'Sunday
                    Case (0)
                        iPlus = 6
                End Select
                ' myStartDate is the form's displayed week start; SetNewDate also reads it to test
                ' whether a moved date falls inside the visible week.
                myStartDate = dDelDate.AddDays(-iPlus)

                lblStartDate.Text = Format(myStartDate, "dd/MM/yyyy")


                ' The labels and trees must be rebuilt for the new week before the search below,
                ' because the search walks the populated trees.
                Call ChangeLabelDates()
                Call PopTreeViews()


                'Find Order is Page
                Dim c, p As Control
                Dim t As TreeView
                Dim n, n2 As TreeNode

                ' Scans pSched panels for tree views and checks only second-level (PO) nodes;
                ' every match is highlighted, not just the first.
                For Each p In pSched.Controls

                    If TypeOf (p) Is Panel Then
                        For Each c In p.Controls

                            If TypeOf (c) Is TreeView Then
                                t = CType(c, TreeView)

                                For Each n In t.Nodes

                                    For Each n2 In n.Nodes
                                        ' PO node tags are the same values that btnCreateGRN
                                        ' passes to CreateGRN as the PO number.
                                        If n2.Tag = myPONo Then
                                            n2.BackColor = Color.SkyBlue
                                            n2.EnsureVisible()
                                        End If

                                    Next

                                Next
                            End If

                        Next

                    End If

                Next
            Else
                ' The message echoes the search box text rather than myPONo.
                s3GBCode.cMsgBoxOK("Ok", cboxSearchOpt.Text + " " + txtFindSO.Text + " was not found.", "Not Found", False, False)
            End If

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error trying to find the " + cboxSearchOpt.Text + " No.", "Error", False, False)
        End Try

    End Sub

    Private Sub ExplodeOrdersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExplodeOrdersToolStripMenuItem.Click
        ' SourceControl is the control the context menu was opened over, so the action applies to
        ' that day's tree.
        ExplodeOrders(cmsTV.SourceControl)
    End Sub

    ''' <summary>
    ''' Expands every level, then scrolls the first root node into view so the expanded tree is
    ''' shown from the top.
    ''' </summary>
    Private Sub ExplodeOrders(ByVal myTreeView As TreeView)

        Dim node2 As TreeNode
        myTreeView.ExpandAll()

        Dim lastnode As TreeNode = Nothing
        Dim myLastNode As TreeNode = Nothing

        ' Takes only the first root node; on an empty tree myLastNode stays Nothing and the
        ' EnsureVisible call below throws into the empty Catch.
        For Each node2 In myTreeView.Nodes
            lastnode = node2
            myLastNode = node2
            Exit For
        Next

        Try
            myLastNode.EnsureVisible()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Collapses the whole tree, then re-expands each root, leaving supplier and PO levels visible
    ''' with item nodes hidden.
    ''' </summary>
    Private Sub CollapseOrders(ByVal myTreeView As TreeView)

        Dim node2 As TreeNode
        myTreeView.CollapseAll()

        Dim lastnode As TreeNode = Nothing

        Dim myLastNode As TreeNode = Nothing
        Dim i As Boolean = False

        For Each node2 In myTreeView.Nodes

            ' The flag records only the first root, which is scrolled into view afterwards; an
            ' empty tree is handled by the empty Catch, as in ExplodeOrders.
            If i = False Then
                myLastNode = node2
                i = True
            End If
            node2.Expand()

        Next

        Try
            myLastNode.EnsureVisible()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub CollapseAllNodesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollapseAllNodesToolStripMenuItem.Click
        CollapseOrders(cmsTV.SourceControl)
    End Sub

    ''' <summary>
    ''' Fills a combo box with "ALL" followed by one field from each row of the query; if the query
    ''' returns no rows, the existing items are left untouched.
    ''' </summary>
    Private Sub PopComboBox(ByVal myCombobox As ComboBox, ByVal mySQL As String, ByVal myShowField As String)
        Try
            Dim mrstemp As ADODB.Recordset
            Dim a As Short
            mrstemp = New ADODB.Recordset
            ' A keyset cursor is used so that RecordCount gives the real row count that drives the
            ' loop below.
            mrstemp.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If mrstemp.RecordCount > 0 Then
                mrstemp.MoveFirst()
                myCombobox.Items.Clear()
                myCombobox.Items.Add("ALL")

                ' Steps forward once per counted row, reading myShowField from each row in turn.
                For a = 0 To mrstemp.RecordCount - 1
                    myCombobox.Items.Add(mrstemp.Fields(myShowField).Value)
                    mrstemp.MoveNext()
                Next

            End If

            mrstemp.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Populating Box Choices.", "Error", False, False)
        End Try


    End Sub

    Private Sub cboxOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.DropDown
        ' The query runs again on every drop-down, so the list reflects the table at that moment.
        PopComboBox(cboxOrdType, "SELECT * FROM s3ORDERTYPELEVEL3", "lDESC")
    End Sub

    Private Sub cboxOrdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxOrdType.KeyPress
        ' Discards typed characters so a value can only be picked from the list.
        e.Handled = True
    End Sub

    Private Sub cboxOrdType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.SelectedIndexChanged

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Opens the new-date dialog for the tree the item context menu was opened over.
        SetNewDate(cmsItem.SourceControl)
    End Sub

    Private Sub SetNewDate(ByVal myTreeView As TreeView)

        ' The dialog is built only once: pNewDate is moved into myDateForm on the first call and
        ' the same form is reused afterwards.
        If bDateControlAdded = False Then
            myDateForm.BackColor = Color.White
            myDateForm.StartPosition = FormStartPosition.CenterScreen
            myDateForm.ShowInTaskbar = False
            myDateForm.FormBorderStyle = FormBorderStyle.FixedDialog
            myDateForm.ControlBox = False
            myDateForm.Width = pNewDate.Width
            myDateForm.Height = pNewDate.Height
            myDateForm.Controls.Add(pNewDate)
            pNewDate.Dock = DockStyle.Fill
            pNewDate.Visible = True
            bDateControlAdded = True
        End If

        ' For an item node the parent is its PO node, whose tooltip btnCreateGRN also treats as
        ' the order number; SetNew reads this label to look up s3ORDERINFO.
        lblDateOrdNo.Text = myTreeView.SelectedNode.Parent.ToolTipText
        Dim myIsParent As Boolean = False

        ' Levels are zero-based (supplier 0, PO 1, item 2). Any other level takes the PO from two
        ' levels up and sets myIsParent so the refresh below climbs the same distance.
        If myTreeView.SelectedNode.Level = 2 Then
            lblDateExp.Text = "Set the New Expected Del Date for the Ticked Items for PO " + myTreeView.SelectedNode.Parent.Tag.ToString
        Else
            lblDateExp.Text = "Set the New Expected Del Date for the Ticked Items for PO " + myTreeView.SelectedNode.Parent.Parent.Tag.ToString
            myIsParent = True
        End If

        ' Blocks until SetNew or btnCancel closes the dialog; bRefresh then reports whether any
        ' date was written.
        myDateForm.ShowDialog()


        If bRefresh = True Then

            Dim n As TreeNode
            n = Nothing
            If myIsParent = False Then
                n = myCurTreeView.SelectedNode.Parent
            Else
                n = myCurTreeView.SelectedNode.Parent.Parent
            End If


            ' Blue marks a PO whose item dates were changed.
            n.ForeColor = Color.Blue

            If myIsParent = False Then
                ' The PO's item nodes are cleared and then reloaded by GetItems, so the changed
                ' items show their new state.
                myCurTreeView.SelectedNode.Parent.Nodes.Clear()
            Else
                myCurTreeView.SelectedNode.Parent.Parent.Nodes.Clear()
            End If


            Call GetItems(n, mySelDate)

            Dim d As Date
            Dim id As Short

            d = dtpNewDate.Value
            id = d.DayOfWeek

            ' The target day tree is repopulated only when the new date lies in the displayed
            ' week. For example, with the week starting Monday the 1st, a new date of Wednesday
            ' the 3rd gives id 3 and refreshes tvWed. Saturday and Sunday have no case, so no tree
            ' is refreshed for them.
            If dtpNewDate.Value >= myStartDate And dtpNewDate.Value <= myStartDate.AddDays(6) Then
                Select Case id
                    Case Is = 1
                        PopTrees(tvMon, dtpNewDate.Value)

                    Case Is = 2
                        PopTrees(tvTue, dtpNewDate.Value)

                    Case Is = 3
                        PopTrees(tvWed, dtpNewDate.Value)
                    Case Is = 4
                        PopTrees(tvThu, dtpNewDate.Value)
                    Case Is = 5
                        PopTrees(tvFri, dtpNewDate.Value)

                End Select
            End If

        End If

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing bRefresh makes SetNewDate skip the reload after the dialog closes.
        bRefresh = False
        myDateForm.Close()
    End Sub

    Private Sub btnSetNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetNew.Click
        ' Processes every ticked sibling of the selected node, handing each line's id to SetNew
        ' through lblItemID. Each call can show its own message or close the dialog while the loop
        ' continues.
        For Each tnSucc As TreeNode In myCurTreeView.SelectedNode.Parent.Nodes
            If tnSucc.Checked = True Then
                lblItemID.Text = tnSucc.Tag
                SetNew()

            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks run in order: the new date must fall after the PO's requested date; if a linked order
    ''' exists and the new date is on or after its activity date, the user must confirm; only then
    ''' are the line fields written.
    ''' </summary>
    Private Sub SetNew()
        Dim myError As Boolean = False
        Dim myPast As Boolean = False

        ' Formatting and parsing again drops the time of day, so the comparison with the requested
        ' date uses calendar dates only.
        Dim mydtValue As Date = CDate(Format(dtpNewDate.Value, "dd/MM/yyyy"))

        If myError = False Then
            Dim myOrigDate As Date
            Dim myDate As String
            Dim myPONO As String
            Dim mySysID As Long

            ' Looks up the pPONO of the PO line whose SYSID is in lblItemID.
            mySysID = s3GBCode.GetID("pPONO", "s3POLINE", "SYSID=" + lblItemID.Text, myDad)

            myPONO = mySysID.ToString
            myDate = s3GBCode.FixNull(s3GBCode.GetText("pREQDELDATE", "s3POMAIN", "pPONO=" + myPONO, myDad))
            ' If no requested date is found, myOrigDate keeps the Date default (01/01/0001), so
            ' any chosen date passes the check below.
            myOrigDate = Nothing
            If myDate <> "" Then
                myOrigDate = CDate(myDate)

            End If

            If mydtValue <= myOrigDate Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You cannot set the Date before or the same as the Original Requested Date of the Item.", "Date Error", False, False)

            End If


        End If

        Dim myOrderDate As Date
        Dim myTransDate As Date
        Dim myTransactionDate As String

        If myError = False Then

            myOrderDate = Nothing
            myTransDate = Nothing
            myTransactionDate = ""


            ' An order number of "0" or empty means no linked order, so the order-date check is
            ' skipped.
            If lblDateOrdNo.Text = "0" Or lblDateOrdNo.Text = "" Then
                myTransactionDate = ""
            Else
                myTransactionDate = s3GBCode.GetText("sACTDATE", "s3ORDERINFO", "sORDERID=" + lblDateOrdNo.Text, myDad)
            End If

            If myTransactionDate <> "" Then

                myTransDate = CDate(myTransactionDate)
                ' Strips the time from the order activity date; the picker value compared next
                ' keeps its time, so a new date on the same day counts as on or after.
                myOrderDate = CDate(Format(myTransDate, "dd/MM/yyyy"))

                If dtpNewDate.Value >= myOrderDate Then
                    Dim myRes As Long
                    myRes = s3GBCode.cMsgBox("Yes", "No", "The " + Format(dtpNewDate.Value, "dd/MM/yyyy") + " is the same date or after the Order Delivery Date of " + CStr(myOrderDate) + ". Set the New Date Anyway?", "Please Confirm", False, False)

                    ' 1 is taken as the Yes answer, as in btnCreateGRN. myPast marks that the user
                    ' accepted a date past the order date.
                    If myRes = 1 Then
                        myError = False
                        myPast = True
                    Else
                        myError = True
                        ' Declining closes the dialog without this call setting bRefresh.
                        myDateForm.Close()
                    End If
                End If

            Else
                myError = False

            End If


        End If


        If myError = False Then
            Try
                'Update 

                bRefresh = True

                Call UpdateData("s3POLINE", "pOVERDUE", "'True'", "SYSID=" + lblItemID.Text)
                ' The expected date is written as an MM/dd/yyyy text literal, unlike the
                ' dd/MM/yyyy format used on screen.
                Call UpdateData("s3POLINE", "pEXPDELDATE", "'" + Format(dtpNewDate.Value, "MM/dd/yyyy") + "'", "SYSID=" + lblItemID.Text)
                If myPast = True Then
                    Call UpdateData("s3POLINE", "pPASTDELDATE", "'True'", "SYSID=" + lblItemID.Text)
                End If
                ' Closing after the first item is saved does not stop btnSetNew's loop; later
                ' ticked items are still processed.
                myDateForm.Close()

                Dim sMsg As String
                ' The alert text uses lblPONO's current text, not the PO number looked up above.
                sMsg = s3GBCode.GetStaffNameFromID(Str(myDad.UserId), myDad) + " on PO " + lblPONO.Text + " has set a New Expected Delivery Date on an item."
                s3GBCode.GetUserForAlert("POIDC", myDad, sMsg)

            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Updating the New Delivery Date.", "Error", False, False)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Builds "UPDATE table SET field=value WHERE ..." from raw text, so callers must pass value
    ''' already quoted, as SetNew does with '...'. ExecuteScalar runs the statement and its result
    ''' is ignored.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)

        Dim myUpdateString As String
        Dim mcmdtemp As New OleDb.OleDbCommand


        myUpdateString = "UPDATE " + myTable + " SET " + mySetField + "=" + mySetVal + " WHERE " + myWhere
        'Update Record
        mcmdtemp.CommandText = myUpdateString
        mcmdtemp.Connection = myDad.myOleConnection
        mcmdtemp.ExecuteScalar()

    End Sub

    ''' <summary>
    ''' Same as UpdateData but with no "=" inserted, so mySetVal must begin with the operator.
    ''' </summary>
    Private Sub UpdateData2(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)

        Dim myUpdateString As String
        Dim mcmdtemp As New OleDb.OleDbCommand


        myUpdateString = "UPDATE " + myTable + " SET " + mySetField + mySetVal + " WHERE " + myWhere

        'Update Record
        mcmdtemp.CommandText = myUpdateString
        mcmdtemp.Connection = myDad.myOleConnection
        mcmdtemp.ExecuteScalar()

    End Sub

    ''' <summary>
    ''' The field and value lists are joined as given, so they must match in count and order and
    ''' values must arrive quoted where needed.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)

        Dim mySql As String
        Dim mcmdtemp As New OleDb.OleDbCommand
        mySql = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"

        mcmdtemp.CommandText = mySql
        mcmdtemp.Connection = myDad.myOleConnection
        mcmdtemp.ExecuteScalar()

    End Sub

    Private Sub btnCreateGRN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateGRN.Click
        If s3GBCode.cMsgBox("Yes", "No", "Create GRN's for the Ticked PO's?", "Please Confirm", False, False) = 1 Then

            ' Disabling the button stops a second run while this one is active; Finally re-enables
            ' it and restores the cursor on every exit path.
            btnCreateGRN.Enabled = False

            Try
            Cursor.Current = Cursors.WaitCursor
            Dim bSaved As Boolean
            bSaved = False
            ' bSaved records that at least one PO was ticked, and bSavedGRNs that CreateGRN
            ' actually saved one. Ticked POs that were all skipped give the "may already exist"
            ' message.
            bSavedGRNs = False

            Dim c, p As Control
            Dim t As TreeView
            Dim n, n2 As TreeNode
            Dim myDispatchNO As String
            myDispatchNO = ""
            Dim myReportFO As CrystalDecisions.CrystalReports.Engine.ReportDocument
            myReportFO = Nothing

            Dim myReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
            ' The GRN report is loaded once and reused for every PO; the factory order report is
            ' loaded only if that option is ticked.
            myReport = s3GBCode.GetReport("GRN1", myDad)

            If chkboxCreateFO.Checked = True Then
                myReportFO = s3GBCode.GetReport("FACTORYORDER", myDad)
            End If

            For Each p In pSched.Controls

                If TypeOf (p) Is Panel Then
                    For Each c In p.Controls

                        If TypeOf (c) Is TreeView Then
                            t = CType(c, TreeView)

                            For Each n In t.Nodes

                                ' The root tag is passed as the supplier id, the PO node tag as
                                ' the PO number, and the PO node tooltip as the order number.
                                For Each n2 In n.Nodes

                                    If n2.Checked = True Then

                                        Call CreateGRN(n2.Tag.ToString, n.Tag.ToString, myReport, n2.ToolTipText, myReportFO, n2)
                                        bSaved = True
                                    End If


                                Next

                            Next

                            ' Ticks are cleared on each tree after it is scanned, whether or not
                            ' anything was ticked on it.
                            Call ClearTicks(t, False)

                        End If

                    Next

                End If

            Next

            Cursor.Current = Cursors.Default
            If bSaved = True Then
                If bSavedGRNs = True Then
                    s3GBCode.cMsgBoxOK("Ok", "The GRN's for the Ticked PO's were Created.", "Success", False, False)
                Else
                    s3GBCode.cMsgBoxOK("Ok", "No GRN's were Saved. The GRN's you are trying to create may already exist. Please check the Delivery Notes section.", "Create GRN's", False, False)
                End If

            Else
                s3GBCode.cMsgBoxOK("Ok", "There are no PO's Ticked.", "No Ticked PO's", False, False)
            End If

            Finally
            Cursor.Current = Cursors.Default
            btnCreateGRN.Enabled = True
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Creates a GRN for one PO unless a dispatch-note link to the PO's SYSID already exists, in
    ''' which case the PO is skipped with no message. It always returns an empty string.
    ''' </summary>
    Private Function CreateGRN(ByVal myPONO As String, ByVal mySUPPID As String, ByVal myRep As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal myOrdNo As String, ByVal myRepFO As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal myNode As TreeNode) As String
        'Create GRN for PONO Selected

        Dim myXPOID As String = ""
        Dim myDispatchNO As String = ""
        Dim myPOID As String = ""

        myPOID = s3GBCode.GetText("SYSID", "s3POMAIN", "pPONO=" + myPONO, myDad)

        myXPOID = s3GBCode.GetText("SYSID", "s3DISPATCHNOTEPOS", "POID=" + myPOID, myDad)

        If myXPOID <> "" Then

        Else

            lblDelPO.Text = "PO: " + myPONO
            txtDelNo.Text = ""
            txtDelNo.Focus()

            'Set Delivery Note No        
            If bControlAdded = False Then
                myForm.BackColor = Color.White
                myForm.StartPosition = FormStartPosition.CenterScreen
                myForm.ShowInTaskbar = False
                myForm.FormBorderStyle = FormBorderStyle.FixedDialog
                myForm.ControlBox = False
                myForm.Width = pDelNo.Width + 10
                myForm.Height = pDelNo.Height
                myForm.Controls.Add(pDelNo)
                pDelNo.Dock = DockStyle.Fill
                pDelNo.Visible = True
                bControlAdded = True
            End If

            myForm.ShowDialog()

            ' bCreateGRN is a form flag read after the modal dialog closes; when it is false the
            ' PO is skipped silently.
            If bCreateGRN = True Then

                If Trim(txtDelNo.Text) <> "" Then
                    'Create GRN
                    bSavedGRNs = True
                    myDispatchNO = SaveGRN(txtDelNo.Text, mySUPPID, myPOID)

                    ' The two receive options are independent; if both are ticked, REC runs first
                    ' and then RECUN.
                    If chkboxRec.Checked = True Then
                        Call SetItemsRec("REC", myPONO, myNode)
                    End If

                    If chkboxRecUnCheck.Checked = True Then
                        Call SetItemsRec("RECUN", myPONO, myNode)
                    End If

                    ' A ticked labels option suppresses the GRN printout.
                    If chkboxLabels.Checked = False Then
                        Call PrintGRN(myDispatchNO, myRep)
                    End If


                    If chkboxCreateFO.Checked = True Then
                        ' An empty order number skips the factory order even when the option is
                        ' ticked.
                        If myOrdNo <> "" Then
                            Call PrintFO(myOrdNo, myRepFO)
                        End If
                    End If

                Else
                    'Skip 
                    s3GBCode.cMsgBoxOK("Ok", "There was no Delivery Note No entered for PO " + myPONO + " so it was skipped.", "Del Note Error", False, False)
                End If


            Else
                'Skip 'cancel


            End If

        End If

        Return ""

    End Function

    ''' <summary>
    ''' Inserts the dispatch note header first and then the link row to the PO. That link row is
    ''' what CreateGRN checks to skip POs that already have a GRN. It returns the header id, which
    ''' PrintGRN uses.
    ''' </summary>
    Private Function SaveGRN(ByVal myDispNo As String, ByVal mySUPPID As String, ByVal myPOID As String) As String
        'POID and actual GRN

        Dim myFields As String
        myFields = "SYSID,DISPNO,RECBY,RECDATE,RECTIME,SUPPLIER"
        Dim myvalues As String
        myvalues = ""

        Dim myDispID As String
        Dim myDispPOID As String

        myDispID = s3GBCode.GetNewSeed(myDad).ToString

        ' Values are new seed id, the checked note number, the current user's staff SYSID, the
        ' date as MM/dd/yyyy text, the time as HH:mm:ss text, and the supplier id unquoted as a
        ' number.
        myvalues = myDispID + ",'" + s3GBCode.CheckString(myDispNo) + "'," + s3GBCode.GetID("SYSID", "s3STAFF", "USERID=" + Str(myDad.UserId), myDad).ToString + ",'" + Format(Now(), "MM/dd/yyyy") + "','" + Format(Now(), "HH:mm:ss") + "'," + mySUPPID

        'create the DispatchNotes
        Call SaveData("s3DISPATCHNOTES", myFields, myvalues)

        myFields = "SYSID,DISPNOTEID,POID"
        myDispPOID = s3GBCode.GetNewSeed(myDad).ToString
        myvalues = myDispPOID + "," + myDispID + "," + myPOID

        Call SaveData("s3DISPATCHNOTEPOS", myFields, myvalues)

        Return myDispID


    End Function

    ''' <summary>
    ''' Applies the GRN id to the report's first parameter by position (ParameterFields(0)), then
    ''' prints one collated copy; the page arguments 0, 0 mean all pages.
    ''' </summary>
    Private Sub PrintGRN(ByVal myGRNID As String, ByVal myRep As CrystalDecisions.CrystalReports.Engine.ReportDocument)

        Try
            Dim CRParamFld As New CrystalDecisions.Shared.ParameterField
            Dim CRParamFlds As New CrystalDecisions.Shared.ParameterFields
            Dim CRParamFldVal As New CrystalDecisions.Shared.ParameterDiscreteValue
            Dim CRPVals As New CrystalDecisions.Shared.ParameterValues

            CRParamFld.Name = "@WHERECLAUSE"
            CRParamFldVal.Value = myGRNID
            CRPVals.Add(CRParamFldVal)
            CRParamFld.CurrentValues.Add(CRParamFldVal)
            CRParamFlds.Add(CRParamFld)
            myRep.DataDefinition.ParameterFields(0).ApplyCurrentValues(CRPVals)

            myRep.PrintToPrinter(1, True, 0, 0)


        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Printing GRN.", "Error", True, True)
        End Try

    End Sub

    Private Sub PrintFO(ByVal myOrdNo As String, ByVal crReportdocument As CrystalDecisions.CrystalReports.Engine.ReportDocument)

        Try
            Using cr As New frmCRView
            cr.crRPT.ReportSource = crReportdocument
            cr.crRPT.Zoom(1)
            'also pass the record selection formula
            Dim myString As String
            ' Selects the order by SYSID (inserted unquoted as a number), its invoice address, and
            ' only detail lines whose exploded flag is null or false. The formula stays on the
            ' shared report document until the next call overwrites it.
            myString = "{s3ORDERS.SYSID} = " + myOrdNo.ToString + " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"
            cr.crRPT.SelectionFormula = myString
            crReportdocument.RecordSelectionFormula = myString
            cr.crRPT.RefreshReport()

            ' The viewer form is never shown. The selection is set on it and on the document before
            ' the document is printed, and the form is then disposed.
            crReportdocument.PrintToPrinter(1, True, 0, 0)
            End Using
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Printing the Factory Order.", "Error", False, False)
        End Try

    End Sub

End Class
