' Event handlers and helpers for the factory orders form: the order list with its search box, date
' range and type filter, the item list of the chosen order, extra tabs for bill-of-materials
' views, barcode sheet printing, and the captured customer signature. Double-clicking an order
' loads its detail, drawn signature and typed signature name. Printing shares form-level state
' (myPrintMode, myPrintStart, myPrintDown, myPrintPageNo, myPrintMorePages) between the buttons,
' PrintBarCode and the PrintPage handler, so the buttons must reset that state before each job.
' The refresh timer is paused while printing because the page handler reads rows straight from
' lviewFactOrders.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmFactOrders2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears only TextBoxes that are direct children of pOrderNo; text boxes inside nested
    ''' containers keep their text.
    ''' </summary>
    Private Sub ResetTextBoxs()
        Dim myText As Windows.Forms.Control
        For Each myText In pOrderNo.Controls
            If TypeOf myText Is TextBox Then
                myText.Text = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Restyles a row as its tick changes: ticked rows are struck through on gray, unticked rows go
    ''' back to yellow and blue when column 13 reads True, else misty rose and dark red. TickItems
    ''' sets Checked on every row, so it drives this handler for each one.
    ''' </summary>
    Private Sub lviewItems_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewItems.ItemCheck
        If e.NewValue = CheckState.Checked Then
            lviewItems.Items(e.Index).Font = New Font("Tahoma", 8.25, FontStyle.Strikeout)
            lviewItems.Items(e.Index).BackColor = Color.Gray
            lviewItems.Items(e.Index).ForeColor = Color.DarkRed
        Else
            ' Column 13 holds text that VB converts to Boolean for this comparison, so the text
            ' must read True or False.
            If lviewItems.Items(e.Index).SubItems(13).Text = True Then
                lviewItems.Items(e.Index).Font = New Font("Tahoma", 8.25, FontStyle.Regular)
                lviewItems.Items(e.Index).BackColor = Color.Yellow
                lviewItems.Items(e.Index).ForeColor = Color.Blue
                lviewItems.Items(e.Index).Font = txtNotes.Font
            Else
                lviewItems.Items(e.Index).Font = New Font("Tahoma", 8.25, FontStyle.Regular)
                lviewItems.Items(e.Index).BackColor = Color.MistyRose
                lviewItems.Items(e.Index).ForeColor = Color.DarkRed
                lviewItems.Items(e.Index).Font = lviewItems.Font
            End If
        End If
    End Sub

    Private Sub lviewItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewItems.SelectedIndexChanged
        If lviewItems.SelectedItems.Count > 0 Then
            Dim rs1 As New ADODB.Recordset
            Dim strProc As String = ""
            Try
                txtItemNotes.Text = ""
                ' Column 14 holds the detail row SYSID, and CLng makes sure only a number goes
                ' into the query. Errors are swallowed and the notes box is left empty.
                strProc = "SELECT sLINENOTES FROM s3ORDERDETAIL WHERE SYSID=" & CLng(lviewItems.SelectedItems(0).SubItems(14).Text).ToString
                ' With a keyset cursor RecordCount is known, so the check below can tell a missing
                ' detail row from an empty note.
                rs1.Open(strProc, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If rs1.RecordCount > 0 Then txtItemNotes.Text = s3GBCode.FixNull(rs1.Fields("sLINENOTES").Value)
                rs1.Close()
            Catch exProc As Exception

            End Try
        End If
    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        ' Enter in either date picker runs the same refresh as the button.
        If e.KeyValue = Keys.Enter Then btnRefreshList.PerformClick()
    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Keeps From no later than To; moving To here fires its own ValueChanged, whose test is
        ' then false, so the two handlers cannot loop.
        If dtpFrom.Value > Me.dtpTo.Value Then dtpTo.Value = dtpFrom.Value
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Enter Then btnRefreshList.PerformClick()
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If dtpTo.Value < dtpFrom.Value Then dtpFrom.Value = dtpTo.Value
    End Sub

    Private Sub ViewFactoryOrderForToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lviewFactOrders.SelectedItems.Count > 0 Then
            ' Mid from position 3 drops the first two characters of the order text, so a text such
            ' as SO1234 gives 1234.
            ViewFactoryOrderDetail(Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text)))
        End If
    End Sub

    Private Sub ViewBoms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewBoms.Click
        If lviewItems.SelectedItems.Count > 0 Then
            ' The BOM form is hosted inside a new tab instead of its own window, which is why
            ' TopLevel is turned off before it is added to a TabPage.
            Dim childForm As New frmFactOrdBOM
            childForm.TopLevel = False
            childForm.Dock = DockStyle.Fill
            childForm.Visible = True
            childForm.myDad = myDad
            childForm.MainForm = Me
            Dim newWindow As New TabPage
            newWindow.Controls.Add(childForm)
            ' The stock ID has to be set before FormStart, which is what loads the form's content.
            childForm.myStockID = lviewItems.SelectedItems(0).SubItems(1).Text
            childForm.FormStart()
            newWindow.Text = "BOMs for a " & lviewItems.SelectedItems(0).SubItems(2).Text
            tcFactOrders.TabPages.Add(newWindow)
            ' The new tab is last in the collection, so selecting TabCount - 1 brings it to the
            ' front.
            tcFactOrders.SelectedIndex = tcFactOrders.TabCount - 1
        End If
    End Sub

    Private Sub cmsItems_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsItems.Opening
        ' The menu entry names the code in column 2 of the selected row, or is disabled when no
        ' row is selected.
        If lviewItems.SelectedItems.Count > 0 Then
            ViewBoms.Enabled = True
            ViewBoms.Text = "View BOMs For a " & lviewItems.SelectedItems(0).SubItems(2).Text
        Else
            ViewBoms.Enabled = False
            ViewBoms.Text = "No Code Selected"
        End If
    End Sub

    ''' <summary>
    ''' Returns the material type description for the given SYSID; ExecuteScalar gives Nothing when
    ''' no row matches, and any error is turned into the text no data.
    ''' </summary>
    Private Function GetMatType(ByVal SysID As Long) As String
        Dim strProc As String = "SELECT TOP 1 sDESCRIPTION from s3MATERIALTYPE where SYSID=" & SysID.ToString
        Dim matTypeCommand As New OleDb.OleDbCommand
        matTypeCommand.Connection = myDad.myOleConnection
        matTypeCommand.CommandText = strProc
        Try
            GetMatType = matTypeCommand.ExecuteScalar
        Catch ex As Exception
            GetMatType = "no data"
        End Try
    End Function

    Private Sub TickAllLinesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TickItems(True)
    End Sub

    Private Sub UnTickAllLinesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TickItems(False)
    End Sub

    ''' <summary>
    ''' Sets Checked on every row, which fires lviewItems_ItemCheck for each row and restyles it.
    ''' </summary>
    Private Sub TickItems(ByVal myTick As Boolean)
        Dim i As Short
        For i = 0 To lviewItems.Items.Count - 1
            lviewItems.Items(i).Checked = myTick
        Next
    End Sub

    Private Sub tcFactOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcFactOrders.DoubleClick
        ' Tab 0 holds the main view and is never closed; double-clicking any other tab disposes
        ' it, which also removes it from the tab control.
        If tcFactOrders.SelectedIndex > 0 Then
            tcFactOrders.SelectedTab.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Removes every tab but the first. Disposing a tab removes it, so the next extra tab slides
    ''' into index 1; i is reset to 1 on each pass, and the loop ends once the count drops to 1. For
    ''' example, with 4 tabs index 1 is disposed three times.
    ''' </summary>
    Private Sub DisposeTabs()
        If tcFactOrders.TabPages.Count > 1 Then
            Dim i As Short
            i = 1
            Do
                tcFactOrders.TabPages(i).Dispose()
                i = 0
                i = i + 1
            Loop Until i = tcFactOrders.TabPages.Count
        End If
        tcFactOrders.SelectedIndex = 0
    End Sub

    Private Sub CloseAllTabsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllTabsToolStripMenuItem.Click
        DisposeTabs()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Same rule as the double-click: the first tab stays open.
        If tcFactOrders.SelectedIndex <> 0 Then
            tcFactOrders.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub cmsTabs_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsTabs.Opening
        ' Both close entries are only useful when a tab beyond the first exists.
        If tcFactOrders.TabPages.Count > 1 Then
            CloseAllTabsToolStripMenuItem.Enabled = True
            ToolStripMenuItem2.Enabled = True
        Else
            CloseAllTabsToolStripMenuItem.Enabled = False
            ToolStripMenuItem2.Enabled = False
        End If
    End Sub

    Private Sub lviewFactOrders_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewFactOrders.DoubleClick
        If lviewFactOrders.SelectedItems.Count > 0 Then
            ' The order number without its two-character prefix feeds the label, the detail view
            ' and both signature lookups.
            lblOrderNo.Text = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            ViewFactoryOrderDetail(Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text)))
            GetSignature(Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text)))
            GetTypedSig(Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text)))
        End If
    End Sub

    Private Sub GetTypedSig(ByVal myOrdNo As String)
        ' The order number is joined directly into the WHERE text passed to GetText.
        txtTypedSig.Text = s3GBCode.GetText("sSIGTYPEDNAME", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad)
    End Sub

    Private Sub lviewFactOrders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lviewFactOrders.SelectedIndexChanged
        If lviewFactOrders.SelectedItems.Count > 0 Then
            ' Printing a single barcode needs a selected order, so the button follows the
            ' selection.
            btnPrintOneBarCode.Enabled = True
        Else
            btnPrintOneBarCode.Enabled = False
        End If
    End Sub

    Private Sub cboxOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.DropDown
        ' The list is reloaded from the database each time it drops down, so new order types show
        ' up without reopening the form.
        PopOrdType(sender)
    End Sub
    Private Sub PopOrdType(ByRef myComboBox As ComboBox)
        Dim strProc As String = ""
        Dim rs1 As New ADODB.Recordset
        Dim I As Short = 0
        strProc = "SELECT * FROM s3ORDERTYPELEVEL3"
        rs1.Open(strProc, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        myComboBox.Items.Clear()
        ' ALL is always the first entry, followed by each lDESC value in the order the recordset
        ' returns them.
        myComboBox.Items.Add("ALL")
        If rs1.RecordCount > 0 Then
            rs1.MoveFirst()
            For I = 1 To rs1.RecordCount
                myComboBox.Items.Add(rs1.Fields("lDESC").Value)
                rs1.MoveNext()
            Next
        End If
        rs1.Close()
    End Sub

    Private Sub cboxOrdType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxOrdType.KeyDown
        ' Swallowing key presses stops typing in the combo box, so its value can only come from
        ' the list.
        e.Handled = True
    End Sub

    Private Sub cboxOrdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxOrdType.KeyPress
        e.Handled = True
    End Sub

    Private Sub btnPrintBarCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintBarCodes.Click
        If lviewFactOrders.Items.Count > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Print Bar Codes for all Orders in the List?", "Confirm Print", False, False) = 1 Then
                ' The refresh timer is stopped while printing because the page handler reads rows
                ' from lviewFactOrders by index, and a refresh could change the list mid-job.
                tRefresh.Enabled = False
                myPrintMode = "ALL"
                ' Each job starts 10 mm from the top, at the first row, with no pending page.
                myPrintDown = 10
                myPrintStart = 0
                myPrintMorePages = False
                PrintBarCode("All Bar Codes")
                tRefresh.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnPrintOneBarCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintOneBarCode.Click
        If lviewFactOrders.SelectedItems.Count > 0 Then
            If s3GBCode.cMsgBox("Yes", "No", "Print Bar Code for the Selected Order?", "Confirm Print", False, False) = 1 Then
                tRefresh.Enabled = False
                ' In SINGLE mode the page handler prints only the selected order, using its
                ' selected index for the colour, unit and date columns.
                myPrintMode = "SINGLE"
                myPrintDown = 10
                myPrintStart = 0
                myPrintMorePages = False
                PrintBarCode("Single Bar Code")
                tRefresh.Enabled = True
            End If
        End If
    End Sub

    Private Sub PrintBarCode(ByRef myDocName As String)
        Dim thePrintDoc As New Drawing.Printing.PrintDocument
        Dim pdia As New System.Windows.Forms.PrintDialog
        thePrintDoc.DocumentName = myDocName
        Try
            ' Takes the paper size from the default printer settings; if that fails, the document
            ' keeps its own default size.
            thePrintDoc.DefaultPageSettings.PaperSize = pdia.PrinterSettings.DefaultPageSettings.PaperSize
        Catch ex As Exception

        End Try
        ' PrintPage fires once per page until the handler leaves HasMorePages False.
        AddHandler thePrintDoc.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
        ' Any failure in the first Print call is retried once on the default printer; a second
        ' failure shows a message.
        Try
            ' A configured document printer name is used when set; otherwise the document prints
            ' to the default printer.
            If s3GBCode.cnstDOCPRINTER <> "" Then
                thePrintDoc.PrinterSettings.PrinterName = s3GBCode.cnstDOCPRINTER
                thePrintDoc.Print()
            Else
                thePrintDoc.Print()
            End If
        Catch exx As Exception
            Try
                thePrintDoc.PrinterSettings.PrinterName = pdia.PrinterSettings.PrinterName
                ' The first attempt may have moved the print position, start row and page number,
                ' so they are reset before printing again.
                myPrintDown = 10
                myPrintStart = 0
                myPrintMorePages = False
                myPrintPageNo = 1
                thePrintDoc.Print()
            Catch ex2 As Exception
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Printing the Bar Codes.", "Error", False, False)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Draws one page of barcode sheets in millimetres: a header, then a block per order holding
    ''' its barcode, order number and status, colour, units, batch states, delivery date and a rule.
    ''' Each block takes 19 mm (1+4+4+4+2+4), so after the 10 mm header gap 14 blocks end near 10 +
    ''' 10 + 14 × 19 = 286 mm.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As Drawing.Printing.PrintPageEventArgs)
        Dim myPrintCount As Short = 0
        Dim g As Graphics = ppea.Graphics
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1
        Dim newFont As New Font(Me.lblFont.Font, FontStyle.Bold)
        Dim bCode As New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        ' The barcode shows no text of its own because the order details are drawn beside it.
        bCode.ShowText = False
        bCode.BarHeightCM = 1.5
        bCode.XDimensionMILS = 20
        bCode.RefreshImage()
        Dim i As Short
        If myPrintMode = "SINGLE" Then
            myPrintCount = 0
        Else
            ' ALL mode covers every row from myPrintStart to the last; SINGLE mode runs the loop
            ' once, for index 0.
            myPrintCount = lviewFactOrders.Items.Count - 1
        End If
        g.DrawString("Factory Order Bar Codes - Date:" & Format(Now, "dd/MM/yyyy") & " - Page No." & myPrintPageNo.ToString, New Font("Tahoma", 14, FontStyle.Underline), Brushes.Black, 5, myPrintDown)
        myPrintDown = myPrintDown + 10
        i = myPrintCount
        Dim rCount As Short = 0
        Dim OrderStatus As String = ""
        ' myPrintStart carries the next unprinted row across PrintPage calls, so the second page
        ' of an ALL job starts where the first stopped.
        For i = myPrintStart To myPrintCount
            Dim rowIndex As Integer = i
            If myPrintMode = "SINGLE" Then
                myPrintOrderNo = lviewFactOrders.SelectedItems(0).SubItems(0).Text
                rowIndex = lviewFactOrders.SelectedIndices(0)
            Else
                myPrintOrderNo = lviewFactOrders.Items(i).SubItems(0).Text
            End If
            ' Relies on VB converting the digits after the two-character prefix to Long; the
            ' number is both the barcode data and the order ID in the queries below.
            Dim myOrderID As Long = Mid(myPrintOrderNo, 3, Len(myPrintOrderNo))
            Dim BatchNo As String = ""
            ' Returns one row per distinct batch of the order, with that batch's saw, check-in
            ' flag, total part quantity (PARTS) and quantity whose CUTstatus is 3 (CUT).
            Dim strProc As String = "SELECT DISTINCT a.BATCHNO, a.BATCHSEQ, (SELECT cCOLOR FROM s3COLOURS WHERE (SYSID = (SELECT TOP (1) COLOUR FROM s3SAWLIST WHERE (BATCHNO = a.BATCHNO)))) AS COLOR, (SELECT TOP (1) MISSING FROM s3SAWLIST AS s3SAWLIST_4 WHERE (BATCHNO = a.BATCHNO)) AS MISSING, (SELECT SUM(QTY) AS Expr1 FROM s3SAWLIST AS s3SAWLIST_3 WHERE (BATCHNO = a.BATCHNO)) AS PARTS, (SELECT USERNAME FROM s3USER WHERE (SYSID = (SELECT TOP (1) USERADDED FROM s3SAWLIST AS s3SAWLIST_2 WHERE (BATCHNO = a.BATCHNO)))) AS [USER], ISNULL ((SELECT SUM(QTY) AS Expr1 FROM s3SAWLIST AS s3SAWLIST_1 WHERE (BATCHNO = a.BATCHNO) AND (CUTstatus = 3)), 0) AS CUT,  s3ORDERBATCH.ORDERID,  s3ORDERBATCH.CHECKIN,a.SAW FROM s3SAWLIST AS a INNER JOIN s3ORDERBATCH ON a.BATCHNO = s3ORDERBATCH.BATCHNO WHERE s3ORDERBATCH.ORDERID = " & myOrderID.ToString
            Dim rsBatchInfo As New ADODB.Recordset
            rsBatchInfo.Open(strProc, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            Do While rsBatchInfo.EOF = False
                ' Builds one bracketed note per batch, e.g. a batch with PARTS 20 and CUT 5 that
                ' is not checked in reads (BATCH 12 SAW 2 Cutting).
                BatchNo = BatchNo & "(BATCH " & rsBatchInfo.Fields("BATCHNO").Value.ToString & " SAW " & rsBatchInfo.Fields("SAW").Value.ToString
                If rsBatchInfo.Fields("CHECKIN").Value = True Then
                    BatchNo = BatchNo & " Checked IN) "
                Else
                    ' A batch with nothing cut reads Not Cut, one with parts still uncut reads
                    ' Cutting, and one with everything cut reads On Rollers; a checked-in batch
                    ' skips these tests.
                    If rsBatchInfo.Fields("Cut").Value = 0 Then
                        BatchNo = BatchNo & " Not Cut"
                    Else
                        If rsBatchInfo.Fields("Parts").Value - rsBatchInfo.Fields("Cut").Value > 0 Then
                            BatchNo = BatchNo & " Cutting"
                        Else
                            BatchNo = BatchNo & " On Rollers"
                        End If
                    End If
                    BatchNo = BatchNo & ") "
                End If
                rsBatchInfo.MoveNext()
            Loop
            rsBatchInfo.Close()
            OrderStatus = ""
            Try
                ' The status is looked up in two steps, from the order's progress ID to its
                ' description; any failure leaves the status blank and printing goes on.
                Dim myStatusProg As String = CType(s3GBCode.GetID("ORDPROGRESS", "s3ORDERS", "SYSID=" & myOrderID, myDad), String)
                OrderStatus = s3GBCode.GetText("oDESCRIPTION", "s3ORDERPROGRESS", "SYSID=" & myStatusProg, myDad)
            Catch ex As Exception

            End Try
            bCode.DataToEncode = myOrderID
            ' The barcode picture is taken after the printer DPI refresh, so it is built for the
            ' printer.
            bCode.RefreshPrinterDPI()
            Dim bmp As Imaging.Metafile = bCode.Picture
            g.DrawImage(bmp, 10, myPrintDown)
            myPrintDown = myPrintDown + 1
            ' Text starts at x = 75 mm, to the right of the barcode drawn at x = 10.
            g.DrawString("Order No: SO" & myOrderID.ToString & " - " & OrderStatus, newFont, Brushes.Black, 75, myPrintDown)
            myPrintDown = myPrintDown + 4
            g.DrawString("Colour: " & lviewFactOrders.Items(rowIndex).SubItems(1).Text, newFont, Brushes.Black, 75, myPrintDown)
            myPrintDown = myPrintDown + 4
            g.DrawString("Units: " & lviewFactOrders.Items(rowIndex).SubItems(2).Text, newFont, Brushes.Black, 75, myPrintDown)
            ' Batch notes sit beside the units line at x = 95 mm, in lblBatch's font on the
            ' frmFactOrders2SF instance.
            g.DrawString("Batch No: " & BatchNo, frmFactOrders2SF.lblBatch.Font, Brushes.Black, 95, myPrintDown)
            myPrintDown = myPrintDown + 4
            g.DrawString("Del Date: " & lviewFactOrders.Items(rowIndex).SubItems(3).Text, newFont, Brushes.Black, 75, myPrintDown)
            myPrintDown = myPrintDown + 2
            g.DrawString("__________________________________________________________________________________", newFont, Brushes.Black, 10, myPrintDown)
            myPrintDown = myPrintDown + 4
            rCount = rCount + 1
            ' After 14 blocks, a page break is asked for only if rows remain; the loop exits with
            ' i on the last printed row.
            If rCount = 14 AndAlso i < myPrintCount Then
                myPrintMorePages = True
                myPrintPageNo = myPrintPageNo + 1
                Exit For
            End If
            ' Cleared on each block, so a page that ends at the last row reports no more pages.
            ppea.HasMorePages = False
        Next
        If myPrintMorePages = True Then
            ppea.HasMorePages = True
            myPrintMorePages = False
            ' Next page starts one past the last row printed, back at the top margin.
            myPrintStart = i + 1
            myPrintDown = 10
        Else
            ' When the last page is done the page number goes back to 1, so the next job starts
            ' counting at 1.
            myPrintPageNo = 1
        End If
    End Sub

    Private Sub tRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tRefresh.Tick
        ' With search text present, the refresh re-runs that search through the box's Enter
        ' handling.
        If txtFindOrder.Text <> "" Then
            ' A non-empty search box is re-run by calling its KeyDown handler with a synthetic
            ' Enter key, which reapplies the order ID filter instead of reloading the full list.
            txtFindOrder_KeyDown(txtFindOrder, New KeyEventArgs(Keys.Enter))
        Else
            btnRefreshList.PerformClick()
        End If
    End Sub

    Private Sub GetSignature(ByVal sORDER As String)
        ' The signature arrives as bytes that SignatureData turns into stroke lines for pbSig to
        ' draw.
        Dim sig() As Byte = s3GBCode.GetSignaturePic(myDad, sORDER)
        Try
            ' An empty array changes nothing, so a previous order's signature stays; if the array
            ' is Nothing, reading Length throws and the Catch runs.
            If sig.Length > 0 Then
                _signature = New frmSalesOrdsNew.SignatureData(sig)
                pbSig.Invalidate()
            End If
        Catch ex As Exception
            Try
                ' Clearing the old lines blanks the box; the inner Try covers _signature still
                ' being Nothing.
                _signature.Lines.Clear()
            Catch exx As Exception

            End Try
            pbSig.Invalidate()
        End Try
    End Sub

    Private Sub pbSig_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbSig.DoubleClick

    End Sub

    Private Sub pbSig_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbSig.Paint
        DrawSignature(e.Graphics)
    End Sub
    Private Sub DrawSignature(ByVal g As System.Drawing.Graphics)
        ' Each paint starts from a cornsilk background with a gray border, so an order without a
        ' signature shows an empty frame.
        g.Clear(Color.Cornsilk)
        g.DrawRectangle(Pens.Gray, 0, 0, pbSig.Width - 1, pbSig.Height - 1)

        If _signature Is Nothing Then
            ' Just return
        ElseIf _signature.Width = 0 Or _signature.Height = 0 Then
            Return
        Else
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim mat As New Drawing2D.Matrix()
            ' Maps the signature's own coordinate space onto the box, e.g. a 400×200 signature in
            ' a 200×100 box is scaled by 0.5 in both directions.
            mat.Scale(pbSig.Width / _signature.Width, pbSig.Height / _signature.Height)
            g.Transform = mat
            For Each curve As Point() In _signature.Lines
                ' Strokes that are Nothing or hold no points are skipped; the rest are drawn as
                ' smooth curves with tension 0.5.
                If Not (curve Is Nothing) Then
                    If curve.Length > 0 Then
                        g.DrawCurve(Pens.Firebrick, curve, 0.5F)
                    End If
                End If
            Next
        End If


    End Sub

    Private Sub txtFindOrder_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown
        If txtFindOrder.Text <> "" Then
            Dim findID As Long
            ' Only Enter with text that parses as a Long runs the search, so only a number reaches
            ' the SQL filter passed to PopList.
            If e.KeyValue = Keys.Enter AndAlso Long.TryParse(txtFindOrder.Text, findID) Then
                PopList("", "AND s3ORDERS.SYSID=" & findID.ToString, "", "")
            End If
        End If
    End Sub

    Private Sub txtFindOrder_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
        ' Lets digits and Backspace (character code 8) through and blocks every other key;
        ' Char.IsNumber also accepts other Unicode digits, which the TryParse in KeyDown then
        ' rejects.
        If Not System.Char.IsNumber(e.KeyChar) Then
            If Not Asc(e.KeyChar).ToString = 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Summarises the item progress of one order from the sDETPROG value of each of its detail
    ''' rows, matched against the progress constants in s3GBCode.
    ''' </summary>
    Private Function CheckItemStatus(ByVal myOrderNo As Long) As String
        Dim strProc As String = ""
        Dim rs1 As New ADODB.Recordset
        ' Picked is the start value, and it is kept when no rule below matches, e.g. when lines
        ' are assembled and packed but none picked.
        CheckItemStatus = "Picked"
        Dim myPicked As Boolean = False
        Dim myAssembled As Boolean = False
        Dim myPacked As Boolean = False
        Dim myAwaitingDel As Boolean = False
        Dim myDespatched As Boolean = False
        strProc = "SELECT * FROM s3ORDERDETAIL WHERE sORDERID=" & myOrderNo.ToString
        rs1.Open(strProc, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If rs1.RecordCount > 0 Then
            rs1.MoveFirst()
            Dim myDetProg As Long
            Do While rs1.EOF = False
                myDetProg = s3GBCode.FixNullInt(rs1.Fields("sDETPROG").Value)
                If myDetProg.ToString = s3GBCode.cnstPICKED Then myPicked = True
                myDetProg = s3GBCode.FixNullInt(rs1.Fields("sDETPROG").Value)
                If myDetProg.ToString = s3GBCode.cnstASSEMBLED Then myAssembled = True
                myDetProg = s3GBCode.FixNullInt(rs1.Fields("sDETPROG").Value)
                If myDetProg.ToString = s3GBCode.cnstPACKED Then myPacked = True
                myDetProg = s3GBCode.FixNullInt(rs1.Fields("sDETPROG").Value)
                If myDetProg.ToString = s3GBCode.cnstAWAITDEL Then myAwaitingDel = True
                myDetProg = s3GBCode.FixNullInt(rs1.Fields("sDETPROG").Value)
                If myDetProg.ToString = s3GBCode.cnstDESPATCHED Then myDespatched = True
                rs1.MoveNext()
            Loop
        End If
        rs1.Close()
        ' Later rules overwrite earlier ones: any mix of picked, assembled and packed without both
        ' picked and assembled gives Assembled, e.g. picked plus packed gives Assembled. An order
        ' with no detail rows gives No Status.
        If myPicked = False And myAssembled = False And myPacked = False Then CheckItemStatus = "No Status"
        If myPicked = True And myAssembled = False And myPacked = False Then CheckItemStatus = "Picked"
        If myPicked = False And myAssembled = True And myPacked = False Then CheckItemStatus = "Assembled"
        If myPicked = False And myAssembled = False And myPacked = True Then CheckItemStatus = "Packed"
        If myPicked = True And myAssembled = True And myPacked = True Then CheckItemStatus = "Assembled"
        If myPicked = True And myAssembled = True And myPacked = False Then CheckItemStatus = "Assembled"
        If myPicked = True And myAssembled = False And myPacked = True Then CheckItemStatus = "Assembled"
        ' Delivery states are tested last so they win over item states; when lines are both
        ' awaiting delivery and despatched the result is Awaiting Delivery.
        If myAwaitingDel = True And myDespatched = False Then CheckItemStatus = "Awaiting Delivery"
        If myDespatched = True And myAwaitingDel = False Then CheckItemStatus = "Despatched"
        If myDespatched = True And myAwaitingDel = True Then CheckItemStatus = "Awaiting Delivery"
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        pColourKey.Visible = False
    End Sub

    Private Sub btnColourKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColourKey.Click
        ' Centres the colour key panel inside pOpts, e.g. a 600-wide pOpts and a 200-wide panel
        ' give Left = 200.
        pColourKey.Left = pOpts.Width / 2 - pColourKey.Width / 2
        pColourKey.Top = pOpts.Height / 2 - pColourKey.Height / 2
        pColourKey.Visible = True
    End Sub

End Class
