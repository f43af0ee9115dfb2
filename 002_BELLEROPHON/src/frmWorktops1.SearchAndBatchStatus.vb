' Handles the worktop batch and offcut screen. Marking a batch as done deletes an offcut when the
' batch is one, then flags each piece row in the batch and order tables and closes the batch
' panel. Colour and worktop lookups fill tbSYSCOL and tbSYSCODE, which adding an offcut requires.
' A tab lists the open batches; double-clicking one sets tbBatchNo and loads it for marking. A
' sales-order lookup fills a status panel, and every control gets a hover handler that shows help.
Imports System.Data.OleDb

Partial Public Class frmWorktops1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Groups two Long values and a Double length into one value.
    ''' </summary>
    Private Structure myBox
        Dim myCol As Long
        Dim myProd As Long
        Dim myLen As Double
    End Structure

    ''' <summary>
    ''' Works on the list held in myGlobalBox and writes straight to the database through myDad's
    ''' OLE DB connection, with no transaction, so updates made before a failure stay in place.
    ''' </summary>
    Private Sub MarkAsDoneToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarkAsDoneToolStripMenuItem1.Click
        ' definition of local variableds
        Dim i As Int16
        Dim cCommand As OleDbCommand
        Dim cSQL As String
        Dim k As Int16
        Dim cDel As Boolean = False
        Dim tmp As String
        ' Or evaluates both sides, which is harmless here because the second test does not touch
        ' myGlobalBox.
        If myGlobalBox Is Nothing Or tbBatchNo.Text = "" Then
            s3GBCode.cMsgBoxOK("OK", "Make sure a vaild batch is selected", "Error on print", True, True)
            Exit Sub
        End If
        ' The parent of the list must contain a control named LL, because element 0 of the Find
        ' result is read. Only an LL text starting with "Offcut" leads to a delete.
        If Microsoft.VisualBasic.Mid$(myGlobalBox.Parent.Controls.Find("LL", True)(0).Text, 1, 6) = "Offcut" Then
            ' deleting offcuts
            For i = 0 To myGlobalBox.Items.Count - 1
                tmp = myGlobalBox.Items(i)
                If Microsoft.VisualBasic.Mid$(tmp, 1, 7) = "Off Cut" Then
                    ' delete it
                    Try
                        ' The offcut SYSID is read from the LL label, characters 11 to 30, with
                        ' spaces trimmed and cut at the colour name that follows it. It is not
                        ' read from the list item.
                        myItemSYSID = Trim(Microsoft.VisualBasic.Mid$(myGlobalBox.Parent.Controls.Find("LL", True)(0).Text, 11, 20))
                        myItemSYSID = StripCodeAfterSpace(myItemSYSID)
                        cCommand = New OleDbCommand
                        cSQL = "DELETE FROM s3WORKOFFCUTS WHERE SYSID=?"
                        cCommand.Connection = myDad.myOleConnection
                        cCommand.CommandText = cSQL
                        cCommand.Parameters.AddWithValue("@SYSID", myItemSYSID)
                        cCommand.ExecuteScalar()
                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error on delete", True, True)
                        Exit Sub
                    End Try

                End If
            Next
        End If
        ' Every item gets three updates, each in its own Try. A failed update shows a message and
        ' stops the rest, leaving the batch panel open.
        For i = 0 To myGlobalBox.Items.Count - 1
            ' mark top as done
            tmp = myGlobalBox.Items(i)
            ' Only piece lines carry an order detail ID after a "|".
            If InStr(tmp, "|") = 0 Then Continue For
            ' updates Worktop table
            Try
                cCommand = New OleDbCommand
                ' wDONE is stored as the text 'TRUE'. The batch list on TabPage2 counts and lists
                ' only rows where wDONE = 'False', so marked tops leave it.
                cSQL = "UPDATE s3WORKTOPBATCH SET wDONE='TRUE' WHERE wORDDET=?"
                cCommand.Connection = myDad.myOleConnection
                cCommand.CommandText = cSQL
                ' The order detail ID is the text after the first "|", up to 20 characters,
                ' trimmed. For "Top A|  1234", InStr gives 6, Mid starts at 7, and the result is
                ' "1234".
                cCommand.Parameters.AddWithValue("@wORDDET", Trim(Mid(tmp, InStr(tmp, "|") + 1, 20)))
                cCommand.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error on update", True, True)
                Exit Sub
            End Try
            ' updates order table
            Try
                cCommand = New OleDbCommand
                ' Uses the same ID taken from the item, this time matched against the order detail
                ' SYSID.
                cSQL = "UPDATE s3ORDERDETAIL SET sDRAWERSMADE='TRUE' WHERE SYSID=?"
                cCommand.Connection = myDad.myOleConnection
                cCommand.CommandText = cSQL
                cCommand.Parameters.AddWithValue("@SYSID", Trim(Mid(tmp, InStr(tmp, "|") + 1, 20)))
                cCommand.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error on update", True, True)
                Exit Sub
            End Try
            ' updates order table to packed status
            Try
                cCommand = New OleDbCommand
                ' cnstPACKED is joined into the SQL text without quotes, so its value must already
                ' be valid SQL for that column.
                cSQL = "UPDATE s3ORDERDETAIL SET sDETPROG=" & s3GBCode.cnstPACKED & " WHERE SYSID=?"
                cCommand.Connection = myDad.myOleConnection
                cCommand.CommandText = cSQL
                cCommand.Parameters.AddWithValue("@SYSID", Trim(Mid(tmp, InStr(tmp, "|") + 1, 20)))
                cCommand.ExecuteScalar()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error on update", True, True)
                Exit Sub
            End Try
        Next

        ' Only reached when every update succeeded. Disposing the list's parent removes the batch
        ' panel.
        myGlobalBox.Parent.Dispose()
    End Sub
    ''' <summary>
    ''' Splits myColumns on commas into ListView headers and opens the picker with mySQL. It copies
    ''' column 0 of the chosen row into myControl and returns an ID from that row, or 0 when nothing
    ''' is chosen. For "Colour,Code,ID", "Colour" and "Code" are added at width 40 when their commas
    ''' are reached, and "ID" at width 15 on the last character. An empty myColumns adds no headers.
    ''' </summary>
    Private Function ShowLookUp(ByVal mySQL As String, ByVal myColumns As String, ByVal myControl As Control) As Long
        Dim j As Int16
        Dim ReturnCode As Long = 0
        Dim myList As New ListView
        Dim i As Int16 = 0
        Dim tmpH As String = ""
        Cursor.Current = Cursors.WaitCursor
        For j = 1 To Len(myColumns)
            If Mid$(myColumns, j, 1) <> "," Then
                tmpH = tmpH & Mid$(myColumns, j, 1)
            Else
                myList.Columns.Add(tmpH, 40, HorizontalAlignment.Left)
                tmpH = ""
            End If
            ' The last header is added on the final character rather than at a comma. A trailing
            ' comma therefore adds a final header with an empty name.
            If j = Len(myColumns) Then myList.Columns.Add(tmpH, 15, HorizontalAlignment.Left)
        Next
        Dim myLists As ListView = s3GBCode.DbPickerNoTick("Please Select an Item", myDad.myConnection, myList, mySQL, False)

        Cursor.Current = Cursors.Default
        If myLists.SelectedItems.Count > 0 Then
            ' Both colour and worktop queries put their ID in the third column, so these controls
            ' read SubItems(2). Any other control reads the second column. CLng throws if that
            ' column is not numeric.
            If myControl.Name = "tbColor" Or myControl.Name = "tbWorktop" Then
                myControl.Text = myLists.SelectedItems(0).SubItems(0).Text
                ReturnCode = CLng(myLists.SelectedItems(0).SubItems(2).Text)
            Else
                myControl.Text = myLists.SelectedItems(0).SubItems(0).Text
                ReturnCode = CLng(myLists.SelectedItems(0).SubItems(1).Text)
            End If

        End If
        Return ReturnCode
    End Function

    Private Sub btColSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColSearch.Click
        Dim Retval As Long = 0
        If tbColor.Text = "" Then
            ' An empty box lists every colour. Otherwise the text is matched anywhere in code or
            ' name after CheckString. A result of 0 means nothing was picked and leaves tbSYSCOL
            ' unchanged.
            Retval = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS ORDER BY cCODE ASC", "Colour,Code,ID", tbColor)
            If Retval <> 0 Then tbSYSCOL.Text = Retval.ToString
        Else
            Retval = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS WHERE cCODE LIKE '%" & s3GBCode.CheckString(tbColor.Text) & "%' OR cNAME LIKE '%" & s3GBCode.CheckString(tbColor.Text) & "%' ORDER BY cCODE ASC", "Colour,Code,ID", tbColor)
            If Retval <> 0 Then tbSYSCOL.Text = Retval.ToString
        End If

    End Sub

    Private Sub btSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSearch.Click
        Dim Retval As Long = 0
        If tbWorktop.Text = "" Then
            ' Only stock whose type has sTYPECODE '14' is offered. The stock ID is returned into
            ' tbSYSCODE.
            Retval = ShowLookUp("SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE=s3STOCKTYPES.SYSID WHERE s3STOCKTYPES.sTYPECODE='14' ORDER BY sOURCODE ASC", "Code,Description,StockID", tbWorktop)
            If Retval <> 0 Then tbSYSCODE.Text = Retval.ToString
        Else
            ' The parentheses around the OR keep the type '14' filter applied to both the code
            ' match and the description match.
            Retval = ShowLookUp("SELECT sOURCODE,sSHORTDESC,sSTOCKID FROM s3STOCKDESCRIPTION INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE=s3STOCKTYPES.SYSID WHERE s3STOCKTYPES.sTYPECODE='14' AND (sOURCODE LIKE '%" & s3GBCode.CheckString(tbWorktop.Text) & "%' OR sSHORTDESC LIKE '%" & s3GBCode.CheckString(tbWorktop.Text) & "%') ORDER BY sOURCODE ASC", "Code,Description,StockID", tbWorktop)
            If Retval <> 0 Then tbSYSCODE.Text = Retval.ToString
        End If

    End Sub

    ''' <summary>
    ''' Needs a length and both IDs set by the lookups. Typing into tbColor or tbWorktop alone does
    ''' not fill tbSYSCOL or tbSYSCODE.
    ''' </summary>
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click
        If tbAddLength.Text <> "" And tbSYSCOL.Text <> "" And tbSYSCODE.Text <> "" Then
            Try
                Dim myCommand As OleDbCommand
                Dim mySQL As String
                Dim myColour As String
                Dim myCode As String
                ' CDbl throws on text such as "1.2.3", which the key filter lets through. The
                ' Catch below reports it.
                Dim myLen As Double = CDbl(tbAddLength.Text)
                Dim proceed As Boolean = True
                ' The limit is inclusive: 4.1 is accepted and 4.11 is refused.
                If myLen > 4.1 Then
                    s3GBCode.cMsgBoxOK("Ok", "You are trying to Add a Worktop Length greater than 4.1 metres. This cannot be done!", "Length Error", False, False)
                    proceed = False
                End If
                If proceed Then
                    myColour = tbSYSCOL.Text
                    myCode = tbSYSCODE.Text
                    mySQL = "INSERT INTO s3WORKOFFCUTS (SYSID,LENGTH,COLOUR,PART,USED) VALUES (?,?,?,?,'FALSE')"
                    myCommand = New OleDbCommand
                    myCommand.Connection = myDad.myOleConnection
                    myCommand.CommandText = mySQL
                    ' The new row's SYSID comes from GetNewSeed, and USED is always written as
                    ' 'FALSE'.
                    myCommand.Parameters.AddWithValue("@SYSID", s3GBCode.GetNewSeed(myDad))
                    myCommand.Parameters.AddWithValue("@LENGTH", myLen)
                    myCommand.Parameters.AddWithValue("@COLOUR", myColour)
                    myCommand.Parameters.AddWithValue("@PART", myCode)
                    myCommand.ExecuteScalar()
                    ' Every field is cleared after a successful insert, so the next offcut needs
                    ' fresh lookups before it can be added.
                    tbAddLength.Text = ""
                    tbSYSCOL.Text = ""
                    tbSYSCODE.Text = ""
                    tbWorktop.Text = ""
                    tbColor.Text = ""
                    RefreshOffCuts()
                End If

            Catch ex As Exception
                s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error on add", True, True)
            End Try

        Else
            s3GBCode.cMsgBoxOK("OK", "Fill in the fields", "Error on add", True, True)
        End If

    End Sub

    Private Sub tbAddLength_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbAddLength.KeyPress
        ' Digits, Enter, "." and control characters such as Backspace pass through. Any other key
        ' is replaced by character 0 so that it is not typed.
        If Char.IsNumber(e.KeyChar) Or e.KeyChar = ChrW(Keys.Return) Or e.KeyChar = "." Or Char.IsControl(e.KeyChar) Then
            Return
        End If
        e.KeyChar = ChrW(0)

    End Sub

    Private Sub tbColor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbColor.KeyPress
        ' Enter runs the colour search, with the current text as the filter.
        If e.KeyChar = ChrW(Keys.Return) Then
            btColSearch.PerformClick()

        End If

    End Sub

    Private Sub tbWorktop_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbWorktop.KeyPress
        ' Enter runs the worktop search, with the current text as the filter.
        If e.KeyChar = ChrW(Keys.Return) Then
            btSearch.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' The grid is rebuilt on every click of the tab strip while TabPage2 is selected. Returning to
    ''' the tab therefore shows current counts.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        If TabControl1.SelectedTab Is TabPage2 Then
            Dim dataAdapter As OleDbDataAdapter
            Dim nTable As DataTable
            Dim mySQL As String = ""
            ' Returns one row per batch that still has a row with wDONE = 'False' and whose rows
            ' join to an order type. Such a batch is returned once, because of DISTINCT.
            mySQL = "SELECT DISTINCT a.wBATCH AS [Batch No], "
            ' Style 3 of CONVERT gives the earliest activation date in the batch as dd/mm/yy.
            ' Orders without sACTDATE are ignored for this column.
            mySQL &= "(SELECT     TOP (1) CONVERT(CHAR(11), s3ORDERINFO.sACTDATE, 3) AS Expr1 "
            mySQL &= "FROM          s3WORKTOPBATCH INNER JOIN "
            mySQL &= "s3ORDERDETAIL ON s3WORKTOPBATCH.wORDDET = s3ORDERDETAIL.SYSID INNER JOIN "
            mySQL &= "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID "
            mySQL &= "WHERE      (s3WORKTOPBATCH.wBATCH = a.wBATCH) AND (s3ORDERINFO.sACTDATE IS NOT NULL) "
            mySQL &= "ORDER BY s3ORDERINFO.sACTDATE) AS [Earliest Date], "
            mySQL &= "(SELECT     TOP (1) s3ORDERTYPELEVEL3.lDESC "
            mySQL &= "FROM          s3WORKTOPBATCH AS s3WORKTOPBATCH_3 INNER JOIN "
            mySQL &= "s3ORDERDETAIL AS s3ORDERDETAIL_2 ON s3WORKTOPBATCH_3.wORDDET = s3ORDERDETAIL_2.SYSID INNER JOIN "
            mySQL &= "s3ORDERINFO AS s3ORDERINFO_1 ON s3ORDERDETAIL_2.sORDERID = s3ORDERINFO_1.sORDERID INNER JOIN "
            mySQL &= "s3ORDERTYPE ON s3ORDERDETAIL_2.sORDERID = s3ORDERTYPE.sORDID INNER JOIN "
            mySQL &= "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID "
            mySQL &= "WHERE(s3WORKTOPBATCH_3.wBATCH = a.wBATCH) "
            ' When a batch mixes order types, the level 3 description that sorts last is shown.
            mySQL &= "ORDER BY s3ORDERTYPELEVEL3.lDESC DESC) AS [Batch Type], "
            mySQL &= "(SELECT     COUNT(SYSID) AS Expr1 "
            mySQL &= "FROM          s3WORKTOPBATCH AS s3WORKTOPBATCH_2 "
            mySQL &= "WHERE      (wBATCH = a.wBATCH)) AS [Total Tops], "
            mySQL &= "(SELECT     COUNT(SYSID) AS Expr1 "
            mySQL &= "FROM          s3WORKTOPBATCH AS s3WORKTOPBATCH_1 "
            ' Tops Left uses the same 'False' text that marking a batch changes to 'TRUE'.
            mySQL &= "WHERE      (wBATCH = a.wBATCH) AND (wDONE = 'False')) AS [Tops Left], "
            mySQL &= "   (SELECT     COUNT(DISTINCT s3WORKTOPBATCH_4.wSONO) AS Expr1 "
            mySQL &= "FROM          s3WORKTOPBATCH AS s3WORKTOPBATCH_4 LEFT OUTER JOIN "
            mySQL &= "s3ORDERINFO AS s3ORDERINFO_2 ON s3WORKTOPBATCH_4.wSONO = s3ORDERINFO_2.sORDERID "
            ' The equality in WHERE keeps only batch rows that match an order. Distinct orders
            ' among them with no sACTDATE are counted as on hold.
            mySQL &= "WHERE      (s3WORKTOPBATCH_4.wSONO = s3ORDERINFO_2.sORDERID) AND (s3ORDERINFO_2.sACTDATE IS NULL) AND "
            mySQL &= "(s3WORKTOPBATCH_4.wBATCH = a.wBATCH)) AS [On Hold Orders] "
            mySQL &= "FROM         s3WORKTOPBATCH AS a INNER JOIN "
            mySQL &= "s3ORDERDETAIL AS s3ORDERDETAIL_1 ON a.wORDDET = s3ORDERDETAIL_1.SYSID INNER JOIN "
            mySQL &= "s3ORDERTYPE AS s3ORDERTYPE_1 ON s3ORDERDETAIL_1.sORDERID = s3ORDERTYPE_1.sORDID INNER JOIN "
            mySQL &= "s3ORDERTYPELEVEL3 AS s3ORDERTYPELEVEL3_1 ON s3ORDERTYPE_1.sLEVEL3 = s3ORDERTYPELEVEL3_1.SYSID "
            mySQL &= "WHERE     (a.wDONE = 'False')"
            dataAdapter = New OleDbDataAdapter(mySQL, myDad.myOleConnection)
            nTable = New DataTable("Customer Orders")
            dataAdapter.Fill(nTable)
            dgvBatch.DataSource = nTable
        End If
    End Sub

    Private Sub lvOrders_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBatch.CellContentDoubleClick

    End Sub

    Private Sub tbLength_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLength.TextChanged

    End Sub

    ''' <summary>
    ''' Enter runs the lookup only when the box has text. This duplicates the check in
    ''' btnShowBatchStat_Click.
    ''' </summary>
    Private Sub txtSOBatch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSOBatch.KeyDown
        If txtSOBatch.Text <> "" Then
            If e.KeyCode = Keys.Enter Then
                btnShowBatchStat.PerformClick()
            End If


        End If

    End Sub

    Private Sub txtSOBatch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSOBatch.KeyPress
        ' A key for which AllowNumber returns True is marked handled, so it never reaches the box.
        If s3GBCode.AllowNumber(e.KeyChar) Then e.Handled = True

    End Sub

    Private Sub txtSOBatch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSOBatch.TextChanged

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Hides the panel that ShowBatchStat makes visible.
        pBatchStat.Visible = False
    End Sub

    Private Sub btnShowBatchStat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowBatchStat.Click
        ' Shows the status of the SO in batches

        If txtSOBatch.Text <> "" Then
            ShowBatchStat()
        End If

    End Sub
    ''' <summary>
    ''' Fetches every batch row for the sales order in txtSOBatch through ADODB with a bound
    ''' parameter. Each row becomes one list line: stock code, length, batch, Done/Not Done and
    ''' offcut Yes/No.
    ''' </summary>
    Private Sub ShowBatchStat()

        Dim mySQL As String = ""
        Dim myRS As New ADODB.Recordset
        Dim myCmd As New ADODB.Command
        mySQL = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3WORKTOPBATCH.wLen, s3WORKTOPBATCH.wBATCH, "
        ' A null wDONE counts as not done, and only the exact text 'True' becomes Done. A null or
        ' zero wOFF shows as No.
        mySQL &= "CASE WHEN isnull(s3WORKTOPBATCH.wDONE, 'false')= 'True' THEN 'Done' ELSE 'Not Done' END AS DONE, "
        mySQL &= "CASE WHEN isnull(s3WORKTOPBATCH.wOFF, 0) = 0 THEN 'No' ELSE 'Yes' END AS OFFCUT "
        mySQL &= "FROM s3WORKTOPBATCH LEFT OUTER JOIN "
        ' The outer join keeps rows with no stock description. Their sOURCODE is DBNull and shows
        ' as an empty code.
        mySQL &= "s3STOCKDESCRIPTION ON s3WORKTOPBATCH.wPart = s3STOCKDESCRIPTION.sSTOCKID "
        mySQL &= "WHERE (s3WORKTOPBATCH.wSONO = ?)"
        myCmd.ActiveConnection = myDad.myConnection
        myCmd.CommandText = mySQL
        myCmd.Parameters.Append(myCmd.CreateParameter("SONO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 50, txtSOBatch.Text))
        ' A keyset cursor is used so that RecordCount holds the real row count tested below.
        myRS.Open(myCmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Try
        lvBatchStat.Items.Clear()
        If (myRS.RecordCount > 0) Then
            myRS.MoveFirst()
            While Not (myRS.EOF)
                Dim myValue As String = myRS.Fields("sOURCODE").Value.ToString
                Dim myItem As ListViewItem = New ListViewItem(myValue)
                myItem.SubItems.Add(myRS.Fields("wLen").Value.ToString)
                myItem.SubItems.Add(myRS.Fields("wBATCH").Value)
                myItem.SubItems.Add(myRS.Fields("DONE").Value)
                myItem.SubItems.Add(myRS.Fields("OFFCUT").Value)
                lvBatchStat.Items.Add(myItem)
                myRS.MoveNext()
            End While
            ' The panel appears only when at least one row was found.
            pBatchStat.Visible = True
        Else
            ' The number follows "SO" directly, so "123" gives "SO123 was not Found in any
            ' Batch's."
            s3GBCode.cMsgBoxOK("Ok", "SO" & txtSOBatch.Text & " was not Found in any Batch's.", "Not Found", False, False)
        End If
        Finally
            ' The recordset is closed even when something above throws.
            myRS.Close()
        End Try

    End Sub

    Private Sub dgvBatch_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBatch.CellContentClick

    End Sub

    Private Sub dgvBatch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBatch.DoubleClick
        If dgvBatch.SelectedRows.Count > 0 Then
            Try
                ' Cell 0 is the Batch No column of the grid filled on TabPage2.
                tbBatchNo.Text = dgvBatch.SelectedRows(0).Cells(0).Value
                LoadMyBatch()
                TabControl1.SelectedTab = tpPlan
            Catch ex As Exception
                ' If loading fails, tbBatchNo is cleared. Marking as done then refuses to run
                ' until a batch loads correctly.
                tbBatchNo.Text = ""
                s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error on load", True, True)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Hover handler attached to every control. The control's text becomes the help title, or
    ''' "Help" when that text is empty or cannot be read. The form name and control name are passed
    ''' to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tHelp As String
        Try
            tHelp = sender.text
        Catch ex As Exception
            tHelp = "Help"
        End Try
        If tHelp = "" Then tHelp = "Help"

        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, tHelp, Nothing)
    End Sub
    ''' <summary>
    ''' Descends into child controls before attaching to the parent, so every control at every depth
    ''' gets DoHelp. Each call adds another handler, so running it twice on the same controls shows
    ''' help twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        For Each myCont As Control In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                ItterateControls(myCont)
            End If
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once on load, after the designer has created all controls.
        ItterateControls(Me)

    End Sub

    Private Sub lvData_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvData.ColumnClick

    End Sub
End Class
