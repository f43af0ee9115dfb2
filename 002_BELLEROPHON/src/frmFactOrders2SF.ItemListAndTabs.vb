' Drives the item list and tab strip of the factory orders form. Double-clicking an order takes
' its number from the first column, explodes items and handles when needed, shows the batch status
' and loads the detail lines. Checking an item line writes the drawers-made flag back to its order
' detail row, and selecting a line loads its line notes; both find the row by the SYSID in
' sub-item 14. Extra tabs, such as BOM views, are added at run time and closed by double-click or
' context menu, with the first pages kept. The date pickers keep From no later than To, and Enter
' in either one refreshes the list.
Imports System.Data.OleDb
Partial Public Class frmFactOrders2SF
    Inherits System.Windows.Forms.Form


#Region "Private SUBs n Functions"

    ''' <summary>
    ''' Only the panel's own Controls collection is walked, so text boxes inside nested containers
    ''' keep their text.
    ''' </summary>
    Private Sub ResetTextBoxs()
        For Each ctrl As Control In pOrderNo.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = ""
            End If
        Next
    End Sub

    Private Sub lviewItems_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lviewItems.DoubleClick
        Try
            ' Toggling the check raises ItemCheck, so a double-click also writes the drawers-made
            ' flag. With nothing selected, SelectedItems(0) throws and the empty Catch ignores it.
            lviewItems.SelectedItems(0).Checked = Not lviewItems.SelectedItems(0).Checked
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lviewItems_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles lviewItems.ItemCheck
        ' While myItemsRefresh is set, check changes stay in the list only and nothing is written
        ' to the database.
        If Not myItemsRefresh Then
            Try
                Dim ordSql As String = ""
                Dim myRecordset As New ADODB.Recordset
                Dim _mycmd As New OleDbCommand
                Dim mydad As frmBellerophon = Me.myDad
                Dim ItemState As Short = 0

                ' Checked maps to 1 and every other state, Indeterminate included, maps to 0 in
                ' sDRAWERSMADE.
                If e.NewValue = CheckState.Checked Then

                    ItemState = 1

                Else
                    ItemState = 0
                End If

                ' CLng makes the SYSID text numeric, so a non-numeric cell throws before any SQL
                ' is sent and the Catch below reverts the check.
                ordSql = "UPDATE s3ORDERDETAIL SET sDRAWERSMADE=" & ItemState.ToString & " WHERE SYSID=" & _
                    CLng(lviewItems.Items(e.Index).SubItems(14).Text).ToString

                _mycmd.CommandText = ordSql
                _mycmd.Connection = mydad.myOleConnection
                ' ExecuteScalar is used only to run the UPDATE; its return value is ignored.
                _mycmd.ExecuteScalar()

            Catch ex As Exception
                ' Reverting NewValue to CurrentValue keeps the check box from showing a state that
                ' was not saved.
                e.NewValue = e.CurrentValue
            End Try

        End If

    End Sub

    Private Sub lviewItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lviewItems.SelectedIndexChanged
        If lviewItems.SelectedItems.Count > 0 Then
            Dim myRecordset As New ADODB.Recordset
            Dim mySql As String = ""

            Try
                mySql = "SELECT sLINENOTES FROM s3ORDERDETAIL WHERE SYSID=" & CLng(lviewItems.SelectedItems(0).SubItems(14).Text).ToString
                ' A keyset cursor is opened so that RecordCount is usable below.
                myRecordset.Open(mySql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                ' If no detail row matches, txtItemNotes keeps the notes of the previously
                ' selected line.
                If myRecordset.RecordCount > 0 Then

                    txtItemNotes.Text = s3GBCode.FixNull(myRecordset.Fields("sLINENOTES").Value)
                End If

                myRecordset.Close()

            Catch ex As Exception
                txtItemNotes.Text = ""
            End Try
        End If

    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        ' Enter triggers the same refresh as clicking btnRefreshList; dtpTo_KeyDown does the same.
        If e.KeyValue = Keys.Enter Then
            btnRefreshList.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Fills lviewMissingParts with the BOM children of the selected line's stock ID (sub-item 1)
    ''' that are flagged made-in. It needs a selected item: there is no Try, so an empty selection
    ''' throws from SelectedItems(0).
    ''' </summary>
    Private Sub GetBomInfo()
        Dim SItems As New ADODB.Recordset
        Dim ShCarc As New ADODB.Recordset
        Dim sql As String = ""
        Dim sPartID As Long = 0

        sql = "SELECT s3STOCKDESCRIPTION.SYSID, s3STOCKDESCRIPTION.sSTOCKID AS STOCKID, "
        sql &= "s3STOCKDESCRIPTION.sOURCODE AS CODE, s3STOCKDESCRIPTION.sSHORTDESC AS BDESC, "
        sql &= "s3STOCKDESCRIPTION.sMADEIN "
        sql &= "FROM s3BILLOFMATERIALS LEFT OUTER JOIN "
        sql &= "s3STOCKDESCRIPTION ON s3BILLOFMATERIALS.bCHILD = s3STOCKDESCRIPTION.sSTOCKID "
        ' Because the sMADEIN test sits in the WHERE clause on the outer-joined table, BOM rows
        ' without a stock description are filtered out.
        sql &= "WHERE(s3BILLOFMATERIALS.bSTOCKID = " & CLng(lviewItems.SelectedItems(0).SubItems(1).Text).ToString & ") "
        sql &= "AND (s3STOCKDESCRIPTION.sMADEIN = 'True')"

        SItems.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Me.lviewMissingParts.Items.Clear()
        If SItems.RecordCount > 0 Then

            ' The carcass is only looked up when children exist; sPartID stays 0 if the detail row
            ' is not found.
            sql = "SELECT sCARCASS FROM s3ORDERDETAIL WHERE SYSID=" & CLng(lviewItems.SelectedItems(0).SubItems(14).Text).ToString
            ShCarc.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If ShCarc.RecordCount > 0 Then
                sPartID = ShCarc.Fields("sCARCASS").Value
            End If
            ShCarc.Close()

            SItems.MoveFirst()
            Dim mark As String
            ' The loop runs RecordCount times. Sub-items go in a fixed order: code, description,
            ' SYSID, stock ID, carcass, the line's first column, then the order number. Code
            ' reading lviewMissingParts depends on these positions.
            For x As Short = 1 To SItems.RecordCount
                mark = SItems.Fields("CODE").Value
                Dim litem As New ListViewItem(mark)
                litem.SubItems.Add(SItems.Fields("BDESC").Value)
                litem.SubItems.Add(SItems.Fields("SYSID").Value)
                litem.SubItems.Add(s3GBCode.FixNull(SItems.Fields("STOCKID").Value))
                litem.SubItems.Add(sPartID)
                litem.SubItems.Add(lviewItems.SelectedItems(0).SubItems(0).Text)
                litem.SubItems.Add(myOrderNo)
                Me.lviewMissingParts.Items.AddRange(New ListViewItem() {litem})
                SItems.MoveNext()
            Next x
        End If
        SItems.Close()

    End Sub

    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpFrom.ValueChanged
        ' Moving From past To pulls To along. That fires dtpTo_ValueChanged, but its test is then
        ' false, so the two handlers do not loop.
        If dtpFrom.Value > dtpTo.Value Then
            dtpTo.Value = dtpFrom.Value
        End If
    End Sub

    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Enter Then
            btnRefreshList.PerformClick()
        End If

    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpTo.ValueChanged
        ' Mirror of dtpFrom_ValueChanged: moving To before From pulls From back to the same date.
        If dtpTo.Value < dtpFrom.Value Then
            dtpFrom.Value = dtpTo.Value
        End If

    End Sub

    ''' <summary>
    ''' Embeds a frmFactOrdBOM for the selected line in a new tab and selects that tab. The tab
    ''' title uses sub-item 2.
    ''' </summary>
    Private Sub ViewBoms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewBoms.Click
        If Me.lviewItems.SelectedItems.Count > 0 Then

            Dim myForm As New frmFactOrdBOM
            ' A form must have TopLevel set to False before it can be added to a TabPage's
            ' Controls; WinForms throws otherwise.
            myForm.TopLevel = False
            myForm.Dock = DockStyle.Fill
            myForm.Visible = True
            myForm.myDad = myDad
            myForm.MainForm = Me
            Dim TabEdits As New TabPage
            TabEdits.Controls.Add(myForm)
            ' myDad, MainForm and myStockID are all assigned before FormStart, which runs with
            ' them set.
            myForm.myStockID = lviewItems.SelectedItems(0).SubItems(1).Text
            myForm.FormStart()
            TabEdits.Text = "BOMs for a " & lviewItems.SelectedItems(0).SubItems(2).Text
            Me.tcFactOrders.TabPages.Add(TabEdits)
            Me.tcFactOrders.SelectedIndex = Me.tcFactOrders.TabCount - 1

        End If
    End Sub

    ''' <summary>
    ''' Returns the material-type description for SysID, or "no data" if the query throws. A missing
    ''' row makes ExecuteScalar return Nothing, and that is returned instead of "no data".
    ''' </summary>
    Private Function GetMatType(ByVal SysID As Long) As String
        Dim sql As String = "SELECT TOP 1 sDESCRIPTION from s3MATERIALTYPE where SYSID=" & SysID.ToString
        Dim mycmd As New OleDbCommand
        mycmd.Connection = myDad.myOleConnection
        mycmd.CommandText = sql
        Dim myret As String
        Try
            myret = mycmd.ExecuteScalar
        Catch ex As Exception
            myret = "no data"
        End Try

        Return myret
    End Function

    Private Sub tcFactOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcFactOrders.DoubleClick
        ' Page 0 and any page titled "Exploded Items" are never closed by double-click.
        If Me.tcFactOrders.SelectedIndex > 0 Then
            If Me.tcFactOrders.SelectedTab.Text <> "Exploded Items" Then
                Me.tcFactOrders.SelectedTab.Dispose()
            End If
        End If
    End Sub

    Private Sub DisposeTabs()
        Dim tp As TabPage = Nothing
        For Each tp In tcFactOrders.TabPages
            ' Keeps the pages named tpOrderNo and tpExplode and disposes every other page.
            If tp.Name <> "tpOrderNo" And tp.Name <> "tpExplode" Then
                tp.Dispose()
            End If
        Next
    End Sub

    Private Sub CloseAllTabsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseAllTabsToolStripMenuItem.Click
        DisposeTabs()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The single-close menu item only acts on pages after index 1, so the first two pages
        ' survive it.
        If Me.tcFactOrders.SelectedIndex > 1 Then
            Me.tcFactOrders.SelectedTab.Dispose()
        End If
    End Sub

    Private Sub cmsTabs_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsTabs.Opening
        ' Both items are enabled whenever a second page exists, even if the handlers would refuse
        ' to close it.
        If tcFactOrders.TabPages.Count > 1 Then
            CloseAllTabsToolStripMenuItem.Enabled = True
            ToolStripMenuItem2.Enabled = True
        Else
            CloseAllTabsToolStripMenuItem.Enabled = False
            ToolStripMenuItem2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds lbBatch as one string with an entry per row of the order's batches. CHECKIN true
    ''' gives "QC Complete Awaiting Book In". Otherwise CUT (quantity with CUTstatus 3, 0 when none)
    ''' is compared with PARTS (total quantity). For example, with PARTS 40: CUT 0 gives Not
    ''' Processed, CUT 25 gives Processing, and CUT 40 gives On Rollers.
    ''' </summary>
    Private Sub getBatchStatus(ByVal orderID As String)
        Try
            lbBatch.Text = ""

            ' DISTINCT runs over every selected column, including a.SAW, so a batch cut on more
            ' than one saw gives one entry per saw. orderID is concatenated straight into the SQL.
            Dim sql As String = "SELECT DISTINCT a.BATCHNO, a.BATCHSEQ, (SELECT cCOLOR FROM s3COLOURS " _
            & "WHERE (SYSID = (SELECT TOP (1) COLOUR FROM s3SAWLIST WHERE (BATCHNO = a.BATCHNO)))) AS COLOR, " _
            & "(SELECT TOP (1) MISSING FROM s3SAWLIST AS s3SAWLIST_4 WHERE (BATCHNO = a.BATCHNO)) AS MISSING, " _
            & "(SELECT SUM(QTY) AS Expr1 FROM s3SAWLIST AS s3SAWLIST_3 WHERE (BATCHNO = a.BATCHNO)) AS PARTS, " _
            & "(SELECT USERNAME FROM s3USER WHERE (SYSID = (SELECT TOP (1) USERADDED FROM s3SAWLIST AS s3SAWLIST_2 " _
            & "WHERE (BATCHNO = a.BATCHNO)))) AS [USER], ISNULL ((SELECT SUM(QTY) AS Expr1 FROM s3SAWLIST AS s3SAWLIST_1 " _
            & "WHERE (BATCHNO = a.BATCHNO) AND (CUTstatus = 3)), 0) AS CUT, " _
            & " s3ORDERBATCH.ORDERID, " _
            & " s3ORDERBATCH.CHECKIN,a.SAW FROM s3SAWLIST AS a INNER JOIN s3ORDERBATCH ON a.BATCHNO = s3ORDERBATCH.BATCHNO " _
            & "WHERE s3ORDERBATCH.ORDERID = " & orderID

            Dim recset1 As New ADODB.Recordset()
            recset1.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            Do Until recset1.EOF
                lbBatch.Text = lbBatch.Text & "(BATCH " & recset1.Fields("BATCHNO").Value.ToString & " SAW " & recset1.Fields("SAW").Value.ToString

                ' The CHECKIN branch closes its own bracket inside the appended text; the other
                ' branches close it at the end of the Else.
                If recset1.Fields("CHECKIN").Value = True Then
                    lbBatch.Text &= " QC Complete Awaiting Book In) "

                Else
                    If recset1.Fields("Cut").Value = 0 Then
                        lbBatch.Text &= " Not Processed"

                    ElseIf recset1.Fields("Parts").Value - recset1.Fields("Cut").Value > 0 Then
                        lbBatch.Text &= " Processing"

                    Else
                        lbBatch.Text &= " On Rollers"

                    End If

                    lbBatch.Text &= ") "
                End If

                recset1.MoveNext()
            Loop

            recset1.Close()
        Catch ex As Exception
            ' A failure partway through replaces the whole label, including entries already
            ' appended.
            Me.lbBatch.Text = "Error - Couldn't get the Batch Status for the Order."
        End Try


    End Sub

    Private Sub lviewFactOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewFactOrders.DoubleClick
        If Me.lviewFactOrders.SelectedItems.Count > 0 Then

            ' Mid is 1-based, so the first two characters of the first column are dropped. For
            ' example, "XX1234" becomes "1234".
            myOrderNo = Mid(lviewFactOrders.SelectedItems(0).SubItems(0).Text, 3, Len(lviewFactOrders.SelectedItems(0).SubItems(0).Text))

            Dim myExploded As String = s3GBCode.GetText("EXPLODED", "s3ORDERS", "SYSID=" & myOrderNo.ToString, myDad)

            ' Items are exploded only when the EXPLODED flag reads "False" or the lookup returns
            ' an empty string.
            If myExploded = "False" Or myExploded = "" Then
                Me.PauseTimers(False)
                ExplodeItems1(myOrderNo.ToString)
                Me.PauseTimers(True)
            End If

            ' Handle explosion is separate from item explosion and runs whenever
            ' HasHandlesBeenAdded returns True.
            Dim myHasHandles As Boolean = HasHandlesBeenAdded(myOrderNo.ToString)
            If myHasHandles Then
                ExplodeHandles(myOrderNo.ToString)
            End If

            getBatchStatus(myOrderNo)
            Me.tRefreshItems.Enabled = True
            ' The selected row index is saved in myFactOrdIndex, and tRefreshItems is enabled
            ' above before the detail is loaded.
            myFactOrdIndex = lviewFactOrders.SelectedItems(0).Index
            ViewFactoryOrderDetail(myOrderNo.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Returns False if any exploded line of the order has a stock type with sTYPECODE 6. Otherwise
    ''' it returns True if an unexploded line has a handle or drawer set, or if the order info holds
    ''' a default handle or drawer. Any error shows a message and returns False.
    ''' </summary>
    Private Function HasHandlesBeenAdded(ByVal myOrdNo As String) As Boolean
        Dim sql As String = ""
        Dim myret As Boolean = False
        Dim myRecordset As New ADODB.Recordset
        Dim myHandlesExploded As Boolean = False
        Dim myHandlesAdded As Boolean = False
        Dim Hcode As Long
        Dim Dcode As Long

        Try

            sql = "SELECT COUNT(s3ORDERDETAIL.sITEM) AS EXPLODEDHANDLES "
            sql &= "FROM s3STOCKTYPES RIGHT OUTER JOIN "
            sql &= "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN "
            sql &= "s3ORDERDETAIL ON s3STOCKDESCRIPTION.sSTOCKID = s3ORDERDETAIL.sITEM "
            sql &= "WHERE (s3ORDERDETAIL.sORDERID = " & myOrdNo & ") AND (s3ORDERDETAIL.sEXPLODED = 'True') AND "
            ' With GROUP BY, no matching lines produce no row at all instead of a zero count,
            ' hence the RecordCount check.
            sql &= "(s3STOCKTYPES.sTYPECODE = 6) GROUP BY s3STOCKTYPES.sTYPECODE"

            myRecordset.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If myRecordset.RecordCount > 0 Then
                If myRecordset.Fields("EXPLODEDHANDLES").Value > 0 Then myHandlesExploded = True Else myHandlesExploded = False
            Else
                myHandlesExploded = False
            End If

            myRecordset.Close()

            If myHandlesExploded Then
                myret = False
            Else

                sql = "SELECT COUNT(sITEM) AS HANDLES FROM s3ORDERDETAIL "
                sql &= "WHERE (sORDERID = " & myOrdNo & ") AND (sEXPLODED = 'False') "
                ' ISNULL makes a missing handle or drawer count as 0, so only positive values
                ' count as added.
                sql &= "AND (ISNULL(sHANDLE, 0) > 0 OR ISNULL(sDRAWER, 0) > 0)"

                myRecordset.Open(sql, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

                If myRecordset.RecordCount > 0 Then
                    If myRecordset.Fields("HANDLES").Value > 0 Then myHandlesAdded = True Else myHandlesAdded = False
                Else
                    myHandlesAdded = False
                End If

                myRecordset.Close()

                If myHandlesAdded Then
                    myret = True
                Else
                    Hcode = s3GBCode.GetID("sDEFHANDLE", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad)
                    Dcode = s3GBCode.GetID("sDEFDRAWER", "s3ORDERINFO", "sORDERID=" & myOrdNo, myDad)
                    ' Either default is enough. For example, Hcode 0 and Dcode 12 still return
                    ' True.
                    If Hcode <> 0 Or Dcode <> 0 Then
                        myret = True
                    Else
                        myret = False
                    End If
                End If

            End If
        Catch ex As Exception
            myret = False
            s3GBCode.cMsgBoxOK("Ok", "There was an Error on the Check for Exploded Handles.", "Error", False, False)

        End Try

        Return myret
    End Function

#End Region

End Class
