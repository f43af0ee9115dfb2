' Edits the bill of materials of one stock record, held in s3BILLOFMATERIALS as lines that link a
' parent (bSTOCKID) to a child stock (bCHILD) with quantity, handing, order, side number, offsets
' and angle. The owning stock form calls updatePage, which binds the shared command to the parent
' form's OLE DB connection and reloads the tree and grid through getBOM. After that, the button
' handlers add, copy, remove, reorder, edit and flag lines as swappable, each by building SQL
' text, running it and reloading. A stock with no real components keeps a self line (bCHILD equal
' to bSTOCKID); adding components deletes it and removing the last line puts it back. Tree edits
' to side, offsets and angle are checked by checkSides and written by saveChanges, while ImportBom
' creates missing parts from a recordset and links them with ADDBOM.
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList
Imports System.Data.OleDb

Public Class frmStockBOM

#Region "Variables"

    ''' <summary>
    ''' Parent form that supplies both connections (myOleConnection for OLE DB commands,
    ''' myConnection for ADODB recordsets), the current UserId and openStockModule; most s3GBCode
    ''' helpers here take it as an argument.
    ''' </summary>
    Public myDad As frmBellerophon     ' to run s3GBCode
    ''' <summary>
    ''' Owning stock form; its recordID is the parent stock ID that almost every insert, update and
    ''' delete here is scoped to, and its updateMade, upDateTab and updatePrompt methods are told
    ''' when the BOM changes.
    ''' </summary>
    Public frmStock As frmStockRecordsNew
    ''' <summary>
    ''' Stock ID last passed to updatePage; used when looking up stored side numbers, by btnUpdate's
    ''' reload and by saveChanges' refresh, while most other writes use frmStock.recordID instead.
    ''' </summary>
    Public currStockID As Integer = 0

    ''' <summary>
    ''' Shared command that gets its connection only in updatePage, so HasBOM, alreadyInBOM,
    ''' isComponent, addBOMS, removeItems, the add handlers, the code lookup and the
    ''' set-all-swappable handler all need updatePage to have run first. Several methods declare a
    ''' local myCMD that hides this one.
    ''' </summary>
    Dim myCMD As New System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Stock ID of the replacement item picked by btnSetSwappable, read by both swappable handlers;
    ''' it is 0 when no code has been resolved yet.
    ''' </summary>
    Dim itemToSwap As Integer
    ''' <summary>
    ''' SYSID of the BOM line whose swappable flag is being written.
    ''' </summary>
    Dim BOMItemToSwap As Integer

    ''' <summary>
    ''' Holds whether the last single-line swappable update turned the flag on;
    ''' btnSetBOMItemSwappable flips it from the row's current Swappable value, and the set-all
    ''' handler forces it to True.
    ''' </summary>
    Dim bSetSwap As Boolean = True

    ''' <summary>
    ''' While True, treeBom_CellValueChanged does nothing, so reloading the tree or putting back an
    ''' old cell value does not raise the save prompt or re-run the side check.
    ''' </summary>
    Dim bLoading As Boolean = False

#End Region

#Region "Update Page"

    ''' <summary>
    ''' Entry point used by the owning form to show a stock's BOM; it clears the entry boxes and
    ''' then rebuilds the tree and grid under the bLoading guard.
    ''' </summary>
    Public Sub updatePage(ByVal recID As Integer)
        bLoading = True
        ' Assigned on every call because the shared command has no connection until here.
        myCMD.Connection = myDad.myOleConnection
        currStockID = recID
        txtCode.Text = ""
        txtQty.Text = ""
        cbHanding.Text = ""

        getBOM(recID)
        bLoading = False
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the whole table from scratch: every row in S3STOCKDESCRIPTION gets one self line
    ''' with quantity 1, handing 377 and order 1, which is the same form removeItems and ImportBom
    ''' use for a part with no components.
    ''' </summary>
    Public Sub addBOMS()

        Dim sSQL As String = ""
        ' TRUNCATE empties the table for every stock, not just the current one, so all existing
        ' components are lost before the self lines are written.
        sSQL = "TRUNCATE TABLE S3BILLOFMATERIALS"
        myCMD.CommandText = sSQL
        ' ExecuteScalar is used here, as across this class, to run statements whose return value
        ' is ignored.
        myCMD.ExecuteScalar()


        ' Rows are read through ADODB on myConnection while the inserts go through the OLE DB
        ' command on myOleConnection.
        Dim rSTOCK As New ADODB.Recordset
        rSTOCK.ActiveConnection = myDad.myConnection
        rSTOCK.Open("SELECT * FROM S3STOCKDESCRIPTION")
        If Not rSTOCK.EOF Then
            rSTOCK.MoveFirst()
            Do While Not rSTOCK.EOF
                sSQL = "INSERT INTO s3BILLOFMATERIALS(SYSID,bCHILD,bSTOCKID,bQTY,bHANDING,bCHILDORDER) VALUES "
                sSQL = sSQL & "(" & s3GBCode.GetNewSeed(myDad).ToString()
                sSQL = sSQL & "," & rSTOCK.Fields("SSTOCKID").Value & "," & rSTOCK.Fields("SSTOCKID").Value & ",1,377,1)"
                myCMD.CommandText = sSQL
                ' A failed insert for one stock is swallowed so the loop carries on with the next
                ' stock.
                Try
                    myCMD.ExecuteScalar()
                Catch exc As Exception
                End Try
                rSTOCK.MoveNext()
            Loop
        End If
        rSTOCK.Close()
    End Sub

#Region "Handing"

    ''' <summary>
    ''' Fills the handing combo with HCODE values sorted by description; the handlers turn the
    ''' chosen text back into a SYSID with GetID on HCODE, so text typed in that matches no code
    ''' gives a handing ID that fails the checks.
    ''' </summary>
    Public Sub popHanding()
        Dim rHAND As ADODB.Recordset
        cbHanding.Properties.Items.Clear()
        Dim sSQL As String = "SELECT HCODE FROM S3ORDERHANDING ORDER BY hDescription"
        rHAND = New ADODB.Recordset
        rHAND.ActiveConnection = myDad.myConnection
        rHAND.Open(sSQL)
        If Not rHAND.EOF Then
            rHAND.MoveFirst()
            Do While Not rHAND.EOF

                cbHanding.Properties.Items.Add(rHAND.Fields("HCODE").Value)

                rHAND.MoveNext()
            Loop
        End If
        rHAND.Close()
    End Sub

#End Region

#Region "Get BOM"

    ''' <summary>
    ''' Returns the lines under one parent, joined to s3STOCKDESCRIPTION for code and short
    ''' description. The LEFT join to handing keeps a line whose bHANDING matches nothing, with a
    ''' null Handing. Null side number, offsets and angle come back as 0. Line SYSID comes out
    ''' twice, as BOMID and as SYSID, and getBOM reads the named columns.
    ''' </summary>
    Public Function getBOMComponents(ByVal STOCKID As Long, ByRef myMain As frmBellerophon) As System.Data.DataTable
        Dim sSQL As String
        Dim dtTable As New DataTable
        Dim oleDap As OleDbDataAdapter

        ' The bracketed aliases (Stock Code, Description, Quantity, Handing, ChildID) are the
        ' names getBOM and appendChildNodes read, so renaming one here breaks the tree build.
        sSQL = "SELECT b.SYSID as BOMID, s3STOCKDESCRIPTION.sOURCODE as [Stock Code], s3STOCKDESCRIPTION.sShortDesc as [Description], b.bQTY as [Quantity], h.hCODE as [Handing], b.bchild as [ChildID], b.bCHILDORDER, "
        sSQL &= " b.SYSID, s3STOCKDESCRIPTION.sSTOCKID, isNull(b.SideNumber,0) as SideNumber, isNull(b.OffSetX,0) as OffSetX, isNull(b.OffSetY,0) as OffSetY, isNull(b.OffSetZ,0) as OffSetZ, isNull(b.angle,0) as Angle FROM         s3BILLOFMATERIALS AS b INNER JOIN"
        sSQL &= " s3STOCKDESCRIPTION ON b.bCHILD = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
        sSQL &= " s3ORDERHANDING AS h ON h.SYSID = b.bHANDING"
        sSQL &= " WHERE     (b.bSTOCKID = " & STOCKID & ")"
        ' Lines sort by bCHILDORDER and then by SYSID, so lines that share an order value still
        ' come out in a stable order.
        sSQL &= " ORDER BY b.bCHILDORDER, b.SYSID"

        oleDap = New OleDbDataAdapter(sSQL, myMain.myOleConnection)
        oleDap.Fill(dtTable)
        ' When the parent has a single line, usually just its self line, SideNumber is marked
        ' read-only on the returned table; getBOM hides the same column in the tree when only one
        ' node is shown.
        If dtTable.Rows.Count = 1 Then
            dtTable.Columns("SideNumber").ReadOnly = True
        End If

        Return dtTable

    End Function

    ''' <summary>
    ''' Clears and refills the tree from getBOMComponents, nesting the lines of any sub-assembly
    ''' beneath it, then rebinds the grid to s3GBCode.GetMyPartsDT for the same stock. rHandle, 0
    ''' unless given, is the grid row refocused at the end so callers can keep the user's place.
    ''' </summary>
    Public Sub getBOM(ByVal sStockID As Integer, Optional ByVal rHandle As Integer = 0)
        treeBom.ClearNodes()


        Dim i As Integer
        Dim dtBOM As DataTable = getBOMComponents(sStockID, myDad)
        Dim iCount As Integer = dtBOM.Rows.Count - 1
        For i = 0 To iCount
            Dim drRow As DataRow

            drRow = dtBOM.Rows(i)
            ' The twelve values are handed over by position, so their order must match the tree's
            ' column order: code, description, quantity, handing, side, X, Y, Z, ChildID,
            ' sSTOCKID, SYSID, Angle. checkSides and saveChanges read them back by column name.
            Dim row() As Object = New Object() {drRow.Item("Stock Code"), drRow.Item("Description"), drRow.Item("Quantity"), _
                                drRow.Item("Handing"), drRow.Item("SideNumber"), drRow.Item("OffSetX"), drRow.Item("OffSetY"), drRow.Item("OffSetZ"), drRow.Item("ChildID"), _
                                drRow.Item("sSTOCKID"), drRow.Item("SYSID"), drRow.Item("Angle")}
            ' A parent of -1 makes the node a root node.
            Dim node As DevExpress.XtraTreeList.Nodes.TreeListNode = treeBom.AppendNode(row, -1)
            ' SYSID stays in the tree, hidden, because saveChanges uses it to address each line's
            ' update.
            treeBom.Columns("SYSID").Visible = False
            node.Tag = drRow.Item("Stock Code")
            ' HasBOM by default leaves out the self line. A leaf part whose only line is A→A
            ' counts 0 and gets no children, while an assembly with lines B→X and B→Y counts 2 and
            ' its lines are appended under its node.
            If HasBOM(drRow.Item("ChildID")) > 0 Then
                appendChildNodes(drRow.Item("ChildID"), frmStock.recordID, node)
            End If
        Next

        ' The side column is shown only when there is more than one top-level line to place on
        ' sides.
        If treeBom.Nodes.Count = 1 Then
            treeBom.Columns("SideNumber").Visible = False
        Else
            treeBom.Columns("SideNumber").Visible = True
        End If

        grdBOM2.DataSource = s3GBCode.GetMyPartsDT(sStockID, myDad)
        ' Grid columns are set up only when rows exist; Check is moved to the first position for
        ' ticking, and the ID columns are hidden.
        If grdViewBOM2.RowCount > 0 Then
            grdViewBOM2.Columns("Check").VisibleIndex = 0
            grdViewBOM2.Columns("SYSID").Visible = False
            grdViewBOM2.Columns("BOMID").Visible = False
            grdViewBOM2.Columns("bSWAPSTOCKID").Visible = False
        End If

        grdViewBOM2.FocusedRowHandle = rHandle

    End Sub

    ''' <summary>
    ''' Counts a parent's lines in one of three ways. By default it counts lines that are not the
    ''' self line. With incSelf it counts every line. With justSelf it counts only the self line,
    ''' which gives 1 when it is present. FixNullInt turns the scalar into an Integer for callers
    ''' that compare it with 0 or 1.
    ''' </summary>
    Private Function HasBOM(ByVal STOCKID As String, Optional ByVal incSelf As Boolean = False, Optional ByVal justSelf As Boolean = False) As Integer
        If justSelf = False Then
            If incSelf = True Then
                myCMD.CommandText = "SELECT count(SYSID) from s3BILLOFMATERIALS WHERE bSTOCKID=" & STOCKID
            Else
                myCMD.CommandText = "SELECT count(SYSID) from s3BILLOFMATERIALS WHERE bSTOCKID=" & STOCKID & " AND BCHILD <> " & STOCKID
            End If
        Else
            myCMD.CommandText = "SELECT count(SYSID) from s3BILLOFMATERIALS WHERE bSTOCKID=" & STOCKID & " AND BCHILD = " & STOCKID
        End If
        Return s3GBCode.FixNullInt(myCMD.ExecuteScalar())
    End Function

    ''' <summary>
    ''' Recursive part of the tree build: it appends the child stock's own lines under parentNode
    ''' and goes deeper for each line that has components. These nodes carry only code, description,
    ''' quantity and handing, so their side, offset, ID and angle cells are empty. checkSides and
    ''' saveChanges walk only treeBom.Nodes, the top level.
    ''' </summary>
    Public Sub appendChildNodes(ByVal ChildID As Integer, ByVal StockID As Integer, ByVal parentNode As DevExpress.XtraTreeList.Nodes.TreeListNode)


        Dim i As Integer
        Dim dtBOM As DataTable = getBOMComponents(ChildID, myDad)
        Dim iCount As Integer = dtBOM.Rows.Count - 1
        For i = 0 To iCount
            Dim drRow As DataRow
            drRow = dtBOM.Rows(i)
            Dim row() As Object = New Object() {drRow.Item("Stock Code"), drRow.Item("Description"), drRow.Item("Quantity"), _
                                drRow.Item("Handing")}
            Dim node As DevExpress.XtraTreeList.Nodes.TreeListNode = treeBom.AppendNode(row, parentNode)
            node.Tag = drRow.Item("Stock Code")
            If HasBOM(drRow.Item("ChildID")) > 0 Then
                appendChildNodes(drRow.Item("ChildID"), frmStock.recordID, node)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Moves the focused grid line up by swapping its bCHILDORDER with the line above. The values
    ''' written are grid positions: with focus on row 3, the focused line gets order 2 and the
    ''' former row 2 gets order 3.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim rNextROW As System.Data.DataRow
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            Dim sSQL2 As String = ""
            Dim iTemp As Integer
            Dim iCurr As Integer = grdViewBOM2.FocusedRowHandle
            iTemp = grdViewBOM2.FocusedRowHandle - 1

            ' Row 0 has no line above it, and -1, meaning no focus, is also excluded.
            If iCurr > 0 Then
                Dim rNewROW As System.Data.DataRow

                rNewROW = grdViewBOM2.GetDataRow(iCurr)
                rNextROW = grdViewBOM2.GetDataRow(grdViewBOM2.FocusedRowHandle - 1)

                sSQL2 = "UPDATE s3BILLOFMATERIALS SET [BCHILDORDER] = " & iTemp & " WHERE BSTOCKID = "
                ' Both updates go in one batch separated by semicolons, and each is limited to the
                ' current record's lines as well as the line's SYSID.
                sSQL2 &= frmStock.recordID & " AND SYSID = " & rNewROW.Item("SYSID") & ";"

                sSQL2 &= "UPDATE s3BILLOFMATERIALS SET [BCHILDORDER] = " & iCurr & " WHERE BSTOCKID = "
                sSQL2 &= frmStock.recordID & " AND SYSID = " & rNextROW.Item("SYSID") & ";"

                Dim myCMD2 As New System.Data.OleDb.OleDbCommand(sSQL2, myDad.myOleConnection)
                Try
                    myCMD2.ExecuteScalar()
                    ' After the reload, focus is moved to the line's new position so that repeated
                    ' clicks keep moving the same line.
                    getBOM(frmStock.recordID)
                    grdViewBOM2.FocusedRowHandle = iTemp
                    frmStock.updateMade()
                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error changing order", "Error", True, True)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of btnUp_Click: it swaps the focused line with the one below. With 5 rows and focus
    ''' on row 4, iTemp is 5, which fails the bound, so nothing is written.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim rNextROW As System.Data.DataRow
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            Dim sSQL2 As String = ""
            Dim iTemp As Integer
            Dim iCurr As Integer = grdViewBOM2.FocusedRowHandle
            iTemp = grdViewBOM2.FocusedRowHandle + 1
            If iCurr >= 0 And iTemp < grdViewBOM2.RowCount Then

                Dim rNewROW As System.Data.DataRow

                rNewROW = grdViewBOM2.GetDataRow(grdViewBOM2.FocusedRowHandle)
                rNextROW = grdViewBOM2.GetDataRow(iTemp)

                sSQL2 = "UPDATE s3BILLOFMATERIALS SET [BCHILDORDER] = " & iTemp & " WHERE BSTOCKID = "
                sSQL2 &= frmStock.recordID & " AND SYSID = " & rNewROW.Item("SYSID") & ";"

                sSQL2 &= "UPDATE s3BILLOFMATERIALS SET [BCHILDORDER] = " & iCurr & " WHERE BSTOCKID = "
                sSQL2 &= frmStock.recordID & " AND SYSID = " & rNextROW.Item("SYSID") & ";"

                Dim myCMD2 As New System.Data.OleDb.OleDbCommand(sSQL2, myDad.myOleConnection)
                Try
                    myCMD2.ExecuteScalar()
                    getBOM(frmStock.recordID)
                    grdViewBOM2.FocusedRowHandle = iTemp
                    frmStock.updateMade()
                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error changing order", "Error", True, True)
                End Try
            End If
        End If
    End Sub


    Private Sub frmStockBOM_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the top splitter at 99 percent of the width and the arrow panel's splitter at half
        ' its height whenever the form is resized; the Double results are rounded into the Integer
        ' positions.
        spCTopHalf.SplitterPosition = spCTopHalf.DisplayRectangle.Width * 0.99
        spCArrows.SplitterPosition = spCArrows.DisplayRectangle.Height / 2
    End Sub

#End Region

#Region "Add Sub Assemblies by Code"

    ''' <summary>
    ''' Returns the SYSID of the line that already links stockID under the current record, or 0 when
    ''' FixNullInt gets a null because no such line exists.
    ''' </summary>
    Public Function alreadyInBOM(ByVal stockID As Integer) As Integer
        myCMD.CommandText = "SELECT SYSID FROM s3BILLOFMATERIALS WHERE BCHILD = " & stockID & " AND BSTOCKID = " & frmStock.recordID
        Return s3GBCode.FixNullInt(myCMD.ExecuteScalar())
    End Function

    ''' <summary>
    ''' True when the current record is a direct child of stockID. The add handlers use it to refuse
    ''' adding an assembly that already contains the record it would be added to. Only one level is
    ''' checked.
    ''' </summary>
    Public Function isComponent(ByVal stockID As Integer) As Boolean
        Dim iCount As Integer = 0
        Dim sSQL = "SELECT COUNT(SYSID) FROM s3BILLOFMATERIALS WHERE BCHILD = " & frmStock.recordID & " AND BSTOCKID = " & stockID
        myCMD.CommandText = sSQL
        iCount = s3GBCode.FixNullInt(myCMD.ExecuteScalar())

        If iCount = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Adds one component by code. The checks run in this order: the code is not an assembly that
    ''' contains this record, quantity is above 0 and handing resolves, the code is not the record
    ''' itself, and the code exists. The new line goes last: with 3 existing lines, self line
    ''' included, CondRecordCount gives 3 and bCHILDORDER is 4. Offsets start at 0 and the side
    ''' comes from txtSideNumber.
    ''' </summary>
    Private Sub btnAddCompByCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddCompByCode.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            Dim sSQL As String = ""
            Dim iHand As Integer = s3GBCode.GetID("SYSID", "S3ORDERHANDING", "HCODE = '" & Replace(cbHanding.Text, "'", "''") & "'", myDad)
            Dim iSTOCKID As Long = s3GBCode.GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE = '" & Replace(txtCode.Text, "'", "''") & "'", myDad)
            ' see if the sub assembly is already in the bill of materials
            Dim existID As Integer
            existID = alreadyInBOM(iSTOCKID)

            ' check if the component is not in the BOM already
            If isComponent(iSTOCKID) = False Then
                ' Val reads the leading number, so "2x" gives 2 and an empty box gives 0, which
                ' fails the check.
                If Val(txtQty.Text) > 0 And iHand > 0 Then

                    If iSTOCKID <> frmStock.recordID Then         ' check it isn't trying to add itself
                        If iSTOCKID > 0 Then
                            Try
                                'Insert...
                                sSQL = "INSERT INTO s3BILLOFMATERIALS(SYSID,bCHILD,bSTOCKID,bQTY,bHANDING,bCHILDORDER, SIDENUMBER, OFFSETX, OFFSETY, OFFSETZ) VALUES "
                                ' Str puts a leading space before non-negative numbers, which SQL
                                ' ignores.
                                sSQL = sSQL & "(" & s3GBCode.GetNewSeed(myDad).ToString() & "," & iSTOCKID.ToString & "," & frmStock.recordID.ToString & "," & Str(Val(txtQty.Text)) & ", " & iHand & ", " & Str(s3GBCode.CondRecordCount(myDad, "s3BILLOFMATERIALS", "bSTOCKID=" & frmStock.recordID.ToString) + 1)
                                sSQL &= "," & s3GBCode.FixNullInt(txtSideNumber.Text) & ", 0,0,0)"
                                myCMD.CommandText = sSQL
                                myCMD.ExecuteScalar()

                                ' If have sub assembiles then remove the stock it is being inseted to from the bill of materails table
                                If HasBOM(frmStock.recordID) > 0 Then
                                    ' The new line is never the record itself, so the count above
                                    ' is at least one here, and any self line is removed once a
                                    ' real component exists.
                                    sSQL = "DELETE FROM s3BILLOFMATERIALS WHERE bSTOCKID = " & frmStock.recordID & " AND BCHILD = " & frmStock.recordID
                                    myCMD.CommandText = sSQL
                                    myCMD.ExecuteScalar()
                                End If
                                frmStock.updateMade()
                            Catch exc As Exception
                                s3GBCode.cMsgBoxOK("Ok", "Error Adding the New Component. Please Check all required information is correct.", "Error", False, False)
                            End Try

                            ' The reload runs after a failed insert as well, so the tree shows
                            ' whatever did reach the table.
                            getBOM(frmStock.recordID)
                            frmStock.upDateTab("structure", currStockID, True)
                        Else
                            s3GBCode.cMsgBoxOK("Ok", "A '" & txtCode.Text & "' was not Found.", "Not Found", False, False)
                        End If
                    Else
                        s3GBCode.cMsgBoxOK("Ok", "You cannot add itself as a part.", "BOM Error", False, False)
                    End If
                Else
                    s3GBCode.cMsgBoxOK("Ok", "Please check the QTY and handing for the Item.", "QTY/Handing Error", False, False)
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "That item consists of the item you are adding it to the BOM off so cannot be added.", "BOM Error", False, False)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Context-menu route to removeItems; the bar item is unchecked afterwards so it behaves like a
    ''' button and not a toggle.
    ''' </summary>
    Private Sub cCHRemTicked_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cCHRemTicked.ItemClick
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, "cCHRemTicked", myDad.UserId.ToString, False, False) Then
            removeItems()
            cCHRemTicked.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A right-click on the grid opens the popup menu at the cursor's screen position, but only
    ''' when there are rows and one is focused.
    ''' </summary>
    Private Sub grdBOM2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdBOM2.MouseClick
        If grdViewBOM2.RowCount > 0 And grdViewBOM2.FocusedRowHandle > -1 Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                Dim MousePoint As New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu1.ShowPopup(BarManager1, MousePoint)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies every line of the chosen stock's BOM into the current record, one level flattened,
    ''' instead of adding the stock itself. Each copy gets order count+1, worked out before the
    ''' batch runs: with 3 current lines, 2 copies both get 4 and are then ordered by SYSID. A leaf
    ''' source with only X→X gives a single X line here.
    ''' </summary>
    Private Sub btnAddSubAssem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddSubAssem.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            Dim iSTOCKID As Long = s3GBCode.GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE = '" & Replace(txtCode.Text, "'", "''") & "'", myDad)
            Dim iHand As Integer = s3GBCode.GetID("SYSID", "S3ORDERHANDING", "HCODE = '" & Replace(cbHanding.Text, "'", "''") & "'", myDad)

            Dim sSQL As String
            sSQL = ""

            Dim rBOM As ADODB.Recordset
            rBOM = New ADODB.Recordset
            rBOM.ActiveConnection = myDad.myConnection

            If isComponent(iSTOCKID) = False Then
                If iSTOCKID <> frmStock.recordID Then         ' check it isn't trying to add itself
                    If iSTOCKID > 0 Then
                        ' The same checks as adding by code apply, except quantity and handing,
                        ' because those are copied from each source line.
                        rBOM.Open("SELECT * FROM S3BILLOFMATERIALS WHERE BSTOCKID = " & iSTOCKID)
                        ' A source stock with no lines leaves everything unchanged and shows no
                        ' message.
                        If Not rBOM.EOF Then
                            rBOM.MoveFirst()
                            Do While Not rBOM.EOF
                                sSQL &= "INSERT INTO S3BILLOFMATERIALS(SYSID, BCHILD, bSTOCKID, BQTY, BHANDING, BCHILDORDER) VALUES (" & s3GBCode.GetNewSeed(myDad) & ", "
                                sSQL &= rBOM.Fields("BCHILD").Value & ", "
                                sSQL &= frmStock.recordID & ", "
                                sSQL &= rBOM.Fields("BQTY").Value & ", "
                                sSQL &= rBOM.Fields("BHANDING").Value & ", "
                                sSQL &= Str(s3GBCode.CondRecordCount(myDad, "s3BILLOFMATERIALS", "bSTOCKID=" & frmStock.recordID) + 1)
                                sSQL &= ");"
                                rBOM.MoveNext()
                            Loop

                            ' A justSelf count of 1 means the self line is still there; its delete
                            ' is appended to the same batch so it runs in one command with the
                            ' copies.
                            If HasBOM(frmStock.recordID, True, True) = 1 Then
                                sSQL = sSQL & " DELETE FROM S3BILLOFMATERIALS WHERE BSTOCKID = " & frmStock.recordID & " AND BCHILD = " & frmStock.recordID
                            End If
                            myCMD.CommandText = sSQL

                            Try
                                myCMD.ExecuteScalar()
                                getBOM(frmStock.recordID)
                                frmStock.upDateTab("structure", currStockID, True)
                            Catch exc As Exception
                                s3GBCode.cMsgBoxOK("OK", "There has been an error getting updating the BOM.", "Error", True, True)
                            End Try
                        End If ' rbom.eof
                        rBOM.Close()
                    Else
                        s3GBCode.cMsgBoxOK("OK", "Cannot find the product code you've entered, please add another code.", "Error", True, True)
                    End If
                End If      ' check itrying to add itself
            End If

        End If

    End Sub

    ''' <summary>
    ''' Deletes every ticked grid line from the current record in one statement. If no line of any
    ''' kind is left, it writes a new self line with quantity 1, order 1 and the handing held in the
    ''' record's S3STOCKSTRUCTURE row. The grid filter used to find ticked rows is cleared on every
    ''' path.
    ''' </summary>
    Public Sub removeItems()
        Dim sSQL As String = ""
        Dim iRno As Integer
        Dim iIds As String = ""
        Dim rowBOM As System.Data.DataRow

        ' filter the grid to show selected items only
        grdViewBOM2.ActiveFilterString = "Check = True"
        ' With the filter on, RowCount counts only the ticked rows.
        If grdViewBOM2.RowCount > 0 Then
            ' cMsgBox returns 1 when the first button, OK, is chosen.
            If s3GBCode.cMsgBox("OK", "Cancel", "Please confirm that you wish to remove the ticked items from the BOM.", "Confirm BOM Alteration", False, False) = 1 Then

                ' get selected id(s) from grid
                Dim iCount As Integer = grdViewBOM2.RowCount - 1
                ' Builds the IN list: ticked BOMIDs 10, 11 and 12 give "10, 11, 12", and a single
                ' ticked row gives just "10".
                For iRno = 0 To iCount

                    ' get the rowsdata row on each iteration
                    rowBOM = grdViewBOM2.GetDataRow(iRno)

                    ' add the sysid to a variable
                    If grdViewBOM2.RowCount = 1 Then
                        iIds = rowBOM("BOMID")
                    ElseIf iRno = grdViewBOM2.RowCount - 1 Then
                        iIds &= rowBOM("BOMID")
                    Else
                        iIds &= rowBOM("BOMID") & ", "
                    End If

                Next


                ' Restricting the delete to BSTOCKID stops IDs in the list from touching another
                ' stock's lines.
                sSQL = "DELETE FROM s3BILLOFMATERIALS WHERE BSTOCKID = " & frmStock.recordID & " AND SYSID IN (" & iIds & ")"

                'Carry out and trap err...
                Try
                    myCMD.CommandText = sSQL
                    myCMD.ExecuteScalar()

                    ' incSelf counts every line, the self line included, so below 1 means the
                    ' record has been left with no lines at all.
                    If HasBOM(frmStock.recordID, True) < 1 Then
                        Dim iBIN As Integer = s3GBCode.GetID("sHANDING", "S3STOCKSTRUCTURE", "SSTOCKID = " & frmStock.recordID, myDad)
                        sSQL = "INSERT INTO S3BILLOFMATERIALS(SYSID, BCHILD, bSTOCKID, BQTY, BHANDING, BCHILDORDER) VALUES (" & s3GBCode.GetNewSeed(myDad) & ", "
                        sSQL &= frmStock.recordID & ", " & frmStock.recordID & ", "
                        sSQL &= "1, " & iBIN & ", 1)"

                        myCMD.CommandText = sSQL
                        myCMD.ExecuteScalar()
                    End If

                    getBOM(frmStock.recordID)
                    frmStock.updateMade()
                    frmStock.upDateTab("structure", currStockID, True)
                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error removing item from BOM.", "BOM Error", False, False)
                End Try

                'remove the filter back so that we can see all the stock in the bom grid
            End If
            grdViewBOM2.ActiveFilterString = ""
        Else
            grdViewBOM2.ActiveFilterString = ""
            s3GBCode.cMsgBoxOK("Ok", "No items in the BOM have been selected for removal.", "Error", False, False)
        End If

    End Sub

    ''' <summary>
    ''' Ticks the Check cell on every visible row, then unchecks the bar item so it can be clicked
    ''' again.
    ''' </summary>
    Private Sub bCHTickAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bCHTickAll.ItemClick
        Dim iCount As Integer = 0
        Dim i As Integer
        For i = 0 To grdViewBOM2.RowCount - 1
            grdViewBOM2.GetDataRow(i).Item("Check") = True
        Next
        bCHTickAll.Checked = False
    End Sub

    ''' <summary>
    ''' Clears the Check cell on every visible row, then unchecks the bar item.
    ''' </summary>
    Private Sub bCHUnTickAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bCHUnTickAll.ItemClick
        Dim iCount As Integer = 0
        Dim i As Integer
        For i = 0 To grdViewBOM2.RowCount - 1
            grdViewBOM2.GetDataRow(i).Item("Check") = False
        Next
        bCHUnTickAll.Checked = False
    End Sub

#Region "Insert / Delete"

    ''' <summary>
    ''' Runs a single INSERT built from the table, field list and values text. On success it
    ''' notifies the stock form; on failure it shows the exception text in a dialog. The command is
    ''' disposed either way.
    ''' </summary>
    Private Sub InsertData(ByVal sTable As String, ByVal sFields As String, ByVal sData As String)
        Dim cmd As New System.Data.OleDb.OleDbCommand

        ' Encase it in try to cath errors...
        cmd.CommandText = "INSERT INTO " & sTable & " (" & sFields & ") VALUES (" & sData & ")"
        cmd.Connection = myDad.myOleConnection
        'Carry out and trap err...
        Try
            cmd.ExecuteScalar()
            frmStock.updateMade()
        Catch exc As System.Exception
            s3GBCode.cMsgBox("OK", "Cancel", exc.ToString(), "Problem in Insert x677534511", False, False)
        End Try

        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Runs a DELETE built from the table and WHERE text, with the same success notice and error
    ''' dialog as InsertData.
    ''' </summary>
    Private Sub DELETEData(ByVal sTable As String, ByVal sWhere As String)
        Dim cmd As New System.Data.OleDb.OleDbCommand

        ' Encase it in try to cath errors...
        cmd.CommandText = "DELETE FROM " & sTable & " WHERE " & sWhere
        cmd.Connection = myDad.myOleConnection
        'Carry out and trap err...
        Try
            cmd.ExecuteScalar()
            frmStock.updateMade()
        Catch exc As System.Exception
            s3GBCode.cMsgBox("OK", "Cancel", exc.ToString(), "Problem in Delete x327324563", False, False)
        End Try

        cmd.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Button route to removeItems, behind the same access check as the other edit buttons.
    ''' </summary>
    Private Sub btnRemSubAssem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemSubAssem.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            removeItems()
        End If
    End Sub

#End Region

#Region "Editing / Update BOM"

    ''' <summary>
    ''' True when a description row has this code. ExecuteScalar gives Nothing when no row matches,
    ''' which is the false case.
    ''' </summary>
    Public Function CheckItemCode(ByVal sCode As String) As Boolean
        Dim sSQL As String = "SELECT SYSID FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & Replace(sCode, "'", "''") & "'"
        Dim cmd As New System.Data.OleDb.OleDbCommand
        cmd.CommandText = sSQL
        cmd.Connection = myDad.myOleConnection

        Dim iValue = cmd.ExecuteScalar()
        If iValue = Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Imports parts from the recordset under myParent, from its current position to EOF. An
    ''' unknown PARTID gets a description, structure, master record, optional routing, a link under
    ''' myParent and its own self line. A known part only gets the link. Each step reports its own
    ''' failure and the loop goes on.
    ''' </summary>
    Public Sub ImportBom(ByRef myRec As ADODB.Recordset, ByVal myParent As Long, ByVal bPublish As Boolean)
        Dim sSQL As String = ""
        Dim cmd As New System.Data.OleDb.OleDbCommand

        ' --------------------------------------------------------------------------
        ' Check if part exists
        ' --------------------------------------------------------------------------

        Do While Not myRec.EOF
            ' The recordset is not rewound first, so the caller sets where reading starts.
            If Not CheckItemCode(myRec.Fields("PARTID").Value.ToString()) Then
                Dim cmd2 As New System.Data.OleDb.OleDbCommand
                Dim NewRECID As Long
                Dim sNN As String
                Dim userid As Long
                ' One new seed serves as the master record's SYSID, is passed to the description,
                ' structure, colour and range helpers, and is used as the stock ID in both ADDBOM
                ' calls.
                NewRECID = s3GBCode.GetNewSeed(myDad)
                sNN = NewRECID.ToString
                userid = myDad.UserId
                ' Dates are written as MM/dd/yyyy text and times as HH:mm:ss, and the same pair is
                ' used for both the added and the modified stamps.
                Dim sJul As String = Format(Now, "MM/dd/yyyy")
                Dim sTime As String = Format(Now, "HH:mm:ss")
                Dim sGetRec As Long
                Dim StockDef As Long
                Dim StockID As Long

                ' Set connection
                cmd.Connection = myDad.myOleConnection

                ' --------------------------------------------------------------------------
                ' Add description
                ' --------------------------------------------------------------------------

                sGetRec = frmStock.frmDetails.ADDDESCRIPTION(sNN, myRec.Fields("PARTID").Value.ToString(), myRec.Fields("PARTNAME").Value.ToString(), myRec.Fields("PARTDESC").Value.ToString())

                ' --------------------------------------------------------------------------
                ' Update Description (mark as made in and set publish - this is to stop it being
                ' autodeleted in the control panel
                ' --------------------------------------------------------------------------

                sSQL = "SELECT iVAL FROM s3ZCONST WHERE NAME='DRAW_POWER_DEF_BOMTYPE'"
                cmd.CommandText = sSQL
                Try
                    ' The type code comes from the DRAW_POWER_DEF_BOMTYPE constant and is then
                    ' turned into a s3STOCKTYPES SYSID; when either lookup fails, the variable
                    ' stays 0 and that value is written.
                    StockDef = cmd.ExecuteScalar()
                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
                End Try

                sSQL = "SELECT SYSID FROM s3STOCKTYPES WHERE sTYPECODE=" & StockDef.ToString()
                cmd.CommandText = sSQL
                Try
                    StockID = cmd.ExecuteScalar()
                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("OK", "There was an error retrieving the stock type", "Error", False, False)
                End Try

                ' Boolean.ToString gives 'True' or 'False', the same text form used for sMADEIN.
                sSQL = "UPDATE s3STOCKDESCRIPTION SET sMADEIN='True', sSTOCKTYPE=" & StockID.ToString() & ", sPUBLISH='" & bPublish.ToString() & "' WHERE SYSID=" & sGetRec.ToString()
                cmd.CommandText = sSQL

                Try
                    cmd.ExecuteNonQuery()
                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("OK", "There was an error inserting the stock description", "Error", False, False)
                End Try

                ' --------------------------------------------------------------------------
                ' Add Structure
                ' --------------------------------------------------------------------------

                Dim StructID As Long = frmStock.frmStructure.ADDStructure(sNN, myRec.Fields("WIDTH").Value, myRec.Fields("LENGTH").Value, myRec.Fields("DEPTH").Value)

                ' --------------------------------------------------------------------------
                ' Update Structure with supplied material type
                ' --------------------------------------------------------------------------

                Dim MatType As Long

                ' The material is picked by a description that begins with the DEPTH value and is
                ' flagged sDEFDRAWPOWER; when several match, ExecuteScalar takes the first row.
                sSQL = "SELECT SYSID FROM s3MATERIALTYPE WHERE sDESCRIPTION LIKE '" & Replace(myRec.Fields("DEPTH").Value.ToString(), "'", "''") & "%' AND sDEFDRAWPOWER='True'"
                cmd.CommandText = sSQL
                Try
                    MatType = cmd.ExecuteScalar()
                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("OK", "There was an error retrieving the material type", "Error", False, False)
                End Try

                sSQL = "UPDATE s3STOCKSTRUCTURE SET sMATERIALTYPE=" & MatType.ToString() & " WHERE SYSID=" & StructID.ToString()
                cmd.CommandText = sSQL

                Try
                    cmd.ExecuteNonQuery()
                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("OK", "There was an error inserting the material type", "Error", False, False)
                End Try

                ' --------------------------------------------------------------------------
                ' Add master record
                ' --------------------------------------------------------------------------

                sSQL = "INSERT INTO s3STOCKMASTER (SYSID,sDESCRIPTION,sSTRUCTURE,sCOLOURS,sLOCATION,sRANGES,sCOSTING,sSUPPLIER,sROUTE,sUSERADD,sDATEADD,sTIMEADD,sUSERMOD,sDATEMOD,sTIMEMOD) VALUES ("
                ' Location, costing, supplier and route are set to 1. Colours and range come from
                ' the sub-forms' add methods, the range using s3GBCode.cnstDefCustCode, and the
                ' user ID fills both the added and the modified user fields.
                sSQL = sSQL & sNN.ToString & "," & sGetRec.ToString & "," & StructID.ToString & "," & frmStock.frmColours.ADDCOLOURS(sNN).ToString() & ",1," & frmStock.frmRanges.ADDRANGE(sNN, s3GBCode.cnstDefCustCode) & ",1,1,1,'" & userid.ToString & "','" & sJul & "','" & sTime & "','" & userid.ToString & "','" & sJul & "','" & sTime & "')"

                ' A second command is used for the master insert, and its failure shows the raw
                ' exception.
                cmd2.Connection = myDad.myOleConnection
                cmd2.CommandText = sSQL
                Try
                    cmd2.ExecuteScalar()
                Catch exc As Exception
                    MsgBox(exc.ToString())
                End Try

                ' --------------------------------------------------------------------------
                ' Parse part number to get the routing (if any)
                ' --------------------------------------------------------------------------

                Dim PartNo As Array

                ' The routing code is the text between '[' and ']' in PARTNO: "AB12[RT3]X" splits
                ' into "AB12" and "RT3]X", then into "RT3" and "X", giving "RT3". With no '[' no
                ' routing is added.
                PartNo = (myRec.Fields("PARTNO").Value.ToString()).Split(Chr(91))
                If PartNo.Length > 1 Then
                    If Not PartNo(1) Is Nothing Then
                        PartNo = (PartNo(1).ToString()).Split(Chr(93))

                        Dim RouteID As Long

                        sSQL = "SELECT SYSID FROM s3ROUTESTAGES WHERE rROUTECODE='" + Replace(PartNo(0).ToString(), "'", "''") + "'"
                        cmd.CommandText = sSQL
                        cmd.Connection = myDad.myOleConnection
                        Try
                            RouteID = cmd.ExecuteScalar()
                        Catch exc As Exception
                            s3GBCode.cMsgBoxOK("OK", "There was an error retrieving the routing information", "Error", False, False)
                        End Try

                        ' Adds one routing row for the new stock with the matched stage SYSID and
                        ' the current time; if the route code was not found, RouteID stays 0.
                        sSQL = "INSERT INTO s3STOCKROUTING (sSTOCKID, sSTAGE, sTIME, SYSID) VALUES(" + sNN.ToString & "," & RouteID.ToString & ",'" & Format(Now(), "MM/dd/yyyy HH:mm:ss") & "'," & s3GBCode.GetNewSeed(myDad).ToString & ")"
                        cmd.CommandText = sSQL

                        Try
                            cmd.ExecuteNonQuery()
                        Catch exc As Exception
                            s3GBCode.cMsgBoxOK("OK", "There was an error inserting the routing information", "Error", False, False)
                        End Try
                    End If
                End If

                ' Links the new part under the parent, then adds its own self line, the form used
                ' elsewhere for a part that has no components.
                ADDBOM(myParent, sNN)
                ADDBOM(sNN, sNN)
            Else
                ' Check if the part is physically located in the record -  if not make it so to stop
                ' control panel deleting it as an unlocated part

                sSQL = "SELECT s3STOCKMASTER.SYSID FROM s3STOCKMASTER INNER JOIN s3STOCKDESCRIPTION ON s3STOCKMASTER.sDescription = s3STOCKDESCRIPTION.SYSID WHERE s3STOCKDESCRIPTION.sOURCODE='" & Replace(myRec.Fields("PARTID").Value.ToString(), "'", "''") & "'"
                cmd.CommandText = sSQL
                cmd.Connection = myDad.myOleConnection
                Dim sysid As Long
                Try
                    sysid = cmd.ExecuteScalar()
                    ADDBOM(myParent, sysid)
                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("OK", "There was an error retrieving the part ID", "Error", False, False)
                End Try

            End If

            ' Advances whatever the outcome, so a failed row is skipped and not retried.
            myRec.MoveNext()
        Loop
    End Sub

    ' --------------------------------------------------------------------------
    ' Add BOM - relies on both stocks already existing
    ' --------------------------------------------------------------------------

    Public Sub ADDBOM(ByVal MainCode As Long, ByVal ChildCode As Long)
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim sSQL As String
        ' Every call takes a fresh seed for the new line's SYSID.
        Dim NewRECID As String = s3GBCode.GetNewSeed(myDad).ToString()
        ' MainCode goes to bSTOCKID and ChildCode to bCHILD. Quantity is 1 and handing "U".
        ' bCHILDORDER is left to the table default, and a failed insert is reported.
        sSQL = "INSERT INTO s3BILLOFMATERIALS (SYSID,bSTOCKID,bCHILD,bQTY,bHANDING) VALUES (" & NewRECID.ToString & "," & MainCode.ToString & "," & ChildCode.ToString & ",1," & frmStock.frmDetails.GetSYSIDfromTEXT("s3ORDERHANDING", "hCODE", "U").ToString() & ")"
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = sSQL
        Try
            cmd.ExecuteScalar()
        Catch exc As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error linking the part to its bill of materials", "Error", False, False)
        End Try
    End Sub

#End Region

#Region "Tree Bom"

    ''' <summary>
    ''' Handles edits in the tree. Changes are only reflected in the cells and flagged through
    ''' updatePrompt; saveChanges writes them to the table. Side 1 to 4 sets Angle 0, 5 sets 270 and
    ''' 6 sets 90, so setting a line to 5 shows 270 in Angle. A side below 1 keeps the current
    ''' angle.
    ''' </summary>
    Private Sub treeBom_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.CellValueChangedEventArgs) Handles treeBom.CellValueChanged
        If bLoading = False Then
            Dim bError As Boolean = False

            ' ChildID exists only on top-level nodes, because nested nodes are built with just
            ' four values.
            Dim sStockID As Integer = treeBom.FocusedNode.Item(treeBom.Columns("ChildID"))
            ' The side number stored for this child under currStockID is read first, so that a
            ' rejected value can be put back.
            Dim iSideNumber As Integer = s3GBCode.FixNullInt(s3GBCode.GetID("SIDENUMBER", "S3BILLOFMATERIALS", "bCHILD = " & sStockID & " AND bSTOCKID = " & currStockID, myDad))

            If e.Column.Caption = "SideNumber" Then
                'do check for valid value
                Dim newY As Integer = s3GBCode.FixNullInt(treeBom.FocusedNode.Item(treeBom.Columns("SideNumber")))
                Dim iAngle As Integer = s3GBCode.FixNullInt(treeBom.FocusedNode.Item(treeBom.Columns("Angle")))
                If newY > 6 Then
                    ' resetNodeValue changes the cell and raises this event again, so bLoading
                    ' stops that second pass from running the check.
                    bLoading = True
                    resetNodeValue(iSideNumber)
                    bLoading = False
                    s3GBCode.cMsgBoxOK("OK", "You cannot have a side number greater than 6", "Error", True, True)
                    bError = True
                Else
                    ' bError is set in this branch as well, so the prompt at the end fires only
                    ' for edits to columns other than SideNumber.
                    bError = True

                    Select Case newY
                        Case 1, 2, 3, 4
                            iAngle = 0
                        Case 5
                            iAngle = 270
                        Case 6
                            iAngle = 90
                    End Select

                    ' Both the indexed Item assignment and SetValue are used to store the new
                    ' angle on the node.
                    treeBom.FocusedNode.Item(treeBom.Columns("Angle")) = iAngle
                    treeBom.FocusedNode.SetValue(treeBom.Columns("Angle").AbsoluteIndex, iAngle)

                    frmStock.updatePrompt(True, "Stock BOM")
                End If              ' bad side number
            ElseIf e.Column.Caption = "OffSet" Then
            End If

            If bError = False Then
                frmStock.updatePrompt(True, "Stock BOM")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the focused node's SideNumber cell back to sideNum, using the same two writes as the
    ''' angle update.
    ''' </summary>
    Public Sub resetNodeValue(ByRef sideNum As Integer)
        treeBom.FocusedNode.Item(treeBom.Columns("SideNumber")) = sideNum
        treeBom.FocusedNode.SetValue(treeBom.Columns("SideNumber").AbsoluteIndex, sideNum)
    End Sub

    ''' <summary>
    ''' Returns an empty string when the top-level lines pass, or a message when they do not. A side
    ''' above 6 stops the scan. Among lines whose three offsets are all 0, sides 1 to 5 must each
    ''' appear at least once; side 6 counts toward none of them. For example, sides 1 to 5 at zero
    ''' offset pass, but if the side-3 line has OffSetX 10 the right side is missing and the message
    ''' is returned.
    ''' </summary>
    Public Function checkSides() As String
        Dim sMsg As String
        Dim bLeft, bFront, bRight, bBack, bBase As Boolean
        bLeft = False : bFront = False : bRight = False : bBack = False : bBase = False
        sMsg = ""

        Dim i As Integer
        For i = 0 To treeBom.Nodes.Count - 1
            Dim tlNode As DevExpress.XtraTreeList.Nodes.TreeListNode = treeBom.Nodes.Item(i)
            Dim iSideNumber As Integer = s3GBCode.FixNullInt(tlNode.Item(treeBom.Columns("SideNumber")))
            Dim iOffSetX As Integer = s3GBCode.FixNullInt(tlNode.Item(treeBom.Columns("OffSetX")))
            Dim iOffSetY As Integer = s3GBCode.FixNullInt(tlNode.Item(treeBom.Columns("OffSetY")))
            Dim iOffSetZ As Integer = s3GBCode.FixNullInt(tlNode.Item(treeBom.Columns("OffSetZ")))

            Dim iChildID As Integer = 0
            If s3GBCode.FixNullInt(tlNode.Item(treeBom.Columns("SideNumber"))) > 6 Then
                iChildID = tlNode.Item(treeBom.Columns("ChildID"))
                iSideNumber = s3GBCode.FixNullInt(s3GBCode.GetID("SIDENUMBER", "S3BILLOFMATERIALS", "bCHILD = " & iChildID & " AND bSTOCKID = " & currStockID, myDad))
                sMsg = "You cannot have a side number greater than 6, the side numbers on the BOM screen have not been updated."
                Exit For
            Else
                If iOffSetX = 0 And iOffSetY = 0 And iOffSetZ = 0 Then
                    Select Case iSideNumber
                        Case 1
                            bLeft = True
                        Case 2
                            bFront = True
                        Case 3
                            bRight = True
                        Case 4
                            bBack = True
                        Case 5
                            bBase = True
                    End Select
                End If
            End If
        Next

        If bFront = False Or bBack = False Or bLeft = False Or bRight = False Or bBase = False Then
            sMsg = "You must have 5 sides with an offset of 0."
        End If

        Return sMsg
    End Function

    Private Sub treeBom_ColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTreeList.ColumnChangedEventArgs) Handles treeBom.ColumnChanged

    End Sub

    ''' <summary>
    ''' Writes side, offsets and angle from each top-level node to its line, matched by the node's
    ''' hidden SYSID and by stockID, in one batch; null cells are written as 0. A node gives, for
    ''' example, "UPDATE ... SIDENUMBER = 2, OFFSETX = 0 ... WHERE BSTOCKID = 15 AND SYSID = 88;".
    ''' Afterwards updatePage reloads, which clears the entry boxes.
    ''' </summary>
    Public Sub saveChanges(ByVal stockID As Integer)
        Dim sMsg As String = checkSides()
        Dim counter As Integer
        Dim sSQL As String = ""
        counter = 0

        ' A local command with its own connection, so this method does not depend on updatePage
        ' having bound the shared one.
        Dim myCMD As New System.Data.OleDb.OleDbCommand
        myCMD.Connection = myDad.myOleConnection

        If treeBom.Nodes.Count > 0 Then

            For counter = 0 To treeBom.Nodes.Count - 1
                'update the values back to each stock record

                sSQL &= "UPDATE S3BILLOFMATERIALS SET SIDENUMBER = " & s3GBCode.FixNullInt(treeBom.Nodes.Item(counter).Item(treeBom.Columns("SideNumber")))
                sSQL &= ", OFFSETX = " & s3GBCode.FixNullInt(treeBom.Nodes.Item(counter).Item(treeBom.Columns("OffSetX")))
                sSQL &= " , OFFSETY = " & s3GBCode.FixNullInt(treeBom.Nodes.Item(counter).Item(treeBom.Columns("OffSetY")))
                sSQL &= ", OFFSETZ = " & s3GBCode.FixNullInt(treeBom.Nodes.Item(counter).Item(treeBom.Columns("OffSetZ")))
                sSQL &= ", ANGLE = " & s3GBCode.FixNullInt(treeBom.Nodes.Item(counter).Item(treeBom.Columns("Angle"))) & " WHERE "
                sSQL &= " BSTOCKID = " & stockID & " AND SYSID = " & treeBom.Nodes.Item(counter).Item(treeBom.Columns("SYSID")) & ";"

            Next

            myCMD.CommandText = sSQL
            Try
                myCMD.ExecuteScalar()
                updatePage(currStockID)
                frmStock.upDateTab("structure", currStockID, True)
            Catch exc As Exception
                s3GBCode.cMsgBoxOK("OK", "Error updating BOM for item.", "Error", True, True)
            End Try

        End If
    End Sub


#End Region

    ''' <summary>
    ''' Copies the clicked grid line into the entry boxes so btnUpdate can rewrite it. The column
    ''' names come from the table GetMyPartsDT returns, and the side number is copied only when
    ''' there is more than one line.
    ''' </summary>
    Private Sub grdViewBOM2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewBOM2.Click

        If grdViewBOM2.RowCount > 0 Then

            Dim rowBOM As System.Data.DataRow
            rowBOM = grdViewBOM2.GetDataRow(grdViewBOM2.FocusedRowHandle)

            If grdViewBOM2.RowCount > 1 Then
                txtSideNumber.Text = s3GBCode.FixNull(rowBOM("Side Number"))
            End If
            txtCode.Text = s3GBCode.FixNull(rowBOM("Our Code"))
            txtQty.Text = s3GBCode.FixNullInt(rowBOM("Qty"))
            cbHanding.Text = s3GBCode.FixNull(rowBOM("Handing"))
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the quantity, child stock and handing of the focused grid line, which is addressed
    ''' by SYSID alone. An unknown code stops before any write, with the wait cursor put back. On
    ''' success the BOM is reloaded and the entry boxes are cleared.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            ' The wait cursor is put back on the early exit and again at the end.
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

            Dim iSTOCKID As Integer = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(txtCode.Text, "'", "''") & "'", myDad)
            If iSTOCKID <= 0 Then
                s3GBCode.cMsgBoxOK("Ok", "A '" & txtCode.Text & "' was not Found.", "Not Found", False, False)
                Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
                Exit Sub
            End If
            Dim iHand As Integer = s3GBCode.GetID("SYSID", "S3ORDERHANDING", "HCODE = '" & Replace(cbHanding.Text, "'", "''") & "'", myDad)
            Dim sSQL As String = ""
            Dim rowBOM As System.Data.DataRow = grdViewBOM2.GetDataRow(grdViewBOM2.FocusedRowHandle)
            Dim myCMD As New System.Data.OleDb.OleDbCommand
            myCMD.Connection = myDad.myOleConnection

            sSQL = "UPDATE s3BILLOFMATERIALS SET " & _
               "BQTY = " & s3GBCode.FixNullInt(txtQty.Text) & ", BCHILD = " & iSTOCKID & ", BHANDING = " & iHand & " WHERE " & _
               "SYSID = " & s3GBCode.FixNullInt(rowBOM("SYSID"))

            myCMD.CommandText = sSQL
            Try
                myCMD.ExecuteScalar()
                getBOM(currStockID)
                'reset components
                txtCode.Text = ""
                txtQty.Text = ""
                cbHanding.Text = ""
            Catch exc As Exception
                s3GBCode.cMsgBoxOK("OK", "Error updating BOM item.", "Error", True, True)
            End Try

            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Arrow
        End If

    End Sub

    ''' <summary>
    ''' Opens the stock record whose code is in the first column of the double-clicked node; nested
    ''' nodes have their code there too.
    ''' </summary>
    Private Sub treeBom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles treeBom.DoubleClick
        Dim iStockid As Integer = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(Convert.ToString(treeBom.FocusedNode.Item(0)), "'", "''") & "'", myDad)
        myDad.openStockModule("nbiStockRec", iStockid)
    End Sub


    ''' <summary>
    ''' Checks the code for an exact match first. One exact match only shows a confirmation.
    ''' Otherwise it counts codes that contain the text and, if there are any, opens the lookup
    ''' grid, which writes the chosen CODE back into txtCode. For example, "AB" with no exact match
    ''' but codes AB1 and AB2 opens the grid with those two.
    ''' </summary>
    Private Sub btnLookUpCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookUpCode.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            Dim sSQL As String = ""
            Dim iCount As Integer = 0
            Dim iValue As Long = 0

            If txtCode.Text <> "" Then
                myCMD.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKDESCRIPTION WHERE SOURCODE = '" & Replace(txtCode.Text, "'", "''") & "'"
                iCount = myCMD.ExecuteScalar()
                If iCount >= 0 And iCount <> 1 Then

                    sSQL = "SELECT SYSID AS ID, SOURCODE AS CODE FROM S3STOCKDESCRIPTION WHERE SOURCODE LIKE '%" & Replace(txtCode.Text, "'", "''") & "%'"
                    myCMD.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKDESCRIPTION WHERE SOURCODE LIKE '%" & Replace(txtCode.Text, "'", "''") & "%'"
                    iCount = myCMD.ExecuteScalar()

                    If iCount > 0 Then
                        iValue = s3GBCode.ShowLookupGrid(myDad, sSQL, txtCode, "CODE", "ID", True)
                    Else
                        s3GBCode.cMsgBoxOK("OK", "No matches found for " + txtCode.Text + ".", "No Matches Found", False, True)
                    End If
                ElseIf iCount = 1 Then
                    s3GBCode.cMsgBoxOK("OK", "One match found for " & txtCode.Text & ".", "Match Found", False, True)
                End If
            Else
                s3GBCode.cMsgBoxOK("OK", "You haven't entered a code.", "No Code Entered", True, True)
            End If

        End If
    End Sub

    Private Sub ButtonEdit1_ButtonPressed(ByVal sender As System.Object, _
                                           ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
                                           Handles btnEditItem.ButtonPressed

        ' Opens a lookup of stock codes that contain the typed text, ordered by code, and writes
        ' the chosen SOURCODE into btnEditItem for btnSetSwappable to resolve.
        If Trim(btnEditItem.EditValue) <> "" Then
            Dim sSQL As String = "SELECT SSTOCKID, SOURCODE, SSHORTDESC AS [DESCRIPTION] FROM S3STOCKDESCRIPTION" & _
                " WHERE SOURCODE LIKE '%" & Replace(Convert.ToString(btnEditItem.EditValue), "'", "''") & "%' ORDER BY SOURCODE"
            s3GBCode.ShowLookupGrid(myDad, sSQL, btnEditItem, "SOURCODE", "SSTOCKID", True)
        End If
    End Sub

    ''' <summary>
    ''' Resolves the code in btnEditItem to a stock ID and keeps it in itemToSwap for the swappable
    ''' handlers; nothing is written to the table, and the label shows either the resolved code or
    ''' that none is set.
    ''' </summary>
    Private Sub btnSetSwappable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetSwappable.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            Dim sSQL As String = ""
            Dim bHasError As Boolean = False

            ' create a temp connection
            Dim myCMD As New System.Data.OleDb.OleDbCommand
            myCMD.Connection = myDad.myOleConnection

            If bSetSwap = False Then
                itemToSwap = 0
            End If

            ' get the item id of what we want to swap to
            itemToSwap = s3GBCode.GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(Convert.ToString(btnEditItem.EditValue), "'", "''") & "'", myDad)

            lblCurrentSwapable.Visible = True
            If itemToSwap > 0 Then
                lblCurrentSwapable.Text = "Current Swappable Item: " & s3GBCode.GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & itemToSwap, myDad)
            Else
                lblCurrentSwapable.Text = "No swappable item set"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the swappable flag on exactly one ticked line. A line that is currently swappable is
    ''' cleared with swap stock 0. Otherwise it is set to True with itemToSwap as its swap stock, so
    ''' btnSetSwappable should be used first. Ticking none or more than one line only shows a
    ''' message.
    ''' </summary>
    Private Sub btnSetBOMItemSwappable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetBOMItemSwappable.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            Dim iFocusRow As Integer = grdViewBOM2.FocusedRowHandle
            Dim i As Integer = 0

            grdViewBOM2.ActiveFilterString = "Check = True"
            If grdViewBOM2.RowCount > 1 Then
                s3GBCode.cMsgBoxOK("OK", "You can only choose one item to be swappable at a time.", "Error", True, True)
                grdViewBOM2.ActiveFilterString = ""
            ElseIf grdViewBOM2.RowCount < 1 Then
                grdViewBOM2.ActiveFilterString = ""
                s3GBCode.cMsgBoxOK("OK", "You haven't choosen an item to be swappable.", "Error", True, True)
            Else
                Dim rowBOM As System.Data.DataRow = grdViewBOM2.GetDataRow(grdViewBOM2.FocusedRowHandle)
                grdViewBOM2.ActiveFilterString = ""
                grdViewBOM2.FocusedRowHandle = iFocusRow
                BOMItemToSwap = rowBOM("BOMID")

                If s3GBCode.FixNullBool(rowBOM("Swappable")) = True Then
                    bSetSwap = False
                Else
                    bSetSwap = True
                    i = itemToSwap
                End If

                ' The flag is stored as the text 'True' or 'False', and i holds 0 on the clearing
                ' path.
                myCMD.CommandText = "UPDATE s3BILLOFMATERIALS SET bSWAPITEM = '" & s3GBCode.FixNullBool(bSetSwap) & _
                                    "', bSWAPSTOCKID = " & s3GBCode.FixNullInt(i) & _
                                    " WHERE SYSID = " & BOMItemToSwap
                Try
                    myCMD.ExecuteScalar()

                    getBOM(frmStock.recordID, iFocusRow)

                Catch exc As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error updating the swappable item.", "Error", True, True)
                    ' The reload also runs after a failure, so the grid shows what the table
                    ' really holds.
                    getBOM(frmStock.recordID, iFocusRow)
                End Try


            End If
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, marks every visible grid line as swappable to itemToSwap in one batch
    ''' through the shared command; if no swap item was resolved, the stock written is 0.
    ''' </summary>
    Private Sub btnSetAllSwappable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetAllSwappable.Click
        If s3GBCode.CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) Then
            Dim i As Integer = 0
            Dim rowBOM As DataRow
            Dim sSQL As String = ""

            If s3GBCode.cMsgBox("Yes", "No", "This will set all BOM items for a " & frmStock.txtStockCode.Text & " as swappable and their swap item as a " & btnEditItem.EditValue & vbCrLf & " Are you sure?", "Please Confirm", False, False) = 1 Then

                bSetSwap = True

                For i = 0 To grdViewBOM2.RowCount - 1
                    rowBOM = grdViewBOM2.GetDataRow(i)
                    BOMItemToSwap = rowBOM("BOMID")

                    sSQL &= "UPDATE s3BILLOFMATERIALS SET bSWAPITEM = '" & s3GBCode.FixNullBool(bSetSwap) & _
                                        "', bSWAPSTOCKID = " & s3GBCode.FixNullInt(itemToSwap) & _
                                        " WHERE SYSID = " & BOMItemToSwap & ";"
                Next

                Try
                    myCMD.CommandText = sSQL
                    myCMD.ExecuteScalar()

                    getBOM(frmStock.recordID, grdViewBOM2.FocusedRowHandle)

                Catch exc As Exception
                    MsgBox(exc.ToString())
                End Try

            End If
        End If
    End Sub


#Region "Help"

    ''' <summary>
    ''' MouseHover handler that opens help for the hovered control. The control's Text is read
    ''' late-bound and falls back to "Help" when it is missing or empty, and the form and control
    ''' names are passed to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sMyString As String
        Try
            sMyString = sender.text
        Catch exc As Exception
            sMyString = "Help"
        End Try
        If sMyString = "" Then sMyString = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sMyString, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first so that nested controls also get the hover-help handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim iControl As Control
        For Each iControl In ParentCont.Controls
            If iControl.Controls.Count > 0 Then
                ItterateControls(iControl)
            End If
            Try
                AddHandler iControl.MouseHover, AddressOf DoHelp
            Catch exc As Exception
            End Try
        Next
    End Sub

#End Region

    Private Sub frmMachineManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on this form's Load, so the help handlers are in place before the user can hover.
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' Enter in the code box runs the lookup through PerformClick, so the same access check applies
    ''' as for a click.
    ''' </summary>
    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        If e.KeyValue = Keys.Enter Then
            If txtCode.Text <> "" Then
                btnLookUpCode.PerformClick()
            Else
                s3GBCode.cMsgBoxOK("OK", "You haven't entered a code.", "No Code Entered", True, True)
            End If
        End If
    End Sub

End Class
