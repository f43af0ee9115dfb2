' Prints one barcode label per qualifying line of every order in the factory order list, and moves
' all items of the current order to Awaiting Delivery, Despatched or Delivered Not Signed. For
' each order, the print button opens a query into the shared recordset myAPPLRS and stores the
' delivery address in sApplDelAdd. It then prints one PrintDocument per row, and each document's
' PrintPage handler reads whichever row myAPPLRS is positioned on. The bulk status handlers stop
' the refresh timers and write each list line's status to s3ORDERDETAIL, recolouring the row as
' they go. Stock and order-level updates run only when every line succeeded, and afterwards the
' item list is reloaded and the timers are restored from chkHoldRef.
Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form


#Region "APPL"

    ''' <summary>
    ''' Runs only after the access check and a Yes to the confirmation, then works through every
    ''' order in lviewFactOrders, printing one label per matching order-detail row.
    ''' </summary>
    Private Sub btnPrintAppl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintAppl.Click

        'create print dialog
        'create print document
        'find items to print
        'print page

        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        Dim sSQL As String
        Dim myRESP As Long

        Dim lvi As ListViewItem = Nothing
        ' Only a vbOK result carries on, so answering No leaves the button and cursor untouched.
        myRESP = cMsgBox("Yes", "No", "This may take a while depending on the number of orders in the list. Continue?", "Please Confirm", False, False)
        If myRESP <> vbOK Then Exit Sub
        ' The button is disabled and the wait cursor set before the Try, and both are undone in
        ' the Finally block, even when the loop throws.
        btnPrintAppl.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        sSQL = ""
        ' The dialog is never shown; it is used only for its PrinterSettings, so the label paper
        ' size can be copied onto each PrintDocument.
        Dim pdQue As New PrintDialog()
        Try
        For Each lvi In lviewFactOrders.Items

            '----------------------------------------------THIS GETS ALL THE DRAWERS FOR EACH ORDER

            sSQL = "SELECT s3ORDERDETAIL.SYSID, s3ORDERDETAIL.sITEM AS STOCKID, s3ORDERDETAIL.sQTY AS QTY, s3STOCKDESCRIPTION_1.sOURCODE AS CODE, "
            sSQL = sSQL & "s3ORDERHANDING.hCODE AS HANDING, s3ORDERDECOREND.dCODE AS DECCODE, s3ORDERDECORENDHAND.dCODE AS DECHAND, "
            sSQL = sSQL & "s3STOCKDESCRIPTION_2.sOURCODE AS HANDLE, s3STOCKDESCRIPTION_1.sSHORTDESC AS ITEMDESC, s3RANGES.rRANGENAME AS RANGE, "
            sSQL = sSQL & "s3COLOURS.SYSID as sCARCCOL,s3RANGES.SYSID as sRANGEID," 'COLOUR CODES AND IDs SENT TO APPL

            sSQL = sSQL & "s3COLOURS.cNAME AS CARCASS, s3STOCKSTRUCTURE.sX AS WIDTH, s3STOCKSTRUCTURE.sY AS HEIGHT, s3STOCKSTRUCTURE.sZ AS DEPTH, "
            sSQL = sSQL & "ISNULL(s3STOCKDESCRIPTION_1.sTAGGED, 'False') AS TAGGED, s3STOCKDESCRIPTION_1.sMADEIN AS MADEIN, "
            sSQL = sSQL & "CAST(s3STOCKTYPES.sTYPECODE AS int) AS TYPECODE, ISNULL(s3ORDERDETAIL.sDETPROG, 0) AS DETPROG, "
            sSQL = sSQL & "ISNULL(s3ORDERDETAIL.sDRAWERSMADE, 'False') AS DRAWERSMADE, s3STOCKDESCRIPTION.sOURCODE AS DRAWER, "
            sSQL = sSQL & "s3ORDERDETAIL.sLENGTH,s3ORDERDETAIL.sWIDTH, s3ORDERDETAIL.sORDERID, s3ORDERINFO.sCUSTREF, s3CUSTOMER.NAME, s3ORDERINFO.sACTDATE "
            sSQL = sSQL & "FROM s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_2 RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERS LEFT OUTER JOIN "
            sSQL = sSQL & "s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID RIGHT OUTER JOIN "
            sSQL = sSQL & "s3ORDERDETAIL ON s3ORDERINFO.sORDERID = s3ORDERDETAIL.sORDERID LEFT OUTER JOIN "
            sSQL = sSQL & "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
            sSQL = sSQL & "s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
            sSQL = sSQL & "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID ON "
            sSQL = sSQL & "s3STOCKDESCRIPTION_2.sSTOCKID = s3ORDERDETAIL.sHANDLE LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3STOCKTYPES RIGHT OUTER JOIN "
            sSQL = sSQL & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION_1.sSTOCKTYPE ON "
            sSQL = sSQL & "s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION_1.sSTOCKID "
            ' The order id is the first subitem with its first two characters dropped, e.g.
            ' "SO1234" gives Mid from 3 = "1234" and Val = 1234; text with no leading digits gives
            ' 0. Exploded lines are excluded.
            sSQL = sSQL & "WHERE (s3ORDERDETAIL.sORDERID = " & Val(Mid(lvi.SubItems(0).Text, 3, Len(lvi.SubItems(0).Text))).ToString & ") AND ISNULL(sEXPLODED,'False')='False' "
            ' sBtnSQL is spliced in verbatim as the IN list, so it must already be a
            ' comma-separated list of numeric type codes.
            sSQL = sSQL & "AND (s3STOCKTYPES.sTYPECODE IN (" & sBtnSQL & ") )"
            'so that it doesn't pick up the raw materials like worktops

            myAPPLRS.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

            ' The keyset cursor gives a real RecordCount, so an order with no matching lines skips
            ' both the address lookup and printing.
            If myAPPLRS.RecordCount > 0 Then
                'now go out and get the delivery address
                sApplDelAdd = GetDelAddress(myAPPLRS.Fields("sORDERID").Value.ToString)
                ' The address is fetched once per order, and every label of that order reuses the
                ' same sApplDelAdd.
                myAPPLRS.MoveFirst()

                ' One label is printed per detail row whatever its QTY; the quantity is printed on
                ' the label instead.
                Do While myAPPLRS.EOF = False
                    ' A new PrintDocument is built for each row, and HasMorePages is never set, so
                    ' each Print call produces exactly one label page.
                    Dim printdoc As New PrintDocument
                    printdoc.DocumentName = "Printing a Barcode"
                    ' The handler reads myAPPLRS's current row, so MoveNext must stay after Print;
                    ' moving first would print the next row's data.
                    AddHandler printdoc.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL_ApplLabels

                    Try
                        ' With no label printer configured, both documents keep the system default
                        ' printer and only the paper size is copied.
                        If cnstLBLPRINTER <> "" Then
                            printdoc.PrinterSettings.PrinterName = cnstLBLPRINTER
                            pdQue.PrinterSettings.PrinterName = cnstLBLPRINTER
                            'This is needed for the labels to align printing
                            printdoc.DefaultPageSettings.PaperSize = pdQue.PrinterSettings.DefaultPageSettings.PaperSize
                            printdoc.Print()
                        Else
                            printdoc.DefaultPageSettings.PaperSize = pdQue.PrinterSettings.DefaultPageSettings.PaperSize
                            printdoc.Print()
                        End If
                    Catch ex As Exception
                        ' A failed print only shows the order number and the loop moves on to that
                        ' order's next row.
                        cMsgBoxOK("Ok", "Error on Print for SO" & Mid(lvi.SubItems(0).Text, 3, Len(lvi.SubItems(0).Text)).ToString, "Print Error", False, False)
                    End Try
                    ' Advances to the next detail row only after Print has returned, so each label
                    ' used the row it was printed for.
                    myAPPLRS.MoveNext()
                Loop

            End If
            ' myAPPLRS is reused for every order, so it has to be closed before the next Open on
            ' the following order.
            myAPPLRS.Close()
        Next
        Finally
            ' Closes the recordset when an exception left it open, so a later press can open it
            ' again.
            If myAPPLRS.State <> ObjectStateEnum.adStateClosed Then myAPPLRS.Close()
            btnPrintAppl.Enabled = True
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Builds a one-line delivery address for an order, or returns an empty string when the order
    ''' has no address marked DELIVERY = 'Y'.
    ''' </summary>
    Private Function GetDelAddress(ByVal myOrdNo As String) As String
        Dim sSQL, sAdd As String
        Dim rsAddr As New ADODB.Recordset
        sSQL = ""
        sAdd = ""
        sSQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3CUSTOMER.ACCOUNTNO AS CUSTREF, s3CUSTOMER.NAME AS CUSTNAME, "
        sSQL = sSQL & "s3CUSTOMERADDRESSES.ADDRESS1 AS CUSTADD1, s3CUSTOMERADDRESSES.ADDRESS2 AS CUSTADD2, "
        sSQL = sSQL & "s3CUSTOMERADDRESSES.ADDRESS3 AS CUSTADD3, s3CUSTOMERADDRESSES.ADDRESS4 AS CUSTADD4, "
        sSQL = sSQL & "s3CUSTOMERADDRESSES.ADDRESS5 AS CUSTADD5, s3CUSTOMERADDRESSES.POSTCODE AS CUSTPCODE, "
        sSQL = sSQL & "s3CUSTOMERADDRESSES.SYSID "
        sSQL = sSQL & "FROM s3CUSTOMERADDRESSES LEFT OUTER JOIN "
        sSQL = sSQL & "s3CUSTOMER ON s3CUSTOMERADDRESSES.CUSTOMERID = s3CUSTOMER.SYSID RIGHT OUTER JOIN "
        sSQL = sSQL & "s3ORDERS ON s3CUSTOMERADDRESSES.SYSID = s3ORDERS.DELADDID "
        ' The filter on the address table drops the outer-joined rows that have no address, and
        ' DESC ordering puts the highest address SYSID first, the only row read.
        sSQL = sSQL & "WHERE (s3ORDERS.SYSID = " & Val(myOrdNo).ToString & ")  AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') "
        sSQL = sSQL & "ORDER BY s3CUSTOMERADDRESSES.SYSID DESC"
        rsAddr.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsAddr.RecordCount > 0 Then
            ' Each part passes through FixNull and is followed by a comma even when blank, e.g. "1
            ' High St,,Town,,,AB1 2CD".
            sAdd = sAdd & FixNull(rsAddr.Fields("CUSTADD1").Value) & ","
            sAdd = sAdd & FixNull(rsAddr.Fields("CUSTADD2").Value) & ","
            sAdd = sAdd & FixNull(rsAddr.Fields("CUSTADD3").Value) & ","
            sAdd = sAdd & FixNull(rsAddr.Fields("CUSTADD4").Value) & ","
            sAdd = sAdd & FixNull(rsAddr.Fields("CUSTADD5").Value) & ","
            sAdd = sAdd & FixNull(rsAddr.Fields("CUSTPCODE").Value)
        End If
        rsAddr.Close()
        GetDelAddress = sAdd
    End Function
    ''' <summary>
    ''' Draws one label for the current row of myAPPLRS, using sApplDelAdd from the caller, so it is
    ''' only valid while that recordset is open and positioned.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL_ApplLabels(ByVal sender As Object, ByVal ppea As PrintPageEventArgs)
        ' The item barcode packs detail SYSID, stock code and quantity separated by pipes, e.g.
        ' "512|BW600|2".
        Barcode2.DataToEncode = myAPPLRS.Fields("SYSID").Value.ToString & "|" & myAPPLRS.Fields("CODE").Value.ToString & "|" & myAPPLRS.Fields("QTY").Value.ToString
        Barcode3.DataToEncode = myAPPLRS.Fields("sORDERID").Value.ToString
        Dim graphicsObj As Graphics = ppea.Graphics
        ' With millimetre units and scale 1, every coordinate below is in millimetres from the
        ' top-left of the printable page.
        graphicsObj.PageUnit = GraphicsUnit.Millimeter
        graphicsObj.PageScale = 1
        Dim labelFont As Font
        Dim smallFont As Font
        Dim smallestFont As Font
        labelFont = New Font("Tahoma", 9.75, FontStyle.Regular)
        smallFont = New Font("Tahoma", 13, FontStyle.Bold)
        smallestFont = New Font("Tahoma", 8, FontStyle.Regular)
        'Either use mm(...GraphicsUnit.Millimeter) or inches (GraphicsUnit.inches)
        Barcode2.RefreshPrinterDPI()
        ' Both barcodes are refreshed for the printer's DPI before their Picture metafiles are
        ' read.
        Barcode3.RefreshPrinterDPI()
        Dim i1 As Metafile = Barcode2.Picture
        Dim i2 As Metafile = Barcode3.Picture
        ' The order barcode is drawn at 23 mm and the item barcode at 50 mm, below the text blocks
        ' drawn at 4 to 22 mm and 37 to 48 mm.
        graphicsObj.DrawImage(i2, 0, 23)
        graphicsObj.DrawImage(i1, 0, 50)
        Dim myQty As Integer
        ' The string is converted to Integer implicitly under Option Strict Off; a QTY that is not
        ' a whole number would throw inside the print handler.
        myQty = myAPPLRS.Fields("QTY").Value.ToString
        Dim stkText As String
        stkText = myAPPLRS.Fields("CODE").Value.ToString
        Dim DescText As String
        DescText = myAPPLRS.Fields("ITEMDESC").Value.ToString
        Dim RangeText As String
        RangeText = myAPPLRS.Fields("RANGE").Value.ToString
        'This replaces the range name with an alias predefined.
        Dim sRangeAlias As String
        ' An empty result means no alias is defined, and the range name is kept.
        sRangeAlias = GetRangeAliasName(RangeText)
        If sRangeAlias <> "" Then
            RangeText = sRangeAlias
        End If
        Dim CarcText As String
        CarcText = myAPPLRS.Fields("CARCASS").Value.ToString
        graphicsObj.DrawString("Order No:SO" & myAPPLRS.Fields("sORDERID").Value.ToString, smallFont, Brushes.Black, 2, 4)
        graphicsObj.DrawString("Customer Ref:" & myAPPLRS.Fields("sCUSTREF").Value.ToString, labelFont, Brushes.Black, 2, 9)
        graphicsObj.DrawString("Customer:" & myAPPLRS.Fields("NAME").Value.ToString, labelFont, Brushes.Black, 2, 12)
        ' Addresses longer than 41 characters are split over two lines, e.g. 60 characters give
        ' characters 1 to 41 at 16 mm and 42 to 60 at 19 mm. The delivery date then moves down
        ' from 19 mm to 22 mm.
        If Len(sApplDelAdd) > 41 Then
            graphicsObj.DrawString(Mid(sApplDelAdd, 1, 41), smallestFont, Brushes.Black, 2, 16)
            graphicsObj.DrawString(Mid(sApplDelAdd, 42, Len(sApplDelAdd)), smallestFont, Brushes.Black, 2, 19)
            ' The delivery date is always printed day first as dd/MM/yyyy, whatever the machine's
            ' locale.
            graphicsObj.DrawString("Del Date:" & Format(myAPPLRS.Fields("sACTDATE").Value, "dd/MM/yyyy").ToString, labelFont, Brushes.Black, 2, 22)
        Else
            graphicsObj.DrawString(sApplDelAdd, smallestFont, Brushes.Black, 2, 16)
            graphicsObj.DrawString("Del Date:" & Format(myAPPLRS.Fields("sACTDATE").Value, "dd/MM/yyyy").ToString, labelFont, Brushes.Black, 2, 19)
        End If

        graphicsObj.DrawString(stkText & " X " & myQty.ToString, smallFont, Brushes.Black, 2, 37)
        graphicsObj.DrawString(DescText, labelFont, Brushes.Black, 2, 42)
        graphicsObj.DrawString(RangeText, labelFont, Brushes.Black, 2, 45)
        graphicsObj.DrawString(CarcText, labelFont, Brushes.Black, 2, 48)
        ' Fonts are created for each page, so they are disposed at the end of each call.
        labelFont.Dispose()
        smallFont.Dispose()
        smallestFont.Dispose()

    End Sub
#End Region

    ''' <summary>
    ''' Acts only when an item is selected, and sets myUpdateOrdProg before calling
    ''' UpdateOrdDetProgress.
    ''' </summary>
    Private Sub cmsAwaitDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsAwaitDel.Click
        If lviewItems.SelectedItems.Count > 0 Then

            myUpdateOrdProg = True
            'Update the current record's progress
            UpdateOrdDetProgress(cnstAWAITDEL, "AWAITDEL")

        End If
    End Sub

    ''' <summary>
    ''' Sets every line of the current order to Awaiting Delivery, and moves the order itself to
    ''' that progress only when no line failed.
    ''' </summary>
    Private Sub cmsAllAwaitDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsAllAwaitDel.Click
        Dim i As Short
        Dim myRESP As Long
        Dim blLineFailed As Boolean = False
        myRESP = cMsgBox("Yes", "No", "Change All Items Status to Awaiting Delivery?", "Confirm Change", False, False)
        If myRESP <> vbOK Then Exit Sub

        myUpdateOrdProg = True

        ' Both refresh timers stay off through the loop and the reload, and are re-enabled at the
        ' end only if chkHoldRef is unchecked.
        tRefresh.Enabled = False
        tRefreshItems.Enabled = False

        ' With an empty list the loop does not run, and the order progress is still updated
        ' because no line failed.
        For i = 0 To (lviewItems.Items.Count - 1)
            ' A failure on one line is noted and the loop goes on to the next line. The list
            ' reload afterwards shows what was actually stored.
            Try
                ' Subitem 14 holds the detail SYSID used as the key, and subitem 15 shows the
                ' progress code written back to the list.
                UpdateData("s3ORDERDETAIL", "sDETPROG", cnstAWAITDEL, "SYSID=" & lviewItems.Items(i).SubItems(14).Text)
                lviewItems.Items(i).SubItems(15).Text = cnstAWAITDEL
                lviewItems.Items(i).ForeColor = Color.White
                lviewItems.Items(i).BackColor = Color.LightBlue
                ' Colour rules are applied in order: white on light blue by default, black when
                ' subitem 13 is "Yes", and dark blue when subitem 17 is "False", which wins over
                ' the black.
                If lviewItems.Items(i).SubItems(13).Text = "Yes" Then
                    lviewItems.Items(i).ForeColor = Color.Black
                    lviewItems.Items(i).BackColor = Color.LightBlue
                End If
                If lviewItems.Items(i).SubItems(17).Text = "False" Then
                    lviewItems.Items(i).ForeColor = Color.DarkBlue
                    lviewItems.Items(i).BackColor = Color.LightBlue
                End If
            Catch ex As Exception
                blLineFailed = True
            End Try
        Next

        ' A single failed line keeps the order's progress where it was, while the lines that did
        ' succeed stay saved.
        If blLineFailed = False Then
        UpdateOrderProgress(cnstAWAITDEL)
        Else
            cMsgBoxOK("Ok", "There was an Error Updating the Item Status.", "Error", False, False)
        End If
        'Update the items in the list view
        GetOrdDetail(myOrderNo)

        tRefresh.Enabled = Not chkHoldRef.Checked
        tRefreshItems.Enabled = Not chkHoldRef.Checked

        CalcAssembledUnits()
    End Sub

    ''' <summary>
    ''' Sets every line to Despatched and, only if all lines succeed, backflushes stock for the
    ''' order and moves it to Despatched.
    ''' </summary>
    Private Sub cmsAllDesp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsAllDesp.Click
        Dim i As Short
        Dim myRESP As Long
        Dim strSYSID As String
        Dim blLineFailed As Boolean = False
        myRESP = cMsgBox("Yes", "No", "Change All Items Status to Despatched?", "Confirm Change", False, False)
        If myRESP <> vbOK Then Exit Sub

        Cursor.Current = Cursors.WaitCursor

        myUpdateOrdProg = True

        tRefresh.Enabled = False
        tRefreshItems.Enabled = False

        For i = 0 To (lviewItems.Items.Count - 1)
            Try
                strSYSID = lviewItems.Items(i).SubItems(14).Text
                UpdateData("s3ORDERDETAIL", "sDETPROG", cnstDESPATCHED, "SYSID=" & strSYSID)
                ' Also marks lines whose sTFITEMID points at this line's SYSID, so linked lines
                ' move to Despatched with it.
                UpdateData("s3ORDERDETAIL", "sDETPROG", cnstDESPATCHED, "sTFITEMID=" & strSYSID)
                lviewItems.Items(i).SubItems(15).Text = cnstDESPATCHED
                lviewItems.Items(i).ForeColor = Color.White
                lviewItems.Items(i).BackColor = Color.DeepSkyBlue
                If lviewItems.Items(i).SubItems(13).Text = "Yes" Then
                    lviewItems.Items(i).ForeColor = Color.Black
                    lviewItems.Items(i).BackColor = Color.DeepSkyBlue
                End If
                If lviewItems.Items(i).SubItems(17).Text = "False" Then
                    lviewItems.Items(i).ForeColor = Color.DarkBlue
                    lviewItems.Items(i).BackColor = Color.DeepSkyBlue
                End If
            Catch ex As Exception
                blLineFailed = True
            End Try

        Next

        ' Backflush runs first, then non-exploded lines get sBFLUSH = 'True', then the order
        ' progress changes, and the message confirms none of these ran after a failure.
        If blLineFailed = False Then
        'stock delivery process
        BackFlushItem("sORDERID=" & myOrderNo.ToString, myDad, "SO DELIVERY")

        UpdateData("s3ORDERDETAIL", "sBFLUSH", "'True'", "sORDERID=" & myOrderNo.ToString & " AND ISNULL(sEXPLODED,'False')='False'")

        UpdateOrderProgress(cnstDESPATCHED)
        Else
            cMsgBoxOK("Ok", "One or more items could not be updated. Stock and order status were not changed.", "Status Problem", False, False)
        End If
        'Update the items in the list view
        GetOrdDetail(myOrderNo)

        tRefresh.Enabled = Not chkHoldRef.Checked
        tRefreshItems.Enabled = Not chkHoldRef.Checked

        CalcAssembledUnits()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Allowed only when the order's ORDPROGRESS is at or above cnstINVOICED; otherwise nothing is
    ''' changed and a message explains why.
    ''' </summary>
    Private Sub cmsAllDelNotSigned_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsAllDelNotSigned.Click
        Dim i As Short
        Dim myRESP As Long
        Dim blhasinvorbelow As Boolean
        Dim intCurrProg As Integer
        Dim blLineFailed As Boolean = False
        blhasinvorbelow = False
        ' The current progress is read from s3ORDERS, not from the list, so the check uses the
        ' stored value.
        intCurrProg = GetID("ORDPROGRESS", "s3ORDERS", "SYSID=" & myOrderNo.ToString, myDad)
        If intCurrProg < cnstINVOICED Then
            blhasinvorbelow = True
        End If
        If blhasinvorbelow = False Then
            myRESP = cMsgBox("Yes", "No", "Change All Items Status to Delivered Not Signed?", "Confirm Change", False, False)
            If myRESP <> vbOK Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            myUpdateOrdProg = True
            tRefresh.Enabled = False
            tRefreshItems.Enabled = False
            For i = 0 To (lviewItems.Items.Count - 1)
                Try
                    UpdateData("s3ORDERDETAIL", "sDETPROG", cnstDELNOTSIGNED, "SYSID=" & lviewItems.Items(i).SubItems(14).Text)
                    lviewItems.Items(i).SubItems(15).Text = cnstDELNOTSIGNED
                    lviewItems.Items(i).ForeColor = Color.White
                    lviewItems.Items(i).BackColor = Color.CornflowerBlue
                    If lviewItems.Items(i).SubItems(13).Text = "Yes" Then
                        lviewItems.Items(i).ForeColor = Color.Black
                        lviewItems.Items(i).BackColor = Color.CornflowerBlue
                    End If
                    If lviewItems.Items(i).SubItems(17).Text = "False" Then
                        lviewItems.Items(i).ForeColor = Color.DarkBlue
                        lviewItems.Items(i).BackColor = Color.CornflowerBlue
                    End If
                Catch ex As Exception
                    blLineFailed = True
                End Try
            Next
            If blLineFailed = False Then
            '---DESPATCH POPULATE <<<<<
            SetStockLevels(myOrderNo.ToString, "")

            UpdateData("s3ORDERDETAIL", "sBFLUSH", "'True'", "sORDERID=" & myOrderNo.ToString & " AND ISNULL(sEXPLODED,'False')='False'")

            UpdateOrderProgress(cnstDELNOTSIGNED)
            ' The order's progress becomes Delivered Not Signed, while its ORDSTATUS is set
            ' separately to cnstDELIVERED.
            UpdateData("s3ORDERS", "ORDSTATUS", cnstDELIVERED, "SYSID=" & myOrderNo.ToString)
            Else
                cMsgBoxOK("Ok", "One or more items could not be updated. Stock and order status were not changed.", "Status Problem", False, False)
            End If
            'Update the items in the list view
            GetOrdDetail(myOrderNo)
            tRefresh.Enabled = Not chkHoldRef.Checked
            tRefreshItems.Enabled = Not chkHoldRef.Checked
            CalcAssembledUnits()
            Cursor.Current = Cursors.Default
        Else
            cMsgBoxOK("Ok", "Cannot Change the status of the Items as the Progress of the Order is Not Invoiced or above.", "Status Problem", False, False)
        End If

    End Sub

    Private Sub cbWorktops_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWorktops.CheckedChanged

    End Sub
    ''' <summary>
    ''' Holding refresh stops both timers at once; unchecking starts both again, matching the Not
    ''' chkHoldRef.Checked rule used after each bulk update.
    ''' </summary>
    Private Sub chkHoldRef_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHoldRef.CheckedChanged
        If chkHoldRef.Checked = True Then
            tRefresh.Enabled = False
            tRefreshItems.Enabled = False
        Else
            tRefresh.Enabled = True
            tRefreshItems.Enabled = True
        End If

    End Sub

End Class
