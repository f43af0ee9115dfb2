' Edits the per-side routing structure of one stock item in a grid. loadStructure reads
' agSTOCKSTRUCTURE rows joined to their work type, subtype, route stage and linked program. It
' adds the display-only Types, Routes and Link To Programs columns and binds the table through
' makeDataTableRO. Picking a work type in cbWorkType runs prepGrid, which filters the grid to that
' type, unlocks it and shows only the coordinate columns the type enables; with ALL everything is
' read-only. Saving runs checkDimensions against the stock's dimensions, then addStructure deletes
' every row for the stock and reinserts the whole table in one batch before reloading.
Imports ADODB
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

Public Class ucStockStruct
    ''' <summary>
    ''' Parent form. It supplies the stock code, the current stock ID, the X and Z dimension boxes
    ''' and the 3D canvas, and it is told which control is active through ucStockStructCont.
    ''' </summary>
    Public myStockStruc As frmStockStructure
    ''' <summary>
    ''' Main form. It provides the OleDb connection (myOleConnection) used by myCMD and the adapter,
    ''' the ADODB connection (myConnection) used by the Recordsets, and the user ID for access
    ''' checks.
    ''' </summary>
    Public myDAD As frmBellerophon
    ''' <summary>
    ''' One command object shared by most methods. Only hasProgramLinked, addStructure and setUpGrid
    ''' assign its Connection, so getCode and btnRemSide_Click depend on one of them having run
    ''' first. Inside loadStructure, hasProgramLinked is called just before getCode for each row.
    ''' </summary>
    Dim myCMD As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
    Dim mySQL As String = ""
    Dim handing As Integer = 0
    ''' <summary>
    ''' The bound table. It keeps its columns across loads because Clear drops only rows, which is
    ''' why loadStructure checks for the added columns before adding them.
    ''' </summary>
    Dim myStructure As DataTable = New DataTable
    Dim rowHand As Integer = -1
    ''' <summary>
    ''' Stock ID of the last loadStructure call. It is reused to reload after the link dialog and on
    ''' column resize, and it is 0 until the first load.
    ''' </summary>
    Dim recordID As Integer = 0
    ''' <summary>
    ''' Editor for the Types column, filled by popSubTypes with the subtype codes of the selected
    ''' work type.
    ''' </summary>
    Dim itemCmb As RepositoryItemComboBox = New RepositoryItemComboBox
    ''' <summary>
    ''' Editor for the Routes column, filled by popSubTypes with route descriptions.
    ''' </summary>
    Dim itemCmb2 As RepositoryItemComboBox = New RepositoryItemComboBox
    ''' <summary>
    ''' Button editor for Link To Programs. Its press is handled only once addHandle has been
    ''' called.
    ''' </summary>
    Dim itemBtn As RepositoryItemButtonEdit = New RepositoryItemButtonEdit
    ''' <summary>
    ''' True while loadStructure runs, so grdViewStructure_CellValueChanged ignores the values
    ''' written during loading.
    ''' </summary>
    Dim bLoading As Boolean = False
    Dim firstLoad As Boolean = True

    ''' <summary>
    ''' Reloads myStructure for stockID and rebinds the grid, keeping the current work-type filter.
    ''' popWorkType runs first: it rebuilds cbWorkType and the colour key but puts the previous
    ''' selection back, so the filter applied at the end still matches. It also disables btnNewSide,
    ''' which is re-enabled below only when a specific work type is selected.
    ''' </summary>
    Public Sub loadStructure(ByVal stockID As Integer, Optional ByVal routeCode As String = "ALL")
        'load what structure there is in a grid view
        myStructure.Clear()

        firstLoad = False
        bLoading = True
        popWorkType(stockID)
        recordID = stockID
        ' Only the work-type join is INNER, so a row whose RouteCode has no agROUTETYPETYPES match
        ' is not loaded at all. A missing route stage, document or subtype gives nulls instead.
        mySQL = "SELECT     agSTOCKSTRUCTURE.sysStockStructure, agSTOCKSTRUCTURE.sStockID, agSTOCKSTRUCTURE.RouteCode, agSTOCKSTRUCTURE.sideNumber, "
        mySQL += " agSTOCKSTRUCTURE.startX, agSTOCKSTRUCTURE.startY, agSTOCKSTRUCTURE.startZ, agSTOCKSTRUCTURE.endX, agSTOCKSTRUCTURE.endY, "
        mySQL += " agSTOCKSTRUCTURE.endZ, agSTOCKSTRUCTURE.Handing, agROUTETYPETYPES.Routename AS [Work Type Name], "
        mySQL += " agSTOCKWORKSUBSTYPE.sCode as [CODE], s3ROUTESTAGES.rROUTEDESCRIPTION as [Route Name], agDOCUMENTSTORE.progName AS [Program Name], agDOCUMENTSTORE.rDocument"
        mySQL += " FROM         agSTOCKSTRUCTURE INNER JOIN"
        mySQL += " agROUTETYPETYPES ON agSTOCKSTRUCTURE.RouteCode = agROUTETYPETYPES.SYSROUTETYPETYPES LEFT OUTER JOIN"
        mySQL += " s3ROUTESTAGES ON agSTOCKSTRUCTURE.sysRouteID = s3ROUTESTAGES.SYSID LEFT OUTER JOIN"
        mySQL += " agDOCUMENTSTORE ON agSTOCKSTRUCTURE.sysStockStructure = agDOCUMENTSTORE.linkID LEFT OUTER JOIN"
        mySQL += " agSTOCKWORKSUBSTYPE ON agSTOCKSTRUCTURE.subType = agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE"
        mySQL &= "  WHERE sSTOCKID = " & stockID

        ' Fill opens and closes the OleDb connection itself when it is closed, and appends into
        ' the already-shaped table.
        Dim myDataAdapter As System.Data.OleDb.OleDbDataAdapter = _
        New System.Data.OleDb.OleDbDataAdapter(mySQL, _
        myDAD.myOleConnection)
        ' Rows come from the join. A structure row with more than one agDOCUMENTSTORE link appears
        ' once per link, so only one copy is kept, one that names its program where any does.
        myDataAdapter.Fill(myStructure)
        ' Walks backwards so RemoveAt never shifts a row not yet visited. Example: rows 0 (no
        ' program) and 1 ("P1") share key 7. At index 1 the sorted Select puts row 1 first, so it
        ' stays. At index 0 row 1 is still first, so row 0 is removed.
        For dupIter As Integer = myStructure.Rows.Count - 1 To 0 Step -1
            Dim dupRows() As DataRow = myStructure.Select("sysStockStructure = " & FixNullInt(myStructure.Rows(dupIter).Item("sysStockStructure")), "[Program Name] DESC")
            If dupRows.Length > 1 AndAlso dupRows(0) IsNot myStructure.Rows(dupIter) Then
                myStructure.Rows.RemoveAt(dupIter)
            End If
        Next

        'add new columns
        Dim newCol As System.Data.DataColumn = New System.Data.DataColumn("Types")
        newCol.ReadOnly = False
        ' Types and Routes survive a reload and may have been locked by makeDataTableRO. They are
        ' unlocked here because the loop below writes to them.
        If myStructure.Columns.Contains("Types") = False Then
            myStructure.Columns.Add(newCol)
        Else
            myStructure.Columns.Item("Types").ReadOnly = False
        End If

        Dim newCol2 As System.Data.DataColumn = New System.Data.DataColumn("Routes")
        newCol2.ReadOnly = False
        If myStructure.Columns.Contains("Routes") = False Then
            myStructure.Columns.Add(newCol2)
        Else
            myStructure.Columns.Item("Routes").ReadOnly = False
        End If

        Dim newCol3 As System.Data.DataColumn = New System.Data.DataColumn("Link To Programs")
        If myStructure.Columns.Contains("Link To Programs") = False Then
            myStructure.Columns.Add(newCol3)
        End If

        Dim stockStructID As Integer = 0
        Dim iter As Integer = 0
        ' Unlocked for the same reason; makeDataTableRO locks it again after the loop.
        myStructure.Columns.Item("Link To Programs").ReadOnly = False
        For iter = 0 To myStructure.Rows.Count - 1
            With myStructure.Rows.Item(iter)
                ' Each row costs up to three scalar queries: one in hasProgramLinked and one or
                ' two in getCode.
                stockStructID = .Item("sysStockStructure")
                If hasProgramLinked(stockStructID) = True Then
                    .Item("Link To Programs") = "View Link"
                Else
                    .Item("Link To Programs") = "Add Link"
                End If
                ' Types holds the subtype code and Routes the route description. addStructure
                ' later turns both back into IDs by looking up these texts.
                .Item("Types") = getCode(stockStructID)
                .Item("Routes") = .Item("Route Name")
            End With
        Next


        ' Marks the loaded values as unchanged, so GetChanges returns Nothing until the user
        ' edits, deletes or adds a row. grdViewStructure_ColumnWidthChanged relies on this.
        myStructure.AcceptChanges()
        makeDataTableRO(myStructure)
        btnSaveDimensions.Text = "Save Dimensions"
        btnRemSide.Enabled = True
        grdViewStructure.Columns("Route Name").Visible = False
        ' The filter string doubles single quotes, so a work type name containing an apostrophe
        ' still parses.
        If cbWorkType.Text <> "ALL" And cbWorkType.Text <> "" Then
            btnNewSide.Enabled = True
            grdViewStructure.ActiveFilterString = "[Work Type Name] = '" & Replace(cbWorkType.Text, "'", "''") & "'"
        Else
            grdViewStructure.ActiveFilterString = ""
        End If

        grdStructure.Enabled = True
        txtCurrWorkLoad.Text = "Currently viewing all work types for the " & myStockStruc.frmStock.txtStockCode.Text
        myStockStruc.ucStockStructCont = Me
        bLoading = False
    End Sub

    ''' <summary>
    ''' The host must call this before the Link To Programs buttons do anything. Calling it twice
    ''' attaches the handler twice.
    ''' </summary>
    Public Sub addHandle()
        AddHandler itemBtn.ButtonPressed, AddressOf itemBtn_ButtonClick
    End Sub

    ''' <summary>
    ''' Returns the subtype code of one structure row, or an empty string when the row has no
    ''' matching subtype. It counts first so a missing row is told apart from a found one. It runs
    ''' on whatever connection myCMD already has.
    ''' </summary>
    Public Function getCode(ByRef myID As Integer) As String
        myCMD.CommandText = "SELECT count(agSTOCKWORKSUBSTYPE.sCode) FROM agSTOCKWORKSUBSTYPE INNER JOIN agSTOCKSTRUCTURE ON agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE = agSTOCKSTRUCTURE.subType WHERE SYSSTOCKSTRUCTURE = " & myID
        If myCMD.ExecuteScalar > 0 Then
            myCMD.CommandText = "SELECT agSTOCKWORKSUBSTYPE.sCode FROM agSTOCKWORKSUBSTYPE INNER JOIN agSTOCKSTRUCTURE ON agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE = agSTOCKSTRUCTURE.subType WHERE SYSSTOCKSTRUCTURE = " & myID
            Return FixNull(myCMD.ExecuteScalar)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' True when at least one agDOCUMENTSTORE row in the Stock Structure category carries this
    ''' structure key as LINKID. It also sets myCMD's connection, which later calls rely on.
    ''' </summary>
    Public Function hasProgramLinked(ByRef linkID As Integer) As Boolean
        myCMD.Connection = myDAD.myOleConnection
        myCMD.CommandText = "SELECT COUNT(RNAME) FROM agDOCUMENTSTORE WHERE LINKID = " & linkID & " AND DOCCATEGORY = 'Stock Structure'"
        If FixNullInt(myCMD.ExecuteScalar()) > 0 Then
            hasProgramLinked = True
        Else
            hasProgramLinked = False
        End If
    End Function

    ''' <summary>
    ''' Handles the Link To Programs button of the focused row. A row already linked opens the
    ''' document store filtered to its links and reloads afterwards. An unlinked row gets a document
    ''' inserted under its Program Name, which must not be empty. A row without a saved key does
    ''' nothing, since myID is then 0.
    ''' </summary>
    Public Sub itemBtn_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        rowHand = grdViewStructure.FocusedRowHandle
        Dim myDoc As frmDocumentStore = New frmDocumentStore
        Dim myID As Integer = 0
        Dim dataR As DataRow = grdViewStructure.GetDataRow(grdViewStructure.FocusedRowHandle)
        myID = FixNullInt(dataR.Item("sysStockStructure"))
        myDoc.myDad = myDAD
        myDoc.docCategory = "Stock Structure"
        myDoc.linkID = FixNullInt(dataR.Item("sysStockStructure"))
        If myID > 0 Then
            If hasProgramLinked(myID) = True Then
                myDoc.Text = "Links to " & dataR.Item("Work Type Name") & " for the side number " & dataR.Item("sideNumber") & " of the stock item " & myStockStruc.frmStock.txtStockCode.Text
                myDoc.popDocGrid(" AND LINKID = " & myID)
                myDoc.ShowDialog()
                ' Reload so the button caption switches between View Link and Add Link.
                loadStructure(recordID, cbWorkType.Text)
            Else
                If FixNull(dataR.Item("Program Name")) = "" Then
                    cMsgBoxOK("OK", "You must enter a name for the program you are about to link.", "Error", True, True)
                Else
                    myDoc.insertDocument(dataR.Item("Program Name"))
                    ' Reload so the new link turns the caption into View Link.
                    loadStructure(recordID, cbWorkType.Text)
                End If
            End If
        End If
        ' Disposed in every branch, including those that never show the dialog.
        myDoc.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True when a problem was found, so callers save only on False. Each row the view
    ''' currently shows, so only rows passing the filter, is compared with the first
    ''' S3STOCKSTRUCTURE row for the stock (sX, sY, sZ). The first failing row shows one message and
    ''' stops the scan. With no dimensions row nothing is checked and the result is False.
    ''' </summary>
    Public Function checkDimensions(ByVal stockID As Integer) As Boolean
        Dim myRes As Boolean = False
        Dim res As Recordset = New Recordset
        Dim mySQL As String = "SELECT * FROM S3STOCKSTRUCTURE WHERE SSTOCKID = " & stockID
        Dim counter As Integer
        Dim rowCount As Integer
        If myStockStruc.AgCanvas3D1.itemHasSides(stockID, 0) = False Then
            'have the dimensions been set first
        End If
        'check to see if routing dimensions are within the dimensions of the stock
        res.Open(mySQL, myDAD.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If res.EOF = False Then
            res.MoveFirst()
            'grid rows 
            Dim dataR As DataRow
            Dim sideNum As Integer = 0
            For counter = 0 To grdViewStructure.RowCount - 1
                dataR = grdViewStructure.GetDataRow(counter)
                sideNum = FixNullInt(dataR.Item("sideNumber"))
                ' Side numbers outside 1 to 6 stop the scan with an error.
                If FixNullInt(dataR.Item("sideNumber")) < 1 Or FixNullInt(dataR.Item("sideNumber")) > 6 Then
                    cMsgBoxOK("OK", "You haven't entered a valid side number.", "Error", True, True)
                    myRes = True
                    Exit For
                Else
                    'the code is designed so that sides 1 and 3 are rotated when viewed from the x axis, 
                    'sides 5 and 6 are rotated when viewed from the z axis
                    Select Case sideNum
                        ' The stock dimension that bounds each coordinate depends on the side.
                        ' Sides 1 and 3 compare X with sZ and Z with sX; 2 and 4 compare each axis
                        ' with its own dimension; 5 and 6 compare Y with sZ and Z with sY.
                        ' Example: with sX 100, sY 50 and sZ 30, side 1 rejects endX 40 because 40
                        ' > 30, while side 2 accepts it.
                        Case 1, 3  'check for x or z adherence
                            If FixNullInt(dataR.Item("startX")) > FixNullInt(res.Fields("sZ").Value) Or _
                            FixNullInt(dataR.Item("endX")) > FixNullInt(res.Fields("sZ").Value) Then
                                cMsgBoxOK("OK", "The start X co-ordinate is greater than the X Dimension of the side " & sideNum & ".", "Error", True, True)
                                myRes = True
                                Exit For

                            End If
                            If FixNullInt(dataR.Item("startY")) > FixNullInt(res.Fields("sY").Value) Or _
                        FixNullInt(dataR.Item("endY")) > FixNullInt(res.Fields("sY").Value) Then
                                cMsgBoxOK("OK", "The end Y co-ordinate is greater than the Y Dimension of the side " & sideNum & ".", "Error", True, True)
                                myRes = True
                                Exit For
                            End If
                            If FixNullInt(dataR.Item("startZ")) > FixNullInt(res.Fields("sX").Value) Or _
                    FixNullInt(dataR.Item("endZ")) > FixNullInt(res.Fields("sX").Value) Then
                                cMsgBoxOK("OK", "The end Z co-ordinate is greater than the Z Dimension of the side " & sideNum & ".", "Error", True, True)
                                myRes = True
                                Exit For
                            End If
                        Case 2, 4
                            If FixNullInt(dataR.Item("startX")) > FixNullInt(res.Fields("sX").Value) Or _
                                FixNullInt(dataR.Item("endX")) > FixNullInt(res.Fields("sX").Value) Then
                                cMsgBoxOK("OK", "The start X co-ordinate is greater than the X Dimension of the side " & sideNum & ".", "Error", True, True)
                                myRes = True
                                Exit For

                            End If
                            If FixNullInt(dataR.Item("startY")) > FixNullInt(res.Fields("sY").Value) Or _
                            FixNullInt(dataR.Item("endY")) > FixNullInt(res.Fields("sY").Value) Then
                                cMsgBoxOK("OK", "The end Y co-ordinate is greater than the Y Dimension of the side " & sideNum & ".", "Error", True, True)
                                myRes = True
                                Exit For
                            End If
                            If FixNullInt(dataR.Item("startZ")) > FixNullInt(res.Fields("sZ").Value) Or _
                    FixNullInt(dataR.Item("endZ")) > FixNullInt(res.Fields("sZ").Value) Then
                                cMsgBoxOK("OK", "The end Z co-ordinate is greater than the Z Dimension of the side " & sideNum & ".", "Error", True, True)
                                myRes = True
                                Exit For
                            End If
                        Case 5, 6 'they're rotated when viewed from the z axis
                            If FixNullInt(dataR.Item("startX")) > FixNullInt(res.Fields("sX").Value) Or _
                                FixNullInt(dataR.Item("endX")) > FixNullInt(res.Fields("sX").Value) Then
                                cMsgBoxOK("OK", "The start X co-ordinate is greater than the X Dimension of the side " & sideNum & ".", "Error", True, True)
                                myRes = True
                                Exit For

                            End If
                            If FixNullInt(dataR.Item("startY")) > FixNullInt(res.Fields("sZ").Value) Or _
                            FixNullInt(dataR.Item("endY")) > FixNullInt(res.Fields("sZ").Value) Then
                                cMsgBoxOK("OK", "The end Y co-ordinate is greater than the Y Dimension of the side " & sideNum & ".", "Error", True, True)
                                myRes = True
                                Exit For
                            End If
                            If FixNullInt(dataR.Item("startZ")) > FixNullInt(res.Fields("sY").Value) Or FixNullInt(dataR.Item("endZ")) > FixNullInt(res.Fields("sY").Value) Then
                                cMsgBoxOK("OK", "The end Z co-ordinate is greater than the Z Dimension of the side " & sideNum & ".", "Error", True, True)
                                myRes = True
                                Exit For
                            End If
                    End Select
                End If
            Next

        End If
        res.Close()
        Return myRes
    End Function

    ''' <summary>
    ''' Saves the whole table for the stock, not just the visible work type. It deletes every
    ''' agSTOCKSTRUCTURE row of stockID and reinserts one row per grid row, all in one SQL batch.
    ''' Nothing is written when checkDimensions reports a problem or when any row fails the checks
    ''' below, because the batch runs only after the loop.
    ''' </summary>
    Public Sub addStructure(ByVal stockID As Integer, Optional ByVal rCode As String = "")
        'occurs when the new side button has been clicked
        Dim counter As Integer = 0
        Dim bProblem As Boolean = checkDimensions(stockID)
        mySQL = ""
        If bProblem = False Then
            'delete existing records first
            mySQL = "DELETE FROM AGSTOCKSTRUCTURE WHERE SSTOCKID = " & stockID & ";"
            ' The filter is cleared before building the batch so rows of other work types are
            ' reinserted too. Because the DELETE covers the whole stock, a filtered-out row would
            ' otherwise be lost.
            grdViewStructure.ActiveFilterString = ""
            For counter = 0 To grdViewStructure.RowCount - 1
                Dim dataR As DataRow = grdViewStructure.GetDataRow(counter)
                ' Names from the grid are turned back into IDs. A name that matches nothing gives
                ' 0, which the fallbacks below handle.
                Dim typeCode As Integer = GetID("SYSROUTETYPETYPES", "agROUTETYPETYPES", "ROUTENAME = '" & Replace(FixNull(dataR.Item("Work Type Name")), "'", "''") & "'", myDAD)
                Dim subCode As Integer = GetID("SYSSTOCKWORKSUBSTYPE", "agSTOCKWORKSUBSTYPE", "SCODE = '" & Replace(FixNull(dataR.Item("Types")), "'", "''") & "'", myDAD)
                Dim routeID As Integer = GetID("SYSID", "s3ROUTESTAGES", "rROUTEDESCRIPTION = '" & Replace(FixNull(dataR.Item("Routes")), "'", "''") & "'", myDAD)
                ' Falls back to the stage with the lowest [ORDER] in the parent's current stock
                ' routing. Example: stages at orders 20, 10 and 30 give the stage at order 10.
                If routeID = 0 Then
                    'it's probably a new record, therefore auto-fill the route code and the work types
                    myCMD.CommandText = "SELECT SSTAGE FROM S3STOCKROUTING WHERE SSTOCKID = " & myStockStruc.currStockID & " AND [ORDER] = (SELECT MIN([ORDER]) FROM S3STOCKROUTING WHERE SSTOCKID = " & myStockStruc.currStockID & ")"
                    routeID = FixNullInt(myCMD.ExecuteScalar())
                End If
                ' Falls back to the subtype marked SDEFAULT = 'TRUE' for the row's work type.
                If subCode = 0 Then
                    subCode = GetID("SYSSTOCKWORKSUBSTYPE", "agSTOCKWORKSUBSTYPE", "SDEFAULT = 'TRUE' AND SYSROUTETYPETYPES = " & typeCode, myDAD)
                End If
                ' A row passes when its side is already defined on the canvas for the stock, or
                ' when the stock has no sides defined at all (itemHasSides with side 0 returns
                ' False).
                If myStockStruc.AgCanvas3D1.itemHasSides(myStockStruc.currStockID, dataR.Item("SideNumber")) = True Or myStockStruc.AgCanvas3D1.itemHasSides(myStockStruc.currStockID, 0) = False Then
                    'make sure that the sides selected are already set up
                    If typeCode > 0 Then
                        ' A saved row keeps its loaded key, so its links stay attached. A new row
                        ' gets a key from GetNewSeed.
                        Dim rowKey As Integer = FixNullInt(dataR.Item("sysStockStructure"))
                        If rowKey = 0 Then rowKey = GetNewSeed(myDAD)
                        ' StartX, SideNumber and the like find the loaded startX and sideNumber
                        ' columns because DataRow lookup by name falls back to a case-insensitive
                        ' match. Each INSERT is appended after the DELETE with its own semicolon.
                        mySQL &= "INSERT INTO AGSTOCKSTRUCTURE(SYSSTOCKSTRUCTURE, SSTOCKID, ROUTECODE, STARTX, STARTY, STARTZ, ENDX, ENDY, ENDZ, SIDENUMBER, SUBTYPE, sysRouteID) VALUES (" & _
                        rowKey & ", " & stockID & ", " & typeCode & ", " & FixNullDbl(dataR.Item("StartX")) & ", " & FixNullDbl(dataR.Item("StartY")) & ", " & _
                        FixNullDbl(dataR.Item("StartZ")) & ", " & FixNullDbl(dataR.Item("EndX")) & ", " & FixNullDbl(dataR.Item("EndY")) & ", " & FixNullDbl(dataR.Item("EndZ")) & _
                        ", " & FixNullInt(dataR.Item("SideNumber")) & ", " & subCode & ", " & routeID & ");"
                    Else
                        ' Exit Sub here discards the batch built so far, so no row is written, and
                        ' it leaves the grid unfiltered.
                        cMsgBoxOK("OK", "No route code selected.", "Error", True, True)
                        Exit Sub
                    End If
                Else
                    cMsgBoxOK("OK", "The side number " & dataR.Item("SideNumber") & " has not been defined on the BOM tab.", "Error", True, True)
                    Exit Sub
                End If
            Next
            Try
                If mySQL <> "" Then
                    myCMD.Connection = myDAD.myOleConnection
                    myCMD.CommandText = mySQL
                    ' ExecuteScalar runs the whole DELETE-and-INSERT batch; its result is not
                    ' used.
                    myCMD.ExecuteScalar()
                    ' Redraws the 3D view when it is enabled, otherwise resets the parent to its
                    ' non-3D display. The reload then gives new rows their keys and link captions.
                    If myStockStruc.b3DEnabled = True Then
                        myStockStruc.AgCanvas3D1.DrawParts(myDAD, stockID, 0, 1, True)
                    Else
                        myStockStruc.bPainted = False
                        myStockStruc.no3D()
                    End If
                    loadStructure(stockID, cbWorkType.Text)
                End If
            Catch ex As Exception

                ' Any failure in the Try, including one from the redraw or the reload, lands here
                ' with one generic message.
                cMsgBoxOK("OK", "Error adding structure component.", "Error", True, True)
            End Try

        End If
        myStockStruc.ucStockStructCont = Me
    End Sub

    ''' <summary>
    ''' Binds the grid to a fresh seven-column table (SideNum and the six coordinates) with one new
    ''' row, independent of myStructure. The first row's SideNum is set to the grid's row count at
    ''' that point.
    ''' </summary>
    Public Sub loadBlankGrid()
        Dim sideNum As Data.DataColumn
        Dim dimStartX As Data.DataColumn
        Dim dimStartY As Data.DataColumn
        Dim dimStartZ As Data.DataColumn
        Dim dimEndX As Data.DataColumn
        Dim dimEndY As Data.DataColumn
        Dim dimEndZ As Data.DataColumn
        Dim startTable As Data.DataTable = New DataTable
        dimStartX = New DataColumn("StartX")
        dimStartY = New DataColumn("StartY")
        dimStartZ = New DataColumn("StartZ")
        dimEndX = New DataColumn("EndX")
        dimEndY = New DataColumn("EndY")
        dimEndZ = New DataColumn("EndZ")
        sideNum = New DataColumn("SideNum")
        sideNum.Caption = "Side Number"
        dimStartX.Caption = "Start X"
        dimStartY.Caption = "Start Y"
        dimStartZ.Caption = "Start Z"
        dimEndX.Caption = "End X"
        dimEndY.Caption = "End Y"
        dimEndZ.Caption = "End Z"
        startTable.Columns.Add(sideNum)
        startTable.Columns.Add(dimStartX)
        startTable.Columns.Add(dimStartY)
        startTable.Columns.Add(dimStartZ)
        startTable.Columns.Add(dimEndX)
        startTable.Columns.Add(dimEndY)
        startTable.Columns.Add(dimEndZ)

        grdStructure.DataSource = startTable
        grdViewStructure.AddNewRow()
        grdViewStructure.FocusedRowHandle = 0
        grdViewStructure.FocusedColumn = grdViewStructure.Columns("colSideNum")
        grdViewStructure.SetRowCellValue(0, "SideNum", grdViewStructure.RowCount)
        grdViewStructure.UnselectRow(0)
        btnRemSide.Enabled = True
    End Sub

    Public Sub dispTable()
        'used for debug
        Dim counter As Integer = 0
        Dim myMsg As String = ""
        For counter = 0 To myStructure.Rows.Count - 1
            With myStructure.Rows.Item(counter)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Adds an empty row for the selected work type, whose name must first resolve to an ID.
    ''' prepGrid then filters and unlocks the grid so the new row shows and can be edited. The row
    ''' has no sysStockStructure, so addStructure later asks GetNewSeed for its key.
    ''' </summary>
    Private Sub btnNewSide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewSide.Click
        Dim iResult As Integer

        If CanUserAccessNew(myDAD, Me.Name, sender.Name, myDAD.UserId.ToString, False, False) = True Then
            iResult = GetID("SYSROUTETYPETYPES", "agROUTETYPETYPES", "ROUTENAME = '" & Replace(cbWorkType.Text, "'", "''") & "'", myDAD)
            If iResult > 0 Then
                prepGrid()
                btnRemSide.Enabled = True
                Dim dataR As DataRow = myStructure.NewRow
                Dim routeCode As Integer
                Dim counter As Integer = 0
                ' These columns are read-only after makeDataTableRO, so they are unlocked to write
                ' the work type. Work Type Name is locked again once set.
                myStructure.Columns.Item("sideNumber").ReadOnly = False
                myStructure.Columns.Item("Work Type Name").ReadOnly = False
                dataR.Item("Work Type Name") = cbWorkType.Text
                ' The row is tagged with the combo text, which is exactly what the grid filter
                ' compares, so it appears in the filtered view.
                myStructure.Rows.Add(dataR)
                ' Only when the type uses X does the row get a default span from 0 to the stock's
                ' X size in txtX; Val gives 0 for non-numeric text.
                If grdViewStructure.Columns.ColumnByFieldName("startX").Visible = True Then
                    dataR.Item("startX") = 0
                    dataR.Item("endX") = Val(myStockStruc.txtX.Text)
                End If


                myStructure.Columns.Item("Work Type Name").ReadOnly = True
                grdStructure.DataSource = myStructure
                'go through and insert details

                popSubTypes()
                dispTable()
            Else
                cMsgBoxOK("OK", "You haven't selected routetype.", "Error", True, True)

            End If
        End If


    End Sub

    ''' <summary>
    ''' Removes the focused row from the database at once, after confirmation, together with every
    ''' agDOCUMENTSTORE row that carries its key as LINKID. Rows not yet saved, with key 0, are left
    ''' alone. The code treats a cMsgBox result of 1 as confirmation.
    ''' </summary>
    Private Sub btnRemSide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemSide.Click
        If CanUserAccessNew(myDAD, Me.Name, sender.Name, myDAD.UserId.ToString, False, False) = True Then
            Dim myMsg As String = ""
            If grdViewStructure.FocusedRowHandle > -1 Then
                Dim dataR As DataRow = grdViewStructure.GetDataRow(grdViewStructure.FocusedRowHandle)
                If FixNullInt(dataR.Item("SYSSTOCKSTRUCTURE")) > 0 Then
                    If cMsgBox("OK", "Cancel", "Please confirm that you wish to remove the routing?", "Confirm Routing Removal", False, False) = 1 Then

                        myMsg = "DELETE FROM AGSTOCKSTRUCTURE WHERE SYSSTOCKSTRUCTURE = " & FixNullInt(dataR.Item("SYSSTOCKSTRUCTURE"))
                        'also delete any linked programs
                        myMsg &= ";DELETE FROM AGDOCUMENTSTORE WHERE LINKID = " & FixNullInt(dataR.Item("SYSSTOCKSTRUCTURE"))

                        Try
                            myCMD.CommandText = myMsg
                            myCMD.ExecuteScalar()
                            myStockStruc.AgCanvas3D1.DrawParts(myDAD, myStockStruc.currStockID, 0, 1, True)
                            ' DeleteRow marks the row deleted in myStructure, so GetChanges is no
                            ' longer Nothing and a column resize stops reloading until the next
                            ' loadStructure.
                            grdViewStructure.DeleteRow(grdViewStructure.FocusedRowHandle)
                        Catch ex As Exception

                            cMsgBoxOK("OK", "Error removing route.", "Error", True, True)
                        End Try
                    Else

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds cbWorkType and the colour key panel from the work types on this stock's routing
    ''' whose type is flagged BSTRUCTURE. Clearing the items loses the current text, so it is saved
    ''' here and restored at the end. ALL is added only when at least one type exists.
    ''' </summary>
    Public Sub popWorkType(ByVal stockID As Integer)
        Dim tVal As String = cbWorkType.Text
        cbWorkType.Properties.Items.Clear()
        xScKey.Controls.Clear()

        Dim myTextBox As TextEdit
        Dim myTextBox2 As TextEdit
        Dim newPointx As Integer = 10
        Dim newPointy As Integer = 10
        Dim rs As Recordset = New Recordset
        Dim subCode As String = "-------"
        Dim mySQL As String = "SELECT     agROUTETYPETYPES.Routename, sCOL"
        mySQL += " FROM         s3STOCKROUTING INNER JOIN"
        mySQL += " s3ROUTESTAGES ON s3STOCKROUTING.sSTAGE = s3ROUTESTAGES.SYSID INNER JOIN"
        mySQL += " agROUTETYPES ON s3ROUTESTAGES.SYSID = agROUTETYPES.RouteSys INNER JOIN"
        mySQL += " agROUTETYPETYPES ON agROUTETYPES.TypeTypeSys = agROUTETYPETYPES.SYSROUTETYPETYPES"
        mySQL &= " WHERE(s3STOCKROUTING.sSTOCKID = " & stockID & ") AND BSTRUCTURE = 'TRUE' GROUP BY ROUTENAME, SCOL ORDER BY ROUTENAME"
        rs.ActiveConnection = myDAD.myConnection
        rs.Open(mySQL)
        Dim Red As Short
        Dim Green As Short
        Dim Blue As Short
        Dim rValue As Long
        Dim rValue2 As Long
        Dim dValue As Long
        Dim r2Value As Short
        Dim g2Value As Short
        Dim b2Value As Short
        If rs.EOF = False Then
            cbWorkType.Properties.Items.Add("ALL")
            rs.MoveFirst()
            rValue2 = 0
            myTextBox = New TextEdit
            myTextBox.Text = "Route Type Key"
            myTextBox.Properties.ReadOnly = True
            xScKey.Controls.Add(myTextBox)
            myTextBox.Dock = DockStyle.Top
            ' Later boxes are placed at explicit points, starting below the header and 20 pixels
            ' apart.
            newPointy = myTextBox.Location.Y + myTextBox.Height + 10
            Do While rs.EOF = False
                cbWorkType.Properties.Items.Add(rs.Fields("ROUTENAME").Value)
                myTextBox2 = New TextEdit
                myTextBox2.Text = rs.Fields("ROUTENAME").Value
                myTextBox2.Properties.ReadOnly = True
                ' sCOL is read as an ARGB integer for the box background.
                myTextBox2.BackColor = Color.FromArgb(FixNullInt(rs.Fields("sCOL").Value))
                Red = myTextBox2.BackColor.R.ToString
                Green = myTextBox2.BackColor.G.ToString
                Blue = myTextBox2.BackColor.B.ToString
                myTextBox2.ForeColor = Color.White
                r2Value = myTextBox2.ForeColor.R.ToString
                g2Value = myTextBox2.ForeColor.G.ToString
                b2Value = myTextBox2.ForeColor.B.ToString
                myTextBox2.Location = New Point(newPointx, newPointy)
                ' Text colour is picked by contrast. Each colour's brightness is the weighted sum
                ' of R, G and B divided by 1000, and the difference from white's 255 decides.
                ' Example: pure red gives 76245/1000, stored as 76, difference 179, so
                ' AntiqueWhite. Yellow gives 225930/1000, stored as 226, difference 29, below 125,
                ' so Navy.
                rValue = (Red * 299 + Green * 587 + Blue * 114) / 1000
                rValue2 = (r2Value * 299 + g2Value * 587 + b2Value * 114) / 1000
                dValue = rValue2 - rValue
                If dValue < 125 Then
                    myTextBox2.ForeColor = Color.Navy
                Else
                    myTextBox2.ForeColor = Color.AntiqueWhite
                End If
                xScKey.Controls.Add(myTextBox2)
                newPointy += 20
                rs.MoveNext()
            Loop
        End If

        ' memSideKey was removed by Controls.Clear above, so it is added back, docked at the
        ' bottom of the panel.
        xScKey.Controls.Add(memSideKey)
        memSideKey.Visible = True
        memSideKey.Dock = DockStyle.Bottom
        rs.Close()
        xScKey.Visible = True
        ' New sides stay disabled until a specific work type is chosen; loadStructure or prepGrid
        ' re-enable the button.
        btnNewSide.Enabled = False
        cbWorkType.Text = tVal
        ' The key's text boxes are new, so hover help is hooked up again.
        help()
    End Sub

    ''' <summary>
    ''' Sets every column of datTable to bROnly, then rebinds the grid and rearranges its columns.
    ''' The two lines after the loop lock Link To Programs and Work Type Name on myStructure
    ''' whatever bROnly is. The table must carry the loadStructure columns (CODE, rDocument, Types,
    ''' Routes and the rest), or a Columns lookup below returns Nothing and the call fails.
    ''' </summary>
    Public Sub makeDataTableRO(ByVal datTable As DataTable, Optional ByRef bROnly As Boolean = True)
        'take array and assign R/O to cols
        Dim counter As Integer = 0
        If datTable.Columns.Count > 0 Then
            For counter = 0 To datTable.Columns.Count - 1
                If datTable.Columns.Item(counter).ColumnName = "Link To Programs" Or datTable.Columns.Item(counter).ColumnName = "Work Type Name" Then
                    datTable.Columns.Item(counter).ReadOnly = True
                End If
                datTable.Columns.Item(counter).ReadOnly = bROnly
            Next
            myStructure.Columns.Item("Link To Programs").ReadOnly = True
            myStructure.Columns.Item("Work Type Name").ReadOnly = True
            Dim dTable As DataTable = New DataTable
            ' Clearing the columns and binding an empty table first makes the grid rebuild its
            ' columns from datTable.
            grdViewStructure.Columns.Clear()
            grdStructure.DataSource = dTable
            grdStructure.DataSource = datTable
            grdViewStructure.Columns("CODE").Visible = False
            grdViewStructure.Columns("sysStockStructure").Visible = False
            grdViewStructure.Columns("rDocument").Visible = False
            grdViewStructure.Columns("Handing").Visible = False
            grdViewStructure.Columns("sStockID").Visible = False
            grdViewStructure.Columns("RouteCode").Visible = False
            grdViewStructure.Columns("Route Name").Visible = False
            grdViewStructure.Columns("Link To Programs").ColumnEdit = itemBtn
            grdViewStructure.Columns("Types").ColumnEdit = itemCmb
            ' Types and Routes are moved just before Program Name, then Program Name just before
            ' the link column.
            grdViewStructure.Columns("Types").VisibleIndex = grdViewStructure.Columns("Program Name").VisibleIndex - 1
            grdViewStructure.Columns("Routes").VisibleIndex = grdViewStructure.Columns("Program Name").VisibleIndex - 1
            grdViewStructure.Columns("Program Name").VisibleIndex = grdViewStructure.Columns("Link To Programs").VisibleIndex - 1
            ' The link column stays hidden until prepGrid resolves a work type.
            grdViewStructure.Columns("Link To Programs").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Acts as a toggle. When both btnNewSide and the grid are disabled it only switches editing
    ''' on. Otherwise it validates and saves through addStructure, which repeats the dimension
    ''' check, and then sets the combo back to ALL.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDimensions.Click
        If CanUserAccessNew(myDAD, Me.Name, sender.Name, myDAD.UserId.ToString, False, False) = True Then
            If btnNewSide.Enabled = False And grdStructure.Enabled = False Then
                btnNewSide.Enabled = True
                grdStructure.Enabled = True
                btnSaveDimensions.Text = "Save Dimensions"
                prepGrid()
            Else
                If checkDimensions(myStockStruc.currStockID) = False Then
                    dispTable()
                    addStructure(myStockStruc.currStockID)
                    cbWorkType.Text = "ALL"
                End If
            End If
            myStockStruc.ucStockStructCont = Me
        End If
    End Sub

    Private Sub cbWorkType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbWorkType.Click
        prepGrid()
    End Sub

    Private Sub cbWorkType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWorkType.SelectedIndexChanged
        prepGrid()
    End Sub

    ''' <summary>
    ''' Applies the selected work type. A name that resolves to no ID shows all rows read-only, with
    ''' new sides off. A known type makes the table editable, filters the grid to it and shows each
    ''' coordinate column only if the type enables that axis. The 3D view is redrawn and recentred
    ''' in every case.
    ''' </summary>
    Public Sub prepGrid()
        'get the data table's row filter on the fly
        Dim iCode As Integer = GetID("SYSROUTETYPETYPES", "AGROUTETYPETYPES", "ROUTENAME = '" & Replace(cbWorkType.Text, "'", "''") & "'", myDAD)
        If iCode = 0 Then
            grdViewStructure.ActiveFilterString = ""
            makeDataTableRO(myStructure)
            btnNewSide.Enabled = False
            txtCurrWorkLoad.Text = "Currently viewing all work types for the item " & myStockStruc.frmStock.txtStockCode.Text
        Else
            If cbWorkType.Text <> "ALL" And cbWorkType.Text <> "" Then
                btnNewSide.Enabled = True
                makeDataTableRO(myStructure, False)
                Dim errMsg As String = ""
                popSubTypes()
                txtCurrWorkLoad.Text = "Currently viewing " & cbWorkType.Text & " for the " & myStockStruc.frmStock.txtStockCode.Text
                grdViewStructure.ActiveFilterString = "[Work Type Name] = '" & Replace(cbWorkType.Text, "'", "''") & "'"
                grdViewStructure.FocusedRowHandle = -1
                grdViewStructure.UnselectRow(grdViewStructure.FocusedRowHandle)
                Dim counter As Integer = grdViewStructure.RowCount
                If setUpGrid(cbWorkType.Text, "colstartX") = True Then
                    grdViewStructure.Columns("startX").Visible = True
                Else
                    grdViewStructure.Columns("startX").Visible = False
                End If
                If setUpGrid(cbWorkType.Text, "colstartY") = True Then
                    grdViewStructure.Columns("startY").Visible = True
                Else
                    grdViewStructure.Columns("startY").Visible = False
                End If

                If setUpGrid(cbWorkType.Text, "colstartZ") = True Then
                    grdViewStructure.Columns("startZ").Visible = True
                Else
                    grdViewStructure.Columns("startZ").Visible = False
                End If

                If setUpGrid(cbWorkType.Text, "colendX") = True Then
                    grdViewStructure.Columns("endX").Visible = True
                Else
                    grdViewStructure.Columns("endX").Visible = False
                End If

                If setUpGrid(cbWorkType.Text, "colendY") = True Then
                    grdViewStructure.Columns("endY").Visible = True
                Else
                    grdViewStructure.Columns("endY").Visible = False
                End If

                If setUpGrid(cbWorkType.Text, "colendZ") = True Then
                    grdViewStructure.Columns("endZ").Visible = True
                Else
                    grdViewStructure.Columns("endZ").Visible = False
                End If

            End If
            ' The link button column is made visible only on this branch, so it appears only when
            ' the combo text resolves to a work type ID.
            grdViewStructure.Columns("Link To Programs").Visible = True
            grdViewStructure.Columns("Route Name").Visible = False

            myStockStruc.ucStockStructCont = Me
        End If
        myStockStruc.AgCanvas3D1.DrawParts(myDAD, myStockStruc.currStockID, 0, 1, False)
        myStockStruc.btnRecentre.PerformClick()
    End Sub

    ''' <summary>
    ''' Tells whether a grid column should be shown for routeCode. ALL shows everything, and an
    ''' empty code returns the default False. For a specific type the ID is looked up from
    ''' cbWorkType.Text, not from routeCode. Start and end columns of one axis read the same flag,
    ''' so colstartY and colendY both return Ydimension. colsideNumber gives True and any other name
    ''' False.
    ''' </summary>
    Public Function setUpGrid(ByVal routeCode As String, ByVal columnName As String) As Boolean
        'returns true using the criteria running on the recordset.
        Dim bRet As Boolean = False
        If routeCode = "ALL" Then
            setUpGrid = True
        ElseIf routeCode <> "" Then
            'run a select query, return the first field
            myCMD.Connection = myDAD.myOleConnection
            Dim iID As Integer = GetID("SYSROUTETYPETYPES", "agROUTETYPETYPES", "ROUTENAME = '" & Replace(cbWorkType.Text, "'", "''") & "'", myDAD)
            Select Case columnName
                Case "colstartX"
                    myCMD.CommandText = "SELECT Xdimension FROM agROUTETYPETYPES WHERE SYSROUTETYPETYPES = " & iID
                    bRet = FixNullBool(myCMD.ExecuteScalar)
                Case "colstartY"
                    myCMD.CommandText = "SELECT Ydimension FROM agROUTETYPETYPES WHERE SYSROUTETYPETYPES = " & iID
                    bRet = FixNullBool(myCMD.ExecuteScalar)
                Case "colstartZ"
                    myCMD.CommandText = "SELECT Zdimension FROM agROUTETYPETYPES WHERE SYSROUTETYPETYPES = " & iID
                    bRet = FixNullBool(myCMD.ExecuteScalar)
                Case "colendX"
                    myCMD.CommandText = "SELECT Xdimension FROM agROUTETYPETYPES WHERE SYSROUTETYPETYPES = " & iID
                    bRet = FixNullBool(myCMD.ExecuteScalar)
                Case "colendY"
                    myCMD.CommandText = "SELECT Ydimension FROM agROUTETYPETYPES WHERE SYSROUTETYPETYPES = " & iID
                    bRet = FixNullBool(myCMD.ExecuteScalar)
                Case "colendZ"
                    myCMD.CommandText = "SELECT Zdimension FROM agROUTETYPETYPES WHERE SYSROUTETYPETYPES = " & iID
                    bRet = FixNullBool(myCMD.ExecuteScalar)
                Case "colsideNumber"
                    bRet = True
            End Select
            setUpGrid = bRet
        Else
        End If
    End Function

    ''' <summary>
    ''' When the side number of the focused row is edited, resets its X span to run from 0 to the
    ''' stock size along that side's X axis. Sides 1 and 3 take txtZ, matching checkDimensions;
    ''' every other value, valid or not, takes txtX. Example: with txtX 1200 and txtZ 60, side 3
    ''' gets endX 60 and side 2 gets endX 1200.
    ''' </summary>
    Private Sub grdViewStructure_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewStructure.CellValueChanged
        If grdViewStructure.RowCount > 0 And grdViewStructure.FocusedRowHandle > -1 And bLoading = False Then
            Dim dataR As DataRow = grdViewStructure.GetDataRow(grdViewStructure.FocusedRowHandle)

            If e.Column.Name = "colsideNumber" Then
                'make the alterations for the side number that has been selected
                Dim myExt As String = e.Value
                Dim myDirection As String = ""
                Select Case myExt
                    Case "1", "3"
                        dataR.Item("startX") = 0
                        dataR.Item("endX") = Val(myStockStruc.txtZ.Text)
                    Case "2", "4", "5", "6"
                        dataR.Item("startX") = 0
                        dataR.Item("endX") = Val(myStockStruc.txtX.Text)
                    Case Else
                        dataR.Item("startX") = 0
                        dataR.Item("endX") = Val(myStockStruc.txtX.Text)
                End Select
            End If

        End If
        'use X,Y,Z coordinates
    End Sub

    Private Sub grdViewStructure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdViewStructure.Click
        'when clicking on the row, change the green selected to the appropriate side
        If grdViewStructure.FocusedRowHandle > -1 And grdViewStructure.RowCount > 0 Then
            Dim dataR As DataRow = grdViewStructure.GetDataRow(grdViewStructure.FocusedRowHandle)
            ' The stock passed to the canvas is the parent's frmStock.recordID, not this control's
            ' recordID.
            myStockStruc.AgCanvas3D1.highlightSide(FixNullInt(dataR.Item("sideNumber")), myStockStruc.frmStock.recordID, myDAD)
        End If
    End Sub

    Private Sub grdViewStructure_ColumnWidthChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ColumnEventArgs) Handles grdViewStructure.ColumnWidthChanged
        ' A column resize rebuilds the table from the database only while there are no edits
        ' not yet saved.
        If myStructure.GetChanges() Is Nothing Then
            ' Reloads the same stock with the current combo text, so the filter is kept.
            loadStructure(recordID, cbWorkType.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs for every cell the grid styles. For each of the six coordinate columns it calls
    ''' setUpGrid, which queries the database for a specific work type. It then shows and unlocks
    ''' the column when the type uses that axis, or hides and locks it otherwise. With ALL,
    ''' setUpGrid returns True, so all six columns are shown and made writable here.
    ''' </summary>
    Private Sub grdViewStructure_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles grdViewStructure.RowCellStyle
        If cbWorkType.Text <> "" Then
            If setUpGrid(cbWorkType.Text, e.Column.Name) = True Then
                Select Case e.Column.Name
                    Case "colstartX"
                        grdViewStructure.Columns("startX").Visible = True
                        myStructure.Columns("startX").ReadOnly = False
                    Case "colstartY"
                        grdViewStructure.Columns("startY").Visible = True
                        myStructure.Columns("startY").ReadOnly = False
                    Case "colstartZ"
                        grdViewStructure.Columns("startZ").Visible = True
                        myStructure.Columns("startZ").ReadOnly = False
                    Case "colendX"
                        grdViewStructure.Columns("endX").Visible = True
                        myStructure.Columns("endX").ReadOnly = False
                    Case "colendY"
                        grdViewStructure.Columns("endY").Visible = True
                        myStructure.Columns("endY").ReadOnly = False
                    Case "colendZ"
                        grdViewStructure.Columns("endZ").Visible = True
                        myStructure.Columns("endZ").ReadOnly = False
                End Select
            Else
                Select Case e.Column.Name
                    Case "colstartX"
                        grdViewStructure.Columns("startX").Visible = False
                        myStructure.Columns("startX").ReadOnly = True
                    Case "colstartY"
                        grdViewStructure.Columns("startY").Visible = False
                        myStructure.Columns("startY").ReadOnly = True
                    Case "colstartZ"
                        grdViewStructure.Columns("startZ").Visible = False
                        myStructure.Columns("startZ").ReadOnly = True
                    Case "colendX"
                        grdViewStructure.Columns("endX").Visible = False
                        myStructure.Columns("endX").ReadOnly = True
                    Case "colendY"
                        grdViewStructure.Columns("endY").Visible = False
                        myStructure.Columns("endY").ReadOnly = True
                    Case "colendZ"
                        grdViewStructure.Columns("endZ").Visible = False
                        myStructure.Columns("endZ").ReadOnly = True
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the stored sCOL colour of a work type by name, passed through FixNullInt. It uses
    ''' its own command, so the shared myCMD keeps its text and connection.
    ''' </summary>
    Public Function getColour(ByRef workType As String) As Integer
        Dim myCMD As New System.Data.OleDb.OleDbCommand
        myCMD.Connection = myDAD.myOleConnection
        myCMD.CommandText = "SELECT SCOL FROM AGROUTETYPETYPES WHERE ROUTENAME = '" & Replace(workType, "'", "''") & "'"
        Return FixNullInt(myCMD.ExecuteScalar)
    End Function

    Private Sub xScKey_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles xScKey.Paint

    End Sub

    ''' <summary>
    ''' Refills both grid editors. Types gets the subtype codes of the selected work type. Routes
    ''' gets the distinct route descriptions on this stock's routing whose work type is flagged
    ''' bStructure, without narrowing them to the selected type. A type name with no ID queries
    ''' sysROUTETYPETYPES = 0.
    ''' </summary>
    Public Sub popSubTypes()
        Dim sqlString As String = ""
        Dim rsSub As _Recordset = New Recordset
        rsSub.ActiveConnection = myDAD.myConnection
        itemCmb.Items.Clear()
        itemCmb2.Items.Clear()
        Dim iCode As Integer = GetID("SYSROUTETYPETYPES", "AGROUTETYPETYPES", "ROUTENAME = '" & Replace(cbWorkType.Text, "'", "''") & "'", myDAD)
        grdViewStructure.Columns("Types").ColumnEdit = itemCmb

        ' Sorting descending on SDEFAULT lists codes flagged 'TRUE', the value addStructure treats
        ' as default, ahead of any that sort lower.
        rsSub.Open("SELECT SCODE FROM agSTOCKWORKSUBSTYPE WHERE sysROUTETYPETYPES = " & iCode & " ORDER BY SDEFAULT DESC")

        If rsSub.EOF = False Then
            rsSub.MoveFirst()

            Do While rsSub.EOF = False
                itemCmb.Items.Add(rsSub.Fields("sCode").Value)

                rsSub.MoveNext()
            Loop
        End If
        rsSub.Close()

        grdViewStructure.Columns("Routes").ColumnEdit = itemCmb2


        sqlString = "SELECT     DISTINCT(s3ROUTESTAGES.rROUTEDESCRIPTION)"
        sqlString += " FROM         s3STOCKROUTING INNER JOIN"
        sqlString += " s3ROUTESTAGES ON s3STOCKROUTING.sSTAGE = s3ROUTESTAGES.SYSID INNER JOIN"
        sqlString += " agROUTETYPES ON s3ROUTESTAGES.SYSID = agROUTETYPES.RouteSys INNER JOIN"
        sqlString += " agROUTETYPETYPES ON agROUTETYPES.TypeTypeSys = agROUTETYPETYPES.SYSROUTETYPETYPES"
        sqlString &= " WHERE     (s3STOCKROUTING.sSTOCKID = " & myStockStruc.currStockID & ") AND (agROUTETYPETYPES.bStructure = 'TRUE')"
        sqlString += " ORDER BY s3ROUTESTAGES.rROUTEDESCRIPTION"
        ' The same Recordset object is reopened after Close for the second query.
        rsSub.Open(sqlString)

        If rsSub.EOF = False Then
            rsSub.MoveFirst()

            Do While rsSub.EOF = False
                itemCmb2.Items.Add(rsSub.Fields("rROUTEDESCRIPTION").Value)

                rsSub.MoveNext()
            Loop
        End If
        rsSub.Close()

    End Sub

    ''' <summary>
    ''' Hover handler for help. The topic is the control's text, or Help when reading it fails or it
    ''' is empty. The text is read late-bound from sender.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim myPar As String
        Try
            myPar = sender.text
        Catch ex As Exception
            myPar = "Help"
        End Try
        If myPar = "" Then myPar = "Help"
        ShowHelp(Me.Name, sender.Name, myDAD, myPar, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first. Removing the handler before adding it keeps repeated
    ''' help calls from attaching DoHelp twice to the same control; popWorkType makes such a call on
    ''' every reload.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim SubCont As Control
        Dim ex As Exception

        For Each SubCont In ParentCont.Controls
            If SubCont.Controls.Count > 0 Then ItterateControls(SubCont)
            Try
                RemoveHandler SubCont.MouseHover, AddressOf DoHelp
                AddHandler SubCont.MouseHover, AddressOf DoHelp
            Catch ex
            End Try
        Next
    End Sub

    Public Sub help()
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Shows the same side-to-dimension mapping that checkDimensions applies.
    ''' </summary>
    Private Sub btnCoOrdGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCoOrdGuide.Click
        Dim coordtext As String
        coordtext = "Side Number 1 And 3 " & System.Environment.NewLine & "X Co-Ord: Z dimension " & System.Environment.NewLine & " Y Co-Ord: Y dimension" & System.Environment.NewLine & " Z Co-Ord: X dimension" & System.Environment.NewLine
        coordtext = coordtext & System.Environment.NewLine & "Side Number 2 And 4 " & System.Environment.NewLine & " X Co-Ord: X dimension" & System.Environment.NewLine & " Y Co-Ord: Y dimension" & System.Environment.NewLine & " Z Co-Ord: Z dimension" & System.Environment.NewLine
        coordtext = coordtext & System.Environment.NewLine & "Side Number 5 And 6 " & System.Environment.NewLine & " X Co-Ord: X dimension" & System.Environment.NewLine & " Y Co-Ord: Z dimension" & System.Environment.NewLine & " Z Co-Ord: Y dimension"
        cMsgBoxOKBig("OK", "", coordtext, Me.btnCoOrdGuide.Text)
    End Sub
End Class
