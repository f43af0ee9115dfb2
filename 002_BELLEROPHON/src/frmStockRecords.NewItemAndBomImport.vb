' Handles a stock-records form's list-price changes, the adding of single stock codes and the
' import of bill-of-material rows and drawing images. New parts are built by taking a number from
' GetNewSeed, creating description, structure and related rows through the ADD helper functions,
' and then inserting an s3STOCKMASTER row that points at them. ADDBOM then links the part into a
' BOM. Price changes call LiftCost and then UpdateRANGES for the shared iStockSYSCODE. Database
' work mixes ADODB recordsets over myDad.myConnection with OleDb commands over
' myDad.myOleConnection.
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' The checks run in order and each one runs only while bError is False, so only the first
    ''' failure's message is kept. For example, a zero percentage and an empty range list report
    ''' only the percentage message.
    ''' </summary>
    Private Sub btLiftList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLiftList.Click
        Dim sErrMsg As String
        Dim bError As Boolean

        sErrMsg = ""
        bError = False

        If bError = False Then
            If NumericUpDown1.Value = 0 Then
                bError = True
                sErrMsg = "You must set the decimal percentage box to a value."
            End If
        End If

        If bError = False Then
            If lvRangeSel.Items.Count < 1 Then
                bError = True
                sErrMsg = "You must select at least one range before you can change the List Price."
            End If
        End If

        ' When SaveChanges is not True, nothing happens, and not even the validation error is
        ' shown.
        If SaveChanges = True Then
            If bError = False Then
                ' A return value of 1 from cMsgBox is taken as the first button, "Yes".
                If cMsgBox("Yes", "No", "Are you sure you want to Change the List Price of all the Selected Ranges?", "Confirm Price Change", False, False) = 1 Then
                    Cursor.Current = Cursors.WaitCursor
                    ' The two conditions exclude each other, so exactly one of LiftCost "+" or "-"
                    ' runs, followed by a single UpdateRANGES call for the current stock code.
                    If rbLift.Checked = True Then
                        LiftCost("sLISTPRICE", "+")
                        UpdateRANGES(iStockSYSCODE)
                    End If

                    If rbLift.Checked <> True Then
                        LiftCost("sLISTPRICE", "-")
                        UpdateRANGES(iStockSYSCODE)
                    End If
                    Cursor.Current = Cursors.Default
                    cMsgBoxOK("Ok", "The List Price was changed for the Ranges choosen.", "Price Change Complete", False, False)
                End If
            Else
                cMsgBoxOK("Ok", sErrMsg, "Error", False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the first selected row is removed, even when several are selected.
    ''' </summary>
    Private Sub btRemoveRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveRange.Click
        If lvRangeSel.SelectedItems.Count > 0 Then
            lvRangeSel.SelectedItems(0).Remove()
        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Keeps the button caption in step with the spinner. For example, a value of 2.5 gives
        ' "Change List By 2.5".
        btLiftList.Text = "Change List By " & NumericUpDown1.Value.ToString()
    End Sub

    ''' <summary>
    ''' Returns True when at least one description row has this sOURCODE. Quotes are doubled, so
    ''' O'NEIL is matched as O''NEIL. A keyset cursor is used so that RecordCount gives a real
    ''' count.
    ''' </summary>
    Private Function CheckCodeExists(ByVal myCode As String) As Boolean
        Dim sSQL As String = ""
        Dim rsTemp As New Recordset
        CheckCodeExists = False

        sSQL = "SELECT * FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(myCode, "'", "''") & "'"
        rsTemp.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        If rsTemp.RecordCount > 0 Then
            CheckCodeExists = True
        End If
        rsTemp.Close()
    End Function

    Private Sub btAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddNewItem.Click
        ' An entry of only spaces counts as blank. The later existence check and the insert still
        ' use the untrimmed text.
        If Trim(tbNewItem.Text) <> "" Then
            Dim sSQL As String = ""
            If Not CheckCodeExists(tbNewItem.Text) Then

                If cMsgBox("Yes", "No", "Are you sure you want to Add New Code '" & tbNewItem.Text & "'?", "Confirm New Code", False, False) = 1 Then
                    ' The clicked control is disabled during the insert. It is enabled again on
                    ' both the failure path and the success path.
                    sender.enabled = False
                    Cursor.Current = Cursors.WaitCursor
                    Dim myInsertQuery As New OleDbCommand
                    '#### Retrieve a new SYSID. ####
                    'Comments: Moved to a central method to generate SYSIDs
                    'Method: GetNewSeed()
                    'Calls: GetNewSeed()
                    Dim iNewNumber As Long = GetNewSeed(myDad)
                    Dim sNewNumber As String = iNewNumber.ToString()
                    Dim lngUserID As Long = myDad.UserId

                    ' The date is stored as a month/day/year string and the time as a 24-hour
                    ' string, and both are written to the add and modify columns.
                    Dim sDate As String = Format(Now, "MM/dd/yyyy")
                    Dim sTime As String = Format(Now, "HH:mm:ss")

                    'end modification
                    sSQL = "INSERT INTO s3STOCKMASTER (SYSID,sKBBTYPE,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD,sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD,sC1,sC2,sC3,sC4,sC5,sC6,sC7,sC8) VALUES (" & sNewNumber & "," & ADDKBBTYPE("K").ToString() & "," & ADDDESCRIPTION(sNewNumber, tbNewItem.Text, "new item", "new item").ToString() & "," & ADDStructure(sNewNumber, 0, 0, 0).ToString() & ",1,1,1,1,1,1,'" & lngUserID.ToString & "','" & sDate & "','" & sTime & "','" & lngUserID.ToString & "','" & sDate & "','" & sTime & "','False','False','False','False','False','False','False','False')"
                    ' The helper calls inside the SQL string run while the string is built, before
                    ' the insert. Their description, structure and type rows therefore exist even
                    ' if the insert fails. The literal 1s fill the colours through route columns,
                    ' and sC1 to sC8 start as 'False'.
                    myInsertQuery.Connection = myDad.myOleConnection
                    myInsertQuery.CommandText = sSQL
                    Try
                        ' A failed insert is shown in a message box and the steps below are
                        ' skipped.
                        myInsertQuery.ExecuteScalar()
                    Catch myException As System.Exception
                        MsgBox(myException.ToString)
                        sender.enabled = True
                        Cursor.Current = Cursors.Default
                        Exit Sub
                    End Try
                    ' Once the insert succeeds, the new SYSID becomes the form's current stock
                    ' code, the tabs are reloaded for it and the timeout counter is reset.
                    iStockSYSCODE = sNewNumber
                    Me.UpdateTabs(sNewNumber)
                    iTimeOut = iTimeOutInterval
                    sender.enabled = True
                    Cursor.Current = Cursors.Default
                    ADDBOM(sNewNumber, sNewNumber) 'add new stock code as part of its own bom
                    cMsgBoxOK("Ok", "The New Code '" & tbNewItem.Text & "' was added.", "Success", False, False)
                    tbNewItem.Text = ""
                End If
            Else
                ' The focus returns to the box with the duplicate code selected, so it can be
                ' typed over.
                cMsgBoxOK("Ok", "The New Item Code you are trying to Add already Exists.", "Error", False, False)
                tbNewItem.Focus()
                tbNewItem.SelectAll()
            End If
        Else
            cMsgBoxOK("Ok", "You must enter a New Stock Item Code.", "Error", False, False)
            tbNewItem.Focus()
        End If
    End Sub
    'Imports the bill of material items listed in the recordset and adds them to the bom of the
    'parent part.
    Private Sub ImportBom(ByRef myRec As Recordset, ByVal myParent As Long, ByVal bPublish As Boolean)
        Dim sSQL As String = ""
        Dim myCommand As New OleDbCommand
        ' Each pass ends with exactly one MoveNext, either at the bottom of the loop or in the
        ' master-insert failure path before Continue While, so every row is visited once. Parts
        ' whose PARTID is already known take the Else branch.
        While Not myRec.EOF
            'If the specific we're looking at hasn't been imported already
            If CheckItemCode(myRec.Fields("PARTID").Value.ToString) <> True Then

                Dim myInsertQuery As New OleDbCommand
                ' One seed is used as the new master SYSID and as the stock id passed to every ADD
                ' helper for this part.
                Dim iNewNumber As Long = GetNewSeed(myDad)
                Dim sNewNumber As String = iNewNumber.ToString()
                Dim lngUserID As Long = myDad.UserId
                Dim sDate As String = Format(Now, "MM/dd/yyyy")
                Dim sTime As String = Format(Now, "HH:mm:ss")
                myCommand.Connection = myDad.myOleConnection

                'Insert (or import in this context) part into the stock master and description
                Dim iStockCode As Long = ADDDESCRIPTION(sNewNumber, myRec.Fields("PARTID").Value.ToString, myRec.Fields("PARTNAME").Value.ToString, myRec.Fields("PARTDESC").Value.ToString)

                ' The default BOM stock type code comes from a constant row. If the lookup throws,
                ' a message is shown and the import continues with sStockType at its default of 0.
                sSQL = "SELECT iVAL FROM s3ZCONST WHERE NAME='DRAW_POWER_DEF_BOMTYPE'"
                myCommand.CommandText = sSQL
                Dim sStockType As Long
                Try
                    sStockType = myCommand.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)

                End Try
                Dim sStockTypeSysId As Long
                ' The type code is turned into the SYSID of the matching s3STOCKTYPES row, and
                ' that SYSID is what the description stores.
                sSQL = "SELECT SYSID FROM s3STOCKTYPES WHERE sTYPECODE=" & sStockType.ToString()
                myCommand.CommandText = sSQL
                Try
                    sStockTypeSysId = myCommand.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
                End Try
                ' The description is flagged as made in, and the publish flag is stored as the
                ' text "True" or "False" from Boolean.ToString.
                sSQL = "UPDATE s3STOCKDESCRIPTION SET sMADEIN='True', sSTOCKTYPE=" & sStockTypeSysId.ToString() & ", sPUBLISH='" + bPublish.ToString() + "' WHERE SYSID=" & iStockCode.ToString()
                myCommand.CommandText = sSQL
                Try
                    myCommand.ExecuteNonQuery()
                Catch ex As Exception
                    cMsgBoxOK("OK", "There was an error inserting the stock description", "Error", False, False)
                End Try

                'Insert dimensions and material into stock structure
                Dim iNewStructure As Long = ADDStructure(sNewNumber, CType(myRec.Fields("WIDTH").Value, Double), CType(myRec.Fields("LENGTH").Value, Double), CType(myRec.Fields("DEPTH").Value, Double))
                ' The material is matched by prefix on the DEPTH value, among default draw-power
                ' rows only. A DEPTH of 18 becomes LIKE '18%'. When several rows match,
                ' ExecuteScalar takes the SYSID of the first one.
                sSQL = "SELECT SYSID FROM s3MATERIALTYPE WHERE sDESCRIPTION LIKE '" & Replace(myRec.Fields("DEPTH").Value.ToString(), "'", "''") & "%' AND sDEFDRAWPOWER='True'"
                myCommand.CommandText = sSQL
                Dim iNewMaterialType As Long
                Try
                    iNewMaterialType = myCommand.ExecuteScalar()
                Catch ex As Exception
                    cMsgBoxOK("OK", "There was an error retrieving the material type", "Error", False, False)
                End Try
                sSQL = "UPDATE s3STOCKSTRUCTURE SET sMATERIALTYPE=" & iNewMaterialType.ToString() & " WHERE SYSID=" & iNewStructure.ToString()
                myCommand.CommandText = sSQL
                Try
                    myCommand.ExecuteNonQuery()
                Catch ex As Exception
                    cMsgBoxOK("OK", "There was an error inserting the material type", "Error", False, False)
                End Try

                'Insert the rest into the stock master
                sSQL = "INSERT INTO s3STOCKMASTER (SYSID,sKBBTYPE,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD,sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD) VALUES (" & sNewNumber & "," & ADDKBBTYPE("K").ToString() & "," & iStockCode.ToString() & "," & iNewStructure.ToString() & "," & ADDCOLOURS(sNewNumber).ToString() & ",1," & ADDRANGE(sNewNumber, cnstDefCustCode) & ",1,1,1,'" & lngUserID.ToString & "','" & sDate & "','" & sTime & "','" & lngUserID.ToString & "','" & sDate & "','" & sTime & "')"
                ' If the master insert fails, the error is shown and the row is skipped with no
                ' routing or BOM links. The description and structure rows already added for it
                ' remain.
                myInsertQuery.Connection = myDad.myOleConnection
                myInsertQuery.CommandText = sSQL
                Try
                    myInsertQuery.ExecuteScalar()
                Catch myException As System.Exception
                    MsgBox(myException.ToString)
                    myRec.MoveNext()
                    Continue While
                End Try

                'insert routing information
                Dim sPartValues As Array = myRec.Fields("PARTNO").Value.ToString.Split("[")
                ' The route code is the text between the first "[" in PARTNO and the next "]". For
                ' example, "AB12[CUT]" splits into "AB12" and "CUT]", and the second split yields
                ' "CUT". With no "[" the array has one element and routing is skipped.
                If sPartValues.Length > 1 Then
                    If sPartValues(1) IsNot Nothing Then
                        Dim sTemp As String = sPartValues(1).ToString()
                        sPartValues = sTemp.Split("]")
                        sSQL = "SELECT SYSID FROM s3ROUTESTAGES WHERE rROUTECODE='" + Replace(sPartValues(0), "'", "''") + "'"
                        myCommand.CommandText = sSQL
                        ' The connection is set again here, although myCommand already uses the
                        ' same connection from earlier in this pass.
                        myCommand.Connection = myDad.myOleConnection
                        Dim iStage As Long = 0
                        Try
                            iStage = myCommand.ExecuteScalar()

                        Catch ex As Exception
                            cMsgBoxOK("OK", "There was an error retrieving the routing information", "Error", False, False)
                        End Try
                        ' The routing row takes its own seed from GetNewSeed, separate from the
                        ' stock SYSID, and is stamped with the import time. When no stage
                        ' matches, iStage stays 0 and no routing row is inserted.
                        If iStage <> 0 Then
                            sSQL = "INSERT INTO s3STOCKROUTING (sSTOCKID, sSTAGE, sTIME, SYSID) VALUES(" & sNewNumber & "," & iStage.ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "'," & GetNewSeed(myDad).ToString() & ")"
                            myCommand.CommandText = sSQL
                            Try
                                myCommand.ExecuteNonQuery()
                            Catch ex As Exception
                                cMsgBoxOK("OK", "There was an error inserting the routing information", "Error", False, False)
                            End Try
                        End If
                    End If
                End If

                ' The link under the parent and the self-link are added only after the master row
                ' and any routing row are written.
                ADDBOM(myParent, sNewNumber) 'add new stock code to the bom of its parent
                ADDBOM(sNewNumber, sNewNumber) 'add new stock code as its own bom


            Else
                'The stock item has already been added, instead of adding it again we get its
                'existing id
                Dim lExistingStockId As Long
                ' The existing part's master SYSID is found by joining to its description on
                ' sOURCODE. Only the parent link is added, because the part's self-link was made
                ' when it was first created.
                sSQL = "SELECT s3STOCKMASTER.SYSID FROM s3STOCKMASTER INNER JOIN s3STOCKDESCRIPTION ON s3STOCKMASTER.sDescription = s3STOCKDESCRIPTION.SYSID WHERE s3STOCKDESCRIPTION.sOURCODE='" & Replace(myRec.Fields("PARTID").Value.ToString, "'", "''") & "'"
                myCommand.CommandText = sSQL
                myCommand.Connection = myDad.myOleConnection

                Try
                    lExistingStockId = myCommand.ExecuteScalar()
                    ' The link sits inside the Try, so a failed lookup adds no link for this row.
                    ADDBOM(myParent, lExistingStockId) 'add new stock code to the bom of its parent
                Catch ex As Exception
                    cMsgBoxOK("OK", "There was an error retrieving the part ID", "Error", False, False)

                End Try

            End If
            myRec.MoveNext()

        End While
    End Sub

    'Imports the image for the stock item with the same sStockID. The image is specified 
    'by its path.
    Private Sub ImportImage(ByVal sStockID As String, ByVal imagePath As String)
        ' Get path settings from s3PROGRAMLINKS
        Dim sImagePath As String = GetDATA("sDIRECTORY", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWIMG'")
        ' The file path is directory + imagePath + the sDATAFILE value, both taken from the
        ' DRAWIMG row. If sDIRECTORY is "img\" and sDATAFILE is ".jpg", then "A100" gives
        ' "img\A100.jpg".
        sImagePath = sImagePath + imagePath + GetDATA("sDATAFILE", "SELECT * FROM s3PROGRAMLINKS WHERE sPROGRAMNAME='DRAWIMG'")

        ' Load image and write to database
        Dim rsTemp As New Recordset
        Dim bstream As Stream = Nothing
        Try
            ' CLng normalises the id, so a non-numeric sStockID throws before any query. The
            ' optimistic lock lets the opened row be edited.
            Dim strSQL As String = "SELECT * FROM s3STOCKSTRUCTURE WHERE sSTOCKID=" & CLng(sStockID).ToString()
            rsTemp.Open(strSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            bstream = New Stream
            bstream.Type = StreamTypeEnum.adTypeBinary
            bstream.Open()
            bstream.LoadFromFile((sImagePath))
            ' The whole file is read as binary into sIMAGE of the first structure row for this
            ' stock id. Any exception on the way is caught without a message.
            rsTemp.Fields("sIMAGE").Value = bstream.Read
            rsTemp.Update()
        Catch ex As Exception

        Finally
            ' The stream is closed only if it got as far as opening. An edit left pending because
            ' Update was not reached is cancelled before the recordset closes.
            If bstream IsNot Nothing AndAlso bstream.State = ObjectStateEnum.adStateOpen Then bstream.Close()
            If rsTemp.State = ObjectStateEnum.adStateOpen Then
                If Not rsTemp.EOF AndAlso rsTemp.EditMode <> EditModeEnum.adEditNone Then rsTemp.CancelUpdate()
                rsTemp.Close()
            End If
        End Try
    End Sub


End Class
