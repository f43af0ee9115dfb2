' Fills the stock-record form's bill-of-materials, colour, routing and range-level views for one
' stock record, reading the database through myDad's ADO connection (Recordset) or its OleDb
' connection (OleDbCommand). UpdateBom lists the record's direct BOM lines in lvBOM. It then
' resets tvBom to a single root keyed "K0" and calls UpdateTVBom, which grows the tree recursively
' with GetJustMyParts, PartCount, GetCodeAndDescription and LastBomNode. UpdateColours,
' UpdateRouting and UpdateLevels each clear their own list view, call UpdateCode for the same
' record and reload from their own tables. UpdateUserInfo writes an added-by and modified-by line
' for the record into tbUserInfo.
Imports ADODB
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

#Region " Procedures and Functions for Data Access and Display Concerning Changes to Labour and Material Costs "
    ''' <summary>
    ''' Builds one line in tbUserInfo saying who added and who last changed the stock master row
    ''' whose SYSID is myID, and when. Both staff joins are left outer, so a row with no modifier
    ''' still comes back, and ISNULL turns the modifier columns into empty strings. A failure while
    ''' opening or reading replaces the text with "Could not retrieve info". When no row matches,
    ''' the box is left unchanged.
    ''' </summary>
    Private Sub UpdateUserInfo(ByRef myID As Long)
        Dim mySQL As String = ""
        Dim myRS As New Recordset
        Try
            mySQL = "SELECT s3STAFF_1.FORENAME AS ADDFORENAME, s3STAFF_1.SURNAME AS ADDSURNAME, "
            mySQL += "s3STOCKMASTER.sDATEADD AS DATEADD, s3STOCKMASTER.sTIMEADD AS TIMEADD, "
            mySQL += "ISNULL(s3STAFF.FORENAME, '') AS MODFORENAME, ISNULL(s3STAFF.SURNAME, '') AS MODSURNAME, "
            mySQL += "ISNULL(s3STOCKMASTER.sDATEMOD, '') AS DATEMOD, ISNULL(s3STOCKMASTER.sTIMEMOD, '') AS TIMEMOD "
            mySQL += "FROM s3STOCKMASTER LEFT OUTER JOIN s3STAFF ON s3STOCKMASTER.sUSERMOD = s3STAFF.USERid "
            mySQL += "LEFT OUTER JOIN s3STAFF AS s3STAFF_1 ON s3STOCKMASTER.sUSERADD = s3STAFF_1.USERid "
            mySQL += "WHERE s3STOCKMASTER.SYSID=" & myID.ToString
            ' A keyset cursor is used so that RecordCount below returns the real row count; with
            ' ADO's forward-only cursor it would be -1.
            myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If myRS.RecordCount > 0 Then
                tbUserInfo.Text = "Add By:" + myRS.Fields("ADDFORENAME").Value + " " + myRS.Fields("ADDSURNAME").Value + " ("
                ' Dates are shown as day/month/four-digit year and times as 24-hour hours:minutes,
                ' in brackets after the name.
                tbUserInfo.Text = tbUserInfo.Text + Format(myRS.Fields("DATEADD").Value, "dd/MM/yyyy") & " " & Format(myRS.Fields("TIMEADD").Value, "HH:mm") & ") "
                tbUserInfo.Text = tbUserInfo.Text + "Mod By:" + myRS.Fields("MODFORENAME").Value + " " + myRS.Fields("MODSURNAME").Value + " ("
                tbUserInfo.Text = tbUserInfo.Text + Format(myRS.Fields("DATEMOD").Value, "dd/MM/yyyy") & " " & Format(myRS.Fields("TIMEMOD").Value, "HH:mm") & ")"
            End If
        Catch ex As Exception
            tbUserInfo.Text = "Could not retrieve info"
        End Try

        myRS.Close()
    End Sub

    ''' <summary>
    ''' Returns "code : short description" for stock ID RecNo, taken from the first matching
    ''' description row. For example, code "AB1" and description "Hinge" give "AB1 : Hinge". When no
    ''' row matches, MoveFirst throws, the error is swallowed and the empty string is returned.
    ''' </summary>
    Private Function GetCodeAndDescription(ByVal RecNo As Long) As String
        Dim myRS As New Recordset
        Dim mySQL As String
        Dim myDescription As String = ""

        mySQL = "SELECT * FROM s3STOCKDESCRIPTION where sStockID=" & RecNo.ToString
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockUnspecified)
        Try
            myRS.MoveFirst()
            myDescription = s3GBCode.FixNull(myRS.Fields("sOURCODE").Value) & " : " & s3GBCode.FixNull(myRS.Fields("sSHORTDESC").Value)
        Catch ex As Exception
        End Try
        myRS.Close()
        Return myDescription

    End Function

    ''' <summary>
    ''' Counts the BOM lines listed under stock item bSTOCKID, which is how many direct children it
    ''' has. Any error returns 0, so callers treat a failed count as "no children". ExecuteScalar's
    ''' object result is converted implicitly to Integer.
    ''' </summary>
    Private Function PartCount(ByVal bSTOCKID As Long) As Integer
        Dim myValue As Integer = 0
        Dim myCommand As OleDbCommand
        Try
            myCommand = New OleDbCommand
            myCommand.Connection = myDad.myOleConnection
            myCommand.CommandText = "SELECT COUNT(SYSID) from s3BILLOFMATERIALS WHERE bSTOCKID=" & bSTOCKID.ToString
            myValue = myCommand.ExecuteScalar
        Catch ex As Exception
        End Try
        Return myValue
    End Function

    ''' <summary>
    ''' Searches the whole tree (searchAllChildren True) for nodes carrying the depth key and
    ''' returns the last match, which UpdateTVBom treats as the parent for the next children. If no
    ''' node has the key, found is empty and indexing at -1 throws.
    ''' </summary>
    Private Function LastBomNode(ByVal key As String) As TreeNode
        Dim found As TreeNode() = tvBom.Nodes.Find(key, True)
        Return found(found.Length - 1)
    End Function

    ''' <summary>
    ''' Rebuilds the BOM tree beneath the node keyed "K" plus nodeno. Keys carry the depth, not the
    ''' part, so every node added at depth n+1 shares the key "K" &amp; (n+1), and each parent is
    ''' the last node found with that depth key. A part is recursed into when it has sub-parts,
    ''' unless its only listed sub-part is itself.
    ''' </summary>
    Private Sub UpdateTVBom(ByVal RecNo As Long, ByVal nodeno As Integer)
        Dim myListView As ListView
        Dim myListView1 As ListView
        Dim i As Integer
        Dim myKey As String
        Dim nodetext As String
        ' Each item from GetJustMyParts holds a child stock ID in subitem 0. Subitem 1 is printed
        ' before " x " and subitem 2 after " - " in the node caption.
        myListView = GetJustMyParts(RecNo, myDad)
        For i = 0 To myListView.Items.Count - 1

            ' A child with more than one BOM line of its own becomes a keyed branch and is
            ' recursed into. For example, under root "K0" a part A with 3 lines is added with key
            ' "K1"; the recursive call with nodeno 1 then hangs A's children under the last "K1"
            ' node, which is A.
            If PartCount(CLng(myListView.Items(i).SubItems(0).Text)) > 1 Then
                nodetext = myListView.Items(i).SubItems(1).Text & " x " & GetCodeAndDescription(CLng(myListView.Items(i).SubItems(0).Text)) & " - " & myListView.Items(i).SubItems(2).Text
                myKey = "K" & (nodeno + 1).ToString
                LastBomNode("K" & nodeno.ToString).Nodes.Add(myKey, nodetext)

                UpdateTVBom(CLng(myListView.Items(i).SubItems(0).Text), nodeno + 1)
            Else

                ' The child has zero or one BOM line, so its own part list is fetched to decide
                ' between leaf and branch.
                myListView1 = GetJustMyParts(CLng(myListView.Items(i).SubItems(0).Text), myDad)

                ' With no sub-parts the child is added without a key, so LastBomNode can never
                ' pick it as a parent.
                If myListView1.Items.Count < 1 Then
                    nodetext = myListView.Items(i).SubItems(1).Text & " x " & GetCodeAndDescription(CLng(myListView.Items(i).SubItems(0).Text)) & " - " & myListView.Items(i).SubItems(2).Text
                    LastBomNode("K" & nodeno.ToString).Nodes.Add(nodetext)

                Else
                    ' The child's single sub-part itself has several lines, so the child is still
                    ' treated as a branch and recursed into.
                    If PartCount(CLng(myListView1.Items(0).SubItems(0).Text)) > 1 Then
                        nodetext = myListView.Items(i).SubItems(1).Text & " x " & GetCodeAndDescription(CLng(myListView.Items(i).SubItems(0).Text)) & " - " & myListView.Items(i).SubItems(2).Text
                        myKey = "K" & (nodeno + 1).ToString

                        LastBomNode("K" & nodeno.ToString).Nodes.Add(myKey, nodetext)


                        UpdateTVBom(CLng(myListView.Items(i).SubItems(0).Text), nodeno + 1)
                    Else
                        ' The single sub-part is the child itself, so it is shown as a leaf;
                        ' recursing here would call UpdateTVBom with the same ID forever.
                        If myListView.Items(i).SubItems(0).Text = myListView1.Items(0).SubItems(0).Text Then
                            nodetext = myListView.Items(i).SubItems(1).Text & " x " & GetCodeAndDescription(CLng(myListView1.Items(0).SubItems(0).Text)) & " - " & myListView.Items(i).SubItems(2).Text
                            LastBomNode("K" & nodeno.ToString).Nodes.Add(nodetext)
                        Else
                            ' The single sub-part is a different item, so the child becomes a
                            ' branch and the recursion walks down that one-part chain.
                            nodetext = myListView.Items(i).SubItems(1).Text & " x " & GetCodeAndDescription(CLng(myListView.Items(i).SubItems(0).Text)) & " - " & myListView.Items(i).SubItems(2).Text
                            myKey = "K" & (nodeno + 1).ToString

                            LastBomNode("K" & nodeno.ToString).Nodes.Add(myKey, nodetext)

                            UpdateTVBom(CLng(myListView.Items(i).SubItems(0).Text), nodeno + 1)
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists the BOM lines of stock item RecNo in lvBOM, adding one row for each description row of
    ''' each child. Columns are description, our code, child stock ID, BOM line SYSID, X, Y, Z,
    ''' quantity, handing code, made-in Y/N, swap Y/N and swap item code. It then rebuilds the tree
    ''' view.
    ''' </summary>
    Private Sub UpdateBom(ByVal RecNo As Long)
        Dim myRS As New Recordset
        Dim myRS1 As New Recordset
        Dim mySQL As String
        Dim tempString As String = ""

        Try
            lvBOM.Items.Clear()
        Catch ex As Exception

        End Try

        Dim myListViewItem As ListViewItem
        UpdateCode(RecNo)
        ' The CASE turns the bSWAPITEM flag into "Y" or "N" for display; the handing join is left
        ' outer, so lines with no handing still appear.
        mySQL = "SELECT b.*,h.hCODE, SWAPITEM = CASE bSWAPITEM WHEN 'True' then 'Y' else 'N' END "
        mySQL += "FROM s3BILLOFMATERIALS b LEFT OUTER JOIN s3ORDERHANDING h ON b.bHANDING=h.SYSID where bStockID=" & RecNo.ToString
        ' Ordering by bCHILDORDER and then SYSID keeps lines with equal child order in a fixed
        ' order.
        mySQL += " ORDER BY b.bCHILDORDER, b.SYSID"
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Try
            myRS.MoveFirst()
            Do While Not myRS.EOF
                mySQL = "SELECT *,MADEIN = CASE sMADEIN WHEN 'True' then 'Y' else 'N' END FROM s3STOCKDESCRIPTION "
                mySQL += "LEFT OUTER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID "
                ' Each BOM line needs a second query for the child's description, dimensions (sX,
                ' sY, sZ) and made-in flag from the structure table.
                mySQL += "WHERE s3STOCKDESCRIPTION.sSTOCKID=" & myRS.Fields("bCHILD").Value.ToString

                myRS1.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                ' A child with no description row adds nothing and the listing carries on with
                ' the next line.
                If Not myRS1.EOF Then myRS1.MoveFirst()
                Do While Not myRS1.EOF()
                    myListViewItem = New ListViewItem(s3GBCode.FixNull(myRS1.Fields("sDESCRIPTION").Value))
                    myListViewItem.Checked = False
                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS1.Fields("sOURCODE").Value))
                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS1.Fields("sSTOCKID").Value))
                    ' This column holds the BOM line's SYSID rather than the stock ID, so a
                    ' selected row identifies the exact BOM line.
                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("SYSID").Value))
                    myListViewItem.SubItems.Add(s3GBCode.FixNullDbl(myRS1.Fields("sX").Value))
                    myListViewItem.SubItems.Add(s3GBCode.FixNullDbl(myRS1.Fields("sY").Value))
                    myListViewItem.SubItems.Add(s3GBCode.FixNullDbl(myRS1.Fields("sZ").Value))
                    myListViewItem.SubItems.Add(s3GBCode.FixNullInt(myRS.Fields("bQTY").Value))
                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("hCODE").Value))

                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS1.Fields("MADEIN").Value))
                    myListViewItem.SubItems.Add(myRS.Fields("SWAPITEM").Value)
                    Try
                        ' Looks up the code of the swap stock item; any failure leaves the last
                        ' column empty rather than stopping the listing.
                        tempString = s3GBCode.GetText("sOURCODE", "s3STOCKDESCRIPTION", "sSTOCKID=" & myRS.Fields("bSWAPSTOCKID").Value.ToString, myDad)
                    Catch ex As Exception
                        tempString = ""
                    End Try
                    myListViewItem.SubItems.Add(tempString)
                    lvBOM.Items.Add(myListViewItem)
                    myRS1.MoveNext()


                Loop
                myRS.MoveNext()
                ' The inner recordset is closed on each pass so that it can be reopened for the
                ' next BOM line.
                myRS1.Close()
            Loop
        Catch ex As Exception
            ' After an error the inner recordset is closed only if it is open, so the outer Close
            ' below can still run.
            If (myRS1.State And ObjectStateEnum.adStateOpen) <> 0 Then myRS1.Close()
        End Try
        myRS.Close()
        tvBom.Nodes.Clear()

        ' The root's key "K0" must match nodeno 0 passed to UpdateTVBom, which looks up "K" &
        ' nodeno as the parent.
        tvBom.Nodes.Add("K0", lProductCode.Text)

        UpdateTVBom(RecNo, 0)
        tvBom.Nodes(0).Expand()

    End Sub

    ''' <summary>
    ''' Lists the colours linked to stock item RecNo whose colour is marked available, sorted by
    ''' colour name. Each row holds the colour description, the link row's SYSID, the cost and the
    ''' colour code. The colour row is read again by ID to get its description.
    ''' </summary>
    Private Sub UpdateColours(ByVal RecNo As Long)
        Call ClearColourLevelInfo()
        Dim myRS As New Recordset
        Dim myRS1 As New Recordset
        Dim mySQL As String
        Dim myListViewItem As ListViewItem


        Try
            lvColours.Items.Clear()
        Catch ex As Exception

        End Try

        UpdateCode(RecNo)
        ' The link's SYSID is aliased as ID because both joined tables have a SYSID column.
        mySQL = "SELECT *,s3STOCKCOLOURS.SYSID AS ID FROM s3STOCKCOLOURS LEFT OUTER JOIN "
        mySQL += "s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID "
        mySQL += "WHERE sSTOCKID=" & RecNo.ToString & "AND s3COLOURS.cAVAILABLE='True' ORDER BY cNAME"
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Try
            myRS.MoveFirst()
            Do While Not myRS.EOF
                mySQL = "SELECT * FROM s3COLOURS where SYSID=" & myRS.Fields("sCOLOURID").Value.ToString
                myRS1.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                myRS1.MoveFirst()
                Do While Not myRS1.EOF()
                    Dim cost As String
                    myListViewItem = New ListViewItem(s3GBCode.FixNull(myRS1.Fields("cDESCRIPTION").Value))
                    myListViewItem.Checked = False
                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("ID").Value))

                    ' Cost is shown to two decimals with a pound sign; for example 12.5 becomes
                    ' "£12.50", and a null cost is converted by FixNullDbl.
                    cost = Format(s3GBCode.FixNullDbl(myRS.Fields("sCOST").Value), "0.00")

                    myListViewItem.SubItems.Add("£" & cost)

                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("cCODE").Value))
                    lvColours.Items.Add(myListViewItem)
                    myRS1.MoveNext()
                Loop
                myRS.MoveNext()
                myRS1.Close()
            Loop
        Catch ex As Exception
            If (myRS1.State And ObjectStateEnum.adStateOpen) <> 0 Then myRS1.Close()
        End Try
        myRS.Close()

    End Sub

    ''' <summary>
    ''' Fills two lists. lvRoutes gets this record's routing stages in [ORDER] sequence, and
    ''' lvRouteChoices gets every route stage sorted by code to choose from. In lvRoutes the row's
    ''' SYSID sits in subitem 4, while in lvRouteChoices the stage's SYSID sits in subitem 3.
    ''' </summary>
    Private Sub UpdateRouting(ByVal RecNo As Long)
        Dim myRS As New Recordset
        Dim myRS1 As New Recordset
        Dim mySQL As String

        Dim myListViewItem As ListViewItem


        Try
            lvRoutes.Items.Clear()
        Catch ex As Exception

        End Try
        UpdateCode(RecNo)
        mySQL = "SELECT s3STOCKROUTING.sSTOCKID AS STOCKID, s3STOCKROUTING.sSTAGE AS STAGEID, s3STOCKROUTING.sTIME AS DATETIME, "
        mySQL += "s3STOCKROUTING.SYSID, s3ROUTESTAGES.rROUTECODE AS ROUTECODE, "
        mySQL += "s3ROUTESTAGES.rROUTEDESCRIPTION AS ROUTEDESC, s3ROUTESTAGES.rRouteCost AS ROUTECOST "
        mySQL += "FROM s3STOCKROUTING LEFT OUTER JOIN "
        mySQL += "s3ROUTESTAGES ON s3STOCKROUTING.sSTAGE = s3ROUTESTAGES.SYSID "
        mySQL += "WHERE s3STOCKROUTING.sSTOCKID = " & RecNo.ToString & " ORDER BY [ORDER]"
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Try
            If myRS.RecordCount > 0 Then
                myRS.MoveFirst()
                Do While Not myRS.EOF

                    myListViewItem = New ListViewItem(s3GBCode.FixNull(myRS.Fields("ROUTECODE").Value))
                    myListViewItem.Checked = False
                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("ROUTEDESC").Value))
                    ' The stage time is formatted as day/month/year 24-hour time before FixNull is
                    ' applied.
                    myListViewItem.SubItems.Add(s3GBCode.FixNull(Format(myRS.Fields("DATETIME").Value, "dd/MM/yyyy HH:mm")))
                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("ROUTECOST").Value))
                    myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("SYSID").Value))
                    lvRoutes.Items.Add(myListViewItem)
                    myRS.MoveNext()
                Loop
            End If
        Catch ex As Exception
        End Try
        ' The same recordset object is closed here and reused for the second query.
        myRS.Close()


        Try
            lvRouteChoices.Items.Clear()
        Catch ex As Exception

        End Try

        ' This query is outside any Try, so an error here reaches the caller.
        mySQL = "SELECT * FROM s3ROUTESTAGES ORDER BY rROUTECODE"
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            myRS.MoveFirst()
            Do While Not myRS.EOF

                myListViewItem = New ListViewItem(s3GBCode.FixNull(myRS.Fields("rROUTECODE").Value))
                myListViewItem.Checked = False
                myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("rROUTEDESCRIPTION").Value))
                myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("rROUTECOST").Value))
                myListViewItem.SubItems.Add(s3GBCode.FixNull(myRS.Fields("SYSID").Value))
                lvRouteChoices.Items.Add(myListViewItem)
                myRS.MoveNext()
            Loop

        End If
        myRS.Close()
    End Sub

    ''' <summary>
    ''' Lists the range-costing rows of stock item RecNo, one per range, sorted by range name, with
    ''' the costing row's SYSID and the range ID as subitems. The inner join drops rows whose range
    ''' no longer exists.
    ''' </summary>
    Private Sub UpdateLevels(ByVal RecNo As Long)
        Call ClearRangeLevelInfo()
        Dim myRS As New Recordset
        Dim mySQL As String = ""
        Dim myListViewItem As ListViewItem

        Try
            lvRangeLevels.Items.Clear()
        Catch ex As Exception

        End Try

        UpdateCode(RecNo)
        mySQL = "SELECT a.*,b.[rRANGENAME] FROM s3STOCKRANGECOSTING a INNER JOIN s3RANGES b ON b.SYSID=a.sRANGEID where sSTOCKID=" & RecNo.ToString & " ORDER BY b.rRANGENAME"
        myRS.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            Try
                myRS.MoveFirst()

                Do While Not myRS.EOF()
                    Dim myRangeName As String
                    myRangeName = myRS.Fields("rRANGENAME").Value
                    myListViewItem = New ListViewItem(myRangeName)

                    myListViewItem.SubItems.Add(myRS.Fields("SYSID").Value)
                    myListViewItem.SubItems.Add(myRS.Fields("sRANGEID").Value)
                    lvRangeLevels.Items.Add(myListViewItem)
                    myRS.MoveNext()
                Loop
            Catch ex As Exception
                ' A read error shows a message box but keeps any rows already added.
                cMsgBoxOK("Ok", "There was an Error Populating the Range Level List View.", "Error", False, False)
            End Try
            ' After loading, the current text of the range search box is passed to SearchListView
            ' for column 0; this is skipped when the record has no ranges.
            SearchListView(txtFindRangeLvl.Text, lvRangeLevels, 0)
        End If
        myRS.Close()

    End Sub

    ''' <summary>
    ''' Returns the name of the range with SYSID rangeSysID, or "no data" if the query fails. When
    ''' no row matches, ExecuteScalar returns Nothing, and that is what the caller gets.
    ''' </summary>
    Private Function getRangeName(ByVal rangeSysID As Long) As String
        Dim sSQL As String = "SELECT TOP 1 rRANGENAME from s3RANGES where SYSID=" & rangeSysID.ToString
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = sSQL
        Dim rng As String
        Try
            rng = cmd.ExecuteScalar
        Catch ex As Exception
            rng = "no data"
        End Try
        Return rng
    End Function

#End Region

End Class
