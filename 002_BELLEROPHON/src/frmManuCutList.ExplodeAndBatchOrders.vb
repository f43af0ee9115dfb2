' Turns the order lines selected in the lvOrders grid into per-part cutting rows, and manages the
' batch built from them. btExplodeOrders_Click hands each selected row to ExplodeOrder, and
' CheckMultiOrder pulls in the unselected rows of the same order. ExplodeOrder expands each
' product through its parts list, applies decor-end swaps, writes any shortfall against CheckAvail
' into s3ORDERBOM and marks the order as batched and cut. SQLtypes and SQLtypes1 build the OR-list
' of stock type codes that narrows those queries to types linked to machines. btRemove_Click
' reverses the explode for one order, while btBin_Click and btnDelMissing_Click delete cut-list
' and missing-part rows.
Imports ADODB

Partial Public Class frmManuCutList
    Inherits System.Windows.Forms.Form

    Private Sub btExplodeOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExplodeOrders.Click
        ' Timer1, the button and the wait cursor are held off for the whole loop and restored
        ' together before the completion message.
        Timer1.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        btExplodeOrders.Enabled = False

        Dim command As New OleDb.OleDbCommand
        Dim doneOrders As New System.Collections.Generic.HashSet(Of String)
        pb1.Value = 0
        ' The bar's Maximum equals the number of selected rows, so one step per row fills it
        ' exactly.
        pb1.Maximum = lvOrders.SelectedRows.Count

        command.Connection = myDad.myOleConnection

        ' Column 2 of a row holds the order ID, column 3 the colour and column 5 the unit count,
        ' as read here and in the other handlers.
        For Each item As DataGridViewRow In lvOrders.SelectedRows
            If (item.Selected = True) Then
                ExplodeOrder(item)
                ' HashSet.Add returns False for an order ID already seen, so CheckMultiOrder runs
                ' once per order per click. For example, if order 100 has rows for colours 5 and 7
                ' and only colour 5 is selected, the colour-7 row is exploded through
                ' CheckMultiOrder. If both rows are selected, each is exploded directly and the
                ' second row's Add returns False.
                If doneOrders.Add(item.Cells(2).Value.ToString) Then CheckMultiOrder(item.Cells(2).Value)
            End If
            ' Any exception from the progress bar update is swallowed, so a bar problem never
            ' stops the loop.
            Try
                pb1.Value = pb1.Value + 1
            Catch ex As Exception

            End Try
        Next
        Cursor.Current = Cursors.Default
        Timer1.Enabled = True
        btExplodeOrders.Enabled = True

        s3GBCode.cMsgBoxOK("OK", "Complete", "Explode", False, True)

        ' With cbHold ticked the customer list is left as it is, but btRefresh is clicked either
        ' way.
        If Not cbHold.Checked Then
            RefreshCustList()
        End If

        btRefresh.PerformClick()

    End Sub
    ''' <summary>
    ''' Only rows that are not selected are exploded here, because the selected ones are handled by
    ''' the caller's loop. The comparison is against the order ID in column 2.
    ''' </summary>
    Private Sub CheckMultiOrder(ByVal sOrder As String)

        For Each anItem As DataGridViewRow In lvOrders.Rows
            If anItem.Selected = False Then
                If anItem.Cells(2).Value = sOrder Then
                    ExplodeOrder(anItem)
                End If
            End If
        Next


    End Sub
    ''' <summary>
    ''' Handles one grid row, which is one order and one colour. lvTemp is cleared first and then
    ''' used as a scratch table of part, qty, colour, order and range for this row alone, filled in
    ''' the first pass and read back in the second.
    ''' </summary>
    Private Sub ExplodeOrder(ByVal myItem As DataGridViewRow)
        lvTemp.Items.Clear()
        Dim myquery, sSQL As String
        Dim myOrderID As String = ""
        Dim myUnderLay As New ListBox
        Dim RS As Recordset
        Dim RSdet As Recordset
        Dim index As Int16 = 0
        sSQL = ""
        Dim myOleCmd As New OleDb.OleDbCommand
        myOleCmd.Connection = myDad.myOleConnection
        myOrderID = myItem.Cells(2).Value.ToString
        RS = New Recordset
        RSdet = New Recordset


        ' The WHERE clause is built as ( type list AND sORDERID=id ) AND (sCARCASS = colour). This
        ' fetches the order's detail lines of PRODUCT types in this row's colour, with DECEND and
        ' DECHAND set to 0 when null.
        sSQL = "SELECT s3ORDERDETAIL.sCARCASS AS COLOR, s3ORDERDETAIL.sQTY, s3ORDERDETAIL.sORDERID, s3ORDERDETAIL.sRANGE, s3ORDERDETAIL.sITEM, ISNULL(s3ORDERDETAIL.sDECOREND,0) AS DECEND, ISNULL(s3ORDERDETAIL.sDECORHAND,0) AS DECHAND FROM s3STOCKTYPES RIGHT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM WHERE ( "
        sSQL = sSQL & SQLtypes1("PRODUCT", False)

        sSQL = sSQL & "AND sORDERID=" & myOrderID & ") AND (s3ORDERDETAIL.sCARCASS = " & myItem.Cells(3).Value.ToString & ") "
        RS.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If RS.RecordCount > 0 Then
            RS.MoveFirst()
            Dim RSColorBOM As New Recordset
            ' For each detail line, GetMyParts is asked for the line's item. Each entry it returns
            ' is then kept only if it is a PART type with sMADEIN=1.
            Do While Not RS.EOF

                'get the next level list of items that should be below this item.
                myUnderLay = s3GBCode.GetMyParts(RS.Fields("sITEM").Value, myDad)
                'get the list of undelying items/subitems from that item (holds our list as this point)

                For index = 0 To myUnderLay.Items.Count - 1
                    sSQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKTYPES.sTYPECODE, s3STOCKTYPES.sTYPEDESC FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE "
                    sSQL = sSQL & SQLtypes1("PART", False)
                    sSQL = sSQL & " AND (s3STOCKDESCRIPTION.sSTOCKID =" & myUnderLay.Items(index).ToString & ") AND s3STOCKDESCRIPTION.sMADEIN=1"
                    ' RSColorBOM is reused for every child, so it is closed at the end of each
                    ' pass before the next Open.
                    RSColorBOM.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    If RSColorBOM.RecordCount > 0 Then

                        ' The part written out defaults to the child as listed. It is replaced by
                        ' bSWAPSTOCKID only when every swap test below passes.
                        Dim sMyLaminate As String = myUnderLay.Items(index).ToString
                        Dim iSwapitem As Long = 0
                        Dim iSwapHandle As Long = 0
                        Dim sHand As String = ""
                        Dim MyOrderHand As String = ""
                        Try

                            ' The swap chain runs only when the line has a decor end. It needs
                            ' bSWAPTYPE for that decor end and bSWAPITEM for this parent/child
                            ' pair, then a non-zero bSWAPSTOCKID. Finally, either the pair's
                            ' bHANDING code (hCODE) must match the order's handing code (dCODE),
                            ' or the order's handing must have bADDALL set.
                            If RS.Fields("DECEND").Value <> 0 Then
                                If s3GBCode.GetBool("bSWAPTYPE", "s3ORDERDECOREND", "SYSID=" & RS.Fields("DECEND").Value.ToString, myDad) Then
                                    'we have a swap so see if this part in bom is the one that can be swapped
                                    If s3GBCode.GetBool("bSWAPITEM", "s3BILLOFMATERIALS", "bSTOCKID=" & RS.Fields("sITEM").Value.ToString & " AND bCHILD=" & myUnderLay.Items(index).ToString, myDad) Then
                                        'find out the part that we can swap to
                                        iSwapitem = s3GBCode.GetID("bSWAPSTOCKID", "s3BILLOFMATERIALS", "bSTOCKID=" & RS.Fields("sITEM").Value.ToString & " AND bCHILD=" & myUnderLay.Items(index).ToString, myDad)
                                        If Not iSwapitem = 0 Then   'found a replacement stock item
                                            'find out what handing is swappable from item, so find our first by looking at the bom defined for the handing
                                            iSwapHandle = s3GBCode.GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID=" & RS.Fields("sITEM").Value.ToString & " AND bCHILD=" & myUnderLay.Items(index).ToString, myDad)
                                            'find our current handing and the one we can swap from
                                            sHand = s3GBCode.GetText("hCODE", "s3ORDERHANDING", "SYSID=" & iSwapHandle.ToString, myDad)
                                            MyOrderHand = s3GBCode.GetText("dCODE", "s3ORDERDECORENDHAND", "SYSID=" & RS.Fields("DECHAND").Value.ToString, myDad)
                                            If sHand = MyOrderHand Then 'we found our swappable stock part number
                                                'so we can swap it for the item in the bom
                                                sMyLaminate = iSwapitem.ToString
                                            Else
                                                'if we not have the same decor as our bom item
                                                'but what if we are handing both, so find the decor which we add all to!
                                                If s3GBCode.GetBool("bADDALL", "s3ORDERDECORENDHAND", "dCODE='" & MyOrderHand & "'", myDad) Then
                                                    sMyLaminate = iSwapitem.ToString
                                                End If
                                            End If
                                        End If

                                    End If
                                End If
                            End If

                        Catch ex As Exception
                            ' Any error in the swap checks only shows a message. The part is still
                            ' added below, with whatever sMyLaminate held when the error came.
                            s3GBCode.cMsgBoxOK("Ok", "Error checking for swappable item.", "Error", False, False)
                        End Try

                        Dim newItem As New ListViewItem(sMyLaminate)
                        'we have the partnumber here to add to the sort list
                        newItem.SubItems.Add(s3GBCode.FixNullInt(RS.Fields("sQTY").Value))
                        newItem.SubItems.Add(RS.Fields("COLOR").Value)
                        newItem.SubItems.Add(RS.Fields("sORDERID").Value)
                        newItem.SubItems.Add(RS.Fields("sRANGE").Value)
                        lvTemp.Items.AddRange(New ListViewItem() {newItem})

                    End If
                    RSColorBOM.Close()

                Next

                RS.MoveNext()
            Loop


        End If

        ' Second pass: each lvTemp row is priced against stock and, where short, written to
        ' s3ORDERBOM.
        For index = 0 To lvTemp.Items.Count - 1
            ' colorqty and avail are Int16, so a difference outside -32768 to 32767 raises an
            ' overflow error.
            Dim colorqty As Int16
            Dim avail As Int16 = 0
            Dim part, color, order, range As String
            Dim qty As Integer
            colorqty = 0
            part = lvTemp.Items(index).SubItems(0).Text
            qty = lvTemp.Items(index).SubItems(1).Text
            color = lvTemp.Items(index).SubItems(2).Text
            order = lvTemp.Items(index).SubItems(3).Text
            range = lvTemp.Items(index).SubItems(4).Text

            'Get total avail stock
            avail = CheckAvail(part, color)

            ' The shortfall is the ordered quantity less CheckAvail's figure. For example, qty 10
            ' with avail 4 gives 6, which is inserted. With avail 12 the result is -2, so nothing
            ' is inserted.
            colorqty = qty - avail

            If colorqty > 0 Then

                myquery = "INSERT INTO s3ORDERBOM (COLORID,PARTID,QTY,ORDERID,RANGEID) VALUES (" & color & "," & part & "," & colorqty.ToString & "," & order & "," & range & ")"

                myOleCmd.CommandText = myquery
                ' This insert has no Try around it. An exception here leaves ExplodeOrder before
                ' UpdateStock and before the order status updates below.
                myOleCmd.ExecuteScalar()

            End If

            ' UpdateStock is called for every row, including those with a shortfall of zero or
            ' less. It receives both the shortfall and the full quantity.
            UpdateStock(colorqty, qty, part, color)

        Next


        RS.Close()


        ' These two status updates run even when no parts were inserted. Each has its own Try, so
        ' a failure on one still lets the other run. btRemove_Click sets these same two columns
        ' back.
        myquery = "UPDATE s3ORDERS SET ORDPROGRESS=" & s3GBCode.cnstBATCH & " WHERE SYSID=" & myOrderID
        myOleCmd.CommandText = myquery

        Try
            myOleCmd.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error setting Progress of Order SO" & myOrderID & " to 'IN BATCH'. Please check.", "Error", False, False)
        End Try


        myquery = "UPDATE s3ORDERS SET ORDCUT='True' WHERE SYSID=" & myOrderID
        myOleCmd.CommandText = myquery

        Try
            myOleCmd.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error setting Order Flag to CUT for " & myOrderID & ". Please check.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Typestr picks both the table and the column: "PART" reads sPARTID from agMACHINEPARTTYPES,
    ''' joined through agMACHINES to agMACHINEGROUPS and limited to GlobGroupNumber. The same query
    ''' is run twice, once into Hiddentypelist's data source and once as a recordset that the
    ''' OR-list is built from.
    ''' </summary>
    Public Function SQLtypes(ByVal Typestr As String, ByVal Marker As Boolean) As String

        Dim sSQL As String = ""
        Dim rsTypes As New Recordset
        Dim index As Int16 = 0
        Dim strand As String = ""
        Dim usestr As String = ""
        sSQL = " SELECT DISTINCT (s" & Typestr & "ID) as 'TYPE' , sSYSMACHINEGROUPS "
        sSQL = sSQL & " FROM agMACHINE" & Typestr & "TYPES "
        sSQL = sSQL & " inner join  "
        sSQL = sSQL & " agMACHINES on agMACHINES.sSYSMACHINES  = sMACHINEID"
        sSQL = sSQL & " inner join "
        sSQL = sSQL & " agMACHINEGROUPS on agMACHINEGROUPS.sSYSMACHINEGROUPS = sGROUPID"
        sSQL = sSQL & " where sSYSMACHINEGROUPS = '" & GlobGroupNumber & "'"

        rsTypes.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)


        Dim mydata As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        Dim TypeTBL As New DataTable("TypesTBL")
        mydata.Fill(TypeTBL)
        Hiddentypelist.DataSource = TypeTBL
        strand = " ( "
        Try

            ' With Marker set, the alias becomes s3STOCKTYPES_1, for queries that join that table
            ' under that name. For types A and B the result is " (  (s3STOCKTYPES_1.sTYPECODE='A')
            ' OR  (s3STOCKTYPES_1.sTYPECODE='B') )". With no rows it is " (  )".
            For index = 0 To rsTypes.RecordCount - 1
                strand = strand & usestr & " (s3STOCKTYPES"
                If Marker Then
                    strand = strand & "_1"
                Else
                End If

                strand = strand & ".sTYPECODE='" & rsTypes.Fields("TYPE").Value.ToString & "') "
                usestr = " OR "
                rsTypes.MoveNext()
            Next
            rsTypes.Close()

        Catch ex As Exception

        End Try

        strand = strand & " )"

        Return strand

    End Function
    ''' <summary>
    ''' Builds the same OR-list as SQLtypes, with the same Marker and error behaviour. It has no
    ''' group column and no WHERE on GlobGroupNumber, so type codes from machines in every group are
    ''' included.
    ''' </summary>
    Public Function SQLtypes1(ByVal Typestr As String, ByVal Marker As Boolean) As String

        Dim sSQL As String = ""
        Dim rsTypes As New Recordset
        Dim index As Int16 = 0
        Dim strand As String = ""
        Dim usestr As String = ""
        sSQL = " SELECT DISTINCT (s" & Typestr & "ID) as 'TYPE' "
        sSQL = sSQL & " FROM agMACHINE" & Typestr & "TYPES "
        sSQL = sSQL & " inner join  "
        sSQL = sSQL & " agMACHINES on agMACHINES.sSYSMACHINES  = sMACHINEID"
        sSQL = sSQL & " inner join "
        sSQL = sSQL & " agMACHINEGROUPS on agMACHINEGROUPS.sSYSMACHINEGROUPS = sGROUPID"

        rsTypes.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)


        Dim mydata As New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        Dim TypeTBL As New DataTable("TypesTBL")
        mydata.Fill(TypeTBL)
        Hiddentypelist.DataSource = TypeTBL
        strand = " ( "
        Try

            For index = 0 To rsTypes.RecordCount - 1
                strand = strand & usestr & " (s3STOCKTYPES"
                If Marker Then
                    strand = strand & "_1"
                Else
                End If

                strand = strand & ".sTYPECODE='" & rsTypes.Fields("TYPE").Value.ToString & "') "
                usestr = " OR "
                rsTypes.MoveNext()
            Next
            rsTypes.Close()

        Catch ex As Exception

        End Try

        strand = strand & " )"

        Return strand

    End Function

    Private Sub btBin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBin.Click
        ' The tab is checked by name here, while TabControl1_SelectedIndexChanged compares the tab
        ' by reference to enable or disable this button.
        If Not TabControl1.SelectedTab.Name = "TabPage3" Then
            s3GBCode.cMsgBoxOK("Ok", "This option only works for the 'Cutting Lists' section.", "Bin Problem", False, False)
            Exit Sub
        End If

        ' cMsgBox's return of 1 is taken as the first button, "Yes", here and in the other
        ' confirmations.
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure this is a distructive change", "Bin selected list", True, False) = 1 Then
            Dim q As String
            Dim command As New OleDb.OleDbCommand
            command.Connection = myDad.myOleConnection
            ' The parameters are cleared on each pass, so each row's DELETE carries only the
            ' listed-order values it was built with.
            For Each item As ListViewItem In lvCutList.Items

                ' The tags hold the colour and part ids. The s3ORDERBOM rows for that colour and
                ' part are deleted for the orders the list was drawn from only (as Send), and
                ' failed rows are skipped. The list's filter values follow in the order of the ?s.
                q = "DELETE FROM s3ORDERBOM WHERE COLORID=" & item.SubItems(0).Tag.ToString & " AND PARTID=" & item.SubItems(1).Tag.ToString & ListedOrders()
                command.CommandText = q
                command.Parameters.Clear()
                AddListedOrders(command)
                Try
                    command.ExecuteScalar()
                Catch ex As Exception
                    'nothing
                End Try

            Next
            ' Both lists are reloaded once, after every row has been tried.
            RefreshList()
            RefreshCutList()
        End If
    End Sub

    Private Sub cbBatchAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBatchAll.Click
        ' Only ticking asks for confirmation, and answering No unticks the box again. Unticking
        ' needs no confirmation.
        If cbBatchAll.Checked = True Then
            If s3GBCode.cMsgBox("YES", "NO", "Are you sure", "Batch all colours", True, False) = 1 Then
                'ok do nothing
            Else
                cbBatchAll.Checked = False
            End If
        End If
        ' While loadin is True the lists are not reloaded.
        If Not loadin Then
            RefreshList()
            RefreshCutList()
        End If
    End Sub

    Private Sub CountUnitsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountUnitsToolStripMenuItem.Click
        Dim iUnitCount As Integer = 0
        For Each RW As DataGridViewRow In lvOrders.SelectedRows
            ' Val gives 0 for text that does not start with a number. The Double it returns is
            ' rounded to Integer as it is added to the total.
            iUnitCount += Val(RW.Cells(5).Value)
        Next
        s3GBCode.cMsgBoxOK("OK", "Total Units =" & iUnitCount.ToString, "Unit Count", True, True)

    End Sub

    Private Sub btRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemove.Click
        ' The access check is keyed on this form's name, the clicked control's name and the user
        ' ID.
        If Not s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then Exit Sub

        If s3GBCode.cMsgBox("Yes", "No", "Are you sure", "Remove order from batch", True, False) = 1 Then
            If Not tbremove.Text = "" Then

                Dim cmd As New OleDb.OleDbCommand
                cmd.Connection = myDad.myOleConnection
                Dim iCount As Integer = 0
                Dim lOrderID As Long = 0
                ' If the text is not a whole number, the count is never run. iCount stays 0, and
                ' the user gets the "not in the current batch" message.
                Dim bValidOrder As Boolean = Long.TryParse(tbremove.Text, lOrderID)
                Dim q As String = "SELECT COUNT (ORDERID) from s3ORDERBOM where ORDERID=" & lOrderID.ToString
                cmd.CommandText = q
                Try
                    If bValidOrder Then iCount = cmd.ExecuteScalar
                Catch ex As Exception
                    'nothing
                End Try

                ' A count above zero means the order still has s3ORDERBOM rows.
                If iCount > 0 Then
                    q = "SELECT * FROM s3ORDERBOM WHERE ORDERID=" & lOrderID.ToString

                    Dim rs As New Recordset
                    rs.Open(q, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                    If rs.RecordCount > 0 Then
                        rs.MoveFirst()

                        Do While Not rs.EOF
                            Try
                                ' RemoveStock is given the stored QTY in both quantity slots. In
                                ' ExplodeOrder, UpdateStock was given the shortfall and the full
                                ' quantity.
                                RemoveStock(rs.Fields("QTY").Value, rs.Fields("QTY").Value, rs.Fields("PARTID").Value, rs.Fields("COLORID").Value)
                            Catch ex As Exception
                                s3GBCode.cMsgBoxOK("Ok", "Error on Remove Stock for Order.", "Error", False, False)
                            End Try
                            rs.MoveNext()

                        Loop
                    End If
                    rs.Close()
                    ' The BOM rows, batch rows and the two order flags are each cleared in their
                    ' own silent Try. A failed step does not stop the later ones. ORDPROGRESS
                    ' becomes cnstAMENDOVER and ORDCUT becomes 'False'.
                    q = "DELETE FROM s3ORDERBOM where ORDERID=" & lOrderID.ToString
                    cmd.CommandText = q
                    Try
                        cmd.ExecuteScalar()
                    Catch ex As Exception
                        'nothing
                    End Try
                    q = "DELETE FROM s3ORDERBATCH where ORDERID=" & lOrderID.ToString
                    cmd.CommandText = q
                    Try
                        cmd.ExecuteScalar()
                    Catch ex As Exception
                        'nothing
                    End Try

                    q = "UPDATE s3ORDERS set ORDPROGRESS =" & s3GBCode.cnstAMENDOVER & " where SYSID=" & lOrderID.ToString
                    cmd.CommandText = q
                    Try
                        cmd.ExecuteScalar()
                    Catch ex As Exception
                        'nothing
                    End Try
                    q = "UPDATE s3ORDERS set ORDCUT ='False' where SYSID=" & lOrderID.ToString
                    cmd.CommandText = q
                    Try
                        cmd.ExecuteScalar()
                    Catch ex As Exception
                        'nothing
                    End Try
                    tbremove.Text = ""
                    If Not loadin Then
                        RefreshList()
                        RefreshCutList()
                    End If

                Else
                    tbremove.Text = ""
                    s3GBCode.cMsgBoxOK("OK", "Order is not in the current batch list or has already been sent to the saw", "Remove order from batch", True, True)
                End If

            End If
        End If
    End Sub

    Private Sub lvBatchOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvBatchOrders.Click
        If lvBatchOrders.SelectedItems.Count > 0 Then
            ' The first column of the first selected batch order is copied into tbremove for
            ' btRemove_Click to read.
            tbremove.Text = lvBatchOrders.SelectedItems(0).SubItems(0).Text
        Else
            tbremove.Text = ""
        End If
    End Sub

    Private Sub tbremove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbremove.Click
        ' Clicking the box empties it, so a typed order number starts from blank.
        tbremove.Text = ""
    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If Not TabControl1.SelectedTab Is TabPage3 Then
            ' btBin is enabled only while TabPage3 is the selected tab.
            btBin.Enabled = False
        Else
            btBin.Enabled = True
        End If

    End Sub

    Private Sub btnDelMissing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelMissing.Click
        If lvMissing.CheckedItems.Count > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Warning: This operation cannot be un-done. Are you sure you want to Delete the Ticked Missing Parts?", "Please Confirm", False, False) = 1 Then
                Dim cmd As New OleDb.OleDbCommand
                cmd.Connection = myDad.myOleConnection
                Dim q As String = ""
                Dim sDelItem As ListViewItem = Nothing
                For Each sDelItem In lvMissing.Items
                    If sDelItem.Checked Then
                        ' The colour and part IDs come from the Tags of the first two columns, and
                        ' the matching rows are deleted for every order.
                        q = "DELETE FROM s3ORDERMISSING WHERE COLORID=" + sDelItem.SubItems(0).Tag + " AND PARTID=" + sDelItem.SubItems(1).Tag
                        cmd.CommandText = q
                        Try
                            cmd.ExecuteScalar()
                            ' An item leaves the list only when its delete succeeded. Failed items
                            ' keep their tick until RefreshMissingList reloads the list.
                            sDelItem.Remove()
                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("Ok", "Error Deleting the Ticked Items.", "Error", False, False)
                        End Try
                    End If
                Next
                Call RefreshMissingList()
            End If
        Else
            s3GBCode.cMsgBoxOK("Ok", "There are no Items Ticked for Deletion.", "No Items Ticked", False, False)
        End If
    End Sub

End Class
