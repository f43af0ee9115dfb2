' Browses stock transactions: it reads transactions joined to product, move type, range, user and
' stock-type tables into a two-table DataSet and binds it to GridTrans, with each row's
' before/after quantities in a detail view. Users narrow it with checked lists, dates, product
' codes and a search box. The reload button, Enter in the search box and a change of search type
' all go through filterGrid, which builds one clause of AND-joined conditions and passes it to
' popControls. popControls feeds that clause to both getGridSQL and getGridSQL2, so both tables
' hold the same transactions. calcFinColumn and popSuppProdCodeCol then write into the placeholder
' FIN, Info and SuppProdCode columns of the rows already loaded, so they must run after a load,
' and the next load empties those columns again.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Repository
Imports System.Data
Imports System.Data.OleDb
Imports System.Object
Public Class frmStockTrans
    ''' <summary>
    ''' Supplies both database connections: myOleConnection for the OleDb adapters and commands, and
    ''' myConnection for the ADODB recordsets. It must be set before any loading or costing runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only used when the form is disposed, to clear its bStockTrans flag, so it must still be
    ''' assigned by then.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' When True, popControls leaves the wait cursor on and btnReloadGrid_Click resets it instead.
    ''' </summary>
    Public bGridOnly As Boolean = False
    ''' <summary>
    ''' popControls fills the three checked lists and the help memo only while this is False. Each
    ''' fill adds items, so any call made while it is still False adds the entries again.
    ''' </summary>
    Public bLoaded As Boolean = False
    ''' <summary>
    ''' A positive ID makes formStart hide the filter panel and collapse the splitter, leaving only
    ''' the grid.
    ''' </summary>
    Public stockID As Integer = 0
    ''' <summary>
    ''' Scratch SQL shared by getGridSQL, getGridSQL2 and calcFinColumn; each overwrites it, so its
    ''' value only means something right after the call that built it.
    ''' </summary>
    Private mySQL As String = ""
    ''' <summary>
    ''' Holds the last filter clause passed to getTransGridDT or popControls.
    ''' </summary>
    Private gSQL As String = ""
    Private gSQL2 As String = ""
    ''' <summary>
    ''' Records the costing method last passed to calcFinColumn; the FIN column caption is set from
    ''' the same value.
    ''' </summary>
    Private finColName As String = "FIN"
    ''' <summary>
    ''' Checked-item snapshots of chFilterBy, chkStockTypes and chLocation, refreshed by filterGrid;
    ''' getGridSQL2 also refreshes the location snapshot.
    ''' </summary>
    Private filterBy As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Private stockTypes As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    Private stockLocations As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection
    ''' <summary>
    ''' calcFinColumn appends to this, for each row it costs, the stock code and range name of items
    ''' whose purchase-order history covers less than the current level.
    ''' </summary>
    Private errorLog As String = ""
    ''' <summary>
    ''' Call after stockID is set; with no positive stock ID the layout is left as designed.
    ''' </summary>
    Public Sub formStart()
        If stockID > 0 Then
            PanelControl1.Visible = False
            SplitContainerControl1.SplitterPosition = 0
        End If
    End Sub
    ''' <summary>
    ''' Builds the master query for the Transactions table: one row per stock transaction with its
    ''' date, detail ID, product, move type, range, user, quantities and stock type. The optional
    ''' clause is a filter fragment written against these joined tables. getGridSQL2 must receive
    ''' the same clause and location selection so the two result sets hold the same transaction
    ''' keys. The result is also left in the shared mySQL field.
    ''' </summary>
    Public Function getGridSQL(Optional ByVal clause As String = "") As String
        Dim AllLocFlag As Boolean = False
        Dim Count As Integer = 0
        ' Start of a subquery that keeps transactions whose stock has a level row at any of the
        ' checked location bases; the quoted base names and the closing brackets are appended
        ' below.
        Dim locSQL As String = " agSTOCKTRANSACTION.STOCKID IN " & _
        "(SELECT s3STOCKLOCLEVEL.sSTOCKID FROM s3STOCKLOCLEVEL, s3STOCKLOCATIONS " & _
        "WHERE s3STOCKLOCATIONS.SYSID = s3STOCKLOCLEVEL.sLOCATIONID AND s3STOCKLOCATIONS.BASE IN ("
        AllLocFlag = False
        Count = 0

        ' sysSTOCKTRANSACTION is the key later used to relate the detail rows; the aliases are the
        ' column names the grid code refers to.
        mySQL = "SELECT agSTOCKTRANSACTION.sysSTOCKTRANSACTION, agSTOCKTRANSACTION.dDate AS [Trans Date], agSTOCKTRANSACTION.ID AS Detail, "
        mySQL &= " s3STOCKDESCRIPTION.sOURCODE AS [PRODUCT CODE], agSTOCKTRANSACTIONTYPE.sDESC AS MoveType, s3STOCKDESCRIPTION.sDESCRIPTION AS Product, "
        mySQL &= " s3RANGES.rRANGENAME AS Range, s3USER.USERNAME AS Username, agSTOCKTRANSACTION.qty AS Qty, "
        ' Available is the after-transaction stock plus the on-order quantity minus the allocated
        ' quantity, with nulls counted as zero: currQTYA 10, ordQTYA 5 and allocQTYA 3 give 12.
        mySQL &= " ISNULL(agSTOCKTRANSACTION.currQTYA, 0) + ISNULL(agSTOCKTRANSACTION.ordQTYA, 0) - ISNULL(agSTOCKTRANSACTION.allocQTYA, 0) AS Available, "
        mySQL &= " agSTOCKTRANSACTION.currQTYB AS CurrQtyBefore, agSTOCKTRANSACTION.currQTYA AS CurrQtyAfter, s3STOCKTYPES.sTYPEDESC AS [STOCK TYPE], "
        mySQL &= " agSTOCKTRANSACTION.allocQTYB AS AllocQtyBefore, agSTOCKTRANSACTION.allocQTYA AS AllocQtyAfter, agSTOCKTRANSACTION.ordQTYB AS OrdQtyBefore, "
        ' FIN, Info and SuppProdCode are empty placeholder columns; calcFinColumn and
        ' popSuppProdCodeCol write into them row by row after the grid is loaded.
        mySQL &= " agSTOCKTRANSACTION.ordQTYA AS OrdQtyAfter, agSTOCKTRANSACTION.STOCKID, agSTOCKTRANSACTION.CRID, '' AS FIN, '' AS Info, '' as SuppProdCode "
        ' The joins use nested syntax, with each ON clause closing an earlier INNER JOIN, and
        ' there is no WHERE. Filters are appended with AND to the last ON condition, which for
        ' inner joins removes rows just as a WHERE would.
        mySQL &= " FROM         s3STOCKTYPES INNER JOIN"
        mySQL &= " agSTOCKTRANSACTIONTYPE INNER JOIN"
        mySQL &= " s3RANGES INNER JOIN"
        mySQL &= " agSTOCKTRANSACTION INNER JOIN"
        mySQL &= " s3STOCKDESCRIPTION ON agSTOCKTRANSACTION.STOCKID = s3STOCKDESCRIPTION.sSTOCKID ON s3RANGES.SYSID = agSTOCKTRANSACTION.CRID ON "
        mySQL &= " agSTOCKTRANSACTIONTYPE.SYSSTOCKTRANSACTIONTYPE = agSTOCKTRANSACTION.moveType INNER JOIN"
        mySQL &= " s3USER ON agSTOCKTRANSACTION.USERID = s3USER.SYSID ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE"

        ' The clause is attached whenever it is non-empty or any location is checked; the location
        ' list itself is only built in the second case.
        If (clause <> "") Or (chLocation.CheckedItems.Count > 0) Then
            mySQL &= " AND " & clause
            If (chLocation.CheckedItems.Count > 0) Then
                If (chLocation.CheckedItems.Count = 1) Then
                    ' A single checked item that is the 'All Locations' entry means no location
                    ' restriction.
                    If chLocation.CheckedItems(chLocation.CheckedItems.Count - 1) = "All Locations" Then
                        AllLocFlag = True
                    Else
                        locSQL &= "'" & chLocation.CheckedItems(Count) & "'"
                    End If
                Else
                    ' Checked names are quoted and comma-joined, so bases North and South give
                    ' BASE IN ('North','South')). Meeting 'All Locations' stops the loop and,
                    ' through AllLocFlag, discards whatever was already added.
                    For Count = 0 To chLocation.CheckedItems.Count - 1
                        If chLocation.CheckedItems(Count) = "All Locations" Then
                            AllLocFlag = True
                            Exit For
                        Else
                            If Count < chLocation.CheckedItems.Count - 1 Then
                                locSQL &= "'" & chLocation.CheckedItems(Count) & "'" & ","
                            Else
                                locSQL &= "'" & chLocation.CheckedItems(Count) & "'"
                            End If
                        End If

                    Next
                End If
                locSQL &= "))" 'the locations and close the exists
                ' The location subquery is added only when 'All Locations' was not checked and a
                ' non-empty clause was passed in.
                If Not AllLocFlag Then
                    If clause <> "" Then
                        mySQL &= " AND " & locSQL
                    End If
                End If
            End If
        End If
        Return mySQL
    End Function
    ''' <summary>
    ''' Builds the detail query for the Details table. It uses the same joins and filters as
    ''' getGridSQL but returns only the transaction key and the before/after current, allocated,
    ''' on-order and unallocated quantities shown in the expanded child view.
    ''' </summary>
    Public Function getGridSQL2(Optional ByVal clause As String = "") As String
        Dim AllLocFlag As Boolean = False
        Dim Count As Integer = 0
        Dim locSQL As String = " agSTOCKTRANSACTION.STOCKID IN " & _
        "(SELECT s3STOCKLOCLEVEL.sSTOCKID FROM s3STOCKLOCLEVEL, s3STOCKLOCATIONS " & _
        "WHERE s3STOCKLOCATIONS.SYSID = s3STOCKLOCLEVEL.sLOCATIONID AND s3STOCKLOCATIONS.BASE IN ("

        ' Also refreshes the stockLocations field, whereas getGridSQL reads chLocation directly.
        stockLocations = chLocation.CheckedItems
        AllLocFlag = False
        Count = 0

        mySQL = "SELECT sysSTOCKTRANSACTION, "
        mySQL &= " agSTOCKTRANSACTION.currQTYB AS CurrQtyBefore, agSTOCKTRANSACTION.currQTYA AS CurrQtyAfter, agSTOCKTRANSACTION.allocQTYB AS AllocQtyBefore, "
        mySQL &= " agSTOCKTRANSACTION.allocQTYA AS AllocQtyAfter, agSTOCKTRANSACTION.ordQTYB AS OrdQtyBefore, agSTOCKTRANSACTION.ordQTYA AS OrdQtyAfter, "
        ' Unallocated quantities are reported as 0 when null; the other before/after columns are
        ' passed through as stored.
        mySQL &= " isnull(agSTOCKTRANSACTION.unAllocQTYB, 0) as UnAllocQtyBefore, isnull(agSTOCKTRANSACTION.unAllocQTYA, 0) as UnAllocQtyAfter"
        ' The joins match getGridSQL even though only agSTOCKTRANSACTION columns are selected.
        ' This lets a clause naming product, type, range or user columns still resolve and filter
        ' the same rows.
        mySQL &= " FROM         s3STOCKTYPES INNER JOIN"
        mySQL &= " agSTOCKTRANSACTIONTYPE INNER JOIN"
        mySQL &= " s3RANGES INNER JOIN"
        mySQL &= " agSTOCKTRANSACTION INNER JOIN"
        mySQL &= " s3STOCKDESCRIPTION ON agSTOCKTRANSACTION.STOCKID = s3STOCKDESCRIPTION.sSTOCKID ON s3RANGES.SYSID = agSTOCKTRANSACTION.CRID ON "
        mySQL &= " agSTOCKTRANSACTIONTYPE.SYSSTOCKTRANSACTIONTYPE = agSTOCKTRANSACTION.moveType INNER JOIN"
        mySQL &= " s3USER ON agSTOCKTRANSACTION.USERID = s3USER.SYSID ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE"

        ' Same clause and location logic as getGridSQL, so both queries keep the same set of
        ' transactions.
        If clause <> "" Or stockLocations.Count > 0 Then
            mySQL &= " AND " & clause
            If stockLocations.Count > 0 Then
                If stockLocations.Count = 1 Then
                    If stockLocations(stockLocations.Count - 1) = "All Locations" Then
                        AllLocFlag = True
                    Else
                        locSQL &= "'" & stockLocations(Count) & "'"
                    End If
                Else
                    For Count = 0 To stockLocations.Count - 1
                        If stockLocations(Count) = "All Locations" Then
                            AllLocFlag = True
                            Exit For
                        Else
                            If Count < stockLocations.Count - 1 Then
                                locSQL &= "'" & stockLocations(Count) & "'" & ","
                            Else
                                locSQL &= "'" & stockLocations(Count) & "'"
                            End If
                        End If

                    Next
                End If
                locSQL &= "))" 'the locations and close the exists
                If Not AllLocFlag Then
                    If clause <> "" Then
                        mySQL &= " AND " & locSQL
                    End If
                End If
            End If
        End If
        Return mySQL
    End Function
    ''' <summary>
    ''' Runs both queries with the given filter and returns them as a DataSet linked
    ''' master-to-detail, without touching the grid; popControls does the same load and then binds
    ''' the result.
    ''' </summary>
    Public Function getTransGridDT(Optional ByVal whereSQL As String = "") As DataSet
        Dim myOleDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim myOleDataAdapter2 As System.Data.OleDb.OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim mySQL2 As String = ""
        Dim tranCol, detCol As DataColumn
        Dim str As String = ""
        ' The wait cursor is only switched on when the arrow is showing, and this function leaves
        ' it on.
        If System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow Then
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        End If
        gSQL = whereSQL
        ' Both builders get the same clause so the master and detail tables hold matching
        ' transactions; each also overwrites mySQL.
        mySQL2 = getGridSQL2(whereSQL)
        str = getGridSQL(whereSQL)
        myOleDataAdapter = New Data.OleDb.OleDbDataAdapter(str, myDad.myOleConnection)
        myOleDataAdapter2 = New Data.OleDb.OleDbDataAdapter(mySQL2, myDad.myOleConnection)

        myDataSet = New DataSet
        myOleDataAdapter.Fill(myDataSet, "Transactions")
        myOleDataAdapter2.Fill(myDataSet, "Details")
        tranCol = myDataSet.Tables("Transactions").Columns("sysSTOCKTRANSACTION")
        detCol = myDataSet.Tables("Details").Columns("sysSTOCKTRANSACTION")
        ' Relations.Add creates constraints by default, so sysSTOCKTRANSACTION must be unique in
        ' Transactions and every Details key must exist there. The shared filter keeps the keys
        ' matched; a mismatch raises an exception here.
        myDataSet.Relations.Add("transDetails", tranCol, detCol)
        Return myDataSet
    End Function
    ''' <summary>
    ''' Loads the grid. It runs both queries with the filter and binds Transactions as the master
    ''' rows, with Details reachable through the transDetails relation. It hides the key,
    ''' placeholder and quantity columns and, on a first load, fills the checked lists that
    ''' filterGrid reads.
    ''' </summary>
    Public Sub popControls(Optional ByVal whereSQL As String = "")
        Dim myOleDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim myOleDataAdapter2 As System.Data.OleDb.OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim mySQL2 As String = ""
        Dim tranCol, detCol As DataColumn
        Dim str As String = ""

        Dim r As ADODB.Recordset
        If Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow Then
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        End If
        gSQL = whereSQL
        mySQL2 = getGridSQL2(whereSQL)
        str = getGridSQL(whereSQL)
        myOleDataAdapter = New Data.OleDb.OleDbDataAdapter(str, myDad.myOleConnection)
        myOleDataAdapter2 = New Data.OleDb.OleDbDataAdapter(mySQL2, myDad.myOleConnection)

        myDataSet = New DataSet
        myOleDataAdapter.Fill(myDataSet, "Transactions")
        myOleDataAdapter2.Fill(myDataSet, "Details")
        tranCol = myDataSet.Tables("Transactions").Columns("sysSTOCKTRANSACTION")
        detCol = myDataSet.Tables("Details").Columns("sysSTOCKTRANSACTION")
        myDataSet.Relations.Add("transDetails", tranCol, detCol)

        Me.GridTrans.DataSource = myDataSet.Tables("Transactions")
        ' Only one relation exists, so the detail tab strip is hidden.
        Me.GridViewTrans.OptionsDetail.ShowDetailTabs = False

        ' Keys and the FIN, Info and SuppProdCode placeholders are hidden until calcFinColumn or
        ' popSuppProdCodeCol fills and shows them.
        Me.GridViewTrans.Columns("sysSTOCKTRANSACTION").Visible = False
        Me.GridViewTrans.Columns("STOCKID").Visible = False
        Me.GridViewTrans.Columns("CRID").Visible = False
        Me.GridViewTrans.Columns("FIN").Visible = False
        Me.GridViewTrans.Columns("Info").Visible = False
        Me.GridViewTrans.Columns("SuppProdCode").Visible = False

        ' The before/after quantities stay in the master data so GridViewTrans_RowCellStyle can
        ' read them, but they are shown in the detail view instead.
        Me.GridViewTrans.Columns("CurrQtyBefore").Visible = False
        Me.GridViewTrans.Columns("CurrQtyAfter").Visible = False
        Me.GridViewTrans.Columns("AllocQtyBefore").Visible = False
        Me.GridViewTrans.Columns("AllocQtyAfter").Visible = False
        Me.GridViewTrans.Columns("OrdQtyBefore").Visible = False
        Me.GridViewTrans.Columns("OrdQtyAfter").Visible = False

        ' Dates show day first with a 24-hour time.
        Me.GridViewTrans.Columns("Trans Date").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridViewTrans.Columns("Trans Date").DisplayFormat.FormatString = "dd/MM/yyy HH:mm"
        Me.GridViewTrans.Columns("Trans Date").Width = 60

        If Not bLoaded Then
            ' The memo explains what the Detail column (agSTOCKTRANSACTION.ID) holds for each move
            ' type. This is also why the Enter-key search matches that column per move type.
            Me.MemoEdit1.Text = "Details Field" & System.Environment.NewLine & _
            "ADJUSTMENT: Person who performed action" & System.Environment.NewLine & _
            "GOODS IN: Dispatch note number" & System.Environment.NewLine & _
            "PURCHASE ORDERS: Purchase Order Number" & System.Environment.NewLine & _
            "PICKING & SALES ORDER: Sales order number"

            ' One ADODB recordset on myDad.myConnection is reused for the three list queries and
            ' closed between them.
            r = New ADODB.Recordset
            r.ActiveConnection = myDad.myConnection
            r.Open("SELECT * FROM agSTOCKTRANSACTIONTYPE ORDER BY SDESC")
            If Not r.EOF Then
                r.MoveFirst()
                ' The 'All Types' entry is added first so it sits at index 0, where clearAll
                ' expects it. It starts checked, so by default no move-type filter applies. A
                ' table with no rows leaves its list empty, without this entry.
                Me.chFilterBy.Items.Add("All Types", CheckState.Checked)
                Do While Not r.EOF
                    Me.chFilterBy.Items.Add(r.Fields("sDESC").Value, CheckState.Unchecked)
                    r.MoveNext()
                Loop
            End If
            r.Close()
            r.Open("SELECT * FROM s3STOCKTYPES ORDER BY STYPEDESC")
            If Not r.EOF Then
                r.MoveFirst()
                ' Same layout for stock types: 'All Types' at index 0, checked by default.
                Me.chkStockTypes.Items.Add("All Types", CheckState.Checked)

                Do While Not r.EOF
                    Me.chkStockTypes.Items.Add(r.Fields("sTYPEDESC").Value, CheckState.Unchecked)
                    r.MoveNext()
                Loop
            End If
            r.Close()
            ' GROUP BY lists each location base once.
            r.Open("SELECT base FROM s3STOCKLOCATIONS group by base order by base ")
            If Not r.EOF Then
                r.MoveFirst()
                ' 'All Locations' also sits at index 0 but starts unchecked; with nothing checked
                ' getGridSQL adds no location subquery.
                Me.chLocation.Items.Add("All Locations", CheckState.Unchecked)
                Do While Not r.EOF
                    Me.chLocation.Items.Add(r.Fields("base").Value, CheckState.Unchecked)
                    r.MoveNext()
                Loop
            End If
            r.Close()
        End If

        ' With bGridOnly set the wait cursor stays on and the caller resets it.
        If Not bGridOnly Then Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Empty text is ignored; the same code can be added twice, which only repeats its LIKE term in
    ''' filterGrid.
    ''' </summary>
    Private Sub btnAddCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCode.Click
        If Me.txtProdCodes.Text <> "" Then
            Me.lbProdCodes.Items.Add(txtProdCodes.Text)
        End If
    End Sub
    Private Sub btnRemCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemCode.Click
        ' With no selection SelectedItem is Nothing, which compares equal to the empty string
        ' here, so nothing is removed.
        If Me.lbProdCodes.SelectedItem <> "" Then
            Me.lbProdCodes.Items.Remove(Me.lbProdCodes.SelectedItem)
        End If
    End Sub
    Private Sub frmStockTrans_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' myMum must still be assigned when the form is disposed, otherwise this handler raises a
        ' null reference.
        myMum.bStockTrans = False
    End Sub
    ''' <summary>
    ''' Turns the filter controls into one clause of AND-joined conditions, appends the optional
    ''' search condition, and hands the result to popControls. The column names are unqualified and
    ''' rely on the joined tables of getGridSQL and getGridSQL2. A date range is always included, so
    ''' the clause is never empty.
    ''' </summary>
    Private Sub filterGrid(Optional ByVal SQL As String = "")

        Dim dateFilter As Boolean = False, prodCodeFilter As Boolean = False
        Dim typeSearchFilter As Boolean = False, criteriaFilter As Boolean = False
        Dim criteriaFilter2 As Boolean = False
        Dim detailSQL As String = " sDESC IN ("
        Dim dateSrchClause As String = " dDate BETWEEN "
        Dim typeSrchClause As String = " sTYPEDESC IN ("
        Dim locClause As String = " s3STOCKLOCATIONS.BASE IN ("
        Dim prodCodeClause As String = " (sOURCODE LIKE "
        Dim mSQL As String = ""
        Dim i As Integer = 0
        filterBy = chFilterBy.CheckedItems
        stockTypes = chkStockTypes.CheckedItems
        stockLocations = chLocation.CheckedItems

        ' No checked move types means no type filter.
        If filterBy.Count > 0 Then
            typeSearchFilter = True
            If filterBy.Count = 1 Then
                ' A single checked item is either the 'All Types' entry, which cancels the filter,
                ' or one type name.
                If filterBy(filterBy.Count - 1) = "All Types" Then
                    typeSearchFilter = False
                Else
                    detailSQL &= "'" & filterBy(i) & "'"
                End If
            Else
                ' Several checked items are quoted and comma-joined. Finding 'All Types' cancels
                ' the filter even though earlier names were already appended, because
                ' typeSearchFilter then keeps detailSQL out of the result.
                For i = 0 To filterBy.Count - 1
                    If filterBy(i) = "All Types" Then
                        typeSearchFilter = False
                        Exit For
                    Else
                        If i < filterBy.Count - 1 Then
                            detailSQL &= "'" & filterBy(i) & "'" & ","
                        Else
                            detailSQL &= "'" & filterBy(i) & "'"
                        End If
                    End If

                Next
            End If
            detailSQL &= ")"
        End If

        ' With the date box checked, the range runs from the start of the From day up to midnight
        ' after the To day, so transactions at any time on the To day still fall within BETWEEN.
        ' The dates are written month first.
        If chDateSearch.Checked Then
            dateFilter = True
            dateSrchClause = dateSrchClause & "'" & Format(dtFrom.DateTime, "MM/dd/yyyy") & "' And '" & Format(dtTo.DateTime.AddDays(1), "MM/dd/yyyy") & "'"
        Else
            ' Unchecked, the range is the last seven days through tomorrow, from getMonths, so a
            ' date condition is always present.
            dateFilter = True
            dateSrchClause &= getMonths()
        End If

        ' Stock types follow the same rules as move types, matched against sTYPEDESC, but the
        ' names are joined with ' , '.
        If stockTypes.Count > 0 Then
            criteriaFilter = True
            If stockTypes.Count = 1 Then
                If stockTypes(stockTypes.Count - 1) = "All Types" Then
                    criteriaFilter = False
                Else
                    typeSrchClause &= "'" & stockTypes(0).ToString & "'"
                End If
            Else
                For i = 0 To stockTypes.Count - 1
                    If stockTypes(i) = "All Types" Then
                        criteriaFilter = False
                        Exit For
                    Else
                        If i < stockTypes.Count - 1 Then
                            typeSrchClause &= "'" & stockTypes(i).ToString & "' , "
                        Else
                            typeSrchClause &= "'" & stockTypes(i).ToString & "'"
                        End If
                    End If
                Next
            End If
            typeSrchClause &= ")"
        End If

        ' Each listed code is matched anywhere in sOURCODE, with single quotes doubled and the
        ' terms OR-ed: codes AB and C'D give (sOURCODE LIKE '%AB%' OR sOURCODE LIKE '%C''D%').
        If lbProdCodes.Items.Count > 0 Then
            prodCodeFilter = True
            prodCodeClause = " (sOURCODE LIKE "
            For i = 0 To lbProdCodes.Items.Count - 1
                If i = 0 Then
                    prodCodeClause &= "'%" & Replace(CStr(lbProdCodes.Items(i)), "'", "''") & "%'"
                Else
                    prodCodeClause &= " OR sOURCODE LIKE '%" & Replace(CStr(lbProdCodes.Items(i)), "'", "''") & "%'"
                End If
            Next
            prodCodeClause &= ")"
        End If

        'SQL built above using required filters, now to join them with "AND"

        If typeSearchFilter Then
            ' Parts are joined in the order type, date, stock type, location, product code; each
            ' is prefixed with AND only when an earlier part was already written.
            mSQL = detailSQL
        End If

        If dateFilter Then
            If typeSearchFilter Then
                mSQL &= " AND " & dateSrchClause
            Else
                mSQL = dateSrchClause
            End If
        End If

        If criteriaFilter Then
            If (dateFilter = True Or typeSearchFilter = True) Then
                mSQL &= " AND " & typeSrchClause
            Else
                mSQL = typeSrchClause
            End If
        End If

        If criteriaFilter2 Then
            If (dateFilter = True Or typeSearchFilter = True Or criteriaFilter = True) Then
                mSQL &= " AND " & locClause
            Else
                mSQL = locClause
            End If
        End If

        If prodCodeFilter Then
            If (dateFilter = True Or typeSearchFilter = True Or criteriaFilter = True Or criteriaFilter2 = True) Then
                mSQL &= " AND " & prodCodeClause
            Else
                mSQL = prodCodeClause
            End If
        End If

        ' The search condition from the search handlers is appended last with AND.
        If Not SQL = "" Then
            mSQL &= " AND " & SQL
        End If

        ' The grid is rebuilt from scratch, so FIN, Info and supplier codes have to be calculated
        ' again afterwards.
        popControls(mSQL)
    End Sub
    ''' <summary>
    ''' Reloads with the current filters plus a substring search on the Detail ID (search types 0 to
    ''' 2) or on the username (type 3). Unlike the Enter-key search it does not restrict by move
    ''' type.
    ''' </summary>
    Private Sub btnReloadGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReloadGrid.Click
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Dim searchType As Integer = Me.rdSearchBy.SelectedIndex
        Dim sqlSearch As String = ""
        ' Single quotes are doubled so the text stays inside its SQL string literal.
        Dim searchText As String = Replace(Me.txtSearch.Text, "'", "''")
        If Me.txtSearch.Text <> "" Then
            Select Case searchType
                Case Is < 0     'Is no searchType selected
                Case 0 To 2 ' selects which search type user wants to filter to
                    sqlSearch = "agSTOCKTRANSACTION.ID LIKE '%" & searchText & "%'"
                Case 3  'Is a search for a user id
                    sqlSearch = "s3USER.USERNAME LIKE '%" & searchText & "%'"
            End Select
        End If
        filterGrid(sqlSearch)
        ' Supplier codes live in a placeholder column that the reload empties, so they are fetched
        ' again when the option is on.
        If chSuppCodes.Checked Then
            popSuppProdCodeCol()
        End If
        ' popControls already restored the cursor unless bGridOnly is set.
        If bGridOnly Then
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Enables the date pickers and presets them to today, from midnight to now. Unchecking
    ''' disables them, and filterGrid then falls back to the last seven days.
    ''' </summary>
    Private Sub chDateSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chDateSearch.CheckedChanged
        If Me.chDateSearch.Checked = True Then
            Me.dtTo.Enabled = True
            Me.dtFrom.Enabled = True
            dtTo.DateTime = Date.Now()
            dtFrom.DateTime = CDate(CStr(Date.Today) + " 0:00:00 AM")
        Else
            Me.dtTo.Enabled = False
            Me.dtFrom.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the 'All' entry at index 0 and the specific entries mutually exclusive: choosing it
    ''' clears the rest, choosing anything else clears it. The decision is based on SelectedValue.
    ''' </summary>
    Private Sub chkStockTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles chkStockTypes.ItemCheck
        If chkStockTypes.SelectedValue = "All Types" Then
            clearAll(Me.chkStockTypes, True)
        Else
            clearAll(Me.chkStockTypes, False)
        End If
    End Sub

    ''' <summary>
    ''' Same rule for locations, with 'All Locations' at index 0.
    ''' </summary>
    Private Sub chLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles chLocation.ItemCheck
        If chLocation.SelectedValue = "All Locations" Then
            clearAll(Me.chLocation, True)
        Else
            clearAll(Me.chLocation, False)
        End If
    End Sub

    ''' <summary>
    ''' Same rule for move types.
    ''' </summary>
    Private Sub chFilterBy_ItemCheck(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles chFilterBy.ItemCheck
        If chFilterBy.SelectedValue = "All Types" Then
            clearAll(Me.chFilterBy, True)
        Else
            clearAll(Me.chFilterBy, False)
        End If
    End Sub

    ''' <summary>
    ''' Requires the 'All' entry at index 0. When allSelected is True and more than one item is
    ''' checked, every item after index 0 is unchecked; otherwise only index 0 is unchecked.
    ''' </summary>
    Public Sub clearAll(ByVal menu As DevExpress.XtraEditors.CheckedListBoxControl, ByVal allSelected As Boolean)
        Dim i As Integer
        If allSelected = True Then
            If menu.CheckedItems.Count > 1 Then
                For i = 1 To menu.Items.Count - 1
                    menu.SetItemCheckState(i, CheckState.Unchecked)
                Next
            End If
        Else
            menu.SetItemCheckState(0, CheckState.Unchecked)
        End If
    End Sub

    ''' <summary>
    ''' Enter runs a search limited to the move type whose Detail value it matches: PURCHASE for
    ''' type 0, GOODSIN for type 1, PICKING and SODEL for type 2, and the username for type 3.
    ''' chFuzzy chooses substring (LIKE) or exact matching.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        Dim searchType As Integer = Me.rdSearchBy.SelectedIndex
        Dim sqlSearch As String = "", filter As String = ""
        Dim searchText As String = Replace(Me.txtSearch.Text, "'", "''")

        ' Other keys and empty text do nothing except reset the cursor at the end.
        If Me.txtSearch.Text <> "" And e.KeyCode = Keys.Enter Then
            If searchType >= 0 And searchType <= 3 Then
                Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
                If Me.chFuzzy.CheckState = CheckState.Checked Then
                    Select Case Me.rdSearchBy.SelectedIndex
                        Case 0
                            ' The move-type key is the value s3GBCode.GetID returns for the
                            ' agSTOCKTRANSACTIONTYPE row with SCODE 'PURCHASE', inserted unquoted
                            ' after MOVETYPE =.
                            filter = s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'PURCHASE'", myDad)
                            sqlSearch = " agSTOCKTRANSACTION.ID LIKE '%" & searchText & "%' AND MOVETYPE = " & filter
                        Case 1
                            filter = s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'GOODSIN'", myDad)
                            sqlSearch = " agSTOCKTRANSACTION.ID LIKE '%" & searchText & "%' AND MOVETYPE = " & filter
                        Case 2
                            ' Two type keys are comma-joined for an IN list.
                            filter = s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'PICKING'", myDad) & ", " & s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'SODEL'", myDad)
                            sqlSearch = " agSTOCKTRANSACTION.ID LIKE '" & "%" & searchText & "%' AND MOVETYPE IN (" & filter & ")"
                        Case 3
                            sqlSearch = " s3USER.USERNAME LIKE '%" & searchText & "%' "
                    End Select
                Else
                    ' Exact mode compares with = instead of LIKE, so the whole Detail value or
                    ' username must match.
                    Select Case Me.rdSearchBy.SelectedIndex
                        Case 0
                            filter = s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'PURCHASE'", myDad)
                            sqlSearch = " agSTOCKTRANSACTION.ID = '" & searchText & "' AND MOVETYPE = " & filter
                        Case 1
                            filter = s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'GOODSIN'", myDad)
                            sqlSearch = " agSTOCKTRANSACTION.ID = '" & searchText & "' AND MOVETYPE = " & filter
                        Case 2
                            filter = s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'PICKING'", myDad) & ", " & s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'SODEL'", myDad)
                            sqlSearch = " agSTOCKTRANSACTION.ID = '" & searchText & "' AND MOVETYPE IN (" & filter & ")"
                        Case 3
                            sqlSearch = " s3USER.USERNAME = '" & searchText & "' "
                    End Select
                End If

                filterGrid(sqlSearch)
            Else
                ' Reached only with text and Enter but no search type chosen.
                s3GBCode.cMsgBoxOK("OK", "You haven't selected by what you wish to search by.", "Search By Missing", True, True)
            End If
        End If
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs the costing for the method chosen in rdFinCol; its EditValue becomes the calcType
    ''' string.
    ''' </summary>
    Private Sub rdFinCol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdFinCol.SelectedIndexChanged
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Try
            calcFinColumn(Me.rdFinCol.EditValue)
        Catch ex As Exception
            ' Any exception from costing is reported with its own message.
            pgBar.Visible = False
            s3GBCode.cMsgBoxOK("OK", "The costing function could not complete: " & ex.Message, "Error", True, True)
        End Try
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Values the current stock of each row's product and range into FIN and explains gaps in Info.
    ''' 'Current' prices the level at the default supplier's cost. 'Average', 'FIFO' and any other
    ''' value use purchase-order lines, taking the newest lines first until they cover the level. It
    ''' works on the rows currently in GridViewTrans with myDad's connections, so it must run after
    ''' popControls.
    ''' </summary>
    Public Sub calcFinColumn(ByVal calcType As String)
        Dim stockId As Integer, criidEd As Integer, usedCriidEd As Integer = 0
        Dim stockPrice As Double = 0.0, qtyLeft As Integer, sumUsedQty As Integer = 0, qtyAccountedFor As Integer = 0
        Dim dRow As DataRowView, rowHandle As Integer, qty As Integer, stockLevel As String = "sCURRENT"
        Dim bkQty As Integer = 0, found As Integer = 0, i As Integer = 0, bNegLevel As Boolean = False
        Dim errMsg As String = "No Purchase Order history. $0 displayed.", sumUsedVal As Double = 0.0, usedQty As Integer = 0
        Dim totalRows As Integer = 0, priceEa As Double = 0.0, pQty As Long = 0, supID As Integer = 0
        Dim stockCDR As New OleDb.OleDbCommand, tempRs As New ADODB.Recordset
        Dim dt As New DataTable
        Dim oda As OleDbDataAdapter
        Dim dv As DataView, ddRow As DataRowView
        'pgBar
        pgBar.Visible = True
        'set progress bar properties - Maximum to number of rows, Step to 1 and Minimum to 0
        pgBar.Properties.Maximum = GridViewTrans.RowCount
        pgBar.Properties.Minimum = 0
        'initialize progressbar position
        pgBar.Position = pgBar.Properties.Minimum
        pgBar.Properties.Step = 1
        '/pgBar

        Me.GridViewTrans.Columns("Info").Visible = False

        ' The ADODB recordset runs the incremental TOP queries; the OleDb command runs the scalar
        ' lookups.
        tempRs.ActiveConnection = myDad.myConnection
        stockCDR.Connection = myDad.myOleConnection
        finColName = calcType
        Me.GridViewTrans.Columns("FIN").Caption = calcType

        ' Rows are visited by handle; GetRow gives the bound DataRowView, so writes to FIN and
        ' Info go into the Transactions table.
        For rowHandle = 0 To GridViewTrans.RowCount - 1
            dRow = GridViewTrans.GetRow(rowHandle)          'datarow of the grid row
            stockId = dRow("STOCKID")
            criidEd = dRow("CRID")
            ' FIN is cleared first so the N/A checks below see only this run's values.
            dRow("FIN") = ""
            stockPrice = 0

            ' Rows are transactions, so the same product and range are valued again for every row
            ' that refers to them.
            If calcType = "Current" Then
                stockCDR.CommandText = "SELECT " & stockLevel & " FROM s3STOCKRANGELEVELS " & _
                                      "WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd
                ' Only a positive level is priced; zero or negative levels leave the price at 0.
                qty = s3GBCode.FixNullInt(stockCDR.ExecuteScalar) 'current stock level for the current stock id and crid - used to calc FIN column
                If qty > 0 Then
                    supID = getDefaultSupplier(stockId, criidEd)
                    If supID > 0 Then
                        ' The unit cost is the mean of SRETAILCOST and SCOMMCOST for the default
                        ' supplier's costing row, multiplied by the level: costs 4 and 6 with 10
                        ' in stock give 5 each and 50 in total.
                        stockCDR.CommandText = "SELECT (SRETAILCOST + SCOMMCOST)/2 FROM s3STOCKSUPPLIERS INNER JOIN s3STOCKRANGECOSTING ON s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID " & _
                                                  "WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd & " AND SSUPPLIERID = " & supID
                        stockPrice = s3GBCode.FixNullDbl(stockCDR.ExecuteScalar) 'find cost per item
                        If stockPrice > 0 Then
                            stockPrice = (stockPrice * qty)
                        End If
                    Else
                        ' Without a default supplier the row is marked N/A, which also keeps the
                        ' later FIN/Info logic from overwriting this message.
                        dRow("Info") = "NO DEFAULT SUPPLIER. "
                        dRow("FIN") = "N/A"
                        GridViewTrans.Columns("Info").Visible = True
                        stockPrice = 0
                    End If
                Else
                    'NO STOCK! For current levels, dont need to sum purchase orders. So it doesn't matter if they are all unavailable
                    stockPrice = 0
                End If
            Else
                ' Running totals are reset per row; dt and mySQL carry over and are rebuilt below
                ' before use.
                usedQty = 0
                supID = 0
                stockPrice = 0
                bkQty = 0
                sumUsedVal = 0
                qtyLeft = 0
                sumUsedQty = 0
                qty = 0
                bNegLevel = False

                qty = 0                                         'total qty still currently needed to account for (sum purchase order costing columns)
                stockCDR.CommandText = "SELECT " & stockLevel & " FROM s3STOCKRANGELEVELS " & _
                                      "WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd
                qty = stockCDR.ExecuteScalar   'current stock level for the current stock id and crid - used to calc FIN column
                ' qtyAccountedFor counts the units of the level not yet matched to purchase-order
                ' lines.
                qtyAccountedFor = qty 'save in var for working out

                ' found is how many of the newest purchase-order lines (PPONO descending) are
                ' taken; it starts at one.
                found = 1
                If qty > 0 Then
                    pQty = 0
                    ' Total units ever ordered for this stock and range: order quantity times pack
                    ' size, summed over all lines.
                    stockCDR.CommandText = "SELECT SUM(PQTY*SPACKSIZE)"  'total qty available in all purchase orders
                    stockCDR.CommandText &= " FROM         s3POLINE INNER JOIN"
                    stockCDR.CommandText &= " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                    stockCDR.CommandText &= " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                                            "WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd
                    pQty = s3GBCode.FixNullInt(stockCDR.ExecuteScalar)

                    ' If all orders together cover less than the level, the shortfall is kept in
                    ' usedQty and logged with the stock code and range name, and every line is
                    ' taken. The shortfall is priced later from the first line in sort order.
                    If pQty < qty Then
                        ' The same scalar query runs again, so usedQty equals qty minus pQty.
                        usedQty = qty - s3GBCode.FixNullInt(stockCDR.ExecuteScalar)
                        errorLog &= System.Environment.NewLine & "Stock Item: " & s3GBCode.GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & stockId, myDad) & " Range: " & s3GBCode.GetText("RRANGENAME", "S3RANGES", "SYSID = " & criidEd, myDad)
                        If pQty > 0 Then
                            dRow("Info") = "Incomplete Order History - " & usedQty & " items unaccounted for."
                        Else
                            ' With no order lines at all the row is N/A and both columns are
                            ' shown.
                            dRow("Info") = " NO PURCHASE ORDER HISTORY. "
                            dRow("FIN") = "N/A"
                            GridViewTrans.Columns("FIN").Visible = True
                            GridViewTrans.Columns("Info").Visible = True
                        End If
                        ' Shortfall case: all lines, newest order number first, since no smaller
                        ' window can cover the level.
                        mySQL = "SELECT  pQTY, pVALUE, pPONO, SPACKSIZE "
                        mySQL &= " FROM         s3POLINE INNER JOIN"
                        mySQL &= " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                        mySQL &= " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID " & _
                                 "WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd & " ORDER BY PPONO DESC"
                    Else
                        ' Enough history: start by summing the units of the single newest line.
                        mySQL = "SELECT sum(pQTY * SPACKSIZE) as Quant"
                        mySQL &= " FROM         s3POLINE INNER JOIN"
                        mySQL &= " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                        mySQL &= " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd & " AND "
                        mySQL &= " s3POLINE.SYSID IN (" & "SELECT TOP(" & found & ") s3POLINE.SYSID " & "FROM" _
                                & " s3POLINE INNER JOIN" & " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd & " ORDER BY PPONO DESC )"
                    End If

                    ' usedQty is 0 only when the orders cover the level, so the loop below ends
                    ' once enough lines are included.
                    If usedQty = 0 Then
                        tempRs.Open(mySQL)
                        If Not tempRs.EOF Then
                            tempRs.MoveFirst()
                            bkQty = s3GBCode.FixNullInt(tempRs.Fields("Quant").Value)
                        End If
                        ' Widens the window one line at a time until the newest found lines cover
                        ' the level. With 30 in stock and newest lines of 20 and 15 units, one
                        ' line gives 20 and two give 35, so found ends at 2.
                        Do While bkQty < qty
                            bkQty = 0
                            tempRs.Close()
                            found += 1
                            mySQL = "SELECT sum(pQTY * SPACKSIZE)  as Quant"
                            mySQL &= " FROM         s3POLINE INNER JOIN"
                            mySQL &= " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                            mySQL &= " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd & " AND "
                            mySQL &= " s3POLINE.SYSID IN (" & "SELECT TOP(" & found & ") s3POLINE.SYSID " & "FROM" _
                                & " s3POLINE INNER JOIN" & " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd & " ORDER BY PPONO DESC )"
                            tempRs.Open(mySQL)
                            If Not tempRs.EOF Then
                                tempRs.MoveFirst()
                                bkQty = s3GBCode.FixNullInt(tempRs.Fields("Quant").Value)
                            End If
                        Loop
                        tempRs.Close()

                        ' Fetches those found lines with quantity, value, order number and pack
                        ' size for the valuation.
                        mySQL = "SELECT pQTY, pVALUE, pPONO, SPACKSIZE "
                        mySQL &= " FROM         s3POLINE INNER JOIN"
                        mySQL &= " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID INNER JOIN"
                        mySQL &= " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd & " AND "
                        mySQL &= " s3POLINE.SYSID IN (" & "SELECT TOP(" & found & ") s3POLINE.SYSID " & "FROM" _
                                & " s3POLINE INNER JOIN" & " s3STOCKRANGECOSTING ON s3POLINE.pSTOCKCRANGECOSTID = s3STOCKRANGECOSTING.SYSID WHERE SSTOCKID = " & stockId & " AND SRANGEID = " & criidEd & " ORDER BY PPONO DESC )"
                    End If
                End If

                ' dt is reused across rows, so it is emptied before each fill.
                dt.Clear()
                If qty > 0 Then
                    oda = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
                    oda.Fill(dt)
                    dv = New DataView(dt)
                    ' Average: every fetched line adds its unit price (pVALUE over pQTY times
                    ' SPACKSIZE) to sumUsedVal whichever branch runs. The price is the plain mean
                    ' of those unit prices times the level, not weighted by line size. Lines of 40
                    ' for 20 units and 45 for 15 units with 30 in stock give (2 + 3) / 2 × 30 =
                    ' 75.
                    If calcType = "Average" Then
                        dv.Sort = "pPONO DESC"
                        For i = 0 To dt.Rows.Count - 1
                            ddRow = dv.Item(i)
                            If (sumUsedQty + s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE")))) < qty Then ' enough to cover the amount in stock for that item
                                sumUsedQty += s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE"))) 'save 
                                sumUsedVal += (s3GBCode.FixNullDbl(ddRow("pVALUE")) / (s3GBCode.FixNullInt(ddRow("pQTY")) * s3GBCode.FixNullInt(ddRow("SPACKSIZE")))) 'save val
                                qtyAccountedFor = qtyAccountedFor - (s3GBCode.FixNullInt(ddRow("pQTY")) * s3GBCode.FixNullInt(ddRow("SPACKSIZE")))

                            ElseIf ((sumUsedQty + s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE")))) = qty) Then

                                sumUsedQty += s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE"))) 'save 
                                sumUsedVal += (s3GBCode.FixNullDbl(ddRow("pVALUE") / (s3GBCode.FixNullInt(ddRow("pQTY")) * s3GBCode.FixNullInt(ddRow("SPACKSIZE"))))) 'save val
                                qtyAccountedFor = 0

                            Else ' not enough to cover stock needed
                                sumUsedQty += qty
                                sumUsedVal += (s3GBCode.FixNullDbl(ddRow("pVALUE")) / (s3GBCode.FixNullInt(ddRow("pQTY")) * s3GBCode.FixNullInt(ddRow("SPACKSIZE"))))
                                qtyAccountedFor = 0
                            End If
                        Next
                        stockPrice = ((sumUsedVal) / (dt.Rows.Count)) * qty
                        bNegLevel = True
                    Else
                        ' FIFO reads the newest order numbers first; any other method name reads
                        ' the oldest first.
                        If calcType = "FIFO" Then
                            dv.Sort = "pPONO DESC"
                        Else
                            dv.Sort = "pPONO"
                        End If
                        For i = 0 To dt.Rows.Count - 1
                            ddRow = dv.Item(i)
                            ' A line that still fits under the level adds its whole value, and a
                            ' line that reaches it exactly adds its whole value and closes the
                            ' count. A line that overshoots adds only the remaining units at its
                            ' unit price. With 30 in stock, lines of 20 units for 40 then 15 units
                            ' for 45 give 40 + 45 / 15 × 10 = 70.
                            If sumUsedQty + s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE"))) < qty Then ' enough to cover the amount in stock for that item
                                sumUsedQty += s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE"))) 'save 
                                sumUsedVal += (s3GBCode.FixNullDbl(ddRow("pVALUE"))) 'save val
                                qtyAccountedFor = qtyAccountedFor - s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE")))

                            ElseIf sumUsedQty + s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE"))) = qty Then
                                sumUsedQty += s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE"))) 'save 
                                sumUsedVal += s3GBCode.FixNullDbl(ddRow("pVALUE")) 'save val
                                qtyAccountedFor = 0

                            Else ' not enough to cover stock needed
                                sumUsedQty += qty
                                sumUsedVal += (s3GBCode.FixNullDbl(ddRow("pVALUE"))) / (s3GBCode.FixNullInt(ddRow("pQTY")) * s3GBCode.FixNullInt(ddRow("SPACKSIZE"))) * qtyAccountedFor
                                qtyAccountedFor = 0
                            End If
                            ' Stop as soon as the level is covered.
                            If qtyAccountedFor <= 0 Then
                                stockPrice = sumUsedVal
                                bNegLevel = True
                                Exit For
                            ElseIf qtyAccountedFor > 0 And i = dt.Rows.Count - 1 Then
                                ' Only in the shortfall case can units remain after the last line;
                                ' they are priced at the unit price of the first line in sort
                                ' order. With 30 in stock and one line of 20 units for 40, the 10
                                ' missing units add 20, so FIN is 60.
                                ddRow = dv.Item(0)
                                sumUsedQty += usedQty
                                sumUsedVal += (usedQty * (s3GBCode.FixNullDbl(ddRow("pVALUE")) / s3GBCode.FixNullInt(ddRow("pQTY") * s3GBCode.FixNullInt(ddRow("SPACKSIZE")))))
                                qtyAccountedFor = 0
                            End If
                        Next
                        stockPrice = sumUsedVal
                    End If
                End If
            End If
            ' Rows already marked N/A keep their message. Otherwise a positive value is written
            ' and any earlier Info cleared, and anything else becomes N/A with a reason.
            If dRow("FIN") <> "N/A" Then
                If stockPrice > 0 Then
                    dRow("FIN") = stockPrice
                    dRow("Info") = "" 'No cost if negative psLevel - no need to display as na as its not really na
                Else
                    dRow("FIN") = "N/A" 'If stock level drops below 0, then value is meaningless. If value of N/A returned for the stock item level, then the value was unavailable.
                    If qty < 0 Then
                        dRow("Info") = "Negative current stock level."
                    Else
                        dRow("Info") = "No cost available."
                    End If
                End If
            End If
            ' A zero level sets Info last, whatever branch ran.
            If qty = 0 Then
                dRow("Info") = "Zero current stock level."
            End If
            pgBar.Position += 1
            pgBar.Update()
        Next
        pgBar.Visible = False
        ' Both columns are shown after every run.
        Me.GridViewTrans.Columns("FIN").Visible = True
        Me.GridViewTrans.Columns("Info").Visible = True

    End Sub
    ''' <summary>
    ''' Runs each time a master row is opened: hides the key in that row's detail view and hooks up
    ''' the colouring of its quantity columns.
    ''' </summary>
    Private Sub GridViewTrans_MasterRowExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) Handles GridViewTrans.MasterRowExpanded
        Dim desView As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender.GetDetailView(e.RowHandle, 0), DevExpress.XtraGrid.Views.Grid.GridView)
        desView.Columns("sysSTOCKTRANSACTION").Visible = False
        AddHandler desView.RowCellStyle, AddressOf grdViewQTY_RowCellStyle
    End Sub
    ''' <summary>
    ''' Tints the before/after pairs in a detail view by quantity kind: current light blue,
    ''' allocated sea green, on order grey with black text.
    ''' </summary>
    Private Sub grdViewQTY_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs)
        ' Negative handles are not data rows and are left unstyled.
        If e.RowHandle < 0 Then Exit Sub
        If e.Column.FieldName = "CurrQtyBefore" Or e.Column.FieldName = "CurrQtyAfter" Then
            e.Appearance.BackColor = System.Drawing.Color.LightBlue
        ElseIf e.Column.FieldName = "AllocQtyBefore" Or e.Column.FieldName = "AllocQtyAfter" Then
            e.Appearance.BackColor = System.Drawing.Color.LightSeaGreen
        ElseIf e.Column.FieldName = "OrdQtyBefore" Or e.Column.FieldName = "OrdQtyAfter" Then
            e.Appearance.BackColor = System.Drawing.Color.LightGray
            e.Appearance.ForeColor = System.Drawing.Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Colours each master row by the change in current stock: up is green, down is coral,
    ''' unchanged is light yellow. Before 10 and after 7 gives coral.
    ''' </summary>
    Private Sub GridViewTrans_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridViewTrans.RowCellStyle
        Dim chkView As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim oldAmt, newAmt As Integer

        If e.RowHandle >= 0 Then
            ' The quantity columns are hidden but remain in the view, so their display text can
            ' still be read here.
            oldAmt = s3GBCode.FixNullInt(chkView.GetRowCellDisplayText(e.RowHandle, chkView.Columns("CurrQtyBefore")))
            newAmt = s3GBCode.FixNullInt(chkView.GetRowCellDisplayText(e.RowHandle, chkView.Columns("CurrQtyAfter")))

            If oldAmt < newAmt Then
                e.Appearance.BackColor = System.Drawing.Color.LightGreen
            ElseIf oldAmt > newAmt Then
                e.Appearance.BackColor = System.Drawing.Color.Coral
            ElseIf oldAmt = newAmt Then
                e.Appearance.BackColor = System.Drawing.Color.LightYellow
                e.Appearance.ForeColor = System.Drawing.Color.Black
            End If
        End If
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same as pressing the reload button.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        btnReloadGrid.PerformClick()
    End Sub
    ''' <summary>
    ''' Returns the default date range for filterGrid's BETWEEN, from seven days ago to tomorrow.
    ''' Both ends are quoted month-first dates without time, so all of today is included.
    ''' </summary>
    Public Function getMonths() As String
        Dim dateMonth As Date = Date.Now().AddDays(-7)
        Dim dateYear As Date = Date.Now
        getMonths = ""
        getMonths = " '" & Format(dateMonth, "MM/dd/yyyy") & "' AND '" & Format(dateYear.AddDays(1), "MM/dd/yyyy") & "'"
    End Function
    ''' <summary>
    ''' Re-runs the search when the search type changes, always as a substring match whatever
    ''' chFuzzy says; with empty text it reloads with the other filters only.
    ''' </summary>
    Private Sub rdSearchBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSearchBy.SelectedIndexChanged
        Dim searchType As Integer = Me.rdSearchBy.SelectedIndex
        Dim sqlSearch As String = "", filter As String = ""
        Dim searchText As String = Replace(Me.txtSearch.Text, "'", "''")

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        If Me.txtSearch.Text <> "" Then
            Select Case Me.rdSearchBy.SelectedIndex
                Case 0
                    filter = s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'PURCHASE'", myDad)
                    sqlSearch = " agSTOCKTRANSACTION.ID LIKE '%" & searchText & "%' AND MOVETYPE = " & filter
                Case 1
                    filter = s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'GOODSIN'", myDad)
                    sqlSearch = " agSTOCKTRANSACTION.ID LIKE '%" & searchText & "%' AND MOVETYPE = " & filter
                Case 2
                    filter = s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'PICKING'", myDad) & ", " & s3GBCode.GetID("SYSSTOCKTRANSACTIONTYPE", "agSTOCKTRANSACTIONTYPE", "SCODE = 'SODEL'", myDad)
                    sqlSearch = " agSTOCKTRANSACTION.ID LIKE '%" & searchText & "%' AND MOVETYPE IN (" & filter & ")"
                Case 3
                    sqlSearch = " s3USER.USERNAME LIKE '%" & searchText & "%' "
            End Select
        End If

        filterGrid(sqlSearch)
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Returns the default supplier ID for a stock item, optionally narrowed to one range; a
    ''' rangeID of 0 or less skips the range condition. ExecuteScalar takes the first row if several
    ''' are marked default, and callers treat a result of 0 or less as none.
    ''' </summary>
    Public Function getDefaultSupplier(ByVal stockID As Integer, Optional ByVal rangeID As Integer = 0) As Integer
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT SSUPPID FROM S3STOCKSUPPS WHERE SSTOCKID = " & stockID & " AND SDEFAULT = 'TRUE'"
        If rangeID > 0 Then
            cmd.CommandText &= " AND SRANGEID = " & rangeID
        End If
        Return s3GBCode.FixNullInt(cmd.ExecuteScalar)
    End Function
    Private Sub chSuppCodes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chSuppCodes.CheckedChanged
        'add Supplier Prod Code column. Uses the default supplier from s3STOCKSUPPS.
        If chSuppCodes.Checked Then
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            ' The column is hidden while it is refilled; popSuppProdCodeCol shows it when done.
            GridViewTrans.Columns("SuppProdCode").Visible = False
            popSuppProdCodeCol()
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
        Else
            GridViewTrans.Columns("SuppProdCode").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Writes the default supplier's product code for each row's stock and range into SuppProdCode,
    ''' one query per grid row, then shows the column. It must run after the grid is loaded, and it
    ''' leaves the wait cursor it sets for the caller to reset.
    ''' </summary>
    Public Sub popSuppProdCodeCol()
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        'pgBar
        pgBar.Visible = True
        'set progress bar properties - Maximum to number of rows, Step to 1 and Minimum to 0
        pgBar.Properties.Maximum = GridViewTrans.RowCount
        pgBar.Properties.Minimum = 0
        'initialize progressbar position
        pgBar.Position = pgBar.Properties.Minimum
        pgBar.Properties.Step = 1
        '/pgBar
        Dim i As Integer = 0
        Dim mySQL As String = ""
        Dim cmd As New OleDb.OleDbCommand, dRow As DataRow
        cmd.Connection = myDad.myOleConnection
        i = 0
        For i = 0 To GridViewTrans.RowCount - 1
            'pgBar tick
            pgBar.Position += 1
            pgBar.Update()
            '/pgBar
            dRow = GridViewTrans.GetDataRow(i) 'returns the grid line
            ' A null supplier code is replaced with 'NO SUPPLIER FOUND' in the query itself; the
            ' result is read with ExecuteScalar, so only the first matching row counts.
            mySQL = "SELECT     ISNULL(s3STOCKSUPPLIERS.sSUPPCODE, 'NO SUPPLIER FOUND')"
            mySQL &= " FROM         s3STOCKSUPPS INNER JOIN"
            mySQL &= " s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN"
            mySQL &= " s3STOCKRANGECOSTING ON s3STOCKSUPPS.sRANGEID = s3STOCKRANGECOSTING.sRANGEID AND "
            mySQL &= " s3STOCKSUPPS.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID And s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID"
            mySQL &= " WHERE     (s3STOCKSUPPS.sDEFAULT = 'TRUE') AND s3STOCKRANGECOSTING.sSTOCKID = " & dRow("STOCKID") & " AND s3STOCKRANGECOSTING.sRANGEID = " & dRow("CRID")
            Try
                cmd.CommandText = mySQL
                dRow("SuppProdCode") = cmd.ExecuteScalar
                If dRow("SuppProdCode") = "" Then
                    dRow("SuppProdCode") = "BLANK SUPPLIER CODE"
                End If
            Catch ex As Exception
                ' Any exception while querying or checking the result leaves 'NO SUPPLIER FOUND'
                ' in the cell.
                dRow("SuppProdCode") = "NO SUPPLIER FOUND"
            End Try
        Next
        GridViewTrans.Columns("SuppProdCode").Visible = True
        pgBar.Visible = False
    End Sub
    ''' <summary>
    ''' Hover help: the control's Text is used as the title, falling back to 'Help' when it is empty
    ''' or cannot be read. The title is passed with the form and control names to s3GBCode.ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sText As String
        Try
            ' sender is late bound, so a control without a text member raises an exception here,
            ' which is caught.
            sText = sender.text
        Catch ex As Exception
            sText = "Help"
        End Try

        If sText = "" Then sText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sText, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first and attaches DoHelp to every control's MouseHover,
    ''' children before their parent.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim c As Control
        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then
                ItterateControls(c)
            End If
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Help handlers are wired once on load, covering the controls that exist at that moment.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ItterateControls(Me)
    End Sub
End Class
