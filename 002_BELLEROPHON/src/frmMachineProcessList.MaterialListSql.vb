' Builds and runs the SQL behind the machine process list's material, batch-order and
' part-quantity views. RefreshMATList2 fills the material summary grid, then collects the order
' numbers that match the same product filter and uses them to fill the batch-order grid, after
' which RefreshMissingList runs. ReturnSQL and ReturnSQL2 only return query text for the caller to
' execute; ReturnSQL2 splices in one quantity column per product type taken from
' GetOrderProductTotSQL. ListedOrders and AddListedOrders form a pair: the first writes a
' parameterised ORDERID condition and the second must add its values in the same positional order.
' GetKBBtypes loads two combo boxes whose items stay index-aligned.
Imports ADODB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting

Partial Public Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Skipped while loadin is already True, so a refresh started during another one builds
    ''' nothing. loadin is cleared only at the end of the guarded block.
    ''' </summary>
    Private Sub RefreshMATList2()
        If Not loadin Then
            loadin = True
            Dim sSQL As String
            sSQL = ""
            ' Totals order BOM quantities per material type and colour. The GROUP BY also holds
            ' the stock type code and description, which are not selected, so one colour and
            ' material can show on several rows, one per stock type. cCOL carries s3COLOURS.cCOLOR
            ' and is hidden from the grid below.
            sSQL = sSQL & " SELECT s3COLOURS.cNAME AS 'Colour', SUM(s3ORDERBOM.QTY) AS 'Parts', s3MATERIALTYPE.sDESCRIPTION AS 'Material Type',  s3COLOURS.cCOLOR AS cCOL "
            sSQL = sSQL & "   "
            sSQL = sSQL & " FROM     s3STOCKDESCRIPTION INNER JOIN"
            sSQL = sSQL & "              s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID INNER JOIN"
            sSQL = sSQL & "              s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN"
            sSQL = sSQL & "              s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID RIGHT OUTER JOIN"
            ' The nested RIGHT OUTER JOIN keeps every s3ORDERBOM row even when its part has no
            ' stock structure, description or material type; such rows come back with null
            ' material and stock type columns unless the SQLtypes condition removes them.
            sSQL = sSQL & "              s3ORDERBOM LEFT OUTER JOIN"
            sSQL = sSQL & "              s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID ON s3STOCKSTRUCTURE.sSTOCKID = s3ORDERBOM.PARTID"
            sSQL = sSQL & " Where " & SQLtypes("PRODUCT", False)
            sSQL = sSQL & " GROUP BY s3MATERIALTYPE.sDESCRIPTION, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKTYPES.sTYPECODE, s3STOCKTYPES.sTYPEDESC"
            sSQL = sSQL & " ORDER BY 'Parts' DESC, 'Colour', 'Material Type'"

            Dim tmpDA As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            Dim tmpDT As New DataTable("matords")
            tmpDA.Fill(tmpDT)
            GCmatList.DataSource = tmpDT
            GVmatList.Columns("cCOL").Visible = False

            Dim i As Integer = 0
            Dim myQT As String
            ' Starts as a single space; if no order id is read it trims to empty, which is the
            ' test further down.
            myQT = " "

            Dim me2SQL As String
            ' Reads the distinct order numbers behind the totals above, using the same joins and
            ' the same SQLtypes filter, so the batch grid is limited to the orders counted in the
            ' material grid.
            me2SQL = " SELECT  "
            me2SQL = me2SQL & " distinct "
            me2SQL = me2SQL & "      s3ORDERBOM.ORDERID"
            me2SQL = me2SQL & " FROM         s3STOCKDESCRIPTION INNER JOIN"
            me2SQL = me2SQL & "        s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID INNER JOIN"
            me2SQL = me2SQL & "       s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN"
            me2SQL = me2SQL & "       s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID RIGHT OUTER JOIN"
            me2SQL = me2SQL & "       s3ORDERBOM LEFT OUTER JOIN"
            me2SQL = me2SQL & "      s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID ON s3STOCKSTRUCTURE.sSTOCKID = s3ORDERBOM.PARTID"
            me2SQL = me2SQL & "  Where " & SQLtypes("PRODUCT", False)

            Dim rsLocal As New ADODB.Recordset
            Try
                rsLocal.ActiveConnection = myDad.myConnection
                rsLocal.Open(me2SQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                If Not rsLocal.EOF Then rsLocal.MoveFirst()
                While Not rsLocal.EOF
                    ' Each order adds " ORDERID = 'id'  OR ", with single quotes in the id
                    ' doubled. For orders 7 and 9 the text becomes "  ORDERID = '7'  OR  ORDERID =
                    ' '9'  OR ".
                    myQT = myQT & " ORDERID = '" & Replace(rsLocal.Fields("ORDERID").Value.ToString, "'", "''") & "' "
                    myQT = myQT & " OR "
                    rsLocal.MoveNext()
                End While
                rsLocal.Close()
                ' With no orders, 1=0 makes the batch query return no rows instead of leaving
                ' nothing after WHERE. Otherwise the last three characters, "OR ", are cut,
                ' leaving "  ORDERID = '7'  OR  ORDERID = '9'  ".
                If myQT.Trim = "" Then
                    myQT = " 1=0 "
                Else
                    myQT = myQT.Remove(myQT.Length - 3, 3)
                End If
            Catch ex As Exception
                ' If reading the order numbers fails, the batch query gets no order filter and
                ' groups every order in s3ORDERBOM.
                myQT = " 1=1 "
            Finally
                ' Closes the recordset when an exception left it open; on the normal path it was
                ' already closed inside the Try.
                If rsLocal.State = ObjectStateEnum.adStateOpen Then rsLocal.Close()
            End Try

            Dim me2sTR As String
            ' One row per order and colour: the colour name and cCOLOR come from correlated
            ' subqueries on COLORID and Parts is the summed quantity. Rows sort by colour id, then
            ' by part count descending.
            me2sTR = "SELECT ORDERID as 'Order No',(SELECT cNAME from s3COLOURS where SYSID=COlORID) as 'Colour',(SELECT cCOLOR from s3COLOURS where SYSID=COlORID) as cCOL,SUM(QTY) as 'Parts' from s3ORDERBOM "

            me2sTR = me2sTR & " where  " & myQT
            me2sTR = me2sTR & " GROUP BY ORDERID,COLORID ORDER By COLORID,PARTS DESC "

            Dim tmpDA2 As New OleDb.OleDbDataAdapter(me2sTR, myDad.myOleConnection)
            Dim tmpDT2 As New DataTable("matords2")
            ' CHECK is added before Fill, so it is the first column and every filled row starts
            ' unticked through its default of False; the adapter appends the query's columns after
            ' it.
            Dim isCheck2 As New DataColumn("CHECK")
            isCheck2.DataType = GetType(System.Boolean)
            isCheck2.DefaultValue = False
            tmpDT2.Columns.Add(isCheck2)
            tmpDA2.Fill(tmpDT2)
            GCbatchOrders.DataSource = tmpDT2
            GVbatchOrders.Columns("cCOL").Visible = False
            GVbatchOrders.Columns("CHECK").Width = 15

            loadin = False
        End If
        ' Runs on every call, including one skipped by the loadin guard.
        RefreshMissingList()
    End Sub

    ''' <summary>
    ''' Returns order-level query text: one row per order and carcass colour with customer, legacy
    ''' number, delivery date and the level-1 type description ('ERROR' when none matches), followed
    ''' by one quantity column per product type. sDATES is placed inside quotes as an exclusive
    ''' upper bound on the delivery date.
    ''' </summary>
    Private Function ReturnSQL2(ByVal sDATES As String) As String
        Dim sSQL2 As String = ""

        sSQL2 = "SELECT s3CUSTOMER.NAME AS [Customer Name], s3ORDERS.CUSTID AS [Customer No], " _
                & "s3ORDERS.SYSID AS [Order No], s3ORDERDETAIL_1.sCARCASS AS CARCCODE, s3COLOURS.cNAME AS Colour, s3COLOURS.cCOLOR AS cCOL, " _
                & " s3ORDERS.LEGACYNO AS [Legacy Order No], s3ORDERINFO.sACTDATE AS [Delivery Date], " _
                & "ISNULL ((SELECT lDESC FROM s3ORDERTYPELEVEL1 WHERE  (SYSID = s3ORDERTYPE.sLEVEL1)), 'ERROR') AS TYPE " _
                & GetOrderProductTotSQL() _
                & "FROM s3ORDERDETAIL AS s3ORDERDETAIL_1 INNER JOIN " _
                & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3ORDERDETAIL_1.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID " _
                & "RIGHT OUTER JOIN s3ORDERS ON s3ORDERDETAIL_1.sORDERID = s3ORDERS.SYSID LEFT OUTER JOIN " _
                & "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN " _
                & "s3STOCKTYPES AS s3STOCKTYPES_1 ON s3STOCKDESCRIPTION_1.sSTOCKTYPE = s3STOCKTYPES_1.SYSID INNER JOIN " _
                & "s3ORDERINFO ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID INNER JOIN s3COLOURS ON s3ORDERDETAIL_1.sCARCASS = s3COLOURS.SYSID " _
                & "LEFT OUTER JOIN s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID " _
                & "LEFT OUTER JOIN s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID   " _
                & " WHERE"

        ' Keeps live orders at or past the amend-over progress code, not cut (a null ORDCUT counts
        ' as 'False'), whose level-3 type description equals the text in cbtype, and only detail
        ' lines whose stock is marked made-in. The added subquery columns read s3ORDERS.SYSID,
        ' which is a GROUP BY column.
        sSQL2 = sSQL2 & SQLtypes("PRODUCT", True) _
                & "AND (s3ORDERINFO.sACTDATE < '" & sDATES _
                & "') AND ISNULL(s3ORDERS.ORDCUT,'False') ='False' " _
                & " AND  (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER & ") " _
                & "AND (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & ") " _
                & "AND (s3ORDERTYPELEVEL3.lDESC = '" & Replace(cbtype.Text, "'", "''") _
                & "') AND (s3STOCKDESCRIPTION_1.sMADEIN = 'True') " _
                & "GROUP BY s3ORDERS.SYSID, s3CUSTOMER.NAME, s3ORDERS.CUSTID, s3ORDERDETAIL_1.sCARCASS, s3ORDERS.ORDCUT, " _
                & "s3COLOURS.cNAME, cCOLOR ,  " _
                & "s3COLOURS.SYSID,s3ORDERS.LEGACYNO,s3ORDERINFO.sACTDATE,s3ORDERTYPE.sLEVEL1 "

        Return sSQL2
    End Function

    ''' <summary>
    ''' Builds extra SELECT columns, one per product type handled by the machines in group
    ''' GlobGroupNumber, in type-code order. Each is a correlated subquery summing
    ''' s3ORDERDETAIL.sQTY of that type on the outer query's s3ORDERS row, skipping exploded lines,
    ''' with 0 when there are none. The outer query must expose s3ORDERS, as ReturnSQL2 does.
    ''' </summary>
    Private Function GetOrderProductTotSQL() As String
        Dim sSQL As String = ""
        Dim rsTypes As New ADODB.Recordset

        sSQL = "SELECT DISTINCT agMACHINEPRODUCTTYPES.sPRODUCTID AS Type, s3STOCKTYPES.sTYPEDESC "
        sSQL = sSQL & "FROM agMACHINEPRODUCTTYPES INNER JOIN "
        sSQL = sSQL & "agMACHINES ON agMACHINEPRODUCTTYPES.sMACHINEID = agMACHINES.sSYSMACHINES INNER JOIN "
        sSQL = sSQL & "agMACHINEGROUPS ON agMACHINES.sGROUPID = agMACHINEGROUPS.sSYSMACHINEGROUPS INNER JOIN "
        sSQL = sSQL & "s3STOCKTYPES ON agMACHINEPRODUCTTYPES.sPRODUCTID = s3STOCKTYPES.sTYPECODE "
        sSQL = sSQL + "WHERE agMACHINEGROUPS.sSYSMACHINEGROUPS = '" + Replace(GlobGroupNumber, "'", "''") + "'"
        sSQL = sSQL & " ORDER BY Type"
        rsTypes.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        sSQL = ""
        ' RecordCount can be read because the recordset uses a keyset cursor; with no types the
        ' method returns an empty string.
        If rsTypes.RecordCount > 0 Then
            rsTypes.MoveFirst()
            While Not rsTypes.EOF()
                sSQL = sSQL & ",ISNULL "
                sSQL = sSQL & "((SELECT SUM(s3ORDERDETAIL.sQTY) AS Tot "
                sSQL = sSQL & "FROM s3ORDERDETAIL INNER JOIN "
                sSQL = sSQL & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN "
                sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                ' Type codes have quotes doubled and descriptions have ] doubled for the bracketed
                ' alias. For code DR described as Doors the piece ends "= 'DR') ... ),0) AS [
                ' Doors] ", so the resulting column name starts with a space.
                sSQL = sSQL + "WHERE (s3STOCKTYPES.sTYPECODE = '" + Replace(rsTypes.Fields("Type").Value.ToString, "'", "''") + "') " + _
                    "AND (s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID) " + _
                    "AND (ISNULL(s3ORDERDETAIL.sEXPLODED,'False')='False') " + _
                    "),0) AS [ " + Replace(rsTypes.Fields("sTYPEDESC").Value.ToString, "]", "]]") + "] "
                rsTypes.MoveNext()
            End While
        End If

        rsTypes.Close()

        Return sSQL
    End Function

    ''' <summary>
    ''' Loads the level-1 order types, sorted by SYSID, into two combo boxes in step: cbkbb gets
    ''' each lDESC and cbkbb2 the SYSID, so the same index in both refers to one type. Any error
    ''' while reading is swallowed and keeps the items added so far; on an empty table MoveFirst
    ''' raises and both lists stay empty.
    ''' </summary>
    Private Sub GetKBBtypes()
        Dim sSQL As String
        Dim rsLocal As New ADODB.Recordset

        sSQL = "SELECT * FROM s3ORDERTYPELEVEL1 order by sysid"

        cbkbb.Properties.Items.Clear()
        cbkbb2.Properties.Items.Clear()

        Try
            rsLocal.Open(sSQL, myDad.myConnection)
            rsLocal.MoveFirst()


            While Not rsLocal.EOF
                cbkbb.Properties.Items.Add(rsLocal.Fields("lDESC").Value.ToString)
                cbkbb2.Properties.Items.Add(rsLocal.Fields("SYSID").Value.ToString)
                rsLocal.MoveNext()
            End While

        Catch ex As Exception

        End Try
        ' Closed in its own Try so a recordset that never opened does not raise here.
        Try
            rsLocal.Close()
        Catch ex As Exception

        End Try
    End Sub

    ' The orders the cut list was drawn from (RefreshCutList's delivery cutoff, live status,
    ' amend-over progress, product type and, unless all colours are batched, order type), as a
    ' condition on ORDERID for the statements that send or bin the list. AddListedOrders gives its
    ' values, after the statement's own, in the order of its ?s.
    Private Function ListedOrders() As String
        ' With cbbatchall ticked the statement has four ? markers, otherwise five; AddListedOrders
        ' tests the same flag.
        Return " AND ORDERID IN (SELECT s3ORDERS.SYSID FROM s3ORDERS INNER JOIN s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID WHERE s3ORDERINFO.sACTDATE<? AND s3ORDERS.ORDPROGRESS>=? AND s3ORDERS.ORDSTATUS=? AND s3ORDERTYPE.sLEVEL1=?" & If(cbbatchall.Checked, "", " AND s3ORDERTYPE.sLEVEL3=(SELECT SYSID FROM s3ORDERTYPELEVEL3 WHERE lDESC=?)") & ")"
    End Function

    ''' <summary>
    ''' OleDb binds ? markers by position, so the names given here are ignored and the add order
    ''' must match ListedOrders: date, progress, status, level 1, then the level-3 description.
    ''' cbbatchall must not change between building the text and this call, or the parameter count
    ''' no longer matches.
    ''' </summary>
    Private Sub AddListedOrders(ByVal myCommand As OleDb.OleDbCommand)
        ' Cutoff is the date part of MyDate plus ReturnWeeks()+1 whole weeks; with ReturnWeeks() =
        ' 2 that is 21 days ahead, and the < test leaves out orders due on that day.
        myCommand.Parameters.AddWithValue("@sACTDATE", MyDate.AddDays((ReturnWeeks() + 1) * 7).Date)
        myCommand.Parameters.AddWithValue("@ORDPROGRESS", s3GBCode.cnstAMENDOVER)
        myCommand.Parameters.AddWithValue("@ORDSTATUS", s3GBCode.cnstLIVEORDER)
        myCommand.Parameters.AddWithValue("@sLEVEL1", getKBBType())
        If cbbatchall.Checked = False Then myCommand.Parameters.AddWithValue("@lDESC", cbtype.Text)
    End Sub

    ''' <summary>
    ''' Returns part-list query text for one of four cases picked by bAll and globGroupdispType; any
    ''' other display type gives an empty string. sDATES goes inside quotes as an exclusive
    ''' delivery-date bound, sTYPE and sORDTYPE are inlined without quotes, and sCOLORS and
    ''' sMaterial are caller-built conditions placed in HAVING, so they must refer to grouped
    ''' columns or aggregates. Every case sorts by colour, then X, Y and Z descending.
    ''' </summary>
    Private Function ReturnSQL(ByVal sDATES As String, ByVal sCOLORS As String, ByVal sMaterial As String, ByVal sTYPE As String, ByVal sORDTYPE As String, ByVal bAll As Boolean) As String

        Dim sSQL As String = ""
        If Not bAll Then
            If globGroupdispType = "Colour" Then
                sSQL = ""

                ' Per-colour case: one row per colour, part and material with the summed BOM
                ' quantity, limited to orders of level-1 type sTYPE and level-3 type sORDTYPE.
                sSQL = " SELECT     s3COLOURS.cCOLOR AS cCOL, s3COLOURS.SYSID AS COLORID, s3COLOURS.cNAME AS 'Colour',  s3STOCKDESCRIPTION.sOURCODE AS 'Part', "
                sSQL = sSQL & " s3MATERIALTYPE.sDESCRIPTION AS 'Material', SUM(s3ORDERBOM.QTY) AS 'QTY', s3STOCKDESCRIPTION.sSTOCKID AS PARTID, s3STOCKSTRUCTURE.sX AS 'X', "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY AS 'Y', s3STOCKSTRUCTURE.sZ AS 'Z', s3MATERIALTYPE.SYSID AS MATID"

                sSQL = sSQL & " FROM         s3ORDERBOM LEFT OUTER JOIN "
                sSQL = sSQL & " s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                ' These INNER JOINs drop BOM lines with no order info or no stock type, despite
                ' the outer joins before them.
                sSQL = sSQL & " s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN"
                sSQL = sSQL & "      s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID"
                sSQL = sSQL & " WHERE "
                sSQL = sSQL & SQLtypes("PART", False) & " AND "
                sSQL = sSQL & " (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & s3GBCode.cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & s3GBCode.cnstLIVEORDER & ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ") AND (s3ORDERTYPE.sLEVEL3=" & sORDTYPE & ")) "
                sSQL = sSQL & " GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID  "
                sSQL = sSQL & "  "
                sSQL = sSQL & " HAVING "
                sSQL = sSQL & " "
                sSQL = sSQL & "(" & sCOLORS & " AND "
                sSQL = sSQL & sMaterial & ")"
                sSQL = sSQL & " ORDER BY COLORID, X DESC, Y DESC, Z DESC "

            ElseIf globGroupdispType = "Range" Then

                sSQL = ""
                ' Range case: adds range name and id and the order number to the selection and
                ' grouping, so a part is split into one row per order and range instead of summed
                ' across orders.
                sSQL = sSQL & "SELECT   s3COLOURS.cCOLOR AS cCOL, s3COLOURS.SYSID AS COLORID, s3COLOURS.cNAME AS 'Colour', s3STOCKDESCRIPTION.sOURCODE AS 'Part', SUM(s3ORDERBOM.QTY) "
                sSQL = sSQL & "AS QTY, s3STOCKDESCRIPTION.sSTOCKID AS PARTID, "
                sSQL = sSQL & "s3STOCKSTRUCTURE.sX AS X, s3STOCKSTRUCTURE.sY AS Y, s3STOCKSTRUCTURE.sZ AS Z, s3MATERIALTYPE.sDESCRIPTION AS 'Material', "
                sSQL = sSQL & "s3MATERIALTYPE.SYSID AS MATID, s3RANGES.rRANGENAME, s3ORDERINFO.sORDERID, s3RANGES.SYSID AS RANGEID "
                sSQL = sSQL & "FROM s3ORDERBOM LEFT OUTER JOIN "
                sSQL = sSQL & "s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & "s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                sSQL = sSQL & "s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & "s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & "s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                sSQL = sSQL & "s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN "
                sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & "s3RANGES ON s3ORDERBOM.RANGEID = s3RANGES.SYSID "
                sSQL = sSQL & "WHERE "
                sSQL = sSQL & SQLtypes("PART", False) & " AND "
                sSQL = sSQL & " (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & s3GBCode.cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & s3GBCode.cnstLIVEORDER & ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ") AND (s3ORDERTYPE.sLEVEL3=" & sORDTYPE & ") "
                sSQL = sSQL & ")     GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                sSQL = sSQL & "      s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID, "
                sSQL = sSQL & "      s3RANGES.rRANGENAME, s3RANGES.SYSID, s3ORDERINFO.sORDERID "
                sSQL = sSQL & "      HAVING "
                sSQL = sSQL & " "
                sSQL = sSQL & "(" & sCOLORS & " AND "
                sSQL = sSQL & sMaterial & ")"
                sSQL = sSQL & " ORDER BY COLORID, X DESC, Y DESC, Z DESC "

            End If

        Else

            If globGroupdispType = "Colour" Then
                sSQL = ""

                ' All-colours case: colour is fixed at -1 / 'MIXED COLOURS' and neither sCOLORS
                ' nor the level-3 type is applied, so each part's quantity is summed over every
                ' colour and order type. No cCOL column is returned.
                sSQL = " SELECT    "
                sSQL = sSQL & " -1 AS COLORID, "
                sSQL = sSQL & " 'MIXED COLOURS' AS 'Colour', s3STOCKDESCRIPTION.sOURCODE AS 'Part', "
                sSQL = sSQL & " s3MATERIALTYPE.sDESCRIPTION AS 'Material', SUM(s3ORDERBOM.QTY) AS 'QTY', s3STOCKDESCRIPTION.sSTOCKID AS PARTID, s3STOCKSTRUCTURE.sX AS 'X', "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY AS 'Y', s3STOCKSTRUCTURE.sZ AS 'Z', s3MATERIALTYPE.SYSID AS MATID "


                sSQL = sSQL & " FROM         s3ORDERBOM LEFT OUTER JOIN "
                sSQL = sSQL & " s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & " s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                sSQL = sSQL & " s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN"
                sSQL = sSQL & "      s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID"

                sSQL = sSQL & " WHERE "
                sSQL = sSQL & SQLtypes("PART", False) & " AND "
                sSQL = sSQL & "(((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & s3GBCode.cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & s3GBCode.cnstLIVEORDER & ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ")) "
                sSQL = sSQL & " GROUP BY s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID"
                sSQL = sSQL & " HAVING "
                sSQL = sSQL & " "
                sSQL = sSQL & "( "
                sSQL = sSQL & sMaterial & ")"
                ' COLORID is -1 on every row, so the order comes from X, Y and Z alone.
                sSQL = sSQL & " ORDER BY COLORID, X DESC, Y DESC, Z DESC "
            ElseIf globGroupdispType = "Range" Then

                sSQL = ""
                ' This grouping still includes s3COLOURS.SYSID and cNAME, so rows stay split per
                ' colour as well as per order and range, even though each is labelled MIXED
                ' COLOURS.
                sSQL = "  SELECT    -1 AS COLORID, 'MIXED COLOURS' AS 'Colour', s3STOCKDESCRIPTION.sOURCODE AS 'Part', SUM(s3ORDERBOM.QTY) "
                sSQL = sSQL & "AS QTY, s3STOCKDESCRIPTION.sSTOCKID AS PARTID, "
                sSQL = sSQL & "s3STOCKSTRUCTURE.sX AS X, s3STOCKSTRUCTURE.sY AS Y, s3STOCKSTRUCTURE.sZ AS Z, s3MATERIALTYPE.sDESCRIPTION AS 'Material', "
                sSQL = sSQL & "s3MATERIALTYPE.SYSID AS MATID, s3RANGES.rRANGENAME, s3ORDERINFO.sORDERID, s3RANGES.SYSID AS RANGEID "
                sSQL = sSQL & "FROM s3ORDERBOM LEFT OUTER JOIN "
                sSQL = sSQL & "s3COLOURS ON s3ORDERBOM.COLORID = s3COLOURS.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & "s3ORDERS ON s3ORDERS.SYSID = s3ORDERBOM.ORDERID LEFT OUTER JOIN "
                sSQL = sSQL & "s3STOCKDESCRIPTION ON s3ORDERBOM.PARTID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & "s3STOCKSTRUCTURE ON s3ORDERBOM.PARTID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
                sSQL = sSQL & "s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN "
                sSQL = sSQL & "s3ORDERINFO ON s3ORDERBOM.ORDERID = s3ORDERINFO.sORDERID INNER JOIN "
                sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                sSQL = sSQL & "s3RANGES ON s3ORDERBOM.RANGEID = s3RANGES.SYSID "
                sSQL = sSQL & " WHERE " & SQLtypes("PART", False) & " AND "
                sSQL = sSQL & " (((s3ORDERINFO.sACTDATE)<'" & sDATES & "') AND (s3ORDERS.ORDPROGRESS>=" & s3GBCode.cnstAMENDOVER & ") AND (s3ORDERS.ORDSTATUS=" & s3GBCode.cnstLIVEORDER & ")  AND (s3ORDERTYPE.sLEVEL1=" & sTYPE & ") "
                sSQL = sSQL & ")"
                sSQL = sSQL & " GROUP BY s3COLOURS.SYSID, s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKSTRUCTURE.sX, "
                sSQL = sSQL & " s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3MATERIALTYPE.sDESCRIPTION, s3MATERIALTYPE.SYSID, "
                sSQL = sSQL & " s3RANGES.rRANGENAME,s3RANGES.SYSID, s3ORDERINFO.sORDERID "
                sSQL = sSQL & " HAVING "
                sSQL = sSQL & " "
                sSQL = sSQL & "( "
                sSQL = sSQL & sMaterial & ")"
                sSQL = sSQL & " ORDER BY COLORID, X DESC, Y DESC, Z DESC "
            End If
        End If

        Return sSQL
    End Function

End Class
