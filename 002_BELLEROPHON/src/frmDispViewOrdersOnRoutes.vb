''' <summary>
''' Plots delivery routes and order locations on a scrollable map image held in pbMap inside the
''' panel pMap. Route and order data come from ADO recordsets on myDad.myConnection. Grid
''' easting/northing values, either stored on route waypoints or looked up from postcodes in
''' s3UKPOST, are scaled by bScale into pixel offsets from a bottom-left origin (basexP, baseyP).
''' drawPoint2 draws waypoint circles joined by lines and DrawPoint stamps icons; both copy the
''' current map into a new bitmap, draw on it and swap it into pbMap and bmp2, which the Paint
''' handler redraws. FormStart must run first, because it loads the detail map, sets the origin and
''' scroll ranges and fills the route list; Clear and Swap restore one of the two unmarked base
''' images held in pbDetailMap and pbPlainMap.
''' </summary>
Public Class frmDispViewOrdersOnRoutes

    ''' <summary>
    ''' Owner form; its myConnection is the ADO connection that every query here opens against, and
    ''' it is also passed to DelUserScreen and ShowHelp.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Form whose bViewOrders flag is cleared when this form is disposed.
    ''' </summary>
    Public mymum As frmDispAssignOrders

    Public MainForm As Form
    Dim xPixOff As Double
    Dim ypixoff As Double
    ''' <summary>
    ''' Scale from grid units to pixels: each easting or northing is multiplied by 10 and then by
    ''' this factor, so an easting of 300000 lands 300000 × 10 × 0.00237 = 7110 pixels right of the
    ''' origin.
    ''' </summary>
    Dim bScale As Double = 0.00237
    Dim basexM As Double = 0
    Dim baseyM As Double = 0
    ''' <summary>
    ''' Pixel origin of the grid on the map image; ResetMap keeps x at 0 and sets y to the image
    ''' height, so northings count upward from the bottom edge.
    ''' </summary>
    Dim basexP As Double = 0
    Dim baseyP As Double = 0
    Dim gr As System.Drawing.Graphics
    ''' <summary>
    ''' x1/y1 hold the pixel position of the previous route waypoint so drawPoint2 can join it to
    ''' the next one; x1 = 0 means there is no previous point and no line is drawn.
    ''' </summary>
    Dim x1 As Single
    Dim x2 As Single
    Dim y1 As Single
    Dim y2 As Single
    ''' <summary>
    ''' Image that the pbMap Paint handler draws; every drawing or map change points it at whatever
    ''' pbMap.Image now holds.
    ''' </summary>
    Dim bmp2 As Bitmap

    ''' <summary>
    ''' Which base map is showing, "DETAIL" or "PLAIN"; it decides what Clear restores and what Swap
    ''' switches to.
    ''' </summary>
    Dim myCurrentMap As String = "DETAIL"
    ''' <summary>
    ''' Set whenever a route's check box changes, so the next View clears earlier drawings first;
    ''' while it stays False, View draws over the current map.
    ''' </summary>
    Dim myCheckChanged As Boolean = False

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Any error in creating or filling the brush skips to the next statement instead of
        ' interrupting painting.
        On Error Resume Next
        ' Diagonal gradient from white to the shared stdCRed/stdCGreen/stdCBlue colour across the
        ' whole client area.
        Dim br As New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Drawing.Color.White, Drawing.Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(br, Me.ClientRectangle)
        br.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmDispViewRoutes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each cleanup step has its own Try, so a failure in the first (for example mymum never
        ' set) still lets DelUserScreen run.
        Try
            mymum.bViewOrders = False
        Catch ex As Exception

        End Try
        Try
            ' Tag must hold a value convertible to Long; otherwise the conversion fails and the
            ' error is swallowed.
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Applies the shared skin when the form loads; frmGen_Load also handles Load, to attach
        ' the help hooks.
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Must run before any route or order is drawn: until ResetMap has set baseyP to the image
    ''' height, plotted points would fall above the map.
    ''' </summary>
    Public Sub FormStart()
        ' Starts on the detail map; pbDetailMap and pbPlainMap hold the base images, and drawing
        ' only ever happens on copies of them.
        bmp2 = pbDetailMap.Image
        pbMap.Image = pbDetailMap.Image
        Me.pbMap.Refresh()
        myCurrentMap = "DETAIL"

        dtpFrom.Value = Now
        ' Default window for unassigned orders: today to a week ahead.
        dtpTo.Value = Now.AddDays(7)
        ResetMap()
        ' Called twice: the first call sets the scroll bars' Minimum and Maximum, which may move
        ' their Values, and the second repositions pbMap from those settled Values.
        ResetMap()
        PopRoutesLIST()
    End Sub

    ''' <summary>
    ''' Reloads lviewRoutes from s3DISPROUTES: column 0 is the route name, column 1 its description,
    ''' and column 2 an empty cell coloured with the stored rCOLOR, which btnView reads back as the
    ''' drawing colour. Any error, including a null description or colour, shows one message and
    ''' leaves the list as far as it got.
    ''' </summary>
    Private Sub PopRoutesLIST()
        Dim myFont As Drawing.Font
        Dim rsTemp As ADODB.Recordset
        Dim SQL As String
        Dim myColor As Drawing.Color
        Try
            rsTemp = New ADODB.Recordset
            myFont = lviewRoutes.Font
            SQL = "SELECT * FROM s3DISPROUTES"
            rsTemp.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            lviewRoutes.Items.Clear()
            If rsTemp.RecordCount > 0 Then
                rsTemp.MoveFirst()
                Dim myRouteName As String
                Dim myItem As ListViewItem
                ' Rows are walked by RecordCount rather than by testing EOF.
                For myRECORD As Short = 1 To rsTemp.RecordCount
                    myRouteName = CType(rsTemp.Fields("rROUTENAME").Value, String)
                    ' rCOLOR is a packed 32-bit ARGB value; FromArgb(Int32) unpacks alpha, red,
                    ' green and blue from it.
                    myColor = Drawing.Color.FromArgb(CType(rsTemp.Fields("rCOLOR").Value, Int32))
                    myItem = New System.Windows.Forms.ListViewItem(myRouteName)
                    ' Without this the item's own style would override the colour cell's back
                    ' colour.
                    myItem.UseItemStyleForSubItems = False
                    myItem.SubItems.Add(rsTemp.Fields("rROUTEDESC").Value)
                    myItem.SubItems.Add("", Drawing.Color.Firebrick, myColor, myFont)
                    lviewRoutes.Items.Add(myItem)
                    rsTemp.MoveNext()
                Next myRECORD
            End If
            rsTemp.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Routes List.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Redraws bmp2 at its natural size; exceptions, such as bmp2 being Nothing, are ignored.
    ''' </summary>
    Private Sub pbMap_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbMap.Paint
        Try
            e.Graphics.DrawImageUnscaled(bmp2, 0, 0)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Scrolling moves the picture box rather than its contents: Left becomes pMap.Left minus the
    ''' bar's Value.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        pbMap.Left = pMap.Left - HScrollBar1.Value
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        pbMap.Top = pMap.Top - VScrollBar1.Value
    End Sub

    ''' <summary>
    ''' Sizes pbMap to its image and derives scroll ranges from how far the image overhangs the pMap
    ''' viewport. The left panel width and scroll bar width are added horizontally, and the label,
    ''' splitter and scroll bar heights vertically. It also resets the pixel origin to the
    ''' bottom-left corner.
    ''' </summary>
    Private Sub ResetMap()
        pbMap.Top = pMap.Top - VScrollBar1.Value
        pbMap.Left = pMap.Left - HScrollBar1.Value
        pbMap.Height = pbMap.Image.Height
        pbMap.Width = pbMap.Image.Width


        HScrollBar1.Minimum = pMap.Left
        ' Example: a 3000-pixel-wide image in a 900-pixel viewport, with a 200-pixel left panel
        ' and a 17-pixel scroll bar, gives a Maximum of 3000 - 900 + 200 + 17 = 2317.
        HScrollBar1.Maximum = pbMap.Width - pMap.Width + pLeft.Width + VScrollBar1.Width
        VScrollBar1.Minimum = pMap.Top
        VScrollBar1.Maximum = pbMap.Height - pMap.Height + Label1.Height + Splitter4.Height + HScrollBar1.Height

        ' The origin must follow the image height, since every y position is baseyP minus the
        ' northing offset.
        basexP = 0
        baseyP = pbMap.Image.Height
    End Sub

    ''' <summary>
    ''' For each checked route, in list order, draws its waypoints in its list colour and then its
    ''' live orders; nothing happens when no route is checked.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If lviewRoutes.CheckedItems.Count > 0 Then
            ' A changed selection starts from a clean base map; an unchanged one is drawn again on
            ' top of what is already there.
            If myCheckChanged = True Then
                btnClearMap.PerformClick()
                myCheckChanged = False
            End If
            btnView.Enabled = False
            For myROUTECOUNT As Integer = 0 To lviewRoutes.Items.Count - 1
                If lviewRoutes.Items.Item(myROUTECOUNT).Checked = True Then
                    GetRoute(lviewRoutes.Items(myROUTECOUNT).SubItems(0).Text, Me.lviewRoutes.Items(myROUTECOUNT).SubItems(2).BackColor)
                    GetOrders(lviewRoutes.Items(myROUTECOUNT).SubItems(0).Text)
                End If
            Next myROUTECOUNT
            btnView.Enabled = True
            ' GetOrders leaves the progress panel visible between routes; it is hidden only once
            ' every checked route is done.
            pStatus.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Plots one route's waypoints, in the order the recordset returns them, as circles joined by
    ''' lines in RouteColor. The LEFT OUTER JOIN yields one row with a null SYSID for a route with
    ''' no waypoints, and the IsDBNull test skips that row.
    ''' </summary>
    Private Sub GetRoute(ByVal myRouteName As String, ByVal RouteColor As Drawing.Color)
        Dim myRoutes As New ADODB.Recordset
        Dim SQL As String = ""
        SQL = " SELECT     s3DISPROUTES.rROUTENAME, s3DISPROUTESWAYPOINTS.SYSID, s3DISPROUTESWAYPOINTS.rROUTEID, s3DISPROUTESWAYPOINTS.rORDER, " & _
              " s3DISPROUTESWAYPOINTS.rWAYCODE, s3DISPROUTESWAYPOINTS.rWAYREFE, s3DISPROUTESWAYPOINTS.rWAYREFN, " & _
              " s3DISPROUTESWAYPOINTS.rWAYDIST FROM s3DISPROUTES LEFT OUTER JOIN " & _
              " s3DISPROUTESWAYPOINTS ON s3DISPROUTES.SYSID = s3DISPROUTESWAYPOINTS.rROUTEID " & _
              " WHERE     (s3DISPROUTES.rROUTENAME = '" & Replace(myRouteName, "'", "''") & "')"
        myRoutes.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            myRoutes.MoveFirst()
            Do While myRoutes.EOF = False
                If Not IsDBNull(myRoutes.Fields("SYSID").Value) Then
                    ' rWAYREFE/rWAYREFN are read through ToString so that numeric or text columns
                    ' both convert; rWAYDIST sets the circle size.
                    GetFromNE(CType(myRoutes.Fields("rWAYREFE").Value.ToString, Int32), CType(myRoutes.Fields("rWAYREFN").Value.ToString, Int32), CType(myRoutes.Fields("rWAYDIST").Value, Int32), RouteColor)
                End If
                myRoutes.MoveNext()
            Loop
        Finally
            ' Closes the recordset even when a conversion throws.
            myRoutes.Close()
        End Try
        ' Resets the previous-point marker so the next route's first waypoint is not joined to
        ' this route's last one.
        x1 = 0
    End Sub

    ''' <summary>
    ''' Stamps an icon at the delivery postcode of every live order scheduled on the named route,
    ''' with progress shown in pStatus. A failing order, such as one with no delivery address row or
    ''' a null postcode, is logged to txtErrors and the loop moves on. A route with no live orders
    ''' only produces a message.
    ''' </summary>
    Private Sub GetOrders(ByVal myRouteName As String)

        Dim rsTemp As ADODB.Recordset
        Dim rsDETAIL As ADODB.Recordset
        Dim SQL As String = ""
        rsTemp = New ADODB.Recordset
        rsDETAIL = New ADODB.Recordset
        ' The outer query lists live orders (status cnstLIVEORDER) on scheduled runs of this
        ' route, ordered by order number; the postcode comes from a second query per order.
        SQL = "SELECT s3ORDERSCHEDROUTES.oORDERID AS ORDERNO, s3ORDERSCHEDROUTES.SYSID, s3DISPROUTES.rROUTENAME AS ROUTENAME, s3DISPSCHEDULEDROUTES.dDATE AS ROUTEDATE, " & _
              "s3DISPVANS.vNAME AS VANNAME, s3ORDERINFO.sREQDELDATE AS REQDELDATE, s3ORDERINFO.sACTDATE AS ACTDELDATE, s3ORDERSTATUS.SYSID AS ORDSTATUSID, s3ORDERSTATUS.sCODE AS STATUSCODE " & _
              "FROM s3ORDERSTATUS RIGHT OUTER JOIN s3ORDERS ON s3ORDERSTATUS.SYSID = s3ORDERS.ORDSTATUS LEFT OUTER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID " & _
              "RIGHT OUTER JOIN s3ORDERSCHEDROUTES LEFT OUTER JOIN s3DISPVANS RIGHT OUTER JOIN s3DISPSCHEDVANS ON s3DISPVANS.SYSID = s3DISPSCHEDVANS.vVANID " & _
              "RIGHT OUTER JOIN s3DISPSCHEDULEDROUTES ON s3DISPSCHEDVANS.vSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID ON s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID " & _
              "ON s3ORDERS.SYSID = s3ORDERSCHEDROUTES.oORDERID LEFT OUTER JOIN s3DISPROUTES RIGHT OUTER JOIN s3DISPROUTESCHEDID ON s3DISPROUTES.SYSID = s3DISPROUTESCHEDID.sSCHEDID " & _
              "ON s3DISPROUTESCHEDID.SYSID = s3DISPSCHEDULEDROUTES.dROUTEID WHERE (s3ORDERSTATUS.SYSID =" & cnstLIVEORDER & ")" & _
              " AND (s3DISPROUTES.rROUTENAME = '" & Replace(myRouteName, "'", "''") & "') ORDER BY ORDERNO"
        rsTemp.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rsTemp.RecordCount > 0 Then
            Dim mycounter As Short = 1
            pbStatus.Maximum = rsTemp.RecordCount
            ' Centres the progress panel over the map viewport.
            pStatus.Left = (pMap.Width / 2) - (pStatus.Width / 2)
            pStatus.Top = (pMap.Height / 2) - (pStatus.Height / 2)
            pStatus.Visible = True
            pStatus.Refresh()
            lblStatus.Refresh()
            rsTemp.MoveFirst()
            Do While rsTemp.EOF = False

                ' Each call returns an open recordset, which is closed before moving to the next
                ' order.
                rsDETAIL = RouteOrderDetail(CType(rsTemp.Fields("ORDERNO").Value, Long), "ASSIGNED")
                lblStatus.Text = myRouteName & " Order (" & mycounter.ToString & " of " & rsTemp.RecordCount.ToString & ")"

                lblStatus.Refresh()
                pbStatus.Value = mycounter
                Try
                    GetFromCode(CType(rsDETAIL.Fields("PCODE").Value, String), "SWANSEA")
                Catch ex As Exception
                    txtErrors.Text = txtErrors.Text & "Assigned Orders Error: Couldn't show location for Order SO" & rsTemp.Fields("ORDERNO").Value.ToString & vbCrLf
                End Try
                rsDETAIL.Close()
                rsTemp.MoveNext()
                mycounter += 1
            Loop

        Else
            cMsgBoxOK("Ok", "There were No Orders Found for Route " & myRouteName, "No Orders on Route", False, False)
        End If
        rsTemp.Close()

    End Sub

    ''' <summary>
    ''' Opens and returns the delivery-address recordset for one order; the caller owns it and must
    ''' Close it. "ASSIGNED" joins through the route schedule and keys on
    ''' s3ORDERSCHEDROUTES.oORDERID, while any other value keys on s3ORDERS.SYSID alone. Only
    ''' delivery addresses (DELIVERY = 'Y') count, and TOP (1) with CUSTID DESC keeps the one with
    ''' the highest address SYSID. No match gives an empty recordset, so reading PCODE from it then
    ''' throws.
    ''' </summary>
    Private Function RouteOrderDetail(ByVal myOrderNo As Long, ByVal mySQLType As String) As ADODB.Recordset
        Dim SQL As String = ""
        Dim rsDETAIL As New ADODB.Recordset
        If mySQLType = "ASSIGNED" Then
            SQL = "SELECT TOP (1) s3ORDERSCHEDROUTES.oORDERID AS ORDERNO, " & _
            "s3ORDERSCHEDROUTES.SYSID, s3CUSTOMERADDRESSES.SYSID AS CUSTID, s3SALESOUTLETS.NAME AS OUTLET, s3CUSTOMER.NAME AS CUSTNAME, " & _
            "s3DISPROUTES.rROUTENAME AS ROUTENAME, " & _
            "s3DISPSCHEDULEDROUTES.dDATE AS ROUTEDATE, " & _
            "s3DISPVANS.vNAME AS VANNAME, " & _
            "s3ORDERINFO.sREQDELDATE AS REQDELDATE, " & _
            "s3ORDERINFO.sACTDATE AS ACTDELDATE, " & _
            "s3ORDERSTATUS.SYSID AS ORDSTATUSID, s3ORDERSTATUS.sCODE AS STATUSCODE, s3CUSTOMERADDRESSES.POSTCODE AS PCODE FROM " & _
            "s3DISPROUTES RIGHT OUTER JOIN s3DISPROUTESCHEDID ON s3DISPROUTES.SYSID = s3DISPROUTESCHEDID.sSCHEDID RIGHT OUTER JOIN " & _
            "s3SALESOUTLETS RIGHT OUTER JOIN s3ORDERSTATUS RIGHT OUTER JOIN s3CUSTOMERADDRESSES LEFT OUTER JOIN s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = " & _
                "s3CUSTOMER.SYSID RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID ON s3ORDERSTATUS.SYSID = s3ORDERS.ORDSTATUS LEFT OUTER JOIN s3ORDERINFO ON " & _
                "s3ORDERS.SYSID = s3ORDERINFO.sORDERID ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET RIGHT OUTER JOIN " & _
                "s3ORDERSCHEDROUTES LEFT OUTER JOIN " & _
                "s3DISPVANS RIGHT OUTER JOIN s3DISPSCHEDVANS ON s3DISPVANS.SYSID = s3DISPSCHEDVANS.vVANID RIGHT OUTER JOIN " & _
                "s3DISPSCHEDULEDROUTES ON s3DISPSCHEDVANS.vSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID" & _
                " ON s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID ON s3ORDERS.SYSID = s3ORDERSCHEDROUTES.oORDERID" & _
                " ON s3DISPROUTESCHEDID.SYSID = s3DISPSCHEDULEDROUTES.dROUTEID" & _
            " WHERE (s3CUSTOMERADDRESSES.DELIVERY = 'Y')" & _
            " AND (s3ORDERSCHEDROUTES.oORDERID = " & myOrderNo.ToString & ") ORDER BY CUSTID DESC"
        Else

            SQL = "SELECT TOP (1) s3CUSTOMERADDRESSES.SYSID AS CUSTID, s3SALESOUTLETS.NAME AS OUTLET, s3CUSTOMER.NAME AS CUSTNAME, " & _
            "s3ORDERINFO.sREQDELDATE AS REQDELDATE, " & _
            "s3ORDERINFO.sACTDATE AS ACTDELDATE, " & _
            "s3ORDERSTATUS.SYSID AS ORDSTATUSID, s3ORDERSTATUS.sCODE AS STATUSCODE, s3CUSTOMERADDRESSES.POSTCODE AS PCODE, s3ORDERS.SYSID" & _
            " FROM " & _
             "s3SALESOUTLETS RIGHT OUTER JOIN s3ORDERINFO RIGHT OUTER JOIN s3ORDERSTATUS RIGHT OUTER JOIN s3CUSTOMERADDRESSES LEFT OUTER JOIN s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = " & _
                               "s3CUSTOMER.SYSID RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID ON s3ORDERSTATUS.SYSID = s3ORDERS.ORDSTATUS ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET" & _
            " WHERE (s3CUSTOMERADDRESSES.DELIVERY = 'Y') AND (s3ORDERS.SYSID = " & myOrderNo.ToString & ")" & _
            " ORDER BY CUSTID DESC"
        End If
        rsDETAIL.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Return rsDETAIL
    End Function

    ''' <summary>
    ''' Converts a waypoint's easting/northing to pixel offsets, echoes them into TextBox2/TextBox3,
    ''' and draws its circle.
    ''' </summary>
    Private Sub GetFromNE(ByVal east As Int32, ByVal north As Int32, ByVal radius As Int32, ByVal color1 As Drawing.Color)
        TextBox3.Text = north.ToString
        TextBox2.Text = east.ToString
        xPixOff = bScale * (east * 10)
        ypixoff = bScale * (north * 10)
        drawPoint2(radius, color1)
    End Sub

    ''' <summary>
    ''' Looks up the postcode, stores its easting in TextBox2 and northing in TextBox3, and stamps
    ''' the icon chosen by Sname. An unknown postcode yields 0/0, which puts the icon at the
    ''' bottom-left corner and leaves the view unscrolled.
    ''' </summary>
    Private Sub GetFromCode(ByVal pCode As String, ByVal Sname As String)
        Dim North_East As NorthEast = GetNorthEast(pCode)
        TextBox3.Text = North_East.North.ToString
        TextBox2.Text = North_East.East.ToString
        xPixOff = bScale * (North_East.East * 10)
        ypixoff = bScale * (North_East.North * 10)
        DrawPoint(Sname)
    End Sub

    ''' <summary>
    ''' Restores the unmarked plain base image, discarding all drawn points and lines.
    ''' </summary>
    Private Sub PlainClear()
        pbMap.Image = pbPlainMap.Image
        bmp2 = Nothing
        bmp2 = pbPlainMap.Image
        pbMap.Refresh()

    End Sub

    Private Sub DetailClear()
        pbMap.Image = pbDetailMap.Image
        bmp2 = Nothing
        bmp2 = pbDetailMap.Image
        pbMap.Refresh()
    End Sub

    ''' <summary>
    ''' Draws one waypoint: a hatched circle of diameter radmet centred on the current offsets, plus
    ''' a line from the previous waypoint when one exists. It draws on a copy of pbMap.Image and
    ''' then swaps the copy in.
    ''' </summary>
    Private Sub drawPoint2(ByVal Radius As Integer, ByVal color1 As Drawing.Color)
        Dim hbrush As New Drawing.Drawing2D.HatchBrush(Drawing.Drawing2D.HatchStyle.Percent50, color1, Drawing.Color.Transparent)
        Dim aPen As System.Drawing.Pen
        Dim cPen As System.Drawing.Pen
        aPen = New System.Drawing.Pen(color1, 2)
        cPen = New System.Drawing.Pen(hbrush, 2)

        ' Example: Radius 2 gives 2 × 1609.344 = 3218.688, and multiplying by 0.00237 gives a
        ' circle about 7.6 pixels across.
        Dim bRad As Single = CSng((Radius * 1609.344))
        Dim radmet As Single = CSng(bScale * bRad)

        x2 = basexP + xPixOff
        y2 = baseyP - ypixoff
        ' The bounding box's top-left corner is the centre less half the diameter, so the circle
        ' is centred on (x2, y2).
        Dim x3 As Single = CInt((basexP + xPixOff) - (radmet / 2))
        Dim y3 As Single = CInt((baseyP - ypixoff) - (radmet / 2))

        Dim bmp As New Bitmap(pbMap.Image)
        gr = Graphics.FromImage(bmp)
        ' x1 is 0 before a route's first waypoint (GetRoute resets it and DrawPoint sets it to
        ' basexP), so no line is drawn from the origin.
        If x1 > 0 Then
            gr.DrawLine(aPen, x1, y1, x2, y2)
        End If
        gr.DrawEllipse(aPen, x3, y3, radmet, radmet)
        gr.FillEllipse(hbrush, x3, y3, radmet, radmet)
        gr.Dispose()
        aPen.Dispose()
        cPen.Dispose()
        hbrush.Dispose()
        ' This waypoint becomes the start of the next line.
        x1 = x2
        y1 = y2
        Dim oldImg As Image = pbMap.Image
        pbMap.Image = bmp
        bmp2 = bmp
        ' The replaced image is freed unless it is one of the two base maps, which Clear and Swap
        ' still need.
        If oldImg IsNot pbDetailMap.Image AndAlso oldImg IsNot pbPlainMap.Image Then oldImg.Dispose()

        pbMap.Refresh()
    End Sub

    ''' <summary>
    ''' Stamps an icon at the current offsets, chosen by keywords in sNAME. It also scrolls the view
    ''' toward the point when TextBox2 and TextBox3 both hold non-zero values.
    ''' </summary>
    Private Sub DrawPoint(ByVal sNAME As String)
        Dim aPen As System.Drawing.Pen
        aPen = New System.Drawing.Pen(Drawing.Color.Black, 10)
        ' x1 is set to basexP (0), so a following drawPoint2 draws no connecting line.
        x1 = basexP
        x2 = basexP + xPixOff
        y1 = baseyP
        y2 = baseyP - ypixoff
        Dim siteIcon As Image
        siteIcon = ImageList1.Images(7)

        ' Later tests overwrite earlier ones, so when several keywords match, the last one wins: a
        ' name containing both CARDIFF and COUNTY gets image 0. With no match, image 7 stays.
        If InStr(sNAME.ToUpper, "CARDIFF".ToUpper) > 0 Then siteIcon = ImageList1.Images(2)
        If InStr(sNAME.ToUpper, "NEWPORT".ToUpper) > 0 Then siteIcon = ImageList1.Images(6)
        If InStr(sNAME.ToUpper, "SWANSEA".ToUpper) > 0 Then siteIcon = ImageList1.Images(1)
        If InStr(sNAME.ToUpper, "COMMERCIAL".ToUpper) > 0 Then siteIcon = ImageList1.Images(0)
        If InStr(sNAME.ToUpper, "COUNTY".ToUpper) > 0 Then siteIcon = ImageList1.Images(0)
        If InStr(sNAME.ToUpper, "WARTON".ToUpper) > 0 Then siteIcon = ImageList1.Images(3)
        If InStr(sNAME.ToUpper, "BELNEVIK".ToUpper) > 0 Then siteIcon = ImageList1.Images(5)
        If InStr(sNAME.ToUpper, "HEAD OFFICE".ToUpper) > 0 Then siteIcon = ImageList1.Images(7)
        If InStr(sNAME.ToUpper, "BRIRINIA".ToUpper) > 0 Then siteIcon = ImageList1.Images(3)

        Dim bmp As New Bitmap(pbMap.Image)
        gr = Graphics.FromImage(bmp)
        ' The icon is drawn 8 pixels up and left of the point.
        gr.DrawImage(siteIcon, x2 - 8, y2 - 8)
        gr.Dispose()
        aPen.Dispose()
        ' TextBox2/TextBox3 are compared with 0 through late-bound conversion; a 0/0 lookup leaves
        ' the scroll position alone.
        If Not (TextBox2.Text = 0) And Not (TextBox3.Text = 0) Then
            Try
                ' Works out scroll values that bring the point into view from the point's distance
                ' to the image's far edges plus the same padding terms ResetMap adds. The values
                ' are then clamped to each bar's range, and any conversion error skips scrolling.
                Dim myVscroll As Short = CInt(VScrollBar1.Maximum - (pbMap.Height - y2) + Label1.Height + Splitter4.Height + HScrollBar1.Height)
                Dim myHscroll As Short = CInt(HScrollBar1.Maximum - (pbMap.Width - x2) + pLeft.Width + VScrollBar1.Width)
                If myVscroll <= VScrollBar1.Minimum Then myVscroll = VScrollBar1.Minimum
                If myVscroll >= VScrollBar1.Maximum Then myVscroll = VScrollBar1.Maximum
                If myHscroll <= HScrollBar1.Minimum Then myHscroll = HScrollBar1.Minimum
                If myHscroll >= HScrollBar1.Maximum Then myHscroll = HScrollBar1.Maximum

                VScrollBar1.Value = myVscroll
                pbMap.Top = pMap.Top - VScrollBar1.Value
                Me.HScrollBar1.Value = myHscroll
                pbMap.Left = pMap.Left - HScrollBar1.Value
            Catch ex As Exception
            End Try
        End If

        Dim oldImg As Image = pbMap.Image
        pbMap.Image = bmp
        bmp2 = bmp
        If oldImg IsNot pbDetailMap.Image AndAlso oldImg IsNot pbPlainMap.Image Then oldImg.Dispose()
    End Sub
    ''' <summary>
    ''' Grid easting/northing pair returned by GetNorthEast; zeros mean not found.
    ''' </summary>
    Public Structure NorthEast
        Dim North As Int32
        Dim East As Int32
    End Structure
    ''' <summary>
    ''' Removes every apostrophe from the postcode, then reads GRN/GRE for it from s3UKPOST; for
    ''' example, "AB'1" is looked up as "AB1". With no matching row, Exit Function returns the
    ''' default structure, 0/0, and a value that won't convert also gives 0/0.
    ''' </summary>
    Private Function GetNorthEast(ByVal sPostCode As String) As NorthEast
        Dim tempPostCode As String = ""
        For myPER As Short = 1 To sPostCode.Length
            If Mid(sPostCode, myPER, 1) <> "'" Then tempPostCode = tempPostCode & Mid(sPostCode, myPER, 1)
        Next
        sPostCode = tempPostCode
        Dim rsPostCode As New ADODB.Recordset
        Dim myNorthEast As NorthEast
        myNorthEast.East = 0
        myNorthEast.North = 0
        Dim SQL As String = "SELECT * FROM s3UKPOST WHERE PCD=" & "'" & sPostCode & "'"
        rsPostCode.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rsPostCode.RecordCount < 1 Then rsPostCode.Close() : Exit Function
        Try
            myNorthEast.North = CInt(rsPostCode.Fields("GRN").Value)
            myNorthEast.East = CInt(rsPostCode.Fields("GRE").Value)
        Catch ex As Exception
            myNorthEast.North = 0
            myNorthEast.East = 0
        End Try

        rsPostCode.Close()
        Return myNorthEast
    End Function

    Private Sub btnCentre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCentre.Click
        ' Example: a Maximum of 2550 gives Value 2550 / 1.275 = 2000.
        HScrollBar1.Value = CInt(HScrollBar1.Maximum / 1.275) 'Centre Map
        VScrollBar1.Value = CInt(VScrollBar1.Maximum / 1.275)
        pbMap.Left = pMap.Left - HScrollBar1.Value
        pbMap.Top = pMap.Top - VScrollBar1.Value

    End Sub

    Private Sub btnClearMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearMap.Click
        ' Clears back to whichever base map is currently selected.
        If myCurrentMap = "DETAIL" Then DetailClear() Else PlainClear()
    End Sub

    Private Sub btnFindPCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPCode.Click
        If txtPcode.Text <> "" Then
            GetFromCode(txtPcode.Text, "Cardiff")
            ' Not-found is detected from the 0/0 that GetFromCode writes into the text boxes.
            If TextBox2.Text = 0 And TextBox3.Text = 0 Then cMsgBoxOK("Ok", "The Post Code was Not Found.", "Not Found", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Toggles between the base maps; any drawn points are lost because pbMap gets the unmarked
    ''' base image. Menu item 3's text is kept in step with the button text.
    ''' </summary>
    Private Sub btnSwapMaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwapMaps.Click
        If myCurrentMap = "DETAIL" Then
            bmp2 = pbPlainMap.Image
            pbMap.Image = pbPlainMap.Image
            Me.pbMap.Refresh()
            myCurrentMap = "PLAIN"
            btnSwapMaps.Text = "Switch to Detail Map"
            cMenu2.Items(3).Text = "Switch to Detail Map"
        Else
            bmp2 = pbDetailMap.Image
            pbMap.Image = pbDetailMap.Image
            Me.pbMap.Refresh()
            myCurrentMap = "DETAIL"
            btnSwapMaps.Text = "Switch to Plain Map"
            cMenu2.Items(3).Text = "Switch to Plain Map"
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        For myCOUNT As Short = 0 To lviewRoutes.Items.Count - 1
            lviewRoutes.Items(myCOUNT).Checked = True
        Next myCOUNT
    End Sub

    Private Sub DeselectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAllToolStripMenuItem.Click
        For myCOUNT As Short = 0 To lviewRoutes.Items.Count - 1
            lviewRoutes.Items(myCOUNT).Checked = False
        Next myCOUNT
    End Sub

    Private Sub ViewCheckedRoutesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCheckedRoutesToolStripMenuItem.Click
        btnView.PerformClick()
    End Sub

    Private Sub CentreMapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentreMapToolStripMenuItem.Click
        btnCentre.PerformClick()
    End Sub

    Private Sub ClearMapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearMapToolStripMenuItem.Click
        btnClearMap.PerformClick()
    End Sub

    Private Sub SwitchToPlainMapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwitchToPlainMapToolStripMenuItem.Click
        btnSwapMaps.PerformClick()
    End Sub

    Private Sub btnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshList.Click
        PopRoutesLIST()
    End Sub

    ''' <summary>
    ''' CheckExists writes the first town match that has coordinates into TextBox2/TextBox3; they
    ''' are read back here, scaled like a postcode lookup and stamped with the "Cardiff" icon.
    ''' </summary>
    Private Sub btnFindCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCity.Click
        If txtCity.Text <> "" Then
            Dim SearchStr As String = ""
            SearchStr = CheckExists("SELECT TOP 50 * FROM s3UKPOST WHERE TWN='", txtCity.Text)
            If SearchStr = "NOT FOUND" Then
                cMsgBoxOK("Ok", "The City/Town Name was Not Found.", "Not Found", False, False)
                Exit Sub
            End If
            Dim NEpoints As New NorthEast
            NEpoints.North = TextBox3.Text
            NEpoints.East = TextBox2.Text
            xPixOff = bScale * (NEpoints.East * 10)
            ypixoff = bScale * (NEpoints.North * 10)
            DrawPoint("Cardiff")
        End If
    End Sub
    ''' <summary>
    ''' Appends the search text, with apostrophes doubled, and a closing quote to myFilter, so
    ''' myFilter must end with an opening quote. Scans for the first row whose GRE and GRN are both
    ''' non-null and returns "OK", otherwise "NOT FOUND"; when there are no rows at all it also sets
    ''' TextBox2/TextBox3 to 0.
    ''' </summary>
    Private Function CheckExists(ByVal myFilter As String, ByVal mySearchText As String) As String
        Dim rsExists As New ADODB.Recordset
        Dim SQL As String
        Dim tempComp As String = "NOT FOUND"
        Dim SearchStr As String = ""
        Dim mySecFound As Boolean
        Try
            SQL = myFilter & Replace(mySearchText, "'", "''") & "'"
            rsExists.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsExists.RecordCount > 0 Then
                rsExists.MoveFirst()
                mySecFound = False
                ' Rows with a null coordinate are skipped until a usable row is found or the
                ' recordset runs out.
                Do
                    If rsExists.Fields("GRE").Value Is DBNull.Value Or rsExists.Fields("GRN").Value Is DBNull.Value Then
                        rsExists.MoveNext()
                    Else
                        mySecFound = True
                    End If
                Loop Until mySecFound = True Or rsExists.EOF = True
                If mySecFound = False Then
                    rsExists.Close()
                    Return tempComp
                End If
                tempComp = "OK"
                SearchStr &= FixNull(rsExists.Fields("STR").Value) & ", "
                SearchStr &= FixNull(rsExists.Fields("DLO").Value) & ", "

                SearchStr &= FixNull(rsExists.Fields("TWN").Value) & ", "
                SearchStr &= FixNull(rsExists.Fields("CTT").Value) & ", "
                SearchStr &= mySearchText

                TextBox2.Text = (rsExists.Fields("GRE").Value)
                TextBox3.Text = (rsExists.Fields("GRN").Value)
            Else
                TextBox2.Text = 0
                TextBox3.Text = 0
            End If
            rsExists.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error checking the Post Code or City exists.", "Error", False, False)
        End Try
        Return tempComp
    End Function

    Private Sub txtPcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnFindPCode.PerformClick()
        End If
    End Sub

    Private Sub txtCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnFindCity.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Enables items 7 and 8 only when txtPcode and txtCity, respectively, hold text; the indexes
    ''' depend on the menu's item order.
    ''' </summary>
    Private Sub cMenu2_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cMenu2.Opening
        If txtPcode.Text = "" Then
            cMenu2.Items(7).Enabled = False
        Else
            cMenu2.Items(7).Enabled = True
        End If
        If txtCity.Text = "" Then
            cMenu2.Items(8).Enabled = False
        Else
            cMenu2.Items(8).Enabled = True
        End If
    End Sub

    Private Sub FindPostCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindPostCodeToolStripMenuItem.Click
        btnFindPCode.PerformClick()
    End Sub

    Private Sub FindCityTownNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindCityTownNameToolStripMenuItem.Click
        btnFindCity.PerformClick()
    End Sub

    ''' <summary>
    ''' Any check change marks the selection as changed, so btnView clears the map before drawing.
    ''' </summary>
    Private Sub lviewRoutes_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lviewRoutes.ItemChecked
        myCheckChanged = True
    End Sub

    ''' <summary>
    ''' Stamps a fixed list of postcodes with the icons picked by their names; the button is
    ''' disabled while they are drawn.
    ''' </summary>
    Private Sub btnShowShowrooms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowShowrooms.Click
        btnShowShowrooms.Enabled = False
        GetFromCode("ZZ1 1AA", "HEAD OFFICE")
        GetFromCode("ZZ2 1AA", "BRIRINIA")
        GetFromCode("ZZ3 1AA", "BRIRINIA")
        GetFromCode("ZZ4 1AA", "BRIRINIA")
        GetFromCode("ZZ5 1AA", "BRIRINIA")
        GetFromCode("ZZ6 1AA", "BRIRINIA")

        GetFromCode("ZZ7 1AA", "COUNTY")
        GetFromCode("ZZ8 1AA", "COUNTY")
        GetFromCode("ZZ9 1AA", "COUNTY")
        GetFromCode("ZZ10 1AA", "COUNTY")
        GetFromCode("ZZ11 1AA", "COUNTY")
        GetFromCode("ZZ12 1AA", "COUNTY")
        GetFromCode("ZZ13 1AA", "COUNTY")

        btnShowShowrooms.Enabled = True
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        btnShowShowrooms.PerformClick()
    End Sub

    ''' <summary>
    ''' sender is late-bound as the clicked button and is disabled while the orders are drawn.
    ''' </summary>
    Private Sub btnViewUnAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewUnAssigned.Click
        sender.Enabled = False
        GetUnAssignedOrders()
        sender.Enabled = True
        pStatus.Visible = False

    End Sub

    ''' <summary>
    ''' Stamps an icon for every live order with no actual delivery date whose order date lies
    ''' between the two pickers. Each order's postcode comes from RouteOrderDetail's non-"ASSIGNED"
    ''' query, and failures are logged to txtErrors and skipped.
    ''' </summary>
    Private Sub GetUnAssignedOrders()
        Dim rsTemp As ADODB.Recordset
        Dim rsDETAIL As ADODB.Recordset
        rsTemp = New ADODB.Recordset
        rsDETAIL = New ADODB.Recordset
        Dim SQL As String = ""
        SQL = "SELECT s3ORDERS.SYSID AS ORDERNO, " & _
        "s3ORDERINFO.sREQDELDATE AS REQDELDATE, " & _
        "s3ORDERINFO.sACTDATE AS ACTDELDATE, " & _
        "s3ORDERSTATUS.SYSID AS ORDSTATUSID, s3ORDERSTATUS.sCODE AS STATUSCODE, s3ORDERS.ORDDATE FROM " & _
        "s3ORDERSTATUS RIGHT OUTER JOIN s3ORDERS ON s3ORDERSTATUS.SYSID = s3ORDERS.ORDSTATUS LEFT OUTER JOIN " & _
        "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID" & _
        " WHERE (s3ORDERSTATUS.SYSID =" & cnstLIVEORDER & ")" & _
        " AND (s3ORDERINFO.sACTDATE IS NULL)" & _
        " AND (s3ORDERS.ORDDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "')"
        rsTemp.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rsTemp.RecordCount > 0 Then
            Dim mycounter As Int16 = 1
            pbStatus.Maximum = rsTemp.RecordCount
            pStatus.Left = (pMap.Width / 2) - (pStatus.Width / 2)
            pStatus.Top = (pMap.Height / 2) - (pStatus.Height / 2)
            pStatus.Visible = True
            pStatus.Refresh()
            lblStatus.Refresh()
            rsTemp.MoveFirst()
            Do While rsTemp.EOF = False

                rsDETAIL = RouteOrderDetail(CType(rsTemp.Fields("ORDERNO").Value, Long), "UNASSIGNED")
                lblStatus.Text = "UnAssigned Order (" & mycounter.ToString & " of " & rsTemp.RecordCount.ToString & ")"
                lblStatus.Refresh()
                pbStatus.Value = mycounter
                Try
                    GetFromCode(CType(rsDETAIL.Fields("PCODE").Value, String), "BELNEVIK")
                Catch ex As Exception
                    txtErrors.Text = txtErrors.Text & "UnAssigned Orders Error: Couldn't show location for Order SO" & rsTemp.Fields("ORDERNO").Value.ToString & vbCrLf
                End Try
                rsTemp.MoveNext()
                mycounter += 1
            Loop
        Else

            cMsgBoxOK("Ok", "There are currently No Live Orders UnAssigned on the System between the Dates Specified.", "No Orders UnAssigned", False, False)
        End If
        rsTemp.Close()
    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnViewUnAssigned.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Keeps From no later than To; the assignment raises this event again, which then finds
    ''' nothing to fix.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        If dtpFrom.Value > dtpTo.Value Then
            dtpFrom.Value = dtpTo.Value
        End If
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnViewUnAssigned.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Keeps To no earlier than From.
    ''' </summary>
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If dtpTo.Value < dtpFrom.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub

    Private Sub cmsViewUnAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsViewUnAssigned.Click
        btnViewUnAssigned.PerformClick()
    End Sub

    ''' <summary>
    ''' MouseHover handler attached by ItterateControls: shows help keyed by form and control name.
    ''' The caption is the control's text, or "Help" when that text is empty or cannot be read.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myCaption As String
        Try
            myCaption = CType(sender.text, String)
        Catch ex As Exception
            myCaption = "Help"
        End Try
        If myCaption = "" Then myCaption = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myCaption, Nothing)
    End Sub

    ''' <summary>
    ''' Recursively walks every control at every depth, hooking each one's MouseHover to DoHelp;
    ''' children are hooked before their parent.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctrl As Control

        For Each ctrl In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub
End Class
