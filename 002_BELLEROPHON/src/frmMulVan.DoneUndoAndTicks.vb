' Moves route rows in the s3FOROUTES table between status values for four work lists (spray,
' veneer, specials and mullions), and hosts the context-menu, tab and help handlers around those
' lists. The Cut buttons set STATUS 1 on the checked rows. The Done buttons set STATUS 2 and stamp
' DATEDONE with today's date. The Undo buttons reset STATUS to 0 and clear DATEDONE. Each handler
' writes through UpdateData first and then re-queries the affected lists, so the lists only change
' after the data does. Rows are keyed by the SYSID text held in a fixed list column: column 9 for
' spray, veneer and specials, and column 7 for mullions. The done lists are filtered by their date
' pickers in MM/dd/yyyy form, the same pattern the Done handlers write.
Partial Public Class frmMulVan
    Inherits System.Windows.Forms.Form

    Public MainForm As Windows.Forms.Form

    Private Structure ORDLINEIDS
        Friend ID As Long
    End Structure

    Friend WithEvents tpMull As System.Windows.Forms.TabPage
    Friend WithEvents cmsCopyandBOM As System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' Sends every checked row in the spray done list back to STATUS 0 with a NULL DATEDONE, then
    ''' reloads both spray lists so the row leaves the done view and reappears in the open view.
    ''' </summary>
    Private Sub btnUndoSpray_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LVI As ListViewItem

        For Each LVI In lvSprayDone.Items
            If LVI.Checked = True Then
                ' Status and date go out as two separate UpdateData calls per row, keyed by the
                ' SYSID in column 9.
                UpdateData("s3FOROUTES", "STATUS", "0", "SYSID=" & LVI.SubItems(9).Text)
                UpdateData("s3FOROUTES", "DATEDONE", "NULL", "SYSID=" & LVI.SubItems(9).Text)
            End If
        Next

        RefreshSprayList(lvSpray, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        ' The picked day is formatted MM/dd/yyyy and compared as a quoted string, so only rows
        ' whose DATEDONE matches that calendar day are listed.
        RefreshSprayList(lvSprayDone, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpSpray.Value, "MM/dd/yyyy") & "')")
    End Sub

    ''' <summary>
    ''' Changing the date re-queries only the done list, because the open list does not depend on
    ''' the date.
    ''' </summary>
    Private Sub dtpSpray_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshSprayList(lvSprayDone, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpSpray.Value, "MM/dd/yyyy") & "')")
    End Sub

    ''' <summary>
    ''' Opens a bill of materials for the first selected row of the list view that raised the menu,
    ''' embedded as a new tab in tcMullVan.
    ''' </summary>
    Private Sub tsViewBOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf cmsCopyandBOM.SourceControl Is ListView Then
            Dim myLV As ListView = CType(cmsCopyandBOM.SourceControl, ListView)
            If myLV.SelectedItems.Count > 0 Then
                Dim myText As String = ""

                ' The caption text comes from column 3 for lvVen and from column 1 for lvSpray;
                ' for any other list it stays empty, giving the caption "BOM for a ".
                If cmsCopyandBOM.SourceControl.Name = "lvVen" Then
                    myText = myLV.SelectedItems(0).SubItems(3).Text
                End If
                If cmsCopyandBOM.SourceControl.Name = "lvSpray" Then
                    myText = myLV.SelectedItems(0).SubItems(1).Text
                End If
                If myLV.SelectedItems.Count > 0 Then
                    Dim frmBOM As New frmFactOrdBOM
                    ' A form must be non-top-level before it can be added to another control's
                    ' Controls collection; adding a top-level form throws.
                    frmBOM.TopLevel = False
                    frmBOM.Dock = DockStyle.Fill
                    frmBOM.Visible = True
                    frmBOM.myDad = myDad
                    frmBOM.MainForm = Me
                    Dim tpTemp As New TabPage
                    tpTemp.Controls.Add(frmBOM)
                    ' The stock ID is read from column 10 and converted with CLng, which throws if
                    ' that cell is not numeric. It and myDad are assigned before FormStart runs.
                    frmBOM.myStockID = CLng(myLV.SelectedItems(0).SubItems(10).Text)
                    frmBOM.FormStart()

                    tpTemp.Text = "BOM for a " & myText
                    ' The "BOM" tag marks this tab as closable by double-click in
                    ' tcMullVan_DoubleClick.
                    tpTemp.Tag = "BOM"
                    tcMullVan.TabPages.Add(tpTemp)
                    ' Selects the tab just added, which is always the last one.
                    tcMullVan.SelectedIndex = tcMullVan.TabCount - 1
                Else
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the contents of whichever list view opened cmsCopyandBOM, using the shared s3GBCode
    ''' helper.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf cmsCopyandBOM.SourceControl Is ListView Then
            Dim myLV As ListView = CType(cmsCopyandBOM.SourceControl, ListView)
            s3GBCode.CopyListViewToClipboard(myLV)
        End If
    End Sub

    ''' <summary>
    ''' Only tabs tagged "BOM" close on double-click; disposing a TabPage removes it from the tab
    ''' control, so the fixed tabs stay put.
    ''' </summary>
    Private Sub tcMullVan_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcMullVan.DoubleClick
        If tcMullVan.SelectedTab.Tag = "BOM" Then
            tcMullVan.SelectedTab.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Marks the checked veneer rows as STATUS 1 without a date. They remain in the open list,
    ''' because its filter includes both 0 and 1.
    ''' </summary>
    Private Sub btnVenCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LVI As ListViewItem

        For Each LVI In lvVen.Items
            If LVI.Checked = True Then
                UpdateData("s3FOROUTES", "STATUS", "1", "SYSID=" & LVI.SubItems(9).Text)
            End If
        Next

        RefreshVeneerList(lvVen, "WHERE (s3FOROUTES.TYPE = 'VENEER') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
    End Sub

    ''' <summary>
    ''' Same as the veneer Cut handler but for specials: STATUS 1, no date, open list only.
    ''' </summary>
    Private Sub btnSpecCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LVI As ListViewItem

        For Each LVI In lvSpecials.Items
            If LVI.Checked = True Then
                UpdateData("s3FOROUTES", "STATUS", "1", "SYSID=" & LVI.SubItems(9).Text)
            End If
        Next

        RefreshSpecialList(lvSpecials, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
    End Sub

    ''' <summary>
    ''' Finishes the checked specials rows with STATUS 2 and today's date, then reloads both lists.
    ''' A row drops out of the open list and appears in the done list only if dtpSpecials shows
    ''' today.
    ''' </summary>
    Private Sub btnSpecDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LVI As ListViewItem

        For Each LVI In lvSpecials.Items
            If LVI.Checked = True Then
                UpdateData("s3FOROUTES", "STATUS", "2", "SYSID=" & LVI.SubItems(9).Text)
                ' The date is wrapped in quotes here, while the Undo handlers pass the bare word
                ' NULL.
                UpdateData("s3FOROUTES", "DATEDONE", "'" & Format(Now, "MM/dd/yyyy") & "'", "SYSID=" & LVI.SubItems(9).Text)
            End If
        Next

        RefreshSpecialList(lvSpecials, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        RefreshSpecialList(lvSpecialsDone, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpSpecials.Value, "MM/dd/yyyy") & "')")
    End Sub

    ''' <summary>
    ''' Reverses Done for the checked specials rows: STATUS 0 and DATEDONE NULL, then both lists
    ''' reload.
    ''' </summary>
    Private Sub btnUndoSpec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LVI As ListViewItem

        For Each LVI In lvSpecialsDone.Items
            If LVI.Checked = True Then
                UpdateData("s3FOROUTES", "STATUS", "0", "SYSID=" & LVI.SubItems(9).Text)
                UpdateData("s3FOROUTES", "DATEDONE", "NULL", "SYSID=" & LVI.SubItems(9).Text)
            End If
        Next

        RefreshSpecialList(lvSpecials, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        RefreshSpecialList(lvSpecialsDone, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpSpecials.Value, "MM/dd/yyyy") & "')")
    End Sub

    Private Sub dtpSpecials_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshSpecialList(lvSpecialsDone, "WHERE (s3FOROUTES.TYPE = 'SPECIALS') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpSpecials.Value, "MM/dd/yyyy") & "')")
    End Sub

    ''' <summary>
    ''' The mullion lists keep SYSID in column 7 rather than 9, so these handlers read a different
    ''' column from the other lists.
    ''' </summary>
    Private Sub btnMullDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LVI As ListViewItem

        For Each LVI In lvMull.Items
            If LVI.Checked = True Then
                UpdateData("s3FOROUTES", "STATUS", "2", "SYSID=" & LVI.SubItems(7).Text)
                UpdateData("s3FOROUTES", "DATEDONE", "'" & Format(Now, "MM/dd/yyyy") & "'", "SYSID=" & LVI.SubItems(7).Text)
            End If
        Next

        RefreshMullionList(lvMull, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        RefreshMullionList(lvMullDone, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpMullions.Value, "MM/dd/yyyy") & "')")
    End Sub

    Private Sub btnUndoMull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LVI As ListViewItem

        For Each LVI In lvMullDone.Items
            If LVI.Checked = True Then
                UpdateData("s3FOROUTES", "STATUS", "0", "SYSID=" & LVI.SubItems(7).Text)
                UpdateData("s3FOROUTES", "DATEDONE", "NULL", "SYSID=" & LVI.SubItems(7).Text)
            End If
        Next

        RefreshMullionList(lvMull, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
        RefreshMullionList(lvMullDone, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpMullions.Value, "MM/dd/yyyy") & "')")
    End Sub

    Private Sub dtpMullions_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshMullionList(lvMullDone, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 2) AND (s3FOROUTES.DATEDONE='" & Format(dtpMullions.Value, "MM/dd/yyyy") & "')")
    End Sub

    ''' <summary>
    ''' Sets STATUS 1 on the checked mullion rows and reloads only the open list.
    ''' </summary>
    Private Sub btnMullCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LVI As ListViewItem

        For Each LVI In lvMull.Items
            If LVI.Checked = True Then
                UpdateData("s3FOROUTES", "STATUS", "1", "SYSID=" & LVI.SubItems(7).Text)
            End If
        Next

        RefreshMullionList(lvMull, "WHERE (s3FOROUTES.TYPE = 'MULLION') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
    End Sub

    ''' <summary>
    ''' Sets STATUS 1 on the checked spray rows and reloads only the open spray list.
    ''' </summary>
    Private Sub btnSprayCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LVI As ListViewItem

        For Each LVI In lvSpray.Items
            If LVI.Checked = True Then
                UpdateData("s3FOROUTES", "STATUS", "1", "SYSID=" & LVI.SubItems(9).Text)
            End If
        Next

        RefreshSprayList(lvSpray, "WHERE (s3FOROUTES.TYPE = 'SPRAYSHOP') AND (s3FOROUTES.STATUS = 0 OR s3FOROUTES.STATUS = 1)")
    End Sub

    ''' <summary>
    ''' Ticks every row of the list that opened cmsCopy; the handlers further down repeat this for
    ''' cmsCopyandBOM.
    ''' </summary>
    Private Sub TickAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf cmsCopy.SourceControl Is ListView Then
            Dim myLV As ListView = CType(cmsCopy.SourceControl, ListView)
            Tickitems(myLV, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets Checked on each item in turn, so any check-change handlers on the list run once per
    ''' item.
    ''' </summary>
    Private Sub Tickitems(ByVal myLV As ListView, ByVal bTickVal As Boolean)
        For Each lvi As ListViewItem In myLV.Items
            lvi.Checked = bTickVal
        Next

    End Sub

    Private Sub UnTickAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf cmsCopy.SourceControl Is ListView Then
            Dim myLV As ListView = CType(cmsCopy.SourceControl, ListView)
            Tickitems(myLV, False)
        End If
    End Sub

    Private Sub TickAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf cmsCopyandBOM.SourceControl Is ListView Then
            Dim myLV As ListView = CType(cmsCopyandBOM.SourceControl, ListView)
            Tickitems(myLV, True)
        End If
    End Sub
    Private Sub UnTickAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf cmsCopyandBOM.SourceControl Is ListView Then
            Dim myLV As ListView = CType(cmsCopyandBOM.SourceControl, ListView)
            Tickitems(myLV, False)
        End If
    End Sub

    Private Sub tcMullVan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcMullVan.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' While the selected tab is tpMull, a user whose myDad.SecClear is below 6 sees a message and
    ''' the tab change is cancelled. For example, level 5 is refused and level 6 passes.
    ''' </summary>
    Private Sub tcMullVan_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcMullVan.Selecting
        If tcMullVan.SelectedTab.Name = "tpMull" Then
            If myDad.SecClear < 6 Then
                s3GBCode.cMsgBoxOK("Ok", "You do not have the required Access Level for this section.", "Access Denied", False, False)
                e.Cancel = True
            End If

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Create stays disabled and the wait cursor shows while the mullion data is gathered and IDs
    ''' are assigned, so Create cannot run on a half-built list.
    ''' </summary>
    Private Sub btnAddMulls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMulls.Click
        btnCreate.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        ' ReDim to -1 leaves an empty array, so IDs from an earlier run are dropped before
        ' GetMullions runs.
        ReDim arrORDLINEIDS(-1)
        If cboxMainType.Text = "ALL" Then
            ' With "ALL" only the level-3 order type filters the rows. Quotes are doubled for the
            ' SQL literal, so O'Neil becomes O''Neil.
            GetMullions("AND s3ORDERTYPELEVEL3.lDESC='" & cboxOrdType.Text.Replace("'", "''") & "'", "")

        Else
            GetMullions("AND s3ORDERTYPELEVEL3.lDESC='" & cboxOrdType.Text.Replace("'", "''") & "' ", "AND s3ORDERTYPELEVEL1.lDESC='" & cboxMainType.Text.Replace("'", "''") & "'")

        End If

        ' AssignOrdIDs runs after GetMullions, so it sees the rows just gathered.
        AssignOrdIDs()

        Cursor.Current = Cursors.Default
        btnCreate.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows help for the hovered control. The item name comes from the late-bound Text of the
    ''' sender, and falls back to "Help" when that read throws or returns an empty string.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sItemName As String
        Try
            sItemName = sender.text


        Catch myex As Exception
            sItemName = "Help"
        End Try

        If sItemName = "" Then
            sItemName = "Help"
        End If
        ' sender.Name is also late-bound but sits outside the Try, so a sender without Name throws
        ' here.
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, sItemName, Nothing)

    End Sub

    ''' <summary>
    ''' Recurses into child controls first, then hooks MouseHover on the control itself, so every
    ''' nested control reaches DoHelp. Errors while adding the handler are ignored.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)
        For Each control As Windows.Forms.Control In ParentCont.Controls
            If control.Controls.Count > 0 Then
                ItterateControls(control)
            End If
            Try
                AddHandler control.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' The help handlers are wired once at load, so controls added later, such as the BOM tabs, get
    ''' no hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

End Class
