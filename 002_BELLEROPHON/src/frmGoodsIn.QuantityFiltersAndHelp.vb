' Drives the goods-in form's quantity entry, reason lookup, label printing, bulk receiving and
' hover help. Typing in tbQTYREC is filtered to numeric input, and whenever received plus
' previously received falls short of the ordered quantity, the reason combo and its label appear;
' their lists are loaded from s3DISPATCHNOTEREASONS on first drop-down. "Receive All" walks every
' row of lvUpdate, writes each purchase order line as fully received, prints labels and updates
' stock, then refreshes the list once at the end. The line being handled is passed to PrintLabel
' and the update helpers through GBpoLineID, so it is set before each call. On load, every
' control, nested ones included, gets DoHelp attached to MouseHover.
Partial Public Class frmGoodsIn
    Inherits System.Windows.Forms.Form

    Private Sub tbQTYREC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbQTYREC.KeyPress

        'make sure the keypress is a number
        If Char.IsNumber(e.KeyChar) = False Then
            ' Besides digits (Char.IsNumber, which also accepts other Unicode numerals), only
            ' backspace (8), full stop (46) and minus (45) get through; the string-to-number
            ' comparisons rely on VB's implicit conversion.
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 And Asc(e.KeyChar).ToString <> 45 Then
                e.Handled = True
                Exit Sub
            End If

            ' A second '.' or a second '-' is blocked anywhere in the text, but the minus is not
            ' tied to the first position.
            If Asc(e.KeyChar).ToString = 46 Or Asc(e.KeyChar).ToString = 45 Then
                '     Don't allow two full stops.
                Dim nPosition As Short = InStr(1, tbQTYREC.Text, ".")
                Dim nPosition1 As Short = InStr(1, tbQTYREC.Text, "-")
                If nPosition >= 1 And Asc(e.KeyChar).ToString = 46 Then
                    e.Handled = True
                End If

                If nPosition1 >= 1 And Asc(e.KeyChar).ToString = 45 Then
                    e.Handled = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Val takes the leading numeric part, and assigning to Integer rounds it. Example: ordered 10,
    ''' previously received 3, typed 5 gives 8 &lt; 10, so a reason is asked for; typing 7 gives 10
    ''' and hides it.
    ''' </summary>
    Private Sub tbQTYREC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbQTYREC.TextChanged

        Try
            Dim pQty As Integer, pRecd As Integer, pPrevRecd As Integer
            pQty = Val(tbQTY.Text)
            pRecd = Val(tbQTYREC.Text)
            pPrevRecd = Val(tbPrev.Text)
            If pRecd + pPrevRecd < pQty Then
                cbReason.Visible = True
                lbReason.Visible = True
            Else : cbReason.Visible = False
                lbReason.Visible = False
            End If
        Catch ex As Exception
            cbReason.Visible = False
            lbReason.Visible = False
        End Try
    End Sub


    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        ' Only checked rows print, one label each, with the line ID taken from column 5.
        For Each myListItem As ListViewItem In lvUpdate.CheckedItems
            GBpoLineID = myListItem.SubItems(5).Text
            'populate label
            PrintLabel()
        Next
    End Sub

    Private Sub btClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClear.Click
        tbSup.Text = ""
        tbDispatch.Text = ""
        tbRecBy.Text = ""
        tbRecbySYSID.Text = ""
        tbRelPo.Text = ""
        tbTime.Text = ""
        tbSUPSYSID.Text = ""
        tbDISPNOTESYSID.Text = ""
        ' Required header fields go back to light gray, their empty-state colour.
        tbRelPo.BackColor = Color.LightGray
        tbRecBy.BackColor = Color.LightGray
        tbSup.BackColor = Color.LightGray
        lviewItems.Items.Clear()
    End Sub

    Private Sub cbReason_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReason.DropDown, cbREASONSSYSID.DropDown
        ' The lists load only once, while cbReason is still empty; both combos' drop-downs come
        ' here, so opening either fills both.
        If cbReason.Items.Count < 1 Then
            Dim pSQL As String = "SELECT * from s3DISPATCHNOTEREASONS"

            Dim pRs As New ADODB.Recordset
            pRs.ActiveConnection = myDad.myConnection
            Dim q As Integer
            Try
                pRs.Open(pSQL)
                ' On an empty table MoveFirst raises, the Catch silently leaves both lists empty,
                ' and the next drop-down tries again.
                pRs.MoveFirst()
                While pRs.EOF = False
                    ' Descriptions and codes are added in the same order, so an index in cbReason
                    ' matches the same index in cbREASONSSYSID.
                    q = cbReason.Items.Add(pRs.Fields("dDESCRIPTION").Value)
                    q.ToString()
                    q = cbREASONSSYSID.Items.Add(pRs.Fields("dCODE").Value)
                    q.ToString()
                    pRs.MoveNext()
                End While
                pRs.Close()
            Catch ex As System.Exception

            Finally
                ' Closes the recordset when an error skipped the Close inside the Try.
                If pRs.State = ADODB.ObjectStateEnum.adStateOpen Then
                    pRs.Close()
                End If
            End Try
        End If
    End Sub

    Private Sub cbReason_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReason.SelectedIndexChanged

    End Sub

    Private Sub tbReq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReq.TextChanged

    End Sub

    Private Sub tbQTY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbQTY.TextChanged

    End Sub

    Private Sub tbPrev_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrev.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim printOption As Boolean = False
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure", "Receive All", False, False) = 1 Then

            If s3GBCode.cMsgBox("Yes", "No", "Print Labels?", "Print Labels", False, False) = 1 Then
                printOption = True
            End If

            ' Every row is received, checked or not. Columns: 1 supplier code, 2 description, 3
            ' ordered, 4 previously received, 5 line ID.
            Dim myListItem As New ListViewItem
            For Each myListItem In lvUpdate.Items
                Dim totQty As Double = 0
                Dim prevRec As Double = 0
                Dim pReceive As Double = 0
                Dim pLabelStock As String
                Dim pLineID As String
                pLabelStock = myListItem.SubItems(1).Text
                pLineID = myListItem.SubItems(5).Text
                ' CType throws on non-numeric text, and nothing here catches it, so the loop stops
                ' at that row.
                totQty = CType(myListItem.SubItems(3).Text, Double)
                prevRec = CType(myListItem.SubItems(4).Text, Double)
                ' Outstanding amount, e.g. ordered 10 and previously received 4 gives 6.
                pReceive = totQty - prevRec
                tbSupCode.Text = myListItem.SubItems(1).Text
                tbDesc.Text = myListItem.SubItems(2).Text
                tbLINEID.Text = myListItem.SubItems(5).Text
                tbQTY.Text = myListItem.SubItems(3).Text
                tbPrev.Text = myListItem.SubItems(4).Text
                ' Mirrors the row into the detail boxes; tbReq shows the outstanding amount.
                tbReq.Text = Val(tbQTY.Text) - Val(tbPrev.Text)


                Dim mucUpdate As New OleDb.OleDbCommand
                GBpoLineID = pLineID
                mucUpdate.Connection = myDad.myOleConnection
                ' Adds the outstanding amount to the stored pQTYREC. The later status update then
                ' sets pQTYREC to the absolute total (4 + 6 = 10 in the example).
                mucUpdate.CommandText = "UPDATE s3POLINE set pQTYREC=pQTYREC+ ? WHERE SYSID=?"
                mucUpdate.Parameters.AddWithValue("@pReceive", pReceive)
                mucUpdate.Parameters.AddWithValue("@pLineID", pLineID)
                mucUpdate.ExecuteScalar()
                'so now we can print our label
                If printOption = True Then


                    Dim pstocktype As Integer
                    pstocktype = GetStockType(GBpoLineID)
                    ' Stock type 25 gets one label per line; other types get one per unit
                    ' received.
                    If pstocktype = 25 Then
                        PrintLabel()
                    Else
                        Dim x As Short
                        ' The Double limit is converted to Short, so 6 prints six labels, 2.5
                        ' rounds to 2, and 0 or less prints none.
                        For x = 1 To pReceive
                            PrintLabel()
                        Next
                    End If


                End If
                Dim pstatus As String = "REC"

                'if we get this far then update the s3POLINE
                Dim mucStatus As New OleDb.OleDbCommand
                mucStatus.Connection = myDad.myOleConnection
                ' Marks the line "REC" with pQTYREC set to the ordered total, after labels are
                ' printed.
                mucStatus.CommandText = "UPDATE s3POLINE SET pQTYREC=?, pSTATUS=? WHERE SYSID=?"
                mucStatus.Parameters.AddWithValue("@pQtyRec", Val(prevRec) + pReceive)
                mucStatus.Parameters.AddWithValue("@pStatus", pstatus)
                mucStatus.Parameters.AddWithValue("@pLineID", GBpoLineID)
                mucStatus.ExecuteNonQuery()
                UpdateStock(GBpoLineID, pReceive)
                UpdateUserMod(GBpoLineID)

                ' Runs for every row inside the loop, whereas updateLineList runs only once after
                ' it.
                UpdatePurchaseOrders()


            Next
            updateLineList()

        End If

    End Sub
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sourceControl As String

        Try
            ' The late-bound Text read falls back to "Help" for a control without that property or
            ' with empty text.
            sourceControl = sender.text
        Catch
            sourceControl = "Help"
        End Try

        If sourceControl = "" Then sourceControl = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, Me.myDad, sourceControl, Nothing)

    End Sub
    ''' <summary>
    ''' Attaches DoHelp to containers as well as their children; calling this a second time would
    ''' add duplicate handlers and fire help twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)

        Dim ThisControl As Control
        For Each ThisControl In ParentCont.Controls
            If ThisControl.Controls.Count > 0 Then
                'iterate again
                ItterateControls(ThisControl)
            End If
            Try
                AddHandler ThisControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next ThisControl
    End Sub
    Private Sub txtFindPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindPO.KeyDown
        ' Return in the search box runs the same refresh as the button.
        If e.KeyData = Keys.Return Then
            btnRefresh.PerformClick()
        End If
    End Sub

    Private Sub txtFindPO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindPO.TextChanged

    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnRefresh.PerformClick()
        End If
    End Sub
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' Keeps From no later than To. Setting the other picker fires its ValueChanged, but its
        ' condition is then false, so the two never loop.
        If Me.dtpTo.Value < Me.dtpFrom.Value Then
            Me.dtpFrom.Value = Me.dtpTo.Value
        End If
    End Sub
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        If Me.dtpFrom.Value > Me.dtpTo.Value Then
            Me.dtpTo.Value = Me.dtpFrom.Value
        End If
    End Sub
    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnRefresh.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Toggling the outstanding filter reloads the list at once.
    ''' </summary>
    Private Sub chOutstanding_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chOutstanding.CheckedChanged
        Me.updateLineList()
    End Sub
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
