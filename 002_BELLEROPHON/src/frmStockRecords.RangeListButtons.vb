' Handles the ranges panel of the stock record open on the form (iStockSYSCODE). It adds ranges
' chosen in a picker, removes ticked ranges with their supplier and level rows, copies ranges and
' supplier data from another product code, and pushes one cost or list price to every range. A
' countdown timer switches the form back to view mode. Lookups read ADODB recordsets on
' myDad.myConnection, while writes run OleDbCommand SQL on myDad.myOleConnection; the editing
' actions then reload lvRanges through UpdateRANGES, and resetting iTimeOut to iTimeOutInterval
' restarts the countdown.
#Region "upto 53"

Imports ADODB
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    Private Sub btAddRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddRange.Click

        ' Defines the picker's columns. List, Lead Time and RANGEID have zero width, so only
        ' Description shows; SubItems(3) is used below as the range SYSID, matching the query's
        ' fourth column.
        Dim lvInput As New ListView
        With lvInput.Columns
            .Add("Description", 100, HorizontalAlignment.Center)
            .Add("List", 0, HorizontalAlignment.Center)
            .Add("Lead Time", 0, HorizontalAlignment.Center)
            .Add("RANGEID", 0, HorizontalAlignment.Center)
        End With

        Dim lvStockTypes As ListView
        Dim iItem As Integer


        Dim mySQL As String
        Dim sRs As ADODB.Recordset

        Dim myCommand As OleDbCommand
        Dim myNCommand As OleDbCommand

        Dim iNewID1 As Long
        Dim iNewID2 As Long
        Dim iNewID3 As Long
        Dim iSuppID As Long

        Dim sSQLx As String

        sSQLx = ""

        ' An entered range type narrows the picker to ranges of that category type; single quotes
        ' are doubled so the text fits inside the SQL literal.
        If Trim(cboxRangeType.Text) <> "" Then
            sSQLx = " AND s3RANGECATTYPES.rDESCRIPTION='" & Replace(cboxRangeType.Text, "'", "''") & "'"
        End If

        ' LIST and LEAD come back as constant 0, so new costing rows start with a zero list price;
        ' only ranges with rAVAILABLE = 'True' are offered.
        mySQL = "SELECT rRANGENAME,0 as LIST,0 as LEAD,s3RANGES.SYSID "
        mySQL = mySQL & "FROM s3RANGES LEFT OUTER JOIN "
        mySQL = mySQL & "s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID "
        mySQL = mySQL & "WHERE rAVAILABLE='True'" & sSQLx & " ORDER BY rRANGENAME ASC"

        lvStockTypes = DbPicker("Tick Ranges to Add or Click Ok to Exit", myDad.myConnection, lvInput, mySQL, False)

        If lvStockTypes.CheckedItems.Count > 0 Then
            Try
                sRs = New ADODB.Recordset
                Dim strMyProper As String = ""
                Cursor.Current = Cursors.WaitCursor
                For iItem = 0 To lvStockTypes.Items.Count - 1
                    If lvStockTypes.Items(iItem).Checked = True Then
                        'see if already exists
                        strMyProper = "SELECT * FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvStockTypes.Items(iItem).SubItems(3).Text
                        ' The same recordset is reopened for each ticked range, so it is closed at
                        ' the end of every pass. Any existing s3STOCKRANGECOSTING row for this
                        ' product and range blocks the add.
                        sRs.Open(strMyProper, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                        If sRs.RecordCount < 1 Then
                            myCommand = New OleDbCommand
                            myNCommand = New OleDbCommand
                            ' iNewID1 is the new costing row's SYSID; the s3STOCKSUPPLIERS row
                            ' below stores it in sRANGECOSTID to tie its costs to this range.
                            iNewID1 = CLng(GetNewSeed(myDad).ToString)
                            ' sLISTPRICE and sLEADTIME are both filled from SubItems(1), the
                            ' picker's LIST column, which the query fixes at 0.
                            myCommand.CommandText = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sLISTPRICE,sSTOCKID,sRANGEID,sLEADTIME) VALUES (" & iNewID1.ToString & "," & lvStockTypes.Items(iItem).SubItems(1).Text & "," & iStockSYSCODE.ToString & "," & lvStockTypes.Items(iItem).SubItems(3).Text & "," & lvStockTypes.Items(iItem).SubItems(1).Text & ")"
                            myCommand.Connection = myDad.myOleConnection
                            myCommand.ExecuteScalar()
                            myCommand.Dispose()
                            ' A made-in item also gets a default supplier link to the supplier
                            ' whose sCODE is cnstDefCustCode. It also gets a supplier cost row
                            ' with this product's code and short description, zero costs and lead
                            ' time, quantities of 1, and today's date as MM/dd/yyyy.
                            If chkboxMadeIn.Checked = True Then
                                iNewID2 = CLng(GetNewSeed(myDad).ToString)
                                iSuppID = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", cnstDefCustCode)
                                myCommand.CommandText = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES (" & iNewID2.ToString & "," & iSuppID.ToString & "," & lvStockTypes.Items(iItem).SubItems(3).Text & "," & iStockSYSCODE.ToString & ",'True')"
                                myCommand.Connection = myDad.myOleConnection
                                myCommand.ExecuteScalar()
                                myCommand.Dispose()

                                iNewID3 = CLng(GetNewSeed(myDad).ToString)

                                myNCommand.CommandText = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sREQQTY) VALUES (" & iNewID3.ToString & "," & iSuppID.ToString & ",'" & Replace(lProductCode.Text, "'", "''") & "','" & CheckString(lShortDesc.Text) & "',0,0,0,'" & Format(Now, "MM/dd/yyyy") & "'," & iNewID1.ToString & ",1,1,1)"
                                myNCommand.Connection = myDad.myOleConnection
                                myNCommand.ExecuteScalar()
                                myNCommand.Dispose()

                            End If
                            ' AddRangeLevels runs for every newly added range, whether or not
                            ' supplier rows were written.
                            AddRangeLevels(iStockSYSCODE.ToString, lvStockTypes.Items(iItem).SubItems(3).Text)
                        Else
                            ' A duplicate is reported and skipped; the loop carries on with the
                            ' next ticked range.
                            cMsgBoxOK("Ok", "Cannot Add the Range " & lvStockTypes.Items(iItem).SubItems(0).Text & " as it is already in the list.", "Range Error", False, False)
                        End If
                        sRs.Close()
                    End If
                Next
                ' Reached only if every ticked range was processed without an exception; a failure
                ' jumps to the catch, and ranges already added stay in the database.
                UpdateRANGES(iStockSYSCODE)
                iTimeOut = iTimeOutInterval
                UpdateUserMod()

                ' Items that are not made in get no supplier rows here, so the user is reminded to
                ' add them.
                If chkboxMadeIn.Checked = False Then
                    cMsgBoxOK("Ok", "Please rememeber to add relevant Supplier information for this product for the Ranges you have added.", "Bought In Item", False, False)
                End If


            Catch ex As Exception
                ' Closes the recordset only if the failure left it open.
                If sRs IsNot Nothing AndAlso sRs.State <> ADODB.ObjectStateEnum.adStateClosed Then sRs.Close()
                cMsgBoxOK("Ok", "There was an Error Adding the selected Ranges.", "Error", False, False)
            End Try
        End If

        lvInput.Dispose()
        lvStockTypes.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Counts iTimeOut down once per tick. Below 10 the remaining count shows in lbMode, so 10
    ''' becomes "Switching to View Mode in 9" on the next tick. At 0 the timer stops and
    ''' btView_Click is called.
    ''' </summary>
    Private Sub tTimeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tTimeOut.Tick
        iTimeOut -= 1
        If iTimeOut < 10 Then
            lbMode.Text = "Switching to View Mode in " & iTimeOut.ToString

        End If
        ' A label starting "Sw" while iTimeOut is back at 10 or more means an action reset
        ' iTimeOut during the countdown, so the label returns to "Edit Mode".
        If iTimeOut >= 10 And Mid(lbMode.Text, 1, 2) = "Sw" Then
            lbMode.Text = "Edit Mode"
        End If
        If iTimeOut = 0 Then
            tTimeOut.Stop()
            btView_Click(btView, e)
        End If
    End Sub

    Private Sub btRemoveSelectedRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveSelectedRanges.Click
        Dim iItem As Integer
        Dim strResult As String
        ' For each ticked lvRanges row, SubItems(3) is used as the s3STOCKRANGECOSTING SYSID and
        ' SubItems(4) as the range ID; the costing row and the rows tied to it are deleted one
        ' after another.
        If lvRanges.CheckedItems.Count > 0 Then
            If cMsgBox("Yes", "No", "This will also Remove any Associated Supplier Information. Are you sure you want to Remove the ticked Ranges?", "Confirm Removal", False, False) = 1 Then

                Cursor.Current = Cursors.WaitCursor
                iItem = 0
                strResult = ""
                Try
                    Dim myCommand As OleDbCommand
                    myCommand = New OleDbCommand
                    For iItem = 0 To lvRanges.Items.Count - 1
                        If lvRanges.Items(iItem).Checked = True Then
                            ' CheckRangeUsed returns a non-empty reason to block removal; as
                            ' written it returns "", so every ticked range goes down the delete
                            ' path.
                            strResult = CheckRangeUsed(iStockSYSCODE.ToString, lvRanges.Items(iItem).SubItems(4).Text, lvRanges.Items(iItem).SubItems(3).Text)
                            If strResult = "" Then
                                ' Supplier cost rows are found through sRANGECOSTID = the costing
                                ' SYSID. Supplier links and range levels are found through product
                                ' plus range ID, and s3STOCKLOCLEVEL through sCOLOURID matched
                                ' against the range ID.
                                myCommand.CommandText = "DELETE FROM s3STOCKRANGECOSTING WHERE SYSID=" & lvRanges.Items(iItem).SubItems(3).Text
                                myCommand.Connection = myDad.myOleConnection
                                myCommand.ExecuteScalar()
                                myCommand.CommandText = "DELETE FROM s3STOCKSUPPS WHERE sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID = " & lvRanges.Items(iItem).SubItems(4).Text
                                myCommand.Connection = myDad.myOleConnection
                                myCommand.ExecuteScalar()
                                myCommand.CommandText = "DELETE FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & lvRanges.Items(iItem).SubItems(3).Text
                                myCommand.Connection = myDad.myOleConnection
                                myCommand.ExecuteScalar()
                                myCommand.CommandText = "DELETE FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID = " & lvRanges.Items(iItem).SubItems(4).Text
                                myCommand.Connection = myDad.myOleConnection
                                myCommand.ExecuteScalar()
                                myCommand.CommandText = "DELETE FROM s3STOCKLOCLEVEL WHERE sSTOCKID=" & iStockSYSCODE.ToString & " AND sCOLOURID = " & lvRanges.Items(iItem).SubItems(4).Text
                                myCommand.Connection = myDad.myOleConnection
                                myCommand.ExecuteScalar()
                            Else
                                cMsgBoxOK("Ok", strResult & vbCrLf & "Cannot be removed as history would be lost.", lvRanges.Items(iItem).SubItems(0).Text, False, False)
                            End If
                        End If
                    Next
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Removing the selected Ranges.", "Error", False, False)
                End Try
                UpdateRANGES(iStockSYSCODE)
                UpdateUserMod()
                Cursor.Current = Cursors.Default
            End If



            ' The countdown restarts whenever ranges were ticked, even if the removal was not
            ' confirmed.
            iTimeOut = iTimeOutInterval

        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string, meaning no history prevents removal; the caller shows any non-empty
    ''' result as the reason and skips that range.
    ''' </summary>
    Private Function CheckRangeUsed(ByVal myStockID As String, ByVal myRangeID As String, ByVal myRangeSYSID As String) As String
        CheckRangeUsed = ""

    End Function

    ''' <summary>
    ''' Copies every available range of the product whose sOURCODE is typed in tbUpdateCode onto the
    ''' current product, together with that range's supplier links and supplier cost rows. Ranges
    ''' the current product already has are left untouched.
    ''' </summary>
    Private Sub btUpdateFromColours_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdateFromColours.Click
        If Trim(tbUpdateCode.Text) <> "" Then


            Dim myCommand As OleDbCommand
            Dim myNCommand As OleDbCommand
            Dim sRs As ADODB.Recordset
            Dim sQs As ADODB.Recordset
            Dim sSs As ADODB.Recordset
            Dim sTs As ADODB.Recordset
            Dim mySQL As String
            Dim myID1 As String
            Dim myID2 As String
            Dim mySuppsID As String
            Dim myMiscID As String
            Dim myDescID As String

            Dim iNewID As Long

            Dim bSomeDone As Boolean
            If cMsgBox("Yes", "No", "Are you sure you want to Add all the Range and Supplier information from a '" & tbUpdateCode.Text & "' to the current Product?", "Confirm Add Ranges", False, False) = 1 Then
                Cursor.Current = Cursors.WaitCursor
                sRs = New ADODB.Recordset 'what i have
                sQs = New ADODB.Recordset 'wot exists

                sSs = New ADODB.Recordset
                sTs = New ADODB.Recordset

                mySQL = ""
                myNCommand = New OleDbCommand
                myCommand = New OleDbCommand
                bSomeDone = False

                mySQL = "SELECT a.*,b.sOURCODE,s3RANGES.rAVAILABLE "
                mySQL = mySQL & "FROM s3STOCKRANGECOSTING AS a INNER JOIN "
                mySQL = mySQL & "s3STOCKDESCRIPTION AS b ON a.sSTOCKID = b.sSTOCKID INNER JOIN "
                mySQL = mySQL & "s3RANGES ON a.sRANGEID = s3RANGES.SYSID "
                mySQL = mySQL & "WHERE b.sOURCODE = " & StringFix(tbUpdateCode.Text) & " AND s3RANGES.rAVAILABLE = 'True'"
                sRs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                Try
                    ' No rows means the code matched no product or that product has no available
                    ' ranges; both cases get the 'does not exist' message.
                    If sRs.RecordCount > 0 Then
                        sRs.MoveFirst()
                        Do While sRs.EOF = False

                            'see if already exists
                            mySQL = "SELECT * FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & sRs.Fields("sRANGEID").Value.ToString
                            ' sQs, sTs and sSs are reused on every pass, so each is closed before
                            ' the next pass reopens it.
                            sQs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                            If sQs.RecordCount < 1 Then
                                bSomeDone = True
                                iNewID = GetNewSeed(myDad)
                                myID1 = iNewID.ToString
                                ' myID1, the new costing SYSID, is kept for this pass so the
                                ' copied supplier cost rows can be relinked to it.
                                myCommand.CommandText = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sLISTPRICE,sSTOCKID,sRANGEID,sLEADTIME) VALUES (" & myID1 & "," & sRs.Fields("sLISTPRICE").Value.ToString & "," & iStockSYSCODE.ToString & "," & sRs.Fields("sRANGEID").Value.ToString & "," & sRs.Fields("sLEADTIME").Value.ToString & ")"
                                myCommand.Connection = myDad.myOleConnection
                                myCommand.ExecuteScalar()

                                mySQL = "SELECT * FROM s3STOCKSUPPS WHERE sSTOCKID=" & sRs.Fields("sSTOCKID").Value.ToString & " AND sRANGEID=" & sRs.Fields("sRANGEID").Value.ToString

                                sTs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                                If sTs.RecordCount > 0 Then
                                    sTs.MoveFirst()
                                    Do While sTs.EOF = False
                                        iNewID = GetNewSeed(myDad)
                                        mySuppsID = iNewID.ToString
                                        ' sDEFAULT is passed as an OLE DB positional parameter (?)
                                        ' carrying the source row's value as text; the parameters
                                        ' are cleared afterwards so the next insert binds only its
                                        ' own value.
                                        myCommand.CommandText = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES (" & mySuppsID & "," & sTs.Fields("sSUPPID").Value.ToString & "," & sTs.Fields("sRANGEID").Value.ToString & "," & iStockSYSCODE.ToString & ",?)"
                                        myCommand.Parameters.Clear()
                                        myCommand.Parameters.AddWithValue("sDEFAULT", sTs.Fields("sDEFAULT").Value.ToString)
                                        myCommand.Connection = myDad.myOleConnection
                                        myCommand.ExecuteScalar()
                                        myCommand.Parameters.Clear()
                                        myCommand.Dispose()
                                        sTs.MoveNext()
                                    Loop
                                End If
                                sTs.Close()


                                'do the decision for the supplier bit

                                mySQL = "SELECT * FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & sRs.Fields("SYSID").Value.ToString
                                sSs.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                                If sSs.RecordCount > 0 Then
                                    myMiscID = ""
                                    myDescID = ""
                                    sSs.MoveFirst()
                                    Do While sSs.EOF = False
                                        ' For made-in items, the copied rows carry this product's
                                        ' own code and short description. Otherwise they keep the
                                        ' source supplier's code and description, passed through
                                        ' FixNull and CheckString.
                                        If chkboxMadeIn.Checked = True Then
                                            myMiscID = CheckString(lProductCode.Text)
                                            myDescID = CheckString(lShortDesc.Text)
                                        Else
                                            myMiscID = CheckString(FixNull(sSs.Fields("sSUPPCODE").Value))
                                            myDescID = CheckString(FixNull(sSs.Fields("sSUPPDESC").Value))
                                        End If

                                        iNewID = GetNewSeed(myDad)
                                        myID2 = iNewID.ToString

                                        ' Costs and lead time are copied through ToString, the
                                        ' cost date is rewritten as MM/dd/yyyy, and the quantity
                                        ' and pack fields go through FixNullInt before insertion.
                                        myNCommand.CommandText = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sPACKTYPE,sREQQTY) VALUES (" & myID2 & "," & sSs.Fields("sSUPPLIERID").Value.ToString & ",'" & myMiscID & "','" & myDescID & "'," & sSs.Fields("sRETAILCOST").Value.ToString & "," & sSs.Fields("sCOMMCOST").Value.ToString & "," & sSs.Fields("sLEADTIME").Value.ToString & ",'" & Format(sSs.Fields("sDATEOFCOST").Value, "MM/dd/yyyy") & "'," & myID1 & "," & FixNullInt(sSs.Fields("sMINORDQTY").Value).ToString & "," & FixNullInt(sSs.Fields("sPACKSIZE").Value).ToString & "," & FixNullInt(sSs.Fields("sPACKTYPE").Value).ToString & "," & FixNullInt(sSs.Fields("sREQQTY").Value).ToString & ")"
                                        myNCommand.Connection = myDad.myOleConnection
                                        myNCommand.ExecuteScalar()
                                        myNCommand.Dispose()
                                        sSs.MoveNext()

                                    Loop
                                End If
                                sSs.Close()

                                'END OF suppliers
                                AddRangeLevels(iStockSYSCODE.ToString, sRs.Fields("sRANGEID").Value.ToString)


                            End If
                            sQs.Close()
                            sRs.MoveNext()

                        Loop
                        ' The ranges are reloaded even when nothing was added; UpdateUserMod runs
                        ' only when bSomeDone shows at least one range was inserted.
                        UpdateRANGES(iStockSYSCODE)
                        iTimeOut = iTimeOutInterval

                        If bSomeDone = True Then
                            UpdateUserMod()
                            cMsgBoxOK("Ok", "The Range and Supplier information from a '" & tbUpdateCode.Text & "' was Added.", "Add Ranges Complete", False, False)

                        Else
                            cMsgBoxOK("Ok", "No Ranges were Added as they already exist on the Product.", "Add Ranges Aborted", False, False)
                        End If
                    Else
                        cMsgBoxOK("Ok", "The Product Code '" & tbUpdateCode.Text & "' does not exist. Operation Aborted.", "Invalid Product Code", False, False)
                    End If

                Catch ex As Exception
                    ' These recordsets may be open or closed depending on where the failure
                    ' happened, so each is checked before closing; sRs is closed after the Try in
                    ' both paths.
                    If sSs.State <> ADODB.ObjectStateEnum.adStateClosed Then sSs.Close()
                    If sTs.State <> ADODB.ObjectStateEnum.adStateClosed Then sTs.Close()
                    If sQs.State <> ADODB.ObjectStateEnum.adStateClosed Then sQs.Close()
                    cMsgBoxOK("Ok", "There was an Error in Adding the Ranges from the Product.", "Error", False, False)
                End Try

                sRs.Close()
                Cursor.Current = Cursors.Default
            End If

        Else
            cMsgBoxOK("Ok", "You must Enter a Product Code to Copy the Ranges from.", "No Code", False, False)
        End If
    End Sub

    Private Sub btCopyCosttoAllRanges_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopyCosttoAllRanges.Click

        ' Sets every range's cost to the form's retail cost and rewrites all costing rows for the
        ' product inside one transaction, so either every row is replaced or the original rows
        ' stay.
        If cMsgBox("Yes", "No", "Are you Sure?", "Copy 'Cost Price' to all ranges?", False, False) = 1 Then
            Cursor.Current = Cursors.WaitCursor
            Dim iItem As Integer
            For iItem = 0 To lvRanges.Items.Count - 1
                ' lRetCost.Text loses its first character and the rest goes through Val. A label
                ' of one leading symbol followed by 12.50 gives "12.5", and text Val cannot read
                ' gives "0".
                lvRanges.Items(iItem).SubItems(1).Text = Val(Mid(lRetCost.Text, 2, lRetCost.Text.Length - 1)).ToString
            Next
            Dim myCosts As New System.Data.OleDb.OleDbCommand
            ' The delete and the re-inserts share myCostTrans, so a failure in any of them also
            ' rolls back the delete.
            Dim myCostTrans As OleDbTransaction = myDad.myOleConnection.BeginTransaction()
            Dim bCostFailed As Boolean = False
            ' Rows are deleted and reinserted rather than updated. The inserts reuse each row's
            ' SYSID from SubItems(3), so supplier cost rows linked by sRANGECOSTID still point at
            ' the same range.
            myCosts.CommandText = "DELETE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & iStockSYSCODE.ToString
            myCosts.Connection = myDad.myOleConnection
            myCosts.Transaction = myCostTrans
            Try
                myCosts.ExecuteScalar()
            Catch ex As Exception
                bCostFailed = True
                ' Errors are only flagged here; the loop still runs, and the rollback below undoes
                ' everything.
                cMsgBox("Ok", "Cancel", ex.ToString, "Problem in delete X12364456386", False, False)
            End Try

            myCosts.Dispose()

            Dim myRecost As New System.Data.OleDb.OleDbCommand
            For iItem = 0 To lvRanges.Items.Count - 1
                Try
                ' Column mapping from lvRanges: 1 cost, 2 list price, 3 SYSID, 4 range ID, 5 lead
                ' time, 6 cost date (rewritten as MM/dd/yyyy), 7 sSUPID.
                myRecost.CommandText = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sCOSTPRICE,sLISTPRICE,sSTOCKID,sRANGEID,sDATEOFCOST,sSUPID,sLEADTIME) VALUES (" & lvRanges.Items(iItem).SubItems(3).Text & "," & lvRanges.Items(iItem).SubItems(1).Text & "," & lvRanges.Items(iItem).SubItems(2).Text & "," & iStockSYSCODE.ToString & "," & lvRanges.Items(iItem).SubItems(4).Text & ",'" & Format(CDate(lvRanges.Items(iItem).SubItems(6).Text), "MM/dd/yyyy") & "'," & lvRanges.Items(iItem).SubItems(7).Text & "," & lvRanges.Items(iItem).SubItems(5).Text & ")"
                myRecost.Connection = myDad.myOleConnection
                myRecost.Transaction = myCostTrans

                    myRecost.ExecuteScalar()
                Catch ex As Exception
                    bCostFailed = True
                    cMsgBox("Ok", "Cancel", ex.ToString, "Problem in delete X1254635386", False, False)
                End Try

            Next
            ' After a rollback, lvRanges still shows the new cost until UpdateRANGES reloads it
            ' from the unchanged table.
            If bCostFailed Then
                myCostTrans.Rollback()
            Else
                myCostTrans.Commit()
            End If
            myRecost.Dispose()
            UpdateRANGES(iStockSYSCODE)
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Writes the list price shown in lLpInR to every costing row of the current product in one
    ''' UPDATE; an empty label does nothing.
    ''' </summary>
    Private Sub btCopyPricetoAllRanges_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopyPricetoAllRanges.Click
        If lLpInR.Text <> "" Then
            If cMsgBox("Yes", "No", "Are yo Sure you want to Copy this Price?", "Confirm Price Copy", False, False) = 1 Then
                Cursor.Current = Cursors.WaitCursor
                Dim myPrices As New System.Data.OleDb.OleDbCommand
                ' CDbl reads the label in the current culture, and the invariant ToString puts a
                ' dot decimal into the SQL, so "12,5" under a comma-decimal culture is sent as
                ' 12.5.
                myPrices.CommandText = "UPDATE s3STOCKRANGECOSTING SET sLISTPRICE=" & CDbl(lLpInR.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " WHERE sSTOCKID=" & iStockSYSCODE.ToString
                myPrices.Connection = myDad.myOleConnection
                myPrices.ExecuteScalar()
                myPrices.Dispose()
                UpdateRANGES(iStockSYSCODE)
                UpdateUserMod()
                cMsgBoxOK("Ok", "The Price was copied to all the Ranges.", "Copy Complete", False, False)
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub

End Class
#End Region
