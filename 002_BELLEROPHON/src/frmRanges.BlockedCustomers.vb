' Manages the list of customer types and single customers that have availability rows in
' agRANGECUSTTYPES on the ranges form, and shows the range, catalogue or category-0 rows held for
' the one focused in the gvBlocked grid. A customer is picked through a lookup (SearchCustNames),
' added with AddNewCust, and the gvBlocked list is reloaded by PopBlockedCusts after each insert
' or delete. Focusing a gvBlocked row, or switching radGrpRanges, reloads gvCurrent through
' GetCustTypeBlockDetails, whose query is chosen by the radio index. The tab control and radio
' group mirror each other's index. myGlobalGV, set by whichever grid was last right-clicked, tells
' the shared popup's tick commands which grid to act on.
Imports System.Data.OleDb

Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one agRANGECUSTTYPES row for either a customer type (bCustType True) or a customer,
    ''' writing -99 into the column not used and into iRANGEID. sVal is placed into the SQL
    ''' unquoted, so it must be a numeric id.
    ''' </summary>
    Private Sub AddNewCust(ByVal bCustType As Boolean, ByVal sVal As String)
        Dim sSQL As String = ""
        Dim comm As New OleDbCommand
        Dim sCustTypeCol As String = ""
        Dim sCustCol As String = ""

        If bCustType Then
            sCustTypeCol = sVal
            sCustCol = "-99"
        Else
            sCustTypeCol = "-99"
            sCustCol = sVal
        End If

        sSQL = "INSERT INTO agRANGECUSTTYPES (SYSRANGECUSTTYPES,iCUSTTYPE,iRANGEID,iCUSTID,iADDEDBY,dDATEADDED) VALUES ("
        ' The new key comes from s3GBCode.GetNewSeed rather than from the database, so it is
        ' fetched just before the insert is built.
        sSQL = sSQL & s3GBCode.GetNewSeed(myDad).ToString & ","
        sSQL = sSQL & sCustTypeCol & ","
        sSQL = sSQL & "-99,"
        sSQL = sSQL & sCustCol & ","
        sSQL = sSQL & myDad.UserId.ToString & ",'"
        ' The timestamp is written month first, so day 5 of month 3 at 14:07 goes in as '03/05/...
        ' 14:07'; the detail grid later shows it day first.
        sSQL = sSQL & Format(Now, "MM/dd/yyyy HH:mm") & "')"
        comm.Connection = myDad.myOleConnection
        comm.CommandText = sSQL

        Try
            ' On success the left-hand list is reloaded so the new entry appears; on failure only
            ' the message shows and the list is left as it was.
            comm.ExecuteScalar()
            PopBlockedCusts()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error adding the new availability option.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds gvBlocked from agRANGECUSTTYPES, one row per distinct customer type/customer pair,
    ''' sorted by type description then name, keeping the focused row position.
    ''' </summary>
    Private Sub PopBlockedCusts()
        Dim sSQL As String = ""
        Dim dad As OleDbDataAdapter
        Dim MyDT, myDTClear As DataTable
        Dim iFocussedRow As Integer = 0
        Try

            ' A negative handle (no focused row) leaves iFocussedRow at 0, so the first row gets
            ' focus after reload.
            If gvBlocked.FocusedRowHandle >= 0 Then iFocussedRow = gvBlocked.FocusedRowHandle

            myDTClear = New DataTable("Clear")
            ' Binding an empty table first drops the old data before the new query runs.
            gcBlocked.DataSource = myDTClear

            sSQL = ""
            ' ISNULL turns an id with no matching s3CUSTOMER or s3CUSTOMERTYPES row into 0.
            ' btnDelBlock_Click and GetCustTypeBlockDetails rely on this, treating CUSTTYPEID 0 as
            ' meaning the row is for a single customer. DISTINCT folds the many range rows stored
            ' for one type or customer into one grid row.
            sSQL = "SELECT DISTINCT ISNULL(s3CUSTOMER.SYSID, 0) AS CUSTID, ISNULL(s3CUSTOMERTYPES.SYSID, 0) AS CUSTTYPEID, s3CUSTOMERTYPES.DESCRIPTION AS [Cust Type], "
            sSQL = sSQL & "s3CUSTOMER.NAME AS Name, s3CUSTOMER.CUSTOMERNO AS [Cust No], s3CUSTOMER.ACCOUNTNO AS [Acc No] "
            sSQL = sSQL & "FROM agRANGECUSTTYPES LEFT OUTER JOIN "
            sSQL = sSQL & "s3CUSTOMER ON agRANGECUSTTYPES.iCUSTID = s3CUSTOMER.SYSID LEFT OUTER JOIN "
            sSQL = sSQL & "s3CUSTOMERTYPES ON agRANGECUSTTYPES.iCUSTTYPE = s3CUSTOMERTYPES.SYSID "
            sSQL = sSQL & "ORDER BY s3CUSTOMERTYPES.DESCRIPTION, s3CUSTOMER.NAME"

            dad = New OleDbDataAdapter(sSQL, myDad.myOleConnection)
            MyDT = New DataTable("BlockedCusts")
            dad.Fill(MyDT)
            gcBlocked.DataSource = MyDT
            ' The id columns stay in the table for the delete and detail handlers to read but are
            ' hidden from the user.
            gvBlocked.Columns("CUSTID").Visible = False
            gvBlocked.Columns("CUSTTYPEID").Visible = False
            gvBlocked.Columns("Name").Width = 120

            ' Focus is restored by position, not by id, so after an insert or delete it may land
            ' on a different entry at the same index.
            gvBlocked.FocusedRowHandle = iFocussedRow

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error populating the customer types/customers.", "Error", False, False)
        End Try
    End Sub

    Private Sub txtCustName_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustName.ButtonClick
        ' Blank or space-only text does not start a search.
        If Trim(txtCustName.Text) <> "" Then
            SearchCustNames()
        End If
    End Sub

    Private Sub txtCustName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.EditValueChanged
        ' Any edit clears the chosen id back to "0", so typed text never stays paired with an
        ' earlier pick; btnAddNewCust_Click does nothing while it is "0".
        lblCustID.Text = "0"
    End Sub

    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Trim(txtCustName.Text) <> "" Then
                SearchCustNames()
            End If
        End If
    End Sub

    Private Sub SearchCustNames()
        Dim sSQL As String = ""
        ' Single quotes are doubled so they stay inside the SQL literal, e.g. O'Neil becomes
        ' O''Neil.
        Dim sSearch As String = Replace(txtCustName.Text, "'", "''")
        sSQL = "SELECT SYSID, NAME AS Name, CUSTOMERNO AS [Cust No], ACCOUNTNO AS [Acc No] FROM s3CUSTOMER "
        ' The same text is matched anywhere in the name, customer number or account number.
        sSQL = sSQL & "WHERE NAME LIKE '%" & sSearch & "%' OR "
        sSQL = sSQL & "CUSTOMERNO LIKE '%" & sSearch & "%' OR "
        sSQL = sSQL & "ACCOUNTNO LIKE '%" & sSearch & "%' "
        sSQL = sSQL & "ORDER BY NAME"

        ' The lookup's return value becomes lblCustID's text, which btnAddNewCust_Click reads as
        ' the chosen customer's SYSID.
        lblCustID.Text = s3GBCode.ShowLookupGrid(myDad, sSQL, txtCustName, "Name", "SYSID", True)
    End Sub

    Private Sub btnAddNewCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewCust.Click
        'first chk if anything has been selected
        If lblCustID.Text <> "0" Then
            ' CheckCustAdded is asked with the iCUSTID column; only when it reports False is the
            ' customer inserted, so one customer gets one entry here.
            If Not CheckCustAdded("iCUSTID", lblCustID.Text) Then
                AddNewCust(False, lblCustID.Text)
            Else
                s3GBCode.cMsgBoxOK("Ok", "The customer has already been added. Please add to the current availability options for it.", "Information", False, False)
            End If
        End If
    End Sub

    Private Sub btnRefreshCurrCusts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshCurrCusts.Click
        PopBlockedCusts()
    End Sub

    Private Sub btnDelBlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelBlock.Click
        ' Deletes every agRANGECUSTTYPES row for the focused type or customer, not just the entry
        ' row, after a Yes/No confirmation where 1 means Yes.
        If gvBlocked.FocusedRowHandle >= 0 Then 'remove blocking for the selected customer type/customer
            If s3GBCode.cMsgBox("Yes", "No", "This will remove all the availability setup for this customer type/customer. " & vbCrLf & "Are you sure you want to do this?", "Please confirm", False, False) = 1 Then
                Dim comm As New OleDbCommand
                Dim sSQL As String = ""
                Dim sSQL_extra As String = ""
                ' A non-zero CUSTTYPEID deletes by type; otherwise the row is a single customer
                ' and is deleted by CUSTID.
                If gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID") <> 0 Then
                    sSQL_extra = "WHERE agRANGECUSTTYPES.iCUSTTYPE=" & gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID").ToString
                Else
                    sSQL_extra = "WHERE agRANGECUSTTYPES.iCUSTID=" & gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTID").ToString
                End If

                sSQL = "DELETE FROM agRANGECUSTTYPES "
                sSQL = sSQL & sSQL_extra

                comm.Connection = myDad.myOleConnection
                comm.CommandText = sSQL

                Try
                    comm.ExecuteScalar()
                    PopBlockedCusts()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "Error removing the customer type/customer availability.", "Error", False, False)
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Every change of focus in the left grid reloads the detail grid.
    ''' </summary>
    Private Sub gvBlocked_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles gvBlocked.FocusedRowChanged
        GetCustTypeBlockDetails()
    End Sub

    ''' <summary>
    ''' Fills gvCurrent with the agRANGECUSTTYPES rows for the focused type or customer.
    ''' radGrpRanges index 0 gives ranges, 1 catalogue types, 2 category-0 exclusions. With nothing
    ''' focused the grid is only emptied.
    ''' </summary>
    Private Sub GetCustTypeBlockDetails()
        If gvBlocked.FocusedRowHandle >= 0 Then
            Try
                Dim x As Short
                ' Columns are cleared so the column set built for a previous radio choice does not
                ' carry over.
                gvCurrent.Columns.Clear()

                Dim myDTClear As DataTable
                myDTClear = New DataTable("Clear")
                gcCurrent.DataSource = myDTClear

                Dim HiddenColCount As Short = 0

                ' Each branch adds this unbound Boolean column before Fill, so it becomes column 0
                ' and starts False on every row; the tick commands read and write it by name.
                Dim ColTick As New DataColumn("Tick")
                ColTick.DataType = GetType(Boolean)
                ColTick.DefaultValue = False

                Dim sSQL As String = ""
                Dim sSQL_extra As String = ""
                ' Same type-or-customer choice as in btnDelBlock_Click, built from the focused
                ' row.
                If gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID") <> 0 Then
                    sSQL_extra = "WHERE agRANGECUSTTYPES.iCUSTTYPE=" & gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID").ToString
                Else
                    sSQL_extra = "WHERE agRANGECUSTTYPES.iCUSTID=" & gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTID").ToString
                End If

                If radGrpRanges.SelectedIndex = 0 Then 'ranges
                    sSQL = "SELECT agRANGECUSTTYPES.SYSRANGECUSTTYPES AS ID, s3RANGES.rRANGENAME AS Range, s3RANGECATTYPES.rDESCRIPTION AS CatType, dEXPDATE AS [Expiry Date], dPUBDATE AS [Publish Date], "
                    sSQL = sSQL & "s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Added By], agRANGECUSTTYPES.dDATEADDED AS Date "
                    sSQL = sSQL & "FROM s3RANGECATTYPES RIGHT OUTER JOIN "
                    sSQL = sSQL & "s3RANGES ON s3RANGECATTYPES.SYSID = s3RANGES.rCATTYPE RIGHT OUTER JOIN "
                    sSQL = sSQL & "agRANGECUSTTYPES LEFT OUTER JOIN "
                    sSQL = sSQL & "s3STAFF ON agRANGECUSTTYPES.iADDEDBY = s3STAFF.USERid ON s3RANGES.SYSID = agRANGECUSTTYPES.iRANGEID "
                    ' iRANGEID<>-99 drops the bare entry rows that AddNewCust writes, and BNOTINC
                    ' false or NULL keeps normal availability rows. The right outer joins keep
                    ' every agRANGECUSTTYPES row even when no range or category matches.
                    sSQL = sSQL & sSQL_extra & " AND (iRANGEID<>-99) AND (BNOTINC = 'FALSE' OR BNOTINC IS NULL) "
                    sSQL = sSQL & "ORDER BY dDATEADDED DESC"

                    Dim dad As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
                    Dim MyDT As DataTable
                    MyDT = New DataTable("Current")
                    MyDT.Columns.Add(ColTick)
                    dad.Fill(MyDT)
                    gcCurrent.DataSource = MyDT
                    gvCurrent.Columns("ID").Visible = False
                    gvCurrent.Columns("Tick").Width = 40
                    gvCurrent.Columns("Tick").OptionsColumn.ShowCaption = False
                    gvCurrent.Columns("Range").Width = 200
                    gvCurrent.Columns("CatType").Width = 100

                ElseIf radGrpRanges.SelectedIndex = 1 Then 'cats
                    sSQL = "SELECT     agRANGECUSTTYPES.SYSRANGECUSTTYPES AS ID, s3RANGECATTYPES.rDESCRIPTION AS CatType, dEXPDATE AS [Expiry Date], dPUBDATE AS [Publish Date], s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Added By],"
                    sSQL = sSQL & " agRANGECUSTTYPES.dDATEADDED AS Date"
                    sSQL = sSQL & " FROM         s3STAFF RIGHT OUTER JOIN"
                    sSQL = sSQL & " agRANGECUSTTYPES INNER JOIN"
                    ' This branch uses an inner join on iRANGECATID, so a row whose catalogue id
                    ' matches no s3RANGECATTYPES entry is not listed.
                    sSQL = sSQL & " s3RANGECATTYPES ON agRANGECUSTTYPES.iRANGECATID = s3RANGECATTYPES.SYSID ON s3STAFF.USERid = agRANGECUSTTYPES.iADDEDBY "
                    sSQL = sSQL & sSQL_extra & " AND (iRANGECATID<>-99)  AND (BNOTINC = 'FALSE' OR BNOTINC IS NULL) "
                    sSQL = sSQL & " ORDER BY Date DESC"

                    Dim dad As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
                    Dim MyDT As DataTable
                    MyDT = New DataTable("Current")
                    MyDT.Columns.Add(ColTick)
                    dad.Fill(MyDT)
                    gcCurrent.DataSource = MyDT
                    gvCurrent.Columns("ID").Visible = False
                    gvCurrent.Columns("Tick").Width = 40
                    gvCurrent.Columns("Tick").OptionsColumn.ShowCaption = False

                ElseIf radGrpRanges.SelectedIndex = 2 Then 'cat 0 exclusions
                    sSQL = "SELECT agRANGECUSTTYPES.SYSRANGECUSTTYPES AS ID, s3RANGES.rRANGENAME AS Range, s3RANGECATTYPES.rDESCRIPTION AS CatType, dEXPDATE AS [Expiry Date], dPUBDATE AS [Publish Date], "
                    sSQL = sSQL & "s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Added By], agRANGECUSTTYPES.dDATEADDED AS Date "
                    sSQL = sSQL & "FROM s3RANGECATTYPES RIGHT OUTER JOIN "
                    sSQL = sSQL & "s3RANGES ON s3RANGECATTYPES.SYSID = s3RANGES.rCATTYPE RIGHT OUTER JOIN "
                    sSQL = sSQL & "agRANGECUSTTYPES LEFT OUTER JOIN "
                    sSQL = sSQL & "s3STAFF ON agRANGECUSTTYPES.iADDEDBY = s3STAFF.USERid ON s3RANGES.SYSID = agRANGECUSTTYPES.iRANGEID "
                    ' Same query as index 0 except it keeps only rows with BNOTINC = 'TRUE', the
                    ' exclusion rows.
                    sSQL = sSQL & sSQL_extra & " AND (iRANGEID<>-99) AND BNOTINC = 'TRUE' "
                    sSQL = sSQL & "ORDER BY dDATEADDED DESC"

                    Dim dad As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
                    Dim MyDT As DataTable
                    MyDT = New DataTable("Current")
                    MyDT.Columns.Add(ColTick)
                    dad.Fill(MyDT)
                    gcCurrent.DataSource = MyDT
                    gvCurrent.Columns("ID").Visible = False
                    gvCurrent.Columns("Tick").Width = 40
                    gvCurrent.Columns("Tick").OptionsColumn.ShowCaption = False
                    gvCurrent.Columns("Range").Width = 200
                    gvCurrent.Columns("CatType").Width = 100

                End If
                ' These column names are produced by all three queries, so this shared formatting
                ' runs for any index that loaded a table. When no branch runs, the lookups here
                ' fail and the catch shows the error.
                gvCurrent.Columns("Added By").Width = 140
                gvCurrent.Columns("Date").Width = 100

                gvCurrent.Columns("Date").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                gvCurrent.Columns("Date").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"

                ' Publish Date is put at position 3 before Expiry Date at 4, regardless of the
                ' query's column order.
                gvCurrent.Columns("Expiry Date").VisibleIndex = 4
                gvCurrent.Columns("Publish Date").VisibleIndex = 3

                ' Starting at 1 skips column 0, the Tick column, so only the tick box stays
                ' editable and every query column is read-only.
                For x = 1 To gvCurrent.Columns.Count - 1
                    gvCurrent.Columns(x).OptionsColumn.AllowEdit = False
                Next
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error retrieveing the blocking details for the customer type.", "Error", False, False)
            End Try
        Else
            Dim myDTClear As DataTable
            myDTClear = New DataTable("Clear")
            gcCurrent.DataSource = myDTClear
        End If
    End Sub

    Private Sub bbiTickAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiTickAll.ItemClick
        ' These three commands act on myGlobalGV, the grid view set by the last right-click
        ' handler, so the right-click must come first.
        Tick(myGlobalGV, True, False)
    End Sub

    Private Sub bbiUnTickAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiUnTickAll.ItemClick
        Tick(myGlobalGV, False, False)
    End Sub

    Private Sub bbiInvertTicks_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiInvertTicks.ItemClick
        Tick(myGlobalGV, False, True)
    End Sub

    ''' <summary>
    ''' Sets Tick on every row of myGV to bTickVal, or when bInvert is set flips each row's own
    ''' value, overwriting bTickVal row by row. For example, rows False, True become True, False.
    ''' </summary>
    Private Sub Tick(ByVal myGV As DevExpress.XtraGrid.Views.Grid.GridView, ByVal bTickVal As Boolean, ByVal bInvert As Boolean)
        Dim x As Integer = 0
        For x = 0 To myGV.RowCount - 1
            If bInvert Then
                bTickVal = Not myGV.GetRowCellValue(x, "Tick")
            End If
            myGV.SetRowCellValue(x, "Tick", bTickVal)
        Next
    End Sub

    Private Sub GridRanges_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridRanges.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Each right-click handler stores its own view before opening the same popup, which is
            ' how the one menu knows its target grid.
            myGlobalGV = GridViewRanges
            Dim screenPoint As New Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)
            PopupMenu1.ShowPopup(BarManager1, screenPoint)
        End If
    End Sub

    Private Sub GridRangeCat_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridRangeCat.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            myGlobalGV = grdViewRangeCat
            Dim screenPoint As New Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)
            PopupMenu1.ShowPopup(BarManager1, screenPoint)
        End If
    End Sub

    Private Sub gcCurrent_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcCurrent.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            myGlobalGV = gvCurrent
            Dim screenPoint As New Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)
            PopupMenu1.ShowPopup(BarManager1, screenPoint)
        End If
    End Sub

    Private Sub chkHideUnAvail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHideUnAvail.CheckedChanged
        ' The ranges list is reloaded so the hide-unavailable choice takes effect at once.
        PopRangesList()
    End Sub


    Private Sub tabContRanges_SelectedPageChanged(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabContRanges.SelectedPageChanged
        ' The checkbox only applies to the ranges tab, index 0, and is hidden on the catalogue and
        ' category-0 tabs.
        If tabContRanges.SelectedTabPageIndex = 0 Then
            chkHideUnAvail.Visible = True
            GroupControl1.Text = "Current Ranges"
        ElseIf tabContRanges.SelectedTabPageIndex = 1 Then
            chkHideUnAvail.Visible = False
            GroupControl1.Text = "Current Range Catalogue"
        Else
            chkHideUnAvail.Visible = False
            GroupControl1.Text = "Catalogue 0 Exclusions"
        End If
        ' Pushing the tab index into the radio group raises radGrpRanges_SelectedIndexChanged when
        ' the index changes, which reloads the detail grid to match the tab.
        radGrpRanges.SelectedIndex = tabContRanges.SelectedTabPageIndex
    End Sub

    Private Sub radGrpRanges_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radGrpRanges.SelectedIndexChanged
        If radGrpRanges.SelectedIndex = 0 Then
            GroupControl3.Text = "Ranges Available for Selected Customer Type/Customer"
        ElseIf radGrpRanges.SelectedIndex = 1 Then
            GroupControl3.Text = "Ranges Catalogues Available for Selected Customer Type/Customer"
        ElseIf radGrpRanges.SelectedIndex = 2 Then
            GroupControl3.Text = "Category 0 Exclusions for Selected Customer Type/Customer"
        End If
        ' Mirrors the radio choice back onto the tab, so the two controls always show the same
        ' index before the details are fetched.
        tabContRanges.SelectedTabPageIndex = radGrpRanges.SelectedIndex
        GetCustTypeBlockDetails()
    End Sub

    Private Sub chSetDates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chSetDates.CheckedChanged
        ' The date pickers are usable only while the box is ticked.
        dtExpDate.Enabled = chSetDates.Checked
        dtPubDate.Enabled = chSetDates.Checked
    End Sub

    Private Sub gridCat0_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridCat0.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            myGlobalGV = grdViewCat0
            Dim screenPoint As New Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y)
            PopupMenu1.ShowPopup(BarManager1, screenPoint)
        End If
    End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class
