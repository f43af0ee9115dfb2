' Lists collection orders and manages credit adjustments against their lines, and opens credit
' reports in tabs. The Refresh and Find buttons fill lvOrders through ShowOrds. The Adjustments
' button loads the chosen order's header and lines through GetOrdInfo and GetItems, then its
' adjustments through GetAdjustments. The add, amend and remove buttons write to
' s3CREDITADJUSTMENTS over myDad's OleDb connection and then reload the list. All of this shares
' txtOrdNo as the current order key and column 7 of lvItems and lvAdjustments as row IDs. Tab 0 of
' tcCredit is the adjustments page, and report tabs are added after it and reused when a tab with
' the same title is already open.
Imports ADODB
Imports System.Data.OleDb
Public Class frmCredit
    ''' <summary>
    ''' Parent form that supplies the ADODB connection used for reads, the OleDb connection used for
    ''' writes and UserId; it is passed to GetReport, GetNewSeed, GetID, ShowHelp and DelUserScreen.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only its bCredit flag is touched here, and it is cleared when this form is disposed.
    ''' </summary>
    Public mymum As frmBellerophon
    Public MainForm As System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the background with a diagonal gradient from white to the stdC colour, skipped when
    ''' bRemote is set. On Error Resume Next means a failure while painting is ignored rather than
    ''' raised.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim shadowBrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        If Not bRemote Then e.Graphics.FillRectangle(shadowBrush, Me.ClientRectangle)
        ' The brush is disposed even when bRemote skipped the fill.
        shadowBrush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure resetting mymum's flag still lets
    ''' DelUserScreen run with this form's Tag.
    ''' </summary>
    Private Sub frmCredit_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try : Me.mymum.bCredit = False : Catch ex As Exception : End Try
        Try : DelUserScreen(Me.Tag, myDad, 0) : Catch ex As Exception : End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this runs on Load and applies Skin; frmGen_Load also handles Load.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Clicking Refresh fills the order list for the date range already in the pickers.
    ''' </summary>
    Public Sub FormStart()
        btnRefresh.PerformClick()
    End Sub

    ''' <summary>
    ''' The button is disabled while the report builds so that a second click cannot add a second
    ''' tab.
    ''' </summary>
    Private Sub btnCreditList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreditList.Click
        btnCreditList.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Dim Allowed As Boolean = True
        Dim thisTab As Short = 0
        Dim tb As TabPage = Nothing
        Dim myOrdDelText As String = ""
        If rbOrdDate.Checked = True Then
            myOrdDelText = "Order"
        Else
            myOrdDelText = "Delivery"
        End If

        ' Looks for an open tab whose title matches the one GenerateCreditList would give. thisTab
        ' counts pages up to the match, so a match selects that tab and exits with Allowed False.
        ' If nothing matches, Allowed ends True, which is also the case when there are no tabs.
        For Each tb In tcCredit.TabPages
            If tb.Text = "Credit List for " & myOrdDelText & " Dates " & Format(Me.dtpFrom.Value, "dd/MM/yyyy") & " to " & Format(Me.dtpTo.Value, "dd/MM/yyyy") Then
                Allowed = False
                tcCredit.SelectedIndex = thisTab
                Exit For
            Else
                Allowed = True
                thisTab += 1
            End If
        Next
        ' The formatted dd/MM/yyyy strings are converted back to Date by the parameter types.
        If Allowed = True Then GenerateCreditList(Format(Me.dtpFrom.Value, "dd/MM/yyyy"), Format(Me.dtpTo.Value, "dd/MM/yyyy"))
        Cursor.Current = Cursors.Default
        btnCreditList.Enabled = True
    End Sub

    ''' <summary>
    ''' Hosts a new report viewer in a new tab, loads the CREDITLIST report, writes the date range
    ''' into its DateFrom and DateTo text objects and filters it with a selection formula.
    ''' </summary>
    Private Sub GenerateCreditList(ByVal myDateFrom As Date, ByVal myDateTo As Date)
        'Create Child window to hold Report
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing
        Dim DateTo As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim DateFrom As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim myGen As New frmCRView()
        Dim myOrdDelText As String = ""

        ' A Form must stop being top level before it can be added to another control's Controls,
        ' and Dock Fill makes it fill the tab.
        myGen.TopLevel = False
        myGen.Dock = DockStyle.Fill
        myGen.Visible = True
        Dim myPage As New TabPage
        myPage.Controls.Add(myGen)

        Dim myText As String
        If rbOrdDate.Checked = True Then
            myOrdDelText = "Order"
        Else
            myOrdDelText = "Delivery"
        End If

        ' The title must stay identical to the string btnCreditList compares against; otherwise
        ' the duplicate check never matches and each click opens another tab.
        myPage.Text = "Credit List for " & myOrdDelText & " Dates " & Format(Me.dtpFrom.Value, "dd/MM/yyyy") & " to " & Format(Me.dtpTo.Value, "dd/MM/yyyy")
        tcCredit.TabPages.Add(myPage)
        ' Selects the page just added, which is always last.
        tcCredit.SelectedIndex = tcCredit.TabCount - 1
        Report = GetReport("CREDITLIST", myDad)
        DateFrom = Report.ReportDefinition.ReportObjects("DateFrom")
        DateTo = Report.ReportDefinition.ReportObjects("DateTo")
        DateFrom.Text = myDateFrom
        DateTo.Text = myDateTo

        myText = ""
        If rbOrdDate.Checked = True Then
            ' Filters inclusively on order date, with dates given in the Crystal date(yyyy,MM,dd)
            ' form. A detail line counts as not exploded when sEXPLODED is null or false, and only
            ' collection orders in live status are kept. The other branch differs only in using
            ' the delivery date sACTDATE.
            myText = "({s3ORDERS.ORDDATE} in date(" & Format(myDateFrom, "yyyy,MM,dd") & ") to date(" & Format(myDateTo, "yyyy,MM,dd") & ")) and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and {s3ORDERINFO.sCOLLECTION}=true and {s3ORDERS.ORDSTATUS}=" & cnstLIVEORDER
        Else
            myText = "({s3ORDERINFO.sACTDATE} in date(" & Format(myDateFrom, "yyyy,MM,dd") & ") to date(" & Format(myDateTo, "yyyy,MM,dd") & ")) and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and {s3ORDERINFO.sCOLLECTION}=true and {s3ORDERS.ORDSTATUS}=" & cnstLIVEORDER
        End If
        ' The report source is set first, then the selection formula, and RefreshReport runs the
        ' report with that filter.
        myGen.crRPT.ReportSource = Report
        myGen.crRPT.Zoom(80)
        myGen.crRPT.SelectionFormula = myText
        myGen.crRPT.RefreshReport()
    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        ' Enter in either date picker refreshes the order list, not the credit list.
        If e.KeyValue = Keys.Enter Then btnRefresh.PerformClick()
    End Sub
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Keeps From no later than To by moving To forward. Setting To raises dtpTo_ValueChanged,
        ' but its test is then false, so the two handlers do not loop.
        If Me.dtpFrom.Value > Me.dtpTo.Value Then
            Me.dtpTo.Value = Me.dtpFrom.Value
        End If
    End Sub
    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Enter Then btnRefresh.PerformClick()
    End Sub
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' The mirror rule pulls From back when To is moved before it.
        If Me.dtpTo.Value < Me.dtpFrom.Value Then
            Me.dtpFrom.Value = Me.dtpTo.Value
        End If
    End Sub

    ''' <summary>
    ''' myDateFilter and myFindOrdNo are placed straight after WHERE, so callers pass exactly one
    ''' condition and an empty string for the other. The query then keeps only live, complete,
    ''' enquiry or delivered orders marked as collections, sorted by order number.
    ''' </summary>
    Private Sub ShowOrds(ByVal myDateFilter As String, ByVal myFindOrdNo As String)
        Try
            Dim myRs As New ADODB.Recordset
            Dim SQL As String = ""
            SQL = "SELECT s3ORDERS.SYSID AS MAINORD, s3ORDERS.ORDDATE, s3ORDERINFO.sACTDATE, " & _
            "s3CUSTOMER.NAME, s3SALESOUTLETS.NAME AS OUTLET, s3ORDERS.ORDSTATUS, " & _
            "s3ORDERS.ORDPROGRESS FROM s3ORDERS LEFT OUTER JOIN " & _
            "s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID LEFT OUTER JOIN " & _
            "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN s3ORDERINFO " & _
            "ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID WHERE " & myDateFilter & myFindOrdNo & _
            " AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & " OR s3ORDERS.ORDSTATUS=" & cnstCOMPORDER & " OR s3ORDERS.ORDSTATUS=" & cnstENQORDER & " OR s3ORDERS.ORDSTATUS=" & cnstDELIVERED & ") AND s3ORDERINFO.sCOLLECTION='True' ORDER BY MAINORD"
            ' A keyset cursor is used so that RecordCount gives the real row count; a forward-only
            ' ADO cursor would report -1.
            myRs.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            lvOrders.Items.Clear()

            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                Dim myID As String
                Dim myLoadOrder As ListViewItem
                While myRs.EOF = False
                    ' The list shows the order as "SO" plus its number, while Tag keeps the bare
                    ' number that GenerateCreditNote and btnAdjustments use in their SQL.
                    myID = "SO" & myRs.Fields("MAINORD").Value.ToString

                    myLoadOrder = New ListViewItem(myID)
                    myLoadOrder.SubItems.Add(FixNull(myRs.Fields("NAME").Value))
                    myLoadOrder.SubItems.Add(FixNull(myRs.Fields("OUTLET").Value))
                    myLoadOrder.Tag = myRs.Fields("MAINORD").Value.ToString

                    Me.lvOrders.Items.AddRange(New ListViewItem() {myLoadOrder})
                    myRs.MoveNext()
                End While
            End If
            ' With no rows, the label reads "Orders (0)" and the cleared list stays empty.
            Me.lblSOOrderCount.Text = "Orders (" & myRs.RecordCount.ToString & ")"
            myRs.Close()
        Catch ex As Exception
            ' Any failure in building, running or reading the query ends in this one message.
            cMsgBoxOK("Ok", "There was an Error Showing the Orders.", "Error", False, False)
        End Try
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Cursor.Current = Cursors.WaitCursor
        btnRefresh.Text = "Refreshing List..."
        btnRefresh.Enabled = False
        If rbOrdDate.Checked = True Then
            ' Both bounds are MM/dd/yyyy literals. The upper bound is the day after To, compared
            ' with a strict less-than, so orders at any time on the To day are included. For
            ' example, From day D and To day E give ORDDATE >= D and ORDDATE < E+1.
            ShowOrds("s3ORDERS.ORDDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERS.ORDDATE<'" & Format(dtpTo.Value.AddDays(1), "MM/dd/yyyy") & "'", "")
        Else
            ShowOrds("s3ORDERINFO.sACTDATE>='" & Format(dtpFrom.Value, "MM/dd/yyyy") & "' AND s3ORDERINFO.sACTDATE<'" & Format(dtpTo.Value.AddDays(1), "MM/dd/yyyy") & "'", "")
        End If
        btnRefresh.Text = "Refresh List"
        btnRefresh.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnFindSO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindSO.Click
        If txtFindSO.Text <> "" Then
            ' Searches by order number alone, ignoring the date pickers but keeping the status and
            ' collection filters. Val turns the text into a number, and the KeyPress handler
            ' limits the text to digits.
            ShowOrds("", "s3ORDERS.SYSID=" & Val(txtFindSO.Text))
        End If
    End Sub
    Private Sub txtFindSO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindSO.KeyDown
        If txtFindSO.Text <> "" Then
            ' Enter searches only when there is text, which is the same guard btnFindSO uses.
            If e.KeyValue = Keys.Enter Then btnFindSO.PerformClick()
        End If
    End Sub
    Private Sub txtFindSO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindSO.KeyPress
        ' Rejects any key that is not a numeric character, except backspace, which has character
        ' code 8.
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtFindSO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindSO.TextChanged
    End Sub
    Private Sub btnShowCredNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowCredNote.Click
        ' A credit note needs a selected order, since ShowCreditNote reads SelectedItems(0).
        If lvOrders.SelectedItems.Count <> 0 Then
            ShowCreditNote()
        Else
            cMsgBoxOK("Ok", "You must Select an Order before you can see the Credit Note.", "No Order Selected", False, False)
        End If
    End Sub
    Private Sub ShowCreditNote()
        btnShowCredNote.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Dim Allowed As Boolean = True
        Dim thisTab As Short = 0
        Dim tb As TabPage = Nothing
        ' Uses the same open-tab check as btnCreditList. The list's first column is "SO" plus the
        ' number, so for order 1234 this compares with "Credit Note for SO1234", the title
        ' GenerateCreditNote builds from the bare Tag.
        For Each tb In tcCredit.TabPages
            If tb.Text = "Credit Note for " & lvOrders.SelectedItems(0).SubItems(0).Text Then
                Allowed = False
                tcCredit.SelectedIndex = thisTab
                Exit For
            Else
                Allowed = True
                thisTab += 1
            End If
        Next
        If Allowed = True Then GenerateCreditNote(lvOrders.SelectedItems(0).Tag)
        Cursor.Current = Cursors.Default
        btnShowCredNote.Enabled = True
    End Sub
    ''' <summary>
    ''' Opens the CREDITNOTE report in a new tab for the single order myOrd, which is a bare number
    ''' that goes into both the tab title and the formula.
    ''' </summary>
    Private Sub GenerateCreditNote(ByVal myOrd As String)
        'Create Child window to hold Report
        Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim myGen As New frmCRView()
        Report = Nothing
        myGen.TopLevel = False
        myGen.Dock = DockStyle.Fill
        myGen.Visible = True
        Dim myPage As New TabPage
        myPage.Controls.Add(myGen)
        myPage.Text = "Credit Note for SO" & myOrd
        tcCredit.TabPages.Add(myPage)
        tcCredit.SelectedIndex = tcCredit.TabCount - 1
        Report = GetReport("CREDITNOTE", myDad)
        Dim myText As String = ""
        ' Keeps this order's non-exploded lines, joined to customer addresses flagged 'Y' as
        ' invoice addresses.
        myText = "{s3ORDERS.SYSID}=" & myOrd & " and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false) and {s3CUSTOMERADDRESSES.INVOICE} = 'Y'"
        myGen.crRPT.ReportSource = Report
        myGen.crRPT.Zoom(80)
        myGen.crRPT.SelectionFormula = myText
        myGen.crRPT.RefreshReport()
    End Sub
    Private Sub tcCredit_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcCredit.DoubleClick
        ' Double-clicking closes the selected report tab. Tab 0 is the adjustments page and is
        ' never closed; disposing a page also removes it from tcCredit.
        If tcCredit.SelectedIndex <> 0 Then
            tcCredit.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub btnAdjustments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdjustments.Click
        'Show Credit Adjustments if an order is selected
        If lvOrders.SelectedItems.Count <> 0 Then
            ' Tag holds the bare order number, not the "SO" display text.
            Dim myOrd As String = lvOrders.SelectedItems(0).Tag
            'Change screen to the Credit Adjustments tab and update header details 
            tcCredit.SelectedIndex = 0
            tcCredit.TabPages(0).Text = "Credit Adjustments SO" & myOrd
            'Get Order Header Information
            GetOrdInfo(myOrd)
            ' An empty filter lists every adjustment for the order, not those of a single line.
            GetAdjustments(myOrd, "")
        Else
            cMsgBoxOK("Ok", "You must Select an Order from the List first.", "No Order Selected", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Fills the header boxes for one order and then loads its lines. If no row comes back, the
    ''' boxes and line list keep whatever they held before.
    ''' </summary>
    Private Sub GetOrdInfo(ByVal myOrd As String)
        Dim myRs As New ADODB.Recordset
        Dim SQL As String = ""
        Try
            SQL = "SELECT s3ORDERS.SYSID, s3CUSTOMER.NAME, s3ORDERINFO.sCUSTREF, s3ORDERS.ORDDATE, s3ORDERINFO.sACTDATE, " & _
                  "s3COLOURS.cNAME, s3RANGES.rRANGENAME, s3ORDERPRICE.sPAYOPT FROM s3CUSTOMER RIGHT OUTER JOIN s3ORDERPRICE " & _
                  "RIGHT OUTER JOIN s3ORDERS ON s3ORDERPRICE.sORDERNO = s3ORDERS.SYSID ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID " & _
                  "RIGHT OUTER JOIN s3RANGES RIGHT OUTER JOIN s3ORDERINFO ON s3RANGES.SYSID = s3ORDERINFO.sDEFRANGE LEFT OUTER JOIN " & _
                  "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID WHERE s3ORDERS.SYSID = " & myOrd
            myRs.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                Me.txtCustName.Text = FixNull(myRs.Fields("NAME").Value)
                Me.txtCustRef.Text = FixNull(myRs.Fields("sCUSTREF").Value)
                ' txtOrdNo becomes the current order key used later by item selection, adding and
                ' amending adjustments.
                Me.txtOrdNo.Text = myRs.Fields("SYSID").Value
                Me.txtDefRange.Text = FixNull(myRs.Fields("rRANGENAME").Value)
                Me.txtDefCarcass.Text = FixNull(myRs.Fields("cNAME").Value)
                ' The order date shows its time, while the delivery date below shows only the day.
                Me.txtOrdDate.Text = FixNull(Format(myRs.Fields("ORDDATE").Value, "dd/MM/yyyy HH:mm"))

                ' A missing delivery date leaves the box blank rather than passing DBNull to
                ' Format.
                If myRs.Fields("sACTDATE").Value Is System.DBNull.Value Then
                    Me.txtDelDate.Text = ""
                Else
                    Me.txtDelDate.Text = FixNull(Format(myRs.Fields("sACTDATE").Value, "dd/MM/yyyy"))
                End If

                ' GetItems has no Try of its own, so its errors land in this method's catch and
                ' show the order-information message.
                GetItems(myOrd)
            End If
            myRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Retrieving the Order Information.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Fills lvItems with one row per order line. Columns are in this order: quantity, code,
    ''' handing, description, range, colour, net value and the line ID, which is column 7. Other
    ''' methods read that ID as SubItems(7), so the column order must not change.
    ''' </summary>
    Private Sub GetItems(ByVal myOrd As String)
        Dim myRs As New ADODB.Recordset
        Dim SQL As String = ""
        SQL = "SELECT s3ORDERDETAIL.sQTY, s3STOCKDESCRIPTION.sOURCODE, s3ORDERHANDING.hCODE, s3STOCKDESCRIPTION.sDESCRIPTION, s3RANGES.rRANGENAME, " & _
              "s3COLOURS.cNAME, s3ORDERDETAIL.sLIST, s3ORDERDETAIL.sTotalDisc, s3STOCKTYPES.sTYPECODE, s3ORDERDETAIL.SYSID AS ITEMID " & _
              "FROM s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN " & _
              "s3ORDERDETAIL LEFT OUTER JOIN s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN " & _
              "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID " & _
              "ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM WHERE s3ORDERDETAIL.sORDERID = " & myOrd
        ' Lines are matched on sORDERID. The outer joins keep a line even when its stock, colour,
        ' range or handing lookup is missing, and FixNull is applied to those display fields.
        myRs.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        lvItems.Items.Clear()

        Dim myLine As ListViewItem
        Dim myNetValue As Double
        Dim myQty As String
        If myRs.RecordCount > 0 Then
            myRs.MoveFirst()
            While myRs.EOF = False
                myNetValue = 0
                myQty = myRs.Fields("sQTY").Value.ToString
                myLine = New ListViewItem(myQty)
                myLine.SubItems.Add(FixNull(myRs.Fields("sOURCODE").Value))
                myLine.SubItems.Add(FixNull(myRs.Fields("hCODE").Value))
                myLine.SubItems.Add(FixNull(myRs.Fields("sDESCRIPTION").Value))
                myLine.SubItems.Add(FixNull(myRs.Fields("rRANGENAME").Value))
                myLine.SubItems.Add(FixNull(myRs.Fields("cNAME").Value))
                ' Net value is quantity times the list price less sTotalDisc, the discount per unit. For
                ' example, 3 × (15.00 − 2.50) gives 37.5.
                myNetValue = myRs.Fields("sQTY").Value * (myRs.Fields("sLIST").Value - myRs.Fields("sTotalDisc").Value)
                myLine.SubItems.Add(myNetValue)
                ' The detail SYSID goes into column 7; it is matched against cITEMID in
                ' s3CREDITADJUSTMENTS.
                myLine.SubItems.Add(myRs.Fields("ITEMID").Value)
                Me.lvItems.Items.AddRange(New ListViewItem() {myLine})
                myRs.MoveNext()
            End While
        End If
        myRs.Close()
    End Sub
    ''' <summary>
    ''' myItemFilter is appended directly after the order condition, so it must be empty or begin
    ''' with " AND ". s3STAFF is joined twice: the s3STAFF_1 alias names the user who added the
    ''' adjustment, and plain s3STAFF names the last user to change it.
    ''' </summary>
    Private Sub GetAdjustments(ByVal myOrd As String, Optional ByVal myItemFilter As String = "")
        Dim myRs As New ADODB.Recordset
        Dim SQL As String = ""
        Dim myLine As ListViewItem
        Dim myPayment As Double
        Try
            SQL = "SELECT s3CREDITADJUSTMENTS.SYSID, s3CREDITADJUSTMENTS.cCREDIT, " & _
                  "s3CREDITADJUSTMENTS.cDESC, s3CREDITADJUSTMENTS.cCREDITDATE, " & _
                  "s3STAFF_1.FORENAME, s3STAFF_1.SURNAME, s3CREDITADJUSTMENTS.cDATEADDED, s3STAFF.FORENAME AS LFORENAME, " & _
                  "s3STAFF.SURNAME AS LSURNAME, s3CREDITADJUSTMENTS.cLASTDATE FROM s3CREDITADJUSTMENTS " & _
                  "LEFT OUTER JOIN s3STAFF ON s3CREDITADJUSTMENTS.cLASTUSERID = s3STAFF.USERid LEFT OUTER JOIN " & _
                  "s3STAFF AS s3STAFF_1 ON s3CREDITADJUSTMENTS.cUSERID = s3STAFF_1.USERid WHERE s3CREDITADJUSTMENTS.cORDERNO =" & myOrd & myItemFilter
            myRs.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            Me.lvAdjustments.Items.Clear()
            ' The count label is set before the rows are read, from the keyset cursor's
            ' RecordCount.
            Me.lblCreditHead.Text = "Adjustments (" & myRs.RecordCount.ToString & ")"

            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                While myRs.EOF = False
                    myPayment = myRs.Fields("cCREDIT").Value
                    ' Columns are credit, description, credit date, added by, date added, modified
                    ' by, last modified and SYSID. GetLine reads columns 0 to 6, and remove and
                    ' amend read SYSID from column 7.
                    myLine = New ListViewItem(myPayment)
                    myLine.SubItems.Add(myRs.Fields("cDESC").Value)
                    myLine.SubItems.Add(Format(myRs.Fields("cCREDITDATE").Value, "dd/MM/yyyy"))
                    myLine.SubItems.Add(myRs.Fields("FORENAME").Value + " " + myRs.Fields("SURNAME").Value)
                    myLine.SubItems.Add(Format(myRs.Fields("cDATEADDED").Value, "dd/MM/yyyy HH:mm"))
                    myLine.SubItems.Add(myRs.Fields("LFORENAME").Value + " " + myRs.Fields("LSURNAME").Value)
                    myLine.SubItems.Add(Format(myRs.Fields("cLASTDATE").Value, "dd/MM/yyyy HH:mm"))
                    myLine.SubItems.Add(myRs.Fields("SYSID").Value)
                    Me.lvAdjustments.Items.AddRange(New ListViewItem() {myLine})
                    myRs.MoveNext()
                End While
            End If
            myRs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Retrieving the Adjustments.", "Error", False, False)
        End Try
    End Sub
    Private Sub lvItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvItems.SelectedIndexChanged
        If lvItems.SelectedItems.Count <> 0 Then
            ' Selecting a line narrows the adjustments to that line's ID from column 7. Clearing
            ' the selection shows all of the order's adjustments again, but only once an order has
            ' been loaded into txtOrdNo.
            GetAdjustments(txtOrdNo.Text, " AND s3CREDITADJUSTMENTS.cITEMID=" & lvItems.SelectedItems(0).SubItems(7).Text)
        Else
            If txtOrdNo.Text <> "" Then
                GetAdjustments(txtOrdNo.Text, "")
            End If
        End If
    End Sub
    Private Sub btnAddNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        'An item must be selected before a credit adjustment can be added to it
        If lvItems.SelectedItems.Count <> 0 Then
            'This will call the check function and if the return value is not true then it will continue
            If CheckForErrors() <> True Then
                ' The values below must follow the column order in mySelect. Only the description
                ' goes in as an OleDb positional parameter, and the other values are written into
                ' the SQL text.
                Try

                    Dim mySelect As String = "", myFrom As String = ""

                    mySelect = "SYSID,cORDERNO,cITEMID,cCREDIT,cDESC,cCREDITDATE,cUSERID,cDATEADDED,cLASTUSERID,cLASTDATE"

                    Dim myNewID As Long
                    ' GetNewSeed supplies the new row's SYSID.
                    myNewID = GetNewSeed(myDad)
                    ' Str(Val(...)) gives a number with a dot for the decimal point: the text
                    ' "12.5" becomes 12.5 and then " 12.5". Dates are quoted as MM/dd/yyyy. The
                    ' current user and Now are stored both as the creator and as the last
                    ' modifier.
                    myFrom = myNewID.ToString + _
                           "," + txtOrdNo.Text + "," + lvItems.SelectedItems(0).SubItems(7).Text + "," + Str(Val(txtAdjustment.Text)) + ",?,'" + Format(dtpPaymentDate.Value, "MM/dd/yyyy") + "'," + _
                           Str(myDad.UserId) + ",'" + Format(Now, "MM/dd/yyyy HH:mm") + "'," + _
                           Str(myDad.UserId) + ",'" + Format(Now, "MM/dd/yyyy HH:mm") + "'"
                    Dim oleCmd As New OleDbCommand("INSERT INTO s3CREDITADJUSTMENTS (" & mySelect & ") VALUES (" & myFrom & ")", myDad.myOleConnection)
                    oleCmd.Parameters.AddWithValue("?", txtDesc.Text)
                    oleCmd.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Adding the New Credit Adjustment.", "Error", False, False)
                End Try
                ' The list is reloaded for the whole order whether or not the insert succeeded,
                ' which also drops any line filter.
                GetAdjustments(txtOrdNo.Text, "")
            End If
        Else
            cMsgBoxOK("Ok", "You must Select an Item from the List to Add a New Credit Price to.", "No Item Selected", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Returns True when a problem is found, so callers continue only on False. Checks stop at the
    ''' first failure, giving one message and focusing the control at fault.
    ''' </summary>
    Private Function CheckForErrors(Optional ByVal bAdding As Boolean = True) As Boolean
        Dim myError As Boolean = False
        If Not myError Then
            'Check whether a ReValue has been entered and if it hasn't then prevent it from being added
            If Trim(txtAdjustment.Text) = "" Or Val(txtAdjustment.Text) = 0 Then
                myError = True
                cMsgBoxOK("Ok", "You must enter a New Credit Value before Adding.", "No Value", False, False)
                txtAdjustment.Focus()
                txtAdjustment.SelectAll()
            End If
        End If
        If Not myError Then
            ' Compares date parts only, so any time today is allowed and anything from tomorrow on
            ' is not.
            If dtpPaymentDate.Value.Date > Now.Date Then
                myError = True
                cMsgBoxOK("Ok", "Cannot set the Adjustment Date ahead of Today.", "Date Error", False, False)
                dtpPaymentDate.Focus()
            End If
        End If
        ' Only when adding: each line may hold one adjustment, and a non-zero GetID result is
        ' taken to mean one already exists. Amending passes False, because the row being edited
        ' would otherwise match itself.
        If Not myError And bAdding Then
            If Not GetID("cITEMID", "s3CREDITADJUSTMENTS", "cITEMID=" & lvItems.SelectedItems(0).SubItems(7).Text, myDad) = 0 Then
                myError = True
                cMsgBoxOK("Ok", "Cannot Add the New Credit Adjustment value as there is already one Assigned to this item.", "Already Exists", False, False)
            End If
        End If

        Return myError
    End Function
    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' The change goes ahead only when cMsgBox returns 1.
        Dim RemoveReply As Long = cMsgBox("Yes", "No", "Warning: This operation cannot be undone." + vbCrLf + "Are you Sure you want to Remove the Ticked Credit Adjustments?", "Please Confirm", False, False)
        If RemoveReply = 1 Then
            Dim myList As ListViewItem = Nothing
            ' Each ticked row is deleted by the SYSID in column 7 and removed from the list. Each
            ' delete has its own Try, so one failure shows a message and the rest still run, and a
            ' row that fails stays in the list.
            For Each myList In lvAdjustments.Items
                If myList.Checked = True Then
                    Try
                        DelData("s3CREDITADJUSTMENTS", "SYSID=" & myList.SubItems(7).Text)
                        myList.Remove()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Deleting a Credit Adjustment.", "Error", False, False)
                    End Try
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Builds DELETE from the raw table name and WHERE text. myDad's OleDb connection must already
    ''' be open, because none of these helpers opens it.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim oleCmd As OleDbCommand
        Dim frmHome As frmBellerophon
        Dim SQL As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        oleCmd = New OleDbCommand
        frmHome = myDad
        oleCmd.CommandText = SQL
        oleCmd.Connection = frmHome.myOleConnection
        oleCmd.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Builds an INSERT from raw field and value lists, so the caller supplies quoting and
    ''' formatting.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim oleCmd As OleDbCommand
        Dim frmHome As frmBellerophon
        Dim SQL As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        oleCmd = New OleDbCommand
        frmHome = myDad
        oleCmd.CommandText = SQL
        oleCmd.Connection = frmHome.myOleConnection
        oleCmd.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Sets one column. mySetVal goes into the SQL unchanged, so callers quote dates and strings
    ''' themselves, as btnAmend does.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim oleCmd As OleDbCommand
        Dim frmHome As frmBellerophon
        Dim SQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        oleCmd = New OleDbCommand
        frmHome = myDad
        oleCmd.CommandText = SQL
        oleCmd.Connection = frmHome.myOleConnection
        oleCmd.ExecuteScalar()
    End Sub
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearLine()
    End Sub
    ''' <summary>
    ''' Resets the editor to an empty adjustment dated today. Amend stays disabled until an
    ''' adjustment is selected again.
    ''' </summary>
    Private Sub ClearLine()
        Me.txtAdjustment.Text = ""
        Me.txtDesc.Text = ""
        ' The dd/MM/yyyy text is converted back to a Date, which is today at midnight.
        Me.dtpPaymentDate.Value = Format(Now, "dd/MM/yyyy")
        Me.txtAddBy.Text = ""
        Me.txtAddDate.Text = ""
        Me.txtModBy.Text = ""
        Me.txtModDate.Text = ""
        btnAmend.Enabled = False
    End Sub
    Private Sub lvAdjustments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAdjustments.SelectedIndexChanged
        If lvAdjustments.SelectedItems.Count <> 0 Then
            ' Selecting an adjustment loads it into the editor and allows Amend; clearing the
            ' selection empties the editor.
            GetLine()
            btnAmend.Enabled = True
        Else
            ClearLine()
        End If
    End Sub
    ''' <summary>
    ''' Copies columns 0 to 6 of the selected adjustment into the editor; column 7, the SYSID, is
    ''' read again when amending.
    ''' </summary>
    Private Sub GetLine()
        Me.txtAdjustment.Text = Me.lvAdjustments.SelectedItems(0).SubItems(0).Text
        Me.txtDesc.Text = Me.lvAdjustments.SelectedItems(0).SubItems(1).Text
        ' The dd/MM/yyyy text shown in the list is converted back to a Date for the picker.
        Me.dtpPaymentDate.Value = Me.lvAdjustments.SelectedItems(0).SubItems(2).Text
        Me.txtAddBy.Text = Me.lvAdjustments.SelectedItems(0).SubItems(3).Text
        Me.txtAddDate.Text = Me.lvAdjustments.SelectedItems(0).SubItems(4).Text
        Me.txtModBy.Text = Me.lvAdjustments.SelectedItems(0).SubItems(5).Text
        Me.txtModDate.Text = Me.lvAdjustments.SelectedItems(0).SubItems(6).Text
    End Sub
    Private Sub btnAmend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAmend.Click
        ' The duplicate-per-line check is skipped, since the row already exists.
        If CheckForErrors(False) <> True Then
            Try
                ' Sends five separate UPDATEs for the same SYSID, covering amount, description,
                ' credit date, last user and last date. If one fails, the ones before it stay
                ' applied. The creator and date added are never changed.
                UpdateData("s3CREDITADJUSTMENTS", "cCREDIT", Str(Val(Me.txtAdjustment.Text)), "SYSID=" & lvAdjustments.SelectedItems(0).SubItems(7).Text)
                Dim oleCmd As New OleDbCommand("UPDATE s3CREDITADJUSTMENTS SET cDESC=? WHERE SYSID=" & lvAdjustments.SelectedItems(0).SubItems(7).Text, myDad.myOleConnection)
                oleCmd.Parameters.AddWithValue("?", Me.txtDesc.Text)
                oleCmd.ExecuteScalar()
                UpdateData("s3CREDITADJUSTMENTS", "cCREDITDATE", "'" & Format(Me.dtpPaymentDate.Value, "MM/dd/yyyy") & "'", "SYSID=" & lvAdjustments.SelectedItems(0).SubItems(7).Text)
                UpdateData("s3CREDITADJUSTMENTS", "cLASTUSERID", Str(myDad.UserId), "SYSID=" & lvAdjustments.SelectedItems(0).SubItems(7).Text)
                UpdateData("s3CREDITADJUSTMENTS", "cLASTDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm") & "'", "SYSID=" & lvAdjustments.SelectedItems(0).SubItems(7).Text)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Amending the Credit Adjustment.", "Error", False, False)
            End Try
            ' After amending, the list reloads all of the order's adjustments and the editor is
            ' cleared.
            GetAdjustments(txtOrdNo.Text, "")
            ClearLine()
        End If
    End Sub

    ''' <summary>
    ''' MouseHover handler for every control. It uses the control's Text as the help caption and
    ''' falls back to "Help" when the Text is empty or cannot be read, and it passes the form and
    ''' control names to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myText As String
        Try
            myText = sender.text
        Catch ex As Exception
            myText = "Help"
        End Try
        If myText = "" Then myText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myText, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, so a container's children get the hover handler before
    ''' the container does. Each call adds another handler, so it runs once, from Load.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim myControl As System.Windows.Forms.Control
        For Each myControl In ParentCont.Controls
            If myControl.Controls.Count > 0 Then
                ItterateControls(myControl)
            End If
            Try
                AddHandler myControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
