' Prints a barcode shipping label for a box item and drives the item-filter, box-type and
' item-tick grids on the box collection form. PrintItemLabel sends one page to the label printer,
' and its PrintPage handler draws two barcodes and the order, customer, delivery and item text
' from form fields and the myPrintLabel values. Focusing a filter row or unticking Show All calls
' GetDetailsForBox, which reloads the detail and shows the special-box controls when the focused
' row is flagged Special. Right-clicking the item grid opens a menu that ticks or unticks rows by
' the focused row's code or across all rows. On load, every nested control gets a hover handler
' that opens help for that control.
Partial Public Class frmBoxColl
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The dialog is never displayed here; it is only a source of the default printer's paper size.
    ''' </summary>
    Private Sub PrintItemLabel()
        Dim myMsg As System.Windows.Forms.PrintDialog
        myMsg = New System.Windows.Forms.PrintDialog

        Dim printDocument As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument
        printDocument.DocumentName = "Printing a Barcode"

        'Set the Paper Size based on the Dialog
        printDocument.DefaultPageSettings.PaperSize = myMsg.PrinterSettings.DefaultPageSettings.PaperSize

        'Use the PrintPage Event to deliver the barcode image 
        AddHandler printDocument.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL_Label
        'Print the Document
        Try
            ' A named label printer takes the page when cnstLBLPRINTER is set; otherwise the
            ' document goes to the default printer.
            If cnstLBLPRINTER <> "" Then
                printDocument.PrinterSettings.PrinterName = cnstLBLPRINTER
                printDocument.Print()
            Else
                printDocument.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub PrintDocumentOnPrintPageFromDLL_Label(ByVal sender As System.Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        ' The item barcode packs ID, code and quantity separated by pipes, for example "17|AB1|3";
        ' the second barcode holds only the order number.
        Barcode2a.DataToEncode = myPrintLabelID & "|" & myPrintLabelCode & "|" & myPrintLabelQty
        Barcode3a.DataToEncode = lblOrderNo.Text
        'Set the scale
        Dim myGraphic As System.Drawing.Graphics = ppea.Graphics
        ' All later DrawImage and DrawString coordinates are in millimetres from the page origin,
        ' so (2, 37) is 2 mm in and 37 mm down.
        myGraphic.PageUnit = GraphicsUnit.Millimeter
        myGraphic.PageScale = 1.0

        Dim myFont As New System.Drawing.Font("Tahoma", 9.75, System.Drawing.FontStyle.Regular)
        Dim myFontBig As New System.Drawing.Font("Tahoma", 13, System.Drawing.FontStyle.Bold)
        Dim myFontSmall As New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)

        ' The DPI is refreshed just before the Picture images are read, so the barcodes render for
        ' the printer rather than the screen.
        Barcode2a.RefreshPrinterDPI()
        Barcode3a.RefreshPrinterDPI()

        Dim bcGraphic As Image = CType(Barcode2a.Picture, Image)
        Dim bc3Graphic As Image = CType(Barcode3a.Picture, Image)

        myGraphic.DrawImage(bc3Graphic, 0, 23)
        myGraphic.DrawImage(bcGraphic, 0, 50)

        Dim myQty As Integer

        ' CInt throws if myPrintLabelQty is not numeric.
        myQty = CInt(myPrintLabelQty)

        Dim sCode As String
        Dim sDesc As String
        Dim sRange As String
        Dim sCol As String
        Dim sItemID As String

        sCode = myPrintLabelCode
        sDesc = myPrintLabelDesc
        sRange = myPrintLabelRange
        sCol = myPrintLabelCol
        sItemID = myPrintLabelID

        myGraphic.DrawString("Order No:SO" & lblOrderNo.Text, myFontBig, _
             Brushes.Black, 2, 4)

        myGraphic.DrawString("(" & GetItemPos(sItemID, lblOrderNo.Text).ToString & ")", myFontBig, _
             Brushes.Black, 70, 4)
        myGraphic.DrawString("Customer Ref:" & txtCustRef.Text, myFont, _
            Brushes.Black, 2, 9)
        myGraphic.DrawString("Customer:" & txtCustName.Text, myFont, _
            Brushes.Black, 2, 12)
        ' Names longer than 41 characters are split across two small-font lines. For example, a
        ' 50-character name prints characters 1 to 41 at 16 mm and 42 to 50 at 19 mm. The delivery
        ' date then moves down from 19 mm to 22 mm.
        If Len(txtDelName.Text) > 41 Then
            myGraphic.DrawString(Mid(txtDelName.Text, 1, 41), myFontSmall, _
           Brushes.Black, 2, 16)
            myGraphic.DrawString(Mid(txtDelName.Text, 42, Len(txtDelName.Text)), myFontSmall, _
           Brushes.Black, 2, 19)
            myGraphic.DrawString("Del Date:" & txtActDelDate.Text, myFont, _
            Brushes.Black, 2, 22)
        Else
            myGraphic.DrawString(txtDelName.Text, myFontSmall, _
            Brushes.Black, 2, 16)
            myGraphic.DrawString("Del Date:" & txtActDelDate.Text, myFont, _
            Brushes.Black, 2, 19)
        End If
        myGraphic.DrawString(sCode & " X " & myQty.ToString, myFontBig, _
            Brushes.Black, 2, 37)
        myGraphic.DrawString(sDesc, myFont, _
            Brushes.Black, 2, 42)
        myGraphic.DrawString(sRange, myFont, _
            Brushes.Black, 2, 45)
        myGraphic.DrawString(sCol, myFont, _
            Brushes.Black, 2, 48)
        ' The fonts are created on every page, so they are disposed here.
        myFont.Dispose()
        myFontBig.Dispose()
        myFontSmall.Dispose()

    End Sub

    Private Sub btnSpecial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpecial.Click
        Try
            Dim bSpecOld As Boolean
            ' The flag is read for the focused box-type row's ID, inverted and written back as the
            ' quoted text 'True' or 'False'. PopBoxTypes then reloads the grid so it shows the new
            ' value.
            bSpecOld = GetBool("bSPECIALBOX", "agFOCOLLTYPES", "SYSFOCOLLTYPES=" & GridViewBoxTypes.GetRowCellValue(GridViewBoxTypes.FocusedRowHandle, "ID").ToString, myDad)
            bSpecOld = Not bSpecOld
            UpdateData("agFOCOLLTYPES", "bSPECIALBOX", "'" & bSpecOld.ToString & "'", "SYSFOCOLLTYPES=" & GridViewBoxTypes.GetRowCellValue(GridViewBoxTypes.FocusedRowHandle, "ID").ToString)
            PopBoxTypes()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnClearBoxType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearBoxType.Click
        'Clear box type
        txtNewBoxTypeName.Text = ""
        Dim i As Integer = 0

        ' This unticks Include on every product-type row.
        For i = 0 To GridViewProdTypes.RowCount - 1
            GridViewProdTypes.SetRowCellValue(i, "Include", False)
        Next
        ' Clearing the radio selection leaves neither the tick-all nor the untick-all option shown
        ' as chosen.
        rgTick.SelectedIndex = -1
    End Sub

    Private Sub chkListBoxTypes_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub chkListBoxTypes_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs)

    End Sub

    Private Sub chkListBoxTypes_ItemChecking(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckingEventArgs)

    End Sub

    Private Sub chkListBoxTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub chkboxShowAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkboxShowAll.CheckedChanged
        ' While Show All is checked, the filter grid is disabled. The special-box controls are
        ' hidden because GetDetailsForBox does nothing while the grid is disabled.
        If chkboxShowAll.Checked Then
            GridItemFilter.Enabled = False
            btnUpdateMiss.Visible = False
            pChangeProg.Visible = False
            btnMissInBox.Visible = False
        Else
            GridItemFilter.Enabled = True
            GetDetailsForBox()
        End If
        Dim bIsValid As Boolean
        ' The detail is repopulated in either branch, but only for a valid order.
        bIsValid = IsValidOrd()
        If bIsValid = True Then
            PopulateDetail(lblOrderNo.Text)
        End If

    End Sub

    Private Sub GridViewItemFilter_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewItemFilter.FocusedRowChanged
        ' Negative handles, such as no focused row, are ignored.
        If e.FocusedRowHandle >= 0 Then
            GetDetailsForBox()
        End If
    End Sub

    Private Sub GetDetailsForBox()
        ' The enabled state of the filter grid stands in for "Show All is off", so this does
        ' nothing while Show All is checked.
        If GridItemFilter.Enabled = True Then
            PopulateDetail(lblOrderNo.Text)
            ' The three controls for marking items missing or changing progress appear only when
            ' the focused filter row's Special cell is True.
            If GridViewItemFilter.GetRowCellValue(GridViewItemFilter.FocusedRowHandle, "Special") = True Then
                btnUpdateMiss.Visible = True
                pChangeProg.Visible = True
                btnMissInBox.Visible = True
            Else
                btnUpdateMiss.Visible = False
                pChangeProg.Visible = False
                btnMissInBox.Visible = False
            End If
        End If
    End Sub

    Private Sub GridItemFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridItemFilter.Click
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strHelpText As String
        Try
            ' The late-bound call takes the hovered control's Text. Any failure, or an empty
            ' caption, falls back to "Help".
            strHelpText = sender.text
        Catch
            strHelpText = "Help"
        End Try
        If strHelpText = "" Then strHelpText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strHelpText, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim cCtrl As Control

        ' This is a depth-first walk: children are handled before their container gets its own
        ' handler, so every control in the tree gets DoHelp on MouseHover. Each call adds another
        ' handler, so this must run once per form.
        For Each cCtrl In ParentCont.Controls
            If cCtrl.Controls.Count > 0 Then
                ItterateControls(cCtrl)
            End If
            Try
                AddHandler cCtrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    Private Sub TickTypes(ByVal bTickVal As Boolean)
        'Call to tick them 
        Dim i As Integer = 0
        For i = 0 To GridViewProdTypes.RowCount - 1
            GridViewProdTypes.SetRowCellValue(i, "Include", bTickVal)
        Next
    End Sub

    Private Sub rgTick_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgTick.SelectedIndexChanged
        ' Index 0 ticks every row. Any other value, including -1, unticks every row.
        If rgTick.SelectedIndex = 0 Then
            TickTypes(True)
        Else
            TickTypes(False)
        End If
    End Sub

    Private Sub btnShowItemColKey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowItemColKey.Click
        pItemKey.Visible = Not pItemKey.Visible
    End Sub

    Private Sub GridItems_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridItems.MouseClick
        If GridViewItems.FocusedRowHandle >= 0 Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                ' Cursor.Position is in screen coordinates, which is where the popup is placed.
                Dim myPoint As New System.Drawing.Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu1.ShowPopup(BarManager1, myPoint)
            End If
        End If
    End Sub

    Private Sub Ticks(ByVal myTickVal As Boolean, Optional ByVal sCode As String = "")
        'Call to tick them 
        Dim i As Integer = 0
        For i = 0 To GridViewItems.RowCount - 1
            ' An empty code applies the value to all rows. Otherwise, only rows whose Code matches
            ' change; for example, sCode "AB1" ticks only the AB1 rows.
            If sCode = "" Then
                GridViewItems.SetRowCellValue(i, "Tick", myTickVal)
            Else
                If GridViewItems.GetRowCellValue(i, "Code") = sCode Then
                    GridViewItems.SetRowCellValue(i, "Tick", myTickVal)
                End If
            End If
        Next
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' The focused row's code limits the tick to rows that share it.
        Ticks(True, GridViewItems.GetRowCellValue(GridViewItems.FocusedRowHandle, "Code"))
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Ticks(False, GridViewItems.GetRowCellValue(GridViewItems.FocusedRowHandle, "Code"))
    End Sub
    'BarButtonItem3
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Ticks(True, "")
    End Sub
    'BarButtonItem4
    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Ticks(False, "")
    End Sub
    'Item popup
    Private Sub PopupMenu1_BeforePopup(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PopupMenu1.BeforePopup
        ' The captions name the focused row's code, for example "Tick All 'AB1'".
        BarButtonItem1.Caption = "Tick All '" + GridViewItems.GetRowCellValue(GridViewItems.FocusedRowHandle, "Code") + "'"
        BarButtonItem2.Caption = "Un-Tick All '" + GridViewItems.GetRowCellValue(GridViewItems.FocusedRowHandle, "Code") + "'"
    End Sub


End Class
