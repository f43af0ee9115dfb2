' Form code that lists uninvoiced orders in a popup panel, opens an order from that list, copies a
' right-clicked list or grid to the clipboard, reports who invoiced an order and gives every
' control a hover help handler. btnCsale_Click builds a SQL string from the date radio buttons,
' the progress checkbox and the INVOICEFILTER constant, fills dgOrds and shows pOrds centred over
' tpPayments. btnCloseOrds_Click hides the panel again. Double-clicking a dgOrds row hands its
' order number to txtFindSO and btnFindSO. On load, ItterateControls walks the control tree and
' attaches DoHelp to each MouseHover.
Imports System.Data.OleDb
Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form

    Private Sub btnCsale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCsale.Click
        'first show a list of all orders that need to be invoiced i.e. live orders and folllowing
        '1. Orders that are delivered and with an aworkprogress of 5 (part desp) or higher (amend over)
        Dim myQuery As String
        Dim DateFilter As String
        Dim WorkProgFilter As String
        ' This is read on every click and pasted as-is inside an IN (...) list on the customer's
        ' type code, so the stored value must already be a comma-separated list written in SQL
        ' form.
        Dim oTypeFilter As String = s3GBCode.GetText("sVAL", "s3ZCONST", "NAME='INVOICEFILTER'", myDad)

        'first make a query that contains valid live orders, only orders that are dleiverd, partdessp, comp, amendover
        'then next check the invoice status, and the date. 
        'Build up a date query filter and also a workprogress filter and add these to the main query
        myQuery = ""
        DateFilter = ""
        WorkProgFilter = ""

        'date filter
        If rbOrdDate.Checked Then
            'filter by order input date
            DateFilter = "(s3ORDERS.ORDDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') "
        Else
            'filter by actual delivery date
            DateFilter = "(s3ORDERINFO.sACTDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') "
        End If
        'workprogress filter
        If chkboxShowOther.Checked Then
            ' The chosen constant becomes the minimum ORDPROGRESS compared with >= in the WHERE
            ' clause, so the checkbox only changes that lower bound.
            WorkProgFilter = s3GBCode.cnstAMENDOVER
        Else
            WorkProgFilter = s3GBCode.cnstPARTDESP
        End If

        ' Order No must stay the first column, because the SO# format below and the double-click
        ' handler both use column 0.
        myQuery = "SELECT s3ORDERS.SYSID AS [Order No], s3CUSTOMERTYPES_1.DESCRIPTION AS Outlet, s3CUSTOMER_1.NAME AS Customer, "
        myQuery += "s3CUSTOMER.NAME + '(' + s3CUSTOMERADDRESSES.ADDRESS1 + ',' + s3CUSTOMERADDRESSES.ADDRESS2 + ')' AS Delivery, "
        myQuery += "s3ORDERINFO.sACTDATE AS [Del Date], s3ORDERINFO.sCUSTREF AS [Cust Ref], "
        myQuery += "s3ORDERTYPELEVEL4.lDESC AS Level4, ISNULL(s3ORDERFOCREASONS.lDESC, '') AS [Free Reason], "
        myQuery += "CASE WHEN ISNULL(s3ORDERS.INVOICED, 'False') = 'False' THEN 'N' ELSE 'Y' END AS Invoiced "
        myQuery += "FROM s3ORDERTYPE LEFT OUTER JOIN "
        myQuery += "s3ORDERFOCREASONS ON s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID LEFT OUTER JOIN "
        myQuery += "s3ORDERTYPELEVEL4 ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID RIGHT OUTER JOIN "
        myQuery += "s3ORDERINFO ON s3ORDERTYPE.sORDID = s3ORDERINFO.sORDERID RIGHT OUTER JOIN "
        myQuery += "s3CUSTOMERADDRESSES LEFT OUTER JOIN "
        myQuery += "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
        myQuery += "s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID LEFT OUTER JOIN "
        myQuery += "s3SALESOUTLETS LEFT OUTER JOIN "
        ' The Outlet column comes from the type of the customer's retail outlet, but the
        ' INVOICEFILTER test uses s3CUSTOMERTYPES, which is joined on the customer's own TYPE.
        myQuery += "s3CUSTOMERTYPES AS s3CUSTOMERTYPES_1 ON s3SALESOUTLETS.TYPE = s3CUSTOMERTYPES_1.SYSID RIGHT OUTER JOIN "
        myQuery += "s3CUSTOMER AS s3CUSTOMER_1 ON s3SALESOUTLETS.SYSID = s3CUSTOMER_1.RETAILOUTLET LEFT OUTER JOIN "
        myQuery += "s3CUSTOMERTYPES ON s3CUSTOMER_1.TYPE = s3CUSTOMERTYPES.SYSID ON s3ORDERS.CUSTID = s3CUSTOMER_1.SYSID LEFT OUTER JOIN "
        myQuery += "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID LEFT OUTER JOIN "
        myQuery += "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID "

        'here we add the main filter
        myQuery += "WHERE (s3ORDERS.ORDSTATUS IN (" & s3GBCode.cnstLIVEORDER & "," & s3GBCode.cnstCOMPORDER & "," & s3GBCode.cnstDELIVERED & ")) " & _
        "AND (s3ORDERS.ORDPROGRESS >=" & WorkProgFilter & ") AND "
        ' The WHERE clause keeps only rows whose INVOICED is null or 'False', so the Invoiced
        ' column computed above always shows N in this list.
        myQuery += DateFilter & " AND (s3CUSTOMERTYPES.CODE IN (" & oTypeFilter & ")) AND (ISNULL(s3ORDERS.INVOICED, 'False') = 'False') "
        myQuery += "ORDER BY s3ORDERS.SYSID"
        Try

            Dim otrSQL As OleDbDataAdapter 'the SQL data adapter
            Dim OrdTable As DataTable 'the returned table

            'load the dataadapter
            otrSQL = New OleDbDataAdapter(myQuery, myDad.myOleConnection)
            OrdTable = New DataTable("Customer Orders")
            otrSQL.Fill(OrdTable) 'fill our table
            dgOrds.DataSource = OrdTable
            ' In SO#, the S and O are literal characters, so a numeric order number 1234 is shown
            ' as SO1234. Only the display changes, not the cell value.
            dgOrds.Columns(0).DefaultCellStyle.Format = "SO#"
            If dgOrds.RowCount > 0 Then
                ' ##,## groups thousands, so 1234 shows as 1,234. Zero is handled separately
                ' because this pattern formats 0 as an empty string.
                lblOrdCount.Text = "Orders (" & Format(dgOrds.RowCount, "##,##").ToString & ")"
            Else
                lblOrdCount.Text = "Orders (0)"
            End If
            ' This centres the panel on the tab page. With a tab width of 800 and a panel width of
            ' 300, Left becomes 400 - 150 = 250.
            pOrds.Left = (tpPayments.Width / 2) - (pOrds.Width / 2)
            pOrds.Top = (tpPayments.Height / 2) - (pOrds.Height / 2)
            pOrds.Visible = True
        Catch ex As Exception
            ' Any failure while filling or showing the grid ends here with only a message, and
            ' pOrds keeps its previous visibility.
            s3GBCode.cMsgBoxOK("Ok", "Error displaying the filter.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnCloseOrds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseOrds.Click
        pOrds.Visible = False
    End Sub

    Private Sub dgOrds_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgOrds.CellContentClick

    End Sub

    Private Sub dgOrds_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgOrds.DoubleClick
        'if the row count is greater than 0 then allow a double click.
        '1. Get the Ords Number from the first cell of the grid
        '2. set the txtFindSO box to this value
        '3. click on the button above the text field
        If dgOrds.SelectedRows.Count > 0 Then
            ' This takes the raw cell value, not the formatted SO text, so the find button's own
            ' lookup gets the plain order number.
            txtFindSO.Text = dgOrds.SelectedRows.Item(0).Cells(0).Value
            btnFindSO.PerformClick()
        End If
    End Sub

    Private Sub CopyListInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyListInformationToolStripMenuItem.Click
        ' SourceControl is the control that opened the context menu. Any control that is not a
        ' ListView is cast to a DataGridView.
        If TypeOf cmsCopy.SourceControl Is System.Windows.Forms.ListView Then
            Dim myList As System.Windows.Forms.ListView = cmsCopy.SourceControl
            s3GBCode.CopyListViewToClipboard(myList)
        Else
            Dim myDgView As System.Windows.Forms.DataGridView = cmsCopy.SourceControl
            s3GBCode.CopyDataGridViewToClipboard(myDgView)
        End If

    End Sub
    ''' <summary>
    ''' The function returns "Not Invoiced" unless the order row exists and its INV value is true.
    ''' The order number is sent as a bound wide-string parameter of up to 255 characters.
    ''' </summary>
    Private Function ShowWhoInvoiced(ByVal myOrdNo As String) As String
        Dim showrec As New ADODB.Recordset, RecSelect As String
        Dim WhoInv As String
        Dim showcmd As New ADODB.Command
        WhoInv = "Not Invoiced"
        'find the invoiced by details
        RecSelect = ""
        RecSelect = "SELECT ISNULL(s3ORDERS.INVOICED, 'False') AS INV, s3ORDERS.INVBY, s3ORDERS.INVDATE, "
        RecSelect += "s3STAFF.FORENAME, s3STAFF.SURNAME "
        RecSelect += "FROM s3ORDERS LEFT OUTER JOIN "
        RecSelect += "s3STAFF ON s3ORDERS.INVBY = s3STAFF.USERid "
        RecSelect += "WHERE s3ORDERS.SYSID=?"
        showcmd.ActiveConnection = myDad.myConnection
        showcmd.CommandText = RecSelect
        showcmd.Parameters.Append(showcmd.CreateParameter("SYSID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, myOrdNo))
        ' A keyset cursor is used so that RecordCount holds a real count; a forward-only cursor
        ' would report -1.
        showrec.Open(showcmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If showrec.RecordCount > 0 Then
            If showrec.Fields("INV").Value = True Then
                ' The text is built as "Invoiced By FORENAME SURNAME on INVDATE" from the joined
                ' staff row.
                WhoInv = "Invoiced By " + showrec.Fields("FORENAME").Value + " " + showrec.Fields("SURNAME").Value + " on " + showrec.Fields("INVDATE").Value
            End If
        End If
        showrec.Close()
        Return WhoInv
    End Function

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim textName As String
        Try
            ' sender is late-bound, so a sender without a text property throws here and falls back
            ' to "Help", just as empty text does.
            textName = sender.text
        Catch ex As Exception
            textName = "Help"
        End Try
        If textName = "" Then
            textName = "Help"
        End If
        ' The help is looked up by the form name and the hovered control's name, and textName is
        ' passed as the title.
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, textName, Nothing)
    End Sub

    ''' <summary>
    ''' The walk is depth-first: children are visited before their parent gets its handler, and
    ''' every nested control at every level gets DoHelp. A failure to attach the handler is stored
    ''' and the loop carries on.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim MyCont As Control, err As System.Exception
        For Each MyCont In ParentCont.Controls
            If MyCont.Controls.Count > 0 Then
                ItterateControls(MyCont)
            End If
            Try
                AddHandler MyCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
                err = ex
            End Try

        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The walk runs once at load, so controls added later get no hover help. Running it again
        ' would attach DoHelp a second time to the same controls.
        ItterateControls(Me)
    End Sub


End Class
