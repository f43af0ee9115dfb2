' Turns a grid row of a customer order into cutting requirements and keeps the stock-level
' counters in step. ExplodeOrder reads the order's product lines for one carcass colour and
' expands each product into its made-in parts, possibly swapping a part for a handed alternative.
' For each part it compares the line quantity with CheckAvail's free stock, writes any shortfall
' to s3ORDERBOM and passes both figures to UpdateStock. The Check* helpers and GetStockCOLOURID
' each read one s3STOCKLEVELS or s3STOCKCOLOURS row, and UpdateStock and RemoveStock read a
' counter through them and write back the adjusted value. The remaining handlers manage grid
' selection and the timed refresh of the lists.
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports dx = DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' AUTOMATIC CUTTING FUNCTIONS... (USED TO AUTO CALCULATE AMOUNT COLOUR ITEMS TO BE ADDED)
    '' FUNCTIONS FOR CheckAvail(), CheckOnOrder(), GetStockCOLOURID(), RemoveStock(), UpdateStock(),
    '' CheckAllocated(), CheckMultiorder(), ExplodeOrder()
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private Function CheckAvail(ByVal mySTOCKID As Long, ByVal myCOLORID As Long) As Short
        ' Returns free stock for a part in a colour as current minus allocated plus on order, read
        ' from the first s3STOCKLEVELS row reached through s3STOCKCOLOURS, whose SYSID is what the
        ' levels table stores as sCOLOURID. For example, current 10, allocated 4 and on order 2
        ' give 8. Rows whose sMAXLEVEL is 1 or less count as having nothing available.
        Dim RS As ADODB.Recordset
        Dim mySQL As String
        Dim tmp As Short
        Dim sCODE As String
        RS = New ADODB.Recordset
        tmp = 0
        sCODE = ""
        mySQL = "SELECT TOP 1 * FROM s3STOCKLEVELS INNER JOIN s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID=s3STOCKCOLOURS.SYSID where s3STOCKCOLOURS.sCOLOURID=" & myCOLORID.ToString & " AND s3STOCKLEVELS.sStockID=" & mySTOCKID.ToString
        RS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            ' No EOF test is made here, so a part with no stock-level row in this colour makes
            ' MoveFirst raise; the Catch then shows the message and 0 is returned.
            RS.MoveFirst()
            If RS.Fields("sMAXLEVEL").Value > 1 Then
                tmp = RS.Fields("sCURRENT").Value - RS.Fields("sallocated").Value + RS.Fields("sONORDER").Value
            Else
                tmp = 0
            End If
        Catch ex As Exception
            Try
                ' The part code is fetched only to identify the part in the message; a failure of
                ' that lookup is ignored so the message still appears.
                sCODE = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & mySTOCKID.ToString, myDad)
            Catch ey As Exception
            End Try
            MsgBox("Error in CheckAvail Procedure. " & sCODE)
        End Try
        RS.Close()
        Return tmp
    End Function

    ''' <summary>
    ''' Reads the on-order count from the same row CheckAvail uses; because EOF is tested first, a
    ''' missing row returns 0 without any message.
    ''' </summary>
    Private Function CheckOnOrder(ByVal mySTOCKID As Long, ByVal myCOLORID As Long) As Short
        Dim RS As ADODB.Recordset
        Dim mySQL As String
        Dim tmp As Short
        Dim sCODE As String
        RS = New ADODB.Recordset
        tmp = 0
        sCODE = ""
        mySQL = "SELECT TOP 1 * FROM s3STOCKLEVELS INNER JOIN s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID=s3STOCKCOLOURS.SYSID where s3STOCKCOLOURS.sCOLOURID=" & myCOLORID.ToString & " AND s3STOCKLEVELS.sStockID=" & mySTOCKID.ToString
        RS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            If Not RS.EOF Then
                RS.MoveFirst()
                tmp = RS.Fields("sONORDER").Value
            End If
        Catch ex As Exception
            Try
                sCODE = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & mySTOCKID.ToString, myDad)
            Catch ey As Exception
            End Try
            MsgBox("Error in CheckOnOrderProcedure. " & sCODE)
        End Try
        RS.Close()
        Return tmp
    End Function

    ''' <summary>
    ''' Explodes each unselected GVorders row whose Order No equals sOrder, and selected rows are
    ''' skipped. ExplodeOrder filters by the row's own CARCCODE, so each matching row adds the lines
    ''' for its carcass colour.
    ''' </summary>
    Private Sub CheckMultiOrder(ByVal sOrder As String)
        Dim I As Short
        For I = 0 To GVorders.RowCount - 1
            If GVorders.IsRowSelected(I) = False Then
                If GVorders.GetRowCellValue(I, "Order No") = sOrder Then
                    ExplodeOrder(I)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works in two passes: it first collects the stock ID, quantity, colour, order and range of
    ''' every qualifying part into lvTemp, then turns each collected part into a shortfall record
    ''' and stock-counter updates. Finally it marks the order as in batch and cut.
    ''' </summary>
    Private Sub ExplodeOrder(ByVal rowNo As Short)
        Dim sOrder As String
        Dim RS2 As ADODB.Recordset
        Dim RS3 As ADODB.Recordset
        Dim mySQL As String
        Dim sNewSQL As String
        Dim mySQLa As String
        ' lvTemp is shared scratch space, so it is emptied first; otherwise the second pass would
        ' reprocess parts from an earlier call.
        lvTemp.Items.Clear()
        sOrder = ""
        Dim lb As New ListBox
        Dim I As Short
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        sOrder = GVorders.GetRowCellValue(rowNo, "Order No").ToString
        RS2 = New ADODB.Recordset
        RS3 = New ADODB.Recordset

        mySQL = ""
        ' Selects this order's product-type detail lines in the row's carcass colour. ISNULL turns
        ' missing decor end and handing values into 0, so the swap test below can compare DECEND
        ' against 0.
        mySQL = "SELECT s3ORDERDETAIL.sCARCASS AS COLOR, s3ORDERDETAIL.sQTY, s3ORDERDETAIL.sORDERID, " & _
      "s3ORDERDETAIL.sRANGE, s3ORDERDETAIL.sITEM, ISNULL(s3ORDERDETAIL.sDECOREND,0) AS DECEND, ISNULL(s3ORDERDETAIL.sDECORHAND,0) AS DECHAND FROM s3STOCKTYPES RIGHT OUTER JOIN " & _
      "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN " & _
      "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM WHERE ( " & _
      SQLtypes1("PRODUCT", False) & _
      "AND sORDERID=?) AND (s3ORDERDETAIL.sCARCASS = ?) "
        Dim sCarcass As String = GVorders.GetRowCellValue(rowNo, "CARCCODE").ToString
        Dim detailCmd As New ADODB.Command
        detailCmd.ActiveConnection = myDad.myConnection
        detailCmd.CommandText = mySQL
        ' Parameter sizes are at least 1, so an empty order number or carcass code still produces
        ' a valid variable-length parameter.
        detailCmd.Parameters.Append(detailCmd.CreateParameter("sORDERID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, sOrder.Length), sOrder))
        detailCmd.Parameters.Append(detailCmd.CreateParameter("sCARCASS", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, sCarcass.Length), sCarcass))
        RS2.Open(detailCmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If RS2.RecordCount > 0 Then
            RS2.MoveFirst()
            Dim swapSTOCKSYSID As Long
            Dim swap As Boolean
            Dim handSYSID As Long
            Dim handCODE As String
            Dim handCODEo As String
            While Not RS2.EOF
                ' Each item of the returned list is used below as a child stock ID of the line's
                ' product.
                lb = s3GBCode.GetMyParts(RS2.Fields("sITEM").Value, myDad)
                For I = 0 To lb.Items.Count - 1
                    mySQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKTYPES.sTYPECODE, s3STOCKTYPES.sTYPEDESC FROM s3STOCKDESCRIPTION LEFT OUTER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID WHERE "
                    mySQLa = SQLtypes1("PART", False)
                    ' When SQLtypes1 gives no PART filter, no type condition is added and only the
                    ' made-in test restricts the part.
                    If mySQLa = "" Then
                    Else
                        mySQL = mySQL & mySQLa & " AND "
                    End If
                    mySQL = mySQL & " (s3STOCKDESCRIPTION.sSTOCKID =" & lb.Items(I).ToString & ") AND s3STOCKDESCRIPTION.sMADEIN=1"
                    RS3.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    ' Only parts that pass the type and made-in filters are collected; the others
                    ' are dropped without a message.
                    If RS3.RecordCount > 0 Then
                        ' The part keeps its own ID unless the swap chain below replaces it.
                        Dim stockID As String = lb.Items(I).ToString
                        swapSTOCKSYSID = 0
                        handSYSID = 0
                        handCODE = ""
                        handCODEo = ""
                        Try
                            ' A swap needs every one of these in turn: a decor end on the line,
                            ' that decor end flagged bSWAPTYPE, the bill-of-materials row for this
                            ' product and part flagged bSWAPITEM, and a non-zero bSWAPSTOCKID on
                            ' that row.
                            If RS2.Fields("DECEND").Value <> 0 Then
                                If s3GBCode.GetBool("bSWAPTYPE", "s3ORDERDECOREND", "SYSID=" & RS2.Fields("DECEND").Value.ToString, myDad) Then
                                    swap = s3GBCode.GetBool("bSWAPITEM", "s3BILLOFMATERIALS", "bSTOCKID=" & RS2.Fields("sITEM").Value.ToString & " AND bCHILD=" & lb.Items(I).ToString, myDad)
                                    If swap Then
                                        swapSTOCKSYSID = s3GBCode.GetID("bSWAPSTOCKID", "s3BILLOFMATERIALS", "bSTOCKID=" & RS2.Fields("sITEM").Value.ToString & " AND bCHILD=" & lb.Items(I).ToString, myDad)
                                        If swapSTOCKSYSID <> 0 Then
                                            handSYSID = s3GBCode.GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID=" & RS2.Fields("sITEM").Value.ToString & " AND bCHILD=" & lb.Items(I).ToString, myDad)
                                            handCODE = s3GBCode.GetText("hCODE", "s3ORDERHANDING", "SYSID=" & handSYSID.ToString, myDad)
                                            handCODEo = s3GBCode.GetText("dCODE", "s3ORDERDECORENDHAND", "SYSID=" & RS2.Fields("DECHAND").Value.ToString, myDad)
                                            ' If the row's handing code equals the line's decor
                                            ' end handing code (both "L", say), the swap stock is
                                            ' used directly.
                                            If handCODE = handCODEo Then
                                                stockID = swapSTOCKSYSID.ToString
                                            Else
                                                ' When the handings differ, the swap still happens
                                                ' if the line's decor end handing is flagged
                                                ' bADDALL.
                                                swap = s3GBCode.GetBool("bADDALL", "s3ORDERDECORENDHAND", "dCODE='" & handCODEo.Replace("'", "''") & "'", myDad)
                                                If swap Then
                                                    stockID = swapSTOCKSYSID.ToString
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            ' After a lookup error the part keeps whatever ID was set so far and
                            ' is still collected.
                            s3GBCode.cMsgBoxOK("Ok", "Error checking for swappable item.", "Error", False, False)
                        End Try
                        ' Columns are 0 stock ID, 1 line quantity, 2 carcass colour, 3 order ID
                        ' and 4 range. The quantity is the order line's quantity as it stands.
                        Dim Mylv As New ListViewItem(stockID)
                        Mylv.SubItems.Add(s3GBCode.FixNullInt(RS2.Fields("sQTY").Value))
                        Mylv.SubItems.Add(RS2.Fields("COLOR").Value)
                        Mylv.SubItems.Add(RS2.Fields("sORDERID").Value)
                        Mylv.SubItems.Add(RS2.Fields("sRANGE").Value)
                        lvTemp.Items.AddRange(New ListViewItem() {Mylv})
                    End If
                    RS3.Close()
                Next I
                RS2.MoveNext()
            End While
        End If
        For I = 0 To lvTemp.Items.Count - 1
            Dim curQTY As Short
            curQTY = 0
            Dim neworder As Short
            neworder = 0
            Dim newstock As String
            Dim rangeid As String
            Dim orderid As String
            Dim qty As Integer
            Dim sRANGE As String
            newstock = lvTemp.Items(I).SubItems(0).Text
            qty = CType(lvTemp.Items(I).SubItems(1).Text, Integer)
            ' Despite its name, rangeid holds the carcass colour from column 2, and the range
            ' itself is in sRANGE from column 4.
            rangeid = lvTemp.Items(I).SubItems(2).Text
            orderid = lvTemp.Items(I).SubItems(3).Text
            sRANGE = lvTemp.Items(I).SubItems(4).Text
            curQTY = CheckAvail(CType(newstock, Long), CType(rangeid, Long))
            ' The shortfall is the line quantity minus free stock. For example, qty 5 with 3
            ' available gives 2; with 7 available it gives -2, and nothing is inserted.
            neworder = qty - curQTY
            If neworder > 0 Then
                ' Only the shortfall is recorded; COLORID takes the carcass colour and RANGEID
                ' takes the range.
                mySQL = "INSERT INTO s3ORDERBOM (COLORID,PARTID,QTY,ORDERID,RANGEID) VALUES (?,?,?,?,?)"
                cmd.CommandText = mySQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("COLORID", rangeid)
                cmd.Parameters.AddWithValue("PARTID", newstock)
                cmd.Parameters.AddWithValue("QTY", neworder)
                cmd.Parameters.AddWithValue("ORDERID", orderid)
                cmd.Parameters.AddWithValue("RANGEID", sRANGE)
                cmd.ExecuteScalar()
            End If
            ' UpdateStock adds the shortfall to on-order only when it is positive, but always adds
            ' the full line quantity to allocated. In the example, on-order rises by 2 and
            ' allocated by 5.
            UpdateStock(neworder, qty, CType(newstock, Long), CType(rangeid, Long))
        Next I
        ' RS2 is closed only after the second pass, which no longer reads it.
        RS2.Close()
        ' The progress update runs even when no parts were collected; a failure is reported but
        ' does not stop the cut flag below.
        sNewSQL = "UPDATE s3ORDERS SET ORDPROGRESS=" & s3GBCode.cnstBATCH & " WHERE SYSID=?"
        cmd.CommandText = sNewSQL
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("SYSID", sOrder)
        Try
            cmd.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error setting Progress of Order SO" & sOrder & " to 'IN BATCH'. Please check.", "Error", False, False)
        End Try
        ' Sets the cut flag in a separate statement with its own error message, so either update
        ' can fail alone.
        sNewSQL = "UPDATE s3ORDERS SET ORDCUT='True' WHERE SYSID=?"
        cmd.CommandText = sNewSQL
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("SYSID", sOrder)
        Try
            cmd.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error setting Order Flag to CUT for " & sOrder & ". Please check.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the allocated count from the same row as CheckAvail; returns 0 when no row matches.
    ''' </summary>
    Private Function CheckAllocated(ByVal mySTOCKID As Long, ByVal myCOLORID As Long) As Short
        Dim RS As ADODB.Recordset
        Dim mySQL As String
        Dim tmp As Short
        Dim sCODE As String
        RS = New ADODB.Recordset
        tmp = 0
        sCODE = ""
        mySQL = "SELECT TOP 1 * FROM s3STOCKLEVELS INNER JOIN s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID=s3STOCKCOLOURS.SYSID where s3STOCKCOLOURS.sCOLOURID=" & myCOLORID.ToString & " AND s3STOCKLEVELS.sStockID=" & mySTOCKID.ToString
        RS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            If Not RS.EOF Then
                RS.MoveFirst()
                tmp = RS.Fields("sAllocated").Value
            End If
        Catch ex As Exception
            Try
                sCODE = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & mySTOCKID.ToString, myDad)
            Catch ey As Exception
            End Try
            MsgBox("Error in CheckAllocatedProcedure. " & sCODE)
        End Try
        RS.Close()
        Return tmp
    End Function

    ''' <summary>
    ''' Translates a stock ID and colour into the s3STOCKCOLOURS SYSID, which is the value
    ''' s3STOCKLEVELS stores in sCOLOURID. It returns 0 when no pairing exists.
    ''' </summary>
    Private Function GetStockCOLOURID(ByVal mySTOCKID As Long, ByVal myCOLORID As Long) As Long
        Dim RS As ADODB.Recordset
        Dim mySQL As String
        Dim tmp As Long
        Dim sCODE As String
        RS = New ADODB.Recordset
        tmp = 0
        sCODE = ""
        mySQL = "SELECT SYSID FROM s3STOCKCOLOURS where sCOLOURID=" & myCOLORID.ToString & " AND sStockID=" & mySTOCKID.ToString
        RS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            If Not RS.EOF Then
                RS.MoveFirst()
                tmp = RS.Fields("SYSID").Value
            End If
        Catch ex As Exception
            Try
                sCODE = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & mySTOCKID.ToString, myDad)
            Catch ey As Exception
            End Try
            MsgBox("Error in GETSTOCKCOLOURID. " & sCODE)
        End Try
        RS.Close()
        Return tmp
    End Function

    ''' <summary>
    ''' Each positive amount is read as the current counter, added to it and written back as a
    ''' literal value; a zero or negative amount leaves that counter alone. Execution errors are
    ''' swallowed without a message.
    ''' </summary>
    Private Sub UpdateStock(ByVal onorder As Short, ByVal allocated As Short, ByVal StockID As Long, ByVal colourID As Long)
        Dim newONORDER As Short
        Dim newALLOCATED As Short
        Dim Cmd As OleDb.OleDbCommand
        Dim mySQL As String
        If onorder > 0 Then
            Dim curONORDER As Integer
            curONORDER = CheckOnOrder(StockID, colourID)
            newONORDER = curONORDER + onorder
            Cmd = New OleDb.OleDbCommand
            ' The WHERE clause needs the s3STOCKCOLOURS SYSID rather than the raw colour ID. When
            ' GetStockCOLOURID returns 0, the update may match no row.
            mySQL = "UPDATE s3STOCKLEVELS SET sONORDER=" & newONORDER.ToString & " where sCOLOURID=" & GetStockCOLOURID(StockID, colourID).ToString & " AND sStockID=" & StockID.ToString
            Cmd.Connection = myDad.myOleConnection
            Cmd.CommandText = mySQL
            Try
                Cmd.ExecuteScalar()
            Catch ex As Exception
            End Try
        End If
        If allocated > 0 Then
            Dim curALLOCATED As Integer
            curALLOCATED = CheckAllocated(StockID, colourID)
            newALLOCATED = curALLOCATED + allocated
            Cmd = New OleDb.OleDbCommand
            mySQL = "UPDATE s3STOCKLEVELS SET sALLOCATED=" & newALLOCATED.ToString & " where sCOLOURID=" & GetStockCOLOURID(StockID, colourID).ToString & " AND sStockID=" & StockID.ToString
            Cmd.Connection = myDad.myOleConnection
            Cmd.CommandText = mySQL
            Try
                Cmd.ExecuteScalar()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors UpdateStock with subtraction. For example, removing on-order 2 from a current 5
    ''' writes 3.
    ''' </summary>
    Private Sub RemoveStock(ByVal onorder As Short, ByVal allocated As Short, ByVal StockID As Long, ByVal colourID As Long)
        Dim newONORDER As Short
        Dim newALLOCATED As Short
        Dim Cmd As OleDb.OleDbCommand
        Dim mySQL As String
        If onorder > 0 Then
            Dim curONORDER As Integer
            curONORDER = CheckOnOrder(StockID, colourID)
            newONORDER = curONORDER - onorder
            Cmd = New OleDb.OleDbCommand
            mySQL = "UPDATE s3STOCKLEVELS SET sONORDER=" & newONORDER.ToString & " where sCOLOURID=" & GetStockCOLOURID(StockID, colourID).ToString & " AND sStockID=" & StockID.ToString
            Cmd.Connection = myDad.myOleConnection
            Cmd.CommandText = mySQL
            Try
                Cmd.ExecuteScalar()
            Catch ex As Exception
            End Try
        End If
        If allocated > 0 Then
            Dim curALLOCATED As Integer
            curALLOCATED = CheckAllocated(StockID, colourID)
            newALLOCATED = curALLOCATED - allocated
            Cmd = New OleDb.OleDbCommand
            mySQL = "UPDATE s3STOCKLEVELS SET sALLOCATED=" & newALLOCATED.ToString & " where sCOLOURID=" & GetStockCOLOURID(StockID, colourID).ToString & " AND sStockID=" & StockID.ToString
            Cmd.Connection = myDad.myOleConnection
            Cmd.CommandText = mySQL
            Try
                Cmd.ExecuteScalar()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        GVorders.SelectAll()
    End Sub

    Private Sub DeselectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselectAllToolStripMenuItem.Click
        GVorders.ClearSelection()
    End Sub

    ''' <summary>
    ''' Flips each row's selection one row at a time, because the grid's SelectAll and
    ''' ClearSelection cannot invert.
    ''' </summary>
    Private Sub InvertSelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertSelectionToolStripMenuItem.Click
        Dim I As Short
        I = 0
        For I = 0 To GVorders.RowCount - 1
            If GVorders.IsRowSelected(I) Then
                GVorders.UnselectRow(I)
            Else
                GVorders.SelectRow(I)
            End If
        Next
    End Sub

    ''' <summary>
    ''' While cbhold is unchecked, each tick refreshes the extra colour slots first and then the
    ''' process, cut and missing lists; checking cbhold pauses all four.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not cbhold.Checked Then
            GetExtraColourSlots()
            RefreshList()
            RefreshCutList()
            RefreshMissingList()
        End If

    End Sub

End Class
