' Lists live purchase-collation orders in a list view and lets the user filter, sort and open
' them. FormStart sets defaults and then clicks the refresh button. The refresh handler turns the
' combo boxes and date pickers into SQL fragments, and PopList joins those onto one ADODB query
' against myDad.myConnection. The query fills lviewFactOrders with one row per order, coloured by
' type. The column-click handler and SortListView share the sortColumn field to decide whether a
' click sorts ascending or descending. Disposal clears the purchasing menu's open flag and removes
' the screen entry.
#Region "Imports..."
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Convert
Imports System.Math
Imports System.Data.OleDb
Imports System.Windows.Forms.ListView
Imports System.Array
Imports ADODB
#End Region


Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

#Region "Vars..."
    ''' <summary>
    ''' Purchasing menu that owns this form; its bPOCollation flag is reset to False when the form
    ''' is disposed.
    ''' </summary>
    Public mymum As myPurchasingMenu
    ''' <summary>
    ''' Main application form; it supplies the database connection for every query here and is
    ''' passed to DelUserScreen on disposal.
    ''' </summary>
    Public myDad As frmBellerophon
    Public MainForm As Form
#End Region

#Region "Controls..."
    Friend WithEvents btGeneratePO As System.Windows.Forms.Button
#End Region

#Region "Form Events..."
    ''' <summary>
    ''' The two cleanup steps are in separate Try blocks, so a failure in the first still lets
    ''' DelUserScreen run, and neither failure can escape from Dispose.
    ''' </summary>
    Private Sub frmPOCollation_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bPOCollation = False
        Catch ex As Exception
            'nada
        End Try
        Try
            Call DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
            'nada
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handles Load, so Skin runs once when the form first loads.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

#End Region


    'INIT
    Public Sub FormStart()
        ' FormStart must be called after the form is created. The order of its steps matters: the
        ' order-type combo is filled before its first item is selected, and dtpTo is derived from
        ' dtpFrom before the refresh click reads both pickers.
        iNOTREQ = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")

        tcFactOrders.TabPages.Clear()

        rbSingle.Checked = True

        Call PopOrdType(cboxOrdType)
        ' Items(0) throws if PopOrdType added nothing to the combo.
        cboxOrdType.Text = cboxOrdType.Items(0)

        dtpFrom.Value = Now
        CalcDTPs()
        btnRefreshList.PerformClick()


    End Sub

    'FUNCTIONS
    Private Sub PopList(ByRef MyOrdTypeFilter As String, ByRef myOrderNoFilter As String, ByRef myDateFilter As String, ByRef myMainType As String, ByVal myOutlet As String)
        ' Fills lviewFactOrders from one query. Each filter argument must be empty or a complete
        ' SQL fragment starting with AND, because they are joined directly after the fixed WHERE
        ' clause.
        Dim SQL As String = ""
        Dim LastBit As String = ""
        Dim myFonty As Font = lviewFactOrders.Font
        Dim orRST As New ADODB.Recordset
        Dim i As Integer = 0
        Dim midBit As String = " AND (s3ORDERINFO.sACTDATE < '" & Format(Now, "MM/dd/yyyy") & "') AND (ISNULL(s3ORDERS.DOORSPURCH, 'False') = 'False') AND (s3ORDERINFO.sACTDATE >= '" & Format(Now().AddMonths(-3), "MM/dd/yyyy") & "') OR " & _
                         "(s3ORDERINFO.sACTDATE < '" & Format(Now, "MM/dd/yyyy") & "') AND (ISNULL(s3ORDERS.APPLPURCH, 'False') = 'False') AND (s3ORDERINFO.sACTDATE >= '" & Format(Now().AddMonths(-3), "MM/dd/yyyy") & "') "


        Try

            'CREATE A NEW RECORDSET...
            SQL = "SELECT DISTINCT s3ORDERS.SYSID AS ORDERNO, s3COLOURS.cDESCRIPTION AS CARCCOLOUR, "
            SQL = SQL & "s3ORDERINFO.sACTDATE AS DELDATE, s3COLOURS.cCOLOR AS COLOUR, "
            SQL = SQL & "s3ORDERPROGRESS.oORDER AS ORDPROG, s3ORDERTYPELEVEL3.lDESC AS ORDTYPE, "
            SQL = SQL & "s3ORDERSTATUS.SYSID AS ORDSTATID, s3ORDERPROGRESS.SYSID AS ORDPROGID, "
            SQL = SQL & "s3ORDERTYPELEVEL1.lDESC AS KBB, "
            SQL = SQL & "ISNULL(s3CUSTOMER.NAME,'') AS NAME, s3SALESOUTLETS.NAME AS OUTLET, "
            SQL = SQL & "ISNULL(s3ORDERS.sMRP,'False') AS MRP,ISNULL(s3ORDERS.DOORSPURCH,'False') AS DOORSPURCH, "
            SQL = SQL & "ISNULL(s3ORDERS.APPLPURCH,'False') AS APPLPURCH,ISNULL(s3ORDERS.OTHERPURCH,'False') AS OTHERPURCH, "
            SQL = SQL & "s3ORDERTYPELEVEL4.lDESC, s3ORDERFOCREASONS.fCODE, s3ORDERTYPELEVEL2.lDESC AS LVL2 "

            SQL = SQL & "FROM s3ORDERTYPELEVEL1 RIGHT OUTER JOIN " & _
                        "s3ORDERFOCREASONS RIGHT OUTER JOIN " & _
                        "s3ORDERTYPELEVEL2 RIGHT OUTER JOIN " & _
                        "s3ORDERTYPE ON s3ORDERTYPELEVEL2.SYSID = s3ORDERTYPE.sLEVEL2 ON s3ORDERFOCREASONS.SYSID = s3ORDERTYPE.sReason1 RIGHT OUTER JOIN " & _
                        "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID ON " & _
                        "s3ORDERTYPELEVEL1.SYSID = s3ORDERTYPE.sLEVEL1 RIGHT OUTER JOIN " & _
                        "s3CUSTOMER RIGHT OUTER JOIN " & _
                        "s3ORDERS LEFT OUTER JOIN " & _
                        "s3SALESOUTLETS ON s3ORDERS.SALESOUTLET = s3SALESOUTLETS.SYSID ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID LEFT OUTER JOIN " & _
                        "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID LEFT OUTER JOIN " & _
                        "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN " & _
                        "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN " & _
                        "s3COLOURS RIGHT OUTER JOIN " & _
                        "s3ORDERINFO ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN " & _
                        "s3STOCKDESCRIPTION RIGHT OUTER JOIN " & _
                        "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID "

            ' Keeps only live orders (cnstLIVEORDER) whose progress step is at least 3.
            SQL = SQL & "WHERE (s3ORDERSTATUS.SYSID = " & cnstLIVEORDER & ") AND (s3ORDERPROGRESS.oORDER >=3) "
            SQL = SQL & MyOrdTypeFilter & myOrderNoFilter & myDateFilter & myMainType & myOutlet

            'DEPENDING ON "DOORS PURCH" FILTER...
            If chkboxIgnore.Checked = True Then
            End If
            ' AND binds tighter than OR, so this clause is applied to the whole preceding
            ' condition. Any order with sMRP 'True' is returned whatever the status, progress,
            ' date or combo filters are.
            SQL = SQL & "OR s3ORDERS.sMRP='True' "
            SQL = SQL & "ORDER BY DELDATE, s3ORDERS.SYSID "

            ' A keyset cursor is used so that RecordCount gives the real row count that the loop
            ' below depends on.
            orRST.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)


            lviewFactOrders.Items.Clear()

            If orRST.RecordCount > 0 Then
                orRST.MoveFirst()
                For i = 1 To orRST.RecordCount
                    ' The "SO" prefix is part of the item text, so any code that reads an order
                    ' number back from a selected row must strip these two characters.
                    Dim lvL1 As String = "SO" 'NB- if you change this CHANGE THE USER INTERACTIVITY
                    Dim subItemScopeText As String = ""
                    Dim subItemApplText As String = ""
                    Dim subItemOSText As String = ""
                    Dim AddingItem As Boolean = False 'add if front is complete
                    lvL1 = lvL1 & orRST("ORDERNO").Value.ToString
                    Dim lvi As New ListViewItem(lvL1)


                    '****
                    'handle full fitment
                    '****

                    If FixNull(orRST.Fields("fCODE").Value) = "TOFOLL" And FixNull(orRST.Fields("lDESC").Value) = "FOC" Then
                        ' fCODE and lDESC come from the unaliased columns in the SELECT; lDESC
                        ' here is the level-4 order type description.
                        lvi.ForeColor = Color.YellowGreen
                    Else
                        lvi.ForeColor = lviewFactOrders.ForeColor
                    End If

                    'delivery date
                    If orRST.Fields("DELDATE").Value Is System.DBNull.Value Then
                        lvi.SubItems.Add("")
                    Else
                        lvi.SubItems.Add(orRST.Fields("DELDATE").Value)
                    End If

                    If FixNull(orRST.Fields("ORDTYPE").Value) = "SERVICE" Then lvi.Font = New Font(lviewFactOrders.Font, FontStyle.Bold)
                    ' The colours are set in order and the last match wins. For example, a row
                    ' that is both MRP and DISPLAY ends up red, and a TOFOLL/FOC row that is also
                    ' MRP ends up blue.
                    If orRST.Fields("MRP").Value = True Then lvi.ForeColor = Color.Blue
                    If FixNull(orRST.Fields("LVL2").Value) = "DISPLAY" Then lvi.ForeColor = Color.Red


                    ' NAME is wrapped in ISNULL in the query, so it never reaches the list as
                    ' DBNull.
                    lvi.SubItems.Add(orRST.Fields("NAME").Value)
                    lvi.SubItems.Add(FixNull(orRST.Fields("OUTLET").Value))

                    'SCOPE
                    If orRST.Fields("DOORSPURCH").Value = True Then subItemScopeText = "Y"
                    If orRST.Fields("APPLPURCH").Value = True Then subItemApplText = "Y"
                    If orRST.Fields("OTHERPURCH").Value = True Then subItemOSText = "Y"

                    ' The sub-item order (date, name, outlet, doors, appliances, other, order
                    ' type) sets the column indices used by sorting: for example, column 4 is the
                    ' doors flag.
                    lvi.SubItems.Add(subItemScopeText)
                    lvi.SubItems.Add(subItemApplText)
                    lvi.SubItems.Add(subItemOSText)
                    lvi.SubItems.Add(FixNull(orRST.Fields("ORDTYPE").Value))

                    ' When the ignore box is ticked, orders that already have both doors and
                    ' appliances purchased are left out. Orders with only one of the two purchased
                    ' are still listed.
                    If chkboxIgnore.Checked Then
                        If subItemScopeText = "Y" And subItemApplText = "Y" Then
                            AddingItem = False
                        Else
                            AddingItem = True
                        End If
                    Else
                        AddingItem = True
                    End If
                    If AddingItem Then
                        lviewFactOrders.Items.AddRange(New System.Windows.Forms.ListViewItem() {lvi})
                    End If
                    orRST.MoveNext()
                Next i

                ' The count shows the rows actually added, so hidden orders are not counted.
                lblOrderCount.Text = " Orders (" & lviewFactOrders.Items.Count.ToString & ")"
            Else
                lblOrderCount.Text = " Orders (0)"
            End If

            orRST.Close()

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating the Orders List.", "Error", False, False)
            ' After an error the list keeps any rows added before the failure, and the recordset
            ' is closed only if it was opened.
            If orRST.State <> ObjectStateEnum.adStateClosed Then orRST.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Returns True when no order line still needs a PO. A line still needs a PO when it has no PO
    ''' number (null or 0), is not exploded, and its bill of materials has at least one child whose
    ''' sMADEIN is 'FALSE'. A COUNT query always returns one row, so an order with no such lines
    ''' gives ITEMS = 0 and the result is True.
    ''' </summary>
    Private Function IsFullyOrdered(ByVal myOrderNo As String) As Boolean
        Dim SQL As String = "", orRST As New ADODB.Recordset : Dim bTrue As Boolean = False
        ' Single quotes in the order number are doubled so that the value stays inside its SQL
        ' string literal.
        SQL = "SELECT COUNT(SYSID) as ITEMS from s3ORDERDETAIL WHERE sORDERID='" & Replace(myOrderNo, "'", "''") & "' and (sPONO is null or sPONO =0) AND (ISNULL(sEXPLODED, 'False') = 'False') and (SELECT COUNT(bm.SYSID) from s3BILLOFMATERIALS bm INNER JOIN s3STOCKDESCRIPTION sd ON bm.bCHILD =sd.sSTOCKID WHERE bm.bSTOCKID=s3ORDERDETAIL.sITEM and sd.sMADEIN='FALSE')>0"
        Try
            orRST.Open(SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If orRST.RecordCount > 0 Then
                If orRST.Fields("ITEMS").Value > 0 Then
                    bTrue = False
                Else
                    bTrue = True
                End If
            End If
        Finally
            ' The Finally block has no Catch, so a query error still propagates to the caller
            ' after the recordset is closed.
            If orRST.State <> ObjectStateEnum.adStateClosed Then orRST.Close()
        End Try
        Return bTrue
    End Function
    ''' <summary>
    ''' Sets dtpTo from dtpFrom and never changes dtpFrom. A Saturday (DayOfWeek 6) gives the
    ''' following Monday, two days later, and a Sunday (0) gives the next day. On a weekday both
    ''' pickers end up on the same date.
    ''' </summary>
    Private Sub CalcDTPs()
        'move a weekend date on to the Monday
        Dim SDate As Date
        SDate = dtpFrom.Value.AddDays(0)
        If SDate.DayOfWeek = 6 Then SDate = SDate.AddDays(2)
        If SDate.DayOfWeek = 0 Then SDate = SDate.AddDays(+1)
        dtpTo.Value = SDate
    End Sub

    ''' <summary>
    ''' Builds the filter fragments from the form controls and passes them to PopList. A combo set
    ''' to "ALL" adds no filter, and the order-number filter is always empty here.
    ''' </summary>
    Private Sub btnRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshList.Click
        Dim date_filter As String
        Dim mainType_filter As String = ""
        Dim ordType_filter As String = ""
        Dim custName_filter As String = ""

        'SET UP REFRESH BEHAVIOUR
        btnRefreshList.Enabled = False
        btnRefreshList.Text = "Generating List..."

        ' Update repaints the button right away, so "Generating List..." is visible while the
        ' synchronous query blocks the UI thread.
        btnRefreshList.Update()

        'GET THE date filter
        date_filter = "AND (s3ORDERINFO.sACTDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') " & _
                     "AND (s3ORDERINFO.sACTDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') "


        ' Despite the variable name, this filters by sales outlet name; quotes are doubled so the
        ' text stays inside its SQL literal.
        If cboxSOutlets.Text = "ALL" Then custName_filter = "" Else custName_filter = " AND s3SALESOUTLETS.NAME='" & Replace(cboxSOutlets.Text, "'", "''") & "' "

        'GET THE mainType filter
        If cboxMainType.Text = "ALL" Then mainType_filter = "" Else mainType_filter = "AND s3ORDERTYPELEVEL1.lDESC='" & Replace(cboxMainType.Text, "'", "''") & "' "
        'GET THE order type filter
        If cboxOrdType.Text = "ALL" Then ordType_filter = "" Else ordType_filter = "AND s3ORDERTYPELEVEL3.lDESC='" & Replace(cboxOrdType.Text, "'", "''") & "' "


        ' Both date bounds are inclusive and are sent as MM/dd/yyyy strings. PopList catches its
        ' own errors, so the button below is re-enabled after a failed query as well.
        PopList(ordType_filter, "", date_filter, mainType_filter, custName_filter)

        'GIVE THE Me.(us) THE ABILITY TO BE CLICKED AGAIN

        btnRefreshList.Enabled = True
        btnRefreshList.Text = "Refresh List"

    End Sub

    Private Sub lviewFactOrders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewFactOrders.Click

    End Sub
    ''' <summary>
    ''' Clicking a new column sorts it ascending, and clicking the same column again toggles the
    ''' direction. sortColumn is shared with SortListView.
    ''' </summary>
    Private Sub lviewFactOrders_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lviewFactOrders.ColumnClick
        ' sortColumn is the shared field that remembers the last sorted column.
        If e.Column <> sortColumn Then
            sortColumn = e.Column
            lviewFactOrders.Sorting = SortOrder.Ascending
        Else
            If lviewFactOrders.Sorting = SortOrder.Ascending Then
                lviewFactOrders.Sorting = SortOrder.Descending
            Else
                lviewFactOrders.Sorting = SortOrder.Ascending
            End If
        End If

        lviewFactOrders.Sort()
        lviewFactOrders.ListViewItemSorter = New ListViewItemComparer(e.Column, lviewFactOrders.Sorting)
    End Sub

    ''' <summary>
    ''' Works like the column-click handler but starts a new column in descending order instead of
    ''' ascending.
    ''' </summary>
    Private Sub SortListView(ByRef myListView As ListView, ByRef MyCol As Integer)


        If MyCol <> sortColumn Then
            sortColumn = MyCol
            myListView.Sorting = SortOrder.Descending
        Else
            If myListView.Sorting = SortOrder.Descending Then
                myListView.Sorting = SortOrder.Ascending
            Else
                myListView.Sorting = SortOrder.Descending
            End If
        End If

        myListView.Sort()
        myListView.ListViewItemSorter = New ListViewItemComparer(MyCol, myListView.Sorting)


    End Sub

    ''' <summary>
    ''' Shows the order panel, enables PO generation, then loads the order through GetOrdDetail.
    ''' tcFactOrders needs at least two tab pages at this point, because Item(1) throws otherwise,
    ''' and FormStart leaves it with none.
    ''' </summary>
    Private Sub ViewOrderDetail(ByVal myOrdNo As String)
        pOrderNo.Visible = True

        btGeneratePO.Enabled = True
        tcFactOrders.TabPages.Item(0).Text = "Order No. SO" & myOrdNo
        tcFactOrders.TabPages.Item(1).Text = "Single Items for SO" & myOrdNo

        GetOrdDetail(myOrdNo)


    End Sub


End Class
