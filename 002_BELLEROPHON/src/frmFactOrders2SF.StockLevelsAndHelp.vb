' Back-flushes stock for delivered order lines, prints factory orders through a Crystal report,
' and attaches hover help to the form's controls. SetStockLevels walks an order's detail lines,
' expands each qualifying line into its parts and their BOM children that are not made-in, lowers
' the range stock levels, and logs each change. printAll_Click loads the factory order report once
' and passes it to printOrderFnc for each listed order; printOrderFnc filters the report, prints
' it and releases its viewer. On load, ItterateControls hooks DoHelp to every nested control, so
' hovering opens help keyed by the form name and the control name.
Imports ADODB
Imports s3GBLL.s3GBCode
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    ''The includes wehther they can multitick
    Private Structure ITEMTICKED
        Friend TICKED As Boolean
    End Structure

    ''' <summary>
    ''' sItemSQL is pasted straight after the order filter, so it must be empty or begin with AND.
    ''' The levels are changed directly by SQL for each BOM child row, and a transaction is logged
    ''' only where a levels row was found.
    ''' </summary>
    Private Sub SetStockLevels(ByVal myOrdNo As String, ByVal sItemSQL As String)

        Dim sSQL As String = ""
        Dim sUpdateRangeSQL As String = ""
        Dim rsGetRanges As New Recordset
        Dim rsGetCONLYBOM As New Recordset
        Dim lOrigCurrent As Long
        Dim lCurrent As Long
        Dim lOrigAlloc As Long
        Dim lNewAlloc As Long
        Dim lOrigOnOrder As Long
        Dim lNewOnOrder As Long
        Dim lOrigUnAlloc As Long
        Dim lNewUnAlloc As Long
        Dim lRangeID As Long
        Dim I As Short = 0
        Dim SERVICERECORD As New ListBox
        Dim Del_CmdUpdate As New OleDb.OleDbCommand
        Dim myFormEl As frmBellerophon
        myFormEl = myDad
        Dim STYPE As String = ""
        Dim bHasLevel As Boolean

        Dim rsTmp As New Recordset
        rsTmp.ActiveConnection = myDad.myConnection

        Dim myOLECmd As New OleDb.OleDbCommand
        myOLECmd.Connection = myDad.myOleConnection
        myOLECmd.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE " & _
                               "FROM AGSTOCKTRANSACTIONTYPE " & _
                               "WHERE SDESC = 'SO DELIVERY'"

        ' This is read before the Try, so a failing lookup reaches the caller instead of the
        ' back-flush message. CLng turns a Nothing result into 0.
        Dim lTranType As Long = CLng(myOLECmd.ExecuteScalar)


        Try


            ' Exploded and already back-flushed lines are left out, so a line flushed earlier is
            ' not deducted twice.
            sSQL = "SELECT * FROM s3ORDERDETAIL WHERE sORDERID=" & myOrdNo & " " & sItemSQL & " AND ISNULL(sEXPLODED,'False')='False' AND ISNULL(sBFLUSH,'False')='False'"

            rsGetRanges.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsGetRanges.RecordCount > 0 Then
                rsGetRanges.MoveFirst()

                Do While Not rsGetRanges.EOF
                    ' Only lines with a nonzero sPONO are expanded.
                    If FixNullInt(rsGetRanges.Fields("sPONO").Value) <> 0 Then
                        SERVICERECORD.Items.Clear()
                        ' Each entry in the returned list is used below as the bSTOCKID of a BOM
                        ' query.
                        SERVICERECORD = GetMyParts(rsGetRanges.Fields("sITEM").Value, myDad)
                        For I = 0 To SERVICERECORD.Items.Count - 1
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
                            ' Keeps children that are not made-in and whose costing row belongs to
                            ' the line's range. The joins are right outer, so the range filter
                            ' also drops children with no costing row.
                            sSQL = sSQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & SERVICERECORD.Items.Item(I).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                            sSQL = sSQL & "AND (s3STOCKRANGECOSTING.sRANGEID = " & rsGetRanges.Fields("sRANGE").Value.ToString & ")"

                            rsGetCONLYBOM.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                            If rsGetCONLYBOM.RecordCount > 0 Then
                                'POSSIBLE SOC ITEM
                                STYPE = GetText("sTYPECODE", "s3STOCKTYPES", "SYSID=" & rsGetCONLYBOM.Fields("sSTOCKTYPE").Value.ToString, myDad).ToString
                                If STYPE = "2" Or STYPE = "3" Then
                                    rsGetCONLYBOM.MoveFirst()
                                    Do While Not rsGetCONLYBOM.EOF
                                        ' The levels row is keyed on the row's bSTOCKID, which the
                                        ' WHERE ties to the current part, together with the line's
                                        ' range.
                                        sSQL = "SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & rsGetCONLYBOM.Fields("bSTOCKID").Value.ToString & " AND sRANGEID=" & rsGetRanges.Fields("sRANGE").Value.ToString
                                        rsTmp.Open(sSQL)
                                        bHasLevel = Not rsTmp.EOF

                                        If rsTmp.EOF = False Then
                                            rsTmp.MoveFirst()
                                            ' lRangeID holds the line quantity. With SCURRENT 10
                                            ' and sQTY 3, lCurrent becomes 7. The other new values
                                            ' start equal to the old ones.
                                            lRangeID = FixNullInt(rsGetRanges.Fields("sQTY").Value)
                                            lOrigCurrent = FixNullInt(rsTmp.Fields("SCURRENT").Value)
                                            lCurrent = lOrigCurrent - lRangeID
                                            lOrigAlloc = FixNullInt(rsTmp.Fields("SALLOCATED").Value)
                                            lNewAlloc = lOrigAlloc
                                            lOrigOnOrder = FixNullInt(rsTmp.Fields("SONORDER").Value)
                                            lNewOnOrder = lOrigOnOrder
                                            lOrigUnAlloc = FixNullInt(rsTmp.Fields("SUNALLOCATED").Value)
                                            lNewUnAlloc = lOrigUnAlloc
                                        End If
                                        rsTmp.Close()

                                        ' This runs whether or not a levels row was found. With no
                                        ' row, the UPDATE changes nothing.
                                        sUpdateRangeSQL = "UPDATE s3STOCKRANGELEVELS SET sCURRENT=sCURRENT - " & rsGetRanges.Fields("sQTY").Value.ToString & " WHERE sSTOCKID=" & rsGetCONLYBOM.Fields("bSTOCKID").Value.ToString & " AND sRANGEID=" & rsGetRanges.Fields("sRANGE").Value.ToString
                                        Del_CmdUpdate.CommandText = (sUpdateRangeSQL)
                                        Del_CmdUpdate.Connection = myFormEl.myOleConnection
                                        Del_CmdUpdate.ExecuteScalar()
                                        'END OF CURRENT

                                        If Not IsStockItem(rsGetCONLYBOM.Fields("bSTOCKID").Value.ToString, rsGetRanges.Fields("sRANGE").Value.ToString, myDad) Then
                                            'ALLOCATED
                                            sUpdateRangeSQL = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=sALLOCATED - " & rsGetRanges.Fields("sQTY").Value.ToString & " WHERE sSTOCKID=" & rsGetCONLYBOM.Fields("bSTOCKID").Value.ToString & " AND sRANGEID=" & rsGetRanges.Fields("sRANGE").Value.ToString
                                            Del_CmdUpdate.CommandText = (sUpdateRangeSQL)
                                            Del_CmdUpdate.Connection = myFormEl.myOleConnection
                                            Del_CmdUpdate.ExecuteScalar()
                                            ' Only non-stock items also lose allocation. With
                                            ' SALLOCATED 5 and a quantity of 3, the logged new
                                            ' value is 2.
                                            lNewAlloc = lOrigAlloc - lRangeID
                                        End If

                                        ' The log records before and after values for current,
                                        ' allocated, on-order and unallocated, plus the quantity.
                                        ' It is skipped without a levels row, because the old
                                        ' values would be stale.
                                        If bHasLevel Then
                                            logTransaction(rsGetCONLYBOM.Fields("bSTOCKID").Value, rsGetRanges.Fields("sRANGE").Value, lTranType, myDad, myOrderNo.ToString, lOrigCurrent, lCurrent, lOrigAlloc, lNewAlloc, lOrigOnOrder, lNewOnOrder, lOrigUnAlloc, lNewUnAlloc, lRangeID, "")
                                        End If

                                        rsGetCONLYBOM.MoveNext()
                                    Loop
                                End If
                            End If
                            ' The same recordset is reopened for each part, so it must be closed
                            ' at the end of each pass.
                            rsGetCONLYBOM.Close()
                        Next
                    End If
                    rsGetRanges.MoveNext()
                Loop
            End If
            rsGetRanges.Close()
        Catch ex As Exception
            ' A failure stops the remaining lines. Updates already executed stay in the database.
            cMsgBoxOK("Ok", "Error on Back Flush for Order.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' On success the function returns Nothing, which compares equal to "" in VB. On failure it
    ''' returns the error text. The caller relies on this to detect failures.
    ''' </summary>
    Public Function printOrderFnc(ByVal myOrderNo As Long, ByVal crReportDocument As ReportDocument) As String
        Dim frmCRView As New frmCRView

        Try

            ' An empty setting leaves the report's own printer in place.
            If cnstDOCPRINTER <> "" Then
                crReportDocument.PrintOptions.PrinterName = cnstDOCPRINTER
            End If

            frmCRView.crRPT.ReportSource = crReportDocument
            frmCRView.crRPT.Zoom(1)
            Dim gridSF As String
            ' Restricts the report to this order, its invoice address and details that are not
            ' exploded. Null sEXPLODED counts as not exploded.
            gridSF = "{s3ORDERS.SYSID} = " + myOrderNo.ToString + " AND {s3CUSTOMERADDRESSES.INVOICE} = 'Y'" _
                    + " and (isnull({s3ORDERDETAIL.sEXPLODED}) or {s3ORDERDETAIL.sEXPLODED}=false)"

            frmCRView.crRPT.SelectionFormula = gridSF
            frmCRView.crRPT.RefreshReport()
            ' One collated copy. Start and end pages of 0 print every page.
            crReportDocument.PrintToPrinter(1, True, 0, 0)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Printing the Factory Order.", "Error", False, False)
            printOrderFnc = "There was an Error Printing the Factory Order."
        Finally
            ' The viewer is released on every call, so the same ReportDocument can be reused for
            ' the next order.
            frmCRView.crRPT.ReportSource = Nothing
            frmCRView.Dispose()
        End Try
        ' This runs after the Finally, on success and on failure.
        btnPrintFactOrd.Enabled = True
    End Function

    Private Sub printAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles printAll.Click
        Dim i As Integer
        Dim orderID As String
        Dim crReportDocument As ReportDocument
        Dim actOrderID As String
        Dim lOrderID As Long
        Dim bFailed As Boolean = False

        Dim iCount As Integer = lviewFactOrders.Items.Count
        i = 0

        If iCount = 0 Then
            cMsgBoxOK("Ok", "There are no Order in the List to Print.", "No Orders", False, False)
            Exit Sub
        End If
        If cMsgBox("Yes", "No", "Are you sure you want to print the Factory Orders for all orders in the List?", "Confirm Print", False, False) = 1 Then
            ' The report is loaded once and shared across all orders in the loop.
            crReportDocument = GetReport("FACTORYORDER", myDad)
            For i = 0 To iCount - 1
                orderID = lviewFactOrders.Items(i).SubItems(0).Text
                ' The first two characters of column 0 are dropped, so a text such as SO1234 gives
                ' 1234. A non-numeric remainder throws at the conversion, and this handler does
                ' not catch it.
                actOrderID = orderID.Remove(0, 2)
                lOrderID = Convert.ToInt64(actOrderID)
                ' A failed order already shows its own message. bFailed only suppresses the final
                ' success message.
                If printOrderFnc(lOrderID, crReportDocument) <> "" Then bFailed = True
            Next
            If Not bFailed Then cMsgBoxOK("Ok", "The Orders were Printed.", "Success", False, False)

        End If

    End Sub

    Private Sub cancelmenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cancelmenu.Click
    End Sub


    ''' <summary>
    ''' Wired to MouseHover by ItterateControls rather than through Handles.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strtext As String
        'this will enter a Try-Catch for all controls without text properties
        Try
            ' Late-bound. A control without a Text property throws here and falls back to Help.
            strtext = sender.text
        Catch ex As Exception
            strtext = "Help"
        End Try
        If strtext = "" Then
            strtext = "Help"
        End If
        ' Help is keyed by the form name and the hovered control's name, with the text used as the
        ' caption.
        ShowHelp(Me.Name, sender.Name, myDad, strtext, Nothing)
    End Sub


    ''' <summary>
    ''' Recurses depth-first, so every control at any depth receives the handler. Calling this again
    ''' would attach DoHelp a second time, and each hover would then run it twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim cont As System.Windows.Forms.Control
        For Each cont In ParentCont.Controls
            If cont.Controls.Count > 0 Then
                ItterateControls(cont)
            End If
            Try
                AddHandler cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs once per load, so each control gets exactly one hover handler.
        ItterateControls(Me)
    End Sub


End Class
