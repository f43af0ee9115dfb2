' Drives the order-type level and free-of-charge reason lookups on the sales order form, and
' imports a Planit RTF report into the current order. Each lookup button passes a
' description/SYSID query and its textbox to ShowLookUp, and stores the returned SYSID in a
' form-level ID field only when the result is nonzero. Emptying a textbox resets its ID to zero,
' and pressing Return in a textbox clicks its lookup button. The import checks the customer and
' levels, then resolves the default range, carcass and handle against the database and writes them
' to s3ORDERINFO. Each imported item is then either entered through the item-entry controls or
' saved and shown as a red error row. checkRangeDate reports whether a range is currently open to
' a customer or customer type.
#Region " Imports "

Imports ADODB
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports s3InventoryFIFOValue


#End Region
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#Region " Variables "

    ''' <summary>
    ''' Sized by the import to the upper bound of the imported item array; its STOCKTYPE is read at
    ''' the same index s that is passed to CheckPlanitItem, so entries line up with item indices,
    ''' and index 0 is never visited by the import loop.
    ''' </summary>
    Private arrPLANITITEMS() As PLANITITEMS

#End Region

#End Region

    ''' <summary>
    ''' Only an empty textbox clears the ID; typing other text keeps the previous ID until a lookup
    ''' returns a nonzero SYSID.
    ''' </summary>
    Private Sub txtLevel2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLevel2.TextChanged
        If txtLevel2.Text = "" Then
            iLevel2ID = 0
        End If

    End Sub

    ''' <summary>
    ''' On an existing, unlocked order the user must confirm before the lookup opens; new or locked
    ''' orders go straight to the lookup. A zero result from ShowLookUp leaves iLevel2ID unchanged.
    ''' </summary>
    Private Sub btnLULevel2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLULevel2.Click
        Dim iID As Int64
        Dim iTMPID As Int64
        Dim bContinue As Boolean
        If myNewMode = False And bOrderLocked = False Then
            ' Only a result of 1 is treated as confirmation; any other answer skips the lookup
            ' entirely.
            bContinue = cMsgBox("Yes", "No", "Changing this Order Level may result in existing discount prices on this order being incorrect. Do you want to Continue?", "Confirm", False, False) = 1
            If bContinue Then
                iTMPID = 0
                iTMPID = ShowLookUp("SELECT lDESC,SYSID FROM s3ORDERTYPELEVEL2", "Order Type(2),ID", txtLevel2)
                bContinue = iTMPID <> 0
                If bContinue Then
                    iID = iTMPID
                    iLevel2ID = iID
                    ' Shown only on the confirmed path, after iLevel2ID has already been replaced.
                    cMsgBoxOK("Ok", "Once you have Updated the Order Info you may have to Refresh the Item Prices in 'Order Pricing and Status'.", "Please check", False, False)
                End If
            End If
        Else
            ' New-order or locked-order path: same lookup without the discount warning or the
            ' refresh reminder.
            iTMPID = 0
            iTMPID = ShowLookUp("SELECT lDESC,SYSID FROM s3ORDERTYPELEVEL2", "Order Type(2),ID", txtLevel2)
            bContinue = iTMPID <> 0
            If bContinue Then
                iID = iTMPID
                iLevel2ID = iID
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return runs the lookup as if the button were clicked; the same pattern is used for levels 4
    ''' to 7 and both FOC reasons.
    ''' </summary>
    Private Sub txtLevel3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLevel3.KeyDown
        If e.KeyValue = Keys.Return Then
            btnLULevel3.PerformClick()
        End If
    End Sub

    Private Sub txtLevel3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLevel3.TextChanged
        If txtLevel3.Text = "" Then
            iLevel3ID = 0
        End If

    End Sub

    ''' <summary>
    ''' No confirmation is asked for level 3 in either mode; a zero lookup result keeps the existing
    ''' ID.
    ''' </summary>
    Private Sub btnLULevel3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLULevel3.Click
        Dim iTMPID As Int64
        iTMPID = 0
        iTMPID = ShowLookUp("SELECT lDESC,SYSID FROM s3ORDERTYPELEVEL3", "Schedule Type(3),ID", txtLevel3)
        If iTMPID <> 0 Then
            iLevel3ID = iTMPID
        End If
    End Sub


    Private Sub txtLevel4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLevel4.KeyDown
        If e.KeyValue = Keys.Return Then
            btnLULevel4.PerformClick()
        End If
    End Sub

    Private Sub txtLevel4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLevel4.TextChanged
        If txtLevel4.Text = "" Then
            iLevel4ID = 0
        End If

    End Sub

    ''' <summary>
    ''' For an existing order, a nonzero lookup result is applied only after the user answers 1 to
    ''' the pricing warning. Declining keeps the previous iLevel4ID. New orders take the result
    ''' directly.
    ''' </summary>
    Private Sub btnLULevel4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLULevel4.Click
        Dim iTMPID As Int64
        iTMPID = 0
        iTMPID = ShowLookUp("SELECT lDESC,SYSID FROM s3ORDERTYPELEVEL4", "Charge Type(4),ID", txtLevel4)
        If iTMPID <> 0 Then
            If myNewMode = False Then
                If cMsgBox("Yes", "No", "Changing the Charge Type(4) Level will automatically change the Pricing once you have Updated the Order Info. Are you sure you want to do this?", "Please Confirm", False, False) = 1 Then
                    iLevel4ID = iTMPID
                End If
            Else
                iLevel4ID = iTMPID
            End If
        End If
    End Sub

    Private Sub txtLevel5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLevel5.KeyDown
        If e.KeyValue = Keys.Return Then
            btnLUlevel5.PerformClick()
        End If
    End Sub

    Private Sub txtLevel5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLevel5.TextChanged
        If txtLevel5.Text = "" Then
            iLevel5ID = 0
        End If

    End Sub

    ''' <summary>
    ''' The rows offered depend on the user's clearance. With SecClear 9 or above, every level-5 row
    ''' is listed. With SecClear 8, for example, the row whose lDESC is 'FREE' is filtered out.
    ''' </summary>
    Private Sub btnLUlevel5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLUlevel5.Click
        Dim iTMPID As Int64
        Dim sSQL As String
        Dim bContinue As Boolean
        iTMPID = 0

        bContinue = (myDad.SecClear >= 9)

        If bContinue Then
            sSQL = "SELECT lDESC,SYSID FROM s3ORDERTYPELEVEL5"
            iTMPID = ShowLookUp(sSQL, "Cross Charge Type(5),ID", txtLevel5)
        Else
            sSQL = "SELECT lDESC,SYSID FROM s3ORDERTYPELEVEL5 WHERE lDESC <> 'FREE'"
            iTMPID = ShowLookUp(sSQL, "Cross Charge Type(5),ID", txtLevel5)
        End If

        ' Either query path ends here; zero means nothing was chosen and iLevel5ID is left as it
        ' was.
        bContinue = (iTMPID <> 0)

        If bContinue Then
            iLevel5ID = iTMPID
        End If
    End Sub

    Private Sub txtLevel6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLevel6.KeyDown
        If e.KeyValue = Keys.Return Then
            btnLULevel6.PerformClick()
        End If
    End Sub

    Private Sub txtLevel6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLevel6.TextChanged
        If txtLevel6.Text = "" Then
            iLevel6ID = 0
        End If

    End Sub

    Private Sub btnLULevel6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLULevel6.Click
        Dim iTMPID As Int64
        iTMPID = 0
        ' No confirmation step; a nonzero result simply replaces iLevel6ID.
        iTMPID = ShowLookUp("SELECT lDESC,SYSID FROM s3ORDERTYPELEVEL6", "New/Additional(6),ID", txtLevel6)
        If iTMPID <> 0 Then
            iLevel6ID = iTMPID
        End If
    End Sub

    Private Sub txtLevel7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLevel7.KeyDown
        If e.KeyValue = Keys.Return Then
            btnLULevel7.PerformClick()
        End If
    End Sub

    Private Sub txtLevel7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLevel7.TextChanged
        If txtLevel7.Text = "" Then
            iLevel7ID = 0
        End If

    End Sub

    Private Sub btnLULevel7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLULevel7.Click
        Dim iTMPID As Int64
        iTMPID = 0
        ' Same pattern as level 6; a zero result leaves iLevel7ID untouched.
        iTMPID = ShowLookUp("SELECT lDESC,SYSID FROM s3ORDERTYPELEVEL7", "Full/Sundry(4),ID", txtLevel7)
        If iTMPID <> 0 Then
            iLevel7ID = iTMPID
        End If
    End Sub

    Private Sub txtFOC1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFOC1.KeyDown
        If e.KeyValue = Keys.Return Then
            btnLUFOC1.PerformClick()
        End If
    End Sub

    Private Sub txtFOC1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFOC1.TextChanged
        If txtFOC1.Text = "" Then
            iFOC1ID = 0
        End If

    End Sub

    ''' <summary>
    ''' Rows with fCODE 'OTH' are excluded. Both FOC reason lookups query the same table
    ''' independently, so nothing stops the two IDs from being equal.
    ''' </summary>
    Private Sub btnLUFOC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLUFOC1.Click
        Dim iTMPID As Int64
        iTMPID = 0
        iTMPID = ShowLookUp("SELECT lDESC,SYSID FROM s3ORDERFOCREASONS WHERE fCODE <> 'OTH'", "Free of Charge Reason 1,ID", txtFOC1)
        If iTMPID <> 0 Then
            iFOC1ID = iTMPID
        End If
    End Sub

    Private Sub txtFOC2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFOC2.KeyDown
        If e.KeyValue = Keys.Return Then
            btnLUFOC2.PerformClick()
        End If
    End Sub

    Private Sub txtFOC2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFOC2.TextChanged
        If txtFOC2.Text = "" Then
            iFOC2ID = 0
        End If

    End Sub

    Private Sub btnLUFOC2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLUFOC2.Click
        Dim iTMPID As Int64
        iTMPID = 0
        ' Same filter as reason 1; a nonzero result replaces iFOC2ID.
        iTMPID = ShowLookUp("SELECT lDESC,SYSID FROM s3ORDERFOCREASONS WHERE fCODE <> 'OTH'", "Free of Charge Reason 2,ID", txtFOC2)
        If iTMPID <> 0 Then
            iFOC2ID = iTMPID
        End If
    End Sub

    ''' <summary>
    ''' Gated by CanUserAccess using the form name and the clicked control's name. The import runs
    ''' in stages: customer and level checks, file selection, parsing, range/carcass/handle
    ''' resolution, then per-item entry. Each stage runs only while bError is still False.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString(), False) Then

            Try

                Dim bError As Boolean
                Dim sPlanitItem As PlanitObj


                Dim ofdRFOS As New OpenFileDialog()
                Dim iInStr As Int16
                Dim strRange As String = ""
                Dim strCarcass As String = ""
                Dim strItemHandle As String = ""
                Dim sHanding As String = ""
                Dim intRangeID As Int64 = 0
                Dim intCarcID As Int64 = 0
                Dim intItemHandleID As Int64 = 0
                Dim intItemID As Int64 = 0
                Dim sItemHand As String = ""

                bError = False

                ' A zero customer ID blocks the import. Label text that is not numeric makes CDbl
                ' throw, which lands in the Catch and shows the generic abort message.
                If CDbl(lblCUSTID.Text) = 0 Then
                    bError = True
                    cMsgBoxOK("Ok", "You must choose a Valid Customer before you Can Import Items to this Order.", "Customer Error", False, False)
                End If

                If bError = False Then
                    'check that an Order Type Level has been added - this will be used as the Item Code for each item
                    If txtLevel1.Text = "" Or txtLevel2.Text = "" Then
                        ' Both Level 1 and Level 2 text must be non-empty; the IDs behind them are
                        ' not checked here.
                        bError = True
                        cMsgBoxOK("Ok", "You must Enter a Level 1 and Level 2 Order Type Categorisation for this Order.", "Order Level Error", False, False)
                    End If
                End If

                If bError = False Then

                    ' This instance is replaced by the object PlanitImport returns once a file is
                    ' chosen.
                    sPlanitItem = New PlanitObj()

                    ofdRFOS.Filter = "Rich Text Format|*.rtf"
                    ofdRFOS.Title = "Select the Planit Report File To Import"

                    ' The import proceeds unless the dialog was cancelled and the file name is
                    ' also empty.
                    If ofdRFOS.ShowDialog() <> DialogResult.Cancel Or ofdRFOS.FileName <> "" Then
                        'ok - got a good file !
                        Cursor.Current = Cursors.WaitCursor
                        ' Disabled for the length of the import and re-enabled at the end of this
                        ' block or in the Catch.
                        btnImport.Enabled = False
                        Dim sTmpFile As String
                        sTmpFile = ofdRFOS.FileName

                        sPlanitItem = PlanitImport(sTmpFile)

                        '-------------------------------------------------------------------------------------------------------------
                        'check range
                        If txtDefRange.Text = "" Then
                            ' With no default range on the form, the file's range is used. Text up
                            ' to the first "(" is uppercased and trimmed. For example, "Oakwood
                            ' (Natural)" has "(" at position 9, so Left takes 8 characters and
                            ' Trim gives "OAKWOOD". Without a "(", the whole string is used.
                            iInStr = InStr(sPlanitItem.RANGE, "(", CompareMethod.Text)
                            strRange = Trim(Strings.Left(UCase(sPlanitItem.RANGE), If(iInStr > 0, iInStr - 1, Len(sPlanitItem.RANGE))))
                            ' Single quotes are doubled for the SQL literal. Only ranges flagged
                            ' rAVAILABLE='True' match, and a zero ID is treated as not found.
                            intRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & Replace(strRange, "'", "''") & "' AND rAVAILABLE='True'")
                            If intRangeID <> 0 Then
                                txtDefRange.Text = strRange
                                txtItemRange.Text = strRange
                                ' The resolved range ID is saved as the order's default range in
                                ' s3ORDERINFO, keyed by iOrdNo.
                                UpdateData("s3ORDERINFO", "sDEFRANGE", intRangeID.ToString, "sORDERID=" & iOrdNo)
                            Else
                                bError = True
                                cMsgBoxOK("Ok", "The Range on this Import does not exist or has been made UnAvailable. Enter a Valid Range in 'Order Information', Update the Details and try Importing again.", "Range Problem", False, False)
                            End If
                        Else
                            ' A range already on the form takes precedence over the file's range,
                            ' but it must still exist and be available.
                            intRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & Replace(txtDefRange.Text, "'", "''") & "' AND rAVAILABLE='True'")
                            If intRangeID <> 0 Then
                                txtItemRange.Text = txtDefRange.Text
                                strRange = txtDefRange.Text
                                UpdateData("s3ORDERINFO", "sDEFRANGE", intRangeID.ToString, "sORDERID=" & iOrdNo)
                            Else
                                bError = True
                                cMsgBoxOK("Ok", "The Range in 'Order Information' does not exist or has been made UnAvailable. Enter a Valid Range, Update the Details and try Importing again.", "Range Problem", False, False)
                            End If
                        End If
                        '-------------------------------------------------------------------------------------------------------------
                        'check carcass
                        If txtDefCarcass.Text = "" Then
                            ' Same parsing as the range: text before the first "(", uppercased and
                            ' trimmed. The carcass may match either cNAME or cCODE in s3COLOURS,
                            ' and no availability flag is checked.
                            iInStr = InStr(sPlanitItem.CARCASE, "(", CompareMethod.Text)
                            strCarcass = Trim(Strings.Left(UCase(sPlanitItem.CARCASE), If(iInStr > 0, iInStr - 1, Len(sPlanitItem.CARCASE))))
                            intCarcID = GetID("SYSID", "s3COLOURS", "cNAME='" & Replace(strCarcass, "'", "''") & "' OR cCODE='" & Replace(strCarcass, "'", "''") & "'")
                            If intCarcID <> 0 Then
                                txtDefCarcass.Text = strCarcass
                                txtItemCarcass.Text = strCarcass
                                UpdateData("s3ORDERINFO", "sDEFCARC", intCarcID.ToString, "sORDERID=" & iOrdNo)
                            Else
                                ' In this branch the message is shown only when no range problem
                                ' was already reported; bError is set either way.
                                If bError = False Then
                                    bError = True
                                    cMsgBoxOK("Ok", "The Carcass on this Import does not exist on the System. Enter a Valid Carcass in 'Order Information' Update the Details and try Importing again.", "Carcass Problem", False, False)
                                End If
                            End If
                        Else
                            ' A carcass already on the form wins over the file's value and must
                            ' match by name or code.
                            intCarcID = GetID("SYSID", "s3COLOURS", "cNAME='" & Replace(txtDefCarcass.Text, "'", "''") & "' OR cCODE='" & Replace(txtDefCarcass.Text, "'", "''") & "'")
                            If intCarcID <> 0 Then
                                txtItemCarcass.Text = txtDefCarcass.Text
                                strCarcass = txtDefCarcass.Text
                                UpdateData("s3ORDERINFO", "sDEFCARC", intCarcID.ToString, "sORDERID=" & iOrdNo)
                            Else
                                bError = True
                                cMsgBoxOK("Ok", "The Carcass in 'Order Information' does not exist on the System. Enter a Valid Carcass, Update the Details and try Importing again.", "Carcass Problem", False, False)
                            End If
                        End If
                        '-------------------------------------------------------------------------------------------------------------
                        'check handle
                        iInStr = InStr(sPlanitItem.TRIM, " ", CompareMethod.Text)
                        ' The handle code is the uppercased text before the first space of the
                        ' file's TRIM value. For example, "H123 Chrome" gives "H123", and with no
                        ' space the whole value is used.
                        sItemHand = UCase(sPlanitItem.TRIM)
                        If sItemHand <> "" Then
                            sItemHand = Trim(Strings.Left(UCase(sPlanitItem.TRIM), If(iInStr > 0, iInStr - 1, Len(sPlanitItem.TRIM))))
                        End If
                        ' An unmatched handle is not an error. The order simply gets no default
                        ' handle and the import continues.
                        intItemHandleID = GetID("SYSID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(sItemHand, "'", "''") & "'")
                        If sItemHand <> "" Then
                            If intItemHandleID <> 0 Then
                                txtDefHandle.Text = sItemHand
                                txtItemHandle.Text = sItemHand
                                UpdateData("s3ORDERINFO", "sDEFHANDLE", intItemHandleID.ToString, "sORDERID=" & iOrdNo)
                            End If
                        End If

                        '-------------------------------------------------------------------------------------------------------------
                        'get all items
                        Dim PlanItemError As Boolean = False
                        Dim sBadItem As Int64
                        Dim itemDimension As String = ""
                        Dim sCheckDimension As String = ""
                        ' Items are processed only if range and carcass both resolved. Existing
                        ' items are removed through RemoveAllItems before the imported ones are
                        ' added.
                        If bError = False Then
                            RemoveAllItems()
                            ReDim arrPLANITITEMS(sPlanitItem.ITEMS.GetUpperBound(0))
                            Dim s As Int16
                            Dim inc As Int16
                            ' The loop runs from index 1, so any item at index 0 of the parsed
                            ' array is ignored. sCheckDimension is reset for each item.
                            For s = 1 To sPlanitItem.ITEMS.GetUpperBound(0)
                                sCheckDimension = ""
                                ' A nonzero result takes the normal add path. A zero result marks
                                ' the code as an error row, and that zero becomes the first column
                                ' of the red row.
                                sBadItem = CheckPlanitItem(sPlanitItem.ITEMS(s).CODE, strRange, strCarcass, s)
                                If sBadItem <> 0 Then
                                    ' Only stock type 14 reads a length from DIMENSION, taking
                                    ' characters up to the first "m". For example, "600mm" gives
                                    ' "600", which later becomes 0.6. Other types keep "0".
                                    If arrPLANITITEMS(s).STOCKTYPE = 14 Then
                                        If sPlanitItem.ITEMS(s).DIMENSION <> "" Then
                                            For inc = 1 To Len(sPlanitItem.ITEMS(s).DIMENSION)
                                                If Mid(sPlanitItem.ITEMS(s).DIMENSION, inc, 1) <> "m" Then
                                                    sCheckDimension += Mid(sPlanitItem.ITEMS(s).DIMENSION, inc, 1)
                                                Else
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    End If
                                    ' An empty or zero dimension becomes "0" so CDbl works.
                                    ' Leftover text that is not numeric would throw into the Catch
                                    ' and abort the import.
                                    If sCheckDimension = "" Or Trim(sCheckDimension) = "0" Then
                                        sCheckDimension = "0"
                                    End If
                                    ' Only stock types 1 and 12 carry the default handle, and only
                                    ' when one was resolved; every other type gets a blank handle
                                    ' and ID 0.
                                    If arrPLANITITEMS(s).STOCKTYPE = 1 Or arrPLANITITEMS(s).STOCKTYPE = 12 Then
                                        If intItemHandleID <> 0 Then
                                            strItemHandle = sItemHand
                                            intItemID = intItemHandleID
                                        Else
                                            strItemHandle = ""
                                            intItemID = 0
                                        End If
                                    Else
                                        strItemHandle = ""
                                        intItemID = 0
                                    End If
                                    ' Handing is compared case-insensitively: LEFT maps to "L",
                                    ' RIGHT to "R", and anything else, including an empty value,
                                    ' to "U".
                                    If sPlanitItem.ITEMS(s).HANDING <> "" Then
                                        sHanding = "U"
                                        If sPlanitItem.ITEMS(s).HANDING.ToUpper = "LEFT" Then sHanding = "L"
                                        If sPlanitItem.ITEMS(s).HANDING.ToUpper = "RIGHT" Then sHanding = "R"
                                    Else
                                        sHanding = "U"
                                    End If
                                    ' The item is entered through the same controls a user fills
                                    ' in. Quantity, length, handle, handing and code are set
                                    ' first. Then the code-search button is clicked and
                                    ' AddItem(False) is called. The default range and colour
                                    ' buttons are clicked after AddItem.
                                    txtQty.Text = sPlanitItem.ITEMS(s).QTY
                                    ' DIMENSION is divided by 1000, so "600" becomes 0.6.
                                    txtWtopLen.Text = CDbl(sCheckDimension) / 1000
                                    ' The handle textbox is overwritten only when a default handle
                                    ' exists; otherwise its current text stays.
                                    If intItemHandleID <> 0 Then
                                        txtItemHandle.Text = strItemHandle
                                    End If
                                    cboxItemHanding.Text = sHanding
                                    txtItem.Text = sPlanitItem.ITEMS(s).CODE
                                    btnCodeSearch.PerformClick()
                                    Call AddItem(False)
                                    btnUseDefRange.PerformClick()
                                    btnUseDefCol.PerformClick()
                                Else
                                    ' Error path: the item is stored in s3ORDERDETAILERRORS under
                                    ' a fresh seed from GetNewSeed and also shown as a red row.
                                    ' sCheckDimension is always "0" here, so the stored length is
                                    ' 0.
                                    PlanItemError = True
                                    If sCheckDimension = "" Or Trim(sCheckDimension) = "0" Then
                                        sCheckDimension = "0"
                                    End If
                                    Dim sInfoDetailsField As String = ""
                                    Dim sInfoDetail As String = ""
                                    Dim codeID As Long = GetNewSeed(myDad)
                                    Dim sID As String = codeID.ToString
                                    sInfoDetailsField = "SYSID,eORDERID,eOURCODE,eDESCRIPTION,eHANDING,eRANGE,eCARCASS,eUSERID,eUSERDATEMOD,eDIM,eERROR,eQTY,eLENGTH,eHANDLE"
                                    ' The values follow the field list order. The description is
                                    ' passed through CheckString and cut to 50 characters, the
                                    ' timestamp is formatted MM/dd/yyyy HH:mm, eERROR is 'ERROR'
                                    ' and eHANDLE is empty. Quotes are doubled in the code, range,
                                    ' carcass and raw dimension.
                                    sInfoDetail = sID & "," & iOrdNo & ",'" & Replace(sPlanitItem.ITEMS(s).CODE, "'", "''") & "','" & Mid(CheckString(sPlanitItem.ITEMS(s).DESCRIPTION), 1, 50) & "','" & sHanding & "','" & Replace(strRange, "'", "''") & "','" & Replace(strCarcass, "'", "''") & "'," & Str(myDad.UserId) & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "','" & Replace(sPlanitItem.ITEMS(s).DIMENSION, "'", "''") & "','ERROR'," & sPlanitItem.ITEMS(s).QTY.ToString & "," & (CDbl(sCheckDimension) / 1000).ToString & ",''"
                                    SaveData("s3ORDERDETAILERRORS", sInfoDetailsField, sInfoDetail)

                                    ' Column layout mirrors the item list. It holds the zero
                                    ' CheckPlanitItem result, quantity, code, description, range,
                                    ' carcass, blank, handing, blanks, dimension, "N" and further
                                    ' blanks. The last subitem carries the SYSID of the saved
                                    ' error record.
                                    Dim objItem As New ListViewItem(CStr(sBadItem))
                                    objItem.ForeColor = Color.Red
                                    objItem.SubItems.Add(CStr(sPlanitItem.ITEMS(s).QTY))
                                    objItem.SubItems.Add(sPlanitItem.ITEMS(s).CODE)
                                    objItem.SubItems.Add(sPlanitItem.ITEMS(s).DESCRIPTION)
                                    objItem.SubItems.Add(strRange)
                                    objItem.SubItems.Add(strCarcass)
                                    objItem.SubItems.Add("")
                                    objItem.SubItems.Add(sHanding)
                                    objItem.SubItems.Add("")  'SERVICE OPTION
                                    objItem.SubItems.Add("")  'SERVICE GANG
                                    objItem.SubItems.Add(sCheckDimension)  'DIMENSION
                                    objItem.SubItems.Add("N")
                                    objItem.SubItems.Add("")
                                    objItem.SubItems.Add("")
                                    objItem.SubItems.Add("")
                                    objItem.SubItems.Add("")
                                    objItem.SubItems.Add("")
                                    objItem.SubItems.Add("")
                                    objItem.SubItems.Add(sID)
                                    Me.lviewItems.Items.AddRange(New System.Windows.Forms.ListViewItem() {objItem})
                                End If
                            Next s
                            ' After every item has been attempted, GetOrderItems and GetItemErrors
                            ' are called.
                            Call GetOrderItems()
                            Call GetItemErrors()

                            ' PlanitItemErrors and the remove-errors button follow whether at
                            ' least one item took the error path.
                            If PlanItemError = True Then
                                PlanitItemErrors = True
                                btnRemoveItemErrors.Enabled = True
                                cMsgBoxOK("Ok", "One or more of the items contains Product Codes that do not exist on the System." & vbNewLine & "Please check for Red Items.", "Import Complete", False, False)
                            Else
                                PlanitItemErrors = False
                                btnRemoveItemErrors.Enabled = False
                                cMsgBoxOK("Ok", "Please check all information before Saving.", "Import Complete", False, False)
                            End If

                            ' Remove-all and save are enabled, and UpdateUserModified is called,
                            ' whether or not error rows exist.
                            btnRemoveAll.Enabled = True
                            btnSaveOrder.Enabled = True
                            Call UpdateUserModified()

                        End If
                    End If
                    ' Also reached when range or carcass checks failed, so the cursor and button
                    ' are restored on those paths too.
                    Cursor.Current = Cursors.Default
                    btnImport.Enabled = True
                    sPlanitItem = Nothing

                End If

            Catch ex As Exception
                ' Any exception in the import re-enables the button and shows one generic message;
                ' the exception details are not shown.
                btnImport.Enabled = True
                cMsgBoxOK("Ok", "Error with Import. Import Aborted.", "Error", False, False)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Returns True when no agRANGECUSTTYPES link exists for this customer (or customer type) and
    ''' range. With a link, it returns True only if the range is available and today lies between
    ''' DPUBDATE and DEXPDATE, or both dates are NULL. For example, a linked range whose DEXPDATE is
    ''' before today counts 0 and returns False.
    ''' </summary>
    Private Function checkRangeDate(ByVal rangeID As Integer, ByVal custID As Integer, Optional ByVal custType As Boolean = False) As Boolean
        Dim valSQL As String, strSQL As String, intID As Int64
        Dim rangeTypeSQL As String

        rangeTypeSQL = "iCUSTID"

        ' When custType is True, custID is matched against iCUSTTYPE instead of iCUSTID.
        If custType Then
            rangeTypeSQL = "iCUSTTYPE"
        End If

        intID = 0
        intID = GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", rangeTypeSQL & "=" & custID & " AND IRANGEID = " & rangeID)
        If intID <> 0 Then
            valSQL = ""
            valSQL = "SELECT COUNT(SYSRANGECUSTTYPES) "
            valSQL = valSQL & "FROM agRANGECUSTTYPES INNER JOIN "
            valSQL = valSQL & "s3RANGES ON agRANGECUSTTYPES.iRANGEID = s3RANGES.SYSID "
            valSQL = valSQL & "WHERE " & rangeTypeSQL & " = " & custID & " And iRangeID = " & rangeID
            strSQL = valSQL
            ' Both bounds use today's date formatted MM/dd/yyyy; the publish and expiry bounds are
            ' inclusive.
            strSQL = strSQL & "  AND rAVAILABLE='True' AND ((DPUBDATE <= '" & Format(Now.Date(), "MM/dd/yyyy") & "' AND DEXPDATE >= '" & Format(Now.Date(), "MM/dd/yyyy") & "')"
            strSQL = strSQL & " OR (DPUBDATE IS NULL AND DEXPDATE IS NULL))"
            Dim tmpOleComm As New OleDbCommand(strSQL, myDad.myOleConnection)
            ' ExecuteScalar's object result is compared with 0 through late binding; a count of 1
            ' or more means at least one current, available link.
            If tmpOleComm.ExecuteScalar() > 0 Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function

    Friend WithEvents iRangeID As System.Windows.Forms.ColumnHeader
End Class
