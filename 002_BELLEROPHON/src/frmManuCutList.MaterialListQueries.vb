' Fills the form's material and batch-order lists from order bills of materials, builds the SQL
' text used for the cut list, loads the order-type combo boxes, and ties the form's controls to
' the refresh routines. The flag loadin is shared state: RefreshMATList2 raises it while it loads,
' and every control handler here except cbKBB's skips its refresh while it is raised. cbKBB and
' cbKBB2 are filled as parallel lists, so their indexes refer to the same order type. ListedOrders
' and AddListedOrders must agree on the number and order of their ? placeholders, which both
' decide from cbBatchAll.
Partial Public Class frmManuCutList
    Inherits System.Windows.Forms.Form

#Region "REFRESH LISTS"

    ''' <summary>
    ''' Runs two queries over the same joins and SQLtypes filter: one fills lvMatlist with total
    ''' quantity per material and colour, and one fills lvBatchOrders with total parts per order and
    ''' colour. It then calls RefreshMissingList.
    ''' </summary>
    Private Sub RefreshMATList2()
        ' loadin guards against a second load starting while this one runs; it is set back to
        ' False after the Try, whether or not the load failed.
        If loadin = False Then
            loadin = True
            Dim rsGET As New ADODB.Recordset
            Try
                ' Both lists are cleared first, so an error part way through leaves only the rows
                ' added before it.
                lvMatlist.Items.Clear()
                lvBatchOrders.Items.Clear()
                Dim strsql As String = ""

                strsql &= " SELECT SUM(s3ORDERBOM.QTY) AS QTY, s3MATERIALTYPE.sDESCRIPTION AS MATTYPE, s3COLOURS.cNAME AS COLOUR, s3COLOURS.cCOLOR AS cCOL "
                strsql &= "   "

                ' The right outer join onto s3ORDERBOM keeps every BOM row before the WHERE
                ' filter, including parts with no stock structure; those rows give a null MATTYPE.
                strsql &= " FROM         s3STOCKDESCRIPTION INNER JOIN"
                strsql &= "              s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID INNER JOIN"
                strsql &= "              s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN"
                strsql &= "              s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID RIGHT OUTER JOIN"
                strsql &= "              s3ORDERBOM LEFT OUTER JOIN"
                strsql &= "              s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID ON s3STOCKSTRUCTURE.sSTOCKID = s3ORDERBOM.PARTID"

                strsql &= " Where " & SQLtypes("PRODUCT", False)

                ' Grouping by material and colour only gives one row per material and colour,
                ' whatever the stock type.
                strsql &= " GROUP BY s3MATERIALTYPE.sDESCRIPTION, s3COLOURS.cNAME, s3COLOURS.cCOLOR"
                ' The largest total comes first; equal totals are ordered by colour name and then
                ' by material.
                strsql &= " ORDER BY QTY DESC, COLOUR, MATTYPE"


                rsGET.Open(strsql, myDad.myConnection)
                rsGET.MoveFirst()
                Do While rsGET.EOF <> True
                    Dim lviLISTitemX As New ListViewItem

                    ' With UseItemStyleForSubItems left True, a ListView draws every sub-item with
                    ' the item's own colours, so the BackColor set on the colour sub-item below
                    ' would not show.
                    lviLISTitemX.UseItemStyleForSubItems = False
                    ' Column 0 stays blank in this list; the colour goes in sub-item 1, the
                    ' material in 2 and the quantity in 3.
                    lviLISTitemX.SubItems.Add("")
                    lviLISTitemX.SubItems(1).Text = rsGET.Fields("COLOUR").Value.ToString
                    ' cCOL is read as an ARGB integer. A part with no colour row gives DBNull and
                    ' keeps the default back colour.
                    If Not IsDBNull(rsGET.Fields("cCOL").Value) Then
                        lviLISTitemX.SubItems(1).BackColor = Color.FromArgb(CInt(rsGET.Fields("cCOL").Value))
                    End If
                    frmMachineProcessList.brightnessCheck(lviLISTitemX.SubItems(1))

                    lviLISTitemX.SubItems.Add("")
                    lviLISTitemX.SubItems(2).Text = rsGET.Fields("MATTYPE").Value.ToString

                    lviLISTitemX.SubItems.Add("")
                    lviLISTitemX.SubItems(3).Text = rsGET.Fields("QTY").Value.ToString
                    ' The quantity is kept in the Tag as well as in the Text.
                    lviLISTitemX.SubItems(3).Tag = rsGET.Fields("QTY").Value.ToString

                    lvMatlist.Items.Add(lviLISTitemX)


                    rsGET.MoveNext()


                Loop
                rsGET.Close()

                'GET ORDERS

                Dim j As Integer
                j = 0


                ' This starts as one space, so an empty order set leaves a length of 1. Remove(-2,
                ' 3) then throws and the Catch falls back to 1=0, which matches no row of
                ' s3ORDERBOM.
                Dim sORDERS As String = " "

                ' Uses the same joins and the same SQLtypes("PRODUCT", False) filter as the
                ' material query, but returns distinct order ids, so lvBatchOrders covers the
                ' orders behind lvMatlist.
                Dim sGetOrdsSQL As String
                sGetOrdsSQL = " SELECT  "
                sGetOrdsSQL &= " distinct "
                sGetOrdsSQL &= "      s3ORDERBOM.ORDERID"
                sGetOrdsSQL &= " FROM         s3STOCKDESCRIPTION INNER JOIN"
                sGetOrdsSQL &= "        s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID INNER JOIN"
                sGetOrdsSQL &= "       s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN"
                sGetOrdsSQL &= "       s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID RIGHT OUTER JOIN"
                sGetOrdsSQL &= "       s3ORDERBOM LEFT OUTER JOIN"
                sGetOrdsSQL &= "      s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID ON s3STOCKSTRUCTURE.sSTOCKID = s3ORDERBOM.PARTID"

                sGetOrdsSQL &= "  Where " & SQLtypes("PRODUCT", False)

                Dim sGO As New ADODB.Recordset
                Try
                    sGO.ActiveConnection = myDad.myConnection
                    With sGO


                        .Open(sGetOrdsSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

                        .MoveFirst()
                        Do While .EOF <> True

                            ' Doubling any single quote keeps an id that contains one inside its
                            ' string literal. For the ids A1 and B2 the loop builds "  ORDERID =
                            ' 'A1'  OR  ORDERID = 'B2'  OR ".
                            sORDERS &= " ORDERID = '" & .Fields("ORDERID").Value.ToString.Replace("'", "''") & "' "
                            sORDERS &= " OR "


                            .MoveNext()
                        Loop
                        .Close()
                        ' Cuts the trailing "OR " from the last loop pass, which leaves "  ORDERID
                        ' = 'A1'  OR  ORDERID = 'B2'  " for the example above.
                        sORDERS = sORDERS.Remove(sORDERS.Length - 3, 3)
                    End With
                Catch ex As Exception
                    ' Any failure here leaves the filter matching no orders rather than stopping
                    ' the refresh.
                    sORDERS = " 1=0 "
                Finally
                    ' Closes the order recordset when an error was raised after Open and before
                    ' the Close inside the With block.
                    If sGO.State = ADODB.ObjectStateEnum.adStateOpen Then sGO.Close()
                End Try

                Dim strsqlX As String = ""

                ' Returns one row per order and colour, because the grouping is on ORDERID and
                ' COLORID; the colour name and ARGB value come from per-row subqueries on
                ' s3COLOURS.
                strsqlX &= "     SELECT ORDERID, "
                strsqlX &= " (SELECT cNAME from s3COLOURS where SYSID=COlORID) as COLOUR,"
                strsqlX &= " (SELECT cCOLOR from s3COLOURS where SYSID=COlORID) as cCOL,"
                strsqlX &= " SUM(QTY) as PARTS from s3ORDERBOM "
                strsqlX &= " where  " & sORDERS

                ' Rows of the same colour are grouped together, and within a colour the order with
                ' the most parts comes first.
                strsqlX &= " GROUP BY ORDERID,COLORID ORDER By COLORID,PARTS DESC"

                rsGET.Open(strsqlX, myDad.myConnection)
                rsGET.MoveFirst()
                Do While rsGET.EOF <> True
                    Dim lviLISTitemX As New ListViewItem

                    lviLISTitemX.UseItemStyleForSubItems = False
                    ' A new ListViewItem already has sub-item 0, which is the item's own text, so
                    ' only the colour and parts columns are added.
                    lviLISTitemX.SubItems(0).Text = rsGET.Fields("ORDERID").Value.ToString

                    lviLISTitemX.SubItems.Add("")

                    lviLISTitemX.SubItems(1).Text = rsGET.Fields("COLOUR").Value.ToString
                    If Not IsDBNull(rsGET.Fields("cCOL").Value) Then
                        lviLISTitemX.SubItems(1).BackColor = Color.FromArgb(CInt(rsGET.Fields("cCOL").Value))
                    End If
                    frmMachineProcessList.brightnessCheck(lviLISTitemX.SubItems(1))

                    lviLISTitemX.SubItems.Add("")

                    lviLISTitemX.SubItems(2).Text = rsGET.Fields("PARTS").Value.ToString

                    lvBatchOrders.Items.Add(lviLISTitemX)


                    rsGET.MoveNext()


                Loop
                rsGET.Close()


            Catch ex As Exception

            Finally
                ' Any error in either query is swallowed by the empty Catch, and this closes rsGET
                ' if that error left it open.
                If rsGET.State = ADODB.ObjectStateEnum.adStateOpen Then rsGET.Close()
            End Try
            loadin = False
        End If
        ' RefreshMissingList runs on every call, including calls that skip the load because loadin
        ' was already True.
        Call RefreshMissingList()


    End Sub

    ''' <summary>
    ''' Builds an order-level query: one row per order and carcass colour, with customer, legacy
    ''' number, delivery date, the type description from s3ORDERTYPELEVEL1 (or 'ERROR' when none
    ''' matches) and Units, which is the summed quantity of that order's detail lines whose stock
    ''' type code is '1', or 0 when there are none.
    ''' </summary>
    Private Function ReturnSQL2(ByVal sDATES As String) As String

        Dim strsql As String
        strsql = "SELECT s3CUSTOMER.NAME AS [Customer Name], s3ORDERS.CUSTID AS [Customer No], s3ORDERS.SYSID AS [Order No], s3ORDERDETAIL_1.sCARCASS AS CARCCODE, " & _
   "s3COLOURS.cNAME AS Colour, " & _
  "ISNULL ((SELECT SUM(s3ORDERDETAIL.sQTY) AS Expr1 " & _
  "FROM s3ORDERDETAIL INNER JOIN " & _
        "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
        "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
  "WHERE     (s3STOCKTYPES.sTYPECODE = '1') AND (s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID)), 0) AS Units, " & _
 "s3ORDERS.LEGACYNO AS [Legacy Order No], s3ORDERINFO.sACTDATE AS [Delivery Date], " & _
 "ISNULL ((SELECT lDESC FROM s3ORDERTYPELEVEL1 WHERE  (SYSID = s3ORDERTYPE.sLEVEL1)), 'ERROR') AS TYPE " & _
"FROM s3ORDERDETAIL AS s3ORDERDETAIL_1 INNER JOIN " & _
"s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3ORDERDETAIL_1.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID RIGHT OUTER JOIN " & _
"s3ORDERS ON s3ORDERDETAIL_1.sORDERID = s3ORDERS.SYSID LEFT OUTER JOIN " & _
"s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN " & _
"s3STOCKTYPES AS s3STOCKTYPES_1 ON s3STOCKDESCRIPTION_1.sSTOCKTYPE = s3STOCKTYPES_1.SYSID INNER JOIN " & _
"s3ORDERINFO ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID INNER JOIN " & _
"s3COLOURS ON s3ORDERDETAIL_1.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN " & _
"s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID LEFT OUTER JOIN " & _
"s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID" & _
 " WHERE " & SQLtypes("PRODUCT", True)
        ' Keeps live, uncut orders that have reached at least the amend-over stage, are due before
        ' sDATES, belong to the level-3 type named in cbType and have made-in stock items. A null
        ' ORDCUT counts as 'False'. sDATES is placed inside quotes as it stands, so the caller
        ' must pass a date string the database can compare.
        strsql &= "AND (s3ORDERINFO.sACTDATE < '" & sDATES & "') AND ISNULL(s3ORDERS.ORDCUT,'False') ='False'  AND  (s3ORDERS.ORDSTATUS = " & cnstLIVEORDER & _
            ") AND (s3ORDERS.ORDPROGRESS >= " & cnstAMENDOVER & _
            ") AND (s3ORDERTYPELEVEL3.lDESC = '" & Me.cbType.Text.Replace("'", "''") & "')" & _
   " AND (s3STOCKDESCRIPTION_1.sMADEIN = 'True')" & _
   " GROUP BY s3ORDERS.SYSID, s3CUSTOMER.NAME, s3ORDERS.CUSTID, s3ORDERDETAIL_1.sCARCASS, " & _
   "s3ORDERS.ORDCUT, s3COLOURS.cNAME,  s3COLOURS.SYSID,s3ORDERS.LEGACYNO,s3ORDERINFO.sACTDATE,s3ORDERTYPE.sLEVEL1 "

        Return strsql
    End Function


    ''' <summary>
    ''' Loads the level-1 order types in SYSID order, putting descriptions in cbKBB and ids in
    ''' cbKBB2. Read failures are shown in a message box and leave whatever items were added before
    ''' the error.
    ''' </summary>
    Private Sub GetKBBtypes()
        Dim strsql As String = "SELECT * FROM s3ORDERTYPELEVEL1 order by sysid"
        Dim rsSRCH As New ADODB.Recordset

        cbKBB.Items.Clear()
        cbKBB2.Items.Clear()

        Try


            rsSRCH.Open(strsql, myDad.myConnection)
            rsSRCH.MoveFirst()
            Do While rsSRCH.EOF <> True
                ' Both combo boxes get one item for each row in the same order, so index n of
                ' cbKBB names the SYSID at index n of cbKBB2; cbKBB_SelectedIndexChanged depends
                ' on this.
                cbKBB.Items.Add(rsSRCH.Fields("lDESC").Value.ToString)
                cbKBB2.Items.Add(rsSRCH.Fields("SYSID").Value.ToString)
                rsSRCH.MoveNext()

            Loop
        Catch ex As Exception
            Dim yy As Exception
            yy = ex
            MessageBox.Show(ex.Message)

        End Try
        ' Close is in its own Try so a recordset that never opened cannot raise an error out of
        ' this method.
        Try
            rsSRCH.Close()
        Catch ex As Exception
            Dim yyc As Exception
            yyc = ex

        End Try

    End Sub

    ''' <summary>
    ''' Builds the cut-list query for globGroupdispType. Any other value returns an empty string.
    ''' </summary>
    ' The orders the cut list was drawn from (RefreshCutList's delivery cutoff, live status,
    ' amend-over progress, product type and, unless all colours are batched, order type: its
    ' constant is the SYSID of that name), as a condition on ORDERID for the statements that send
    ' or bin the list. AddListedOrders gives its values, after the statement's own, in the order of
    ' its ?s.
    Private Function ListedOrders() As String
        Return " AND ORDERID IN (SELECT s3ORDERS.SYSID FROM s3ORDERS INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID WHERE s3ORDERINFO.sACTDATE<? AND s3ORDERS.ORDPROGRESS>=? AND s3ORDERS.ORDSTATUS=? AND s3ORDERTYPE.sLEVEL1=?" & IIf(cbBatchAll.Checked, "", " AND s3ORDERTYPE.sLEVEL3=(SELECT SYSID FROM s3ORDERTYPELEVEL3 WHERE lDESC=?)") & ")"
    End Function

    ''' <summary>
    ''' Adds the values for ListedOrders' placeholders after those of the statement itself. OleDb
    ''' parameters are matched by position, so the order here must follow the ? order in
    ''' ListedOrders.
    ''' </summary>
    Private Sub AddListedOrders(ByVal myCommand As OleDb.OleDbCommand)
        ' The cutoff is MyDate plus ReturnWeeks()+1 whole weeks, with the time part dropped. For
        ' example, if ReturnWeeks() returns 2, this is MyDate plus 21 days at midnight.
        myCommand.Parameters.AddWithValue("?", MyDate.AddDays((ReturnWeeks() + 1) * 7).Date)
        myCommand.Parameters.AddWithValue("?", s3GBCode.cnstAMENDOVER)
        myCommand.Parameters.AddWithValue("?", s3GBCode.cnstLIVEORDER)
        myCommand.Parameters.AddWithValue("?", getKBBType())
        ' The fifth value is added only when cbBatchAll is unchecked, matching the level-3
        ' subquery that ListedOrders adds only in that case. The type name is upper-cased before
        ' it is compared with lDESC.
        If cbBatchAll.Checked = False Then myCommand.Parameters.AddWithValue("?", UCase(cbType.Text))
    End Sub

    ''' <summary>
    ''' Returns grouped part quantities for the cut list. The shape is chosen by globGroupdispType
    ''' ("Colour" or "Range") and by bAll, where False keeps separate colours and the sORDTYPE
    ''' level-3 filter and True merges colours and drops that filter.
    ''' </summary>
    Private Function ReturnSQL(ByVal sDATES As String, ByVal sCOLORS As String, _
            ByVal sMaterial As String, _
            ByVal sTYPE As String, _
            ByVal sORDTYPE As String, _
            ByVal bAll As Boolean) As String

        Dim strsql As String = ""
        ' In this branch both sCOLORS and sMaterial go into the HAVING clause.
        If bAll = False Then
            Select Case globGroupdispType
                Case "Colour"

                    strsql = ""
                    ' Returns one row per colour and part, giving part code, material, summed
                    ' quantity and the part's X, Y and Z sizes.
                    strsql &= " SELECT     s3COLOURS.SYSID AS COLORID, s3COLOURS.cNAME AS COLORNAME,  s3STOCKDESCRIPTION.sOURCODE AS 'PARTCODE', "
                    strsql &= " s3MATERIALTYPE.sDESCRIPTION AS 'MATDESC', SUM(s3ORDERBOM.QTY) AS 'PARTQTY', s3STOCKDESCRIPTION.sSTOCKID AS PARTID, s3STOCKSTRUCTURE.sX AS 'PARTX', "
                    strsql &= " s3STOCKSTRUCTURE.sY AS 'PARTY', s3STOCKSTRUCTURE.sZ AS 'PARTZ', s3MATERIALTYPE.SYSID AS MATID"
                    strsql &= " FROM         s3ORDERBOM LEFT OUTER JOIN "
                    strsql &= " s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                    strsql &= " s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                    strsql &= " s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                    strsql &= " s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                    strsql &= " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                    ' The inner join on s3ORDERINFO removes BOM rows whose order has no
                    ' s3ORDERINFO row, even though the earlier joins are outer joins.
                    strsql &= " s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                    strsql &= " s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN"
                    strsql &= "      s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID"
                    strsql &= " WHERE "

                    strsql &= SQLtypes("PART", False) & " AND "


                    ' sDATES is quoted, but sTYPE and sORDTYPE are placed without quotes, so they
                    ' must already be valid SQL values such as numeric ids. The WHERE tests on
                    ' s3ORDERS and s3ORDERTYPE columns also drop rows that found no match in those
                    ' outer joins.
                    strsql &= " (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & _
                        ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ") AND (s3ORDERTYPE.sLEVEL3=" & sORDTYPE & ")) "

                    strsql &= " GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                    strsql &= " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID  "
                    strsql &= "  "


                    strsql &= " HAVING "
                    strsql &= " "


                    ' sCOLORS and sMaterial are inserted as they stand, so each must be a complete
                    ' SQL condition that is valid in a HAVING clause over the grouped columns.
                    strsql &= "(" & sCOLORS & " AND "
                    strsql &= sMaterial & ")"
                    ' Within each colour, parts are sorted largest first by X, then Y, then Z.
                    strsql &= " ORDER BY COLORID, PARTX DESC, PARTY DESC, PARTZ DESC "

                Case "Range"
                    strsql = ""

                    ' The Range form adds the range name and id and the order id to each row,
                    ' taken from s3RANGES through the BOM's RANGEID.
                    strsql &= "SELECT s3COLOURS.SYSID AS COLORID, s3COLOURS.cNAME AS COLORNAME, s3STOCKDESCRIPTION.sOURCODE AS PARTCODE, SUM(s3ORDERBOM.QTY) "
                    strsql &= "AS PARTQTY, s3STOCKDESCRIPTION.sSTOCKID AS PARTID, "
                    strsql &= "s3STOCKSTRUCTURE.sX AS PARTX, s3STOCKSTRUCTURE.sY AS PARTY, s3STOCKSTRUCTURE.sZ AS PARTZ, s3MATERIALTYPE.sDESCRIPTION AS MATDESC, "
                    strsql &= "s3MATERIALTYPE.SYSID AS MATID, s3RANGES.rRANGENAME, s3ORDERINFO.sORDERID, s3RANGES.SYSID AS RANGEID "
                    strsql &= "FROM s3ORDERBOM LEFT OUTER JOIN "
                    strsql &= "s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                    strsql &= "s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                    strsql &= "s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                    strsql &= "s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                    strsql &= "s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                    strsql &= "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                    strsql &= "s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN "
                    strsql &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                    strsql &= "s3RANGES ON s3ORDERBOM.RANGEID = s3RANGES.SYSID "
                    strsql &= "WHERE "
                    strsql &= SQLtypes("PART", False) & " AND "
                    strsql &= " (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & _
                        ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ") AND (s3ORDERTYPE.sLEVEL3=" & sORDTYPE & ") "
                    ' Because s3ORDERINFO.sORDERID is part of the grouping, a part that appears in
                    ' several orders of the same range and colour gives one row per order.
                    strsql &= ")     GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                    strsql &= "      s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID, "
                    strsql &= "      s3RANGES.rRANGENAME, s3RANGES.SYSID, s3ORDERINFO.sORDERID "
                    strsql &= "      HAVING "

                    strsql &= " "
                    strsql &= "(" & sCOLORS & " AND "
                    strsql &= sMaterial & ")"
                    strsql &= " ORDER BY COLORID, PARTX DESC, PARTY DESC, PARTZ DESC "
            End Select


        Else
            'ALL
            Select Case globGroupdispType
                Case "Colour"

                    strsql = ""


                    ' In the all-colours form, each part's quantity is summed across every colour,
                    ' and the level-3 order-type filter is left out.
                    strsql &= " SELECT "
                    ' Rows are not grouped by colour, so one part in several colours gives one
                    ' row, shown as -1 and MIXED COLOURS.
                    strsql &= " -1 AS COLORID, "
                    strsql &= " 'MIXED COLOURS' AS 'COLORNAME', s3STOCKDESCRIPTION.sOURCODE AS 'PARTCODE', "
                    strsql &= " s3MATERIALTYPE.sDESCRIPTION AS 'MATDESC', SUM(s3ORDERBOM.QTY) AS 'PARTQTY', s3STOCKDESCRIPTION.sSTOCKID AS PARTID, s3STOCKSTRUCTURE.sX AS 'PARTX', "
                    strsql &= " s3STOCKSTRUCTURE.sY AS 'PARTY', s3STOCKSTRUCTURE.sZ AS 'PARTZ', s3MATERIALTYPE.SYSID AS MATID "
                    strsql &= " FROM         s3ORDERBOM LEFT OUTER JOIN "
                    strsql &= " s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                    strsql &= " s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                    strsql &= " s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                    strsql &= " s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                    strsql &= " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                    strsql &= " s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                    strsql &= " s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN"
                    strsql &= "      s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID"
                    strsql &= " WHERE "
                    strsql &= SQLtypes("PART", False) & " AND "
                    ' This has no sLEVEL3 condition, so orders of every level-3 type under sTYPE
                    ' are included.
                    strsql &= "(((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & _
                        ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ")) "
                    strsql &= " GROUP BY s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                    strsql &= " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID"
                    strsql &= " HAVING "
                    strsql &= " "


                    ' Only sMaterial filters the groups here; sCOLORS is not used when bAll is
                    ' True.
                    strsql &= "( "

                    strsql &= sMaterial & ")"
                    strsql &= " ORDER BY COLORID, PARTX DESC, PARTY DESC, PARTZ DESC "

                Case "Range"

                    'GROUPED BY RANGE
                    strsql = ""

                    ' The all-colours Range form also reports -1 and MIXED COLOURS, but it still
                    ' gives separate rows per range and per order.
                    strsql = "  SELECT    -1 AS COLORID, 'MIXED COLOURS' AS 'COLORNAME', s3STOCKDESCRIPTION.sOURCODE AS PARTCODE, SUM(s3ORDERBOM.QTY) "
                    strsql &= "AS PARTQTY, s3STOCKDESCRIPTION.sSTOCKID AS PARTID, "
                    strsql &= "s3STOCKSTRUCTURE.sX AS PARTX, s3STOCKSTRUCTURE.sY AS PARTY, s3STOCKSTRUCTURE.sZ AS PARTZ, s3MATERIALTYPE.sDESCRIPTION AS MATDESC, "
                    strsql &= "s3MATERIALTYPE.SYSID AS MATID, s3RANGES.rRANGENAME, s3ORDERINFO.sORDERID, s3RANGES.SYSID AS RANGEID "
                    strsql &= "FROM s3ORDERBOM LEFT OUTER JOIN "
                    strsql &= "s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                    strsql &= "s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                    strsql &= "s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                    strsql &= "s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                    strsql &= "s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                    strsql &= "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                    strsql &= "s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN "
                    strsql &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                    strsql &= "s3RANGES ON s3ORDERBOM.RANGEID = s3RANGES.SYSID "

                    strsql &= " WHERE " & SQLtypes("PART", False) & " AND "

                    strsql &= " (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & _
                        ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ") "
                    strsql &= ") "
                    ' Colour columns are left out of the grouping, so quantities of one part in
                    ' the same range and order are added together across colours.
                    strsql &= " GROUP BY s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                    strsql &= " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID, "
                    strsql &= " s3RANGES.rRANGENAME,s3RANGES.SYSID, s3ORDERINFO.sORDERID "
                    strsql &= " HAVING "
                    strsql &= " "


                    strsql &= "( "

                    strsql &= sMaterial & ")"
                    strsql &= " ORDER BY COLORID, PARTX DESC, PARTY DESC, PARTZ DESC "

            End Select
        End If
        ' strsql keeps its empty starting value when neither Case matched.
        Return strsql
    End Function

#End Region

#Region "CONTROL EVENTS"

    ''' <summary>
    ''' Shared handler for the six cbI check boxes: each change rebuilds the cut list unless a load
    ''' is running.
    ''' </summary>
    Private Sub cbI1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbI6.CheckedChanged, cbI5.CheckedChanged, cbI4.CheckedChanged, cbI3.CheckedChanged, cbI2.CheckedChanged, cbI1.CheckedChanged
        If loadin = False Then

            RefreshCutList()
        End If
    End Sub

    ''' <summary>
    ''' A change of either the weeks selection or the order type rebuilds the cut list, since both
    ''' feed the cut-list filters.
    ''' </summary>
    Private Sub cbWeeks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWeeks.SelectedIndexChanged, cbType.SelectedIndexChanged
        If loadin = False Then
            RefreshCutList()
        End If
    End Sub

    Private Sub cbKBB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKBB.SelectedIndexChanged
        ' Keeps cbKBB2 on the same index as cbKBB. Changing that index raises cbKBB2's own event,
        ' and that event does the refresh.
        cbKBB2.SelectedIndex = cbKBB.SelectedIndex
    End Sub
    Private Sub cbKBB2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKBB2.SelectedIndexChanged
        ' The refresh waits on cbKBB2 rather than cbKBB, so it runs once the id list is on the
        ' matching index.
        If loadin = False Then
            RefreshCutList()
        End If
    End Sub

    Private Sub tbWeek_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbWeek.Click
        ' Runs on a click of tbWeek and calls GetThisWeek, RefreshList and RefreshCutList in that
        ' order, skipping all three while loadin is True.
        If loadin = False Then
            Call GetThisWeek()
            Call RefreshList()
            Call RefreshCutList()
        End If
    End Sub
#End Region

End Class
