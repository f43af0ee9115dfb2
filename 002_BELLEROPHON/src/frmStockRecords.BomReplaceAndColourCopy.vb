' Bulk maintenance tools for stock records: one replaces child items in bills of materials for
' each product listed in an imported grid, and the other adds or removes colour records across
' many products at once. ReplaceBomItems walks gvBOMProdFile and, for each product it finds,
' applies every old-to-new item pair from gvBOMBomFile as an UPDATE on s3BILLOFMATERIALS, writing
' the outcome into both grids' Status cells. Colour work starts from the ticked rows of gvColours,
' which PopColours fills the first time the colour page is opened. The button handlers route to
' CopyColoursCheck (filter by product or material type) or CopyColoursByFile (by loaded CSV)
' depending on the selected tab. CopyColoursCheck turns the ticked options into code lists, and
' CopyColoursToProds queries the matching products and calls AddColourInfoToProd or
' DeleteColourInfoFromProd for each product and ticked colour.
#Region " Options, Imports "

Option Explicit On
Option Strict OFF

Imports System
Imports System.IO
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Math
Imports System.Windows.Forms

Imports ADODB
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports System.ComponentModel.Design

#End Region

Partial Public Class frmStockRecords

    Inherits System.Windows.Forms.Form

#Region " Replace BOM Items "


    ''' <summary>
    ''' Looks up each product code in gvBOMProdFile as an sSTOCKID, then applies every BOM pair in
    ''' gvBOMBomFile to that product, so the work is product rows times BOM rows, each pair costing
    ''' up to three lookups and one UPDATE.
    ''' </summary>
    Private Sub ReplaceBomItems()

        Cursor.Current = Cursors.WaitCursor

        Dim iRow, iRow1 As Integer
        Dim sSQL As String
        Dim sCode1, sCode2, sCode3 As String
        Dim lBom, lNewBom As Long
        Dim lProd As Long
        Dim iUpd As Int16
        Dim myOleCommand As OleDbCommand

        sSQL = ""
        sCode1 = ""
        sCode2 = ""
        sCode3 = ""
        lBom = 0
        lNewBom = 0
        lProd = 0
        iUpd = 0
        ' A single command object on the shared OLE DB connection is reused for every lookup and
        ' update below, with only CommandText changing between calls.
        myOleCommand = New OleDbCommand
        myOleCommand.Connection = myDad.myOleConnection

        With pbcBomRep
            ' Maximum is RowCount minus one and each product row takes one step, so with 5 rows
            ' the bar runs from 0 to 4.
            .Properties.Maximum = gvBOMProdFile.RowCount - 1
            .Properties.Minimum = 0
            .Position = .Properties.Minimum
            .Properties.Step = 1
            .Properties.ShowTitle = True
        End With

        For iRow = 0 To gvBOMProdFile.RowCount - 1

            pbcBomRep.PerformStep()
            pbcBomRep.Update()


            lProd = 0
            sCode1 = ""
            ' The grid code is passed through s3GBCode.CheckString before it is concatenated into
            ' the lookup on sOURCODE.
            sCode1 = gvBOMProdFile.GetRowCellValue(iRow, "Code")
            sCode1 = s3GBCode.CheckString(sCode1)
            sSQL = "SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & sCode1 & "'"
            myOleCommand.CommandText = sSQL
            ' Any failure in the lookup is swallowed and lProd stays 0, which the test below
            ' reports as "Code Not Found."
            Try
                lProd = s3GBCode.FixNullInt(myOleCommand.ExecuteScalar())
            Catch ex As Exception

            End Try

            If lProd <> 0 Then

                For iRow1 = 0 To gvBOMBomFile.RowCount - 1

                    ' These are reset for every BOM row so that an ID or a "Not Found" label from
                    ' the previous pair cannot leak into this one.
                    sCode1 = ""
                    sCode2 = ""
                    sCode3 = ""
                    lBom = 0
                    lNewBom = 0

                    sCode1 = gvBOMBomFile.GetRowCellValue(iRow1, "BOM Item")
                    sCode1 = s3GBCode.CheckString(sCode1)

                    sSQL = "SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & sCode1 & "'"
                    myOleCommand.CommandText = sSQL
                    Try
                        lBom = s3GBCode.FixNullInt(myOleCommand.ExecuteScalar())
                    Catch ex As Exception

                    End Try

                    If lBom <> 0 Then

                        ' The replacement is only resolved once the original item exists, so a
                        ' missing original is reported ahead of a missing replacement.
                        sCode2 = gvBOMBomFile.GetRowCellValue(iRow1, "Rep BOM Item")
                        sCode2 = s3GBCode.CheckString(sCode2)

                        sSQL = "SELECT sSTOCKID FROM s3STOCKDESCRIPTION WHERE sOURCODE='" & sCode2 & "'"
                        myOleCommand.CommandText = sSQL
                        Try
                            lNewBom = s3GBCode.FixNullInt(myOleCommand.ExecuteScalar())
                        Catch ex As Exception

                        End Try

                        If lNewBom <> 0 Then

                            ' Only lines under this parent whose child is exactly the old item
                            ' change: with product 100, old item 200 and new item 300, this runs
                            ' SET bCHILD=300 WHERE bSTOCKID=100 AND bCHILD=200.
                            sSQL = "UPDATE s3BILLOFMATERIALS SET bCHILD=" & lNewBom.ToString & " WHERE bSTOCKID=" & lProd.ToString & " AND bCHILD=" & lBom.ToString
                            myOleCommand.CommandText = sSQL
                            Try
                                iUpd = myOleCommand.ExecuteNonQuery()
                            Catch ex As Exception
                                ' A failed UPDATE shows as "-1 BOM item(s) changed." in the
                                ' product row, to set it apart from a valid pair that matched no
                                ' lines (0).
                                iUpd = -1
                            End Try
                            ' The product row's Status is overwritten by each pair that resolves,
                            ' so once the loop ends it shows the count from the last such pair
                            ' only.
                            gvBOMProdFile.SetRowCellValue(iRow, "Status", iUpd.ToString & " BOM item(s) changed.")
                            gvBOMBomFile.SetRowCellValue(iRow1, "Status", "Codes Ok.")
                        Else
                            ' sCode3 holds the name of the column whose code failed to resolve,
                            ' giving "Rep BOM Item Not Found." or "BOM Item Not Found." below.
                            sCode3 = "Rep BOM Item"
                        End If
                    Else
                        sCode3 = "BOM Item"
                    End If
                    If sCode3 <> "" Then
                        gvBOMBomFile.SetRowCellValue(iRow1, "Status", sCode3 & " Not Found.")
                    End If


                Next

            Else

                ' When the product is not found its BOM pairs are skipped entirely and their
                ' Status cells are left untouched for this product.
                gvBOMProdFile.SetRowCellValue(iRow, "Status", "Code Not Found.")

            End If

            Try
                ' Moving the focus scrolls the grid to the row just processed; errors from setting
                ' the handle are ignored.
                gvBOMProdFile.FocusedRowHandle = iRow
            Catch ex As Exception

            End Try

        Next

        Cursor.Current = Cursors.Default


    End Sub

#End Region

#Region " Grid to Clipboard "

    ''' <summary>
    ''' Selects every row, copies the view to the clipboard, then turns multi-select off again; an
    ''' empty view returns at once without any message.
    ''' </summary>
    Private Sub CopyGridToClipboard(ByVal myGridView As DevExpress.XtraGrid.Views.Grid.GridView)

        If myGridView.RowCount = 0 Then Return

        Cursor.Current = Cursors.WaitCursor

        Try
            ' Multi-select has to be on for SelectAll to select more than the focused row, so that
            ' CopyToClipboard takes the whole grid.
            myGridView.OptionsSelection.MultiSelect = True
            myGridView.SelectAll()
            myGridView.CopyToClipboard()
            myGridView.OptionsSelection.MultiSelect = False
            s3GBCode.cMsgBoxOK("Ok", "Details copied to clipboard.", "Information", False, False)
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error copying the information to the clipboard.", "Error", False, False)
        End Try

        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region " Replace BOM Items - Imports "

    Private Sub btnCopyBomProds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyBomProds.Click

        CopyGridToClipboard(gvBOMProdFile)

    End Sub

    Private Sub btnCopyBomItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyBomItems.Click

        CopyGridToClipboard(gvBOMBomFile)

    End Sub


#End Region

#Region " Copy Colours to Products "

    ''' <summary>
    ''' Index 0 filters by product type and allows subtypes; any other index switches to the
    ''' material type panel and disables subtypes, which matches how CopyColoursCheck reads the same
    ''' option.
    ''' </summary>
    Private Sub rgColCopyOpt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgColCopyOpt.SelectedIndexChanged

        If rgColCopyOpt.SelectedIndex = 0 Then
            clboxColSubTypes.Enabled = True
            pColProdTypes.Visible = True
            pColMatTypes.Visible = False
        Else
            clboxColSubTypes.Enabled = False
            pColProdTypes.Visible = False
            pColMatTypes.Visible = True
        End If

    End Sub


    Private Sub rgColCopyOpt1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgColCopyOpt1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The tab decides the source of products: xtpColFilter1 uses the ticked type filters,
    ''' xtpColFilter2 uses the loaded file. On any other tab nothing runs.
    ''' </summary>
    Private Sub btnCopyColours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyColours.Click

        If xtcCols.SelectedTab Is xtpColFilter1 Then
            CopyColoursCheck(False, False)
        End If

        If xtcCols.SelectedTab Is xtpColFilter2 Then
            CopyColoursByFile(False)
        End If

    End Sub
    ''' <summary>
    ''' Same routing as the copy button, but with the delete flag set so that ticked colours are
    ''' removed instead of added.
    ''' </summary>
    Private Sub btnRemoveColours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveColours.Click

        If xtcCols.SelectedTab Is xtpColFilter1 Then
            CopyColoursCheck(False, True)
        End If

        If xtcCols.SelectedTab Is xtpColFilter2 Then
            CopyColoursByFile(True)
        End If

    End Sub

    ''' <summary>
    ''' The test always runs the type-filter path with bTestOnly set, whatever tab is showing, and
    ''' only reports how many products would be affected.
    ''' </summary>
    Private Sub btnColCopyTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColCopyTest.Click
        CopyColoursCheck(True, False)
    End Sub


    Private Sub btnOpenColFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenColFile.Click

        ' Only .csv files are offered; the chosen file is loaded into gvColourFile, and any load
        ' failure is reported as one generic message.
        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.InitialDirectory = "c:\"
        fd.Filter = "*.csv|*.CSV"

        If fd.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Try
            PopDataGrid1(fd.FileName, gvColourFile, gcColourFile)
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Could not load the file.", "Error", False, False)
        End Try


    End Sub

    Private Sub btnCopyColResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyColResults.Click

        CopyGridToClipboard(gvColourFile)

    End Sub


    ''' <summary>
    ''' Checks that at least one colour and one type are ticked, turns the ticked types into code
    ''' lists, then either reports a test count or asks for confirmation before copying or deleting.
    ''' </summary>
    Private Sub CopyColoursCheck(ByVal bTestOnly As Boolean, ByVal bDelProds As Boolean)

        Dim bColour As Boolean
        Dim bErr As Boolean = False
        Dim iLoop, iLoop1 As Int32
        Dim sErrMsg As String = "", sCopyType As String = ""
        Dim sTypes As String = "", sMadeinOpt As String = "", sSubTypes As String = ""

        bColour = False
        sCopyType = ""

        ' Stops at the first ticked colour, because only the presence of one is needed here; the
        ' full set of ticked colours is read again in CopyColoursToProds.
        For iLoop = 0 To gvColours.RowCount - 1
            If gvColours.GetRowCellValue(iLoop, "Tick") = True Then
                bColour = True
                Exit For
            End If
        Next

        If Not bColour Then
            bErr = True
            sErrMsg = "You must tick at least 1 colour."
        End If

        If Not bErr Then

            ' Index 0 of rgColCopyOpt selects product types and any other index selects material
            ' types, the same split used in rgColCopyOpt_SelectedIndexChanged.
            If rgColCopyOpt.SelectedIndex = 0 Then
                sCopyType = "PRODTYPE"

                If clboxColProdTypes.CheckedItems.Count = 0 Then
                    bErr = True
                    sErrMsg = "You must tick at least 1 product type."
                Else
                    For iLoop = 0 To clboxColProdTypes.Items.Count - 1
                        If clboxColProdTypes.Items(iLoop).CheckState = CheckState.Checked Then
                            ' Each ticked description is mapped to its code via GetText and
                            ' followed by a comma, so ticking types whose codes are 3 and 7 gives
                            ' "3,7," at this point.
                            sTypes = sTypes & s3GBCode.GetText("sTYPECODE", "s3STOCKTYPES", "sTYPEDESC='" & s3GBCode.CheckString(clboxColProdTypes.Items(iLoop).Value) & "'", myDad) & ","
                        End If
                    Next
                    ' Removes the trailing comma, turning "3,7," into "3,7" for the IN list. The
                    ' Else branch guarantees at least one item, so the string is never empty here.
                    sTypes = Mid(sTypes, 1, Len(sTypes) - 1)
                End If

                ' Subtype codes are wrapped in quotes, unlike the type codes, so two ticked
                ' subtypes give "'A','B'" once the comma is trimmed. This loop runs even when no
                ' product type was ticked.
                For iLoop1 = 0 To clboxColSubTypes.Items.Count - 1
                    If clboxColSubTypes.Items(iLoop1).CheckState = CheckState.Checked Then
                        sSubTypes = sSubTypes & "'" & s3GBCode.GetText("sCODE", "agSTOCKSUBTYPES", "sDESC='" & s3GBCode.CheckString(clboxColSubTypes.Items(iLoop1).Value) & "'", myDad) & "',"
                    End If
                Next

                ' With no subtype ticked, sSubTypes stays empty and CopyColoursToProds adds no
                ' subtype condition.
                If sSubTypes <> "" Then
                    sSubTypes = Mid(sSubTypes, 1, Len(sSubTypes) - 1)
                End If

            Else
                sCopyType = "MATTYPE"

                If clboxColMatTypes.CheckedItems.Count = 0 Then
                    bErr = True
                    sErrMsg = "You must tick at least 1 material type."
                Else
                    For iLoop = 0 To clboxColMatTypes.Items.Count - 1
                        If clboxColMatTypes.Items(iLoop).CheckState = CheckState.Checked Then
                            sTypes = sTypes & s3GBCode.GetText("sTYPE", "s3MATERIALTYPE", "sDESCRIPTION='" & s3GBCode.CheckString(clboxColMatTypes.Items(iLoop).Value) & "'", myDad) & ","
                        End If
                    Next
                    ' Material type codes are built the same way as product types, unquoted and
                    ' comma separated.
                    sTypes = Mid(sTypes, 1, Len(sTypes) - 1)
                End If

            End If


            If Not bErr Then

                ' Any index other than 0, 1 or 2 leaves sMadeinOpt empty, which matches no case in
                ' CopyColoursToProds and so applies no made-in filter.
                If rgColCopyOpt1.SelectedIndex = 0 Then sMadeinOpt = "MADEIN"
                If rgColCopyOpt1.SelectedIndex = 1 Then sMadeinOpt = "BOUGHTIN"
                If rgColCopyOpt1.SelectedIndex = 2 Then sMadeinOpt = "BOTH"


                ' The test path skips confirmation and the colour refresh, since nothing is
                ' written.
                If bTestOnly Then
                    CopyColoursToProds(sCopyType, sTypes, bTestOnly, sMadeinOpt, False, sSubTypes)
                Else
                    If bDelProds Then
                        ' The action runs only when cMsgBox returns 1;
                        ' UpdateColours(iStockSYSCODE) then refreshes the colour display for the
                        ' current stock record after the bulk change.
                        If s3GBCode.cMsgBox("Yes", "No", "Delete the ticked colours from all products based on the options selected?", "Please Confirm", False, False) = 1 Then
                            CopyColoursToProds(sCopyType, sTypes, bTestOnly, sMadeinOpt, True, sSubTypes)
                            UpdateColours(iStockSYSCODE)
                            s3GBCode.cMsgBoxOK("Ok", "The colours were removed.", "Information", False, False)
                        End If
                    Else
                        If s3GBCode.cMsgBox("Yes", "No", "Copy the ticked colours to all products based on the options selected?", "Please Confirm", False, False) = 1 Then
                            CopyColoursToProds(sCopyType, sTypes, bTestOnly, sMadeinOpt, False, sSubTypes)
                            UpdateColours(iStockSYSCODE)
                            s3GBCode.cMsgBoxOK("Ok", "The colours were copied.", "Information", False, False)
                        End If
                    End If
                End If

            Else
                s3GBCode.cMsgBoxOK("Ok", sErrMsg, "Information", False, False)
            End If

        Else
            s3GBCode.cMsgBoxOK("Ok", sErrMsg, "Information", False, False)
        End If

    End Sub


    ''' <summary>
    ''' Builds a product query from the type, subtype, code-text and made-in filters. In test mode
    ''' it only reports the record count; otherwise, for every matching product, it adds each ticked
    ''' colour that is not yet present or deletes each ticked colour.
    ''' </summary>
    Private Sub CopyColoursToProds(ByVal sCopyType As String, _
                                    ByVal sTypes As String, _
                                    ByVal bTestOnly As Boolean, _
                                    ByVal sMadeinOpt As String, _
                                    ByVal bDelProds As Boolean, _
                                    ByVal sSubTypes As String)

        Cursor.Current = Cursors.WaitCursor

        Dim sSQL As String = "", sWhere As String = ""
        Dim bErr As Boolean
        Dim iLoop As Integer
        Dim myOleCommand As OleDbCommand
        Dim sRecSet As String
        Dim sMadeinFilt As String = "", sSubTypeWhere As String = ""
        Dim myRs As New ADODB.Recordset

        myOleCommand = New OleDbCommand
        bErr = False
        iLoop = 0
        sSQL = ""
        sMadeinFilt = ""
        If sCopyType = "PRODTYPE" Then


            ' sTypes goes into the IN list unquoted, while sSubTypes already carries its own
            ' quotes from CopyColoursCheck.
            sWhere = "(s3STOCKTYPES.sTYPECODE IN (" & sTypes & ")) "

            If sSubTypes <> "" Then
                sWhere = sWhere & " AND (agSTOCKSUBTYPES.sCODE IN (" & sSubTypes & ")) "
            End If
        End If

        If sCopyType = "MATTYPE" Then
            sWhere = "(s3MATERIALTYPE.sTYPE IN (" & sTypes & ")) "
        End If

        ' Text in TextEdit2 narrows the products to codes containing it anywhere, with single
        ' quotes doubled inside the LIKE pattern.
        If Trim(TextEdit2.Text) <> "" Then
            sSubTypeWhere = " AND (s3STOCKDESCRIPTION.sOURCODE LIKE '%" & Replace(TextEdit2.Text, "'", "''") & "%')"
        End If

        ' sMADEIN is compared against the strings 'True' and 'False'; BOTH, or any other value,
        ' adds no condition.
        Select Case sMadeinOpt
            Case "MADEIN"
                sMadeinFilt = " AND (s3STOCKDESCRIPTION.sMADEIN='True') "
            Case "BOUGHTIN"
                sMadeinFilt = " AND (s3STOCKDESCRIPTION.sMADEIN='False') "
            Case "BOTH"
                sMadeinFilt = ""
        End Select

        sRecSet = ""
        ' The outer joins keep products that have no subtype, structure row, material type or
        ' stock type, so only the WHERE clause decides which products are returned.
        sSQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3MATERIALTYPE.sTYPE AS MATTYPE, "
        sSQL = sSQL & "s3STOCKTYPES.sTYPECODE AS PRODTYPE, s3STOCKDESCRIPTION.sPUBLISH, s3STOCKDESCRIPTION.sMADEIN, agSTOCKSUBTYPES.sCODE "
        sSQL = sSQL & "FROM agSTOCKSUBTYPES RIGHT OUTER JOIN "
        sSQL = sSQL & "s3STOCKDESCRIPTION ON agSTOCKSUBTYPES.SYSSTOCKSUBTYPES = s3STOCKDESCRIPTION.SYSSTOCKSUBTYPES LEFT OUTER JOIN "
        sSQL = sSQL & "s3MATERIALTYPE RIGHT OUTER JOIN "
        sSQL = sSQL & "s3STOCKSTRUCTURE ON s3MATERIALTYPE.SYSID = s3STOCKSTRUCTURE.sMATERIALTYPE ON "
        sSQL = sSQL & "s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID LEFT OUTER JOIN "
        sSQL = sSQL & "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
        "WHERE " & sWhere & sSubTypeWhere & sMadeinFilt

        Try
            ' A keyset cursor is used so that RecordCount returns the real row count, which both
            ' the progress bar and the test message depend on.
            myRs.Open(sSQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Catch ex As Exception
            bErr = True
        End Try

        If Not bTestOnly Then

            If Not bErr Then

                ' Zero matches leave the progress bar and the data untouched and show no message
                ' in this mode.
                If myRs.RecordCount > 0 Then
                    With pbcColours
                        .Properties.Maximum = myRs.RecordCount - 1
                        .Properties.Minimum = 0
                        .Position = .Properties.Minimum
                        .Properties.Step = 1
                    End With

                    ' For each product, every ticked colour row is processed, so 40 products and 3
                    ' ticked colours mean 120 add or delete calls.
                    Do While myRs.EOF = False

                        For iLoop = 0 To gvColours.RowCount - 1
                            If gvColours.GetRowCellValue(iLoop, "Tick") = True Then
                                If Not bDelProds Then
                                    ' The existence check avoids a second s3STOCKCOLOURS row for
                                    ' the same product and colour when a copy is repeated.
                                    If Not CheckColourExists(myRs.Fields("sSTOCKID").Value.ToString, gvColours.GetRowCellValue(iLoop, "ID").ToString) Then
                                        AddColourInfoToProd(myRs.Fields("sSTOCKID").Value.ToString, gvColours.GetRowCellValue(iLoop, "ID").ToString)
                                    End If
                                Else
                                    DeleteColourInfoFromProd(myRs.Fields("sSTOCKID").Value.ToString, gvColours.GetRowCellValue(iLoop, "ID").ToString)
                                End If
                            End If
                        Next

                        pbcColours.PerformStep()
                        pbcColours.Update()

                        myRs.MoveNext()
                    Loop
                End If
            Else
                s3GBCode.cMsgBoxOK("Ok", "The options you have specified would not run correctly and would produce errors. Please check and amend.", "Information", False, False)
            End If

        Else

            ' A failed open means the filter combination produced SQL the database rejected, shown
            ' to the user as an options error.
            If bErr Then
                s3GBCode.cMsgBoxOK("Ok", "The options you have specified would not run correctly and would produce errors. Please check and amend.", "Information", False, False)
            Else
                s3GBCode.cMsgBoxOK("Ok", "The options you have specified would affect " & myRs.RecordCount.ToString & " products.", "Information", False, False)
            End If
        End If

        Try
            ' Close errors are ignored, for example when the open failed and the recordset was
            ' never opened.
            myRs.Close()
        Catch ex As Exception

        End Try


        Cursor.Current = Cursors.Default


    End Sub


    ''' <summary>
    ''' Removes the colour from the colour list, stock levels and location levels of one product,
    ''' with both IDs concatenated as numbers. An error from any step shows one message and skips
    ''' the deletes after it.
    ''' </summary>
    Private Sub DeleteColourInfoFromProd(ByVal myStockID As String, ByVal myColourID As String)
        Try
            DELETEData("s3STOCKCOLOURS", "sSTOCKID=" & myStockID & " AND SCOLOURID=" & myColourID)
            DELETEData("s3STOCKLEVELS", "sSTOCKID=" & myStockID & " AND sCOLOURID=" & myColourID)
            DELETEData("s3STOCKLOCLEVEL", "sSTOCKID=" & myStockID & " AND sCOLOURID=" & myColourID)
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error removing colour.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when s3STOCKCOLOURS already links this product and colour, judged by the first
    ''' SYSID returned being non-zero.
    ''' </summary>
    Private Function CheckColourExists(ByVal myStockID As String, ByVal myColourID As String) As Boolean

        CheckColourExists = False
        Dim myOleCommand As OleDbCommand
        Dim sSQL As String = ""

        myOleCommand = New OleDbCommand

        sSQL = "SELECT SYSID FROM s3STOCKCOLOURS WHERE sSTOCKID=" & myStockID & " AND sCOLOURID=" & myColourID
        myOleCommand.Connection = myDad.myOleConnection
        myOleCommand.CommandText = sSQL
        ' Under Option Strict Off the object result is compared late bound, so an empty result is
        ' treated as zero here and gives False.
        If myOleCommand.ExecuteScalar() <> 0 Then
            CheckColourExists = True
        End If

    End Function

#End Region

    ''' <summary>
    ''' The option lists and colour grid on xtpCol2 are filled only the first time the page is
    ''' opened, and only while still empty, so ticks made earlier are kept on later visits.
    ''' </summary>
    Private Sub xtcColours_SelectedPageChanging(ByVal sender As Object, ByVal e As DevExpress.XtraTab.TabPageChangingEventArgs) Handles xtcColours.SelectedPageChanging

        If e.Page Is xtpCol2 Then

            If clboxColProdTypes.Items.Count = 0 Then
                PopProdTypes(clboxColProdTypes)
            End If

            If clboxColMatTypes.Items.Count = 0 Then
                PopMatTypes(clboxColMatTypes)
            End If


            If clboxColSubTypes.Items.Count = 0 Then
                PopSubTypes(clboxColSubTypes)
            End If

            If gvColours.RowCount = 0 Then
                PopColours()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the available colours, ordered by name, into gcColours with an extra Boolean Tick
    ''' column in front that starts unticked.
    ''' </summary>
    Private Sub PopColours()

        Dim daColours As OleDbDataAdapter
        Dim clearTable As DataTable = New DataTable("Clear")
        Dim colColourTable As DataTable
        Dim cUsed As DataColumn
        Dim sSQL As String

        ' Binding an empty table first clears the old binding before the columns are cleared and
        ' rebuilt.
        gcColours.DataSource = clearTable
        cUsed = New DataColumn("Tick")
        cUsed.DataType = Type.GetType("System.Boolean")
        cUsed.DefaultValue = False

        sSQL = ""
        sSQL = "SELECT s3COLOURS.SYSID AS ID, s3COLOURS.cNAME AS Colour FROM s3COLOURS WHERE cAVAILABLE='True' ORDER BY cNAME"

        gvColours.Columns.Clear()

        daColours = New OleDbDataAdapter(sSQL, myDad.myOleConnection)
        colColourTable = New DataTable("Colours")
        Try
            ' Adding Tick before Fill places it as the first column; Fill then appends ID and
            ' Colour from the query.
            colColourTable.Columns.Add(cUsed)
            daColours.Fill(colColourTable)

            gcColours.DataSource = colColourTable

            ' ID stays in the data, hidden, because the copy and delete code reads it as the
            ' colour key.
            gvColours.Columns("ID").Visible = False
            gvColours.Columns("Tick").Width = 40
            gvColours.Columns("Colour").Width = 200

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Adds one colour to one product: a s3STOCKCOLOURS row with zero cost and NULL cost type, then
    ''' a s3STOCKLEVELS row for that colour.
    ''' </summary>
    Private Sub AddColourInfoToProd(ByVal myStockID As String, ByVal myColourID As String)

        Dim myOleCommand As OleDbCommand
        Dim sSQL As String = ""
        Dim lSeed As Long

        myOleCommand = New OleDbCommand
        ' Each inserted row takes its own new seed as its SYSID, so the colour row and the level
        ' row get separate IDs.
        lSeed = s3GBCode.GetNewSeed(myDad)


        Try
            sSQL = "INSERT INTO s3STOCKCOLOURS (SYSID,sCOLOURID,sSTOCKID,sCOST,sCOSTTYPE) VALUES ("
            sSQL = sSQL & lSeed.ToString & ","
            sSQL = sSQL & myColourID & ","
            sSQL = sSQL & myStockID & ",0,NULL)"

            myOleCommand.Connection = myDad.myOleConnection
            myOleCommand.CommandText = sSQL
            myOleCommand.ExecuteScalar()

            ' The level row goes to the location returned by ReturnOne for SYSID>1, with a maximum
            ' level of 250 and every other quantity at 0. If this insert fails, the colour row
            ' from above is kept.
            InsertData("s3STOCKLEVELS", "SYSID,sCOLOURID,sSTOCKID,sLOCATION,sMAXLEVEL,sMINLEVEL,sALLOCATED, sCURRENT,sONORDER,sUNALLOCATED", s3GBCode.GetNewSeed(myDad).ToString & "," & myColourID & "," & myStockID.ToString & "," & ReturnOne("s3STOCKLOCATIONS", "SYSID", "SYSID>1").ToString & ",250,0,0,0,0,0")
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error adding colour.", "Error", False, False)
        End Try

    End Sub

    ''' <summary>
    ''' Requires at least one ticked colour, asks for confirmation, then passes the delete flag on
    ''' to AddColoursByFile, which works from the product file loaded into gvColourFile.
    ''' </summary>
    Private Sub CopyColoursByFile(ByVal bDelProds As Boolean)

        Dim bColour As Boolean
        Dim bErr As Boolean = False
        Dim iLoop As Int32
        Dim sErrMsg As String = ""


        bColour = False

        For iLoop = 0 To gvColours.RowCount - 1
            If gvColours.GetRowCellValue(iLoop, "Tick") = True Then
                bColour = True
                Exit For
            End If
        Next

        If Not bColour Then
            bErr = True
            sErrMsg = "You must tick at least 1 colour."
        End If


        If Not bErr Then

            If Not bDelProds Then

                If s3GBCode.cMsgBox("Yes", "No", "Copy the ticked colours to all products based on the file loaded?", "Please Confirm", False, False) = 1 Then
                    ' The same routine handles both actions; False copies the ticked colours and
                    ' True removes them.
                    AddColoursByFile(False)
                End If
            Else
                If s3GBCode.cMsgBox("Yes", "No", "Delete the ticked colours from all products based on the file loaded?", "Please Confirm", False, False) = 1 Then
                    AddColoursByFile(True)
                End If
            End If

        Else
            s3GBCode.cMsgBoxOK("Ok", sErrMsg, "Information", False, False)
        End If

    End Sub
End Class
