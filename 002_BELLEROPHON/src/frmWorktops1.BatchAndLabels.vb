' Loads a worktop cutting batch into two list views, prints barcode labels for its pieces and
' offcuts, and keeps the stock of reusable offcuts in s3WORKOFFCUTS. Reads go through
' OpenWithParameters, which binds each value to the next ? marker as an ADO Command parameter;
' inserts and deletes use OleDbCommand on myDad.myOleConnection. Each print path fills the shared
' form fields (myItemCode, myItemDesc, myOrderNO and the rest) and then calls Print, whose
' PrintPage handler reads those fields, so they must be set before Print. A description starting
' with "Offcut" switches the handler to the offcut layout. The label and mark-as-done menus parse
' the text of myGlobalBox entries: the length comes before " :" or after ":", and the id comes
' after "|".
Imports ADODB
Imports System.Data.OleDb


Partial Public Class frmWorktops1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds lvData and lvDataOff from the open rows of the batch typed in tbBatchNo, then hands
    ''' over to ComputeOFF and ComputeNew.
    ''' </summary>
    Private Sub LoadMyBatch()
        Cursor = Cursors.WaitCursor
        lvData.Items.Clear()
        lvDataOff.Items.Clear()
        flpanel1.Controls.Clear()
        ' iORD counts the batch rows that share a row's colour, so ORDER BY iORD DESC lists the
        ' busiest colour first; with 5 red rows and 2 blue, all red rows come first, each colour
        ' then sorted by part code, supplier code and longest length. Only rows with wDONE='FALSE'
        ' are returned, and EDGE is 'X' when the detail has no handing row.
        Dim Tstr As String = "SELECT (SELECT COUNT(wCOL) FROM  s3WORKTOPBATCH where wCOL=a.wCOL and wBATCH=?) as iORD,ISNULL(s3ORDERHANDING.hCODE,'X') as EDGE, a.wORDDET as mySYS,a.wPart, s3STOCKDESCRIPTION.sOURCODE,  s3COLOURS.cNAME, s3COLOURS.cCOLOR, a.wCol, a.wLen,a.wOFF,  a.WTOPCODE, a.wDATE, a.wDATETO,  a.wBATCH, a.wSONO, a.wDONE, s3STOCKSUPPLIERS.sSUPPCODE,a.SYSID as jSYS, " & _
                    "s3STOCKSTRUCTURE.sZ " & _
                    "FROM s3WORKTOPBATCH a  " & _
                    "INNER JOIN s3ORDERDETAIL ON a.wORDDET=s3ORDERDETAIL.SYSID LEFT OUTER JOIN " & _
                    "s3ORDERHANDING ON  s3ORDERHANDING.SYSID=s3ORDERDETAIL.sHANDING INNER JOIN " & _
                    "s3STOCKDESCRIPTION ON  a.wPart = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN " & _
                    "s3COLOURS ON a.wCol = s3COLOURS.SYSID INNER JOIN " & _
                    "s3STOCKTYPES  ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID  INNER JOIN " & _
                    "s3STOCKCOLMATMATCHES ON a.wCol = s3STOCKCOLMATMATCHES.cCOLOURID  INNER JOIN " & _
                    "s3STOCKSTRUCTURE ON  s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID " & _
                    "AND   s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE  INNER JOIN " & _
                    "s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID   " & _
                    "AND  (SELECT SYSID from s3RANGES where SYSID = s3ORDERDETAIL.sRANGE) = s3STOCKRANGECOSTING.sRANGEID  INNER JOIN " & _
                    "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID  " & _
                    "AND  s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID  INNER JOIN " & _
                    "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND   " & _
                    "s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                    "WHERE wBATCH=? and wDONE='FALSE' " & _
                    "ORDER BY iORD DESC,s3COLOURS.SYSID, s3STOCKDESCRIPTION.sOURCODE,s3STOCKSUPPLIERS.sSUPPCODE, a.wLEN DESC"

        Dim myRecordset1 As Recordset
        ' The batch number is passed twice because positional binding fills the subquery's ? first
        ' and the WHERE clause's ? second.
        myRecordset1 = OpenWithParameters(Tstr, tbBatchNo.Text, tbBatchNo.Text)

        Try
            ' On an empty result MoveFirst raises an error, which the empty Catch absorbs, so both
            ' lists stay empty and the date pickers keep their values; an error part way through
            ' leaves the rows read so far in place.
            myRecordset1.MoveFirst()
            ' With the override box ticked the user's dates are kept; otherwise both pickers take
            ' the dates of the first row in sort order.
            If cbOverRide.Checked = False Then
                dtFrom.Value = Format(myRecordset1.Fields("wDATE").Value, "dd/MM/yyyy")
                dtTo.Value = Format(myRecordset1.Fields("wDATETO").Value, "dd/MM/yyyy")
            End If
            Do While myRecordset1.EOF = False
                ' Item text is the length and Name is the order detail id; subitems keep a fixed
                ' order (1 colour name, 2 sales order, 3 colour value, 4 part code, 5 supplier
                ' code, 6 part id, 7 colour id, 8 edge, 9 worktop code, 10 sZ) that code reading
                ' these lists must match.
                Dim myitem As New ListViewItem(myRecordset1.Fields("wLEN").Value.ToString)
                myitem.Name = myRecordset1.Fields("mySYS").Value.ToString
                ' Lets each subitem carry its own colours and font instead of inheriting the
                ' item's.
                myitem.UseItemStyleForSubItems = False
                myitem.SubItems.Add(myRecordset1.Fields("cNAME").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("wSONO").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("cCOLOR").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("sOURCODE").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("sSUPPCODE").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("wPART").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("wCOL").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("EDGE").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("WTOPCODE").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("sZ").Value.ToString)
                ' A positive wOFF sends the row to lvDataOff; btRemove_Click matches wOFF against
                ' an offcut's SYSID.
                If myRecordset1.Fields("wOFF").Value > 0 Then
                    lvDataOff.Items.Add(myitem)
                Else
                    lvData.Items.Add(myitem)
                End If

                myRecordset1.MoveNext()
            Loop

        Catch ex As Exception

        End Try
        myRecordset1.Close()
        ' Runs even when loading failed, after the recordset is closed.
        ComputeOFF(tbBatchNo.Text)

        ComputeNew()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs a parameterised query on myDad.myConnection and returns the resulting recordset; every
    ''' value becomes an input parameter, bound to the ? markers in order.
    ''' </summary>
    Private Function OpenWithParameters(ByVal sql As String, ByVal ParamArray values() As String) As Recordset
        Dim myCommand As New ADODB.Command
        myCommand.ActiveConnection = myDad.myConnection
        myCommand.CommandText = sql
        For Each value As String In values
            ' Each parameter is a Unicode string whose declared size is its length but never below
            ' 1, so an empty value still gets a positive size.
            myCommand.Parameters.Append(myCommand.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(value)), value))
        Next
        Return myCommand.Execute()
    End Function

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Refuses to load without a batch number.
        If tbBatchNo.Text = "" Then
            cMsgBoxOK("Yes", "Select a batch to load", "Load Batch", True, True)
            Exit Sub
        End If
        LoadMyBatch()
    End Sub

    ''' <summary>
    ''' PrintPage handler shared by all three print paths; it draws one label in millimetres from
    ''' the form fields set by the caller.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL_Label(ByVal sender As System.Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        ' An offcut barcode holds only the id; any other label encodes id, code and quantity, e.g.
        ' id 123, code "ABC : 3000", quantity 1 gives "123|ABC : 3000|1".
        If Mid(myItemDesc, 1, 6) = "Offcut" Then
            Barcode2.DataToEncode = myItemSYSID
        Else
            Barcode2.DataToEncode = myItemSYSID & "|" & myItemCode & "|" & myQty.ToString
        End If
        Barcode3.DataToEncode = myOrderNO.ToString
        Dim e As Graphics = ppea.Graphics
        ' With millimetre units and scale 1, every coordinate below is in millimetres from the
        ' page origin.
        e.PageUnit = GraphicsUnit.Millimeter
        e.PageScale = 1
        Dim font1 As New System.Drawing.Font("Tahoma", 9.75, System.Drawing.FontStyle.Regular)
        Dim font2 As New System.Drawing.Font("Tahoma", 13, System.Drawing.FontStyle.Bold)
        Dim font3 As New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
        Dim font4 As New System.Drawing.Font("Tahoma", 12, System.Drawing.FontStyle.Regular)

        ' Printer resolution is refreshed on both barcodes before their pictures are read.
        Barcode2.RefreshPrinterDPI()
        Barcode3.RefreshPrinterDPI()

        Dim BarcodeImage2 As System.Drawing.Imaging.Metafile
        Dim BarcodeImage3 As System.Drawing.Imaging.Metafile

        BarcodeImage2 = Barcode2.Picture
        BarcodeImage3 = Barcode3.Picture

        ' The order barcode is drawn at the top only for order labels; the item barcode always
        ' sits 50 mm down.
        If Mid(myItemDesc, 1, 6) <> "Offcut" Then

            e.DrawImage(BarcodeImage3, 0, 0)
        End If
        e.DrawImage(BarcodeImage2, 0, 50)

        If Mid(myItemDesc, 1, 6) = "Offcut" Then

            e.DrawString("WORKTOP OFFCUT LABEL", font2, Brushes.Black, 2, 4)

        Else
            ' Order labels stack customer (22 mm), reference (25), order number (28), address (33)
            ' and delivery date (36) above the item line at 40 mm.
            e.DrawString("Order No:SO" & myOrderNO.ToString, font2, Brushes.Black, 2, 28)
            e.DrawString("Customer Ref:" & myCustRef, font1, Brushes.Black, 2, 25)
            e.DrawString("Customer:" & myCustomer, font1, Brushes.Black, 2, 22)
            e.DrawString(myDelAdd, font3, Brushes.Black, 2, 33)
            e.DrawString("Del Date:" & myDelDate, font1, Brushes.Black, 2, 36)

        End If
        ' Offcut labels omit the " X quantity" suffix, so myQty is never read for them.
        If Mid(myItemDesc, 1, 6) = "Offcut" Then

            e.DrawString(myItemCode, font2, Brushes.Black, 2, 40)
        Else
            e.DrawString(myItemCode & " X " & myQty.ToString, font2, Brushes.Black, 2, 40)
        End If
        e.DrawString(myItemDesc, font4, Brushes.Black, 2, 45)
        e.DrawString(myItemCarc, font4, Brushes.Black, 2, 49)
        ' Fonts and barcode images are disposed once drawing is finished, on each page.
        font1.Dispose()
        font2.Dispose()
        font3.Dispose()
        font4.Dispose()
        BarcodeImage2.Dispose()
        BarcodeImage3.Dispose()


    End Sub

    ''' <summary>
    ''' Prints one order label per entry of myGlobalBox, looking up order, customer and delivery
    ''' details from the order detail id in each entry.
    ''' </summary>
    Private Sub PrintLabelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLabelsToolStripMenuItem.Click
        ' VB's Or evaluates both tests, which is harmless here because neither depends on the
        ' other.
        If myGlobalBox Is Nothing Or tbBatchNo.Text = "" Then
            cMsgBoxOK("OK", "Make sure a vaild batch is selected", "Error on print", True, True)

            Exit Sub
        End If
        Dim i As Int16
        Dim myicm As String
        Dim Tstr As String
        ' The last two entries of myGlobalBox are never printed; with two or fewer entries the
        ' loop does not run.
        For i = 0 To myGlobalBox.Items.Count - 3
            ' Every field is cleared first so nothing from the previous label leaks into this one.
            myItemCode = ""
            myItemDesc = ""
            myItemRange = ""
            myItemCarc = ""
            myItemSYSID = ""
            myItemLength = ""
            myOrderNO = ""
            myCustomer = ""
            myCustRef = ""
            myDelDate = ""
            myDelAdd = ""
            myicm = myGlobalBox.Items(i)
            Dim myRecordset1 As Recordset
            ' A fresh unopened recordset is assigned up front so that, if OpenWithParameters
            ' fails, the Catch can test State on it and find it closed.
            myRecordset1 = New Recordset
            myRecordset1.ActiveConnection = myDad.myConnection

            ' The id is up to 20 characters after the first "|"; with no "|", InStr gives 0 and
            ' the first 20 characters are taken, so only an empty entry is skipped.
            myItemSYSID = Trim(Mid(myicm, InStr(myicm, "|") + 1, 20))

            If myItemSYSID <> "" Then

                ' The delivery address joins the non-null parts with commas, e.g. ADDRESS1 "A",
                ' ADDRESS2 null, ADDRESS3 "C", ADDRESS4 null, POSTCODE "P" gives "A,C,P".
                Tstr = "SELECT s3COLOURS.cNAME, " & _
                    "s3STOCKDESCRIPTION.sOURCODE,  " & _
                    "s3STOCKDESCRIPTION.sSHORTDESC, s3ORDERINFO.sCUSTREF,  " & _
                    "s3ORDERINFO.sACTDATE, s3CUSTOMER.NAME,s3ORDERS.SYSID as ORDERNO, " & _
                    "(CASE WHEN s3CUSTOMERADDRESSES.ADDRESS1 IS " & _
                    "NULL THEN '' ELSE s3CUSTOMERADDRESSES.ADDRESS1+ ',' END " & _
                    " +  CASE WHEN s3CUSTOMERADDRESSES.ADDRESS2 IS NULL THEN '' " & _
                    "ELSE s3CUSTOMERADDRESSES.ADDRESS2+',' END  + " & _
                    "CASE WHEN s3CUSTOMERADDRESSES.ADDRESS3 IS NULL THEN " & _
                    "'' ELSE s3CUSTOMERADDRESSES.ADDRESS3+ ',' END  + " & _
                    "CASE WHEN s3CUSTOMERADDRESSES.ADDRESS4 IS NULL THEN " & _
                    "'' ELSE s3CUSTOMERADDRESSES.ADDRESS4+ ',' END  + " & _
                    "CASE WHEN s3CUSTOMERADDRESSES.POSTCODE IS NULL THEN " & _
                    "'' ELSE s3CUSTOMERADDRESSES.POSTCODE END  ) as ADDRESS " & _
                    "FROM  s3ORDERDETAIL INNER JOIN s3STOCKDESCRIPTION  ON " & _
                    "s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN " & _
                    "s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID INNER JOIN " & _
                    "s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN " & _
                    "s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID INNER JOIN " & _
                    "s3CUSTOMERADDRESSES ON s3ORDERS.DELADDID = s3CUSTOMERADDRESSES.SYSID" & _
                    " INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID " & _
                    "WHERE s3ORDERDETAIL.SYSID=?"
                Try
                    myRecordset1 = OpenWithParameters(Tstr, myItemSYSID)


                    myRecordset1.MoveFirst()

                    ' Each entry prints as a single piece.
                    myQty = "1"

                    myItemCode = myRecordset1.Fields("sOURCODE").Value.ToString
                    myOrderNO = myRecordset1.Fields("ORDERNO").Value.ToString
                    myItemDesc = myRecordset1.Fields("sSHORTDESC").Value.ToString
                    myItemCarc = myRecordset1.Fields("cNAME").Value.ToString
                    myDelDate = Format(myRecordset1.Fields("sACTDATE").Value, "dd/MM/yyyy")
                    myDelAdd = myRecordset1.Fields("ADDRESS").Value
                    myCustomer = myRecordset1.Fields("NAME").Value
                    myCustRef = myRecordset1.Fields("sCUSTREF").Value
                    ' The length is the text up to " :", trimmed: for "3000 : x|123", InStr gives
                    ' 5 and Mid returns "3000 ", trimmed to "3000", so the code becomes "ABC :
                    ' 3000"; without " :" the length is empty.
                    myItemLength = Trim(Mid(myicm, 1, InStr(myicm, " :")))
                    myItemCode = myItemCode & " : " & myItemLength
                    myRecordset1.Close()

                    ' The dialog is never shown; it only supplies the default printer's paper size
                    ' for the document.
                    Dim PrintDialog1 As New PrintDialog()

                    Dim printDocument1 As New System.Drawing.Printing.PrintDocument
                    printDocument1.DocumentName = "Printing a Barcode"
                    printDocument1.DefaultPageSettings.PaperSize = PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize
                    ' Each label is its own print job, so the handler is attached to each new
                    ' document.
                    AddHandler printDocument1.PrintPage, AddressOf Me.PrintDocumentOnPrintPageFromDLL_Label
                    printDocument1.Print()
                Catch EX As Exception
                    ' Any lookup or print error closes an open recordset, shows the message and
                    ' moves on to the next entry.
                    If myRecordset1.State > 0 Then myRecordset1.Close()
                    cMsgBoxOK("OK", "Error contact I.T. erX5456", "Error on print", True, True)
                End Try
            End If

        Next

    End Sub

    ''' <summary>
    ''' For each "Off Cut" entry in myGlobalBox, prints an offcut label and, when the entry or the
    ''' next one says "Add to Stock", records the offcut in s3WORKOFFCUTS.
    ''' </summary>
    Private Sub MarkAsDoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkAsDoneToolStripMenuItem.Click
        If myGlobalBox Is Nothing Or tbBatchNo.Text = "" Then
            cMsgBoxOK("OK", "Make sure a vaild batch is selected", "Error on print", True, True)

            Exit Sub
        End If
        Dim i As Int16
        Dim myicm As String
        Dim firstpass As Boolean
        firstpass = False
        For i = 0 To myGlobalBox.Items.Count - 1
            myicm = myGlobalBox.Items(i)

            ' An offcut entry is always read together with the entry after it, which carries the
            ' offcut id after "|".
            If Mid(myicm, 1, 7) = "Off Cut" Then
                Try
                    ' The item code comes from the first control named "LL" anywhere under
                    ' myGlobalBox's parent; if there is none, indexing raises and the error
                    ' message is shown.
                    myItemCode = myGlobalBox.Parent.Controls.Find("LL", True)(0).Text
                    myItemLength = Trim(Mid(myicm, InStr(myicm, ":") + 1, 20))
                    ' When the offcut entry is last, i + 1 is out of range and the Catch shows the
                    ' error before anything prints.
                    myicm = myGlobalBox.Items(i + 1)
                    myItemSYSID = Trim(Mid(myicm, InStr(myicm, "|") + 1, 20))
                    ' A description starting "Offcut" makes the print handler use the offcut
                    ' layout.
                    myItemDesc = "Offcut No: " & myItemSYSID
                    myItemRange = ""
                    myItemCarc = "Length: " & myItemLength
                    myOrderNO = ""
                    myCustomer = ""
                    myCustRef = ""
                    myDelDate = ""
                    myDelAdd = ""

                    Dim PrintDialog1 As New PrintDialog()
                    Dim printDocument1 As New System.Drawing.Printing.PrintDocument
                    printDocument1.DocumentName = "Printing a Barcode"
                    printDocument1.DefaultPageSettings.PaperSize = PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize
                    AddHandler printDocument1.PrintPage, AddressOf Me.PrintDocumentOnPrintPageFromDLL_Label
                    ' The label prints before the stock insert, so a failed insert still leaves a
                    ' printed label.
                    printDocument1.Print()
                    Dim nlen As Double
                    nlen = 0
                    Dim thisBox As myBox = myGlobalBox.Tag
                    Dim mycoll As Int32
                    ' Entries i and i + 1 are checked in order, so a length read from "Off Cut: "
                    ' in entry i is ready before an "Add to Stock" in entry i + 1 inserts it; an
                    ' entry without "Off Cut: " leaves the length at 0.
                    For mycoll = i To i + 1

                        If InStr(myGlobalBox.Items(mycoll), "Off Cut: ") > 0 Then
                            ' Up to 10 characters after the first ":" are converted to Double;
                            ' text that does not convert raises into the outer Catch.
                            nlen = Mid(myGlobalBox.Items(mycoll), InStr(myGlobalBox.Items(mycoll), ":") + 1, 10)
                        End If
                        If InStr(myGlobalBox.Items(mycoll), "Add to Stock") > 0 Then

                            ' Colour and part come from the myBox held in myGlobalBox.Tag, and the
                            ' offcut is stored as unused.
                            Dim tstr As String = "INSERT INTO s3WORKOFFCUTS (SYSID,LENGTH,COLOUR,PART,USED) VALUES (?,?,?,?,'FALSE')"
                            ' Update the Database
                            Dim myDBCmd As New OleDbCommand
                            ' Insert failures are shown in a message when a row is not added.
                            Try
                                myDBCmd.Connection = myDad.myOleConnection
                                myDBCmd.CommandText = tstr
                                myDBCmd.Parameters.AddWithValue("@SYSID", myItemSYSID)
                                myDBCmd.Parameters.AddWithValue("@LENGTH", nlen)
                                myDBCmd.Parameters.AddWithValue("@COLOUR", thisBox.myCol.ToString)
                                myDBCmd.Parameters.AddWithValue("@PART", thisBox.myProd.ToString)
                                myDBCmd.ExecuteScalar()
                            Catch ex As Exception
                                ' A failed insert shows the exception text but the loop and the
                                ' refresh still go ahead.
                                cMsgBoxOK("OK", ex.ToString, "Add to Stock Fail!", True, True)
                            End Try

                        End If
                    Next

                    ' Reloads lvOffCuts so a newly stored offcut appears straight away.
                    RefreshOffCuts()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error contact I.T. erX5456", "Error on print", True, True)
                End Try

            End If

        Next

    End Sub

    ''' <summary>
    ''' Refills lvOffCuts with every offcut not yet used, grouped by colour name and longest first.
    ''' </summary>
    Private Sub RefreshOffCuts()
        lvOffCuts.Items.Clear()
        Dim Tstr As String = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, " & _
                    " s3WORKOFFCUTS.LENGTH, s3WORKOFFCUTS.COLOUR, " & _
                    " s3WORKOFFCUTS.PART, s3WORKOFFCUTS.SYSID " & _
                    "FROM s3WORKOFFCUTS INNER JOIN s3STOCKDESCRIPTION ON " & _
                    "s3WORKOFFCUTS.PART = s3STOCKDESCRIPTION.sSTOCKID " & _
                    "INNER JOIN s3COLOURS ON s3WORKOFFCUTS.COLOUR = s3COLOURS.SYSID " & _
                    "WHERE s3WORKOFFCUTS.USED='FALSE' " & _
                    "ORDER BY s3COLOURS.cNAME, s3WORKOFFCUTS.LENGTH DESC"

        Dim myRecordset1 As Recordset
        myRecordset1 = New Recordset
        myRecordset1.ActiveConnection = myDad.myConnection
        myRecordset1.Open(Tstr)

        Try
            myRecordset1.MoveFirst()
            Do While myRecordset1.EOF = False
                ' Item text is the length, then subitems 1 colour name, 2 part code, 3 offcut
                ' SYSID; btRemove_Click and PrintSelectedLabel rely on these positions.
                Dim myitem As New ListViewItem(myRecordset1.Fields("LENGTH").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("cNAME").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("sOURCODE").Value.ToString)
                myitem.SubItems.Add(myRecordset1.Fields("SYSID").Value.ToString)

                lvOffCuts.Items.Add(myitem)
                myRecordset1.MoveNext()
            Loop

        Catch ex As Exception

        End Try
        ' An empty result raises on MoveFirst and leaves the list empty; Close runs only if the
        ' recordset is open.
        If myRecordset1.State > 0 Then myRecordset1.Close()


    End Sub

    ''' <summary>
    ''' Deletes the selected offcut from stock after confirmation, provided no batch row refers to
    ''' it.
    ''' </summary>
    Private Sub btRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemove.Click
        ' Only a return of 1 from the confirm box goes ahead.
        If cMsgBox("OK", "CANCEL", "Ok to remove selected item?", "Remove Selected", False, False) = 1 Then

            If lvOffCuts.SelectedItems.Count < 1 Then

                cMsgBoxOK("OK", "Select an offcut to remove", "Remove Fail!", True, True)
                Exit Sub
            End If
            ' The delete runs only when GetID returns 0 for batch rows whose wOFF equals this
            ' offcut's SYSID; any other result shows the cannot-remove message.
            If GetID("SYSID", "s3WORKTOPBATCH", "wOFF=" & lvOffCuts.SelectedItems(0).SubItems(3).Text, myDad) = 0 Then
                Cursor = Cursors.WaitCursor
                ' Update the Database
                Dim Tstr As String = "DELETE FROM s3WORKOFFCUTS WHERE SYSID=?"

                Dim myDBCmd As New OleDbCommand
                myDBCmd.Connection = myDad.myOleConnection
                myDBCmd.CommandText = Tstr
                myDBCmd.Parameters.AddWithValue("@SYSID", lvOffCuts.SelectedItems(0).SubItems(3).Text)
                Try
                    myDBCmd.ExecuteScalar()
                    ' The list is reloaded only after a successful delete.
                    RefreshOffCuts()
                Catch ex As Exception
                    cMsgBoxOK("OK", ex.ToString, "Remove Fail!", True, True)
                End Try

                Cursor = Cursors.Default
            Else
                cMsgBoxOK("Ok", "Cannot Delete this offcut as it has been marked to be used in a Batch.", "Cannot Remove", False, False)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Reprints the label for the offcut selected in lvOffCuts, using the offcut layout.
    ''' </summary>
    Private Sub PrintSelectedLabelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintSelectedLabelToolStripMenuItem.Click


        Try
            ' With nothing selected, SelectedItems(0) raises and the Catch shows the error; the
            ' code line joins colour name and part code.
            myItemCode = lvOffCuts.SelectedItems(0).SubItems(1).Text & " " & lvOffCuts.SelectedItems(0).SubItems(2).Text
            myItemLength = lvOffCuts.SelectedItems(0).SubItems(0).Text
            myItemSYSID = lvOffCuts.SelectedItems(0).SubItems(3).Text
            myItemDesc = "Offcut No: " & myItemSYSID
            myItemRange = ""
            ' myQty keeps its last value, which the offcut layout never reads.
            myItemCarc = "Length: " & myItemLength
            myOrderNO = ""
            myCustomer = ""
            myCustRef = ""
            myDelDate = ""
            myDelAdd = ""

            Dim PrintDialog1 As New PrintDialog()
            Dim printDocument1 As New System.Drawing.Printing.PrintDocument
            printDocument1.DocumentName = "Printing a Barcode"
            printDocument1.DefaultPageSettings.PaperSize = PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize
            AddHandler printDocument1.PrintPage, AddressOf Me.PrintDocumentOnPrintPageFromDLL_Label
            printDocument1.Print()

        Catch ex As Exception
            cMsgBoxOK("OK", "Error contact I.T. erX54776", "Error on print", True, True)
        End Try
    End Sub

End Class
