' Lists sales orders from the database and shows details of a chosen one. FormStart, the refresh
' button and the search button (or Enter in the search box) all go through PopOrderList, which
' builds a SQL query and reads an ADODB recordset over myDad.myConnection into the list view.
' myDad must therefore be set before FormStart is called. Double-clicking a row calls
' GetOrderDetails, which recovers the order id from the row's "SO" text and fills the ordered-by
' and order-level boxes. On load every control gets a MouseHover help handler, and on dispose the
' owning frmSalesOrders is told through its bSalesView flag, so mymum must also be set.
Imports ADODB

Public Class frmSalesView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Owning orders form; its bSalesView flag is cleared when this form is disposed, so it must be
    ''' assigned before the form closes.
    ''' </summary>
    Public mymum As frmSalesOrders
    Public MainForm As Form
    ''' <summary>
    ''' Supplies the open database connection used by both queries and is passed to ShowHelp.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Paints a diagonal gradient from white to the shared standard colour over the client area,
    ''' after the base background is drawn.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any error while building or using the brush is ignored, leaving the plain background
        ' from the base call.
        On Error Resume Next
        ' When bRemote is set, only the plain base background is drawn.
        If bRemote = True Then Exit Sub
        Dim lgbrush As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(lgbrush, Me.ClientRectangle)
        lgbrush.Dispose()
    End Sub
    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub FormStart()
        PopOrderList("DATE")
    End Sub

    ''' <summary>
    ''' myFilter "DATE" filters on the inclusive range between the two date pickers; any other value
    ''' filters by order numbers starting with the digits in txtFindOrder.
    ''' </summary>
    Private Sub PopOrderList(ByVal myFilter As String)
        Dim rs As New ADODB.Recordset
        Dim x As Integer
        Dim lvItemX As ListViewItem
        Dim sSql As String
        Dim sORDERNO As String
        Dim lItemCount As Long
        sSql = "SELECT ORDERS.SYSID AS ORDERNO, ORDERS.ORDDATE AS ORDERDATE, s3SALESOUTLETS.NAME AS OUTLET, " _
                & "s3CUSTOMER.NAME AS CUSTNAME " _
                & "FROM s3ORDERS AS ORDERS LEFT OUTER JOIN " _
                & "s3CUSTOMER ON ORDERS.CUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN " _
                & "s3SALESOUTLETS ON ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID "

        If myFilter = "DATE" Then
            ' Dates go into the SQL as quoted MM/dd/yyyy text, so day 5 of month 3 becomes
            ' '03/05/' followed by the year.
            sSql = sSql & "WHERE (ORDERS.ORDDATE >= '" & Format$(dtpFrom.Value, "MM/dd/yyyy") & "') "
            sSql = sSql & "AND (ORDERS.ORDDATE <= '" & Format$(dtpTo.Value, "MM/dd/yyyy") & "')"
        Else
            ' Single quotes are doubled so typed text stays inside the literal. The trailing %
            ' makes a prefix match, so "12" finds orders 12, 120 and 1234.
            sSql = sSql & "WHERE (ORDERS.SYSID like '" & Replace(txtFindOrder.Text, "'", "''") & "%')"
        End If

        ' A keyset cursor is opened so RecordCount returns the real row count, which drives the
        ' loop below.
        rs.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        lItemCount = rs.RecordCount
        ' The list is cleared even when nothing matches, so an empty result shows an empty list
        ' and "0 Order(s)".
        lviewOrderList.Items.Clear()
        If lItemCount > 0 Then
            rs.MoveFirst()
            For x = 0 To lItemCount - 1
                ' The "SO" prefix is what GetOrderDetails strips off (two characters) to get the
                ' numeric id back, so both must change together.
                sORDERNO = "SO" & rs.Fields("ORDERNO").Value.ToString
                lvItemX = New ListViewItem(sORDERNO)
                ' Outlet and customer come from LEFT OUTER JOINs and can be null when no match
                ' exists, hence FixNull.
                lvItemX.SubItems.Add(FixNull(rs.Fields("OUTLET").Value))
                lvItemX.SubItems.Add(FixNull(rs.Fields("CUSTNAME").Value))
                ' Shown as dd/MM/yyyy, unlike the MM/dd/yyyy used in the date filter.
                lvItemX.SubItems.Add(Format$(rs.Fields("ORDERDATE").Value, "dd/MM/yyyy"))
                lviewOrderList.Items.AddRange(New ListViewItem() {lvItemX})
                rs.MoveNext()
            Next
        End If
        rs.Close()
        ' Label uses the recordset count rather than the list's item count.
        lblOrderCount.Text = lItemCount.ToString & " Order(s)"
    End Sub
    ''' <summary>
    ''' Needs a selected row in lviewOrderList, which the double-click handler checks. The query
    ''' joins the order to its detail lines and many lookup tables, so it returns one row per detail
    ''' line. Only the first row's header fields are read here. The id is taken from the row text
    ''' from the third character on, so "SO1234" gives 1234, placed unquoted in the WHERE clause.
    ''' </summary>
    Private Sub GetOrderDetails()
        Dim rs As New ADODB.Recordset
        Dim sSQL As String
        ' LOAD ORDER 
        sSQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3ORDERS.ORDDATE AS ORDERDATE, s3ORDERSTATUS.sCODE AS STATUSCODE, " _
                & "s3ORDERSTATUS.sDESCRIPTION AS STATUSDESC, s3ORDERPROGRESS.oCODE AS PROGCODE, " _
                & "s3ORDERPROGRESS.oDESCRIPTION AS PROGDESC, s3ORDERS.LEGACYNO AS OLDORDERNO, " _
                & "s3SALESOUTLETS.NAME AS SHOWROOMNAME, s3SALESOUTLETS.CUSTOMERNO AS SHOWROOMNO, " _
                & "s3SALESOUTLETS.ACCOUNTNO AS SHOWROOMACCNO, s3STAFF_1.FORENAME AS TAKENBYF, " _
                & "s3STAFF_1.SURNAME AS TAKENBYS, s3RANGES_1.rRANGENAME AS DEFRANGE, " _
                & "s3COLOURS_1.cCODE AS DEFCARCCODE, s3COLOURS_1.cDESCRIPTION AS DEFCARCDESC, " _
                & "s3STOCKDESCRIPTION_1.sOURCODE AS DEFHANDLE, s3STOCKDESCRIPTION_2.sOURCODE AS ITEMCODE, " _
                & "s3ORDERDETAIL.sQTY AS ITEMQTY, s3ORDERHANDING.hCODE AS ITEMHAND, " _
                & "s3ORDERDECOREND.dCODE AS ITEMDECCODE, s3ORDERDECORENDHAND.dCODE AS ITEMDECHAND, " _
                & "s3STOCKDESCRIPTION_2.sSHORTDESC AS ITEMDESC, s3ORDERDETAIL.sLIST AS ITEMLIST, " _
                & "s3ORDERTYPELEVEL1.lDESC AS LEVEL1, s3ORDERTYPELEVEL2.lDESC AS LEVEL2, " _
                & "s3ORDERTYPELEVEL3.lDESC AS LEVEL3, s3ORDERTYPELEVEL4.lDESC AS LEVEL4, " _
                & "s3ORDERTYPELEVEL5.lDESC AS LEVEL5, s3ORDERTYPELEVEL6.lDESC AS LEVEL6, " _
                & "s3ORDERTYPELEVEL7.lDESC AS LEVEL7, s3SALESOUTLETSADDRESSES.ADDRESS1 AS SHOWROOMADD1, " _
                & "s3SALESOUTLETSADDRESSES.ADDRESS2 AS SHOWROOMADD2, s3SALESOUTLETSADDRESSES.ADDRESS3 AS SHOWROOMADD3, " _
                & "s3SALESOUTLETSADDRESSES.ADDRESS4 AS SHOWROOMADD4, s3SALESOUTLETSADDRESSES.ADDRESS5 AS SHOWROOMADD5, " _
                & "s3SALESOUTLETSADDRESSES.POSTCODE AS SHOWROOMPCODE,s3CUSTOMER.NAME AS CUSTNAME, " _
                & "s3CUSTOMERADDRESSES.ADDRESS1 AS CUSTADD1, s3CUSTOMERADDRESSES.ADDRESS2 AS CUSTADD2, " _
                & "s3CUSTOMERADDRESSES.ADDRESS3 AS CUSTADD3, s3CUSTOMERADDRESSES.ADDRESS4 AS CUSTADD4, " _
                & "s3CUSTOMERADDRESSES.ADDRESS5 AS CUSTADD5, s3CUSTOMERADDRESSES.POSTCODE AS CUSTPCODE, " _
                & "s3STOCKDESCRIPTION.sOURCODE AS ITEMHANDLE, s3RANGES.rRANGENAME AS ITEMRANGE, " _
                & "s3COLOURS.cDESCRIPTION AS ITEMCARCCOLOUR, s3ORDERPRICE.sDISCOUNT AS CUSTDISC, " _
                & "s3ORDERDETAIL.sTotalDisc AS ITEMDISC, s3ORDERPRICE.sFURN AS FURN, " _
                & "s3ORDERPRICE.sAPPL AS APPL, s3ORDERPRICE.sTILE AS TILE, s3ORDERPRICE.sFLOOR AS FLOOR, " _
                & "s3ORDERINFO.sREQDELDATE AS REQDELDATE, s3ORDERINFO.sACTDATE AS ACTDELDATE, " _
                & "s3STAFF.FORENAME AS CONTACTF, s3STAFF.SURNAME AS CONTACTS, s3STOCKTYPES.sTYPECODE AS ITEMSTOCKTYPE, " _
                & "s3CUSTOMER.ACCOUNTNO AS CUSTACCNO, s3ORDERDETAIL.sLINENOTES AS ITEMNOTES, " _
                & "s3ORDERINFO.sNOTES AS NOTES, s3STAFF_2.FORENAME as ORDERBYF, s3STAFF_2.SURNAME as ORDERBYS " _
                & "FROM s3ORDERS AS s3ORDERS LEFT OUTER JOIN " _
                & "s3STAFF AS s3STAFF_2 ON s3ORDERS.USERID = s3STAFF_2.USERid LEFT OUTER JOIN " _
                & "s3ORDERINFO AS s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN " _
                & "s3ORDERTYPE AS s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID LEFT OUTER JOIN " _
                & "s3ORDERPRICE AS s3ORDERPRICE ON s3ORDERS.SYSID = s3ORDERPRICE.sORDERNO LEFT OUTER JOIN " _
                & "s3ORDERDETAIL AS s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID LEFT OUTER JOIN " _
                & "s3ORDERSTATUS AS s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN " _
                & "s3ORDERPROGRESS AS s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN " _
                & "s3SALESOUTLETS AS s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID LEFT OUTER JOIN " _
                & "s3CUSTOMER AS s3CUSTOMER ON s3ORDERS.DELID = s3CUSTOMER.SYSID LEFT OUTER JOIN " _
                & "s3CUSTOMERADDRESSES AS s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID LEFT OUTER JOIN " _
                & "s3SALESOUTLETSADDRESSES AS s3SALESOUTLETSADDRESSES ON " _
                & "s3SALESOUTLETS.SYSID = s3SALESOUTLETSADDRESSES.CUSTOMERID LEFT OUTER JOIN " _
                & "s3STAFF AS s3STAFF ON s3ORDERINFO.sSALES = s3STAFF.SYSID LEFT OUTER JOIN " _
                & "s3RANGES AS s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID LEFT OUTER JOIN " _
                & "s3COLOURS AS s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID LEFT OUTER JOIN " _
                & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION ON s3ORDERINFO.sDEFHANDLE = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN " _
                & "s3STAFF AS s3STAFF_1 ON s3ORDERINFO.sCONTACT = s3STAFF_1.SYSID LEFT OUTER JOIN " _
                & "s3ORDERHANDING AS s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN " _
                & "s3ORDERDECOREND AS s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN " _
                & "s3ORDERDECORENDHAND AS s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN " _
                & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID LEFT OUTER JOIN " _
                & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_2 ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION_2.sSTOCKID LEFT OUTER JOIN " _
                & "s3RANGES AS s3RANGES_1 ON s3ORDERDETAIL.sRANGE = s3RANGES_1.SYSID LEFT OUTER JOIN " _
                & "s3COLOURS AS s3COLOURS_1 ON s3ORDERDETAIL.sCARCASS = s3COLOURS_1.SYSID LEFT OUTER JOIN " _
                & "s3STOCKTYPES AS s3STOCKTYPES ON s3STOCKDESCRIPTION_1.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN " _
                & "s3ORDERTYPELEVEL1 AS s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID LEFT OUTER JOIN " _
                & "s3ORDERTYPELEVEL2 AS s3ORDERTYPELEVEL2 ON s3ORDERTYPE.sLEVEL2 = s3ORDERTYPELEVEL2.SYSID LEFT OUTER JOIN " _
                & "s3ORDERTYPELEVEL3 AS s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN " _
                & "s3ORDERTYPELEVEL4 AS s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID LEFT OUTER JOIN " _
                & "s3ORDERTYPELEVEL5 AS s3ORDERTYPELEVEL5 ON s3ORDERTYPE.sLEVEL5 = s3ORDERTYPELEVEL5.SYSID LEFT OUTER JOIN " _
                & "s3ORDERTYPELEVEL6 AS s3ORDERTYPELEVEL6 ON s3ORDERTYPE.sLEVEL6 = s3ORDERTYPELEVEL6.SYSID LEFT OUTER JOIN " _
                & "s3ORDERTYPELEVEL7 AS s3ORDERTYPELEVEL7 ON s3ORDERTYPE.sLEVEL7 = s3ORDERTYPELEVEL7.SYSID " _
                & "WHERE(s3ORDERS.SYSID = " & Mid$(lviewOrderList.SelectedItems(0).SubItems(0).Text, 3, Len(lviewOrderList.SelectedItems(0).SubItems(0).Text)) & ")"
        ' Keyset cursor again so RecordCount can be tested below.
        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        ' With no rows the text boxes keep whatever they showed before.
        If rs.RecordCount > 0 Then
            txtOrderedBy.Text = FixNull(rs.Fields("ORDERBYF").Value) & " " & FixNull(rs.Fields("ORDERBYS").Value)

            ' Builds one line of the seven order-type levels, each prefixed by its number, in the
            ' form "1.x 2.y ... 7.z". A level with no match still shows its number followed by
            ' whatever FixNull returns.
            txtOrderLevels.Text = "1." & FixNull(rs.Fields("LEVEL1").Value) & " "
            txtOrderLevels.Text = txtOrderLevels.Text & "2." & FixNull(rs.Fields("LEVEL2").Value) & " "
            txtOrderLevels.Text = txtOrderLevels.Text & "3." & FixNull(rs.Fields("LEVEL3").Value) & " "
            txtOrderLevels.Text = txtOrderLevels.Text & "4." & FixNull(rs.Fields("LEVEL4").Value) & " "
            txtOrderLevels.Text = txtOrderLevels.Text & "5." & FixNull(rs.Fields("LEVEL5").Value) & " "
            txtOrderLevels.Text = txtOrderLevels.Text & "6." & FixNull(rs.Fields("LEVEL6").Value) & " "
            txtOrderLevels.Text = txtOrderLevels.Text & "7." & FixNull(rs.Fields("LEVEL7").Value)

        End If
        rs.Close()
    End Sub

    Private Sub lviewOrderList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewOrderList.DoubleClick
        ' GetOrderDetails reads SelectedItems(0), so nothing happens without a selection.
        If lviewOrderList.SelectedItems.Count = 0 Then Exit Sub
        GetOrderDetails()
    End Sub

    Private Sub lviewOrderList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewOrderList.SelectedIndexChanged
    End Sub

    Private Sub txtFindOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown
        ' An empty box never triggers a search, because the prefix match would then return every
        ' order.
        If txtFindOrder.Text = "" Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            ' Goes through the button so Enter and clicking run the same search.
            btnOrderSearch.PerformClick()
        End If
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Keeps From no later than To. Setting the value re-raises this event, but the condition
        ' is then false, so it does not loop.
        If dtpFrom.Value > dtpTo.Value Then
            dtpFrom.Value = dtpTo.Value
        End If
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' Mirror of the From check: To is pulled back up to From rather than allowed below it.
        If dtpTo.Value < dtpFrom.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub

    Private Sub btnOrderSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOrderSearch.Click
        ' Any value other than "DATE" selects the order-number filter in PopOrderList.
        PopOrderList("ORDERNO")
    End Sub

    Private Sub btnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshList.Click
        ' Re-runs the date-range query with the current picker values.
        PopOrderList("DATE")
    End Sub

    Private Sub txtFindOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
        ' Only digits may be typed, since the typed text becomes a numeric order prefix. Character
        ' code 8 (backspace) is let through so the user can delete.
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtFindOrder_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindOrder.TextChanged

    End Sub

    ''' <summary>
    ''' Hover help for any control. The sender's Text is used as the help title. When reading it
    ''' throws, or it is empty, the title falls back to "Help". The form name, control name and
    ''' myDad are passed to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sHelpName As String
        Try
            sHelpName = sender.text
        Catch ex As Exception
            sHelpName = "Help"
        End Try
        If sHelpName = "" Then sHelpName = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sHelpName, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first. Containers get the handler themselves and also recurse
    ''' into their children, so every nested control is covered.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim objCont As Control
        For Each objCont In ParentCont.Controls
            If objCont.Controls.Count > 0 Then
                ItterateControls(objCont)
            End If
            ' A control that refuses the handler is skipped silently so the walk continues.
            Try
                AddHandler objCont.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Help handlers are attached once at load, so controls added later get no hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on Load, alongside frmGen_Load, and applies the shared skin.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    Private Sub frmSalesView_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Lets the owning orders form know this view is gone; throws if mymum was never assigned.
        mymum.bSalesView = False
    End Sub
End Class
