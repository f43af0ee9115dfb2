''' <summary>
''' Lets a user find a published stock item by code, pick one of its ranges or colours, and then
''' book quantities in or out of a storage location or move them between locations. A code search
''' fills gvResults. Focusing a result loads its ranges or colours into gvRangeCol, chosen by its
''' MADEIN flag. Focusing one of those loads its stock levels into the level boxes and its locations
''' into gvLocations, and gvAllLocations serves as the destination in move mode. Level updates are
''' keyed on the SYSID that PopLevelInfo leaves in lblLvlID, so PopLevelInfo must run for the
''' current range or colour before UpdateItem, and every query runs on connections held by myDad.
''' </summary>
Public Class frmStockBookInOut
    ''' <summary>
    ''' The form whose bStockBookInOut flag is cleared when this form is disposed.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Supplies the OleDb and ADODB connections and the user name, and is passed as context to the
    ''' shared help, lookup, seed and logging helpers.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Hover handler that ItterateControls adds to every control. It reads the hovered control's
    ''' Text through late binding; a sender without a Text property throws and falls back to "Help",
    ''' as does an empty Text, so ShowHelp always gets a non-empty topic along with the form and
    ''' control names.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s As String

        'Get the screen to find help on.
        Try
            s = sender.text
        Catch ex As Exception
            s = "Help"
        End Try

        'If we havent found anything then show the basic help file
        If s = "" Then s = "Help"

        'Show and find the relavent Help
        ShowHelp(Me.Name, sender.Name, myDad, s, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, wiring children before their parent, so every nested
    ''' control, containers included, gets DoHelp on MouseHover. Each call adds one more handler per
    ''' control, so it is meant to run once per form instance, which the Load handler provides.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim con As Control
        For Each con In ParentCont.Controls
            'Check if we need to itterate down.
            If con.Controls.Count > 0 Then
                ItterateControls(con)
            End If
            'Set an event that will show the help files
            Try
                AddHandler con.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Wires the hover help once the designer has created every control.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Add event to handle form help on mouse over
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure clearing myMum's flag, for example when
    ''' myMum was never set, does not skip removing the user screen entry named by this form's Tag.
    ''' </summary>
    Private Sub frmStockBookInOut_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bStockBookInOut = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub


    Public Sub FormStart()

    End Sub

    ''' <summary>
    ''' Runs the search from the editor's button; blank or whitespace-only text is ignored, but the
    ''' untrimmed text is what gets searched.
    ''' </summary>
    Private Sub txtCodeSearch_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCodeSearch.ButtonPressed
        If Trim(txtCodeSearch.Text) <> "" Then
            CodeSearch(txtCodeSearch.Text)
        End If
    End Sub

    Private Sub txtCodeSearch_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodeSearch.EditValueChanged

    End Sub

    ''' <summary>
    ''' Pressing Enter in the box does the same as the button.
    ''' </summary>
    Private Sub txtCodeSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodeSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(txtCodeSearch.Text) <> "" Then
                CodeSearch(txtCodeSearch.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds gvResults from s3STOCKDESCRIPTION, with each item's type description from
    ''' s3STOCKTYPES. Only rows with sPUBLISH = 'True' are returned, sorted by code. Exact mode
    ''' matches sOURCODE only; fuzzy mode matches the text anywhere in the code or the short
    ''' description.
    ''' </summary>
    Private Sub CodeSearch(ByVal sCode As String)
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim sSection As String = ""
        Dim sCodeSearchLevels As String = ""

        ' The grid is emptied and its columns dropped before querying, so a failed query leaves an
        ' empty grid rather than the previous results, and the view takes its columns afresh from
        ' the new table.
        gcResults.DataSource = New DataTable("Clear")
        gvResults.Columns.Clear()

        ' The WHERE clause is chosen first so the published filter appended below can always
        ' follow it with AND.
        If chkboxFuzzy.Checked = True Then
            sCodeSearchLevels = " WHERE (s3STOCKDESCRIPTION.sOURCODE LIKE ? OR s3STOCKDESCRIPTION.sSHORTDESC LIKE ?) "
        Else
            sCodeSearchLevels = " WHERE (s3STOCKDESCRIPTION.sOURCODE = ?) "
        End If

        sSection = "SELECT s3STOCKDESCRIPTION.sSTOCKID AS STOCKID, s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], "
        sSection = sSection & "s3STOCKTYPES.sTYPEDESC AS Type, s3STOCKDESCRIPTION.sMADEIN AS MADEIN "
        sSection = sSection & "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
        sSection = sSection & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
        sSection = sSection & sCodeSearchLevels & " AND (s3STOCKDESCRIPTION.sPUBLISH = 'True') ORDER BY sOURCODE"

        myAdapter = New OleDb.OleDbDataAdapter(sSection, myDad.myOleConnection)
        ' OleDb binds ? placeholders by position, not name, so fuzzy mode adds the same value
        ' twice, once for the code and once for the description. Searching for AB sends %AB% to
        ' both, which matches a code such as XAB1.
        If chkboxFuzzy.Checked = True Then
            myAdapter.SelectCommand.Parameters.AddWithValue("?", "%" & sCode & "%")
            myAdapter.SelectCommand.Parameters.AddWithValue("?", "%" & sCode & "%")
        Else
            myAdapter.SelectCommand.Parameters.AddWithValue("?", sCode)
        End If
        myTable = New DataTable("Codes")
        Try
            myAdapter.Fill(myTable)
            gcResults.DataSource = myTable
            ' STOCKID and MADEIN stay in the table, only hidden, because
            ' gvResults_FocusedRowChanged reads both from the focused row.
            gvResults.Columns("STOCKID").Visible = False
            gvResults.Columns("MADEIN").Visible = False
            gvResults.Columns("Desc").Width = 100

        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the code search list.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the given grid either with the focused stock item's count at each location for the
    ''' selected range or colour (bShowAll False) or with every storage location (bShowAll True).
    ''' Both queries expose the location's SYSID as LOCID, which the booking, move and check code
    ''' reads from whichever grid it uses.
    ''' </summary>
    Private Sub PopLocations(ByVal bShowAll As Boolean, ByVal myGC As DevExpress.XtraGrid.GridControl, ByVal myGV As DevExpress.XtraGrid.Views.Grid.GridView)
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim sSection As String = ""
        Dim sRangeColID As String = ""
        Dim sStockID As String = ""

        myGC.DataSource = New DataTable("Clear")
        myGV.Columns.Clear()

        ' The focused range or colour row supplies both keys; in show-all mode they are read but
        ' not used by the query.
        If gvRangeCol.FocusedRowHandle >= 0 Then
            sRangeColID = gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "RANGECOLID").ToString
            sStockID = gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "STOCKID").ToString

            ' s3STOCKLOCLEVEL.sCOLOURID holds a range ID in range mode but, in colour mode, the
            ' SYSID of the item's s3STOCKCOLOURS row, so the colour ID from the grid is turned
            ' into that SYSID through GetID before filtering. UpdateItem and btnMoveItems_Click
            ' make the same conversion.
            If rgRangeCol.SelectedIndex = 1 Then 'Colours Used
                sRangeColID = GetID("SYSID", "s3STOCKCOLOURS", "sSTOCKID=" & sStockID & " AND sCOLOURID=" & sRangeColID, myDad)
            End If
        ElseIf bShowAll = False Then
            ' With no range or colour chosen there are no item locations to list, so the grid
            ' stays empty. Every location is still listed when asked for.
            Exit Sub
        End If

        If bShowAll = False Then
            sSection = "SELECT s3STOCKLOCLEVEL.SYSID AS ID, s3STOCKLOCLEVEL.sSTOCKID AS STOCKID, s3STOCKLOCLEVEL.sLOCATIONID AS LOCID,  "
            sSection = sSection & "s3STOCKLOCLEVEL.sCOLOURID, s3STOCKLOCATIONS.BASE, s3STOCKLOCATIONS.ROW, s3STOCKLOCATIONS.RACK, s3STOCKLOCATIONS.BAY, "
            sSection = sSection & "s3STOCKLOCLEVEL.sNOATLOCATION AS [No At Loc] "
            sSection = sSection & "FROM s3STOCKLOCLEVEL LEFT OUTER JOIN "
            sSection = sSection & "s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID "
            sSection = sSection & "WHERE (s3STOCKLOCLEVEL.sSTOCKID = " & sStockID & ") AND "
            sSection = sSection & "(s3STOCKLOCLEVEL.sCOLOURID = " & sRangeColID & ") "
            sSection = sSection & "ORDER BY BASE,ROW,RACK,BAY "
        Else
            ' The show-all query returns only LOCID and the four position columns.
            sSection = "SELECT SYSID AS LOCID, BASE,ROW,RACK,BAY FROM s3STOCKLOCATIONS ORDER BY BASE,ROW,RACK,BAY"
        End If

        myAdapter = New OleDb.OleDbDataAdapter(sSection, myDad.myOleConnection)
        myTable = New DataTable("Locations")
        Try
            myAdapter.Fill(myTable)
            myGC.DataSource = myTable
            'Set the visibilites of the columns
            Try
                ' Each column is hidden in its own Try because the show-all table has no ID,
                ' STOCKID or sCOLOURID column; a missing column gives Nothing and setting Visible
                ' on it throws, which would otherwise stop the later columns, LOCID among them,
                ' from being hidden.
                myGV.Columns("ID").Visible = False
            Catch ex As Exception

            End Try
            Try
                myGV.Columns("STOCKID").Visible = False
            Catch ex As Exception

            End Try
            Try
                myGV.Columns("LOCID").Visible = False
            Catch ex As Exception

            End Try
            Try
                myGV.Columns("sCOLOURID").Visible = False
            Catch ex As Exception

            End Try


        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the locations list.", "Error", False, False)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the stock item's ranges into gvRangeCol from s3STOCKRANGECOSTING. The range ID is
    ''' aliased RANGECOLID, the same alias PopColours gives the colour ID, so the level, booking and
    ''' move code reads one column name in either mode.
    ''' </summary>
    Private Sub PopRanges(ByVal sStockID As String)
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim mySQL As String = ""

        gcRangeCol.DataSource = New DataTable("Clear")
        gvRangeCol.Columns.Clear()

        ' '-1' is a fixed COL value for every range row; gvRangeCol_RowStyle reads it as ARGB -1,
        ' which is alpha 255 with red, green and blue all 255, so range rows are painted white.
        mySQL = "SELECT s3STOCKRANGECOSTING.SYSID AS ID, s3STOCKRANGECOSTING.sSTOCKID AS STOCKID, s3STOCKRANGECOSTING.sRANGEID AS RANGECOLID, s3RANGES.rRANGENAME AS Range,'-1' AS COL "
        mySQL = mySQL & "FROM s3STOCKRANGECOSTING LEFT OUTER JOIN "
        mySQL = mySQL & "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID "
        mySQL = mySQL & "WHERE (s3STOCKRANGECOSTING.sSTOCKID = " & sStockID & ") ORDER BY rRANGENAME"

        myAdapter = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        myTable = New DataTable("Ranges")
        Try
            myAdapter.Fill(myTable)
            gcRangeCol.DataSource = myTable
            gvRangeCol.Columns("ID").Visible = False
            gvRangeCol.Columns("STOCKID").Visible = False
            gvRangeCol.Columns("RANGECOLID").Visible = False
            gvRangeCol.Columns("COL").Visible = False
            gvRangeCol.Columns("Range").Width = 240
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the ranges list.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the stock item's colours into gvRangeCol. Here ID is the s3STOCKCOLOURS SYSID and
    ''' RANGECOLID the colour ID, while COL carries the cCOLOR value that gvRangeCol_RowStyle uses
    ''' as the row's background.
    ''' </summary>
    Private Sub PopColours(ByVal sStockID As String)
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim myTable As DataTable
        Dim mySQL As String = ""

        gcRangeCol.DataSource = New DataTable("Clear")
        gvRangeCol.Columns.Clear()

        mySQL = "SELECT s3STOCKCOLOURS.SYSID AS ID, s3STOCKCOLOURS.sSTOCKID AS STOCKID, s3STOCKCOLOURS.sCOLOURID AS RANGECOLID, s3COLOURS.cNAME AS Colour, cCOLOR AS COL "
        mySQL = mySQL & "FROM s3STOCKCOLOURS LEFT OUTER JOIN "
        mySQL = mySQL & "s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID "
        mySQL = mySQL & "WHERE (s3STOCKCOLOURS.sSTOCKID = " & sStockID & ") ORDER BY cNAME"

        myAdapter = New OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        myTable = New DataTable("Colours")
        Try
            myAdapter.Fill(myTable)
            gcRangeCol.DataSource = myTable
            gvRangeCol.Columns("ID").Visible = False
            gvRangeCol.Columns("STOCKID").Visible = False
            gvRangeCol.Columns("RANGECOLID").Visible = False
            gvRangeCol.Columns("COL").Visible = False
            gvRangeCol.Columns("Colour").Width = 240
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error populating the colours list.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' MADEIN picks the mode for the focused result: True selects colours (index 1), anything else
    ''' ranges (index 0), and the matching list is then loaded. When the assignment actually changes
    ''' the index, rgRangeCol_SelectedIndexChanged runs as well and loads a list of its own before
    ''' this method's load.
    ''' </summary>
    Private Sub gvResults_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvResults.FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then
            If gvResults.GetRowCellValue(e.FocusedRowHandle, "MADEIN") = True Then
                rgRangeCol.SelectedIndex = 1
            Else
                rgRangeCol.SelectedIndex = 0
            End If
            If rgRangeCol.SelectedIndex = 0 Then
                PopRanges(gvResults.GetRowCellValue(e.FocusedRowHandle, "STOCKID"))
            Else
                PopColours(gvResults.GetRowCellValue(e.FocusedRowHandle, "STOCKID"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user switch between ranges and colours by hand for the focused search result.
    ''' </summary>
    Private Sub rgRangeCol_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgRangeCol.SelectedIndexChanged
        If rgRangeCol.SelectedIndex = 0 Then
            PopRanges(gvResults.GetRowCellValue(gvResults.FocusedRowHandle, "STOCKID"))
        Else
            PopColours(gvResults.GetRowCellValue(gvResults.FocusedRowHandle, "STOCKID"))
        End If
    End Sub

    ''' <summary>
    ''' PopLevelInfo runs before the locations load, so lblLvlID and the level boxes belong to the
    ''' newly focused range or colour before anything can be booked. The item-only box is ticked to
    ''' match the item-only list loaded into gvLocations; gvAllLocations is reloaded only when its
    ''' own box is ticked, otherwise it keeps its current list.
    ''' </summary>
    Private Sub gvRangeCol_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvRangeCol.FocusedRowChanged
        If gvRangeCol.FocusedRowHandle >= 0 Then
            chkboxShowLocsForItem.Checked = True
            PopLevelInfo()
            PopLocations(False, gcLocations, gvLocations)
            If chkboxShowLocsForItem1.Checked = True Then
                PopLocations(False, gcAllLocations, gvAllLocations)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the first level row for the focused stock item: from s3STOCKRANGELEVELS by range ID in
    ''' range mode, or from s3STOCKLEVELS in colour mode, where sCOLOURID is matched against the
    ''' row's ID column, the s3STOCKCOLOURS SYSID.
    ''' </summary>
    Private Sub PopLevelInfo()
        Dim mySQL As String = ""
        Dim myRS As New ADODB.Recordset
        If rgRangeCol.SelectedIndex = 0 Then
            mySQL = "SELECT TOP 1 * FROM s3STOCKRANGELEVELS WHERE " & _
                "sSTOCKID= " & gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "STOCKID").ToString & " AND " & _
                "sRANGEID=" & gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "RANGECOLID").ToString
        Else
            mySQL = "SELECT TOP 1 * FROM s3STOCKLEVELS WHERE " & _
                "sSTOCKID=" & gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "STOCKID").ToString & " AND " & _
                "sCOLOURID=" & gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "ID").ToString

        End If
        ' Opened on myDad's ADODB connection with a keyset cursor, so RecordCount gives a real
        ' count; a forward-only cursor reports -1 and the found branch would never run.
        myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            ' This hidden label carries the SYSID of the level row, and UpdateItem uses it as the
            ' WHERE key for every level update. When no row is found, the label is cleared and the
            ' level boxes show 0, so nothing of the previous selection is left to update.
            lblLvlID.Text = myRS.Fields("SYSID").Value
            'Max Level
            Try
                ' If the opened table has no sMAXLEVEL field, reading it throws and the Catch
                ' reads sMAX instead, so one block serves a table with either name.
                txtMax.Text = FixNullInt(myRS.Fields("sMAXLEVEL").Value)
            Catch ex As Exception
                txtMax.Text = FixNullInt(myRS.Fields("sMAX").Value)
            End Try
            'Min Level
            Try
                ' Same fallback as the maximum: sMINLEVEL first, then sMIN.
                txtMin.Text = FixNullInt(myRS.Fields("sMINLEVEL").Value)
            Catch ex As Exception
                txtMin.Text = FixNullInt(myRS.Fields("sMIN").Value)
            End Try
            'Current Level
            txtCurr.Text = FixNullInt(myRS.Fields("sCURRENT").Value)
            'OnOrder
            txtOnOrd.Text = FixNullInt(myRS.Fields("sONORDER").Value)
            'Allocated
            txtAlloc.Text = FixNullInt(myRS.Fields("sALLOCATED").Value)
            'Unallocated
            txtUnAlloc.Text = FixNullInt(myRS.Fields("sUNALLOCATED").Value)
        Else
            lblLvlID.Text = ""
            txtMax.Text = "0"
            txtMin.Text = "0"
            txtCurr.Text = "0"
            txtOnOrd.Text = "0"
            txtAlloc.Text = "0"
            txtUnAlloc.Text = "0"
        End If
        myRS.Close()
    End Sub

    Private Sub chkboxShowLocsForItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShowLocsForItem.CheckedChanged

    End Sub

    Private Sub chkboxShowLocsForItem1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShowLocsForItem1.CheckedChanged

    End Sub

    ''' <summary>
    ''' bShowAll is the inverse of the box as read in this handler: ticked lists only the item's
    ''' locations in gvLocations, unticked lists every location.
    ''' </summary>
    Private Sub chkboxShowLocsForItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShowLocsForItem.Click
        PopLocations(Not chkboxShowLocsForItem.Checked, gcLocations, gvLocations)
    End Sub

    ''' <summary>
    ''' Same toggle for the destination grid used in move mode.
    ''' </summary>
    Private Sub chkboxShowLocsForItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxShowLocsForItem1.Click
        PopLocations(Not chkboxShowLocsForItem1.Checked, gcAllLocations, gvAllLocations)
    End Sub

    ''' <summary>
    ''' Reruns a non-blank search so the results follow the new exact or fuzzy mode at once.
    ''' </summary>
    Private Sub chkboxFuzzy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxFuzzy.CheckedChanged
        If Trim(txtCodeSearch.Text) <> "" Then
            CodeSearch(txtCodeSearch.Text)
        End If
    End Sub

    ''' <summary>
    ''' The plain update lowers the unallocated level, and for colours on order as well;
    ''' btnUpdateCurr changes the current level instead.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        UpdateItem(False)
    End Sub

    ''' <summary>
    ''' Books txtQty into the focused location for the focused range or colour, then adjusts the
    ''' level row whose SYSID PopLevelInfo left in lblLvlID. bUpdCurr True adds the quantity to
    ''' sCURRENT; False subtracts it from sUNALLOCATED, and in colour mode from sONORDER too.
    ''' Nothing happens unless a location row and a range or colour row are focused and the quantity
    ''' is non-zero.
    ''' </summary>
    Private Sub UpdateItem(ByVal bUpdCurr As Boolean)
        Dim iBegQty As Long, iOnOrd As Long, iAlloc As Long, iCurr As Long, iTransID As Long
        If gvLocations.FocusedRowHandle >= 0 And gvRangeCol.FocusedRowHandle >= 0 And Val(txtQty.Text) <> 0 Then
            Dim myCmd As New OleDb.OleDbCommand
            myCmd.Connection = myDad.myOleConnection
            ' The sign of the quantity picks the transaction type: positive books in, negative
            ' books out. A quantity of 0 has no type, so it books nothing.
            If Val(txtQty.Text) > 0 Then   'BOOK IN
                myCmd.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'BOOK IN'"
            End If
            If Val(txtQty.Text) < 0 Then   'BOOK OUT
                myCmd.CommandText = "SELECT SYSSTOCKTRANSACTIONTYPE FROM AGSTOCKTRANSACTIONTYPE WHERE SDESC = 'BOOK OUT'"
            End If
            ' Gives the SYSSTOCKTRANSACTIONTYPE of the matching type row, which is used only for
            ' the transaction log below.
            iTransID = myCmd.ExecuteScalar

            Dim sRangeColID As String = gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "RANGECOLID").ToString
            Dim sStockID As String = gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "STOCKID").ToString
            If rgRangeCol.SelectedIndex = 1 Then 'Colours Used
                sRangeColID = GetID("SYSID", "s3STOCKCOLOURS", "sSTOCKID=" & sStockID & " AND sCOLOURID=" & sRangeColID, myDad)
            End If
            ' The quantity goes into the SQL as an invariant-culture integer, sign included. A
            ' quantity of -3 gives "-3", so sNOATLOCATION + -3 takes 3 off the location and
            ' sUNALLOCATED - -3 adds 3 back to unallocated.
            Dim sQty As String = CLng(txtQty.Value).ToString(System.Globalization.CultureInfo.InvariantCulture)
            'Add or update the STOCKLOCLEVEL
            If CheckLocExists(sStockID, gvLocations.GetRowCellValue(gvLocations.FocusedRowHandle, "LOCID").ToString, sRangeColID) = True Then
                'Update existing location
                Try
                    UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "sNOATLOCATION + " & sQty, "sSTOCKID=" & sStockID & " AND sLOCATIONID=" & gvLocations.GetRowCellValue(gvLocations.FocusedRowHandle, "LOCID").ToString & " AND sCOLOURID=" & sRangeColID)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error updating the location level.", "Error", False, False)
                End Try
            Else
                'Add new location
                Dim sAddFields As String = "SYSID,sSTOCKID,sLOCATIONID,sNOATLOCATION,sCOLOURID"
                ' A new row gets its SYSID from GetNewSeed and starts at the booked quantity
                ' itself.
                Dim sAddValues As String = GetNewSeed(myDad).ToString & "," & sStockID & ","
                sAddValues = sAddValues & gvLocations.GetRowCellValue(gvLocations.FocusedRowHandle, "LOCID").ToString & "," & sQty & "," & sRangeColID
                Try
                    SaveData("s3STOCKLOCLEVEL", sAddFields, sAddValues)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "Error adding the new location.", "Error", False, False)
                End Try
            End If
            'Update the range/colour info
            If rgRangeCol.SelectedIndex = 0 Then
                If bUpdCurr = True Then
                    Try
                        ' When lblLvlID is empty the WHERE clause ends at SYSID=, the command
                        ' fails and the Catch shows the error, so no level row changes.
                        UpdateData("s3STOCKRANGELEVELS", "sCURRENT", "sCURRENT + " & sQty, "SYSID=" & lblLvlID.Text)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error updating the CURRENT level information.", "Error", False, False)
                    End Try
                Else
                    Try
                        UpdateData("s3STOCKRANGELEVELS", "sUNALLOCATED", "sUNALLOCATED - " & sQty, "SYSID=" & lblLvlID.Text)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error updating the UNALLOCATED level information.", "Error", False, False)
                    End Try
                End If

                ' The log values come from the level boxes, which still hold what PopLevelInfo
                ' read before this update, so they serve as the start values; the updated row is
                ' not re-read.
                iBegQty = CLng(txtQty.Text)
                iCurr = CLng(txtCurr.Text)
                Dim iCurrEnd As Long = iCurr
                iAlloc = CLng(txtAlloc.Text)
                Dim iAllocEnd As Long = iAlloc
                iOnOrd = CLng(txtOnOrd.Text)
                Dim iOnOrdEnd As Long = iOnOrd
                Dim iUnAlloc As Long = CLng(txtUnAlloc.Text)
                Dim iEndQty As Long = iUnAlloc
                ' The logged end values mirror the update above: current plus the quantity, or
                ' unallocated less it. With 10 unallocated and a quantity of 4, the end value is
                ' 6. Allocated and on order are logged with the same start and end value.
                If bUpdCurr = True Then
                    iCurrEnd = iCurr + iBegQty
                Else
                    iEndQty = iUnAlloc - iBegQty
                End If
                ' Only the range branch calls logTransaction, with sRangeColID holding the range
                ' ID. Every value is narrowed to Integer, so a count beyond the Integer range
                ' raises an overflow here.
                logTransaction(CInt(sStockID), CInt(sRangeColID), CInt(iTransID), myDad, myDad.UserName, CInt(iCurr), CInt(iCurrEnd), CInt(iAlloc), CInt(iAllocEnd), CInt(iOnOrd), CInt(iOnOrdEnd), CInt(iUnAlloc), CInt(iEndQty), CInt(iBegQty), "")
            Else
                ' Colour levels are kept in s3STOCKLEVELS; the plain update lowers both
                ' unallocated and on order by the quantity, each in its own Try so one failure
                ' does not stop the other.
                If bUpdCurr = True Then
                    Try
                        UpdateData("s3STOCKLEVELS", "sCURRENT", "sCURRENT + " & sQty, "SYSID=" & lblLvlID.Text)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error updating the CURRENT level information.", "Error", False, False)
                    End Try
                Else
                    Try
                        UpdateData("s3STOCKLEVELS", "sUNALLOCATED", "sUNALLOCATED - " & sQty, "SYSID=" & lblLvlID.Text)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error updating the UNALLOCATED level information.", "Error", False, False)
                    End Try
                    Try
                        UpdateData("s3STOCKLEVELS", "sONORDER", "sONORDER - " & sQty, "SYSID=" & lblLvlID.Text)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error updating the ON ORDER level information.", "Error", False, False)
                    End Try
                End If
            End If
            'Remove completely blank locations
            Try
                ' Runs after the location row has been adjusted, so a location booked down to
                ' exactly 0 is deleted rather than listed empty.
                DelBlankLocations()
            Catch ex As Exception

            End Try
            'Update the location qty
            chkboxShowLocsForItem.Checked = True
            ' The item-only list is reloaded first and then the level boxes, so the next booking
            ' logs from the new levels.
            PopLocations(False, gcLocations, gvLocations)
            PopLevelInfo()

        End If
    End Sub

    ''' <summary>
    ''' Deletes every s3STOCKLOCLEVEL row whose count is exactly 0, for all stock items, not just
    ''' the focused one; rows with negative counts stay.
    ''' </summary>
    Private Sub DelBlankLocations()
        DelData("s3STOCKLOCLEVEL", "sNOATLOCATION=0")
    End Sub

    ''' <summary>
    ''' Looks for a location row matching the stock, location and range or colour key. With no row
    ''' ExecuteScalar returns Nothing; a row counts as present only when FixNullInt of its SYSID is
    ''' non-zero.
    ''' </summary>
    Private Function CheckLocExists(ByVal myStockID As String, ByVal myLocID As String, ByVal myRangeColID As String) As Boolean
        Dim bExists As Boolean = False
        Dim mySQL As String = "SELECT TOP 1 SYSID FROM s3STOCKLOCLEVEL WHERE sSTOCKID=" & myStockID & " AND sLOCATIONID=" & myLocID & " AND sCOLOURID=" & myRangeColID
        Dim myCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = mySQL
        If FixNullInt(myCmd.ExecuteScalar) <> 0 Then bExists = True
        Return bExists
    End Function

    ''' <summary>
    ''' Lists what is stored at the focused item location; any failure is ignored and nothing is
    ''' shown.
    ''' </summary>
    Private Sub btnCheckLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckLoc.Click
        If gvLocations.FocusedRowHandle < 0 Then Exit Sub
        Try
            CheckLoc(gvLocations.GetRowCellValue(gvLocations.FocusedRowHandle, "LOCID").ToString)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same listing for the focused row of gvAllLocations.
    ''' </summary>
    Private Sub btnCheckLoc1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckLoc1.Click
        If gvAllLocations.FocusedRowHandle < 0 Then Exit Sub
        Try
            CheckLoc(gvAllLocations.GetRowCellValue(gvAllLocations.FocusedRowHandle, "LOCID").ToString)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lists every stock row at one location with its code, description and count. sCOLOURID is
    ''' joined both to s3STOCKCOLOURS and to s3RANGES, and the CASE shows the range name when one
    ''' matched, otherwise the colour name.
    ''' </summary>
    Private Sub CheckLoc(ByVal sLocID As String)
        Dim mySQL As String = ""
        mySQL = "SELECT s3STOCKLOCLEVEL.SYSID AS ID, s3STOCKDESCRIPTION.sOURCODE AS Code, s3STOCKDESCRIPTION.sSHORTDESC AS [Desc], s3STOCKLOCLEVEL.sNOATLOCATION AS [No At Loc], "
        mySQL = mySQL & "CASE WHEN s3RANGES.rRANGENAME IS NULL THEN s3COLOURS.cNAME ELSE s3RANGES.rRANGENAME END AS [Range/Colour] "
        mySQL = mySQL & "FROM s3STOCKLOCLEVEL INNER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKLOCLEVEL.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        mySQL = mySQL & "s3STOCKCOLOURS ON s3STOCKLOCLEVEL.sCOLOURID = s3STOCKCOLOURS.SYSID LEFT OUTER JOIN "
        mySQL = mySQL & "s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID LEFT OUTER JOIN "
        mySQL = mySQL & "s3RANGES ON s3STOCKLOCLEVEL.sCOLOURID = s3RANGES.SYSID LEFT OUTER JOIN "
        mySQL = mySQL & "s3STOCKLOCATIONS ON s3STOCKLOCLEVEL.sLOCATIONID = s3STOCKLOCATIONS.SYSID "
        mySQL = mySQL & "WHERE s3STOCKLOCLEVEL.sLOCATIONID=" & sLocID
        mySQL = mySQL & "ORDER BY Code, s3RANGES.rRANGENAME, s3COLOURS.cNAME"
        ShowLookupGrid(myDad, mySQL, txtTemp, "Code", "ID", True)
    End Sub

    ''' <summary>
    ''' Inserts one row; myFields and myValues are pasted in verbatim, so the values must already be
    ''' SQL literals in the same order as the fields. ExecuteScalar only runs the statement and its
    ''' result is discarded; the command does not open myDad.myOleConnection, so that connection
    ''' must already be open.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim myCmdSave As OleDb.OleDbCommand
        Dim mySQL As String
        mySQL = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        myCmdSave = New OleDb.OleDbCommand
        With myCmdSave
            .CommandText = mySQL
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Builds UPDATE table SET field=value WHERE condition. mySetVal is an unquoted SQL expression,
    ''' so sNOATLOCATION + 5 is evaluated against the stored value and the change is relative rather
    ''' than an overwrite. An empty myWhere leaves the statement incomplete, so it fails instead of
    ''' touching every row.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim myCmdSave As OleDb.OleDbCommand
        Dim mySQL As String
        mySQL = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        myCmdSave = New OleDb.OleDbCommand
        With myCmdSave
            .CommandText = mySQL
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Same pattern for DELETE; the statement text always needs a condition.
    ''' </summary>
    Private Sub DelData(ByVal myTable As String, ByVal myWhere As String)
        Dim myCmdSave As OleDb.OleDbCommand
        Dim mySQL As String = "DELETE FROM " & myTable & " WHERE " & myWhere
        myCmdSave = New OleDb.OleDbCommand
        With myCmdSave
            .CommandText = mySQL
            .Connection = myDad.myOleConnection
            .ExecuteScalar()
        End With
    End Sub

    ''' <summary>
    ''' Move mode needs a focused search result. Ticking it loads the item's locations as the
    ''' source, shows gvAllLocations as the destination with item-only rows at first, locks the
    ''' item-only box and hides the booking panel; unticking restores the panel and hides the
    ''' destination grid.
    ''' </summary>
    Private Sub chkboxFromLocToLoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxFromLocToLoc.CheckedChanged
        If gvResults.FocusedRowHandle >= 0 Then
            If chkboxFromLocToLoc.Checked = True Then
                chkboxShowLocsForItem.Checked = True
                PopLocations(False, gcLocations, gvLocations)
                chkboxShowLocsForItem.Enabled = False
                PopLocations(False, gcAllLocations, gvAllLocations)
                gcAllLocs.Visible = True
                pUpdate.Visible = False
            Else
                chkboxShowLocsForItem.Enabled = True
                gcAllLocs.Visible = False
                pUpdate.Visible = True
            End If
        End If
    End Sub

    Private Sub chkboxFromLocToLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxFromLocToLoc.Click

    End Sub

    ''' <summary>
    ''' In move mode the quantity to move defaults to the whole count at the newly focused source
    ''' location; if that cell cannot be read it becomes 1.
    ''' </summary>
    Private Sub gvLocations_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvLocations.FocusedRowChanged
        If e.FocusedRowHandle < 0 Then Exit Sub
        If chkboxFromLocToLoc.Checked = True Then
            'Set the move qty as the qty in the current location
            Try
                txtQtyMove.Text = gvLocations.GetRowCellValue(e.FocusedRowHandle, "No At Loc")
            Catch ex As Exception
                txtQtyMove.Text = "1"
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Moves txtQtyMove from the focused source location to the focused destination for the focused
    ''' range or colour. bShowError lets only the first failing check show its message: first more
    ''' than the source holds, then less than 1.
    ''' </summary>
    Private Sub btnMoveItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveItems.Click
        'Remove the qty in one location and add the qty to the other location
        If gvLocations.FocusedRowHandle >= 0 And gvAllLocations.FocusedRowHandle >= 0 And gvRangeCol.FocusedRowHandle >= 0 Then
            Dim bShowError As Boolean = False
            If bShowError = False Then
                If txtQtyMove.Text > gvLocations.GetRowCellValue(gvLocations.FocusedRowHandle, "No At Loc") Then
                    bShowError = True
                    cMsgBoxOK("Ok", "The qty you are trying to move is more than what is in the location. Please amend the qty.", "Information", False, False)
                    txtQtyMove.Focus()
                    txtQtyMove.SelectAll()
                End If
            End If
            If bShowError = False Then
                If Val(txtQtyMove.Text) < 1 Then
                    bShowError = True
                    cMsgBoxOK("Ok", "You cannot move a qty less than 1. Please amend the qty.", "Information", False, False)
                    txtQtyMove.Focus()
                    txtQtyMove.SelectAll()
                End If
            End If
            If bShowError = False Then
                Dim sRangeColID As String = gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "RANGECOLID").ToString
                Dim sStockID As String = gvRangeCol.GetRowCellValue(gvRangeCol.FocusedRowHandle, "STOCKID").ToString
                If rgRangeCol.SelectedIndex = 1 Then 'Colours Used
                    sRangeColID = GetID("SYSID", "s3STOCKCOLOURS", "sSTOCKID=" & sStockID & " AND sCOLOURID=" & sRangeColID, myDad)
                End If

                ' The moved quantity as an invariant-culture integer, used in relative updates on
                ' both rows.
                Dim sQtyMove As String = CLng(txtQtyMove.Value).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ' The destination decides the path. If it already has a row, the source goes down
                ' and the destination up by the quantity; otherwise the source goes down and a new
                ' destination row is inserted holding the quantity. Moving 4 from a source holding
                ' 10 leaves 6 there and adds 4 at the destination.
                If CheckLocExists(sStockID, gvAllLocations.GetRowCellValue(gvAllLocations.FocusedRowHandle, "LOCID").ToString, sRangeColID) = True Then
                    'Remove existing qty from one location
                    Try
                        UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "sNOATLOCATION - " & sQtyMove, "sSTOCKID=" & sStockID & " AND sLOCATIONID=" & gvLocations.GetRowCellValue(gvLocations.FocusedRowHandle, "LOCID").ToString & " AND sCOLOURID=" & sRangeColID)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error removing the location level.", "Error", False, False)
                    End Try
                    'Amend the other location
                    Try
                        UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "sNOATLOCATION + " & sQtyMove, "sSTOCKID=" & sStockID & " AND sLOCATIONID=" & gvAllLocations.GetRowCellValue(gvAllLocations.FocusedRowHandle, "LOCID").ToString & " AND sCOLOURID=" & sRangeColID)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error updating the location level.", "Error", False, False)
                    End Try
                Else
                    'Remove existing qty from one location
                    'Add location
                    Dim sAddFields As String = "SYSID,sSTOCKID,sLOCATIONID,sNOATLOCATION,sCOLOURID"
                    Dim sAddValues As String = GetNewSeed(myDad).ToString & "," & sStockID & ","
                    sAddValues = sAddValues & gvAllLocations.GetRowCellValue(gvAllLocations.FocusedRowHandle, "LOCID").ToString & "," & sQtyMove & "," & sRangeColID
                    Try
                        UpdateData("s3STOCKLOCLEVEL", "sNOATLOCATION", "sNOATLOCATION - " & sQtyMove, "sSTOCKID=" & sStockID & " AND sLOCATIONID=" & gvLocations.GetRowCellValue(gvLocations.FocusedRowHandle, "LOCID").ToString & " AND sCOLOURID=" & sRangeColID)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error removing the location level.", "Error", False, False)
                    End Try
                    Try
                        SaveData("s3STOCKLOCLEVEL", sAddFields, sAddValues)
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error adding the new location.", "Error", False, False)
                    End Try
                End If
                'Remove completely blank locations
                Try
                    ' A source emptied by the move, for example 10 moved out of 10, is left with a
                    ' count of 0 and is deleted here.
                    DelBlankLocations()
                Catch ex As Exception

                End Try
                ' The destination grid is reloaded in the mode its box shows: item-only when
                ' ticked, every location when not. The level boxes are not reloaded, since a move
                ' changes no level row.
                PopLocations(False, gcLocations, gvLocations)
                If chkboxShowLocsForItem1.Checked = True Then
                    PopLocations(False, gcAllLocations, gvAllLocations)
                Else
                    PopLocations(True, gcAllLocations, gvAllLocations)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' COL is read as an ARGB integer for the row's background; a value that cannot be converted
    ''' throws, is ignored, and the row keeps its default colour.
    ''' </summary>
    Private Sub gvRangeCol_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvRangeCol.RowStyle
        Try
            e.Appearance.BackColor = Color.FromArgb(CInt(gvRangeCol.GetRowCellValue(e.RowHandle, "COL")))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Books the quantity against the current level rather than unallocated.
    ''' </summary>
    Private Sub btnUpdateCurr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateCurr.Click
        UpdateItem(True)
    End Sub
End Class
