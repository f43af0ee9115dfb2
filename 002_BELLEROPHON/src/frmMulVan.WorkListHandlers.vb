' Builds the routing work lists for mullions, specials and spray shop parts from live orders whose
' activation date falls between dtpFrom and dtpTo. Each finder saves one s3FOROUTES row per
' matching part with status 0 and adds the order line SYSID to arrORDLINEIDS. Once the finders
' have run, AssignOrdIDs sets sROUTES to 'True' on those order lines, so a later Create run skips
' them. The list views show status 0 or 1 rows of one type, the done buttons move rows to status 2
' with today's date, and undo puts them back to status 0. SaveData and UpdateData turn their
' arguments into INSERT and UPDATE text and run it on myDad.myOleConnection.
Imports System.Data.OleDb
Partial Public Class frmMulVan
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents btnRefVen As System.Windows.Forms.Button
    Friend WithEvents btnRefMull As System.Windows.Forms.Button
    Friend WithEvents cmsCopy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnRefSpec As System.Windows.Forms.Button
    Friend WithEvents btnRefSpray As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' Finds mullion parts in the bill of materials of live order lines and queues each one in
    ''' s3FOROUTES. The two filter strings are appended in order after the fixed WHERE text, so each
    ''' must be empty or start with AND. The caller must reset arrORDLINEIDS before the first finder
    ''' runs.
    ''' </summary>
    Private Sub GetMullions(ByVal myMainType As String, ByVal myOrdType As String)
        lvMull.Items.Clear()
        Dim myDR As ADODB.Recordset
        Dim mySQL As String = ""
        myDR = New ADODB.Recordset
        Dim strFROP As String = "NO"

        '------------------------------------------PICK OUT PARTS in main body
        mySQL = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3COLOURS.cNAME, "
        mySQL &= "s3ORDERDETAIL.sQTY AS QTY, s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3STOCKDESCRIPTION.sMADEIN, "
        mySQL &= "s3STOCKDESCRIPTION.sSTOCKID, s3ORDERDETAIL.SYSID "
        mySQL &= "FROM s3COLOURS RIGHT OUTER JOIN "
        mySQL &= "s3STOCKSTRUCTURE INNER JOIN "
        mySQL &= "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
        mySQL &= "s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID RIGHT OUTER JOIN "
        mySQL &= "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD RIGHT OUTER JOIN "
        mySQL &= "s3ORDERS INNER JOIN "
        mySQL &= "s3ORDERDETAIL INNER JOIN "
        mySQL &= "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
        mySQL &= "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID LEFT OUTER JOIN "
        mySQL &= "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID LEFT OUTER JOIN "
        mySQL &= "s3ORDERTYPELEVEL1 ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID ON "
        mySQL &= "s3BILLOFMATERIALS.bSTOCKID = s3ORDERDETAIL.sITEM ON s3COLOURS.SYSID = s3ORDERDETAIL.sCARCASS "
        ' Only order lines whose sROUTES is NULL or 'False' are picked up. AssignOrdIDs sets it to
        ' 'True', which keeps a line from being queued twice by later runs.
        mySQL &= "WHERE (ISNULL(sROUTES,'False')='False') AND "
        ' Both dates are written as quoted MM/dd/yyyy literals and compared with >= and <=, so
        ' both ends of the range are included.
        mySQL &= "(s3ORDERINFO.sACTDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND (s3ORDERINFO.sACTDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') "
        ' Only live orders and material type 3 rows are taken. Because sTYPE is tested in the
        ' WHERE clause, rows with no matching material type drop out even though the join is
        ' outer.
        mySQL &= "AND (s3ORDERS.ORDSTATUS = " & cnstLIVEORDER & ") AND (s3MATERIALTYPE.sTYPE = 3) "
        mySQL &= myMainType & myOrdType
        ' A keyset cursor is used so that RecordCount returns the real row count, which the loop
        ' below tests before it moves.
        myDR.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Dim ST As String
        Dim ArrayLen As Int32
        Try
            If myDR.RecordCount > 0 Then
                myDR.MoveFirst()
                While Not myDR.EOF
                    ' Save to s3forouts
                    ST = GetNewSeed(myDad).ToString & "," & myDR.Fields("SYSID").Value.ToString _
                    & ",0,'MULLION'," & myDR.Fields("sSTOCKID").Value.ToString
                    ' Writes one queue row as new seed, order line SYSID, status 0, type
                    ' 'MULLION', part stock id. For example, seed 501, SYSID 42 and stock id 7
                    ' give the values 501,42,0,'MULLION',7.
                    SaveData("s3FOROUTES", "SYSID,ORDLINEID,STATUS,TYPE,PARTID", ST)

                    ' Add to an array
                    ArrayLen = arrORDLINEIDS.GetUpperBound(0) + 1
                    ' The array grows by one per row. After btnCreate_Click's ReDim to -1 the
                    ' upper bound is -1, so the first row lands at index 0.
                    ReDim Preserve arrORDLINEIDS(ArrayLen)
                    ' The SYSID is stored here so AssignOrdIDs can flag this order line once all
                    ' the finders have run.
                    arrORDLINEIDS(ArrayLen).ID = FixNullInt((myDR.Fields("SYSID").Value))

                    myDR.MoveNext()
                End While
            End If
        Catch ex As Exception
            ' An error stops the loop at the failing row. Rows saved before it stay in s3FOROUTES
            ' and their ids stay in the array, so those lines are still flagged later.
            cMsgBoxOK("Ok", "Error Getting Mullions.", "Error", False, False)
        End Try
        ' The recordset is closed whether or not the loop failed, before the list is reloaded from
        ' s3FOROUTES.
        myDR.Close()

        ' Show in list
        RefreshMullionList(Me.lvMull, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
    End Sub


    ''' <summary>
    ''' Queues parts whose bill of materials child is routed through the AN, IX, SWC or SPL stage,
    ''' using the same date, status and filter rules as GetMullions.
    ''' </summary>
    Private Sub GetSpecials(ByVal myMainType As String, ByVal myOrdType As String)
        lvSpecials.Items.Clear()
        Dim myDR As ADODB.Recordset
        Dim mySQL As String = ""
        myDR = New ADODB.Recordset

        '------------------------------------------'------------------------------------------
        mySQL = "SELECT s3ORDERDETAIL.sORDERID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, "
        mySQL &= "s3ORDERHANDING.hCODE, s3RANGES.rRANGENAME, s3COLOURS.cNAME, s3STOCKSTRUCTURE.sX, "
        mySQL &= "s3STOCKSTRUCTURE.sY, s3ORDERDETAIL.sQTY, s3ROUTESTAGES.rROUTECODE, "
        mySQL &= "s3ROUTESTAGES.rROUTEDESCRIPTION, s3ORDERDETAIL.SYSID, s3STOCKDESCRIPTION.sSTOCKID "
        mySQL &= "FROM s3COLOURS LEFT OUTER JOIN "
        mySQL &= "s3ORDERTYPELEVEL1 RIGHT OUTER JOIN "
        mySQL &= "s3ORDERTYPELEVEL3 RIGHT OUTER JOIN "
        mySQL &= "s3ORDERS INNER JOIN "
        mySQL &= "s3ORDERDETAIL INNER JOIN "
        mySQL &= "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
        mySQL &= "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
        mySQL &= "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN "
        mySQL &= "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID ON s3ORDERTYPELEVEL3.SYSID = s3ORDERTYPE.sLEVEL3 ON "
        mySQL &= "s3ORDERTYPELEVEL1.SYSID = s3ORDERTYPE.sLEVEL1 LEFT OUTER JOIN "
        mySQL &= "s3ROUTESTAGES RIGHT OUTER JOIN "
        mySQL &= "s3STOCKSTRUCTURE INNER JOIN "
        mySQL &= "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
        mySQL &= "s3STOCKROUTING RIGHT OUTER JOIN "
        mySQL &= "s3BILLOFMATERIALS ON s3STOCKROUTING.sSTOCKID = s3BILLOFMATERIALS.bCHILD ON "
        mySQL &= "s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD ON s3ROUTESTAGES.SYSID = s3STOCKROUTING.sSTAGE ON "
        mySQL &= "s3ORDERDETAIL.sITEM = s3BILLOFMATERIALS.bSTOCKID ON s3COLOURS.SYSID = s3ORDERDETAIL.sCARCASS "
        ' Each routing row that matches gives its own result row. A part routed through two of
        ' these stages is therefore saved twice, and its order line id is added twice.
        mySQL &= "WHERE (s3ROUTESTAGES.rROUTECODE = 'AN' OR "
        mySQL &= "s3ROUTESTAGES.rROUTECODE = 'IX' OR "
        mySQL &= "s3ROUTESTAGES.rROUTECODE = 'SWC' OR "
        mySQL &= "s3ROUTESTAGES.rROUTECODE = 'SPL') AND "
        mySQL &= "(ISNULL(sROUTES,'False')='False') AND (s3ORDERINFO.sACTDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND "
        mySQL &= "(s3ORDERINFO.sACTDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') AND s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & " "
        mySQL &= myMainType & myOrdType
        myDR.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Dim ST As String
        Dim ArrayLen As Int32
        Try
            If myDR.RecordCount > 0 Then
                myDR.MoveFirst()
                While Not myDR.EOF
                    ' Save to s3forouts
                    ST = GetNewSeed(myDad).ToString & "," & myDR.Fields("SYSID").Value.ToString _
                    & ",0,'SPECIALS'," & myDR.Fields("sSTOCKID").Value.ToString
                    ' Writes the same value layout as the mullion rows, with the type 'SPECIALS'.
                    ' RefreshSpecialList selects on that type.
                    SaveData("s3FOROUTES", "SYSID,ORDLINEID,STATUS,TYPE,PARTID", ST)

                    ' Add to an array
                    ArrayLen = arrORDLINEIDS.GetUpperBound(0) + 1
                    ReDim Preserve arrORDLINEIDS(ArrayLen)
                    arrORDLINEIDS(ArrayLen).ID = FixNullInt((myDR.Fields("SYSID").Value))

                    myDR.MoveNext()
                End While
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Specials.", "Error", False, False)
        End Try
        myDR.Close()
        ' Show in list
        RefreshSpecialList(Me.lvSpecials, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
    End Sub

    ''' <summary>
    ''' Queues parts whose bill of materials child is routed through the SSHOP stage. The query and
    ''' filters match GetSpecials apart from the stage code.
    ''' </summary>
    Private Sub GetSprayShop(ByVal myMainType As String, ByVal myOrdType As String)
        lvSpray.Items.Clear()
        Dim myDR As ADODB.Recordset
        Dim mySQL As String = ""
        myDR = New ADODB.Recordset

        '------------------------------------------'------------------------------------------
        mySQL = "SELECT s3ORDERDETAIL.sORDERID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, "
        mySQL &= "s3ORDERHANDING.hCODE, s3RANGES.rRANGENAME, s3COLOURS.cNAME, s3STOCKSTRUCTURE.sX, "
        mySQL &= "s3STOCKSTRUCTURE.sY, s3ORDERDETAIL.sQTY, s3ROUTESTAGES.rROUTECODE, "
        mySQL &= "s3ROUTESTAGES.rROUTEDESCRIPTION, s3ORDERDETAIL.SYSID, s3STOCKDESCRIPTION.sSTOCKID "
        mySQL &= "FROM s3COLOURS LEFT OUTER JOIN "
        mySQL &= "s3ORDERTYPELEVEL1 RIGHT OUTER JOIN "
        mySQL &= "s3ORDERTYPELEVEL3 RIGHT OUTER JOIN "
        mySQL &= "s3ORDERS INNER JOIN "
        mySQL &= "s3ORDERDETAIL INNER JOIN "
        mySQL &= "s3ORDERINFO ON s3ORDERDETAIL.sORDERID = s3ORDERINFO.sORDERID ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN "
        mySQL &= "s3RANGES ON s3ORDERDETAIL.sRANGE = s3RANGES.SYSID LEFT OUTER JOIN "
        mySQL &= "s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN "
        mySQL &= "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID ON s3ORDERTYPELEVEL3.SYSID = s3ORDERTYPE.sLEVEL3 ON "
        mySQL &= "s3ORDERTYPELEVEL1.SYSID = s3ORDERTYPE.sLEVEL1 LEFT OUTER JOIN "
        mySQL &= "s3ROUTESTAGES RIGHT OUTER JOIN "
        mySQL &= "s3STOCKSTRUCTURE INNER JOIN "
        mySQL &= "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID RIGHT OUTER JOIN "
        mySQL &= "s3STOCKROUTING RIGHT OUTER JOIN "
        mySQL &= "s3BILLOFMATERIALS ON s3STOCKROUTING.sSTOCKID = s3BILLOFMATERIALS.bCHILD ON "
        mySQL &= "s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD ON s3ROUTESTAGES.SYSID = s3STOCKROUTING.sSTAGE ON "
        mySQL &= "s3ORDERDETAIL.sITEM = s3BILLOFMATERIALS.bSTOCKID ON s3COLOURS.SYSID = s3ORDERDETAIL.sCARCASS "
        mySQL &= "WHERE (s3ROUTESTAGES.rROUTECODE = 'SSHOP') AND "
        mySQL &= "ISNULL(sROUTES,'False')='False' AND (s3ORDERINFO.sACTDATE >= '" & Format(dtpFrom.Value, "MM/dd/yyyy") & "') AND "
        mySQL &= "(s3ORDERINFO.sACTDATE <= '" & Format(dtpTo.Value, "MM/dd/yyyy") & "') AND s3ORDERS.ORDSTATUS=" & cnstLIVEORDER & " "
        mySQL &= myMainType & myOrdType

        ' As with the other finders, the keyset cursor gives a usable RecordCount.
        myDR.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Dim ST As String
        Dim ArrayLen As Int32
        Try
            If myDR.RecordCount > 0 Then
                myDR.MoveFirst()
                While Not myDR.EOF
                    ' Save to s3forouts
                    ST = GetNewSeed(myDad).ToString & "," & myDR.Fields("SYSID").Value.ToString _
                    & ",0,'SPRAYSHOP'," & myDR.Fields("sSTOCKID").Value.ToString
                    ' Saved rows carry the type 'SPRAYSHOP'. The spray lists and the spray done
                    ' button filter on that type.
                    SaveData("s3FOROUTES", "SYSID,ORDLINEID,STATUS,TYPE,PARTID", ST)

                    ' Add to an array
                    ArrayLen = arrORDLINEIDS.GetUpperBound(0) + 1
                    ReDim Preserve arrORDLINEIDS(ArrayLen)
                    arrORDLINEIDS(ArrayLen).ID = FixNullInt((myDR.Fields("SYSID").Value))

                    myDR.MoveNext()
                End While
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Getting Sprayshop.", "Error", False, False)
        End Try
        myDR.Close()
        ' Show in list'
        RefreshSprayList(Me.lvSpray, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
    End Sub

    ''' <summary>
    ''' Runs the three finders for the chosen order type and main type, then flags every collected
    ''' order line as routed.
    ''' </summary>
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        ' The button stays disabled until the whole run finishes, so a second click cannot start
        ' an overlapping run.
        btnCreate.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        ' Single quotes are doubled so the combo text stays inside the quoted SQL literal it is
        ' placed in. For example, O'Neil becomes O''Neil.
        Dim strOrdType As String = cboxOrdType.Text.Replace("'", "''")
        Dim strMainType As String = cboxMainType.Text.Replace("'", "''")

        ' Empties the id array (upper bound -1) so only lines found in this run are flagged by
        ' AssignOrdIDs.
        ReDim arrORDLINEIDS(-1)
        ' With "ALL" the level 1 filter is left out, and only the level 3 order type restricts the
        ' rows.
        If cboxMainType.Text = "ALL" Then
            GetVeneers("AND s3ORDERTYPELEVEL3.lDESC='" & strOrdType & "'", "")
            GetSpecials("AND s3ORDERTYPELEVEL3.lDESC='" & strOrdType & "'", "")
            GetSprayShop("AND s3ORDERTYPELEVEL3.lDESC='" & strOrdType & "'", "")
        Else
            GetVeneers("AND s3ORDERTYPELEVEL3.lDESC='" & strOrdType & "' ", "AND s3ORDERTYPELEVEL1.lDESC='" & strMainType & "'")
            GetSpecials("AND s3ORDERTYPELEVEL3.lDESC='" & strOrdType & "' ", "AND s3ORDERTYPELEVEL1.lDESC='" & strMainType & "'")
            GetSprayShop("AND s3ORDERTYPELEVEL3.lDESC='" & strOrdType & "' ", "AND s3ORDERTYPELEVEL1.lDESC='" & strMainType & "'")
        End If
        ' Flagging runs after all three finders. A line found by more than one of them is still
        ' queued by each, because none of them sees another's flag.
        AssignOrdIDs()
        Cursor.Current = Cursors.Default
        btnCreate.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets sROUTES to 'True' on every collected order line, with one UPDATE per array entry. A
    ''' duplicate id simply updates the same row again.
    ''' </summary>
    Private Sub AssignOrdIDs()
        Dim lp As Int32 = 0
        ' With no entries the upper bound is -1, and the method returns without touching the
        ' database.
        If arrORDLINEIDS.GetUpperBound(0) < 0 Then Exit Sub
        For lp = 0 To arrORDLINEIDS.GetUpperBound(0)
            UpdateData("s3ORDERDETAIL", "sROUTES", "'True'", "SYSID=" & arrORDLINEIDS(lp).ID.ToString)
        Next
    End Sub

    Private Sub btnRefVen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnRefVen.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        ' Reloads the veneer list with the same open-row filter that the finders use.
        RefreshVeneerList(Me.lvVen, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        Cursor.Current = Cursors.Default
        btnRefVen.Enabled = True
    End Sub

    Private Sub lvVen_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        Try
            ' Any error from sorting is ignored, and the list keeps its current order.
            SortListView(Me.lvVen, e.Column)
        Catch : End Try
    End Sub

    Private Sub lvVen_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
    End Sub

    Private Sub lvVen_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnRefMull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnRefMull.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        RefreshMullionList(Me.lvMull, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        Cursor.Current = Cursors.Default
        btnRefMull.Enabled = True
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' SourceControl is the control the context menu was opened on. Only a list view is copied,
        ' and any other control does nothing.
        If TypeOf (Me.cmsCopy.SourceControl) Is ListView Then
            Dim lvList As ListView
            lvList = CType(Me.cmsCopy.SourceControl, ListView)
            ' The list view the menu was opened on is passed on, so the same menu item serves
            ' every list it is attached to.
            CopyListViewToClipboard(lvList)
        End If
    End Sub

    Private Sub btnRefSpec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnRefSpec.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        RefreshSpecialList(Me.lvSpecials, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        Cursor.Current = Cursors.Default
        btnRefSpec.Enabled = True
    End Sub

    Private Sub lvMull_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        Try
            SortListView(Me.lvMull, e.Column)
        Catch : End Try
    End Sub

    Private Sub lvMull_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lvSpecials_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        Try
            SortListView(Me.lvSpecials, e.Column)
        Catch : End Try
    End Sub

    Private Sub lvSpecials_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnRefSpray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnRefSpray.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        RefreshSprayList(Me.lvSpray, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        Cursor.Current = Cursors.Default
        btnRefSpray.Enabled = True
    End Sub

    Private Sub lvSpray_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        Try
            SortListView(Me.lvSpray, e.Column)
        Catch : End Try
    End Sub

    Private Sub lvSpray_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds INSERT INTO table (fields) VALUES (values) from the strings exactly as given. Callers
    ''' must quote any text values themselves, as the finders do with the type name.
    ''' </summary>
    Private Sub SaveData(ByVal myTable As String, ByVal myFields As String, ByVal myValues As String)
        Dim MyCom As New OleDb.OleDbCommand
        Dim mySQL As String = ""
        mySQL = "INSERT INTO " & myTable & " (" & myFields & ") VALUES (" & myValues & ")"
        MyCom.CommandText = mySQL
        MyCom.Connection = myDad.myOleConnection
        ' ExecuteScalar runs the statement, and its returned value is thrown away.
        MyCom.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' mySetVal goes into the SQL as it is, so text needs its own quotes (e.g. "'True'") and NULL
    ''' is passed as the bare word.
    ''' </summary>
    Private Sub UpdateData(ByVal myTable As String, ByVal mySetField As String, ByVal mySetVal As String, ByVal myWhere As String)
        Dim MyCom As New OleDb.OleDbCommand
        Dim mySQL As String = ""
        mySQL = "UPDATE " & myTable & " SET " & mySetField & "=" & mySetVal & " WHERE " & myWhere
        MyCom.CommandText = mySQL
        MyCom.Connection = myDad.myOleConnection
        MyCom.ExecuteScalar()
    End Sub

    ''' <summary>
    ''' Marks every checked open veneer item as done. Sub item 9 must hold the s3FOROUTES SYSID,
    ''' because it is used as the key of both updates.
    ''' </summary>
    Private Sub btnVenDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mylvItem As ListViewItem
        For Each mylvItem In Me.lvVen.Items
            If mylvItem.Checked = True Then
                ' MARK AS DONE AND PUT IN DATE... THEN DELETE FROM LIST
                UpdateData("s3FOROUTES", "STATUS", "2", "SYSID=" & mylvItem.SubItems(9).Text)
                ' The date is stored as MM/dd/yyyy text. The done list filter builds its date the
                ' same way, so the two strings can match.
                UpdateData("s3FOROUTES", "DATEDONE", "'" & Format(Now, "MM/dd/yyyy") & "'", "SYSID=" & mylvItem.SubItems(9).Text)
            End If
        Next
        ' The checked rows now have status 2, so reloading drops them from the open list.
        RefreshVeneerList(Me.lvVen, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        ' The done list only shows rows whose DATEDONE equals the date in dtpVen. Items marked
        ' today show up here only when the picker is on today.
        RefreshVeneerList(Me.lvVenDone, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpVen.Value, "MM/dd/yyyy") & "')")
    End Sub

    Private Sub dtpVen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Changing the picker reloads the done list for the newly chosen day.
        RefreshVeneerList(Me.lvVenDone, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpVen.Value, "MM/dd/yyyy") & "')")
    End Sub

    ''' <summary>
    ''' Undoing puts checked done items back to status 0 and clears DATEDONE, so they return to the
    ''' open veneer list.
    ''' </summary>
    Private Sub btnUndoVen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mylvItem As ListViewItem
        For Each mylvItem In Me.lvVenDone.Items
            If mylvItem.Checked = True Then
                ' MARK AS UNDONE
                UpdateData("s3FOROUTES", "STATUS", "0", "SYSID=" & mylvItem.SubItems(9).Text)
                ' Passing the bare word NULL through UpdateData clears the date, so the row no
                ' longer matches any done list date filter.
                UpdateData("s3FOROUTES", "DATEDONE", "NULL", "SYSID=" & mylvItem.SubItems(9).Text)
            End If
        Next
        RefreshVeneerList(Me.lvVen, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        RefreshVeneerList(Me.lvVenDone, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpVen.Value, "MM/dd/yyyy") & "')")
    End Sub

    ''' <summary>
    ''' Works like btnVenDone_Click for spray shop items, again keyed by the SYSID in sub item 9.
    ''' </summary>
    Private Sub btnSprayDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim mylvItem As ListViewItem
        For Each mylvItem In Me.lvSpray.Items
            If mylvItem.Checked = True Then
                ' MARK AS DONE AND PUT IN DATE... THEN DELETE FROM LIST
                UpdateData("s3FOROUTES", "STATUS", "2", "SYSID=" & mylvItem.SubItems(9).Text)
                UpdateData("s3FOROUTES", "DATEDONE", "'" & Format(Now, "MM/dd/yyyy") & "'", "SYSID=" & mylvItem.SubItems(9).Text)
            End If
        Next
        RefreshSprayList(Me.lvSpray, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        ' The spray done list is filtered by the date in dtpSpray, in the same MM/dd/yyyy text
        ' form as the saved DATEDONE.
        RefreshSprayList(Me.lvSprayDone, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpSpray.Value, "MM/dd/yyyy") & "')")
    End Sub
End Class
