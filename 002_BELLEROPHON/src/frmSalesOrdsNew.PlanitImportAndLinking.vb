' Imports a Planit report file into the current sales order, and links the order's items with
' items on another order as "to follow" pairs. The import checks the customer and order levels
' first. It then resolves the default range, carcass and handle to IDs and stores them on the
' order information row. Each report item is matched by CheckPlanitItem, which fills
' arrPLANITITEMS at the same index; the import loop then reads that entry's stock type. Matched
' items go in through the form's own item-entry fields and AddItem, and unmatched ones are saved
' as rows in s3ORDERDETAILERRORS. Linking writes each row's SYSID into the other row's sTFITEMID,
' and undoing a link sets both back to 0.
#Region " Imports "

Imports System.Data.OleDb
Imports ADODB
Imports System.Math
Imports System.Data.SqlClient

#End Region

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

#Region " IMPORT DATA FROM PLANIT "

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' Access is checked against the form and button names before anything else; a denied user
        ' gets a silent exit.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        Try
            Dim bExit As Boolean = False
            ' A customer label of 0 means no customer is chosen. bExit chains the checks, so only
            ' the first failing check shows a message.
            If lblCUSTID.Text = 0 Then
                bExit = True
                cMsgBoxOK("Ok", "You must choose a Valid Customer before you Can Import Items to this Order.", "Customer Error", False, False)
            End If
            If bExit = False Then
                If txtLevel1.Text = "" Or txtLevel2.Text = "" Then
                    bExit = True
                    cMsgBoxOK("Ok", "You must Enter a Level 1 and Level 2 Order Type Categorisation for this Order.", "Order Level Error", False, False)
                End If
            End If
            If bExit = False Then

                'meths
                Dim pl As New PlanitObj

                'vars
                Dim dlgLoadFromPlanit As New OpenFileDialog
                Dim lPos As Short = 0
                Dim sDefRange As String = ""
                Dim sDefCarcass As String = ""
                Dim sDefHandle As String = ""
                Dim sItemHandle As String = ""
                Dim sItemHanding As String = ""
                Dim lDefRangeID As Long = 0
                Dim lDefCarcassID As Long = 0
                Dim lDefHandleID As Long = 0
                Dim lItemHandleID As Long = 0
                Dim lItemHandingID As Long = 0
                Dim importfilename As String

                'options
                dlgLoadFromPlanit.Filter = "Rich Text Format|*.rtf"
                dlgLoadFromPlanit.Title = "Select the Planit Report File To Import"

                If dlgLoadFromPlanit.ShowDialog <> DialogResult.Cancel Or dlgLoadFromPlanit.FileName <> "" Then
                    Cursor.Current = Cursors.WaitCursor
                    btnImport.Enabled = False

                    importfilename = dlgLoadFromPlanit.FileName
                    ' PlanitImport parses the chosen file into a PlanitObj whose RANGE, CARCASE,
                    ' TRIM and ITEMS drive the rest of the import.
                    pl = PlanitImport(importfilename)

                    'range
                    If txtDefRange.Text = "" Then
                        ' The range name is the upper-cased text before the first "(", trimmed.
                        ' For "ALPHA (X)", lPos is 7 and the name is "ALPHA".
                        lPos = InStr(pl.RANGE, "(", CompareMethod.Text)
                        sDefRange = Trim(Strings.Left(UCase(pl.RANGE), lPos - 1))

                        ' Only ranges flagged available are matched, and an ID of 0 means no
                        ' match. A match is also written as the order's default range.
                        lDefRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & Replace(sDefRange, "'", "''") & "' AND rAVAILABLE='True'")
                        If lDefRangeID <> 0 Then
                            txtDefRange.Text = sDefRange
                            txtItemRange.Text = sDefRange
                            UpdateData("s3ORDERINFO", "sDEFRANGE", lDefRangeID.ToString, "sORDERID=" & iOrdNo)
                        Else
                            bExit = True
                            cMsgBoxOK("Ok", "The Range on this Import does not exist or has been made UnAvailable. Enter a Valid Range in 'Order Information', Update the Details and try Importing again.", "Range Problem", False, False)
                        End If
                    Else
                        ' A range already typed in Order Information takes precedence over the one
                        ' in the report, but it must still exist and be available.
                        lDefRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & Replace(txtDefRange.Text, "'", "''") & "' AND rAVAILABLE='True'")
                        If lDefRangeID <> 0 Then
                            txtItemRange.Text = txtDefRange.Text
                            sDefRange = txtDefRange.Text
                            UpdateData("s3ORDERINFO", "sDEFRANGE", lDefRangeID.ToString, "sORDERID=" & iOrdNo)
                        Else
                            bExit = True
                            cMsgBoxOK("Ok", "The Range in 'Order Information' does not exist or has been made UnAvailable. Enter a Valid Range, Update the Details and try Importing again.", "Range Problem", False, False)
                        End If
                    End If

                    ' The carcass goes through the same before-"(" extraction as the range. It is
                    ' matched by colour name or code, with no availability filter.
                    If txtDefCarcass.Text = "" Then
                        lPos = InStr(pl.CARCASE, "(", CompareMethod.Text)
                        sDefCarcass = Trim(Strings.Left(UCase(pl.CARCASE), lPos - 1))

                        lDefCarcassID = GetID("SYSID", "s3COLOURS", "cNAME='" & Replace(sDefCarcass, "'", "''") & "' OR cCODE='" & Replace(sDefCarcass, "'", "''") & "'")
                        If lDefCarcassID <> 0 Then
                            txtDefCarcass.Text = sDefCarcass
                            txtItemCarcass.Text = sDefCarcass
                            UpdateData("s3ORDERINFO", "sDEFCARC", lDefCarcassID.ToString, "sORDERID=" & iOrdNo)
                        Else
                            ' If the range already failed, this branch only sets bExit and shows
                            ' no second message.
                            If Not bExit Then
                                bExit = True
                                cMsgBoxOK("Ok", "The Carcass on this Import does not exist on the System. Enter a Valid Carcass in 'Order Information' Update the Details and try Importing again.", "Carcass Problem", False, False)
                            End If
                        End If
                    Else
                        lDefCarcassID = GetID("SYSID", "s3COLOURS", "cNAME='" & Replace(txtDefCarcass.Text, "'", "''") & "' OR cCODE='" & Replace(txtDefCarcass.Text, "'", "''") & "'")
                        If lDefCarcassID <> 0 Then
                            txtItemCarcass.Text = txtDefCarcass.Text
                            sDefCarcass = txtDefCarcass.Text
                            UpdateData("s3ORDERINFO", "sDEFCARC", lDefCarcassID.ToString, "sORDERID=" & iOrdNo)
                        Else
                            bExit = True
                            cMsgBoxOK("Ok", "The Carcass in 'Order Information' does not exist on the System. Enter a Valid Carcass, Update the Details and try Importing again.", "Carcass Problem", False, False)
                        End If
                    End If

                    ' The handle code is the text before the first space. For "H123 CHROME", lPos
                    ' is 5 and the code is "H123". A non-empty value with no space is used whole.
                    lPos = InStr(pl.TRIM, " ", CompareMethod.Text)
                    sDefHandle = UCase(pl.TRIM)
                    If sDefHandle <> "" And lPos > 0 Then
                        sDefHandle = Trim(Strings.Left(UCase(pl.TRIM), lPos - 1))
                    End If
                    ' A handle that is missing or unmatched never sets bExit, so the import
                    ' carries on without a default handle. lDefHandleID stays 0, and no item gets
                    ' a handle.
                    lDefHandleID = GetID("SYSID", "s3STOCKDESCRIPTION", "sOURCODE='" & Replace(sDefHandle, "'", "''") & "'")
                    If sDefHandle <> "" Then
                        If lDefHandleID <> 0 Then
                            txtDefHandle.Text = sDefHandle
                            txtItemHandle.Text = sDefHandle
                            UpdateData("s3ORDERINFO", "sDEFHANDLE", lDefHandleID.ToString, "sORDERID=" & iOrdNo)
                        End If
                    End If

                    'items
                    Dim bItemError As Boolean = False
                    Dim sLengthCode As String = ""
                    Dim sItemCode As String = ""
                    Dim lStockID As Long
                    ' Any range or carcass failure stops here, before RemoveAllItems, so the
                    ' existing order items stay untouched.
                    If Not bExit Then

                        'remove any previous planit stuff
                        RemoveAllItems()

                        'get items
                        ReDim arrPLANITITEMS(pl.ITEMS.GetUpperBound(0))
                        Dim y As Short
                        For y = 1 To pl.ITEMS.GetUpperBound(0)
                            ' sLengthCode is reset for every item, so a length from a previous
                            ' work surface never carries over.
                            sLengthCode = ""

                            'get the planit handing code to the proper code
                            If pl.ITEMS(y).HANDING <> "" Then
                                ' Only LEFT and RIGHT are mapped (case-insensitively); an
                                ' empty or any other handing becomes "U".
                                sItemHanding = "U"
                                If pl.ITEMS(y).HANDING.ToUpper = "LEFT" Then sItemHanding = "L"
                                If pl.ITEMS(y).HANDING.ToUpper = "RIGHT" Then sItemHanding = "R"
                            Else
                                sItemHanding = "U"
                            End If
                            'check the planit item to get its genitic stockid - disregard handles
                            lStockID = CheckPlanitItem(pl.ITEMS(y).CODE, sDefRange, sDefCarcass, y)
                            If lStockID <> 0 Then

                                'got an existing code so get its proper code
                                If arrPLANITITEMS(y).STOCKTYPE = 14 Then
                                    'work surface so check length
                                    If pl.ITEMS(y).DIMENSION <> "" Then
                                        Dim x As Short
                                        For x = 1 To Len(pl.ITEMS(y).DIMENSION)
                                            If Mid(pl.ITEMS(y).DIMENSION, x, 1) <> "m" Then
                                                sLengthCode = sLengthCode & Mid(pl.ITEMS(y).DIMENSION, x, 1)
                                            Else
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If
                                ' An empty or "0" length becomes "0", so CDbl below yields 0
                                ' instead of failing on an empty string.
                                If sLengthCode = "" Or Trim(sLengthCode) = "0" Then sLengthCode = "0"

                                'set the item handle product id if ther
                                If arrPLANITITEMS(y).STOCKTYPE = 1 Or arrPLANITITEMS(y).STOCKTYPE = 12 Then
                                    If lDefHandleID <> 0 Then
                                        sItemHandle = sDefHandle
                                        lItemHandleID = lDefHandleID
                                    Else
                                        sItemHandle = ""
                                        lItemHandleID = 0
                                    End If
                                Else
                                    sItemHandle = ""
                                    lItemHandleID = 0
                                End If
                                ' The item is loaded into the same entry fields used for manual
                                ' entry. AddItem then saves it, so imported items follow the
                                ' normal add path.
                                txtQty.Text = pl.ITEMS(y).QTY
                                txtWtopLen.Text = CDbl(sLengthCode) / 1000

                                If lDefHandleID <> 0 Then txtItemHandle.Text = sItemHandle
                                cboxItemHanding.Text = sItemHanding
                                txtItem.Text = pl.ITEMS(y).CODE
                                ' Code validation through CheckCodeExistsNew runs only while the
                                ' order is unlocked.
                                If bOrderLocked = False Then
                                    If txtItem.Text <> "" Then
                                        CheckCodeExistsNew(txtItem.Text, "", "", True, False)
                                    End If
                                End If
                                AddItem(False, False, -1, -1)

                                'put in dwl
                                btnUseDefRange.PerformClick()
                                btnUseDefCol.PerformClick()
                            Else
                                'no code so add this entry to an error bucket **********************************

                                bItemError = True

                                ' In this branch sLengthCode is always still "" from the loop
                                ' reset, so eLENGTH is saved as 0 for every error row.
                                If sLengthCode = "" Or Trim(sLengthCode) = "0" Then sLengthCode = "0"
                                Dim sCols As String = ""
                                Dim sVals As String = ""

                                ' GetNewSeed supplies the SYSID for the error row, since the
                                ' insert passes it explicitly.
                                Dim lSid As Long = GetNewSeed(myDad)
                                Dim sId As String = lSid.ToString
                                '   SYSID,eORDERID,eOURCODE,eDESCRIPTION,eHANDING,eRANGE,eCARCASS,eUSERID,
                                '   eUSERDATEMOD,eDIM,eERROR,eQTY,eLENGTH,eHANDLE

                                sCols = "SYSID,eORDERID,eOURCODE,eDESCRIPTION,eHANDING,eRANGE,eCARCASS,eUSERID,eUSERDATEMOD,eDIM,eERROR,eQTY,eLENGTH,eHANDLE"

                                ' Text values have single quotes doubled, and the description is
                                ' cut to its first 50 characters. The date is written as
                                ' MM/dd/yyyy HH:mm, eERROR is the literal 'ERROR', and eHANDLE is
                                ' empty.
                                sVals = sId & "," & iOrdNo & ",'" & Replace(pl.ITEMS(y).CODE, "'", "''") & "','" & CheckString(Mid(pl.ITEMS(y).DESCRIPTION, 1, 50)) _
                                    & "','" & sItemHanding & "','" & Replace(sDefRange, "'", "''") & "','" & Replace(sDefCarcass, "'", "''") & "'," & Str(myDad.UserId) & ",'" & Format(Now, "MM/dd/yyyy HH:mm") _
                                    & "','" & Replace(pl.ITEMS(y).DIMENSION, "'", "''") _
                                    & "','ERROR'," & CDbl(pl.ITEMS(y).QTY).ToString _
                                    & "," & (CDbl(sLengthCode) / 1000).ToString & ",''"
                                ' Each unmatched item gets its own error row, so a code that
                                ' appears twice in the report gives two rows.
                                SaveData("s3ORDERDETAILERRORS", sCols, sVals)

                            End If

                        Next

                        'show it
                        GetOrderItems()
                        If bItemError Then
                            ' PlanitItemErrors and the remove-errors button track whether this
                            ' import left error rows.
                            PlanitItemErrors = True
                            btnRemoveItemErrors.Enabled = True
                            cMsgBoxOK("Ok", "One or more of the items contains Product Codes that do not exist on the System." _
                            & vbNewLine & "Please check for Red Items.", "Import Complete", False, False)
                        Else
                            PlanitItemErrors = False
                            btnRemoveItemErrors.Enabled = False
                            cMsgBoxOK("Ok", "Please check all information before Saving.", "Import Complete", False, False)
                        End If
                        btnRemoveAll.Enabled = True

                        UpdateUserModified()
                    End If


                End If

                ' The cursor and import button are restored on every path that gets past the first
                ' checks, including a cancelled dialog and a range or carcass failure.
                Cursor.Current = Cursors.Default
                btnImport.Enabled = True
                pl = Nothing

            End If

        Catch ex As Exception
            ' Any exception ends the import with one generic message. This handler does not undo
            ' items or error rows saved before the failure.
            Cursor.Current = Cursors.Default
            btnImport.Enabled = True
            cMsgBoxOK("Ok", "Error with Import. Import Aborted.", "Error", False, False)
        End Try

    End Sub

    Private Sub btnRemoveItemErrors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveItemErrors.Click
        ' A return of 1 is taken as Yes. The delete then removes every error row for the order,
        ' not just a selected one.
        If cMsgBox("Yes", "No", "Are you sure you want to Remove the Items with Errors?", "Confirm Remove", False, False) = 1 Then
            DelData("s3ORDERDETAILERRORS", "eORDERID=" & iOrdNo)
            GetOrderItems()
            btnRemoveItemErrors.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns the stock ID of the first published stock row with this code whose range is myRange
    ''' or 'NOT REQUIRED'. Its colour must be myCarcass, 'NOT REQUIRED' or the default worktop name.
    ''' The function returns 0 when nothing matches. It also records the stock, range and colour IDs
    ''' and the type code in arrPLANITITEMS(myIndex).
    ''' </summary>
    Private Function CheckPlanitItem(ByVal myCode As String, ByVal myRange As String, ByVal myCarcass As String, ByVal myIndex As Short) As String

        Dim sSql As String
        Dim oTable As ADODB.Recordset = New ADODB.Recordset
        Dim l As Long = 0

        sSql = "SELECT s3STOCKDESCRIPTION.sDESCRIPTION, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKDESCRIPTION.sOURCODE," _
                & " s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sINGUIDE, s3STOCKDESCRIPTION.sMADEIN, s3STOCKDESCRIPTION.sTAGGED, s3STOCKDESCRIPTION.sPUBLISH, s3COLOURS.cNAME, s3RANGES.rRANGENAME," _
                & " s3STOCKTYPES.sTYPECODE, s3RANGES.SYSID AS RANGEID, s3COLOURS.SYSID AS COLOURID" _
                & " FROM s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN" _
                & " s3COLOURS LEFT OUTER JOIN s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKCOLOURS.sSTOCKID LEFT OUTER JOIN" _
                & " s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN" _
                & " s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID" _
                & " WHERE (s3STOCKDESCRIPTION.sOURCODE = '" & Replace(myCode, "'", "''") & "') AND (s3STOCKDESCRIPTION.sPUBLISH = 'True')" _
                & " AND (s3RANGES.rRANGENAME = '" & Replace(myRange, "'", "''") & "' OR s3RANGES.rRANGENAME = 'NOT REQUIRED')" _
                & " AND (s3COLOURS.cNAME = '" & Replace(myCarcass, "'", "''") & "' OR s3COLOURS.cNAME = 'NOT REQUIRED' OR s3COLOURS.cNAME='" & Replace(txtDefWorktop.Text, "'", "''") & "')"

        ' A keyset cursor gives a real RecordCount. A forward-only ADO cursor would report -1 and
        ' make the check below fail.
        oTable.Open(sSql, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified, -1)

        If oTable.RecordCount > 0 Then
            ' When several rows match, only the first row the recordset returns is used.
            l = CLng(oTable.Fields("sSTOCKID").Value)

            arrPLANITITEMS(myIndex).STOCKID = CLng(oTable.Fields("sSTOCKID").Value)
            arrPLANITITEMS(myIndex).RANGEID = CLng(oTable.Fields("RANGEID").Value)
            arrPLANITITEMS(myIndex).CARCID = CLng(oTable.Fields("COLOURID").Value)
            arrPLANITITEMS(myIndex).STOCKTYPE = CShort(oTable.Fields("sTYPECODE").Value)

        Else
            ' No match stores zeros. STOCKTYPE 0 then takes the caller down neither the
            ' work-surface branch nor the handle branch.
            l = 0
            arrPLANITITEMS(myIndex).STOCKID = 0
            arrPLANITITEMS(myIndex).RANGEID = 0
            arrPLANITITEMS(myIndex).CARCID = 0
            arrPLANITITEMS(myIndex).STOCKTYPE = 0
        End If
        ' The recordset is closed on both paths. An error from Open or a conversion skips the
        ' Close and reaches the caller's Catch.
        oTable.Close()
        Return l
    End Function

#End Region

#Region " SHOW TO PLACE ORDER "

    Private Sub btnShowToFollow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowToFollow.Click

        ' Centres the link panel over the order items grid before filling it.
        pLinkOrdItems.Left = (GridOrdItems.Width / 2) - (pLinkOrdItems.Width / 2)
        pLinkOrdItems.Top = (GridOrdItems.Height / 2) - (pLinkOrdItems.Height / 2)

        Dim sSql As String = ""

        ' s3ORDERDETAIL_1 is the row this item is linked to through sTFITEMID. LinkCode is that
        ' row's code, and it is empty when the item is unlinked.
        sSql = "SELECT s3ORDERDETAIL.SYSID AS ID, s3ORDERDETAIL.sTFITEMID AS TFID, s3ORDERDETAIL.sQTY AS Qty, s3STOCKDESCRIPTION_1.sOURCODE AS Code, "
        sSql &= "s3STOCKDESCRIPTION.sOURCODE AS LinkCode, s3STOCKDESCRIPTION_1.sSHORTDESC AS [Desc], s3RANGES.rRANGENAME AS Range, "
        sSql &= "s3COLOURS.cNAME AS Colour "
        sSql &= "FROM s3STOCKDESCRIPTION RIGHT OUTER JOIN "
        sSql &= "s3ORDERDETAIL AS s3ORDERDETAIL_1 ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL_1.sITEM RIGHT OUTER JOIN "
        sSql &= "s3ORDERDETAIL ON s3ORDERDETAIL_1.SYSID = s3ORDERDETAIL.sTFITEMID LEFT OUTER JOIN "
        sSql &= "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        sSql &= "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
        sSql &= "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID "
        ' Lists rows from the order in txtLinkOrder whose sDETPROG equals cnstMISSING, with a null
        ' sDETPROG compared as 0.
        sSql &= "WHERE (s3ORDERDETAIL.sORDERID = ?) AND (ISNULL(s3ORDERDETAIL.sDETPROG,0) = " & cnstMISSING & ") "

        Dim da As New OleDb.OleDbDataAdapter(sSql, myDad.myOleConnection)
        ' OleDb binds "?" by position, so the parameter name has no effect; only the value from
        ' txtLinkOrder is used.
        da.SelectCommand.Parameters.AddWithValue("@ORDERID", txtLinkOrder.Text)
        Dim dti As New DataTable("Items")
        da.Fill(dti)

        GridLinkOrdItems.DataSource = dti

        ' ID and TFID are hidden but are still read by the link and undo handlers.
        GridViewLinkOrdItems.Columns.Item("ID").Visible = False
        GridViewLinkOrdItems.Columns.Item("TFID").Visible = False

        pLinkOrdItems.Visible = True

    End Sub

    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click

        ' Both grids need a focused data row. Negative handles mean no data row is focused.
        If GridViewOrdItems.FocusedRowHandle >= 0 And GridViewLinkOrdItems.FocusedRowHandle >= 0 Then

            ' Only items with the same product code can be linked.
            If GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "Code") = GridViewLinkOrdItems.GetRowCellValue(GridViewLinkOrdItems.FocusedRowHandle, "Code") Then

                ' The link is two-way: each row's sTFITEMID gets the other row's SYSID. If this
                ' order's row is 10 and the other row is 25, row 25 stores 10 and row 10 stores
                ' 25.
                UpdateData("s3ORDERDETAIL", "sTFITEMID", GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "ID").ToString, "SYSID=" & GridViewLinkOrdItems.GetRowCellValue(GridViewLinkOrdItems.FocusedRowHandle, "ID").ToString)
                UpdateData("s3ORDERDETAIL", "sTFITEMID", GridViewLinkOrdItems.GetRowCellValue(GridViewLinkOrdItems.FocusedRowHandle, "ID").ToString, "SYSID=" & GridViewOrdItems.GetRowCellValue(GridViewOrdItems.FocusedRowHandle, "ID").ToString)

                UpdateUserModified()
                GetUserUpdateInfo()
                ' A change-log entry is written only when bRecChanges is set.
                If bRecChanges Then RecChange("Changed To Follow Links.")

                ' Pressing the show button again re-queries the panel, so the new LinkCode
                ' appears.
                btnShowToFollow.PerformClick()

            Else

                cMsgBoxOK("Ok", "You cannot Link 2 Different products.", "Link Problem", False, False)

            End If

        Else

            cMsgBoxOK("Ok", "You must Select an Item from both Lists before you can link them.", "Link Problem", False, False)

        End If

    End Sub

    ''' <summary>
    ''' Hides the panel without changing any data.
    ''' </summary>
    Private Sub btnCancelLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelLink.Click

        pLinkOrdItems.Visible = False

    End Sub

    Private Sub btnUndoLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndoLink.Click

        If GridViewLinkOrdItems.FocusedRowHandle >= 0 Then

            ' LinkCode is non-empty only for rows that have a partner, so unlinked rows are
            ' refused.
            If Convert.ToString(GridViewLinkOrdItems.GetRowCellValue(GridViewLinkOrdItems.FocusedRowHandle, "LinkCode")) <> "" Then

                If cMsgBox("Yes", "No", "Undo this Link?", "Please Confirm", False, False) = 1 Then

                    ' Both sides are cleared: the selected row by its ID and its partner by TFID.
                    ' No half-link is left behind.
                    UpdateData("s3ORDERDETAIL", "sTFITEMID", "0", "SYSID=" & GridViewLinkOrdItems.GetRowCellValue(GridViewLinkOrdItems.FocusedRowHandle, "ID").ToString)
                    UpdateData("s3ORDERDETAIL", "sTFITEMID", "0", "SYSID=" & GridViewLinkOrdItems.GetRowCellValue(GridViewLinkOrdItems.FocusedRowHandle, "TFID").ToString)

                    UpdateUserModified()
                    GetUserUpdateInfo()
                    If bRecChanges Then RecChange("Un-Did To Follow Links.")

                    btnShowToFollow.PerformClick()

                End If

            Else

                cMsgBoxOK("Ok", "You must Select a Linked Item before you can Un-Link.", "Un-Link Problem", False, False)

            End If

        End If

    End Sub

#End Region

End Class
