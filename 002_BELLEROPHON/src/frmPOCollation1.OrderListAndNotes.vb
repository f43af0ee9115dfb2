' Supports the purchase-order collation form: it fills order-type combo boxes from lookup tables,
' limits what can be typed into the search and type boxes, colours and ticks rows of the factory
' orders list, shows a selected item's line notes in a floating panel, and creates purchase orders
' from ticked summary rows. Pressing Enter in the order search reloads the list through PopList
' with an extra SQL condition. PO generation compares the requested item date with the order's
' date, asks the user to confirm, calls SavePO for each ticked summary row, and then refreshes the
' items and summary for the order shown in lblOrderNo.
Imports System.Windows.forms
Imports ADODB
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraGauges.Core.Model
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraGauges.Core.Visualization
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Win.Gauges.Digital
Imports DevExpress.XtraGauges.Win.Gauges.State
Imports DevExpress.XtraGauges.Win.Gauges.Circular
Imports DevExpress.XtraGauges.Win.Gauges.Linear
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The notes panel, label and text box are filled and centred by
    ''' ViewItemNotesToolStripMenuItem_Click and hidden again by btCloseNotes_Click.
    ''' </summary>
    Friend WithEvents pNotes As System.Windows.Forms.Panel
    Friend WithEvents lblItemNotes As System.Windows.Forms.Label
    Friend WithEvents txtItemNotes As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Refills the box with "ALL" followed by each lDESC from s3ORDERTYPELEVEL3, in the order the
    ''' rows are returned. When the table is empty, the box is left empty with no "ALL" entry
    ''' either.
    ''' </summary>
    Private Sub PopOrdType(ByRef myComboBox As ComboBox)
        Dim i As Integer
        Dim rsSet As New ADODB.Recordset
        Dim sSQL As String = ""
        i = 0
        sSQL = "SELECT * FROM s3ORDERTYPELEVEL3"
        ' A keyset cursor is used because ADO reports a real RecordCount for it, and the loop
        ' below counts rows by that value.
        rsSet.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        myComboBox.Items.Clear()
        If rsSet.RecordCount > 0 Then
            rsSet.MoveFirst()
            myComboBox.Items.Add("ALL")
            For i = 1 To rsSet.RecordCount
                myComboBox.Items.Add(rsSet.Fields("lDESC").Value)
                rsSet.MoveNext()
            Next
        End If
        rsSet.Close()
    End Sub

    ''' <summary>
    ''' Together with the KeyPress handler below, this marks every key as handled, so typing does
    ''' not change the chosen order type.
    ''' </summary>
    Private Sub cboxOrdType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxOrdType.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxOrdType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxOrdType.KeyPress
        e.Handled = True
    End Sub

#Region "Orders ListView"

    ''' <summary>
    ''' Only Enter (key value 13) with non-empty numeric text does anything; it reloads the list
    ''' filtered to that s3ORDERS.SYSID and passes the other PopList arguments empty.
    ''' </summary>
    Private Sub txtFindOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrder.KeyDown
        If txtFindOrder.Text <> "" Then
            If e.KeyValue = 13 Then
                If IsNumeric(txtFindOrder.Text) Then
                    PopList("", "AND s3ORDERS.SYSID=" & txtFindOrder.Text, "", "", "")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets digits and backspace (character code 8) through; every other character is marked
    ''' handled and dropped.
    ''' </summary>
    Private Sub txtFindOrder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrder.KeyPress
        If Char.IsNumber(e.KeyChar) Then
        Else
            If Asc(e.KeyChar).ToString = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is rebuilt from the table each time the drop-down opens, so it shows current rows.
    ''' </summary>
    Private Sub cboxMainType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxMainType.DropDown
        PopMainOrdType(cboxMainType)
    End Sub

    ''' <summary>
    ''' Fills the box the same way as PopOrdType but from s3ORDERTYPELEVEL1, and reports any failure
    ''' in a message box.
    ''' </summary>
    Private Sub PopMainOrdType(ByRef myComboBox As ComboBox)
        Try
            Dim i As Integer
            Dim rsSet As New ADODB.Recordset
            Dim sSQL As String = ""
            i = 0
            sSQL = "SELECT * FROM s3ORDERTYPELEVEL1"
            rsSet.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            myComboBox.Items.Clear()
            If rsSet.RecordCount > 0 Then
                rsSet.MoveFirst()
                myComboBox.Items.Add("ALL")
                For i = 1 To rsSet.RecordCount
                    myComboBox.Items.Add(rsSet.Fields("lDESC").Value)
                    rsSet.MoveNext()
                Next
            End If
            rsSet.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Populating the Main Order Types.", "Error", False, False)
        End Try
    End Sub

    Private Sub cboxMainType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxMainType.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxMainType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxMainType.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' ItemCheck is raised before the item's Checked value changes, so the new state is read from
    ''' e.NewValue. Ticked rows are tinted by column 3: LightCyan for "Commercial", Honeydew for
    ''' anything else. Unticked rows go back to the list's background colour.
    ''' </summary>
    Private Sub lviewFactOrders_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewFactOrders.ItemCheck
        If e.NewValue = CheckState.Checked Then
            If lviewFactOrders.Items(e.Index).SubItems(3).Text = "Commercial" Then
                lviewFactOrders.Items(e.Index).BackColor = Color.LightCyan
            Else
                lviewFactOrders.Items(e.Index).BackColor = Color.Honeydew
            End If
        Else
            lviewFactOrders.Items(e.Index).BackColor = lviewFactOrders.BackColor
        End If
        lviewFactOrders.SelectedItems.Clear()
    End Sub

    Private Sub lviewFactOrders_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lviewFactOrders.MouseDown

    End Sub
    Private Sub lviewFactOrders_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewFactOrders.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Needs at least one selected row, or SelectedItems(0) throws. Mid(s, 3, Len(s)) drops the
    ''' first two characters of column 0, so "AB1234" gives order number "1234". bMRPord is True
    ''' only when the row's text is blue.
    ''' </summary>
    Private Sub ShowSingle()
        sMsgCodeErr = ""
        lblOrderNo.Text = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))
        ViewOrderDetail(Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text)))
        If lviewFactOrders.SelectedItems(0).ForeColor = Color.Blue Then
            bMRPord = True
        Else
            bMRPord = False
        End If
    End Sub

    Private Sub TickAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TickAllToolStripMenuItem.Click
        TickItems(lviewFactOrders, True)
    End Sub

    ''' <summary>
    ''' Sets Checked on every row. Each change raises lviewFactOrders_ItemCheck, so the row colours
    ''' update as well. Errors are caught and ignored.
    ''' </summary>
    Private Sub TickItems(ByVal myListView As ListView, ByVal myTickValue As Boolean)
        Try
            Dim i As Integer
            i = 0
            For i = 0 To myListView.Items.Count - 1
                myListView.Items(i).Checked = myTickValue
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Changes only the rows whose column 3 text is "Commercial" when myCommOutlet is True, or is
    ''' anything else when it is False; other rows keep their tick.
    ''' </summary>
    Private Sub TickItemsByOutlet(ByVal myListView As ListView, ByVal myTickValue As Boolean, ByVal myCommOutlet As Boolean)
        Try
            Dim i As Integer
            i = 0
            For i = 0 To myListView.Items.Count - 1
                If myCommOutlet = True Then
                    If lviewFactOrders.Items(i).SubItems(3).Text = "Commercial" Then
                        myListView.Items(i).Checked = myTickValue
                    End If
                Else
                    If lviewFactOrders.Items(i).SubItems(3).Text <> "Commercial" Then
                        myListView.Items(i).Checked = myTickValue
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UnTickAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TickItems(lviewFactOrders, False)
    End Sub

    ''' <summary>
    ''' Looks up sLINENOTES for the order detail whose SYSID is in cell 0 of the first selected grid
    ''' row. The panel is shown only when those notes are not empty.
    ''' </summary>
    Private Sub ViewItemNotesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If dgItems.SelectedRows.Count > 0 Then
            Dim rsSet As New ADODB.Recordset
            Dim sSQL As String = ""
            Try
                sSQL = "SELECT sLINENOTES FROM s3ORDERDETAIL WHERE SYSID=" & CLng(dgItems.SelectedRows(0).Cells(0).Value).ToString
                rsSet.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If rsSet.RecordCount > 0 Then
                    ' Hiding the panel first means a panel left open for an earlier row disappears
                    ' when this row has no notes.
                    pNotes.Visible = False
                    If s3GBCode.FixNull(rsSet.Fields("sLINENOTES").Value) <> "" Then
                        lblItemNotes.Text = "Items Notes for a " & dgItems.SelectedRows(0).Cells(3).Value.ToString
                        txtItemNotes.Text = s3GBCode.FixNull(rsSet.Fields("sLINENOTES").Value)
                        ' Centres the panel on the grid's size; with a grid 800 wide and a panel
                        ' 300 wide, Left = 400 - 150 = 250.
                        pNotes.Left = dgItems.Width / 2 - pNotes.Width / 2
                        pNotes.Top = dgItems.Height / 2 - pNotes.Height / 2
                        pNotes.Visible = True
                    End If
                End If
                rsSet.Close()
            Catch ex As Exception
                ' Closing is done only when the recordset is open, because closing a recordset
                ' that is not open raises a further error.
                If rsSet.State = ObjectStateEnum.adStateOpen Then rsSet.Close()
            End Try
        End If
    End Sub

    Private Sub cmsItems_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    End Sub

    Private Sub btCloseNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pNotes.Visible = False
    End Sub

    ''' <summary>
    ''' Does nothing unless at least one summary row is ticked, and refuses to continue without a
    ''' requested item delivery date.
    ''' </summary>
    Private Sub btGeneratePO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGeneratePO.Click
        If lviewSummary.CheckedItems.Count > 0 Then
            If chkItemDelDate.Checked = True Then
                Dim bContinue As Boolean
                Dim sOrdDelDate As String
                Dim dtOrdDelDate As DateTime
                bContinue = True
                ' Nothing gives DateTime.MinValue. When the order has no sACTDATE, any picked date
                ' is on or after it, so the date warning is always shown.
                dtOrdDelDate = Nothing
                Try
                    sOrdDelDate = s3GBCode.GetText("sACTDATE", "s3ORDERINFO", "sORDERID=" & lblOrderNo.Text, myDad)
                    If sOrdDelDate <> "" Then
                        dtOrdDelDate = CDate(sOrdDelDate)
                        ' Taking the Date part removes the time of day, so
                        ' the comparison below is by calendar date only.
                        dtOrdDelDate = dtOrdDelDate.Date
                    End If
                    ' A requested date on the same calendar day as the order's date also triggers
                    ' the warning.
                    If dtpItemDelDate.Value.Date >= dtOrdDelDate Then
                        ' Only a result of 1 keeps bContinue True; any other answer stops
                        ' generation.
                        If s3GBCode.cMsgBox("Yes", "No", "The Requested Delivery Date for the PO will be after or on the same day as the Delivery Date of the Order. Continue with this?", "Please Confirm", False, False) = 1 Then
                            bContinue = True
                        Else
                            bContinue = False
                        End If
                    End If
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error Getting the Delivery date for the Order.", "Error", False, False)
                End Try

                If bContinue = True Then
                    ' A second confirmation asks the button's own caption as the question, and
                    ' again only a result of 1 goes ahead.
                    If s3GBCode.cMsgBox("Yes", "No", btGeneratePO.Text & "?", "Please Confirm", False, False) = 1 Then
                        Cursor.Current = Cursors.WaitCursor
                        Dim myTempItem As ListViewItem = Nothing
                        Dim bOutlet As Boolean = False
                        Dim bDD As Boolean = False
                        Dim sPONotes As String = ""
                        ' Notes are passed through CheckString only when not blank; otherwise
                        ' SavePO receives an empty string.
                        If Trim(txtPONotes.Text) <> "" Then sPONotes = s3GBCode.CheckString(txtPONotes.Text)
                        myPONOsCreated = ""
                        ' The outlet flag is True only when lblOutlet reads exactly "Commercial".
                        If lblOutlet.Text = "Commercial" Then bOutlet = True Else bOutlet = False
                        If chkDD.Checked = True Then bDD = True Else bDD = False
                        ' SavePO is called once for each ticked summary row, with the row index
                        ' and column 10 text, along with the same grid, date controls, flags and
                        ' notes for every row.
                        For Each myTempItem In lviewSummary.Items
                            If myTempItem.Checked = True Then
                                SavePO(myTempItem.Index, myTempItem.SubItems(10).Text, dgSuppItems, lviewSummary, chkItemDelDate, dtpItemDelDate, bOutlet, False, bDD, False, sPONotes)
                            End If
                        Next
                        Cursor.Current = Cursors.Default
                        ' Drops the first character of the collected PO numbers, so ",101,102" is
                        ' shown as "101,102".
                        myPONOsCreated = Mid(myPONOsCreated, 2)
                        s3GBCode.cMsgBoxOK("Ok", "Purchase Order(s) Created and Awaiting Authorisation." & vbNewLine & "P.O. No's " & myPONOsCreated, "Success", False, False)
                        SendPOAlert(myDad.UserId, "has Created the following PO's(" & myPONOsCreated & ") and are waiting for you to Authorise.")
                        ' Reloads items and summary for the same order so the grids show the state
                        ' after the new POs were saved.
                        ShowSingleItems(lblOrderNo.Text)
                        ShowSingleSummary(lblOrderNo.Text)

                    End If
                End If
            Else
                ' Reached when the item delivery date box is unticked; no PO is created.
                s3GBCode.cMsgBoxOK("Ok", "You must Request a Delivery Date. If you don't know then estimate at one.", "Date Error", False, False)
            End If
        End If
    End Sub

#End Region


End Class
