' Lets the user pick ranges in a grid and copy them onto many stock products at once, or remove
' them. Products are chosen by product type (with optional sub types) or by material type, plus a
' made-in/bought-in option and a product code fragment. Selecting the second tab of tcRanges fills
' three checked lists and the ranges grid the first time they are empty. The copy, remove and test
' buttons go through CopyRangesCheck, which checks the ticks, turns checked descriptions into code
' lists and passes them to CopyRangesToProds. CopyRangesToProds runs one product query and, for
' each product and each ticked range, adds or deletes rows across the costing, supplier and level
' tables.
Imports ADODB
Imports DevExpress.XtraGrid.Views.Base
Imports System.Data.OleDb

Partial Public Class frmStockRecords
    Inherits System.Windows.Forms.Form

#Region "Load"
#Region "Utilities"
    ''' <summary>
    ''' Clears the list, then fills it with every stock type description in alphabetical order. The
    ''' list holds descriptions only, so CopyRangesCheck later looks each checked description back
    ''' up to its sTYPECODE. On any error a message is shown and the list keeps whatever was added
    ''' before the failure.
    ''' </summary>
    Private Sub PopProdTypes(ByVal myLBox As DevExpress.XtraEditors.CheckedListBoxControl)
        Try
            myLBox.Items.Clear()
            Dim myString As String = ""
            Dim rsTemp As New Recordset
            myString = "SELECT sTYPEDESC FROM s3STOCKTYPES ORDER BY sTYPEDESC ASC"
            ' A keyset cursor is opened so that RecordCount reports the real row count used in the
            ' test below.
            rsTemp.Open(myString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsTemp.RecordCount > 0 Then
                rsTemp.MoveFirst()
                Do While rsTemp.EOF = False
                    myLBox.Items.Add(rsTemp.Fields("sTYPEDESC").Value)
                    rsTemp.MoveNext()
                Loop
            End If
            rsTemp.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error populating the product types list.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as PopProdTypes for material types; CopyRangesCheck maps each checked
    ''' description back to its sTYPE.
    ''' </summary>
    Private Sub PopMatTypes(ByVal myLBox As DevExpress.XtraEditors.CheckedListBoxControl)
        Try
            myLBox.Items.Clear()
            Dim myString As String = ""
            Dim rsTemp As New Recordset
            myString = "SELECT sDESCRIPTION FROM s3MATERIALTYPE ORDER BY sDESCRIPTION ASC"
            rsTemp.Open(myString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsTemp.RecordCount > 0 Then
                rsTemp.MoveFirst()
                Do While rsTemp.EOF = False
                    myLBox.Items.Add(rsTemp.Fields("sDESCRIPTION").Value)
                    rsTemp.MoveNext()
                Loop
            End If
            rsTemp.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error populating the material types list.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for stock sub types; CopyRangesCheck maps each checked description back to its
    ''' sCODE.
    ''' </summary>
    Private Sub PopSubTypes(ByVal myLBox As DevExpress.XtraEditors.CheckedListBoxControl)
        Try
            myLBox.Items.Clear()
            Dim myString As String = ""
            Dim rsTemp As New Recordset
            myString = "SELECT sDESC FROM agSTOCKSUBTYPES ORDER BY sDESC ASC"
            rsTemp.Open(myString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsTemp.RecordCount > 0 Then
                rsTemp.MoveFirst()
                Do While rsTemp.EOF = False
                    myLBox.Items.Add(rsTemp.Fields("sDESC").Value)
                    rsTemp.MoveNext()
                Loop
            End If
            rsTemp.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error populating the sub types list.", "Error", False, False)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Builds the ranges grid table with two user columns, Tick (Boolean, default False) and List
    ''' Price (Double, empty until typed), then fills it with the available ranges. Any error is
    ''' swallowed, leaving the grid on the empty table or only partly set up.
    ''' </summary>
    Private Sub PopRanges()
        Dim da As OleDb.OleDbDataAdapter
        ' The grid is bound to an empty table first, so it shows nothing while the real table is
        ' being built.
        Dim dt1 As System.Data.DataTable = New DataTable("Clear")
        gcRanges.DataSource = dt1
        Dim rgText As System.Data.DataColumn = New System.Data.DataColumn("Tick")
        rgText.DataType = GetType(System.Boolean)
        rgText.DefaultValue = False
        Dim cgText As System.Data.DataColumn = New System.Data.DataColumn("List Price")
        cgText.DataType = GetType(System.Double)
        Dim myString As String = ""
        ' Only ranges flagged rAVAILABLE='True' are offered for copying.
        myString = "SELECT s3RANGES.SYSID AS ID, s3RANGES.rRANGENAME AS Range FROM s3RANGES WHERE rAVAILABLE='True' ORDER BY rRANGENAME"
        gvRanges.Columns.Clear()
        da = New Data.OleDb.OleDbDataAdapter(myString, myDad.myOleConnection)
        Dim dt As New DataTable("Ranges")
        Try
            ' The columns are added before Fill, so Fill appends ID and Range after them and every
            ' loaded row starts unticked with no list price.
            dt.Columns.Add(rgText)
            dt.Columns.Add(cgText)
            da.Fill(dt)
            gcRanges.DataSource = dt
            gvRanges.Columns("ID").Visible = False
            gvRanges.Columns("Tick").Width = 40
            gvRanges.Columns("List Price").Width = 70
            gvRanges.Columns("Range").Width = 200
        Catch ex As Exception

        End Try
    End Sub
    Private Sub tcRanges_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcRanges.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Runs before the tab changes. Each list is filled only while it is empty, so returning to the
    ''' tab keeps the user's ticks and typed prices.
    ''' </summary>
    Private Sub tcRanges_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcRanges.Selecting
        If e.TabPageIndex = 1 Then
            If clboxProdTypes.Items.Count = 0 Then
                PopProdTypes(clboxProdTypes)
            End If
            If clboxMatTypes.Items.Count = 0 Then
                PopMatTypes(clboxMatTypes)
            End If
            If clboxSubTypes.Items.Count = 0 Then
                PopSubTypes(clboxSubTypes)
            End If
            ' If the query returns no available ranges, the grid stays empty and PopRanges runs
            ' again on every visit to the tab.
            If gvRanges.RowCount = 0 Then
                PopRanges()
            End If
        End If
    End Sub
#Region "Copy Ranges"
    ''' <summary>
    ''' Typing a list price ticks that row, so entering a price is enough to select the range for
    ''' copying. This depends on the grid column being named colListPrice.
    ''' </summary>
    Private Sub gvRanges_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvRanges.CellValueChanged
        If e.Column.Name = "colListPrice" Then
            gvRanges.SetRowCellValue(e.RowHandle, "Tick", True)
        End If
    End Sub
    ''' <summary>
    ''' Once a value in the Range column starts changing, editing is switched off for that whole
    ''' column.
    ''' </summary>
    Private Sub gvRanges_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles gvRanges.CellValueChanging
        If e.Column.Name = "colRange" Then
            e.Column.OptionsColumn.AllowEdit = False
        End If
    End Sub
    ''' <summary>
    ''' Acts on whichever option tab is showing. The filter tab goes through validation in copy
    ''' mode; the file tab calls CopyRangesByFile with False, meaning copy rather than remove.
    ''' </summary>
    Private Sub btnCopyRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyRanges.Click
        If tcRangesOpts.SelectedTab Is tpRangeByFilter Then
            CopyRangesCheck(False, False)
        End If
        If tcRangesOpts.SelectedTab Is tpRangeByFile Then
            CopyRangesByFile(False)
        End If
    End Sub

    ''' <summary>
    ''' bTestOnly only reports how many products would be affected. bDelProds removes instead of
    ''' copying. The checks run in order: a ticked range first, then a checked type for the chosen
    ''' option. Only the first failure is shown.
    ''' </summary>
    Private Sub CopyRangesCheck(ByVal bTestOnly As Boolean, ByVal bDelProds As Boolean)
        Dim bFail As Boolean = False
        Dim myFailMsg As String = ""
        Dim i As Integer = 0
        Dim iAmOK As Boolean = False
        Dim sType As String = ""
        Dim sCats As String = ""
        Dim sAvails As String = ""
        Dim sText As String = ""
        Dim sIDs As String = ""
        Dim sSubTypes As String = ""
        'Check to see types are checked
        For i = 0 To (gvRanges.RowCount - 1)
            If gvRanges.GetRowCellValue(i, "Tick") = True Then
                iAmOK = True
                Exit For
            End If
        Next
        If iAmOK = False Then
            bFail = True
            myFailMsg = "You must tick at least 1 range."
        End If
        If bFail = False Then
            If rgRangeCopyOpt.SelectedIndex = 0 Then '' Product Types
                sType = "PRODTYPE"
                If clboxProdTypes.CheckedItems.Count = 0 Then
                    bFail = True
                    myFailMsg = "You must tick at least 1 product type."
                Else
                    For i = 0 To clboxProdTypes.Items.Count - 1
                        If clboxProdTypes.Items(i).CheckState = CheckState.Checked Then
                            ' Each checked description is looked up to its code and appended with
                            ' a trailing comma. For example, two checked types with codes 3 and 7
                            ' give "3,7,", trimmed to "3,7" below. These codes go into the SQL IN
                            ' list unquoted, whereas sub type codes are wrapped in quotes.
                            sCats = sCats & s3GBCode.GetText("sTYPECODE", "s3STOCKTYPES", "sTYPEDESC='" & s3GBCode.CheckString(clboxProdTypes.Items(i).Value) & "'", myDad) & ","
                        End If
                    Next
                    ' Drops the final comma. This runs only when CheckedItems reported at least
                    ' one checked type.
                    sCats = Mid(sCats, 1, Len(sCats) - 1)
                End If
                ' Sub types are optional and apply only to product types. If none are checked,
                ' sSubTypes stays empty and CopyRangesToProds adds no sub type condition.
                For i = 0 To clboxSubTypes.Items.Count - 1
                    If clboxSubTypes.Items(i).CheckState = CheckState.Checked Then
                        sSubTypes = sSubTypes & "'" & s3GBCode.GetText("sCODE", "agSTOCKSUBTYPES", "sDESC='" & s3GBCode.CheckString(clboxSubTypes.Items(i).Value) & "'", myDad) & "',"
                    End If
                Next
                If sSubTypes <> "" Then
                    sSubTypes = Mid(sSubTypes, 1, Len(sSubTypes) - 1)
                End If
            Else ''Material types
                ' The material type option ignores any sub type ticks.
                sType = "MATTYPE"
                If clboxMatTypes.CheckedItems.Count = 0 Then
                    bFail = True
                    myFailMsg = "You must tick at least 1 material type."
                Else
                    For i = 0 To clboxMatTypes.Items.Count - 1
                        If clboxMatTypes.Items(i).CheckState = CheckState.Checked Then
                            sCats = sCats & s3GBCode.GetText("sTYPE", "s3MATERIALTYPE", "sDESCRIPTION='" & s3GBCode.CheckString(clboxMatTypes.Items(i).Value) & "'", myDad) & ","
                        End If
                    Next
                    sCats = Mid(sCats, 1, Len(sCats) - 1)
                End If

            End If

        End If
        If bFail = False Then
            ' Maps radio index 0/1/2 to MADEIN/BOUGHTIN/BOTH. Any other index leaves sAvails
            ' empty, and CopyRangesToProds then adds no made-in condition.
            If rgRangeCopyOpt1.SelectedIndex = 0 Then
                sAvails = "MADEIN"
            End If
            If rgRangeCopyOpt1.SelectedIndex = 1 Then
                sAvails = "BOUGHTIN"
            End If
            If rgRangeCopyOpt1.SelectedIndex = 2 Then
                sAvails = "BOTH"
            End If

            ' Test mode skips the confirmation prompt and only reports the product count.
            If bTestOnly = True Then
                CopyRangesToProds(sType, sCats, bTestOnly, sAvails, False, sSubTypes)
            Else
                If bDelProds = True Then
                    If s3GBCode.cMsgBox("Yes", "No", "Delete the ticked ranges from all products based on the options selected?", "Please Confirm", False, False) = 1 Then
                        CopyRangesToProds(sType, sCats, bTestOnly, sAvails, True, sSubTypes)
                        ' After a confirmed bulk change, UpdateRANGES is called with iStockSYSCODE
                        ' before the result message.
                        UpdateRANGES(iStockSYSCODE)
                        s3GBCode.cMsgBoxOK("Ok", "The ranges were removed.", "Information", False, False)
                    End If
                Else
                    If s3GBCode.cMsgBox("Yes", "No", "Copy the ticked ranges and list prices to all products based on the options selected?", "Please Confirm", False, False) = 1 Then
                        CopyRangesToProds(sType, sCats, bTestOnly, sAvails, False, sSubTypes)
                        UpdateRANGES(iStockSYSCODE)
                        s3GBCode.cMsgBoxOK("Ok", "The ranges were copied.", "Information", False, False)
                    End If
                End If
            End If

        Else
            s3GBCode.cMsgBoxOK("Ok", myFailMsg, "Information", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Builds the WHERE clause from the type codes, optional sub types, the TextEdit1 code fragment
    ''' and the made-in option. The query joins stock descriptions to sub types, to material types
    ''' through stock structure, and to stock types using outer joins, so the type filters in the
    ''' WHERE clause decide which products match. In test mode it only reports the count; otherwise
    ''' it loops over the products.
    ''' </summary>
    Private Sub CopyRangesToProds(ByVal sCopyType As String, ByVal sTypes As String, ByVal bTestOnly As Boolean, ByVal sMadeinOpt As String, ByVal bDelProds As Boolean, ByVal sSubTypes As String)
        Cursor.Current = Cursors.WaitCursor
        Dim sCriteria As String = ""
        Dim sSQLString As String = ""
        Dim rsTest As New Recordset
        Dim c As New OleDbCommand
        Dim bFail As Boolean = False
        Dim myFilter As String = ""
        Dim nTemp As Integer = 0
        Dim myList As String = ""
        Dim sRecString As String = ""
        ' define which order list type we want
        If sCopyType = "PRODTYPE" Then
            ' For example, sTypes "3,7" with sSubTypes "'A','B'" gives "(s3STOCKTYPES.sTYPECODE IN
            ' (3,7))  AND (agSTOCKSUBTYPES.sCODE IN ('A','B'))".
            sCriteria = "(s3STOCKTYPES.sTYPECODE IN (" & sTypes & ")) "
            If sSubTypes <> "" Then
                sCriteria = sCriteria & " AND (agSTOCKSUBTYPES.sCODE IN (" & sSubTypes & ")) "
            End If
        End If
        If sCopyType = "MATTYPE" Then
            sCriteria = "(s3MATERIALTYPE.sTYPE IN (" & sTypes & ")) "
        End If
        ' Matches the fragment anywhere within sOURCODE; single quotes are doubled to keep the
        ' literal intact.
        If Trim(TextEdit1.Text) <> "" Then
            myFilter = " AND (s3STOCKDESCRIPTION.sOURCODE LIKE '%" & Replace(TextEdit1.Text, "'", "''") & "%')"
        End If
        Dim sOpt As String = sMadeinOpt
        Select Case sOpt
            Case "MADEIN"
                sRecString = " AND (s3STOCKDESCRIPTION.sMADEIN='True') "
            Case "BOUGHTIN"
                sRecString = " AND (s3STOCKDESCRIPTION.sMADEIN='False') "
            Case "BOTH"
                sRecString = ""
        End Select

        sSQLString = "SELECT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3MATERIALTYPE.sTYPE AS MATTYPE, "
        sSQLString = sSQLString & "s3STOCKTYPES.sTYPECODE AS PRODTYPE, s3STOCKDESCRIPTION.sPUBLISH, s3STOCKDESCRIPTION.sMADEIN, agSTOCKSUBTYPES.sCODE "
        sSQLString = sSQLString & "FROM agSTOCKSUBTYPES RIGHT OUTER JOIN "
        sSQLString = sSQLString & "s3STOCKDESCRIPTION ON agSTOCKSUBTYPES.SYSSTOCKSUBTYPES = s3STOCKDESCRIPTION.SYSSTOCKSUBTYPES LEFT OUTER JOIN "
        sSQLString = sSQLString & "s3MATERIALTYPE RIGHT OUTER JOIN "
        sSQLString = sSQLString & "s3STOCKSTRUCTURE ON s3MATERIALTYPE.SYSID = s3STOCKSTRUCTURE.sMATERIALTYPE ON "
        sSQLString = sSQLString & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
        sSQLString = sSQLString & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "

        sSQLString = sSQLString & "WHERE " & sCriteria & myFilter & sRecString
        Try
            ' A query that fails to open sets bFail instead of throwing. Both modes then show the
            ' same "would not run correctly" message.
            rsTest.Open(sSQLString, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        Catch ex As Exception
            bFail = True
        End Try
        If bTestOnly = False Then
            If bFail = False Then
                If rsTest.RecordCount > 0 Then
                    ' The progress bar runs from 0 to count-1 and advances one step per product
                    ' row.
                    pbcRanges.Properties.Maximum = rsTest.RecordCount - 1
                    pbcRanges.Properties.Minimum = 0
                    pbcRanges.Position = pbcRanges.Properties.Minimum
                    pbcRanges.Properties.Step = 1
                    Do While rsTest.EOF = False
                        ' Every ticked grid row is applied to the current product. Copying skips a
                        ' range the product already has, so running it again adds no duplicate
                        ' costing rows. Removal calls the delete directly.
                        For i As Integer = 0 To (gvRanges.RowCount - 1)
                            If gvRanges.GetRowCellValue(i, "Tick") = True Then
                                If bDelProds = False Then
                                    If CheckRangeExists(rsTest.Fields("sSTOCKID").Value.ToString, gvRanges.GetRowCellValue(i, "ID").ToString) = False Then
                                        ' An empty price becomes "0" because the value is placed
                                        ' unquoted into the INSERT, and an empty value would leave
                                        ' a gap in the VALUES list.
                                        myList = s3GBCode.FixNull(gvRanges.GetRowCellValue(i, "List Price"))
                                        If myList = "" Then
                                            myList = "0"
                                        End If
                                        ' Lead time is always passed as "0" from this path.
                                        AddRangeInfoToProd(myList, rsTest.Fields("sSTOCKID").Value.ToString, gvRanges.GetRowCellValue(i, "ID").ToString, "0", rsTest.Fields("sMADEIN").Value, rsTest.Fields("sOURCODE").Value, rsTest.Fields("sSHORTDESC").Value)
                                    End If
                                Else
                                    DeleteRangeInfoFromProd(rsTest.Fields("sSTOCKID").Value.ToString, gvRanges.GetRowCellValue(i, "ID").ToString)

                                End If

                            End If

                        Next
                        pbcRanges.PerformStep()
                        pbcRanges.Update()
                        rsTest.MoveNext()
                    Loop
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "The options you have specified would not run correctly and would produce errors. Please check and amend.", "Information", False, False)
            End If

        Else
            If bFail = True Then
                s3GBCode.cMsgBoxOK("Ok", "The options you have specified would not run correctly and would produce errors. Please check and amend.", "Information", False, False)
            Else
                s3GBCode.cMsgBoxOK("Ok", "The options you have specified would affect " & rsTest.RecordCount.ToString & " products.", "Information", False, False)
            End If
        End If
        ' Close is wrapped in its own Try because rsTest was never opened if the query failed.
        Try
            rsTest.Close()
        Catch ex As Exception

        End Try

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Deletes nothing, and shows no message, unless CheckRangeUsed returns an empty string.
    ''' s3STOCKSUPPLIERS rows are matched by the costing row id rather than by stock and range.
    ''' s3STOCKLOCLEVEL rows are matched with sCOLOURID equal to the range id.
    ''' </summary>
    Private Sub DeleteRangeInfoFromProd(ByVal myStockID As String, ByVal myRangeID As String)
        Dim c As New OleDbCommand
        Dim myRangeCostID As Long = 0
        Dim strCost As String = ""
        Try
            ' The costing id must be read before its row is deleted below, because the
            ' s3STOCKSUPPLIERS delete depends on it.
            myRangeCostID = s3GBCode.GetID("SYSID", "s3STOCKRANGECOSTING", "sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID, myDad)
            strCost = CheckRangeUsed(myStockID, myRangeID, myRangeCostID.ToString)
            If strCost = "" Then
                c.CommandText = "DELETE FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID
                c.Connection = myDad.myOleConnection
                c.ExecuteScalar()
                c.CommandText = "DELETE FROM s3STOCKSUPPS WHERE sSTOCKID=" & myStockID & " AND sRANGEID = " & myRangeID
                c.Connection = myDad.myOleConnection
                c.ExecuteScalar()
                c.CommandText = "DELETE FROM s3STOCKSUPPLIERS WHERE sRANGECOSTID=" & myRangeCostID.ToString
                c.Connection = myDad.myOleConnection
                c.ExecuteScalar()
                c.CommandText = "DELETE FROM s3STOCKRANGELEVELS WHERE sSTOCKID=" & myStockID & " AND sRANGEID = " & myRangeID
                c.Connection = myDad.myOleConnection
                c.ExecuteScalar()
                c.CommandText = "DELETE FROM s3STOCKLOCLEVEL WHERE sSTOCKID=" & myStockID & " AND sCOLOURID = " & myRangeID
                c.Connection = myDad.myOleConnection
                c.ExecuteScalar()
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error removing range.", "Error", False, False)

        End Try
    End Sub
    ''' <summary>
    ''' ExecuteScalar returns the SYSID of the first matching costing row. Any non-zero result
    ''' counts as the range already existing on the product.
    ''' </summary>
    Private Function CheckRangeExists(ByVal myStockID As String, ByVal myRangeID As String) As Boolean
        CheckRangeExists = False
        Dim c As New OleDbCommand
        Dim sSQL As String = ""
        sSQL = "SELECT SYSID FROM s3STOCKRANGECOSTING WHERE sSTOCKID=" & myStockID & " AND sRANGEID=" & myRangeID
        c.Connection = myDad.myOleConnection
        c.CommandText = sSQL
        If c.ExecuteScalar <> 0 Then
            CheckRangeExists = True
        End If
    End Function
    ''' <summary>
    ''' Inserts the costing row under a new seed id. For made-in products it also inserts a default
    ''' supplier link to the supplier whose sCODE is cnstDefCustCode, plus a supplier cost row tied
    ''' to the costing row through sRANGECOSTID. AddRangeLevels runs last. On failure a message is
    ''' shown, but rows already inserted are not rolled back.
    ''' </summary>
    Private Sub AddRangeInfoToProd(ByVal myList As String, ByVal myStockID As String, ByVal myRangeID As String, ByVal myLead As String, ByVal bMadeIn As Boolean, ByVal myCode As String, ByVal myDesc As String)
        Dim sSQL As String = ""
        Dim c As New OleDbCommand
        Dim myID As Long = s3GBCode.GetNewSeed(myDad)
        Try
            sSQL = "INSERT INTO s3STOCKRANGECOSTING (SYSID,sLISTPRICE,sSTOCKID,sRANGEID,sLEADTIME) VALUES ("
            sSQL = sSQL & myID.ToString & ","
            sSQL = sSQL & myList & ","
            sSQL = sSQL & myStockID & ","
            sSQL = sSQL & myRangeID & ","
            sSQL = sSQL & myLead & ")"
            c.Connection = myDad.myOleConnection
            c.CommandText = sSQL
            c.ExecuteScalar()
            If bMadeIn = True Then
                Dim myStockSuppID As Long = CLng(s3GBCode.GetNewSeed(myDad).ToString)
                Dim myLEMR As Long = GetSYSIDfromTEXT("s3SUPPLIERS", "sCODE", s3GBCode.cnstDefCustCode)
                c.CommandText = "INSERT INTO s3STOCKSUPPS (SYSID,sSUPPID,sRANGEID,sSTOCKID,sDEFAULT) VALUES (" & myStockSuppID.ToString & "," & myLEMR.ToString & "," & myRangeID & "," & myStockID & ",'True')"
                c.Connection = myDad.myOleConnection
                c.ExecuteScalar()
                Dim mySSID As Long = CLng(s3GBCode.GetNewSeed(myDad).ToString)
                ' The supplier cost row starts with zero costs and lead time, today's date in
                ' MM/dd/yyyy form, and 1 for minimum order, pack size and required quantity.
                c.CommandText = "INSERT INTO s3STOCKSUPPLIERS (SYSID,sSUPPLIERID,sSUPPCODE,sSUPPDESC,sRETAILCOST,sCOMMCOST,sLEADTIME,sDATEOFCOST,sRANGECOSTID,sMINORDQTY,sPACKSIZE,sREQQTY) VALUES (" & mySSID.ToString & "," & myLEMR.ToString & ",'" & s3GBCode.CheckString(myCode) & "','" & s3GBCode.CheckString(myDesc) & "',0,0,0,'" & Format(Now, "MM/dd/yyyy") & "'," & myID.ToString & ",1,1,1)"
                c.Connection = myDad.myOleConnection
                c.ExecuteScalar()
            End If
            AddRangeLevels(CLng(myStockID), CLng(myRangeID))
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error adding range.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same tab dispatch as the copy button, but in remove mode for both the filter and
    ''' file paths.
    ''' </summary>
    Private Sub btnRemoveRanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveRanges.Click
        If tcRangesOpts.SelectedTab Is tpRangeByFilter Then
            CopyRangesCheck(False, True)
        End If
        If tcRangesOpts.SelectedTab Is tpRangeByFile Then
            CopyRangesByFile(True)
        End If
    End Sub
    ''' <summary>
    ''' Always uses the filter options, whichever option tab is showing, and only counts the
    ''' affected products.
    ''' </summary>
    Private Sub btnRangeCopyTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRangeCopyTest.Click
        CopyRangesCheck(True, False)
    End Sub
#End Region
#End Region
End Class
