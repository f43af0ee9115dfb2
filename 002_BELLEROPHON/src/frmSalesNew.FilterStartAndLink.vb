' Finds sales orders, starts new ones, picks an earlier order to link, and changes the customer or
' delivery on the current order. The field iOrdNo holds the current order number and is the key
' for every write here, so it must be set before the update methods run. It is set either by
' btnStartNew, which inserts the order and its child rows, or by a grid double-click, which loads
' an existing order. The lookup combo boxes reload from their tables each time they drop down and
' reject typed input. The customer and delivery updates stamp the modifier through
' UpdateUserModified and log the change through RecChange when bRecChanges is set.
Imports ADODB
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList.Nodes
Partial Public Class frmSalesNew
    Inherits System.Windows.Forms.Form

#Region "Class Variables"
#End Region

    ''' <summary>
    ''' Its text is matched against sCODE in s3SECCODES when a customer update also sets a sales
    ''' outlet, and that code is then marked used.
    ''' </summary>
    Friend WithEvents txtSecCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the customer address id that btnUpdateCust writes to s3ORDERS.CUSTADDID.
    ''' </summary>
    Friend WithEvents lblCUSTADDID As System.Windows.Forms.Label
    ''' <summary>
    ''' When checked, a search narrows the current view; when unchecked, the search replaces the
    ''' order list.
    ''' </summary>
    Friend WithEvents chkboxIncFilter As System.Windows.Forms.CheckBox

#Region "Filter Options"

    ''' <summary>
    ''' Blank or whitespace-only search text does nothing.
    ''' </summary>
    Private Sub btnFindSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSO.Click
        If Trim(txtFindSO.Text) <> "" Then
            ' Single quotes are doubled so the text stays inside the SQL literal; the trailing %
            ' makes it a prefix match, so "123" finds orders whose SYSID, LEGACYNO or LINKORDER
            ' starts with 123.
            Dim sFind As String = Replace(txtFindSO.Text, "'", "''")
            If chkboxIncFilter.Checked = True Then
                ' The clause starts with " AND (" so it can be appended to whatever filter
                ' RefreshView already applies.
                RefreshView(" AND (s3ORDERS.SYSID LIKE '" & sFind & "%' OR s3ORDERS.LEGACYNO LIKE '" & sFind & "%' OR s3ORDERS.LINKORDER LIKE '" & sFind & "%')", "", False)
            Else
                ' The bare OR expression goes in as PopSalesOrders' third argument, with every
                ' other criterion left empty.
                PopSalesOrders("", "", "s3ORDERS.SYSID LIKE '" & sFind & "%' OR s3ORDERS.LEGACYNO LIKE '" & sFind & "%' OR s3ORDERS.LINKORDER LIKE '" & sFind & "%'", "", "", "", "", "", "", "", "", "", "", "")
            End If

        End If
    End Sub
#End Region

#Region "Start New Order"
    Private Sub btnStartNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartNew.Click

        ' The access check is keyed on the form name and the clicked control's name, so any button
        ' routed here is checked under its own name.
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If

        ' cMsgBox returns 1 for the first button ("Yes"); any other answer leaves the form
        ' untouched.
        If cMsgBox("Yes", "No", "All current Information will be cleared. Make sure you have Saved any changes." & vbNewLine & "Continue and Start a New Order?", "Please Confirm", False, False) = 1 Then
            Try
                Dim myARMNO As String
                Dim myNewOrdNo As String
                myARMNO = ""
                ' The order number comes from GetNewSOSeed, while the child rows below take their
                ' SYSIDs from GetNewSeed.
                myNewOrdNo = GetNewSOSeed(myDad).ToString
                Dim iOrdStaus As String
                Dim iOrdProg As String
                ' Status and progress ids are looked up by the code ENQ, so every new order starts
                ' at that stage.
                iOrdStaus = GetID("SYSID", "s3ORDERSTATUS", "sCODE='ENQ'").ToString
                iOrdProg = GetID("SYSID", "s3ORDERPROGRESS", "oCODE='ENQ'").ToString
                ' SaveData pairs the comma-separated column list with the comma-separated values
                ' by position.
                SaveData("s3ORDERS", "SYSID,ORDSTATUS,ORDPROGRESS", myNewOrdNo & "," & iOrdStaus & "," & iOrdProg)
                txtOrdStatus.Text = GetText("s3ORDERSTATUS", "sDESCRIPTION", "sCODE='ENQ'")
                txtOrdProgress.Text = GetText("s3ORDERPROGRESS", "oDESCRIPTION", "oCODE='ENQ'")
                ' Each child table gets an insert with a fresh seed id, then a separate update
                ' that links it to the order. The link column name differs per table: sORDERID,
                ' sORDID and sORDERNO.
                myARMNO = GetNewSeed(myDad).ToString
                SaveData("s3ORDERINFO", "SYSID", myARMNO)
                UpdateData("s3ORDERINFO", "sORDERID", myNewOrdNo, "SYSID=" & myARMNO)
                myARMNO = GetNewSeed(myDad).ToString
                SaveData("s3ORDERTYPE", "SYSID", myARMNO)
                UpdateData("s3ORDERTYPE", "sORDID", myNewOrdNo, "SYSID=" & myARMNO)
                myARMNO = GetNewSeed(myDad).ToString
                SaveData("s3ORDERPRICE", "SYSID", myARMNO)
                UpdateData("s3ORDERPRICE", "sORDERNO", myNewOrdNo, "SYSID=" & myARMNO)
                lblORDERNO.Text = "SO" & myNewOrdNo
                ' iOrdNo must be assigned here, before UpdateUserAdded and UpdateUserModified run
                ' below, because both write to the row with this SYSID.
                iOrdNo = myNewOrdNo
                ' A clipboard failure is ignored so that it cannot abort order creation.
                Try
                    Clipboard.SetText(myNewOrdNo)
                Catch ex As Exception
                End Try
                ' ClearBoxs runs first, and the hidden id labels are then reset to "0" as the
                ' "nothing selected" value that other handlers test, for example lblOUTLETID in
                ' btnUpdateCust.
                ClearBoxs()
                txtFindSO.Text = ""
                myNewMode = True
                btnUpdateCust.Visible = False
                btnUpdateDel.Visible = False
                btnUpdateInfo.Visible = True
                lblSTOCKID.Text = "0"
                lblWtopLen.Visible = False
                txtWtopLen.Visible = False
                lblWtopDepth.Visible = False
                txtWtopDepth.Visible = False
                btnAddItem.Enabled = False
                btnRemoveItem.Enabled = False
                btnUpdateItem.Enabled = False
                btnRemoveAll.Enabled = False
                lblCUSTID.Text = "0"
                iCustTypeID = 0
                lblCustType.Text = ""
                lblOUTLETID.Text = "0"
                lblDELID.Text = "0"
                lblDELADDID.Text = "0"
                lblOutletDisc.Text = "0"
                lblROUTEID.Text = "0"
                iCustTypeID = 0
                chkCollection.Checked = False
                pCollection.Visible = False
                pCollectDate.Visible = False
                txtCollectDate.Text = ""
                txtCollectRef.Text = ""
                txtCustCollection.Text = ""
                cboxItemHanding.Text = "U"
                ' The creation stamp is written, then the modified stamp, and GetUserUpdateInfo
                ' then reads them back for display.
                UpdateUserAdded()
                UpdateUserModified()
                GetUserUpdateInfo()
                bOrderLocked = False
                ' Passing False unlocks the form's fields for the new order.
                LockOrder(bOrderLocked)
                PlanitItemErrors = False
                bReturnsOrder = False
                bRecChanges = False
                bWebOrder = False
                tcNewOrder.SelectedTab = tpCustDetails
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error in Starting a New Order.", "Error", False, False)
            End Try
        End If
    End Sub
#End Region

#Region "Orders Listview and DataGrid"
    Private Sub dgOrders_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgOrders.CellContentClick

    End Sub
    ''' <summary>
    ''' Does nothing unless a row is selected, and nothing changes unless the user confirms.
    ''' </summary>
    Private Sub dgOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgOrders.DoubleClick
        Dim bSure As Boolean
        If dgOrders.SelectedRows.Count > 0 Then
            bSure = cMsgBox("Yes", "No", "All current Information will be cleared. Make sure you have Saved any changes." & vbNewLine & "Continue and View/Amend this Order?", "Please Confirm", False, False) = 1
            If bSure = True Then
                ' Column 0 holds the order number, and a "*" in column 13 marks the order as a web
                ' order.
                iOrdNo = dgOrders.SelectedRows(0).Cells(0).Value
                bSure = dgOrders.SelectedRows(0).Cells(13).Value = "*"
                If bSure = True Then
                    bWebOrder = True
                Else
                    bWebOrder = False
                End If
                ' GetOrder loads the chosen order into the form before the view switches to the
                ' customer tab.
                GetOrder(iOrdNo)
                tcNewOrder.SelectedTab = tpCustDetails
            End If
        End If
    End Sub
#End Region

#Region "Combobox Lookups and Key Press traps"
    ''' <summary>
    ''' Refilled from the table on every drop-down, so rows added elsewhere appear without reopening
    ''' the form.
    ''' </summary>
    Private Sub cboxSOutlets_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSOutlets.DropDown
        PopComboBox(cboxSOutlets, "SELECT * FROM s3SALESOUTLETS ORDER BY NAME ASC", "NAME", True)
    End Sub
    ''' <summary>
    ''' This and the KeyPress handler mark keys as handled so text can't be typed into the box;
    ''' values come only from the drop-down. The same pair is repeated for each lookup combo below.
    ''' </summary>
    Private Sub cboxSOutlets_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSOutlets.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxSOutlets_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSOutlets.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxSMainOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSMainOrdType.DropDown
        PopComboBox(cboxSMainOrdType, "SELECT * FROM s3ORDERTYPELEVEL1", "lDESC", True)
    End Sub
    Private Sub cboxSMainOrdType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSMainOrdType.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxSMainOrdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSMainOrdType.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxSOCustType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSOCustType.DropDown
        PopComboBox(cboxSOCustType, "SELECT * FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION ASC", "DESCRIPTION", True)
    End Sub
    Private Sub cboxSOCustType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSOCustType.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxSOCustType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSOCustType.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Resets only the filter dates, through ResetDates.
    ''' </summary>
    Private Sub ResetFilterToDefaultsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetFilterToDefaultsToolStripMenuItem.Click
        ResetDates()
    End Sub
    Private Sub cboxSOColour_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSOColour.DropDown
        PopComboBox(cboxSOColour, "SELECT * FROM s3COLOURS ORDER BY cNAME ASC", "cNAME", True)
    End Sub
    Private Sub cboxSOColour_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSOColour.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxSOColour_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSOColour.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Fills the combo box and a parallel array from s3ORDERFOCREASONS in lDESC order, so combo
    ''' item i matches array entry i. The array parameter is passed ByVal, so ReDim replaces only
    ''' the local reference and callers must use the returned array. With no rows, the combo is not
    ''' cleared and the passed array comes back as it was.
    ''' </summary>
    Private Function PopFOCReasons(ByVal myComboBox As ComboBox, ByVal myArr() As FOC) As Array
        Dim myRecordset As New Recordset
        Dim mySQL As String = ""
        Dim Cnt As Short
        Cnt = 0
        mySQL = "SELECT * FROM s3ORDERFOCREASONS ORDER BY lDESC ASC"
        ' A keyset cursor is used so RecordCount gives a real count for sizing the array and
        ' bounding the loop.
        myRecordset.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRecordset.RecordCount > 0 Then
            myRecordset.MoveFirst()
            myComboBox.Items.Clear()
            ReDim myArr(myRecordset.RecordCount)
            For Cnt = 0 To myRecordset.RecordCount - 1
                'Add the Data to the lines below
                myArr(Cnt).SYSID = myRecordset.Fields("SYSID").Value
                myArr(Cnt).CODE = myRecordset.Fields("fCODE").Value
                myArr(Cnt).DESC = myRecordset.Fields("lDESC").Value
                myComboBox.Items.Add(myRecordset.Fields("lDESC").Value)
                myRecordset.MoveNext()
            Next
        End If
        myRecordset.Close()
        Return myArr
    End Function

#End Region

#Region "Link Order"
    ''' <summary>
    ''' Enter runs the same search as the Link Order button.
    ''' </summary>
    Private Sub txtLinkOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLinkOrder.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnLinkOrder.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Allows only digits and Backspace (code 8), since order numbers are numeric.
    ''' </summary>
    Private Sub txtLinkOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLinkOrder.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens a picker of the current customer's other orders from the last twelve months, newest
    ''' first, and puts the chosen order number into txtLinkOrder. It saves nothing.
    ''' </summary>
    Private Sub btnLinkOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLinkOrder.Click
        Dim myList As ListView
        Dim myStr, myStr2, mySQL As String
        Dim i, iSelected As Integer
        Cursor.Current = Cursors.WaitCursor
        myStr = ""
        myStr2 = ""
        If txtLinkOrder.Text <> "" Then
            ' Typed digits become a prefix filter on the order number, so "45" lists orders whose
            ' number starts with 45.
            myStr2 = " AND s3ORDERS.SYSID LIKE '" & Replace(txtLinkOrder.Text, "'", "''") & "%'"
        End If
        ' The cutoff is today minus twelve months in MM/dd/yyyy, and the current order is excluded
        ' so an order can't be linked to itself. The WHERE test on s3CUSTOMER.SYSID keeps only
        ' orders that have this customer, despite the outer joins.
        mySQL = "SELECT s3ORDERS.SYSID AS ORDERNO, s3ORDERS.ORDDATE, s3SALESOUTLETS.NAME AS OUTLET, s3CUSTOMER.NAME FROM s3SALESOUTLETS RIGHT OUTER JOIN s3CUSTOMER ON s3SALESOUTLETS.SYSID = s3CUSTOMER.RETAILOUTLET RIGHT OUTER JOIN s3ORDERS ON s3CUSTOMER.SYSID = s3ORDERS.CUSTID WHERE s3CUSTOMER.SYSID=" & lblCUSTID.Text & " AND s3ORDERS.ORDDATE>='" & Format(Now.AddMonths(-12), "MM/dd/yyyy") & "'" & myStr2 & " AND (s3ORDERS.SYSID <>" & iOrdNo & ") ORDER BY s3ORDERS.ORDDATE DESC"
        myStr = mySQL
        myList = New ListView
        With myList
            .Columns.Add("Order No", 25, HorizontalAlignment.Left)
            .Columns.Add("Order Date", 20, HorizontalAlignment.Left)
            .Columns.Add("Outlet", 20, HorizontalAlignment.Left)
            .Columns.Add("Customer", 30, HorizontalAlignment.Left)
        End With
        ' DbPickerNoTick runs the query and returns the list with the user's selection.
        myList = DbPickerNoTick("Select an Order or Click Ok to Exit", myDad.myConnection, myList, myStr, False)
        Cursor.Current = Cursors.Default
        If myList.Items.Count > 0 Then
            i = 0
            iSelected = -1
            ' If several rows are selected, the last one wins. If none is selected, iSelected
            ' stays -1 and the text box is left unchanged.
            For i = 0 To myList.Items.Count - 1
                If myList.Items(i).Selected = True Then
                    iSelected = i
                End If
            Next
            If iSelected > -1 Then
                txtLinkOrder.Text = myList.Items(iSelected).SubItems(0).Text
            End If
        End If
    End Sub
#End Region

#Region "Update Customer And Delivery"
    ''' <summary>
    ''' Writes the selected customer and address ids to the current order.
    ''' </summary>
    Private Sub btnUpdateCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateCust.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        If cMsgBox("Yes", "No", "Update the Customer for this Order?", "Confirm Change", False, False) = 1 Then
            Try
                UpdateData("s3ORDERS", "CUSTID", lblCUSTID.Text, "SYSID=" & iOrdNo)
                UpdateData("s3ORDERS", "CUSTADDID", lblCUSTADDID.Text, "SYSID=" & iOrdNo)
                ' The outlet and the security-code usage are written only when an outlet was
                ' picked, that is, when the label is not "0".
                If lblOUTLETID.Text <> "0" Then
                    UpdateData("s3ORDERS", "SALESOUTLET", lblOUTLETID.Text, "SYSID=" & iOrdNo)
                    Dim lngStaffID As Long
                    ' The staff row is found from the logged-in user id, so only a code issued to
                    ' this staff member is marked used.
                    lngStaffID = GetID("SYSID", "s3STAFF", "USERID=" & Str(myDad.UserId))
                    UpdateData("s3SECCODES", "sUSED", "'True'", "sSTAFFID=" & lngStaffID.ToString & " AND sCODE='" & Replace(txtSecCode.Text, "'", "''") & "'")
                End If
                ' Invoice values are recalculated as exempt or normal to match the new customer's
                ' bCalcVAT, and bItemsAmended records that the items changed.
                If bCalcVAT = False Then
                    SetInvoiceValuesToExempt(3)
                    bItemsAmended = True
                Else
                    SetInvoiceValuesToNormal()
                    bItemsAmended = True
                End If
                UpdateUserModified()
                GetUserUpdateInfo()
                If bRecChanges = True Then
                    RecChange("Changed the Customer.")
                End If
                cMsgBoxOK("Ok", "Customer Updated.", "Change Confirmed", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Updating the Customer.", "Error", False, False)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Stamps the creation date and user on both s3ORDERS and s3ORDERINFO. s3ORDERINFO is found by
    ''' sORDERID, which btnStartNew links before this runs. Each column is a separate update, so a
    ''' failure part-way leaves the earlier columns written.
    ''' </summary>
    Private Sub UpdateUserAdded()
        Try
            ' Dates are sent as quoted MM/dd/yyyy HH:mm:ss text literals.
            UpdateData("s3ORDERS", "ORDDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "'", "SYSID=" & iOrdNo)
            UpdateData("s3ORDERS", "USERID", Str(myDad.UserId), "SYSID=" & iOrdNo)
            UpdateData("s3ORDERINFO", "sUSERADD", Str(myDad.UserId), "sORDERID=" & iOrdNo)
            UpdateData("s3ORDERINFO", "sUSERDATE", "'" & Format(Now, "MM/dd/yyyy HH:mm:ss") & "'", "sORDERID=" & iOrdNo)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Updating the User Added Details.", "Error", False, False)
        End Try
    End Sub
    Private Sub UpdateUserModified()
        Try
            ' Date and time go into separate columns, LASTUPDATE and LASTTIME, along with
            ' LASTUSER.
            UpdateData("s3ORDERS", "LASTUPDATE", "'" & Format(Now, "MM/dd/yyyy") & "'", "SYSID=" & iOrdNo)
            UpdateData("s3ORDERS", "LASTTIME", "'" & Format(Now, "HH:mm:ss") & "'", "SYSID=" & iOrdNo)
            UpdateData("s3ORDERS", "LASTUSER", Str(myDad.UserId), "SYSID=" & iOrdNo)
        Catch ex As Exception
            cMsgBoxOK("Ok", "There was an Error Updating the User Modified Details.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the selected delivery ids to the current order.
    ''' </summary>
    Private Sub btnUpdateDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateDel.Click
        If CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) = False Then
            Exit Sub
        End If
        If cMsgBox("Yes", "No", "Update the Delivery Details for this Order?", "Confirm Change", False, False) = 1 Then
            Try
                UpdateData("s3ORDERS", "DELID", lblDELID.Text, "SYSID=" & iOrdNo)
                UpdateData("s3ORDERS", "DELADDID", lblDELADDID.Text, "SYSID=" & iOrdNo)
                UpdateUserModified()
                GetUserUpdateInfo()
                Dim sVal As String
                ' GONELIVE is read after the write. The live-order warning appears only when its
                ' stored text is "True" and change recording is on.
                sVal = FixNull(GetText("s3ORDERS", "GONELIVE", "SYSID=" & iOrdNo))
                If sVal = "True" And bRecChanges = True Then
                    cMsgBoxOK("Ok", "Please be aware that this is a Live Order and you may need to re-assign it to a different route.", "Warning", False, False)
                End If
                If bRecChanges = True Then
                    RecChange("Changed the Delivery.")
                End If
                cMsgBoxOK("Ok", "Delivery Details Updated.", "Change Confirmed", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Updating the Delivery Details.", "Error", False, False)
            End Try
        End If
    End Sub
#End Region
End Class
