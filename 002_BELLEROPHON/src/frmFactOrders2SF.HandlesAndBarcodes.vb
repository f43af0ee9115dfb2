' Prints factory-order barcode sheets and re-explodes handle and drawer items into an order.
' ExplodeHandles walks the order's exploded made-in lines. For each line it reads the bill of
' materials of its parts and adds a handle or drawer item through AddExplodedItem. The barcode
' buttons set shared print-state fields and call PrintBarCode, which attaches
' PrintDocumentOnPrintPageFromDLL as the page handler. That handler lays out fourteen orders per
' page, carrying its position between pages in those fields. GetPOStat and IsDoorPO supply the
' door-receipt text printed on each order.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports IDAutomation.Windows.Forms.LinearBarCode
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Drawing2D
Imports System.Math


Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    Private Sub ExplodeHandles(ByVal myOrdNo As String)
        'This Routine Explodes the Handles for all Currently Exploded Items - very simple version.
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim mySQL, myHandle, myDrawer As String
            Dim rsBOM, rsCNT As ADODB.Recordset
            Dim myPInt As Short
            Dim myRangeID, myNRID As Long
            Dim myLB As ListBox
            Dim myHIsEXP As Boolean

            myNRID = GetID("SYSID", "s3RANGES", "rRANGENAME='NOT REQUIRED'", myDad)

            myLB = New ListBox
            mySQL = ""
            rsCNT = New ADODB.Recordset
            rsBOM = New ADODB.Recordset
            myPInt = 0
            myRangeID = 0

            ' Normalises the order number to a plain integer before it is joined into SQL, e.g. "
            ' 0042" becomes "42". Non-numeric input throws and goes to the outer Catch.
            myOrdNo = CLng(myOrdNo).ToString

            mySQL = "SELECT *,s3ORDERHANDING.hCODE,s3ORDERDETAIL.SYSID AS ITEMID FROM s3ORDERDETAIL LEFT OUTER JOIN " & _
                    "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN " & _
                    "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID WHERE " & _
                    "(s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'True')" & _
                    " AND (ISNULL(s3ORDERDETAIL.sDETEXPLODED, 'False')='True')"

            ' Cursor type 1 (keyset) is used so RecordCount is filled in before the loop tests it.
            ' The same pattern is used for every recordset here.
            rsCNT.Open(mySQL, myDad.myConnection, 1, -1)
            If rsCNT.RecordCount > 0 Then
                rsCNT.MoveFirst()
                Do While Not rsCNT.EOF

                    myHIsEXP = False

                    myHandle = FixNullInt(rsCNT.Fields("sHANDLE").Value).ToString
                    myDrawer = FixNullInt(rsCNT.Fields("sDRAWER").Value).ToString
                    ' Each item in the returned list is used below as a parent stock ID whose bill
                    ' of materials is searched.
                    myLB = GetMyParts(FixNullInt(rsCNT.Fields("sITEM").Value), myDad)

                    myRangeID = FixNullInt(rsCNT.Fields("sRANGE").Value)

                    For myPInt = 0 To myLB.Items.Count - 1

                        'Insert BOM Based On Range Stuff here, for NR then the range chosen.
                        mySQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
                        mySQL = mySQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
                        mySQL = mySQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
                        mySQL = mySQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
                        mySQL = mySQL & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
                        mySQL = mySQL & "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, ISNULL(s3BILLOFMATERIALS.bQTY,1) AS BOMQTY, "
                        mySQL = mySQL & "ISNULL(s3BILLOFMATERIALS.bHANDING,0) AS BOMHANDING "
                        mySQL = mySQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
                        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
                        mySQL = mySQL & "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
                        mySQL = mySQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID RIGHT OUTER JOIN "
                        mySQL = mySQL & "s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID ON "
                        mySQL = mySQL & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
                        mySQL = mySQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
                        ' Only bought-in children (sMADEIN false) are wanted, costed either in the
                        ' line's own range or in the 'NOT REQUIRED' range fetched at the top.
                        mySQL = mySQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myLB.Items(myPInt).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
                        mySQL = mySQL & "AND (s3STOCKRANGECOSTING.sRANGEID = " & myRangeID.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & myNRID.ToString & ")"

                        ' rsBOM is one object reused for every part, so it must be closed at the
                        ' end of each pass before it can be opened again. Only its first record's
                        ' fields are read.
                        rsBOM.Open(mySQL, myDad.myConnection, 1, -1)

                        If rsBOM.RecordCount > 0 Then

                            ' Only type codes 2 and 3 go on to handle handling, the same codes
                            ' IsDoorPO counts as door lines.
                            If FixNullInt(rsBOM.Fields("sTYPECODE").Value) = 2 Or FixNullInt(rsBOM.Fields("sTYPECODE").Value) = 3 Then

                                ' A zero handle or drawer on the line falls back to the order's
                                ' defaults, then to each other. Example: handle 0, drawer 17,
                                ' default handle 0 gives handle 17.
                                If CDbl(myHandle) = 0 Then
                                    myHandle = GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad)
                                End If
                                If CDbl(myDrawer) = 0 Then
                                    myDrawer = GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad)
                                End If
                                If CDbl(myHandle) = 0 Then
                                    myHandle = myDrawer
                                End If
                                If CDbl(myDrawer) = 0 Then
                                    myDrawer = myHandle
                                End If
                                ' After the two swaps above, a zero drawer can only remain if the
                                ' handle is also zero, so this test marks the case where there is
                                ' nothing to add.
                                If CDbl(myDrawer) = 0 And CDbl(myDrawer) = 0 Then
                                    myHIsEXP = True
                                End If
                                If myHIsEXP = False Then

                                    Dim myCurhandcode As String
                                    Dim myGethandcode As Long

                                    ' The handing comes from the BOM link between the order item
                                    ' and this child; if it has no code, the order line's own
                                    ' handing code from the first query is used instead.
                                    myGethandcode = GetID("bHANDING", "s3BILLOFMATERIALS", "bSTOCKID= " & rsCNT.Fields("sITEM").Value.ToString & " AND bCHILD=" & rsBOM.Fields("bCHILD").Value.ToString, myDad)
                                    myCurhandcode = GetText("hCODE", "s3ORDERHANDING", "SYSID=" & myGethandcode.ToString, myDad)

                                    If myCurhandcode = "" And Not IsDBNull(rsCNT.Fields("hCODE").Value) Then
                                        myCurhandcode = rsCNT.Fields("hCODE").Value
                                    End If

                                    Dim myGetBOMHandle As String

                                    ' Only the results "DOOR" and "DRAW" add anything; any other
                                    ' result from WhichHandle skips the item.
                                    myGetBOMHandle = WhichHandle(FixNull(myCurhandcode))

                                    If myGetBOMHandle = "DOOR" Then


                                        Dim myBOMQTY As Integer
                                        ' The quantity comes from the BOM (1 when null). It gets
                                        ' one more when the item's sX is 600 or more, e.g. BOMQTY
                                        ' 2 with sX 600 gives 3. If the lookup fails, the quantity
                                        ' is left as it is.
                                        myBOMQTY = rsBOM.Fields("BOMQTY").Value
                                        Try
                                            Dim myRTH As Long
                                            myRTH = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & rsCNT.Fields("ITEMID").Value.ToString, myDad)
                                            If GetDouble("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & myRTH.ToString, myDad) >= 600 Then
                                                myBOMQTY = myBOMQTY + 1
                                            End If
                                        Catch ex As Exception

                                        End Try

                                        ' Door handing adds the handle ID, and the drawer branch
                                        ' below adds the drawer ID. Both link the new item to the
                                        ' source order line through ITEMID.
                                        AddExplodedItem(myOrdNo, myHandle, rsBOM.Fields("sRANGEID").Value.ToString, rsCNT.Fields("sCARCASS").Value.ToString, myBOMQTY.ToString, rsCNT.Fields("ITEMID").Value.ToString, GetBOMHanding(rsCNT.Fields("sITEM").Value.ToString, myLB.Items(myPInt).ToString))
                                    End If
                                    If myGetBOMHandle = "DRAW" Then


                                        Dim myBOMQTY As Integer
                                        myBOMQTY = rsBOM.Fields("BOMQTY").Value
                                        Try
                                            Dim myRTH As Long
                                            myRTH = GetID("sITEM", "s3ORDERDETAIL", "SYSID=" & rsCNT.Fields("ITEMID").Value.ToString, myDad)
                                            If GetDouble("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & myRTH.ToString, myDad) >= 600 Then
                                                myBOMQTY = myBOMQTY + 1
                                            End If
                                        Catch ex As Exception

                                        End Try

                                        AddExplodedItem(myOrdNo, myDrawer, rsBOM.Fields("sRANGEID").Value.ToString, rsCNT.Fields("sCARCASS").Value.ToString, myBOMQTY.ToString, rsCNT.Fields("ITEMID").Value.ToString, GetBOMHanding(rsCNT.Fields("sITEM").Value.ToString, myLB.Items(myPInt).ToString))

                                    End If

                                End If

                            End If
                        End If

                        rsBOM.Close()

                    Next

                    rsCNT.MoveNext()
                Loop
            End If

            ' rsCNT is only closed on the normal path. Any failure jumps to the Catch, which
            ' resets the cursor and reports the error.
            rsCNT.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            cMsgBoxOK("Ok", "There was an Error Trying to Re-Explode the Handles. Please contact I.T. for further assistance.", "Error", False, False)
        End Try
    End Sub

    Private Sub lviewFactOrders_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewFactOrders.SelectedIndexChanged
        ' The single-print button is usable only while a row is selected, which
        ' btnPrintOneBarCode_Click relies on.
        If lviewFactOrders.SelectedItems.Count > 0 Then
            btnPrintOneBarCode.Enabled = True
        Else
            btnPrintOneBarCode.Enabled = False
        End If
    End Sub

    Private Sub cboxOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.DropDown
        ' The list is rebuilt on every drop-down, so it reflects the table's current contents.
        PopOrdType(sender)
    End Sub

    Private Sub PopOrdType(ByRef myComboBox As ComboBox)
        Try
            Dim mySQL As String
            Dim rsOT As ADODB.Recordset
            Dim myInt As Short
            mySQL = ""
            rsOT = New ADODB.Recordset
            myInt = 0

            mySQL = "SELECT * FROM s3ORDERTYPELEVEL3"

            rsOT.Open(mySQL, myDad.myConnection, 1, -1)

            myComboBox.Items.Clear()

            ' "ALL" is always the first entry, ahead of the lDESC values from the table.
            myComboBox.Items.Add("ALL")

            If rsOT.RecordCount > 0 Then
                rsOT.MoveFirst()
                ' Steps by RecordCount rather than EOF, which the keyset cursor makes reliable.
                For myInt = 1 To rsOT.RecordCount
                    myComboBox.Items.Add(rsOT.Fields("lDESC").Value)
                    rsOT.MoveNext()
                Next
            End If

            rsOT.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Populating the Order Types.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxOrdType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxOrdType.KeyDown
        ' Keys are swallowed here and in KeyPress, so the value can only be picked from the list.
        e.Handled = True
    End Sub

    Private Sub cboxOrdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxOrdType.KeyPress
        e.Handled = True
    End Sub

    Private Sub btnPrintBarCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintBarCodes.Click
        If lviewFactOrders.Items.Count > 0 Then
            If cMsgBox("Yes", "No", "Print Bar Codes for all Orders in the List?", "Confirm Print", False, False) = 1 Then
                ' The refresh timer is stopped while printing runs and restarted afterwards. The
                ' print-state fields are reset so the page handler starts at row 0, 10 mm down, on
                ' a single page.
                tRefresh.Enabled = False
                myPrintMode = "ALL"
                ' Same reset as the print-all button. In SINGLE mode the page handler prints only
                ' the selected row.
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
            If cMsgBox("Yes", "No", "Print Bar Code for the Selected Order?", "Confirm Print", False, False) = 1 Then
                tRefresh.Enabled = False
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

        Dim doc As New System.Drawing.Printing.PrintDocument
        Dim myPD As New PrintDialog

        doc.DocumentName = myDocName

        Try
            ' The paper size is taken from the dialog's default printer settings. If this fails,
            ' the document keeps its own default.
            doc.DefaultPageSettings.PaperSize = myPD.PrinterSettings.DefaultPageSettings.PaperSize
        Catch ex As Exception

        End Try

        'Adds PrintDocumentOnPrintPageFromDLL as the PrintPage handler
        AddHandler doc.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL

        Try
            ' A configured printer name is used when set. Otherwise the document prints to its
            ' default printer.
            If cnstDOCPRINTER <> "" Then
                doc.PrinterSettings.PrinterName = cnstDOCPRINTER
                doc.Print()
            Else
                doc.Print()
            End If
        Catch ex As Exception
            Try
                ' Retries once on the dialog's printer. The shared state is reset first because a
                ' failed attempt may already have advanced it.
                doc.PrinterSettings.PrinterName = myPD.PrinterSettings.PrinterName
                myPrintDown = 10
                myPrintStart = 0
                myPrintMorePages = False
                myPrintPageNo = 1
                doc.Print()
            Catch ex2 As Exception
                cMsgBoxOK("Ok", "There was an Error Printing the Bar Codes.", "Error", False, False)
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Called by PrintDocument once per page. Position is carried between calls in myPrintDown (mm
    ''' from top), myPrintStart (first row of this page), myPrintPageNo and myPrintMorePages.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)

        Dim g As Graphics = ppea.Graphics
        Dim StartIndex As Short
        Dim myPrintFont As Font
        Dim myMetafile As Imaging.Metafile
        Dim myExpCnt As Short
        Dim myBarCode As Barcode

        StartIndex = 0

        'printing layout for A4 paper 
        g.PageUnit = GraphicsUnit.Millimeter

        g.PageScale = 1.0F

        myPrintFont = New Font(lblFont.Font, FontStyle.Bold)

        myBarCode = New Barcode
        myBarCode.ShowText = False
        myBarCode.BarHeightCM = 1.5
        myBarCode.XDimensionMILS = 20
        myBarCode.RefreshImage()

        ' StartIndex is really the last row index. In SINGLE mode it is 0, so the loop runs once
        ' and uses the selected item instead of row 0.
        If myPrintMode = "SINGLE" Then
            StartIndex = 0
        Else
            StartIndex = lviewFactOrders.Items.Count - 1
        End If

        g.DrawString("Factory Order Bar Codes" & " - " & "Date:" & Format(Now, "dd/MM/yyyy") & " - " & "Page No." & myPrintPageNo.ToString, New System.Drawing.Font("Tahoma", 14, FontStyle.Underline), System.Drawing.Brushes.Black, 5, myPrintDown)

        ' The header sits at 10 mm and the first row starts at 20 mm. Each row then advances
        ' 1+4+4+4+2+4 = 19 mm, so 14 rows end at 286 mm, within an A4 page.
        myPrintDown = myPrintDown + 10

        Dim myLineCN As Short
        myExpCnt = StartIndex
        myLineCN = 0

        Dim myOrderNo, myPOStat, myBatchStr As String
        Dim myOrderID As Long
        myOrderNo = ""
        myPOStat = ""

        For myExpCnt = myPrintStart To StartIndex

            If myPrintMode = "SINGLE" Then
                myPrintOrderNo = lviewFactOrders.SelectedItems(0).SubItems(0).Text
            Else
                myPrintOrderNo = lviewFactOrders.Items(myExpCnt).SubItems(0).Text
            End If

            Dim myPrintItem As ListViewItem = lviewFactOrders.Items(myExpCnt)
            If myPrintMode = "SINGLE" Then myPrintItem = lviewFactOrders.SelectedItems(0)

            ' Drops the first two characters of the list text and converts the rest to a number,
            ' e.g. "SO1234" gives 1234. The "SO" is put back when printing.
            myOrderID = Mid(myPrintOrderNo, 3, Len(myPrintOrderNo))

            myBatchStr = ""

            Dim mySSQLBATSTRQ As String

            ' Returns one row per batch of the order. The row holds the saw, the check-in flag,
            ' the total part quantity (PARTS) and the quantity with CUTstatus 3 (CUT).
            mySSQLBATSTRQ = "SELECT DISTINCT a.BATCHNO, a.BATCHSEQ, (SELECT cCOLOR FROM s3COLOURS " & _
                "WHERE (SYSID = (SELECT TOP (1) COLOUR FROM s3SAWLIST WHERE (BATCHNO = a.BATCHNO)))) AS COLOR, " & _
                "(SELECT TOP (1) MISSING FROM s3SAWLIST AS s3SAWLIST_4 WHERE (BATCHNO = a.BATCHNO)) AS MISSING, " & _
                "(SELECT SUM(QTY) AS Expr1 FROM s3SAWLIST AS s3SAWLIST_3 WHERE (BATCHNO = a.BATCHNO)) AS PARTS, " & _
                "(SELECT USERNAME FROM s3USER WHERE (SYSID = (SELECT TOP (1) USERADDED FROM s3SAWLIST AS s3SAWLIST_2 " & _
                "WHERE (BATCHNO = a.BATCHNO)))) AS [USER], " & _
                "ISNULL ((SELECT SUM(QTY) AS Expr1 FROM s3SAWLIST AS s3SAWLIST_1 WHERE (BATCHNO = a.BATCHNO) AND (CUTstatus = 3)), 0) AS CUT, " & _
                " s3ORDERBATCH.ORDERID, " & _
                " s3ORDERBATCH.CHECKIN,a.SAW " & _
                "FROM s3SAWLIST AS a INNER JOIN " & _
                "s3ORDERBATCH ON a.BATCHNO = s3ORDERBATCH.BATCHNO " & _
                "WHERE s3ORDERBATCH.ORDERID = " & myOrderID.ToString

            Dim myRSBATSTR As New ADODB.Recordset

            myRSBATSTR.Open(mySSQLBATSTRQ, myDad.myConnection, 1, , -1)

            Do While myRSBATSTR.EOF = False

                myBatchStr = myBatchStr & "(BATCH " & myRSBATSTR.Fields("BATCHNO").Value.ToString & " SAW " & myRSBATSTR.Fields("SAW").Value.ToString

                ' Status per batch is "Checked IN" if checked in; otherwise "Not Cut" when CUT is
                ' 0, "Cutting" while parts remain, e.g. PARTS 12 and CUT 5, and "On Rollers" once
                ' CUT reaches PARTS.
                If myRSBATSTR.Fields("CHECKIN").Value = True Then
                    myBatchStr = myBatchStr & " Checked IN) "
                Else
                    If myRSBATSTR.Fields("Cut").Value = 0 Then
                        myBatchStr = myBatchStr & " Not Cut"
                    ElseIf (myRSBATSTR.Fields("Parts").Value - myRSBATSTR.Fields("Cut").Value > 0) Then
                        myBatchStr = myBatchStr & " Cutting"
                    Else
                        myBatchStr = myBatchStr & " On Rollers"
                    End If
                    myBatchStr = myBatchStr & ") "
                End If

                myRSBATSTR.MoveNext()
            Loop

            myRSBATSTR.Close()

            Dim myOrdProgNo As String
            Try
                myOrderNo = ""
                ' Despite its name, myOrderNo holds the order's progress description. A failed
                ' lookup leaves it blank rather than stopping the page.
                myOrdProgNo = GetID("ORDPROGRESS", "s3ORDERS", "SYSID=" & myOrderID.ToString, myDad)
                myOrderNo = GetText("oDESCRIPTION", "s3ORDERPROGRESS", "SYSID=" & myOrdProgNo, myDad)
            Catch ex As Exception

            End Try


            Try
                myPOStat = ""
                ' A failed status lookup prints " (Error)" instead of aborting the print.
                myPOStat = GetPOStat(myOrderID.ToString)
            Catch ex As Exception
                myPOStat = " (Error)"
            End Try

            ' The numeric order ID is encoded. DPI is refreshed for the printer's graphics before
            ' the metafile is taken.
            myBarCode.DataToEncode = myOrderID
            myBarCode.RefreshPrinterDPI()

            myMetafile = myBarCode.Picture()

            ' The barcode is drawn at x 10 mm and the text lines at x 75 mm beside it. Batch
            ' details share the Units line at x 95 mm.
            g.DrawImage(myMetafile, 10, myPrintDown)

            myPrintDown = myPrintDown + 1

            g.DrawString("Order No: " & "SO" & myOrderID.ToString & " - " & myOrderNo, myPrintFont, System.Drawing.Brushes.Black, 75, myPrintDown)

            myPrintDown = myPrintDown + 4

            g.DrawString("Colour: " & myPrintItem.SubItems(1).Text & " - Range: " & myPrintItem.SubItems(5).Text, myPrintFont, System.Drawing.Brushes.Black, 75, myPrintDown)

            myPrintDown = myPrintDown + 4

            g.DrawString("Units: " & myPrintItem.SubItems(2).Text, myPrintFont, System.Drawing.Brushes.Black, 75, myPrintDown)

            g.DrawString("Batch No: " & myBatchStr, lblBatch.Font, System.Drawing.Brushes.Black, 95, myPrintDown)

            myPrintDown = myPrintDown + 4

            g.DrawString("Del Date: " & myPrintItem.SubItems(4).Text & myPOStat, myPrintFont, System.Drawing.Brushes.Black, 75, myPrintDown)

            myPrintDown = myPrintDown + 2

            g.DrawString("__________________________________________________________________________________", myPrintFont, System.Drawing.Brushes.Black, 10, myPrintDown)

            myPrintDown = myPrintDown + 4

            myLineCN = myLineCN + 1

            ' Page break after the 14th row only if rows remain. With exactly 14 orders, row 13 is
            ' not less than 13, so one page is printed.
            If myLineCN = 14 And myExpCnt < StartIndex Then
                myPrintMorePages = True
                myPrintPageNo = myPrintPageNo + 1
                Exit For
            Else
                ppea.HasMorePages = False
            End If

        Next

        If myPrintMorePages = True Then
            ppea.HasMorePages = True
            myPrintMorePages = False
            ' Exit For leaves myExpCnt on the last printed row, so the next page starts one after
            ' it. Example: 30 orders print rows 0-13, 14-27, then 28-29.
            myPrintStart = myExpCnt + 1
            myPrintDown = 10
        Else
            ' The page number resets only after the last page, ready for the next print job.
            myPrintPageNo = 1
        End If

    End Sub

    Private Function GetPOStat(ByVal myOrderNo As String) As String
        Dim mySQL As String
        Dim myPOStat As String
        Dim rsPOL As ADODB.Recordset
        Dim foundDoorIsRec, notfoundDoorIsRec As Boolean

        ' The default text is kept when no door PO gives either flag.
        myPOStat = " (Not Ordered or No Doors)"
        mySQL = ""
        rsPOL = New ADODB.Recordset


        foundDoorIsRec = False
        notfoundDoorIsRec = False

        ' PO numbers come from the order lines first. Only when none exist is the purchase
        ' collation table checked.
        mySQL = "SELECT DISTINCT sPONO FROM s3ORDERDETAIL WHERE sORDERID=" & myOrderNo & " AND ISNULL(sPONO, 0) > 0"
        rsPOL.Open(mySQL, myDad.myConnection, 1, -1)
        If rsPOL.RecordCount > 0 Then
            rsPOL.MoveFirst()
            Do While rsPOL.EOF = False
                If IsDoorPO(rsPOL.Fields("sPONO").Value.ToString) Then
                    foundDoorIsRec = IsRec(rsPOL.Fields("sPONO").Value.ToString)
                End If
                If IsDoorPO(rsPOL.Fields("sPONO").Value.ToString) Then
                    notfoundDoorIsRec = IsNotRec(rsPOL.Fields("sPONO").Value.ToString)
                End If
                rsPOL.MoveNext()
            Loop
        Else ' if no po's at orderdetail, check purcahse collation
            rsPOL.Close()
            mySQL = "SELECT DISTINCT POID FROM s3POCOLLATION WHERE ORDNO=" & myOrderNo & " AND ISNULL(POID, 0) > 0"
            rsPOL.Open(mySQL, myDad.myConnection, 1, -1)
            If rsPOL.RecordCount > 0 Then
                rsPOL.MoveFirst()
                Do While rsPOL.EOF = False
                    If IsDoorPO(rsPOL.Fields("POID").Value.ToString) Then
                        foundDoorIsRec = IsRec(rsPOL.Fields("POID").Value.ToString)
                    End If
                    If IsDoorPO(rsPOL.Fields("POID").Value.ToString) Then
                        notfoundDoorIsRec = IsNotRec(rsPOL.Fields("POID").Value.ToString)
                    End If
                    rsPOL.MoveNext()
                Loop
            End If

        End If
        rsPOL.Close()

        ' Both flags give "Part Received", only received gives "Received", and only not-received
        ' gives "Not Received".
        If foundDoorIsRec And notfoundDoorIsRec Then
            myPOStat = " (Doors Part Received)"
        End If
        If foundDoorIsRec And Not notfoundDoorIsRec Then
            myPOStat = " (Doors Received)"
        End If
        If Not foundDoorIsRec And notfoundDoorIsRec Then
            myPOStat = " (Doors Not Received)"
        End If

        Return myPOStat
    End Function

    Private Function IsDoorPO(ByVal myPONo As String) As Boolean
        Dim myReturn As Boolean
        Dim mySQL As String
        Dim rsPOL As ADODB.Recordset
        myReturn = False
        mySQL = ""
        rsPOL = New ADODB.Recordset
        mySQL = "SELECT COUNT(s3POLINE.SYSID) AS RECCNT " & _
                "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN " & _
                "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN " & _
                "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN " & _
                "s3POLINE ON s3STOCKRANGECOSTING.SYSID = s3POLINE.pSTOCKCRANGECOSTID "
        ' Counts PO lines whose stock type code is 2 or 3.
        mySQL = mySQL & "WHERE (s3POLINE.pPONO = " & myPONo & ") AND (s3STOCKTYPES.sTYPECODE IN (2, 3))"
        rsPOL.Open(mySQL, myDad.myConnection, 1, -1)
        ' COUNT always returns one row, so the field is read without an EOF check.
        If rsPOL.Fields("RECCNT").Value > 0 Then
            'True = PO has Door Purchases on it.
            myReturn = True
        End If
        rsPOL.Close()
        Return myReturn
    End Function


End Class
