' Turns made-in order lines into bought-in child lines, and checks an order before it goes live.
' ExplodeItems1 walks the order's unexploded made-in lines and reads each one's parts. It calls
' AddExplodedItem to insert child rows, plus door or drawer handle rows for stock types 2 and 3,
' and uses GetBOMHanding and WhichHandle to resolve handing. AddExplodedItem also marks the source
' line as exploded, which keeps later runs from exploding it again. CheckOrderBeforeLive runs a
' chain of checks on the order held in iOrdNo, ending with CheckCustCreditLimit, and returns the
' first failure message or an empty string.
Imports BELLEROPHON.Form
Imports System.Drawing.Printing
Imports ADODB
Imports System.Data.SqlClient
Imports BELLEROPHON.s3GBCode
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Explodes order myOrdNo by inserting bought-in rows under each made-in line. For every
    ''' unexploded made-in line it gets the line's parts list. For each part it picks one bought-in
    ''' BOM row costed in the line's range or the NOT REQUIRED range and inserts it; for stock types
    ''' 2 and 3 it also inserts the door or drawer handle. An error closes both recordsets and shows
    ''' a message, and the cursor is reset at the end in either case.
    ''' </summary>
    Private Sub ExplodeItems1(ByVal myOrdNo As String)
        Cursor.Current = Cursors.WaitCursor
        Dim intThisItem As Short
        Dim myDefRangeID As Long
        Dim rs2 As New Recordset
        Dim rs As New Recordset

        Try
            ' The order is flagged as exploded before any line is processed, and the error handler
            ' below does not clear the flag.
            UpdateData("s3ORDERS", "EXPLODED", "'True'", "SYSID=" & myOrdNo)

            ' SYSID of the range named NOT REQUIRED. A part with no costing in the line's own
            ' range can still match through this range.
            myDefRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
            Dim myParts As New ListView
            Dim myQuery As String = ""
            intThisItem = 0
            Dim myMade As Long = 0

            Dim myParentDHandle As String
            Dim myParentDDrawer As String
            ' Reads only lines whose stock is made in and whose sDETEXPLODED is null or False, so
            ' lines already flagged by AddExplodedItem are skipped on a later run.
            myQuery = "SELECT *,s3ORDERHANDING.hCODE,s3ORDERDETAIL.SYSID AS ITEMID FROM s3ORDERDETAIL " & _
                        "LEFT OUTER JOIN s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID " & _
                        "LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                        "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'True') AND (ISNULL(s3ORDERDETAIL.sDETEXPLODED, 'False')='False')"
            rs2.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If rs2.RecordCount > 0 Then
                rs2.MoveFirst()

                Do While Not rs2.EOF
                    Dim bHasNotRequired As Boolean = False
                    ' CHECK FOR DOOR HANDLE AND DRAWER HANDLE
                    myParentDHandle = FixNullInt(rs2.Fields("sHANDLE").Value).ToString
                    ' Handle and drawer stock IDs come from the parent line as text. A missing
                    ' value becomes "0", which the comparisons with 0 below treat as unset.
                    myParentDDrawer = FixNullInt(rs2.Fields("sDRAWER").Value).ToString
                    ' Each list item carries the part's stock ID in SubItems(0) and a
                    ' bill-of-materials SYSID in SubItems(1); both are used below.
                    myParts = GetMyPartsWithBOMID(FixNullInt(rs2.Fields("sITEM").Value), myDad, 0)
                    ' The line's own range. The part query accepts this range or the NOT REQUIRED
                    ' one, and the scan below prefers this one.
                    myMade = FixNullInt(rs2.Fields("sRANGE").Value)
                    For intThisItem = 0 To myParts.Items.Count - 1
                        ' look up list price for part in question...
                        myQuery = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                        myQuery = myQuery & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                        myQuery = myQuery & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                        myQuery = myQuery & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                        myQuery = myQuery & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
                        myQuery = myQuery & "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, ISNULL(s3BILLOFMATERIALS.bQTY,1) AS BOMQTY, "
                        myQuery = myQuery & "ISNULL(s3BILLOFMATERIALS.bHANDING,0) AS BOMHANDING "
                        myQuery = myQuery & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
                        myQuery = myQuery & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
                        myQuery = myQuery & "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                        myQuery = myQuery & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                        myQuery = myQuery & "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
                        myQuery = myQuery & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
                        myQuery = myQuery & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                        myQuery = myQuery & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myParts.Items(intThisItem).SubItems(0).Text & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                        myQuery = myQuery & "AND (s3STOCKRANGECOSTING.sRANGEID = " & myMade.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & myDefRangeID.ToString & ")"
                        rs.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        ' Skips forward to the first row costed in the line's own range. Example:
                        ' rows with ranges 12 (NOT REQUIRED) then 7, with myMade 7, stop on the
                        ' second row.
                        Do While Not rs.EOF AndAlso FixNullInt(rs.Fields("sRANGEID").Value) <> myMade : rs.MoveNext() : Loop
                        ' If no row matched the line's range, the cursor ends at EOF and rewinds
                        ' to the first row. Because of the WHERE clause, that row can only be
                        ' costed in the NOT REQUIRED range.
                        If rs.EOF AndAlso rs.RecordCount > 0 Then rs.MoveFirst()
                        If rs.RecordCount > 0 Then
                            ' Only the selected row is used. It inserts bSTOCKID, which the WHERE
                            ' clause ties to the part code, with that row's range and BOM
                            ' quantity, the parent's carcass, and the parent line's ITEMID as
                            ' parent.
                            AddExplodedItem(myOrdNo, rs.Fields("bSTOCKID").Value.ToString, rs.Fields("sRANGEID").Value.ToString, rs2.Fields("sCARCASS").Value.ToString, rs.Fields("BOMQTY").Value.ToString, rs2.Fields("ITEMID").Value.ToString, GetBOMHanding(rs2.Fields("sITEM").Value.ToString, myParts.Items.Item(intThisItem).SubItems(0).Text))
                            ' Stock types 2 and 3 also get a handle row; other types add nothing
                            ' more for this part.
                            If FixNullInt(rs.Fields("sTYPECODE").Value) = 2 Or FixNullInt(rs.Fields("sTYPECODE").Value) = 3 Then
                                If myParentDHandle = 0 Then
                                    myParentDHandle = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                End If

                                If myParentDDrawer = 0 Then
                                    myParentDDrawer = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                End If

                                ' An unset handle or drawer first falls back to the order's
                                ' defaults, then to the other value. Example: handle 0 and drawer
                                ' 57 with no defaults gives 57 for both.
                                If myParentDHandle = 0 Then myParentDHandle = myParentDDrawer
                                If myParentDDrawer = 0 Then myParentDDrawer = myParentDHandle
                                ' If both are still zero no handle can be chosen, so no handle row
                                ' is added for this part.
                                If myParentDHandle = 0 And myParentDDrawer = 0 Then bHasNotRequired = True
                                If Not bHasNotRequired Then
                                    ' work out if door or drawer then add stock code accordingly
                                    Dim myHanding As Long
                                    ' Uses the handing of the BOM row named by SubItems(1). If
                                    ' that handing has a blank code, the parent line's hCODE is
                                    ' used instead.
                                    myHanding = GetID("bHANDING", "s3BILLOFMATERIALS", "SYSID= " & myParts.Items(intThisItem).SubItems(1).Text)
                                    Dim myWhichHandle As String
                                    Dim myHand As String
                                    myHand = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & myHanding.ToString)
                                    If myHand = "" Then myHand = FixNull(rs2.Fields("hCODE").Value)
                                    Dim sUsed As String
                                    ' WhichHandle maps the handing code to "DOOR" or "DRAW"; any
                                    ' other result adds no handle row.
                                    myWhichHandle = WhichHandle(FixNull(myHand))
                                    If myWhichHandle = "DOOR" Then
                                        sUsed = rs.Fields("sRANGEID").Value.ToString
                                        ' Keeps the part's range only if the handle stock is
                                        ' costed in it; otherwise it uses the NOT REQUIRED range
                                        ' ID.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myParentDHandle & " AND sRANGEID=" & sUsed) = 0 Then
                                            sUsed = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                                        End If

                                        AddExplodedItem(myOrdNo, myParentDHandle, sUsed, rs2.Fields("sCARCASS").Value.ToString, rs.Fields("BOMQTY").Value.ToString, rs2.Fields("ITEMID").Value.ToString, GetBOMHanding(rs2.Fields("sITEM").Value.ToString, myParts.Items.Item(intThisItem).SubItems(0).Text))
                                    End If

                                    If myWhichHandle = "DRAW" Then
                                        Dim myQty As Integer
                                        ' The drawer handle quantity is the BOM quantity, plus one
                                        ' when the parent line's stock has an sX of 600 or more.
                                        ' Example: BOMQTY 2 and sX 800 gives 3. A failure in that
                                        ' lookup is ignored and leaves the BOM quantity.
                                        myQty = CInt(rs.Fields("BOMQTY").Value)
                                        Try
                                            Dim mystock As Long
                                            mystock = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & rs2.Fields("ITEMID").Value.ToString)
                                            If GetDbl("s3STOCKSTRUCTURE", "sX", "sSTOCKID=" & mystock.ToString) >= 600 Then
                                                myQty = myQty + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                        Dim sUsedDraw As String
                                        sUsedDraw = rs.Fields("sRANGEID").Value.ToString
                                        ' Applies the same range fallback as the door branch,
                                        ' tested against the drawer handle stock.
                                        If GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myParentDDrawer & " AND sRANGEID=" & sUsedDraw) = 0 Then
                                            sUsedDraw = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                                        End If
                                        AddExplodedItem(myOrdNo, myParentDDrawer, sUsedDraw, rs2.Fields("sCARCASS").Value.ToString, myQty.ToString, rs2.Fields("ITEMID").Value.ToString, GetBOMHanding(rs2.Fields("sITEM").Value.ToString, myParts.Items.Item(intThisItem).SubItems(0).Text))
                                    End If
                                End If
                            End If
                        End If
                        ' Closed after each part so the same Recordset object can be reopened on
                        ' the next pass.
                        rs.Close()
                    Next
                    rs2.MoveNext()
                Loop
            End If
            rs2.Close()

        Catch ex As Exception
            ' At the point of failure either recordset may be closed or never opened, so each is
            ' closed only if it is open.
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            If rs2.State = ObjectStateEnum.adStateOpen Then rs2.Close()
            cMsgBoxOK("Ok", "There was an Error Exploding the Boughtin Items. Please contact I.T. for further assistance.", "Error", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the sUSE value for a handing code from agORDERITEMHANDCONV. Single quotes are
    ''' doubled so the code can sit inside the SQL literal.
    ''' </summary>
    Private Function WhichHandle(ByVal myHanding As String) As String
        Return GetText("agORDERITEMHANDCONV", "sUSE", "sHANDING='" & Replace(myHanding, "'", "''") & "'")
    End Function

    ''' <summary>
    ''' Returns, as text, the bHANDING of the BOM row whose parent is myStockID and whose child is
    ''' myChild. Both values are concatenated into the SQL as numbers.
    ''' </summary>
    Private Function GetBOMHanding(ByVal myStockID As String, ByVal myChild As String) As String
        GetBOMHanding = "0"
        Return GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID=" & myStockID & " AND bCHILD=" & myChild).ToString
    End Function

    ''' <summary>
    ''' Inserts one exploded child row into s3ORDERDETAIL under line myItemSYSID, then flags that
    ''' line as exploded. Exceptions are swallowed, so ExplodeItems1 does not see a failed insert.
    ''' </summary>
    Private Sub AddExplodedItem(ByVal myOrdNo As String, ByVal myStockID As String, ByVal myRangeID As String, ByVal myCarcID As String, ByVal myQty As String, ByVal myItemSYSID As String, ByVal myHand As String)
        Try
            Dim myFInalFileds As String
            Dim myFinalValues As String
            ' A nonzero result replaces the stock ID being inserted; zero keeps myStockID.
            Dim mySwapOut As Long = SwapBoughtInItemOnExplode(myItemSYSID, myStockID, myDad, "")
            If Not mySwapOut = 0 Then
                myStockID = CStr(mySwapOut)
            End If
            ' The field list and the value list below must stay in the same order, with 16 entries
            ' each.
            myFInalFileds = "SYSID,sITEM,sRANGE,sCARCASS,sQTY,sLENGTH,sLIST,sUSERMOD,sUSERDATE,sORDERID,sTOTALDISC,sLINENOTES,sEXPLODED,sWIDTH,sPARENT,sHANDING"
            ' New rows get a fresh SYSID from GetNewSeed, zero length, list price, discount and
            ' width, empty notes, sEXPLODED True, and the source line as sPARENT. Their zero list
            ' price does not fail CheckOrderBeforeLive, because its price check leaves out
            ' exploded rows.
            myFinalValues = GetNewSeed(myDad).ToString & "," & myStockID & "," & myRangeID & "," & myCarcID & "," & myQty & ",0,0," & Str(myDad.UserId) & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & myOrdNo & ",0,'','True',0," & myItemSYSID & "," & myHand
            SaveData("s3ORDERDETAIL", myFInalFileds, myFinalValues)
            ' This flag removes the source line from ExplodeItems1's query on later runs. It is
            ' set again for each child added.
            UpdateData("s3ORDERDETAIL", "sDETEXPLODED", "'True'", "SYSID=" & myItemSYSID)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' True only when both FOC reason codes on the order's type resolve to TOFOLL; any lookup error
    ''' returns False.
    ''' </summary>
    Private Function IsToFollow(ByVal myOrdNo As String) As Boolean
        IsToFollow = False
        Try
            Dim reason1 As String = GetID("sReason1", "s3ORDERTYPE", "sORDID=" & myOrdNo).ToString
            Dim reaso2 As String = GetID("sReason2", "s3ORDERTYPE", "sORDID=" & myOrdNo).ToString
            Dim myCode1 As String = GetText("s3ORDERFOCREASONS", "fCODE", "SYSID=" & reason1)
            Dim myCode2 As String = GetText("s3ORDERFOCREASONS", "fCODE", "SYSID=" & reaso2)
            If myCode1 = "TOFOLL" And myCode2 = "TOFOLL" Then
                IsToFollow = True
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Marks the order as cut and flags every line whose stock type has bPIECES set for worktop
    ''' ordering. It then moves the order's progress to the IBAY stage and shows that stage's
    ''' description.
    ''' </summary>
    Private Sub AutoCutOrder(ByVal myOrdNo As String)
        UpdateData("s3ORDERS", "ORDCUT", "'True'", "SYSID=" & myOrdNo)
        ' flag all cut parts on the order
        Dim myQuery As String = ""
        Dim rs As New Recordset
        myQuery = "SELECT s3ORDERDETAIL.sITEM, s3STOCKDESCRIPTION.sOURCODE, s3STOCKTYPES.sTYPECODE, s3ORDERDETAIL.SYSID "
        myQuery = myQuery & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        myQuery = myQuery & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN "
        myQuery = myQuery & "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
        ' The bPIECES test in the WHERE clause drops lines with no matching stock type, despite
        ' the outer joins.
        myQuery = myQuery & "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3STOCKTYPES.bPIECES = 'True')"
        rs.Open(myQuery, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF
                UpdateData("s3ORDERDETAIL", "sWTOPORD", "'True'", "SYSID=" & rs.Fields("SYSID").Value.ToString)
                rs.MoveNext()
            Loop
        End If
        rs.Close()
        ' Progress is stored as the SYSID of the s3ORDERPROGRESS row coded IBAY.
        Dim myIBayCode As Long = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='IBAY'")
        Dim myOrdCode As String = myIBayCode.ToString
        UpdateData("s3ORDERS", "ORDPROGRESS", myOrdCode, "SYSID=" & myOrdNo)
        txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "SYSID=" & myOrdCode)

    End Sub
    ''' <summary>
    ''' Checks the order in iOrdNo before it goes live. Each step runs only while dupErr is empty,
    ''' so the first failing check's message is returned, and an empty string means every check
    ''' passed. Later steps depend on earlier ones; for example, the customer status lookup uses the
    ''' myCustID set by the first check.
    ''' </summary>
    Private Function CheckOrderBeforeLive() As String

        Dim dupErr As String = ""
        Dim myCustID As Long = 0
        Dim myOrdLevel As Long = 0
        Dim intCount As Integer

        If dupErr = "" Then
            ' check the customer is setup
            myCustID = GetID("CUSTID", "s3ORDERS", "SYSID=" & iOrdNo)
            If myCustID = 0 Then dupErr = "there is No Customer Assigned."
        End If

        If dupErr = "" Then
            ' check the delivery address is setup
            If GetID("DELID", "s3ORDERS", "SYSID=" & iOrdNo) = 0 Or GetID("DELADDID", "s3ORDERS", "SYSID=" & iOrdNo) = 0 Then dupErr = "there is No Delivery Assigned."
        End If

        If dupErr = "" Then
            'check that the order has a sales person
            If GetID("sSALES", "s3ORDERINFO", "sORDERID=" & iOrdNo) = 0 Then dupErr = "there is No Sales Person Assigned."
        End If

        If dupErr = "" Then
            'check that the order has a default range
            If GetID("sDEFRANGE", "s3ORDERINFO", "sORDERID=" & iOrdNo) = 0 Then dupErr = "there is No Default Range Assigned."
        End If

        If dupErr = "" Then
            'check that the order has a default colour
            If GetID("sDEFCARC", "s3ORDERINFO", "sORDERID=" & iOrdNo) = 0 Then dupErr = "there is No Default Colour Assigned."
        End If

        If dupErr = "" Then
            ' check that the order has a type as opposed to a type/level as type/level is checked next for all levels to be setup
            If GetID("sORDID", "s3ORDERTYPE", "sORDID=" & iOrdNo) <> 0 Then
                If dupErr = "" Then
                    If GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then dupErr = "there is No Order Category(1) Assigned."
                End If

                If dupErr = "" Then
                    If GetID("sLEVEL2", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then dupErr = "there is No Order Type(2) Assigned."
                End If

                If dupErr = "" Then
                    If GetID("sLEVEL3", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then dupErr = "there is No Order Schedule Type(3) Assigned."
                End If

                If dupErr = "" Then
                    myOrdLevel = GetID("sLEVEL4", "s3ORDERTYPE", "sORDID=" & iOrdNo)
                    If myOrdLevel = 0 Then
                        dupErr = "there is No Order Charge Type(4) Assigned."
                    Else
                        ' An FOC charge type needs reason 1, and only then sets bLIVEFOC1.
                        If GetText("s3ORDERTYPELEVEL4", "lDESC", "SYSID=" & myOrdLevel.ToString) = "FOC" Then
                            If GetID("sREASON1", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then
                                dupErr = "there is No Order Charge Type(4) FOC Reason Assigned."
                            Else
                                bLIVEFOC1 = True
                            End If
                        End If
                    End If
                End If

                If dupErr = "" Then
                    myOrdLevel = GetID("sLEVEL5", "s3ORDERTYPE", "sORDID=" & iOrdNo)
                    If Not myOrdLevel = 0 Then
                        ' Level 5 may be empty. Only a FREE level needs reason 2, and then
                        ' bLIVEFOC2 is set.
                        If GetText("s3ORDERTYPELEVEL5", "lDESC", "SYSID=" & myOrdLevel.ToString) = "FREE" Then
                            If GetID("sREASON2", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then
                                dupErr = "there is No Order Cross Charge Type(5) FREE Reason Assigned."
                            Else
                                bLIVEFOC2 = True
                            End If
                        End If
                    End If
                End If

                If dupErr = "" Then
                    myOrdLevel = GetID("sLEVEL6", "s3ORDERTYPE", "sORDID=" & iOrdNo)
                    If myOrdLevel = 0 Then
                        dupErr = "there is No Order Type New/Additional(6) Assigned."
                    Else
                        ' An ADDITIONAL order must have LINKORDER set on s3ORDERS.
                        If GetText("s3ORDERTYPELEVEL6", "lDESC", "SYSID=" & myOrdLevel.ToString) = "ADDITIONAL" Then
                            If GetID("LINKORDER", "s3ORDERS", "SYSID=" & iOrdNo) = 0 Then
                                dupErr = "this Order must be linked to the Main Order as it is Additional."
                            End If
                        End If
                    End If
                End If

                If dupErr = "" Then
                    If GetID("sLEVEL7", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then dupErr = "there is No Order Type Full/Sundry(7) Assigned."
                End If

            Else
                dupErr = "there is No Order Type Assigned."
            End If
        End If

        If dupErr = "" Then
            ' Both counts run. If there are no lines and there are also error rows, the second
            ' message replaces the first.
            If CondRecordCount(myDad, "s3ORDERDETAIL", "sORDERID=" & iOrdNo) = 0 Then dupErr = "there are no items for this order."
            If CondRecordCount(myDad, "s3ORDERDETAILERRORS", "eORDERID=" & iOrdNo) > 0 Then dupErr = "there are still items with errors for this order."
        End If

        If dupErr = "" Then
            intCount = 0
            Dim strSQL As String
            strSQL = "SELECT ISNULL(COUNT(sLIST), 0) AS CNT "
            strSQL = strSQL & "FROM s3ORDERDETAIL "
            ' Exploded rows are left out, since AddExplodedItem writes them with a zero list
            ' price. The order number is passed as a parameter rather than concatenated.
            strSQL = strSQL & "WHERE (sORDERID = ?) AND (ISNULL(sEXPLODED, 'False') = 'False') AND (sLIST <= 0)"
            Dim myOleComm As New OleDb.OleDbCommand
            myOleComm.CommandText = strSQL
            myOleComm.Connection = myDad.myOleConnection
            myOleComm.Parameters.AddWithValue("@ORDERID", iOrdNo)
            Try
                ' If the query fails, intCount stays 0 and the check passes.
                intCount = myOleComm.ExecuteScalar
            Catch ex As Exception

            End Try
            If intCount > 0 Then dupErr = "there are 1 or more items with a 0 or minus List Price Value. Please check and Amend."
        End If

        If dupErr = "" Then
            Dim myDelAdID As Long = 0
            myDelAdID = GetID("DELADDID", "s3ORDERS", "SYSID=" & iOrdNo)
            Dim strPostCode As String = ""
            strPostCode = GetText("s3CUSTOMERADDRESSES", "POSTCODE", "SYSID=" & myDelAdID.ToString)
            If strPostCode = "" Then dupErr = "there is No Post Code for the Delivery Address."
        End If

        If dupErr = "" Then
            Dim checkVal As Double
            checkVal = GetInvoiceTot(iOrdNo)
            Dim intCkType As Long
            Dim strCkType As String
            intCkType = GetID("sLEVEL4", "s3ORDERTYPE", "sORDID=" & iOrdNo)
            strCkType = GetText("s3ORDERTYPELEVEL4", "lDESC", "SYSID=" & intCkType.ToString)
            ' INVOICE orders need a total above 0, and any other charge type needs 0 or less.
            ' Example: an FOC order totalling 12.50 fails the second test.
            If strCkType = "INVOICE" Then
                If checkVal <= 0 Then
                    dupErr = "you have No Invoice Values against the order but have specified it as an 'INVOICE' order."
                End If
            Else
                If checkVal > 0 Then
                    dupErr = "you have Invoice Values against the order but have specified it as an 'FOC' order."
                End If
            End If
        End If

        If dupErr = "" Then
            Dim phErr As String = ""
            Try
                ' If AllItemsPublished throws, phErr stays empty and the check passes; otherwise
                ' its text is appended to the message.
                phErr = AllItemsPublished()
            Catch ex As Exception

            End Try
            If phErr = "" Then
                ' all ok with new parts
            Else
                dupErr = "the following items are no longer available. " & phErr

            End If

        End If

        If dupErr = "" Then
            Dim custFlg As String
            ' A status other than cnstCustStatusOK sends an ONSTOP alert naming the user and order
            ' before the check fails.
            custFlg = GetID("STATUS", "s3CUSTOMER", "SYSID=" & myCustID.ToString).ToString
            If Not custFlg = cnstCustStatusOK Then
                Dim myCustName As String = GetText("s3CUSTOMER", "NAME", "SYSID=" & myCustID.ToString)
                GetUserForAlert("ONSTOP", myDad, myDad.lbluser.Text & " tried to convert SO" & iOrdNo & " to LIVE but the Customer '" & myCustName & "' is On Stop/On Hold.")
                dupErr = "the Customer is either On Stop/On Hold."
            End If
        End If

        If dupErr = "" Then
            ' Runs last; an empty result here means the order may go live.
            dupErr = CheckCustCreditLimit()
        End If
        CheckOrderBeforeLive = dupErr
    End Function

    ''' <summary>
    ''' Applies only to customer types with bUSECREDCHECK set. The check fails when current
    ''' uninvoiced spend plus this order's total exceeds the credit limit; reaching the limit
    ''' exactly passes. Example: spend 900, order 150.004 rounded to 150.00, and limit 1000 gives
    ''' 1050 &gt; 1000, so an EXLIMIT alert is sent and a message is returned.
    ''' </summary>
    Private Function CheckCustCreditLimit() As String
        Dim mystring As String = ""
        If GetBool("bUSECREDCHECK", "s3CUSTOMERTYPES", "CODE='" & Replace(lblCustType.Text, "'", "''") & "'", myDad) = True Then
            'the customer id
            Dim myCustNumber As Long = GetID("CUSTID", "s3ORDERS", "SYSID=" & iOrdNo)
            Dim myCustID As String = myCustNumber.ToString
            ' the customer's credit limit
            Dim myCredLimit As Double = GetDbl("s3CUSTOMER", "CREDITLIMIT", "SYSID=" & myCustID)

            ' Format followed by CDbl rounds the total to two decimals, matching how the limit is
            ' rounded in the comparison below.
            Dim myCurrOrdVal As Double = CDbl(Format(GetInvoiceTot(iOrdNo), "0.00"))
            Dim myCustName As String = GetText("s3CUSTOMER", "NAME", "SYSID=" & myCustID)
            Dim myCurrCustSpend As Double = 0
            myCurrCustSpend = GetCustSpend(myCustID, myDad)
            If myCurrCustSpend + myCurrOrdVal > CDbl(Format(myCredLimit, "0.00")) Then
                GetUserForAlert("EXLIMIT", myDad, myDad.lbluser.Text & " is trying to convert SO" & iOrdNo & " to LIVE but the Credit Limit for '" & myCustName & "' will be exceeded. Please check.")
                mystring = "the Customer's Credit Limit of " & myCredLimit.ToString & " will be exceeded. Total UnInvoiced so far is " & myCurrCustSpend.ToString & " plus this order for " & myCurrOrdVal.ToString
            End If
        End If

        Return mystring
    End Function
End Class
