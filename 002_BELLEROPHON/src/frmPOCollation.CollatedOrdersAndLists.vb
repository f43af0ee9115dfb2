' Collates purchase orders for three parallel sets of list views: a general set, a commercial set
' and a retail set, each with an item list, a per-supplier summary list and a generate button.
' Ticking a summary row cascades the same tick to every item row whose supplier column matches,
' while direct user ticks on item rows are reverted. Right-clicking a bold item row opens a
' supplier lookup for that row's range and stock. The generate handlers demand a requested
' delivery date, call SavePO once per ticked summary row, collect the created PO numbers in
' myPONOsCreated and then alert the user's authorisers. ClearArrays and ResetAllInfo resize the
' shared arrays that the three sets keep for PO items, grouped items, suppliers, ordered suppliers
' and allocations.
Partial Public Class frmPOCollation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ordered-supplier records for the commercial set; ClearArrays leaves it one element long and
    ''' ResetAllInfo leaves it empty.
    ''' </summary>
    Private arrCOMMORDEREDSUPPS() As ORDEREDSUPPS

    ''' <summary>
    ''' Retail counterpart of arrCOMMORDEREDSUPPS, resized by the same two methods.
    ''' </summary>
    Private arrRETORDEREDSUPPS() As ORDEREDSUPPS


    ''' <summary>
    ''' Each checkbox enables its date picker; the generate handlers refuse to run unless the
    ''' checkbox is ticked, and both controls are handed to SavePO.
    ''' </summary>
    Friend WithEvents chkComDelDate As System.Windows.Forms.CheckBox
    Friend WithEvents dtpComDeldate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkRetDelDate As System.Windows.Forms.CheckBox
    Friend WithEvents dtpRetDelDate As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Returns the distinct non-zero PO numbers already on an order as one comma-separated string,
    ''' e.g. detail rows carrying 101, 101 and 102 give "101,102"; an order with none gives "".
    ''' </summary>
    Private Function GetPONums(ByVal myOrdNo As String) As String
        GetPONums = ""
        Dim myRS As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myCmd As New ADODB.Command
        mySQL = "SELECT DISTINCT sPONO FROM  s3ORDERDETAIL WHERE (sORDERID = ?) AND (sPONO > 0)"
        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = mySQL
        myCmd.Parameters.Append(myCmd.CreateParameter("ORDERID", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, myOrdNo))
        ' Cursor type 1 is a keyset cursor, which lets RecordCount report the real row count.
        myRS.Open(myCmd, , 1, -1)
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do While Not myRS.EOF
                GetPONums = GetPONums & myRS("sPONO").Value.ToString & ","
                myRS.MoveNext()
            Loop
            ' Each number was appended with a trailing comma, so the last character is cut; the
            ' RecordCount guard means at least one number and comma are present here.
            GetPONums = Microsoft.VisualBasic.Left(GetPONums, Len(GetPONums) - 1)
        End If
        myRS.Close()
    End Function

    ''' <summary>
    ''' Returns an open recordset of the order's detail rows that are not exploded (sEXPLODED null
    ''' or 'False'), joined to descriptive data; the caller receives it open and is responsible for
    ''' closing it.
    ''' </summary>
    Private Function GetCollatedItems(ByVal myOrdNo As String) As ADODB.Recordset
        ' This placeholder is replaced by the opened recordset at the end of the function.
        GetCollatedItems = New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myRS As New ADODB.Recordset
        Dim myCmd As New ADODB.Command
        ' s3STOCKDESCRIPTION_1 describes the ordered item itself, while the unaliased
        ' s3STOCKDESCRIPTION is joined on sHANDLE and supplies the handle code.
        mySQL = "SELECT s3ORDERDETAIL.SYSID AS ORDSYSID, s3ORDERDETAIL.sITEM AS STOCKID, s3ORDERDETAIL.sQTY AS QTY, s3STOCKDESCRIPTION_1.sOURCODE AS CODE, "
        mySQL = mySQL & "ISNULL(s3ORDERHANDING.hCODE,'') AS HANDING, s3ORDERDECOREND.dCODE AS DECCODE, s3ORDERDECORENDHAND.dCODE AS DECHAND, "
        mySQL = mySQL & "s3STOCKDESCRIPTION.sOURCODE AS HANDLE, s3STOCKDESCRIPTION_1.sSHORTDESC AS ITEMDESC, s3RANGES.rRANGENAME AS RANGE, "
        mySQL = mySQL & "s3COLOURS.cNAME AS CARCASS, s3STOCKSTRUCTURE.sX AS WIDTH, s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, "
        ' Missing tags read as 'False' and the type code is returned as an integer, so callers
        ' never see a null in these two columns.
        mySQL = mySQL & "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED,'False') AS TAGGED, s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, "
        ' A detail row with no PO number comes back as '0', matching the "sPONO > 0" test
        ' GetPONums uses for ordered rows.
        mySQL = mySQL & "s3RANGES.SYSID AS RANGEID, ISNULL(s3ORDERDETAIL.sPONO, '0') AS PONO "
        mySQL = mySQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE RIGHT OUTER JOIN "
        mySQL = mySQL & "s3ORDERDETAIL LEFT OUTER JOIN "
        mySQL = mySQL & "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
        mySQL = mySQL & "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
        mySQL = mySQL & "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sHANDLE = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        mySQL = mySQL & "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN "
        mySQL = mySQL & "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN "
        ' Closing ON of the nested join: the RIGHT OUTER JOINs keep every order detail row, so an
        ' item with no stock description or stock type still appears with null descriptive
        ' columns.
        mySQL = mySQL & "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID ON s3STOCKDESCRIPTION_1.sSTOCKID = s3ORDERDETAIL.sITEM "
        mySQL = mySQL & "WHERE(s3ORDERDETAIL.sORDERID = ?) AND ISNULL(sEXPLODED,'False')='False' "
        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = mySQL
        myCmd.Parameters.Append(myCmd.CreateParameter("ORDERID", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, myOrdNo))
        myRS.Open(myCmd, , 1, -1)
        GetCollatedItems = myRS
    End Function

    ''' <summary>
    ''' The four menu handlers all act on lviewFactOrders; the second argument is the tick value and
    ''' the third picks commercial (True) or retail (False) rows.
    ''' </summary>
    Private Sub TickAllCommercialOrdersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TickItemsByOutlet(lviewFactOrders, True, True)
    End Sub

    Private Sub UnTickAllCommercialOrdersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TickItemsByOutlet(lviewFactOrders, False, True)
    End Sub

    Private Sub TickAllRetailOrdersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TickItemsByOutlet(lviewFactOrders, True, False)
    End Sub

    Private Sub UnTickAllRetailOrdersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TickItemsByOutlet(lviewFactOrders, False, False)
    End Sub

    ''' <summary>
    ''' Does nothing when no summary row is ticked; otherwise it demands a requested delivery date
    ''' and a confirmation before creating any PO.
    ''' </summary>
    Private Sub btnGenerateCommercial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lviewCommSummary.CheckedItems.Count > 0 Then
            If chkComDelDate.Checked = True Then
                If s3GBCode.cMsgBox("Yes", "No", btnGenerateCommercial.Text & "?", "Please Confirm", False, False) = 1 Then
                    Cursor.Current = Cursors.WaitCursor
                    Dim cnt As Integer = 0
                    ' Cleared before the loop because the SavePO calls build the list of created
                    ' PO numbers in this variable.
                    myPONOsCreated = ""
                    ' Each user gets a separate work table, e.g. user 42 gives "s3TEMPPO_C42C";
                    ' Str puts a leading space before positive numbers, which Trim removes, and
                    ' the retail run ends in "R" so the two sets never share a table.
                    Dim myTableName As String = "s3TEMPPO_C" & Trim(Str(myDad.UserId)) & "C"
                    For cnt = 0 To lviewCommSummary.Items.Count - 1
                        If lviewCommSummary.Items(cnt).Checked = True Then
                            ' Column 10 of a summary row holds the supplier id, the same value
                            ' TickItems matches against column 11 of the item rows; the first True
                            ' marks the commercial set, where retail passes False.
                            SavePO(cnt, lviewCommSummary.Items(cnt).SubItems(10).Text, lviewCommItems, lviewCommSummary, myTableName, chkComDelDate, dtpComDeldate, True, True)
                        End If
                    Next
                    Cursor.Current = Cursors.Default
                    ' Drops the first character of the collected list, so text built as ",501,502"
                    ' is shown and sent as "501,502".
                    myPONOsCreated = Mid(myPONOsCreated, 2)
                    s3GBCode.cMsgBoxOK("Ok", "Purchase Order(s) Created and Awaiting Authorisation." & Chr(13) & Chr(10) & "P.O. No's " & myPONOsCreated, "Success", False, False)
                    SendPOAlert(myDad.UserId, "has Collated the following PO's(" & myPONOsCreated & ") and are waiting for you to Authorise.")
                    ' Disabled after a run so the same ticked selection cannot be turned into POs
                    ' a second time.
                    btnGenerateCommercial.Enabled = False
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retail mirror of btnGenerateCommercial_Click, using the retail lists, date controls, an "R"
    ''' work table and False as the set flag.
    ''' </summary>
    Private Sub btnGenerateRetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lviewRetSummary.CheckedItems.Count > 0 Then
            If chkRetDelDate.Checked = True Then
                If s3GBCode.cMsgBox("Yes", "No", btnGenerateRetail.Text & "?", "Please Confirm", False, False) = 1 Then
                    Cursor.Current = Cursors.WaitCursor
                    Dim cnt As Integer = 0
                    myPONOsCreated = ""
                    Dim myTableName As String = "s3TEMPPO_C" & Trim(Str(myDad.UserId)) & "R"
                    For cnt = 0 To lviewRetSummary.Items.Count - 1
                        If lviewRetSummary.Items(cnt).Checked = True Then
                            SavePO(cnt, lviewRetSummary.Items(cnt).SubItems(10).Text, lviewRetItems, lviewRetSummary, myTableName, chkRetDelDate, dtpRetDelDate, False, True)
                        End If
                    Next
                    Cursor.Current = Cursors.Default
                    myPONOsCreated = Mid(myPONOsCreated, 2)
                    s3GBCode.cMsgBoxOK("Ok", "Purchase Order(s) Created and Awaiting Authorisation." & Chr(13) & Chr(10) & "P.O. No's " & myPONOsCreated, "Success", False, False)
                    SendPOAlert(myDad.UserId, "has Collated the following PO's(" & myPONOsCreated & ") and are waiting for you to Authorise.")
                    btnGenerateRetail.Enabled = False
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up every purchasing authoriser linked to the given user's purchasing power and sends
    ''' each one a system alert that reads "Forename Surname " followed by myText.
    ''' </summary>
    Private Sub SendPOAlert(ByVal myUserID As Long, ByVal myText As String)
        Dim myRS As New ADODB.Recordset
        Try
            Dim mySQL As String = ""
            ' Path through the joins: the user's staff row, then that staff member's purchasing
            ' power, then the authorisation rows for that power, then each authoriser's own staff
            ' name.
            mySQL = "SELECT s3PURCHASINGAUTH.pUSERID, s3PURCHASINGAUTH.pPOWERID, s3STAFF.FORENAME, s3STAFF.SURNAME, s3STAFF_1.FORENAME AS AUTHFORENAME, " & _
                    "s3STAFF_1.SURNAME AS AUTHSURNAME " & _
                    "FROM s3STAFF AS s3STAFF_1 RIGHT OUTER JOIN " & _
                    "s3PURCHASINGAUTH ON s3STAFF_1.USERid = s3PURCHASINGAUTH.pUSERID LEFT OUTER JOIN " & _
                    "s3STAFF RIGHT OUTER JOIN " & _
                    "s3PURCHASINGPOWER ON s3STAFF.STAFFID = s3PURCHASINGPOWER.STAFFID ON " & _
                    "s3PURCHASINGAUTH.pPOWERID = s3PURCHASINGPOWER.SYSID " & _
                    "WHERE s3STAFF.USERid =" & myUserID.ToString
            myRS.Open(mySQL, myDad.myConnection, 1, -1)
            If myRS.RecordCount > 0 Then
                Dim myString As String = ""
                Dim myAUTHUserID As Long
                myRS.MoveFirst()
                Do While Not myRS.EOF
                    ' pUSERID is the authoriser who receives the alert; the sender's name comes
                    ' from the FORENAME and SURNAME columns.
                    myAUTHUserID = CType(myRS("pUSERID").Value, Long)
                    myString = myRS("FORENAME").Value + " " + myRS("SURNAME").Value + " " + myText
                    s3GBCode.SystemALERT(myDad, myAUTHUserID, myString)
                    myRS.MoveNext()
                Loop
            End If
            myRS.Close()
        Catch ex As Exception
            ' On any failure the recordset is closed if still open and a message is shown, so the
            ' POs already created are not undone by a failed alert.
            If myRS.State = ADODB.ObjectStateEnum.adStateOpen Then myRS.Close()
            s3GBCode.cMsgBoxOK("Ok", "There was an Error sending the System Alert Message.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Sizes every shared array to a single element (upper bound 0) and then clears its contents;
    ''' each Try block has an empty Catch, so a failure skips the rest of that block without
    ''' reporting it.
    ''' </summary>
    Private Sub ClearArrays()
        Try
            ' ReDim without Preserve discards all old elements; after this a loop such as "For cnt
            ' = 0 To arr.GetUpperBound(0)" runs exactly once.
            ReDim arrPOITEMS(0)
            ReDim arrGROUPEDITEMS(0)
            ReDim arrSUPPLIERS(0)
            ReDim arrORDEREDSUPPS(0)

            ReDim arrCOMMPOITEMS(0)
            ReDim arrCOMMGROUPEDITEMS(0)
            ReDim arrCOMMSUPPLIERS(0)
            ReDim arrCOMMORDEREDSUPPS(0)

            ReDim arrRETPOITEMS(0)
            ReDim arrRETGROUPEDITEMS(0)
            ReDim arrRETSUPPLIERS(0)
            ReDim arrRETORDEREDSUPPS(0)

            ReDim arrALLOCATEDITEMS(0)
            ReDim arrALLOCATEDCOMMITEMS(0)
            ReDim arrALLOCATEDRETITEMS(0)


        Catch ex As Exception
        End Try

        Try
            Array.Clear(arrPOITEMS, 0, arrPOITEMS.Length - 1)
            Array.Clear(arrGROUPEDITEMS, 0, arrGROUPEDITEMS.Length - 1)
            Array.Clear(arrSUPPLIERS, 0, arrSUPPLIERS.Length - 1)
            Array.Clear(arrORDEREDSUPPS, 0, arrORDEREDSUPPS.Length - 1)

            Array.Clear(arrCOMMPOITEMS, 0, arrCOMMPOITEMS.Length - 1)
            Array.Clear(arrCOMMGROUPEDITEMS, 0, arrCOMMGROUPEDITEMS.Length - 1)
            Array.Clear(arrCOMMSUPPLIERS, 0, arrCOMMSUPPLIERS.Length - 1)
            Array.Clear(arrCOMMORDEREDSUPPS, 0, arrCOMMORDEREDSUPPS.Length - 1)

            Array.Clear(arrRETPOITEMS, 0, arrRETPOITEMS.Length - 1)
            Array.Clear(arrRETGROUPEDITEMS, 0, arrRETGROUPEDITEMS.Length - 1)
            Array.Clear(arrRETSUPPLIERS, 0, arrRETSUPPLIERS.Length - 1)
            Array.Clear(arrRETORDEREDSUPPS, 0, arrRETORDEREDSUPPS.Length - 1)

            Array.Clear(arrALLOCATEDITEMS, 0, arrALLOCATEDITEMS.Length - 1)
            Array.Clear(arrALLOCATEDCOMMITEMS, 0, arrALLOCATEDCOMMITEMS.Length - 1)
            Array.Clear(arrALLOCATEDRETITEMS, 0, arrALLOCATEDRETITEMS.Length - 1)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties all three list sets, resets each generate button caption and header count, removes
    ''' every tab page from tcFactOrders and empties the shared arrays.
    ''' </summary>
    Private Sub ResetAllInfo()
        pOrderNo.Visible = False
        pNotes.Visible = False
        lviewItems.Items.Clear()
        lviewSuppItems.Items.Clear()
        lviewSummary.Items.Clear()
        btGeneratePO.Text = "No Items to Buy"

        lviewCommOrds.Items.Clear()
        lviewCommItems.Items.Clear()
        lviewCommSummary.Items.Clear()
        btnGenerateCommercial.Text = "No Items to Buy"
        lblCommHead.Text = "Commercial Orders (0)"

        lviewRetOrds.Items.Clear()
        lviewRetItems.Items.Clear()
        lviewRetSummary.Items.Clear()
        btnGenerateRetail.Text = "No Items to Buy"
        lblRetHead.Text = "Retail Orders (0)"

        tcFactOrders.TabPages.Clear()

        ' Bound -1 gives zero-length arrays, so "For cnt = 0 To GetUpperBound(0)" loops such as
        ' the one in lviewSummary_ItemCheck run zero times, unlike after ClearArrays.
        ReDim arrPOITEMS(-1)
        ReDim arrGROUPEDITEMS(-1)
        ReDim arrSUPPLIERS(-1)
        ReDim arrORDEREDSUPPS(-1)

        ReDim arrCOMMPOITEMS(-1)
        ReDim arrCOMMGROUPEDITEMS(-1)
        ReDim arrCOMMSUPPLIERS(-1)
        ReDim arrCOMMORDEREDSUPPS(-1)

        ReDim arrRETPOITEMS(-1)
        ReDim arrRETGROUPEDITEMS(-1)
        ReDim arrRETSUPPLIERS(-1)
        ReDim arrRETORDEREDSUPPS(-1)

        ReDim arrALLOCATEDITEMS(-1)
        ReDim arrALLOCATEDCOMMITEMS(-1)
        ReDim arrALLOCATEDRETITEMS(-1)


    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' cMsgBox returning 1 is the confirming choice; any other result leaves all data
        ' untouched.
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Clear all the P.O. Information?", "Confirm Clear", False, False) = 1 Then
            ResetAllInfo()
        End If
    End Sub

    ''' <summary>
    ''' Only user clicks arrive while this list has focus, and those are reverted; ticks set by
    ''' TickItems arrive while the summary list has focus, so they pass.
    ''' </summary>
    Private Sub lviewSuppItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewSuppItems.ItemCheck
        If lviewSuppItems.Focused Then
            e.NewValue = e.CurrentValue
        End If
    End Sub

    Private Sub lviewSuppItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewSuppItems.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Only acts on user clicks. A summary row whose supplier id (column 10, read as a number)
    ''' matches an entry in arrORDEREDSUPPS has its tick reverted, e.g. column 10 "17" with a SUPPID
    ''' of 17 stays as it was. The resulting state is then copied to that supplier's item rows.
    ''' </summary>
    Private Sub lviewSummary_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewSummary.ItemCheck
        If lviewSummary.Focused Then
            Dim cnt As Integer = 0
            For cnt = 0 To arrORDEREDSUPPS.GetUpperBound(0)
                If CType(lviewSummary.Items(e.Index).SubItems(10).Text, Double) = arrORDEREDSUPPS(cnt).SUPPID Then
                    e.NewValue = e.CurrentValue
                    Exit For
                End If
            Next
            ' Tests NewValue after any revert, so item rows always follow the state the summary
            ' row actually keeps.
            If e.NewValue = CheckState.Unchecked Then
                TickItems(lviewSuppItems, False, lviewSummary.Items(e.Index).SubItems(10).Text)
            Else
                TickItems(lviewSuppItems, True, lviewSummary.Items(e.Index).SubItems(10).Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the tick on every row whose column 11 text equals mySuppID exactly; the comparison is
    ''' on text, so "17" does not match "17.0".
    ''' </summary>
    Private Sub TickItems(ByVal mylview As ListView, ByVal myTickValue As Boolean, ByVal mySuppID As String)
        Dim cnt As Integer = 0
        For cnt = 0 To mylview.Items.Count - 1
            If mylview.Items(cnt).SubItems(11).Text = mySuppID Then
                mylview.Items(cnt).Checked = myTickValue
            End If
        Next
    End Sub

    ''' <summary>
    ''' ItemChecked fires after the state changes, so CheckedItems.Count already includes this
    ''' click, e.g. ticking a third row shows "Create 3 P.O.'s for the Suppliers".
    ''' </summary>
    Private Sub lviewSummary_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lviewSummary.ItemChecked
        If lviewSummary.Focused Then
            If lviewSummary.CheckedItems.Count < 1 Then
                btGeneratePO.Text = "No Items to Buy"
            End If
            If lviewSummary.CheckedItems.Count = 1 Then
                btGeneratePO.Text = "Create 1 P.O. for the Supplier"
            End If
            If lviewSummary.CheckedItems.Count > 1 Then
                btGeneratePO.Text = "Create " & lviewSummary.CheckedItems.Count.ToString & " P.O.'s for the Suppliers"
            End If
        End If
    End Sub

    Private Sub lviewSummary_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewSummary.SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Commercial cascade, like lviewSummary_ItemCheck but without the ordered-supplier lock, so
    ''' every summary row can be ticked or unticked.
    ''' </summary>
    Private Sub lviewCommSummary_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        If lviewCommSummary.Focused Then
            If e.NewValue = CheckState.Unchecked Then
                TickItems(lviewCommItems, False, lviewCommSummary.Items(e.Index).SubItems(10).Text)
            Else
                TickItems(lviewCommItems, True, lviewCommSummary.Items(e.Index).SubItems(10).Text)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same caption rule as lviewSummary_ItemChecked, applied to the commercial button.
    ''' </summary>
    Private Sub lviewCommSummary_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        If lviewCommSummary.Focused Then
            If lviewCommSummary.CheckedItems.Count < 1 Then
                btnGenerateCommercial.Text = "No Items to Buy"
            End If
            If lviewCommSummary.CheckedItems.Count = 1 Then
                btnGenerateCommercial.Text = "Create 1 P.O. for the Supplier"
            End If
            If lviewCommSummary.CheckedItems.Count > 1 Then
                btnGenerateCommercial.Text = "Create " & lviewCommSummary.CheckedItems.Count.ToString & " P.O.'s for the Suppliers"
            End If
        End If
    End Sub

    Private Sub lviewCommSummary_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Reverts user ticks on commercial item rows; they follow their summary row instead.
    ''' </summary>
    Private Sub lviewCommItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewCommItems.ItemCheck
        If lviewCommItems.Focused Then
            e.NewValue = e.CurrentValue
        End If
    End Sub

    ''' <summary>
    ''' Only a right-click on a selected bold row opens the supplier lookup; columns 15 and 16 are
    ''' passed as the range id and the stock id.
    ''' </summary>
    Private Sub lviewCommItems_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lviewCommItems.MouseUp
        If lviewCommItems.SelectedItems.Count > 0 Then
            If e.Button = MouseButtons.Right Then 'User wants more suppliers
                If lviewCommItems.SelectedItems(0).Font.Bold = True Then
                    GetMoreCommSupps(lviewCommItems, lviewCommItems.SelectedItems(0).SubItems(15).Text, lviewCommItems.SelectedItems(0).SubItems(16).Text, lviewCommSummary)
                End If
            End If
        End If
    End Sub


    Private Sub lviewCommItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewCommItems.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Reverts user ticks on retail item rows, as for the commercial list.
    ''' </summary>
    Private Sub lviewRetItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        If lviewRetItems.Focused Then
            e.NewValue = e.CurrentValue
        End If
    End Sub

    ''' <summary>
    ''' Retail version of the right-click supplier lookup, reading the same columns 15 and 16.
    ''' </summary>
    Private Sub lviewRetItems_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If lviewRetItems.SelectedItems.Count > 0 Then
            If e.Button = MouseButtons.Right Then 'User wants more suppliers
                If lviewRetItems.SelectedItems(0).Font.Bold = True Then
                    GetMoreRetSupps(lviewRetItems, lviewRetItems.SelectedItems(0).SubItems(15).Text, lviewRetItems.SelectedItems(0).SubItems(16).Text, lviewRetSummary)
                End If
            End If
        End If
    End Sub

    Private Sub lviewRetItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Retail cascade from a summary row to its supplier's item rows, with no ordered-supplier
    ''' lock.
    ''' </summary>
    Private Sub lviewRetSummary_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        If lviewRetSummary.Focused Then
            If e.NewValue = CheckState.Unchecked Then
                TickItems(lviewRetItems, False, lviewRetSummary.Items(e.Index).SubItems(10).Text)
            Else
                TickItems(lviewRetItems, True, lviewRetSummary.Items(e.Index).SubItems(10).Text)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same caption rule as lviewSummary_ItemChecked, applied to the retail button.
    ''' </summary>
    Private Sub lviewRetSummary_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        If lviewRetSummary.Focused Then
            If lviewRetSummary.CheckedItems.Count < 1 Then
                btnGenerateRetail.Text = "No Items to Buy"
            End If
            If lviewRetSummary.CheckedItems.Count = 1 Then
                btnGenerateRetail.Text = "Create 1 P.O. for the Supplier"
            End If
            If lviewRetSummary.CheckedItems.Count > 1 Then
                btnGenerateRetail.Text = "Create " & lviewRetSummary.CheckedItems.Count.ToString & " P.O.'s for the Suppliers"
            End If
        End If
    End Sub

    Private Sub lviewRetSummary_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Each picker is usable only while its checkbox is ticked; the generate handlers test the
    ''' checkbox, not the picker.
    ''' </summary>
    Private Sub chkItemDelDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        dtpItemDelDate.Enabled = chkItemDelDate.Checked
    End Sub

    Private Sub chkComDelDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        dtpComDeldate.Enabled = chkComDelDate.Checked
    End Sub

    Private Sub chkRetDelDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        dtpRetDelDate.Enabled = chkRetDelDate.Checked
    End Sub

    ''' <summary>
    ''' General-set version of the right-click supplier lookup, reading columns 15 and 16 of the
    ''' selected row.
    ''' </summary>
    Private Sub lviewSuppItems_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lviewSuppItems.MouseUp
        If lviewSuppItems.SelectedItems.Count > 0 Then
            If e.Button = MouseButtons.Right Then 'User wants more suppliers
                If lviewSuppItems.SelectedItems(0).Font.Bold = True Then
                    GetMoreSupps(lviewSuppItems, lviewSuppItems.SelectedItems(0).SubItems(15).Text, lviewSuppItems.SelectedItems(0).SubItems(16).Text, lviewSummary)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists every supplier held for this stock item in this range, showing 'X' in the Default
    ''' column for the default supplier; the ID column is the s3STOCKSUPPS row id, not the supplier
    ''' id.
    ''' </summary>
    Private Sub GetMoreSupps(ByVal myListView As ListView, ByVal myRangeID As String, ByVal myStockID As String, ByVal mySumListView As ListView)
        Dim mySQL As String = ""
        mySQL = "SELECT s3SUPPLIERS.sCOMPANYNAME, CASE WHEN s3STOCKSUPPS.sDEFAULT = 'True' THEN 'X' ELSE '' END AS DEFSUPP, s3STOCKSUPPS.SYSID AS ID " & _
                "FROM s3STOCKSUPPS LEFT OUTER JOIN s3SUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID " & _
                "WHERE (sRANGEID = " & myRangeID & ") AND (sSTOCKID = " & myStockID & ")"
        ShowLookUp1(mySQL, "Supplier Name,Default,ID", myListView, mySumListView)
    End Sub

    ''' <summary>
    ''' Same supplier query as GetMoreSupps, shown through ShowCommLookUp1 with the commercial
    ''' lists.
    ''' </summary>
    Private Sub GetMoreCommSupps(ByVal myListView As ListView, ByVal myRangeID As String, ByVal myStockID As String, ByVal mySumListView As ListView)
        Dim mySQL As String = ""
        mySQL = "SELECT s3SUPPLIERS.sCOMPANYNAME, CASE WHEN s3STOCKSUPPS.sDEFAULT = 'True' THEN 'X' ELSE '' END AS DEFSUPP, s3STOCKSUPPS.SYSID AS ID " & _
                "FROM s3STOCKSUPPS LEFT OUTER JOIN s3SUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID " & _
                "WHERE (sRANGEID = " & myRangeID & ") AND (sSTOCKID = " & myStockID & ")"
        ShowCommLookUp1(mySQL, "Supplier Name,Default,ID", myListView, mySumListView)
    End Sub

    ''' <summary>
    ''' Same supplier query again, shown through ShowCommLookUp1 with whichever item and summary
    ''' lists the caller passes, here the retail ones.
    ''' </summary>
    Private Sub GetMoreRetSupps(ByVal myListView As ListView, ByVal myRangeID As String, ByVal myStockID As String, ByVal mySumListView As ListView)
        Dim mySQL As String = ""
        mySQL = "SELECT s3SUPPLIERS.sCOMPANYNAME, CASE WHEN s3STOCKSUPPS.sDEFAULT = 'True' THEN 'X' ELSE '' END AS DEFSUPP, s3STOCKSUPPS.SYSID AS ID " & _
                "FROM s3STOCKSUPPS LEFT OUTER JOIN s3SUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID " & _
                "WHERE (sRANGEID = " & myRangeID & ") AND (sSTOCKID = " & myStockID & ")"
        ShowCommLookUp1(mySQL, "Supplier Name,Default,ID", myListView, mySumListView)
    End Sub
End Class
