' Manages the payments recorded against one invoice order, along with a few order-level actions on
' the same form. GetPayments reads the order's rows from s3INVOICEPAYMENTS into lvPayments, and
' the row's SYSID is kept in the list item so that the amend and remove handlers can find the same
' database row later. Selecting a row copies its columns into the edit fields through GetLine, and
' ClearLine resets them. The add and amend handlers both run CheckForErrors first, write through
' OleDb on myDad.myOleConnection, and then reload the list. The remaining handlers tag a payment
' option on the order, fill filter combo boxes, list overdue uninvoiced orders and clear an
' order's invoiced flag.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports adodb
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum
Imports ADODB.CommandTypeEnum
Imports ADODB.ParameterDirectionEnum
Imports ADODB.DataTypeEnum
Partial Public Class frmInvoices
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads the order's payments through ADODB and rebuilds the list view and its heading count.
    ''' If myOrd is not numeric, CLng throws, the list is left as it was, and the error message is
    ''' shown.
    ''' </summary>
    Private Sub GetPayments(ByVal myOrd As String)
        Dim SQL As String = ""
        Dim rs As New ADODB.Recordset
        Try
            SQL = "SELECT s3INVOICEPAYMENTS.SYSID, s3INVOICEPAYMENTS.iPAYMENT, s3INVOICEPAYMENTS.iDESC, s3INVOICEPAYMENTS.iPAYMENTDATE, s3STAFF_1.FORENAME, s3STAFF_1.SURNAME, s3INVOICEPAYMENTS.iDATEADDED, s3STAFF.FORENAME AS LFORENAME, s3STAFF.SURNAME AS LSURNAME, s3INVOICEPAYMENTS.iLASTDATE FROM s3INVOICEPAYMENTS LEFT OUTER JOIN s3STAFF ON s3INVOICEPAYMENTS.iLASTUSERID = s3STAFF.USERid LEFT OUTER JOIN s3STAFF AS s3STAFF_1 ON s3INVOICEPAYMENTS.iUSERID = s3STAFF_1.USERid WHERE s3INVOICEPAYMENTS.iORDERNO =" & CLng(myOrd).ToString
            ' The keyset cursor gives a real RecordCount, which the heading and the emptiness test
            ' both depend on.
            rs.Open(SQL, myDad.myConnection, adOpenKeyset, adLockUnspecified)
            lvPayments.Items.Clear()
            lblPaymentHead.Text = "Payments Received (" & rs.RecordCount.ToString & ")"
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                Do Until rs.EOF = True
                    Dim nums As Double
                    Dim lines As ListViewItem
                    nums = rs("iPAYMENT").Value
                    ' The first column holds the payment amount, so GetLine can copy it back into
                    ' txtPayment as text.
                    lines = New ListViewItem(nums)
                    lines.SubItems.Add(rs("iDESC").Value)
                    lines.SubItems.Add(Strings.Format(rs("iPAYMENTDATE").Value, "dd/MM/yyyy"))
                    ' The adding user's name is joined from the staff row matched on iUSERID, and
                    ' the last-modifying user's name further down is matched on iLASTUSERID.
                    lines.SubItems.Add(rs("FORENAME").Value + " " + rs("SURNAME").Value)
                    lines.SubItems.Add(Strings.Format(rs("iDATEADDED").Value, "dd/MM/yyyy HH:mm"))
                    lines.SubItems.Add(rs("LFORENAME").Value + " " + rs("LSURNAME").Value)
                    lines.SubItems.Add(Strings.Format(rs("iLASTDATE").Value, "dd/MM/yyyy HH:mm"))
                    ' Sub-item 7 holds SYSID. btnAmend_Click and btnRemove_Click read this index,
                    ' so the column order here must not change without updating them.
                    lines.SubItems.Add(rs("SYSID").Value)
                    lvPayments.Items.AddRange(New ListViewItem() {lines})
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
        Catch ex As Exception
            ' Closes the recordset only if it was opened, because the failure may have happened
            ' before or during Open.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
            cMsgBoxOK("Ok", "There was an Error Retrieving the Payments.", "Error")
        End Try
    End Sub

    ''' <summary>
    ''' An empty selection clears the edit fields and disables Amend. A selection loads the row and
    ''' enables Amend, so Amend can only run when a row is selected.
    ''' </summary>
    Private Sub lvPayments_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvPayments.SelectedIndexChanged
        If lvPayments.SelectedItems.Count = 0 Then
            Call ClearLine()
        Else
            Call GetLine()
            btnAmend.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Copies sub-items 0 to 6 into the edit fields in the column order GetPayments built. With
    ''' Option Strict Off, the "dd/MM/yyyy" text is converted implicitly into the date picker's
    ''' value.
    ''' </summary>
    Private Sub GetLine()
        txtPayment.Text = lvPayments.SelectedItems(0).SubItems(0).Text
        txtDesc.Text = lvPayments.SelectedItems(0).SubItems(1).Text
        dtpPaymentDate.Value = lvPayments.SelectedItems(0).SubItems(2).Text
        txtAddBy.Text = lvPayments.SelectedItems(0).SubItems(3).Text
        txtAddDate.Text = lvPayments.SelectedItems(0).SubItems(4).Text
        txtModBy.Text = lvPayments.SelectedItems(0).SubItems(5).Text
        txtModDate.Text = lvPayments.SelectedItems(0).SubItems(6).Text
    End Sub
    Private Sub ClearLine()
        txtPayment.Text = ""
        txtDesc.Text = ""
        ' Sets the picker to today by converting formatted text, so the time part becomes
        ' midnight.
        dtpPaymentDate.Value = Strings.Format(Now, "dd/MM/yyyy")
        txtAddBy.Text = ""
        txtAddDate.Text = ""
        txtModBy.Text = ""
        txtModDate.Text = ""
        btnAmend.Enabled = False
    End Sub
    ''' <summary>
    ''' Returns True when the key should be rejected. Digits and backspace (code 8) pass. A point
    ''' (code 46) passes only if the text has none yet, and every other character is rejected. For
    ''' example, typing "." into "12.5" finds a point at position 3, so it is rejected.
    ''' </summary>
    Private Function AllowNumOrDecimalPoint(ByVal myChar As Char, ByVal myText As TextBox) As Boolean
        Dim tmpOK As Boolean = False
        If Char.IsNumber(myChar) = False Then
            ' Under Option Strict Off, the string from ToString is compared numerically with 8 and
            ' 46.
            If Asc(myChar).ToString <> 8 And Asc(myChar).ToString <> 46 Then
                tmpOK = True
            Else
                If Asc(myChar).ToString = 46 Then
                    Dim myPoint As Integer
                    myPoint = InStr(1, myText.Text, ".")
                    If myPoint > 0 Then
                        tmpOK = True
                    End If
                End If
            End If
        End If
        Return tmpOK
    End Function
    Private Sub txtPayment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim blnEvent As Boolean = False
        ' Setting Handled to True drops the keystroke before it reaches the text box.
        blnEvent = AllowNumOrDecimalPoint(e.KeyChar, txtPayment)
        If blnEvent = True Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtPayment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Builds the whole DELETE from the caller's text, so any quoting of values in myWhere is up to
    ''' the caller. ExecuteScalar only runs the statement, and its return value is ignored.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim SQL As String
        Dim cmdFromCatgory As New System.Data.OleDb.OleDbCommand
        SQL = "DELETE FROM " & myTable & " WHERE " & myWhere
        cmdFromCatgory.CommandText = SQL
        cmdFromCatgory.Connection = myDad.myOleConnection
        cmdFromCatgory.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Field and value lists are joined as given, so the caller must supply values already
    ''' formatted and quoted in matching order.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim SQL As String
        Dim cmdFromCatgory As New System.Data.OleDb.OleDbCommand
        SQL = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        cmdFromCatgory.CommandText = SQL
        cmdFromCatgory.Connection = myDad.myOleConnection
        cmdFromCatgory.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Deletes by key using one positional OleDb parameter, so the key value needs no quoting.
    ''' </summary>
    Private Sub DelRow(ByVal myTable As String, ByVal myKeyField As String, ByVal myKeyVal As Object)
        Dim cmdFromCatgory As New System.Data.OleDb.OleDbCommand
        cmdFromCatgory.CommandText = "DELETE FROM " & myTable & " WHERE " & myKeyField & "=?"
        cmdFromCatgory.Parameters.AddWithValue("?", myKeyVal)
        cmdFromCatgory.Connection = myDad.myOleConnection
        cmdFromCatgory.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' OleDb "?" parameters are bound by position, so the set value must be added before the key
    ''' value to match the SET and then the WHERE placeholders.
    ''' </summary>
    Private Sub UpdateValue(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As Object, ByVal myKeyField As String, ByVal myKeyVal As Object)
        Dim cmdFromCatgory As New System.Data.OleDb.OleDbCommand
        cmdFromCatgory.CommandText = "UPDATE " & myTable & " SET " & mySetField & "=? WHERE " & myKeyField & "=?"
        cmdFromCatgory.Parameters.AddWithValue("?", mySetVal)
        cmdFromCatgory.Parameters.AddWithValue("?", myKeyVal)
        cmdFromCatgory.Connection = myDad.myOleConnection
        cmdFromCatgory.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Unlike UpdateValue, mySetVal is placed straight into the text, so the caller supplies any
    ''' quotes.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim SQL As String
        Dim cmdFromCatgory As New System.Data.OleDb.OleDbCommand
        SQL = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        cmdFromCatgory.CommandText = SQL
        cmdFromCatgory.Connection = myDad.myOleConnection
        cmdFromCatgory.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Writes the edited fields back to the selected payment row, identified by the SYSID in
    ''' sub-item 7.
    ''' </summary>
    Private Sub btnAmend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmend.Click
        Dim blnCheck As Boolean = CheckForErrors()
        If blnCheck = False Then
            Try
                Dim mySysId As Long = CLng(lvPayments.SelectedItems(0).SubItems(7).Text)
                Dim myStamp As DateTime = Now
                ' Drops seconds and fractions from the stamp, so 14:37:52 is stored as 14:37:00,
                ' matching the HH:mm shown in the list.
                myStamp = New DateTime(myStamp.Year, myStamp.Month, myStamp.Day, myStamp.Hour, myStamp.Minute, 0)
                ' Each column is written by its own UPDATE. An exception stops the rest, and
                ' control goes to the message.
                Call UpdateValue("s3INVOICEPAYMENTS", "iPAYMENT", Val(txtPayment.Text), "SYSID", mySysId)
                Call UpdateValue("s3INVOICEPAYMENTS", "iDESC", txtDesc.Text, "SYSID", mySysId)
                Call UpdateValue("s3INVOICEPAYMENTS", "iPAYMENTDATE", dtpPaymentDate.Value.Date, "SYSID", mySysId)
                Call UpdateValue("s3INVOICEPAYMENTS", "iLASTUSERID", myDad.UserId, "SYSID", mySysId)
                Call UpdateValue("s3INVOICEPAYMENTS", "iLASTDATE", myStamp, "SYSID", mySysId)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Amending the Payment.", "Error")
            End Try
            ' The list is reloaded and the fields are cleared whether or not the updates
            ' succeeded.
            Call GetPayments(txtOrdNo.Text)
            Call ClearLine()
        End If
    End Sub
    ''' <summary>
    ''' Returns True when input is invalid, reporting only the first failed check and moving focus
    ''' to the control involved.
    ''' </summary>
    Private Function CheckForErrors() As Boolean
        Dim blnError As Boolean = False
        If blnError = False Then
            ' Val returns 0 for text such as "abc" or "0.00", so both are rejected along with
            ' empty or blank text.
            If Trim(txtPayment.Text) = "" Or Val(txtPayment.Text) = 0 Then
                blnError = True
                cMsgBoxOK("Ok", "You must enter a Payment Value before Adding.", "No Value")
                txtPayment.Focus()
                txtPayment.SelectAll()
            End If
        End If
        If blnError = False Then
            Dim myDate1 As DateTime = dtpPaymentDate.Value
            Dim myDate2 As DateTime = Now
            ' Compares the picker's full date and time with the current moment, not just the
            ' dates.
            If myDate1 > myDate2 Then
                blnError = True
                cMsgBoxOK("Ok", "Cannot set the Payment Date ahead of Today.", "Date Error")
                dtpPaymentDate.Focus()
            End If
        End If
        Return blnError
    End Function
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Call ClearLine()
    End Sub
    ''' <summary>
    ''' Inserts a new payment for the order in txtOrdNo, then reloads the list even if the insert
    ''' failed.
    ''' </summary>
    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        Dim blnCheck As Boolean = CheckForErrors()
        If blnCheck = False Then
            Try
                Dim SQLF As String = ""
                Dim myStamp As DateTime = Now
                myStamp = New DateTime(myStamp.Year, myStamp.Month, myStamp.Day, myStamp.Hour, myStamp.Minute, 0)
                SQLF = "SYSID,iORDERNO,iPAYMENT,iDESC,iPAYMENTDATE,iUSERID,iDATEADDED,iLASTUSERID,iLASTDATE"
                Dim cmdInsert As New System.Data.OleDb.OleDbCommand
                ' The nine placeholders bind by position to the nine names in SQLF, so the
                ' AddWithValue calls below must follow that same order.
                cmdInsert.CommandText = "INSERT INTO s3INVOICEPAYMENTS (" & SQLF & ") VALUES (?,?,?,?,?,?,?,?,?)"
                cmdInsert.Parameters.AddWithValue("?", GetNewSeed(myDad))
                cmdInsert.Parameters.AddWithValue("?", CLng(txtOrdNo.Text))
                cmdInsert.Parameters.AddWithValue("?", Val(txtPayment.Text))
                cmdInsert.Parameters.AddWithValue("?", txtDesc.Text)
                cmdInsert.Parameters.AddWithValue("?", dtpPaymentDate.Value.Date)
                ' The same user and stamp fill both the added and last-modified columns of a new
                ' row.
                cmdInsert.Parameters.AddWithValue("?", myDad.UserId)
                cmdInsert.Parameters.AddWithValue("?", myStamp)
                cmdInsert.Parameters.AddWithValue("?", myDad.UserId)
                cmdInsert.Parameters.AddWithValue("?", myStamp)
                cmdInsert.Connection = myDad.myOleConnection
                cmdInsert.ExecuteScalar()
                ' Runs btnClear_Click, which calls ClearLine, only after a successful insert.
                btnClear.PerformClick()
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Adding the New Payment.", "Error")

            End Try
            Call GetPayments(txtOrdNo.Text)
        End If
    End Sub
    ''' <summary>
    ''' Deletes every checked payment, not the selected one, after confirmation. The dialog result 1
    ''' is treated as Yes.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If cMsgBox("Yes", "No", "Warning: This operation cannot be undone." & vbCrLf & "Are you Sure you want to Remove the Ticked Payments?", "Please Confirm") = 1 Then
            Dim mySubs As ListViewItem = Nothing
            For Each mySubs In lvPayments.Items
                If mySubs.Checked = True Then
                    Try
                        Call DelRow("s3INVOICEPAYMENTS", "SYSID", CLng(mySubs.SubItems(7).Text))
                        ' The list item is removed only after its database delete succeeded. A
                        ' failed row stays visible and the loop moves on to the next one.
                        mySubs.Remove()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Deleting a Payment.", "Error")
                    End Try
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Stores the combo box text as sPAYOPT on the order's s3ORDERPRICE row, keyed by the order
    ''' number. Blank or whitespace-only text is refused before any write.
    ''' </summary>
    Private Sub btnTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTag.Click
        If Trim(cboxPayOpts.Text) <> "" Then
            Try
                Call UpdateValue("s3ORDERPRICE", "sPAYOPT", cboxPayOpts.Text, "sORDERNO", CLng(txtOrdNo.Text))
                cMsgBoxOK("Ok", "The Payment Option has been Tagged to the Invoice.", "Success")
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Tagging the Payment Option.", "Error")
            End Try
        Else
            cMsgBoxOK("Ok", "You must Enter a Payment Option.", "Payment Error")
        End If
    End Sub
    Private Sub cboxSMainOrdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSMainOrdType.DropDown
        ' Re-queries the choices each time the list opens, so new order types appear without
        ' reopening the form.
        Call PopComboBox(cboxSMainOrdType, "SELECT * FROM s3ORDERTYPELEVEL1", "lDESC")
    End Sub
    Private Sub cboxSMainOrdType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSMainOrdType.KeyDown
        ' Swallowing key events stops typing in the box, so a value can only come from the
        ' dropdown list.
        e.Handled = True
    End Sub
    Private Sub cboxSMainOrdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSMainOrdType.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxSMainOrdType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSMainOrdType.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Fills a combo box with "ALL" followed by one field from each row of mySQL. The box is
    ''' cleared only when rows come back, so an empty result keeps the previous items.
    ''' </summary>
    Private Sub PopComboBox(ByVal myCombobox As System.Windows.Forms.ComboBox, ByVal mySQL As String, ByVal myShowField As String)
        Try
            Dim rsB As New ADODB.Recordset
            rsB.Open(mySQL, myDad.myConnection, adOpenKeyset, adLockUnspecified)
            If rsB.RecordCount > 0 Then
                rsB.MoveFirst()
                myCombobox.Items.Clear()
                myCombobox.Items.Add("ALL")
                Dim x As Short
                ' Walks exactly RecordCount rows, which the keyset cursor in the Open call makes
                ' available.
                For x = 0 To rsB.RecordCount - 1
                    myCombobox.Items.Add(rsB(myShowField).Value)
                    rsB.MoveNext()
                Next
            End If
            rsB.Close()
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Box Choices.", "Error")
        End Try
    End Sub

    Private Sub cboxSOutlets_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSOutlets.DropDown
        Call PopComboBox(cboxSOutlets, "SELECT * FROM s3SALESOUTLETS ORDER BY NAME ASC", "NAME")
    End Sub
    Private Sub cboxSOutlets_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxSOutlets.KeyDown
        e.Handled = True
    End Sub
    Private Sub cboxSOutlets_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxSOutlets.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboxSOutlets_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxSOutlets.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Selects orders whose INVOICED is null or 'False' and whose sACTDATE is before today. Each
    ''' order is joined to any orders linking to it through LINKORDER, with 0 shown when there is
    ''' none. The query is then passed to ShowOrds.
    ''' </summary>
    Private Sub btnShowMissed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowMissed.Click
        Dim SQL As String = ""
        SQL = "SELECT s3ORDERS.SYSID AS MAINORD, s3ORDERS.ORDDATE, ISNULL(s3ORDERS_1.SYSID, 0) AS ADDITIONALORD, s3ORDERINFO.sACTDATE, s3SALESOUTLETS.NAME AS OUTLET, s3ORDERS.ORDSTATUS, " & _
        "s3ORDERS.ORDPROGRESS, s3CUSTOMERTYPES.CODE, s3CUSTOMER_1.CUSTOMERNO, s3CUSTOMER_1.ACCOUNTNO, s3CUSTOMER_1.NAME, s3ORDERTYPELEVEL1.lDESC, s3ORDERSTATUS.sDESCRIPTION, " & _
        "s3ORDERPROGRESS.oDESCRIPTION, ISNULL(s3ORDERS.INVOICED,'False') AS INV " & _
        "FROM  s3SALESOUTLETS LEFT OUTER JOIN " & _
        "s3ORDERSTATUS RIGHT OUTER JOIN " & _
        "s3ORDERS LEFT OUTER JOIN " & _
        "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID ON s3ORDERSTATUS.SYSID = s3ORDERS.ORDSTATUS ON s3SALESOUTLETS.SYSID = s3ORDERS.SALESOUTLET RIGHT OUTER JOIN " & _
        "s3CUSTOMERTYPES RIGHT OUTER JOIN " & _
        "s3CUSTOMER AS s3CUSTOMER_1 ON s3CUSTOMERTYPES.SYSID = s3CUSTOMER_1.TYPE ON s3ORDERS.CUSTID = s3CUSTOMER_1.SYSID LEFT OUTER JOIN " & _
        "s3ORDERTYPE LEFT OUTER JOIN " & _
        "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID RIGHT OUTER JOIN " & _
        "s3ORDERINFO ON s3ORDERTYPE.sORDID = s3ORDERINFO.sORDERID ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN " & _
        "s3ORDERS AS s3ORDERS_1 ON s3ORDERS.SYSID = s3ORDERS_1.LINKORDER " & _
        "WHERE ISNULL(s3ORDERS.INVOICED,'False')='False' AND (s3ORDERINFO.sACTDATE < '" & Strings.Format(Now, "MM/dd/yyyy") & "') " & _
        "ORDER BY MAINORD"
        Call ShowOrds("", "", "", "", SQL)
    End Sub

    ''' <summary>
    ''' Clears the invoiced flag on the order in the selected tree node and records who did it and
    ''' when in INVBY and INVDATE.
    ''' </summary>
    Private Sub UnSetAsInvoicedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnSetAsInvoicedToolStripMenuItem.Click
        If cMsgBox("Yes", "No", "This will mark the Selected Order as Un-Invoiced. Continue?", "Please Confirm") = 1 Then
            Try
                Cursor.Current = Cursors.WaitCursor
                Dim tmpNo As String
                Dim myPoint As Short
                ' The order number is taken from the node text by dropping the first two
                ' characters and keeping what comes before the first "|". For example,
                ' "AB1234|rest" becomes "1234|rest" and then "1234". Without a "|", Mid is given
                ' length -1 and throws, which shows the error message.
                tmpNo = Mid(tvOrds.SelectedNode.Text, 3, Len(tvOrds.SelectedNode.Text))
                myPoint = InStr(1, tmpNo, "|", CompareMethod.Text)
                tmpNo = Mid(tmpNo, 1, myPoint - 1)
                Dim myOrdId As Long = CLng(tmpNo)
                Dim myStamp As DateTime = Now
                ' Keeps seconds but drops fractions of a second, unlike the minute-level stamps
                ' used for payments.
                myStamp = New DateTime(myStamp.Year, myStamp.Month, myStamp.Day, myStamp.Hour, myStamp.Minute, myStamp.Second)
                Call UpdateValue("s3ORDERS", "INVOICED", "False", "SYSID", myOrdId)
                Call UpdateValue("s3ORDERS", "INVBY", myDad.UserId, "SYSID", myOrdId)
                Call UpdateValue("s3ORDERS", "INVDATE", myStamp, "SYSID", myOrdId)
                ' Refreshes the order view through btnRefresh's click handler, so the node
                ' reflects the new flag.
                btnRefresh.PerformClick()
                Cursor.Current = Cursors.Default
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Un-Setting the Order as Invoiced.", "Error")
                Cursor.Current = Cursors.Default
            End Try
        End If
    End Sub
End Class
