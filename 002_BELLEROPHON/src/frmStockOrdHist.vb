''' <summary>
''' Shows the order history for one stock item in a grid, filtered by a date range and by optional
''' customer-type and range selections. The caller sets myDad and frmStock and then calls
''' updatePage, which stores the stock ID, rebuilds both filter checklists, and runs the first
''' query. getOrders builds the SQL for the grid and appends the clause from getFilters, which is
''' made from whatever is checked at that moment. The refresh button reruns getOrders with the
''' stored ID, so changed dates and checks take effect without reloading the lists. On load, every
''' nested control gets a hover handler that opens help.
''' </summary>
Public Class frmStockOrdHist
    Public myDad As frmBellerophon
    Public frmStock As frmStockRecordsNew
    ''' <summary>
    ''' Set by updatePage and reused by popControls and the refresh button; until then it stays 0.
    ''' </summary>
    Public currStockID As Integer = 0

    Public Sub updatePage(ByVal recID As Integer)
        Cursor.Current = Cursors.WaitCursor

        currStockID = recID
        ' Must run after currStockID is assigned, because the range query reads that field.
        ' Clearing and refilling the lists also drops any earlier checks.
        popControls()
        getOrders(recID)

        Cursor.Current = Cursors.Arrow
    End Sub

    Public Sub popControls()
        chLBRange.Items.Clear()
        chLBCustType.Items.Clear()

        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        ' Customer types are listed unfiltered and sorted by description. Their text is later
        ' matched by name in getFilters.
        rs.Open("SELECT DESCRIPTION FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION")
        If rs.EOF = False Then
            rs.MoveFirst()
            Do While rs.EOF = False
                chLBCustType.Items.Add(rs.Fields("DESCRIPTION").Value, CheckState.Unchecked)
                rs.MoveNext()
            Loop
        End If
        rs.Close()

        ' Only ranges that have a costing row for the current stock item are offered as choices.
        rs.Open("SELECT RRANGENAME FROM s3STOCKRANGECOSTING, S3RANGES WHERE s3STOCKRANGECOSTING.SRANGEID = S3RANGES.SYSID AND SSTOCKID = " & currStockID & " ORDER BY RRANGENAME")
        If rs.EOF = False Then
            rs.MoveFirst()
            Do While rs.EOF = False
                chLBRange.Items.Add(rs.Fields("RRANGENAME").Value, CheckState.Unchecked)
                rs.MoveNext()
            Loop
        End If
        rs.Close()

    End Sub

    Public Sub getOrders(ByVal recID As Integer)
        ' An inverted date range shows a message and returns before querying, so the grid keeps
        ' its previous contents.
        If dtFrom.DateTime > dtTo.DateTime Then
            s3GBCode.cMsgBoxOK("OK", "The from date needs to be before the to date.", "Date Search Error", True, True)
            Exit Sub
        End If

        Dim myOleCommand As New OleDb.OleDbCommand
        myOleCommand.Connection = myDad.myOleConnection

        Dim i As Integer = 0
        Dim mydt As New DataTable
        Dim sqlA As String = getFilters()
        Dim SQLS As String = "SELECT     s3CUSTOMER.NAME AS Customer, s3CUSTOMERTYPES.DESCRIPTION AS [Customer Type], s3RANGES.rRANGENAME AS Range, s3COLOURS.cNAME as [Colour],"
        SQLS &= " s3ORDERDETAIL.sORDERID AS [Order ID], s3ORDERS.ORDDATE AS [Order Date], s3ORDERSTATUS.sDESCRIPTION AS [Order Status], "
        SQLS &= " s3ORDERPROGRESS.oDESCRIPTION as [Order Progress], sQTY as [Order Quantity]"
        SQLS &= " FROM         s3ORDERDETAIL INNER JOIN"
        SQLS &= " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN"
        SQLS &= " s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN"
        SQLS &= " s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID INNER JOIN"
        SQLS &= " s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID INNER JOIN"
        SQLS &= " s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID INNER JOIN"
        SQLS &= " s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID INNER JOIN"
        SQLS &= " s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID"


        ' These conditions extend the ON clause of the last inner join. With inner joins, this
        ' filters rows the same way a WHERE clause would.
        SQLS &= "  AND S3ORDERDETAIL.SITEM = " & recID

        ' Both bounds are sent as quoted month-first literals, and BETWEEN includes both ends.
        SQLS &= " AND ORDDATE BETWEEN '" & Format(dtFrom.DateTime, "MM/dd/yyyy") & "' AND '" & Format(dtTo.DateTime, "MM/dd/yyyy") & "'"

        ' An empty filter string means nothing is checked, so no extra condition is added.
        If sqlA = "" Then

        Else
            SQLS &= " AND " & sqlA
        End If

        TextEdit5.Text = "Orders of " & frmStock.txtStockCode.Text & " between " & dtFrom.DateTime & " and " & dtTo.DateTime
        SQLS &= " ORDER BY ORDDATE DESC"
        Dim myOleAdapter As New OleDb.OleDbDataAdapter(SQLS, myDad.myOleConnection)
        myOleAdapter.Fill(mydt)
        grdOrders.DataSource = mydt
        ' The count is the number of detail rows returned, so one order with several matching
        ' lines counts more than once.
        i = mydt.Rows.Count
        TextEdit6.Text = "Number of Orders found: " & i
    End Sub

    Public Function getFilters() As String
        Dim SQLS As String = ""
        Dim custPart As String = ""
        Dim rangePart As String = ""
        Dim i As Integer = 0
        If chLBCustType.CheckedItems.Count > 0 Then
            ' For checked items A and B this builds " DESCRIPTION IN ('A', 'B') ", doubling any
            ' single quote inside an item.
            custPart = " DESCRIPTION IN ("
            For i = 0 To chLBCustType.CheckedItems.Count - 1
                If i = chLBCustType.CheckedItems.Count - 1 Then
                    custPart &= "'" & Replace("" & chLBCustType.CheckedItems(i), "'", "''") & "') "
                Else
                    custPart &= "'" & Replace("" & chLBCustType.CheckedItems(i), "'", "''") & "', "
                End If
            Next
        End If

        If chLBRange.CheckedItems.Count > 0 Then
            rangePart = " rRANGENAME IN ("
            For i = 0 To chLBRange.CheckedItems.Count - 1
                If i = chLBRange.CheckedItems.Count - 1 Then
                    rangePart &= "'" & Replace("" & chLBRange.CheckedItems(i), "'", "''") & "') "
                Else
                    rangePart &= "'" & Replace("" & chLBRange.CheckedItems(i), "'", "''") & "', "
                End If
            Next
        End If
        ' Joins both lists with AND when both exist, uses whichever one exists otherwise, and
        ' returns an empty string when neither has checked items.
        If custPart <> "" And rangePart <> "" Then
            SQLS = custPart & " AND " & rangePart
        ElseIf custPart = "" And rangePart <> "" Then
            SQLS = rangePart
        ElseIf custPart <> "" And rangePart = "" Then
            SQLS = custPart
        End If
        Return SQLS
    End Function

    Private Sub btnRefreshGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshGrid.Click
        Cursor.Current = Cursors.WaitCursor
        getOrders(currStockID)
        Cursor.Current = Cursors.Arrow
    End Sub

#Region "Help Functionality"
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strCaption As String
        Try
            ' Late-bound read of the sender's text. If it fails or is empty, the caption falls
            ' back to "Help".
            strCaption = sender.text
        Catch ex As Exception
            strCaption = "Help"
        End Try
        If strCaption = "" Then
            strCaption = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, strCaption, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to the MouseHover event of every
    ''' control at every level. Calling it twice would attach the handler twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim TheControl As Control
        For Each TheControl In ParentCont.Controls
            If TheControl.Controls.Count > 0 Then
                ItterateControls(TheControl)
            End If
            Try
                AddHandler TheControl.MouseHover, AddressOf Me.DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmMachineManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
#End Region
End Class
