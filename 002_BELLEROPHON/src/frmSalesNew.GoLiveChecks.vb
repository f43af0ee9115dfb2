' Decides whether a sales order may go live, and holds the lookups, key filters and clipboard
' handlers used on the order form. CheckOrderBeforeLive runs an ordered chain of checks against
' the order in iOrdNo and returns the message of the first failure, or an empty string when all
' pass. Along the way it calls GetInvoiceTot, AllItemsPublished and CheckCustCreditLimit. The
' lookup buttons write the chosen ID straight to the database as soon as it is picked.
' OrderSchedRoutes links the order to the scheduled route for a date, either replacing or updating
' that link.
Imports ADODB


Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the outlet text as it was before the outlet lookup replaces it.
    ''' </summary>
    Private sOldOutletName As String

    ''' <summary>
    ''' The progress ID last picked through the lookup; the same value is written to
    ''' s3ORDERS.ORDPROGRESS.
    ''' </summary>
    Private iOrderProgressID As Long



    ''' <summary>
    ''' Finds scheduled route rows that belong to the route in lblROUTEID and fall on myDate, and
    ''' uses only the first match. With myUpdate False it deletes every s3ORDERSCHEDROUTES row for
    ''' the order and inserts one new link row. With True it rewrites the route, user and timestamp
    ''' on the order's existing rows and creates no row. If no scheduled route matches, nothing is
    ''' changed.
    ''' </summary>
    Private Sub OrderSchedRoutes(ByVal myDate As Date, ByVal myUpdate As Boolean)

        ' the idea of this code is that we are completely overwriting any current routes assigned for the order
        ' delete all routes for the order

        Dim sSQL As String = ""
        Dim rs As New ADODB.Recordset


        ' lblROUTEID is placed unquoted into the SQL, so it must hold a numeric ID; the date is
        ' compared as MM/dd/yyyy text.
        sSQL = "SELECT s3DISPSCHEDULEDROUTES.SYSID FROM s3DISPSCHEDULEDROUTES " _
               & "INNER JOIN s3DISPROUTESCHEDID ON s3DISPSCHEDULEDROUTES.dROUTEID = s3DISPROUTESCHEDID.SYSID INNER JOIN s3DISPROUTES ON s3DISPROUTESCHEDID.sSCHEDID = s3DISPROUTES.SYSID WHERE (s3DISPROUTES.SYSID = " & Me.lblROUTEID.Text & ") " _
               & "AND (s3DISPSCHEDULEDROUTES.dDATE = '" & Format(myDate, "MM/dd/yyyy") & "') " _
               & "ORDER BY s3DISPSCHEDULEDROUTES.dDATE"

        ' A keyset cursor is used so that RecordCount returns a real count rather than -1.
        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            If myUpdate = False Then
                ' Deleting first leaves the order with exactly one route link once the insert
                ' below runs.
                DelData("s3ORDERSCHEDROUTES", "oORDERID=" & iOrdNo)
                ' The new SYSID comes from GetNewSeed, and the timestamp is stored as MM/dd/yyyy
                ' HH:mm text.
                SaveData("s3ORDERSCHEDROUTES", "SYSID,oORDERID,oSCHEDROUTEID,iUSERID,dDATETIME", s3GBCode.GetNewSeed(myDad).ToString() & "," _
                                                                & iOrdNo & "," _
                                                                & rs.Fields("SYSID").Value.ToString() & "," _
                                                                & myDad.UserId.ToString() & ",'" _
                                                                & Format(Now(), "MM/dd/yyyy HH:mm") & "'")

            Else
                UpdateData("s3ORDERSCHEDROUTES", "oSCHEDROUTEID", rs.Fields("SYSID").Value.ToString(), "oORDERID=" & iOrdNo)
                UpdateData("s3ORDERSCHEDROUTES", "iUSERID", myDad.UserId.ToString(), "oORDERID=" & iOrdNo)
                UpdateData("s3ORDERSCHEDROUTES", "dDATETIME", "'" & Format(Now(), "MM/dd/yyyy HH:mm") & "'", "oORDERID=" & iOrdNo)

            End If
        End If

        rs.Close()

    End Sub

    ''' <summary>
    ''' Checks the user's permission first and exits silently if it is refused. The audit text reads
    ''' txtOrdProgress after the lookup, so it relies on ShowLookUp having put the chosen
    ''' description there.
    ''' </summary>
    Private Sub btnLUOrderProgress_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnLUOrderProgress.Click
        Dim iLookupID As Long
        Dim sOldOrdProg As String

        ' Tests User Permissions
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub


        iLookupID = 0
        ' Captured before the lookup, because the lookup overwrites the text box and the audit
        ' message needs the old value.
        sOldOrdProg = Me.txtOrdProgress.Text

        iLookupID = ShowLookUp("SELECT oDESCRIPTION,SYSID FROM s3ORDERPROGRESS ORDER BY oORDER ASC", "Order Progress,ID", Me.txtOrdProgress)
        ' A zero ID means nothing was picked, and the database is left untouched.
        If iLookupID <> 0 Then
            iOrderProgressID = iLookupID
            UpdateData("s3ORDERS", "ORDPROGRESS", iOrderProgressID.ToString, "SYSID=" & iOrdNo)
            UpdateUserModified()
            GetUserUpdateInfo()

            ' The change is recorded only when bRecChanges is on.
            If bRecChanges = True Then RecChange("Changed the Order Progress from '" & sOldOrdProg & _
                                                     "' to '" & Me.txtOrdProgress.Text & "'.")
        End If


    End Sub

    ''' <summary>
    ''' Each check is guarded by sItems = "", so once one fails the later ones are skipped and only
    ''' that message is returned. The order therefore matters: for example, an order with no
    ''' customer never reaches the customer status or credit limit checks. The messages are
    ''' lower-case clauses.
    ''' </summary>
    Private Function CheckOrderBeforeLive() As String
        Dim sItems As String = ""
        Dim iCode As Long = 0
        ' Check Customer Assigned
        Dim iCust As Long = 0
        iCust = GetID("CUSTID", "s3ORDERS", "SYSID=" & iOrdNo)
        If sItems = "" Then If iCust = 0 Then sItems = "there is No Customer Assigned."
        ' Check Delivery and Invoice Address IDs
        If sItems = "" Then If GetID("DELID", "s3ORDERS", "SYSID=" & iOrdNo) = 0 Or _
           GetID("DELADDID", "s3ORDERS", "SYSID=" & iOrdNo) = 0 Then sItems = "there is No Delivery Assigned."
        ' Sales Person
        If sItems = "" Then If GetID("sSALES", "s3ORDERINFO", "sORDERID=" & iOrdNo) = 0 Then sItems = "there is No Sales Person Assigned."
        ' Default Range  
        If sItems = "" Then If GetID("sDEFRANGE", "s3ORDERINFO", "sORDERID=" & iOrdNo) = 0 Then sItems = "there is No Default Range Assigned."
        ' Check Default Carcass       
        If sItems = "" Then If GetID("sDEFCARC", "s3ORDERINFO", "sORDERID=" & iOrdNo) = 0 Then sItems = "there is No Default Carcass Assigned."
        ' <Order Category LEVEL 1> + <Order Type LEVEL 2> + <Order Schedule Type LEVEL 3> + <Order Charge Type LEVEL 4> -Order CrossCharge Type LEVEL 5 + New/Additional LEVEL 6+ Full/Sundry LEVEL 7
        If sItems = "" Then
            ' If the order has no s3ORDERTYPE row, all seven level checks are skipped and the
            ' missing order type is reported instead.
            If Not GetID("sORDID", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then
                If sItems = "" Then If GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then sItems = "there is No Order Category(1) Assigned."
                If sItems = "" Then If GetID("sLEVEL2", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then sItems = "there is No Order Type(2) Assigned."
                If sItems = "" Then If GetID("sLEVEL3", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then sItems = "there is No Order Schedule Type(3) Assigned."
                If sItems = "" Then
                    iCode = GetID("sLEVEL4", "s3ORDERTYPE", "sORDID=" & iOrdNo)
                    If iCode = 0 Then
                        sItems = "there is No Order Charge Type(4) Assigned."
                    Else
                        ' An FOC charge type also needs reason 1. When it is present, bLIVEFOC1 is
                        ' set True; this function only ever sets it True and never resets it.
                        If GetText("s3ORDERTYPELEVEL4", "lDESC", "SYSID=" & iCode.ToString) = "FOC" Then
                            If GetID("sREASON1", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then
                                sItems = "there is No Order Charge Type(4) FOC Reason Assigned."
                            Else
                                bLIVEFOC1 = True
                            End If
                        End If
                    End If
                End If
                ' Check cross Charge if Active
                If sItems = "" Then
                    ' Level 5 is optional, and zero passes. Only a FREE cross charge needs reason
                    ' 2, and it sets bLIVEFOC2 True.
                    iCode = GetID("sLEVEL5", "s3ORDERTYPE", "sORDID=" & iOrdNo)
                    If Not iCode = 0 Then
                        If GetText("s3ORDERTYPELEVEL5", "lDESC", "SYSID=" & iCode.ToString) = "FREE" Then
                            If Not GetID("sREASON2", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then
                                bLIVEFOC2 = True
                            Else
                                sItems = "there is No Order Cross Charge Type(5) FREE Reason Assigned."
                            End If
                        End If
                    End If
                End If
                If sItems = "" Then
                    iCode = GetID("sLEVEL6", "s3ORDERTYPE", "sORDID=" & iOrdNo)
                    If iCode = 0 Then
                        sItems = "there is No Order Type New/Additional(6) Assigned."
                    Else
                        ' An ADDITIONAL order must point at its main order through LINKORDER.
                        If GetText("s3ORDERTYPELEVEL6", "lDESC", "SYSID=" & iCode.ToString) = "ADDITIONAL" Then
                            ' IF ADDITIONAL - Check LINKSO
                            If GetID("LINKORDER", "s3ORDERS", "SYSID=" & iOrdNo) = 0 Then
                                sItems = "this Order must be linked to the Main Order as it is Additional."
                            End If
                        End If
                    End If
                End If
                If sItems = "" Then If GetID("sLEVEL7", "s3ORDERTYPE", "sORDID=" & iOrdNo) = 0 Then sItems = "there is No Order Type Full/Sundry(7) Assigned."
            Else
                sItems = "there is No Order Type Assigned."
            End If
        End If
        ' Order has items and no items with errors
        If sItems = "" Then
            ' Both counts are checked. If an order has no detail rows and also has error rows, the
            ' error message overwrites the no-items message.
            If s3GBCode.CondRecordCount(myDad, "s3ORDERDETAIL", "sORDERID=" & iOrdNo) = 0 Then sItems = "there are no items for this order."
            If s3GBCode.CondRecordCount(myDad, "s3ORDERDETAILERRORS", "eORDERID=" & iOrdNo) > 0 Then
                sItems = "there are still items with errors for this order."
            End If
        End If
        ' All Items List Price not 0
        If sItems = "" Then
            Dim item As ListViewItem = Nothing
            Dim bCheck As Boolean = False

            ' Scans every row of lvItemsPrice and reads column 11 as the list price. Val turns
            ' empty or non-numeric text into 0, so such rows are flagged too.
            For Each item In lvItemsPrice.Items
                If Val(item.SubItems(11).Text) = "0" Then
                    bCheck = True
                End If
            Next

            If bCheck = True Then
                sItems = "there are 1 or more items with a 0 List Price. Please check and Amend."
            End If
        End If
        ' Check Delivery Address has Post Code
        If sItems = "" Then
            Dim delAdd As Long = 0
            ' The post code is read from the address named by DELADDID. An empty result, including
            ' a missing address, fails the check.
            delAdd = GetID("DELADDID", "s3ORDERS", "SYSID=" & iOrdNo)
            Dim sPostCode As String = ""
            sPostCode = GetText("s3CUSTOMERADDRESSES", "POSTCODE", "SYSID=" & delAdd.ToString)
            If sPostCode = "" Then sItems = "there is No Post Code for the Delivery Address."
        End If
        ' Order Values 
        If sItems = "" Then
            ' Takes the order total from GetInvoiceTot, which returns 0 if its query fails.
            Dim dblValue As Double = GetInvoiceTot(iOrdNo)
            ' if INVOICE then order total should be more than 0
            iCode = GetID("sLEVEL4", "s3ORDERTYPE", "sORDID=" & iOrdNo)
            Dim sComm As String = GetText("s3ORDERTYPELEVEL4", "lDESC", "SYSID=" & iCode.ToString)
            ' An INVOICE order needs a total above 0. Any other level 4 description needs a total
            ' of 0 or less; for example, an FOC order totalling 12.50 fails.
            If sComm = "INVOICE" Then
                If dblValue <= 0 Then sItems = "you have No Invoice Values against the order but have specified it as an 'INVOICE' order."
            Else
                If dblValue > 0 Then sItems = "you have Invoice Values against the order but have specified it as an 'FOC' order."
            End If
        End If
        ' Are all the Items still available (published)
        If sItems = "" Then
            Dim sBlocked As String = ""
            ' If AllItemsPublished throws, sBlocked stays empty and this check passes.
            Try
                sBlocked = AllItemsPublished()
            Catch ex As Exception

            End Try
            If sBlocked = "" Then
                ' if allok then do nothing 
            Else
                sItems = "the following items are no longer available. " & sBlocked
            End If
        End If

        ' Customer Status
        If sItems = "" Then
            Dim iStatusID As Long = 0
            Dim sStatus As String = ""
            Dim sCustName As String = ""

            ' The status ID is compared as text with cnstCustStatusOK. Any other value raises an
            ' ONSTOP alert naming the user, the order and the customer.
            iStatusID = GetID("STATUS", "s3CUSTOMER", "SYSID=" & iCust.ToString)
            sStatus = iStatusID.ToString

            If Not sStatus = s3GBCode.cnstCustStatusOK Then
                sCustName = GetText("s3CUSTOMER", "NAME", "SYSID=" & iCust.ToString)
                s3GBCode.GetUserForAlert("ONSTOP", myDad, myDad.lbluser.Text & " tried to convert SO" & iOrdNo & " to LIVE but the Customer '" & sCustName & "' is On Stop/On Hold.")

                sItems = "the Customer is either On Stop/On Hold."
            End If
        End If
        ' Check Credit Limit for the customer
        If sItems = "" Then sItems = CheckCustCreditLimit()
        ' Returns an empty string only when every check has passed.
        Return sItems
    End Function

    ''' <summary>
    ''' Runs only when the customer type in lblCustType has bUSECREDCHECK set. It compares the
    ''' customer's existing spend from GetCustSpend plus this order's total against the credit
    ''' limit. For example, with a limit of 5000, spend of 4200 and an order of 900, the sum of 5100
    ''' exceeds the limit and the check fails.
    ''' </summary>
    Private Function CheckCustCreditLimit() As String
        Dim sReturn As String = ""
        Dim iCust As Long = 0
        Dim iCreditLimit As Double = 0
        Dim iInvTotal As Double = 0
        Dim iUninvoicedTotal As Double = 0
        Dim sCustID As String = ""
        Dim sCustName As String = ""

        ' Single quotes in the type code are doubled so the code can sit inside the SQL string
        ' literal.
        If s3GBCode.GetBool("bUSECREDCHECK", "s3CUSTOMERTYPES", "CODE='" & Replace(Me.lblCustType.Text, "'", "''") & "'", myDad) = False Then
            Return sReturn
        End If

        ' Check Customer
        iCust = GetID("CUSTID", "s3ORDERS", "SYSID=" & iOrdNo)
        sCustID = iCust.ToString
        ' Check Credit Limit
        iCreditLimit = GetDbl("s3CUSTOMER", "CREDITLIMIT", "SYSID=" & sCustID)
        ' Check Order Value
        iInvTotal = Format(GetInvoiceTot(iOrdNo), "0.00")
        sCustName = GetText("s3CUSTOMER", "NAME", "SYSID=" & sCustID)

        iUninvoicedTotal = 0
        iUninvoicedTotal = s3GBCode.GetCustSpend(sCustID, myDad)

        ' A sum exactly equal to the limit passes; only going over the limit raises the EXLIMIT
        ' alert and returns the message.
        If iUninvoicedTotal + iInvTotal > Format(iCreditLimit, "0.00") Then
            s3GBCode.GetUserForAlert("EXLIMIT", myDad, myDad.lbluser.Text & " is trying to convert SO" & iOrdNo & " to LIVE but the Credit Limit for '" & sCustName & "' will be exceeded. Please check.")
            sReturn = "the Customer's Credit Limit of " & iCreditLimit.ToString & " will be exceeded. Total UnInvoiced so far is " & iUninvoicedTotal.ToString & " plus this order for " & iInvTotal.ToString
        End If

        Return sReturn

    End Function

    ''' <summary>
    ''' Even though the join is a LEFT JOIN, the WHERE test on sPUBLISH drops detail rows that have
    ''' no stock description. Only described items marked unpublished are returned. Exploded rows
    ''' are excluded, and a null sEXPLODED counts as False.
    ''' </summary>
    Private Function AllItemsPublished() As String
        ' Function returns source codes for items that are not published
        ' (the item is on the s3STOCKDESCRIPTION and sPUBLISH is false)
        Dim sSQL As String
        sSQL = "SELECT s3ORDERDETAIL.sITEM, s3STOCKDESCRIPTION.sPUBLISH, s3ORDERDETAIL.sEXPLODED, s3STOCKDESCRIPTION.sOURCODE "
        sSQL = sSQL & "FROM s3ORDERDETAIL LEFT OUTER JOIN "
        sSQL = sSQL & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID "
        sSQL = sSQL & "WHERE (s3ORDERDETAIL.sORDERID = " & iOrdNo & ") AND (ISNULL(s3ORDERDETAIL.sEXPLODED, 'False') = 'false') AND (s3STOCKDESCRIPTION.sPUBLISH = 'false')"

        Dim Items As String = ""
        Dim rs As New ADODB.Recordset

        rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do While Not rs.EOF
                ' Builds a comma-separated list of sOURCODE values, with nulls passed through
                ' FixNull.
                Items = Items & s3GBCode.FixNull(rs.Fields("sOURCODE").Value) & ","
                rs.MoveNext()
            Loop
        End If
        rs.Close()

        ' Removes the trailing comma, so two blocked items give "A1,B2" rather than "A1,B2,".
        If Not Items = "" Then Items = Mid(Items, 1, Len(Items) - 1)
        Return Items
    End Function


    ''' <summary>
    ''' Returns True for any level 4 description other than INVOICE, including when no charge type
    ''' is set at all.
    ''' </summary>
    Private Function IsFOC() As Boolean
        Dim bRet As Boolean = False

        Dim iComm As Long = GetID("sLEVEL4", "s3ORDERTYPE", "sORDID=" & iOrdNo)
        Dim sComm As String = GetText("s3ORDERTYPELEVEL4", "lDESC", "SYSID=" & iComm.ToString)
        If sComm = "INVOICE" Then
            bRet = False
        Else : bRet = True
        End If
        Return bRet
    End Function

    Private Function GetInvoiceTot(ByVal iORDER As String) As Double
        Dim iReturn As Double = 0
        Try
            Dim rs As ADODB.Recordset
            ' Adds up the order's price columns and treats each null column as 0.
            rs = GetData("s3ORDERPRICE", "SUM(ISNULL(sFURN, 0) + ISNULL(sAPPL, 0) + ISNULL(sTILE, 0) + ISNULL(sFITT, 0) + ISNULL(sFLOOR, 0) + ISNULL(sENV, 0) + ISNULL(sTILEFIT, 0)+ ISNULL(sFLOORFIT, 0) + ISNULL(sPARTP, 0) + ISNULL(sCARR, 0) + ISNULL(sLOAD, 0) + ISNULL(sCOVER, 0) + ISNULL(sSOLIDSURF, 0) + ISNULL(sAPPLEXVAT, 0)) AS INVTOT", "sORDERNO=" & iORDER)

            ' If no s3ORDERPRICE row matches, SUM yields NULL and this assignment throws. The
            ' Catch then leaves the result at 0.
            iReturn = rs.Fields("INVTOT").Value
            rs.Close()
        Catch ex As Exception

        End Try

        Return iReturn
    End Function


    Private Sub txtOrdStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Swallows every key so the field cannot be typed into; it is filled by other code.
        e.Handled = True

    End Sub

    Private Sub txtOrdStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True

    End Sub

    Private Sub txtOrdStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtOrdProgress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Swallows every key, because the progress value is meant to be set only through the
        ' lookup button.
        e.Handled = True

    End Sub

    Private Sub txtOrdProgress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True

    End Sub

    Private Sub txtOrdProgress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Counts the customer's orders whose customer belongs to the outlet named Commercial. The
    ''' query groups by the order's SALESOUTLET, so it can return several rows, and only the first
    ''' row's count is read. When there are no rows, MoveFirst throws and the function returns 0.
    ''' </summary>
    Private Function IsFirstComOrder(ByVal CustID As String) As Integer
        Dim iCount As Integer = 0

        Try
            Dim rs As ADODB.Recordset

            rs = GetData2("SELECT COUNT(s3ORDERS.SYSID) AS iCount FROM s3ORDERS INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN s3SALESOUTLETS ON s3CUSTOMER.RETAILOUTLET = s3SALESOUTLETS.SYSID " _
                          & "WHERE (s3SALESOUTLETS.NAME = 'Commercial') AND (s3ORDERS.CUSTID = " & CustID & ") " _
                          & "GROUP BY s3ORDERS.SALESOUTLET, s3SALESOUTLETS.NAME")

            rs.MoveFirst()
            iCount = rs.Fields("iCOUNT").Value
            rs.Close()
        Catch ex As Exception

        End Try

        Return iCount

    End Function


    ''' <summary>
    ''' The lookup lists only the outlets linked to the current user's staff record. The outlet text
    ''' is saved before the lookup replaces it.
    ''' </summary>
    Private Sub btnLUOutlets_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLUOutlets.Click
        Dim iLookupID As Long = 0

        Dim sSQL As String = ""

        sOldOutletName = txtOutlet.Text
        sSQL = "SELECT s3SALESOUTLETS.NAME,CASE s3STAFFOUTLETS.sCODEREQ " _
               & "WHEN 'True' THEN 'YES' " _
               & "WHEN 'False' THEN 'NO' " _
               & "WHEN NULL THEN '' " _
               & "END AS CODEREQ, s3STAFFOUTLETS.sOUTLETID " _
               & "FROM s3SALESOUTLETS RIGHT OUTER JOIN " _
               & "s3STAFFOUTLETS ON s3SALESOUTLETS.SYSID = s3STAFFOUTLETS.sOUTLETID RIGHT OUTER JOIN " _
               & "s3STAFF ON s3STAFFOUTLETS.sSTAFFOUTLETID = s3STAFF.RETAILOUTLET WHERE (s3STAFF.USERid =" & Str(myDad.UserId) & ")"

        iLookupID = ShowLookUp(sSQL, "Outlet,Code Required,ID", Me.txtOutlet)

        If Not iLookupID = 0 Then
            Me.lblOUTLETID.Text = iLookupID
            ' Only in new mode is the outlet saved to the order. At the same time, the security
            ' code typed in txtSecCode is marked used for this user's staff record.
            If myNewMode = True Then
                UpdateData("s3ORDERS", "SALESOUTLET", Me.lblOUTLETID.Text, "SYSID=" & iOrdNo)
                ' Update the security code on the table and make it 'used'
                Dim sSecCall As Long = GetID("SYSID", "s3STAFF", "USERID=" & Str(myDad.UserId))
                UpdateData("s3SECCODES", "sUSED", "'True'", "sSTAFFID=" & sSecCall.ToString & " AND sCODE='" & Replace(Me.txtSecCode.Text, "'", "''") & "'")
            End If
        End If

    End Sub

    Private Sub cboxVATSolidSurf_DropDown(ByVal sender As Object, ByVal e As EventArgs)
        PopVATOpts(Me.cboxVATSolidSurf, False, False)
    End Sub

    Private Sub cboxVATSolidSurf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Blocks typing so the VAT option can only be chosen from the list that PopVATOpts fills
        ' when it drops down.
        e.Handled = True

    End Sub

    Private Sub cboxVATSolidSurf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True

    End Sub

    Private Sub cboxVATSolidSurf_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub txtSolidSurf_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtSolidSurf.KeyPress
        Dim bNotAllowed As Boolean = False
        ' AllowNumOrDecimalPoint returns True for characters that must be rejected, and the key is
        ' then marked handled.
        bNotAllowed = AllowNumOrDecimalPoint(e.KeyChar, Me.txtSolidSurf)
        If bNotAllowed = True Then e.Handled = True
    End Sub

    Private Sub txtSolidSurf_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSolidSurf.TextChanged

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Copies from whichever control opened cmsCopy. Anything other than a ListView is cast to
        ' DataGridView, and that cast throws for any other control type.
        If TypeOf cmsCopy.SourceControl Is ListView Then
            s3GBCode.CopyListViewToClipboard(CType(cmsCopy.SourceControl, ListView))
        Else
            s3GBCode.CopyDataGridViewToClipboard(CType(cmsCopy.SourceControl(), DataGridView))
        End If

    End Sub

    Private Sub CopyListInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyListInformationToolStripMenuItem.Click
        ' Copies from the ListView that opened cmsItems.
        s3GBCode.CopyListViewToClipboard(CType(cmsItems.SourceControl(), ListView))

    End Sub


End Class
