' Shows dispatch routes from the database on a scrollable map picture and lets the user find a
' postcode or town on the same map. PopRoutesLIST fills a checked list with one row per route and
' stores each route's colour in that row. btnView then draws each checked route through GetRoute,
' GetFromNE and drawPoint2, and the postcode, town and showroom searches plot single icons through
' GetFromCode or CheckExists and DrawPoint. Every drawing copies pbMap's current image, draws onto
' the copy, and makes the copy the new image, so marks pile up until a clear or swap restores one
' of the two base maps held in pbDetailMap and pbPlainMap. xPixOff and ypixoff carry each point's
' offset from the computing step to the drawing step, and TextBox2 and TextBox3 hold the last east
' and north values for later steps.
Imports ADODB

Public Class frmDispViewRoutes
    Inherits System.Windows.Forms.Form
    Public myDad As frmBellerophon
    Public mymum As frmDispManageRoutes
    ''' <summary>
    ''' Pixel offset of the current point from the map origin, set by GetFromNE, GetFromCode or
    ''' btnFindCity just before a draw call reads it, as east times 10 times bScale.
    ''' </summary>
    Private xPixOff As Double
    Private ypixoff As Double
    ''' <summary>
    ''' Pixels per grid unit after the times-10 step; for example east 12345 gives 123450 * 0.00237
    ''' = about 292.6 pixels from the left edge.
    ''' </summary>
    Private bScale As Double = 0.00237
    Private basexM As Double = 0
    Private baseyM As Double = 0
    ''' <summary>
    ''' Map origin in pixels; ResetMap puts it at the bottom-left corner, so larger north values are
    ''' drawn higher up.
    ''' </summary>
    Private basexP As Double = 0
    Private baseyP As Double = 0
    Private gr As Drawing.Graphics
    ''' <summary>
    ''' x1 and y1 hold the previous route point so drawPoint2 can join consecutive waypoints; x1 = 0
    ''' means there is no previous point.
    ''' </summary>
    Private x1 As Single, x2 As Single, y1 As Single, y2 As Single
    ''' <summary>
    ''' Image drawn by pbMap_Paint; it is kept pointing at the same image as pbMap.Image after every
    ''' draw, clear and swap.
    ''' </summary>
    Private bmp2 As Bitmap
    ''' <summary>
    ''' Either "DETAIL" or "PLAIN"; it picks which base map btnClearMap restores.
    ''' </summary>
    Dim myCurrentMap As String = "DETAIL"
    Public MainForm As System.Windows.Forms.Form

    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        ' Fills the background with a diagonal gradient from white to the shared standard colour;
        ' On Error Resume Next lets a paint failure pass without an error.
        Dim lineGrBrush3 As New Drawing2D.LinearGradientBrush(ClientRectangle, System.Drawing.Color.White, System.Drawing.Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(lineGrBrush3, ClientRectangle)
        lineGrBrush3.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the managing form's bViewRoute flag and removes this screen's entry using the number
    ''' held in Tag; each step has its own empty Catch so a failure in one step does not skip the
    ''' other.
    ''' </summary>
    Private Sub frmDispViewRoutes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bViewRoute = False
        Catch ex As Exception
        End Try
        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on Load despite its name, so the skin is applied once when the form loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Must be called after the form is shown, since it sets up the detail map, the scroll ranges
    ''' and the route list; nothing else here fills the list at start.
    ''' </summary>
    Public Sub FormStart()
        bmp2 = pbDetailMap.Image
        pbMap.Image = pbDetailMap.Image
        pbMap.Refresh()
        myCurrentMap = "DETAIL"
        ' ResetMap runs twice because setting the scroll bars' Minimum and Maximum can clamp their
        ' Value, so the second pass places pbMap using the values as they are after the first
        ' pass.
        ResetMap()
        ResetMap()
        PopRoutesLIST()
    End Sub
    ''' <summary>
    ''' Rebuilds the route list from s3DISPROUTES, one row per route with name, description and a
    ''' blank colour cell; any error ends the load and shows a message.
    ''' </summary>
    Private Sub PopRoutesLIST()
        Dim rsROUTES As Recordset
        Dim sSQL As String
        Dim PriList As ListViewItem
        Dim rcount As Short
        Dim rCOL As System.Drawing.Color
        Dim myFont As Font
        Try
            rsROUTES = New Recordset
            myFont = lviewRoutes.Font
            sSQL = "SELECT * FROM s3DISPROUTES"
            ' A keyset cursor is used so RecordCount gives a real row count for the For loop
            ' below.
            rsROUTES.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            lviewRoutes.Items.Clear()
            If rsROUTES.RecordCount > 0 Then
                rsROUTES.MoveFirst()
                Dim myRName As String
                For rcount = 1 To rsROUTES.RecordCount
                    myRName = rsROUTES.Fields("rROUTENAME").Value
                    ' rCOLOR is stored as an ARGB integer; the colour is kept only in the third
                    ' column's BackColor, which btnView reads back as the route's pen colour.
                    rCOL = System.Drawing.Color.FromArgb(rsROUTES.Fields("rCOLOR").Value)
                    'CREATE A NEW LISTVIEW ITEM (IN EFFECT A ROW
                    PriList = New ListViewItem(myRName)

                    ' Without this the item's own style would hide the sub-item back colour, and
                    ' the colour cell would not show.
                    PriList.UseItemStyleForSubItems = False
                    PriList.SubItems.Add(rsROUTES.Fields("rROUTEDESC").Value)
                    PriList.SubItems.Add("", Drawing.Color.Firebrick, rCOL, myFont)
                    lviewRoutes.Items.Add(PriList)
                    rsROUTES.MoveNext()
                Next
            End If
            rsROUTES.Close()
        Catch myError As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Routes List.", "Error", False, False)
        End Try
    End Sub
    Private Sub pbMap_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbMap.Paint
        Try
            ' Draws the current working image at its full size; if bmp2 is Nothing the exception
            ' is swallowed and only the picture box's own image shows.
            e.Graphics.DrawImageUnscaled(bmp2, 0, 0)
        Catch
        End Try
    End Sub
    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        ' Moves the picture box left inside the pMap panel; for example pMap.Left 0 and a scroll
        ' value of 150 give pbMap.Left -150.
        pbMap.Left = pMap.Left - (HScrollBar1.Value)
    End Sub
    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        pbMap.Top = pMap.Top - (VScrollBar1.Value)
    End Sub
    ''' <summary>
    ''' Sizes pbMap to its image, sets the scroll ranges so the whole image can be reached, and sets
    ''' the origin to the image's bottom-left corner.
    ''' </summary>
    Private Sub ResetMap()
        pbMap.Top = pMap.Top - (VScrollBar1.Value)
        pbMap.Left = pMap.Left - (HScrollBar1.Value)
        pbMap.Height = pbMap.Image.Height
        pbMap.Width = pbMap.Image.Width
        HScrollBar1.Minimum = pMap.Left()
        ' The range is the image width minus the panel width, plus the widths of pLeft and the
        ' vertical bar, so the right edge can scroll fully into view.
        HScrollBar1.Maximum = (pbMap.Width - pMap.Width + pLeft.Width + VScrollBar1.Width)
        VScrollBar1.Minimum = pMap.Top
        VScrollBar1.Maximum = (pbMap.Height - pMap.Height + Label1.Height + Splitter4.Height + HScrollBar1.Height)
        basexP = 0
        baseyP = pbMap.Image.Height
    End Sub
    ''' <summary>
    ''' Draws every checked route onto the current map, in list order, each in its stored colour.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If lviewRoutes.CheckedItems.Count > 0 Then
            ' If any check mark changed since the last view, the map is cleared first so routes
            ' that are now unchecked disappear; otherwise new drawing is added to what is already
            ' shown.
            If myCheckChanged = True Then
                btnClearMap.PerformClick()
                myCheckChanged = False
            End If
            ' Disabled while drawing so a second click cannot start another pass.
            btnView.Enabled = False
            Dim i As Integer
            For i = 0 To lviewRoutes.Items.Count - 1
                If lviewRoutes.Items(i).Checked = True Then
                    GetRoute(lviewRoutes.Items(i).SubItems(0).Text, lviewRoutes.Items(i).SubItems(2).BackColor)
                End If
            Next
            btnView.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Plots each waypoint of one route as a circle, joined by lines to the previous waypoint,
    ''' taking them in the order the query returns the rows.
    ''' </summary>
    Private Sub GetRoute(ByVal myRouteName As String, ByVal RouteColor As Drawing.Color)
        Dim rs As New Recordset
        Dim sSQL As String = ""
        ' The left join still returns one row for a route with no waypoints, with null waypoint
        ' fields; the DBNull check below skips that row. Quotes in the name are doubled so the
        ' name stays one SQL string.
        sSQL = " SELECT     s3DISPROUTES.rROUTENAME, s3DISPROUTESWAYPOINTS.SYSID, s3DISPROUTESWAYPOINTS.rROUTEID, s3DISPROUTESWAYPOINTS.rORDER, " & _
            " s3DISPROUTESWAYPOINTS.rWAYCODE, s3DISPROUTESWAYPOINTS.rWAYREFE, s3DISPROUTESWAYPOINTS.rWAYREFN, " & _
            " s3DISPROUTESWAYPOINTS.rWAYDIST FROM s3DISPROUTES LEFT OUTER JOIN " & _
            " s3DISPROUTESWAYPOINTS ON s3DISPROUTES.SYSID = s3DISPROUTESWAYPOINTS.rROUTEID " & _
            " WHERE     (s3DISPROUTES.rROUTENAME = '" & Replace(myRouteName, "'", "''") & "')"
        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        rs.MoveFirst()
        While Not rs.EOF
            If Not rs.Fields("rWAYREFE").Value Is DBNull.Value Then
                GetFromNE(CInt(rs.Fields("rWAYREFE").Value.ToString), CInt(rs.Fields("rWAYREFN").Value.ToString), rs.Fields("rWAYDIST").Value, RouteColor)
            End If
            rs.MoveNext()
        End While
        rs.Close()
        ' Resetting x1 stops the first waypoint of the next route from being joined to this
        ' route's last point.
        x1 = 0
    End Sub
    ''' <summary>
    ''' Turns east and north grid values into pixel offsets and draws one route point; radius sets
    ''' the circle's size.
    ''' </summary>
    Private Sub GetFromNE(ByVal east As Integer, ByVal north As Integer, ByVal radius As Integer, ByVal color1 As System.Drawing.Color)
        TextBox3.Text = north.ToString
        TextBox2.Text = east.ToString
        xPixOff = bScale * (east * 10)
        ypixoff = bScale * (north * 10)
        drawPoint2(radius, color1)
    End Sub
    ''' <summary>
    ''' Looks up a postcode's coordinates, records them in the text boxes and places the icon picked
    ''' by Sname; a postcode that is not found gives 0,0, which DrawPoint places at the map origin.
    ''' </summary>
    Private Sub GetFromCode(ByVal pCode As String, ByVal Sname As String)
        Dim ne As NorthEast = GetNorthEast(pCode)
        TextBox3.Text = (ne.North).ToString
        TextBox2.Text = (ne.East).ToString
        xPixOff = bScale * (ne.East * 10)
        ypixoff = bScale * (ne.North * 10)
        DrawPoint(Sname)
    End Sub
    ''' <summary>
    ''' Restores the plain base map and drops all drawn marks; the base image is shared, not copied,
    ''' so later draws must copy it before drawing.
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
    ''' Draws one hatched circle of diameter Radius * 1609.344 * bScale pixels, centred on the
    ''' current point; for example Radius 5 gives 8046.72 * 0.00237, about 19.1 pixels.
    ''' </summary>
    Private Sub drawPoint2(ByVal Radius As Integer, ByVal color1 As System.Drawing.Color)
        Dim myP As System.Drawing.Point
        Dim hatchB As New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent50, color1, System.Drawing.Color.Transparent)
        Dim myPin As System.Drawing.Pen = New System.Drawing.Pen(color1, 2)
        Dim lPen As Pen = New Pen(hatchB, 2)
        Dim mapBitmap As Bitmap
        Dim r As Single = Radius * 1609.344
        Dim adjDiam As Single = bScale * r
        x2 = basexP + xPixOff
        y2 = baseyP - ypixoff
        ' The circle's bounding box starts half a diameter left of and above the centre, so the
        ' circle is centred on (x2, y2).
        myP = New System.Drawing.Point(CInt(basexP + xPixOff - (adjDiam / 2)), CInt((baseyP - ypixoff - (adjDiam / 2))))
        ' Draws on a copy so the base map images held by pbDetailMap and pbPlainMap are never
        ' changed.
        mapBitmap = New Drawing.Bitmap(pbMap.Image)
        gr = Drawing.Graphics.FromImage(mapBitmap)
        ' No line is drawn for a route's first point, because GetRoute and DrawPoint leave x1 at
        ' 0.
        If x1 > 0 Then
            gr.DrawLine(myPin, x1, y1, x2, y2)
        End If
        gr.DrawEllipse(myPin, myP.X, myP.Y, adjDiam, adjDiam)
        gr.FillEllipse(hatchB, myP.X, myP.Y, adjDiam, adjDiam)
        gr.Dispose()
        myPin.Dispose()
        lPen.Dispose()
        hatchB.Dispose()
        x1 = x2
        y1 = y2
        Dim oldImage As System.Drawing.Image = pbMap.Image
        pbMap.Image = mapBitmap
        bmp2 = mapBitmap
        pbMap.Refresh()
        ' The replaced image is disposed only if it is an earlier drawn copy; the two base maps
        ' stay alive for later clears and swaps.
        If oldImage IsNot pbDetailMap.Image AndAlso oldImage IsNot pbPlainMap.Image AndAlso oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' Places a site icon at the current point and scrolls the map so the point is in view; it also
    ''' moves x1 to the origin, so the next route point draws no joining line.
    ''' </summary>
    Private Sub DrawPoint(ByVal sNAME As String)
        Dim myPin As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.Black, 10)
        x1 = basexP
        x2 = (basexP + xPixOff)
        y1 = baseyP
        y2 = (baseyP - ypixoff)
        Dim mapBitmap As Bitmap
        ' The icon index comes from substring tests that run in order, with later matches winning;
        ' "COUNTY" is tested twice, so a name with it ends on index 0, and "Cardiff" gives index
        ' 2.
        Dim siteIcon As System.Drawing.Image = ImageList1.Images(7)
        If InStr(sNAME.ToUpper, "CARDIFF".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(2)
        End If
        If InStr(sNAME.ToUpper, "NEWPORT".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(6)
        End If
        If InStr(sNAME.ToUpper, "SWANSEA".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(1)
        End If
        If InStr(sNAME.ToUpper, "COMMERCIAL".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(0)
        End If
        If InStr(sNAME.ToUpper, "COUNTY".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(4)
        End If
        If InStr(sNAME.ToUpper, "WARTON".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(3)
        End If
        If InStr(sNAME.ToUpper, "HAMMONDS".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(5)
        End If
        If InStr(sNAME.ToUpper, "HEAD OFFICE".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(7)
        End If
        If InStr(sNAME.ToUpper, "BRIRINIA".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(3)
        End If
        If InStr(sNAME.ToUpper, "COUNTY".ToUpper) > 0 Then
            siteIcon = ImageList1.Images(0)
        End If
        mapBitmap = New Bitmap(pbMap.Image)
        gr = Drawing.Graphics.FromImage(mapBitmap)
        ' The 8-pixel shift puts the icon's top-left corner up and to the left of the point, so a
        ' 16-pixel icon would sit centred on it.
        gr.DrawImage(siteIcon, x2 - 8, y2 - 8)
        gr.Dispose()
        ' Scrolling happens only when both stored coordinates are non-zero, so a not-found lookup
        ' leaves the view where it is.
        If CDbl(TextBox2.Text) <> 0 And CDbl(TextBox3.Text) <> 0 Then
            Try
                ' Each target is clamped into its scroll range before it is assigned; an error
                ' here, for example a value too large for Short, is swallowed and the view is left
                ' unscrolled.
                Dim hv As Short = ((VScrollBar1.Maximum - (pbMap.Height - y2)) + Label1.Height + Splitter4.Height + HScrollBar1.Height)
                Dim hh As Short = HScrollBar1.Maximum - (pbMap.Width - x2) + pLeft.Width + VScrollBar1.Width
                If hv <= VScrollBar1.Minimum Then hv = VScrollBar1.Minimum
                If hv >= VScrollBar1.Maximum Then hv = VScrollBar1.Maximum
                If hh <= HScrollBar1.Minimum Then hh = HScrollBar1.Minimum
                If hh >= HScrollBar1.Maximum Then hh = HScrollBar1.Maximum
                VScrollBar1.Value = hv
                pbMap.Top = pMap.Top - (VScrollBar1.Value)
                HScrollBar1.Value = hh
                pbMap.Left = pMap.Left - (HScrollBar1.Value)
            Catch ex As Exception
            End Try
        End If
        Dim oldImage As System.Drawing.Image = pbMap.Image
        pbMap.Image = mapBitmap
        bmp2 = mapBitmap
        If oldImage IsNot pbDetailMap.Image AndAlso oldImage IsNot pbPlainMap.Image AndAlso oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' Removes every apostrophe from the postcode, reads its coordinates from s3UKPOST, and returns
    ''' 0,0 when there is no match or a field cannot be read.
    ''' </summary>
    Private Function GetNorthEast(ByVal sPostCode As String) As NorthEast
        Dim sTR As String = ""
        Dim i As Short
        For i = 1 To sPostCode.Length
            If Mid(sPostCode, i, 1) <> "'" Then sTR &= Mid(sPostCode, i, 1)
        Next
        sPostCode = sTR
        Dim rs As New Recordset
        Dim ne As NorthEast
        ne.East = 0
        ne.North = 0
        Dim sSQL As String
        sSQL = "SELECT * FROM s3UKPOST WHERE PCD='" & sPostCode & "'"
        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rs.RecordCount < 1 Then
        Else
            Try
                ' GRN holds the north value and GRE the east value; a null in either raises an
                ' error here, which the Catch turns into 0,0.
                ne.North = rs.Fields("GRN").Value
                ne.East = rs.Fields("GRE").Value
            Catch myError As Exception
                ne.North = 0
                ne.East = 0
            End Try
        End If
        rs.Close()
        Return ne
    End Function
    ''' <summary>
    ''' Scrolls both bars to their maximum divided by 1.275; for example a maximum of 1275 gives a
    ''' value of 1000.
    ''' </summary>
    Private Sub btnCentre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCentre.Click
        HScrollBar1.Value = HScrollBar1.Maximum / 1.275
        VScrollBar1.Value = VScrollBar1.Maximum / 1.275
        pbMap.Left = pMap.Left - (HScrollBar1.Value)
        pbMap.Top = pMap.Top - (VScrollBar1.Value)
    End Sub
    Private Sub btnClearMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearMap.Click
        If myCurrentMap = "DETAIL" Then
            DetailClear()
        Else
            PlainClear()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the postcode box reaches this handler too; a 0,0 result is the only not-found
    ''' signal, so a real 0,0 location would also be reported as not found.
    ''' </summary>
    Private Sub btnFindPCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPCode.Click
        If txtPcode.Text <> "" Then
            GetFromCode(txtPcode.Text, "Cardiff")
            If CDbl(TextBox2.Text) = 0 And CDbl(TextBox3.Text) = 0 Then
                cMsgBoxOK("Ok", "The Post Code was Not Found.", "Not Found", False, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swaps between the two base maps and removes all drawn marks, since the shared base image
    ''' replaces the working copy; the button and context menu item 2 always show the map you would
    ''' switch to.
    ''' </summary>
    Private Sub btnSwapMaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwapMaps.Click
        If myCurrentMap = "DETAIL" Then
            bmp2 = pbPlainMap.Image
            pbMap.Image = pbPlainMap.Image
            pbMap.Refresh()
            myCurrentMap = "PLAIN"
            btnSwapMaps.Text = "Switch to Detail Map"
            cMenu2.Items(2).Text = "Switch to Detail Map"
        Else
            bmp2 = pbDetailMap.Image
            pbMap.Image = pbDetailMap.Image
            pbMap.Refresh()
            myCurrentMap = "DETAIL"
            btnSwapMaps.Text = "Switch to Plain Map"
            cMenu2.Items(2).Text = "Switch to Plain Map"
        End If
    End Sub
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        Dim i As Short
        For i = 0 To lviewRoutes.Items.Count - 1
            lviewRoutes.Items(i).Checked = True
        Next
    End Sub
    Private Sub DeselectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAllToolStripMenuItem.Click
        Dim i As Short
        For i = 0 To lviewRoutes.Items.Count - 1
            lviewRoutes.Items(i).Checked = False
        Next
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
    Private Sub btnFindCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindCity.Click
        If txtCity.Text <> "" Then
            Dim retStr As String
            retStr = ""
            ' The filter must end with an open quote, because CheckExists adds the escaped town
            ' and the closing quote.
            retStr = CheckExists("SELECT TOP 50 * FROM s3UKPOST WHERE TWN='", txtCity.Text)
            If retStr = "NOT FOUND" Then
                cMsgBoxOK("Ok", "The City/Town Name was Not Found.", "Not Found", False, False)
            Else
                Dim ne As NorthEast
                ' Coordinates come back through the text boxes, which CheckExists filled from the
                ' first row that has both values.
                ne.North = CInt(TextBox3.Text)
                ne.East = CInt(TextBox2.Text)
                xPixOff = bScale * (ne.East * 10)
                ypixoff = bScale * (ne.North * 10)
                DrawPoint("Cardiff")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns "OK" and writes east and north into TextBox2 and TextBox3 for the first matching row
    ''' that has both grid values; it returns "NOT FOUND" when no row qualifies.
    ''' </summary>
    Private Function CheckExists(ByVal myFilter As String, ByVal mySearchText As String) As String
        Dim rs As New Recordset
        Dim cSQL As String
        Dim myRetStr As String = "NOT FOUND"
        Dim cText As String = ""
        Try
            ' Doubling quotes keeps the search text inside one SQL string; for example O'Neil
            ' becomes O''Neil.
            cSQL = myFilter & Replace(mySearchText, "'", "''") & "'"
            rs.Open(cSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                Dim chekok As Boolean = False
                ' Steps over rows that lack GRE or GRN until a usable row is found or the rows run
                ' out.
                Do
                    If rs.Fields("GRE").Value Is DBNull.Value Or rs.Fields("GRN").Value Is DBNull.Value Then
                    Else
                        chekok = True
                    End If
                    If chekok = False Then
                        rs.MoveNext()
                    End If
                Loop While Not (chekok = True) And (Not (rs.EOF))
                ' When rows exist but none has both values, the text boxes keep their earlier
                ' values.
                If chekok = False Then
                    rs.Close()
                    Return myRetStr
                End If
                myRetStr = "OK"
                cText &= FixNull(rs.Fields("STR").Value) & ", "
                cText &= FixNull(rs.Fields("DLO").Value) & ", "
                cText &= FixNull(rs.Fields("TWN").Value) & ", "
                cText &= FixNull(rs.Fields("CTT").Value) & ", "
                cText &= mySearchText
                TextBox2.Text = rs.Fields("GRE").Value
                TextBox3.Text = rs.Fields("GRN").Value
            Else
                ' With no rows the coordinates are set to 0, so a later check sees the same 0,0
                ' that marks a not-found postcode.
                TextBox2.Text = 0
                TextBox3.Text = 0
            End If
            rs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error checking the Post Code or City exists.", "Error", False, False)
        End Try
        Return myRetStr
    End Function
    Private Sub txtPcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnFindPCode.PerformClick()
        End If
    End Sub
    Private Sub txtCity_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnFindCity.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Menu items 6 and 7 are taken by position to be the postcode and town finds, enabled only
    ''' when their box has text; reordering the menu would break this.
    ''' </summary>
    Private Sub cMenu2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cMenu2.Opening
        If txtPcode.Text = "" Then
            cMenu2.Items(6).Enabled = False
        Else
            cMenu2.Items(6).Enabled = True
        End If
        If txtCity.Text = "" Then
            cMenu2.Items(7).Enabled = False
        Else
            cMenu2.Items(7).Enabled = True
        End If
    End Sub
    Private Sub FindPostCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindPostCodeToolStripMenuItem.Click
        btnFindPCode.PerformClick()
    End Sub
    Private Sub FindCityTownNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindCityTownNameToolStripMenuItem.Click
        btnFindCity.PerformClick()
    End Sub
    Public Structure NorthEast
        Public North As Integer
        Public East As Integer
    End Structure
    Dim myCheckChanged As Boolean = False
    ''' <summary>
    ''' Any check or uncheck marks the map as stale, so the next View clears it first.
    ''' </summary>
    Private Sub lviewRoutes_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lviewRoutes.ItemChecked
        myCheckChanged = True
    End Sub

    ''' <summary>
    ''' Plots a fixed set of postcodes one after another, each with its icon name; each plot may
    ''' scroll the map, so the view ends on the last one found.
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
    '*****************************BELLEROPHON CONTROL STANDARD CODE FOR HELP******************************** 
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ToolStr As String
        Try
            ToolStr = sender.text
        Catch myerror As Exception
            ToolStr = "Help"
        End Try
        If ToolStr = "" Then ToolStr = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, ToolStr, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to MouseHover on every control at
    ''' every level.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim obCont As Control
        For Each obCont In ParentCont.Controls
            If obCont.Controls.Count > 0 Then Call ItterateControls(obCont)
            Try
                AddHandler obCont.MouseHover, AddressOf DoHelp
            Catch Myerror As Exception
            End Try
        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
    '*****************************END OF BELLEROPHON CONTROL STANDARD CODE FOR HELP******************************** 
End Class
