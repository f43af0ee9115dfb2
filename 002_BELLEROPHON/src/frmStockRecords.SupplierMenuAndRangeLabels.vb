' Supports the stock records form with supplier context-menu actions, barcode label printing for a
' range and copying a product to a new code. The supplier actions let the user pick a supplier
' with DbPickerNoTick, write the choice into s3STOCKSUPPS and s3STOCKSUPPLIERS through UpdateData,
' then reload the supplier list with GetStockSupps. For label printing, PrintRangeLabel stores the
' range-costing id in the shared field mysRCID before printing, and the PrintPage handler reads
' that field to query and draw the label. Copying checks the new code first and then hands the
' work to CopyCode.
Imports System.Data.OleDb
Imports ADODB
Partial Public Class frmStockRecords

    Inherits System.Windows.Forms.Form


	Private Sub RemoveDuplicateDefaultSupplierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveDuplicateDefaultSupplierToolStripMenuItem.Click
		If lvSupps.SelectedItems.Count = 0 Then Exit Sub
		If cMsgBox("Yes", "No", "Remove the Duplicate Data?", "Confirm Removal", False, False) = 1 Then
			' Column 3 of lvSupps holds the SYSID of the s3STOCKSUPPS row, and only the first
			' selected item is deleted.
			DELETEData("s3STOCKSUPPS", "SYSID=" & lvSupps.SelectedItems.Item(0).SubItems(3).Text)
			GetStockSupps()
		End If
	End Sub

	Private Sub PrintRangeLabel(ByVal sRCID As String)
		Try
			Dim docx As New Printing.PrintDocument

			docx.DocumentName = "Printing a Barcode"
			' The PrintPage handler takes no id argument and reads mysRCID instead, so the field
			' must be set before Print is called.
			mysRCID = sRCID
			' PaperSize is measured in hundredths of an inch, so the label is about 2.76 by 2.68
			' inches.
			Dim psz As New Printing.PaperSize("custom size", 276, 268)

			docx.DefaultPageSettings.PaperSize = psz
			' A new PrintDocument is made on each call, so the handler is attached exactly once
			' per print job.
			AddHandler docx.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL1
			docx.Print()
		Catch ex As Exception
			cMsgBoxOK("OK", "Error : " & ex.ToString, "Error on print label", True, True)

		End Try
	End Sub

	Private Sub PrintDocumentOnPrintPageFromDLL1(ByVal sender As System.Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)

		Dim rDataRS As ADODB.Recordset
		Dim rDataCmd As New ADODB.Command
		rDataCmd.ActiveConnection = myDad.myConnection

		Dim sSQL As String
		Dim sRange As String
		Dim sSupCode As String
		Dim sSupName As String
		' These fields keep "na" if no row comes back. In that case a field read throws, the empty
		' Catch swallows the error, and any field not yet read prints as "na".
		Dim sDesc As String = "na"
		Dim sSource As String = "na"
		sRange = "na"
		sSupCode = "na"
		sSupName = "na"

		Barcode1.DataToEncode = mysRCID

		' The query starts from the range-costing row and outer joins the rest, so a missing
		' description, supplier or range still gives a row with null fields. If several suppliers
		' match, only the first row is used.
		sSQL = "SELECT     s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3RANGES.rRANGENAME, s3STOCKSUPPLIERS.sSUPPCODE, s3SUPPLIERS.sCOMPANYNAME FROM s3SUPPLIERS RIGHT OUTER JOIN s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN s3STOCKRANGECOSTING LEFT OUTER JOIN s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON  s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID WHERE s3STOCKRANGECOSTING.SYSID = ?"
		rDataCmd.CommandText = sSQL
		' The size is kept at 1 or more, so an empty id still gives a valid parameter length.
		rDataCmd.Parameters.Append(rDataCmd.CreateParameter("RCID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(mysRCID.Length, 1), mysRCID))
		rDataRS = rDataCmd.Execute()
		Try
			rDataRS.MoveFirst()
			sDesc = rDataRS.Fields("sSHORTDESC").Value.ToString
			sSource = rDataRS.Fields("sOURCODE").Value.ToString
			sSupCode = rDataRS.Fields("sSUPPCODE").Value.ToString
			sSupName = rDataRS.Fields("sCOMPANYNAME").Value.ToString
			sRange = rDataRS.Fields("rRANGENAME").Value.ToString
		Catch ex As Exception
		End Try
		rDataRS.Close()

		Dim g As Graphics
		g = ppea.Graphics
		' All coordinates below are in millimetres: text lines sit at x=2 and y=3, 10, 15, 20 and
		' 25, and the barcode image goes below them at (10, 30).
		g.PageUnit = GraphicsUnit.Millimeter
		g.PageScale = 1

		Dim fn As New Font(lFont.Font, FontStyle.Bold)
		Dim fn2 As New Font(lFont2.Font, FontStyle.Bold)
		' get dynamically printer resolution
		Barcode1.RefreshPrinterDPI()
		Dim strLeft As Image
		strLeft = Barcode1.Picture
		g.DrawImage(strLeft, 10, 30)

		g.DrawString(sSource, fn2, System.Drawing.Brushes.Black, 2, 3)
		g.DrawString(sDesc, fn, System.Drawing.Brushes.Black, 2, 10)
		g.DrawString("SUP CODE: " & sSupCode, fn, System.Drawing.Brushes.Black, 2, 15)
		g.DrawString("SUP NAME: " & sSupName, fn, System.Drawing.Brushes.Black, 2, 20)
		g.DrawString("RANGE   : " & sRange, fn, System.Drawing.Brushes.Black, 2, 25)
		fn.Dispose()
		fn2.Dispose()



	End Sub

	Private Sub kbb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kbb1.CheckedChanged

	End Sub

	Private Sub ChangeSupplierFromToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSupplierFromToolStripMenuItem.Click
		If SaveChanges = True Then
			Dim nlvSups As New ListView
			nlvSups.Columns.Add("Supplier", 100, HorizontalAlignment.Center)
			' This hidden zero-width column carries the supplier SYSID, which is read back later
			' through SubItems(1).
			nlvSups.Columns.Add("SysID", 0, HorizontalAlignment.Center)
			Dim myListView As ListView = DbPickerNoTick("Select a New Supplier from below or Click Ok to Exit", myDad.myConnection, nlvSups, "SELECT sCOMPANYNAME,SYSID FROM s3SUPPLIERS", False)
			Dim MyRow, myselectedrow As Integer
			Dim sSQL As String
			nlvSups.Dispose()
			myselectedrow = -1
			' Only the last selected row is kept, and -1 means the picker was closed with nothing
			' chosen.
			For MyRow = 0 To myListView.Items.Count - 1
				If (myListView.Items(MyRow).Selected = True) Then myselectedrow = MyRow
			Next
			If myselectedrow > -1 AndAlso lvRanges.SelectedItems.Count > 0 AndAlso lvSupps.SelectedItems.Count > 0 Then
				' GetID returning 0 means this supplier is not yet linked to this stock item and
				' range. Column 4 of lvRanges holds the range id, and column 3 holds the
				' range-costing id used below.
				If GetID("SYSID", "s3STOCKSUPPS", "sSUPPID" & "=" & myListView.Items(myselectedrow).SubItems(1).Text & " AND sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & lvRanges.SelectedItems.Item(0).SubItems(4).Text, myDad) = 0 Then
					sSQL = "sSUPPID"
					Dim sVALUES As String = ""
					sVALUES = myListView.Items(myselectedrow).SubItems(1).Text
					' Both tables are updated so the supplier row and the range costing's supplier
					' stay in step.
					UpdateData("s3STOCKSUPPS", sSQL, "SYSID=" & lvSupps.SelectedItems.Item(0).SubItems(3).Text, sVALUES)
					UpdateData("s3STOCKSUPPLIERS", "sSUPPLIERID", "sRANGECOSTID=" & lvRanges.SelectedItems.Item(0).SubItems(3).Text, sVALUES)
					GetStockSupps()
				Else
					cMsgBoxOK("Ok", "The Supplier is aleady Taggeed against this Range and therefore cannot be Added again.", "Supplier Exists", False, False)
				End If
			End If
			myListView.Dispose()
		End If
	End Sub

	Private Sub ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeDefSupplierForThisProductInAllRangesToToolStripMenuItem.Click
		Dim MyRow, myselectedrow As Integer

		If SaveChanges = True Then
			Dim nlvSups As New ListView
			nlvSups.Columns.Add("Supplier", 100, HorizontalAlignment.Center)
			nlvSups.Columns.Add("SysID", 0, HorizontalAlignment.Center)
			Dim myListView As ListView = DbPickerNoTick("Select a New Supplier from below or Click Ok to Exit", myDad.myConnection, nlvSups, "SELECT sCOMPANYNAME,SYSID FROM s3SUPPLIERS", False)

			nlvSups.Dispose()
			myselectedrow = -1
			For MyRow = 0 To myListView.Items.Count - 1
				If (myListView.Items(MyRow).Selected = True) Then myselectedrow = MyRow
			Next
			If myselectedrow > -1 Then
				If cMsgBox("Yes", "No", "Are you sure you want to change the Default Supplier for All Ranges for the Product?", "Please Confirm", False, False) = 1 Then
					Cursor.Current = Cursors.WaitCursor

					Dim sVALUES As String = ""
					sVALUES = myListView.Items(myselectedrow).SubItems(1).Text
					For Each myLVI As ListViewItem In lvRanges.Items
						' Per range, only s3STOCKSUPPS rows flagged sDEFAULT='True' change, while
						' s3STOCKSUPPLIERS is set for every range-costing id. Unlike the
						' single-range change, there is no duplicate check here.
						UpdateData("s3STOCKSUPPS", "sSUPPID", "sSTOCKID=" & iStockSYSCODE.ToString & " AND sRANGEID=" & myLVI.SubItems(4).Text & " AND sDEFAULT='True'", sVALUES)
						UpdateData("s3STOCKSUPPLIERS", "sSUPPLIERID", "sRANGECOSTID=" & myLVI.SubItems(3).Text, sVALUES)
					Next
					' The list is reloaded once, after all ranges have been written.
					GetStockSupps()
					Cursor.Current = Cursors.Default
					cMsgBoxOK("Ok", "The Default Supplier for each Range for this Product has been changed.", "Done", False, False)
				End If
			End If
			myListView.Dispose()
		End If
	End Sub



	Private Sub cbHand_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHand.SelectedIndexChanged

	End Sub

	Private Sub btCopyCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopyCode.Click

		If Trim(tbCopytoCode.Text) <> "" Then
			If CheckCodeExists(tbCopytoCode.Text) = False Then
				If cMsgBox("Yes", "No", "Are you sure you want to Copy the Current Product to New Code '" & tbCopytoCode.Text & "'? This may take a minute or two.", "Confirm Copy", False, False) = 1 Then
					Dim asdese As String = ""
					' A blank description falls back to the current product's short description,
					' and both candidates go through CheckString before use.
					If Trim(tbCopytoDesc.Text) = "" Then
						asdese = CheckString(lShortDesc.Text)
					Else
						asdese = CheckString(tbCopytoDesc.Text)
					End If
					' The source product is identified by iStockSYSCODE, the system code of the
					' currently loaded stock item.
					CopyCode(CheckString(tbCopytoCode.Text), asdese, iStockSYSCODE.ToString, True)

				End If
			Else
				cMsgBoxOK("Ok", "The New Item Code you are trying to Copy to already Exists.", "Error", False, False)
				tbCopytoCode.Focus()
				tbCopytoCode.SelectAll()
			End If
		Else
			cMsgBoxOK("Ok", "You must enter an Item Code to Copy to.", "Error", False, False)
			tbCopytoCode.Focus()
			Exit Sub
		End If
	End Sub

End Class
