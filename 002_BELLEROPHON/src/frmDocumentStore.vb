''' <summary>
''' Lists the documents stored in agDOCUMENTSTORE for one record of a parent form, and lets the user
''' add, revise, remove, mark as current and save copies of them. The caller sets myDad, the myMum
''' field that matches docCategory, and docCategory, and then calls popDocGrid. popDocGrid fills the
''' main grid with the newest revision of each document name and writes the row count back to the
''' parent's tab through upDateDocCount. Clicking a row sets fileID and fills the history grid
''' through popDocHistoryGrid, and btnView and btnRemove then act on that selection. The "Stock
''' Structure" category takes a separate path: it keeps one file per link, moves the grid into a
''' panel, and turns Add into Replace.
''' </summary>
Public Class frmDocumentStore
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#End Region

#Region " Variables & Constants "
    ''' <summary>
    ''' Supplies the ADODB connection (myConnection), the OleDb connection (myOleConnection), UserId
    ''' and lbluser, and is passed to every s3GBCode helper, so it must be set before any method
    ''' here runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Each myMum field is the parent form for one docCategory. Only the one that matches the
    ''' current category is dereferenced, in popDocGrid and upDateDocCount, so the others may stay
    ''' Nothing.
    ''' </summary>
    Public myMumCust As frmCusts
    Public myMumSO As frmSalesOrdsNew
    Public myMumStock As frmStockRecords
    Public myMumNewStock As frmStockRecordsNew
    Public myMumSuppliers As frmSupps
    Public myMumHelpDesk As frmCustServJobs
    ''' <summary>
    ''' Chooses the branch in nearly every method and is written into the DOCCATEGORY column. The
    ''' values compared are "Customer", "Campaign", "Sales Order", "Suppliers", "Stock", "New
    ''' Stock", "Helpdesk" and "Stock Structure".
    ''' </summary>
    Public docCategory As String
    ''' <summary>
    ''' Key of the parent record, stored in the LINKID column. popDocGrid overwrites it from the
    ''' parent form for the listed categories. For "Helpdesk" and "Stock Structure" it keeps
    ''' whatever the caller assigned.
    ''' </summary>
    Public linkID As String = ""
    ''' <summary>
    ''' SYSDOCUMENTSTOREID of the revision last chosen. It is set by the popDocGrid loop (to the
    ''' last row read), by clicks on either grid, and it is read by btnView_Click.
    ''' </summary>
    Private fileID As Integer
    ''' <summary>
    ''' Both dialogs live for the whole form, so every use sets the filter, title and folder again
    ''' before showing them.
    ''' </summary>
    Private myDialog As New OpenFileDialog
    Private mySaveDialog As New SaveFileDialog
    ''' <summary>
    ''' Created on the first Stock Structure load and then reused, so repeated popDocGrid calls do
    ''' not stack new panels on the form.
    ''' </summary>
    Private myStructPanel As DevExpress.XtraEditors.PanelControl
#End Region

#Region " Procedures and functions "

    ''' <summary>
    ''' Writes the main grid's row count into the parent's tab caption; for example, 3 rows gives
    ''' "Order Documents(3)". Categories without a case, such as Suppliers, Helpdesk and Stock
    ''' Structure, leave every caption unchanged.
    ''' </summary>
    Public Sub upDateDocCount()
        Select Case docCategory
            Case "Sales Order"
                myMumSO.xtpOrderDocs.Text = "Order Documents(" & grdDocsView.RowCount & ")"
            Case "Customer"
                myMumCust.xtpCustDocs.Text = "Customer Documents(" & grdDocsView.RowCount & ")"
            Case "New Stock"
                myMumNewStock.rbDocuments.Text = "Stock Documents(" & grdDocsView.RowCount & ")"
            Case "Stock"
                myMumStock.tpDocs.Text = "Stock Documents(" & grdDocsView.RowCount & ")"
            Case Else
        End Select
    End Sub

#Region " Popuating Grid"
    ''' <summary>
    ''' whereClause is appended straight after the category filter, so a non-empty value must begin
    ''' with " AND ". An empty value means that, outside Stock Structure, the current linkID is used
    ''' as the filter.
    ''' </summary>
    Public Sub popDocGrid(Optional ByVal whereClause As String = "")
        Dim strSQL As String = ""

        Dim myDataSet As New DataTable
        Dim myReturnString As String
        Dim myDataAdaptor As OleDb.OleDbDataAdapter
        ' Stock Structure path: a flat list of the stored files, with no revision grouping and no
        ' history panel.
        If docCategory = "Stock Structure" Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.ControlBox = True
            Me.ShowIcon = True
            ' isNull turns a missing bCurrentVer into 'False', so the Current Version column never
            ' shows null.
            strSQL = "SELECT     agDOCUMENTSTORE.rNAME AS [File Name], agDOCUMENTSTORE.rDocument, agDOCUMENTSTORE.uploadDate [Upload Date], s3USER.USERNAME [Uploaded By], agDOCUMENTSTORE.docType [File Type], "
            strSQL = strSQL & " agDOCUMENTSTORE.linkID, isNull(agDOCUMENTSTORE.bCurrentVer, 'False') as [Current Version] "
            strSQL = strSQL & " FROM         agDOCUMENTSTORE INNER JOIN"
            strSQL = strSQL & " s3USER ON agDOCUMENTSTORE.userID = s3USER.SYSID WHERE"
            If docCategory = "Customer" Then

                strSQL = strSQL & " (DOCCATEGORY = '" & docCategory & "' or DOCCATEGORY = 'Campaign') "
            Else

                strSQL = strSQL & " DOCCATEGORY = '" & docCategory & "'"
            End If

            ' On this path the caller's clause is the only link filter. The callers in this form
            ' pass " AND LINKID = '...'", and without it every Stock Structure row in the table
            ' would be listed.
            strSQL = strSQL & whereClause & "  "

            myDataAdaptor = New OleDb.OleDbDataAdapter(strSQL, myDad.myOleConnection)

            myDataAdaptor.Fill(myDataSet)

            grdDocs.DataSource = myDataSet

            ' The blob column and the link key are kept in the table but hidden from the user.
            grdDocsView.Columns("rDocument").Visible = False
            grdDocsView.Columns("linkID").Visible = False

            If myStructPanel Is Nothing Then
                myStructPanel = New DevExpress.XtraEditors.PanelControl
                Me.Controls.Add(myStructPanel)
            End If
            Dim myPanel As DevExpress.XtraEditors.PanelControl = myStructPanel
            ' Adding grdDocs to the panel moves it out of its designer parent. The panel then
            ' fills the form and the buttons are docked along its bottom edge.
            myPanel.Controls.Add(grdDocs)
            myPanel.Dock = Windows.Forms.DockStyle.Fill

            btnAdd.Dock = Windows.Forms.DockStyle.Bottom
            btnRemove.Dock = Windows.Forms.DockStyle.Bottom
            btnUpdate.Dock = Windows.Forms.DockStyle.Bottom

            myPanel.BringToFront()
            btnAdd.BringToFront()

            ' With one or more stored files the button reads "Replace" and Remove is shown; with
            ' none it reads "Add" and Remove is taken off the panel.
            myPanel.Controls.Add(btnAdd)
            btnAdd.Text = "Add"
            If grdDocsView.RowCount > 0 Then
                btnAdd.Text = "Replace"
                myPanel.Controls.Add(btnRemove)
                btnRemove.BringToFront()
            Else
                myPanel.Controls.Remove(btnRemove)
            End If

        Else
            Dim savedWhereClause As String = whereClause

            ' Reads the parent record's key into linkID and labels the search button for the
            ' category. Helpdesk has no case here, so its linkID must already be set.
            Select Case docCategory
                Case "Customer"
                    linkID = myMumCust.txtCustNo.Text
                    btnSearchCust.Text = "Document Cust Search"
                Case "Campaign"
                    linkID = myMumCust.txtCustNo.Text
                    btnSearchCust.Text = "Document Cust Search"
                Case "Sales Order"
                    linkID = myMumSO.iOrdNo
                    btnSearchCust.Text = "Document SO Search"
                Case "Suppliers"
                    linkID = myMumSuppliers.txtSuppCode.Text
                    btnSearchCust.Text = "Document Supplier Search"
                Case "Stock"
                    linkID = CStr(myMumStock.iStockSYSCODE)
                    btnSearchCust.Text = "Document Stock Search"

                Case "New Stock"
                    linkID = CStr(myMumNewStock.recordID)
                    btnSearchCust.Text = "Document Stock Search"
            End Select
            Me.splCDocGrids.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
            If whereClause = "" Then
                ' Single quotes are doubled for the SQL literal; for example, a key O'Neil becomes
                ' 'O''Neil'.
                whereClause = " AND LINKID = '" & Replace(linkID, "'", "''") & "' "
            Else
            End If

            Dim intValue As Integer = 0
            Dim stringValue As String = ""
            Dim myDocRS As New ADODB.Recordset
            Dim myRevRS As New ADODB.Recordset

            ' Returns one row per document name with its highest revision; for example, a name
            ' stored as revisions 1, 2 and 3 yields a single row with REVISION 3.
            strSQL = "SELECT DISTINCT RNAME, MAX(REVISION) AS REVISION  FROM AGDOCUMENTSTORE WHERE "
            ' The Customer view also includes Campaign documents, and the same rule is repeated in
            ' the per-revision query.
            If docCategory = "Customer" Then

                strSQL = strSQL & " (DOCCATEGORY = '" & docCategory & "' or DOCCATEGORY = 'Campaign') "
            Else

                strSQL = strSQL & " DOCCATEGORY = '" & docCategory & "'"
            End If
            strSQL = strSQL & whereClause & " GROUP BY RNAME"


            Dim myWorkCol As New DataColumn("Document ID")
            Dim myWorkCol3 As New DataColumn("Document Name")
            Dim myWorkCol2 As New DataColumn("Document Type")
            Dim myWorkcol4 As New DataColumn("Document Revision")
            Dim myWorkCol5 As New DataColumn("Upload Date")
            Dim myWorkCol6 As New DataColumn("Uploaded By")

            'Add the columns to the table.
            myDataSet.Columns.Add(myWorkCol)
            myDataSet.Columns.Add(myWorkCol3)
            myDataSet.Columns.Add(myWorkCol2)
            myDataSet.Columns.Add(myWorkcol4)
            myDataSet.Columns.Add(myWorkCol5)
            myDataSet.Columns.Add(myWorkCol6)

            If docCategory = "Helpdesk" Then
                Dim myWorkCol7 As New DataColumn("Job Assigned To")
                myDataSet.Columns.Add(myWorkCol7)
            Else
                ' Column 6 is named after the category itself, for example "Suppliers", and holds
                ' the parent description looked up in the loop. Helpdesk shows "Job Assigned To"
                ' instead.
                Dim categoryColumn As New DataColumn(docCategory)
                myDataSet.Columns.Add(categoryColumn)
            End If
            Dim myWorkCol1 As New DataColumn("Document Ref Num")

            myDataSet.Columns.Add(myWorkCol1)

            whereClause = savedWhereClause

            ' The grouping and per-revision queries use the ADODB connection, while the rest of
            ' the form uses the OleDb connection on myDad.
            myDocRS.ActiveConnection = myDad.myConnection
            myRevRS.ActiveConnection = myDad.myConnection

            myDocRS.Open(strSQL)


            If Not myDocRS.EOF Then
                myDocRS.MoveFirst()

                While Not myDocRS.EOF
                    ' Fetches the full row for each name at its top revision. The s3USER join is
                    ' done in the WHERE text added below so that the uploader's userName is
                    ' available.
                    strSQL = "SELECT * FROM AGDOCUMENTSTORE, s3USER WHERE RNAME = '" & Replace(Convert.ToString(myDocRS.Fields("RNAME").Value), "'", "''") & "' AND REVISION = " & myDocRS.Fields("REVISION").Value & " "
                    If docCategory = "Customer" Then
                        strSQL = strSQL & " AND (DOCCATEGORY = '" & docCategory & "' or DOCCATEGORY = 'Campaign') AND agDOCUMENTSTORE.userID = s3USER.SYSID "
                        strSQL = strSQL & whereClause
                    Else
                        strSQL = strSQL & " AND DOCCATEGORY = '" & docCategory & "' AND agDOCUMENTSTORE.userID = s3USER.SYSID "
                        strSQL = strSQL & whereClause

                    End If

                    myRevRS.Open(strSQL)
                    ' If more than one row matches a name and revision, only the first is used.
                    If Not myRevRS.EOF Then
                        myRevRS.MoveFirst()
                        fileID = CInt(myRevRS.Fields("SYSDOCUMENTSTOREID").Value)
                        ' Builds the description column: customer NAME by numeric CUSTOMERNO,
                        ' supplier SCOMPANYNAME by code, stock SOURCODE by id, the order key
                        ' itself for Sales Order, and the assignee's forename and surname for
                        ' Helpdesk. For New Stock and Campaign it stays empty.
                        Select Case docCategory

                            Case "Customer"
                                ' CInt on linkID means Customer and Stock rows need a numeric link
                                ' value, and a non-numeric one raises an error here.
                                stringValue = s3GBCode.CheckString(s3GBCode.GetText("NAME", "S3CUSTOMER", "CUSTOMERNO = " & CInt(myRevRS.Fields("linkID").Value), myDad))
                            Case "Sales Order"
                                stringValue = linkID
                            Case "Suppliers"
                                stringValue = s3GBCode.CheckString(s3GBCode.GetText("SCOMPANYNAME", "s3suppliers", "SCODE = '" & Replace(Convert.ToString(myRevRS.Fields("linkID").Value), "'", "''") & "'", myDad))
                            Case "Stock"
                                stringValue = s3GBCode.CheckString(s3GBCode.GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & CInt(myRevRS.Fields("linkID").Value), myDad))
                            Case "Helpdesk"
                                ' If the job lookup fails, intValue falls back to 0 and the staff
                                ' queries run with SYSID = 0.
                                Try
                                    intValue = CInt(s3GBCode.GetID("iASSIGNEDTO", "AGHELPDESKJOBS", "iJOBNO = " & CInt(myRevRS.Fields("linkID").Value), myDad))
                                Catch ex As Exception
                                    intValue = 0
                                End Try
                                stringValue = s3GBCode.GetText("FORENAME", "S3STAFF", "SYSID = " & intValue, myDad)
                                stringValue = stringValue & " " & s3GBCode.GetText("SURNAME", "S3STAFF", "SYSID = " & intValue, myDad)
                            Case Else
                        End Select

                        Dim myDataRow As DataRow

                        myDataRow = myDataSet.NewRow
                        myDataRow(0) = myRevRS.Fields("SYSDOCUMENTSTOREID").Value
                        myDataRow(1) = myRevRS.Fields("rNAME").Value
                        myDataRow(2) = myRevRS.Fields("docType").Value
                        myDataRow(3) = myRevRS.Fields("Revision").Value
                        myDataRow(4) = myRevRS.Fields("uploadDate").Value
                        myDataRow(5) = myRevRS.Fields("userName").Value
                        myDataRow(6) = stringValue
                        myDataRow(7) = myRevRS.Fields("refNum").Value

                        myDataSet.Rows.Add(myDataRow)
                    End If
                    ' Closed on every pass so that the same recordset can be reopened with the
                    ' next name's query.
                    myRevRS.Close()

                    myDocRS.MoveNext()
                End While

            End If
            myDocRS.Close()

            grdDocs.DataSource = myDataSet

        End If
        ' Runs on both paths, so the parent's caption always reflects the grid just loaded.
        upDateDocCount()

    End Sub

    ''' <summary>
    ''' rowNumber is a row handle of the main grid, and a negative handle does nothing. All
    ''' revisions sharing that row's Document Name are listed newest first, matched on the name
    ''' alone.
    ''' </summary>
    Public Sub popDocHistoryGrid(ByVal rowNumber As Integer)
        If rowNumber >= 0 Then
            Dim dSet As DataSet
            Dim sSQLString As String
            Dim sDocSQL As String = ""
            Dim da As System.Data.OleDb.OleDbDataAdapter
            ' Sales Order adds the stored order version; its trailing comma joins it to the
            ' Current Version column that follows.
            If docCategory = "Sales Order" Then
                sDocSQL = " iSOVer AS Version, "
            End If
            splCDocGrids.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
            grdDocHist.Visible = True
            Dim dataRow As DataRow
            Dim sDocumentName As String
            dataRow = grdDocsView.GetDataRow(rowNumber)
            sDocumentName = dataRow("Document Name").ToString
            sSQLString = "SELECT     agDOCUMENTSTORE.SYSDOCUMENTSTOREID as [Document ID], agDOCUMENTSTORE.rNAME as [Document Name], "
            sSQLString = sSQLString & " agDOCUMENTSTORE.docType [Document  Type], agDOCUMENTSTORE.Revision [Document Revision], agDOCUMENTSTORE.uploadDate [Upload Date], "
            sSQLString = sSQLString & " s3USER.USERNAME as [Uploaded By], agDOCUMENTSTORE.REFNUM AS [Document Ref Num]," & sDocSQL & " isNull(agDOCUMENTSTORE.bCurrentVer, 'False') as [Current Version]"
            sSQLString = sSQLString & " FROM         agDOCUMENTSTORE INNER JOIN"
            sSQLString = sSQLString & " s3USER ON agDOCUMENTSTORE.userID = s3USER.SYSID AND "
            ' OleDb binds "?" placeholders by position, so the single AddWithValue below fills
            ' rName whatever the parameter is called.
            sSQLString = sSQLString & " rName = ? ORDER BY REVISION DESC"

            da = New System.Data.OleDb.OleDbDataAdapter(sSQLString, myDad.myOleConnection)
            da.SelectCommand.Parameters.AddWithValue("@rName", sDocumentName)
            dSet = New DataSet
            da.Fill(dSet, "DocHistory")
            ' Making this column writable lets the grid accept a tick, which raises
            ' CellValueChanging. It is found by name, as Sales Order's extra Version column moves
            ' it along by one.
            dSet.Tables("DocHistory").Columns("Current Version").ReadOnly = False
            grdDocHist.DataSource = dSet.Tables("DocHistory")
            ' Shows upload times as day/month/year with a 24-hour clock.
            grdDocsHistView.Columns("Upload Date").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            grdDocsHistView.Columns("Upload Date").DisplayFormat.FormatString = "dd/MM/yyyy HH:mm"

        End If

    End Sub
#End Region

#Region " Doc Functions "

    ''' <summary>
    ''' Outside Stock Structure this selects the newest revision (fileID) and opens its history. For
    ''' Stock Structure it extracts the link's file to cnstFILEPATH and opens it with the program
    ''' registered for its extension.
    ''' </summary>
    Private Sub grdDocsView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDocsView.Click
        If grdDocsView.RowCount > 0 Then
            If grdDocsView.FocusedRowHandle >= 0 Then
                Dim dRow As DataRow = grdDocsView.GetDataRow(grdDocsView.FocusedRowHandle)
                If docCategory <> "Stock Structure" Then
                    fileID = CInt(dRow("Document ID"))
                    popDocHistoryGrid(grdDocsView.FocusedRowHandle)
                Else
                    ' The extraction filters on link and category, not on the clicked row, which
                    ' fits the one-file-per-link rule of this category.
                    s3GBCode.GetFileFromDB("rDOCUMENT", "AGDOCUMENTSTORE", "LINKID = '" & Replace(linkID, "'", "''") & "' AND DOCCATEGORY = 'Stock Structure'", s3GBCode.cnstFILEPATH & "\" & dRow("File Name"), myDad)
                    Process.Start(s3GBCode.cnstFILEPATH & "\" & dRow("File Name"))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' CanUserAccess is checked against this form's name and the button's name. cMsgBox returns 2
    ''' for the second button ("No"), so declining to add a reference number goes ahead without one,
    ''' and "Yes" returns so the user can type it.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) Then
            If docCategory <> "Stock Structure" Then
                If txtRefNum.Text = "" Then
                    If s3GBCode.cMsgBox("Yes", "No", "You haven't a reference number. Would you like to add one?", "Add Reference Number?", False, False) = 2 Then
                        insertDocument()
                    End If
                Else
                    insertDocument()
                End If
            ElseIf docCategory = "Stock Structure" Then
                ' Removal runs first and asks for its own confirmation. insertDocument also
                ' deletes the old rows while the grid still has any, so the stored file is
                ' replaced either way.
                btnRemove.PerformClick()
                insertDocument()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uploads a new document name: it builds the dialog filter from AGDOCEXTENSIONS, inserts the
    ''' row, then writes the file bytes into rDocument by the new id. progName is stored only on the
    ''' Stock Structure path.
    ''' </summary>
    Public Sub insertDocument(Optional ByVal progName As String = "")
        Dim sInsertSQL As String
        Dim lGetID As Integer
        Dim sFileName As String
        Dim sRevisionNo As Integer
        Dim sType As String
        Dim sharedRevision As Integer
        Dim sharedRevisionString As String
        Dim myOleCommand As New OleDb.OleDbCommand
        Dim i As Integer = 0

        ' The new primary key is taken before the dialog opens and is used both in the INSERT and
        ' to locate the row for PutFileIntoDB.
        lGetID = CInt(s3GBCode.GetNewSeed(myDad))
        Dim myDocRS As New ADODB.Recordset
        myDocRS.ActiveConnection = myDad.myConnection
        Dim myString As String = ""
        myDocRS.Open("SELECT SEXTENSIONS FROM AGDOCEXTENSIONS ORDER BY SEXTENSIONS")
        If Not myDocRS.EOF Then
            While Not myDocRS.EOF
                ' Each extension row becomes one pattern, for example ".pdf" becomes "*.pdf;".
                myString = myString & "*" & myDocRS.Fields("SEXTENSIONS").Value & ";"
                myDocRS.MoveNext()
            End While
        Else
            ' Without any registered extensions the dialog would have no usable filter, so the
            ' upload stops here.
            s3GBCode.cMsgBoxOK("OK", "No file extensions have been added to the system.", "No File Extensions", True, True)
            myDocRS.Close()
            Exit Sub
        End If
        myDocRS.Close()
        'myString is the string that is passed to the dailog depening on which states the types of documents that can be uploaded 
        Dim myFilterString As String = "Files (" & myString & ")|" & myString

        myOleCommand.Connection = myDad.myOleConnection
        myDialog.Filter = myFilterString
        myDialog.Title = "Select the Document to Add"
        myDialog.InitialDirectory = s3GBCode.cnstFILEPATH

        If myDialog.ShowDialog() = DialogResult.OK Then
            'File has been chosen

            If Not myDialog.FileName = "" Then
                ' The stored name is the last path segment; for example, C:\Docs\spec.pdf gives
                ' spec.pdf.
                Dim directorynames() As String = myDialog.FileName.Split("\"c)
                sFileName = CStr(directorynames.GetValue(directorynames.GetLength(0) - 1))
                If docCategory <> "Stock Structure" Then
                    ' checkFileName returns True when the name already exists in this category for
                    ' any link. Add only accepts new names, and new revisions go through
                    ' btnUpdate.
                    If Not checkFileName(sFileName) Then

                        ' A returned 0 is raised to 1, so the first stored revision of a name is
                        ' 1.
                        sRevisionNo = s3GBCode.getNextRevisionNumber(sFileName, myDad, 0)
                        If sRevisionNo = 0 Then
                            sRevisionNo = sRevisionNo + 1
                        End If
                        ' The type is everything from the first dot onward; for example,
                        ' "report.v2.pdf" gives ".v2.pdf".
                        sType = sFileName.Substring((sFileName.IndexOf(".")), sFileName.Length - sFileName.IndexOf("."))
                        sharedRevisionString = ""
                        sharedRevision = 0
                        If docCategory = "Sales Order" Then
                            ' For Sales Order the order's CURREVISION is read. When it is non-zero
                            ' it is written to the extra iSOVer column, which popDocHistoryGrid
                            ' shows as Version.
                            sharedRevision = CInt(s3GBCode.GetID("CURREVISION", "s3ORDERS", "SYSID=" & linkID, myDad))
                            If sharedRevision <> 0 Then
                                sharedRevisionString = ",iSOVer"

                            End If

                        End If
                        ' The three "?" placeholders are, in order, rName, docType and linkID. The
                        ' AddWithValue calls below must keep that order, because OleDb binds by
                        ' position.
                        sInsertSQL = "INSERT INTO AGDOCUMENTSTORE (SYSDOCUMENTSTOREID, rNAME, docType, Revision, uploadDate, userID, docCategory, refNum, linkID " & sharedRevisionString & ") "
                        If sharedRevision <> 0 Then
                            sInsertSQL = sInsertSQL & "VALUES (" & lGetID & ", ?, ?, " & sRevisionNo & ", '" & Format(DateTime.Now, s3GBCode.cnstDTBINFORMAT & " H:mm") & "', '" & myDad.UserId & "', '" & docCategory & "', '" & s3GBCode.CheckString(txtRefNum.Text) & "', ?," & sharedRevision.ToString() & ")"
                        Else
                            sInsertSQL = sInsertSQL & "VALUES (" & lGetID & ", ?, ?, " & sRevisionNo & ", '" & Format(DateTime.Now, s3GBCode.cnstDTBINFORMAT & " H:mm") & "', '" & myDad.UserId & "', '" & docCategory & "', '" & s3GBCode.CheckString(txtRefNum.Text) & "', ?)"
                        End If
                        myOleCommand.CommandText = sInsertSQL
                        myOleCommand.Parameters.AddWithValue("@rName", sFileName)
                        myOleCommand.Parameters.AddWithValue("@docType", sType)
                        myOleCommand.Parameters.AddWithValue("@linkID", If(linkID, ""))
                        Try
                            ' The row is inserted before its bytes, because PutFileIntoDB locates
                            ' the row by SYSDOCUMENTSTOREID. The grid reload then shows the new
                            ' name.
                            myOleCommand.ExecuteNonQuery()
                            s3GBCode.PutFileIntoDB("rDocument", "agDOCUMENTSTORE", "SYSDOCUMENTSTOREID = " & lGetID, myDialog.FileName, myDad)
                            s3GBCode.cMsgBoxOK("OK", "Document " & sFileName & " upload.", "Document Uploaded", False, True)
                            popDocGrid()
                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("OK", "Error uploading document", "Upload Error", True, True)
                        End Try
                        Try
                            ' For Helpdesk a timestamped note naming the user and file is appended
                            ' to the parent's notes memo and saved against the focused job's "Job
                            ' No". Any error in this step is ignored.
                            If docCategory = "Helpdesk" Then
                                Dim tmpNote As String = "(" & Format(Now, s3GBCode.cnstDTBOUTFORMAT) & " at " & Format(Now, "HH:mm") & ")" & "-" & UCase(myDad.lbluser.Text) & " Added the Document " & sFileName
                                myMumHelpDesk.memoNotes.Text = myMumHelpDesk.memoNotes.Text & tmpNote & vbNewLine

                                Dim myDataRow As DataRow
                                myDataRow = myMumHelpDesk.gridviewJobs.GetDataRow(myMumHelpDesk.gridviewJobs.FocusedRowHandle)

                                s3GBCode.UpdateData("agHELPDESKJOBS", "sNOTES", s3GBCode.StringFix(myMumHelpDesk.memoNotes.Text), "iJOBNO=" & myDataRow("Job No").ToString(), myDad)

                            End If

                        Catch ex As Exception

                        End Try
                    Else
                        ' something is wrong
                        s3GBCode.cMsgBoxOK("OK", "There is already a document of that name, please either add a different document or use the Update button", "Duplicate Documents", True, True)
                    End If
                Else
                    ' Stock Structure path: there is no duplicate-name check, and sRevisionNo is
                    ' never assigned here, so it stays at the Integer default 0.
                    sType = sFileName.Substring((sFileName.IndexOf(".")), sFileName.Length - sFileName.IndexOf("."))
                    ' When a file is already listed, a DELETE of the link's structure rows is put
                    ' before the INSERT. Its parameter is added first so that it binds to the
                    ' first "?".
                    If grdDocsView.RowCount > 0 Then
                        sInsertSQL = "DELETE FROM AGDOCUMENTSTORE WHERE LINKID = ? AND DOCCATEGORY = 'Stock Structure';"
                        myOleCommand.Parameters.AddWithValue("@oldLinkID", If(linkID, ""))
                    Else
                        sInsertSQL = ""
                    End If

                    sInsertSQL = sInsertSQL & " INSERT INTO AGDOCUMENTSTORE (SYSDOCUMENTSTOREID, rNAME, docType, Revision, uploadDate, userID, docCategory, refNum, linkID, progName) "
                    ' The DELETE and INSERT go in one command text. The parameters bind in the
                    ' order oldLinkID, rName, docType, linkID, progName.
                    sInsertSQL = sInsertSQL & "VALUES (" & lGetID & ", ?, ?, " & sRevisionNo & ", '" & Format(DateTime.Now, s3GBCode.cnstDTBINFORMAT & " H:mm") & "', '" & myDad.UserId & "', '" & docCategory & "', '" & s3GBCode.CheckString(txtRefNum.Text) & "', ?, ?)"
                    myOleCommand.CommandText = sInsertSQL
                    myOleCommand.Parameters.AddWithValue("@rName", sFileName)
                    myOleCommand.Parameters.AddWithValue("@docType", sType)
                    myOleCommand.Parameters.AddWithValue("@linkID", If(linkID, ""))
                    myOleCommand.Parameters.AddWithValue("@progName", If(progName, ""))

                    Try
                        myOleCommand.ExecuteNonQuery()
                        s3GBCode.PutFileIntoDB("rDocument", "agDOCUMENTSTORE", "SYSDOCUMENTSTOREID = " & lGetID, myDialog.FileName, myDad)

                        s3GBCode.cMsgBoxOK("OK", "Document " & sFileName & " upload.", "Document Uploaded", False, True)
                        ' Reloads with an explicit link filter, because the Stock Structure path
                        ' of popDocGrid has no default one.
                        popDocGrid(" AND LINKID = '" & Replace(linkID, "'", "''") & "'")

                    Catch ex As Exception
                        s3GBCode.cMsgBoxOK("OK", "Error uploading document", "Upload Error", True, True)
                    End Try
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a new revision of the document selected in the main grid. A focused history row is
    ''' required before anything runs.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) And grdDocsHistView.FocusedRowHandle > -1 Then
            Dim myOleCommand As New OleDb.OleDbCommand
            Dim lGetID As Integer
            Dim sFileNames() As String
            Dim sFileName As String
            Dim sUpdateFileName As String
            Dim sRevisionNo As Integer
            Dim sType As String
            Dim sRevisionString As String
            Dim sReferenceNumber As String

            lGetID = CInt(s3GBCode.GetNewSeed(myDad))
            Dim myDocRS As New ADODB.Recordset
            myDocRS.ActiveConnection = myDad.myConnection
            Dim sString As String = ""
            myOleCommand.Connection = myDad.myOleConnection
            ' The name comes from the main grid's focused row, and the next revision number is
            ' worked out before the dialog opens.
            sUpdateFileName = getFileName(grdDocsView.FocusedRowHandle)
            sFileNames = sUpdateFileName.Split("\"c)
            sFileName = CStr(sFileNames.GetValue(sFileNames.GetLength(0) - 1))
            sRevisionNo = s3GBCode.getNextRevisionNumber(sFileName, myDad, 0)
            'This takes the existing reference number and uses it for all new revisions
            myOleCommand.CommandText = "SELECT REFNUM FROM AGDOCUMENTSTORE WHERE RNAME = ? AND DOCCATEGORY = '" & docCategory & "'"
            myOleCommand.Parameters.AddWithValue("@rName", sFileName)
            sReferenceNumber = CStr(myOleCommand.ExecuteScalar())
            If Not txtRefNum.Text = sReferenceNumber Then
                s3GBCode.cMsgBoxOK("OK", "All versions of the document will have the same reference number as the 1st version.", "Reference Number Information", False, True)
            End If
            myDocRS.Open("SELECT SEXTENSIONS FROM AGDOCEXTENSIONS ORDER BY SEXTENSIONS")
            If Not myDocRS.EOF Then
                While Not myDocRS.EOF
                    sString = sString & "*" & myDocRS.Fields("SEXTENSIONS").Value & ";"
                    myDocRS.MoveNext()
                End While
            Else
                s3GBCode.cMsgBoxOK("OK", "No file extensions have been added to the system.", "No File Extensions", True, True)
                myDocRS.Close()
                Exit Sub
            End If
            myDocRS.Close()

            Dim sFilter As String = "Files (" & sString & ")|" & sString
            myDialog.Filter = sFilter
            myDialog.Title = "Select the Document to Add"
            myDialog.InitialDirectory = s3GBCode.cnstFILEPATH

            If myDialog.ShowDialog() = DialogResult.OK Then

                If Not myDialog.FileName = "" Then
                    Dim directorynames() As String = myDialog.FileName.Split("\"c)
                    Dim sFile As String = CStr(directorynames.GetValue(directorynames.GetLength(0) - 1))
                    ' The chosen file must already be stored in this category and have exactly the
                    ' selected document's name; any other file is rejected with a message.
                    If checkFileName(sFile) And sFile = sFileName Then


                        sType = sFileName.Substring((sFileName.IndexOf(".")), sFileName.Length - sFileName.IndexOf("."))
                        Dim sInsertSQL As String
                        sInsertSQL = "INSERT INTO AGDOCUMENTSTORE (SYSDOCUMENTSTOREID, rNAME, docType, Revision, uploadDate, userID, docCategory, refNum, linkID) "
                        sInsertSQL = sInsertSQL & "VALUES (" & lGetID & ", ?, ?, " & sRevisionNo & ", '" & Format(DateTime.Now, s3GBCode.cnstDTBINFORMAT & " H:mm") & "', '" & myDad.UserId & "', '" & docCategory & "', ?, ?)"
                        myOleCommand.CommandText = sInsertSQL
                        ' The command was reused from the REFNUM query. Without clearing it, the
                        ' old @rName parameter would bind to the first "?" and shift every value.
                        myOleCommand.Parameters.Clear()
                        myOleCommand.Parameters.AddWithValue("@rName", sFileName)
                        myOleCommand.Parameters.AddWithValue("@docType", sType)
                        myOleCommand.Parameters.AddWithValue("@refNum", If(sReferenceNumber, ""))
                        myOleCommand.Parameters.AddWithValue("@linkID", If(linkID, ""))
                        Try
                            ' ExecuteScalar is used only to run the INSERT, and its result is
                            ' ignored.
                            myOleCommand.ExecuteScalar()
                            s3GBCode.PutFileIntoDB("rDocument", "agDOCUMENTSTORE", "SYSDOCUMENTSTOREID = " & lGetID, myDialog.FileName, myDad)
                            ' Only the history grid is reloaded, so the main grid's revision
                            ' column keeps its old value until popDocGrid next runs.
                            popDocHistoryGrid(grdDocsView.FocusedRowHandle)
                            s3GBCode.cMsgBoxOK("OK", "Document " & sFileName & " (Revision " & sRevisionNo & ") uploaded.", "Document Uploaded", False, True)
                        Catch ex As Exception
                            s3GBCode.cMsgBoxOK("OK", "Error uploading document", "Upload Error", True, True)
                        End Try
                    Else
                        ' something is wrong
                        s3GBCode.cMsgBoxOK("OK", "The document name selected is different from the document you wish to update.", "Document Error", True, True)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the main grid row's Document Name, or "" for a negative handle. The Stock Structure
    ''' table has no such column.
    ''' </summary>
    Public Function getFileName(ByVal rowNumber As Integer) As String
        If rowNumber >= 0 Then
            Dim dataRow As DataRow
            dataRow = grdDocsView.GetDataRow(rowNumber)
            getFileName = dataRow("Document Name").ToString
        Else
            getFileName = ""
        End If
    End Function

    ''' <summary>
    ''' Counts rows with this name in the current category across all links, and returns True when
    ''' at least one exists.
    ''' </summary>
    Public Function checkFileName(ByVal fileName As String) As Boolean
        Dim myOleCommand As New OleDb.OleDbCommand
        myOleCommand.Connection = myDad.myOleConnection
        myOleCommand.CommandText = "SELECT COUNT(RNAME) FROM AGDOCUMENTSTORE WHERE RNAME = ? AND DOCCATEGORY = '" & docCategory & "'"
        myOleCommand.Parameters.AddWithValue("@rName", If(fileName, ""))
        If myOleCommand.ExecuteScalar > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Handles two modes. Stock Structure deletes every structure row of the current link. Other
    ''' categories delete the single revision focused in the history grid. cMsgBox returns 1 for
    ''' "Yes".
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim dataRow As DataRow
        Dim myOleCommand As New OleDb.OleDbCommand
        Dim sPKCode As Integer

        myOleCommand.Connection = myDad.myOleConnection

        If docCategory = "Stock Structure" And s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) And grdDocsView.FocusedRowHandle > -1 Then
            dataRow = grdDocsView.GetDataRow(grdDocsView.FocusedRowHandle)
            If s3GBCode.cMsgBox("Yes", "No", "Please confirm that you wish to remove the file " & dataRow("File Name") & "?", "Confirm Removal", False, False) = 1 Then
                ' Stock structure removal deletes the link's stock structure rows, then reloads
                ' with the link filter given explicitly.
                myOleCommand.CommandText = "DELETE FROM AGDOCUMENTSTORE WHERE LINKID = ? AND DOCCATEGORY = 'Stock Structure'"
                myOleCommand.Parameters.AddWithValue("@linkID", If(linkID, ""))
                Try
                    myOleCommand.ExecuteNonQuery()
                    popDocGrid(" AND LINKID = '" & Replace(linkID, "'", "''") & "'")
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error removing file.", "Removal Error", True, True)
                End Try
            End If
        ElseIf s3GBCode.CanUserAccess(myDad, Me.Name, sender.name, myDad.UserId.ToString, False) And grdDocsHistView.FocusedRowHandle > -1 Then
            dataRow = grdDocsHistView.GetDataRow(grdDocsHistView.FocusedRowHandle)
            sPKCode = CInt(dataRow("DOCUMENT ID"))
            If s3GBCode.cMsgBox("Yes", "No", "Please confirm that you wish to remove revision " & dataRow("Document Revision") & " of the file " & dataRow("Document Name") & "?", "Confirm Removal", False, False) = 1 Then
                ' Deletes by primary key, so only that one revision goes. If it was the top
                ' revision, the reloaded main grid then shows the next highest; for example,
                ' removing revision 3 of 3 leaves revision 2.
                myOleCommand.CommandText = "DELETE FROM AGDOCUMENTSTORE WHERE SYSDOCUMENTSTOREID = " & sPKCode
                Try
                    myOleCommand.ExecuteNonQuery()
                    ' The history grid is reloaded first while the main grid's focused handle
                    ' still points at the same document. The main grid is reloaded after it.
                    popDocHistoryGrid(grdDocsView.FocusedRowHandle)
                    popDocGrid()
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("OK", "Error removing document.", "Removal Error", True, True)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves a copy of the revision in fileID to a location the user chooses, then opens it.
    ''' Nothing happens if the name or type lookup comes back empty, and any error while saving or
    ''' opening is ignored.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Dim fileName As String = s3GBCode.GetText("rName", "AGDOCUMENTSTORE", "SYSDOCUMENTSTOREID = " & fileID, myDad)
        Dim fileType As String = s3GBCode.GetText("docType", "AGDOCUMENTSTORE", "SYSDOCUMENTSTOREID = " & fileID, myDad)
        If fileName <> "" And fileType <> "" Then
            mySaveDialog.InitialDirectory = s3GBCode.cnstFILEPATH
            mySaveDialog.FileName = s3GBCode.cnstFILEPATH & fileName
            ' Limits the save dialog to the stored extension; for example, ".pdf" gives the
            ' pattern "*.pdf;".
            mySaveDialog.Filter = "Files (*" & fileType & ";)|*" & fileType & ";"
            mySaveDialog.Title = "Select the location to save a copy of the document"
            If mySaveDialog.ShowDialog = DialogResult.OK Then
                If mySaveDialog.FileName <> "" Then
                    Dim oMessage As String = "A copy of the document " & System.Environment.NewLine & fileName & System.Environment.NewLine & " has been saved in the following location " & System.Environment.NewLine & mySaveDialog.FileName
                    Try
                        s3GBCode.GetFileFromDB("rDOCUMENT", "AGDOCUMENTSTORE", "SYSDOCUMENTSTOREID = " & fileID, mySaveDialog.FileName, myDad)
                        s3GBCode.cMsgBoxOK("OK", oMessage, "Copy of document saved", False, True)
                        System.Diagnostics.Process.Start(mySaveDialog.FileName)
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub grdDocsHistView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdDocsHistView.CellValueChanged

    End Sub

    ''' <summary>
    ''' "colCurrentVersion" is the grid column's designer name. The tick is only editable because
    ''' popDocHistoryGrid clears ReadOnly on that column.
    ''' </summary>
    Private Sub grdDocsHistView_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdDocsHistView.CellValueChanging
        If e.Column.Name = "colCurrentVersion" Then
            Dim dataRow As DataRow
            Dim myOleCommand As New OleDb.OleDbCommand
            Dim fileName As String
            dataRow = grdDocsView.GetDataRow(grdDocsView.FocusedRowHandle)


            myOleCommand.Connection = myDad.myOleConnection
            fileName = dataRow("Document Name").ToString
            ' Both statements run as one command. First every revision of the name flagged TRUE is
            ' cleared, then the ticked revision is set TRUE, which leaves exactly one current
            ' version per name.
            Dim myString As String = "UPDATE AGDOCUMENTSTORE SET BCURRENTVER = 'FALSE' WHERE RNAME = ? AND BCURRENTVER = 'TRUE';"
            myOleCommand.Parameters.AddWithValue("@rName", fileName)
            dataRow = grdDocsHistView.GetDataRow(e.RowHandle)
            myString = myString & "UPDATE AGDOCUMENTSTORE SET BCURRENTVER = 'TRUE' WHERE SYSDOCUMENTSTOREID = " & dataRow("Document ID")

            myOleCommand.CommandText = myString
            Try
                myOleCommand.ExecuteScalar()
                ' Reloading rebinds the grid, so the changed row is focused and selected again
                ' afterwards.
                popDocHistoryGrid(grdDocsView.FocusedRowHandle)
                grdDocsHistView.FocusedRowHandle = e.RowHandle
                grdDocsHistView.SelectRow(e.RowHandle)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Points fileID at the clicked revision, so btnView saves that revision instead of the newest
    ''' one.
    ''' </summary>
    Private Sub grdDocsHistView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDocsHistView.Click
        If grdDocsHistView.RowCount > 0 Then
            Dim dataRow As DataRow
            dataRow = grdDocsHistView.GetDataRow(grdDocsHistView.FocusedRowHandle)
            fileID = CInt(dataRow("DOCUMENT ID"))
        End If
    End Sub

    ''' <summary>
    ''' Searches reference numbers in this category across all links. The clause is non-empty, so
    ''' popDocGrid adds no link filter; for example, "AB" matches "XAB1".
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAll.Click
        Me.splCDocGrids.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        popDocGrid(" AND REFNUM LIKE '%" & s3GBCode.CheckString(txtRefNum.Text) & "%' ")

    End Sub

    ''' <summary>
    ''' Same reference search, limited to the current linkID. An empty box gives LIKE '%%', which
    ''' lists the record's documents that have a non-null refNum.
    ''' </summary>
    Public Sub btnSearchCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchCust.Click
        Me.splCDocGrids.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel1
        popDocGrid(" AND REFNUM LIKE '%" & s3GBCode.CheckString(txtRefNum.Text) & "%' AND LINKID = '" & Replace(linkID, "'", "''") & "'")

    End Sub

#End Region

#End Region

#Region " Help "

    ''' <summary>
    ''' Shows help for the hovered control, using its Text as the caption. It falls back to "Help"
    ''' when the control has no Text member or the text is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)

        Dim sText As String
        Try
            sText = CType(sender.text, String)
        Catch ex As Exception
            sText = "Help"
        End Try
        If sText = "" Then sText = "Help"
        s3GBCode.ShowHelp(Me.Name, CType(sender.Name, String), myDad, sText, Nothing)

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches DoHelp to MouseHover on every control. Each
    ''' call adds handlers again, so it runs once, on Load.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim VarIndex As Integer
        Dim VarCont As Control

        For Each VarCont In ParentCont.Controls
            If VarCont.Controls.Count > 0 Then
                ItterateControls(VarCont)
            End If
            Try
                AddHandler VarCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub

#End Region

#Region " Form events "

    ''' <summary>
    ''' Wires hover help once the designer has created all controls.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub


    ''' <summary>
    ''' Keeps the splitter at one sixth of the container's width; for example, a width of 1200 gives
    ''' 200.
    ''' </summary>
    Private Sub SplitContainerControl1_Resize(sender As Object, e As System.EventArgs) Handles SplitContainerControl1.Resize
        SplitContainerControl1.SplitterPosition = CInt(Me.SplitContainerControl1.Width / 6)
    End Sub

    ''' <summary>
    ''' Resetting the position inside its own change event pins the splitter, so a user's drag snaps
    ''' back to one sixth.
    ''' </summary>
    Private Sub SplitContainerControl1_SplitterPositionChanged(sender As Object, e As System.EventArgs) Handles SplitContainerControl1.SplitterPositionChanged
        SplitContainerControl1.SplitterPosition = CInt(Me.SplitContainerControl1.Width / 6)
    End Sub

#End Region

End Class
