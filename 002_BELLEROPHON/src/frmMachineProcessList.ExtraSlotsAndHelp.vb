' Handles bulk actions on the order, cut-list and missing-parts grids, and builds the extra
' cut-plan slot rows. The bulk deletes loop over grid rows and run one parameterised DELETE per
' row on the shared OleDb connection held by myDad, then refresh the affected grids. Extra slots
' are stored per day in agCUTPLANEXTRASLOTS. LoadExtraSlots hands each stored slot to
' AddExtraSlots, which otherwise numbers a new slot through GetSlotNum. AddExtraSlots places its
' controls at the form-level myY, moves myY down, and records the new text boxes in arrACT and
' arrM2. On load, every control gets a hover handler that opens help for that control.
Imports System.Data.OleDb
Partial Public Class frmMachineProcessList
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Pairs a control name (OBJNAME) with a column value and a running total; AddExtraSlots fills
    ''' OBJNAME and TOT in the same way on arrACT and arrM2 entries.
    ''' </summary>
    Private Structure ACT
        Friend OBJNAME As String
        Friend COL As Long
        Friend TOT As Integer
    End Structure
    Private Sub btchkedtobin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btchkedtobin.Click
        ' The delete runs only when cMsgBox returns 1, the value this code treats as the first
        ' ("Yes") button.
        If cMsgBox("Yes", "No", "Are you sure this is a distructive change", "Bin selected list", True, False) = 1 Then
            Dim s3Command As New OleDb.OleDbCommand
            Dim s3SQLq As String
            s3Command.Connection = myDad.myOleConnection
            ' Every row in the cut-list grid is deleted, not only ticked rows, but only for the
            ' orders the list was drawn from (as Send to Saw). A failed delete is swallowed so the
            ' remaining rows are still processed.
            For x As Long = 0 To GVcutlist.RowCount - 1
                ' OleDb parameters are positional, so the AddWithValue order must match the ?
                ' placeholders: COLORID first, then PARTID, then the list's order filter.
                s3SQLq = "DELETE FROM s3ORDERBOM WHERE COLORID=? AND PARTID=?" & ListedOrders()
                s3Command.CommandText = s3SQLq
                ' The one command object is reused for every row, so its parameters must be
                ' cleared first; otherwise each pass would pile new values after the old ones and
                ' the positional ? binding would pick up stale values.
                s3Command.Parameters.Clear()
                s3Command.Parameters.AddWithValue("COLORID", GVcutlist.GetRowCellValue(x, "COLORID"))
                s3Command.Parameters.AddWithValue("PARTID", GVcutlist.GetRowCellValue(x, "PARTID"))
                AddListedOrders(s3Command)
                Try
                    s3Command.ExecuteScalar()
                Catch ex As Exception

                End Try
            Next
            ' Both lists are reloaded after the loop, so they reflect the rows that were actually
            ' deleted.
            RefreshList()
            RefreshCutList()
        End If
    End Sub

    Private Sub frmMachineProcessList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize


    End Sub
    Private Sub LabelControl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Shared MouseHover handler. sender is typed Object, so .text and .Name are late-bound; a
    ''' control without a Text property throws and falls back to "Help", as does empty text.
    ''' ShowHelp gets the form name and the hovered control's name.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim strHelp As String
        Try
            strHelp = sender.text
        Catch ex As Exception
            strHelp = "Help"
        End Try
        If strHelp = "" Then strHelp = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, strHelp, Nothing)
    End Sub


    ''' <summary>
    ''' Walks the control tree depth first, visiting a container's children before hooking the
    ''' container itself, so every control at every depth gets DoHelp. Each call adds another
    ''' handler, so calling it twice on the same tree would fire DoHelp twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each ctl As Control In ParentCont.Controls
            Dim t As Boolean = ctl.Controls.Count > 0
            If t Then
                ItterateControls(ctl)
            End If
            Try
                AddHandler ctl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub


    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once at load, so controls added later (such as AddExtraSlots rows) get no hover
        ' help.
        ItterateControls(Me)
    End Sub


    Private Sub XtraTabPage1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XtraTabPage1.Paint

    End Sub

    Private Sub btnExplodeOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExplodeOrders.Click

        ' Timer1 and the button are switched off while orders explode, so neither a timer tick nor
        ' a second click can start work midway; every exit path switches them back on.
        Timer1.Enabled = False
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        btnExplodeOrders.Enabled = False
        Dim BOMselstr As String = ""
        Dim myQ As New OleDb.OleDbCommand
        Dim doneOrders As New System.Collections.Generic.HashSet(Of String)
        pb1.EditValue = 0
        ' The progress bar counts selected rows only, matching the one increment per selected row
        ' in the loop below.
        pb1.Properties.Maximum = GVorders.SelectedRowsCount
        myQ.Connection = myDad.myOleConnection
        If GVorders.RowCount = 0 Then
            cMsgBoxOK("OK", "No orders to explode", "Explode", False, True)
            Windows.Forms.Cursor.Current = Cursors.Default
            Timer1.Enabled = True
            btnExplodeOrders.Enabled = True
            Exit Sub
        End If
        For i As Long = 0 To GVorders.RowCount - 1
            If GVorders.IsRowSelected(i) Then
                ExplodeOrder(i)
                ' HashSet.Add returns False for an order number already seen, so CheckMultiOrder
                ' runs once per distinct order. For example, if selected rows 0 and 3 both hold
                ' order A100, both rows are exploded but A100 is checked once.
                If doneOrders.Add(GVorders.GetRowCellValue(i, "Order No").ToString) Then CheckMultiOrder(GVorders.GetRowCellValue(i, "Order No").ToString)
                Try
                    pb1.EditValue += 1
                Catch ex As Exception

                End Try
            End If
        Next
        Windows.Forms.Cursor.Current = Cursors.Default
        Timer1.Enabled = True
        btnExplodeOrders.Enabled = True
        cMsgBoxOK("OK", "Complete", "Explode", False, True)
        ' The customer list is kept as it is while cbhold is ticked; the refresh button's handler
        ' still runs afterwards.
        If cbhold.Checked = False Then
            RefreshCustList()
        End If
        btrefresh.PerformClick()



    End Sub


    Private Sub btnDelMiss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelMiss.Click
        Dim emptyTick As Boolean = False
        ' First pass only finds whether any row is ticked, so the confirmation is shown only when
        ' there is something to delete.
        For x As Int16 = 0 To GVmissing.RowCount - 1
            If GVmissing.GetRowCellValue(x, "CHECK") = True Then
                emptyTick = True
                Exit For
            End If
        Next
        If emptyTick = True Then
            If cMsgBox("Yes", "No", "Warning: This operation cannot be un-done. Are you sure you want to Delete the Ticked Missing Parts?", "Please Confirm", False, False) = 1 Then
                Dim s3Command As New OleDb.OleDbCommand
                Dim s3SQLq As String = ""
                s3Command.Connection = myDad.myOleConnection

                For i As Long = 0 To GVmissing.RowCount - 1
                    If GVmissing.GetRowCellValue(i, "CHECK") = True Then
                        ' The delete matches on COLORID and PARTID alone, so it removes every
                        ' s3ORDERMISSING row with that pair, whatever order it came from.
                        s3SQLq = "DELETE FROM s3ORDERMISSING WHERE COLORID=? AND PARTID=?"
                        s3Command.CommandText = s3SQLq
                        s3Command.Parameters.Clear()
                        s3Command.Parameters.AddWithValue("COLORID", GVmissing.GetRowCellValue(i, "COLORID"))
                        s3Command.Parameters.AddWithValue("PARTID", GVmissing.GetRowCellValue(i, "PARTID"))
                        Try
                            s3Command.ExecuteScalar()
                        Catch ex As Exception
                            ' A failed row shows its own message and the loop goes on, so several
                            ' failures give several messages.
                            cMsgBoxOK("Ok", "Error Deleting the Ticked Items.", "Error", False, False)
                        End Try
                    End If
                Next
                RefreshMissingList()
            End If
        Else
            cMsgBoxOK("Ok", "There are no Items Ticked for Deletion.", "No Items Ticked", False, False)
        End If


    End Sub

    Private Sub GCorders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GCorders.Click

    End Sub

    Private Sub GCorders_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GCorders.MouseClick
        ' The popup appears only when a row is focused, at the cursor's screen position.
        If GVorders.FocusedRowHandle >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim point As New System.Drawing.Point(Windows.Forms.Cursor.Position.X, Windows.Forms.Cursor.Position.Y)
                PopupMenu1.ShowPopup(Me.BarManager1, point)
            End If
        End If
    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        GVorders.SelectAll()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        GVorders.ClearSelection()
    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Dim i As Int16 = 0
        ' Inverts the selection row by row: selected rows become unselected and the rest become
        ' selected.
        For i = 0 To GVorders.RowCount - 1
            If GVorders.IsRowSelected(i) = True Then
                GVorders.UnselectRow(i)
            Else
                GVorders.SelectRow(i)
            End If
        Next
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Dim total As Integer = 0
        Try
            Dim fieldname As String = GVorders.Columns(0).ColumnEditName
            For i As Long = 0 To GVorders.RowCount - 1
                If GVorders.IsRowSelected(i) Then
                    ' The sum always reads the " UNITS" column (note the leading space), while the
                    ' message label takes the focused column's caption. Any exception, such as a
                    ' null cell, ends the whole action with no message.
                    total += GVorders.GetRowCellValue(i, " UNITS")
                End If
            Next
            cMsgBoxOK("OK", "Total " & GVorders.FocusedColumn.Caption & " = " & total.ToString, "Information", False, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PopupMenu1_BeforePopup(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PopupMenu1.BeforePopup
        Try
            If GVorders.RowCount > 0 Then

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Groupcombo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Groupcombo2.SelectedIndexChanged


    End Sub


    ''' <summary>
    ''' Recreates the saved extra slots for one day. Rows come back ordered by iSLOT, so the
    ''' controls stack top to bottom in slot order. bExtraSlots ends True only if at least one row
    ''' exists.
    ''' </summary>
    Private Sub LoadExtraSlots(ByVal iDay As Int16)
        'get all extra left slots
        Dim ExSlots As String = ""
        Dim myData As New ADODB.Recordset
        Dim DayNum As Int16 = 0
        Dim thisPanel As DevExpress.XtraEditors.PanelControl = pExtraCols
        Dim DayStr As String = ""
        bExtraSlots = False
        ExSlots = "SELECT * FROM agCUTPLANEXTRASLOTS WHERE iDAY=" & iDay.ToString & " ORDER BY iSLOT"
        myData.Open(ExSlots, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified, -1)
        If myData.RecordCount > 0 Then
            bExtraSlots = True
            myData.MoveFirst()
            Do Until myData.EOF
                DayNum = myData.Fields("iDAY").Value
                ' Day numbers 1 to 7 map to Mon to Sun; any other value leaves DayStr as it was.
                ' For example, iDAY=3 gives case 2, "Wed", and slot 8 then yields controls named
                ' lbWed8, tbWed8Perc, tbWed8Act, tbWed8M2 and cbWed8.
                Select Case DayNum - 1
                    Case 0
                        DayStr = "Mon"
                    Case 1
                        DayStr = "Tue"
                    Case 2
                        DayStr = "Wed"
                    Case 3
                        DayStr = "Thu"
                    Case 4
                        DayStr = "Fri"
                    Case 5
                        DayStr = "Sat"
                    Case 6
                        DayStr = "Sun"
                End Select
                ' bLoad is True here, so the stored iSLOT is used instead of a newly numbered one.
                AddExtraSlots(myData.Fields("iDAY").Value, thisPanel, DayStr, True, myData.Fields("iSLOT").Value)
                myData.MoveNext()
            Loop
        End If
        myData.Close()
    End Sub
    ''' <summary>
    ''' Returns the next free extra slot for a day: the highest stored iSLOT plus one. A 0 result
    ''' counts as 6, so the first extra slot is 7. For example, a stored max of 9 gives 10. If
    ''' ExecuteScalar throws, 0 is returned.
    ''' </summary>
    Private Function GetSlotNum(ByVal iDay As Int16) As Int16
        'get max slot for day
        Dim iSlot As Int16 = 0
        Dim myCommand As OleDbCommand
        Dim myStr As String = ""
        myCommand = New OleDbCommand
        myStr = "SELECT TOP 1 iSLOT FROM agCUTPLANEXTRASLOTS WHERE iDAY=" & iDay.ToString & " ORDER BY iSLOT DESC"
        myCommand.CommandText = myStr
        myCommand.Connection = myDad.myOleConnection

        Try
            iSlot = FixNullInt(myCommand.ExecuteScalar)
            If iSlot = 0 Then
                iSlot = 6
            End If
            iSlot += 1
        Catch ex As Exception

        End Try
        Return iSlot
    End Function
    ''' <summary>
    ''' Builds one slot row of five controls: label, percent, actual, M2 and a "Use" checkbox. Their
    ''' columns and widths copy the first Monday row controls (tbmon1, tbmon1perc, tbGT1, tbcv1,
    ''' cbi1). Their names follow prefix + day + slot number.
    ''' </summary>
    Private Sub AddExtraSlots(ByVal iDay As Int16, ByVal myPanel As DevExpress.XtraEditors.PanelControl, ByVal myDay As String, ByVal bLoad As Boolean, ByVal iLoadSlotNum As Int16)
        Dim lb1 As New DevExpress.XtraEditors.LabelControl
        Dim iLeft As Integer = 0, iLeft2 As Integer = 0, iLeft3 As Integer = 0, iLeft4 As Integer = 0, iLeft5 As Integer = 0
        Dim myCB As DevExpress.XtraEditors.CheckEdit
        Dim tb1 As New DevExpress.XtraEditors.TextEdit
        Dim TB2 As New DevExpress.XtraEditors.TextEdit
        Dim tb3 As New DevExpress.XtraEditors.TextEdit
        Dim islotnum As Int16 = 0
        myCB = New DevExpress.XtraEditors.CheckEdit
        'Set the position for the new control.
        If bLoad = False Then
            islotnum = GetSlotNum(iDay)
        Else
            islotnum = iLoadSlotNum
        End If
        iLeft = tbmon1.Left
        iLeft2 = tbmon1perc.Left
        iLeft3 = tbGT1.Left
        ileft4 = tbcv1.Left
        ileft5 = cbi1.Left


        lb1.Name = "lb" & myDay & islotnum.ToString
        lb1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        lb1.Width = tbmon1.Width
        lb1.Height = tbmon1.Height
        lb1.ForeColor = Color.White
        lb1.BackColor = Color.Black
        lb1.Text = "Empty"
        lb1.Tag = "1"
        lb1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        lb1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        lb1.Left = iLeft
        lb1.Top = myY


        tb1.Name = "tb" & myDay & islotnum.ToString & "Perc"
        tb1.Width = tbmon1perc.Width
        tb1.Text = "0"
        tb1.Tag = "2"
        tb1.Left = iLeft2
        tb1.Top = myY
        tb1.Properties.ReadOnly = True
        tb2.Name = "tb" & myDay & islotnum.ToString & "Act"
        tb2.Tag = ""
        tb2.Width = tbGT1.Width
        tb2.Text = "0"
        tb2.Properties.ReadOnly = True
        tb2.Left = iLeft3
        tb2.Top = myY

        tb3.Name = "tb" & myDay & islotnum.ToString & "M2"
        tb3.Font = tbcv1.Font
        tb3.Tag = ""
        tb3.Width = tbcv1.Width
        tb3.Text = "0"
        tb3.Properties.ReadOnly = True
        tb3.Left = ileft4
        tb3.Top = myY

        myCB.Name = "cb" & myDay & islotnum.ToString
        ' The checkbox's Tag holds its label's name, linking the two. The checkbox starts
        ' disabled.
        myCB.Tag = "lb" & myDay & islotnum.ToString
        myCB.Enabled = False
        myCB.Width = cbi1.Width
        myCB.Text = "Use"
        myCB.Left = ileft5
        myCB.Top = myY

        AddHandler myCB.CheckedChanged, AddressOf CheckBoxExtraSlots_CheckedChanged

        myPanel.Controls.Add(lb1)
        myPanel.Controls.Add(tb1)
        myPanel.Controls.Add(tb2)
        myPanel.Controls.Add(tb3)
        myPanel.Controls.Add(myCB)

        'go into array
        If islotnum >= 7 Then
            If arrACT Is Nothing OrElse islotnum > UBound(arrACT) Then ReDim Preserve arrACT(islotnum)
            If arrM2 Is Nothing OrElse islotnum > UBound(arrM2) Then ReDim Preserve arrM2(islotnum)
            arrACT(islotnum).OBJNAME = tb2.Name
            arrACT(islotnum).TOT = 0
            arrM2(islotnum).OBJNAME = tb3.Name
            arrM2(islotnum).TOT = 0
        End If

        'increment y
        myY += 24
    End Sub


    Private Sub CheckBoxExtraSlots_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' While loadin is True, ticking a slot does not reload the cut list, so setting checkboxes
        ' during a load avoids one reload per box.
        If loadin = False Then
            RefreshCutList()
        End If
    End Sub
End Class
