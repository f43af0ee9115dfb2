' Expands an order's made-in lines into extra order-detail rows for their bought-in components
' and, where the component is of stock type 2 or 3, a handle or drawer row as well. ExplodeItems
' and ExplodeItems1 walk each unexploded made-in line, list its parts and query each part's bill
' of materials for bought-in children costed in the line's range or the NOT REQUIRED range.
' AddExplodedItem writes every new row and flags the source line as exploded, so a later run skips
' it. GetBOMHanding and WhichHandle choose the handing code and whether a handle or a drawer is
' added. The two explode routines differ only in how parts are listed and where the handing is
' read from.
Imports ADODB
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs against the connection held by myDad; myOrdNo is joined straight into the SQL text, so
    ''' it must be a bare numeric order SYSID.
    ''' </summary>
    Private Sub ExplodeItems(ByVal myOrdNo As String)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim myConfID As Long
        Dim rs As New Recordset
        Dim rs2 As New Recordset
        Try
            ' The order is flagged as exploded before any line is processed, so the flag stays set
            ' even if a later step fails and the error message is shown.
            UpdateData("s3ORDERS", "EXPLODED", "'True'", "SYSID=" & myOrdNo)
            ' The SYSID of the range named NOT REQUIRED is the fallback range: a component costed
            ' only in that range is still accepted by the per-part query.
            myConfID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
            Dim i As Short, myL As New System.Windows.Forms.ListBox
            Dim myI As Long
            Dim mySql As String = ""
            i = 0
            myI = 0
            ' Selects only this order's lines whose stock is made in and whose sDETEXPLODED is
            ' False or null; AddExplodedItem sets that flag, which keeps a second run from adding
            ' the same children again.
            mySql = "SELECT *,s3ORDERHANDING.hCODE,s3ORDERDETAIL.SYSID AS ITEMID FROM s3ORDERDETAIL LEFT OUTER JOIN s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID "
            mySql &= "LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID "
            mySql &= "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'True') "
            mySql &= "AND (ISNULL(s3ORDERDETAIL.sDETEXPLODED, 'False')='False')"
            ' Cursor type 1 is an ADO keyset cursor, which gives a usable RecordCount; the test
            ' below depends on it.
            rs.Open(mySql, myDad.myConnection, 1, -1)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                Do While rs.EOF = False
                    Dim myInvalidRecord As Boolean = False
                    Dim myHandle As String, myDrawer As String
                    ' Null handle and drawer IDs become 0 and are held as strings, so the later "=
                    ' 0" tests rely on VB's implicit string-to-number conversion.
                    myHandle = s3GBCode.FixNullInt(rs.Fields("sHANDLE").Value).ToString
                    myDrawer = s3GBCode.FixNullInt(rs.Fields("sDRAWER").Value).ToString
                    ' GetMyParts returns the parts of the line's stock item as ListBox entries;
                    ' each entry's text is used as a bSTOCKID in the BOM query.
                    myL = s3GBCode.GetMyParts(s3GBCode.FixNullInt(rs.Fields("sITEM").Value), myDad)
                    ' The line's own range; the BOM row costed in this range is preferred over the
                    ' NOT REQUIRED row.
                    myI = s3GBCode.FixNullInt(rs.Fields("sRANGE").Value)
                    For i = 0 To myL.Items.Count - 1
                        ' Finds BOM rows under this part whose child is not made in, along with
                        ' the child's stock type code, range costing and BOM quantity; a null bQTY
                        ' counts as 1.
                        mySql = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                        mySql &= "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                        mySql &= "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                        mySql &= "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                        mySql &= "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
                        mySql &= "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, ISNULL(s3BILLOFMATERIALS.bQTY,1) AS BOMQTY, "
                        mySql &= "ISNULL(s3BILLOFMATERIALS.bHANDING,0) AS BOMHANDING "
                        mySql &= "FROM s3STOCKTYPES RIGHT OUTER JOIN "
                        mySql &= "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
                        mySql &= "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                        mySql &= "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                        mySql &= "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
                        mySql &= "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
                        mySql &= "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                        mySql &= "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myL.Items(i).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                        mySql &= "AND (s3STOCKRANGECOSTING.sRANGEID = " & myI.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & myConfID.ToString & ")"
                        rs2.Open(mySql, myDad.myConnection, 1, -1)
                        ' Skips rows until one is costed in the line's range. With rows ranged
                        ' [NOT REQUIRED, 12] and line range 12, it stops on the second row.
                        Do While Not rs2.EOF AndAlso s3GBCode.FixNullInt(rs2.Fields("sRANGEID").Value) <> myI : rs2.MoveNext() : Loop
                        ' If no row matched the line's range, the cursor goes back to the first
                        ' row, which must then be a NOT REQUIRED row. For example, rows [NOT
                        ' REQUIRED] alone run to EOF and are rewound to that row.
                        If rs2.EOF AndAlso rs2.RecordCount > 0 Then rs2.MoveFirst()
                        ' At most one BOM row per part is used: the row the cursor now sits on.
                        If rs2.RecordCount > 0 Then
                            ' The row written is rs2's bSTOCKID, which equals the current part
                            ' from the list, not the child; its parent is the source line and its
                            ' quantity is the BOM quantity.
                            AddExplodedItem(myOrdNo, rs2.Fields("bSTOCKID").Value.ToString, rs2.Fields("sRANGEID").Value.ToString, rs.Fields("sCARCASS").Value.ToString, rs2.Fields("BOMQTY").Value.ToString, rs.Fields("ITEMID").Value.ToString, GetBOMHanding(rs.Fields("sITEM").Value.ToString, myL.Items(i).ToString))
                            ' Stock type codes 2 and 3 are the only ones that also get a handle or
                            ' drawer row.
                            If s3GBCode.FixNullInt(rs2.Fields("sTYPECODE").Value) = 2 Or s3GBCode.FixNullInt(rs2.Fields("sTYPECODE").Value) = 3 Then
                                ' A zero handle or drawer on the line falls back to the order's
                                ' default from s3ORDERINFO. Because myHandle and myDrawer persist
                                ' for the rest of this line's loop, a resolved value carries over
                                ' to later parts.
                                If myHandle = 0 Then myHandle = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                If myDrawer = 0 Then myDrawer = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                ' When only one of the two is known, it is copied to the other.
                                ' For example, handle 0 and drawer 45 give 45 for both.
                                If myHandle = 0 Then myHandle = myDrawer
                                If myDrawer = 0 Then myDrawer = myHandle
                                ' With neither value found, no handle or drawer is added for this
                                ' line's later parts either, because myInvalidRecord is never
                                ' reset inside the part loop.
                                If myHandle = 0 And myDrawer = 0 Then myInvalidRecord = True
                                If myInvalidRecord = False Then
                                    ' First: find our handling
                                    Dim myBOMHand As Long = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID= " & rs.Fields("sITEM").Value.ToString & " AND bCHILD=" & rs2.Fields("bCHILD").Value.ToString)
                                    ' The handing code comes from the BOM row linking the line's
                                    ' item to this child. If that is missing, the line's own
                                    ' handing code is used.
                                    Dim myHand As String = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & myBOMHand.ToString)
                                    If myHand = "" Then myHand = s3GBCode.FixNull(rs.Fields("hCODE").Value)
                                    ' Second: find out if handle or draw
                                    Dim myWhichHand As String = WhichHandle(s3GBCode.FixNull(myHand))
                                    ' DOOR adds the handle stock, DRAW adds the drawer stock, and
                                    ' an empty result ("A") adds neither.
                                    If myWhichHand = "DOOR" Then
                                        ' Do a handle   
                                        Dim myRangeID As String = rs2.Fields("sRANGEID").Value.ToString
                                        ' If the handle has no costing in the component's range,
                                        ' the NOT REQUIRED range is used so the added row still
                                        ' has a range.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myHandle & " AND sRANGEID=" & myRangeID) = 0 Then myRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                                        AddExplodedItem(myOrdNo, myHandle, myRangeID, rs.Fields("sCARCASS").Value.ToString, rs2.Fields("BOMQTY").Value.ToString, rs.Fields("ITEMID").Value.ToString, GetBOMHanding(rs.Fields("sITEM").Value.ToString, myL.Items(i).ToString))
                                    End If
                                    If myWhichHand = "DRAW" Then
                                        ' get qty of drawers
                                        Dim myQty As Integer
                                        ' The drawer count starts from the BOM quantity of the
                                        ' selected row.
                                        myQty = rs2.Fields("BOMQTY").Value
                                        ' One extra drawer is added when the source line's stock
                                        ' structure has sX of 600 or more. For example, BOMQTY 2
                                        ' with sX 600 gives 3, and with sX 599 it stays 2. Lookup
                                        ' errors are swallowed and the count is left unchanged.
                                        Try
                                            Dim myitem As Long = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & rs.Fields("ITEMID").Value.ToString)
                                            If GetDbl("s3STOCKSTRUCTURE", "sX", "sSTOCKID=" & myitem.ToString) >= 600 Then
                                                myQty = myQty + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                        ' Do a drawer
                                        Dim myRangeID As String = rs2.Fields("sRANGEID").Value.ToString
                                        ' This uses the same range fallback as the handle branch,
                                        ' checked against the drawer's stock ID.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myDrawer & " AND sRANGEID=" & myRangeID) = 0 Then myRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                                        AddExplodedItem(myOrdNo, myDrawer, myRangeID, rs.Fields("sCARCASS").Value.ToString, myQty.ToString, rs.Fields("ITEMID").Value.ToString, GetBOMHanding(rs.Fields("sITEM").Value.ToString, myL.Items(i).ToString))
                                    End If
                                End If ' Valid Record
                            End If
                        End If
                        ' rs2 is reused for every part, so it must be closed before the next Open.
                        rs2.Close()

                    Next
                    ' Advances to the next made-in line; its handle, drawer and invalid flag are
                    ' reinitialised at the top of the loop.
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        Catch ex As Exception
            ' Any failure stops all remaining lines and shows one generic message. Rows already
            ' added stay in place.
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Exploding the Boughtin Items. Please contact I.T. for further assistance.", "Error", False, False)
        Finally
            ' Closes whichever recordset was left open when an exception interrupted the loops; a
            ' state check stops a second Close.
            If rs2.State <> ObjectStateEnum.adStateClosed Then rs2.Close()
            If rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
        End Try
        ' The cursor is reset after the Try, so it also runs when an error was caught.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Works like ExplodeItems, except that parts come from a ListView of part ID and BOM row ID.
    ''' The handing lookup reads the BOM row directly by its SYSID.
    ''' </summary>
    Private Sub ExplodeItems1(ByVal myOrdNo As String)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim myConfID As Long
        Dim rs As New Recordset
        Dim rs2 As New Recordset
        Try
            UpdateData("s3ORDERS", "EXPLODED", "'True'", "SYSID=" & myOrdNo)
            myConfID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
            ' Each ListView item carries the part stock ID in SubItems(0) and a BOM SYSID in
            ' SubItems(1).
            Dim i As Short, myL As New System.Windows.Forms.ListView
            Dim myI As Long
            Dim mySql As String = ""
            i = 0
            myI = 0
            mySql = "SELECT *,s3ORDERHANDING.hCODE,s3ORDERDETAIL.SYSID AS ITEMID FROM s3ORDERDETAIL LEFT OUTER JOIN s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID "
            mySql &= "LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID "
            mySql &= "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'True') "
            mySql &= "AND (ISNULL(s3ORDERDETAIL.sDETEXPLODED, 'False')='False')"
            rs.Open(mySql, myDad.myConnection, 1, -1)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                Do While rs.EOF = False
                    Dim myInvalidRecord As Boolean = False
                    Dim myHandle As String, myDrawer As String
                    myHandle = s3GBCode.FixNullInt(rs.Fields("sHANDLE").Value).ToString
                    myDrawer = s3GBCode.FixNullInt(rs.Fields("sDRAWER").Value).ToString
                    ' The 0 argument is passed through to GetMyPartsWithBOMID unchanged.
                    myL = s3GBCode.GetMyPartsWithBOMID(s3GBCode.FixNullInt(rs.Fields("sITEM").Value), myDad, 0)
                    myI = s3GBCode.FixNullInt(rs.Fields("sRANGE").Value)
                    For i = 0 To myL.Items.Count - 1
                        mySql = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                        mySql &= "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                        mySql &= "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                        mySql &= "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                        mySql &= "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
                        mySql &= "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, ISNULL(s3BILLOFMATERIALS.bQTY,1) AS BOMQTY, "
                        mySql &= "ISNULL(s3BILLOFMATERIALS.bHANDING,0) AS BOMHANDING "
                        mySql &= "FROM s3STOCKTYPES RIGHT OUTER JOIN "
                        mySql &= "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
                        mySql &= "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                        mySql &= "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                        mySql &= "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
                        mySql &= "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
                        mySql &= "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                        ' SubItems(0), the part ID, takes the place of the ListBox text in the BOM
                        ' query and in GetBOMHanding.
                        mySql &= "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myL.Items(i).SubItems(0).Text & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                        mySql &= "AND (s3STOCKRANGECOSTING.sRANGEID = " & myI.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & myConfID.ToString & ")"
                        rs2.Open(mySql, myDad.myConnection, 1, -1)
                        Do While Not rs2.EOF AndAlso s3GBCode.FixNullInt(rs2.Fields("sRANGEID").Value) <> myI : rs2.MoveNext() : Loop
                        If rs2.EOF AndAlso rs2.RecordCount > 0 Then rs2.MoveFirst()
                        If rs2.RecordCount > 0 Then
                            AddExplodedItem(myOrdNo, rs2.Fields("bSTOCKID").Value.ToString, rs2.Fields("sRANGEID").Value.ToString, rs.Fields("sCARCASS").Value.ToString, rs2.Fields("BOMQTY").Value.ToString, rs.Fields("ITEMID").Value.ToString, GetBOMHanding(rs.Fields("sITEM").Value.ToString, myL.Items(i).SubItems(0).Text))
                            If s3GBCode.FixNullInt(rs2.Fields("sTYPECODE").Value) = 2 Or s3GBCode.FixNullInt(rs2.Fields("sTYPECODE").Value) = 3 Then
                                If myHandle = 0 Then myHandle = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                If myDrawer = 0 Then myDrawer = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                If myHandle = 0 Then myHandle = myDrawer
                                If myDrawer = 0 Then myDrawer = myHandle
                                If myHandle = 0 And myDrawer = 0 Then myInvalidRecord = True
                                ' The handing lookup just below reads bHANDING from the BOM row
                                ' whose SYSID is in SubItems(1), rather than matching by stock and
                                ' child as ExplodeItems does.
                                If myInvalidRecord = False Then
                                    ' First: find our handling
                                    Dim myBOMHand As Long = GetID("bHANDING", "s3BILLOFMATERIALS", "SYSID= " & myL.Items(i).SubItems(1).Text)
                                    Dim myHand As String = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & myBOMHand.ToString)
                                    If myHand = "" Then myHand = s3GBCode.FixNull(rs.Fields("hCODE").Value)
                                    ' Second: find out if handle or draw
                                    Dim myWhichHand As String = WhichHandle(s3GBCode.FixNull(myHand))
                                    If myWhichHand = "DOOR" Then
                                        ' Do a handle
                                        Dim myRangeID As String = rs2.Fields("sRANGEID").Value.ToString
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myHandle & " AND sRANGEID=" & myRangeID) = 0 Then myRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                                        AddExplodedItem(myOrdNo, myHandle, myRangeID, rs.Fields("sCARCASS").Value.ToString, rs2.Fields("BOMQTY").Value.ToString, rs.Fields("ITEMID").Value.ToString, GetBOMHanding(rs.Fields("sITEM").Value.ToString, myL.Items(i).SubItems(0).Text))
                                    End If
                                    If myWhichHand = "DRAW" Then
                                        ' get qty of drawers
                                        Dim myQty As Integer
                                        myQty = rs2.Fields("BOMQTY").Value
                                        Try
                                            Dim myitem As Long = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & rs.Fields("ITEMID").Value.ToString)
                                            If GetDbl("s3STOCKSTRUCTURE", "sX", "sSTOCKID=" & myitem.ToString) >= 600 Then
                                                myQty = myQty + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                        ' Do a drawer
                                        Dim myRangeID As String = rs2.Fields("sRANGEID").Value.ToString
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myDrawer & " AND sRANGEID=" & myRangeID) = 0 Then myRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                                        AddExplodedItem(myOrdNo, myDrawer, myRangeID, rs.Fields("sCARCASS").Value.ToString, myQty.ToString, rs.Fields("ITEMID").Value.ToString, GetBOMHanding(rs.Fields("sITEM").Value.ToString, myL.Items(i).SubItems(0).Text))
                                    End If
                                End If ' Valid Record
                            End If
                        End If
                        rs2.Close()

                    Next
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Exploding the Boughtin Items. Please contact I.T. for further assistance.", "Error", False, False)
        Finally
            If rs2.State <> ObjectStateEnum.adStateClosed Then rs2.Close()
            If rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
        End Try
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns the bHANDING of the BOM row linking myStockID to myChild, as text; the result of
    ''' GetID replaces the initial "0".
    ''' </summary>
    Private Function GetBOMHanding(ByVal myStockID As String, ByVal myChild As String) As String
        Dim myHand As String = "0"
        myHand = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myChild).ToString
        Return myHand
    End Function


    ''' <summary>
    ''' All arguments are already SQL-ready text. myItemSYSID is the source line's SYSID and is
    ''' stored as the new row's sPARENT.
    ''' </summary>
    Private Sub AddExplodedItem(ByVal myOrdNo As String, ByVal myStockID As String, ByVal myRangeID As String, ByVal myCarcID As String, ByVal myQty As String, ByVal myItemSYSID As String, ByVal myHand As String)
        Try
            Dim myCols As String, myRows As String
            ' A non-zero result from SwapBoughtInItemOnExplode replaces the stock ID written to
            ' the new row; 0 keeps the original.
            Dim myNewSysID As Long = s3GBCode.SwapBoughtInItemOnExplode(myItemSYSID, myStockID, myDad, "")
            If myNewSysID = 0 Then
            Else
                myStockID = myNewSysID
            End If
            myCols = "SYSID,sITEM,sRANGE,sCARCASS,sQTY,sLENGTH,sLIST,sUSERMOD,sUSERDATE,sORDERID,sTOTALDISC,sLINENOTES,sEXPLODED,sWIDTH,sPARENT,sHANDING"
            ' Values match myCols in order: new seed SYSID, item, range, carcass, quantity, zero
            ' length and list, user, timestamp formatted MM/dd/yyyy HH:mm, order, zero discount,
            ' empty notes, exploded True, zero width, parent line, handing.
            myRows = s3GBCode.GetNewSeed(myDad).ToString & "," & myStockID & "," & myRangeID & "," & myCarcID & "," & myQty & ",0,0," & Str(myDad.UserId) & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & myOrdNo & ",0,'','True',0," & myItemSYSID & "," & myHand
            SaveData("s3ORDERDETAIL", myCols, myRows)
            ' Flags the source line so the made-in query skips it next time. Each added row sets
            ' the flag again, which has no further effect.
            UpdateData("s3ORDERDETAIL", "sDETEXPLODED", "'True'", "SYSID=" & myItemSYSID)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Maps a handing code to the kind of fitting to add.
    ''' </summary>
    Private Function WhichHandle(ByVal myHanding As String) As String
        Dim myReturn As String = "DOOR"
        ' T, B, L, R and U map to DOOR; D and F map to DRAW.
        Select Case myHanding
            Case "T"
                myReturn = "DOOR"
            Case "B"
                myReturn = "DOOR"
            Case "L"
                myReturn = "DOOR"
            Case "R"
                myReturn = "DOOR"
            Case "U"
                myReturn = "DOOR"
            Case "D"
                myReturn = "DRAW"
            ' A returns an empty string, so neither the handle nor the drawer branch runs.
            Case "A"
                myReturn = ""
            Case "F"
                myReturn = "DRAW"
            ' Any other code, including an empty one, is treated as a door.
            Case Else
                myReturn = "DOOR"
        End Select
        Return myReturn
    End Function

End Class
