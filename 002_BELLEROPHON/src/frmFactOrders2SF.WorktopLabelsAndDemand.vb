' Prints worktop labels and handles the line-item actions of the factory order form's item list:
' marking lines missing or despatched, removing a line and its stock demand, and splitting a
' line's quantity into two lines. Every action reads the selected row of lviewItems, where column
' 14 holds the order-detail id, column 0 the quantity and column 2 the item name. The label
' printer runs once per page and carries its place between calls in the form fields myPrintStart,
' myPrintDown, myPrintPageNo and myPrintMorePages. Removal and splitting first look up the order's
' progress. Removal reverses stock allocations through RemoveDemand before deleting the line.
Imports System.Data.OleDb

Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrintPage handler that draws up to seven worktop labels per page, starting at row
    ''' myPrintStart and moving down the page by myPrintDown in millimetres, and saves where to
    ''' resume for the next page event.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL_AllWorkTopLabels(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        Dim cnt As Short = 0
        Dim labelCount As Short
        Dim itm As Short
        Dim i As Integer

        ' Two barcode objects are built once per page and given new data for each label: the top
        ' one carries the order number, the bottom one identifies the line.
        Dim TopLabelBarcode As IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Dim BtmLabelBarcode As IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Dim metaFile As System.Drawing.Imaging.Metafile
        Dim metaFile1 As System.Drawing.Imaging.Metafile
        Dim i1 As String
        Dim itemName As String
        Dim itemDesc As String
        Dim wopid As String
        Dim xaliasName As String

        With ppea.Graphics

            ' With the unit set to millimetres at scale 1, every coordinate and myPrintDown step
            ' below is in millimetres.
            .PageUnit = Drawing.GraphicsUnit.Millimeter
            .PageScale = 1

            Dim fntCaptions As New Font(Me.lblFont.Font, FontStyle.Bold)
            Dim fntData As New Font(Me.lblFont.Font, FontStyle.Regular)

            TopLabelBarcode = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
            TopLabelBarcode.ShowText = False
            TopLabelBarcode.BarHeightCM = 1.3
            TopLabelBarcode.XDimensionMILS = 13
            TopLabelBarcode.RefreshImage()

            BtmLabelBarcode = New IDAutomation.Windows.Forms.LinearBarCode.Barcode
            BtmLabelBarcode.ShowText = False
            BtmLabelBarcode.BarHeightCM = 1.3
            BtmLabelBarcode.XDimensionMILS = 13
            BtmLabelBarcode.RefreshImage()

            ' itm is a Short, so the loop bound is the last list index converted to Short.
            cnt = lviewItems.Items.Count - 1
            labelCount = 0

            For itm = myPrintStart To cnt

                Try

                    ' Only rows whose column 16 reads "14" get a label; all other rows are passed
                    ' over without adding to labelCount.
                    If lviewItems.Items(itm).SubItems(16).Text = "14" Then

                        TopLabelBarcode.DataToEncode = myOrderNo
                        TopLabelBarcode.RefreshPrinterDPI()
                        metaFile = TopLabelBarcode.Picture

                        ' Encodes line id, item name and quantity joined by "|", for example
                        ' "5021|WT3000|2".
                        BtmLabelBarcode.DataToEncode = lviewItems.Items(itm).SubItems(14).Text & "|" & lviewItems.Items(itm).SubItems(2).Text & "|" & lviewItems.Items(itm).SubItems(0).Text
                        BtmLabelBarcode.RefreshPrinterDPI()
                        metaFile1 = BtmLabelBarcode.Picture

                        ' Implicit conversion of the quantity text; non-numeric text throws, and
                        ' the Catch below abandons the rest of this row.
                        i = lviewItems.Items(itm).SubItems(0).Text

                        itemName = lviewItems.Items(itm).SubItems(2).Text

                        itemDesc = lviewItems.Items(itm).SubItems(3).Text

                        wopid = lviewItems.Items(itm).SubItems(10).Text
                        ' A non-empty alias returned for the range id replaces the raw column 10
                        ' text on the label.
                        xaliasName = GetRangeAliasName(wopid)
                        If xaliasName <> "" Then wopid = xaliasName

                        i1 = lviewItems.Items(itm).SubItems(9).Text

                        ' The barcodes sit side by side at 3 mm and 100 mm, and the text columns
                        ' below them start at 3 mm and 110 mm.
                        .DrawImage(metaFile, 3, myPrintDown)
                        .DrawImage(metaFile1, 100, myPrintDown)

                        ' Each label advances the pen by 15+3+3+3+3+15 = 42 mm, so from a top of 2
                        ' mm seven labels end at 296 mm.
                        myPrintDown = myPrintDown + 15
                        .DrawString("Order No: SO" & myOrderNo.ToString, fntCaptions, System.Drawing.Brushes.Black, 3, myPrintDown)
                        .DrawString(itemName & " X " & i.ToString & " (" & lviewItems.Items(itm).SubItems(4).Text & ")", fntCaptions, System.Drawing.Brushes.Black, 110, myPrintDown)
                        myPrintDown = myPrintDown + 3

                        .DrawString("Customer Ref: " & txtCustRef.Text, fntData, System.Drawing.Brushes.Black, 3, myPrintDown)
                        .DrawString(itemDesc, fntData, System.Drawing.Brushes.Black, 110, myPrintDown)
                        myPrintDown = myPrintDown + 3

                        .DrawString("Customer: " & txtCustName.Text, fntData, System.Drawing.Brushes.Black, 3, myPrintDown)
                        .DrawString(wopid, fntData, System.Drawing.Brushes.Black, 110, myPrintDown)
                        myPrintDown = myPrintDown + 3

                        .DrawString(txtDelName.Text, fntData, System.Drawing.Brushes.Black, 3, myPrintDown)
                        .DrawString(i1, fntData, System.Drawing.Brushes.Black, 110, myPrintDown)
                        myPrintDown = myPrintDown + 3

                        .DrawString("Del Date: " & txtActDelDate.Text, fntData, System.Drawing.Brushes.Black, 3, myPrintDown)
                        myPrintDown = myPrintDown + 15

                        labelCount = labelCount + 1

                        ' On the seventh label the loop stops with itm still on that row, which is
                        ' why the resume point below is itm + 1.
                        If labelCount = 7 Then
                            myPrintMorePages = True
                            myPrintPageNo = myPrintPageNo + 1
                            Exit For
                        Else
                            ' Cleared after each label that isn't the page's last, so a page whose
                            ' rows run out before seven labels ends the print job.
                            ppea.HasMorePages = False
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next

            ' myPrintMorePages is reset here so the next page event starts from False again.
            If myPrintMorePages = True Then
                ppea.HasMorePages = True
                myPrintMorePages = False

                myPrintStart = itm + 1
                myPrintDown = 2

            Else
                ' No further page, so the page counter goes back to 1 for the next print job.
                myPrintPageNo = 1
            End If
        End With

    End Sub

    ''' <summary>
    ''' Marks the selected line as missing or damaged after a Yes answer (1), then raises a MISSITEM
    ''' alert naming the item and order.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click

        If lviewItems.SelectedItems.Count > 0 Then
            Dim i As Long
            i = cMsgBox("Yes", "No", "Change Item Status to Missing/Damaged?", "Confirm Change", False, False)
            If i = 1 Then
                ' Set before UpdateOrdDetProgress is called, here and in the despatch handler.
                myUpdateOrdProg = True
                UpdateOrdDetProgress(cnstMISSING, "MISSING")
                GetUserForAlert("MISSITEM", myDad, "A " & lviewItems.SelectedItems.Item(0).SubItems(2).Text & " on SO" & myOrderNo.ToString & " has been marked as being Missing/Damaged. Please Check.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Marks the selected line as despatched, back-flushes its stock and flags it as back-flushed.
    ''' </summary>
    Private Sub cmsDesp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsDesp.Click

        If lviewItems.SelectedItems.Count > 0 Then

            Cursor.Current = Cursors.WaitCursor
            Dim itmId As String = lviewItems.SelectedItems.Item(0).SubItems(14).Text

            myUpdateOrdProg = True
            UpdateOrdDetProgress(cnstDESPATCHED, "DESPATCHED")
            ' Writes the despatched code straight onto the detail row whose sTFITEMID equals the
            ' selected line id.
            UpdateData("s3ORDERDETAIL", "sDETPROG", cnstDESPATCHED, "sTFITEMID=" & itmId)

            ' The back-flush runs before sBFLUSH is set, so the flag is written only if
            ' BackFlushItem returns without raising.
            BackFlushItem("SYSID=" & itmId, myDad, "SO DELIVERY")
            ' The flag is set only on a row of this order that isn't exploded (a null sEXPLODED
            ' counts as False) and has this SYSID.
            UpdateData("s3ORDERDETAIL", "sBFLUSH", "'True'", "sORDERID=" & myOrderNo.ToString & " AND ISNULL(sEXPLODED,'False')='False' AND SYSID=" & itmId)

            Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Returns the ORDPROGRESS value of one order, read as a single scalar and converted to Long.
    ''' </summary>
    Private Function GetOrderProgress(ByVal OrdNo As String) As Long
        Dim oRs As New OleDbCommand
        oRs.Connection = myDad.myOleConnection
        oRs.CommandText = "SELECT ORDPROGRESS from s3ORDERS WHERE SYSID=?"
        oRs.Parameters.AddWithValue("@SYSID", OrdNo)
        GetOrderProgress = oRs.ExecuteScalar
    End Function

    ''' <summary>
    ''' Runs sSQL through ADO with a single string input parameter bound to its only ? placeholder
    ''' and returns the open recordset; the caller reads it and owns closing it.
    ''' </summary>
    Private Function OpenDetailRecordset(ByVal sSQL As String, ByVal DETID As String) As ADODB.Recordset
        Dim oAdoCmd As New ADODB.Command
        oAdoCmd.ActiveConnection = myDad.myConnection
        oAdoCmd.CommandText = sSQL
        ' The parameter size is the id's length, held at 1 or more so an empty id still gets a
        ' positive size.
        oAdoCmd.Parameters.Append(oAdoCmd.CreateParameter("SYSID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(DETID.Length, 1), DETID))
        Dim oAdoRs As New ADODB.Recordset
        oAdoRs.Open(oAdoCmd)
        Return oAdoRs
    End Function

    ''' <summary>
    ''' Reverses the stock allocation made for one order line, one BOM child at a time: children
    ''' with sMADEIN=1 are taken off colour-level stock, children with sMADEIN=0 off range-level
    ''' stock.
    ''' </summary>
    Private Sub RemoveDemand(ByVal DETID As String, ByVal rangeid As String, ByVal colourId As String)

        Dim sSQL As String
        Dim oRs, oRs1 As ADODB.Recordset
        Dim oCmd As OleDbCommand

        ' Each row pairs a BOM child with the line quantity sQTY and the per-unit child quantity
        ' bQTY.
        sSQL = "SELECT     s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bQTY, s3ORDERDETAIL.sQTY,s3ORDERDETAIL.SYSID " & _
          "FROM       s3ORDERDETAIL INNER JOIN s3BILLOFMATERIALS ON s3ORDERDETAIL.sITEM = s3BILLOFMATERIALS.bSTOCKID " & _
          "INNER JOIN s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bCHILD = s3STOCKDESCRIPTION.sSTOCKID " & _
          "WHERE s3ORDERDETAIL.SYSID=? AND sMADEIN=1"

        oRs = OpenDetailRecordset(sSQL, DETID)

        Try

            ' ADO's MoveFirst raises on an empty recordset, so it is called only when there is
            ' a row: a line with no matching BOM children skips the pass. The second pass runs in
            ' its own Try.
            If Not oRs.EOF Then oRs.MoveFirst()
            While Not oRs.EOF

                oCmd = New OleDbCommand
                oCmd.Connection = myDad.myOleConnection

                ' Subtracts sQTY × bQTY, so a line of 3 units with bQTY 2 frees 6. If no
                ' s3STOCKCOLOURS row matches the child and colour, the subquery yields NULL and no
                ' row is updated.
                oCmd.CommandText = "UPDATE s3STOCKLEVELS SET sALLOCATED = sALLOCATED - ?" & _
                                " where sSTOCKID=?" & _
                                " AND sCOLOURID=(SELECT SYSID from s3STOCKCOLOURS WHERE sSTOCKID=? and sCOLOURID=?)"
                oCmd.Parameters.AddWithValue("@sQTY", oRs.Fields("sQTY").Value * oRs.Fields("bQTY").Value)
                oCmd.Parameters.AddWithValue("@sSTOCKID", oRs.Fields("bCHILD").Value)
                oCmd.Parameters.AddWithValue("@bCHILD", oRs.Fields("bCHILD").Value)
                oCmd.Parameters.AddWithValue("@sCOLOURID", colourId)
                oCmd.ExecuteScalar()

                oRs.MoveNext()
            End While

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ' Same join as the first pass, filtered to sMADEIN=0; a failure in the first pass doesn't
        ' stop this one.
        sSQL = "SELECT     s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bQTY,s3ORDERDETAIL.sQTY, s3ORDERDETAIL.SYSID " & _
             "FROM       s3ORDERDETAIL INNER JOIN s3BILLOFMATERIALS ON s3ORDERDETAIL.sITEM = s3BILLOFMATERIALS.bSTOCKID " & _
             "INNER JOIN s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bCHILD = s3STOCKDESCRIPTION.sSTOCKID " & _
             "WHERE s3ORDERDETAIL.SYSID=? AND sMADEIN=0"

        oRs1 = OpenDetailRecordset(sSQL, DETID)

        Try

            If Not oRs1.EOF Then oRs1.MoveFirst()
            While Not oRs1.EOF

                oCmd = New OleDbCommand
                oCmd.Connection = myDad.myOleConnection

                ' Range-level stock is matched by child stock id and the caller's range id only,
                ' with no colour.
                oCmd.CommandText = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED = sALLOCATED - ?" & _
                                " where sSTOCKID=?" & _
                                " AND sRANGEID=?"
                oCmd.Parameters.AddWithValue("@sQTY", oRs1.Fields("sQTY").Value * oRs1.Fields("bQTY").Value)
                oCmd.Parameters.AddWithValue("@sSTOCKID", oRs1.Fields("bCHILD").Value)
                oCmd.Parameters.AddWithValue("@sRANGEID", rangeid)
                oCmd.ExecuteScalar()


                oRs1.MoveNext()
            End While

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected order line after an access check and a Yes answer; an order at or past
    ''' cnstBATCH also has its stock demand reversed first.
    ''' </summary>
    Private Sub RemoveItemAndDemandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveItemAndDemandToolStripMenuItem.Click

        ' sender.name is read late-bound from the clicked menu item and passed as the control name
        ' to the access check.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then Exit Sub
        If lviewItems.SelectedItems.Count = 0 Then Exit Sub

        Dim i As Long
        i = cMsgBox("Yes", "No", "Are you sure?", "Remove Item and Demand", True, False)

        If i = 1 Then  'If YES was selected

            Dim ordprog As Long = GetOrderProgress(myOrderNo.ToString)

            ' Below the batch stage the line is deleted straight away, with no allocation
            ' reversal.
            If ordprog < cnstBATCH Then

                Dim oRs As New OleDbCommand
                oRs.Connection = myDad.myOleConnection
                oRs.CommandText = "DELETE from s3ORDERDETAIL WHERE SYSID=?"
                oRs.Parameters.AddWithValue("@SYSID", lviewItems.SelectedItems.Item(0).SubItems(14).Text)
                oRs.ExecuteScalar()

                ViewFactoryOrderDetail(myOrderNo.ToString)

            Else

                ' RemoveDemand finds the line's quantity and BOM through a join on s3ORDERDETAIL,
                ' so it must run before the DELETE. Column 6's Tag supplies the range id and
                ' column 5's Tag the colour id.
                RemoveDemand(lviewItems.SelectedItems.Item(0).SubItems(14).Text, _
                            lviewItems.SelectedItems.Item(0).SubItems(6).Tag, _
                            lviewItems.SelectedItems.Item(0).SubItems(5).Tag)


                Dim oRs As New OleDbCommand
                oRs.Connection = myDad.myOleConnection
                oRs.CommandText = "DELETE from s3ORDERDETAIL WHERE SYSID=?"
                oRs.Parameters.AddWithValue("@SYSID", lviewItems.SelectedItems.Item(0).SubItems(14).Text)
                oRs.ExecuteScalar()

                ViewFactoryOrderDetail(myOrderNo.ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the split panel without saving anything.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        gbSplit.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the split panel for the selected line: tbAct keeps the line id in its Tag and the full
    ''' quantity as text, and the whole quantity starts in tbNew1 with 0 in tbNew2.
    ''' </summary>
    Private Sub SplitQuantityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitQuantityToolStripMenuItem.Click
        If lviewItems.SelectedItems.Count = 0 Then Exit Sub
        gbSplit.Visible = True
        tbAct.Tag = lviewItems.SelectedItems.Item(0).SubItems(14).Text
        tbAct.Text = lviewItems.SelectedItems.Item(0).SubItems(0).Text
        tbNew1.Text = lviewItems.SelectedItems.Item(0).SubItems(0).Text
        tbNew2.Text = "0"
    End Sub

    ''' <summary>
    ''' Only the digits 0 to 9 (codes 48 to 57) keep their character; any other key, Backspace
    ''' included, is replaced with Chr(0).
    ''' </summary>
    Private Sub tbNew1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbNew1.KeyPress
        If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Keeps tbNew1 + tbNew2 equal to the original quantity: with 10 in tbAct, typing 4 shows 6 in
    ''' tbNew2, and typing 12 is cut back to 10 with 0 in tbNew2.
    ''' </summary>
    Private Sub tbNew1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNew1.TextChanged
        Try
            ' Resetting the text raises TextChanged again, and that second pass computes tbNew2
            ' from the clamped value. Empty or non-numeric text throws and leaves tbNew2 as it
            ' was.
            If CType(tbNew1.Text, Double) > CType(tbAct.Text, Double) Then tbNew1.Text = CType(tbAct.Text, Double).ToString
            tbNew2.Text = (CType(tbAct.Text, Double) - CType(tbNew1.Text, Double)).ToString
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Splits the line named by tbAct.Tag: the original keeps tbNew1 units and a copied line gets
    ''' tbNew2, so 10 split as 7 and 3 leaves 7 on the original and inserts a line of 3.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSplit.Click

        Dim i As Long
        i = cMsgBox("Yes", "No", "Are you sure?", "Split items", True, False)

        If i = 1 Then

            Dim ordprog As Long = GetOrderProgress(myOrderNo.ToString)
            Dim oRs As New OleDbCommand
            oRs.Connection = myDad.myOleConnection
            ' The original row is updated first, so the copy read below already shows the new
            ' quantity, but the insert binds tbNew2 for its own sQTY.
            oRs.CommandText = "Update s3ORDERDETAIL SET sQTY =? WHERE SYSID=?"
            oRs.Parameters.AddWithValue("@sQTY", tbNew1.Text)
            oRs.Parameters.AddWithValue("@SYSID", tbAct.Tag)
            oRs.ExecuteScalar()
            ' Parameters are cleared so the same command object can carry the three parameters of
            ' the INSERT.
            oRs.Parameters.Clear()


            Dim Ordrs As ADODB.Recordset
            ' Fetches the whole original row so the new line can copy its columns.
            Ordrs = OpenDetailRecordset("SELECT * from s3ORDERDETAIL where SYSID=?", CStr(tbAct.Tag))
            Ordrs.MoveFirst()

            ' The new line copies every column of the original except three: SYSID, which comes
            ' from GetNewSeed, and quantity and notes, which are bound below with the user date.
            ' Progress and exploded state carry over, and lengths and prices keep their decimals.
            oRs.CommandText = "INSERT INTO s3ORDERDETAIL " & _
            "( SYSID, sITEM, sRANGE, sCARCASS, sHANDLE, sDRAWER, sHANDING, sDECOREND, sDECORHAND, sQTY, sLENGTH, sCOST, sLIST, sUSERMOD, sUSERDATE, sORDERID, sTotalDisc, sLINENOTES, sDETPROG, sDRAWERSMADE, sPONO, sEXPLODED, sWIDTH, sRETURNED, sROUTES) VALUES (" & _
            GetNewSeed(myDad).ToString & _
            "," & FixNullInt(Ordrs.Fields("sITEM").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sRANGE").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sCARCASS").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sHANDLE").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sDRAWER").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sHANDING").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sDECOREND").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sDECORHAND").Value).ToString & _
            ",?" & _
            "," & Str(FixNullDbl(Ordrs.Fields("sLENGTH").Value)) & _
            "," & Str(FixNullDbl(Ordrs.Fields("sCOST").Value)) & _
            "," & Str(FixNullDbl(Ordrs.Fields("sLIST").Value)) & _
            "," & FixNullInt(Ordrs.Fields("sUSERMOD").Value).ToString & _
            ",?" & _
            "," & FixNullInt(Ordrs.Fields("sORDERID").Value).ToString & _
            "," & Str(FixNullDbl(Ordrs.Fields("sTotalDisc").Value)) & _
            ",?" & _
            "," & FixNullInt(Ordrs.Fields("sDETPROG").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sDRAWERSMADE").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sPONO").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sEXPLODED").Value).ToString & _
            "," & Str(FixNullDbl(Ordrs.Fields("sWIDTH").Value)) & _
            "," & FixNullInt(Ordrs.Fields("sRETURNED").Value).ToString & _
            "," & FixNullInt(Ordrs.Fields("sROUTES").Value).ToString & _
            ")"
            ' Bound by position: sQTY first, then sUSERDATE, then sLINENOTES, matching the order of
            ' the three ? in the VALUES list.
            oRs.Parameters.AddWithValue("@sQTY", tbNew2.Text)
            oRs.Parameters.AddWithValue("@sUSERDATE", Ordrs.Fields("sUSERDATE").Value)
            oRs.Parameters.AddWithValue("@sLINENOTES", Ordrs.Fields("sLINENOTES").Value.ToString)

            ' Val of "" or "0" is 0, so a split leaving nothing for the second line only updates
            ' the original and inserts no row.
            If Val(tbNew2.Text) > 0 Then oRs.ExecuteScalar()
            Ordrs.Close()

            ' Reloads the list so both lines show, then hides the split panel.
            ViewFactoryOrderDetail(myOrderNo.ToString)
            gbSplit.Visible = False

        End If
    End Sub

End Class
