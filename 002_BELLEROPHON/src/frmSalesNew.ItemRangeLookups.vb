' Lookup handlers for the sales order form's item entry: range, carcass colour and handle pickers,
' an item-notes viewer and a range discount total. The central routine, showRanges, builds range
' SQL from several inputs: the order's default range catalogue type, custom catalogue rows in
' agRANGECUSTTYPES for the customer or its customer type, any typed filter text and the current
' stock item. It then either passes the range list to ShowLookUp or, for a stock lookup, returns
' only a WHERE fragment. Each picker stores the chosen ID in a form-level field such as
' iItemRangeID, iDefRangeID or iItemCarcassID. All queries run on the parent's shared connections
' in myDad and are built by string concatenation.
Imports ADODB

Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serves three pickers: item range by default, the order's default range when bDefault is set,
    ''' and the copy-order range when bPopup is set. bStockLookup drops the typed text and returns
    ''' the WHERE fragment instead of opening a picker. Only that early return yields a value; every
    ''' other path reaches End Function and returns Nothing.
    ''' </summary>
    Private Function showRanges(Optional ByVal bDefault As Boolean = False, Optional ByVal bStockLookup As Boolean = False, Optional ByVal bPopup As Boolean = False) As String

        ' CInt throws if the label is empty or not numeric, so a customer must be loaded before
        ' any range lookup.
        Dim iCustID = CInt(lblCUSTID.Text)
        Dim iCustType = CInt(iCustTypeID)
        ' The stock ID restricts ranges to those costed for the entered item, but only when it is
        ' nonzero, and both the popup and default modes clear it.
        Dim iStockID As Integer = GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(txtItem.Text, "'", "''") & "'")
        Dim sReturnRangeIds As String = ""
        Dim sReturnRangeNames As String = ""
        Dim sValue = ""

        If bPopup = True Then
            iStockID = 0
            sValue = tbRangeCopy.Text
        Else
            If bDefault Then
                iStockID = 0
                sValue = txtDefRange.Text
            Else
                sValue = txtItemRange.Text
            End If
        End If

        ' A stock lookup wants every range allowed for the customer, so any typed name filter is
        ' dropped.
        If bStockLookup = True Then
            sValue = ""
        End If

        Dim iDefRange As Integer = 0

        ' The default range name is resolved to an ID only outside the popup, which takes its
        ' default range from the copied order instead.
        If txtDefRange.Text <> "" And bPopup = False Then
            iDefRange = GetID("SYSID", "S3RANGES", "RRANGENAME = '" & Replace(txtDefRange.Text, "'", "''") & "'")
        End If

        ' With iDefRange still 0 this asks for SYSID=0, so the catalogue type is only nonzero when
        ' a saved default range was found.
        Dim iRangeCatType As Integer = GetID("RCATTYPE", "S3RANGES", "SYSID=" & iDefRange)
        Dim iNotRequired As Integer = GetID("RCATTYPE", "S3RANGES", "RRANGENAME='NOT REQUIRED'")
        Dim sCustomSelectIDs As String = "("
        Dim sCustomSelectWhere As String = "("
        Dim sRangeIds As String = ""
        Dim iRangeName As Long = 0
        Dim bCustom As Boolean = False

        Dim bReturn As Boolean = False
        Dim sCustSelect As String
        ' Both sides use full outer joins, so one row can carry a direct range (by iRANGEID) and a
        ' catalogue-type range (by iRANGECATID). isNull turns the missing side into 0, which the
        ' read loop skips.
        sCustSelect = "SELECT isNull(s3RANGES.SYSID,0) AS [DirRangeID],  isNull(s3RANGES_1.SYSID,0) AS [CatRangeID],"
        sCustSelect = sCustSelect & " s3RANGES.rRANGENAME AS [DirRangeName], s3RANGES_1.rRANGENAME AS [CatRangeName] "
        sCustSelect = sCustSelect & " FROM         agRANGECUSTTYPES FULL OUTER JOIN"
        sCustSelect = sCustSelect & " s3RANGES AS s3RANGES_1 ON agRANGECUSTTYPES.iRANGECATID = s3RANGES_1.rCATTYPE FULL OUTER JOIN"
        sCustSelect = sCustSelect & " s3RANGES ON agRANGECUSTTYPES.iRANGEID = s3RANGES.SYSID"
        Dim sSelect As String = ""

        If bPopup = True Then
            Dim lCopyOrder As Long
            ' For a copy, the default range, catalogue type, customer and customer type all come
            ' from the source order. If the order number does not parse, the values from this form
            ' stay in place.
            If tbCopyOrder.Text <> "" AndAlso Long.TryParse(tbCopyOrder.Text, lCopyOrder) Then
                iDefRange = GetID("SDEFRANGE", "S3ORDERINFO", "SORDERID = " & lCopyOrder.ToString())
                iRangeCatType = GetID("RCATTYPE", "S3RANGES", "SYSID=" & iDefRange)
                iCustID = GetID("CUSTID", "S3ORDERS", "SYSID=" & lCopyOrder.ToString())
                iCustType = GetID("TYPE", "S3CUSTOMER", "SYSID=" & iCustID)
            End If
        End If

        'Checks if we can continue based on the catalogue type..
        If (iRangeCatType <> 0 Or bDefault) Then
            'Go on then, sort the SQL statement into order.

            If bDefault = False Then
                bCustom = True
            End If

            ' A catalogue type restricts both halves to ranges of that type, and bReturn records
            ' that a leading condition exists, so the next clause needs an AND.
            If iRangeCatType <> 0 Then
                sCustomSelectIDs = sCustomSelectIDs & " (s3RANGES.RCATTYPE = " & iRangeCatType & ")"
                sCustomSelectWhere = sCustomSelectWhere & " (s3RANGES_1.RCATTYPE = " & iRangeCatType & ")"
                bReturn = True
                bCustom = True
            End If

            If bReturn = True Then
                sCustomSelectIDs = sCustomSelectIDs & " AND "
                sCustomSelectWhere = sCustomSelectWhere & " AND "
            End If

            ' When there is no catalogue type this is the first condition inside the bracket, so
            ' no AND is placed before it.
            sCustomSelectIDs = sCustomSelectIDs & " s3RANGES.rAVAILABLE='True' AND (BNOTINC = 'FALSE' OR BNOTINC IS NULL) "
            sCustomSelectWhere = sCustomSelectWhere & " s3RANGES_1.rAVAILABLE='True' AND (BNOTINC = 'FALSE' OR BNOTINC IS NULL) "

            'This checks if the customer is set up for custom catalogue ranges..
            Dim iRangeCustID As Integer = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTID=" & iCustID)

            ' Per-customer rows take precedence. The customer type is only checked when the
            ' customer has no row of its own. Either way, rows must be inside their publish and
            ' expiry dates or have neither date set.
            If iRangeCustID <> 0 Then
                bReturn = True
                If iRangeCatType = 0 Then
                    sCustomSelectIDs = sCustomSelectIDs & " AND (ICUSTID = " & iCustID & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    sCustomSelectWhere = sCustomSelectWhere & " AND (ICUSTID = " & iCustID & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    bCustom = True
                Else
                    sCustomSelectIDs = sCustomSelectIDs & " AND (ICUSTID = " & iCustID & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    sCustomSelectWhere = sCustomSelectWhere & " AND (ICUSTID = " & iCustID & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    bCustom = True
                End If
            Else
                'Check if Cust.Type is set for custom catalogue.....
                iRangeCustID = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", "iCUSTTYPE=" & iCustType.ToString)
                If iRangeCustID <> 0 Then
                    bReturn = True
                    If iRangeCatType = 0 Then
                        bCustom = True
                        sCustomSelectIDs = sCustomSelectIDs & " AND (iCUSTTYPE = " & iCustType & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                        sCustomSelectWhere = sCustomSelectWhere & " AND (iCUSTTYPE = " & iCustType & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    Else
                        bCustom = True
                        sCustomSelectIDs = sCustomSelectIDs & " AND (iCUSTTYPE = " & iCustType & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                        sCustomSelectWhere = sCustomSelectWhere & " AND (iCUSTTYPE = " & iCustType & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    End If
                End If
            End If

            If Not sValue = "" Then
                sCustomSelectIDs = sCustomSelectIDs & " AND s3RANGES.rRANGENAME LIKE '%" & CheckString(sValue) & "%'"
                sCustomSelectWhere = sCustomSelectWhere & " AND s3RANGES_1.rRANGENAME LIKE '%" & CheckString(sValue) & "%' "
                bCustom = True
            End If

            If Not iStockID = 0 Then
                sCustomSelectIDs = sCustomSelectIDs & " AND S3RANGES.SYSID IN (SELECT SRANGEID FROM s3STOCKRANGECOSTING WHERE SSTOCKID = " & iStockID & ")"
                sCustomSelectWhere = sCustomSelectWhere & " AND s3RANGES_1.SYSID IN (SELECT SRANGEID FROM s3STOCKRANGECOSTING WHERE SSTOCKID = " & iStockID & ")"
                bCustom = True
            End If

            ' The result is "SELECT ... WHERE ( direct-range conditions ) OR ( catalogue-range
            ' conditions )". Each bracket carries the same filters on its own alias.
            sSelect = sCustSelect & " WHERE " & sCustomSelectIDs & ") OR " & sCustomSelectWhere & ")"

            Dim custcmd As New OleDb.OleDbCommand(sSelect, myDad.myOleConnection)
            Dim custRS As OleDb.OleDbDataReader = custcmd.ExecuteReader
            While custRS.Read
                ' Every nonzero ID is appended with a trailing comma, for example "12,15,". The
                ' same ID can appear more than once.
                If custRS.Item("DirRangeID") <> 0 Then
                    sReturnRangeIds = sReturnRangeIds & custRS.Item("DirRangeID") & ","
                End If
                If custRS.Item("CatRangeID") <> 0 Then
                    sReturnRangeIds = sReturnRangeIds & custRS.Item("CatRangeID") & ","
                End If

            End While
            custRS.Close()
            Dim bIgnoreStandard As Boolean = False

            ' Adds ranges from the 'NOT REQUIRED' catalogue type. It first looks for a dated
            ' exclusion (BNOTINC true) for the customer, then for any customer row, then for a
            ' dated exclusion for the customer type. The excluded ranges are then left out of the
            ' 'NOT REQUIRED' set.
            If bCustom = True Then
                Dim sSelRanges As String = ""
                iRangeName = GetID("IRANGEID", "agRANGECUSTTYPES", "iCUSTID=" & iCustID & " AND BNOTINC = 'TRUE' AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL))")
                If iRangeName = 0 Then
                    iRangeName = GetID("IRANGEID", "agRANGECUSTTYPES", "iCUSTID=" & iCustID)
                    If iRangeName = 0 Then
                        iRangeName = GetID("IRANGEID", "agRANGECUSTTYPES", "iCUSTTYPE=" & iCustType.ToString & " AND BNOTINC = 'TRUE' AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL))")
                        sSelRanges = "SELECT SYSID FROM S3RANGES WHERE rAVAILABLE='True' AND RCATTYPE = " & iNotRequired & " AND SYSID NOT IN("
                        sSelRanges = sSelRanges & "SELECT IRANGEID FROM agRANGECUSTTYPES WHERE ("
                        sSelRanges = sSelRanges & "(iCUSTTYPE=" & iCustType.ToString & " AND BNOTINC = 'TRUE')) AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL)))"
                    End If
                Else
                    sSelRanges = "SELECT SYSID FROM S3RANGES WHERE rAVAILABLE='True' AND RCATTYPE = " & iNotRequired & " AND SYSID NOT IN("
                    sSelRanges = sSelRanges & "SELECT IRANGEID FROM agRANGECUSTTYPES WHERE ((iCUSTID=" & iCustID & " AND BNOTINC = 'TRUE') "
                    sSelRanges = sSelRanges & " AND ((DEXPDATE >= GETDATE() AND DPUBDATE <= GETDATE()) OR (DEXPDATE IS NULL AND DPUBDATE IS NULL))))"
                End If
                ' A customer row with no exclusion leaves sSelRanges empty. So does a type lookup
                ' that finds no exclusion. In both cases the else branch falls back to every
                ' available 'NOT REQUIRED' range.
                If Not iRangeName = 0 And Not sSelRanges = "" Then
                    custcmd.CommandText = sSelRanges
                    Dim custRS2 As OleDb.OleDbDataReader = custcmd.ExecuteReader
                    ' This first, unfiltered run fills sReturnRangeNames. The same query runs
                    ' again below with the name and stock filters and adds to sReturnRangeIds.
                    While custRS2.Read
                        sReturnRangeNames = sReturnRangeNames & custRS2.Item("SYSID") & ","
                    End While

                    custRS2.Close()
                    If Not sReturnRangeNames = "" Then
                        sReturnRangeNames = sReturnRangeNames.Substring(0, sReturnRangeNames.Length - 1)
                    End If
                Else
                    sSelRanges = "SELECT SYSID FROM S3RANGES WHERE rAVAILABLE='True' AND RCATTYPE = " & iNotRequired
                End If

                ' Cleared so that leftover values from the exclusion checks are not read as a
                ' picked range.
                iRangeName = 0
                custcmd.CommandText = sSelRanges
                If Not sValue = "" Then
                    custcmd.CommandText = custcmd.CommandText & " AND RRANGENAME LIKE '%" & CheckString(sValue) & "%'"
                End If
                If Not iStockID = 0 Then
                    custcmd.CommandText = custcmd.CommandText & " AND SYSID IN (SELECT SRANGEID FROM s3STOCKRANGECOSTING WHERE SSTOCKID = " & iStockID & ")"
                End If

                custRS = custcmd.ExecuteReader
                While custRS.Read
                    sReturnRangeIds = sReturnRangeIds & custRS.Item("SYSID") & ","
                End While
                custRS.Close()

            End If

            ' bCustom stays false only in a default-range lookup with no catalogue type, no
            ' customer or type rows and no typed text. In that case every available range is
            ' listed.
            If bCustom = False Then
                sSelect = "SELECT RRANGENAME,SYSID FROM S3RANGES WHERE RAVAILABLE = 'TRUE' ORDER BY RRANGENAME"
            Else
                If Not sReturnRangeIds = "" Or Not sReturnRangeNames = "" Then

                    ' For example, "12,15," becomes " s3RANGES.SYSID IN (12,15)". If the names
                    ' list holds "7,9", the final clause is " s3RANGES.SYSID IN (12,15) OR
                    ' s3RANGES.SYSID IN (7,9)".
                    If Not sReturnRangeIds = "" Then
                        sReturnRangeIds = sReturnRangeIds.Substring(0, sReturnRangeIds.Length - 1)
                        sReturnRangeIds = " s3RANGES.SYSID IN (" & sReturnRangeIds & ")"
                    End If

                    If Not sReturnRangeIds = "" And Not sReturnRangeNames = "" Then
                        sReturnRangeIds += " OR "
                    End If

                    If Not sReturnRangeNames = "" Then
                        sReturnRangeIds = sReturnRangeIds & " s3RANGES.SYSID IN (" & sReturnRangeNames & ")"
                    End If
                    ' The stock lookup hands back only the condition, without SELECT or ORDER BY,
                    ' for the caller to embed. If both lists are empty, nothing is returned here
                    ' and sSelect keeps the query built earlier.
                    If bStockLookup = True Then
                        Return sReturnRangeIds
                    Else
                        sSelect = "SELECT RRANGENAME,SYSID FROM S3RANGES WHERE " & sReturnRangeIds & " ORDER BY RRANGENAME"
                    End If

                End If
            End If

            If bDefault = False Then
                If bPopup = False Then
                    iRangeName = ShowLookUp(sSelect, "Range Name,ID", txtItemRange)
                    ' In this branch -666 with an empty box triggers the explanation that nothing
                    ' matched the order's default catalogue range. A zero leaves iItemRangeID
                    ' unchanged.
                    If iRangeName = -666 And txtItemRange.Text = "" Then
                        s3GBCode.cMsgBoxOK("OK", "Nothing was found to match the default catalogue range set by the default range for the order.", "Nothing Found", True, True)
                    ElseIf Not iRangeName = 0 Then
                        iItemRangeID = iRangeName
                    End If
                Else
                    ' The copy popup shows the name in tbRangeCopy and puts the numeric ID into
                    ' tbCopyRange as text.
                    iRangeName = ShowLookUp(sSelect, "Range Name,ID", tbRangeCopy)
                    If Not iRangeName = 0 Then
                        tbCopyRange.Text = iRangeName.ToString
                    End If
                End If
            Else
                iRangeName = ShowLookUp(sSelect, "Range Name,ID", txtDefRange)
                ' VB's And does not short-circuit, so checkOrderRanges runs even when nothing was
                ' picked (0, or -666 from a closed picker); neither changes the range or warns. When
                ' the new default is accepted, the item range and carcass are copied from it, so the
                ' next line starts with the order defaults.
                If iRangeName > 0 And Not checkOrderRanges(iRangeName, iOrdNo) Then

                    'Default Range
                    iDefRangeID = iRangeName
                    'Item Range - auto populates the Item Range field with the same id number.
                    iItemRangeID = iRangeName
                    'Item Range Name
                    txtItemRange.Text = txtDefRange.Text

                    ' Default Carcass based on range
                    iDefCarcassID = GetDefColourID(iDefRangeID)

                    ' Default Carcass Name
                    txtDefCarcass.Text = GetText("s3COLOURS", "cNAME", "SYSID=" & iDefCarcassID.ToString)

                    ' Item Carcass
                    iItemCarcassID = iDefCarcassID
                    ' Item Carcass Name
                    txtItemCarcass.Text = txtDefCarcass.Text
                ElseIf iRangeName > 0 Then
                    ' Another catalogue's items are on the order, so the change is refused. The
                    ' box is reset to the saved default range name, and iDefRangeID ends as 0.
                    s3GBCode.cMsgBoxOK("OK", "Items of another catalogue are on this order so you cannot change the default range.", "Default Range Change Prevented", True, True)
                    iDefRangeID = GetID("sDEFRANGE", "s3ORDERINFO", "sORDERID=" & iOrdNo)

                    txtDefRange.Text = GetText("S3RANGES", "RRANGENAME", "SYSID = " & iDefRangeID)
                    iDefRangeID = 0
                End If
            End If

        Else
            ' Reached when no catalogue type could be found for the default range outside the
            ' default-range lookup itself. Nothing is queried in that case.
            s3GBCode.cMsgBoxOK("OK", "Cannot find a default range for this sales order, please check that you've selected and saved a default range.", "No Default Range Found", True, True)
        End If


    End Function

    Private Sub btnLUItemRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUItemRange.Click

        ' The returned string is not used; the lookup updates txtItemRange and iItemRangeID
        ' directly.
        showRanges()

    End Sub

    Private Sub btnLUItemCarc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUItemCarc.Click

        Dim lColourId As Long = 0

        ' An empty box lists every available colour. Otherwise the text is matched anywhere in the
        ' code or the name.
        If txtItemCarcass.Text = "" Then
            lColourId = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cAVAILABLE='True' ORDER BY cCODE ASC", "Colour,Code,ID", txtItemCarcass)

            If Not lColourId = 0 Then
                iItemCarcassID = lColourId
            End If
        Else
            ' SQL gives AND precedence over OR, so both the code match and the name match still
            ' require cAVAILABLE='True'.
            lColourId = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cCODE LIKE '%" & CheckString(txtItemCarcass.Text) & "%' AND cAVAILABLE='True' OR cNAME LIKE '%" & CheckString(txtItemCarcass.Text) & "%' AND cAVAILABLE='True' ORDER BY cCODE ASC", "Colour,Code,ID", txtItemCarcass)
            If Not lColourId = 0 Then
                iItemCarcassID = lColourId
            End If
        End If

    End Sub

    Private Sub btnLUItemHandle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUItemHandle.Click

        Dim lStockId As Long = 0
        Dim sSQL As String = ""
        Dim sH As String = ""

        ' If the box already starts with "H", its text is used as a prefix. Otherwise the search
        ' falls back to every code starting with "H". For example, "H12" lists H12, H120 and so
        ' on, and "X5" lists all H codes.
        If Mid(txtItemHandle.Text, 1, 1) = "H" Then
            sH = txtItemHandle.Text
        Else
            sH = "H"
        End If

        ' The WHERE test on s3STOCKTYPES.sTYPECODE drops rows with no matching stock type, so the
        ' outer join returns only type '6', published stock.
        sSQL = "SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE s3STOCKTYPES.sTYPECODE = '6' AND s3STOCKDESCRIPTION.sOURCODE LIKE '" & Replace(sH, "'", "''") & "%' AND sPUBLISH='True' ORDER BY sOURCODE ASC"
        lStockId = ShowLookUp(sSQL, "Code,Description,ID", txtItemHandle)

        If Not lStockId = 0 Then
            iItemHandleID = lStockId
        End If

    End Sub

    Private Sub cboxItemDecEnd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxItemDecEnd.KeyUp
        Try
            ' Any exception from AutoComplete is caught and ignored here, unlike in the matching
            ' handler for cboxItemDecHand.
            AutoComplete(Me.cboxItemDecEnd, e)
        Catch eldiablo As Exception
        End Try
    End Sub

    Private Sub cboxItemDecEnd_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxItemDecEnd.SelectedIndexChanged

    End Sub

    Private Sub cboxItemDecHand_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxItemDecHand.KeyUp
        AutoComplete(Me.cboxItemDecHand, e)
    End Sub

    Private Sub cboxItemDecHand_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxItemDecHand.SelectedIndexChanged

    End Sub

    Private Sub txtItemHandle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItemHandle.KeyPress
        ' Every keystroke is discarded, so the handle can only be filled through the lookup
        ' button.
        e.Handled = True
    End Sub

    Private Sub txtItemHandle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemHandle.TextChanged
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        ' With no row selected, GetItemNotes catches the failed SelectedItems access and returns
        ' "", so the user sees the no-notes message instead of an error.
        txtViewItemNotes.Text = GetItemNotes()
        If Not txtViewItemNotes.Text = "" Then
            ' Centres the panel over the list view. For example, a 600-wide list and a 200-wide
            ' panel give Left = 300 - 100 = 200.
            pItemNotes.Left = lviewItems.Width / 2 - pItemNotes.Width / 2
            pItemNotes.Top = lviewItems.Height / 2 - pItemNotes.Height / 2
            lblItemNotes.Text = "Notes For a " & lviewItems.SelectedItems.Item(0).SubItems(2).Text
            pItemNotes.Visible = True
        Else
            s3GBCode.cMsgBoxOK("Ok", "There are no Notes for the Item.", "Item Notes")
        End If

    End Sub
    Private Function GetItemNotes() As String
        GetItemNotes = ""
        Dim rs As New ADODB.Recordset, sSQL As String = ""
        Try
            ' Sub-item 18 of the selected list row holds the order detail row's SYSID, which is
            ' placed straight into the SQL.
            sSQL = "SELECT sLINENOTES FROM s3ORDERDETAIL WHERE SYSID=" & lviewItems.SelectedItems.Item(0).SubItems(18).Text
            ' A keyset cursor is used so that RecordCount reports a real count rather than -1.
            rs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then

                GetItemNotes = FixNull(rs.Fields("sLINENOTES").Value)

            End If
        Catch ex As Exception
        Finally
            ' Runs on both success and error. On error the function still returns "", because the
            ' result was set to an empty string at the start.
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
        End Try
    End Function

    Public Function getRangeDiscount(ByVal custDiscountID As Integer) As Double

        Dim sSQL As String
        ' The total is summed across every agCUSTOMERRANGEDISCOUNTS row linked to this discount.
        ' For example, a 5 discount linked by two range rows returns 10. When there are no links,
        ' isNull returns 0.
        sSQL = "SELECT     isNull(SUM(s3CUSTOMERDISCOUNTS.cDISCOUNT),0)"
        sSQL = sSQL & " FROM         agCUSTOMERRANGEDISCOUNTS INNER JOIN"
        sSQL = sSQL & " s3CUSTOMERDISCOUNTS ON agCUSTOMERRANGEDISCOUNTS.sysCustomerDiscounts = s3CUSTOMERDISCOUNTS.SYSID"
        sSQL = sSQL & " WHERE s3CUSTOMERDISCOUNTS.SYSID = " & custDiscountID

        Dim oCmd As OleDb.OleDbCommand
        oCmd = New OleDb.OleDbCommand(sSQL, myDad.myOleConnection)

        Dim dValue As Double = FixNullDbl(oCmd.ExecuteScalar)

        oCmd.Dispose()

        Return dValue

    End Function

End Class
