' Imports a product from an external Jet database into the stock tables, and shows range and
' location stock levels on the stock records form. The import button checks that the typed code is
' not already a stock code. It then finds the product row by name and passes it to ImportItem.
' ImportItem creates the description, structure and master records under one new seed code, then
' copies the product's parts through ImportBom. It leaves that code in iStockSYSCODE, the
' form-level stock ID that GetRangeLevels and the previous/next location buttons filter on.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MyRec must be positioned on a PRODUCT row, since PRODUCTNAME, PRODUCTDESC, UNITWIDTH,
    ''' UNITHEIGHT, UNITDEPTH and PRODUCTID are read from its current record. Most steps catch their
    ''' error, show a message and carry on. A failed lookup leaves its Long at 0, and that 0 is
    ''' written into the later SQL. Only a failed master insert ends the import early.
    ''' </summary>
    Private Sub ImportItem(ByRef MyRec As Recordset)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim lOCUR As String = ""
        Dim rCommand As New OleDbCommand

        Dim bPublish As Boolean
        ' One new seed serves as the master SYSID and as the key passed to ADDDESCRIPTION,
        ' ADDStructure, ADDCOLOURS, ADDRANGE, ImportBom and ImportImage, so every record created
        ' here shares it.
        Dim sCODE As String = GetNewSeed(myDad).ToString
        Dim lUSERID As Long = myDad.UserId
        Dim lSYSDESC As Long

        ' Both values are taken once and written to the add and the modified stamps alike, so a
        ' new item's two stamps are identical; the date is in month-first order.
        Dim sDATE, sTIME As String
        sDATE = Format(Now, "MM/dd/yyyy")
        ' "HH" is a 24-hour hour, so 14:05:09 is stored as 14:05:09.
        sTIME = Format(Now, "HH:mm:ss")

        'COMMAND-------------------------------
        Dim MyCommand As New OleDbCommand


        'First Create Description
        lSYSDESC = ADDDESCRIPTION(CLng(sCODE), MyRec.Fields("PRODUCTNAME").Value.ToString, MyRec.Fields("PRODUCTDESC").Value.ToString, MyRec.Fields("PRODUCTDESC").Value.ToString)

        ' The default stock type takes two lookups: the constant's iVAL gives a type code, then
        ' s3STOCKTYPES gives the SYSID for that code. If the first lookup fails, lMAINCODE stays 0
        ' and the second looks for type code 0.
        lOCUR = "SELECT iVAL FROM s3ZCONST WHERE NAME='DRAW_POWER_DEF_MAINTYPE'"
        MyCommand.CommandText = lOCUR
        ' The connection is set once here and kept by MyCommand for the later SELECTs and UPDATEs
        ' that only swap CommandText.
        MyCommand.Connection = myDad.myOleConnection
        Dim lMAINCODE As Long
        Try
            lMAINCODE = CLng(MyCommand.ExecuteScalar)
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
        End Try

        lOCUR = "SELECT SYSID FROM s3STOCKTYPES WHERE sTYPECODE=" & lMAINCODE.ToString
        MyCommand.CommandText = lOCUR

        Dim lMATERIALTYPE As Long
        Try
            lMATERIALTYPE = CLng(MyCommand.ExecuteScalar)
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
        End Try

        ' Set before the Try so that a failed GetBool leaves False, which the UPDATE then writes
        ' as 'False'.
        bPublish = False
        Try
            bPublish = GetBool("bVAL", "s3ZCONST", "NAME='DRAW_POWER_PUBLISH'", myDad)
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error retrieving the stock description", "Error", False, False)
        End Try

        ' Boolean.ToString yields "True" or "False", so sPUBLISH is stored as text in the same
        ' form as the literal 'True' flags beside it.
        lOCUR = "UPDATE s3STOCKDESCRIPTION SET sMADEIN='True', " & _
            "sTAGGED='True', " & _
            "sSTOCKTYPE=" & lMATERIALTYPE.ToString & ", " & _
            "sPUBLISH='" & bPublish.ToString & "'  WHERE SYSID=" & lSYSDESC.ToString

        MyCommand.CommandText = lOCUR
        Try
            MyCommand.ExecuteNonQuery()
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error inserting the stock description", "Error", False, False)
        End Try

        ' The three dimensions go through CDbl outside any Try. A value that cannot convert raises
        ' out of ImportItem after the description row already exists and before the master row is
        ' written.
        Dim lSTRUCTURE As Long = ADDStructure(CLng(sCODE), CDbl(MyRec.Fields("UNITWIDTH").Value), CDbl(MyRec.Fields("UNITHEIGHT").Value), CDbl(MyRec.Fields("UNITDEPTH").Value))

        ' ExecuteScalar returns the SYSID of the first row, so if several material types are
        ' flagged as default, one of them is taken.
        lOCUR = "SELECT SYSID FROM s3MATERIALTYPE WHERE sDEFTYPE ='True'"
        MyCommand.CommandText = lOCUR
        MyCommand.Connection = myDad.myOleConnection

        Dim iMATYPE As Long
        Try
            iMATYPE = CLng(MyCommand.ExecuteScalar)
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error inserting the material type", "Error", False, False)
        End Try

        ' Zeroes all twelve groove coordinates (grooves 1 to 4 on X, Y and Z) and links the
        ' structure to the default material type found above.
        lOCUR = "UPDATE s3STOCKSTRUCTURE SET sGROOVE1X=0, " & _
            "sGROOVE2X=0," & _
            "sGROOVE3X=0," & _
            "sGROOVE4X=0," & _
            "sGROOVE1Y=0," & _
            "sGROOVE2Y=0," & _
            "sGROOVE3Y=0," & _
            "sGROOVE4Y=0," & _
            "sGROOVE1Z=0," & _
            "SGROOVE2Z=0," & _
            "sGROOVE3Z=0," & _
            "sGROOVE4Z=0," & _
            "sMATERIALTYPE=" & iMATYPE.ToString & _
            " WHERE SYSID=" & lSTRUCTURE.ToString

        MyCommand.CommandText = lOCUR
        MyCommand.Connection = myDad.myOleConnection
        Try
            MyCommand.ExecuteNonQuery()
        Catch ex As Exception
            cMsgBoxOK("OK", "There was an error inserting the stock structure", "Error", False, False)
        End Try

        ' ADDKBBTYPE, ADDCOLOURS and ADDRANGE run while this string is built, so their rows are
        ' created before the INSERT executes. Location, costing, supplier and route are fixed at
        ' 1, and user, date and time fill both the add and the modified columns.
        lOCUR = "INSERT INTO s3STOCKMASTER (SYSID,sKBBTYPE,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD,sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD) VALUES (" & _
            sCODE & "," & _
            ADDKBBTYPE("K").ToString & "," & _
            lSYSDESC.ToString & "," & _
            lSTRUCTURE.ToString & "," & _
            ADDCOLOURS(CLng(sCODE)).ToString & "," & _
            "1," & _
            ADDRANGE(CLng(sCODE), cnstDefCustCode) & "," & _
            "1,1,1," & _
            "'" & lUSERID.ToString & "','" & sDATE & "','" & sTIME & "','" & lUSERID.ToString & "','" & sDATE & "','" & sTIME & "')"

        rCommand.Connection = myDad.myOleConnection
        rCommand.CommandText = lOCUR
        Try
            ' A failed insert shows the full exception and ends the import before the parts.
            rCommand.ExecuteScalar()
        Catch ex As Exception
            MsgBox(ex.ToString)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try


        'Creates Parts 
        '-------------------------

        ' Connection to DRAWPOWER
        Dim sDir As String = CStr(GetDATA("sDIRECTORY", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'"))
        ' Directory and file name are joined with no separator, so sDIRECTORY has to end in a path
        ' separator, e.g. "C:\Data\" + "x.mdb".
        sDir += GetDATA("sDATAFILE", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")
        Dim oleDpCN As New ADODB.Connection
        Dim oleDpcnRec As New ADODB.Recordset
        ' The path is wrapped in single quotes (ChrW(39)) so that a path containing spaces stays
        ' one Data Source value.
        Dim oleDpcnConnectionstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + ChrW(39) + sDir + ChrW(39)
        oleDpCN.Open(oleDpcnConnectionstring)

        ' PRODUCTID is inserted unquoted, so the PARTS filter treats it as a numeric column.
        Dim sQ2 As String = "SELECT * FROM PARTS WHERE PRODUCTID =" & MyRec.Fields("PRODUCTID").Value.ToString
        Try
            ' A keyset cursor is what makes RecordCount report the real row count below; a
            ' forward-only cursor reports -1.
            oleDpcnRec.Open(sQ2, oleDpCN, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            Try
                ' A product with no PARTS rows imports no parts. An error thrown by ImportBom
                ' shows "Product does not exist!".
                If oleDpcnRec.RecordCount > 0 Then
                    oleDpcnRec.MoveFirst()

                    ImportBom(oleDpcnRec, CLng(sCODE), bPublish)
                End If

            Catch ex As Exception
                cMsgBoxOK("Ok", "Product does not exist!", "Error in import", False, False)
            End Try


        Catch ExcepOleDb As Exception
            MsgBox("Error " & ExcepOleDb.ToString, MsgBoxStyle.Critical)
        Finally
            ' Close is only called on an open recordset, because a failed Open leaves it closed
            ' and closing a closed ADO recordset raises an error.
            If oleDpcnRec.State <> ObjectStateEnum.adStateClosed Then oleDpcnRec.Close()
        End Try

        oleDpCN.Close()

        ' Publishing the new code here points the later range-level and location queries, which
        ' filter on iStockSYSCODE, at the item just created.
        iStockSYSCODE = CLng(sCODE)
        ImportImage(iStockSYSCODE.ToString, tbDrawPower.Text)
        UpdateTabs(CLng(sCODE))
        iTimeOut = iTimeOutInterval
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        cMsgBoxOK("Ok", tbDrawPower.Text & " was added.", "Success", False, False)
        ' Cleared only after the success message, which quotes the text box.
        tbDrawPower.Text = ""
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True when some description row already has sOURCODE equal to sCode, and False when
    ''' none does.
    ''' </summary>
    Function CheckItemCode(ByVal sCode As String) As Boolean
        Dim lOCUR As String
        Dim lCODE As Object
        Dim CheckCommand As New OleDbCommand

        lOCUR = "SELECT SYSID FROM s3STOCKDESCRIPTION WHERE sOURCODE=?"
        CheckCommand.CommandText = lOCUR
        ' OleDb binds ? markers by position, so the parameter name is not used. A Nothing code is
        ' sent as an empty string.
        CheckCommand.Parameters.AddWithValue("@sOURCODE", If(sCode, ""))
        CheckCommand.Connection = myDad.myOleConnection
        lCODE = CheckCommand.ExecuteScalar

        ' ExecuteScalar gives Nothing when no row matches. Under VB's Object equality, a found
        ' SYSID of 0 also compares equal to Nothing and returns False.
        If lCODE = Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Runs the import only when the box is non-blank, the code is not already in
    ''' s3STOCKDESCRIPTION, and a PRODUCT row with that exact name exists in the external database.
    ''' Each failing case shows its own message.
    ''' </summary>
    Private Sub btImportDP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImportDP.Click

        Dim bItemnotExists As Boolean

        If Trim(tbDrawPower.Text) <> "" Then
            ' The blank test trims the text but the lookup does not, so "AB " is checked as "AB "
            ' with its trailing space.
            bItemnotExists = Not (CheckItemCode(tbDrawPower.Text))

            ' Connection to DRAWPOWER
            If bItemnotExists Then
                Dim sDir As String = CStr(GetDATA("sDIRECTORY", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'"))
                sDir += GetDATA("sDATAFILE", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")

                Dim oleDpCN As New ADODB.Connection
                Dim oleDpcnRec As New ADODB.Recordset
                Dim oleDpcnConnectionstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + ChrW(39) + sDir + ChrW(39)

                oleDpCN.Open(oleDpcnConnectionstring)

                ' Doubling single quotes keeps a name such as A'B inside the literal as 'A''B'.
                Dim sQ2 As String = "SELECT * FROM PRODUCT WHERE PRODUCTNAME ='" & tbDrawPower.Text.Replace("'", "''") & "'"

                Try
                    oleDpcnRec.Open(sQ2, oleDpCN, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    ' The flag is reused here to mean that the product was found, not that the
                    ' code is absent.
                    bItemnotExists = (oleDpcnRec.RecordCount > 0)
                    If bItemnotExists Then
                        oleDpcnRec.MoveFirst()
                        ImportItem(oleDpcnRec)
                    Else
                        cMsgBoxOK("Ok", "Product does not exist!", "Error in import", False, False)
                    End If
                Catch ExcepOleDb As Exception
                    MsgBox("Error " & ExcepOleDb.ToString, MsgBoxStyle.Critical)
                End Try
                oleDpCN.Close()
            Else
                cMsgBoxOK("OK", "Item Code already exists", "Error", False, False)
            End If

        Else
            cMsgBoxOK("Ok", "You must enter a product Code.", "Error", False, False)
            tbDrawPower.Focus()
        End If
    End Sub


    ''' <summary>
    ''' ItemCheck is raised before the check state changes, so the colour follows e.NewValue rather
    ''' than the item's current Checked value.
    ''' </summary>
    Private Sub lvRangeLevels_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvRangeLevels.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lvRangeLevels.Items(e.Index).BackColor = System.Drawing.Color.Yellow
        Else
            lvRangeLevels.Items(e.Index).BackColor = lvRangeLevels.BackColor
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when the selection is cleared, and the Count test sends that
    ''' case to ClearRangeLevelInfo instead of reading SelectedItems(0).
    ''' </summary>
    Private Sub lvRangeLevels_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvRangeLevels.SelectedIndexChanged
        If (lvRangeLevels.SelectedItems.Count > 0) Then
            GetRangeLevels()
        Else
            ClearRangeLevelInfo()
        End If
    End Sub

    ''' <summary>
    ''' Fills the lr* labels for the selected range. First comes the range level row for
    ''' iStockSYSCODE. Then come the first location level row, ordered by SYSID, and its location's
    ''' base, row, rack and bay. Missing rows show "na", and missing locations show a count of 0.
    ''' </summary>
    Private Sub GetRangeLevels()

        Dim lChooseCmd As String = ""
        Dim oRs As New ADODB.Recordset
        Dim olRs As New ADODB.Recordset
        Dim oLocRs As New ADODB.Recordset

        lCodeInRange.Text = lProductCode.Text & " in " & lvRangeLevels.SelectedItems(0).SubItems(0).Text
        ' Subitem 2 of the selected item holds the range ID. The location query below uses the
        ' same value as sCOLOURID.
        lChooseCmd = "SELECT * FROM s3STOCKRANGELEVELS where sStockID=" & iStockSYSCODE.ToString & _
            " AND sRANGEID=" & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text
        oRs.Open(lChooseCmd, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If oRs.RecordCount > 0 Then
            oRs.MoveFirst()
            lrMax.Text = FixNull(oRs.Fields("sMAX").Value)
            lrMin.Text = FixNull(oRs.Fields("sMIN").Value)
            lrCur.Text = FixNull(oRs.Fields("sCURRENT").Value)
            lrAlloc.Text = FixNull(oRs.Fields("sALLOCATED").Value)
            lrUnAlloc.Text = FixNullInt(oRs.Fields("sUNALLOCATED").Value)
            ' Available is current minus allocated, e.g. sCURRENT 10 and sALLOCATED 4 show 6.
            lrAvail.Text = FixNullInt(oRs.Fields("sCURRENT").Value) - FixNullInt(oRs.Fields("sALLOCATED").Value)
            lrOnOrd.Text = FixNullInt(oRs.Fields("sONORDER").Value)
        Else
            lrMax.Text = "na"
            lrMin.Text = "na"
            lrCur.Text = "na"
            lrAlloc.Text = "na"
            lrAvail.Text = "na"
            lrOnOrd.Text = "na"
            lrUnAlloc.Text = "na"
        End If
        oRs.Close()
        ' Ascending SYSID order makes the first row position 1 of RecordCount, the starting point
        ' the previous/next stepping works from.
        lChooseCmd = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & _
        " AND sCOLOURID=" & lvRangeLevels.Items(lvRangeLevels.SelectedItems(0).Index).SubItems(2).Text & _
        " ORDER BY SYSID ASC"
        olRs.Open(lChooseCmd, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If olRs.RecordCount > 0 Then
            olRs.MoveFirst()
            lrLocTot.Text = olRs.RecordCount.ToString
            lrLocN.Text = "1"
            lrLocLev.Text = olRs.Fields("sNOATLOCATION").Value.ToString

            lrLOCSYSID.Text = olRs.Fields("SYSID").Value.ToString

            lChooseCmd = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & olRs.Fields("sLOCATIONID").Value.ToString
            oLocRs.Open(lChooseCmd, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If oLocRs.RecordCount > 0 Then
                olRs.MoveFirst()
                lrBase.Text = oLocRs.Fields("BASE").Value.ToString
                lrRow.Text = oLocRs.Fields("ROW").Value.ToString
                lrRack.Text = oLocRs.Fields("RACK").Value.ToString
                lrBay.Text = oLocRs.Fields("BAY").Value.ToString
            Else
                ' A level row whose location is missing resets the panel to 0 of 0 rather than
                ' showing a partial location.
                lrLocTot.Text = "0"
                lrLocN.Text = "0"
                lrLocLev.Text = "na"
                lrLOCSYSID.Text = "na"
                lrBase.Text = "na"
                lrRow.Text = "na"
                lrRack.Text = "na"
                lrBay.Text = "na"

            End If
            oLocRs.Close()
        Else
            lrLocTot.Text = "0"
            lrLocN.Text = "0"
            lrLocLev.Text = "na"
            lrLOCSYSID.Text = "na"
            lrBase.Text = "na"
            lrRow.Text = "na"
            lrRack.Text = "na"
            lrBay.Text = "na"
        End If
        olRs.Close()
    End Sub
    ''' <summary>
    ''' Steps the location panel back one row. It needs an item selected in lvColours, whose subitem
    ''' 1 gives the colour ID, and uses lLocSYSID as the current row.
    ''' </summary>
    Private Sub bPrevS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPrevS.Click
        If lLocN.Text = "" Then Exit Sub
        ' The label text is converted to a number for the comparison, so position "1", or "0"
        ' after a reset, stops the step.
        If lLocN.Text > 1 Then
            Dim lChooseCmd As String = ""
            Dim olRs As New ADODB.Recordset
            Dim oLocRs As New ADODB.Recordset

            lChooseCmd = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & _
                " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text
            ' SYSID below the current value, in descending order, makes the first row the nearest
            ' earlier one, e.g. current 42 with rows 17 and 30 gives 30.
            lChooseCmd &= " AND SYSID <" & lLocSYSID.Text & " ORDER BY SYSID DESC"
            olRs.Open(lChooseCmd, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If olRs.RecordCount > 0 Then
                olRs.MoveFirst()

                ' The position label is decremented numerically, e.g. "3" becomes "2".
                lLocN.Text = CStr(lLocN.Text - 1)
                lLocLev.Text = olRs.Fields("sNOATLOCATION").Value.ToString
                lLocSYSID.Text = olRs.Fields("SYSID").Value.ToString

                lChooseCmd = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & olRs.Fields("sLOCATIONID").Value.ToString
                oLocRs.Open(lChooseCmd, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If oLocRs.RecordCount > 0 Then
                    olRs.MoveFirst()
                    lBase.Text = oLocRs.Fields("BASE").Value.ToString
                    lRowv.Text = oLocRs.Fields("ROW").Value.ToString
                    lRackv.Text = oLocRs.Fields("RACK").Value.ToString
                    LBayv.Text = oLocRs.Fields("BAY").Value.ToString
                Else
                    ' Resetting to 0 of 0 blocks both buttons afterwards, since "0" > 1 fails here
                    ' and Val("0") < Val("0") fails in bNextS_Click.
                    lLocTot.Text = "0"
                    lLocN.Text = "0"
                    lLocLev.Text = "na"
                    lLocSYSID.Text = "na"
                    lBase.Text = "na"
                    lRowv.Text = "na"
                    lRackv.Text = "na"
                    LBayv.Text = "na"

                End If
                oLocRs.Close()
            Else
                lLocTot.Text = "0"
                lLocN.Text = "0"
                lLocLev.Text = "na"
                lLocSYSID.Text = "na"
                lBase.Text = "na"
                lRowv.Text = "na"
                lRackv.Text = "na"
                LBayv.Text = "na"
            End If
            olRs.Close()


        End If
    End Sub
    ''' <summary>
    ''' Val of an empty label is 0, so nothing happens until a total is shown or once the position
    ''' reaches it, e.g. 3 of 3.
    ''' </summary>
    Private Sub bNextS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNextS.Click
        If Val(lLocN.Text) < Val(lLocTot.Text) And lLocTot.Text <> "" Then
            Dim lChooseCmd As String = ""
            Dim olRs As New ADODB.Recordset
            Dim oLocRs As New ADODB.Recordset

            lChooseCmd = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & iStockSYSCODE.ToString & _
                " AND sCOLOURID=" & lvColours.Items(lvColours.SelectedItems(0).Index).SubItems(1).Text
            ' SYSID above the current value, in ascending order, makes the first row the nearest
            ' later one.
            lChooseCmd &= " AND SYSID >" & lLocSYSID.Text & " ORDER BY SYSID ASC"
            olRs.Open(lChooseCmd, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If olRs.RecordCount > 0 Then
                olRs.MoveFirst()

                ' With a numeric operand, + converts the label text to a number, so "2" becomes
                ' "3" rather than "21".
                lLocN.Text = CStr(lLocN.Text + 1)
                lLocLev.Text = olRs.Fields("sNOATLOCATION").Value.ToString
                lLocSYSID.Text = olRs.Fields("SYSID").Value.ToString

                lChooseCmd = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & olRs.Fields("sLOCATIONID").Value.ToString
                oLocRs.Open(lChooseCmd, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If oLocRs.RecordCount > 0 Then
                    olRs.MoveFirst()
                    lBase.Text = oLocRs.Fields("BASE").Value.ToString
                    lRowv.Text = oLocRs.Fields("ROW").Value.ToString
                    lRackv.Text = oLocRs.Fields("RACK").Value.ToString
                    LBayv.Text = oLocRs.Fields("BAY").Value.ToString
                Else
                    ' As in the previous handler, a missing location resets the panel to 0 of 0,
                    ' which stops further stepping.
                    lLocTot.Text = "0"
                    lLocN.Text = "0"
                    lLocLev.Text = "na"
                    lLocSYSID.Text = "na"
                    lBase.Text = "na"
                    lRowv.Text = "na"
                    lRackv.Text = "na"
                    LBayv.Text = "na"

                End If
                oLocRs.Close()
            Else
                ' No later row for this colour also resets the panel to 0 of 0.
                lLocTot.Text = "0"
                lLocN.Text = "0"
                lLocLev.Text = "na"
                lLocSYSID.Text = "na"
                lBase.Text = "na"
                lRowv.Text = "na"
                lRackv.Text = "na"
                LBayv.Text = "na"
            End If
            olRs.Close()
        End If
    End Sub
End Class
