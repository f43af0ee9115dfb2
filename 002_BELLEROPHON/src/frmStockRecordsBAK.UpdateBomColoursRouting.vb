' Fills the stock-record form's panels for one stock record ID: an added/modified audit line, the
' bill of materials list and tree, colour options, routing stages and range levels. UpdateBom,
' UpdateColours, UpdateRouting and UpdateLevels each clear their list view, call UpdateCode, then
' open an ADODB recordset on myDad.myConnection with the ID joined into the SQL text and copy it
' row by row into ListViewItems. UpdateBom then rebuilds tvBom through the recursive UpdateTVBom,
' which uses PartCount, GetCodeAndDescription and ReleaseBomKey to decide the shape of each
' branch. Several steps swallow errors in empty Catch blocks, so a failure partway leaves a list
' partly filled.
Imports GrFingerXLib
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraLayout
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraTreeList
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes one line to tbUserInfo naming who added and who last modified the record, with dates
    ''' as dd/MM/yyyy and times as HH:mm. s3STAFF is joined twice, once under the alias s3STAFF_1
    ''' for the adder. The modify fields are wrapped in ISNULL, so a record that was never modified
    ''' gives empty strings there. When no row matches, tbUserInfo keeps its old text.
    ''' </summary>
    Private Sub UpdateUserInfo(ByRef myID As Long)
        Dim rst As New ADODB.Recordset, SQL As String = ""
        Try
            SQL = "SELECT s3STAFF_1.FORENAME AS ADDFORENAME, s3STAFF_1.SURNAME AS ADDSURNAME, s3STOCKMASTER.sDATEADD AS DATEADD, s3STOCKMASTER.sTIMEADD AS TIMEADD, ISNULL(s3STAFF.FORENAME, '') AS MODFORENAME, ISNULL(s3STAFF.SURNAME, ''"
            SQL = SQL & ") AS MODSURNAME, ISNULL(s3STOCKMASTER.sDATEMOD, '') AS DATEMOD, ISNULL(s3STOCKMASTER.sTIMEMOD, ''"
            SQL = SQL & ") AS TIMEMOD FROM s3STOCKMASTER LEFT OUTER JOIN s3STAFF ON s3STOCKMASTER.sUSERMOD = s3STAFF.USERid LEFT OUTER JOIN s3STAFF AS s3STAFF_1 ON s3STOCKMASTER.sUSERADD = s3STAFF_1.USERid"
            SQL = SQL & " WHERE s3STOCKMASTER.SYSID=" & myID.ToString
            ' A keyset cursor is used so that RecordCount returns a real count; a forward-only ADO
            ' cursor reports -1.
            rst.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            If rst.RecordCount > 0 Then
                tbUserInfo.Text = "Add By:" + rst.Fields("ADDFORENAME").Value + " " + rst.Fields("ADDSURNAME").Value + " ("
                tbUserInfo.Text = tbUserInfo.Text & Format(rst.Fields("DATEADD").Value, "dd/MM/yyyy") & " " & Format(rst.Fields("TIMEADD").Value, "HH:mm") & ") "
                tbUserInfo.Text = tbUserInfo.Text + "Mod By:" + rst.Fields("MODFORENAME").Value + " " + rst.Fields("MODSURNAME").Value + " ("
                tbUserInfo.Text = tbUserInfo.Text & Format(rst.Fields("DATEMOD").Value, "dd/MM/yyyy") & " " & Format(rst.Fields("TIMEMOD").Value, "HH:mm") & ")"

            End If
        Catch ex As Exception
            tbUserInfo.Text = "Could not retrieve info"
        End Try
        rst.Close()
    End Sub

    ''' <summary>
    ''' Returns "code : short description" from the first description row, for example "AB1 :
    ''' Frame". When there is no row, MoveFirst throws, the error is caught and the result is the
    ''' empty string.
    ''' </summary>
    Private Function GetCodeAndDescription(ByVal RecNo As Long) As String
        Dim rstChild As New ADODB.Recordset, SQL As String, Desc As String = ""
        SQL = "SELECT * FROM s3STOCKDESCRIPTION where sStockID=" & RecNo.ToString
        rstChild.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenForwardOnly)
        Try
            rstChild.MoveFirst()
            Desc = s3GBCode.FixNull(rstChild.Fields("sOURCODE").Value) _
          & " : " & s3GBCode.FixNull(rstChild.Fields("sSHORTDESC").Value)
        Catch ex As Exception

        End Try
        rstChild.Close()
        GetCodeAndDescription = Desc
    End Function


    ''' <summary>
    ''' Counts the BOM lines whose parent is bSTOCKID, so a result above 1 means the item has
    ''' several parts of its own. Any failure leaves the result at 0.
    ''' </summary>
    Private Function PartCount(ByVal bSTOCKID As Long) As Integer
        PartCount = 0
        Try
            Dim myCmd As New OleDbCommand, SQL As String
            myCmd.Connection = myDad.myOleConnection
            SQL = "SELECT COUNT(SYSID) from s3BILLOFMATERIALS WHERE bSTOCKID=" & bSTOCKID.ToString
            myCmd.CommandText = SQL
            PartCount = myCmd.ExecuteScalar
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Builds the BOM tree under the node keyed "K" &amp; nodeno, recursing once per level. Keys
    ''' encode depth only, so before a branch is added the older nodes of its key give the key up,
    ''' and Find(..., True)(0) attaches to the branch just added.
    ''' </summary>
    Private Sub UpdateTVBom(ByVal RecNo As Long, ByVal nodeno As Integer)
        ' Column 0 of each row holds a child stock ID, which is the ID used for every lookup and
        ' recursion. Each node's text is column 1, " x ", the code and description, " - ", then
        ' column 2.
        Dim lv1 As ListView, i As Integer
        lv1 = GetJustMyParts(RecNo, myDad)
        For i = 0 To lv1.Items.Count - 1
            ' A child with more than one part of its own becomes a keyed branch at the next depth,
            ' and the method recurses into it.
            If PartCount(CLng(lv1.Items(i).SubItems(0).Text)) > 1 Then
                Dim txt As String = lv1.Items(i).SubItems(1).Text + " x " + GetCodeAndDescription(CLng(lv1.Items(i).SubItems(0).Text)) + " - " + lv1.Items(i).SubItems(2).Text
                Dim nodekey As String = "K" & (nodeno + 1).ToString
                ' Releasing the key first matters because Find(..., True)(0) returns the first
                ' match in tree order. Otherwise the recursion would attach grandchildren to an
                ' older branch at the same depth.
                ReleaseBomKey(nodekey)
                ' The K0 root must already exist, which UpdateBom ensures. Recursion only releases
                ' keys deeper than nodeno, so this call's parent keeps its key after a branch
                ' returns.
                tvBom.Nodes.Find("K" & nodeno.ToString, True)(0).Nodes.Add(nodekey, txt)
                UpdateTVBom(CLng(lv1.Items(i).SubItems(0).Text), nodeno + 1)
                ' Works like Continue For and skips the single-part checks below.
                GoTo nextNode
            End If
            ' Reached only when the child has at most one part; lv2 holds those parts.
            Dim lv2 As ListView
            lv2 = GetJustMyParts(CLng(lv1.Items(i).SubItems(0).Text), myDad)
            ' A child with no parts is added as an unkeyed leaf.
            If lv2.Items.Count < 1 Then
                Dim txt As String = lv1.Items(i).SubItems(1).Text + " x " + GetCodeAndDescription(CLng(lv1.Items(i).SubItems(0).Text)) + " - " + lv1.Items(i).SubItems(2).Text
                tvBom.Nodes.Find("K" & nodeno.ToString, True)(0).Nodes.Add(txt)
                GoTo nextNode
            End If
            ' When the child's only part has several parts of its own, the child is still treated
            ' as a branch, and the recursion starts from the child.
            If PartCount(CLng(lv2.Items(0).SubItems(0).Text)) > 1 Then
                Dim txt As String = lv1.Items(i).SubItems(1).Text + " x " + GetCodeAndDescription(CLng(lv1.Items(i).SubItems(0).Text)) + " - " + lv1.Items(i).SubItems(2).Text
                Dim nodekey As String = "K" & (nodeno + 1).ToString
                ReleaseBomKey(nodekey)
                tvBom.Nodes.Find("K" & nodeno.ToString, True)(0).Nodes.Add(nodekey, txt)
                UpdateTVBom(CLng(lv1.Items(i).SubItems(0).Text), nodeno + 1)
                GoTo nextNode
            End If
            ' When the child's single part is the child itself, it is shown as a plain leaf.
            If lv1.Items(i).SubItems(0).Text = lv2.Items(0).SubItems(0).Text Then
                Dim txt As String = lv1.Items(i).SubItems(1).Text + " x " + GetCodeAndDescription(CLng(lv2.Items(0).SubItems(0).Text)) + " - " + lv1.Items(i).SubItems(2).Text
                tvBom.Nodes.Find("K" & nodeno.ToString, True)(0).Nodes.Add(txt)
            Else
                ' Otherwise the child gets the next-depth key but is not recursed into, so its
                ' single part is not shown under it.
                Dim txt As String = lv1.Items(i).SubItems(1).Text + " x " + GetCodeAndDescription(CLng(lv1.Items(i).SubItems(0).Text)) + " - " + lv1.Items(i).SubItems(2).Text
                Dim nodekey As String = "K" & (nodeno + 1).ToString
                tvBom.Nodes.Find("K" & nodeno.ToString, True)(0).Nodes.Add(nodekey, txt)
            End If
nextNode:
        Next
    End Sub

    ''' <summary>
    ''' Clears the Name of every node anywhere in tvBom that carries this key. Node text is
    ''' untouched, so only later Find lookups are affected.
    ''' </summary>
    Private Sub ReleaseBomKey(ByVal nodekey As String)
        For Each n As System.Windows.Forms.TreeNode In tvBom.Nodes.Find(nodekey, True)
            n.Name = ""
        Next
    End Sub

    ''' <summary>
    ''' Fills lvBOM with one row per description row of each BOM line's child, in bCHILDORDER then
    ''' SYSID order, and then rebuilds tvBom from scratch.
    ''' </summary>
    Private Sub UpdateBom(ByVal RecNo As Long)
        Dim rst As New ADODB.Recordset, rstChild As New ADODB.Recordset, SQL As String, item As ListViewItem
        Try
            lvBOM.Items.Clear()
        Catch ex As Exception

        End Try
        UpdateCode(RecNo)
        'populate bom stuff
        SQL = "SELECT b.*,h.hCODE FROM s3BILLOFMATERIALS b LEFT OUTER JOIN s3ORDERHANDING h ON b.bHANDING=h.SYSID where bStockID=" & RecNo.ToString
        SQL = SQL & " ORDER BY b.bCHILDORDER, b.SYSID"
        rst.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Try
            rst.MoveFirst()
            Do Until rst.EOF
                ' MADEIN becomes 'Y' only when sMADEIN is the text 'True'; anything else,
                ' including null, gives 'N'.
                SQL = "SELECT *,MADEIN = CASE sMADEIN WHEN 'True' then 'Y' else 'N' END FROM s3STOCKDESCRIPTION "
                SQL = SQL & "LEFT OUTER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID "
                SQL = SQL & "WHERE s3STOCKDESCRIPTION.sSTOCKID=" & rst.Fields("bCHILD").Value.ToString
                rstChild.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                ' A child with no description row adds nothing and the list carries on with the
                ' next line.
                If Not rstChild.EOF Then rstChild.MoveFirst()
                Do Until rstChild.EOF
                    ' Column order: description, our code, child stock ID, BOM line SYSID, X, Y,
                    ' Z, quantity, handing code, made-in flag.
                    item = New ListViewItem(FixNull(rstChild.Fields("sDESCRIPTION").Value))
                    item.Checked = False
                    item.SubItems.Add(FixNull(rstChild.Fields("sOURCODE").Value))
                    item.SubItems.Add(FixNull(rstChild.Fields("sSTOCKID").Value))
                    item.SubItems.Add(FixNull(rst.Fields("SYSID").Value))
                    item.SubItems.Add(FixNullDbl(rstChild.Fields("sX").Value))
                    item.SubItems.Add(FixNullDbl(rstChild.Fields("sY").Value))
                    item.SubItems.Add(FixNullDbl(rstChild.Fields("sZ").Value))
                    item.SubItems.Add(FixNullInt(rst.Fields("bQTY").Value))
                    item.SubItems.Add(FixNull(rst.Fields("hCODE").Value))
                    item.SubItems.Add(FixNull(rstChild.Fields("MADEIN").Value))
                    lvBOM.Items.Add(item)
                    rstChild.MoveNext()
                Loop
                ' rstChild is reused for every BOM line, so it must be closed before the next
                ' Open.
                rst.MoveNext()
                rstChild.Close()
            Loop
        Catch ex As Exception

        End Try
        ' The tree is rebuilt even when the list loop stopped early on an error.
        rst.Close()
        tvBom.Nodes.Clear()
        ' The root is keyed "K0" because UpdateTVBom looks its parent up as "K" & 0 on the first
        ' call.
        tvBom.Nodes.Add("K0", lProductCode.Text)
        UpdateTVBom(RecNo, 0)
        ' Only the root is expanded; deeper branches stay collapsed.
        tvBom.Nodes(0).Expand()
    End Sub


    ''' <summary>
    ''' Lists the colours linked to this stock item whose colour is marked available, sorted by
    ''' colour name.
    ''' </summary>
    Private Sub UpdateColours(ByVal RecNo As Long)
        Dim rst As New ADODB.Recordset, rstChild As New ADODB.Recordset, SQL As String
        Dim item As ListViewItem, Cost As String
        Call ClearColourLevelInfo()
        Try
            lvColours.Items.Clear()
        Catch ex As Exception

        End Try
        UpdateCode(RecNo)
        'populate colour stuff
        SQL = "SELECT *,s3STOCKCOLOURS.SYSID AS ID FROM s3STOCKCOLOURS LEFT OUTER JOIN "
        SQL = SQL & "s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID "
        SQL = SQL & "WHERE sSTOCKID=" & RecNo.ToString & "AND s3COLOURS.cAVAILABLE='True' ORDER BY cNAME"
        rst.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Try
            rst.MoveFirst()
            Do Until rst.EOF
                ' The colour row is read again by sCOLOURID to get its description; every other
                ' column comes from the joined row.
                SQL = "SELECT * FROM s3COLOURS where SYSID=" & rst.Fields("sCOLOURID").Value.ToString
                rstChild.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                If Not rstChild.EOF Then rstChild.MoveFirst()
                Do Until rstChild.EOF
                    item = New ListViewItem(FixNull(rstChild.Fields("cDESCRIPTION").Value))
                    item.Checked = False
                    ' Column 1 holds the s3STOCKCOLOURS SYSID (aliased ID), not the colour's own
                    ' SYSID.
                    item.SubItems.Add(FixNull(rst.Fields("ID").Value))
                    ' Cost is shown to two decimals with a pound sign, so 12.5 appears as
                    ' "£12.50".
                    Cost = Format(FixNullDbl(rst.Fields("sCOST").Value), "0.00")
                    item.SubItems.Add("£" + Cost.ToString)
                    item.SubItems.Add(FixNull(rst.Fields("cCODE").Value))
                    lvColours.Items.Add(item)
                    rstChild.MoveNext()
                Loop
                rst.MoveNext()
                rstChild.Close()
            Loop
        Catch ex As Exception

        End Try
        rst.Close()
    End Sub

    ''' <summary>
    ''' Fills two lists: lvRoutes with the stages assigned to this stock item in [ORDER] order, and
    ''' lvRouteChoices with every route stage sorted by code.
    ''' </summary>
    Private Sub UpdateRouting(ByVal RecNo As Long)
        Dim rst As New ADODB.Recordset, rstChild As New ADODB.Recordset, SQL As String, item As ListViewItem, itemC As ListViewItem
        Try
            lvRoutes.Items.Clear()
        Catch ex As Exception

        End Try
        UpdateCode(RecNo)
        'populate route choices stuff
        SQL = "SELECT s3STOCKROUTING.sSTOCKID AS STOCKID, s3STOCKROUTING.sSTAGE AS STAGEID, s3STOCKROUTING.sTIME AS DATETIME, "
        SQL = SQL & "s3STOCKROUTING.SYSID, s3ROUTESTAGES.rROUTECODE AS ROUTECODE, "
        SQL = SQL & "s3ROUTESTAGES.rROUTEDESCRIPTION AS ROUTEDESC, s3ROUTESTAGES.rRouteCost AS ROUTECOST "
        SQL = SQL & "FROM s3STOCKROUTING LEFT OUTER JOIN "
        SQL = SQL & "s3ROUTESTAGES ON s3STOCKROUTING.sSTAGE = s3ROUTESTAGES.SYSID "
        SQL = SQL & "WHERE s3STOCKROUTING.sSTOCKID = " & RecNo.ToString & " ORDER BY [ORDER]"
        rst.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        Try
            If rst.RecordCount > 0 Then
                rst.MoveFirst()
                Do Until rst.EOF
                    item = New ListViewItem(FixNull(rst.Fields("ROUTECODE").Value))
                    item.Checked = False
                    item.SubItems.Add(FixNull(rst.Fields("ROUTEDESC").Value))
                    ' The stage time is shown as dd/MM/yyyy HH:mm.
                    item.SubItems.Add(FixNull(Format(rst.Fields("DATETIME").Value, "dd/MM/yyyy HH:mm")))
                    item.SubItems.Add(FixNull(rst.Fields("ROUTECOST").Value))
                    ' The routing row's SYSID is kept as the last column so the row can be traced
                    ' back to s3STOCKROUTING.
                    item.SubItems.Add(FixNull(rst.Fields("SYSID").Value))
                    lvRoutes.Items.Add(item)
                    rst.MoveNext()
                Loop
            End If
        Catch ex As Exception

        End Try
        rst.Close()

        Try
            lvRouteChoices.Items.Clear()
        Catch ex As Exception

        End Try
        SQL = "SELECT * FROM s3ROUTESTAGES ORDER BY rROUTECODE"
        ' Unlike the first query, this one is outside any Try, so errors here reach the caller.
        rst.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If rst.RecordCount > 0 Then
            rst.MoveFirst()
            Do Until rst.EOF
                itemC = New ListViewItem(FixNull(rst.Fields("rROUTECODE").Value))
                itemC.Checked = False
                itemC.SubItems.Add(FixNull(rst.Fields("rROUTEDESCRIPTION").Value))
                itemC.SubItems.Add(FixNull(rst.Fields("rROUTECOST").Value))
                itemC.SubItems.Add(FixNull(rst.Fields("SYSID").Value))
                lvRouteChoices.Items.Add(itemC)
                rst.MoveNext()
            Loop
        End If
        rst.Close()
    End Sub


    ''' <summary>
    ''' Lists the range costing rows for this stock item with their range names, sorted by name. The
    ''' inner join drops costing rows whose range no longer exists.
    ''' </summary>
    Private Sub UpdateLevels(ByVal RecNo As Long)
        Dim rst As New ADODB.Recordset, SQL As String = "", item As ListViewItem
        Call ClearRangeLevelInfo()
        Try
            lvRangeLevels.Items.Clear()
        Catch ex As Exception

        End Try
        UpdateCode(RecNo)
        'populate RangeLevels stuff
        SQL = "SELECT a.*,b.[rRANGENAME] FROM s3STOCKRANGECOSTING a INNER JOIN s3RANGES b ON b.SYSID=a.sRANGEID "
        SQL = SQL & "where sSTOCKID=" & RecNo.ToString & " ORDER BY b.rRANGENAME"
        rst.Open(SQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If rst.RecordCount > 0 Then

            Dim txt As String
            Try
                rst.MoveFirst()

                Do Until rst.EOF
                    txt = rst.Fields("rRANGENAME").Value
                    item = New ListViewItem(txt)
                    ' Columns after the name are the costing row SYSID, then the range ID.
                    item.SubItems.Add(rst.Fields("SYSID").Value)
                    item.SubItems.Add(rst.Fields("sRANGEID").Value)
                    lvRangeLevels.Items.Add(item)
                    rst.MoveNext()
                Loop
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Populating the Range Level List View.", "Error", False, False)
            End Try

            ' Reapplies the current txtFindRangeLvl text to column 0 through SearchListView, and
            ' only when rows were found.
            SearchListView(txtFindRangeLvl.Text, lvRangeLevels, 0)
        End If
        rst.Close()
    End Sub

    ''' <summary>
    ''' Returns the first range name for the SysID. On an error it returns "no data"; when no row
    ''' matches, ExecuteScalar returns Nothing.
    ''' </summary>
    Private Function getRangeName(ByVal rangeSysID As Long) As String
        Dim mycmd As OleDbCommand
        Dim SQL As String = "SELECT TOP 1 rRANGENAME from s3RANGES where SYSID=" & rangeSysID.ToString
        mycmd = New OleDbCommand
        mycmd.Connection = myDad.myOleConnection
        mycmd.CommandText = SQL

        Try
            getRangeName = mycmd.ExecuteScalar

        Catch ex As Exception
            getRangeName = "no data"
        End Try
    End Function


End Class
