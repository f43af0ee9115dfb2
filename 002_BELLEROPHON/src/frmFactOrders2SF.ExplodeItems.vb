' Breaks an order's made-in lines down into extra order detail rows for their bought-in
' bill-of-materials parts, and adds handle or drawer rows when a part's stock type code is 2 or 3.
' ExplodeItems1, run from btnExplode, and ExplodeItems follow the same path: flag the order, read
' its unexploded made-in lines, query each part's BOM children filtered to the line's range or the
' 'NOT REQUIRED' range, and pass each chosen child to AddExplodedItem. AddExplodedItem inserts the
' child row and marks the parent line exploded, which keeps it out of the next run. GetBOMHanding
' supplies the handing stored with each row, and WhichHandle decides whether a handle or a drawer
' row is added.
Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' myOrdNo is spliced unquoted into every SQL string and lookup, so it must be numeric text.
    ''' Parts come from GetMyParts as a ListBox whose item text is used as a BOM parent stock id.
    ''' Any exception restores the cursor and shows one message.
    ''' </summary>
    Private Sub ExplodeItems(ByVal myOrdNo As String)
        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' The order is flagged before any line is read, so the flag stays set even when a
            ' later step fails.
            UpdateData("s3ORDERS", "EXPLODED", "'True'", "SYSID=" & myOrdNo)

            ' SYSID of the range named 'NOT REQUIRED'; the BOM query accepts it as the second
            ' allowed costing range.
            Dim myNRID As Long = CType(GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'", myDad), Long)

            Dim myList As New ListBox
            Dim mySQL As String = ""

            Dim orditemRS As New ADODB.Recordset
            Dim handsRS As New ADODB.Recordset

            'get all the itms for this order
            mySQL = "SELECT *,s3ORDERHANDING.hCODE,s3ORDERDETAIL.SYSID AS ITEMID FROM s3ORDERDETAIL " & _
                    "LEFT OUTER JOIN s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID " & _
                    "LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                    "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") " & _
                    "AND (s3STOCKDESCRIPTION.sMADEIN = 'True') " & _
                    "AND (ISNULL(s3ORDERDETAIL.sDETEXPLODED, 'False')='False')"
            ' The query keeps only made-in lines whose sDETEXPLODED is null or 'False'.
            ' AddExplodedItem sets that flag, so lines exploded earlier are skipped on a rerun.
            ' The left join to s3ORDERHANDING supplies hCODE as the fallback handing code.
            orditemRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Dim myH, myDrw As String
            ' The loop runs only when the provider reports a positive record count.
            If orditemRS.RecordCount > 0 Then
                orditemRS.MoveFirst()
                While Not orditemRS.EOF
                    'check if there are no handings for this item
                    Dim myExists As Boolean = False

                    ' Handle and drawer stock ids are kept as text of the integer value and are
                    ' tested against 0 later to decide whether order defaults are needed.
                    myH = FixNullInt(orditemRS.Fields("sHANDLE").Value).ToString
                    myDrw = FixNullInt(orditemRS.Fields("sDRAWER").Value).ToString

                    ' myList is replaced for each order line with the parts of that line's stock
                    ' item.
                    myList = GetMyParts(FixNullInt(orditemRS.Fields("sITEM").Value), myDad)

                    Dim myRang As Long
                    ' The line's range decides which costing row of each BOM child is preferred.
                    myRang = FixNullInt(orditemRS.Fields("sRANGE").Value)

                    Dim i As Short
                    ' One BOM query runs per part; the counter is a Short, so parts past index
                    ' 32767 cannot be reached.
                    For i = 0 To myList.Items.Count - 1

                        mySQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                        mySQL = mySQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                        mySQL = mySQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                        mySQL = mySQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                        mySQL = mySQL & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
                        mySQL = mySQL & "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, ISNULL(s3BILLOFMATERIALS.bQTY,1) AS BOMQTY, "
                        mySQL = mySQL & "ISNULL(s3BILLOFMATERIALS.bHANDING,0) AS BOMHANDING "
                        mySQL = mySQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
                        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
                        mySQL = mySQL & "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                        mySQL = mySQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                        mySQL = mySQL & "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
                        mySQL = mySQL & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
                        mySQL = mySQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "

                        ' Only non-made-in children of this part qualify, and only through costing
                        ' rows in the line's range or the 'NOT REQUIRED' range.
                        mySQL = mySQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myList.Items(i).ToString & ") " & _
                        "AND (s3STOCKDESCRIPTION.sMADEIN = 'false') " & _
                        "AND (s3STOCKRANGECOSTING.sRANGEID = " & myRang.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & myNRID.ToString & ")"

                        handsRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        ' Moves to the first row costed in the line's own range. Example: rows
                        ' with ranges (9, 5) and myRang 5 stop on the second row.
                        Do While Not handsRS.EOF AndAlso FixNullInt(handsRS.Fields("sRANGEID").Value) <> myRang : handsRS.MoveNext() : Loop
                        ' When no row matches the line's range, the cursor returns to the first
                        ' row, so a 'NOT REQUIRED' row is used only as a fallback. Only the
                        ' current row is used for each part.
                        If handsRS.EOF AndAlso handsRS.RecordCount > 0 Then handsRS.MoveFirst()
                        ' A part with no qualifying child adds nothing.
                        If handsRS.RecordCount > 0 Then

                            ' Adds the child itself with the chosen row's range, the parent line's
                            ' carcass and BOM quantity (1 when bQTY is null), and the parent
                            ' line's SYSID. The handing is looked up by the line's stock item and
                            ' the part id from myList.
                            AddExplodedItem(myOrdNo, handsRS.Fields("bCHILD").Value.ToString, handsRS.Fields("sRANGEID").Value.ToString, _
                            orditemRS.Fields("sCARCASS").Value.ToString, handsRS.Fields("BOMQTY").Value.ToString, orditemRS.Fields("ITEMID").Value.ToString, GetBOMHanding(orditemRS.Fields("sITEM").Value.ToString, myList.Items(i).ToString))

                            ' Type codes 2 and 3 lead to an extra handle or drawer row.
                            If handsRS.Fields("sTYPECODE").Value = 2 Or handsRS.Fields("sTYPECODE").Value = 3 Then '-- is handle
                                '-- if default code, then needs to be listed by code ****
                                If myH = 0 Then
                                    'get default codes
                                    myH = CType(GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad), String)
                                End If

                                If myDrw = 0 Then
                                    myDrw = CType(GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad), String)
                                End If

                                If myH = 0 Then
                                    'no default handle
                                    myH = myDrw
                                End If

                                If myDrw = 0 Then
                                    myDrw = myH
                                End If

                                If myDrw = 0 And myDrw = 0 Then
                                    myExists = True
                                End If

                                If myExists = False Then

                                    Dim myhand As String
                                    ' The handing code comes from this BOM row's BOMHANDING (0
                                    ' when null). When the lookup returns empty text, the order
                                    ' line's own hCODE is used.
                                    myhand = GetText("hCODE", "s3ORDERHANDING", "SYSID=" & handsRS.Fields("BOMHANDING").Value.ToString, myDad)
                                    If myhand = "" Then
                                        myhand = FixNull(orditemRS.Fields("hCODE").Value)
                                    End If
                                    'get the description of the part.
                                    Dim myHandType As String
                                    ' Code A maps to an empty string, so neither of the branches
                                    ' below adds a row.
                                    myHandType = WhichHandle(FixNull(myhand))
                                    '-- determine what kinf af handing
                                    If myHandType = "DOOR" Then
                                        Dim myHanRang As String
                                        myHanRang = handsRS.Fields("sRANGEID").Value.ToString
                                        ' When stock myH has no costing row in the chosen range
                                        ' (GetID returns 0), the row is added under the 'NOT
                                        ' REQUIRED' range instead.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myH & " AND sRANGEID=" & myHanRang, myDad) = 0 Then myHanRang = CType(GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'", myDad), String)
                                        AddExplodedItem(myOrdNo, myH, myHanRang, orditemRS.Fields("sCARCASS").Value.ToString, handsRS.Fields("BOMQTY").Value.ToString, _
                                        orditemRS.Fields("ITEMID").Value.ToString, GetBOMHanding(orditemRS.Fields("sITEM").Value.ToString, myList.Items(i).ToString))

                                    End If
                                    If myHandType = "DRAW" Then
                                        Dim myMPQty As Integer
                                        ' The drawer quantity starts at the BOM quantity. It rises
                                        ' by one when the line's stock has sX of at least 600 in
                                        ' s3STOCKSTRUCTURE, so a BOM quantity of 2 with sX 700
                                        ' gives 3.
                                        myMPQty = CType(handsRS.Fields("BOMQTY").Value, Integer)
                                        Try
                                            Dim myPid As Long
                                            ' The stock item is read again through the line's
                                            ' SYSID. Any failure in this block leaves the quantity
                                            ' unchanged.
                                            myPid = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & orditemRS.Fields("ITEMID").Value.ToString, myDad)
                                            If GetDouble("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & myPid.ToString, myDad) >= 600 Then
                                                myMPQty += 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                        Dim myDrwRang As String
                                        myDrwRang = handsRS.Fields("sRANGEID").Value.ToString
                                        ' Same range fallback as the door branch, applied to the
                                        ' drawer stock id.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myDrw & " AND sRANGEID=" & myDrwRang, myDad) = 0 Then myDrwRang = CType(GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'", myDad), String)
                                        AddExplodedItem(myOrdNo, myDrw, myDrwRang, orditemRS.Fields("sCARCASS").Value.ToString, myMPQty.ToString, _
                                        orditemRS.Fields("ITEMID").Value.ToString, GetBOMHanding(orditemRS.Fields("sITEM").Value.ToString, myList.Items(i).ToString))

                                    End If
                                End If
                            End If
                        End If
                        ' Closed for each part so the same recordset can be opened for the next
                        ' part's query.
                        handsRS.Close()

                    Next

                    ' Moves on to the next made-in order line.
                    orditemRS.MoveNext()
                End While
            End If
            ' Closed only on the normal path.
            orditemRS.Close()

            ' Cursor restored on success; the catch restores it on failure.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' Exceptions swallowed inside AddExplodedItem never reach this message, and rows
            ' inserted before a failure stay in place.
            cMsgBoxOK("Ok", "There was an Error Exploding the Boughtin Items. Please contact I.T. for further assistance.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as ExplodeItems, but parts come from GetMyPartsWithBOMID as a ListView.
    ''' SubItems(0) holds the part's stock id and SubItems(1) the BOM row SYSID used to read
    ''' handing. The wait cursor is set outside the Try and reset after it, so both paths restore
    ''' it.
    ''' </summary>
    Private Sub ExplodeItems1(ByVal myOrdNo As String)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim orditemRS As New ADODB.Recordset
        Dim handsRS As New ADODB.Recordset
        Try
            ' The order is flagged before exploding, as in ExplodeItems.
            UpdateData("s3ORDERS", "EXPLODED", "'True'", "SYSID=" & myOrdNo)

            ' The 'NOT REQUIRED' range id, accepted by the BOM query as the second allowed range.
            Dim myNRID As Long = CType(GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'", myDad), Long)

            'make a temp listview
            Dim myList As New ListView
            Dim mySQL As String = ""


            'get all the itms for this order
            mySQL = "SELECT *,s3ORDERHANDING.hCODE,s3ORDERDETAIL.SYSID AS ITEMID FROM s3ORDERDETAIL " & _
                    "LEFT OUTER JOIN s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID " & _
                    "LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                    "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") " & _
                    "AND (s3STOCKDESCRIPTION.sMADEIN = 'True') " & _
                    "AND (ISNULL(s3ORDERDETAIL.sDETEXPLODED, 'False')='False')"
            ' Same line query: made-in lines not yet marked sDETEXPLODED.
            orditemRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Dim myH, myDrw As String
            If orditemRS.RecordCount > 0 Then
                orditemRS.MoveFirst()
                While Not orditemRS.EOF
                    'check if there are no handings for this item
                    Dim myExists As Boolean = False

                    myH = FixNullInt(orditemRS.Fields("sHANDLE").Value).ToString
                    myDrw = FixNullInt(orditemRS.Fields("sDRAWER").Value).ToString

                    ' The ListView is replaced for each order line; its rows drive the BOM query
                    ' and the handing lookup.
                    myList = GetMyPartsWithBOMID(FixNullInt(orditemRS.Fields("sITEM").Value), myDad, 0)

                    Dim myRang As Long
                    myRang = FixNullInt(orditemRS.Fields("sRANGE").Value)

                    Dim i As Short
                    For i = 0 To myList.Items.Count - 1

                        mySQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                        mySQL = mySQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                        mySQL = mySQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                        mySQL = mySQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                        mySQL = mySQL & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
                        mySQL = mySQL & "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, ISNULL(s3BILLOFMATERIALS.bQTY,1) AS BOMQTY, "
                        mySQL = mySQL & "ISNULL(s3BILLOFMATERIALS.bHANDING,0) AS BOMHANDING "
                        mySQL = mySQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
                        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
                        mySQL = mySQL & "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                        mySQL = mySQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                        mySQL = mySQL & "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
                        mySQL = mySQL & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
                        mySQL = mySQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "

                        mySQL = mySQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myList.Items(i).SubItems(0).Text & ") " & _
                        "AND (s3STOCKDESCRIPTION.sMADEIN = 'false') " & _
                        "AND (s3STOCKRANGECOSTING.sRANGEID = " & myRang.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & myNRID.ToString & ")"

                        handsRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                        ' Prefers a row costed in the line's own range and falls back to the first
                        ' row when none matches.
                        Do While Not handsRS.EOF AndAlso FixNullInt(handsRS.Fields("sRANGEID").Value) <> myRang : handsRS.MoveNext() : Loop
                        If handsRS.EOF AndAlso handsRS.RecordCount > 0 Then handsRS.MoveFirst()
                        If handsRS.RecordCount > 0 Then

                            ' Adds the BOM child under the chosen range, with the parent line's
                            ' carcass, BOM quantity and SYSID.
                            AddExplodedItem(myOrdNo, handsRS.Fields("bCHILD").Value.ToString, handsRS.Fields("sRANGEID").Value.ToString, _
                            orditemRS.Fields("sCARCASS").Value.ToString, handsRS.Fields("BOMQTY").Value.ToString, orditemRS.Fields("ITEMID").Value.ToString, GetBOMHanding(orditemRS.Fields("sITEM").Value.ToString, myList.Items(i).SubItems(0).Text))

                            ' A null type code becomes 0 here, so such a row never takes the
                            ' handle branch.
                            If FixNullInt(handsRS.Fields("sTYPECODE").Value) = 2 Or FixNullInt(handsRS.Fields("sTYPECODE").Value) = 3 Then '-- is handle
                                '-- if default code, then needs to be listed by code ****
                                If myH = 0 Then
                                    'get default codes
                                    myH = CType(GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad), String)
                                End If

                                ' The drawer id falls back to the order default, and each id then
                                ' borrows the other when still 0.
                                If myDrw = 0 Then
                                    myDrw = CType(GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad), String)
                                End If

                                If myH = 0 Then
                                    'no default handle
                                    myH = myDrw
                                End If

                                If myDrw = 0 Then
                                    myDrw = myH
                                End If

                                ' When neither a handle nor a drawer id could be resolved, no
                                ' extra row is added for this part.
                                If myH = 0 And myDrw = 0 Then
                                    myExists = True
                                End If

                                If myExists = False Then

                                    Dim myH1 As Long
                                    'get the handing for BOM item
                                    myH1 = CType(GetID("bHANDING", "s3BILLOFMATERIALS", "SYSID= " & myList.Items(i).SubItems(1).Text, myDad), Long)
                                    Dim myhand As String
                                    ' Empty text falls back to the order line's handing code.
                                    myhand = GetText("hCODE", "s3ORDERHANDING", "SYSID=" & myH1.ToString, myDad)
                                    If myhand = "" Then
                                        myhand = FixNull(orditemRS.Fields("hCODE").Value)
                                    End If
                                    'get the description of the part.
                                    Dim myHandType As String
                                    ' Maps the code to DOOR, DRAW or an empty string; an empty
                                    ' string adds nothing below.
                                    myHandType = WhichHandle(FixNull(myhand))
                                    '-- determine what kinf af handing
                                    If myHandType = "DOOR" Then
                                        Dim myHanRang As String
                                        myHanRang = handsRS.Fields("sRANGEID").Value.ToString
                                        ' Uses 'NOT REQUIRED' when the handle stock has no costing
                                        ' row in the chosen range.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myH & " AND sRANGEID=" & myHanRang, myDad) = 0 Then myHanRang = CType(GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'", myDad), String)
                                        AddExplodedItem(myOrdNo, myH, myHanRang, orditemRS.Fields("sCARCASS").Value.ToString, handsRS.Fields("BOMQTY").Value.ToString, _
                                        orditemRS.Fields("ITEMID").Value.ToString, GetBOMHanding(orditemRS.Fields("sITEM").Value.ToString, myList.Items(i).SubItems(0).Text))

                                    End If
                                    If myHandType = "DRAW" Then
                                        Dim myMPQty As Integer
                                        ' Adds one to the drawer quantity when the line's stock sX
                                        ' is 600 or more; lookup failures keep the BOM quantity.
                                        myMPQty = CType(handsRS.Fields("BOMQTY").Value, Integer)
                                        Try
                                            Dim myPid As Long
                                            myPid = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & orditemRS.Fields("ITEMID").Value.ToString, myDad)
                                            If GetDouble("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & myPid.ToString, myDad) >= 600 Then
                                                myMPQty += 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                        Dim myDrwRang As String
                                        myDrwRang = handsRS.Fields("sRANGEID").Value.ToString
                                        ' Same range fallback for the drawer stock id.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myDrw & " AND sRANGEID=" & myDrwRang, myDad) = 0 Then myDrwRang = CType(GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'", myDad), String)
                                        AddExplodedItem(myOrdNo, myDrw, myDrwRang, orditemRS.Fields("sCARCASS").Value.ToString, myMPQty.ToString, _
                                        orditemRS.Fields("ITEMID").Value.ToString, GetBOMHanding(orditemRS.Fields("sITEM").Value.ToString, myList.Items(i).SubItems(0).Text))

                                    End If
                                End If
                            End If
                        End If
                        ' Closed so the next part's query can reopen the recordset.
                        handsRS.Close()

                    Next

                    orditemRS.MoveNext()
                End While
            End If
            orditemRS.Close()
        Catch ex As Exception
            ' The state checks close only recordsets still open, so the cleanup cannot fail on a
            ' closed one.
            If handsRS.State = ADODB.ObjectStateEnum.adStateOpen Then handsRS.Close()
            If orditemRS.State = ADODB.ObjectStateEnum.adStateOpen Then orditemRS.Close()
            ' Rows inserted before the failure are kept.
            cMsgBoxOK("Ok", "There was an Error Exploding the Boughtin Items. Please contact I.T. for further assistance.", "Error", False, False)
        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Every argument is spliced as text into the VALUES list; only the date and fixed strings are
    ''' quoted, so ids and quantities must be numeric text. Failures are swallowed, so callers never
    ''' learn that an insert failed.
    ''' </summary>
    Private Sub AddExplodedItem(ByVal myOrdNo As String, ByVal myStockID As String, ByVal myRangeID As String, ByVal myCarcID As String, ByVal myQty As String, ByVal myItemSYSID As String, ByVal myHand As String)
        Try
            Dim mySTR, myInserts As String
            Dim myLSTID As Long
            ' A nonzero id returned for this parent line and stock replaces the stock that would
            ' otherwise be inserted.
            myLSTID = SwapBoughtInItemOnExplode(myItemSYSID, myStockID, myDad, "")
            If myLSTID <> 0 Then
                myStockID = CType(myLSTID, String)
            End If

            ' The sixteen columns must stay in the same order as the values below. The new row is
            ' marked sEXPLODED 'True' and points to the order line through sPARENT.
            mySTR = "SYSID,sITEM,sRANGE,sCARCASS,sQTY,sLENGTH,sLIST,sUSERMOD,sUSERDATE,sORDERID,sTOTALDISC,sLINENOTES,sEXPLODED,sWIDTH,sPARENT,sHANDING"
            ' GetNewSeed supplies the row's SYSID. Str leaves a leading space before a positive
            ' user id, which the SQL accepts.
            myInserts = GetNewSeed(myDad).ToString & "," & myStockID & "," & myRangeID & "," & _
                        myCarcID & "," & _
                        myQty & ",0,0," & _
                        Str(myDad.UserId) & ",'" & _
                        Format(Now(), "MM/dd/yyyy HH:mm") & "'," & _
                        myOrdNo & ",0,'','True',0," & myItemSYSID & "," & myHand
            ' Insert first, then flag the parent. If the insert throws, the parent stays unflagged
            ' and is picked up again on the next run.
            SaveData("s3ORDERDETAIL", mySTR, myInserts)
            ' The parent is flagged after each child insert; repeating this for later children
            ' leaves the same value.
            UpdateData("s3ORDERDETAIL", "sDETEXPLODED", "'True'", "SYSID=" & myItemSYSID)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the bHANDING of the BOM row that links the given stock id to the given child, as
    ''' text of GetID's result. Exceptions from GetID propagate to the caller.
    ''' </summary>
    Private Function GetBOMHanding(ByVal myStockID As String, ByVal myChild As String) As String
        GetBOMHanding = "0"
        GetBOMHanding = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myChild, myDad).ToString
    End Function

    ''' <summary>
    ''' Timers are paused around the explosion and the refresh. ExplodeItems1 catches its own
    ''' errors, so the second PauseTimers call is reached unless the refresh throws.
    ''' </summary>
    Private Sub btnExplode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExplode.Click
        PauseTimers(False)
        Call ExplodeItems1(myOrderNo.ToString)
        ' Refreshes the detail view so the newly inserted rows appear.
        ViewFactoryOrderDetail(myOrderNo.ToString)
        PauseTimers(True)
    End Sub

    ''' <summary>
    ''' D and F give DRAW, A gives an empty string, and every other code, including an empty one,
    ''' gives DOOR. A line with no handing code therefore gets a handle row.
    ''' </summary>
    Private Function WhichHandle(ByVal myHanding As String) As String
        WhichHandle = "DOOR"
        Select Case myHanding
            Case "T"
                WhichHandle = "DOOR"
            Case "B"
                WhichHandle = "DOOR"
            Case "L"
                WhichHandle = "DOOR"
            Case "R"
                WhichHandle = "DOOR"
            Case "U"
                WhichHandle = "DOOR"
            Case "D"
                WhichHandle = "DRAW"
            Case "A"
                WhichHandle = "" 'this is for any item using with hand
            Case "F"
                WhichHandle = "DRAW"
            Case Else : WhichHandle = "DOOR"
        End Select
    End Function

    ''' <summary>
    ''' Only the tpExplode tab triggers a reload; selecting any other tab does nothing here.
    ''' </summary>
    Private Sub tcFactOrders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcFactOrders.SelectedIndexChanged
        Select Case tcFactOrders.SelectedTab.Name
            Case "tpExplode"
                GetExplodedItems(myOrderNo)
        End Select
    End Sub

End Class
