' Adds the item typed into the entry fields as a new line on the open sales order. AddItem checks
' the customer and entry fields and resolves range, carcass, handle and drawer handle text to IDs,
' storing them in form-level fields. It then checks the code combination and handing, and works
' out the list and net prices. Last, it calls SaveItem, which reads those same form-level IDs, so
' the lookups must run first. For product types tied to an auto-calculated invoice value, the line
' total is added to agORDERPRICE. The "txtInv|" boxes in flpInvBoxs are matched to those rows
' through their Tag.
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    '---------------------------------------------------------------------------------------
    ' Procedure : AddItem
    ' Date      : 26/08/2008
    ' Purpose   : Adds the current Item into the SOD.
    '             Returns TRUE if the Item was saved, otherwise FALSE
    '---------------------------------------------------------------------------------------
    '
    Private Function AddItem(Optional bShowMsg As Boolean = True, _
        Optional ByVal bIgnoreDiscCheck As Boolean = False, _
        Optional ByVal myPromoValue As Double = -1, _
        Optional ByVal iPromoType As Integer = -1) As Boolean

        ' Only the save path sets this to True, so every failed check leaves the function
        ' returning False.
        AddItem = False
        Dim bHaveDupItem As Boolean = False

        Dim bExists As Boolean
        Dim myItemHand As Double
        Dim myListPrice As Double
        Dim blnError As Boolean = False
        Dim mySOD As String = ""
        Dim myStockID As Long = 0
        Dim bIsInt As Boolean = False
        Dim myListWidth As Double = 0
        Dim myListLength As Double = 0
        Dim myListPriceTemp As Double = 0
        Dim myWtop As String
        Dim myIH As String
        Dim myDH As String
        Dim myIHID As Long
        Dim myDHID As Long
        Dim bIgnoreListPrice As Boolean = False

        '' quick check customer is set.... do it here to override db defaults, so Most items get saved correctly
        If blnError = False Then
            ' The label holds the customer ID, and 0 means none is chosen. CDbl throws if the
            ' label text is not numeric.
            If CDbl(Me.lblCUSTID.Text) = 0 Then
                blnError = True
                cMsgBoxOK("Ok", "You must choose a Valid Customer before you Can Add Items to this Order.", "Customer Error", False, False)
            End If
        End If
        ' The result goes into blnError, so a True from CheckItemForErrors means the item has
        ' errors and stops every later step.
        If blnError = False Then blnError = CheckItemForErrors()
        If blnError = False Then
            ' Any lookup that returns 0 sets bIsInt. That blocks the save and shows the "Invalid
            ' data" message at the end. Quotes are doubled so names containing an apostrophe still
            ' match, and only ranges flagged available count.
            myStockID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & Me.txtItemRange.Text.Replace("'", "''") & "' AND rAVAILABLE='True'")
            If myStockID = 0 Then
                bIsInt = True
            Else
                iItemRangeID = myStockID
            End If
            ' A carcass matches on either its name or its code.
            myStockID = GetID("SYSID", "s3COLOURS", "cNAME='" & Me.txtItemCarcass.Text.Replace("'", "''") & "' OR cCODE='" & Me.txtItemCarcass.Text.Replace("'", "''") & "'")
            If myStockID = 0 Then
                bIsInt = True
            Else
                iItemCarcassID = myStockID
            End If
            ' An empty handle is allowed and stored as ID 0, but a non-empty code that is not
            ' found in s3STOCKDESCRIPTION is an error.
            If Me.txtItemHandle.Text <> "" Then
                myStockID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Me.txtItemHandle.Text.Replace("'", "''") & "'")
                If myStockID = 0 Then
                    bIsInt = True
                Else
                    iItemHandleID = myStockID
                End If
            Else
                iItemHandleID = 0
            End If
            If Me.txtItemDrawerHandle.Text <> "" Then
                myStockID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Me.txtItemDrawerHandle.Text.Replace("'", "''") & "'")
                If myStockID = 0 Then
                    bIsInt = True
                Else
                    iItemDrawerHandleID = myStockID
                End If
            Else
                iItemDrawerHandleID = 0
            End If
            ' The fuzzy checkbox is cleared while CheckCodeExistsNew runs and restored afterwards,
            ' so the check always runs with it unchecked. Only a return of "OK" lets the save go
            ' ahead.
            If bIsInt = False Then
                bExists = Me.chkboxItemFuzzy.Checked
                Me.chkboxItemFuzzy.Checked = False
                mySOD = CheckCodeExistsNew(Me.txtItem.Text, Me.txtItemRange.Text, txtItemCarcass.Text, bShowMsg, False)
                Me.chkboxItemFuzzy.Checked = bExists
            End If
            If bIsInt = False Then
                'Check the selected Handing and compare.
                Dim iItemExists As Long = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & Me.txtItem.Text.Replace("'", "''") & "'")
                ' This chains from the item code to its stock ID, then to the handing SYSID of its
                ' stock structure, then to that handing's hCODE. A missing item gives ID 0 and so
                ' no handing code.
                Dim iProdID As Long = GetID("sHANDING", "s3STOCKSTRUCTURE", "sSTOCKID=" & iItemExists.ToString)
                Dim sSocHand As String = ""
                Dim mySQL As String = ""
                Dim myChk As New ADODB.Recordset
                mySQL = "SELECT TOP 1 hCODE FROM s3ORDERHANDING WHERE SYSID=" & iProdID.ToString
                myChk.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                If myChk.RecordCount > 0 Then
                    sSocHand = myChk.Fields("hCODE").Value
                End If
                myChk.Close()
                ' A code of "U", or an empty code, sets no rule. VB treats an empty string as
                ' equal to Nothing here. Any other code must equal the chosen handing exactly:
                ' stock handing "L" with "R" selected is invalid.
                If sSocHand <> "U" And sSocHand <> Nothing Then
                    If Me.cboxItemHanding.Text <> sSocHand Then
                        bIsInt = True
                    End If
                End If
            End If
            If bHaveDupItem = False And mySOD = "OK" And bIsInt = False Then
                Dim idStockID As Long = CLng(lblSTOCKID.Text)
                ' myItemHand starts as the unit list price and is the running list value. Worktop
                ' sizing and swap prices below change it, and it is saved as sLIST.
                myItemHand = CDbl(lblListPrice.Text)

                'Item Level Exception Override Nightmare.
                Dim myFlagID As Long
                ' The handle is kept only when the item's stock type is listed against the INFO2
                ' order field with bPRODLINK False. Otherwise iItemHandleID is cleared, so
                ' SaveItem stores 0. If the query returns no rows, the handle is left as it was.
                myFlagID = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO2'")
                Dim myStrFlagID As String = myFlagID.ToString
                Dim mySmallSQL As New ADODB.Recordset
                Dim mySmallSQLStr As String = ""
                Dim bFound As Boolean = False
                mySmallSQLStr = "SELECT s3STOCKTYPES.sTYPECODE "
                mySmallSQLStr &= "FROM agORDERFIELDTYPES LEFT OUTER JOIN "
                mySmallSQLStr &= "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                mySmallSQLStr &= "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & myStrFlagID & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"
                mySmallSQL.Open(mySmallSQLStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                If mySmallSQL.RecordCount > 0 Then
                    mySmallSQL.MoveFirst()
                    Do While mySmallSQL.EOF = False
                        If Me.lblITEMTYPEID.Text = mySmallSQL.Fields("sTYPECODE").Value Then
                            bFound = True
                            myIH = Me.txtItemHandle.Text
                            myIHID = iItemHandleID
                            Exit Do
                        End If
                        mySmallSQL.MoveNext()
                    Loop
                    If bFound = False Then
                        myIH = ""
                        myIHID = 0
                        iItemHandleID = 0
                    End If
                End If
                mySmallSQL.Close()


                ' This repeats the same rule for the drawer handle, using the INFO3 order field
                ' and iItemDrawerHandleID.
                myFlagID = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO3'")
                Dim myStrFlagID2 As String = myFlagID.ToString
                bFound = False
                mySmallSQLStr = "SELECT s3STOCKTYPES.sTYPECODE "
                mySmallSQLStr &= "FROM agORDERFIELDTYPES LEFT OUTER JOIN "
                mySmallSQLStr &= "s3STOCKTYPES ON agORDERFIELDTYPES.iPRODTYPEID = s3STOCKTYPES.SYSID "
                mySmallSQLStr &= "WHERE (agORDERFIELDTYPES.SYSORDERFIELDS = " & myStrFlagID2 & ") AND (agORDERFIELDTYPES.bPRODLINK = 'False')"
                mySmallSQL.Open(mySmallSQLStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                If mySmallSQL.RecordCount > 0 Then
                    mySmallSQL.MoveFirst()
                    Do While mySmallSQL.EOF = False
                        If Me.lblITEMTYPEID.Text = mySmallSQL.Fields("sTYPECODE").Value Then
                            bFound = True
                            myDH = Me.txtItemDrawerHandle.Text
                            myDHID = iItemDrawerHandleID
                            Exit Do
                        End If
                        mySmallSQL.MoveNext()
                    Loop
                    If bFound = False Then
                        myDH = ""
                        myDHID = 0
                        iItemDrawerHandleID = 0
                    End If
                End If
                mySmallSQL.Close()

                ' For stock types priced by pieces, worktop type "L" multiplies the price by
                ' length: 40 × 3 = 120. Type "A" multiplies it by length × depth: 40 × (3 × 0.6) =
                ' 72. Any other type keeps the unit price.
                If GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" & Me.lblITEMTYPEID.Text & "'", myDad) Then
                    'Here we can do the special code for Worktops (Hate this code!)
                    myWtop = getWorktopType(lblSTOCKID.Text)
                    If myWtop = "L" Then
                        myListWidth = myItemHand
                        myListLength = CDbl(txtWtopLen.Text)
                        myItemHand = myListWidth * myListLength
                    End If

                    If myWtop = "A" Then
                        myListPriceTemp = myItemHand
                        myListLength = CDbl(txtWtopLen.Text)
                        myListWidth = CDbl(txtWtopDepth.Text)
                        myItemHand = myListPriceTemp * (myListLength * myListWidth)
                    End If
                End If

                ' On the normal path, the swap price is added and the customer discount is applied
                ' to give the net price. If the stock is flagged to ignore list price, myListPrice
                ' stays 0. On the promo path, type 0 subtracts a fixed value and type 1 a
                ' percentage: 200 at 15 gives 200/100*15 = 30, so the net is 170. Other types
                ' leave the net at 0.
                If bIgnoreDiscCheck = False Then
                    bIgnoreListPrice = IgnoreListPrice(lblSTOCKID.Text)
                    If bIgnoreListPrice = False Then
                        myItemHand += AddSwapItemPrice(lblSTOCKID.Text, Me.cboxItemDecEnd.Text, Me.cboxItemDecHand.Text, txtItemRange.Text)
                        myListPrice = GetItemDiscount(lblCUSTID.Text, lblITEMTYPEID.Text, myItemHand)
                    End If
                Else
                    If iPromoType = 0 Then
                        'Its a Value saving!
                        myListPrice = myItemHand - myPromoValue
                    End If
                    If iPromoType = 1 Then
                        'Its a percentage saving!
                        Dim myPerc As Double = 0
                        myPerc = myItemHand / 100 * myPromoValue
                        myListPrice = myItemHand - myPerc
                    End If

                End If


                Dim myPreSEED As Double = 0
                ' A new seed supplies the SYSID of the detail row. bIgnoreDiscCheck is passed to
                ' SaveItem as its promo flag.
                Dim mySeed As Long = GetNewSeed(myDad)
                mySOD = mySeed.ToString
                SaveItem(mySOD, myListPrice, myItemHand, bIgnoreDiscCheck, bIgnoreListPrice)

                'ADD THE ITEM TO THE GRID
                AddItem = True
                Me.btnRemoveAll.Enabled = True
                ' The grid is reloaded from the database so it includes the new row, and focus
                ' moves to its last row.
                Call GetOrderItems()
                GridViewOrdItems.FocusedRowHandle = GridViewOrdItems.RowCount - 1

                '' now update the agORDERPRICE values
                If bIgnoreListPrice = False Then
                    ' The line total is added to agORDERPRICE only when prices are
                    ' auto-calculated, the product type maps to an auto-calc invoice value, and
                    ' IsFOC returns False.
                    If bCalcPrices = True Then
                        Dim myCalcID As Long = 0
                        Dim bHaveNewLine As Boolean = False
                        myCalcID = IsProdTypeCalc(Me.lblITEMTYPEID.Text)
                        If myCalcID <> 0 Then
                            ' The net price, formatted to two decimals, is used when it is
                            ' non-zero or on the promo path; otherwise the list price is used. For
                            ' example, net 12.50 × quantity 4 adds 50.
                            If bIgnoreDiscCheck = True OrElse myListPrice <> 0 Then
                                myPreSEED = Format(myListPrice, "0.00") * CDbl(txtQty.Text)
                            Else
                                myPreSEED = (myItemHand * CDbl(txtQty.Text))
                            End If

                            If bCalcPrices = True Then
                                If IsFOC() = False Then
                                    bHaveNewLine = True
                                    ' The amount is added inside the SQL as "NetValue+50", so the
                                    ' database does the sum. Invariant culture keeps the decimal
                                    ' point a dot in any locale.
                                    UpdateData("agORDERPRICE", "NetValue", "NetValue+" & myPreSEED.ToString(System.Globalization.CultureInfo.InvariantCulture), "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & myCalcID.ToString)
                                    Dim myRevID As Integer = 0
                                    ' A revision ID of 0 means the order has no current revision,
                                    ' so there is nothing to copy the prices into.
                                    myRevID = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
                                    If myRevID = 0 Then
                                        'Do Nothing...
                                    Else
                                        Call CopyNewVerPriceing(iOrdNo, myRevID.ToString)
                                    End If
                                End If
                            End If


                        End If
                    End If
                End If
            End If
        End If
        ' This runs whenever any lookup or the handing check failed, and AddItem then returns
        ' False.
        If bIsInt = True Then cMsgBoxOK("Ok", "You are trying to Add Invalid data. Check the Item Combinations are correct.", "Error", False, False)

    End Function

    ''' <summary>
    ''' NULL options are read as 0, so only an iLISTPRICEOPT of 1 makes the line ignore list pricing
    ''' and discounts. The stock ID is sent as a parameter, not built into the SQL.
    ''' </summary>
    Private Function IgnoreListPrice(ByVal sStockID As String) As Boolean
        Dim bIgnore As Boolean = False
        Dim myCMD As New OleDb.OleDbCommand
        Dim mySQL As String = "SELECT ISNULL(iLISTPRICEOPT,0) AS OPT FROM s3STOCKDESCRIPTION WHERE sSTOCKID=?"
        myCMD.CommandText = mySQL
        myCMD.Parameters.AddWithValue("@STOCKID", sStockID)
        myCMD.Connection = myDad.myOleConnection
        If myCMD.ExecuteScalar = 1 Then bIgnore = True
        Return bIgnore
    End Function

    ''' <summary>
    ''' This scans the auto-calc invoice values in turn. Each one's sProdTypes is split on commas,
    ''' and the first row for which CompareSplitString reports the item type gives the
    ''' sysInvoiceValues returned. If none match, the result is 0. A NULL list becomes an empty
    ''' string through FixNull.
    ''' </summary>
    Private Function IsProdTypeCalc(ByVal myItemType As String) As Long
        Dim rtnValue As Long = 0
        Dim mySQL As String = "SELECT * FROM agINVOICEVALUES WHERE bSOAutoCalc='True'"
        Dim myCalcs As New ADODB.Recordset
        Dim myProdTypes As String = ""
        Dim chrSplitter As Char() = New Char() {","c}
        myCalcs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myCalcs.RecordCount > 0 Then
            myCalcs.MoveFirst()
            Do While myCalcs.EOF = False
                myProdTypes = FixNull(myCalcs.Fields("sProdTypes").Value)
                Dim split As String() = myProdTypes.Split(chrSplitter, StringSplitOptions.None)
                If CompareSplitString(split, myItemType) = True Then
                    rtnValue = myCalcs.Fields("sysInvoiceValues").Value
                    Exit Do
                End If
                myCalcs.MoveNext()
            Loop
        End If
        myCalcs.Close()
        Return rtnValue
    End Function

    ''' <summary>
    ''' This finds the first "txtInv|" box whose Tag equals myInvID and adds myVal to its text: a
    ''' box showing 100 with 25 added shows 125. When bUpdatePrice is set, the new total is also
    ''' written to agORDERPRICE. If no box matches, nothing changes.
    ''' </summary>
    Private Sub AddValToInvBox(ByVal myInvID As String, ByVal myVal As Double, ByVal bUpdatePrice As Boolean)
        Dim bI As Boolean = False
        For Each ctlBx As Control In flpInvBoxs.Controls
            If TypeOf ctlBx Is DevExpress.XtraEditors.PanelControl Then
                For Each ctlTxt As Control In ctlBx.Controls
                    If Mid(ctlTxt.Name, 1, 7) = "txtInv|" Then
                        If ctlTxt.Tag = myInvID Then
                            ctlTxt.Text = CDbl(ctlTxt.Text) + myVal
                            If bUpdatePrice = True Then
                                UpdateData("agORDERPRICE", "NetValue", ctlTxt.Text, "OrderNo=" & iOrdNo & " AND sysInvoiceValues=" & myInvID)
                            End If
                            bI = True
                            Exit For
                        End If
                    End If
                Next
            End If
            ' bI ends the outer loop too, so only the first matching box is ever changed.
            If bI = True Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' Each auto-calc price row of the order sets every box whose Tag matches to its NetValue,
    ''' shown to two decimals with NULL read as 0. Boxes without a row are left as they are.
    ''' </summary>
    Private Sub PopAutoCalcInvVals(ByVal myOrdNo As String)
        Dim mySQL As String = "SELECT agINVOICEVALUES.sysInvoiceValues, agINVOICEVALUES.sName, agINVOICEVALUES.sysVATType, agORDERPRICE.NetValue "
        mySQL &= "FROM agORDERPRICE LEFT OUTER JOIN "
        mySQL &= "agINVOICEVALUES ON agORDERPRICE.sysInvoiceValues = agINVOICEVALUES.sysInvoiceValues "
        mySQL &= "WHERE (agORDERPRICE.OrderNo = " & myOrdNo & ") AND (agINVOICEVALUES.bSOAutoCalc = 'True')"
        Dim myCheck As New ADODB.Recordset
        myCheck.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myCheck.RecordCount > 0 Then
            myCheck.MoveFirst()
            Do While myCheck.EOF = False
                For Each ctrlBox As Control In flpInvBoxs.Controls
                    If TypeOf ctrlBox Is DevExpress.XtraEditors.PanelControl Then
                        For Each ctrlChild As Control In ctrlBox.Controls
                            If Mid(ctrlChild.Name, 1, 7) = "txtInv|" Then
                                If ctrlChild.Tag = myCheck.Fields("sysInvoiceValues").Value Then
                                    ctrlChild.Text = Format(FixNullDbl(myCheck.Fields("NetValue").Value), "0.00")
                                End If
                            End If
                        Next
                    End If
                Next
                myCheck.MoveNext()
            Loop
        End If
        myCheck.Close()
    End Sub

    ''' <summary>
    ''' mySYSID is the new row's ID, myDiscPrice the net unit price and myList the list value.
    ''' Range, carcass and handle IDs come from form fields that AddItem set.
    ''' </summary>
    Private Sub SaveItem(ByVal mySYSID As String, ByVal myDiscPrice As Double, ByVal myList As Double, Optional ByVal bPromoItem As Boolean = False, Optional ByVal bIgnoreListPrice As Boolean = False)

        Dim mySQLFields As String = ""
        Dim mySQLValues As String = ""
        Dim myHanding As String
        Dim myDecEnd As String
        Dim myDecHand As String
        Dim mynotes As String
        Dim myCurrencyID As Long
        Dim myExRate As Double
        Dim myTotDiscount As Double = 0
        ' The quantity is written in invariant culture so the SQL always uses a dot as the decimal
        ' separator.
        Dim myQTY As String = CDbl(Me.txtQty.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)

        ' The discount is list minus net. A promo item always records it, even when the net is 0.
        ' Otherwise a net of 0 means no discount: list 120 and net 90 store 30.
        If bPromoItem = True Then
            myTotDiscount = myList - myDiscPrice
        ElseIf myDiscPrice <> 0 Then
            myTotDiscount = myList - myDiscPrice
        End If

        ' Optional selections that are missing are written as the literal NULL in the SQL.
        If Me.cboxItemHanding.Text <> "" Then
            myHanding = GetID("SYSID", "s3ORDERHANDING", "hCODE='" & Me.cboxItemHanding.Text.Replace("'", "''") & "'")
        Else
            myHanding = "NULL"
        End If
        If Me.cboxItemDecEnd.Text <> "" Then
            ' Free text that is not one of the combo's items is stored as NULL, not looked up.
            If Me.cboxItemDecEnd.Properties.Items.Contains(Me.cboxItemDecEnd.Text) = True Then
                myDecEnd = GetID("SYSID", "s3ORDERDECOREND", "dCODE='" & Me.cboxItemDecEnd.Text.Replace("'", "''") & "'")
            Else
                myDecEnd = "NULL"
            End If
        Else
            myDecEnd = "NULL"
        End If
        If Me.cboxItemDecHand.Text <> "" Then
            myDecHand = GetID("SYSID", "s3ORDERDECORENDHAND", "dCODE='" & Me.cboxItemDecHand.Text.Replace("'", "''") & "'")
        Else
            myDecHand = "NULL"
        End If
        ' A decor hand only has meaning with a decor end, so it is dropped whenever the end is
        ' NULL.
        If myDecEnd = "NULL" Then
            myDecHand = "NULL"
        End If
        mynotes = Trim(CheckString(txtItemNotes.Text))

        ' The currency comes from the customer and falls back to the home currency when that gives
        ' 0. The exchange rate is then read for whichever currency was chosen.
        myCurrencyID = GetID("SYSCURRENCIES", "s3CUSTOMER", "SYSID=" & lblCUSTID.Text)
        If myCurrencyID = 0 Then
            myCurrencyID = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'")
        End If
        myExRate = GetDbl("agCURRENCIES", "rEXCHRATE", "SYSCURRENCIES=" & myCurrencyID.ToString)

        ' build the SQL strings to INSERT the records
        mySQLFields = "SYSID,sITEM,sRANGE,sCARCASS,sHANDLE,sDRAWER,sHANDING,sDECOREND,sDECORHAND,sQTY,sLENGTH,sLIST,sUSERMOD,sUSERDATE,sORDERID,sTOTALDISC,sLINENOTES,sEXPLODED,sWIDTH,SYSCURRENCIES,sEXCHRATE,sPROMOITEM,sITEMCODE,sIGNORELIST,sVATRATE"

        ' Each value must sit in the same position as its column in mySQLFields, which has 25
        ' columns. Length and width use CDbl on the worktop boxes, so those boxes need numeric
        ' text even for items that are not worktops.
        mySQLValues = mySYSID & _
        "," & lblSTOCKID.Text & _
        "," & iItemRangeID.ToString & _
        "," & iItemCarcassID.ToString & _
        "," & iItemHandleID.ToString & _
        "," & iItemDrawerHandleID.ToString & _
        "," & myHanding & _
        "," & myDecEnd & _
        "," & myDecHand & _
        "," & myQTY & _
        "," & CDbl(txtWtopLen.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & _
        "," & myList.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
        "," & Str(myDad.UserId) & _
        ",'" & Format(Now, "MM/dd/yyyy HH:mm") & _
        "'," & iOrdNo & _
        "," & myTotDiscount.ToString("0.00", System.Globalization.CultureInfo.InvariantCulture) & _
        ",'" & mynotes & "','False'," & CDbl(txtWtopDepth.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & myCurrencyID.ToString
        ' The flags are written as 'True' or 'False' text, the same form the other queries compare
        ' against.
        mySQLValues &= "," & myExRate.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & bPromoItem.ToString & "','" & CheckString(Me.txtItem.Text) & "','" & bIgnoreListPrice.ToString & "'," & cnstVATVALUE.ToString(System.Globalization.CultureInfo.InvariantCulture)

        ' INSERT THE RECORDS
        SaveData("s3ORDERDETAIL", mySQLFields, mySQLValues)
        Dim myRevID As Integer = 0
        ' When the order has a current revision, the new line is copied into it. Otherwise only
        ' the live order gets it.
        myRevID = GetID("iREVISIONNO", "agREVISIONS", "iORDNO=" & iOrdNo & " AND bCURRENTVER='True'")
        If myRevID = 0 Then
            'Do Nothing...
        Else
            Call CopyNewVerItems(iOrdNo, myRevID.ToString)
        End If

        ' This stamps the order as modified by the current user, then reloads that information for
        ' display.
        UpdateUserModified()
        GetUserUpdateInfo()

    End Sub

End Class
