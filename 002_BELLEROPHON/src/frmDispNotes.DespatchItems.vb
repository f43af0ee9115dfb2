' Despatch handling for the delivery schedule panel: ticked item nodes in each day's TreeView are
' marked despatched in the database, and their parent orders and linked auto-despatch orders are
' updated. DespatchItems drives the work. It walks pSched twice, first to warn about ticks on
' future days and then to update each ticked item, after which CheckOrder re-rates the order and
' DispatchInternalOrder follows its linked orders. Every write goes through UpdateData on myDad's
' OLE DB connection, and reads use ADODB recordsets on myDad.myConnection. The form also has a
' delivery address lookup and a dialog that shows the pOpts colour key.
Imports ADODB
Imports IDAutomation.NetAssembly

Partial Public Class frmDispNotes
    Inherits System.Windows.Forms.Form

#Region " Schedule Panel "

#Region " Objects "
#End Region

#End Region

    ''' <summary>
    ''' Looks up the customer address for the order whose id is in the selected node's Tag. Any
    ''' exception, including having no node selected, ends the handler without a message.
    ''' </summary>
    Private Sub ShowDeliveryAddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowDeliveryAddressToolStripMenuItem.Click
        Try
            Dim myString As String = GetCustomerForOrder(myCurTreeView.SelectedNode.Tag)
            If myString <> "" Then
                cMsgBoxBig("Ok", "Cancel", myString, "Address")
            Else
                ' An empty lookup result counts as not found, and the node's Tag is used as the
                ' box caption.
                cMsgBoxBig("Ok", "Cancel", "Address Not Found.", myCurTreeView.SelectedNode.Tag)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Despatch only runs when cMsgBox returns 1, which this code treats as confirmation.
    ''' </summary>
    Private Sub btnDespatchItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDespatchItems.Click
        If cMsgBox("Yes", "No", "This will Mark all Ticked Items as Despatched and change the Status/Progress of each Order. Continue?", "Please Confirm", False, False) = 1 Then
            DespatchItems()
        End If
    End Sub

    ''' <summary>
    ''' Runs in two passes over the same tree layout. Top nodes hold order nodes, and order nodes
    ''' hold item nodes whose Tag is the order detail SYSID. The first pass only decides whether to
    ''' warn. The second pass writes the changes.
    ''' </summary>
    Private Sub DespatchItems()
        Dim myObj As Control = Nothing
        Dim myNode As TreeNode = Nothing
        Dim myChildNode As TreeNode = Nothing
        Dim myTVObj As Control = Nothing
        Dim myTVNode As TreeNode = Nothing
        Dim myTV As TreeView = Nothing
        Dim myScrap As TreeView = Nothing
        Dim bTicksPresent As Boolean = False
        Dim UpdateOK As Boolean = False
        ' Taking the Date part drops the time of day. DelDate is therefore today at midnight, and
        ' ticks in today's column do not count as future.
        Dim DelDate As DateTime = Now.Date

        ' First pass: looks for any checked item whose day column date is later than DelDate. Each
        ' day TreeView sits inside a Panel on pSched.
        For Each myObj In pSched.Controls
            If TypeOf (myObj) Is Panel Then
                For Each myTVObj In myObj.Controls
                    If TypeOf (myTVObj) Is TreeView Then
                        myTV = myTVObj
                        For Each myNode In myTV.Nodes
                            For Each myChildNode In myNode.Nodes
                                ' Order nodes coloured Magenta are skipped in both passes, so
                                ' their ticked items are neither counted nor despatched.
                                If myChildNode.ForeColor <> Color.Magenta Then
                                    For Each myTVNode In myChildNode.Nodes
                                        If myTVNode.Checked = True Then
                                            ' The tree's name picks which date label to parse. A
                                            ' tick in tomorrow's column parses to a date after
                                            ' DelDate and sets the flag. A TreeView with any other
                                            ' name never sets it.
                                            Select Case myTV.Name
                                                Case Is = "tvMon"
                                                    If CDate(lblMonDate.Text) > DelDate Then bTicksPresent = True
                                                Case Is = "tvTue"
                                                    If CDate(lblTueDate.Text) > DelDate Then bTicksPresent = True
                                                Case Is = "tvWed"
                                                    If CDate(lblWedDate.Text) > DelDate Then bTicksPresent = True
                                                Case Is = "tvThu"
                                                    If CDate(lblThuDate.Text) > DelDate Then bTicksPresent = True
                                                Case Is = "tvFri"
                                                    If CDate(lblFriDate.Text) > DelDate Then bTicksPresent = True
                                                Case Is = "tvSat"
                                                    If CDate(lblSatDate.Text) > DelDate Then bTicksPresent = True
                                                Case Is = "tvSun"
                                                    If CDate(lblSunDate.Text) > DelDate Then bTicksPresent = True
                                            End Select
                                        End If
                                        ' Once the flag is set, these checks break out of each
                                        ' nested loop in turn, because one future tick is enough
                                        ' to trigger the warning.
                                        If bTicksPresent = True Then Exit For
                                    Next
                                End If
                                If bTicksPresent = True Then Exit For
                            Next
                            If bTicksPresent = True Then Exit For
                        Next
                    End If
                    If bTicksPresent = True Then Exit For
                Next
            End If
        Next

        ' If the user declines the warning, UpdateOK stays False and nothing is written.
        If bTicksPresent = True Then
            If cMsgBox("Yes", "No", "There are Items Ticked on Days in the Future. Is This Correct?", "W A R N I N G!", True, False) = 1 Then
                UpdateOK = True
            End If
        Else
            UpdateOK = True
        End If

        If UpdateOK = True Then
            btnDespatchItems.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            Dim NodeFound As Boolean = False
            Dim AnyTicks As Boolean = False
            ' The second pass points myCurTreeView at each day tree in turn. The original is kept
            ' here and restored both after the loop and in Finally.
            myScrap = myCurTreeView
            Try

            For Each myObj In pSched.Controls
                If TypeOf (myObj) Is Panel Then
                    For Each myTVObj In myObj.Controls
                        If TypeOf (myTVObj) Is TreeView Then
                            myTV = myTVObj
                            ' myCurTreeView is set before the tree is processed, so
                            ' TickAllOrders(False) below runs while this tree is current.
                            myCurTreeView = myTV

                            For Each myNode In myTV.Nodes
                                For Each myChildNode In myNode.Nodes
                                    If myChildNode.ForeColor <> Color.Magenta Then
                                        ' AnyTicks is reset for each order, so CheckOrder runs
                                        ' only for orders that had at least one item despatched in
                                        ' this pass.
                                        AnyTicks = False
                                        For Each myTVNode In myChildNode.Nodes
                                            If myTVNode.Checked = True Then
                                                ' Per item, the order of steps is: set the detail
                                                ' progress, call BackFlushItem with a SYSID filter,
                                                ' then flag sBFLUSH as 'True' on non-exploded rows.
                                                ' SetStockLevels only selects rows whose sBFLUSH is
                                                ' not 'True'.
                                                DespatchItem(myTVNode.Tag.ToString)
                                                BackFlushItem("SYSID=" & myTVNode.Tag.ToString, myDad, "SO DELIVERY")
                                                UpdateData("s3ORDERDETAIL", "sBFLUSH", "'True'", "ISNULL(sEXPLODED,'False')='False' AND SYSID=" & myTVNode.Tag.ToString)
                                                ' The white on DeepSkyBlue colouring marks the item
                                                ' as despatched in the tree.
                                                myTVNode.ForeColor = Color.White
                                                myTVNode.BackColor = Color.DeepSkyBlue
                                                NodeFound = True
                                                AnyTicks = True
                                            End If
                                        Next
                                        ' Runs once per order after all of its item nodes have
                                        ' been handled, so the remaining-lines count in CheckOrder
                                        ' sees every update from this pass.
                                        If AnyTicks = True Then
                                            CheckOrder(myChildNode)
                                        End If
                                    End If
                                Next
                            Next
                            ' Called once for each day tree after its orders are done.
                            TickAllOrders(False)

                        End If
                    Next
                End If
            Next

            myCurTreeView = myScrap
            Cursor.Current = Cursors.Default
            ' NodeFound is True if any checked item was processed on any day tree.
            If NodeFound = True Then
                cMsgBoxOK("Ok", "The Ticked Items have been Marked as Depatched.", "Success", False, False)
            Else
                cMsgBoxOK("Ok", "There are no Items Ticked.", "No Ticked Items", False, False)
            End If
            Catch ex As Exception
                ' Each update is issued on its own. Items and orders handled before the exception
                ' keep their new values.
                cMsgBoxOK("Ok", "Error on Despatch of Items.", "Error", False, False)
            Finally
                ' Restores the view, cursor and button even after an error. This repeats the
                ' restore at the end of the Try block.
                myCurTreeView = myScrap
                Cursor.Current = Cursors.Default
                btnDespatchItems.Enabled = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sets one detail line's sDETPROG to cnstDESPATCHED.
    ''' </summary>
    Private Sub DespatchItem(ByVal myItemID As String)
        Try
            UpdateData("s3ORDERDETAIL", "sDETPROG", cnstDESPATCHED, "SYSID=" & myItemID)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error on Update of Item.", "Error", False, False)
            ' Rethrows after the message, so the loop in DespatchItems stops and shows its own
            ' error as well.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Re-rates an order after some of its lines were despatched. Its Tag is the s3ORDERS SYSID,
    ''' which is sORDERID on the detail lines.
    ''' </summary>
    Private Sub CheckOrder(ByVal myNode As TreeNode)
        Try
            ' Counts non-exploded lines of the order still at or below cnstAWAITDEL, or marked
            ' cnstMISSING. A null sDETPROG is counted as 0. Any such line makes the order
            ' part-despatched (red). Otherwise it is fully despatched (green). ORDSTATUS becomes
            ' cnstDELIVERED either way.
            If CondRecordCount(myDad, "s3ORDERDETAIL", "sORDERID=" & myNode.Tag.ToString & " AND (ISNULL(sDETPROG, 0) <= " & cnstAWAITDEL & " OR ISNULL(sDETPROG, 0)=" & cnstMISSING & ") AND (ISNULL(sEXPLODED, 'False') = 'False')") > 0 Then
                UpdateData("s3ORDERS", "ORDSTATUS", cnstDELIVERED, "SYSID=" & myNode.Tag.ToString)
                UpdateData("s3ORDERS", "ORDPROGRESS", cnstPARTDESP, "SYSID=" & myNode.Tag.ToString)
                myNode.ForeColor = Color.Red
            Else
                UpdateData("s3ORDERS", "ORDSTATUS", cnstDELIVERED, "SYSID=" & myNode.Tag.ToString)
                UpdateData("s3ORDERS", "ORDPROGRESS", cnstDESPATCHED, "SYSID=" & myNode.Tag.ToString)
                myNode.ForeColor = Color.Green
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error on Update of Order.", "Error", False, False)
        End Try
        ' Runs outside the Try, so linked orders are processed even when the order update failed.
        DispatchInternalOrder(myNode.Tag.ToString)
    End Sub

    ''' <summary>
    ''' Finds orders whose LINKORDER is the given order. Each one whose level 3 order type has
    ''' bAUTODISP set is marked delivered and despatched, along with all of its detail lines. Only
    ''' direct links are followed.
    ''' </summary>
    Private Sub DispatchInternalOrder(ByVal sOrdNo As String)
        Dim myRS As New ADODB.Recordset
        Try
            Dim myGetSQL As String = "SELECT SYSID FROM s3ORDERS WHERE LINKORDER=" & sOrdNo
            Dim myLevel3 As Long = 0
            Dim bAutoDisp As Boolean = False
            ' Cursor type 1 is a keyset cursor, so RecordCount returns a real count for the check
            ' below.
            myRS.Open(myGetSQL, myDad.myConnection, 1, -1)
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                While myRS.EOF = False
                    ' Two lookups: the order's sLEVEL3 type from s3ORDERTYPE, then that type's
                    ' bAUTODISP flag.
                    myLevel3 = GetID("sLEVEL3", "s3ORDERTYPE", "sORDID=" & myRS.Fields("SYSID").Value.ToString, myDad)
                    bAutoDisp = GetBool("bAUTODISP", "s3ORDERTYPELEVEL3", "SYSID=" & myLevel3.ToString, myDad)
                    If bAutoDisp = True Then
                        UpdateData("s3ORDERS", "ORDSTATUS", cnstDELIVERED, "SYSID=" & myRS.Fields("SYSID").Value.ToString)
                        UpdateData("s3ORDERS", "ORDPROGRESS", cnstDESPATCHED, "SYSID=" & myRS.Fields("SYSID").Value.ToString)
                        ' The filter is sORDERID, so every detail line of the linked order is set,
                        ' whatever its current progress.
                        UpdateData("s3ORDERDETAIL", "sDETPROG", cnstDESPATCHED, "sORDERID=" & myRS.Fields("SYSID").Value.ToString)
                    End If
                    myRS.MoveNext()
                End While
            End If
            myRS.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error on Update of Linked Orders.", "Error", False, False)
        Finally
            If myRS.State <> ObjectStateEnum.adStateClosed Then myRS.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds and runs a single-column UPDATE. mySetVal is inserted as written, so text values must
    ''' arrive already quoted, as with "'True'". For example, ("s3ORDERS", "ORDSTATUS",
    ''' cnstDELIVERED, "SYSID=42") gives UPDATE s3ORDERS SET ORDSTATUS=&lt;value of
    ''' cnstDELIVERED&gt; WHERE SYSID=42. The connection must already be open. Errors go to the
    ''' caller.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim sActionSQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myOleCommand As New OleDb.OleDbCommand
        myOleCommand.CommandText = sActionSQL
        myOleCommand.Connection = myDad.myOleConnection
        ' The scalar result is ignored, and the call is used only to run the statement.
        myOleCommand.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Reduces stock levels for the bill-of-materials lines behind one order detail row and logs
    ''' each change as an 'SO DELIVERY' transaction.
    ''' </summary>
    Private Sub SetStockLevels(ByVal sItemID As String)
        Dim lCH As Long
        Dim lSC As Long
        Dim lSA As Long
        Dim lSUN As Long
        Dim lOnOrder As Long
        Dim lBal As Long
        Dim lSH As Long
        Dim lSHNew As Long
        Dim lSITCount As Short
        Dim myrs, rstSTK, rstLevels As ADODB.Recordset
        Dim sSQL As String = ""
        Dim sSQL2 As String = ""
        Dim lPONO As Long
        Dim lCount, myCount, mySITCount As Integer
        Dim myTran As Long
        Dim lSUTCount As Integer
        Dim myStockList As ListBox
        Dim myTypeCommand As OleDb.OleDbCommand
        Dim mySF As String
        Dim mySS As String

        myrs = New ADODB.Recordset
        rstSTK = New ADODB.Recordset
        lCount = 0
        myCount = 0
        mySITCount = 0
        lSUTCount = 0
        lSITCount = 0
        myStockList = New ListBox
        myTypeCommand = New OleDb.OleDbCommand
        mySF = "" : mySS = ""


        rstLevels = New ADODB.Recordset
        rstLevels.ActiveConnection = myDad.myConnection

        Dim myCommand As New OleDb.OleDbCommand

        myCommand.Connection = myDad.myOleConnection
        ' The transaction type id is read once, before the Try, and passed to every logTransaction
        ' call.
        myCommand.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'SO DELIVERY'"
        myTran = myCommand.ExecuteScalar

        Try

            ' Only a non-exploded detail row that has not yet been back-flushed is handled.
            sSQL = "SELECT * FROM s3ORDERDETAIL WHERE SYSID=" & sItemID & " AND ISNULL(sEXPLODED,'False')='False' AND ISNULL(sBFLUSH,'False')='False'"
            myrs.Open(sSQL, myDad.myConnection, 1, -1)
            If myrs.RecordCount > 0 Then
                myrs.MoveFirst()
                While myrs.EOF = False
                    ' Rows with no purchase order number (null or 0) are skipped.
                    If FixNullInt(myrs.Fields("sPONO").Value) <> 0 Then
                        myStockList.Items.Clear()
                        myStockList = GetMyParts(myrs.Fields("sITEM").Value, myDad)
                        For lSITCount = 0 To myStockList.Items.Count - 1
                            sSQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                            sSQL = sSQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                            sSQL = sSQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                            sSQL = sSQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                            sSQL = sSQL & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKDESCRIPTION.sSTOCKTYPE "
                            sSQL = sSQL & "FROM s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                            sSQL = sSQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                            sSQL = sSQL & "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID RIGHT OUTER JOIN "
                            sSQL = sSQL & "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
                            sSQL = sSQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                            ' Selects BOM lines whose parent is the current part, whose stock is
                            ' not made in, and whose costing matches the detail row's range.
                            sSQL = sSQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myStockList.Items(lSITCount).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                            sSQL = sSQL & "AND (s3STOCKRANGECOSTING.sRANGEID = " & myrs.Fields("sRANGE").Value.ToString & ")"
                            rstSTK.Open(sSQL, myDad.myConnection, 1, -1)

                            If rstSTK.RecordCount > 0 Then
                                mySF = GetText("sTYPECODE", "s3STOCKTYPES", "SYSID=" & rstSTK.Fields("sSTOCKTYPE").Value.ToString, myDad).ToString
                                ' The stock type code is taken from the first BOM row only. When
                                ' it is "2" or "3", every returned row is processed. Otherwise
                                ' none are.
                                If mySF = "2" Or mySF = "3" Then
                                    rstSTK.MoveFirst()
                                    While rstSTK.EOF = False
                                        ' Relies on the ActiveConnection set when rstLevels was
                                        ' created, since no connection is passed here.
                                        rstLevels.Open("SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & rstSTK.Fields("bSTOCKID").Value.ToString & " AND sRANGEID=" & myrs.Fields("sRANGE").Value.ToString)
                                        If rstLevels.EOF = False Then
                                            rstLevels.MoveFirst()
                                            ' The purchase reference is the collation ORDNO. If
                                            ' that is null or 0, it is the supplier reference from
                                            ' s3poMAIN.
                                            myCommand.CommandText = "SELECT ORDNO FROM s3POCOLLATION WHERE POID = " & myrs.Fields("sPONO").Value
                                            mySS = FixNullInt(myCommand.ExecuteScalar)
                                            If CDbl(mySS) = 0 Then
                                                myCommand.CommandText = "SELECT PSUPPREF FROM s3poMAIN WHERE pPONO = " & myrs.Fields("sPONO").Value
                                                mySS = FixNull(myCommand.ExecuteScalar)
                                            End If
                                            lPONO = FixNullInt(myrs.Fields("sQTY").Value)
                                            lCH = FixNullInt(rstLevels.Fields("SCURRENT").Value)
                                            lSA = FixNullInt(rstLevels.Fields("SALLOCATED").Value)
                                            lSC = FixNullInt(rstLevels.Fields("SONORDER").Value)
                                            lSH = FixNullInt(rstLevels.Fields("SUNALLOCATED").Value)
                                            ' The log values are taken before the update. For
                                            ' example, current 10 and quantity 3 give lBal 7.
                                            lBal = lCH - lPONO
                                            lOnOrder = lSC
                                            lSUN = lSA
                                            lSHNew = lSH
                                        End If
                                        rstLevels.Close()
                                        ' The decrement is done in SQL relative to the stored
                                        ' value, not from the values read above.
                                        sSQL2 = "UPDATE s3STOCKRANGELEVELS SET sCURRENT=sCURRENT - " & myrs.Fields("sQTY").Value.ToString & " WHERE sSTOCKID=" & rstSTK.Fields("bSTOCKID").Value.ToString & " AND sRANGEID=" & myrs.Fields("sRANGE").Value.ToString
                                        myTypeCommand.CommandText = sSQL2
                                        myTypeCommand.Connection = myDad.myOleConnection
                                        myTypeCommand.ExecuteScalar()

                                        ' Non-stock items also lose allocation. With allocated 5
                                        ' and quantity 3, lSUN becomes 2. For stock items, lSUN
                                        ' stays equal to lSA.
                                        If IsStockItem(rstSTK.Fields("bSTOCKID").Value.ToString, myrs.Fields("sRANGE").Value.ToString, myDad) = False Then
                                            sSQL2 = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=sALLOCATED - " & myrs.Fields("sQTY").Value.ToString & " WHERE sSTOCKID=" & rstSTK.Fields("bSTOCKID").Value.ToString & " AND sRANGEID=" & myrs.Fields("sRANGE").Value.ToString
                                            myTypeCommand.CommandText = sSQL2
                                            myTypeCommand.Connection = myDad.myOleConnection
                                            myTypeCommand.ExecuteScalar()
                                            lSUN = lSA - lPONO
                                        End If

                                        ' Logs the before and after figures for current,
                                        ' allocated, on-order and unallocated, plus the quantity
                                        ' and purchase reference.
                                        logTransaction(rstSTK.Fields("bSTOCKID").Value, myrs.Fields("sRANGE").Value, myTran, myDad, mySS, lCH, lBal, lSA, lSUN, lSC, lOnOrder, lSH, lSHNew, lPONO, "")
                                        rstSTK.MoveNext()
                                    End While

                                End If
                            End If
                            rstSTK.Close()

                        Next
                    End If
                    myrs.MoveNext()
                End While
            End If
            myrs.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error on Back Flush for Order.", "Error", False, False)
        Finally
            If rstLevels.State <> ObjectStateEnum.adStateClosed Then rstLevels.Close()
            If rstSTK.State <> ObjectStateEnum.adStateClosed Then rstSTK.Close()
            If myrs.State <> ObjectStateEnum.adStateClosed Then myrs.Close()
        End Try

    End Sub

#Region " Opts Panel "

#Region " Class Level Variables "
#End Region

#End Region

    ''' <summary>
    ''' Shows the pOpts colour key in a fixed modal dialog built on the fly. A Close button is
    ''' docked at the bottom.
    ''' </summary>
    Private Sub btnViewColKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewColKey.Click
        Dim myF As New DevExpress.XtraEditors.XtraForm
        Dim myB As New DevExpress.XtraEditors.SimpleButton
        myB.Text = "Close"
        myB.Dock = DockStyle.Bottom
        AddHandler myB.Click, AddressOf myCloseKeyBtn_Click
        myF.Width = 350
        myF.Height = 200
        myF.FormBorderStyle = FormBorderStyle.FixedDialog
        myF.MaximizeBox = False
        myF.MinimizeBox = False
        myF.ShowInTaskbar = False
        myF.StartPosition = FormStartPosition.CenterScreen
        pOpts.Dock = DockStyle.Fill
        ' pOpts is moved into the dialog. Adding a control to a new parent removes it from its old
        ' one.
        myF.Controls.Add(pOpts)
        pOpts.Visible = True
        myF.Controls.Add(myB)
        myF.ShowDialog()
        ' pOpts is removed before Dispose, because disposing a form also disposes the controls it
        ' still contains.
        myF.Controls.Remove(pOpts)
        myF.Dispose()
    End Sub

    ''' <summary>
    ''' The sender is the Close button, and its parent is the dialog. The call is late-bound, and
    ''' closing the dialog ends ShowDialog above.
    ''' </summary>
    Private Sub myCloseKeyBtn_Click(ByVal sender As Object, ByVal e As EventArgs)
        sender.parent.close()
    End Sub

End Class
