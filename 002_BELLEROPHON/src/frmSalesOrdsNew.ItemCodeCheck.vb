' Checks a typed item code against the order's level-1 type, the customer's allowed ranges and the
' chosen range and colour, then either loads the single match into the item entry boxes or lists
' partial matches in the find-codes grid. CheckCodeExists returns "OK" only for a single
' published, available match of the right order type, and then asks IsItemTypeBlocked, which reads
' the stock id CheckCodeExists has just put in lblSTOCKID, whether the item's type is barred in
' that range. AddSubTypePrice works out a sub-type surcharge scaled by a handing multiplier.
' Lookups go through both the OLE DB and the ADODB connections held by myDad.
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "ITEM CODE/RANGE/COLOUR CHECK"

    '*****************
    'CODE CHECK EXISTS
    '*****************
    Private Function CheckCodeExists(ByVal myItemCode As String, _
            ByVal myRange As String, ByVal myCarcass As String, _
            Optional ByVal bShowMsg As Boolean = True, _
            Optional ByVal bIgnoreWtopCol As Boolean = False) As String
        'FUNCTION TO CHECK IF A ITEM CODE EXISTS IN A SELECTED RANGE
        'IF A SINGLE MATCH IS FOUND THEN THE ITEM DATA IS DISPLAYED, OTHERWISE MATCHING CODES ARE LISTED
        Dim myCodeExists As String = "ERROR"
        ' The result stays "ERROR" unless a single valid match is found, so callers should only go
        ' on to add the item when "OK" comes back.
        Dim myOleCom As OleDb.OleDbCommand
        Dim myEXIT As Boolean = False
        CodeTextChanged = False
        Dim bEndFound As Boolean = False
        Dim myOleRead As OleDb.OleDbDataReader          'OBSOLETE
        ' myRangeCheck is never changed, so the fallback searches that use it always look in the
        ' 'NOT REQUIRED' range.
        Dim myRangeCheck As String = "NOT REQUIRED"
        'SET A NEW OLE COMMAND
        myOleCom = New OleDb.OleDbCommand
        ' The same OLE DB command is reused for the allowed-range check further down.
        myOleCom.Connection = myDad.myOleConnection

        If myEXIT = False Then
            Dim rs As New ADODB.Recordset
            Try
                Cursor.Current = Cursors.WaitCursor
                Dim mySQLLevel1 As String = ""              'LEVEL 1 CODE (K/B/A)
                Dim myKBBType As String = ""                'KBB TYPE CODE OF THE FOUND ITEM
                Dim mLevel1 As String = txtLevel1.Text      'Bedroom/Kitchen Etc
                Dim myLev1ID As Long = 0
                Dim myLev2ID As Long = 0
                Dim bMultiples As Boolean = False
                Dim lCustId As Long = 0                     'CUST ID TO GET RANGES
                Dim bCheckResellerRestrictions As Boolean = False   'CHECK RESALE RESTRICTIONS
                Dim sSQL As String
                Dim mySubSQL As String

                'GET THE ORDER DETAILS
                myLev1ID = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" + iOrdNo)   'GETS THE LEVEL 1 ORDER TYPE (BEDROOM/KITCHEN ETC)
                ' The saved order type is read back from s3ORDERTYPE, because level-1 text with no
                ' saved id is turned into "BLANK" below.
                myLev2ID = GetID("sLEVEL2", "s3ORDERTYPE", "sORDID=" + iOrdNo)   'GETS THE LEVEL 2 ORDER TYPE (SUPPLY NO/COMM VEN ETC)

                'IF NO ORDER TYPE HAS BEEN SAVED THEN FORCE A NO MATCH
                If txtLevel1.Text = "KITCHEN" Then
                    If myLev1ID <> 0 Then
                        mySQLLevel1 = "K"
                    Else
                        mySQLLevel1 = "BLANK"       'SEARCH FOR AN EMPTY FIELD WHICH WILL FORCE A NO MATCH
                        mLevel1 = "BLANK"
                    End If
                End If

                If txtLevel1.Text = "BEDROOM" Then
                    If myLev1ID <> 0 Then
                        mySQLLevel1 = "B"
                    Else
                        mySQLLevel1 = "BLANK"       'SEARCH FOR AN EMPTY FIELD WHICH WILL FORCE A NO MATCH
                        mLevel1 = "BLANK"
                    End If
                End If

                If txtLevel1.Text = "BATHROOM" Then
                    If myLev1ID <> 0 Then
                        mySQLLevel1 = "A"
                    Else
                        mySQLLevel1 = "BLANK"       'SEARCH FOR AN EMPTY FIELD WHICH WILL FORCE A NO MATCH
                        mLevel1 = "BLANK"
                    End If
                End If

                'IF NULL OR NOT SELECTED
                If txtLevel1.Text = "" Then
                    mySQLLevel1 = "BLANK"           'FORCE BLANK SO IT FINDS NOT FOUND FOR ORDER TYPE
                    mLevel1 = "BLANK"
                End If

                '***************************************************************
                'ADD RANGE SECURITY - BUILDERS AND RESELLERS
                '***************************************************************

                'GET ORDER TYPE RANGE RESTRICTIONS
                Dim myRangeRestrictions As String = "(" + showRanges(False, True, False) + ")"
                Dim mySQLRanges As String = ""              'SQL STRING FOR RANGES
                mySQLRanges = myRangeRestrictions

                ' A range row for this exact customer is tried first; failing that, a row for the
                ' customer's type that names a range. Either one turns on the allowed-range check.
                lCustId = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTID=" + lblCUSTID.Text)
                If lCustId <> 0 Then
                    bCheckResellerRestrictions = True
                End If

                'IF 0 THEN CHECK FOR CONTROL CUST TYPE
                If lCustId = 0 Then
                    lCustId = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTTYPE=" + iCustTypeID.ToString + " AND iRANGEID IS NOT NULL")
                    If lCustId <> 0 Then
                        bCheckResellerRestrictions = True
                    End If
                End If

                If myRangeRestrictions <> "" Then
                    bCheckResellerRestrictions = True
                End If

                'IF THE SELECTED RANGE IS NOT AMONG THE ALLOWED RANGES THEN CLEAR IT
                If bCheckResellerRestrictions = True Then
                    ' If no allowed range has the chosen name, myRange is cleared, so the exact
                    ' search below only matches a blank range name. With no range chosen, the
                    ' query just asks whether any allowed range exists. A failing query is ignored
                    ' and leaves myRange as it was passed.
                    sSQL = "SELECT SYSID FROM s3RANGES "
                    sSQL = sSQL + " WHERE " + mySQLRanges
                    If myRange <> "" Then sSQL = sSQL + " AND RRANGENAME = '" + Replace(myRange, "'", "''") + "'"
                    myOleCom.CommandText = sSQL
                    myOleCom.Connection = myDad.myOleConnection
                    Try
                        If s3GBCode.FixNullInt(myOleCom.ExecuteScalar) = 0 Then myRange = ""
                    Catch ex As Exception
                    End Try
                End If

                '*******************************************************
                'END ADD RANGE SECURITY - BUILDERS AND RESELLERS
                '*******************************************************

                'SEARCH BY RANGE AND COLOUR
                mySubSQL = "(s3RANGES.rRANGENAME = '" + Replace(myRange, "'", "''") + "') AND "
                ' The colour may match the carcass by name or by code, or the default carcass
                ' code; with bIgnoreWtopCol set the default carcass is left out.
                If bIgnoreWtopCol = False Then
                    mySubSQL = mySubSQL + "(s3COLOURS.cNAME = '" + Replace(myCarcass, "'", "''") + "' OR (s3COLOURS.cCODE='" _
                        + Replace(myCarcass, "'", "''") + "' OR s3COLOURS.cCODE='" + Replace(txtDefCarcass.Text, "'", "''") + "'))"
                Else
                    mySubSQL = mySubSQL + "(s3COLOURS.cNAME = '" + Replace(myCarcass, "'", "''") + "' OR (s3COLOURS.cCODE='" _
                        + Replace(myCarcass, "'", "''") + "'))"
                End If

                Dim mySearchCode As String = "WHERE (s3STOCKDESCRIPTION.sOURCODE = '" + Replace(myItemCode, "'", "''") + "') AND "
                ' With fuzzy search ticked, the exact-code filter is replaced by a fixed SYSID
                ' test, so the typed code is not used in the exact searches.
                If chkboxItemFuzzy.Checked Then mySearchCode = "WHERE (s3STOCKDESCRIPTION.SYSID = -99999) AND "

                'BUILD THE SQL STRING
                sSQL = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION AS LDESC, s3STOCKDESCRIPTION.sSHORTDESC AS SDESC, "
                sSQL += "s3STOCKDESCRIPTION.sOURCODE AS CODE, s3STOCKTYPES.sTYPEDESC AS ITEMTYPE, "
                sSQL += "s3STOCKDESCRIPTION.sSTOCKID AS STOCKID,s3STOCKRANGECOSTING.sCOSTPRICE AS COSTPRICE, "
                sSQL += "s3STOCKRANGECOSTING.sLISTPRICE AS LISTPRICE, s3RANGES.rRANGENAME AS RANGENAME, "
                sSQL += "s3STOCKSTRUCTURE.sX AS LENGTH, s3STOCKDESCRIPTION.sPUBLISH, s3KBBTYPE.sKBBTYPECODE, "
                sSQL += "s3STOCKTYPES.sTYPECODE, s3RANGES.rAVAILABLE, s3COLOURS.cNAME,s3STOCKDESCRIPTION.sSOLDBY,s3COLOURS.cAVAILABLE "
                sSQL += "FROM s3COLOURS RIGHT OUTER JOIN "
                sSQL += "s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID RIGHT OUTER JOIN "
                sSQL += "s3STOCKMASTER ON s3STOCKCOLOURS.sSTOCKID = s3STOCKMASTER.SYSID LEFT OUTER JOIN "
                sSQL += "s3KBBTYPE ON s3STOCKMASTER.sKBBTYPE = s3KBBTYPE.SYSID RIGHT OUTER JOIN "
                sSQL += "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
                sSQL += "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                sSQL += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                sSQL += "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
                sSQL += "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                sSQL += mySearchCode

                ' A record is returned for each range and colour pairing, so the same code in two
                ' colours counts as two records.
                rs.Open(sSQL + mySubSQL + " ORDER BY s3STOCKDESCRIPTION.sOURCODE", myDad.myConnection, 1, -1, -1)
                Dim mySQL2 As String = ""

                'IF NOTHING FOUND THEN TRY THE 'NOT REQUIRED' RANGE/COLOUR AND THEN THE ALLOWED RANGES
                If rs.RecordCount = 0 Then
                    ' The fallbacks run in order only while nothing has been found, and each keeps
                    ' the code filter: first a range and colour both 'NOT REQUIRED'; then that
                    ' same pair limited to the allowed ranges; then a 'NOT REQUIRED' range in the
                    ' carcass or default worktop colour (carcass only with bIgnoreWtopCol); last
                    ' the chosen range with a 'NOT REQUIRED' colour.
                    rs.Close()

                    mySubSQL = "(s3RANGES.rRANGENAME = 'NOT REQUIRED' AND "
                    mySubSQL += "s3COLOURS.cNAME = 'NOT REQUIRED')"

                    rs.Open(sSQL + mySubSQL, myDad.myConnection, 1, -1, -1)
                    If rs.RecordCount = 0 Then
                        rs.Close()
                        mySubSQL = mySQLRanges + " AND (s3RANGES.rRANGENAME = '" + myRangeCheck + "' AND "
                        mySubSQL += "s3COLOURS.cNAME = 'NOT REQUIRED')"

                        mySQL2 = sSQL + mySubSQL
                        rs.Open(mySQL2, myDad.myConnection, 1, -1, -1)
                        If rs.RecordCount = 0 Then
                            rs.Close()

                            mySubSQL = "(s3RANGES.rRANGENAME = '" + myRangeCheck + "' AND "
                            If bIgnoreWtopCol = False Then
                                mySubSQL = mySQLRanges + " AND " + mySubSQL + _
                                     "(s3COLOURS.cNAME = '" + Replace(myCarcass, "'", "''") + "' OR s3COLOURS.cNAME = '" + Replace(txtDefWorktop.Text, "'", "''") + "') )"
                            Else
                                mySubSQL = mySQLRanges + " AND " + mySubSQL + _
                                     "(s3COLOURS.cNAME = '" + Replace(myCarcass, "'", "''") + "') )"
                            End If

                            rs.Open(sSQL + mySubSQL, myDad.myConnection, 1, -1, -1)
                            If rs.RecordCount = 0 Then
                                rs.Close()
                                mySubSQL = mySQLRanges + " AND (s3RANGES.rRANGENAME = '" + Replace(myRange, "'", "''") + "' AND "
                                mySubSQL += "s3COLOURS.cNAME = 'NOT REQUIRED')"
                                rs.Open(sSQL + mySubSQL, myDad.myConnection, 1, -1, -1)
                            End If
                        End If
                    End If
                End If

                'CHECK IF MORE THAN ONE RECORD HAS BEEN FOUND
                If rs.RecordCount > 1 Then
                    bMultiples = True
                Else
                    bMultiples = False
                End If

                ' Only exactly one record is accepted; two or more, such as the same code in two
                ' colours, go to the partial search instead.
                If rs.RecordCount > 0 And Not bMultiples Then
                    ' sPUBLISH is compared with the text "True"; any other value gives the
                    ' not-published message.
                    If rs.Fields("sPUBLISH").Value = "True" Then
                        'CHECK THE ITEM AGAINST THE LEVEL 1 ORDER TYPE
                        myKBBType = s3GBCode.FixNull(rs.Fields("sKBBTYPECODE").Value)
                        ' A KBB code of "O" takes the order's own level, and a code that contains
                        ' the order's letter counts as that letter. Example: code "KB" on a
                        ' BEDROOM order finds "B" at position 2 and passes, but on a BATHROOM
                        ' order ("A") it fails.
                        If myKBBType = "O" Then
                            If mySQLLevel1 <> "BLANK" Then myKBBType = mySQLLevel1
                        End If
                        Dim iPos As Short = InStr(myKBBType, mySQLLevel1, CompareMethod.Text)
                        If iPos > 0 Then myKBBType = mySQLLevel1

                        If mySQLLevel1 = myKBBType Then
                            rs.MoveFirst()
                            txtItemType.Text = s3GBCode.FixNull(rs.Fields("ITEMTYPE").Value)
                            txtItemDesc.Text = s3GBCode.FixNull(rs.Fields("SDESC").Value)
                            txtItemRange.Text = rs.Fields("RANGENAME").Value
                            txtItemCarcass.Text = rs.Fields("cNAME").Value
                            lblSTOCKID.Text = rs.Fields("STOCKID").Value
                            lblListPrice.Text = rs.Fields("LISTPRICE").Value + AddSwapItemPrice(lblSTOCKID.Text, cboxItemDecEnd.Text, cboxItemDecHand.Text, txtItemRange.Text)
                            lblITEMTYPEID.Text = s3GBCode.FixNull(rs.Fields("sTYPECODE").Value)
                            lblITEMLENGTH.Text = s3GBCode.FixNull(rs.Fields("LENGTH").Value)
                            ' A successful match enables adding and moves focus to the handing
                            ' box; the length boxes below may then take the focus instead.
                            btnAddItem.Enabled = True
                            myCodeExists = "OK"
                            cboxItemHanding.Focus()

                            'SHOW LENGTH/DEPTH ENTRY DEPENDING ON HOW THE ITEM IS SOLD
                            If s3GBCode.GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" + lblITEMTYPEID.Text + "'", myDad) Then
                                If s3GBCode.FixNull(rs.Fields("sSOLDBY").Value) = "L" Then
                                    lblWtopLen.Visible = True
                                    txtWtopLen.Visible = True
                                    lblWtopDepth.Visible = False
                                    txtWtopDepth.Visible = False
                                    txtWtopDepth.Text = "0"
                                    txtWtopLen.Focus()
                                End If
                                If s3GBCode.FixNull(rs.Fields("sSOLDBY").Value) = "A" Then
                                    lblWtopLen.Visible = True
                                    txtWtopLen.Visible = True
                                    lblWtopDepth.Visible = True
                                    txtWtopDepth.Visible = True
                                    txtWtopLen.Focus()
                                End If
                                If s3GBCode.FixNull(rs.Fields("sSOLDBY").Value) = "E" Then
                                    lblWtopLen.Visible = False
                                    txtWtopLen.Visible = False
                                    lblWtopDepth.Visible = False
                                    txtWtopDepth.Visible = False
                                    txtWtopLen.Text = s3GBCode.FixNullDbl(rs.Fields("LENGTH").Value) / 1000
                                    txtWtopDepth.Text = "0"
                                End If
                            Else
                                lblWtopLen.Visible = False
                                txtWtopLen.Visible = False
                                lblWtopDepth.Visible = False
                                txtWtopDepth.Visible = False
                                txtWtopLen.Text = "0"
                                txtWtopDepth.Text = "0"
                            End If
                        Else
                            'ITEM IS NOT AVAILABLE AGAINST THE ORDER TYPE SETTINGS
                            myLev1ID = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" + iOrdNo)
                            myLev2ID = GetID("sLEVEL2", "s3ORDERTYPE", "sORDID=" + iOrdNo)
                            If mLevel1 = "BLANK" Or txtLevel2.Text = "" Or myLev1ID = 0 Or myLev2ID = 0 Then
                                ShowItemPanels()
                                s3GBCode.cMsgBoxOK("Ok", "You must Enter a Level 1 and Level 2 Order Type Categorisation for this Order and it must be Saved.", "Order Level Error", False, False)
                            Else
                                s3GBCode.cMsgBoxOK("Ok", "This Code is not Available in a '" + mLevel1 + "' order type. Choose another Code or contact the relevant person to see if they can make it available for you.", "Code Error", False, False)
                            End If
                            myCodeExists = "ERROR"
                        End If

                        ' These availability checks run even after an order-type failure, so one
                        ' code can raise several messages; either check turns "OK" into "ERROR"
                        ' after the item boxes have already been filled.
                        If rs.Fields("rAVAILABLE").Value = False Then
                            s3GBCode.cMsgBoxOK("Ok", "The Item is Available in this Range but the Range itself has been Disabled. Check with the relevant person to see if they can make it available for you.", "Range Availability Error", False, False)
                            myCodeExists = "ERROR"
                        End If
                        If rs.Fields("cAVAILABLE").Value = False Then
                            s3GBCode.cMsgBoxOK("Ok", "The Item is Available in this Colour but the Colour itself has been Disabled. Check with the relevant person to see if they can make it available for you.", "Colour Availability Error", False, False)
                            myCodeExists = "ERROR"
                        End If
                    Else
                        s3GBCode.cMsgBoxOK("Ok", "This Code has been flagged as being NOT PUBLISHED at this time. Choose another Code or contact the relevant person to see if they can make it PUBLISHED for you.", "Code Error", False, False)
                        myCodeExists = "ERROR"
                    End If
                Else
                    rs.Close()

                    'NO SINGLE MATCH - SEARCH FOR PARTIAL CODES AND SHOW THEM IN THE FIND CODES GRID
                    sSQL = "SELECT s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], "
                    sSQL += "s3RANGES.rRANGENAME AS Range, s3COLOURS.cNAME as Colour, s3STOCKTYPES.sTYPEDESC AS [Prod Type], "
                    sSQL += "s3STOCKRANGECOSTING.sLISTPRICE AS [List Price], s3STOCKDESCRIPTION.sSTOCKID AS STOCKID "
                    sSQL += "FROM s3COLOURS RIGHT OUTER JOIN "
                    sSQL += "s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID RIGHT OUTER JOIN "
                    sSQL += "s3STOCKMASTER ON s3STOCKCOLOURS.sSTOCKID = s3STOCKMASTER.SYSID LEFT OUTER JOIN "
                    sSQL += "s3KBBTYPE ON s3STOCKMASTER.sKBBTYPE = s3KBBTYPE.SYSID RIGHT OUTER JOIN "
                    sSQL += "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
                    sSQL += "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                    sSQL += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                    sSQL += "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
                    sSQL += "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                    ' AND binds before OR, so a row matches when its code contains the text in the
                    ' chosen or 'NOT REQUIRED' range, or when its short description contains the
                    ' text in the chosen range only. Both branches need a published item and a
                    ' carcass, 'NOT REQUIRED' or default worktop colour.
                    sSQL = sSQL + "WHERE (s3STOCKDESCRIPTION.sOURCODE LIKE '%" + Replace(myItemCode, "'", "''") + "%') AND s3STOCKDESCRIPTION.sPUBLISH='True' AND "
                    sSQL = sSQL + "(s3RANGES.rRANGENAME = '" + Replace(myRange, "'", "''") + "' OR s3RANGES.rRANGENAME = 'NOT REQUIRED') AND "
                    sSQL = sSQL + "(s3COLOURS.cNAME = '" + Replace(myCarcass, "'", "''") + "' OR s3COLOURS.cNAME = 'NOT REQUIRED' OR s3COLOURS.cNAME = '" + Replace(txtDefWorktop.Text, "'", "''") + "') OR "
                    sSQL = sSQL + "(s3RANGES.rRANGENAME = '" + Replace(myRange, "'", "''") + "') AND "
                    sSQL = sSQL + "(s3COLOURS.cNAME = '" + Replace(myCarcass, "'", "''") + "' OR s3COLOURS.cNAME = 'NOT REQUIRED' OR s3COLOURS.cNAME = '" + Replace(txtDefWorktop.Text, "'", "''") + "') AND "
                    sSQL = sSQL + "(s3STOCKDESCRIPTION.sSHORTDESC LIKE '%" + Replace(myItemCode, "'", "''") + "%') AND s3STOCKDESCRIPTION.sPUBLISH='True' "
                    sSQL += "ORDER BY s3STOCKDESCRIPTION.sOURCODE"

                    Dim oCmd As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
                    'use of the data table so as to not mix up with the main form
                    Dim Ds As New DataTable("Codes")
                    oCmd.Fill(Ds)
                    GridFindCodes.DataSource = Ds

                    ' Listing partial matches still returns "ERROR", so the caller treats a list
                    ' of candidates the same as a failure.
                    If GridViewFindCodes.RowCount > 0 Then
                        pItemBtns.Visible = False
                        pItemInfo.Visible = False
                        pFindCodes.Visible = True
                        myCodeExists = "ERROR"
                        GridFindCodes.Focus()
                    Else
                        btnAddItem.Enabled = False
                        ' bShowMsg only governs this no-match message; every other message in the
                        ' function is always shown.
                        If bShowMsg Then s3GBCode.cMsgBoxOK("Ok", "No Matches were Found for a '" + myItemCode + "' in the Range/Colour you are choosing.", "Not Found", False, False)
                        myCodeExists = "ERROR"
                    End If
                    lblCodesFound.Text = GridViewFindCodes.RowCount.ToString + " Found"
                End If

                Cursor.Current = Cursors.Default
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error Checking Code Exists.", "Error", False, False)
            Finally
                ' The recordset is closed on every exit path, including after the closes and
                ' reopens in the fallbacks.
                If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            End Try

        End If

        'TEST TO SEE IF ITEM TYPE/SUB TYPE HAS BEEN BLOCKED
        'IF IT HAS THEN FORCE A NO ADD
        If myCodeExists = "OK" Then
            ' The blocked-type check runs only after "OK" and uses the stock id that was just
            ' placed in lblSTOCKID.
            If IsItemTypeBlocked(lblSTOCKID.Text, myRange) Then
                myCodeExists = "ERROR"
                s3GBCode.cMsgBoxOK("Ok", "The Item Type/Sub Type for a '" + myItemCode + "' has been blocked against the Range you are ordering for.", "Item Type Blocked", False, False)
            End If
        End If

        'RETURN THE CODE EXISTS VALUE TO NORMAL PROCESSING FUNCTION
        Return myCodeExists

    End Function

    ''' <summary>
    ''' Looks up the range id by name and the item's stock type and sub type, then reports the item
    ''' as blocked when agSTOCKRANGEAVAILABLE has a row for that range naming either type. When
    ''' there is no row, ExecuteScalar returns Nothing, which compares as 0 under late binding, so
    ''' the item is not blocked; a failing query also counts as not blocked.
    ''' </summary>
    Private Function IsItemTypeBlocked(ByVal myItemID As String, ByVal myRange As String) As Boolean
        'RETURNS TRUE IF ITEM TYPE/SUB TYPE COMBINATION HAS BEEN BLOCKED AGAINST RANGE YOU ARE ORDERING FOR
        Dim sCheckResult As Boolean = False
        Dim sSQL As String
        Dim mySubTypID As Long
        Dim myTypID As Long
        Dim myRangeID As Long
        myRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='" + Replace(myRange, "'", "''") + "'")
        myTypID = GetID("sSTOCKTYPE", "s3STOCKDESCRIPTION", "sSTOCKID=" + myItemID)
        mySubTypID = GetID("SYSSTOCKSUBTYPES", "s3STOCKDESCRIPTION", "sSTOCKID=" + myItemID)

        sSQL = "SELECT sSYSSTOCKRANGEAVAIL FROM agSTOCKRANGEAVAILABLE " + _
            "WHERE (sRANGEID=" + myRangeID.ToString + ") AND (sTYPESYS=" + myTypID.ToString + " OR sTYPESYS=" + mySubTypID.ToString + ")"

        'IF RECORDS EXIST THEN THE ITEM TYPE IS NOT AVAILABLE AGAINST THE RANGE
        'IF NO RECORDS THEN ITEM TYPE IS AVAILABLE AGAINST THE RANGE

        Dim myOleCommand As OleDb.OleDbCommand
        myOleCommand = New OleDb.OleDbCommand
        myOleCommand.CommandText = sSQL
        myOleCommand.Connection = myDad.myOleConnection
        Try
            If myOleCommand.ExecuteScalar() <> 0 Then
                sCheckResult = True
            End If
        Catch ex As Exception
        End Try

        Return sCheckResult

    End Function

#End Region

#Region "GROSS MARGIN PRICING"

    ''' <summary>
    ''' Returns an extra price for the item's stock sub type, but only when the decor end code has
    ''' dUSESTOCKSUBPRICE set; otherwise it returns 0. Example: a sub-type cost of 12.50 with a
    ''' handing multiplier of 2 gives 25.00.
    ''' </summary>
    Private Function AddSubTypePrice(ByVal myStockID As String, ByVal myCode As String, ByVal myHand As String) As Double
        'FIRST CHECK IF THE FUNCTION IS TURNED ON IN THE ORDER DECORATIVE CODES SCREEN IN CONTROLS

        Dim myPriceMask As Double = 0
        Dim myItemSubType As Long
        Dim bUseSubTypePrice As Boolean = s3GBCode.GetBool("dUSESTOCKSUBPRICE", "s3ORDERDECOREND", "dCODE='" + Replace(myCode, "'", "''") + "'", myDad)

        If bUseSubTypePrice = True Then

            'GET SUB TYPE ID FROM ITEM ID
            Try
                ' An item with no sub type, or a lookup that fails, leaves the price at 0.
                myItemSubType = GetID("SYSSTOCKSUBTYPES", "s3STOCKDESCRIPTION", "sSTOCKID=" + myStockID)
                If myItemSubType <> 0 Then
                    myPriceMask = s3GBCode.GetDouble("fCOST", "agSTOCKSUBTYPES", "SYSSTOCKSUBTYPES=" + myItemSubType.ToString, myDad)
                End If
            Catch ex As Exception
                myPriceMask = 0
            End Try

        End If

        'APPLY THE HANDING MULTIPLIER
        If myHand <> "" Then
            ' The handing multiplier applies only to a non-zero price and a given handing; a
            ' failing lookup keeps 1, and a multiplier of 0 leaves the price unscaled.
            If myPriceMask <> 0 Then
                Dim myHandMask As Double = 1
                Try
                    myHandMask = s3GBCode.GetDouble("fMULTIPLIER", "s3ORDERDECORENDHAND", "dCODE='" + Replace(myHand, "'", "''") + "'", myDad)
                Catch ex As Exception
                End Try
                If myHandMask <> 0 Then
                    myPriceMask = myPriceMask * myHandMask
                End If
            End If
        End If

        Return myPriceMask

    End Function

#End Region

End Class
