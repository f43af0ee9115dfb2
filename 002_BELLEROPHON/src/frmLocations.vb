''' <summary>
''' Maintains the stock locations in s3STOCKLOCATIONS, where each location is a Base, Row, Rack and
''' Bay: it lists them in a grid, adds one location or a run of bays, edits and removes them, shows
''' the stock held at a location, and prints barcode labels. FormStart must be called once myDad is
''' set, because every query runs on myDad's connections. Focusing a grid row copies its ID into the
''' barcode control and its four values into the text boxes. Printing, adding and updating all read
''' those same boxes, so they are the state shared between selecting, editing and printing. The Tick
''' column exists only in memory and drives the batch actions (tick all or one base, print ticked,
''' remove ticked), so it is rebuilt as unticked whenever the list reloads.
''' </summary>
Public Class frmLocations
    'IDAutomation Barcode Components (LinearBarcodes. be sure to 'imports IDAutomation.Windows.Forms.LinearBarcode

    Dim bTick As Boolean = True

    Public myDad As frmBellerophon
    Public myMum As frmBellerophon

    ''' <summary>
    ''' Each step has its own Try, so a failure clearing the owner's flag still lets DelUserScreen
    ''' run, and neither exception escapes disposal.
    ''' </summary>
    Private Sub frmLocations_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bmylocations = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Load does not call this, so the grid and the base list stay empty until the opening code
    ''' calls it after assigning myDad.
    ''' </summary>
    Public Sub FormStart()
        GetLocations()
        PopBaseTypes()
    End Sub
    Private Sub GetLocations()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Binding an empty table first clears the grid, so if the query below fails the grid
            ' is left empty rather than showing stale rows.
            Dim Table As New DataTable("Clear")
            Me.gcLocs.DataSource = Table

            Dim sql As String = ""

            ' The column is added before Fill, so it is the table's first column and every filled
            ' row takes the default False. It is not in the database, so ticks are lost on every
            ' reload.
            Dim colTick As New DataColumn("Tick")
            colTick.DataType = GetType(Boolean)
            colTick.DefaultValue = False

            sql = "SELECT SYSID AS ID, BASE AS Base, ROW as Row, RACK as Rack, BAY as Bay "
            sql = sql & "FROM s3STOCKLOCATIONS ORDER BY BASE,ROW,RACK,BAY"

            Dim da As New OleDb.OleDbDataAdapter(sql, myDad.myOleConnection)
            Dim dTable As New DataTable("Locs")
            dTable.Columns.Add(colTick)
            da.Fill(dTable)
            Me.gcLocs.DataSource = dTable

            ' ID is hidden but stays in the table, because the barcode, remove, update and stock
            ' check all read it by that name.
            Me.gvLocs.Columns("ID").Visible = False
            Me.gvLocs.Columns("Tick").Width = 40
            Me.gvLocs.Columns("Base").Width = 120

            lblLocCount.Text = Me.gvLocs.RowCount.ToString & " locations"
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error getting the locations list.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Editing any column other than the Tick column switches that column's editing off and closes
    ''' the editor. The view stays editable, so in practice only the tick box can be changed.
    ''' </summary>
    Private Sub gvLocs_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvLocs.CellValueChanging
        If e.Column.Name <> "colTick" Then
            e.Column.OptionsColumn.AllowEdit = False
            gvLocs.HideEditor()
        End If
        gvLocs.OptionsBehavior.Editable = True
    End Sub

    Private Sub gvLocs_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvLocs.FocusedRowChanged
        ' Negative handles are not data rows. A null cell makes CStr throw, and the catch leaves
        ' the later boxes holding the previous row's values.
        If e.FocusedRowHandle >= 0 Then
            Try
                Me.Barcode1.DataToEncode = CStr(gvLocs.GetRowCellValue(e.FocusedRowHandle, "ID"))

                tbBase.Text = CStr(gvLocs.GetRowCellValue(e.FocusedRowHandle, "Base"))
                tbRow.Text = CStr(gvLocs.GetRowCellValue(e.FocusedRowHandle, "Row"))
                tbRack.Text = CStr(gvLocs.GetRowCellValue(e.FocusedRowHandle, "Rack"))
                tbBay.Text = CStr(gvLocs.GetRowCellValue(e.FocusedRowHandle, "Bay"))
            Catch ex As Exception

            End Try

        End If
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbBase.Text = ""
        tbRow.Text = ""
        tbRack.Text = ""
        tbBay.Text = ""
        ' Clearing tbTo also disables Add Range, through tbTo_EditValueChanged.
        tbTo.Text = ""
        tbBase.Focus()
    End Sub

    ''' <summary>
    ''' The dialog is never shown; it only supplies the default printer's paper size. Print errors
    ''' are swallowed. The page handler prints whatever the barcode and boxes currently hold, so
    ''' callers must load them first.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim prnt As New System.Drawing.Printing.PrintDocument
        Dim dlgSettings As New PrintDialog

        prnt.DocumentName = "Printing a Barcode"
        prnt.DefaultPageSettings.PaperSize = dlgSettings.PrinterSettings.DefaultPageSettings.PaperSize
        AddHandler prnt.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
        Try
            prnt.Print()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As System.Drawing.Printing.PrintPageEventArgs)
        Dim gSpooler As Graphics
        gSpooler = ppea.Graphics
        ' All positions below are in millimetres: the text lines sit at x=2 and y=2, 7, 12 and 17,
        ' 5 mm apart, and the barcode sits at (10, 20), just under the Bay line.
        gSpooler.PageUnit = GraphicsUnit.Millimeter
        gSpooler.PageScale = 1

        Dim lprintFont As New Font(lFont.Font, FontStyle.Bold)
        Dim lprintFont2 As New Font(lFont2.Font, FontStyle.Bold)

        Me.Barcode1.RefreshPrinterDPI()

        Dim MyFile As System.Drawing.Imaging.Metafile = Me.Barcode1.Picture

        gSpooler.DrawImage(MyFile, 10, 20)
        gSpooler.DrawString("Base: " & Me.tbBase.Text, lprintFont, System.Drawing.Brushes.Black, 2, 2)
        gSpooler.DrawString("Row: " & Me.tbRow.Text, lprintFont, System.Drawing.Brushes.Black, 2, 7)
        gSpooler.DrawString("Rack: " & Me.tbRack.Text, lprintFont, System.Drawing.Brushes.Black, 2, 12)
        gSpooler.DrawString("Bay: " & Me.tbBay.Text, lprintFont, System.Drawing.Brushes.Black, 2, 17)
        lprintFont.Dispose()
        lprintFont2.Dispose()

    End Sub

    ''' <summary>
    ''' For each ticked row, the row is loaded into the barcode and the boxes, PerformClick runs a
    ''' separate print job for it, and then the row is unticked. For example, ticks on rows 0 and 2
    ''' give two jobs, and the boxes end up showing row 2 rather than the focused row.
    ''' </summary>
    Private Sub btnPrintTicked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintTicked.Click
        Dim i As Integer = 0
        Dim iFirst As Integer = 0
        Dim iLast As Integer = gvLocs.RowCount - 1

        For i = iFirst To iLast
            ' Row indexes are view rows (0 to RowCount-1), the same ones GetRowCellValue uses.
            If gvLocs.GetRowCellValue(i, "Tick") = True Then
                Try
                    Me.Barcode1.DataToEncode = CStr(gvLocs.GetRowCellValue(i, "ID"))
                    tbBase.Text = CStr(gvLocs.GetRowCellValue(i, "Base"))
                    tbRow.Text = CStr(gvLocs.GetRowCellValue(i, "Row"))
                    tbRack.Text = CStr(gvLocs.GetRowCellValue(i, "Rack"))
                    tbBay.Text = CStr(gvLocs.GetRowCellValue(i, "Bay"))
                Catch ex As Exception

                End Try
                btnPrint.PerformClick()
                gvLocs.SetRowCellValue(i, "Tick", False)
            End If
        Next

    End Sub

    ''' <summary>
    ''' With the combo blank, every row gets bTick. Otherwise only rows whose Base equals the combo
    ''' text get it. For example, with bTick True and "A" chosen, the A rows are ticked and the next
    ''' press unticks them. bTick flips even when no row matched.
    ''' </summary>
    Private Sub btnTick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTick.Click
        Dim i As Integer = 0
        Dim bDoBase As Boolean = False
        If Trim(Me.cboxBaseTypes.Text) <> "" Then
            bDoBase = True
        End If
        Cursor.Current = Cursors.WaitCursor
        For i = 0 To gvLocs.RowCount - 1
            If bDoBase = False Then
                gvLocs.SetRowCellValue(i, "Tick", bTick)
            Else
                If gvLocs.GetRowCellValue(i, "Base") = cboxBaseTypes.Text Then
                    gvLocs.SetRowCellValue(i, "Tick", bTick)
                End If
            End If
        Next
        Cursor.Current = Cursors.Default
        bTick = Not bTick
    End Sub

    Private Sub btnAddLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLoc.Click
        If CheckDataOk(False) = True Then
            Dim cmd As New OleDb.OleDbCommand
            ' The new SYSID is put into the SQL text, and the other four values go in as
            ' parameters. OleDb binds each ? by position, so the AddWithValue calls must stay in
            ' BASE, ROW, RACK, BAY order, and their names are ignored.
            Dim sql As String = "INSERT INTO s3STOCKLOCATIONS (SYSID,BASE,ROW,RACK,BAY) VALUES (" & GetNewSeed(myDad).ToString & ",?,?,?,?)"
            cmd.Parameters.AddWithValue("@BASE", tbBase.Text)
            cmd.Parameters.AddWithValue("@ROW", tbRow.Text)
            cmd.Parameters.AddWithValue("@RACK", tbRack.Text)
            cmd.Parameters.AddWithValue("@BAY", tbBay.Text)
            cmd.Connection = myDad.myOleConnection
            cmd.CommandText = sql
            Try
                cmd.ExecuteScalar()
                ' The base list is reloaded too, so a newly typed base appears in the combo.
                GetLocations()
                PopBaseTypes()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error adding the location.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Bay and To are read with Val, and the range includes both ends. For example, Bay 5 To 8
    ''' inserts bays 5, 6, 7 and 8 with the same Base, Row and Rack. Bay 1 To 101 has a difference
    ''' of 100, so it asks for confirmation first and then inserts 101 rows. When To is below Bay,
    ''' nothing is added.
    ''' </summary>
    Private Sub btnAddRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRange.Click
        If CheckDataOk(True) = True Then
            Dim i As Integer = 0
            Dim bErr As Boolean = False
            Dim bDoIt As Boolean = True
            Dim bWarning As Boolean = False
            If Val(tbTo.Text) >= Val(tbBay.Text) Then
                ' Continuing requires cMsgBox to return 1; any other answer stops the batch.
                If Val(tbTo.Text) - Val(tbBay.Text) >= 100 Then bWarning = True
                If bWarning = True Then
                    If cMsgBox("Yes", "No", "You are going to add a large range of locations. Do you want to continue?", "Please Confirm", False, False) <> 1 Then
                        bDoIt = False
                    End If
                End If

                If bDoIt = True Then
                    Cursor.Current = Cursors.WaitCursor

                    ' Each bay is stored as i.ToString, so a typed "05" is saved as "5". Every row
                    ' gets its own seed and command.
                    For i = Val(tbBay.Text) To Val(tbTo.Text)
                        Dim cmd As New OleDb.OleDbCommand
                        Dim sql As String = "INSERT INTO s3STOCKLOCATIONS (SYSID,BASE,ROW,RACK,BAY) VALUES (" & GetNewSeed(myDad).ToString & ",?,?,?,?)"
                        cmd.Parameters.AddWithValue("@BASE", tbBase.Text)
                        cmd.Parameters.AddWithValue("@ROW", tbRow.Text)
                        cmd.Parameters.AddWithValue("@RACK", tbRack.Text)
                        cmd.Parameters.AddWithValue("@BAY", i.ToString)
                        cmd.Connection = myDad.myOleConnection
                        cmd.CommandText = sql
                        Try
                            cmd.ExecuteScalar()
                        Catch ex As Exception
                            ' A failed insert only sets the flag. The loop goes on with the next
                            ' bay, and the grid is reloaded whether or not errors occurred.
                            bErr = True
                        End Try
                    Next
                    Cursor.Current = Cursors.Default
                    If bErr = True Then
                        cMsgBoxOK("Ok", "1 or more errors occurred. Not all locations were added.", "Error", False, False)
                    End If
                    GetLocations()
                    PopBaseTypes()
                    tbTo.Text = ""
                End If
            Else
                cMsgBoxOK("Ok", "When adding a range of locations the to value cannot be greater than the starting value.", "Information", False, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Text and Name are read by late binding. A sender without Text, or with an empty Text, gets
    ''' the caption "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sCaption As String
        Try
            sCaption = sender.text
        Catch ex As Exception
            sCaption = "Help"
        End Try
        If sCaption = "" Then sCaption = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, sCaption, Nothing)
    End Sub
    ''' <summary>
    ''' Recursion reaches every nested control, and each control, containers included, gets the
    ''' hover handler. It runs once, from Load; a second call would attach the handler twice.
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
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetLocations()
    End Sub

    ''' <summary>
    ''' Only ticked rows that CheckLocAdded reports as empty are deleted. Because the grid is not
    ''' reloaded until after the loop, row indexes stay valid while deleting.
    ''' </summary>
    Private Sub btnRemoveLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveLoc.Click
        Dim i As Integer = 0
        Dim bNotAllRemoved As Boolean = False
        Dim bDone As Boolean = False
        Dim bErr As Boolean = False
        Dim sMessage As String = "No locations ticked."
        If cMsgBox("Yes", "No", "This will only remove locations that don't contain products. Are you sure you want to remove the ticked locations?", "Please Confirm", False, False) = 1 Then
            For i = 0 To gvLocs.RowCount - 1
                If gvLocs.GetRowCellValue(i, "Tick") = True Then
                    Dim bAddedAlready As Boolean = Me.CheckLocAdded(gvLocs.GetRowCellValue(i, "ID").ToString)
                    If bAddedAlready = False Then
                        Dim cmd As New OleDb.OleDbCommand
                        Dim sql As String = ""
                        sql = "DELETE FROM s3STOCKLOCATIONS WHERE SYSID=" & gvLocs.GetRowCellValue(i, "ID").ToString
                        cmd.CommandText = sql
                        cmd.Connection = myDad.myOleConnection
                        Try
                            cmd.ExecuteScalar()
                            bDone = True
                        Catch ex As Exception
                            bErr = True
                        End Try
                    Else
                        bNotAllRemoved = True
                    End If
                End If
            Next
            GetLocations()
            ' Messages are overwritten in order, so the last true condition wins: error, then
            ' partial, then none removed, then all removed. With nothing ticked, the default text
            ' stays. For example, three ticked rows where one holds stock give "Not all the
            ' locations were removed…".
            If bDone = True Then
                sMessage = "The ticked locations were removed."
            End If
            If bNotAllRemoved = True Then
                sMessage = "No locations were removed as they contain products."
            End If
            If bDone = True And bNotAllRemoved = True Then
                sMessage = "Not all the locations were removed as some contain products."
            End If
            If bErr = True Then
                sMessage = "1 or more errors occurred. Not all locations were removed."
            End If
            cMsgBoxOK("Ok", sMessage, "Information", False, False)
        End If

    End Sub
    ''' <summary>
    ''' Asks whether any row in s3STOCKLOCLEVEL refers to the location. The result is True only when
    ''' FixNullInt of the first matching SYSID is not 0. Errors are not caught here.
    ''' </summary>
    Private Function CheckLocAdded(ByVal sLocID As String) As Boolean
        CheckLocAdded = False
        Dim cmd As New OleDb.OleDbCommand
        Dim sql As String = ""

        sql = "SELECT TOP 1 SYSID FROM s3STOCKLOCLEVEL WHERE sLOCATIONID=" & sLocID
        cmd.CommandText = sql
        cmd.Connection = myDad.myOleConnection

        If FixNullInt(cmd.ExecuteScalar) <> 0 Then
            CheckLocAdded = True
        End If

    End Function
    Private Sub tbBay_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBay.EditValueChanged
    End Sub

    Private Sub tbBay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbBay.KeyPress
        ' The key is swallowed whenever AllowNumber returns True. tbTo uses the same rule.
        If AllowNumber(e.KeyChar) = True Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Val turns "", "0" and text with no leading digits into 0, which disables Add Range. For
    ''' example, "12" enables it and "abc" disables it.
    ''' </summary>
    Private Sub tbTo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTo.EditValueChanged
        If Val(tbTo.Text) <> 0 Then
            btnAddRange.Enabled = True
        Else
            btnAddRange.Enabled = False
        End If
    End Sub

    Private Sub tbTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbTo.KeyPress
        If AllowNumber(e.KeyChar) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbRack_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRack.EditValueChanged

    End Sub

    Private Sub LabelControl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelControl3.Click

    End Sub

    ''' <summary>
    ''' Each field is written by its own UPDATE, and each failure shows its own message, so one
    ''' failure can leave the other fields changed.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If gvLocs.FocusedRowHandle >= 0 Then
            If Me.CheckDataOk(False) = True Then
                Dim i As Integer = gvLocs.FocusedRowHandle
                Dim sLocID As Long = gvLocs.GetRowCellValue(gvLocs.FocusedRowHandle, "ID")
                UpdateData("s3STOCKLOCATIONS", "BASE", tbBase.Text, "SYSID=" & sLocID)
                UpdateData("s3STOCKLOCATIONS", "ROW", tbRow.Text, "SYSID=" & sLocID)
                UpdateData("s3STOCKLOCATIONS", "RACK", tbRack.Text, "SYSID=" & sLocID)
                UpdateData("s3STOCKLOCATIONS", "BAY", tbBay.Text, "SYSID=" & sLocID)
                GetLocations()
                ' This restores the row position, not the ID. After the reload, rows are sorted by
                ' BASE, ROW, RACK and BAY, so an edit that changes the sort puts focus on
                ' whichever location now sits at that position.
                gvLocs.FocusedRowHandle = i
            End If
        End If
    End Sub
    ''' <summary>
    ''' The boxes are checked in the order Base, Row, Rack, Bay, then To for ranges. The first blank
    ''' one (whitespace counts as blank) stops the later checks, shows a single message and takes
    ''' focus. For example, with Row and Bay both blank, only the Row message appears and tbRow gets
    ''' focus.
    ''' </summary>
    Private Function CheckDataOk(ByVal bAddByRange As Boolean) As Boolean
        CheckDataOk = True
        Dim bError As Boolean = False
        Dim ctrl As Control = Nothing
        Dim sErr As String = ""

        If bError = False Then
            If Trim(tbBase.Text) = "" Then
                CheckDataOk = False
                bError = True
                sErr = "The Base value cannot be blank."
                ctrl = tbBase
            End If
        End If

        If bError = False Then
            If Trim(tbRow.Text) = "" Then
                CheckDataOk = False
                bError = True
                sErr = "The Row value cannot be blank."
                ctrl = tbRow
            End If
        End If
        If bError = False Then
            If Trim(tbRack.Text) = "" Then
                CheckDataOk = False
                bError = True
                sErr = "The Rack value cannot be blank."
                ctrl = tbRack
            End If
        End If
        If bError = False Then
            If Trim(tbBay.Text) = "" Then
                CheckDataOk = False
                bError = True
                sErr = "The Bay value cannot be blank."
                ctrl = tbBay
            End If
        End If
        If bAddByRange = True Then
            If bError = False Then
                If Trim(tbTo.Text) = "" Then
                    CheckDataOk = False
                    bError = True
                    sErr = "The to value cannot be blank."
                    ctrl = tbTo
                End If
            End If
        End If
        If bError = True Then
            cMsgBoxOK("Ok", sErr, "Information", False, False)
            ctrl.Focus()
        End If
    End Function
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Try
            ' Table, field and WHERE text go straight into the SQL, and only the value is a
            ' parameter.
            Dim sSQL As String = "UPDATE " & myTable & " SET " & mySetField & "=? WHERE " & myWhere
            Dim cmd As New OleDb.OleDbCommand
            cmd.Parameters.AddWithValue("@Value", mySetVal)
            With myDad
                cmd.CommandText = sSQL
                cmd.Connection = .myOleConnection
                cmd.ExecuteScalar()
            End With
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error updating the location details.", "Error", False, False)
        End Try
    End Sub

    Private Sub tbBase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbBase.KeyPress
        ' The apostrophe key is blocked in the Base, Row and Rack boxes. Bay is limited through
        ' AllowNumber instead.
        If e.KeyChar = "'" Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbRow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbRow.KeyPress
        If e.KeyChar = "'" Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbRack_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbRack.KeyPress
        If e.KeyChar = "'" Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnCheckLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckLoc.Click
        If gvLocs.FocusedRowHandle >= 0 Then
            Try
                CheckLoc(gvLocs.GetRowCellValue(gvLocs.FocusedRowHandle, "ID").ToString)
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Lists the stock level rows at the location, with code, description and quantity. The
    ''' Range/Colour column shows the range name when the s3RANGES join matched, and otherwise the
    ''' colour name. sCOLOURID is joined to both s3STOCKCOLOURS.SYSID and s3RANGES.SYSID.
    ''' </summary>
    Private Sub CheckLoc(ByVal sLocID As String)
        Dim sSQL As String = ""

        sSQL = "SELECT s3STOCKLOCLEVEL.SYSID AS ID, s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], s3STOCKLOCLEVEL.sNOATLOCATION AS [No At Loc], "
        sSQL = sSQL & "CASE WHEN s3RANGES.rRANGENAME IS NULL THEN s3COLOURS.cNAME ELSE s3RANGES.rRANGENAME END AS [Range/Colour] "
        sSQL = sSQL & "FROM s3STOCKLOCLEVEL INNER JOIN "
        sSQL = sSQL & "s3STOCKDESCRIPTION ON s3STOCKLOCLEVEL.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        sSQL = sSQL & "s3STOCKCOLOURS ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKCOLOURS.SYSID LEFT OUTER JOIN "
        sSQL = sSQL & "s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID LEFT OUTER JOIN "
        sSQL = sSQL & "s3RANGES ON s3STOCKLOCLEVEL.sCOLOURID = s3RANGES.SYSID LEFT OUTER JOIN "
        sSQL = sSQL & "s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID "
        sSQL = sSQL & "WHERE s3STOCKLOCLEVEL.sLOCATIONID=" & sLocID
        sSQL = sSQL & " ORDER BY Code, s3RANGES.rRANGENAME, s3COLOURS.cNAME"

        ShowLookupGrid(myDad, sSQL, lFont, "Code", "ID", True)

    End Sub

    Private Sub cboxBaseTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxBaseTypes.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' This uses myDad.myConnection through ADODB, not the OleDb connection the grid uses. A keyset
    ''' cursor is opened so RecordCount gives the real count rather than -1. Clearing the items
    ''' first stops repeated calls from adding duplicates, and DISTINCT gives one entry per base.
    ''' </summary>
    Private Sub PopBaseTypes()
        Dim rsG As New ADODB.Recordset
        Dim sSQL As String = ""

        sSQL = "SELECT DISTINCT BASE FROM s3STOCKLOCATIONS ORDER BY BASE"
        rsG.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        Me.cboxBaseTypes.Properties.Items.Clear()
        If rsG.RecordCount > 0 Then
            rsG.MoveFirst()
            Do While rsG.EOF = False
                cboxBaseTypes.Properties.Items.Add(rsG.Fields("BASE").Value)
                rsG.MoveNext()
            Loop
        End If
        rsG.Close()
    End Sub
    ''' <summary>
    ''' The caption follows the combo text, which is the filter btnTick applies.
    ''' </summary>
    Private Sub cboxBaseTypes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxBaseTypes.TextChanged
        If Trim(cboxBaseTypes.Text) = "" Then
            btnTick.Text = "Tick/UnTick All Locations"
        Else
            btnTick.Text = "Tick/UnTick " & cboxBaseTypes.Text & " Locations"
        End If
    End Sub
End Class
