' Saves edits to the open sales order and loads another order picked from the orders grid. The
' shared field iOrdNo names the current order in every query and update here. The flags bCustChg,
' bDelChg, bOrderInfoChg and bOrderPriceChg record unsaved edits: they are cleared after a save or
' when the user agrees to discard them. Each update button runs the same steps in order: the
' CanUserAccess check, a confirmation (customer and delivery only), the UpdateData writes,
' UpdateUserModified, then GetUserUpdateInfo. When bRecChanges is True, it ends by recording the
' change with RecChange and, for customer and delivery, IncOrdVer. Reads use either the OleDb
' connection myDad.myOleConnection or the ADODB connection myDad.myConnection.
Imports s3GBLib
Imports s3GBLib.s3Globals
Imports s3GBLib.s3GBCode
Imports System.Data.SqlClient
Imports ADODB
Imports System.Data.OleDb
Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Returns the sum of NetValue over the order's agORDERPRICE rows. ISNULL turns an order with
    ''' no price rows into 0 instead of DBNull. The result is 0 set before the Try, so a failed
    ''' query also yields 0 after the error message.
    ''' </summary>
    Private Function GetInvoiceTot(ByVal iORDER As String) As Double
        Dim sSQLQ As String
        GetInvoiceTot = 0
        Dim myCommand As New OleDbCommand

        sSQLQ = "SELECT ISNULL(SUM(NetValue),0) AS INVTOT FROM agORDERPRICE WHERE OrderNo=?"
        Try
            myCommand.CommandText = sSQLQ
            ' OleDb binds the ? placeholder by position, so the parameter name given here plays no
            ' part in matching.
            myCommand.Parameters.AddWithValue("OrderNo", iORDER)
            myCommand.Connection = myDad.myOleConnection
            ' ExecuteScalar returns an Object, which is converted implicitly to Double on
            ' assignment.
            GetInvoiceTot = myCommand.ExecuteScalar()
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error getting the Invoice Total of the Order.", "Error", False, False)
        End Try
    End Function

    ''' <summary>
    ''' Returns a comma-separated list of sOURCODE values for the order's lines that are not
    ''' exploded and whose stock record has sPUBLISH 'false'. An empty string means no such lines
    ''' were found.
    ''' </summary>
    Private Function AllItemsPublished() As String
        Dim rsCode As Recordset
        Dim myQ As String
        Dim sUnpublishedCodes As String = ""

        myQ = "SELECT s3ORDERDETAIL.sITEM, s3STOCKDESCRIPTION.sPUBLISH, s3ORDERDETAIL.sEXPLODED, s3STOCKDESCRIPTION.sOURCODE "
        myQ += "FROM s3ORDERDETAIL LEFT OUTER JOIN "
        myQ += "s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID "
        ' A NULL sEXPLODED counts as not exploded. Because the filter tests a column of the
        ' left-joined s3STOCKDESCRIPTION, lines with no matching stock row have a NULL sPUBLISH
        ' and drop out of the result.
        myQ += "WHERE (s3ORDERDETAIL.sORDERID = " & iOrdNo & ") AND (ISNULL(s3ORDERDETAIL.sEXPLODED, 'False') = 'false') AND (s3STOCKDESCRIPTION.sPUBLISH = 'false')"
        rsCode = New ADODB.Recordset
        ' A keyset cursor is opened so that RecordCount returns the real row count; a forward-only
        ' ADO cursor would report -1.
        rsCode.Open(myQ, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsCode.RecordCount > 0 Then
            rsCode.MoveFirst()
            Do Until rsCode.EOF
                sUnpublishedCodes &= s3GBCode.FixNull(rsCode.Fields("sOURCODE").Value) & ","
                rsCode.MoveNext()
            Loop
        End If
        rsCode.Close()
        ' Removes the trailing comma the loop left behind. For example, "A1,B2," becomes "A1,B2".
        If sUnpublishedCodes <> "" Then
            sUnpublishedCodes = Mid(sUnpublishedCodes, 1, Len(sUnpublishedCodes) - 1)
        End If
        AllItemsPublished = sUnpublishedCodes
    End Function

    Private Sub txtOrdStatus_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOrdStatus.ButtonPressed

    End Sub

    Private Sub txtOrdStatus_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrdStatus.EditValueChanged

    End Sub

    ''' <summary>
    ''' Loads the focused grid order into the form, first asking before discarding unsaved edits.
    ''' Negative row handles, which are not data rows, are ignored.
    ''' </summary>
    Private Sub dgViewOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgViewOrders.DoubleClick
        Dim myCont As Boolean
        Dim bChanges As Boolean
        Dim myMsg As String
        Dim myM1, myM2, myM3, myM4 As String
        If dgViewOrders.FocusedRowHandle >= 0 Then
            myCont = False
            bChanges = False
            myMsg = ""
            myM1 = ""
            myM2 = ""
            myM3 = ""
            myM4 = ""
            If CDbl(iOrdNo) = 0 Then
                bChanges = False
            End If
            ' Builds a readable list of the sections with unsaved edits. For example, with
            ' customer and delivery flagged, myMsg becomes "'Customer Details', 'Delivery
            ' Details', " before trimming.
            If bCustChg = True Then
                bChanges = True
                myM1 = "'Customer Details'"
                myMsg += myM1 & ", "
            End If
            If bDelChg = True Then
                bChanges = True
                myM2 = "'Delivery Details'"
                myMsg += myM2 & ", "
            End If
            If bOrderInfoChg = True Then
                bChanges = True
                myM3 = "'Order Info'"
                myMsg += myM3 & ", "
            End If
            If bOrderPriceChg = True Then
                bChanges = True
                myM4 = "'Order Pricing and Status'"
                myMsg += myM4
            End If
            ' Strips the final ", " left by the customer, delivery or order-info parts. The
            ' pricing part adds no separator, so nothing is stripped when it comes last.
            If Microsoft.VisualBasic.Right(myMsg, 2) = ", " Then
                myMsg = (Mid(myMsg, 1, Len(myMsg) - 2))
            End If
            If bChanges = True Then
                ' A return of 1 is taken as Yes. All four change flags are then cleared, so the
                ' pending edits are no longer tracked for the order being left.
                If cMsgBox("Yes", "No", "Unsaved changes made to " & myMsg & "." & vbCrLf & "Continue to View/Amend this Order?", "Please Confirm", False, False) = 1 Then
                    myCont = True
                    bCustChg = False
                    bDelChg = False
                    bOrderInfoChg = False
                    bOrderPriceChg = False
                End If
            Else
                myCont = True
            End If
            If myCont = True Then
                ' iOrdNo is replaced before GetOrder runs, so every later update on the form
                ' targets the newly loaded order.
                iOrdNo = dgViewOrders.GetRowCellValue(dgViewOrders.FocusedRowHandle, "Order No")
                ' A "*" in the Web Order column marks the order as a web order.
                If dgViewOrders.GetRowCellValue(dgViewOrders.FocusedRowHandle, "Web Order") = "*" Then
                    bWebOrder = True
                Else
                    bWebOrder = False
                End If
                GetOrder(iOrdNo)
                tcNewOrder.SelectedTabPage = tpCustDetails
            End If
        End If
    End Sub

    Private Sub dgOrders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgOrders.Click

    End Sub

    ''' <summary>
    ''' Writes the customer and customer address from the hidden label values into s3ORDERS, then
    ''' reapplies VAT-exempt or normal invoice values to match bCalcVAT. UpdateData calls made
    ''' before an exception stay written, since no transaction wraps them here.
    ''' </summary>
    Private Sub btnUpdateCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateCust.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            If cMsgBox("Yes", "No", "Update the Customer for this Order?", "Confirm Change", False, False) = 1 Then
                Try
                    UpdateData("s3ORDERS", "CUSTID", lblCUSTID.Text, "SYSID=" & iOrdNo)
                    UpdateData("s3ORDERS", "CUSTADDID", lblCUSTADDID.Text, "SYSID=" & iOrdNo)
                    ' An outlet ID of "0" means no outlet was chosen. Otherwise the outlet is
                    ' saved, and the security code typed for the current user's staff record is
                    ' marked as used, then cleared from the box.
                    If lblOUTLETID.Text <> "0" Then
                        UpdateData("s3ORDERS", "SALESOUTLET", lblOUTLETID.Text, "SYSID=" & iOrdNo)
                        Dim mySALESMAN As Long = GetID("SYSID", "s3STAFF", "USERID=" & Str(myDad.UserId))
                        ' Single quotes in the security code are doubled so the text stays inside
                        ' the SQL string literal.
                        UpdateData("s3SECCODES", "sUSED", "'True'", "sSTAFFID=" & mySALESMAN.ToString & " AND sCODE='" & Replace(txtSecCode.Text, "'", "''") & "'")
                        txtSecCode.Text = ""
                    End If

                    ' Both branches set bItemsAmended, because switching the customer can change
                    ' the VAT treatment of every invoice line.
                    If bCalcVAT = False Then
                        SetInvoiceValuesToExempt()
                        bItemsAmended = True
                    Else
                        SetInvoiceValuesToNormal()
                        bItemsAmended = True
                    End If
                    bCustChg = False
                    UpdateUserModified()
                    GetUserUpdateInfo()
                    ' The audit note and the version increment happen only when bRecChanges is
                    ' True. The data update itself has already been written either way.
                    If bRecChanges = True Then
                        RecChange("Changed the Customer.")
                        IncOrdVer()
                    End If
                    cMsgBoxOK("Ok", "Customer Updated.", "Change Confirmed", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Updating the Customer.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the delivery contact and delivery address IDs into s3ORDERS. These IDs are the ones
    ''' filled in, for example, by btnCopyFromCust in edit mode.
    ''' </summary>
    Private Sub btnUpdateDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateDel.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            If cMsgBox("Yes", "No", "Update the Delivery Details for this Order?", "Confirm Change", False, False) = 1 Then
                Try
                    UpdateData("s3ORDERS", "DELID", lblDELID.Text, "SYSID=" & iOrdNo)
                    UpdateData("s3ORDERS", "DELADDID", lblDELADDID.Text, "SYSID=" & iOrdNo)
                    bDelChg = False
                    UpdateUserModified()
                    GetUserUpdateInfo()
                    ' GONELIVE is compared as the text "True". A NULL, passed through FixNull, or
                    ' any other value skips the route warning.
                    Dim iGoneLive As String = s3GBCode.FixNull(GetText("s3ORDERS", "GONELIVE", "SYSID=" & iOrdNo))
                    If iGoneLive = "True" And bRecChanges = True Then
                        cMsgBoxOK("Ok", "Please be aware that this is a Live Order and you may need to re-assign it to a different route.", "Warning", False, False)
                    End If
                    If bRecChanges = True Then
                        RecChange("Changed the Delivery.")
                        IncOrdVer()
                    End If
                    cMsgBoxOK("Ok", "Delivery Details Updated.", "Change Confirmed", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Updating the Delivery Details.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the delivery fields from the chosen customer's delivery addresses (DELIVERY = 'Y'). It
    ''' takes the first row after sorting by DELADDID descending, that is, the address with the
    ''' highest SYSID. A non-numeric lblCUSTID makes CDbl throw, which lands in the Catch.
    ''' </summary>
    Private Sub btnCopyFromCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyFromCust.Click
        Try
            Dim rsDel As Recordset
            Dim sSQLT As String
            Dim sSQLF As String
            Dim sSQLC As String

            If CDbl(lblCUSTID.Text) <> 0 Then
                sSQLT = "s3CUSTOMER RIGHT OUTER JOIN s3CUSTOMERADDRESSES ON s3CUSTOMER.SYSID = s3CUSTOMERADDRESSES.CUSTOMERID"
                sSQLF = "*, s3CUSTOMER.SYSID AS CUSTSYSID, s3CUSTOMERADDRESSES.SYSID AS DELADDID"
                sSQLC = "(s3CUSTOMERADDRESSES.CUSTOMERID = " & lblCUSTID.Text & ")" & " AND (s3CUSTOMERADDRESSES.DELIVERY = 'Y') ORDER BY DELADDID DESC"
                rsDel = GetData(sSQLT, sSQLF, sSQLC)
                If rsDel.RecordCount > 0 Then
                    txtCustRefDel.Text = rsDel.Fields("CUSTSYSID").Value
                    lblDELID.Text = rsDel.Fields("CUSTSYSID").Value
                    lblDELADDID.Text = rsDel.Fields("DELADDID").Value
                    txtCompanyName.Text = rsDel.Fields("NAME").Value
                    Dim sAddress As String = ""
                    ' Builds an eleven-line address block: contact name, five address lines,
                    ' postcode, phone, mobile, fax and email. FixNull keeps NULL fields from
                    ' breaking the concatenation.
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("CONTACTTITLE").Value) & " " & s3GBCode.FixNull(rsDel.Fields("CONTACTFORENAME").Value) & " " & s3GBCode.FixNull(rsDel.Fields("CONTACTSURNAME").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("ADDRESS1").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("ADDRESS2").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("ADDRESS3").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("ADDRESS4").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("ADDRESS5").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("POSTCODE").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("TELNO").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("MOBILE").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("FAX").Value) & vbCrLf
                    sAddress = sAddress & s3GBCode.FixNull(rsDel.Fields("EMAIL").Value)
                    txtDelDetails.Text = sAddress
                    ' In new mode the delivery IDs are saved to the order at once. Otherwise only
                    ' bDelChg is set, and the copy stays unsaved until btnUpdateDel is pressed or
                    ' the user discards it.
                    If myNewMode = True Then
                        UpdateData("s3ORDERS", "DELID", lblDELID.Text, "SYSID=" & iOrdNo)
                        UpdateData("s3ORDERS", "DELADDID", lblDELADDID.Text, "SYSID=" & iOrdNo)
                        UpdateUserModified()
                    Else
                        bDelChg = True
                    End If
                Else
                    cMsgBoxOK("Ok", "No Delivery Address was found for the Customer.", "Delivery Address", False, False)
                End If
            Else
                cMsgBoxOK("Ok", "You must choose a Customer to Copy From first.", "Customer Problem", False, False)
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Copying the Details.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' An internal note is stored only through RecChange, the same call that logs order changes.
    ''' Text that is blank after trimming is ignored, and the box is cleared after a note is added.
    ''' </summary>
    Private Sub btnAddIntNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddIntNote.Click
        If Trim(txtAddIntNote.Text) <> "" Then
            RecChange(txtAddIntNote.Text)
            txtAddIntNote.Text = ""
        End If
    End Sub

    Private Sub btnUpdateNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateNotes.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Try
                ' The notes text passes through CheckString and Trim and is then wrapped in quotes
                ' by hand, because UpdateData takes the value as a ready SQL fragment.
                UpdateData("s3ORDERINFO", "sNOTES", "'" & Trim(CheckString(txtNotes.Text)) & "'", "sORDERID=" & iOrdNo)
                UpdateUserModified()
                GetUserUpdateInfo()
                ' Unlike the customer and delivery updates, a notes change is logged but does not
                ' call IncOrdVer.
                If bRecChanges = True Then
                    RecChange("Updated the Order Notes.")

                End If
                cMsgBoxOK("Ok", "Notes Updated.", "Done", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Updating the Notes.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves the customer reference into s3ORDERINFO in the same way as the notes. The change is
    ''' logged when bRecChanges is True, and IncOrdVer is not called.
    ''' </summary>
    Private Sub btnUpdateCustRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateCustRef.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = True Then
            Try
                Dim myNewCustRef As String
                myNewCustRef = CheckString(txtCustRef.Text)

                UpdateData("s3ORDERINFO", "sCUSTREF", "'" & myNewCustRef & "'", "sORDERID=" & iOrdNo)
                UpdateUserModified()
                GetUserUpdateInfo()
                If bRecChanges = True Then
                    RecChange("Changed the Customer Reference.")
                End If
                cMsgBoxOK("Ok", "The New Customer Reference has been Updated.", "Done", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Updating the New Customer Reference.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the internal notes in a read-only 400x400 modal window centred on screen, copying the
    ''' note box's font and colours. The window is disposed once ShowDialog returns, and any error
    ''' is ignored.
    ''' </summary>
    Private Sub txtIntNote_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntNote.DoubleClick
        If Trim(txtIntNote.Text) <> "" Then
            Try
                Dim myNoteForm As New DevExpress.XtraEditors.XtraForm
                Dim dynmeNoteEdit As DevExpress.XtraEditors.MemoEdit
                dynmeNoteEdit = New DevExpress.XtraEditors.MemoEdit
                dynmeNoteEdit.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
                dynmeNoteEdit.Dock = DockStyle.Fill
                dynmeNoteEdit.Properties.ReadOnly = True
                dynmeNoteEdit.Text = txtIntNote.Text
                dynmeNoteEdit.SelectedText = ""
                dynmeNoteEdit.Font = txtIntNote.Font
                dynmeNoteEdit.BackColor = txtIntNote.BackColor
                dynmeNoteEdit.ForeColor = txtIntNote.ForeColor
                dynmeNoteEdit.SelectionStart = 0
                myNoteForm.ShowInTaskbar = False
                myNoteForm.MinimizeBox = False
                myNoteForm.Height = 400
                myNoteForm.Width = 400
                myNoteForm.Controls.Add(dynmeNoteEdit)
                myNoteForm.StartPosition = FormStartPosition.CenterScreen
                myNoteForm.Text = "Internal Notes"
                myNoteForm.ShowDialog()
                myNoteForm.Dispose()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub txtIntNote_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntNote.EditValueChanged


    End Sub

    ''' <summary>
    ''' Returns True when the table has at least one row matching the condition. Both arguments are
    ''' pasted into the SQL unchanged, so callers must pass a valid table name and a WHERE clause
    ''' with any values already quoted.
    ''' </summary>
    Private Function CheckRecordExists(ByVal myTable As String, ByVal myWhere As String) As Boolean
        CheckRecordExists = False
        Dim rsCheck As New ADODB.Recordset
        Dim sSQLc = ""
        sSQLc = "SELECT * FROM " & myTable & " WHERE " & myWhere
        ' A keyset cursor is used so that RecordCount gives a real count instead of -1.
        rsCheck.Open(sSQLc, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If rsCheck.RecordCount > 0 Then
            CheckRecordExists = True
        End If
        rsCheck.Close()
    End Function

End Class
