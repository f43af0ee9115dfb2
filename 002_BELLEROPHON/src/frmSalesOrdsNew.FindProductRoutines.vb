' Looks up a product code for the sales order item entry panel and fills the item fields from it.
' CheckCodeExistsNew builds its queries through CheckProdCodeSQL, which leaves out items blocked
' for the customer or customer type. It then checks order-type availability with CheckNewAvail,
' fills the range and colour combos through PopRangesForItem and PopColoursForItem, and sets the
' worktop length and depth fields by how the item is sold. When no single match is found, fuzzy
' results go to the find grid for the user to pick from. The helpers read iOrdNo, lblCUSTID and
' iCustTypeID, so these must be set before a lookup.
Imports ADODB

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Find Product Mods"
#Region "Routines Copied From frmFindProduct"
    ''' <summary>
    ''' Returns "OK", "ERROR" or "NO RANGES FOUND". With fuzzy search off, it first tries an exact
    ''' code within the customer's ranges and accepts it only when exactly one row comes back.
    ''' Otherwise it fills the find grid from a fuzzy search and returns "ERROR", with no message if
    ''' matches exist. An accepted code then goes through availability, block and swap-range checks,
    ''' and the item fields are filled.
    ''' </summary>
    Private Function CheckCodeExistsNew(ByVal myItemCode As String, ByVal myRange As String, ByVal myColour As String, Optional ByVal bShowMsg As Boolean = True, Optional ByVal bIgnoreWtopCol As Boolean = False) As String
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        'Mods Start Here
        'check code exists checks for the fuzzy checkbox
        '    if checked then a fuzzy search is done
        '    if not checked then only an exact match on the code is checked
        'Then each found code is checked for availability (code must exist in availability table)
        Dim sType As String = "ERROR"
        Dim bItemHasTypeProblem As Boolean = False
        CodeTextChanged = False
        Dim bSwapTypes As Boolean = False
        Dim adoCode As New Recordset
        Dim sSql As String = ""
        Dim bContinue As Boolean = True
        Dim sErrorText As String = ""
        Dim bErrorContinueNoRanges As Boolean = False
        myItemCode = s3GBCode.CheckString(myItemCode)
        'The custRanges variable is a list of the ranges for the customer type.
        Dim sRanges As String = showRanges(False, True, False)
        Dim sQueryRanges As String = "(" & sRanges & ")"

        'If no ranges exist for the customer type then return NO RANGES FOUND
        If (sRanges = "" And Not chkboxItemFuzzy.Checked) Or custRanges = "" Then
            bErrorContinueNoRanges = True
        End If

        ' Fuzzy mode matches the text anywhere in the code or the short description, and only
        ' among published items.
        If chkboxItemFuzzy.Checked = True Then
            sSql = CheckProdCodeSQL("WHERE (sOURCODE LIKE '%" & myItemCode & "%' OR sSHORTDESC LIKE '%" & myItemCode & "%') " & _
                    "AND (sPUBLISH='True') AND S3STOCKRANGECOSTING.SRANGEID IN (" & custRanges & ")")

        Else
            ' CheckProdCodeSQL joins range costing and gives one row per range. A code costed in
            ' two of these ranges therefore returns two rows and goes to the grid rather than
            ' being accepted.
            sSql = CheckProdCodeSQL("WHERE (sOURCODE = '" & myItemCode & "') " & _
                    "AND S3STOCKRANGECOSTING.SRANGEID IN (" & sQueryRanges & ")")
        End If


        If bErrorContinueNoRanges = False Then
            ' In fuzzy mode, a single match is accepted here the same way as an exact one. The
            ' published test below matters only for exact searches, since the fuzzy SQL already
            ' requires sPUBLISH.
            adoCode.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

            'Check that something has been returned
            If adoCode.RecordCount = 1 Then
                'If so, carry out checks on availability   
                'Check first to see if published
                If adoCode.Fields("sPUBLISH").Value = False Then

                    sErrorText = "The code you are looking for does exist but isn't published at this time. Please try another code."
                    sType = "ERROR"
                Else
                    sType = "OK"
                End If
            Else
                'Item is not available so drop back to try a multiple find
                adoCode.Close()
                ' Zero or several rows fall back to a fuzzy search over custRanges, whichever mode
                ' was used above.
                sSql = CheckProdCodeSQL("WHERE (sOURCODE LIKE '%" & myItemCode & "%' OR sSHORTDESC LIKE '%" & myItemCode & "%') " & _
                        "AND (sPUBLISH='True') AND S3STOCKRANGECOSTING.SRANGEID IN (" & custRanges & ")")

                Dim adapterCodes As New System.Data.OleDb.OleDbDataAdapter(sSql, myDad.myOleConnection)
                Dim dtCodes As New DataTable("Codes")

                adapterCodes.Fill(dtCodes)
                ' Matches are shown in the find panel and sType stays ERROR with no error text, so
                ' no message box appears while the user picks a row.
                GridFindCodes.DataSource = dtCodes

                If GridViewFindCodes.RowCount > 0 Then
                    pItemBtns.Visible = False
                    pItemInfo.Visible = False
                    pFindCodes.Visible = True
                    GridFindCodes.Focus()

                Else
                    ' With no match, adding is disabled and the message shown at the end is set.
                    btnAddItem.Enabled = False
                    sErrorText = "No matches were found for a '" & myItemCode & "'."
                    sType = "ERROR"
                End If
                ' The label shows the grid's row count, including 0 when nothing matched.
                lblCodesFound.Text = GridViewFindCodes.RowCount.ToString + " Found"
            End If
        Else
            sType = "NO RANGES FOUND"
        End If

        'If everything still ok then continue
        If sType = "OK" Then
            ' Checks availability for the order's level 1 type; ERROR here sets a message naming
            ' txtLevel1.
            sType = CheckNewAvail(adoCode.Fields("ID").Value.ToString)

            If sType = "ERROR" Then
                sErrorText = "This code is not available in a '" & Me.txtLevel1.Text & "' order type. Choose another code or contact the relevant " & _
                                "person to see if they can make it available for you."
            End If

        End If

        'If everything still ok then get the desc, id and level, then apply any item defaults
        If sType = "OK" Then
            txtItemType.Text = FixNull(adoCode.Fields("Type Desc").Value)
            txtItemDesc.Text = FixNull(adoCode.Fields("Desc").Value)
            lblSTOCKID.Text = adoCode.Fields("ID").Value
            ' A blank myRange leaves the list price label unchanged.
            If Trim(myRange) <> "" Then lblListPrice.Text = GetItemList(lblSTOCKID.Text, myRange)
            lblITEMTYPEID.Text = FixNull(adoCode.Fields("Type Code").Value)
            lblITEMLENGTH.Text = FixNull(adoCode.Fields("LENGTH").Value)
            btnAddItem.Enabled = True

            ' Normal entry clears the range and colour text and applies the order defaults.
            ' Multi-add keeps the current text and skips the defaults.
            If bMultiAdd = False Then
                'Populate ranges
                PopRangesForItem(lblSTOCKID.Text, True, True)
                'Populate carcass combo
                PopColoursForItem(lblSTOCKID.Text, True, True)
            Else
                PopRangesForItem(lblSTOCKID.Text, False, False)
                PopColoursForItem(lblSTOCKID.Text, False, False)

            End If


            ' Worktop dimensions apply only to stock types with bPIECES set. Sold by L shows
            ' length only, with depth forced to 0; A shows both; E hides both and takes the length
            ' from the stock's sX.
            If GetBool("bPIECES", "s3STOCKTYPES", "sTYPECODE='" & lblITEMTYPEID.Text & "'", myDad) Then
                If FixNull(adoCode.Fields("sSOLDBY").Value) = "L" Then
                    lblWtopLen.Visible = True
                    txtWtopLen.Visible = True
                    lblWtopDepth.Visible = False
                    txtWtopDepth.Visible = False
                    txtWtopDepth.Text = "0"
                    txtWtopLen.Focus()
                End If
                If FixNull(adoCode.Fields("sSOLDBY").Value) = "A" Then
                    lblWtopLen.Visible = True
                    txtWtopLen.Visible = True
                    lblWtopDepth.Visible = True
                    txtWtopDepth.Visible = True
                    txtWtopLen.Focus()
                End If
                If FixNull(adoCode.Fields("sSOLDBY").Value) = "E" Then
                    lblWtopLen.Visible = False
                    txtWtopLen.Visible = False
                    lblWtopDepth.Visible = False
                    txtWtopDepth.Visible = False
                    ' sX is divided by 1000 for the length field; for example, sX 3000 gives 3.
                    txtWtopLen.Text = FixNullDbl(adoCode.Fields("LENGTH").Value) / 1000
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


            ' A type blocked for the range shows a message here. A product block for the customer,
            ' tested next, clears the item fields instead.
            If Me.IsItemTypeBlocked(lblSTOCKID.Text, myRange) = True Then
                sType = "ERROR"
                cMsgBoxOK("Ok", "The Item Type/Sub Type for a '" & myItemCode & "' has been blocked against the range you are ordering for.", "Item Type Blocked", False, False)
            End If
            ' Passes the stock type's SYSID, looked up from its type code.
            If IsProductBlocked(lblSTOCKID.Text, GetID("SYSID", "s3STOCKTYPES", "sTYPECODE='" & lblITEMTYPEID.Text & "'").ToString) = True Then
                sType = "ERROR"
                ClearItemInfo()
            End If


            'Populate swaptypes combo
            bSwapTypes = CheckSwapTypeChoice(lblSTOCKID.Text)

            ' The decor end combo has already been refilled, even if a block set ERROR. The
            ' swap-range test runs only for items that are still valid and have swappable parts.
            If sType = "OK" Then
                If bSwapTypes = True Then
                    'This item has swapable types so check if the chosen type allows swaps
                    If GetBool("bSWAPTYPE", "s3ORDERDECOREND", "dCODE = '" & CheckString(cboxItemDecEnd.Text) & "'", myDad) = True Then
                        Dim iSwapID As Long = 0
                        Dim iSIRangeID As Long = 0
                        'Check whether the swap items are available for the range bought
                        iSwapID = GetID("bSWAPSTOCKID", "s3BILLOFMATERIALS", "bSTOCKID=" & lblSTOCKID.Text & " AND bSWAPITEM='True'")
                        If iSwapID <> 0 Then
                            ' The swap stock must be costed in the range chosen in txtItemRange,
                            ' matched by name among available ranges. If it is not, sType becomes
                            ' ERROR and a message is shown.
                            iSIRangeID = Me.GetID("sRANGEID", "s3STOCKRANGECOSTING", "sSTOCKID=" & iSwapID.ToString & " AND sRANGEID=" & GetID("SYSID", "s3RANGES", "rRANGENAME='" & CheckString(txtItemRange.Text) & "' AND rAVAILABLE='True'").ToString)
                            If iSIRangeID = 0 Then
                                sType = "ERROR"
                                cMsgBoxOK("Ok", "The swap items for this product are not available in the range you are trying to order the item in.", "Range Problem", False, False)
                            End If

                        End If
                    End If
                End If
            End If
        Else
            ' This branch covers failures before the item fields were filled; later failures have
            ' already shown their own messages or cleared the fields. bShowMsg False suppresses
            ' this message.
            If bShowMsg = True And sErrorText <> "" Then cMsgBoxOK("Ok", sErrorText, "Code Problem", False, False)
        End If
        ' Closed only if open, since the no-ranges path never opens it and the grid path has
        ' already closed it.
        If adoCode.State = ObjectStateEnum.adStateOpen Then adoCode.Close()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Return sType
    End Function
    ''' <summary>
    ''' Old-style availability. It maps the order's level 1 description to a letter (KITCHEN K,
    ''' BEDROOM B, BATHROOM A) and requires that letter in the stock's KBB type code, compared
    ''' case-insensitively. A code of exactly "O" passes for every level. Example: code "KB" on a
    ''' BATHROOM order gives ERROR.
    ''' </summary>
    Private Function CheckOldAvail(ByVal myStockID As String) As String
        'checks availibility of item on an old style order
        Dim iLevelID As Long = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo)
        Dim sStockLevel As String = "OK"
        Dim sStockKBap As String = ""
        Dim sLevel As String = GetText("s3ORDERTYPELEVEL1", "lDESC", "SYSID=" & iLevelID.ToString)
        Dim tempCmd As New OleDb.OleDbCommand
        Dim iKBBType As Long = GetID("sKBBTYPE", "s3STOCKMASTER", "SYSID=" & myStockID)
        Dim KBap As String = GetText("s3KBBTYPE", "sKBBTYPECODE", "SYSID=" & iKBBType.ToString)
        Dim lType As String = ""
        If sLevel = "KITCHEN" Then lType = "K"
        If sLevel = "BEDROOM" Then lType = "B"
        If sLevel = "BATHROOM" Then lType = "A"
        If KBap <> "O" Then
            If InStr(KBap, lType, CompareMethod.Text) < 1 Then sStockLevel = "ERROR"
        End If
        Return sStockLevel
    End Function
    ''' <summary>
    ''' New-style availability: the stock needs an agSTOCKAVAILABILITY row for the order's level 1
    ''' type ID, or the result is ERROR.
    ''' </summary>
    Private Function CheckNewAvail(ByVal myStockID As String) As String
        'checks availibility of item on a new style order
        Dim iLevelID As Long = GetID("sLEVEL1", "s3ORDERTYPE", "sORDID=" & iOrdNo)
        Dim sStockLevel As String = "OK"
        Dim sStockKBap As String = ""
        Dim sLevel As String = GetText("s3ORDERTYPELEVEL1", "lDESC", "SYSID=" & iLevelID.ToString)
        Dim tempCmd As New OleDb.OleDbCommand

        sStockKBap = "SELECT TOP 1 stockID FROM agSTOCKAVAILABILITY WHERE stockID=" & myStockID & " AND stockType=" & iLevelID.ToString
        tempCmd.CommandText = sStockKBap
        tempCmd.Connection = myDad.myOleConnection
        ' A result that FixNullInt turns into 0 means no availability row was found.
        If FixNullInt(tempCmd.ExecuteScalar) = 0 Then
            sStockLevel = "ERROR"
        End If
        Return sStockLevel
    End Function
    ''' <summary>
    ''' Items with swap-flagged BOM rows get every enabled decor end, and the function returns True.
    ''' Other items get only enabled ends that are neither swap nor bought-in swap types.
    ''' </summary>
    Private Function CheckSwapTypeChoice(ByVal sStockID As String) As Boolean
        'Work out whether the Swap Types combo should be shown for this type
        Dim bResponse As Boolean = False
        Dim iIsSwap As Integer = CondRecordCountByField(myDad, "SYSID", "s3BILLOFMATERIALS", "ISNULL(bSWAPITEM,'False')='True' AND bSTOCKID=" & sStockID)
        If iIsSwap = 0 Then
            PopComboBox(cboxItemDecEnd, "SELECT dCODE FROM s3ORDERDECOREND WHERE bENABLED='True' AND bSWAPTYPE<>'True' AND bSWAPTYPEBOUGHTIN<>'True' ORDER BY dCODE", "dCODE", False)
        Else
            PopComboBox(cboxItemDecEnd, "SELECT dCODE FROM s3ORDERDECOREND WHERE bENABLED='True' ORDER BY dCODE", "dCODE", False)
            bResponse = True
        End If
        Return bResponse
    End Function
    ''' <summary>
    ''' True when any block row matches the stock or its type for this customer or the customer's
    ''' type. A query error returns False.
    ''' </summary>
    Private Function IsProductBlocked(ByVal sStockID As String, ByVal sTypeID As String) As Boolean
        Dim bBlock As Boolean = False
        Dim sSql As String = ""
        Dim tempCmd As New OleDb.OleDbCommand
        ' sCustID holds the customer's TYPE value, which is matched against iCUSTTYPEID below.
        Dim sCustID As String = GetID("TYPE", "s3CUSTOMER", "SYSID=" & Me.lblCUSTID.Text).ToString
        sSql = "SELECT COUNT(SYSSTOCKCUSTTYPEBLOCK) FROM agSTOCKCUSTTYPEBLOCK WHERE (iSTOCKID=" & sStockID & " OR iTYPEID=" & sTypeID & ") AND (iCUSTID=" & Me.lblCUSTID.Text & " OR iCUSTTYPEID=" & sCustID & ")"
        tempCmd.Connection = myDad.myOleConnection
        tempCmd.CommandText = sSql
        Try
            If FixNullInt(tempCmd.ExecuteScalar) <> 0 Then
                bBlock = True
            End If
        Catch ex As Exception

        End Try
        Return bBlock
    End Function
    ''' <summary>
    ''' Fills the range combo for a stock item. Ranges set up for this customer come first, then
    ''' those for the customer type; each is limited to entries whose publish and expiry dates
    ''' include today or are both null. With neither setup, every available range costed for the
    ''' stock is listed. A single entry is selected, and bUseDef then applies the order's default
    ''' range if the stock is costed in it.
    ''' </summary>
    Private Sub PopRangesForItem(ByVal myStockID As String, ByVal bClearText As Boolean, ByVal bUseDef As Boolean)
        'This will only pop ranges for the item
        'use if you cannot fix the custtypeid

        Dim iCustIDLine As Long = 0
        Dim bCustLine As Boolean = False

        iCustIDLine = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTID=" & lblCUSTID.Text)
        Dim sSQL1 As String = ""
        If iCustIDLine = 0 Then
            'Select from custtype table
        Else
            bCustLine = True
            ' Dates are written into the SQL as MM/dd/yyyy text.
            sSQL1 = " AND (agRANGECUSTTYPES.iCUSTID=" & lblCUSTID.Text & ") AND ((DPUBDATE <= '" & Format(Now.Date, "MM/dd/yyyy") & "' AND DEXPDATE >= '" & Format(Now.Date, "MM/dd/yyyy") & "') OR (DPUBDATE IS NULL AND DEXPDATE IS NULL)) "
        End If
        If iCustIDLine = 0 Then
            iCustIDLine = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTTYPE=" & iCustTypeID.ToString)
            If iCustIDLine <> 0 Then
                bCustLine = True
                sSQL1 = "AND (agRANGECUSTTYPES.iCUSTTYPE = " & iCustTypeID.ToString & ") AND ((DPUBDATE <= '" & Format(Now.Date, "MM/dd/yyyy") & "' AND DEXPDATE >= '" & Format(Now.Date, "MM/dd/yyyy") & "') OR (DPUBDATE IS NULL AND DEXPDATE IS NULL)) "
            End If
        End If

        Dim sSQL As String = ""
        Dim sSQL2 As String = ""

        Dim sWhereString As String = "WHERE (s3STOCKRANGECOSTING.sSTOCKID = " & myStockID & ") AND (s3RANGES.rAVAILABLE = 'True') " & sSQL1 & " ORDER BY s3RANGES.rRANGENAME"
        Dim tempCmd As New OleDb.OleDbCommand

        tempCmd.Connection = myDad.myOleConnection

        ' Without a customer or type setup, the list comes from costing alone. With one, the inner
        ' join to agRANGECUSTTYPES limits the list to that setup's ranges.
        If bCustLine = False Then
            sSQL = "SELECT s3RANGES.rRANGENAME "
            sSQL = sSQL & "FROM s3STOCKRANGECOSTING LEFT OUTER JOIN "
            sSQL = sSQL & "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "

        Else
            sSQL = "SELECT s3RANGES.rRANGENAME "
            sSQL = sSQL & "FROM agRANGECUSTTYPES INNER JOIN "
            sSQL = sSQL & "s3RANGES ON agRANGECUSTTYPES.iRANGEID = s3RANGES.SYSID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3STOCKRANGECOSTING ON s3RANGES.SYSID = s3STOCKRANGECOSTING.sRANGEID "
        End If
        sSQL2 = sSQL & sWhereString
        If bClearText = True Then Me.txtItemRange.Text = ""
        PopComboBox(txtItemRange, sSQL2, "rRANGENAME", False)
        If txtItemRange.Properties.Items.Count = 1 Then Me.txtItemRange.Text = txtItemRange.Properties.Items(0)

        If bUseDef = True Then
            'To default from order info
            Try
                Dim myDefRange As Long = GetID("sDEFRANGE", "s3ORDERINFO", "sORDERID=" & Me.iOrdNo)
                Dim mysDefRange As String = myDefRange.ToString
                Dim myDefRangeName As String = GetText("s3RANGES", "rRANGENAME", "SYSID=" & mysDefRange)
                sWhereString = "WHERE (s3STOCKRANGECOSTING.sSTOCKID = " & myStockID & ") AND (s3RANGES.rAVAILABLE = 'True') AND (s3RANGES.rRANGENAME='" & CheckString(myDefRangeName) & "')"
                tempCmd.CommandText = sSQL & sWhereString
                ' A non-empty name means the default range is valid for this stock. Errors leave
                ' the text as it is.
                If tempCmd.ExecuteScalar <> "" Then Me.txtItemRange.Text = myDefRangeName

            Catch ex As Exception

            End Try
        End If
        Me.txtItemRange.Focus()

    End Sub
    ''' <summary>
    ''' Fills the carcass colour combo with the available colours for the stock and selects a single
    ''' entry. bUseDef then applies the order's default carcass colour, or the default worktop
    ''' colour for item types linked to the INFO1 order field, if the stock offers it.
    ''' </summary>
    Private Sub PopColoursForItem(ByVal myStockID As String, ByVal bClearText As Boolean, ByVal bUseDef As Boolean)
        Dim sSQL As String = ""
        Dim sSQL2 As String = ""
        Dim sWhereString As String = "WHERE (s3STOCKCOLOURS.sSTOCKID = " & myStockID & ") AND (s3COLOURS.cAVAILABLE = 'True') ORDER BY s3COLOURS.cNAME"
        Dim tempCmd As New OleDb.OleDbCommand

        tempCmd.Connection = myDad.myOleConnection

        sSQL = "SELECT s3COLOURS.cNAME "
        sSQL = sSQL & "FROM s3STOCKCOLOURS LEFT OUTER JOIN "
        sSQL = sSQL & "s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID "
        sSQL2 = sSQL & sWhereString

        If bClearText = True Then Me.txtItemCarcass.Text = ""
        PopComboBox(txtItemCarcass, sSQL2, "cNAME", False)
        If txtItemCarcass.Properties.Items.Count = 1 Then Me.txtItemCarcass.Text = txtItemCarcass.Properties.Items(0)

        If bUseDef = True Then

            'To default from order info
            Try
                Dim wtopAllowed As Boolean
                wtopAllowed = False
                ' wtopAllowed becomes True when a product type on the INFO1 order field with
                ' bPRODLINK False has the same type code as lblITEMTYPEID. lblITEMTYPEID must
                ' therefore be set first, and CheckCodeExistsNew sets it before calling here.
                Dim prodTypeID As Long = GetID("SYSORDERFIELDS", "agORDERFIELDS", "sFIELDTYPE='INFO1'")
                Dim myPADD As String = prodTypeID.ToString
                Dim ProdAdd4 As New ADODB.Recordset
                Dim ProdAddSQL As String = "SELECT * FROM agORDERFIELDTYPES WHERE SYSORDERFIELDS=" & myPADD & " AND bPRODLINK='False'"
                Dim theProdType As String = ""
                ProdAdd4.Open(ProdAddSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
                If ProdAdd4.RecordCount > 0 Then
                    ProdAdd4.MoveFirst()
                    Do Until ProdAdd4.EOF
                        theProdType = GetText("s3STOCKTYPES", "sTYPECODE", "SYSID=" & ProdAdd4.Fields("iPRODTYPEID").Value.ToString)
                        If theProdType = Me.lblITEMTYPEID.Text Then
                            wtopAllowed = True
                            Exit Do
                        End If
                        ProdAdd4.MoveNext()
                    Loop
                End If
                ProdAdd4.Close()
                Dim myDefCarc As Long = GetID("sDEFCARC", "s3ORDERINFO", "sORDERID=" & Me.iOrdNo)
                Dim mysDefCarc As String = myDefCarc.ToString
                Dim myDefCarcName As String = GetText("s3COLOURS", "cNAME", "SYSID=" & mysDefCarc)

                sWhereString = "WHERE (s3STOCKCOLOURS.sSTOCKID = " & myStockID & ") AND (s3COLOURS.cAVAILABLE = 'True') AND (s3COLOURS.cNAME='" & CheckString(myDefCarcName) & "')"
                tempCmd.CommandText = sSQL & sWhereString
                ' Other types default to sDEFCARC and worktop types to sDEFWTOP. The name is
                ' applied only when the stock has that colour and the colour is available.
                If wtopAllowed = False Then
                    If tempCmd.ExecuteScalar <> "" Then Me.txtItemCarcass.Text = myDefCarcName
                Else
                    'Get wtop colour
                    myDefCarc = GetID("sDEFWTOP", "s3ORDERINFO", "sORDERID=" & Me.iOrdNo)
                    mysDefCarc = myDefCarc.ToString
                    myDefCarcName = GetText("s3COLOURS", "cNAME", "SYSID=" & mysDefCarc)
                    sWhereString = "WHERE (s3STOCKCOLOURS.sSTOCKID = " & myStockID & ") AND (s3COLOURS.cAVAILABLE = 'True') AND (s3COLOURS.cNAME='" & CheckString(myDefCarcName) & "')"
                    tempCmd.CommandText = sSQL & sWhereString
                    If tempCmd.ExecuteScalar <> "" Then Me.txtItemCarcass.Text = myDefCarcName


                End If

            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Returns sLISTPRICE for the stock in the range with this name. The scalar is converted to
    ''' Double, so no matching row gives 0.
    ''' </summary>
    Private Function GetItemList(ByVal myStockID As String, ByVal myRangeName As String) As Double
        'returns the listprice for a given stock item and range
        Dim myPrice As Double = 0
        Dim oleCommand1 As New OleDb.OleDbCommand
        Dim tempSql As String = ""
        tempSql = "SELECT s3STOCKRANGECOSTING.sLISTPRICE "
        tempSql = tempSql & "FROM s3STOCKRANGECOSTING RIGHT OUTER JOIN "
        tempSql = tempSql & "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
        tempSql = tempSql & "WHERE (s3STOCKRANGECOSTING.sSTOCKID = " & myStockID & ") AND (s3RANGES.rRANGENAME='" & CheckString(myRangeName) & "')"
        oleCommand1.CommandText = tempSql
        oleCommand1.Connection = myDad.myOleConnection
        myPrice = oleCommand1.ExecuteScalar
        Return myPrice

    End Function
    ''' <summary>
    ''' Builds the product lookup SELECT for CheckCodeExistsNew, whose field reads rely on these
    ''' aliases (ID, Desc, Type Desc, Type Code, Length, sPUBLISH, sSOLDBY). myWhere must begin with
    ''' WHERE, because further AND conditions are appended straight after it.
    ''' </summary>
    Private Function CheckProdCodeSQL(ByVal myWhere As String) As String
        Dim mySQL As String = ""
        Dim sCustID As String = GetID("TYPE", "s3CUSTOMER", "SYSID=" & Me.lblCUSTID.Text).ToString
        mySQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID AS ID, s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], "
        mySQL = mySQL & "s3STOCKTYPES.sTYPEDESC AS [Type Desc], s3STOCKTYPES.sTYPECODE AS [Type Code], S3RANGES.RRANGENAME AS [Range],"
        mySQL = mySQL & "s3STOCKSTRUCTURE.sX AS Length, s3STOCKDESCRIPTION.sPUBLISH, s3KBBTYPE.sKBBTYPECODE, "
        mySQL = mySQL & "s3STOCKDESCRIPTION.sSOLDBY "
        mySQL = mySQL & "FROM s3KBBTYPE RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKMASTER ON s3KBBTYPE.SYSID = s3STOCKMASTER.sKBBTYPE RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        mySQL = mySQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN "
        ' The inner joins to range costing and ranges give one row per costed range, which is why
        ' an exact code can return several rows.
        mySQL = mySQL & "S3STOCKRANGECOSTING ON S3STOCKRANGECOSTING.SSTOCKID = s3STOCKMASTER.SYSID INNER JOIN "
        mySQL = mySQL & "S3RANGES ON S3STOCKRANGECOSTING.SRANGEID = S3RANGES.SYSID "
        mySQL = mySQL & myWhere
        ' Leaves out stock types and stock IDs listed in agSTOCKCUSTTYPEBLOCK for this customer or
        ' its customer type.
        mySQL = mySQL & "AND (s3STOCKTYPES.SYSID NOT IN "
        mySQL = mySQL & "(SELECT iTYPEID "
        mySQL = mySQL & "FROM agSTOCKCUSTTYPEBLOCK "
        mySQL = mySQL & "WHERE (iCUSTID = " & Me.lblCUSTID.Text & ") OR "
        mySQL = mySQL & "(iCUSTTYPEID = " & sCustID & "))) AND (s3STOCKDESCRIPTION.sSTOCKID NOT IN "
        mySQL = mySQL & "(SELECT iSTOCKID "
        mySQL = mySQL & "FROM agSTOCKCUSTTYPEBLOCK "
        mySQL = mySQL & "WHERE (iCUSTID = " & Me.lblCUSTID.Text & ") OR "
        mySQL = mySQL & "(iCUSTTYPEID = " & sCustID & "))) "
        mySQL = mySQL & " ORDER BY s3STOCKDESCRIPTION.sOURCODE ASC"

        Return mySQL

    End Function

#End Region

#End Region
End Class
