' Builds the SQL text for one report column total and fills the form's checked-list pickers that
' supply its inputs. The column-type and CheckEdit1 handlers load chLBInvField with names from
' agINVOICEVALUES, s3STOCKTYPES or agIntakeAnalysis2, mostly wrapped in square brackets, and
' getTotal strips such brackets before looking the name back up as an ID. getTotal chooses the
' query shape from two things: the grouping stored for the division (customer type or sales
' outlet) and the column type (financial, statistical or cost of sale). checkALL checks every item
' of a level list and stores the checked items and their comma-joined IDs in the matching level
' fields, while clearAll unchecks a list.
Imports System
Imports System.Windows.Forms

Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports ADODB
Imports SendKeysCode
Imports DevExpress.XtraScheduler.Commands
Partial Public Class frmIntakeAnalysisAdmin
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns SQL text, not a number: s names the invoice value or stock type, ID is the customer
    ''' type or sales outlet to restrict to, and invoiceID selects both the extra filters and, for
    ''' cost of sale, the price column. An empty s, or a grouping other than the two handled, gives
    ''' an empty string.
    ''' </summary>
    Public Function getTotal(ByVal s As String, ByVal division As String, ByVal ID As Integer, ByVal colType As String, ByVal invoiceID As Integer, ByVal lastYear As Boolean) As String
        Dim order As String = cbGrouping.Text
        Dim startDate, endDate As String

        ' The date range is written into the SQL as literal marker words, START DATE / END DATE,
        ' or their LY variants for last year, and never as real dates.
        If lastYear = False Then
            startDate = "START DATE"
            endDate = "END DATE"
        Else
            startDate = "START DATE LY"
            endDate = "END DATE LY"
        End If

        Dim count As Integer = 1
        Dim fullQuery As String = ""
        Dim total As Integer = 0
        Dim invID As Integer = 0
        Dim c As Integer = 0
        Dim joinOverride As Boolean = False
        Dim command As New System.Data.OleDb.OleDbCommand
        Dim filter As String
        command.Connection = myDad.myOleConnection
        Dim filters As String()
        Dim divID As String
        ' Only the first ID of a comma-separated division list decides the grouping. For example,
        ' "3,7" looks up 3.
        If division.Contains(",") Then
            filters = division.Split(","c)
            divID = filters(0)
        Else
            divID = division
        End If
        ' The division argument is overwritten with the grouping name read here. If no row
        ' matches, ExecuteScalar gives Nothing, no Case matches, and the result is "".
        command.CommandText = "SELECT GROUPID FROM agREPORTDIVISIONGROUPINGS WHERE IDIVISIONID = ?"
        command.Parameters.AddWithValue("?", divID)
        division = command.ExecuteScalar
        command.Parameters.Clear()
        If Not (s = "") Then
            ' Picker items arrive bracketed. "[Net Sales]" becomes "Net Sales" before it is quoted
            ' into the GetID lookup, and unbracketed items such as "List Price" pass through
            ' unchanged.
            If s.StartsWith("[") And s.EndsWith("]") Then
                s = s.Substring(1, s.Length - 2)
            End If
            invID = invoiceID
            ' The filter text from insertFilters for this invoice ID is spliced into each WHERE
            ' clause. Every branch adds a joining AND only when it is non-empty, so an empty
            ' filter leaves valid SQL.
            filter = insertFilters(invID)

            Select Case division
                Case "Customer Type"
                    ' Financial by customer type sums NetValue in agORDERPRICE for one invoice
                    ' value, limited to orders in the date range whose customer has TYPE = ID. The
                    ' outer ISNULL turns "no rows" into 0.
                    If colType = "FINANCIAL" Then
                        fullQuery = "SELECT     isNULL(SUM(ISNULL(NetValue, 0)), 0) AS Total " & _
                                        "FROM agORDERPRICE " & _
                                        "WHERE     (sysInvoiceValues = " & s3GBCode.GetID("sysInvoiceValues", "agINVOICEVALUES", "sName = '" & Replace(s, "'", "''") & "'", myDad) & ") " & _
                                        "AND (OrderNo IN " & _
                                                   "(SELECT S3ORDERS.SYSID " & _
                                                    "FROM s3ORDERS INNER JOIN " & _
                                                        "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN " & _
                                                        "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID " & _
                                                        " WHERE "
                        fullQuery = fullQuery & filter
                        If Not (filter = "") Then
                            fullQuery = fullQuery & " AND "
                        End If
                        fullQuery = fullQuery & " CUSTID IN (SELECT SYSID FROM S3CUSTOMER WHERE TYPE =  " & ID & ")"
                        ' The date markers are wrapped in doubled single quotes. As a result, the
                        ' returned text carries '' pairs around START DATE and END DATE rather
                        ' than single-quoted literals.
                        fullQuery = fullQuery & " AND (s3ORDERS.ORDDATE BETWEEN ''" & startDate & "'' AND ''" & endDate & "''))) "
                        fullQuery = fullQuery
                    ElseIf colType = "STATISTICAL" Then

                        ' Statistical sums order-line quantities for one stock type code. The
                        ' inner joins drop any line whose stock, type, customer, order info or
                        ' order type row is missing.
                        fullQuery = "SELECT  isNULL(SUM(s3ORDERDETAIL.sQTY), 0) AS numFound " & _
                                                "FROM s3ORDERS INNER JOIN " & _
                                                "s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN " & _
                                                "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN " & _
                                                "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                                                "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN " & _
                                                "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN " & _
                                                "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN " & _
                                                "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID " & _
                                                "WHERE " & _
                                                "s3STOCKTYPES.sTYPECODE = " & s3GBCode.GetID("sTypeCode", "s3STOCKTYPES", "sTYPEDESC = '" & Replace(s, "'", "''") & "'", myDad) & " AND " & _
                                                "(s3ORDERS.ORDDATE BETWEEN ''" & startDate & "'' AND ''" & endDate & "'') AND "

                        fullQuery = fullQuery & filter

                        If Not (filter = "") Then
                            fullQuery = fullQuery & " AND "
                        End If
                        fullQuery = fullQuery & " s3CUSTOMERTYPES.SYSID = " & ID
                        fullQuery = fullQuery
                    ElseIf colType = "COST OF SALE" Then
                        Dim costType As String = ""
                        ' The price column comes from the PRICETYPE stored against invoiceID.
                        ' "Cost", "Discount" and "List Price" map to sCost, sDiscount and sList,
                        ' and any other value is used unchanged as the multiplier expression.
                        command.CommandText = "SELECT PRICETYPE FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & invoiceID
                        costType = command.ExecuteScalar
                        Select Case costType
                            Case "Cost"
                                costType = "s3ORDERDETAIL.sCost"
                            Case "Discount"
                                costType = "s3ORDERDETAIL.sDiscount"
                            Case "List Price"
                                costType = "s3ORDERDETAIL.sList"
                        End Select

                        ' The total is the sum of quantity times the chosen price column,
                        ' restricted by stock type, date range, filter and customer type, in the
                        ' same way as the statistical query.
                        fullQuery = "SELECT  isNULL(SUM(s3ORDERDETAIL.sQTY * " & costType & "), 0) AS total " & _
                                                               "FROM s3ORDERS INNER JOIN " & _
                                                               "s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN " & _
                                                               "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN " & _
                                                               "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                                                               "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN " & _
                                                               "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN " & _
                                                               "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN " & _
                                                               "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID " & _
                                                               "WHERE " & _
                                                               "s3STOCKTYPES.sTYPECODE = " & s3GBCode.GetID("sTypeCode", "s3STOCKTYPES", "sTYPEDESC = '" & Replace(s, "'", "''") & "'", myDad) & " AND " & _
                                                               "(s3ORDERS.ORDDATE BETWEEN ''" & startDate & "'' AND ''" & endDate & "'') AND "

                        fullQuery = fullQuery & filter

                        If Not (filter = "") Then
                            fullQuery = fullQuery & " AND "
                        End If
                        fullQuery = fullQuery & " s3CUSTOMERTYPES.SYSID = " & ID
                        fullQuery = fullQuery
                    End If
                ' Sales outlet columns build the same three query kinds. The restriction is
                ' SALESOUTLET = ID on the order instead of the customer's type.
                Case "Sales Outlet"
                    If colType = "FINANCIAL" Then
                        fullQuery = "SELECT isNULL(SUM"
                        fullQuery = fullQuery & "(ISNULL(NETVALUE,0)),0) as Total FROM AGORDERPRICE " & "WHERE (SYSINVOICEVALUES = " & s3GBCode.GetID("sysInvoiceValues", "agINVOICEVALUES", "sName = '" & Replace(s, "'", "''") & "'", myDad) & ")"
                        fullQuery = fullQuery & " AND ORDERNO IN (SELECT S3ORDERS.SYSID FROM s3ORDERS INNER JOIN " & _
                                    "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN " & _
                                    "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID "

                        ' Here the outlet and date conditions sit inside the ORDERNO subquery. The
                        ' filter is appended last, and the closing parenthesis added after it ends
                        ' that subquery.
                        fullQuery = fullQuery & " WHERE SALESOUTLET = " & ID & " AND "

                        fullQuery = fullQuery & " s3ORDERS.ORDDATE BETWEEN ''" & startDate & "'' AND ''" & endDate & "'' "

                        ' Unlike the other branches, the joining word here is added after the date
                        ' condition, just before the filter, so an empty filter leaves the date
                        ' condition last.
                        If Not (filter = "") Then
                            fullQuery = fullQuery & " And "
                        End If
                        fullQuery = fullQuery & filter & ")"
                        fullQuery = fullQuery
                    ElseIf colType = "STATISTICAL" Then
                        fullQuery = "SELECT  isNULL(SUM(s3ORDERDETAIL.sQTY), 0) AS numFound "
                        fullQuery = fullQuery & "FROM s3ORDERS INNER JOIN "
                        fullQuery = fullQuery & "s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN "
                        fullQuery = fullQuery & "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN "
                        fullQuery = fullQuery & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN "
                        fullQuery = fullQuery & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN "
                        fullQuery = fullQuery & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN "
                        fullQuery = fullQuery & "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                        fullQuery = fullQuery & "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
                        fullQuery = fullQuery & "WHERE "
                        fullQuery = fullQuery & "s3STOCKTYPES.sTYPECODE = " & s3GBCode.GetID("sTypeCode", "s3STOCKTYPES", "sTYPEDESC = '" & Replace(s, "'", "''") & "'", myDad) & " AND "
                        fullQuery = fullQuery & "(s3ORDERS.ORDDATE BETWEEN ''" & startDate & "'' AND ''" & endDate & "'') AND "


                        fullQuery = fullQuery & filter

                        If Not (filter = "") Then
                            fullQuery = fullQuery & " AND "
                        End If
                        ' The outlet is applied through a subquery on S3ORDERS. With ID 12 this
                        ' adds "S3ORDERS.SYSID IN (SELECT SYSID FROM S3ORDERS WHERE SALESOUTLET =
                        ' 12)".
                        fullQuery = fullQuery & "S3ORDERS.SYSID IN (SELECT SYSID FROM S3ORDERS WHERE SALESOUTLET = " & ID & ")"
                        fullQuery = fullQuery
                    ElseIf colType = "COST OF SALE" Then
                        Dim costType As String = ""
                        command.CommandText = "SELECT PRICETYPE FROM AGINTAKEANALYSIS2 WHERE SYSINTAKEANALYSIS = " & invoiceID
                        costType = command.ExecuteScalar
                        ' The mapping is the same as in the customer-type branch, so the two must
                        ' be changed together.
                        Select Case costType
                            Case "Cost"
                                costType = "s3ORDERDETAIL.sCost"
                            Case "Discount"
                                costType = "s3ORDERDETAIL.sDiscount"
                            Case "List Price"
                                costType = "s3ORDERDETAIL.sList"
                        End Select
                        fullQuery = "SELECT  isNULL(SUM(s3ORDERDETAIL.sQTY * " & costType & "), 0) AS total "
                        fullQuery = fullQuery & "FROM s3ORDERS INNER JOIN "
                        fullQuery = fullQuery & "s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN "
                        fullQuery = fullQuery & "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN "
                        fullQuery = fullQuery & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN "
                        fullQuery = fullQuery & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN "
                        fullQuery = fullQuery & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN "
                        fullQuery = fullQuery & "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                        fullQuery = fullQuery & "s3CUSTOMERTYPES ON s3CUSTOMER.TYPE = s3CUSTOMERTYPES.SYSID "
                        fullQuery = fullQuery & "WHERE "
                        fullQuery = fullQuery & "s3STOCKTYPES.sTYPECODE = " & s3GBCode.GetID("sTypeCode", "s3STOCKTYPES", "sTYPEDESC = '" & Replace(s, "'", "''") & "'", myDad) & " AND "
                        fullQuery = fullQuery & "(s3ORDERS.ORDDATE BETWEEN ''" & startDate & "'' AND ''" & endDate & "'') AND "


                        fullQuery = fullQuery & filter

                        If Not (filter = "") Then
                            fullQuery = fullQuery & " AND "
                        End If
                        fullQuery = fullQuery & "S3ORDERS.SYSID IN (SELECT SYSID FROM S3ORDERS WHERE SALESOUTLET = " & ID & ")"
                        fullQuery = fullQuery
                    End If
                ' Groupings other than "Customer Type" and "Sales Outlet" produce no query.
                Case Else
                    fullQuery = ""
            End Select
            command.CommandText = fullQuery
        End If
        count = count + 1

        ' The caller receives the built SQL string. The command has only been given the text at
        ' this point and has not run it.
        Return fullQuery

    End Function
    ''' <summary>
    ''' Maps two fixed names to 10 and 5. Every other string, including empty, returns 0.
    ''' </summary>
    Public Function getValue(ByVal s As String) As Integer
        Select Case s
            Case "Furniture"
                Return 10
            Case "EnvCharge"
                Return 5
        End Select
        Return 0
    End Function


    ''' <summary>
    ''' Toggling CheckEdit1 switches the financial picker between raw invoice fields and existing
    ''' total columns for the selected division. Both states re-enable the seven level checkboxes
    ''' and CheckEdit3.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        ' The division ID is resolved from cbDivision's text before the column type is checked, so
        ' this lookup runs even when nothing is reloaded.
        Dim divID As Integer = CInt(s3GBCode.GetID("sysID", "s3STAFFDIVISIONS", "Division = '" & Replace(cbDivision.Text, "'", "''") & "'", myDad))
        If txtColType.Text = "FINANCIAL" Then
            ' The list is cleared first so that the items from the previous state do not mix with
            ' the new ones.
            chLBInvField.Items.Clear()
            chLBInvField.Text = ""
            Dim rs0 As New ADODB.Recordset
            rs0.ActiveConnection = myDad.myConnection
            ' Unchecked lists every agINVOICEVALUES name in brackets, which getTotal later uses as
            ' the invoice value to sum.
            If CheckEdit1.CheckState = CheckState.Unchecked Then
                chEditLvl1.Enabled = True
                chEditLvl2.Enabled = True
                chEditLvl3.Enabled = True
                chEditLvl4.Enabled = True
                chEditLvl5.Enabled = True
                chEditLvl6.Enabled = True
                chEditLvl7.Enabled = True
                CheckEdit3.Enabled = True
                LabelControl5.Text = "Invoice Field"
                rs0.Open("SELECT sName FROM agINVOICEVALUES ORDER BY sName")
                If Not rs0.EOF Then
                    rs0.MoveFirst()
                    Do While Not rs0.EOF
                        chLBInvField.Items.Add("[" & rs0.Fields("sName").Value & "]")
                        rs0.MoveNext()
                    Loop
                End If
                rs0.Close()
            Else
                LabelControl5.Text = "Total Field"

                ' Both the stored IDIVISIONID list and the ID are wrapped in commas, so '%,7,%'
                ' matches "7" or "3,7,9" but not "17" or "71". Only columns of the current type
                ' are listed.
                rs0.Open("SELECT colTitle as sName FROM agIntakeAnalysis2 WHERE COLTYPE = '" & Replace(txtColType.Text, "'", "''") & "' and ',' + IDIVISIONID + ',' LIKE '%," & divID & ",%' ORDER BY sName")
                chEditLvl1.Enabled = True
                chEditLvl2.Enabled = True
                chEditLvl3.Enabled = True
                chEditLvl4.Enabled = True
                chEditLvl5.Enabled = True
                chEditLvl6.Enabled = True
                chEditLvl7.Enabled = True
                CheckEdit3.Enabled = True
                If Not rs0.EOF Then
                    rs0.MoveFirst()
                    Do While Not rs0.EOF
                        chLBInvField.Items.Add("[" & rs0.Fields("sName").Value & "]")
                        rs0.MoveNext()
                    Loop
                End If
                rs0.Close()
            End If
        ElseIf txtColType.Text = "STATISTICAL" Then
        End If


    End Sub
    ''' <summary>
    ''' Each change of column type hides txtCostType and empties the picker, then reloads it. A type
    ''' not handled below leaves the picker empty.
    ''' </summary>
    Private Sub txtColType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColType.SelectedIndexChanged
        txtCostType.Visible = False
        chLBInvField.Items.Clear()
        Dim rs0 As New ADODB.Recordset
        rs0.ActiveConnection = myDad.myConnection

        ' Statistical columns choose from every stock type description, bracketed to match what
        ' getTotal strips.
        If txtColType.Text = "STATISTICAL" Then
            LabelControl5.Text = "Stock Type"
            rs0.Open("SELECT STYPEDESC FROM s3STOCKTYPES ORDER BY STYPEDESC")
            If Not rs0.EOF Then
                rs0.MoveFirst()
                Do While Not rs0.EOF
                    chLBInvField.Items.Add("[" & rs0.Fields("sTYPEDESC").Value & "]")
                    rs0.MoveNext()
                Loop
            End If
            rs0.Close()
        ElseIf txtColType.Text = "FINANCIAL" And CheckEdit1.CheckState = CheckState.Unchecked Then
            LabelControl5.Text = "Invoice Field"
            rs0.Open("SELECT sName FROM agINVOICEVALUES ORDER BY sName")
            If Not rs0.EOF Then
                rs0.MoveFirst()
                Do While Not rs0.EOF
                    chLBInvField.Items.Add("[" & rs0.Fields("sNAME").Value & "]")
                    rs0.MoveNext()
                Loop
            End If
            ' "List Price" is added after the loop without brackets, so it always appears last and
            ' reaches getTotal unchanged.
            chLBInvField.Items.Add("List Price")
            rs0.Close()
        ElseIf txtColType.Text = "FINANCIAL" And CheckEdit1.CheckState = CheckState.Checked Then
            LabelControl5.Text = "Total Field"
            rs0.Open("SELECT colTitle as sName FROM agIntakeAnalysis2 ORDER BY sName")
            If Not rs0.EOF Then
                rs0.MoveFirst()
                Do While Not rs0.EOF
                    chLBInvField.Items.Add(rs0.Fields("sName").Value)
                    rs0.MoveNext()
                Loop
            End If
            rs0.Close()
        ElseIf txtColType.Text = "COST OF SALE" Then
            txtCostType.Visible = True
            LabelControl5.Text = "Stock Type"
            rs0.Open("SELECT STYPEDESC FROM s3STOCKTYPES ORDER BY STYPEDESC")
            Dim n As String = ""
            If Not rs0.EOF Then
                rs0.MoveFirst()
                Do While Not rs0.EOF
                    n = "[" & rs0.Fields("sTYPEDESC").Value & "]"
                    chLBInvField.Items.Add(n)
                    rs0.MoveNext()
                Loop
            End If
            rs0.Close()
        End If


    End Sub
    ''' <summary>
    ''' Checks items of a level list, turns every checked item's text into an ID, and stores the
    ''' checked collection and the joined ID string in the level fields selected by the control's
    ''' name.
    ''' </summary>
    Public Sub checkALL(ByVal combo As CheckedListBoxControl, ByVal count As Integer)
        Dim name As String = combo.Name
        Dim allID As String = ""
        ' The loop bound is inclusive, so count must be the last index (Items.Count - 1), not the
        ' item count that clearAll expects.
        For i As Integer = 0 To count
            combo.Items(i).CheckState = CheckState.Checked
        Next
        Dim coll As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection = combo.CheckedItems
        ' Each checked item's text is resolved against s3ORDERTYPELEVEL1 whichever level list is
        ' passed in. The IDs are joined without spaces. For example, two items whose lookups
        ' return 4 and 9 give "4,9".
        For i As Integer = 0 To coll.Count - 1
            If i = 0 Then
                allID = s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL1", "lDesc = '" & Replace(CStr(coll(i)), "'", "''") & "'", myDad)
            Else
                allID = allID & "," & s3GBCode.GetID("sysID", "s3ORDERTYPELEVEL1", "lDesc = '" & Replace(CStr(coll(i)), "'", "''") & "'", myDad)
            End If
        Next

        ' The field pair is chosen by the control's Name. A list named other than lbLvl1 to lbLvl7
        ' updates no field.
        Select Case name

            Case "lbLvl1"
                level1Col = coll
                level1 = allID
            Case "lbLvl2"
                level2Col = coll
                level2 = allID
            Case "lbLvl3"
                level3Col = coll
                level3 = allID
            Case "lbLvl4"
                level4Col = coll
                level4 = allID
            Case "lbLvl5"
                level5Col = coll
                level5 = allID
            Case "lbLvl6"
                level6Col = coll
                level6 = allID
            Case "lbLvl7"
                level7Col = coll
                level7 = allID

        End Select
    End Sub
    ''' <summary>
    ''' Unchecks items but does not reset the level fields that checkALL set.
    ''' </summary>
    Public Sub clearAll(ByVal combo As CheckedListBoxControl, ByVal count As Integer)
        ' The bound is exclusive here, so count is the number of items to clear, starting from
        ' index 0.
        For i As Integer = 0 To count - 1
            combo.Items(i).CheckState = CheckState.Unchecked
        Next
    End Sub


End Class
