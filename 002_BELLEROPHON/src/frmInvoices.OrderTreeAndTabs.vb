' Lists sales orders in a tree and opens Crystal Reports invoices for them in closable tabs. A
' refresh builds date, outlet and order-type filters and passes them to ShowOrds, which queries
' through the myDad connection and fills tvOrds with one node per main order, plus child nodes for
' orders whose LINKORDER points at it. ShowTab reads the order number back out of the selected
' node's text, then either selects a tab whose title matches or calls CreateInvoice to embed a
' frmCRView with the chosen report and selection formula. Tab titles serve as identity keys, and a
' Tag of "False" marks a tab that the double-click and context-menu handlers may close.
Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form

    Private Sub frmInvoices_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each cleanup step has its own Try, so a failure setting mymum.bInv does not stop
        ' DelUserScreen from running.
        Try
            mymum.bInv = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on Load, not on Activated, so Skin is applied once when
    ''' the form first loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

#Region "Form Start"
    Public Sub FormStart()

        ' Setting all three pickers to today and then refreshing makes the first list show only
        ' today's orders.
        dtpFrom.Value = Now
        dtpTo.Value = Now
        dtpPaymentDate.Value = Now

        btnRefresh.PerformClick()
    End Sub


#End Region



#Region "Refresh List"
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Cursor.Current = Cursors.WaitCursor
        btnRefresh.Text = "Refreshing List..."
        btnRefresh.Enabled = False

        Dim myOutletFilter As String = ""
        Dim myMainOrdTypeFilter As String = ""

        ' "ALL" means no outlet filter. A specific outlet also excludes the CSALE account.
        If cboxSOutlets.Text = "ALL" Then
            myOutletFilter = ""
        Else
            ' Single quotes in the outlet name are doubled so they do not end the SQL string
            ' literal early.
            myOutletFilter = " AND (s3SALESOUTLETS.NAME='" & Replace(cboxSOutlets.Text, "'", "''") & "') AND s3CUSTOMER_1.ACCOUNTNO<>'CSALE' "
        End If
        If cboxSMainOrdType.Text = "ALL" Then
            myMainOrdTypeFilter = ""
        Else
            myMainOrdTypeFilter = " AND s3ORDERTYPELEVEL1.lDESC='" & Replace(cboxSMainOrdType.Text, "'", "''") & "'"
        End If

        If rbOrdDate.Checked Then
            ' The upper bound is the day after dtpTo with the time dropped, and the comparison is
            ' strictly less-than, so the whole To day is included. Picking the same day for both
            ' gives the range [day 00:00, next day 00:00).
            ShowOrds("s3ORDERS.ORDDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERS.ORDDATE<'" & Format(dtpTo.Value.AddDays(1), "MM/dd/yyyy") & "'", "", myOutletFilter, myMainOrdTypeFilter, "")
        Else
            ' This is the same inclusive-day window, but applied to the activity date in
            ' s3ORDERINFO instead of the order date.
            ShowOrds("s3ORDERINFO.sACTDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERINFO.sACTDATE<'" & Format(dtpTo.Value.AddDays(1), "MM/dd/yyyy") & "'", "", myOutletFilter, myMainOrdTypeFilter, "")
        End If


        btnRefresh.Text = "Refresh List"
        btnRefresh.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub


#End Region

#Region "Show Orders"

    Private Sub tvOrds_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOrds.AfterCheck

    End Sub

    Private Sub tvOrds_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvOrds.AfterSelect

    End Sub

    ''' <summary>
    ''' Three modes: a non-empty myMissedOrds is used as the complete SQL; otherwise a non-empty
    ''' myFindOrdNo replaces the whole WHERE clause, so the date, outlet and type filters are
    ''' ignored; otherwise those filters are combined with the status and progress rules.
    ''' </summary>
    Private Sub ShowOrds(ByVal myDateFilter As String, ByVal myFindOrdNo As String, ByVal myOutletFilter As String, ByVal myMainOrdType As String, ByVal myMissedOrds As String)

        Dim myOrds As New ADODB.Recordset
        Try
            Dim myOrdSQL As String = ""
            Dim myLevel3FilerSQL As String = ""
            Dim myAdditionalOrds As New ADODB.Recordset
            Dim myMainOrdNo As Long = 0
            Dim myOrdNo As Long = 0
            Dim myNode As New TreeNode
            Dim myPaitsRefNode As New TreeNode
            Dim myFirstNodeAdded As Boolean = False
            Dim myFColor As Color = Color.White
            Dim mySupNode As New TreeNode
            Dim myotherWhere As String = ""
            Dim miStatus As String = ""

            ' Orders below this progress level are hidden. Ticking chkboxShowOther switches the
            ' threshold to cnstAMENDOVER.
            miStatus = cnstPARTDESP


            If chkboxShowOther.Checked Then
                miStatus = cnstAMENDOVER
            End If

            If myMissedOrds = "" Then
                If myFindOrdNo = "" Then

                    ' Five statuses are accepted here. ORDER BY MAINORD matters because the loop
                    ' below starts a new top-level node whenever MAINORD changes, so rows for one
                    ' main order must be consecutive.
                    myotherWhere = myDateFilter & " AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & " OR s3ORDERS.ORDSTATUS=" & cnstHOLDORDER & " OR s3ORDERS.ORDSTATUS=" & cnstCOMPORDER & " OR s3ORDERS.ORDSTATUS=" & cnstDELIVERED & " OR s3ORDERS.ORDSTATUS=" & cnstPREORDER & ") AND s3ORDERS.ORDPROGRESS>=" & miStatus & myOutletFilter & myMainOrdType & " ORDER BY MAINORD"

                Else
                    myotherWhere = myFindOrdNo

                End If

                ' The final LEFT JOIN to s3ORDERS_1 on LINKORDER returns one row per linked order,
                ' so a main order with two linked orders appears in two rows. ISNULL turns "no
                ' linked order" into ADDITIONALORD = 0 and a missing INVOICED into 'False'.
                myOrdSQL = "SELECT s3ORDERS.SYSID AS MAINORD, s3ORDERS.ORDDATE, ISNULL(s3ORDERS_1.SYSID, 0) AS ADDITIONALORD, s3ORDERINFO.sACTDATE, s3SALESOUTLETS.NAME AS OUTLET, s3ORDERS.ORDSTATUS, s3ORDERS.ORDPROGRESS, s3CUSTOMERTYPES.CODE, s3CUSTOMER_1.CUSTOMERNO, s3CUSTOMER_1.ACCOUNTNO, s3CUSTOMER_1.NAME, s3ORDERTYPELEVEL1.lDESC, s3ORDERPROGRESS.oDESCRIPTION, s3ORDERSTATUS.sDESCRIPTION, ISNULL(s3ORDERS.INVOICED,'False') AS INV " _
                    & "FROM  s3SALESOUTLETS LEFT OUTER JOIN s3ORDERPROGRESS RIGHT OUTER JOIN s3ORDERS LEFT OUTER JOIN s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET RIGHT OUTER JOIN s3CUSTOMERTYPES RIGHT OUTER JOIN s3CUSTOMER AS s3CUSTOMER_1 ON s3CUSTOMERTYPES.SYSID = s3CUSTOMER_1.TYPE ON s3ORDERS.CUSTID = s3CUSTOMER_1.SYSID LEFT OUTER JOIN s3ORDERTYPE LEFT OUTER JOIN s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID RIGHT OUTER JOIN s3ORDERINFO ON s3ORDERTYPE.sORDID = s3ORDERINFO.sORDERID ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN s3ORDERS AS s3ORDERS_1 ON s3ORDERS.SYSID = s3ORDERS_1.LINKORDER WHERE " & myotherWhere
            Else
                myOrdSQL = myMissedOrds
            End If

            ' Cursor type 1 (keyset) is used so that RecordCount below returns a real count.
            myOrds.Open(myOrdSQL, myDad.myConnection, 1, -1, -1)

            tvOrds.Nodes.Clear()
            If myOrds.RecordCount > 0 Then
                myOrds.MoveFirst()
                Do While Not myOrds.EOF

                    ' This is the first row for a new main order. Later rows with the same MAINORD
                    ' only add children to the node created here.
                    If myMainOrdNo <> myOrds.Fields("MAINORD").Value Then

                        myNode = GetNewNode()
                        If Not myFirstNodeAdded Then

                            myFirstNodeAdded = True
                            ' The first main-order node is remembered so the tree can scroll back
                            ' to the top entry after ExpandAll.
                            mySupNode = myNode

                        End If


                        myNode.BackColor = myFColor
                        ' The Tag holds the main order number. The text follows the format
                        ' "SO<number> | name | outlet (status,progress)", which ShowTab parses.
                        myNode.Tag = myOrds.Fields("MAINORD").Value.ToString

                        myNode.Text = "SO" & myOrds.Fields("MAINORD").Value.ToString & " | " & FixNull(myOrds.Fields("NAME").Value) & " | " & FixNull(myOrds.Fields("OUTLET").Value) & " (" & FixNull(myOrds.Fields("sDESCRIPTION").Value) & "," & FixNull(myOrds.Fields("oDESCRIPTION").Value) & ")"
                        ' Colour shows invoiced state: 'True' in INV uses myInvColor; anything
                        ' else, including the ISNULL default, uses myNotInvColor.
                        If myOrds.Fields("INV").Value.ToString = "True" Then
                            myNode.ForeColor = myInvColor
                        Else
                            myNode.ForeColor = myNotInvColor
                        End If
                        tvOrds.Nodes.Add(myNode)
                        myMainOrdNo = myOrds.Fields("MAINORD").Value

                    End If


                    ' A linked order becomes a child of the current main node. Each child triggers
                    ' two more queries, GetOutlet and GetText, so cost grows with the number of
                    ' linked orders.
                    If myOrds.Fields("ADDITIONALORD").Value <> 0 Then
                        myPaitsRefNode = GetNewNode()
                        myPaitsRefNode.Tag = ""
                        ' Child text keeps the "SO<number> | " prefix, so ShowTab can also parse a
                        ' child node when one is selected.
                        myPaitsRefNode.Text = "SO" + myOrds.Fields("ADDITIONALORD").Value.ToString + " | " + myOrds.Fields("NAME").Value + " | " + GetOutlet(myOrds.Fields("ADDITIONALORD").Value.ToString)
                        If GetText("INVOICED", "s3ORDERS", "SYSID=" & myOrds.Fields("ADDITIONALORD").Value.ToString, myDad).ToString = "True" Then
                            myPaitsRefNode.ForeColor = myInvColor
                        Else
                            myPaitsRefNode.ForeColor = myNotInvColor
                        End If
                        myNode.Nodes.Add(myPaitsRefNode)


                    End If

                    myOrds.MoveNext()
                Loop
            End If
            ' The count covers top-level main orders only; linked child orders are not counted.
            lblSOOrderCount.Text = "Orders (" & tvOrds.Nodes.Count.ToString & ")"
            tvOrds.ExpandAll()
            Try
                ' Errors here are ignored, for example when no node was added and mySupNode is not
                ' part of the tree.
                mySupNode.EnsureVisible()
            Catch ex As Exception

            End Try

        Catch ex As Exception


            cMsgBoxOK("Ok", "There was an Error Showing the Orders.", "Error", False, False)

        Finally
            ' The recordset is closed only if it is actually open, because Open itself may have
            ' been what failed.
            If (myOrds.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then myOrds.Close()
        End Try


    End Sub
    Private Function GetNewNode() As TreeNode
        Dim tmpNode As New TreeNode
        Return tmpNode
    End Function

    ''' <summary>
    ''' Looks up the sales outlet name for one order. It returns an empty string when no row is
    ''' found or the name is null.
    ''' </summary>
    Private Function GetOutlet(ByVal myOrdNo As String) As String
        Dim myRS As New ADODB.Recordset
        Dim myNo As String = ""
        Dim myOutletSQL As String = ""
        myOutletSQL = "SELECT s3SALESOUTLETS.NAME FROM s3ORDERS LEFT OUTER JOIN s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID WHERE s3ORDERS.SYSID=" & myOrdNo
        myRS.Open(myOutletSQL, myDad.myConnection, 1, -1, -1)
        If myRS.RecordCount > 0 Then
            myNo = FixNull(myRS.Fields("NAME").Value)

        End If
        myRS.Close()
        Return myNo
    End Function
#End Region

#Region "Tab Stuff"
    ''' <summary>
    ''' iInvType selects the invoice kind: 1 single, 2 collated, 3 batch by date range. Types 1 and
    ''' 3 are started by the buttons below.
    ''' </summary>
    Private Sub ShowTab(ByVal iInvType As Short)

        Dim bDontAdd As Boolean = False
        Dim iCount As Short = 0
        Dim myDateEntry As String = ""
        Dim tmpTab As TabPage = Nothing

        If iInvType = 1 Then
            ' Mid from position 3 drops "SO", and the cut before the first "|" keeps the trailing
            ' space. For "SO123 | Smith", myOrdNo becomes "123 ". Because the same string builds
            ' the tab title, titles still match.
            Dim myOrdNo As String = Mid(tvOrds.SelectedNode.Text, 3, Len(tvOrds.SelectedNode.Text))
            Dim myLen As Short = InStr(1, myOrdNo, "|", CompareMethod.Text)
            myOrdNo = Mid(myOrdNo, 1, myLen - 1)

            ' Tabs are matched by exact title. A match selects that tab by its position index
            ' instead of opening a duplicate report.
            For Each tmpTab In tcInvoice.TabPages
                If tmpTab.Text = "Single Inv SO" & myOrdNo Then
                    bDontAdd = False
                    tcInvoice.SelectedIndex = iCount
                    Exit For
                Else
                    bDontAdd = True
                    iCount = iCount + 1
                End If
            Next
            If bDontAdd Then
                CreateInvoice(myOrdNo, iInvType)
            End If

        End If

        If iInvType = 2 Then

            Dim myOrdNo As String = Mid(tvOrds.SelectedNode.Text, 3, Len(tvOrds.SelectedNode.Text))
            Dim myLen As Short = InStr(1, myOrdNo, "|", CompareMethod.Text)
            myOrdNo = Mid(myOrdNo, 1, myLen - 1)

            For Each tmpTab In tcInvoice.TabPages
                If tmpTab.Text = "Collated Inv SO" & myOrdNo Then
                    bDontAdd = False
                    tcInvoice.SelectedIndex = iCount
                    Exit For
                Else
                    bDontAdd = True
                    iCount = iCount + 1
                End If
            Next
            If bDontAdd Then
                CreateInvoice(myOrdNo, iInvType)
            End If

        End If

        ' A batch tab is keyed on the date mode and both dates, so changing any of them opens a
        ' separate tab.
        If iInvType = 3 Then
            If rbOrdDate.Checked Then
                myDateEntry = "Order"
            Else
                myDateEntry = "Delivery"
            End If
            For Each tmpTab In tcInvoice.TabPages
                If tmpTab.Text = "Batch Inv for " & myDateEntry & " Dates " & Format(dtpFrom.Value, "dd/MM/yyyy") & " to " & Format(dtpTo.Value, "dd/MM/yyyy") Then
                    bDontAdd = False
                    tcInvoice.SelectedIndex = iCount
                    Exit For
                Else
                    bDontAdd = True
                    iCount = iCount + 1
                End If
            Next
            If bDontAdd Then
                CreateInvoice("0", iInvType)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Builds a tab hosting a report viewer, loads the report for iInvType and filters it with a
    ''' Crystal selection formula built from the order number or the date pickers.
    ''' </summary>
    Private Sub CreateInvoice(ByVal myOrdNo As String, ByVal iInvType As Short)
        Dim myRP As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim myForm As frmCRView
        Dim myTab As TabPage
        Dim myDateEntry As String = ""
        Dim mySelLine As String = ""

        Try
            myForm = New frmCRView

            myRP = Nothing

            ' TopLevel must be False before a Form can be added as a child control inside the
            ' TabPage.
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myTab = New TabPage
            myTab.Controls.Add(myForm)
            myTab.ToolTipText = myOrdNo
            ' Tag "False" marks this tab as one that the close handlers are allowed to dispose.
            myTab.Tag = "False"
            If iInvType = 1 Then
                myTab.Text = "Single Inv SO" & myOrdNo

            End If
            If iInvType = 2 Then
                myTab.Text = "Collated Inv SO" & myOrdNo
            End If

            If iInvType = 3 Then
                If rbOrdDate.Checked Then
                    myDateEntry = "Order"
                Else
                    myDateEntry = "Delivery"
                End If
                myTab.Text = "Batch Inv for " & myDateEntry & " Dates " & Format(dtpFrom.Value, "dd/MM/yyyy") & " to " & Format(dtpTo.Value, "dd/MM/yyyy")

            End If

            myTab.ImageIndex = 4

            tcInvoice.TabPages.Add(myTab)
            ' The new tab is selected before the report loads, so the Catch below disposes this
            ' same tab if loading fails.
            tcInvoice.SelectedIndex = tcInvoice.TabCount - 1


            If iInvType = 1 Then
                myRP = GetReport("INVOICE", myDad)

            End If
            If iInvType = 2 Then
                myRP = GetReport("INVOICECOLLATED", myDad)
            End If

            If iInvType = 3 Then
                myRP = GetReport("INVOICEBATCH", myDad)
            End If

            myForm.crRPT.ReportSource = myRP
            myForm.crRPT.Zoom(80)

            mySelLine = ""

            If iInvType = 1 Then

                ' Single invoice: one order, only addresses flagged 'Y' for invoicing, and detail
                ' lines that are not exploded (null or false).
                mySelLine = "{s3ORDERS.SYSID} = " & myOrdNo.ToString & " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"

            End If
            If iInvType = 2 Then

                ' Collated invoice: the order plus every order whose LINKORDER refers to it, with
                ' the same address and exploded-line rules.
                mySelLine = "({s3ORDERS.SYSID} = " & myOrdNo.ToString & " OR {s3ORDERS.LINKORDER} = " & myOrdNo.ToString & ") AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"

            End If
            If iInvType = 3 Then
                If rbOrdDate.Checked Then

                    ' Crystal's "in Date(...) to Date(...)" range includes both ends. Batch
                    ' invoices accept only live, completed and delivered statuses and always use
                    ' cnstPARTDESP, whatever chkboxShowOther says, so the batch can differ from
                    ' the list shown.
                    mySelLine = "{s3ORDERS.ORDDATE} in Date (" & Format(dtpFrom.Value, "yyyy,MM,dd") & ") to Date (" & Format(dtpTo.Value, "yyyy,MM,dd") & ") AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and ({s3ORDERS.ORDSTATUS}=" & cnstLIVEORDER & " or {s3ORDERS.ORDSTATUS}=" & cnstCOMPORDER & " or {s3ORDERS.ORDSTATUS}=" & cnstDELIVERED & ") and {s3ORDERS.ORDPROGRESS}>=" & cnstPARTDESP

                Else
                    ' This is the same batch filter, keyed on the activity date instead of the
                    ' order date.
                    mySelLine = "{s3ORDERINFO.sACTDATE} in Date(" & Format(dtpFrom.Value, "yyyy,MM,dd") & ") to Date (" & Format(dtpTo.Value, "yyyy,MM,dd") & ") AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y' and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and ({s3ORDERS.ORDSTATUS}=" & cnstLIVEORDER & " or {s3ORDERS.ORDSTATUS}=" & cnstCOMPORDER & " or {s3ORDERS.ORDSTATUS}=" & cnstDELIVERED & ") and {s3ORDERS.ORDPROGRESS}>=" & cnstPARTDESP
                End If
            End If

            myForm.crRPT.SelectionFormula = mySelLine
            myForm.crRPT.RefreshReport()
            myForm.crRPT.Show()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Could not Generate an Invoice.", "Error", False, False)
            tcInvoice.SelectedTab.Dispose()
        End Try
    End Sub

    Private Sub tcInvoice_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcInvoice.DoubleClick
        ' Double-clicking closes the selected tab, but only if its Tag is "False".
        If tcInvoice.SelectedTab.Tag = "False" Then

            tcInvoice.SelectedTab.Dispose()

        End If

    End Sub

    Private Sub tcInvoice_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tcInvoice.MouseDown

        Dim mcRect As Rectangle

        Try
            ' A right-click looks for the tab whose rectangle contains the click, selects it so
            ' the menu items act on it, and opens cmsTabPage at that point. Any error during this
            ' is ignored.
            If e.Button = Windows.Forms.MouseButtons.Right Then

                For i As Integer = 0 To tcInvoice.TabCount - 0
                    mcRect = tcInvoice.GetTabRect(i)

                    If (e.X >= mcRect.X AndAlso e.X <= mcRect.X + mcRect.Width) AndAlso _
                       (e.Y >= mcRect.Y AndAlso e.Y <= mcRect.Y + mcRect.Height) Then


                        tcInvoice.SelectedIndex = i
                        cmsTabPage.Show(tcInvoice, e.X, e.Y)
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try


    End Sub
    Private Sub tcInvoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcInvoice.SelectedIndexChanged


    End Sub

#End Region

#Region "Find Outlet"

    Private Sub btnFindSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSO.Click
        Dim myFindNo As Long = 0

        ' TryParse confirms the text is a whole number before it is put into the WHERE clause. The
        ' empty date and filter arguments make ShowOrds search by order number alone.
        If txtFindSO.Text <> "" AndAlso Long.TryParse(txtFindSO.Text, myFindNo) Then ShowOrds("", "s3ORDERS.SYSID=" & myFindNo.ToString, "", "", "")

    End Sub

    Private Sub txtFindSO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindSO.KeyDown
        If txtFindSO.Text <> "" Then
            If e.KeyValue = Keys.Enter Then
                btnFindSO.PerformClick()
            End If
        End If
    End Sub

    Private Sub txtFindSO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindSO.KeyPress
        ' Only digit characters and backspace (character code 8) reach the text box; all other key
        ' presses are swallowed.
        If Not Char.IsNumber(e.KeyChar) Then
            'backspace key
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
                'Let only numbers through
            End If
        End If

    End Sub

    Private Sub txtFindSO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindSO.TextChanged
    End Sub

#End Region

#Region "Date Filter Code"
    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnRefresh.PerformClick()
        End If
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Together with dtpTo_ValueChanged, this keeps From no later than To by moving the other
        ' picker. The second handler then finds its condition false, so the two do not loop.
        If dtpFrom.Value > dtpTo.Value Then dtpTo.Value = dtpFrom.Value
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnRefresh.PerformClick()
        End If
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If dtpTo.Value < dtpFrom.Value Then dtpFrom.Value = dtpTo.Value
    End Sub
#End Region

#Region "Invoices"
    Private Sub btnShowInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowInv.Click
        Try
            ' Reading SelectedNode.Text throws when no node is selected, which sends control to
            ' the message below.
            Dim tmpString As String = tvOrds.SelectedNode.Text
            btnShowInv.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            ShowTab(1)
            btnShowInv.Enabled = True
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            cMsgBoxOK("Ok", "You must Select an Order No to Show the Invoice.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnShowInvDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowInvDates.Click


        ' If the list is empty it is refreshed first, and the batch invoice opens only if that
        ' refresh found orders.
        If tvOrds.Nodes.Count = 0 Then
            btnRefresh.PerformClick()

        End If
        If tvOrds.Nodes.Count > 0 Then

            btnShowInvDates.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            ShowTab(3)
            btnShowInvDates.Enabled = True
            Cursor.Current = Cursors.Default
        Else
            cMsgBoxOK("Ok", "Cannot create the Batch Invoice as there are no Orders to Show.", "Error", False, False)
        End If

    End Sub

#End Region

#Region "Menu Strip Code"
    Private Sub CloseAllTabsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseAllTabsToolStripMenuItem.Click


        Dim tmpTab As TabPage = Nothing

        ' Only tabs tagged "False" are closed; any other tab stays open.
        For Each tmpTab In tcInvoice.TabPages
            If tmpTab.Tag = "False" Then
                tmpTab.Dispose()
            End If

        Next

    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        If tcInvoice.SelectedTab.Tag = "False" Then

            tcInvoice.SelectedTab.Dispose()

        End If
    End Sub

    Private Sub CloseAllButThisToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseAllButThisToolStripMenuItem.Click

        Dim tmpTab As TabPage = Nothing
        ' Tabs are compared by title, so every closable tab whose title differs from the selected
        ' one is disposed.
        Dim mySelText As String = tcInvoice.SelectedTab.Text

        For Each tmpTab In tcInvoice.TabPages
            If tmpTab.Text <> mySelText Then
                If tmpTab.Tag = "False" Then
                    tmpTab.Dispose()
                End If
            End If

        Next
    End Sub

#End Region
End Class
