' Loads a worktop batch from the database into two list views and prints barcode labels for orders
' and offcuts. LoadMyBatch splits the batch rows by whether they carry an offcut value, then calls
' ComputeOFF and ComputeNew. Every print path first fills the shared form fields (myItemCode,
' myItemDesc, myOrderNO and the rest) and then calls Print on a new PrintDocument whose PrintPage
' handler reads those fields. The list items of myGlobalBox drive batch label printing and offcut
' storage. Stored offcuts are listed in lvOffCuts by RefreshOffCuts, and btRemove and
' PrintSelectedLabel read that list by subitem index.
Imports IDAutomation.Windows.Forms.LinearBarCode
Imports IDAutomation.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Math
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Partial Public Class frmWorktops
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds both batch lists for the batch number in tbBatchNo, then recomputes. iORD counts
    ''' the batch rows that share a row's colour, so colours with the most pieces sort first, then
    ''' by colour, code, supplier and longest length. Only rows with wDONE='FALSE' are loaded.
    ''' Single quotes in the batch number are doubled before it is placed in the SQL text.
    ''' </summary>
    Private Sub LoadMyBatch()
        Me.Cursor = Cursors.WaitCursor
        lvData.Items.Clear()
        lvDataOff.Items.Clear()
        flpanel1.Controls.Clear()
        Dim myReader As ADODB.Recordset

        Dim myOle As String = "SELECT (SELECT COUNT(wCOL) FROM  s3WORKTOPBATCH where wCOL=a.wCOL and wBATCH='" & _
                Replace(tbBatchNo.Text, "'", "''") & _
                "') as iORD,ISNULL(s3ORDERHANDING.hCODE,'X') as EDGE, a.wORDDET as mySYS,a.wPart, s3STOCKDESCRIPTION.sOURCODE,  " & _
                "s3COLOURS.cNAME, s3COLOURS.cCOLOR, a.wCol, a.wLen,a.wOFF,  a.WTOPCODE, a.wDATE, a.wDATETO,  " & _
                "a.wBATCH, a.wSONO, a.wDONE, s3STOCKSUPPLIERS.sSUPPCODE,a.SYSID as jSYS" & _
                " FROM s3WORKTOPBATCH a  INNER JOIN s3ORDERDETAIL ON a.wORDDET=s3ORDERDETAIL.SYSID " & _
                "LEFT OUTER JOIN s3ORDERHANDING ON  s3ORDERHANDING.SYSID=s3ORDERDETAIL.sHANDING " & _
                "INNER JOIN s3STOCKDESCRIPTION ON  a.wPart = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN s3COLOURS" & _
                " ON a.wCol = s3COLOURS.SYSID INNER JOIN s3STOCKTYPES  ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                " INNER JOIN s3STOCKCOLMATMATCHES ON a.wCol = s3STOCKCOLMATMATCHES.cCOLOURID  INNER JOIN s3STOCKSTRUCTURE" & _
                " ON  s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND   s3STOCKCOLMATMATCHES.cMATTYPE = s3STOCKSTRUCTURE.sMATERIALTYPE " & _
                " INNER JOIN s3STOCKRANGECOSTING ON s3STOCKCOLMATMATCHES.cPRODSYS = s3STOCKRANGECOSTING.sSTOCKID   AND " & _
                " (SELECT SYSID from s3RANGES where rRANGENAME='NOT REQUIRED') = s3STOCKRANGECOSTING.sRANGEID  INNER JOIN s3STOCKSUPPS" & _
                " ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID  AND  s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID " & _
                " INNER JOIN s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND   s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE wBATCH='" & _
                    Replace(tbBatchNo.Text, "'", "''") & "' and wDONE='FALSE' ORDER BY iORD DESC,s3COLOURS.SYSID, s3STOCKDESCRIPTION.sOURCODE,s3STOCKSUPPLIERS.sSUPPCODE, a.wLEN DESC"
        ' The recordset runs on the shared ADODB connection and is opened with the SQL text alone.
        myReader = New ADODB.Recordset
        myReader.ActiveConnection = myDad.myConnection
        myReader.Open(myOle)
        ' On an empty result MoveFirst raises and the empty Catch swallows it, so both lists stay
        ' empty while ComputeOFF and ComputeNew still run.
        Try
            myReader.MoveFirst()
            ' Unless the override box is ticked, the date pickers take the first row's date range,
            ' so the batch ordering decides which row supplies them.
            If cbOverRide.Checked = False Then
                dtFrom.Value = Format(myReader.Fields("wDATE").Value, "dd/MM/yyyy")
                dtTo.Value = Format(myReader.Fields("wDATETO").Value, "dd/MM/yyyy")
            End If
            Do While Not myReader.EOF
                ' The item text is the length and the item Name is the order detail SYSID.
                ' Subitems 1 to 9 are colour name, SO number, cCOLOR, code, supplier code, part,
                ' colour id, edge and top code, in that order, so their indexes depend on this
                ' sequence.
                Dim myItem As New ListViewItem((myReader.Fields("wLEN").Value).ToString)
                myItem.Name = (myReader.Fields("mySYS").Value).ToString
                ' Turning this off lets each subitem keep its own font and colours instead of
                ' copying the item's style.
                myItem.UseItemStyleForSubItems = False
                myItem.SubItems.Add((myReader.Fields("cNAME").Value).ToString)
                myItem.SubItems.Add((myReader.Fields("wSONO").Value).ToString)
                myItem.SubItems.Add((myReader.Fields("cCOLOR").Value).ToString)
                myItem.SubItems.Add((myReader.Fields("sOURCODE").Value).ToString)
                myItem.SubItems.Add((myReader.Fields("sSUPPCODE").Value).ToString)
                myItem.SubItems.Add((myReader.Fields("wPART").Value).ToString) ' ITEMNO
                myItem.SubItems.Add((myReader.Fields("wCOL").Value).ToString)
                ' EDGE is 'X' when the order detail has no matching handing row, because of the
                ' ISNULL in the query.
                myItem.SubItems.Add((myReader.Fields("EDGE").Value).ToString)
                myItem.SubItems.Add((myReader.Fields("WTOPCODE").Value).ToString)
                ' Rows with a positive wOFF go to lvDataOff, and every other row goes to lvData.
                If myReader.Fields("wOFF").Value > 0 Then
                    lvDataOff.Items.Add(myItem)
                Else
                    lvData.Items.Add(myItem)
                End If
                myReader.MoveNext()
            Loop
        Catch ex As Exception
        End Try
        ' The recordset is closed after the loop whether or not the loop raised.
        myReader.Close()
        ComputeOFF()
        ComputeNew()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads only when a batch number has been entered and otherwise shows a prompt.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If tbBatchNo.Text <> "" Then
            LoadMyBatch()
        Else
            s3GBCode.cMsgBoxOK("Yes", "Select a batch to load", "Load Batch", True, True)
        End If
    End Sub

    ''' <summary>
    ''' PrintPage handler shared by every label path, with no parameters of its own: it draws
    ''' entirely from the form fields the caller set before Print. A description whose first six
    ''' characters are "Offcut" selects the offcut layout, and the offcut callers build their
    ''' descriptions as "Offcut No: ..." to get it. For an order label, SYSID "4521", code "ABC :
    ''' 3000" and quantity "1" encode as "4521|ABC : 3000|1".
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL_Label(ByVal sender As Object, _
          ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        If Mid(myItemDesc, 1, 6) = "Offcut" Then
            Barcode2.DataToEncode = myItemSYSID
        Else
            Barcode2.DataToEncode = myItemSYSID & "|" & myItemCode & "|" & myQty.ToString
        End If
        Barcode3.DataToEncode = myOrderNO.ToString
        Dim g As Graphics = ppea.Graphics
        ' Page unit is millimetres at scale 1, so every drawing coordinate below is a distance in
        ' millimetres from the page origin.
        g.PageUnit = GraphicsUnit.Millimeter
        g.PageScale = 1
        Dim f As New Font("Tahoma", 9.75!, FontStyle.Regular)
        Dim fB As New Font("Tahoma", 13.0!, FontStyle.Bold)
        Dim fSm As New Font("Tahoma", 8.0!, FontStyle.Regular)
        Dim fSi As New Font("Tahoma", 12.0!, FontStyle.Regular)

        ' Draw the barcode
        Barcode2.RefreshPrinterDPI()
        Barcode3.RefreshPrinterDPI()
        Dim barcodeImage2 As Metafile
        Dim barcodeImage3 As Metafile
        ' Both barcode pictures are metafiles and are disposed at the end of the handler together
        ' with the fonts.
        barcodeImage2 = Barcode2.Picture
        barcodeImage3 = Barcode3.Picture

        ' The order-number barcode is drawn at the top only on order labels, and offcut labels
        ' leave that area empty.
        If Mid(myItemDesc, 1, 6) = "Offcut" Then

        Else
            g.DrawImage(barcodeImage3, 0, 0)
        End If

        ' The item barcode is drawn 50 mm down on every label, below the text lines that end at 49
        ' mm.
        g.DrawImage(barcodeImage2, 0, 50)
        If Mid(myItemDesc, 1, 6) = "Offcut" Then
            g.DrawString("WORKTOP OFFCUT LABEL", fB, Brushes.Black, 2, 4)
        Else
            ' The order number is drawn at 28 mm, below the customer lines at 22 and 25 mm, and
            ' the address and delivery date follow at 33 and 36 mm.
            g.DrawString("Order No:SO" & myOrderNO.ToString, fB, Brushes.Black, 2, 28)
            g.DrawString("Customer Ref:" & myCustRef, f, Brushes.Black, 2, 25)
            g.DrawString("Customer:" & myCustomer, f, Brushes.Black, 2, 22)
            g.DrawString(myDelAdd, fSm, Brushes.Black, 2, 33)
            g.DrawString("Del Date:" & myDelDate, f, Brushes.Black, 2, 36)
        End If
        ' Order labels append " X " and the quantity to the code, and offcut labels show the code
        ' alone.
        If Mid(myItemDesc, 1, 6) = "Offcut" Then
            g.DrawString(myItemCode, fB, Brushes.Black, 2, 40)
        Else
            g.DrawString(myItemCode & " X " & myQty.ToString, fB, Brushes.Black, 2, 40)
        End If
        g.DrawString(myItemDesc, fSi, Brushes.Black, 2, 45)
        g.DrawString(myItemCarc, fSi, Brushes.Black, 2, 49)
        ' The fonts are created and disposed on every page, so nothing is held between labels.
        f.Dispose()
        fB.Dispose()
        fSm.Dispose()
        fSi.Dispose()
        barcodeImage2.Dispose()
        barcodeImage3.Dispose()
    End Sub

    ''' <summary>
    ''' Prints one order label for each of the items 0 to Count-3 of myGlobalBox, so the last two
    ''' entries are never printed. The SYSID is read from the text after the first "|" (up to 20
    ''' characters) and the length from the text before " :". For "3000 : x|4521", InStr(" :") is 5,
    ''' so Mid gives "3000 " and Trim gives "3000", and the SYSID is "4521".
    ''' </summary>
    Private Sub PrintLabelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintLabelsToolStripMenuItem.Click
        If myGlobalBox Is Nothing Or tbBatchNo.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "Make sure a vaild batch is selected", "Error on print", True, True)
            Exit Sub
        End If
        Dim myCount As Short
        For myCount = 0 To myGlobalBox.Items.Count - 3
            ' Every shared field is cleared at the start of each pass so that no value from the
            ' previous label reaches this one.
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
            Dim tempString As String = myGlobalBox.Items.Item(myCount)
            Dim ReadIE As ADODB.Recordset
            ReadIE = New ADODB.Recordset
            ReadIE.ActiveConnection = myDad.myConnection
            myItemSYSID = Trim(Mid(tempString, InStr(tempString, "|") + 1, 20))
            ' An entry with nothing after "|" is skipped without a query or a message.
            If myItemSYSID = "" Then

                GoTo skipOne
            End If

            ' The address joins ADDRESS1 to ADDRESS4 with trailing commas and skips null lines,
            ' then adds the postcode without a comma. The detail id goes into the SQL through Val,
            ' so it is always numeric.
            Dim myOle As String = "SELECT s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE, " & _
                " s3STOCKDESCRIPTION.sSHORTDESC, s3ORDERINFO.sCUSTREF, " & _
                " s3ORDERINFO.sACTDATE, s3CUSTOMER.NAME,s3ORDERS.SYSID as ORDERNO, " & _
                "(CASE " & _
                " WHEN s3CUSTOMERADDRESSES.ADDRESS1 IS NULL THEN ''" & _
                " ELSE s3CUSTOMERADDRESSES.ADDRESS1+ ',' END " & _
                " +  " & _
                "CASE " & _
                " WHEN s3CUSTOMERADDRESSES.ADDRESS2 IS NULL THEN ''" & _
                " ELSE s3CUSTOMERADDRESSES.ADDRESS2+',' END " & _
                " + CASE " & _
                " WHEN s3CUSTOMERADDRESSES.ADDRESS3 IS NULL THEN ''" & _
                " ELSE s3CUSTOMERADDRESSES.ADDRESS3+ ',' END " & _
                " + CASE " & _
                " WHEN s3CUSTOMERADDRESSES.ADDRESS4 IS NULL THEN ''" & _
                " ELSE s3CUSTOMERADDRESSES.ADDRESS4+ ',' END " & _
                " + CASE " & _
                " WHEN s3CUSTOMERADDRESSES.POSTCODE IS NULL THEN ''" & _
                " ELSE s3CUSTOMERADDRESSES.POSTCODE END " & _
                " ) as ADDRESS " & _
                "FROM  s3ORDERDETAIL INNER JOIN s3STOCKDESCRIPTION " & _
                " ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN s3COLOURS" & _
                " ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID" & _
                " INNER JOIN s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN s3ORDERINFO" & _
                " ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID" & _
                " INNER JOIN s3CUSTOMERADDRESSES ON s3ORDERS.DELADDID = s3CUSTOMERADDRESSES.SYSID" & _
                " INNER JOIN s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID WHERE s3ORDERDETAIL.SYSID=" & Val(myItemSYSID)

            ' A failure at any step, such as no matching row, a null field or a print error, shows
            ' a message and the loop continues with the next entry.
            Try
                ReadIE.Open(myOle)
                ReadIE.MoveFirst()
                ' Each entry prints as a single piece with quantity 1, and this quantity goes into
                ' both the barcode data and the label text.
                myQty = "1"
                myItemCode = (ReadIE.Fields("sOURCODE").Value).ToString
                myOrderNO = (ReadIE.Fields("ORDERNO").Value).ToString
                myItemDesc = (ReadIE.Fields("sSHORTDESC").Value).ToString
                myItemCarc = (ReadIE.Fields("cNAME").Value).ToString
                myDelDate = Format(ReadIE.Fields("sACTDATE").Value, "dd/MM/yyyy")
                myDelAdd = ReadIE.Fields("ADDRESS").Value
                myCustomer = ReadIE.Fields("NAME").Value
                myCustRef = ReadIE.Fields("sCUSTREF").Value
                ' The length is appended to the code, so the printed code reads like "ABC : 3000".
                myItemLength = Trim(Mid(tempString, 1, InStr(tempString, " :")))
                myItemCode = myItemCode & " : " & myItemLength
                ReadIE.Close()
                ' Creates PrintDialog to determine Printer settings
                Dim PrintDialog1 As PrintDialog = New PrintDialog()

                ' Creates PringDocument object to send information to Printer
                Dim pd As PrintDocument = New PrintDocument()

                ' Sets up the Name of the document for Spooling Printing purposes
                pd.DocumentName = "Printing a Barcode"

                ' Sets PrintDocument Object's Print Settings to use PrintDialog's Printer Setttings
                pd.DefaultPageSettings.PaperSize = (PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize)

                ' The handler is attached to this new document only, and it reads the fields set
                ' just above, so those fields must be filled before Print is called.
                AddHandler pd.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL_Label

                ' Sends the document out to the Printer
                pd.Print()
            Catch ex As Exception

                ' A State above zero means the recordset is still open, for example when the
                ' failure came after Open but before Close.
                If ReadIE.State > 0 Then ReadIE.Close()
                s3GBCode.cMsgBoxOK("OK", "Error contact I.T. erX5456", "Error on print", True, True)
            End Try
skipOne:
        Next myCount
    End Sub

    ''' <summary>
    ''' Despite its name, this walks every entry of myGlobalBox and handles offcuts only. Each entry
    ''' that starts with "Off Cut" prints an offcut label and can store the offcut. The length comes
    ''' from the text after its first ":", and the SYSID comes from the text after "|" in the next
    ''' entry. The code comes from a control named "LL" under the box's parent.
    ''' </summary>
    Private Sub MarkAsDoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkAsDoneToolStripMenuItem.Click
        If myGlobalBox Is Nothing Or tbBatchNo.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "Make sure a vaild batch is selected", "Error on print", True, True)
            Exit Sub
        End If
        Dim myFlag As Boolean = False
        Dim myCount As Short
        For myCount = 0 To myGlobalBox.Items.Count - 1
            Dim tempString As String = myGlobalBox.Items.Item(myCount)
            If Mid(tempString, 1, 7) = "Off Cut" Then ' process to print Offcut
                Try
                    myItemCode = myGlobalBox.Parent.Controls.Find("LL", True)(0).Text
                    myItemLength = Trim(Mid(tempString, InStr(tempString, ":") + 1, 20))

                    tempString = myGlobalBox.Items.Item(myCount + 1)

                    myItemSYSID = Trim(Mid(tempString, InStr(tempString, "|") + 1, 20))
                    ' The description starts with "Offcut", which makes the PrintPage handler use
                    ' the offcut layout and encode only the SYSID.
                    myItemDesc = "Offcut No: " & myItemSYSID
                    myItemRange = ""
                    myItemCarc = "Length: " & myItemLength
                    myOrderNO = ""
                    myCustomer = ""
                    myCustRef = ""

                    myDelDate = ""
                    myDelAdd = ""

                    ' Creates PrintDialog to determine Printer settings
                    Dim PrintDialog1 As PrintDialog = New PrintDialog()
                    ' Creates PringDocument object to send information to Printer
                    Dim pd As PrintDocument = New PrintDocument()

                    ' Sets up the Name of the document for Spooling Printing purposes
                    pd.DocumentName = "Printing a Barcode"

                    ' Sets PrintDocument Object's Print Settings to use PrintDialog's Printer Setttings
                    pd.DefaultPageSettings.PaperSize = (PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize)

                    AddHandler pd.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL_Label

                    ' Sends the document out to the Printer
                    pd.Print()
                    ' Store into cutoff table.
                    Dim mySQLLine As String
                    Dim myCommand As OleDbCommand

                    ' myNUM stays 0 unless one of the two scanned entries contains "Off Cut: ". In
                    ' that case up to 10 characters after the first ":" are converted to Double,
                    ' so " 850" becomes 850.
                    Dim myNUM As Double = 0.0
                    Dim myCol As myBox = Nothing
                    ' The box's Tag holds a myBox whose myCol and myProd fields become the COLOUR
                    ' and PART of the stored offcut.
                    myCol = CType(myGlobalBox.Tag, myBox)
                    Dim myI As Integer
                    ' Test if this will store into db
                    For myI = myCount To myCount + 1
                        ' Only this entry and the next one are examined, and the insert runs when
                        ' either of them contains "Add to Stock".
                        If InStr(myGlobalBox.Items.Item(myI), "Off Cut: ") > 0 Then
                            myNUM = Mid(myGlobalBox.Items.Item(myI), (InStr(myGlobalBox.Items.Item(myI), ":") + 1), 10)
                        End If
                        If InStr(myGlobalBox.Items.Item(myI), "Add to Stock") > 0 Then ' Now store off cut
                            ' USED is 'FALSE' so RefreshOffCuts lists the new offcut. A failed
                            ' insert shows a message and the scan goes on.
                            mySQLLine = "INSERT INTO s3WORKOFFCUTS (SYSID,LENGTH,COLOUR,PART,USED) VALUES (?,?,?,?,'FALSE')"
                            ' Parameters are positional, so the AddWithValue calls below must stay
                            ' in the same order as the "?" marks in the INSERT.
                            myCommand = New OleDb.OleDbCommand
                            Try
                                myCommand.Connection = myDad.myOleConnection
                                myCommand.CommandText = mySQLLine
                                myCommand.Parameters.AddWithValue("?", myItemSYSID)
                                myCommand.Parameters.AddWithValue("?", myNUM)
                                myCommand.Parameters.AddWithValue("?", myCol.myCol)
                                myCommand.Parameters.AddWithValue("?", myCol.myProd)
                                ' ExecuteScalar is used here only to run the INSERT, and its
                                ' return value is ignored.
                                myCommand.ExecuteScalar()
                            Catch ex As Exception
                                s3GBCode.cMsgBoxOK("OK", ex.ToString, "Offcut not stored", True, True)
                            End Try
                        End If
                    Next myI
                    ' The offcut list is reloaded once for each processed offcut entry, whether or
                    ' not an insert ran.
                    RefreshOffCuts()

                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error contact I.T. erX5456", "Error on print", True, True)
                End Try
            End If
        Next myCount
    End Sub

    ''' <summary>
    ''' Reloads lvOffCuts with every offcut where USED='FALSE', ordered by colour name and then
    ''' longest first. The subitem order is length, colour name, code and SYSID, and btRemove and
    ''' PrintSelectedLabel read SYSID as subitem 3.
    ''' </summary>
    Private Sub RefreshOffCuts()
        lvOffCuts.Items.Clear()
        Dim myReader As ADODB.Recordset

        Dim myOle As String = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3COLOURS.cNAME, " & _
        " s3WORKOFFCUTS.LENGTH, s3WORKOFFCUTS.COLOUR, " & _
        " s3WORKOFFCUTS.PART, s3WORKOFFCUTS.SYSID " & _
        "FROM s3WORKOFFCUTS INNER JOIN s3STOCKDESCRIPTION " & _
        "ON s3WORKOFFCUTS.PART = s3STOCKDESCRIPTION.sSTOCKID " & _
        "INNER JOIN s3COLOURS ON s3WORKOFFCUTS.COLOUR = s3COLOURS.SYSID WHERE s3WORKOFFCUTS.USED='FALSE' ORDER BY s3COLOURS.cNAME, s3WORKOFFCUTS.LENGTH DESC"

        myReader = New ADODB.Recordset
        myReader.ActiveConnection = myDad.myConnection
        myReader.Open(myOle)
        Try
            ' With no unused offcuts, MoveFirst raises into the empty Catch and the list is left
            ' cleared.
            myReader.MoveFirst()

            Do While Not myReader.EOF
                Dim myItem As New ListViewItem((myReader.Fields("LENGTH").Value).ToString)
                myItem.SubItems.Add((myReader.Fields("cNAME").Value).ToString)
                myItem.SubItems.Add((myReader.Fields("sOURCODE").Value).ToString)
                myItem.SubItems.Add((myReader.Fields("SYSID").Value).ToString)
                lvOffCuts.Items.Add(myItem)
                myReader.MoveNext()
            Loop
        Catch ex As Exception
        End Try
        ' The State check closes the recordset only while it is still open.
        If myReader.State > 0 Then myReader.Close()
    End Sub

    ''' <summary>
    ''' Deletes the selected offcut by the SYSID in subitem 3, then clicks btCompute to run the
    ''' compute again. A confirmation result of 1 means OK, and the selection is checked only after
    ''' the user confirms.
    ''' </summary>
    Private Sub btRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemove.Click

        If s3GBCode.cMsgBox("OK", "CANCEL", "Ok to remove selected item?", "Remove Selected", False, False) = 1 Then
            If lvOffCuts.SelectedItems.Count < 1 Then
                s3GBCode.cMsgBoxOK("OK", "Select an offcut to remove", "Remove Fail!", True, True)
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim Ole As String

            Ole = "DELETE FROM s3WORKOFFCUTS WHERE SYSID=?"
            Dim myCommand As OleDbCommand
            myCommand = New OleDb.OleDbCommand
            myCommand.Connection = myDad.myOleConnection
            myCommand.CommandText = Ole
            ' Only the first selected row is deleted, even when more rows are selected.
            myCommand.Parameters.AddWithValue("?", lvOffCuts.SelectedItems.Item(0).SubItems(3).Text)
            Try
                myCommand.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", ex.ToString, "Remove Fail!", True, True)
            End Try
            ' This recompute runs even when the delete failed and its message was shown.
            btCompute.PerformClick()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Reprints the label of the first selected offcut, using colour name plus code as the item
    ''' code and its stored SYSID and length. With nothing selected, SelectedItems.Item(0) raises
    ''' and the Catch shows the error message.
    ''' </summary>
    Private Sub PrintSelectedLabelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintSelectedLabelToolStripMenuItem.Click
        Try
            myItemCode = lvOffCuts.SelectedItems.Item(0).SubItems(1).Text & " " & lvOffCuts.SelectedItems.Item(0).SubItems(2).Text
            myItemLength = lvOffCuts.SelectedItems.Item(0).SubItems(0).Text
            myItemSYSID = lvOffCuts.SelectedItems.Item(0).SubItems(3).Text
            ' The "Offcut No: " prefix makes the shared handler use the offcut layout.
            myItemDesc = "Offcut No: " & myItemSYSID
            myItemRange = ""
            myItemCarc = "Length: " & myItemLength
            myOrderNO = ""
            myCustomer = ""
            myCustRef = ""
            myDelDate = ""
            myDelAdd = ""
            ' Creates PrintDialog to determine Printer settings
            Dim PrintDialog1 As PrintDialog = New PrintDialog()
            ' Creates PringDocument object to send information to Printer
            Dim pd As PrintDocument = New PrintDocument()

            ' Sets up the Name of the document for Spooling Printing purposes
            pd.DocumentName = "Printing a Barcode"

            ' Sets PrintDocument Object's Print Settings to use PrintDialog's Printer Setttings
            pd.DefaultPageSettings.PaperSize = (PrintDialog1.PrinterSettings.DefaultPageSettings.PaperSize)

            AddHandler pd.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL_Label

            ' Sends the document out to the Printer
            pd.Print()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error contact I.T. erX54776", "Error on print", True, True)
        End Try
    End Sub

End Class
