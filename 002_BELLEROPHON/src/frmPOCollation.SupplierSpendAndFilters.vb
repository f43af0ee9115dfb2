' Collates purchase order lines for a form and handles the form's filter controls.
' GetCollatedSuppCodes takes a stock item's parts from GetMyParts and queries the bill of
' materials for each one. For every bought-in child it picks the supplier row flagged default and
' appends an entry to the shared arrays arrCOMMPOITEMS or arrRETPOITEMS. Along the way it can swap
' to worktop rows and call CheckForHandles. Other methods read a supplier's minimum order value,
' raise stock counts, fill order-type combo boxes, keep the date range ordered and restyle list
' rows when they are checked. Database work goes through myDad's ADODB and OleDb connections.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports ADODB
Partial Public Class frmPOCollation
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Returns the sMINORDVALUE of the supplier whose SYSID is the numeric value of mySuppID,
	''' passed through FixNullDbl.
	''' </summary>
	Private Function GetSupplierMinSpend(ByVal mySuppID As String) As Double
		Dim mySQL As String = ""
		Dim myRS As New Recordset
		' The result starts at 0, so a supplier with no matching row gives a minimum spend of
		' zero.
		GetSupplierMinSpend = 0
		' Val keeps only the leading number, so "12abc" queries SYSID 12 and text with no leading
		' digits queries SYSID 0.
		mySQL = "SELECT * FROM s3SUPPLIERS WHERE SYSID=" & Val(mySuppID).ToString
		myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
		If myRS.RecordCount > 0 Then GetSupplierMinSpend = FixNullDbl(myRS.Fields("sMINORDVALUE").Value)
		myRS.Close()
	End Function
	
	''' <summary>
	''' Adds myQty to allocated and myOnOrd to on-order stock for one stock item in one range. On an
	''' MRP order (bMRPord) only on-order is raised. Any database error is caught, and a failed
	''' update is reported to the user.
	''' </summary>
	Private Sub SetAllocatedForItem(ByVal myStockID As String, ByVal myRangeID As String, ByVal myQty As Integer, ByVal myOnOrd As Integer)
		Try
			Dim myCMD As New OleDbCommand
			Dim mySQL As String = ""
			With myDad
				If Not bMRPord Then
					' The quantity is added to the current column value, so a negative myQty
					' lowers the count.
					mySQL = "UPDATE s3STOCKRANGELEVELS SET sALLOCATED=sALLOCATED+ " & myQty.ToString & " WHERE sSTOCKID=" & Val(myStockID).ToString & " AND sRANGEID=" & Val(myRangeID).ToString
					myCMD.CommandText = mySQL
					myCMD.Connection = .myOleConnection
					myCMD.ExecuteScalar()
				End If
				' This on-order update runs in both modes; only the allocated update above depends
				' on bMRPord.
				mySQL = "UPDATE s3STOCKRANGELEVELS SET sONORDER=sONORDER+ " & myOnOrd.ToString & " WHERE sSTOCKID=" & Val(myStockID).ToString & " AND sRANGEID=" & Val(myRangeID).ToString
				myCMD.CommandText = mySQL
				myCMD.Connection = .myOleConnection
				myCMD.ExecuteScalar()
			End With
		Catch ex As Exception
			cMsgBoxOK("Ok", "There was an Error Updating the Stock Levels.", "Error", False, False)
		End Try
	End Sub
	
	''' <summary>
	''' Returns True once any entry has been appended. If no row is flagged default, the Boolean
	''' result keeps its default of False. The row-processing steps change myRangeID and myQty for
	''' individual parts, so these are restored for each part.
	''' </summary>
	Private Function GetCollatedSuppCodes(ByVal myQty As Double, ByVal myStockID As Long, ByVal myRangeID As Long, ByVal myDelDate As Date, ByVal CommOrder As Boolean, ByVal myOrdSYSID As Long, ByVal myHanding As String, Optional ByVal myPONO As Long = 0) As Boolean
		Dim mySQL As String = ""
		Dim myRs As New Recordset
		Dim myChildren As New ListBox
		Dim I As Integer = 0
		Dim lBACKUP As Long = myRangeID
		Dim dQTYBACKUP As Double = myQty
		Dim myCRS As New Recordset
		Dim isCarc As Boolean = False
		myChildren = GetMyParts(myStockID, myDad)
		Dim sCARCSQL As String = ""
		
		Dim mySupplierCode, mySupplierDesc, mySuppDesc, mySuppCode, mySourCode As String
		Dim myLT As Integer
		Dim mySuppID, myType, mySStockSuppID As Long
		Dim dCostStock, dCostRange As Double
		Dim bDefaultStock, bDefaultRange As Boolean
		Dim myYEAR As Long
		Dim sSOLDBY As String
		Dim iREQQTY As Integer
		Dim dLEN As Double
		Dim iWID, iLENP As Long
		Dim dWID As Double
		
		For I = 0 To myChildren.Items.Count - 1
			' Restores the caller's range and quantity, because the previous part may have changed
			' them to iNOTREQ or to a worktop quantity.
			myRangeID = lBACKUP
			myQty = dQTYBACKUP
			mySQL = "SELECT s3BILLOFMATERIALS.bCHILD, s3BILLOFMATERIALS.bSTOCKID, s3STOCKDESCRIPTION.sOURCODE, "
			mySQL = mySQL & "s3STOCKDESCRIPTION.sMADEIN, s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, "
			mySQL = mySQL & "s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, s3STOCKSUPPLIERS.sLEADTIME, "
			mySQL = mySQL & "s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3STOCKSUPPLIERS.sSUPPLIERID, "
			mySQL = mySQL & "s3BILLOFMATERIALS.SYSID, s3STOCKRANGECOSTING.SYSID AS ITEMID, s3STOCKTYPES.sTYPECODE, "
			mySQL = mySQL & "s3STOCKDESCRIPTION.sSOLDBY,s3STOCKRANGECOSTING.sRANGEID, s3STOCKSUPPS.sDEFAULT, s3STOCKSUPPLIERS.sREQQTY, "
			mySQL = mySQL & "s3STOCKSUPPLIERS.SYSID AS STOCKSUPPID "
			mySQL = mySQL & "FROM s3STOCKTYPES RIGHT OUTER JOIN "
			mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN "
			mySQL = mySQL & "s3STOCKSUPPLIERS AS s3STOCKSUPPLIERS LEFT OUTER JOIN "
			mySQL = mySQL & "s3STOCKSUPPS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3STOCKSUPPS.sSUPPID RIGHT OUTER JOIN "
			mySQL = mySQL & "s3STOCKRANGECOSTING ON s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND "
			mySQL = mySQL & "s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
			mySQL = mySQL & "s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN "
			mySQL = mySQL & "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID ON "
			mySQL = mySQL & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
			mySQL = mySQL & "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD "
			' Each part's bill of materials rows are joined to their supplier options, keeping
			' only children whose sMADEIN is false and whose costing is in the requested range or
			' the iNOTREQ range.
			mySQL = mySQL & "WHERE (s3BILLOFMATERIALS.bSTOCKID = " & myChildren.Items(I).ToString & ") AND (s3STOCKDESCRIPTION.sMADEIN = 'false') "
			mySQL = mySQL & "AND (s3STOCKRANGECOSTING.sRANGEID = " & myRangeID.ToString & " OR s3STOCKRANGECOSTING.sRANGEID =" & iNOTREQ.ToString & ")"
			myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
			If myRs.RecordCount > 0 Then
				myRs.MoveFirst()
				' Only the first row is tested, so if it is an iNOTREQ row, every entry for this
				' part records iNOTREQ as its range.
				If myRs.Fields("sRANGEID").Value = iNOTREQ Then
					myRangeID = iNOTREQ
				End If
				' These fields are overwritten only by rows flagged default, and an entry is
				' appended only while the current row is a default row.
				dCostRange = 999999
				dCostStock = 999999
				mySourCode = ""
				mySuppCode = ""
				mySuppDesc = ""
				mySupplierDesc = ""
				mySupplierCode = ""
				myLT = 0
				mySuppID = 0
				myType = 0
				mySStockSuppID = 0
				bDefaultStock = False
				bDefaultRange = False
				isCarc = False
				Do While Not myRs.EOF
					If Not isCarc Then
						' For a type code 14 row, the order's sCARCASS value and GetWorkTopSQL
						' give a worktop query. If that query returns rows, myRs is replaced by
						' that recordset and the loop carries on through its rows. isCarc then
						' stops the check from running again.
						If myRs.Fields("sTYPECODE").Value = 14 Then
							sSOLDBY = FixNull(myRs.Fields("sSOLDBY").Value)
							myYEAR = GetID("sCARCASS", "s3ORDERDETAIL", "SYSID=" & myOrdSYSID.ToString)
							sCARCSQL = GetWorkTopSQL(myChildren.Items(I).ToString, myRangeID.ToString, myYEAR.ToString)
							myCRS = New Recordset
							myCRS.Open(sCARCSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
							' An empty worktop result is closed, and the original rows continue to
							' be used.
							If myCRS.RecordCount > 0 Then isCarc = True Else myCRS.Close()
							If isCarc Then
								myRs.Close()
								myRs = myCRS
								If sSOLDBY = "L" Then
									iLENP = FixNullInt(GetID("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & myChildren.Items(I).ToString))
									dLEN = GetText("sLENGTH", "s3ORDERDETAIL", "SYSID=" & myOrdSYSID.ToString, myDad)
									' A worktop sold by length is ordered as a number of pieces.
									' An order sLENGTH of 3 with sX of 600 gives 3 / 0.6 = 5.
									myQty = dLEN / (iLENP / 1000)
								End If
								If sSOLDBY = "A" Then
									iWID = FixNullInt(GetID("sX", "s3STOCKSTRUCTURE", "sSTOCKID=" & myChildren.Items(I).ToString))
									iLENP = FixNullInt(GetID("sZ", "s3STOCKSTRUCTURE", "sSTOCKID=" & myChildren.Items(I).ToString))
									dWID = GetText("sLENGTH", "s3ORDERDETAIL", "SYSID=" & myOrdSYSID.ToString, myDad)
									' A worktop sold by area is ordered by its area: an order
									' sLENGTH of 2.4 with sZ of 600 gives 2.4 x 0.6 = 1.44.
									myQty = dWID * (iLENP / 1000)
								End If
							End If
						End If
					End If
					' Commercial orders keep sCOMMCOST and zero the retail cost, while other
					' orders keep sRETAILCOST and zero the commercial cost. Entries store sCODE as
					' SUPPCODE and sCOMPANYNAME as SUPPNAME, whatever the variable names suggest.
					If CommOrder Then
						If FixNullBool(myRs.Fields("sDEFAULT").Value) = True Then
							dCostRange = myRs.Fields("sCOMMCOST").Value
							dCostStock = 0
							mySuppCode = myRs.Fields("sSUPPCODE").Value
							mySuppDesc = myRs.Fields("sSUPPDESC").Value
							mySupplierDesc = FixNull(myRs.Fields("sCODE").Value)
							mySupplierCode = FixNull(myRs.Fields("sCOMPANYNAME").Value)
							myLT = myRs.Fields("sLEADTIME").Value
							mySourCode = myRs.Fields("sOURCODE").Value
							mySuppID = myRs.Fields("sSUPPLIERID").Value
							myType = myRs.Fields("ITEMID").Value
							mySStockSuppID = myRs.Fields("STOCKSUPPID").Value
							bDefaultStock = True
						Else
							bDefaultStock = False
						End If
					Else
						If FixNullBool(myRs.Fields("sDEFAULT").Value) = True Then
							dCostStock = myRs.Fields("sRETAILCOST").Value
							dCostRange = 0
							mySuppCode = myRs.Fields("sSUPPCODE").Value
							mySuppDesc = myRs.Fields("sSUPPDESC").Value
							mySupplierDesc = FixNull(myRs.Fields("sCODE").Value)
							mySupplierCode = FixNull(myRs.Fields("sCOMPANYNAME").Value)
							myLT = myRs.Fields("sLEADTIME").Value
							mySourCode = myRs.Fields("sOURCODE").Value
							mySuppID = myRs.Fields("sSUPPLIERID").Value
							myType = myRs.Fields("ITEMID").Value
							mySStockSuppID = myRs.Fields("STOCKSUPPID").Value
							bDefaultRange = True
						Else
							bDefaultRange = False
						End If
					End If
					If bDefaultStock Or bDefaultRange Then
						If CommOrder Then
							' ReDim Preserve grows the array by one slot and keeps the existing
							' entries. GetUpperBound needs the array to be dimensioned already, so
							' the caller must set it up before this runs.
							ReDim Preserve arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0) + 1)
							iREQQTY = CInt(FixNullInt(myRs.Fields("sREQQTY").Value))
							' A zero or empty sREQQTY counts as 1. The entry quantity is myQty
							' times the units per item, so myQty 2 with sREQQTY 4 gives 8.
							If iREQQTY = 0 Then iREQQTY = 1
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).QTY = myQty * iREQQTY
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).ITEMCODE = mySuppCode
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).ITEMDESC = mySuppDesc
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).SUPPCODE = mySupplierDesc
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).SUPPNAME = mySupplierCode
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).LEADTIME = myLT
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).RETCOST = dCostStock
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).COMMCOST = dCostRange
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).SUPPID = mySuppID
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).ORDSYSID = myOrdSYSID
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).PONO = myPONO
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).DELDATE = myDelDate
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).OURCODE = mySourCode
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).ITEMID = CStr(myType)
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).RANGEID = myRangeID
							' Worktop rows carry their own sSTOCKID, so the entry points at the
							' worktop stock item instead of the part.
							If isCarc Then
								arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).STOCKID = CLng(myRs.Fields("sSTOCKID").Value)
							Else
								arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).STOCKID = CLng(myChildren.Items(I).ToString)
							End If
							arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).STOCKSUPPID = mySStockSuppID
							' MORECHOICES is set when the recordset held more than one row, which
							' means other supplier options existed for this part.
							If myRs.RecordCount > 1 Then
								arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).MORECHOICES = True
							Else
								arrCOMMPOITEMS(arrCOMMPOITEMS.GetUpperBound(0)).MORECHOICES = False
							End If
							GetCollatedSuppCodes = True
						Else
							' This branch mirrors the commercial one but appends to the retail
							' array.
							ReDim Preserve arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0) + 1)
							iREQQTY = CInt(FixNullInt(myRs.Fields("sREQQTY").Value))
							If iREQQTY = 0 Then iREQQTY = 1
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).QTY = myQty * iREQQTY
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).ITEMCODE = mySuppCode
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).ITEMDESC = mySuppDesc
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).SUPPCODE = mySupplierDesc
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).SUPPNAME = mySupplierCode
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).LEADTIME = myLT
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).RETCOST = dCostStock
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).COMMCOST = dCostRange
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).SUPPID = mySuppID
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).ORDSYSID = myOrdSYSID
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).PONO = myPONO
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).DELDATE = myDelDate
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).OURCODE = mySourCode
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).ITEMID = CStr(myType)
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).RANGEID = myRangeID
							If isCarc Then
								arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).STOCKID = CLng(myRs.Fields("sSTOCKID").Value)
							Else
								arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).STOCKID = CLng(myChildren.Items(I).ToString)
							End If
							arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).STOCKSUPPID = mySStockSuppID
							If myRs.RecordCount > 1 Then
								arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).MORECHOICES = True
							Else
								arrRETPOITEMS(arrRETPOITEMS.GetUpperBound(0)).MORECHOICES = False
							End If
							GetCollatedSuppCodes = True
						End If
					End If
					' CheckForHandles runs for every row with type code 2 or 3, whether or not
					' that row is a default. It receives the parent stock ID and the quantity as
					' it stands after any worktop change.
					If myRs.Fields("sTYPECODE").Value = 2 Or myRs.Fields("sTYPECODE").Value = 3 Then
						CheckForHandles(myOrdSYSID.ToString, myRs.Fields("sTYPECODE").Value.ToString, myHanding, myQty, myStockID, myRangeID, myDelDate, CommOrder, myOrdSYSID, True, myPONO)
					End If
					Try
						myRs.MoveNext()
					Catch ex As Exception
					End Try
				Loop
			Else
				' When no rows came back, the user is warned only if the part is not made
				' in-house, and any error from the lookups is ignored.
				Try
					If GetText("sMADEIN", "s3STOCKDESCRIPTION", "sSTOCKID=" & myChildren.Items(I).ToString, myDad).ToString = "False" Then
						Dim sMyOur As String = GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & myChildren.Items(I).ToString, myDad)
						Dim sMyRange As String = GetText("rRANGENAME", "s3RANGES", "SYSID=" & myRangeID.ToString, myDad)
						cMsgBoxOK("Continue", "A '" & sMyOur & "' could not be found in the Range '" & sMyRange & "'", "Code Problem", False, False)
					End If
				Catch ex As Exception
				End Try
			End If
			' Closes whatever myRs now holds, including a worktop recordset that replaced the
			' original.
			myRs.Close()
		Next
	End Function
	
	''' <summary>
	''' Only TextBoxes placed directly in pOrderNo are cleared; controls inside nested containers
	''' are not visited.
	''' </summary>
	Private Sub ResetTextBoxs()
		Dim myCon As Control
		For Each myCon In pOrderNo.Controls
			If TypeOf myCon Is TextBox Then
				myCon.Text = ""
			End If
		Next
	End Sub
	
	''' <summary>
	''' Checked rows are struck through in gray and dark red. Unchecked rows go back to yellow or
	''' misty rose depending on sub-item 13. In each branch the later font assignment replaces the
	''' Tahoma font just set.
	''' </summary>
	Private Sub lviewItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
		If e.NewValue = CheckState.Checked Then
			lviewItems.Items(e.Index).Font = New Font("Tahoma", 8.25!, FontStyle.Strikeout)
			lviewItems.Items(e.Index).BackColor = Color.Gray
			lviewItems.Items(e.Index).ForeColor = Color.DarkRed
		Else
			' Option Strict Off converts this text to Boolean, so it must hold text such as True
			' or False, or a number.
			If lviewItems.Items(e.Index).SubItems(13).Text Then
				lviewItems.Items(e.Index).Font = New Font("Tahoma", 8.25!, FontStyle.Regular)
				lviewItems.Items(e.Index).BackColor = Color.Yellow
				lviewItems.Items(e.Index).ForeColor = Color.Blue
				lviewItems.Items(e.Index).Font = txtNotes.Font
			Else
				lviewItems.Items(e.Index).Font = New Font("Tahoma", 8.25!, FontStyle.Regular)
				lviewItems.Items(e.Index).BackColor = Color.MistyRose
				lviewItems.Items(e.Index).ForeColor = Color.DarkRed
				lviewItems.Items(e.Index).Font = lviewItems.Font
			End If
		End If
	End Sub

	''' <summary>
	''' Pressing Enter in either date picker refreshes the list through btnRefreshList.
	''' </summary>
	Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
		If e.KeyValue = Keys.Enter Then
			btnRefreshList.PerformClick()
		End If
	End Sub

	''' <summary>
	''' Keeps From no later than To by moving To forward. The ValueChanged event this raises on
	''' dtpTo then finds the order already correct, so the two handlers do not loop.
	''' </summary>
	Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
		If dtpFrom.Value > dtpTo.Value Then
			dtpTo.Value = dtpFrom.Value
		End If
	End Sub
	
	Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
		If e.KeyValue = Keys.Enter Then
			btnRefreshList.PerformClick()
		End If
	End Sub
	
	''' <summary>
	''' The mirror rule pulls From back when To is set earlier.
	''' </summary>
	Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
		If dtpTo.Value < dtpFrom.Value Then
			dtpFrom.Value = dtpTo.Value
		End If
	End Sub
	
	Private Sub ViewFactoryOrderForToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If lviewFactOrders.SelectedItems.Count > 0 Then
			' Mid from position 3 drops the first two characters of the first column, so "AB123"
			' passes "123" to ViewOrderDetail.
			ViewOrderDetail(Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text)))
		End If
	End Sub

	Private Sub cboxOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxOrdType.DropDown
		' The sender is passed as a ComboBox through the late conversion that Option Strict Off
		' allows.
		PopOrdType(sender)
	End Sub
	
	''' <summary>
	''' The combo box is refilled on every drop-down, with "ALL" first and then each lDESC in
	''' recordset order. An empty table leaves the box empty, with no "ALL" entry.
	''' </summary>
	Private Sub PopOrdType(ByRef myComboBox As ComboBox)
		Dim mySQL As String = ""
		Dim myRs As New Recordset
		Dim I As Integer = 0
		mySQL = "SELECT * FROM s3ORDERTYPELEVEL3"
		myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
		myComboBox.Items.Clear()
		If myRs.RecordCount > 0 Then
			myRs.MoveFirst()
			myComboBox.Items.Add("ALL")
			For I = 1 To myRs.RecordCount
				myComboBox.Items.Add(myRs.Fields("lDESC").Value)
				myRs.MoveNext()
			Next
		End If
		myRs.Close()
	End Sub
	
	Private Sub cboxOrdType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxOrdType.KeyDown
		' Swallowing the keys makes the combo box selection-only, so a value can be picked only
		' from the list.
		e.Handled = True
	End Sub
	
	Private Sub cboxOrdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxOrdType.KeyPress
		e.Handled = True
	End Sub
	
	Private Sub tRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tRefresh.Tick
		
	End Sub
	
	Private Sub txtFindOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown
		' Enter with non-blank text filters the list to one order SYSID. Val reads only the
		' leading digits, so blank or non-numeric text gives 0.
		If txtFindOrder.Text <> "" Then
			If e.KeyValue = Keys.Enter Then
				PopList("", "AND s3ORDERS.SYSID=" & Val(txtFindOrder.Text).ToString, "", "", "")
			End If
		End If
	End Sub
	
	Private Sub txtFindOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
		' Only characters that Char.IsNumber accepts, and backspace (character code 8), reach the
		' text box.
		If Not Char.IsNumber(e.KeyChar) Then
			If Not CDbl(Asc(e.KeyChar).ToString) = 8 Then
				e.Handled = True
			End If
		End If
	End Sub
	
	Private Sub cboxMainType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxMainType.DropDown
		PopMainOrdType(cboxMainType)
	End Sub
	
	''' <summary>
	''' Works like PopOrdType but reads the level-one order type table, and shows a message instead
	''' of letting an error escape.
	''' </summary>
	Private Sub PopMainOrdType(ByRef myComboBox As ComboBox)
		Try
			Dim mySQL As String = ""
			Dim myRs As New Recordset
			Dim I As Integer = 0
			mySQL = "SELECT * FROM s3ORDERTYPELEVEL1"
			myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
			myComboBox.Items.Clear()
			If myRs.RecordCount > 0 Then
				myRs.MoveFirst()
				myComboBox.Items.Add("ALL")
				For I = 1 To myRs.RecordCount
					myComboBox.Items.Add(myRs.Fields("lDESC").Value)
					myRs.MoveNext()
				Next
			End If
			myRs.Close()
		Catch ex As Exception
			cMsgBoxOK("Ok", "There was an Error Populating the Main Order Types.", "Error", False, False)
		End Try
	End Sub
	
	Private Sub cboxMainType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxMainType.KeyDown
		' As with the order type box, typed keys are swallowed so only list choices are possible.
		e.Handled = True
	End Sub
	
	Private Sub cboxMainType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxMainType.KeyPress
		e.Handled = True
	End Sub
	
	''' <summary>
	''' Checked factory orders turn yellow and unchecked ones misty rose. The selection is cleared
	''' after every check change.
	''' </summary>
	Private Sub lviewFactOrders_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewFactOrders.ItemCheck
		If e.NewValue = CheckState.Checked Then
			lviewFactOrders.Items(e.Index).BackColor = Color.Yellow
		Else
			lviewFactOrders.Items(e.Index).BackColor = Color.MistyRose
		End If
		lviewFactOrders.SelectedItems.Clear()
	End Sub
End Class
