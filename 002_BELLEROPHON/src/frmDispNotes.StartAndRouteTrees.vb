' Shows one week of dispatch work as seven day trees, Monday to Sunday, each listing the routes
' booked for that date, the sales orders on each route, the items on each order, and a group of
' orders due for collection. FormStart finds the Monday of the current week, and the back and
' forward buttons move that start by seven days. All three then set the date labels and pickers,
' call ChangeLabelDates and only then PopTreeViews, because PopTreeViews reads each day's date
' back from its label. PopTrees builds one day's tree from database queries over myDad's
' connection and colours nodes by order and item progress; myStartDate, myTodayTreeView and
' myCurTreeView carry state between these methods.
Partial Public Class frmDispNotes
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Clears the bDispNote flag on mymum, then calls DelUserScreen with the form's Tag. Each step
    ''' has its own Try, so a failure in the first still lets the second run, and any exception is
    ''' dropped.
    ''' </summary>
    Private Sub frmDispNotes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bDispNote = False
        Catch ex As Exception

        End Try

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Load, so Skin is applied once when the form loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    Public Sub FormStart()
        'Do The stuff that happens when the screen is shown
        Dim myCount As Short

        ' Reads the PHANTOM_ITEM_TYPES setting from s3ZCONST into myPhantomItemTypes each time
        ' FormStart runs.
        myPhantomItemTypes = GetText("sVAL", "s3ZCONST", "NAME='PHANTOM_ITEM_TYPES'", myDad)

        ' The panel is hidden while its child panels are resized, so they appear only at their new
        ' widths. Each child gets a sixth of the width, and the division result is rounded to a
        ' whole number: a width of 1000 gives 167.
        pSched.Visible = False
        For Each myCtrl As Panel In pSched.Controls
            myCtrl.Width = pSched.Width / 6
        Next
        pSched.Visible = True

        myStartDate = Now
        ' myCount is the number of days back to Monday, and a Monday leaves it at 0. A Thursday
        ' gives 3, so the start moves back three days. A Sunday gives 6, so a Sunday belongs to
        ' the week that began six days earlier.
        myCount = 0
        'Make sure myStartDate falls on a monday...
        If myStartDate.DayOfWeek = DayOfWeek.Tuesday Then
            myCount = 1
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Wednesday Then
            myCount = 2
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Thursday Then
            myCount = 3
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Friday Then
            myCount = 4
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Saturday Then
            myCount = 5
        End If
        If myStartDate.DayOfWeek = DayOfWeek.Sunday Then
            myCount = 6
        End If
        ' myStartDate still carries the current time of day. Only its Date part is used for the
        ' labels and pickers.
        myStartDate = myStartDate.AddDays(-myCount)

        ' myDefDate keeps the week start found here. The back and forward buttons below change
        ' only myStartDate.
        myDefDate = myStartDate

        lblStartDate.Text = Format(myStartDate, "dd/MM/yyyy")
        ' Taking the Date part gives the picker the week start without the time of day. dtpTo is
        ' six days later, the Sunday.
        dtpFrom.Value = myStartDate.Date
        dtpTo.Value = dtpFrom.Value.AddDays(+6)

        ChangeLabelDates()
        PopTreeViews()


    End Sub

    ''' <summary>
    ''' Moves the view a week earlier and repeats FormStart's refresh steps in the same order: the
    ''' labels must hold the new dates before PopTreeViews parses them.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        'Add -7 days
        myStartDate = myStartDate.AddDays(-7)

        lblStartDate.Text = Format(myStartDate, "dd/MM/yyyy")
        dtpFrom.Value = myStartDate.Date
        dtpTo.Value = dtpFrom.Value.AddDays(+6)

        ChangeLabelDates()
        PopTreeViews()

    End Sub

    ''' <summary>
    ''' Moves the view a week later with the same refresh order as btnBack_Click.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        'Add 7 days
        myStartDate = myStartDate.AddDays(7)

        lblStartDate.Text = Format(myStartDate, "dd/MM/yyyy")
        dtpFrom.Value = myStartDate.Date
        dtpTo.Value = dtpFrom.Value.AddDays(+6)

        ChangeLabelDates()
        PopTreeViews()

    End Sub

    ''' <summary>
    ''' Each day label gets its date through the implicit Date-to-String conversion, which follows
    ''' the current culture's short date form. A label counts as today only when that text equals
    ''' today's date written as dd/MM/yyyy.
    ''' </summary>
    Private Sub ChangeLabelDates()
        Dim myDate As Date
        myDate = myStartDate.Date
        SetLabelCol(Label1)

        lblMonDate.Text = myDate
        lblTueDate.Text = myDate.AddDays(1)
        lblWedDate.Text = myDate.AddDays(2)
        lblThuDate.Text = myDate.AddDays(3)
        lblFriDate.Text = myDate.AddDays(4)
        lblSatDate.Text = myDate.AddDays(5)
        lblSunDate.Text = myDate.AddDays(6)

        ' Today's label turns yellow and its tree becomes myTodayTreeView. Every other label is
        ' reset to LightGoldenrodYellow, which clears a highlight left from another week. If today
        ' is not in the week shown, no branch assigns myTodayTreeView, so it keeps its previous
        ' value.
        If lblMonDate.Text = Format(Now(), "dd/MM/yyyy") Then
            lblMonDate.BackColor = Color.Yellow
            myTodayTreeView = tvMon
        Else
            lblMonDate.BackColor = Color.LightGoldenrodYellow
        End If
        If lblTueDate.Text = Format(Now(), "dd/MM/yyyy") Then
            lblTueDate.BackColor = Color.Yellow
            myTodayTreeView = tvTue
        Else
            lblTueDate.BackColor = Color.LightGoldenrodYellow
        End If
        If lblWedDate.Text = Format(Now(), "dd/MM/yyyy") Then
            lblWedDate.BackColor = Color.Yellow
            myTodayTreeView = tvWed
        Else
            lblWedDate.BackColor = Color.LightGoldenrodYellow
        End If
        If lblThuDate.Text = Format(Now(), "dd/MM/yyyy") Then
            lblThuDate.BackColor = Color.Yellow
            myTodayTreeView = tvThu
        Else
            lblThuDate.BackColor = Color.LightGoldenrodYellow
        End If
        If lblFriDate.Text = Format(Now(), "dd/MM/yyyy") Then
            lblFriDate.BackColor = Color.Yellow
            myTodayTreeView = tvFri
        Else
            lblFriDate.BackColor = Color.LightGoldenrodYellow
        End If
        If lblSatDate.Text = Format(Now(), "dd/MM/yyyy") Then
            lblSatDate.BackColor = Color.Yellow
            myTodayTreeView = tvSat
        Else
            lblSatDate.BackColor = Color.LightGoldenrodYellow
        End If
        If lblSunDate.Text = Format(Now(), "dd/MM/yyyy") Then
            lblSunDate.BackColor = Color.Yellow
            myTodayTreeView = tvSun
        Else
            lblSunDate.BackColor = Color.LightGoldenrodYellow
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds all seven trees under a wait cursor. It then clears the selected day, the current
    ''' tree, the route ID and the node count, because PopTrees discards the nodes that any earlier
    ''' selection referred to.
    ''' </summary>
    Private Sub PopTreeViews()
        Cursor.Current = Cursors.WaitCursor

        ' CDate parses the label text with the current culture, turning back into a date what
        ' ChangeLabelDates wrote.
        PopTrees(tvMon, CDate(lblMonDate.Text))
        PopTrees(tvTue, CDate(lblTueDate.Text))
        PopTrees(tvWed, CDate(lblWedDate.Text))
        PopTrees(tvThu, CDate(lblThuDate.Text))
        PopTrees(tvFri, CDate(lblFriDate.Text))
        PopTrees(tvSat, CDate(lblSatDate.Text))
        PopTrees(tvSun, CDate(lblSunDate.Text))

        txtSelDay.Text = ""
        myCurTreeView = Nothing
        txtSelRoute.Text = ""
        lblROUTEID.Text = "0"
        lblNodeCount.Text = "0"

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds one day's tree in three parts. First comes a node per scheduled route for myDelDate,
    ''' with its orders and their items. Then comes a "[Collections]" group of orders whose
    ''' collection date is myDelDate. Finally the first route node is scrolled into view.
    ''' </summary>
    Private Sub PopTrees(ByVal myTV As TreeView, ByVal myDelDate As Date)
        Dim mySQL As String = ""
        Dim myRoutesRS As New ADODB.Recordset
        Dim myCollectionRS As New ADODB.Recordset
        Dim myRouteNode As New TreeNode
        Dim myCollectionNode As New TreeNode
        Dim myCategoryNode As New TreeNode
        Dim myTypeCode As String = ""
        Dim bFirst As Boolean = False
        Dim myFirstNode As New TreeNode

        mySQL = "SELECT DISTINCT s3DISPSCHEDULEDROUTES.dROUTEID AS ROUTEID, s3DISPSCHEDULEDROUTES.dDATE AS DATE, "
        mySQL = mySQL & "s3DISPROUTES.rROUTENAME AS ROUTENAME, "
        mySQL = mySQL & "s3DISPROUTESCHED.sWEEK AS WEEK, s3DISPROUTESCHED.sBIWEEK AS BIWEEK, "
        mySQL = mySQL & "s3DISPROUTESCHED.sMONTH AS MONTH, s3DISPROUTESCHED.sONEOFF as ONEOFF, s3DISPSCHEDULEDROUTES.SYSID AS ID "
        mySQL = mySQL & "FROM s3DISPROUTESCHEDID LEFT OUTER JOIN "
        mySQL = mySQL & "s3DISPROUTESCHED ON s3DISPROUTESCHEDID.SYSID = s3DISPROUTESCHED.sROUTEID LEFT OUTER JOIN "
        mySQL = mySQL & "s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID RIGHT OUTER JOIN "
        mySQL = mySQL & "s3DISPSCHEDULEDROUTES ON s3DISPROUTESCHEDID.SYSID = s3DISPSCHEDULEDROUTES.dROUTEID "
        ' The query sends the date as yyyyMMdd text, whatever format the labels use.
        mySQL = mySQL & "WHERE (s3DISPSCHEDULEDROUTES.dDATE = '" & myDelDate.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "')"

        ' Cursor type 1 is a keyset cursor in ADO, which reports a real RecordCount; the
        ' RecordCount > 0 tests below rely on that.
        myRoutesRS.Open(mySQL, myDad.myConnection, 1, -1)

        ' Old nodes are removed first, so repeated refreshes don't pile up duplicates.
        myTV.Nodes.Clear()
        If myRoutesRS.RecordCount > 0 Then
            myRoutesRS.MoveFirst()
            While Not myRoutesRS.EOF
                'Make a TreeNode for every route; Tag = scheduled route ID, Text = route name
                myRouteNode = GetNewNode()
                myRouteNode.ImageIndex = 0
                ' A route node's Tag holds the scheduled route's SYSID (the ID alias). The
                ' collections group below uses "0" instead.
                myRouteNode.Tag = myRoutesRS("ID").Value
                myRouteNode.Text = CStr(myRoutesRS("ROUTENAME").Value)
                myTV.Nodes.Add(myRouteNode)
                'Get all the orders for the route; sale, subhire, demo, svc. same...
                myCollectionRS = GetOrdersForRoute(myRoutesRS("ID").Value.ToString)
                If myCollectionRS.RecordCount > 0 Then
                    myCollectionRS.MoveFirst()
                    While Not myCollectionRS.EOF
                        'As each is found, make a TreeNode; Tag = s3ORDERINFO.sORDERID, TreeNode.Tag = ord.sORDERID
                        myCollectionNode = GetNewNode()
                        myCollectionNode.ImageIndex = 1


                        'Checks for collection status, collections are shown in blue
                        If FixNullBool(myCollectionRS("sCOLLECTION").Value) = False Then

                            'skip colour check if future date
                            If myDelDate > Now() Then
                                myCollectionNode.ForeColor = Color.Green
                            Else
                                'Red if any items are still awaiting delivery or are missing
                                If CondRecordCount(myDad, "s3ORDERDETAIL", "sORDERID=" & myCollectionRS("oORDERID").Value.ToString & " AND (ISNULL(sDETPROG, 0) <= " & cnstAWAITDEL & " OR ISNULL(sDETPROG, 0)=" & cnstMISSING & ") AND (ISNULL(sEXPLODED, 'False') = 'False')") > 0 Then
                                    myCollectionNode.ForeColor = Color.Red
                                Else
                                    myCollectionNode.ForeColor = Color.Green
                                End If
                            End If

                            ' The background is chosen in stages, and each later one overrides the
                            ' earlier. A SERVICE / FOC / TOFOLL order is black, otherwise it takes
                            ' the tree's background. An in-store order then becomes yellow, and a
                            ' dDATETIME of today or yesterday becomes SkyBlue over both.
                            If myCollectionRS("LVL3").Value = "SERVICE" And _
                               myCollectionRS("LVL4").Value = "FOC" And _
                               myCollectionRS("FREECODE").Value = "TOFOLL" Then
                                myCollectionNode.BackColor = Color.Black
                            Else
                                myCollectionNode.BackColor = myTV.BackColor
                            End If
                            'Write indicator of type of order (S)ervice...
                            If myCollectionRS("LVL3").Value = "SERVICE" Then
                                myTypeCode = "(S)"
                            Else
                                myTypeCode = ""
                            End If
                            ' ISTORE is selected as ISNULL(INSTORE,'False'), so it is never null
                            ' here.
                            If myCollectionRS("ISTORE").Value = True Then
                                myCollectionNode.BackColor = Color.Yellow
                            End If
                            'Colour node if dDATETIME is today or yesterday.
                            If myCollectionRS("dDATETIME").Value IsNot DBNull.Value Then
                                If Format(myCollectionRS("dDATETIME").Value, "dd/MM/yyyy") = Format(Now(), "dd/MM/yyyy") Or _
                                   Format(myCollectionRS("dDATETIME").Value, "dd/MM/yyyy") = Format(Now.AddDays(-1), "dd/MM/yyyy") Then
                                    myCollectionNode.BackColor = Color.SkyBlue
                                End If
                            End If

                        Else

                            ' myTypeCode is set in both branches, so an "(S)" from the previous
                            ' order never carries over.
                            myCollectionNode.ForeColor = Color.Blue
                            myTypeCode = ""
                        End If

                        ' A service order with ID 1234 is shown as "SO1234(S)". The Tag holds the
                        ' bare ID text.
                        myCollectionNode.Text = "SO" & myCollectionRS("oORDERID").Value.ToString & myTypeCode
                        myCollectionNode.Tag = myCollectionRS("oORDERID").Value.ToString
                        myCollectionNode.ToolTipText = CStr(myCollectionRS("LVL3").Value)
                        ' The Tag set above must be in place before GetItems runs, because
                        ' GetItems builds its WHERE clause from that Tag.
                        myRouteNode.Nodes.Add(myCollectionNode)
                        'Get all items on the order...
                        GetItems(myCollectionNode)
                        myRouteNode.Expand()

                        myCollectionRS.MoveNext()
                    End While
                End If
                ' Each route opens its own order recordset through GetOrdersForRoute, so it is
                ' closed here before the next route.
                myCollectionRS.Close()
                ' myFirstNode keeps the first route node of the day. When a day has no routes, it
                ' stays as the unattached node made at declaration, and the Try around
                ' EnsureVisible swallows any exception this causes.
                If bFirst = False Then
                    bFirst = True
                    myFirstNode = myRouteNode
                End If
                myRoutesRS.MoveNext()
            End While
        End If


        'Collections...
        myCollectionRS = GetCollectionsForRoute(myDelDate)
        ' The collections group is added only when at least one order has this collection date.
        ' Its Tag "0" marks it as not a scheduled route.
        If myCollectionRS.RecordCount > 0 Then
            myRouteNode = GetNewNode()
            myRouteNode.ImageIndex = 2
            myRouteNode.Tag = "0"
            myRouteNode.Text = "[Collections]"
            myTV.Nodes.Add(myRouteNode)
            myCollectionRS.MoveFirst()
            While Not myCollectionRS.EOF
                myCollectionNode = GetNewNode()
                myCollectionNode.ImageIndex = 1
                myCollectionNode.ForeColor = Color.Magenta
                myCollectionNode.Text = "SO" & myCollectionRS("sORDERID").Value.ToString
                myCollectionNode.Tag = myCollectionRS("sORDERID").Value.ToString
                myCollectionNode.ToolTipText = "SERVICE"
                myRouteNode.Nodes.Add(myCollectionNode)
                'If there are items not sub to be exploded to component parts, add dummy node
                If CondRecordCount(myDad, "s3ORDERDETAIL", "sORDERID=" & myCollectionRS("sORDERID").Value.ToString & "AND (sEXPLODED = 'False')") > 0 Then
                    myCategoryNode = GetNewNode()
                    myCollectionNode.Nodes.Add(myCategoryNode)
                End If
                myRouteNode.Expand()

                myCollectionRS.MoveNext()
            End While
        End If
        ' Both recordsets are closed here even when they returned no rows.
        myCollectionRS.Close()
        myRoutesRS.Close()

        'Make sure the first route is visible
        Try
            myFirstNode.EnsureVisible()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each call returns a new TreeNode, so no node object is shared between places in a tree or
    ''' between trees.
    ''' </summary>
    Private Function GetNewNode() As TreeNode
        Dim myNode As New TreeNode
        Return myNode
        'Make a treenode, return the thing...

    End Function

    ''' <summary>
    ''' Returns the orders on one scheduled route. It leaves out orders whose progress is
    ''' cnstONORDER or whose status is cnstHOLDORDER, and orders whose level-3 type has bHIDE set.
    ''' An order with no level-3 type row has a null bHIDE, which fails the &lt;&gt; test, so it is
    ''' left out as well. Rows are sorted by LVL3 and then order ID, which groups each route's
    ''' orders by type. The caller closes the recordset.
    ''' </summary>
    Private Function GetOrdersForRoute(ByVal mySchedRouteID As String) As ADODB.Recordset
        Dim mySQL As String = ""
        Dim myRouteRS As New ADODB.Recordset

        mySQL = "SELECT s3ORDERSCHEDROUTES.*, s3ORDERINFO.sCOLLECTION, s3ORDERS.ORDSTATUS, s3ORDERS.ORDPROGRESS, ISNULL(s3ORDERTYPELEVEL3.lDESC,'') AS LVL3, " & _
               "ISNULL(s3ORDERTYPELEVEL4.lDESC,'') AS LVL4, ISNULL(s3ORDERFOCREASONS.fCODE,'') AS FREECODE, ISNULL(s3ORDERS.INSTORE,'False') AS ISTORE FROM  s3ORDERTYPELEVEL4 " & _
               "RIGHT OUTER JOIN s3ORDERTYPE ON s3ORDERTYPELEVEL4.SYSID = s3ORDERTYPE.sLEVEL4 LEFT OUTER JOIN s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN " & _
               "s3ORDERFOCREASONS ON s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID RIGHT OUTER JOIN s3ORDERS INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID ON " & _
               "s3ORDERTYPE.sORDID = s3ORDERS.SYSID RIGHT OUTER JOIN s3ORDERSCHEDROUTES ON s3ORDERINFO.sORDERID = s3ORDERSCHEDROUTES.oORDERID " & _
               "WHERE oSCHEDROUTEID = " & mySchedRouteID & " AND s3ORDERS.ORDPROGRESS <> " & cnstONORDER & " AND s3ORDERTYPELEVEL3.bHIDE <>'True' AND s3ORDERS.ORDSTATUS<>" & cnstHOLDORDER & "ORDER BY LVL3, oORDERID"

        myRouteRS.Open(mySQL, myDad.myConnection, 1, -1)

        Return myRouteRS
        'This will give all the orders that are left on the route for each day

    End Function

    ''' <summary>
    ''' Returns every order whose sCOLLECTDATE matches the date, ordered by order ID. The route
    ''' columns are selected but not filtered on, so the result is not limited to one route. The
    ''' caller closes the recordset.
    ''' </summary>
    Private Function GetCollectionsForRoute(ByVal myCollectDate As Date) As ADODB.Recordset
        Dim mySQL As String = ""
        Dim myRouteRS As New ADODB.Recordset

        mySQL = "SELECT s3ORDERINFO.sORDERID, s3ORDERINFO.sCOLLECTION, s3ORDERINFO.sCOLLECTDATE, s3ORDERINFO.sCOLLECTADDID, s3ORDERINFO.sCOLLECTREF, " & _
                "s3ORDERS.LINKORDER, s3ORDERSCHEDROUTES.oSCHEDROUTEID, s3DISPSCHEDULEDROUTES.dROUTEID " & _
                "FROM s3ORDERSCHEDROUTES LEFT OUTER JOIN " & _
                "s3DISPSCHEDULEDROUTES ON s3ORDERSCHEDROUTES.oSCHEDROUTEID = s3DISPSCHEDULEDROUTES.SYSID RIGHT OUTER JOIN " & _
                "s3ORDERS ON s3ORDERSCHEDROUTES.oORDERID = s3ORDERS.SYSID RIGHT OUTER JOIN " & _
                "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID WHERE s3ORDERINFO.sCOLLECTDATE = '" & myCollectDate.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "' ORDER BY sORDERID ASC"

        myRouteRS.Open(mySQL, myDad.myConnection, 1, -1)

        Return myRouteRS
        'This will give all the orders to be collected on the day

    End Function


    ''' <summary>
    ''' Before a node's check state changes, its children and grandchildren are set to the state it
    ''' is about to take, Not e.Node.Checked, with nodes tagged "MISSING" skipped. Setting a child's
    ''' Checked raises BeforeCheck for that child too, so a route check reaches its items through
    ''' both paths.
    ''' </summary>
    Private Sub BeforeTreeViewCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvMon.BeforeCheck, tvSun.BeforeCheck, tvSat.BeforeCheck, tvFri.BeforeCheck, tvThu.BeforeCheck, tvWed.BeforeCheck, tvTue.BeforeCheck
        For Each myOrderNode As TreeNode In e.Node.Nodes
            For Each myNode As TreeNode In myOrderNode.Nodes
                If myNode.Tag <> "MISSING" Then
                    myNode.Checked = Not e.Node.Checked
                End If
            Next
            If myOrderNode.Tag <> "MISSING" Then
                myOrderNode.Checked = Not e.Node.Checked
            End If
        Next
    End Sub

    Private Sub BeforeNodeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvMon.BeforeExpand, tvSun.BeforeExpand, tvSat.BeforeExpand, tvFri.BeforeExpand, tvThu.BeforeExpand, tvWed.BeforeExpand, tvTue.BeforeExpand

    End Sub

    ''' <summary>
    ''' Adds one child per order line to an order node, reading the order ID from the node's Tag.
    ''' Exploded lines are left out; a null sEXPLODED counts as not exploded.
    ''' </summary>
    Private Sub GetItems(ByVal myNode As TreeNode)
        Dim mySQL As String = ""
        Dim myItemRS As New ADODB.Recordset
        Dim myItemNode As TreeNode

        mySQL = "SELECT s3ORDERDETAIL.sQTY, s3STOCKDESCRIPTION.sOURCODE, ISNULL(s3ORDERDETAIL.sDETPROG, 0) AS ITEMPROG, s3ORDERDETAIL.SYSID FROM s3ORDERDETAIL " & _
                "LEFT OUTER JOIN s3ORDERPROGRESS ON s3ORDERDETAIL.sDETPROG = s3ORDERPROGRESS.SYSID " & _
                "LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                "WHERE (s3ORDERDETAIL.sORDERID = " + myNode.Tag + ") AND (ISNULL(s3ORDERDETAIL.sEXPLODED, 'False') = 'False')"

        myItemRS.Open(mySQL, myDad.myConnection, 1, -1)

        ' Each progress value is tested with its own If. If two constants shared a value, the
        ' colours from the later test would win.
        If myItemRS.RecordCount > 0 Then
            myItemRS.MoveFirst()
            While Not myItemRS.EOF
                myItemNode = GetNewNode()
                myItemNode.ImageIndex = 99
                If myItemRS("ITEMPROG").Value = cnstDESPATCHED Then
                    myItemNode.ForeColor = Color.White
                    myItemNode.BackColor = Color.DeepSkyBlue
                End If
                If myItemRS("ITEMPROG").Value = cnstAWAITDEL Then
                    myItemNode.ForeColor = Color.White
                    myItemNode.BackColor = Color.LightBlue
                End If
                If myItemRS("ITEMPROG").Value = cnstPICKED Then
                    myItemNode.ForeColor = Color.White
                    myItemNode.BackColor = Color.Red
                End If
                If myItemRS("ITEMPROG").Value = cnstASSEMBLED Then
                    myItemNode.ForeColor = Color.White
                    myItemNode.BackColor = Color.Orange
                End If
                If myItemRS("ITEMPROG").Value = cnstPACKED Then
                    myItemNode.ForeColor = Color.White
                    myItemNode.BackColor = Color.LimeGreen
                End If
                If myItemRS("ITEMPROG").Value = cnstINBAY Then
                    myItemNode.ForeColor = Color.White
                    myItemNode.BackColor = Color.YellowGreen
                End If
                ' The "MISSING" tag is what BeforeTreeViewCheck uses to leave missing items
                ' unticked.
                If myItemRS("ITEMPROG").Value = cnstMISSING Then
                    myItemNode.ForeColor = Color.White
                    myItemNode.BackColor = Color.DarkGray
                    myItemNode.Tag = "MISSING"
                End If
                ' ITEMPROG is ISNULL(sDETPROG, 0), so a line with no progress shows black on
                ' MistyRose.
                If myItemRS("ITEMPROG").Value = 0 Then
                    myItemNode.ForeColor = Color.Black
                    myItemNode.BackColor = Color.MistyRose
                End If
                ' A line with quantity 2 shows as 2, a space, then sOURCODE.
                myItemNode.Text = myItemRS("sQTY").Value.ToString + " " + myItemRS("sOURCODE").Value
                ' Missing items keep their "MISSING" tag. Every other item is tagged with its
                ' detail SYSID.
                If myItemNode.Tag Is Nothing Then myItemNode.Tag = myItemRS("SYSID").Value.ToString
                myNode.Nodes.Add(myItemNode)
                myItemRS.MoveNext()
            End While
        End If

        myItemRS.Close()

    End Sub

    ''' <summary>
    ''' Reloads the trees for the week already shown. Dates and the today highlight stay as they
    ''' are, because ChangeLabelDates is not called here.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopTreeViews()
    End Sub

End Class
