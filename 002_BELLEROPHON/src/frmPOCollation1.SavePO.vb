' Writes one purchase order for one supplier. It adds a header row to s3POMAIN, then one s3POLINE
' row for each grid line of that supplier that is neither flagged "Y" in column 12 nor of quantity
' "0". It then marks the matching s3POCOLLATION rows as ordered against the new PO number. Header
' totals come from the supplier's row in the summary list view, while line values come from the
' grid. When the supplier is flagged both to create sales orders and as internal, the order
' numbers met on the way are gathered in the two form-level arrays, and an XML sales order is made
' for each at the end.
Imports System.Data.OleDb
Imports BELLEROPHON.clsNewCollation
Imports System.Math
Imports StoresGlobalClass.s3GBCode
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to empty at the start of each SavePO call and filled with one element per stored line,
    ''' then read within the same call, so nothing carries over between suppliers.
    ''' </summary>
    Dim arrXMLCodes() As XMLCODES
    ''' <summary>
    ''' Holds one entry per new order number met in grid order; only the first iCountOrders slots
    ''' are filled, because the array is grown by one before it is known whether a new order is
    ''' needed.
    ''' </summary>
    Dim arrXMLOrders() As XMLORDNOS

    ''' <summary>
    ''' mySuppLoop indexes the supplier's row in lvSummary, so it must be within lvSummary.Items.
    ''' bCollated chooses between a PO covering many collated orders and a PO for the single order
    ''' shown on the form; bContPO makes each line carry its own order reference. Any error while
    ''' writing shows a message and leaves, and rows written before the error are not removed by
    ''' this method.
    ''' </summary>
    Private Sub SavePO(ByRef mySuppLoop As Integer, ByRef mySUPPID As String, _
    ByVal dgItems As DataGridView, ByVal lvSummary As ListView, ByVal myChk As CheckBox, _
    ByVal mydtp As DateTimePicker, ByVal myCommPO As Boolean, ByVal bCollated As Boolean, Optional ByVal bDirectDel As Boolean = False, Optional ByVal bContPO As Boolean = False, Optional ByVal myNotes As String = "")
        Cursor.Current = Cursors.WaitCursor
        Dim strSQL As String = "", mySQL As String = ""
        Dim rsCustomer As New ADODB.Recordset
        Dim iCountRecs As Integer = 0
        Dim bCreateSO As Boolean, bIsInternal As Boolean
        Dim strCode As String = "", dateNow As Date
        Dim myCmd As New OleDbCommand, sRefNo As String = ""
        Dim strReqDel As String = "NULL"
        Dim datReqDelDate As Date
        Dim myPurch As frmBellerophon = myDad
        Dim lngNewSeed As Long, lngSigmaPONo As Long
        Dim intPeriodNo As Integer
        Dim lngSigmaCompID As Long = 0, nVATValue As Decimal, nVATExc As Decimal, nTotIncVAT As Decimal
        Dim strDelAddId As String = ""

        If bCollated Then
            sRefNo = ""
        Else
            'The reference should be SOXXXXXX for all orders, but for service orders it should be SOXXXXX(S)
            If txtOrdType.Text = "SERVICE" Then
                ' For example, order 1234 gives "SO1234(S)" for a service order and "SO1234"
                ' otherwise.
                sRefNo = "SO" & lblOrderNo.Text & "(S)"
            Else
                sRefNo = "SO" & lblOrderNo.Text
            End If
        End If

        'Sigma Customer Id
        mySQL = "SELECT SYSID FROM s3CUSTOMER WHERE ACCOUNTNO='" & s3GBCode.cnstDefCustCode & "'"
        ' lngSigmaCompID stays 0 if the default customer account has no row, and that 0 is then
        ' written as pCUSTNAME.
        rsCustomer.Open(mySQL, myDad.myConnection, _
                     ADODB.CursorTypeEnum.adOpenKeyset, _
                     ADODB.LockTypeEnum.adLockUnspecified)
        If rsCustomer.RecordCount > 0 Then
            lngSigmaCompID = rsCustomer.Fields("SYSID").Value
        End If
        rsCustomer.Close()

        ' These are two separate seeds: lngSigmaPONo is the PO number shared by the header and
        ' every line, while lngNewSeed is a row SYSID that is drawn again for each line.
        lngSigmaPONo = CLng(GetNewPOSeed(myDad).ToString)

        lngNewSeed = CLng(s3GBCode.GetNewSeed(myDad).ToString)

        intPeriodNo = s3GBCode.GetPeriodNo(myDad)

        ' If the box is unchecked, strReqDel stays the bare word NULL, which is pasted unquoted so
        ' the column gets a database null; if checked, it holds a quoted MM/dd/yyyy date.
        If myChk.Checked Then
            datReqDelDate = mydtp.Value
            strReqDel = "'" & Format(datReqDelDate, "MM/dd/yyyy").ToString & "'"
        End If

        ' The address id is pasted unquoted into the header, so both sources must give a numeric
        ' string.
        If bDirectDel Then
            strDelAddId = lblDELADDID.Text
        Else
            strDelAddId = GetSigma3DelID(lngSigmaCompID.ToString)
        End If

        'used to set the Saved flag in the Collation table
        bCreateSO = False
        bIsInternal = False

        ' These two flags decide how each line's range cost id is found and whether XML sales
        ' orders are produced.
        bCreateSO = s3GBCode.GetBool("bCREATESO", "s3SUPPLIERS", "SYSID=" & mySUPPID, myDad)
        bIsInternal = s3GBCode.GetBool("bINTERNAL", "s3SUPPLIERS", "SYSID=" & mySUPPID, myDad)

        'Insert record into po_main 
        ReDim arrXMLCodes(-1)
        ReDim arrXMLOrders(-1)
        Try
            strSQL = "INSERT INTO s3POMAIN "
            strSQL &= "(SYSID,pPONO,pTIME,pDATE,pPERIODNO,pSUPPNAME,pCUSTNAME,pORDEREDBY,pVALUEEXVAT,"
            strSQL &= "pVAT,pTOTAL,pAUTH,pLASTUPDBY,pLASTUPDTIME,pLASTUPDDATE,pSTATUS,pSTATUSDATE,"
            strSQL &= "pREQDELDATE,pCOLLATED,pDELADDID,pSUPPREF,pDIRECTDEL,pCONTINUOUS,pNOTES) VALUES "
            strSQL &= "(" & lngNewSeed.ToString & ","
            strSQL &= lngSigmaPONo.ToString & ",'"
            strSQL &= Format(Now(), "HH:mm") & "','"
            strSQL &= Format(Now(), "MM/dd/yyyy") & "',"
            strSQL &= intPeriodNo.ToString & ","
            strSQL &= mySUPPID & ","
            strSQL &= lngSigmaCompID.ToString & ","
            strSQL &= Str(myDad.UserId) & ","
            'changed to the collation summary
            nVATValue = CDec(lvSummary.Items(mySuppLoop).SubItems(2).Text)
            nVATExc = CDec(lvSummary.Items(mySuppLoop).SubItems(3).Text)
            nTotIncVAT = CDec(lvSummary.Items(mySuppLoop).SubItems(4).Text)
            strSQL &= "'" & Format(nVATValue, "########0.00") & "',"
            strSQL &= "'" & Format(nVATExc, "########0.00") & "',"
            strSQL &= "'" & Format(nTotIncVAT, "########0.00") & "',"
            strSQL &= "'N',"
            strSQL &= Str(myDad.UserId) & ",'"
            strSQL &= Format(Now(), "HH:mm") & "','"
            strSQL &= Format(Now(), "MM/dd/yyyy") & "',"
            strSQL &= "'REQ','" & Format(Now(), "MM/dd/yyyy HH:mm") & "',"
            strSQL &= strReqDel & ","
            strSQL &= "'True',"
            strSQL &= strDelAddId & ",'"
            strSQL &= sRefNo & "','"
            strSQL &= bDirectDel.ToString & "','"
            strSQL &= bContPO.ToString & "','"
            ' Single quotes in the notes are doubled so they stay inside the SQL literal, so
            ' O'Neil becomes O''Neil.
            strSQL &= Replace(myNotes, "'", "''") & "')"

            myCmd.CommandText = strSQL
            myCmd.Connection = myPurch.myOleConnection
            ' ExecuteScalar is used only to run the INSERT, and its result is ignored.
            myCmd.ExecuteScalar()

            ' Each PO adds a leading comma, so after POs 501 and 502 the string ends in
            ' ",501,502".
            myPONOsCreated &= "," & lngSigmaPONo.ToString

            Dim lngUserSigmaID As Long, lngSuppCurr As Long
            Dim dblTempExch As Double
            Dim sRangeID As String = "", sOURCODE As String = "", sAdded As String
            lngUserSigmaID = GetID("SYSID", "s3STAFF", "USERID=" & Str(myDad.UserId))
            lngSuppCurr = GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & mySUPPID)
            ' A supplier with no currency falls back to the home currency, and that currency's
            ' rate is then written on every line.
            If lngSuppCurr = 0 Then lngSuppCurr = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'")
            dblTempExch = s3GBCode.GetDouble("rEXCHRATE", "agCURRENCIES", "SYSCURRENCIES=" & lngSuppCurr.ToString, myDad)
            Dim drw As DataGridViewRow
            Dim iItemCount As Integer = 0, iCountOrders As Short = 0, sPrevORD As String = ""

            For Each drw In dgItems.Rows
                ' Cells are matched by index: 15 holds the supplier id, 12 holds a "Y" flag that
                ' excludes the line, and 0 holds the quantity.
                If drw.Cells(15).Value = mySUPPID And drw.Cells(12).Value <> "Y" Then
                    If drw.Cells(0).Value <> "0" Then
                        ' Each line gets a fresh SYSID, while the PO number stays the same.
                        lngNewSeed = CLng(GetNewSeed(myDad).ToString)

                        strSQL = "INSERT INTO s3POLINE"
                        strSQL &= " (SYSID,pPONO,pCODE,pQTY,pDESC,pOURCODE,pNEWORREP,pINTOREXT,pVATABLE,"
                        strSQL &= "pECUSTNAME,pECUSTREF,pEJOBNO,pIEMPNAME,pIDEPT,pIREF,pVALUE,pVAT,"
                        strSQL &= "pTOTAL,pAUTH,pADDEDBY,pADDEDTIME,pADDEDDATE,pLASTUPDBY,pLASTUPDTIME,"
                        strSQL &= "pLASTUPDDATE,pCOSTCENTRE,pSTATUS,pSTATUSDATE,pQTYREC,"
                        strSQL &= "pSTOCKCRANGECOSTID,pCOLLATED,SYSCURRENCIES,sEXCHRATE,pPACKSIZE,pVATRATE) VALUES "
                        strSQL &= "(" & lngNewSeed.ToString & ","
                        strSQL &= lngSigmaPONo.ToString & ","
                        ' The three ? markers are OleDb positional parameters, filled in text
                        ' order by the AddWithValue calls below: code, quantity, then pack size.
                        ' Parameter names are ignored, so the add order must match.
                        strSQL &= "?,"
                        strSQL &= "?,"
                        strCode = CheckString(drw.Cells(3).Value)
                        strSQL &= "'" & strCode & "',"
                        strCode = CheckString(drw.Cells(4).Value)
                        strSQL &= "'" & strCode & "',"
                        strSQL &= "'N',"
                        strSQL &= "'I',"
                        strSQL &= "'Y',"
                        strCode = ""
                        strSQL &= "'" & strCode & "',"
                        strCode = ""
                        strSQL &= "'" & strCode & "',"
                        strSQL &= "'',"
                        strSQL &= "" & lngUserSigmaID.ToString & ","
                        strSQL &= "'" & myDad.UserDept & "',"
                        ' For a continuous PO, each line's reference is "SO" plus its own order
                        ' number from column 19, or empty; otherwise every line reuses the header
                        ' reference.
                        If bContPO Then
                            If drw.Cells(19).Value.ToString <> "" Then
                                sRefNo = "SO" & drw.Cells(19).Value.ToString
                            Else
                                sRefNo = ""
                            End If
                        End If
                        strCode = sRefNo
                        strSQL &= "'" & strCode & "',"
                        nVATValue = CDec(drw.Cells(9).Value)
                        nVATExc = CDec(drw.Cells(10).Value)
                        nTotIncVAT = CDec(drw.Cells(11).Value)
                        strSQL &= "'" & Format(nVATValue, "########0.00") & "',"
                        strSQL &= "'" & Format(nVATExc, "########0.00") & "',"
                        strSQL &= "'" & Format(nTotIncVAT, "########0.00") & "',"
                        strSQL &= "'N',"
                        strSQL &= "" & Str(myDad.UserId) & ","
                        strSQL &= "'" & Format(Now(), "HH:mm") & "',"
                        dateNow = Now()
                        strSQL &= "'" & Format(dateNow, "MM/dd/yyyy") & "',"
                        strSQL &= "'" & Str(myDad.UserId) & "',"
                        strSQL &= "'" & Format(Now(), "HH:mm") & "',"
                        dateNow = Now()
                        strSQL &= "'" & Format(dateNow, "MM/dd/yyyy") & "','"
                        strSQL &= s3GBCode.cnstDefCostCentre & "',"
                        strSQL &= "'REQ','" & Format(Now(), "MM/dd/yyyy HH:mm") & "',"
                        strSQL &= "0,"
                        ' Without create-SO or internal, the grid's RANGECOSTID is used as is.
                        ' Otherwise the costing row is found again from its range and the stock id
                        ' of the item code, and sRangeID is kept for the XML entry below.
                        If Not bCreateSO And Not bIsInternal Then
                            strCode = CLng(drw.Cells("RANGECOSTID").Value).ToString
                        Else
                            sRangeID = GetID("sRANGEID", "s3STOCKRANGECOSTING", "SYSID=" & CLng(drw.Cells("RANGECOSTID").Value).ToString).ToString
                            sOURCODE = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & _
                            CheckString(drw.Cells("Item Code").Value) & "'").ToString
                            strCode = GetID("SYSID", "s3STOCKRANGECOSTING", "sRANGEID=" & sRangeID & _
                                        " AND sSTOCKID=" & sOURCODE).ToString
                        End If
                        strSQL &= strCode & ","
                        strSQL &= "'True',"
                        strSQL &= lngSuppCurr.ToString & ","
                        strSQL &= dblTempExch.ToString & ","
                        strSQL &= "?,"
                        'VAT Rate readded for the Service P.O. ability to transfer Vat Zero orders
                        strSQL &= cnstVATVALUE.ToString & ")"
                        myCmd.CommandText = strSQL
                        myCmd.Connection = myPurch.myOleConnection
                        myCmd.Parameters.Clear()
                        myCmd.Parameters.AddWithValue("@pCODE", Convert.ToString(drw.Cells(2).Value))
                        myCmd.Parameters.AddWithValue("@pQTY", drw.Cells(0).Value.ToString)
                        myCmd.Parameters.AddWithValue("@pPACKSIZE", drw.Cells(1).Value)
                        myCmd.ExecuteScalar()
                        myCmd.Parameters.Clear()

                        sAdded = ""
                        ' sAdded is the comma-separated list of collated order numbers, commercial
                        ' or retail, which is pasted into an IN clause.
                        If myCommPO Then
                            sAdded = sCollatedComOrders
                        Else
                            sAdded = sCollatedRetOrders
                        End If
                        If bContPO Then
                            If myCommPO Then
                                sAdded = sCollatedComOrders
                            Else
                                sAdded = sCollatedRetOrders
                            End If
                        End If
                        Dim myClause As String = ""
                        ' A collated PO marks the not-yet-ordered rows of every listed order for
                        ' this supplier and stock-supplier; a single-order PO marks only the order
                        ' in column 19.
                        If bCollated Then
                            myClause = "ORDNO IN (" & sAdded & ") AND SUPPID=" & mySUPPID & _
                            " AND STOCKSUPPID=" & CLng(drw.Cells(16).Value).ToString & _
                            " AND ITEMORDERED = 'False'"
                        Else
                            myClause = "ORDNO=" & CLng(drw.Cells(19).Value).ToString & _
                            " AND SUPPID=" & mySUPPID & _
                            " AND STOCKSUPPID=" & CLng(drw.Cells(16).Value).ToString
                        End If

                        UpdateData("s3POCOLLATION", "POID", lngSigmaPONo.ToString, myClause)
                        UpdateData("s3POCOLLATION", "USERIDORD", Str(myDad.UserId), myClause)
                        UpdateData("s3POCOLLATION", "DATETIMEORD", "'" & Format(Now(), "MM/dd/yyyy HH:mm:ss") & "'", myClause)
                        ' ITEMORDERED is set last because the collated clause matches only rows
                        ' still 'False'; setting it earlier would make the following collated
                        ' updates match nothing.
                        UpdateData("s3POCOLLATION", "ITEMORDERED", "'True'", myClause)

                        ' XML is wanted for a single non-continuous order or a collated continuous
                        ' PO, and only for suppliers that are both create-SO and internal.
                        If (Not bCollated And Not bContPO) Or (bCollated And bContPO) Then
                            'store details for XML creation
                            If bCreateSO And bIsInternal Then
                                ReDim Preserve arrXMLCodes(iItemCount)
                                ReDim Preserve arrXMLOrders(iCountOrders)
                                ' An order is added only when it differs from the previous stored
                                ' row's order. Rows 5, 5, 7 give orders 5 and 7, but rows 5, 7, 5
                                ' give 5, 7 and 5 again.
                                If sPrevORD <> drw.Cells("ORDNO").Value.ToString Then
                                    sPrevORD = drw.Cells("ORDNO").Value.ToString
                                    arrXMLOrders(iCountOrders).ORDNO = drw.Cells("ORDNO").Value.ToString
                                    iCountOrders = iCountOrders + 1
                                End If
                                arrXMLCodes(iItemCount).QTY = CInt(drw.Cells("Qty Req").Value.ToString)
                                arrXMLCodes(iItemCount).CODE = drw.Cells("Item Code").Value.ToString
                                arrXMLCodes(iItemCount).ORDNO = drw.Cells("ORDNO").Value.ToString
                                arrXMLCodes(iItemCount).RANGE = sRangeID
                                iItemCount = iItemCount + 1
                            End If
                        End If
                    End If
                End If
            Next

            If (Not bCollated And Not bContPO) Or (bCollated And bContPO) Then
                Try
                    'generate XML for each Sales Order
                    For iCountRecs = 0 To iCountOrders - 1
                        ' In the catch, iCountRecs still holds the failing index, so the email and
                        ' message name that order; orders after it get no XML.
                        CreateXMLSO(arrXMLOrders(iCountRecs).ORDNO)
                    Next
                Catch ex As Exception
                    SendEmail(cnstOrdersEmail, cnstXMLErrEmail, "Bellerophon Internal XML Order Creation Error (SO" & arrXMLOrders(iCountRecs).ORDNO.ToString & ")", _
                              "An error occurred during the creation of the XML order file from the Purchasing section for SO" & arrXMLOrders(iCountRecs).ORDNO.ToString, False, Nothing, "")
                    cMsgBoxOK("Ok", "Error creating the internal XML order.", "Error", False, False)
                End Try
            End If
        Catch ex As Exception
            ' The cursor is restored before the message because the method leaves at once.
            Cursor.Current = Cursors.Default
            cMsgBoxOK("Ok", "Error Saving the P.O.", "Error", False, False)
            Exit Sub
        End Try
        Cursor.Current = Cursors.Default
    End Sub
End Class
