' Gathers shared helpers: turning database values that may be DBNull into strings, numbers and
' booleans, painting gradient backgrounds, showing translated modal message boxes, building quoted
' SQL literals and row counts, and a reversible XOR-and-hex string coding keyed by a fixed, passed
' or numeric key. DisableSys reads two rows of agSERIALS through the main form's ADODB connection.
' The picker functions each build a dialog, load it from a query, show it modally and hand back
' the ListView or GridView afterwards, so callers read the user's choice after the dialog has
' closed. ShowLookupGrid and ShowLookupGridMultiSelect sit on top of DBGridPicker and
' DBGridPickerMultiSelect and turn the returned view into an ID or a collection of values.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb

Partial Module s3GBCode

    ''''funtion to calculate distance between co-ordinates 
    Public Function HowFarIs(ByVal iStartX As Integer, ByVal iStartY As Integer, ByVal iEndX As Integer, ByVal iEndY As Integer) As Double
        ' Straight-line distance between two points, scaled by dividing by 100 and multiplying by
        ' 0.621371192; for (0,0) to (300,400) the raw distance is 500, giving 5 * 0.621371192 =
        ' 3.10685596.
        Dim X As Double
        Dim Y As Double
        Dim myDist As Double
        ' Taking the larger minus the smaller keeps each difference non-negative, though squaring
        ' would give the same result either way.
        If iStartX > iEndX Then
            X = iStartX - iEndX
        Else
            X = iEndX - iStartX
        End If
        If iStartY > iEndY Then
            Y = iStartY - iEndY
        Else
            Y = iEndY - iStartY
        End If

        X = X * X
        Y = Y * Y

        myDist = System.Math.Sqrt(X + Y)
        myDist = myDist / 100 * 0.621371192

        HowFarIs = myDist
    End Function

    '------------------------------------------------------------------
    'Fix database null's so we dont get runtime errors
    '------------------------------------------------------------------
    Public Function FixNull(ByVal dbvalue) As String
        ' Only DBNull becomes an empty string; any other value, including Nothing, goes through
        ' ToString.
        If dbvalue Is System.DBNull.Value Then
            FixNull = ""
        Else
            FixNull = dbvalue.ToString()
        End If
    End Function
    ''' <summary>
    ''' Returns 0 both for DBNull and for any value CLng cannot convert, such as non-numeric text,
    ''' so callers cannot tell a real zero from a failure.
    ''' </summary>
    Public Function FixNullInt(ByVal dbvalue) As Long
        If dbvalue Is System.DBNull.Value Then
            FixNullInt = 0
        Else
            Try
                FixNullInt = CLng(dbvalue)
            Catch ex As Exception
                FixNullInt = 0
            End Try
        End If
    End Function
    ''' <summary>
    ''' Unlike FixNullInt there is no Try here, so a value CType cannot turn into a Double raises an
    ''' exception to the caller.
    ''' </summary>
    Public Function FixNullDbl(ByVal dbvalue) As Double
        If dbvalue Is System.DBNull.Value Then
            FixNullDbl = 0
        Else
            FixNullDbl = CType(dbvalue, Double)
        End If
    End Function



    ''' <summary>
    ''' CBool turns numbers into True when non-zero and accepts the strings "True" and "False";
    ''' other text raises an exception.
    ''' </summary>
    Public Function FixNullBool(ByVal dbvalue) As Boolean
        If dbvalue Is System.DBNull.Value Then
            FixNullBool = False
        Else
            FixNullBool = CBool(dbvalue)
        End If
    End Function

    ''' <summary>
    ''' Fills the rectangle with a diagonal gradient from white to the colour built from stdCRed,
    ''' stdCGreen and stdCBlue; nothing is painted while bRemote is set.
    ''' </summary>
    Public Sub PaintBackGrad(ByRef e As System.Windows.Forms.PaintEventArgs, ByVal MyRect As Rectangle)
        If Not bRemote Then
            ' Errors are ignored so paint events never raise; for example a zero-width or
            ' zero-height rectangle makes the gradient brush constructor fail, and the later calls
            ' are then skipped too.
            On Error Resume Next
            Dim backBrush As New LinearGradientBrush(MyRect, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
            e.Graphics.FillRectangle(backBrush, MyRect)
            backBrush.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Same gradient as PaintBackGrad but takes a Graphics object directly, for drawing outside a
    ''' Paint event.
    ''' </summary>
    Public Sub PaintBackGrad2(ByRef e As System.Drawing.Graphics, ByVal MyRect As Rectangle)
        If Not bRemote Then
            On Error Resume Next
            Dim backBrush As New LinearGradientBrush(MyRect, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), LinearGradientMode.BackwardDiagonal)
            e.FillRectangle(backBrush, MyRect)
            backBrush.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Every text goes through StringTrans before display; the result is whatever the form stores
    ''' in ReturnValue when its modal dialog closes, and the form is disposed once that value has
    ''' been read.
    ''' </summary>
    Public Function cMsgBoxBig(ByVal vaButton1 As String, ByVal vaButton2 As String, ByVal sPrompt As String, ByVal sTitle As String) As Long


        Dim frmMyMsgBox As New frmMsgBoxBigNew
        frmMyMsgBox.Title = StringTrans(sTitle)
        frmMyMsgBox.Prompt = StringTrans(sPrompt)
        frmMyMsgBox.aButton1 = StringTrans(vaButton1)
        frmMyMsgBox.aButton2 = StringTrans(vaButton2)
        frmMyMsgBox.ShowDialog()
        cMsgBoxBig = frmMyMsgBox.ReturnValue
        frmMyMsgBox.Dispose()


    End Function
    ''' <summary>
    ''' Same flow as cMsgBoxBig but with the OK-style form; ReturnValue is read after ShowDialog
    ''' returns, while the form still exists.
    ''' </summary>
    Public Function cMsgBoxOKBig(ByVal vaButton1 As String, ByVal vaButton2 As String, ByVal sPrompt As String, ByVal sTitle As String) As Long


        Dim frmMyMsgBox As New frmMsgBoxBigOKNew
        frmMyMsgBox.Title = StringTrans(sTitle)
        frmMyMsgBox.Prompt = StringTrans(sPrompt)
        frmMyMsgBox.aButton1 = StringTrans(vaButton1)
        frmMyMsgBox.aButton2 = StringTrans(vaButton2)
        frmMyMsgBox.ShowDialog()
        cMsgBoxOKBig = frmMyMsgBox.ReturnValue


    End Function

    ''' <summary>
    ''' Builds a single-quoted literal by dropping every single quote and double quote from the
    ''' input; for example  it's "x"  becomes  'its x' . Characters are removed, not escaped, so the
    ''' text that comes back can differ from the text passed in.
    ''' </summary>
    Public Function StringFix(ByRef mySTR As String) As String
        Dim I As Integer
        Dim tempStr As String
        tempStr = "'"
        For I = 1 To mySTR.Length
            If Mid(mySTR, I, 1) = "'" Or Mid(mySTR, I, 1) = Chr(34) Then
            Else
                tempStr = tempStr & Mid(mySTR, I, 1)
            End If
        Next
        tempStr = tempStr & "'"
        StringFix = tempStr
    End Function


    Public Function RecordCount(ByRef myCon As Data.OleDb.OleDbConnection, ByVal myTable As String) As Long
        Dim mySQL As String
        Dim myRecordCount As Long
        ' Stays at -1 if the query fails for any reason (missing table, missing SYSID column,
        ' closed connection), so -1 means the count could not be read.
        myRecordCount = -1

        ' The table name is placed straight into the SQL text, so it must be a plain table name;
        ' the count is of non-null SYSID values.
        mySQL = "SELECT count(SYSID) from " & myTable
        Dim Command1 As New OleDbCommand
        Command1.Connection = myCon
        Command1.CommandText = mySQL
        Try
            myRecordCount = CType(Command1.ExecuteScalar, Long)
        Catch ex As Exception

        End Try

        RecordCount = myRecordCount
    End Function
    ''' <summary>
    ''' Each character is XORed with the matching character of a repeating key and written as two
    ''' hex digits, so the output is twice the input length; Decrypt reverses it with the same key.
    ''' </summary>
    Public Function Encrypt(ByVal myString As String) As String
        Dim I As Integer
        Dim A As Integer
        Dim tmpKEY As String
        Dim lENQKEY As Integer
        Dim sENQKEY As String
        Dim retSTR As String
        retSTR = ""
        'initialise key
        sENQKEY = "ENCRYPTION_KEY_PLACEHOLDER"
        lENQKEY = sENQKEY.Length

        A = 0
        For I = 1 To myString.Length
            A = A + 1
            ' A cycles 1..key length, so the key repeats along the input; Decrypt advances A once
            ' per hex pair to stay in step.
            If A > lENQKEY Then A = 1
            tmpKEY = Hex$(Asc(Mid(myString, I, 1)) Xor Asc(Mid(sENQKEY, A, 1)))
            ' Hex$ drops leading zeros, so results below 16 are padded to two digits; Decrypt
            ' relies on fixed two-character pairs, which holds only while each XOR result is below
            ' 256.
            If tmpKEY.Length = 1 Then
                retSTR = retSTR & "0" & tmpKEY
            Else
                retSTR = retSTR & tmpKEY
            End If
        Next

        Encrypt = retSTR
    End Function
    Public Function Decrypt(ByVal myString As String) As String
        Dim I As Integer
        Dim A As Integer
        Dim tmpKEY As Integer
        Dim lENQKEY As Integer
        Dim sENQKEY As String
        Dim retSTR As String
        retSTR = ""
        'initialise key
        sENQKEY = "ENCRYPTION_KEY_PLACEHOLDER"
        lENQKEY = sENQKEY.Length

        A = 0
        ' Steps through the input two hex digits at a time, each pair restoring one character; an
        ' odd-length input leaves a last single digit that is decoded on its own.
        For I = 1 To myString.Length Step 2

            A = A + 1
            If A > lENQKEY Then A = 1
            tmpKEY = (CInt("&H" + Mid(myString, I, 2)))
            retSTR = retSTR & Chr(tmpKEY Xor Asc(Mid(sENQKEY, A, 1)))

        Next
        Decrypt = retSTR
    End Function
    ''' <summary>
    ''' Same decoding as Decrypt but with the key passed in by the caller instead of the built-in
    ''' one.
    ''' </summary>
    Public Function DecryptSys(ByVal myString As String, ByVal myENQKEY As String) As String
        Dim I As Integer
        Dim A As Integer
        Dim tmpKEY As Integer
        Dim lENQKEY As Integer
        Dim sENQKEY As String
        Dim retSTR As String
        retSTR = ""
        'initialise key
        sENQKEY = myENQKEY
        lENQKEY = sENQKEY.Length

        A = 0
        For I = 1 To myString.Length Step 2

            A = A + 1
            If A > lENQKEY Then A = 1
            tmpKEY = (CInt("&H" + Mid(myString, I, 2)))
            retSTR = retSTR & Chr(tmpKEY Xor Asc(Mid(sENQKEY, A, 1)))

        Next
        DecryptSys = retSTR
    End Function
    ''' <summary>
    ''' Decodes with a key made of the decimal digits of an integer; for example 1234 gives the key
    ''' "1234", so the digits 1, 2, 3, 4 are reused in turn.
    ''' </summary>
    Public Function DecryptActive(ByVal myString As String, ByVal myENQKEY As Integer) As String
        Dim I As Integer
        Dim A As Integer
        Dim tmpKEY As Integer
        Dim lENQKEY As Integer
        Dim sENQKEY As String
        Dim retSTR As String
        retSTR = ""
        'initialise key
        sENQKEY = myENQKEY.ToString

        lENQKEY = sENQKEY.Length

        A = 0

        For I = 1 To myString.Length Step 2

            A = A + 1
            If A > lENQKEY Then A = 1
            tmpKEY = (CInt("&H" + Mid(myString, I, 2)))
            retSTR = retSTR & Chr(tmpKEY Xor Asc(Mid(sENQKEY, A, 1)))

        Next
        DecryptActive = retSTR
    End Function
    ''' <summary>
    ''' Starts at True and becomes False when a non-empty VALUE is found for code B or code TK; any
    ''' exception in the second lookup sets True again, whatever the first lookup found.
    ''' </summary>
    Public Function DisableSys(ByRef myMain As frmBellerophon) As Boolean
        Dim myRets As ADODB.Recordset
        Dim mySQL As String
        DisableSys = True
        myRets = New ADODB.Recordset
        mySQL = ""
        Try
            mySQL = "SELECT TOP 1 VALUE FROM agSERIALS WHERE CODE='B'"
            myRets.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            ' With a keyset cursor RecordCount is a real count, so this is a test for a matching
            ' row.
            If myRets.RecordCount > 0 Then
                If myRets.Fields("VALUE").Value <> "" Then
                    DisableSys = False
                End If
            End If
            myRets.Close()
        Catch ex As Exception
            DisableSys = True
        End Try
        ' The same Recordset object is reopened here; it must have been closed by the first block,
        ' otherwise Open fails and the result becomes True.
        Try
            mySQL = "SELECT TOP 1 VALUE FROM agSERIALS WHERE CODE='TK'"
            myRets.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If myRets.RecordCount > 0 Then
                If myRets.Fields("VALUE").Value <> "" Then
                    DisableSys = False
                End If
            End If
            myRets.Close()
        Catch ex As Exception
            DisableSys = True
        End Try
    End Function
    ''' <summary>
    ''' Same XOR-and-hex encoding as Encrypt but with a caller-supplied key; for example
    ''' GenKey("Hi", "AB") gives 72 Xor 65 = 9 padded to "09" and 105 Xor 66 = 43 as "2B", so
    ''' "092B".
    ''' </summary>
    Public Function GenKey(ByVal myString As String, ByVal sKeyGen As String) As String
        Dim I As Integer
        Dim A As Integer
        Dim tmpKEY As String
        Dim lENQKEY As Integer
        Dim sENQKEY As String
        Dim retSTR As String
        retSTR = ""
        'initialise key
        sENQKEY = sKeyGen
        lENQKEY = sENQKEY.Length

        A = 0
        For I = 1 To myString.Length
            A = A + 1
            If A > lENQKEY Then A = 1
            tmpKEY = Hex$(Asc(Mid(myString, I, 1)) Xor Asc(Mid(sENQKEY, A, 1)))
            If tmpKEY.Length = 1 Then
                retSTR = retSTR & "0" & tmpKEY
            Else
                retSTR = retSTR & tmpKEY
            End If
        Next

        GenKey = retSTR
    End Function
    ''' <summary>
    ''' Inverse of GenKey with the same key: "092B" with "AB" gives &amp;H09 Xor 65 = 72 ("H") and
    ''' &amp;H2B Xor 66 = 105 ("i").
    ''' </summary>
    Public Function DeGenKey(ByVal myString As String, ByVal sKeyGen As String) As String
        Dim I As Integer
        Dim A As Integer
        Dim tmpKEY As Integer
        Dim lENQKEY As Integer
        Dim sENQKEY As String
        Dim retSTR As String
        retSTR = ""
        'initialise key
        sENQKEY = sKeyGen
        lENQKEY = sENQKEY.Length

        A = 0
        For I = 1 To myString.Length Step 2

            A = A + 1
            If A > lENQKEY Then A = 1
            tmpKEY = (CInt("&H" + Mid(myString, I, 2)))
            retSTR = retSTR & Chr(tmpKEY Xor Asc(Mid(sENQKEY, A, 1)))

        Next

        DeGenKey = retSTR
    End Function
    ''' <summary>
    ''' Shows a multi-select checkbox ListView filled from an ADODB query and returns it after the
    ''' dialog closes, so the caller reads the checked or selected items from it.
    ''' </summary>
    Public Function DbPicker(ByVal sTitle As String, ByRef myCon As ADODB.Connection, ByVal myCols As System.Windows.Forms.ListView, ByVal mySQL As String, Optional ByVal bchecked As Boolean = False) As System.Windows.Forms.ListView
        Dim I As Integer
        Dim myDialog As New frmPicker
        With myDialog.lvPicker
            .GridLines = True
            .MultiSelect = True
            .FullRowSelect = True
            .CheckBoxes = True
            .View = View.Details
        End With
        myDialog.S3WinTop1.lTitle = sTitle
        '''populate columns
        For I = 0 To myCols.Columns.Count - 1
            ' Column widths in myCols are treated as percentages of the picker's width; with a
            ' picker 400 wide, a column width of 25 becomes 400 / 100 * 25 = 100 pixels.
            myDialog.lvPicker.Columns.Add(myCols.Columns.Item(I).Text, CInt(myDialog.lvPicker.Width / 100 * (myCols.Columns.Item(I).Width)), myCols.Columns.Item(I).TextAlign)
        Next
        ''''POPULATE DATA
        Dim myRet As New ADODB.Recordset
        ' Opening the recordset is outside the Try, so a bad query or connection raises to the
        ' caller before the dialog is shown.
        myRet.Open(mySQL, myCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            If Not myRet.EOF Then myRet.MoveFirst()
            Do Until myRet.EOF
                ' Field 0 becomes the item text and fields 1 onward become sub-items, one per
                ' remaining column of myCols, so the query must return at least as many fields as
                ' myCols has columns.
                Dim myRow As New System.Windows.Forms.ListViewItem(myRet.Fields(0).Value.ToString)
                myRow.Checked = bchecked
                If myCols.Columns.Count > 1 Then
                    For I = 1 To myCols.Columns.Count - 1
                        myRow.SubItems.Add(myRet.Fields(I).Value.ToString)
                    Next
                End If
                myDialog.lvPicker.Items.Add(myRow)
                myRet.MoveNext()
            Loop
            Try
                ' Selecting item 0 fails when the query returned no rows; that error is swallowed
                ' so the empty dialog still shows.
                myDialog.lvPicker.Select()
                myDialog.lvPicker.Items(0).Selected = True
            Catch ex As Exception
            End Try
            myDialog.ShowInTaskbar = False
            myDialog.ShowDialog()
        Catch ex As Exception
            ' If loading fails partway, the partial rows are cleared so the caller gets an empty
            ' list rather than a partial one.
            myDialog.lvPicker.Items.Clear()
            cMsgBoxOK("Ok", "Error Showing the Lookup Information.", "Grid Error", False, False)
        End Try
        myRet.Close()
        DbPicker = myDialog.lvPicker
    End Function

    ''' <summary>
    ''' Returns the ID column of the row the user focused, or 0 when no row was chosen or anything
    ''' failed; the text column is copied into the control as a side effect.
    ''' </summary>
    Public Function ShowLookupGrid(ByRef myDad As frmBellerophon, ByVal mySQL As String, ByVal myControl As System.Windows.Forms.Control, ByVal myTextCol As String, ByVal myIDCol As String, ByVal bAutoSizeCols As Boolean) As Long
        Dim lRefID As Long
        lRefID = 0
        Try
            Dim myGridView As DevExpress.XtraGrid.Views.Grid.GridView
            myGridView = DBGridPicker(mySQL, myDad.myOleConnection, bAutoSizeCols)
            ' Negative row handles mean no data row is focused, so reading cell values is skipped
            ' and 0 is returned.
            If myGridView.FocusedRowHandle >= 0 Then ' need this or error
                ' The control named txtColourBase is left unchanged; only its ID is returned.
                If myControl.Name <> "txtColourBase" Then myControl.Text = CStr(myGridView.GetRowCellValue(myGridView.FocusedRowHandle, myTextCol))
                lRefID = CLng(myGridView.GetRowCellValue(myGridView.FocusedRowHandle, myIDCol))
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Showing the Lookup Information.", "Grid Error", False, False)
        End Try

        ShowLookupGrid = lRefID
    End Function
    ''' <summary>
    ''' Returns a Collection of text-column values from the ticked rows (not the ID column), or just
    ''' "ALL" if the ticked ALL row is reached; empty when nothing is ticked or an error occurred.
    ''' </summary>
    Public Function ShowLookupGridMultiSelect(ByRef myDad As frmBellerophon, ByVal mySQL As String, ByVal myTextCol As String, ByVal myIDCol As String, ByVal bAutoSizeCols As Boolean, Optional ByVal recordID As Integer = 0) As Collection
        Dim lRefID As Long = 0
        Dim mySelectedIDs As New Collection
        Try
            Dim myGridView As New DevExpress.XtraGrid.Views.Grid.GridView
            myGridView.OptionsSelection.MultiSelect = True
            myGridView.OptionsSelection.UseIndicatorForSelection = True
            myGridView.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect
            AddHandler myGridView.CellValueChanged, AddressOf myGridView_CellValueChanged
            myGridView = DBGridPickerMultiSelect(mySQL, myDad.myOleConnection, bAutoSizeCols)

            mySelectedIDs.Clear()
            If myGridView.RowCount > 0 Then
                ' Filtering to ticked rows makes RowCount and the row indices below cover only the
                ' checked rows; the filter is cleared again afterwards.
                myGridView.ActiveFilterString = "Check = True"
                For I As Integer = 0 To myGridView.RowCount - 1
                    If myGridView.GetRowCellValue(I, "Check") = "True" Then
                        ' ALL sorts wherever the filter places it; once it is met the loop stops,
                        ' but values added before it stay in the collection.
                        If myGridView.GetRowCellValue(I, myTextCol).ToString.ToUpper = "ALL" Then
                            mySelectedIDs.Add("ALL")
                            Exit For
                        Else
                            mySelectedIDs.Add(myGridView.GetRowCellValue(I, myTextCol))
                        End If
                    End If
                Next
                myGridView.ActiveFilterString = ""
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Showing the Lookup Information.", "Grid Error", False, False)
        End Try
        Return mySelectedIDs
    End Function
    ''' <summary>
    ''' Keeps row selection in step with the Check box: ticking selects the row, unticking unselects
    ''' it.
    ''' </summary>
    Private Sub myGridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Dim mySelectedIDs As New Collection
        '//Checkbox (=True/False) Changed
        If e.Value = True Then
            sender.SelectRow(e.RowHandle)
        Else
            sender.UnselectRow(e.RowHandle)
        End If
    End Sub
    ''' <summary>
    ''' Shows a grid with a tick column and an extra ALL row ahead of the query results, and returns
    ''' the grid view after the dialog closes so the caller can read which rows are ticked.
    ''' </summary>
    Public Function DBGridPickerMultiSelect(ByVal mySQL As String, ByRef myCon As OleDbConnection, ByVal bAutoSizeCols As Boolean, Optional ByVal recordID As Integer = 0) As DevExpress.XtraGrid.Views.Grid.GridView
        Dim myDialog As New frmGridPicker
        Dim col As New DataColumn
        col.ColumnName = "Check"
        col.DataType = GetType(Boolean)
        col.DefaultValue = False
        col.ReadOnly = False
        myDialog.GridViewPick.OptionsBehavior.Editable = True
        Dim myAdapter As New OleDbDataAdapter(mySQL, myCon)
        Dim myDataTable As New DataTable("Grid")
        myDataTable.Columns.Add(col)
        ' This blank row is added before Fill, so it becomes row 0 and sits above every row the
        ' query loads.
        Dim row As DataRow = myDataTable.NewRow()
        row("Check") = False
        myDataTable.Rows.Add(row)
        myAdapter.Fill(myDataTable)
        ' Chooses which columns of the blank row read ALL from the table named in the SQL; only
        ' the S3RANGES test ignores case and tolerates a missing column, the others need exact
        ' case and raise if their columns are absent.
        If mySQL.ToUpper.Contains("S3RANGES") Then
            Try
                row("RANGE") = "ALL"
            Catch ex As Exception
            End Try
        ElseIf mySQL.Contains("S3COLOURS") Then
            row("COLOUR") = "ALL"
            row("CODE") = "ALL"
        ElseIf mySQL.Contains("S3SUPPLIERS") Then
            row("SUPPLIER") = "ALL"
            row("SCODE") = "ALL"
        ElseIf mySQL.Contains("S3CUSTOMERTYPES") Then
            row("DESCRIPTION") = "ALL"
            row("CODE") = "ALL"
        ElseIf mySQL.Contains("S3STOCKDESCRIPTION") Then
            row("DESCRIPTION") = "ALL"
            row("STOCK CODE") = "ALL"
        ElseIf mySQL.Contains("information_schema.tables") Then
            row("TABLE_TYPE") = "ALL"
            row("TABLE_NAME") = "ALL"
        End If


        ' Every column, including those Fill just added, becomes read-only, then Check alone is
        ' made editable again.
        For I As Integer = 0 To myDataTable.Columns.Count - 1
            myDataTable.Columns(I).ReadOnly = True
        Next
        ' Moving Check to position 1 leaves the query's first column at position 0, which is the
        ' column hidden below, so Check shows first.
        myDataTable.Columns("Check").SetOrdinal(1)
        myDataTable.Columns("Check").ReadOnly = False

        myDialog.GridPick.DataSource = myDataTable
        myDialog.GridViewPick.OptionsSelection.MultiSelect = True
        myDialog.GridViewPick.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect
        myDialog.GridViewPick.OptionsView.ColumnAutoWidth = bAutoSizeCols
        myDialog.GridViewPick.Columns(0).Visible = False
        ' Without auto width each column is 100 pixels and the form is sized to the visible
        ' columns plus 40; four columns with the first hidden give 3 * 100 + 40 = 340.
        If bAutoSizeCols = False Then
            Dim MyTotalWidth As Integer = 0
            Dim I As Short = 0
            For I = 0 To CShort(myDialog.GridViewPick.Columns.Count - 1)
                myDialog.GridViewPick.Columns(I).Width = 100
                If myDialog.GridViewPick.Columns(I).Visible Then
                    MyTotalWidth = MyTotalWidth + 100
                End If
            Next
            myDialog.Width = MyTotalWidth + 40
        End If
        myDialog.ShowDialog()
        DBGridPickerMultiSelect = myDialog.GridViewPick
    End Function
    ''' <summary>
    ''' Loads the query into a single-pick grid dialog and returns its view after the dialog closes;
    ''' callers read FocusedRowHandle to find the chosen row.
    ''' </summary>
    Public Function DBGridPicker(ByVal mySQL As String, ByRef myCon As OleDbConnection, ByVal bAutoSizeCols As Boolean) As DevExpress.XtraGrid.Views.Grid.GridView
        ' The wait cursor covers the database fill and is reset before the modal dialog opens, so
        ' the user sees a normal cursor while picking.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim myDialog As New frmGridPicker
        Dim myAdapter As New OleDbDataAdapter(mySQL, myCon)
        Dim myDataTable As New DataTable("Grid")
        myAdapter.Fill(myDataTable)
        myDialog.GridPick.DataSource = myDataTable
        myDialog.GridViewPick.OptionsView.ColumnAutoWidth = bAutoSizeCols

        ' The query's first column is hidden, so it can carry an ID the user need not see while
        ' still being readable from the returned view.
        myDialog.GridViewPick.Columns(0).Visible = False
        If bAutoSizeCols = False Then
            Dim MyTotalWidth As Integer = 0
            Dim I As Short = 0
            For I = 0 To CShort(myDialog.GridViewPick.Columns.Count - 1)
                myDialog.GridViewPick.Columns(I).Width = 100
                If myDialog.GridViewPick.Columns(I).Visible Then
                    MyTotalWidth = MyTotalWidth + 100
                End If
            Next
            myDialog.Width = MyTotalWidth + 40
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        myDialog.ShowDialog()
        DBGridPicker = myDialog.GridViewPick
    End Function
    ''' <summary>
    ''' Same as DbPicker but for a single choice with no check boxes; bchecked is still stored on
    ''' each item but is not shown, so callers read the selected item instead.
    ''' </summary>
    Public Function DbPickerNoTick(ByVal sTitle As String, ByRef myCon As ADODB.Connection, ByVal myCols As System.Windows.Forms.ListView, ByVal mySQL As String, Optional ByVal bchecked As Boolean = False) As System.Windows.Forms.ListView
        Dim I As Integer
        Dim myDialog As New frmPicker
        With myDialog.lvPicker
            .GridLines = True
            .MultiSelect = False
            .FullRowSelect = True
            .CheckBoxes = False
            .View = View.Details
        End With
        myDialog.S3WinTop1.lTitle = sTitle
        '''populate columns
        For I = 0 To myCols.Columns.Count - 1
            myDialog.lvPicker.Columns.Add(myCols.Columns.Item(I).Text, CInt(myDialog.lvPicker.Width / 100 * (myCols.Columns.Item(I).Width)), myCols.Columns.Item(I).TextAlign)
        Next
        ''''POPULATE DATA
        Dim myRet As New ADODB.Recordset
        ' As in DbPicker, a failure to open the recordset raises to the caller, while errors
        ' during loading clear the list and show a message.
        myRet.Open(mySQL, myCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            If Not myRet.EOF Then myRet.MoveFirst()
            Do Until myRet.EOF
                Dim myRow As New System.Windows.Forms.ListViewItem(myRet.Fields(0).Value.ToString)
                myRow.Checked = bchecked
                If myCols.Columns.Count > 1 Then
                    For I = 1 To myCols.Columns.Count - 1
                        myRow.SubItems.Add(myRet.Fields(I).Value.ToString)
                    Next
                End If
                myDialog.lvPicker.Items.Add(myRow)
                myRet.MoveNext()
            Loop
            Try
                myDialog.lvPicker.Select()
                myDialog.lvPicker.Items(0).Selected = True
            Catch ex As Exception
            End Try
            myDialog.ShowInTaskbar = False
            myDialog.ShowDialog()
        Catch ex As Exception
            myDialog.lvPicker.Items.Clear()
            cMsgBoxOK("Ok", "Error Showing the Lookup Information.", "Grid Error", False, False)
        End Try
        myRet.Close()
        DbPickerNoTick = myDialog.lvPicker
    End Function
End Module
