' Lets the user swap the supplier chosen for a purchase-order item, in a collated and a continuous
' view, each with a commercial and a retail side. Right-clicking a grid row selects it. The
' context menu's Opening handler then enables the supplier-swap item only when the row's column 14
' is "Y" and column 12 is not. That item opens a modal dialog, built once from the pMoreSupps
' panel, listing other s3POCOLLATION suppliers for the same BOMID and RANGECOSTID across the
' commercial or retail order list. In the collated flow, picking one moves the USEME flag from the
' current supplier's unordered rows to the chosen supplier's, then redraws the grid and summary;
' other handlers keep button captions and date pickers in step with checkboxes.
Partial Public Class frmPOCollation1
    Inherits System.Windows.Forms.Form

    Friend WithEvents tcCollated As System.Windows.Forms.TabControl
    Friend WithEvents tpCommercial As System.Windows.Forms.TabPage
    Friend WithEvents tpRetail As System.Windows.Forms.TabPage
    Friend WithEvents lviewComSummary As System.Windows.Forms.ListView
    Friend WithEvents lviewRetSummary As System.Windows.Forms.ListView
    Friend WithEvents dgContComItems As System.Windows.Forms.DataGridView
    Friend WithEvents lvContComSummary As System.Windows.Forms.ListView
    Friend WithEvents dtpContComDelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkContComDelDate As System.Windows.Forms.CheckBox
    Friend WithEvents btnContGenerateCom As System.Windows.Forms.Button
    Friend WithEvents dgContRetItems As System.Windows.Forms.DataGridView
    Friend WithEvents dtpContRetDelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkContRetDelDate As System.Windows.Forms.CheckBox
    Friend WithEvents btnContGenerateRet As System.Windows.Forms.Button
    Friend WithEvents lvContRetSummary As System.Windows.Forms.ListView

    ''' <summary>
    ''' Right-click selects the row under the pointer first, so cmsCollatedItems_Opening and
    ''' ShowColSupps can read that row through SelectedRows(0). When the click misses every row,
    ''' HitTest gives RowIndex -1, Rows(-1) throws, and the empty Catch leaves the selection as it
    ''' was.
    ''' </summary>
    Private Sub dgColComSuppItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgColComSuppItems.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Select the clicked row.
            Try
                dgColComSuppItems.Rows(dgColComSuppItems.HitTest(e.X, e.Y).RowIndex).Selected = True
            Catch ex As Exception
            End Try

        End If
    End Sub

    Private Sub dgColRetSuppItems_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgColRetSuppItems.CellContentClick

    End Sub

    ''' <summary>
    ''' Same right-click row selection for the retail grid; ShowColSupps treats any grid other than
    ''' dgColComSuppItems as retail.
    ''' </summary>
    Private Sub dgColRetSuppItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgColRetSuppItems.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Select the clicked row.
            Try
                dgColRetSuppItems.Rows(dgColRetSuppItems.HitTest(e.X, e.Y).RowIndex).Selected = True
            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' sender is the ContextMenuStrip and SourceControl is the grid that was right-clicked; the
    ''' calls are late-bound, so any failure, such as a source control that is not a grid or a
    ''' missing cell, falls into the empty Catch and leaves the menu's enabled state unchanged.
    ''' </summary>
    Private Sub cmsCollatedItems_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsCollatedItems.Opening
        Try
            ' With no selected row the whole menu is disabled, which keeps ShowColSupps from
            ' reading SelectedRows(0) on an empty selection.
            If Not sender.sourcecontrol.SelectedRows.Count = 0 Then
                cmsCollatedItems.Enabled = True
                ' VB And does not short-circuit, so both cells are read. For example column 14 "Y"
                ' with column 12 "N" enables the item, while 14 "Y" with 12 "Y", or 14 "N" with
                ' anything, disables it.
                If sender.sourcecontrol.SelectedRows(0).Cells(14).Value = "Y" And sender.sourcecontrol.SelectedRows(0).Cells(12).Value <> "Y" Then
                    ToolStripMenuItem5.Enabled = True
                Else
                    ToolStripMenuItem5.Enabled = False
                End If
            Else
                cmsCollatedItems.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' SourceControl still holds the grid that opened the menu, so the dialog works on that
        ' grid's selected row.
        ShowColSupps(cmsCollatedItems.SourceControl)
    End Sub

    ''' <summary>
    ''' Fills and shows the alternative-supplier dialog for the selected collated row;
    ''' btnUseColl_Click later reads the user's pick from lvMoreSupps.
    ''' </summary>
    Private Sub ShowColSupps(ByVal myDG As DataGridView)
        ' bFormAdded is shared with ShowContSupps, so the pMoreSupps panel is moved into myForm
        ' and the form is set up only once, whichever path opens it first; later calls reuse the
        ' same form and panel.
        If Not bFormAdded Then
            myForm.BackColor = Color.White
            myForm.StartPosition = FormStartPosition.CenterScreen
            myForm.ShowInTaskbar = False

            myForm.FormBorderStyle = FormBorderStyle.FixedDialog
            myForm.ControlBox = False
            myForm.Width = pMoreSupps.Width + 10
            myForm.Height = pMoreSupps.Height + 5
            myForm.Controls.Add(pMoreSupps)
            pMoreSupps.Dock = DockStyle.Fill
            pMoreSupps.Visible = True
            bFormAdded = True
        End If
        Dim sMoreSQL As String = ""
        Dim rsMore As New ADODB.Recordset
        Dim sTEMPOrdnos As String = ""

        ' The commercial grid draws on sCollatedComOrders; any other grid is treated as retail and
        ' uses sCollatedRetOrders.
        If myDG Is dgColComSuppItems Then
            sTEMPOrdnos = sCollatedComOrders
        Else
            sTEMPOrdnos = sCollatedRetOrders
        End If


        ' Lists the distinct supplier offers for the same BOMID (cell 17) and RANGECOSTID (cell
        ' 18) within the chosen orders, leaving out the row's current supplier (cell 15). The
        ' order list is pasted into IN ( ) as it stands, so it must already be a comma-separated
        ' list of SQL values. The LEFT OUTER JOIN keeps offers whose SUPPID has no s3SUPPLIERS
        ' row; their code and name come out as empty text.
        sMoreSQL = "SELECT DISTINCT s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3POCOLLATION.SUPPCODE, s3POCOLLATION.SUPPDESC, "
        sMoreSQL = sMoreSQL & "s3POCOLLATION.PRICE, s3POCOLLATION.LEADTIME, s3POCOLLATION.SUPPID, "
        sMoreSQL = sMoreSQL & "s3POCOLLATION.BOMID, s3POCOLLATION.RANGECOSTID "
        sMoreSQL = sMoreSQL & "FROM s3POCOLLATION LEFT OUTER JOIN "
        sMoreSQL = sMoreSQL & "s3SUPPLIERS ON s3POCOLLATION.SUPPID = s3SUPPLIERS.SYSID "
        sMoreSQL = sMoreSQL & "WHERE (s3POCOLLATION.ORDNO IN (" & sTEMPOrdnos & ")) AND "
        sMoreSQL = sMoreSQL & "(s3POCOLLATION.SUPPID <> " & myDG.SelectedRows(0).Cells(15).Value.ToString & ") AND "
        sMoreSQL = sMoreSQL & "(s3POCOLLATION.BOMID = " & myDG.SelectedRows(0).Cells(17).Value.ToString & ") AND "
        sMoreSQL = sMoreSQL & "(s3POCOLLATION.RANGECOSTID = " & myDG.SelectedRows(0).Cells(18).Value.ToString & ") "
        sMoreSQL = sMoreSQL & "ORDER BY s3SUPPLIERS.sCODE"

        ' A keyset cursor reports a real RecordCount, which the check below relies on. Open sits
        ' outside the Try, so a failed query leaves no open recordset for the Finally to close.
        rsMore.Open(sMoreSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try

        lvMoreSupps.Items.Clear()

        ' A new ListViewItem starts with one subitem, so each Add creates the next index before it
        ' is set. Positions are 0 code, 1 name, 2 supplier code, 3 description, 4 price, 5 lead
        ' time, 6 and 8 blank, 7 SUPPID, 9 BOMID, 10 RANGECOSTID; btnUseColl_Click reads 7, 9 and
        ' 10 back by position, so the order must not change.
        If rsMore.RecordCount > 0 Then
            rsMore.MoveFirst()
            Do While Not rsMore.EOF
                Dim myVWitem As New ListViewItem
                myVWitem.SubItems(0).Text = rsMore.Fields("sCODE").Value.ToString
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(1).Text = rsMore.Fields("sCOMPANYNAME").Value.ToString
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(2).Text = rsMore.Fields("SUPPCODE").Value
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(3).Text = rsMore.Fields("SUPPDESC").Value.ToString
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(4).Text = rsMore.Fields("PRICE").Value
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(5).Text = rsMore.Fields("LEADTIME").Value.ToString
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(6).Text = ""
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(7).Text = rsMore.Fields("SUPPID").Value
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(8).Text = ""
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(9).Text = rsMore.Fields("BOMID").Value
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(10).Text = rsMore.Fields("RANGECOSTID").Value
                lvMoreSupps.Items.Add(myVWitem)
                rsMore.MoveNext()
            Loop
        End If
        Finally
            ' The recordset is closed even when filling the list throws, and before the dialog is
            ' shown.
            rsMore.Close()
        End Try
        ' Only btnUseColl is left visible, so a pick in the shared dialog goes to the collated
        ' handler and not to btnUseCont or btnUse.
        btnUseColl.Visible = True
        btnUseCont.Visible = False
        btnUse.Visible = False
        ' ShowDialog blocks until myForm is closed, which btnUseColl_Click does after applying a
        ' pick.
        myForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Moves the USEME flag for the selected item from its current supplier to the supplier picked
    ''' in lvMoreSupps, then rebuilds the grid and its summary.
    ''' </summary>
    Private Sub btnUseColl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUseColl.Click
        If Not lvMoreSupps.SelectedItems.Count = 0 Then
            Dim sSQL As String = ""
            Dim rs As New ADODB.Recordset
            ' The grid is read from cmsCollatedItems.SourceControl again, so it is the same grid
            ' whose selected row filled the dialog.
            Dim myDG As DataGridView = cmsCollatedItems.SourceControl
            Dim myLV As ListView = Nothing
            Dim myBtn As Button = Nothing
            Dim sTEMPOrdnos As String = ""

            If myDG Is dgColComSuppItems Then
                sTEMPOrdnos = sCollatedComOrders
            Else
                sTEMPOrdnos = sCollatedRetOrders
            End If

            ' First pass: find the current supplier's rows (grid cell 15) for this BOMID and
            ' RANGECOSTID across the order list.
            sSQL = "SELECT s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3POCOLLATION.SUPPCODE, s3POCOLLATION.SUPPDESC, "
            sSQL = sSQL & "s3POCOLLATION.PRICE, s3POCOLLATION.LEADTIME, s3POCOLLATION.SYSID, s3POCOLLATION.SUPPID, "
            sSQL = sSQL & "s3POCOLLATION.BOMID, s3POCOLLATION.RANGECOSTID,s3POCOLLATION.ITEMORDERED "
            sSQL = sSQL & "FROM s3POCOLLATION LEFT OUTER JOIN "
            sSQL = sSQL & "s3SUPPLIERS ON s3POCOLLATION.SUPPID = s3SUPPLIERS.SYSID "
            sSQL = sSQL & "WHERE (s3POCOLLATION.ORDNO IN (" & sTEMPOrdnos & ")) AND "
            sSQL = sSQL & "(s3POCOLLATION.SUPPID = " & myDG.SelectedRows(0).Cells(15).Value.ToString & ") AND "
            sSQL = sSQL & "(s3POCOLLATION.BOMID = " & myDG.SelectedRows(0).Cells(17).Value.ToString & ") AND "
            sSQL = sSQL & "(s3POCOLLATION.RANGECOSTID = " & myDG.SelectedRows(0).Cells(18).Value.ToString & ")"
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    ' UpdateData gets the table, the USEME column, the quoted value and a where
                    ' clause; the ITEMORDERED='False' condition leaves rows already ordered
                    ' untouched.
                    UpdateData("s3POCOLLATION", "USEME", "'False'", "SYSID=" & rs.Fields("SYSID").Value.ToString & " AND ITEMORDERED='False'")
                    rs.MoveNext()
                Loop
            End If
            rs.Close()
            'end remove USeme's
            sSQL = "SELECT SYSID, ITEMORDERED "
            sSQL = sSQL & "FROM s3POCOLLATION "
            sSQL = sSQL & "WHERE (s3POCOLLATION.ORDNO IN (" & sTEMPOrdnos & ")) AND "
            sSQL = sSQL & "(s3POCOLLATION.SUPPID = " & lvMoreSupps.SelectedItems(0).SubItems(7).Text & ") AND "
            sSQL = sSQL & "(s3POCOLLATION.BOMID = " & lvMoreSupps.SelectedItems(0).SubItems(9).Text & ") AND "
            sSQL = sSQL & "(s3POCOLLATION.RANGECOSTID = " & lvMoreSupps.SelectedItems(0).SubItems(10).Text & ")"
            ' rs is reopened after its Close above, which ADO allows for a closed Recordset.
            rs.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    UpdateData("s3POCOLLATION", "USEME", "'True'", "SYSID=" & rs.Fields("SYSID").Value.ToString & " AND ITEMORDERED='False'")
                    rs.MoveNext()
                Loop
            End If
            ' The grid, then the matching summary list and generate button, are rebuilt from the
            ' updated table; commercial or retail is picked by the same grid test used for the
            ' order list.
            ShowCollatedItems(sTEMPOrdnos, myDG)
            If myDG Is dgColComSuppItems Then
                myLV = lviewComSummary
                myBtn = btnGenerateCommercial
            Else
                myLV = lviewRetSummary
                myBtn = btnGenerateRetail
            End If
            ShowCollatedSummary(sTEMPOrdnos, myLV, myBtn)
            rs.Close()
            ' Closing myForm ends the ShowDialog call in ShowColSupps.
            myForm.Close()
        Else
            ' Without a pick nothing is changed and the dialog stays open.
            cMsgBoxOK("Ok", "If you want to Use a Different Supplier for the Item then you must Select one from the List.", "No Supplier Selected", False, False)
        End If
    End Sub

    Private Sub chkDD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDD.CheckedChanged
        ChkChanged(sender)
    End Sub

    Private Sub tcCollated_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If tcCollated.SelectedTab Is tpCommercial Then
        End If
        If tcCollated.SelectedTab Is tpRetail Then
        End If
    End Sub

    Private Sub tcCollated_TabIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dgContComItems_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub dgContComItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Select the clicked row.
            Try
                dgContComItems.Rows(dgContComItems.HitTest(e.X, e.Y).RowIndex).Selected = True
            Catch ex As Exception
            End Try

        End If
    End Sub

    Private Sub txtOrderLevels_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOrderLevels.TextChanged

    End Sub

    Private Sub dgContRetItems_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub dgContRetItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Select the clicked row.
            Try
                dgContRetItems.Rows(dgContRetItems.HitTest(e.X, e.Y).RowIndex).Selected = True
            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' The caption follows the number of checked items: 0 gives "No Items to Buy", 1 gives the
    ''' singular text, and 3 gives "Create 3 P.O.'s for the Suppliers". The three tests cannot
    ''' overlap, so exactly one sets the text.
    ''' </summary>
    Private Sub lvContComSummary_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        If lvContComSummary.CheckedItems.Count < 1 Then
            btnContGenerateCom.Text = "No Items to Buy"
        End If
        If lvContComSummary.CheckedItems.Count = 1 Then
            btnContGenerateCom.Text = "Create 1 P.O. for the Supplier"
        End If
        If lvContComSummary.CheckedItems.Count > 1 Then
            btnContGenerateCom.Text = "Create " & lvContComSummary.CheckedItems.Count.ToString & " P.O.'s for the Suppliers"
        End If
    End Sub

    Private Sub lvContComSummary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Same caption rule for the retail continuous summary and its generate button.
    ''' </summary>
    Private Sub lvContRetSummary_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)
        If lvContRetSummary.CheckedItems.Count < 1 Then
            btnContGenerateRet.Text = "No Items to Buy"
        End If
        If lvContRetSummary.CheckedItems.Count = 1 Then
            btnContGenerateRet.Text = "Create 1 P.O. for the Supplier"
        End If
        If lvContRetSummary.CheckedItems.Count > 1 Then
            btnContGenerateRet.Text = "Create " & lvContRetSummary.CheckedItems.Count.ToString & " P.O.'s for the Suppliers"
        End If
    End Sub

    Private Sub lvContRetSummary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The delivery-date picker can be used only while its checkbox is ticked; ChkChanged then runs
    ''' with the checkbox as sender.
    ''' </summary>
    Private Sub chkContComDelDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        dtpContComDelDate.Enabled = chkContComDelDate.Checked
        ChkChanged(sender)
    End Sub

    Private Sub chkContRetDelDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        dtpContRetDelDate.Enabled = chkContRetDelDate.Checked
        ChkChanged(sender)
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' As with the collated menu, SourceControl is the grid that was right-clicked, and its
        ' selected row drives the dialog.
        ShowContSupps(cmsContItems.SourceControl)
    End Sub

    ''' <summary>
    ''' Does the same work as ShowColSupps with the same shared dialog, query and list layout, but
    ''' tests the grid against dgContComItems and shows only btnUseCont.
    ''' </summary>
    Private Sub ShowContSupps(ByVal myDG As DataGridView)
        If Not bFormAdded Then
            myForm.BackColor = Color.White
            myForm.StartPosition = FormStartPosition.CenterScreen
            myForm.ShowInTaskbar = False

            myForm.FormBorderStyle = FormBorderStyle.FixedDialog
            myForm.ControlBox = False
            myForm.Width = pMoreSupps.Width + 10
            myForm.Height = pMoreSupps.Height + 5
            myForm.Controls.Add(pMoreSupps)
            pMoreSupps.Dock = DockStyle.Fill
            pMoreSupps.Visible = True
            bFormAdded = True
        End If
        Dim sMoreSQL As String = ""
        Dim rsMore As New ADODB.Recordset
        Dim sTEMPOrdnos As String = ""

        ' The continuous grids draw on the same sCollatedComOrders and sCollatedRetOrders lists as
        ' the collated grids.
        If myDG Is dgContComItems Then
            sTEMPOrdnos = sCollatedComOrders
        Else
            sTEMPOrdnos = sCollatedRetOrders
        End If


        sMoreSQL = "SELECT DISTINCT s3SUPPLIERS.sCODE, s3SUPPLIERS.sCOMPANYNAME, s3POCOLLATION.SUPPCODE, s3POCOLLATION.SUPPDESC, "
        sMoreSQL = sMoreSQL & "s3POCOLLATION.PRICE, s3POCOLLATION.LEADTIME, s3POCOLLATION.SUPPID, "
        sMoreSQL = sMoreSQL & "s3POCOLLATION.BOMID, s3POCOLLATION.RANGECOSTID "
        sMoreSQL = sMoreSQL & "FROM s3POCOLLATION LEFT OUTER JOIN "
        sMoreSQL = sMoreSQL & "s3SUPPLIERS ON s3POCOLLATION.SUPPID = s3SUPPLIERS.SYSID "
        sMoreSQL = sMoreSQL & "WHERE (s3POCOLLATION.ORDNO IN (" & sTEMPOrdnos & ")) AND "
        ' Cells 15, 17 and 18 of the continuous grid are read as SUPPID, BOMID and RANGECOSTID, so
        ' its columns must sit at the same positions as the collated grid's.
        sMoreSQL = sMoreSQL & "(s3POCOLLATION.SUPPID <> " & myDG.SelectedRows(0).Cells(15).Value.ToString & ") AND "
        sMoreSQL = sMoreSQL & "(s3POCOLLATION.BOMID = " & myDG.SelectedRows(0).Cells(17).Value.ToString & ") AND "
        sMoreSQL = sMoreSQL & "(s3POCOLLATION.RANGECOSTID = " & myDG.SelectedRows(0).Cells(18).Value.ToString & ") "
        sMoreSQL = sMoreSQL & "ORDER BY s3SUPPLIERS.sCODE"

        rsMore.Open(sMoreSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try

        ' The list is cleared first so entries from an earlier opening of the shared dialog do not
        ' remain; subitem positions match ShowColSupps.
        lvMoreSupps.Items.Clear()

        If rsMore.RecordCount > 0 Then
            rsMore.MoveFirst()
            Do While Not rsMore.EOF
                Dim myVWitem As New ListViewItem
                myVWitem.SubItems(0).Text = rsMore.Fields("sCODE").Value.ToString
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(1).Text = rsMore.Fields("sCOMPANYNAME").Value.ToString
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(2).Text = rsMore.Fields("SUPPCODE").Value
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(3).Text = rsMore.Fields("SUPPDESC").Value.ToString
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(4).Text = rsMore.Fields("PRICE").Value
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(5).Text = rsMore.Fields("LEADTIME").Value.ToString
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(6).Text = ""
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(7).Text = rsMore.Fields("SUPPID").Value
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(8).Text = ""
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(9).Text = rsMore.Fields("BOMID").Value
                myVWitem.SubItems.Add("")
                myVWitem.SubItems(10).Text = rsMore.Fields("RANGECOSTID").Value
                lvMoreSupps.Items.Add(myVWitem)
                rsMore.MoveNext()
            Loop
        End If
        Finally
            rsMore.Close()
        End Try
        ' Only btnUseCont is left visible, so the pick in the shared dialog goes to its handler.
        btnUseColl.Visible = False
        btnUseCont.Visible = True
        btnUse.Visible = False
        myForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same gate as cmsCollatedItems_Opening for the continuous grids: the menu is disabled with no
    ''' selected row, ToolStripMenuItem6 needs column 14 "Y" and column 12 not "Y", and errors from
    ''' the late-bound calls are swallowed.
    ''' </summary>
    Private Sub cmsContItems_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsContItems.Opening
        Try
            If Not sender.sourcecontrol.SelectedRows.Count = 0 Then
                cmsContItems.Enabled = True
                If sender.sourcecontrol.SelectedRows(0).Cells(14).Value = "Y" And sender.sourcecontrol.SelectedRows(0).Cells(12).Value <> "Y" Then
                    ToolStripMenuItem6.Enabled = True
                Else
                    ToolStripMenuItem6.Enabled = False
                End If
            Else
                cmsContItems.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
