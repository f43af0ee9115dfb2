' Handles the goods-in screen's work of showing a received-goods report, receiving quantities
' against purchase order lines, printing stock labels and moving stock levels. Picking a dispatch
' note fills the update fields and switches tabs, which loads that note's lines into lvUpdate;
' picking a line fills the edit boxes, and btUpdate_Click then drives the chain of steps. That
' chain is: record the received quantity, optionally print labels, set the line status, adjust
' stock, stamp the line, close the order once every line is received, and reload the list.
' GBpoLineID is set before printing because the label page handler reads it. ADO recordsets are
' used for reads and OleDb commands for writes, both through connections held by myDad.
Imports System.ComponentModel
Imports ADODB
Imports System.data.OleDb
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports System.Drawing.Printing

Partial Public Class frmGoodsIn
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every tab change of tcGoodsIn and only acts when the selected note tab or the update
    ''' tab is chosen; on a refusal it sends the user back to tpDispatchNotes.
    ''' </summary>
    Private Sub tcGoodsIn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcGoodsIn.SelectedIndexChanged
        If tcGoodsIn.SelectedTab Is tpSelectedNote Then
            ' Users in the PURCHASE LEDGER or ACCOUNTS departments are refused here, while every
            ' other department must first pass CheckFields.
            If myDad.UserDept <> "PURCHASE LEDGER" And myDad.UserDept <> "ACCOUNTS" Then
                If Not CheckFields() Then
                    cMsgBoxOK("Ok", "Please fill in required data", "Cannot View GRN", True, True)
                    tcGoodsIn.SelectedTab = tpDispatchNotes
                Else
                    If Not isViewGRN(tbDispatch.Text) Then
                        'Ok lets view the CR report
                        Try
                            Dim crvReport As New CrystalReportViewer
                            crvReport.DisplayToolbar = True
                            crvReport.DisplayGroupTree = False
                            crvReport.ShowCloseButton = False
                            crvReport.ShowGroupTreeButton = False
                            crvReport.ShowRefreshButton = False
                            crvReport.ShowExportButton = False
                            crvReport.ShowCloseButton = False


                            ' The report receives the dispatch note's system id as its single
                            ' @WHERECLAUSE value.
                            Dim crParam As New ParameterField
                            Dim crParams As New ParameterFields
                            Dim crParam2 As New ParameterDiscreteValue

                            crParam.Name = "@WHERECLAUSE"
                            crParam2.Value = tbDISPNOTESYSID.Text
                            crParam.CurrentValues.Add(crParam2)
                            crParams.Add(crParam)
                            crvReport.ParameterFieldInfo = crParams

                            Dim myReport As ReportDocument = GetReport("GRN1", myDad)


                            myReport.Refresh()

                            crvReport.ReportSource = myReport

                            crvReport.Dock = DockStyle.Fill

                            crvReport.Zoom(2)

                            Dim myTP As New TabPage

                            ' The tab is titled with the dispatch number so that getTabIndex can
                            ' find it again by that same text.
                            myTP.Text = tbDispatch.Text
                            myTP.Controls.Add(crvReport)
                            tcNotes.TabPages.Add(myTP)
                        Catch ex As Exception
                            cMsgBoxOK("OK", "Error on report retrieve", "Error IN CR", True, True)
                            tcGoodsIN.SelectedTab = tpDispatchNotes
                        End Try

                    End If
                    tcNotes.SelectedIndex = getTabIndex(tbDispatch.Text)
                End If
            Else
                tcGoodsIn.SelectedTab = tpDispatchNotes
                cMsgBoxOK("Ok", "You no longer have Access to Print GRN's. Contact your Manager for further information.", "Access Denied", False, False)

            End If
        End If

        ' The update tab needs a GRN id, which the TextChanged handler of tbDISPNOTESYSID copies
        ' in; without one, the user returns to the note list before any query runs.
        If tcGoodsIn.SelectedTab Is tpUpdate Then
            If tbGRNID.Text = "" Then
                cMsgBoxOK("Ok", "Please select a valid note", "Cannot update GRN", True, True)
                tcGoodsIn.SelectedTab = tpDispatchNotes
            Exit Sub
            End If
            updateLineList()
        End If

    End Sub

    ''' <summary>
    ''' A double click on tcNotes disposes whichever report tab is selected, which removes it from
    ''' the control and lets the next view of that note build a fresh one.
    ''' </summary>
    Private Sub tcNotes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcNotes.DoubleClick
        tcNotes.SelectedTab.Dispose()

    End Sub
    ''' <summary>
    ''' Reloads lvUpdate from s3GETGRN for the GRN in tbGRNID; when chOutstanding is ticked, only
    ''' lines with more ordered than received are shown. Subitem order matters, because
    ''' lvUpdate_SelectedIndexChanged and CheckAll read the items by position (0 order, 1 supplier
    ''' code, 2 description, 3 quantity, 4 received, 5 line id).
    ''' </summary>
    Private Sub updateLineList()
        Dim myRec As New Recordset
        myRec.ActiveConnection = myDad.myConnection
        myRec = OpenQuery("EXEC s3GETGRN ?", tbGRNID.Text)
        Dim lvi As ListViewItem
        Try
            ' The list is cleared first. On an empty result MoveFirst then fails and the error
            ' message shows.
            lvUpdate.Items.Clear()
            myRec.MoveFirst()
            Do While Not myRec.EOF
                If chOutstanding.Checked Then
                    ' With the outstanding filter, a line ordered at 10 with 10 received is
                    ' hidden, while one with 7 received stays.
                    If myRec.Fields("Quantity").Value > myRec.Fields("QuantityRec").Value Then
                        lvi = New ListViewItem(myRec.Fields("Purchase Order").Value.ToString)
                        lvi.SubItems.Add(myRec.Fields("Supplier Code").Value.ToString)
                        lvi.SubItems.Add(myRec.Fields("Description").Value.ToString)
                        lvi.SubItems.Add(myRec.Fields("Quantity").Value.ToString)
                        lvi.SubItems.Add(myRec.Fields("QuantityRec").Value.ToString)
                        ' Drops the first and last characters of POLINEID, so a seven-character
                        ' value keeps its middle five; this trimmed text is the line id used by
                        ' every later update.
                        lvi.SubItems.Add(Mid(myRec.Fields("POLINEID").Value.ToString, 2, myRec.Fields("POLINEID").Value.ToString.Length - 2))
                        lvi.SubItems.Add(myRec.Fields("SONO").Value.ToString)
                        lvi.SubItems.Add(myRec.Fields("LUPDBY").Value.ToString)
                        lvi.SubItems.Add(myRec.Fields("LUPD").Value.ToString)

                        lvUpdate.Items.Add(lvi)
                    End If
                Else

                    lvi = New ListViewItem(myRec.Fields("Purchase Order").Value.ToString)
                    lvi.SubItems.Add(myRec.Fields("Supplier Code").Value.ToString)
                    lvi.SubItems.Add(myRec.Fields("Description").Value.ToString)
                    lvi.SubItems.Add(myRec.Fields("Quantity").Value.ToString)
                    lvi.SubItems.Add(myRec.Fields("QuantityRec").Value.ToString)
                    lvi.SubItems.Add(Mid(myRec.Fields("POLINEID").Value.ToString, 2, myRec.Fields("POLINEID").Value.ToString.Length - 2))
                    lvi.SubItems.Add(myRec.Fields("SONO").Value.ToString)
                    lvi.SubItems.Add(myRec.Fields("LUPDBY").Value.ToString)
                    lvi.SubItems.Add(myRec.Fields("LUPD").Value.ToString)
                    lvUpdate.Items.Add(lvi)
                End If
                myRec.MoveNext()
            Loop
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error in GRN", "Cannot update GRN", True, True)

        Finally
            ' Closes the recordset whether or not the fill succeeded, so each reload leaves no
            ' open cursor behind.
            If myRec.State = ObjectStateEnum.adStateOpen Then myRec.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen note's id, supplier and dispatch number into the update panel; when the id
    ''' is cleared to empty, only a message is shown.
    ''' </summary>
    Private Sub tbDISPNOTESYSID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDISPNOTESYSID.TextChanged
        If tbDISPNOTESYSID.Text <> "" Then
            tbGRNID.Text = tbDISPNOTESYSID.Text
            tbSupName.Text = tbSup.Text
            tbDispNoteNo.Text = tbDispatch.Text
            tcNotes.SelectedTab = tpUpdate

        Else
            cMsgBoxOK("OK", "Please select a valid note", "Cannot update note", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected row into the edit boxes. SelectedIndexChanged also fires when the
    ''' selection is cleared, and then SelectedItems(0) throws, which the empty catch absorbs.
    ''' </summary>
    Private Sub lvUpdate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvUpdate.SelectedIndexChanged
        Try
            tbDOne.Text = ""
            tbSupCode.Text = lvUpdate.SelectedItems(0).SubItems(1).Text
            tbDesc.Text = lvUpdate.SelectedItems(0).SubItems(2).Text
            tbLINEID.Text = lvUpdate.SelectedItems(0).SubItems(5).Text
            tbQTY.Text = lvUpdate.SelectedItems(0).SubItems(3).Text
            tbPrev.Text = lvUpdate.SelectedItems(0).SubItems(4).Text
            ' Outstanding quantity is ordered minus previously received; for example, 10 ordered
            ' with 4 received gives 6.
            tbReq.Text = Val(tbQTY.Text) - (Val(tbPrev.Text))

            ' Clearing the box before writing "0" makes its text change even when it already read
            ' "0".
            tbQTYREC.Text = ""
            tbQTYREC.Text = "0"

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Draws one label page for the PO line held in GBpoLineID. The first query turns the line into
    ''' its stock range costing id, which becomes the barcode data; the second query uses that id to
    ''' fetch the description, our code, supplier and range. Any field that cannot be read keeps its
    ''' "na" default.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As PrintPageEventArgs)
        Dim imageID As String = ""
        Dim imageIDSQL As String
        imageIDSQL = "SELECT s3STOCKRANGECOSTING.SYSID FROM         s3POLINE INNER JOIN s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE s3POLINE.SYSID = ?"
        Dim imageIDRec As New ADODB.Recordset
        imageIDRec.ActiveConnection = myDad.myConnection
        Try
            imageIDRec = OpenQuery(imageIDSQL, GBpoLineID)
            imageIDRec.MoveFirst()
            imageID = imageIDRec.Fields("SYSID").Value.ToString
            imageIDRec.Close()
        Catch ex As Exception
            cMsgBoxOK("OK", "Error : " & ex.ToString, "Error on print label", True, True)

        End Try

        Dim sDesc As String = "na"
        Dim sSourcecode As String = "na"
        Dim sSUPPCODE As String = "na"
        Dim sCOMPANYNAME As String = "na"
        Dim rRANGENAME As String = "na"
        Dim ranmeandnumber As String = "na"


        Barcode1.DataToEncode = imageID

        imageIDSQL = "SELECT     s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3RANGES.rRANGENAME, s3STOCKSUPPLIERS.sSUPPCODE, " & _
                                "s3SUPPLIERS.sCOMPANYNAME FROM s3SUPPLIERS RIGHT OUTER JOIN s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID " & _
                                "RIGHT OUTER JOIN s3STOCKRANGECOSTING LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID " & _
                                "ON  s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID " & _
                                "WHERE s3STOCKRANGECOSTING.SYSID = ?"

        ' If the first lookup threw before its Close, the recordset is closed here before it is
        ' reused.
        If imageIDRec.State = ObjectStateEnum.adStateOpen Then imageIDRec.Close()
        ' This second query is outside any local Try, so its failure rises through Print to the
        ' catch in PrintLabel.
        imageIDRec = OpenQuery(imageIDSQL, imageID)

        Try
            imageIDRec.MoveFirst()
            sDesc = (imageIDRec.Fields("sSHORTDESC").Value.ToString)
            sSourcecode = (imageIDRec.Fields("sOURCODE").Value.ToString)
            sSUPPCODE = (imageIDRec.Fields("sSUPPCODE").Value.ToString)
            sCOMPANYNAME = (imageIDRec.Fields("sCOMPANYNAME").Value.ToString)
            rRANGENAME = (imageIDRec.Fields("rRANGENAME").Value.ToString)

        Catch ex As Exception

        End Try
        imageIDRec.Close()
        Dim gStation As Graphics = ppea.Graphics()
        ' All positions below are in millimetres: the barcode is placed at (10, 30) and the text
        ' lines at x = 2, stepping down 3, 10, 15, 20 and 25.
        gStation.PageUnit = GraphicsUnit.Millimeter
        gStation.PageScale = 1

        ' Bold copies of the fonts from lFont and lFont2 are made here and disposed after drawing.
        Dim f1 As System.Drawing.Font = New System.Drawing.Font(lFont.Font, FontStyle.Bold)
        Dim f2 As System.Drawing.Font = New System.Drawing.Font(lFont2.Font, FontStyle.Bold)

        ' now add the BARCODE to the printjob
        Barcode1.RefreshPrinterDPI()
        Dim symbol As Imaging.Metafile = Barcode1.Picture()
        gStation.DrawImage(symbol, 10, 30)
        gStation.DrawString(sSourcecode, f2, System.Drawing.Brushes.Black, 2, 3)
        gStation.DrawString(sDesc, f1, System.Drawing.Brushes.Black, 2, 10)
        gStation.DrawString("SUP CODE: " & sSUPPCODE, f1, System.Drawing.Brushes.Black, 2, 15)
        gStation.DrawString("SUP NAME: " & sCOMPANYNAME, f1, System.Drawing.Brushes.Black, 2, 20)
        gStation.DrawString("RANGE   : " & rRANGENAME, f1, System.Drawing.Brushes.Black, 2, 25)
        f1.Dispose()
        f2.Dispose()
        symbol.Dispose()
    End Sub

    ''' <summary>
    ''' Prints a single label through a new PrintDocument; the page handler never sets HasMorePages,
    ''' so each call gives one page. PaperSize is in hundredths of an inch, so 276 by 268 is about
    ''' 2.76 by 2.68 inches.
    ''' </summary>
    Private Sub PrintLabel()
        Try

            Dim myPrint As New System.Drawing.Printing.PrintDocument
            myPrint.DocumentName = "Printing a Barcode"
            Dim ps As New PaperSize("custom size", 276, 268)
            myPrint.DefaultPageSettings.PaperSize = ps
            AddHandler myPrint.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL


            myPrint.Print()
        Catch ex As Exception
            cMsgBoxOK("OK", "Error : " & ex.ToString, "Error on print label", True, True)

        End Try
    End Sub

    ''' <summary>
    ''' Runs a complete SQL statement on the OleDb connection and ignores any error, so callers get
    ''' no sign of failure.
    ''' </summary>
    Private Sub UpdateTable(ByVal mSQL As String)
        Dim strSQL As String = ""
        Dim mainCommand As New OleDbCommand
        Dim mainCon As frmBellerophon
        mainCon = myDad
        Try
            strSQL = mSQL
            mainCommand.CommandText = strSQL
            mainCommand.Connection = mainCon.myOleConnection

            mainCommand.ExecuteScalar()

        Catch ex As Exception
        End Try


    End Sub

    Private Sub UpdateTable(ByVal mSQL As String, ByVal ParamArray values() As Object)
        Dim mainCommand As New OleDbCommand
        Try
            mainCommand.CommandText = mSQL
            mainCommand.Connection = myDad.myOleConnection
            For i As Integer = 0 To values.Length - 1
                mainCommand.Parameters.AddWithValue("@p" & i.ToString, values(i))
            Next
            mainCommand.ExecuteScalar()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens a client-side, static, read-only recordset, which supports MoveFirst and EOF checks;
    ''' the caller must close it. Each value is sent as a wide-string input parameter, and its size
    ''' is kept at least 1, so an empty string still gets a positive size.
    ''' </summary>
    Private Function OpenQuery(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = myDad.myConnection
        cmd.CommandText = sql
        For Each v As Object In values
            Dim s As String = CStr(v)
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, s.Length), s))
        Next
        Dim rs As New ADODB.Recordset
        rs.CursorLocation = CursorLocationEnum.adUseClient
        rs.Open(cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        Return rs
    End Function

    ''' <summary>
    ''' Returns True when the purchase order of the given line has no line whose status is other
    ''' than REC. The order number comes from the last list row whose subitem 5 matches LINEID. For
    ''' example, an order with three lines, one still open, gives a count of 1 and so False; a query
    ''' error leaves the result True.
    ''' </summary>
    Private Function CheckAll(ByVal LINEID As String) As Boolean
        'Called each time a line is updated to check weather the purchase order has been completed.
        Dim retval As Boolean = True
        Dim POID As String = ""
        For Each myRec As ListViewItem In lvUpdate.Items
            If myRec.SubItems(5).Text = LINEID Then
                POID = myRec.SubItems(0).Text
            End If
        Next
        Dim strSQL As String = "SELECT COUNT(pSTATUS)as cnt from s3POLINE where pPONO=? and pSTATUS<>'REC'"
        Dim mainCommand As New OleDbCommand
        mainCommand.Connection = myDad.myOleConnection
        mainCommand.CommandText = strSQL
        mainCommand.Parameters.AddWithValue("@pPONO", POID)


        Try
            Dim outVal As Short = mainCommand.ExecuteScalar
            If outVal > 0 Then
                retval = False
            End If

        Catch ex As Exception

        End Try
        Return retval
    End Function


    ''' <summary>
    ''' Adds received stock to s3STOCKRANGELEVELS for the line's stock and range: on order falls,
    ''' while current and unallocated rise, all by the same amount. A transaction log entry is
    ''' written first with before and after values, but only when a levels row exists; the UPDATE
    ''' runs either way.
    ''' </summary>
    Private Sub UpdateStock(ByVal poLineID As String, ByVal qty As Double)
        Dim ORDER As Long
        Dim newORDER As Long
        Dim spacing As Long
        Dim ALLOCATED As Long
        Dim newALLOCATED As Long
        Dim CURRENT As Long
        Dim newCURRENT As Long
        Dim newUN As Long
        Dim strSQL As String
        Dim rangeID As Long
        Dim trLogType As Long
        Dim collated As Boolean
        Dim qtyRec As Short


        Dim mainCommand As New OleDbCommand
        mainCommand.Connection = myDad.myOleConnection
        mainCommand.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'GOODS IN'"
        ' This lookup sits outside the Try, so a failure here rises to the caller's catch in
        ' btUpdate_Click.
        trLogType = mainCommand.ExecuteScalar
        strSQL = "SELECT     s3POLINE.pSTOCKCRANGECOSTID, s3POLINE.pCOLLATED, s3POLINE.pQTYREC, s3STOCKRANGECOSTING.sSTOCKID, s3STOCKRANGECOSTING.sRANGEID FROM         s3POLINE INNER JOIN s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE s3POLINE.SYSID = ?"
        Dim myRec As New Recordset
        myRec.ActiveConnection = myDad.myConnection



        Dim myStockID As Long

        Try
            Dim myPL As Integer
            ' the lot size should tell us by how much we should increase ORDER = Packsize (in pOLine).
            myPL = GetID("pPACKSIZE", "s3POLINE", "SYSID=" & CLng(poLineID).ToString, myDad)
            ' Any nonzero pack size multiplies the received count, while zero falls back to 1; for
            ' example, 3 packs of 12 become 36 units.
            If myPL Then
                spacing = myPL
            Else
                spacing = 1
            End If
            qty = qty * spacing


            myRec = OpenQuery(strSQL, poLineID)
            myRec.MoveFirst()
            rangeID = myRec.Fields("sRANGEID").Value
            myStockID = myRec.Fields("sSTOCKID").Value
            collated = myRec.Fields("pCOLLATED").Value
            qtyRec = myRec.Fields("pQTYREC").Value

            myRec.Close()
            strSQL = "SELECT * FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & rangeID
            myRec = OpenQuery(strSQL)

            ' we have to update sONorder, sCurrent, and sUNALLOCATED..  allocated is done elsewhere in the program

            If Not myRec.EOF Then
                myRec.MoveFirst()

                CURRENT = FixNullInt(myRec.Fields("SCURRENT").Value)
                ' Before and after figures are computed only for the log entry; the stored values
                ' are changed by the relative UPDATE below, not from these variables.
                newCURRENT = CURRENT + qty

                ALLOCATED = FixNullInt(myRec.Fields("SALLOCATED").Value)
                newALLOCATED = ALLOCATED

                ORDER = FixNullInt(myRec.Fields("SONORDER").Value)
                newORDER = ORDER - qty

                Dim uN As Long = FixNullInt(myRec.Fields("SUNALLOCATED").Value)
                newUN = uN + qty
                Call logTransaction(myStockID, rangeID, trLogType, myDad, tbDispNoteNo.Text, CURRENT, newCURRENT, ALLOCATED, newALLOCATED, ORDER, newORDER, uN, newUN, qty, "")

            End If
            myRec.Close()
            strSQL = "UPDATE s3STOCKRANGELEVELS SET sONORDER=sONORDER - " & qty.ToString & ",sCURRENT=sCURRENT + " & qty.ToString & ",sUNALLOCATED=sUNALLOCATED + " & qty.ToString & " WHERE sSTOCKID=" & myStockID.ToString & " AND sRANGEID=" & rangeID.ToString
            UpdateTable(strSQL)
        Catch ex As Exception

            cMsgBoxOK("OK", "ERROR :" & ex.ToString, "An error occured", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Marks the whole purchase order as received in s3POMAIN and raises a POREC alert once
    ''' CheckAll finds no open lines. It must run after the line status has been written and before
    ''' tbLINEID is cleared, since it reads that box.
    ''' </summary>
    Private Sub UpdatePurchaseOrders()

        If CheckAll(tbLINEID.Text) Then
            Dim newCmd As New OleDbCommand
            newCmd.Connection = myDad.myOleConnection
            newCmd.CommandText = "SELECT TOP 1 pPONO from s3POLINE where SYSID=?"
            newCmd.Parameters.AddWithValue("@SYSID", tbLINEID.Text)

            ' The order number is cast to a Long, so a missing line or a non-numeric order number
            ' throws into the caller's catch.
            Dim outVal As Long = newCmd.ExecuteScalar
            UpdateTable("UPDATE s3POMAIN SET pSTATUS='REC' WHERE pPONO=" & outVal.ToString)
            Dim grnnumber As String = tbGRNID.Text
            Dim ponumber As String = outVal.ToString

            GetUserForAlert("POREC", myDad, "Purchase Order: " & ponumber & " has been fully received on GRN: " & grnnumber)
            cMsgBoxOK("OK", "Accounts have been informed.", "Purchase order fully received!", False, True)

        End If

    End Sub
    ''' <summary>
    ''' Receives a quantity on the selected line; the steps after the first write run in a fixed
    ''' order that later steps depend on.
    ''' </summary>
    Private Sub btUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btUpdate.Click

        If IsNumeric(tbQTYREC.Text) And IsNumeric(tbQTY.Text) Then
            ' A visible reason list means a reason must be chosen before anything is written.
            If cbReason.Visible = True And cbReason.Text = "" Then
                cMsgBoxOK("OK", "Please select a reason.", "Cannot update line", True, True)
                Exit Sub
            End If
            Dim doIt As Boolean = False
            If CDbl(tbQTYREC.Text) > CDbl(tbQTY.Text) Then
                ' A result of 1 from cMsgBox is treated as the first button, so only OK goes ahead
                ' with an over-receipt.
                If cMsgBox("OK", "CANCEL", "You are trying to receive more than you ordered, continue?", "Warning", True, False) = 1 Then
                    doIt = True
                End If
            Else
                doIt = True
            End If
            If doIt Then
                Dim newCmd As New OleDbCommand
                Dim REASON As String
                ' Set before printing, because PrintDocumentOnPrintPageFromDLL reads this shared
                ' field to find the line.
                GBpoLineID = tbLINEID.Text
                newCmd.Connection = myDad.myOleConnection
                ' Adds the new quantity to the stored received total on the line.
                newCmd.CommandText = "UPDATE s3POLINE set pQTYREC=pQTYREC+ ? WHERE SYSID=?"
                newCmd.Parameters.AddWithValue("@QTYREC", CDbl(tbQTYREC.Text))
                newCmd.Parameters.AddWithValue("@SYSID", tbLINEID.Text)
                Try
                    newCmd.ExecuteScalar()
                    If cMsgBox("YES", "NO", "Line update successful. Print Labels?", "Success", False, False) = 1 Then
                        Dim stockType As Integer = GetStockType(CInt(tbLINEID.Text))
                        ' A stock type code of 25 prints one label; any other type prints one
                        ' label per unit received, so 3 received prints 3 labels and 0 prints
                        ' none.
                        If stockType = 25 Then
                            PrintLabel()
                        Else
                            For i As Short = 1 To Val(tbQTYREC.Text)
                                PrintLabel()
                            Next
                        End If
                    End If
                    If Not cbReason.Visible Then
                        REASON = "REC"
                    Else
                        ' cbREASONSSYSID holds each reason's stored value at the same index as its
                        ' text in cbReason.
                        REASON = cbREASONSSYSID.Items(cbReason.SelectedIndex).ToString
                    End If
                    ' Overwrites the received total with the figure from the list plus the new
                    ' quantity (4 + 3 = 7) and sets the status to REC or the chosen reason;
                    ' CheckAll counts on this status.
                    updateTable("UPDATE s3POLINE SET pQTYREC=?, pSTATUS=? WHERE SYSID=?", (Val(tbPrev.Text) + Val(tbQTYREC.Text)), REASON, GBpoLineID)


                    ' Stock moves by the units just received, which UpdateStock then multiplies by
                    ' the pack size.
                    UpdateStock(GBpoLineID, Val(tbQTYREC.Text))
                    UpdateUserMod(GBpoLineID)
                    UpdatePurchaseOrders()
                    tbQTYREC.Text = ""
                    tbPrev.Text = ""
                    tbReq.Text = ""
                    tbDesc.Text = ""
                    tbLINEID.Text = ""
                    tbQTY.Text = ""
                    updateLineList()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Problem with update", "Error", True, True)
                End Try

            End If
        Else
            cMsgBoxOK("OK", "Please use a vaild number.", "Cannot update line", True, True)
        End If
    End Sub

    ''' <summary>
    ''' Stamps the line with the current user id, the time as HH:mm and the date as MM/dd/yyyy. Time
    ''' and date go in wrapped in single quotes, while the user id is passed bare. A non-numeric
    ''' line id makes CLng throw, which is absorbed.
    ''' </summary>
    Private Sub UpdateUserMod(ByVal myPOLineID As String)
        Try
            Dim lineFilter As String = "SYSID=" & CLng(myPOLineID).ToString
            UpdateData("s3POLINE", "pLASTUPDBY", myDad.UserId.ToString, lineFilter, myDad)
            UpdateData("s3POLINE", "pLASTUPDTIME", "'" & Format(Now, "HH:mm") & "'", lineFilter, myDad)
            UpdateData("s3POLINE", "pLASTUPDDATE", "'" & Format(Now, "MM/dd/yyyy") & "'", lineFilter, myDad)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Follows the line to its range costing, then its stock description, then its stock type, and
    ''' returns that type's code. The keyset cursor lets RecordCount be checked, and both a missing
    ''' row and any error give 0.
    ''' </summary>
    Public Function GetStockType(ByVal myID As Integer) As Integer
        Dim retVal As Long = 0
        Dim strSQL As String = ""
        Dim rsMain As New ADODB.Recordset
        Try

            strSQL = "SELECT s3STOCKTYPES.sTYPECODE FROM s3STOCKTYPES RIGHT OUTER JOIN s3POLINE LEFT OUTER JOIN s3STOCKDESCRIPTION RIGHT OUTER JOIN s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE WHERE s3POLINE.SYSID = " & myID.ToString
            rsMain.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If rsMain.RecordCount > 0 Then
                retVal = FixNullInt((rsMain.Fields("sTYPECODE").Value))

            End If

            rsMain.Close()


        Catch ex As Exception
            retVal = 0

        End Try
        Return retVal
    End Function


End Class
