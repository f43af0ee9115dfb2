' Shows and edits the stock levels of one stock item, per range, for the item open in frmStock.
' myDad and frmStock must be set before updatePage is called, because it binds the shared command
' to myDad's connection and then loads the range grid. Picking a range loads that range's totals
' and its first storage location, and filters the transaction history grid to that range. Pressing
' Enter in a level box flags an edit. saveChanges then writes all boxes in one batch and logs an
' adjustment, using the difference between the "before" snapshot taken at load time and the values
' saved.
Imports DevExpress
Imports DevExpress.Utils
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Public Class frmStockLevels
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' myDad supplies both database connections: myOleConnection for the OleDb commands and
    ''' adapters, and myConnection for the ADODB recordsets.
    ''' </summary>
    Public myDad As frmBellerophon
    Public frmStock As frmStockRecordsNew
    Public currStockID As Integer = 0

    ''' <summary>
    ''' Only updatePage sets this command's Connection. The button handlers and saveChanges each
    ''' declare a local myCMD that hides this field.
    ''' </summary>
    Dim myCMD As New OleDbCommand
    Dim myRow As DataRow

    ''' <summary>
    ''' rangeID is the SYSID of the range selected in grdViewLevels. It is matched against sRANGEID
    ''' in s3STOCKRANGELEVELS and against sCOLOURID in s3STOCKLOCLEVEL.
    ''' </summary>
    Dim rangeID As Integer = 0
    ''' <summary>
    ''' locLvlID is the SYSID of the s3STOCKLOCLEVEL row shown in the location boxes, or 0 when none
    ''' is shown. Next/Previous walk the rows by comparing against it.
    ''' </summary>
    Dim locLvlID As Integer = 0
    ''' <summary>
    ''' GetRangeLevels sets this to the SYSID of the s3STOCKRANGELEVELS row and btnPrevLoc sets it
    ''' to a location-level SYSID. saveChanges uses it as the target row of its SLOCATIONID update.
    ''' </summary>
    Dim locationID As Integer = 0
    ''' <summary>
    ''' locID is the location picked in the lookup grid. The handlers reset it to 0 afterwards, and
    ''' saveChanges only adds a location update while it is above 0.
    ''' </summary>
    Dim locID As Integer = 0
    ''' <summary>
    ''' bUpdate is set when Enter is pressed in a level box and cleared by GetRangeLevels. It
    ''' decides whether moving to another location first offers a save.
    ''' </summary>
    Dim bUpdate As Boolean = False
    Public bUpdateMade As Boolean = False
    Dim bNewInfo As Boolean = False

    ''' <summary>
    ''' The ...B values are snapshots taken when a range is loaded and the ...A values are read when
    ''' saving. Their differences give the QTY that is logged.
    ''' </summary>
    Dim currQTYB As Long
    Dim currQTYA As Long
    Dim allocQTYB As Long
    Dim allocQTYA As Long
    Dim ordQTYB As Long
    Dim ordQTYA As Long
    Dim QTY As Long
    Dim unAllocQTYB As Long
    Dim unAllocQTYA As Long
    ''' <summary>
    ''' levAtLoc holds the last accepted level at the current location. It is the baseline for the
    ''' Enter-key adjustment of the current level.
    ''' </summary>
    Dim levAtLoc As Long

    ''' <summary>
    ''' Reloads everything for a stock record. Both location buttons are disabled first so they stay
    ''' off unless GetRangeLevels finds a location.
    ''' </summary>
    Public Sub updatePage(ByVal recID As Integer)
        myCMD.Connection = myDad.myOleConnection
        currStockID = recID

        btnRemLoc.Enabled = False
        btnBase.Enabled = False

        getRanges(recID)
        ' The returned data is not used here; getTransGrid on the next line calls the same method
        ' again and binds the table it returns.
        frmStock.getTransGrid(frmStock.recordID, True)
        getTransGrid()
    End Sub

    ''' <summary>
    ''' Fills the range grid with one row per costing record of the item, joined to its range name
    ''' and sorted by it. All columns except Range are hidden, and the details of the focused range
    ''' are loaded at the end.
    ''' </summary>
    Public Sub getRanges(ByVal stockID As Integer)
        Dim myTable As New DataTable

        Dim sSQL As String = ""

        sSQL = "SELECT a.SYSID, b.rRANGENAME AS [Range], a.sCOSTPRICE AS [Cost Price], a.sLISTPRICE as [List Price], a.sSTOCKID as sSTOCKID, a.sRANGEID as sRANGEID, a.sDateofCost [Date of Cost], a.sSupId as sSupId, a.sLEADTIME [Lead Time]"

        sSQL = sSQL & " FROM         s3STOCKRANGECOSTING AS a INNER JOIN"
        sSQL = sSQL & " s3RANGES AS b ON b.SYSID = a.sRANGEID"
        sSQL = sSQL & " WHERE(a.sSTOCKID = " & stockID & ")"

        sSQL = sSQL & " ORDER BY Range"

        Dim myAdapt As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
        myAdapt.Fill(myTable)

        ' DataColumnCollection finds "RANGE" even though the alias is "Range", because its name
        ' lookup falls back to a case-insensitive match.
        myTable.Columns("RANGE").ReadOnly = True

        grdLevels.DataSource = myTable
        grdViewLevels.Columns("SYSID").Visible = False

        grdViewLevels.Columns("sRANGEID").Visible = False
        grdViewLevels.Columns("sSTOCKID").Visible = False
        grdViewLevels.Columns("sSupId").Visible = False
        grdViewLevels.Columns("List Price").Visible = False
        grdViewLevels.Columns("Cost Price").Visible = False
        grdViewLevels.Columns("Lead Time").Visible = False
        grdViewLevels.Columns("Date of Cost").Visible = False

        ' Loads levels for whichever row the grid focuses after binding, so the detail boxes match
        ' the grid without a click.
        levelChange()

    End Sub
    Private Sub grdViewLevels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewLevels.Click
        levelChange()
    End Sub
    ''' <summary>
    ''' Loads the focused range's levels and locations and filters the history grid to that range.
    ''' With no rows or no focused row it loads range 0, which shows "na" unless such a range has
    ''' level rows.
    ''' </summary>
    Sub levelChange()
        If grdViewLevels.RowCount > 0 And grdViewLevels.FocusedRowHandle > -1 Then
            myRow = grdViewLevels.GetDataRow(grdViewLevels.FocusedRowHandle)

            rangeID = FixNullInt(myRow("sRANGEID"))

            GetRangeLevels(rangeID)

            txtSelectedRange.Text = frmStock.txtStockCode.Text & " in " & myRow("Range")

            ' Doubling single quotes keeps a range name containing an apostrophe inside one quoted
            ' literal of the filter expression.
            GridView1.ActiveFilterString = "Range = '" & myRow("Range").ToString.Replace("'", "''") & "'"
        Else
            GetRangeLevels(0)
        End If
    End Sub
    ''' <summary>
    ''' Binds the "Transactions" table from frmStock to the history grid. Only the first nine
    ''' columns, indices 0 to 8, are left visible, and the transaction ID column is hidden as well.
    ''' </summary>
    Public Sub getTransGrid()
        Dim grdTable As New DataTable

        grdTable = frmStock.getTransGrid(frmStock.recordID, True).Tables("Transactions")
        GridControl1.DataSource = grdTable

        If GridView1.Columns.Count > 0 Then
            GridView1.Columns("sysSTOCKTRANSACTION").Visible = False
            For k As Integer = 9 To GridView1.Columns.Count - 1
                GridView1.Columns(k).Visible = False
            Next
            GridView1.OptionsDetail.ShowDetailTabs = False
        End If

        txtStockTrans.Text = "Stock Transaction History for " & frmStock.txtStockCode.Text
    End Sub

    ''' <summary>
    ''' When a history row is expanded, its first detail view (relation index 0) loses the ID column
    ''' and receives the before/after colouring handler.
    ''' </summary>
    Private Sub GridView1_MasterRowExpanded(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) Handles GridView1.MasterRowExpanded
        Dim edView As DevExpress.XtraGrid.Views.Grid.GridView
        edView = sender.GetDetailView(e.RowHandle, 0)

        edView.Columns("sysSTOCKTRANSACTION").Visible = False

        AddHandler edView.RowCellStyle, AddressOf grdViewQTY_RowCellStyle

    End Sub

    ''' <summary>
    ''' Colours each before/after column pair in detail rows: current in blue, allocated in sea
    ''' green, on-order in grey with black text. Negative row handles, used for non-data rows, are
    ''' skipped.
    ''' </summary>
    Private Sub grdViewQTY_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs)
        If e.RowHandle >= 0 Then
            If e.Column.FieldName = "CurrQtyBefore" Or e.Column.FieldName = "CurrQtyAfter" Then
                e.Appearance.BackColor = Color.LightBlue
            ElseIf e.Column.FieldName = "AllocQtyBefore" Or e.Column.FieldName = "AllocQtyAfter" Then
                e.Appearance.BackColor = Color.LightSeaGreen
            ElseIf e.Column.FieldName = "OrdQtyBefore" Or e.Column.FieldName = "OrdQtyAfter" Then
                e.Appearance.BackColor = Color.LightGray
                e.Appearance.ForeColor = Color.Black
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the totals and the first location for one range in three steps. First the
    ''' s3STOCKRANGELEVELS row, then the s3STOCKLOCLEVEL rows for the range in SYSID order, then the
    ''' s3STOCKLOCATIONS row of the first of them. Boxes with no data show "na" and are disabled. At
    ''' the end the "before" snapshot is taken. Clearing bUpdate here means any unsaved edit flag is
    ''' dropped whenever a range is reloaded.
    ''' </summary>
    Private Sub GetRangeLevels(ByVal rangeID As Integer)
        bUpdate = False
        bNewInfo = True
        'get formulation ranging levels
        Dim sSQL As String = ""
        Dim myRSlevels As New ADODB.Recordset
        Dim myRSlevLoc As New ADODB.Recordset
        Dim myRSlocation As New ADODB.Recordset

        sSQL = "SELECT * FROM s3STOCKRANGELEVELS where sStockID=" & frmStock.recordID & " AND sRANGEID=" & rangeID

        myRSlevels.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If myRSlevels.RecordCount > 0 Then
            myRSlevels.MoveFirst()
            txtMaxLevel.Enabled = True
            txtMinLevel.Enabled = True
            txtCurrentLevel.Enabled = True
            txtAlloc.Enabled = True
            txtUnalloc.Enabled = True
            txtAvail.Enabled = True
            txtOnOrder.Enabled = True
            txtMaxLevel.Text = FixNull(myRSlevels.Fields("sMAX").Value)
            txtMinLevel.Text = FixNull(myRSlevels.Fields("sMIN").Value)
            txtCurrentLevel.Text = FixNull(myRSlevels.Fields("sCURRENT").Value)
            txtAlloc.Text = FixNull(myRSlevels.Fields("sALLOCATED").Value)
            txtUnalloc.Text = FixNullInt(myRSlevels.Fields("sUNALLOCATED").Value)
            ' Available is derived rather than stored. For example, current 120 and allocated 30
            ' show 90.
            txtAvail.Text = FixNullInt(myRSlevels.Fields("sCURRENT").Value) - FixNullInt(myRSlevels.Fields("sALLOCATED").Value)
            txtOnOrder.Text = FixNullInt(myRSlevels.Fields("sONORDER").Value)

            ' This row's SYSID is kept in locationID, which saveChanges later uses.
            locationID = FixNullInt(myRSlevels.Fields("SYSID").Value.ToString)
        Else
            txtMaxLevel.Text = "na"
            txtMinLevel.Text = "na"
            txtCurrentLevel.Text = "na"
            txtAlloc.Text = "na"
            txtAvail.Text = "na"
            txtOnOrder.Text = "na"
            txtUnalloc.Text = "na"

            txtMaxLevel.Enabled = False
            txtMinLevel.Enabled = False
            txtCurrentLevel.Enabled = False
            txtAlloc.Enabled = False
            txtUnalloc.Enabled = False
            txtAvail.Enabled = False
            txtOnOrder.Enabled = False
        End If

        ' Location rows carry the range in sCOLOURID. Ordering by SYSID sets the sequence that
        ' Next and Previous follow.
        sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & rangeID & " ORDER BY SYSID ASC"


        myRSlevLoc.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        If myRSlevLoc.RecordCount > 0 Then

            myRSlevLoc.MoveFirst()
            txtLocationMax.Enabled = True
            txtLocN.Enabled = True
            txtLevAtLoc.Enabled = True
            ' txtLocationMax holds the number of locations for the range and txtLocN the 1-based
            ' position of the one shown. With 3 rows this shows location 1 of 3.
            txtLocationMax.Text = myRSlevLoc.RecordCount.ToString
            txtLocN.Text = "1"

            txtLevAtLoc.Text = myRSlevLoc.Fields("sNOATLOCATION").Value.ToString
            ' This sets the baseline for the level-at-location adjustment in control_KeyDown.
            levAtLoc = txtLevAtLoc.Text
            locLvlID = myRSlevLoc.Fields("SYSID").Value.ToString
            sSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & myRSlevLoc.Fields("sLOCATIONID").Value.ToString

            myRSlocation.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)


            If myRSlocation.RecordCount > 0 Then
                myRSlocation.MoveFirst()

                btnBase.Enabled = True
                btnRemLoc.Enabled = True

                txtBase.Text = myRSlocation.Fields("BASE").Value.ToString
                txtRow.Text = myRSlocation.Fields("ROW").Value.ToString
                txtRack.Text = myRSlocation.Fields("RACK").Value.ToString
                txtBay.Text = myRSlocation.Fields("BAY").Value.ToString

                txtBase.Enabled = True
                txtRow.Enabled = True
                txtRack.Enabled = True
                txtBay.Enabled = True

                txtMaxLevel.Enabled = True
                txtMinLevel.Enabled = True
                txtCurrentLevel.Enabled = True
                txtAlloc.Enabled = True
                txtUnalloc.Enabled = True
                txtAvail.Enabled = True
                txtOnOrder.Enabled = True

                ' A location exists but the range has no totals row yet. Showing zeros instead of
                ' "na" makes the boxes editable numbers, and saveChanges then inserts the totals
                ' row because none exists.
                If myRSlevels.RecordCount < 1 Then '***not a problem 1st loc or empty db 
                    txtMaxLevel.Text = 0
                    txtMinLevel.Text = 0
                    txtCurrentLevel.Text = 0
                    txtAlloc.Text = 0
                    txtUnalloc.Text = 0
                    txtAvail.Text = 0
                    txtOnOrder.Text = 0
                    locationID = 0
                End If

            Else
                ' The location-level row points to a location that was not found, so the location
                ' display is cleared and locLvlID is reset to 0.
                txtLocationMax.Text = "0"
                txtLocN.Text = "0"
                txtLevAtLoc.Text = "na"
                txtBase.Text = "na"
                txtRow.Text = "na"
                txtRack.Text = "na"
                txtBay.Text = "na"

                txtLocationMax.Enabled = False
                txtLocN.Enabled = False
                txtLevAtLoc.Enabled = False
                txtBase.Enabled = False
                txtRow.Enabled = False
                txtRack.Enabled = False
                txtBay.Enabled = False

                btnBase.Enabled = False
                btnRemLoc.Enabled = False

                locLvlID = 0
            End If

            myRSlocation.Close()

        Else
            txtLocationMax.Text = "0"
            txtLocN.Text = "0"
            txtLevAtLoc.Text = "na"
            txtBase.Text = "na"
            txtRow.Text = "na"
            txtRack.Text = "na"
            txtBay.Text = "na"

            txtLocationMax.Enabled = False
            txtLocN.Enabled = False
            txtLevAtLoc.Enabled = False
            txtBase.Enabled = False
            txtRow.Enabled = False
            txtRack.Enabled = False
            txtBay.Enabled = False

            btnBase.Enabled = False
            btnRemLoc.Enabled = False

            locLvlID = 0
        End If

        myRSlevLoc.Close()
        myRSlevels.Close()

        bNewInfo = False

        ' The snapshot turns "na" into 0. A range with no totals therefore starts from 0, and a
        ' first save logs the full entered amounts as the change.
        If txtCurrentLevel.Text <> "na" Then
            currQTYB = CInt(txtCurrentLevel.Text)
        Else
            currQTYB = 0
        End If

        If txtAlloc.Text <> "na" Then
            allocQTYB = CInt(txtAlloc.Text)
        Else
            allocQTYB = 0
        End If

        If txtOnOrder.Text <> "na" Then
            ordQTYB = CInt(txtOnOrder.Text)
        Else
            ordQTYB = 0
        End If

        If txtUnalloc.Text <> "na" Then
            unAllocQTYB = CInt(txtUnalloc.Text)
        Else
            unAllocQTYB = 0
        End If

    End Sub
    ''' <summary>
    ''' Adds a location to the selected range. A location is picked from all stored locations,
    ''' duplicates for the same item and range are refused, and after confirmation a s3STOCKLOCLEVEL
    ''' row with level 0 is inserted. The range is then reloaded.
    ''' </summary>
    Private Sub btnColourNewLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewLoc.Click

        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            If grdViewLevels.FocusedRowHandle >= 0 Then
                If Not frmStock.bLoading Then Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                Dim myRow As DataRow
                myRow = grdViewLevels.GetDataRow(grdViewLevels.FocusedRowHandle)

                Dim myCMD As New OleDbCommand
                Dim sSQL As String
                Dim tmpBase As String

                sSQL = "SELECT * FROM S3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY"

                ' The lookup is given txtBase. Its old text is put back straight after, so the box
                ' keeps showing the current location until an addition is confirmed.
                tmpBase = txtBase.Text

                locID = ShowLookupGrid(myDad, sSQL, txtBase, "BASE", "SYSID", True)

                txtBase.Text = tmpBase

                myCMD.Connection = myDad.myOleConnection

                If locID > 0 Then

                    myCMD.CommandText = "SELECT COUNT(SYSID) FROM s3STOCKLOCLEVEL WHERE SSTOCKID = " & frmStock.recordID & " AND SLOCATIONID = " & locID & " AND SCOLOURID = " & rangeID

                    Try
                        ' A count above 0 means this item, location and range combination already
                        ' exists, so no second row is added.
                        If myCMD.ExecuteScalar > 0 Then
                            cMsgBoxOK("OK", "That range already has that location.", "Location already exists", True, True)
                        Else

                            If cMsgBox("Yes", "No", "Add this New Location for the Item?", "Confirm New Location", False, False) = 1 Then
                                txtBase.Enabled = True
                                txtRow.Enabled = True
                                txtRack.Enabled = True
                                txtBay.Enabled = True

                                txtLevAtLoc.Enabled = True

                                txtRow.Text = GetText("ROW", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)
                                txtBay.Text = GetText("BAY", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)
                                txtBase.Text = GetText("BASE", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)
                                txtRack.Text = GetText("RACK", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)

                                btnBase.Enabled = True
                                btnRemLoc.Enabled = True

                                Dim struID As String
                                ' The new row's SYSID comes from GetNewSeed and is kept in
                                ' locLvlID.
                                struID = GetNewSeed(myDad).ToString

                                myCMD.CommandText = "INSERT INTO s3STOCKLOCLEVEL (SYSID,sSTOCKID,sLOCATIONID,sNOATLOCATION,sCOLOURID) VALUES (" & struID & ", " & frmStock.recordID & ", " & locID & ",0," & rangeID & ")"

                                ' With Option Strict off, adding 1 to the text converts it to a
                                ' number, so "2" becomes "3". levelChange then reloads from the
                                ' database and shows location 1 again.
                                txtLocN.Text += 1
                                txtLocationMax.Text += 1
                                locLvlID = struID
                                Try
                                    myCMD.ExecuteScalar()

                                    frmStock.updateMade()

                                    levelChange()

                                Catch myerror As Exception
                                    cMsgBoxOK("OK", "Error adding stock location.", "Error", True, True)
                                    levelChange()
                                End Try
                            End If
                        End If

                    Catch myError As Exception

                    End Try

                    If Not frmStock.bLoading Then Cursor.Current = System.Windows.Forms.Cursors.Arrow
                End If
                ' Clearing locID keeps the pick from being reused by saveChanges, which would
                ' otherwise rewrite a location ID.
                locID = 0
            Else
                cMsgBoxOK("OK", "You must select a range before adding a new location.", "New Location Error", True, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Moves the location-level row on screen to another location chosen in the lookup. The row is
    ''' matched by locLvlID and the item ID. The button is only enabled after GetRangeLevels or the
    ''' Next/Previous handlers show a found location.
    ''' </summary>
    Private Sub btnColourBase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBase.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then

            Dim bStillUpdating As Boolean = False

            Dim tmpBase As String

            Dim sSQL As String

            tmpBase = txtBase.Text
            sSQL = "SELECT * FROM S3STOCKLOCATIONS ORDER BY BASE, ROW, RACK, BAY"
            locID = ShowLookupGrid(myDad, sSQL, txtBase, "BASE", "SYSID", True)
            Dim myRow As DataRow
            myRow = grdViewLevels.GetDataRow(grdViewLevels.FocusedRowHandle)

            Dim myCMD As New OleDbCommand

            myCMD.Connection = myDad.myOleConnection

            If locID > 0 Then '****allocated a loc in seperate box

                ' bStillUpdating records that no level edit was pending before the lookup. On
                ' cancel, updatePrompt(False, "levels") is then called again.
                If Not bUpdate And Not frmStock.txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
                    bStillUpdating = True
                End If

                ' The base is shown before confirmation so the user sees the new choice. It is
                ' restored from tmpBase if they cancel.
                txtBase.Text = GetText("BASE", "S3STOCKLOCATIONS", "SYSID = " & locID, myDad)

                If cMsgBox("OK", "Cancel", "Please confirm that you wish to change the location of this stock item?", "Confirm Location Change", False, False) = 1 Then

                    myCMD.CommandText = "UPDATE s3STOCKLOCLEVEL SET SLOCATIONID = " & locID & " where sStockID=" & frmStock.recordID & " AND SYSID =" & locLvlID
                    Try

                        myCMD.ExecuteScalar()
                        frmStock.updatePrompt(False, "levels")
                        frmStock.updateMade()
                        'gets new locations row,pack,bay..
                        Dim myRSlocation As ADODB.Recordset
                        ' After the update, row, rack and bay are reread for the new location.
                        ' Base was already filled above.
                        myRSlocation = New ADODB.RecordsetClass
                        myRSlocation.ActiveConnection = myDad.myConnection

                        sSQL = "SELECT * FROM s3STOCKLOCATIONS WHERE SYSID =" & locID

                        myRSlocation.Open(sSQL)

                        If Not myRSlocation.EOF Then

                            myRSlocation.MoveFirst()

                            txtBay.Text = myRSlocation.Fields("BAY").Value
                            txtRack.Text = myRSlocation.Fields("RACK").Value
                            txtRow.Text = myRSlocation.Fields("ROW").Value

                        End If

                        myRSlocation.Close()


                    Catch myerror As Exception
                        cMsgBoxOK("OK", "Error changing stock location.", "Error", True, True)
                    End Try
                Else
                    txtBase.Text = tmpBase
                    If bStillUpdating Then
                        frmStock.updatePrompt(False, "levels")
                    End If
                End If


            End If
            locID = 0
        End If
    End Sub
    ''' <summary>
    ''' Removes the location-level row on screen, but only when its stored sNOATLOCATION is 0.
    ''' Otherwise the user is told to set the level at location to 0 first.
    ''' </summary>
    Private Sub btnColourRemLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemLoc.Click

        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then

            Dim myCMD As New OleDbCommand
            myCMD.Connection = myDad.myOleConnection

            Try
                Dim myID As Integer
                ' The check uses the stored level, not the box. An unsaved change of the box to 0
                ' does not allow removal.
                myID = GetID("sNOATLOCATION", "s3STOCKLOCLEVEL", "SYSID=" & locLvlID, myDad)

                If myID = 0 Then
                    If cMsgBox("Yes", "No", "Are you sure you want to Remove this location?", "Please Confirm", False, False) = 1 Then
                        myCMD.CommandText = "DELETE FROM s3STOCKLOCLEVEL WHERE SYSID=" & locLvlID
                        Try
                            myCMD.ExecuteScalar()

                            frmStock.updateMade()
                            frmStock.getTransGrid(0, True)

                            GetRangeLevels(rangeID)

                            GridView1.ActiveFilterString = "Range = '" & GetText("RRANGENAME", "S3RANGES", "SYSID = " & rangeID, myDad).Replace("'", "''") & "'"
                        Catch myerror As Exception
                            cMsgBoxOK("OK", "Error removing stock location.", "Error", True, True)
                        End Try
                        ' This runs after a confirmed removal whether or not the delete succeeded.
                        ' It rebuilds the range grid and the history grid from the database.
                        updatePage(frmStock.recordID)
                    End If
                Else
                    cMsgBoxOK("Ok", "You cannot Remove a Location until you have set the 'Level at Location' to 0.", "Remove Location", False, False)
                End If
            Catch myerror As Exception
                cMsgBoxOK("OK", "Error removing stock location.", "Error", True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' On Enter in any level box, marks the form as edited and tells frmStock through updatePrompt.
    ''' Editing the level at the location or the current level also adjusts the other, so the two
    ''' stay in step.
    ''' </summary>
    Private Sub control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUnalloc.KeyDown, txtLevAtLoc.KeyDown, txtAlloc.KeyDown, txtOnOrder.KeyDown, txtCurrentLevel.KeyDown, txtMinLevel.KeyDown, txtMaxLevel.KeyDown
        Dim adjQTY As Integer = 0
        If e.KeyCode = Keys.Return Or e.KeyCode = Windows.Forms.Keys.Return Then
            'this part is an adjustment of level at location not an orderly replacement
            If sender.Equals(txtLevAtLoc) Then
                ' The level-at-location path compares with the in-memory baseline levAtLoc. For
                ' example, a baseline of 40 and a typed 55 give adjQTY 15, and a current level of
                ' 120 becomes 135.
                adjQTY = txtLevAtLoc.Text - levAtLoc 'How much differance between original and new input level

                If txtCurrentLevel.Text = "na" Then
                    txtCurrentLevel.Text = adjQTY
                Else
                    txtCurrentLevel.Text += adjQTY
                End If

                If txtLevAtLoc.Text <> "na" Then
                    ' Moving the baseline to the accepted value makes a second Enter on the same
                    ' number add nothing.
                    levAtLoc = txtLevAtLoc.Text
                Else
                    levAtLoc = 0
                End If

            ElseIf sender.Equals(txtCurrentLevel) Then
                ' The current-level path compares with the stored values instead. For example, a
                ' stored sCURRENT of 120 and a typed 100 give -20, so a stored level at location
                ' of 40 becomes 20. It only runs when neither box shows "na".
                adjQTY = FixNullInt(txtCurrentLevel.Text) - FixNullInt(GetID("sCURRENT", "s3STOCKRANGELEVELS", "sStockID=" & frmStock.recordID & " AND sRANGEID=" & rangeID, myDad))
                If txtCurrentLevel.Text <> "na" And txtLevAtLoc.Text <> "na" Then
                    txtLevAtLoc.Text = FixNullInt(GetID("sNOATLOCATION", "s3STOCKLOCLEVEL", "SYSID=" & locLvlID, myDad)) + adjQTY
                    levAtLoc = txtLevAtLoc.Text
                End If
            End If

            bUpdate = True
            frmStock.updatePrompt(bUpdate, "levels")

        End If

    End Sub
    ''' <summary>
    ''' Does nothing unless bUpdateMade is True. It sends one semicolon-separated batch: an optional
    ''' location move, the level at the location, and an update or insert of the range totals. It
    ''' then logs an ADJUSTMENT transaction and reloads. bUpdateMade is cleared whether or not the
    ''' batch succeeded.
    ''' </summary>
    Public Sub saveChanges(ByVal stockID As Integer)
        If bUpdateMade Then
            Dim AdjTRTID As Integer = 0
            Dim sSQL As String = ""

            Dim myCMD As New OleDbCommand
            myCMD.Connection = myDad.myOleConnection
            myCMD.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'ADJUSTMENT'"

            ' AdjTRTID is the ID of the transaction type whose description is ADJUSTMENT. It is
            ' used as the type of the logged transaction.
            AdjTRTID = myCMD.ExecuteScalar

            If locID > 0 Then
                sSQL = "UPDATE s3STOCKLOCLEVEL SET SLOCATIONID = " & locID & " where sStockID=" & frmStock.recordID & " AND SYSID =" & locationID & ";"
            End If

            If locLvlID > 0 Then
                sSQL &= "UPDATE s3STOCKLOCLEVEL SET SNOATLOCATION = " & CInt(txtLevAtLoc.Text) & " where sStockID=" & frmStock.recordID & " AND SYSID =" & locLvlID & ";"
            End If


            ' If a totals row exists for the item and range it is updated; otherwise a new row
            ' with a GetNewSeed SYSID is inserted with the box values.
            If GetID("SYSID", "s3STOCKRANGELEVELS", "sStockID = " & frmStock.recordID & " And SRANGEID = " & rangeID, myDad) > 0 Then
                sSQL &= "UPDATE s3STOCKRANGELEVELS SET sMIN = " & CInt(FixNullInt(txtMinLevel.Text)) & ", sMAX = " & CInt(FixNullInt(txtMaxLevel.Text))
                sSQL &= ", sALLOCATED = " & CInt(FixNullInt(txtAlloc.Text)) & ", "
                sSQL &= "sUNALLOCATED = " & CInt(FixNullInt(txtUnalloc.Text)) & ", sCURRENT = " & CInt(FixNullInt(txtCurrentLevel.Text))
                sSQL &= ", sONORDER = " & CInt(FixNullInt(txtOnOrder.Text)) & ""
                sSQL &= " where sStockID = " & frmStock.recordID & " And SRANGEID = " & rangeID
            Else
                sSQL &= "INSERT INTO s3STOCKRANGELEVELS (SYSID, SRANGEID, SSTOCKID, SCURRENT, SALLOCATED, SMAX, SMIN, SONORDER, SUNALLOCATED) VALUES "
                sSQL &= "(" & GetNewSeed(myDad) & "," & rangeID & "," & frmStock.recordID & "," & CInt(FixNullInt(txtCurrentLevel.Text)) & "," & CInt(FixNullInt(txtAlloc.Text)) & ","
                sSQL &= CInt(FixNullInt(txtMaxLevel.Text)) & "," & CInt(FixNullInt(txtMinLevel.Text)) & "," & CInt(FixNullInt(txtOnOrder.Text)) & "," & CInt(FixNullInt(txtUnalloc.Text)) & ");"
            End If

            Try
                myCMD.CommandText = sSQL
                myCMD.ExecuteScalar()

                frmStock.updateMade()

                currQTYA = txtCurrentLevel.Text
                allocQTYA = txtAlloc.Text
                ordQTYA = txtOnOrder.Text
                unAllocQTYA = txtUnalloc.Text

                ' QTY is the first non-zero change, checked in the order current, allocated,
                ' unallocated, on order. For example, current 120 to 135 logs 15. With current
                ' unchanged and allocated 30 to 25, it logs -5.
                QTY = currQTYA - currQTYB

                If QTY = 0 Then
                    QTY = allocQTYA - allocQTYB
                    If QTY = 0 Then
                        QTY = unAllocQTYA - unAllocQTYB
                        If QTY = 0 Then
                            QTY = ordQTYA - ordQTYB
                        End If
                    End If
                End If

                logTransaction(frmStock.recordID, rangeID, AdjTRTID, myDad, myDad.UserName, currQTYB, currQTYA, allocQTYB, allocQTYA, ordQTYB, ordQTYA, unAllocQTYB, unAllocQTYA, QTY, "")
                frmStock.getTransGrid(0, True)
                getTransGrid()

                ' Reloading also retakes the "before" snapshot, so the next save is measured from
                ' the values just written.
                GetRangeLevels(rangeID)

                GridView1.ActiveFilterString = "Range = '" & GetText("RRANGENAME", "S3RANGES", "SYSID = " & rangeID, myDad).Replace("'", "''") & "'"

            Catch ex As Exception
                cMsgBoxOK("OK", "Error saving stock level changes", "Update Error", True, True)
            End Try
            bUpdateMade = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the location-level row with the next higher SYSID in the range. If the level at
    ''' location was edited and differs from the stored value, a save runs first. Choosing "View
    ''' Next Location" first puts back the stored level at location and current level, so that save
    ''' writes those instead.
    ''' </summary>
    Private Sub btnNextLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextLoc.Click

        Dim currLev As Integer = FixNullInt(GetID("sNOATLOCATION", "s3STOCKLOCLEVEL", "SYSID=" & locLvlID, myDad))

        If bUpdate AndAlso txtLevAtLoc.Text <> "na" AndAlso Not txtLevAtLoc.Text = currLev Then
            If cMsgBox("Save", "View Next Location", "Do you wish to save the changes you've made before viewing another location?", "Save level changes", False, False) = 2 Then
                txtLevAtLoc.Text = currLev
                txtCurrentLevel.Text = FixNullInt(GetID("sCURRENT", "s3STOCKRANGELEVELS", "sStockID=" & frmStock.recordID & " AND SRANGEID=" & rangeID, myDad))
            End If
            saveChanges(currStockID)
        End If

        ' Val turns an empty box into 0. At the last position, for example 3 of 3, nothing is
        ' loaded.
        If Val(txtLocN.Text) < Val(txtLocationMax.Text) And txtLocationMax.Text <> "" Then

            Dim sSQL As String = ""

            Dim myRSlevLoc As New ADODB.Recordset
            Dim myRSlocation As New ADODB.Recordset
            sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & rangeID
            ' SYSID greater than locLvlID, sorted ascending, makes the first record the next
            ' location in the order GetRangeLevels uses.
            sSQL = sSQL & " AND SYSID >" & locLvlID & " ORDER BY SYSID ASC"


            myRSlevLoc.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If myRSlevLoc.RecordCount > 0 Then
                myRSlevLoc.MoveFirst()
                txtLocN.Text += 1
                txtLevAtLoc.Text = myRSlevLoc.Fields("sNOATLOCATION").Value.ToString
                ' The baseline and locLvlID move with the display, so a later Enter or save acts
                ' on this location.
                levAtLoc = txtLevAtLoc.Text
                locLvlID = myRSlevLoc.Fields("SYSID").Value
                sSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & myRSlevLoc.Fields("sLOCATIONID").Value.ToString

                myRSlocation.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)


                If myRSlocation.RecordCount > 0 Then
                    myRSlevLoc.MoveFirst()
                    txtBase.Text = myRSlocation.Fields("BASE").Value.ToString
                    txtRow.Text = myRSlocation.Fields("ROW").Value.ToString
                    txtRack.Text = myRSlocation.Fields("RACK").Value.ToString
                    txtBay.Text = myRSlocation.Fields("BAY").Value.ToString

                    btnBase.Enabled = True
                    btnRemLoc.Enabled = True

                Else
                    txtLocationMax.Text = "0"
                    txtLocN.Text = "0"
                    txtLevAtLoc.Text = "na"
                    txtBase.Text = "na"
                    txtRow.Text = "na"
                    txtRack.Text = "na"
                    txtBay.Text = "na"

                    btnBase.Enabled = False
                    btnRemLoc.Enabled = False
                End If

                myRSlocation.Close()

            Else
                btnBase.Enabled = False
                btnRemLoc.Enabled = False

                txtLocationMax.Text = "0"
                txtLocN.Text = "0"
                txtLevAtLoc.Text = "na"
                txtBase.Text = "na"
                txtRow.Text = "na"
                txtRack.Text = "na"
                txtBay.Text = "na"

                locLvlID = 0
            End If
            myRSlevLoc.Close()

        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnNextLoc_Click. It uses SYSID below locLvlID, sorted descending, so the first
    ''' record is the previous location. It only runs while the position is above 1.
    ''' </summary>
    Private Sub btnPrevLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevLoc.Click
        Dim currLev As Integer = FixNullInt(GetID("sNOATLOCATION", "s3STOCKLOCLEVEL", "SYSID=" & locLvlID, myDad))

        If bUpdate AndAlso txtLevAtLoc.Text <> "na" AndAlso Not txtLevAtLoc.Text = currLev Then
            If cMsgBox("Save", "View Next Location", "Do you wish to save the changes you've made before viewing another location?", "Save level changes", False, False) = 2 Then
                txtLevAtLoc.Text = currLev
                txtCurrentLevel.Text = FixNullInt(GetID("sCURRENT", "s3STOCKRANGELEVELS", "sStockID=" & frmStock.recordID & " AND SRANGEID=" & rangeID, myDad))
            End If
            saveChanges(currStockID)
        End If

        If txtLocN.Text <> "" Then
            ' With Option Strict off, the text is converted to a number for this comparison.
            If txtLocN.Text > 1 Then

                Dim sSQL As String = ""

                Dim myRSlevLoc As New ADODB.Recordset
                Dim myRSlocation As New ADODB.Recordset

                sSQL = "SELECT * FROM s3STOCKLOCLEVEL where sStockID=" & frmStock.recordID & " AND sCOLOURID=" & rangeID
                sSQL = sSQL & " AND SYSID <" & locLvlID & " ORDER BY SYSID DESC"

                myRSlevLoc.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                If myRSlevLoc.RecordCount > 0 Then
                    myRSlevLoc.MoveFirst()
                    txtLocN.Text -= 1

                    txtLevAtLoc.Text = myRSlevLoc.Fields("sNOATLOCATION").Value.ToString
                    levAtLoc = txtLevAtLoc.Text
                    locationID = myRSlevLoc.Fields("SYSID").Value.ToString
                    locLvlID = myRSlevLoc.Fields("SYSID").Value
                    sSQL = "SELECT TOP 1 * FROM s3STOCKLOCATIONS where SYSID=" & myRSlevLoc.Fields("sLOCATIONID").Value.ToString

                    myRSlocation.Open(sSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                    If myRSlocation.RecordCount > 0 Then
                        myRSlevLoc.MoveFirst()
                        txtBase.Text = myRSlocation.Fields("BASE").Value.ToString
                        txtRow.Text = myRSlocation.Fields("ROW").Value.ToString
                        txtRack.Text = myRSlocation.Fields("RACK").Value.ToString
                        txtBay.Text = myRSlocation.Fields("BAY").Value.ToString

                        btnBase.Enabled = True
                        btnRemLoc.Enabled = True
                    Else
                        txtLocationMax.Text = "0"
                        txtLocN.Text = "0"
                        txtLevAtLoc.Text = "na"
                        txtBase.Text = "na"
                        txtRow.Text = "na"
                        txtRack.Text = "na"
                        txtBay.Text = "na"

                        btnBase.Enabled = False
                        btnRemLoc.Enabled = False
                    End If

                    myRSlocation.Close()

                Else
                    btnBase.Enabled = False
                    btnRemLoc.Enabled = False

                    txtLocationMax.Text = "0"
                    txtLocN.Text = "0"
                    txtLevAtLoc.Text = "na"
                    txtBase.Text = "na"
                    txtRow.Text = "na"
                    txtRack.Text = "na"
                    txtBay.Text = "na"

                End If

                myRSlevLoc.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' A True result from AllowNumber marks the key as handled, which stops that character from
    ''' being entered in the level boxes.
    ''' </summary>
    Private Sub txtAlloc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlloc.KeyPress, txtCurrentLevel.KeyPress, txtLevAtLoc.KeyPress, txtMinLevel.KeyPress, txtMaxLevel.KeyPress, txtUnalloc.KeyPress, txtOnOrder.KeyPress
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Colours whole history rows by the change in current quantity: green for a rise (for example
    ''' 120 to 135), coral for a fall, yellow with black text when unchanged. The values come from
    ''' the cells' display text.
    ''' </summary>
    Private Sub GridViewTrans_RowCellStyle(ByVal sender As System.Object, ByVal e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle

        Dim view As GridView = CType(sender, GridView)

        If e.RowHandle >= 0 Then
            Dim QtyBefore As Integer
            Dim QtyAfter As Integer

            QtyBefore = FixNullInt(view.GetRowCellDisplayText(e.RowHandle, view.Columns("CurrQtyBefore")))
            QtyAfter = FixNullInt(view.GetRowCellDisplayText(e.RowHandle, view.Columns("CurrQtyAfter")))

            If QtyBefore < QtyAfter Then
                e.Appearance.BackColor = Color.LightGreen
            ElseIf QtyBefore > QtyAfter Then
                e.Appearance.BackColor = Color.Coral
            ElseIf QtyBefore = QtyAfter Then
                e.Appearance.BackColor = Color.LightYellow
                e.Appearance.ForeColor = Color.Black
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts a row into s3STOCKLEVELS, not the s3STOCKRANGELEVELS table used elsewhere on this
    ''' form. It uses a new seed ID, a maximum of 250 and zeros for every other level. Any error is
    ''' shown as the full exception text.
    ''' </summary>
    Sub AddLevels(ByVal MainCode As Long, ByVal ColId As Long)
        Dim myCMD As New OleDbCommand
        Dim sSQL As String

        Dim SYSids As New ADODB.Recordset
        Dim struID As String
        Try
            struID = GetNewSeed(myDad).ToString

            sSQL = "INSERT INTO s3STOCKLEVELS (SYSID,sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER,sUNALLOCATED) VALUES (" & struID.ToString & "," & MainCode.ToString & "," & ColId.ToString & ",250,0,0,0,0,0)"

            myCMD.Connection = myDad.myOleConnection
            myCMD.CommandText = sSQL
            Try
                myCMD.ExecuteScalar()
            Catch myerror As Exception
                MsgBox(myerror.ToString)
            End Try


        Catch myerror As Exception
            MsgBox(myerror.ToString)
        End Try
    End Sub
    Private Sub txtRangeFilter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRangeFilter.KeyUp

        ' An empty box gives LIKE '%%', which lets every range with a name through.
        grdViewLevels.ActiveFilterEnabled = True
        ' This runs on KeyUp, after the pressed key reaches the box, so the filter uses the text
        ' including this key. It matches the range name anywhere in the text.
        grdViewLevels.ActiveFilterString = "[Range] LIKE '%" & txtRangeFilter.Text.Replace("'", "''") & "%'"

    End Sub
#Region "Help"
    ''' <summary>
    ''' Shows help for the control under the mouse, titled with its Text. The late-bound read falls
    ''' back to "Help" when the sender has no Text, and an empty Text also gives "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim hText As String
        Try
            hText = sender.text
        Catch ex As Exception
            hText = "Help"
        End Try

        If hText = "" Then hText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, hText, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first and attaches DoHelp to MouseHover on every control,
    ''' containers included. Controls added after this call do not get the handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctl As Control
        For Each ctl In ParentCont.Controls
            If ctl.Controls.Count > 0 Then
                ItterateControls(ctl)
            End If
            Try
                AddHandler ctl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next

    End Sub
#End Region

    ''' <summary>
    ''' Attaches the hover help once, when the form loads.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub


End Class
