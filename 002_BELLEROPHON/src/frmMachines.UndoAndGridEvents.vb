' Handles the undo buttons, date navigation and checkbox grids of the machine form. Both undo
' buttons stop and hide the process timing, then write reset values to s3SAWLIST for each selected
' item over the shared OLE DB connection. Both then reload through RefreshCutlist, which the date
' buttons also call after moving the date kept in lbDate.Tag. The master grid GridView2 and the
' detail views it expands keep CHECK and CHECK2 in step. A master CHECK toggle copies its state
' into CHECK2 on DETAIL rows whose GROUP2 matches its GROUP1, and detail toggles push a combined
' state back up to the master.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System
Imports System.Drawing
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.Data

Partial Public Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm

    '//--------------------------------------------------------------------------------------------------
    '//   Undo Cutting Status
    '//--------------------------------------------------------------------------------------------------
    Private Sub btUndoProcessing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUndoProcessing.Click

        Try
            'Stop The Timer
            DummyTimer.Stop()
            ' The stopwatch is stopped and reset, and its display is hidden, so no timing carries
            ' over from the items being undone.
            stpWatch.Stop()
            stpWatch.Reset()
            ProcessTimer.Visible = False

            Dim RowCounter As Integer = 0

            ' Selection comes from the DETAIL table's CHECK2 flags rather than from a grid view,
            ' so rows checked through a master group toggle are included even if their detail view
            ' was never expanded.
            For RowCounter = 0 To myDataSet.Tables("DETAIL").Rows.Count - 1
                If myDataSet.Tables("DETAIL").Rows(RowCounter)("CHECK2") = True Then
                    'Just Update the Main Item Cut Status not the Kits for Now Since There are no ID for the Kits
                    Dim strSQL As String = "UPDATE s3SAWLIST SET CUTstatus=1 , STARTPROC= NULL " & " WHERE SYSID=?"

                    ' Each row gets its own command. OLE DB binds parameters by position, so the
                    ' single ? placeholder takes the one value added below, whatever name it is
                    ' given.
                    Dim myCommand As New OleDbCommand
                    myCommand.Connection = myDad.myOleConnection
                    myCommand.CommandText = strSQL
                    myCommand.Parameters.AddWithValue("?", myDataSet.Tables("DETAIL").Rows(RowCounter)("mSYSID"))
                    Try
                        ' The UPDATE's result is ignored. A failure is reported and the loop moves
                        ' on to the next row, so some rows may be reset while others are not.
                        myCommand.ExecuteScalar()
                    Catch myEx As Exception
                        s3GBCode.cMsgBoxOK("OK", "Error :" & If(myEx.InnerException, myEx).ToString, "Error in Cutting Undo", True, True)
                    End Try
                End If
            Next
            'Do a Refresh
            RefreshCutlist()
        Catch myEx As Exception
            'Something went wrong
            s3GBCode.cMsgBoxOK("OK", "Error :" & If(myEx.InnerException, myEx).ToString, "Error in Cutting Undo", True, True)
        End Try

    End Sub
    '//--------------------------------------------------------------------------------------------------
    '//   Undo Cut Items
    '//--------------------------------------------------------------------------------------------------
    Private Sub btUndoProcessed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUndoProcessed.Click

        Try
            'Stop The Timer
            DummyTimer.Stop()
            stpWatch.Stop()
            stpWatch.Reset()
            ProcessTimer.Visible = False

            ' Items come from the checked entries in lvDone rather than the DETAIL table. Besides
            ' setting CUTstatus to 1, this undo also clears the cut date and every timing column.
            For Each myItem As ListViewItem In lvDone.CheckedItems
                'Just Update the Main Item Cut Status not the Kits for Now Since There are no ID for the Kits
                Dim strSQL As String = "UPDATE s3SAWLIST SET CUTstatus=1, CUTDATE=Null , STARTPROC= NULL, ENDPROC= NULL, TIMINGSEQ = NULL, TIMETAKEN = NULL " & _
                                       "  WHERE SYSID=?"
                Dim myCommand As New OleDbCommand
                myCommand.Connection = myDad.myOleConnection
                myCommand.CommandText = strSQL
                ' The row's SYSID is carried in the Tag of the item's first subitem.
                myCommand.Parameters.AddWithValue("?", myItem.SubItems(0).Tag)
                Try
                    myCommand.ExecuteScalar()
                Catch myEx As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error :" & If(myEx.InnerException, myEx).ToString, "Error in Cutting Undo", True, True)
                End Try
            Next
            'Do a Refresh
            RefreshCutlist()
        Catch myEx As Exception
            'Something went wrong
            s3GBCode.cMsgBoxOK("OK", "Error :" & If(myEx.InnerException, myEx).ToString, "Error in Cutting Undo", True, True)
        End Try

    End Sub

    '//---------------------------------------------------------
    Private Sub btBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBack.Click
        ' lbDate.Tag holds the selected date as a late-bound value, so AddDays only works once Tag
        ' holds a Date. Stepping back from the first of a month gives the last day of the month
        ' before.
        lbDate.Tag = lbDate.Tag.AddDays(-1)
        lbDate.Text = Format(lbDate.Tag, "dd/MM/yyyy")
        RefreshCutlist()
    End Sub

    '//---------------------------------------------------------
    Private Sub btForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btForward.Click
        lbDate.Tag = lbDate.Tag.AddDays(1)
        lbDate.Text = Format(lbDate.Tag, "dd/MM/yyyy")
        RefreshCutlist()
    End Sub
    '//---------------------------------------------------------
    Private Sub lbDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbDate.Click
        ' Clicking the label jumps to the current moment. Tag keeps the time of day as well, while
        ' the label shows only the date.
        lbDate.Tag = Now()
        lbDate.Text = Format(Now, "dd/MM/yyyy")
        RefreshCutlist()
    End Sub
    '//---------------------------------------------------------
    Private Sub GridView2_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView2.CellValueChanging

        Dim vl As String = GridView2.GetRowCellValue(e.RowHandle, e.Column.ColumnHandle)

        Try
            ' Only the master CHECK column is handled. During CellValueChanging the grid still
            ' holds the old value, so the CHECK read below is the state before the click, and the
            ' code writes the opposite itself.
            If e.Column.ColumnHandle = GridView2.Columns("CHECK").ColumnHandle Then
                Dim myCT As Short
                If GridView2.GetRowCellValue(e.RowHandle, "CHECK") = False Then
                    GridView2.SetFocusedRowCellValue(e.Column, True)
                    ' Every DETAIL row whose GROUP2 equals this master row's GROUP1 gets the same
                    ' state in CHECK2, and the processing undo later reads that flag.
                    For myCT = 0 To myDataSet.Tables("DETAIL").Rows.Count - 1
                        If GridView2.GetRowCellValue(e.RowHandle, "GROUP1") = myDataSet.Tables("DETAIL").Rows(myCT)("GROUP2") Then
                            myDataSet.Tables("DETAIL").Rows(myCT)("CHECK2") = True
                        End If
                    Next
                ElseIf GridView2.GetRowCellValue(e.RowHandle, "CHECK") = True Then
                    GridView2.SetFocusedRowCellValue(e.Column, False)
                    For myCT = 0 To myDataSet.Tables("DETAIL").Rows.Count - 1
                        If GridView2.GetRowCellValue(e.RowHandle, "GROUP1") = myDataSet.Tables("DETAIL").Rows(myCT)("GROUP2") Then
                            myDataSet.Tables("DETAIL").Rows(myCT)("CHECK2") = False
                        End If
                    Next
                End If
                ' The view is reloaded so the changed CHECK2 values appear, and the option
                ' settings below are applied again on every toggle.
                GridView2.RefreshData()
                GridView2.OptionsDetail.ShowDetailTabs = False
                GridView2.OptionsCustomization.AllowSort = False
                GridView2.OptionsCustomization.AllowColumnMoving = False
            Else

            End If
        Catch myEx As Exception

        End Try


    End Sub
    '//-------------------------------------------------------------------------------------------
    Private Sub GridView3_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView2.CellValueChanging

        Dim myTotalSelected As Integer = 0
        Dim myTotalDeselected As Integer = 0

        ' Runs for the master grid through Handles and for each expanded detail view through
        ' AddHandler, with sender being the view that raised it. Only a change to a column named
        ' CHECK2 is acted on.
        If e.Column.FieldName = "CHECK2" Then

            ' As in the master handler, the value read is the one before the click, and its
            ' opposite is written to the focused row.
            If sender.GetRowCellValue(e.RowHandle, e.Column) = False Then
                sender.SetFocusedRowCellValue(e.Column, True)
            ElseIf sender.GetRowCellValue(e.RowHandle, e.Column) = True Then
                sender.SetFocusedRowCellValue(e.Column, False)
            End If

            'If Parent record has 0 detail rows record then set parent checkbox false.
            'Get TotalDeselected Checkboxes.
            For Idx As Integer = 0 To CInt(sender.RowCount - 1)
                If sender.GetRowCellValue(Idx, e.Column) = False Then
                    myTotalDeselected += 1
                End If
            Next

            ' When every row in this detail view reads False, the first master row whose GROUP1
            ' equals this row's GROUP2 is unchecked.
            If myTotalDeselected = sender.rowcount Then
                For i As Integer = 0 To GridView2.RowCount
                    Dim myGroup As Object = GridView2.GetRowCellValue(i, "GROUP1")
                    If myGroup = sender.GetRowCellValue(e.RowHandle, "GROUP2") Then
                        Me.GridView2.SetRowCellValue(i, "CHECK", False)
                        Exit For
                    Else
                        Continue For
                    End If
                Next
            Else
                'Continue code
            End If
            'If Parent record has all detail rows set then set parent checkbox true.
            'Get Total Selected Checkboxes.

            For Idx As Integer = 0 To CInt(sender.RowCount - 1)
                If sender.GetRowCellValue(Idx, e.Column) = True Then
                    myTotalSelected += 1
                End If
            Next
            ' The master row is checked only when every detail row reads True, and otherwise each
            ' matching master row is unchecked. With three detail rows, three reading True sets
            ' CHECK to True, while two of three sets it to False.
            If myTotalSelected = sender.rowcount Then
                For i As Integer = 0 To GridView2.RowCount
                    Dim myGroup As Object = GridView2.GetRowCellValue(i, "GROUP1")
                    If myGroup = sender.GetRowCellValue(e.RowHandle, "GROUP2") Then
                        Me.GridView2.SetRowCellValue(i, "CHECK", True)
                        Exit For
                    Else
                        Continue For
                    End If
                Next
            Else
                'Continue code
                For i As Integer = 0 To GridView2.RowCount
                    Dim myGroup As Object = GridView2.GetRowCellValue(i, "GROUP1")
                    If myGroup = sender.GetRowCellValue(e.RowHandle, "GROUP2") Then
                        Me.GridView2.SetRowCellValue(i, "CHECK", False)
                    Else
                        Continue For
                    End If
                Next
            End If

        Else
            'Continue code
        End If

    End Sub

    '//---------------------------------------------------------
    Private Sub GridView2_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView2.FocusedColumnChanged
        Try
            ' The master grid is editable only while the CHECK column is focused, so no other cell
            ' can be edited. Exceptions are swallowed without a message.
            If e.FocusedColumn.ColumnHandle = GridView2.Columns("CHECK").ColumnHandle Then
                GridView2.OptionsBehavior.Editable = True
            Else
                GridView2.OptionsBehavior.Editable = False
            End If

        Catch myEx As Exception

        End Try


    End Sub

    '//---------------------------------------------------------
    Private Sub GridView3_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView2.FocusedColumnChanged
        Try
            ' Same rule for CHECK2 in whichever view raised the event. A view with no CHECK2
            ' column ends in the empty Catch.
            If e.FocusedColumn.ColumnHandle = sender.Columns("CHECK2").ColumnHandle Then
                sender.OptionsBehavior.Editable = True
            Else
                sender.OptionsBehavior.Editable = False
            End If

        Catch myEx As Exception

        End Try


    End Sub


    Private Sub GridView2_MasterRowExpanded(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomMasterRowEventArgs) Handles GridView2.MasterRowExpanded

        ' Takes the detail view for relation index 0 of the expanded row. Handlers are attached
        ' here because detail views are created while the form runs, and the Handles clauses do
        ' not reach them.
        Dim gv3 As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender.GetDetailView(e.RowHandle, 0), DevExpress.XtraGrid.Views.Grid.GridView)


        AddHandler gv3.RowCellStyle, AddressOf GridView3_RowCellStyle
        AddHandler gv3.RowStyle, AddressOf GridView3_RowStyle
        AddHandler gv3.FocusedColumnChanged, AddressOf GridView3_FocusedColumnChanged
        AddHandler gv3.CellValueChanging, AddressOf GridView3_CellValueChanging

        ' The checkbox column is kept narrow, and the key, colour, status and edge columns are
        ' hidden. Those values stay in the rows, where the style and check handlers still read
        ' cCOLOR and GROUP2.
        gv3.Columns("CHECK2").Width = 5

        gv3.Columns("GROUP2").Visible = False
        gv3.Columns("MISSING").Visible = False
        gv3.Columns("cCOLOR").Visible = False
        gv3.Columns("mCOL").Visible = False
        gv3.Columns("mSYSID").Visible = False
        gv3.Columns("sEDGE1").Visible = False
        gv3.Columns("CUTstatus").Visible = False
        gv3.Columns("sSTOCKID").Visible = False

        gv3.Columns("sEDGE1").Visible = False
        gv3.Columns("sEDGE2").Visible = False
        gv3.Columns("sEDGE3").Visible = False
        gv3.Columns("sEDGE4").Visible = False
        gv3.OptionsCustomization.AllowColumnResizing = True
        gv3.OptionsCustomization.AllowColumnMoving = False
        gv3.OptionsCustomization.AllowSort = False

    End Sub

    Private Sub GridView2_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        ' Only data rows, with a handle of 0 or more, are styled. cCOLOR holds an ARGB integer
        ' that becomes the background of the Colour cell, with black text over it.
        If e.RowHandle >= 0 And e.Column.FieldName = "Colour" Then
            e.Appearance.BackColor = Color.FromArgb(sender.GetRowCellValue(e.RowHandle, "cCOLOR"))
            e.Appearance.ForeColor = Color.Black
        End If

        ' CHECK cells are coloured by state: light blue when unchecked and light green when
        ' checked.
        If e.RowHandle >= 0 And e.Column.FieldName = "CHECK" And sender.GetRowCellValue(e.RowHandle, "CHECK") = False Then
            e.Appearance.BackColor = Color.LightBlue   'change color to represent data
        ElseIf e.RowHandle >= 0 And e.Column.FieldName = "CHECK" And sender.GetRowCellValue(e.RowHandle, "CHECK") = True Then
            e.Appearance.BackColor = Color.LightGreen   'change color to represent data
        End If
    End Sub
    '//---------------------------------------------------------------------------------------------------
    Private Sub GridView3_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        If e.RowHandle >= 0 And e.Column.FieldName = "Colour" Then
            e.Appearance.BackColor = Color.FromArgb(sender.GetRowCellValue(e.RowHandle, "cCOLOR"))
            e.Appearance.ForeColor = Color.Black
        End If


        ' In VB, And binds tighter than Or, so Seq and Batch cells are painted light blue on any
        ' row handle, while CHECK2 cells turn blue only on unchecked data rows. And does not
        ' short-circuit, so the CHECK2 value is read for every cell.
        If e.RowHandle >= 0 And (e.Column.FieldName = "CHECK2" And sender.GetRowCellValue(e.RowHandle, "CHECK2") = False) Or e.Column.FieldName = "Seq" Or e.Column.FieldName = "Batch" Then
            e.Appearance.BackColor = Color.LightBlue   'change color to represent data
            e.Appearance.ForeColor = Color.Black
        ElseIf e.RowHandle >= 0 And e.Column.FieldName = "CHECK2" And sender.GetRowCellValue(e.RowHandle, "CHECK2") = True Then
            e.Appearance.BackColor = Color.LightGreen   'change color to represent data
        End If
    End Sub

End Class
