' Finds worktop order lines in a chosen date range, lists them one row per unit, and turns a
' prepared top list into a purchase order with a header record and line records. RefreshList
' queries through ADO, with the date and status filters written into the SQL text, and fills
' lvData; the service checkbox widens that query by dropping the order-type filter. SavePO reads
' lvTopList instead. It takes a PO number from GetNewPOSeed, looks up the default customer and its
' head-office address through GetSigma3DelID, writes one s3POMAIN row, then writes one s3POLINE
' row per list item over the OleDb connection. Button2 checks the delivery date and that the list
' has items, asks for confirmation and only then calls SavePO.
Imports System.Data.OleDb
Partial Public Class frmWorktops1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds lvData from scratch on each call; because the list is cleared first, a failed or
    ''' empty query leaves it empty rather than stale.
    ''' </summary>
    Private Sub RefreshList()
        Dim strSQL As String
        Dim myRecordset1 As ADODB.Recordset
        Dim FieldCount As Short
        Dim myRow As ListViewItem
        lvData.Items.Clear()


        ' The wait cursor is put back after the outer Try block, so it is restored after both
        ' success and a reported failure.
        Me.Cursor = Cursors.WaitCursor
        ' Rows qualify when they are worktop stock (type code 14) with a positive length, belong
        ' to live orders whose progress is at least cnstAMENDOVER and below cnstINBAY, use the
        ' default supplier, and have sWTOPORD null or 'False'. Dates go in as quoted MM/dd/yyyy
        ' text and include both ends. The correlated iORD subquery counts detail lines with the
        ' same carcass colour in the range, so sorting by it descending puts the most frequent
        ' colours first, then groups by colour, code and supplier with the longest lengths first.
        strSQL = "SELECT " & _
        "(SELECT COUNT(sCARCASS) FROM  s3ORDERDETAIL INNER JOIN s3ORDERINFO on s3ORDERDETAIL.sORDERID= s3ORDERINFO.sORDERID where  sCARCASS=a.sCARCASS AND (s3ORDERTYPE.sLEVEL3 = " & s3GBCode.cnstNORMAL & ") AND (a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
        " (s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER _
         & ") AND  (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & ") AND (s3STOCKSUPPS.sDEFAULT = 1)) as iORD, " & _
         "ISNULL(s3ORDERHANDING.hCODE, 'X') AS EDGE, s3ORDERTYPE.sLEVEL3, s3ORDERINFO.sACTDATE, a.SYSID AS mySYS, " & _
        " a.sQTY, a.sLENGTH, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3ORDERS.ORDSTATUS, s3ORDERS.ORDPROGRESS, " & _
        "a.sITEM, s3COLOURS.SYSID AS COLID, a.sORDERID, " & _
        " s3COLOURS.cNAME AS Expr1, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.SYSID, a.sWTOPORD, s3STOCKSTRUCTURE.sZ" & _
        " FROM " & _
        " s3ORDERDETAIL a LEFT OUTER JOIN s3ORDERHANDING ON a.sHANDING = s3ORDERHANDING.SYSID INNER JOIN s3ORDERINFO ON a.sORDERID = s3ORDERINFO.sORDERID INNER JOIN " & _
        "s3STOCKDESCRIPTION ON a.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN" & _
        " s3COLOURS ON a.sCARCASS = s3COLOURS.SYSID INNER JOIN s3ORDERS ON a.sORDERID = s3ORDERS.SYSID INNER JOIN s3STOCKCOLMATMATCHES ON " & _
        "a.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
        " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " & _
        " a.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
        " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
        " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN s3ORDERTYPE ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID" & _
        " WHERE (s3ORDERTYPE.sLEVEL3 = " & s3GBCode.cnstNORMAL & ") AND (a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
        " (s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER _
         & ") AND  (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & " AND s3ORDERS.ORDPROGRESS < " & s3GBCode.cnstINBAY & ") AND (s3STOCKSUPPS.sDEFAULT = 1) AND ISNULL((a.sWTOPORD),'False')='False' ORDER BY iORD DESC, COLID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSUPPLIERS.sSUPPCODE, sLENGTH DESC"
        If cbService.Checked Then
            ' This is the same query without the s3ORDERTYPE.sLEVEL3 = cnstNORMAL condition,
            ' removed from both the outer WHERE and the iORD subquery; any other change to one
            ' string has to be copied into the other.
            strSQL = "SELECT " & _
          "(SELECT COUNT(sCARCASS) FROM  s3ORDERDETAIL INNER JOIN s3ORDERINFO on s3ORDERDETAIL.sORDERID= s3ORDERINFO.sORDERID where  sCARCASS=a.sCARCASS AND (a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
          " (s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER _
           & ") AND  (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & ") AND (s3STOCKSUPPS.sDEFAULT = 1)) as iORD, " & _
           "ISNULL(s3ORDERHANDING.hCODE, 'X') AS EDGE, s3ORDERTYPE.sLEVEL3, s3ORDERINFO.sACTDATE, a.SYSID AS mySYS, " & _
          " a.sQTY, a.sLENGTH, s3COLOURS.cNAME, s3COLOURS.cCOLOR, s3STOCKDESCRIPTION.sOURCODE, s3ORDERS.ORDSTATUS, s3ORDERS.ORDPROGRESS, " & _
          "a.sITEM, s3COLOURS.SYSID AS COLID, a.sORDERID, " & _
          " s3COLOURS.cNAME AS Expr1, s3STOCKSUPPS.sSUPPID, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.SYSID, a.sWTOPORD, s3STOCKSTRUCTURE.sZ" & _
          " FROM " & _
          " s3ORDERDETAIL a LEFT OUTER JOIN s3ORDERHANDING ON a.sHANDING = s3ORDERHANDING.SYSID INNER JOIN s3ORDERINFO ON a.sORDERID = s3ORDERINFO.sORDERID INNER JOIN " & _
          "s3STOCKDESCRIPTION ON a.sITEM = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN" & _
          " s3COLOURS ON a.sCARCASS = s3COLOURS.SYSID INNER JOIN s3ORDERS ON a.sORDERID = s3ORDERS.SYSID INNER JOIN s3STOCKCOLMATMATCHES ON " & _
          "a.sCARCASS = s3STOCKCOLMATMATCHES.cCOLOURID INNER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND " & _
          " s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE INNER JOIN s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID AND " & _
          " a.sRANGE = s3STOCKRANGECOSTING.sRANGEID INNER JOIN s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID AND " & _
          " s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID INNER JOIN s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND " & _
          " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN s3ORDERTYPE ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID" & _
          " WHERE (a.sLENGTH > 0) AND (s3STOCKTYPES.sTYPECODE = 14) AND " & _
          " (s3ORDERINFO.sACTDATE >= '" & Format(dtFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (s3ORDERS.ORDSTATUS = " & s3GBCode.cnstLIVEORDER _
           & ") AND  (s3ORDERS.ORDPROGRESS >= " & s3GBCode.cnstAMENDOVER & " AND s3ORDERS.ORDPROGRESS < " & s3GBCode.cnstINBAY & ") AND (s3STOCKSUPPS.sDEFAULT = 1) AND ISNULL((a.sWTOPORD),'False')='False' ORDER BY iORD DESC, COLID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKSUPPLIERS.sSUPPCODE, sLENGTH DESC"
        End If
        myRecordset1 = New ADODB.Recordset
        myRecordset1.ActiveConnection = myDad.myConnection
        Try
            myRecordset1.Open(strSQL)
            ' MoveFirst raises on an empty result; swallowing that lets the EOF test end the loop
            ' at once, so an empty range shows no rows and no error.
            Try
                myRecordset1.MoveFirst()
            Catch ex As Exception

            End Try

            Do While Not myRecordset1.EOF
                ' Each detail row becomes sQTY identical list items: sQTY 3 at length 2400 gives
                ' three rows of 2400 that all carry the same SYSID as Name, and a quantity of 0 or
                ' less adds none.
                Dim SetQty As Short = myRecordset1.Fields("sQTY").Value
                For FieldCount = 1 To SetQty

                    ' Subitem positions follow the order of these Add calls: 1 cNAME, 2 sORDERID,
                    ' 3 cCOLOR, 4 sOURCODE, 5 sSUPPCODE, 6 sITEM, 7 COLID, 8 EDGE, 9 left blank,
                    ' 10 sZ.
                    myRow = New ListViewItem(myRecordset1.Fields("sLENGTH").Value.ToString)
                    myRow.Name = myRecordset1.Fields("mySYS").Value.ToString
                    ' Lets individual subitems take their own colours and fonts instead of
                    ' inheriting the row's style.
                    myRow.UseItemStyleForSubItems = False
                    myRow.SubItems.Add(myRecordset1.Fields("cNAME").Value.ToString)
                    myRow.SubItems.Add(myRecordset1.Fields("sORDERID").Value.ToString)
                    myRow.SubItems.Add(myRecordset1.Fields("cCOLOR").Value.ToString)
                    myRow.SubItems.Add(myRecordset1.Fields("sOURCODE").Value.ToString)
                    myRow.SubItems.Add(myRecordset1.Fields("sSUPPCODE").Value.ToString)
                    myRow.SubItems.Add(myRecordset1.Fields("sITEM").Value.ToString)
                    myRow.SubItems.Add(myRecordset1.Fields("COLID").Value.ToString)
                    ' EDGE reads 'X' when the line has no handing record, because of the ISNULL in
                    ' the query.
                    myRow.SubItems.Add(myRecordset1.Fields("EDGE").Value.ToString)
                    myRow.SubItems.Add("")
                    myRow.SubItems.Add(myRecordset1.Fields("sZ").Value.ToString)
                    lvData.Items.Add(myRow)
                Next
                myRecordset1.MoveNext()
            Loop
            myRecordset1.Close()
        Catch Exp As Exception
            ' The exception may occur before Open succeeds, so Close is called only when the State
            ' flags show the recordset open.
            If (myRecordset1.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then myRecordset1.Close()
            s3GBCode.cMsgBoxOK("Ok", "Error Loading Worktops.", "Error", False, False)

        End Try
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Reloads lvData from the current date pickers and service checkbox.
        Call RefreshList()
    End Sub

    Private Sub tbLength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbWaste.KeyPress, tbLength.KeyPress, tbKeep.KeyPress
        ' Only digits and backspace are kept. Every other key is swallowed by blanking
        ' KeyChar.
        If ((Asc(e.KeyChar) > 46) And (Asc(e.KeyChar) < 58)) Or (Asc(e.KeyChar) = 8) Then
            ' The accepted range 47 to 57 covers '/' as well as the digits 0 to 9, so '/' has to
            ' be removed here.
            If e.KeyChar = "/" Then
                e.KeyChar = ""
            End If
        Else
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Produces a PO number by inserting a timestamped row into s3POSEED and reading back its
    ''' identity. On any error it shows a message and the function ends without Return, giving the
    ''' Long default 0, which SavePO tests for.
    ''' </summary>
    Private Function GetNewPOSeed(ByRef myMain As frmBellerophon) As Long
        Dim myCommand As OleDbCommand
        Dim mySeedCommand As OleDbCommand
        Dim deleteCommand As OleDbCommand
        Dim myMax As Integer = 0
        Dim strTime As String
        Dim strDate As String
        Try
            strTime = Format(Now, "HH:mm")
            strDate = Format(Now, "MM/dd/yyyy")

            myCommand = New OleDbCommand("INSERT INTO s3POSEED " & _
            "(pIDDate,pIDTime) VALUES " & _
            "(" & "'" & strDate & "'" & "," & "'" & strTime & "'" & ")", myMain.myOleConnection)

            ' @@IDENTITY gives the last identity generated on this connection, so it must execute
            ' after the insert and on the same myOleConnection.
            mySeedCommand = New OleDbCommand("SELECT @@IDENTITY from s3POSEED", myMain.myOleConnection)

            myCommand.ExecuteScalar()

            myMax = mySeedCommand.ExecuteScalar()
            ' Removes the seed row whose key is one below the new one, so the table does not grow:
            ' a new identity of 1051 deletes 1050 and leaves 1051.
            deleteCommand = New OleDbCommand("DELETE FROM s3POSEED " & _
            "where pPOSEED=" & (myMax - 1).ToString, myMain.myOleConnection)
            deleteCommand.ExecuteScalar()

            Return (myMax)

        Catch Exp As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Generating Purchase Order No.", "Error", False, False)
        End Try
    End Function

    ''' <summary>
    ''' Returns the SYSID of the customer's head-office address as text, or "0" when none matches.
    ''' The keyset cursor makes RecordCount a real count, and myCustID is placed unquoted, so it
    ''' must be numeric.
    ''' </summary>
    Private Function GetSigma3DelID(ByVal myCustID As String) As String
        Dim retval As String = ""
        Dim myRS As New ADODB.Recordset
        Dim answer As Long = 0
        retval = "SELECT TOP 1 * FROM s3CUSTOMERADDRESSES WHERE (CUSTOMERID = " & myCustID & ") AND (HEADOFFICE = 'Y')"
        myRS.Open(retval, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myRS.RecordCount > 0 Then
            answer = myRS.Fields("SYSID").Value
        End If
        myRS.Close()
        Return answer.ToString
    End Function

    Private Sub SavePO()
        Dim errStr As String
        Dim myRow As ListViewItem
        Dim myDads As frmBellerophon
        Dim myPONODate As String
        Dim reqDate As String = "NULL"
        Dim totEX As Decimal
        Dim totVat As Decimal
        Dim totIN As Decimal
        Dim Count As Integer
        Dim mySQL As String = ""
        Dim myRS1 As New ADODB.Recordset
        Dim myQryDate As DateTime
        Dim myCustomerID As Long = 0
        Dim tempPOID As String
        Dim myCommand As New OleDbCommand
        myDads = myDad
        Dim isError As Boolean = False
        ' "0" is what GetNewPOSeed yields after a failure, so in that case nothing is written.
        tempPOID = GetNewPOSeed(myDad).ToString
        If tempPOID = "0" Then Exit Sub
        ' Despite its name, myPONODate holds the header row's SYSID from GetNewSeed; the loop
        ' below reuses it for each line's SYSID.
        myPONODate = s3GBCode.GetNewSeed(myDad).ToString
        myQryDate = dtpReqDelDate.Value()
        reqDate = "'" & Format(myQryDate, "MM/dd/yyyy").ToString & "'"
        ' The default account code selects the customer; cursor type 1 is a keyset cursor so
        ' RecordCount can be tested, and myCustomerID stays 0 when no customer matches.
        mySQL = ("SELECT SYSID FROM s3CUSTOMER WHERE ACCOUNTNO='" & s3GBCode.cnstDefCustCode & "'")
        myRS1.Open(mySQL, myDad.myConnection, 1)
        If myRS1.RecordCount > 0 Then
            myCustomerID = myRS1.Fields("SYSID").Value
        End If
        myRS1.Close()

        ' Header totals add up subitem 9 of every lvTopList row; the text is converted implicitly
        ' and outside any Try, so a non-numeric value raises here.
        For Each myRow In lvTopList.Items
            totEX = totEX + myRow.SubItems().Item(9).Text
        Next
        ' VAT is a percentage of the net total: with totEX 250 and a rate of 20, totVat is 50 and
        ' totIN is 300.
        totVat = totEX / 100 * s3GBCode.cnstVATVALUE
        totIN = totEX + totVat
        Try
            Dim mySQL0 As String
            mySQL0 = ("INSERT INTO s3POMAIN ")
            mySQL0 = mySQL0 & "(SYSID,pPONO,pTIME,pDATE,pPERIODNO,pSUPPNAME,pCUSTNAME,pORDEREDBY,pVALUEEXVAT,"
            mySQL0 = mySQL0 & "pVAT,pTOTAL,pAUTH,pLASTUPDBY,pLASTUPDTIME,pLASTUPDDATE,pSUPPREF,pSTATUS,pSTATUSDATE,"
            mySQL0 = mySQL0 & "pREQDELDATE,pCOLLATED,pDELADDID) VALUES "
            mySQL0 = mySQL0 & "(" & myPONODate & ","
            mySQL0 = mySQL0 & tempPOID & ",'"
            mySQL0 = mySQL0 & Format(Now, "HH:mm") & "','"
            mySQL0 = mySQL0 & Format(Now, "MM/dd/yyyy") & "','"
            mySQL0 = mySQL0 & s3GBCode.GetPeriodNo(myDad).ToString & "',"
            ' The supplier in the first row's subitem 6 is used for the whole PO and is placed
            ' unquoted, so it must be a numeric id; Button2 makes sure at least one row exists.
            mySQL0 = mySQL0 & lvTopList.Items(0).SubItems(6).Text & ","
            mySQL0 = mySQL0 & myCustomerID.ToString & ","
            mySQL0 = mySQL0 & Str(myDad.UserId) & ","
            mySQL0 = mySQL0 & "'" & Format(totEX, "########0.00") & "',"
            mySQL0 = mySQL0 & "'" & Format(totVat, "########0.00") & "',"
            mySQL0 = mySQL0 & "'" & Format(totIN, "########0.00") & "',"
            ' pAUTH is written as 'N', pSUPPREF as blank, the status as 'REQ' stamped with the
            ' current date and time, and pCOLLATED as 'False'.
            mySQL0 = mySQL0 & "'N',"
            mySQL0 = mySQL0 & Str(myDad.UserId) & ",'" & Format(Now, "HH:mm") & "','" & Format(Now, "MM/dd/yyyy") & "','"
            mySQL0 = mySQL0 & "',"
            mySQL0 = mySQL0 & "'REQ','" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
            mySQL0 = mySQL0 & reqDate & ","
            mySQL0 = mySQL0 & "'False',"
            ' pDELADDID is "0" when the customer has no head-office address.
            mySQL0 = mySQL0 & GetSigma3DelID(myCustomerID.ToString) & ")"
            myCommand.CommandText = mySQL0
            myCommand.Connection = myDads.myOleConnection
            myCommand.ExecuteScalar()
        Catch asd As Exception
            ' A header failure ends the save before any line is written.
            s3GBCode.cMsgBoxOK("Ok", "Error Saving P.O. Main Details.", "Error", False, False)
            Exit Sub
        End Try

        ' The currency comes from the supplier named in the first row; a result of 0 falls back to
        ' the home currency, and the exchange rate read for it is written on every line.
        Dim taxLibID As Long = s3GBCode.GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & lvTopList.Items(0).SubItems(6).Text, myDad)
        If taxLibID = 0 Then taxLibID = s3GBCode.GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'", myDad)

        Dim exchRate As Double = s3GBCode.GetDouble("rEXCHRATE", "agCURRENCIES", "SYSCURRENCIES=" & taxLibID.ToString, myDad)


        Try
            ' Walks the list from last to first; each line gets a fresh SYSID from GetNewSeed and
            ' the tempPOID that ties it to the header.
            For Count = lvTopList.Items.Count - 1 To 0 Step -1

                myPONODate = s3GBCode.GetNewSeed(myDad).ToString
                mySQL = ("INSERT INTO s3POLINE")
                mySQL = mySQL & " (SYSID,pPONO,pCODE,pQTY,pDESC,pOURCODE,pNEWORREP,pINTOREXT,pVATABLE,"
                mySQL = mySQL & "pECUSTNAME,pECUSTREF,pEJOBNO,pIEMPNAME,pIDEPT,pIREF,pVALUE,pVAT,"
                mySQL = mySQL & "pTOTAL,pAUTH,pADDEDBY,pADDEDTIME,pADDEDDATE,pLASTUPDBY,pLASTUPDTIME,"
                mySQL = mySQL & "pLASTUPDDATE,pCOSTCENTRE,pSTATUS,pSTATUSDATE,pQTYREC,"
                mySQL = mySQL & "pSTOCKCRANGECOSTID,pCOLLATED,pACCCODE,SYSCURRENCIES,sEXCHRATE,pVATRATE) VALUES "
                mySQL = mySQL & "(" & myPONODate & ","
                mySQL = mySQL & tempPOID & ","
                ' OleDb placeholders are positional: the three question marks stand for pCODE,
                ' pQTY and pIDEPT in that order and must match the order of the AddWithValue calls
                ' below, since the parameter names are ignored.
                mySQL = mySQL & "?,"
                mySQL = mySQL & "?,"
                ' The description comes from subitem 7 and passes through CheckString before it is
                ' quoted into the SQL.
                errStr = s3GBCode.CheckString(lvTopList.Items.Item(Count).SubItems(7).Text)
                mySQL = mySQL & "'" & errStr & "',"
                errStr = ""
                mySQL = mySQL & "'" & errStr & "',"
                mySQL = mySQL & "'N',"
                mySQL = mySQL & "'I',"
                mySQL = mySQL & "'Y',"
                errStr = ""
                mySQL = mySQL & "'" & errStr & "',"
                errStr = ""
                mySQL = mySQL & "'" & errStr & "',"
                mySQL = mySQL & "'0',"
                ' pIEMPNAME receives the staff SYSID looked up by the current user id.
                mySQL = mySQL & "'" & s3GBCode.GetID("SYSID", "s3STAFF", "USERid=" & Str(myDad.UserId), myDad).ToString & "',"
                mySQL = mySQL & "?,"
                errStr = ""
                mySQL = mySQL & "'" & errStr & "',"
                ' The header total variables are reused for this line's own values, which is
                ' harmless because the header is already written: a value of 120.50 at a rate of
                ' 20 gives 24.10 VAT and 144.60 in total.
                totEX = CDec(lvTopList.Items.Item(Count).SubItems(9).Text)
                totVat = (lvTopList.Items.Item(Count).SubItems(9).Text / 100 * s3GBCode.cnstVATVALUE)
                totIN = totEX + totVat
                mySQL = mySQL & "'" & Format(totEX, "########0.00") & "',"
                mySQL = mySQL & "'" & Format(totVat, "########0.00") & "',"
                mySQL = mySQL & "'" & Format(totIN, "########0.00") & "',"
                mySQL = mySQL & "'N',"
                mySQL = mySQL & "'" & Str(myDad.UserId) & "',"
                mySQL = mySQL & "'" & Format(Now, "HH:mm") & "',"
                myQryDate = Now()
                mySQL = mySQL & "'" & Format(myQryDate, "MM/dd/yyyy") & "',"
                mySQL = mySQL & "'" & Str(myDad.UserId) & "',"
                mySQL = mySQL & "'" & Format(Now, "HH:mm") & "',"
                myQryDate = Now()
                mySQL = mySQL & "'" & Format(myQryDate, "MM/dd/yyyy") & "',"
                mySQL = mySQL & s3GBCode.cnstDefCostCentre & ","
                mySQL = mySQL & "'REQ',"
                mySQL = mySQL & "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
                mySQL = mySQL & "0,"
                ' pSTOCKCRANGECOSTID is taken from subitem 10 and inserted unquoted.
                mySQL = mySQL & lvTopList.Items.Item(Count).SubItems(10).Text & ","
                mySQL = mySQL & "'False',"
                mySQL = mySQL & "0,"
                mySQL = mySQL & taxLibID.ToString & ","
                mySQL = mySQL & exchRate.ToString & ","
                mySQL = mySQL & s3GBCode.cnstVATVALUE.ToString & ")"
                myCommand.CommandText = mySQL
                myCommand.Connection = myDads.myOleConnection
                ' The same command object serves every iteration, so the previous line's
                ' parameters are cleared to keep exactly three, in placeholder order.
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@pCODE", lvTopList.Items.Item(Count).SubItems(2).Text)
                myCommand.Parameters.AddWithValue("@pQTY", lvTopList.Items.Item(Count).SubItems(0).Text)
                myCommand.Parameters.AddWithValue("@pIDEPT", "" & myDad.UserDept)
                myCommand.ExecuteScalar()
            Next
        Catch asd As Exception
            ' A failure ends the loop at that line; the header and any lines already inserted stay
            ' in the tables, and the success message is not shown.
            isError = True
            s3GBCode.cMsgBoxOK("Ok", "Error Saving P.O. Item Details.", "Error", False, False)
        End Try
        If Not isError Then s3GBCode.cMsgBoxOK("Ok", "P.O. No " & tempPOID & " created.", "Success", False, False)

    End Sub


    ''' <summary>
    ''' Each check runs only if the earlier ones passed, so at most one error message appears before
    ''' SavePO is offered.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim hasError As Boolean = False
        If (Not hasError) Then
            ' Comparing only the date parts drops the time, so today's date passes and
            ' only earlier days are rejected.
            If dtpReqDelDate.Value.Date < Now.Date Then
                hasError = True
                s3GBCode.cMsgBoxOK("Ok", "The Requested Delivery Date cannot be in the past.", "Date Error", False, False)
            End If
        End If
        If (Not hasError) Then
            ' This check also guarantees that SavePO's reads of Items(0) find a row.
            If lvTopList.Items.Count < 1 Then
                hasError = True
                s3GBCode.cMsgBoxOK("Ok", "No Items to Create P.O for. Enter your date Range, click 'Get Worktops' then click the 'Compute' button to generate the list.", "P.O. Error", False, False)
            End If
        End If
        If Not hasError Then
            ' SavePO runs only when the confirmation returns 1.
            If s3GBCode.cMsgBox("Yes", "No", "Create a P.O. from the Above information?", "Please Confirm", False, False) = 1 Then
                Call SavePO()
            End If
        End If
    End Sub

End Class
