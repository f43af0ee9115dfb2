' Handles the range form's image, recommended-colour, supplier CSV export and ignore-code
' controls. Queries run through the parent form's ADODB connection (myConnection), and inserts,
' updates and deletes run through its OleDb connection (myOleConnection). The database handlers
' take the range ID from the selected row of lvRanges: SubItems(2) for user info, colours and
' export, and SubItems(3) for images. Adding or removing an image ends with GetItemImage, which
' refreshes the picture box and the shared myRangeImage flag that btRemoveImage_Click checks
' before deleting. Colour changes end with PopRangeColours to redraw lvRangeColours, and
' ExportToCSV relies on RemoveComma to keep text fields from splitting CSV columns.
Partial Public Class frmRanges
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    ''' <summary>
    ''' Fills txtAddBy and txtAvailBy with who added the range and when, and who made it available
    ''' and when. s3STAFF is joined twice under two aliases, once on rADDBY and once on rAVAILBY, so
    ''' both names come from one row. The LEFT OUTER JOINs keep the range row even when a user ID
    ''' has no staff match, leaving those names null. It needs a selected range, because
    ''' SelectedItems(0) has nothing to return otherwise.
    ''' </summary>
    Private Sub GetUserInfo()
        Dim mySQL As String = ""
        Dim myRS As New ADODB.Recordset
        mySQL = "SELECT s3STAFF_1.FORENAME AS ADDFORENAME, s3STAFF_1.SURNAME AS ADDSURNAME, s3RANGES.rADDDATE, s3STAFF.FORENAME AS AVAILFORENAME, s3STAFF.SURNAME AS AVAILSURNAME, s3RANGES.rAVAILDATE "
        mySQL = mySQL & "FROM s3RANGES LEFT OUTER JOIN "
        mySQL = mySQL & "s3STAFF ON s3RANGES.rAVAILBY = s3STAFF.USERid LEFT OUTER JOIN "
        mySQL = mySQL & "s3STAFF AS s3STAFF_1 ON s3RANGES.rADDBY = s3STAFF_1.USERid "
        mySQL = mySQL & "WHERE s3RANGES.SYSID=" & lvRanges.SelectedItems(0).SubItems(2).Text
        myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        ' When no range row matches, both text boxes keep whatever they showed before.
        If myRS.RecordCount > 0 Then
            ' Each part goes through FixNull before joining, since joined staff columns can be
            ' null; the result reads forename, surname and date separated by single spaces.
            txtAddBy.Text = s3GBCode.FixNull(myRS.Fields("ADDFORENAME").Value) & " " & s3GBCode.FixNull(myRS.Fields("ADDSURNAME").Value) & " " & s3GBCode.FixNull(myRS.Fields("rADDDATE").Value)
            txtAvailBy.Text = s3GBCode.FixNull(myRS.Fields("AVAILFORENAME").Value) & " " & s3GBCode.FixNull(myRS.Fields("AVAILSURNAME").Value) & " " & s3GBCode.FixNull(myRS.Fields("rAVAILDATE").Value)
        End If
        myRS.Close()
    End Sub
    ''' <summary>
    ''' Deletes the range's image only when myRangeImage, set by GetItemImage, says an image is
    ''' currently shown, and only after cMsgBox returns 1 for the Yes/No prompt.
    ''' </summary>
    Private Sub btRemoveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemoveImage.Click
        If myRangeImage = True Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Remove the Image?", "Confirm Image Removal", False, False) = 1 Then
                Try
                    Dim myOleCmd As New OleDb.OleDbCommand
                    ' Removes the whole s3RANGEIMAGES row for the range ID in SubItems(3), not
                    ' just the IMAGE column, so a later add inserts a fresh row.
                    myOleCmd.CommandText = "DELETE FROM s3RANGEIMAGES WHERE RANGEID=" & lvRanges.SelectedItems(0).SubItems(3).Text
                    myOleCmd.Connection = myDad.myOleConnection
                    ' ExecuteScalar only runs the statement here; its return value is ignored.
                    myOleCmd.ExecuteScalar()
                    ' With no row left, the reload clears the picture box, shows lNoImage and sets
                    ' myRangeImage to False.
                    GetItemImage(lvRanges.SelectedItems(0).SubItems(3).Text)
                    s3GBCode.cMsgBoxOK("Ok", "The Image was Removed from the Range.", "Image Removed", False, False)
                Catch exp As Exception
                    ' A failure in the delete or the reload only shows a message; myRangeImage
                    ' keeps its earlier value unless GetItemImage already ran.
                    s3GBCode.cMsgBoxOK("Ok", "There was an Error Removing the Image.", "Error", False, False)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores a chosen picture file as binary in the IMAGE column of the range's s3RANGEIMAGES row,
    ''' creating the row first if needed, then redisplays it through GetItemImage.
    ''' </summary>
    Private Sub btAddImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddImage.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Picture Files (*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif)|*.bmp;*.gif;*.jpg;*.wmf;*.emf;*.tif"
        ofd.Title = "Select the Image to Add"
        ofd.InitialDirectory = "c:\"
        If ofd.ShowDialog() <> Windows.Forms.DialogResult.Cancel Or ofd.FileName <> "" Then
            Dim myMsg As Boolean = False
            myMsg = (s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Add the Image to the Range?", "Confirm Adding Image", False, False) = 1)
            If myMsg = True Then
                Dim myRS As New ADODB.Recordset
                Dim myRS2 As ADODB.Recordset = Nothing
                Dim Str As ADODB.Stream = Nothing
                Try
                    Dim myOleCmd As New OleDb.OleDbCommand
                    Dim myParent As frmBellerophon = Me.myDad
                    Dim mySQL As String = ""
                    Dim myTemp As String = ""
                    ' The new key comes from GetNewSeed and is only used as SYSID if an insert
                    ' turns out to be needed.
                    Dim iSeed As Long = s3GBCode.GetNewSeed(Me.myDad)
                    Dim iNewSysID As Long = iSeed.ToString
                    mySQL = "SELECT * FROM s3RANGEIMAGES WHERE RANGEID=" & lvRanges.SelectedItems(0).SubItems(3).Text
                    myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    ' Insert-then-update: when no row exists, one is created with only SYSID and
                    ' RANGEID, so the second query below finds a row to write the image into.
                    If myRS.RecordCount < 1 Then
                        myTemp = "INSERT INTO s3RANGEIMAGES (SYSID,RANGEID) VALUES (" & iNewSysID.ToString & "," & lvRanges.SelectedItems(0).SubItems(3).Text & ")"
                        myOleCmd.CommandText = myTemp
                        myOleCmd.Connection = myParent.myOleConnection
                        myOleCmd.ExecuteScalar()
                    End If
                    myRS.Close()
                    myRS2 = New ADODB.Recordset
                    mySQL = "SELECT * FROM s3RANGEIMAGES WHERE RANGEID=" & lvRanges.SelectedItems(0).SubItems(3).Text
                    ' Opened with adLockOptimistic, unlike the first check, because this recordset
                    ' is edited and saved with Update.
                    myRS2.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    Str = New ADODB.Stream
                    Str.Type = ADODB.StreamTypeEnum.adTypeBinary
                    Str.Open()
                    ' The binary stream reads the file's raw bytes, and Read with no count returns
                    ' all of them as the IMAGE field value. If several rows share the RANGEID,
                    ' only the current one receives it.
                    Str.LoadFromFile(ofd.FileName)
                    myRS2.Fields("IMAGE").Value = Str.Read
                    myRS2.Update()
                    myRS2.Close()
                    Str.Close()
                    Str = Nothing
                    GetItemImage(lvRanges.SelectedItems(0).SubItems(3).Text)
                    s3GBCode.cMsgBoxOK("Ok", "The Image was Added to the Range.", "Success", False, False)
                Catch exp As Exception
                    ' Cleanup closes only what is still open. myRS may already be closed, and
                    ' myRS2 and Str may never have been created. A pending edit is cancelled
                    ' before myRS2 closes, so the half-set field is dropped.
                    If myRS.State <> ADODB.ObjectStateEnum.adStateClosed Then myRS.Close()
                    If Not myRS2 Is Nothing AndAlso myRS2.State <> ADODB.ObjectStateEnum.adStateClosed Then
                        If myRS2.EditMode <> ADODB.EditModeEnum.adEditNone Then myRS2.CancelUpdate()
                        myRS2.Close()
                    End If
                    If Not Str Is Nothing AndAlso Str.State <> ADODB.ObjectStateEnum.adStateClosed Then Str.Close()
                    s3GBCode.cMsgBoxOK("Ok", "There was an Error Adding the Image File.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the image for the given range ID into pbStaffImage and sets lNoImage and myRangeImage
    ''' to match. On the non-error paths, myRangeImage is False whenever no image is shown. The blob
    ''' is written to a temporary file under cnstFILEPATH, read back into a byte array and decoded
    ''' from a MemoryStream.
    ''' </summary>
    Private Sub GetItemImage(ByVal myID As String)
        Dim Str As New ADODB.Stream
        Dim myRS As New ADODB.Recordset
        Dim mySQL As String = ""
        mySQL = "SELECT * FROM s3RANGEIMAGES WHERE RANGEID=" & myID
        myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        Dim fs As System.IO.FileStream
        Dim iImage As System.Drawing.Image
        If myRS.RecordCount > 0 Then
            Try
                ' A row can exist with a null IMAGE, such as one inserted by btAddImage_Click
                ' whose image write did not finish; it is shown the same as having no row.
                If Not myRS.Fields("IMAGE").Value Is DBNull.Value Then
                    With Str
                        .Type = ADODB.StreamTypeEnum.adTypeBinary
                        .Open()
                        .Write(myRS.Fields("IMAGE"))
                        ' Save option 2 overwrites an existing file, so the same temp file name
                        ' can be reused on every load.
                        .SaveToFile(s3GBCode.cnstFILEPATH & "s3TmpImg.tmp", 2)
                        .Close()
                    End With
                    Str = Nothing
                    fs = New System.IO.FileStream(s3GBCode.cnstFILEPATH & "s3TmpImg.tmp", IO.FileMode.Open, IO.FileAccess.Read)
                    ' VB array bounds are upper indexes, hence Length - 1; a 1000-byte file gives
                    ' indexes 0 to 999.
                    Dim myBytes(CInt(fs.Length) - 1) As Byte
                    fs.Read(myBytes, 0, myBytes.Length)
                    fs.Close()
                    ' Decoding from a MemoryStream of the copied bytes leaves no handle on the
                    ' temp file, which is already closed, so the next load can overwrite it.
                    iImage = System.Drawing.Image.FromStream(New System.IO.MemoryStream(myBytes))
                    pbStaffImage.Image = iImage
                    lNoImage.Visible = False
                    myRangeImage = True
                Else
                    pbStaffImage.Image = Nothing
                    lNoImage.Visible = True
                    myRangeImage = False
                End If
            Catch exp As Exception
                ' On error the previous picture, label and flag stay as they were.
                s3GBCode.cMsgBoxOK("Ok", "There was an Error Retrieving the Image.", "Error", False, False)
            End Try
        Else
            pbStaffImage.Image = Nothing
            lNoImage.Visible = True
            myRangeImage = False
        End If
        myRS.Close()
    End Sub

    ''' <summary>
    ''' A non-zero ID from ShowLookUp is kept in lblCOLOURID, which btAddColour_Click reads; 0
    ''' leaves the earlier ID in place.
    ''' </summary>
    Private Sub btLUColours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLUColours.Click
        Dim myID As Long = 0
        myID = ShowLookUp("SELECT cNAME,cCODE,SYSID FROM s3COLOURS ORDER BY cCODE ASC", "Colour,Code,ID", txtColour)
        If myID <> 0 Then
            lblCOLOURID.Text = myID
        End If
    End Sub

    ''' <summary>
    ''' Adds the looked-up colour to the selected range in s3RANGEDEFCARC after three checks: range
    ''' selected, colour chosen and not already linked. Each check runs only if the earlier ones
    ''' passed, so only the first failure is reported.
    ''' </summary>
    Private Sub btAddColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddColour.Click
        Dim myError As Boolean = False
        Dim myExists As Boolean = False
        If myError = False Then
            If lvRanges.SelectedItems.Count < 1 Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You must select a Range before you can Add Recommended Colour to it.", "Range Error", False, False)
            End If
        End If
        If myError = False Then
            ' The label text is compared with 0 through VB's implicit conversion; it is reset to 0
            ' after each successful add.
            If lblCOLOURID.Text = 0 Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You must select a Colour before you can Add it.", "Colour Error", False, False)
            End If
        End If
        If myError = False Then
            ' The condition covers both COLOURID and RANGEID, so the same colour may still be
            ' linked to other ranges.
            myExists = CheckDataExists("s3RANGEDEFCARC", "COLOURID=" & lblCOLOURID.Text & " AND RANGEID=" & lvRanges.SelectedItems(0).SubItems(2).Text)
            If myExists = True Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "This Colour is already Added to this Range. Please check and re-enter.", "Colour Error", False, False)
            End If
        End If
        If myError = False Then
            If s3GBCode.cMsgBox("Yes", "No", "Add the Colour to the Range?", "Please Confirm", False, False) = 1 Then
                Dim mySQL As String = ""
                Dim myOleCmd As New OleDb.OleDbCommand
                Dim myTemp As String = ""
                ' The first colour added to a range with an empty list becomes its default and
                ' later ones do not; cDEFAULT is stored as the text 'True' or 'False'. This relies
                ' on lvRangeColours showing the selected range.
                If lvRangeColours.Items.Count = 0 Then
                    myTemp = "True"
                Else
                    myTemp = "False"
                End If
                mySQL = "INSERT INTO s3RANGEDEFCARC (SYSID,RANGEID,COLOURID,cDEFAULT) VALUES (" & s3GBCode.GetNewSeed(Me.myDad).ToString & "," & lvRanges.SelectedItems(0).SubItems(2).Text & "," & lblCOLOURID.Text & ",'" & myTemp & "')"
                myOleCmd.Connection = myDad.myOleConnection
                myOleCmd.CommandText = mySQL
                myOleCmd.ExecuteScalar()
                ' Resetting the ID to 0 makes a repeated click stop at the colour check.
                lblCOLOURID.Text = 0
                txtColour.Text = ""
                PopRangeColours(lvRanges.SelectedItems(0).SubItems(2).Text)
                s3GBCode.cMsgBoxOK("Ok", "The Colour was Added successfully.", "Complete", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes the selected colour the range's only default in two steps: clear cDEFAULT on every row
    ''' of the range, then set it on the chosen row by its SYSID. Reversing the order would clear
    ''' the new default as well. An item already marked 'X' in column 1 is the current default, so
    ''' nothing is done for it.
    ''' </summary>
    Private Sub btDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDefault.Click
        If lvRangeColours.SelectedItems.Count > 0 Then
            If lvRangeColours.SelectedItems(0).SubItems(1).Text = "X" Then
                Exit Sub
            End If
            Dim mySQL As String = ""
            Dim myOleCmd As New OleDb.OleDbCommand
            mySQL = "UPDATE s3RANGEDEFCARC SET cDEFAULT='" & "False" & "' WHERE RANGEID=" & lvRanges.SelectedItems(0).SubItems(2).Text
            myOleCmd.Connection = myDad.myOleConnection
            myOleCmd.CommandText = mySQL
            myOleCmd.ExecuteScalar()
            mySQL = "UPDATE s3RANGEDEFCARC SET cDEFAULT='" & "True" & "' WHERE SYSID=" & lvRangeColours.SelectedItems(0).SubItems(2).Text
            myOleCmd.Connection = myDad.myOleConnection
            myOleCmd.CommandText = mySQL
            myOleCmd.ExecuteScalar()
            PopRangeColours(lvRanges.SelectedItems(0).SubItems(2).Text)
        End If
    End Sub

    ''' <summary>
    ''' Deletes each checked colour link, and if one of them was the default ('X'), promotes
    ''' whichever remaining row of the range TOP 1 returns, so the range still has a default.
    ''' </summary>
    Private Sub btDeleteColours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDeleteColours.Click
        Dim myError As Boolean = False
        Dim mySQL As String = ""
        Dim myOleCmd As New OleDb.OleDbCommand
        Dim fRemovedDefault As Boolean = False
        If myError = False Then
            If lvRangeColours.CheckedItems.Count < 1 Then
                myError = True
                s3GBCode.cMsgBoxOK("Ok", "You must check at least one item before you can Delete.", "Delete Error", False, False)
            End If
        End If
        If myError = False Then
            If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to Delete the Recommended Colours from the Range?", "Please Confirm", False, False) = 1 Then
                For Each lvItem As ListViewItem In lvRangeColours.Items
                    If lvRangeColours.Items(lvItem.Index).Checked = True Then
                        If lvItem.SubItems(1).Text = "X" Then
                            fRemovedDefault = True
                        End If
                        ' SubItems(2) of a colour item holds the s3RANGEDEFCARC SYSID, so each
                        ' delete targets one link by its key.
                        mySQL = "DELETE FROM s3RANGEDEFCARC WHERE SYSID=" & lvRangeColours.Items(lvItem.Index).SubItems(2).Text
                        myOleCmd.Connection = myDad.myOleConnection
                        myOleCmd.CommandText = mySQL
                        myOleCmd.ExecuteScalar()
                        lvRangeColours.Items(lvItem.Index).Remove()
                    End If
                Next
                ' The list is only rebuilt when the default moved; otherwise removing the items
                ' locally keeps it current.
                If fRemovedDefault = True Then
                    Dim myRS As New ADODB.Recordset
                    mySQL = "SELECT TOP 1 SYSID FROM s3RANGEDEFCARC WHERE RANGEID=" & lvRanges.SelectedItems(0).SubItems(2).Text
                    myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
                    ' If no colours remain, the range is simply left without a default.
                    If myRS.RecordCount > 0 Then
                        mySQL = "UPDATE s3RANGEDEFCARC SET cDEFAULT='" & "True" & "' WHERE SYSID=" & myRS.Fields("SYSID").Value.ToString
                        myOleCmd.Connection = myDad.myOleConnection
                        myOleCmd.CommandText = mySQL
                        myOleCmd.ExecuteScalar()
                    End If
                    myRS.Close()
                    PopRangeColours(lvRanges.SelectedItems(0).SubItems(2).Text)
                End If
                s3GBCode.cMsgBoxOK("Ok", "The checked Colours were Deleted.", "Delete Complete", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup pattern as the colours: a non-zero ID goes into lblCatTypeID, and 0 keeps the
    ''' old one.
    ''' </summary>
    Private Sub btLUCatType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLUCatType.Click
        Dim myID As Long = 0
        myID = ShowLookUp("SELECT rCODE,rDESCRIPTION,SYSID FROM s3RANGECATTYPES", "Code,Description,ID", txtCatType)
        If myID <> 0 Then
            lblCatTypeID.Text = myID
        End If
    End Sub

    Private Sub cbMadeIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMadeIn.CheckedChanged
    End Sub

    Private Sub btnCloseChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseChanges.Click
        pSuppChanges.Visible = False
    End Sub

    Private Sub btnCopyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyList.Click
        s3GBCode.CopyListViewToClipboard(lvChanges)
    End Sub

    ''' <summary>
    ''' Needs a selected range and a confirmation. It then passes the range ID from SubItems(2) and
    ''' the display name from SubItems(0), which becomes the suggested file name.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If lvRanges.SelectedItems.Count = 0 Then
            s3GBCode.cMsgBoxOK("Ok", "Please Select a Range from the List to Export.", "Error", False, False)
            Exit Sub
        Else
            If s3GBCode.cMsgBox("Yes", "No", "Export '" & lvRanges.SelectedItems(0).SubItems(0).Text & "' Supplier Information to a CSV File?", "Please Confirm", False, False) = 1 Then
                'export
                ExportToCSV(lvRanges.SelectedItems(0).SubItems(2).Text, lvRanges.SelectedItems(0).SubItems(0).Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes a header and then one CSV line per query row for the range. The query starts from
    ''' s3STOCKRANGECOSTING filtered by sRANGEID and right-joins outward, so costing rows appear
    ''' even without matching description or supplier data; those columns then come through null.
    ''' Rows are ordered by sOURCODE.
    ''' </summary>
    Private Sub ExportToCSV(ByVal myRangeID As String, ByVal myRangeName As String)
        Dim mySQL As String = ""
        Dim myRS As New ADODB.Recordset
        Dim mySFD As New SaveFileDialog
        Dim fCancelled As Boolean = False
        mySQL = "SELECT s3SUPPLIERS.SYSID AS SUPPID, s3SUPPLIERS.sCOMPANYNAME AS SUPPLIER, s3STOCKDESCRIPTION.sOURCODE, "
        mySQL = mySQL & "s3STOCKSUPPLIERS.sSUPPCODE, s3STOCKSUPPLIERS.sSUPPDESC, s3STOCKSUPPLIERS.sRETAILCOST, s3STOCKSUPPLIERS.sCOMMCOST, "
        mySQL = mySQL & "s3STOCKRANGECOSTING.sLISTPRICE "
        mySQL = mySQL & "FROM s3SUPPLIERS RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKSUPPLIERS ON s3SUPPLIERS.SYSID = s3STOCKSUPPLIERS.sSUPPLIERID RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKTYPES RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKDESCRIPTION ON s3STOCKTYPES.SYSID = s3STOCKDESCRIPTION.sSTOCKTYPE RIGHT OUTER JOIN "
        mySQL = mySQL & "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID ON "
        mySQL = mySQL & "s3STOCKSUPPLIERS.sRANGECOSTID = s3STOCKRANGECOSTING.SYSID "
        mySQL = mySQL & "WHERE (s3STOCKRANGECOSTING.sRANGEID = " & myRangeID & ") "
        mySQL = mySQL & "ORDER BY s3STOCKDESCRIPTION.sOURCODE"
        myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRS.RecordCount > 0 Then
            With mySFD
                .Filter = "Comma Seperated Values|*.csv"
                .Title = "Export File To"
                .FileName = myRangeName & ".csv"
                ' A cancelled dialog or an empty name sets fCancelled, which skips writing but
                ' still reaches the recordset close at the end.
                If .ShowDialog = DialogResult.Cancel Then
                    fCancelled = True
                End If
                If .FileName = "" Then
                    fCancelled = True
                End If
            End With
            Try
                If fCancelled = False Then
                    Dim myFile As String = ""
                    Cursor.Current = Cursors.WaitCursor
                    myFile = mySFD.FileName
                    Dim myString As String = ""
                    ' File number 1 is used with the VB file functions, and the Catch closes that
                    ' same number so the file is released after a failure.
                    FileOpen(1, myFile, OpenMode.Output)
                    'write header
                    myRS.MoveFirst()
                    ' The progress bar advances one step per record, from 0 to RecordCount.
                    pb1.Maximum = myRS.RecordCount
                    pb1.Value = 0
                    ' The header has ten columns, each followed by a comma, so every line ends
                    ' with a trailing comma; the data lines match column for column.
                    myString = "Delete,"
                    myString = myString & "Supp ID,"
                    myString = myString & "Supplier,"
                    myString = myString & "Our Code,"
                    myString = myString & "Supplier Code,"
                    myString = myString & "Supplier Desc,"
                    myString = myString & "Retail Price,"
                    myString = myString & "Comm Price,"
                    myString = myString & "New Supp Code,"
                    myString = myString & "List Price,"
                    PrintLine(1, myString)
                    While myRS.EOF = False
                        myString = ""
                        ' The Delete column is always written empty, and New Supp Code repeats
                        ' sSUPPCODE.
                        myString = myString & ","
                        myString = myString & myRS.Fields("SUPPID").Value.ToString & ","
                        ' Text fields pass through FixNull and RemoveComma so an embedded comma
                        ' cannot shift later columns; the numeric fields are written with plain
                        ' ToString.
                        myString = myString & RemoveComma(s3GBCode.FixNull(myRS.Fields("SUPPLIER").Value)).ToString & ","
                        myString = myString & RemoveComma(s3GBCode.FixNull(myRS.Fields("sOURCODE").Value)).ToString & ","
                        myString = myString & RemoveComma(s3GBCode.FixNull(myRS.Fields("sSUPPCODE").Value)).ToString & ","
                        myString = myString & RemoveComma(s3GBCode.FixNull(myRS.Fields("sSUPPDESC").Value)).ToString & ","
                        myString = myString & myRS.Fields("sRETAILCOST").Value.ToString & ","
                        myString = myString & myRS.Fields("sCOMMCOST").Value.ToString & ","
                        myString = myString & RemoveComma(s3GBCode.FixNull(myRS.Fields("sSUPPCODE").Value)).ToString & ","
                        ' The "0.00" format gives two decimals, so 12.5 is written as 12.50.
                        myString = myString & Format(myRS.Fields("sLISTPRICE").Value, "0.00").ToString & ","
                        PrintLine(1, myString)
                        myRS.MoveNext()
                        pb1.Value = pb1.Value + 1
                    End While
                    FileClose(1)
                    pb1.Value = 0
                    Cursor.Current = Cursors.Default
                    s3GBCode.cMsgBoxOK("Ok", "Supplier Information Saved as '" & mySFD.FileName & "'", "Success", False, False)
                End If
            Catch exp As Exception
                FileClose(1)
                mySFD.Dispose()
                Cursor.Current = Cursors.Default
                ' The message names the sOURCODE of the current record, the one being processed
                ' when the error occurred.
                s3GBCode.cMsgBoxOK("Ok", "There was an Error on Export. Product " & s3GBCode.FixNull(myRS.Fields("sOURCODE").Value).ToString, "Error", False, False)
            End Try
        Else
            ' With no rows, no save dialog is shown at all.
            s3GBCode.cMsgBoxOK("Ok", "No records were Found for the Range.", "Error", False, False)
        End If
        myRS.Close()
    End Sub
    ''' <summary>
    ''' Replaces every comma with a space, one character at a time, so the length is kept: "Smith,
    ''' J" becomes "Smith  J". An empty input returns an empty string because the loop runs zero
    ''' times.
    ''' </summary>
    Private Function RemoveComma(ByVal myStr As String) As String
        Dim myNewStr As String = ""
        Dim myCount As Integer = 0
        For myCount = 1 To Len(myStr)
            If Mid(myStr, myCount, 1) = "," Then
                myNewStr = myNewStr & " "
            Else
                myNewStr = myNewStr & Mid(myStr, myCount, 1)
            End If
        Next
        Return myNewStr
    End Function

    Private Sub cbAddtoCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAddtoCode.CheckedChanged
        ' The add-to-code text box is editable only while its check box is ticked.
        txtAddtoCode.Enabled = cbAddtoCode.Checked
    End Sub

    ''' <summary>
    ''' Same lookup pattern: a non-zero supplier ID is stored in lblSUPPCOPYID, and 0 keeps the old
    ''' one.
    ''' </summary>
    Private Sub btnLUSuppCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLUSuppCopy.Click
        Dim myID As Long = 0
        myID = ShowLookUp("SELECT sCOMPANYNAME,SYSID FROM s3SUPPLIERS ORDER BY sCOMPANYNAME ASC", "Supplier Name,ID", txtSuppCopy)
        If myID <> 0 Then
            lblSUPPCOPYID.Text = myID
        End If
    End Sub

    Private Sub btnRemoveCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCode.Click
        If lbIgnoreCodes.SelectedItems.Count = 0 Then
            Exit Sub
        Else
            ' SelectedIndex is the first selected item, so only that one is removed.
            lbIgnoreCodes.Items.RemoveAt(lbIgnoreCodes.SelectedIndex)
        End If
    End Sub

    Private Sub btnAddCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCode.Click
        ' Blank or whitespace-only input is ignored. Otherwise the text is added untrimmed and
        ' without a duplicate check, then selected, and the box is cleared for the next code.
        If Trim(txtAddIgnoreCode.Text) <> "" Then
            lbIgnoreCodes.Items.Add(txtAddIgnoreCode.Text)
            lbIgnoreCodes.SetSelected(lbIgnoreCodes.Items.Count - 1, True)
            txtAddIgnoreCode.Text = ""
        End If
    End Sub

    Private Sub txtAddIgnoreCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddIgnoreCode.KeyDown
        ' Enter goes through the Add button, so typing and clicking share one path.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            btnAddCode.PerformClick()
        End If
    End Sub

    Private Sub txtAddIgnoreCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddIgnoreCode.TextChanged
    End Sub

    Private Sub cbAvail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAvail.CheckedChanged
    End Sub
End Class
