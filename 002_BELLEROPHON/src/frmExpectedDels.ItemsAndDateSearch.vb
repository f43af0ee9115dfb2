' Builds and drives a week view of expected deliveries: each weekday's tree view lists purchase
' orders, and GetItems fills in an order's line items, optionally grouped under a node for each
' order reference. The Enter and AfterSelect handlers keep shared form state in step with the
' user's focus: mySelDate, myCurTreeView, the highlighted day label, the route and item labels,
' and which context menu each tree offers for the node depth selected. The start-week picker and
' the "this week" button set lblStartDate and myStartDate, then call ChangeLabelDates before
' PopTreeViews to rebuild every tree. FindSO and the search box locate an order by number or by
' supplier reference. With Option Strict Off, calls such as sender.name are resolved at run time.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Partial Public Class frmExpectedDels
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds the lines of the purchase order whose number is in myNode.Tag as children of myNode,
    ''' keeping only the lines that myDelDate selects. For continuous orders each change of ORDREF
    ''' adds a group node first, and the lines go under it. Those lines sit one level deeper than on
    ''' a normal order, which is why AfterNodeSelect reads the order number from Parent.Parent at
    ''' level 3.
    ''' </summary>
    Private Sub GetItems(ByVal myNode As TreeNode, ByVal myDelDate As Date)
        Dim rsSNode As TreeNode
        Dim TEMPNODE As TreeNode
        Dim rsItems As ADODB.Recordset
        Dim SQLstmt As String = ""
        rsItems = New ADODB.Recordset
        Dim pSTATUS As String = ""

        Dim myItemDay As Boolean = False
        Dim frstitem As Boolean = False

        Dim IsCon As Boolean = IsContinuous(myNode.Tag.ToString)
        Dim lastordno As String = ""
        Dim mcurnode As TreeNode
        ' mcurnode keeps the order node, because myNode is reassigned to each new group node as
        ' the rows are read.
        mcurnode = myNode
        Dim myOrdType As String = ""

        SQLstmt = "SELECT SYSID, pPONO, pCODE, pQTY, pDESC, pOURCODE, pSTATUS, pSTATUSDATE,ISNULL(pOVERDUE,'False') as OVERDUE, " & _
                    "ISNULL(pEXPDELDATE, '') AS EXPDATE, ISNULL(pIREF,'') AS ORDREF " & _
                    "FROM s3POLINE "
        ' CLng throws if the tag is not numeric. Sorting by OVERDUE descending puts the 'True'
        ' rows before the 'False' ones, and a null pOVERDUE counts as 'False'. The item selection
        ' below relies on this order.
        SQLstmt = SQLstmt & "WHERE pPONO = " & CLng(myNode.Tag.ToString) & " ORDER BY OVERDUE DESC, SYSID"
        ' CursorType 1 is a keyset cursor, which gives a real RecordCount for the check that
        ' follows.
        rsItems.Open(SQLstmt, myDad.myConnection, 1, -1)

        If rsItems.RecordCount > 0 Then
            rsItems.MoveFirst()
            Do While rsItems.EOF = False
                If IsCon = True Then
                    ' lastordno starts empty, so the first non-empty ORDREF always opens a group.
                    ' Lines with an empty ORDREF (the ISNULL default) go straight under the order
                    ' node. Rows are not sorted by ORDREF, so a reference that comes back after a
                    ' different one gets a second group node with the same text.
                    If lastordno <> rsItems.Fields("ORDREF").Value Then
                        ' Resets to the order node so that group nodes are added as siblings and
                        ' are not nested inside the previous group.
                        myNode = mcurnode
                        TEMPNODE = GetNewNode()
                        TEMPNODE.ImageIndex = 99
                        TEMPNODE.Text = rsItems.Fields("ORDREF").Value
                        ' A Tag of 0 marks a group node. AfterNodeSelect tests Tag <> 0 to tell
                        ' item lines from group nodes.
                        TEMPNODE.Tag = 0
                        TEMPNODE.ToolTipText = 0
                        Dim itemBit As String = ""
                        Dim i As Integer = 0
                        Dim nNum As Long = 0
                        Dim s As Char = ""
                        Dim iL As Integer
                        Dim OrderNo As String = rsItems.Fields("ORDREF").Value

                        ' Keeps only the digits of the reference to get an order number for
                        ' GetOrdType, e.g. "AB12C3" gives "123". When the reference has no digits,
                        ' the type is looked up from the collation order of the purchase order.
                        For iL = 1 To OrderNo.Length
                            s = CType(Mid(OrderNo, iL, 1), Char)
                            If Char.IsNumber(s) = True Then
                                itemBit = itemBit & s
                            End If
                        Next

                        If itemBit <> "" Then
                            myOrdType = GetOrdType(itemBit)
                        Else
                            myOrdType = GetOrdType(GetPOCollationOrds(CLng(mcurnode.Tag.ToString)))
                        End If

                        ' Colours the group node by order type: green for NORMAL, red for SERVICE
                        ' and black for anything else.
                        If myOrdType = "NORMAL" Then
                            TEMPNODE.ForeColor = Color.Green
                        ElseIf myOrdType = "SERVICE" Then
                            TEMPNODE.ForeColor = Color.Red
                        Else
                            TEMPNODE.ForeColor = Color.Black
                        End If


                        myNode.Nodes.Add(TEMPNODE)
                        myNode = TEMPNODE
                        lastordno = rsItems.Fields("ORDREF").Value
                    End If
                End If
                ' Overdue rows come first and are shown only when their expected date equals
                ' myDelDate. Each one shown sets frstitem, and after that every non-overdue row is
                ' hidden. Example: overdue A is due on myDelDate, overdue B is due another day,
                ' and C is not overdue. Only A is shown. If neither overdue row matched, C would
                ' be shown.
                If rsItems.Fields("OVERDUE").Value = "False" Then
                    If frstitem = False Then
                        myItemDay = True
                    Else
                        myItemDay = False
                    End If
                Else
                    ' Comparing dd/MM/yyyy strings compares calendar days only, so any time part
                    ' on either value is ignored.
                    If Format(rsItems.Fields("EXPDATE").Value, "dd/MM/yyyy") = Format(myDelDate, "dd/MM/yyyy") Then
                        myItemDay = True
                        frstitem = True
                    Else
                        myItemDay = False
                    End If
                End If

                If myItemDay = True Then
                    Dim ReadTag As String = ""
                    rsSNode = GetNewNode()

                    rsSNode.ImageIndex = 99

                    ' The status sets the colour. DarkGreen (REC) is checked again in
                    ' AfterNodeSelect, where it disables the item menu.
                    pSTATUS = s3GBCode.FixNull(rsItems.Fields("pSTATUS").Value)
                    Select Case (pSTATUS)
                        Case Is = "REC"
                            rsSNode.ForeColor = Color.DarkGreen
                        Case Is = "ORD"
                            rsSNode.ForeColor = Color.Red
                        Case Is = "RECUN"
                            rsSNode.ForeColor = Color.Purple
                        Case Else
                            rsSNode.ForeColor = Color.Orange
                    End Select

                    ' A prefix letter flags missing or damaged lines. Every other status gives an
                    ' empty prefix, so the text starts with a space, e.g. "M 5) ABC - Widget" or "
                    ' 5) ABC - Widget".
                    If pSTATUS = "MIS" Then ReadTag = "M"
                    If pSTATUS = "DMG" Then ReadTag = "D"


                    rsSNode.Text = ReadTag & " " & rsItems.Fields("pQTY").Value.ToString & ") " & rsItems.Fields("pCODE").Value & " - " & rsItems.Fields("pDESC").Value

                    ' The line's SYSID goes in the Tag, where AfterNodeSelect copies it into
                    ' lblItemID. The tooltip holds the quantity.
                    rsSNode.Tag = rsItems.Fields("SYSID").Value.ToString
                    rsSNode.ToolTipText = rsItems.Fields("pQTY").Value.ToString
                    myNode.Nodes.Add(rsSNode)
                End If

                rsItems.MoveNext()
            Loop
        End If
        rsItems.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds all seven day trees for the current start date.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopTreeViews()
    End Sub

    ''' <summary>
    ''' Paints the passed label PaleTurquoise and the other six weekday labels LightSteelBlue,
    ''' matching by control Name. Passing any other label resets all seven.
    ''' </summary>
    Private Sub SetLabelCol(ByVal myLabel As Label)
        If myLabel.Name = lblMon.Name Then
            lblMon.BackColor = System.Drawing.Color.PaleTurquoise
        Else
            lblMon.BackColor = System.Drawing.Color.LightSteelBlue
        End If
        If myLabel.Name = lblTue.Name Then
            lblTue.BackColor = System.Drawing.Color.PaleTurquoise
        Else
            lblTue.BackColor = System.Drawing.Color.LightSteelBlue
        End If
        If myLabel.Name = lblWed.Name Then
            lblWed.BackColor = System.Drawing.Color.PaleTurquoise
        Else
            lblWed.BackColor = System.Drawing.Color.LightSteelBlue
        End If
        If myLabel.Name = lblThu.Name Then
            lblThu.BackColor = System.Drawing.Color.PaleTurquoise
        Else
            lblThu.BackColor = System.Drawing.Color.LightSteelBlue
        End If
        If myLabel.Name = lblFri.Name Then
            lblFri.BackColor = System.Drawing.Color.PaleTurquoise
        Else
            lblFri.BackColor = System.Drawing.Color.LightSteelBlue
        End If
        If myLabel.Name = lblSat.Name Then
            lblSat.BackColor = System.Drawing.Color.PaleTurquoise
        Else
            lblSat.BackColor = System.Drawing.Color.LightSteelBlue
        End If
        If myLabel.Name = lblSun.Name Then
            lblSun.BackColor = System.Drawing.Color.PaleTurquoise
        Else
            lblSun.BackColor = System.Drawing.Color.LightSteelBlue
        End If
    End Sub

    ''' <summary>
    ''' Shared Enter handler for the seven trees. It matches sender.name at run time, so exactly one
    ''' block runs. Each block shows the day name with its long-form date from the matching date
    ''' label, then stores mySelDate and myCurTreeView for the rest of the form. It then highlights
    ''' the day label and refreshes the route fields from the tree's current selection.
    ''' </summary>
    Private Sub EnterTreeView(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvMon.Enter, tvTue.Enter, tvWed.Enter, tvThu.Enter, tvFri.Enter, tvSat.Enter, tvSun.Enter

        If sender.name = "tvMon" Then
            txtSelDay.Text = lblMon.Text & ", " & Format(CDate(lblMonDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblMonDate.Text)
            SetLabelCol(lblMon)
            myCurTreeView = tvMon
            ' Route details are shown only when the selected node is a root node with a non-zero
            ' tag. Any exception, e.g. SelectedNode being Nothing when the tree has no selection,
            ' clears the fields. If a deeper node is selected, the fields keep their previous
            ' values.
            Try
                If tvMon.SelectedNode.Level = 0 Then
                    If tvMon.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvMon.SelectedNode.Text
                        lblROUTEID.Text = tvMon.SelectedNode.Tag.ToString
                        lblNodeCount.Text = tvMon.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0)"
                    End If
                End If
            Catch
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        ' The Tuesday block repeats the Monday steps with the Tuesday controls. The blocks for the
        ' remaining days follow the same pattern.
        If sender.name = "tvTue" Then
            txtSelDay.Text = lblTue.Text & ", " & Format(CDate(lblTueDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblTueDate.Text)
            SetLabelCol(lblTue)
            myCurTreeView = tvTue
            Try
                If tvTue.SelectedNode.Level = 0 Then
                    If tvTue.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvTue.SelectedNode.Text
                        lblROUTEID.Text = tvTue.SelectedNode.Tag.ToString
                        lblNodeCount.Text = tvTue.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0)"
                    End If
                End If
            Catch
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        If sender.name = "tvWed" Then
            txtSelDay.Text = lblWed.Text & ", " & Format(CDate(lblWedDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblWedDate.Text)
            SetLabelCol(lblWed)
            myCurTreeView = tvWed
            Try
                If tvWed.SelectedNode.Level = 0 Then
                    If tvWed.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvWed.SelectedNode.Text
                        lblROUTEID.Text = tvWed.SelectedNode.Tag.ToString
                        lblNodeCount.Text = tvWed.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0)"
                    End If
                End If
            Catch
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        If sender.name = "tvThu" Then
            txtSelDay.Text = lblThu.Text & ", " & Format(CDate(lblThuDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblThuDate.Text)
            SetLabelCol(lblThu)
            myCurTreeView = tvThu
            Try
                If tvThu.SelectedNode.Level = 0 Then
                    If tvThu.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvThu.SelectedNode.Text
                        lblROUTEID.Text = tvThu.SelectedNode.Tag.ToString
                        lblNodeCount.Text = tvThu.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0)"
                    End If
                End If
            Catch
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        If sender.name = "tvFri" Then
            txtSelDay.Text = lblFri.Text & ", " & Format(CDate(lblFriDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblFriDate.Text)
            SetLabelCol(lblFri)
            myCurTreeView = tvFri
            Try
                If tvFri.SelectedNode.Level = 0 Then
                    If tvFri.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvFri.SelectedNode.Text
                        lblROUTEID.Text = tvFri.SelectedNode.Tag.ToString
                        lblNodeCount.Text = tvFri.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0)"
                    End If
                End If
            Catch
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        If sender.name = "tvSat" Then
            txtSelDay.Text = lblSat.Text & ", " & Format(CDate(lblSatDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblSatDate.Text)
            SetLabelCol(lblSat)
            myCurTreeView = tvSat
            Try
                If tvSat.SelectedNode.Level = 0 Then
                    If tvSat.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvSat.SelectedNode.Text
                        lblROUTEID.Text = tvSat.SelectedNode.Tag.ToString
                        lblNodeCount.Text = tvSat.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0)"
                    End If
                End If
            Catch
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

        If sender.name = "tvSun" Then
            txtSelDay.Text = lblSun.Text & ", " & Format(CDate(lblSunDate.Text), "dd MMMM yyyy")
            mySelDate = CDate(lblSunDate.Text)
            SetLabelCol(lblSun)
            myCurTreeView = tvSun
            Try
                If tvSun.SelectedNode.Level = 0 Then
                    If tvSun.SelectedNode.Tag <> 0 Then
                        txtSelRoute.Text = tvSun.SelectedNode.Text
                        lblROUTEID.Text = tvSun.SelectedNode.Tag.ToString
                        lblNodeCount.Text = tvSun.SelectedNode.Nodes.Count
                    Else
                        txtSelRoute.Text = ""
                        lblROUTEID.Text = "0"
                        lblNodeCount.Text = "0)"
                    End If
                End If
            Catch
                txtSelRoute.Text = ""
                lblROUTEID.Text = "0"
                lblNodeCount.Text = "0"
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Picks the tree's context menu from the depth of the new selection. Level 1 (orders) gets
    ''' cmsPO. Levels 2 and 3 with a non-zero tag are item lines and get cmsItem. A level-2 group
    ''' node (tag 0) gets no menu, and a level-3 node with tag 0 leaves the menu unchanged. Root
    ''' nodes and anything deeper than 3 get cmsTV.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMon.AfterSelect, tvTue.AfterSelect, tvWed.AfterSelect, tvThu.AfterSelect, tvFri.AfterSelect, tvSat.AfterSelect, tvSun.AfterSelect
        If e.Node.Level = 1 Then
            sender.ContextMenuStrip = cmsPO
        End If
        If e.Node.Level = 2 Or e.Node.Level = 3 Then
            If e.Node.Tag <> 0 Then
                ' Received lines (DarkGreen) still get cmsItem, but disabled. Their text and ID
                ' are not copied, so lblItem and lblItemID keep the previously selected item.
                If e.Node.ForeColor = System.Drawing.Color.DarkGreen Then
                    cmsItem.Enabled = False
                Else
                    lblItem.Text = e.Node.Text
                    lblItemID.Text = e.Node.Tag.ToString
                    cmsItem.Enabled = True
                End If
                sender.ContextMenuStrip = cmsItem
                ' A level-3 line sits under a reference group node, so the order node is its
                ' grandparent. A level-2 line hangs directly off the order.
                If e.Node.Level = 3 Then
                    lblPONO.Text = e.Node.Parent.Parent.Tag.ToString
                Else
                    lblPONO.Text = e.Node.Parent.Tag.ToString
                End If

            Else
                If e.Node.Level = 2 Then
                    sender.ContextMenuStrip = Nothing
                End If
            End If
        End If
        If Not (e.Node.Level = 1) And Not (e.Node.Level = 2) And Not (e.Node.Level = 3) Then
            sender.ContextMenuStrip = cmsTV
        End If
        ' Keeps the node's icon unchanged while it is selected.
        e.Node.SelectedImageIndex = e.Node.ImageIndex
    End Sub


    ''' <summary>
    ''' A right-click selects the node under the pointer, so the selection, and the context menu
    ''' AfterNodeSelect sets, follow the node that was clicked. On empty space GetNodeAt returns
    ''' Nothing.
    ''' </summary>
    Private Sub TVMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvSun.MouseDown, tvSat.MouseDown, tvFri.MouseDown, tvThu.MouseDown, tvWed.MouseDown, tvTue.MouseDown, tvMon.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            sender.SelectedNode = sender.GetNodeAt(e.X, e.Y)
        End If
    End Sub


    ''' <summary>
    ''' Opens a date list laid over the start-date label and stretching to the bottom of pLeft. It
    ''' holds 17 entries: eight weekly steps back (56, 49 … 7 days before), the current start date
    ''' indented by three spaces at index 8 and preselected, then eight weekly steps forward (7 … 56
    ''' days after).
    ''' </summary>
    Private Sub lblStartDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStartDate.Click
        lbDates.Width = lblStartDate.Width
        lbDates.Left = lblStartDate.Left
        lbDates.Top = lblStartDate.Top
        lbDates.Height = pLeft.Height - lbDates.Top
        lbDates.Items.Clear()

        Dim myDAte As Date
        Dim myLastDate As Date = CDate(lblStartDate.Text)
        Dim As16 As Int16 = 56
        Dim i As Int16 = 0
        i = 1
        For i = 1 To 8
            myDAte = myLastDate.AddDays(-As16)
            lbDates.Items.Add(myDAte)
            As16 = As16 - 7
        Next
        lbDates.Items.Add("   " & myLastDate)
        lbDates.SetSelected(8, True)
        As16 = 7
        i = 1
        For i = 1 To 8
            myDAte = myLastDate.AddDays(As16)
            lbDates.Items.Add(myDAte)
            As16 = As16 + 7
        Next
        lbDates.Visible = True
        lbDates.Focus()
    End Sub

    ''' <summary>
    ''' Returns to the default week. The label is written in dd/MM/yyyy, and ChangeLabelDates runs
    ''' before PopTreeViews, the same order lbDates_Click uses.
    ''' </summary>
    Private Sub btnThisWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThisWeek.Click
        lblStartDate.Text = Format(myDefDate, "dd/MM/yyyy")
        myStartDate = (myDefDate)
        ChangeLabelDates()
        PopTreeViews()
    End Sub

    ''' <summary>
    ''' Trim strips the three-space indent from the middle entry, so both the Date items and that
    ''' string parse with CDate. Assigning the Date to lblStartDate.Text uses the implicit
    ''' current-culture conversion, not the explicit dd/MM/yyyy format of btnThisWeek.
    ''' </summary>
    Private Sub lbDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDates.Click
        lbDates.Visible = False
        Dim ndate As Date
        ndate = CDate(Trim(CStr(lbDates.SelectedItem)))
        lblStartDate.Text = ndate
        myStartDate = (ndate)
        ChangeLabelDates()
        PopTreeViews()
    End Sub

    ''' <summary>
    ''' Hiding the list when focus leaves dismisses it without changing the week.
    ''' </summary>
    Private Sub lbDates_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbDates.Leave
        lbDates.Visible = False
    End Sub

    Private Sub lbDates_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbDates.LostFocus
        lbDates.Visible = False
    End Sub

    ''' <summary>
    ''' Enter (key value 13) on non-blank text starts a search. With "PO" chosen the text is used
    ''' directly as an order number; any other option searches supplier references through FindSO.
    ''' </summary>
    Private Sub txtFindSO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindSO.KeyDown
        If Trim(txtFindSO.Text) <> "" Then
            If e.KeyValue = 13 Then
                If cboxSearchOpt.Text = "PO" Then
                    FindOrder(txtFindSO.Text)
                Else
                    FindSO()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets only digits and backspace through. The Asc code is compared as a string against 8
    ''' through late binding, so backspace ("8") is not blocked. KeyPress does not fire for pasted
    ''' text.
    ''' </summary>
    Private Sub txtFindSO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindSO.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtFindSO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindSO.TextChanged

    End Sub


    ''' <summary>
    ''' Finds orders whose supplier reference starts with "SO" followed by the typed text, with
    ''' quotes doubled for SQL. Typing 123 matches SO123 and SO1234. No match does nothing. One
    ''' match goes straight to FindOrder. Several matches open a modal picker listing each order
    ''' number with its supplier name.
    ''' </summary>
    Private Sub FindSO()
        Dim rsSO As ADODB.Recordset
        Dim SQLStmt As String = ""
        rsSO = New ADODB.Recordset
        SQLStmt = "SELECT pPONO,s3SUPPLIERS.sCOMPANYNAME "
        ' The left join keeps orders with no matching supplier, whose null name FixNull turns into
        ' a blank column in the list.
        SQLStmt = SQLStmt & "FROM s3POMAIN LEFT OUTER JOIN " & _
        "s3SUPPLIERS ON s3POMAIN.pSUPPNAME = s3SUPPLIERS.SYSID "

        SQLStmt = SQLStmt & "WHERE pSUPPREF LIKE 'SO" & txtFindSO.Text.Replace("'", "''") & "%'"

        rsSO.Open(SQLStmt, myDad.myConnection, 1, -1)

        If rsSO.RecordCount > 0 Then
            If rsSO.RecordCount = 1 Then
                FindOrder(rsSO.Fields("pPONO").Value)
            Else
                ' The pPONO panel is moved into myPOForm only once. bPONOControlAdded stops later
                ' searches from re-adding and resizing it, and from then on only the list contents
                ' are refreshed.
                If bPONOControlAdded = False Then
                    myPOForm.BackColor = Color.White
                    myPOForm.StartPosition = FormStartPosition.CenterScreen
                    myPOForm.ShowInTaskbar = False
                    myPOForm.FormBorderStyle = FormBorderStyle.FixedDialog
                    myPOForm.ControlBox = False
                    myPOForm.Width = pPONO.Width + 10
                    myPOForm.Height = pPONO.Height
                    myPOForm.Controls.Add(pPONO)
                    pPONO.Dock = DockStyle.Fill
                    pPONO.Visible = True
                    bPONOControlAdded = True
                End If

                lvPONo.Items.Clear()
                Dim tLVI As ListViewItem
                rsSO.MoveFirst()
                While rsSO.EOF = False
                    Dim mySysID As Long
                    mySysID = s3GBCode.FixNullInt(rsSO.Fields("pPONO").Value)
                    Dim strMyCN As String = mySysID.ToString
                    tLVI = New ListViewItem(strMyCN)
                    tLVI.SubItems.Add(s3GBCode.FixNull(rsSO.Fields("sCOMPANYNAME").Value))
                    lvPONo.Items.Add(tLVI)
                    rsSO.MoveNext()
                End While
                ' ShowDialog blocks until the picker closes, and only then is the recordset
                ' closed.
                myPOForm.ShowDialog()
            End If
        End If
        rsSO.Close()
    End Sub


End Class
