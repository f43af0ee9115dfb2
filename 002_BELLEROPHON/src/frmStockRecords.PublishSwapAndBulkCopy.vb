' Backs a stock-record form with database lookups and event handlers that run against the
' connections held by myDad and keyed by the current stock's iStockSYSCODE. getMy works out a
' supplier cost for a stock item and range, and getMadeIN and getProdTypeColl build ID lists from
' the database and from checked list items. The publish-date handlers share a 01-01-1900 value in
' dePubDate that stands for "no date", so the EditValueChanged handler skips it and the other
' handlers write null instead. The swap-item handlers pass a chosen stock ID through
' tbSwapItemSearch.Tag, which any text edit resets to "0". For bulk copy, a CSV fills gvBulkCopy
' with CodeFrom/CodeTo pairs, btnStartBulkCopy copies each row and writes its Status, and
' btnCopyResults sends the grid to the clipboard.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraCharts
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a cost for one stock item in one range, based on the midpoint (sRETAILCOST +
    ''' sCOMMCOST)/2 of matching s3STOCKSUPPLIERS rows. Supplier rows must match both the
    ''' range-costing IDs and the supplier IDs gathered below. For example, midpoints of 8 and 12
    ''' give "Best" 8, "Worst" 12 and "Average" 10. If the stock/range has no supplier rows, the
    ''' function never assigns a result, so it returns 0.
    ''' </summary>
    Public Function getMy(ByVal stockID As Integer, ByVal rangeID As Integer, ByVal returnType As String) As Double
        Dim myCom As New OleDbCommand
        Dim myRecordset As New ADODB.Recordset
        Dim myRecordset1 As New ADODB.Recordset
        Dim SqlStr As String = ""
        Dim myCosts, mySupps As String
        Dim r As Integer
        myCosts = ""
        mySupps = ""
        r = 0
        ' The final scalar query runs on the OLE DB connection, while the two recordsets below use
        ' the ADO connection from the same myDad object.
        myCom.Connection = myDad.myOleConnection
        SqlStr = "SELECT SYSID FROM S3STOCKRANGECOSTING WHERE SSTOCKID = " & stockID & " AND SRANGEID = " & rangeID
        ' A keyset cursor is used so that RecordCount reports the real row count, which the test
        ' on the next line depends on.
        myRecordset1.Open(SqlStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        If myRecordset1.RecordCount > 0 Then
            myRecordset1.MoveFirst()
            Do While Not myRecordset1.EOF
                r = r + 1
                ' The first ID is taken without a separator, which produces a list such as "12,
                ' 15, 20" for the IN clause built later.
                If r = 1 Then
                    myCosts = myRecordset1.Fields("SYSID").Value
                Else
                    myCosts = myCosts & ", " & myRecordset1.Fields("SYSID").Value
                End If
                myRecordset1.MoveNext()
            Loop
        End If
        myRecordset1.Close()
        SqlStr = "SELECT * FROM S3STOCKSUPPS WHERE (S3STOCKSUPPS.sSTOCKID = " & stockID & ") AND (S3STOCKSUPPS.sRANGEID = " & rangeID & ")"
        myRecordset.Open(SqlStr, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        r = 0
        If myRecordset.RecordCount > 0 Then
            myRecordset.MoveFirst()
            Do While Not myRecordset.EOF
                r = r + 1
                If r = 1 Then
                    mySupps = myRecordset.Fields("SSUPPID").Value
                Else
                    mySupps = mySupps & ", " & myRecordset.Fields("SSUPPID").Value
                End If
                myRecordset.MoveNext()
            Loop
            ' The recordset is closed in both branches, here and in the Else branch, so it is
            ' released whether or not supplier rows were found.
            myRecordset.Close()

            'finds the Best Cost
            SqlStr = "SELECT TOP(1)(s3STOCKSUPPLIERS.sRETAILCOST + s3STOCKSUPPLIERS.sCOMMCOST)/2 AS COST FROM s3STOCKSUPPLIERS "

            ' This default statement takes TOP(1) with no ORDER BY, so a returnType other than the
            ' three cases returns whichever matching row the database yields first.
            SqlStr = SqlStr & "WHERE sSUPPLIERID in (" & mySupps & ") AND SRANGECOSTID IN (" & myCosts & ")"
            Select Case returnType
                Case "Average"
                    ' "Average" replaces the whole statement with an AVG over every matching row
                    ' rather than appending an ORDER BY.
                    SqlStr = "SELECT AVG((s3STOCKSUPPLIERS.sRETAILCOST + s3STOCKSUPPLIERS.sCOMMCOST)/2) AS COST FROM s3STOCKSUPPLIERS "
                    SqlStr = SqlStr & "WHERE sSUPPLIERID in (" & mySupps & ") AND SRANGECOSTID IN (" & myCosts & ")"
                Case "Best"
                    ' Sorting ascending under TOP(1) makes the single row returned the lowest
                    ' midpoint cost.
                    SqlStr = SqlStr & " ORDER BY COST "
                Case "Worst"
                    ' Sorting descending makes TOP(1) return the highest midpoint cost.
                    SqlStr = SqlStr & " ORDER BY COST DESC "
            End Select
            myCom.CommandText = SqlStr
            ' AVG over no matching rows yields a database null, so the scalar result is passed
            ' through FixNullDbl before being returned.
            getMy = FixNullDbl(myCom.ExecuteScalar)
        Else
            myRecordset.Close()

        End If
    End Function

    ''' <summary>
    ''' Fetches the item's valid parts and then reorders them. Parts whose SMADEIN flag reads
    ''' "False" come first, and all other parts follow, each group keeping its original order. For
    ''' example, parts 5, 7, 9 where only 7 is "False" come back as 7, 5, 9.
    ''' </summary>
    Public Function getMadeIN(ByVal stockID As Integer) As ListBox 'this gets a listbox of validproductions
        Dim lbStockValidParts As ListBox = GetMyParts(stockID, myDad)
        Dim lbMadeIn, lbInputs, lbSorted As New ListBox
        Dim k As Integer = 0
        Dim prodString As String = ""
        Dim myCom As New OleDbCommand
        myCom.Connection = myDad.myOleConnection
        For k = 0 To lbStockValidParts.Items.Count - 1
            prodString = "SELECT SMADEIN FROM S3STOCKDESCRIPTION WHERE SSTOCKID = " & lbStockValidParts.Items(k)
            myCom.CommandText = prodString
            ' One scalar query runs per part, so the cost grows with the number of parts in the
            ' list.
            If FixNullBool(myCom.ExecuteScalar) = "False" Then
                lbMadeIn.Items.Add(lbStockValidParts.Items(k))
            Else
                lbInputs.Items.Add(lbStockValidParts.Items(k))
            End If
        Next
        ' lbSorted now refers to the same ListBox object as lbMadeIn, so the appended inputs also
        ' go into lbMadeIn.
        lbSorted = lbMadeIn
        For k = 0 To lbInputs.Items.Count - 1
            lbSorted.Items.Add(lbInputs.Items(k))
        Next
        Return lbSorted
    End Function

    ''' <summary>
    ''' Index 0 enables the product-type checklist and index 1 disables it; any other index leaves
    ''' it as it is.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If RadioGroup1.SelectedIndex = 0 Then
            clbProdTypes.Enabled = True
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            clbProdTypes.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns each checked product-type description into its s3STOCKTYPES SYSID and joins the
    ''' results with ", " in checked order. The result can be placed in an IN (...) clause. If
    ''' nothing is checked, the result is an empty string.
    ''' </summary>
    Public Function getProdTypeColl() As String
        Dim i As Integer = 0
        Dim typeString As String = ""
        Dim myCols As DevExpress.XtraEditors.BaseCheckedListBoxControl.CheckedItemCollection = clbProdTypes.CheckedItems
        For i = 0 To myCols.Count - 1
            If i = 0 Then
                typeString = GetID("SYSID", "s3STOCKTYPES", "STYPEDESC = '" & CheckString(myCols(i)) & "'", myDad)
            Else
                typeString = typeString & ", " & GetID("SYSID", "s3STOCKTYPES", "STYPEDESC = '" & CheckString(myCols(i)) & "'", myDad)
            End If
        Next
        Return typeString
    End Function

    ''' <summary>
    ''' Hosts frmDoc inside PanelControl1 as a child control and loads the stock's documents. The
    ''' tab caption then shows the document count, for example "Stock Documents(4)".
    ''' </summary>
    Public Sub popDocsTab()

        frmDoc.myMumStock = Me
        frmDoc.myDad = myDad
        frmDoc.docCategory = "Stock"
        frmDoc.linkID = iStockSYSCODE
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection, so this must come before the Add call further down.
        frmDoc.TopLevel = False
        frmDoc.Visible = True
        frmDoc.Dock = DockStyle.Fill ' Setting the Style of the form to fill the section where it is going to be placed .
        frmDoc.BringToFront()
        ' The grid is filled here, before the row count is read for the tab caption; reversing the
        ' order would show the count from before loading.
        frmDoc.popDocGrid("")
        PanelControl1.BringToFront()
        PanelControl1.Controls.Add(frmDoc)
        tpDocs.Text = "Stock Documents(" & frmDoc.grdDocsView.RowCount & ")"
    End Sub

#Region "midtier help stuff see earler in module system"
    ''' <summary>
    ''' Shows help for the control the mouse hovers over, keyed by form name and control name. The
    ''' caption is the control's Text, or "Help" when the Text cannot be read or is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim helpStr As String
        Try
            ' sender is typed as Object, so Text is read through late binding; the Try catches
            ' senders on which that read fails.
            helpStr = sender.text
        Catch ex As Exception
            helpStr = "Help"

        End Try

        If helpStr = "" Then
            helpStr = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, helpStr, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, handling each control's children before the control
    ''' itself. It attaches DoHelp to the MouseHover event of every control it reaches. Each call
    ''' adds another handler, so walking the same tree twice would make DoHelp run twice per hover.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Windows.Forms.Control)

        For Each cntrl As Windows.Forms.Control In ParentCont.Controls

            If cntrl.Controls.Count > 0 Then
                ItterateControls(cntrl)
            End If
            Try
                AddHandler cntrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try


        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Only controls present when Load fires are wired for help; controls added later are not
        ' reached by this walk.
        ItterateControls(Me)

    End Sub
#End Region


    ''' <summary>
    ''' Removes the selected colour/location row only when its sNOATLOCATION stock level is 0 and
    ''' the user confirms. The row is identified by the SYSID text held in lLocSYSID. Any exception
    ''' is swallowed, so a failure leaves the list unchanged and shows no message.
    ''' </summary>
    Private Sub btnDelColLoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelColLoc.Click
        If lvColours.SelectedItems.Count <> 0 Then
            Try
                Dim myID As Integer
                myID = GetID("sNOATLOCATION", "s3STOCKLOCLEVEL", "SYSID=" & lLocSYSID.Text, myDad)
                If myID = 0 Then
                    ' The "Yes" button of cMsgBox is reported as MsgBoxResult.Ok, which is why the
                    ' test compares against Ok.
                    If cMsgBox("Yes", "No", "Are you sure you want to Remove this location?", "Please Confirm", False, False) = MsgBoxResult.Ok Then
                        DELETEData("s3STOCKLOCLEVEL", "SYSID=" & lLocSYSID.Text)
                        ' The colour list is rebuilt from the database so the deleted location no
                        ' longer appears.
                        UpdateColours(iStockSYSCODE)
                    End If
                Else
                    cMsgBoxOK("Ok", "You cannot Remove a Location until you have set the 'Level at Location' to 0.", "Remove Location", False, False)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Stores the sUSEACT flag (1 or 0) on every change. Unchecking also resets the date editor to
    ''' the 01-01-1900 placeholder and sets sACTIVATEDATE to null.
    ''' </summary>
    Private Sub cbUsePub_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbUsePub.CheckedChanged

        Dim publish As Integer
        Dim myCom As OleDbCommand
        Dim rtnString As String = ""
        If cbUsePub.Checked = True Then
            publish = 1
            ' The date controls become editable only while the form is in edit mode, although the
            ' flag is still saved below.
            If globEdit = True Then
                dePubDate.Enabled = True
                btnClearPubDate.Enabled = True
                dePubDate.ForeColor = System.Drawing.Color.Navy
                dePubDate.BackColor = System.Drawing.Color.Honeydew
                lblPubDate.ForeColor = System.Drawing.Color.Navy
                If dePubDate.DateTime = CDate("01/01/1900") Then
                    ' Assigning a real date here raises dePubDate_EditValueChanged, which saves it
                    ' when SaveChanges is True.
                    dePubDate.DateTime = Now
                End If
            End If
        Else
            publish = 0
            dePubDate.Enabled = False
            btnClearPubDate.Enabled = False
            lblPubDate.ForeColor = System.Drawing.Color.DimGray

            dePubDate.ForeColor = System.Drawing.Color.DimGray
            dePubDate.BackColor = System.Drawing.Color.MistyRose
            ' The placeholder value makes dePubDate_EditValueChanged skip its save, so the null
            ' written below is not overwritten with the placeholder.
            dePubDate.EditValue = "01-01-1900"
            myCom = New OleDbCommand
            rtnString = " UPDATE s3STOCKDESCRIPTION SET sACTIVATEDATE = null "
            rtnString = rtnString & "      WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "'"
            Try
                myCom.CommandText = rtnString
                myCom.Connection = myDad.myOleConnection
                myCom.ExecuteScalar()
            Catch ex As Exception

            End Try
        End If

        UpdateData("s3STOCKDESCRIPTION", "sUSEACT", "sSTOCKID =" & iStockSYSCODE.ToString, publish.ToString)

    End Sub

    ''' <summary>
    ''' Writes the chosen date to sACTIVATEDATE in MM/dd/yyyy form, for example 15 March becoming
    ''' '03/15/...'. It only runs while SaveChanges is True. The placeholder value is skipped
    ''' because btnClearPubDate and cbUsePub write null themselves.
    ''' </summary>
    Private Sub dePubDate_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dePubDate.EditValueChanged

        If SaveChanges = True Then
            Dim myCom As New OleDbCommand
            Dim rtnString As String = ""
            If dePubDate.EditValue = "01-01-1900" Then
            Else
                rtnString = " UPDATE s3STOCKDESCRIPTION SET sACTIVATEDATE = '" & Format(dePubDate.EditValue, "MM/dd/yyyy") & "' "
                rtnString = rtnString & "      WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "'"
                Try
                    myCom.CommandText = rtnString
                    myCom.Connection = myDad.myOleConnection
                    myCom.ExecuteScalar()
                    ' The user-modified record is updated only after the date write succeeds; on
                    ' an exception the message below is shown instead.
                    UpdateUserMod()
                Catch ex As Exception
                    cMsgBoxOK("Ok", "The publish date could not be saved.", "Error", False, False)

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The placeholder is set first, so the EditValueChanged handler makes no save. The stored date
    ''' is then nulled directly.
    ''' </summary>
    Private Sub btnClearPubDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearPubDate.Click
        dePubDate.EditValue = "01-01-1900"
        Dim myCom As New OleDbCommand
        Dim rtnString As String = ""
        rtnString = " UPDATE s3STOCKDESCRIPTION SET sACTIVATEDATE = null "
        rtnString = rtnString & "      WHERE sSTOCKID = '" & iStockSYSCODE.ToString & "'"
        Try
            myCom.CommandText = rtnString
            myCom.Connection = myDad.myOleConnection
            myCom.ExecuteScalar()
            UpdateUserMod()
        Catch ex As Exception
            cMsgBoxOK("Ok", "The publish date could not be cleared.", "Error", False, False)

        End Try
    End Sub
    ''' <summary>
    ''' Toggles the swap flag of the selected bill-of-materials line. SubItems(10) holds "Y" for
    ''' swappable and SubItems(3) holds the line's SYSID. A "Y" line is written as 'False' and any
    ''' other line as 'True'.
    ''' </summary>
    Private Sub btnMarkSwapItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMarkSwapItem.Click
        If lvBOM.SelectedItems.Count <> 0 Then
            Dim swapBOOL As Boolean = False
            If lvBOM.SelectedItems(0).SubItems(10).Text = "Y" Then
                swapBOOL = False
            Else
                swapBOOL = True
            End If

            Dim pos As Int16 = 0
            ' The index is saved because UpdateBom rebuilds the list and loses the selection; the
            ' same position is reselected afterwards.
            pos = lvBOM.SelectedItems.Item(0).Index()

            UpdateData("s3BILLOFMATERIALS", "bSWAPITEM", "SYSID=" & lvBOM.SelectedItems(0).SubItems(3).Text, "'" & swapBOOL.ToString & "'")
            ' bSWAPSTOCKID is reset to 0 in both directions, so toggling the flag always discards
            ' any swap item already chosen.
            UpdateData("s3BILLOFMATERIALS", "bSWAPSTOCKID", "SYSID=" & lvBOM.SelectedItems(0).SubItems(3).Text, "0")
            UpdateBom(iStockSYSCODE)
            lvBOM.Items(pos).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the swap stock ID for a line already flagged "Y". It uses the ID picked in the lookup
    ''' grid if one is held in the Tag. Otherwise it resolves the typed text as an exact sOURCODE,
    ''' and a result of 0 counts as not found.
    ''' </summary>
    Private Sub btnSetSwapItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetSwapItem.Click
        If lvBOM.SelectedItems.Count <> 0 Then
            If lvBOM.SelectedItems(0).SubItems(10).Text = "Y" Then


                ' A Tag other than "0" means an ID was picked from the lookup grid after the last
                ' text edit, because TextChanged resets the Tag.
                If tbSwapItemSearch.Tag <> "0" Then
                    Dim pos As Int16 = 0
                    pos = lvBOM.SelectedItems.Item(0).Index()

                    UpdateData("s3BILLOFMATERIALS", "bSWAPSTOCKID", "SYSID=" & lvBOM.SelectedItems(0).SubItems(3).Text, tbSwapItemSearch.Tag.ToString)
                    UpdateBom(iStockSYSCODE)
                    lvBOM.Items(pos).Selected = True

                Else
                    ' The exact-match lookup lets a user type a full code and set it without
                    ' opening the search grid.
                    tbSwapItemSearch.Tag = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & CheckString(tbSwapItemSearch.Text) & "'", myDad)

                    If tbSwapItemSearch.Tag <> "0" Then
                        Dim pos As Int16 = 0
                        pos = lvBOM.SelectedItems.Item(0).Index()

                        UpdateData("s3BILLOFMATERIALS", "bSWAPSTOCKID", "SYSID=" & lvBOM.SelectedItems(0).SubItems(3).Text, tbSwapItemSearch.Tag.ToString)
                        UpdateBom(iStockSYSCODE)
                        lvBOM.Items(pos).Selected = True


                    Else
                        cMsgBoxOK("Ok", "The swap item code you are trying to set is not valid.", "Information", False, False)
                    End If
                End If
            Else
                cMsgBoxOK("Ok", "You must set the item as a swappable item before you can set the swap item for it.", "Information", False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches published stock whose sOURCODE contains the typed text anywhere, so "AB" matches
    ''' "XAB1". The sSTOCKID chosen in the lookup grid is stored in the Tag for btnSetSwapItem.
    ''' </summary>
    Private Sub btnSwapItemSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSwapItemSearch.Click
        If Trim(tbSwapItemSearch.Text) <> "" Then
            tbSwapItemSearch.Tag = 0
            Dim SqlString As String = ""
            SqlString = "SELECT sSTOCKID, sOURCODE AS Code, sSHORTDESC AS [Desc] "
            SqlString = SqlString & "FROM s3STOCKDESCRIPTION "
            SqlString = SqlString & "WHERE (sOURCODE LIKE '%" & CheckString(tbSwapItemSearch.Text) & "%') AND sPUBLISH='True' ORDER BY sOURCODE"
            tbSwapItemSearch.Tag = ShowLookupGrid(myDad, SqlString, tbSwapItemSearch, "Code", "sSTOCKID", True)
        End If
    End Sub

    Private Sub tbSwapItemSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSwapItemSearch.KeyDown
        ' Enter runs the same search as the button, but only when the box holds more than
        ' whitespace.
        If e.KeyCode = Keys.Enter Then
            If Trim(tbSwapItemSearch.Text) <> "" Then
                btnSwapItemSearch.PerformClick()
            End If
        End If
    End Sub

    Private Sub tbSwapItemSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSwapItemSearch.TextChanged
        ' Any edit makes a previously chosen ID stale, so the Tag is reset and btnSetSwapItem
        ' falls back to the exact code lookup.
        tbSwapItemSearch.Tag = "0"
    End Sub

    Private Sub btnChooseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseFile.Click
        Dim openFile As New OpenFileDialog
        openFile.InitialDirectory = "c:\"
        ' Only .csv files are listed; cancelling leaves the current grid untouched.
        openFile.Filter = "*.csv|*.CSV"

        If openFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            Try
                ' We now have a full path to the file.  Next we call a method to populate the 
                ' grid control with the results.  Here we are passing in the string from the 
                ' selected file:
                PopDataGrid(openFile.FileName)
            Catch ex As Exception

                ' This message covers failures not caught inside PopDataGrid, such as the file
                ' failing to open.
                cMsgBoxOK("Ok", "Could not load the file.", "Error", False, False)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds gvBulkCopy from a CSV file, with one grid row per line and string columns CodeFrom,
    ''' CodeTo and Status. Fields on a line alternate between CodeFrom and CodeTo. For example,
    ''' "A1,B1" gives A1 and B1, while "A1,B1,C1" ends with CodeFrom C1 and CodeTo B1 because the
    ''' third field overwrites the first.
    ''' </summary>
    Private Sub PopDataGrid(ByVal myFileName As String)

        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Dim runOnce As Boolean = False

        ' Use the Microsoft.VisualBasic.FileIO.TextFieldParser class which is new to .NET 2005.
        ' This class is extremely efficient at parsing text file data.  First up we create a new instance of the parser passing 
        ' in the full path to the file to be parsed.

        Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(myFileName)

            ' Here we set the delimiter.  The columns are delimited by commas.

            With parser
                ' Only commas split fields.
                .Delimiters = New String() {","}

                ' We now clean up any existing items in the grid so that the grid is empty before we add the file to it:

                ' First up is the grid's columns.  As long as there are columns in the grid view, we clear them:

                gvBulkCopy.Columns.Clear()

                ' Next we create some in-memory ADO.NET objects for use with the grid.  We create a table named Codes.
                Dim myTable As New DataTable("Codes")

                ' Add the necessary columns to the Codes table
                Dim myColCodeFrom, myColCodeTo, myColStatus As DataColumn
                myColCodeFrom = New DataColumn("CodeFrom")
                myColCodeFrom.DataType = GetType(System.String)
                myTable.Columns.Add(myColCodeFrom)

                myColCodeTo = New DataColumn("CodeTo")
                myColCodeTo.DataType = GetType(System.String)
                myTable.Columns.Add(myColCodeTo)

                myColStatus = New DataColumn("Status")
                myColStatus.DataType = GetType(System.String)
                myTable.Columns.Add(myColStatus)

                ' Point the grid to the newly created and loaded Codes table:
                gcBulkCopy.DataSource = myTable

                ' The grid's datasource is now configured and ready for use.  Now we set the column widths:

                gvBulkCopy.Columns("CodeFrom").Width = 70
                gvBulkCopy.Columns("CodeTo").Width = 70
                gvBulkCopy.Columns("Status").Width = 80


                ' The grid is ready to go!  Next we begin reading the file 
                ' line by line.  We simply read a line from the file and feed the grid.  Because we 
                ' specified a delimiter character, the TextFieldParser will 
                ' automatically delimit each line into the correct fields for us.

                Dim currentRow As String = ""
                Dim intNewRow As Integer = 0
                Dim addNewCodeTo As Boolean = False

                Try
                    While Not parser.EndOfData

                        ' Read in the fields for the current line
                        Dim currentFields() As String = .ReadFields
                        ' The flag is reset for each line so the first field of every line goes to
                        ' CodeFrom.
                        addNewCodeTo = False

                        ' Add a new row to the grid for the current line

                        gvBulkCopy.AddNewRow()
                        ' The refresh makes RowCount include the row just added, so RowCount - 1
                        ' is taken as that row's index.
                        gvBulkCopy.RefreshData()
                        ' Get the row number for the row we just added so we can work with it:

                        intNewRow = gvBulkCopy.RowCount - 1

                        For Each currentField As String In currentFields
                            ' From here we work with each field to populate the grid.  The currentfield
                            ' object contains the value of each column in the current row.
                            currentRow = currentField
                            If addNewCodeTo = False Then
                                gvBulkCopy.SetRowCellValue(intNewRow, "CodeFrom", currentRow)
                                addNewCodeTo = True
                            Else
                                gvBulkCopy.SetRowCellValue(intNewRow, "CodeTo", currentRow)
                                addNewCodeTo = False
                            End If

                        Next
                    End While
                    ' The first grid row, which holds the file's first line, is removed after
                    ' reading, so a header line is not copied.
                    gvBulkCopy.DeleteRow(0)
                Catch ex As Exception
                    ' On a read error, rows already added stay in the grid and the cursor is
                    ' restored before the message shows.
                    System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                    cMsgBoxOK("Ok", "There was a problem reading the file. Please check it is a valid CSV file and that the information is in the correct format (Code From & Code To Columns).", "Error", False, False)
                End Try


            End With
        End Using
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies each CodeFrom item to a new CodeTo code after confirmation and records the outcome in
    ''' Status. Possible outcomes are "Exists already." when the target code is present and "Code
    ''' Not Found." when the source ID is 0. Otherwise the row shows "Copied." or "Copy Error.". A
    ''' failing row does not stop the loop.
    ''' </summary>
    Private Sub btnStartBulkCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartBulkCopy.Click
        If cMsgBox("Yes", "No", "This may take some time depending on the number of codes in the list. Continue with Bulk Copy?", "Please Confirm", False, False) = MsgBoxResult.Ok Then
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            Dim i As Integer = 0
            Dim SYSCode, myCodeTo, myCodeFrom As String
            Dim myID As Long
            ' The bar steps once per row before that row is processed; for example, 50 rows give a
            ' Maximum of 49.
            pbCopy.Properties.Maximum = gvBulkCopy.RowCount - 1
            pbCopy.Properties.Minimum = 0
            pbCopy.Position = pbCopy.Properties.Minimum

            pbCopy.Properties.Step = 1

            For i = 0 To gvBulkCopy.RowCount - 1

                pbCopy.PerformStep()
                pbCopy.Update()

                ' Focusing each row scrolls the grid so the row being processed stays visible.
                gvBulkCopy.FocusedRowHandle = i
                ' CheckString is applied to both codes before they are placed in the quoted SQL
                ' conditions below.
                myCodeFrom = CheckString(gvBulkCopy.GetRowCellValue(i, "CodeFrom"))
                myCodeTo = CheckString(gvBulkCopy.GetRowCellValue(i, "CodeTo"))
                If CheckCodeExists(myCodeTo) = False Then

                    myID = GetID("sSTOCKID", "s3STOCKDESCRIPTION", "sOURCODE='" & myCodeFrom & "'", myDad) 'gets syscode fromcode
                    ' SYSCode receives the source item's short description, which is passed to
                    ' CopyCode together with the new code and the source ID.
                    SYSCode = GetText("sSHORTDESC", "s3STOCKDESCRIPTION", "sOURCODE='" & myCodeFrom & "'", myDad) 'gets description from code

                    If myID <> 0 Then

                        Try

                            CopyCode(myCodeTo, SYSCode, myID, False)

                            gvBulkCopy.SetRowCellValue(i, "Status", "Copied.")

                        Catch ex As Exception

                            gvBulkCopy.SetRowCellValue(i, "Status", "Copy Error.")
                        End Try

                    Else

                        gvBulkCopy.SetRowCellValue(i, "Status", "Code Not Found.")


                    End If

                Else
                    gvBulkCopy.SetRowCellValue(i, "Status", "Exists already.")
                End If

            Next
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            cMsgBoxOK("Ok", "Bulk Copy Complete.", "Information", False, False)
        End If
    End Sub

    ''' <summary>
    ''' Turns on multi-select just long enough to select every row and copy it, including Status, to
    ''' the clipboard. It then switches multi-select back off.
    ''' </summary>
    Private Sub btnCopyResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyResults.Click
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Try
            gvBulkCopy.OptionsSelection.MultiSelect = True

            gvBulkCopy.SelectAll()
            gvBulkCopy.CopyToClipboard()
            gvBulkCopy.OptionsSelection.MultiSelect = False
            cMsgBoxOK("Ok", "Details copied to clipboard.", "Information", False, False)
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error copying the information to the clipboard.", "Error", False, False)
        End Try

        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Index 0 shows the product-type panel and enables the subtype list; any other index shows the
    ''' material-type panel instead, so only one panel is visible at a time.
    ''' </summary>
    Private Sub rgRangeCopyOpt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgRangeCopyOpt.SelectedIndexChanged
        If rgRangeCopyOpt.SelectedIndex = 0 Then
            clboxSubTypes.Enabled = True
            pRangeProdTypes.Visible = True
            pRangeMatTypes.Visible = False
        Else
            clboxSubTypes.Enabled = False
            pRangeProdTypes.Visible = False
            pRangeMatTypes.Visible = True
        End If

    End Sub
End Class
