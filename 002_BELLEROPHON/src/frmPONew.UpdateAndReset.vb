' Saves changes to an existing purchase order and resets the form for a new one. UpdatePO checks
' the supplier, customer and requested delivery date, asks for confirmation and rechecks the
' buyer's on-stop flag. It then works out the order's authorisation status from the item list's
' first column and rewrites the s3POMAIN header. Next it replaces every s3POLINE row for the order
' by deleting them and re-inserting from the list view inside one OleDb transaction. UnSetLevels
' and SetStockLevels mirror each other: one subtracts and the other adds each costed line's
' quantity to sONORDER in s3STOCKRANGELEVELS, and to sALLOCATED for collated lines. CheckString
' doubles single quotes for text placed in SQL literals, and ResetPO clears the form back to NEW
' mode.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form

#Region "User Controls"
#End Region

#Region "NEW ORDER Variables/Structures"
    '=======================================================================
    ' SUPPLIERS/CUSTOMERS/ITEMS/PO HAS  - Array structure declarations
    '=======================================================================

    '=======================================================================
    ' Current PO Settings - Variables
    '=======================================================================
#End Region

#Region "UPDATE ORDER"
    '=======================================================================
    ' Update the Purchase Order HEADER
    '=======================================================================
    Private Sub btnUpdatePO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdatePO.Click
        ' The click only hands over to UpdatePO, which does all the checking and saving.
        UpdatePO()
    End Sub
    ''' <summary>
    ''' Each check gates the next one. A failed check shows a message, the later steps are skipped,
    ''' and nothing reaches the database until the user answers Yes.
    ''' </summary>
    Private Sub UpdatePO()
        Dim x As Integer
        Dim tmpADORcd As New ADODB.Recordset
        Dim myReqDelDate As Date
        Dim myUpdate As Boolean = False
        Dim mySQL As String
        Dim mySQLDel As String
        Dim mySYSCURR As Long
        Dim myExchRate As Double
        Dim TotalAuth As Short = 0
        Dim TotalNotAuth As Short = 0
        Dim myIsDateInvalid As Boolean = False
        Dim myCmd As OleDbCommand
        Dim myDadPOrders As frmBellerophon
        Dim mySUPPREF As String
        Dim myNewSeed As Long
        Dim myST_SUPPNAME As Long
        Dim myValueExVat As Decimal
        Dim myVAT As Decimal
        Dim myTotal As Decimal
        Dim myAuthDate As Date
        Dim myAUTHBy As Integer
        Dim myST_AuthTime As Date

        'Check for Blanks
        If Not cboxSuppName.Text = "" Then
            ' myValidSuppName is not set on this branch, so its value comes from CheckSuppName or
            ' from earlier form state.
            CheckSuppName()
        Else
            cMsgBoxOK("Ok", "The Supplier Name is blank.", "Supplier Name Error")
            cboxSuppName.Focus()
            ' A blank supplier also skips the customer check, because that check is nested under
            ' myValidSuppName.
            myValidSuppName = False
        End If
        If myValidSuppName = True Then
            If Not cboxCustName.Text = "" Then
                CheckCustName()
            Else
                cMsgBoxOK("Ok", "The Customer Name is blank.", "Customer Name Error")
                cboxCustName.Focus()
                myValidCustName = False
            End If
        End If
        'Check if has been re-selected - Set by the Lostfocus routine
        If myValidSuppName = True Then
            ' SelectedIndex is later the index into arrSUPPNAME for the UPDATE. Typed text that
            ' matches no list entry gives -1 and is rejected here rather than failing on the array
            ' lookup.
            If cboxSuppName.SelectedIndex < 0 Then
                myValidSuppName = False
                cMsgBoxOK("Ok", "The Supplier Index is not valid. Please re-select.", "Supplier Error")
            End If
        End If
        If myValidCustName = True Then
            If cboxCustName.SelectedIndex < 0 Then
                myValidCustName = False
                cMsgBoxOK("Ok", "The Customer Index is not valid. Please re-select.", "Customer Error")
            End If
        End If
        If myValidSuppName = True And myValidCustName = True Then
            'Supplier has been checked - now check for Req Del Date
            If myIsDateInvalid = False Then
                If chkReqDelDate.Checked = True Then
                    ' Only the date parts are compared, so today's date passes even when the
                    ' picker's time is earlier than now.
                    If dtpReqDelDate.Value.Date < Now.Date Then
                        myIsDateInvalid = True
                        cMsgBoxOK("Ok", "You cannot Request a Delivery Date in the Past. Please check and Amend.", "Date Error")
                    End If
                Else
                    ' An unticked Requested Delivery Date box stops the update, so a date is
                    ' required before any save.
                    myIsDateInvalid = True
                    cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error")
                End If
            End If
            'Last Check for a Req Del Date thats not ok to the user
            If myIsDateInvalid = False Then
                ' Only a return of 1, the first (Yes) button, continues; any other answer ends the
                ' method without writing.
                If cMsgBox("Yes", "No", "Update Purchase Order No " & lblOrderNo.Text & "?", "Confirm Update") = 1 Then
                    'User has clicked Yes - So Update Everything even if it's the same to make coding easier
                    'Before Update - Check that they have not exceeded the purchasing limit.
                    'Note: Buyer's Limit is set on the Supplementry Menu
                    'If they are on stop they are not allowed to Process the P.O.
                    GetBuyersDetails()
                    ' myOnStop is read straight after GetBuyersDetails runs, so the on-stop state
                    ' is fetched at save time, not when the order was opened.
                    If myOnStop = True Then
                        'Cannot Amend Order
                        cMsgBoxOK("Ok", "Your User Status is now 'ON STOP - Over Spending Limit'. P.O. cannot be Updated.", "User Status Changed")
                        Exit Sub
                    Else
                        'Ok to Amend Order (within Limit - Or Orig. set authorised by himself or higher up)
                        'Check that Status is still Valid - A Item may have been deleted from an Auth P.O
                        If myCurrentMode = "AMEND" Then
                            'Check Status is Valid
                            For x = 0 To lviewItems.Items.Count - 1
                                ' SubItems(0) holds each item's authorisation flag, and anything
                                ' other than "N" counts as authorised. Example: flags Y, N, Y give
                                ' TotalAuth 2 and TotalNotAuth 1, so the status becomes PART
                                ' AUTHORISED.
                                If lviewItems.Items(x).SubItems(0).Text = "N" Then
                                    TotalNotAuth = TotalNotAuth + 1
                                Else
                                    TotalAuth = TotalAuth + 1
                                End If
                            Next
                            ' With an empty list both counts are 0, none of the three cases
                            ' matches, and lblStatus keeps whatever text it already had.
                            If TotalAuth > 0 And TotalNotAuth = 0 Then
                                lblStatus.Text = "AUTHORISED"
                                lblStatus.ForeColor = Color.Green
                                lblOrderNo.ForeColor = Color.Green
                            End If
                            If TotalAuth = 0 And TotalNotAuth > 0 Then
                                lblStatus.Text = "NOT AUTHORISED"
                                lblStatus.ForeColor = Color.Firebrick
                                lblOrderNo.ForeColor = Color.Firebrick
                            End If
                            If TotalAuth > 0 And TotalNotAuth > 0 Then
                                lblStatus.Text = "PART AUTHORISED"
                                lblStatus.ForeColor = Color.Blue
                                lblOrderNo.ForeColor = Color.Blue
                            End If
                        End If
                    End If
                    'Check if Request Del Date is being Used
                    mySQLDel = "NULL"
                    ' Nothing for a Date gives DateTime.MinValue; the picker value replaces it
                    ' only when the box is ticked.
                    myReqDelDate = Nothing
                    myCmd = New OleDbCommand
                    ' myDadPOrders refers to the same object as myDad, typed as frmBellerophon;
                    ' its myOleConnection carries every command in this method.
                    myDadPOrders = myDad
                    If chkReqDelDate.Checked = True Then
                        myReqDelDate = dtpReqDelDate.Value
                        ' The date goes into the SQL as quoted text, month first, then day, then a
                        ' four-digit year.
                        mySQLDel = "'" & Format(myReqDelDate, "MM/dd/yyyy").ToString & "'"
                    End If

                    'Update Header Main Table
                    Try
                        ' The SYSID from the array entry at the validated SelectedIndex is stored,
                        ' not the name shown in the combo box.
                        mySQL = "UPDATE s3POMAIN SET " & _
                        "pSUPPNAME = '" & arrSUPPNAME(cboxSuppName.SelectedIndex).SYSID.ToString & "', "
                        mySQL &= "pCUSTNAME ='" & arrCUSTNAME(cboxCustName.SelectedIndex).SYSID.ToString & "', "
                        ' CDec throws on text that is not a number, and the Catch below turns that
                        ' into the header error message before anything is written.
                        myValueExVat = CDec(lblTotalExVAT.Text)
                        myVAT = CDec(txtVAT.Text)
                        myTotal = CDec(lblTotal.Text)
                        ' "########0.00" gives at least one whole digit and exactly two decimals,
                        ' so 1234.5 becomes 1234.50 and 0.456 becomes 0.46.
                        mySQL &= "pVALUEEXVAT='" & Format(myValueExVat, "########0.00") & "',"
                        mySQL &= "pVAT='" & Format(myVAT, "########0.00") & "',"
                        mySQL &= "pTOTAL='" & Format(myTotal, "########0.00") & "',"
                        ' At most one of these three blocks adds the pAUTH columns. If lblStatus
                        ' matches none of them, for example a blank status, the stored
                        ' authorisation columns are left unchanged.
                        If lblStatus.Text = "AUTHORISED" Then
                            ' Authorisation is stamped with the current user, time and date, so
                            ' each re-save of an authorised order stamps it again.
                            myAUTHBy = CInt(myDad.UserId)
                            myST_AuthTime = Now()
                            myAuthDate = Now()

                            mySQL &= "pAUTH='" & "Y" & "',"
                            ' Str$ puts a leading space before a non-negative number, so user 12
                            ' is stored as " 12".
                            mySQL &= "pAUTHBY='" & Str$(myAUTHBy) & "',"
                            mySQL &= "pAUTHTIME='" & Format(myST_AuthTime, "HH:mm") & "',"
                            mySQL &= "pAUTHDATE='" & Format(myAuthDate, "MM/dd/yyyy") & "',"
                        End If
                        If lblStatus.Text = "NOT AUTHORISED" Then
                            myAUTHBy = 0
                            ' Orders not fully authorised store user 0, time 00:00 and the date
                            ' 01/01/9999 in place of a real authorisation stamp.
                            myST_AuthTime = CDate("00:00")
                            myAuthDate = CDate("01/01/9999")

                            mySQL &= "pAUTH='" & "N" & "',"
                            mySQL &= "pAUTHBY='" & Str$(myAUTHBy) & "',"
                            mySQL &= "pAUTHTIME='" & Format(myST_AuthTime, "HH:mm") & "',"
                            mySQL &= "pAUTHDATE='" & Format(myAuthDate, "MM/dd/yyyy") & "',"
                        End If
                        If lblStatus.Text = "PART AUTHORISED" Then
                            myAUTHBy = 0
                            myST_AuthTime = CDate("00:00")
                            myAuthDate = CDate("01/01/9999")

                            ' "P" marks part authorisation. Like "N", it clears the authorising
                            ' user, time and date.
                            mySQL &= "pAUTH='" & "P" & "',"
                            mySQL &= "pAUTHBY='" & Str$(myAUTHBy) & "',"
                            mySQL &= "pAUTHTIME='" & Format(myST_AuthTime, "HH:mm") & "',"
                            mySQL &= "pAUTHDATE='" & Format(myAuthDate, "MM/dd/yyyy") & "',"
                        End If
                        mySQL &= "pLASTUPDBY='" & Str$(myDad.UserId) & "',"
                        mySQL &= "pLASTUPDTIME='" & Format(Now(), "HH:mm") & "',"
                        mySQL &= "pLASTUPDDATE='" & Format(Now(), "MM/dd/yyyy") & "',"
                        ' CheckString doubles each single quote, so it's is sent as it''s and
                        ' stays inside the quoted literal.
                        mySQL &= "pSUPPREF='" & CheckString(txtSuppRef.Text) & "',"
                        mySQL &= "pREQDELDATE=" & mySQLDel & ","
                        mySQL &= "pNOTES='" & CheckString(txtNotes.Text) & "' "
                        ' Only the row whose pPONO equals the order number on the label is
                        ' changed.
                        mySQL &= "WHERE pPONO='" & lblOrderNo.Text & "'"
                        'Update the main Order record with Label Info
                        myCmd.CommandText = mySQL
                        myCmd.Connection = myDadPOrders.myOleConnection
                        myCmd.ExecuteScalar()

                    Catch ex As Exception
                        ' Exiting here means the line rewrite below never starts, so the existing
                        ' item rows are untouched.
                        cMsgBoxOK("Ok", "Error Updating P.O. Main Details.", "Error")
                        Exit Sub
                    End Try

                    'Now update IT ALL again - Bit easier than deciding what changed and what hasn't
                    'First delete all the POs items (in one transaction with their re-insert, so a failed insert keeps them)
                    Dim myPOTrans As OleDbTransaction = myDadPOrders.myOleConnection.BeginTransaction()
                    ' The delete runs inside myPOTrans, so a failure in any later insert rolls the
                    ' old lines back into place.
                    mySQL = "DELETE FROM s3POLINE WHERE pPONO='" & lblOrderNo.Text & "'"
                    myCmd.CommandText = mySQL
                    myCmd.Connection = myDadPOrders.myOleConnection
                    ' Once a transaction is open on the connection, each command on it must carry
                    ' that transaction; myCmd keeps it for every insert below.
                    myCmd.Transaction = myPOTrans
                    myCmd.ExecuteScalar()
                    'Get Currency and Exchange Rate based on Suppliers Currency - passed in as the SYSCURR - get rate from FX Table
                    mySYSCURR = s3GBCode.GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & arrSUPPNAME(cboxSuppName.SelectedIndex).SYSID.ToString, myDad)
                    ' A GetID result of 0 for the supplier's currency falls back to the currency
                    ' row flagged bHOMECURR='True'.
                    If mySYSCURR = 0 Then
                        mySYSCURR = s3GBCode.GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'", myDad)
                    End If
                    'Get Exchange Rate (Done this way for use with Foreign Supplier Support)
                    myExchRate = s3GBCode.GetDouble("rEXCHRATE", "agCURRENCIES", "SYSCURRENCIES=" & mySYSCURR.ToString, myDad)
                    'Finished setting up current variables - Now insert each record into the DB.
                    Try
                        'Loop through and insert the items into the POLINE table
                        For x = 0 To lviewItems.Items.Count - 1
                            'Get New SYSID from Seed Table
                            myNewSeed = s3GBCode.GetNewSeed(myDad, myPOTrans)
                            ' A fresh seed is taken inside the transaction for each line, so each
                            ' inserted line gets its own SYSID.
                            myST_SUPPNAME = CLng(myNewSeed.ToString)
                            mySQL = "INSERT INTO s3POLINE"
                            mySQL &= " (SYSID,pPONO,pCODE,pQTY,pDESC,pOURCODE,pNEWORREP,pINTOREXT,pVATABLE,"
                            mySQL &= "pECUSTNAME,pECUSTREF,pEJOBNO,pIEMPNAME,pIDEPT,pIREF,pVALUE,pVAT,"
                            mySQL &= "pTOTAL,pAUTH,pADDEDBY,pADDEDTIME,pADDEDDATE,pLASTUPDBY,pLASTUPDTIME,"
                            mySQL &= "pLASTUPDDATE,pCOSTCENTRE,pSTATUS,pSTATUSDATE,pQTYREC,"
                            mySQL &= "pSTOCKCRANGECOSTID,pCOLLATED,pACCCODE,SYSCURRENCIES,sEXCHRATE,pPACKSIZE,pVATRATE) VALUES "
                            ' Of the 36 columns, SYSID, SYSCURRENCIES, sEXCHRATE and pVATRATE are
                            ' written straight into the SQL; the other 32 use ? placeholders.
                            mySQL &= "(" & myST_SUPPNAME.ToString & ","
                            mySQL &= "?,?,?,?,?,?,?,?,?,?,"
                            mySQL &= "?,?,?,?,?,?,?,?,?,?,"
                            mySQL &= "?,?,?,?,?,?,?,?,?,?,"
                            mySQL &= "?,"
                            mySQL &= mySYSCURR.ToString & ","
                            mySQL &= myExchRate.ToString & ","
                            mySQL &= "?,"
                            ' The same cnstVATVALUE goes into pVATRATE on every line.
                            mySQL &= cnstVATVALUE.ToString & ")"
                            ' The command is reused for every line; without this clear the
                            ' parameter list would grow by 32 each time round.
                            myCmd.Parameters.Clear()
                            ' OleDb binds ? by position only, so each AddWithValue must keep the
                            ' column-list order. For example, the 5th parameter, SubItems(10),
                            ' fills pOURCODE, and the 31st, SubItems(31), fills pACCCODE.
                            myCmd.Parameters.AddWithValue("?", lblOrderNo.Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(1).Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(2).Text)
                            ' mySUPPREF is only a holder here; SubItems(3) goes to pDESC.
                            mySUPPREF = lviewItems.Items(x).SubItems(3).Text
                            myCmd.Parameters.AddWithValue("?", mySUPPREF)
                            mySUPPREF = lviewItems.Items(x).SubItems(10).Text
                            myCmd.Parameters.AddWithValue("?", mySUPPREF)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(4).Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(5).Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(7).Text)
                            mySUPPREF = lviewItems.Items(x).SubItems(14).Text
                            myCmd.Parameters.AddWithValue("?", mySUPPREF)
                            mySUPPREF = lviewItems.Items(x).SubItems(15).Text
                            myCmd.Parameters.AddWithValue("?", mySUPPREF)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(16).Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(17).Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(12).Text)
                            mySUPPREF = lviewItems.Items(x).SubItems(13).Text
                            myCmd.Parameters.AddWithValue("?", mySUPPREF)
                            ' The list keeps amounts as text. They are parsed and re-formatted to
                            ' two decimals, so 12.5 is sent as 12.50.
                            myValueExVat = CDec(lviewItems.Items(x).SubItems(6).Text)
                            myVAT = CDec(lviewItems.Items(x).SubItems(8).Text)
                            myTotal = CDec(lviewItems.Items(x).SubItems(9).Text)
                            myCmd.Parameters.AddWithValue("?", Format(myValueExVat, "########0.00"))
                            myCmd.Parameters.AddWithValue("?", Format(myVAT, "########0.00"))
                            myCmd.Parameters.AddWithValue("?", Format(myTotal, "########0.00"))
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(0).Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(18).Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(19).Text)
                            ' The added and last-updated dates are parsed from list text and
                            ' re-sent month first. Text CDate cannot read throws here and rolls
                            ' back the whole line rewrite.
                            myAuthDate = CDate(lviewItems.Items(x).SubItems(20).Text)
                            myCmd.Parameters.AddWithValue("?", Format(myAuthDate, "MM/dd/yyyy"))
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(21).Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(22).Text)
                            myAuthDate = CDate(lviewItems.Items(x).SubItems(23).Text)
                            myCmd.Parameters.AddWithValue("?", Format(myAuthDate, "MM/dd/yyyy"))
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(25).Text)
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(26).Text)
                            ' pSTATUSDATE becomes the current date and time on every update,
                            ' because all lines are re-inserted.
                            myCmd.Parameters.AddWithValue("?", Format(Now(), "MM/dd/yyyy HH:mm"))
                            ' Quantity received, costing ID, account code and pack size are sent
                            ' as Decimal, and the other list values as strings.
                            myCmd.Parameters.AddWithValue("?", CDec(lviewItems.Items(x).SubItems(27).Text))
                            myCmd.Parameters.AddWithValue("?", CDec(lviewItems.Items(x).SubItems(28).Text))
                            myCmd.Parameters.AddWithValue("?", lviewItems.Items(x).SubItems(29).Text)
                            myCmd.Parameters.AddWithValue("?", CDec(lviewItems.Items(x).SubItems(31).Text))
                            myCmd.Parameters.AddWithValue("?", CDec(lviewItems.Items(x).SubItems(32).Text))
                            'Prepare Connection to the Database.
                            myCmd.CommandText = mySQL
                            myCmd.Connection = myDadPOrders.myOleConnection
                            myCmd.ExecuteScalar()
                        Next
                        ' Commit comes only after every line is inserted. Setting myPOTrans to
                        ' Nothing keeps the Catch below from calling Rollback on a committed
                        ' transaction if the later steps throw.
                        myPOTrans.Commit()
                        myPOTrans = Nothing
                        'Order has been saved
                        If lblStatus.Text = "AUTHORISED" Then
                            ' GetBuyersDetails runs again only for authorised orders, after the
                            ' commit.
                            GetBuyersDetails()
                        End If
                        cMsgBoxOK("Ok", "Purchase Order No " & lblOrderNo.Text & " has been Updated.", "Update Confirmed")
                    Catch ex As Exception
                        ' Rollback restores the deleted lines. The header UPDATE ran before the
                        ' transaction began, so it stays as written.
                        If myPOTrans IsNot Nothing Then myPOTrans.Rollback()
                        cMsgBoxOK("Ok", "Error Updating P.O. Item Details.", "Error")
                    End Try

                End If
            End If
        End If
    End Sub
#End Region
    '=======================================================================
    ' Remove P.O. Qty from On Order QTY and Allocated 
    ' NB: No Entry is made to the S/Moves file for the transaction until the
    ' whole P.O. is confirmed as being collated.
    '=======================================================================
    Private Sub UnSetLevels(ByVal myPONO As String)
        ' Takes a P.O.'s lines back off the stock levels. For each line whose costing ID finds a
        ' costing row, pQTY is subtracted from sONORDER, and from sALLOCATED too when the line is
        ' collated.
        Dim tmpADORcd As New ADODB.Recordset
        Dim StockLevels As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myLSQL As String = ""
        Dim myCmd As OleDbCommand
        Dim myDadPOrders As frmBellerophon
        Dim myLevel As Long
        myCmd = New OleDbCommand
        myDadPOrders = myDad
        'Get Items casecade info (All Items on the Selected P.O.)
        mySQL = "SELECT * FROM s3POLINE WHERE pPONO=" & myPONO
        ' A keyset cursor reports a real RecordCount; a forward-only cursor gives -1, and the loop
        ' below would then be skipped.
        tmpADORcd.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If tmpADORcd.RecordCount > 0 Then
            tmpADORcd.MoveFirst()
            Do While Not tmpADORcd.EOF
                'Set the SQL Strong to try and match a record in the Levels Table. (Current Poster ID, StockID, WarehouseID)
                mySQL = "SELECT TOP 1 * FROM s3STOCKRANGECOSTING WHERE SYSID="
                ' FixNullInt is applied because pSTOCKCRANGECOSTID can be NULL on a line.
                myLevel = FixNullInt(tmpADORcd.Fields("pSTOCKCRANGECOSTID").Value)
                mySQL = mySQL & myLevel.ToString
                StockLevels.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                ' A line whose costing ID matches no s3STOCKRANGECOSTING row changes no levels.
                If StockLevels.RecordCount > 0 Then
                    'Stock Range exists - So update the order qty and place 
                    If FixNullBool(tmpADORcd.Fields("pCOLLATED").Value) Then
                        ' The subtraction is done in SQL, so it works from the stored value at the
                        ' moment of the update. Example: sALLOCATED 10 and pQTY 4 leave 6.
                        myLSQL = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=sALLOCATED- " & tmpADORcd.Fields("pQTY").Value.ToString & _
                        " WHERE sSTOCKID=" & StockLevels.Fields("sSTOCKID").Value.ToString & _
                        " AND sRANGEID=" & StockLevels.Fields("sRANGEID").Value.ToString
                        myCmd.CommandText = myLSQL
                        myCmd.Connection = myDadPOrders.myOleConnection
                        myCmd.ExecuteScalar()
                    End If
                    'Update On Order Records for Allocated
                    myLSQL = "UPDATE s3STOCKRANGELEVELS SET sONORDER=sONORDER- " & tmpADORcd.Fields("pQTY").Value.ToString & _
                    " WHERE sSTOCKID=" & StockLevels.Fields("sSTOCKID").Value.ToString & _
                    " AND sRANGEID=" & StockLevels.Fields("sRANGEID").Value.ToString
                    ' sONORDER is reduced for every costed line, collated or not. The WHERE
                    ' matches on stock and range, so each level row for that pair changes.
                    myCmd.CommandText = myLSQL
                    myCmd.Connection = myDadPOrders.myOleConnection
                    myCmd.ExecuteScalar()
                End If
                ' StockLevels is reused for every line, so it must be closed before the next Open.
                StockLevels.Close()
                tmpADORcd.MoveNext()
            Loop
        End If
        tmpADORcd.Close()
    End Sub
    '=======================================================================
    ' Set Sale Qty into On Order QTY and Allocated 
    ' NB: No Entry is made to the S/Moves file for the transaction until the
    ' whole P.O. is confirmed as being collated.
    '=======================================================================
    Private Sub SetStockLevels(ByVal myPoNo As String)
        ' Adds each costed line's pQTY to sONORDER, and to sALLOCATED for collated lines. Unlike
        ' UnSetLevels, it reads the current level through GetID first and writes back the sum.
        Dim mySQL As String = ""
        Dim myLSQL As String = ""
        Dim tmpADORcd As New ADODB.Recordset
        Dim myCmd As OleDbCommand
        Dim myDadPOrders As frmBellerophon
        Dim myONORDER As Integer = 0
        Dim myOnOrderQty As Integer = 0
        Dim myAllocated As Integer = 0
        Dim myAllocatedQty As Integer = 0

        myCmd = New OleDbCommand
        myDadPOrders = myDad
        'Get Items casecade info
        mySQL = "SELECT s3POLINE.SYSID, s3POLINE.pPONO, s3POLINE.pCODE, " & _
            "s3POLINE.pQTY, s3POLINE.pSTOCKCRANGECOSTID, s3STOCKRANGECOSTING.sSTOCKID, " & _
            "s3STOCKRANGECOSTING.sRANGEID, s3POLINE.pOURCODE, s3POLINE.pCOLLATED " & _
            "FROM s3POLINE LEFT OUTER JOIN " & _
            "s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID " & _
            "WHERE pPONO=" & myPoNo
        ' The LEFT OUTER JOIN keeps lines with no costing row; for those, sSTOCKID and sRANGEID
        ' come back NULL.
        tmpADORcd.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If tmpADORcd.RecordCount > 0 Then
            tmpADORcd.MoveFirst()
            Do While Not tmpADORcd.EOF  'Loop once for each Item on the Purchase Order
                ' Only lines with a non-zero costing ID touch the levels table.
                If (FixNullInt(tmpADORcd.Fields("pSTOCKCRANGECOSTID").Value) <> 0) Then
                    'On Order Calculator
                    myONORDER = CInt(FixNullInt(GetID("sONORDER", "s3STOCKRANGELEVELS", "sSTOCKID=" & tmpADORcd.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & tmpADORcd.Fields("sRANGEID").Value.ToString, myDad)))
                    ' Example: sONORDER 20 and a line pQTY of 5 write back 25.
                    myOnOrderQty = CInt(myONORDER + tmpADORcd.Fields("pQTY").Value)
                    'Set the SQL Strong to try and match a record in the Levels Table. (Current Poster ID, StockID, WarehouseID)
                    'Update On Order Records for Allocated
                    myLSQL = "UPDATE s3STOCKRANGELEVELS SET sONORDER=" & myOnOrderQty.ToString & _
                    " WHERE sSTOCKID=" & tmpADORcd.Fields("sSTOCKID").Value.ToString & _
                    " AND sRANGEID=" & tmpADORcd.Fields("sRANGEID").Value.ToString
                    myCmd.CommandText = myLSQL
                    myCmd.Connection = myDadPOrders.myOleConnection
                    myCmd.ExecuteScalar()

                    'Collated On Order Calculator
                    If FixNullBool(tmpADORcd.Fields("pCOLLATED").Value) Then
                        ' sALLOCATED is raised only for collated lines, matching the extra
                        ' subtraction in UnSetLevels.
                        myAllocated = CInt(FixNullInt(GetID("sALLOCATED", "s3STOCKRANGELEVELS", "sSTOCKID=" & tmpADORcd.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & tmpADORcd.Fields("sRANGEID").Value.ToString, myDad)))
                        ' Example: sALLOCATED 3 with pQTY 5 write back 8.
                        myAllocatedQty = CInt(myAllocated + tmpADORcd.Fields("pQTY").Value)
                        myLSQL = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=" & myAllocatedQty.ToString & _
                        " WHERE sSTOCKID=" & tmpADORcd.Fields("sSTOCKID").Value.ToString & _
                        " AND sRANGEID=" & tmpADORcd.Fields("sRANGEID").Value.ToString
                        myCmd.CommandText = myLSQL
                        myCmd.Connection = myDadPOrders.myOleConnection
                        myCmd.ExecuteScalar()
                    End If
                End If
                tmpADORcd.MoveNext()
            Loop
        End If
        tmpADORcd.Close()
    End Sub
    ''' <summary>
    ''' Returns the text with every single quote doubled so it can sit inside a quoted SQL literal.
    ''' Empty or Nothing input returns an empty string, since Len gives 0 and the loop never runs.
    ''' </summary>
    Private Function CheckString(ByVal myString As String) As String
        Dim x As Integer
        Dim mySQLInsert As String = ""
        ' Mid and Len are 1-based, so x runs from 1 to the length.
        For x = 1 To Len(myString)
            If Mid(myString, x, 1) = "'" Then
                mySQLInsert = mySQLInsert & "'"
            End If
            mySQLInsert = mySQLInsert & Mid(myString, x, 1)
        Next
        'The mySQLString is the converted string to be used instead
        CheckString = mySQLInsert
    End Function
#Region "Reset Purchase Order"
    ''' <summary>
    ''' ResetPO runs only on the first (Yes) button; otherwise the form is left as it is.
    ''' </summary>
    Private Sub btnNewPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewPO.Click
        If cMsgBox("Yes", "No", "All current P.O. information will be cleared. Continue?", "Confirm P.O. New") = 1 Then
            ResetPO()
        End If
    End Sub
    ''' <summary>
    ''' Puts the form back to a blank order. Setting myCurrentMode to NEW keeps UpdatePO from
    ''' recounting item authorisation, which it does only in AMEND mode.
    ''' </summary>
    Private Sub ResetPO()
        'Reset the Current order
        cboxSuppName.Text = ""
        cboxCustName.Text = ""
        ClearAllInfo()
        ResetItems()
        lblOrderedBy.Text = myDad.lbluser.Text
        lblTime.Text = Format(Now(), "HH:mm")
        ' The form shows day-first dates, while the SQL text in this class is written month first.
        lblDate.Text = Format(Now(), "dd/MM/yyyy")
        ' lblPeriodNo is filled from myCurrentPeriod, read right after CalcPeriodNo runs.
        CalcPeriodNo()
        lblPeriodNo.Text = CStr(myCurrentPeriod)
        lblSuppCode.Text = ""
        ' ID labels get "0" rather than blank, while the text fields are emptied.
        lblSUPID.Text = "0"
        txtSupAddress.Text = ""
        lblContact.Text = ""
        lblCustNo.Text = ""
        txtSuppRef.Text = ""
        txtDelAddress.Text = ""
        lblOrderNo.Text = ""
        ' txtNeworRep starts as "N" and txtIntorExt as "I", and the internal panel is shown and
        ' the external one hidden to match.
        txtNeworRep.Text = "N"
        txtIntorExt.Text = "I"
        txtCostCentre.Text = ""
        txtAccCode.Text = ""
        lblCostCentreID.Text = "0"
        lblAccCodeID.Text = "0"
        pInternal.Visible = True
        pExternal.Visible = False
        lblStatus.Text = ""
        GetBuyersDetails()
        ' A new order starts with myCurrentPOAuth set to "N".
        myCurrentPOAuth = "N"
        myCurrentMode = "NEW"
        btnCopyPO.Enabled = False
        ' The delivery date box starts unticked, so UpdatePO asks for a date before it will save.
        chkReqDelDate.Checked = False
        dtpReqDelDate.Value = Now()
        txtNotes.Text = ""
    End Sub
    ''' <summary>
    ''' Turns off the add, update, save, clear and delete buttons in one place.
    ''' </summary>
    Private Sub DisableButtons()
        btnAddItem.Enabled = False
        btnUpdateItem.Enabled = False
        btnSavePO.Enabled = False
        btnUpdatePO.Enabled = False
        btnClearAll.Enabled = False
        btnDelItem.Enabled = False
    End Sub
#End Region

    ''' <summary>
    ''' Inserts one s3PURCHASINGPOWER row whose SYSID comes from GetNewSeed. The loop runs once, and
    ''' any error is shown in a message box instead of being thrown.
    ''' </summary>
    Public Sub GenerateSYSIDs()
        Dim x As Integer
        Dim myCmd As OleDbCommand
        Dim myDadBUILDINGW As frmBellerophon
        Dim mySQLInsert As String
        Dim myIdent As Long
        myCmd = New OleDbCommand
        myDadBUILDINGW = myDad
        For x = 1 To 1
            Try
                mySQLInsert = "INSERT INTO s3PURCHASINGPOWER (SYSID) VALUES ("
                ' GetNewSeed is called here without a transaction, unlike the per-line calls in
                ' UpdatePO.
                myIdent = GetNewSeed(myDadBUILDINGW)
                mySQLInsert = mySQLInsert & myIdent.ToString & ")"
                myCmd.CommandText = mySQLInsert
                myCmd.Connection = myDadBUILDINGW.myOleConnection
                myCmd.ExecuteScalar()
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
            End Try
        Next
    End Sub

End Class
