' Copies an existing sales order under a new order number, one table at a time: header, info,
' pricing, order types, then detail lines. Each step is an INSERT ... SELECT from the source rows,
' and fresh keys come from s3GBCode.GetNewSeed. A normal copy swaps in the range, carcass, door,
' drawer and worktop values typed into the form's tbCopy* boxes and copies every non-exploded
' line. A blanket-order call-off instead copies only the lines listed in arrCALLOFFITEMS, with
' their called-off quantities. A failed step adds to an error count and to rtErrors, and the later
' steps still run; the copy boxes are cleared at the end.
Imports ADODB
Imports System.Data.OleDb
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGauges
Imports DevExpress.XtraGauges.Core
Imports DevExpress.XtraPrinting

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Adds one detail line to order iNewOrdNo by copying source row iOrdDetID, replacing the stock
    ''' id and quantity and zeroing the two price columns. There is no Try here, so a failed insert
    ''' raises to the caller.
    ''' </summary>
    Private Sub CreateCollectionSetItems(ByVal iQty As Integer, ByVal iStockID As Long, ByVal iOrdDetID As Long, ByVal iNewOrdNo As String)
        Dim myOleCommand As New OleDb.OleDbCommand
        Dim myCMD As String
        ' The INSERT has no column list, so the selected values must match the physical column
        ' order of s3ORDERDETAIL position by position. The date is written month first.
        myCMD = "INSERT INTO s3ORDERDETAIL SELECT " & s3GBCode.GetNewSeed(myDad).ToString & ", " & iStockID.ToString & ", " & _
        "sRANGE, sCARCASS, sHANDLE, sDRAWER, sHANDING, sDECOREND, sDECORHAND, " & iQty.ToString & ", sLENGTH, 0, 0, " & _
        myDad.UserId.ToString & ", '" & Format(Today, "MM/dd/yyyy HH:mm") & "', " & iNewOrdNo.ToString & ", 0, sLINENOTES, null, null, null, " & _
        "sEXPLODED, sWIDTH, null, null, null, null, null, null, null, SYSCURRENCIES, sEXCHRATE, null, null, null, sITEMCODE, sIGNORELIST, " & s3GBCode.cnstVATVALUE.ToString & " FROM s3ORDERDETAIL where SYSID=" & iOrdDetID.ToString
        myOleCommand.CommandText = myCMD
        myOleCommand.Connection = myDad.myOleConnection
        myOleCommand.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' MyOrder is the SYSID of the source order. The five id arguments are concatenated straight
    ''' into SQL, so each must already be SQL text such as a number or null. Returns a summary only
    ''' for a blanket call-off and an empty string otherwise.
    ''' </summary>
    Private Function CopyOrder(ByVal MyOrder As String, ByVal MyRangeID As String, ByVal MyColID As String, ByVal myDoorHID As String, ByVal myDrawHID As String, ByVal myWtopColID As String, ByVal bBORD As Boolean) As String
        Dim myOleCommand As OleDb.OleDbCommand
        Dim iNewOrd As String
        Dim myCMD As String
        Dim iNewOrdNo As String
        Dim iNewOrdID As String
        Dim myOrderList As String = ""
        Dim iErrors As Short
        rtErrors.Text = ""

        myOleCommand = New OleDb.OleDbCommand
        myOleCommand.Connection = myDad.myOleConnection
        ' This single new number is the key every copied row points at: SYSID in s3ORDERS,
        ' sORDERID in info and detail, OrderNo in pricing and sORDID in order types.
        iNewOrdNo = s3GBCode.GetNewSOSeed(myDad).ToString
        iErrors = 0
        'Get the order no and progress
        iNewOrdID = GetID("SYSID", "s3ORDERSTATUS", "sCODE='" & "ENQ" & "'").ToString
        iNewOrd = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='" & "ENQ" & "'").ToString
        'Copy the main order table
        Dim mySql As String

        Dim rst As New ADODB.Recordset
        'Handle blanket orders
        Dim myBordRef As String = MyOrder
        ' For a call-off, the new header records the source order id as its blanket reference.
        ' Otherwise the literal null is written.
        If (Not bBORD) Then myBordRef = "null"

        ' bBORD.ToString gives 'True' or 'False', which is stored the same way as the quoted
        ' boolean literals around it.
        myCMD = "INSERT INTO s3ORDERS SELECT " & iNewOrdNo & ", CUSTID, USERID, DELID, '" & Format(Now, "MM/dd/yyyy HH:mm") & "', " & iNewOrdID & ", " & iNewOrd & ", ORDTYPE, AMENDPERIOD, SALESOUTLET, " & _
        "'" & Format(Now, "MM/dd/yyyy") & "', " & myDad.UserId.ToString & ", '" & Format(Now, "HH:mm:ss") & "', " & myBordRef & ", null, DELADDID, null, null, null, null, null, null, null, null, null,null,null,null,null,'True','False','False',null,'" & bBORD.ToString & "',null,null,null,null FROM s3ORDERS WHERE SYSID= " & MyOrder

        myOleCommand.CommandText = myCMD
        Try
            myOleCommand.ExecuteScalar()
        Catch ex As Exception
            ' A failed header insert does not stop the copy, so the info, pricing and line rows
            ' can still be written under the new number.
            iErrors += 1
            rtErrors.Text = rtErrors.Text & "Main order table error" & vbCrLf
        End Try

        Dim nOrderInfo As Long
        'Copy the Order Info
        nOrderInfo = s3GBCode.GetNewSeed(myDad)
        ' Only the range, colour, door handle, drawer handle and worktop colour are replaced. The
        ' remaining info fields are carried over from the source.
        myCMD = "INSERT INTO s3ORDERINFO SELECT " & nOrderInfo.ToString & ", sSALES, sCONTACT, sREQDELDATE, " & MyRangeID & ", " & MyColID & ", " & myDoorHID & ", " & myDrawHID & ", " & _
        "sSOURCEMASTER, sSOURCEDETAIL, sAGE, sAPPDATE, sNOTES, sBUDGET, null, " & myDad.UserId.ToString & ", '" & Format(Today, "MM/dd/yyyy") & "', " & iNewOrdNo.ToString & ", null, sCUSTREF, null, sAPPTIME, null, null, null, null, " & myWtopColID & ", null,null FROM s3ORDERINFO WHERE sORDERID= " & MyOrder
        myOleCommand.CommandText = myCMD
        Try
            myOleCommand.ExecuteScalar()
        Catch ex As Exception
            iErrors += 1
            rtErrors.Text = rtErrors.Text & "Order Info Error" & vbCrLf
        End Try


        'Copy the order pricing

        If bBORD Then
            ' A call-off does not copy the source prices. A fresh price record is created for the
            ' new order instead.
            SaveNewOrderPrice(iNewOrdNo, "")
        Else
            Dim mySav As String
            Dim myVals As String
            Dim nOrderPrice As Long
            nOrderPrice = 0
            mySav = "sysOrderPrice,OrderNo,sysInvoiceValues,NetValue,VAT,bOverrideVAT,fOverrideVAL,vPaymentOpt,iUserMod,dUserDate"
            myVals = ""

            mySql = "SELECT * FROM agORDERPRICE WHERE OrderNo=" & MyOrder
            ' A keyset cursor is opened so that RecordCount gives a real count, which the check
            ' below relies on.
            rst.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rst.RecordCount > 0 Then
                rst.MoveFirst()
                Do Until rst.EOF
                    nOrderPrice = s3GBCode.GetNewSeed(myDad)
                    Try
                        ' Null VAT and fOverrideVAL values become the literal null. vPaymentOpt is
                        ' quoted as text, and every other value is pasted in as it stands.
                        myVals = nOrderPrice.ToString & "," & iNewOrdNo & "," & rst.Fields("sysInvoiceValues").Value.ToString & "," & rst.Fields("NetValue").Value.ToString & "," & _
                        IIf(IsDBNull(rst.Fields("VAT").Value), "null", rst.Fields("VAT").Value.ToString) & "," & rst.Fields("bOverrideVAT").Value.ToString & "," & IIf(IsDBNull(rst.Fields("fOverrideVAL").Value), "null", rst.Fields("fOverrideVAL").Value.ToString) & ",'" & _
                        rst.Fields("vPaymentOpt").Value.ToString & "'," & myDad.UserId.ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'"
                        SaveData("agORDERPRICE", mySav, myVals)
                    Catch ex As Exception
                        iErrors += 1
                        rtErrors.Text = rtErrors.Text & "Order Pricing Error" & vbCrLf
                    End Try
                    rst.MoveNext()
                Loop
            Else
                ' A source order with no price rows still gets a default price record, so the new
                ' order always has one.
                SaveNewOrderPrice(iNewOrdNo, "")
            End If
            ' rst is closed here because the line loop below reopens the same object for its door,
            ' drawer and worktop lookups.
            rst.Close()
        End If

        'Copy the order types
        Dim nOrderTypes As Long
        nOrderTypes = s3GBCode.GetNewSeed(myDad)
        myCMD = "INSERT INTO s3ORDERTYPE SELECT " & nOrderTypes.ToString & ", sLEVEL1, sLEVEL2, sLEVEL3, sLEVEL4, sLEVEL5, sLEVEL6, sLEVEL7, " & iNewOrdNo.ToString & ", sReason1, sReason2 FROM s3ORDERTYPE WHERE sORDID= " & MyOrder
        myOleCommand.CommandText = myCMD
        Try
            myOleCommand.ExecuteScalar()
        Catch ex As Exception
            iErrors += 1
            rtErrors.Text = rtErrors.Text & "Order Types error" & vbCrLf
        End Try

        'Copy order items
        If Not bBORD Then
            Dim rstLine As New ADODB.Recordset
            rstLine.ActiveConnection = myDad.myConnection

            ' Joining s3ORDERINFO brings in a second SYSID, so the detail row's own id is read
            ' through the alias mSYS. Lines are copied in source SYSID order.
            mySql = "SELECT s3ORDERDETAIL.SYSID as mSYS,* from s3ORDERDETAIL inner join s3ORDERINFO on s3ORDERDETAIL.sORDERID=s3ORDERINFO.sORDERID " & _
            "WHERE s3ORDERDETAIL.sORDERID=" & MyOrder & " ORDER BY s3ORDERDETAIL.SYSID"

            ' This uses the default cursor, which may not report RecordCount, so the loop is
            ' driven by EOF alone.
            rstLine.Open(mySql, , , ADODB.LockTypeEnum.adLockUnspecified)
            Do While Not rstLine.EOF
                Dim myRange As String = ""
                Dim myWtop As String = "0"
                Dim myDoor As String = "0"
                Dim myDraw As String = "0"
                Dim myErr As String
                Dim mysysid As Long
                'get the new range and carcass from the copy stuff
                myRange = tbCopyCarc.Text
                myWtop = tbCopyRange.Text
                'get door
                mysysid = 0
                ' Looks up the door field (INFO2). If it is not set up, the door stays "0".
                ' Otherwise the line gets tbCopyDoor only when its item type matches one of the
                ' field's stock types whose bPRODLINK is False, and the first match ends the scan.
                mysysid = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO2'")
                If mysysid <> 0 Then
                    mySql = "SELECT agORDERFIELDTYPES.iPRODTYPEID, s3STOCKTYPES.sTYPECODE, agORDERFIELDTYPES.bPRODLINK " & _
                    "FROM agORDERFIELDTYPES LEFT OUTER JOIN " & _
                    "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                    mySql = mySql & "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & mysysid.ToString & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"
                    rst.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    If rst.RecordCount > 0 Then
                        rst.MoveFirst()
                        Do Until rst.EOF
                            If GetItemType(rstLine.Fields("sITEM").Value) = rst.Fields("sTYPECODE").Value Then
                                myDoor = tbCopyDoor.Text
                                Exit Do
                            End If
                            rst.MoveNext()
                        Loop
                    End If
                    rst.Close()
                End If
                'get drawer
                mysysid = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO3'")
                If mysysid <> 0 Then
                    mySql = "SELECT agORDERFIELDTYPES.iPRODTYPEID, s3STOCKTYPES.sTYPECODE, agORDERFIELDTYPES.bPRODLINK " & _
                    "FROM agORDERFIELDTYPES LEFT OUTER JOIN " & _
                    "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                    mySql = mySql & "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & mysysid.ToString & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"
                    rst.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    If rst.RecordCount > 0 Then
                        rst.MoveFirst()
                        Do Until rst.EOF
                            If GetItemType(rstLine.Fields("sITEM").Value) = rst.Fields("sTYPECODE").Value Then
                                myDraw = tbCopyDraw.Text
                                Exit Do
                            End If
                            rst.MoveNext()
                        Loop
                    End If
                    rst.Close()
                End If
                'get wtop
                mysysid = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO1'")
                If mysysid <> 0 Then
                    mySql = "SELECT agORDERFIELDTYPES.iPRODTYPEID, s3STOCKTYPES.sTYPECODE, agORDERFIELDTYPES.bPRODLINK " & _
                    "FROM agORDERFIELDTYPES LEFT OUTER JOIN " & _
                    "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                    mySql = mySql & "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & mysysid.ToString & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"
                    rst.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    If rst.RecordCount > 0 Then
                        rst.MoveFirst()
                        Do Until rst.EOF
                            If GetItemType(rstLine.Fields("sITEM").Value) = rst.Fields("sTYPECODE").Value Then
                                myRange = tbCopyWtop.Text
                                myWtop = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
                                Exit Do
                            End If
                            rst.MoveNext()
                        Loop
                    End If
                    rst.Close()
                End If
                ' Checks the item against its source range and the new carcass value. Any result
                ' other than "OK" is taken as message text: it is logged to rtErrors and the line
                ' is skipped.
                myErr = CheckRangeCarc(rstLine.Fields("sITEM").Value.ToString, rstLine.Fields("sRANGE").Value.ToString, myRange, False)
                If myErr = "OK" Then
                    myCMD = "INSERT INTO s3ORDERDETAIL SELECT " & s3GBCode.GetNewSeed(myDad).ToString & ", sITEM, " & _
                    "?, " & _
                    "?, " & _
                    "?, " & _
                    "?, " & _
                    "sHANDING, sDECOREND, sDECORHAND, sQTY, sLENGTH, 0, 0, " & _
                    myDad.UserId.ToString & ", '" & Format(Today, "MM/dd/yyyy HH:mm") & "', " & iNewOrdNo.ToString & ", 0, sLINENOTES, " & _
                    "null, null, null, sEXPLODED, sWIDTH, null, null, null, null, null, null, null, null, null, null, null, null, sITEMCODE, sIGNORELIST, " & s3GBCode.cnstVATVALUE.ToString & _
                    " FROM s3ORDERDETAIL where SYSID=" & rstLine.Fields("mSYS").Value.ToString

                    Dim myOleLineCommand As New OleDb.OleDbCommand
                    myOleLineCommand.Connection = myDad.myOleConnection
                    myOleLineCommand.CommandText = myCMD
                    ' OleDb binds parameters by position, not by name. The four ? marks take
                    ' myWtop, myRange, myDoor and myDraw, which go into sRANGE, sCARCASS, sHANDLE
                    ' and sDRAWER in that order.
                    myOleLineCommand.Parameters.AddWithValue("@pWtop", myWtop)
                    myOleLineCommand.Parameters.AddWithValue("@pRange", myRange)
                    myOleLineCommand.Parameters.AddWithValue("@pDoor", myDoor)
                    myOleLineCommand.Parameters.AddWithValue("@pDraw", myDraw)
                    Try
                        ' Exploded lines are passed over without running the insert and without
                        ' counting an error.
                        If Not s3GBCode.FixNullBool(rstLine.Fields("sEXPLODED").Value) Then myOleLineCommand.ExecuteScalar()
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("Ok", "Error Copying Item.", "Item Error", False, False)
                        iErrors += 1
                    End Try
                Else
                    rtErrors.Text = rtErrors.Text & myErr & vbCrLf
                    iErrors += 1
                End If
                rstLine.MoveNext()
            Loop
            rstLine.Close()
        Else
            ' iErrors is passed ByRef, so failures during the call-off add to the count reported
            ' below.
            CopyBlanketOrderItems(MyOrder, iNewOrdNo, iErrors)
        End If
        ' The error panel is shown only when at least one step failed. Its text was built in
        ' rtErrors along the way.
        If iErrors > 0 Then pErrors.Visible = True
        If bBORD Then
            myOrderList = "Items Called Off and added to New Order SO" & iNewOrdNo.ToString & vbCrLf & iErrors.ToString & " errors encountered."
        Else
            s3GBCode.cMsgBoxOK("Ok", "New Order No SO" & iNewOrdNo.ToString & vbCrLf & iErrors.ToString & " errors encountered. Click 'Refresh Item Prices' on the New Copied Order.", "Order Copied", False, True)
        End If

        ' Both sets of copy boxes are reset. The door and drawer boxes go back to "0", the same
        ' default the line loop starts from.
        tbRangeCopy.Text = ("")
        tbCarcCopy.Text = ("")
        tbWtopCopy.Text = ""
        tbDefDoorCopy.Text = ""
        tbDefDrawerCopy.Text = ""

        tbCopyRange.Text = ("")
        tbCopyCarc.Text = ("")
        tbCopyWtop.Text = ""
        tbCopyDoor.Text = "0"
        tbCopyDraw.Text = "0"

        Return myOrderList
    End Function
    ''' <summary>
    ''' Copies only the lines whose sEXPLODED is False or null and whose SYSID appears in
    ''' arrCALLOFFITEMS. Lines not in the array are skipped without an error.
    ''' </summary>
    Private Sub CopyBlanketOrderItems(ByVal myOrdNo As String, ByVal myNewOrdNo As String, ByRef iErrors As Short)
        Dim rst As New ADODB.Recordset
        Dim myCheckID As Long = 0
        Dim i As Integer
        Dim mySql As String = "SELECT * FROM s3ORDERDETAIL WHERE sORDERID=" & myOrdNo & " AND ISNULL(sEXPLODED,'False')='False'"
        i = 0
        rst.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rst.RecordCount > 0 Then
            rst.MoveFirst()
            Do Until rst.EOF
                myCheckID = rst.Fields("SYSID").Value
                ' The first matching array entry supplies the quantity. For an empty array,
                ' GetUpperBound(0) is -1, so the loop does not run.
                For i = 0 To arrCALLOFFITEMS.GetUpperBound(0)
                    If (myCheckID = arrCALLOFFITEMS(i).ID) Then
                        CopyItem(arrCALLOFFITEMS(i).QTY, rst.Fields("sITEM").Value.ToString, rst.Fields("sRANGE").Value.ToString, rst.Fields("sCARCASS").Value.ToString, myNewOrdNo, myCheckID, iErrors)
                        Exit For
                    End If
                Next
                rst.MoveNext()
            Loop
        End If
        rst.Close()
    End Sub
    ''' <summary>
    ''' Unlike the normal copy, this keeps the source range, carcass, handle and drawer, and only
    ''' the quantity is replaced. It is validated against the line's own range and carcass.
    ''' </summary>
    Private Sub CopyItem(ByVal myQty As Integer, ByVal myItem As String, ByVal myRange As String, ByVal myCol As String, ByVal myNewOrdNo As String, ByVal myItemID As String, ByRef iErrors As Short)
        Dim myErr As String
        myErr = CheckRangeCarc(myItem, myRange, myCol, False)
        Dim myCMD As String = ""
        If myErr = "OK" Then
            Dim myOleLineCommand As New OleDb.OleDbCommand
            ' sLIST and sTotalDisc are carried over from the source, in the positions where the
            ' normal line copy writes 0.
            myCMD = "INSERT INTO s3ORDERDETAIL SELECT " & s3GBCode.GetNewSeed(myDad).ToString & ", sITEM, " & _
            "sRANGE, sCARCASS, sHANDLE, sDRAWER, sHANDING, sDECOREND, sDECORHAND, " & myQty.ToString & ", sLENGTH, 0, sLIST, " & _
            myDad.UserId.ToString & ", '" & Format(Now, "MM/dd/yyyy HH:mm") & "', " & myNewOrdNo.ToString & ", sTotalDisc, sLINENOTES, " & _
            "null, null, null, sEXPLODED, sWIDTH, null, null, null, null, null, null, null, null, null, null, null, null, sITEMCODE, sIGNORELIST, " & s3GBCode.cnstVATVALUE.ToString & _
            " FROM s3ORDERDETAIL where SYSID=" & myItemID
            myOleLineCommand.CommandText = myCMD
            myOleLineCommand.Connection = myDad.myOleConnection
            Try
                myOleLineCommand.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Converting an Item to the New Order.", "Item Error", False, False)
                ' iErrors is ByRef, so this count reaches CopyOrder through CopyBlanketOrderItems.
                iErrors += 1
            End Try
        Else
            rtErrors.Text = rtErrors.Text & myErr & vbCrLf
            iErrors += 1
        End If
    End Sub
End Class
