' Builds the stock search filter, saves the current stock record across its child forms, and steps
' between records, along with helpers for BOM replacement and range price lifts. searchFilters
' turns the checked search fields, the search text, and the fuzzy, unpublished and product-type
' controls into a SQL WHERE clause. Saving runs from btnUpdate_Click through updateRecord, which
' hands recordID to each child form in turn and then reloads the record. The navigation handlers
' query neighbouring IDs over myDad's OLE DB connection and call getRecord. The text "PLEASE SAVE
' YOUR UPDATE" in txtRecInfo marks pending changes, and saving, navigating and closing all check
' it.
Imports System.Data.oledb
Imports System.Data.sqlclient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors

Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

#Region "Form Level Variables"
#End Region

    ''' <summary>
    ''' Returns either "" or a string starting " WHERE ". For example, with "Code Search" and "Desc
    ''' Search" checked, fuzzy on, text AB, an empty description box and chUnPub clear, the result
    ''' is " WHERE (s3STOCKDESCRIPTION.sOURCODE LIKE '%AB%' OR s3STOCKDESCRIPTION.sDESCRIPTION LIKE
    ''' '%AB%') AND s3STOCKDESCRIPTION.sPUBLISH = 'True'".
    ''' </summary>
    Public Function searchFilters() As String
        Dim myFilters As String = ""
        Dim mySearchField As String = ""
        Dim bPublished As Boolean
        Dim cSearchParam As String = ""
        ' When chUnPub is ticked, bPublished is False and no sPUBLISH condition is added, so
        ' unpublished items are included.
        If chUnPub.CheckState = CheckState.Checked Then
            bPublished = False
        Else
            bPublished = True
        End If
        txtStockSearch.Text = CheckString(txtStockSearch.Text)
        ' Single quotes are doubled so the text can sit inside a SQL string literal.
        Dim sSearchText As String = Replace(txtStockSearch.Text, "'", "''")
        For c As Integer = 0 To chLBSearchBy.CheckedItems.Count - 1
            mySearchField = chLBSearchBy.CheckedItems(c).ToString
            ' cSearchParam is not reset between passes, so an item whose text matches none of
            ' these cases keeps the column chosen on the previous pass.
            Select Case mySearchField
                Case "Code Search"
                    cSearchParam = "s3STOCKDESCRIPTION.sOURCODE"
                Case "Desc Search"
                    cSearchParam = "s3STOCKDESCRIPTION.sDESCRIPTION"
                Case "Supplier Code"
                    cSearchParam = "s3STOCKSUPPLIERS.sSUPPCODE"
                Case "Supplier Name"
                    cSearchParam = "s3SUPPLIERS.sCOMPANYNAME"
                Case "Customer Type"
                    cSearchParam = "S3CUSTOMERTYPES.DESCRIPTION"
            End Select
            If cSearchParam <> "s3STOCKDESCRIPTION.sMADEIN" Then
                ' The first checked item starts the expression, and every later item is joined
                ' with OR, so a row matching any chosen field qualifies. With fuzzy on the match
                ' is a contains test; otherwise it is an exact equality.
                If c = 0 Then
                    If chFuzzy.CheckState = CheckState.Checked = True Then
                        myFilters = myFilters + cSearchParam + " LIKE '%" + sSearchText + "%'"
                    Else
                        myFilters = myFilters + cSearchParam + " = '" + sSearchText + "'"
                    End If

                    If chLBSearchBy.CheckedItems.Count = 1 And cSearchParam <> "s3STOCKDESCRIPTION.sOURCODE" Then
                    End If
                Else
                    If chFuzzy.CheckState = CheckState.Checked = True Then
                        myFilters = myFilters + " OR " + cSearchParam + " LIKE '%" + sSearchText + "%'"
                    Else
                        myFilters = myFilters + " OR " + cSearchParam + " = '" + sSearchText + "'"
                    End If

                End If
            End If

            ' The description condition is appended straight after the code term. Because SQL
            ' binds AND tighter than OR, it narrows only the code match and not the other OR
            ' terms.
            If cSearchParam = "s3STOCKDESCRIPTION.sOURCODE" And txtDescSearch.Text <> "" Then
                myFilters += " AND s3STOCKDESCRIPTION.sDESCRIPTION LIKE '%" + Replace(txtDescSearch.Text, "'", "''") + "%'"
            End If
        Next

        ' The OR group is wrapped in parentheses only when the publish condition follows, so that
        ' AND applies to the whole group.
        If chLBSearchBy.CheckedItems.Count > 0 Then
            If bPublished = True Then
                myFilters = " WHERE (" + myFilters + ") AND s3STOCKDESCRIPTION.sPUBLISH = '" + CStr(bPublished) + "'"
            Else : myFilters = " WHERE " + myFilters
            End If
        End If

        ' The product type's description is resolved to its SYSID. It is added with WHERE or AND
        ' depending on whether an earlier clause exists, so it works even when no search field is
        ' checked.
        If cboxProdTypeSearch.Text <> "" Then
            myFilters = myFilters + If(myFilters = "", " WHERE ", " AND ") + " SSTOCKTYPE = " + CStr(GetID("SYSID", "S3STOCKTYPES", "STYPEDESC = '" + Replace(cboxProdTypeSearch.Text, "'", "''") + "'", myDad))
        End If

        Return myFilters

    End Function
    ''' <summary>
    ''' The save runs only when CanUserAccessNew allows this button for the current user. If
    ''' bCodeChanged is set, the user must also confirm the stock code change. bLoading is raised
    ''' and the wait cursor shown for the whole of updateRecord, then both are restored.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If CanUserAccessNew(myDad, Me.Name, sender.Name, myDad.UserId.ToString, False, False) = True Then
            If bCodeChanged Then
                If cMsgBox("Confirm", "Cancel", "Please confirm that you wish to change the stock code for this item?", "Confirmation Needed", False, False) = MsgBoxResult.Ok Then
                    Cursor.Current = Cursors.WaitCursor   'change your cursor
                    bLoading = True
                    updateRecord()
                    Cursor.Current = Cursors.Arrow
                    bLoading = False
                Else
                    Exit Sub
                End If
            Else
                Cursor.Current = Cursors.WaitCursor   'change your cursor
                bLoading = True
                updateRecord()
                Cursor.Current = Cursors.Arrow
                bLoading = False
            End If
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Counts rows that already carry sCode. For "update", the current record (recordID) is
    ''' excluded, so a record keeping its own code is not a clash. Editing record 42 with its code
    ''' unchanged excludes row 42, so the count is 0 and the result is False. A Nothing code is sent
    ''' as "".
    ''' </summary>
    Public Function checkStockCodeExists(ByRef sCode As String, ByVal operation As String) As Boolean
        checkStockCodeExists = False
        Dim myCount As Integer = 0
        Dim mySQL As String = ""
        Dim oCmd1 As New OleDbCommand
        oCmd1.Connection = myDad.myOleConnection
        ' OLE DB binds the ? placeholder by position, so the parameter name added below is not
        ' matched against the SQL.
        mySQL = "SELECT COUNT(SOURCODE) FROM S3STOCKDESCRIPTION WHERE SOURCODE = ?"
        oCmd1.Parameters.AddWithValue("@SOURCODE", If(sCode, ""))
        If operation = "update" Then
            mySQL = mySQL + " AND sSTOCKID <> " + CStr(recordID)
        End If
        oCmd1.CommandText = mySQL
        myCount = oCmd1.ExecuteScalar
        If myCount > 0 Then
            checkStockCodeExists = True
        End If
    End Function
    ''' <summary>
    ''' The main record is saved first, then frmDetails is flagged, then each child form saves
    ''' against recordID. getRecord then reloads everything from the database before updatePrompt
    ''' runs. frmRouting.saveChanges is the only save called without the record ID.
    ''' </summary>
    Public Sub updateRecord()
        '*************************************
        'Update the record
        saveChanges(recordID)
        'this tells frmstockdetails that somethign has been updated (by the user)
        frmDetails.bUpdateMade = True
        '*************************************
        frmRouting.saveChanges()
        frmDetails.saveChanges(recordID)
        frmColours.saveChanges(recordID)
        frmRanges.saveChanges(recordID)
        frmLevels.saveChanges(recordID)
        frmStructure.saveChange(recordID)
        frmBOM.saveChanges(recordID)
        getRecord(recordID)
        updatePrompt(False, "main")
        '*************************************
    End Sub
    ''' <summary>
    ''' Removes this screen's entry through DelUserScreen, keyed by Me.Tag. Any exception is
    ''' swallowed so disposal completes.
    ''' </summary>
    Private Sub frmStockRecordsNew_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' If the user chooses Update, the save is attempted. If the pending text is still showing
    ''' afterwards, closing is cancelled, for example when the access check fails or the code-change
    ''' confirmation is refused. Choosing Exit lets the form close without saving.
    ''' </summary>
    Private Sub frmStockRecordsNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
            If cMsgBox("Update", "Exit", "Do you wish to save your changes before exiting?", "Update Made", False, False) = MsgBoxResult.Ok Then
                btnUpdate.PerformClick()
                If txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finds the smallest SSTOCKID above the current one, then counts rows beyond it to decide
    ''' whether Next stays enabled. With IDs 5, 8 and 12 and the current record at 8, nextID is 12
    ''' and the count beyond 12 is 0, so Next is disabled.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim cmd As New OleDb.OleDbCommand
        Dim mysql As String
        Dim nextID As Integer = 0

        btnPrev.Enabled = True
        prevID = recordID
        cmd.Connection = myDad.myOleConnection
        mysql = "SELECT TOP(1) SSTOCKID FROM S3STOCKDESCRIPTION WHERE SSTOCKID > " + CStr(recordID) + " ORDER BY SSTOCKID"
        cmd.CommandText = mysql
        nextID = FixNullInt(cmd.ExecuteScalar)
        If nextID > 0 Then
            cmd.CommandText = "SELECT COUNT(SYSID) FROM S3STOCKDESCRIPTION WHERE SSTOCKID > " + CStr(nextID)
            Dim rec As Long = FixNullInt(cmd.ExecuteScalar)
            If rec > 0 Then
                btnNext.Enabled = True
            Else : btnNext.Enabled = False
            End If
        Else
            btnNext.Enabled = False
        End If

        ' With pending changes, the user may save first, and the move still happens. If there is
        ' no higher ID, it wraps to the lowest SSTOCKID. Without pending changes, the form stays
        ' on the last record.
        If txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
            Dim myAnswer As Boolean = savePrompt("record")
            If myAnswer = True Then
                btnUpdate.PerformClick()
            End If
            If nextID > 0 Then
                currStockIndex += 1
                ' Each move appends the loaded ID to arRecords. ReDim Preserve grows the array to
                ' currStockIndex + 1 slots and keeps the earlier entries.
                ReDim Preserve arRecords(currStockIndex)
                Me.arRecords(currStockIndex) = nextID
                getRecord(nextID)
            Else 'we are on the last record.
                mysql = "SELECT TOP(1) SSTOCKID FROM S3STOCKDESCRIPTION ORDER BY SSTOCKID"
                cmd.CommandText = mysql
                nextID = FixNullInt(cmd.ExecuteScalar)
                currStockIndex += 1
                ReDim Preserve arRecords(currStockIndex)
                Me.arRecords(currStockIndex) = nextID
                getRecord(nextID)
            End If
            updatePrompt(False, "main")
        Else
            If nextID > 0 Then
                currStockIndex += 1
                ReDim Preserve arRecords(currStockIndex)
                Me.arRecords(currStockIndex) = nextID
                getRecord(nextID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swaps between the current record and prevCode. On record 12 with prevCode 8, a click loads 8
    ''' and sets prevCode to 12, so a second click returns to 12.
    ''' </summary>
    Private Sub btnPrevCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevCode.Click
        btnNext.Enabled = True
        If txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
            Dim myAnswer As Boolean = savePrompt("record")
            If myAnswer = True Then
                btnUpdate.PerformClick()
            End If
        End If
        Dim mySwap As Integer = recordID
        getRecord(prevCode)
        prevCode = mySwap
    End Sub
    ''' <summary>
    ''' Offers to save pending changes, then loads the record below recordID in s3STOCKMASTER. It
    ''' then looks one step further down to decide whether Prev stays enabled. If nothing lies
    ''' below, no record loads and the button state is left as it was.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        btnNext.Enabled = True
        If txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
            Dim myAnswer As Boolean = savePrompt("record")
            If myAnswer = True Then
                btnUpdate.PerformClick()
            End If
        End If
        Dim cmd As New OleDb.OleDbCommand
        Dim mysql As String
        Dim prevID As Integer
        cmd.Connection = myDad.myOleConnection
        mysql = "SELECT TOP 1 * FROM s3STOCKMASTER where SYSID<" + CStr(recordID) + " ORDER BY SYSID desc"
        cmd.CommandText = mysql
        prevID = FixNullInt((cmd.ExecuteScalar))
        If prevID > 0 Then
            getRecord(prevID)
            mysql = "SELECT TOP 1 * FROM s3STOCKMASTER where SYSID<" + CStr(prevID) + " ORDER BY SYSID desc"
            cmd.CommandText = mysql
            If FixNullInt((cmd.ExecuteScalar)) > 0 Then
                btnPrev.Enabled = True
            Else : btnPrev.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter always runs the search. When changes are pending, the user is first offered a save.
    ''' </summary>
    Private Sub txtStockSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStockSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtRecInfo.Text = "PLEASE SAVE YOUR UPDATE" Then
                If savePrompt("record") Then
                    btnUpdate.PerformClick()
                End If
                btnRecordSearch.PerformClick()
            Else
                btnRecordSearch.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the search combo and the BOM stock type checklist with the same descriptions in
    ''' alphabetical order. Both lists are cleared first, so repeated calls do not duplicate
    ''' entries.
    ''' </summary>
    Private Sub PopSearchProdTypes()
        Dim mysql As String = ""
        Dim rs As New ADODB.Recordset
        mysql = "SELECT * FROM s3STOCKTYPES ORDER BY sTYPEDESC"
        rs.Open(mysql, myDad.myConnection, 1, -1)
        cboxProdTypeSearch.Properties.Items.Clear()
        repBOMStockType.Items.Clear()
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            While rs.EOF = False
                Me.cboxProdTypeSearch.Properties.Items.Add(rs.Fields("sTYPEDESC").Value)
                Me.repBOMStockType.Items.Add(rs.Fields("sTYPEDESC").Value)
                rs.MoveNext()
            End While
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Stamps the current user on the S3STOCKMASTER row for recordID, with a month-first date-time
    ''' in SDATEMOD and the time alone in sTIMEMOD. If the statement throws, the error is swallowed
    ''' and updatePrompt is skipped.
    ''' </summary>
    Public Sub updateMade()
        Dim mysql As String = ""
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = myDad.myOleConnection
        'Add the last modified details for the stock record
        mysql = " UPDATE S3STOCKMASTER SET SUSERMOD = " + CStr(myDad.UserId) + ", SDATEMOD = '" _
        + Format(Now, "MM/dd/yyyy HH:mm:ss") + "', sTIMEMOD = '" + Format(Now, "HH:mm:ss") + "'"
        mysql = mysql + " WHERE SYSID = " + CStr(recordID) + ";"
        cmd.CommandText = mysql
        Try
            cmd.ExecuteScalar()
            updatePrompt(False, "")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the SYSIDs of the ticked stock types as a comma list. Two ticked types with IDs 3
    ''' and 7 build "3,7,", and the trailing comma is trimmed to "3,7". With nothing ticked, the
    ''' user is told, rbLevItemTypeSearch is cleared, and "" is returned.
    ''' </summary>
    Public Function getProdTypes() As String
        Dim prodTypeIDs As String = ""
        Dim myRowType As Integer = 0
        For myRowType = 0 To repBOMStockType.Items.Count - 1
            If repBOMStockType.Items(myRowType).CheckState = CheckState.Checked Then
                prodTypeIDs = prodTypeIDs + CStr(GetID("SYSID", "S3STOCKTYPES", "STYPEDESC = '" & Replace(Convert.ToString(repBOMStockType.Items(myRowType).Value), "'", "''") & "'", myDad)) + ","
            End If
        Next
        If prodTypeIDs.EndsWith(",") Then
            prodTypeIDs = prodTypeIDs.Substring(0, prodTypeIDs.Length - 1)
        End If
        If prodTypeIDs = "" Then
            cMsgBoxOK("OK", "No product type has been selected.", "No Product Type", True, True)
            rbLevItemTypeSearch.EditValue = ""
            Return ""
        End If
        Return prodTypeIDs
    End Function

    ''' <summary>
    ''' Collection indexes start at 1. Each stock code is mapped to its SSTOCKID and joined with
    ''' commas. When the first item is "All", no ID is collected on any pass, so the empty-result
    ''' message runs and "" is returned.
    ''' </summary>
    Public Function getOverWriteID(ByVal myIDs As Collection) As String
        Dim overWriteIDs As String = ""
        For i As Integer = 1 To myIDs.Count
            If myIDs(1) = "All" Then
            Else
                overWriteIDs = overWriteIDs + CStr(GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(Convert.ToString(myIDs(i)), "'", "''") & "'", myDad)) + ","
            End If
        Next
        If overWriteIDs.EndsWith(",") Then
            overWriteIDs = overWriteIDs.Substring(0, overWriteIDs.Length - 1)
        End If
        If overWriteIDs = "" Then
            cMsgBoxOK("OK", "Stock Collection Error.", "Error", True, True)
            Return ""
        End If
        Return overWriteIDs
    End Function
    ''' <summary>
    ''' Swaps currBOMID for repBOMID in stockID's bill of materials, but only when inBOM finds that
    ''' link. Returns the parent's stock code, read before the update, so a caller can list the
    ''' changed items. Returns "" when the link is absent or the update fails.
    ''' </summary>
    Public Function upDateBOM(ByVal stockID As Integer, ByVal currBOMID As Integer, ByVal repBOMID As Integer) As String

        Dim stockCode As String = ""

        Dim myCmd As New OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        If inBOM(stockID, currBOMID) = True Then
            myCmd.CommandText = "UPDATE S3BILLOFMATERIALS SET BCHILD = " + CStr(repBOMID) + " WHERE BSTOCKID = " + CStr(stockID) + " AND BCHILD = " + CStr(currBOMID)
            stockCode = GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " + CStr(stockID), myDad)
            Try
                myCmd.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("OK", "Error replacing BOM item.", "Error", True, True)
                stockCode = ""
            End Try
        End If
        Return stockCode

    End Function
    ''' <summary>
    ''' True when at least one S3BILLOFMATERIALS row links the parent to the component.
    ''' </summary>
    Public Function inBOM(ByVal stockID As Integer, ByVal BOMComp As Integer) As Boolean
        Dim bomCount As Integer = 0
        Dim myCmd As New OleDbCommand
        myCmd.Connection = myDad.myOleConnection
        myCmd.CommandText = "SELECT COUNT(SYSID) FROM S3BILLOFMATERIALS WHERE BSTOCKID = " + CStr(stockID) + " AND BCHILD = " + CStr(BOMComp)
        bomCount = FixNullInt(myCmd.ExecuteScalar)
        If bomCount > 0 Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Clamps a negative change to 0 and rewrites the button caption. For example, 5 in "Perc" mode
    ''' gives "Change List By 5%", and other modes show cnstCurrSymbol before the amount.
    ''' </summary>
    Private Sub RepositoryItemSpinEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemSpinEdit2.EditValueChanged
        If brRangesPriceChange2.EditValue < 0 Then
            brRangesPriceChange2.EditValue = 0
        End If
        If brRRdGrp.EditValue = "Perc" Then
            brBtnListByPerc.Caption = "Change List By " & brRangesPriceChange2.EditValue & "%"
        Else : brBtnListByPerc.Caption = "Change List By " + cnstCurrSymbol & brRangesPriceChange2.EditValue
        End If
    End Sub

    ''' <summary>
    ''' Same clamp and caption logic as the EditValueChanged handler.
    ''' </summary>
    Private Sub RepositoryItemSpinEdit2_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles RepositoryItemSpinEdit2.EditValueChanging
        If brRangesPriceChange2.EditValue < 0 Then
            brRangesPriceChange2.EditValue = 0
        End If
        If brRRdGrp.EditValue = "Perc" Then
            brBtnListByPerc.Caption = "Change List By " & brRangesPriceChange2.EditValue & "%"
        Else : brBtnListByPerc.Caption = "Change List By " + cnstCurrSymbol & brRangesPriceChange2.EditValue
        End If
    End Sub
    ''' <summary>
    ''' For each ticked range, gets the range ID by name, loads this stock's costing rows for that
    ''' range, and adjusts myField on each row. In percentage mode the lift is the field value / 100
    ''' × the change: 83.5 at 10% gives 8.35, or 8 when chRouteRoundPrice is set. In other modes the
    ''' lift is the change itself. The lift is written with InvariantCulture so the SQL always gets
    ''' a dot decimal separator.
    ''' </summary>
    Private Sub LiftCost(ByVal myField As String, ByVal addSub As String)
        Dim myRowR As Int16
        Cursor.Current = Cursors.WaitCursor   'change your cursor
        pbCopy.Visible = True
        Dim myRow As DataRow
        Dim myLiftPerc As Double
        Dim myRangeID As Integer
        Dim myRangeName As String = ""
        myRangeID = 0
        ' The grid is filtered to ticked ranges so the loop below walks only those rows. The
        ' filter is cleared at the end.
        grdViewRangesPopup.ActiveFilterString = "Check = True"

        For myRowR = 0 To grdViewRangesPopup.RowCount - 1
            myRow = grdViewRangesPopup.GetDataRow(myRowR)
            myRangeName = Convert.ToString(myRow("Range"))
            myRangeID = 0

            myRangeID = GetID("SYSID", "S3RANGES", "RRANGENAME = '" & Replace(myRangeName, "'", "''") & "'", myDad)
            Dim cmd As New OleDbCommand
            Dim rs As New ADODB.Recordset
            Dim myCmd As New OleDbCommand
            Dim mySQL As String = "SELECT * FROM s3STOCKRANGECOSTING WHERE sRANGEID=" + myRangeID.ToString + " and sSTOCKID=" + recordID.ToString
            rs.Open(mySQL, myDad.myConnection, 1, -1)

            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                ' The progress bar is reset for each range and counts that range's costing rows.
                pbCopy.Properties.Minimum = 0
                pbCopy.Properties.Maximum = rs.RecordCount
                pbCopy.Position = 0
                Do While rs.EOF = False
                    If brRRdGrp.EditValue = "Perc" Then
                        myLiftPerc = (rs.Fields(myField).Value / 100) * brRangesPriceChange2.EditValue
                        If chRouteRoundPrice.EditValue = True Then
                            myLiftPerc = Math.Round(myLiftPerc, 0)
                        Else
                            myLiftPerc = Math.Round(myLiftPerc, 2)
                        End If
                    Else
                        myLiftPerc = CDbl(brRangesPriceChange2.EditValue)
                    End If

                    ' addSub is spliced in as the SQL operator, so "+" with a change of 25 gives
                    ' "field=field+(25)" on that one costing row.
                    mySQL = "UPDATE s3STOCKRANGECOSTING SET " + myField + "=" + myField + addSub + "(" + myLiftPerc.ToString(System.Globalization.CultureInfo.InvariantCulture) + ") WHERE  SYSID=" + CType(rs.Fields("SYSID").Value, Object).ToString

                    myCmd.Connection = myDad.myOleConnection
                    myCmd.CommandText = mySQL
                    ' A failed row update shows a message naming the range, and the loop moves on
                    ' to the next row.
                    Try
                        myCmd.ExecuteScalar()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "Error changing the price for '" + myRangeName + "'", "Error", False, False)
                    End Try
                    pbCopy.Position += 1
                    rs.MoveNext()
                Loop
            End If
            rs.Close()

        Next
        ' The progress bar is hidden and the grid filter cleared, so the popup shows every range
        ' again.
        pbCopy.Position = 0
        pbCopy.Visible = False
        grdViewRangesPopup.ActiveFilterString = ""

        Cursor.Current = Cursors.Default   'change your cursor
    End Sub

End Class
