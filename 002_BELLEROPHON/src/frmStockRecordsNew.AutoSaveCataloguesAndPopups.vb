' Handles one part of the stock records form: the caption of the list price change button, the
' user's auto-save preference, lookups through the shared OleDb connection held by myDad, and the
' ranges and colours popup grids with their tick-all and untick-all menu. popRangeCatalogues fills
' the catalogue combo, and choosing a catalogue calls getRanges, which rebuilds the ranges grid
' with a Check column. checkAll and the right-click menu then work on whichever popup grid belongs
' to the selected ribbon page. setAutoSave and chAutoSave_CheckedChanged share the bLoading and
' bAutoUpdate fields, so a box set in code is not written back to S3USER. Every command runs on
' myDad.myOleConnection, which must already be open for ExecuteScalar, ExecuteReader and Fill to
' work.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors


Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

#Region "BarCode Code"
    Private Sub BarEditItem4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brRangesPriceChange2.EditValueChanged
        ' Negative amounts are clamped to zero before the caption is built, so the button never
        ' offers a negative change.
        If brRangesPriceChange2.EditValue < 0 Then brRangesPriceChange2.EditValue = 0
        ' "Perc" gives a percentage caption and any other mode gives a money caption. For example,
        ' an amount of 5 shows "Change List By 5%" in one mode and cnstCurrSymbol followed by 5 in
        ' the other.
        If brRRdGrp.EditValue = "Perc" Then
            brBtnListByPerc.Caption = "Change List By " & brRangesPriceChange2.EditValue & "%"
        Else
            brBtnListByPerc.Caption = "Change List By " & cnstCurrSymbol & brRangesPriceChange2.EditValue
        End If
    End Sub
    ''' <summary>
    ''' The caption code is repeated here so that switching between percentage and money refreshes
    ''' the button text even when the amount has not changed.
    ''' </summary>
    Private Sub repForPercOrMoney_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles repForPercOrMoney.SelectedIndexChanged
        If brRRdGrp.EditValue = "Perc" Then
            brBtnListByPerc.Caption = "Change List By " & brRangesPriceChange2.EditValue & "%"
        Else
            brBtnListByPerc.Caption = "Change List By " & cnstCurrSymbol & brRangesPriceChange2.EditValue
        End If
    End Sub
    ''' <summary>
    ''' This also rebuilds the caption when the detail pricing editor changes, so the button keeps
    ''' matching the current mode and amount.
    ''' </summary>
    Private Sub repForDetailPricing_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles repForDetailPricing.EditValueChanged
        If brRRdGrp.EditValue = "Perc" Then
            brBtnListByPerc.Caption = "Change List By " & brRangesPriceChange2.EditValue & "%"
        Else
            brBtnListByPerc.Caption = "Change List By " & cnstCurrSymbol & brRangesPriceChange2.EditValue
        End If


    End Sub
#End Region

    'local sub to set auto saving prefrence
    Public Sub setAutoSave()
        'get the user preference
        Dim myCommand As New OleDbCommand
        myCommand.Connection = myDad.myOleConnection
        ' ExecuteScalar returns the first column of the first row, which is this user's
        ' STOCKAUTOSAVE value. FixNullBool turns that into the Boolean for the box.
        myCommand.CommandText = "SELECT STOCKAUTOSAVE FROM S3USER WHERE SYSID = " & myDad.UserId

        ' bLoading is raised while Checked is set from the database, so chAutoSave_CheckedChanged
        ' skips its UPDATE and does not write the same value straight back.
        Me.bLoading = True
        Me.chAutoSave.Checked = FixNullBool(myCommand.ExecuteScalar)
        Me.bAutoUpdate = Me.chAutoSave.Checked
        Me.bLoading = False
    End Sub

    'handle auto saving change
    Private Sub chAutoSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAutoSave.CheckedChanged
        'if not loading the form then change the user prefrence
        If Not bLoading Then
            Dim myCommand As New OleDbCommand
            myCommand.Connection = myDad.myOleConnection
            ' The Boolean is concatenated as text, so the column receives 'True' or 'False' in
            ' quotes.
            myCommand.CommandText = "UPDATE S3USER SET STOCKAUTOSAVE = '" & Me.chAutoSave.Checked & "' WHERE SYSID = " & myDad.UserId

            Try
                myCommand.ExecuteScalar()
                ' This runs only once the UPDATE has returned. If it throws, the error is
                ' reported and bAutoUpdate keeps its old value, and the box is set back to match it.
                Me.bAutoUpdate = Me.chAutoSave.Checked
            Catch ex As Exception
                ' The box is reverted under bLoading so that the revert does not run a second
                ' UPDATE through this same handler.
                Me.bLoading = True
                Me.chAutoSave.Checked = Me.bAutoUpdate
                Me.bLoading = False
                cMsgBoxOK("Ok", ex.Message, "Error", False, False)
            End Try
        End If
    End Sub

    'return the SYSID from given field text
    Private Function GetSYSIDfromTEXT(ByVal sTableName As String, ByVal sFieldName As String, ByVal sFieldText As String) As Long
        ' iSYSID starts at 0. If no row matches, ExecuteScalar returns Nothing and ToString
        ' throws; a value that is not numeric makes CLng throw. Both errors are swallowed, so the
        ' function returns 0 in these cases.
        Dim iSYSID As Long
        Dim myCommand As OleDbCommand = _
        New OleDbCommand("SELECT TOP 1 SYSID FROM " & sTableName & " where " & sFieldName & "=?", myDad.myOleConnection)
        myCommand.Parameters.AddWithValue("@FieldText", sFieldText)
        Try
            iSYSID = CLng(myCommand.ExecuteScalar.ToString)
        Catch ex As Exception
        End Try
        Return iSYSID
    End Function

    ''' <summary>
    ''' The array has upper bound 4, so it holds five elements, and index 4 is never assigned. If no
    ''' row matches, all levels stay 0. If several rows match, the last row read wins.
    ''' </summary>
    Public Function checkType(ByRef stockID As Integer) As Integer()
        Dim iCheckLevels(4) As Integer  '0=maxStockCol; 1= minStockCol; 2=maxRange; 3=minRange
        Dim da As OleDbDataReader
        Dim strQ As String = "SELECT     s3STOCKTYPES.iCOLMAXLVL, s3STOCKTYPES.iCOLMINLVL, s3STOCKTYPES.iRANGEMAXLVL, s3STOCKTYPES.iRANGEMINLVL, "
        strQ &= " s3STOCKDESCRIPTION.sSTOCKID"
        strQ &= " FROM         s3STOCKTYPES INNER JOIN"
        strQ &= " s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE"
        strQ &= " WHERE     (s3STOCKDESCRIPTION.sSTOCKID = " & stockID & ")"
        Dim nQuery As OleDbCommand = New OleDbCommand(strQ, myDad.myOleConnection)
        nQuery.CommandType = CommandType.Text
        da = nQuery.ExecuteReader
        While da.Read
            iCheckLevels(0) = FixNullInt(da.Item("iCOLMAXLVL"))
            iCheckLevels(1) = FixNullInt(da.Item("iCOLMINLVL"))
            iCheckLevels(2) = FixNullInt(da.Item("iRANGEMAXLVL"))
            iCheckLevels(3) = FixNullInt(da.Item("iRANGEMINLVL"))
        End While
        da.Close()
        Return iCheckLevels
    End Function


#Region "Range Catalogues"
    Public Sub popRangeCatalogues()


        ' go through and populate the rbCBRangeCatalogue control with data from s3RANGECATTYPES
        repForRBCBRangeCatalogue.Items.Clear()
        ' The combo is cleared first and refilled in alphabetical order, so calling this again
        ' leaves no duplicate entries.
        Dim stQueryString As String = "SELECT RDESCRIPTION FROM s3RANGECATTYPES ORDER BY RDESCRIPTION"
        Dim myCommand As OleDbCommand
        myCommand = New OleDbCommand(stQueryString, myDad.myOleConnection)
        Dim myReader As OleDbDataReader = myCommand.ExecuteReader()
        While myReader.Read
            repForRBCBRangeCatalogue.Items.Add(myReader("RDESCRIPTION").ToString)
        End While
        myReader.Close()
    End Sub
    Public Sub getRanges()
        '09/03/06 have added the option of selecting ranges based on the pricing list that is chosen in the rbCBRangeCatalogue


        Dim fromString As String

        Dim dAdapt As OleDbDataAdapter
        ' generate a column with boolean values so we can 
        ' use a checkbox
        Dim colCheck As New DataColumn("Check")
        colCheck.DataType = GetType(System.Boolean)
        colCheck.DefaultValue = False
        colCheck.ReadOnly = False


        ' create a list price column as type double
        Dim colLPrice As New DataColumn("List Price")
        colLPrice.DataType = GetType(System.Double)
        colLPrice.DefaultValue = 0
        colLPrice.ReadOnly = False

        ' assign the data table to a new instance
        Dim dTable As New DataTable
        Dim sQueryString As String = ""
        fromString = ""
        ' build the query sql from the selected options - set to only show those that are available

        If rbCBRangeCatalogue.EditValue <> "" Then
            ' The catalogue description is looked up to get its SYSID, and single quotes are
            ' doubled for the SQL literal. For example, Men's becomes 'Men''s'. An empty selection
            ' leaves fromString empty, so all available ranges are listed.
            fromString = " AND RCATTYPE = " & GetID("SYSID", "s3RANGECATTYPES", "RDESCRIPTION = '" & Replace(CStr(rbCBRangeCatalogue.EditValue), "'", "''") & "'", myDad)

        End If

        ' Only ranges linked to the current recordID through s3STOCKRANGECOSTING and flagged
        ' rAVAILABLE 'TRUE' are returned, sorted by name and aliased as RANGE.
        sQueryString = "SELECT b.[rRANGENAME] as [RANGE] FROM s3STOCKRANGECOSTING a INNER JOIN s3RANGES b ON b.SYSID=a.sRANGEID where sSTOCKID=" & recordID & " AND b.rAVAILABLE='TRUE' " & fromString & " ORDER BY b.rRANGENAME"
        dAdapt = New OleDbDataAdapter(sQueryString, myDad.myOleConnection)

        ' add the check column and the list price column to the table
        dTable.Columns.Add(colCheck)
        dTable.Columns.Add(colLPrice)

        ' as we have the option of filtering what appears in the grid we need to remove all the old
        ' datacolumns first, set to clear, then add the new as required.
        grdViewRangesPopup.Columns.Clear()
        ' call the data adapter here
        dAdapt.Fill(dTable)
        grdCRangesPopup.DataSource = dTable
        ' The old grid columns were cleared above, and PopulateColumns rebuilds them from the new
        ' table. Without the clear, columns from an earlier filter would remain.
        grdViewRangesPopup.PopulateColumns()

        ' Check is forced to the first visible position only when more than one column exists.
        If Me.grdViewRangesPopup.Columns.Count > 1 Then
            'sets the width of checkbox bar to auto size
            Me.grdViewRangesPopup.Columns("Check").VisibleIndex = 0

        End If

    End Sub
    ''' <summary>
    ''' While a cell in colCheck is being edited, its value is written into the focused row's Check
    ''' field at once, so the data row already holds the tick before the editor closes.
    ''' </summary>
    Private Sub grdViewColoursPopup_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewColoursPopup.CellValueChanging
        If e.Column.Name = "colCheck" Then
            grdViewColoursPopup.SetRowCellValue(grdViewColoursPopup.FocusedRowHandle, "Check", e.Value)
        End If

    End Sub
    Private Sub grdViewRangeCopy_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewRangesPopup.CellValueChanging
        If e.Column.Name = "colCheck" Then
            grdViewRangesPopup.SetRowCellValue(grdViewRangesPopup.FocusedRowHandle, "Check", e.Value)
        End If

    End Sub
#End Region


    ''' <summary>
    ''' sender is late-bound. A control with no Text member throws, and the fallback key "Help" is
    ''' used; an empty Text also falls back to "Help".
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim linkKey As String
        Try
            linkKey = sender.text
        Catch
            linkKey = "Help"
        End Try
        If linkKey = "" Then linkKey = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, linkKey, Nothing)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to the MouseHover of every control,
    ''' including containers. Any failure to attach is ignored.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each currCont As Control In ParentCont.Controls
            If currCont.Controls.Count > 0 Then ItterateControls(currCont)
            Try
                AddHandler currCont.MouseHover, AddressOf DoHelp
            Catch
            End Try
        Next
    End Sub
    Private Sub frmMachineManagement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Help hovering is wired each time the form loads, starting from the form itself.
        ItterateControls(Me)
    End Sub


    Private Sub chMinimize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chMinimize.CheckedChanged
        ' Mirrors the checkbox onto the Minimized state of the ribbon.
        If chMinimize.Checked Then
            rbPgDetails.Minimized = True
        Else
            rbPgDetails.Minimized = False
        End If

    End Sub

    Private Sub popUpChTickAll_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles popUpChTickAll.CheckedChanged
        ' The check item works like a button: it ticks every row, shows RangesPopUP, then unchecks
        ' itself. The inner reset raises this handler again, but the If stops any further work.
        If popUpChTickAll.Checked Then
            popUpUnTickAll.Checked = False
            checkAll(True)
            RangesPopUP.Show()
            popUpChTickAll.Checked = False
        End If
    End Sub

    Private Sub popUpUnTickAll_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles popUpUnTickAll.CheckedChanged
        ' This unticks every row, then runs the brSelRanges click. Resetting Checked to False
        ' makes the item ready for the next use.
        If popUpUnTickAll.Checked Then
            popUpChTickAll.Checked = False
            checkAll(False)
            brSelRanges.PerformClick()
            popUpUnTickAll.Checked = False
        End If
    End Sub

    Public Sub checkAll(Optional ByVal bCheck As Boolean = True)
        Dim i As Integer
        Dim rowPosition As DataRow
        Dim gridOnFocus As DevExpress.XtraGrid.Views.Grid.GridView
        ' as this guy can pop up from 2 pages, determining where the focus was to get the grid is the first prior to cpoilng for the checkboxes
        If rbPgDetails.SelectedPage.Name = rbColours.Name Then
            gridOnFocus = grdViewColoursPopup
        Else
            gridOnFocus = grdViewRangesPopup
        End If

        ' if the check is true then the check everything earlier - otherwise clear them
        If bCheck = True Then

            ' GetDataRow needs the grid to be bound to DataRows, such as the DataTable that
            ' getRanges builds, and the bound table must have a Check column.
            For i = 0 To gridOnFocus.RowCount - 1
                rowPosition = gridOnFocus.GetDataRow(i)
                rowPosition.Item("Check") = True
            Next
        Else
            For i = 0 To gridOnFocus.RowCount - 1
                rowPosition = gridOnFocus.GetDataRow(i)
                rowPosition.Item("Check") = False
            Next


        End If
    End Sub


    Private Sub grdCntRibbonPopup_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdCRangesPopup.MouseClick
        ' The menu opens only on a right click over a grid that has rows, at the screen position
        ' of the cursor.
        If grdViewRangesPopup.RowCount > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim p As New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu1.ShowPopup(BarManager1, p)
            End If
        End If
    End Sub

    Private Sub grdCColoursPopup_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdCColoursPopup.MouseClick

        If grdViewColoursPopup.RowCount > 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim p As New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu1.ShowPopup(BarManager1, p)
            End If
        End If
    End Sub

    Private Sub repForColoursCopyPopup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles repForColoursCopyPopup.MouseDown
        ' The in-cell editor also needs a focused data row, because FocusedRowHandle is -1 or less
        ' when no data row has focus.
        If grdViewColoursPopup.RowCount > 0 And grdViewColoursPopup.FocusedRowHandle > -1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim p As New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu1.ShowPopup(BarManager1, p)
            End If
        End If
    End Sub


    Private Sub repForRangesCopyGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles repForRangesCopyGrid.MouseDown
        If grdViewRangesPopup.RowCount > 0 And grdViewRangesPopup.FocusedRowHandle > -1 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim p As New Point(Cursor.Position.X, Cursor.Position.Y)
                PopupMenu1.ShowPopup(BarManager1, p)
            End If
        End If
    End Sub

    Private Sub repForRBCBRangeCatalogue_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles repForRBCBRangeCatalogue.EditValueChanged
        ' Each change of catalogue rebuilds the ranges grid, which drops any ticks made before.
        getRanges()
    End Sub

    Private Sub chLBCatalogues_ItemCheck(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles chLBCatalogues.ItemCheck
        Dim i As Integer
        ' Item 0 acts as an "all" entry: checking or unchecking it copies that state to every
        ' other item. Changing any other item leaves item 0 as it is.
        If e.Index = 0 And e.State = CheckState.Checked Then
            For i = 1 To Me.chLBCatalogues.ItemCount - 1
                Me.chLBCatalogues.Items.Item(i).CheckState = CheckState.Checked
            Next
        ElseIf e.Index = 0 And e.State = CheckState.Unchecked Then
            For i = 1 To Me.chLBCatalogues.ItemCount - 1
                Me.chLBCatalogues.Items.Item(i).CheckState = CheckState.Unchecked
            Next
        End If

    End Sub

End Class
