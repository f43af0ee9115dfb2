' Turns order service-schedule rows into purchase-order records, edits a service item while
' keeping per-product-type net values in agORDERPRICE in step, and handles the scheduler refresh,
' the default carcass colour lookup, order version bumps, the documents tab and hover help. A
' purchase order is built in a fixed order: CreatePOMain gets a PO number from GetNewPOSeed and a
' period from CalcPeriodNo and writes the header, then AddPOItem is called per schedule row with
' that number. AddPOItem adds each line into the form-level myPOValue, myPOVAT, myPOTotal and
' myPONotes. Item editing depends on GetServiceItem saving the old quantity, prices and type
' before btnUpdateServiceItem_Click backs out the old value and adds the new.
Option Strict Off
Imports System.Data.OleDb

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm
    ' Vars to store old values for adjustment

#Region " Purchase Orders Code "

    ''' <summary>
    ''' Gets a PO number from the database identity. It inserts a time-stamped row into s3POSEED,
    ''' reads the new identity, then deletes the row whose key is one less, so only recent rows
    ''' remain. For example, if the insert yields 57, row 56 is deleted and 57 is returned. On any
    ''' exception it shows a message and falls out of the Try without a Return, so the Long result
    ''' is 0, which CreatePOMain treats as failure.
    ''' </summary>
    Private Function GetNewPOSeed(ByRef myMain As frmBellerophon) As Long
        Dim mySQL As String
        Dim mySQL2 As String
        Dim MyCom As OleDbCommand
        Dim MyCom2 As OleDbCommand
        Dim myCom3 As OleDbCommand
        Dim strNow As String
        Dim strNowDate As String
        Dim newRecID As Integer

        Try


            newRecID = 0
            strNow = Format(Now, "HH:mm")
            strNowDate = Format(Now, "MM/dd/yyyy")

            ' First Create main POSeed entry
            mySQL = "INSERT INTO s3POSEED (pIDDate,pIDTime) VALUES ('" & _
                                      strNowDate & "','" & strNow & "')"
            MyCom = New OleDbCommand(mySQL, myMain.myOleConnection)
            ' @@IDENTITY gives the last identity generated on this connection, so it must run
            ' straight after the insert, with no other insert on myOleConnection in between.
            mySQL2 = "SELECT @@IDENTITY from s3POSEED"
            MyCom2 = New OleDbCommand(mySQL2, myMain.myOleConnection)
            MyCom.ExecuteScalar()
            ' Get ID from this insert command
            newRecID = MyCom2.ExecuteScalar
            ' Delete the s3POSeed Record
            mySQL = "DELETE FROM s3POSEED where pPOSEED=" & (newRecID - 1).ToString()
            myCom3 = New OleDbCommand(mySQL, myMain.myOleConnection)
            myCom3.ExecuteScalar()

            ' Return our sysID as the PO Seed
            Return newRecID

        Catch ex As Exception

            s3GBCode.cMsgBoxOK("Ok", "Error Generating Purchase Order No.", "Error", False, False)

        End Try

    End Function

    ''' <summary>
    ''' Returns the pPERIODNO of the first s3ACCOUNTPERIODS row whose start and end dates both
    ''' include today, and 0 when the table is empty or no period matches. Rows with a null
    ''' pPERIODSTART are skipped. Open runs before the Try, so a failed open goes to the caller, and
    ''' CreatePOMain catches it.
    ''' </summary>
    Private Function CalcPeriodNo() As Integer
        ' For New Site Function returns 0
        Dim tmpRS As New ADODB.Recordset
        Dim myCurrDate As Date

        myCurrDate = Now.Date
        CalcPeriodNo = 0
        tmpRS.Open("SELECT * FROM s3ACCOUNTPERIODS", myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        Try
        If tmpRS.RecordCount > 0 Then
            ' Get the period number based on today's date
            tmpRS.MoveFirst()

            While Not tmpRS.EOF
                If tmpRS.Fields("pPERIODSTART").Value Is System.DBNull.Value Then

                Else
                    ' Now.Date has no time part, so a period whose start or end falls on today
                    ' matches at both ends. For example, today the 15th matches a period running
                    ' from the 1st to the 15th.
                    If ((myCurrDate >= tmpRS.Fields("pPERIODSTART").Value) And (myCurrDate <= tmpRS.Fields("pPERIODEND").Value)) Then
                        ' Matched period, exit function
                        CalcPeriodNo = CInt(tmpRS.Fields("pPERIODNO").Value)
                        Exit While
                    End If
                End If
                tmpRS.MoveNext()
            End While
        End If
        Finally
            tmpRS.Close()
        End Try

    End Function

    ''' <summary>
    ''' Writes the s3POMAIN header and returns its PO number, or -1 when no number could be got or
    ''' the insert failed. The row gets a system id from GetNewSeed, status REQ, direct delivery
    ''' True, zero totals, and a supplier reference of "SO" plus the order number. Totals are left
    ''' at zero here while AddPOItem builds up the line values in form fields.
    ''' </summary>
    Private Function CreatePOMain(ByVal mySuppID As String, ByVal myCustID As String) As Long
        Dim mySQL As String
        Dim myNewMainID As Long
        Dim myCom As New OleDbCommand
        Dim mynewseed As Long
        Dim myPeriodNo As Integer

        ' Get new purchase order seed
        mySQL = ""
        mynewseed = s3GBCode.GetNewSeed(myDad)
        myNewMainID = GetNewPOSeed(myDad)
        ' GetNewPOSeed returns 0 on failure, so nothing is inserted without a real PO number.
        If myNewMainID = 0 Then
            Return -1
        End If
        ' Get the current period number
        myPeriodNo = 0

        Try
            ' Any failure here is swallowed, so the header is still written with period 0.
            myPeriodNo = CalcPeriodNo()

        Catch ex As Exception

        End Try

        Try
            ' Create the main s3POMAIN record (purchase order)
            mySQL = "INSERT INTO s3POMAIN "
            mySQL = mySQL & "(SYSID,pPONO,pTIME,pDATE,pPERIODNO,pSUPPNAME,pCUSTNAME,pORDEREDBY,"
            mySQL = mySQL & "pAUTH,pLASTUPDBY,pLASTUPDTIME,pLASTUPDDATE,pSUPPREF,pSTATUS,pSTATUSDATE,"
            mySQL = mySQL & "pCOLLATED,pDELADDID,pDIRECTDEL,pVALUEEXVAT,pVAT,pTOTAL) VALUES "
            mySQL = mySQL & "(" & mynewseed.ToString & ","
            mySQL = mySQL & myNewMainID.ToString & ",'"
            mySQL = mySQL & Format(Now, "HH:mm") & "','"
            mySQL = mySQL & Format(Now, "MM/dd/yyyy") & "','"
            mySQL = mySQL & myPeriodNo.ToString() & "',"
            ' OleDb binds ? placeholders by position, not by parameter name. The AddWithValue
            ' calls must therefore stay in the same order as the placeholders: supplier, customer,
            ' supplier reference, delivery address id.
            mySQL = mySQL & "?,"
            myCom.Parameters.AddWithValue("@pSUPPNAME", mySuppID)
            mySQL = mySQL & "?,"
            myCom.Parameters.AddWithValue("@pCUSTNAME", myCustID)
            mySQL = mySQL & Str(myDad.UserId) & ","
            mySQL = mySQL & "'N',"
            mySQL = mySQL & Str(myDad.UserId) & ",'" & Format(Now, "HH:mm") & "','"
            mySQL = mySQL & Format(Now, "MM/dd/yyyy") & "',"
            mySQL = mySQL & "?,"
            myCom.Parameters.AddWithValue("@pSUPPREF", "SO" & iOrdNo)
            mySQL = mySQL & "'REQ','" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
            mySQL = mySQL & "'False',"
            mySQL = mySQL & "?,'True',0,0,0)"
            myCom.Parameters.AddWithValue("@pDELADDID", lblDELADDID.Text)

            myCom.CommandText = mySQL
            myCom.Connection = myDad.myOleConnection
            myCom.ExecuteScalar()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Saving P.O. Main Details.", "Error", False, False)
            myNewMainID = -1
        End Try
        Return myNewMainID

    End Function

    ''' <summary>
    ''' Inserts one s3POLINE row for the current schedule row in myRS, then adds its amounts to the
    ''' form-level PO totals and notes. Finally it marks the schedule row with bPOCREATED and the PO
    ''' number. The totals are only ever added to here, so they build up across calls for the same
    ''' PO. If any step throws, a message is shown and the totals and schedule flags are not updated
    ''' for that line.
    ''' </summary>
    Private Sub AddPOItem(ByVal myPONo As Long, ByVal mySuppID As String, ByVal myCurrID As Long, ByVal myExchRate As Double, ByVal myStaffID As String, ByVal myRS As ADODB.Recordset)
        Dim mySQL As String
        Dim mynewseed As String
        Dim myCom As New OleDbCommand
        Dim myToday As Date
        Dim myValueExVAT As Decimal
        Dim myVAT As Decimal
        Dim myTotal As Decimal

        ' Get new purchase order seed
        mynewseed = s3GBCode.GetNewSeed(myDad).ToString
        mySQL = ""

        Try
            ' Create the s3POLINE record 
            mySQL = "INSERT INTO s3POLINE"
            mySQL = mySQL & " (SYSID,pPONO,pCODE,pQTY,pDESC,pOURCODE,pNEWORREP,pINTOREXT,pVATABLE,"
            mySQL = mySQL & "pECUSTNAME,pECUSTREF,pEJOBNO,pIEMPNAME,pIDEPT,pIREF,pVALUE,pVAT,"
            mySQL = mySQL & "pTOTAL,pAUTH,pADDEDBY,pADDEDTIME,pADDEDDATE,pLASTUPDBY,pLASTUPDTIME,"
            mySQL = mySQL & "pLASTUPDDATE,pCOSTCENTRE,pSTATUS,pSTATUSDATE,pQTYREC,"
            mySQL = mySQL & "pSTOCKCRANGECOSTID,pCOLLATED,pACCCODE,SYSCURRENCIES,sEXCHRATE,pVATRATE) VALUES "
            mySQL = mySQL & "(" & mynewseed.ToString & ","
            mySQL = mySQL & myPONo.ToString & ","
            mySQL = mySQL & "'" & s3GBCode.CheckString(myRS.Fields("sSUPPCODE").Value) & "',"
            mySQL = mySQL & myRS.Fields("rQTY").Value.ToString & ","
            mySQL = mySQL & "'" & s3GBCode.CheckString(myRS.Fields("sSUPPDESC").Value) & "',"
            mySQL = mySQL & "'" & s3GBCode.CheckString(myRS.Fields("sOURCODE").Value) & "',"
            ' New or replacement = N
            mySQL = mySQL & "'N',"
            ' Internal or external = I
            mySQL = mySQL & "'I',"
            ' Vat applies = Vatable..
            mySQL = mySQL & "'Y',"
            ' Empty client Name, client REF, client jobno
            mySQL = mySQL & "'',"
            mySQL = mySQL & "'',"
            mySQL = mySQL & "'0',"
            ' Positional parameters again: pIEMPNAME must be added before pIREF to match the two ?
            ' marks.
            mySQL = mySQL & "?,"
            myCom.Parameters.AddWithValue("@pIEMPNAME", myStaffID)
            mySQL = mySQL & "'" & s3GBCode.CheckString(myDad.UserDept) & "',"
            mySQL = mySQL & "?,"
            myCom.Parameters.AddWithValue("@pIREF", "SO" & iOrdNo.ToString())
            ' Worked example: rQTY 2 and sRETAILCOST 10.00 at a cnstVATVALUE of 20 give value
            ' 20.00, VAT (20/100)*20 = 4.00 and total 24.00. The VAT is a percentage of the ex-VAT
            ' value.
            myValueExVAT = myRS.Fields("rQTY").Value * myRS.Fields("sRETAILCOST").Value
            myVAT = ((myRS.Fields("rQTY").Value * myRS.Fields("sRETAILCOST").Value) / 100) * s3GBCode.cnstVATVALUE
            ' The VAT is rounded to two decimals as text and converted back implicitly under
            ' Option Strict Off, so the total uses the rounded VAT.
            myTotal = (myRS.Fields("rQTY").Value * myRS.Fields("sRETAILCOST").Value) + Format(myVAT, "######,##0.00")
            ' The amounts are written as quoted text with exactly two decimals.
            mySQL = mySQL & "'" & Format(myValueExVAT, "########0.00") & "',"
            mySQL = mySQL & "'" & Format(myVAT, "########0.00") & "',"
            mySQL = mySQL & "'" & Format(myTotal, "########0.00") & "',"
            mySQL = mySQL & "'N',"
            mySQL = mySQL & myDad.UserId.ToString & ","
            mySQL = mySQL & "'" & Format(Now, "HH:mm") & "',"
            myToday = Now
            mySQL = mySQL & "'" & Format(myToday, "MM/dd/yyyy") & "',"
            mySQL = mySQL & myDad.UserId.ToString & ","
            mySQL = mySQL & "'" & Format(Now, "HH:mm") & "',"
            myToday = Now
            mySQL = mySQL & "'" & Format(myToday, "MM/dd/yyyy") & "',"
            mySQL = mySQL & s3GBCode.cnstDefCostCentre & ","
            ' Status is REQuested
            mySQL = mySQL & "'REQ',"
            mySQL = mySQL & "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"
            ' pQTYREC starts at zero, and the next value fills pSTOCKCRANGECOSTID with the
            ' schedule row's RANGEID.
            mySQL = mySQL & "0,"
            mySQL = mySQL & myRS.Fields("RANGEID").Value.ToString & ","
            ' No collate..
            mySQL = mySQL & "'False',"
            ' No accounts codes..
            mySQL = mySQL & "0,"
            ' Insert the currency ID
            mySQL = mySQL & myCurrID.ToString & ","
            ' Insert exchange rate
            mySQL = mySQL & myExchRate.ToString & ","
            ' Insert VAT Rate
            mySQL = mySQL & s3GBCode.cnstVATVALUE.ToString & ")"

            myCom.CommandText = mySQL
            myCom.Connection = myDad.myOleConnection
            myCom.ExecuteScalar()

            ' These running totals and the notes are form fields shared across AddPOItem calls.
            myPOValue = myPOValue + myValueExVAT
            myPOVAT = myPOVAT + myVAT
            myPOTotal = myPOTotal + myTotal

            ' Each line adds its from/to date range and notes to the PO notes, one block per
            ' schedule row.
            myPONotes = myPONotes + Format(myRS.Fields("dFROM").Value, "dd/MM/yyyy HH:mm") + " to " + Format(myRS.Fields("dTO").Value, "dd/MM/yyyy HH:mm") + vbCrLf + "Notes: " + myRS.Fields("vNOTES").Value + vbCrLf

            ' Update order sced record with PO No.
            UpdateData("agORDERSERVICESCHED", "bPOCREATED", "'True'", "SYSORDERSERVICESCHED=" + myRS.Fields("SYSORDERSERVICESCHED").Value.ToString)
            UpdateData("agORDERSERVICESCHED", "iPONO", myPONo.ToString, "SYSORDERSERVICESCHED=" + myRS.Fields("SYSORDERSERVICESCHED").Value.ToString)

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Adding P.O Item.", "Error", False, False)
        End Try

    End Sub

#End Region

#Region "Product Code Events and Methods"

    ''' <summary>
    ''' Negative row handles are not data rows, so only a real focused row is loaded for editing.
    ''' </summary>
    Private Sub GridOrdServices_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOrdServices.DoubleClick
        If GridViewOrdServices.FocusedRowHandle >= 0 Then
            GetServiceItem(GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString())
        End If
    End Sub

    ''' <summary>
    ''' Copies the focused row's quantity, code, description and list price into the edit boxes, and
    ''' looks up the stock and range ids by the row id. It then saves the old quantity, discount
    ''' price, type and list price. btnUpdateServiceItem_Click needs that saved state to subtract
    ''' the item's old value, so it must be filled before the user edits.
    ''' </summary>
    Private Sub GetServiceItem(ByVal myID As String)
        ' Populate Fields with Current Items details..
        Try
            txtServiceItemQty.Text = GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Qty")
            txtServiceItem.Text = GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Code")
            txtServiceItemDesc.Text = GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Desc")
            txtServiceItemPrice.Text = GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Item List")

            ' Correctly set stock and range id
            lblSERVICESTOCKID.Text = GetID("iSTOCKID", "agORDERSERVICECODES", "SYSORDERSERVICECODES=" + myID)
            lblSERVICERANGEID.Text = GetID("iRANGEID", "agORDERSERVICECODES", "SYSORDERSERVICECODES=" + myID)
            lblSERVICEITEMTYPEID.Text = GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Type Code")

            myOldQty = txtServiceItemQty.Text
            myOldDiscPrice = GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "Item Disc")
            myOldItemType = lblSERVICEITEMTYPEID.Text
            ' A non-numeric price text throws here, shows the error and leaves the saved state
            ' only partly updated.
            myOldListPrice = CDbl(txtServiceItemPrice.Text)
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error retrieving the item details.", "Error", False, False)
        End Try

    End Sub


    ''' <summary>
    ''' Saves the edited stock, range, quantity and list price to agORDERSERVICECODES for the
    ''' focused row. When bCalcPrices is set and the order is not FOC, it adjusts
    ''' agORDERPRICE.NetValue: first it subtracts the old line value from the old product type, then
    ''' adds the new line value to the new type. A line value is the discount price times quantity,
    ''' or the list price times quantity when the discount is zero. For example, an old discount of
    ''' 9.50 with quantity 2 subtracts 19. A new quantity of 3 at price 10 with no discount then
    ''' adds 30.
    ''' </summary>
    Private Sub btnUpdateServiceItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateServiceItem.Click
        Dim mySQL As String
        Dim MyCom As OleDbCommand
        Dim mycurrdisc As Double
        Dim mytempdiscount As Double
        Dim mytempValue As Double
        mySQL = ""
        MyCom = New OleDbCommand
        mycurrdisc = 0
        mytempdiscount = 0

        ' Implicit conversion from text; a non-numeric price throws before anything is written.
        mytempValue = txtServiceItemPrice.Text

        ' Update the item in the service codes table
        mySQL = "UPDATE agORDERSERVICECODES SET "
        mySQL = mySQL & "iSTOCKID=?,"
        MyCom.Parameters.AddWithValue("@iSTOCKID", lblSERVICESTOCKID.Text)
        mySQL = mySQL & "iRANGEID=?,"
        MyCom.Parameters.AddWithValue("@iRANGEID", lblSERVICERANGEID.Text)
        mySQL = mySQL & "rQTY=?,"
        MyCom.Parameters.AddWithValue("@rQTY", txtServiceItemQty.Text)
        mySQL = mySQL & "mLISTPRICE=?,"
        MyCom.Parameters.AddWithValue("@mLISTPRICE", txtServiceItemPrice.Text)
        mySQL = mySQL & "iMODBY=" & myDad.UserId.ToString & ","
        mySQL = mySQL & "dMODDATE='" & Format(Now, "MM/dd/yyyy HH:mm") & "'"
        mySQL = mySQL & " WHERE SYSORDERSERVICECODES=?"
        ' The WHERE parameter is added last because it is the last placeholder in the statement.
        MyCom.Parameters.AddWithValue("@SYSORDERSERVICECODES", GridViewOrdServices.GetRowCellValue(GridViewOrdServices.FocusedRowHandle, "ID").ToString)
        MyCom.CommandText = mySQL
        MyCom.Connection = myDad.myOleConnection
        ' execute the command
        Try
            MyCom.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Updating the Item.", "Error", False, False)
            ' Leaving here on failure means no price adjustment runs, so NetValue keeps the old
            ' item's value.
            Exit Sub
        End Try

        If True = bCalcPrices Then
            Dim myoldProdType As Long = 0

            ' We have to recalculate the supply price, component price and total price
            Dim bRecalced As Boolean = False

            ' Calc the duff values..
            myoldProdType = IsProdTypeCalc(myOldItemType)
            ' A zero result from IsProdTypeCalc means no agORDERPRICE row is adjusted for the old
            ' item.
            If Not myoldProdType = 0 Then
                If (Not myOldDiscPrice = 0) Then
                    mycurrdisc = Format(myOldDiscPrice, "0.00") * myOldQty
                Else
                    mycurrdisc = myOldListPrice * myOldQty
                End If

                If True = bCalcPrices Then
                    If Not IsFOC() Then

                        bRecalced = True

                        ' Invariant culture keeps a '.' decimal point inside the SQL arithmetic
                        ' expression.
                        UpdateData("agORDERPRICE", "NetValue", "NetValue-" & mycurrdisc.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & myoldProdType.ToString)

                    End If
                End If
            End If
        End If

        ' Now we've removed the old scenario, add in the new values after getting the new disount price..
        mytempValue = mytempValue + AddSwapItemPrice(lblSERVICESTOCKID.Text, "", "", "")
        ' The discount lookup uses the list price plus any swap price. The no-discount branch
        ' below uses the plain list price text.
        mytempdiscount = GetItemDiscount(lblCUSTID.Text, lblSERVICEITEMTYPEID.Text, mytempValue)
        ' Calc the duff values..

        If True = bCalcPrices Then
            Dim mynewProdType As Long = 0
            Dim bRecalced As Boolean = False
            ' We have to recalculate the supply price, component price and total price
            mynewProdType = IsProdTypeCalc(lblSERVICEITEMTYPEID.Text)

            If Not mynewProdType = 0 Then
                If Not mytempdiscount = 0 Then
                    mycurrdisc = Format(mytempdiscount, "0.00") * CDbl(txtServiceItemQty.Text)
                Else
                    mycurrdisc = CDbl(txtServiceItemPrice.Text) * CDbl(txtServiceItemQty.Text)
                End If
                If True = bCalcPrices Then
                    If Not IsFOC() Then
                        bRecalced = True
                        UpdateData("agORDERPRICE", "NetValue", "NetValue+" & mycurrdisc.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & mynewProdType.ToString)
                    End If
                End If
            End If
        End If

        ' A zero result means no current revision row exists for the order, so nothing is copied.
        Dim dirtytest As Integer = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")

        If Not dirtytest = 0 Then
            ' Order version > 0 
            CopyNewVerServiceCodes(iOrdNo, dirtytest.ToString)
            ' Copies the updated service codes and pricing into the current revision, so that
            ' version matches the live order.
            CopyNewVerPriceing(iOrdNo, dirtytest.ToString)

        End If

        ' Empty item fields
        ClearServiceItemInfo()
        ' Repopulate valid items
        PopServiceItems(iOrdNo)
        ' Marks the order items as changed for other code on the form to check.
        bItemsAmended = True
    End Sub

#End Region


#Region "Appointments Code "

    ''' <summary>
    ''' Refreshes the scheduler for the new visible range only when appointments for all orders are
    ''' shown.
    ''' </summary>
    Private Sub SchedServices_VisibleIntervalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SchedServices.VisibleIntervalChanged
        If True = Me.chkboxShowInfoForAllOrders.Checked Then
            PopServScheduler(iOrdNo, chkboxShowInfoForAllOrders.CheckState)
        End If

    End Sub


    ''' <summary>
    ''' Goes from range name to range SYSID, then to the default carcass colour id, then to the
    ''' colour name. Any failure, such as an unknown range, is swallowed and the carcass text keeps
    ''' its previous value.
    ''' </summary>
    Private Sub txtItemRange_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemRange.TextChanged
        Dim myID As String
        Dim myCol As String
        Dim strR As String
        Try
            strR = GetID("SYSID", "s3RANGES", "rRANGENAME='" + s3GBCode.CheckString(txtItemRange.Text) + "'").ToString
            myID = GetID("COLOURID", "s3RANGEDEFCARC", "RANGEID=" + strR + " AND cDEFAULT='True'").ToString

            myCol = GetText("s3COLOURS", "cNAME", "SYSID=" + myID)
            txtItemCarcass.Text = myCol
        Catch ex As Exception


        End Try

    End Sub

#End Region

#Region "Order Versioning"

    ''' <summary>
    ''' Reads the order's VERSION, treats 0 as 1, then adds one. So a stored 0 becomes 2 and a
    ''' stored 3 becomes 4.
    ''' </summary>
    Private Sub IncOrdVer()
        Dim myVer As Integer

        myVer = GetID("VERSION", "s3ORDERS", "SYSID=" & iOrdNo)
        If myVer = 0 Then
            myVer = 1
        End If
        myVer = myVer + 1

        UpdateData("s3ORDERS", "VERSION", myVer, "SYSID=" & iOrdNo)

    End Sub

    ''' <summary>
    ''' Places frmDoc inside the order documents tab as a child control. WinForms needs TopLevel
    ''' False before a Form can be added to another control's Controls collection. The tab caption
    ''' shows the document row count after popDocGrid has loaded the grid.
    ''' </summary>
    Public Sub popDocsTab()
        frmDoc.myMumSO = Me
        frmDoc.myDad = myDad
        frmDoc.docCategory = "Sales Order"
        frmDoc.linkID = iOrdNo

        frmDoc.TopLevel = False
        frmDoc.Visible = True
        frmDoc.Dock = DockStyle.Fill
        frmDoc.BringToFront()
        frmDoc.popDocGrid("")
        Me.xtpOrderDocs.Controls.Add(frmDoc)

        Me.xtpOrderDocs.Text = "Order Documents(" & frmDoc.grdDocsView.RowCount & ")"

    End Sub
#End Region

#Region "Context Help"
    ''' <summary>
    ''' Handles the hover help event. Under Option Strict Off, sender.text is late bound; if the
    ''' control has no Text member or its text is empty, the title falls back to "Help". The form
    ''' name, control name and title are then passed to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim mySender As String

        Try
            mySender = sender.text
        Catch ex As Exception
            mySender = "Help"
        End Try

        If mySender = "" Then
            mySender = "Help"
        End If
        ' sender.Name is also late bound and sits outside the Try, so a sender without Name throws
        ' here.
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, mySender, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth first and attaches DoHelp to the MouseHover event of every
    ''' nested control. Each call adds handlers again, so calling it more than once makes help fire
    ''' repeatedly.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        ' Check for Help Function
        For Each myCont As Control In ParentCont.Controls
            ' Check if the component has children
            If myCont.Controls.Count > 0 Then
                ' If it does, itterate within it
                ItterateControls(myCont)
            End If
            ' Add the Help Event Handler
            Try
                AddHandler myCont.MouseHover, New EventHandler(AddressOf DoHelp)

            Catch ex As Exception

            End Try
        Next

    End Sub

#End Region

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Help handlers are attached once, on load, so controls added later get none.
        ItterateControls(Me)

    End Sub


    Private Sub txtDefWorktop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefWorktop.SelectedIndexChanged

    End Sub


End Class
