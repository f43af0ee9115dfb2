' Copies list prices between stock ranges and fills the range, range-category and customer-type
' grids for this form. Product-type codes come from the cboxTypes drop-down, which is reloaded
' from the database each time it opens, and collect in lboxProdTypes. btnReplace reads the
' matching costing rows through ADODB on myDad.myConnection, then writes each price back with an
' OleDb command on myDad.myOleConnection, logging every row in lvChanges. PopRangesList runs from
' the refresh button or when the second tab opens, and GridViewRanges_RowStyle colours its range
' rows by availability.
Imports ADODB
Imports System.Data.OleDb
Imports DevExpress.XtraGauges.Core.Model, DevExpress.XtraGauges.Core.Drawing, DevExpress.XtraGauges.Win.Gauges.Linear
Imports DevExpress.XtraCharts, DevExpress.XtraCharts.Wizard

Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies list prices from the ticked range in lvRanges onto the selected range, but only for
    ''' stock whose type code is in lboxProdTypes. It reads every costing row of the selected range,
    ''' together with that stock's price in the ticked range, and then updates the rows one at a
    ''' time.
    ''' </summary>
    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        Dim Mess As Boolean = False

        ' Each check runs only if the ones before it passed, so SelectedItems(0) and
        ' CheckedItems(0) are never read on an empty collection.
        If Mess = False Then
            If lvRanges.SelectedItems.Count < 1 Or lvRanges.CheckedItems.Count > 1 Or lvRanges.CheckedItems.Count < 1 Then
                Mess = True
                Call cMsgBoxOK("Ok", "You must select 1 Range and Tick 1 Range for this process to run correctly.", "Error", False, False)
            End If
        End If

        If Mess = False Then
            ' Compares list positions, so ticking the selected row itself is refused even though
            ' both counts equal 1.
            If lvRanges.SelectedItems(0).Index = lvRanges.CheckedItems(0).Index Then
                Mess = True
                Call cMsgBoxOK("Ok", "You cannot have the Same Range Ticked and Selected. The Ticked Range must be different from the Selected one.", "Error", False, False)
            End If
        End If

        If Mess = False Then
            If lboxProdTypes.Items.Count < 1 Then
                Mess = True
                Call cMsgBoxOK("Ok", "You must add at least 1 product type to the list to be updated.", "Error", False, False)
            End If
        End If

        If Mess = False Then
            ' The update goes ahead only when cMsgBox returns 1, the value this code takes to mean
            ' the first button, Yes.
            If cMsgBox("Yes", "No", "Replace " & lvRanges.SelectedItems(0).SubItems(0).Text & " List Prices with that of " & lvRanges.CheckedItems(0).SubItems(0).Text & "?", "Please Confirm", False, False) = 1 Then
                Cursor.Current = Cursors.WaitCursor

                lvChanges.Items.Clear()

                Dim sSQL As String = ""
                Dim sSQL2 As String = ""
                Dim cmdD As New OleDbCommand
                Dim rsD As New ADODB.Recordset
                Dim norecords As Integer = 0
                ' The text of the third column of the ticked row is used as its range id. It feeds
                ' the subquery that looks up the source price.
                Dim mySel2 As String = lvRanges.CheckedItems(0).SubItems(2).Text
                Dim myProdTypes As String = ""
                Dim pos As Short = 0

                With myDad
                    ' Builds one placeholder per product type, and Mid then drops the trailing
                    ' comma. For example, 3 types give "?,?," plus "?," and end as "?,?,?".
                    For pos = 0 To lboxProdTypes.Items.Count - 1
                        myProdTypes = myProdTypes + "?,"
                    Next
                    myProdTypes = Mid(myProdTypes, 1, Len(myProdTypes) - 1)

                    sSQL = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKTYPES.sTYPECODE, "
                    sSQL += "s3RANGES.rRANGENAME, s3STOCKRANGECOSTING.SYSID, s3STOCKRANGECOSTING.sSTOCKID, "
                    sSQL += "s3STOCKRANGECOSTING.sLISTPRICE, s3STOCKRANGECOSTING.sRANGEID, "
                    ' LIST is the same stock item's list price in the ticked range, or 0 when that
                    ' range has no costing row for the item.
                    sSQL += "ISNULL "
                    sSQL += "((SELECT sLISTPRICE "
                    sSQL += "FROM s3STOCKRANGECOSTING AS s3STOCKRANGECOSTING_1 "
                    sSQL = sSQL & "WHERE (sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID) AND (sRANGEID = ?)), 0) AS LIST "
                    sSQL += "FROM s3STOCKDESCRIPTION INNER JOIN "
                    sSQL += "s3STOCKRANGECOSTING AS s3STOCKRANGECOSTING ON "
                    sSQL += "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID LEFT OUTER JOIN "
                    sSQL += "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID LEFT OUTER JOIN "
                    sSQL += "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
                    ' The single placeholder here takes the selected range's id, so only that
                    ' range's rows are read and updated.
                    sSQL = sSQL & "WHERE (s3STOCKRANGECOSTING.sRANGEID IN (?)) "
                    sSQL = sSQL & "AND (s3STOCKTYPES.sTYPECODE IN (" & myProdTypes & ")) "
                    sSQL += "ORDER BY s3STOCKDESCRIPTION.sOURCODE"

                    Dim cmdS As New ADODB.Command
                    cmdS.ActiveConnection = myDad.myConnection
                    cmdS.CommandText = sSQL
                    ' ADODB binds ? markers by position, so parameters must be appended in the
                    ' order they appear in the SQL. First comes the ticked range id in the
                    ' subquery, then the selected range id, then each product type in list order.
                    cmdS.Parameters.Append(cmdS.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, mySel2))
                    cmdS.Parameters.Append(cmdS.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, lvRanges.SelectedItems(0).SubItems(2).Text))
                    For pos = 0 To lboxProdTypes.Items.Count - 1
                        cmdS.Parameters.Append(cmdS.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, lboxProdTypes.Items(pos).ToString))
                    Next

                    ' A keyset cursor supplies a real RecordCount, which the code uses as a guard
                    ' and as the progress bar maximum.
                    rsD.Open(cmdS, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    If rsD.RecordCount > 0 Then
                        rsD.MoveFirst()
                        pb1.Value = 0
                        pb1.Maximum = rsD.RecordCount
                        Do While rsD.EOF = False
                            ' Rows with LIST equal to 0 are skipped and logged nowhere. Items
                            ' missing from the ticked range, or priced at 0 there, keep their
                            ' current price.
                            If rsD.Fields("LIST").Value <> 0 Then
                                sSQL2 = "UPDATE s3STOCKRANGECOSTING SET sLISTPRICE=? WHERE SYSID=?"
                                cmdD.CommandText = sSQL2
                                cmdD.Connection = .myOleConnection
                                cmdD.Parameters.Clear()
                                ' OleDb also binds ? by position, so the @ names are ignored and
                                ' the price must be added before the row id.
                                cmdD.Parameters.AddWithValue("@LIST", rsD.Fields("LIST").Value)
                                cmdD.Parameters.AddWithValue("@SYSID", rsD.Fields("SYSID").Value)

                                Try
                                    ' Each update runs in its own Try, so one failed row is logged
                                    ' with a star and the loop carries on with the next.
                                    cmdD.ExecuteScalar()
                                    lvChanges.Items.Add("OK. Code " + rsD.Fields("sOURCODE").Value + " price " + rsD.Fields("sLISTPRICE").Value.ToString + " was replaced with " + rsD.Fields("LIST").Value.ToString)
                                Catch ex As Exception
                                    lvChanges.Items.Add("* Code " + rsD.Fields("sOURCODE").Value + " price was not changed due to an error.")
                                End Try
                            End If
                            rsD.MoveNext()
                            ' The bar steps once per record, skipped or not, so it ends exactly at
                            ' Maximum.
                            pb1.Value = pb1.Value + 1
                        Loop
                    End If
                End With

                rsD.Close()

                Cursor.Current = Cursors.Default
                pb1.Value = 0
                Call cMsgBoxOK("Ok", "The Range prices were updated based on the Ticked Range and product types.", "Complete", False, False)
                ' Centres the change-log panel over pMain before showing it.
                pSuppChanges.Left = (pMain.Width / 2) - (pSuppChanges.Width / 2)
                pSuppChanges.Top = (pMain.Height / 2) - (pSuppChanges.Height / 2)
                pSuppChanges.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the type list from s3STOCKTYPES every time the drop-down opens, so new types appear
    ''' without reopening the form.
    ''' </summary>
    Private Sub cboxTypes_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxTypes.DropDown
        Dim sSQL As String
        sSQL = "SELECT * FROM s3STOCKTYPES ORDER BY sTYPECODE ASC"
        Dim rsP As New ADODB.Recordset

        rsP.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        cboxTypes.Items.Clear()

        If rsP.RecordCount > 0 Then
            rsP.MoveFirst()
            Do While rsP.EOF = False
                cboxTypes.Items.Add(rsP.Fields("sTYPECODE").Value.ToString)
                rsP.MoveNext()
            Loop
        End If

        rsP.Close()
    End Sub

    Private Sub cboxTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxTypes.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Blank or whitespace-only text and codes already in the list are ignored. The text is added
    ''' exactly as typed, without trimming.
    ''' </summary>
    Private Sub btnAddType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddType.Click
        If Trim(cboxTypes.Text) <> "" Then
            If lboxProdTypes.Items.Contains(cboxTypes.Text) = False Then
                lboxProdTypes.Items.Add(cboxTypes.Text)
            End If
        End If
    End Sub

    Private Sub btnAddType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btnAddType.KeyPress
        ' When AllowNumber returns True for the key, the press is marked handled so the control
        ' does no further processing of it.
        If AllowNumber(e.KeyChar) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnDelType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelType.Click
        If lboxProdTypes.SelectedItems.Count <> 0 Then
            ' Removes only the item at SelectedIndex, even when several items are selected.
            lboxProdTypes.Items.RemoveAt(lboxProdTypes.SelectedIndex)
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call PopRangesList()
    End Sub
    ''' <summary>
    ''' Fills three grids: ranges whose category is not 'NOT REQUIRED', the category types
    ''' themselves, and ranges whose category is 'NOT REQUIRED'. The first and third honour
    ''' chkHideUnAvail.
    ''' </summary>
    Private Sub PopRangesList()
        Dim da, dc, dc2 As OleDb.OleDbDataAdapter
        Dim dt, dt2, dt3 As DataTable
        Dim x As Short
        Dim dtv As System.Data.DataTable
        ' Binding an empty table first clears the grid before its columns are rebuilt.
        dtv = New DataTable("Clear")
        GridRanges.DataSource = dtv

        x = 0

        ' The Tick column is added before Fill, so it becomes column 0 and the query's columns
        ' follow it.
        Dim False_boolColumn As New DataColumn("Tick")
        False_boolColumn.DataType = GetType(Boolean)
        False_boolColumn.DefaultValue = False

        Dim sql As String

        sql = ""

        If chkHideUnAvail.Checked = True Then
            ' Ranges with no category type fall out of both this grid and gridCat0, because a NULL
            ' description fails both the <> and the = test.
            sql = " WHERE s3RANGES.rAVAILABLE='True' AND s3RANGECATTYPES.RDESCRIPTION <> 'NOT REQUIRED' "
        Else
            sql = " WHERE s3RANGECATTYPES.RDESCRIPTION <> 'NOT REQUIRED' "
        End If

        Dim sSQL As String = ""

        sSQL = "SELECT s3RANGES.SYSID AS ID, s3RANGES.rRANGENAME AS Range, s3RANGES.rAVAILABLE as Available, ISNULL(s3PRICEGROUPS.pPRICEGROUP, '0') AS PG, " & _
            "  ISNULL(s3RANGECATTYPES.rDESCRIPTION, '') AS [Cat Type] " & _
            "FROM s3RANGES LEFT OUTER JOIN " & _
            "s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID LEFT OUTER JOIN " & _
            "s3PRICEGROUPS ON s3RANGES.rPRICEGROUP = s3PRICEGROUPS.SYSID " & sql & "ORDER BY rRANGENAME ASC"

        GridViewRanges.Columns.Clear()
        da = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        dt = New DataTable("Ranges")
        dt.Columns.Add(False_boolColumn)
        da.Fill(dt)
        Me.GridRanges.DataSource = dt
        GridViewRanges.Columns.Item("ID").Visible = False
        GridViewRanges.Columns.Item("Tick").Width = 40
        GridViewRanges.Columns.Item("Tick").OptionsColumn.ShowCaption = False
        GridViewRanges.Columns.Item("Range").Width = 200
        GridViewRanges.Columns.Item("Available").Width = 70
        GridViewRanges.Columns.Item("PG").Width = 40
        GridViewRanges.Columns.Item("Cat Type").Width = 100

        ' Starts at 1, so every column except Tick at index 0 is read-only and only the tick box
        ' can be edited.
        For x = 1 To GridViewRanges.Columns.Count - 1 Step 1
            GridViewRanges.Columns.Item(x).OptionsColumn.AllowEdit = False
        Next

        ' A DataColumn can belong to only one DataTable, so each grid gets its own Tick column.
        Dim False_boolColumn2 As New DataColumn("Tick")
        False_boolColumn2.DataType = GetType(Boolean)
        False_boolColumn2.DefaultValue = False

        sSQL = "SELECT SYSID as ID, RCODE AS [Code], RDESCRIPTION AS [Description] FROM s3RANGECATTYPES WHERE s3RANGECATTYPES.RDESCRIPTION <> 'NOT REQUIRED' ORDER BY RDESCRIPTION"
        dc = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        dt2 = New DataTable("RangesCat")
        dt2.Columns.Add(False_boolColumn2)
        dc.Fill(dt2)
        Me.GridRangeCat.DataSource = dt2
        grdViewRangeCat.Columns.Item("ID").Visible = False
        grdViewRangeCat.Columns.Item("Tick").Width = 40
        grdViewRangeCat.Columns.Item("Tick").OptionsColumn.ShowCaption = False
        For x = 1 To grdViewRangeCat.Columns.Count - 1 Step 1
            grdViewRangeCat.Columns.Item(x).OptionsColumn.AllowEdit = False
        Next

        ' Reuses the same range query with the opposite category test for the 'NOT REQUIRED' grid.
        If chkHideUnAvail.Checked = True Then
            sql = " WHERE s3RANGES.rAVAILABLE='True' AND s3RANGECATTYPES.RDESCRIPTION = 'NOT REQUIRED' "
        Else
            sql = " WHERE s3RANGECATTYPES.RDESCRIPTION = 'NOT REQUIRED' "
        End If

        Dim False_boolColumn3 As New DataColumn("Tick")
        False_boolColumn3.DataType = GetType(Boolean)
        False_boolColumn3.DefaultValue = False

        sSQL = "SELECT s3RANGES.SYSID AS ID, s3RANGES.rRANGENAME AS Range, s3RANGES.rAVAILABLE as Available, ISNULL(s3PRICEGROUPS.pPRICEGROUP, '0') AS PG, " & _
            "  ISNULL(s3RANGECATTYPES.rDESCRIPTION, '') AS [Cat Type] " & _
            "FROM s3RANGES LEFT OUTER JOIN " & _
            "s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID LEFT OUTER JOIN " & _
            "s3PRICEGROUPS ON s3RANGES.rPRICEGROUP = s3PRICEGROUPS.SYSID " & sql & "ORDER BY rRANGENAME ASC"

        dc2 = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        dt3 = New DataTable("RangesCat")
        dt3.Columns.Add(False_boolColumn3)
        dc2.Fill(dt3)
        Me.gridCat0.DataSource = dt3
        grdViewCat0.Columns.Item("ID").Visible = False
        grdViewCat0.Columns.Item("Tick").Width = 40
        grdViewCat0.Columns.Item("Tick").OptionsColumn.ShowCaption = False
        For x = 1 To grdViewCat0.Columns.Count - 1 Step 1
            grdViewCat0.Columns.Item(x).OptionsColumn.AllowEdit = False
        Next
    End Sub
    ''' <summary>
    ''' Colours range rows red when Available is False and green otherwise. Any error while reading
    ''' or comparing the cell is swallowed and leaves that row's default look.
    ''' </summary>
    Private Sub GridViewRanges_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewRanges.RowStyle
        Try
            If GridViewRanges.GetRowCellValue(e.RowHandle, "Available") = False Then
                e.Appearance.BackColor = Color.Red
                e.Appearance.ForeColor = Color.White
            Else
                e.Appearance.BackColor = Color.Green
                e.Appearance.ForeColor = Color.White
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnRefeshCustTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Reloads the customer types with a hidden BLOCKCOUNT, the number of agSTOCKCUSTTYPEBLOCK rows
    ''' for each type. Any failure shows one generic error message.
    ''' </summary>
    Private Sub PopCustTypes()
        Try
            Dim da As OleDb.OleDbDataAdapter
            Dim dt As DataTable
            Dim RowIndex As Integer
            Dim sSQL As String

            RowIndex = 0
            ' Saves the focused row position, or 0 when no row is focused, so it can be restored
            ' after the reload.
            If gvCustTypes.FocusedRowHandle >= 0 Then
                RowIndex = gvCustTypes.FocusedRowHandle
            End If

            Dim dtv As System.Data.DataTable
            dtv = New DataTable("Clear")
            gcCustTypes.DataSource = dtv

            sSQL = ""

            sSQL = "SELECT s3CUSTOMERTYPES.SYSID AS ID, s3CUSTOMERTYPES.DESCRIPTION AS [Customer Type], s3CUSTOMERTYPES.CODE AS Code, "
            sSQL += "(SELECT COUNT(SYSSTOCKCUSTTYPEBLOCK) FROM agSTOCKCUSTTYPEBLOCK WHERE iCUSTTYPEID=s3CUSTOMERTYPES.SYSID) AS BLOCKCOUNT "
            sSQL += "FROM s3CUSTOMERTYPES LEFT OUTER JOIN "
            sSQL += "s3STAFFDIVISIONS ON s3CUSTOMERTYPES.DIVISIONID = s3STAFFDIVISIONS.SYSID "
            sSQL += "ORDER BY s3CUSTOMERTYPES.DESCRIPTION"

            da = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
            dt = New DataTable("CustTypes")
            da.Fill(dt)
            Me.gcCustTypes.DataSource = dt

            gvCustTypes.Columns.Item("ID").Visible = False
            gvCustTypes.Columns.Item("BLOCKCOUNT").Visible = False
            gvCustTypes.Columns.Item("Customer Type").Width = 200
            gvCustTypes.Columns.Item("Code").Width = 60

            ' Restores the focus by position, not by record, so after changes the same row number
            ' may hold a different type.
            gvCustTypes.FocusedRowHandle = RowIndex

            ' The second panel is disabled only when both the customer-type grid and the blocked
            ' grid are empty.
            If gvCustTypes.RowCount = 0 And gvBlocked.RowCount = 0 Then
                SplitContainerControl1.Panel2.Enabled = False
            Else
                SplitContainerControl1.Panel2.Enabled = True
            End If
        Catch ex As Exception
            Call cMsgBoxOK("Ok", "Error Populating the Customer Types List.", "Error", False, False)
        End Try
    End Sub

    Private Sub tcRanges_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcRanges.SelectedIndexChanged
        ' Index 1 is the second tab. The range grids are re-queried each time it is opened.
        If tcRanges.SelectedIndex = 1 Then
            Call PopRangesList()
        End If
    End Sub
End Class
