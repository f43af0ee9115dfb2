' Copies one product's colours or routing onto the current product, prints barcode labels for
' checked ranges, reassigns suppliers for one or all ranges, removes a supplier row and copies the
' whole product to a new code. Reads go through ADODB recordsets on myDad.myConnection, while most
' writes go through OleDb commands on myDad.myOleConnection or through the UpdateData and
' DELETEData helpers. The copy buttons find the source product by its code, write into
' iStockSYSCODE and then reload the matching list. Label printing hands the range-costing id to
' the page handler through the form field mysRCID, so PrintRangeLabel must set it before calling
' Print.
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports IDAutomation.Windows.Forms.LinearBarcode

Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the loop over every source colour finishes. Any early exit or caught
    ''' error leaves the function at its default False, so the callers show no success message.
    ''' </summary>
    Private Function CopyColours(ByVal copyFrom As Long, ByVal copyTo As Long) As Boolean
        ' Copying a product onto itself would delete the rows it is about to read, so this returns
        ' True and changes nothing. For example, copyFrom 12 and copyTo 12 returns at once.
        If copyFrom = copyTo Then Return True
        Dim myc As New OleDbCommand

        ' The source is read through the ADODB connection, while the writes go through the OleDb
        ' connection. It is read first, so a source with no colours leaves the target as it was.
        Dim rstColours As New Recordset
        Dim strsql As String = "SELECT * from s3STOCKCOLOURS where sSTOCKID=" & copyFrom.ToString
        rstColours.ActiveConnection = myDad.myConnection
        rstColours.Open(strsql)
        If rstColours.EOF Then
            rstColours.Close()
            cMsgBoxOK("Ok", "Error in colour copy", "Error", True, False)
            ' Exit Function here returns False before any delete has run.
            Exit Function
        End If

        ' The target's colour and level rows are cleared so the copy replaces them rather than
        ' adding to them. These deletes are not undone if the copy below stops part way.
        Dim sSQL As String = "DELETE from s3STOCKCOLOURS where sstockid = " & copyTo.ToString
        myc.Connection = myDad.myOleConnection
        myc.CommandText = sSQL
        myc.ExecuteScalar()

        sSQL = "DELETE from s3STOCKLEVELS where sstockid = " & copyTo.ToString
        myc.Connection = myDad.myOleConnection
        myc.CommandText = sSQL
        myc.ExecuteScalar()

        Dim mys3colour As OleDbCommand
        Dim strNewSysId As String
        Dim strNewcolourSQL As String
        Try
            rstColours.MoveFirst()
            Do While Not rstColours.EOF
                mys3colour = New OleDbCommand
                ' Each source row uses two new seeds. With seeds 501 and 502, the colour row gets
                ' SYSID 501 and the level row gets SYSID 502. The level row's sCOLOURID is 501,
                ' the new colour row's SYSID, not the source sCOLOURID.
                strNewSysId = GetNewSeed(myDad).ToString
                ' Only sCOLOURID is carried over from the source row; sCOST always starts at 0.0.
                strNewcolourSQL = "INSERT INTO s3STOCKCOLOURS (SYSID,sSTOCKID,sCOLOURID,sCOST) VALUES (" _
                    & strNewSysId & "," _
                    & copyTo.ToString & "," _
                    & rstColours.Fields("sCOLOURID").Value.ToString & ",0.0)"

                mys3colour.Connection = myDad.myOleConnection
                mys3colour.CommandText = strNewcolourSQL
                mys3colour.ExecuteScalar()

                ' New level rows get a maximum of 99 and zero for minimum, allocated, current,
                ' on-order and location.
                strNewcolourSQL = "INSERT INTO s3STOCKLEVELS (SYSID,sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER,sLOCATION) VALUES (" _
                    & GetNewSeed(myDad).ToString & "," _
                    & copyTo.ToString & "," _
                    & strNewSysId & ",99,0,0,0,0,0)"

                mys3colour.Connection = myDad.myOleConnection
                mys3colour.CommandText = strNewcolourSQL
                mys3colour.ExecuteScalar()

                rstColours.MoveNext()
            Loop
            ' If an insert throws part way, rows inserted so far and both deletes stay in place,
            ' and the function returns False.
            CopyColours = True
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error in colour copy", "Error", True, False)
        End Try
        ' The recordset is closed on both the success path and the caught-error path.
        rstColours.Close()

    End Function

    ''' <summary>
    ''' Finds the source product's id from the code typed in tbCop2, doubling quotes so a code
    ''' containing an apostrophe still matches. A result of 0 or less is treated as not found.
    ''' </summary>
    Private Sub btcop2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btcop2.Click
        Dim rCopyFrom As Long = CInt(ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & tbCop2.Text.Replace("'", "''") & "'"))
        If rCopyFrom > 0 Then
            If CopyRoute(rCopyFrom, iStockSYSCODE) Then cMsgBoxOK("Ok", "Copied", "Success", False, False)
            ' The routing list is reloaded whether or not CopyRoute reported success.
            UpdateRouting(iStockSYSCODE)
        Else
            cMsgBoxOK("Ok", "Product to copy from not found", "Error", True, False)
        End If
    End Sub

    ''' <summary>
    ''' The two radio buttons only relabel btLiftList, showing whether the change is a currency
    ''' amount or a percentage.
    ''' </summary>
    Private Sub rbPric_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPric.Click
        btLiftList.Text = "Change List By " & cnstCurrSymbol
    End Sub
    Private Sub rbPerc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPerc.Click
        btLiftList.Text = "Change List By %"
    End Sub
    Private Sub btCopy3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopy3.Click
        Dim rCopyFrom As Long = CInt(ReturnOne("s3STOCKDESCRIPTION", "sSTOCKID", "sOURCODE = '" & tbCopy3.Text.Replace("'", "''") & "'"))
        If rCopyFrom > 0 Then
            If CopyColours(rCopyFrom, iStockSYSCODE) Then cMsgBoxOK("Ok", "Copied", "Success", False, False)
            ' Reloading even after a failed copy shows whatever the partial deletes and inserts
            ' left behind.
            UpdateColours(iStockSYSCODE)
        Else
            cMsgBoxOK("Ok", "Product to copy from not found", "Error", True, False)
        End If
    End Sub

    Private Sub RemoveDuplicateDefaultSupplierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveDuplicateDefaultSupplierToolStripMenuItem.Click
        If lvSupps.SelectedItems.Count = 0 Then Exit Sub
        ' cMsgBox returns 1 for the first button, Yes.
        If cMsgBox("Yes", "No", "Remove the Duplicate Data?", "Confirm Removal", False, False) <> 1 Then Exit Sub

        'perform delete on Primary Key only

        DELETEData("s3STOCKSUPPS", "SYSID=" & lvSupps.SelectedItems(0).SubItems(3).Text)
        ' The supplier list is reloaded so the deleted row no longer appears.
        GetStockSupps()

    End Sub

    ''' <summary>
    ''' Prints one label for the range-costing id in sRCID, using a new PrintDocument on each call.
    ''' </summary>
    Private Sub PrintRangeLabel(ByVal sRCID As String)
        Try
            'Build up a Printer Document from Scratch
            Dim mydocument As Printing.PrintDocument = New Printing.PrintDocument
            mydocument.DocumentName = "Printing a Barcode"

            mysRCID = sRCID

            ' PaperSize takes hundredths of an inch, so 276 by 268 is 2.76 by 2.68 inches, about
            ' 70 by 68 mm.
            Dim mysize As New Printing.PaperSize("custom size", 276, 268)
            mydocument.DefaultPageSettings.PaperSize = mysize

            AddHandler mydocument.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL1

            ' Print raises PrintPage during this call, and that handler reads mysRCID set above.
            mydocument.Print()

        Catch ex As Exception
            cMsgBoxOK("OK", "Error : " & ex.ToString, "Error on print label", True, True)
        End Try
    End Sub

    ''' <summary>
    ''' Encodes mysRCID in the barcode and looks up that range-costing row's product code, short
    ''' description, range name, supplier code and supplier name. It draws them in millimetres: text
    ''' at heights 3, 10, 15, 20 and 25, and the barcode at (10, 30). HasMorePages is never set, so
    ''' each Print gives one page.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL1(ByVal sender As System.Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)

        Dim rstMe As New Recordset
        rstMe.ActiveConnection = myDad.myConnection

        Dim strSQL As String
        Dim sCode As String = "na"
        Dim sSource As String = "na"
        Dim sSupCode As String = "na"
        Dim sSupName As String = "na"
        Dim sRangeName As String = "na"

        Barcode1.DataToEncode = mysRCID

        strSQL = "SELECT     s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3RANGES.rRANGENAME, " _
            & "s3STOCKSUPPLIERS.sSUPPCODE, s3SUPPLIERS.sCOMPANYNAME " _
            & "FROM s3SUPPLIERS RIGHT OUTER JOIN s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID " _
            & "RIGHT OUTER JOIN s3STOCKRANGECOSTING LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID " _
            & "ON  s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID " _
            & "WHERE s3STOCKRANGECOSTING.SYSID = " & mysRCID
        ' The outer joins can return several rows when the range cost has several suppliers; only
        ' the first row is used.
        rstMe.Open(strSQL)

        Try
            ' If no row comes back or a field read fails, any value not yet read keeps its "na"
            ' default and the label still prints.
            rstMe.MoveFirst()
            sCode = rstMe.Fields("sSHORTDESC").Value.ToString
            sSource = rstMe.Fields("sOURCODE").Value.ToString
            sSupCode = rstMe.Fields("sSUPPCODE").Value.ToString
            sSupName = rstMe.Fields("sCOMPANYNAME").Value.ToString
            sRangeName = rstMe.Fields("rRANGENAME").Value.ToString

        Catch ex As Exception
            'do nothing??
        End Try
        rstMe.Close()

        Dim e As Graphics = ppea.Graphics
        e.PageUnit = Drawing.GraphicsUnit.Millimeter
        e.PageScale = 1
        ' Both fonts are bold copies of the fonts on lFont and lFont2, and they are disposed once
        ' drawing ends.
        Dim MyFont As New Font(lFont.Font, FontStyle.Bold)
        Dim MyFont2 As New Font(lFont2.Font, FontStyle.Bold)

        Barcode1.RefreshPrinterDPI()
        Dim barCodeToPrint As Metafile = Barcode1.Picture
        e.DrawImage(barCodeToPrint, 10, 30)

        e.DrawString(sSource, MyFont2, Brushes.Black, 2, 3)
        e.DrawString(sCode, MyFont, Brushes.Black, 2, 10)
        e.DrawString("SUP CODE: " & sSupCode, MyFont, Brushes.Black, 2, 15)
        e.DrawString("SUP NAME: " & sSupName, MyFont, Brushes.Black, 2, 20)
        e.DrawString("RANGE   : " & sRangeName, MyFont, Brushes.Black, 2, 25)
        MyFont.Dispose()
        MyFont2.Dispose()

    End Sub

    ''' <summary>
    ''' Prints a separate label for each checked range, using the range-costing id in the fourth
    ''' column.
    ''' </summary>
    Private Sub Button1_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click 'print ticket
        For Each ChkMe As ListViewItem In lvRanges.CheckedItems
            PrintRangeLabel(ChkMe.SubItems(3).Text)
        Next
    End Sub

    Private Sub kbb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kbb1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Points the selected supplier row and the selected range's costing at a supplier chosen from
    ''' a picker. It runs only when SaveChanges is True. The picker's hidden SysID column, width 0,
    ''' carries the supplier id.
    ''' </summary>
    Private Sub ChangeSupplierFromToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSupplierFromToolStripMenuItem.Click
        If SaveChanges Then
            Dim lv As New ListView
            lv.Columns.Add("Supplier", 100, HorizontalAlignment.Center)
            lv.Columns.Add("SysID", 0, HorizontalAlignment.Center)

            Dim lvx As ListView
            lvx = DbPickerNoTick("Select a New Supplier from below or Click Ok to Exit", myDad.myConnection, lv, "SELECT sCOMPANYNAME,SYSID FROM s3SUPPLIERS", False)
            lv.Dispose()
            Dim i As Integer = 0
            Dim iofsel As Integer = -1
            Dim iMaxitem As Integer = lvx.Items.Count - 1
            ' If several picker rows are selected, the last one wins; -1 means none was chosen and
            ' nothing changes.
            For i = 0 To iMaxitem
                If lvx.Items(i).Selected Then
                    iofsel = i
                End If
            Next

            If iofsel > -1 AndAlso lvRanges.SelectedItems.Count > 0 AndAlso lvSupps.SelectedItems.Count > 0 Then
                'check cost doesn' already exist
                If GetID("SYSID", "s3STOCKSUPPS", "sSUPPID=" & lvx.Items(iofsel).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvRanges.SelectedItems(0).SubItems(4).Text, myDad) = 0 Then
                    Dim sField As String = "sSUPPID"
                    Dim sData As String = ""
                    sData = lvx.Items(iofsel).SubItems(1).Text
                    ' The s3STOCKSUPPS row is matched by its SYSID, and the s3STOCKSUPPLIERS rows
                    ' by the range's costing id in column four.
                    UpdateData("s3STOCKSUPPS", sField, "SYSID=" & lvSupps.SelectedItems(0).SubItems(3).Text, sData)
                    UpdateData("s3STOCKSUPPLIERS", "sSUPPLIERID", "sRANGECOSTID=" & lvRanges.SelectedItems(0).SubItems(3).Text, sData)
                    GetStockSupps()
                Else
                    cMsgBoxOK("Ok", "The Supplier is aleady Taggeed against this Range and therefore cannot be Added again.", "Supplier Exists", False, False)
                End If
            End If

            ' The picker list is disposed whether or not a supplier was chosen.
            lvx.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Sets one chosen supplier as the default in every range of the product, after a Yes
    ''' confirmation. Unlike the single-range change, it makes no duplicate check.
    ''' </summary>
    Private Sub ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem.Click
        If SaveChanges Then
            Dim lv As New ListView
            lv.Columns.Add("Supplier", 100, HorizontalAlignment.Center)
            lv.Columns.Add("SysID", 0, HorizontalAlignment.Center)

            Dim lvx As ListView
            lvx = DbPickerNoTick("Select a New Supplier from below or Click Ok to Exit", myDad.myConnection, lv, "SELECT sCOMPANYNAME,SYSID FROM s3SUPPLIERS", False)
            lv.Dispose()
            Dim i As Integer = 0
            Dim iofsel As Integer = -1
            Dim iMaxitem As Integer = lvx.Items.Count - 1
            For i = 0 To iMaxitem
                If lvx.Items(i).Selected Then
                    iofsel = i
                End If
            Next

            If iofsel > -1 Then

                If cMsgBox("Yes", "No", "Are you sure you want to change the Default Supplier for All Ranges for the Product?", "Please Confirm", False, False) = 1 Then

                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                    Dim sData As String = ""
                    sData = lvx.Items(iofsel).SubItems(1).Text

                    Dim lvI As ListViewItem
                    ' All ranges are visited, not just the checked or selected ones. In
                    ' s3STOCKSUPPS only rows with sDEFAULT 'True' change, and in s3STOCKSUPPLIERS
                    ' each range's costing rows change.
                    For Each lvI In lvRanges.Items
                        UpdateData("s3STOCKSUPPS", "sSUPPID", "sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvI.SubItems(4).Text & " AND sDEFAULT='True'", sData)
                        UpdateData("s3STOCKSUPPLIERS", "sSUPPLIERID", "sRANGECOSTID=" & lvI.SubItems(3).Text, sData)
                    Next
                    GetStockSupps()

                    System.Windows.Forms.Cursor.Current = Cursors.Default

                    cMsgBoxOK("Ok", "The Default Supplier for each Range for this Product has been changed.", "Done", False, False)

                End If

            End If

            lvx.Dispose()

        End If

    End Sub

    Private Sub cbHand_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHand.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Copies the current product to a new code only when the code is not blank, does not already
    ''' exist and the user confirms.
    ''' </summary>
    Private Sub btCopyCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopyCode.Click

        If Not Trim(tbCopytoCode.Text) = "" Then

            If Not CheckCodeExists(tbCopytoCode.Text) Then
                'null desc

                If cMsgBox("Yes", "No", "Are you sure you want to Copy the Current Product to New Code '" & tbCopytoCode.Text & "'? This may take a minute or two.", "Confirm Copy", False, False) = 1 Then

                    Dim mydesc As String = ""

                    ' When no new description is typed, the current short description is used;
                    ' either one goes through CheckString before CopyCode.
                    If Trim(tbCopytoDesc.Text) = "" Then
                        mydesc = CheckString(lShortDesc.Text)
                    Else
                        mydesc = CheckString(tbCopytoDesc.Text)
                    End If

                    CopyCode(CheckString(tbCopytoCode.Text), mydesc)

                End If

            Else
                cMsgBoxOK("Ok", "The New Item Code you are trying to Copy to already Exists.", "Error", False, False)
                ' The new code is selected so the user can type over it straight away.
                tbCopytoCode.Focus()
                tbCopytoCode.SelectAll()

            End If

        Else
            cMsgBoxOK("Ok", "You must enter an Item Code to Copy to.", "Error", False, False)
            tbCopytoCode.Focus()
        End If

    End Sub

End Class
