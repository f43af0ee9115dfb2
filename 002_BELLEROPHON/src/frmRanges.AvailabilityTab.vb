' Runs the range availability tab. Three grids list ranges, stock types and stock sub types, and
' each grid gets an unbound Boolean CHECK column that is added before its data is filled. Focusing
' a range reloads the stock and sub type ticks from agSTOCKRANGEAVAILABLE for that range alone.
' Saving rewrites that table for every ticked range, using the current stock and sub type ticks,
' so the ticks shown for the focused range are applied to all ticked ranges. The shared busyflag
' field silences the styling, editability and focused-row reload handlers while it is True, and
' every handler that reads CHECK relies on the load routines having bound their tables first.
Option Strict Off
Option Explicit On

Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form
    '------- pops the available ranges list -------

#Region " Load "


    ''' <summary>
    ''' Fills the ranges grid and marks each range that already has availability links, so
    ''' Range_RowStyle can shade it.
    ''' </summary>
    Private Sub popRangesAvail()
        Dim da As System.Data.OleDb.OleDbDataAdapter

        ' Binding an empty table first drops the previous columns and rows, so a reload starts
        ' from a blank grid.
        Dim dtblGrid As New System.Data.DataTable("Clear")
        GCRanges.DataSource = dtblGrid

        Dim StockCount As Integer
        Dim dtbl As New System.Data.DataTable("Ranges")
        Dim rs As New ADODB.Recordset
        Dim theSQL As String
        theSQL = ""
        ' Left joins keep ranges that have no category type or price group, and ISNULL turns the
        ' missing values into '0' or '' instead of nulls.
        theSQL = "SELECT " _
        & "ISNULL(s3PRICEGROUPS.pPRICEGROUP, '0') AS PG, s3RANGES.rRANGENAME AS [Range], " _
        & "s3RANGES.SYSID, s3RANGES.rSUPID, ISNULL(s3PRICEGROUPS.SYSID, '0') AS PGID, " _
        & "s3RANGES.rAVAILABLE, " _
        & "ISNULL(s3RANGECATTYPES.rCODE, '') AS CATTYPE, " _
        & "ISNULL(s3RANGECATTYPES.SYSID, '0') AS CATTYPEID " _
        & "FROM s3RANGES LEFT OUTER JOIN " _
        & "s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID LEFT OUTER JOIN " _
        & "s3PRICEGROUPS ON s3RANGES.rPRICEGROUP = s3PRICEGROUPS.SYSID ORDER BY rRANGENAME ASC"
        da = New OleDb.OleDbDataAdapter(theSQL, myDad.myOleConnection)

        ' Columns added before Fill stay ahead of the query columns and default to False for every
        ' filled row; CHKRANGES holds the "has links" flag and is never shown.
        Dim col As New DataColumn("CHECK")
        col.DataType = GetType(Boolean)
        col.DefaultValue = False
        dtbl.Columns.Add(col)

        col = New DataColumn("CHKRANGES")
        col.DataType = GetType(Boolean)
        col.DefaultValue = False
        dtbl.Columns.Add(col)


        da.Fill(dtbl)
        GCRanges.DataSource = dtbl
        ' The column names looked up here must match the SELECT aliases above, otherwise
        ' Columns(...) finds no column.
        GVRanges.Columns("CHKRANGES").Visible = False
        GVRanges.Columns("CHECK").Width = 25
        GVRanges.Columns("PG").Visible = False
        GVRanges.Columns("SYSID").Visible = False

        GVRanges.Columns("rSUPID").Visible = False
        GVRanges.Columns("PGID").Visible = False
        GVRanges.Columns("CATTYPE").Visible = False
        GVRanges.Columns("CATTYPEID").Visible = False
        GVRanges.Columns("rAVAILABLE").Visible = False

        rs.ActiveConnection = myDad.myConnection
        rs.Open(theSQL)

        ' default the check boxes - look at the stock availability table for that range
        StockCount = 0
        ' Walks the grid's rows by index from 0 to RowCount - 1, and runs one count query per
        ' range.
        Dim ioloop1 As Long = 0
        Dim ioloop2 As Long = 0
        For ioloop1 = ioloop2 To GVRanges.RowCount - 1
            Dim cmdFindrowid As New OleDb.OleDbCommand
            Dim olesql1 As String
            olesql1 = ("select  count (srangeid) from agstockrangeavailable where srangeid  = ?")
            ' The range SYSID is passed as a string parameter that binds to the positional "?".
            cmdFindrowid.Parameters.AddWithValue("?", GVRanges.GetRowCellValue(CInt(ioloop1), "SYSID").ToString)
            cmdFindrowid.Connection = myDad.myOleConnection
            cmdFindrowid.CommandText = olesql1
            Try
                ' If the query throws, StockCount keeps the 0 set before the loop, so that range
                ' is simply left unmarked.
                StockCount = cmdFindrowid.ExecuteScalar
            Catch oledbex As Exception
            End Try
            ' For example, a range with three availability rows counts 3 and is marked; a range
            ' with none counts 0 and stays False.
            If StockCount <> 0 Then
                GVRanges.SetRowCellValue(CInt(ioloop1), "CHKRANGES", True)
            End If
            StockCount = 0
        Next

        rs.Close()

    End Sub

    ''' <summary>
    ''' Fills the stock type grid with its CHECK column and shows only the "Stock Type" description.
    ''' </summary>
    Private Sub popRangesStock()
        'pop grid
        Dim da As System.Data.OleDb.OleDbDataAdapter

        Dim dtblGrid As New System.Data.DataTable("Clear")
        GCStock.DataSource = dtblGrid

        Dim dtbl As System.Data.DataTable
        Dim rs As New ADODB.Recordset
        Dim theSQL As String
        theSQL = ""

        ' SYSID is the value that the save and the focused-row reload store and match in sTYPESYS
        ' for stock links.
        theSQL = "SELECT SYSID, sTYPECODE, sTYPEDESC AS [Stock Type], sCOSTTYPE, "
        theSQL += " bSPLITSOQTYS, bPIECES, bINCINCAPACITY, bBACKFLUSHTYPE, bCOLLECTIONSET "
        theSQL += " FROM  s3STOCKTYPES "

        da = New OleDb.OleDbDataAdapter(theSQL, myDad.myOleConnection)

        ' A fresh table is needed so the CHECK column can be added before Fill, as in the ranges
        ' grid.
        dtbl = New System.Data.DataTable("stock")

        Dim col As New DataColumn("CHECK")
        col.DataType = GetType(Boolean)
        col.DefaultValue = False
        dtbl.Columns.Add(col)

        da.Fill(dtbl)
        GCStock.DataSource = dtbl
        GVStock.Columns("CHECK").Width = 25
        GVStock.Columns("SYSID").Visible = False
        GVStock.Columns("sTYPECODE").Visible = False
        GVStock.Columns("sCOSTTYPE").Visible = False
        GVStock.Columns("bSPLITSOQTYS").Visible = False
        GVStock.Columns("bPIECES").Visible = False
        GVStock.Columns("bINCINCAPACITY").Visible = False
        GVStock.Columns("bBACKFLUSHTYPE").Visible = False
        GVStock.Columns("bCOLLECTIONSET").Visible = False

        rs.ActiveConnection = myDad.myConnection
        rs.Open(theSQL)
        rs.Close()


    End Sub

    ''' <summary>
    ''' Fills the sub type grid in the same way, keyed by SYSSTOCKSUBTYPES rather than SYSID.
    ''' </summary>
    Private Sub popRangesSub()
        'pop grid
        Dim da As System.Data.OleDb.OleDbDataAdapter

        Dim dtblGrid As New System.Data.DataTable("Clear")
        GCSub.DataSource = dtblGrid

        Dim dtbl As System.Data.DataTable
        Dim rs As New ADODB.Recordset
        Dim theSQL As String
        theSQL = ""

        ' Only the "Sub Type" description stays visible; SYSSTOCKSUBTYPES is what gets saved into
        ' sTYPESYS for 'SUB' links.
        theSQL = "SELECT SYSSTOCKSUBTYPES, sCODE, sDESC AS [Sub Type], fCOST FROM agSTOCKSUBTYPES "

        da = New OleDb.OleDbDataAdapter(theSQL, myDad.myOleConnection)

        dtbl = New System.Data.DataTable("Ranges")

        Dim col As New DataColumn("CHECK")
        col.DataType = GetType(Boolean)
        col.DefaultValue = False
        dtbl.Columns.Add(col)

        da.Fill(dtbl)
        GCSub.DataSource = dtbl
        GVSub.Columns("CHECK").Width = 25
        GVSub.Columns("SYSSTOCKSUBTYPES").Visible = False
        GVSub.Columns("sCODE").Visible = False
        GVSub.Columns("fCOST").Visible = False

        rs.ActiveConnection = myDad.myConnection
        rs.Open(theSQL)
        rs.Close()

    End Sub

#End Region

#Region " Save "


    ''' <summary>
    ''' Rewrites the links of every ticked range. For example, 2 ticked ranges, 3 ticked stock types
    ''' and 1 ticked sub type give 2 deletes and 2 × (3 + 1) = 8 inserts. Unticked ranges keep their
    ''' existing rows.
    ''' </summary>
    Private Sub BTNSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNSaveChanges.Click

        Dim ioloop2 As Integer = 0
        Dim ioloop1 As Integer = 0
        Dim saveFailed As Boolean = False
        ' The loop runs by row index, and the comparison with True is late-bound under Option
        ' Strict Off.
        For ioloop1 = ioloop2 To GVRanges.RowCount - 1
            ' only ranges that are checked are cleared and re-saved
            If GVRanges.GetRowCellValue(ioloop1, "CHECK") = True Then
                Dim cmdDeleteRange As New OleDb.OleDbCommand
                Dim cmdSQLCommand1 As String
                ' Deleting first means the inserts below replace the range's whole link set, so
                ' untick a stock or sub type and it is removed on save.
                cmdSQLCommand1 = "DELETE FROM agSTOCKRANGEAVAILABLE WHERE sRangeid = ?"
                cmdDeleteRange.Parameters.AddWithValue("?", GVRanges.GetRowCellValue(ioloop1, "SYSID").ToString)
                cmdDeleteRange.Connection = myDad.myOleConnection
                cmdDeleteRange.CommandText = cmdSQLCommand1
                Try
                    cmdDeleteRange.ExecuteScalar()
                Catch oldbex As Exception
                    saveFailed = True
                End Try


                'stock start
                For stockloop = 0 To GVStock.RowCount - 1
                    ' The inserts still run if the delete failed, and each failure only sets
                    ' saveFailed so the remaining rows are still tried.
                    If GVStock.GetRowCellValue(stockloop, "CHECK") = True Then
                        Dim cmdAddRange As New OleDb.OleDbCommand
                        Dim cmdSQLCommand As String
                        cmdSQLCommand = "INSERT INTO agSTOCKRANGEAVAILABLE (sSYSSTOCKRANGEAVAIL,sRANGEID, sTYPESYS,  sTYPE )"
                        cmdSQLCommand = cmdSQLCommand & "VALUES  (?,?"
                        ' Each link row takes a new key from GetNewSeed, one call per insert, so
                        ' the parameter order has to follow the "?" order in the text.
                        cmdAddRange.Parameters.AddWithValue("?", s3GBCode.GetNewSeed(myDad).ToString)
                        cmdAddRange.Parameters.AddWithValue("?", GVRanges.GetRowCellValue(ioloop1, "SYSID").ToString)
                        cmdSQLCommand = cmdSQLCommand & ",?"
                        cmdAddRange.Parameters.AddWithValue("?", GVStock.GetRowCellValue(stockloop, "SYSID").ToString)
                        ' sTYPE tells stock links ('STOCK') apart from sub type links ('SUB'),
                        ' which share the sTYPESYS column.
                        cmdSQLCommand = cmdSQLCommand & ",'STOCK')"
                        cmdAddRange.Connection = myDad.myOleConnection
                        cmdAddRange.CommandText = cmdSQLCommand
                        Try
                            cmdAddRange.ExecuteScalar()
                        Catch oledbex As Exception
                            saveFailed = True

                        End Try
                    End If
                Next stockloop

                'Subtype start
                For subloop = 0 To GVSub.RowCount - 1
                    ' Same pattern as the stock loop, storing the sub type key with sTYPE 'SUB'.
                    If GVSub.GetRowCellValue(subloop, "CHECK") = True Then
                        Dim cmdAddletsubtypes As New OleDb.OleDbCommand
                        Dim cmdSQLCommand3 As String
                        cmdSQLCommand3 = "INSERT INTO agSTOCKRANGEAVAILABLE (sSYSSTOCKRANGEAVAIL,sRANGEID, sTYPESYS, sTYPE)"
                        cmdSQLCommand3 = cmdSQLCommand3 & "VALUES  (?,?"
                        cmdAddletsubtypes.Parameters.AddWithValue("?", s3GBCode.GetNewSeed(myDad).ToString)
                        cmdAddletsubtypes.Parameters.AddWithValue("?", GVRanges.GetRowCellValue(ioloop1, "SYSID").ToString)
                        cmdSQLCommand3 = cmdSQLCommand3 & ",?"
                        cmdAddletsubtypes.Parameters.AddWithValue("?", GVSub.GetRowCellValue(subloop, "SYSSTOCKSUBTYPES").ToString)
                        cmdSQLCommand3 = cmdSQLCommand3 & ",'SUB')"
                        cmdAddletsubtypes.Connection = myDad.myOleConnection
                        cmdAddletsubtypes.CommandText = cmdSQLCommand3
                        Try
                            cmdAddletsubtypes.ExecuteScalar()
                        Catch oledbex As Exception
                            saveFailed = True

                        End Try
                    End If
                Next

            End If
        Next ioloop1
        ' Errors are gathered into one message at the end, not shown once per failed command.
        If saveFailed Then
            s3GBCode.cMsgBoxOK("Ok", "Some range links could not be saved. Please check the ranges and save again.", "Error", False, False)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Clears every tick in the three grids. It does not touch the database or CHKRANGES.
    ''' </summary>
    Private Sub BTNCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNCancel.Click
        ' Raising busyflag keeps the styling and focus handlers from reacting to each cell change
        ' while the loops run.
        busyflag = True
        ' clear all check boxes
        For ioloop1 = 0 To GVRanges.RowCount - 1
            GVRanges.SetRowCellValue(ioloop1, "CHECK", False)
        Next
        For ioloop1 = 0 To GVStock.RowCount - 1
            GVStock.SetRowCellValue(ioloop1, "CHECK", False)
        Next
        For ioloop1 = 0 To GVSub.RowCount - 1
            GVSub.SetRowCellValue(ioloop1, "CHECK", False)
        Next
        busyflag = False
    End Sub

    ''' <summary>
    ''' Shared by all three grids: a grid is editable only while its CHECK column has focus, so the
    ''' data columns stay read-only.
    ''' </summary>
    Private Sub Generic_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GVRanges.FocusedColumnChanged, GVSub.FocusedColumnChanged, GVStock.FocusedColumnChanged
        If busyflag = False Then
            Try
                ' sender is used late-bound. A view without a CHECK column, or a null focused
                ' column, throws and is ignored, leaving Editable as it was.
                If e.FocusedColumn.ColumnHandle = sender.Columns("CHECK").ColumnHandle Then
                    sender.OptionsBehavior.Editable = True
                Else
                    sender.OptionsBehavior.Editable = False
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the saved links of the focused range: all ticks are cleared first, then set again only
    ''' where a matching agSTOCKRANGEAVAILABLE row exists.
    ''' </summary>
    Private Sub GVranges_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GVRanges.FocusedRowChanged
        ' first set all checkboxes on the grids to zero
        ' then we know that we won't be bringing back too much
        Dim ioloop1 As Integer
        Dim StockCount As Integer
        If busyflag = False Then
            For ioloop1 = 0 To GVStock.RowCount - 1
                GVStock.SetRowCellValue(ioloop1, "CHECK", False)
            Next

            For ioloop1 = 0 To GVSub.RowCount - 1
                GVSub.SetRowCellValue(ioloop1, "CHECK", False)
            Next

            StockCount = 0

            ' One query per stock row filters on both the focused range's SYSID and that stock
            ' type's SYSID.
            For ioloop1 = 0 To GVStock.RowCount - 1
                Dim cmdFindrowid As New OleDb.OleDbCommand
                Dim olesql1 As String
                olesql1 = ("Select sTYPESYS from agstockrangeavailable where sRangeid = ?")
                ' Convert.ToString turns a null cell into an empty string, so a row with no range
                ' value matches nothing and is not ticked.
                cmdFindrowid.Parameters.AddWithValue("?", Convert.ToString(GVRanges.GetRowCellValue(CInt(GVRanges.FocusedRowHandle), "SYSID")))
                olesql1 = olesql1 & " and stypesys = ?"
                cmdFindrowid.Parameters.AddWithValue("?", GVStock.GetRowCellValue(CInt(ioloop1), "SYSID").ToString)
                cmdFindrowid.Connection = myDad.myOleConnection
                cmdFindrowid.CommandText = olesql1
                StockCount = 0
                Try
                    ' ExecuteScalar gives the found sTYPESYS value or Nothing when no row matches.
                    ' Nothing converts to 0, and a value that cannot convert throws and leaves 0.
                    StockCount = cmdFindrowid.ExecuteScalar

                Catch oledbex As Exception
                End Try
                ' A zero result leaves the tick cleared; any other result ticks the row.
                If StockCount = 0 Then Continue For
                GVStock.SetRowCellValue(CInt(ioloop1), "CHECK", True)
            Next


            ' Same lookup for sub types, matching sTYPESYS against SYSSTOCKSUBTYPES.
            For ioloop1 = 0 To GVSub.RowCount - 1
                Dim cmdFindrowid As New OleDb.OleDbCommand
                Dim olesql1 As String
                olesql1 = ("Select stypesys from agstockrangeavailable where sRangeid = ?")
                cmdFindrowid.Parameters.AddWithValue("?", Convert.ToString(GVRanges.GetRowCellValue(CInt(GVRanges.FocusedRowHandle), "SYSID")))
                olesql1 = olesql1 & " and sTYPESYS = ?"
                cmdFindrowid.Parameters.AddWithValue("?", GVSub.GetRowCellValue(CInt(ioloop1), "SYSSTOCKSUBTYPES").ToString)
                cmdFindrowid.Connection = myDad.myOleConnection
                cmdFindrowid.CommandText = olesql1
                StockCount = 0
                Try
                    StockCount = cmdFindrowid.ExecuteScalar
                Catch oledbex As Exception
                End Try
                If StockCount = 0 Then Continue For
                GVSub.SetRowCellValue(CInt(ioloop1), "CHECK", True)
            Next
            GVSub.SelectRow(-1)
            GVStock.SelectRow(-1)
        End If
    End Sub


    ''' <summary>
    ''' Shades ranges that already have links (CHKRANGES) in sea green. The CHECK test runs second,
    ''' so a ticked row shows light green even if it also has links.
    ''' </summary>
    Private Sub Range_RowStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GVRanges.RowStyle
        If busyflag = False Then
            If sender.getrowcellvalue(e.RowHandle, "CHKRANGES") = False Then
            Else
                If sender.getrowcellvalue(e.RowHandle, "CHKRANGES") = True Then
                    e.Appearance.BackColor = Color.LightSeaGreen
                    e.Appearance.ForeColor = Color.Black
                End If
            End If

            ' The empty True/False branches mean a False value leaves the default appearance
            ' untouched.
            If sender.getrowcellvalue(e.RowHandle, "CHECK") = False Then
            Else
                If sender.getrowcellvalue(e.RowHandle, "CHECK") = True Then
                    e.Appearance.BackColor = Color.LightGreen
                    e.Appearance.ForeColor = Color.Black
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared row style for the stock and sub type grids: ticked rows turn light green, others keep
    ''' the default.
    ''' </summary>
    Private Sub generic_RowStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GVSub.RowStyle, GVStock.RowStyle
        If busyflag = False Then
            If sender.getrowcellvalue(e.RowHandle, "CHECK") = False Then
            Else
                If sender.getrowcellvalue(e.RowHandle, "CHECK") = True Then
                    e.Appearance.BackColor = Color.LightGreen
                    e.Appearance.ForeColor = Color.Black
                End If
            End If
        End If
    End Sub


#Region " Check / Uncheck All "
    ''' <summary>
    ''' The "tick all" and "untick all" buttons below set CHECK on every row of one grid.
    ''' </summary>
    Private Sub btnstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnstock.Click
        Dim ioloop1 As Short

        ' The counter is a Short, so the loop fits only grids whose row count fits in a Short.
        For ioloop1 = 0 To CShort(GVStock.RowCount - 1)
            GVStock.SetRowCellValue(ioloop1, "CHECK", True)
        Next ioloop1

    End Sub

    Private Sub BTNsub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNsub.Click
        Dim ioloop1 As Short

        For ioloop1 = 0 To CShort(GVSub.RowCount - 1)
            GVSub.SetRowCellValue(ioloop1, "CHECK", True)
        Next ioloop1
    End Sub

    Private Sub btnranges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnranges.Click
        Dim ioloop1 As Short

        For ioloop1 = 0 To CShort(GVRanges.RowCount - 1)
            GVRanges.SetRowCellValue(ioloop1, "CHECK", True)
        Next ioloop1
    End Sub

    Private Sub BTNUnrange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNUnrange.Click
        Dim ioloop1 As Short

        For ioloop1 = 0 To CShort(GVRanges.RowCount - 1)
            GVRanges.SetRowCellValue(ioloop1, "CHECK", False)
        Next ioloop1
    End Sub

    Private Sub BTNunstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNunstock.Click
        Dim ioloop1 As Short

        For ioloop1 = 0 To CShort(GVStock.RowCount - 1)
            GVStock.SetRowCellValue(ioloop1, "CHECK", False)
        Next ioloop1
    End Sub

    Private Sub BTNUnsub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNUnsub.Click
        Dim ioloop1 As Short

        For ioloop1 = 0 To CShort(GVSub.RowCount - 1)
            GVSub.SetRowCellValue(ioloop1, "CHECK", False)
        Next ioloop1
    End Sub
#End Region

#Region "Help"
    ''' <summary>
    ''' Shows help for the control under the mouse, using the control's Text as the caption where
    ''' there is one.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim ctlText As String
        Try
            ctlText = sender.text
        Catch ex As Exception
            ctlText = "Help"
        End Try

        ' A control whose Text is empty, or that has no readable Text, falls back to the caption
        ' "Help".
        If ctlText = "" Then ctlText = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, ctlText, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first and adds the hover-help handler to every control,
    ''' containers included.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim Cont As Control
        For Each Cont In ParentCont.Controls
            ' Child controls are handled before the parent, and each call adds one more handler,
            ' so calling this twice would show help twice.
            If Cont.Controls.Count > 0 Then ItterateControls(Cont)
            Try
                AddHandler Cont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Wires hover help across the whole form once, when the form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

    ''' <summary>
    ''' The lead time box can be typed in only while its check box is ticked.
    ''' </summary>
    Private Sub cbRepLeadTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRepLeadTime.CheckedChanged
        If cbRepLeadTime.Checked Then
            txtRepLeadTime.Enabled = True
        Else
            txtRepLeadTime.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lets through only characters Char.IsNumber accepts, plus backspace, so letters, signs and
    ''' separators are dropped.
    ''' </summary>
    Private Sub txtRepLeadTime_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRepLeadTime.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtRepLeadTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRepLeadTime.TextChanged
        ' An empty or blank box is reset to "0". Setting Text raises TextChanged again, but "0" is
        ' not blank, so it stops there.
        If Trim(txtRepLeadTime.Text) = "" Then txtRepLeadTime.Text = "0"
    End Sub
    '---------------------------------------------add new Customers type

    Private Sub btnAddNewCustType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewCustType.Click
        ' Does nothing unless a customer type row is focused, and adds one only if it is not
        ' already linked.
        If gvCustTypes.FocusedRowHandle < 0 Then Exit Sub
        If CheckCustAdded("iCUSTTYPE", gvCustTypes.GetRowCellValue(gvCustTypes.FocusedRowHandle, "ID").ToString) = False Then
            AddNewCust(True, gvCustTypes.GetRowCellValue(gvCustTypes.FocusedRowHandle, "ID").ToString)
        Else
            s3GBCode.cMsgBoxOK("Ok", "The customer type has already been added. Please add to the current availability options for it.", "Information", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Returns True when GetID gives a non-zero result for agRANGECUSTTYPES where sField equals
    ''' sVal.
    ''' </summary>
    Private Function CheckCustAdded(ByVal sField As String, ByVal sVal As String) As Boolean
        CheckCustAdded = False
        ' The condition is built by joining the field name, "=" and the value into one string, so
        ' sVal must be a literal the database can compare directly, such as a numeric ID.
        If s3GBCode.GetID("SYSRANGECUSTTYPES", "agRANGECUSTTYPES", sField & "=" & sVal, myDad) <> 0 Then CheckCustAdded = True
    End Function
End Class
