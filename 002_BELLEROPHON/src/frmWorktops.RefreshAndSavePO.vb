' Loads order lines that are not yet on a worktop order into a list, and turns a prepared list
' into a purchase order. RefreshList runs an ADO query over orders in the chosen date range and
' adds one lvData row per unit of quantity; the service checkbox switches to a query without the
' order-type filter. Button2 checks the requested delivery date and lvTopList, then after
' confirmation SavePO reserves a PO number through GetNewPOSeed, writes one s3POMAIN header and
' one s3POLINE row per lvTopList item. Reads go through myDad.myConnection as ADO recordsets,
' while writes go through myDad.myOleConnection as OleDb commands.
Imports ADODB
Imports System.Data.OleDb
Partial Public Class frmWorktops
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds lvData on every call. The list is cleared first, so rows never pile up across
    ''' refreshes, and the wait cursor stays on until the query and fill have finished or failed.
    ''' </summary>
    Private Sub RefreshList()
        Dim sSQL As String
        Dim my_RECSET As Recordset
        Dim myEntry As ListViewItem
        lvData.Items.Clear()
        Me.Cursor = Cursors.WaitCursor

        ' Default query. It returns lines with a positive length, stock type code 14, an action
        ' date between the two pickers, a live order whose progress is at least cnstAMENDOVER and
        ' below cnstINBAY, the default supplier, order type level cnstNORMAL, and sWTOPORD null or
        ' 'False'. Dates go in as MM/dd/yyyy text. The correlated subquery iORD counts lines that
        ' share the row's carcass colour. ORDER BY iORD DESC therefore puts the most common
        ' colours first, then sorts by colour id, our code and supplier code, with the longest
        ' length first.
        sSQL = "SELECT (SELECT COUNT(sCARCASS) FROM " & _
                        " s3ORDERDETAIL INNER JOIN " & _
                        "s3ORDERINFO on s3ORDERDETAIL.sORDERID= s3ORDERINFO.sORDERID where " & _
                        " sCARCASS=a.sCARCASS AND (s3ORDERTYPE.sLEVEL3 = " & s3GBCode.cnstNORMAL & ") AND (a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
                        " (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & _
                         Format(Me.dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER & ") AND " & _
                        " (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & ") AND (s3STOCKSUPPS.sDEFAULT = 1)) as iORD, ISNULL(s3ORDERHANDING.hCODE, 'X') AS EDGE, s3ORDERTYPE.sLEVEL3, s3ORDERINFO.sACTDATE, a.SYSID AS mySYS, " & _
                        " a.sQTY, a.sLENGTH, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3ORDERS.ORDSTATUS," & _
                        " s3ORDERS.ORDPROGRESS, a.sITEM, s3COLOURS.SYSID AS COLID, a.sORDERID, " & _
                        " s3COLOURS.cNAME AS Expr1, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.SYSID, a.sWTOPORD" & _
                        " FROM  s3ORDERDETAIL a LEFT OUTER JOIN " & _
                            "s3ORDERHANDING ON a.sHANDING = s3ORDERHANDING.SYSID INNER JOIN " & _
                          "s3ORDERINFO ON a.sORDERID = s3ORDERINFO.sORDERID INNER JOIN " & _
                          "s3STOCKDESCRIPTION ON a.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                          "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN " & _
                          "s3COLOURS ON a.sCARCASS = s3COLOURS.SYSID INNER JOIN " & _
                          "s3ORDERS ON a.sORDERID = s3ORDERS.SYSID INNER JOIN " & _
                          "s3STOCKCOLMATMATCHES ON a.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN " & _
                          "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
                          " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN " & _
                          "s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " & _
                          " a.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN " & _
                          "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
                          " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN " & _
                          "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
                          " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN " & _
                          "s3ORDERTYPE ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID" & _
                          " WHERE (s3ORDERTYPE.sLEVEL3 = " & s3GBCode.cnstNORMAL & ") AND (a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
                        " (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & _
                         Format(Me.dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER & ") AND " & _
                        " (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & " AND s3ORDERS.ORDPROGRESS < " & s3GBCode.cnstINBAY & ") AND (s3STOCKSUPPS.sDEFAULT = 1) AND ISNULL((a.sWTOPORD),'False')='False' ORDER BY iORD DESC, COLID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSUPPLIERS.sSUPPCODE, sLENGTH DESC"


        ' Ticking the service box replaces the query with one that is the same except that the
        ' sLEVEL3 = cnstNORMAL test is gone from both the outer WHERE and the iORD subquery, so
        ' lines of every order type level appear.
        If Me.cbService.Checked = True Then
            sSQL = "SELECT (SELECT COUNT(sCARCASS) FROM " & _
                            " s3ORDERDETAIL INNER JOIN " & _
                            "s3ORDERINFO on s3ORDERDETAIL.sORDERID= s3ORDERINFO.sORDERID where " & _
                            " sCARCASS=a.sCARCASS AND (a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
                            " (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & _
                             Format(Me.dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER & ") AND " & _
                            " (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & ") AND (s3STOCKSUPPS.sDEFAULT = 1)) as iORD, ISNULL(s3ORDERHANDING.hCODE, 'X') AS EDGE, s3ORDERTYPE.sLEVEL3, s3ORDERINFO.sACTDATE, a.SYSID AS mySYS, " & _
                            " a.sQTY, a.sLENGTH, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3ORDERS.ORDSTATUS," & _
                            " s3ORDERS.ORDPROGRESS, a.sITEM, s3COLOURS.SYSID AS COLID, a.sORDERID, " & _
                            " s3COLOURS.cNAME AS Expr1, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.SYSID, a.sWTOPORD" & _
                            " FROM  s3ORDERDETAIL a LEFT OUTER JOIN " & _
                                "s3ORDERHANDING ON a.sHANDING = s3ORDERHANDING.SYSID INNER JOIN " & _
                              "s3ORDERINFO ON a.sORDERID = s3ORDERINFO.sORDERID INNER JOIN " & _
                              "s3STOCKDESCRIPTION ON a.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                              "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN " & _
                              "s3COLOURS ON a.sCARCASS = s3COLOURS.SYSID INNER JOIN " & _
                              "s3ORDERS ON a.sORDERID = s3ORDERS.SYSID INNER JOIN " & _
                              "s3STOCKCOLMATMATCHES ON a.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN " & _
                              "s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
                              " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN " & _
                              "s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " & _
                              " a.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN " & _
                              "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
                              " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN " & _
                              "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
                              " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN " & _
                              "s3ORDERTYPE ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID" & _
                              " WHERE (a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
                            " (s3ORDERINFO.sACTDATE >= '" & Format(Me.dtFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & _
                             Format(Me.dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER & ") AND " & _
                            " (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & " AND s3ORDERS.ORDPROGRESS < " & s3GBCode.cnstINBAY & ") AND (s3STOCKSUPPS.sDEFAULT = 1) AND ISNULL((a.sWTOPORD),'False')='False' ORDER BY iORD DESC, COLID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSUPPLIERS.sSUPPCODE, sLENGTH DESC"
        End If
        my_RECSET = New Recordset
        ' The recordset uses the main form's ADO connection, not the OleDb connection that SavePO
        ' writes through.
        my_RECSET.ActiveConnection = myDad.myConnection
        Try
            my_RECSET.Open(sSQL)
            my_RECSET.MoveFirst()

            Do While Not my_RECSET.EOF
                Dim i As Short
                Dim myQTY As Short = my_RECSET.Fields("sQTY").Value
                ' A line with quantity n becomes n identical rows, one per piece. For example,
                ' sQTY 3 with sLENGTH 2400 adds three rows reading 2400, and a quantity of 0 or
                ' less adds none. All copies share Name = the line's SYSID, which ties them back
                ' to one order detail row.
                For i = 1 To myQTY
                    myEntry = New ListViewItem(my_RECSET.Fields("sLENGTH").Value.ToString)
                    myEntry.Name = my_RECSET.Fields("mySYS").Value.ToString
                    ' Lets each sub-item carry its own font and colours instead of inheriting the
                    ' row's style.
                    myEntry.UseItemStyleForSubItems = False
                    ' Sub-items are fixed in this order: 1 colour name, 2 order id, 3 colour
                    ' value, 4 our code, 5 supplier code, 6 item, 7 colour id, 8 edge code. The
                    ' edge code is 'X' when the line has no handing row. Any code that reads these
                    ' rows by index depends on this order.
                    myEntry.SubItems.Add(my_RECSET.Fields("cNAME").Value.ToString)
                    myEntry.SubItems.Add(my_RECSET.Fields("sORDERID").Value.ToString)
                    myEntry.SubItems.Add(my_RECSET.Fields("cCOLOR").Value.ToString)
                    myEntry.SubItems.Add(my_RECSET.Fields("sOURCODE").Value.ToString)
                    myEntry.SubItems.Add(my_RECSET.Fields("sSUPPCODE").Value.ToString)
                    myEntry.SubItems.Add(my_RECSET.Fields("sITEM").Value.ToString)
                    myEntry.SubItems.Add(my_RECSET.Fields("COLID").Value.ToString)
                    myEntry.SubItems.Add(my_RECSET.Fields("EDGE").Value.ToString)
                    lvData.Items.Add(myEntry)
                Next i
                my_RECSET.MoveNext()
            Loop
            my_RECSET.Close()
        Catch ex As Exception
            ' Close is called only when the state flags show the recordset open. The failure may
            ' have come from Open itself, and closing a closed recordset would raise a second
            ' error inside the handler.
            If (my_RECSET.State And ObjectStateEnum.adStateOpen) <> 0 Then my_RECSET.Close()
            s3GBCode.cMsgBoxOK("Ok", "Error Loading Worktops.", "Error", False, False)
        End Try
        ' Reached both after a normal fill and after a caught error, so the wait cursor is reset
        ' in either case.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reloads the worktop list with the current date range and service setting.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RefreshList()
    End Sub
    Private Sub tbLength_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbWaste.KeyPress, tbLength.KeyPress, tbKeep.KeyPress
        ' Only digits and Backspace are kept. Every other key is replaced by Chr(0) so the box
        ' ignores it. The same handler serves tbWaste, tbLength and tbKeep.
        If (Asc(e.KeyChar) > 46 And Asc(e.KeyChar) < 58) Or Asc(e.KeyChar) = 8 Then
            ' Digits are codes 48 to 57, but the test above starts at 47, which is '/', so this
            ' line removes it; code 8 is Backspace.
            If e.KeyChar = "/" Then e.KeyChar = Chr(0)
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Returns the next purchase order number from the identity of s3POSEED. On failure it shows a
    ''' message and returns 0, and the caller then stops.
    ''' </summary>
    Private Function GetNewPOSeed(ByRef myMain As frmBellerophon) As Long
        Dim my_CMD, myDelCMD As OleDb.OleDbCommand
        Dim myPOID As Integer
        Dim myTime, myDate As String
        Try
            myPOID = 0
            myTime = Format(Now, "HH:mm")
            myDate = Format(Now, "MM/dd/yyyy")
            ' The insert writes the current date and time only to create a new identity row, whose
            ' identity value becomes the PO number.
            my_CMD = New OleDb.OleDbCommand("INSERT INTO s3POSEED (pIDDate,pIDTime) VALUES ('" & myDate & "','" & myTime & "')", myMain.myOleConnection)
            ' @@IDENTITY gives the last identity value made in this connection's session. The
            ' select must therefore run after the insert and on the same myOleConnection.
            myDelCMD = New OleDb.OleDbCommand("SELECT @@IDENTITY from s3POSEED", myMain.myOleConnection)
            my_CMD.ExecuteScalar()
            myPOID = myDelCMD.ExecuteScalar
            ' Deletes the row just before the new one, so the table does not grow. For example, a
            ' new identity of 1205 deletes row 1204. If that row is already gone, the delete
            ' matches nothing and raises no error.
            myDelCMD = New OleDb.OleDbCommand("DELETE FROM s3POSEED where pPOSEED=" & (myPOID - 1).ToString, myMain.myOleConnection)
            myDelCMD.ExecuteScalar()
            ' The Integer identity is widened to the Long return type.
            Return myPOID
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Generating Purchase Order No.", "Error", False, False)
        End Try
    End Function
    ''' <summary>
    ''' Gets a customer's delivery address id, which is the SYSID of its first head-office address
    ''' row. Returns "0" when the customer has no such row.
    ''' </summary>
    Private Function GetSigma3DelID(ByVal myCustID As String) As String
        Dim sGetDelSQL As String
        sGetDelSQL = ""
        Dim my_RECSET As Recordset
        Dim myADDID As Long
        my_RECSET = New Recordset
        myADDID = 0
        sGetDelSQL = "SELECT TOP 1 * FROM s3CUSTOMERADDRESSES WHERE (CUSTOMERID = " & myCustID & ") AND (HEADOFFICE = 'Y')"
        ' A keyset cursor makes RecordCount hold the real row count. A forward-only cursor would
        ' report -1, and the check below would never read the field.
        my_RECSET.Open(sGetDelSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If my_RECSET.RecordCount > 0 Then
            myADDID = my_RECSET.Fields("SYSID").Value
        End If
        my_RECSET.Close()
        ' SavePO puts this text unquoted into pDELADDID, so it has to be a bare number.
        Return myADDID.ToString
    End Function
    ''' <summary>
    ''' Writes a purchase order from lvTopList in three stages: reserve the PO number, insert the
    ''' s3POMAIN header, then insert one s3POLINE per list item. The header SYSID and each line's
    ''' SYSID come from separate GetNewSeed calls.
    ''' </summary>
    Private Sub SavePO()
        Dim myMain As frmBellerophon
        Dim sSQL, sSqlErr, sSupplierRef As String
        Dim myErrPOMain As Boolean
        Dim my_CMD As New OleDb.OleDbCommand
        Dim myOrderNo As String
        Dim mySysId As Long
        Dim myLID As String
        Dim subTot, vatTotal, GrandTot As Decimal
        Dim myItem As ListViewItem
        Dim myReqDelDate As String = "NULL"
        Dim myDueDate As New Date
        Dim myDate As Date
        Dim rssupp As Recordset
        rssupp = New Recordset
        sSqlErr = ""
        mySysId = 0
        myMain = myDad
        myErrPOMain = False
        myOrderNo = GetNewPOSeed(myDad).ToString
        ' GetNewPOSeed returns 0 only after showing its own error, so the save stops here before
        ' anything is written.
        If myOrderNo = "0" Then Exit Sub
        myLID = s3GBCode.GetNewSeed(myDad).ToString
        myDueDate = Me.dtpReqDelDate.Value
        myReqDelDate = "'" & Format(myDueDate, "MM/dd/yyyy").ToString & "'"
        ' The header's customer is the default customer account. If that account is missing,
        ' mySysId stays 0 and the delivery address is then looked up for customer 0.
        sSqlErr = "SELECT SYSID FROM s3CUSTOMER WHERE ACCOUNTNO='" & s3GBCode.cnstDefCustCode & "'"
        rssupp.Open(sSqlErr, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rssupp.RecordCount > 0 Then
            mySysId = rssupp.Fields("SYSID").Value
        End If
        rssupp.Close()
        ' Sub-item 9 holds each item's net value as text, which is converted implicitly when added
        ' to the Decimal total. For example, "125.50" adds 125.50.
        For Each myItem In lvTopList.Items
            subTot += myItem.SubItems(9).Text
        Next
        ' VAT is a percentage of the net sum. With a net of 250.00 and, say, cnstVATVALUE 20: VAT
        ' = 250 / 100 * 20 = 50.00, and GrandTot = 300.00.
        vatTotal = subTot / 100 * s3GBCode.cnstVATVALUE
        GrandTot = subTot + vatTotal
        ' Try to save the main order information
        Try
            sSQL = "INSERT INTO s3POMAIN "
            sSQL += "(SYSID,pPONO,pTIME,pDATE,pPERIODNO,pSUPPNAME,pCUSTNAME,pORDEREDBY,pVALUEEXVAT,"
            sSQL += "pVAT,pTOTAL,pAUTH,pLASTUPDBY,pLASTUPDTIME,pLASTUPDDATE,pSUPPREF,pSTATUS,pSTATUSDATE,"
            sSQL += "pREQDELDATE,pCOLLATED,pDELADDID) VALUES "
            ' Values are built in column order. SYSID, pPONO, customer and user ids go in
            ' unquoted; the period, money fields and dates go in quoted.
            sSQL += "(" & myLID & ","
            sSQL += myOrderNo & ",'"
            sSQL += Format(Now, "HH:mm") & "','"
            sSQL += Format(Now, "MM/dd/yyyy") & "','"
            sSQL += s3GBCode.GetPeriodNo(myDad).ToString & "',"
            ' This is the header's only placeholder. OleDb binds ? by position, so the single
            ' parameter added below fills pSUPPNAME whatever name it is given.
            sSQL += "?,"
            sSQL += mySysId.ToString & ","
            sSQL += Str(myDad.UserId) & ","
            ' The format '########0.00' gives two decimals and no thousands separator, so 1234.5
            ' becomes 1234.50.
            sSQL += "'" & Format(subTot, "########0.00") & "',"
            sSQL += "'" & Format(vatTotal, "########0.00") & "',"
            sSQL += "'" & Format(GrandTot, "########0.00") & "',"
            sSQL += "'N',"
            sSQL += Str(myDad.UserId) & ",'"
            sSQL += Format(Now, "HH:mm") & "','"
            sSQL += Format(Now, "MM/dd/yyyy") & "','"
            sSQL += "',"
            ' A new order starts with status REQ, stamped with the current date and time in
            ' pSTATUSDATE; pCOLLATED is 'False'.
            sSQL += "'REQ','"
            sSQL += Format(Now, "MM/dd/yyyy HH:mm") & "',"
            sSQL += myReqDelDate & ","
            sSQL += "'False',"
            sSQL += GetSigma3DelID(mySysId.ToString) & ")"
            my_CMD.CommandText = sSQL
            my_CMD.Parameters.Clear()
            ' The header records the supplier name from sub-item 6 of the first item only.
            my_CMD.Parameters.AddWithValue("@SUPPNAME", lvTopList.Items(0).SubItems(6).Text)
            my_CMD.Connection = myMain.myOleConnection
            my_CMD.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Saving P.O. Main Details.", "Error", False, False)
            Exit Sub
        End Try

        ' A header failure ends the save above. There is no transaction, so if a line fails,
        ' the loop stops and lines already written stay.
        Try
            Dim i As Integer
            ' Items are read from last to first. Each line gets a fresh SYSID, and all lines share
            ' the header's pPONO, which links them to it.
            For i = lvTopList.Items.Count - 1 To 0 Step -1
                myLID = s3GBCode.GetNewSeed(myDad).ToString
                sSQL = "INSERT INTO s3POLINE"
                sSQL += " (SYSID,pPONO,pCODE,pQTY,pDESC,pOURCODE,pNEWORREP,pINTOREXT,pVATABLE,"
                sSQL += "pECUSTNAME,pECUSTREF,pEJOBNO,pIEMPNAME,pIDEPT,pIREF,pVALUE,pVAT,"
                sSQL += "pTOTAL,pAUTH,pADDEDBY,pADDEDTIME,pADDEDDATE,pLASTUPDBY,pLASTUPDTIME,"
                sSQL += "pLASTUPDDATE,pCOSTCENTRE,pSTATUS,pSTATUSDATE,pQTYREC,"
                sSQL += "pSTOCKCRANGECOSTID,pCOLLATED,pACCCODE) VALUES "

                sSQL += "(" & myLID & ","
                sSQL += myOrderNo & ","
                ' This statement has three positional placeholders: pCODE, pQTY and
                ' pSTOCKCRANGECOSTID. The AddWithValue calls below must be made in that same
                ' order.
                sSQL += "?,"
                sSQL += "?,"

                ' pDESC comes from sub-item 7, passed through CheckString before it is quoted into
                ' the text.
                sSupplierRef = s3GBCode.CheckString(lvTopList.Items.Item(i).SubItems(7).Text)
                sSQL += "'" & sSupplierRef & "',"
                sSupplierRef = ""
                sSQL += "'" & sSupplierRef & "',"
                ' Fixed values for pNEWORREP, pINTOREXT and pVATABLE, followed by empty customer
                ' name and reference and pEJOBNO '0'.
                sSQL += "'N',"
                sSQL += "'I',"
                sSQL += "'Y',"
                sSupplierRef = ""
                sSQL += "'" & sSupplierRef & "',"
                sSupplierRef = ""
                sSQL += "'" & sSupplierRef & "',"
                sSQL += "'0',"
                ' pIEMPNAME stores the s3STAFF SYSID of the logged-in user, found through GetID;
                ' pIDEPT follows with the user's department.
                sSQL += "'" & s3GBCode.GetID("SYSID", "s3STAFF", "USERid=" & Str(myDad.UserId), myDad).ToString & "',"
                sSQL += "'" & myDad.UserDept & "',"
                sSupplierRef = ""
                sSQL += "'" & sSupplierRef & "',"

                ' Each line's net, VAT and gross are worked out from its own sub-item 9, using the
                ' same rule as the header. This reuses the header's variables, which are no longer
                ' needed once the header is written.
                subTot = CDec(lvTopList.Items(i).SubItems(9).Text)
                vatTotal = (CDbl(lvTopList.Items(i).SubItems(9).Text) / 100 * s3GBCode.cnstVATVALUE)
                GrandTot = subTot + vatTotal
                sSQL += "'" & Format(subTot, "########0.00") & "',"
                sSQL += "'" & Format(vatTotal, "########0.00") & "',"
                sSQL += "'" & Format(GrandTot, "########0.00") & "',"
                sSQL += "'N',"
                sSQL += "'" & Str(myDad.UserId) & "',"
                sSQL += "'" & Format(Now, "HH:mm") & "',"
                myDate = Now
                sSQL += "'" & Format(myDate, "MM/dd/yyyy") & "',"
                sSQL += "'" & Str(myDad.UserId) & "',"
                sSQL += "'" & Format(Now, "HH:mm") & "',"
                myDate = Now
                sSQL += "'" & Format(myDate, "MM/dd/yyyy") & "',"
                ' pCOSTCENTRE goes in unquoted. It is followed by status REQ with its date,
                ' pQTYREC 0, the range cost placeholder, pCOLLATED 'False' and pACCCODE 0.
                sSQL += s3GBCode.cnstDefCostCentre & ","
                sSQL += "'REQ',"
                sSQL += "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                sSQL += "0,"
                sSQL += "?,"
                sSQL += "'False',"
                sSQL += "0)"
                my_CMD.CommandText = sSQL
                my_CMD.Parameters.Clear()
                ' @CODE comes from sub-item 2, @QTY from sub-item 0 and @RANGECOST from sub-item
                ' 10. The names are only labels; position decides the binding.
                my_CMD.Parameters.AddWithValue("@CODE", lvTopList.Items(i).SubItems(2).Text)
                my_CMD.Parameters.AddWithValue("@QTY", lvTopList.Items(i).SubItems(0).Text)
                my_CMD.Parameters.AddWithValue("@RANGECOST", lvTopList.Items(i).SubItems(10).Text)
                my_CMD.Connection = myMain.myOleConnection
                my_CMD.ExecuteScalar()
            Next
        Catch ex As Exception
            ' Only a line failure sets this flag, and it stops the success message below.
            myErrPOMain = True
            s3GBCode.cMsgBoxOK("Ok", "Error Saving P.O. Item Details.", "Error", False, False)
        End Try

        If myErrPOMain = False Then
            s3GBCode.cMsgBoxOK("Ok", "P.O. No " & myOrderNo & " created.", "Success", False, False)
        End If

    End Sub
    ''' <summary>
    ''' The checks run in order, each only if the earlier ones passed, so at most one error message
    ''' appears. SavePO runs only when both checks pass and the user confirms.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim myErr As Boolean = False

        If myErr = False Then
            ' Comparing only the date parts strips the time of day, so any date today passes and
            ' only earlier days are refused.
            If dtpReqDelDate.Value.Date < Now.Date Then
                myErr = True
                s3GBCode.cMsgBoxOK("Ok", "The Requested Delivery Date cannot be in the past.", "Date Error", False, False)
            End If
        End If

        If myErr = False Then
            ' An empty lvTopList is refused, because SavePO reads the supplier name from its first
            ' item.
            If lvTopList.Items.Count < 1 Then
                myErr = True
                s3GBCode.cMsgBoxOK("Ok", "No Items to Create P.O for. Enter your date Range, click 'Get Worktops' then click the 'Compute' button to generate the list.", "P.O. Error", False, False)
            End If
        End If

        If myErr = False Then
            ' Only a return value of 1 starts the save; any other result leaves without writing.
            If s3GBCode.cMsgBox("Yes", "No", "Create a P.O. from the Above information?", "Please Confirm", False, False) = 1 Then
                SavePO()
            End If
        End If
    End Sub
End Class
