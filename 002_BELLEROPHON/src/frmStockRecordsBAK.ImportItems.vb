' Imports a product and its parts from an external Access database into the stock tables, creating
' a linked stock master for each new item. btImportDP_Click checks the typed code, finds the
' PRODUCT row by name and passes it to ImportItem. ImportItem builds the top-level item, then
' opens PARTS for that product and hands the rows to ImportBom. ImportBom creates each unknown
' part and links every part under the new parent's SYSID, so the parent must exist first. All
' writes go through myDad's connections, and ImportItem finishes by storing the image, setting
' iStockSYSCODE and clearing tbDrawPower.
Imports System.Data.OleDb

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Walks myRec from its current row to EOF, so the caller must position it first. Each failed
    ''' step shows a message and the loop carries on to the next step and the next part instead of
    ''' stopping.
    ''' </summary>
    Private Sub ImportBom(ByRef myRec As ADODB.Recordset, ByVal myParent As Long, ByVal bPublish As Boolean)
        Dim sSQL As String = ""
        ' One command is reused for every lookup and update in the loop; only the master insert
        ' uses its own command.
        Dim myRouteCommand As New OleDbCommand
        Do While Not myRec.EOF

            ' A PARTID with no matching sOURCODE gets a full new stock item; a known code only
            ' gets linked to the parent in the Else branch.
            If CheckItemCode(myRec!PARTID.Value.ToString) = False Then

                Dim myAddCommand1 As New OleDbCommand
                ' This seed becomes the master's SYSID and is passed to each ADD helper, so the
                ' related rows are keyed by the same value.
                Dim sSYSID As String = GetNewSeed(myDad).ToString

                Dim lMyUID As Long = myDad.UserId
                ' Month comes before day, as in the product import's date.
                Dim sMyDate As String = Format(Now, "MM/dd/yyyy")
                ' "HH" is a 24-hour hour, as the routing row below uses, so 15:20:05 is stored as 15:20:05.
                Dim sMyTime As String = Format(Now, "HH:mm:ss")
                Dim lNewDescID As Long
                Dim ldefDP As Long
                Dim lMatType As Long
                Dim lRangeID As Long
                Dim sStockType As Long
                myRouteCommand.Connection = myDad.myOleConnection

                ' The description row uses PARTID as its code, which is the value CheckItemCode
                ' tests on the next import.
                lNewDescID = ADDDESCRIPTION(sSYSID, myRec!PARTID.Value.ToString, myRec!PARTNAME.Value.ToString, myRec!PARTDESC.Value.ToString)
                ' Parts use the BOM default type constant; ImportItem reads the main type constant
                ' instead.
                sSQL = "SELECT iVAL FROM s3ZCONST WHERE NAME='DRAW_POWER_DEF_BOMTYPE'"

                myRouteCommand.CommandText = sSQL

                Try
                    ldefDP = myRouteCommand.ExecuteScalar()
                Catch myerror As Exception
                    cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
                End Try
                sSQL = "SELECT SYSID FROM s3STOCKTYPES WHERE sTYPECODE=" & ldefDP.ToString

                myRouteCommand.CommandText = sSQL
                Try
                    sStockType = myRouteCommand.ExecuteScalar()
                Catch myerror As Exception
                    cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
                End Try


                ' bPublish.ToString writes the text 'True' or 'False', in the same form as the
                ' literal sMADEIN value.
                sSQL = "UPDATE s3STOCKDESCRIPTION SET sMADEIN='True', sSTOCKTYPE=" & sStockType.ToString & ", sPUBLISH='" & bPublish.ToString & _
                    "' WHERE SYSID=" & lNewDescID.ToString

                myRouteCommand.CommandText = sSQL
                Try
                    myRouteCommand.ExecuteNonQuery()
                Catch myerror As Exception
                    cMsgBoxOK("OK", "There was an error inserting the stock description", "Error", False, False)
                End Try


                ' Dimensions go in as width, length, depth, while ImportItem passes width, height,
                ' depth in those positions.
                lRangeID = ADDStructure(sSYSID, myRec!WIDTH.Value, myRec!LENGTH.Value, myRec!DEPTH.Value)

                ' The material is picked by its description starting with the part's DEPTH text
                ' and having the draw-power default flag. For example, a depth of 18 matches a
                ' description such as "18mm board"; when several rows match, ExecuteScalar returns
                ' the first row's SYSID.
                sSQL = "SELECT SYSID FROM s3MATERIALTYPE WHERE sDESCRIPTION LIKE '" & Replace(myRec!DEPTH.Value.ToString, "'", "''") & "%' AND sDEFDRAWPOWER='True'"
                myRouteCommand.CommandText = sSQL

                Try
                    lMatType = myRouteCommand.ExecuteScalar()
                Catch myerror As Exception
                    cMsgBoxOK("OK", "There was an error retrieving the material type", "Error", False, False)
                End Try
                sSQL = "UPDATE s3STOCKSTRUCTURE SET sMATERIALTYPE=" & lMatType.ToString & " WHERE SYSID=" & lRangeID.ToString


                myRouteCommand.CommandText = sSQL

                Try
                    myRouteCommand.ExecuteNonQuery()
                Catch myerror As Exception
                    cMsgBoxOK("OK", "There was an error inserting the material type", "Error", False, False)
                End Try


                ' Location, costing, supplier and route are fixed at 1, and the same user, date
                ' and time fill both the added and the modified columns.
                sSQL = "INSERT INTO s3STOCKMASTER (SYSID,sKBBTYPE,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD," & _
                    "sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD) VALUES (" & _
                    sSYSID.ToString & "," & ADDKBBTYPE("K").ToString & "," & _
                    lNewDescID.ToString & "," & lRangeID.ToString & "," & ADDCOLOURS(sSYSID).ToString & ",1," & _
                    ADDRANGE(sSYSID, cnstDefCustCode) & ",1,1,1,'" & lMyUID.ToString & "','" & _
                    sMyDate & "','" & sMyTime & "','" & lMyUID.ToString & "','" & sMyDate & "','" & sMyTime & "')"


                myAddCommand1.Connection = myDad.myOleConnection
                myAddCommand1.CommandText = sSQL

                Try
                    myAddCommand1.ExecuteScalar()
                Catch myError As Exception
                    MsgBox(myError.ToString)
                End Try

                ' PARTNO may carry a route code in brackets. For example, "AB[R12]C" splits on "["
                ' into "AB" and "R12]C", then on "]" into "R12" and "C", giving the route code
                ' R12.
                Dim splitpath1() As String
                Dim mypath As String = myRec!PARTNO.Value.ToString
                Dim splitchars(0) As Char
                splitchars(0) = "["
                splitpath1 = mypath.Split(splitchars)


                ' Without a "[" the split returns a single element, and no routing is looked up.
                If splitpath1.Length > 1 Then
                    If splitpath1(1) IsNot Nothing Then
                        splitchars(0) = "]"
                        splitpath1 = splitpath1(1).ToString.Split(splitchars)
                        sSQL = "SELECT SYSID FROM s3ROUTESTAGES WHERE rROUTECODE='" & Replace(splitpath1(0), "'", "''") & "'"

                        myRouteCommand.CommandText = sSQL
                        myRouteCommand.Connection = myDad.myOleConnection
                        Dim lRouteStage As Long = 0

                        Try
                            ' When no stage matches, lRouteStage stays 0 and no routing row is
                            ' inserted.
                            lRouteStage = myRouteCommand.ExecuteScalar()
                        Catch myError As Exception
                            cMsgBoxOK("OK", "There was an error retrieving the routing information", "Error", False, False)
                        End Try


                        If lRouteStage <> 0 Then
                            ' The routing row gets its own seed as SYSID, with a stamp in the same
                            ' month-first 24-hour form.
                            sSQL = "INSERT INTO s3STOCKROUTING (sSTOCKID, sSTAGE, sTIME, SYSID) VALUES(" _
                            & sSYSID.ToString & "," & lRouteStage.ToString _
                            & ",'" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "'," & GetNewSeed(myDad).ToString & ")"
                            myRouteCommand.CommandText = sSQL
                            Try
                                myRouteCommand.ExecuteNonQuery()
                            Catch myError As Exception
                                cMsgBoxOK("OK", "There was an error inserting the routing information", "Error", False, False)
                            End Try
                        End If
                    End If
                End If
                ' Links the new part under the product being imported.
                ADDBOM(myParent, sSYSID)

                ' This self-link is made only for newly created parts, not for the existing ones
                ' in the Else branch.
                ADDBOM(sSYSID, sSYSID)


            Else
                ' For a known code, the stock master is found through its description's sOURCODE;
                ' no stock data is changed, and only the BOM link is added.
                sSQL = "SELECT s3STOCKMASTER.SYSID FROM s3STOCKMASTER" & _
                " INNER JOIN s3STOCKDESCRIPTION ON s3STOCKMASTER.sDescription = s3STOCKDESCRIPTION.SYSID " & _
                "WHERE s3STOCKDESCRIPTION.sOURCODE='" & Replace(myRec!PARTID.Value.ToString, "'", "''") & "'"

                myRouteCommand.CommandText = sSQL
                myRouteCommand.Connection = myDad.myOleConnection
                Dim lBOMID As Long

                Try
                    ' ADDBOM sits inside the same Try, so a failed lookup also skips the link.
                    lBOMID = myRouteCommand.ExecuteScalar()
                    ADDBOM(myParent, lBOMID)

                Catch myError As Exception
                    cMsgBoxOK("OK", "There was an error retrieving the part ID", "Error", False, False)
                End Try

            End If

            ' Advances after either branch, including when a step inside it failed.
            myRec.MoveNext()
        Loop
    End Sub
    ''' <summary>
    ''' Stores an image file in the sIMAGE field of the structure row for sStockID. The path is the
    ''' DRAWIMG link's sDIRECTORY, then imagePath, then its sDATAFILE. For example, "dir\" + "CAB1"
    ''' + ".jpg" gives "dir\CAB1.jpg".
    ''' </summary>
    Private Sub ImportImage(ByVal sStockID As String, ByVal imagePath As String)
        Dim MyFilePath As String
        MyFilePath = GetDATA("sDIRECTORY", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWIMG'")
        MyFilePath = MyFilePath + imagePath + GetDATA("sDATAFILE", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWIMG'")
        Dim Rs As New ADODB.Recordset
        Dim istmBinary As New ADODB.Stream
        Try
            Dim conn As ADODB.Connection
            conn = myDad.myConnection
            Dim strSQL As String = "SELECT * FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & sStockID
            ' A keyset cursor with optimistic locking allows the field assignment and Update
            ' below.
            Rs.Open(strSQL, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            'Get the image in binary format streamed in a binary stream.
            With istmBinary
                ' Binary type is needed so that Read returns raw bytes rather than text.
                .Type = ADODB.StreamTypeEnum.adTypeBinary
                .Open()

                'In this step 3 data would be read from picture file into the 
                'binary stream.  This could be change so that the data would be transferred 
                'in 8K chunks.  Note that this was introduced to work around a limitation 
                'in Visual Basic where the size of the array cannot exceed 64KB.
                'Work around taken from: http://support.microsoft.com/?id=241370
                .LoadFromFile(MyFilePath)
            End With

            'Update the record with data from the binary stream.
            Rs.Fields("sIMAGE").Value = istmBinary.Read(-1)
            ' Writes to the current row, which is the first row returned. With no row the field
            ' assignment throws, and the Catch discards the error without a message.
            Rs.Update()
            Rs.Close()

            'Free the binary stream variable
            istmBinary.Close()
            istmBinary = Nothing
        Catch ex2 As Exception
            ' Cleanup closes only what is still open and cancels an edit only when one is pending,
            ' so a partly done update is not saved.
            If istmBinary.State = ADODB.ObjectStateEnum.adStateOpen Then istmBinary.Close()
            If Rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                If Not Rs.EOF AndAlso Rs.EditMode <> ADODB.EditModeEnum.adEditNone Then Rs.CancelUpdate()
                Rs.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Creates the top-level stock item from the PRODUCT row at MyRec's current position, then
    ''' imports its parts and image. The product's SYSID becomes the parent passed to ImportBom, so
    ''' the parts are linked only after this item's rows exist.
    ''' </summary>
    Private Sub ImportItem(ByRef MyRec As ADODB.Recordset)
        Cursor.Current = Cursors.WaitCursor
        Dim sMyFile As String
        Dim sConnection As String
        Dim dbCN As ADODB.Connection      'define the connection variable
        Dim MyRecSet As ADODB.Recordset
        Dim sSQL As String = ""

        Dim myAddCommand As New OleDbCommand

        Dim sSYSID As String = GetNewSeed(myDad).ToString

        Dim lMyUID As Long = myDad.UserId
        Dim sMyDate As String = Format(Now, "MM/dd/yyyy")
        Dim sMyTime As String = Format(Now, "HH:mm:ss")
        Dim lNewDescID As Long
        Dim ldefDP As Long
        Dim lMatType As Long
        Dim lRangeID As Long
        Dim sStockType As Long
        Dim bPublish As Boolean

        Dim myRouteCommand As New OleDbCommand

        ' PRODUCTNAME becomes the item code and PRODUCTDESC fills both name and description.
        ' Because the caller found the row by PRODUCTNAME, the code is the text the user typed.
        lNewDescID = ADDDESCRIPTION(sSYSID, _
        MyRec!PRODUCTNAME.Value.ToString, _
        MyRec!PRODUCTDESC.Value.ToString, _
        MyRec!PRODUCTDESC.Value.ToString)

        sSQL = "SELECT iVAL FROM s3ZCONST WHERE NAME='DRAW_POWER_DEF_MAINTYPE'"

        myRouteCommand.CommandText = sSQL
        myRouteCommand.Connection = myDad.myOleConnection

        Try
            ldefDP = myRouteCommand.ExecuteScalar()
        Catch myerror As Exception
            cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
        End Try
        sSQL = "SELECT SYSID FROM s3STOCKTYPES WHERE sTYPECODE=" & ldefDP.ToString

        myRouteCommand.CommandText = sSQL
        Try
            sStockType = myRouteCommand.ExecuteScalar()
        Catch myerror As Exception
            cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
        End Try

        ' Starts as False so that a failed read of DRAW_POWER_PUBLISH leaves the item unpublished.
        ' The same flag is passed to every part.
        bPublish = False
        Try
            bPublish = GetBool("bVAL", "s3ZCONST", "NAME='DRAW_POWER_PUBLISH'", myDad)
        Catch myerror As Exception
            cMsgBoxOK("OK", "There was an error retrieving the stock description", "Error", False, False)
        End Try
        ' The product is also tagged, which ImportBom does not do for its parts.
        sSQL = "UPDATE s3STOCKDESCRIPTION SET sMADEIN='True', sTAGGED='True', sSTOCKTYPE=" & sStockType.ToString & ", sPUBLISH='" & bPublish.ToString & _
        "'  WHERE SYSID=" & lNewDescID.ToString

        myRouteCommand.CommandText = sSQL
        Try
            myRouteCommand.ExecuteNonQuery()
        Catch myerror As Exception
            cMsgBoxOK("OK", "There was an error inserting the stock description", "Error", False, False)
        End Try

        lRangeID = ADDStructure(sSYSID, _
         MyRec!UNITWIDTH.Value, _
         MyRec!UNITHEIGHT.Value, _
         MyRec!UNITDEPTH.Value)

        ' The product takes whichever material row is flagged sDEFTYPE, rather than matching on
        ' depth as the parts do.
        sSQL = "SELECT SYSID FROM s3MATERIALTYPE WHERE sDEFTYPE ='True'"
        myRouteCommand.CommandText = sSQL
        myRouteCommand.Connection = myDad.myOleConnection

        Try
            lMatType = myRouteCommand.ExecuteScalar()
        Catch myerror As Exception
            cMsgBoxOK("OK", "There was an error inserting the material type", "Error", False, False)
        End Try
        ' Zeroes all twelve groove coordinates along with setting the material.
        sSQL = "UPDATE s3STOCKSTRUCTURE SET sGROOVE1X=0, sGROOVE2X=0,sGROOVE3X=0,sGROOVE4X=0," & _
        "sGROOVE1Y=0,sGROOVE2Y=0,sGROOVE3Y=0,sGROOVE4Y=0,sGROOVE1Z=0,SGROOVE2Z=0,sGROOVE3Z=0," & _
        "sGROOVE4Z=0,sMATERIALTYPE=" & lMatType.ToString & " WHERE SYSID=" & lRangeID.ToString

        myRouteCommand.CommandText = sSQL
        myRouteCommand.Connection = myDad.myOleConnection
        Try
            myRouteCommand.ExecuteNonQuery()
        Catch myerror As Exception
            cMsgBoxOK("OK", "There was an error inserting the stock structure", "Error", False, False)
        End Try

        sSQL = "INSERT INTO s3STOCKMASTER (SYSID,sKBBTYPE,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD," & _
            "sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD) VALUES (" & _
            sSYSID.ToString & "," & ADDKBBTYPE("K").ToString & "," & _
            lNewDescID.ToString & "," & lRangeID.ToString & "," & ADDCOLOURS(sSYSID).ToString & ",1," & _
            ADDRANGE(sSYSID, cnstDefCustCode) & ",1,1,1,'" & lMyUID.ToString & "','" & _
            sMyDate & "','" & sMyTime & "','" & lMyUID.ToString & "','" & sMyDate & "','" & sMyTime & "')"

        myAddCommand.Connection = myDad.myOleConnection
        myAddCommand.CommandText = sSQL

        Try
            myAddCommand.ExecuteScalar()
        Catch myError As Exception
            MsgBox(myError.ToString)
        End Try

        'Find mdb  file and import here
        sMyFile = GetDATA("sDIRECTORY", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")
        sMyFile = sMyFile + GetDATA("sDATAFILE", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")
        dbCN = New ADODB.Connection
        MyRecSet = New ADODB.Recordset
        sConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & sMyFile & "'"
        ' Open sits outside the local Try, so a connection failure propagates to the caller's
        ' Catch.
        dbCN.Open(sConnection)
        ' PRODUCTID is added unquoted, as a number.
        Dim strSql As String = "SELECT * FROM PARTS WHERE PRODUCTID =" & MyRec!PRODUCTID.Value.ToString

        Try
            'create a new recordset
            MyRecSet.Open(strSql, dbCN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            Try
                ' When PARTS has no rows for this product, no parts are imported. Any error not
                ' caught inside ImportBom lands here and stops the remaining parts.
                If Not MyRecSet.EOF Then
                    MyRecSet.MoveFirst()
                    ImportBom(MyRecSet, sSYSID, bPublish)
                End If
            Catch myError As Exception
                cMsgBoxOK("Ok", "Product does not exist!", "Error in import", False, False)
            End Try
        Catch myError As Exception
            MsgBox("Error " & myError.ToString, MsgBoxStyle.Critical)
        Finally
            ' Runs whether the parts import succeeds or fails.
            MyRecSet.Close()
        End Try

        dbCN.Close()

        ' Stores the new item's SYSID in form state before the image import and tab refresh use
        ' it.
        iStockSYSCODE = CType(sSYSID, Long)
        ' The image file name part is the typed product name.
        ImportImage(iStockSYSCODE.ToString, tbDrawPower.Text)
        UpdateTabs(sSYSID)
        ' Resets the form's timeout counter after the import.
        iTimeOut = iTimeOutInterval
        Cursor.Current = Cursors.Default
        cMsgBoxOK("Ok", tbDrawPower.Text & " was added.", "Success", False, False)
        tbDrawPower.Text = ""
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns True when any description row has sCode as its sOURCODE, and False when
    ''' ExecuteScalar finds no row. A query error is not caught here, so it goes to the caller.
    ''' </summary>
    Public Function CheckItemCode(ByVal sCode As String) As Boolean
        Dim sSQL As String = "SELECT SYSID FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(sCode, "'", "''") & "'"
        Dim myCommand As New OleDbCommand
        myCommand.CommandText = sSQL
        myCommand.Connection = myDad.myOleConnection
        Dim objID As Object
        objID = myCommand.ExecuteScalar
        If objID = Nothing Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Checks run in order: a non-blank entry, a code not already in stock, then a matching PRODUCT
    ''' row. Only the blank test trims the text; the queries use it exactly as typed.
    ''' </summary>
    Private Sub btImportDP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImportDP.Click
        If Trim(tbDrawPower.Text) <> "" Then


            If CheckItemCode(tbDrawPower.Text) = False Then

                Dim sConnection As String = ""
                Dim dbCN As ADODB.Connection      'define the connection variable
                Dim MyRecSet As ADODB.Recordset
                Dim sMyFile As String

                'Find mdb  file and import here
                sMyFile = GetDATA("sDIRECTORY", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")
                sMyFile = sMyFile + GetDATA("sDATAFILE", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWPOWER'")
                dbCN = New ADODB.Connection
                MyRecSet = New ADODB.Recordset
                sConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & sMyFile & "'"
                dbCN.Open(sConnection)
                ' The name is compared against PRODUCTNAME with quotes doubled, as the other text
                ' lookups do.
                Dim strSql As String = "SELECT * FROM PRODUCT WHERE PRODUCTNAME ='" & Replace(tbDrawPower.Text, "'", "''") & "'"

                Try
                    'create a new recordset
                    MyRecSet.Open(strSql, dbCN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    ' A keyset cursor reports RecordCount, so zero means no product of that name.
                    If MyRecSet.RecordCount > 0 Then
                        MyRecSet.MoveFirst()
                        ImportItem(MyRecSet)
                    Else
                        cMsgBoxOK("Ok", "Product does not exist!", "Error in import", False, False)
                    End If

                Catch myError As Exception
                    MsgBox("Error " & myError.ToString, MsgBoxStyle.Critical)
                End Try

                ' ImportItem opens its own connection to the same file, so this one is only used
                ' for the product lookup.
                dbCN.Close()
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
            lvRangeLevels.Items.Item(e.Index).BackColor = System.Drawing.Color.Yellow
        Else
            lvRangeLevels.Items.Item(e.Index).BackColor = lvRangeLevels.BackColor
        End If
    End Sub
    ''' <summary>
    ''' Clears the label when the selection becomes empty, so no count from the last selection is
    ''' left showing.
    ''' </summary>
    Private Sub lvRangeLevels_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvRangeLevels.SelectedIndexChanged
        If lvRangeLevels.SelectedItems.Count > 0 Then
            GetRangeLevels()
        Else
            lCodeInRange.Text = ""
        End If

    End Sub

End Class
