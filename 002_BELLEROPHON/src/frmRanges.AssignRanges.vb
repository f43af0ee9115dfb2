' Assigns ranges, range categories or excluded ranges to either a customer type or a single
' customer chosen in the blocked grid. It also lists, removes and colours the assignments already
' held in agRANGECUSTTYPES. The assign handler reads the focused blocked row and walks the ticked
' rows of the grid on the selected tab. For each one it inserts a new assignment or, when
' overwrite is checked, updates the matching one. It then clears the grid filters, reloads through
' GetCustTypeBlockDetails and runs DelBlankOpts. All SQL runs on the shared myDad.myOleConnection,
' and failures are gathered into one flag per action and reported once at the end instead of
' stopping the loop.
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form
    'A global Variable to hold the Bellerophon form params

#Region "Designer Code"
#End Region
    ''' <summary>
    ''' The tab index decides both which grid is read and which key column is written. Tab 0 writes
    ''' iRANGEID, tab 1 writes iRANGECATID, and any other tab writes iRANGEID with bNOTINC set.
    ''' </summary>
    Private Sub btnAssignRange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssignRange.Click
        ' A negative FocusedRowHandle means no data row is focused in the blocked grid, so nothing
        ' is assigned and no message is shown.
        If gvBlocked.FocusedRowHandle >= 0 Then
            Cursor.Current = Cursors.WaitCursor
            Dim lRow As Integer = 0
            Dim lrowCount As Integer = 0
            Dim lSQL As String = ""
            Dim execerror As Boolean = False
            Dim mBlockId As String = ""
            Dim mCustType As String = ""
            Dim mBlockType As String = ""
            Dim mBlockFilter As String = ""
            ' One command object serves every row. Its parameters are cleared before each
            ' statement is built, so the positional ? markers line up with the values added after
            ' them.
            Dim myOleCmd As New OleDb.OleDbCommand
            Dim lMatchID As Integer
            myOleCmd.Connection = myDad.myOleConnection
            'Create the call by type
            If gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID") <> 0 Then
                mCustType = gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTTYPEID").ToString
                mBlockId = CStr(-1)
                mBlockType = "iCUSTTYPE"
                mBlockFilter = mCustType
            Else
                mCustType = CStr(-1)
                mBlockId = gvBlocked.GetRowCellValue(gvBlocked.FocusedRowHandle, "CUSTID").ToString
                mBlockType = "iCUSTID"
                mBlockFilter = mBlockId
            End If

            lMatchID = 0
            Select Case tabContRanges.SelectedTabPageIndex
                Case 0
                    ' Filtering to ticked rows makes RowCount and the row handles cover only the
                    ' ticked rows, so the loop visits just those. The Tick test inside is a second
                    ' guard.
                    GridViewRanges.ActiveFilterString = "Tick = True"
                    For lRow = 0 To GridViewRanges.RowCount - 1
                        lMatchID = 0
                        If GridViewRanges.GetRowCellValue(lRow, "Tick") = True Then
                            'check if the res record exists
                            lMatchID = s3GBCode.GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", mBlockType & "=" & mBlockFilter & " AND iRANGEID=" & GridViewRanges.GetRowCellValue(lRow, "ID").ToString, myDad)
                            ' A returned id of 0 is taken to mean this block has no assignment for
                            ' the range yet, so a row is inserted. Any other value is the key of
                            ' the row the update branch will change.
                            If lMatchID = 0 Then 'Only insert if the customer type has been selected

                                ' The SQL text and the parameter list are built in step: each ?
                                ' appended is followed by its AddWithValue. OLE DB binds
                                ' parameters by position, not by the @ names, so the two must stay
                                ' in the same order. The key column is filled from GetNewSeed
                                ' rather than by the database.
                                lSQL = "INSERT INTO agRANGECUSTTYPES (SYSRANGECUSTTYPES,iCUSTTYPE,iRANGEID,iCUSTID,dEXPDATE,dPUBDATE,iADDEDBY,dDATEADDED) VALUES ("
                                myOleCmd.Parameters.Clear()
                                lSQL = lSQL & "?,"
                                myOleCmd.Parameters.AddWithValue("@SEED", s3GBCode.GetNewSeed(myDad).ToString)
                                lSQL = lSQL & "?,"
                                myOleCmd.Parameters.AddWithValue("@CUSTTYPE", mCustType)
                                lSQL = lSQL & "?,"
                                myOleCmd.Parameters.AddWithValue("@RANGEID", GridViewRanges.GetRowCellValue(lRow, "ID").ToString)
                                lSQL = lSQL & "?,"
                                myOleCmd.Parameters.AddWithValue("@CUSTID", mBlockId)
                                ' When dates are not set, literal NULLs fill the two date slots
                                ' and no parameters are added, which keeps the ? count equal to
                                ' the parameter count. Dates are sent as MM/dd/yyyy text; for
                                ' example, day 5 of month 3 gives 03/05 followed by the four-digit
                                ' year.
                                If chSetDates.Checked Then
                                    lSQL = lSQL & "?,"
                                    myOleCmd.Parameters.AddWithValue("@EXPDATE", Format(dtExpDate.DateTime.Date, "MM/dd/yyyy"))
                                    lSQL = lSQL & "?,"
                                    myOleCmd.Parameters.AddWithValue("@PUBDATE", Format(dtPubDate.DateTime.Date, "MM/dd/yyyy"))
                                Else
                                    lSQL = lSQL & "NULL,"
                                    lSQL = lSQL & "NULL,"
                                End If
                                lSQL = lSQL & "?,"
                                myOleCmd.Parameters.AddWithValue("@ADDEDBY", myDad.UserId.ToString)
                                lSQL = lSQL & "?)"
                                ' The added stamp keeps hours and minutes on the 24-hour clock and
                                ' drops the seconds.
                                myOleCmd.Parameters.AddWithValue("@DATEADDED", Format(Now(), "MM/dd/yyyy HH:mm"))
                                myOleCmd.CommandText = lSQL
                                Try
                                    ' ExecuteScalar is used only to run the statement, and its
                                    ' result is ignored. A failure sets execerror and the loop
                                    ' moves on to the next ticked row.
                                    myOleCmd.ExecuteScalar()
                                Catch ex As Exception
                                    execerror = True
                                End Try
                            Else
                                ' An existing assignment is left alone unless overwrite is
                                ' checked. In that case only its dates, adding user and added time
                                ' are replaced, keyed by the id found above; the type, customer
                                ' and range columns keep their values.
                                If chOverWrite.Checked Then
                                    lSQL = "UPDATE agRANGECUSTTYPES SET "
                                    myOleCmd.Parameters.Clear()
                                    If chSetDates.Checked Then
                                        lSQL = lSQL & "dEXPDATE = ?,"
                                        myOleCmd.Parameters.AddWithValue("@EXPDATE", Format(dtExpDate.DateTime, "MM/dd/yyyy"))
                                        lSQL = lSQL & "dPUBDATE = ?,"
                                        myOleCmd.Parameters.AddWithValue("@PUBDATE", Format(dtPubDate.DateTime, "MM/dd/yyyy"))
                                    Else
                                        lSQL = lSQL & "dEXPDATE =NULL,"
                                        lSQL = lSQL & "dPUBDATE=NULL,"
                                    End If
                                    lSQL = lSQL & "iADDEDBY =?,"
                                    myOleCmd.Parameters.AddWithValue("@ADDEDBY", myDad.UserId.ToString)
                                    ' lMatchID is an Integer returned by GetID, so it is joined
                                    ' into the text directly while the other values stay as
                                    ' parameters.
                                    lSQL = lSQL & " dDATEADDED = ? WHERE SYSRANGECUSTTYPES = " & lMatchID
                                    myOleCmd.Parameters.AddWithValue("@DATEADDED", Format(Now(), "MM/dd/yyyy HH:mm"))
                                    myOleCmd.CommandText = lSQL
                                    Try
                                        myOleCmd.ExecuteScalar()
                                    Catch ex As Exception
                                        execerror = True
                                    End Try
                                End If
                            End If
                        End If
                    Next
                ' The category tab follows the same insert-or-update flow, but the lookup and the
                ' insert use iRANGECATID and leave iRANGEID unwritten. This loop and the next have
                ' no per-row Tick test and rely on the filter alone.
                Case 1
                    grdViewRangeCat.ActiveFilterString = "Tick = True"
                    For lRow = 0 To grdViewRangeCat.RowCount - 1
                        lMatchID = s3GBCode.GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", mBlockType & "=" & mBlockFilter & " AND iRANGECATID=" & grdViewRangeCat.GetRowCellValue(lRow, "ID").ToString, myDad)
                        If lMatchID = 0 Then 'Only insert if the customer type has been selected

                            lSQL = "INSERT INTO agRANGECUSTTYPES (SYSRANGECUSTTYPES,iCUSTTYPE,iRANGECATID,iCUSTID,dEXPDATE,dPUBDATE,iADDEDBY,dDATEADDED) VALUES ("
                            myOleCmd.Parameters.Clear()
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@SEED", s3GBCode.GetNewSeed(myDad).ToString)
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@CUSTTYPE", mCustType)
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@RANGECATID", grdViewRangeCat.GetRowCellValue(lRow, "ID").ToString)
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@CUSTID", mBlockId)
                            If chSetDates.Checked Then
                                lSQL = lSQL & "?,"
                                myOleCmd.Parameters.AddWithValue("@EXPDATE", Format(dtExpDate.DateTime, "MM/dd/yyyy"))
                                lSQL = lSQL & "?,"
                                myOleCmd.Parameters.AddWithValue("@PUBDATE", Format(dtPubDate.DateTime, "MM/dd/yyyy"))
                            Else
                                lSQL = lSQL & "NULL,"
                                lSQL = lSQL & "NULL,"
                            End If
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@ADDEDBY", myDad.UserId.ToString)
                            lSQL = lSQL & "?)"
                            myOleCmd.Parameters.AddWithValue("@DATEADDED", Format(Now(), "MM/dd/yyyy HH:mm"))
                            myOleCmd.CommandText = lSQL
                            Try
                                myOleCmd.ExecuteScalar()
                            Catch ex As Exception
                                execerror = True
                            End Try
                        Else
                            If chOverWrite.Checked Then
                                lSQL = "UPDATE agRANGECUSTTYPES SET "
                                myOleCmd.Parameters.Clear()
                                If chSetDates.Checked Then
                                    lSQL = lSQL & "dEXPDATE = ?,"
                                    myOleCmd.Parameters.AddWithValue("@EXPDATE", Format(dtExpDate.DateTime, "MM/dd/yyyy"))
                                    lSQL = lSQL & "dPUBDATE = ?,"
                                    myOleCmd.Parameters.AddWithValue("@PUBDATE", Format(dtPubDate.DateTime, "MM/dd/yyyy"))
                                Else
                                    lSQL = lSQL & "dEXPDATE =NULL,"
                                    lSQL = lSQL & "dPUBDATE=NULL,"
                                End If
                                lSQL = lSQL & "iADDEDBY =?,"
                                myOleCmd.Parameters.AddWithValue("@ADDEDBY", myDad.UserId.ToString)
                                lSQL = lSQL & " dDATEADDED = ? WHERE SYSRANGECUSTTYPES = " & lMatchID
                                myOleCmd.Parameters.AddWithValue("@DATEADDED", Format(Now(), "MM/dd/yyyy HH:mm"))
                                myOleCmd.CommandText = lSQL
                                Try
                                    myOleCmd.ExecuteScalar()
                                Catch ex As Exception
                                    execerror = True
                                End Try
                            End If
                        End If
                    Next
                ' Any other tab writes iRANGEID as tab 0 does, but the insert also stores bNOTINC
                ' as the literal 'TRUE'. The update branch leaves bNOTINC as it was.
                Case Else
                    grdViewCat0.ActiveFilterString = "Tick = True"
                    For lRow = 0 To grdViewCat0.RowCount - 1
                        lMatchID = s3GBCode.GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", mBlockType & "=" & mBlockFilter & " AND iRANGEID=" & grdViewCat0.GetRowCellValue(lRow, "ID").ToString, myDad)
                        If lMatchID = 0 Then 'Only insert if the customer type has been selected

                            lSQL = "INSERT INTO agRANGECUSTTYPES (SYSRANGECUSTTYPES,iCUSTTYPE,iRANGEID,iCUSTID,dEXPDATE,dPUBDATE,iADDEDBY,dDATEADDED, bNOTINC) VALUES ("
                            myOleCmd.Parameters.Clear()
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@SEED", s3GBCode.GetNewSeed(myDad).ToString)
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@CUSTTYPE", mCustType)
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@RANGEID", grdViewCat0.GetRowCellValue(lRow, "ID").ToString)
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@CUSTID", mBlockId)
                            If chSetDates.Checked Then
                                lSQL = lSQL & "?,"
                                myOleCmd.Parameters.AddWithValue("@EXPDATE", Format(dtExpDate.DateTime, "MM/dd/yyyy"))
                                lSQL = lSQL & "?,"
                                myOleCmd.Parameters.AddWithValue("@PUBDATE", Format(dtPubDate.DateTime, "MM/dd/yyyy"))
                            Else
                                lSQL = lSQL & "NULL,"
                                lSQL = lSQL & "NULL,"
                            End If
                            lSQL = lSQL & "?,"
                            myOleCmd.Parameters.AddWithValue("@ADDEDBY", myDad.UserId.ToString)
                            ' The literal 'TRUE' comes after the last ? and has no parameter of
                            ' its own, so the positional binding still matches.
                            lSQL = lSQL & "?,'TRUE')"
                            myOleCmd.Parameters.AddWithValue("@DATEADDED", Format(Now(), "MM/dd/yyyy HH:mm"))
                            myOleCmd.CommandText = lSQL
                            Try
                                myOleCmd.ExecuteScalar()
                            Catch ex As Exception
                                execerror = True
                            End Try
                        Else
                            If chOverWrite.Checked Then
                                lSQL = "UPDATE agRANGECUSTTYPES SET "
                                myOleCmd.Parameters.Clear()
                                If chSetDates.Checked Then
                                    lSQL = lSQL & "dEXPDATE = ?,"
                                    myOleCmd.Parameters.AddWithValue("@EXPDATE", Format(dtExpDate.DateTime, "MM/dd/yyyy"))
                                    lSQL = lSQL & "dPUBDATE = ?,"
                                    myOleCmd.Parameters.AddWithValue("@PUBDATE", Format(dtPubDate.DateTime, "MM/dd/yyyy"))
                                Else
                                    lSQL = lSQL & "dEXPDATE =NULL,"
                                    lSQL = lSQL & "dPUBDATE=NULL,"
                                End If
                                lSQL = lSQL & "iADDEDBY =?,"
                                myOleCmd.Parameters.AddWithValue("@ADDEDBY", myDad.UserId.ToString)
                                lSQL = lSQL & " dDATEADDED = ? WHERE SYSRANGECUSTTYPES = " & lMatchID
                                myOleCmd.Parameters.AddWithValue("@DATEADDED", Format(Now(), "MM/dd/yyyy HH:mm"))
                                myOleCmd.CommandText = lSQL
                                Try
                                    myOleCmd.ExecuteScalar()
                                Catch ex As Exception
                                    execerror = True
                                End Try
                            End If
                        End If
                    Next
            End Select

            'Refresh all the controls
            grdViewCat0.ActiveFilterString = ""
            ' Filters are cleared on all three grids so the full lists show again before
            ' GetCustTypeBlockDetails reloads them.
            GridViewRanges.ActiveFilterString = ""
            grdViewRangeCat.ActiveFilterString = ""
            GetCustTypeBlockDetails()
            ' Setting the radio group to the tab just used keeps the current-assignments view and
            ' gvCurrent_Click working on the same kind of item.
            radGrpRanges.SelectedIndex = tabContRanges.SelectedTabPageIndex

            'Delete blank opts which have been inserted
            Try
                ' Errors from the cleanup are swallowed so they cannot stop the cursor reset or
                ' the message below.
                DelBlankOpts()
            Catch ex As Exception

            End Try
            'We're done
            Cursor.Current = Cursors.Default
            ' One message covers every failed insert or update, and it does not say which rows
            ' failed.
            If execerror Then
                s3GBCode.cMsgBoxOK("Ok", "One or more of the ticked items could not be assigned.", "Error", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes every assignment whose iCUSTTYPE or iCUSTID is -99 across the whole table, not just
    ''' the current block. Errors are ignored here, and the caller also wraps the call in its own
    ''' Try.
    ''' </summary>
    Private Sub DelBlankOpts()
        'Delete opts added by mistake
        Dim lSQL As String = ""
        Dim myOleCmd As New OleDb.OleDbCommand
        lSQL = "DELETE FROM agRANGECUSTTYPES WHERE iCUSTTYPE=-99 OR iCUSTID=-99"
        myOleCmd.Connection = myDad.myOleConnection
        myOleCmd.CommandText = lSQL
        Try
            myOleCmd.ExecuteScalar()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds gcCurrent with the assignments stored for the given customer type id. When bCat is
    ''' False they are joined to range names; when True they are joined to category code and
    ''' description. A new Boolean Tick column with default False is added before Fill, so it
    ''' becomes column 0 and every loaded row starts unticked.
    ''' </summary>
    Private Sub PopCustTypeRanges(ByVal myCustID As String, Optional ByVal bCat As Boolean = False)
        'Clear the grid
        Dim cTable As New DataTable("Clear")
        ' Binding an empty table first clears the rows and columns left from the previous load.
        gcCurrent.DataSource = cTable
        Dim myColumn As Short = 0
        'Fill the grid
        Dim lSQL As String
        Dim dColumn As New DataColumn("Tick")
        dColumn.DataType = GetType(Boolean)
        dColumn.DefaultValue = False
        lSQL = ""
        If Not bCat Then
            ' The left outer join keeps assignments whose range row is missing; for those rows
            ' Range and Available come back as DBNull.
            lSQL = "SELECT agRANGECUSTTYPES.SYSRANGECUSTTYPES AS ID, s3RANGES.rRANGENAME AS Range, s3RANGES.rAVAILABLE as Available "
            lSQL = lSQL & "FROM agRANGECUSTTYPES LEFT OUTER JOIN "
            lSQL = lSQL & "s3RANGES ON agRANGECUSTTYPES.iRANGEID = s3RANGES.SYSID "
            lSQL = lSQL & "WHERE agRANGECUSTTYPES.iCUSTTYPE=?"
            lSQL = lSQL & " ORDER BY s3RANGES.rRANGENAME ASC"
            gvCurrent.Columns.Clear()
            Dim dAdapter As New OleDb.OleDbDataAdapter(lSQL, myDad.myOleConnection)
            dAdapter.SelectCommand.Parameters.AddWithValue("@CUSTTYPE", myCustID)
            'Type the data into a new datatable
            Dim dTable As New DataTable("Ranges")
            dTable.Columns.Add(dColumn)
            dAdapter.Fill(dTable)
            gcCurrent.DataSource = dTable
            ' ID stays in the table because btnRemoveRange_Click reads it to delete by key, but it
            ' is hidden from the user.
            gvCurrent.Columns("ID").Visible = False
            gvCurrent.Columns("Tick").Width = 40
            gvCurrent.Columns("Tick").OptionsColumn.ShowCaption = False
            gvCurrent.Columns("Range").Width = 200
            gvCurrent.Columns("Available").Width = 70
            For myColumn = 1 To gvCurrent.Columns.Count - 1    'Start at 1 as we have to skip the tick
                gvCurrent.Columns(myColumn).OptionsColumn.AllowEdit = False
            Next
        Else
            ' In category mode, code and description come from s3RANGECATTYPES through
            ' iRANGECATID, and these columns keep their default widths.
            lSQL = "SELECT agRANGECUSTTYPES.SYSRANGECUSTTYPES AS ID, RCODE AS [Code], RDESCRIPTION AS [Description] "
            lSQL = lSQL & "FROM agRANGECUSTTYPES LEFT OUTER JOIN "
            lSQL = lSQL & "s3RANGECATTYPES ON agRANGECUSTTYPES.iRANGECATID = s3RANGECATTYPES.SYSID "
            lSQL = lSQL & "WHERE agRANGECUSTTYPES.iCUSTTYPE=?"
            lSQL = lSQL & " ORDER BY s3RANGECATTYPES.RDESCRIPTION ASC"
            gvCurrent.Columns.Clear()
            Dim dAdapter As New OleDb.OleDbDataAdapter(lSQL, myDad.myOleConnection)
            dAdapter.SelectCommand.Parameters.AddWithValue("@CUSTTYPE", myCustID)
            'Type the data into a new datatable
            Dim dTable As New DataTable("Ranges")
            dTable.Columns.Add(dColumn)
            dAdapter.Fill(dTable)
            gcCurrent.DataSource = dTable
            gvCurrent.Columns("ID").Visible = False
            gvCurrent.Columns("Tick").Width = 40
            gvCurrent.Columns("Tick").OptionsColumn.ShowCaption = False
        End If
        ' Column 0 is Tick because it was added before Fill. Starting at 1 leaves the tick as the
        ' only column the user can edit.
        For myColumn = 1 To gvCurrent.Columns.Count - 1    'Start at 1 as we have to skip the tick
            gvCurrent.Columns(myColumn).OptionsColumn.AllowEdit = False
        Next
    End Sub
    ''' <summary>
    ''' Nothing is deleted unless the confirmation returns vbOK. Rows are read from gvCurrent, so
    ''' only assignments listed by PopCustTypeRanges can be removed.
    ''' </summary>
    Private Sub btnRemoveRange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveRange.Click
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove the ticked ranges?", "Please Confirm", False, False) = vbOK Then
            Dim lRow As Integer = 0
            Dim myOleCmd As OleDb.OleDbCommand
            Dim mSQL As String = ""
            Dim delError As Boolean = False

            myOleCmd = New OleDb.OleDbCommand
            myOleCmd.Connection = myDad.myOleConnection
            For lRow = 0 To gvCurrent.RowCount - 1
                ' Each ticked row is deleted by its own key, so one tick removes exactly one
                ' assignment. A failed delete does not stop the others.
                If gvCurrent.GetRowCellValue(lRow, "Tick") = True Then
                    mSQL = "DELETE FROM agRANGECUSTTYPES WHERE SYSRANGECUSTTYPES=?"
                    myOleCmd.Parameters.Clear()
                    ' The hidden ID holds the SYSRANGECUSTTYPES key selected in PopCustTypeRanges,
                    ' so the delete matches that single stored row.
                    myOleCmd.Parameters.AddWithValue("@ID", gvCurrent.GetRowCellValue(lRow, "ID").ToString)
                    myOleCmd.CommandText = mSQL
                    Try
                        myOleCmd.ExecuteScalar()
                    Catch ex As Exception
                        delError = True
                    End Try
                End If
            Next
            ' The reload runs after the loop even if some deletes failed, so the list shows what
            ' actually remains; any failures are then reported in one message.
            GetCustTypeBlockDetails()
            If delError Then
                s3GBCode.cMsgBoxOK("Ok", "One or more of the ticked ranges could not be removed.", "Error", False, False)
            End If
        End If
    End Sub

    Private Sub frmRanges_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    ''' <summary>
    ''' Clicking an assignment finds the row with the same name in the source grid for the kind
    ''' chosen in radGrpRanges, and selects it there. textString is the column read in the source
    ''' grid and scndText the column read in gvCurrent. For categories they differ: Cat Type in the
    ''' source is matched against Description in gvCurrent.
    ''' </summary>
    Private Sub gvCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvCurrent.Click
        'Get the selected range in the current ranges grid
        'Find the range in the ranges then select

        If gvCurrent.RowCount > 0 And gvCurrent.FocusedRowHandle > -1 Then
            'Get the column name
            Dim textString As String
            Dim scndText As String
            ' The new empty view is the fallback when SelectedIndex is outside 0 to 2. It has no
            ' rows, so the loop below selects nothing.
            Dim rangeView As New DevExpress.XtraGrid.Views.Grid.GridView
            Select Case radGrpRanges.SelectedIndex
                Case 0
                    textString = "Range"
                    scndText = "Range"
                    rangeView = GVRanges
                Case 1
                    textString = "Cat Type"
                    scndText = "Description"
                    rangeView = grdViewRangeCat
                Case 2
                    textString = "Range"
                    scndText = "Range"
                    rangeView = grdViewCat0
            End Select

            Dim lReturnRow As Integer
            For lReturnRow = 0 To rangeView.RowCount - 1
                Dim rangerow As DataRow = rangeView.GetDataRow(lReturnRow)
                'get value from currentview for columnname
                Dim txtSearchvalue As String = gvCurrent.GetDataRow(gvCurrent.FocusedRowHandle).Item(scndText).ToString
                Dim rangeval As String = rangerow.Item(textString)
                ' Matching is by the displayed text, so when two source rows share a name the
                ' first one is selected and the search stops there. When no row matches, nothing
                ' is selected.
                If rangerow.Item(textString) = txtSearchvalue Then
                    rangeView.SelectRow(lReturnRow)
                    Return
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Colours each assignment row by its dates compared with today. Green means both dates are
    ''' empty, or the row was published on or before today and expires after today. Red means it
    ''' expired before today or publishes after today, and yellow means it expires today. The
    ''' branches are tried in order, so a row that expires today but publishes tomorrow is red, not
    ''' yellow.
    ''' </summary>
    Private Sub GridViewAssignedRanges_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles gvCurrent.RowStyle
        If IsDBNull(gvCurrent.GetRowCellValue(e.RowHandle, "Expiry Date")) And _
            IsDBNull(gvCurrent.GetRowCellValue(e.RowHandle, "Publish Date")) Then
            ' Both dates empty means no time limit was set, which is the NULL case written by the
            ' assign handler when the date box is unchecked.
            e.Appearance.BackColor = Color.Green
            e.Appearance.ForeColor = Color.White

        ElseIf gvCurrent.GetRowCellValue(e.RowHandle, "Expiry Date") > DateTime.Now.Date And _
                gvCurrent.GetRowCellValue(e.RowHandle, "Publish Date") <= DateTime.Now.Date Then
            e.Appearance.BackColor = Color.Green
            e.Appearance.ForeColor = Color.White
        ElseIf gvCurrent.GetRowCellValue(e.RowHandle, "Expiry Date") < DateTime.Now.Date Or _
                    gvCurrent.GetRowCellValue(e.RowHandle, "Publish Date") > DateTime.Now.Date Then
            e.Appearance.BackColor = Color.Red
            e.Appearance.ForeColor = Color.White
        ElseIf gvCurrent.GetRowCellValue(e.RowHandle, "Expiry Date") = DateTime.Now.Date Then
            ' Yellow rows end with black text, because the second ForeColor assignment replaces
            ' the white.
            e.Appearance.BackColor = Color.Yellow
            e.Appearance.ForeColor = Color.White
            e.Appearance.ForeColor = Color.Black
        End If
        'Unselect any preselected rows, ONLY HIGHLIGHT THE COLOUR
        gvCurrent.UnselectRow(e.RowHandle)
    End Sub

End Class
