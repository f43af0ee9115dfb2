' Builds SQL for stock valuation from the form's checked-list filters and fills a master/detail
' grid of stock values per location. buildSQL and GetBoughtInLocationSQL assemble query text,
' drawing quoted IN-lists or sub-selects from getLocations, getProgress and getProdTypes. Those
' three treat the first one or two list items as "all"/"everything" switches rather than real
' values. RefreshView fills a Main table of locations and a Detail table of location and product
' type, links them on Location and binds Main to the grid. GetLocationValues then runs one
' parameterised SUM per row through GetBoughtInLocationValue, so the relation and the Value
' columns must exist before it is called.
Option Strict Off
Option Explicit On

Imports ADODB
Imports BELLEROPHON.clsLocations
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.OleDb
Partial Public Class frmStockVals
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Returns only a FROM ... WHERE fragment, with no SELECT list, so the caller must put its own
    ''' column list in front. The shape depends on rgType (made-in or bought-in), on chNoLocation,
    ''' and for bought-in stock with locations on whether the first valuation-type item is checked.
    ''' </summary>
    Public Function buildSQL(Optional ByRef stockID As Integer = 0) As String
        Dim bIsMadeIn As Boolean = True
        Dim sSQL As String = ""
        Dim sProgType As String = getProgress()
        Dim sLocs As String = getLocations()
        Dim sProdTypes As String = getProdTypes()

        ' A positive stockID overrides the user's choice: the stock item's own made-in flag sets
        ' rgType, which then picks the branch below.
        If stockID > 0 Then
            bIsMadeIn = isMadeIn(stockID)
            If bIsMadeIn = True Then
                bIsMadeIn = True
                rgType.SelectedIndex = 1
            Else
                bIsMadeIn = False
                rgType.SelectedIndex = 0
            End If
        End If

        If rgType.SelectedIndex = 1 Then
            bIsMadeIn = True
            If chNoLocation.Checked = True Then
                ' The nested "LEFT OUTER JOIN s3STOCKLOCATIONS INNER JOIN s3STOCKLOCLEVEL ON ...
                ' ON ..." joins locations to location levels first. That group is then
                ' outer-joined to the descriptions, so descriptions with no location rows are
                ' still returned.
                sSQL = "FROM         s3STOCKTYPES INNER JOIN"
                sSQL = sSQL & " s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN"
                sSQL = sSQL & " s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM LEFT OUTER JOIN"
                sSQL = sSQL & " s3STOCKLOCATIONS INNER JOIN"
                ' Concatenating a Boolean gives the text True or False, so SMADEIN is compared as
                ' the string 'True' or 'False'.
                sSQL = sSQL & " s3STOCKLOCLEVEL ON s3STOCKLOCATIONS.SYSID = s3STOCKLOCLEVEL.sLOCATIONID ON s3STOCKDESCRIPTION.SYSID = s3STOCKLOCLEVEL.SYSID AND SMADEIN = '" & bIsMadeIn & "'"
                If stockID > 0 Then
                    sSQL = sSQL & " AND s3STOCKDESCRIPTION.sSTOCKID = " & stockID
                End If
            Else
                sSQL = "FROM         s3STOCKCOLOURS INNER JOIN"
                sSQL = sSQL & " s3STOCKLEVELS ON s3STOCKCOLOURS.sSTOCKID = s3STOCKLEVELS.sSTOCKID AND "
                sSQL = sSQL & " s3STOCKCOLOURS.SYSID = s3STOCKLEVELS.sCOLOURID LEFT OUTER JOIN"
                sSQL = sSQL & " s3STOCKTYPES INNER JOIN"
                sSQL = sSQL & " s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON "
                sSQL = sSQL & " s3STOCKLEVELS.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
                sSQL = sSQL & " s3STOCKLOCLEVEL INNER JOIN"
                sSQL = sSQL & " s3STOCKLOCATIONS AS s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID ON "
                ' Each filter after WHERE is appended as "condition AND ", so the clause is
                ' open-ended at every step.
                sSQL = sSQL & " s3STOCKLEVELS.sSTOCKID = s3STOCKLOCLEVEL.sSTOCKID WHERE "

                If stockID > 0 Then
                    sSQL = sSQL & " s3STOCKCOLOURS.sSTOCKID = " & stockID & " AND "
                End If

                If sProdTypes <> "" Then
                    sSQL = sSQL & " STYPEDESC IN (" & sProdTypes & ") AND "
                End If

                If sLocs <> "" Then
                    sSQL = sSQL & " BASE IN (" & sLocs & ") AND "
                End If

                ' This branch's fragment ends with a trailing "AND ", so the caller must append at
                ' least one more condition before running it.
                sSQL = sSQL & " SMADEIN = '" & bIsMadeIn & "' AND "
            End If

        Else
            bIsMadeIn = False
            'We want a bought in qry
            If chNoLocation.Checked = True Then
                ' Same nested outer join as the made-in no-location case, but without
                ' s3ORDERDETAIL. Every description appears whether or not it has stock-level rows.
                sSQL = "FROM         s3STOCKTYPES INNER JOIN"
                sSQL = sSQL & " s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE LEFT OUTER JOIN"
                sSQL = sSQL & " s3STOCKLOCATIONS INNER JOIN"
                sSQL = sSQL & " s3STOCKLOCLEVEL ON s3STOCKLOCATIONS.SYSID = s3STOCKLOCLEVEL.sLOCATIONID ON s3STOCKDESCRIPTION.SYSID = s3STOCKLOCLEVEL.SYSID AND SMADEIN = '" & bIsMadeIn & "'"
                If stockID > 0 Then
                    sSQL = sSQL & " AND s3STOCKDESCRIPTION.sSTOCKID = " & stockID
                End If
            Else
                ' When the first valuation-type item is checked, getProgress returns an empty
                ' string. This query therefore leaves out the order and progress joins and the
                ' STITLE filter.
                If clbcTypes.Items(0).CheckState = CheckState.Checked Then
                    sSQL = "FROM         s3STOCKLOCLEVEL INNER JOIN"
                    sSQL = sSQL & " s3STOCKRANGECOSTING ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKRANGECOSTING.sRANGEID AND "
                    sSQL = sSQL & " s3STOCKLOCLEVEL.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID INNER JOIN"
                    sSQL = sSQL & " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN"
                    sSQL = sSQL & " s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
                    sSQL = sSQL & " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN"
                    sSQL = sSQL & " s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID"
                    sSQL = sSQL & " WHERE SMADEIN = '" & bIsMadeIn & "'"
                    If sLocs <> "" Then
                        sSQL = sSQL & " AND BASE IN (" & sLocs & ")"
                    End If
                    If sProdTypes <> "" Then
                        sSQL = sSQL & " AND STYPEDESC IN (" & sProdTypes & ")"
                    End If
                    If stockID > 0 Then
                        sSQL = sSQL & " AND s3STOCKDESCRIPTION.sSTOCKID = " & stockID
                    End If
                Else
                    ' Inner joins through order detail, orders, order progress and the valuation
                    ' setup and category tables. Only stock on orders whose progress maps to a
                    ' selected valuation category (STITLE) is kept.
                    sSQL = "FROM         s3STOCKLOCLEVEL INNER JOIN"
                    sSQL = sSQL & " s3STOCKRANGECOSTING ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKRANGECOSTING.sRANGEID AND "
                    sSQL = sSQL & " s3STOCKLOCLEVEL.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID INNER JOIN"
                    sSQL = sSQL & " s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN"
                    sSQL = sSQL & " s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
                    sSQL = sSQL & " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN"
                    sSQL = sSQL & " s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID INNER JOIN"
                    sSQL = sSQL & " s3ORDERDETAIL ON s3STOCKLOCLEVEL.sSTOCKID = s3ORDERDETAIL.sITEM INNER JOIN"
                    sSQL = sSQL & " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN"
                    sSQL = sSQL & " s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID INNER JOIN"
                    sSQL = sSQL & " agSTOCKVALSETUP ON s3ORDERPROGRESS.SYSID = agSTOCKVALSETUP.iPROGID INNER JOIN"
                    sSQL = sSQL & " agSTOCKVALCAT ON agSTOCKVALSETUP.iVALTYPE = agSTOCKVALCAT.sysStockValID"

                    ' sProgType is either a quoted list such as 'Cost', 'Retail' or a sub-select
                    ' of every STITLE. Both forms fit inside IN (...).
                    sSQL = sSQL & " WHERE STITLE IN (" & sProgType & ") AND SMADEIN = '" & bIsMadeIn & "'"
                    If sLocs <> "" Then
                        sSQL = sSQL & " AND BASE IN (" & sLocs & ")"
                    End If
                    If sProdTypes <> "" Then
                        sSQL = sSQL & " AND STYPEDESC IN (" & sProdTypes & ")"
                    End If
                    If stockID > 0 Then
                        sSQL = sSQL & " AND s3STOCKDESCRIPTION.sSTOCKID = " & stockID
                    End If
                End If
            End If

        End If
        Return sSQL
    End Function

    ''' <summary>
    ''' Turns the location checklist into text for an IN (...) clause. Item 0 means no location
    ''' filter, item 1 means all locations, and otherwise the checked captions are quoted.
    ''' </summary>
    Public Function getLocations() As String
        Dim sSQL As String = "SELECT ", myCol As CheckedListBoxControl.CheckedItemCollection
        Dim I As Integer = 0
        myCol = clbcLocations.CheckedItems
        I = myCol.Count
        I = clbcLocations.SelectedIndex
        'override
        If clbcLocations.Items(0).CheckState = CheckState.Checked Then
            ' An empty result tells buildSQL to add no BASE filter at all.
            sSQL = ""
        Else
            If clbcLocations.Items(1).CheckState = CheckState.Checked Then
                ' Returns a sub-select rather than a list, so "BASE IN (SELECT DISTINCT(BASE) FROM
                ' S3STOCKLOCATIONS)" matches every location.
                sSQL = "SELECT DISTINCT(BASE) FROM S3STOCKLOCATIONS"
                Call clearAll(clbcLocations, "Yes")
            Else
                Call clearAll(clbcLocations, "No")
                ' Each caption is wrapped in single quotes with embedded quotes doubled. For
                ' example, checked items A and B's give 'A', 'B''s'.
                For I = 0 To myCol.Count - 1
                    If I = 0 Then
                        sSQL = "'" & Replace(CStr(myCol(I)), "'", "''") & "'"
                    Else
                        sSQL = sSQL & ", '" & Replace(CStr(myCol(I)), "'", "''") & "'"
                    End If
                Next
            End If
        End If
        Return sSQL
    End Function

    ''' <summary>
    ''' Builds the valuation-category list for STITLE IN (...) from clbcTypes. Item 0 gives an empty
    ''' string, item 1 gives a sub-select of every category, and otherwise the checked captions are
    ''' quoted and comma-joined.
    ''' </summary>
    Public Function getProgress() As String
        Dim i As Integer = 0
        Dim sSQL As String = "", sTotVal As String = "", myRs As New Recordset, myCol As CheckedListBoxControl.CheckedItemCollection
        myRs.ActiveConnection = myDad.myConnection
        If clbcTypes.Items(0).CheckState = CheckState.Checked Then
            sSQL = ""

        Else
            If clbcTypes.Items(1).CheckState = CheckState.Checked Then
                sSQL = "SELECT STITLE FROM AGSTOCKVALCAT"
                Call clearAll(clbcTypes, "Yes") 'Cost, Retail etc)
            Else
                Call clearAll(clbcTypes, "No")
                myCol = clbcTypes.CheckedItems
                For i = 0 To myCol.Count - 1
                    If i = 0 Then
                        sSQL = "'" & Replace(CStr(myCol(i)), "'", "''") & "'"
                    Else
                        sSQL = sSQL & ", " & "'" & Replace(CStr(myCol(i)), "'", "''") & "'"
                    End If
                Next
            End If
        End If
        Return sSQL

    End Function

    ''' <summary>
    ''' Builds the product-type list for STYPEDESC IN (...). Item 0 gives a sub-select of every
    ''' type. Otherwise the checked captions are quoted the same way, and nothing checked yields an
    ''' empty string, which callers treat as no type filter.
    ''' </summary>
    Public Function getProdTypes() As String
        Dim i As Integer, sSQL As String = "", sTotVal As String = "", myCol As CheckedListBoxControl.CheckedItemCollection
        If clbProdTypes.Items(0).CheckState = CheckState.Checked Then
            sSQL = "SELECT sTYPEDESC FROM S3STOCKTYPES"
            Call clearAll(clbProdTypes, "Yes")
        Else
            Call clearAll(clbProdTypes, "No")
            myCol = clbProdTypes.CheckedItems
            For i = 0 To myCol.Count - 1
                If i = 0 Then
                    sSQL = "'" & Replace(CStr(myCol(i)), "'", "''") & "'"
                Else
                    sSQL = sSQL & ", " & "'" & Replace(CStr(myCol(i)), "'", "''") & "'"
                End If
            Next
        End If
        Return sSQL
    End Function

    ''' <summary>
    ''' Rebuilds the grid from scratch: it clears the columns, builds the location list, fills
    ''' master and detail tables, relates them and then computes the values.
    ''' </summary>
    Private Sub RefreshView()
        Cursor.Current = Cursors.WaitCursor
        Me.GridViewValues.Columns.Clear()

        Dim mastDa As OleDbDataAdapter
        Dim detDa As OleDbDataAdapter
        Dim i As Integer = 0
        Dim myDs As DataSet
        Dim myDt As DataTable
        Dim detDt As DataTable
        Dim myljQry As String = ""
        Dim mydtQry As String = ""
        Dim myDc As DataColumn
        Dim detDc As DataColumn
        Dim sLocs As String = ""
        ' With item 0 checked, every item from index 1 on is included, so item 0's own value never
        ' enters the list.
        If clbcLocations.Items(0).CheckState = CheckState.Checked Then
            For i = 1 To clbcLocations.ItemCount - 1
                sLocs = sLocs + "'" + Replace(CStr(Me.clbcLocations.Items(i).Value), "'", "''") + "',"
            Next
            ' Strips the trailing comma, for example 'X','Y', becomes 'X','Y'.
            sLocs = Mid(sLocs, 1, Len(sLocs) - 1)
        Else
            For i = 0 To Me.clbcLocations.ItemCount - 1
                If clbcLocations.Items(i).CheckState = CheckState.Checked Then
                    sLocs = sLocs + "'" + Replace(CStr(Me.clbcLocations.Items(i).Value), "'", "''") + "',"
                End If
            Next
            ' If no location is checked, the grid is left empty and the cursor is restored before
            ' returning. This also guarantees that ReturnLocSQL never receives an empty IN list.
            If sLocs = "" Then
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            sLocs = Mid(sLocs, 1, Len(sLocs) - 1)
        End If


        If Me.rgType.SelectedIndex = 0 Then
            'BroughtIn
            myljQry = ReturnLocSQL(sLocs, True)
            ' The master query returns distinct locations, and the detail query returns distinct
            ' location and product-type pairs.
            mydtQry = ReturnLocSQL(sLocs, False)

        Else
            'MadeIn
        End If
        ' The Value columns are added after Fill, so they come last in each table and start out
        ' empty until GetLocationValues writes them.
        myDc = New DataColumn("Value")
        myDc.DataType = GetType(Double)

        detDc = New DataColumn("Value")
        detDc.DataType = GetType(Double)

        mastDa = New OleDbDataAdapter(myljQry, myDad.myOleConnection)

        detDa = New OleDbDataAdapter(mydtQry, myDad.myOleConnection)
        myDt = New DataTable("Main")
        detDt = New DataTable("Detail")

        mastDa.Fill(myDt)

        detDa.Fill(detDt)

        myDt.Columns.Add(myDc)

        detDt.Columns.Add(detDc)

        myDs = New DataSet
        myDs.Tables.Add(myDt)
        myDs.Tables.Add(detDt)
        ' The relation links each Detail row to its Main row by the Location text.
        ' GetLocationValues reads child rows by the name "Relation".
        myDs.Relations.Add( _
                                    New DataRelation("Relation", _
                                        myDs.Tables("Main").Columns("Location"), _
                                        myDs.Tables("Detail").Columns("Location")))

        Me.GridViewValues.OptionsDetail.ShowDetailTabs = False
        Me.GridValues.DataSource = myDt
        GetLocationValues()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' For each grid row, writes the location total into Value. It then walks that row's Detail
    ''' children and writes a total per product type.
    ''' </summary>
    Private Sub GetLocationValues()
        'Old way had us doing a full query of Masters and Details at the beginning.
        'This meant a large amount of processing time
        'New way is to get the SQL for the stock value
        Dim topDr() As DataRow
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim MasterRow As DataRow
        For i = 0 To Me.GridViewValues.RowCount - 1
            Me.GridViewValues.SetRowCellValue(i, "Value", _
            GetBoughtInLocationValue(Me.GridViewValues.GetRowCellValue(i, "Location"), _
                                    Me.GridViewValues.GetRowCellValue(i, "Product Type")))
            MasterRow = Me.GridViewValues.GetDataRow(i)
            topDr = MasterRow.GetChildRows("Relation")
            For j = 0 To topDr.GetUpperBound(0)
                ' Detail columns are Location, Product Type, then the added Value, so indexes 0, 1
                ' and 2 address them in that order.
                topDr(j)(2) = GetBoughtInLocationValue(topDr(j)(0), topDr(j)(1))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns a DISTINCT location query for bought-in stock (sMADEIN 'False'). With bJustBase
    ''' False it also returns the product type, giving one row per location and type pair.
    ''' sLocations must already be a quoted, comma-separated list.
    ''' </summary>
    Private Function ReturnLocSQL(ByVal sLocations As String, ByVal bJustBase As Boolean) As String
        Dim sColSql As String = "", sRetStr As String = ""
        sColSql = ""
        If bJustBase = False Then
            sColSql = " ,s3STOCKTYPES.sTYPEDESC AS [Product Type] "
        End If
        sRetStr = "SELECT DISTINCT s3STOCKLOCATIONS.BASE AS Location " & sColSql
        sRetStr = sRetStr & "FROM s3STOCKLOCLEVEL INNER JOIN "
        sRetStr = sRetStr & "s3STOCKRANGECOSTING ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKRANGECOSTING.sRANGEID AND "
        sRetStr = sRetStr & "s3STOCKLOCLEVEL.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID INNER JOIN "
        sRetStr = sRetStr & "s3STOCKSUPPLIERS ON s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID INNER JOIN "
        sRetStr = sRetStr & "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN "
        sRetStr = sRetStr & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN "
        sRetStr = sRetStr & "s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID "
        sRetStr = sRetStr & "WHERE (s3STOCKDESCRIPTION.sMADEIN = 'False') AND (s3STOCKLOCATIONS.BASE IN (" & sLocations & "))"
        Return sRetStr
    End Function

    ''' <summary>
    ''' Sums the bought-in stock value at one location, optionally for one product type, using a
    ''' positional OleDb command. The value is computed by the database, and any failure or empty
    ''' result yields 0.
    ''' </summary>
    Private Function GetBoughtInLocationValue(ByVal sLocation As String, _
                                             Optional ByVal sProdType As String = "") As Double
        'based on values of if groups etc
        Dim EndVal As Double = 0
        Dim sSql As String = "", myCmd As New OleDbCommand, sMethId As String
        Dim sProdTypeFilter As String = ""
        sMethId = ""
        If sProdType <> "" Then
            sProdTypeFilter = " AND (s3STOCKTYPES.sTYPEDESC = ?) "
        End If
        Select Case Me.rgValMethod.SelectedIndex
            Case 0 ' Retail Price
                sMethId = ""
            Case 1
                sMethId = ""
            Case 2
                sMethId = ""
            Case 3
                sMethId = ""

        End Select
        ' Division binds before addition, so each line is worth (retail + half the commission
        ' cost) times the quantity at the location. For example, retail 10, commission 4 and
        ' quantity 3 give (10 + 2) * 3 = 36.
        sSql = "SELECT SUM((s3STOCKSUPPLIERS.sRETAILCOST + s3STOCKSUPPLIERS.sCOMMCOST / 2) * s3STOCKLOCLEVEL.sNOATLOCATION) AS Tot "

        sSql = sSql & "FROM s3STOCKLOCLEVEL INNER JOIN "
        sSql = sSql & "s3STOCKRANGECOSTING ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKRANGECOSTING.sRANGEID AND "
        sSql = sSql & "s3STOCKLOCLEVEL.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID INNER JOIN "
        sSql = sSql & "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN "
        sSql = sSql & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN "
        sSql = sSql & "s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID INNER JOIN "
        sSql = sSql & "s3STOCKSUPPS ON s3STOCKRANGECOSTING.sRANGEID = s3STOCKSUPPS.sRANGEID AND "
        sSql = sSql & "s3STOCKRANGECOSTING.sSTOCKID = s3STOCKSUPPS.sSTOCKID INNER JOIN "
        sSql = sSql & "s3STOCKSUPPLIERS ON s3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND "
        sSql = sSql & "s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID "
        sSql = sSql & "WHERE (s3STOCKDESCRIPTION.sMADEIN = 'False') AND (s3STOCKLOCATIONS.BASE = ?) " & sProdTypeFilter

        myCmd.CommandText = sSql
        ' OleDb placeholders are positional, so parameters must be added in the order the ? marks
        ' appear: Base first, then the product type.
        myCmd.Parameters.AddWithValue("@Base", sLocation)
        If sProdType <> "" Then
            myCmd.Parameters.AddWithValue("@ProdType", sProdType)
        End If
        myCmd.Connection = myDad.myOleConnection
        Try
            ' SUM over no matching rows returns NULL, which comes back as DBNull; CDbl then
            ' throws, and the catch turns that into 0.
            EndVal = CDbl(myCmd.ExecuteScalar)
        Catch ex As Exception
            EndVal = 0
        End Try
        ' Rounds to two decimals by formatting and converting back, for example 1234.567 becomes
        ' "1,234.57" and then 1234.57.
        Return CDbl(Format(EndVal, "##,##0.00"))
    End Function

    Private Sub rgValMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgValMethod.SelectedIndexChanged


    End Sub

    Public Sub clearAll(ByVal menu As CheckedListBoxControl, ByVal selected As String)
    End Sub

    ''' <summary>
    ''' Keeps the "all types" item exclusive. Checking item 0 clears every other item, checking item
    ''' 1 clears the whole list, and checking any other item clears item 0.
    ''' </summary>
    Private Sub clbProdTypes_ItemChecking(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckingEventArgs) Handles clbProdTypes.ItemChecking
        Dim sCount As Short = 0
        If e.Index = 0 Then
            For sCount = 1 To clbProdTypes.ItemCount - 1
                clbProdTypes.Items.Item(sCount).CheckState = CheckState.Unchecked
            Next
        ElseIf e.Index = 1 Then
            For sCount = 0 To clbProdTypes.ItemCount - 1
                clbProdTypes.Items.Item(sCount).CheckState = CheckState.Unchecked
            Next
        Else
            clbProdTypes.Items.Item(0).CheckState = CheckState.Unchecked
        End If
    End Sub

    ''' <summary>
    ''' Returns a full SELECT * over orders, progress, order detail and the bought-in costing joins,
    ''' filtered by progress description, product type and location. A blank location or type falls
    ''' back to the current checklist selections.
    ''' </summary>
    Private Function GetBoughtInLocationSQL(ByVal progressType As String, _
                                             Optional ByVal sLocation As String = "", _
                                             Optional ByVal sProdType As String = "") As String
        Dim bIsMadeIn As Boolean = False 'No thats right we want a bought in location value
        Dim sSQL As String = "", sProdTypeFilter As String = "", sMethId As String = ""
        Dim sProgType As String = getProgress()
        Dim sLocs As String = getLocations()
        Dim sProdTypes As String = getProdTypes()
        ' The made-in flag follows rgType, so the query covers made-in stock whenever rgType is
        ' not 0.
        If rgType.SelectedIndex = 0 Then
            bIsMadeIn = False
        Else
            bIsMadeIn = True
        End If
        ' A single product type or location is quoted inline with quotes doubled. When either is
        ' blank, the IN list from getProdTypes or getLocations is used instead.
        If sProdType <> "" Then
            sProdTypeFilter = " AND (s3STOCKTYPES.sTYPEDESC = '" & Replace(sProdType, "'", "''") & "') "
        Else
            sProdTypeFilter = " AND (s3STOCKTYPES.sTYPEDESC In (" & sProdTypes & ")) "
        End If
        If sLocation <> "" Then
            sProdTypeFilter = sProdTypeFilter & " AND (s3STOCKLOCATIONS.BASE = '" & Replace(sLocation, "'", "''") & "')"
        Else
            sProdTypeFilter = sProdTypeFilter & " AND (s3STOCKLOCATIONS.BASE In (" & sLocs & "))"
        End If
        Select Case Me.rgValMethod.SelectedIndex
            Case 0 ' Retail Price
                sMethId = ""
            Case 1
                sMethId = ""
            Case 2
                sMethId = ""
            Case 3
                sMethId = ""

        End Select

        ' The stock-level join chain is nested, and its final ON ties the whole group to
        ' s3ORDERDETAIL.sITEM, so only stock that appears on order lines is returned.
        sSQL = " SELECT     *"
        sSQL = sSQL & " FROM         s3ORDERS INNER JOIN"
        sSQL = sSQL & " s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID INNER JOIN"
        sSQL = sSQL & " s3ORDERDETAIL ON s3ORDERS.SYSID = s3ORDERDETAIL.sORDERID INNER JOIN"
        sSQL = sSQL & " s3STOCKLOCLEVEL INNER JOIN"
        sSQL = sSQL & " s3STOCKRANGECOSTING ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKRANGECOSTING.sRANGEID AND "
        sSQL = sSQL & " s3STOCKLOCLEVEL.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID INNER JOIN"
        sSQL = sSQL & " s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
        sSQL = sSQL & " s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID INNER JOIN"
        sSQL = sSQL & " s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID INNER JOIN"
        sSQL = sSQL & " S3STOCKSUPPS ON s3STOCKRANGECOSTING.sRANGEID = S3STOCKSUPPS.sRANGEID AND "
        sSQL = sSQL & " s3STOCKRANGECOSTING.sSTOCKID = S3STOCKSUPPS.sSTOCKID INNER JOIN"
        sSQL = sSQL & " s3STOCKSUPPLIERS ON S3STOCKSUPPS.sSUPPID = s3STOCKSUPPLIERS.sSUPPLIERID AND "
        sSQL = sSQL & " s3STOCKRANGECOSTING.SYSID = s3STOCKSUPPLIERS.sRANGECOSTID ON s3ORDERDETAIL.sITEM = s3STOCKLOCLEVEL.sSTOCKID"
        sSQL = sSQL & " WHERE     (s3STOCKDESCRIPTION.sMADEIN = '" & bIsMadeIn & "') AND (s3ORDERPROGRESS.oDESCRIPTION = '" & Replace(progressType, "'", "''") & "')" & sProdTypeFilter
        Return sSQL
    End Function
End Class
