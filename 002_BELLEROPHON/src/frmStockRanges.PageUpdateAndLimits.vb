' Loads the stock-range page of the form for one stock record and keeps its grids, totals and
' buttons in step with the chosen range. updatePage binds the range grid with an editable Check
' column, works out a margin from the average cost against supplier costs, clears the supplier and
' customer-limit panels and then hands off to RangeChange when ranges exist. The other routines
' fill allocation sums, min/max limits and the customer-type limit grid for a stock and range, and
' a button runs the pending statement held in updateSQL. Shared state includes the reused myCMD
' command, currStockID, bLoading, rangesHandle, rangeID and updateSQL.
Imports System.Windows.Forms
Imports System.Math
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports
Imports DevExpress.XtraBars
Imports System.ComponentModel

Imports ADODB
Imports DevExpress.Data.Filtering


Partial Public Class frmStockRanges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records recID in currStockID, which the limits button later uses. It binds the range grid
    ''' before RangeChange runs, because RangeChange only runs when that grid has rows.
    ''' </summary>
    Public Sub updatePage(ByVal recID As Integer)
        Dim oColumnCheck As DataColumn
        Dim s As String
        Dim oColChk As DataColumn
        Dim rsRanges As Recordset, sSQL As String, oDTRanges As DataTable, oDARanges As OleDb.OleDbDataAdapter
        myCMD.Connection = myDad.myOleConnection
        currStockID = recID
        bLoading = True
        ' The Check column is added after Fill, so it never comes from the query. DefaultValue
        ' False makes every loaded row start unchecked.
        oColumnCheck = New DataColumn
        oColumnCheck.ColumnName = "Check"
        oColumnCheck.DataType = GetType(System.Boolean)
        oColumnCheck.DefaultValue = False
        oColumnCheck.ReadOnly = False

        Dim averageCost As Double
        Dim total As Double, totalCost As Double
        Dim da As OleDb.OleDbDataAdapter
        Dim sSQLRange As String

        Dim dtCostcosts As DataTable
        dtCostcosts = New DataTable

        sSQLRange = ""
        ' Returns one row per costing record of this stock whose range is marked available,
        ' ordered by range name. SysID and RangeID come back for later lookups but are hidden in
        ' the grid.
        sSQLRange = "SELECT a.SysID" _
                & " ,b.[rRANGENAME] as [RANGE]" _
                & ", round(a.sLISTPRICE,2) as [List Price], b.sysid as RangeID" _
                & " FROM s3STOCKRANGECOSTING a" _
                & " INNER JOIN s3RANGES b ON b.SYSID=a.sRANGEID" _
                & " where sSTOCKID=" & recID & "AND b.rAVAILABLE='TRUE'" _
                & " ORDER BY b.rRANGENAME"

        da = New OleDb.OleDbDataAdapter(sSQLRange, myDad.myOleConnection)
        da.Fill(dtCostcosts)

        ' With Range and List Price read-only, Check is the only column a user can edit in the
        ' grid.
        dtCostcosts.Columns.Item("RANGE").ReadOnly = True
        dtCostcosts.Columns.Item("List Price").ReadOnly = True

        dtCostcosts.Columns.Add(oColumnCheck)

        grdRanges.DataSource = dtCostcosts
        ' These column lookups by name work only after the DataSource assignment has generated the
        ' view's columns. Check is moved to the first position.
        grdViewRanges.Columns.Item("Check").VisibleIndex = 0
        grdViewRanges.Columns.Item("SysID").Visible = False
        grdViewRanges.Columns.Item("RangeID").Visible = False

        rsRanges = New Recordset
        'average cost and margin

        txtColourAvCost.Text = Format(itemAverage(recID, "cost", True), "0.00")
        ' Keeps supplier rows linked through sRANGECOSTID to a costing record of this stock. Each
        ' row carries both a retail and a commercial cost.
        sSQL = "SELECT * FROM  s3STOCKRANGECOSTING RIGHT OUTER JOIN " _
        & "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = " _
        & "s3STOCKSUPPLIERS.sRANGECOSTID WHERE s3STOCKRANGECOSTING." _
        & "sSTOCKID=" & recID
        ' A keyset cursor is opened so RecordCount is available for the checks and the division
        ' below.
        rsRanges.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)


        Dim totalLPrice As Double = 0.0
        averageCost = Val(txtColourAvCost.Text)
        total = 0
        totalCost = 0

        ' Each supplier row adds the lower of its retail and commercial cost. For example, rows
        ' (5, 4) and (3, 6) add 4 and 3, giving 7, and 7 / 2 rows gives a totalCost of 3.50.
        If rsRanges.RecordCount > 0 Then
            rsRanges.MoveFirst()
            While Not (rsRanges.EOF)
                If rsRanges.Fields.Item("sRETAILCOST").Value < rsRanges.Fields.Item("sCOMMCOST").Value Then
                    total += rsRanges.Fields.Item("sRETAILCOST").Value
                Else
                    total += rsRanges.Fields.Item("sCOMMCOST").Value
                End If
                rsRanges.MoveNext()
            End While
        End If

        ' Dividing only when rows exist keeps totalCost at 0 for a stock with no supplier costs.
        If rsRanges.RecordCount > 0 Then totalCost = total / rsRanges.RecordCount
        rsRanges.Close()

        ' The pound margin is the average cost minus the mean lowest supplier cost. With an
        ' average of 5.00 and totalCost 3.50 it shows £1.50.
        If totalCost = 0 Then
            txtColourMargin1.Text = Format(averageCost, "£0.00")
        Else
            txtColourMargin1.Text = Format(averageCost - totalCost, "£0.00")
        End If
        If totalCost = 0 Then
            txtColourMargin2.Text = Format(averageCost * 100, "0.0")
        Else
            ' The percentage markup over totalCost: 100 / 3.5 * 5 - 100 = 42.857, shown as 42.9.
            txtColourMargin2.Text = Format((100 / totalCost * averageCost) - 100, "0.0")
        End If

        chCheckAll.Checked = False
        txtSelectedRange.Text = ""
        grdViewRanges.FocusedRowHandle = 0

        ' Moves the splitter to the full height and shows only Panel1, hiding the second panel
        ' until something reopens it.
        spCRangesMain.SplitterPosition = spCRangesMain.DisplayRectangle.Height
        spCRangesMain.PanelVisibility = SplitPanelVisibility.Panel1


        ' One empty table is shared by three grids to blank them until a range is chosen.
        Dim dtemp As DataTable
        dtemp = New DataTable
        grdCustLimits.DataSource = dtemp
        grdSuppInfo.DataSource = dtemp
        grdSuppliers.DataSource = dtemp
        btnAddSuppInfo.Enabled = False
        btnAddSupplier.Enabled = False
        btnAddCustType.Enabled = False
        btnUpdateLimits.Enabled = False
        btnRemCustTypes.Enabled = False
        btnRemSuppInfo.Enabled = False
        btnEditSuppInfo.Enabled = False
        txtSuppInfoCode.Text = ""
        txtSuppInfoDesc.Text = ""
        txtRetCurrCost.Text = ""
        txtCommCurrCost.Text = ""
        txtLTime.Text = ""
        txtMinOrdQty.Text = ""
        txtSize.Text = ""
        txtReqQty.Text = ""
        txtRetCost.Text = ""
        txtCommCost.Text = ""
        txtListPrice.Text = ""
        txtLowLeadTime.Text = ""
        ' uniqueStock may show the customer-limits panel and re-enable btnAddCustType. Its return
        ' value is not used here.
        uniqueStock(recID)
        s = ""

        ' With no ranges, RangeChange is skipped and the customer-type buttons stay disabled.
        If grdViewRanges.RowCount > 0 Then
            Call RangeChange()

            btnAddCustType.Enabled = True
        Else

            btnAddCustType.Enabled = False
            btnUpdateLimits.Enabled = False
            btnRemCustTypes.Enabled = False

        End If
        bLoading = False
        ' bLoading is cleared first. Restoring the earlier row then raises FocusedRowChanged,
        ' which calls RangeChange through grdViewRanges_Click. The handle is restored only when it
        ' lies from 0 to RowCount - 1.
        If rangesHandle > -1 And rangesHandle < grdViewRanges.RowCount Then grdViewRanges.FocusedRowHandle = rangesHandle
        Call PopRangeTypes()

        ' A second Check column is built because a DataColumn can belong to only one DataTable at
        ' a time.
        oColChk = New DataColumn
        oColChk.ColumnName = "Check"
        oColChk.DataType = GetType(System.Boolean)
        oColChk.DefaultValue = False
        oColChk.ReadOnly = False

        oDTRanges = New DataTable

        ' The same range query fills the popup grid on frmStock, so both lists show the same
        ' available ranges.
        sSQL = "SELECT a.SysID" _
                & " ,b.[rRANGENAME] as [RANGE]" _
                & ", round(a.sLISTPRICE,2) as [List Price], b.sysid as RangeID" _
                & " FROM s3STOCKRANGECOSTING a" _
                & " INNER JOIN s3RANGES b ON b.SYSID=a.sRANGEID" _
                & " where sSTOCKID=" & recID & "AND b.rAVAILABLE='TRUE'" _
                & " ORDER BY b.rRANGENAME"

        oDARanges = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        da.Fill(oDTRanges)

        oDTRanges.Columns.Add(oColChk)

        frmStock.grdCRangesPopup.DataSource = oDTRanges
    End Sub

    ''' <summary>
    ''' Fills the range-type combo only while it is empty. The blank first entry gives a
    ''' no-selection choice, and because it stays in the list, later calls skip the query.
    ''' </summary>
    Private Sub PopRangeTypes()

        Dim rsRangeTypes As Recordset, sSQL As String

        rsRangeTypes = New Recordset

        If cboxRangeType.Properties.Items.Count < 1 Then

            cboxRangeType.Properties.Items.Clear()

            cboxRangeType.Properties.Items.Add("")

            sSQL = "SELECT rDESCRIPTION FROM s3RANGECATTYPES ORDER BY rDESCRIPTION"

            rsRangeTypes.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

            If rsRangeTypes.RecordCount > 0 Then

                rsRangeTypes.MoveFirst()

                While rsRangeTypes.EOF = False

                    cboxRangeType.Properties.Items.Add(rsRangeTypes.Fields("rDESCRIPTION").Value)

                    rsRangeTypes.MoveNext()

                End While
            End If


            rsRangeTypes.Close()

        End If

    End Sub


    ''' <summary>
    ''' Reads the BUNIQUE flag for the stock, passing the result through FixNullBool. When set, it
    ''' shows the customer-limits panel and both split panels; otherwise only Panel1. Either way the
    ''' limits grid is emptied, and the flag is returned.
    ''' </summary>
    Public Function uniqueStock(ByVal stockID As Integer) As Boolean

        myCMD.Connection = myDad.myOleConnection
        myCMD.CommandText = "SELECT BUNIQUE FROM S3STOCKDESCRIPTION WHERE SSTOCKID = " & stockID

        If FixNullBool(myCMD.ExecuteScalar) Then
            'Unique

            pnlCustLimits.Visible = True
            SplitContainerControl4.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both

            Dim dtemp As DataTable
            dtemp = New DataTable
            grdCustLimits.DataSource = dtemp

            btnAddCustType.Enabled = True

            uniqueStock = True
        Else
            'Not Unique

            Dim dtemp As DataTable
            dtemp = New DataTable
            grdCustLimits.DataSource = dtemp
            SplitContainerControl4.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1

            uniqueStock = False

        End If


    End Function

    ''' <summary>
    ''' Totals Alloc and Curr across all customer types for the stock and range. SUM gives NULL when
    ''' no rows match, and that result goes through FixNullInt before display.
    ''' </summary>
    Public Sub sumAllocAndCurrent(ByVal stockID As Integer, ByVal rangeID As Integer)

        If txtAlloc.Text = "" Then txtAlloc.Text = 0
        If txtCurrent.Text = "" Then txtCurrent.Text = 0

        myCMD.CommandText = "SELECT SUM(ALLOC) FROM agSTOCKCUSTLIMIT WHERE " _
                             & "SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
        txtAlloc.Text = FixNullInt(myCMD.ExecuteScalar)

        myCMD.CommandText = "SELECT SUM(Curr) FROM agSTOCKCUSTLIMIT WHERE " _
                                  & "SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
        txtCurrent.Text = FixNullInt(myCMD.ExecuteScalar)

    End Sub

    ''' <summary>
    ''' With an empty limit, both MINLIMIT and MAXLIMIT are loaded. Otherwise the name is used as a
    ''' column, with any ] doubled inside the brackets. Only the exact text MINLIMIT fills
    ''' txtMinLimit, and any other name fills txtMaxLimit. ISNULL covers a null column, while a
    ''' missing row makes ExecuteScalar return Nothing for FixNullInt.
    ''' </summary>
    Public Sub getMaxAndMinLimit(ByVal stockID As Integer, ByVal rangeID As Integer, Optional ByRef limit As String = "")
        If limit = "" Then
            myCMD.CommandText = "SELECT ISNULL(MINLIMIT,0) FROM AGSTOCKRANGELIMIT WHERE " _
                                  & "SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
            txtMinLimit.Text = FixNullInt(myCMD.ExecuteScalar)

            myCMD.CommandText = "SELECT ISNULL(MAXLIMIT,0) FROM AGSTOCKRANGELIMIT WHERE " _
                                  & "SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
            txtMaxLimit.Text = FixNullInt(myCMD.ExecuteScalar)
        Else
            myCMD.CommandText = "SELECT ISNULL([" & Replace(limit, "]", "]]") & "],0) FROM AGSTOCKRANGELIMIT WHERE " _
                                  & "SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
            If limit = "MINLIMIT" Then
                txtMinLimit.Text = FixNullInt(myCMD.ExecuteScalar)
            Else
                txtMaxLimit.Text = FixNullInt(myCMD.ExecuteScalar)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clears any grid filter, then loads each customer-type limit for the stock and range. It
    ''' joins through the WHERE clause, so a limit whose customer type has no S3CUSTOMERTYPES row is
    ''' left out.
    ''' </summary>
    Public Sub popCustLimitGrid(ByVal stockID As Integer, ByVal rangeID As Integer)

        Dim sSQL As String, oDT As DataTable, oDA As OleDb.OleDbDataAdapter
        Dim oColumnCheck As DataColumn

        grdViewCustLimits.ActiveFilterString = ""

        oColumnCheck = New DataColumn
        oColumnCheck.ColumnName = "Check"
        oColumnCheck.DataType = GetType(System.Boolean)
        oColumnCheck.DefaultValue = False
        oColumnCheck.ReadOnly = False
        sSQL = "SELECT sysStockCustLimit, iCustType, sStockID, sRangeID," _
        & " ISNULL(Limit, 0) as Limit," _
        & " ISNULL(Curr,0) as [Current Level]," _
        & " ISNULL(Alloc,0) as Allocated," _
        & " S3CUSTOMERTYPES.DESCRIPTION as [Customer Type] "

        sSQL = sSQL & " FROM agSTOCKCUSTLIMIT, S3CUSTOMERTYPES WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
        sSQL = sSQL & " AND S3CUSTOMERTYPES.SYSID = agSTOCKCUSTLIMIT.ICUSTTYPE "

        oDT = New DataTable
        oDA = New OleDb.OleDbDataAdapter(sSQL, myDad.myOleConnection)
        oDA.Fill(oDT)
        oDT.Columns.Add(oColumnCheck)

        ' Limit, Current Level and Allocated are editable in place, while the description stays
        ' fixed.
        oDT.Columns.Item("Customer Type").ReadOnly = True
        oDT.Columns.Item("Limit").ReadOnly = False
        oDT.Columns.Item("Current Level").ReadOnly = False
        oDT.Columns.Item("Allocated").ReadOnly = False

        grdCustLimits.DataSource = oDT

        ' The key columns stay in the table for building updates but are hidden from view.
        grdViewCustLimits.Columns.Item("sysStockCustLimit").Visible = False
        grdViewCustLimits.Columns.Item("iCustType").Visible = False
        grdViewCustLimits.Columns.Item("sStockID").Visible = False
        grdViewCustLimits.Columns.Item("sRangeID").Visible = False

        grdViewCustLimits.Columns.Item("Check").VisibleIndex = 0
        grdViewCustLimits.Columns.Item("Customer Type").VisibleIndex = 1

        ' Remove and Update are enabled only when there is at least one limit row to act on.
        If grdViewCustLimits.RowCount > 0 Then
            btnRemCustTypes.Enabled = True
            btnUpdateLimits.Enabled = True
        Else
            btnRemCustTypes.Enabled = False
            btnUpdateLimits.Enabled = False
        End If

    End Sub

    Private Sub btnUpdateLimits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateLimits.Click
        Dim dbID, maxLi As Integer

        ' The permission check runs before anything else, so a refused user changes nothing.
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then
            Exit Sub
        End If

        grdViewCustLimits.ActiveFilterString = ""
        ' updateSQL is built elsewhere. It runs only when non-empty and confirmed, and a failure
        ' shows a message instead of raising.
        If updateSQL <> "" Then
            If cMsgBox("OK", "Cancel", "Do you wish to update the customer type levels for this range?", "Confirm Update", False, False) = Windows.Forms.DialogResult.OK Then

                myCMD.CommandText = updateSQL
                Try
                    myCMD.ExecuteScalar()
                    frmStock.updateMade()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error update customer type levels.", "Error", True, True)
                End Try
            End If
        End If
        maxLi = 0
        dbID = 0

        ' Totals are refreshed from the database with the module-level rangeID, whether or not the
        ' update ran.
        Call sumAllocAndCurrent(currStockID, rangeID)


        grdViewCustLimits.ActiveFilterString = ""
        ' Clearing updateSQL stops the same statement from running again, and it also discards
        ' pending edits when the user cancelled.
        updateSQL = ""

    End Sub

    ''' <summary>
    ''' Rebuilds the pack-type dropdown from S3STOCKPACKTYPES. Clearing it first keeps repeated
    ''' calls from adding duplicates.
    ''' </summary>
    Public Sub popControls()

        Dim rsType As Recordset
        ' With lookup dropdowns
        cbType.Properties.Items.Clear()
        'Stock Ranges Sheet
        rsType = New Recordset
        rsType.ActiveConnection = myDad.myConnection
        rsType.Open("SELECT SDESCRIPTION FROM S3STOCKPACKTYPES ORDER BY SDESCRIPTION")

        If rsType.EOF = False Then
            rsType.MoveFirst()
            While rsType.EOF = False
                cbType.Properties.Items.Add(rsType.Fields("SDESCRIPTION").Value)
                rsType.MoveNext()
            End While
        End If

        rsType.Close()

    End Sub

    ''' <summary>
    ''' Focus follows a row whose cell is being edited, such as ticking Check, so FocusedRowChanged
    ''' runs RangeChange for that row.
    ''' </summary>
    Private Sub grdViewRanges_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewRanges.CellValueChanging
        grdViewRanges.FocusedRowHandle = e.RowHandle
    End Sub

    ''' <summary>
    ''' Both Click and FocusedRowChanged call RangeChange, so clicking the already-focused row still
    ''' reloads its details.
    ''' </summary>
    Private Sub grdViewRanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewRanges.FocusedRowChanged, grdViewRanges.Click
        RangeChange()
    End Sub

End Class
