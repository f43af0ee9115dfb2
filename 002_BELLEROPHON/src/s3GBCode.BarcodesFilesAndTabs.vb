' Builds barcode images from label definitions stored in the database, copies list and grid
' contents to the clipboard as tab-separated text, moves binary file contents between disk and a
' table field, and provides small lookup, tab-selection and image helpers. getBarCode reads a
' barcode definition and turns its comma-separated formula into a SELECT list. It picks a FROM
' clause by the label name that GetText returns, then appends the WHERE text that getParameterVals
' builds from the caller's name/value table. Data access goes through two connections on the main
' form: OleDb commands on myOleConnection and ADODB recordsets on myConnection. Both connections
' must be open before these routines run. Several routines catch their own errors and either
' report them in a message box or ignore them.
Partial Module s3GBCode

    ''' <summary>
    ''' Each row adds "column0 = value", and the terms are joined with AND. A value that IsNumber
    ''' rejects is wrapped in single quotes with any embedded quote doubled; a number goes in bare.
    ''' Example: rows (sSTOCKID, 12) and (sNAME, O'Neil) give "sSTOCKID = 12 AND sNAME = 'O''Neil'".
    ''' An empty table returns an empty string.
    ''' </summary>
    Public Function getParameterVals(ByRef dtParams As DataTable) As String
        getParameterVals = ""
        For i As Integer = 0 To dtParams.Rows.Count - 1
            With dtParams.Rows(i)
                getParameterVals = getParameterVals & .Item(0) & " = " 'this is the field name
                If IsNumber(.Item(1).ToString) = False Then
                    getParameterVals = getParameterVals & "'" & .Item(1).ToString.Replace("'", "''") & "' AND " 'if this is string
                Else
                    getParameterVals = getParameterVals & .Item(1) & " AND " 'else if it is a number
                End If
            End With
        Next
        ' The five characters removed are exactly the trailing " AND ". The length check skips the
        ' cut when no rows produced any text.
        If getParameterVals.Length > 0 Then
            getParameterVals = getParameterVals.Substring(0, getParameterVals.Length - 5) 'take away the last AND
        End If
    End Function

    ''' <summary>
    ''' Returns the Picture of the barcode built for the last definition row read. If no row has
    ''' SYSSTOCKLABELBARCODE equal to fieldID, the loop never runs and the function returns Nothing.
    ''' </summary>
    Public Function getBarCode(ByVal fieldID As Integer, ByVal myDad As frmBellerophon, ByVal dtParams As DataTable) As System.Drawing.Image
        Dim obj As New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        Dim mySQLArr() As String
        Dim s As Integer
        Dim myLabelName As String = ""
        Dim result As String
        Dim mySQLval As String
        Dim mySQL As String = "SELECT     agSTOCKLABELBARCODE.* FROM agSTOCKLABELBARCODE WHERE SYSSTOCKLABELBARCODE = " & fieldID
        Dim myCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(mySQL, myDad.myOleConnection)
        ' The definition reader is still open while the label query below runs on the same
        ' connection. Finally closes it even when building or running that query throws.
        Dim mySQLReader As OleDb.OleDbDataReader = myCommand.ExecuteReader()
        Try
        Do While mySQLReader.Read()
            ' The label name chosen here decides which FROM clause is used below. GetText reads it
            ' through the ADODB connection, not through this OleDb one.
            myLabelName = GetText("sLABELNAME", "AGLABELTABLES", "SYSLABELTABLES = " & mySQLReader.Item("SYSLABELTABLES"), myDad)
            mySQLval = ""
            ' The formula is split on commas. Pieces starting with S3 or AG (in any case) are kept
            ' bare as column references; anything else becomes a quoted literal. Example:
            ' "s3COLOURS.cNAME,-,agSTOCKSTRUCTURE.sStockID" becomes
            ' s3COLOURS.cNAME,'-',agSTOCKSTRUCTURE.sStockID.
            mySQLArr = mySQLReader.Item("SBCFORMULA").ToString.Split(",")
            For s = 0 To mySQLArr.Length - 1
                result = mySQLArr(s).ToString
                If mySQLArr(s).ToString.ToUpper.StartsWith("S3") Or mySQLArr(s).ToString.ToUpper.StartsWith("AG") Then
                    mySQLval = mySQLval & mySQLArr(s).ToString & ","
                Else
                    mySQLval = mySQLval & "'" & mySQLArr(s).ToString & "',"
                End If
            Next
            ' Drops the trailing comma. Split always yields at least one piece, so at least a
            ' comma is present to remove, even for an empty formula.
            mySQLval = mySQLval.Substring(0, mySQLval.Length - 1)

            If myLabelName = "Machine Label" Then
                ' Contains is case-sensitive. Only a value list holding the upper-case text
                ' AGSTOCKSTRUCTURE selects every matching row; otherwise only the first row is
                ' taken.
                If mySQLval.Contains("AGSTOCKSTRUCTURE") Then
                    mySQL = "SELECT " & mySQLval
                Else
                    ' No space is needed after top(1) because the closing parenthesis separates it
                    ' from the value list.
                    mySQL = "SELECT top(1)" & mySQLval
                End If
                ' The joins nest their ON clauses, so the order of these fragments matters. Each
                ' fragment ends with a join keyword that the next fragment completes.
                mySQL = mySQL & " FROM         s3STOCKSTRUCTURE INNER JOIN"
                mySQL = mySQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID INNER JOIN"
                mySQL = mySQL & " s3ORDERHANDING ON s3STOCKSTRUCTURE.sHANDING = s3ORDERHANDING.SYSID RIGHT OUTER JOIN"
                mySQL = mySQL & " agSTOCKSTRUCTURE LEFT OUTER JOIN"
                mySQL = mySQL & " s3STOCKLEVELS INNER JOIN"
                mySQL = mySQL & " s3STOCKDESCRIPTION ON s3STOCKLEVELS.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID INNER JOIN"
                mySQL = mySQL & " s3COLOURS INNER JOIN"
                mySQL = mySQL & " s3SAWLIST ON s3COLOURS.SYSID = s3SAWLIST.COLOUR INNER JOIN"
                mySQL = mySQL & " s3STOCKCOLOURS ON s3SAWLIST.COLOUR = s3STOCKCOLOURS.sCOLOURID ON s3STOCKLEVELS.sCOLOURID = s3STOCKCOLOURS.SYSID ON "
                mySQL = mySQL & " agSTOCKSTRUCTURE.sStockID = s3SAWLIST.PART AND agSTOCKSTRUCTURE.sStockID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN"
                mySQL = mySQL & " agROUTETYPETYPES ON agSTOCKSTRUCTURE.RouteCode = agROUTETYPETYPES.SYSROUTETYPETYPES ON "
                mySQL = mySQL & " s3STOCKSTRUCTURE.sSTOCKID = agSTOCKSTRUCTURE.sStockID LEFT OUTER JOIN"
                mySQL = mySQL & " s3ROUTESTAGES ON agSTOCKSTRUCTURE.sysRouteID = s3ROUTESTAGES.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " agSTOCKWORKSUBSTYPE ON agSTOCKSTRUCTURE.subType = agSTOCKWORKSUBSTYPE.sysSTOCKWORKSUBSTYPE"
            ElseIf myLabelName = "Colours Label" Then
                mySQL = "SELECT top(1)" & mySQLval
                mySQL = mySQL & " FROM         s3STOCKDESCRIPTION INNER JOIN"
                mySQL = mySQL & " s3STOCKLEVELS ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKLEVELS.sSTOCKID INNER JOIN"
                mySQL = mySQL & " s3STOCKCOLOURS ON s3STOCKLEVELS.sCOLOURID = s3STOCKCOLOURS.SYSID INNER JOIN"
                mySQL = mySQL & " s3COLOURS ON s3STOCKCOLOURS.sCOLOURID = s3COLOURS.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3STOCKSTRUCTURE ON s3STOCKCOLOURS.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID AND "
                mySQL = mySQL & " s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN"
                mySQL = mySQL & " s3MATERIALTYPE ON s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID"
            ElseIf myLabelName = "Ranges Label" Then
                mySQL = "SELECT top(1)" & mySQLval
                mySQL = mySQL & " FROM         s3SUPPLIERS RIGHT OUTER JOIN"
                mySQL = mySQL & " s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN"
                mySQL = mySQL & " s3STOCKRANGECOSTING LEFT OUTER JOIN"
                mySQL = mySQL & " s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID ON "
                mySQL = mySQL & " s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID"
            ElseIf myLabelName = "Fact Orders Ind Label" Then
                mySQL = "SELECT top(1)" & mySQLval
                mySQL = mySQL & " FROM         s3RANGES RIGHT OUTER JOIN"
                mySQL = mySQL & " s3ORDERDETAIL INNER JOIN"
                mySQL = mySQL & " s3ORDERS ON s3ORDERDETAIL.sORDERID = s3ORDERS.SYSID INNER JOIN"
                mySQL = mySQL & " s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID INNER JOIN"
                mySQL = mySQL & " s3CUSTOMERADDRESSES ON s3ORDERS.DELADDID = s3CUSTOMERADDRESSES.SYSID INNER JOIN"
                mySQL = mySQL & " s3ORDERINFO ON s3ORDERS.SYSID = s3ORDERINFO.sORDERID LEFT OUTER JOIN"
                mySQL = mySQL & " s3STOCKSTRUCTURE ON s3ORDERDETAIL.sITEM = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN"
                mySQL = mySQL & " s3COLOURS ON s3ORDERDETAIL.sCARCASS = s3COLOURS.SYSID ON s3RANGES.SYSID = s3ORDERDETAIL.sRANGE LEFT OUTER JOIN"
                mySQL = mySQL & " s3ORDERDECORENDHAND ON s3ORDERDETAIL.sDECORHAND = s3ORDERDECORENDHAND.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3ORDERDECOREND ON s3ORDERDETAIL.sDECOREND = s3ORDERDECOREND.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3ORDERHANDING ON s3ORDERDETAIL.sHANDING = s3ORDERHANDING.SYSID LEFT OUTER JOIN"
                mySQL = mySQL & " s3STOCKTYPES RIGHT OUTER JOIN"
                mySQL = mySQL & " s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE ON "
                mySQL = mySQL & " s3ORDERDETAIL.sITEM = s3STOCKDESCRIPTION.sSTOCKID"
            End If
            ' The column names in dtParams must exist in the join chosen above, since
            ' getParameterVals copies them into the condition unchanged.
            mySQL = mySQL & " WHERE " & getParameterVals(dtParams)
            Dim myLabelCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand(mySQL, myDad.myOleConnection)
            Dim myLabelReader As OleDb.OleDbDataReader = myLabelCommand.ExecuteReader()
            Dim myVal As String = ""
            ' Every column of every returned row is appended to one string with no separator. For
            ' example, a row ("WHITE", "-", "1234") gives "WHITE-1234", and this string is what
            ' the barcode encodes.
            Do While myLabelReader.Read()
                For j As Integer = 0 To myLabelReader.FieldCount - 1
                    myVal = myVal & myLabelReader.Item(j)
                Next
            Loop
            myLabelReader.Close()
            obj.DataToEncode = myVal
            ' bShowValue on the definition row decides whether the encoded text is printed with
            ' the bars.
            If FixNullBool(mySQLReader.Item("bShowValue")) = True Then
                obj.ShowText = True
            Else
                obj.ShowText = False
            End If
            ' Assigned inside the loop, so each later definition row replaces the image from the
            ' one before.
            getBarCode = obj.Picture
        Loop
        Finally
            mySQLReader.Close()
        End Try
    End Function



''' -----------------------------------------------------------------------------
''' Procedure:  GetText
''' Description: Gets a string from the Database
''' Parameters	: the field, table, where condition , ref to the main form
''' <action>Copy and paste this code block to get the data in a text string
''' Dim MyText As String=GetText("sField","tTable",";whereClause",ref myMain)
''' </action>
    Function GetText(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByRef myMain As frmBellerophon) As String

        'Create Recordset And Filter
        GetText = ""

        Dim mySQL As String = ""
        Dim myRecordset As New ADODB.Recordset
        ' myWhere is used verbatim. Example: GetText("sLABELNAME", "AGLABELTABLES",
        ' "SYSLABELTABLES = 4", main) runs "SELECT TOP 1 sLABELNAME FROM AGLABELTABLES WHERE
        ' SYSLABELTABLES = 4".
        mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere

        ' A keyset cursor makes RecordCount report the real row count; an ADO forward-only cursor
        ' reports -1.
        myRecordset.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

        ' No matching row leaves the result as an empty string. myField must be a bare column
        ' name, because the same text is used to find the field in the result.
        If myRecordset.RecordCount > 0 Then
            GetText = FixNull(myRecordset.Fields(myField).Value.ToString)
        End If

        myRecordset.Close()

    End Function



    ''' -----------------------------------------------------------------------------
    ''' Procedure:  GetBool
    ''' Description: Gets a boolean from the Database
    ''' Parameters	: the field, table, where condition , ref to the main form
    Function GetBool(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByRef myMain As frmBellerophon) As Boolean
        ' Starts as False, and any error inside the Try (bad SQL, missing field) also leaves it
        ' False. Callers therefore cannot tell a false value from a failed lookup.
        GetBool = False
        Try

            'Create Recordset And Filter

            Dim mySQL As String = ""
            Dim myRecordset As New ADODB.Recordset
            mySQL = "SELECT TOP 1 " & myField & " FROM " & myTable & " WHERE " & myWhere

            myRecordset.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)

            If myRecordset.RecordCount > 0 Then
                GetBool = FixNullBool(myRecordset.Fields(myField).Value)
            End If

            myRecordset.Close()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Produces a header line of the texts of visible columns, then one line per item holding the
    ''' subitems of those same columns. Every value, including the last on a line, is followed by a
    ''' tab. Columns of width 0 are left out of both the header and the rows.
    ''' </summary>
    Public Sub CopyListViewToClipboard(ByVal myListView As ListView)
        Dim display_msg As Boolean = False
        Dim really_copy As Boolean = True

        ' If there are more than 1000 rows,
        ' display a warning.
        If (myListView.Items.Count >= 1000) Then display_msg = True
        If display_msg Then
            ' A result of 1 from cMsgBox is taken as consent; any other result cancels the copy
            ' for lists of 1000 items or more.
            If (cMsgBox("Yes", "No", "There is a large amount of data in this List and will take some time to Copy. Are you sure you want to Continue?", "Confirm", False, False) = 1) Then
                really_copy = True
            Else
                really_copy = False
            End If
        End If

        ' Copy the listview to the clipboard.
        If really_copy Then
            Try
                Cursor.Current = Cursors.WaitCursor
                Clipboard.Clear()

                ' copy the headers
                Dim clipData As String = ""
                Dim clipRow As String = ""
                Dim column As ColumnHeader
                Dim item As ListViewItem
                Dim Z As Int16

                For Each column In myListView.Columns
                    If column.Width > 0 Then
                        clipData = clipData & column.Text & vbTab
                    End If
                Next
                For Each item In myListView.Items
                    ' Subitem Z is paired with column Z. An item with more subitems than the list
                    ' has columns makes Columns(Z) throw, and the catch below then shows the error
                    ' message.
                    For Z = 0 To myListView.Items.Item(item.Index).SubItems.Count - 1
                        If myListView.Columns(Z).Width > 0 Then
                            clipRow = clipRow & item.SubItems(Z).Text & vbTab
                        End If
                    Next
                    clipRow = clipRow & vbNewLine
                Next
                ' The header already ends with a tab, and each row in clipRow already ends with a
                ' newline, so the text is header, newline, rows.
                Clipboard.SetText(clipData & vbNewLine & clipRow)
                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "The details have been copied to the Clipboard.", "Done", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Copying the details to the Clipboard.", "Error", False, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works like CopyListViewToClipboard, but keeps only columns wider than 5 pixels, uses
    ''' column.Name rather than header text, and reads cell values. Convert.ToString turns Nothing
    ''' and DBNull cells into empty text. The grid's new-row placeholder, when shown, is counted and
    ''' copied as well.
    ''' </summary>
    Public Sub CopyDataGridViewToClipboard(ByVal myDataGridView As DataGridView)
        Dim display_msg As Boolean = False
        Dim really_copy As Boolean = True

        ' If there are more than 1000 rows,
        ' display a warning.
        If (myDataGridView.Rows.Count >= 1000) Then display_msg = True
        If display_msg Then
            If (cMsgBox("Yes", "No", "There is a large amount of data in this List and will take some time to Copy. Are you sure you want to Continue?", "Confirm", False, False) = 1) Then
                really_copy = True
            Else
                really_copy = False
            End If
        End If

        ' Copy the grid to the clipboard.
        If really_copy Then
            Try
                Cursor.Current = Cursors.WaitCursor
                Clipboard.Clear()

                ' copy the headers
                Dim clipData As String = ""
                Dim clipRow As String = ""
                Dim column As DataGridViewColumn
                Dim row As DataGridViewRow
                Dim Z As Int16

                For Each column In myDataGridView.Columns
                    If column.Width > 5 Then
                        clipData = clipData & column.Name & vbTab
                    End If
                Next
                For Each row In myDataGridView.Rows
                    For Z = 0 To myDataGridView.Rows(row.Index).Cells.Count - 1
                        If myDataGridView.Columns(Z).Width > 5 Then
                            clipRow = clipRow & Convert.ToString(myDataGridView.Rows(row.Index).Cells(Z).Value) & vbTab
                        End If
                    Next
                    clipRow = clipRow & vbNewLine
                Next
                Clipboard.SetText(clipData & vbNewLine & clipRow)
                Cursor.Current = Cursors.Default
                cMsgBoxOK("Ok", "The details have been copied to the Clipboard.", "Done", False, False)
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Copying the details to the Clipboard.", "Error", False, False)
            End Try
        End If
    End Sub


    Public Sub PutFileIntoDB(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByVal myFilename As String, ByRef myMain As frmBellerophon)

        'Create Recordset And Filter
        'If you want to insert a File into the DB then the datatype of the Field should be IMAGE
        Dim myRecordset As New ADODB.Recordset
        Dim mySQL As String = ""
        Dim myStream As New ADODB.Stream()
        ' There is no TOP or ORDER BY, so when myWhere matches several rows only the first row is
        ' written.
        mySQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        ' Optimistic locking makes the recordset updatable, which the Update call below needs.
        myRecordset.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If myRecordset.RecordCount > 0 Then
            'Loads the File from the Harddrive into the recordset
            Try
                myStream.Type = ADODB.StreamTypeEnum.adTypeBinary
                myStream.Open()
                myStream.LoadFromFile(myFilename)
                ' Read(-1) reads the whole stream, so the field receives every byte of the file.
                myRecordset.Fields(myField).Value = myStream.Read(-1)
                myRecordset.Update()
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Saving the File.", "Error", False, False)
                ' The second box shows the full exception text after the short message.
                cMsgBoxOKBig("OK", "Cancel", ex.ToString, "Error")
            End Try
            'finally close everything
        Else
            cMsgBoxOK("Ok", "Nowhere to Put the File.", "Error", False, False)
        End If
        myRecordset.Close()
        ' The stream is closed only if Open succeeded. A missing file fails in LoadFromFile after
        ' Open, which leaves the stream open until this line.
        If myStream.State = ADODB.ObjectStateEnum.adStateOpen Then myStream.Close()
        myStream = Nothing

    End Sub


    ''' <summary>
    ''' Writes the binary value of myField from the first matching row to myFilename and replaces
    ''' any existing file. Errors are reported in a message box and not passed to the caller.
    ''' </summary>
    Public Sub GetFileFromDB(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByVal myFilename As String, ByRef myMain As frmBellerophon)

        'Create Recordset And Filter
        'If you want to Get a File from the DB then the datatype of the Field should be IMAGE
        Dim myStream As New ADODB.Stream()
        Dim myRecordset As New ADODB.Recordset
        Dim mySQL As String = ""
        mySQL = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        myRecordset.Open(mySQL, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRecordset.RecordCount > 0 Then
            'Gets the File from the recordset into the Harddrive
            Try
                ' A NULL field writes nothing and shows no message, so the target file is left as
                ' it was.
                If myRecordset.Fields(myField).Value IsNot DBNull.Value Then
                    With myStream
                        .Type = ADODB.StreamTypeEnum.adTypeBinary
                        .Open() 'need this
                        .Write(myRecordset.Fields(myField))
                        ' adSaveCreateOverWrite replaces an existing file; without it, saving over
                        ' an existing file fails.
                        .SaveToFile(myFilename, ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                        .Close()
                    End With
                    myStream = Nothing
                End If
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Getting the File.", "Error", False, False)
            End Try
            'finally close everything
        Else
            cMsgBoxOK("Ok", "No File to Get.", "Error", False, False)
        End If
        myRecordset.Close()

    End Sub


    ''' <summary>
    ''' Compares the page text exactly, including case. When several pages share the text, the last
    ''' one wins because the loop does not stop; no match leaves the selection unchanged.
    ''' </summary>
    Public Sub SelectTabPage(ByVal myTabControl As TabControl, ByVal myTabText As String)
        Dim myTabPage As TabPage
        Try
            For Each myTabPage In myTabControl.TabPages
                If myTabPage.Text = myTabText Then
                    myTabControl.SelectedTab = myTabPage
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same search as SelectTabPage, applied to the pages of an XtraTabControl.
    ''' </summary>
    Public Sub SelectNewTabPage(ByVal myTabControl As DevExpress.XtraTab.XtraTabControl, ByVal myTabText As String)
        Dim myTabPage As DevExpress.XtraTab.XtraTabPage
        Try
            For Each myTabPage In myTabControl.TabPages
                If myTabPage.Text = myTabText Then
                    myTabControl.SelectedTabPage = myTabPage
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


    Public Function IsStockItem(ByVal myStockID As String, ByVal myRangeID As String, ByRef myMain As frmBellerophon) As Boolean
        'Create Recordset And Filter
        IsStockItem = False
        Dim mySQL As String = ""
        Dim myRecordset As New ADODB.Recordset
        Dim myCommand As New ADODB.Command
        ' The ? markers are filled positionally by the two parameters appended below, in the same
        ' order.
        mySQL = "SELECT TOP 1 sMIN FROM s3STOCKRANGELEVELS WHERE sSTOCKID=? AND sRANGEID=?"
        myCommand.ActiveConnection = myMain.myConnection
        myCommand.CommandText = mySQL
        myCommand.CommandType = ADODB.CommandTypeEnum.adCmdText
        ' Math.Max keeps the declared parameter size at least 1, so an empty id still gets a valid
        ' length.
        myCommand.Parameters.Append(myCommand.CreateParameter("sSTOCKID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(myStockID)), myStockID))
        myCommand.Parameters.Append(myCommand.CreateParameter("sRANGEID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(myRangeID)), myRangeID))
        ' Type.Missing is passed because the command already carries the connection.
        myRecordset.Open(myCommand, Type.Missing, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRecordset.RecordCount > 0 Then
            ' True only when a row exists for this stock/range pair and its sMIN is above zero. A
            ' missing row or a minimum of 0 gives False.
            If myRecordset.Fields("sMIN").Value > 0 Then
                IsStockItem = True
            End If
        End If
        myRecordset.Close()
    End Function


    ''' <summary>
    ''' Stretches the whole source image onto a new myX by myY bitmap. Any failure returns Nothing,
    ''' for example a zero or negative size making the Bitmap constructor throw.
    ''' </summary>
    Public Function ScaleImage(ByVal myImage As Image, ByVal myX As Integer, ByVal myY As Integer) As Image
        Try
            Dim bmp As New Bitmap(myImage)
            Dim rb As New Bitmap(myX, myY)
            Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(rb)
            ' The destination rectangle is one pixel wider and taller than rb, so the last source
            ' column and row are drawn just past the bitmap's edge.
            g.DrawImage(bmp, 0, 0, rb.Width + 1, rb.Height + 1)
            g.Dispose()
            bmp.Dispose()
            Return rb
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Module
