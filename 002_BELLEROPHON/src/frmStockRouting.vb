' Maintains the ordered list of route stages for one stock item, with the item taken from
' frmStock.recordID and all data read and written through myDad's OLE DB connection. The upper
' grid shows the item's rows from s3STOCKROUTING in [ORDER] sequence. The second grid is a
' catalogue of route stages, with their route types as expandable detail rows. Add, remove and
' move handlers send SQL batches, reload the item grid, and renumber [ORDER] so that it runs 0, 1,
' 2… in grid position. They then notify frmStock and sometimes its structure page. updatePage must
' run first because it binds both grids that the handlers read.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports DevExpress.XtraScheduler.Extensions
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraReports.UI

Public Class frmStockRouting
    ''' <summary>
    ''' Parent form that supplies both database connections and the current user id for the access
    ''' checks.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Stock record form that owns this page; it supplies the record id, the stock code text,
    ''' updateMade and the structure page.
    ''' </summary>
    Public frmStock As frmStockRecordsNew
    ''' <summary>
    ''' Record id from the previous updatePage call; reloading the same record keeps the user's grid
    ''' filter, and switching records clears it.
    ''' </summary>
    Public currStockID As Integer = 0

    ''' <summary>
    ''' Rebuilds both grids and the remove button state. The item query filters on
    ''' frmStock.recordID, and recID is used only to decide whether the filter is reset. Column 0
    ''' (SYSID) stays editable, the later query columns are made read-only, and the appended Check
    ''' column stays writable so rows can be ticked for removal.
    ''' </summary>
    Public Sub updatePage(ByVal recID As Integer)


        txtRouteHeader.Text = "ROUTING ORDER FOR ITEM " & frmStock.txtStockCode.Text

        If Not (recID = currStockID) Then
            grdViewRouting.ActiveFilterString = ""
        End If

        currStockID = recID

        '*********************************************
        '  GO  ROUTING
        '*********************************************

        Dim x As Integer = 0
        Dim myrouteCol As System.Data.DataColumn
        myrouteCol = New DataColumn()
        myrouteCol.ColumnName = "Check"
        myrouteCol.DataType = GetType(Boolean)
        myrouteCol.DefaultValue = False
        myrouteCol.ReadOnly = False

        Dim myCommandTextGR As String = "SELECT s3STOCKROUTING.SYSID, s3STOCKROUTING.sSTOCKID AS STOCKID, s3STOCKROUTING.sSTAGE AS STAGEID, s3ROUTESTAGES.rROUTECODE AS [CODE], "
        myCommandTextGR = myCommandTextGR & "s3ROUTESTAGES.rROUTEDESCRIPTION AS [ROUTING DESCRIPTION], s3STOCKROUTING.sTIME AS [DATE], s3ROUTESTAGES.rRouteCost AS [COST £], s3STOCKROUTING.SYSID AS ID "

        Dim strGRFilter As String = "FROM s3STOCKROUTING LEFT OUTER JOIN "

        strGRFilter = strGRFilter & "s3ROUTESTAGES ON s3STOCKROUTING.sSTAGE = s3ROUTESTAGES.SYSID "
        ' The stock id is concatenated straight into the SQL text, and the same pattern appears in
        ' every other query in this class.
        strGRFilter = strGRFilter & "WHERE s3STOCKROUTING.sSTOCKID = " & CStr(frmStock.recordID)

        myCommandTextGR = myCommandTextGR & strGRFilter & " ORDER BY [ORDER]"
        Dim myGRTable As New DataTable
        Dim myGRadapter As New OleDbDataAdapter(myCommandTextGR, myDad.myOleConnection)
        myGRadapter.Fill(myGRTable)
        ' The loop starts at 1, so the first column (SYSID) is left writable.
        For x = 1 To myGRTable.Columns.Count - 1
            myGRTable.Columns(x).ReadOnly = True
        Next

        myGRTable.Columns.Add(myrouteCol)

        grdRouting.DataSource = myGRTable
        grdViewRouting.Columns("Check").VisibleIndex = 0
        ' Hides SYSID, STOCKID and STAGEID, the first three query columns. ID still carries the
        ' row key that the remove and add paths read.
        For x = 0 To 2
            grdViewRouting.Columns(x).Visible = False
        Next

        Dim myDS As New DataSet
        Dim myCommanddText As String = ""
        myCommanddText = " SELECT  s3ROUTESTAGES.SYSID, s3ROUTESTAGES.rROUTECODE AS 'Code', s3ROUTESTAGES.rROUTEDESCRIPTION AS 'Description', "
        myCommanddText &= " s3ROUTESTAGES.rRouteCost AS 'Cost', agMACHINEGROUPS.sGROUPNAME AS 'Group' , s3ROUTESTAGES.rGROUPID "
        myCommanddText &= " FROM s3ROUTESTAGES INNER JOIN "
        myCommanddText &= " agMACHINEGROUPS ON s3ROUTESTAGES.rGROUPID = agMACHINEGROUPS.sSYSMACHINEGROUPS "
        myCommanddText &= " ORDER BY 'Group', 'Description' "

        Try
            Dim myDA_ANA2 As New OleDbDataAdapter(myCommanddText, myDad.myOleConnection)
            Dim myDT_ANA2 As New DataTable("TBLroutes")
            myDA_ANA2.Fill(myDT_ANA2)

            Dim myCommanddText2 As String = ""
            ' Each route type row carries RouteSys, which links it to its route stage's SYSID
            ' through the relation added below.
            myCommanddText2 &= " SELECT agROUTETYPES.sysRoutetypes, agROUTETYPETYPES.routename as 'Name' ,  agROUTETYPETYPES.GROUPID, agROUTETYPES.TypeTypeSys, agROUTETYPES.RouteSys, "
            myCommanddText2 &= " agROUTETYPETYPES.Xdimension as 'X', agROUTETYPETYPES.Ydimension as 'Y', agROUTETYPETYPES.Zdimension as 'Z'"
            myCommanddText2 &= " FROM agROUTETYPES INNER JOIN "
            myCommanddText2 &= " agROUTETYPETYPES ON agROUTETYPES.TypeTypeSys = agROUTETYPETYPES.SYSROUTETYPETYPES "

            Dim myDA_ANA3 As New OleDbDataAdapter(myCommanddText2, myDad.myOleConnection)
            Dim myDT_ANA3 As New DataTable("TBLtypes")
            myDA_ANA3.Fill(myDT_ANA3)
            For x = 0 To myDT_ANA3.Columns.Count - 1
                myDT_ANA3.Columns(x).ReadOnly = True
            Next
            myDS.Tables.Add(myDT_ANA2)
            myDS.Tables.Add(myDT_ANA3)

            ' The relation is created without constraints, so a type whose route stage has no
            ' machine group (dropped by the inner join) does not stop the catalogue grid binding.
            myDS.Relations.Add(New DataRelation("grouping", myDS.Tables("TBLroutes").Columns("SYSID"), myDS.Tables("TBLtypes").Columns("RouteSys"), False))

            ' Binding the stage table of a DataSet with a relation lets the grid show each stage's
            ' route types as detail rows.
            Me.grdRouting2.DataSource = myDT_ANA2

            Me.grdViewRouting2.Columns("SYSID").Visible = False
            Me.grdViewRouting2.Columns("rGROUPID").Visible = False
        Catch ex As Exception
            cMsgBoxOK("OK", "Error loading route stages.", "Error", True, True)
        End Try

        ' The filter is lifted so the count covers every routing row, not just the visible ones,
        ' and is then put back unchanged.
        Dim myActiveFilter As String = grdViewRouting.ActiveFilterString
        grdViewRouting.ActiveFilterString = ""
        If grdViewRouting.RowCount = 0 Then
            btRouteRemItemRoute.Enabled = False
        Else
            btRouteRemItemRoute.Enabled = True
        End If
        grdViewRouting.ActiveFilterString = myActiveFilter


    End Sub

    ''' <summary>
    ''' Swaps the focused routing row with the one above it by exchanging their [ORDER] values. For
    ''' example, with row 3 focused, its stage gets ORDER 2 and the stage above gets ORDER 3. Rows
    ''' are matched by stock and stage, so this relies on a stage appearing once per item, which the
    ''' add path enforces through checkRoute.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRouteUp.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then Exit Sub
        If grdViewRouting.RowCount > 1 Then
            Dim mySQLCommand As String = ""
            Dim currFocused As Integer = grdViewRouting.FocusedRowHandle
            Dim newFocussed As Integer = grdViewRouting.FocusedRowHandle - 1
            ' Row 0 is already first, and negative handles (no focus or non-data rows) are also
            ' excluded.
            If currFocused > 0 Then
                Dim myCurrentDataRow As DataRow = grdViewRouting.GetDataRow(currFocused)
                Dim myOtherDataRow As DataRow = grdViewRouting.GetDataRow(grdViewRouting.FocusedRowHandle - 1)

                mySQLCommand = "UPDATE S3STOCKROUTING SET [ORDER] = " & CStr(newFocussed) & " WHERE SSTOCKID = " & CStr(frmStock.recordID) & " AND SSTAGE = " & myCurrentDataRow("STAGEID") & ";"
                mySQLCommand &= "UPDATE S3STOCKROUTING SET [ORDER] = " & CStr(currFocused) & " WHERE SSTOCKID = " & CStr(frmStock.recordID) & " AND SSTAGE = " & myOtherDataRow("STAGEID") & ";"
                Dim myCommand As New OleDbCommand(mySQLCommand, myDad.myOleConnection)
                Try
                    ' Both updates go in one command text, so they are sent to the server
                    ' together.
                    myCommand.ExecuteScalar()
                    reOrderRouteGrid(frmStock.recordID)
                    ' After the reload, focus follows the moved row to its new position.
                    grdViewRouting.FocusedRowHandle = newFocussed
                    frmStock.updateMade()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error changing order", "Error", True, True)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnUp_Click. The focused row takes the next position and the row below takes the
    ''' current one.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRouteDown.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then Exit Sub
        If grdViewRouting.RowCount > 1 Then
            Dim mySQLCommand As String = ""
            Dim currFocused As Integer = grdViewRouting.FocusedRowHandle
            Dim newFocussed As Integer = grdViewRouting.FocusedRowHandle + 1
            ' With 4 rows and row 3 focused, newFocussed is 4, which is not below RowCount, so the
            ' last row stays where it is.
            If currFocused >= 0 And newFocussed < grdViewRouting.RowCount Then
                Dim myCurrentDataRow As DataRow = grdViewRouting.GetDataRow(grdViewRouting.FocusedRowHandle)
                Dim myOtherDataRow As DataRow = grdViewRouting.GetDataRow(newFocussed)

                mySQLCommand = "UPDATE S3STOCKROUTING SET [ORDER] = " & CStr(newFocussed) & " WHERE SSTOCKID = " & CStr(frmStock.recordID) & " AND SSTAGE = " & myCurrentDataRow("STAGEID") & ";"
                mySQLCommand &= "UPDATE S3STOCKROUTING SET [ORDER] = " & CStr(currFocused) & " WHERE SSTOCKID = " & CStr(frmStock.recordID) & " AND SSTAGE = " & myOtherDataRow("STAGEID") & ";"
                Dim myCommand As New OleDbCommand(mySQLCommand, myDad.myOleConnection)
                Try
                    myCommand.ExecuteScalar()
                    reOrderRouteGrid(frmStock.recordID)
                    grdViewRouting.FocusedRowHandle = newFocussed
                    frmStock.updateMade()
                Catch ex As Exception
                    cMsgBoxOK("OK", "Error changing order", "Error", True, True)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes every ticked routing row, together with any structure rows linked to that stage
    ''' through the route types. It then reloads the page and renumbers the remaining rows from 0.
    ''' </summary>
    Private Sub btRouteRemItemRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRouteRemItemRoute.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            Dim myCOmmand As New OleDbCommand
            Dim currRow As Integer = 0
            Dim sortOrderSQL As String = ""
            Dim mySQLCommand As String = ""

            myCOmmand.Connection = myDad.myOleConnection
            ' With this filter active, RowCount and row positions refer only to ticked rows, so
            ' the loops below visit exactly the ticked ones.
            grdViewRouting.ActiveFilterString = "Check = 'True'"
            If grdViewRouting.RowCount = 0 Then
                cMsgBoxOK("OK", "You haven't ticked a route to remove.", "Error", True, True)
                grdViewRouting.ActiveFilterString = ""
                Exit Sub
            End If
            If grdViewRouting.RowCount > 0 Then
                Dim mymessage As String = "Please confirm that you wish to remove checked route(s) for the item " & frmStock.txtStockCode.Text & "?"
                mymessage = mymessage & Environment.NewLine & "Please note that if the stock item has any particular routing setup on the structure page then it shall be deleted if that route is removed from the item's routing."
                If cMsgBoxBig("Confirm", "Cancel", mymessage, "Confirm Removal of Route") = vbOK Then


                    mySQLCommand = ""
                    For currRow = 0 To grdViewRouting.RowCount - 1
                        Dim myCurrentDataRow As DataRow = grdViewRouting.GetDataRow(currRow)

                        ' The structure delete comes first for each row because its subquery finds
                        ' the stage through this same s3STOCKROUTING row. Once that row is
                        ' deleted, the subquery would match nothing.
                        mySQLCommand &= " DELETE FROM agSTOCKSTRUCTURE WHERE sysStockStructure IN "
                        mySQLCommand &= " (SELECT agSTOCKSTRUCTURE.sysStockStructure"
                        mySQLCommand &= " FROM agSTOCKSTRUCTURE INNER JOIN"
                        mySQLCommand &= " agROUTETYPETYPES ON agSTOCKSTRUCTURE.RouteCode = agROUTETYPETYPES.SYSROUTETYPETYPES INNER JOIN"
                        mySQLCommand &= " agROUTETYPES ON agROUTETYPETYPES.SYSROUTETYPETYPES = agROUTETYPES.TypeTypeSys INNER JOIN"
                        mySQLCommand &= " s3STOCKROUTING ON agROUTETYPES.RouteSys = s3STOCKROUTING.sSTAGE WHERE S3STOCKROUTING.SYSID = " & myCurrentDataRow("ID") & ");"
                        mySQLCommand &= "DELETE FROM S3STOCKROUTING WHERE SYSID = " & myCurrentDataRow("ID") & ";"
                    Next
                    Try
                        myCOmmand.CommandText = mySQLCommand
                        ' All deletes for all ticked rows are sent as a single batch.
                        myCOmmand.ExecuteScalar()

                        updatePage(frmStock.recordID)
                        frmStock.updateMade()
                        frmStock.frmStructure.updatePage(frmStock.recordID, True)

                        ' set new order
                        grdViewRouting.ActiveFilterString = ""
                        If grdViewRouting.RowCount > 0 Then

                            For currRow = 0 To grdViewRouting.RowCount - 1
                                Dim myCurrentDataRow As DataRow = grdViewRouting.GetDataRow(currRow)

                                sortOrderSQL = sortOrderSQL & "UPDATE S3STOCKROUTING SET [ORDER] = " & CStr(currRow) & " WHERE SSTOCKID = " & myCurrentDataRow("STOCKID") & " AND SSTAGE = " & myCurrentDataRow("STAGEID") & ";"

                            Next

                            Try
                                myCOmmand.CommandText = sortOrderSQL
                                myCOmmand.ExecuteScalar()

                                frmStock.updateMade()
                            Catch ex As Exception
                                cMsgBoxOK("OK", "Error reordering routes.", "Error", True, True)
                            End Try
                        End If


                    Catch ex As Exception
                        cMsgBoxOK("OK", "Error removing route(s).", "Error", True, True)
                    End Try

                    grdViewRouting.ActiveFilterString = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads only the item's routing grid for stockID and is used after a move. Unlike
    ''' updatePage, it leaves the header, the filter, the catalogue and the remove button alone.
    ''' </summary>
    Sub reOrderRouteGrid(ByVal stockID As Integer)
        '*********************************************
        '  GO  ROUTING
        '*********************************************

        Dim x As Integer = 0
        Dim myrouteCol As System.Data.DataColumn
        myrouteCol = New DataColumn()
        myrouteCol.ColumnName = "Check"
        myrouteCol.DataType = GetType(Boolean)
        myrouteCol.DefaultValue = False
        myrouteCol.ReadOnly = False

        ' This query has no leading SYSID column, so the column indexes shift down by one compared
        ' with updatePage.
        Dim myCommandTextGR As String = "SELECT s3STOCKROUTING.sSTOCKID AS STOCKID, s3STOCKROUTING.sSTAGE AS STAGEID, s3ROUTESTAGES.rROUTECODE AS [CODE], "
        myCommandTextGR = myCommandTextGR & "s3ROUTESTAGES.rROUTEDESCRIPTION AS [ROUTING DESCRIPTION], s3STOCKROUTING.sTIME AS [DATE], s3ROUTESTAGES.rRouteCost AS [COST £], s3STOCKROUTING.SYSID AS ID "

        Dim strGRFilter As String = "FROM s3STOCKROUTING LEFT OUTER JOIN "

        strGRFilter = strGRFilter & "s3ROUTESTAGES ON s3STOCKROUTING.sSTAGE = s3ROUTESTAGES.SYSID "
        strGRFilter = strGRFilter & "WHERE s3STOCKROUTING.sSTOCKID = " & CStr(stockID)

        Dim myGRTable As New DataTable
        Dim myGRadapter As New OleDbDataAdapter(myCommandTextGR & strGRFilter & " ORDER BY [ORDER]", myDad.myOleConnection)
        myGRadapter.Fill(myGRTable)
        For x = 1 To myGRTable.Columns.Count - 1
            myGRTable.Columns(x).ReadOnly = True
        Next

        myGRTable.Columns.Add(myrouteCol)

        grdRouting.DataSource = myGRTable
        grdViewRouting.Columns("Check").VisibleIndex = 0
        ' Only two columns are hidden here (STOCKID and STAGEID), because of the shorter column
        ' list.
        For x = 0 To 1
            grdViewRouting.Columns(x).Visible = False
        Next


    End Sub

    ''' <summary>
    ''' Returns True when the focused catalogue stage is already on the current item's routing. A
    ''' catalogue row must be focused, which btnAddItemRoute_Click checks before calling.
    ''' </summary>
    Public Function checkRoute() As Boolean
        Dim myCommand As New OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        Dim selectedRow As DataRow = grdViewRouting2.GetDataRow(grdViewRouting2.FocusedRowHandle)
        myCommand.CommandText = "SELECT COUNT(SSTOCKID) FROM s3STOCKROUTING WHERE SSTOCKID = " & CStr(frmStock.recordID) & " AND SSTAGE = " & selectedRow("SYSID") & ";"
        If FixNull(myCommand.ExecuteScalar) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnAddItemRoute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRouteAddItemRoute.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = False Then Exit Sub
        If grdViewRouting2.GetDataRow(grdViewRouting2.FocusedRowHandle) Is Nothing Then Exit Sub
        ' A stage already on the routing is silently ignored, so each stage appears at most once
        ' per item.
        If checkRoute() Then

        Else
            Dim myCommand As New OleDbCommand
            Dim currRow As Integer = 0
            Dim sortOrderSQL As String = ""
            Dim stockRoutingID As Integer = 0

            myCommand.Connection = myDad.myOleConnection
            Dim selectedRow As DataRow = grdViewRouting2.GetDataRow(grdViewRouting2.FocusedRowHandle)

            ' COALESCE(MAX([ORDER]),-1)+1 appends after the current last position. An item with no
            ' routes gets 0, and one with orders 0 to 2 gets 3. An aggregate with no GROUP BY
            ' yields one row even when no rows match, so the insert still happens for an empty
            ' routing. The time is written to the minute.
            myCommand.CommandText = "INSERT INTO s3STOCKROUTING (sSTOCKID,sSTAGE,sTIME,SYSID,[ORDER]) SELECT " & CStr(frmStock.recordID) & ",'" & selectedRow("SYSID") & "','" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & GetNewSeed(myDad).ToString & ",COALESCE(MAX([ORDER]),-1)+1 FROM s3STOCKROUTING WHERE sSTOCKID = " & CStr(frmStock.recordID)
            Try
                myCommand.ExecuteScalar()

                ' The reload must finish before renumbering, because the loop below reads
                ' positions from the refreshed grid.
                updatePage(frmStock.recordID)

                frmStock.updateMade()

                ' Positions are written by SYSID from the reloaded grid order; the new row was
                ' inserted with an ORDER after the existing ones, so it comes last.
                For currRow = 0 To grdViewRouting.RowCount - 1
                    Dim myCurrentDataRow As DataRow = grdViewRouting.GetDataRow(currRow)
                    stockRoutingID = myCurrentDataRow("ID")
                    sortOrderSQL = sortOrderSQL & "UPDATE S3STOCKROUTING SET [ORDER] = " & CStr(currRow) & " WHERE SSTOCKID = " & CStr(frmStock.recordID) & " AND SYSID = " & CStr(stockRoutingID) & ";"
                Next

                Try
                    myCommand.CommandText = sortOrderSQL
                    myCommand.ExecuteScalar()

                    frmStock.updateMade()
                    ' The structure page is refreshed only after the reorder succeeds.
                    frmStock.frmStructure.updatePage(frmStock.recordID, True)

                Catch ex As Exception
                    cMsgBoxOK("OK", "Error reordering routes.", "Error", True, True)
                End Try

            Catch ex As Exception
                cMsgBoxOK("OK", "Error adding route.", "Error", True, True)
            End Try
        End If
    End Sub

    Private Sub frmStockRouting_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub spCRoutes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles spCRoutes.Resize

    End Sub

    Private Sub spCRouteOrder_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles spCRouteOrder.Resize

    End Sub

    ''' <summary>
    ''' Replaces copyTo's routing with a copy of copyFrom's. The target rows are deleted before
    ''' anything is read, so when both ids are equal the source is wiped and nothing is copied.
    ''' Source rows are read through an ADO recordset on myDad.myConnection, while the writes go
    ''' through the OLE DB connection.
    ''' </summary>
    Public Sub CopyRoute(ByVal copyFrom As Long, ByVal copyTo As Long)
        Dim mysqlCommand As String
        Dim myCommand As New OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        Dim rsADO As New ADODB.Recordset
        Dim mySQL As String = "DELETE from s3STOCKROUTING where sstockid=" & copyTo.ToString
        myCommand.CommandText = mySQL
        ' This delete sits outside the Try block, so a failure here propagates to the caller.
        myCommand.ExecuteScalar()

        mySQL = "SELECT * from s3STOCKROUTING where sSTOCKID=" & copyFrom.ToString
        rsADO.ActiveConnection = myDad.myConnection
        rsADO.Open(mySQL)
        ' Each insert runs on its own. If one fails, the loop stops, the rows already copied stay,
        ' and only the message is shown.
        Try
            If Not rsADO.EOF Then rsADO.MoveFirst()
            While (rsADO.EOF = False)
                Dim myCommand2 As New OleDbCommand
                ' Each copy gets a new SYSID; ORDER is copied, and the time keeps its seconds.
                mysqlCommand = "INSERT INTO s3STOCKROUTING (SYSID,sSTOCKID,sSTAGE,sTIME,[ORDER]) VALUES (" & GetNewSeed(myDad).ToString & "," & copyTo.ToString & "," & CType(rsADO.Fields("sSTAGE").Value, Object).ToString & ",'" & Format(rsADO.Fields("sTIME").Value, "MM/dd/yyyy HH:mm:ss") & "'," & If(IsDBNull(rsADO.Fields("ORDER").Value), "NULL", CType(rsADO.Fields("ORDER").Value, Object).ToString) & ")"
                myCommand2.Connection = myDad.myOleConnection
                myCommand2.CommandText = mysqlCommand
                myCommand2.ExecuteScalar()
                rsADO.MoveNext()
            End While
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error in route copy", "Error", True, False)
        End Try
        rsADO.Close()

    End Sub

    ''' <summary>
    ''' Writes the current grid position of each visible row as its [ORDER], keyed by SYSID. An
    ''' empty grid sends no command.
    ''' </summary>
    Public Sub saveChanges()
        Dim i As Integer
        Dim myMainCommand As String = ""
        Dim myCommand As New OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        For i = 0 To grdViewRouting.RowCount - 1
            Dim myDataRow As DataRow = grdViewRouting.GetDataRow(i)
            ' Here ORDER starts at 0, as in the move, add and remove paths.
            myMainCommand &= "UPDATE S3STOCKROUTING SET [ORDER] = " & CStr(i) & " WHERE SYSID = " & myDataRow("ID") & ";"
        Next
        If myMainCommand <> "" Then
            myCommand.CommandText = myMainCommand
            Try
                myCommand.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("OK", "Error saving route order.", "Error", True, True)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Hover handler that opens help for the control under the mouse. The late-bound Text read
    ''' falls back to "Help" when the control has no usable text or its text is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myControlText As String
        Try
            myControlText = sender.text
        Catch ex As Exception
            myControlText = "Help"
        End Try
        If myControlText = "" Then myControlText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myControlText, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, wiring the hover help to every nested control and to
    ''' each container itself.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctMe As Control
        For Each ctMe In ParentCont.Controls
            If ctMe.Controls.Count > 0 Then
                Call ItterateControls(ctMe)
            End If
            Try
                AddHandler ctMe.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next ctMe
    End Sub

    ''' <summary>
    ''' Runs once on load. Running the walk again would attach a second handler to each control.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' The detail view's columns follow the route type query: sysRoutetypes, Name, GROUPID,
    ''' TypeTypeSys, RouteSys, X, Y, Z. Hiding indexes 0, 2, 3 and 4 leaves Name and the three
    ''' dimensions visible. Index 0 in GetDetailView is the only relation, "grouping".
    ''' </summary>
    Private Sub grdViewRouting2_MasterRowExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) Handles grdViewRouting2.MasterRowExpanded
        Dim myView As GridView = sender.GetDetailView(e.RowHandle, 0)
        myView.Columns(0).Visible = False
        myView.Columns(2).Visible = False
        myView.Columns(3).Visible = False
        myView.Columns(4).Visible = False
    End Sub

    Private Sub grdViewRouting2_MasterRowExpanding(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.MasterRowCanExpandEventArgs) Handles grdViewRouting2.MasterRowExpanding

    End Sub
End Class
