' Validates a purchase-order item before it joins the list, keeps the running order totals and
' item buttons in step as items are removed or cleared, and writes a finished order to the
' database. The save path starts in btnSavePO_Click, which checks supplier, customer and delivery
' date and refreshes the buyer's on-stop status. It then calls SavePO, which inserts one s3POMAIN
' header row and one s3POLINE row per list-view item, and then SendPOAlert to notify each
' authoriser. lviewItems holds each item as positional sub-items that the delete and save code
' read by index, so those indexes must stay aligned with the columns the items are built with. The
' decimal totals such as myPOTotal mirror the total labels and must be changed together with them;
' reads use ADODB recordsets on myDad.myConnection and writes use OleDbCommand on
' myDad.myOleConnection.
Imports System.Data.OleDb
Imports ADODB                                       ' NEEDED FOR DATABASE ACCESS ******************

Partial Public Class frmPONew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when a problem is found, not when the item is valid. The checks run in a fixed
    ''' order, and each is skipped once myResult is True. The user therefore sees only the first
    ''' problem, with focus moved to the control at fault. A valid cost centre or account code also
    ''' has its database ID written to lblCostCentreID or lblAccCodeID as a side effect.
    ''' </summary>
    Private Function CheckItemForErrors() As Boolean
        ' CHECK FOR ETIMOLOGY ERRORS
        Dim myResult As Boolean = False

        If Not myResult Then                            ' NO BLANK ITEM CODE
            If txtCode.Text = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a Code.", "Item Error", False, False)
                txtCode.Focus()
                myResult = True
            End If
        End If

        If Not myResult Then                            ' NO ZERO QUANTITY
            ' Val reads leading digits only, so "abc" gives 0 and fails, "3" passes, and "0" or a
            ' blank entry fails.
            If Trim(txtQty.Text) = "" Or Val(txtQty.Text) <= 0 Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a Qty.", "Item Error", False, False)
                txtQty.Focus()
                myResult = True
            End If
        End If

        If Not myResult Then                            ' NO BLANK VALUE
            If txtItemValue.Text = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a Value.", "Item Error", False, False)
                txtItemValue.Focus()
                myResult = True
            End If
        End If

        If Not myResult Then                            ' CHECK FOR EMPLOYEE NAME IF INTERNAL
            ' Only internal items ("I") need an employee; external items skip this check.
            If txtIntorExt.Text = "I" Then
                If cboxEmpName.Text = "" Then
                    s3GBCode.cMsgBoxOK("Ok", "Item must have an Employee Name assigned.", "Item Error", False, False)
                    cboxEmpName.Focus()
                    myResult = True
                End If
            End If
        End If

        If Not myResult Then                            ' NO BLANK COST CENTRE & FOR VALIDITY
            If txtCostCentre.Text = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a Cost Centre assigned.", "Item Error", False, False)
                txtCostCentre.Focus()
                myResult = True
            Else                                        ' CHECK FOR A VALID CODE
                Dim myNewSQL As String
                Dim myID As Long

                ' Joins the user's cost-centre assignments to the cost centres, so a code counts
                ' as valid only if it is assigned to the current user. Single quotes in the typed
                ' code are doubled so they stay inside the SQL string literal; for example O'B
                ' becomes O''B.
                myNewSQL = "SELECT CODE,DESCRIPTION,s3COSTCENTRES.SYSID AS ID " & _
                         "FROM s3COSTCENTREUSERS LEFT OUTER JOIN " & _
                         "s3COSTCENTRES ON s3COSTCENTREUSERS.cCOSTCENTREID = s3COSTCENTRES.SYSID " & _
                         "WHERE(s3COSTCENTREUSERS.cUSERID = " & Str(myDad.UserId) & ") AND CODE='" & Replace(txtCostCentre.Text, "'", "''") & "'"

                myID = CheckValidCode(myNewSQL)
                ' CheckValidCode uses 0 to mean no matching row, so an ID of 0 is reported as an
                ' invalid cost centre.
                If myID = 0 Then
                    s3GBCode.cMsgBoxOK("Ok", "The Cost Centre assigned is not Valid.", "Item Error", False, False)
                    txtCostCentre.Focus()
                    txtCostCentre.SelectAll()
                    myResult = True
                Else
                    ' The looked-up Long ID is kept on the form as text in place of the typed
                    ' code.
                    lblCostCentreID.Text = myID
                End If
            End If
        End If

        If Not myResult Then                            ' NO BLANK ACCOUNT CODE & FOR VALIDITY
            If txtAccCode.Text = "" Then
                s3GBCode.cMsgBoxOK("Ok", "Item must have a Account Code assigned.", "Item Error", False, False)
                txtAccCode.Focus()
                myResult = True
            Else                                        ' CHECK FOR A VALID CODE
                Dim myNewSQL As String
                Dim myID As Long

                ' Same pattern as the cost-centre check, against the account codes assigned to the
                ' current user through s3COSTCENTRECODEUSERS; sACCNO is the code being matched.
                myNewSQL = "SELECT sACCNO, sACCDESC, s3COSTCENTRECODES.SYSID AS ID " & _
                       "FROM s3COSTCENTRECODEUSERS LEFT OUTER JOIN " & _
                       "s3COSTCENTRECODES ON s3COSTCENTRECODEUSERS.cACCID = s3COSTCENTRECODES.SYSID " & _
                       "WHERE(s3COSTCENTRECODEUSERS.cUSERID = " & Str(myDad.UserId) & ") AND sACCNO='" & Replace(txtAccCode.Text, "'", "''") & "'"

                myID = CheckValidCode(myNewSQL)
                If myID = 0 Then
                    s3GBCode.cMsgBoxOK("Ok", "The Account Code assigned is not Valid.", "Item Error", False, False)
                    txtAccCode.Focus()
                    txtAccCode.SelectAll()
                    myResult = True
                Else
                    lblAccCodeID.Text = myID
                End If
            End If
        End If

        ' Text typed into the combo without choosing from the list leaves SelectedIndex at -1.
        ' This catches a name that only looks filled in, and it applies to internal items only.
        If Not myResult Then                            ' CHECK VALIDITY OF EMP NAME IF IT IS EMPLOYEE
            If txtIntorExt.Text = "I" And cboxEmpName.SelectedIndex < 0 Then
                s3GBCode.cMsgBoxOK("Ok", "The Employee Name Index is not valid. Please re-select.", "Employee Name Error", False, False)
                cboxEmpName.Focus()
                myResult = True
            End If
        End If

        Return myResult
    End Function

    ''' <summary>
    ''' Runs a lookup query and returns the ID column of its first row, or 0 when there are no rows.
    ''' Any query passed in must alias its key column as ID. A keyset cursor is opened because ADO
    ''' reports a real RecordCount for it, whereas a forward-only cursor reports -1 and the count
    ''' test would then fail.
    ''' </summary>
    Private Function CheckValidCode(ByVal mySQL As String) As Long
        Dim myResult As Long = 0
        Dim myRecordSet As New ADODB.Recordset

        myRecordSet.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)   ' Open Recordset
        If myRecordSet.RecordCount > 0 Then
            myResult = myRecordSet.Fields.Item("ID").Value
        End If
        myRecordSet.Close()

        Return myResult
    End Function

    ''' <summary>
    ''' Clears only the item-entry fields back to their defaults (new, internal, vatable) ready for
    ''' the next item. Unlike ClearAllInfo, it leaves the employee, department, reference, customer,
    ''' cost-centre and account fields as they were.
    ''' </summary>
    Private Sub ResetItem()
        txtCode.Text = ""
        txtQty.Text = ""
        txtDesc.Text = ""
        txtOurCode.Text = ""
        txtNeworRep.Text = "N"          ' DEFAULT TO NEW
        txtIntorExt.Text = "I"          ' DEFAULT TO INTERNAL
        txtItemValue.Text = ""
        txtVatable.Text = "Y"           ' DEFAULT TO VATABLE
        lblItemID.Text = "0"
        myValidItemCode = False         ' RESET FLAG
    End Sub

    ''' <summary>
    ''' A wider reset than ResetItem: besides the item fields, it blanks the internal and external
    ''' detail fields, the cost centre, the pack size and the three stored IDs. It leaves the list
    ''' view and totals alone; ResetItems handles those.
    ''' </summary>
    Private Sub ClearAllInfo()

        ' CLEAR ALL DATA, INCLUDING THE HEADER INFO

        txtCode.Text = ""                       ' CLEAR ITEM CODE
        txtQty.Text = ""                        ' CLEAR QTY
        txtDesc.Text = ""                       ' CLEAR DESCRIPTION
        txtOurCode.Text = ""                    ' CLEAR OUR CODE
        txtNeworRep.Text = "N"                  ' DEFAULT TO NEW
        txtIntorExt.Text = "I"                  ' DEFAULT TO INTERNAL
        txtItemValue.Text = ""                  ' CLEAR VALUE
        txtVatable.Text = "Y"                   ' DEFAULT TO VATABLE

        cboxEmpName.Text = ""                   ' CLEAR IEMPNAME
        lblDept.Text = ""                       ' CLEAR IDEPT
        txtRef.Text = ""                        ' CLEAR IREF
        txtCustName.Text = ""                   ' CLEAR ECUSTNAME
        txtCustRef.Text = ""                    ' CLEAR ECUSTREF
        txtJobNo.Text = ""                      ' CLEAR EJOBNO
        txtCostCentre.Text = ""                 ' CLEAR COSTCENTRE
        lblItemID.Text = "0"                    ' CLEAR ITEM ID
        lblCostCentreID.Text = "0"              ' CLEAR COST CENTRE ID
        lblAccCodeID.Text = "0"                 ' CLEAR ACCOUNT CODE ID
        txtPackSize.Text = ""
    End Sub

    ''' <summary>
    ''' Lets through digits and Backspace (character code 8) only, so a quantity cannot be typed
    ''' with a sign or decimal point. Setting e.Handled discards the key before it reaches the box.
    ''' </summary>
    Private Sub txtQty_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            ' Asc gives the character code, which is turned to text and compared with 8 through
            ' Visual Basic's implicit conversion.
            If Not Asc(e.KeyChar).ToString = 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digits-and-Backspace filter as the quantity box, applied to the VAT total box.
    ''' </summary>
    Private Sub txtVAT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVAT.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Not Asc(e.KeyChar).ToString = 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click
        ' When the list is already empty, nothing happens, not even a prompt.
        If lviewItems.Items.Count > 0 Then
            ' A result of 1 is taken as the Yes answer, the first button.
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Delete All Items?", "Confirm Delete", False, False) = 1 Then
                ' ResetItems switches btnUpdatePO off, so it is switched back on after the call;
                ' reversing the order would leave it disabled.
                ResetItems()
                btnUpdateItem.Enabled = False
                btnUpdatePO.Enabled = True
                txtCode.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Treats the order as authorised when no list-view item has "N" in its first sub-item, the
    ''' per-item flag that SavePO writes to pAUTH. An empty list also passes, since myResult starts
    ''' True. On success it stamps the s3POMAIN row for lblOrderNo with the current user and time,
    ''' and records "Y" in myCurrentPOAuth.
    ''' </summary>
    Private Sub CheckPOIsAuthorised()
        ' TO CHECK ALL ITEMS ADDED TO THE P.O. AND SEE IF ALL ITEMS ARE AUTHORISED, HENCE P.O. IS AUTHORISED

        Dim i As Short
        Dim myResult As Boolean = True

        For i = 0 To CType(lviewItems.Items.Count - 1, Short)
            If lviewItems.Items(i).SubItems(0).Text = "N" Then
                myResult = False
            End If
        Next

        If myResult Then
            Dim myCommand As OleDbCommand = New OleDbCommand
            Dim myMainTable As frmBellerophon = myDad
            Dim myPAUTH As String
            Dim myPAUTHBY As Integer
            Dim myPAUTHTIME As Date
            Dim myPAUTHDATE As Date
            Dim myUPDATE As String

            myPAUTH = "Y"
            myPAUTHBY = myDad.UserId
            myPAUTHTIME = Now
            myPAUTHDATE = Now

            myUPDATE = "UPDATE s3POMAIN SET pAUTH = '" & myPAUTH & "',"
            myUPDATE = myUPDATE & "pAUTHBY='" & Str(myPAUTHBY) & "',"
            ' Time and date go in as separate text values in HH:mm and month/day/year form, the
            ' same formats SavePO uses for the header's time and date columns.
            myUPDATE = myUPDATE & "pAUTHTIME='" & Format(myPAUTHTIME, "HH:mm") & "',"
            myUPDATE = myUPDATE & "pAUTHDATE='" & Format(myPAUTHDATE, "MM/dd/yyyy") & "' "
            myUPDATE = myUPDATE & "WHERE pPONO='" & lblOrderNo.Text & "'"
            myCommand.CommandText = myUPDATE
            myCommand.Connection = myMainTable.myOleConnection
            ' ExecuteScalar runs the UPDATE; its return value is ignored.
            myCommand.ExecuteScalar()
            myCurrentPOAuth = "Y"
        End If

    End Sub

    ''' <summary>
    ''' Empties the item list and zeroes both the displayed totals and the decimal fields behind
    ''' them. Keeping the two in step matters because btnDelItem subtracts from the decimal fields
    ''' and shows the result in the labels. Every button that needs at least one item is switched
    ''' off.
    ''' </summary>
    Private Sub ResetItems()
        lviewItems.Items.Clear()
        lblTotalExVAT.Text = "0.00"
        txtVAT.Text = "0.00"
        lblTotal.Text = "0.00"

        ' CLEAR THE DECIMAL HOLDERS
        myItemEXVAT = 0
        myItemVAT = 0
        myItemTotal = 0
        myPOExVATTotal = 0
        myPOVATTotal = 0
        myPOTotal = 0

        ' SWITCH OFF BUTTONS
        btnClearAll.Enabled = False
        btnDelItem.Enabled = False
        btnSavePO.Enabled = False
        btnUpdatePO.Enabled = False
    End Sub

    ''' <summary>
    ''' Double-click toggles between N and R; any value other than N becomes N.
    ''' </summary>
    Private Sub txtNeworRep_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNeworRep.DoubleClick
        If txtNeworRep.Text = "N" Then
            txtNeworRep.Text = "R"
        Else
            txtNeworRep.Text = "N"
        End If
    End Sub

    Private Sub txtIntorExt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIntorExt.DoubleClick
        If txtIntorExt.Text = "I" Then
            txtIntorExt.Text = "E"
            pInternal.Visible = False
            pExternal.Visible = True
        Else
            txtIntorExt.Text = "I"
            pInternal.Visible = True
            pExternal.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles between Y and N; anything other than Y becomes Y.
    ''' </summary>
    Private Sub txtVatable_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVatable.DoubleClick
        If txtVatable.Text = "Y" Then
            txtVatable.Text = "N"
        Else
            txtVatable.Text = "Y"
        End If
    End Sub

    ''' <summary>
    ''' Allows digits, Backspace (code 8) and a single full stop (code 46). A second point is
    ''' refused by searching the current text: with 12.5 already typed, another point is discarded,
    ''' while with 125 it is accepted.
    ''' </summary>
    Private Sub txtItemValue_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItemValue.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True
            ElseIf Asc(e.KeyChar).ToString = 46 Then
                Dim myPos As Integer
                myPos = InStr(1, txtItemValue.Text, ".")
                If myPos > 0 Then e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The employee list is rebuilt through PopEmpName each time the drop-down opens.
    ''' </summary>
    Private Sub cboxEmpName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxEmpName.DropDown
        PopEmpName(cboxEmpName)
    End Sub

    Private Sub cboxEmpName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxEmpName.SelectedIndexChanged
        If cboxEmpName.SelectedIndex >= 0 Then
            ' arrEMPNAME is read with the combo's index, so it must hold one entry per combo item,
            ' in the same order. The -1 guard covers text typed without a selection.
            lblDept.Text = arrEMPNAME(cboxEmpName.SelectedIndex).DEPT
        End If
    End Sub


    ''' <summary>
    ''' Removes the selected item and subtracts its values from the three running totals. The values
    ''' come from sub-items 6 (ex VAT), 8 (VAT) and 9 (total), so these positions must match how the
    ''' items are built. Only the first selected item is removed, even if several are selected.
    ''' </summary>
    Private Sub btnDelItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelItem.Click
        If lviewItems.SelectedItems.Count <> 0 Then

            Dim myIEXVAT As Decimal                             ' GET THE ITEMS EX VAT VALUE FROM THE LIST VIEW BOX
            Dim myIVAT As Decimal                               ' GET THE ITEMS VAT VALUE FROM THE LIST VIEW BOX
            Dim myITOT As Decimal                               ' GET THE ITEMS TOTAL VALUE FROM THE LIST VIEW BOX

            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Delete the selected item?", "Confirm Delete", False, False) = 1 Then

                ' UPDATE THE P.O'S TOTALS, SUBTRACT THE ITEM'S VALUES AND PUT THE TOTALS BACK INTO THE TEXT BOXES

                myIEXVAT = lviewItems.SelectedItems.Item(0).SubItems(6).Text
                ' Example: an ex-VAT total of 150.00 with a 40.00 item leaves 110.00, shown as
                ' "110.00"; a total of 1234.5 would show as "1,234.50".
                myPOExVATTotal = myPOExVATTotal - myIEXVAT
                lblTotalExVAT.Text = Format(myPOExVATTotal, "######,##0.00")

                myIVAT = lviewItems.SelectedItems.Item(0).SubItems(8).Text
                myPOVATTotal = myPOVATTotal - myIVAT
                txtVAT.Text = Format(myPOVATTotal, "######,##0.00")

                myITOT = lviewItems.SelectedItems.Item(0).SubItems(9).Text
                myPOTotal = myPOTotal - myITOT
                lblTotal.Text = Format(myPOTotal, "######,##0.00")

                ' Removal comes after the sub-items are read, since the selection is gone once the
                ' item is removed.
                lviewItems.Items.RemoveAt(lviewItems.SelectedItems.Item(0).Index)                   ' REMOVE THE ITEM
                btnUpdateItem.Enabled = False
                ResetItem()                                                                         ' RESET THE ITEM CODE TO CATER FOR CHANGES
                txtCode.Focus()

                ' Unlike ResetItems, this leaves btnUpdatePO as it is.
                If lviewItems.Items.Count = 0 Then                                                  ' NO ITEMS LEFT
                    btnDelItem.Enabled = False
                    btnClearAll.Enabled = False
                    btnSavePO.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates the order header in stages and saves only when every stage passes. The supplier
    ''' and customer names must be filled, known and chosen from their lists, and the delivery date
    ''' must be ticked and not before today. The user must then confirm, and the refreshed buyer
    ''' details must not show the user as on stop. After a save, it alerts the authorisers and
    ''' resets the form through ResetPO.
    ''' </summary>
    Private Sub btnSavePO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePO.Click
        Dim myErrors As Boolean = False         ' Initialise to No Errors
        Dim myResult As Long

        ' Check the New Purchase Order before Saving

        ' 1. Check for Name Errors
        If cboxSuppName.Text <> "" Then             ' CHECK THE SUBMITTED NAME IS VALID
            CheckSuppName()
        Else
            s3GBCode.cMsgBoxOK("Ok", "The Supplier Name is blank.", "Supplier Name Error", False, False)
            cboxSuppName.Focus()
            myValidSuppName = False
        End If

        ' The customer is checked only when the supplier passed, so one message is shown at a
        ' time.
        If myValidSuppName Then
            If cboxCustName.Text <> "" Then             ' CHECK THE SUBMITTED NAME IS VALID
                CheckCustName()
            Else
                s3GBCode.cMsgBoxOK("Ok", "The Customer Name is blank.", "Customer Name Error", False, False)
                cboxCustName.Focus()
                myValidCustName = False
            End If
        End If

        If myValidSuppName Then
            ' A chosen index is needed because SavePO reads arrSUPPNAME at
            ' cboxSuppName.SelectedIndex, and an index of -1 cannot be read there.
            If cboxSuppName.SelectedIndex < 0 Then
                myValidSuppName = False
                s3GBCode.cMsgBoxOK("Ok", "The Supplier Index is not valid. Please re-select.", "Supplier Error", False, False)
            End If
        End If

        If myValidCustName Then
            If cboxCustName.SelectedIndex < 0 Then
                myValidCustName = False
                s3GBCode.cMsgBoxOK("Ok", "The Customer Index is not valid. Please re-select.", "Customer Error", False, False)
            End If
        End If

        If myValidSuppName And myValidCustName Then
            ' 2. Check for Other Etimology Errors
            If Not myErrors Then
                If chkReqDelDate.Checked() Then
                    ' Compares dates only, so today is accepted.
                    If dtpReqDelDate.Value.Date < Now.Date Then
                        myErrors = True
                        s3GBCode.cMsgBoxOK("Ok", "You cannot Request a Delivery Date in the Past. Please check and Amend.", "Date Error", False, False)
                    End If
                Else
                    ' An unticked box is rejected, so SavePO's null delivery-date branch is not
                    ' reached from this button.
                    myErrors = True
                    s3GBCode.cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error", False, False)
                End If
            End If

            If Not myErrors Then

                ' As with the other prompts, a result of 1 is taken as Yes.
                If s3GBCode.cMsgBox("Yes", "No", "Save this New Purchase Order?", "Confirm Save", False, False) = 1 Then

                    ' Before Saving to database, Check that User has not gone Over Spending Limit
                    ' i.e. They could be On Stop (myOnStop = True)
                    GetBuyersDetails()               ' GET NEWEST INFORMATION

                    If myOnStop Then
                        s3GBCode.cMsgBoxOK("Ok", "Your User Status is now 'ON STOP - Over Spending Limit'. P.O. cannot be Saved.", "User Status Changed", False, False)
                    Else
                        ' The new P.O. number comes back through the ByRef argument; the
                        ' function's return value is 0 when the save did not complete.
                        If SavePO(myResult) <> 0 Then
                            ' The alert text starts with "has added" because SendPOAlert puts the
                            ' adding user's name in front of it.
                            SendPOAlert(myDad.UserId, "has added a New P.O.(" & myResult.ToString & ") and it is waiting for you to Authorise.")
                            s3GBCode.cMsgBoxOK("Ok", "P.O. No " & myResult.ToString & " Saved and waiting for Authorisation.", "Save Confirmed", False, False)
                            ResetPO()
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends one system alert to each authoriser linked to the user's purchasing power. The query
    ''' goes from the user's staff row to s3PURCHASINGPOWER and then to s3PURCHASINGAUTH, whose
    ''' pUSERID is the authoriser. Each result row yields one alert, so two authorisers get two
    ''' alerts. Any exception is shown in a message box and not passed on, so a failed alert does
    ''' not stop the save button's remaining steps.
    ''' </summary>
    Private Sub SendPOAlert(ByVal myUserID As Long, ByVal myText As String)

        Dim myRecordSet As ADODB.Recordset = New ADODB.Recordset

        Try

            Dim mySQL As String = ""
            Dim myMESSAGE As String
            Dim myAuthUserID As Long

            mySQL = "SELECT s3PURCHASINGAUTH.pUSERID, s3PURCHASINGAUTH.pPOWERID, s3STAFF.FORENAME, " & _
                    "s3STAFF.SURNAME, s3STAFF_1.FORENAME AS AUTHFORENAME, " & _
                    "s3STAFF_1.SURNAME AS AUTHSURNAME " & _
                   "FROM s3STAFF AS s3STAFF_1 RIGHT OUTER JOIN " & _
                   "s3PURCHASINGAUTH ON s3STAFF_1.USERid = s3PURCHASINGAUTH.pUSERID LEFT OUTER JOIN " & _
                   "s3STAFF RIGHT OUTER JOIN " & _
                   "s3PURCHASINGPOWER ON s3STAFF.STAFFID = s3PURCHASINGPOWER.STAFFID ON " & _
                   "s3PURCHASINGAUTH.pPOWERID = s3PURCHASINGPOWER.SYSID " & _
                   "WHERE s3STAFF.USERid =" & myUserID.ToString

            ' A keyset cursor is used so that RecordCount is reported and the rows can be walked
            ' with MoveFirst and MoveNext.
            myRecordSet.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If myRecordSet.RecordCount > 0 Then
                myMESSAGE = ""
                myRecordSet.MoveFirst()

                Do While Not myRecordSet.EOF
                    myAuthUserID = myRecordSet.Fields.Item("pUSERID").Value                                                                         ' THIS IS THE USER WHO IS TO AUTH IT.
                    ' The message is the adding user's forename, a space, the surname, a space and
                    ' then the caller's text.
                    myMESSAGE = myRecordSet.Fields.Item("FORENAME").Value + " " + myRecordSet.Fields.Item("SURNAME").Value + " " + myText             ' WORK OUT THE USER ADDING THE PO & ADD REMAINING TEXT

                    ' Insert System Alert
                    s3GBCode.SystemALERT(myDad, myAuthUserID, myMESSAGE)
                    myRecordSet.MoveNext()
                Loop
            End If
            myRecordSet.Close()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error sending the System Alert Message.", "Error", False, False)
            ' State is a bit mask, so the open flag is tested with And before closing; closing a
            ' recordset that never opened would raise a new error inside the handler.
            If (myRecordSet.State And ObjectStateEnum.adStateOpen) <> 0 Then myRecordSet.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Writes the header row, then one item row per list-view item, and returns the new P.O.
    ''' number, which is also handed back through myPONo. It returns 0 if either stage throws.
    ''' Values from controls and items go in as positional ? parameters; OLE DB matches them by
    ''' order, not by name, so each Add call must follow the same order as the ? marks in the SQL
    ''' text.
    ''' </summary>
    Private Function SavePO(ByRef myPONo As Long) As Long
        ' This function saves the entire Purchase Order information to the tables:
        ' the P.O. Header first, then the Item details.

        Dim myCommand As OleDbCommand = New OleDbCommand
        Dim myMainTable As frmBellerophon
        Dim myDELDT As Object = DBNull.Value
        Dim mySQL As String
        Dim myStr As String                     ' CHECK FOR PROBLEM CHARACTERS
        Dim myExVAT As Decimal
        Dim myVAT As Decimal
        Dim myTOT As Decimal
        Dim myID As Long
        Dim myDte As Date
        Dim myCurrency As Long
        Dim myExchRate As Double

        myMainTable = myDad

        ' myPONo is set here, before any insert, so the caller's variable holds a number even when
        ' the function returns 0.
        myPONo = CLng(GetNewPOSeed(myDad).ToString)                     ' GET NEXT P.O. NO.
        myID = CLng(s3GBCode.GetNewSeed(myDad).ToString)                ' GET NEXT SEED

        ' DELIVERY DATE
        If chkReqDelDate.Checked Then
            Dim myDDT As Date = dtpReqDelDate.Value()
            myDELDT = Format(myDDT, "MM/dd/yyyy").ToString
        End If

        ' CREATE AND ADD P.O. ORDER HEADER
        Try
            myCommand.Parameters.Clear()
            mySQL = "INSERT INTO s3POMAIN "
            mySQL = mySQL & "(SYSID,pPONO,pTIME,pDATE,pPERIODNO,pSUPPNAME,pCUSTNAME,pORDEREDBY,pVALUEEXVAT,"
            mySQL = mySQL & "pVAT,pTOTAL,pAUTH,pLASTUPDBY,pLASTUPDTIME,pLASTUPDDATE,pSUPPREF,pSTATUS,pSTATUSDATE,"
            mySQL = mySQL & "pREQDELDATE,pCOLLATED,pDELADDID,pNOTES) VALUES "
            ' SYSID, P.O. number, times, dates and numeric IDs are concatenated straight into the
            ' text. The five ? marks are filled in order with the period, the supplier reference,
            ' the delivery date, the delivery address ID and the notes.
            mySQL = mySQL & "(" & myID.ToString & ","
            mySQL = mySQL & myPONo.ToString & ",'"
            mySQL = mySQL & Format(Now, "HH:mm") & "','"
            mySQL = mySQL & Format(Now, "MM/dd/yyyy") & "',"
            mySQL = mySQL & "?,"
            myCommand.Parameters.AddWithValue("?", lblPeriodNo.Text)
            ' The supplier and customer are stored by SYSID from the arrays that run parallel to
            ' their combos, which is why the save button insists on a selected index.
            mySQL = mySQL & arrSUPPNAME(cboxSuppName.SelectedIndex).SYSID.ToString & ","
            mySQL = mySQL & arrCUSTNAME(cboxCustName.SelectedIndex).SYSID.ToString & ","
            mySQL = mySQL & Str(myDad.UserId) & ","
            ' Totals are read back from the displayed text and written without a thousands
            ' separator; for example "1,234.50" becomes 1234.50.
            myExVAT = CType(lblTotalExVAT.Text, Decimal)
            myVAT = CType(txtVAT.Text, Decimal)
            myTOT = CType(lblTotal.Text, Decimal)
            mySQL = mySQL & "'" & Format(myExVAT, "########0.00") & "',"
            mySQL = mySQL & "'" & Format(myVAT, "########0.00") & "',"
            mySQL = mySQL & "'" & Format(myTOT, "########0.00") & "',"
            ' New orders are stored unauthorised ('N') with status 'REQ'; CheckPOIsAuthorised
            ' later sets pAUTH to 'Y'.
            mySQL = mySQL & "'N',"
            mySQL = mySQL & Str(myDad.UserId) & ",'"
            mySQL = mySQL & Format(Now, "HH:mm") & "','"
            mySQL = mySQL & Format(Now, "MM/dd/yyyy") & "',"
            mySQL = mySQL & "?,"
            myCommand.Parameters.AddWithValue("?", CheckString(txtSuppRef.Text))
            mySQL = mySQL & "'REQ','"
            mySQL = mySQL & Format(Now, "MM/dd/yyyy HH:mm") & "',"
            mySQL = mySQL & "?,"
            ' Typed explicitly as VarWChar because AddWithValue cannot infer a column type from
            ' DBNull.
            myCommand.Parameters.Add("?", OleDbType.VarWChar).Value = myDELDT
            mySQL = mySQL & "'False',"
            mySQL = mySQL & "?,"
            myCommand.Parameters.AddWithValue("?", lblDELADDID.Text)
            mySQL = mySQL & "?)"
            myCommand.Parameters.AddWithValue("?", CheckString(txtNotes.Text))
            myCommand.CommandText = mySQL
            myCommand.Connection = myMainTable.myOleConnection
            myCommand.ExecuteScalar()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Saving P.O. Main Details.", "Error", False, False)
            ' Leaving here returns the function's default of 0, which the save button treats as
            ' not saved.
            Exit Function
        End Try

        ' Find the home currency exchange rate
        myCurrency = s3GBCode.GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & arrSUPPNAME(cboxSuppName.SelectedIndex).SYSID.ToString, myDad)
        If myCurrency = 0 Then                  ' NO CURRENCY HAS BEEN SET UP, DEFAULT TO THE ONE SET TO BE HOME CURR
            myCurrency = s3GBCode.GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'", myDad)
        End If
        myExchRate = s3GBCode.GetDouble("rEXCHRATE", "agCURRENCIES", "SYSCURRENCIES=" & myCurrency.ToString, myDad)

        ' LOOP AROUND ITEM LISTBOX AND ADD ITEM DETAILS
        Try
            Dim i As Integer

            ' Each item row gets its own SYSID from a fresh seed, while pPONO ties it to the
            ' header.
            For i = 0 To lviewItems.Items.Count - 1

                myID = CLng(s3GBCode.GetNewSeed(myDad).ToString)

                ' The same command object is reused, so its parameters are cleared on each pass;
                ' leftover values would shift every ? position.
                myCommand.Parameters.Clear()
                mySQL = "INSERT INTO s3POLINE"
                mySQL = mySQL & " (SYSID,pPONO,pCODE,pQTY,pDESC,pOURCODE,pNEWORREP,pINTOREXT,pVATABLE,"
                mySQL = mySQL & "pECUSTNAME,pECUSTREF,pEJOBNO,pIEMPNAME,pIDEPT,pIREF,pVALUE,pVAT,"
                mySQL = mySQL & "pTOTAL,pAUTH,pADDEDBY,pADDEDTIME,pADDEDDATE,pLASTUPDBY,pLASTUPDTIME,"
                mySQL = mySQL & "pLASTUPDDATE,pCOSTCENTRE,pSTATUS,pSTATUSDATE,pQTYREC,"
                mySQL = mySQL & "pSTOCKCRANGECOSTID,pCOLLATED,pACCCODE,SYSCURRENCIES,sEXCHRATE,pPACKSIZE,pVATRATE) VALUES "
                mySQL = mySQL & "(" & myID.ToString & ","
                mySQL = mySQL & myPONo.ToString & ","                                               ' Add ID field
                ' The sub-items map to the columns as follows: 1 code, 2 qty, 3 description, 10
                ' our code, 4 new or rep, 5 int or ext, 7 vatable, 14 to 16 external customer, ref
                ' and job, 17 employee, 12 dept, 13 ref, 6, 8 and 9 values, 0 auth, 18 added by,
                ' 21 last updated by, 25 cost centre, 27 qty received, 28 stock cost ID, 31
                ' account code and 32 pack size.
                mySQL = mySQL & "?,"                                                                ' Add pCODE
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(1).Text)
                mySQL = mySQL & "?,"                                                                ' Add pQTY
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(2).Text)
                myStr = CheckString(lviewItems.Items(i).SubItems(3).Text)                           ' CHECK DESCRIPTION FOR PROBLEM CHARACTERS
                mySQL = mySQL & "?,"                                                                ' Add pDESC
                myCommand.Parameters.AddWithValue("?", myStr)
                myStr = CheckString(lviewItems.Items(i).SubItems(10).Text)                          ' CHECK OUR CODE FOR PROBLEM CHARACTERS
                mySQL = mySQL & "?,"                                                                ' Add pOURCODE
                myCommand.Parameters.AddWithValue("?", myStr)
                mySQL = mySQL & "?,"                                                                ' Add pNEWORREP
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(4).Text)
                mySQL = mySQL & "?,"                                                                ' Add pINTOREXT
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(5).Text)
                mySQL = mySQL & "?,"                                                                ' Add pVATABLE
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(7).Text)
                myStr = CheckString(lviewItems.Items(i).SubItems(14).Text)                          ' CHECK CUSTOMER NAME FOR PROBLEM CHARACTERS
                mySQL = mySQL & "?,"                                                                ' Add pECUSTNAME
                myCommand.Parameters.AddWithValue("?", myStr)
                myStr = CheckString(lviewItems.Items(i).SubItems(15).Text)                          ' CHECK CUSTOMER REFERENCE FOR PROBLEM CHARACTERS
                mySQL = mySQL & "?,"                                                                ' Add pECUSTREF
                myCommand.Parameters.AddWithValue("?", myStr)
                mySQL = mySQL & "?,"                                                                ' Add pEJOBNO
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(16).Text)
                mySQL = mySQL & "?,"                                                                ' Add pIEMPNAME
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(17).Text)
                mySQL = mySQL & "?,"                                                                ' Add pIDEPT
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(12).Text)
                myStr = CheckString(lviewItems.Items(i).SubItems(13).Text)                          ' CHECK REFERENCE FOR PROBLEM CHARACTERS
                mySQL = mySQL & "?,"                                                                ' Add pIREF
                myCommand.Parameters.AddWithValue("?", myStr)
                ' The three values are parsed and then rewritten with two decimals and no
                ' grouping, in the same way as the header totals.
                myExVAT = CType(lviewItems.Items(i).SubItems(6).Text, Decimal)
                myVAT = CType(lviewItems.Items(i).SubItems(8).Text, Decimal)
                myTOT = CType(lviewItems.Items(i).SubItems(9).Text, Decimal)
                mySQL = mySQL & "'" & Format(myExVAT, "########0.00") & "',"                        ' Add pVALUE
                mySQL = mySQL & "'" & Format(myVAT, "########0.00") & "',"                          ' Add pVAT
                mySQL = mySQL & "'" & Format(myTOT, "########0.00") & "',"                          ' Add pTOTAL
                mySQL = mySQL & "?,"                                                                ' Add pAUTH
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(0).Text)
                mySQL = mySQL & "?,"                                                                ' Add pADDEDBY
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(18).Text)
                mySQL = mySQL & "'" & Format(Now, "HH:mm") & "',"                                   ' Add pADDEDTIME
                myDte = Now
                mySQL = mySQL & "'" & Format(myDte, "MM/dd/yyyy") & "',"                            ' Add pADDEDDATE
                mySQL = mySQL & "?,"                                                                ' Add pLASTUPDBY
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(21).Text)
                mySQL = mySQL & "'" & Format(Now, "HH:mm") & "',"                                   ' Add pLASTUPDTIME
                myDte = Now
                mySQL = mySQL & "'" & Format(myDte, "MM/dd/yyyy") & "',"                            ' Add pLASTUPDDATE
                mySQL = mySQL & "?,"                                                                ' Add pCOSTCENTRE
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(25).Text)
                mySQL = mySQL & "'" & "REQ" & "',"                                                  ' ADD STATUS
                mySQL = mySQL & "'" & Format(Now, "MM/dd/yyyy HH:mm") & "',"                        ' Add STATUSDATE
                mySQL = mySQL & "?,"                                                                ' ADD QTYREC
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(27).Text)
                mySQL = mySQL & "?,"                                                                ' ADD STOCKCRANGECOSTID
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(28).Text)
                ' False concatenated into the string gives the text 'False', matching the header's
                ' pCOLLATED value.
                mySQL = mySQL & "'" & False & "',"                                                  ' ADD pCOLLATED
                mySQL = mySQL & "?,"                                                                ' Add pACCCODE
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(31).Text)
                ' The currency ID and rate are written as literal numbers, the same for every item
                ' of the order.
                mySQL = mySQL & myCurrency.ToString & ","                                           ' ADD HOME CURR
                mySQL = mySQL & myExchRate.ToString & ","                                           ' ADD HOME EXCH RATE
                mySQL = mySQL & "?,"                                                                ' ADD PACKSIZE
                myCommand.Parameters.AddWithValue("?", lviewItems.Items(i).SubItems(32).Text)
                ' The VAT-rate column takes the s3GBCode.cnstVATVALUE constant for every item.
                mySQL = mySQL & s3GBCode.cnstVATVALUE.ToString & ")"                                ' ADD VATRATE
                myCommand.CommandText = mySQL
                myCommand.Connection = myMainTable.myOleConnection
                myCommand.ExecuteScalar()

            Next

            ' The P.O. number becomes the return value only after every item row has been
            ' inserted.
            SavePO = myPONo

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error Saving P.O. Item Details.", "Error", False, False)
        End Try


    End Function


    ''' <summary>
    ''' Sets myValidSuppName to True when the typed text exactly equals the NAME of an arrSUPPNAME
    ''' entry; this method only ever sets the flag to True. The error message and refocus follow
    ''' when the flag is still False after the scan.
    ''' </summary>
    Private Sub CheckSuppName()
        ' CHECK SUBMITTED SUPPLIER NAME IS VALID
        Dim i As Integer

        For i = 0 To cboxSuppName.Items.Count
            If cboxSuppName.Text = arrSUPPNAME(i).NAME Then
                myValidSuppName = True
            End If
        Next

        If Not myValidSuppName Then
            s3GBCode.cMsgBoxOK("Ok", "The Supplier Name is not valid. Please choose one from the list.", "Supplier Name Error", False, False)
            cboxSuppName.Focus()
        End If

    End Sub

End Class
