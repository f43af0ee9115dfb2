' Fills the form's list views with route rows for four kinds of work: veneer, spray, special and
' mullion, with one method for each. Each method clears the ListView it is given, builds a SELECT
' over the order, stock, colour, range and route tables, and appends the caller's filter text. It
' opens the query on myDad.myConnection and turns each record into one ListViewItem whose
' sub-items follow a fixed column order. Rows whose route STATUS equals 1 are shown in green. Each
' method opens and closes its own recordset, so the methods share no state apart from the
' connection.
Partial Public Class frmMulVan
    Inherits System.Windows.Forms.Form

#Region "  Refresh Lists  "
    ''' <summary>
    ''' Lists route rows joined back to their order lines. The columns are order ID, range, carcass
    ''' colour, stock code, sY, sZ, quantity, the two decor codes, route SYSID and stock ID.
    ''' myFilter is pasted straight after the last ON clause, so it must be empty or a complete SQL
    ''' tail that starts with its own keyword, such as WHERE or ORDER BY.
    ''' </summary>
    Private Sub RefreshVeneerList(ByVal myLV As System.Windows.Forms.ListView, ByVal myFilter As String)
        'here we loop through all of the stuff in the database and populate the list view

        myLV.Items.Clear()
        'temp vars
        Dim myList As String = ""
        Dim myRS As New ADODB.Recordset

        'build list string
        myList += "SELECT s3ORDERDETAIL.sORDERID, s3RANGES.rRANGENAME, s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE, "
        ' Both decor tables hold a column named dCODE, so the two are aliased DEND and DHAND to
        ' keep them apart when they are read through Fields.
        myList += "s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3ORDERDETAIL.sQTY, s3ORDERDECOREND.dCODE AS DEND, "
        myList += "s3ORDERDECORENDHAND.dCODE AS DHAND, s3FOROUTES.SYSID,s3STOCKDESCRIPTION.sSTOCKID, s3FOROUTES.STATUS "
        myList += "FROM s3ORDERDECORENDHAND RIGHT OUTER JOIN "
        myList += "s3ORDERDETAIL ON s3ORDERDECORENDHAND.SYSID = s3ORDERDETAIL.sDECORHAND LEFT OUTER JOIN "
        myList += "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN "
        myList += "s3STOCKDESCRIPTION INNER JOIN "
        myList += "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID ON "
        myList += "s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        myList += "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        ' The final RIGHT OUTER JOIN keeps every s3FOROUTES row, even one that has no matching
        ' order line. For such a row the order, range and colour columns come back null.
        myList += "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID RIGHT OUTER JOIN "
        myList += "s3FOROUTES ON s3ORDERDETAIL.SYSID = s3FOROUTES.ORDLINEID " & myFilter

        ' A keyset cursor is used because ADO reports RecordCount as -1 for the default
        ' forward-only cursor, and with -1 the check below would skip every row. Open and the
        ' cursor moves sit outside the Try, so errors from them reach the caller.
        myRS.Open(myList, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If myRS.RecordCount > 0 Then
            'populate list view
            myRS.MoveFirst()
            Do While Not myRS.EOF
                ' Any exception while reading a record or building its item is caught and ignored.
                ' That record is then left out of the list, and the loop still moves on to the
                ' next one.
                Try
                    Dim myOID As String = s3GBCode.FixNull(myRS.Fields("sORDERID").Value)
                    Dim myLVItem As New ListViewItem(myOID)
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("rRANGENAME").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("cNAME").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("sOURCODE").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("sY").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("sZ").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("sQTY").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DEND").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("DHAND").Value))
                    ' SYSID is added without a null helper. It comes from s3FOROUTES, the table
                    ' the outer join keeps for every row.
                    myLVItem.SubItems.Add(myRS.Fields("SYSID").Value)
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("sSTOCKID").Value))
                    ' Only a STATUS of exactly 1 turns the item green. Any other value leaves the
                    ' ListView's default colour.
                    If myRS.Fields("STATUS").Value = 1 Then
                        myLVItem.ForeColor = Color.Green
                    End If
                    ' The sub-items are added in the same order as the SELECT list, so the columns
                    ' defined on myLV must follow that order.
                    myLV.Items.AddRange(New ListViewItem() {myLVItem})
                Catch ex As Exception

                End Try
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()
    End Sub
    ''' <summary>
    ''' Lists route rows by the part each route names in s3FOROUTES.PARTID, with the order line and
    ''' its item joined in beside it. The columns are order ID, part code, part description,
    ''' handing, range, colour, part width, part length, quantity, route SYSID and stock ID.
    ''' myFilter is appended after the last ON clause, as in the other refresh methods.
    ''' </summary>
    Private Sub RefreshSprayList(ByVal myLV As System.Windows.Forms.ListView, ByVal myFilter As String)
        'here we loop through all of the stuff in the database and populate the list view

        myLV.Items.Clear()
        'temp vars
        Dim myList As String = ""
        Dim myRS As New ADODB.Recordset

        'build list string
        myList += "SELECT s3ORDERDETAIL.sORDERID, s3RANGES.rRANGENAME, s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE, "
        myList += "s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3ORDERDETAIL.sQTY, "
        myList += "s3FOROUTES.SYSID,s3STOCKDESCRIPTION.sSHORTDESC, s3ORDERHANDING.hCODE,s3STOCKDESCRIPTION.sSTOCKID, "
        ' PARTCODE, PARTDESC, PARTWIDTH and PARTLEN are aliases of part-side columns, and the loop
        ' below reads the aliases.
        myList += "s3FOROUTES.STATUS, s3STOCKDESCRIPTION.sOURCODE AS PARTCODE, s3STOCKDESCRIPTION.sDESCRIPTION AS PARTDESC, "
        myList += "s3STOCKSTRUCTURE.sY AS PARTWIDTH, s3STOCKSTRUCTURE.sZ AS PARTLEN "
        myList += "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
        myList += "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
        myList += "s3FOROUTES ON s3STOCKDESCRIPTION.sSTOCKID = s3FOROUTES.PARTID LEFT OUTER JOIN "
        myList += "s3ORDERDETAIL LEFT OUTER JOIN "
        myList += "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID RIGHT OUTER JOIN "
        ' The order line's own item is joined under the aliases s3STOCKDESCRIPTION_1 and
        ' s3STOCKSTRUCTURE_1. This lets the stock tables appear twice without name clashes: once
        ' for the route's part and once for the order item. No column is selected from the aliased
        ' pair.
        myList += "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 INNER JOIN "
        myList += "s3STOCKSTRUCTURE AS s3STOCKSTRUCTURE_1 ON s3STOCKDESCRIPTION_1.sSTOCKID = s3STOCKSTRUCTURE_1.sSTOCKID ON "
        myList += "s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID LEFT OUTER JOIN "
        myList += "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        ' This nested ON ties the whole order-detail group to the route row. A route with no order
        ' line therefore still appears, with null order columns.
        myList += "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID ON s3FOROUTES.ORDLINEID = s3ORDERDETAIL.SYSID " & myFilter

        myRS.Open(myList, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If myRS.RecordCount > 0 Then
            'populate list view
            myRS.MoveFirst()
            Do While Not myRS.EOF
                Try
                    Dim myOID As String = s3GBCode.FixNull(myRS.Fields("sORDERID").Value)
                    Dim myLVItem As New ListViewItem(myOID)
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("PARTCODE").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("PARTDESC").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("hCODE").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("rRANGENAME").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("cNAME").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("PARTWIDTH").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("PARTLEN").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("sQTY").Value))
                    myLVItem.SubItems.Add(myRS.Fields("SYSID").Value)
                    ' Here sSTOCKID goes through FixNullInt, while the veneer and special lists
                    ' pass it through FixNull.
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("sSTOCKID").Value))
                    If myRS.Fields("STATUS").Value = 1 Then
                        myLVItem.ForeColor = Color.Green
                    End If
                    myLV.Items.AddRange(New ListViewItem() {myLVItem})
                Catch ex As Exception

                End Try
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()
    End Sub
    ''' <summary>
    ''' Uses the same route-by-part query as the spray list, but without the second stock join. The
    ''' columns are order ID, stock code, short description, handing, range, colour, sY, sZ,
    ''' quantity, route SYSID and stock ID.
    ''' </summary>
    Private Sub RefreshSpecialList(ByVal myLV As System.Windows.Forms.ListView, ByVal myFilter As String)
        'here we loop through all of the stuff in the database and populate the list view

        myLV.Items.Clear()
        'temp vars
        Dim myList As String = ""
        Dim myRS As New ADODB.Recordset

        'build list string
        myList += "SELECT s3ORDERDETAIL.sORDERID, s3RANGES.rRANGENAME, s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE, "
        myList += "s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3ORDERDETAIL.sQTY, "
        myList += "s3FOROUTES.SYSID,s3STOCKDESCRIPTION.sSHORTDESC, s3ORDERHANDING.hCODE,s3STOCKDESCRIPTION.sSTOCKID, "
        myList += "s3FOROUTES.STATUS "
        ' Description and structure are inner-joined before the right join to s3FOROUTES. A route
        ' whose part has no structure row therefore still appears, but with all its stock columns
        ' null.
        myList += "FROM s3STOCKDESCRIPTION INNER JOIN "
        myList += "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
        myList += "s3FOROUTES ON s3STOCKDESCRIPTION.sSTOCKID = s3FOROUTES.PARTID LEFT OUTER JOIN "
        myList += "s3ORDERDETAIL LEFT OUTER JOIN "
        myList += "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN "
        myList += "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        myList += "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID ON s3FOROUTES.ORDLINEID = s3ORDERDETAIL.SYSID " & myFilter

        myRS.Open(myList, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        ' RecordCount is reliable here only because of the keyset cursor opened above.
        If myRS.RecordCount > 0 Then
            'populate list view
            myRS.MoveFirst()
            Do While Not myRS.EOF
                Try
                    Dim myOID As String = s3GBCode.FixNull(myRS.Fields("sORDERID").Value)
                    Dim myLVItem As New ListViewItem(myOID)
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("sOURCODE").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("sSHORTDESC").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("hCODE").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("rRANGENAME").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("cNAME").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("sY").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("sZ").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("sQTY").Value))
                    myLVItem.SubItems.Add(myRS.Fields("SYSID").Value)
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("sSTOCKID").Value))
                    ' The green colouring for STATUS 1 matches the other lists.
                    If myRS.Fields("STATUS").Value = 1 Then
                        myLVItem.ForeColor = Color.Green
                    End If
                    myLV.Items.AddRange(New ListViewItem() {myLVItem})
                Catch ex As Exception

                End Try
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()
    End Sub
    ''' <summary>
    ''' Uses the same joins as the special list and adds sMADEIN, but builds a different row. The
    ''' item text is the stock code, not the order ID. It is followed by short description, colour,
    ''' quantity, sX and sY as doubles, a YES/NO made-in flag and the route SYSID. No order ID or
    ''' stock ID column is added.
    ''' </summary>
    Private Sub RefreshMullionList(ByVal myLV As System.Windows.Forms.ListView, ByVal myFilter As String)
        'here we loop through all of the stuff in the database and populate the list view

        myLV.Items.Clear()
        'temp vars
        Dim myList As String = ""
        Dim myRS As New ADODB.Recordset
        ' strMadeIn is declared outside the loop, but both branches below assign it before each
        ' use, so no value carries over from one record to the next.
        Dim strMadeIn As String = "NO"

        'build list string
        myList += "SELECT s3ORDERDETAIL.sORDERID, s3RANGES.rRANGENAME, s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE, "
        myList += "s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3ORDERDETAIL.sQTY, "
        myList += "s3FOROUTES.SYSID,s3STOCKDESCRIPTION.sSHORTDESC, s3ORDERHANDING.hCODE,s3STOCKDESCRIPTION.sSTOCKID, "
        myList += "s3FOROUTES.STATUS, s3STOCKDESCRIPTION.sMADEIN "
        myList += "FROM s3STOCKDESCRIPTION INNER JOIN "
        myList += "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
        myList += "s3FOROUTES ON s3STOCKDESCRIPTION.sSTOCKID = s3FOROUTES.PARTID LEFT OUTER JOIN "
        myList += "s3ORDERDETAIL LEFT OUTER JOIN "
        myList += "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN "
        myList += "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        myList += "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID ON s3FOROUTES.ORDLINEID = s3ORDERDETAIL.SYSID " & myFilter

        myRS.Open(myList, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If myRS.RecordCount > 0 Then
            'populate list view
            myRS.MoveFirst()
            Do While Not myRS.EOF
                Try
                    Dim myOID As String = s3GBCode.FixNull(myRS.Fields("sOURCODE").Value)
                    Dim myLVItem As New ListViewItem(myOID)
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("sSHORTDESC").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("cNAME").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("sQTY").Value))
                    ' This list reads sX and sY through FixNullDbl, whereas the other lists read
                    ' sY and sZ through FixNullInt.
                    myLVItem.SubItems.Add(s3GBCode.FixNullDbl(myRS.Fields("sX").Value))
                    myLVItem.SubItems.Add(s3GBCode.FixNullDbl(myRS.Fields("sY").Value))

                    ' A False result from FixNullBool shows "NO"; any other result shows "YES".
                    If s3GBCode.FixNullBool(myRS.Fields("sMADEIN").Value) = False Then
                        strMadeIn = "NO"
                    Else
                        strMadeIn = "YES"
                    End If
                    myLVItem.SubItems.Add(strMadeIn)

                    ' SYSID is the last sub-item here, so it sits two columns earlier than in the
                    ' other lists.
                    myLVItem.SubItems.Add(myRS.Fields("SYSID").Value)
                    If myRS.Fields("STATUS").Value = 1 Then
                        myLVItem.ForeColor = Color.Green
                    End If
                    myLV.Items.AddRange(New ListViewItem() {myLVItem})
                Catch ex As Exception

                End Try
                myRS.MoveNext()
            Loop
        End If
        ' Closing the recordset after the loop releases it before the method returns.
        myRS.Close()
    End Sub

#End Region

End Class
