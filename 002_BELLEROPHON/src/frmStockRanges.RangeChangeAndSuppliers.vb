' Loads and maintains the per-range supplier data shown on the stock ranges form. Selecting a
' range drives RangeChange, which shows average price and margin figures, the lowest lead time,
' the range's supplier list, stock limit grids and staff discount divisions. Focusing a supplier
' then runs getSuppInfo, which passes the supplier's ID and the focused range row's SysID to
' GetStockSuppliersInfo to fill the supplier info grid and cost boxes, and clicking an info row
' reloads just that record's details. The shared flag bUpdate is held False while grids are
' refilled, and the supplier default edit handler writes to the database only when it is True.
' RangeChange, getSuppInfo and the info grid click handler first ask the stock form whether to
' save when bUpdateMade is set.
Imports ADODB
Imports DevExpress
Imports System.ComponentModel
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTab
Partial Public Class frmStockRanges
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rebuilds everything that depends on the focused range row; with no focused row it only
    ''' clears the range text boxes, and whenever the supplier grid ends up empty the supplier info
    ''' boxes and grid are cleared and bUpdate is raised again.
    ''' </summary>
    Public Sub RangeChange()
        '** Populates details in the other grids triggered by the selection of a differen Range
        If bLoading Then Exit Sub
        ' Nothing runs while the form is loading. bUpdate is lowered first so the grid changes
        ' made while refilling below are not written to the database by
        ' grdViewSuppliers_CellValueChanging.
        bUpdate = False
        ' check for existing updates on stock screen
        If bUpdateMade Then
            ' When the user agrees, the stock form's update button is clicked to save; either way
            ' updatePrompt(False, "ranges") is then called before the new range is loaded.
            If frmStock.savePrompt("record") = True Then
                frmStock.btnUpdate.PerformClick()
                frmStock.updatePrompt(False, "ranges")
            Else
                frmStock.updatePrompt(False, "ranges")
            End If
            bUpdate = False
        End If
        '*********************************************
        If grdViewRanges.FocusedRowHandle >= 0 Then
            myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
            ' rangeID is the range's own ID, used in the costing query below; the row's SysID is
            ' what other methods use as the range cost ID.
            rangeID = CInt(myROW("RangeID"))
            Dim myDetailRecords As ADODB.Recordset = New ADODB.Recordset
            ' txtColourAvCost shows itemAverage's result, which for "cost" is the mean list price
            ' over the stock's available ranges; it is read back below as lPrice for the margin
            ' figures.
            txtColourAvCost.Text = Format(itemAverage(currStockID, "cost", True), "0.00")
            Dim mySQL As String = "SELECT * FROM  s3STOCKRANGECOSTING RIGHT OUTER JOIN s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE s3STOCKRANGECOSTING.sSTOCKID=" & currStockID & " AND SRANGEID = " & rangeID
            ' Each row pairs a supplier info record with its range costing row for this stock and
            ' range. A keyset cursor is used because ADO reports a real RecordCount for it, which
            ' the averaging below divides by.
            myDetailRecords.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            Dim totCost As Double = 0.0
            ' lPrice is parsed back from the formatted text, so it is already rounded to two
            ' decimals.
            Dim lPrice As Double = Val(txtColourAvCost.Text)
            Dim retCost As Double = 0.0
            Dim marg As Double = 0.0
            If myDetailRecords.RecordCount > 0 Then
                myDetailRecords.MoveFirst()
                Do While Not myDetailRecords.EOF
                    ' For each record the lower of its retail and commercial cost is added, so
                    ' retCost is a sum of per-record cheapest costs.
                    If myDetailRecords.Fields("sRETAILCOST").Value < myDetailRecords.Fields("sCOMMCOST").Value Then
                        retCost += myDetailRecords.Fields("sRETAILCOST").Value
                    Else
                        retCost += myDetailRecords.Fields("sCOMMCOST").Value
                    End If
                    myDetailRecords.MoveNext()
                Loop
            End If
            ' marg is the mean cheapest cost. Example: lowest costs 6 and 10 give marg 8; with
            ' lPrice 12, margin 1 shows £4.00 and margin 2 shows (100 / 8 × 12) − 100 = 50.0, the
            ' markup over cost as a percentage.
            If myDetailRecords.RecordCount > 0 Then marg = retCost / myDetailRecords.RecordCount
            myDetailRecords.Close()
            ' With no records marg stays 0, so margin 1 falls back to lPrice and margin 2 to
            ' lPrice × 100, and the division by marg is never reached.
            If marg = 0 Then
                txtColourMargin1.Text = Format(lPrice, "£0.00")
            Else
                txtColourMargin1.Text = Format(lPrice - marg, "£0.00")
            End If

            If marg = 0 Then
                txtColourMargin2.Text = Format((lPrice) * 100, "0.0")
            Else
                txtColourMargin2.Text = Format(((100 / marg) * lPrice) - 100, "0.0")
            End If


            btnAddSupplier.Enabled = True
            ' CalcLowestLeadTime reads the focused range row again and overwrites myROW with that
            ' same row, so the lines below still see the range row.
            CalcLowestLeadTime()
            txtSelectedRange.Text = frmStock.txtStockCode.Text & " in " & myROW("Range")
            txtListPrice.Text = myROW("List Price")
            '*********************************************

            Dim myCheck As DataColumn = New DataColumn
            ' The Check column is added to the table after Fill, so it exists only in the grid as
            ' an editable tick box and is not part of the query.
            myCheck.ColumnName = "Check"
            myCheck.DataType = GetType(Boolean)
            myCheck.DefaultValue = False
            myCheck.ReadOnly = False

            Dim mySQL2 As String = ""
            ' Only supplier links with a positive sSUPPID for this range and the stock form's
            ' record are listed; the LEFT JOIN keeps a link even when no supplier row matches,
            ' leaving Company empty.
            mySQL2 = "SELECT s3SUPPLIERS.sCOMPANYNAME as Company, s3STOCKSUPPS.sDEFAULT AS [DEFAULT], s3STOCKSUPPS.sSUPPID, s3STOCKSUPPS.SYSID FROM s3STOCKSUPPS LEFT OUTER JOIN s3SUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3SUPPLIERS.SYSID WHERE sRANGEID = " & myROW("RangeID") & " AND sSTOCKID=" & frmStock.recordID & " AND s3STOCKSUPPS.SSUPPID > 0"
            Dim dt As DataTable = New DataTable
            Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(mySQL2, myDad.myOleConnection)
            da.Fill(dt)

            ' Company is locked while DEFAULT stays editable, because ticking DEFAULT is what
            ' grdViewSuppliers_CellValueChanging turns into database updates.
            dt.Columns("Company").ReadOnly = True
            dt.Columns("DEFAULT").ReadOnly = False
            dt.Columns.Add(myCheck)
            grdSuppliers.DataSource = dt

            grdViewSuppliers.Columns("Check").VisibleIndex = 0
            ' sSUPPID and SYSID are hidden but kept in the table, since getSuppInfo and the
            ' default change handler read them from the data row.
            grdViewSuppliers.Columns("sSUPPID").Visible = False
            grdViewSuppliers.Columns("SYSID").Visible = False

            '*************************
            ' load stock limit grids
            '*************************
            If uniqueStock(frmStock.recordID) = True Then
                ' The limit grids are filled only when uniqueStock accepts the stock record; all
                ' three calls take the same stock and range IDs.
                getMaxAndMinLimit(frmStock.recordID, rangeID)
                popCustLimitGrid(frmStock.recordID, rangeID)
                sumAllocAndCurrent(frmStock.recordID, rangeID)
            End If

            'Get Supplier Info for default supplier
            If grdViewSuppliers.RowCount > 0 Then
                ' Focusing the first supplier and calling getSuppInfo shows that supplier's info;
                ' the focus change can also raise FocusedRowChanged, which is bound to
                ' grdViewSuppliers_Click and calls getSuppInfo too.
                grdViewSuppliers.FocusedRowHandle = 0
                btnAddSuppInfo.Enabled = True
                btnRemSuppInfo.Enabled = True
                btnEditSuppInfo.Enabled = True
                getSuppInfo()
            Else
                ' With no suppliers there is nothing to attach info to, so every info button is
                ' disabled.
                btnAddSuppInfo.Enabled = False
                btnRemSuppInfo.Enabled = False
                btnEditSuppInfo.Enabled = False
            End If

            'Get Staff Discount Divisions
            mySQL = "SELECT SYSID, DIVISION, CODE, isNULL(Discount, 0) as Discount FROM S3STAFFDIVISIONS ORDER BY DIVISION"
            ' Staff divisions do not depend on the range but are reloaded on each range change;
            ' ISNULL shows a missing discount as 0.
            Dim dt3 As DataTable = New DataTable
            Dim da3 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            da3.Fill(dt3)
            grdDiscounts.DataSource = dt3
            grdViewDiscounts.Columns("SYSID").Visible = False
        Else
            ' No range is focused, so only the range text boxes are cleared; the supplier grid
            ' keeps its current data source.
            txtLowLeadTime.Text = ""
            txtListPrice.Text = ""
            txtSelectedRange.Text = ""
        End If

        ' Runs after either branch. An empty supplier grid leaves no info to show, so every info
        ' box is cleared and a new empty table replaces the info grid's data; bUpdate is raised
        ' here because getSuppInfo, which normally raises it, needs at least one supplier row.
        If grdViewSuppliers.RowCount = 0 Then
            txtSuppInfoCode.Text = ""
            txtSuppInfoDesc.Text = ""
            txtRetCurrCost.Text = ""
            txtCommCurrCost.Text = ""
            txtRetCost.Text = ""
            txtCommCost.Text = ""
            txtLTime.Text = ""
            txtMinOrdQty.Text = ""
            txtSize.Text = ""
            txtReqQty.Text = ""
            Dim dtBlank As New DataTable
            grdSuppInfo.DataSource = dtBlank
            bUpdate = True
        End If
    End Sub
    ''' <summary>
    ''' Fills the supplier info grid and the detail boxes for one supplier within one range cost
    ''' row. With bInfo False the grid is rebuilt from all info records for that pair and the first
    ''' record returned fills the boxes; with bInfo True the grid is left alone and the boxes show
    ''' only the record whose SYSID is suppInfo. rHandle, when not -1, is the info grid row to
    ''' select and focus afterwards.
    ''' </summary>
    Private Sub GetStockSuppliersInfo(ByVal myRangeCostID As String, ByVal mySuppID As String, Optional ByVal bInfo As Boolean = False, Optional ByVal suppInfo As String = "", Optional ByVal rHandle As Integer = -1)
        ' Labels are set first; the symbol they show comes from the supplier's currency.
        SetSupplierLabels(mySuppID)

        ' -- create grid columns
        Dim dt As DataTable
        Dim da As OleDb.OleDbDataAdapter
        Dim myDataRow As DataRow
        Dim myCheck As DataColumn = New DataColumn
        myCheck.ColumnName = "Check"
        myCheck.DataType = GetType(Boolean)
        myCheck.DefaultValue = False
        myCheck.ReadOnly = False

        ' ------------
        ' -- SEARCH DATABASE FOR THE SUPPLIER RECORDS OF THE RANGE
        ' ------------
        Dim mySQL As String = ""
        Dim myRecordSet As ADODB.Recordset
        myRecordSet = New ADODB.Recordset

        mySQL = "SELECT s3STOCKSUPPLIERS.*,s3SUPPLIERS.sCOMPANYNAME, s3SUPPLIERS.SYSID AS SUPPID " & _
        "FROM s3STOCKSUPPLIERS LEFT OUTER JOIN " & _
        "s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID " & _
        "WHERE sRANGECOSTID=" & myRangeCostID & " AND " & _
        "sSUPPLIERID=" & mySuppID & ""
        ' Restrict to the selected supplier info record
        If bInfo = True Then
            mySQL = mySQL & " AND s3STOCKSUPPLIERS.SYSID = " & suppInfo
        End If
        ' This recordset carries the detail columns for the boxes, while the second query below
        ' gives only SYSID, code and description for the grid.
        myRecordSet.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' -- Pass SQL string to create Data Adapter and Data Table for SUPPLIER INFO GRID
        mySQL = "SELECT s3STOCKSUPPLIERS.SYSID, sSuppCode as Code, sSuppDesc as Description FROM s3STOCKSUPPLIERS LEFT OUTER JOIN s3SUPPLIERS ON s3STOCKSUPPLIERS.sSUPPLIERID = s3SUPPLIERS.SYSID WHERE sRANGECOSTID=" & myRangeCostID & " AND " & _
        "sSUPPLIERID=" & mySuppID & ""

        If bInfo = False Then
            myDataRow = grdViewSuppInfo.GetDataRow(rHandle)
            dt = New DataTable
            da = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            da.Fill(dt)
            ' Clearing the view's columns lets the grid build columns for the new table instead of
            ' keeping those of the previous one.
            grdViewSuppInfo.Columns.Clear()
            dt.Columns.Add(myCheck)
            ' Every column except the last, which is the added Check column, is made read-only, so
            ' only the tick box can be edited.
            For x As Integer = 0 To dt.Columns.Count - 2
                dt.Columns(x).ReadOnly = True
            Next
            grdSuppInfo.DataSource = dt
            If grdViewSuppInfo.RowCount > 0 Then
                grdViewSuppInfo.Columns("SYSID").Visible = False
                grdViewSuppInfo.Columns("Check").VisibleIndex = 0
            End If
            If rHandle > -1 Then
                myDataRow = grdViewSuppInfo.GetDataRow(rHandle)
            End If
        End If

        'get cost in default currency
        If myRecordSet.RecordCount > 0 Then
            myRecordSet.MoveFirst()
            ' The supplier's currency decides what txtRetCost and txtCommCost show: a currency ID
            ' of 0, or the one flagged bHOMECURR, shows stored costs unchanged, and any other
            ' divides them by that currency's rEXCHRATE. Example: a stored retail cost of 50 at
            ' rate 1.25 shows 40.00.
            Dim newCurrencyID As Long = GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & myRecordSet.Fields("SUPPID").Value, myDad)
            If newCurrencyID = 0 Then
                txtRetCost.Text = myRecordSet.Fields("sRETAILCOST").Value
                txtCommCost.Text = myRecordSet.Fields("sCOMMCOST").Value
            ElseIf newCurrencyID = GetID("SYSCURRENCIES", "agCURRENCIES", "bHOMECURR='True'", myDad) Then
                txtRetCost.Text = myRecordSet.Fields("sRETAILCOST").Value
                txtCommCost.Text = myRecordSet.Fields("sCOMMCOST").Value
            Else
                Dim myConv As Double = GetDouble("rEXCHRATE", "agCURRENCIES", "SYSCURRENCIES=" & newCurrencyID.ToString, myDad)
                txtRetCost.Text = Format(myRecordSet.Fields("sRETAILCOST").Value / myConv, "0.00")
                txtCommCost.Text = Format(myRecordSet.Fields("sCOMMCOST").Value / myConv, "0.00")
            End If
            'Display Info
            Dim mySymbol As String = ""

            Dim defaultCode As String = FixNull(myRecordSet.Fields("sSUPPCODE").Value)
            txtSuppInfoCode.Text = defaultCode
            txtSuppInfoDesc.Text = FixNull(myRecordSet.Fields("sSUPPDESC").Value)


            ' The Curr boxes show the stored costs unconverted, in the supplier's own currency,
            ' beside the converted values above.
            txtRetCurrCost.Text = myRecordSet.Fields("sRETAILCOST").Value
            txtCommCurrCost.Text = myRecordSet.Fields("sCOMMCOST").Value
            txtLTime.Text = myRecordSet.Fields("sLEADTIME").Value
            txtMinOrdQty.Text = FixNullInt(myRecordSet.Fields("sMINORDQTY").Value)
            txtSize.Text = FixNullInt(myRecordSet.Fields("sPACKSIZE").Value)
            txtReqQty.Text = FixNullInt(myRecordSet.Fields("sREQQTY").Value)
            btnEditSuppInfo.Enabled = True
        Else
            ' No matching info record: every detail box is cleared, but the grid keeps what it
            ' holds.
            txtSuppInfoCode.Text = ""
            txtSuppInfoDesc.Text = ""
            txtRetCurrCost.Text = ""
            txtRetCost.Text = ""
            txtCommCost.Text = ""
            txtCommCurrCost.Text = ""
            txtLTime.Text = ""
            txtMinOrdQty.Text = ""
            txtSize.Text = ""
            txtReqQty.Text = ""
        End If
        ' Remove and edit depend only on whether the info grid has rows, overriding the edit state
        ' set above.
        If grdViewSuppInfo.RowCount > 0 Then
            btnRemSuppInfo.Enabled = True
            btnEditSuppInfo.Enabled = True
        Else
            btnRemSuppInfo.Enabled = False
            btnEditSuppInfo.Enabled = False
        End If

        ' After a rebuild the same row index as before is selected and focused again; this focus
        ' change can raise FocusedRowChanged, which is bound to grdViewSuppInfo_Click.
        If rHandle > -1 Then
            grdViewSuppInfo.SelectRow(rHandle)
            grdViewSuppInfo.FocusedRowHandle = rHandle
        End If
        '------------------
        myRecordSet.Close()
        '------------------

    End Sub
    ''' <summary>
    ''' Labels 14 and 18 get the supplier's currency symbol, falling back to cnstCurrSymbol when the
    ''' lookup returns an empty string, while 15 and 19 use cnstCurrSymbol. Both lookups run before
    ''' any label is set, so an exception from either is caught and ignored with all labels left as
    ''' they were.
    ''' </summary>
    Private Sub SetSupplierLabels(ByVal mySuppid As String)
        Try
            Dim myID As Long = GetID("SYSCURRENCIES", "s3SUPPLIERS", "SYSID=" & mySuppid, myDad)
            Dim mySymbol As String = GetText("sSYMBOL", "agCURRENCIES", "SYSCURRENCIES=" & myID.ToString, myDad)
            If mySymbol = "" Then mySymbol = cnstCurrSymbol
            LabelControl14.Text = "Ret Cost " + mySymbol
            LabelControl18.Text = "Com Cost " + mySymbol

            LabelControl15.Text = "Ret Cost " + cnstCurrSymbol
            LabelControl19.Text = "Com Cost " + cnstCurrSymbol
        Catch ex As Exception

        End Try

    End Sub
    '************************************************************
    '************************************************************
    'Update Supplier - Range Grid.
    '************************************************************
    '************************************************************
    Private Sub grdViewSuppliers_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewSuppliers.CellValueChanging
        ' Fires while a cell value is being edited, with e.Value holding the new value. It acts
        ' only on the DEFAULT column and only when bUpdate is True, so grid refills do not write
        ' to the database.
        Dim suppID As Integer = 0
        Dim rowHandle As Integer = 0
        Dim mySQL As String = ""
        Dim suppRowID As Integer = 0

        If bUpdate = True Then
            If e.Column.Name = "colDEFAULT" Then
                myROW = grdViewSuppliers.GetDataRow(e.RowHandle)
                suppID = CInt(myROW("sSUPPID"))
                suppRowID = CInt(myROW("SYSID"))
                ' Ticking a supplier builds one batch: this link's SDEFAULT is set TRUE, and every
                ' other grid row is unticked in the grid and set FALSE in the database, leaving
                ' the ticked link as the only default among the grid's rows.
                If e.Value = True Then
                    'Update Default field
                    mySQL = "UPDATE S3STOCKSUPPS SET SDEFAULT = 'TRUE' WHERE SYSID = " & suppRowID & ";"
                    'change the rest to false
                    For x As Integer = 0 To grdViewSuppliers.RowCount - 1
                        If x <> e.RowHandle Then
                            myROW = grdViewSuppliers.GetDataRow(x)
                            myROW("Default") = False
                            myROW = grdViewSuppliers.GetDataRow(x)
                            If myROW("SYSID") <> suppRowID Then
                                mySQL = mySQL & "UPDATE S3STOCKSUPPS SET SDEFAULT = 'FALSE' WHERE SYSID = " & myROW("SYSID") & ";"
                            End If
                        End If
                    Next
                    '-----------------------------
                    grdViewSuppliers.UpdateCurrentRow()
                Else 'False
                    ' Unticking: the grid is filtered to rows marked default, and if at most one
                    ' is left the edited row is set back to True. This branch leaves mySQL empty,
                    ' so nothing is written.
                    myROW = grdViewSuppliers.GetDataRow(e.RowHandle)
                    grdViewSuppliers.ActiveFilterString = "DEFAULT = TRUE"
                    If grdViewSuppliers.RowCount <= 1 Then
                        myROW("Default") = True
                        suppID = CInt(myROW("sSUPPID"))
                        suppRowID = CInt(myROW("SYSID"))
                    End If
                    grdViewSuppliers.ActiveFilterString = ""

                End If


                ' The filter is cleared again so the grid shows all suppliers whichever branch
                ' ran.
                grdViewSuppliers.ActiveFilterString = ""


                'update table
                If mySQL <> "" Then
                    ' The statements are separated by semicolons and sent as one command. On
                    ' success the stock form is told an update was made; on failure a message is
                    ' shown and the grid keeps its new ticks.
                    myCMD.CommandText = mySQL
                    Try
                        myCMD.ExecuteScalar()
                        frmStock.updateMade()
                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error updating the default supplier.", "Error", True, True)
                    End Try
                End If
            End If
        End If

    End Sub
    Private Sub grdViewSuppliers_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewSuppliers.CellValueChanged
    End Sub
    ''' <summary>
    ''' Bound to both Click and FocusedRowChanged, so clicking a supplier or moving focus to one
    ''' reloads its info.
    ''' </summary>
    Private Sub grdViewSuppliers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewSuppliers.FocusedRowChanged, grdViewSuppliers.Click
        getSuppInfo()
    End Sub
    ''' <summary>
    ''' Loads info for the focused supplier in the focused range. The range row's SysID is passed as
    ''' the range cost ID, matching sRANGECOSTID in GetStockSuppliersInfo's queries, and the info
    ''' grid's current focus handle is passed so the same row index is reselected after the rebuild.
    ''' </summary>
    Public Sub getSuppInfo()
        Dim myRangeCostID As Integer
        Dim mySuppID As Integer
        If bUpdateMade = True Then
            If frmStock.savePrompt("record") = True Then
                frmStock.btnUpdate.PerformClick()
                frmStock.updatePrompt(False, "ranges")
            Else
                frmStock.updatePrompt(False, "ranges")
            End If
            bUpdate = False
        End If
        ' Both the range and supplier grids must have rows; otherwise every info button is
        ' disabled and bUpdate is not raised here.
        If grdViewRanges.RowCount > 0 And grdViewSuppliers.RowCount > 0 Then
            btnAddSuppInfo.Enabled = True
            If grdViewSuppliers.FocusedRowHandle > -1 Then

                myROW = grdViewSuppliers.GetDataRow(grdViewSuppliers.FocusedRowHandle)
                mySuppID = FixNullInt(myROW("sSUPPID"))
                myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
                myRangeCostID = FixNullInt(myROW("SysID"))

                GetStockSuppliersInfo(myRangeCostID, mySuppID, , , grdViewSuppInfo.FocusedRowHandle)

            End If
            ' bUpdate is raised even when no supplier row is focused, which re-enables default
            ' edits.
            bUpdate = True
        Else
            btnAddSuppInfo.Enabled = False
            btnRemSuppInfo.Enabled = False
            btnEditSuppInfo.Enabled = False

        End If
    End Sub
    ''' <summary>
    ''' Bound to Click and FocusedRowChanged of the info grid. Passing bInfo True restricts the
    ''' details to the focused record's SYSID and skips the grid rebuild, so the focus the user
    ''' chose is kept.
    ''' </summary>
    Private Sub grdViewSuppInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewSuppInfo.FocusedRowChanged, grdViewSuppInfo.Click
        suppInfoHandle = grdViewSuppInfo.FocusedRowHandle
        If bUpdateMade = True Then
            If frmStock.savePrompt("record") = True Then
                frmStock.btnUpdate.PerformClick()
                frmStock.updatePrompt(False, "ranges")
            Else
                frmStock.updatePrompt(False, "ranges")
            End If
            bUpdate = False
        End If

        ' All three grids need rows, since the supplier, range and info rows are each read by
        ' their focused handle.
        If grdViewRanges.RowCount > 0 And grdViewSuppliers.RowCount > 0 And grdViewSuppInfo.RowCount > 0 Then
            Dim myRangeCostID As Integer
            Dim mySuppID As Integer
            Dim suppInfo As Integer

            myROW = grdViewSuppliers.GetDataRow(grdViewSuppliers.FocusedRowHandle)
            mySuppID = FixNullInt(myROW("sSUPPID"))
            myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
            myRangeCostID = FixNullInt(myROW("SysID"))

            myROW = grdViewSuppInfo.GetDataRow(grdViewSuppInfo.FocusedRowHandle)
            suppInfo = FixNullInt(myROW("SYSID"))
            ' bUpdate is held False during the load and raised afterwards.
            bUpdate = False
            GetStockSuppliersInfo(myRangeCostID, mySuppID, True, suppInfo)
            bUpdate = True
            btnEditSuppInfo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Shows the smallest lead time among the info records of the focused range cost row; ordering
    ''' ascending and taking TOP (1) returns that minimum. When the range cost row has no records,
    ''' 999 is shown.
    ''' </summary>
    Private Sub CalcLowestLeadTime()
        Dim currRecord As ADODB.Recordset
        Dim lLeadTime As Short = 0
        Dim lTempTime As Short = 999
        Dim mySQL As String = ""
        currRecord = New ADODB.Recordset
        Dim myRangeCostID As Integer
        If grdViewRanges.FocusedRowHandle >= 0 Then
            myROW = grdViewRanges.GetDataRow(grdViewRanges.FocusedRowHandle)
            myRangeCostID = FixNullInt(myROW("SysID"))
            mySQL = "SELECT TOP (1) sLEADTIME FROM s3STOCKSUPPLIERS "
            mySQL = mySQL & "WHERE (sRANGECOSTID = " & myRangeCostID & ") ORDER BY sLEADTIME ASC"

            currRecord.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            'Get lowest lead time of the suppliers in the range
            If currRecord.RecordCount > 0 Then
                lTempTime = FixNullInt(currRecord.Fields("sLEADTIME").Value)
            End If
            currRecord.Close()


            txtLowLeadTime.Text = CStr(lTempTime)
        End If
    End Sub


    '-----------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------
    ' Calculate average for colour cost and List Price
    '-----------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------


    Public Function itemAverage(ByVal stockID As Integer, ByVal type As String, ByVal range As Boolean) As Double
        ' Both "cost" and "List" run the same query: the average list price over the range costing
        ' rows of frmStock.recordID whose range is available. ISNULL counts a missing price as 0,
        ' so prices 10, NULL and 20 average to 10. Any other type, or range False, returns 0.
        Dim myValue As Double = 0.0
        Select Case type
            Case "cost"
                If range = True Then
                    myCMD.CommandText = "SELECT AVG(ISNULL(SLISTPRICE,0)) AS AVGLISTPRICE FROM s3STOCKRANGECOSTING a INNER JOIN s3RANGES b ON b.SYSID=a.sRANGEID where sSTOCKID=" & frmStock.recordID & "AND b.rAVAILABLE='TRUE'"
                    ' AVG returns NULL when no rows match, and the result passes through
                    ' FixNullDbl before it is returned.
                    myValue = FixNullDbl(myCMD.ExecuteScalar)
                Else

                End If

            Case "List"
                If range = True Then
                    myCMD.CommandText = "SELECT AVG(ISNULL(SLISTPRICE,0)) AS AVGLISTPRICE FROM s3STOCKRANGECOSTING a INNER JOIN s3RANGES b ON b.SYSID=a.sRANGEID where sSTOCKID=" & frmStock.recordID & "AND b.rAVAILABLE='TRUE'"
                    myValue = FixNullDbl(myCMD.ExecuteScalar)
                Else

                End If

        End Select
        Return myValue
    End Function

    Private Sub txtRangeSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRangeSearch.KeyUp
        ' Doubling single quotes keeps an apostrophe in the search text from breaking the filter
        ' string. KeyUp fires after the pressed key reaches Text, so the filter uses the text
        ' typed so far, including the last key.
        grdViewRanges.ActiveFilterString = "[RANGE] like '%" & txtRangeSearch.Text.Replace("'", "''") & "%'"
    End Sub


End Class
