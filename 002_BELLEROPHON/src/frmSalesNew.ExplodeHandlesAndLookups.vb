' Re-explodes manufactured order lines into their bought-in child parts, and handles the lookups
' for the sales order's header fields. ExplodeHandles walks the order's made-in detail rows,
' expands each one through GetMyParts and a bill-of-materials query, and adds door or drawer items
' through AddExplodedItem using handle ids taken from the line or the order defaults. The lookup
' buttons pass a query to ShowLookUp and keep the returned ID in a form field only when it is
' non-zero. The paired text boxes re-run their lookup on Enter, and most of them reset their ID to
' 0 when emptied. Carcass colour picks are checked by CheckForDefColour, and the user must confirm
' a colour that is not the range default.
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' myOrdNo is joined straight into the SQL text, so it must hold a plain numeric order id.
    ''' </summary>
    Private Sub ExplodeHandles(ByVal myOrdNo As String)
        Dim rsHandle As New ADODB.Recordset
        Dim rsList As New ADODB.Recordset
        Try
            Cursor.Current = Cursors.WaitCursor
            'Purpose: To re-explode handles that need exploding but that for some reason didn't when first added to the sales order
            'Created: 15/08/2005

            Dim iExplodeQty As Short
            ' Children costed against the 'NOT REQUIRED' range also match in the child query
            ' below, alongside the line's own range.
            Dim lDfltRngID As Long = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'")
            Dim lstHoldList As New ListBox
            Dim sSQL As String = ""
            Dim lHndlID As Long = 0
            Dim strDrawer As String
            Dim strHandle As String


            ' Picks this order's detail lines whose stock is made in and whose sDETEXPLODED is
            ' 'True'; a null sDETEXPLODED counts as 'False' and is skipped. ITEMID is the detail
            ' row's own SYSID, which AddExplodedItem takes as the parent line.
            sSQL = "SELECT *,s3ORDERHANDING.hCODE,s3ORDERDETAIL.SYSID AS ITEMID FROM s3ORDERDETAIL " & _
                "LEFT OUTER JOIN s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID " & _
                "LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID " & _
                "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") " & _
                "AND (s3STOCKDESCRIPTION.sMADEIN = 'True') " & _
                "AND (ISNULL(s3ORDERDETAIL.sDETEXPLODED, 'False')='True')"

            ' Cursor type 1 is a keyset cursor, which reports a real RecordCount; a forward-only
            ' cursor would report -1 and the loop would never run.
            rsHandle.Open(sSQL, myDad.myConnection, 1, -1)

            If rsHandle.RecordCount > 0 Then
                rsHandle.MoveFirst()
                Do While Not rsHandle.EOF 'loop through list of manufactured items extracting the parent part no.
                    Dim blnBlankHandle As Boolean = False

                    ' Handle and drawer ids are kept as strings but compared with 0 below, where
                    ' VB converts them back to numbers, e.g. "0" = 0 is True.
                    strHandle = FixNullInt(rsHandle.Fields("sHANDLE").Value).ToString
                    strDrawer = FixNullInt(rsHandle.Fields("sDRAWER").Value).ToString
                    ' GetMyParts returns the list of part ids to explode for this line's item.
                    ' Each one gets its own child query.
                    lstHoldList = GetMyParts(FixNullInt(rsHandle.Fields("sITEM").Value), myDad)
                    lHndlID = FixNullInt(rsHandle.Fields("sRANGE").Value)
                    ' rsList is reopened for each part and closed at the end of each pass, so it
                    ' must never be left open between parts.
                    For iExplodeQty = 0 To lstHoldList.Items.Count - 1
                        'Here we populate a recordset to carry all the children parts of the 
                        'parent part.
                        sSQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                        sSQL = sSQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                        sSQL = sSQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                        sSQL = sSQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                        sSQL = sSQL & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
                        sSQL = sSQL & "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, ISNULL(s3BILLOFMATERIALS.bQTY,1) AS BOMQTY, "
                        sSQL = sSQL & "ISNULL(s3BILLOFMATERIALS.bHANDING,0) AS BOMHANDING "
                        sSQL = sSQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
                        sSQL = sSQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
                        sSQL = sSQL & "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                        sSQL = sSQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                        sSQL = sSQL & "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
                        sSQL = sSQL & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
                        sSQL = sSQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                        ' Only bought-in children (sMADEIN false) of the current part are listed,
                        ' costed for the line's range or the default range.
                        sSQL = sSQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & lstHoldList.Items(iExplodeQty).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                        sSQL = sSQL & "AND (s3STOCKRANGECOSTING.sRANGEID = " & lHndlID.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & lDfltRngID.ToString & ")"

                        rsList.Open(sSQL, myDad.myConnection, 1, -1)
                        ' Only the first child row is used; its type code must be 2 or 3 for
                        ' anything to be added.
                        If rsList.RecordCount > 0 Then
                            If FixNullInt(rsList.Fields("sTYPECODE").Value) = 2 Or FixNullInt(rsList.Fields("sTYPECODE").Value) = 3 Then
                                ' Fallback order for a missing handle: the line's own value, then
                                ' the order's default from s3ORDERINFO, then the drawer value.
                                ' E.g. handle 0, default handle 0, drawer 57 gives handle 57.
                                If strHandle = 0 Then
                                    strHandle = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                End If
                                If strDrawer = 0 Then
                                    strDrawer = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo)
                                End If
                                ' The two swaps make handle and drawer stand in for each other, so
                                ' a line with only one of them set still gets both.
                                If strHandle = 0 Then strHandle = strDrawer
                                If strDrawer = 0 Then strDrawer = strHandle
                                ' After the swaps above, the drawer is 0 only when both handle and
                                ' drawer are 0, so this marks a line with no handle at all and
                                ' nothing is added for it.
                                If strDrawer = 0 And strDrawer = 0 Then blnBlankHandle = True


                                If blnBlankHandle = False Then
                                    Dim lBomHand As Long
                                    Dim strHandCode As String
                                    Dim strWhich As String

                                    ' The handing comes from the bill of materials row for this
                                    ' parent and child. When that gives no code in s3ORDERHANDING,
                                    ' the detail line's own handing code is used instead.
                                    lBomHand = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID= " & rsHandle.Fields("sITEM").Value.ToString & " AND bCHILD=" & rsList.Fields("bCHILD").Value.ToString)
                                    strHandCode = GetText("s3ORDERHANDING", "hCODE", "SYSID=" & lBomHand.ToString)
                                    If strHandCode = "" Then strHandCode = FixNull(rsHandle.Fields("hCODE").Value)

                                    ' Only a "DOOR" or "DRAW" result adds an item. Door items use
                                    ' the handle id and drawer items use the drawer id.
                                    strWhich = WhichHandle(FixNull(strHandCode))

                                    If strWhich = "DOOR" Then
                                        Dim iBomQty As Integer
                                        ' BOMQTY is 1 when the bill of materials has no quantity.
                                        iBomQty = rsList.Fields("BOMQTY").Value
                                        Try
                                            Dim myItemID As Long
                                            Dim myItemHeight As Double
                                            ' Items 600 or more high in sX take one extra, e.g. a
                                            ' BOM quantity of 1 on an item 720 high adds 2. Any
                                            ' failure in this lookup is ignored and the BOM
                                            ' quantity is kept.
                                            myItemID = GetID("sITEM", "s3ORDERDETAIL", ("SYSID=" & rsHandle.Fields("ITEMID").Value.ToString))
                                            myItemHeight = GetDbl("s3STOCKSTRUCTURE", "sX", "sSTOCKID=" & myItemID.ToString)
                                            If myItemHeight >= 600 Then
                                                iBomQty = iBomQty + 1
                                            End If
                                        Catch ex As Exception

                                        End Try

                                        ' GetBOMHanding gets the parent item and the current part,
                                        ' so the added item carries the handing for that pair.
                                        AddExplodedItem(myOrdNo, strHandle, rsList.Fields("sRANGEID").Value.ToString, rsHandle.Fields("sCARCASS").Value.ToString, iBomQty.ToString, rsHandle.Fields("ITEMID").Value.ToString, GetBOMHanding(rsHandle.Fields("sITEM").Value.ToString, lstHoldList.Items(iExplodeQty).ToString))
                                    End If
                                    If strWhich = "DRAW" Then
                                        Dim iBomQty As Integer
                                        iBomQty = rsList.Fields("BOMQTY").Value
                                        Try
                                            Dim myItemID As Long
                                            Dim myItemHeight As Double
                                            myItemID = GetID("sITEM", "s3ORDERDETAIL", ("SYSID=" & rsHandle.Fields("ITEMID").Value.ToString))
                                            myItemHeight = GetDbl("s3STOCKSTRUCTURE", "sX", "sSTOCKID=" & myItemID.ToString)
                                            If myItemHeight >= 600 Then
                                                iBomQty = iBomQty + 1
                                            End If
                                        Catch ex As Exception

                                        End Try

                                        ' Same quantity rule as the door branch, but the drawer id
                                        ' is passed in place of the handle.
                                        AddExplodedItem(myOrdNo, strDrawer, rsList.Fields("sRANGEID").Value.ToString, rsHandle.Fields("sCARCASS").Value.ToString, iBomQty.ToString, rsHandle.Fields("ITEMID").Value.ToString, GetBOMHanding(rsHandle.Fields("sITEM").Value.ToString, lstHoldList.Items(iExplodeQty).ToString))
                                    End If


                                End If

                            End If

                        End If

                        ' Closing here lets the same Recordset object be opened again for the next
                        ' part.
                        rsList.Close()
                    Next

                    rsHandle.MoveNext()
                Loop

            End If

            rsHandle.Close()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            If rsList.State = ADODB.ObjectStateEnum.adStateOpen Then rsList.Close()
            If rsHandle.State = ADODB.ObjectStateEnum.adStateOpen Then rsHandle.Close()
            cMsgBoxOK("Ok", "There was an Error Trying to Re-Explode the Handles. Please contact I.T. for further assistance.", "Error", False, False)

        End Try
    End Sub

    ''' <summary>
    ''' Builds SELECT * from the table and where text given, so both must be valid SQL. Returns True
    ''' as soon as one or more rows match.
    ''' </summary>
    Private Function CheckRecordExists(ByVal myTable As String, ByVal myWhere As String) As Boolean
        'Purpose: To check whether a record exists
        'Return Vals: is boolean
        'Created: 08/Apr/2003


        Dim rsCheck As New ADODB.Recordset
        Dim strSQL As String = ""

        CheckRecordExists = False
        strSQL = "SELECT * FROM " & myTable & " WHERE " & myWhere
        ' The keyset cursor (1) is needed for RecordCount to give the real count instead of -1.
        rsCheck.Open(strSQL, myDad.myConnection, 1, -1)
        If rsCheck.RecordCount > 0 Then
            CheckRecordExists = True
        End If
        rsCheck.Close()

    End Function

    Private Sub cboxSMainOrdType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSMainOrdType.SelectedIndexChanged

    End Sub

    Private Sub cboxSOutlets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSOutlets.SelectedIndexChanged

    End Sub

    Private Sub cboxSOCustType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSOCustType.SelectedIndexChanged

    End Sub

    Private Sub cboxSOColour_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSOColour.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' With an empty box every staff member who can sell is offered; otherwise names containing the
    ''' typed text are offered. A cancelled lookup returns 0 and keeps the earlier iSalesPersonID.
    ''' </summary>
    Private Sub btnLUSalesPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUSalesPerson.Click
        'looks up the sales person
        Dim lID As Long = 0

        If txtSalesPerson.Text = "" Then
            lID = ShowLookUp("SELECT FORENAME + ' ' + SURNAME AS Name,SYSID FROM s3STAFF WHERE CANSELL=1 ORDER BY FORENAME,SURNAME ASC", "Name,ID", txtSalesPerson)
            If lID <> 0 Then iSalesPersonID = lID
        Else
            ' CheckString is applied to the typed text before it goes inside the LIKE pattern.
            lID = ShowLookUp("SELECT FORENAME + ' ' + SURNAME AS Name,SYSID FROM s3STAFF WHERE CANSELL=1 AND FORENAME + ' ' + SURNAME LIKE '%" & CheckString(txtSalesPerson.Text) & "%' ORDER BY FORENAME,SURNAME ASC", "Name,ID", txtSalesPerson)
            If lID <> 0 Then iSalesPersonID = lID
        End If

    End Sub

    ''' <summary>
    ''' Same lookup as the sales person, over the same staff list, but the result goes into
    ''' iContactPersonID.
    ''' </summary>
    Private Sub btnLUContactPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUContactPerson.Click
        'looks up the contact person
        Dim lID As Long = 0

        If txtContactPerson.Text = "" Then
            lID = ShowLookUp("SELECT FORENAME + ' ' + SURNAME AS Name,SYSID FROM s3STAFF WHERE CANSELL=1 ORDER BY FORENAME,SURNAME ASC", "Name,ID", txtContactPerson)
            If lID <> 0 Then iContactPersonID = lID
        Else
            lID = ShowLookUp("SELECT FORENAME + ' ' + SURNAME AS Name,SYSID FROM s3STAFF WHERE CANSELL=1 AND FORENAME + ' ' + SURNAME LIKE '%" & CheckString(txtContactPerson.Text) & "%' ORDER BY FORENAME,SURNAME ASC", "Name,ID", txtContactPerson)
            If lID <> 0 Then iContactPersonID = lID
        End If

    End Sub

    ''' <summary>
    ''' KeyValue 13 is the Enter key, which runs the lookup as if the button were clicked.
    ''' </summary>
    Private Sub txtSalesPerson_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalesPerson.KeyDown
        If e.KeyValue = 13 Then
            btnLUSalesPerson.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the box drops the stored ID, so an empty field never keeps an ID left over from an
    ''' earlier lookup.
    ''' </summary>
    Private Sub txtSalesPerson_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalesPerson.TextChanged
        If txtSalesPerson.Text = "" Then iSalesPersonID = 0
    End Sub

    Private Sub txtContactPerson_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtContactPerson.KeyDown
        If e.KeyValue = 13 Then
            btnLUContactPerson.PerformClick()
        End If
    End Sub

    Private Sub txtContactPerson_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContactPerson.TextChanged
        If txtContactPerson.Text = "" Then iContactPersonID = 0
    End Sub

    Private Sub btnLUDefRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUDefRange.Click
        'looks up the default range - for any customer
        'sometimes the salesperson will select a range called not required, then actually the salesperson will really want to
        'see all the ranges, so if they do that then instead it should show them all the ranges,
        'the rule is universal for both kitchens and bedrooms
        showRanges(True, False, False)
        Exit Sub

    End Sub

    Private Sub txtDefRange_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDefRange.KeyDown
        If e.KeyValue = 13 Then
            btnLUDefRange.PerformClick()
        End If
    End Sub

    Private Sub txtDefRange_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefRange.TextChanged
        If txtDefRange.Text = "" Then iDefRangeID = 0
    End Sub

    Private Sub txtDefCarcass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDefCarcass.KeyDown
        If e.KeyValue = 13 Then
            btnLUDefCarcass.PerformClick()
        End If
    End Sub

    Private Sub txtDefCarcass_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefCarcass.TextChanged
        If txtDefCarcass.Text = "" Then iDefCarcassID = 0
    End Sub

    ''' <summary>
    ''' A chosen colour is written to both the default and the item carcass fields. Declining a
    ''' non-default colour clears all four fields instead.
    ''' </summary>
    Private Sub btnLUDefCarcass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUDefCarcass.Click
        Dim lID As Long = 0
        Dim iReplyColour As Long
        Dim blnColour As Boolean

        If txtDefCarcass.Text = "" Then
            ' An empty box lists every available colour ordered by code.
            lID = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cAVAILABLE='True' ORDER BY cCODE ASC", "Colour,Code,ID", txtDefCarcass)
            If lID <> 0 Then
                ' A range with no default rows, or no range at all, returns False here, so the
                ' user is asked to confirm.
                blnColour = CheckForDefColour(lID)
                If blnColour = True Then
                    iDefCarcassID = lID
                    iItemCarcassID = lID
                    txtItemCarcass.Text = txtDefCarcass.Text
                Else
                    ' cMsgBox returns 1 for the first button, "Yes".
                    iReplyColour = cMsgBox("Yes", "No", "The colour you have chosen isn't the recommended colour. Are you sure you want to choose this colour?", "Please confirm", False, False)
                    If iReplyColour = 1 Then
                        iDefCarcassID = lID
                        iItemCarcassID = lID
                        txtItemCarcass.Text = txtDefCarcass.Text
                    Else
                        txtDefCarcass.Text = ""
                        iDefCarcassID = 0
                        iItemCarcassID = 0
                        txtItemCarcass.Text = ""
                    End If
                End If

            End If
        Else
            ' AND binds tighter than OR, so this reads as (code matches AND available) OR (name
            ' matches AND available).
            lID = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cCODE LIKE '%" & CheckString(txtDefCarcass.Text) & "%' AND cAVAILABLE='True' OR cNAME LIKE '%" & CheckString(txtDefCarcass.Text) & "%' AND cAVAILABLE='True' ORDER BY cCODE ASC", "Colour,Code,ID", txtDefCarcass)
            If lID <> 0 Then
                blnColour = CheckForDefColour(lID)
                If blnColour = True Then
                    iDefCarcassID = lID
                    iItemCarcassID = lID
                    txtItemCarcass.Text = txtDefCarcass.Text
                Else
                    iReplyColour = cMsgBox("Yes", "No", "The colour you have chosen isn't the recommended colour. Are you sure you want to choose this colour?", "Please confirm", False, False)
                    If iReplyColour = 1 Then
                        iDefCarcassID = lID
                        iItemCarcassID = lID
                        txtItemCarcass.Text = txtDefCarcass.Text
                    Else
                        txtDefCarcass.Text = ""
                        iDefCarcassID = 0
                        iItemCarcassID = 0
                        txtItemCarcass.Text = ""
                    End If
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' myColourID is joined into the SQL as text, so it must be a numeric id.
    ''' </summary>
    Private Function CheckForDefColour(ByVal myColourID As String) As Boolean
        'purpose: checks whether the colour passed in is a default colour of the 
        'range selected
        'created: 07/Aug/2003
        Dim blnColour As Boolean = False
        Dim lRangeID As Long = 0
        Dim cmdCheck As OleDb.OleDbCommand
        Dim strSQL As String
        Try
            ' The range id is looked up from the range name shown in txtDefRange. No match leaves
            ' the result False.
            lRangeID = GetID("SYSID", "s3RANGES", "rRANGENAME='" & CheckString(txtDefRange.Text) & "'").ToString
            If lRangeID <> 0 Then
                ' is the colour the default ?
                cmdCheck = New OleDb.OleDbCommand
                strSQL = "SELECT * FROM s3RANGEDEFCARC WHERE RANGEID=" & lRangeID.ToString
                cmdCheck.CommandText = strSQL
                cmdCheck.Connection = myDad.myOleConnection
                ' ExecuteScalar gives the first column of the first s3RANGEDEFCARC row for the
                ' range. Only a non-zero value goes on to read cDEFAULT for this colour; otherwise
                ' the colour counts as not default.
                If cmdCheck.ExecuteScalar <> 0 Then
                    blnColour = GetBool("cDEFAULT", "s3RANGEDEFCARC", "RANGEID=" & lRangeID.ToString & " AND COLOURID=" & myColourID, myDad)
                End If
            End If

            Return blnColour
        Catch ex As Exception
            ' Any error treats the colour as default, so no confirmation is asked.
            Return True
        End Try


    End Function
    ''' <summary>
    ''' Returns the id of one of the range's default carcass colours, or 0 on error or when the
    ''' range has none.
    ''' </summary>
    Private Function GetDefColourID(ByVal myRangeID As Long) As Long
        'purpose: gets the default colour for a range.
        'created: 07/Aug/2003
        Dim lRetID As Long = 0
        Try
            Dim cmdGetCol As New OleDb.OleDbCommand
            Dim strSQL As String
            ' TOP 1 has no ORDER BY, so when a range has several default colours the one returned
            ' is not fixed.
            strSQL = "SELECT TOP 1 s3COLOURS.SYSID "
            strSQL = strSQL & "FROM s3RANGEDEFCARC LEFT OUTER JOIN "
            strSQL = strSQL & "s3COLOURS ON s3RANGEDEFCARC.COLOURID = s3COLOURS.SYSID "
            strSQL = strSQL & "WHERE RANGEID = " & myRangeID.ToString
            cmdGetCol.CommandText = strSQL
            cmdGetCol.Connection = myDad.myOleConnection
            ' With no rows ExecuteScalar returns Nothing, which becomes 0 in the Long.
            lRetID = cmdGetCol.ExecuteScalar
        Catch ex As Exception
            lRetID = 0
        End Try
        Return lRetID
    End Function

    Private Sub txtDefHandle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDefHandle.KeyDown
        If e.KeyValue = 13 Then
            btnLUDefHandle.PerformClick()
        End If
    End Sub

    Private Sub txtDefHandle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefHandle.TextChanged
        If txtDefHandle.Text = "" Then iDefHandleID = 0
    End Sub

    Private Sub btnLUDefHandle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUDefHandle.Click
        Dim lID As Long = 0
        Dim strSQL As String = ""
        Dim strFind As String = ""

        ' Handle codes all start with "H". Typed text starting with H narrows the search, e.g.
        ' "H12" finds codes LIKE 'H12%', while any other text, or none, lists every code starting
        ' with H.
        If Mid(txtDefHandle.Text, 1, 1) = "H" Then
            strFind = txtDefHandle.Text
        Else
            strFind = "H"
        End If
        ' Only published stock of type code '6' is offered.
        strSQL = "SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION " & _
            "LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
            "WHERE s3STOCKTYPES.sTYPECODE = '6' " & _
            "AND s3STOCKDESCRIPTION.sOURCODE LIKE '" & CheckString(strFind) & "%' " & _
            "AND sPUBLISH='True' ORDER BY sOURCODE ASC"
        lID = ShowLookUp(strSQL, "Code,Description,ID", txtDefHandle)
        ' The chosen handle becomes both the order default and the current item handle.
        If lID <> 0 Then
            iDefHandleID = lID
            iItemHandleID = lID
            txtItemHandle.Text = txtDefHandle.Text
        End If
    End Sub

    Private Sub txtSourceMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSourceMaster.KeyDown
        If e.KeyValue = 13 Then
            btnLUSourceMaster.PerformClick()
        End If
    End Sub

    Private Sub txtSourceMaster_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSourceMaster.TextChanged
        If txtSourceMaster.Text = "" Then iSourceMasterID = 0
    End Sub

    Private Sub btnLUSourceMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUSourceMaster.Click
        Dim lID As Long = 0

        ' Top-level sources are those with SOURCEPARENT = -1.
        lID = ShowLookUp("SELECT SOURCENAME,SYSID FROM s3MARKETLEADS WHERE SOURCEPARENT=-1 ORDER BY SOURCENAME ASC", "Source Master Name,ID", txtSourceMaster)
        If lID <> 0 Then iSourceMasterID = lID
    End Sub

    Private Sub txtSourceDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSourceDetail.KeyDown
        If e.KeyValue = 13 Then
            btnLUSourceDetail.PerformClick()
        End If
    End Sub

    Private Sub txtSourceDetail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSourceDetail.TextChanged
        If txtSourceDetail.Text = "" Then iSourceDetailID = 0
    End Sub

    Private Sub btnLUSourceDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUSourceDetail.Click
        Dim lID As Long = 0

        ' Details are listed under the chosen master. Once the master box is cleared,
        ' iSourceMasterID is 0 and the query asks for SOURCEPARENT=0.
        lID = ShowLookUp("SELECT SOURCENAME,SYSID FROM s3MARKETLEADS WHERE SOURCEPARENT=" & iSourceMasterID.ToString & " ORDER BY SOURCENAME ASC", "Source Detail Name,ID", txtSourceDetail)
        If lID <> 0 Then iSourceDetailID = lID
    End Sub

    Private Sub txtCustAge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustAge.KeyDown
        If e.KeyValue = 13 Then
            btnLUCustAge.PerformClick()
        End If
    End Sub

    Private Sub txtCustAge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustAge.TextChanged
        If txtCustAge.Text = "" Then iCustAgeID = 0
    End Sub

    Private Sub btnLUCustAge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUCustAge.Click
        Dim lID As Long = 0

        ' Age groups are listed in name order; the ID is only replaced when one is picked.
        lID = ShowLookUp("SELECT sAGEGROUP,SYSID FROM s3MARKETAGE ORDER BY sAGEGROUP ASC", "Age Group,ID", txtCustAge)
        If lID <> 0 Then iCustAgeID = lID
    End Sub

    Private Sub txtLevel1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLevel1.KeyDown
        If e.KeyValue = 13 Then
            btnLULevel1.PerformClick()
        End If
    End Sub

    Private Sub txtLevel1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLevel1.TextChanged
        If txtLevel1.Text = "" Then iLevel1ID = 0
    End Sub

    Private Sub btnLULevel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLULevel1.Click
        Dim lID As Long = 0

        ' This list has no ORDER BY, so entries appear in whatever order the database returns
        ' them.
        lID = ShowLookUp("SELECT lDESC,SYSID FROM s3ORDERTYPELEVEL1", "Order Category(1),ID", txtLevel1)
        If lID <> 0 Then iLevel1ID = lID
    End Sub

    ''' <summary>
    ''' Enter in the level 2 box runs its lookup.
    ''' </summary>
    Private Sub txtLevel2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLevel2.KeyDown
        If e.KeyValue = 13 Then
            btnLULevel2.PerformClick()
        End If
    End Sub

End Class
