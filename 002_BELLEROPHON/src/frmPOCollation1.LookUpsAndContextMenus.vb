' Lets the user pick default or alternative suppliers on the purchase-order collation form, change
' purchase flags, and switch order options, writing each change straight to the database. Each
' lookup turns a comma-separated column string into a picker list and fills it from a SQL query.
' It then marks the picked s3STOCKSUPPS row as default and refreshes either the order view or the
' collation. The order context menu sets door, appliance and other purchase flags on s3ORDERS and
' shows the same flags in the order list. The other-suppliers dialog lists collation rows from
' other suppliers for the same order line and moves the USEME flag to the one chosen. UpdateData,
' DelData and SaveData run SQL text on the shared OleDb connection, so callers must quote and
' format values themselves.
Imports ADODB
Imports System.Data.OleDb
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caption follows the checked radio option in CheckChecked. ShowCommLookUp1 clicks this
    ''' button in code after a default supplier changes, which raises its Click handler.
    ''' </summary>
    Friend WithEvents btnCollate As System.Windows.Forms.Button

#Region "Functions"
    ''' <summary>
    ''' Lists the suppliers linked to one range and stock pair and marks the default one with X. The
    ''' LEFT OUTER JOIN keeps s3STOCKSUPPS rows that have no matching supplier, and those rows show
    ''' an empty name. Both IDs are joined into the SQL without quotes, so they must be numeric
    ''' text. ID is the third column, and ShowCommLookUp1 reads it as SubItems(2) to find the row to
    ''' update.
    ''' </summary>
    Private Sub GetMoreRetSupps(ByVal myListView As ListView, ByVal myRangeID As String, ByVal myStockID As String, ByVal mySumListView As ListView)
        Dim mySQL As String = ""
        mySQL = "SELECT s3SUPPLIERS.sCOMPANYNAME, CASE WHEN s3STOCKSUPPS.sDEFAULT = 'True' THEN 'X' ELSE '' END AS DEFSUPP, s3STOCKSUPPS.SYSID AS ID FROM s3STOCKSUPPS LEFT OUTER JOIN s3SUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID WHERE (sRANGEID = " & myRangeID & ") AND (sSTOCKID = " & myStockID & ")"
        ShowCommLookUp1(mySQL, "Supplier Name,Default,ID", myListView, mySumListView)
    End Sub

    ''' <summary>
    ''' Shows a picker for mySQL with one column for each comma-separated name. After a pick, it
    ''' writes the default-supplier flag on every listed s3STOCKSUPPS row and then reloads the
    ''' selected order with ShowSingle.
    ''' </summary>
    Private Sub ShowLookUp1(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView)
        Cursor.Current = Cursors.WaitCursor
        Dim myCurrCol As Integer
        Dim myShowLV As New ListView
        myCurrCol = 0
        Dim myColumnName As String = ""
        Dim mySupplierPrice As Double
        Dim I As Integer
        Dim myBM As Boolean = False
        Dim myTotPrice As Double
        Dim myRetRate As Double = 0
        Dim myComRate As Double = 0
        Dim myEngCostRate As Double = 0
        Dim myChgRate As Double = 0
        Dim myRetTotal As Double = 0
        Dim myRangeCostID As Long = 0
        Dim myRangeID As String = ""


        Dim z As Integer
        z = 1

        'Build Item List for listview
        For I = z To Len(myColumns)
            ' The loop builds column names one character at a time. For "Supplier
            ' Name,Default,ID", the first comma adds "Supplier Name" at width 25, the second comma
            ' adds "Default" at width 25, and the last character completes "ID", which is added
            ' below.
            If Mid(myColumns, I, 1) <> "," Then
                myColumnName = myColumnName & Mid(myColumns, I, 1)
            Else
                myShowLV.Columns.Add(myColumnName, 25, HorizontalAlignment.Left)
                myColumnName = ""
            End If
            ' The final name has no trailing comma, so it is added when the loop reaches the last
            ' character, at width 15. A string that ends in a comma adds an empty last column. An
            ' empty string runs no iterations and adds no columns.
            If I = Len(myColumns) Then
                myShowLV.Columns.Add(myColumnName, 15, HorizontalAlignment.Left)
            End If
        Next
        Dim myListView1 As ListView
        ' The rows in the returned list carry the user's selection. The updates below depend only
        ' on which of those rows are selected.
        myListView1 = DbPickerNoTick("Please Select an Alternative Supplier for the Item", myDad.myConnection, myShowLV, mySQL, False)
        Cursor.Current = Cursors.Default
        If myListView1.SelectedItems.Count > 0 Then
            Dim myPickedItem As ListViewItem = Nothing
            ' Every row gets written, not only the picked one. Selected rows become 'True' and all
            ' others become 'False', so the picked supplier replaces the previous default. If
            ' several rows are selected, each of them is set to 'True'.
            For Each myPickedItem In myListView1.Items
                If myPickedItem.Selected Then
                    UpdateData("s3STOCKSUPPS", "sDEFAULT", "'True'", "SYSID=" & myPickedItem.SubItems(2).Text)
                Else
                    UpdateData("s3STOCKSUPPS", "sDEFAULT", "'False'", "SYSID=" & myPickedItem.SubItems(2).Text)
                End If
            Next
            ' ShowSingle reads lviewFactOrders.SelectedItems(0), so an order row must still be
            ' selected there when this runs.
            ShowSingle()
        End If

    End Sub
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView) As String
        Return ""
    End Function
    ''' <summary>
    ''' Works the same way as ShowLookUp1. The difference is that after the defaults are rewritten,
    ''' it clicks btnCollate instead of reloading the single order view. Nothing is written or
    ''' clicked if the picker returns with no selection.
    ''' </summary>
    Private Sub ShowCommLookUp1(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView)
        Cursor.Current = Cursors.WaitCursor
        Dim myScore As String = ""
        Dim myShowLV As New ListView
        Dim myCurrCol As Integer
        myCurrCol = 0
        Dim myColumnName As String = ""
        Dim mySupplierPrice As Double
        Dim I As Integer
        Dim myBM As Boolean = True
        Dim myTotPrice As Double
        Dim myRetRate As Double = 0
        Dim myComRate As Double = 0
        Dim myEngCostRate As Double = 0
        Dim myChgRate As Double = 0
        Dim myRetTotal As Double = 0
        Dim myRangeCostID As Long = 0
        Dim myRangeID As String = ""


        Dim z As Integer
        z = 1

        'Build Item List for listview
        For I = z To Len(myColumns)
            If Mid(myColumns, I, 1) <> "," Then
                myColumnName = myColumnName & Mid(myColumns, I, 1)
            Else
                myShowLV.Columns.Add(myColumnName, 25, HorizontalAlignment.Left)
                myColumnName = ""
            End If
            If I = Len(myColumns) Then
                myShowLV.Columns.Add(myColumnName, 15, HorizontalAlignment.Left)
            End If
        Next

        Dim myListView1 As ListView
        myListView1 = DbPickerNoTick("Please Select an Alternative Supplier for the Item", myDad.myConnection, myShowLV, mySQL, False)
        Cursor.Current = Cursors.Default
        If myListView1.SelectedItems.Count > 0 Then
            Dim myPickedItem As ListViewItem = Nothing
            For Each myPickedItem In myListView1.Items
                If myPickedItem.Selected Then
                    UpdateData("s3STOCKSUPPS", "sDEFAULT", "'True'", "SYSID=" & myPickedItem.SubItems(2).Text)
                Else
                    UpdateData("s3STOCKSUPPS", "sDEFAULT", "'False'", "SYSID=" & myPickedItem.SubItems(2).Text)
                End If
            Next
            ' PerformClick raises btnCollate's Click handler so the collation is rebuilt with the
            ' new default supplier.
            btnCollate.PerformClick()
        End If
    End Sub
    Private Function ShowCommLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView) As String
        Return ""
    End Function
    Private Function ShowRetLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myListView As ListView, ByVal mySumListView As ListView) As String
        Return ""
    End Function
    ''' <summary>
    ''' Builds "UPDATE table SET field=value WHERE condition" from raw text. For example,
    ''' ("s3ORDERS","DOORSPURCH","'True'","SYSID=501") gives UPDATE s3ORDERS SET DOORSPURCH='True'
    ''' WHERE SYSID=501. The caller must supply the quotes, as the 'True' and 'False' arguments do.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim mySQL As String = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim myCommand As New OleDb.OleDbCommand()
        myCommand.CommandText = mySQL
        myCommand.Connection = myDad.myOleConnection
        ' The statement runs on myDad.myOleConnection, which must already be open. The scalar
        ' result is discarded. There is no Try, so any database error passes up to the caller
        ' before the caller changes any screen text.
        myCommand.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' Deletes every row matching myWhere, which is raw SQL text. The same connection rule and
    ''' error behaviour as UpdateData apply.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim mySQL As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        Dim myCommand As New OleDb.OleDbCommand()
        myCommand.CommandText = mySQL
        myCommand.Connection = myDad.myOleConnection
        myCommand.ExecuteScalar()
    End Sub
    ''' <summary>
    ''' myFields and myValues are comma lists that must match in count and order. Text values must
    ''' come already quoted.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim mySQL As String = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim myCommand As New OleDb.OleDbCommand()
        myCommand.CommandText = mySQL
        myCommand.Connection = myDad.myOleConnection
        myCommand.ExecuteScalar()
    End Sub

#End Region

    Private Sub cboxOrdType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxOrdType.SelectedIndexChanged

    End Sub

    Private Sub txtFindOrder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindOrder.TextChanged


    End Sub

    ''' <summary>
    ''' Marks door purchasing as done for the first selected order, both in s3ORDERS and in column 4
    ''' of the list. With no selection, it does nothing.
    ''' </summary>
    Private Sub MarkDoorsAsDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkDoorsAsDoneOnSelectedToolStripMenuItem.Click
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrdno As String = ""
            ' Mid from position 3 drops the two-character prefix in the first column. For example,
            ' "xx501" gives "501". A length of the full text length simply returns the rest of the
            ' string.
            myOrdno = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "DOORSPURCH", "'True'", "SYSID=" & myOrdno)
            ' Column 4 shows the doors flag, column 5 the appliance flag and column 6 the other
            ' flag. The screen is only changed after UpdateData returns without error.
            lviewFactOrders.SelectedItems(0).SubItems(4).Text = "Y"
        End If
    End Sub

    Private Sub MarkApplAsDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkApplAsDoneOnSelectedToolStripMenuItem.Click
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrdno As String = ""
            myOrdno = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "APPLPURCH", "'True'", "SYSID=" & myOrdno)
            lviewFactOrders.SelectedItems(0).SubItems(5).Text = "Y"
        End If
    End Sub

    Private Sub MarkOtherAsDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkOtherAsDoneOnSelectedToolStripMenuItem.Click
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrdno As String = ""
            myOrdno = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "OTHERPURCH", "'True'", "SYSID=" & myOrdno)
            lviewFactOrders.SelectedItems(0).SubItems(6).Text = "Y"
        End If
    End Sub

    ''' <summary>
    ''' The undo handlers write 'False' and clear the same column, so the list shows blank rather
    ''' than "Y".
    ''' </summary>
    Private Sub MarkDoorsAsUnDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkDoorsAsUnDoneOnSelectedToolStripMenuItem.Click
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrdno As String = ""
            myOrdno = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "DOORSPURCH", "'False'", "SYSID=" & myOrdno)
            lviewFactOrders.SelectedItems(0).SubItems(4).Text = ""
        End If
    End Sub

    Private Sub MarkApplAsUnDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkApplAsUnDoneOnSelectedToolStripMenuItem.Click
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrdno As String = ""
            myOrdno = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "APPLPURCH", "'False'", "SYSID=" & myOrdno)
            lviewFactOrders.SelectedItems(0).SubItems(5).Text = ""
        End If
    End Sub

    Private Sub MarkOtherAsUnDoneOnSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkOtherAsUnDoneOnSelectedToolStripMenuItem.Click
        If lviewFactOrders.SelectedItems.Count > 0 Then
            Dim myOrdno As String = ""
            myOrdno = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
            UpdateData("s3ORDERS", "OTHERPURCH", "'False'", "SYSID=" & myOrdno)
            lviewFactOrders.SelectedItems(0).SubItems(6).Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The outlet list is reloaded from s3SALESOUTLETS on every drop-down, so new outlets appear
    ''' without reopening the form.
    ''' </summary>
    Private Sub cboxSOutlets_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSOutlets.DropDown
        PopComboBox(Me.cboxSOutlets, "SELECT * FROM s3SALESOUTLETS ORDER BY NAME ASC", "NAME")
    End Sub
    ''' <summary>
    ''' Fills a combo box with "ALL" followed by the myShowField value of each record, in query
    ''' order.
    ''' </summary>
    Private Sub PopComboBox(ByVal myCombobox As ComboBox, ByVal mySQL As String, ByVal myShowField As String)
        Dim I As Short
        Try
            Dim myRecordset As New Recordset
            ' Cursor type 1 is a keyset cursor and lock -1 is unspecified. The keyset cursor makes
            ' RecordCount a real count, which the For loop relies on.
            myRecordset.Open(mySQL, myDad.myConnection, 1, -1)
            If myRecordset.RecordCount > 0 Then
                myRecordset.MoveFirst()
                ' Clear runs only when rows come back. An empty result keeps the box's previous
                ' items, and "ALL" is not added again.
                myCombobox.Items.Clear()
                myCombobox.Items.Add("ALL")
                For I = 0 To myRecordset.RecordCount - 1
                    myCombobox.Items.Add(myRecordset.Fields(myShowField).Value)
                    myRecordset.MoveNext()
                Next
            End If
            myRecordset.Close()
        Catch myException As Exception
            ' Any failure, whether in the query or the loop, ends up as this one message box.
            ' Items added before the failure stay in the box.
            cMsgBoxOK("Ok", "Error Populating Box Choices.", "Error", False, False)
        End Try
    End Sub
    Private Sub cboxSOutlets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxSOutlets.SelectedIndexChanged

    End Sub

    Private Sub txtDelName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDelName.TextChanged

    End Sub

    ''' <summary>
    ''' When the user switches options, one radio raises CheckedChanged as unchecked and the other
    ''' as checked. CheckChecked therefore resets one font and bolds the other.
    ''' </summary>
    Private Sub rbSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSingle.CheckedChanged
        CheckChecked(rbSingle, "SINGLE")
    End Sub
    Private Sub rbContinuous_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbContinuous.CheckedChanged
        CheckChecked(rbContinuous, "CONT")
    End Sub
    Private Sub rbCollated_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCollated.CheckedChanged
        CheckChecked(rbCollated, "COLL")
    End Sub
    ''' <summary>
    ''' Bolds the checked radio, copies its text onto btnCollate, and presets the three filter check
    ''' boxes for that mode. An unchecked radio only reverts to the regular font.
    ''' </summary>
    Private Sub CheckChecked(ByVal myRB As RadioButton, ByVal myType As String)
        If myRB.Checked Then
            myRB.Font = lblFontBold.Font
            btnCollate.Text = myRB.Text
            ' SINGLE and CONT both tick to-order and appliances and untick stock. COLL does the
            ' reverse. Any other myType changes only the font and the caption.
            Select Case myType
                Case "SINGLE"
                    ' Setting Checked raises each box's CheckedChanged, so ChkChanged updates
                    ' their fonts as well.
                    chkbToOrder.Checked = True
                    chkbAppl.Checked = True
                    chkbStock.Checked = False
                Case "CONT"
                    chkbToOrder.Checked = True
                    chkbAppl.Checked = True
                    chkbStock.Checked = False
                Case "COLL"
                    chkbToOrder.Checked = False
                    chkbAppl.Checked = False
                    chkbStock.Checked = True
            End Select
        Else
            myRB.Font = lblFontReg.Font
        End If
    End Sub


#Region "Context Menu"
    Private Sub dgItems_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgItems.CellContentClick

    End Sub
    Private Sub dgItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgItems.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' A right-click selects the row under the pointer so the context menu acts on it.
                ' Clicking outside any row gives RowIndex -1, and Rows(-1) throws. The empty Catch
                ' then leaves the selection as it was.
                dgItems.Rows(dgItems.HitTest(e.X, e.Y).RowIndex).Selected = True
            Catch myEx As Exception
            End Try
        End If
    End Sub
#End Region

#Region "Context Menu"
    Private Sub dgSuppItems_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSuppItems.CellContentClick

    End Sub

    Private Sub dgSuppItems_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgSuppItems.ColumnHeaderMouseClick

    End Sub

    Private Sub dgSuppItems_ColumnSortModeChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgSuppItems.ColumnSortModeChanged

    End Sub
    Private Sub dgSuppItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgSuppItems.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' Same right-click selection as dgItems. It lets cmsSingleItems_Opening and
                ' ViewOtherSuppliers read SelectedRows(0).
                dgSuppItems.Rows(dgSuppItems.HitTest(e.X, e.Y).RowIndex).Selected = True
            Catch myEx As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills lvMoreSupps with the other suppliers' collation rows for the selected line and shows
    ''' them in a modal dialog. The selected row must have values in cells 15, 17, 18 and 19.
    ''' </summary>
    Private Sub ViewOtherSuppliersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewOtherSuppliersToolStripMenuItem.Click
        'Allow User to select Other suppliers for that stock item
        If bFormAdded = False Then
            ' This setup runs only while bFormAdded is False, so pMoreSupps is moved into myForm
            ' once and the same dialog is reused on later calls.
            myForm.BackColor = System.Drawing.Color.White
            myForm.StartPosition = FormStartPosition.CenterScreen
            myForm.ShowInTaskbar = False
            myForm.FormBorderStyle = FormBorderStyle.FixedDialog
            myForm.ControlBox = False
            ' The dialog is sized from the panel plus a small margin. Dock Fill then stretches the
            ' panel to the dialog.
            myForm.Width = pMoreSupps.Width + 10
            myForm.Height = pMoreSupps.Height + 5
            myForm.Controls.Add(pMoreSupps)
            pMoreSupps.Dock = DockStyle.Fill
            pMoreSupps.Visible = True
            bFormAdded = True
        End If
        Dim mySQL As String = ""
        Dim myRecordset As New Recordset
        mySQL = "SELECT DISTINCT s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3POCOLLATION.SUPPCODE, s3POCOLLATION.SUPPDESC, "
        mySQL = mySQL & "s3POCOLLATION.PRICE, s3POCOLLATION.LEADTIME, s3POCOLLATION.SUPPID, "
        mySQL = mySQL & "s3POCOLLATION.ORDNO, s3POCOLLATION.BOMID, s3POCOLLATION.RANGECOSTID "
        mySQL = mySQL & "FROM s3POCOLLATION LEFT OUTER JOIN "
        mySQL = mySQL & "s3SUPPLIERS ON s3POCOLLATION.SUPPID = s3SUPPLIERS.SYSID "
        ' Cell 19 is the order number, 15 the current supplier, 17 the BOM line and 18 the range
        ' cost. They are joined into the SQL without quotes, so each must be numeric.
        mySQL = mySQL & "WHERE (s3POCOLLATION.ORDNO = " & dgSuppItems.SelectedRows(0).Cells(19).Value.ToString & ") AND "
        ' The <> keeps only suppliers other than the current one. DISTINCT collapses identical
        ' rows from the same supplier.
        mySQL = mySQL & "(s3POCOLLATION.SUPPID <> " & dgSuppItems.SelectedRows(0).Cells(15).Value.ToString & ") AND "
        mySQL = mySQL & "(s3POCOLLATION.BOMID = " & dgSuppItems.SelectedRows(0).Cells(17).Value.ToString & ") AND "
        mySQL = mySQL & "(s3POCOLLATION.RANGECOSTID = " & dgSuppItems.SelectedRows(0).Cells(18).Value.ToString & ") "
        mySQL = mySQL & "ORDER BY s3SUPPLIERS.sCODE"

        ' The cursor settings are the same as in PopComboBox. The Finally below closes the
        ' recordset even if reading a field throws.
        myRecordset.Open(mySQL, myDad.myConnection, 1, -1)
        Try
        lvMoreSupps.Items.Clear()
        If myRecordset.RecordCount > 0 Then
            myRecordset.MoveFirst()
            Do While Not myRecordset.EOF
                ' A new ListViewItem starts with only SubItems(0). Each Add("") creates the next
                ' index before its Text is set, giving eleven columns, 0 to 10.
                Dim myIt As New ListViewItem

                myIt.SubItems(0).Text = myRecordset.Fields("sCODE").Value.ToString
                myIt.SubItems.Add("")
                myIt.SubItems(1).Text = myRecordset.Fields("sCOMPANYNAME").Value.ToString
                myIt.SubItems.Add("")
                myIt.SubItems(2).Text = myRecordset.Fields("SUPPCODE").Value
                myIt.SubItems.Add("")
                myIt.SubItems(3).Text = myRecordset.Fields("SUPPDESC").Value
                myIt.SubItems.Add("")
                myIt.SubItems(4).Text = myRecordset.Fields("PRICE").Value
                myIt.SubItems.Add("")
                myIt.SubItems(5).Text = myRecordset.Fields("LEADTIME").Value
                myIt.SubItems.Add("")
                ' Column 6 is left blank.
                myIt.SubItems(6).Text = ""
                myIt.SubItems.Add("")
                ' Columns 7 to 10 hold supplier, order, BOM and range cost IDs. btnUse_Click uses
                ' them to find the chosen supplier's collation rows.
                myIt.SubItems(7).Text = myRecordset.Fields("SUPPID").Value
                myIt.SubItems.Add("")
                myIt.SubItems(8).Text = myRecordset.Fields("ORDNO").Value
                myIt.SubItems.Add("")
                myIt.SubItems(9).Text = myRecordset.Fields("BOMID").Value
                myIt.SubItems.Add("")
                myIt.SubItems(10).Text = myRecordset.Fields("RANGECOSTID").Value
                lvMoreSupps.Items.Add(myIt)
                myRecordset.MoveNext()
            Loop
        End If
        Finally
            myRecordset.Close()
        End Try
        ' Only btnUse is shown, so this dialog takes the single-item path rather than the collated
        ' or continuous one.
        btnUseColl.Visible = False
        btnUseCont.Visible = False
        btnUse.Visible = True
        ' ShowDialog blocks until btnCancel or btnUse closes myForm.
        myForm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Enables the menu only when a supplier row is selected. The empty Catch ignores any error
    ''' while reading the cells.
    ''' </summary>
    Private Sub cmsSingleItems_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsSingleItems.Opening
        Try
            If dgSuppItems.SelectedRows.Count <> 0 Then
                cmsSingleItems.Enabled = True
                ' Other suppliers can be viewed only when cell 14 is "Y" and cell 12 is not "Y".
                ' Convert.ToString turns Nothing or DBNull into an empty string, which counts as
                ' not "Y".
                If Convert.ToString(dgSuppItems.SelectedRows(0).Cells(14).Value) = "Y" And Convert.ToString(dgSuppItems.SelectedRows(0).Cells(12).Value) <> "Y" Then
                    ViewOtherSuppliersToolStripMenuItem.Enabled = True
                Else
                    ViewOtherSuppliersToolStripMenuItem.Enabled = False
                End If
            Else
                cmsSingleItems.Enabled = False
            End If
        Catch myEx As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Finds the USERID stored on the s3POCOLLATION row matching all five keys, then joins that
    ''' user's forename and surname from s3STAFF with one space. A user ID of 0, or any exception,
    ''' returns "Error Getting User".
    ''' </summary>
    Private Function GetWhoGenerated(ByVal mySuppID As String, ByVal myStockSuppID As String, ByVal myBomID As String, ByVal myRangeCostID As String, ByVal myOrdNo As String) As String
        Dim myRetVal As String = "Error Getting User"
        Try
            Dim myWhere As String = ""
            Dim myUserID As Long = 0
            myWhere = "SUPPID=" & mySuppID & " AND STOCKSUPPID=" & myStockSuppID & " AND BOMID=" & myBomID & " AND RANGECOSTID=" & myRangeCostID & " AND ORDNO=" & myOrdNo
            myUserID = GetID("USERID", "s3POCOLLATION", myWhere)
            ' GetID returning 0 skips the staff lookup, so the default text is returned.
            If myUserID <> 0 Then
                myRetVal = GetText("FORENAME", "s3STAFF", "USERID=" & myUserID.ToString, myDad) & " "
                myRetVal = myRetVal & GetText("SURNAME", "s3STAFF", "USERID=" & myUserID.ToString, myDad)
            End If
        Catch ex As Exception
            myRetVal = "Error Getting User"
        End Try
        Return myRetVal
    End Function
#End Region

    ''' <summary>
    ''' Closing myForm ends the ShowDialog call in ViewOtherSuppliers without changing any USEME
    ''' flags.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        myForm.Close()
    End Sub

    ''' <summary>
    ''' Moves the USEME flag from the current supplier to the one picked in lvMoreSupps. It then
    ''' reloads both single-order lists and closes the dialog. With nothing picked, it only shows a
    ''' message.
    ''' </summary>
    Private Sub btnUse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUse.Click
        If lvMoreSupps.SelectedItems.Count <> 0 Then

            'Update 'Use Me' item on s3POCollation for all items for this stock item on this order
            Dim mySQL As String = ""
            Dim myRecordset As New Recordset
            mySQL = "SELECT s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3POCOLLATION.SUPPCODE, s3POCOLLATION.SUPPDESC, "
            mySQL = mySQL & "s3POCOLLATION.PRICE, s3POCOLLATION.LEADTIME, s3POCOLLATION.SYSID, s3POCOLLATION.SUPPID, "
            mySQL = mySQL & "s3POCOLLATION.ORDNO, s3POCOLLATION.BOMID, s3POCOLLATION.RANGECOSTID "
            mySQL = mySQL & "FROM s3POCOLLATION LEFT OUTER JOIN "
            mySQL = mySQL & "s3SUPPLIERS ON s3POCOLLATION.SUPPID = s3SUPPLIERS.SYSID "
            mySQL = mySQL & "WHERE (s3POCOLLATION.ORDNO = " & dgSuppItems.SelectedRows(0).Cells(19).Value.ToString & ") AND "
            ' Unlike the listing query, this uses = to match the current supplier's rows. Those
            ' rows are cleared first, so after the next step only the picked supplier's rows are
            ' marked for this line.
            mySQL = mySQL & "(s3POCOLLATION.SUPPID = " & dgSuppItems.SelectedRows(0).Cells(15).Value.ToString & ") AND "
            mySQL = mySQL & "(s3POCOLLATION.BOMID = " & dgSuppItems.SelectedRows(0).Cells(17).Value.ToString & ") AND "
            mySQL = mySQL & "(s3POCOLLATION.RANGECOSTID = " & dgSuppItems.SelectedRows(0).Cells(18).Value.ToString & ")"

            myRecordset.Open(mySQL, myDad.myConnection, 1, -1)
            If myRecordset.RecordCount > 0 Then
                Do While Not myRecordset.EOF
                    ' Each row is updated by its own SYSID. A keyset cursor opens on the first
                    ' record, so the loop starts without MoveFirst.
                    UpdateData("s3POCOLLATION", "USEME", "'False'", "SYSID=" & myRecordset.Fields("SYSID").Value.ToString)
                    myRecordset.MoveNext()
                Loop
            End If
            myRecordset.Close()

            'Update 'Use Me' item on POCollation
            mySQL = "SELECT SYSID "
            mySQL = mySQL & "FROM s3POCOLLATION "
            ' The keys come from the picked list row: column 8 is the order, 7 the supplier, 9 the
            ' BOM and 10 the range cost.
            mySQL = mySQL & "WHERE (s3POCOLLATION.ORDNO = " & lvMoreSupps.SelectedItems(0).SubItems(8).Text & ") AND "
            mySQL = mySQL & "(s3POCOLLATION.SUPPID = " & lvMoreSupps.SelectedItems(0).SubItems(7).Text & ") AND "
            mySQL = mySQL & "(s3POCOLLATION.BOMID = " & lvMoreSupps.SelectedItems(0).SubItems(9).Text & ") AND "
            mySQL = mySQL & "(s3POCOLLATION.RANGECOSTID = " & lvMoreSupps.SelectedItems(0).SubItems(10).Text & ")"
            myRecordset.Open(mySQL, myDad.myConnection, 1, -1)
            If myRecordset.RecordCount > 0 Then
                Do While Not myRecordset.EOF
                    UpdateData("s3POCOLLATION", "USEME", "'True'", "SYSID=" & myRecordset.Fields("SYSID").Value.ToString)
                    myRecordset.MoveNext()
                Loop
            End If

            ' Both lists are reloaded for the order in column 8, so the grids show the new USEME
            ' choice. The recordset is closed after this refresh.
            ShowSingleItems(lvMoreSupps.SelectedItems(0).SubItems(8).Text)
            ShowSingleSummary(lvMoreSupps.SelectedItems(0).SubItems(8).Text)

            myRecordset.Close()
            myForm.Close()
        Else
            cMsgBoxOK("Ok", "If you want to Use a Different Supplier for the Item then you must Select one from the List.", "No Supplier Selected", False, False)
        End If
    End Sub

#Region "Context TickAll Menu"


    ''' <summary>
    ''' SourceControl is the control that opened cmsTickAll. It is passed where a ListView is
    ''' expected, so the menu must be opened from a ListView.
    ''' </summary>
    Private Sub TickAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickAllToolStripMenuItem1.Click
        TickItems(cmsTickAll.SourceControl, True)
    End Sub
    Private Sub UnTickAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnTickAllToolStripMenuItem1.Click
        TickItems(cmsTickAll.SourceControl, False)
    End Sub
#End Region

    Private Sub chkbToOrder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbToOrder.CheckedChanged
        ChkChanged(sender)
    End Sub
    ''' <summary>
    ''' Bold marks a ticked box and regular marks an unticked one. The three handlers pass sender,
    ''' so they must stay wired only to check boxes.
    ''' </summary>
    Private Sub ChkChanged(ByVal myChkBox As CheckBox)
        If myChkBox.Checked Then
            myChkBox.Font = lblFontBold.Font
        Else
            myChkBox.Font = lblFontReg.Font
        End If
    End Sub
    Private Sub chkbAppl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbAppl.CheckedChanged
        ChkChanged(sender)
    End Sub

    Private Sub chkbStock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbStock.CheckedChanged
        ChkChanged(sender)
    End Sub

    Private Sub dgColComSuppItems_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgColComSuppItems.CellContentClick

    End Sub
End Class
