' Runs a quality-control screen for cut sawlist parts: a batch grid (gvBatches) and a parts grid
' (gvParts) built from the ticked batches. Each part row can be marked Accepted, Rejected or Not
' Checked. Saving writes the quality and reason to s3SAWLIST and moves s3STOCKLEVELS quantities up
' or down to match. Rejections can split a sawlist row and add entries to the missing-part tables.
' The saved batches are then marked checked in, their orders are set to cut, and both grids are
' reloaded. The remembered ticks in arrBatchNos link the two grids: popParts rebuilds them and
' popBatches restores them.
Imports System.Data.OleDb

Public Class frmQualityControl
    ''' <summary>
    ''' Supplies both connections (myConnection for the ADODB recordsets, myOleConnection for the
    ''' OleDb commands and adapters) and UserId. It must be set before formstart, because every
    ''' query goes through it.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only used to clear its bQualityControl flag when this form is disposed.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Holds the parts query text that popParts builds from scratch on each call.
    ''' </summary>
    Private WhereSql As String
    ''' <summary>
    ''' Set by gvParts_CellValueChanging to the focused cell's text before an edit is committed.
    ''' </summary>
    Private TempOldVal As String = ""
    ''' <summary>
    ''' The sawlist SYSID that AddReason updates; AddReason passes an empty string when this is
    ''' Nothing.
    ''' </summary>
    Private CurrentSawlistSysid As String
    ''' <summary>
    ''' True while popParts loads and formats the parts grid, so gvParts_CellValueChanged ignores
    ''' the Status and Reason values written during the load.
    ''' </summary>
    Private bLoad As Boolean = False
    ''' <summary>
    ''' Batch numbers that were ticked when the parts list was last loaded, stored from index 1;
    ''' index 0 is never read. ReDim to -1 empties the array, and the 1-to-Length-1 loops in
    ''' popBatches and BtnPartsSave_Click then do nothing.
    ''' </summary>
    Private arrBatchNos(1) As String

    ''' <summary>
    ''' Clears the parent's quality-control flag on disposal; the exception is swallowed, for
    ''' example when myMum was never set.
    ''' </summary>
    Private Sub form_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bQualityControl = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Entry point, called once myDad is set. It loads every batch unticked, fills the reason
    ''' combo, then selects status index 1, which hides the reason panel through
    ''' CmStatus_SelectedIndexChanged.
    ''' </summary>
    Public Sub formstart()
        popBatches()
        popMenus()
        CmStatus.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Appends each REASON from s3MISSREASON to CmReason without clearing existing items, so
    ''' calling it a second time lists every reason twice.
    ''' </summary>
    Public Sub popMenus()
        Dim rsTemp As New ADODB.Recordset, sSQL As String
        sSQL = "select SYSID,REASON from s3MISSREASON "
        rsTemp.ActiveConnection = myDad.myConnection
        rsTemp.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' The RecordCount check skips MoveFirst on an empty result.
        If rsTemp.RecordCount > 0 Then
            rsTemp.MoveFirst()
            Do While rsTemp.EOF = False
                CmReason.Properties.Items.Add((rsTemp.Fields("REASON").Value))
                rsTemp.MoveNext()
            Loop
        End If
        rsTemp.Close()
    End Sub
    ''' <summary>
    ''' MouseHover handler attached to every control. The control's text is read late-bound; if
    ''' reading it fails, or the text is empty, "Help" is used. The result goes to s3GBCode.ShowHelp
    ''' together with the form and control names.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strHelp As String
        Try
            strHelp = sender.text
        Catch
            strHelp = "Help"
        End Try
        If strHelp = "" Then strHelp = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, strHelp, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, recursing into any control with children before hooking
    ''' the control itself, so controls nested in panels also get the help handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim oCtl As Control
        For Each oCtl In ParentCont.Controls
            If oCtl.Controls.Count > 0 Then
                ItterateControls(oCtl)
            End If
            Try
                AddHandler oCtl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Ticks every batch row; arrBatchNos is left alone until popParts rebuilds it from the ticks.
    ''' </summary>
    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        For x As Long = 0 To gvBatches.RowCount - 1
            gvBatches.SetRowCellValue(x, "CHECK", True)
        Next
    End Sub

    Private Sub BtnDeselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeselect.Click
        For x As Long = 0 To gvBatches.RowCount - 1
            gvBatches.SetRowCellValue(x, "CHECK", False)
        Next
        ' Empties the remembered batches at once, so a later popBatches refresh does not re-tick
        ' them.
        ReDim arrBatchNos(-1)
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        ' Binding an empty table first clears the old parts from view before the reload, and they
        ' stay cleared if popParts fails partway.
        Dim dt As New DataTable("Clear")

        gcParts.DataSource = dt
        popParts()
    End Sub

    ''' <summary>
    ''' Builds the parts grid from every batch ticked in gvBatches and records those batches in
    ''' arrBatchNos, which the save and the batch refresh depend on.
    ''' </summary>
    Sub popParts()
        bLoad = True

        'some messing but quick way to alter the cursor style
        Cursor.Current = Cursors.WaitCursor

        'populate the parts list from the ticked batches using
        'the vales set in the batch list.
        Try
            ' Grouping by s3sawlist.sysid gives one grid row per sawlist row, so the SUM on QTY is
            ' just that row's quantity. Null quality and reason are read as 0.
            WhereSql = "SELECT s3sawlist.sysid, isnull(s3sawlist.quality,0) AS quality , isnull(s3sawlist.reason,0) as reasonid,  s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc],"
            WhereSql = WhereSql + "s3COLOURS.cNAME AS Colour, s3MATERIALTYPE.sDESCRIPTION AS Material, SUM(s3SAWLIST.QTY) AS Qty, s3COLOURS.cCOLOR as 'cCOL', "
            WhereSql = WhereSql + "s3SAWLIST.BATCHNO AS Batch, s3MISSREASON.REASON AS MISSREASON, s3STOCKDESCRIPTION.sSTOCKID AS STOCKID, s3COLOURS.SYSID AS COLOURID "
            WhereSql = WhereSql + "FROM s3STOCKSTRUCTURE RIGHT OUTER JOIN "
            WhereSql = WhereSql + "s3MISSREASON RIGHT OUTER JOIN "
            WhereSql = WhereSql + "s3STOCKDESCRIPTION RIGHT OUTER JOIN "
            WhereSql = WhereSql + "s3SAWLIST ON s3STOCKDESCRIPTION.sSTOCKID = s3SAWLIST.PART ON s3MISSREASON.SYSID = s3SAWLIST.REASON ON "
            WhereSql = WhereSql + "s3STOCKSTRUCTURE.sSTOCKID = s3SAWLIST.PART LEFT OUTER JOIN "
            WhereSql = WhereSql + "s3COLOURS ON s3SAWLIST.COLOUR = s3COLOURS.SYSID LEFT OUTER JOIN "
            WhereSql = WhereSql + "s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID "
            ' The IN list is completed below with one ? placeholder per ticked batch.
            WhereSql = WhereSql + " WHERE BATCHNO IN ("

            Dim bHasTicked As Boolean = False
            Dim x As Integer
            Dim y As Long
            Dim batchValues As New List(Of String)
            ' x starts at 1 so arrBatchNos keeps its unused slot 0.
            x = 1

            For y = 0 To gvBatches.RowCount - 1
                ' For example, with batches 120 and 118 ticked, WhereSql ends "IN (?,?,",
                ' batchValues holds 120 then 118, and arrBatchNos(1)=120 and arrBatchNos(2)=118.
                If gvBatches.GetRowCellValue(y, "CHECK") = True Then
                    WhereSql = WhereSql + "?,"
                    batchValues.Add(gvBatches.GetRowCellValue(y, "Batch").ToString)
                    bHasTicked = True
                    ' Each ReDim Preserve sets the upper bound to x, so the array ends with
                    ' exactly one slot per ticked batch plus slot 0, and any longer earlier list
                    ' is cut back.
                    ReDim Preserve arrBatchNos(x)
                    arrBatchNos(x) = gvBatches.GetRowCellValue(y, "Batch").ToString
                    x = x + 1
                End If
            Next

            If bHasTicked = True Then
                ' Drops the trailing comma, turning "IN (?,?," into "IN (?,?" before the closing
                ' bracket is added.
                WhereSql = WhereSql.TrimEnd(CType(",", Char))
                WhereSql = WhereSql + ")  GROUP BY s3sawlist.sysid, s3sawlist.quality, s3sawlist.reason,   s3SAWLIST.MISSING, s3MATERIALTYPE.SYSID, s3MATERIALTYPE.sDESCRIPTION, s3COLOURS.SYSID, s3COLOURS.cCOLOR, s3COLOURS.cNAME, "
                WhereSql = WhereSql + "    s3SAWLIST.MISSING, s3SAWLIST.BATCHNO, s3MISSREASON.REASON, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKDESCRIPTION.sSTOCKID "
                WhereSql = WhereSql + " ORDER BY s3SAWLIST.BATCHNO DESC, s3MATERIALTYPE.SYSID, COLOURID, sOURCODE "

                ' OleDb placeholders are positional, so parameters are added in batchValues order
                ' and the nth ? binds the nth ticked batch.
                Dim da As New OleDbDataAdapter(WhereSql, myDad.myOleConnection)
                For Each batchValue As String In batchValues
                    da.SelectCommand.Parameters.AddWithValue("?", batchValue)
                Next

                Dim dt As New DataTable("PartsList")
                ' CHECK is added before Fill, so it becomes the first column. With DefaultValue
                ' True, every loaded row starts ticked.
                Dim sc As New DataColumn("CHECK")
                sc.DataType = GetType(System.Boolean)
                sc.DefaultValue = True

                ' Status editor with the three status texts; DisableTextEditor allows only list
                ' choices, which keeps the text matching the Select Case in BtnPartsSave_Click.
                Dim rc As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
                rc.Items.AddRange(New DevExpress.XtraEditors.Controls.ComboBoxItem() {New DevExpress.XtraEditors.Controls.ComboBoxItem("Not Checked"), New DevExpress.XtraEditors.Controls.ComboBoxItem("Accepted"), New DevExpress.XtraEditors.Controls.ComboBoxItem("Rejected")})
                rc.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor

                ' Status is not in the query; it defaults to "Not Checked" until the quality loop
                ' below sets it.
                Dim cbStatus As New DataColumn("Status")
                cbStatus.DefaultValue = "Not Checked"

                ' Reason editor listing s3MISSREASON names alphabetically; popMenus lists the same
                ' table unordered for CmReason.
                Dim rcReason As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
                Dim rsReason As New ADODB.Recordset, sReasonSQL As String
                sReasonSQL = "select SYSID, REASON from s3MISSREASON ORDER BY REASON ASC"
                rsReason.ActiveConnection = myDad.myConnection
                rsReason.Open(sReasonSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                If rsReason.RecordCount > 0 Then
                    rsReason.MoveFirst()
                    Do While rsReason.EOF = False
                        rcReason.Items.Add(New DevExpress.XtraEditors.Controls.ComboBoxItem(rsReason.Fields("REASON").Value))
                        rsReason.MoveNext()
                    Loop
                End If
                rsReason.Close()
                rcReason.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
                Dim rejection As New DataColumn("Reason")
                ' Rej Qty is typed Int32 so the numeric comparisons in gvParts_CellValueChanged
                ' work on numbers.
                Dim rejectQty As New DataColumn("Rej Qty")
                rejectQty.DataType = GetType(System.Int32)

                dt.Columns.Add(sc)
                da.Fill(dt)
                ' Status, Reason and Rej Qty are appended after Fill, so they follow the query
                ' columns in the grid.
                dt.Columns.Add(cbStatus)
                dt.Columns.Add(rejection)
                dt.Columns.Add(rejectQty)
                gcParts.DataSource = dt
                gvParts.Columns.Item("Status").ColumnEdit = rc
                gvParts.Columns.Item("Reason").ColumnEdit = rcReason

                ' These hidden columns stay in the data because the colouring, the status mapping
                ' and the save read them.
                gvParts.Columns.Item("cCOL").Visible = False
                gvParts.Columns.Item("sysid").Visible = False
                gvParts.Columns.Item("quality").Visible = False
                gvParts.Columns.Item("reasonid").Visible = False
                gvParts.Columns.Item("MISSREASON").Visible = False
                gvParts.Columns.Item("STOCKID").Visible = False
                gvParts.Columns.Item("COLOURID").Visible = False

                'set the widths
                gvParts.Columns.Item("CHECK").Width = 35
                gvParts.Columns.Item("Code").Width = 80
                gvParts.Columns.Item("Desc").Width = 80
                gvParts.Columns.Item("Colour").Width = 80
                gvParts.Columns.Item("Material").Width = 80
                gvParts.Columns.Item("Qty").Width = 40
                gvParts.Columns.Item("Batch").Width = 65
                gvParts.Columns.Item("Status").Width = 90
                gvParts.Columns.Item("Reason").Width = 120

                ' Maps stored quality to Status. Blank or 0 becomes Not Checked. 1 becomes
                ' Accepted and is unticked, so a save will not process it again. 2 becomes
                ' Rejected, with the reason name copied from MISSREASON. bLoad is still True here,
                ' so these writes do not start the edit rules.
                For i As Long = 0 To gvParts.RowCount - 1
                    If gvParts.GetRowCellValue(i, "quality").ToString = "" Or gvParts.GetRowCellValue(i, "quality").ToString = "0" Then
                        gvParts.SetRowCellValue(i, "Status", "Not Checked")
                    ElseIf gvParts.GetRowCellValue(i, "quality") = "1" Then
                        gvParts.SetRowCellValue(i, "Status", "Accepted")
                        gvParts.SetRowCellValue(i, "CHECK", False)
                    ElseIf gvParts.GetRowCellValue(i, "quality") = "2" Then
                        gvParts.SetRowCellValue(i, "Status", "Rejected")
                        gvParts.SetRowCellValue(i, "Reason", gvParts.GetRowCellValue(i, "MISSREASON"))
                    End If
                Next
            Else
                ' No ticked batch: show an empty grid and forget the remembered batches.
                Dim dt2 As New DataTable("Clear")
                gcParts.DataSource = dt2
                ReDim arrBatchNos(-1)

            End If

        Catch
            ' Any failure in the query, binding or column lookup ends here; the cursor and bLoad
            ' are still reset afterwards.
            s3GBCode.cMsgBoxOK("Ok", "Error populating the parts list.", "Error", False, False)
        End Try

        Cursor.Current = Cursors.Default
        bLoad = False
    End Sub

    ''' <summary>
    ''' Loads at most 100 batches into gvBatches. An empty myBatchNo lists all qualifying batches;
    ''' otherwise only that batch is shown. bClearArray first forgets the remembered ticks.
    ''' </summary>
    Sub popBatches(Optional ByVal myBatchNo As String = "", Optional ByVal bClearArray As Boolean = False)
        Cursor.Current = Cursors.WaitCursor
        Dim SQL As String = ""
        Try
            If bClearArray Then ReDim arrBatchNos(-1)

            ' Both queries are identical except for the extra BATCHNO=? filter in the single-batch
            ' version.
            If myBatchNo = "" Then
                'just populate the check list with all unchecked
                SQL = "SELECT DISTINCT TOP (100) BATCHNO AS Batch, "
                ' Per-batch subqueries give a date from one of the batch's sawlist rows, the total
                ' quantity, and the quantity per quality: 0 or null, 1, and 2. ISNULL turns a
                ' missing per-quality sum into 0; Tot Parts has no ISNULL.
                SQL += "CONVERT(char(10), "
                SQL += "(SELECT     TOP (1) DATEADDED "
                SQL += "FROM          s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE      (BATCHNO = s3ORDERBATCH.BATCHNO)), 103) AS [Date], "
                SQL += "(SELECT     SUM(QTY) AS Expr1 "
                SQL += "FROM          s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE      (BATCHNO = s3ORDERBATCH.BATCHNO)) AS [Tot Parts], ISNULL "
                SQL += "((SELECT     SUM(QTY) AS Expr1 "
                SQL += "FROM         s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE     (BATCHNO = s3ORDERBATCH.BATCHNO) AND (QUALITY = 0 OR "
                SQL += "QUALITY IS NULL)), 0) AS [Not Checked], ISNULL "
                SQL += "((SELECT     SUM(QTY) AS Expr1 "
                SQL += "FROM         s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE     (BATCHNO = s3ORDERBATCH.BATCHNO) AND (QUALITY = 1)), 0) AS Accepted, ISNULL "
                SQL += "((SELECT     SUM(QTY) AS Expr1 "
                SQL += "FROM         s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE     (BATCHNO = s3ORDERBATCH.BATCHNO) AND (QUALITY = 2)), 0) AS Rejected "
                SQL += "FROM s3ORDERBATCH "
                ' A batch is listed only when none of its sawlist rows has CUTstatus below 3.
                SQL += "WHERE     ((SELECT     COUNT(SYSID) AS Expr1 "
                SQL += "FROM         s3SAWLIST AS s3SAWLIST "
                SQL += "WHERE     (BATCHNO = s3ORDERBATCH.BATCHNO) AND (CUTstatus < 3)) = 0) "
                SQL += "ORDER BY Batch DESC"
            Else
                SQL = "SELECT DISTINCT TOP (100) BATCHNO AS Batch, "
                SQL += "CONVERT(char(10), "
                SQL += "(SELECT     TOP (1) DATEADDED "
                SQL += "FROM          s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE      (BATCHNO = s3ORDERBATCH.BATCHNO)), 103) AS [Date], "
                SQL += "(SELECT     SUM(QTY) AS Expr1 "
                SQL += "FROM          s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE      (BATCHNO = s3ORDERBATCH.BATCHNO)) AS [Tot Parts], ISNULL "
                SQL += "((SELECT     SUM(QTY) AS Expr1 "
                SQL += "FROM         s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE     (BATCHNO = s3ORDERBATCH.BATCHNO) AND (QUALITY = 0 OR "
                SQL += "QUALITY IS NULL)), 0) AS [Not Checked], ISNULL "
                SQL += "((SELECT     SUM(QTY) AS Expr1 "
                SQL += "FROM         s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE     (BATCHNO = s3ORDERBATCH.BATCHNO) AND (QUALITY = 1)), 0) AS Accepted, ISNULL "
                SQL += "((SELECT     SUM(QTY) AS Expr1 "
                SQL += "FROM         s3SAWLIST AS s3SAWLIST_1 "
                SQL += "WHERE     (BATCHNO = s3ORDERBATCH.BATCHNO) AND (QUALITY = 2)), 0) AS Rejected "
                SQL += "FROM s3ORDERBATCH "
                SQL += "WHERE     ((SELECT     COUNT(SYSID) AS Expr1 "
                SQL += "FROM         s3SAWLIST AS s3SAWLIST "
                SQL += "WHERE     (BATCHNO = s3ORDERBATCH.BATCHNO) AND (CUTstatus < 3)) = 0) AND BATCHNO=?"
                SQL += " ORDER BY Batch DESC"
            End If

            Dim da As New OleDbDataAdapter(SQL, myDad.myOleConnection)
            ' Only the single-batch query has a placeholder to bind.
            If myBatchNo <> "" Then da.SelectCommand.Parameters.AddWithValue("?", myBatchNo)
            Dim dt As New DataTable("batchlist")
            Dim c As New DataColumn("CHECK")
            c.DataType = GetType(System.Boolean)
            ' A searched batch arrives ticked, so the popParts call at the end loads its parts.
            If myBatchNo = "" Then
                c.DefaultValue = False
            Else
                c.DefaultValue = True
            End If

            dt.Columns.Add(c)
            da.Fill(dt)
            ' The loop starts at 1 so CHECK (column 0) stays editable and the rest are read-only.
            For x As Integer = 1 To dt.Columns.Count - 1
                dt.Columns(x).ReadOnly = True
            Next
            gcBatches.DataSource = dt
            gvBatches.Columns.Item("CHECK").Width = 35
            gvBatches.Columns.Item("Batch").Width = 65
            gvBatches.Columns.Item("Tot Parts").Width = 65
            gvBatches.Columns.Item("Not Checked").Width = 85
            gvBatches.Columns.Item("Accepted").Width = 65
            gvBatches.Columns.Item("Rejected").Width = 65

            'set the check statuses to true if they are selected already
            'i.e. retain the check statues when it's refreshed
            For x As Integer = 0 To gvBatches.RowCount - 1
                ' Re-ticks each row whose batch is in arrBatchNos from slot 1, so a refresh keeps
                ' earlier selections that are still listed.
                For y As Integer = 1 To arrBatchNos.Length - 1
                    If gvBatches.GetRowCellValue(x, "Batch") = arrBatchNos(y) Then
                        gvBatches.SetRowCellValue(x, "CHECK", True)
                        Exit For
                    End If
                Next
            Next

            'refresh the parts list if a single batch has been added
            If myBatchNo <> "" Then
                ' popParts rebuilds arrBatchNos from the rows now ticked, so after a single-batch
                ' search only that batch remains remembered.
                popParts()
            End If

        Catch
            s3GBCode.cMsgBoxOK("Ok", "Error populating the batch list.", "Error", False, False)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Edit rules for the parts grid; they are skipped while bLoad is set during popParts.
    ''' </summary>
    Private Sub gvParts_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvParts.CellValueChanged
        If bLoad = True Then Exit Sub
        ' Any status other than Rejected clears Reason and zeroes Rej Qty. Rejected with a blank
        ' reason fills a reason from s3GBCode.GetText over s3MISSREASON rows with SYSID above 0.
        ' If Rej Qty is 0, it is then set to the full Qty.
        If e.Column.Name = "colStatus" Then
            If (e.Value <> "Rejected") Then
                gvParts.SetRowCellValue(e.RowHandle, "Reason", "")
                gvParts.SetRowCellValue(e.RowHandle, "Rej Qty", "0")
            Else
                'for no reason, set to first one or the one set in the db, if any
                If s3GBCode.FixNull(gvParts.GetRowCellValue(e.RowHandle, "Reason")) = "" Then
                    gvParts.SetRowCellValue(e.RowHandle, "Reason", s3GBCode.GetText("REASON", "s3MISSREASON", "SYSID>0", myDad))
                    If s3GBCode.FixNullInt(gvParts.GetRowCellValue(e.RowHandle, "Rej Qty")) = 0 Then
                        gvParts.SetRowCellValue(e.RowHandle, "Rej Qty", gvParts.GetRowCellValue(e.RowHandle, "Qty"))
                    End If
                End If
            End If
        End If

        ' Choosing a non-blank reason forces Rejected and, when Rej Qty is 0, rejects the full
        ' Qty.
        If e.Column.Name = "colReason" Then
            If (e.Value <> "") Then
                gvParts.SetRowCellValue(e.RowHandle, "Status", "Rejected")
                If s3GBCode.FixNullInt(gvParts.GetRowCellValue(e.RowHandle, "Rej Qty")) = 0 Then
                    gvParts.SetRowCellValue(e.RowHandle, "Rej Qty", gvParts.GetRowCellValue(e.RowHandle, "Qty"))
                End If
            End If
        End If

        ' Caps the rejected quantity at Qty. With Qty 5, entering 8 becomes 5 and entering 2 sets
        ' Rejected; 0 or less changes nothing.
        If e.Column.Name = "colRejQty" Then
            If e.Value > gvParts.GetRowCellValue(e.RowHandle, "Qty") Then
                gvParts.SetRowCellValue(e.RowHandle, "Rej Qty", gvParts.GetRowCellValue(e.RowHandle, "Qty"))
            ElseIf e.Value > 0 Then
                gvParts.SetRowCellValue(e.RowHandle, "Status", "Rejected")
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the agREASON id whose description matches reasonName and writes it to the s3sawlist
    ''' row with SYSID CurrentSawlistSysid. Errors from either command are swallowed, so a failed
    ''' lookup or update leaves the row as it was.
    ''' </summary>
    Sub AddReason(ByVal reasonName As String)
        Dim sID As String = ""
        Dim rsTemp As New OleDbCommand
        Dim SQL As String
        SQL = "Select sysREASON from agREASON WHERE sDESCRIPTION = ?"
        rsTemp.Connection = myDad.myOleConnection
        rsTemp.CommandText = SQL
        rsTemp.Parameters.AddWithValue("?", If(reasonName, ""))

        Try
            sID = rsTemp.ExecuteScalar
            Dim adaTemp As New OleDbCommand
            Dim SQL2 As String
            SQL2 = "Update s3sawlist set reason = ?  where sysid = ?"
            adaTemp.Connection = myDad.myOleConnection
            adaTemp.CommandText = SQL2
            adaTemp.Parameters.AddWithValue("?", If(sID, ""))
            adaTemp.Parameters.AddWithValue("?", If(CurrentSawlistSysid, ""))
            Try
                Dim s As Integer
                s = adaTemp.ExecuteScalar
            Catch
            End Try
        Catch
        End Try
    End Sub

    Private Sub gvParts_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvParts.CellValueChanging
        ' Keeps the pre-edit text of the focused cell in TempOldVal.
        TempOldVal = gvParts.GetFocusedRowCellValue(e.Column).ToString
    End Sub

    ''' <summary>
    ''' Paints Colour cells with the part's colour and Status cells green or red. A failure for one
    ''' cell, such as a null cCOL, is swallowed and leaves that cell with default styling.
    ''' </summary>
    Private Sub Generic_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles gvParts.RowCellStyle
        Try
            If e.Column.FieldName = "Colour" Then
                ' cCOL holds an ARGB integer. The black foreground set next is replaced at once by
                ' brightnessCheck, which picks Navy or AntiqueWhite.
                e.Appearance.BackColor = Color.FromArgb(sender.GetRowCellValue(e.RowHandle, "cCOL"))
                e.Appearance.ForeColor = Color.Black
                brightnessCheck(e.Appearance)
                ' "MIXED COLOURS" overrides the single colour with a vertical dim-grey to
                ' burlywood gradient.
                If sender.GetRowCellValue(e.RowHandle, "Colour") = "MIXED COLOURS" Then
                    e.Appearance.BackColor = Color.DimGray
                    e.Appearance.BackColor2 = Color.BurlyWood
                    e.Appearance.GradientMode = Drawing2D.LinearGradientMode.Vertical
                    e.Appearance.ForeColor = Color.Black
                End If
            End If
            If e.Column.FieldName = "Status" Then
                Dim svalue As String = sender.getrowcellvalue(e.RowHandle, "Status")
                Select Case svalue
                    Case "Accepted"
                        e.Appearance.BackColor = Color.LightGreen
                    Case "Rejected"
                        e.Appearance.BackColor = Color.Red
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets lblObject.ForeColor to Navy or AntiqueWhite by comparing perceived brightness. The
    ''' return value is never assigned, so the result is always False.
    ''' </summary>
    Function brightnessCheck(ByVal lblObject As Object) As Boolean
        ' The foreground is set to AntiqueWhite first, so the foreground brightness below is
        ' always that of AntiqueWhite.
        lblObject.ForeColor = Color.AntiqueWhite 'default
        Dim bg_r As Short 'background red
        Dim bg_g As Short 'background green
        Dim bg_b As Short 'background blue
        Dim fg_r As Short 'forground red
        Dim fg_g As Short 'forground green
        Dim fg_b As Short 'forground blue
        Dim diff As Long = 0
        Dim lngBackground As Long
        Dim lngForeground As Long

        'get the current background & forground values
        bg_r = CType(lblObject.backcolor.R.ToString(), Short)
        bg_g = CType(lblObject.backcolor.G.ToString(), Short)
        bg_b = CType(lblObject.backcolor.B.ToString(), Short)
        fg_r = CType(lblObject.forecolor.R.ToString(), Short)
        fg_g = CType(lblObject.forecolor.G.ToString(), Short)
        fg_b = CType(lblObject.forecolor.B.ToString(), Short)

        'calculate the perceived brightness of the selected color as follows
        '((R * 299) + (G * 587) + (B * 114)) / 1000
        lngBackground = CType(((bg_r * 299) + (bg_g * 587) + (bg_b * 114)) / 1000, Long)
        ' The Short channels are multiplied by Integer literals, so the products widen to Integer
        ' (255*587 would not fit in a Short). "/" gives a Double, which CType rounds to Long.
        lngForeground = CType(((fg_r * 299) + (fg_g * 587) + (fg_b * 114)) / 1000, Long)

        '(difference in brighness)
        'difference between the bighness of the background and the foreground 
        '(a difference of 125 has been determined to be 
        'the limit between readable and unreadable...)
        diff = lngForeground - lngBackground
        ' AntiqueWhite (250,235,215) gives (74750+137945+24510)/1000, rounded to 237. On white
        ' (255) the difference is -18, giving Navy; on black (0) it is 237, giving AntiqueWhite.
        ' AntiqueWhite is kept only when the background brightness is 112 or less.
        If diff < 125 Then
            lblObject.ForeColor = Color.Navy
        Else
            lblObject.ForeColor = Color.AntiqueWhite
        End If
    End Function

    ''' <summary>
    ''' KeyDown and KeyPress are both swallowed, so the status combo can only be changed by picking
    ''' from its list.
    ''' </summary>
    Private Sub CmStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmStatus.KeyDown
        e.Handled = True
    End Sub

    Private Sub CmStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmStatus.KeyPress
        e.Handled = True
    End Sub

    Private Sub CmStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmStatus.SelectedIndexChanged
        ' Indexes 0 and 1 hide the reason panel and any other index shows it. btnSetStatus_Click
        ' relies on pReason.Visible to decide whether to validate the reason.
        If CmStatus.SelectedIndex = 0 Or CmStatus.SelectedIndex = 1 Then
            pReason.Visible = False
        Else
            pReason.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' With chkboxIgnore checked, Accepted rows keep their current tick.
    ''' </summary>
    Private Sub BtnPartsTick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPartsTick.Click
        For x As Long = 0 To gvParts.RowCount - 1
            If chkboxIgnore.Checked Then
                If gvParts.GetRowCellValue(x, "Status") <> "Accepted" Then
                    gvParts.SetRowCellValue(x, "CHECK", True)
                End If
            Else
                gvParts.SetRowCellValue(x, "CHECK", True)
            End If
        Next
    End Sub

    Private Sub BtnPartsUntick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPartsUntick.Click
        For x As Long = 0 To gvParts.RowCount - 1
            If chkboxIgnore.Checked Then
                If gvParts.GetRowCellValue(x, "Status") <> "Accepted" Then
                    gvParts.SetRowCellValue(x, "CHECK", False)
                End If
            Else
                gvParts.SetRowCellValue(x, "CHECK", False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Saves every ticked part row straight to the database, one statement at a time. It then marks
    ''' the remembered batches checked in, sets their orders to cut, and reloads both grids.
    ''' </summary>
    Private Sub BtnPartsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPartsSave.Click
        Cursor.Current = Cursors.WaitCursor

        Dim x As Integer = 0
        Dim q As String = ""
        Dim iQ As Short = 0
        Dim sReason As String = ""
        Dim iReasonID As Long = 0
        Dim iSawID As Long = 0
        Dim iQty As Integer = 0
        Dim iRejQty As Integer = 0
        Dim iRemain As Integer = 0
        Dim iPreviousQuality As Short
        Dim sStockID As String
        Dim sColourID As String
        Dim sStockColourID As String
        Dim sColourLevel As String
        Dim sItemBatch As String

        'Add the currently viewed items to the database
        'i.e. stay on this form but update the db to reflect
        'the settings as viewed.
        For x = 0 To gvParts.RowCount - 1
            ' Rows are handled independently: once a row's statements have run, the row stays
            ' saved even if a later row fails.
            If gvParts.GetRowCellValue(x, "CHECK") = True Then
                q = gvParts.GetRowCellValue(x, "Status")
                ' Status text becomes the stored quality: 0 Not Checked, 1 Accepted, 2 Rejected.
                Select Case q
                    Case "Accepted"
                        iQ = 1
                    Case "Rejected"
                        iQ = 2
                    Case "Not Checked"
                        iQ = 0
                End Select
                sReason = s3GBCode.FixNull(gvParts.GetRowCellValue(x, "Reason"))
                ' The reason name is looked up as text with single quotes doubled, so names
                ' containing apostrophes still match.
                iReasonID = s3GBCode.GetID("SYSID", "s3MISSREASON", "REASON='" & sReason.Replace("'", "''") & "'", myDad)
                iSawID = gvParts.GetRowCellValue(x, "sysid")
                iQty = gvParts.GetRowCellValue(x, "Qty")
                iRejQty = s3GBCode.FixNullInt(gvParts.GetRowCellValue(x, "Rej Qty"))
                ' A blank, zero, negative or too-large Rej Qty means the whole row is rejected;
                ' for example, Qty 10 with Rej Qty 0 gives 10.
                If iRejQty > iQty Or iRejQty <= 0 Then
                    iRejQty = iQty
                End If

                ' Any error for this row is swallowed; the row is still unticked and the loop
                ' moves on.
                Try
                    iPreviousQuality = CType(gvParts.GetRowCellValue(x, "quality"), Short)
                    sStockID = gvParts.GetRowCellValue(x, "STOCKID").ToString
                    sColourID = gvParts.GetRowCellValue(x, "COLOURID").ToString
                    sStockColourID = GetStockColourID(sStockID, sColourID)
                    ' sColourLevel is the s3STOCKLEVELS SYSID found from the stock ID and the
                    ' stock-colour ID, and every stock update for this row targets it.
                    sColourLevel = GetColourLevelID(sStockID, sStockColourID)
                    sItemBatch = gvParts.GetRowCellValue(x, "Batch").ToString

                    'now reset the sawlist quality to what has just been set
                    'and update the store levels accordingly
                    If iQ = 0 Then
                        'only need to adjust stock level 
                        'if the original stat us was accepted
                        If iPreviousQuality = 1 Then
                            ' Going back to Not Checked from Accepted removes Qty from both
                            ' current and unallocated stock. The text "sCURRENT-10" is evaluated
                            ' by the database.
                            UpdateData("s3STOCKLEVELS", "sCURRENT", "sCURRENT-" & iQty.ToString, "SYSID=" & sColourLevel)
                            UpdateData("s3STOCKLEVELS", "sUNALLOCATED", "sUNALLOCATED-" & iQty.ToString, "SYSID=" & sColourLevel)
                        End If
                        UpdateData("s3SAWLIST", "QUALITY", iQ.ToString, "SYSID=" & iSawID.ToString)
                        UpdateData("s3SAWLIST", "REASON", iReasonID.ToString, "SYSID=" & iSawID.ToString)
                    End If

                    ' Accepted adds Qty to stock only when the row was Not Checked or Rejected
                    ' before; a row already Accepted gets no update at all.
                    If iQ = 1 Then
                        'for accepted, only change the stock level if
                        'the status isn't already accepted
                        If iPreviousQuality = 0 Or iPreviousQuality = 2 Then
                            UpdateData("s3STOCKLEVELS", "sCURRENT", "sCURRENT+" & iQty.ToString, "SYSID=" & sColourLevel)
                            UpdateData("s3STOCKLEVELS", "sUNALLOCATED", "sUNALLOCATED+" & iQty.ToString, "SYSID=" & sColourLevel)
                            UpdateData("s3SAWLIST", "QUALITY", iQ.ToString, "SYSID=" & iSawID.ToString)
                            UpdateData("s3SAWLIST", "REASON", iReasonID.ToString, "SYSID=" & iSawID.ToString)
                        End If
                    End If

                    ' Rejected first undoes any earlier acceptance, then either splits the row or
                    ' rejects it whole.
                    If iQ = 2 Then
                        If iPreviousQuality = 1 Then
                            'only remove the stock if it was previously accepted
                            UpdateData("s3STOCKLEVELS", "sCURRENT", "sCURRENT-" & iQty.ToString, "SYSID=" & sColourLevel)
                            UpdateData("s3STOCKLEVELS", "sUNALLOCATED", "sUNALLOCATED-" & iQty.ToString, "SYSID=" & sColourLevel)
                        End If
                        'rejection needs to be dealt with
                        'first work out how many left in the sawlist
                        iRemain = iQty - iRejQty
                        'if there are remaining, alter the sawlist item and add it's ID of the reject to the reject table with the new value
                        'and also re-add these remaining back into stock
                        If iRemain > 0 Then
                            ' Partial rejection example: Qty 10, Rej Qty 3, previously Accepted.
                            ' Stock drops by 10 above. The row gets REJQTY 3 and QTY 7, a new
                            ' sawlist row of 3 is added, and 3 go to the missing lists. The
                            ' original row becomes quality 1 with reason 0, and stock rises by 7,
                            ' a net change of -3.
                            UpdateData("s3SAWLIST", "REJQTY", iRejQty.ToString, "SYSID=" & iSawID.ToString)
                            UpdateData("s3SAWLIST", "QTY", iRemain.ToString, "SYSID=" & iSawID.ToString)
                            AddToSawList(iSawID, iReasonID, iRejQty)
                            AddToMissingLists(sColourID, sStockID, iRejQty, sItemBatch, iReasonID)
                            UpdateData("s3SAWLIST", "QUALITY", "1", "SYSID=" & iSawID.ToString)
                            UpdateData("s3SAWLIST", "REASON", "0", "SYSID=" & iSawID.ToString)
                            UpdateData("s3STOCKLEVELS", "sCURRENT", "sCURRENT+" & iRemain.ToString, "SYSID=" & sColourLevel)
                            UpdateData("s3STOCKLEVELS", "sUNALLOCATED", "sUNALLOCATED+" & iRemain.ToString, "SYSID=" & sColourLevel)
                        Else
                            ' Whole rejection keeps QTY and sets REJQTY to it. The missing-list
                            ' entry is added only when the row was not already Rejected, so saving
                            ' a rejected row again does not add a second entry.
                            UpdateData("s3SAWLIST", "REJQTY", iRejQty.ToString, "SYSID=" & iSawID.ToString)
                            UpdateData("s3SAWLIST", "QUALITY", iQ.ToString, "SYSID=" & iSawID.ToString)
                            UpdateData("s3SAWLIST", "REASON", iReasonID.ToString, "SYSID=" & iSawID.ToString)
                            If iPreviousQuality <> 2 Then
                                'add to missing lists that part reject 
                                AddToMissingLists(sColourID, sStockID, iRejQty, sItemBatch, iReasonID)
                            End If
                        End If
                    End If
                Catch
                End Try
                'reset the check because it'll still be ticked, 
                'and only because it's on screen.
                'NOTE: Not needed as the list is cleared anyway later
                gvParts.SetRowCellValue(x, "CHECK", False)
            End If
        Next

        'now the main updates have happened, set the batches to checked
        Try
            ' Every remembered batch is marked CHECKIN=1 after the row loop, whether or not any of
            ' its rows were ticked.
            For x = 1 To arrBatchNos.Length - 1
                UpdateData("s3ORDERBATCH", "CHECKIN", "1", "BATCHNO=" & NumericLiteral(arrBatchNos(x)))
            Next
        Catch
            s3GBCode.cMsgBoxOK("Ok", "Error setting batch checkin status.", "Error", False, False)
        End Try

        'they have been checked in, set the order status to cut if they've all been cut
        Try
            ' Runs after the check-in loop, so orders are set to cut only once their batches are
            ' flagged.
            For x = 1 To arrBatchNos.Length - 1
                SetOrdersCut(arrBatchNos(x))
            Next
        Catch
            s3GBCode.cMsgBoxOK("Ok", "Error setting orders to cut.", "Error", False, False)
        End Try


        ' popParts runs before popBatches below, so it still reads the ticks on screen. popBatches
        ' then re-ticks from the arrBatchNos that popParts has just rebuilt.
        Cursor.Current = Cursors.Default

        'all done, reload the screen.
        popParts()
        'refresh the batch lists
        popBatches()
        s3GBCode.cMsgBoxOK("Ok", "The ticked parts status's have been changed.", "Done", False, False)

    End Sub

    ''' <summary>
    ''' Records a rejected quantity in s3MISSINGLIST, flagged as coming from quality control, and in
    ''' s3ORDERMISSING with order -1.
    ''' </summary>
    Private Sub AddToMissingLists(ByVal sColID As String, ByVal sPartID As String, ByVal iRejQty As Integer, ByVal sBatchNo As String, ByVal iReason As Long)
        ' NOTE: This is needed to deal with the parts that are rejected but being readded in from a batch with no colour/part missing message.

        Dim SQL As String = ""
        Dim rsTemp As New OleDbCommand

        ' The user id and a timestamp are written into the text. The other values bind
        ' positionally in the order COLORID, PARTID, QTY, BATCHNO, REASON.
        SQL = "INSERT INTO s3MISSINGLIST (COLORID,PARTID,QTY,BATCHNO,sUSER,sTIME,REASON,bFROMQC) VALUES ("
        SQL = SQL & "?,"
        SQL = SQL & "?,"
        SQL = SQL & "?,"
        SQL = SQL & "?,"
        SQL = SQL & myDad.UserId.ToString & ","
        SQL = SQL & "'" & Format(Now(), "MM/dd/yyyy HH:mm:ss") & "',"
        SQL = SQL & "?,"
        SQL = SQL & "'True')"
        rsTemp.CommandText = SQL
        rsTemp.Connection = myDad.myOleConnection
        Try
            rsTemp.Parameters.Clear()
            ' Long.Parse throws on a blank or non-numeric ID, for example a null COLOURID read as
            ' "". The catch below then skips this insert.
            rsTemp.Parameters.AddWithValue("?", Long.Parse(sColID, Globalization.CultureInfo.InvariantCulture))
            rsTemp.Parameters.AddWithValue("?", Long.Parse(sPartID, Globalization.CultureInfo.InvariantCulture))
            rsTemp.Parameters.AddWithValue("?", iRejQty)
            rsTemp.Parameters.AddWithValue("?", Long.Parse(sBatchNo, Globalization.CultureInfo.InvariantCulture))
            rsTemp.Parameters.AddWithValue("?", iReason)
            rsTemp.ExecuteScalar()
        Catch ex As Exception
            ' Exception.  Already exists.
        End Try

        ' The second insert has its own Try, so it runs even if the first failed. Parameters.Clear
        ' is needed because the same command object is reused.
        SQL = "INSERT INTO s3ORDERMISSING (COLORID,PARTID,QTY,ORDERID) VALUES ("
        SQL = SQL & "?,"
        SQL = SQL & "?,"
        SQL = SQL & "?,-1)"
        rsTemp.CommandText = SQL
        rsTemp.Connection = myDad.myOleConnection
        Try
            rsTemp.Parameters.Clear()
            rsTemp.Parameters.AddWithValue("?", Long.Parse(sColID, Globalization.CultureInfo.InvariantCulture))
            rsTemp.Parameters.AddWithValue("?", Long.Parse(sPartID, Globalization.CultureInfo.InvariantCulture))
            rsTemp.Parameters.AddWithValue("?", iRejQty)
            rsTemp.ExecuteScalar()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clones sawlist row iFromID as a new row carrying only the rejected quantity, with a new id
    ''' from s3GBCode.GetNewSeed and the reason, for the partial-rejection case in
    ''' BtnPartsSave_Click.
    ''' </summary>
    Private Sub AddToSawList(ByVal iFromID As Long, ByVal iReason As Long, ByVal iRejQty As Integer)
        Dim iNewSawID As Long
        Dim SQL As String = ""
        Dim rsTemp As New OleDbCommand

        iNewSawID = s3GBCode.GetNewSeed(myDad)
        'not and insert, so do first then update like other data
        SQL = "INSERT INTO s3SAWLIST SELECT "
        SQL = SQL & iNewSawID.ToString & ","
        SQL = SQL & "SAW,"
        SQL = SQL & "COLOUR,"
        SQL = SQL & "PART,"
        SQL = SQL & "MATERIAL,"
        SQL = SQL & iRejQty.ToString & ","
        SQL = SQL & "CUTstatus,"
        SQL = SQL & "'" & Format(Now(), "MM/dd/yyyy") & "',"
        SQL = SQL & "'" & Format(Now(), "HH:mm:ss") & "',"
        SQL = SQL & myDad.UserId.ToString & ","
        SQL = SQL & "CUTDATE,"
        SQL = SQL & "BATCHNO,"
        SQL = SQL & "BATCHSEQ,"
        SQL = SQL & "MISSING,"
        SQL = SQL & "null,"
        SQL = SQL & "null,"
        SQL = SQL & "null,"
        SQL = SQL & "null,"
        SQL = SQL & "null,"
        SQL = SQL & "null,"
        SQL = SQL & "2,"
        SQL = SQL & iReason.ToString & ","
        SQL = SQL & "null,"
        SQL = SQL & iFromID.ToString
        ' If no row has SYSID iFromID, the SELECT returns nothing and no row is inserted.
        SQL = SQL & " FROM s3SAWLIST WHERE SYSID=" & iFromID.ToString
        rsTemp.CommandText = SQL
        rsTemp.Connection = myDad.myOleConnection
        Try
            rsTemp.ExecuteScalar()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets ORDPROGRESS to s3GBCode.cnstCUT on every distinct order in the batch; any error is
    ''' swallowed.
    ''' </summary>
    Private Sub SetOrdersCut(ByVal myBatch As String)
        Try
            Dim SQL As String = "SELECT DISTINCT ORDERID from s3ORDERBATCH where BATCHNO=" & NumericLiteral(myBatch)
            Dim rsTemp As New ADODB.Recordset
            rsTemp.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsTemp.RecordCount > 0 Then
                rsTemp.MoveFirst()
                Do While rsTemp.EOF = False
                    UpdateData("s3ORDERS", "ORDPROGRESS", s3GBCode.cnstCUT, "SYSID=" & NumericLiteral(rsTemp.Fields("ORDERID").Value.ToString))
                    rsTemp.MoveNext()
                Loop
            End If
            rsTemp.Close()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 when the batch has no rows with CutSTATUS below 3 and is not checked in, 1 when
    ''' such rows remain, and 2 when CHECKIN is True, which overrides 1.
    ''' </summary>
    Private Function CheckBatch(ByVal bNo As String) As Short
        Dim iBatchStatus As Short = 0
        Dim rsTemp As New OleDbCommand
        Dim SQL As String
        SQL = "SELECT COUNT(SYSID) from s3SAWLIST where BATCHNO=? AND CutSTATUS<3"
        rsTemp.Connection = myDad.myOleConnection
        rsTemp.CommandText = SQL
        rsTemp.Parameters.AddWithValue("?", If(bNo, ""))
        If rsTemp.ExecuteScalar() > 0 Then
            'still items to cut
            iBatchStatus = 1
        End If
        ' The same command is reused, so the bNo parameter is still attached for this query.
        SQL = "SELECT CHECKIN from s3ORDERBATCH where BATCHNO=?"
        rsTemp.CommandText = SQL
        If rsTemp.ExecuteScalar() = True Then
            'already checked in
            iBatchStatus = 2
        End If
        rsTemp.Dispose()
        Return iBatchStatus
    End Function

    Private Function GetStockColourID(ByVal myStockID As String, ByVal myColourID As String) As Long
        ' The stock and colour IDs go through NumericLiteral, so non-numeric input becomes NULL
        ' and no stock-colour row matches.
        Return s3GBCode.GetID("SYSID", "s3STOCKCOLOURS", "sSTOCKID=" & NumericLiteral(myStockID) & " AND sCOLOURID=" & NumericLiteral(myColourID), myDad)
    End Function

    ''' <summary>
    ''' Turns an integer string into canonical invariant text for direct use in SQL, or returns
    ''' "NULL" when it will not parse. For example, "00123" gives "123" and "12a" gives "NULL".
    ''' "=NULL" matches no row in SQL.
    ''' </summary>
    Private Function NumericLiteral(ByVal value As String) As String
        Dim n As Long
        If Long.TryParse(value, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, n) Then
            Return n.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    Private Function GetColourLevelID(ByVal myStockID As String, ByVal myColourID As String) As Long
        ' Same lookup shape as GetStockColourID, against s3STOCKLEVELS.
        Return s3GBCode.GetID("SYSID", "s3STOCKLEVELS", "sSTOCKID=" & NumericLiteral(myStockID) & " AND sCOLOURID=" & NumericLiteral(myColourID), myDad)
    End Function

    ''' <summary>
    ''' Copies CmStatus and CmReason to every ticked parts row. A reason is required only when the
    ''' reason panel is visible; otherwise the reason is cleared.
    ''' </summary>
    Private Sub btnSetStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetStatus.Click
        'set the status of all the checked items in the control to the value of the 
        'set status control
        Dim x As Integer = 0
        Dim bInvalidReason As Boolean = False
        If pReason.Visible = True Then
            ' A GetID result of 0 is treated as an unknown reason, and nothing is changed.
            If s3GBCode.GetID("SYSID", "s3MISSREASON", "REASON='" & s3GBCode.CheckString(CmReason.Text) & "'", myDad) = 0 Then
                bInvalidReason = True
            End If
        Else
            CmReason.Text = ""
        End If

        If bInvalidReason = False Then
            x = 0
            Cursor.Current = Cursors.WaitCursor
            For x = 0 To gvParts.RowCount - 1
                ' These writes happen with bLoad False, so gvParts_CellValueChanged applies its
                ' rules to each of them.
                If gvParts.GetRowCellValue(x, "CHECK") = True Then
                    gvParts.SetRowCellValue(x, "Status", CmStatus.Text)
                    gvParts.SetRowCellValue(x, "Reason", CmReason.Text)
                End If
            Next
            Cursor.Current = Cursors.Default
        Else
            s3GBCode.cMsgBoxOK("Ok", "The reason specified isn't a valid one. Please check and amend.", "Reason Problem", False, False)
            CmReason.Focus()
            CmReason.SelectAll()
        End If
    End Sub

    Private Sub btnRefreshBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshBatch.Click
        ' Full refresh that also forgets the remembered ticks, so every batch comes back unticked.
        popBatches("", True)
    End Sub

    ''' <summary>
    ''' Builds an INSERT from raw text; myFields and myValues must already be valid SQL, with
    ''' literals quoted by the caller.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim sSql As String
        sSql = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        Dim oTemp As New OleDbCommand
        oTemp.CommandText = sSql
        oTemp.Connection = myDad.myOleConnection
        oTemp.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' mySetVal is written as raw SQL, so it can be an expression such as "sCURRENT+7". Callers
    ''' build myWhere from numeric ToString output or NumericLiteral.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim sSql As String
        sSql = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        Dim oTemp As New OleDbCommand
        oTemp.CommandText = sSql
        oTemp.Connection = myDad.myOleConnection
        oTemp.ExecuteScalar()
    End Sub

    Private Sub txtFindBatch_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFindBatch.ButtonPressed
        ' The search button lists just the typed batch, ticked, and loads its parts.
        popBatches(txtFindBatch.Text)
    End Sub

    Private Sub txtFindBatch_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindBatch.EditValueChanged
    End Sub

    Private Sub txtFindBatch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindBatch.KeyDown
        ' Enter starts the same single-batch search as the button.
        If e.KeyCode = Keys.Enter Then popBatches(txtFindBatch.Text)
    End Sub

    Private Sub txtFindBatch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindBatch.KeyPress
        ' Only digits and backspace reach the box, so batch searches are numeric.
        If Not Char.IsNumber(e.KeyChar) Then
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The CHECK cell turns yellow when a batch's accepted quantity differs from its total;
    ''' Accepted and Rejected cells are always green and red.
    ''' </summary>
    Private Sub gvBatches_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles gvBatches.RowCellStyle
        Try
            If sender.getrowcellvalue(e.RowHandle, "Accepted") <> sender.getrowcellvalue(e.RowHandle, "Tot Parts") Then
                If e.Column.FieldName = "CHECK" Then
                    e.Appearance.BackColor = Color.Yellow
                End If
            End If
            If e.Column.FieldName = "Accepted" Then
                e.Appearance.BackColor = Color.LightGreen
            End If
            If e.Column.FieldName = "Rejected" Then
                e.Appearance.BackColor = Color.Red
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
